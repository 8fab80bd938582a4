' Windows services and startup entries are switched through WMI and a shared startup grid, and the
' choices made on the custom tuning form are written back to the registry. disableService,
' enableService and suspendService each look up services by display name, then set a start mode
' and a run state. RestoreCustomTune reads each checkbox on Form_Custom and records a 1 or 0 flag
' for it. For some groups it also drives those helpers, Form_Startup's enable and disable calls,
' or Common's service calls. Each group sits in its own Try block, so an exception in one group is
' discarded and the later groups still run.
Partial Public Class Maintain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' There is no Try here, so a num outside the progress bar's Minimum..Maximum range raises
    ''' ArgumentOutOfRangeException to the caller.
    ''' </summary>
    Public Sub changeStatus(ByVal str, ByVal num)
        ProgressBar.Value = num
    End Sub
    Public Sub disableService(ByVal name As String)
        Try
            Dim objWmiService
            Dim objItem
            Dim colItems
            objWmiService = CreateObject("WbemScripting.SWbemLocator")
            ' The query matches on Caption, so only services whose display name equals name
            ' exactly are touched, and nothing happens when none match. Backslashes are doubled
            ' before quotes are escaped, because the other order would double the backslash added
            ' for each quote. Example: a\b's becomes a\\b\'s inside the WQL string.
            colItems = objWmiService.ConnectServer.ExecQuery("Select * From Win32_Service Where Caption='" & Replace(Replace(name, "\", "\\"), "'", "\'") & "'")
            For Each objItem In colItems
                ' The start mode is set to Disabled before the stop request. Return codes from
                ' both WMI methods are ignored, and any thrown exception is discarded by the empty
                ' Catch.
                objItem.ChangeStartMode("Disabled")
                objItem.StopService()
            Next
        Catch ex As Exception
        End Try
    End Sub
    Public Sub enableService(ByVal name As String)
        Try
            Dim objWmiService
            Dim objItem
            Dim colItems
            objWmiService = CreateObject("WbemScripting.SWbemLocator")
            colItems = objWmiService.ConnectServer.ExecQuery("Select * From Win32_Service Where Caption='" & Replace(Replace(name, "\", "\\"), "'", "\'") & "'")
            For Each objItem In colItems
                ' This mirrors disableService with the same Caption matching and escaping: start
                ' mode Automatic, then a start request.
                objItem.ChangeStartMode("Automatic")
                objItem.StartService()
            Next
        Catch ex As Exception
        End Try
    End Sub
    Public Sub suspendService(ByVal name As String)
        Try
            Dim objWmiService
            Dim objItem
            Dim colItems
            objWmiService = CreateObject("WbemScripting.SWbemLocator")
            colItems = objWmiService.ConnectServer.ExecQuery("Select * From Win32_Service Where Caption='" & Replace(Replace(name, "\", "\\"), "'", "\'") & "'")
            For Each objItem In colItems
                ' The start mode is Manual rather than Disabled, so the service is stopped now but
                ' keeps a start mode that still allows it to be started on demand.
                objItem.ChangeStartMode("Manual")
                objItem.StopService()
            Next
        Catch ex As Exception
        End Try
    End Sub

    '!-----------------------------[namespace-info]------------------------!
    '    namespace/type : Selnerel.Maintain.RestoreCustomTune
    '    method/property: Public Sub RestoreCustomTune()
    '    name           : RestoreCustomTune
    '    created        : 2008/01/31(木) 13:19:41
    '!---------------------------------------------------------------------!
    Public Sub RestoreCustomTune()
        Try
            ' Checked means turn the feature off: flag 1 is recorded, the matching startup rows
            ' are disabled, and three services are set to Disabled. Unchecked writes 0 and
            ' reverses each of those steps.
            If Form_Custom.DefiTune.Checked = True Then
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "iTunes", "REG_DWORD", "1")
                '無効化
                Form_Startup.setStartUpList()
                ' Startup entries are found by the value in column 9 of Form_Startup.StartUpList.
                ' Columns 8 and 10 of the same row supply the other two arguments to
                ' disableStartup or enableStartup. Both branches run the same scan and differ only
                ' in the flag written and the call made.
                For Each i As DataGridViewRow In Form_Startup.StartUpList.Rows
                    Dim id = CStr(i.Cells(9).Value)
                    If id = "iTunes" Or id = "iTunesHelper" Then
                        Dim com = CStr(i.Cells(8).Value)
                        Dim loc = CStr(i.Cells(10).Value)
                        Form_Startup.disableStartup(com, id, loc)
                    End If
                Next
                ' These names must equal the services' display names exactly, including the
                ' localized one, or disableService silently changes nothing.
                disableService("Bonjour サービス")
                disableService("iPod Service")
                disableService("Apple Mobile Device Service")
            Else
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "iTunes", "REG_DWORD", "0")
                ' setStartUpList runs before every scan in each group, so the rows read are
                ' whatever that call loads after the previous group's changes.
                Form_Startup.setStartUpList()
                For Each i As DataGridViewRow In Form_Startup.StartUpList.Rows
                    Dim id = CStr(i.Cells(9).Value)
                    If id = "iTunes" Or id = "iTunesHelper" Then
                        Dim com = CStr(i.Cells(8).Value)
                        Dim loc = CStr(i.Cells(10).Value)
                        Form_Startup.enableStartup(com, id, loc)
                    End If
                Next
                enableService("Bonjour サービス")
                enableService("iPod Service")
                enableService("Apple Mobile Device Service")
            End If
        Catch ex As Exception
        End Try
        Try
            If Form_Custom.DefQuick.Checked = True Then
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "QuickTime", "REG_DWORD", "1")
                Form_Startup.setStartUpList()
                For Each i As DataGridViewRow In Form_Startup.StartUpList.Rows
                    Dim id = CStr(i.Cells(9).Value)
                    If id = "QuickTime Task" Then
                        Dim com = CStr(i.Cells(8).Value)
                        Dim loc = CStr(i.Cells(10).Value)
                        Form_Startup.disableStartup(com, id, loc)
                    End If
                Next
            Else
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "QuickTime", "REG_DWORD", "0")
                Form_Startup.setStartUpList()
                For Each i As DataGridViewRow In Form_Startup.StartUpList.Rows
                    Dim id = CStr(i.Cells(9).Value)
                    If id = "QuickTime Task" Then
                        Dim com = CStr(i.Cells(8).Value)
                        Dim loc = CStr(i.Cells(10).Value)
                        Form_Startup.enableStartup(com, id, loc)
                    End If
                Next
            End If
        Catch ex As Exception
        End Try
        Try
            ' This follows the same pattern as the groups above with a single startup ID, and no
            ' services are touched for this group.
            If Form_Custom.DefReal.Checked = True Then
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "RealPlayer", "REG_DWORD", "1")
                Form_Startup.setStartUpList()
                For Each i As DataGridViewRow In Form_Startup.StartUpList.Rows
                    Dim id = CStr(i.Cells(9).Value)
                    If id = "TkBellExe" Then
                        Dim com = CStr(i.Cells(8).Value)
                        Dim loc = CStr(i.Cells(10).Value)
                        Form_Startup.disableStartup(com, id, loc)
                    End If
                Next
            Else
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "RealPlayer", "REG_DWORD", "0")
                Form_Startup.setStartUpList()
                For Each i As DataGridViewRow In Form_Startup.StartUpList.Rows
                    Dim id = CStr(i.Cells(9).Value)
                    If id = "TkBellExe" Then
                        Dim com = CStr(i.Cells(8).Value)
                        Dim loc = CStr(i.Cells(10).Value)
                        Form_Startup.enableStartup(com, id, loc)
                    End If
                Next
            End If
        Catch ex As Exception
        End Try
        Try
            If Form_Custom.DefWMP.Checked = True Then
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "WMP", "REG_DWORD", "1")
                ' When checked, one service is stopped through Common and the other is put into
                ' Manual mode via suspendService. The unchecked branch calls Common.startService
                ' for both, and this method sets no start mode for either.
                Common.stopService("Windows Media Player Network Sharing Service")
                suspendService("WMDM PMSP Service")
            Else
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "WMP", "REG_DWORD", "0")
                Common.startService("Windows Media Player Network Sharing Service")
                Common.startService("WMDM PMSP Service")
            End If
        Catch ex As Exception
        End Try
        Try
            ' The sense is inverted from the groups above: unchecked writes AUOptions 4 and
            ' checked writes 1. The value goes directly into the system's own update key rather
            ' than the program's flag key.
            If Form_Custom.DefWinUpdate.Checked = False Then
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\WindowsUpdate\Auto Update", "AUOptions", "REG_DWORD", "4")
            Else
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\WindowsUpdate\Auto Update", "AUOptions", "REG_DWORD", "1")
            End If
        Catch ex As Exception
        End Try
        Try
            ' This is also inverted: unchecked writes 1 to all three update policy values, and
            ' checked writes 0 to all three.
            If Form_Custom.DefJava.Checked = False Then
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\JavaSoft\Java Update\Policy", "EnableJavaUpdate", "REG_DWORD", "1")
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\JavaSoft\Java Update\Policy", "NotifyDownload", "REG_DWORD", "1")
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\JavaSoft\Java Update\Policy", "NotifyInstall", "REG_DWORD", "1")
            Else
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\JavaSoft\Java Update\Policy", "EnableJavaUpdate", "REG_DWORD", "0")
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\JavaSoft\Java Update\Policy", "NotifyDownload", "REG_DWORD", "0")
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\JavaSoft\Java Update\Policy", "NotifyInstall", "REG_DWORD", "0")
            End If
        Catch ex As Exception
        End Try
        Try
            ' Unchecked writes 3 to iCheckReader and checked writes 0.
            If Form_Custom.DefAdobeReader.Checked = False Then
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Adobe\Adobe ARM\1.0\ARM", "iCheckReader", "REG_DWORD", "3")
            Else
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Adobe\Adobe ARM\1.0\ARM", "iCheckReader", "REG_DWORD", "0")
            End If
        Catch ex As Exception
        End Try
        Try
            ' This group and the three after it only record a 1 or 0 flag under the program's key.
            ' No startup entry or service is changed for them here.
            If Form_Custom.DefAdobeFlash.Checked = True Then
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "AdobeFlash", "REG_DWORD", "1")
            Else
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "AdobeFlash", "REG_DWORD", "0")
            End If
        Catch ex As Exception
        End Try
        Try
            If Form_Custom.DefOffice.Checked = True Then
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "Office", "REG_DWORD", "1")
            Else
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "Office", "REG_DWORD", "0")
            End If
        Catch ex As Exception
        End Try
        Try
            If Form_Custom.DefAdobe.Checked = True Then
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "Adobe", "REG_DWORD", "1")
            Else
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "Adobe", "REG_DWORD", "0")
            End If
        Catch ex As Exception
        End Try
        Try
            If Form_Custom.DefMnt.Checked = True Then
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "Mnt", "REG_DWORD", "1")
            Else
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "Mnt", "REG_DWORD", "0")
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
