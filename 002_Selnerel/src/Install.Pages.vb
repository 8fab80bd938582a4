Imports System.IO
Imports System.ServiceProcess
Imports System.Security.AccessControl
Imports System.Text
Imports System.Text.RegularExpressions
Partial Public Class Install
    Inherits System.Windows.Forms.Form

#Region "網関連"
    '''''''''''''''''''''''''''''''''
    'PC名登録
    '''''''''''''''''''''''''''''''''
    Function updatePCName(ByVal mac As String, ByVal name As String) As String
        ' The trimmed response body is returned as the result; any exception along the way, such
        ' as a timeout, DNS failure or HTTP error status, is swallowed and the caller gets an
        ' empty string instead, so callers cannot tell a failed request from an empty reply.
        Dim res As String = ""
        Dim req As System.Net.HttpWebRequest = Nothing
        Dim resp As System.Net.HttpWebResponse = Nothing
        Try
            ' Both values are escaped with Uri.EscapeDataString so that reserved characters cannot
            ' break the query; for example a name of "A&B" is sent as "A%26B" rather than being
            ' split into a second parameter.
            req = System.Net.WebRequest.Create("http://service.example/app/name.php?mac=" & System.Uri.EscapeDataString(mac) & "&name=" & System.Uri.EscapeDataString(name))
            ' HttpWebRequest.Timeout is in milliseconds, so 600000 lets the request wait up to ten
            ' minutes before it throws and falls through to the empty result.
            req.Timeout = 600000
            ' Unless the installer form's proxy flag is set, the request proxy is cleared, which
            ' makes the request connect directly instead of using the system default proxy.
            If My.Forms.Installer.proxy = False Then
                req.Proxy = Nothing
            End If
            resp = req.GetResponse()
            res = Trim(Common.getContents(resp.GetResponseStream()))
            Return res
        Catch ex As Exception
        End Try
        Return ""
    End Function

#End Region

#Region "追加チェック関数"
    '追加確認(0でOK)
    Function checkConst(ByVal num As String, ByVal pID As String) As String
        Dim result As String
        ' The number and parent ID are escaped individually before being joined, so an ampersand
        ' or space in either value stays inside its own parameter.
        Dim query As String = "num=" & System.Uri.EscapeDataString(num) & "&parent=" & System.Uri.EscapeDataString(pID)
        result = ""
        Dim req As System.Net.HttpWebRequest = Nothing
        Dim resp As System.Net.HttpWebResponse = Nothing
        Try

            req = System.Net.WebRequest.Create("http://service.example/app/checkConst.php?" & query)
            req.Timeout = 600000
            If My.Forms.Installer.proxy = False Then
                req.Proxy = Nothing
            End If
            resp = req.GetResponse()
            ' If GetResponse or reading the stream throws, result keeps its initial empty value,
            ' so a failed check returns an empty string rather than the server's answer.
            result = Common.getContents(resp.GetResponseStream())
        Catch ex As Exception

        End Try
        ' Trimming removes surrounding whitespace and line breaks from the server reply so callers
        ' can compare the result with a plain string.
        result = Trim(result)
        Return result
    End Function
