Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports NetLogbook
Imports Xunit

''' <summary>
''' The family-B screens on logbook and airfield databases made from the shipped schema, through
''' their own handlers. An unlicensed user: the licence level stays as the program finds it.
''' </summary>
Public Class FamilyBTests

    ''' <summary>A shipped schema file, found above the test's folder.</summary>
    Friend Shared Function SchemaFile(ByVal name As String) As String
        Dim dir As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until Directory.Exists(Path.Combine(dir, "NetLogbook", "src", "Schema"))
            dir = Path.GetDirectoryName(dir.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        Return Path.Combine(dir, "NetLogbook", "src", "Schema", name)
    End Function

    ''' <summary>Points con at a new database file made from a shipped schema; returns the file.</summary>
    Friend Shared Function NewDatabase(ByVal schema As String, ByVal con As Object) As String
        Dim file As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        IO.File.WriteAllBytes(file, New Byte() {})
        If con.State = ConnectionState.Open Then con.Close()
        con.ConnectionString = "Data Source=" & file
        Exec(con, IO.File.ReadAllText(SchemaFile(schema)))
        Return file
    End Function

    ''' <summary>Runs sql on con with the values as @p0, @p1, ... and returns the first value of the result.</summary>
    Friend Shared Function Exec(ByVal con As Object, ByVal sql As String, ParamArray values() As Object) As Object
        Dim cmd As Object = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")
        cmd.Connection = con
        cmd.CommandText = sql
        For i As Integer = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, values(i))
        Next
        con.Open()
        Try
            Return cmd.ExecuteScalar()
        Finally
            con.Close()
        End Try
    End Function

    ''' <summary>A logbook with aircraft G-ABCD and Heathrow and Gatwick airfields, and these flights from Heathrow to Gatwick.</summary>
    Friend Shared Sub NewLogbook(ParamArray departures() As Date)
        NetLogbook.My.Settings.Book = NewDatabase("logbook.sql", LogEntryCon)
        NewDatabase("airports.sql", SecureCon)
        Exec(LogEntryCon, "INSERT INTO aircraft (registration, make, EngNo) VALUES ('G-ABCD', 'Piper', '1')")
        Exec(SecureCon, "INSERT INTO AIRPORTS (Ident, ICAO, IATA, FAA, AName, SName, lat, lon) VALUES ('EGLL', 'EGLL', 'LHR', '', 'London Heathrow', 'Heathrow', 51.47, -0.45)")
        Exec(SecureCon, "INSERT INTO AIRPORTS (Ident, ICAO, IATA, FAA, AName, SName, lat, lon) VALUES ('EGKK', 'EGKK', 'LGW', '', 'London Gatwick', 'Gatwick', 51.15, -0.18)")
        For Each atd As Date In departures
            Exec(LogEntryCon, "INSERT INTO log_entry (reg, p1, p2, [from], [to], FromID, ToID, atd, ata, dp1, dp1s, dp2, dd, np1, np1s, np2, nd, IFR, other, Xctry, InstD, InstN, TOday, TOnight, LAday, LAnight, App, remarks) " &
                 "VALUES ('G-ABCD', 'Self', 'A Pilot', 'Heathrow', 'Gatwick', 'EGLL', 'EGKK', @p0, @p1, 90, 0, 0, 0, 15, 0, 0, 0, 0, 0, 105, 0, 0, 1, 0, 0, 1, 'ILS', 'ok')", atd, atd.AddMinutes(105))
        Next
    End Sub

    ' Raises a protected event method (OnLeave, OnTick) the way a user or the clock would.
    Friend Shared Sub Raise(ByVal target As Object, ByVal method As String)
        target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, New Type() {GetType(EventArgs)}, Nothing).Invoke(target, New Object() {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub LogEntryStepsEditsAddsAndDeletesFlights()
        NewLogbook(New Date(2026, 1, 1, 10, 0, 0), New Date(2026, 1, 2, 10, 0, 0))
        Using answers As New Answerer(), le As New Log_Entry()
            le.Show()
            Assert.Equal("Entry 2 of 2", le.TxtNav.Text)
            le.ButBackOne.PerformClick()
            Assert.Equal("Entry 1 of 2", le.TxtNav.Text)
            Assert.Equal("Heathrow", le.TxtFrom.Text)
            Assert.Equal({"G-ABCD"}, le.CBregistration.Items.Cast(Of String).ToArray())

            ' Edit: the arrival airfield typed by its IATA code, in any case, is found and stored by ident.
            le.ButEdit.PerformClick()
            le.TxtTo.Text = "lhr"
            Raise(le.TxtTo, "OnLeave")
            Assert.Equal("Heathrow", le.TxtTo.Text)
            Raise(le.Timer1, "OnTick")
            Assert.Equal("1:45", le.LabTBS1.Text)
            le.ButUpdate.PerformClick()
            Assert.Equal("EGLL", Exec(LogEntryCon, "SELECT ToID FROM log_entry WHERE atd = @p0", New Date(2026, 1, 1, 10, 0, 0)))

            le.ButAdd.PerformClick()
            Assert.Equal("Entry 3 of 3", le.TxtNav.Text)
            le.ButUpdate.PerformClick()
            le.ButDelete.PerformClick()
            Assert.Equal(2L, CLng(Exec(LogEntryCon, "SELECT count(*) FROM log_entry")))

            ' Deleting the first of three shows the one after it; with none left, Goto has nothing to go to.
            le.ButAdd.PerformClick()
            le.ButUpdate.PerformClick()
            le.ButBackStart.PerformClick()
            le.ButDelete.PerformClick()
            Assert.Equal("Entry 1 of 2", le.TxtNav.Text)
            Assert.Equal(New Date(2026, 1, 2), le.DTPdate.Value.Date)
            le.ButDelete.PerformClick()
            le.ButDelete.PerformClick()
            answers.Actions.Enqueue(Sub(f)
                                        f.Controls.OfType(Of TextBox).First().Text = "01/01/2026"
                                        f.AcceptButton.PerformClick()
                                    End Sub)
            le.ButGoto.PerformClick()
        End Using
    End Sub

    ' Cancel drops an edit, and the screen goes on saving; a registration that is already stored ends in a message.
    <Fact>
    Public Sub LogEntryCancelsAnEditAndRefusesAStoredRegistration()
        NewLogbook(New Date(2026, 1, 1, 10, 0, 0))
        Using answers As New Answerer(), le As New Log_Entry()
            le.Show()
            le.ButEdit.PerformClick()
            le.TxtCaptain.Text = "Someone"
            le.ButCancel.PerformClick()
            Assert.Equal("Self", le.TxtCaptain.Text)
            le.ButEdit.PerformClick()
            le.TxtP2.Text = "B Pilot"
            le.ButUpdate.PerformClick()
            Assert.Equal("B Pilot", Exec(LogEntryCon, "SELECT p2 FROM log_entry"))

            le.ButEdit.PerformClick()
            answers.Actions.Enqueue(Sub(f) f.BeginInvoke(New Action(AddressOf CType(f, AddAircraft).ButOK.PerformClick)))
            le.ButAircraft.PerformClick()
            Assert.Equal({"Error"}, answers.Captions)
        End Using
        Assert.Equal(1L, CLng(Exec(LogEntryCon, "SELECT count(*) FROM aircraft")))
    End Sub

    <Fact>
    Public Sub ImportExportRoundTripsDelimitedAndXmlAndWritesBlankTemplates()
        Dim dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(dir)
        NewLogbook(New Date(2026, 1, 1, 10, 0, 0))
        Exec(LogEntryCon, "INSERT INTO sim (SimDate, make, stime, practice, Instructor, SimPartner) VALUES (@p0, 'B737', 120, 'Engine fire', 'Smith', 'Jones')", New Date(2026, 2, 1))
        Using answers As New Answerer(), form As New FrmImportExport()
            form.Show()
            For Each job In {({form.ButExDelim}, "book.csv"), ({form.ButExXML}, "book.xml"), ({form.ButBlankDelim}, "blank.csv"), ({form.ButBlankXML}, "blank.xml")}
                answers.Files.Enqueue(Path.Combine(dir, job.Item2))
                job.Item1(0).PerformClick()
            Next
            Assert.Contains("Evaluation Restriction", answers.Captions)
            Assert.Equal({"Flights", "Date,reg,p1,p2,from,FromICAO,FromIATA,FromFAA,to,ToICAO,ToIATA,ToFAA,atd,ata,dp1,dp1s,dp2,dd,np1,np1s,np2,nd,IFR,other,TOday,TOnight,LAday,LAnight,Xctry,InstD,InstN,App,remarks"},
                         File.ReadAllLines(Path.Combine(dir, "blank.csv")).Take(2).ToArray())
            Dim blank As New DataSet()
            blank.ReadXml(Path.Combine(dir, "blank.xml"))
            Assert.Equal({"Flights", "Simulator", "Aircraft"}, blank.Tables.Cast(Of DataTable).Select(Function(t) t.TableName).ToArray())

            ' Its own exports go back into an empty logbook.
            NewDatabase("logbook.sql", LogEntryCon)
            answers.Files.Enqueue(Path.Combine(dir, "book.csv"))
            form.ButIMdelim.PerformClick()
            answers.Files.Enqueue(Path.Combine(dir, "book.xml"))
            form.ButimXML.PerformClick()
        End Using
        Assert.Equal(2L, CLng(Exec(LogEntryCon, "SELECT count(*) FROM log_entry WHERE FromID = 'EGLL' AND ToID = 'EGKK' AND dp1 = 90 AND np1 = 15 AND LAnight = 1 AND ata = @p0", New Date(2026, 1, 1, 11, 45, 0))))
        Assert.Equal(2L, CLng(Exec(LogEntryCon, "SELECT count(*) FROM sim WHERE stime = 120 AND practice = 'Engine fire'")))
        Assert.Equal(1L, CLng(Exec(LogEntryCon, "SELECT count(*) FROM aircraft")))
    End Sub
    ' Shows a form and lets its Shown handler run.
    Friend Shared Sub ShowNow(ByVal f As Form)
        f.Show()
        For i As Integer = 1 To 5
            Application.DoEvents()
        Next
    End Sub

    <Fact>
    Public Sub ReportsTotalTheKnownFlights()
        NewLogbook(New Date(2026, 1, 1, 10, 0, 0), New Date(2026, 1, 2, 10, 0, 0))
        Using answers As New Answerer(), page As New LogPage(), totals As New Totals(), graphs As New Graphs(), flown As New LFlown()
            ShowNow(page)
            Assert.Equal("01/02/2026", page.FGlogpage.Rows(3).Cells(0).Value)
            Assert.Equal("3:00", page.FGlogpage.Rows(5).Cells(9).Value)
            Assert.Equal("3:30", page.FGlogpage.Rows(6).Cells(1).Value)

            ShowNow(totals)
            totals.ButTotal.PerformClick()
            Dim rows = totals.FGTotal.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell).Take(7).Select(Function(c) c.Value & ""))).ToList()
            Assert.Contains("Piper|G-ABCD|3:00|0:00|0:00|0:00|3:00", rows)
            ' A period without flights ends in a message and leaves the grid shown.
            totals.RadL7.Checked = True
            totals.ButTotal.PerformClick()
            Assert.Contains("No Entries", answers.Captions)
            Assert.True(totals.FGTotal.Visible)

            ShowNow(graphs)
            Assert.Equal(3.0, CDbl(graphs.FGrid.Rows(0).Cells(12).Value), 1)

            ShowNow(flown)
            Assert.StartsWith("Piper" & vbTab, flown.RtxtLFlown.Text)
            flown.RadType.PerformClick()
            Assert.StartsWith("Piper" & vbTab, flown.RtxtLFlown.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SimPageAndCoverShowTheirRows()
        NewLogbook()
        Exec(LogEntryCon, "INSERT INTO sim (SimDate, make, stime, practice, Instructor, SimPartner) VALUES (@p0, 'B737', 120, 'Engine fire', 'Smith', 'Jones')", New Date(2026, 2, 1))
        Exec(LogEntryCon, "INSERT INTO personal (title, username, full_name, licence_no) VALUES ('Pilot Logbook', 'A Pilot', 'A Pilot', 'L123')")
        Exec(LogEntryCon, "INSERT INTO expiry (expiry_item, last_date, expiry_date) VALUES ('Medical', @p0, @p1)", New Date(2026, 1, 1), New Date(2027, 1, 1))
        Using answers As New Answerer(), sims As New SimPage(), cover As New Cover()
            ShowNow(sims)
            Assert.Equal({"B737", "2:00", "Engine fire"}, {sims.FGSimPage.Rows(0).Cells(1).Value, sims.FGSimPage.Rows(0).Cells(2).Value, sims.FGSimPage.Rows(0).Cells(3).Value})
            ShowNow(cover)
            Assert.Equal("Pilot Logbook", cover.TxtTitle.Text)
            Assert.Equal("Medical", cover.ExpiryDGV.Rows(0).Cells(0).Value)
        End Using
    End Sub

    <Fact>
    Public Sub FindListsTheFlightsOfARegistrationWithTheirAirfields()
        NewLogbook(New Date(2026, 1, 1, 10, 0, 0), New Date(2026, 1, 2, 10, 0, 0))
        Using answers As New Answerer(), find As New Find()
            ShowNow(find)
            find.ListSelected.Items.Clear()
            find.ListSelected.Items.AddRange({"Registration", "Departure ICAO", "Destination Name"})
            find.CbField1.Text = "Registration"
            find.CbComp1.Text = "="
            find.TxtValue1.Text = "G-ABCD"
            find.ButGenerate.PerformClick()
            Assert.Equal(2, find.dgDetails.RowCount)
            Assert.Equal({"G-ABCD", "EGLL", "London Gatwick"}, find.dgDetails.Rows(0).Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value & "").ToArray())
            Assert.Equal("03:00", find.FGTotal.Rows(0).Cells(0).Value)
            ' A flight from an airfield that no code matched (stored without an ident) is listed too.
            Exec(LogEntryCon, "UPDATE log_entry SET FromID = ''")
            find.ButGenerate.PerformClick()
            Assert.Equal(2, find.dgDetails.RowCount)
        End Using
    End Sub

    <Fact>
    Public Sub CloneDialogReturnsTheChosenAndNewRegistrations()
        NewLogbook()
        Using answers As New Answerer(), dlg As New CloneDlg()
            answers.Actions.Enqueue(Sub(f)
                                        Dim clone As CloneDlg = f
                                        clone.CBreg.SelectedIndex = 0
                                        clone.OK_Button.PerformClick()
                                    End Sub)
            Dim chosen As String = "", newReg As String = "G-NEWW"
            Assert.Equal(DialogResult.OK, dlg.ShowDialog(chosen, newReg))
            Assert.Equal("G-ABCD", chosen)
            Assert.Equal("Piper", dlg.LabMake.Text)
            Assert.Equal("G-NEWW", newReg)
        End Using
    End Sub

    <Fact>
    Public Sub AirfieldSelectorFindsAnAirfieldByIataCode()
        NewLogbook()
        Using answers As New Answerer(), selector As New AirfieldSelector()
            ShowNow(selector)
            selector.RadIATA.PerformClick()
            selector.Txt.Text = "LGW"
            Assert.Equal("London Gatwick", selector.LabName.Text)
            selector.ButOK.PerformClick()
        End Using
        Assert.Equal("EGKK", gafldID)
        Assert.Equal("Gatwick", gSname)
    End Sub

    ' An airfield added through the selector's editor is the one picked when the editor closes.
    <Fact>
    Public Sub AirfieldSelectorPicksTheAirfieldItsEditorAdds()
        NewLogbook()
        If AppHelpers.HostAssembly Is Nothing Then AppHelpers.HostAssembly = Assembly.LoadFrom(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DataHost.dll"))
        AppHelpers.SetAirfieldsConnection(AppHelpers.HostAssembly.CreateInstance("System.Data.OleDb.OleDbConnection"))
        AppHelpers.GetAirfieldsConnection().ConnectionString = SecureCon.ConnectionString
        Using answers As New Answerer(), selector As New AirfieldSelector()
            ShowNow(selector)
            answers.Actions.Enqueue(Sub(f)
                                        Dim editor As AirfieldEditor = f
                                        Do Until editor.SaveButton.Enabled
                                            Application.DoEvents()
                                        Loop
                                        editor.NameTextBox.Text = "Edinburgh"
                                        editor.SecondNameTextBox.Text = "Turnhouse"
                                        editor.CodeTextBox.Text = "EGPH"
                                        editor.LatitudeControl.Degrees = 55.95
                                        editor.SaveButton.PerformClick()
                                        editor.Close()
                                    End Sub)
            selector.ButAdd.PerformClick()
        End Using
        Assert.Equal("NEW0001", gafldID)
    End Sub

    <Fact>
    Public Sub ValidateMendsTimesAndListsUnknownAircraft()
        NewLogbook(New Date(2026, 1, 1, 23, 0, 0))
        Exec(LogEntryCon, "UPDATE log_entry SET ata = @p0, reg = 'g-wxyz'", New Date(2026, 1, 1, 1, 0, 0))
        Using answers As New Answerer(), validate As New Validate()
            ShowNow(validate)
            validate.ButValidate.PerformClick()
            Assert.Contains("Missing Aircraft Reg :G-WXYZ", validate.TxtErrorList.Text)
            Assert.Equal("Close", validate.ButValidate.Text)
        End Using
        Assert.Equal(New Date(2026, 1, 2, 1, 0, 0), CDate(Exec(LogEntryCon, "SELECT ata FROM log_entry")))
    End Sub
    ' The screens nothing in the program opens, shown on a logbook: they load without an error.
    ' (PrintPageSetup lists the stand-in printer's paper, stubs/printer.sh.)
    <Fact>
    Public Sub UnopenedScreensLoad()
        NewLogbook(New Date(2026, 1, 1, 10, 0, 0))
        Dim errors As New List(Of String)
        Dim handler As Threading.ThreadExceptionEventHandler = Sub(o, ev) errors.Add(ev.Exception.ToString())
        AddHandler Application.ThreadException, handler
        Try
            Using answers As New Answerer()
                For Each f As Form In New Form() {New About(), New Registration(), New Sunrise(), New PrintSelector(), New ImportPPC(), New PrintPageSetup()}
                    ShowNow(f)
                    f.Dispose()
                Next
            End Using
        Finally
            RemoveHandler Application.ThreadException, handler
        End Try
        Assert.Equal("", String.Join(vbLf & vbLf, errors))
    End Sub

    ' An unlicensed user exports at most 20 flights.
    <Fact>
    Public Sub EvaluationExportStopsAtTwentyFlights()
        Dim file As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        NewLogbook(Enumerable.Range(0, 21).Select(Function(d) New Date(2026, 1, 1, 10, 0, 0).AddDays(d)).ToArray())
        Using answers As New Answerer(), form As New FrmImportExport()
            ShowNow(form)
            answers.Files.Enqueue(file)
            form.ButExDelim.PerformClick()
        End Using
        Dim lines As String() = IO.File.ReadAllLines(file)
        Assert.Equal(20, Array.IndexOf(lines, "Simulator") - 2)
    End Sub

    ' A code that is not the user's licence is refused and nothing is stored.
    <Fact>
    Public Sub RegistrationRefusesAnActivationCode()
        Dim before As Integer = NetLogbook.My.Settings.UserLicenses.Count
        Using reg As New Registration()
            ShowNow(reg)
            reg.txtName.Text = "A Pilot"
            reg.txtActCode.Text = "QUJDREVGR0g="
            reg.ButValidate.PerformClick()
            Assert.DoesNotContain("PASSED", reg.LabResult.Text)
            Assert.Equal("Validate", reg.ButValidate.Text)
        End Using
        Assert.Equal(before, NetLogbook.My.Settings.UserLicenses.Count)
        Assert.Equal(RegistrationStatusIs.Unregistered, RegistrationStatus())
    End Sub

    ' Find asks for display columns before it queries; an airfield typed that no code matches keeps its text and has no ident.
    <Fact>
    Public Sub FindWantsColumnsAndUnknownAirfieldsGetNoIdent()
        NewLogbook(New Date(2026, 1, 1, 10, 0, 0))
        Using answers As New Answerer(), find As New Find()
            ShowNow(find)
            find.ListSelected.Items.Clear()
            find.ButGenerate.PerformClick()
            Assert.Contains("Error", answers.Captions)
            Assert.Equal(0, find.dgDetails.RowCount)

        End Using
        Using le As New Log_Entry()
            le.Show()
            le.MatchAfld("Nowhere")
            Assert.Equal("Nowhere", gSname)
            Assert.Equal("", gafldID)
        End Using
    End Sub
