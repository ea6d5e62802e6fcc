''' <summary>
''' Builds stacked bar charts of logbook totals read from a SQL Server Compact database and shows
''' the underlying figures in a grid. The user picks a measure in CBy (hours, approaches, or
''' takeoffs and landings) and a grouping in CBx (by date or by aircraft). ButDraw_Click then runs
''' one query per column and fills FGrid with one row per category and one column per year, month,
''' day, make or registration. DrawGraph sums each column into the last row and paints the bars on
''' PanGraph. GraphInterval, Incd, FGrid2, MaxRow, MaxCol and xscale are shared by the combo
''' handlers, the drill-down double-clicks and the drawing code. Setup runs in a fixed order:
''' Graphs_Load creates the commands, Graphs_Shown loads the date range and clears FirstTime, and
''' only then does any draw run.
''' </summary>
Public Class Graphs
    ''' <summary>
    ''' Untyped fields holding late-bound objects created by type name in Graphs_Load: two commands,
    ''' each set as the select command of its own adapter. TotalCom and TotalDA serve the per-column
    ''' data queries; TotalACCom and TotalACDA list makes or registrations for the aircraft view, so
    ''' that list survives while each column's query refills dsTotal.
    ''' </summary>
    Dim TotalCom, TotalDA, TotalACCom, TotalACDA
    Dim dsTitle As New DataSet
    ''' <summary>
    ''' dsTotal is cleared and refilled for every column's query; dsACTotal holds the make or
    ''' registration list that the aircraft view loops over, so the two must stay separate sets.
    ''' </summary>
    Dim dsTotal, dsACTotal As New DataSet
    ''' <summary>
    ''' Lower bound of atd (inclusive) for the period being queried, kept as text and spliced into
    ''' the SQL; its format depends on the branch, e.g. '1/1/2013', '1 March 2013' or '20130301'.
    ''' </summary>
    Dim startd As String
    Dim finishd As String
    ''' <summary>
    ''' Earliest and latest atd found in Graphs_Shown; only their years are used, copied into yr1
    ''' and yr2 by cbfillDate.
    ''' </summary>
    Dim FirstDate, LastDate As Date
    ''' <summary>
    ''' Inclusive year range used by the All and decade loops and by the year lists built for
    ''' drill-down.
    ''' </summary>
    Dim yr1, yr2 As Integer
    ''' <summary>
    ''' Panel drawing surface kept between calls; each draw disposes the previous one before taking
    ''' a new one.
    ''' </summary>
    Dim g As Graphics
    ''' <summary>
    ''' MaxRow is the index of the last data row, so row MaxRow + 1 is the Total row; MaxCol is the
    ''' last data column, since column 0 holds the row labels. Both are set at the end of
    ''' ButDraw_Click and read by DrawGraph, IncludeRow and the double-click handlers.
    ''' </summary>
    Dim MaxRow, MaxCol As Integer
    ''' <summary>
    ''' Yscale is pixels per counted unit and xscale the width of one bar in pixels; both are set in
    ''' DrawGraph and xscale is read back by PanGraph_MouseDown to turn a click position into a
    ''' column.
    ''' </summary>
    Dim Yscale, xscale As Single
    ''' <summary>
    ''' Sixteen bar colours indexed by grid row, loaded from settings in Graphs_Shown; row j's
    ''' segments and label background use colr(j).
    ''' </summary>
    Dim colr(15) As Color
    Dim GraphTitle As String
    ''' <summary>
    ''' Chooses which branch ButDraw_Click runs: "All", "decade", "year", "month" or "Type". The
    ''' combo handlers and the drill-down double-clicks change it.
    ''' </summary>
    Dim GraphInterval As String
    ''' <summary>
    ''' While True, YearChange and the CBmonth handler ignore combo changes, so drill-down code can
    ''' set CByear and CBmonth without those handlers recomputing GraphInterval.
    ''' </summary>
    Dim ControlUpdate As Boolean = False
    ''' <summary>
    ''' Incd(i) says whether grid row i is stacked into the bars; for a row marked False, IncludeRow
    ''' keeps the real values in FGrid2 instead of FGrid.
    ''' </summary>
    Dim Incd(15) As Boolean
    ''' <summary>
    ''' Holds ButDraw_Click off until Graphs_Shown has loaded the date range, so handlers fired
    ''' during setup draw nothing.
    ''' </summary>
    Dim FirstTime As Boolean = True
    ''' <summary>
    ''' Paints FGrid as stacked bars: each data column becomes one bar whose segments are rows
    ''' 0..MaxRow in their colr colours, bottom to top. It first writes each column's sum into row
    ''' MaxRow + 1, and those sums set the vertical scale, so rows whose cells IncludeRow swapped
    ''' out change both bar heights and axis. It is called after every rebuild, on every panel
    ''' paint, and after a row is toggled.
    ''' </summary>
    Private Sub DrawGraph()
        ' The previous surface is released before a new one is taken, so repeated paints do not
        ' pile up Graphics objects.
        If g IsNot Nothing Then g.Dispose()
        g = PanGraph.CreateGraphics
        g.Clear(Color.White)
        ' From here each failing statement is skipped and drawing carries on, so an odd cell value
        ' does not stop the rest of the chart.
        On Error Resume Next
        Dim i, j As Integer
        Dim total, MaxY, MinY, tcount As Double
        Dim t0, t1, secondaryscale As Integer
        Dim f As Font
        Dim b As SolidBrush
        Dim l As String
        Dim p As Double
        Dim R As Rectangle
        Dim tsz As SizeF
        ' calculate col totals
        For i = 1 To MaxCol
            total = 0
            For j = 0 To MaxRow
                ' Val reads only the leading numeric part of a cell, so text or blank cells add
                ' nothing to the column total.
                total = total + Val(FGrid.Rows(j).Cells(i).Value)
            Next j
            ' The Total row created by ButDraw_Click; for Hours there are 14 rows, MaxRow is 12,
            ' and the sums land in row 13.
            FGrid.Rows(MaxRow + 1).Cells(i).Value = total.ToString 'row maxrow + 1
        Next i
        ' calculate Ymax and Ymin
        For i = 1 To MaxCol
            ' MaxY and MinY both start at 0, so MinY ends as the smallest negative total or 0;
            ' totals of 3, 7 and 5 give a range of 0 to 7.
            tcount = FGrid.Rows(MaxRow + 1).Cells(i).Value
            If tcount > MaxY Then MaxY = tcount
            If tcount < MinY Then MinY = tcount
        Next i
        ' Every total being zero leaves no range to scale by, so the panel stays cleared and
        ' nothing more is drawn.
        If MinY = MaxY Then Exit Sub
        ' calculate scale factors
        Yscale = (PanGraph.Height - 50) / (MaxY - MinY)
        ' Each bar gets xscale pixels plus a gap of half that, hence MaxCol * 1.5 slots; a panel
        ' 650 wide with 4 columns gives 600 / 6 = 100.
        xscale = (PanGraph.Width - 50) / (MaxCol * 1.5)
        ' draw axes
        t0 = 20 + 0.5 * xscale
        t1 = 25 + 0.5 * xscale
        ' Vertical axis first, then the baseline; both sit 25 px above the panel bottom, which is
        ' where value 0 is drawn.
        g.DrawLine(Pens.Black, t1, 0, t1, PanGraph.Height - 25)
        g.DrawLine(Pens.Black, t1, PanGraph.Height - 25, PanGraph.Width, PanGraph.Height - 25)
        '   label axes
        secondaryscale = 1
        ' Picks the tick step as the smallest power of ten whose ticks are at least 9 px apart:
        ' with Yscale 0.5, steps 1 and 10 give 0.5 and 5 px, so 100 (50 px) is used.
        Do Until (secondaryscale * Yscale) >= 9
            secondaryscale = secondaryscale * 10
        Loop
        f = New Font("Arial", 8)
        b = New SolidBrush(Color.Black)
        ' i is an Integer, so MinY and MaxY are rounded as the loop starts; ticks run upward in
        ' steps of secondaryscale.
        For i = MinY To MaxY Step secondaryscale
            ' Height - 50 - i*Yscale + 25 is the baseline (Height - 25) raised by i units; the
            ' label below is drawn 7 px higher so its text sits beside the tick.
            g.DrawLine(Pens.Black, t0, PanGraph.Height - 50 - i * Yscale + 25, t1, PanGraph.Height - 50 - i * Yscale + 25)
            l = i.ToString
            ' Padding every label to five characters right-aligns them against the axis.
            l = l.PadLeft(5, " ")
            g.DrawString(l, f, b, 1, PanGraph.Height - 50 - i * Yscale + 18)
        Next i
        '  draw pyramid
        For i = 1 To MaxCol
            ' p holds the units already stacked in this column, so each row's segment starts where
            ' the one below it ended.
            p = 0
            For j = 0 To MaxRow
                tcount = 0
                tcount = Val(FGrid.Rows(j).Cells(i).Value)
                ' The left edge 1.5*i*xscale + 25 - xscale puts bar 1 on the axis at 25 +
                ' 0.5*xscale and each later bar 1.5*xscale further right; the top is the baseline
                ' minus (p + tcount) units. With xscale 100, Yscale 2, p 10 and tcount 5, column 1
                ' starts at x 75, top Height - 55, 10 px tall.
                R = New Rectangle(1.5 * i * xscale + 25 - xscale, PanGraph.Height - 25 - p * Yscale - tcount * Yscale, xscale, tcount * Yscale) 'col i various heights along height
                ' A new brush per segment gives each row its own colr(j); the old brush is
                ' disposed first.
                b.Dispose()
                b = New SolidBrush(colr(j))
                g.FillRectangle(b, R)
                g.DrawRectangle(Pens.Black, R)
                p = p + tcount
            Next
        Next
        '  draw labels each column 
        For i = 1 To MaxCol
            b.Dispose()
            b = New SolidBrush(Color.Black)
            ' Headers (years, month abbreviations, day numbers, makes or registrations) are
            ' written under each bar's left edge, just below the baseline.
            g.DrawString(FGrid.Columns(i).HeaderCell.Value, f, b, 1.5 * i * xscale + 25 - xscale, PanGraph.Height - 25)
        Next
        ' Draw graph Title
        tsz = New SizeF
        f.Dispose()
        f = New Font("Arial", 10, FontStyle.Bold)
        ' The title's size is measured so it can be centred across the panel width near the top
        ' edge.
        tsz = g.MeasureString(GraphTitle, f)
        b.Dispose()
        b = New SolidBrush(Color.Purple)
        g.DrawString(GraphTitle, f, b, (PanGraph.Width - tsz.Width) * 0.5, tsz.Height - 10)
        f.Dispose()
        b.Dispose()
    End Sub
    ''' <summary>
    ''' Rebuilds FGrid for the current measure (CBy) and grouping (GraphInterval): the first Select
    ''' sets the row labels, the second adds one column per year, month, day, make or registration
    ''' and fills it from its own query; then row exclusions are reapplied and DrawGraph runs. Every
    ''' branch writes values by fixed row index, so the row order set in the first Select must match
    ''' the order the second one writes in.
    ''' </summary>
    Private Sub ButDraw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButDraw.Click
        On Error Resume Next
        ' Until Graphs_Shown clears FirstTime, handlers that press this button during setup return
        ' here without querying.
        If FirstTime Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        ButDraw.Enabled = False
        ' Date queries splice their values into the text and add no parameters, so parameters left
        ' from an earlier aircraft draw are removed first.
        TotalCom.Parameters.Clear()
        TotalACCom.Parameters.Clear()
        If g IsNot Nothing Then g.Dispose()
        ' The panel is blanked right away, so the old chart disappears while the queries run.
        g = PanGraph.CreateGraphics
        g.Clear(Color.White)
        ' Both grids are cut back to just the label column; FGrid2 later takes FGrid's shape and
        ' holds the values of excluded rows.
        FGrid.Rows.Clear()
        FGrid2.Rows.Clear()
        FGrid.ColumnCount = 1
        FGrid2.ColumnCount = 1
        'y row titles
        Select Case CBy.Text
            Case "Hours"
                Dim i As Integer
                ' Thirteen measured rows plus the Total row at index 13, where DrawGraph writes
                ' the column sums.
                FGrid.RowCount = 14
                FGrid2.RowCount = 14
                FGrid.Rows(0).Cells(0).Value = "Day PIC"
                FGrid.Rows(1).Cells(0).Value = "Day PICUS"
                FGrid.Rows(2).Cells(0).Value = "Day P2"
                FGrid.Rows(3).Cells(0).Value = "Day PUT"
                FGrid.Rows(4).Cells(0).Value = "Night PIC"
                FGrid.Rows(5).Cells(0).Value = "Night PICUS"
                FGrid.Rows(6).Cells(0).Value = "Night P2"
                FGrid.Rows(7).Cells(0).Value = "Night PUT"
                FGrid.Rows(8).Cells(0).Value = "IFR"
                FGrid.Rows(9).Cells(0).Value = "Other"
                FGrid.Rows(10).Cells(0).Value = "X-Country"
                FGrid.Rows(11).Cells(0).Value = "Inst Day"
                FGrid.Rows(12).Cells(0).Value = "Inst Night"
                FGrid.Rows(13).Cells(0).Value = "Total"
            Case "Approaches"
                With TotalCom
                    ' Lists each distinct approach name once; these become the rows, and the
                    ' per-period counts below are matched to them by name.
                    .CommandText = "SELECT app from log_entry where app<>'' group by app;"
                    .CommandType = CommandType.Text
                    .Connection = LogEntryCon
                End With
                dsTitle.Clear()
                TotalDA.Fill(dsTitle)
                Dim Anum As Integer
                Anum = dsTitle.Tables(0).Rows.Count
                If Anum > 0 Then
                    FGrid.Rows.Clear()
                    FGrid2.Rows.Clear()
                    FGrid.ColumnCount = 1
                    FGrid2.ColumnCount = 1
                    ' One row per approach name plus the Total row; three names give rows 0 to 2
                    ' and 'Total' in row 3.
                    FGrid.RowCount = Anum + 1
                    FGrid2.RowCount = Anum + 1
                    Dim i As Integer
                    For i = 0 To Anum - 1
                        FGrid.Rows(i).Cells(0).Value = dsTitle.Tables(0).Rows(i)("App")
                    Next
                    FGrid.Rows(Anum).Cells(0).Value = "Total"
                End If
            Case "T/O & Landings"
                ' Four counted rows plus Total at index 4; the queries below write day takeoffs,
                ' day landings, night takeoffs and night landings in that row order.
                FGrid.RowCount = 5
                FGrid2.RowCount = 5
                FGrid.Rows(0).Cells(0).Value = "Day T/O"
                FGrid.Rows(1).Cells(0).Value = "Day Land"
                FGrid.Rows(2).Cells(0).Value = "Night T/O"
                FGrid.Rows(3).Cells(0).Value = "Night Land"
                FGrid.Rows(4).Cells(0).Value = "Total"
        End Select
        ' populate ,y data
        Select Case GraphInterval
            Case "All"
                ' One column per calendar year from yr1 to yr2.
                GraphTitle = "All " + CBy.Text
                ' The grid stays hidden while columns are added and filled, and is shown again
                ' once the rebuild ends.
                FGrid.Visible = False
                Dim i, tMult As Integer
                Dim yr As Integer
                tMult = 0
                For yr = yr1 To yr2
                    ' Each new column is the one tMult points to after its increment: tMult counts
                    ' data columns from 1 while column 0 keeps the labels.
                    FGrid.ColumnCount = FGrid.ColumnCount + 1
                    ' The year's range is from 1 January of yr up to but not including 1 January
                    ' of the next year; finishd takes the Date from AddYears converted to text.
                    startd = "1/1/" & yr
                    finishd = CDate(startd).AddYears(1)
                    Select Case CBy.Text
                        Case "Hours"
                            With TotalCom
                                ' Sums every time column for the year, leaving out rows whose
                                ' remarks are 'cfwd details'; each sum gets an alias so the lines
                                ' below can read it by name.
                                .CommandText = "SELECT  Sum([dp1]) AS tdp1, Sum([dp1s]) AS tdp1s, Sum([dp2]) AS tdp2, Sum([dd]) AS tdd, Sum([np1]) AS tnp1, Sum([np1s]) AS tnp1s, Sum([np2]) AS tnp2, Sum([nd]) AS tnd, Sum([ifr]) AS tifr, Sum([other]) AS tother, sum([Xctry]) as tXC, sum([InstD]) as tID, sum([InstN]) as tIN FROM Log_Entry WHERE atd >='" + startd + "' and atd <'" + finishd + "' and remarks<>'cfwd details';"
                                .CommandType = CommandType.Text
                                .Connection = LogEntryCon
                            End With
                            dsTotal.Clear()
                            TotalDA.Fill(dsTotal)
                            tMult = tMult + 1
                            FGrid.Columns(tMult).HeaderCell.Value = yr.ToString
                            ' Each sum is divided by 6, truncated, then multiplied by 0.1, which
                            ' divides by 60 and cuts down to one decimal: 125 gives Int(20.83) =
                            ' 20, then 2.0. Rows 0 to 12 follow the label order set above.
                            FGrid.Rows(0).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tdp1") / 6)) * 0.1
                            FGrid.Rows(1).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tdp1s") / 6)) * 0.1
                            FGrid.Rows(2).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tdp2") / 6)) * 0.1
                            FGrid.Rows(3).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tdd") / 6)) * 0.1
                            FGrid.Rows(4).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tnp1") / 6)) * 0.1
                            FGrid.Rows(5).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tnp1s") / 6)) * 0.1
                            FGrid.Rows(6).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tnp2") / 6)) * 0.1
                            FGrid.Rows(7).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tnd") / 6)) * 0.1
                            FGrid.Rows(8).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tifr") / 6)) * 0.1
                            FGrid.Rows(9).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tother") / 6)) * 0.1
                            FGrid.Rows(10).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("txc") / 6)) * 0.1
                            FGrid.Rows(11).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tid") / 6)) * 0.1
                            FGrid.Rows(12).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tin") / 6)) * 0.1
                        Case "Approaches"
                            With TotalCom
                                ' Counts of each approach name for the year; names with none this
                                ' year are absent from the result and their cells stay empty.
                                .CommandText = "SELECT app, count(app) AS AppNo FROM log_entry WHERE app<>'' and atd >='" + startd + "' and atd <'" + finishd + "' GROUP BY App;"
                                .CommandType = CommandType.Text
                                .Connection = LogEntryCon
                            End With
                            dsTotal.Clear()
                            TotalDA.Fill(dsTotal)
                            tMult = tMult + 1
                            FGrid.Columns(tMult).HeaderCell.Value = yr.ToString
                            ' ii walks FGrid's label rows, iii the returned rows, iv is how many
                            ' were returned. Because ii only moves forward, this result must list
                            ' names in the same order the title query did; both group by app.
                            Dim ii, iii, iv As Integer
                            ii = 0
                            iii = 0
                            iv = dsTotal.Tables(0).Rows.Count
                            If iv > 0 Then
                                Do Until iii >= iv
                                    ' Moves down the label rows to the one matching this approach
                                    ' name.
                                    Do Until FGrid.Rows(ii).Cells(0).Value = dsTotal.Tables(0).Rows(iii)("App")
                                        ii = ii + 1
                                    Loop
                                    FGrid.Rows(ii).Cells(tMult).Value = dsTotal.Tables(0).Rows(iii)("AppNo")
                                    iii = iii + 1
                                    ' Stepping past the matched row makes the search for the next
                                    ' name start after it.
                                    ii = ii + 1
                                Loop
                            End If
                        Case "T/O & Landings"
                            With TotalCom
                                ' Takeoff and landing sums; the alias order differs from the grid,
                                ' where day landings go in row 1 and night takeoffs in row 2.
                                .CommandText = "SELECT  Sum([TOday]) AS tTOd, Sum([TOnight]) AS tTOn, Sum([LAday]) AS tLd, Sum([LAnight]) AS tLn FROM Log_Entry WHERE atd >='" + startd + "' and atd <'" + finishd + "' and remarks<>'cfwd details';"
                                .CommandType = CommandType.Text
                                .Connection = LogEntryCon
                            End With
                            dsTotal.Clear()
                            TotalDA.Fill(dsTotal)
                            tMult = tMult + 1
                            FGrid.Columns(tMult).HeaderCell.Value = yr.ToString
                            FGrid.Rows(0).Cells(tMult).Value = dsTotal.Tables(0).Rows(0)("tTOd")
                            FGrid.Rows(1).Cells(tMult).Value = dsTotal.Tables(0).Rows(0)("tLd")
                            FGrid.Rows(2).Cells(tMult).Value = dsTotal.Tables(0).Rows(0)("tTOn")
                            FGrid.Rows(3).Cells(tMult).Value = dsTotal.Tables(0).Rows(0)("tLn")
                    End Select
                Next yr
            Case "decade"
                ' Same per-year columns as the All view, limited to the years of the decade chosen
                ' in CBdecade.
                GraphTitle = CBy.Text + " selected by decade = " + CBdecade.Text
                FGrid.Visible = False
                Dim i, tMult As Integer
                Dim yr As Integer
                tMult = 0
                For yr = yr1 To yr2 'loop through years
                    ' Int(yr / 10) is the decade number, and the first three characters of '2010s'
                    ' are '201', so only years 2010 to 2019 get a column.
                    If Int(yr / 10) = Val(CBdecade.Text.Substring(0, 3)) Then
                        FGrid.ColumnCount = FGrid.ColumnCount + 1
                        startd = "1/1/" & yr
                        finishd = CDate(startd).AddYears(1)
                        Select Case CBy.Text
                            Case "Hours"
                                With TotalCom
                                    .CommandText = "SELECT  Sum([dp1]) AS tdp1, Sum([dp1s]) AS tdp1s, Sum([dp2]) AS tdp2, Sum([dd]) AS tdd, Sum([np1]) AS tnp1, Sum([np1s]) AS tnp1s, Sum([np2]) AS tnp2, Sum([nd]) AS tnd, Sum([ifr]) AS tifr, Sum([other]) AS tother, sum([Xctry]) as tXC, sum([InstD]) as tID, sum([InstN]) as tIN FROM Log_Entry WHERE atd >='" + startd + "' and atd <'" + finishd + "' and remarks<>'cfwd details';"
                                    .CommandType = CommandType.Text
                                    .Connection = LogEntryCon
                                End With
                                dsTotal.Clear()
                                TotalDA.Fill(dsTotal)
                                Dim j As Integer
                                Dim l As String
                                j = dsTotal.Tables(0).Rows.Count
                                tMult = tMult + 1
                                l = dsTotal.Tables(0).Rows(0)("tdp1") & ""
                                FGrid.Columns(tMult).HeaderCell.Value = yr.ToString
                                FGrid.Rows(0).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tdp1") / 6)) * 0.1
                                FGrid.Rows(1).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tdp1s") / 6)) * 0.1
                                FGrid.Rows(2).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tdp2") / 6)) * 0.1
                                FGrid.Rows(3).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tdd") / 6)) * 0.1
                                FGrid.Rows(4).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tnp1") / 6)) * 0.1
                                FGrid.Rows(5).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tnp1s") / 6)) * 0.1
                                FGrid.Rows(6).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tnp2") / 6)) * 0.1
                                FGrid.Rows(7).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tnd") / 6)) * 0.1
                                FGrid.Rows(8).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tifr") / 6)) * 0.1
                                FGrid.Rows(9).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tother") / 6)) * 0.1
                                FGrid.Rows(10).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("txc") / 6)) * 0.1
                                FGrid.Rows(11).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tid") / 6)) * 0.1
                                FGrid.Rows(12).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tin") / 6)) * 0.1
                            Case "Approaches"
                                With TotalCom
                                    ' Same forward name matching as the All view; names must
                                    ' arrive in the title query's order.
                                    .CommandText = "SELECT app, count(app) AS AppNo FROM log_entry WHERE app<>'' and atd >= '" + startd + "' and atd <'" + finishd + "' GROUP BY App;"
                                    .CommandType = CommandType.Text
                                    .Connection = LogEntryCon
                                End With
                                dsTotal.Clear()
                                TotalDA.Fill(dsTotal)
                                tMult = tMult + 1
                                FGrid.Columns(tMult).HeaderCell.Value = yr.ToString
                                Dim ii, iii, iv As Integer
                                ii = 0
                                iii = 0
                                iv = dsTotal.Tables(0).Rows.Count
                                If iv > 0 Then
                                    Do Until iii >= iv
                                        Do Until FGrid.Rows(ii).Cells(0).Value = dsTotal.Tables(0).Rows(iii)("App")
                                            ii = ii + 1
                                        Loop
                                        FGrid.Rows(ii).Cells(tMult).Value = dsTotal.Tables(0).Rows(iii)("AppNo")
                                        iii = iii + 1
                                        ii = ii + 1
                                    Loop
                                End If
                            Case "T/O & Landings"
                                With TotalCom
                                    .CommandText = "SELECT  Sum([TOday]) AS tTOd, Sum([TOnight]) AS tTOn, Sum([LAday]) AS tLd, Sum([LAnight]) AS tLn FROM Log_Entry WHERE atd >='" + startd + "' and atd <'" + finishd + "' and remarks<>'cfwd details';"
                                    .CommandType = CommandType.Text
                                    .Connection = LogEntryCon
                                End With
                                dsTotal.Clear()
                                TotalDA.Fill(dsTotal)
                                tMult = tMult + 1
                                FGrid.Columns(tMult).HeaderCell.Value = yr.ToString
                                FGrid.Rows(0).Cells(tMult).Value = dsTotal.Tables(0).Rows(0)("tTOd")
                                FGrid.Rows(1).Cells(tMult).Value = dsTotal.Tables(0).Rows(0)("tLd")
                                FGrid.Rows(2).Cells(tMult).Value = dsTotal.Tables(0).Rows(0)("tTOn")
                                FGrid.Rows(3).Cells(tMult).Value = dsTotal.Tables(0).Rows(0)("tLn")
                        End Select
                    End If
                Next yr
            ' Twelve columns, one per month of the year in CByear, headed by abbreviated month
            ' names.
            Case "year"
                GraphTitle = CBy.Text + " selected by year = " + CByear.Text
                FGrid.Visible = False
                Dim tMult, Month As Integer
                tMult = 0
                For Month = 1 To 12
                    FGrid.ColumnCount = FGrid.ColumnCount + 1
                    ' Ranges run from the first of the month, e.g. '1 March 2013', to the first of
                    ' the next month; December ends on '1/1/' of the following year, so every
                    ' range covers one month with its end excluded.
                    startd = "1 " + MonthName(Month) + " " + CByear.Text
                    If Month = 12 Then
                        Dim yr As Integer
                        yr = Val(CByear.Text)
                        finishd = "1/1/" & (yr + 1)
                    Else
                        finishd = "1 " + MonthName(Month + 1) + " " + CByear.Text
                    End If
                    Select Case CBy.Text
                        Case "Hours"
                            With TotalCom
                                .CommandText = "SELECT  Sum([dp1]) AS tdp1, Sum([dp1s]) AS tdp1s, Sum([dp2]) AS tdp2, Sum([dd]) AS tdd, Sum([np1]) AS tnp1, Sum([np1s]) AS tnp1s, Sum([np2]) AS tnp2, Sum([nd]) AS tnd, Sum([ifr]) AS tifr, Sum([other]) AS tother, sum([Xctry]) as tXC, sum([InstD]) as tID, sum([InstN]) as tIN FROM Log_Entry WHERE atd >='" + startd + "' and atd<'" + finishd + "' and remarks<>'cfwd details';"
                                .CommandType = CommandType.Text
                                .Connection = LogEntryCon
                            End With
                            dsTotal.Clear()
                            TotalDA.Fill(dsTotal)
                            tMult = tMult + 1
                            ' Month abbreviations become the headers; PanGraph_MouseDown later
                            ' treats column d as month d.
                            FGrid.Columns(tMult).HeaderCell.Value = MonthName(Month, True)
                            FGrid.Rows(0).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tdp1") & "") / 6) * 0.1
                            FGrid.Rows(1).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tdp1s") & "") / 6) * 0.1
                            FGrid.Rows(2).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tdp2") & "") / 6) * 0.1
                            FGrid.Rows(3).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tdd") & "") / 6) * 0.1
                            FGrid.Rows(4).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tnp1") & "") / 6) * 0.1
                            FGrid.Rows(5).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tnp1s") & "") / 6) * 0.1
                            FGrid.Rows(6).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tnp2") & "") / 6) * 0.1
                            FGrid.Rows(7).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tnd") & "") / 6) * 0.1
                            FGrid.Rows(8).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tifr") & "") / 6) * 0.1
                            FGrid.Rows(9).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tother") & "") / 6) * 0.1
                            FGrid.Rows(10).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("txc") & "") / 6) * 0.1
                            FGrid.Rows(11).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tid") & "") / 6) * 0.1
                            FGrid.Rows(12).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tin") & "") / 6) * 0.1
                        Case "Approaches"
                            With TotalCom
                                .CommandText = "SELECT app, count(app) AS AppNo FROM log_entry WHERE app<>'' and atd >='" + startd + "' and atd <'" + finishd + "' GROUP BY App;"
                                .CommandType = CommandType.Text
                                .Connection = LogEntryCon
                            End With
                            dsTotal.Clear()
                            TotalDA.Fill(dsTotal)
                            tMult = tMult + 1
                            FGrid.Columns(tMult).HeaderCell.Value = MonthName(Month, True)
                            Dim ii, iii, iv As Integer
                            ii = 0
                            iii = 0
                            iv = dsTotal.Tables(0).Rows.Count
                            If iv > 0 Then
                                Do Until iii >= iv
                                    Do Until FGrid.Rows(ii).Cells(0).Value = dsTotal.Tables(0).Rows(iii)("App")
                                        ii = ii + 1
                                    Loop
                                    FGrid.Rows(ii).Cells(tMult).Value = dsTotal.Tables(0).Rows(iii)("AppNo")
                                    iii = iii + 1
                                    ii = ii + 1
                                Loop
                            End If
                        Case "T/O & Landings"
                            With TotalCom
                                .CommandText = "SELECT  Sum([TOday]) AS tTOd, Sum([TOnight]) AS tTOn, Sum([LAday]) AS tLd, Sum([LAnight]) AS tLn FROM Log_Entry WHERE atd >='" + startd + "' and atd <'" + finishd + "' and remarks<>'cfwd details';"
                                .CommandType = CommandType.Text
                                .Connection = LogEntryCon
                            End With
                            dsTotal.Clear()
                            TotalDA.Fill(dsTotal)
                            tMult = tMult + 1
                            FGrid.Columns(tMult).HeaderCell.Value = MonthName(Month, True)
                            FGrid.Rows(0).Cells(tMult).Value = dsTotal.Tables(0).Rows(0)("tTOd")
                            FGrid.Rows(1).Cells(tMult).Value = dsTotal.Tables(0).Rows(0)("tLd")
                            FGrid.Rows(2).Cells(tMult).Value = dsTotal.Tables(0).Rows(0)("tTOn")
                            FGrid.Rows(3).Cells(tMult).Value = dsTotal.Tables(0).Rows(0)("tLn")
                    End Select
                Next Month
            ' One column per day of the month in CBmonth, headed 1, 2, 3 and so on.
            Case "month"
                Dim tMult, tmnth As Integer
                GraphTitle = CBy.Text + " selected by month = " + CBmonth.Text + " " + CByear.Text
                FGrid.Visible = False
                tMult = 0
                ' CBmonth lists 'All' then January to December, so SelectedIndex equals the month
                ' number: March is index 3, and March 2013 gives 31 days.
                tmnth = DateTime.DaysInMonth(Val(CByear.Text), CBmonth.SelectedIndex)
                Dim date2, date1 As Date
                ' The day, month name and year text is converted to a Date for the first of the
                ' month; date1 then advances one day per column.
                date1 = "01/" + CBmonth.Text + "/" + CByear.Text
                For mcount = 1 To tmnth
                    date2 = DateAdd(DateInterval.Day, 1, date1)
                    FGrid.ColumnCount = FGrid.ColumnCount + 1
                    ' Bounds are written as yyyyMMdd text, e.g. '20130301' up to '20130302', so
                    ' each query covers one day.
                    startd = Format(date1, "yyyyMMdd")
                    finishd = Format(date2, "yyyyMMdd")
                    ' Moving date1 on here makes the next day's range start where this one ended.
                    date1 = date2
                    Select Case CBy.Text
                        Case "Hours"
                            With TotalCom
                                .CommandText = "SELECT  Sum([dp1]) AS tdp1, Sum([dp1s]) AS tdp1s, Sum([dp2]) AS tdp2, Sum([dd]) AS tdd, Sum([np1]) AS tnp1, Sum([np1s]) AS tnp1s, Sum([np2]) AS tnp2, Sum([nd]) AS tnd, Sum([ifr]) AS tifr, Sum([other]) AS tother, sum([Xctry]) as tXC, sum([InstD]) as tID, sum([InstN]) as tIN FROM Log_Entry WHERE atd>='" + startd + "'and atd<'" + finishd + "' and remarks<>'cfwd details';"
                                .CommandType = CommandType.Text
                                .Connection = LogEntryCon
                            End With
                            dsTotal.Clear()
                            TotalDA.Fill(dsTotal)
                            tMult = tMult + 1
                            FGrid.Columns(tMult).HeaderCell.Value = mcount.ToString
                            FGrid.Rows(0).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tdp1") / 6)) * 0.1
                            FGrid.Rows(1).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tdp1s") / 6)) * 0.1
                            FGrid.Rows(2).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tdp2") / 6)) * 0.1
                            FGrid.Rows(3).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tdd") / 6)) * 0.1
                            FGrid.Rows(4).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tnp1") / 6)) * 0.1
                            FGrid.Rows(5).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tnp1s") / 6)) * 0.1
                            FGrid.Rows(6).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tnp2") / 6)) * 0.1
                            FGrid.Rows(7).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tnd") / 6)) * 0.1
                            FGrid.Rows(8).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tifr") / 6)) * 0.1
                            FGrid.Rows(9).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tother") / 6)) * 0.1
                            FGrid.Rows(10).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("txc") / 6)) * 0.1
                            FGrid.Rows(11).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tid") / 6)) * 0.1
                            FGrid.Rows(12).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tin") / 6)) * 0.1
                        Case "Approaches"
                            With TotalCom
                                .CommandText = "SELECT app, count(app) AS AppNo FROM log_entry WHERE app<>'' and  atd>='" + startd + "'and atd<'" + finishd + "' GROUP BY App;"
                                .CommandType = CommandType.Text
                                .Connection = LogEntryCon
                            End With
                            dsTotal.Clear()
                            TotalDA.Fill(dsTotal)
                            tMult = tMult + 1
                            FGrid.Columns(tMult).HeaderCell.Value = mcount.ToString
                            Dim ii, iii, iv As Integer
                            ii = 0
                            iii = 0
                            iv = dsTotal.Tables(0).Rows.Count
                            If iv > 0 Then
                                Do Until iii >= iv
                                    Do Until FGrid.Rows(ii).Cells(0).Value = dsTotal.Tables(0).Rows(iii)("App")
                                        ii = ii + 1
                                    Loop
                                    FGrid.Rows(ii).Cells(tMult).Value = dsTotal.Tables(0).Rows(iii)("AppNo")
                                    iii = iii + 1
                                    ii = ii + 1
                                Loop
                            End If
                        Case "T/O & Landings"
                            With TotalCom
                                .CommandText = "SELECT  Sum([TOday]) AS tTOd, Sum([TOnight]) AS tTOn, Sum([LAday]) AS tLd, Sum([LAnight]) AS tLn FROM Log_Entry WHERE  atd>='" + startd + "'and atd<'" + finishd + "' and remarks<>'cfwd details';"
                                .CommandType = CommandType.Text
                                .Connection = LogEntryCon
                            End With
                            dsTotal.Clear()
                            TotalDA.Fill(dsTotal)
                            tMult = tMult + 1
                            FGrid.Columns(tMult).HeaderCell.Value = mcount.ToString
                            FGrid.Rows(0).Cells(tMult).Value = dsTotal.Tables(0).Rows(0)("tTOd")
                            FGrid.Rows(1).Cells(tMult).Value = dsTotal.Tables(0).Rows(0)("tLd")
                            FGrid.Rows(2).Cells(tMult).Value = dsTotal.Tables(0).Rows(0)("tTOn")
                            FGrid.Rows(3).Cells(tMult).Value = dsTotal.Tables(0).Rows(0)("tLn")
                    End Select
                Next
            Case "Type"
                ' Columns come from aircraft instead of dates, with no date filter on the queries.
                GraphTitle = CBy.Text + " selected by type = " + CBtype.Text
                FGrid.Visible = False
                Dim tMult, i As Integer
                Dim yr As String
                tMult = 0
                ' 'All' gives one column per aircraft make; a specific make gives one column per
                ' registration of that make.
                If CBtype.Text = "All" Then
                    With TotalACCom
                        ' Makes come from aircraft joined to log entries, so only makes with at
                        ' least one logged entry appear; the list goes into dsACTotal because each
                        ' column's query refills dsTotal.
                        .CommandText = "SELECT make from log_entry inner join aircraft on log_entry.reg=aircraft.registration where make<>'' group by make;"
                        .CommandType = CommandType.Text
                        .Connection = LogEntryCon
                    End With
                    dsACTotal.Clear()
                    TotalACDA.Fill(dsACTotal)
                    Dim ivAC As Integer
                    ivAC = dsACTotal.Tables(0).Rows.Count
                    If ivAC > 0 Then
                        For i = 0 To ivAC - 1 ' loop through make
                            yr = dsACTotal.Tables(0).Rows(i)("make")
                            ' Makes starting with '*' get no column, just as cbfillAircraft leaves
                            ' them out of CBtype.
                            If yr.Substring(0, 1) <> "*" Then
                                FGrid.ColumnCount = FGrid.ColumnCount + 1
                                Select Case CBy.Text
                                    Case "Hours"
                                        With TotalCom
                                            ' Sums the same thirteen time columns as the date
                                            ' views, joined to aircraft and filtered by the make
                                            ' passed as @make.
                                            .CommandText = "SELECT  Sum([dp1]) AS tdp1, Sum([dp1s]) AS tdp1s, Sum([dp2]) AS tdp2, Sum([dd]) AS tdd, Sum([np1]) AS tnp1, Sum([np1s]) AS tnp1s, Sum([np2]) AS tnp2, Sum([nd]) AS tnd, Sum([ifr]) AS tifr, Sum([other]) AS tother, sum([Xctry]) as tXC, sum([InstD]) as tID, sum([InstN]) as tIN FROM Log_Entry inner join aircraft on log_entry.reg=aircraft.registration WHERE make= @make;"
                                            .CommandType = CommandType.Text
                                            .Connection = LogEntryCon
                                            ' Parameters are cleared before each add so only this
                                            ' column's make is bound.
                                            .Parameters.Clear()
                                            .Parameters.AddWithValue("@make", yr)
                                        End With
                                        dsTotal.Clear()
                                        TotalDA.Fill(dsTotal)
                                        tMult = tMult + 1
                                        ' The make name becomes the column header, which the
                                        ' drill-down handlers later copy into CBtype.
                                        FGrid.Columns(tMult).HeaderCell.Value = yr
                                        FGrid.Rows(0).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tdp1") / 6)) * 0.1
                                        FGrid.Rows(1).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tdp1s") / 6)) * 0.1
                                        FGrid.Rows(2).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tdp2") / 6)) * 0.1
                                        FGrid.Rows(3).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tdd") / 6)) * 0.1
                                        FGrid.Rows(4).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tnp1") / 6)) * 0.1
                                        FGrid.Rows(5).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tnp1s") / 6)) * 0.1
                                        FGrid.Rows(6).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tnp2") / 6)) * 0.1
                                        FGrid.Rows(7).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tnd") / 6)) * 0.1
                                        FGrid.Rows(8).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tifr") / 6)) * 0.1
                                        FGrid.Rows(9).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tother") / 6)) * 0.1
                                        FGrid.Rows(10).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("txc") / 6)) * 0.1
                                        FGrid.Rows(11).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tid") / 6)) * 0.1
                                        FGrid.Rows(12).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tin") / 6)) * 0.1
                                    Case "Approaches"
                                        With TotalCom
                                            .CommandText = "SELECT app, count(app) AS AppNo FROM (log_entry inner join aircraft on log_entry.reg=aircraft.registration)WHERE app<>'' and make= @make GROUP BY App;"
                                            .CommandType = CommandType.Text
                                            .Connection = LogEntryCon
                                            .Parameters.Clear()
                                            .Parameters.AddWithValue("@make", yr)
                                        End With
                                        dsTotal.Clear()
                                        TotalDA.Fill(dsTotal)
                                        tMult = tMult + 1
                                        FGrid.Columns(tMult).HeaderCell.Value = yr
                                        Dim ii, iii, iv As Integer
                                        ii = 0
                                        iii = 0
                                        iv = dsTotal.Tables(0).Rows.Count
                                        If iv > 0 Then
                                            Do Until iii >= iv
                                                Do Until FGrid.Rows(ii).Cells(0).Value = dsTotal.Tables(0).Rows(iii)("App")
                                                    ii = ii + 1
                                                Loop
                                                FGrid.Rows(ii).Cells(tMult).Value = dsTotal.Tables(0).Rows(iii)("AppNo")
                                                iii = iii + 1
                                                ii = ii + 1
                                            Loop
                                        End If
                                    Case "T/O & Landings"
                                        With TotalCom
                                            .CommandText = "SELECT  Sum([TOday]) AS tTOd, Sum([TOnight]) AS tTOn, Sum([LAday]) AS tLd, Sum([LAnight]) AS tLn FROM (Log_Entry inner join aircraft on log_entry.reg=aircraft.registration) WHERE make= @make"
                                            .CommandType = CommandType.Text
                                            .Connection = LogEntryCon
                                            .Parameters.Clear()
                                            .Parameters.AddWithValue("@make", yr)
                                        End With
                                        dsTotal.Clear()
                                        TotalDA.Fill(dsTotal)
                                        tMult = tMult + 1
                                        FGrid.Columns(tMult).HeaderCell.Value = yr
                                        FGrid.Rows(0).Cells(tMult).Value = dsTotal.Tables(0).Rows(0)("tTOd")
                                        FGrid.Rows(1).Cells(tMult).Value = dsTotal.Tables(0).Rows(0)("tLd")
                                        FGrid.Rows(2).Cells(tMult).Value = dsTotal.Tables(0).Rows(0)("tTOn")
                                        FGrid.Rows(3).Cells(tMult).Value = dsTotal.Tables(0).Rows(0)("tLn")
                                End Select
                            End If
                        Next
                    End If
                Else
                    ' A specific make: first list its registrations, then build one column per
                    ' registration.
                    With TotalACCom
                        ' Distinct registrations logged for the chosen make; each becomes a column
                        ' headed by its registration.
                        .CommandText = "SELECT [reg] from log_entry inner join aircraft on log_entry.reg=aircraft.registration where make=@make group by [reg];"
                        .CommandType = CommandType.Text
                        .Connection = LogEntryCon
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@make", CBtype.Text)
                    End With
                    dsACTotal.Clear()
                    TotalACDA.Fill(dsACTotal)
                    Dim ivAC As Integer
                    ivAC = dsACTotal.Tables(0).Rows.Count
                    If ivAC > 0 Then
                        For i = 0 To ivAC - 1
                            yr = dsACTotal.Tables(0).Rows(i)("reg")
                            FGrid.ColumnCount = FGrid.ColumnCount + 1
                            Select Case CBy.Text
                                Case "Hours"
                                    With TotalCom
                                        ' Per-registration sums come from log_entry alone,
                                        ' filtered by @reg, since the registration already picks
                                        ' the aircraft.
                                        .CommandText = "SELECT  Sum([dp1]) AS tdp1, Sum([dp1s]) AS tdp1s, Sum([dp2]) AS tdp2, Sum([dd]) AS tdd, Sum([np1]) AS tnp1, Sum([np1s]) AS tnp1s, Sum([np2]) AS tnp2, Sum([nd]) AS tnd, Sum([ifr]) AS tifr, Sum([other]) AS tother, sum([Xctry]) as tXC, sum([InstD]) as tID, sum([InstN]) as tIN FROM Log_Entry WHERE [reg]= @reg;"
                                        .CommandType = CommandType.Text
                                        .Connection = LogEntryCon
                                        .Parameters.Clear()
                                        .Parameters.AddWithValue("@reg", yr)
                                    End With
                                    dsTotal.Clear()
                                    TotalDA.Fill(dsTotal)
                                    tMult = tMult + 1
                                    FGrid.Columns(tMult).HeaderCell.Value = yr
                                    FGrid.Rows(0).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tdp1") / 6)) * 0.1
                                    FGrid.Rows(1).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tdp1s") / 6)) * 0.1
                                    FGrid.Rows(2).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tdp2") / 6)) * 0.1
                                    FGrid.Rows(3).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tdd") / 6)) * 0.1
                                    FGrid.Rows(4).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tnp1") / 6)) * 0.1
                                    FGrid.Rows(5).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tnp1s") / 6)) * 0.1
                                    FGrid.Rows(6).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tnp2") / 6)) * 0.1
                                    FGrid.Rows(7).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tnd") / 6)) * 0.1
                                    FGrid.Rows(8).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tifr") / 6)) * 0.1
                                    FGrid.Rows(9).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tother") / 6)) * 0.1
                                    FGrid.Rows(10).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("txc") / 6)) * 0.1
                                    FGrid.Rows(11).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tid") / 6)) * 0.1
                                    FGrid.Rows(12).Cells(tMult).Value = Int(Val(dsTotal.Tables(0).Rows(0)("tin") / 6)) * 0.1
                                Case "Approaches"
                                    With TotalCom
                                        .CommandText = "SELECT app, count(app) AS AppNo FROM log_entry WHERE app<>'' and reg= @reg GROUP BY App;"
                                        .CommandType = CommandType.Text
                                        .Connection = LogEntryCon
                                        .Parameters.Clear()
                                        .Parameters.AddWithValue("@reg", yr)
                                    End With
                                    dsTotal.Clear()
                                    TotalDA.Fill(dsTotal)
                                    tMult = tMult + 1
                                    FGrid.Columns(tMult).HeaderCell.Value = yr
                                    Dim ii, iii, iv As Integer
                                    ii = 0
                                    iii = 0
                                    iv = dsTotal.Tables(0).Rows.Count
                                    If iv > 0 Then
                                        Do Until iii >= iv
                                            Do Until FGrid.Rows(ii).Cells(0).Value = dsTotal.Tables(0).Rows(iii)("App")
                                                ii = ii + 1
                                            Loop
                                            FGrid.Rows(ii).Cells(tMult).Value = dsTotal.Tables(0).Rows(iii)("AppNo")
                                            iii = iii + 1
                                            ii = ii + 1
                                        Loop
                                    End If
                                Case "T/O & Landings"
                                    With TotalCom
                                        .CommandText = "SELECT  Sum([TOday]) AS tTOd, Sum([TOnight]) AS tTOn, Sum([LAday]) AS tLd, Sum([LAnight]) AS tLn FROM Log_Entry WHERE reg= @reg"
                                        .CommandType = CommandType.Text
                                        .Connection = LogEntryCon
                                        .Parameters.Clear()
                                        .Parameters.AddWithValue("@reg", yr)
                                    End With
                                    dsTotal.Clear()
                                    TotalDA.Fill(dsTotal)
                                    tMult = tMult + 1
                                    FGrid.Columns(tMult).HeaderCell.Value = yr
                                    FGrid.Rows(0).Cells(tMult).Value = dsTotal.Tables(0).Rows(0)("tTOd")
                                    FGrid.Rows(1).Cells(tMult).Value = dsTotal.Tables(0).Rows(0)("tLd")
                                    FGrid.Rows(2).Cells(tMult).Value = dsTotal.Tables(0).Rows(0)("tTOn")
                                    FGrid.Rows(3).Cells(tMult).Value = dsTotal.Tables(0).Rows(0)("tLn")
                            End Select
                        Next i
                    End If
                End If
        End Select
        ' RowCount includes the Total row, so MaxRow is the last data row: 14 Hours rows give 12.
        ' ColumnCount includes the label column, so MaxCol is the number of data columns.
        MaxRow = FGrid.RowCount - 2
        MaxCol = FGrid.ColumnCount - 1
        ' FGrid2 takes FGrid's shape so IncludeRow can swap any cell with its counterpart.
        FGrid2.RowCount = FGrid.RowCount
        FGrid2.ColumnCount = FGrid.ColumnCount
        ' Sorting is switched off so a row's index keeps matching its Incd and colr entries.
        For i = 0 To MaxCol
            FGrid.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        ' Excluded rows have their new values swapped into FGrid2 (just emptied) and their labels
        ' greyed; included rows only get their colour.
        For i = 0 To MaxRow
            If Incd(i) = False Then
                IncludeRow(i)
            Else
                FGrid.Rows(i).Cells(0).Style.BackColor = colr(i)
            End If
        Next
        FGrid.Visible = True
        Me.Cursor = Cursors.Default
        ButDraw.Enabled = True
        ' Runs last because it reads the MaxRow and MaxCol set just above.
        DrawGraph()
    End Sub
    ''' <summary>
    ''' Swaps one row's data cells between FGrid and FGrid2, then styles its label by Incd. The swap
    ''' undoes itself, so it must run exactly once per change of Incd(GridRow): a second call would
    ''' bring the values back while Incd still marks the row excluded. Callers set Incd before
    ''' calling.
    ''' </summary>
    Private Sub IncludeRow(ByVal GridRow As Integer)
        Dim j As Integer
        Dim l As String
        For j = 1 To MaxCol
            ' The value passes through a String, so it comes back as text; DrawGraph reads it
            ' again with Val.
            l = FGrid.Rows(GridRow).Cells(j).Value
            FGrid.Rows(GridRow).Cells(j).Value = FGrid2.Rows(GridRow).Cells(j).Value
            FGrid2.Rows(GridRow).Cells(j).Value = l
        Next j
        ' Included rows show their bar colour behind the label; excluded rows show light grey text
        ' on grey.
        If Incd(GridRow) = True Then
            FGrid.Rows(GridRow).Cells(0).Style.ForeColor = Color.Black
            FGrid.Rows(GridRow).Cells(0).Style.BackColor = colr(GridRow)
        Else
            FGrid.Rows(GridRow).Cells(0).Style.ForeColor = Color.LightGray
            FGrid.Rows(GridRow).Cells(0).Style.BackColor = Color.Gray
        End If
    End Sub
    ''' <summary>
    ''' Sets yr1 and yr2 from the first and last log dates and lists the decades they span in
    ''' CBdecade. Decades are compared as Int(year * 0.1): 1998 gives 199 and 2013 gives 201.
    ''' </summary>
    Private Sub cbfillDate()
        yr1 = FirstDate.Year
        yr2 = LastDate.Year
        CBdecade.Items.Clear()
        ' Data within one decade leaves nothing to choose, so that decade is the only item and the
        ' picker and its label are hidden.
        If Int(yr1 * 0.1) = Int(yr2 * 0.1) Then
            CBdecade.Items.Add(Int(yr1 * 0.1) * 10 & "s")
            CBdecade.Text = Int(yr1 * 0.1) * 10 & "s"
            CBdecade.Visible = False
            LabDecade.Visible = False
        Else
            ' Several decades: 'All' first, then each decade, so 1998 to 2013 gives 1990s, 2000s,
            ' 2010s; grouping starts at 'All'.
            CBdecade.Items.Add("All")
            Dim i, i1, i2 As Integer
            i1 = Int(yr1 * 0.1)
            i2 = Int(yr2 * 0.1)
            For i = i1 To i2
                CBdecade.Items.Add(i * 10 & "s")
            Next i
            CBdecade.Text = "All"
            GraphInterval = "All"
            CBdecade.Visible = True
            LabDecade.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Fills CBtype with the logged aircraft makes, leaving out those starting with '*', and
    ''' selects the first item. With no makes the combo is left as it was.
    ''' </summary>
    Private Sub cbfillAircraft()
        Dim i, iv As Integer
        Dim yr As String
        With TotalCom
            .CommandText = "SELECT make from log_entry inner join aircraft on log_entry.reg=aircraft.registration where make<>'' group by make;"
            .CommandType = CommandType.Text
            .Connection = LogEntryCon
        End With
        dsTotal.Clear()
        TotalDA.Fill(dsTotal)
        iv = dsTotal.Tables(0).Rows.Count
        If iv <> 0 Then
            CBtype.Visible = False
            CBtype.Items.Clear()
            ' 'All' is offered only when the query returns more than one make.
            If iv > 1 Then
                CBtype.Items.Add("All")
            End If
            For i = 0 To iv - 1
                yr = dsTotal.Tables(0).Rows(i)("make")
                If yr.Substring(0, 1) <> "*" Then
                    CBtype.Items.Add(yr)
                End If
            Next
            ' Item 0 is 'All' when several makes were returned, otherwise the single make.
            CBtype.Text = CBtype.Items(0)
        End If
    End Sub
    ''' <summary>
    ''' Saves position and size to settings; when maximized or minimized, RestoreBounds gives the
    ''' normal-window bounds, so the form reopens at its normal size.
    ''' </summary>
    Private Sub Graphs_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If WindowState = FormWindowState.Normal Then
            My.Settings.GraphsLocation = Me.Location
            My.Settings.GraphsSize = Me.Size
        Else
            My.Settings.GraphsLocation = Me.RestoreBounds.Location
            My.Settings.GraphsSize = Me.RestoreBounds.Size
        End If
        My.Settings.Save()
    End Sub
    ''' <summary>
    ''' Every panel paint redraws the chart from the grid; nothing is drawn while the form is
    ''' minimized.
    ''' </summary>
    Private Sub Graphs_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanGraph.Paint
        If WindowState <> FormWindowState.Minimized Then
            DrawGraph()
        End If
    End Sub
    ''' <summary>
    ''' A double-click maps the x position to a column and drills down one level: a year in the All
    ''' or decade view opens that year by month, a month opens it by day, and a make in the
    ''' all-makes view opens its registrations.
    ''' </summary>
    Private Sub PanGraph_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanGraph.MouseDown
        If e.Clicks = 2 Then
            ' Set while the combos are changed here so their handlers leave GraphInterval alone.
            ControlUpdate = True
            Dim d As Double
            d = e.X
            ' Reverses DrawGraph's bar placement: subtract the axis offset 25 + 0.5*xscale, divide
            ' by the 1.5*xscale pitch, count from 1. With xscale 100, a click at x 300 gives
            ' Int(225 / 150) + 1 = 2; clicks left of the first bar or right of the last are
            ' clamped.
            d = Int((d - (25 + 0.5 * xscale)) / (xscale * 1.5)) + 1
            If d > MaxCol Then d = MaxCol
            If d < 1 Then d = 1
            Select Case GraphInterval
                Case "All"
                    Dim i As Integer
                    Dim l As String
                    ' In the All and decade views the column header is the year.
                    l = CStr(FGrid.Columns(CInt(d)).HeaderCell.Value)
                    For i = yr1 To yr2
                        CByear.Items.Add(i)
                    Next
                    CByear.Text = l
                    CBmonth.Items.Clear()
                    CBmonth.Items.Add("All")
                    For i = 1 To 12
                        CBmonth.Items.Add(MonthName(i, False))
                    Next i
                    CBmonth.Text = "All"
                    GraphInterval = "year"
                    CByear.Show()
                    LabYear.Show()
                    CBmonth.Show()
                    LabMonth.Show()
                    ControlUpdate = False
                    ' ControlUpdate is cleared before the click so the rebuild and later combo
                    ' changes behave normally.
                    ButDraw.PerformClick()
                Case "decade"
                    Dim i As Integer
                    Dim l As String
                    l = CStr(FGrid.Columns(CInt(d)).HeaderCell.Value)
                    CByear.Text = l
                    CBmonth.Items.Clear()
                    CBmonth.Items.Add("All")
                    For i = 1 To 12
                        CBmonth.Items.Add(MonthName(i, False))
                    Next i
                    CBmonth.Text = "All"
                    GraphInterval = "year"
                    CBmonth.Show()
                    LabMonth.Show()
                    ControlUpdate = False
                    ButDraw.PerformClick()
                Case "year"
                    ' In the year view column d is month d, so CBmonth is set to that month and
                    ' the month view reads its index.
                    CBmonth.Text = MonthName(d, False)
                    GraphInterval = "month"
                    ControlUpdate = False
                    ButDraw.PerformClick()
                Case "Type"
                    ' Only the all-makes view drills down; the clicked make's header becomes
                    ' CBtype's text before the redraw.
                    If CBtype.Text = "All" Then
                        Dim l As String
                        l = CStr(FGrid.Columns(CInt(d)).HeaderCell.Value)
                        CBtype.Text = l
                        ButDraw.PerformClick()
                    End If
            End Select
            ' Also resets the flag for paths that drill nowhere, such as a specific make in the
            ' aircraft view.
            ControlUpdate = False
        End If
    End Sub
    ''' <summary>
    ''' Choosing a decade lists its years in CByear and switches to decade or year grouping;
    ''' choosing 'All' returns to all years and hides the year and month pickers.
    ''' </summary>
    Private Sub CBdecade_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBdecade.SelectedIndexChanged
        Dim i, decade As Integer
        CByear.Items.Clear()
        If CBdecade.Text <> "All" Then
            ' Mid(text, 1, 4) of '2010s' is '2010', and dividing by 10 gives 201, the same decade
            ' number as Int(year * 0.1).
            decade = Val(Mid(CBdecade.Text, 1, 4)) / 10
            ' With a single year of data there is nothing to group by decade, so that year is
            ' selected and grouping goes straight to months.
            If yr1 = yr2 Then
                For i = yr1 To yr2
                    If Int(i * 0.1) = decade Then
                        CByear.Items.Add(i)
                    End If
                Next
                CByear.Text = yr1
                GraphInterval = "year"
            Else
                ' Otherwise 'All', meaning the whole decade with one column per year, is the
                ' default pick.
                CByear.Items.Add("All")
                For i = yr1 To yr2
                    If Int(i * 0.1) = decade Then
                        CByear.Items.Add(i)
                    End If
                Next
                CByear.Text = "All"
                GraphInterval = "decade"
            End If
            CByear.Show()
            LabYear.Show()
        Else
            GraphInterval = "All"
            CByear.Hide()
            LabYear.Hide()
            CBmonth.Hide()
            LabMonth.Hide()
        End If
    End Sub
    Private Sub CByear_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CByear.SelectedIndexChanged
        YearChange()
    End Sub
    ''' <summary>
    ''' A specific year shows the month picker and groups by month ('year'); 'All' groups the decade
    ''' by year. Skipped while ControlUpdate is set, so drill-down can set CByear without this
    ''' overriding its choice.
    ''' </summary>
    Private Sub YearChange()
        If Not ControlUpdate Then
            Dim i As Integer
            CBmonth.Items.Clear()
            If CByear.Text <> "All" Then
                CBmonth.Items.Add("All")
                For i = 1 To 12
                    CBmonth.Items.Add(MonthName(i, False))
                Next
                CBmonth.Text = "All"
                GraphInterval = "year"
                CBmonth.Show()
                LabMonth.Show()
            Else
                GraphInterval = "decade"
                CBmonth.Hide()
                LabMonth.Hide()
            End If
        End If
    End Sub
    ''' <summary>
    ''' 'All' keeps the year-by-month grid and a named month switches to the day-by-day grid; only
    ''' GraphInterval changes, no redraw starts here.
    ''' </summary>
    Private Sub CBmonth_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBmonth.SelectedIndexChanged
        If Not ControlUpdate Then
            If CBmonth.Text = "All" Then
                GraphInterval = "year"
            Else
                GraphInterval = "month"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Switches between date grouping and aircraft grouping, shows the matching pickers and
    ''' redraws.
    ''' </summary>
    Private Sub CBx_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBx.SelectedIndexChanged
        Select Case CBx.Text
            Case "Date"
                LabType.Visible = False
                CBtype.Visible = False
                CBdecade.Visible = True
                CByear.Visible = True
                CBmonth.Visible = True
                LabDecade.Visible = True
                LabYear.Visible = True
                LabMonth.Visible = True
                ' Starts at 'decade'; cbfillDate switches it to 'All' when the data spans several
                ' decades.
                GraphInterval = "decade"
                cbfillDate()
                ButDraw.PerformClick()
            Case "Aircraft"
                CBdecade.Visible = False
                CByear.Visible = False
                CBmonth.Visible = False
                LabDecade.Visible = False
                LabYear.Visible = False
                LabMonth.Visible = False
                LabType.Visible = True
                CBtype.Visible = True
                GraphInterval = "Type"
                ButDraw.PerformClick()
            Case Else
                Exit Sub
        End Select
    End Sub
    ''' <summary>
    ''' Every make choice redraws at once.
    ''' </summary>
    Private Sub CBtype_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBtype.SelectedIndexChanged
        ButDraw.PerformClick()
    End Sub
    ''' <summary>
    ''' Restores saved bounds, turns on double buffering and creates the command and adapter pairs
    ''' through asm35 by type name, so all later calls on them are late-bound.
    ''' </summary>
    Private Sub Graphs_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.DoubleBuffered = True
        Me.Location = My.Settings.GraphsLocation
        Me.Size = My.Settings.GraphsSize
        TotalCom = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")
        TotalDA = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeDataAdapter")
        TotalACCom = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")
        TotalACDA = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeDataAdapter")
        ' After this, filling an adapter runs whatever text is currently on its command, which is
        ' how every query in ButDraw_Click works.
        TotalDA.SelectCommand = TotalCom
        TotalACDA.SelectCommand = TotalACCom
        TotalCom.Connection = LogEntryCon
        TotalACCom.Connection = LogEntryCon
    End Sub
    ''' <summary>
    ''' Sets default row inclusion for the new measure and redraws: for Hours, rows 0 to 7 (day and
    ''' night rows) are stacked and rows 8 to 12 left out; other measures include every row. Entries
    ''' past the current row count go unused.
    ''' </summary>
    Private Sub CBy_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBy.SelectedIndexChanged
        Dim i As Integer
        Select Case CBy.Text
            Case "Hours"
                For i = 0 To 7
                    Incd(i) = True
                Next
                For i = 8 To 12
                    Incd(i) = False
                Next
            Case Else
                For i = 0 To 15
                    Incd(i) = True
                Next
        End Select
        ButDraw.PerformClick()
    End Sub
    Private Sub ButClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButClose.Click
        Close()
    End Sub
    ''' <summary>
    ''' Double-clicking a data row toggles whether it is stacked; the Total row and anything below
    ''' it (index above MaxRow) are ignored.
    ''' </summary>
    Private Sub FGrid_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles FGrid.CellDoubleClick
        ' Errors are skipped so a double-click with no current row does nothing.
        On Error Resume Next
        If FGrid.CurrentRow.Index <= MaxRow Then
            Dim i As Integer
            i = Int(FGrid.CurrentRow.Index)
            If Incd(i) Then
                Incd(i) = False
            Else
                Incd(i) = True
            End If
            ' Flipping Incd first and then calling IncludeRow once keeps the swapped values paired
            ' with the flag.
            IncludeRow(i)
            DrawGraph()
            ' Clearing the current cell removes the selection highlight, so the label colour just
            ' set shows.
            FGrid.CurrentCell = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Same drill-down as the panel double-click, but the column comes straight from the header's
    ''' index.
    ''' </summary>
    Private Sub FGrid_ColumnHeaderMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles FGrid.ColumnHeaderMouseDoubleClick
        ControlUpdate = True
        Dim d As Double
        d = e.ColumnIndex
        ' The label column 0 is treated as the first data column.
        If d < 1 Then d = 1
        Select Case GraphInterval
            Case "All"
                Dim i As Integer
                Dim l As String
                l = CStr(FGrid.Columns(CInt(d)).HeaderCell.Value)
                For i = yr1 To yr2
                    CByear.Items.Add(i)
                Next
                CByear.Text = l
                CBmonth.Items.Clear()
                CBmonth.Items.Add("All")
                For i = 1 To 12
                    CBmonth.Items.Add(MonthName(i, False))
                Next i
                CBmonth.Text = "All"
                GraphInterval = "year"
                CByear.Show()
                LabYear.Show()
                CBmonth.Show()
                LabMonth.Show()
                ControlUpdate = False
                ButDraw.PerformClick()
            Case "decade"
                Dim i As Integer
                Dim l As String
                l = CStr(FGrid.Columns(CInt(d)).HeaderCell.Value)
                CByear.Text = l
                CBmonth.Items.Clear()
                CBmonth.Items.Add("All")
                For i = 1 To 12
                    CBmonth.Items.Add(MonthName(i, False))
                Next i
                CBmonth.Text = "All"
                GraphInterval = "year"
                CBmonth.Show()
                LabMonth.Show()
                ControlUpdate = False
                ButDraw.PerformClick()
            Case "year"
                CBmonth.Text = MonthName(d, False)
                GraphInterval = "month"
                ControlUpdate = False
                ButDraw.PerformClick()
            Case "Type"
                If CBtype.Text = "All" Then
                    Dim l As String
                    l = CStr(FGrid.Columns(CInt(d)).HeaderCell.Value)
                    CBtype.Text = l
                    ButDraw.PerformClick()
                End If
        End Select
        ControlUpdate = False
    End Sub
    ''' <summary>
    ''' Runs first-time setup in order: default row inclusion and colours, default measure and
    ''' grouping, the date range from the log, the decade and make lists, then clears FirstTime and
    ''' draws. The first draw needs yr1, yr2 and the filled combos, which is why FirstTime holds
    ''' ButDraw_Click off until here.
    ''' </summary>
    Private Sub Graphs_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim i As Integer
        For i = 0 To 7
            Incd(i) = True
        Next
        For i = 8 To 12
            Incd(i) = False
        Next
        For i = 0 To 15
            ' Each colour is read from settings as an ARGB integer, one per grid row.
            colr(i) = Color.FromArgb(My.Settings.GraphColors.Item(i))
        Next
        ' Setting these texts can fire their handlers; those press ButDraw, but FirstTime is still
        ' True so no query runs.
        CBy.Text = "Hours"
        CBx.Text = "Date"
        ' From here a failed query or read moves on to the next statement.
        On Error Resume Next
        With TotalCom
            ' Every entry outside 'cfwd details' rows, oldest first, so the first and last rows
            ' give the date range.
            .CommandText = "SELECT atd FROM Log_Entry where remarks<>'cfwd details' ORDER BY atd;"
            .CommandType = CommandType.Text
            .Connection = LogEntryCon
        End With
        dsTotal.Clear()
        TotalDA.Fill(dsTotal)
        ' With no entries there is nothing to chart and the form closes.
        If dsTotal.Tables(0).Rows.Count = 0 Then
            Me.Close()
            Exit Sub
        End If
        FirstDate = dsTotal.Tables(0).Rows(0)("atd")
        ' A first date before 1900 is moved into 1900 (year 1 plus 1899 years), so the year loops
        ' start no earlier than 1900.
        If FirstDate.Year < 1900 Then
            FirstDate = FirstDate.AddYears(1900 - FirstDate.Year)
        End If
        LastDate = dsTotal.Tables(0).Rows((dsTotal.Tables(0).Rows.Count - 1))("atd")
        ' A last date before 1900 is replaced by the current date.
        If LastDate.Year < 1900 Then
            LastDate = Now
        End If
        ' Both lists must be filled before the first draw reads CBdecade and CBtype.
        cbfillDate()
        cbfillAircraft()
        ' Clearing the flag just before the click makes this the first draw that actually queries.
        FirstTime = False
        ButDraw.PerformClick()
    End Sub
End Class
