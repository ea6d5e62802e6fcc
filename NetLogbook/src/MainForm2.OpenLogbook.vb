' Opens the logbook database at startup, keeps the per-user settings file writable when the form
' closes, and handles clipboard and print commands for the active child window. The logbook path
' comes from My.Settings.Book, or from a file dialog, and the open connection is stored through
' AppHelpers.SetLogbookConnection for other code to read back with GetLogbookConnection. An
' invalid password clears the stored book and password flag and restarts the open sequence. The
' clipboard methods all finish by calling uUpdateClipboard so the Cut and Paste menu items follow
' the clipboard state.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Reflection
Imports System.Data.Common
Imports System.ComponentModel
Imports System.IO
Imports System.Security.Permissions
Imports System.Configuration
Imports SwiftEvaluations

Partial Public NotInheritable Class MainForm2
    Inherits Form

    Private Sub uCreateOpenLogbook()

        Dim myPathname As String = My.Settings.Book

        ' With no stored book, the path becomes the Logbooks folder under My Documents.
        ' File.Exists reports False for a folder, so this case always leads to the
        ' create-or-choose prompt below.
        If myPathname = String.Empty Then
            myPathname = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "Logbooks")
            If Directory.Exists(myPathname) = False Then
                Directory.CreateDirectory(myPathname)
            End If
        End If

        If Not File.Exists(myPathname) Then
            Dim result = MessageBox.Show("There is no logbook - create one?", "Question", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If result = Windows.Forms.DialogResult.Yes Then
                ' Choosing Yes hands over to ExportToFile and leaves without opening any
                ' connection here.
                ExportToFile()
                Exit Sub
            Else
                With OpenFileDialog1
                    .Reset()
                    .InitialDirectory = myPathname
                    .Title = "Select a logbook to open"
                    .Filter = "Swift logbook(*.accdb)|*.accdb"
                End With
                If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ' Only names ending in .accdb (compared in lower case) are stored as the
                    ' current book and added to the recent list.
                    If Path.GetExtension(OpenFileDialog1.FileName).ToLower <> ".accdb" Then
                        ' Any other chosen file is passed to RestoreDatabaseBackup instead of
                        ' being opened as a logbook.
                        RestoreDatabaseBackup(OpenFileDialog1.FileName)
                        Exit Sub
                    Else
                        myPathname = OpenFileDialog1.FileName
                        Me.AddRecentBook(OpenFileDialog1.FileName)
                        My.Settings.Book = myPathname
                        My.Settings.Save()
                    End If
                Else
                    Windows.Forms.MessageBox.Show("There isn't a logbook - Swift is closing", "Swift", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Me.Close()
                    Exit Sub
                End If
            End If
        End If

        ' BookHasPassword holds the password flag here. The password is only asked for when it is set.
        AppHelpers.BookHasPassword = CBool(My.Settings.UsePassword)
        Dim dbpwd As String = String.Empty, accessConString As String
        If AppHelpers.BookHasPassword Then dbpwd = InputBox("Enter database password " & Path.GetFileName(myPathname).ToUpper, "Swift")

        ' The password is inserted as typed and may be empty when no password is in use.
        accessConString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & myPathname & ";Jet OLEDB:Database Password=" & dbpwd & ";"
        ' The connection is created late-bound by type name from AppHelpers.HostAssembly, then
        ' stored so every later GetLogbookConnection call returns this instance.
        AppHelpers.SetLogbookConnection(AppHelpers.HostAssembly.CreateInstance("System.Data.OleDb.OleDbConnection"))
        AppHelpers.GetLogbookConnection().ConnectionString = accessConString
        Try
            If AppHelpers.GetLogbookConnection().State = ConnectionState.Closed Then AppHelpers.GetLogbookConnection().Open()
        Catch ex As Exception
            ' The settings are cleared before the recursive call, so the retry always goes through
            ' the file dialog and does not prompt for a password.
            If ex.Message.Contains("Not a valid password.") Then
                MessageBox.Show("Not a valid password")
                My.Settings.Book = String.Empty
                My.Settings.UsePassword = False
                My.Settings.Save()
                uCreateOpenLogbook()
                Exit Sub
            End If
            MessageBox.Show("The password is probably missing - please add password to file")
            ' A second connection with the same string is tried. Its open and password-change
            ' errors are swallowed, and it is disposed whatever happens.
            Dim myCN As Object = AppHelpers.HostAssembly.CreateInstance("System.Data.OleDb.OleDbConnection")
            myCN.ConnectionString = accessConString
            Try
                myCN.Open()
            Catch

            End Try
            If myCN.State = ConnectionState.Closed Then
                MessageBox.Show("CN State is Closed")
                Try
                    ' myCN is typed Object, so ChangePassword and Properties are resolved by late
                    ' binding at run time.
                    myCN.ChangePassword(Nothing, myCN.Properties.Password)
                Catch

                End Try
            End If
            myCN.Dispose()

            Try
                ' The stored connection is opened again, then replaced by a new connection built
                ' from the same path and password. That new connection is the one left in
                ' AppHelpers.
                AppHelpers.GetLogbookConnection().Open()
                accessConString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & myPathname & ";Jet OLEDB:Database Password=" & dbpwd & ";"
                AppHelpers.SetLogbookConnection(AppHelpers.HostAssembly.CreateInstance("System.Data.OleDb.OleDbConnection"))
                AppHelpers.GetLogbookConnection().ConnectionString = accessConString
                AppHelpers.GetLogbookConnection().Open()
            Catch ex2 As Exception
                MessageBox.Show(ex2.Message, "Swift", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' On this failure the status bar is left unchanged.
                Exit Sub
            End Try

        End Try

        Me.ToolStatus.Text = "Logbook: " & myPathname

    End Sub

    ''' <summary>
    ''' Finds the per-user roaming and local config file, creates its folder if missing, and clears
    ''' read-only, hidden and system flags so settings can be saved. Any exception is ignored.
    ''' </summary>
    Private Shared Sub ConfigureUserConfig()
        ' grant write permission to .config files
        Try
            ' Get path where config settings are saved
            Dim configFilePath As String = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.PerUserRoamingAndLocal).FilePath
            Dim dirPath As String = Path.GetDirectoryName(configFilePath)
            ' Create directory if necessary
            If Not String.IsNullOrEmpty(dirPath) Then
                If Not Directory.Exists(dirPath) Then
                    Directory.CreateDirectory(dirPath)
                Else
                    ' Reset values set to read-only
                    Dim di As New DirectoryInfo(dirPath)
                    Const readObListeAndHiddenAndSystem As FileAttributes = FileAttributes.ReadOnly Or FileAttributes.Hidden Or FileAttributes.System
                    If (di.Attributes And readObListeAndHiddenAndSystem) <> 0 Then
                        ' Only the three flags are masked off. For example, Directory or ReadOnly
                        ' becomes Directory alone.
                        di.Attributes = di.Attributes And (Not readObListeAndHiddenAndSystem)
                    End If
                End If
            End If
            If File.Exists(configFilePath) Then
                ' Reset values set to read-only
                Dim fi As New FileInfo(configFilePath)
                Const readObListeAndHiddenAndSystem As FileAttributes = FileAttributes.ReadOnly Or FileAttributes.Hidden Or FileAttributes.System
                If (fi.Attributes And readObListeAndHiddenAndSystem) <> 0 Then

                    ' For the file, every attribute is replaced with Normal rather than only the
                    ' three flags being masked.
                    fi.Attributes = FileAttributes.Normal
                End If
            End If
        Catch
            ' Ignore path errors
        End Try
    End Sub
    ''' <summary>
    ''' Runs on the older Closing event, so the attribute reset happens before the form finishes
    ''' closing.
    ''' </summary>
    Private Sub MainForm2_FormClosing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ConfigureUserConfig()
    End Sub

#Region "Clipboard processes"


    ''' <summary>
    ''' Puts the selected text of the active child's focused TextBox on the clipboard, then removes
    ''' it from the box.
    ''' </summary>
    Private Sub uCopy()
        Dim myForm As Form = ActiveMdiChild
        Try
            If myForm IsNot Nothing Then
                ' The assignment casts ActiveControl to TextBox. A control of another type throws,
                ' which the empty Catch absorbs, and uUpdateClipboard still runs.
                Dim myTextbox As TextBox = myForm.ActiveControl
                If myTextbox IsNot Nothing Then
                    Clipboard.SetDataObject(myTextbox.SelectedText)
                    myTextbox.SelectedText = String.Empty
                End If
            End If
        Catch
        End Try

        uUpdateClipboard()
    End Sub

    ''' <summary>
    ''' Puts the focused TextBox's selected text on the clipboard and leaves the box unchanged.
    ''' </summary>
    Private Sub uPaste()
        Dim myForm As Form = ActiveMdiChild
        Try
            If myForm IsNot Nothing Then
                Dim myTextbox As TextBox = myForm.ActiveControl
                If myTextbox IsNot Nothing Then Clipboard.SetDataObject(myTextbox.SelectedText)
            End If
        Catch
        End Try

        uUpdateClipboard()
    End Sub

    ''' <summary>
    ''' Replaces the focused TextBox's selection with the clipboard text when text is present, then
    ''' overwrites the clipboard.
    ''' </summary>
    Private Sub uCut()
        Dim myForm As Form = ActiveMdiChild
        If myForm IsNot Nothing Then
            Try
                Dim myTextbox As TextBox = myForm.ActiveControl
                If myTextbox IsNot Nothing Then
                    Dim data As IDataObject = Clipboard.GetDataObject
                    If data.GetDataPresent(DataFormats.Text) Then
                        myTextbox.SelectedText = data.GetData(DataFormats.Text).ToString
                        Clipboard.SetDataObject(vbNull)
                        ' The closing uUpdateClipboard call sets Paste back to enabled.
                        PasteToolStripMenuItem.Enabled = False

                    End If
                End If
            Catch
            End Try
        End If

        uUpdateClipboard()
    End Sub


    Private Sub uUpdateClipboard()
        Dim data As IDataObject = Clipboard.GetDataObject
        ' Cut is enabled only when the clipboard holds text. Paste is enabled whatever the
        ' clipboard contains.
        CutToolStripMenuItem.Enabled = data IsNot Nothing AndAlso data.GetDataPresent(DataFormats.Text)
        PasteToolStripMenuItem.Enabled = True
    End Sub

#End Region

#Region "print"

    ''' <summary>
    ''' Presets the printer settings before the dialog appears so it opens on them, and prints only
    ''' when the user confirms.
    ''' </summary>
    Private Sub uPrintDialog()

        Dim thisPrint As PrintDialog = Me.PrintDialog1
        thisPrint.Document = Me.PrintDocument1
        thisPrint.PrinterSettings = PrintDocument1.PrinterSettings
        thisPrint.PrinterSettings.DefaultPageSettings.Landscape = True
        ' PaperSize takes hundredths of an inch, so this is 8.27 by 11.69 inches, shown in
        ' landscape.
        Dim paperCourier As New PaperSize("Courier", 827, 1169)
        thisPrint.PrinterSettings.DefaultPageSettings.PaperSize = paperCourier
        ' Hides the page-range option, so the whole document is printed.
        thisPrint.AllowSomePages = False
        If thisPrint.ShowDialog() = Windows.Forms.DialogResult.OK Then
            PrintDocument1.PrinterSettings = thisPrint.PrinterSettings
            ' The black-and-white setting overrides colour on the document after the dialog's
            ' choices are copied back.
            If My.Settings.PrinterBW = True Then PrintDocument1.DefaultPageSettings.Color = False
            Me.PrintDocument1.Print()
        End If

        thisPrint = Nothing

    End Sub

#End Region

End Class