End Class

''' <summary>
''' Answers the modal dialogs a screen opens: a message box with Yes (or OK), a file dialog with the
''' next file queued, another form with the next action queued, or else by closing it. It keeps the captions of the message boxes.
''' </summary>
Friend Class Answerer
    Implements IDisposable

    Public ReadOnly Files As New Queue(Of String)
    Public ReadOnly Captions As New List(Of String)
    Public ReadOnly Actions As New Queue(Of Action(Of Form))
    Private WithEvents Clock As New Timer With {.Interval = 50, .Enabled = True}

    Private Sub Clock_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Clock.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Modal Then Continue For
            Dim buttons = f.Controls.OfType(Of Button).ToDictionary(Function(b) b.Text)
            If f.GetType().Name = "MessageBoxForm" Then
                Captions.Add(f.Text)
                If buttons.ContainsKey("Yes") Then buttons("Yes").PerformClick() Else buttons.Values.First().PerformClick()
            ElseIf Files.Count > 0 Then
                Dim name As ComboBox = f.Controls.OfType(Of ComboBox).Where(Function(c) c.GetType() Is GetType(ComboBox)).Last()
                name.Text = Files.Dequeue()
                If buttons.ContainsKey("Save") Then buttons("Save").PerformClick() Else buttons("Open").PerformClick()
            ElseIf f.GetType().Name <> "DialogForm" Then
                If Actions.Count > 0 Then Actions.Dequeue()(f) Else f.Close()
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Clock.Dispose()
    End Sub
End Class
