''' <summary>
''' Lists the programs Windows starts at logon in the StartUpList grid and lets the user switch each
''' one on or off. setStartUpList gathers comma-separated records from the user and all-users
''' startup folders, from the HKCU and HKLM Run keys, and from the MSConfig startupreg and
''' startupfolder keys that hold disabled items. It turns each record into a grid row, merging in
''' entries from a decrypted startup.conf. When StartFix2 is clicked, getChangeOnStartup compares
''' each row's checkbox with the state it was loaded with and calls enableStartup or disableStartup,
''' which move the entry between its live location and its MSConfig record. The grid is then rebuilt
''' from scratch, with columns 8 to 11 carrying the data those later calls need.
''' </summary>
Public Class Form_Startup
    Sub setStartUpList()
        ' Rows are cleared first because the list is rebuilt in full after every apply, not
        ' updated in place.
        StartUpList.Rows.Clear()

        Dim iconImage As System.Drawing.Icon = Nothing
        Dim allStartupConf As String = ""
        ' Starts as one empty entry so that, with no startup.conf, the matching loop below finds
        ' nothing and every row gets the default of True in column 1.
        Dim startupConf As String() = {""}
        '無効にしたスタートアップのリストを取得
        If IO.File.Exists(My.Forms.Installer.installPath + "\startup.conf") Then
            allStartupConf = Common.DecryptString(Common.loadFile(My.Forms.Installer.installPath, "startup.conf"), "DECRYPTION_KEY_PLACEHOLDER")
            ' Each non-empty line is matched later against a row's display name; its fields are
            ' the name, a state word, and two values copied into columns 4 and 5.
            startupConf = Split(allStartupConf, vbCrLf)
        End If
        'スタートアップリストの取得
        Dim windowsFolder As String = ""
        Dim info As String = ""

        ' Each record line is "flag,name,command,True|False", with S for startup folder, C for
        ' HKCU and L for HKLM. Every helper catches its own errors and returns whatever it had
        ' built so far.
        Try
            ' Lowercased once so the containment test below needs to lowercase only the path.
            windowsFolder = Environment.GetFolderPath(Environment.SpecialFolder.System).ToLower()
            'スタートアップフォルダから取得
            info += getStartUpListFromDir("S")
            'レジストリから取得
            info += getStartUpListFromReg("HKEY_CURRENT_USER", "C")
            info += getStartUpListFromReg("HKEY_LOCAL_MACHINE", "L")
            '無効にしたアイテム
            info += getStartUpListFromDisabledReg()
            info += getStartUpListFromDisabledFile()

        Catch ex As Exception

        End Try

        ' Lines that do not split into exactly four fields, including blank pieces and commands
        ' that contain a comma, fail the check below and are dropped.
        For Each line As String In info.Split(vbCrLf)
            Try
                Dim itemList As String() = line.Split(",")
                If itemList.Length <> 4 Then Continue For
                Dim flag As String = itemList(0)
                Dim name As String = itemList(1)
                Dim path2 As String = itemList(2)
                ' Cuts arguments off the command: the first space after the last backslash ends
                ' the path, then quotes are removed. For "C:\Program Files\app.exe" /s the cut
                ' leaves "C:\Program Files\app.exe" and the Replace gives C:\Program
                ' Files\app.exe.
                Dim lastBackslashPos As Integer = path2.LastIndexOf("\"c)
                If lastBackslashPos > 0 Then
                    If path2.IndexOf(" ", lastBackslashPos) > 0 Then
                        path2 = path2.Substring(0, path2.IndexOf(" ", lastBackslashPos))
                    End If
                End If
                path2 = path2.Replace("""", "")
                '対象のファイルがあること
                If Not IO.File.Exists(path2) Then Continue For
                ' A two-character flag keeps only its second character, leaving the single letter
                ' that enableStartup and disableStartup switch on.
                If flag.Length = 2 Then
                    flag = flag.Substring(1, 1)
                End If
                ' Entries whose target lies under the system folder are never listed.
                ' windowsFolder was lowercased, so this comparison ignores case. Where there is no
                ' system folder (Mono), nothing lies under it.
                If windowsFolder <> "" And path2.ToLower.IndexOf(windowsFolder) >= 0 Then Continue For

                'Row作成
                Dim row As New DataGridViewRow
                row.CreateCells(StartUpList)
                ' Column 0 is the editable checkbox, set from the fourth field: "True" for live
                ' entries and "False" for MSConfig records.
                row.Cells(0).Value = CBool(itemList(3))

                Dim versionInfo As System.Diagnostics.FileVersionInfo = _
                    System.Diagnostics.FileVersionInfo. _
                    GetVersionInfo(path2)
                ' The display name prefers the file description from the version resource and
                ' falls back to the record name, which is a registry value name or a full shortcut
                ' path.
                row.Cells(3).Value = name
                If versionInfo.FileDescription <> "" Then
                    row.Cells(3).Value = versionInfo.FileDescription
                End If
                ' Rows whose display name is exactly "system" are skipped.
                If row.Cells(3).Value = "system" Then
                    Continue For
                End If

                ' Columns 8 to 11 keep the raw flag, name, command and loaded state;
                ' getChangeOnStartup reads them back, and column 11 is what the checkbox is
                ' compared with to detect a change.
                row.Cells(6).Value = path2
                row.Cells(7).Value = versionInfo.CompanyName
                row.Cells(8).Value = flag
                row.Cells(9).Value = name
                row.Cells(10).Value = itemList(2)
                row.Cells(11).Value = itemList(3)

                Dim enableFlag As Boolean = False
                ' Matches startup.conf lines against the display name while it still holds any
                ' full path, since the trimming below happens afterwards. Column 1 becomes True
                ' for the word 有効 and False for anything else; rows with no match keep True, and
                ' the cell is read-only either way.
                For i = 0 To startupConf.Length - 1
                    If startupConf(i) <> "" Then
                        'カンマでスプリットし
                        Dim dataList() As String = Split(startupConf(i), ",")
                        If (row.Cells(3).Value = dataList(0)) Then
                            'データがリストに存在するならデータの値を格納する
                            If (dataList(1) = "有効") Then
                                row.Cells(1).Value = True
                            Else
                                row.Cells(1).Value = False
                            End If
                            ' A matching line with fewer than four fields throws here, and the
                            ' outer Catch drops the whole row.
                            row.Cells(4).Value = dataList(2)
                            row.Cells(5).Value = dataList(3)
                            enableFlag = True
                        End If
                    End If
                    If enableFlag = False Then
                        row.Cells(1).Value = True
                    End If
                    row.Cells(1).ReadOnly = True
                Next

                Try
                    Dim singlePos As Object = row.Cells(3).Value.LastIndexOf("\"c)
                    If singlePos > 0 Then
                        row.Cells(3).Value = row.Cells(3).Value.Substring(singlePos)
                    End If
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try

                StartUpList.Rows.Add(row)
            Catch ex As Exception
            End Try
        Next
        ' Rows end up sorted ascending by display name.
        StartUpList.Sort(StartUpList.Columns(3), System.ComponentModel.ListSortDirection.Ascending)
    End Sub
    ''' <summary>
    ''' Returns one enabled record per value under the Run key of the given hive, with flag marking
    ''' that hive. The value name becomes the record name that enableStartup and disableStartup
    ''' later use. If listing fails, nothing is returned, and a failing read stops the rest of that
    ''' hive.
    ''' </summary>
    Function getStartUpListFromReg(ByVal area As String, _
                             ByVal flag As String) As String
        Dim info As String = ""
        Dim value As String = ""
        Dim allitem As String()
        Try
            allitem = Registry.GetSubValueNames(area, "Software\Microsoft\Windows\CurrentVersion\Run\")
            For i = 0 To allitem.Length - 1
                value = Registry.ReadKey(area, "Software\Microsoft\Windows\CurrentVersion\Run", allitem(i))
                info += flag + "," + allitem(i) + "," + value + ",True" + vbCrLf
            Next

        Catch ex As Exception

        End Try
        Return info
    End Function
    Function getStartUpListFromDir(ByVal flag As String) As String
        Dim info As String = ""
        Dim value As String = ""
        Try
            'スタートアップフォルダから取得
            Dim startupFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.Startup)
            Dim startupFiles As String() = System.IO.Directory.GetFiles(startupFolder, "*")
            Dim startupFilesAllUsers As String() = _
                      System.IO.Directory.GetFiles(Environment.GetFolderPath(Environment.SpecialFolder.CommonStartup), "*")

            ' Concatenates user and all-users entries; the upper bound is the total count minus
            ' one, so two empty folders give an empty array.
            Dim files(startupFiles.Length + startupFilesAllUsers.Length - 1) As String
            Array.Copy(startupFiles, files, startupFiles.Length)
            Array.Copy(startupFilesAllUsers, 0, files, startupFiles.Length, startupFilesAllUsers.Length)

            ' WScript.Shell is used to read a shortcut's target; CreateShortcut on an existing
            ' .lnk opens it, and nothing is written without Save.
            Dim objShell = CreateObject("Wscript.Shell")
            For Each file As String In files
                ' Case-sensitive test for ".lnk" anywhere after the first character; other files
                ' in the folders are ignored.
                If file.IndexOf(".lnk") > 0 Then
                    Dim objShortcut = objShell.CreateShortcut(file)
                    value = objShortcut.TargetPath
                    Try
                        Dim versionInfo As System.Diagnostics.FileVersionInfo = _
                            System.Diagnostics.FileVersionInfo. _
                            GetVersionInfo(value)
                    Catch ex As Exception
                    End Try
                    ' The record name is the full shortcut path, which later lets enableStartup
                    ' recreate the shortcut and disableStartup delete it.
                    info += flag + "," + file + "," + value + ",True" + vbCrLf
                End If
            Next
        Catch ex As Exception

        End Try
        Return info
    End Function
    ''' <summary>
    ''' Reads MSConfig startupreg, one subkey per disabled Run value with fields hkey and command.
    ''' An hkey of "HKLM" gives flag L and anything else gives C, so a subkey Foo with hkey HKCU
    ''' becomes "C,Foo,&lt;command&gt;,False".
    ''' </summary>
    Function getStartUpListFromDisabledReg() As String
        Dim info As String = ""
        Dim value As String = ""
        Dim allitem As String()
        Dim hkey As String
        Try
            allitem = Registry.GetSubKeyNames("HKEY_LOCAL_MACHINE", _
                        "Software\Microsoft\Shared Tools\MSConfig\startupreg\")
            For i = 0 To allitem.Length - 1
                hkey = Registry.ReadKey("HKEY_LOCAL_MACHINE", _
                        "Software\Microsoft\Shared Tools\MSConfig\startupreg\" + allitem(i), "hkey")
                value = Registry.ReadKey("HKEY_LOCAL_MACHINE", _
                        "Software\Microsoft\Shared Tools\MSConfig\startupreg\" + allitem(i), "command")
                If hkey = "HKLM" Then
                    info += "L," + allitem(i) + "," + value + ",False" + vbCrLf
                Else
                    info += "C," + allitem(i) + "," + value + ",False" + vbCrLf
                End If
            Next

        Catch ex As Exception

        End Try
        Return info
    End Function
    Function getStartUpListFromDisabledFile() As String
        Dim info As String = ""
        Dim value As String = ""
        Dim allitem As String()
        Dim itemName As String
        Try
            allitem = Registry.GetSubKeyNames("HKEY_LOCAL_MACHINE", _
                      "Software\Microsoft\Shared Tools\MSConfig\startupfolder\")
            For i = 0 To allitem.Length - 1
                itemName = allitem(i).Replace("^", "\")
                value = Registry.ReadKey("HKEY_LOCAL_MACHINE", _
                      "Software\Microsoft\Shared Tools\MSConfig\startupfolder\" + allitem(i), "command")
                info += "S," + itemName + "," + value + ",False" + vbCrLf
            Next

        Catch ex As Exception

        End Try
        Return info
    End Function

    ''' <summary>
    ''' Applies the grid to the system and returns one line per row, "checked,type,name,command".
    ''' GetEditedFormattedValue picks up a checkbox the user has ticked but not yet committed, as
    ''' the text "True" or "False". Only rows whose checkbox differs from column 11 are touched, so
    ''' unchanged rows cause no registry writes.
    ''' </summary>
    Function getChangeOnStartup(ByVal sender As DataGridView) As String
        Dim context As DataGridViewDataErrorContexts
        getChangeOnStartup = String.Empty
        Dim rowIndex As Integer = 0
        For Each row As DataGridViewRow In sender.Rows
            Dim flag As String = row.Cells(0).GetEditedFormattedValue( _
                rowIndex, context)
            Dim type As String = row.Cells(8).Value
            Dim name As String = row.Cells(9).Value
            Dim command As String = row.Cells(10).Value
            Dim current As String = row.Cells(11).Value

            getChangeOnStartup += flag + "," + type + "," + name + "," + command + vbCrLf
            If flag = "True" And current = "False" Then
                ' Argument order maps to (type S/C/L, name or shortcut path, command).
                enableStartup(type, name, command)
            ElseIf flag = "False" And current = "True" Then
                disableStartup(type, name, command)
            End If
            rowIndex += 1
        Next
    End Function
    ''' <summary>
    ''' Restores a disabled entry to its live place and removes its MSConfig record. For S, disc is
    ''' the shortcut path, and a new shortcut pointing at path is saved there before the record is
    ''' deleted. For L and C the command goes back as a Run value of the matching hive, while the
    ''' record is always deleted from HKLM.
    ''' </summary>
    Sub enableStartup(ByVal type As String, ByVal disc As String, ByVal path As String)
        Try
            Select Case type
                Case "S"
                    Dim objShell = CreateObject("Wscript.Shell")
                    Dim objShortcut = objShell.CreateShortcut(disc)
                    objShortcut.TargetPath = path
                    objShortcut.Save()
                    ' Key names under startupfolder store the shortcut path with "\" replaced by
                    ' "^". getStartUpListFromDisabledFile reverses this.
                    disc = disc.Replace("\", "^")
                    Registry.DeleteKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Shared Tools\MSConfig\startupfolder", disc)

                Case "L"
                    Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Run", disc, "REG_SZ", path)
                    Registry.DeleteKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Shared Tools\MSConfig\startupreg", disc)

                Case "C"
                    Registry.WriteKey("HKEY_CURRENT_USER", "Software\Microsoft\Windows\CurrentVersion\Run", disc, "REG_SZ", path)
                    Registry.DeleteKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Shared Tools\MSConfig\startupreg", disc)
            End Select

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Moves a live entry into an MSConfig record that getStartUpListFromDisabledReg or
    ''' getStartUpListFromDisabledFile will read back with state False.
    ''' </summary>
    Sub disableStartup(ByVal type As String, ByVal disc As String, ByVal path As String)
        Try
            Select Case type
                Case "S"
                    Dim discTmp As String = disc.Replace("\", "^")
                    Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Shared Tools\MSConfig\startupfolder\" + discTmp, _
                                      "backup", "REG_SZ", path)
                    Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Shared Tools\MSConfig\startupfolder\" + discTmp, _
                                      "command", "REG_SZ", path)
                    ' The item field is the target's file name after its last backslash; with no
                    ' backslash, namePos is -1 and the whole path is kept.
                    Dim namePos As Integer = path.LastIndexOf("\"c)
                    Dim name As String = path.Substring(namePos + 1)
                    Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Shared Tools\MSConfig\startupfolder\" + discTmp, _
                                      "item", "REG_SZ", name)
                    Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Shared Tools\MSConfig\startupfolder\" + discTmp, _
                                      "location", "REG_SZ", "Startup")
                    Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Shared Tools\MSConfig\startupfolder\" + discTmp, _
                                      "path", "REG_SZ", "SOFTWARE\Microsoft\Windows\CurrentVersion\Run")
                    ' The shortcut goes only once its record is saved.
                    If IO.File.Exists(disc) Then IO.File.Delete(disc)

                ' Records for HKLM and HKCU entries share the startupreg key under HKLM; only the
                ' hkey field tells them apart when they are read back.
                Case "L"
                    Registry.DeleteValue("HKEY_LOCAL_MACHINE", "Software\Microsoft\Windows\CurrentVersion\Run", disc)
                    ' The record follows the startupreg layout, so entries disabled here are read
                    ' back by getStartUpListFromDisabledReg.
                    Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Shared Tools\MSConfig\startupreg\" + disc, _
                                      "command", "REG_SZ", path)
                    Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Shared Tools\MSConfig\startupreg\" + disc, _
                                      "hkey", "REG_SZ", "HKLM")
                    Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Shared Tools\MSConfig\startupreg\" + disc, _
                                      "inimapping", "REG_SZ", "0")
                    Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Shared Tools\MSConfig\startupreg\" + disc, _
                                      "item", "REG_SZ", disc)
                    Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Shared Tools\MSConfig\startupreg\" + disc, _
                                      "key", "REG_SZ", "SOFTWARE\Microsoft\Windows\CurrentVersion\Run")

                Case "C"
                    Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Shared Tools\MSConfig\startupreg\" + disc, _
                                      "command", "REG_SZ", path)
                    Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Shared Tools\MSConfig\startupreg\" + disc, _
                                      "hkey", "REG_SZ", "HKCU")
                    Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Shared Tools\MSConfig\startupreg\" + disc, _
                                      "inimapping", "REG_SZ", "0")
                    Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Shared Tools\MSConfig\startupreg\" + disc, _
                                      "item", "REG_SZ", disc)
                    Registry.WriteKey("HKEY_LOCAL_MACHINE", "Software\Microsoft\Shared Tools\MSConfig\startupreg\" + disc, _
                                      "key", "REG_SZ", "SOFTWARE\Microsoft\Windows\CurrentVersion\Run")
                    ' The Run value goes only once its record is saved.
                    Registry.DeleteValue("HKEY_CURRENT_USER", "Software\Microsoft\Windows\CurrentVersion\Run", disc)
            End Select

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Applies checkbox changes, then reloads so that column 11 of every row holds the new state;
    ''' without the reload, a second click would compare against the states from the earlier load.
    ''' </summary>
    Sub StartFix_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartFix2.Click
        getChangeOnStartup(StartUpList)
        setStartUpList()
    End Sub
End Class
