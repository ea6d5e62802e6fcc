Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports NetLogbook
Imports Xunit

' The main window, constructed without its start-up (Load/Shown, which the licence gate and the hidden
' strings stop), its commands run through its own menu items and toolbar buttons.
Public Class MainWindowTests
    Private Const Hidden As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
    Private Shared ReadOnly Settings As NetLogbook.My.MySettings = NetLogbook.My.SettingsAccess.Settings

    ' Answers every modal window that opens while action runs: a question gets No, a file dialog gets the next
    ' of files and is accepted, any other window (message box, modal screen) is closed. Returns the windows'
    ' type names, a message box's with its text.
    Private Shared Function RunAnsweringDialogs(action As Action, ParamArray files As String()) As List(Of String)
        Dim seen As New List(Of String), handled As New HashSet(Of Form), pending As New Queue(Of String)(files), done As Boolean
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick,
                Sub()
                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                        ' A tick already queued when the timer stopped must leave later windows alone.
                        If done OrElse f.IsDisposed OrElse Not f.Modal OrElse Not f.Visible OrElse Not handled.Add(f) Then Continue For
                        seen.Add(f.GetType().Name & If(f.GetType().Name = "MessageBoxForm", ": " & f.GetType().GetField("msgbox_text", Hidden).GetValue(f), ""))
                        Dim no As Button = f.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text = "No")
                        Dim nameBox = f.Controls.OfType(Of ComboBox).FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                        If no IsNot Nothing Then
                            f.BeginInvoke(New Action(AddressOf no.PerformClick))
                        ElseIf nameBox IsNot Nothing AndAlso pending.Count > 0 Then
                            nameBox.Text = pending.Dequeue()
                            Dim dialog = f
                            f.BeginInvoke(Sub() CType(dialog.AcceptButton, Button).PerformClick())
                        Else
                            f.BeginInvoke(New Action(AddressOf f.Close))
                        End If
                    Next
                End Sub
            Application.DoEvents() ' windows of earlier tests finish closing first: a modal window owned by one would close with it
            timer.Start()
            action()
            done = True
        End Using
        Return seen
    End Function

    ' The main window without its start-up (Load, Shown) and without the End that closing it runs.
    Friend Shared Function NewMainWindow() As MainForm2
        Dim window As New MainForm2
        For Each joined In {("Load", GetType(EventHandler), "OnMainFormLoad"), ("Shown", GetType(EventHandler), "OnStartup"), ("FormClosing", GetType(FormClosingEventHandler), "OnMainFormClosing")}
            GetType(Form).GetEvent(joined.Item1).RemoveEventHandler(window, [Delegate].CreateDelegate(joined.Item2, window, joined.Item3))
        Next
        Settings.UsePassword = "False"
        Return window
    End Function

    Private Shared Function Item(window As MainForm2, name As String) As ToolStripItem
        Return CType(GetType(MainForm2).GetProperty(name, Hidden).GetValue(window), ToolStripItem)
    End Function

    ' The data library and a logbook made from the shipped schema, as the start and a new logbook give them.
    Private Shared Function NewLogbook() As String
        AppHelpers.HostAssembly = Assembly.LoadFrom(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DataHost.dll"))
        Dim book As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & ".ldb")
        File.WriteAllBytes(book, New Byte() {})
        Dim con As Object = AppHelpers.HostAssembly.CreateInstance("System.Data.OleDb.OleDbConnection")
        Dim cmd As Object = AppHelpers.HostAssembly.CreateInstance("System.Data.OleDb.OleDbCommand")
        con.ConnectionString = "Data Source=" & book
        cmd.Connection = con
        cmd.CommandText = File.ReadAllText(FamilyBTests.SchemaFile("logbook.sql"))
        con.Open() : cmd.ExecuteNonQuery() : con.Close()
        Return book
    End Function

    <Theory>
    <InlineData("NewRouteToolStripMenuItem", "AirfieldsForm")>
    <InlineData("NewRoleToolStripMenuItem", "LicenseExpiryForm")>
    <InlineData("AircraftFlightsToolStripButton", "Graphs")>
    <InlineData("NewFlightToolStripMenuItem", "Log_Entry")>
    <InlineData("TasageFlightsToolStripButton", "LogPage")>
    <InlineData("AttachMontionToolStripMenuItem", "FrmImportExport")>
    <InlineData("FlightsMontionsToolStripMenuItem", "CalculatorForm")>
    <InlineData("FlightsNotesToolStripMenuItem", "MainForm")>
    <InlineData("NewSalutationToolStripButton", "EditDialog")>
    <InlineData("NewFlightNoteToolStripMenuItem", "NewRecordDialog")>
    <InlineData("AddItem11ToolStripMenuItem", "RecordsForm")>
    <InlineData("FindToolStripMenuItem", "DetailForm")>
    <InlineData("EditDatabaseToolStripButton", "NewDatabaseForm")>
    <InlineData("AttachDatabaseToolStripMenuItem", "ImportForm")>
    <InlineData("NewPassengerToolStripButton", "PersonEditorForm")>
    <InlineData("NewAircraftToolStripMenuItem", "RecordEditorForm")>
    <InlineData("NewCountryToolStripMenuItem", "SunTimesForm")>
    <InlineData("NewLocationToolStripButton", "DateReportForm")>
    <InlineData("AddItem10ToolStripMenuItem", "SimPage")>
    Public Sub MenuCommandOpensItsScreenAsChildWindow(itemName As String, screen As String)
        Using window = NewMainWindow()
            RunAnsweringDialogs(Sub() Item(window, itemName).PerformClick())
            Assert.Equal({screen}, window.MdiChildren.Select(Function(c) c.GetType().Name))
        End Using
    End Sub

    ' Cut, Copy and Paste work on the active child window's text box, through the clipboard.
    <Fact>
    Public Sub CutCopyAndPasteMoveTextThroughTheClipboard()
        Using window = NewMainWindow()
            window.Show()
            Dim child As New Form With {.MdiParent = window}
            Dim box As New TextBox With {.Text = "abcdef"}
            child.Controls.Add(box) : child.Show() : child.ActiveControl = box
            box.Select(0, 3)
            window.CutToolStripMenuItem.PerformClick()
            Assert.Equal("def", box.Text)
            Assert.Equal("abc", Clipboard.GetText())
            box.Select(3, 0)
            window.PasteToolStripMenuItem.PerformClick()
            Assert.Equal("defabc", box.Text)
            box.Select(0, 2)
            window.CopyToolStripMenuItem.PerformClick()
            Assert.Equal("de", Clipboard.GetText())
            Assert.Equal("defabc", box.Text)

            ' With no window to cut from and an empty clipboard, Cut turns itself off.
            child.Close()
            Clipboard.Clear()
            window.CutToolStripMenuItem.PerformClick()
            Assert.False(window.CutToolStripMenuItem.Enabled)
        End Using
    End Sub

    ' File Item 1 exports the saved settings to a file, and File Item 2 brings them back.
    <Fact>
    Public Sub SettingsAreExportedAndImportedBack()
        Dim file As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & ".config")
        Settings.Recent3 = "exported.lbk" : Settings.Save()
        Using window = NewMainWindow()
            RunAnsweringDialogs(Sub() window.FileSubItem1ToolStripMenuItem.PerformClick(), file)
            Settings.Recent3 = "changed.lbk" : Settings.Save()
            RunAnsweringDialogs(Sub() window.FileSubItem2ToolStripMenuItem.PerformClick(), file)
        End Using
        Assert.Equal("exported.lbk", Settings.Recent3)
    End Sub

    ' Licence Information with no licence stored: the activation screen, then the main window closes.
    <Fact>
    Public Sub UnlicensedUserEndsInActivationAndTheWindowCloses()
        Settings.UserName = String.Empty
        Dim window = NewMainWindow()
        Dim seen = RunAnsweringDialogs(Sub() window.LicenseInformationToolStripMenuItem.PerformClick())
        Assert.Equal("ActivationForm", seen(0))
        Assert.True(window.IsDisposed)
    End Sub

    ' File Item 6 backs the logbook up as a gzip .sl5 file; File Item 7 restores it to a new logbook and opens it.
    <Fact>
    Public Sub BackupIsRestoredAndOpenedAsTheLogbook()
        Dim book As String = NewLogbook()
        Dim backup As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & ".sl5")
        Dim restored As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & ".mdb")
        Settings.Book = book
        Using window = NewMainWindow()
            Dim seen = RunAnsweringDialogs(Sub() window.ToolStripButton6.PerformClick(), backup)
            Assert.Equal({"DialogForm"}, seen)
            Assert.Equal(File.ReadAllBytes(book), AppHelpers.DecompressBytes(File.ReadAllBytes(backup)))
            RunAnsweringDialogs(Sub() window.FileItem7ToolStripMenuItem.PerformClick(), backup, restored)
            Assert.Equal(File.ReadAllBytes(book), File.ReadAllBytes(restored))
            Assert.Equal(restored, Settings.Book)
            Assert.Equal("Logbook: " & restored, window.ToolStatus.Text)
            Assert.Equal(ConnectionState.Open, AppHelpers.GetLogbookConnection().State)

            ' A backup picked in the open dialog is restored and opened; it goes neither to the status nor to the recent list.
            Dim picked As String = Path.ChangeExtension(backup, ".sce"), again As String = Path.ChangeExtension(restored, ".ldb")
            File.Copy(backup, picked)
            RunAnsweringDialogs(Sub() window.OpenDatabaseToolStripButton.PerformClick(), picked, again)
            Assert.Equal({"Logbook: " & again, again}, {window.ToolStatus.Text, Settings.Book})
            Assert.NotEqual(picked, Settings.Recent1)

            ' A logbook that is gone, saved over the earlier backup: the copy fails with a message, and the earlier backup is still there.
            Settings.Book = book & ".gone"
            window.SaveFileDialog1.OverwritePrompt = False ' the user's yes to replacing it
            Assert.Equal({"DialogForm", "MessageBoxForm: Could not find file """ & Settings.Book & """"}, RunAnsweringDialogs(Sub() window.ToolStripButton6.PerformClick(), backup))
            Assert.Equal(File.ReadAllBytes(book), AppHelpers.DecompressBytes(File.ReadAllBytes(backup)))
        End Using
    End Sub

    ' A book picked from the recent list becomes the current book, moves to the top of the list and is opened.
    <Fact>
    Public Sub RecentBookIsOpenedAndMovesToTheTop()
        Dim book As String = NewLogbook(), other As String = NewLogbook()
        Settings.Recent1 = other : Settings.Recent2 = book : Settings.Recent3 = String.Empty
        Using window = NewMainWindow()
            GetType(MainForm2).GetMethod("RebuildRecentMenu", Hidden).Invoke(window, Nothing)
            Dim recent = window.FileToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem).First(Function(i) i.Text = "02 - " & book)
            RunAnsweringDialogs(Sub() recent.PerformClick())
            Assert.Equal(book, Settings.Book)
            Assert.Equal({book, other}, {Settings.Recent1, Settings.Recent2})
            Assert.Equal("Logbook: " & book, window.ToolStatus.Text)
            Assert.Equal(ConnectionState.Open, AppHelpers.GetLogbookConnection().State)

            ' A recent book that is gone: no new one is wanted, and the logbook (*.accdb) picked instead is opened.
            Dim picked As String = Path.ChangeExtension(other, ".accdb")
            File.Move(other, picked)
            GetType(MainForm2).GetMethod("RebuildRecentMenu", Hidden).Invoke(window, Nothing)
            recent = window.FileToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem).First(Function(i) i.Text = "02 - " & other)
            RunAnsweringDialogs(Sub() recent.PerformClick(), picked)
            Assert.Equal(picked, Settings.Book)
            Assert.Equal("Logbook: " & picked, window.ToolStatus.Text)
        End Using
    End Sub

    ' Check for updates and Apply update scripts read the update site at http://localhost/, served by the
    ' test: the newer version is offered (and declined), and the script that ApplyGrid.def lists is applied
    ' to the airfields file and recorded in bookStyle.
    <Fact>
    Public Sub UpdateIsOfferedAndUpdateScriptsAreApplied()
        Dim site As New Dictionary(Of String, String) From {
            {"/version.txt", "99.0.0"},
            {"/TS/ApplyGrid.def", "1;one.def"},
            {"/TS/one.def", "1;SELECT * FROM country;=;0;INSERT INTO country (des, country) VALUES ('XX','Update Land')"},
            {"/TS/two.def", "1;SELECT * FROM country;>;0;UPDATE country SET country = country || ' 2'"}}
        AppHelpers.HostAssembly = asm35
        Dim airfields As Object = AppHelpers.HostAssembly.CreateInstance("System.Data.SqlServerCe.SqlCeConnection")
        FamilyBTests.NewDatabase("airports.sql", airfields)
        AppHelpers.SetAirfieldsConnection(airfields)
        Using listener As New Net.HttpListener(), window = NewMainWindow()
            listener.Prefixes.Add("http://localhost:80/")
            listener.Start()
            Dim server As New Threading.Thread(
                Sub()
                    Try
                        Do
                            Dim context = listener.GetContext()
                            Dim body = Text.Encoding.UTF8.GetBytes(site(context.Request.Url.AbsolutePath))
                            context.Response.Close(body, False)
                        Loop
                    Catch ' the listener is stopped
                    End Try
                End Sub) With {.IsBackground = True}
            server.Start()
            Assert.Equal({"MessageBoxForm: A new version is available. Open the download page?"}, RunAnsweringDialogs(Sub() window.ObtainingUpdatesToolStripMenuItem.PerformClick()))
            Assert.StartsWith("MessageBoxForm: Applied No. 1 Script to database.", RunAnsweringDialogs(Sub() window.Far911ToolStripMenuItem.PerformClick()).Single())
            ' A later run applies only the scripts listed since.
            site("/TS/ApplyGrid.def") = "1;one.def" & vbCrLf & "2;two.def"
            Assert.StartsWith("MessageBoxForm: Applied No. 1 Script to database.", RunAnsweringDialogs(Sub() window.Far911ToolStripMenuItem.PerformClick()).Single())
            Assert.Equal({"MessageBoxForm: Not Founds Script to Apply in your Data"}, RunAnsweringDialogs(Sub() window.Far911ToolStripMenuItem.PerformClick()))
        End Using
        Assert.Equal("Update Land 2", FamilyBTests.Exec(airfields, "SELECT country FROM country WHERE des = 'XX'"))
        Assert.Equal("0,1,2", FamilyBTests.Exec(airfields, "SELECT group_concat(tId) FROM (SELECT tId FROM bookStyle ORDER BY tId)"))
    End Sub
End Class
