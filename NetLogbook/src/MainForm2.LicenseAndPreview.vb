' Shows a print preview of PrintDocument1 laid over the main form, runs printer setup through the
' shared AppHelpers.PrintJob, and maps layout values to page coordinates using four shared scale
' and offset fields. It also checks user license files in a folder under the user's Documents
' folder and keeps them in step with the name and license lists in SettingsAccess.Settings, then
' settles AppHelpers.UserName. Separately, it warns about expired and soon-expiring projects read
' from the Projects table.
Imports System.IO
Imports System.Text

Partial Public NotInheritable Class MainForm2
	Inherits System.Windows.Forms.Form

	'DataSet auf Klassenebene deklarieren
	Private ReadOnly _expiryReminders As DataSet
	''' <summary>
	''' Filled from the UserNames table by ValidateLicense and cleared before each fill, so rows
	''' from earlier calls do not pile up.
	''' </summary>
	Private ReadOnly _licenseData As DataSet

	''' <summary>
	''' Shared by the mapping functions below, each of which returns v * scale, plus the offset
	''' where used; e.g. v = 100, scale 0.5 and offset 20 give 50 from ScaleHorizontal and 70 from
	''' OffsetHorizontal.
	''' </summary>
	Dim _horizontalOffset As Integer
	Dim _verticalOffset As Integer
	Dim _horizontalScale As Single
	Dim _verticalScale As Single
	Dim _messageCaption As String

	''' <summary>
	''' Creates the preview dialog once and reuses it on later calls, places it over the client area
	''' between ToolStrip1 and the status strip, and shows it modally at the saved zoom, which is
	''' stored again after the dialog closes.
	''' </summary>
	Private Sub ShowPrintPreview()

		If _printControl Is Nothing Then
			_printControl = New System.Windows.Forms.PrintPreviewDialog ' PrintPreviewDialog erstellen
		End If

		With _printControl
			.Icon = AppHelpers.ImageToIcon(FileItem10ToolStripMenuItem.Image) ' Ikone
			.Text = My.Resources.PrintText
			With CType(.ToolStrip(1), ToolStrip)
				.Items.Item(0).Visible = False
			End With

			Try

				.Document = PrintDocument1 ' PrintDocument für die Darstellung festlegen
				.StartPosition = FormStartPosition.Manual
				.Width = ClientSize.Width
				.Height = ClientSize.Height - ToolStrip1.Height - ToolStatusStrip.Height
				' Height minus ClientRectangle.Height gives the non-client height; adding
				' ToolStrip1's top and height puts the dialog just under the tool strip.
				.Top = Height - ClientRectangle.Height - 8 + ToolStrip1.Height + ToolStrip1.Top + Top + 4
				.Left = Left + 4

				.TopMost = False ' Nicht im Vordergrund darstellen
				.ShowInTaskbar = False ' Nicht in taskbar darstellen
				.FormBorderStyle = FormBorderStyle.FixedSingle ' keine Größenänderung
				.PrintPreviewControl.Zoom = SettingsAccess.Settings.PreviewCol
				.PrintPreviewControl.StartPage = 0
				.PrintPreviewControl.UseAntiAlias = True

				.ShowDialog() ' Dialog anzeigen

				' Zoom is fractional and CInt rounds it, so only zooms that round to 1 or more are
				' kept; 0.4 rounds to 0 and leaves the old setting, while 1.6 is stored as 2.
				If CInt(.PrintPreviewControl.Zoom) > 0 Then
					SettingsAccess.Settings.PreviewCol = CInt(.PrintPreviewControl.Zoom)
				End If
				SettingsAccess.Settings.Save()

			Catch

				MessageBox.Show(My.Resources.PrintText, _messageCaption, _
				MessageBoxButtons.OK, MessageBoxIcon.Error)

			End Try

		End With

	End Sub 'ShowPrintPreview

	''' <summary>
	''' Because PrintSetupDialog is modal, the copy back runs only after it closes, and the dialog
	''' starts from PrintDocument1's current settings.
	''' </summary>
	Private Sub ConfigurePrinter()

		' The setup dialog edits the shared PrintJob. Without copying back afterwards its changes
		' would not reach PrintDocument1.
		AppHelpers.PrintJob.PrinterSettings = PrintDocument1.PrinterSettings
		AppHelpers.PrintJob.DefaultPageSettings = PrintDocument1.DefaultPageSettings

		Dim l_afrmPageSetup As New PrintSetupDialog
		l_afrmPageSetup.ShowDialog()

		PrintDocument1.PrinterSettings = AppHelpers.PrintJob.PrinterSettings
		PrintDocument1.DefaultPageSettings = AppHelpers.PrintJob.DefaultPageSettings

	End Sub 'ConfigurePrinter

	Private Function ScaleHorizontal(ByVal value As Integer) As Single
		Return value * _horizontalScale
	End Function 'ScaleHorizontal

	Private Function ScaleVertical(ByVal value As Integer) As Single
		Return value * _verticalScale
	End Function 'ScaleVertical

	''' <summary>
	''' Same as OffsetHorizontal, shifted right by AppHelpers.PrintGutter times 3.973.
	''' </summary>
	Private Function ComputeHeaderX(ByVal value As Integer) As Single
		Return value * _horizontalScale + _horizontalOffset + AppHelpers.PrintGutter * 3.973
	End Function 'ComputeHeaderX

	Private Function OffsetHorizontal(ByVal value As Integer) As Single
		Return value * _horizontalScale + _horizontalOffset
	End Function 'OffsetHorizontal

	Private Function OffsetVertical(ByVal value As Integer) As Single
		Return value * _verticalScale + _verticalOffset
	End Function 'OffsetVertical

	''' <summary>
	''' Reads license files into the settings lists, drops blank pairs, writes one numbered file per
	''' remaining pair, then picks a user name or opens activation.
	''' </summary>
	Private Sub ValidateLicense()

		Dim l_strFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\IxtaNix Logbook"

		If Not (Directory.Exists(l_strFolder)) Then
			Directory.CreateDirectory(l_strFolder)
		End If

		'Überprüfung auf mögliche Benutzerlizenzen
		Dim benutzerlizenz As String
		Dim benutzername As String
		Dim aktiverName As String
		Dim aktiverLizenz As String

		Dim l_DirInfo As New DirectoryInfo(l_strFolder)

		benutzerlizenz = String.Empty
		benutzername = String.Empty

		Dim l_FileInfo As FileInfo

		If l_DirInfo.Exists Then

			If l_DirInfo.GetFiles.Length > 0 Then

				For Each l_FileInfo In l_DirInfo.GetFiles()

					' In Like, ? matches exactly one character, so only names with six
					' two-character groups joined by underscores are read; the first line holds
					' the license and the second the user name.
					If l_FileInfo.Name Like "??_??_??_??_??_??.dat" Then

						Try
							Dim l_oSR As New StreamReader(l_FileInfo.FullName)
							Using l_oSR
								benutzerlizenz = l_oSR.ReadLine
								benutzername = l_oSR.ReadLine

							End Using


							If benutzername = String.Empty Then 'if no user name is there delete the license
								System.IO.File.Delete(l_FileInfo.FullName)
							End If

						Catch
						End Try

						' A file is checked only when either settings list is empty or lacks this
						' file's name or license.
						If SettingsAccess.Settings.UserNames.Count = 0 OrElse _
						SettingsAccess.Settings.UserLicenses.Count = 0 OrElse _
						SettingsAccess.Settings.UserNames.Contains(benutzername) = False OrElse _
						SettingsAccess.Settings.UserLicenses.Contains(benutzerlizenz) _
						= False Then

							Dim licString1 As String
							Dim licString2 As String
							Dim licString3 As String

							' A license is accepted if it equals the user name behind one of three
							' fixed prefixes, passed through AppHelpers.EncryptText with trailing
							' = padding trimmed; a match adds the pair to settings, and anything
							' else deletes the file.
							licString1 = AppHelpers.EncryptText("1.0.0=" & benutzername).TrimEnd _
							("=")
							licString2 = AppHelpers.EncryptText("UPGRADE=" & benutzername).TrimEnd _
								("=")
							licString3 = AppHelpers.EncryptText("IxtaNix Logbook" & benutzername).TrimEnd _
								("=")

							If benutzerlizenz = licString1 OrElse benutzerlizenz = licString2 _
								OrElse benutzerlizenz = licString3 Then

								' Name and license are added together so the two lists stay
								' index-aligned, which the loops below rely on.
								SettingsAccess.Settings.UserNames.Add(benutzername.Trim)
								SettingsAccess.Settings.UserLicenses.Add(benutzerlizenz.Trim)
								SettingsAccess.Settings.Save()

							Else
								System.IO.File.Delete(l_FileInfo.FullName)
							End If
						End If
					End If

				Next l_FileInfo
			End If

		End If

		If SettingsAccess.Settings.UserNames.Count > 0 Then
			Dim i As Integer

			' Runs backwards so that RemoveAt does not shift entries not yet visited; a blank name
			' or license removes the pair from both lists.
			For i = SettingsAccess.Settings.UserNames.Count - 1 To 0 Step -1

				If String.IsNullOrWhiteSpace(SettingsAccess.Settings.UserLicenses(i)) OrElse String.IsNullOrWhiteSpace(SettingsAccess.Settings.UserNames(i)) Then

					SettingsAccess.Settings.UserNames.RemoveAt(i)
					SettingsAccess.Settings.UserLicenses.RemoveAt(i)

					SettingsAccess.Settings.Save()

				End If

			Next i

			If SettingsAccess.Settings.UserNames.Count > 0 Then
				For i = 0 To SettingsAccess.Settings.UserNames.Count - 1
					' Files are named by index with two digits, so index 3 gives 03.dat; an
					' existing file is never overwritten.
					Dim strNr As String = Format(i, "00")
					Try
						aktiverLizenz = Trim(SettingsAccess.Settings.UserLicenses.Item(i))
						aktiverName = Trim(SettingsAccess.Settings.UserNames.Item(i))
					Catch
						' An index missing from either list leaves both values empty, so no file
						' is written for it.
						aktiverLizenz = String.Empty
						aktiverName = String.Empty
					End Try

					If aktiverLizenz <> String.Empty Then
						Dim strFileName As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\IxtaNix Logbook\" & strNr & ".dat"
						If Not File.Exists(strFileName) Then
							Dim l_DataFile As StreamWriter = File.CreateText(strFileName)
							Using l_DataFile
								l_DataFile.WriteLine(aktiverLizenz)
								l_DataFile.WriteLine(aktiverName)
								l_DataFile.Close()
							End Using
						End If
					End If
				Next i
			End If
		End If

		' Runs only when settings hold no user name, and takes the first row of UserNames by
		' UserID; an empty table or any error leaves AppHelpers.UserName empty.
		If Trim(SettingsAccess.Settings.UserName) = String.Empty Then
			Try
				If AppHelpers.GetLogbookConnection().DataFolder <> String.Empty Then
					With LoadedInstanceN.SelectCommand
						.CommandText = "Select * from UserNames Order By UserID ASC"
						.CommandType = CommandType.Text
						.Connection = AppHelpers.GetLogbookConnection()
					End With
					_licenseData.Clear()

					LoadedInstanceN.Fill(_licenseData)
					Try
						' Concatenating String.Empty turns a DBNull column into an empty string.
						AppHelpers.UserName = CType(_licenseData.Tables(0).Rows(0).Item("UserName") & String.Empty, String)
					Catch
						AppHelpers.UserName = String.Empty
					End Try
				End If
			Catch
			End Try
		End If

		' Falls back to the first licensed name in settings.
		If AppHelpers.UserName = String.Empty AndAlso SettingsAccess.Settings.UserNames.Count > 0 Then
			AppHelpers.UserName = Trim(SettingsAccess.Settings.UserNames.Item(0))
		End If

		' With no name from any source, opens the users-and-licenses help topic and then the
		' activation dialog; otherwise the name is saved.
		If AppHelpers.UserName = String.Empty Then

			Help.ShowHelp _
			(Me, HelpProvider1.HelpNamespace, _
			HelpNavigator.Topic, _
			"Help\User and Licenses.htm")

			Dim nu As New ActivationForm
			nu.ShowDialog()
		Else
			AppHelpers.SaveUserName(AppHelpers.UserName)
		End If

	End Sub 'ValidateLicense

	''' <summary>
	''' Builds the OleDb command and adapter at run time from AppHelpers.HostAssembly, loads all
	''' projects by ExpireDate, and shows up to two boxes, one for expired and one for due projects.
	''' Each line shows the ProjectID followed by the date in parentheses.
	''' </summary>
	Private Sub ShowExpiryWarnings()

		Dim expiredIndex, dueIndex As Integer
		LoadedInstanceJ = AppHelpers.HostAssembly.CreateInstance("System.Data.OleDb.OleDbCommand")
		LoadedInstanceW = AppHelpers.HostAssembly.CreateInstance("System.Data.OleDb.OleDbDataAdapter")

		With LoadedInstanceJ
			.CommandText = "Select * FROM Projects ORDER BY ExpireDate ASC;"
			.CommandType = CommandType.Text
			.Connection = AppHelpers.GetLogbookConnection()
		End With
		LoadedInstanceW.SelectCommand = LoadedInstanceJ
		_expiryReminders.Clear()
		LoadedInstanceW.Fill(_expiryReminders)

		' With no projects, no message is shown.
		If _expiryReminders.Tables(0).Rows.Count = 0 Then Exit Sub

		'Create StringBuilder
		Dim l_strMsg As New StringBuilder()

		'Projekt abgelaufen
		For expiredIndex = 0 To _expiryReminders.Tables(0).Rows.Count - 1
			' Comparison is late-bound, and any ExpireDate before the current moment counts as
			' expired, including one earlier today.
			If _expiryReminders.Tables(0).Rows(expiredIndex).Item("ExpireDate") < Now Then
				l_strMsg.Append(_expiryReminders.Tables(0).Rows(expiredIndex).Item("ProjectID") & _
				" (")
				l_strMsg.AppendLine(Format( _
					_expiryReminders.Tables(0).Rows(expiredIndex).Item("ExpireDate"), _
				"dd/MMM/yyyy"))
			End If
		Next


		'Projekt abgelaufen
		If l_strMsg.Length > 0 Then MessageBox.Show(l_strMsg.ToString, _
		My.Resources.msgProjectExpired, MessageBoxButtons.OK, _
		MessageBoxIcon.Exclamation)

		'clear string
		l_strMsg.Length = 0

		'Projekt läuft in 10 Tagen ab
		For dueIndex = 0 To _expiryReminders.Tables(0).Rows.Count - 1
			' Due means from now up to AppHelpers.OptionValues(10) days ahead, with both ends
			' included. For example, with 10 and now at noon on the 1st, a date on the 11th before
			' noon qualifies, and a past date appears only in the first box.
			If DateAdd(DateInterval.Day, AppHelpers.OptionValues(10), Now) >= _
			_expiryReminders.Tables(0).Rows(dueIndex).Item("ExpireDate") AndAlso _
			_expiryReminders.Tables(0).Rows(dueIndex).Item("ExpireDate") >= Now Then
				l_strMsg.Append(_expiryReminders.Tables(0).Rows(dueIndex).Item("ProjectID") & _
				" (")
				l_strMsg.AppendLine(Format( _
					_expiryReminders.Tables(0).Rows(dueIndex).Item("ExpireDate"), _
				"dd/MMM/yyyy"))
			End If
		Next

		'Projekt läuft in 10 Tagen ab
		If l_strMsg.Length > 0 Then MessageBox.Show(l_strMsg.ToString, _
		My.Resources.msgProjectExpiresIn10days, MessageBoxButtons.OK, _
		MessageBoxIcon.Exclamation)

	End Sub 'ShowExpiryWarnings

End Class
