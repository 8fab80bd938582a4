Imports System.Management
Imports System.IO
Imports System.Diagnostics
Imports System.ServiceProcess
Imports Microsoft.Win32
Imports System.Drawing.Font

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Install
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stays Nothing until a caller assigns it, so code that reads it must handle Nothing.
    ''' </summary>
    Public lang As String
    ''' <summary>
    ''' Declared As Object but set to a Boolean, so every read and comparison goes through late
    ''' binding. It stays False until something assigns it.
    ''' </summary>
    Public installProtect As Object = False

    ''' <summary>
    ''' Auto picks the Unicode entry point on Windows NT, so cchBuffer counts characters, not bytes.
    ''' The caller must give the StringBuilder a capacity of at least cchBuffer. A return of 0 means
    ''' failure. A return larger than cchBuffer means the buffer was too small, and the value is the
    ''' size needed including the terminator. For example, a 40-character result with cchBuffer 20
    ''' returns 41 and leaves the buffer unfilled.
    ''' </summary>
    Private Declare Auto Function GetShortPathName Lib "kernel32.dll" ( _
    <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPTStr)> _
    ByVal lpszLongPath As String, _
    <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPTStr)> _
    ByVal lpszShortPath As System.Text.StringBuilder, _
    ByVal cchBuffer As Integer) As Integer

    ''' <summary>
    ''' InitializeComponent must run before anything else here. Every control field below is Nothing
    ''' until it has created them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form is still disposed if disposing the component
        ' container throws.
        Try
            ' Only the explicit Dispose path touches components. On the finalizer path, disposing
            ' is False and managed objects may already be collected.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form releases the window handle and the child controls, so this call must
            ' always run, including after an exception above.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents fields let Handles clauses in the rest of the class attach to these controls.
    ''' Renaming or removing a field breaks those clauses. Assigning a new control to a field moves
    ''' its handlers to the new control and detaches them from the old one.
    ''' </summary>
    Friend WithEvents Label4 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents IDBox As TextBox
    Friend WithEvents PassBox As TextBox
    Friend WithEvents Path As Button
    Friend WithEvents Label14 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Mail As TextBox
    Friend WithEvents next1 As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents backPath As Button
    Friend WithEvents Label5 As Label
    Friend WithEvents IDBox2 As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents LicenseKey As TextBox
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents cancel As Button
    Friend WithEvents TabPageB As TabPage
    Friend WithEvents TabPageBB As TabPage
    Friend WithEvents Label3 As Label
    Friend WithEvents TabPageBA As TabPage
    Friend WithEvents Label8 As Label
    Friend WithEvents nextBA As Button
    Friend WithEvents backBA As Button
    Friend WithEvents TabPageMail As TabPage
    Friend WithEvents nextMail As Button
    Friend WithEvents Label9 As Label
    Friend WithEvents TabPagePath As TabPage
    Friend WithEvents nextPath As Button
    Friend WithEvents Label10 As Label
    Friend WithEvents TabPageInstall As TabPage
    Friend WithEvents Label11 As Label
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents StartInstall As Button
    Friend WithEvents UserID As Label
    Friend WithEvents License As Label
    Friend WithEvents MailAddress As Label
    Friend WithEvents InstPath As Label
    Friend WithEvents MailConfirm As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents backInstall As Button
    Friend WithEvents Description As Label
    Friend WithEvents lbInstPath As Label
    Friend WithEvents lbMailAddress As Label
    Friend WithEvents lbLicense As Label
    Friend WithEvents lbUserID As Label
    Friend WithEvents lbDescription As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents backMail As Button
    Friend WithEvents TabPagePC As TabPage
    Friend WithEvents nextPC As Button
    Friend WithEvents backPC As Button
    Friend WithEvents Label19 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Desc As TextBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents nextBB As Button
    Friend WithEvents backBB As Button
    Friend WithEvents Label18 As Label
    Friend WithEvents listLicense As DataGridView
    Friend WithEvents nextBB2 As Button
    Friend WithEvents backBB2 As Button
    Friend WithEvents RadioBB As RadioButton
    Friend WithEvents RadioBA As RadioButton
    Friend WithEvents nextB As Button
    Friend WithEvents backB As Button
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents Label13 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents TabPageAA As TabPage
    Friend WithEvents nextAA As Button
    Friend WithEvents backAA As Button
    Friend WithEvents Label26 As Label
    Friend WithEvents GroupBox8 As GroupBox
    Friend WithEvents Label27 As Label
    Friend WithEvents MailBox As TextBox
    Friend WithEvents Label29 As Label
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents TabPageA As TabPage
    Friend WithEvents back2 As Button
    Friend WithEvents next2 As Button
    Friend WithEvents backA As Button
    Friend WithEvents nextA As Button
    Friend WithEvents Label28 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents GroupBox10 As GroupBox
    Friend WithEvents RadioB As RadioButton
    Friend WithEvents RadioA As RadioButton
    Friend WithEvents Label34 As Label
    Friend WithEvents GroupBox11 As GroupBox
    Friend WithEvents RadioAB As RadioButton
    Friend WithEvents RadioAA As RadioButton
    Friend WithEvents TabPageAB As TabPage
    Friend WithEvents GroupBox9 As GroupBox
    Friend WithEvents Label31 As Label
    Friend WithEvents TrialPass As TextBox
    Friend WithEvents Label32 As Label
    Friend WithEvents TrialID As TextBox
    Friend WithEvents Label33 As Label
    Friend WithEvents nextAB As Button
    Friend WithEvents backAB As Button
    Friend WithEvents TabPageList As TabPage
    Friend WithEvents Label36 As Label
    Friend WithEvents nextList As Button
    Friend WithEvents backList As Button
    Friend WithEvents listLic As DataGridView
    Friend WithEvents Label35 As Label
    Friend WithEvents lbTel As Label
    Friend WithEvents Tel As Label
    Friend WithEvents CName As TextBox
    Friend WithEvents TelNum1 As TextBox
    Friend WithEvents Label38 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents ComName As Label
    Friend WithEvents lbComName As Label
    Friend WithEvents ParentID As Label
    Friend WithEvents TelNum3 As TextBox
    Friend WithEvents TelNum2 As TextBox
    Friend WithEvents Label39 As Label
    Friend WithEvents Label40 As Label
    Friend WithEvents lic As TextBox
    Friend WithEvents Label41 As Label
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents Label42 As Label
    Friend WithEvents GroupBox12 As GroupBox
    Friend WithEvents RadioSaveFile As RadioButton
    Friend WithEvents RadioSendMail As RadioButton
    Friend WithEvents back3 As Button
    Friend WithEvents next3 As Button
    Friend WithEvents TabPageSetMail As TabPage
    Friend WithEvents Label43 As Label
    Friend WithEvents GroupBox13 As GroupBox
    Friend WithEvents Label44 As Label
    Friend WithEvents setMail As TextBox
    Friend WithEvents Label45 As Label
    Friend WithEvents nextSetMail As Button
    Friend WithEvents backSetMail As Button
    Friend WithEvents TabPageBoot As TabPage
    Friend WithEvents Label46 As Label
    Friend WithEvents GroupBox14 As GroupBox
    Friend WithEvents Label47 As Label
    Friend WithEvents BootKey As TextBox
    Friend WithEvents Label48 As Label
    Friend WithEvents nextBoot As Button
    Friend WithEvents TabPageIE As TabPage
    Friend WithEvents Label49 As Label
    Friend WithEvents GroupBox15 As GroupBox
    Friend WithEvents Label52 As Label
    Friend WithEvents ConstNum2 As TextBox
    Friend WithEvents Label50 As Label
    Friend WithEvents ConstNum1 As TextBox
    Friend WithEvents Label51 As Label
    Friend WithEvents nextIE As Button
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents TabPageCoupon As TabPage
    Friend WithEvents RadioCoupon As RadioButton
    Friend WithEvents GroupBox16 As GroupBox
    Friend WithEvents Label54 As Label
    Friend WithEvents TextBoxCoupon As TextBox
    Friend WithEvents Label55 As Label
    Friend WithEvents ButtonCoupon As Button
    Friend WithEvents backCoupon As Button
    Friend WithEvents GroupBox17 As GroupBox
    Friend WithEvents Label56 As Label
    Friend WithEvents TextBoxMail As TextBox
    Friend WithEvents Label53 As Label
    Friend WithEvents FName As TextBox
    Friend WithEvents Label57 As Label
    Friend WithEvents IFName As Label
    Friend WithEvents Label59 As Label
    ''' <summary>
    ''' This grid's first column is a check box column, and the rest up to Column6 hold text.
    ''' Reordering these fields does not change the on-screen column order, which comes from the
    ''' grid's column collection.
    ''' </summary>
    Friend WithEvents Column1 As DataGridViewCheckBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Column4 As DataGridViewTextBoxColumn
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
    Friend WithEvents Column6 As DataGridViewTextBoxColumn
    ''' <summary>
    ''' The second grid also starts with a check box column, followed by text columns through 区分.
    ''' </summary>
    Friend WithEvents Column7 As DataGridViewCheckBoxColumn
    Friend WithEvents Column8 As DataGridViewTextBoxColumn
    Friend WithEvents Column9 As DataGridViewTextBoxColumn
    Friend WithEvents Column10 As DataGridViewTextBoxColumn
    Friend WithEvents Column11 As DataGridViewTextBoxColumn
    Friend WithEvents Column12 As DataGridViewTextBoxColumn
    Friend WithEvents 区分 As DataGridViewTextBoxColumn
    Friend WithEvents TP As TextBox
    Friend WithEvents TabPagePremium As TabPage
    Friend WithEvents Label60 As Label
    Friend WithEvents Label58 As Label
    Friend WithEvents LicProtect As TextBox
    Friend WithEvents LicTune As TextBox
    Friend WithEvents Button1 As Button
    Friend WithEvents Label62 As Label
    Friend WithEvents Label61 As Label
    Friend WithEvents LicUser As TextBox
    Friend WithEvents GroupBox18 As GroupBox
    Friend WithEvents Label63 As Label
    Friend WithEvents ComboParentName As ComboBox
    Friend WithEvents ComboParentID As ComboBox
End Class
