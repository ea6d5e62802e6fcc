Imports System.Drawing
Imports System.Drawing.Printing
Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports NetLogbook
Imports NPOI.SS.UserModel
Imports NPOI.XSSF.UserModel
Imports Xunit

' Jobs that reach outside programs or Windows calls, run through their stand-ins (stubs/) or mends.
Public Class OutsideTests
    Private Shared Function NewFolder() As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(dir)
        Return dir
    End Function

    ' Printing adjusts a page's margins for the printer before drawing the page. Here no printer offset can be
    ' read, so the margins stay as set and the page can still be drawn on.
    <Fact>
    Public Sub PrintPageKeepsItsMarginsAndCanBeDrawn()
        Using page As New Bitmap(850, 1100), graphics As Graphics = Graphics.FromImage(page)
            Dim margins As New Margins(100, 90, 80, 70)
            PrintMarginHelper.AdjustMargins(margins, graphics)
            Assert.Equal(New Margins(100, 90, 80, 70), margins)
            graphics.DrawString("Page", SystemFonts.DefaultFont, Brushes.Black, margins.Left, margins.Top)
        End Using
    End Sub

    ' The export fills a workbook that has the Flights, Simulator and Aircraft sheets (the program's own
    ' template maker stops at a hidden name) and saves it under the chosen name.
    <Fact>
    Public Sub ExcelExportWritesTheFlightsIntoTheChosenWorkbook()
        Dim file As String = Path.Combine(NewFolder(), "book.xlsx")
        Dim template As New XSSFWorkbook()
        For Each name As String In {"Flights", "Simulator", "Aircraft"}
            template.CreateSheet(name)
        Next
        Using stream As FileStream = IO.File.Create(file)
            template.Write(stream)
        End Using
        FamilyBTests.NewLogbook(New Date(2026, 1, 1, 10, 0, 0))
        FamilyBTests.Exec(LogEntryCon, "INSERT INTO aircraft (registration, make, EngNo, MTOM, Press) VALUES ('G-WXYZ', 'Beech', 2, 5700, 1)")
        Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
        Using answers As New Answerer(), form As New FrmImportExport()
            form.Show()
            answers.Files.Enqueue(file)
            form.ButExportXLS.PerformClick()
            ' The export works in the invariant culture and gives the user's back when it is done.
            Dim after As String = Threading.Thread.CurrentThread.CurrentCulture.Name
            Threading.Thread.CurrentThread.CurrentCulture = culture
            Assert.Equal("en-GB", after)
            Using stream As FileStream = IO.File.OpenRead(file)
                Dim sheets As IWorkbook = WorkbookFactory.Create(stream)
                Dim flight As IRow = sheets.GetSheet("Flights").GetRow(1)
                Assert.Equal({"G-ABCD", "EGLL", "LHR", "10:00", "11:45", "1:30"},
                             {1, 5, 6, 12, 13, 14}.Select(Function(c) flight.GetCell(c).StringCellValue).ToArray())
                Assert.Equal(5700, sheets.GetSheet("Aircraft").GetRow(2).GetCell(7).NumericCellValue)
            End Using

            ' Every aircraft goes back into an empty logbook.
            FamilyBTests.NewDatabase("logbook.sql", LogEntryCon)
            answers.Files.Enqueue(file)
            form.ButImportXLS.PerformClick()
        End Using
        Assert.Equal(1L, CLng(FamilyBTests.Exec(LogEntryCon, "SELECT count(*) FROM aircraft WHERE registration = 'G-WXYZ' AND EngNo = 2 AND MTOM = 5700 AND Press = 1")))
        Assert.Equal(2L, CLng(FamilyBTests.Exec(LogEntryCon, "SELECT count(*) FROM aircraft")))
    End Sub

    ' The calendar the Outlook stand-in keeps, emptied and given one entry of the user's own.
    Private Shared Function Calendar() As Object
        Dim items As Object = CreateObject("Outlook.Application").GetNamespace("MAPI").GetDefaultFolder(9).Items
        For i As Integer = items.Count To 1 Step -1
            items.Item(i).Delete()
        Next
        Dim own As Object = CreateObject("Outlook.Application").CreateItem(1)
        own.Subject = "Dentist"
        own.Save()
        Return items
    End Function

    ' Runs a screen's calendar sync twice on one expiry row (item, from, to).
    Private Shared Sub SyncTwice(form As Form, grid As DataGridView, sync As String)
        grid.ColumnCount = 3
        grid.Rows.Add("Medical", New Date(2026, 1, 1), New Date(2027, 6, 30))
        Using answers As New Answerer()
            form.GetType().GetMethod(sync, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form, Nothing)
            form.GetType().GetMethod(sync, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form, Nothing)
            Assert.Empty(answers.Captions)
        End Using
    End Sub

    ' A second sync replaces the first one's appointment and leaves the user's own entry.
    <Fact>
    Public Sub LicenceExpirySyncKeepsOneAppointmentAnItem()
        Dim items As Object = Calendar()
        Using form As New LicenseExpiryForm()
            SyncTwice(form, form.UserGrid, "SyncExpiryDatesToCalendar")
        End Using
        Assert.Equal(2, items.Count)
        Assert.Equal("Licence expiry: Medical.", items.Item(2).Subject)
        Assert.Equal(New Date(2027, 6, 30), items.Item(2).Start)
        Assert.True(items.Item(2).AllDayEvent)
    End Sub

    <Fact>
    Public Sub CoverSyncKeepsOneReminderAnItem()
        Dim items As Object = Calendar()
        Using form As New Cover()
            SyncTwice(form, form.ExpiryDGV, "SyncOutlook")
        End Using
        Assert.Equal(2, items.Count)
        Assert.EndsWith(" 'Medical' Expiry Warning", CStr(items.Item(2).Subject))
        Assert.Equal(New Date(2027, 6, 30), items.Item(2).Start)
        Assert.True(items.Item(2).ReminderSet)
    End Sub

    ' The device is the folder of the DeviceFolder setting: its flight is listed, imported into the
    ' logbook and, on closing, taken off the device's own file.
    <Fact>
    Public Sub PocketPcImportMovesTheDeviceFlightIntoTheLogbook()
        Dim device As String = NewFolder()
        Directory.CreateDirectory(Path.Combine(device, "My Documents"))
        NetLogbook.My.Settings.DeviceFolder = device
        Dim deviceBook As Object = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeConnection")
        deviceBook.ConnectionString = "Data Source=" & Path.Combine(device, "My Documents", "Xlogbook.sdf")
        IO.File.WriteAllBytes(Path.Combine(device, "My Documents", "Xlogbook.sdf"), New Byte() {})
        FamilyBTests.Exec(deviceBook, "CREATE TABLE book (id INTEGER PRIMARY KEY, atd DATETIME, reg NVARCHAR(10), afrom NVARCHAR(20), ato NVARCHAR(20), ata DATETIME, " &
            "P1 NVARCHAR(30), P2 NVARCHAR(30), remarks NVARCHAR(100), app NVARCHAR(10), dp1 INT, dp1s INT, dp2 INT, dd INT, np1 INT, np1s INT, np2 INT, nd INT, IFR INT, other INT, " &
            "today SMALLINT, tonight SMALLINT, laday SMALLINT, lanight SMALLINT, xctry BIT, instd INT, instn INT, ap1 BIT, ap1s BIT, ap2 BIT, ad BIT, ai BIT)")
        ' Arrival equals departure: no flight time for the entry screen to work out.
        FamilyBTests.Exec(deviceBook, "INSERT INTO book VALUES (7, @p0, 'g-abcd', 'EGLL', 'EGKK', @p0, 'self', 'a pilot', 'from the device', 'ILS', " &
            "0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 1, 0, 1, 0, 0, 0, 0, 0, 0, 0, 0, 0)", New Date(2026, 3, 5, 8, 30, 0))
        FamilyBTests.NewLogbook()
        Using answers As New Answerer()
            Using import As New ImportPPC()
                import.Show()
                Dim giveUp As Date = Now.AddSeconds(10)
                Do Until import.Listflts.Items.Count > 0 OrElse Now > giveUp
                    Application.DoEvents()
                Loop
                Assert.Equal({"05 Mar 26 G-ABCD EGLL EGKK 08:30 08:30"}, import.Listflts.Items.Cast(Of String).ToArray())
                import.Listflts.SelectedIndex = 0
                import.ButImport.PerformClick()
                Assert.Equal(0, import.Listflts.Items.Count)
                import.Close()
            End Using
            For Each entry As Form In Application.OpenForms.OfType(Of Log_Entry).ToList()
                entry.Close()
            Next
        End Using
        Assert.Equal("from the device", FamilyBTests.Exec(LogEntryCon, "SELECT remarks FROM log_entry WHERE reg = 'G-ABCD' AND FromID = 'EGLL' AND ToID = 'EGKK'"))
        Assert.Equal(0L, CLng(FamilyBTests.Exec(deviceBook, "SELECT count(*) FROM book")))
    End Sub
End Class
