' Builds a summary of logbook entries as a grid and a stacked bar graph. Rows are categories
' chosen by ViewModeBox: thirteen time columns, the log types, or four counts. Each data column is
' one period or one type, and each is filled by its own stored-procedure call through late-bound
' SqlClient objects. Startup runs in order: ReportForm_Load creates the commands, StartupWorker
' reads the first and last entry dates, and its completion fills the selectors and runs the first
' refresh. SharedDateType holds the current level; it is set by the selector handlers and by
' double-clicks on the graph or column headers, which drill one level down and refresh.
' RefreshButton_Click rebuilds MainGrid, moves unselected rows' values into ShadowGrid so they
' drop out of totals and bars, and hands the scale to Resize_ReportForm for HeaderPanel_Paint.
Option Explicit On

Partial Public NotInheritable Class ReportForm
    ''' <summary>
    ''' Created in ReportForm_Load from type names through AppHelpers.HostAssembly and used
    ''' late-bound. The times pair runs the per-column queries and is shared with startup,
    ''' LoadTypeRows and Load_ReportForm. The printtimes pair lists the types in Simulator mode, so
    ''' that list stays intact while timesDataset is refilled for each column.
    ''' </summary>
    Private timesCommand, timesAdapter, printtimesCommand, printtimesAdapter As Object
    ''' <summary>
    ''' DoWork reads the date limits off the UI thread; RunWorkerCompleted then fills the selectors
    ''' and runs the first refresh.
    ''' </summary>
    Private WithEvents StartupWorker As New System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' Filled by LoadTypeRows on its first call only and reused for every later refresh.
    ''' </summary>
    Private ReadOnly typesDataset As New DataSet
    ''' <summary>
    ''' Cleared and refilled before each column; the Fill helpers read its first table.
    ''' </summary>
    Private ReadOnly timesDataset As New DataSet
    Private ReadOnly printtimesDataset As New DataSet

    ''' <summary>
    ''' Start and finish of the period for one column, quoted into the query text. The finish is the
    ''' start of the next period, e.g. 1 March 2020 and 1 April 2020.
    ''' </summary>
    Private GDStartDate, GDFinishDate As String
    ''' <summary>
    ''' Dates of the first and last rows returned by LogTimesQueryLimit, set in
    ''' StartupWorker_DoWork.
    ''' </summary>
    Private GLowPeriod, GHighPeriod As Date
    ''' <summary>
    ''' Years of GLowPeriod and GHighPeriod; they bound the year columns and the decade and year
    ''' lists.
    ''' </summary>
    Private GLowPeriodYear, GHighPeriodYear As Integer
    ''' <summary>
    ''' Index of the last data row; the Total row sits at GHighPeriodRow + 1.
    ''' </summary>
    Private GHighPeriodRow As Integer
    ''' <summary>
    ''' Index of the last data column, which equals the number of data columns because column 0
    ''' holds the row labels.
    ''' </summary>
    Private GHighPeriodColumn As Integer
    ''' <summary>
    ''' Pixel scale set by Resize_ReportForm: the height per unit of value and the width of one bar.
    ''' </summary>
    Private GGridRowHeight, GGridColumnWidth As Single

    ''' <summary>
    ''' One colour per data row, loaded from My.Settings.GraphColors as ARGB integers; the graph
    ''' maps rows past 15 modulo 16.
    ''' </summary>
    Private GraphColors(0 To 15) As Color

    Private GraphTitle As String
    ''' <summary>
    ''' True while a drill-down sets the selectors, so their handlers leave SharedDateType alone.
    ''' </summary>
    Private DrillingDown As Boolean = False

    ''' <summary>
    ''' Whether each row counts in the totals and the graph; rows past index 15 have no flag and are
    ''' always shown.
    ''' </summary>
    Private BarSelected(0 To 15) As Boolean
    ''' <summary>
    ''' Current report level. "(Last Entry)" is one column per year, "Decade" the years of YearBox's
    ''' decade, "Financial Year" the twelve months of MonthBox's year, "Month" the days of
    ''' SubPeriodBox's month, and "Simulator" one column per type.
    ''' </summary>
    Private SharedDateType As String
    ''' <summary>
    ''' Starts True so selector changes during setup do not trigger a refresh; drill-downs set it
    ''' True around their own changes and then refresh once at the end.
    ''' </summary>
    Private SuppressRefresh As Boolean = True
    ''' <summary>
    ''' Largest value in the Total row after the last refresh; it sets the vertical scale.
    ''' </summary>
    Private MaxColumnTotal As Double

    ''' <summary>
    ''' Thirteen data rows plus Total for the Calendar Year view.
    ''' </summary>
    Private ReadOnly TimeRowLabels As String() = {"Time 1", "Time 2", "Time 3", "Time 4", "Time 5", "Time 6", "Time 7", "Time 8", "Time 9", "Time 10", "Time 11", "Time 12", "Time 13", "Total"}
    ''' <summary>
    ''' Query column names, in the same order as the first thirteen TimeRowLabels.
    ''' </summary>
    Private ReadOnly TimeColumns As String() = {"Time1", "Time2", "Time3", "Time4", "Time5", "Time6", "Time7", "Time8", "Time9", "Time10", "Time11", "Time12", "Time13"}
    ''' <summary>
    ''' Four data rows plus Total for the Date Period view, matched in order by CountColumns.
    ''' </summary>
    Private ReadOnly CountRowLabels As String() = {"Count 1", "Count 2", "Count 3", "Count 4", "Total"}
    Private ReadOnly CountColumns As String() = {"Count1", "Count2", "Count3", "Count4"}

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub RefreshButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshButton.Click
        ' A failing statement is skipped and the refresh carries on, so the cursor and button are
        ' still restored at the end.
        ' The startup worker uses the same command and dataset, and its completion runs a refresh.
        If StartupWorker.IsBusy Then Exit Sub
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        RefreshButton.Enabled = False
        MainGrid.Rows.Clear()
        ShadowGrid.Rows.Clear()
        ' Both grids shrink to the label column. Each period below adds one column with
        ' ColumnCount += 1 and C counts them, so column C is always the one just added.
        MainGrid.ColumnCount = 1
        ShadowGrid.ColumnCount = 1

        Dim C, I, J As Integer
        Dim NextYear, DayCount, TypeCount As Integer
        Dim FTType, SubType As String
        Dim StartDay, NextDay As Date
        Dim Total, ColumnTotal As Double

        ' The view mode fixes the rows; LoadTypeRows also clears the grids again and relies on the
        ' cached type list.
        Select Case ViewModeBox.Text
            Case "Calendar Year"
                LoadTimeRows()
            Case "Financial Year"
                LoadTypeRows()
            Case "Date Period"
                LoadCountRows()
        End Select

        Select Case SharedDateType
            Case "(Last Entry)"
                GraphTitle = "Summary - " & ViewModeBox.Text
                ' The grid stays hidden while columns are added and is shown again once the totals
                ' are in.
                MainGrid.Visible = False
                C = 0
                For I = GLowPeriodYear To GHighPeriodYear
                    MainGrid.ColumnCount += 1
                    GDStartDate = "1 January " & CStr(I)
                    ' The start is spelled out, while CStr writes the finish in the current
                    ' culture's date format; for I = 2019 the range is 1 January 2019 to 1 January
                    ' 2020.
                    GDFinishDate = CStr(Convert.ToDateTime(GDStartDate).AddYears(1))
                    ' Clear keeps the dataset's tables, so each Fill reloads Tables(0), which the
                    ' Fill helper then reads.
                    timesDataset.Clear()
                    Select Case ViewModeBox.Text
                        Case "Calendar Year"
                            ' One query per year column, with the dates placed in the command text
                            ' inside single quotes.
                            timesCommand.CommandText = "exec LogTimesQuery '" & GDStartDate & "', '" & GDFinishDate & "'"
                            timesAdapter.Fill(timesDataset)
                            C += 1
                            MainGrid.Columns(C).HeaderCell.Value = I.ToString
                            FillTimesColumn(C)
                        Case "Financial Year"
                            timesCommand.CommandText = "exec LogTypesQuery '" & GDStartDate & "', '" & GDFinishDate & "'"
                            timesAdapter.Fill(timesDataset)
                            C += 1
                            MainGrid.Columns(C).HeaderCell.Value = I.ToString
                            FillTypesColumn(C)
                        Case "Date Period"
                            timesCommand.CommandText = "exec LogCountsQuery '" & GDStartDate & "', '" & GDFinishDate & "'"
                            timesAdapter.Fill(timesDataset)
                            C += 1
                            MainGrid.Columns(C).HeaderCell.Value = I.ToString
                            FillCountsColumn(C)
                    End Select
                Next

            Case "Decade"
                GraphTitle = ViewModeBox.Text & " - " & YearBox.Text
                MainGrid.Visible = False
                C = 0
                For I = GLowPeriodYear To GHighPeriodYear
                    ' Keeps only years of the chosen decade: for YearBox "2010s" the first three
                    ' characters give 201, and 2015 / 10 truncates to 201.
                    If Int(I / 10) = Val(YearBox.Text.Substring(0, 3)) Then
                        timesDataset.Clear()
                        MainGrid.ColumnCount += 1
                        GDStartDate = "1 January " & CStr(I)
                        GDFinishDate = CStr(Convert.ToDateTime(GDStartDate).AddYears(1))
                        Select Case ViewModeBox.Text
                            Case "Calendar Year"
                                timesCommand.CommandText = "exec LogTimesQuery '" & GDStartDate & "', '" & GDFinishDate & "'"
                                timesAdapter.Fill(timesDataset)
                                C += 1
                                MainGrid.Columns(C).HeaderCell.Value = I.ToString
                                FillTimesColumn(C)
                            Case "Financial Year"
                                timesCommand.CommandText = "exec LogTypesQuery '" & GDStartDate & "', '" & GDFinishDate & "'"
                                timesAdapter.Fill(timesDataset)
                                C += 1
                                MainGrid.Columns(C).HeaderCell.Value = I.ToString
                                FillTypesColumn(C)
                            Case "Date Period"
                                timesCommand.CommandText = "exec LogCountsQuery '" & GDStartDate & "', '" & GDFinishDate & "'"
                                timesAdapter.Fill(timesDataset)
                                C += 1
                                MainGrid.Columns(C).HeaderCell.Value = I.ToString
                                FillCountsColumn(C)
                        End Select
                    End If
                Next

            Case "Financial Year"
                GraphTitle = ViewModeBox.Text & " - " & MonthBox.Text
                MainGrid.Visible = False
                C = 0
                ' Twelve month columns for the year in MonthBox.
                For I = 1 To 12
                    timesDataset.Clear()
                    MainGrid.ColumnCount += 1
                    GDStartDate = "1 " & MonthName(I) & " " & MonthBox.Text
                    ' December's finish rolls into the next year: for MonthBox 2019 the range is 1
                    ' December 2019 to 1 January 2020.
                    If I = 12 Then
                        NextYear = CInt(Val(MonthBox.Text))
                        GDFinishDate = "1 January " & CStr(NextYear + 1)
                    Else
                        GDFinishDate = "1 " & MonthName(I + 1) & " " & MonthBox.Text
                    End If
                    Select Case ViewModeBox.Text
                        Case "Calendar Year"
                            timesCommand.CommandText = "exec LogTimesQuery '" & GDStartDate & "', '" & GDFinishDate & "'"
                            timesAdapter.Fill(timesDataset)
                            C += 1
                            ' Headers are abbreviated month names, so the drill-down handlers take
                            ' the month from the bar position rather than from the header.
                            MainGrid.Columns(C).HeaderCell.Value = MonthName(I, True)
                            FillTimesColumn(C)
                        Case "Financial Year"
                            timesCommand.CommandText = "exec LogTypesQuery '" & GDStartDate & "', '" & GDFinishDate & "'"
                            timesAdapter.Fill(timesDataset)
                            C += 1
                            MainGrid.Columns(C).HeaderCell.Value = MonthName(I, True)
                            FillTypesColumn(C)
                        Case "Date Period"
                            timesCommand.CommandText = "exec LogCountsQuery '" & GDStartDate & "', '" & GDFinishDate & "'"
                            timesAdapter.Fill(timesDataset)
                            C += 1
                            MainGrid.Columns(C).HeaderCell.Value = MonthName(I, True)
                            FillCountsColumn(C)
                    End Select
                Next

            Case "Month"
                GraphTitle = ViewModeBox.Text & " - " & SubPeriodBox.Text & " " & MonthBox.Text
                MainGrid.Visible = False
                C = 0
                ' SubPeriodBox lists "(Last Entry)" before January, so its SelectedIndex is the
                ' month number; e.g. February is 2 and gives 29 days in 2020.
                DayCount = DateTime.DaysInMonth(CInt(Val(MonthBox.Text)), SubPeriodBox.SelectedIndex)
                StartDay = CDate("1 " & SubPeriodBox.Text & " " & MonthBox.Text)
                For I = 1 To DayCount
                    timesDataset.Clear()
                    NextDay = DateAdd(DateInterval.Day, 1, StartDay)
                    MainGrid.ColumnCount += 1
                    ' Each day runs to the next midnight, e.g. 05 March 2020 to 06 March 2020;
                    ' StartDay then moves on one day.
                    GDStartDate = Format(StartDay, "dd MMMM yyyy")
                    GDFinishDate = Format(NextDay, "dd MMMM yyyy")
                    StartDay = NextDay
                    Select Case ViewModeBox.Text
                        Case "Calendar Year"
                            timesCommand.CommandText = "exec LogTimesQuery '" & GDStartDate & "', '" & GDFinishDate & "'"
                            timesAdapter.Fill(timesDataset)
                            C += 1
                            MainGrid.Columns(C).HeaderCell.Value = I.ToString
                            FillTimesColumn(C)
                        Case "Financial Year"
                            timesCommand.CommandText = "exec LogTypesQuery '" & GDStartDate & "', '" & GDFinishDate & "'"
                            timesAdapter.Fill(timesDataset)
                            C += 1
                            MainGrid.Columns(C).HeaderCell.Value = I.ToString
                            FillTypesColumn(C)
                        Case "Date Period"
                            timesCommand.CommandText = "exec LogCountsQuery '" & GDStartDate & "', '" & GDFinishDate & "'"
                            timesAdapter.Fill(timesDataset)
                            C += 1
                            MainGrid.Columns(C).HeaderCell.Value = I.ToString
                            FillCountsColumn(C)
                    End Select
                Next

            ' Type columns ignore dates: each query receives only a type name.
            Case "Simulator"
                GraphTitle = ViewModeBox.Text & " - " & DayBox.Text
                MainGrid.Visible = False
                C = 0
                ' "(Last Entry)" gives one column per type, leaving out names that start with "*";
                ' a named type gives one column for each row LogFTTypeQuery returns for it.
                If DayBox.Text = "(Last Entry)" Then
                    printtimesCommand.CommandText = "exec LogFTTypesQuery"
                    printtimesDataset.Clear()
                    printtimesAdapter.Fill(printtimesDataset)
                    TypeCount = printtimesDataset.Tables(0).Rows.Count
                    If TypeCount > 0 Then
                        For I = 0 To TypeCount - 1
                            FTType = CStr(printtimesDataset.Tables(0).Rows(I).Item("FTType"))
                            If FTType.Substring(0, 1) <> "*" Then
                                MainGrid.ColumnCount += 1
                                timesDataset.Clear()
                                Select Case ViewModeBox.Text
                                    Case "Calendar Year"
                                        ' Single quotes in the name are doubled so it stays one
                                        ' SQL string literal, e.g. A'B becomes A''B.
                                        timesCommand.CommandText = "exec LogTimesTypeQuery '" & FTType.Replace("'", "''") & "'"
                                        timesAdapter.Fill(timesDataset)
                                        C += 1
                                        MainGrid.Columns(C).HeaderCell.Value = FTType
                                        FillTimesColumn(C)
                                    Case "Financial Year"
                                        timesCommand.CommandText = "exec LogTypesTypeQuery '" & FTType.Replace("'", "''") & "'"
                                        timesAdapter.Fill(timesDataset)
                                        C += 1
                                        MainGrid.Columns(C).HeaderCell.Value = FTType
                                        FillTypesColumn(C)
                                    Case "Date Period"
                                        timesCommand.CommandText = "exec LogCountsTypeQuery '" & FTType.Replace("'", "''") & "'"
                                        timesAdapter.Fill(timesDataset)
                                        C += 1
                                        MainGrid.Columns(C).HeaderCell.Value = FTType
                                        FillCountsColumn(C)
                                End Select
                            End If
                        Next
                    End If
                Else
                    printtimesCommand.CommandText = "exec LogFTTypeQuery '" & DayBox.Text.Replace("'", "''") & "'"
                    printtimesDataset.Clear()
                    printtimesAdapter.Fill(printtimesDataset)
                    TypeCount = printtimesDataset.Tables(0).Rows.Count
                    If TypeCount > 0 Then
                        For I = 0 To TypeCount - 1
                            SubType = CStr(printtimesDataset.Tables(0).Rows(I).Item("FTType"))
                            timesDataset.Clear()
                            MainGrid.ColumnCount += 1
                            Select Case ViewModeBox.Text
                                Case "Calendar Year"
                                    timesCommand.CommandText = "exec LogTimesTypeQuery '" & SubType.Replace("'", "''") & "'"
                                    timesAdapter.Fill(timesDataset)
                                    C += 1
                                    MainGrid.Columns(C).HeaderCell.Value = SubType
                                    FillTimesColumn(C)
                                Case "Financial Year"
                                    timesCommand.CommandText = "exec LogTypesTypeQuery '" & SubType.Replace("'", "''") & "'"
                                    timesAdapter.Fill(timesDataset)
                                    C += 1
                                    MainGrid.Columns(C).HeaderCell.Value = SubType
                                    FillTypesColumn(C)
                                Case "Date Period"
                                    timesCommand.CommandText = "exec LogCountsTypeQuery '" & SubType.Replace("'", "''") & "'"
                                    timesAdapter.Fill(timesDataset)
                                    C += 1
                                    MainGrid.Columns(C).HeaderCell.Value = SubType
                                    FillCountsColumn(C)
                            End Select
                        Next
                    End If
                End If
        End Select

        ' RowCount less the Total row and one more gives the last data row index; e.g. 14 time
        ' rows give 12, with Total at 13.
        GHighPeriodRow = MainGrid.RowCount - 2
        GHighPeriodColumn = MainGrid.ColumnCount - 1
        ' ShadowGrid takes the same shape so TimesGridColour can swap cell for cell.
        ShadowGrid.RowCount = MainGrid.RowCount
        ShadowGrid.ColumnCount = MainGrid.ColumnCount
        For I = 0 To GHighPeriodColumn
            ' Sorting is off so row indexes keep lining up with BarSelected and GraphColors, and
            ' Total stays last.
            MainGrid.Columns(I).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        For I = 0 To GHighPeriodRow
            ' An unselected row has its values moved into the freshly emptied ShadowGrid, so
            ' MainGrid shows it blank; a selected row only gets its colour.
            If I <= UBound(BarSelected) AndAlso Not BarSelected(I) Then
                TimesGridColour(I)
            Else
                MainGrid.Rows(I).Cells(0).Style.BackColor = GraphColors(I)
            End If
        Next
        ' Totals are summed after the swap, so hidden rows count as 0 through Val; e.g. 1.5 plus a
        ' hidden 2.0 totals 1.5.
        For I = 1 To GHighPeriodColumn
            Total = 0
            For J = 0 To GHighPeriodRow
                Total += Val(MainGrid.Rows(J).Cells(I).Value)
            Next
            MainGrid.Rows(GHighPeriodRow + 1).Cells(I).Value = Total.ToString
        Next
        ' With no data columns MaxColumnTotal stays 0, and Resize_ReportForm leaves the previous
        ' scale in place.
        MaxColumnTotal = 0
        For I = 1 To GHighPeriodColumn
            ColumnTotal = CDbl(MainGrid.Rows(GHighPeriodRow + 1).Cells(I).Value)
            If ColumnTotal > MaxColumnTotal Then MaxColumnTotal = ColumnTotal
        Next
        MainGrid.Visible = True
        Resize_ReportForm()
        Me.Cursor = Cursors.Default
        RefreshButton.Enabled = True
    End Sub

    ''' <summary>
    ''' Swaps a row's data cells between MainGrid and ShadowGrid and colours its label from
    ''' BarSelected. The swap is its own inverse, so each call must match one change of the row's
    ''' flag. RefreshButton_Click calls it once for a new unselected row, and the double-click
    ''' handler calls it after toggling. A selected label is black on its graph colour; an
    ''' unselected one is light gray on gray.
    ''' </summary>
    Private Sub TimesGridColour(ByVal Row As Integer)
        Dim Column As Integer
        Dim CellText As String
        For Column = 1 To GHighPeriodColumn
            CellText = CStr(MainGrid.Rows(Row).Cells(Column).Value)
            MainGrid.Rows(Row).Cells(Column).Value = ShadowGrid.Rows(Row).Cells(Column).Value
            ShadowGrid.Rows(Row).Cells(Column).Value = CellText
        Next
        MainGrid.Rows(Row).Cells(0).Style.ForeColor = If(BarSelected(Row), Color.Black, Color.LightGray)
        MainGrid.Rows(Row).Cells(0).Style.BackColor = If(BarSelected(Row), GraphColors(Row), Color.Gray)
    End Sub

    ''' <summary>
    ''' Sets both grids to fourteen rows and writes the labels into column 0; data columns are added
    ''' later.
    ''' </summary>
    Private Sub LoadTimeRows()
        Dim I As Integer
        MainGrid.RowCount = TimeRowLabels.Length
        ShadowGrid.RowCount = TimeRowLabels.Length
        For I = 0 To TimeRowLabels.Length - 1
            MainGrid.Rows(I).Cells(0).Value = TimeRowLabels(I)
        Next
    End Sub

    ''' <summary>
    ''' Writes rows 0 to 12 from the first row of timesDataset, taking each TimeColumns name in turn
    ''' and dividing its value by 60 in two steps. Row 13, Total, is left for RefreshButton_Click.
    ''' </summary>
    Private Sub FillTimesColumn(ByVal Column As Integer)
        Dim I As Integer
        For I = 0 To TimeColumns.Length - 1
            Dim ColumnName As String = TimeColumns(I)
            ' Truncates rather than rounds to one decimal. For example, 95 / 6 = 15.83, Int
            ' gives 15, and × 0.1 gives 1.5.
            Dim Hours As Double = Int(Val(timesDataset.Tables(0).Rows(0).Item(ColumnName) / 6)) * 0.1
            MainGrid.Rows(I).Cells(Column).Value = Hours
        Next
    End Sub

    ''' <summary>
    ''' Same as LoadTimeRows, for the four counts and Total.
    ''' </summary>
    Private Sub LoadCountRows()
        Dim I As Integer
        MainGrid.RowCount = CountRowLabels.Length
        ShadowGrid.RowCount = CountRowLabels.Length
        For I = 0 To CountRowLabels.Length - 1
            MainGrid.Rows(I).Cells(0).Value = CountRowLabels(I)
        Next
    End Sub

    ''' <summary>
    ''' Copies the four counts from the first result row unchanged into rows 0 to 3.
    ''' </summary>
    Private Sub FillCountsColumn(ByVal Column As Integer)
        Dim I As Integer
        For I = 0 To CountColumns.Length - 1
            Dim ColumnName As String = CountColumns(I)
            MainGrid.Rows(I).Cells(Column).Value = timesDataset.Tables(0).Rows(0).Item(ColumnName)
        Next
    End Sub

    ''' <summary>
    ''' Builds one row per type name from LogTypesList, plus a Total row. The list is fetched
    ''' through the shared times command only while typesDataset has no table, so later calls reuse
    ''' it. With no types nothing is set, and the grid keeps the rows the caller cleared.
    ''' </summary>
    Private Sub LoadTypeRows()
        If typesDataset.Tables.Count < 1 Then
            timesCommand.CommandText = "exec LogTypesList"
            timesCommand.CommandType = CommandType.Text
            timesCommand.Connection = AppHelpers.GetLogbookConnection()
            timesAdapter.Fill(typesDataset)
        End If
        Dim TypeCount As Integer = typesDataset.Tables(0).Rows.Count
        If TypeCount > 0 Then
            MainGrid.Rows.Clear()
            ShadowGrid.Rows.Clear()
            MainGrid.ColumnCount = 1
            ShadowGrid.ColumnCount = 1
            MainGrid.RowCount = TypeCount + 1
            ShadowGrid.RowCount = TypeCount + 1
            Dim I As Integer
            For I = 0 To TypeCount - 1
                MainGrid.Rows(I).Cells(0).Value = typesDataset.Tables(0).Rows(I).Item("TypeName")
            Next
            MainGrid.Rows(TypeCount).Cells(0).Value = "Total"
        End If
    End Sub

    ''' <summary>
    ''' Places each result's Hours in the row whose label matches its TypeName, scanning forward
    ''' only. Results must come in the same order as the LogTypesList rows. With rows A, B, C and
    ''' results A, C, A goes to row 0, B is passed over and left blank, and C goes to row 2.
    ''' </summary>
    Private Sub FillTypesColumn(ByVal Column As Integer)
        Dim Row As Integer = 0
        Dim Index As Integer = 0
        Dim TypeCount As Integer = timesDataset.Tables(0).Rows.Count
        If TypeCount > 0 Then
            Do While Index < TypeCount
                Do While MainGrid.Rows(Row).Cells(0).Value <> timesDataset.Tables(0).Rows(Index).Item("TypeName")
                    Row += 1
                Loop
                MainGrid.Rows(Row).Cells(Column).Value = timesDataset.Tables(0).Rows(Index).Item("Hours")
                Index += 1
                Row += 1
            Loop
        End If
    End Sub

    ''' <summary>
    ''' Fills YearBox with the decades from GLowPeriodYear to GHighPeriodYear. E.g. 2008 to 2021
    ''' give decades 200 to 202, listed as "(Last Entry)", "2000s", "2010s", "2020s", with the
    ''' all-years level selected. When both years share a decade, that decade is the only item, and
    ''' the box and its label are hidden.
    ''' </summary>
    Private Sub LoadPeriodLimitsFromDataTables()
        GLowPeriodYear = GLowPeriod.Year
        GHighPeriodYear = GHighPeriod.Year
        YearBox.Items.Clear()
        If Int(GLowPeriodYear * 0.1) = Int(GHighPeriodYear * 0.1) Then
            YearBox.Items.Add(CStr(Int(GLowPeriodYear * 0.1) * 10) & "s")
            ' Setting Text to a listed item selects it, so YearBox_SelectedIndexChanged runs and
            ' fills MonthBox with that decade's years.
            YearBox.Text = CStr(Int(GLowPeriodYear * 0.1) * 10) & "s"
            YearBox.Visible = False
            PeriodLabel.Visible = False
        Else
            YearBox.Items.Add("(Last Entry)")
            Dim LowDecade As Integer = CInt(Int(GLowPeriodYear * 0.1))
            Dim HighDecade As Integer = CInt(Int(GHighPeriodYear * 0.1))
            Dim Decade As Integer
            For Decade = LowDecade To HighDecade
                YearBox.Items.Add(CStr(Decade * 10) & "s")
            Next
            YearBox.Text = "(Last Entry)"
            SharedDateType = "(Last Entry)"
            YearBox.Visible = True
            PeriodLabel.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Fills DayBox with the type names from LogFTTypesQuery, leaving out names that start with
    ''' "*". "(Last Entry)" is offered first only when the query returns more than one row. DayBox
    ''' stays hidden until RangeBox switches to "(First Entry)".
    ''' </summary>
    Private Sub Load_ReportForm()
        timesCommand.CommandText = "exec LogFTTypesQuery"
        timesCommand.CommandType = CommandType.Text
        timesCommand.Connection = AppHelpers.GetLogbookConnection()
        timesDataset.Clear()
        timesAdapter.Fill(timesDataset)
        Dim I As Integer
        Dim TypeCount As Integer = timesDataset.Tables(0).Rows.Count
        If TypeCount <> 0 Then
            DayBox.Visible = False
            DayBox.Items.Clear()
            If TypeCount > 1 Then
                DayBox.Items.Add("(Last Entry)")
            End If
            Dim FTType As String
            For I = 0 To TypeCount - 1
                FTType = CStr(timesDataset.Tables(0).Rows(I).Item("FTType"))
                If FTType.Substring(0, 1) <> "*" Then
                    DayBox.Items.Add(FTType)
                End If
            Next
            ' Setting Text raises DayBox_SelectedIndexChanged, which refreshes unless SuppressRefresh
            ' is True.
            DayBox.Text = CStr(DayBox.Items(0))
        End If
    End Sub

    ''' <summary>
    ''' Stores the normal bounds; when the form is maximized or minimized RestoreBounds supplies
    ''' them, so ReportForm_Load reopens at the normal size.
    ''' </summary>
    Private Sub ReportForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If WindowState = FormWindowState.Normal Then
            My.Settings.GraphsLocation = Location
            My.Settings.GraphsSize = Size
        Else
            My.Settings.GraphsLocation = RestoreBounds.Location
            My.Settings.GraphsSize = RestoreBounds.Size
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' A double-click on the graph drills one level into the bar under the pointer and refreshes.
    ''' </summary>
    Private Sub HeaderPanel_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles HeaderPanel.MouseDown
        If e.Clicks = 2 Then
            ' While DrillingDown is True, LoadMonthList and the SubPeriodBox handler do nothing.
            ' This keeps the SharedDateType set below from being overwritten as the boxes change.
            DrillingDown = True
            Dim GX As Double
            GX = e.X
            ' Inverts the bar layout of HeaderPanel_Paint: each bar owns a band 1.5 widths wide
            ' starting at its left edge. With width 20, bar 2 starts at x = 65; x from 65 to 94
            ' gives 2, and x = 95 gives 3.
            GX = Int((GX - (25 + 0.5 * GGridColumnWidth)) / (GGridColumnWidth * 1.5)) + 1
            ' Clicks left of the first bar pick the first bar.
            If GX < 1 Then GX = 1
            ' Past the last bar there is nothing to drill into.
            If GX > GHighPeriodColumn Then
                DrillingDown = False
                Exit Sub
            End If

            Dim I As Integer
            Select Case SharedDateType
                ' All years: the clicked header is a year, which is selected in MonthBox, and the
                ' view becomes that year's twelve months.
                Case "(Last Entry)"
                    SuppressRefresh = True
                    Dim PrintYear As String = CStr(MainGrid.Columns(Convert.ToInt32(GX)).HeaderCell.Value)

                    For I = GLowPeriodYear To GHighPeriodYear
                        MonthBox.Items.Add(I)
                    Next
                    MonthBox.Text = PrintYear

                    SubPeriodBox.Items.Clear()
                    SubPeriodBox.Items.Add("(Last Entry)")
                    For I = 1 To 12
                        SubPeriodBox.Items.Add(MonthName(I))
                    Next
                    SubPeriodBox.Text = "(Last Entry)"
                    SharedDateType = "Financial Year"

                    MonthBox.Show()
                    MonthLabel.Show()
                    SubPeriodBox.Show()
                    SubPeriodLabel.Show()
                    DrillingDown = False
                    SuppressRefresh = False
                    RefreshButton.PerformClick()

                ' Decade: the header is a year within the decade, and MonthBox already lists that
                ' decade's years.
                Case "Decade"
                    SuppressRefresh = True
                    Dim PrintMonth As String = CStr(MainGrid.Columns(Convert.ToInt32(GX)).HeaderCell.Value)

                    MonthBox.Text = PrintMonth

                    SubPeriodBox.Items.Clear()
                    SubPeriodBox.Items.Add("(Last Entry)")
                    For I = 1 To 12
                        SubPeriodBox.Items.Add(MonthName(I))
                    Next
                    SubPeriodBox.Text = "(Last Entry)"

                    SharedDateType = "Financial Year"
                    SubPeriodBox.Show()
                    SubPeriodLabel.Show()
                    DrillingDown = False
                    SuppressRefresh = False
                    RefreshButton.PerformClick()

                ' Twelve months: the bar position is the month number, so 3 selects March, and the
                ' view becomes its days.
                Case "Financial Year"
                    SuppressRefresh = True
                    SubPeriodBox.Text = MonthName(CInt(GX))
                    SharedDateType = "Month"
                    DrillingDown = False
                    SuppressRefresh = False
                    RefreshButton.PerformClick()

                ' Types: only the all-types view drills, choosing the clicked type so the refresh
                ' shows the rows LogFTTypeQuery returns for it. The day level has no case and
                ' ignores the click.
                Case "Simulator"
                    If DayBox.Text = "(Last Entry)" Then
                        SuppressRefresh = True
                        Dim PrintFTType As String = CStr(MainGrid.Columns(Convert.ToInt32(GX)).HeaderCell.Value)
                        DayBox.Text = PrintFTType
                        SuppressRefresh = False
                        RefreshButton.PerformClick()
                    End If
            End Select

            DrillingDown = False

        End If

    End Sub

    ''' <summary>
    ''' Choosing a decade lists its years in MonthBox. This handler and the MonthBox and
    ''' SubPeriodBox handlers only set SharedDateType, and the view changes on the next
    ''' RefreshButton click.
    ''' </summary>
    Private Sub YearBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles YearBox.SelectedIndexChanged
        MonthBox.Items.Clear()

        If YearBox.Text <> "(Last Entry)" Then

            Dim I As Integer
            Dim LowDecade As Integer
            ' "2010s" gives 2010 / 10 = 201, the value Int(I * 0.1) yields for 2010 to 2019.
            LowDecade = CInt(Val(Mid(YearBox.Text, 1, 4)) / 10)

            ' With a single year of entries there is no decade level, so that year is chosen at
            ' once and the view is its months.
            If GLowPeriodYear = GHighPeriodYear Then
                For I = GLowPeriodYear To GHighPeriodYear
                    If Int(I * 0.1) = LowDecade Then
                        MonthBox.Items.Add(I)
                    End If
                Next
                MonthBox.Text = CStr(GLowPeriodYear)
                SharedDateType = "Financial Year"

            Else
                MonthBox.Items.Add("(Last Entry)")
                For I = GLowPeriodYear To GHighPeriodYear
                    If Int(I * 0.1) = LowDecade Then
                        MonthBox.Items.Add(I)
                    End If
                Next
                MonthBox.Text = "(Last Entry)"
                SharedDateType = "Decade"
            End If

            MonthBox.Show()
            MonthLabel.Show()
        Else
            ' Back to one column per year, with the lower selectors hidden.
            SharedDateType = "(Last Entry)"
            MonthBox.Hide()
            MonthLabel.Hide()
            SubPeriodBox.Hide()
            SubPeriodLabel.Hide()
        End If

    End Sub

    Private Sub MonthBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MonthBox.SelectedIndexChanged
        LoadMonthList()
    End Sub

    ''' <summary>
    ''' A chosen year gets the months list, with "(Last Entry)" first so SelectedIndex is the month
    ''' number, and the twelve-month level. "(Last Entry)" goes back to the decade level.
    ''' </summary>
    Private Sub LoadMonthList()
        If Not DrillingDown Then
            SubPeriodBox.Items.Clear()
            If MonthBox.Text <> "(Last Entry)" Then
                SubPeriodBox.Items.Add("(Last Entry)")
                Dim I As Integer
                For I = 1 To 12
                    SubPeriodBox.Items.Add(MonthName(I))
                Next
                SubPeriodBox.Text = "(Last Entry)"
                SharedDateType = "Financial Year"
                SubPeriodBox.Show()
                SubPeriodLabel.Show()
            Else
                SharedDateType = "Decade"
                SubPeriodBox.Hide()
                SubPeriodLabel.Hide()
            End If
        End If
    End Sub

    ''' <summary>
    ''' "(Last Entry)" means the whole year's months; a month name means that month's days.
    ''' </summary>
    Private Sub SubPeriodBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SubPeriodBox.SelectedIndexChanged
        If Not DrillingDown Then
            If SubPeriodBox.Text = "(Last Entry)" Then
                SharedDateType = "Financial Year"
            Else
                SharedDateType = "Month"
            End If
        End If
    End Sub

    ''' <summary>
    ''' "(Last Entry)" switches to the date levels, starting at the decade;
    ''' LoadPeriodLimitsFromDataTables then moves to all years when the entries span decades.
    ''' "(First Entry)" switches to the type level. SuppressRefresh is held while the controls
    ''' change, and a single refresh follows.
    ''' </summary>
    Private Sub RangeBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RangeBox.SelectedIndexChanged
        Select Case RangeBox.Text
            Case "(Last Entry)"
                SuppressRefresh = True
                AppHelpers.SetControlsVisible(False, New Control() {DayLabel, DayBox})
                AppHelpers.SetControlsVisible(True, New Control() {PeriodLabel, YearBox, MonthLabel, MonthBox, SubPeriodLabel, SubPeriodBox})
                SharedDateType = "Decade"
                LoadPeriodLimitsFromDataTables()
                SuppressRefresh = False
                If Not SuppressRefresh Then RefreshButton.PerformClick()
            Case "(First Entry)"
                SuppressRefresh = True
                AppHelpers.SetControlsVisible(False, New Control() {PeriodLabel, YearBox, MonthLabel, MonthBox, SubPeriodLabel, SubPeriodBox})
                AppHelpers.SetControlsVisible(True, New Control() {DayLabel, DayBox})
                SharedDateType = "Simulator"
                SuppressRefresh = False
                If Not SuppressRefresh Then RefreshButton.PerformClick()
        End Select
    End Sub

    ''' <summary>
    ''' Picking a type refreshes at once unless setup or a drill-down holds SuppressRefresh.
    ''' </summary>
    Private Sub DayBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DayBox.SelectedIndexChanged
        If SuppressRefresh = False Then RefreshButton.PerformClick()
    End Sub

    Private Sub ReportForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Double buffering keeps the graph's repaints from flickering.
        DoubleBuffered = True
        Location = My.Settings.GraphsLocation
        Size = My.Settings.GraphsSize

        ' The SqlClient types are created by name from AppHelpers.HostAssembly and used late-bound
        ' through Object fields.
        timesCommand = AppHelpers.HostAssembly.CreateInstance("System.Data.SqlClient.SqlCommand")
        timesAdapter = AppHelpers.HostAssembly.CreateInstance("System.Data.SqlClient.SqlDataAdapter")
        printtimesCommand = AppHelpers.HostAssembly.CreateInstance("System.Data.SqlClient.SqlCommand")
        printtimesAdapter = AppHelpers.HostAssembly.CreateInstance("System.Data.SqlClient.SqlDataAdapter")

        ' Each adapter fills through its own command, so setting CommandText before Fill picks the
        ' query.
        timesAdapter.SelectCommand = timesCommand
        printtimesAdapter.SelectCommand = printtimesCommand

        timesCommand.Connection = AppHelpers.GetLogbookConnection()
        printtimesCommand.Connection = AppHelpers.GetLogbookConnection()

        ' Each assignment raises its SelectedIndexChanged handler. The ViewModeBox handler
        ' refreshes only when SuppressRefresh is False, and SuppressRefresh starts as True.
        ViewModeBox.Text = "Calendar Year"
        RangeBox.Text = "(Last Entry)"

        ' Started last, once the commands exist, because DoWork uses timesCommand.
        StartupWorker.RunWorkerAsync()

    End Sub

    ''' <summary>
    ''' Resets the row flags for the new view: Calendar Year shows rows 0 to 7 and hides 8 to 12,
    ''' and every other view shows all 16. Each Do...Loop While body runs before its test, covering
    ''' 0 to 7, 8 to 12 and 0 to 15.
    ''' </summary>
    Private Sub ViewModeBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewModeBox.SelectedIndexChanged
        Dim I As Integer
        If ViewModeBox.Text = "Calendar Year" Then
            I = 0
            Do
                BarSelected(I) = True
                I += 1
            Loop While I <= 7
            I = 8

            Do
                BarSelected(I) = False
                I += 1
            Loop While I <= 12
        Else
            I = 0
            Do
                BarSelected(I) = True
                I += 1
            Loop While I <= 15
        End If

        If SuppressRefresh = False Then RefreshButton.PerformClick()

    End Sub

    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' A double-click on a data row's label or value toggles that row in the graph; the header row
    ''' (-1) and the Total row are outside the range. Only the swap and repaint happen here, so the
    ''' Total row and MaxColumnTotal keep their values from the last refresh.
    ''' </summary>
    Private Sub MainGrid_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles MainGrid.CellDoubleClick
        On Error Resume Next

        If e.RowIndex >= 0 AndAlso e.RowIndex <= GHighPeriodRow Then
            Dim Z As Integer = e.RowIndex

            BarSelected(Z) = Not BarSelected(Z)
            TimesGridColour(Z)
            HeaderPanel.Invalidate()
            MainGrid.CurrentCell = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Same drill-down as HeaderPanel_MouseDown, but the column comes straight from the clicked
    ''' header; a click on the label column counts as the first data column.
    ''' </summary>
    Private Sub MainGrid_ColumnHeaderMouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles MainGrid.ColumnHeaderMouseDoubleClick
        DrillingDown = True
        Dim GX As Double
        GX = e.ColumnIndex
        If GX < 1 Then GX = 1

        Dim I As Integer
        Select Case SharedDateType
            Case "(Last Entry)"
                SuppressRefresh = True
                Dim PrintYear As String = CStr(MainGrid.Columns(Convert.ToInt32(GX)).HeaderCell.Value)

                For I = GLowPeriodYear To GHighPeriodYear
                    MonthBox.Items.Add(I)
                Next
                MonthBox.Text = PrintYear

                SubPeriodBox.Items.Clear()
                SubPeriodBox.Items.Add("(Last Entry)")
                For I = 1 To 12
                    SubPeriodBox.Items.Add(MonthName(I))
                Next
                SubPeriodBox.Text = "(Last Entry)"
                SharedDateType = "Financial Year"

                MonthBox.Show()
                MonthLabel.Show()
                SubPeriodBox.Show()
                SubPeriodLabel.Show()
                DrillingDown = False
                SuppressRefresh = False
                RefreshButton.PerformClick()

            Case "Decade"
                SuppressRefresh = True
                Dim PrintMonth As String = CStr(MainGrid.Columns(Convert.ToInt32(GX)).HeaderCell.Value)

                MonthBox.Text = PrintMonth

                SubPeriodBox.Items.Clear()
                SubPeriodBox.Items.Add("(Last Entry)")
                For I = 1 To 12
                    SubPeriodBox.Items.Add(MonthName(I))
                Next
                SubPeriodBox.Text = "(Last Entry)"

                SharedDateType = "Financial Year"
                SubPeriodBox.Show()
                SubPeriodLabel.Show()
                DrillingDown = False
                SuppressRefresh = False
                RefreshButton.PerformClick()

            Case "Financial Year"
                SuppressRefresh = True
                SubPeriodBox.Text = MonthName(CInt(GX))
                SharedDateType = "Month"
                DrillingDown = False
                SuppressRefresh = False
                RefreshButton.PerformClick()

            Case "Simulator"
                If DayBox.Text = "(Last Entry)" Then
                    SuppressRefresh = True
                    Dim PrintFTType As String = CStr(MainGrid.Columns(Convert.ToInt32(GX)).HeaderCell.Value)
                    DayBox.Text = PrintFTType
                    SuppressRefresh = False
                    RefreshButton.PerformClick()
                End If
        End Select

        DrillingDown = False

    End Sub

    ''' <summary>
    ''' Runs off the UI thread and touches only fields and settings, no controls. Sets the default
    ''' row flags for Calendar Year and loads the sixteen colours before reading the date limits.
    ''' </summary>
    Private Sub StartupWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles StartupWorker.DoWork

        Dim I As Integer

        For I = 0 To 7
            BarSelected(I) = True
        Next
        For I = 8 To 12
            BarSelected(I) = False
        Next

        For I = 0 To 15
            GraphColors(I) = Color.FromArgb(CInt(My.Settings.GraphColors(I)))
        Next

        On Error Resume Next
        timesCommand.CommandText = "exec LogTimesQueryLimit"
        timesCommand.CommandType = CommandType.Text
        timesCommand.Connection = AppHelpers.GetLogbookConnection()
        timesDataset.Clear()

        timesAdapter.Fill(timesDataset)
        If timesDataset.Tables(0).Rows.Count = 0 Then
            ' With no log entries there is nothing to graph, so the form closes once the worker
            ' completes.
            e.Cancel = True
        Else
            ' The first and last rows give the low and high dates. A year below 1900 is moved into
            ' 1900 with the same month and day, e.g. year 1 plus 1899 years.
            GLowPeriod = CDate(timesDataset.Tables(0).Rows(0).Item("LogPageDate"))
            If GLowPeriod.Year < 1900 Then GLowPeriod = GLowPeriod.AddYears(1900 - GLowPeriod.Year)

            GHighPeriod = CDate(timesDataset.Tables(0).Rows(timesDataset.Tables(0).Rows.Count - 1).Item("LogPageDate"))
            ' A high date before 1900 is replaced by the current date and time.
            If GHighPeriod.Year < 1900 Then GHighPeriod = Now
        End If
    End Sub

    ''' <summary>
    ''' Raised on the UI thread. On error, or with no entries, the form closes. Otherwise the
    ''' selectors are filled before the first refresh, which needs the period years and the
    ''' SharedDateType they set.
    ''' </summary>
    Private Sub StartupWorker_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles StartupWorker.RunWorkerCompleted
        If e.Error IsNot Nothing OrElse e.Cancelled Then
            Close()
            Exit Sub
        End If
        LoadPeriodLimitsFromDataTables()

        Load_ReportForm()

        RefreshButton.PerformClick()
    End Sub

    ''' <summary>
    ''' Handles ResizeEnd, so the graph rescales once when the user finishes resizing rather than at
    ''' every step.
    ''' </summary>
    Private Sub ReportForm_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        Resize_ReportForm()
    End Sub

    ''' <summary>
    ''' Fits the graph to HeaderPanel: bars stand 1.5 column widths apart from x = 25 (the step
    ''' HeaderPanel_MouseDown reads back), and the largest column total fills the height less 50.
    ''' </summary>
    Private Sub Resize_ReportForm()
        If GHighPeriodColumn < 1 OrElse MaxColumnTotal <= 0 Then Return
        ' E.g. a 650-pixel panel with 5 columns gives 600 / 7.5 = 80-pixel bars; a 450-pixel
        ' height with largest total 20 gives 400 / 20 = 20 pixels per unit.
        GGridColumnWidth = CSng((HeaderPanel.Width - 50) / (GHighPeriodColumn * 1.5))
        GGridRowHeight = CSng((HeaderPanel.Height - 50) / MaxColumnTotal)
        HeaderPanel.Invalidate()
    End Sub

    ''' <summary>
    ''' Draws one stacked bar per data column, a block per selected row in its GraphColors colour,
    ''' with the column headers below and GraphTitle on top.
    ''' </summary>
    Private Sub HeaderPanel_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles HeaderPanel.Paint
        ' Until a scale is set, GGridRowHeight is 0 and nothing is drawn.
        If GGridRowHeight <= 0 Then Return
        Dim g As Graphics = e.Graphics
        Dim baseY As Single = HeaderPanel.Height - 25
        g.Clear(Color.White)
        ' The axes start half a bar width right of x = 25, and the baseline is 25 pixels above the
        ' bottom, leaving room for the column labels drawn beneath it.
        g.DrawLine(Pens.Black, 25 + 0.5F * GGridColumnWidth, 0, 25 + 0.5F * GGridColumnWidth, baseY)
        g.DrawLine(Pens.Black, 25 + 0.5F * GGridColumnWidth, baseY, HeaderPanel.Width, baseY)
        Using f As New Font(Me.Font.FontFamily, 8)
            For Column As Integer = 1 To GHighPeriodColumn
                ' Column c's bar starts at 1.5 c w + 25 - w; with w = 80, column 1 starts at 65
                ' and column 2 at 185.
                Dim x As Single = 1.5F * Column * GGridColumnWidth + 25 - GGridColumnWidth
                Dim stacked As Double = 0
                For Row As Integer = 0 To GHighPeriodRow
                    Dim value As Double = Val(MainGrid.Rows(Row).Cells(Column).Value)
                    ' Blank cells of hidden rows read as 0 through Val and draw nothing; each
                    ' positive value stacks on top of the ones below it.
                    If value > 0 Then
                        Dim bar As New RectangleF(x, CSng(baseY - (stacked + value) * GGridRowHeight), GGridColumnWidth, CSng(value * GGridRowHeight))
                        Using b As New SolidBrush(GraphColors(Row Mod 16))
                            g.FillRectangle(b, bar)
                        End Using
                        g.DrawRectangle(Pens.Black, bar.X, bar.Y, bar.Width, bar.Height)
                        stacked += value
                    End If
                Next
                g.DrawString(CStr(MainGrid.Columns(Column).HeaderCell.Value), f, Brushes.Black, x, baseY)
            Next
            ' The title is centred by its measured width.
            g.DrawString(GraphTitle, f, Brushes.Purple, (HeaderPanel.Width - g.MeasureString(GraphTitle, f).Width) / 2, 2)
        End Using
    End Sub

End Class
