Imports System.Text.RegularExpressions

Partial Class Install
    Inherits System.Windows.Forms.Form

    Public Function updatePCName(ByVal mac As String, ByVal name As String) As String
        Dim ret As String = ""

        Dim req As System.Net.HttpWebRequest = Nothing
        Dim res As System.Net.HttpWebResponse = Nothing
        Try
            req = DirectCast(System.Net.WebRequest.Create("http://license-server.example/app/name.php?mac=" + mac + "&name=" + name), System.Net.HttpWebRequest)
            req.Timeout = 600000

            If Installer.proxy = False Then
                req.Proxy = Nothing
            End If

            '応答データを受信するためのStreamを取得
            res = DirectCast(req.GetResponse(), System.Net.HttpWebResponse)
            ret = Trim(Common.getContents(res.GetResponseStream()))
            Return ret
        Catch ex As Exception
            GoTo err
        End Try

err:
        Return ""


    End Function

    Public Function checkConst(ByVal num As String, ByVal pID As String) As String
        Dim prm As String = "num=" + num + "&parent=" + pID
        Dim ret As String = ""


        Dim req As System.Net.HttpWebRequest = Nothing
        Dim res As System.Net.HttpWebResponse = Nothing
        Try
            req = DirectCast(System.Net.WebRequest.Create("http://license-server.example/app/checkConst.php?" & System.Uri.EscapeUriString(prm)), System.Net.HttpWebRequest)
            req.Timeout = 600000

            If Installer.proxy = False Then
                req.Proxy = Nothing
            End If

            '応答データを受信するためのStreamを取得
            res = DirectCast(req.GetResponse(), System.Net.HttpWebResponse)
            ret = Common.getContents(res.GetResponseStream())
        Catch ex As Exception
            GoTo err
        End Try

