''' <summary>
''' Registry access by hive name ("HKEY_LOCAL_MACHINE"...) and type name ("REG_SZ", "REG_DWORD"...),
''' with every value as text (numbers in decimal). Selnerel compiles this same file, so both
''' programs share it.
''' </summary>
Public Module Registry

    Private Function Hive(ByVal area As String) As Microsoft.Win32.RegistryKey
        Select Case area
            Case "HKEY_LOCAL_MACHINE" : Return Microsoft.Win32.Registry.LocalMachine
            Case "HKEY_CURRENT_USER" : Return Microsoft.Win32.Registry.CurrentUser
            Case "HKEY_CLASSES_ROOT" : Return Microsoft.Win32.Registry.ClassesRoot
            Case "HKEY_USERS" : Return Microsoft.Win32.Registry.Users
            Case "HKEY_CURRENT_CONFIG" : Return Microsoft.Win32.Registry.CurrentConfig
        End Select
        Throw New ArgumentException("不明なハイブ: " & area)
    End Function

    ''' <summary>The key, or Nothing when it is missing or its path cannot be opened.</summary>
    Private Function Open(ByVal area As String, ByVal path As String, Optional ByVal writable As Boolean = False) As Microsoft.Win32.RegistryKey
        Try
            Return Hive(area).OpenSubKey(path, writable)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>Creates the key when missing. REG_DWORD/REG_QWORD take decimal text, REG_BINARY hex pairs.</summary>
    Public Sub WriteKey(ByVal area As String, ByVal path As String, ByVal name As String, ByVal type As String, ByVal value As String)
        Using key As Microsoft.Win32.RegistryKey = Hive(area).CreateSubKey(path)
            Select Case type
                Case "REG_DWORD" : key.SetValue(name, CInt(value), Microsoft.Win32.RegistryValueKind.DWord)
                Case "REG_QWORD" : key.SetValue(name, CLng(value), Microsoft.Win32.RegistryValueKind.QWord)
                Case "REG_EXPAND_SZ" : key.SetValue(name, value, Microsoft.Win32.RegistryValueKind.ExpandString)
                Case "REG_MULTI_SZ" : key.SetValue(name, Split(value, vbNullChar), Microsoft.Win32.RegistryValueKind.MultiString)
                Case "REG_BINARY"
                    Dim hex As String = value.Replace("-", "").Replace(" ", "")
                    Dim data(hex.Length \ 2 - 1) As Byte
                    For i As Integer = 0 To data.Length - 1
                        data(i) = Convert.ToByte(hex.Substring(i * 2, 2), 16)
                    Next
                    key.SetValue(name, data, Microsoft.Win32.RegistryValueKind.Binary)
                Case Else : key.SetValue(name, value, Microsoft.Win32.RegistryValueKind.String)
            End Select
        End Using
    End Sub

    ''' <summary>"N/F" when the key or value is missing; "N/V" when the key has no default value.</summary>
    Public Function ReadKey(ByVal area As String, ByVal path As String, ByVal name As String) As String
        Using key As Microsoft.Win32.RegistryKey = Open(area, path)
            If key Is Nothing Then Return "N/F"
            Dim value As Object = key.GetValue(name, Nothing, Microsoft.Win32.RegistryValueOptions.DoNotExpandEnvironmentNames)
            If value Is Nothing Then Return If(name = "", "N/V", "N/F")
            If TypeOf value Is Byte() Then Return BitConverter.ToString(value)
            If TypeOf value Is String() Then Return Join(value, vbNullChar)
            Return CStr(value)
        End Using
    End Function

    ''' <summary>The value's type name, e.g. "REG_SZ"; "N/F" when the key or value is missing.</summary>
    Public Function ReadType(ByVal area As String, ByVal path As String, ByVal name As String) As String
        Using key As Microsoft.Win32.RegistryKey = Open(area, path)
            If key Is Nothing OrElse key.GetValue(name) Is Nothing Then Return "N/F"
            Select Case key.GetValueKind(name)
                Case Microsoft.Win32.RegistryValueKind.DWord : Return "REG_DWORD"
                Case Microsoft.Win32.RegistryValueKind.QWord : Return "REG_QWORD"
                Case Microsoft.Win32.RegistryValueKind.ExpandString : Return "REG_EXPAND_SZ"
                Case Microsoft.Win32.RegistryValueKind.MultiString : Return "REG_MULTI_SZ"
                Case Microsoft.Win32.RegistryValueKind.Binary : Return "REG_BINARY"
                Case Else : Return "REG_SZ"
            End Select
        End Using
    End Function

    ''' <summary>Deletes the subkey name of path; throws when it still has subkeys.</summary>
    Public Sub DeleteKey(ByVal area As String, ByVal path As String, ByVal name As String)
        Using key As Microsoft.Win32.RegistryKey = Open(area, path, True)
            key.DeleteSubKey(name)
        End Using
    End Sub

    Public Sub DeleteValue(ByVal area As String, ByVal path As String, ByVal name As String)
        Using key As Microsoft.Win32.RegistryKey = Open(area, path, True)
            key.DeleteValue(name)
        End Using
    End Sub

    ''' <summary>Nothing when the key is missing.</summary>
    Public Function GetSubKeyNames(ByVal area As String, ByVal path As String) As String()
        Using key As Microsoft.Win32.RegistryKey = Open(area, path)
            If key Is Nothing Then Return Nothing
            Return key.GetSubKeyNames()
        End Using
    End Function

    ''' <summary>Nothing when the key is missing.</summary>
    Public Function GetSubValueNames(ByVal area As String, ByVal path As String) As String()
        Using key As Microsoft.Win32.RegistryKey = Open(area, path)
            If key Is Nothing Then Return Nothing
            Return key.GetValueNames()
        End Using
    End Function

    ''' <summary>The current user's SID, the name of that user's hive under HKEY_USERS.</summary>
    Public Function getUserCode() As String
        Return System.Security.Principal.WindowsIdentity.GetCurrent().User.Value
    End Function

End Module
