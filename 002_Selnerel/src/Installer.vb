Imports System.Runtime.InteropServices
Imports System.Text
Imports System.ServiceProcess
Imports System.IO
Imports System.IO.Compression
Imports System.Threading
Imports System.Reflection

Public Class Installer
    ''' <summary>
    ''' Install folder. mainProcess first fills it from Common.isInstalled, but every getLicense
    ''' call resets it to the Program Files folder. All file updates, shortcuts and registry paths
    ''' written later are built from whatever value it holds at that moment.
    ''' </summary>
    Public installPath As String
    ''' <summary>
    ''' exp and type on the next line are only assigned by INST2Exp, from the third and fifth
    ''' comma-separated fields of its server reply.
    ''' </summary>
    Public exp As String
    Public type As String
    ''' <summary>
    ''' Adapter address sent as the mac parameter of every license request. mainProcess fills it
    ''' from Common.getPrimaryMAC, and WebMacAll then replaces it with whichever adapter the server
    ''' recognised, if any.
    ''' </summary>
    Public mac As String
    ''' <summary>
    ''' Ratio of 96 to the form's current autoscale width, computed in Installer_Load.
    ''' </summary>
    Public factor As Double
    Public lang As String
    ''' <summary>
    ''' Product key that drives every branch in Installer_Load and mainProcess. It defaults to a
    ''' fixed value and is overridden when the file name or the ProductName matches a case.
    ''' </summary>
    Public productID As String
    ''' <summary>
    ''' makeLicense, makeID, makePass, makeParent and makeProtect hold what getLicense parsed from
    ''' the server reply, and saveInfo writes them out. makeID is also sent back as the uid
    ''' parameter of every later getLicense request, so one reply feeds into the next request.
    ''' </summary>
    Public makeLicense As String
    Public makeID As String
    Public makePass As String
    Public makeParent As String
    Public makeProtect As String
    ''' <summary>
    ''' Either "account", "lic" or "". It must be set before getLicense is called, because it is
    ''' sent in the query and also selects how the reply is parsed. saveInfo branches on the same
    ''' value.
    ''' </summary>
    Public mode As String
    ''' <summary>
    ''' Sent as the auto query parameter. mainProcess sets it True for products installed without
    ''' the wizard and False before any interactive product's request.
    ''' </summary>
    Public auto As Boolean
    ''' <summary>
    ''' Label used in the name of the account-information desktop shortcut that saveInfo creates.
    ''' mainProcess falls back to a fixed name when no branch set it.
    ''' </summary>
    Public pgName As String
    ''' <summary>
    ''' When False, every web request in this class sets req.Proxy to Nothing, so it connects
    ''' directly. mainProcess sets it True only after a direct connectivity check fails.
    ''' </summary>
    Public proxy As Boolean

    Public info As PCInfo
    ''' <summary>
    ''' Result of Common.isOEM. Any value other than "0" routes to the wizard layout without coupons
    ''' when the server has no record of this PC.
    ''' </summary>
    Public oem As String

    ''' <summary>
    ''' Win32 call that writes the short (8.3) form of a path into the buffer and returns its
    ''' length, or 0 on failure. Only GetShortPath calls it.
    ''' </summary>
    <DllImport("kernel32.dll", CharSet:=CharSet.Auto)> _
    Private Shared Function GetShortPathName( _
      <MarshalAs(UnmanagedType.LPTStr)> _
      ByVal lpszLongPath As String, _
      <MarshalAs(UnmanagedType.LPTStr)> _
      ByVal lpszShortPath As StringBuilder, _
      ByVal cchBuffer As Integer) As Integer
    End Function


    ''' <summary>
    ''' Runs when the form loads. It works out productID, first from the executable's file name and
    ''' then from the assembly's ProductName. It rebrands labels on the Install and Maintain forms,
    ''' writes OEM registry flags, computes the scaling factor and language, and stops running
    ''' instances. Then it calls mainProcess. Because the language condition below always takes the
    ''' Else branch, this form's own language picker is never shown from here.
    ''' </summary>
    Private Sub Installer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Default install location shown on the Install form. The actual installPath is decided
        ' later in mainProcess and getLicense.
        Install.Path.Text = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles) + "\Selnerel"
        proxy = False

        ' Fallback product ID, used when neither Select Case below matches.
        productID = "松風"

        ' Worked example: for a location ending in "\123456789JES-Trial (1).exe", the Substring
        ' below skips the backslash and the next nine characters, leaving "JES-Trial (1).exe". The
        ' last "." is at 13 and the last space at 9, so the cut point becomes 9 and the result is
        ' "JES-Trial".
        Dim fileName As String = Assembly.GetExecutingAssembly.Location

        Try
            ' Starts ten characters after the last path separator. If the name is shorter than
            ' that, Substring throws, the empty Catch swallows it, and fileName keeps the full
            ' path, which matches no case.
            fileName = fileName.Substring(fileName.LastIndexOfAny({"\"c, "/"c}) + 10)
            Dim l As Integer = fileName.LastIndexOf(".")
            ' The cut point moves back to the last space or "[" when one lies before the
            ' extension, so suffixes like " (1)" or "[2]" added to a copied file are dropped. The
            ' test uses > 0, so a space or bracket at index 0 is ignored.
            Dim k As Integer = fileName.LastIndexOf(" ")
            If k > 0 And l > k Then l = k
            Dim i As Integer = fileName.LastIndexOf("[")
            If i > 0 And l > i Then l = i
            fileName = fileName.Substring(0, l)
        Catch ex As Exception
        End Try

        ' First mapping, from the trimmed file name to productID. Branded cases also replace the
        ' placeholder text "SELNEREL-TUNE" in the title labels of both forms.
        Select Case fileName
            Case "Recomm"
                productID = "レカム"
            Case "AlphaTechno"
                productID = "アルファテクノ"
            Case "JunkParadise"
                productID = "JunkParadise"
            Case "Peees"
                productID = "Peace"
            Case "JES"
                productID = "JES"
            Case "JES-Trial"
                productID = "JES試用"
            Case "JPCS-Trial"
                productID = "JPCS-Trial"
            Case "JPCS-Product"
                productID = "JPCS-Product"
            Case "JPCS-Premium"
                productID = "JPCS-Premium"
            Case "JPCS-M-Tune"
                productID = "JPCS-M-Tune"
            Case "JPCS-M-Protect"
                productID = "JPCS-M-Protect"
            Case "JPCS-M-Premium"
                productID = "JPCS-M-Premium"
            Case "Academic"
                productID = "ラネクシー"
            Case "Guardian"
                productID = "ガーディアン"
            Case "FT"
                productID = "エフティー"
            Case "Necfru"
                productID = "Necfru"
            Case "Premium"
                productID = "Premium"
            Case "TechnoBlood"
                productID = "テクノブラッド"
            Case "IET"
                productID = "アイ・イー試用"
            Case "IEM"
                productID = "アイ・イー"
            Case "RP"
                productID = "Real"
            Case "VectorTrial"
                productID = "VectorTrial"
            Case "VectorProduct"
                productID = "VectorProduct"
            Case "Vision"
                productID = "Vision"
            Case "GOM"
                productID = "GOM"
            Case "ShiestBooster"
                productID = "益祥"
                Install.Label1.Text = Install.Label1.Text.Replace("SELNEREL-TUNE", "ShiestBooster")
                Maintain.Label21.Text = Maintain.Label21.Text.Replace("SELNEREL-TUNE", "ShiestBooster")
            Case "SakuSakuMeijin"
                productID = "ダンゴネット"
                Install.Label1.Text = Install.Label1.Text.Replace("SELNEREL-TUNE", "サクサク名人")
                Maintain.Label21.Text = Maintain.Label21.Text.Replace("SELNEREL-TUNE", "サクサク名人")
            Case "Radix"
                productID = "ラディックス"
            Case "VerOS"
                productID = "販売店OS"
            Case "VerNS"
                productID = "販売店NS"
            Case "VerJack"
                productID = "Jack"
            Case "DMM"
                productID = "DMM"
            Case "SMT"
                productID = "SMT"
            Case "SMP"
                productID = "SMP"
            Case "TuneO"
                productID = "TuneOEM"
            Case "PremiumO"
                productID = "PremiumOEM"
            Case "KaiSoku"
                productID = "快速"
                Install.Label1.Text = Install.Label1.Text.Replace("SELNEREL-TUNE", "快速")
                Maintain.Label21.Text = Maintain.Label21.Text.Replace("SELNEREL-TUNE", "快速")
            Case "OrangeOne"
                productID = "オレンジワン"
                Install.Label1.Text = Install.Label1.Text.Replace("SELNEREL-TUNE", "smile express")
                Maintain.Label21.Text = Maintain.Label21.Text.Replace("SELNEREL-TUNE", "smile express")
            Case "ShunsokuOh"
                productID = "瞬速王"
                Install.Label1.Text = Install.Label1.Text.Replace("SELNEREL-TUNE", "瞬速王")
                Maintain.Label21.Text = Maintain.Label21.Text.Replace("SELNEREL-TUNE", "瞬速王")
            Case "RS"
                productID = "RS"
                Install.Label1.Text = Install.Label1.Text.Replace("SELNEREL-TUNE", "RS-TUNE")
                Maintain.Label21.Text = Maintain.Label21.Text.Replace("SELNEREL-TUNE", "RS-TUNE")
            Case "RSV"
                productID = "RSV"
                Install.Label1.Text = Install.Label1.Text.Replace("SELNEREL-TUNE", "スマイルワクチン")
                Maintain.Label21.Text = Maintain.Label21.Text.Replace("SELNEREL-TUNE", "スマイルワクチン")
            Case "GTune"
                productID = "G-TUNE"
                Install.Label1.Text = Install.Label1.Text.Replace("SELNEREL-TUNE", "G-TUNE")
                Maintain.Label21.Text = Maintain.Label21.Text.Replace("SELNEREL-TUNE", "G-TUNE")
            Case "GPremium"
                productID = "G-Premium"
                Install.Label1.Text = Install.Label1.Text.Replace("SELNEREL-TUNE", "G-Premium")
                Maintain.Label21.Text = Maintain.Label21.Text.Replace("SELNEREL-TUNE", "G-Premium")
            Case "Takizawa"
                productID = "高速タキザワくん"
                Install.Label1.Text = Install.Label1.Text.Replace("SELNEREL-TUNE", "高速タキザワくん")
                Install.Label49.Text = "電話番号を入力してください。ハイフン（-）・スペースは不要"
                Install.Label50.Text = "電話番号"
                Install.Label52.Text = "電話番号（再入力）"
                Maintain.Label21.Text = Maintain.Label21.Text.Replace("SELNEREL-TUNE", "高速タキザワくん")
            Case "TakizawaPro"
                productID = "TakizawaPro"
                Install.Label1.Text = Install.Label1.Text.Replace("SELNEREL-TUNE", "高速タキザワくん")
                Install.Label49.Text = "電話番号を入力してください。ハイフン（-）・スペースは不要"
                Install.Label50.Text = "電話番号"
                Install.Label52.Text = "電話番号（再入力）"
                Maintain.Label21.Text = Maintain.Label21.Text.Replace("SELNEREL-TUNE", "高速タキザワくん")
            ' This case hides Label53 and GroupBox17, and limits TelNum1 to 10 characters in a
            ' narrower box.
            Case "ETracks"
                productID = "イー・トラックス"
                Install.Label53.Visible = False
                Install.GroupBox17.Visible = False
                Install.TelNum1.MaxLength = 10
                Install.TelNum1.Size = New Size(93, 19)
            Case "GTuneTrial"
                productID = "G-Trial"
        End Select

        ' Second mapping, from the assembly's ProductName. It runs after the file-name mapping, so
        ' a match here overrides productID. Label rebranding only takes effect once: whichever
        ' Replace runs first removes the placeholder, and a later Replace finds nothing to change.
        Select Case Me.ProductName
            Case "Installer for Recomm"
                productID = "レカム"
            Case "Installer for AlphaTechno"
                productID = "アルファテクノ"
            Case "Installer for JunkParadise"
                productID = "JunkParadise"
            Case "Installer for Peees"
                productID = "Peace"
            Case "Installer for JES"
                productID = "JES"
            Case "Installer for JES試用"
                productID = "JES試用"
            Case "Installer for 日本PCサービス試用版"
                productID = "JPCS-Trial"
            Case "Installer for 日本PCサービス製品版"
                productID = "JPCS-Product"
            Case "Installer for 日本PCサービス完全版"
                productID = "JPCS-Premium"
            Case "Installer for 日本PCサービス導入版Tune"
                productID = "JPCS-M-Tune"
            Case "Installer for 日本PCサービス導入版Protect"
                productID = "JPCS-M-Protect"
            Case "Installer for 日本PCサービス導入版Premium"
                productID = "JPCS-M-Premium"
            Case "Installer for Academic"
                productID = "ラネクシー"
            Case "Installer for Guardian"
                productID = "ガーディアン"
            Case "Installer for FT"
                productID = "エフティー"
            Case "Installer for Necfru"
                productID = "Necfru"
            Case "Installer for Premium"
                productID = "Premium"
            Case "Installer for TechnoBlood"
                productID = "テクノブラッド"
            Case "Installer for IE"
                productID = "アイ・イー"
            Case "Installer for IE試用"
                productID = "アイ・イー試用"
            Case "Installer for RP"
                productID = "Real"
            Case "Installer for Vector試用版"
                productID = "VectorTrial"
            Case "Installer for Vector製品版"
                productID = "VectorProduct"
            Case "Installer for Vision"
                productID = "Vision"
            Case "Installer for GOM"
                productID = "GOM"
            Case "Installer for ShiestBooster"
                productID = "益祥"
                Install.Label1.Text = Install.Label1.Text.Replace("SELNEREL-TUNE", "ShiestBooster")
                Maintain.Label21.Text = Maintain.Label21.Text.Replace("SELNEREL-TUNE", "ShiestBooster")
            Case "Installer for SakuSakuMeijin"
                productID = "ダンゴネット"
                Install.Label1.Text = Install.Label1.Text.Replace("SELNEREL-TUNE", "サクサク名人")
                Maintain.Label21.Text = Maintain.Label21.Text.Replace("SELNEREL-TUNE", "サクサク名人")
            Case "Installer for ラディックス"
                productID = "ラディックス"
            Case "Installer for VerOS"
                productID = "販売店OS"
            Case "Installer for VerNS"
                productID = "販売店NS"
            Case "Installer for VerJack"
                productID = "Jack"
            Case "Installer for DMM"
                productID = "DMM"
            Case "Installer for シゴトのミカタTune"
                productID = "SMT"
            Case "Installer for シゴトのミカタPremium"
                productID = "SMP"
            Case "Installer for TuneO"
                productID = "TuneOEM"
            Case "Installer for PremiumO"
                productID = "PremiumOEM"
            Case "Installer for 快速"
                productID = "快速"
                Install.Label1.Text = Install.Label1.Text.Replace("SELNEREL-TUNE", "快速")
                Maintain.Label21.Text = Maintain.Label21.Text.Replace("SELNEREL-TUNE", "快速")
            Case "Installer for OrangeOne"
                productID = "オレンジワン"
                Install.Label1.Text = Install.Label1.Text.Replace("SELNEREL-TUNE", "smile express")
                Maintain.Label21.Text = Maintain.Label21.Text.Replace("SELNEREL-TUNE", "smile express")
            Case "Installer for 瞬速王"
                productID = "瞬速王"
                Install.Label1.Text = Install.Label1.Text.Replace("SELNEREL-TUNE", "瞬速王")
                Maintain.Label21.Text = Maintain.Label21.Text.Replace("SELNEREL-TUNE", "瞬速王")
            ' The rebranding text differs from the file-name case of the same product. If the file
            ' name already matched, that earlier text stays, because the placeholder is gone.
            Case "Installer for RS"
                productID = "RS"
                Install.Label1.Text = Install.Label1.Text.Replace("SELNEREL-TUNE", "SmileBoost")
                Maintain.Label21.Text = Maintain.Label21.Text.Replace("SELNEREL-TUNE", "SmileBoost")
            Case "Installer for スマイルワクチン"
                productID = "RSV"
                Install.Label1.Text = Install.Label1.Text.Replace("SELNEREL-TUNE", "スマイルワクチン")
                Maintain.Label21.Text = Maintain.Label21.Text.Replace("SELNEREL-TUNE", "スマイルワクチン")
            Case "Installer for G-TUNE"
                productID = "G-TUNE"
                Install.Label1.Text = Install.Label1.Text.Replace("SELNEREL-TUNE", "G-TUNE")
                Maintain.Label21.Text = Maintain.Label21.Text.Replace("SELNEREL-TUNE", "G-TUNE")
            Case "Installer for G-Premium"
                productID = "G-Premium"
                Install.Label1.Text = Install.Label1.Text.Replace("SELNEREL-TUNE", "G-Premium")
                Maintain.Label21.Text = Maintain.Label21.Text.Replace("SELNEREL-TUNE", "G-Premium")
            Case "Installer for 高速タキザワくん"
                productID = "高速タキザワくん"
                Install.Label1.Text = Install.Label1.Text.Replace("SELNEREL-TUNE", "高速タキザワくん")
                Maintain.Label21.Text = Maintain.Label21.Text.Replace("SELNEREL-TUNE", "高速タキザワくん")
                Install.Label49.Text = "電話番号を入力してください。ハイフン（-）・スペースは不要"
                Install.Label50.Text = "電話番号"
                Install.Label52.Text = "電話番号（再入力）"
            Case "Installer for 高速タキザワくんPro"
                productID = "TakizawaPro"
                Install.Label1.Text = Install.Label1.Text.Replace("SELNEREL-TUNE", "高速タキザワくん")
                Install.Label49.Text = "電話番号を入力してください。ハイフン（-）・スペースは不要"
                Install.Label50.Text = "電話番号"
                Install.Label52.Text = "電話番号（再入力）"
                Maintain.Label21.Text = Maintain.Label21.Text.Replace("SELNEREL-TUNE", "高速タキザワくん")
            Case "Installer for イー・トラックス"
                productID = "イー・トラックス"
                Install.Label53.Visible = False
                Install.GroupBox17.Visible = False
                Install.TelNum1.MaxLength = 10
                Install.TelNum1.Size = New Size(93, 19)
            Case "Installer for G-Tune試用版"
                productID = "G-Trial"
        End Select

        ' Computed before the branding branch and read again in mainProcess when the wizard layout
        ' is chosen.
        oem = Common.isOEM(True, True)
        ' OEM product IDs only force two feature flags to 0 in the product's registry key. They
        ' get no vendor text, no pgName and no coupon here.
        If (productID = "TuneOEM" Or productID = "PremiumOEM") Then
            Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "iTunes", "REG_DWORD", "0")
            Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "WinSearch", "REG_DWORD", "0")
        Else
            ' Non-OEM products append vendor text to TextBox1. Some also set pgName or pre-fill
            ' the coupon box. The last Else supplies default vendor text for every product not
            ' listed.
            If productID = "益祥" Then
                Install.TextBox1.Text += "株式会社ミナモ"
            ElseIf productID = "ダンゴネット" Then
                Install.TextBox1.Text += "株式会社アオバ"
            ElseIf productID = "快速" Then
                Install.TextBox1.Text += "コハク株式会社"
            ElseIf productID = "瞬速王" Then
                pgName = "瞬速王"
                Install.TextBoxCoupon.Text = "292365"
                Install.TextBox1.Text += "株式会社ツバサ サンプル区1-2-3 5F"
            ElseIf productID = "JunkParadise" Then
                pgName = "じゃんぱらTune"
            ElseIf productID = "ラディックス" Then
                pgName = "ＰＣクリーナー"
                Install.TextBoxCoupon.Text = "482571"
                Install.TextBox1.Text += "ナギサ株式会社" & vbCrLf & "〒100-0001" & vbCrLf & "サンプル県サンプル区4-5-6　サンプルビル" & vbCrLf & "TEL:03（0000）0000"
            ElseIf productID = "RSV" Then
                pgName = "スマイルワクチン"
                Install.TextBox1.Text += "〒500-0001" & vbCrLf & "サンプル県サンプル市7-8-9　サンプルビル7階" & vbCrLf & "株式会社ヒイラギ"
            ElseIf productID = "SMT" Or productID = "SMP" Then
                pgName = "シゴトのミカタ"
                If productID = "SMT" Then
                    Install.Text = "インストーラー：シゴトのミカタTune"
                    Install.TabPageBoot.BackColor = Color.MidnightBlue
                Else
                    Install.Text = "インストーラー：シゴトのミカタPremium"
                    Install.TabPageBoot.BackColor = Color.Crimson
                End If
            ElseIf productID = "JPCS-Trial" Or productID = "JPCS-Product" Or productID = "JPCS-Premium" Or productID = "JPCS-M-Tune" Or productID = "JPCS-M-Protect" Or productID = "JPCS-M-Premium" Then
                pgName = "ミライサポート"
                If IO.Directory.Exists("C:\Program Files\toshiba\AVApplication") Or IO.Directory.Exists("C:\Program Files (x86)\toshiba\AVApplication") Then
                    Dim rst As MsgBoxResult = MsgBox("AVApplicationが動かなくなるケースが報告されています。" & vbCrLf & "インストールを続行しますか？", MsgBoxStyle.OkCancel)
                    ' The box is OkCancel, so Cancel is the only reply that leads to exit. The No
                    ' comparison never matches.
                    If rst = MsgBoxResult.No Or rst = MsgBoxResult.Cancel Then
                        Application.Exit()
                        Return
                    End If
                End If
            ElseIf productID = "ガーディアン" Then
                Install.TextBoxCoupon.Text = "889764"
            Else
                Install.TextBox1.Text += "〒200-0001" & vbCrLf & "サンプル県サンプル市1-1-1" & vbCrLf & "株式会社(ハルカゼ)"
            End If

        End If

        ' Example: if the form scales by DPI and the display runs at 120 DPI, the width is 120 and
        ' factor is 0.8.
        factor = 96 / Me.CurrentAutoScaleDimensions.Width
        lang = Common.getLanguage()

        ' Stops the running main program and Tachikaze before any licensing or file work, so the
        ' executables updated later are not held open by running instances.
        Common.killProcessByName("Selnerel")
        Common.killProcessByName("Tachikaze")

        If lang = "" And 0 Then
            Me.Opacity = 100
            Me.WindowState = FormWindowState.Normal

            Common.AutoScaleButton(Button1)
            Common.AutoScaleCombobox(ComboBox1)
        Else
            mainProcess()
        End If

    End Sub

    ''' <summary>
    ''' Maps the picker to a language code, stores it in the product's registry key, hides this form
    ''' and continues with mainProcess. If nothing is selected, lang keeps its earlier value.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Select Case ComboBox1.SelectedIndex
            Case 0
                lang = "jp"
            Case 1
                lang = "en"
            Case 2
                lang = "tw"
        End Select
        Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "Language", "REG_SZ", lang)

        Me.Visible = False
        mainProcess()
    End Sub

    ''' <summary>
    ''' Main decision flow. It scales the wizard controls and checks connectivity, with a proxy
    ''' fallback. It reads the MAC and install path, then asks the server whether any adapter is
    ''' known. It then picks either an automatic install (request a license, saveInfo, then
    ''' autoInstall) or an interactive path that shows the Install or Maintain form. Failures in the
    ''' early steps show a message and End the process at once.
    ''' </summary>
    Sub mainProcess()
        Dim isOnline As Boolean = False
        ' Must run before any branch shows Install or Maintain, so their controls are already
        ' resized when they appear.
        scaling()
        Try
            ' First try connects directly. On failure, proxy becomes True and the check is
            ' repeated through the system proxy. That flag then decides how every later web
            ' request is routed.
            isOnline = Common.isConnected(False, False, proxy)
            If Not isOnline Then
                proxy = True
                isOnline = Common.isConnected(True, True, proxy)
            End If
        Catch ex As Exception
            MsgBox("接続確認でエラー" & vbCrLf & ex.Message())
            End
        End Try

        Try
            ' Primary adapter address. WebMacAll may later replace it with another adapter the
            ' server recognises.
            mac = Common.getPrimaryMAC(True, True)
        Catch ex As Exception
            MsgBox("MACアドレス取得でエラー" & vbCrLf & ex.Message())
            End
        End Try

        Try

            ' Only kept until a branch calls getLicense, which resets installPath to the Program
            ' Files folder.
            installPath = Common.isInstalled(False, False)
        Catch ex As Exception
            MsgBox("インストールパスの取得でエラー" & vbCrLf & ex.Message())
            End
        End Try

        Try
            Dim ans As String
            Dim objWsSh

            Dim deskPath As String
            Dim programPath As String

            Dim license As String

            ' A non-empty reply means the server already knows one of this PC's adapters, and mac
            ' now holds that adapter. The form selection at the end of this method uses it: no
            ' record sends most products to Install, a record sends them to Maintain.
            ans = WebMacAll()
            objWsSh = CreateObject("Wscript.Shell")
            deskPath = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
            programPath = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs") + "\"
            license = ""

            ' Default for the automatic branches. The interactive Else branch resets it to False
            ' before any request, so the value sent to the server matches the path taken.
            auto = True

            If pgName = "" Then
                pgName = "SELNEREL-TUNE"
            End If

            ' Stops three update-related services. Failures are ignored, so a missing or protected
            ' service does not block the install.
            Try
                Common.stopService("Automatic Updates")
                Common.stopService("WUAUSERV")
                Common.stopService("BITS")
            Catch ex As Exception

            End Try

            ' Automatic products all follow one pattern. Set mode, request a license with a fixed
            ' type, day count and parent code, save the account file, then let autoInstall act on
            ' the reply. No wizard is shown.
            If productID = "Real" Then
                mode = "account"
                license = getLicense(mac, "1", "14", "nijyb3bw", "", "", "")
                saveInfo()
                autoInstall(license)
                Return
            ElseIf productID = "Vector" Then
                mode = "account"
                license = getLicense(mac, "1", "14", "mjrwv78e", "", "", "")
                ' IndexOf > 0 requires a comma after the first character. The second
                ' comma-separated field is then registered through Install.addLicense as a Protect
                ' key with the same type and days. Example: reply "A,B,C" passes "B".
                If license.IndexOf(",") > 0 Then
                    Dim key() As String = license.Split(",")
                    Dim protect As String = key(1)
                    Install.addLicense(protect, "1", "14", mac, "Protect")
                End If
                saveInfo()
                autoInstall(license)
            ElseIf productID = "JPCS-Trial" Then
                mode = "account"
                license = getLicense(mac, "1", "31", "urkif3kb", "", "", "")
                If license.IndexOf(",") > 0 Then
                    Dim key() As String = license.Split(",")
                    Dim protect As String = key(1)
                    Install.addLicense(protect, "1", "31", mac, "Protect")
                End If
                ' This OEM value is written before autoInstall. For this product autoInstall
                ' writes 19 to the same value when the reply is not a sentinel, so 17 only remains
                ' after an error, "installed" or "existed" reply.
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "17")
                saveInfo()
                autoInstall(license)
            ElseIf productID = "アルファテクノ" Then
                mode = "account"
                license = getLicense(mac, "1", "14", "iv5k5ja", "", "", "")

                If license.IndexOf(",") > 0 Then
                    Dim key() As String = license.Split(",")
                    Dim protect As String = key(1)
                    Install.addLicense(protect, "1", "14", mac, "Protect")
                End If

                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "0")
                saveInfo()
                autoInstall(license)
                Return
            ElseIf productID = "GOM" Then
                ' In "lic" mode the whole reply is the license, and getLicense uses the parent
                ' code as makeID.
                mode = "lic"
                license = getLicense(mac, "1", "14", "pu54wexb", "", "", "")
                saveInfo()
                autoInstall(license)
            ElseIf productID = "アイ・イー試用" Then
                mode = "account"
                license = getLicense(mac, "1", "10", "74m6hk5j", "", "", "")
                saveInfo()
                autoInstall(license)
            ElseIf productID = "テクノブラッド" Then
                mode = "account"
                license = getLicense(mac, "1", "14", "8du78t58", "", "", "")
                saveInfo()
                autoInstall(license)
            ElseIf productID = "販売店OS" Then
                mode = "account"
                license = getLicense(mac, "1", "14", "7ea6igvf", "", "", "")
                saveInfo()
                autoInstall(license)
            ElseIf productID = "販売店NS" Then
                mode = "account"
                license = getLicense(mac, "1", "14", "7dwgmxz3", "", "", "")
                saveInfo()
                autoInstall(license)
            ElseIf productID = "JES試用" Then
                mode = "account"
                license = getLicense(mac, "1", "31", "x8vke5r4", "", "", "")
                saveInfo()
                autoInstall(license)
            ElseIf productID = "Jack" Then
                mode = "account"
                license = getLicense(mac, "1", "14", "as5h6fbh", "", "", "")
                saveInfo()
                autoInstall(license)
            ElseIf productID = "JPCS-Premium" Then
                ' Premium-type products send no license request here. They open the wizard
                ' directly on the premium tab.
                Install.TabControl1.SelectedTab = Install.TabPagePremium
                Install.Show()
                Install.Focus()
            ElseIf productID = "Premium" Then
                Install.TabControl1.SelectedTab = Install.TabPagePremium
                Install.Show()
                Install.Focus()
            ElseIf productID = "TakizawaPro" Then
                Install.TabControl1.SelectedTab = Install.TabPagePremium
                Install.Show()
                Install.Focus()
            Else

                ' Interactive products: auto is cleared before any request. Each branch may
                ' prepare fields or form text, and the shared block after the branches chooses
                ' which form to show.
                auto = False
                If productID = "Vision" Then
                    mode = "lic"
                    ' The return value is discarded. getLicense still fills the license fields and
                    ' the wizard's ID and license boxes in "lic" mode.
                    getLicense(mac, "1", "14", "dik85pz", "", "", "")
                ElseIf productID = "Necfru" Then
                    ' No server request. mode stays empty and only the OEM registry value 11 is
                    ' written.
                    mode = ""
                    pgName = "ネクフル"
                    Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "11")
                ElseIf productID = "ダンゴネット" Then
                    mode = "account"
                    pgName = "サクサク名人"
                    getLicense(mac, "1", "14", "i22utc6w", "", "", "")
                ElseIf productID = "益祥" Then
                    mode = "account"
                    pgName = "ShiestBooster"
                    getLicense(mac, "1", "10", "4gtbg4t", "", "", "")
                ElseIf productID = "オレンジワン" Then
                    mode = "account"
                    pgName = "smile express"
                    getLicense(mac, "1", "14", "632hf6yp", "", "", "")
                ElseIf productID = "アイ・イー" Then
                    Try
                        mode = "account"
                        auto = False
                        ' Monthly-type check. An "installed" reply means an installation already
                        ' exists. The existing program is then launched from installPath, which
                        ' getLicense has just reset to the Program Files folder, the maintenance
                        ' form is shown, and Return skips the form selection below. Any other
                        ' reply opens the wizard on the boot tab.
                        license = getLicense(mac, "4", "0", "74m6hk5j", "", "", "")
                        If license = "installed" Then
                            MsgBox("既に月額版がインストールされています")
                            Try
                                System.Diagnostics.Process.Start(installPath & "\Selnerel.exe")
                            Catch ex As Exception
                            End Try
                            Maintain.Show()
                            Maintain.Focus()
                            Return
                        Else
                            Install.TabControl1.SelectedTab = Install.TabPageBoot
                        End If
                    Catch ex As Exception
                    End Try
                ElseIf productID = "SMT" Then
                    Try
                        mode = "account"
                        auto = False
                        license = getLicense(mac, "4", "0", "ueu647hz", "", "", "")
                        If license = "installed" Then
                            MsgBox("既に月額版がインストールされています")
                            Try
                                System.Diagnostics.Process.Start(installPath & "\Selnerel.exe")
                            Catch ex As Exception

                            End Try
                            Maintain.Show()
                            Maintain.Focus()
                            Return
                        Else
                            Install.TabControl1.SelectedTab = Install.TabPageBoot
                        End If
                    Catch ex As Exception
                    End Try
                ElseIf productID = "SMP" Then
                    Try
                        mode = "account"
                        auto = False
                        license = getLicense(mac, "4", "0", "j68arp7m", "", "", "")
                        ' Protect registration runs before the "installed" test. The bare
                        ' "installed" sentinel has no comma, so it never triggers addLicense.
                        If license.IndexOf(",") > 0 Then
                            Dim key() As String = license.Split(",")
                            Dim protect As String = key(1)
                            Install.addLicense(protect, "4", "0", mac, "Protect")
                        End If

                        If license = "installed" Then
                            MsgBox("既に月額版がインストールされています")
                            Try
                                System.Diagnostics.Process.Start(installPath & "\Selnerel.exe")
                            Catch ex As Exception
                            End Try
                            Maintain.Show()
                            Maintain.Focus()
                            Return
                        Else
                            Install.TabControl1.SelectedTab = Install.TabPageBoot
                        End If
                    Catch ex As Exception
                    End Try
                ElseIf productID = "RS" Then
                    pgName = "スマイルブースト"
                    Try
                        mode = "account"
                        auto = False
                        license = getLicense(mac, "4", "0", "42tua6vf", "", "", "")
                        If license = "installed" Then
                            MsgBox("既に月額版がインストールされています")
                            Try
                                System.Diagnostics.Process.Start(installPath & "\Selnerel.exe")
                            Catch ex As Exception

                            End Try
                            Maintain.Show()
                            Maintain.Focus()
                            Return
                        Else
                            Install.TabControl1.SelectedTab = Install.TabPageBoot
                        End If
                        saveInfo()
                    Catch ex As Exception
                    End Try
                ElseIf productID = "G-TUNE" Then
                    pgName = "G-TUNE"
                    Try
                        mode = "account"
                        auto = False
                        license = getLicense(mac, "4", "0", "d7vhzs2c", "", "", "")
                        ' Fills the parent name and ID combo boxes from the server before the
                        ' "installed" test, so they are ready when the boot tab shows GroupBox18.
                        GTuneName()
                        If license = "installed" Then
                            MsgBox("既に月額版がインストールされています")
                            Try
                                System.Diagnostics.Process.Start(installPath & "\Selnerel.exe")
                            Catch ex As Exception

                            End Try
                            Maintain.Show()
                            Maintain.Focus()
                            Return
                        Else
                            Install.GroupBox18.Visible = True
                            Install.Label46.Text = "指定された起動キーと販社IDを入力してください"
                            Install.TabControl1.SelectedTab = Install.TabPageBoot
                        End If
                        saveInfo()
                    Catch ex As Exception
                    End Try
                ElseIf productID = "G-Premium" Then
                    pgName = "G-Premium"
                    Try
                        mode = "account"
                        auto = False
                        license = getLicense(mac, "4", "0", "d7vhzs2c", "", "", "")
                        If license.IndexOf(",") > 0 Then
                            Dim key() As String = license.Split(",")
                            Dim protect As String = key(1)
                            Install.addLicense(protect, "4", "0", mac, "Protect")
                        End If
                        GTuneName()
                        If license = "installed" Then
                            MsgBox("既に月額版がインストールされています")
                            Try
                                System.Diagnostics.Process.Start(installPath & "\Selnerel.exe")
                            Catch ex As Exception
                            End Try
                            Maintain.Show()
                            Maintain.Focus()
                            Return
                        Else
                            Install.GroupBox18.Visible = True
                            Install.Label46.Text = "指定された起動キーと販社IDを入力してください"
                            Install.TabControl1.SelectedTab = Install.TabPageBoot
                        End If
                        saveInfo()
                    Catch ex As Exception
                    End Try
                ElseIf productID = "Peace" Then
                    pgName = "Peace"
                    Try
                        mode = "account"
                        auto = False
                        license = getLicense(mac, "4", "0", "2px57tx", "", "", "")
                        If license.IndexOf(",") > 0 Then
                            Dim key() As String = license.Split(",")
                            Dim protect As String = key(1)
                            Install.addLicense(protect, "4", "0", mac, "Protect")
                        End If

                        If license = "installed" Then
                            MsgBox("既に月額版がインストールされています")
                            Try
                                System.Diagnostics.Process.Start(installPath & "\Selnerel.exe")
                            Catch ex As Exception
                            End Try
                            Maintain.Show()
                            Maintain.Focus()
                            Return
                        Else
                            ' Unlike the G-TUNE and JPCS-M branches, this product keeps GroupBox18
                            ' hidden on the boot tab, while Label46 gets the same text.
                            Install.GroupBox18.Visible = False
                            Install.Label46.Text = "指定された起動キーと販社IDを入力してください"
                            Install.TabControl1.SelectedTab = Install.TabPageBoot
                        End If
                        saveInfo()
                    Catch ex As Exception
                    End Try
                ElseIf productID = "JES" Then
                    pgName = "JES"
                    Try
                        mode = "account"
                        auto = False
                        license = getLicense(mac, "4", "0", "68egdt6r", "", "", "")
                        If license.IndexOf(",") > 0 Then
                            Dim key() As String = license.Split(",")
                            Dim protect As String = key(1)
                            Install.addLicense(protect, "4", "0", mac, "Protect")
                        End If

                        If license = "installed" Then
                            MsgBox("既に月額版がインストールされています")
                            Try
                                System.Diagnostics.Process.Start(installPath & "\Selnerel.exe")
                            Catch ex As Exception
                            End Try
                            Maintain.Show()
                            Maintain.Focus()
                            Return
                        Else
                            Install.GroupBox18.Visible = False
                            Install.Label46.Text = "指定された起動キーと販社IDを入力してください"
                            Install.TabControl1.SelectedTab = Install.TabPageBoot
                        End If
                        saveInfo()
                    Catch ex As Exception
                    End Try
                ElseIf productID = "JPCS-M-Tune" Then
                    pgName = "JPCS-M-Tune"
                    Try
                        mode = "account"
                        auto = False
                        license = getLicense(mac, "4", "0", "dbehah7u", "", "", "")

                        If license = "installed" Then
                            MsgBox("既に月額版がインストールされています")
                            Try
                                System.Diagnostics.Process.Start(installPath & "\Selnerel.exe")
                            Catch ex As Exception
                            End Try
                            Maintain.Show()
                            Maintain.Focus()
                            Return
                        Else
                            Install.GroupBox18.Visible = True
                            Install.Label46.Text = "指定された起動キーと販社IDを入力してください"
                            Install.TabControl1.SelectedTab = Install.TabPageBoot
                        End If
                        saveInfo()
                    Catch ex As Exception
                    End Try
                ElseIf productID = "JPCS-M-Protect" Then
                    pgName = "JPCS-M-Protect"
                    Try
                        mode = "account"
                        auto = False
                        ' The seventh argument is sent as the nolic parameter. Clearing
                        ' makeLicense afterwards means saveInfo writes the account file only if
                        ' makeProtect already holds a value, because this call does not pass the
                        ' Protect table.
                        license = getLicense(mac, "4", "0", "dbehah7u", "", "", "True")
                        If license.IndexOf(",") > 0 Then
                            Dim key() As String = license.Split(",")
                            Dim protect As String = key(1)
                            Install.addLicense(protect, "4", "0", mac, "Protect")
                        End If
                        makeLicense = ""
                        If license = "installed" Then
                            MsgBox("既に月額版がインストールされています")
                            Try
                                System.Diagnostics.Process.Start(installPath & "\Selnerel.exe")
                            Catch ex As Exception

                            End Try
                            Maintain.Show()
                            Maintain.Focus()
                            Return
                        Else
                            Install.GroupBox18.Visible = True
                            Install.Label46.Text = "指定された起動キーと販社IDを入力してください"
                            Install.TabControl1.SelectedTab = Install.TabPageBoot
                        End If
                        saveInfo()
                    Catch ex As Exception
                    End Try
                ElseIf productID = "JPCS-M-Premium" Then
                    pgName = "JPCS-M-Premium"
                    Try
                        mode = "account"
                        auto = False
                        license = getLicense(mac, "4", "0", "dbehah7u", "", "", "")
                        If license.IndexOf(",") > 0 Then
                            Dim key() As String = license.Split(",")
                            Dim protect As String = key(1)
                            Install.addLicense(protect, "4", "0", mac, "Protect")
                        End If
                        If license = "installed" Then
                            MsgBox("既に月額版がインストールされています")
                            Try
                                System.Diagnostics.Process.Start(installPath & "\Selnerel.exe")
                            Catch ex As Exception

                            End Try
                            Maintain.Show()
                            Maintain.Focus()
                            Return
                        Else
                            Install.GroupBox18.Visible = True
                            Install.Label46.Text = "指定された起動キーと販社IDを入力してください"
                            Install.TabControl1.SelectedTab = Install.TabPageBoot
                        End If
                        saveInfo()
                    Catch ex As Exception
                    End Try
                ElseIf productID = "高速タキザワくん" Then
                    pgName = "高速タキザワくん"
                    mode = "account"
                    auto = False
                    license = getLicense(mac, "4", "0", "ik6ptgfv", "", "", "")
                    If license.IndexOf(",") > 0 Then
                        Dim key() As String = license.Split(",")
                        Dim protect As String = key(1)
                        Install.addLicense(protect, "4", "0", mac, "Protect")
                    End If
                    If license = "installed" Then
                        MsgBox("既に月額版がインストールされています")
                        Try
                            System.Diagnostics.Process.Start(installPath & "\Selnerel.exe")
                        Catch ex As Exception
                        End Try
                        Maintain.Show()
                        Maintain.Focus()
                        Return
                    Else
                        Install.TabControl1.SelectedTab = Install.TabPageBoot
                    End If
                    saveInfo()

                ElseIf productID = "レカム" Then
                    pgName = "レカム"
                    mode = "account"
                    auto = False
                    license = getLicense(mac, "4", "0", "ximyfss", "", "", "")
                    If license.IndexOf(",") > 0 Then
                        Dim key() As String = license.Split(",")
                        Dim protect As String = key(1)
                        Install.addLicense(protect, "4", "0", mac, "Protect")
                    End If
                    If license = "installed" Then
                        MsgBox("既に月額版がインストールされています")
                        Try
                            System.Diagnostics.Process.Start(installPath & "\Selnerel.exe")
                        Catch ex As Exception
                        End Try
                        Maintain.Show()
                        Maintain.Focus()
                        Return
                    Else
                        Install.TabControl1.SelectedTab = Install.TabPageBoot
                    End If
                    saveInfo()

                End If

                ' Form selection for interactive products whose branch did not Return. These three
                ' products with a server record get the wizard without the coupon option: RadioBA
                ' and RadioBB move up into its place and RadioBA is preselected.
                If (productID = "瞬速王" Or productID = "ラディックス" Or productID = "G-Trial") And ans <> "" Then
                    Install.RadioCoupon.Enabled = False
                    Install.RadioCoupon.Visible = False
                    Install.RadioBA.Location = New System.Drawing.Point(17, 44)
                    Install.RadioBB.Location = New System.Drawing.Point(17, 94)
                    Install.RadioBA.Select()
                    mode = ""
                    Install.Show()
                    Install.Focus()

                ElseIf productID = "快速" Or productID = "DMM" Or productID = "RSV" Or productID = "TuneOEM" Or productID = "PremiumOEM" Or productID = "エフティー" _
                        Or productID = "ラネクシー" Or productID = "JPCS-Product" Or productID = "JunkParadise" _
                        Or oem <> "0" And ans = "" Then
                    Install.RadioCoupon.Enabled = False
                    Install.RadioCoupon.Visible = False
                    Install.RadioBA.Location = New System.Drawing.Point(17, 44)
                    Install.RadioBB.Location = New System.Drawing.Point(17, 94)
                    Install.RadioBA.Select()
                    pgName = productID
                    mode = ""
                    Install.Show()
                    Install.Focus()
                ElseIf productID = "VectorTrial" Then
                    Install.RadioBA.Enabled = False
                    Install.RadioBA.Visible = False
                    Install.RadioBB.Enabled = False
                    Install.RadioBB.Visible = False
                    Install.RadioCoupon.Location = New System.Drawing.Point(17, 64)
                    Install.RadioCoupon.Select()
                    pgName = productID
                    mode = ""
                    Install.Show()
                    Install.Focus()
                ElseIf productID = "VectorProduct" Then
                    Install.RadioCoupon.Enabled = False
                    Install.RadioCoupon.Visible = False

                    Install.RadioBB.Enabled = False
                    Install.RadioBB.Visible = False
                    Install.RadioBA.Select()
                    pgName = productID
                    mode = ""
                    Install.Show()
                    Install.Focus()
                ElseIf ans = "" Or productID = "アイ・イー" Or productID = "高速タキザワくん" Or productID = "レカム" Or productID = "RS" Or productID = "G-TUNE" Or productID = "G-Premium" Or productID = "SMT" Or productID = "SMP" Then
                    Install.Show()
                    Install.Focus()
                Else
                    Maintain.Show()
                    Maintain.Focus()
                End If

            End If

        Catch ex As Exception
            ' Lists every adapter address, one per line, with the exception text before ending the
            ' process, so the MAC involved in a failed decision can be reported.
            MsgBox("インストール判定でエラー" & vbCrLf & "MAC:" & Common.getAllMACAddress().Replace(",", vbCrLf) & vbCrLf & ex.Message())
            End
        End Try

    End Sub

    ''' <summary>
    ''' Button1 stays disabled until a language is picked, so Button1_Click always sees a selection
    ''' made by the user.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Button1.Enabled = True
    End Sub

    ''' <summary>
    ''' Requests a license from the server and returns the trimmed reply. The sentinels "error",
    ''' "installed" and "existed", and an empty reply, are returned as they are. Any other reply is
    ''' parsed into the make* fields and copied into the wizard's ID, password and license boxes,
    ''' according to mode. table picks an alternate server script, and nolic is passed through
    ''' unchanged.
    ''' </summary>
    Function getLicense(ByVal mac As String, ByVal type As String, ByVal days As String, ByVal parent As String, _
                        ByVal mail As String, Optional ByVal table As String = "", Optional ByVal nolic As String = "") As String
        Dim ret As String = ""

        ' Resets installPath on every call and makes sure the folder exists. If it cannot be
        ' created, the message asks for administrator rights and the process ends.
        installPath = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles) + "\Selnerel"

        Try
            If Not IO.Directory.Exists(installPath) Then IO.Directory.CreateDirectory(installPath)
        Catch ex As Exception
            MsgBox("ディレクトリの作成に失敗しました。管理者権限で実行してください")
            End
        End Try

        ret = ""
        Dim req As System.Net.HttpWebRequest = Nothing
        Dim res As System.Net.HttpWebResponse = Nothing

        Try
            ' The query is assembled from parameters plus the mode, auto and makeID fields, with
            ' values joined as they are. auto becomes the text "True" or "False", and an empty
            ' makeID sends an empty uid.
            req = CType(System.Net.WebRequest.Create("http://selnerel-tune.example/app/getLicense" + table + ".php?mac=" + mac + "&mode=" + mode + "&type=" & type & "&days=" & days & "&parent=" & parent & "&auto=" & auto & "&mail=" & mail + "&uid=" + makeID + "&nolic=" + nolic), System.Net.HttpWebRequest)

            ' Timeout in milliseconds, 600000 being ten minutes. The same value is used by every
            ' request in this class.
            req.Timeout = 600000
            If Not proxy Then req.Proxy = Nothing

            res = CType(req.GetResponse(), System.Net.HttpWebResponse)
            ret = Trim(Common.getContents(res.GetResponseStream()))


            ' Sentinel and empty replies skip parsing, so the make* fields keep their earlier
            ' values.
            If Not (ret = "error" Or ret = "installed" Or ret = "existed" Or ret = "") Then
                If mode = "account" Then
                    Try
                        ' An "account" reply is "license,id,password". Example: "L,I,P" sets
                        ' makeLicense "L", makeID "I", makePass "P". With only "L,I", result(2)
                        ' throws after the first two fields are set, and the empty Catch leaves
                        ' the form boxes unchanged.
                        Dim result() As String = ret.Split(",")
                        makeLicense = result(0)
                        makeID = result(1)
                        makePass = result(2)

                        Install.IDBox.Text = makeID
                        Install.IDBox2.Text = makeID
                        Install.PassBox.Text = makePass
                        Install.LicenseKey.Text = makeLicense
                        ' With the Protect table the same key is also stored as makeProtect, which
                        ' saveInfo writes as a separate line.
                        If table = "Protect" Then
                            makeProtect = makeLicense
                        End If

                        makeParent = Install.WebCheckParent(makeID)
                    Catch ex As Exception
                    End Try
                ElseIf mode = "lic" Then
                    ' In "lic" mode the parent code doubles as both the account ID and makeParent,
                    ' and no password is set.
                    makeID = parent
                    makeLicense = ret
                    Install.IDBox.Text = makeID
                    Install.IDBox2.Text = makeID
                    Install.LicenseKey.Text = makeLicense
                    makeParent = parent
                End If
            End If
        Catch ex As Exception
            ' Network or stream failures show this message and return whatever ret held: "" if the
            ' reply was never read.
            MsgBox("Error4")
        End Try

        Return ret
    End Function

    ''' <summary>
    ''' Persists the result of getLicense as Account.txt in the install folder, stores a
    ''' letters-and-digits form of the license in the product's registry key, and puts a desktop
    ''' shortcut to the file. If mode or the required fields are not set, it does nothing.
    ''' </summary>
    Sub saveInfo()
        If mode = "account" Then
            ' Writes only with an ID, a password and at least one of the two license keys. Any
            ' failure inside is swallowed, so nothing is reported if the file or shortcut cannot
            ' be written.
            If makeID <> "" And makePass <> "" And (makeLicense <> "" Or makeProtect <> "") Then
                Try
                    Try
                        ' The delete is allowed to fail, for example when no earlier file exists.
                        ' The writer below opens with append False and overwrites anyway.
                        File.Delete(installPath + "\Account.txt")
                    Catch ex As Exception
                    End Try
                    ' The file uses Shift-JIS rather than the default UTF-8.
                    Dim sw As New System.IO.StreamWriter(installPath + "\Account.txt", False, System.Text.Encoding.GetEncoding("shift_jis"))
                    sw.Write("UserID  :" + makeID + vbCrLf)
                    sw.Write("Password  :" + makePass + vbCrLf)
                    If Not Me.makeLicense = "" Then
                        sw.Write("Tune License:" + makeLicense + vbCrLf)
                    End If
                    If Not Me.makeProtect = "" Then
                        sw.Write("Protect License:" + makeProtect + vbCrLf)
                    End If
                    sw.Close()
                    Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "License", "REG_SZ", Common.getLetterOrDigit(makeLicense))

                    Dim objWsSh
                    Dim deskPath As String
                    Dim accLnk

                    objWsSh = CreateObject("Wscript.Shell")
                    deskPath = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)

                    ' The shortcut name starts with pgName, which is why mainProcess makes sure
                    ' pgName is set before any branch calls saveInfo.
                    accLnk = objWsSh.CreateShortcut(deskPath + "\" + pgName + " アカウント情報.lnk")
                    accLnk.TargetPath = installPath + "\Account.txt"
                    accLnk.WorkingDirectory = installPath
                    accLnk.Save()

                Catch ex As Exception
                End Try
            End If
        ElseIf mode = "lic" Then
            ' "lic" mode writes a single license line without a line break. This block has no Try,
            ' so a write failure propagates to the caller; in mainProcess that is the outer error
            ' box and End.
            If Not Me.makeLicense = "" Then
                Try
                    File.Delete(installPath + "\Account.txt")
                Catch ex As Exception
                End Try
                Dim sw As New System.IO.StreamWriter(installPath + "\Account.txt", False, System.Text.Encoding.GetEncoding("shift_jis"))
                sw.Write("License :" + makeLicense)
                sw.Close()
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "License", "REG_SZ", Common.getLetterOrDigit(makeLicense))

                Dim objWsSh
                Dim deskPath As String
                Dim accLnk

                objWsSh = CreateObject("Wscript.Shell")
                deskPath = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)

                ' Here the shortcut is named after this form's Name rather than pgName.
                accLnk = objWsSh.CreateShortcut(deskPath + "\" + Me.Name + " アカウント情報.lnk")
                accLnk.TargetPath = installPath + "\Account.txt"
                accLnk.WorkingDirectory = installPath
                accLnk.Save()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Acts on a getLicense reply. "error" and "installed" show a message and exit. "existed"
    ''' refreshes the program files and launches them without registering anything. Any other
    ''' non-empty reply performs the full install: registry path, file updates, shortcuts, uninstall
    ''' entry and three start-up entries for Tachikaze.exe, then launches the program. An empty
    ''' reply does nothing.
    ''' </summary>
    Sub autoInstall(ByVal ans As String)
        If ans = "error" Then
            MsgBox("インストール中にエラーが発生しました")
            ' Application.Exit does not return from this method. Nothing follows in this branch,
            ' so the method ends right after it.
            Application.Exit()

        ElseIf ans = "installed" Then
            MsgBox("既に月額版がインストールされています")
            Application.Exit()

        ElseIf ans = "existed" Then
            ' Only the seven program files are refreshed and launched. No shortcuts, uninstall
            ' entry or start-up entries are written on this path.
            MsgBox("試用版の利用履歴がありました")

            Common.updateFile(installPath, "Selnerel.exe")
            Common.updateFile(installPath, "Selnerel.dll")
            Common.updateFile(installPath, "Tachikaze.exe")
            Common.updateFile(installPath, "startup.conf")
            Common.updateFile(installPath, "software.dll")
            Common.updateFile(installPath, "Backup.exe")
            Common.updateFile(installPath, "repair.exe")
            System.Diagnostics.Process.Start(installPath & "\Selnerel.exe")

            Application.Exit()
        ElseIf Not ans = "" Then
            Dim objWsSh
            Dim deskPath As String

            objWsSh = CreateObject("Wscript.Shell")
            deskPath = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
            Dim accLnk

            Dim regist As Boolean = False
            If regist Then
                Try
                    File.Copy(Assembly.GetExecutingAssembly.Location, installPath & "\repair.exe", True)
                Catch ex3 As Exception
                End Try
            End If

            Try
                ' The install path goes into the registry first. Running instances are stopped
                ' again right before the files are updated, since time has passed since
                ' Installer_Load.
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "Path", "REG_SZ", installPath)
                Common.killProcessByName("Selnerel")
                Common.killProcessByName("Tachikaze")

                Try
                    Dim setup As Boolean = False
                    If setup Then
                        Dim currentDir As String = IO.Directory.GetCurrentDirectory
                        Dim arrFile As String() = IO.Directory.GetFiles(currentDir & "\Selnerel")
                        For Each i As String In arrFile
                            File.Copy(i, installPath & "\" & Path.GetFileName(i), True)
                        Next
                    End If
                Catch ex As Exception
                    MsgBox("ErrorCode 002")
                End Try

                ' All seven updates share one Try. The first failure skips the remaining files,
                ' shows ErrorCode 003, and the install still goes on to shortcuts and registry
                ' entries.
                Try
                    Common.updateFile(installPath, "Selnerel.exe")
                    Common.updateFile(installPath, "Selnerel.dll")
                    Common.updateFile(installPath, "Tachikaze.exe")
                    Common.updateFile(installPath, "startup.conf")
                    Common.updateFile(installPath, "software.dll")
                    Common.updateFile(installPath, "Backup.exe")
                    Common.updateFile(installPath, "repair.exe")
                Catch ex As Exception
                    MsgBox("ErrorCode 003")
                End Try

                ' Branded products get their own icon file, OEM value, shortcut name, program-menu
                ' folder and uninstall display name. All other products use the default branch.
                If productID = "JPCS-Trial" Then
                    Common.updateFile(installPath, "PCPre.ico")
                    Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "19")
                    accLnk = objWsSh.CreateShortcut(deskPath + "\おまかせ！総合メンテナンス.lnk")
                    accLnk.TargetPath = installPath + "\Selnerel.exe"
                    accLnk.IconLocation = installPath & "\PCPre.ico"
                    accLnk.WorkingDirectory = installPath
                    accLnk.Save()

                    ' The all-users program menu folder is read from the Shell Folders key, and
                    ' the branded subfolder is created if missing before its shortcut is saved.
                    Dim programsDir As String = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs") & "\ミライサポート"

                    If Not IO.Directory.Exists(programsDir) Then IO.Directory.CreateDirectory(programsDir)
                    accLnk = objWsSh.CreateShortcut(programsDir + "\おまかせ！総合メンテナンス.lnk")
                    accLnk.TargetPath = installPath + "\Selnerel.exe"
                    accLnk.IconLocation = installPath & "\PCPre.ico"
                    accLnk.WorkingDirectory = installPath
                    accLnk.Save()

                    Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "おまかせ！総合メンテナンス")
                    Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", installPath & "\PCPre.ico")
                    Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")
                ElseIf productID = "Necfru" Then
                    Common.updateFile(installPath, "nf.ico")
                    Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", "OEM", "REG_DWORD", "11")
                    accLnk = objWsSh.CreateShortcut(deskPath + "\ネクフルチューン.lnk")
                    accLnk.TargetPath = installPath + "\Selnerel.exe"
                    accLnk.IconLocation = installPath & "\nf.ico"
                    accLnk.WorkingDirectory = installPath
                    accLnk.Save()

                    Dim programsDir As String = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs") & "\ネクフル"

                    If Not IO.Directory.Exists(programsDir) Then IO.Directory.CreateDirectory(programsDir)
                    accLnk = objWsSh.CreateShortcut(programsDir + "\ネクフルチューン.lnk")
                    accLnk.TargetPath = installPath + "\Selnerel.exe"
                    accLnk.IconLocation = installPath & "\nf.ico"
                    accLnk.WorkingDirectory = installPath
                    accLnk.Save()

                    Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "ネクフル")
                    Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", installPath & "\nf.ico")
                    Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")

                Else
                    accLnk = objWsSh.CreateShortcut(deskPath + "\SELNEREL-TUNE.lnk")
                    accLnk.TargetPath = installPath + "\Selnerel.exe"
                    accLnk.WorkingDirectory = installPath
                    accLnk.Save()

                    Dim programsDir As String = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Programs") & "\Selnerel"

                    If Not IO.Directory.Exists(programsDir) Then IO.Directory.CreateDirectory(programsDir)
                    accLnk = objWsSh.CreateShortcut(programsDir + "\Selnerel.lnk")
                    accLnk.TargetPath = installPath + "\Selnerel.exe"
                    accLnk.WorkingDirectory = installPath
                    accLnk.Save()

                    Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayName", "REG_SZ", "Selnerel")
                    Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "DisplayIcon", "REG_SZ", installPath & "\Selnerel.exe")
                    Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "Publisher", "REG_SZ", "Selnerel Inc")
                End If

                ' Tachikaze.exe gets three start-up entries: a shortcut in the all-users Startup
                ' folder, the logon scheduled task from addTachikaze, and a Run value. Removing
                ' one still leaves the others.
                Dim startupDir As String = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Common Startup")
                Dim startupShortcut = objWsSh.CreateShortcut(startupDir + "\Tachikaze.lnk")
                startupShortcut.TargetPath = installPath + "\Tachikaze.exe"
                startupShortcut.WorkingDirectory = installPath
                startupShortcut.Save()

                ' An exception here, for example from GetShortPath, falls into the Catch below,
                ' which asks for a repair run and ends the process.
                addTachikaze()

                ' The uninstall entry gets a fixed version and points UninstallString at
                ' repair.exe in the install folder.
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "VersionMajor", "REG_DWORD", "8")
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "VersionMinor", "REG_DWORD", "3")
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Selnerel", "UninstallString", "REG_SZ", installPath + "\repair.exe")

                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Run", "Tachikaze", "REG_SZ", installPath + "\Tachikaze.exe")

            Catch ex2 As Exception
                ' Any failure from the registry path onward ends the process after suggesting the
                ' installer's file repair, so the completion message and launch below are skipped.
                MsgBox("インストール中に問題が発生しました" + vbCrLf + "もう一度インストーラーを起動し、「ファイル修復」を行って下さい")
                End
            End Try

            Me.Cursor = Cursors.Default

            Try
                MsgBox("インストールが完了しました。" & vbCrLf & _
                       "アカウント情報をデスクトップに保存しました。" & vbCrLf & _
                       "本体を起動します")
                System.Diagnostics.Process.Start(installPath & "\Selnerel.exe")


            Catch ex As Exception

            End Try

            ' Closes this installer form once the program has been started. A launch failure is
            ' ignored and does not block the close.
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Makes sure the Task Scheduler service starts automatically and is running, then creates a
    ''' logon task named Tachikaze at the highest run level if schtasks does not already list one.
    ''' Running it again does not create a duplicate task.
    ''' </summary>
    Sub addTachikaze()
        Try
            ' WMI query for the Schedule service. Setting it to Automatic and starting it is best
            ' effort; any failure is ignored and task creation is still attempted.
            Dim oService = CreateObject("WbemScripting.SWbemLocator")
            Dim colService = oService.ConnectServer().ExecQuery("Select * From Win32_Service Where Caption='Schedule'")
            For Each objService In colService
                objService.ChangeStartMode("Automatic")
                objService.StartService()
            Next
        Catch ex As Exception

        End Try

        Dim objProcess As New Process()
        objProcess.StartInfo.FileName = "c:\Windows\System32\schtasks.exe"
        objProcess.StartInfo.UseShellExecute = False
        objProcess.StartInfo.RedirectStandardOutput = True
        objProcess.StartInfo.RedirectStandardInput = False
        objProcess.StartInfo.CreateNoWindow = True
        ' Only standard output is redirected. When the task does not exist it contains no task
        ' line, so the IndexOf test below triggers creation.
        objProcess.StartInfo.Arguments = " /query /tn Tachikaze /nh"
        objProcess.Start()
        Dim output As String = objProcess.StandardOutput.ReadToEnd()
        objProcess.WaitForExit()
        objProcess.Close()

        If (output.IndexOf("Tachikaze") < 0) Then
            ' タスクスケジューラー起動
            objProcess = New Process()
            objProcess.StartInfo.FileName = "c:\Windows\System32\schtasks.exe"
            objProcess.StartInfo.UseShellExecute = False
            objProcess.StartInfo.RedirectStandardOutput = True
            objProcess.StartInfo.RedirectStandardInput = False
            objProcess.StartInfo.CreateNoWindow = True
            ' Example: with installPath "C:\Program Files\X" the argument becomes /tr
            ' "C:\PROGRA~1\X\Tachikaze.exe", using the short path so the task's command contains
            ' no spaces. The exit code of schtasks is not checked.
            objProcess.StartInfo.Arguments = " /create /sc ONLOGON /tn Tachikaze /tr """ & GetShortPath(installPath) & "\Tachikaze.exe"" /rl highest"
            objProcess.Start()
            objProcess.WaitForExit()
            objProcess.Close()
        End If
    End Sub

    ''' <summary>
    ''' Returns the 8.3 form of an existing path. It throws when the API returns 0, for example when
    ''' the path does not exist, and that exception propagates to the caller.
    ''' </summary>
    Public Shared Function GetShortPath(ByVal path As String) As String
        ' 1023-character buffer. Its Capacity is passed as the size limit for the API.
        Dim sb As New StringBuilder(1023)
        Dim ret As Integer = Installer.GetShortPathName(path, sb, sb.Capacity)
        If ret = 0 Then
            Throw New Exception("短いファイル名の取得に失敗しました。")
        End If
        Return sb.ToString()
    End Function

    ''' <summary>
    ''' Sends the given inst value to the server and assigns exp and type from the third and fifth
    ''' fields of the comma-separated reply. It always returns "", so callers can only use the two
    ''' fields it sets.
    ''' </summary>
    Function INST2Exp(ByVal inst As String) As String
        Dim ret As String = ""
        Dim req As System.Net.HttpWebRequest = Nothing
        Dim res As System.Net.HttpWebResponse = Nothing
        Dim result As String()

        Try
            req = CType(System.Net.WebRequest.Create("http://selnerel-tune.example/app/macinst.php?inst=" + inst), System.Net.HttpWebRequest)

            req.Timeout = 600000
            If Not proxy Then req.Proxy = Nothing

            res = CType(req.GetResponse(), System.Net.HttpWebResponse)
            ret = Trim(Common.getContents(res.GetResponseStream()))
            result = ret.Split(",")

            ' With fewer than five fields, result(4) throws after exp is set, so exp can change
            ' while type keeps its old value.
            exp = result(2)
            type = result(4)

        Catch ex As Exception
        End Try


        Return ""
    End Function

    ''' <summary>
    ''' Asks the server about one adapter address and returns the trimmed reply. Any network failure
    ''' is swallowed and returns "", which callers treat the same as an unknown MAC.
    ''' </summary>
    Function WebMac(ByVal m As String) As String
        Dim para As String = "mac=" + m

        Dim query As String = ""
        Dim req As System.Net.HttpWebRequest = Nothing
        Dim res As System.Net.HttpWebResponse = Nothing

        Try
            req = CType(System.Net.WebRequest.Create("http://selnerel-tune.example/app/macquery.php?" + System.Uri.EscapeUriString(para)), System.Net.HttpWebRequest)

            req.Timeout = 600000

            If Not proxy Then req.Proxy = Nothing

            res = CType(req.GetResponse(), System.Net.HttpWebResponse)
            query = Common.getContents(res.GetResponseStream())
        Catch ex As Exception
        End Try

        query = Trim(query)
        Return query
    End Function
    ''' <summary>
    ''' Same lookup as WebMac against a separate Protect script, with the same empty result on
    ''' failure.
    ''' </summary>
    Function WebMacProtect(ByVal m As String) As String
        Dim para As String = "mac=" + m

        Dim query As String = ""
        Dim req As System.Net.HttpWebRequest = Nothing
        Dim res As System.Net.HttpWebResponse = Nothing

        Try
            req = CType(System.Net.WebRequest.Create("http://selnerel-tune.example/app/macqueryProtect.php?" + System.Uri.EscapeUriString(para)), System.Net.HttpWebRequest)

            req.Timeout = 600000

            If Not proxy Then req.Proxy = Nothing

            res = CType(req.GetResponse(), System.Net.HttpWebResponse)
            query = Common.getContents(res.GetResponseStream())
        Catch ex As Exception
        End Try

        query = Trim(query)
        Return query
    End Function

    ''' <summary>
    ''' Loads parent entries into the two combo boxes on Install and preselects the first. Each
    ''' entry goes into both lists at the same index, so ComboParentName and ComboParentID stay
    ''' aligned.
    ''' </summary>
    Sub GTuneName()
        Dim query As String = ""
        Dim req As System.Net.HttpWebRequest = Nothing
        Dim res As System.Net.HttpWebResponse = Nothing

        Try
            req = CType(System.Net.WebRequest.Create("http://selnerel-tune.example/app/nameGtune.php"), System.Net.HttpWebRequest)

            req.Timeout = 600000

            If Not proxy Then req.Proxy = Nothing

            res = CType(req.GetResponse(), System.Net.HttpWebResponse)
            query = Common.getContents(res.GetResponseStream())
            query = Trim(query)

            ' Reply format is entries split by "$$$", each as name:id. Example: "A:1$$$B:2" adds
            ' names A, B and IDs 1, 2. An entry without ":" makes part(1) throw, which the empty
            ' Catch swallows, keeping only the entries added before it.
            Dim data() As String = Split(query, "$$$")
            For Each item As String In data
                If Not item = "" Then
                    Dim part As String() = item.Split(":")
                    Install.ComboParentID.Items.Add(part(1))
                    Install.ComboParentName.Items.Add(part(0))
                End If
            Next
        Catch ex As Exception
        End Try
        ' Preselection runs even after a failed request, as long as at least one entry was added.
        If Install.ComboParentName.Items.Count > 0 Then
            Install.ComboParentID.SelectedIndex = 0
            Install.ComboParentName.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Checks every adapter address, in the order Common.getAllMACAddress lists them, first with
    ''' WebMac and then with WebMacProtect. The first non-empty reply wins and overwrites the mac
    ''' field. Example: for "AA,BB", if only WebMac of BB answers "x", mac becomes BB and "x" is
    ''' returned. If no adapter is known, it returns "".
    ''' </summary>
    Function WebMacAll() As String
        Dim ans As String = ""
        Dim macs As String = ""
        Dim m As String = ""
        macs = Common.getAllMACAddress()
        Dim str() As String = Split(macs, ",")
        For Each m In str
            Try
                ans = WebMac(m)
                If Not ans = "" Then
                    mac = m
                    Return ans
                End If
                ans = WebMacProtect(m)
                If Not ans = "" Then
                    mac = m
                    Return ans
                End If
            Catch ex As Exception
            End Try
        Next
        Return ans
    End Function

    ''' <summary>
    ''' Resizes the controls of the Install and Maintain forms through the Common.AutoScale helpers.
    ''' mainProcess calls it once, before either form is shown. Controls added to the forms need a
    ''' matching line here to be scaled.
    ''' </summary>
    Sub scaling()
        '[ラベル]'--------------------------------------------------------------------------------------
        Common.AutoScaleLabel(Install.Label1)
        Common.AutoScaleLabel(Install.Label2)
        Common.AutoScaleLabel(Install.Label3)
        Common.AutoScaleLabel(Install.Label4)
        Common.AutoScaleLabel(Install.Label5)
        Common.AutoScaleLabel(Install.Label6)
        Common.AutoScaleLabel(Install.Label7)
        Common.AutoScaleLabel(Install.Label8)
        Common.AutoScaleLabel(Install.Label9)
        Common.AutoScaleLabel(Install.Label10)
        Common.AutoScaleLabel(Install.Label11)
        Common.AutoScaleLabel(Install.Label12)
        Common.AutoScaleLabel(Install.Label13)
        Common.AutoScaleLabel(Install.Label14)
        Common.AutoScaleLabel(Install.Label15)
        Common.AutoScaleLabel(Install.Label16)
        Common.AutoScaleLabel(Install.Label17)
        Common.AutoScaleLabel(Install.Label18)
        Common.AutoScaleLabel(Install.Label19)
        Common.AutoScaleLabel(Install.Label20)
        Common.AutoScaleLabel(Install.Label21)
        Common.AutoScaleLabel(Install.Label22)
        Common.AutoScaleLabel(Install.Label23)
        Common.AutoScaleLabel(Install.Label24)
        Common.AutoScaleLabel(Install.Label25)
        Common.AutoScaleLabel(Install.Label26)
        Common.AutoScaleLabel(Install.Label27)
        Common.AutoScaleLabel(Install.Label28)
        Common.AutoScaleLabel(Install.Label29)
        Common.AutoScaleLabel(Install.Label30)
        Common.AutoScaleLabel(Install.Label31)
        Common.AutoScaleLabel(Install.Label32)
        Common.AutoScaleLabel(Install.Label33)
        Common.AutoScaleLabel(Install.Label34)
        Common.AutoScaleLabel(Install.Label35)
        Common.AutoScaleLabel(Install.Label36)
        Common.AutoScaleLabel(Install.Label37)
        Common.AutoScaleLabel(Install.Label38)
        Common.AutoScaleLabel(Install.Label39)
        Common.AutoScaleLabel(Install.Label40)
        Common.AutoScaleLabel(Install.Label41)
        Common.AutoScaleLabel(Install.Label42)
        Common.AutoScaleLabel(Install.Label43)
        Common.AutoScaleLabel(Install.Label44)
        Common.AutoScaleLabel(Install.Label45)
        Common.AutoScaleLabel(Install.Label46)
        Common.AutoScaleLabel(Install.Label47)
        Common.AutoScaleLabel(Install.Label48)
        Common.AutoScaleLabel(Install.Label49)
        Common.AutoScaleLabel(Install.Label50)
        Common.AutoScaleLabel(Install.Label51)
        Common.AutoScaleLabel(Install.Label52)
        Common.AutoScaleLabel(Install.Label53)
        Common.AutoScaleLabel(Install.Label54)
        Common.AutoScaleLabel(Install.Label55)
        Common.AutoScaleLabel(Install.Label56)
        Common.AutoScaleLabel(Install.Label57)
        ' Controls named for their content (company name, description, path, license, user ID,
        ' phone, parent ID) are scaled here as labels too.
        Common.AutoScaleLabel(Install.Label59)

        Common.AutoScaleLabel(Install.ComName)
        Common.AutoScaleLabel(Install.Description)
        Common.AutoScaleLabel(Install.InstPath)
        Common.AutoScaleLabel(Install.lbInstPath)
        Common.AutoScaleLabel(Install.lbLicense)
        Common.AutoScaleLabel(Install.lbComName)
        Common.AutoScaleLabel(Install.lbDescription)
        Common.AutoScaleLabel(Install.lbMailAddress)
        Common.AutoScaleLabel(Install.lbTel)
        Common.AutoScaleLabel(Install.lbUserID)
        Common.AutoScaleLabel(Install.License)
        Common.AutoScaleLabel(Install.UserID)
        Common.AutoScaleLabel(Install.ParentID)
        Common.AutoScaleLabel(Install.Tel)
        Common.AutoScaleLabel(Install.IFName)

        '[テキストボックス]'-----------------------------------------------------------------------------
        Common.AutoScaleTextbox(Install.CName)
        Common.AutoScaleTextbox(Install.Desc)
        Common.AutoScaleTextbox(Install.IDBox)
        Common.AutoScaleTextbox(Install.IDBox2)
        Common.AutoScaleTextbox(Install.lic)
        Common.AutoScaleTextbox(Install.LicenseKey)
        Common.AutoScaleTextbox(Install.MailConfirm)
        Common.AutoScaleTextbox(Install.Mail)
        Common.AutoScaleTextbox(Install.MailBox)
        Common.AutoScaleTextbox(Install.PassBox)
        Common.AutoScaleTextbox(Install.TelNum1)
        Common.AutoScaleTextbox(Install.TelNum2)
        Common.AutoScaleTextbox(Install.TelNum3)
        Common.AutoScaleTextbox(Install.TrialID)
        Common.AutoScaleTextbox(Install.TrialPass)
        Common.AutoScaleTextbox(Install.ConstNum1)
        Common.AutoScaleTextbox(Install.ConstNum2)
        Common.AutoScaleTextbox(Install.BootKey)
        Common.AutoScaleTextbox(Install.setMail)
        Common.AutoScaleTextbox(Install.TextBoxCoupon)
        Common.AutoScaleTextbox(Install.TextBoxMail)
        Common.AutoScaleTextbox(Install.TextBox1)
        Common.AutoScaleTextbox(Install.FName)

        '[ボタン]'----------------------------------------------------------------------------------------
        Common.AutoScaleButton(Install.next1)
        Common.AutoScaleButton(Install.next2)
        Common.AutoScaleButton(Install.next3)
        Common.AutoScaleButton(Install.nextA)
        Common.AutoScaleButton(Install.nextAA)
        Common.AutoScaleButton(Install.nextAB)
        Common.AutoScaleButton(Install.nextB)
        Common.AutoScaleButton(Install.nextBA)
        Common.AutoScaleButton(Install.nextBB)
        Common.AutoScaleButton(Install.nextBB2)
        Common.AutoScaleButton(Install.nextList)
        Common.AutoScaleButton(Install.nextMail)
        Common.AutoScaleButton(Install.nextSetMail)
        Common.AutoScaleButton(Install.nextPath)
        Common.AutoScaleButton(Install.nextBoot)
        Common.AutoScaleButton(Install.nextIE)
        Common.AutoScaleButton(Install.nextList)
        Common.AutoScaleButton(Install.nextPC)
        Common.AutoScaleButton(Install.ButtonCoupon)
        Common.AutoScaleButton(Install.back2)
        Common.AutoScaleButton(Install.back3)
        Common.AutoScaleButton(Install.backA)
        Common.AutoScaleButton(Install.backAA)
        Common.AutoScaleButton(Install.backAB)
        Common.AutoScaleButton(Install.backB)
        Common.AutoScaleButton(Install.backBA)
        Common.AutoScaleButton(Install.backBB)
        Common.AutoScaleButton(Install.backBB2)
        Common.AutoScaleButton(Install.backInstall)
        Common.AutoScaleButton(Install.backList)
        Common.AutoScaleButton(Install.backMail)
        Common.AutoScaleButton(Install.backSetMail)
        Common.AutoScaleButton(Install.backPath)
        Common.AutoScaleButton(Install.backPC)
        Common.AutoScaleButton(Install.StartInstall)

        '[グループボックス]'---------------------------------------------------------------------------------
        Common.AutoScaleGroup(Install.GroupBox1)
        Common.AutoScaleGroup(Install.GroupBox2)
        Common.AutoScaleGroup(Install.GroupBox3)
        Common.AutoScaleGroup(Install.GroupBox4)
        Common.AutoScaleGroup(Install.GroupBox5)
        Common.AutoScaleGroup(Install.GroupBox6)
        Common.AutoScaleGroup(Install.GroupBox7)
        Common.AutoScaleGroup(Install.GroupBox8)
        Common.AutoScaleGroup(Install.GroupBox9)
        Common.AutoScaleGroup(Install.GroupBox10)
        Common.AutoScaleGroup(Install.GroupBox11)
        Common.AutoScaleGroup(Install.GroupBox12)
        Common.AutoScaleGroup(Install.GroupBox13)
        Common.AutoScaleGroup(Install.GroupBox14)
        Common.AutoScaleGroup(Install.GroupBox15)
        Common.AutoScaleGroup(Install.GroupBox16)
        Common.AutoScaleGroup(Install.GroupBox17)

        '[ラジオボタン]'-------------------------------------------------------------------------------------
        Common.AutoScaleRadio(Install.RadioA)
        Common.AutoScaleRadio(Install.RadioAA)
        Common.AutoScaleRadio(Install.RadioAB)
        Common.AutoScaleRadio(Install.RadioB)
        Common.AutoScaleRadio(Install.RadioBA)
        Common.AutoScaleRadio(Install.RadioBB)
        Common.AutoScaleRadio(Install.RadioSaveFile)
        Common.AutoScaleRadio(Install.RadioSendMail)
        Common.AutoScaleRadio(Install.RadioCoupon)

        '[タブコントローラー]'-------------------------------------------------------------------------------
        Common.AutoScaleTab(Install.TabControl1)

        'MAINTENANCE
        '[ラベル]'--------------------------------------------------------------------------------------
        Common.AutoScaleLabel(Maintain.Label1)
        Common.AutoScaleLabel(Maintain.Label2)
        Common.AutoScaleLabel(Maintain.Label21)
        Common.AutoScaleButton(Maintain.Repair)

        Common.AutoScalePicture(Maintain.Picture)
        '----------------------------------------------------------------------------------------
    End Sub

End Class
