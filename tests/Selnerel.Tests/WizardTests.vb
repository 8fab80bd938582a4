Imports System.Reflection
Imports Xunit
Imports Forms = Selnerel.My.MyProject

''' <summary>
''' The install wizard, page by page, with the licence server refusing. Pages behind a licence check
''' are reached as the check would have led there.
''' </summary>
Public Class WizardTests
    Implements IDisposable
    ''' <summary>
    ''' This is the message each install attempt must end with while the licence server refuses.
    ''' </summary>
    Private Const Failed As String = "インストールに失敗しました。ネットワーク環境をご確認の上、再度実行して下さい。"
    ''' <summary>
    ''' Each test instance gets its own Dialogs object. Disposing it disposes every open form, so
    ''' the next test's Forms.Install is a new instance.
    ''' </summary>
    Private ReadOnly d As New Dialogs()
    Private ReadOnly w As Selnerel.Install

    Public Sub New()
        ' Setting Installer to Nothing gives each test a fresh Installer, with productID and mode
        ' back at their defaults before the wizard reads them.
        Forms.Forms.Installer = Nothing
        w = Forms.Forms.Install
        w.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        d.Dispose()
    End Sub

    Private Sub Click(button As Button, page As TabPage)
        button.PerformClick()
        ' After the click the wizard must be on the given page.
        Assert.Same(page, w.TabControl1.SelectedTab)
    End Sub

    Private Sub Refused(button As Button, message As String)
        ' A refusal leaves the wizard on its current page and shows exactly this one message.
        ' Messages is cleared first, so earlier boxes do not count.
        Dim page As TabPage = w.TabControl1.SelectedTab
        d.Messages.Clear()
        Click(button, page)
        Assert.Equal({message}, d.Messages)
    End Sub

    <Fact>
    Public Sub LicenceKeyAndIdPasswordPathsEndAtRefusal()
        ' Both the licence-key route and the ID and password route are refused with the same
        ' message, and their back buttons return to the choice page B.
        Click(w.next1, w.TabPageB)
        w.RadioBA.Checked = True
        Click(w.nextB, w.TabPageBA)
        w.IDBox2.Text = "u1"
        w.LicenseKey.Text = "KEY-1"
        Refused(w.nextBA, "有効なライセンスが見つかりません")
        Click(w.backBA, w.TabPageB)
        w.RadioBB.Checked = True
        Click(w.nextB, w.TabPageBB)
        w.IDBox.Text = "u1"
        w.PassBox.Text = "pw"
        Refused(w.nextBB, "有効なライセンスが見つかりません")
        Click(w.backBB, w.TabPageB)
    End Sub

    <Fact>
    Public Sub LicenceListLeadsThroughContactPcAndPathToInstall()
        ' Behind nextBB's check: the account and its licences, as setList shows them.
        w.RadioBB.Checked = True
        w.UserID.Text = "u1"
        w.TabControl1.SelectedTab = w.TabPageList
        Refused(w.nextList, "有効なライセンスが見つかりません")
        ' The row's first cell is an unticked check box. The handler is invoked for cell (0, 0) as
        ' a click would invoke it, after which nextList is expected to accept the row and to copy
        ' its key into License.
        w.listLic.Rows.Add(False, "Tune", "KEY-1", "", "", "", "1")
        w.GetType().GetMethod("listLic_CellContentClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(w, {w.listLic, New DataGridViewCellEventArgs(0, 0)})
        Click(w.nextList, w.TabPageMail)
        Assert.Equal("KEY-1", w.License.Text)
        Assert.False(w.TelNum1.Visible) ' checkParent: an existing account gives only its mail address
        Refused(w.nextMail, "メールアドレスを入力してください")
        w.Mail.Text = "a@b.jp"
        w.MailConfirm.Text = "a@c.jp"
        Refused(w.nextMail, "メールアドレスが一致しません")
        w.MailConfirm.Text = "a@b.jp"
        Click(w.nextMail, w.TabPagePC)
        Assert.Equal("a@b.jp", w.MailAddress.Text)
        Click(w.backPC, w.TabPageMail)
        Click(w.backMail, w.TabPageList)
        Click(w.backList, w.TabPageBB)
        ' The test jumps straight to the mail page with the matching addresses still filled in, so
        ' nextMail passes without a message.
        w.TabControl1.SelectedTab = w.TabPageMail
        Click(w.nextMail, w.TabPagePC)
        w.Desc.Text = "PC-1"
        Click(w.nextPC, w.TabPagePath)
        Assert.Equal("PC-1", w.Description.Text)
        Click(w.backPath, w.TabPagePC)
        Click(w.nextPC, w.TabPagePath)
        Click(w.nextPath, w.TabPageInstall)
        Assert.Equal(w.Path.Text, w.InstPath.Text)
        Click(w.backInstall, w.TabPagePath)
        Click(w.nextPath, w.TabPageInstall)
        d.Messages.Clear()
        w.StartInstall.PerformClick()
        Assert.Equal({Failed}, d.Messages)
    End Sub

    <Fact>
    Public Sub CouponPathEndsAtRefusal()
        Click(w.next1, w.TabPageB)
        Click(w.nextB, w.TabPageCoupon)
        w.TextBoxCoupon.Text = "123456"
        Refused(w.ButtonCoupon, "クーポンコードが正しくありません")
        w.TextBoxCoupon.Text = "AB-12"
        Refused(w.ButtonCoupon, "クーポンコードが正しくありません")
        Click(w.backCoupon, w.TabPageB)
    End Sub

    <Fact>
    Public Sub BootKeyPathChecksItsNumbersAndEndsAtRefusal()
        ' With productID "SMT" the wizard uses the boot-key page. A wrong key is refused, while an
        ' empty key matches what the refusing server gives.
        Forms.Forms.Installer.productID = "SMT"
        w.TabControl1.SelectedTab = w.TabPageBoot ' as Installer opens it for this product
        w.BootKey.Text = "wrong"
        Refused(w.nextBoot, "起動キーが違います")
        w.BootKey.Text = "" ' the boot code the refusing server gives
        Click(w.nextBoot, w.TabPageIE)
        w.ConstNum1.Text = "123"
        ' A three-digit number fails the length check. Ten digits pass it, and then the two
        ' entries still have to be equal.
        Refused(w.nextIE, "番号の桁数が不正です。" & vbCrLf & "ハイフン（-）やスペースは除いて英数字部分のみ入力下さい")
        w.ConstNum1.Text = "0312345678"
        w.ConstNum2.Text = "0312345679"
        Refused(w.nextIE, "番号が一致しません")
        w.ConstNum2.Text = "0312345678"
        d.Messages.Clear()
        w.nextIE.PerformClick()
        Assert.Equal({Failed}, d.Messages)
    End Sub

    <Fact>
    Public Sub PreIssuedAccountSendsMailAndEndsAtRefusal()
        ' In "account" mode next1 leads to TabPage3 instead of the choice page B.
        Forms.Forms.Installer.mode = "account"
        Click(w.next1, w.TabPage3)
        Click(w.next3, w.TabPageSetMail)
        Refused(w.nextSetMail, "メールアドレスを指定してください")
        w.setMail.Text = "not a mail"
        Refused(w.nextSetMail, "メールアドレスが不正です。正しく入力してください")
        Click(w.backSetMail, w.TabPage3)
        Click(w.next3, w.TabPageSetMail)
        w.setMail.Text = "a@b.jp"
        Click(w.nextSetMail, w.TabPageInstall)
        d.Messages.Clear()
        w.StartInstall.PerformClick()
        Assert.Equal({Failed}, d.Messages)
    End Sub

    <Fact>
    Public Sub PremiumInstallEndsAtRefusalAndDealerPickKeepsItsId()
        w.ComboParentName.Items.AddRange({"A", "B"})
        w.ComboParentID.Items.AddRange({"id-a", "id-b"})
        ' Picking the second dealer name selects the dealer ID at the same index, "id-b".
        w.ComboParentName.SelectedIndex = 1
        Assert.Equal("id-b", w.ComboParentID.SelectedItem)
        w.TabControl1.SelectedTab = w.TabPagePremium ' as Installer opens it for Premium
        ' Button1 on the Premium page starts the install, which fails with the one Failed message
        ' that the constructor's fresh Dialogs recorded.
        w.Button1.PerformClick()
        Assert.Equal({Failed}, d.Messages)
    End Sub

End Class
