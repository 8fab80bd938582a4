''' <summary>
''' Scans chosen registry trees for entries that point at files or folders that no longer exist, and
''' collects them into a text report held in the module-level string. Each scanner reads a key's
''' values, derives a file-system path from the value name or data in its own way, and appends one
''' "###"-separated record per entry whose path is missing, then most of them recurse into subkeys.
''' The scan routine runs all scanners in a fixed order and saves the report to a timestamped file.
''' The delete routine runs that scan first, then removes each recorded entry and empties the
''' report.
''' </summary>
Module RegClean
    ''' <summary>
    ''' Report shared by every scanner, one record per line:
    ''' kind###valueType###area###path###name###value. Scanners check it before appending so the
    ''' same area, path and name is not listed twice, even across repeated scans, because only
    ''' delete or a failed scan resets it.
    ''' </summary>
    Dim file As String = ""
    ''' <summary>
    ''' Order matters only for duplicates: an entry already found by an earlier scan is not added
    ''' again by a later one.
    ''' </summary>
    Public Sub clean()
        Try
            ' The first argument of each scan becomes the record's first field; delete reads it
            ' back but never uses it to choose how to remove the entry.
            GetDeepPath("B", "HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\App Paths")

            GetDeepHelp("F", "HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\Help")

            GetDeepFireWall("G", "HKEY_LOCAL_MACHINE", "SYSTEM\CurrentControlSet\Services\SharedAccess\Parameters\FirewallPolicy\StandardProfile\AuthorizedApplications")

            GetDeepShareDLL("I", "HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\SharedDlls")

            GetDeepMUICache("J", "HKEY_CURRENT_USER", "Software\Microsoft\Windows\ShellNoRoam\MUICache")

            GetDeepPath("K", "HKEY_LOCAL_MACHINE", "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall")

            GetDeepPath("L", "HKEY_CURRENT_USER", "Software\Microsoft\Windows\CurrentVersion\Explorer\MenuOrder\Start Menu2\Programs")

            GetDeepPath("P", "HKEY_CURRENT_USER", "Software\Microsoft\Windows\CurrentVersion")

            GetDeepPatch("Q", "HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Installer\UserData\S-1-5-18\Patches")

            GetDeepPath("R", "HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Run")

            GetDeepPath("W", "HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\App Management\ARPCache")

            GetDeepEmpty("Y", "HKEY_CURRENT_USER", "AppEvents\Schemes\Apps")


            ' Colons in the time would be invalid in a Windows file name, so hours, minutes and
            ' seconds are joined with hyphens.
            Dim f As String = System.DateTime.Now.ToString("yyyy-MM-dd HH-mm-ss")

            Common.saveFile(MonitorForm.installPath, f + ".ger", file)
        Catch ex As Exception
            ' Without the saved report nothing is deleted.
            file = ""
        End Try
    End Sub
    Public Sub delete()
        ' Rebuilds the report first, so delete acts only on entries that are missing at this
        ' moment.
        clean()
        Try
            ' The text ends with a newline, so the last piece is an empty string; all its fields
            ' stay "" and the test further down skips it.
            Dim lines() As String = Split(file, vbNewLine)
            For Each line As String In lines
                Try
                    Dim fields() As String = Split(line, "###")
                    Dim backupAt As Integer = 0
                    Dim kind, valueType, area, path, name As String
                    kind = ""
                    valueType = ""
                    area = ""
                    path = ""
                    name = ""
                    ' Each field is read in its own Try, so a short line leaves the remaining
                    ' fields "" instead of abandoning the line.
                    Try
                        kind = fields(0)
                    Catch ex As Exception
                    End Try
                    Try
                        valueType = fields(1)
                    Catch ex As Exception
                    End Try
                    Try
                        area = fields(2)
                    Catch ex As Exception
                    End Try
                    Try
                        path = fields(3)
                    Catch ex As Exception
                    End Try
                    Try
                        name = fields(4)
                    Catch ex As Exception
                    End Try
                    Try
                        ' backupAt starts at 0 rather than -1, so if this lookup failed the entry
                        ' would be treated as matching and kept.
                        backupAt = path.IndexOf("JdlNetStorage\Config\Backup")
                    Catch ex As Exception
                    End Try
                    ' Entries under that backup path are never removed, and a record needs a
                    ' non-empty area, path and name before anything is deleted.
                    If backupAt = -1 And area <> "" And path <> "" And name <> "" Then

                        Try
                            ' Both a key deletion and a value deletion are tried under the same
                            ' name, each in its own Try, so a failure of one does not stop the
                            ' other.
                            Registry.DeleteKey(area, path, name)
                        Catch

                        End Try
                        Try
                            Registry.DeleteValue(area, path, name)
                        Catch

                        End Try

                    End If
                Catch ex As Exception

                End Try
            Next
            ' Runs after every line has been processed, so the next scan starts from an empty
            ' report.
            file = ""
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Only values named "Path" are considered. Their data is cut at the first ";", expanded, and
    ''' the scanned key's last segment is appended. Example: under "...\App Paths\app.exe", the data
    ''' "C:\Tools;x" becomes "C:\Tools\app.exe". The entry is reported if that path is neither a
    ''' file nor a folder.
    ''' </summary>
    Public Sub GetDeepPath(ByVal type As String, ByVal area As String, ByVal path As String)
        Try
            Dim key() As String = Registry.GetSubValueNames(area, path)
            ' TypeOf is False for Nothing, so a key that yields no value list skips this loop but
            ' still reaches the subkey walk.
            If TypeOf key Is String() Then
                For count As Integer = 0 To key.Length - 1
                    Dim tmpKey As String = key(count)
                    Dim tmpValue As String = Registry.ReadKey(area, path, tmpKey)
                    Dim keypath As String = area + "\" + path + "\" + tmpKey
                    Dim data As String = tmpValue.Split(";"c)(0)

                    ' This is the last segment after the final backslash, which equals the value
                    ' name unless that name itself contains a backslash.
                    Dim keyHead As String = keypath.Substring(keypath.LastIndexOf("\"c) + 1)
                    data = replacePath(data)
                    Dim pathHead As String = path.Substring(path.LastIndexOf("\"c) + 1)
                    data = data + "\" + pathHead

                    If keyHead = "Path" Then
                        ' The empty Then branch means existing targets are left alone; only
                        ' missing ones go on to be recorded.
                        If IO.File.Exists(data) Or IO.Directory.Exists(data) Then
                        Else
                            Dim t As String = Registry.ReadType(area, path, tmpKey)

                            If t <> "REG_BINARY" And file.IndexOf(area + "###" + path + "###" + tmpKey) = -1 Then

                                ' Values containing any of five fixed substrings are never
                                ' reported, even when their path is missing.
                                If tmpValue.IndexOf("Dell DataSafe Local Backup") = -1 And tmpValue.IndexOf("Mamew") = -1 And tmpValue.IndexOf("Yayoi") = -1 And tmpValue.IndexOf("FileVisor") = -1 And tmpValue.IndexOf("CASIO") = -1 Then

                                    file = file + type + "###" + t + "###" + area + "###" + path + "###" + tmpKey + "###" + tmpValue + vbNewLine
                                End If

                            End If

                        End If
                    End If
                Next

            End If
            ' Descends depth-first into every subkey with the same kind and area. Any exception
            ' ends the walk of the current key without reaching its parent's remaining subkeys'
            ' handling, because the outer Try catches it here.
            Dim subArea() As String = Registry.GetSubKeyNames(area, path)
            If TypeOf subArea Is String() Then
                For Each tmpSubArea As String In subArea
                    Dim subPath As String = ""
                    If path = "" Then
                        subPath = tmpSubArea
                    Else
                        subPath = path + "\" + tmpSubArea
                    End If
                    GetDeepPath(type, area, subPath)
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same walk as GetDeepPath, but it checks only values named "LocalPackage". Semicolons are
    ''' turned into spaces rather than cut off, and nothing is appended before the existence test.
    ''' </summary>
    Public Sub GetDeepPatch(ByVal type As String, ByVal area As String, ByVal path As String)
        Try
            Dim key() As String = Registry.GetSubValueNames(area, path)
            If TypeOf key Is String() Then
                For count As Integer = 0 To key.Length - 1
                    Dim tmpKey As String = key(count)
                    Dim tmpValue As String = Registry.ReadKey(area, path, tmpKey)
                    Dim keypath As String = area + "\" + path + "\" + tmpKey
                    Dim data As String = tmpValue.Replace(";", " ")

                    Dim keyHead As String = keypath.Substring(keypath.LastIndexOf("\"c) + 1)
                    data = replacePath(data)

                    If keyHead = "LocalPackage" Then
                        If IO.File.Exists(data) Or IO.Directory.Exists(data) Then
                        Else
                            Dim t As String = Registry.ReadType(area, path, tmpKey)

                            If t <> "REG_BINARY" And file.IndexOf(area + "###" + path + "###" + tmpKey) = -1 Then
                                file = file + type + "###" + t + "###" + area + "###" + path + "###" + tmpKey + "###" + tmpValue + vbNewLine
                            End If
                        End If
                    End If
                Next

            End If
            Dim subArea() As String = Registry.GetSubKeyNames(area, path)
            If TypeOf subArea Is String() Then
                For Each tmpSubArea As String In subArea
                    Dim subPath As String = ""
                    If path = "" Then
                        subPath = tmpSubArea
                    Else
                        subPath = path + "\" + tmpSubArea
                    End If
                    GetDeepPatch(type, area, subPath)
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub
    Public Sub GetDeepMUICache(ByVal type As String, ByVal area As String, ByVal path As String)
        Try
            Dim key() As String = Registry.GetSubValueNames(area, path)
            If TypeOf key Is String() Then
                For count As Integer = 0 To key.Length - 1
                    Dim tmpKey As String = key(count)
                    Dim tmpValue As String = Registry.ReadKey(area, path, tmpKey)
                    Dim keypath As String = area + "\" + path + "\" + tmpKey
                    Dim data As String
                    data = keypath.Substring(keypath.LastIndexOf("MUICache") + 9)
                    data = data.Replace("@", "")
                    data = replacePath(data)
                    If data.IndexOf(",") > 1 Then
                        data = data.Substring(0, data.LastIndexOf(","))
                    End If
                    ' A bare file name such as "notepad.exe" is looked up in the system folder
                    ' instead.
                    If data.IndexOf("\") < 0 Then
                        data = Environment.GetFolderPath(Environment.SpecialFolder.System) + "\" + data
                    End If
                    If IO.File.Exists(data) Or IO.Directory.Exists(data) Then
                    Else
                        Dim t As String = Registry.ReadType(area, path, tmpKey)
                        ' Line breaks in the data are replaced with "$$$" so the record stays on
                        ' one report line. Binary values are not excluded here.
                        tmpValue = tmpValue.Replace(vbNewLine, "$$$")
                        If file.IndexOf(area + "###" + path + "###" + tmpKey) = -1 Then
                            file = file + type + "###" + t + "###" + area + "###" + path + "###" + tmpKey + "###" + tmpValue + vbNewLine
                        End If

                    End If
                Next

            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Uses the whole data, with semicolons turned into spaces, as the path. Only the given key is
    ''' read, not its subkeys.
    ''' </summary>
    Public Sub GetDeepHelp(ByVal type As String, ByVal area As String, ByVal path As String)
        Try
            Dim key() As String = Registry.GetSubValueNames(area, path)
            If TypeOf key Is String() Then
                For count As Integer = 0 To key.Length - 1
                    Dim tmpKey As String = key(count)
                    Dim tmpValue As String = Registry.ReadKey(area, path, tmpKey)
                    Dim data As String = tmpValue.Replace(";", " ")
                    data = replacePath(data)
                    If IO.File.Exists(data) Or IO.Directory.Exists(data) Then
                    Else
                        Dim t As String = Registry.ReadType(area, path, tmpKey)
                        If t <> "REG_BINARY" And file.IndexOf(area + "###" + path + "###" + tmpKey) = -1 Then
                            file = file + type + "###" + t + "###" + area + "###" + path + "###" + tmpKey + "###" + tmpValue + vbNewLine
                        End If
                    End If
                Next

            End If
        Catch ex As Exception
        End Try
    End Sub
    Public Sub GetDeepFireWall(ByVal type As String, ByVal area As String, ByVal path As String)
        Try
            Dim key() As String = Registry.GetSubValueNames(area, path)
            If TypeOf key Is String() Then
                For count As Integer = 0 To key.Length - 1
                    Dim tmpKey As String = key(count)
                    Dim tmpValue As String = Registry.ReadKey(area, path, tmpKey)
                    ' Searching from index 2 skips a drive colon. Example:
                    ' "C:\app.exe:*:Enabled:App" yields "C:\app.exe". A value with no later colon
                    ' makes Substring throw, which the outer Try catches, ending this key's scan.
                    Dim data As String = tmpValue.Substring(0, tmpValue.IndexOf(":"c, 2))
                    data = replacePath(data)
                    If IO.File.Exists(data) Or IO.Directory.Exists(data) Then
                    Else
                        Dim t As String = Registry.ReadType(area, path, tmpKey)
                        ' The trailing "###" makes the duplicate check match the whole value name,
                        ' not just a prefix of a longer one.
                        If t <> "REG_BINARY" And file.IndexOf(area + "###" + path + "###" + tmpKey + "###") = -1 Then
                            file = file + type + "###" + t + "###" + area + "###" + path + "###" + tmpKey + "###" + tmpValue + vbNewLine
                        End If
                    End If
                Next

            End If
            Dim subArea() As String = Registry.GetSubKeyNames(area, path)
            If TypeOf subArea Is String() Then
                For Each tmpSubArea As String In subArea
                    Dim subPath As String = ""
                    If path = "" Then
                        subPath = tmpSubArea
                    Else
                        subPath = path + "\" + tmpSubArea
                    End If
                    GetDeepFireWall(type, area, subPath)
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The value name itself is taken as the file path, and the data is only stored in the record.
    ''' </summary>
    Public Sub GetDeepShareDLL(ByVal type As String, ByVal area As String, ByVal path As String)
        Try
            Dim key() As String = Registry.GetSubValueNames(area, path)
            If TypeOf key Is String() Then
                For count As Integer = 0 To key.Length - 1
                    Dim tmpKey As String = key(count)
                    Dim tmpValue As String = Registry.ReadKey(area, path, tmpKey)
                    Dim data As String = tmpKey
                    data = replacePath(data)
                    If IO.File.Exists(data) Or IO.Directory.Exists(data) Then
                    Else
                        Dim t As String = Registry.ReadType(area, path, tmpKey)
                        If t <> "REG_BINARY" And file.IndexOf(area + "###" + path + "###" + tmpKey) = -1 Then
                            file = file + type + "###" + t + "###" + area + "###" + path + "###" + tmpKey + "###" + tmpValue + vbNewLine
                        End If
                    End If
                Next

            End If
            Dim subArea() As String = Registry.GetSubKeyNames(area, path)
            If TypeOf subArea Is String() Then
                For Each tmpSubArea As String In subArea
                    Dim subPath As String = ""
                    If path = "" Then
                        subPath = tmpSubArea
                    Else
                        subPath = path + "\" + tmpSubArea
                    End If
                    GetDeepShareDLL(type, area, subPath)
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Looks for keys whose default value, read with an empty name, comes back as "N/V". It is
    ''' checked before descending, so a parent is recorded ahead of its subkeys.
    ''' </summary>
    Public Sub GetDeepEmpty(ByVal type As String, ByVal area As String, ByVal path As String)
        Try
            Dim tmpValue As String = Registry.ReadKey(area, path, "")
            If tmpValue = "N/V" Then
                Dim t As String = Registry.ReadType(area, path, "")
                If t <> "REG_BINARY" And file.IndexOf(area + "###" + path) = -1 Then
                    ' The key's parent and its name, so that delete removes the key itself.
                    file = file + type + "###" + t + "###" + area + "###" + path.Substring(0, path.LastIndexOf("\")) + "###" + path.Substring(path.LastIndexOf("\") + 1) + "###" + tmpValue + vbNewLine
                End If
            End If

            Dim subArea() As String = Registry.GetSubKeyNames(area, path)
            If TypeOf subArea Is String() Then
                For Each tmpSubArea As String In subArea
                    Dim subPath As String = ""
                    If path = "" Then
                        subPath = tmpSubArea
                    Else
                        subPath = path + "\" + tmpSubArea
                    End If
                    GetDeepEmpty(type, area, subPath)
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Expands environment variables only when at least two "%" signs are present, so a single
    ''' stray "%" is left untouched. Double quotes are always removed. For example, "%WINDIR%\x.exe"
    ''' in quotes becomes the expanded, unquoted path.
    ''' </summary>
    Public Function replacePath(ByVal p As String) As String
        If p.IndexOf("%") >= 0 And p.IndexOf("%") <> p.LastIndexOf("%") Then
            p = Environment.ExpandEnvironmentVariables(p)
        End If
        p = p.Replace("""", "")
        Return p
    End Function
End Module
