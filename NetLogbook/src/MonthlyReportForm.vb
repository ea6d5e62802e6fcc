''' <summary>
''' Shows one month of logbook flights in a 28-column grid, with one row per flight, an off-road
''' summary row at the top, and monthly and logsheet totals rows at the bottom. On load the form
''' restores its saved bounds and column widths, and HeaderWorker fills the header and field-name
''' arrays. Once the form is shown, LoadWorker sets up the two late-bound SQL commands and picks the
''' starting month from the database. LoadMonthReport is then driven by the month combo box, the
''' year spinner and the previous/next buttons, which all update currentMonth and currentYear and
''' push them back to the selectors through RefreshSelectors. The monthChangeReady flag makes a
''' change that wraps the year reload only once, and on closing the column widths and window bounds
''' are saved back to settings.
''' </summary>
Public NotInheritable Class MonthlyReportForm
    '******************************************************************
    ' Private Declarations
    '******************************************************************
    Private logCommand, checkCommand As Object
    Private ReadOnly spareCommand1, spareCommand2 As Object
    ''' <summary>
    ''' Runs in the background only to fill columnHeaders and columnNames; its completion handler
    ''' copies the headers into the grid on the UI thread.
    ''' </summary>
    Private WithEvents HeaderWorker As New System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' Started from Shown; it sets up both commands and sets currentMonth and currentYear, then its
    ''' completion handler syncs the selectors, and that sync can trigger the first report load.
    ''' </summary>
    Private WithEvents LoadWorker As New System.ComponentModel.BackgroundWorker
    Private ReadOnly emptyResult As New DataSet("TNo Results Returned From Database...")
    ''' <summary>
    ''' Shared loop counter used by several methods below; each loop resets it, so it carries no
    ''' value between calls.
    ''' </summary>
    Private columnIndex As Int32
    ''' <summary>
    ''' currentMonth runs from 1 to 12 and stays 0 until LoadWorker sets it; LoadMonthReport treats
    ''' 0 as "not ready".
    ''' </summary>
    Private currentMonth, currentYear As Integer
    Private ReadOnly reportDate As DateTime
    ''' <summary>
    ''' When False, the next month combo change is absorbed instead of loading, so a step that also
    ''' moves the year reloads only once, from the year spinner.
    ''' </summary>
    Private monthChangeReady As Boolean = False
    ''' <summary>
    ''' Both arrays are indexed by grid column 0 to 27; column 0 has no field name of its own, and
    ''' its date is read through columnNames(7).
    ''' </summary>
    Private ReadOnly columnHeaders(31), columnNames(27) As String
    ''' <summary>
    ''' Grid row index of the "Monthly Totals" row from the last load; the "Logsheet Totals" row
    ''' sits directly under it.
    ''' </summary>
    Private totalsRow As Integer = -1 'not set

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Saves all 28 column widths as strings, which the Load handler reads back with CInt.
    ''' </summary>
    Private Sub MonthlyReportForm_FormClosing(ByVal sender As Object, _
                     ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        For columnIndex = 0 To 27
            My.Settings.LogPageWidths(columnIndex) = ReportGrid.Columns(columnIndex).Width.ToString
        Next
        ' When the form is maximized or minimized, RestoreBounds supplies the normal-state
        ' position and size, so the form reopens at its last normal bounds.
        If WindowState = FormWindowState.Normal Then
            My.Settings.LogPageLocation = Me.Location
            My.Settings.LogPageSize = Me.Size
        Else
            My.Settings.LogPageLocation = Me.RestoreBounds.Location
            My.Settings.LogPageSize = Me.RestoreBounds.Size
        End If
        My.Settings.Save()

    End Sub

    ''' <summary>
    ''' The commands are created by name from AppHelpers.HostAssembly and held as Object, so every
    ''' later member call on them is late-bound; LoadWorker_DoWork gives them their text, parameters
    ''' and connection.
    ''' </summary>
    Private Sub MonthlyReportForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' the two SQL commands
        logCommand = AppHelpers.HostAssembly.CreateInstance("System.Data.SqlClient.SqlCommand")
        checkCommand = AppHelpers.HostAssembly.CreateInstance("System.Data.SqlClient.SqlCommand")

        Me.DoubleBuffered = True
        ' This upper year limit matches the clamps in NextButton_Click and YearUpDown_Leave.
        YearUpDown.Maximum = Year(Now) + 5
        Me.Location = My.Settings.LogPageLocation
        Me.Size = My.Settings.LogPageSize
        ReportGrid.ColumnCount = 28
        ReportGrid.RowCount = 2

        For columnIndex = 0 To 27
            Dim width As Int32 = CInt(My.Settings.LogPageWidths(columnIndex))
            ' A stored width of 0 falls back to 10, so no column is set to zero width.
            If width = 0 Then width = 10
            ReportGrid.Columns(columnIndex).Width = width
        Next
        ' Headers are built off the UI thread; the grid itself is only touched in the completion
        ' handler.
        Me.HeaderWorker.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Each header contains a line break so it shows on two lines; columnNames maps grid columns 1
    ''' to 27 to the result-set field names read by FillFlightRow and AddToTotals.
    ''' </summary>
    Private Sub HeaderWorker_DoWork(ByVal sender As System.Object, _
                     ByVal e As System.ComponentModel.DoWorkEventArgs) _
                Handles HeaderWorker.DoWork

        columnHeaders(0) = "DATE" + Environment.NewLine
        columnHeaders(1) = "AP/" + Environment.NewLine + "UNIT"
        columnHeaders(2) = "FLIGHT" + Environment.NewLine
        columnHeaders(3) = "TOTAL" + Environment.NewLine
        columnHeaders(4) = "S-E" + Environment.NewLine
        columnHeaders(5) = "MULTI" + Environment.NewLine
        columnHeaders(6) = "INSTR" + Environment.NewLine
        columnHeaders(7) = "DAY" + Environment.NewLine + "STARTED"
        columnHeaders(8) = "NIGHT" + Environment.NewLine + "STARTED"
        columnHeaders(9) = "NO.OF" + Environment.NewLine + "LANDINGS"
        columnHeaders(10) = "NO.OF" + Environment.NewLine + "APPROACH"
        columnHeaders(11) = "NO.OF" + Environment.NewLine + "HOLDS"
        columnHeaders(12) = "NO.OF" + Environment.NewLine + "DIVERTS"
        columnHeaders(13) = "D/S" + Environment.NewLine + "LANDINGS"
        columnHeaders(14) = "D/S" + Environment.NewLine + "APPROACH"
        columnHeaders(15) = "D/S" + Environment.NewLine + "HOLDS"
        columnHeaders(16) = "D/S" + Environment.NewLine + "DIVERTS"
        columnHeaders(17) = "se_landing_on_snow" + Environment.NewLine
        columnHeaders(18) = "TIME OF " + Environment.NewLine
        columnHeaders(19) = "NO.OF" + Environment.NewLine + "LANDINGS"
        columnHeaders(20) = "D/S" + Environment.NewLine + "LANDINGS"
        columnHeaders(21) = "NO.OF" + Environment.NewLine + "APPROACH"
        columnHeaders(22) = "D/S" + Environment.NewLine + "APPROACH"
        columnHeaders(23) = "APPROACH" + Environment.NewLine
        columnHeaders(24) = "NO.OF" + Environment.NewLine + "HOLDS"
        columnHeaders(25) = "D/S" + Environment.NewLine + "HOLDS"
        columnHeaders(26) = "REMARKS" + Environment.NewLine
        columnHeaders(27) = "NO.OF" + Environment.NewLine
        columnNames(1) = "ap_reg"
        columnNames(2) = "ap_type"
        columnNames(3) = "ap_platform"
        columnNames(4) = "log_no"
        columnNames(5) = "time_of_flight"
        columnNames(6) = "time_of_flight_single_engine"
        columnNames(7) = "time_of_flight_multi_engine"
        columnNames(8) = "time_of_flight_instrument"
        columnNames(9) = "time_day_actual"
        columnNames(10) = "time_night_actual"
        columnNames(11) = "se_ac_landings"
        columnNames(12) = "se_normal_approach"
        columnNames(13) = "se_minimum_approach"
        columnNames(14) = "se_precision_approach"
        columnNames(15) = "se_non_precision_approach"
        columnNames(16) = "approach_visual"
        columnNames(17) = "se_landing_on_snow"
        columnNames(18) = "se_landing_on_water"
        columnNames(19) = "se_landing_on_offshore"
        columnNames(20) = "se_landings_on_unpaved"
        columnNames(21) = "se_practice_power_landing"
        columnNames(22) = "forced_landing_unpowered"
        columnNames(23) = "se_circling_approach"
        columnNames(24) = "se_agricultural_landing"
        columnNames(25) = "ac_practice_area"
        columnNames(26) = "general"
        columnNames(27) = "se_as_captain"
    End Sub

    Private Sub HeaderWorker_RunWorkerCompleted(ByVal sender As System.Object, _
                     ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) _
               Handles HeaderWorker.RunWorkerCompleted

        ' Sorting is turned off because row order carries meaning: the summary row, then the
        ' flights, a blank row and the totals rows.
        For columnIndex = 0 To 27
            ReportGrid.Columns(columnIndex).HeaderCell.Value = columnHeaders(columnIndex)
            ReportGrid.Columns(columnIndex).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
    End Sub

    ''' <summary>
    ''' Pushes currentMonth and currentYear into the selectors, month first and then year; each
    ''' assignment fires its change handler, and while monthChangeReady is False the month change is
    ''' absorbed so only the year change loads the report.
    ''' </summary>
    Public Sub RefreshSelectors()
        Dim monthIndex As Integer = currentMonth - 1
        ' A selector is only touched when its value differs, so its change handler, and with it a
        ' reload, does not fire for nothing.
        If MonthComboBox.SelectedIndex <> monthIndex Then
            MonthComboBox.BeginUpdate()
            MonthComboBox.SelectedIndex = monthIndex
            MonthComboBox.EndUpdate()
        End If
        If YearUpDown.Value <> currentYear Then
            YearUpDown.Value = currentYear
        End If
    End Sub

    ''' <summary>
    ''' Loads the month's rows with logCommand and the off-road totals with checkCommand, then lays
    ''' out the grid: row 0 holds the summary, flights start at row 2, then come one blank row and
    ''' the monthly and logsheet totals rows.
    ''' </summary>
    Public Sub LoadMonthReport()
        ' currentMonth is 0 until LoadWorker has set it, so early selector events do nothing here.
        If currentMonth <> 0 Then
            Dim MyDataTable As New DataTable
            Dim rowIndex, rowCount As Integer
            Dim totals As Double()
            ' Indices 2 to 18 accumulate grid columns 9 to 25 (index = column − 7); indices 0 and
            ' 1 stay 0.
            ReDim totals(18)
            Dim alternate As Boolean = False

            Dim startTime As DateTime = New DateTime(currentYear, currentMonth, 1, 0, 0, 0, DateTimeKind.Utc)
            ' The range ends one minute before the next month starts, so month 3 runs from the 1st
            ' at 00:00 to the 31st at 23:59, both tagged UTC; AddMonths carries month 12 into the
            ' next year.
            Dim endTime As DateTime = startTime.AddMonths(1).AddMinutes(-1)

            logCommand.Parameters("@StartTime").Value = startTime
            logCommand.Parameters("@EndTime").Value = endTime
            ' execute it
            Try
                ' The shared connection is opened only if it is closed, and the Finally block
                ' closes it even after the Return in the Catch.
                If AppHelpers.GetLogbookConnection().State = ConnectionState.Closed Then
                    AppHelpers.GetLogbookConnection().Open()
                End If

                Using reader As Object = logCommand.ExecuteReader
                    MyDataTable.Load(reader)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message.ToString)
                ' On a query error the grid keeps the previous month's contents.
                Return
            Finally
                AppHelpers.GetLogbookConnection().Close()
            End Try

            Dim row As DataRow
            rowCount = MyDataTable.Rows.Count
            checkCommand.Parameters("@StartTime").Value = startTime

            ' Runs checkCommand with the same start time; the returned array has 17 slots, which
            ' stay Nothing if no row came back or the query failed.
            Dim offRoadTotals As Object() = GetOffRoadTotals()

            ' Grid rows are reused between loads, so the old totals rows' red text is reset;
            ' otherwise a flight row landing there would be drawn red. totalsRow is −1 before the
            ' first load, so this step is skipped then.
            If totalsRow > 0 Then
                ResetTotalsRowColors(totalsRow)
            End If

            ' Hiding the grid while rows are written avoids a repaint on every cell change.
            ReportGrid.Visible = False
            ' n result rows need at most n + 5 grid rows: 2 top rows, n flights, 1 blank row and 2
            ' totals rows.
            ReportGrid.RowCount = rowCount + 5
            FillSummaryRow(0, "Off Road - Other Aerodromes", offRoadTotals, Color.Red)
            rowIndex = 2
            For Each row In MyDataTable.Rows
                ' Rows whose columnNames(27) field is "1" are not listed but still count in the
                ' totals; listed rows alternate between the two app colours.
                If row(columnNames(27)).ToString <> "1" Then
                    alternate = Not alternate
                    Dim rowColor As Color
                    rowColor = If(alternate, AppHelpers.PrimaryColor, AppHelpers.SecondaryColor)
                    FillFlightRow(rowIndex, row, rowColor, totals)
                    rowIndex = rowIndex + 1
                Else
                    AddToTotals(row, totals)
                End If
            Next
            ' Blank separator row; clearing it removes values left over from an earlier, longer
            ' month.
            ClearRow(rowIndex)
            rowIndex = rowIndex + 1
            FillTotalsRows(rowIndex, totals)
            ' Trims the grid so it ends at the logsheet row; for example, with 3 listed flights in
            ' rows 2 to 4, row 5 is blank, the totals fill rows 6 and 7, and RowCount becomes 8.
            ReportGrid.RowCount = rowIndex + 2
            ReportGrid.Visible = True
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Reads the first row of checkCommand's result as 17 values; on error it shows the message and
    ''' still returns the array, with any unread slots left as Nothing.
    ''' </summary>
    Private Function GetOffRoadTotals() As Object()

        Dim Value(16) As Object
        Try
            If AppHelpers.GetLogbookConnection().State = ConnectionState.Closed Then AppHelpers.GetLogbookConnection().Open()
            Using reader As Object = checkCommand.ExecuteReader

                If reader.Read Then
                    For i As Integer = 0 To 16
                        Value(i) = reader(i)
                    Next
                End If

            End Using
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            AppHelpers.GetLogbookConnection().Close()

        End Try
        Return Value


    End Function
    ''' <summary>
    ''' Maps the 17 summary values onto grid columns 9 to 25 (value index + 9); slots 0 to 9 and 14
    ''' to 16 are formatted as hours and slots 10 to 13 are shown as plain text, the same time/count
    ''' split used for flight rows. Null values pass through ?.ToString as Nothing.
    ''' </summary>
    Private Sub FillSummaryRow(ByVal Row As Int32, ByVal Title As String, ByVal value() As Object, ByVal col As Color)
        With ReportGrid.Rows.Item(Row)
            .DefaultCellStyle.ForeColor = col
            .Cells(0).Value = Title
            Dim i As Integer
            For i = 0 To 9
                .Cells(i + 9).Value = AppHelpers.FormatDecimalHours(value(i)?.ToString)
            Next
            For columnIndex = 10 To 13
                .Cells(columnIndex + 9).Value = value(columnIndex)?.ToString()
            Next
            For columnIndex = 14 To 16
                .Cells(columnIndex + 9).Value = AppHelpers.FormatDecimalHours(
                        value(columnIndex)?.ToString)
            Next
        End With

    End Sub
    ''' <summary>
    ''' Resets the back colour to white and blanks every cell.
    ''' </summary>
    Private Sub ClearRow(ByVal Row As Int32)
        ReportGrid.Rows.Item(Row).DefaultCellStyle.BackColor = Color.White
        For Each rowcell As DataGridViewCell In ReportGrid.Rows.Item(Row).Cells
            rowcell.Value = Nothing
        Next
    End Sub
    ''' <summary>
    ''' Resets the fore colour of the given row and the one below it, the pair written by
    ''' FillTotalsRows.
    ''' </summary>
    Private Sub ResetTotalsRowColors(ByVal Row As Int32)
        ReportGrid.Rows.Item(Row).DefaultCellStyle.ForeColor = Color.Black
        Row = Row + 1
        ReportGrid.Rows.Item(Row).DefaultCellStyle.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Writes one flight into grid row Row and adds columns 9 to 25 into Marr. Column 0 shows the
    ''' date part of the columnNames(7) field, and columns 7 and 8 show the times of their own
    ''' fields.
    ''' </summary>
    Private Sub FillFlightRow( _
                    ByVal Row As Int32, _
                    ByVal rw As DataRow, _
                    ByVal C As Color, _
                    ByRef Marr() As Double)

        With ReportGrid.Rows.Item(Row)
            .DefaultCellStyle.BackColor = C
            .Cells(0).Value = Convert.ToDateTime(rw(columnNames(7))).ToString("dd-MMM-yyyy")
            Dim column As Integer
            For column = 1 To 6
                .Cells(column).Value = rw(columnNames(column))
            Next
            For columnIndex = 7 To 8
                .Cells(columnIndex).Value = Convert.ToDateTime(rw(columnNames(columnIndex))).ToString("HH:mm")
            Next
            For columnIndex = 9 To 18
                .Cells(columnIndex).Value = AppHelpers.FormatDecimalHours(rw(columnNames(columnIndex)))
                Marr(columnIndex - 7) += Convert.ToDouble(rw(columnNames(columnIndex)))
            Next
            ' Columns 19 to 22 hold counts, so they are shown unformatted while still being
            ' summed.
            For columnIndex = 19 To 22
                .Cells(columnIndex).Value = rw(columnNames(columnIndex))
                Marr(columnIndex - 7) += Convert.ToDouble(rw(columnNames(columnIndex)))
            Next
            For columnIndex = 23 To 25
                .Cells(columnIndex).Value = AppHelpers.FormatDecimalHours(rw(columnNames(columnIndex)))
                Marr(columnIndex - 7) += Convert.ToDouble(rw(columnNames(columnIndex)))
            Next
            For columnIndex = 26 To 27
                .Cells(columnIndex).Value = rw(columnNames(columnIndex))
            Next

        End With
    End Sub

    ''' <summary>
    ''' Adds the same columns 9 to 25 as FillFlightRow, so hidden rows count in the totals exactly
    ''' as listed ones do.
    ''' </summary>
    Private Sub AddToTotals(ByVal rw As DataRow, ByRef Marr() As Double)
        For column As Integer = 9 To 25
            Marr(column - 7) += Convert.ToDouble(rw(columnNames(column)))
        Next
    End Sub
    ''' <summary>
    ''' Writes "Monthly Totals" at Row with the same hour/count split as flight rows, then "Logsheet
    ''' Totals" at Row + 1, and stores Row so the next load can reset its colours.
    ''' </summary>
    Private Sub FillTotalsRows(ByVal Row As Int32, ByVal Marr() As Double)
        totalsRow = Row
        With ReportGrid.Rows.Item(Row)
            .DefaultCellStyle.BackColor = Color.White
            .DefaultCellStyle.ForeColor = Color.Red
            .Cells(0).Value = "Monthly Totals"
            Dim column As Integer
            For column = 1 To 8
                .Cells(column).Value = Nothing
            Next
            For columnIndex = 9 To 18
                .Cells(columnIndex).Value = AppHelpers.FormatDecimalHours(Marr(columnIndex - 7))
            Next
            For columnIndex = 19 To 22
                .Cells(columnIndex).Value = Marr(columnIndex - 7)
            Next
            For columnIndex = 23 To 25
                .Cells(columnIndex).Value = AppHelpers.FormatDecimalHours(Marr(columnIndex - 7))
            Next
            For columnIndex = 26 To 27
                .Cells(columnIndex).Value = Nothing
            Next
            ' Skip(2).Take(8) sums Marr indices 2 to 9, which are grid columns 9 to 16; for
            ' example, totals of 1.5 and 0.5 there and zero elsewhere give 2.0, shown in column 1.
            Dim logsheetTotal As Double = Marr.Skip(2).Take(8).Sum
            Row = Row + 1
            With ReportGrid.Rows.Item(Row)
                .DefaultCellStyle.ForeColor = Color.Red
                .DefaultCellStyle.BackColor = Color.White
                .Cells(0).Value = "Logsheet Totals"
                .Cells(1).Value = AppHelpers.FormatDecimalHours(logsheetTotal)
                For columnIndex = 2 To 27
                    .Cells(columnIndex).Value = Nothing
                Next
            End With

        End With
    End Sub

    ''' <summary>
    ''' Steps back one month; when it wraps to December it clears monthChangeReady, so
    ''' RefreshSelectors reloads once through the year change. Below 1900 it pins the view to
    ''' January 1900, where the selectors usually already match and no reload happens.
    ''' </summary>
    Private Sub PreviousButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreviousButton.Click
        currentMonth -= 1
        If currentMonth < 1 Then
            currentMonth = 12
            currentYear -= 1
            monthChangeReady = False
        End If
        If currentYear < 1900 Then
            currentYear = 1900
            currentMonth = 1
            monthChangeReady = True
        End If

        RefreshSelectors()
    End Sub
    ''' <summary>
    ''' Mirrors PreviousButton_Click; stepping past December of the last allowed year (current year
    ''' + 5) undoes the step and stays on that December.
    ''' </summary>
    Private Sub NextButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NextButton.Click
        currentMonth += 1
        If currentMonth > 12 Then
            currentMonth = 1
            currentYear += 1
            monthChangeReady = False
        End If
        If currentYear > Year(Now) + 5 Then
            currentYear -= 1
            currentMonth = 12
            monthChangeReady = True
        End If
        RefreshSelectors()
    End Sub
    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Keeps currentMonth in step with the combo (index 0 is month 1); the first change after
    ''' monthChangeReady went False is only absorbed, and it re-arms the flag.
    ''' </summary>
    Private Sub MonthComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MonthComboBox.SelectedIndexChanged
        currentMonth = MonthComboBox.SelectedIndex + 1
        If monthChangeReady Then
            LoadMonthReport()
        Else
            monthChangeReady = True
        End If
    End Sub
    ''' <summary>
    ''' Every year change reloads the report, whether it comes from the spinner, the Leave clamp or
    ''' RefreshSelectors.
    ''' </summary>
    Private Sub YearUpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles YearUpDown.ValueChanged
        currentYear = YearUpDown.Value
        LoadMonthReport()
    End Sub

    Private Sub YearUpDown_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles YearUpDown.Leave
        ' Setting Value here fires ValueChanged, so a clamped year also reloads.
        If YearUpDown.Value < 1900 Then YearUpDown.Value = 1900
        If YearUpDown.Value > Year(Now) + 5 Then
            YearUpDown.Value = Year(Now) + 5
        End If
    End Sub

    ''' <summary>
    ''' Started on Shown rather than Load, so the form appears before the database is queried.
    ''' </summary>
    Private Sub MonthlyReportForm_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        LoadWorker.RunWorkerAsync()
    End Sub
    Private Sub LoadWorker_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) _
        Handles LoadWorker.DoWork
        ' The first call runs get_log_page before any parameters are added, and ExecuteScalar's
        ' result picks the month to open; a null or DBNull result falls back to the current date.
        With logCommand
            .CommandText = "get_log_page"
            .CommandType = CommandType.StoredProcedure

            .Connection = AppHelpers.GetLogbookConnection()

        End With
        If AppHelpers.GetLogbookConnection().State = ConnectionState.Closed Then AppHelpers.GetLogbookConnection().Open()
        Dim lastDate As Object = Nothing
        Try
            lastDate = logCommand.ExecuteScalar()
        Finally
            AppHelpers.GetLogbookConnection().Close()
        End Try
        Dim PassedDate As DateTime
        If Not lastDate Is Nothing AndAlso lastDate IsNot DBNull.Value Then PassedDate = Convert.ToDateTime(lastDate) Else PassedDate = Now
        currentYear = Year(PassedDate)
        currentMonth = Month(PassedDate)


        With logCommand
            .CommandText = "get_log_page"
            ' These parameters are added only after that scalar call; LoadMonthReport fills them
            ' for each month.
            .Parameters.Add("@StartTime", SqlDbType.DateTime)
            .Parameters.Add("@EndTime", SqlDbType.DateTime)
        End With
        With checkCommand
            .CommandText = "check_for_log_page"
            .CommandType = CommandType.StoredProcedure
            .Parameters.Add("@StartTime", SqlDbType.DateTime)
        End With

        ' connection 
        checkCommand.Connection = AppHelpers.GetLogbookConnection()
        logCommand.Connection = AppHelpers.GetLogbookConnection()
    End Sub

    Private Sub LoadWorker_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) _
        Handles LoadWorker.RunWorkerCompleted
        ' An exception from DoWork arrives here; in that case the selectors are not synced and no
        ' report loads.
        If e.Error IsNot Nothing Then
            MsgBox(e.Error.Message.ToString)
            Return
        End If
        RefreshSelectors()
    End Sub
    ''' <summary>
    ''' Rebuilds the flight's start time from the date text in column 0 and the HH:mm text in column
    ''' 7, minus one minute, and sends it to an open "Edit a Flight" child or to a new
    ''' TimeEntryForm. On rows without those values (summary, blank or totals rows), the ToString or
    ''' the parse throws, and the empty Catch ignores the click.
    ''' </summary>
    Private Sub ReportGrid_CellDoubleClick(ByVal sender As System.Object, ByVal e As DataGridViewCellEventArgs) Handles ReportGrid.CellDoubleClick
        Try
            Dim dateText As String = ReportGrid.CurrentRow.Cells.Item(0).Value.ToString
            Dim timeText As String = ReportGrid.CurrentRow.Cells.Item(7).Value.ToString
            Dim Datum As DateTime = DateTime.Parse(dateText + " " + timeText).AddMinutes(-1)

            Dim flag As Boolean = False
            Dim i As Integer
            For i = 0 To Me.MdiParent.MdiChildren.Length - 1
                ' Every child titled "Edit a Flight" is cast to TimeEntryForm and searched, and
                ' the new-form branch below is skipped.
                If Me.MdiParent.MdiChildren(i).Text = "Edit a Flight" Then ' It already exists
                    Dim child As Form = Me.MdiParent.MdiChildren(i)
                    CType(child, TimeEntryForm).FindRecordByDate(Datum)
                    flag = True
                    child.BringToFront()
                End If
            Next i

            If flag = False Then
                Dim f As New TimeEntryForm
                f.MdiParent = Me.MdiParent
                f.Show()
                f.FindRecordByDate(Datum)
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' A right-click opens the menu at the click point, relative to the grid.
    ''' </summary>
    Private Sub ReportGrid_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles ReportGrid.MouseDown
        Try
            If e.Button = Windows.Forms.MouseButtons.Right AndAlso
                ReportGrid.Rows.Count > 0 Then
                GridContextMenu.Show(CType(sender, Control), e.Location)
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Copies only the currently selected cells.
    ''' </summary>
    Private Sub CopyMenuItem_Click(sender As Object, e As EventArgs) Handles CopyMenuItem.Click
        Try
            Clipboard.SetDataObject(ReportGrid.GetClipboardContent)
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Selects every cell first, so the whole grid, totals rows included, goes to the clipboard.
    ''' </summary>
    Private Sub SelectAllMenuItem_Click(sender As Object, e As EventArgs) Handles SelectAllMenuItem.Click
        Try
            ReportGrid.SelectAll()
            Clipboard.SetDataObject(ReportGrid.GetClipboardContent)
        Catch
        End Try
    End Sub

End Class
