Imports System.IO
Imports System.Net

Partial Public Class Install
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Registers the installation by sending every account field to the assign script as one query
    ''' string, then reads the reply. It returns the text after the first "ok:", or "enable" when
    ''' the reply holds "enable:". When neither marker appears, productID "pritavex" gets "", and
    ''' every other product is retried through WebInstallerProtect. Any network failure ends the
    ''' program instead of returning.
    ''' </summary>
    Public Function WebInstaller(ByVal id As String, ByVal pass As String, ByVal m As String, ByVal mail As String, ByVal tel As String, ByVal name As String, ByVal fname As String, ByVal ucid As String, ByVal grand As String) As String
        'URLを指定

        Dim reqstr As String = "id=" + id + "&pass=" + pass + "&mac=" + m + "&mail=" + mail + "&tel=" + tel + "&name=" + name + "&fname=" + fname + "&ucid=" + ucid + "&grand=" + grand + "&overwrite=true"

        ' A match on any of these five product IDs appends skip=true after overwrite=true. Or
        ' evaluates every comparison, which costs nothing here because each one is a plain string
        ' test.
        If Installer.productID = "瞬速王" Or Installer.productID = "SMT" Or Installer.productID = "SMP" Or Installer.productID = "G-Premium" Or Installer.productID = "RSV" Then
            reqstr = reqstr + "&skip=true"
        End If

        ' Stays "" only if the Try block fails, and that path ends the program, so the parsing
        ' below always works on a real reply.
        Dim responseString As String = ""

        'HttpWebRequestの作成
        Dim httpReq As HttpWebRequest = Nothing
        'HttpWebResponseの作成
        Dim httpRes As HttpWebResponse = Nothing

        Try
            ' EscapeUriString percent-encodes spaces and non-ASCII text such as a Japanese name as
            ' UTF-8. It leaves &, = and ? as they are, so the id=...&pass=... structure survives.
            httpReq = DirectCast(WebRequest.Create("http://auth.example/app/assign.php?" + Uri.EscapeUriString(reqstr)), HttpWebRequest)
            'HttpWebRequestのプロパティを設定
            httpReq.Timeout = 600000
            ' With proxy False the request connects directly and ignores the system proxy. With
            ' proxy True the default proxy that WebRequest.Create assigned is kept.
            If Installer.proxy = False Then
                'プロキシを介さない
                httpReq.Proxy = Nothing
            End If

            'サーバーからの応答を受信するためのWebResponseを取得
            httpRes = DirectCast(httpReq.GetResponse(), HttpWebResponse)

            ' Creating the request, the 600000 ms (ten-minute) timeout and reading the body all
            ' share the one Catch below.
            responseString = Common.getContents(httpRes.GetResponseStream())

        Catch ex As Exception
            ' GetResponse also throws for HTTP error statuses, so an error status lands here too.
            ' End stops the whole application at once, and no caller sees a return value.
            MsgBox("認証サーバにアクセスできませんでした。接続し直してください。") 'Exceptionが発生した時の処理
            End
        End Try

        ' Trim strips surrounding whitespace so the returned key has no line breaks. For example,
        ' "ok:A1B2" followed by CRLF becomes "ok:A1B2", IndexOf gives 0, and Substring(0 + 3)
        ' returns "A1B2".
        responseString = Trim(responseString)
        ' IndexOf finds the marker anywhere in the reply, not only at the start. Because "ok:" is
        ' tested first, a reply containing both markers takes this branch.
        If responseString.IndexOf("ok:") <> -1 Then
            Return responseString.Substring(responseString.IndexOf("ok:") + 3)
        Else
            If responseString.IndexOf("enable:") <> -1 Then
                Return "enable"
            Else
                ' This product stops here with "", so the Protect script is never asked for it.
                If Installer.productID = "pritavex" Then
                    Return ""
                End If
                ' The flag is set before the retry and is not reset here, so it stays True even
                ' when the Protect call returns "".
                installProtect = True
                ' The identical parameters go to the Protect script. Its result, including "", is
                ' passed straight back to the caller.
                Return WebInstallerProtect(id, pass, m, mail, tel, name, fname, ucid, grand)
            End If
        End If
    End Function

    ''' <summary>
    ''' Sends the same request to the same assign script as WebInstaller and parses the reply the
    ''' same way. The difference is that a reply with neither marker returns "" with no Protect
    ''' retry and no change to installProtect.
    ''' </summary>
    Public Function WebInstallerTune(ByVal id As String, ByVal pass As String, ByVal m As String, ByVal mail As String, ByVal tel As String, ByVal name As String, ByVal fname As String, ByVal ucid As String, ByVal grand As String) As String
        'URLを指定

        Dim reqstr As String = "id=" + id + "&pass=" + pass + "&mac=" + m + "&mail=" + mail + "&tel=" + tel + "&name=" + name + "&fname=" + fname + "&ucid=" + ucid + "&grand=" + grand + "&overwrite=true"

        ' Same five-product skip=true rule as in WebInstaller.
        If Installer.productID = "瞬速王" Or Installer.productID = "SMT" Or Installer.productID = "SMP" Or Installer.productID = "G-Premium" Or Installer.productID = "RSV" Then
            reqstr = reqstr + "&skip=true"
        End If

        Dim responseString As String = ""

        'HttpWebRequestの作成
        Dim httpReq As HttpWebRequest = Nothing
        'HttpWebResponseの作成
        Dim httpRes As HttpWebResponse = Nothing

        Try
            ' Same endpoint and escaping as WebInstaller, so the server cannot tell these two
            ' callers apart.
            httpReq = DirectCast(WebRequest.Create("http://auth.example/app/assign.php?" + Uri.EscapeUriString(reqstr)), HttpWebRequest)
            'HttpWebRequestのプロパティを設定
            httpReq.Timeout = 600000
            If Installer.proxy = False Then
                'プロキシを介さない
                httpReq.Proxy = Nothing
            End If

            'サーバーからの応答を受信するためのWebResponseを取得
            httpRes = DirectCast(httpReq.GetResponse(), HttpWebResponse)

            responseString = Common.getContents(httpRes.GetResponseStream())

        Catch ex As Exception
            ' Network failure ends the program, exactly as in WebInstaller.
            MsgBox("認証サーバにアクセスできませんでした。接続し直してください。") 'Exceptionが発生した時の処理
            End
        End Try

        responseString = Trim(responseString)
        ' "ok:" wins over "enable:". Any other reply, including an empty one, falls through to "".
        If responseString.IndexOf("ok:") <> -1 Then
            Return responseString.Substring(responseString.IndexOf("ok:") + 3)
        Else
            If responseString.IndexOf("enable:") <> -1 Then
                Return "enable"
            Else
                Return ""
            End If
        End If
    End Function

    ''' <summary>
    ''' Protect counterpart of the assign request, used as WebInstaller's fallback. It parses the
    ''' reply like WebInstallerTune and does not call back into WebInstaller, so the fallback chain
    ''' ends here.
    ''' </summary>
    Public Function WebInstallerProtect(ByVal id As String, ByVal pass As String, ByVal m As String, ByVal mail As String, ByVal tel As String, ByVal name As String, ByVal fname As String, ByVal ucid As String, ByVal grand As String) As String
        'URLを指定
        Dim reqstr As String = "id=" + id + "&pass=" + pass + "&mac=" + m + "&mail=" + mail + "&tel=" + tel + "&name=" + name + "&fname=" + fname + "&ucid=" + ucid + "&grand=" + grand + "&overwrite=true"
        ' The skip=true rule is repeated here so the retry carries the same parameters as the
        ' first attempt.
        If Installer.productID = "瞬速王" Or Installer.productID = "SMT" Or Installer.productID = "SMP" Or Installer.productID = "G-Premium" Or Installer.productID = "RSV" Then
            reqstr = reqstr + "&skip=true"
        End If
        Dim responseString As String = ""

        'HttpWebRequestの作成
        Dim httpReq As HttpWebRequest = Nothing
        'HttpWebResponseの作成
        Dim httpRes As HttpWebResponse = Nothing

        Try
            ' Only the script name differs from WebInstaller's request. The query string and
            ' escaping are identical.
            httpReq = DirectCast(WebRequest.Create("http://auth.example/app/assignProtect.php?" + Uri.EscapeUriString(reqstr)), HttpWebRequest)
            'HttpWebRequestのプロパティを設定
            httpReq.Timeout = 600000
            If Installer.proxy = False Then
                'プロキシを介さない
                httpReq.Proxy = Nothing
            End If

            'サーバーからの応答を受信するためのWebResponseを取得
            httpRes = DirectCast(httpReq.GetResponse(), HttpWebResponse)

            responseString = Common.getContents(httpRes.GetResponseStream())

        Catch ex As Exception
            MsgBox("認証サーバにアクセスできませんでした。接続し直してください。") 'Exceptionが発生した時の処理
            End
        End Try

        ' Same parsing as the other assign calls: the text after "ok:", then "enable", otherwise
        ' "".
        responseString = Trim(responseString)
        If responseString.IndexOf("ok:") <> -1 Then
            Return responseString.Substring(responseString.IndexOf("ok:") + 3)
        Else
            If responseString.IndexOf("enable:") <> -1 Then
                Return "enable"
            Else
                Return ""
            End If
        End If
    End Function

    ''' <summary>
    ''' Sends only id and pass to the state-check script and returns the reply untrimmed. Callers
    ''' that compare it must allow for surrounding whitespace or line breaks. Failure ends the
    ''' program.
    ''' </summary>
    Public Function WebCheckState(ByVal id As String, ByVal pass As String) As String
        'URLを指定

        Dim reqstr As String = "id=" + id + "&pass=" + pass

        Dim responseString As String = ""

        'HttpWebRequestの作成
        Dim httpReq As HttpWebRequest = Nothing
        'HttpWebResponseの作成
        Dim httpRes As HttpWebResponse = Nothing

        Try
            httpReq = DirectCast(WebRequest.Create("http://auth.example/app/checkstate.php?" + Uri.EscapeUriString(reqstr)), HttpWebRequest)
            'HttpWebRequestのプロパティを設定
            httpReq.Timeout = 600000
            If Installer.proxy = False Then
                'プロキシを介さない
                httpReq.Proxy = Nothing
            End If

            'サーバーからの応答を受信するためのWebResponseを取得
            httpRes = DirectCast(httpReq.GetResponse(), HttpWebResponse)

            responseString = Common.getContents(httpRes.GetResponseStream())

        Catch ex As Exception
            MsgBox("認証サーバにアクセスできませんでした。接続し直してください。") 'Exceptionが発生した時の処理
            End
        End Try

        ' Unlike the assign calls, no marker is parsed; the server text is returned as is.
        Return responseString
    End Function

    ''' <summary>
    ''' Looks up the coupon on the server and returns the raw, untrimmed reply. Failure ends the
    ''' program.
    ''' </summary>
    Public Function WebCheckCoupon(ByVal coupon As String) As String
        'URLを指定

        Dim reqstr As String = "coupon=" + coupon

        Dim responseString As String = ""

        'HttpWebRequestの作成
        Dim httpReq As HttpWebRequest = Nothing
        'HttpWebResponseの作成
        Dim httpRes As HttpWebResponse = Nothing

        Try
            ' The coupon value goes through EscapeUriString, so spaces and non-ASCII characters in
            ' it reach the server percent-encoded.
            httpReq = DirectCast(WebRequest.Create("http://auth.example/app/checkParentByCoupon.php?" + Uri.EscapeUriString(reqstr)), HttpWebRequest)
            'HttpWebRequestのプロパティを設定
            httpReq.Timeout = 600000
            If Installer.proxy = False Then
                'プロキシを介さない
                httpReq.Proxy = Nothing
            End If

            'サーバーからの応答を受信するためのWebResponseを取得
            httpRes = DirectCast(httpReq.GetResponse(), HttpWebResponse)

            responseString = Common.getContents(httpRes.GetResponseStream())

        Catch ex As Exception
            MsgBox("認証サーバにアクセスできませんでした。接続し直してください。") 'Exceptionが発生した時の処理
            End
        End Try

        Return responseString
    End Function

    ''' <summary>
    ''' Sends userid to the coupon-ID check script and returns the raw, untrimmed reply. Failure
    ''' ends the program.
    ''' </summary>
    Public Function WebCheckID(ByVal userid As String) As String
        'URLを指定

        Dim reqstr As String = "userid=" + userid

        Dim responseString As String = ""

        'HttpWebRequestの作成
        Dim httpReq As HttpWebRequest = Nothing
        'HttpWebResponseの作成
        Dim httpRes As HttpWebResponse = Nothing

        Try
            httpReq = DirectCast(WebRequest.Create("http://auth.example/app/checkCouponID.php?" + Uri.EscapeUriString(reqstr)), HttpWebRequest)
            'HttpWebRequestのプロパティを設定
            httpReq.Timeout = 600000
            If Installer.proxy = False Then
                'プロキシを介さない
                httpReq.Proxy = Nothing
            End If

            'サーバーからの応答を受信するためのWebResponseを取得
            httpRes = DirectCast(httpReq.GetResponse(), HttpWebResponse)

            responseString = Common.getContents(httpRes.GetResponseStream())

        Catch ex As Exception
            MsgBox("認証サーバにアクセスできませんでした。接続し直してください。") 'Exceptionが発生した時の処理
            End
        End Try

        Return responseString
    End Function

    ''' <summary>
    ''' Sets the install folder, makes sure it exists, then asks a getLicense script for a licence.
    ''' table is pasted into the script name, so "" and "Protect" select different scripts. Only the
    ''' "Protect" reply is kept, in Installer.makeProtect; any other reply is read and discarded.
    ''' </summary>
    Public Sub addLicense(ByVal makeID As String, ByVal type As String, ByVal days As String, ByVal mac As String, Optional ByVal table As String = "")
        ' The path is rebuilt on every call, overwriting any earlier value of
        ' Installer.installPath.
        Installer.installPath = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles) & "\Selnerel"
        Try
            ' Creating a folder under Program Files normally needs administrator rights. A failure
            ' here ends the program with a message asking to run as administrator.
            If Not System.IO.Directory.Exists(Installer.installPath) Then
                System.IO.Directory.CreateDirectory(Installer.installPath)
            End If
        Catch ex As Exception
            MsgBox("ディレクトリの作成に失敗しました。管理者権限で実行してください")
            End
        End Try

        Dim responseString As String = ""

        'HttpWebRequestの作成
        Dim httpReq As HttpWebRequest = Nothing
        'HttpWebResponseの作成
        Dim httpRes As HttpWebResponse = Nothing

        Try
            ' No escaping is applied to this URL, so each value is sent exactly as given. makeID
            ' fills both uid and parent. The & operator turns Installer.auto into text whatever
            ' its type.
            httpReq = DirectCast(WebRequest.Create("http://auth.example/app/getLicense" + table + ".php?mode=lic&type=" + type + "&days=" + days + "&mac=" + mac + "&uid=" + makeID + "&auto=" & Installer.auto & "&parent=" + makeID), HttpWebRequest)
            'HttpWebRequestのプロパティを設定
            httpReq.Timeout = 600000
            If Installer.proxy = False Then
                'プロキシを介さない
                httpReq.Proxy = Nothing
            End If

            'サーバーからの応答を受信するためのWebResponseを取得
            httpRes = DirectCast(httpReq.GetResponse(), HttpWebResponse)

            responseString = Trim(Common.getContents(httpRes.GetResponseStream()))
            ' An exact string comparison; only "Protect" stores the reply.
            If table = "Protect" Then
                Installer.makeProtect = responseString
            End If

        Catch ex As Exception
            ' Unlike the other network failures in this class, this one shows a short message and
            ' carries on. Installer.makeProtect keeps whatever value it had before.
            MsgBox("Error4")
        End Try

    End Sub

    ''' <summary>
    ''' Asks the parent-check script about id and shows the raw reply in the ParentID control before
    ''' returning it. Because it touches a control, it must run on the form's UI thread. Failure
    ''' ends the program.
    ''' </summary>
    Public Function WebCheckParent(ByVal id As String) As String
        'URLを指定

        Dim reqstr As String = "id=" + id

        Dim responseString As String = ""

        'HttpWebRequestの作成
        Dim httpReq As HttpWebRequest = Nothing
        'HttpWebResponseの作成
        Dim httpRes As HttpWebResponse = Nothing

        Try
            httpReq = DirectCast(WebRequest.Create("http://auth.example/app/checkParent.php?" + Uri.EscapeUriString(reqstr)), HttpWebRequest)
            'HttpWebRequestのプロパティを設定
            httpReq.Timeout = 600000
            If Installer.proxy = False Then
                'プロキシを介さない
                httpReq.Proxy = Nothing
            End If

            'サーバーからの応答を受信するためのWebResponseを取得
            httpRes = DirectCast(httpReq.GetResponse(), HttpWebResponse)

            responseString = Common.getContents(httpRes.GetResponseStream())
            ' The text box receives the reply untrimmed, exactly as returned.
            ParentID.Text = responseString

        Catch ex As Exception
            MsgBox("認証サーバにアクセスできませんでした。接続し直してください。") 'Exceptionが発生した時の処理
            End
        End Try

        Return responseString
    End Function

    Private Sub Solution_Click(sender As Object, e As System.EventArgs)
        ' Passing a URL to Process.Start opens it in the user's default browser.
        Process.Start("http://auth.example/doc/installFAQ.html")
    End Sub

    ''' <summary>
    ''' id and pass are untyped, so they arrive as Object, and &amp; converts them to text. Any
    ''' failure is swallowed and "" is returned, so an empty result means either "no licences" or
    ''' "server unreachable"; setList treats both as an empty grid.
    ''' </summary>
    Public Function licenseList(ByVal id, ByVal pass) As String
        Dim data As String = ""
        Dim httpReq As HttpWebRequest = Nothing
        Dim httpRes As HttpWebResponse = Nothing
        Try
            httpReq = DirectCast(WebRequest.Create("http://auth.example/app/licenseList.php?id=" & id & "&pass=" & pass), HttpWebRequest)
            httpReq.Timeout = 600000
            If Installer.proxy = False Then
                'プロキシを介さない
                httpReq.Proxy = Nothing
            End If
            httpRes = DirectCast(httpReq.GetResponse(), HttpWebResponse)
            data = Trim(Common.getContents(httpRes.GetResponseStream()))
            ' Returning inside Try exits straight away. The Return "" below is reached only after
            ' an exception.
            Return data
        Catch ex As Exception
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Asks the server for the licences tied to a mail address and returns the trimmed reply, or ""
    ''' on any failure. The address is sent unescaped.
    ''' </summary>
    Public Function licenseMail(ByVal mail) As String
        Dim data As String = ""
        Dim httpReq As HttpWebRequest = Nothing
        Dim httpRes As HttpWebResponse = Nothing
        Try
            httpReq = DirectCast(WebRequest.Create("http://auth.example/app/licenseMail.php?mail=" & mail), HttpWebRequest)
            httpReq.Timeout = 600000
            If Installer.proxy = False Then
                'プロキシを介さない
                httpReq.Proxy = Nothing
            End If
            httpRes = DirectCast(httpReq.GetResponse(), HttpWebResponse)
            data = Trim(Common.getContents(httpRes.GetResponseStream()))
            Return data
        Catch ex As Exception
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Fills listLic from licenseMail (mode 0: a is the mail address) or licenseList (mode 1: a and b
    ''' are the ID and password). One line a licence: 種別,ライセンスキー,適用,適用日,終了日,区分; one
    ''' with an applied date is in use and cannot be picked.
    ''' </summary>
    Public Sub setList(ByVal mode As Integer, ByVal a As String, ByVal b As String)
        ' If() evaluates only the chosen branch, so exactly one request is made. Mode 0 uses the
        ' mail lookup, and any other value uses ID and password.
        Dim data As String = If(mode = 0, licenseMail(a), licenseList(a, b))
        ' The grid is cleared first, so an empty or failed reply leaves no stale rows behind.
        listLic.Rows.Clear()
        ' Lines are split on CRLF only. A trailing CRLF yields an empty last line, which splits
        ' into one field and is skipped.
        For Each line As String In Split(data, vbCrLf)
            Dim f() As String = Split(line, ",")
            ' Lines with fewer than six fields are dropped, and fields after the sixth are
            ' ignored. For example, "std,K-1,,,," splits into six fields and is added.
            If f.Length >= 6 Then
                ' The leading False leaves the checkbox in column 0 unticked. Add returns the new
                ' row's index.
                Dim i As Integer = listLic.Rows.Add(False, f(0), f(1), f(2), f(3), f(4), f(5))
                ' A non-empty fourth field locks the checkbox. "std,K-1,,,," stays selectable,
                ' while "std,K-1,1,x,y,z" has f(3) = "x" and becomes read-only.
                listLic.Rows(i).Cells(0).ReadOnly = (f(3) <> "")
            End If
        Next
    End Sub

    ''' <summary>Moves the account id to the dealer parentID.</summary>
    Public Function modifyParent(ByVal id As String, ByVal parentID As String) As String
        ' Failure is swallowed and "" is returned, the same as an empty server reply.
        Dim httpReq As HttpWebRequest = Nothing
        Dim httpRes As HttpWebResponse = Nothing
        Try
            ' Unlike the lookups below, this query is passed through EscapeUriString, so spaces
            ' and non-ASCII characters in the IDs are encoded.
            httpReq = DirectCast(WebRequest.Create("http://auth.example/app/modifyParent.php?" + Uri.EscapeUriString("id=" & id & "&parent=" & parentID)), HttpWebRequest)
            httpReq.Timeout = 600000
            If Installer.proxy = False Then
                'プロキシを介さない
                httpReq.Proxy = Nothing
            End If
            httpRes = DirectCast(httpReq.GetResponse(), HttpWebResponse)
            Return Trim(Common.getContents(httpRes.GetResponseStream()))
        Catch ex As Exception
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Returns the trimmed mail address the server reports for id, or "" on any failure. id is sent
    ''' unescaped.
    ''' </summary>
    Public Function getMailAddress(ByVal id As String) As String
        Dim data As String = ""
        Dim httpReq As HttpWebRequest = Nothing
        Dim httpRes As HttpWebResponse = Nothing
        Try
            httpReq = DirectCast(WebRequest.Create("http://auth.example/app/getMailaddress.php?id=" + id), HttpWebRequest)
            httpReq.Timeout = 600000
            If Installer.proxy = False Then
                'プロキシを介さない
                httpReq.Proxy = Nothing
            End If
            httpRes = DirectCast(httpReq.GetResponse(), HttpWebResponse)
            data = Trim(Common.getContents(httpRes.GetResponseStream()))
            Return data
        Catch ex As Exception
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' key is sent under the pass parameter. The trimmed reply is returned, or "" on any failure.
    ''' </summary>
    Public Function checkLicense(ByVal id As String, ByVal key As String) As String
        Dim data As String = ""
        Dim httpReq As HttpWebRequest = Nothing
        Dim httpRes As HttpWebResponse = Nothing
        Try
            httpReq = DirectCast(WebRequest.Create("http://auth.example/app/checkLicense.php?id=" + id + "&pass=" + key), HttpWebRequest)
            httpReq.Timeout = 600000
            If Installer.proxy = False Then
                'プロキシを介さない
                httpReq.Proxy = Nothing
            End If
            httpRes = DirectCast(httpReq.GetResponse(), HttpWebResponse)
            data = Trim(Common.getContents(httpRes.GetResponseStream()))
            Return data
        Catch ex As Exception
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Same request shape as checkLicense, sent to the Protect check script.
    ''' </summary>
    Public Function checkLicenseProtect(ByVal id As String, ByVal key As String) As String
        Dim data As String = ""
        Dim httpReq As HttpWebRequest = Nothing
        Dim httpRes As HttpWebResponse = Nothing
        Try
            httpReq = DirectCast(WebRequest.Create("http://auth.example/app/checkLicenseProtect.php?id=" + id + "&pass=" + key), HttpWebRequest)
            httpReq.Timeout = 600000
            If Installer.proxy = False Then
                'プロキシを介さない
                httpReq.Proxy = Nothing
            End If
            httpRes = DirectCast(httpReq.GetResponse(), HttpWebResponse)
            data = Trim(Common.getContents(httpRes.GetResponseStream()))
            Return data
        Catch ex As Exception
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Returns the trimmed parent the server reports for id, or "" if the request fails in any way.
    ''' </summary>
    Public Function getParent(ByVal id As String) As String
        Dim data As String = ""
        Dim httpReq As HttpWebRequest = Nothing
        Dim httpRes As HttpWebResponse = Nothing
        Try
            httpReq = DirectCast(WebRequest.Create("http://auth.example/app/getParent.php?id=" + id), HttpWebRequest)
            httpReq.Timeout = 600000
            If Installer.proxy = False Then
                'プロキシを介さない
                httpReq.Proxy = Nothing
            End If
            httpRes = DirectCast(httpReq.GetResponse(), HttpWebResponse)
            data = Trim(Common.getContents(httpRes.GetResponseStream()))
            Return data
        Catch ex As Exception
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' The address goes to the mail-check script unescaped. The trimmed reply is returned, or "" on
    ''' failure.
    ''' </summary>
    Public Function checkTrialLicense(ByVal mailaddrs As String) As String
        Dim data As String = ""
        Dim httpReq As HttpWebRequest = Nothing
        Dim httpRes As HttpWebResponse = Nothing
        Try
            httpReq = DirectCast(WebRequest.Create("http://auth.example/app/checkMail.php?mail=" + mailaddrs), HttpWebRequest)
            httpReq.Timeout = 600000
            If Installer.proxy = False Then
                'プロキシを介さない
                httpReq.Proxy = Nothing
            End If
            httpRes = DirectCast(httpReq.GetResponse(), HttpWebResponse)
            data = Trim(Common.getContents(httpRes.GetResponseStream()))
            Return data
        Catch ex As Exception
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Checks id and pass against the user-check script. The trimmed reply is returned, or "" on
    ''' failure, which callers cannot tell apart from an empty reply.
    ''' </summary>
    Public Function checkPassword(ByVal id As String, ByVal pass As String) As String
        Dim data As String = ""
        Dim httpReq As HttpWebRequest = Nothing
        Dim httpRes As HttpWebResponse = Nothing
        Try
            httpReq = DirectCast(WebRequest.Create("http://auth.example/app/checkUser.php?id=" + id + "&pass=" + pass), HttpWebRequest)
            httpReq.Timeout = 600000
            If Installer.proxy = False Then
                'プロキシを介さない
                httpReq.Proxy = Nothing
            End If
            httpRes = DirectCast(httpReq.GetResponse(), HttpWebResponse)
            data = Trim(Common.getContents(httpRes.GetResponseStream()))
            Return data
        Catch ex As Exception
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Sends an install notice carrying mail, id, pass, key and Installer.pgName. With mail or id
    ''' empty, no request is made and "" is returned.
    ''' </summary>
    Public Function sendNotice(ByVal mail As String, ByVal id As String, ByVal pass As String, ByVal key As String) As String
        Dim data As String = ""
        Dim httpReq As HttpWebRequest = Nothing
        Dim httpRes As HttpWebResponse = Nothing
        ' And evaluates both tests. That is harmless here because both are plain comparisons.
        If mail <> "" And id <> "" Then
            Try
                ' Product "快速" is routed to its own notice script; every other product uses the
                ' common one.
                If Installer.productID = "快速" Then
                    httpReq = DirectCast(WebRequest.Create("http://auth.example/app/noticeInstKSK.php?mail=" + mail + "&id=" + id + "&pass=" + pass + "&key=" + key + "&pg=" + Installer.pgName), HttpWebRequest)
                Else
                    httpReq = DirectCast(WebRequest.Create("http://auth.example/app/noticeInst.php?mail=" + mail + "&id=" + id + "&pass=" + pass + "&key=" + key + "&pg=" + Installer.pgName), HttpWebRequest)
                End If

                httpReq.Timeout = 600000
                If Installer.proxy = False Then
                    'プロキシを介さない
                    httpReq.Proxy = Nothing
                End If
                ' A failed request is swallowed, so a notice that was not sent is not reported to
                ' the user.
                httpRes = DirectCast(httpReq.GetResponse(), HttpWebResponse)
                data = Trim(Common.getContents(httpRes.GetResponseStream()))
                Return data
            Catch ex As Exception
            End Try
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Requests the boot code with no parameters and returns the trimmed reply, or "" on any
    ''' failure.
    ''' </summary>
    Public Function checkBootCode() As String
        Dim data As String = ""
        Dim httpReq As HttpWebRequest = Nothing
        Dim httpRes As HttpWebResponse = Nothing
        Try
            httpReq = DirectCast(WebRequest.Create("http://auth.example/app/bootcode.php"), HttpWebRequest)
            httpReq.Timeout = 600000
            If Installer.proxy = False Then
                'プロキシを介さない
                httpReq.Proxy = Nothing
            End If
            httpRes = DirectCast(httpReq.GetResponse(), HttpWebResponse)
            data = Trim(Common.getContents(httpRes.GetResponseStream()))
            Return data
        Catch ex As Exception
        End Try
        Return ""
    End Function

End Class
