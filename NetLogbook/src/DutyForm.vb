''' <summary>
''' Duty list for a chosen day: rows run from SelectedDate minus DutyDaysBefore to SelectedDate plus
''' DutyDaysAfter, with 7, 14 and 28-day duty minute totals coloured against alert limits.
''' </summary>
Public NotInheritable Class DutyForm

    ''' <summary>
    ''' myCMD is the one command object every method here reuses. Each method sets CommandText, and
    ''' the methods that add parameters clear them after use, so a later query starts with an empty
    ''' collection.
    ''' </summary>
    Private myCMD As Object
    Private myRS As Object
    ''' <summary>
    ''' Row 0 holds each day as a dd/MM/yyyy string and row 1 holds "TDL" or "0" for that day.
    ''' RefreshGrid resizes and refills it, and DutyGrid_CellClick reads it afterwards.
    ''' </summary>
    Private amSchedDays(1, 0) As String

    ''' <summary>
    ''' When the window is minimized or maximized, RestoreBounds gives the normal-state location, so
    ''' the stored point is where the form sits when restored. Load reads it back into Location.
    ''' </summary>
    Private Sub DutyForm_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        '-Saving Settings to file.

        ' Memorizzo la posizione della Main form
        SettingsAccess.Settings.FrmDutyLocation = If(Me.WindowState = FormWindowState.Normal, Me.Location, Me.RestoreBounds.Location)
        SettingsAccess.Settings.Save()

    End Sub


    ''' <summary>
    ''' Opens the detail editor as a sibling MDI child. The top visible row index is saved first, so
    ''' the next RefreshGrid scrolls back to it instead of centring.
    ''' </summary>
    Private Sub DetailsButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DetailsButton.Click

        DutyTopRowIndex = DutyGrid.FirstDisplayedCell.RowIndex
        Dim Pickedform As New DetailForm2
        Pickedform.MdiParent = Me.MdiParent

        Pickedform.Show()
        Pickedform.BringToFront()
    End Sub


    ''' <summary>
    ''' Order matters here. The SchedDef database file must exist and DutyConnection must have its
    ''' connection string before CheckSchedDays, UpdateSchedNumbers and RefreshGrid run, because all
    ''' three use myCMD against that connection.
    ''' </summary>
    Private Sub DutyForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        SelectedDate = Now.Date
        '-Reading previous settings from file

        Me.Location = SettingsAccess.Settings.FrmDutyLocation
        Me.WindowState = FormWindowState.Normal

        ' The connection and command are created late-bound through COM, so member calls on them
        ' are resolved only at run time.
        DutyConnection = ComActivator.CreateInstance("ADODB.Connection")
        myCMD = ComActivator.CreateInstance("ADODB.Command")
        myRS = ComActivator.CreateInstance("ADODB.Command")
        Dim myPathSchedDef As String = String.Empty

        myPathSchedDef = SettingsAccess.Settings.LocDuty

        ' An empty LocDuty setting falls back to SchedDef.mdb in the user's Documents folder.
        If myPathSchedDef = String.Empty Then
            myPathSchedDef = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SchedDef.mdb"
        End If
        ' Repeats until a file exists at the path. Yes creates a new database at the current path,
        ' which ends the loop. No opens the file dialog, and cancelling it leaves the path
        ' unchanged, so the question is asked again.
        While Not System.IO.File.Exists(myPathSchedDef)


            If MessageBox.Show("Please Define path for preexisting SchedDef file. " & Environment.NewLine & "Can be found under MyDocument or KayPro Dir.", "File not found", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                CreateSchedDef(myPathSchedDef)
            Else

                LocationDialog.Reset()
                LocationDialog.InitialDirectory = myPathSchedDef
                LocationDialog.Title = "Find SchedDef File"
                LocationDialog.Filter = "SchedDef|SchedDef.mdb"
                ' Only a path picked in the dialog is written to settings; a database created
                ' through Yes at the current path does not change the stored setting.
                If LocationDialog.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
                    myPathSchedDef = LocationDialog.FileName
                    SettingsAccess.Settings.LocDuty = myPathSchedDef
                    SettingsAccess.Settings.Save()
                End If
            End If

        End While

        ' Set again here because the loop can end without calling CreateSchedDef, the only other
        ' place that sets it.
        DutyConnection.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & myPathSchedDef & "; Persist Security Info=False"

        '-generating missing days
        CheckSchedDays()

        ' Starts at SelectedDate minus twice DutyDaysBefore, the same day as the first array slot
        ' in RefreshGrid, so the renumbering covers the span that RefreshGrid then reads.
        UpdateSchedNumbers(DateAdd(DateInterval.Day, -2 * AppHelpers.DutyDaysBefore, SelectedDate))

        '-bulding SchedList table
        RefreshGrid()

    End Sub

    '-creating a new SchedDef database
    Private Sub CreateSchedDef(ByVal myPathSchedDef As String)
        ' ADOX Catalog.Create builds an empty Jet database file from this connection string, and
        ' the SchedDays table is then added through myCMD. Once this runs the file exists, which
        ' ends the path loop in Load.
        DutyConnection.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & myPathSchedDef & "; Persist Security Info=False"
        Dim schedCatalog As Object = ComActivator.CreateInstance("ADOX.Catalog")
        schedCatalog.ConnectionString = DutyConnection.ConnectionString
        schedCatalog.Create()
        DutyConnection.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & myPathSchedDef & "; Persist Security Info=False"

        myCMD.Connection = DutyConnection
        myCMD.CommandType = CommandType.Text
        ' In this layout fields 0 to 4 are ID, SchedDate, DepDateZ, ShiftOrDay and Note, the
        ' positions RefreshGrid reads with Item(0) to Item(4).
        myCMD.CommandText = "CREATE TABLE SchedDays (ID COUNTER PRIMARY KEY, SchedDate DATETIME, DepDateZ DATETIME, ShiftOrDay INTEGER, Note TEXT(255), ArrDateZ DATETIME, DepFltZ TEXT(4), ArrFltZ TEXT(4), SchedNumber INTEGER, ShiftOrDayIndicator INTEGER)"
        If DutyConnection.State = ConnectionState.Closed Then
            DutyConnection.Open()
        End If
        ' The connection is closed after the statement, so the other methods find it closed and
        ' open it themselves.
        myCMD.Execute()
        DutyConnection.Close()

    End Sub

    ''' <summary>
    ''' Seeds the table only when it holds no rows at all; any existing row, whatever its date,
    ''' skips generation, and the user must also answer Yes.
    ''' </summary>
    Private Sub CheckSchedDays()
        myCMD.CommandText = "SELECT COUNT(*) FROM SchedDays"
        myCMD.Connection = DutyConnection
        If DutyConnection.State = ConnectionState.Closed Then
            DutyConnection.Open()
        End If

        ' The connection is closed straight after the count, so the open-if-closed checks below
        ' start from a known state.
        Dim recordCount As Integer = CInt(myCMD.ExecuteScalar())
        DutyConnection.Close()

        If recordCount = 0 Then

            If MessageBox.Show("0 records imported for the period " & AppHelpers.DutyDaysBefore & ". Generate imported days ?", "Missing days", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                myCMD.CommandText = "INSERT INTO SchedDays (DepDateZ, ArrDateZ) VALUES (@DepDateZ, @ArrDateZ)"
                If DutyConnection.State = ConnectionState.Closed Then
                    DutyConnection.Open()
                End If
                Try
                    ' Exceptions from this first execution are discarded, so the generating loop
                    ' runs either way.
                    myCMD.ExecuteNonQuery()
                Catch ex As Exception
                End Try


                ' This inserts DutyDaysBefore+1 day records, oldest first. With DutyDaysBefore 3 they run from
                ' SelectedDate minus 4 to minus 1, each arriving one day later.
                For i As Integer = AppHelpers.DutyDaysBefore + 1 To 1 Step -1

                    Dim previousNew As Date = DateAdd(DateInterval.Day, -i, SelectedDate)

                    '-duty start
                    myCMD.Parameters.AddWithValue("@DepDateZ", previousNew)

                    ' previousNew is reused: it is first the departure and is then moved one day
                    ' on for the arrival.
                    previousNew = DateAdd(DateInterval.Day, 1, previousNew)

                    myCMD.Parameters.AddWithValue("@ArrDateZ", previousNew)
                    Try
                        myCMD.ExecuteNonQuery()
                    Catch ex As System.Exception

                        MessageBox.Show(ex.ToString, String.Empty, MessageBoxButtons.OK)

                    End Try

                    ' Cleared each pass so the next insert adds its two values to an empty
                    ' collection rather than behind the previous pair. A failed insert is shown
                    ' and the loop goes on with the next day.
                    myCMD.Parameters.Clear()
                Next

                'closing database connection
                DutyConnection.Close()

            End If
        End If
    End Sub

    Private Sub RefreshButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RefreshButton.Click
        ' Rebuilds everything from the database; Load also calls RefreshGrid at its end.
        RefreshGrid()
    End Sub

    ''' <summary>
    ''' Builds the grid in one pass over SchedDays ordered by date. myDateArray holds minutes per
    ''' day slot, bldCounter is the slot of the current record, and counter is the next grid row.
    ''' Three running sums hold the minutes of the last 7, 14 and 28 slots. Every record feeds the
    ''' sums, but only records on or after startPeriodZ produce rows.
    ''' </summary>
    Public Sub RefreshGrid()
        ' Hidden while cells are written and shown again at the end of the method.
        DutyGrid.Visible = False
        ' The starting row count equals the slot count. Rows are added one at a time below
        ' whenever counter reaches RowCount, so a row always exists at index counter.
        DutyGrid.RowCount = AppHelpers.DutyDaysBefore * 2 + DutyDaysAfter + 1

        Dim counter As Integer 'belongs to DutyGrid rows
        Dim bldCounter As Integer 'Belongs to mydatearray Index
        Dim sumDublesSubtotalComp As Integer
        Dim sumDublesTotalComp As Integer
        Dim sum28DayComp As Integer
        Dim schedReader As Object
        Dim y As Integer
        Dim myDateArray(,) As String
        Dim inPeriod As Boolean
        Dim PreviousDate As Date
        Dim j As Date
        Dim midDur As TimeSpan
        Dim myTimeArray(,) As String
        ' Records dated before this are read only to prime the running totals and are never shown.
        ' With DutyDaysBefore 28, the first shown row already carries the previous 28 days of minutes.
        Dim startPeriodZ As Date = DateAdd(DateInterval.Day, -AppHelpers.DutyDaysBefore, SelectedDate)

        '-redim based on given period
        ReDim myDateArray(1, AppHelpers.DutyDaysBefore * 2 + DutyDaysAfter)
        ReDim myTimeArray(1, AppHelpers.DutyDaysBefore * 2 + DutyDaysAfter)
        ' Slot k of all three arrays is the same day.
        ReDim amSchedDays(1, AppHelpers.DutyDaysBefore * 2 + DutyDaysAfter)

        ' The arrays start at SelectedDate minus 2*DutyDaysBefore and hold one slot per day. With DutyDaysBefore
        ' 14 and DutyDaysAfter 7 that is 36 slots, indices 0 to 35.
        PreviousDate = DateAdd(DateInterval.Day, -2 * AppHelpers.DutyDaysBefore, SelectedDate)
        Dim dtDaysSQL As String
        Dim ShiftLandInMinutes As Integer
        Dim savedCounter As Integer
        Dim lastDate As Date

        '-populate myDateArray
        For counter = 0 To AppHelpers.DutyDaysBefore * 2 + DutyDaysAfter
            ' Every slot starts at zero minutes and is marked "TDL". Cases 1 to 5 below replace
            ' the marker with "0", so after the pass "TDL" remains only on days with no record or
            ' only kind-0 records.
            myDateArray(0, counter) = Format(PreviousDate, "dd/MM/yyyy")
            myDateArray(1, counter) = "0"
            amSchedDays(0, counter) = Format(PreviousDate, "dd/MM/yyyy")
            amSchedDays(1, counter) = "TDL"
            myTimeArray(0, counter) = Format(PreviousDate, "dd/MM/yyyy")
            myTimeArray(1, counter) = "0"

            PreviousDate = DateAdd(DateInterval.Day, 1, PreviousDate)

            '-populate DutyGrid
            DutyGrid.Rows(counter).Cells(1).Value = Format(PreviousDate, "dd/MM/yyyy")
            ' These are placeholder values. Rows reached by the record loop or the trailing-day
            ' loop are overwritten, and any leftover rows keep them.
            DutyGrid.Rows(counter).Cells(2).Value = "0"
            DutyGrid.Rows(counter).Cells(3).Value = "0000"
            DutyGrid.Rows(counter).Cells(4).Value = "00:00"
            DutyGrid.Rows(counter).Cells(5).Value = "0"
            DutyGrid.Rows(counter).Cells(6).Value = "0"
            DutyGrid.Rows(counter).Cells(7).Value = "0"
            DutyGrid.Rows(counter).Cells(8).Value = "0"
        Next

        '-populate from database
        counter = 0
        ' Both counters restart at 0, since counter was just used as the fill loop variable.
        bldCounter = 0

        ' The lower bound matches the first array slot and is exclusive; the upper bound is the day
        ' after the last slot, so the date walk below stays inside the arrays. Ordering by date first
        ' keeps one day's records together, which the date walk below depends on.
        dtDaysSQL = "SELECT * FROM SchedDays WHERE SchedDate > " & Format(DateAdd(DateInterval.Day, -2 * AppHelpers.DutyDaysBefore, SelectedDate), "#yyyy/MM/dd#") & " AND SchedDate < @AfterLastDay ORDER BY SchedDate, depdatez, depfltz"

        myCMD.CommandText = dtDaysSQL
        myCMD.Parameters.Clear()
        ' After the fill loop PreviousDate is one day past the last slot. With DutyDaysBefore 14
        ' and DutyDaysAfter 7 the slots run from SelectedDate minus 28 to plus 7, so the bound is
        ' SelectedDate plus 8.
        myCMD.Parameters.AddWithValue("@AfterLastDay", PreviousDate)

        Try
            ' An open failure is discarded here, and ExecuteReader then runs on whatever state the
            ' connection is in.
            If DutyConnection.State = ConnectionState.Closed Then
                DutyConnection.Open()
            End If
        Catch ex As Exception

        End Try

        schedReader = myCMD.ExecuteReader()

        While schedReader.Read
            '-comparing the starting duty with the record read from db
            inPeriod = schedReader.Item(1) >= startPeriodZ
            ' Records before startPeriodZ skip the grid writes but still pass through the minute
            ' and window updates, so they prime the sums without taking a row.
            If inPeriod Then
                ' The record is written into row counter now. If its date lies past the current
                ' slot, the walk below moves it down.
                DutyGrid.Rows(counter).Cells(0).Value = schedReader.Item(0) 'ID
                DutyGrid.Rows(counter).Cells(1).Value = Format(schedReader.Item(1), "dd/MM/yyyy") 'Date
                DutyGrid.Rows(counter).Cells(2).Value = Format(schedReader.Item(1), "0000")
                DutyGrid.Rows(counter).Cells(3).Value = Format(schedReader.Item(2), "0000") 'Duty
            End If

            ' The span is field 2 minus field 1, each formatted as four digits and parsed to a
            ' TimeSpan. Case 1 uses this value, and case 2 recomputes the same difference.
            midDur = TimeSpan.Parse(Format(schedReader.Item(2), "0000"))
            Dim ShiftDepInMinutes As Double = midDur.TotalMinutes
            midDur = TimeSpan.Parse(Format(schedReader.Item(1), "0000"))
            ShiftLandInMinutes = ShiftDepInMinutes - midDur.TotalMinutes

            '-covering dates
            If myDateArray(0, bldCounter) <> Format(schedReader.Item(1), "dd/MM/yyyy") Then
                bldCounter += 1

                While myDateArray(0, bldCounter) <> Format(schedReader.Item(1), "dd/MM/yyyy")
                    ' For an in-period record, each skipped day moves the record one row down. The
                    ' row it left becomes a blank day row dated with the skipped slot, so days
                    ' without records still get a row.
                    If inPeriod Then
                        counter += 1
                        If counter >= DutyGrid.RowCount Then
                            DutyGrid.RowCount += 1
                        End If
                        DutyGrid.Rows(counter).Cells(0).Value = schedReader.Item(0) 'ID
                        DutyGrid.Rows(counter).Cells(1).Value = Format(schedReader.Item(1), "dd/MM/yyyy") 'Date
                        DutyGrid.Rows(counter).Cells(2).Value = Format(schedReader.Item(1), "0000")
                        DutyGrid.Rows(counter).Cells(3).Value = Format(schedReader.Item(2), "0000") 'Duty

                        '-empty dgv row
                        DutyGrid.Rows(counter - 1).Cells(0).Value = String.Empty 'blank all
                        DutyGrid.Rows(counter - 1).Cells(1).Value = myDateArray(0, bldCounter) 'date
                        DutyGrid.Rows(counter - 1).Cells(2).Value = String.Empty 'day
                        DutyGrid.Rows(counter - 1).Cells(3).Value = String.Empty 'duty
                    End If
                    '-accumulating subtotal comp
                    '-if data number is higher than 7 days, subtract comp of 7 days ago
                    If bldCounter > 7 Then
                        sumDublesSubtotalComp -= Val(myDateArray(1, bldCounter - 7))

                        If bldCounter > 14 Then
                            sumDublesTotalComp -= Val(myDateArray(1, bldCounter - 14))
                            If bldCounter > 28 Then
                                sum28DayComp -= Val(myDateArray(1, bldCounter - 28))
                            End If
                        End If
                    End If
                    bldCounter += 1
                End While
                ' This subtraction belongs to the slot just matched, since the loop exits before
                ' handling it.
                If bldCounter > 7 Then
                    sumDublesSubtotalComp -= Val(myDateArray(1, bldCounter - 7))

                    If bldCounter > 14 Then
                        sumDublesTotalComp -= Val(myDateArray(1, bldCounter - 14))
                        If bldCounter > 28 Then
                            sum28DayComp -= Val(myDateArray(1, bldCounter - 28))
                        End If
                    End If
                End If

            End If

            ' Field 3 picks the duty kind. 0 adds no minutes, 1 adds the full span, 2 adds half of
            ' it, and 3 to 5 add nothing but clear the day's "TDL" marker.
            Select Case schedReader.Item(3)
                '-Standard
                Case 0
                    If inPeriod Then
                        '-standard time
                        DutyGrid.Rows(counter).Cells(4).Value = "00:00"
                        DutyGrid.Rows(counter).Cells(5).Value = ""

                        DutyGrid.Rows(counter).DefaultCellStyle.BackColor = DayOffColor

                        ' The limit is checked after the warning, so a sum above both ends with
                        ' the limit colour. Both comparisons are strict, so a sum equal to a
                        ' threshold keeps its colour.
                        If sumDublesSubtotalComp > Duty7DayWarning Then DutyGrid(6, counter).Style.BackColor = DutyWarningColor
                        If sumDublesSubtotalComp > Duty7DayLimit Then DutyGrid(6, counter).Style.BackColor = DutyLimitColor

                        DutyGrid.Rows(counter).Cells(6).Value = FormatSignedHoursMinutes(sumDublesSubtotalComp)

                        If sumDublesTotalComp > Duty14DayWarning Then DutyGrid(7, counter).Style.BackColor = DutyWarningColor
                        If sumDublesTotalComp > Duty14DayLimit Then DutyGrid(7, counter).Style.BackColor = DutyLimitColor

                        DutyGrid.Rows(counter).Cells(7).Value = FormatSignedHoursMinutes(sumDublesTotalComp)

                        If sum28DayComp > Duty28DayWarning Then DutyGrid(8, counter).Style.BackColor = DutyWarningColor
                        If sum28DayComp > Duty28DayLimit Then DutyGrid(8, counter).Style.BackColor = DutyLimitColor

                        DutyGrid.Rows(counter).Cells(8).Value = FormatSignedHoursMinutes(sum28DayComp)
                    End If

                    '-Shift
                Case 1
                    amSchedDays(1, bldCounter) = "0"

                    y = ShiftLandInMinutes
                    ' A negative span is taken as crossing midnight: -120 minutes becomes 1320.
                    If y < 0 Then y += 24 * 60

                    '-store Landing(Block) time
                    myDateArray(1, bldCounter) = Val(myDateArray(1, bldCounter)) + y
                    sumDublesSubtotalComp += y
                    sumDublesTotalComp += y
                    sum28DayComp += y

                    '-continuing to see if record is within displayed period
                    If inPeriod Then
                        DutyGrid.Rows(counter).Cells(4).Value = "SHIFT"
                        DutyGrid.Rows(counter).Cells(5).Value = FormatSignedHoursMinutes(y)
                        '-set Shift back color
                        DutyGrid.Rows(counter).DefaultCellStyle.BackColor = DutyColor

                        If sumDublesSubtotalComp > Duty7DayWarning Then DutyGrid(6, counter).Style.BackColor = DutyWarningColor
                        If sumDublesSubtotalComp > Duty7DayLimit Then DutyGrid(6, counter).Style.BackColor = DutyLimitColor

                        DutyGrid.Rows(counter).Cells(6).Value = FormatSignedHoursMinutes(sumDublesSubtotalComp)

                        If sumDublesTotalComp > Duty14DayWarning Then DutyGrid(7, counter).Style.BackColor = DutyWarningColor
                        If sumDublesTotalComp > Duty14DayLimit Then DutyGrid(7, counter).Style.BackColor = DutyLimitColor

                        DutyGrid.Rows(counter).Cells(7).Value = FormatSignedHoursMinutes(sumDublesTotalComp)

                        If sum28DayComp > Duty28DayWarning Then DutyGrid(8, counter).Style.BackColor = DutyWarningColor
                        If sum28DayComp > Duty28DayLimit Then DutyGrid(8, counter).Style.BackColor = DutyLimitColor

                        DutyGrid.Rows(counter).Cells(8).Value = FormatSignedHoursMinutes(sum28DayComp)
                    End If

                    '-Standby
                Case 2
                    amSchedDays(1, bldCounter) = "0"

                    '-calculating Standby value divide by 2
                    midDur = TimeSpan.Parse(Format(schedReader.Item(2), "0000"))
                    Dim standbyDepInMinutes As Double = midDur.TotalMinutes
                    midDur = TimeSpan.Parse(Format(schedReader.Item(1), "0000"))
                    ' y is an Integer, so the Double difference is rounded on assignment.
                    y = standbyDepInMinutes - midDur.TotalMinutes

                    If y < 0 Then y += 1440

                    ' Halves the span and rounds odd minutes up: 481 becomes Int(482/2) = 241,
                    ' while 480 becomes Int(240.5) = 240.
                    y = Int((y + 1) / 2)

                    myDateArray(1, bldCounter) = Val(myDateArray(1, bldCounter)) + y
                    sumDublesSubtotalComp += y
                    sumDublesTotalComp += y
                    sum28DayComp += y

                    If inPeriod Then

                        DutyGrid.Rows(counter).Cells(4).Value = "STDBY"
                        DutyGrid.Rows(counter).Cells(5).Value = FormatSignedHoursMinutes(y)
                        '-set Standby back color
                        DutyGrid.Rows(counter).DefaultCellStyle.BackColor = HalfDutyColor

                        If sumDublesSubtotalComp > Duty7DayWarning Then DutyGrid(6, counter).Style.BackColor = DutyWarningColor
                        If sumDublesSubtotalComp > Duty7DayLimit Then DutyGrid(6, counter).Style.BackColor = DutyLimitColor

                        DutyGrid.Rows(counter).Cells(6).Value = FormatSignedHoursMinutes(sumDublesSubtotalComp)

                        If sumDublesTotalComp > Duty14DayWarning Then DutyGrid(7, counter).Style.BackColor = DutyWarningColor
                        If sumDublesTotalComp > Duty14DayLimit Then DutyGrid(7, counter).Style.BackColor = DutyLimitColor

                        DutyGrid.Rows(counter).Cells(7).Value = FormatSignedHoursMinutes(sumDublesTotalComp)

                        If sum28DayComp > Duty28DayWarning Then DutyGrid(8, counter).Style.BackColor = DutyWarningColor
                        If sum28DayComp > Duty28DayLimit Then DutyGrid(8, counter).Style.BackColor = DutyLimitColor

                        DutyGrid.Rows(counter).Cells(8).Value = FormatSignedHoursMinutes(sum28DayComp)
                    End If
                    '-Simulator, Ground, Training
                Case 3, 4, 5
                    amSchedDays(1, bldCounter) = "0"

                    If inPeriod Then
                        ' The kind is read again here because Case 3, 4, 5 shares one branch and
                        ' only the label differs.
                        If schedReader.Item(3) = 3 Then
                            DutyGrid.Rows(counter).Cells(4).Value = "SIMTRG"
                        ElseIf schedReader.Item(3) = 4 Then
                            DutyGrid.Rows(counter).Cells(4).Value = "GROUND"
                        Else
                            DutyGrid.Rows(counter).Cells(4).Value = "TRAIN"
                        End If


                        DutyGrid.Rows(counter).Cells(5).Value = ""
                        DutyGrid.Rows(counter).DefaultCellStyle.BackColor = DayOffColor

                        If sumDublesSubtotalComp > Duty7DayWarning Then DutyGrid(6, counter).Style.BackColor = DutyWarningColor
                        If sumDublesSubtotalComp > Duty7DayLimit Then DutyGrid(6, counter).Style.BackColor = DutyLimitColor

                        DutyGrid.Rows(counter).Cells(6).Value = FormatSignedHoursMinutes(sumDublesSubtotalComp)

                        If sumDublesTotalComp > Duty14DayWarning Then DutyGrid(7, counter).Style.BackColor = DutyWarningColor
                        If sumDublesTotalComp > Duty14DayLimit Then DutyGrid(7, counter).Style.BackColor = DutyLimitColor

                        DutyGrid.Rows(counter).Cells(7).Value = FormatSignedHoursMinutes(sumDublesTotalComp)

                        If sum28DayComp > Duty28DayWarning Then DutyGrid(8, counter).Style.BackColor = DutyWarningColor
                        If sum28DayComp > Duty28DayLimit Then DutyGrid(8, counter).Style.BackColor = DutyLimitColor

                        DutyGrid.Rows(counter).Cells(8).Value = FormatSignedHoursMinutes(sum28DayComp)
                    End If

            End Select
            '-continuing to see if record is within displayed period
            If inPeriod Then
                ' Only in-period records advance counter. Several records on one date each take
                ' their own row, because bldCounter does not move between them.
                DutyGrid.Rows(counter).Cells(9).Value = schedReader.Item(4)
                counter += 1
                If counter >= DutyGrid.RowCount Then
                    DutyGrid.RowCount += 1
                End If
            End If

        End While

        '-close db connection
        DutyConnection.Close()
        ' Removes @AfterLastDay so the next user of myCMD starts with no parameters.
        myCMD.Parameters.Clear()

        ' The row after the last record row, used to centre the view when no top row was saved.
        savedCounter = counter

        ' Days after the last record, up to SelectedDate plus DutyDaysAfter, get empty rows that keep
        ' rolling the windows on.
        j = DateAdd(DateInterval.Day, 1, Date.ParseExact(CStr(DutyGrid.Rows(DutyGrid.Rows.Count - 2).Cells(1).Value), "dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture))
        lastDate = DateAdd(DateInterval.Day, DutyDaysAfter, SelectedDate)
        While j < lastDate
            bldCounter += 1

            '-accumulating subtotal comp
            '-if data number is higher than 7 days, subtract comp of 7 days ago
            If bldCounter > 7 Then
                sumDublesSubtotalComp -= Val(myDateArray(1, bldCounter - 7))

                If bldCounter > 14 Then
                    sumDublesTotalComp -= Val(myDateArray(1, bldCounter - 14))
                    If bldCounter > 28 Then
                        sum28DayComp -= Val(myDateArray(1, bldCounter - 28))
                    End If

                End If
            End If

            ' Trailing rows get only a date, an empty value cell and the current sums; the other
            ' cells keep their placeholders.
            DutyGrid.Rows(counter).Cells(1).Value = Format(j, "dd/MM/yyyy") 'Date
            DutyGrid.Rows(counter).Cells(5).Value = ""

            DutyGrid.Rows(counter).DefaultCellStyle.BackColor = DayOffColor
            If sumDublesSubtotalComp > Duty7DayWarning Then DutyGrid(6, counter).Style.BackColor = DutyWarningColor
            If sumDublesSubtotalComp > Duty7DayLimit Then DutyGrid(6, counter).Style.BackColor = DutyLimitColor

            DutyGrid.Rows(counter).Cells(6).Value = FormatSignedHoursMinutes(sumDublesSubtotalComp)

            If sumDublesTotalComp > Duty14DayWarning Then DutyGrid(7, counter).Style.BackColor = DutyWarningColor
            If sumDublesTotalComp > Duty14DayLimit Then DutyGrid(7, counter).Style.BackColor = DutyLimitColor

            DutyGrid.Rows(counter).Cells(7).Value = FormatSignedHoursMinutes(sumDublesTotalComp)

            If sum28DayComp > Duty28DayWarning Then DutyGrid(8, counter).Style.BackColor = DutyWarningColor
            If sum28DayComp > Duty28DayLimit Then DutyGrid(8, counter).Style.BackColor = DutyLimitColor

            DutyGrid.Rows(counter).Cells(8).Value = FormatSignedHoursMinutes(sum28DayComp)

            counter += 1
            If counter >= DutyGrid.RowCount Then
                DutyGrid.RowCount += 1
            End If

            j = DateAdd(DateInterval.Day, 1, j)
        End While

        ' -1 means no top row was saved, so the last record row is placed about halfway down the
        ' view. Example: savedCounter 40 with 20 displayed rows puts row 30 at the top. An index
        ' below zero throws and is discarded, leaving the scroll unchanged.
        If DutyTopRowIndex = -1 Then

            Try
                DutyGrid.FirstDisplayedCell = DutyGrid.Rows(savedCounter - (DutyGrid.DisplayedRowCount(True) / 2)).Cells(1)
            Catch ex As Exception

            End Try

        Else
            ' DutyTopRowIndex is set before the detail editor opens. A refresh restores that top row
            ' once, then returns to centring.
            DutyGrid.FirstDisplayedCell = DutyGrid.Rows(DutyTopRowIndex).Cells(1)
            DutyTopRowIndex = -1
        End If

        ' Leaves no row selected after a rebuild.
        DutyGrid.CurrentCell = Nothing

        '-making DutyGrid visible again
        DutyGrid.Visible = True

    End Sub

    ''' <summary>
    ''' For the clicked row's date, counts how many days in the 7, 14, 28 and 84 days ending there
    ''' still carry the "TDL" marker set by RefreshGrid. A click on the last grid row opens the
    ''' detail editor instead.
    ''' </summary>
    Private Sub DutyGrid_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DutyGrid.CellClick
        Dim index As Integer
        Dim starDatetIndex As Integer
        Dim TDL6C As Integer
        Dim startDate As String
        Dim TDL1C As Integer
        Dim TDL2C As Integer
        Dim TDL4C As Integer

        ' Any exception, such as having no current row, is discarded and leaves the labels as they
        ' were.
        Try
            If DutyGrid.CurrentRow.Index = DutyGrid.Rows.Count - 1 Then
                DetailsButton.PerformClick()
                Return
            End If

            ' Matched as text against the dd/MM/yyyy strings in amSchedDays. The loop keeps the
            ' last match, and with no match the index stays 0.
            startDate = DutyGrid.CurrentRow.Cells(1).Value.ToString

            '-finding location of first day of period
            For index = 0 To amSchedDays.GetUpperBound(1)
                If amSchedDays(0, index) = startDate Then
                    starDatetIndex = index
                End If
            Next

            '-counting days of the last 7 days
            For index = Math.Max(starDatetIndex - 6, 0) To starDatetIndex
                If amSchedDays(1, index) = "TDL" Then
                    TDL1C += 1
                End If
            Next

            '-counting days of the last 14 days
            For index = Math.Max(starDatetIndex - 13, 0) To starDatetIndex
                If amSchedDays(1, index) = "TDL" Then
                    TDL2C += 1
                End If
            Next

            '-counting days of the last 28 days
            For index = Math.Max(starDatetIndex - 27, 0) To starDatetIndex
                If amSchedDays(1, index) = "TDL" Then
                    TDL4C += 1
                End If
            Next

            '-counting days of the last 84 days
            For index = Math.Max(starDatetIndex - 83, 0) To starDatetIndex
                If amSchedDays(1, index) = "TDL" Then
                    TDL6C += 1
                End If
            Next

            ' The 84-day count divided by 3 gives a per-28-day figure. Assigning to an Integer
            ' rounds it, so 10 becomes 3 and 11 becomes 4.
            TDL6C = TDL6C / 3
            SummaryGroup.Text = "Show " & startDate

            '-updating labels
            SummaryLabel.Text = TDL1C & " Days" & Environment.NewLine & TDL2C & " days" & Environment.NewLine & TDL4C & " 28 days" & Environment.NewLine & TDL6C & " 84 days"

        Catch ex As Exception
        End Try
    End Sub

    Private Sub DutyGrid_CellContentDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DutyGrid.CellContentDoubleClick
        Try
            Dim myVal As String = String.Empty

            ' Saved so a later refresh scrolls back to the current view instead of centring.
            DutyTopRowIndex = DutyGrid.FirstDisplayedCell.RowIndex

            ' Blank day rows have an empty ID cell, so only record rows supply an ID.
            If DutyGrid.CurrentRow.Cells(0).Value <> Nothing Then
                myVal = DutyGrid.CurrentRow.Cells(0).Value.ToString
            End If
            Dim Pickedform As New DetailForm2
            Pickedform.MdiParent = Me.MdiParent

            Pickedform.Show()


            Dim myChosenDate As Date
            If Date.TryParseExact(DutyGrid.CurrentRow.Cells(1).Value.ToString, "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture,
                               Globalization.DateTimeStyles.None, myChosenDate) Then
                ' The row's date is passed first; when the row also has an ID, BuildWeek is called
                ' a second time with that ID.
                Pickedform.BuildWeek(myChosenDate)
            End If

            If myVal <> String.Empty Then
                Pickedform.BuildWeek(CInt(myVal))
            End If

            Pickedform.BringToFront()

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Copies ShiftOrDay into SchedNumber for rows whose ShiftOrDayIndicator is 1 and whose
    ''' SchedDate is after startDate; rows on or before it are untouched. Errors are shown, then the
    ''' connection is closed and the parameters cleared either way.
    ''' </summary>
    Private Sub UpdateSchedNumbers(ByVal startDate As Date)
        myCMD.CommandText = "UPDATE SchedDays SET SCHEDNUmber = ShiftOrDay WHERE Shiftordayindicator = 1 AND SchedDate > @SchedDate"
        myCMD.Parameters.Add("@SchedDate", SqlDbType.DateTime)
        myCMD.Parameters.Item("@SchedDate").Value = startDate
        If DutyConnection.State = ConnectionState.Closed Then
            DutyConnection.Open()
        End If
        Try
            myCMD.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show(ex.ToString, String.Empty, MessageBoxButtons.OK)
        End Try
        DutyConnection.Close()
        myCMD.Parameters.Clear()
    End Sub

    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        ' Walks OpenForms backward because closing a form removes it from the collection, and a
        ' forward walk would skip the form after each one closed. Every form captioned "DutyTime"
        ' is closed, then this form.
        For index As Integer = My.Application.OpenForms.Count - 1 To 0 Step -1
            If My.Application.OpenForms(index).Text = "DutyTime" Then
                My.Application.OpenForms(index).Close()
            End If
        Next
        Me.Close()
    End Sub
End Class
