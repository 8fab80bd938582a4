' Defines the fields and disposal logic of a Windows Forms window named Install, split across
' partial class files. The constructor builds the controls through InitializeComponent, after
' which the WithEvents fields below refer to live controls. These include text boxes, buttons, tab
' pages, group boxes, combo boxes and grid columns. Dispose releases the designer's component
' container before the base form disposes itself. A kernel32 import and two public fields carry
' state that other code can read or set.
Imports System.IO
Imports Microsoft.Win32

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Install
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run first, because the control fields stay Nothing until it assigns
    ''' them, and any access before that fails with a null reference.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block ensures that MyBase.Dispose runs even if disposing the container
        ' throws, so the form's own handle and controls are still released.
        Try
            ' When disposing is False the call comes from finalization, so the managed container
            ' must not be touched. The container is also Nothing when no component needing it was
            ' created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new control attaches any Handles-clause
    ''' handlers to it and detaches them from the previous one. Friend scope lets other code in the
    ''' same assembly reach the controls directly.
    ''' </summary>
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents BootKey As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents nextBoot As System.Windows.Forms.Button
    Friend WithEvents TabPageIE As System.Windows.Forms.TabPage
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents ConstNum2 As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents ConstNum1 As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents nextIE As System.Windows.Forms.Button
    Friend WithEvents TabPageCoupon As System.Windows.Forms.TabPage
    Friend WithEvents RadioCoupon As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents TextBoxCoupon As System.Windows.Forms.TextBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents ButtonCoupon As System.Windows.Forms.Button
    Friend WithEvents backCoupon As System.Windows.Forms.Button
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents TextBoxMail As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents FName As System.Windows.Forms.TextBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents IFName As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 区分 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TP As System.Windows.Forms.TextBox
    Friend WithEvents TabPagePremium As System.Windows.Forms.TabPage
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents LicProtect As System.Windows.Forms.TextBox
    Friend WithEvents LicTune As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents LicUser As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents ComboParentName As System.Windows.Forms.ComboBox
    Friend WithEvents ComboParentID As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Auto marshals the strings as Unicode on current Windows. The caller must give the
    ''' StringBuilder a capacity and pass that same number as cchBuffer. The result is the length
    ''' copied without the terminator, the size needed if the buffer is too small, or 0 on failure.
    ''' </summary>
    Private Declare Auto Function GetShortPathName Lib "kernel32.dll" _
    (ByVal lpszLongPath As String, _
    ByVal lpszShortPath As System.Text.StringBuilder, _
    ByVal cchBuffer As Integer) As Integer
    Public lang As String
    ''' <summary>
    ''' Declared without an As clause, so the field is typed Object and starts out holding the
    ''' Boolean False.
    ''' </summary>
    Public installProtect = False

End Class
