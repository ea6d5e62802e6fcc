Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports NetLogbook
Imports Xunit

' Family-A screens, through their own code. No licence is stored, so every test runs what an
' unlicensed user can run.
Public Class FamilyATests
    Private Shared ReadOnly Settings As NetLogbook.My.MySettings = NetLogbook.My.MySettings.GetInstance()

    ''' <summary>
    ''' A new database from a shipped schema (or, given no schema, from the DDL alone) through the data
    ''' library the program loads, made the logbook and airfields connection; sql then adds rows.
    ''' </summary>
    Private Shared Function NewDatabase(ByVal schema As String, ByVal sql As String) As Object
        If AppHelpers.HostAssembly Is Nothing Then AppHelpers.HostAssembly = Assembly.LoadFrom(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DataHost.dll"))
        Dim con As Object = AppHelpers.HostAssembly.CreateInstance("System.Data.OleDb.OleDbConnection")
        con.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Path.GetTempFileName()
        If schema <> String.Empty Then
            Query(con, File.ReadAllText(FamilyBTests.SchemaFile(schema)))
        End If
        Query(con, sql)
        AppHelpers.SetLogbookConnection(con)
        AppHelpers.SetAirfieldsConnection(con)
        Return con
    End Function

    Private Shared Function Query(ByVal con As Object, ByVal sql As String) As Object
        Dim cmd As Object = AppHelpers.HostAssembly.CreateInstance("System.Data.OleDb.OleDbCommand")
        cmd.Connection = con
        cmd.CommandText = sql
        con.Open()
        Try
            Return cmd.ExecuteScalar()
        Finally
            con.Close()
        End Try
    End Function

    ''' <summary>Lets the form's background workers finish and their completion handlers run.</summary>
    Private Shared Sub WaitFor(ByVal done As Func(Of Boolean))
        Dim giveUp As Date = Now.AddSeconds(10)
        Do Until done() OrElse Now > giveUp
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    Private Shared Function Key(form As Form, text As String) As Button
        Return form.Controls.OfType(Of Button)().First(Function(b) b.Text = text)
    End Function

    <Fact>
    Public Sub CalculatorComputesChainsAndFunctions()
        Using calc As New CalculatorForm()
            calc.Show()
            Dim display As TextBox = calc.Controls.OfType(Of TextBox)().Single()
            ' 12 + 30 * 2 = works left to right, as the keys are pressed.
            For Each k In {"1", "2", "+", "3", "0", "*", "2", "="}
                Key(calc, k).PerformClick()
            Next
            Assert.Equal("84", display.Text)
            ' A function applies to the shown value; C clears it.
            Key(calc, "sqrt").PerformClick()
            Assert.StartsWith("9.16", display.Text)
            Key(calc, "C").PerformClick()
            For Each k In {"1", ".", "5", "/", "0", ".", "5", "="}
                Key(calc, k).PerformClick()
            Next
            Assert.Equal("3", display.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ActivationRefusesAKeyAndStoresNothing()
        Dim before As Integer = Settings.UserLicenses.Count
        Using activation As New ActivationForm()
            activation.Show()
            activation.UserNameBox.Text = "Pilot"
            activation.LicenseKeyBox.Text = "AAAA-BBBB"
            activation.ValidateButton.PerformClick()
        End Using
        Assert.Equal(before, Settings.UserLicenses.Count)
        Assert.Equal(0, AppHelpers.GetLicenseLevel())
    End Sub

    ' The main window's page setup on the stand-in printer (stubs/printer.sh): the paper and orientation
    ' chosen reach the window's PrintDocument1, and the margins typed in are saved.
    <Fact>
    Public Sub PrintSetupSavesTheTypedMargins()
        Using window = MainWindowTests.NewMainWindow(), answers As New Answerer()
            answers.Actions.Enqueue(
                Sub(f)
                    Dim setup = CType(f, PrintSetupDialog)
                    setup.PaperSizeCombo.SelectedItem = "A4"
                    setup.LandscapeRadio.Checked = True
                    setup.LeftMarginBox.Text = "12"
                    setup.BottomMarginBox.Text = "9"
                    setup.OkButton.PerformClick()
                End Sub)
            window.FileItem9ToolStripMenuItem.PerformClick()
            Assert.Equal("A4", window.PrintDocument1.DefaultPageSettings.PaperSize.PaperName)
            Assert.True(window.PrintDocument1.DefaultPageSettings.Landscape)

            ' Cancel leaves the page as it was.
            answers.Actions.Enqueue(
                Sub(f)
                    Dim setup = CType(f, PrintSetupDialog)
                    setup.PortraitRadio.Checked = True
                    setup.CancelButton.PerformClick()
                End Sub)
            window.FileItem9ToolStripMenuItem.PerformClick()
            Assert.True(window.PrintDocument1.DefaultPageSettings.Landscape)
        End Using
        Assert.Equal(12, Settings.PMarginLeft)
        Assert.Equal(9, Settings.PMarginBottom)
    End Sub

    <Fact>
    Public Sub ErrorReportTextIsOneLineWithTheException()
        Using report As New SupportDialog()
            Try
                Throw New InvalidOperationException("wheels up")
            Catch ex As Exception
                report.ReportedException = ex
            End Try
            Dim body As String = CStr(GetType(SupportDialog).GetMethod("MakeExceptionBody", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(report, Nothing))
            Assert.Contains("wheels up", body)
            Assert.DoesNotContain(Environment.NewLine, body)
        End Using
    End Sub

    <Fact>
    Public Sub DateFormatDialogReturnsTheChosenOrTypedFormat()
        Using dialog As New DateFormatDialog()
            dialog.Show()
            dialog.CB_FormatSelector.SelectedIndex = 3
            dialog.BTN_OK.PerformClick()
            Assert.Equal("dd/MM/yyyy HH:mm", dialog.GetSelectedFormat())
        End Using
        Using dialog As New DateFormatDialog()
            dialog.Show()
            ' The last item is the custom entry, which opens the free-text box.
            dialog.CB_FormatSelector.SelectedIndex = dialog.CB_FormatSelector.Items.Count - 1
            Assert.True(dialog.TB_new_format.Visible)
            dialog.TB_new_format.Text = "yyyy-MM-dd"
            Assert.Equal(Date.Now.ToString("yyyy-MM-dd"), dialog.LB_Output.Text)
            dialog.BTN_OK.PerformClick()
            Assert.Equal("yyyy-MM-dd", dialog.GetSelectedFormat())
        End Using
    End Sub

    <Fact>
    Public Sub SunTimesTakesThePlacePickedInTheAirfieldDialog()
        ' The sunrise and sunset texts come from a hidden format string, so they stay empty here;
        ' the place picked through the details button is what this form can show.
        NewDatabase("airports.sql", "INSERT INTO AIRPORTS (AirfieldName, Name, LatD, LonD, Other) VALUES ('Heathrow', 'EGLL', 51.4775, -0.4614, 'NEW0001');" &
                                    "INSERT INTO AIRPORTS (AirfieldName, Name, LatD, LonD, Other) VALUES ('Gatwick', 'EGKK', 51.15, -0.19, 'NEW0002')")
        Using sun As New SunTimesForm()
            sun.Show()
            ' Load sets today's date in the picker and goes on to its starting place.
            Assert.Equal(50, sun.LatitudeInput.Degrees, 3)
            sun.DetailsButton.PerformClick()
            Using picker As EditDialog = Application.OpenForms.OfType(Of EditDialog)().Single()
                picker.SCC.Checked = True
                picker.TextBox32.Text = "EGL"
                picker.OkButton.PerformClick()
            End Using
            WaitFor(Function() Not sun.UpdateTimer.Enabled)
            Assert.Equal(51.4775, sun.LatitudeInput.Degrees, 3)
            Assert.Equal(-0.4614, sun.LongitudeInput.Degrees, 3)
            Assert.Equal("Sunrise: EGLL", sun.Text)
        End Using
    End Sub

    <Fact>
    Public Sub DateReportListsFlownLegsNewestFirst()
        NewDatabase("logbook.sql", "INSERT INTO Flights (Flight_To, Flight_Date) VALUES ('EGLL', '" & Today.AddDays(-5).ToString("yyyy-MM-dd") & "');" &
                                   "INSERT INTO Flights (Flight_To, Flight_Date) VALUES ('EGKK', '" & Today.AddDays(-1).ToString("yyyy-MM-dd") & "')")
        Using report As New DateReportForm()
            report.Show()
            report.OptionTwo.PerformClick()
            WaitFor(Function() report.ReportBox.Visible)
            Dim legs() As String = report.ReportBox.Text.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
            Assert.Equal(2, legs.Length)
            Assert.StartsWith("EGKK", legs(0))
            Assert.Contains(Today.AddDays(-1).ToString("dd/MM/yyyy"), legs(0))
            Assert.Contains("Yesterday", legs(0))
            Assert.Contains("5 days ago", legs(1))
        End Using
    End Sub

    <Fact>
    Public Sub AirfieldEditorAddsAnAirport()
        Dim con As Object = NewDatabase("airports.sql", "INSERT INTO AIRPORTS (AirfieldName, SecondName, Name, [End of RM], Location, LatD, LonD, Other) " &
                                                        "VALUES ('Heathrow', 'London', 'EGLL', 'LHR', 'LONLHR', 51.47, -0.46, 'NEW0007')")
        ' No key handed in: the editor opens on a new record, numbered after the highest key.
        AppHelpers.PickedAirfieldKey = String.Empty
        Using editor As New AirfieldEditor()
            editor.Show()
            WaitFor(Function() editor.SaveButton.Enabled)
            Assert.Equal("NEW0008", editor.KeyTextBox.Text)
            editor.NameTextBox.Text = "Gatwick"
            editor.SecondNameTextBox.Text = "London"
            editor.CodeTextBox.Text = "egkk"
            editor.LatitudeControl.Degrees = 51.15
            editor.LongitudeControl.Degrees = -0.19
            editor.SaveButton.PerformClick()
            Assert.False(editor.SaveButton.Enabled)
        End Using
        Assert.Equal("EGKK", Query(con, "SELECT Name FROM Airports WHERE AirfieldName = 'Gatwick'"))
        Assert.Equal(51.15, CDbl(Query(con, "SELECT LatD FROM Airports WHERE Other = 'NEW0008'")), 2)
    End Sub

    <Fact>
    Public Sub PersonEditorSavesANewPerson()
        Dim con As Object = NewDatabase("logbook.sql", "INSERT INTO tblPeople (txtPeople_Initial_LastName) VALUES ('A Jones')")
        ' A new name comes in from the caller (RecordEditorForm's crew lookups) through PersonKey
        ' and is added to the list of those stored.
        AppHelpers.PersonKey = "J Smith"
        Using editor As New PersonEditorForm()
            editor.Show()
            WaitFor(Function() editor.EditButton.Enabled)
            editor.EditButton.PerformClick()
            ' Edit splits "J Smith" into the two name boxes.
            Assert.Equal("J", editor.txtFam2.Text)
            Assert.Equal("Smith", editor.NameBox.Text)
            editor.CodeBox.Text = "John"
            editor.SaveButton.PerformClick()
        End Using
        Assert.Equal("John", Query(con, "SELECT txtPeople_FirstName FROM tblPeople WHERE txtPeople_Initial_LastName = 'J Smith'"))
        Assert.Equal("Smith", Query(con, "SELECT txtPeople_MiddleName FROM tblPeople WHERE txtPeople_Initial_LastName = 'J Smith'"))
    End Sub

    <Fact>
    Public Sub LicenseExpiryFormListsTheExpiryRows()
        NewDatabase("logbook.sql", "INSERT INTO AGGRPRIVS (Title, UserName, LicenceKey) VALUES ('CPL', 'Pilot', 'K1');" &
                    "INSERT INTO EXPIRY (Item, ExpiryFrom, ExpiryTo) VALUES ('Medical', '2026-01-10', '2027-01-10');" &
                    "INSERT INTO EXPIRY (Item, ExpiryFrom, ExpiryTo) VALUES ('SEP rating', '2026-02-01', '2028-02-01')")
        Using expiry As New LicenseExpiryForm()
            expiry.Show()
            WaitFor(Function() expiry.TitleTextBox.Text = "CPL")
            ' Two stored rows and the grid's blank new-row line.
            Assert.Equal(3, expiry.UserGrid.RowCount)
            Assert.Equal("Medical", expiry.UserGrid.Rows(0).Cells(0).Value)
            Assert.Equal(New Date(2027, 1, 10), CDate(expiry.UserGrid.Rows(0).Cells(2).Value))
            ' The end picker cannot go before the latest expiry date.
            Assert.Equal(New Date(2028, 2, 1), expiry.EndDatePicker.MinDate.Date)
        End Using
    End Sub

    <Fact>
    Public Sub DutyFormListsTheScheduleAroundToday()
        Dim day As String = Today.AddDays(-3).ToString("yyyy-MM-dd")
        ' The schedule is its own file, made by the DutyForm's DDL (CreateSchedDef).
        Dim con As Object = NewDatabase(String.Empty, "CREATE TABLE SchedDays (ID INTEGER PRIMARY KEY, SchedDate DATETIME, DepDateZ DATETIME, ShiftOrDay INTEGER, Note TEXT, " &
                                        "ArrDateZ DATETIME, DepFltZ TEXT, ArrFltZ TEXT, SchedNumber INTEGER, ShiftOrDayIndicator INTEGER);" &
                                        "INSERT INTO SchedDays (SchedDate, DepDateZ, ShiftOrDay, Note, ShiftOrDayIndicator) VALUES ('" & day & "', '" & day & "', 1, 'Early', 1);" &
                                        "INSERT INTO SchedDays (SchedDate, ShiftOrDay) VALUES ('" & Today.AddDays(30).ToString("yyyy-MM-dd") & "', 1)")
        Settings.LocDuty = con.DataSource
        AppHelpers.DutyDaysBefore = 7
        AppHelpers.DutyDaysAfter = 7
        Using duty As New DutyForm()
            duty.Show()
            Dim shown As DataGridViewRow = duty.DutyGrid.Rows.Cast(Of DataGridViewRow)().First(Function(r) "SHIFT".Equals(r.Cells(4).Value))
            Assert.Equal(Today.AddDays(-3).ToString("dd/MM/yyyy"), shown.Cells(1).Value)
            Assert.Equal("Early", shown.Cells(9).Value)
            ' A click on the shift day counts the days off in the seven days ending with it, as the 14 and 28-day counts do.
            duty.DutyGrid.CurrentCell = shown.Cells(1)
            GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(duty.DutyGrid, {New DataGridViewCellEventArgs(1, shown.Index)})
            Assert.StartsWith("6 Days" & Environment.NewLine, duty.SummaryLabel.Text)
        End Using
        ' Load copied the shift type into the schedule number of the flagged day.
        Assert.Equal(1L, CLng(Query(con, "SELECT SchedNumber FROM SchedDays")))
    End Sub
    <Fact>
    Public Sub ProfileFormAddsAType()
        Dim con As Object = NewDatabase("logbook.sql", "INSERT INTO Simulators (AircraftType, AircraftDescription) VALUES ('*B737', 'Boeing')")
        Using form As New ProfileForm()
            form.Show()
            Assert.Equal(1, form.DsPilotData.Tables(0).Rows.Count)
            form.txtModel.Text = " a320"
            form.txtMake.Text = "Airbus"
            form.dbOK.PerformClick()
        End Using
        Assert.Equal("Airbus", Query(con, "SELECT AircraftDescription FROM Simulators WHERE AircraftType = 'A320'"))
    End Sub
End Class
