' Undoes earlier cleanup and loads the maintenance settings shown on the custom-settings form.
' restorePrograms passes a fixed list of names to deleteProgram. deleteProgram removes desktop
' shortcuts whose targets contain the name, deletes a same-named file under Program Files, and
' asks restoreDirectory to move a saved copy back from the backup folder under
' Installer.installPath. loadCustomSetting fills the Form_Custom check boxes. The Def boxes come
' from setInit, which keeps a first-seen snapshot in init-prefixed registry values, and the Check
' boxes come from checkEnable, which reads the live values. killProcessByName stops every process
' with a given name and waits for each to exit.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography
Imports System.Diagnostics

Partial Public Class Maintain
    Inherits System.Windows.Forms.Form

    Friend WithEvents Repair As System.Windows.Forms.Button


    ''' <summary>
    ''' Runs deleteProgram once per name, in list order. Several names appear more than once, such
    ''' as Weskysoft, RebateInformer, OnlineVault and Ask.com. A repeat call finds the matching
    ''' shortcuts already deleted and the backup already moved, so it only rescans. An exception
    ''' escaping deleteProgram's shortcut scans ends this method and skips the remaining names.
    ''' </summary>
    Private Sub restorePrograms()

        ' Each name is matched as a substring, not a whole name. "ASP" therefore also removes a
        ' shortcut whose target is C:\Tools\ASPEditor\run.exe.
        deleteProgram("ASP")
        deleteProgram("Advanced Fix 2012")
        deleteProgram("AdvancedSystemOptimizer_3")
        deleteProgram("Advanced Registry Optimizer")
        deleteProgram("AVS4YOU")
        deleteProgram("Auslogics")
        deleteProgram("Baidu")
        deleteProgram("Babylon")
        deleteProgram("Computer Speed Optimizer")
        deleteProgram("DLCleaner")

        deleteProgram("probit software")
        deleteProgram("SmartTweak Software")
        deleteProgram("Optimizer Pro")


        deleteProgram("IST Cleaner Pro")
        deleteProgram("Max Utilities")
        deleteProgram("Optimizer Elite Max")
        deleteProgram("Optimizer Pro")
        deleteProgram("Weskysoft")

        deleteProgram("PC Booster")
        deleteProgram("PC Cleaner")
        deleteProgram("SparkTrust")
        deleteProgram("PC Cleaners")


        deleteProgram("PC Fix Speed")
        deleteProgram("PC HealthBoost")
        deleteProgram("pc optimizer pro")
        deleteProgram("pc performer")
        deleteProgram("pcpowerspeed")


        deleteProgram("Ascentive")
        deleteProgram("MasterTools")

        deleteProgram("PC Speed Maximizer")
        deleteProgram("PC Speed Up")
        deleteProgram("ZeoBIT")
        deleteProgram("Weskysoft")


        deleteProgram("RCP")
        deleteProgram("RegCure")
        deleteProgram("RegClean Pro")
        deleteProgram("Enigma Software Group")
        deleteProgram("Uniblue")
        deleteProgram("RegistryNuke 2012")
        deleteProgram("Registry Dr")
        deleteProgram("registry helper")
        deleteProgram("Registry Mechanic")
        deleteProgram("WinZip Registry Optimizer")
        deleteProgram("reviversoft")
        deleteProgram("Registry Winner")
        deleteProgram("RegTweaker")

        deleteProgram("reguse")
        deleteProgram("RegUtility")
        deleteProgram("reimage")
        deleteProgram("Fighters")
        deleteProgram("SearchProtect")
        deleteProgram("Smart PC Cleaner")
        deleteProgram("SmartPCFixer")
        ' String.Contains compares ordinally and case-sensitively. This lowercase entry matches
        ' targets that the earlier "SparkTrust" entry does not, and the reverse is also true.
        deleteProgram("sparktrust")
        deleteProgram("SmartTweak Software")
        deleteProgram("speedypc software")
        deleteProgram("SweetPCFix")
        deleteProgram("iolo")
        deleteProgram("pcspeedup")

        deleteProgram("WinZip System Utilities Suite")
        deleteProgram("TuneUp Utilities 2012")
        deleteProgram("UniOptimizer")
        deleteProgram("Weskysoft")
        deleteProgram("vtools")
        deleteProgram("WinMaximizer")
        deleteProgram("WinThruster")
        deleteProgram("WiseFixer")
        deleteProgram("wise pc engineer")
        deleteProgram("XcomTools")

        deleteProgram("Mapsgalaxy")
        deleteProgram("Netcrawl")

        deleteProgram("~BabylonToolbar")
        deleteProgram("~Babylon")

        deleteProgram("AskPartnerNetwork")
        deleteProgram("Ask.com")
        deleteProgram("RebateInformer")
        deleteProgram("VNT")
        deleteProgram("24x7Help")
        deleteProgram("Adblocker")
        deleteProgram("AdvanceElite")

        deleteProgram("Amazon")
        deleteProgram("Amazon Browser Bar")
        deleteProgram("AnyProtectEx")
        deleteProgram("appbarioJP")
        deleteProgram("Apps Hat")
        deleteProgram("Appupdater")
        deleteProgram("Ask.com")

        ' The trailing space is part of the substring, so this entry matches only targets where a
        ' space follows the name. The plain "Iminent" entry further down matches the rest.
        deleteProgram("Iminent ")
        deleteProgram("SearchModule ")
        deleteProgram("SaveSenseLive")
        deleteProgram("SearchPredict")
        deleteProgram("YTDownloader")
        deleteProgram("AtHelper")
        deleteProgram("AVG Secure Search")

        deleteProgram("BabylonToolbar")
        deleteProgram("BesstSaveForYoou")
        deleteProgram("BestSaveiForYou")
        deleteProgram("BitGuard")
        deleteProgram("BlOackUTuibeAd")
        deleteProgram("BlockAndSurf-soft")
        deleteProgram("BlocKUTubEADi")
        deleteProgram("BlockuUTuBeAD")
        deleteProgram("BlueOcean")
        deleteProgram("BonanzaDeals")
        deleteProgram("BroweserDefender")
        deleteProgram("BrowserProtect")
        deleteProgram("Browsersafeguard")
        deleteProgram("buenosearch LTD")

        deleteProgram("ClearThink")
        deleteProgram("ClickAndMark-soft")
        deleteProgram("Clover")
        deleteProgram("ConduitEngine")
        deleteProgram("ConVoeRotSPDF")
        deleteProgram("cooUponpEak")

        deleteProgram("DayzWeather for Windows")
        deleteProgram("DeAlExppress")
        deleteProgram("DealPly")
        deleteProgram("DealPlyLive")
        deleteProgram("DefaultTab")

        deleteProgram("Delta")
        deleteProgram("DIGGieCOupon")
        deleteProgram("DioawnSave")
        deleteProgram("DownSave")
        deleteProgram("DVDVideoSoftTB")
        deleteProgram("dvdvideosofttoolbar")

        deleteProgram("eDealsPop")
        deleteProgram("EoRezo")
        deleteProgram("Euphonix")
        deleteProgram("ExpressFiles")
        deleteProgram("EZDownloader")

        deleteProgram("facemoods.com")
        deleteProgram("FastPlayer")
        deleteProgram("FileCure")
        deleteProgram("FlasHCouuppon")
        deleteProgram("Freeven pro")
        deleteProgram("fst_jp_85")
        deleteProgram("Funmoods")

        deleteProgram("GlobalUpdate")
        deleteProgram("Gorillaprice")
        deleteProgram("GreatSaver")
        deleteProgram("Greener Web")

        deleteProgram("HD+V1.0")
        deleteProgram("HomeTab")

        deleteProgram("I Want This")
        deleteProgram("IB Updater")
        deleteProgram("IePluginService")
        deleteProgram("iLivid")
        deleteProgram("Iminent")
        deleteProgram("IminentToolbar")
        deleteProgram("Inbox")
        deleteProgram("Inbox Toolbar")
        deleteProgram("InboxAce_1g")
        deleteProgram("InboxAce_2g")
        deleteProgram("Incredibar")
        deleteProgram("Incredibar.com")

        deleteProgram("Jword")

        deleteProgram("Klip Pal")

        deleteProgram("LiveIconJnt")
        deleteProgram("LiveSupport")
        deleteProgram("LLess2pay")

        deleteProgram("MediaBuzzV1")
        deleteProgram("MediaPlayerplus")
        deleteProgram("metaCrawler")
        deleteProgram("Minibar")
        deleteProgram("mixiDJ")
        deleteProgram("Mobogenie")
        deleteProgram("Movies Toolbar")
        deleteProgram("Music Toolbar")
        deleteProgram("myBabylon_English")
        deleteProgram("MyPC Backup")

        deleteProgram("NextCoup")


        deleteProgram("OfferBoulevard")
        deleteProgram("OnlineVault")

        deleteProgram("PassShow-soft")
        deleteProgram("PCData")
        deleteProgram("PdfMMaKer")
        deleteProgram("PennyBee")
        deleteProgram("pennybeepro2")
        deleteProgram("PepperZip")
        deleteProgram("Performancer")
        deleteProgram("PicRec")
        deleteProgram("Plus-HD-9.6")
        deleteProgram("PortalMore")
        deleteProgram("PowerfulBrowse")
        deleteProgram("priCeechop")
        deleteProgram("PriceGong")
        deleteProgram("PriceMeterLiveUpdate")
        deleteProgram("PriiceDeouwNloadaEr")

        deleteProgram("RebateInformer")
        deleteProgram("Reimage")
        deleteProgram("Reimage Repair")
        deleteProgram("Re-markit")
        deleteProgram("Rewin_Cinematic 1.1")
        deleteProgram("Right Backup")
        deleteProgram("RightSurf")
        deleteProgram("RobboSaVero")
        deleteProgram("RoyalCoupoon")

        deleteProgram("sAfeweb")
        deleteProgram("SalesCChecakeR")
        deleteProgram("SalesChEccKer")
        deleteProgram("Salus")
        deleteProgram("saVenshare")
        deleteProgram("saveu neet")
        deleteProgram("SearchNewTab")
        ' The backslash makes restoreDirectory look for the nested folder backup\<Program Files
        ' folder>\SearchProtect\Main and move back only that subfolder.
        deleteProgram("SearchProtect\Main")
        deleteProgram("SearchYa")
        deleteProgram("SearchYa!")
        deleteProgram("SecretSauce")
        deleteProgram("Settings Manager")
        deleteProgram("ShopperPro")
        deleteProgram("SiteRanker")
        deleteProgram("Sk-Enhancer")
        deleteProgram("SkypeEmoticons")
        deleteProgram("SmartTweak")
        deleteProgram("sMedio")
        deleteProgram("SNT")
        deleteProgram("SO_Booster")
        deleteProgram("Softonic_Japan")
        deleteProgram("Softonic-Eng7")
        deleteProgram("Softonic-IT")
        deleteProgram("Software Version Updater")
        deleteProgram("Speed Analysis 2")
        deleteProgram("SpeedUpMyComputer")
        deleteProgram("Splashtop")
        deleteProgram("suorFkeepieT")
        deleteProgram("SupTab")
        deleteProgram("surf aand! keep")
        deleteProgram("surfkieepiotu")
        deleteProgram("SweetIM")
        deleteProgram("SWIFT BROWSE")
        deleteProgram("Systweak")

        deleteProgram("TermTutor")
        deleteProgram("TheFreeHD-Sport TV V10")
        deleteProgram("TornTV.com")
        deleteProgram("Trovi Search")
        deleteProgram("TTakeeTeheaCoupon")
        deleteProgram("tuto4pc_jp_1")
        deleteProgram("tuto4pc_jp_21")
        deleteProgram("tuto4pc_jp_26")


        deleteProgram("Universal Updater")

        deleteProgram("ver5BlockAndSurf")
        deleteProgram("video MediaPlay-Air")
        deleteProgram("videos MediaPlay-Air")
        deleteProgram("View-Password-soft")
        deleteProgram("VuuPC")

        deleteProgram("WbSvCouponApp")
        deleteProgram("Web Assistant")
        deleteProgram("webget")
        deleteProgram("websavue")
        deleteProgram("WebSearch")
        deleteProgram("WebSpades")
        deleteProgram("WindowsMangerProtect")
        deleteProgram("winferno")
        deleteProgram("WinRST")
        deleteProgram("WiseEnhance")
        deleteProgram("wisen wizard")
        deleteProgram("WPM")
        deleteProgram("WWebsaveu")

        deleteProgram("YoutubeAdblocker")
        deleteProgram("YoutubeMP3Extension")
        deleteProgram("YouuTubeAduBLoccKei")


        deleteProgram("Powersuite")
        deleteProgram("SpeedUpMyPC")
        deleteProgram("DriverScanner")
        deleteProgram("MaxiDisk")
        deleteProgram("RegistryBooster")
        ' The parentheses are literal characters, because Contains does no pattern matching.
        deleteProgram("PC(Mechanic)")
        deleteProgram("SystemTweaker")
        deleteProgram("OnlineVault")
        deleteProgram("RebateInformer")
        deleteProgram("OLBPre")
        deleteProgram("ParetoLogic")
    End Sub

    ''' <summary>
    ''' The path argument is a name fragment, not a full path. It is used as a substring for
    ''' shortcut targets and as a relative name under each Program Files and ProgramData folder.
    ''' </summary>
    Public Sub deleteProgram(ByVal path As String)

        ' This block always runs. AllDirectories also scans subfolders of the current user's
        ' desktop. Nothing here is inside a Try, so a failing GetFiles, CreateShortcut or
        ' File.Delete propagates to the caller.
        If True Then
            Dim existingShortcutFileNames = Directory.GetFiles(
 Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory),
 "*.lnk", SearchOption.AllDirectories)
            'WshShell no es un método .NEt, debe ser activado:
            Dim ws = CreateObject("Wscript.Shell")

            For Each shortcutFileName In existingShortcutFileNames
                ' CreateShortcut on an existing .lnk loads that shortcut so its TargetPath can be
                ' read. Save is never called, so the shortcut file is not rewritten.
                Dim sc = ws.CreateShortcut(shortcutFileName)
                Dim sh = sc.TargetPath
                ' A shortcut with an empty TargetPath never matches a non-empty name, so it is
                ' kept.
                If sh.Contains(path) Then
                    File.Delete(shortcutFileName)

                End If
            Next
        End If

        ' The shared desktop path is fixed. The Exists check is needed because Directory.GetFiles
        ' throws on a missing folder.
        If Directory.Exists("C:\Users\Public\Desktop") Then
            Dim existingShortcutFileNames = Directory.GetFiles(
"C:\Users\Public\Desktop",
 "*.lnk", SearchOption.AllDirectories)
            'WshShell no es un método .NEt, debe ser activado:
            Dim ws = CreateObject("Wscript.Shell")

            For Each shortcutFileName In existingShortcutFileNames
                Dim sc = ws.CreateShortcut(shortcutFileName)
                Dim sh = sc.TargetPath
                If sh.Contains(path) Then
                    File.Delete(shortcutFileName)

                End If
            Next
        End If

        Dim PF As String
        PF = "C:\Program Files"

        Try
            ' If no such file exists, File.Delete does nothing. If the name is a folder, the call
            ' throws, and the empty Catch ignores it, so folders are never removed here.
            File.Delete(PF & "\" & path)
        Catch ex As Exception

        End Try

        Try
            ' For the name "ASP", restoreDirectory moves installPath\backup\Program Files\ASP back
            ' to C:\Program Files\ASP.
            restoreDirectory(PF, "\", path)
        Catch ex As Exception

        End Try

        PF = "C:\Program Files (x86)"
        Try
            File.Delete(PF & "\" & path)
        Catch ex As Exception

        End Try
        Try
            restoreDirectory(PF, "\", path)
        Catch ex As Exception

        End Try

        ' Under ProgramData a backed-up folder is only moved back; no file is deleted first.
        PF = "C:\ProgramData"
        Try
            restoreDirectory(PF, "\", path)
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' The backup tree mirrors the last segment of path. folderName keeps its leading backslash:
    ''' "C:\Program Files (x86)" gives "\Program Files (x86)". The source is then
    ''' installPath\backup\Program Files (x86)\&lt;target&gt;, and the destination is C:\Program
    ''' Files (x86)\&lt;target&gt;. Any failure is swallowed and leaves the backup where it is. This
    ''' includes a path with no backslash, where Substring(-1) throws, and a destination that
    ''' already exists, where Directory.Move throws.
    ''' </summary>
    Public Sub restoreDirectory(ByVal path As String, ByVal dir As String, ByVal target As String)
        Dim folderName As String
        Try
            folderName = path.Substring(path.LastIndexOf("\"))

            If (Directory.Exists(Installer.installPath & "\backup" & folderName & dir & target)) Then
                Directory.Move(Installer.installPath & "\backup" & folderName & dir & target, path & dir & target)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The Def boxes take the snapshot from setInit. The Check boxes pass def True to checkEnable,
    ''' so a setting whose value is missing from both registry views shows as checked.
    ''' </summary>
    Public Sub loadCustomSetting()

        Form_Custom.DefiTune.Checked = setInit("Selnerel\Selnerel", "iTunes")
        Form_Custom.DefQuick.Checked = setInit("Selnerel\Selnerel", "QuickTime")
        Form_Custom.DefReal.Checked = setInit("Selnerel\Selnerel", "RealPlayer")
        Form_Custom.DefWMP.Checked = setInit("Selnerel\Selnerel", "WMP")

        ' On XP the Windows Update state comes from AUOptions; on other systems it comes from the
        ' NoAutoUpdate policy value. In both cases checkEnable counts only "1" as enabled.
        If Installer.info.OSText = "XP" Then
            Form_Custom.DefWinUpdate.Checked = setInit("Microsoft\Windows\CurrentVersion\WindowsUpdate\Auto Update", "AUOptions")
        Else
            Form_Custom.DefWinUpdate.Checked = setInit("Policies\Microsoft\Windows\WindowsUpdate\AU", "NoAutoUpdate")
        End If

        ' iCheckReader is decoded differently from the other keys: any value other than "3" counts
        ' as enabled.
        Form_Custom.DefAdobeReader.Checked = setInit("Adobe\Adobe ARM\1.0\ARM", "iCheckReader")
        Form_Custom.DefAdobeFlash.Checked = setInit("Selnerel\Selnerel", "AdobeFlash")
        ' EnableJavaUpdate is inverted by checkEnable, so "0" checks the box.
        Form_Custom.DefJava.Checked = setInit("JavaSoft\Java Update\Policy", "EnableJavaUpdate")


        'CheckBoxes
        Form_Custom.CheckTune.Checked = checkEnable("Selnerel\Selnerel", "Tune", True)
        Form_Custom.CheckReg.Checked = checkEnable("Selnerel\Selnerel", "Reg", True)
        Form_Custom.CheckiTune.Checked = checkEnable("Selnerel\Selnerel", "iTunes", True)
        Form_Custom.CheckQuick.Checked = checkEnable("Selnerel\Selnerel", "QuickTime", True)
        Form_Custom.CheckReal.Checked = checkEnable("Selnerel\Selnerel", "RealPlayer", True)
        Form_Custom.CheckWMP.Checked = checkEnable("Selnerel\Selnerel", "WMP", True)

        If Installer.info.OSText = "XP" Then
            Form_Custom.CheckWinUpdate.Checked = checkEnable("Microsoft\Windows\CurrentVersion\WindowsUpdate\Auto Update", "AUOptions", True)
        Else
            Form_Custom.CheckWinUpdate.Checked = checkEnable("Policies\Microsoft\Windows\WindowsUpdate\AU", "NoAutoUpdate", True)
        End If

        Form_Custom.CheckAdobeReader.Checked = checkEnable("Adobe\Adobe ARM\1.0\ARM", "iCheckReader", True)
        Form_Custom.CheckAdobeFlash.Checked = checkEnable("Selnerel\Selnerel", "AdobeFlash", True)
        Form_Custom.CheckJava.Checked = checkEnable("JavaSoft\Java Update\Policy", "EnableJavaUpdate", True)

        ' These three settings have no Def counterpart and are read only from the Selnerel key.
        Form_Custom.CheckOffice.Checked = checkEnable("Selnerel\Selnerel", "Office", True)
        Form_Custom.CheckAdobe.Checked = checkEnable("Selnerel\Selnerel", "Adobe", True)
        Form_Custom.CheckMnt.Checked = checkEnable("Selnerel\Selnerel", "Mnt", True)



    End Sub

    ''' <summary>
    ''' Reads key from HKLM\Software\&lt;path&gt;, then from the Wow6432Node view, preferring the
    ''' native value when present. The string is then decoded per key: EnableJavaUpdate is true only
    ''' for "0", iCheckReader is true for anything except "3", and every other key is true only for
    ''' "1". For example, native "N/F" with Wow value "1" gives rkey "1", so QuickTime returns True.
    ''' </summary>
    Public Function checkEnable(ByVal path As String, ByVal key As String, Optional ByVal def As Boolean = False) As Boolean

        ' Registry.ReadKey reports a missing value as the text "N/F", and every comparison below
        ' relies on that marker.
        Dim nativeValue As String = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\" & path, key)
        Dim wowValue As String = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Wow6432Node\" & path, key)
        Dim rkey As String = ""

        If nativeValue <> "N/F" Then
            rkey = nativeValue
        ElseIf wowValue <> "N/F" Then
            rkey = wowValue
        End If

        ' The def shortcut applies only when both views are missing. A present value, even an
        ' unexpected one, is decoded by the rules below.
        If def And nativeValue = "N/F" And wowValue = "N/F" Then
            Return True
        End If

        If key = "EnableJavaUpdate" Then
            If rkey = "0" Then
                Return True
            Else
                Return False
            End If
        ElseIf key = "iCheckReader" Then

            ' With def False and both values missing, rkey stays "" and this branch returns True,
            ' because "" is not "3".
            If rkey <> "3" Then
                Return True

            End If
            Return False
        Else
            ' Any value other than "1" is false, including "0", "2" and a missing value when def
            ' is False.
            If rkey = "1" Then
                Return True
            Else
                Return False
            End If
        End If

    End Function

    ''' <summary>
    ''' Returns the state recorded in init&lt;key&gt;, creating it on the first call. Once the
    ''' snapshot exists, later changes to the live value no longer affect the result. For example,
    ''' if iTunes is "1" and initiTunes is absent, this writes initiTunes=1 and returns True; if
    ''' iTunes later becomes "0", this still returns True.
    ''' </summary>
    Public Function setInit(ByVal path As String, ByVal key As String) As Boolean

        Dim nativeValue As String = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\" & path, "init" & key)
        Dim wowValue As String = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Wow6432Node\" & path, "init" & key)

        ' The snapshot is taken only when neither view holds an init value. checkEnable is called
        ' without def here, so a missing live value follows the per-key rules instead of
        ' defaulting to True.
        If nativeValue = "N/F" And wowValue = "N/F" Then
            If checkEnable(path, key) Then
                ' The snapshot is written only under the native Software path, as a DWORD of 1 or
                ' 0.
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\" & path, "init" & key, "REG_DWORD", "1")
            Else
                Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\" & path, "init" & key, "REG_DWORD", "0")
            End If

            ' checkEnable is evaluated a second time here, and it re-reads the registry rather
            ' than reusing the value just written.
            Return checkEnable(path, key)

        End If

        ' A "1" in either view counts as enabled, so a Wow6432Node value of "1" wins even when the
        ' native value is "0".
        If nativeValue = "1" Or wowValue = "1" Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' The name is matched without the .exe extension, as Process.GetProcessesByName expects. An
    ''' empty result means the loop does nothing.
    ''' </summary>
    Public Sub killProcessByName(ByVal name As String)

        Dim ps As Process() = Process.GetProcessesByName(name)
        For Each p As Process In ps

            ' Any exception from Kill leaves the loop, and the remaining processes in the array
            ' are not handled.
            p.Kill()
            ' WaitForExit has no timeout, so the call blocks until each killed process has
            ' actually ended before the next one is killed.
            p.WaitForExit()
        Next
    End Sub

End Class