#End Region

    ''' <summary>
    ''' Clicks on any cell content in a row are handled here; a header click gives RowIndex -1,
    ''' which makes the row lookup throw and is silently ignored by the empty Catch.
    ''' </summary>
    Private Sub listLic_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles listLic.CellContentClick
        'リストクリックで値セット
        License.Text = ""
        Dim dgv As DataGridView = CType(sender, DataGridView)
        Dim i As Integer
        Try
            ' A read-only first cell marks a license already in use, and such a row is rejected
            ' with a message instead of being selected.
            If dgv.Rows(e.RowIndex).Cells(0).ReadOnly = True Then
                MsgBox("このライセンスは使用中です")
            Else
                ' Clearing the first-column value on every other row keeps at most one row
                ' checked, so the list behaves as a single choice.
                For i = 0 To listLic.RowCount - 1
                    If i <> e.RowIndex Then
                        listLic.Rows(i).Cells(0).Value = False
                    End If
                Next
                ' Column 2 supplies the license that nextList_Click later copies into License, and
                ' column 6 fills TP; if either cell is empty the assignment leaves the box with an
                ' empty value.
                lic.Text = dgv.Rows(e.RowIndex).Cells(2).Value
                TP.Text = dgv.Rows(e.RowIndex).Cells(6).Value
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancel.Click
        ' After the message, End stops the whole process at once, so no later page runs and form
        ' closing events are not raised.
        MsgBox("インストールを中断します")
        End
    End Sub

    Private Sub backSetMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles backSetMail.Click
        TabControl1.SelectedTab = TabPage3
        ProgressBar1.Value = 20
    End Sub

    Private Sub nextSetMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nextSetMail.Click
        ' An empty address is rejected before the pattern check so the user gets a specific
        ' prompt.
        If setMail.Text = "" Then
            MsgBox("メールアドレスを指定してください")
            Exit Sub
        End If
        '正規表現でチェック
        If Regex.IsMatch(setMail.Text, "^[A-Z0-9._%+-]+@[A-Z0-9.-]+\.[A-Z]{2,4}$", RegexOptions.IgnoreCase) Then
            MailAddress.Text = setMail.Text
            ' The notice is sent before the tab changes, using the ID, password and license the
            ' installer form holds at this point.
            sendNotice(setMail.Text, My.Forms.Installer.makeID, My.Forms.Installer.makePass, My.Forms.Installer.makeLicense)
            TabControl1.SelectedTab = TabPageInstall
        Else
            MsgBox("メールアドレスが不正です。正しく入力してください")
        End If
    End Sub

    Private Sub nextBoot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nextBoot.Click
        '起動キーチェック、通ったら次のタブへ
        If My.Forms.Installer.productID = "G-TUNE" Or My.Forms.Installer.productID = "G-Premium" Then
            '親PC設定
            If BootKey.Text <> checkBootCode() Then
                MsgBox("起動キーが違います")
            Else
                modifyParent(My.Forms.Installer.makeID, ComboParentID.SelectedItem)
                TabControl1.SelectedTab = TabPageIE
            End If
        Else
            If BootKey.Text = checkBootCode() Then
                TabControl1.SelectedTab = TabPageIE
            Else
                MsgBox("起動キーが違います")
            End If
        End If
    End Sub

    Private Sub nextIE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nextIE.Click
        ' For the three product IDs named in this test the number must be exactly 10 characters;
        ' for example an 11-character entry fails here even though the next test would accept it.
        If (My.Forms.Installer.productID = "SMT" Or My.Forms.Installer.productID = "SMP" Or My.Forms.Installer.productID = "アイ・イー") And ConstNum1.Text.Length <> 10 Then
            MsgBox("番号の桁数が不正です。" & vbCrLf & "ハイフン（-）やスペースは除いて英数字部分のみ入力下さい")
        ElseIf ConstNum1.Text.Length <> 10 And ConstNum1.Text.Length <> 11 Then
            MsgBox("番号の桁数が不正です。" & vbCrLf & "ハイフン（-）やスペースは除いて英数字部分のみ入力下さい")
        ElseIf ConstNum1.Text <> ConstNum2.Text Then
            MsgBox("番号が一致しません")
        Else
            ' The summary fields are filled from the license page and the number before
            ' StartInstall_Click is called directly, so the install step reads these values rather
            ' than asking again.
            UserID.Text = IDBox2.Text
            License.Text = LicenseKey.Text
            InstPath.Text = Path.Text
            Tel.Text = ConstNum1.Text
            StartInstall_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Copies the existing account's ID and license into the summary fields and looks up its mail
    ''' address.
    ''' </summary>
    Private Sub next3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles next3.Click
        UserID.Text = IDBox2.Text
        License.Text = LicenseKey.Text
        MailAddress.Text = getMailAddress(IDBox2.Text)
        InstPath.Text = Path.Text
        ' The telephone, company, description and mail widgets are hidden on this route; because
        ' nextMail_Click only requires TelNum1 when it is visible, hiding it here also removes
        ' that requirement.
        Label37.Visible = False
        Label38.Visible = False
        Label39.Visible = False
        Label40.Visible = False
        TelNum1.Visible = False
        TelNum2.Visible = False
        TelNum3.Visible = False
        CName.Visible = False
        lbTel.Visible = False
        lbComName.Visible = False
        lbDescription.Visible = False
        lbMailAddress.Visible = False
        Tel.Visible = False
        ComName.Visible = False
        ' saveInfo runs before the tab switch, so whatever it stores reflects the summary fields
        ' just set above.
        My.Forms.Installer.saveInfo()
        ' The radio choice decides whether the user is asked for a mail address to receive the
        ' notice or goes straight to the install page.
        If RadioSendMail.Checked = True Then
            TabControl1.SelectedTab = TabPageSetMail
        Else
            TabControl1.SelectedTab = TabPageInstall
        End If
    End Sub

    Private Sub back3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles back3.Click
        TabControl1.SelectedTab = TabPage1
        ProgressBar1.Value = 10
    End Sub

    Private Sub next1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles next1.Click
        ' A non-empty installer mode skips straight to TabPage3; otherwise the user goes to
        ' TabPageB, and both set the progress bar to 20.
        If My.Forms.Installer.mode <> "" Then
            TabControl1.SelectedTab = TabPage3
            ProgressBar1.Value = 20
        Else
            TabControl1.SelectedTab = TabPageB
            ProgressBar1.Value = 20
        End If
    End Sub

    Private Sub back2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles back2.Click
        TabControl1.SelectedTab = TabPage1
        ProgressBar1.Value = 10
    End Sub

    Private Sub next2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles next2.Click
        ' Each forward step sets ProgressBar1 to a fixed value for its depth in the wizard, and
        ' each back button restores the value of the page it returns to, so the bar tracks the
        ' page rather than counting clicks.
        If RadioA.Checked Then
            TabControl1.SelectedTab = TabPageA
        Else
            TabControl1.SelectedTab = TabPageB
        End If
        ProgressBar1.Value = 30
    End Sub

    Private Sub backA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles backA.Click
        TabControl1.SelectedTab = TabPageB
        ProgressBar1.Value = 20
    End Sub

    Private Sub nextA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nextA.Click
        If RadioAA.Checked Then
            TabControl1.SelectedTab = TabPageAA
        Else
            TabControl1.SelectedTab = TabPageAB
        End If
        ProgressBar1.Value = 40
    End Sub

    Private Sub backAA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles backAA.Click
        TabControl1.SelectedTab = TabPageA
        ProgressBar1.Value = 30
    End Sub

    Private Sub nextAA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nextAA.Click
        ' A blank mail box is rejected here; any other text is accepted without a format check.
        If MailBox.Text <> "" Then
            ' On this route setList receives 0 with the mail address and a line break, while the
            ' ID and password routes pass 1 with the ID and password.
            setList(0, MailBox.Text, vbCrLf)
            ' The trial check reply is split on commas and only the first field is used as the
            ' user ID; an empty reply still yields one empty element, so result(0) does not throw.
            Dim result() As String = Split(checkTrialLicense(MailBox.Text), ",")
            UserID.Text = result(0)
            ' These three user IDs force the install path to a fixed folder; the same test is
            ' repeated in nextAB_Click and nextBA_Click.
            If UserID.Text = "8hvhmbny" Or UserID.Text = "gbfijhn" Or UserID.Text = "3zdhyues" Then
                Path.Text = "C:\Selnerel"
            End If
            MailAddress.Text = MailBox.Text
            TabControl1.SelectedTab = TabPageList
            ProgressBar1.Value = 50
        Else
            MsgBox("メールアドレスを入力してください")
        End If
    End Sub

    Private Sub backAB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles backAB.Click
        TabControl1.SelectedTab = TabPageA
        ProgressBar1.Value = 30
    End Sub

    Private Sub nextAB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nextAB.Click
        ' The trial ID and password are taken as entered, with no check before moving on to the
        ' license list.
        setList(1, TrialID.Text, TrialPass.Text)
        UserID.Text = TrialID.Text
        If UserID.Text = "8hvhmbny" Or UserID.Text = "gbfijhn" Or UserID.Text = "3zdhyues" Then
            Path.Text = "C:\Selnerel"
        End If
        ' The mail address comes from a lookup by trial ID, not from user input.
        MailAddress.Text = getMailAddress(TrialID.Text)
        TabControl1.SelectedTab = TabPageList
        ProgressBar1.Value = 50
    End Sub

    Private Sub backB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles backB.Click
        TabControl1.SelectedTab = TabPageB
        ProgressBar1.Value = 20
    End Sub

    ''' <summary>
    ''' With the coupon radio chosen and a code already typed, ButtonCoupon_Click is run directly
    ''' and the coupon page is skipped; with an empty code the coupon page is shown.
    ''' </summary>
    Private Sub nextB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nextB.Click
        If RadioBA.Checked Then
            TabControl1.SelectedTab = TabPageBA
        ElseIf RadioCoupon.Checked Then
            If TextBoxCoupon.Text <> "" Then
                ButtonCoupon_Click(sender, e)
            Else
                TabControl1.SelectedTab = TabPageCoupon
            End If
        Else
            TabControl1.SelectedTab = TabPageBB
        End If
        ProgressBar1.Value = 40
    End Sub

    Private Sub backBA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles backBA.Click
        TabControl1.SelectedTab = TabPageB
        ProgressBar1.Value = 30
    End Sub

    Private Sub nextBA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nextBA.Click
        ' The license is accepted if either the plain or the protected license check returns a
        ' non-empty reply.
        If checkLicense(IDBox2.Text, LicenseKey.Text) <> "" Or checkLicenseProtect(IDBox2.Text, LicenseKey.Text) <> "" Then
            UserID.Text = IDBox2.Text
            If UserID.Text = "8hvhmbny" Or UserID.Text = "gbfijhn" Or UserID.Text = "3zdhyues" Then
                Path.Text = "C:\Selnerel"
            End If
            License.Text = LicenseKey.Text
            MailAddress.Text = getMailAddress(IDBox2.Text)
            ' This product always goes to the PC page; otherwise the mail page is shown when no
            ' mail address was found for the ID or a parent ID is set, so the user can enter or
            ' confirm contact details.
            If My.Forms.Installer.productID = "JunkParadise" Then
                TabControl1.SelectedTab = TabPagePC
                ProgressBar1.Value = 70
            ElseIf MailAddress.Text = "" Or ParentID.Text <> "" Then
                TabControl1.SelectedTab = TabPageMail
                ProgressBar1.Value = 60
            Else
                TabControl1.SelectedTab = TabPagePC
                ProgressBar1.Value = 70
            End If
        Else
            MsgBox("有効なライセンスが見つかりません")
        End If
    End Sub

    ''' <summary>
    ''' checkParent runs on every tab change, not only when the contact page opens, so anything it
    ''' changes is reapplied on each page switch.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        '連絡先ページを開いたら購入時登録に合わせる
        checkParent()
    End Sub

    Private Sub backBB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles backBB.Click
        TabControl1.SelectedTab = TabPageB
        ProgressBar1.Value = 30
    End Sub

    Private Sub nextBB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nextBB.Click
        'ユーザーIDとパスワードを確認し、ライセンス一覧へ
        If checkPassword(IDBox.Text, PassBox.Text) <> "" Then
            setList(1, IDBox.Text, PassBox.Text)
            UserID.Text = IDBox.Text
            MailAddress.Text = getMailAddress(IDBox.Text)
            TabControl1.SelectedTab = TabPageList
            ProgressBar1.Value = 50
        Else
            MsgBox("有効なライセンスが見つかりません")
        End If
    End Sub

    Private Sub backList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles backList.Click
        ' The previous page is chosen from which radio led here, matching the routes that reach
        ' the license list.
        If RadioBB.Checked Then
            TabControl1.SelectedTab = TabPageBB
        ElseIf RadioAA.Checked Then
            TabControl1.SelectedTab = TabPageAA
        Else
            TabControl1.SelectedTab = TabPageAB
        End If
        ProgressBar1.Value = 40
    End Sub

    Private Sub nextList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nextList.Click
        '一覧で選んだライセンスを使う
        If lic.Text = "" Then
            MsgBox("有効なライセンスが見つかりません")
            Exit Sub
        End If
        License.Text = lic.Text
        ' Same routing rule as nextBA_Click: the contact page is shown when the mail address is
        ' missing or a parent ID is present, otherwise the PC page.
        If MailAddress.Text = "" Or ParentID.Text <> "" Then
            TabControl1.SelectedTab = TabPageMail
            ProgressBar1.Value = 60
        Else
            TabControl1.SelectedTab = TabPagePC
            ProgressBar1.Value = 70
        End If
    End Sub

    Private Sub backMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles backMail.Click
        ' The radio that led forward decides whether Back returns to the license page, the coupon
        ' page or the license list.
        If RadioBA.Checked Then
            TabControl1.SelectedTab = TabPageBA
        ElseIf RadioCoupon.Checked Then
            TabControl1.SelectedTab = TabPageCoupon
        Else
            TabControl1.SelectedTab = TabPageList
        End If
        ProgressBar1.Value = 50
    End Sub

    Private Sub nextMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nextMail.Click
        '連絡先の確認
        If Mail.Text = "" Then
            MsgBox("メールアドレスを入力してください")
        ElseIf Not Regex.IsMatch(Mail.Text, "^[A-Z0-9._%+-]+@[A-Z0-9.-]+\.[A-Z]{2,4}$", RegexOptions.IgnoreCase) Then
            MsgBox("メールアドレスが不正です。正しく入力してください")
        ElseIf Mail.Text <> MailConfirm.Text Then
            MsgBox("メールアドレスが一致しません")
        ElseIf TelNum1.Visible And TelNum1.Text = "" Then
            MsgBox("電話番号を入力してください")
        Else
            MailAddress.Text = Mail.Text
            ' The three phone parts are joined without separators; for example "03", "1234" and
            ' "5678" become "0312345678".
            Tel.Text = TelNum1.Text & TelNum2.Text & TelNum3.Text
            ComName.Text = CName.Text
            IFName.Text = FName.Text
            TabControl1.SelectedTab = TabPagePC
            ProgressBar1.Value = 70
        End If
    End Sub

    Private Sub backPC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles backPC.Click
        TabControl1.SelectedTab = TabPageMail
        ProgressBar1.Value = 60
    End Sub

    Private Sub nextPC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nextPC.Click
        ' The description text is copied into the summary field before the path page is shown.
        Description.Text = Desc.Text
        TabControl1.SelectedTab = TabPagePath
        ProgressBar1.Value = 80
    End Sub

    Private Sub backPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles backPath.Click
        TabControl1.SelectedTab = TabPagePC
        ProgressBar1.Value = 70
    End Sub

    Private Sub nextPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nextPath.Click
        ' The chosen path is copied into InstPath here, so an edit made on the path page replaces
        ' the forced folder set earlier for the special IDs.
        InstPath.Text = Path.Text
        TabControl1.SelectedTab = TabPageInstall
        ProgressBar1.Value = 90
    End Sub

    Private Sub backInstall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles backInstall.Click
        TabControl1.SelectedTab = TabPagePath
        ProgressBar1.Value = 80
    End Sub

    ''' <summary>A coupon that is not six digits carries the user ID itself: its letters and digits.</summary>
    Public Function getDecodeCoupon(ByVal code As String) As String
        Return Common.getLetterOrDigit(code)
    End Function

    Private Sub backCoupon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles backCoupon.Click
        TabControl1.SelectedTab = TabPageB
        ProgressBar1.Value = 30
    End Sub

    ''' <summary>
    ''' Handles three cases: a six-digit numeric coupon, any other non-empty coupon, and no coupon
    ''' at all; a mail address is optional, but if one is entered it must match the same pattern
    ''' used elsewhere.
    ''' </summary>
    Private Sub ButtonCoupon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCoupon.Click
        If TextBoxMail.Text <> "" And System.Text.RegularExpressions.Regex.IsMatch(TextBoxMail.Text, "^[A-Z0-9._%+-]+@[A-Z0-9.-]+\.[A-Z]{2,4}$", System.Text.RegularExpressions.RegexOptions.IgnoreCase) = False Then
            MsgBox("メールアドレスが正しくありません")
        ElseIf TextBoxCoupon.Text <> "" Then
            'レジストリをセット
            Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "0")
            ' IsNumeric together with length 6 picks the server coupon lookup; other codes are
            ' treated as an encoded user ID.
            If TextBoxCoupon.Text.Length = 6 And IsNumeric(TextBoxCoupon.Text) Then
                Try
                    Dim couponLicense As String = " "
                    Dim cnt As Integer = 5
                    Dim res As String
                    Try
                        ' The coupon reply is read as "license,count": "ABC123,30" gives license
                        ' ABC123 and count 30; a reply without a comma sets the license, then
                        ' results(1) throws and the inner Catch keeps the default count of 5.
                        res = WebCheckCoupon(TextBoxCoupon.Text)
                        Dim results() As String = res.Split(",")
                        couponLicense = results(0)
                        cnt = results(1)
                    Catch exWeb As Exception

                    End Try
                    If couponLicense <> "" Then
                        Dim errmsg As String = ""
                        ' auto is set to False only while getLicense runs for the four products
                        ' named in the next test, and is set back to True right after that call.
                        My.Forms.Installer.auto = True
                        If My.Forms.Installer.productID = "イー・トラックス" Or My.Forms.Installer.productID = "ガーディアン" Or My.Forms.Installer.productID = "瞬速王" Or My.Forms.Installer.productID = "ラディックス" Then
                            My.Forms.Installer.auto = False
                        End If
                        My.Forms.Installer.mode = "account"
                        If My.Forms.Installer.productID = "Necfru" Then
                            ' This product requests its license with a fixed license value instead
                            ' of the one returned for the coupon, and gets no protected license
                            ' added afterwards.
                            errmsg = My.Forms.Installer.getLicense(My.Forms.Installer.mac, "1", cnt, "e5ptz26d", TextBoxMail.Text, "", "")
                            My.Forms.Installer.auto = True
                        Else
                            errmsg = My.Forms.Installer.getLicense(My.Forms.Installer.mac, "1", cnt, couponLicense, TextBoxMail.Text, "", "")
                            My.Forms.Installer.auto = True
                            ' A comma after the first character means the reply has a second
                            ' field, which is passed to addLicense as the protected license for
                            ' this machine with the same count.
                            If errmsg.IndexOf(",") > 0 Then
                                Dim resString() As String = errmsg.Split(",")
                                addLicense(resString(1), "1", cnt, My.Forms.Installer.mac, "Protect")
                            End If
                        End If
                        ' A notice is sent only when a mail address was entered, using the ID,
                        ' password and license left on the installer form by getLicense.
                        If TextBoxMail.Text <> "" Then
                            sendNotice(TextBoxMail.Text, My.Forms.Installer.makeID, My.Forms.Installer.makePass, My.Forms.Installer.makeLicense)
                        End If
                        ' For the products named in this chain the user ID and license are shown
                        ' and the wizard continues on the contact page; all other products save
                        ' and run autoInstall immediately with getLicense's reply.
                        If My.Forms.Installer.productID = "イー・トラックス" Then
                            UserID.Text = My.Forms.Installer.makeID
                            License.Text = My.Forms.Installer.makeLicense
                            checkParent()
                            TabControl1.SelectedTab = TabPageMail
                            ProgressBar1.Value = 60
                            My.Forms.Installer.saveInfo()
                        ElseIf My.Forms.Installer.productID = "ガーディアン" Then
                            UserID.Text = My.Forms.Installer.makeID
                            License.Text = My.Forms.Installer.makeLicense
                            checkParent()
                            TabControl1.SelectedTab = TabPageMail
                            ProgressBar1.Value = 60
                            My.Forms.Installer.saveInfo()
                        ElseIf My.Forms.Installer.productID = "瞬速王" Or My.Forms.Installer.productID = "ラディックス" Then
                            UserID.Text = My.Forms.Installer.makeID
                            License.Text = My.Forms.Installer.makeLicense
                            checkParent()
                            TabControl1.SelectedTab = TabPageMail
                            ProgressBar1.Value = 60
                            My.Forms.Installer.saveInfo()
                        Else
                            My.Forms.Installer.saveInfo()
                            My.Forms.Installer.autoInstall(errmsg)
                        End If
                    Else
                        MsgBox("クーポンコードが正しくありません")
                    End If
                Catch ex As Exception
                    MsgBox("クーポンコードが正しくありません")
                End Try
            Else
                Try
                    Dim couponLicense As String = " "
                    ' A non-numeric coupon uses a count of 14 instead of the 5 used for numeric
                    ' coupons.
                    Dim cnt As Integer = 14
                    Dim decodedCoupon As String
                    Try
                        ' The coupon's letters and digits are taken as the user ID and WebCheckID
                        ' maps that ID to a license.
                        decodedCoupon = getDecodeCoupon(TextBoxCoupon.Text)
                        couponLicense = WebCheckID(decodedCoupon)
                    Catch exWeb As Exception
                    End Try
                    If couponLicense <> "" Then
                        My.Forms.Installer.auto = True
                        My.Forms.Installer.mode = "account"
                        Dim errmsg As String = ""
                        errmsg = My.Forms.Installer.getLicense(My.Forms.Installer.mac, "1", cnt, couponLicense, TextBoxMail.Text, "", "")
                        ' Only the product that uses the fixed license is skipped for the
                        ' protected license taken from the reply; the two addLicense calls below
                        ' run for every product.
                        If My.Forms.Installer.productID <> "Necfru" Then
                            If errmsg.IndexOf(",") > 0 Then
                                Dim resString() As String = errmsg.Split(",")
                                addLicense(resString(1), "1", cnt, My.Forms.Installer.mac, "Protect")
                            End If
                        End If
                        ' The license found for the coupon's ID is added twice with type 0 and
                        ' count 10, once plain and once as protected.
                        addLicense(couponLicense, "0", "10", "", "")
                        addLicense(couponLicense, "0", "10", "", "Protect")
                        If TextBoxMail.Text <> "" Then
                            sendNotice(TextBoxMail.Text, My.Forms.Installer.makeID, My.Forms.Installer.makePass, My.Forms.Installer.makeLicense)
                        End If
                        If My.Forms.Installer.productID = "イー・トラックス" Then
                            UserID.Text = My.Forms.Installer.makeID
                            License.Text = My.Forms.Installer.makeLicense
                            checkParent()
                            TabControl1.SelectedTab = TabPageMail
                            ProgressBar1.Value = 60
                            My.Forms.Installer.saveInfo()
                        ElseIf My.Forms.Installer.productID = "瞬速王" Or My.Forms.Installer.productID = "ラディックス" Then
                            UserID.Text = My.Forms.Installer.makeID
                            License.Text = My.Forms.Installer.makeLicense
                            checkParent()
                            TabControl1.SelectedTab = TabPageMail
                            ProgressBar1.Value = 60
                            My.Forms.Installer.saveInfo()
                        Else
                            My.Forms.Installer.saveInfo()
                            My.Forms.Installer.autoInstall(errmsg)
                        End If
                    Else
                        MsgBox("クーポンコードが正しくありません")
                    End If
                Catch ex As Exception
                    MsgBox("クーポンコードが正しくありません")
                End Try
            End If
        Else
            ' With no coupon a license is requested with the default count of 5, and the same call
            ' is repeated with "Protect" as its sixth argument; that second reply is not kept, so
            ' only the first is passed to autoInstall.
            Dim cnt As Integer = 5
            Dim couponLicense As String = " "
            My.Forms.Installer.auto = True
            My.Forms.Installer.mode = "account"
            Dim errmsg As String = ""
            If My.Forms.Installer.productID = "Necfru" Then
                errmsg = My.Forms.Installer.getLicense(My.Forms.Installer.mac, "1", cnt, "e5ptz26d", TextBoxMail.Text, "", "")
            Else
                errmsg = My.Forms.Installer.getLicense(My.Forms.Installer.mac, "1", cnt, couponLicense, TextBoxMail.Text, "", "")
                My.Forms.Installer.getLicense(My.Forms.Installer.mac, "1", cnt, couponLicense, TextBoxMail.Text, "Protect", "")
            End If
            If TextBoxMail.Text <> "" Then
                sendNotice(TextBoxMail.Text, My.Forms.Installer.makeID, My.Forms.Installer.makePass, My.Forms.Installer.makeLicense)
            End If
            If My.Forms.Installer.productID = "イー・トラックス" Then
                UserID.Text = My.Forms.Installer.makeID
                License.Text = My.Forms.Installer.makeLicense
                checkParent()
                TabControl1.SelectedTab = TabPageMail
                ProgressBar1.Value = 60
                My.Forms.Installer.saveInfo()
            ElseIf My.Forms.Installer.productID = "瞬速王" Or My.Forms.Installer.productID = "ラディックス" Then
                UserID.Text = My.Forms.Installer.makeID
                License.Text = My.Forms.Installer.makeLicense
                checkParent()
                TabControl1.SelectedTab = TabPageMail
                ProgressBar1.Value = 60
                My.Forms.Installer.saveInfo()
            Else
                My.Forms.Installer.saveInfo()
                My.Forms.Installer.autoInstall(errmsg)
            End If
        End If
    End Sub
End Class