err:
        ret = Trim(ret)
        Return ret

    End Function


    Private Sub DataGridView1_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        License.Text = ""

        Dim dg As DataGridView = CType(sender, DataGridView)

        Try
            If dg.Rows(e.RowIndex).Cells(0).ReadOnly = True Then
                MsgBox("このライセンスは使用中です")

                Return
            End If
            Dim i As Integer
            For i = 0 To listLic.RowCount - 1
                If i <> e.RowIndex Then
                    listLic.Rows(i).Cells(0).Value = False

                End If

            Next
            lic.Text = dg.Rows(e.RowIndex).Cells(2).Value
            TP.Text = dg.Rows(e.RowIndex).Cells(6).Value


        Catch ex As Exception
        End Try

    End Sub


    Private Sub cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox("インストールを中断します")
        End
    End Sub

    Private Sub backSetMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TabControl1.SelectedTab = TabPage3
        ProgressBar1.Value = 20

    End Sub

    Private Sub nextSetMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If setMail.Text = "" Then
            MsgBox("メールアドレスを指定してください")
            Return
        End If
        If Regex.IsMatch(setMail.Text, "^[A-Z0-9._%+-]+@[A-Z0-9.-]+\.[A-Z]{2,4}$", RegexOptions.IgnoreCase) Then

            MailAddress.Text = setMail.Text
            sendNotice(setMail.Text, Installer.makeID, Installer.makePass, Installer.makeLicense)
            TabControl1.SelectedTab = TabPageInstall
        Else
            MsgBox("メールアドレスが不正です。正しく入力してください")
            Return
        End If


    End Sub


    Private Sub nextBoot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Installer.productID = "G-TUNE" Or Installer.productID = "G-Premium" Then
            If BootKey.Text <> checkBootCode() Then
                MsgBox("起動キーが違います")
                Return
            End If
            modifyParent(Installer.makeID, ComboParentID.SelectedItem)
            TabControl1.SelectedTab = TabPageIE
        Else
            If BootKey.Text <> checkBootCode() Then
                MsgBox("起動キーが違います")
                Return
            End If
            TabControl1.SelectedTab = TabPageIE
        End If

    End Sub

    Private Sub nextIE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (Installer.productID = "SMT" Or Installer.productID = "SMP" Or Installer.productID = "アイ・イー") And ConstNum1.Text.Length <> 10 Then
            MsgBox("番号の桁数が不正です。" & vbCrLf & "ハイフン（-）やスペースは除いて英数字部分のみ入力下さい")
            Return
        End If

        If ConstNum1.Text.Length <> 10 And ConstNum1.Text.Length <> 11 Then
            MsgBox("番号の桁数が不正です。" & vbCrLf & "ハイフン（-）やスペースは除いて英数字部分のみ入力下さい")
            Return
        End If


        If ConstNum1.Text <> ConstNum2.Text Then
            MsgBox("番号が一致しません")
            Return
        End If
        UserID.Text = IDBox2.Text
        License.Text = LicenseKey.Text
        InstPath.Text = Path.Text
        Tel.Text = ConstNum1.Text


        StartInstall_Click(sender, e)
    End Sub


    Private Sub next3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        UserID.Text = IDBox2.Text

        License.Text = LicenseKey.Text

        MailAddress.Text = getMailAddress(IDBox2.Text)
        InstPath.Text = Path.Text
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

        Installer.saveInfo()


        If RadioSendMail.Checked Then
            TabControl1.SelectedTab = TabPageSetMail
        Else
            TabControl1.SelectedTab = TabPageInstall
        End If

    End Sub

    Private Sub back3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TabControl1.SelectedTab = TabPage1
        ProgressBar1.Value = 10

    End Sub

    Private Sub next1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If Installer.mode <> "" Then
            TabControl1.SelectedTab = TabPage3
            ProgressBar1.Value = 20
        Else
            TabControl1.SelectedTab = TabPageB
            ProgressBar1.Value = 20
        End If
    End Sub

    Private Sub back2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TabControl1.SelectedTab = TabPage1
        ProgressBar1.Value = 10

    End Sub

    Private Sub next2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If RadioA.Checked = True Then
            TabControl1.SelectedTab = TabPageA
        Else
            TabControl1.SelectedTab = TabPageB
        End If
        ProgressBar1.Value = 30

    End Sub

    Private Sub backA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        TabControl1.SelectedTab = TabPageB
        ProgressBar1.Value = 20

    End Sub

    Private Sub nextA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If RadioAA.Checked = True Then
            TabControl1.SelectedTab = TabPageAA
        Else
            TabControl1.SelectedTab = TabPageAB
        End If
        ProgressBar1.Value = 40

    End Sub

    Private Sub backAA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        TabControl1.SelectedTab = TabPageA
        ProgressBar1.Value = 30

    End Sub

    Private Sub nextAA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If MailBox.Text <> "" Then
            setList(0, MailBox.Text, vbCrLf)
            Dim ss() As String = Split(checkTrialLicense1(MailBox.Text), ",")
            UserID.Text = ss(0)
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


    Private Sub backAB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TabControl1.SelectedTab = TabPageA
        ProgressBar1.Value = 30
    End Sub

    Private Sub nextAB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        setList(1, TrialID.Text, TrialPass.Text)
        UserID.Text = TrialID.Text
        If UserID.Text = "8hvhmbny" Or UserID.Text = "gbfijhn" Or UserID.Text = "3zdhyues" Then
            Path.Text = "C:\Selnerel"
        End If
        MailAddress.Text = getMailAddress(TrialID.Text)
        TabControl1.SelectedTab = TabPageList
        ProgressBar1.Value = 50
    End Sub

    Private Sub backB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TabControl1.SelectedTab = TabPageB
        ProgressBar1.Value = 20
    End Sub


    Private Sub nextB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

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

    Private Sub backBA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        TabControl1.SelectedTab = TabPageB
        ProgressBar1.Value = 30

    End Sub

    Private Sub nextBA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If checkLicense(IDBox2.Text, LicenseKey.Text) <> "" Or checkLicenseProtect(IDBox2.Text, LicenseKey.Text) <> "" Then
            UserID.Text = IDBox2.Text
            If UserID.Text = "8hvhmbny" Or UserID.Text = "gbfijhn" Or UserID.Text = "3zdhyues" Then
                Path.Text = "C:\Selnerel"
            End If
            License.Text = LicenseKey.Text
            MailAddress.Text = getMailAddress(IDBox2.Text)
            If MailAddress.Text = "" Or ParentID.Text <> "" Then

                TabControl1.SelectedTab = TabPageMail
                ProgressBar1.Value = 60

            Else
                TabControl1.SelectedTab = TabPagePC

                ProgressBar1.Value = 70

            End If

        Else
            MsgBox("有効なライセンスが見つかりません")
            Return
        End If
    End Sub

    Private Sub backCoupon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TabControl1.SelectedTab = TabPageB
        ProgressBar1.Value = 30
    End Sub

    Private Sub ButtonCoupon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If TextBoxMail.Text <> "" And Not Regex.IsMatch(TextBoxMail.Text, "^[A-Z0-9._%+-]+@[A-Z0-9.-]+\.[A-Z]{2,4}$", RegexOptions.IgnoreCase) Then
            MsgBox("メールアドレスが正しくありません")
            Exit Sub
        End If

        If TextBoxCoupon.Text <> "" Then

            Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "0")
            If TextBoxCoupon.Text.Length = 6 And IsNumeric(TextBoxCoupon.Text) Then
                Try
                    Dim version As String = " "
                    Dim num As Integer = 5
                    Try
                        Dim re As String = WebCheckCoupon(TextBoxCoupon.Text)
                        Dim strs() As String = re.Split(","c)
                        version = strs(0)
                        num = strs(1)
                    Catch ex As Exception

                    End Try


                    If version <> "" Then
                        Dim msg As String = ""
                        Installer.auto = True
                        If Installer.productID = "イー・トラックス" Or Installer.productID = "ガーディアン" Or Installer.productID = "瞬速王" Or Installer.productID = "ラディックス" Then
                            Installer.auto = False

                        End If

                        Installer.mode = "account"
                        If Installer.productID = "Necfru" Then
                            msg = Installer.getLicense(Installer.mac, "1", num, "e5ptz26d", TextBoxMail.Text, "", "")
                            Installer.auto = True
                        Else
                            msg = Installer.getLicense(Installer.mac, "1", num, version, TextBoxMail.Text, "", "")
                            Installer.auto = True
                            If msg.IndexOf(",") > 0 Then
                                Dim ss() As String = msg.Split(","c)
                                Dim protMsg As String = ss(1)
                                addLicense(protMsg, "1", num, Installer.mac, "Protect")
                            End If
                        End If

                        If TextBoxMail.Text <> "" Then
                            sendNotice(TextBoxMail.Text, Installer.makeID, Installer.makePass, Installer.makeLicense)
                        End If

                        If Installer.productID = "イー・トラックス" Then

                            UserID.Text = Installer.makeID

                            License.Text = Installer.makeLicense

                            checkParent()

                            TabControl1.SelectedTab = TabPageMail

                            ProgressBar1.Value = 60
                            Installer.saveInfo()
                        ElseIf Installer.productID = "ガーディアン" Then

                            UserID.Text = Installer.makeID

                            License.Text = Installer.makeLicense

                            checkParent()

                            TabControl1.SelectedTab = TabPageMail

                            ProgressBar1.Value = 60
                            Installer.saveInfo()
                        ElseIf Installer.productID = "瞬速王" Or Installer.productID = "ラディックス" Then

                            UserID.Text = Installer.makeID

                            License.Text = Installer.makeLicense

                            checkParent()

                            TabControl1.SelectedTab = TabPageMail

                            ProgressBar1.Value = 60
                            Installer.saveInfo()
                        Else
                            Installer.saveInfo()
                            Installer.autoInstall(msg)

                        End If

                    Else
                        MsgBox("クーポンコードが正しくありません")
                    End If
                Catch ex As Exception
                    MsgBox("クーポンコードが正しくありません")
                End Try


            Else
                Try
                    Dim version As String = " "
                    Dim num As Integer = 14
                    Dim msg As String
                    Try
                        Dim decodeCoupon As String = getDecodeCoupon(TextBoxCoupon.Text)
                        version = WebCheckID(decodeCoupon)
                    Catch ex As Exception

                    End Try

                    If version <> "" Then

                        Installer.auto = True

                        Installer.mode = "account"

                        msg = Installer.getLicense(Installer.mac, "1", num, version, TextBoxMail.Text, "", "")
                        If Installer.productID <> "Necfru" Then
                            If msg.IndexOf(",") > 0 Then
                                Dim ss() As String = msg.Split(","c)
                                Dim protMsg As String = ss(1)
                                addLicense(protMsg, "1", num, Installer.mac, "Protect")
                            End If
                        End If

                        addLicense(version, "0", "10", "", "")
                        addLicense(version, "0", "10", "", "Protect")


                        If TextBoxMail.Text <> "" Then
                            sendNotice(TextBoxMail.Text, Installer.makeID, Installer.makePass, Installer.makeLicense)
                        End If

                        If Installer.productID = "イー・トラックス" Then

                            UserID.Text = Installer.makeID

                            License.Text = Installer.makeLicense

                            checkParent()

                            TabControl1.SelectedTab = TabPageMail

                            ProgressBar1.Value = 60
                            Installer.saveInfo()
                        ElseIf Installer.productID = "瞬速王" Or Installer.productID = "ラディックス" Then

                            UserID.Text = Installer.makeID

                            License.Text = Installer.makeLicense

                            checkParent()

                            TabControl1.SelectedTab = TabPageMail

                            ProgressBar1.Value = 60
                            Installer.saveInfo()
                        Else
                            Installer.saveInfo()
                            Installer.autoInstall(msg)

                        End If

                    Else
                        MsgBox("クーポンコードが正しくありません")
                    End If
                Catch ex As Exception
                    MsgBox("クーポンコードが正しくありません")
                End Try


            End If

        Else
            Dim num As Integer = 5
            Dim version As String = " "
            Installer.auto = True

            Installer.mode = "account"
            Dim msg As String = ""
            If Installer.productID = "Necfru" Then
                msg = Installer.getLicense(Installer.mac, "1", num, "e5ptz26d", TextBoxMail.Text, "", "")
            Else
                msg = Installer.getLicense(Installer.mac, "1", num, version, TextBoxMail.Text, "", "")
                Installer.getLicense(Installer.mac, "1", num, version, TextBoxMail.Text, "Protect", "")
            End If

            If TextBoxMail.Text <> "" Then
                sendNotice(TextBoxMail.Text, Installer.makeID, Installer.makePass, Installer.makeLicense)
            End If




            If Installer.productID = "イー・トラックス" Then

                UserID.Text = Installer.makeID

                License.Text = Installer.makeLicense

                checkParent()

                TabControl1.SelectedTab = TabPageMail

                ProgressBar1.Value = 60
                Installer.saveInfo()
            ElseIf Installer.productID = "瞬速王" Or Installer.productID = "ラディックス" Then

                UserID.Text = Installer.makeID

                License.Text = Installer.makeLicense

                checkParent()

                TabControl1.SelectedTab = TabPageMail

                ProgressBar1.Value = 60

                Installer.saveInfo()
            Else
                Installer.saveInfo()
                Installer.autoInstall(msg)

            End If

        End If

    End Sub


End Class
