' Drives a tabbed installer window: on load it sets up the progress bar, fills in a default PC
' description and localises the captions, and while it runs it reshapes the contact page and lets
' the user pick the install folder. The language is read once in Install_Load into lang, and
' setLanguage must run after that because it only branches on lang. checkParent depends on the
' current tab and the entered user ID, so it does nothing until the user is on tab 4 with an ID
' filled in. Closing this form also closes Installer, whose productID decides how the contact page
' is laid out.
Partial Public Class Install
    Inherits System.Windows.Forms.Form

    Public WithEvents TextBox1 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Order matters here: lang has to be set before setLanguage runs, or the captions would be
    ''' chosen from a stale or empty value.
    ''' </summary>
    Private Sub Install_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Focus starts on the Install button rather than on the first control in tab order.
        Me.StartInstall.Select()
        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = 100
        ' The bar runs from 0 to 100, so Value reads as a percentage; starting at 10 shows some
        ' progress before any install step has run.
        ProgressBar1.Value = 10
        ' The computer's network name is filled in as a default description, so each PC gets a
        ' distinct name unless the user edits it.
        Desc.Text = System.Environment.MachineName
        lang = Common.getLanguage()
        setLanguage()
    End Sub

    ''' <summary>
    ''' Only the "en" branch changes anything: "tw" returns at once, and any other value falls
    ''' through both checks, so in both cases the controls keep the captions they already carry.
    ''' </summary>
    Public Sub setLanguage()
        If lang = "tw" Then
            Return
        End If

        ' Several labels on different tabs get the same text because each tab repeats its own
        ' heading and its own Next and Back buttons.
        If lang = "en" Then
            Me.Text = "Installer"
            Label4.Text = "Login password"
            Label2.Text = "User ID"
            backPath.Text = "Back"
            Label14.Text = "Installation destination"
            Label15.Text = "Email address"
            next1.Text = "Agree"
            Label1.Text = "Thank you for your introduction of SELNEREL-TUNE." & vbCrLf & " First of all, please confirm the use agreement."
            Label5.Text = "To install the product, user ID and license key are required." & vbCrLf & " If you don't know license key, you can find by using login password."
            Label7.Text = "User ID"
            Label6.Text = "License key"
            TabPage1.Text = "Agree"
            cancel.Text = "Disagree"
            Label28.Text = "License authentication"
            nextB.Text = "Next"
            backB.Text = "Back"
            nextBA.Text = "Next"
            backBA.Text = "Back"
            nextBB.Text = "Next"
            backBB.Text = "Back"
            nextMail.Text = "Next"
            backMail.Text = "Back"
            nextPath.Text = "Next"
            backPath.Text = "Back"
            nextPC.Text = "Next"
            backPC.Text = "Back"
            nextAA.Text = "Next"
            backAA.Text = "Back"
            next2.Text = "Next"
            back2.Text = "Back"
            nextA.Text = "Next"
            backA.Text = "Back"
            nextAB.Text = "Next"
            backAB.Text = "Back"
            nextList.Text = "Next"
            backList.Text = "Back"
            RadioBB.Text = "You know user ID and password"
            RadioBA.Text = "You know user ID and license key"
            Label13.Text = "If you don't know license key, please click Back"
            Label12.Text = "Enter your use ID and license key, and click Next"
            Label8.Text = "License authentication"
            Label21.Text = "Enter your use ID and license key, and click Next"
            Label3.Text = "Check license key"
            Label23.Text = "Please enter email address. It is necessary to re-send account information."
            Label38.Text = "Corporate name"
            Label37.Text = "Telephone number (required)"
            Label16.Text = "email address (for confirmation)"
            Label9.Text = "Register contact information"
            Label24.Text = "If you need to change installation destination, please click folder list below"
            Label10.Text = "Specify installation destination folder"
            Label25.Text = "It is necessary to install multiple PCs"
            Label20.Text = "Computer name"
            lbComName.Text = "Corporate name"
            lbTel.Text = "Telephone number"
            lbUserID.Text = "User ID"
            lbInstPath.Text = "Installation destination"
            lbMailAddress.Text = "email address"
            lbLicense.Text = "License key"
            lbDescription.Text = "PC identification name"
            Label17.Text = "Please click <Install> to start installation process"
            Label11.Text = "Install"
            StartInstall.Text = "Install"
            Label26.Text = "Enter email address used at registration"
            Label27.Text = "email address"
            Label29.Text = "Enter email address"
            Label30.Text = "Select trial or production version"
            RadioB.Text = "Install production version"
            RadioA.Text = "Install trial version"
            Label34.Text = "License authentication"
            RadioAB.Text = "Authenticate by user ID and login password"
            RadioAA.Text = "Authenticate by email address"
            Label31.Text = "Password"
            Label32.Text = "User ID"
            Label33.Text = "Enter user ID and login password"
            Label41.Text = "License key to use"
            Label36.Text = "Double click license key to use"
            Label35.Text = "Select license"
            Label22.Text = "Check license key to apply and click Next"
            Label18.Text = "Select license"
        End If
    End Sub

    ''' <summary>
    ''' Rewrites the contact-information tab for the current product. The change only goes one way:
    ''' nothing here restores hidden controls or original captions, so a second call changes nothing
    ''' more.
    ''' </summary>
    Public Sub checkParent()
        ' And does not short-circuit, so both conditions are evaluated; neither has side effects,
        ' so it behaves like AndAlso here.
        If TabControl1.SelectedIndex = 4 And UserID.Text <> "" Then
            ' Every product other than this one collapses the page to email and email
            ' confirmation, moving both pairs to the top and hiding the phone and company fields.
            If Installer.productID <> ("イー・トラックス") Then
                '問い合わせ先を購入時登録と変更
                Label15.Location = New Point(24, 48)
                Label16.Location = New Point(24, 110)
                Mail.Location = New Point(257, 46)
                MailConfirm.Location = New Point(257, 110)
                Label37.Visible = False
                Label38.Visible = False
                Label39.Visible = False
                Label40.Visible = False
                Label57.Visible = False
                TelNum1.Visible = False
                TelNum2.Visible = False
                TelNum3.Visible = False
                FName.Visible = False
                CName.Visible = False
                lbTel.Visible = False
                lbComName.Visible = False
                Tel.Visible = False
                ComName.Visible = False
            Else
                ' For the one matching product, the phone and company fields are reused: their
                ' captions become Japanese text for a student number and student name, only the
                ' first phone box stays, and the summary labels are renamed to match.
                Label37.Text = "生徒番号"
                Label38.Text = "生徒名"
                Label39.Visible = False
                Label40.Visible = False
                Label59.Visible = True
                TelNum2.Visible = False
                TelNum3.Visible = False
                lbTel.Text = "生徒番号"
                lbComName.Text = "生徒名"
                Tel.Visible = True
                ComName.Visible = True
                IFName.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Closing this window also closes Installer, so from this side the two always end together.
    ''' </summary>
    Private Sub Install_FormClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FormClosed
        Installer.Close()
    End Sub

    ''' <summary>
    ''' Clicking the Path control itself opens the picker, and its text doubles as the chosen
    ''' folder.
    ''' </summary>
    Private Sub PathSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Path.Click

        Dim haveSelect As DialogResult
        Dim folderDlg As New FolderBrowserDialog
        folderDlg.RootFolder = System.Environment.SpecialFolder.MyComputer
        ' Seeding SelectedPath with the current text opens the dialog at the folder already
        ' entered, while the My Computer root keeps every drive browsable.
        folderDlg.SelectedPath = Path.Text
        folderDlg.ShowNewFolderButton = True
        haveSelect = folderDlg.ShowDialog

        ' On Cancel or any other result, the existing path is left unchanged.
        If haveSelect = Windows.Forms.DialogResult.OK Then
            Path.Text = folderDlg.SelectedPath
        End If

    End Sub

End Class
