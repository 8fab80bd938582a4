Imports System.IO
Imports System.Net
Imports System.Net.NetworkInformation
Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' The installer's helpers. The members Tachikaze uses too are in 003_Tachikaze/src/Common.vb.
''' </summary>
Partial Public Module Common

    ''' <summary>
    ''' Every downloaded file name is appended to this base address, which uses plain HTTP.
    ''' </summary>
    Private Const DownloadUrl As String = "http://selnerel-tune.example/download/"

    ''' <summary>
    ''' Reads the whole stream as UTF-8 text. Disposing the reader also disposes the stream.
    ''' </summary>
    Public Function getContents(ByVal stream As Stream) As String
        Using reader As New StreamReader(stream, Encoding.UTF8)
            Return reader.ReadToEnd()
        End Using
    End Function

    ''' <summary>
    ''' Keeps only the characters that Char.IsLetterOrDigit accepts, so "AB-12 34" becomes "AB1234".
    ''' Letters of any script, such as kana, pass too.
    ''' </summary>
    Public Function getLetterOrDigit(ByVal s As String) As String
        Dim sb As New StringBuilder()
        For Each c As Char In s
            If Char.IsLetterOrDigit(c) Then sb.Append(c)
        Next
        Return sb.ToString()
    End Function

    ''' <summary>Fetches the named file from the download server into dir.</summary>
    Public Sub updateFile(ByVal dir As String, ByVal name As String)
        Dim req As HttpWebRequest = CType(WebRequest.Create(DownloadUrl & name), HttpWebRequest)
        req.Timeout = 600000
        If Not Installer.proxy Then req.Proxy = Nothing
        ' The whole response is buffered in memory first, so a failed download throws before the
        ' target file is touched. A successful download overwrites any existing file.
        Dim data As New MemoryStream()
        Using res As WebResponse = req.GetResponse()
            res.GetResponseStream().CopyTo(data)
        End Using
        File.WriteAllBytes(dir & "\" & name, data.ToArray())
    End Sub

    ''' <summary>
    ''' The key text is hashed with SHA-256, which gives a 32-byte AES-256 key. Mode and padding
    ''' stay at the Aes defaults, CBC and PKCS7.
    ''' </summary>
    Private Function CreateAes(ByVal key As String) As Aes
        Dim aes As Aes = Aes.Create()
        Using sha As SHA256 = SHA256.Create()
            aes.Key = sha.ComputeHash(Encoding.UTF8.GetBytes(key))
        End Using
        Return aes
    End Function

    ''' <summary>AES with a key made from the given text; Base64 of the IV and the cipher text.</summary>
    Public Function EncryptString(ByVal str As String, ByVal key As String) As String
        Using aes As Aes = CreateAes(key)
            ' A fresh random 16-byte IV on each call makes equal inputs encrypt differently. The
            ' IV is prepended so DecryptString can recover it. For example, a 5-byte plain text
            ' pads to 16 cipher bytes, which makes 32 bytes with the IV and 44 Base64 characters.
            aes.GenerateIV()
            Dim plain As Byte() = Encoding.UTF8.GetBytes(str)
            Dim cipher As Byte() = aes.CreateEncryptor().TransformFinalBlock(plain, 0, plain.Length)
            Return Convert.ToBase64String(aes.IV.Concat(cipher).ToArray())
        End Using
    End Function

    ''' <summary>Throws on text that EncryptString did not make with the same key.</summary>
    Public Function DecryptString(ByVal str As String, ByVal key As String) As String
        Dim data As Byte() = Convert.FromBase64String(str)
        Using aes As Aes = CreateAes(key)
            ' The first 16 bytes are the IV and the rest is cipher text. A wrong key usually fails
            ' the padding check and throws.
            aes.IV = data.Take(16).ToArray()
            Dim plain As Byte() = aes.CreateDecryptor().TransformFinalBlock(data, 16, data.Length - 16)
            Return Encoding.UTF8.GetString(plain)
        End Using
    End Function

    ''' <summary>The first address of getAllMACAddress.</summary>
    Public Function getPrimaryMAC(ByVal showError As Boolean, ByVal throwError As Boolean) As String
        Try
            ' With no qualifying adapter, getAllMACAddress returns an empty string. Split of that
            ' yields one empty element, so the result is "".
            Return Split(getAllMACAddress(), ",")(0)
        Catch ex As Exception
            If showError Then MsgBox(ex.Message)
            ' With throwError set, the exception goes on to the caller. Otherwise the result is
            ' "".
            If throwError Then Throw
        End Try
        Return ""
    End Function

    ''' <summary>The MAC addresses of the network adapters, as 00:11:22:33:44:55, joined by commas.</summary>
    Public Function getAllMACAddress() As String
        Dim macs As New List(Of String)
        For Each nic As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
            Dim b As Byte() = nic.GetPhysicalAddress().GetAddressBytes()
            ' Loopback adapters are skipped, and so are addresses that are not 6 bytes long, such
            ' as empty or 8-byte ones.
            If nic.NetworkInterfaceType <> NetworkInterfaceType.Loopback And b.Length = 6 Then
                ' BitConverter gives "00-11-22-33-44-55" and the dashes become colons. The order
                ' follows GetAllNetworkInterfaces.
                macs.Add(BitConverter.ToString(b).Replace("-", ":"))
            End If
        Next
        Return Join(macs.ToArray(), ",")
    End Function

    ''' <summary>True when the program's server answers.</summary>
    Public Function isConnected(ByVal showError As Boolean, ByVal throwError As Boolean, ByVal proxy As Boolean) As Boolean
        Try
            ' Any successful response within 30 seconds counts. HttpWebRequest throws on error
            ' status codes, so these give False, as do timeouts and name-resolution failures.
            Dim req As HttpWebRequest = CType(WebRequest.Create("http://selnerel-tune.example/"), HttpWebRequest)
            req.Timeout = 30000
            If Not proxy Then req.Proxy = Nothing
            req.GetResponse().Close()
            Return True
        Catch ex As Exception
            If showError Then MsgBox(ex.Message)
            If throwError Then Throw
        End Try
        Return False
    End Function

    ''' <summary>The install folder the installer wrote, or "" when there is none.</summary>
    Public Function isInstalled(ByVal showError As Boolean, ByVal throwError As Boolean) As String
        Return readSetting("Path", "", showError, throwError)
    End Function

    ''' <summary>The brand number the installer wrote, or "0" when there is none.</summary>
    Public Function isOEM(ByVal showError As Boolean, ByVal throwError As Boolean) As String
        Return readSetting("OEM", "0", showError, throwError)
    End Function

    Public Function getLanguage() As String
        Return readSetting("Language", "", False, False)
    End Function

    Private Function readSetting(ByVal name As String, ByVal def As String, ByVal showError As Boolean, ByVal throwError As Boolean) As String
        Try
            Dim value As String = Registry.ReadKey("HKEY_LOCAL_MACHINE", "Software\Selnerel\Selnerel", name)
            ' A result of "N/F" from Registry.ReadKey marks a missing value, and the default is
            ' returned instead.
            If value <> "N/F" Then Return value
        Catch ex As Exception
            If showError Then MsgBox(ex.Message)
            If throwError Then Throw
        End Try
        Return def
    End Function

    Public Function getPCInfo() As PCInfo
        Dim info As New PCInfo
        Dim os As OperatingSystem = Environment.OSVersion
        info.MacAddress = getPrimaryMAC(False, False)
        ' This reflects the operating system's bitness, not the processor's.
        info.CPUType = If(Environment.Is64BitOperatingSystem, 64, 32)
        info.CPUName = Environment.GetEnvironmentVariable("PROCESSOR_IDENTIFIER")
        info.OSName = os.VersionString
        info.OSVer = os.Version.ToString()
        info.OSText = ""
        If os.Platform = PlatformID.Win32NT Then
            ' Major*10+Minor folds the version into one number. 5.1 gives 51 ("XP"), 6.1 gives 61
            ' ("7") and 6.3 gives 63 ("8"). Anything not listed becomes "10", for example 10.0,
            ' which gives 100.
            Select Case os.Version.Major * 10 + os.Version.Minor
                Case 51, 52 : info.OSText = "XP"
                Case 60 : info.OSText = "Vista"
                Case 61 : info.OSText = "7"
                Case 62, 63 : info.OSText = "8"
                Case Else : info.OSText = "10"
            End Select
        End If
        Try
            ' Converts bytes to MiB by integer division, so 8589934592 bytes gives 8192. A failure
            ' leaves the field at its default.
            info.MemorySize = CInt(My.Computer.Info.TotalPhysicalMemory \ 1048576UL)
        Catch ex As Exception
        End Try
        Try
            ' Free space on the system drive's root, in whole GiB. "C:\Windows\system32\" gives
            ' the root "C:\". A failure leaves the field at its default.
            info.FreeSpace = CInt(New DriveInfo(Path.GetPathRoot(Environment.SystemDirectory & "\")).AvailableFreeSpace \ 1073741824L)
        Catch ex As Exception
        End Try
        info.SystemName = Environment.MachineName
        Return info
    End Function

    ''' <summary>Stops the services whose display name is name, through WMI.</summary>
    Public Sub stopService(ByVal name As String)
        ' queryService matches on Caption, the display name. When the WMI query fails it yields an
        ' empty array, and nothing is stopped.
        For Each objItem In queryService(name)
            objItem.StopService()
        Next
    End Sub

    Public Sub startService(ByVal name As String)
        For Each objItem In queryService(name)
            objItem.StartService()
        Next
    End Sub

    Private Function queryService(ByVal name As String) As Object
        Try
            ' Backslashes and single quotes are escaped for the WQL string literal, so a name like
            ' it's becomes it\'s in the query.
            Return CreateObject("WbemScripting.SWbemLocator").ConnectServer.ExecQuery("Select * From Win32_Service Where Caption='" & Replace(Replace(name, "\", "\\"), "'", "\'") & "'")
        Catch ex As Exception
            Return New Object() {}
        End Try
    End Function

    ''' <summary>Scales the control's font by the screen's factor (Installer.factor).</summary>
    Private Sub AutoScaleFont(ByVal c As Control)
        ' Rebuilds the font at Size times Installer.factor and keeps the family, style, unit and
        ' character set. For example, 9 pt with a factor of 1.25 becomes 11.25 pt.
        c.Font = New Font(c.Font.FontFamily, CSng(c.Font.Size * Installer.factor), c.Font.Style, c.Font.Unit, c.Font.GdiCharSet)
    End Sub

    ''' <summary>
    ''' Each typed wrapper from here on passes its control unchanged to AutoScaleFont.
    ''' </summary>
    Public Sub AutoScaleLabel(ByVal c As Label)
        AutoScaleFont(c)
    End Sub

    Public Sub AutoScaleButton(ByVal c As Button)
        AutoScaleFont(c)
    End Sub

    Public Sub AutoScaleTextbox(ByVal c As TextBox)
        AutoScaleFont(c)
    End Sub

    Public Sub AutoScaleGroup(ByVal c As GroupBox)
        AutoScaleFont(c)
    End Sub

    Public Sub AutoScaleRadio(ByVal c As RadioButton)
        AutoScaleFont(c)
    End Sub

    Public Sub AutoScaleTab(ByVal c As TabControl)
        AutoScaleFont(c)
    End Sub

    Public Sub AutoScalePicture(ByVal c As PictureBox)
        AutoScaleFont(c)
    End Sub

    Public Sub AutoScaleCombobox(ByVal c As ComboBox)
        AutoScaleFont(c)
    End Sub

End Module
