' Drives the main MDI window's startup and its File menu. On load it restores settings and window
' bounds, handles a .ldb or .sce file given on the command line, and insists on a data library
' file. It then loads that library by reflection, wires its late-bound objects together, locates
' the airfields, styles and FDP table files, and copies settings into AppHelpers. The recent-books
' list lives in RecentBooks slots 1 to 5, mirrored to Recent1 to Recent5 in settings:
' AddRecentBook reorders it, SaveRecentList persists it, and RebuildRecentMenu redraws the menu
' entries from index 14 on, whose clicks return to OnRecentFileClicked. Menu and toolbar handlers
' open each child form once by title through ActivateChildByTitle.
Imports System.IO

Partial Public NotInheritable Class MainForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only slots 1 to 5 are used here, with slot 1 the most recent; they mirror the settings
    ''' Recent1 to Recent5 through LoadRecentList and SaveRecentList.
    ''' </summary>
    Private ReadOnly RecentBooks As String()

    'Dynamic variables for data interchange .dll
    Dim LoadedInstanceA As Object
    ''' <summary>
    ''' These late-bound objects are all created by OnMainFormLoad from the loaded data library by
    ''' type name, and some are then handed to others through property sets; until that load
    ''' succeeds each one is Nothing.
    ''' </summary>
    Dim LoadedInstanceB As Object
    Dim TotalsCommand As Object
    Dim LoadedInstanceD As Object
    Dim AircraftCommand As Object
    Dim AirportsCommand As Object
    Dim LoadedInstanceG As Object
    Dim LoadedInstanceH As Object
    Dim PrintingCommand As Object
    Dim LoadedInstanceJ As Object
    Dim PreviousPilotsCommand As Object
    Dim SummaryCommand As Object
    Dim LoadedInstanceM As Object
    Dim LoadedInstanceN As Object
    Dim LoadedInstanceO As Object
    Dim LoadedInstanceP As Object
    Dim LoadedInstanceQ As Object
    Dim LoadedInstanceR As Object
    Dim LoadedInstanceS As Object
    ''' <summary>
    ''' Each ...Adapter field holds a clsLogbook2 instance that OnMainFormLoad gives one clsLogbook
    ''' instance, e.g. TotalsAdapter receives TotalsCommand and FlightsAdapter receives
    ''' LoadedInstanceG.
    ''' </summary>
    Dim TotalsAdapter As Object
    Dim PreviousPilotsAdapter As Object
    Dim SummaryAdapter As Object
    Dim LoadedInstanceW As Object
    Dim LoadedInstanceX As Object
    Dim LoadedInstanceY As Object
    Dim FlightsAdapter As Object
    Dim LoadedInstanceAA As Object
    Dim PrintingAdapter As Object
    Dim CatalogAdapter As Object
    Dim AircraftAdapter As Object
    Dim LoadedInstanceAE As Object

    ''//*******************************************************************
    Private Sub OnRecentFileClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles FileItem16ToolStripMenuItem.Click
        ' The sender is the clicked menu entry; BuildRecentMenu writes "0", the slot number and "
        ' - " before each book path in the entry text.
        Dim SideMenuItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)

        ' Texts starting "01" to "09" are treated as recent-book entries; an entry starting with
        ' "Exit " closes the window instead.
        If Trim(SideMenuItem.Text.Substring(0, 2) >= "01") AndAlso Trim(SideMenuItem.Text.Substring(0, 2)) <= "09" Then
            ' Skips the five-character prefix, e.g. "02 - D:\Books\my.ldb" yields
            ' "D:\Books\my.ldb".
            Dim sbook As String = Trim(SideMenuItem.Text).Substring(5, Trim(SideMenuItem.Text).Length - 5)
            ToolStatus.Text = "Database: " + sbook
            ' Moves the book to the front of the recent list before it is opened, which also saves
            ' the list and rebuilds the menu.
            AddRecentBook(sbook)
            ' The chosen book becomes the saved current book before uCreateOpenLogbook opens it
            ' and expiry warnings are shown.
            SettingsAccess.Settings.Book = sbook : SettingsAccess.Settings.Save() : uCreateOpenLogbook() : ShowExpiryWarnings()
            Exit Sub
        ElseIf SideMenuItem.Text.Substring(0, 5) = "Exit " Then
            Me.Close()
        End If

        ' Text that matched neither case above reaches this message box.
        MessageBox.Show("No macro yet " + Trim(SideMenuItem.Text))

    End Sub

    Private Sub OpenBsForm(ByVal sender As Object, ByVal e As EventArgs) Handles AttachMontionToolStripMenuItem.Click, AttachDocumentToolStripButton.Click
        ' One child per title: if one is already open it is brought to front instead of creating
        ' another; the same pattern repeats in the handlers below.
        If ActivateChildByTitle(DataExportTitle) Then Exit Sub
        Dim importExport As New FrmImportExport : importExport.MdiParent = Me
        importExport.Show()
    End Sub

    Private Sub OpenBaForm(ByVal sender As Object, ByVal e As EventArgs) Handles EditDatabaseToolStripButton.Click
        If ActivateChildByTitle(NewDatabaseTitle) Then Exit Sub
        Dim newDatabase As New NewDatabaseForm : newDatabase.MdiParent = Me
        newDatabase.Show()
    End Sub

    Private Sub TileChildWindows(ByVal sender As Object, ByVal e As EventArgs) Handles FileItem6ToolStripMenuItem.Click, ToolStripButton6.Click
        ' Whatever the name says, this handler runs the database backup save.
        SaveDatabaseBackup()
    End Sub

    Private Sub OpenDefaultForm(ByVal sender As Object, ByVal e As EventArgs) Handles FileItem7ToolStripMenuItem.Click, ToolStripButton7.Click
        ' Starts a backup restore with an empty string, whereas the command line and
        ' OpenBookDialog pass the chosen .sce file.
        RestoreDatabaseBackup(String.Empty)
    End Sub

    Private Sub OpenHelpDialog(ByVal sender As Object, ByVal e As EventArgs) Handles FileItem9ToolStripMenuItem.Click
        ' Whatever the name says, this handler runs printer configuration.
        ConfigurePrinter()
    End Sub

    Private Sub OpenApForm(ByVal sender As Object, ByVal e As EventArgs) Handles FindToolStripMenuItem.Click
        If ActivateChildByTitle(DetailTitle) Then Exit Sub
        Dim details As New DetailForm : details.MdiParent = Me
        details.Show()
    End Sub

    Private Sub OpenTForm(ByVal sender As Object, ByVal e As EventArgs) Handles NewLocationToolStripMenuItem.Click, NewLocationToolStripButton.Click
        If ActivateChildByTitle(DateReportTitle) Then Exit Sub
        Dim dateReport As New DateReportForm : dateReport.MdiParent = Me
        dateReport.Show()
    End Sub

    Private Sub OpenAfForm(ByVal sender As Object, ByVal e As EventArgs) Handles AddItem11ToolStripMenuItem.Click
        If ActivateChildByTitle(RecordsTitle) Then Exit Sub
        Dim records As New RecordsForm : records.MdiParent = Me
        records.Show()
    End Sub

    Private Sub OpenLForm(ByVal sender As Object, ByVal e As EventArgs) Handles AddItem14ToolStripMenuItem.Click
        If ActivateChildByTitle(OptionsTitle) Then Exit Sub
        ' Refresh repaints the main window before the child is shown.
        Dim options As New OptionsForm : options.MdiParent = Me : Refresh() : options.Show()
    End Sub

    Private Sub OpenBwForm(ByVal sender As Object, ByVal e As EventArgs) Handles AttachDatabaseToolStripMenuItem.Click, AttachDatabaseToolStripButton.Click
        If ActivateChildByTitle(ImportTitle) Then Exit Sub
        Dim import As New ImportForm : import.MdiParent = Me : Refresh() : import.Show()
    End Sub

    Private Sub CheckForUpdates(ByVal sender As Object, ByVal e As EventArgs) Handles ObtainingUpdatesToolStripMenuItem.Click
        Try
            Cursor = Cursors.WaitCursor
            Dim client As New Net.WebClient()
            ' TLS 1.2 and the connection limit are process-wide ServicePointManager settings, set
            ' here before the request is made.
            Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
            Net.ServicePointManager.DefaultConnectionLimit = 9999

            Dim strVersionCheck As String = client.DownloadString(UpdateVersionUrl())
            ' The downloaded text must parse as a System.Version; any other content throws and
            ' ends in the catch below.
            Dim remoteVersion As New System.Version(strVersionCheck)
            ' Only major, minor and build of the running assembly are compared; its revision is
            ' left out.
            Dim currentVersion As New System.Version(My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build)
            Cursor = Cursors.Default

            ' An equal or older remote version counts as no update, e.g. remote 2.3.0 against
            ' current 2.3.0.
            If remoteVersion.CompareTo(currentVersion) <= 0 Then
                MessageBox.Show("No updates available to " + My.Application.Info.Title, UpdateCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ' On Yes, DownloadPageUrl is opened through the shell's file association rather
                ' than started directly as a program.
                If MessageBox.Show(UpdateAvailablePrompt(), UpdateCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Dim Process1 As New System.Diagnostics.Process
                    With Process1
                        .StartInfo.UseShellExecute = True
                        .StartInfo.FileName = DownloadPageUrl()
                        .Start()
                    End With
                End If
            End If

            ' The check date is recorded only when the check completes without an exception.
            SettingsAccess.Settings.LastUpdateChk = Now().Date
            SettingsAccess.Settings.Save()
        Catch ex As Exception
            ' Network, parse and shell failures all land here; the cursor is restored before the
            ' message.
            Cursor = Cursors.Default
            MessageBox.Show(ex.Message.ToString, String.Empty, MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub ShowAboutDialog(ByVal sender As Object, ByVal e As EventArgs) Handles LicenseInformationToolStripMenuItem.Click, SerialNumbersToolStripMenuItem.Click
        ' ShowDialog blocks until the activation form closes, so the license level below is read
        ' only after any change made there.
        If ActivateChildByTitle(ActivationTitle) Then Exit Sub
        Dim activation As New ActivationForm : activation.ShowDialog()

        ' Level 0 closes the main window; 1 shows a registration title; 2 and 3 both end with
        ' MainWindowTitle, 3 by falling out of its empty Case to the line after End Select; any
        ' other level leaves the title unchanged.
        AppHelpers.SelectedIndex = AppHelpers.GetLicenseLevel()
        Select Case AppHelpers.SelectedIndex

            Case 0
                ' TopMost keeps the main window above others while the message is shown before
                ' closing.
                TopMost = True
                MessageBox.Show(LicenseMissingText() & Environment.NewLine & Environment.NewLine & LicenseMissingHint, "A new version of SwiftE is available", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Me.Close() : Exit Sub
            Case 1
                Me.Text = "MAIN WINDOW - CONFIRMED REGISTRATION - " : Exit Sub

            Case 2
                Me.Text = MainWindowTitle : Exit Sub
            Case 3
            Case Else
                Exit Sub
        End Select
        Me.Text = MainWindowTitle : Exit Sub
    End Sub

    Private Sub OpenKDialog(sender As Object, e As EventArgs) Handles SalutaPeopleToolStripMenuItem.Click, SalutaPeopleToolStripButton.Click
        ' Shown modally with no single-instance check, unlike the child forms above.
        Dim Support As New SupportDialog : Support.ShowDialog()
    End Sub

#Region "RecentList"

    Private Sub RebuildRecentMenu()
        Dim i As Integer
        ' Items from index 14 on are the recent-file area; removing index 14 once per item past 13
        ' empties that area and keeps fixed items 0 to 13.
        For i = 14 To FileToolStripMenuItem.DropDownItems.Count - 1 'We need to know where we start
            FileToolStripMenuItem.DropDownItems.RemoveAt(14) 'Always 14
        Next
        Dim RecentHandler As New EventHandler(AddressOf OnRecentFileClicked)
        ' LoadRecentList refreshes the slots from settings and adds the entries and separator; the
        ' "No Recent Items" entry is then appended after them in every case.
        LoadRecentList()
        'Put the remaining items
        FileToolStripMenuItem.DropDownItems.Add("No Recent Items", ImageList1.Images(20), RecentHandler)
    End Sub

    '//*******************************************************************
    Private Sub OnMainFormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Bounds are saved, then toolstrip layout; any failure is swallowed, and the End statement
        ' that follows terminates the whole application, not only this form.
        Try
            ' When maximized or minimized, RestoreBounds gives the normal-window bounds, so the
            ' next start restores a normal window rather than the maximized size.
            If (WindowState = FormWindowState.Normal) Then
                SettingsAccess.Settings.MainLocation = Location
                SettingsAccess.Settings.MainSize = Size
            Else
                SettingsAccess.Settings.MainLocation = RestoreBounds.Location
                SettingsAccess.Settings.MainSize = RestoreBounds.Size
            End If

            SettingsAccess.Settings.Save()
            ' Pairs with ToolStripManager.LoadSettings in OnMainFormLoad.
            ToolStripManager.SaveSettings(Me)

        Catch

        End Try

        End

    End Sub

    Private Sub OnMainFormLoad(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Runs only while RequireUpdate is set: Upgrade pulls in settings from the previous
        ' application version, the flag is cleared so this does not repeat, graph colour 16 is
        ' cleared and everything is saved.
        If (SettingsAccess.Settings.RequireUpdate = True) Then SettingsAccess.Settings.Upgrade() : SettingsAccess.Settings.RequireUpdate = False : SettingsAccess.Settings.GraphColors(16) = String.Empty : SettingsAccess.Settings.Save()

        ' Colours the MDI client area, the container behind child windows, and stops at the first
        ' one found.
        For Each c As Control In Me.Controls
            If (TypeOf c Is MdiClient) Then
                c.BackColor = Color.FromArgb(255, 122, 142, 191)
                Exit For
            End If
        Next

        'Recent list sub
        RebuildRecentMenu()

        ' Restores the bounds saved by OnMainFormClosing.
        Me.Location = SettingsAccess.Settings.MainLocation
        Me.Size = SettingsAccess.Settings.MainSize

        'Manage command line arguments - open extension
        Dim ext As String
        Try
            Dim fileWithPath As String = String.Empty
            ' Only the first argument is used, and its extension is lowercased so "BOOK.LDB" is
            ' handled like ".ldb"; a .ldb only becomes the saved book, while a .sce is restored at
            ' once.
            If My.Application.CommandLineArgs.Count > 0 Then
                fileWithPath = My.Application.CommandLineArgs(0).Trim
                ext = IO.Path.GetExtension(fileWithPath).ToLower
                Select Case ext
                    Case ".ldb"
                        'write to settings
                        SettingsAccess.Settings.Book = fileWithPath
                        SettingsAccess.Settings.Save()
                    Case ".sce"

                        RestoreDatabaseBackup(fileWithPath)

                End Select
            End If
        Catch

            'do nothing, just continue loading
        End Try

        Dim startupPath As String = Application.StartupPath
        Dim loc As String = SettingsAccess.Settings.SQLCEloc
        ' An empty SQLCEloc setting falls back to DataLibraryFileName in the application folder.
        If (loc = String.Empty) Then loc = Path.Combine(startupPath, DataLibraryFileName)

        OpenFileDialog1.Reset()       'Clear the control
        With OpenFileDialog1
            .InitialDirectory = loc
            .Title = DataLibraryDialogTitle
            .Filter = DataLibraryFilter
        End With

        ' Repeats until the library file exists: an accepted file is saved to SQLCEloc and checked
        ' again, while Cancel calls Close and leaves the loop.
        While Not File.Exists(loc)   'This will be the backstop if logbook file is not present or cannot be located...  
            If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then     'loop until closed 
                loc = OpenFileDialog1.FileName : SettingsAccess.Settings.SQLCEloc = loc : SettingsAccess.Settings.Save()
            Else
                'while dialoguebox returns ok then we continue with main program
                Me.Close() : Exit While
            End If
        End While

        Try    'this wil initialise the .dll with all classes
            ' Loads the library from the file found above and creates every late-bound object from
            ' it by type name; all are created before any wiring, because the wiring passes one
            ' instance into another.
            AppHelpers.HostAssembly = System.Reflection.Assembly.LoadFrom(loc)
            LoadedInstanceA = AppHelpers.HostAssembly.CreateInstance("SwiftEDbl.clsLogbook")
            LoadedInstanceB = AppHelpers.HostAssembly.CreateInstance("SwiftEDbl.clsLogbook")
            TotalsCommand = AppHelpers.HostAssembly.CreateInstance("SwiftEDbl.clsLogbook")
            LoadedInstanceD = AppHelpers.HostAssembly.CreateInstance("SwiftEDbl.clsLogbook")
            AircraftCommand = AppHelpers.HostAssembly.CreateInstance("SwiftEDbl.clsLogbook")
            AirportsCommand = AppHelpers.HostAssembly.CreateInstance("SwiftEDbl.clsLogbook")
            LoadedInstanceG = AppHelpers.HostAssembly.CreateInstance("SwiftEDbl.clsLogbook")
            LoadedInstanceH = AppHelpers.HostAssembly.CreateInstance("SwiftEDbl.clsLogbook")
            PrintingCommand = AppHelpers.HostAssembly.CreateInstance("SwiftEDbl.clsLogbook")
            LoadedInstanceJ = AppHelpers.HostAssembly.CreateInstance("SwiftEDbl.clsLogbook")
            PreviousPilotsCommand = AppHelpers.HostAssembly.CreateInstance("SwiftEDbl.clsLogbook")
            SummaryCommand = AppHelpers.HostAssembly.CreateInstance("SwiftEDbl.clsLogbook")
            LoadedInstanceM = AppHelpers.HostAssembly.CreateInstance("SwiftEDbl.clsLogbook")
            LoadedInstanceN = AppHelpers.HostAssembly.CreateInstance("SwiftEDbl.clsLogbook2")
            LoadedInstanceO = AppHelpers.HostAssembly.CreateInstance("SwiftEDbl.clsLogbook2")
            LoadedInstanceP = AppHelpers.HostAssembly.CreateInstance("SwiftEDbl.clsEnv")
            LoadedInstanceQ = AppHelpers.HostAssembly.CreateInstance("SwiftEDbl.clsLogbook2")
            LoadedInstanceR = AppHelpers.HostAssembly.CreateInstance("SwiftEDbl.clsLogbook2")
            TotalsAdapter = AppHelpers.HostAssembly.CreateInstance("SwiftEDbl.clsLogbook2")
            PreviousPilotsAdapter = AppHelpers.HostAssembly.CreateInstance("SwiftEDbl.clsLogbook2")
            SummaryAdapter = AppHelpers.HostAssembly.CreateInstance("SwiftEDbl.clsLogbook2")
            LoadedInstanceW = AppHelpers.HostAssembly.CreateInstance("SwiftEDbl.clsLogbook2")
            LoadedInstanceX = AppHelpers.HostAssembly.CreateInstance("SwiftEDbl.clsLogbook")
            FlightsAdapter = AppHelpers.HostAssembly.CreateInstance("SwiftEDbl.clsLogbook2")
            LoadedInstanceAA = AppHelpers.HostAssembly.CreateInstance("SwiftEDbl.clsLogbook2")
            PrintingAdapter = AppHelpers.HostAssembly.CreateInstance("SwiftEDbl.clsLogbook2")
            CatalogAdapter = AppHelpers.HostAssembly.CreateInstance("SwiftEDbl.clsLogbook2")
            AircraftAdapter = AppHelpers.HostAssembly.CreateInstance("SwiftEDbl.clsLogbook2")
            LoadedInstanceY = AppHelpers.HostAssembly.CreateInstance("SwiftEDbl.clsLogbook")
            LoadedInstanceS = AppHelpers.HostAssembly.CreateInstance("SwiftEDbl.clsLogbook2")
            LoadedInstanceAE = AppHelpers.HostAssembly.CreateInstance("SwiftEDbl.clsLogbook")

            ' Each CallByName with CallType.Let sets a property on the first object to the second,
            ' linking the instances, e.g. LoadedInstanceP receives LoadedInstanceO, which itself
            ' received AirportsCommand one line earlier.
            CallByName(LoadedInstanceN, "SetEnvironment", CallType.Let, LoadedInstanceB)
            CallByName(LoadedInstanceO, "SetEncEnvironment", CallType.Let, AirportsCommand)
            CallByName(LoadedInstanceP, "SetCryptoObject", CallType.Let, LoadedInstanceO)
            CallByName(LoadedInstanceR, "", CallType.Let, LoadedInstanceX)
            CallByName(TotalsAdapter, "SetEnvironment2", CallType.Let, TotalsCommand)
            CallByName(PreviousPilotsAdapter, "SetUtils", CallType.Let, PreviousPilotsCommand)
            CallByName(SummaryAdapter, "", CallType.Let, SummaryCommand)
            CallByName(FlightsAdapter, "", CallType.Let, LoadedInstanceG)
            CallByName(LoadedInstanceAA, "", CallType.Let, LoadedInstanceH)
            CallByName(PrintingAdapter, "", CallType.Let, PrintingCommand)
            CallByName(CatalogAdapter, "", CallType.Let, LoadedInstanceM)
            CallByName(AircraftAdapter, "", CallType.Let, AircraftCommand)
            CallByName(LoadedInstanceS, "SetCurrency", CallType.Let, LoadedInstanceY)
        Catch ex As Exception
            ' Only errors whose message contains LoadErrorMarker are reported; the About form and
            ' splash screen are set to zero opacity and the window is closed. Other errors are
            ' swallowed and loading continues.
            If ex.Message.Contains(LoadErrorMarker) Then
                Try
                    My.Forms.About.Opacity = 0 : My.Application.SplashScreen.Opacity = 0
                Catch
                End Try
                MessageBox.Show(LoadErrorText & Environment.NewLine & Environment.NewLine & LoadErrorHint, LoadErrorCaption, MessageBoxButtons.OK, MessageBoxIcon.Exclamation) : Me.Close()
            End If
        End Try

        ' LocateDataFiles creates its table objects from AppHelpers.HostAssembly, so it must
        ' follow the library load above.
        LoadSettingsFromRegistry() : LocateDataFiles()

        Dim loadOffice = SettingsAccess.Settings.fill
        ' Settings are copied into fixed AppHelpers slots whose numbers do not follow the setting
        ' names, e.g. LabelTexts(6) takes et12 and slots 5 and 7 take FromID and ToID.
        AppHelpers.LabelTexts(0) = SettingsAccess.Settings.et0 : AppHelpers.LabelTexts(1) = SettingsAccess.Settings.et1 : AppHelpers.LabelTexts(2) = SettingsAccess.Settings.et2
        AppHelpers.LabelTexts(3) = SettingsAccess.Settings.et3 : AppHelpers.LabelTexts(4) = SettingsAccess.Settings.et4 : AppHelpers.LabelTexts(6) = SettingsAccess.Settings.et12
        AppHelpers.LabelTexts(5) = SettingsAccess.Settings.FromID : AppHelpers.LabelTexts(7) = SettingsAccess.Settings.ToID
        AppHelpers.OptionValues(6) = SettingsAccess.Settings.et5 : AppHelpers.OptionValues(7) = SettingsAccess.Settings.et6 : AppHelpers.LabelTexts(8) = SettingsAccess.Settings.app
        AppHelpers.PrimaryColor = SettingsAccess.Settings.RowC1 : AppHelpers.SecondaryColor = SettingsAccess.Settings.RowC2

        ' An empty LogBookStyle setting falls back to "StandardV".
        If (SettingsAccess.Settings.LogBookStyle <> String.Empty) Then
            AppHelpers.LogBookStyle = SettingsAccess.Settings.LogBookStyle
        Else : AppHelpers.LogBookStyle = "StandardV"
        End If

        AppHelpers.OptionValues(9) = SettingsAccess.Settings.dec : AppHelpers.OptionValues(10) = SettingsAccess.Settings.ExpiryWarn

        AppHelpers.OptionValues(11) = SettingsAccess.Settings.et7
        AppHelpers.OptionValues(12) = SettingsAccess.Settings.et8
        AppHelpers.OptionValues(13) = SettingsAccess.Settings.et9
        AppHelpers.OptionValues(14) = SettingsAccess.Settings.et10
        AppHelpers.OptionValues(15) = SettingsAccess.Settings.et11
        AppHelpers.OptionValues(16) = SettingsAccess.Settings.et13
        AppHelpers.OptionValues(17) = SettingsAccess.Settings.et14

        'Nightmode setting
        AppHelpers.CalculationKind = SettingsAccess.Settings.NightMode

        ' The first six characters of the fill setting are single digits for OptionValues 0 to 5,
        ' e.g. "101100" gives 1,0,1,1,0,0; a shorter string or a non-digit throws, and nothing
        ' here catches it.
        For c2 = 0 To 5
            AppHelpers.OptionValues(c2) = Convert.ToInt32((loadOffice).Substring(c2, 1))
        Next

        'FDP values
        AppHelpers.DutyDaysBefore = SettingsAccess.Settings.LastDutyHours : AppHelpers.DutyDaysAfter = SettingsAccess.Settings.NextDutyHours : AppHelpers.Duty7DayWarning = SettingsAccess.Settings.day7C : AppHelpers.Duty14DayWarning = SettingsAccess.Settings.day14C : AppHelpers.Duty28DayWarning = SettingsAccess.Settings.day28C
        AppHelpers.Duty7DayLimit = SettingsAccess.Settings.day7L : AppHelpers.Duty14DayLimit = SettingsAccess.Settings.day14L : AppHelpers.Duty28DayLimit = SettingsAccess.Settings.day28L : AppHelpers.DutyWarningColor = SettingsAccess.Settings.DutyCcol : AppHelpers.DutyLimitColor = SettingsAccess.Settings.DutyLcol : AppHelpers.DayOffColor = SettingsAccess.Settings.DayOffcol
        AppHelpers.HalfDutyColor = SettingsAccess.Settings.HalfDutycol : AppHelpers.DutyColor = SettingsAccess.Settings.Dutycol

        ' Restores the toolstrip layout saved by OnMainFormClosing.
        ToolStripManager.LoadSettings(Me)

        'Font for new forms
        AppHelpers.DisplayFont = SettingsAccess.Settings.NormFont

        'PRINTER STUFF
        'Default printer A4 Landscape (0)
        Try
            ' A4 landscape is the default page; any failure while setting it is ignored so loading
            ' continues.
            PrintDocument1.DefaultPageSettings.PaperSize.RawKind = Printing.PaperKind.A4
            PrintDocument1.DefaultPageSettings.Landscape = True
        Catch : End Try

        'Default Page margins
        AppHelpers.PrintGutter = SettingsAccess.Settings.PMarginGutter
        ' Margins are in hundredths of an inch, the unit of System.Drawing.Printing.Margins.
        PrintDocument1.DefaultPageSettings.Margins.Left = SettingsAccess.Settings.PMarginLeft
        PrintDocument1.DefaultPageSettings.Margins.Right = SettingsAccess.Settings.PMarginRight
        PrintDocument1.DefaultPageSettings.Margins.Top = SettingsAccess.Settings.PMarginTop
        PrintDocument1.DefaultPageSettings.Margins.Bottom = SettingsAccess.Settings.PMarginBottom


        ' The window is made visible last, after settings, data files and print defaults are in
        ' place.
        Me.Opacity = 100 : Me.Visible = True

    End Sub

    ''' <summary>
    ''' Copies the five saved recent paths into slots 1 to 5, then appends their menu entries;
    ''' RebuildRecentMenu calls it after removing the old entries.
    ''' </summary>
    Private Sub LoadRecentList()

        'Add entries for 1-5
        RecentBooks(1) = SettingsAccess.Settings.Recent1
        RecentBooks(2) = SettingsAccess.Settings.Recent2
        RecentBooks(3) = SettingsAccess.Settings.Recent3
        RecentBooks(4) = SettingsAccess.Settings.Recent4
        RecentBooks(5) = SettingsAccess.Settings.Recent5

        BuildRecentMenu()

    End Sub

    ''' <summary>
    ''' The inverse of LoadRecentList: writes slots 1 to 5 back to the settings and saves them
    ''' immediately.
    ''' </summary>
    Private Sub SaveRecentList()

        SettingsAccess.Settings.Recent1 = RecentBooks(1)
        SettingsAccess.Settings.Recent2 = RecentBooks(2)
        SettingsAccess.Settings.Recent3 = RecentBooks(3)
        SettingsAccess.Settings.Recent4 = RecentBooks(4)
        SettingsAccess.Settings.Recent5 = RecentBooks(5)
        SettingsAccess.Settings.Save()

    End Sub

    ''' <summary>
    ''' Adds one entry per filled slot from 1 onward, stopping at the first empty slot, then a
    ''' separator; with slot 1 empty nothing is added, separator included.
    ''' </summary>
    Private Sub BuildRecentMenu()

        'Attach handlers to the menu items
        Dim RecentHandler As New EventHandler(AddressOf OnRecentFileClicked)
        Dim i As Integer

        ' The length is used as a condition: zero is False and any other length True.
        If RecentBooks(1).Length Then
            For i = 1 To 5 Step 1
                If RecentBooks(i).Length = 0 Then
                    Exit For
                End If
                ' OnRecentFileClicked strips this "0", slot number and " - " prefix, five
                ' characters for slots 1 to 5, to recover the path.
                FileToolStripMenuItem.DropDownItems.Add("0" & Format(i, "") & " - " & RecentBooks(i), ImageList1.Images(20), RecentHandler)
            Next
            FileToolStripMenuItem.DropDownItems.Add("-")
        End If

    End Sub

    ''' <summary>
    ''' Move-to-front update of the recent list; nothing changes when the item already sits in slot
    ''' 1.
    ''' </summary>
    Private Sub AddRecentBook(ByVal item As String)

        Dim i As Integer, shift As Integer

        If (item <> RecentBooks(1)) Then

            shift = 5

            ' Finds the first of slots 1 to 4 that holds the item or is empty, with Nothing
            ' counted as empty; if there is none, shift stays 5 and slot 5's book is dropped.
            For i = 1 To 4
                If (If(RecentBooks(i), String.Empty) <> item) AndAlso (If(RecentBooks(i), String.Empty).Length <> 0) Then
                    Continue For
                End If
                shift = i
                Exit For
            Next

            ' Slides slots 1 to shift-1 down one place, overwriting slot shift; e.g. A,B,C,D,E
            ' plus C gives shift 3 and C,A,B,D,E, while plus F gives shift 5 and F,A,B,C,D.
            For i = shift To 2 Step -1
                RecentBooks(i) = RecentBooks(i - 1)
            Next

            ' The new entry is stored trimmed, then saved and the menu rebuilt.
            RecentBooks(1) = Trim(item)
            SaveRecentList()
            RebuildRecentMenu()

        End If

    End Sub

    ''//*******************************************************************
    Public Function ActivateChildByTitle(ByVal strFormName As String) As Boolean

        Dim i As Integer

        ' Compares each MDI child's Text with the title exactly; the first match is brought to
        ' front, and True tells the caller not to open another.
        For i = 0 To Me.MdiChildren.Length - 1
            If Me.MdiChildren(i).Text = strFormName Then
                Me.MdiChildren(i).BringToFront()
                Return True
            End If
        Next
        Return False

    End Function

#End Region

    ''' <summary>
    ''' Lets the user pick a book; a given path is split into the starting folder and the
    ''' preselected file name, and otherwise the dialog starts from the current Book setting.
    ''' </summary>
    Private Sub OpenBookDialog(ByVal sArgs As String)

        'Clear the control
        OpenFileDialog1.Reset()

        'Get the path and filename...
        Dim strPath As String

        If Not String.IsNullOrEmpty(sArgs) Then
            'Must be Recent File - All files - parse from source
            strPath = Path.GetDirectoryName(sArgs)
            sArgs = Path.GetFileName(sArgs)
        Else
            'Standard file
            strPath = SettingsAccess.Settings.Book
        End If

        With OpenFileDialog1
            .InitialDirectory = strPath
            .FileName = sArgs
            .Title = OpenBookTitle
            .Filter = OpenBookFilter
        End With

        ' Cancel leaves the current book and the recent list untouched.
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then

            ' A ".sce" file is restored as a backup instead of becoming the current book. The
            ' restore opens the restored book itself, so the backup goes neither to the label nor
            ' to the recent list.
            If Path.GetExtension(OpenFileDialog1.FileName).Equals(".sce", StringComparison.OrdinalIgnoreCase) = True Then
                RestoreDatabaseBackup(OpenFileDialog1.FileName)
                Exit Sub
            Else
                If Not String.IsNullOrEmpty(OpenFileDialog1.FileName) Then
                    SettingsAccess.Settings.Book = OpenFileDialog1.FileName : SettingsAccess.Settings.Save()
                End If
            End If

            ' The chosen book is shown in the status bar, moved to the front of the recent list,
            ' then opened; UpgradeDatabase runs on the opened book before expiry warnings.
            ToolStatus.Text = "Database: " + OpenFileDialog1.FileName
            AddRecentBook(OpenFileDialog1.FileName)
            uCreateOpenLogbook()
            UpgradeDatabase() : ShowExpiryWarnings()
        End If

    End Sub

    ''' <summary>
    ''' Ensures the airfields, styles and FDP table files exist, then creates one table object per
    ''' file from the loaded library and sets its connection text.
    ''' </summary>
    Private Sub LocateDataFiles()

        'Search Logbook Database
        Dim strAirfields As String = SettingsAccess.Settings.LocAirfields
        Dim strStyles As String = SettingsAccess.Settings.LocStyles
        Dim strFDPTables As String = SettingsAccess.Settings.LocFDPTables

        ' Empty location settings default to files in a SwiftETools folder under My Documents.
        Dim sFol As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "SwiftETools")

        strAirfields = If(String.IsNullOrEmpty(strAirfields), Path.Combine(sFol, AirfieldsFileName), strAirfields)
        strStyles = If(String.IsNullOrEmpty(strStyles), Path.Combine(sFol, StylesFileName), strStyles)
        strFDPTables = If(String.IsNullOrEmpty(strFDPTables), Path.Combine(sFol, FdpTablesFileName), strFDPTables)

        ' Each of the three loops asks until its file exists; an accepted file is saved to its Loc
        ' setting, while Cancel calls Close.
        While Not File.Exists(strAirfields)
            OpenFileDialog1.Reset()       'Clear the control

            'Get the path and filename...

            With OpenFileDialog1
                .InitialDirectory = strAirfields
                .Title = AirfieldsDialogTitle
                .Filter = AirfieldsFilter
            End With

            If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then     'loop until closed 
                strAirfields = OpenFileDialog1.FileName : SettingsAccess.Settings.LocAirfields = strAirfields : SettingsAccess.Settings.Save()
            Else
                Me.Close()
            End If

        End While

        While Not File.Exists(strStyles)
            OpenFileDialog1.Reset()       'Clear the control

            'Get the path and filename...
            With OpenFileDialog1
                .InitialDirectory = strStyles
                .Title = StylesDialogTitle
                .Filter = StylesFilter
            End With

            If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then     'loop until closed 
                strStyles = OpenFileDialog1.FileName : SettingsAccess.Settings.LocStyles = strStyles : SettingsAccess.Settings.Save()
            Else
                Me.Close()
            End If

        End While

        While Not File.Exists(strFDPTables)
            OpenFileDialog1.Reset()       'Clear the control

            'Get the path and filename...
            With OpenFileDialog1
                .InitialDirectory = strFDPTables
                .Title = FdpTablesDialogTitle
                .Filter = FdpTablesFilter
            End With

            If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then  'loop until closed 
                strFDPTables = OpenFileDialog1.FileName : SettingsAccess.Settings.LocFDPTables = strFDPTables : SettingsAccess.Settings.Save()
            Else
                Me.Close()
            End If

        End While

        'Generic boxes
        AppHelpers.SetAirfieldsConnection(AppHelpers.HostAssembly.CreateInstance(TableObjectTypeName))

        ' The connection text is ConnectionPrefix, the file path and a per-file suffix, set by
        ' late binding through the property named ConnectionPropertyName.
        CallByName(AppHelpers.GetAirfieldsConnection(), ConnectionPropertyName, CallType.Let, ConnectionPrefix & strAirfields & AirfieldsConnectionSuffix)
        AppHelpers.SetStylesConnection(AppHelpers.HostAssembly.CreateInstance(TableObjectTypeName))

        CallByName(AppHelpers.GetStylesConnection(), ConnectionPropertyName, CallType.Let, ConnectionPrefix & strStyles & StylesConnectionSuffix)
        AppHelpers.SetFdpTablesConnection(AppHelpers.HostAssembly.CreateInstance(TableObjectTypeName))

        CallByName(AppHelpers.GetFdpTablesConnection(), ConnectionPropertyName, CallType.Let, ConnectionPrefix & strFDPTables & FdpTablesConnectionSuffix)

    End Sub

End Class
