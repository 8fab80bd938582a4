Partial Class Maintain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shares the repair handler, so both buttons run the same steps and show the same messages.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Repair_Click(sender, e)
    End Sub

    ''' <summary>
    ''' 「ファイル修復」: fetches the program's files again into the install folder, as the installer
    ''' does, and remakes the brand's shortcuts and Uninstall values.
    ''' </summary>
    Private Sub Repair_Click(sender As Object, e As EventArgs) Handles Repair.Click
        Try
            ' The installed location is stored in Installer.installPath before any file is
            ' fetched, so each updateFile call below gets that folder.
            Installer.installPath = Common.isInstalled(False, False)
            ' Both programs are stopped first so running copies do not hold the files being
            ' replaced; killProcessByName waits for each to exit, and a Kill that throws lands in
            ' the Catch below.
            killProcessByName("Selnerel")
            killProcessByName("Tachikaze")
            ' Files are fetched one at a time in this order, so a failure stops the loop with
            ' earlier files already replaced and later ones left as they were.
            For Each name As String In New String() {"Selnerel.exe", "Selnerel.dll", "Tachikaze.exe", "startup.conf", "software.dll", "Backup.exe", "repair.exe"}
                Common.updateFile(Installer.installPath, name)
            Next
            makeShortCut(Installer.makeParent)
            MsgBox("ファイル修復が完了しました")
        Catch ex As Exception
            ' Any failing step above ends here with the exception text, including a process kill.
            MsgBox("ファイル修復に失敗しました" & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the native view first. When that gives "N/F" or an empty string, the Wow6432Node
    ''' result is returned as it is, which can itself be "N/F".
    ''' </summary>
    Public Function checkKey(ByVal key As String) As String
        Dim tmp As String = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", key)
        If tmp = "N/F" Or tmp = "" Then
            tmp = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Wow6432Node\Selnerel\Selnerel", key)
        End If
        Return tmp
    End Function

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim oem = Common.isOEM(True, True)
        ' Only the message differs: uninstall runs whatever value isOEM returns.
        If oem = "9" Or oem = "13" Then '解約後利用不可もしくは期間満了
            MsgBox("アンインストールを実行する前に販売店へ解約申請を行ってください")
        Else
            MsgBox("アンインストールを開始します")
        End If
        uninstall()
        MsgBox("アンインストールが完了しました" + Chr(13) & Chr(10) + "このままWindowsを再起動してください。")
        System.Windows.Forms.Application.Exit()

    End Sub

    ''' <summary>
    ''' Sends the machine's mac value to the license server. The reply is read but not checked, so
    ''' only a thrown error, such as no connection, shows the offline message.
    ''' </summary>
    Public Sub macclear()

        Dim query As String
        query = "mac=" & Installer.mac
        Dim html As String
        html = ""
        Dim request As System.Net.HttpWebRequest = Nothing
        Dim response As System.Net.HttpWebResponse = Nothing
        Try

            request = System.Net.WebRequest.Create("http://license.example/app/clearMac.php?" & System.Uri.EscapeUriString(query))
            ' 1000 ms × 60 × 10 is a ten-minute timeout, so the caller can wait that long before
            ' the offline message appears.
            request.Timeout = 1000 * 60 * 10
            ' With proxy False the request goes out directly instead of through the system proxy.
            If Installer.proxy = False Then
                request.Proxy = Nothing
            End If
            response = request.GetResponse()
            html = Common.getContents(response.GetResponseStream)
        Catch ex As Exception
            MsgBox("オフライン下で動作しています。オンライン環境でしか機能しないツールは利用できません")
        End Try

    End Sub

    ''' <summary>
    ''' Returns 0 when the server sends "0000-00-00" for both dates or when anything fails. It
    ''' returns -1 when either field is empty, 2 when the second date falls before today, and 1
    ''' otherwise.
    ''' </summary>
    Public Function checkLicense()

        Dim query As String
        query = "mac=" & Installer.mac
        Dim html As String
        html = ""
        Dim request As System.Net.HttpWebRequest = Nothing
        Dim response As System.Net.HttpWebResponse = Nothing
        Try

            request = System.Net.WebRequest.Create("http://license.example/app/checkLicenseState.php?" & System.Uri.EscapeUriString(query))
            request.Timeout = 1000 * 60 * 10
            If Installer.proxy = False Then
                request.Proxy = Nothing
            End If
            response = request.GetResponse()
            html = Common.getContents(response.GetResponseStream)

            ' A reply without a comma makes spl(1) throw, which reaches the outer Catch and
            ' returns 0.
            Dim spl = html.Split(",")
            Dim d1 = spl(0)
            Dim d2 = spl(1)
            Dim result As Integer = -1

            If d1 = "0000-00-00" And d2 = "0000-00-00" Then
                'net未認証
                result = 0
            ElseIf d1 = "" Or d2 = "" Then
                result = -1
            Else
                ' The local clock is the fallback, and the server's date replaces it when getDate
                ' returns text.
                Dim y As Integer = Now.Year
                Dim m As Integer = Now.Month
                Dim d As Integer = Now.Day

                Dim tdate As String

                Try
                    tdate = getDate()
                    If tdate <> "" Then
                        ' The text from getDate is read as year/month/day, and a parse error is
                        ' swallowed by the empty Catch below.
                        Dim tm = tdate.Split("/")
                        y = CInt(tm(0))
                        m = CInt(tm(1))
                        d = CInt(tm(2))
                    End If
                Catch ex As Exception

                End Try


                ' Only d2 decides expiry, and it is read as year-month-day.
                Dim bs = d2.Split("-")
                Dim sy = bs(0)
                Dim em = bs(1)
                Dim ed = bs(2)

                ' Both sides count days as year × 365, plus the days before the month, plus the
                ' day. For month 3, day 10 of year Y, that is Y × 365 + 59 + 10.
                Dim begdays = (y) * 365 + cMonth(m) + d
                Dim enddays = CDbl(sy) * 365 + cMonth(em) + ed

                ' An end day equal to today still gives 1; only an earlier day gives 2.
                If enddays < begdays Then
                    '期限切れ
                    result = 2
                Else
                    '問題なし
                    result = 1
                End If

            End If

            Return result

        Catch ex As Exception
            MsgBox("オフライン下で動作しています。オンライン環境でしか機能しないツールは利用できません")
            Return 0
        End Try

    End Function


    ''' <summary>
    ''' Returns the server's date trimmed of whitespace, or an empty string on any failure, in which
    ''' case checkLicense keeps the local clock.
    ''' </summary>
    Public Function getDate() As String

        Dim html As String
        html = ""
        Dim request As System.Net.HttpWebRequest = Nothing
        Dim response As System.Net.HttpWebResponse = Nothing
        Try

            request = System.Net.WebRequest.Create("http://license.example/app/curdate.php")
            request.Timeout = 1000 * 60 * 10
            If Installer.proxy = False Then
                request.Proxy = Nothing
            End If
            response = request.GetResponse()
            html = Trim(Common.getContents(response.GetResponseStream))
            Return (html)

        Catch ex As Exception

        End Try

        Return ("")

    End Function

    ''' <summary>
    ''' Gives the days before month m with February at 28, so 3 gives 59 and 12 gives 334. Any value
    ''' outside 1 to 12 gives 0.
    ''' </summary>
    Public Function cMonth(ByVal m As Integer)

        Select Case (m)


            Case 1
                Return 0
            Case 2
                Return 31
            Case 3
                Return 31 + 28
            Case 4
                Return 31 + 28 + 31
            Case 5
                Return 31 + 28 + 31 + 30
            Case 6
                Return 31 + 28 + 31 + 30 + 31
            Case 7
                Return 31 + 28 + 31 + 30 + 31 + 30
            Case 8
                Return 31 + 28 + 31 + 30 + 31 + 30 + 31
            Case 9
                Return 31 + 28 + 31 + 30 + 31 + 30 + 31 + 31
            Case 10
                Return 31 + 28 + 31 + 30 + 31 + 30 + 31 + 31 + 30
            Case 11
                Return 31 + 28 + 31 + 30 + 31 + 30 + 31 + 31 + 30 + 31
            Case 12
                Return 31 + 28 + 31 + 30 + 31 + 30 + 31 + 31 + 30 + 31 + 30
            Case Else
                Return 0
        End Select
    End Function

    ''' <summary>
    ''' Follows the same request pattern as macclear, but against setUninst.php, and the reply is
    ''' not checked.
    ''' </summary>
    Public Sub setUninst()

        Dim query As String
        query = "mac=" & Installer.mac
        Dim html As String
        html = ""
        Dim request As System.Net.HttpWebRequest = Nothing
        Dim response As System.Net.HttpWebResponse = Nothing
        Try

            request = System.Net.WebRequest.Create("http://license.example/app/setUninst.php?" & System.Uri.EscapeUriString(query))
            request.Timeout = 1000 * 60 * 10
            If Installer.proxy = False Then
                request.Proxy = Nothing
            End If
            response = request.GetResponse()
            html = Common.getContents(response.GetResponseStream)
        Catch ex As Exception
            MsgBox("オフライン下で動作しています。オンライン環境でしか機能しないツールは利用できません")
        End Try

    End Sub

End Class
