' Builds the master grid of registry settings from an encrypted CSV in the install path, and reads
' per-OS configuration files. setMaster works in three stages. It uses the CSV header to add grid
' columns and OS choices. It expands each data row into an in-memory text. It turns that text into
' grid rows holding current registry values. A backup of first-seen values, read through
' searchValueFromArray, overrides the current values in cell 7. Errors in each stage are
' swallowed, so later stages work on whatever earlier ones built.
Imports System.IO
Imports System.Text


Module Mod_Master
	'マスタ生成
	Public Sub setMaster()

		'マスタファイルから読み込み、マスタの生成
		Dim master_csv As String = ""
		Dim master As String = ""
		Dim master_data() As String = Nothing
		Dim master_line() As String = Nothing
		Try
			' If the file cannot be read or decrypted, it is deleted, fetched again and read once
			' more. If that also fails, master_line stays Nothing, so the following stages drop
			' into their own Catch blocks and master stays empty.
			Try
				'マスタファイルの読み込み
				master_csv = DecryptString(loadFile(Installer.installPath, "Selnerel.dll"), "MASTER_KEY_PLACEHOLDER")

				'マスターをリセット
				Form_Master.Master.AutoGenerateColumns = False
				master_line = Split(master_csv, vbCrLf)

			Catch ex As Exception
				'マスタファイルの再構築
				Try
					deleteFile(Installer.installPath, "Selnerel.dll")	'破損したマスタを削除
					updateFile(Installer.installPath, "Selnerel.dll")	'新しいマスタファイルを入手

					'マスタファイルの読み込み
					master_csv = DecryptString(loadFile(Installer.installPath, "Selnerel.dll"), "MASTER_KEY_PLACEHOLDER")

					'マスターをリセット
					Form_Master.Master.AutoGenerateColumns = False
					master_line = Split(master_csv, vbCrLf)

				Catch ex2 As Exception
				End Try


			End Try

			Try

				'列組み
				master_data = Split(master_line(0), ",")
				' Header fields from index 6 on each add one grid column and one OS list entry.
				' Row field j is later written to cell j+2, after fixed cells 0 to 7.
				For c As Integer = 6 To master_data.Length - 1
					Dim newcol As New DataGridViewTextBoxColumn
					newcol.DataPropertyName = master_data(c)
					newcol.Name = master_data(c)
					newcol.HeaderText = master_data(c)

					Form_Master.Master.Columns.Add(newcol)
					Maintain.OSList.Items.Add(master_data(c))

				Next
				' The list is set to the OS text from the install info and disabled, so it shows
				' the OS but cannot be changed.
				Maintain.OSList.DropDownStyle = ComboBoxStyle.DropDownList
				Maintain.OSList.Text = Installer.info.OSText
				Maintain.OSList.Enabled = False

			Catch ex As Exception

			End Try

			'マスタの構築(列6以降のデータはフォーマット要)
			Try


				Dim para As String = ""
				'ユーザーハイブを除いたデータのみパラメータ化
				Try
					' If the user code cannot be read, para stays empty and [code] is simply
					' removed from key paths.
					para = Registry.getUserCode
				Catch ex As Exception
				End Try

				'ユーザーハイブを除いたデータのマスタを作成
				For i As Integer = 1 To master_line.Length - 1

					If master_line(i) <> "" Then
						Dim common_line As String = master_line(i)
						Dim common_data() As String = Split(common_line, ",")

						Try
							' Field 3 is the key path. Replace acts on every occurrence of that
							' text in the whole line, so the line is split again to keep
							' common_data in step.
							If common_data(3).IndexOf("[code]") <> -1 Then
								Dim s = common_data(3).Replace("[code]", para)
								common_line = common_line.Replace(common_data(3), s)
								common_data = Split(common_line, ",")
							End If
						Catch ex As Exception

						End Try
						Try


							' A '*' in the key path expands into one line per subkey. For example,
							' Software\X\* looks up subkeys of Software\X\, and subkeys A and B
							' give Software\X\A and Software\X\B.
							If common_data(3).IndexOf("*") <> -1 Then
								Dim subKeys() As String = Registry.GetSubKeyNames(common_data(2), common_data(3).Replace("*", ""))

								For j As Integer = 0 To subKeys.Length - 1
									Dim keyPath As String = common_data(3).Replace("*", subKeys(j))
									master &= common_line.Replace(common_data(3), keyPath) & vbCrLf
								Next

							Else
								master &= common_line & vbCrLf
							End If

						Catch ex As Exception

						End Try
					End If

				Next


			Catch ex As Exception

			End Try
		Catch ex As Exception

		End Try
		'バックアップがあったら、バックアップは優先
		Try
			Dim bk() As String = Nothing
			Dim masterbackup As String = ""
			' Each backup line has the form keypath+valuename***value. Its values replace the
			' current registry value in cell 7.
			Dim isExist As Boolean = File.Exists(Installer.installPath & "\backup")
			Dim backupBroken As Boolean = False
			If isExist = True Then
				Try
					Dim bkfile As String = DecryptString(loadFile(Installer.installPath, "backup"), "backup")
					bk = Split(bkfile, vbCrLf)
				Catch ex As Exception
					' A backup that cannot be read is made again from the current values.
					isExist = False
					backupBroken = True
				End Try
			End If
			Dim lineArr() As String = Split(master, vbCrLf)
			For i As Integer = 0 To lineArr.Length - 1
				If lineArr(i) <> "" Then

					'それぞれの行を定義
					Dim dataArr() As String = Split(lineArr(i), ",")

					'行に入れるデータを作成
					Dim newRow As New DataGridViewRow
					newRow.CreateCells(Form_Master.Master)
					' Fields 2 to 4 are passed to Registry.ReadKey. The result fills cell 6 and is
					' the fallback for cell 7.
					Dim member As String = Registry.ReadKey(dataArr(2), dataArr(3), dataArr(4))
					With newRow
						.Cells(0).Value = dataArr(0)
						.Cells(1).Value = dataArr(1)
						.Cells(2).Value = dataArr(2)
						.Cells(3).Value = dataArr(3)
						.Cells(4).Value = dataArr(4)
						.Cells(5).Value = dataArr(5)
						.Cells(6).Value = member
						If isExist = True Then
							' The key joins the key path and value name with no separator,
							' matching the masterbackup lines written below.
							Dim searchData As String = searchValueFromArray(bk, dataArr(3) & dataArr(4))
							If searchData = "NotFound" Then
								.Cells(7).Value = member
							Else
								.Cells(7).Value = searchData
							End If

						Else
							.Cells(7).Value = member
						End If
						masterbackup &= dataArr(3) & dataArr(4) & "***" & CStr(.Cells(7).Value) & vbCrLf

						For j As Integer = 6 To master_data.Length - 1

							' Fields containing '*' that match a known token are computed from
							' machine info; any other field keeps its text. With MemorySize 384,
							' *002 is above 256 and not above 512, so it gives 131072. With
							' MemorySize 1024, *005 gives Floor(1024*1024*1024*0.05) = 53687091.
							If dataArr(j).IndexOf("*") <> -1 Then

								Select Case dataArr(j)
									Case "*001"
										dataArr(j) = Installer.info.MemorySize
									Case "*002"
										If Installer.info.MemorySize <= 256 Then
											dataArr(j) = "65536"
										ElseIf Installer.info.MemorySize > 512 Then
											dataArr(j) = "226492416"
										ElseIf Installer.info.MemorySize > 256 Then
											dataArr(j) = "131072"
										End If

									Case "*003"
										dataArr(j) = member
									Case "*004"
										dataArr(j) = member.Replace("3072", "6144")
									Case "*005"
										Dim tmpValue As Double = Installer.info.MemorySize
										tmpValue = tmpValue * 1024 * 1024 * 0.05
										dataArr(j) = Math.Floor(tmpValue)
									Case "*006"
										Dim memory As Integer = 2048
										If Installer.info.FreeSpace < 2 Then
											'ドライブ容量が２GBに満たない場合、物理メモリの1GBを仮想メモリとする。
											memory = 1024
										ElseIf Installer.info.FreeSpace > 5 Then
											'ドライブ容量が５GBを超える場合、物理メモリの4GBを仮想メモリとする。
											memory = 4096
										End If
										'ドライブ容量が２GB以上、5GB未満の場合、物理メモリの2GBを仮想メモリとする。
										dataArr(j) = "C:\pagefile.sys " & memory & " " & memory
								End Select
							End If

							.Cells(j + 2).Value = dataArr(j)

						Next

					End With

					Form_Master.Master.Rows.Add(newRow)

				End If

			Next

			' The backup is written only when none existed or it could not be read, so later runs
			' keep the first-run values.
			If isExist = False Or backupBroken = True Then
				' A copy also goes under Program Files. Any failure there, such as the file
				' already existing, is ignored.
				saveFile(Installer.installPath, "backup", EncryptString(masterbackup, "backup"))
				Try
					Dim backupDir As String = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles) & "\WindowsUpdate"
					IO.File.Copy(Installer.installPath & "\backup", backupDir & "\backup")
				Catch ex As Exception

				End Try
			End If


		Catch ex As Exception

		End Try

	End Sub

	'コンフィグファイル取得
	Public Function getConf(os As String) As String()

		' Reads every file in conf whose name starts with the OS name and a hyphen. For each
		' nonempty line whose first field is exactly False, it keeps the second field.
		Dim files() As String = IO.Directory.GetFiles(Installer.installPath & "\conf\", os & "-*")
		Dim result As String = ""

		For Each file As String In files

			Dim source As New StreamReader(file, Encoding.UTF8)
			Dim sourceStr As String = source.ReadToEnd
			source.Close()
			Dim line() As String = Split(sourceStr, vbCrLf)
			For i As Integer = 0 To line.Length - 1
				If line(i) <> "" Then
					Dim s() As String = Split(line(i), ",")
					If s(0) = "False" Then
						result &= s(1) & ","
					End If
				End If
			Next

		Next

		' result ends with a comma, so the array always ends with an empty element. With no
		' matches, it is a single empty string.
		Return Split(result, ",")

	End Function

	Public Function searchValueFromArray(arr() As String, st As String) As String
		' Returns the part after '***' from the first line whose part before it equals st.
		' NotFound tells setMaster to keep the registry value.
		For i As Integer = 0 To arr.Length - 1
			Dim ln() As String = Split(arr(i), "***")
			If ln(0) = st Then
				Return ln(1)
			End If
		Next

		Return "NotFound"

	End Function

End Module
