' Checks and repairs a logbook database file (.lbk) through SQL Server Compact objects that are
' created by type name with asm35. Validate_Load builds the adapters and commands and takes the
' file path from settings, and ButOpen can replace that path. ButValidate, which TimerAutoStart
' can also click once, runs everything in a fixed order: engine upgrade, verify, repair and
' compact; then user airfield cleanup, uppercase registrations, airfield IDs, arrival dates,
' airfield names and unknown aircraft. DsLog_Entry1 is refilled after each change so later rows
' see earlier edits. Problems left for the user collect in TxtErrorList, and the form closes
' itself only when that list ends up empty.
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.IO
Imports System.Security.Permissions


Public Class Validate

    ''' <summary>
    ''' These are declared without a type, so they are Object and every call on them is late-bound;
    ''' Validate_Load fills them with SQL CE adapters, commands and a command builder.
    ''' </summary>
    Private airportsCB
    Private OleDbDAbook
    Private SelectBookCom
    Private sqlCeDaAirports
    Private SelectAirportsCom
    Private OleDbDAaircraft
    Private SelectAircraftCom
    Private sqlcedbCom


    ''' <summary>
    ''' Stores the window position so that Validate_Load can put the form back in the same place
    ''' next time.
    ''' </summary>
    Private Sub Validate_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        My.Settings.ValidateLocation = Me.Location
        My.Settings.Save()


    End Sub


    ''' <summary>
    ''' Path of the logbook file to validate; it starts from My.Settings.Book and ButOpen can change
    ''' it.
    ''' </summary>
    Private loc As String
    Private Sub Validate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = My.Settings.ValidateLocation
        ' Every SQL CE object is made from its type name at run time rather than referenced
        ' directly, which is why the fields above carry no types.
        airportsCB = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommandBuilder")
        OleDbDAbook = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeDataAdapter")
        SelectBookCom = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")
        sqlCeDaAirports = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeDataAdapter")
        SelectAirportsCom = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")
        OleDbDAaircraft = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeDataAdapter")
    
        SelectAircraftCom = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")
        sqlcedbCom = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")

        SelectBookCom = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")
        ' The book adapter reads every log_entry column; ButValidate later reuses this same
        ' command for an UPDATE and then for "select * from log_entry".
        SelectBookCom.CommandText = "SELECT App, ata, atd, dd, dp1, dp1s, dp2, [from], FromID, ID, IFR, InstD, InstN, LAday, LAnight, nd, np1, np1s, np2, other, p1, p2, reg, remarks, [to], TOday, ToID, TOnight, Xctry FROM log_entry"
        OleDbDAbook.SelectCommand = SelectBookCom

        SelectAirportsCom = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")
        SelectAirportsCom.CommandText = "SELECT FAA, IATA, ICAO, Ident, lat, lon, AName, SName FROM AIRPORTS"
        sqlCeDaAirports.SelectCommand = SelectAirportsCom
        SelectAircraftCom = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")
        SelectAircraftCom.CommandText = "SELECT Category, Class, Crew, EngModel, EngNo, EngSize, EngType, Instruments, make, MTOM, Press, Prop, registration, UC, Use, WingNo, WingPosn, WingShape FROM aircraft"

        loc = My.Settings.Book

        ' Binding the builder to the airports adapter lets it generate the adapter's insert,
        ' update and delete commands from the select.
        airportsCB.DataAdapter = sqlCeDaAirports
        SBar.Text = loc
    End Sub

    Private Sub ButOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButOpen.Click

        OpenFD.InitialDirectory = loc
        OpenFD.DefaultExt = "lbk"
        OpenFD.Filter = "*.lbk|*.lbk"
        OpenFD.ShowDialog()
        ' A file name that is blank or only spaces leaves loc and the status bar unchanged.
        If OpenFD.FileName.Trim <> "" Then
            loc = OpenFD.FileName
            SBar.Text = loc
        End If

    End Sub

    Private Sub ButValidate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButValidate.Click
        Dim Reason As Integer
        Dim rFIELD As String
        Dim DT As DateTime

        Dim newloc, pasc As String
        Dim Constr As String

        Dim Sct As Long

        ' After a run that left errors the button reads "Close", so a second click only closes the
        ' form.
        If ButValidate.Text = "Close" Then
            Me.Close()
            Exit Sub
        End If

        ' Both buttons stay disabled for the whole run, because DoEvents and the modal dialogs
        ' below process user input and a second click could otherwise start the run again.
        ButOpen.Enabled = False
        ButValidate.Enabled = False

        pasc = ""
        If usePassword Then pasc = InputBox("Password", "Enter Logbook Password")

        newloc = loc
        ' The password is placed between single quotes in the connection string; when usePassword
        ' is off it is empty.
        Constr = "Data Source=" & newloc & "; " & "Persist Security Info=False; Password='" & pasc & "';"
        Dim ceEngine = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeEngine")
        ceEngine.LocalConnectionString = Constr
        Try
            ' Upgrade failures are ignored, so a file that cannot be or need not be upgraded still
            ' goes on to Verify.
            ceEngine.Upgrade()
        Catch
        End Try

        ' Repair is escalated in steps: it first tries to recover every possible row, and only if
        ' Verify still fails does it delete corrupted rows.
        If False = ceEngine.Verify Then
            ceEngine.Repair(Nothing, ceEngine.RepairOption.RecoverAllPossibleRows)
        End If

        If False = ceEngine.Verify Then
            ceEngine.Repair(Nothing, ceEngine.RepairOption.DeleteCorruptedRows)
        End If

        Try
            ceEngine.Compact(Constr)
            ceEngine.Dispose()
        Catch
        End Try
        Try
            ' Deletes the .log file that sits next to the database and shares its base name, for
            ' example C:\Books\my.lbk gives C:\Books\my.log; a missing file is ignored.
            System.IO.File.Delete(Path.GetDirectoryName(newloc) & "\" & _
                      Path.GetFileNameWithoutExtension(newloc) & ".log")
        Catch
        End Try

        TxtErrorList.Text = ""
        TxtErrorList.Refresh()
        LabTask.Text = "Checking User Airfields.."
        Me.Refresh()
        Application.DoEvents()
        ' sqlCeDaAirports.SelectCommand is SelectAirportsCom, so the airport statements below all
        ' run on SecureCon rather than on the logbook connection made later.
        sqlCeDaAirports.SelectCommand.Connection = SecureCon
        PBar.Maximum = 100
        PBar.Value = 0

        ' Removes user airfields, those whose Ident starts with usr, that hold no data at all:
        ' zero coordinates and blank or null ICAO, IATA, FAA and short name.
        SelectAirportsCom.CommandText = "DELETE FROM [AIRPORTS] WHERE [Ident] like 'usr%' AND lat=0 AND lon=0 AND (ltrim([ICAO]) ='' OR [ICAO] is null) AND (ltrim([IATA])='' OR [IATA] is null) AND (ltrim([FAA]) ='' OR [FAA] is null) AND (ltrim([SName]) ='' OR [SName] is null)"
        Try
            SecureCon.open()
            SelectAirportsCom.ExecuteNonQuery()
        Catch ex As Exception

        Finally
            SecureCon.close()
        End Try


        PBar.Value = 50
        PBar.Refresh()

        ' Only user airfields have their codes forced to upper case; other airport rows are left
        ' as they are.
        SelectAirportsCom.CommandText = "UPDATE [AIRPORTS] SET [ICAO] =upper([ICAO]), [IATA] =upper([iata]), [FAA] =upper([FAA] ) WHERE [Ident] like 'usr%'"
        Try
            SecureCon.open()
            SelectAirportsCom.ExecuteNonQuery()
        Catch ex As Exception

        Finally
            SecureCon.close()
        End Try

        PBar.Value = 100
        Me.Refresh()
        Try
            ' Lists user airfields that still have no ICAO code so the user can add one; these
            ' lines make the error list non-empty, which keeps the form open at the end.
            SelectAirportsCom.CommandText = "SELECT [AName], [SName], [IATA], [FAA] FROM [AIRPORTS] WHERE [Ident] like 'USR%' AND (ltrim([ICAO]) ='' OR [ICAO] is null)"
            DSairports1.Clear()
            sqlCeDaAirports.Fill(DSairports1)

            If DSairports1.Tables(0).Rows.Count > 0 Then
                TxtErrorList.Text = "Please add at least the ICAO country code. For example: United Kingdom use 'EG', USA use 'K'" + vbCrLf + "For the following airfields:" + vbCrLf
                For Sct = 0 To DSairports1.Tables(0).Rows.Count - 1
                    TxtErrorList.Text += vbCrLf
                    ' Each listed airfield appears as "Name (Short)IATA<tab>FAA<tab>" on a line of
                    ' its own.
                    TxtErrorList.Text += DSairports1.Tables(0).Rows(Sct).Item(0) & " (" ' Airport Name
                    TxtErrorList.Text += DSairports1.Tables(0).Rows(Sct).Item(1) & ")" ' Airport Short Name
                    TxtErrorList.Text += DSairports1.Tables(0).Rows(Sct).Item(2) & Chr(9) ' Airport IATA Code
                    TxtErrorList.Text += DSairports1.Tables(0).Rows(Sct).Item(3) & Chr(9) ' Airport FAA Code
                Next Sct
            End If
        Catch
        End Try

        PBar.Visible = True

        Dim cn = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeConnection")
        cn.ConnectionString = Constr
        DsLog_Entry1.Clear()
        ' The log_entry work uses its own connection cn built from Constr, opened and closed
        ' around each single statement.
        OleDbDAbook.SelectCommand.Connection = cn


        ' Registrations are uppercased except for the generic class entries that begin with Single
        ' or Multi, so that they still match the exact labels tested in the aircraft check.
        OleDbDAbook.SelectCommand.CommandText = "UPDATE [log_entry] SET [reg] =upper([reg]) WHERE [reg]  not like 'Single%' and [reg] not like 'Multi%'"

        Try
            cn.open()
            OleDbDAbook.SelectCommand.ExecuteNonQuery()
        Catch ex As Exception

        Finally
            cn.close()
        End Try

        OleDbDAbook.SelectCommand.CommandText = "select * from log_entry"
        OleDbDAbook.Fill(DsLog_Entry1)

        Dim addAF As New NetLogbook.AirfieldSelector
        ' rc is counted once; the refills inside the loop only update rows, so the row count stays
        ' the same.
        Dim rc, rcSct As Int32

        rc = DsLog_Entry1.Tables(0).Rows.Count
        PBar.Maximum = rc
        LabTask.Text = "Recognising Airfields"
        LabTask.Refresh()


        rcSct = 0
        Do While rcSct < rc
            'From
            If Trim(DsLog_Entry1.Tables(0).Rows(rcSct).Item("FromID") & "") = "" Then
                If Trim(DsLog_Entry1.Tables(0).Rows(rcSct).Item("From") & "") <> "" Then
                    rFIELD = Trim(DsLog_Entry1.Tables(0).Rows(rcSct).Item("From") & "")
                    addAF.RadName.Checked = True
                    addAF.Txt.Text = rFIELD
                    addAF.Text = "Search for :- " & rFIELD
                    ' The airfield picker opens as a modal search for the name, and whatever
                    ' gafldID holds after it closes becomes the ID to store.
                    addAF.ShowDialog()


                    ' One choice is written to every row that has this name, both as From and as
                    ' To, so each name is asked about only once; if the stored ID is empty, later
                    ' rows with the same name will prompt again.
                    sqlcedbCom.CommandText = "update log_entry set FromID=@id where [from] = @field"
                    sqlcedbCom.Parameters.AddWithValue("@id", gafldID & "")
                    sqlcedbCom.Parameters.AddWithValue("@field", rFIELD)
                    sqlcedbCom.CommandType = CommandType.Text
                    sqlcedbCom.Connection = cn
                    cn.Open()
                    Reason = sqlcedbCom.ExecuteNonQuery()
                    cn.Close()
                    sqlcedbCom.Parameters.Clear()

                    sqlcedbCom.CommandText = "update log_entry set ToID=@id where [to] = @field"
                    sqlcedbCom.Parameters.AddWithValue("@id", gafldID & "")
                    sqlcedbCom.Parameters.AddWithValue("@field", rFIELD)
                    sqlcedbCom.CommandType = CommandType.Text
                    sqlcedbCom.Connection = cn
                    cn.Open()
                    Reason = sqlcedbCom.ExecuteNonQuery()
                    cn.Close()
                    sqlcedbCom.Parameters.Clear()

                    DsLog_Entry1.Clear()
                    ' The data set is refilled so that the checks on later rows see the IDs just
                    ' written.
                    OleDbDAbook.Fill(DsLog_Entry1)

                End If
            End If

            If Trim(DsLog_Entry1.Tables(0).Rows(rcSct).Item("ToID") & "") = "" Then
                If Trim(DsLog_Entry1.Tables(0).Rows(rcSct).Item("To") & "") <> "" Then
                    rFIELD = Trim(DsLog_Entry1.Tables(0).Rows(rcSct).Item("To") & "")
                    addAF.RadName.Checked = True
                    addAF.Txt.Text = rFIELD
                    addAF.Text = "Search for :- " & rFIELD
                    ' The same picker and the same pair of updates as the From case, so a To name
                    ' also fills matching From columns.
                    addAF.ShowDialog()


                    sqlcedbCom.CommandText = "update log_entry set FromID=@id where [from] = @field"
                    sqlcedbCom.Parameters.AddWithValue("@id", gafldID & "")
                    sqlcedbCom.Parameters.AddWithValue("@field", rFIELD)
                    sqlcedbCom.CommandType = CommandType.Text
                    sqlcedbCom.Connection = cn
                    cn.Open()
                    Reason = sqlcedbCom.ExecuteNonQuery()
                    cn.Close()
                    sqlcedbCom.Parameters.Clear()

                    sqlcedbCom.CommandText = "update log_entry set ToID=@id where [to] = @field"
                    sqlcedbCom.Parameters.AddWithValue("@id", gafldID & "")
                    sqlcedbCom.Parameters.AddWithValue("@field", rFIELD)
                    sqlcedbCom.CommandType = CommandType.Text
                    sqlcedbCom.Connection = cn
                    cn.Open()
                    Reason = sqlcedbCom.ExecuteNonQuery()
                    cn.Close()
                    sqlcedbCom.Parameters.Clear()

                    DsLog_Entry1.Clear()
                    OleDbDAbook.Fill(DsLog_Entry1)

                End If
            End If
            rcSct += 1
            PBar.Value = rcSct
        Loop


        LabTask.Text = "Checking Time/Dates"
        LabTask.Refresh()

        rcSct = 0
        Do While rcSct < rc
            ' Rows whose remarks equal "cfwd details" are skipped by the time check.
            If DsLog_Entry1.Tables(0).Rows(rcSct).Item("remarks") & "" <> "cfwd details" Then
                ' An arrival earlier than the departure is taken to cross midnight; for example
                ' ATD 23:30 and ATA 00:45 on the same date moves ATA to 00:45 on the next day.
                If DsLog_Entry1.Tables(0).Rows(rcSct).Item("ATA") < DsLog_Entry1.Tables(0).Rows(rcSct).Item("ATD") Then
                    DT = DsLog_Entry1.Tables(0).Rows(rcSct).Item("ATA")
                    DT = DT.AddDays(1)

                    sqlcedbCom.CommandText = "update log_entry set ATA = @arrival where ID = " & DsLog_Entry1.Tables(0).Rows(rcSct).Item("ID")
                    sqlcedbCom.Parameters.AddWithValue("@arrival", DT)
                    sqlcedbCom.CommandType = CommandType.Text
                    sqlcedbCom.Connection = cn
                    cn.Open()
                    Reason = sqlcedbCom.ExecuteNonQuery()
                    cn.Close()
                    sqlcedbCom.Parameters.Clear()
                End If

            End If
            rcSct += 1
            PBar.Value = rcSct
            PBar.Refresh()
        Loop
        LabTask.Text = "Checking Airfield Names"
        LabTask.Refresh()
        DSairports1.Clear()
        ' The plain airport select is still in place here, so this fill loads the whole airports
        ' table before the command is switched to a single-Ident lookup.
        sqlCeDaAirports.Fill(DSairports1) 'loads airport db details found.

        ' The book is refilled so the name check uses the arrival times and IDs written above.
        DsLog_Entry1.Clear()
        OleDbDAbook.Fill(DsLog_Entry1)
        rcSct = 0
        rc = DsLog_Entry1.Tables(0).Rows.Count
        PBar.Maximum = rc
        PBar.Value = 0
        sqlCeDaAirports.SelectCommand.CommandText = "select top(1) * from airports where ident = @ident"

        ' The lookup is parameterised and prepared once, and the parameter value is then reused
        ' for every row; a failed Prepare is ignored and the command still runs unprepared.
        sqlCeDaAirports.SelectCommand.Parameters.Add("ident", SqlDbType.NVarChar, 15)
        Try
            sqlCeDaAirports.SelectCommand.Prepare()
        Catch
        End Try
        Dim rcr, rci As String
        Do While rcSct < rc
            'From
            rFIELD = Trim(DsLog_Entry1.Tables(0).Rows(rcSct).Item("From") & "")
            rcr = Trim(DsLog_Entry1.Tables(0).Rows(rcSct).Item("FromID") & "")
            ' Rows without an ID are skipped; for the others the short name (SName) of the
            ' matching airport is the expected text for the From column.
            If rcr <> "" Then
                sqlCeDaAirports.SelectCommand.parameters("ident").value = rcr
                DSairports1.Clear()
                sqlCeDaAirports.Fill(DSairports1)
                rci = Trim(DSairports1.Tables(0).Rows(0).Item("SName") & "")
                If rFIELD <> rci Then
                    ' Only with the user's consent is the airport short name written into every
                    ' From and To column that carries this ID, so one answer fixes the name
                    ' everywhere.
                    If MsgBox("change " & rFIELD & " to " & rci, MsgBoxStyle.YesNo, "Airfield Name") = MsgBoxResult.Yes Then
                        sqlcedbCom.CommandText = "update log_entry set [From]=@name where [FromID] = @ident"
                        sqlcedbCom.Parameters.AddWithValue("@name", rci)
                        sqlcedbCom.Parameters.AddWithValue("@ident", rcr)
                        sqlcedbCom.CommandType = CommandType.Text
                        sqlcedbCom.Connection = cn
                        cn.Open()
                        Reason = sqlcedbCom.ExecuteNonQuery()
                        cn.Close()
                        sqlcedbCom.Parameters.Clear()

                        sqlcedbCom.CommandText = "update log_entry set [To]=@name where [ToID] = @ident"
                        sqlcedbCom.Parameters.AddWithValue("@name", rci)
                        sqlcedbCom.Parameters.AddWithValue("@ident", rcr)
                        sqlcedbCom.CommandType = CommandType.Text
                        sqlcedbCom.Connection = cn
                        cn.Open()
                        Reason = sqlcedbCom.ExecuteNonQuery()
                        cn.Close()
                        sqlcedbCom.Parameters.Clear()

                        DsLog_Entry1.Clear()
                        OleDbDAbook.Fill(DsLog_Entry1)
                    End If
                End If
            End If
            'To
            rFIELD = Trim(DsLog_Entry1.Tables(0).Rows(rcSct).Item("To") & "")
            rcr = Trim(DsLog_Entry1.Tables(0).Rows(rcSct).Item("ToID") & "")
            If rcr <> "" Then
                sqlCeDaAirports.SelectCommand.parameters("ident").value = rcr
                DSairports1.Clear()
                sqlCeDaAirports.Fill(DSairports1)
                rci = Trim(DSairports1.Tables(0).Rows(0).Item("SName") & "")
                If rFIELD <> rci Then
                    If MsgBox("change " & rFIELD & " to " & rci, MsgBoxStyle.YesNo, "Airfield Name") = MsgBoxResult.Yes Then
                        sqlcedbCom.CommandText = "update log_entry set [From]=@name where [FromID] = @ident"
                        sqlcedbCom.Parameters.AddWithValue("@name", rci)
                        sqlcedbCom.Parameters.AddWithValue("@ident", rcr)
                        sqlcedbCom.CommandType = CommandType.Text
                        sqlcedbCom.Connection = cn
                        cn.Open()
                        Reason = sqlcedbCom.ExecuteNonQuery()
                        cn.Close()
                        sqlcedbCom.Parameters.Clear()

                        sqlcedbCom.CommandText = "update log_entry set [To]=@name where [ToID] = @ident"
                        sqlcedbCom.Parameters.AddWithValue("@name", rci)
                        sqlcedbCom.Parameters.AddWithValue("@ident", rcr)
                        sqlcedbCom.CommandType = CommandType.Text
                        sqlcedbCom.Connection = cn
                        cn.Open()
                        Reason = sqlcedbCom.ExecuteNonQuery()
                        cn.Close()
                        sqlcedbCom.Parameters.Clear()

                        DsLog_Entry1.Clear()
                        OleDbDAbook.Fill(DsLog_Entry1)
                    End If
                End If
            End If
            rcSct += 1
            PBar.Value = rcSct
            PBar.Refresh()
        Loop

        OleDbDAbook.Update(DsLog_Entry1)
        ' Clearing the parameters leaves the airports command free of the Ident lookup for any
        ' later use.
        sqlCeDaAirports.SelectCommand.parameters.clear()

        LabTask.Text = "Checking Aircraft"
        LabTask.Refresh()

        PBar.Maximum = DsLog_Entry1.Tables(0).Rows.Count
        PBar.Value = 0
        PBar.Refresh()
        Application.DoEvents()
        OleDbDAaircraft.SelectCommand = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")
        OleDbDAaircraft.SelectCommand.Connection = cn
        OleDbDAaircraft.SelectCommand.CommandType = CommandType.Text
        ' Registrations are uppercased in the aircraft table as well, except for aircraft whose
        ' make begins with *, so that the exact lookups below match the uppercased log entries.
        OleDbDAaircraft.SelectCommand.CommandText = "UPDATE [aircraft] SET [registration] =upper([registration]) WHERE [make]  not like '*%'"

        Try
            cn.open()
            OleDbDAaircraft.SelectCommand.ExecuteNonQuery()
        Catch ex As Exception

        Finally
            cn.close()
        End Try

        Dim Sqc As Int32 = DsLog_Entry1.Tables(0).Rows.Count - 1

        OleDbDAaircraft.SelectCommand.CommandText = "SELECT top(1) * FROM aircraft WHERE [registration] = @reg"
        ' The registration parameter is NVarChar of length 10, prepared once and reused for each
        ' log row.
        OleDbDAaircraft.SelectCommand.Parameters.Add("reg", SqlDbType.NVarChar, 10)
        Try
            OleDbDAaircraft.SelectCommand.Prepare()
        Catch
        End Try
        Dim rc0 As String
        ' When the book is empty, Sqc is -1 and the loop does not run.
        For Sct = 0 To Sqc
            rc0 = Trim(DsLog_Entry1.Tables(0).Rows(Sct).Item("reg") & "")
            If rc0 <> "" Then
                OleDbDAaircraft.SelectCommand.Parameters("reg").Value = rc0
                DSaircraft1.Clear()
                OleDbDAaircraft.Fill(DSaircraft1)
                If DSaircraft1.Tables(0).Rows.Count = 0 Then
                    ' A registration with no aircraft record is offered to AddAircraft, unless it
                    ' is one of the four generic class labels, which never have aircraft records.
                    If (rc0 <> "Single S/C") And (rc0 <> "Single M/C") And (rc0 <> "Multi S/C") And (rc0 <> "Multi M/C") _
                        Then
                        AddAircraft.TxtREG.Text = rc0.Trim.ToUpper
                        AddAircraft.ShowDialog()
                        ' Only a cancelled AddAircraft dialog adds a "Missing Aircraft Reg" line,
                        ' which keeps the form open at the end.
                        If AddAircraft.DialogResult = Windows.Forms.DialogResult.Cancel Then
                            TxtErrorList.Text += "Missing Aircraft Reg :" & rc0.Trim.ToUpper & vbCrLf
                        End If
                    End If
                End If
            End If
            PBar.Value = Sct
        Next Sct
        OleDbDAbook.Update(DsLog_Entry1)

        OleDbDAaircraft.SelectCommand.parameters.Clear()
        Constr = "Data Source=" & newloc & "; " & "Persist Security Info=False; Password='" & pasc & "';"
        ' The final pass runs on a new connection built from the same connection string.
        cn = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeConnection")
        cn.ConnectionString = Constr
        sqlcedbCom.Connection = cn
        ' Each remarks and App value is rewritten with itself plus an empty string; a null stays
        ' null, because null + '' gives null.
        sqlcedbCom.CommandText = "update log_entry set remarks = remarks + ''"
        sqlcedbCom.CommandType = CommandType.Text
        cn.Open()
        Reason = sqlcedbCom.ExecuteNonQuery()
        cn.Close()
        sqlcedbCom.CommandText = "update log_entry set App = App + ''"
        cn.Open()
        Reason = sqlcedbCom.ExecuteNonQuery()
        cn.Close()

        PBar.Visible = False
        LabTask.Text = ""
        ' An empty error list means nothing needs the user's attention, so the form closes;
        ' otherwise ButOpen is hidden and the validate button becomes the Close button.
        If TxtErrorList.Text.Trim.Length = 0 Then
            Me.Close()
        Else
            ButOpen.Visible = False
            ButValidate.Text = "Close"
        End If
        ButOpen.Enabled = True
        ButValidate.Enabled = True
    End Sub

    Private Sub TimerAutoStart_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerAutoStart.Tick
        ' The timer turns itself off first so that it starts validation only once, and
        ' PerformClick goes through the same path as a user's click.
        TimerAutoStart.Enabled = False
        ButValidate.PerformClick()
    End Sub

End Class
