''' <summary>
''' Applies the choices ticked on this form when Submit is pressed, working through one group of
''' settings after another. Each choice is recorded as a 1/0 value under the Selnerel key in HKLM,
''' or written straight into another program's update policy key. The iTunes, QuickTime and
''' RealPlayer options reload Form_Startup's grid and disable or enable matching startup rows.
''' Services are changed through WMI by the helper methods below. Every group runs in its own Try
''' that swallows errors, so one failing group never stops the later ones or the progress bar.
''' </summary>
Public Class Form_Custom

    ''' <summary>
    ''' Hides Submit and shows the progress bar, so the button can't be pressed again mid-run. The
    ''' groups then run in a fixed order, with the bar moved after each one, and the form closes at
    ''' the end.
    ''' </summary>
    Private Sub Submit_Click(sender As System.Object, e As System.EventArgs) Handles Submit.Click
        Submit.Visible = False
        ProgressBar.Visible = True

        '「チューニング」チェックされていれば
        If CheckTune.Checked = True Then
            ' The value goes to WriteKey as the string "1" or "0" along with the type name
            ' "REG_DWORD". Every Selnerel flag in this method follows this pattern.
            Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "Tune", "REG_DWORD", "1")
        Else
            Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "Tune", "REG_DWORD", "0")
        End If

        '「レジストリの掃除」チェックされていれば
        If CheckReg.Checked = True Then
            Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "Reg", "REG_DWORD", "1")
        Else
            Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "Reg", "REG_DWORD", "0")
        End If

        '「iTunes」の停止
        Try
            ' The flag is written before the grid is reloaded. If the reload or the loop throws,
            ' the flag is still saved, but the later startup and service steps of this group are
            ' skipped.
            If CheckiTune.Checked = True Then
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "iTunes", "REG_DWORD", "1")

                'スタートアップ一覧を読み直す
                Selnerel.Form_Startup.setStartUpList()

                'iTunesサービスの停止
                For Each dgv As DataGridViewRow In Selnerel.Form_Startup.StartUpList.Rows
                    ' Columns 8, 9 and 10 must stay in step with Form_Startup's grid: 9 is the
                    ' entry name, 8 its type (S, C or L) and 10 its command.
                    Dim name As String = dgv.Cells(9).Value
                    ' The names must match exactly. Both the iTunes and iTunesHelper rows are
                    ' handled if both are present.
                    If (name = "iTunes" Or name = "iTunesHelper") Then
                        'スタートアップから外す
                        Dim com As String = dgv.Cells(8).Value
                        Dim args As String = dgv.Cells(10).Value
                        ' The row's type, name and command are passed on unchanged, so
                        ' Form_Startup can find the same entry it listed.
                        Form_Startup.disableStartup(com, name, args)
                    End If
                Next
                ' Services are matched by WMI Caption, which is the display name. That is why a
                ' localized caption like "Bonjour サービス" must match exactly. An unmatched name is
                ' silently skipped.
                disableService("Bonjour サービス")
                disableService("iPod Service")
                disableService("Apple Mobile Device Service")
            Else
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "iTunes", "REG_DWORD", "0")

                'スタートアップ一覧を読み直す
                Selnerel.Form_Startup.setStartUpList()

                'iTunesサービスの再開
                For Each dgv As DataGridViewRow In Selnerel.Form_Startup.StartUpList.Rows
                    Dim name As String = dgv.Cells(9).Value
                    If (name = "iTunes" Or name = "iTunesHelper") Then
                        'スタートアップに戻す
                        Dim com As String = dgv.Cells(8).Value
                        Dim args As String = dgv.Cells(10).Value
                        ' This mirrors the disable branch, so unticking the box puts the same rows
                        ' back into startup.
                        Form_Startup.enableStartup(com, name, args)
                    End If
                Next
                enableService("Bonjour サービス")
                enableService("iPod Service")
                enableService("Apple Mobile Device Service")
            End If
        Catch ex As Exception
            '無視

        End Try
        ' The bar moves 20, 30 … 100, one step per group, whether or not that group succeeded.
        ProgressBar.Value = 20

        'QuickTimeの動作停止
        Try
            If CheckQuick.Checked = True Then
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "QuickTime", "REG_DWORD", "1")

                'スタートアップ一覧を読み直す
                Form_Startup.setStartUpList()
                ' The grid was just reloaded by the line above, so rows disabled by an earlier run
                ' show up here with their current state.
                For Each dgv As DataGridViewRow In Form_Startup.StartUpList.Rows
                    Dim name As String = dgv.Cells(9).Value
                    If (name = "QuickTime Task") Then
                        'スタートアップから外す
                        Dim com As String = dgv.Cells(8).Value
                        Dim args As String = dgv.Cells(10).Value
                        Form_Startup.disableStartup(com, name, args)
                    End If
                Next
            Else
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "QuickTime", "REG_DWORD", "0")

                'スタートアップ一覧を読み直す
                Form_Startup.setStartUpList()
                For Each dgv As DataGridViewRow In Form_Startup.StartUpList.Rows
                    Dim name As String = dgv.Cells(9).Value
                    If (name = "QuickTime Task") Then
                        'スタートアップに戻す
                        Dim com As String = dgv.Cells(8).Value
                        Dim args As String = dgv.Cells(10).Value
                        Form_Startup.enableStartup(com, name, args)
                    End If
                Next
            End If
        Catch ex As Exception
            '無視

        End Try
        ProgressBar.Value = 30

        'RealPlayerの動作停止
        Try
            If CheckReal.Checked = True Then
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "RealPlayer", "REG_DWORD", "1")

                'スタートアップ一覧を読み直す
                Form_Startup.setStartUpList()
                For Each dgv As DataGridViewRow In Form_Startup.StartUpList.Rows
                    Dim name As String = dgv.Cells(9).Value
                    ' Only the row named TkBellExe counts as the RealPlayer entry.
                    If (name = "TkBellExe") Then
                        'スタートアップから外す
                        Dim com As String = dgv.Cells(8).Value
                        Dim args As String = dgv.Cells(10).Value
                        Form_Startup.disableStartup(com, name, args)
                    End If
                Next
            Else
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "RealPlayer", "REG_DWORD", "0")

                'スタートアップ一覧を読み直す
                Form_Startup.setStartUpList()
                For Each dgv As DataGridViewRow In Form_Startup.StartUpList.Rows
                    Dim name As String = dgv.Cells(9).Value
                    If (name = "TkBellExe") Then
                        'スタートアップに戻す
                        Dim com As String = dgv.Cells(8).Value
                        Dim args As String = dgv.Cells(10).Value
                        Form_Startup.enableStartup(com, name, args)
                    End If
                Next
            End If
        Catch ex As Exception
            '無視

        End Try
        ProgressBar.Value = 40

        'Windows Media Playerの動作停止
        Try
            If CheckWMP.Checked = True Then
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "WMP", "REG_DWORD", "1")
                ' When ticked, the network sharing service is stopped through Common, while the
                ' WMDM service is set to Manual and stopped. When unticked, both are started
                ' through Common.startService, not enableService, so this code sets no start mode
                ' for them.
                Common.stopService("Windows Media Player Network Sharing Service")
                suspendService("WMDM PMSP Service")
            Else
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "WMP", "REG_DWORD", "0")
                Common.startService("Windows Media Player Network Sharing Service")
                Common.startService("WMDM PMSP Service")
            End If
        Catch ex As Exception
            '無視

        End Try
        ProgressBar.Value = 50

        'Windows Updateの動作停止
        Try
            ' These values go into another program's key rather than a Selnerel flag, and the
            ' sense is inverted: unticked writes "4", ticked writes "1".
            If CheckWinUpdate.Checked = False Then
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\WindowsUpdate\Auto Update", "AUOptions", "REG_DWORD", "4")
            Else
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\WindowsUpdate\Auto Update", "AUOptions", "REG_DWORD", "1")
            End If
        Catch ex As Exception
            '無視

        End Try
        ProgressBar.Value = 60

        'Javaの更新チェック抑止
        Try
            ' Unticked writes "1" to all three policy values and ticked writes "0", so the three
            ' always end up with the same value.
            If CheckJava.Checked = False Then
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\JavaSoft\Java Update\Policy", "EnableJavaUpdate", "REG_DWORD", "1")
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\JavaSoft\Java Update\Policy", "NotifyDownload", "REG_DWORD", "1")
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\JavaSoft\Java Update\Policy", "NotifyInstall", "REG_DWORD", "1")
            Else
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\JavaSoft\Java Update\Policy", "EnableJavaUpdate", "REG_DWORD", "0")
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\JavaSoft\Java Update\Policy", "NotifyDownload", "REG_DWORD", "0")
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\JavaSoft\Java Update\Policy", "NotifyInstall", "REG_DWORD", "0")
            End If
        Catch ex As Exception
            '無視

        End Try
        ProgressBar.Value = 70

        'Adobe Reader・フラッシュの更新チェック抑止
        Try
            If CheckAdobeReader.Checked = False Then
                ' Reader's value is written directly ("3" when unticked, "0" when ticked). Flash,
                ' by contrast, only gets a Selnerel flag here.
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Adobe\Adobe ARM\1.0\ARM", "iCheckReader", "REG_DWORD", "3")
            Else
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Adobe\Adobe ARM\1.0\ARM", "iCheckReader", "REG_DWORD", "0")
            End If
            If CheckAdobeFlash.Checked = True Then
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "AdobeFlash", "REG_DWORD", "1")
            Else
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "AdobeFlash", "REG_DWORD", "0")
            End If
        Catch ex As Exception
            '無視

        End Try
        ProgressBar.Value = 80

        'Office・Adobeの修復登録
        Try
            ' Both choices are only recorded as flags. This method takes no other action for them.
            If CheckOffice.Checked = True Then
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "Office", "REG_DWORD", "1")
            Else
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "Office", "REG_DWORD", "0")
            End If
            If CheckAdobe.Checked = True Then
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "Adobe", "REG_DWORD", "1")
            Else
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "Adobe", "REG_DWORD", "0")
            End If
        Catch ex As Exception
            '無視

        End Try
        ProgressBar.Value = 90

        '一括メンテナンス
        Try
            If CheckMnt.Checked = True Then
                ' Maintenance runs before the flag is written, so if doMaint throws, the Mnt flag
                ' keeps its old value.
                Form_Maintain.doMaint(False)
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "Mnt", "REG_DWORD", "1")
            Else
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "Mnt", "REG_DWORD", "0")
            End If
        Catch ex As Exception
            '無視

        End Try
        ProgressBar.Value = 100

        ' Closing only happens after every group has been tried, because each group's errors are
        ' caught.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Sets every service with this caption to Disabled and stops it. Any WMI failure is swallowed.
    ''' </summary>
    Sub disableService(name As String)
        Try
            Dim objLocator As Object = CreateObject("WbemScripting.SWbemLocator")
            Dim objWMIService As Object = objLocator.ConnectServer()
            ' Backslashes are doubled first, then quotes are escaped, so the backslash added
            ' before a quote isn't doubled again. For example, a'b becomes a\'b inside the WQL
            ' literal.
            Dim safeName As String = Replace(Replace(name, "\", "\\"), "'", "\'")
            Dim colItems As Object = objWMIService.ExecQuery("Select * From Win32_Service Where Caption='" + safeName + "'")

            Dim item As Object
            For Each item In colItems
                ' The start mode is changed before stopping, so the service stays off even if
                ' StopService fails.
                item.ChangeStartMode("Disabled")
                item.StopService()
            Next
        Catch ex As Exception
            '無視

        End Try
    End Sub

    ''' <summary>
    ''' This is the reverse of disableService. Matching services are set to Automatic and then
    ''' started.
    ''' </summary>
    Sub enableService(name As String)
        Try
            Dim objLocator As Object = CreateObject("WbemScripting.SWbemLocator")
            Dim objWMIService As Object = objLocator.ConnectServer()
            Dim safeName As String = Replace(Replace(name, "\", "\\"), "'", "\'")
            Dim colItems As Object = objWMIService.ExecQuery("Select * From Win32_Service Where Caption='" + safeName + "'")

            Dim item As Object
            For Each item In colItems
                ' Automatic is set whatever mode the service had before disableService ran.
                item.ChangeStartMode("Automatic")
                item.StartService()
            Next
        Catch ex As Exception
            '無視

        End Try
    End Sub

    ''' <summary>
    ''' Like disableService, but it sets Manual instead of Disabled, so the service is stopped
    ''' without being blocked from starting later.
    ''' </summary>
    Sub suspendService(name As String)
        Try
            Dim objLocator As Object = CreateObject("WbemScripting.SWbemLocator")
            Dim objWMIService As Object = objLocator.ConnectServer()
            Dim safeName As String = Replace(Replace(name, "\", "\\"), "'", "\'")
            Dim colItems As Object = objWMIService.ExecQuery("Select * From Win32_Service Where Caption='" + safeName + "'")

            Dim item As Object
            For Each item In colItems
                item.ChangeStartMode("Manual")
                item.StopService()
            Next
        Catch ex As Exception
            '無視

        End Try
    End Sub

    ''' <summary>
    ''' Each load resets the state that Submit_Click changes, so the form opens with Submit visible
    ''' and the bar hidden at 0 out of 100.
    ''' </summary>
    Private Sub Form_Custom_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Submit.Visible = True
        ProgressBar.Visible = False
        ProgressBar.Maximum = 100
        ProgressBar.Value = 0
    End Sub

End Class
