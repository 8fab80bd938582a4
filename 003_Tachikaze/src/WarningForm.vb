' Shows a warning window that the user moves by dragging its title panel and that offers actions
' on a flagged program. The title panel's mouse-down, move and up handlers share IsDragging and
' DiffPoint to move the form. Closing restarts MonitorForm's ProtectTimer with a one-minute
' interval. One group of controls restarts Selnerel with the "protect" argument; another kills
' every process whose executable path contains PathName.Text and then deletes that file.
Imports System.Windows.Forms
Imports System.IO
Public Class WarningForm

    '---------------------------------------------------------
    ' 変数定義
    '---------------------------------------------------------

    '---ドラック用
    Private IsDragging As Boolean
    ''' <summary>
    ''' Cursor position inside the title panel at mouse-down, kept so the same point of the form
    ''' stays under the cursor while dragging.
    ''' </summary>
    Private DiffPoint As Point

    Public Sub New()
        InitializeComponent()
        ' MouseDown is wired here by AddHandler, while MouseUp and MouseMove use Handles clauses.
        AddHandler PanelTitle.MouseDown, AddressOf PanelTitle_MouseDown
    End Sub

    '----------------------------------------------------
    ' ウィンドウイベント
    '----------------------------------------------------

    '==== 左クリックされたとき
    Private Sub PanelTitle_MouseDown(ByVal sender As Object, _
                                  ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Left Then
            IsDragging = True
            DiffPoint = New Point(e.X, e.Y)
        End If
    End Sub

    '==== クリック状態が解除されたとき
    Private Sub PanelTitle_MouseUp(ByVal sender As Object, _
                                ByVal e As System.Windows.Forms.MouseEventArgs) _
                                Handles PanelTitle.MouseUp
        '左クリックであるかを調べる
        If e.Button = Windows.Forms.MouseButtons.Left Then
            IsDragging = False
        End If
    End Sub

    '==== 移動中
    Private Sub PanelTitle_MouseMove(ByVal sender As Object, _
                                  ByVal e As System.Windows.Forms.MouseEventArgs) _
                                  Handles PanelTitle.MouseMove
        If IsDragging Then
            ' e.X and e.Y are panel coordinates, so subtracting the grab offset gives the cursor's
            ' travel: grabbed at (10,5), moving to (14,5) shifts the form 4 pixels right.
            Me.Location = New Point(Location.X + e.X - DiffPoint.X, _
                                    Location.Y + e.Y - DiffPoint.Y)
        End If
    End Sub


    Private Sub Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PanelClose.Click
        MonitorForm.ProtectTimer.Stop()
        ' 60000 ms, so the timer fires again one minute after the window is closed.
        MonitorForm.ProtectTimer.Interval = 60000
        MonitorForm.ProtectTimer.Start()
        Me.Close()
    End Sub


    Private Sub Label6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel11.Click, Panel12.Click, Label6.Click, Panel3.Click
        '間違えてなにかプロセスを消してしまわないようにAnalyze内のselnerelも停止する
        Call killProcessByName("Selnerel")
        Process.Start(MonitorForm.installPath + "\Selnerel.exe", "protect")
    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel4.Click, Panel7.Click, Label4.Click
        ' Processes are killed first so the executable is no longer running when File.Delete is
        ' called.
        Call stopProcess(PathName.Text)
        File.Delete(PathName.Text)
        MsgBox("該当ソフトを削除しました")
    End Sub


    Public Sub stopProcess(ByVal p As String)


        ' 現在実行中すべてのプロセスを取得します
        Dim processList As Process() = Process.GetProcesses()

        Dim _processFile As String

        ' 取得したプロセスを順番に調べます
        For i As Integer = 0 To processList.Length - 1

            _processFile = ""

            ' The outer catch covers failures outside MainModule, such as a process that exits
            ' between enumeration and GetProcessById.
            Try
                ' Idle の時は飛ばす
                If processList(i).ProcessName = "Idle" Then
                    Continue For
                End If

                ' プロセスグループ内の特定のプロセスを返します
                Dim p2 As Process = Process.GetProcessById(processList(i).Id)


                Try

                    ' MainModule throws Win32Exception for processes this program cannot inspect;
                    ' the inner catch skips them.
                    _processFile = p2.MainModule.FileName

                    ' A case-sensitive substring match rather than equality, so any path
                    ' containing p is killed.
                    If _processFile.IndexOf(p) <> -1 Then
                        p2.Kill()
                        ' Blocks until the process has exited, so the caller's delete runs
                        ' afterwards.
                        p2.WaitForExit()
                    End If

                Catch ex As System.ComponentModel.Win32Exception

                End Try

            Catch ex As System.Exception

                ' 取得に失敗した

            End Try

        Next

    End Sub


End Class
