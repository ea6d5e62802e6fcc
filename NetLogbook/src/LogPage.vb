''' <summary>
''' Shows one month of the flight log as a 28-column grid: row 0 holds brought-forward totals of
''' every entry before the month, entry rows start at row 2, and two red total rows follow.
''' LogPage_Shown finds the month of the latest entry, prepares both queries and calls monyr, whose
''' control changes fire the month and year handlers that rebuild the page through pagecpl. The back
''' and forward buttons move the shared mth and yr fields and call monyr the same way. The repaint
''' flag keeps a change of both month and year from building the page twice.
''' </summary>
Public Class LogPage
    ''' <summary>
    ''' Late-bound SQL Server Compact command and adapter objects, created by reflection in
    ''' LogPage_Load; LogPageCom also serves alone as the scalar query in LogPage_Shown.
    ''' </summary>
    Dim LogPageCom, LogPageDA, LogTotCom, LogTotDA As Object
    Dim dsLogPage As New DataSet("dsLogPage")
    Dim dsLogtot As New DataSet("DSBfwdTotals")
    Dim i As Integer
    Dim mth As Long
    Dim yr As Long
    Dim dt As Date
    ''' <summary>
    ''' When False, the next month-combo change is skipped once and the flag set back to True,
    ''' leaving the year handler to build the page.
    ''' </summary>
    Dim repaint As Boolean = False
    'Resharper disable Typeguess
    Dim ttl(31) As String
    ''' <summary>
    ''' mch(i) is the database field shown in grid column i; index 0 stays unset because column 0 is
    ''' filled from the departure time field.
    ''' </summary>
    Dim mch(27) As String
    'Resharper enable Typeguess

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Dim RowLoopIndex As Long


    Private Sub LogPage_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Widths are stored as strings, one per column, and read back with CInt in LogPage_Load.
        For i = 0 To 27
            My.Settings.LogPageWidths(i) = FGlogpage.Columns(i).Width.ToString()
        Next

        ' When maximised or minimised, RestoreBounds is saved so the next opening gets the normal
        ' window position and size.
        If WindowState = FormWindowState.Normal Then
            My.Settings.LogPageLocation = Location
            My.Settings.LogPageSize = Size
        Else
            My.Settings.LogPageLocation = RestoreBounds.Location
            My.Settings.LogPageSize = RestoreBounds.Size
        End If
        My.Settings.Save()
    End Sub

    Private Sub LogPage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The commands are wired to their adapters here, but their SQL, parameters and connections
        ' are only set in LogPage_Shown.
        LogPageCom = logbookMod.asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")
        LogPageDA = logbookMod.asm35.CreateInstance("System.Data.SqlServerCe.SqlCeDataAdapter")
        LogTotCom = logbookMod.asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")
        LogTotDA = logbookMod.asm35.CreateInstance("System.Data.SqlServerCe.SqlCeDataAdapter")
        LogPageDA.SelectCommand = LogPageCom
        LogTotDA.SelectCommand = LogTotCom
        Me.DoubleBuffered = True
        NUDyear.Maximum = Year(Now) + 5
        Me.Location = My.Settings.LogPageLocation
        Me.Size = My.Settings.LogPageSize

        FGlogpage.ColumnCount = 28
        FGlogpage.RowCount = 2

        ttl(0) = "Date" & vbCrLf
        ttl(1) = "Aircraft" & vbCrLf & "Type"
        ttl(2) = "Reg'n" & vbCrLf
        ttl(3) = "Captain" & vbCrLf
        ttl(4) = "Co-Pilot" & vbCrLf
        ttl(5) = "From" & vbCrLf
        ttl(6) = "To" & vbCrLf
        ttl(7) = "Depart" & vbCrLf & "UTC"
        ttl(8) = "Arrive" & vbCrLf & "UTC"
        ttl(9) = "Day" & vbCrLf & "PIC"
        ttl(10) = "Day" & vbCrLf & "PICUS"
        ttl(11) = "Day" & vbCrLf & "P2"
        ttl(12) = "Day" & vbCrLf & "PUT"
        ttl(13) = "Night" & vbCrLf & "PIC"
        ttl(14) = "Night" & vbCrLf & "PICUS"
        ttl(15) = "Night" & vbCrLf & "P2"
        ttl(16) = "Night" & vbCrLf & "PUT"
        ttl(17) = "IFR" & vbCrLf
        ttl(18) = "Other" & vbCrLf
        ttl(19) = "Day" & vbCrLf & "Takeoffs"
        ttl(20) = "Night" & vbCrLf & "Takeoffs"
        ttl(21) = "Day" & vbCrLf & "Landings"
        ttl(22) = "Night" & vbCrLf & "Landings"
        ttl(23) = "X-Country" & vbCrLf
        ttl(24) = "Day" & vbCrLf & "Instructor"
        ttl(25) = "Night" & vbCrLf & "Instructor"
        ttl(26) = "Approach" & vbCrLf
        ttl(27) = "Remarks" & vbCrLf

        mch(1) = "make"
        mch(2) = "reg"
        mch(3) = "p1"
        mch(4) = "p2"
        mch(5) = "from"
        mch(6) = "to"
        mch(7) = "atd"
        mch(8) = "ata"
        mch(9) = "dp1"
        mch(10) = "dp1s"
        mch(11) = "dp2"
        mch(12) = "dd"
        mch(13) = "np1"
        mch(14) = "np1s"
        mch(15) = "np2"
        mch(16) = "nd"
        mch(17) = "IFR"
        mch(18) = "other"
        mch(19) = "TOday"
        mch(20) = "TOnight"
        mch(21) = "LAday"
        mch(22) = "LAnight"
        mch(23) = "Xctry"
        mch(24) = "InstD"
        mch(25) = "InstN"
        mch(26) = "App"
        mch(27) = "remarks"

        Dim wd As Integer

        For i = 0 To 27
            wd = CInt(My.Settings.LogPageWidths(i))
            ' A stored width of 0 becomes 10 so the column stays visible.
            If wd = 0 Then wd = 10
            FGlogpage.Columns(i).Width() = wd
        Next
        ' Sorting is turned off because the row order carries meaning: totals first and last,
        ' entries in date order.
        For i = 0 To 27
            FGlogpage.Columns(i).HeaderCell.Value = ttl(i)
            FGlogpage.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

    End Sub
    Public Sub monyr()

        ' The combo holds months in calendar order, so index mth - 1 is the month; setting the
        ' combo before the year matters to the repaint skip.
        CBmonth.SelectedIndex = mth - 1
        NUDyear.Value = yr

    End Sub

    Public Sub pagecpl()

        ' mth is 0 until LogPage_Shown sets it, so control events fired during loading build
        ' nothing.
        If mth = 0 Then Exit Sub
        Dim PageLine, columnindex As Integer
        Dim bg As Boolean
        Dim TotVal(18) As Double
        Dim Bfwd(9) As Double

        ' From here any failing statement is skipped and the page is built with whatever did
        ' succeed.
        On Error Resume Next
        dt = CDate("01" & "/" & MonthName(mth) & "/" & CStr(yr))
        Dim nm As Date = dt.AddMonths(1)
        ' The range runs from the first of the month to one minute before the next, e.g. March
        ' 2021 gives 01/03/2021 00:00 to 31/03/2021 23:59 for the inclusive Between.
        nm = nm.AddMinutes(-1)

        'fetch the logpage data for the required month
        LogPageDA.SelectCommand.Parameters("startd").Value = dt
        LogPageDA.SelectCommand.Parameters("finishd").Value = nm
        Dim cmdtxt As String
        cmdtxt = LogPageDA.SelectCommand.CommandText
        dsLogPage.Clear()
        LogPageDA.Fill(dsLogPage)
        i = dsLogPage.Tables(0).Rows.Count
        FGlogpage.Visible = False
        FGlogpage.RowCount = 2
        ' Shrinking to 2 rows first discards the previous month's rows; n fetched rows then need n
        ' + 5 rows: bfwd, blank, n entries, blank, "Page Totals", "Page Total".
        FGlogpage.RowCount = i + 5

        'establish bfwd totals
        FGlogpage.Rows(0).DefaultCellStyle.ForeColor = Color.Red

        'fill captions
        FGlogpage.Rows(PageLine).Cells(0).Value = "Total BFwd"

        'fill totals from brought fwd
        LogTotDA.SelectCommand.Parameters("startd").Value = dt
        ' The totals query sums every entry dated before the first of the month, giving one row of
        ' 17 sums.
        dsLogtot.Clear()
        LogTotDA.Fill(dsLogtot)

        'this section puts the brought forward totals
        'in the logpage 
        For i = 0 To 9
            columnindex = i + 9
            ' Sums 0 to 16 map to grid columns 9 to 25; & "" turns a null sum, as when no earlier
            ' entries exist, into an empty string.
            FGlogpage.Rows(0).Cells(columnindex).Value = MinToStr(dsLogtot.Tables(0).Rows(0)(i) & "")
        Next
        For i = 10 To 13
            columnindex = i + 9
            ' Sums 10 to 13 are takeoff and landing counts, shown without time formatting.
            FGlogpage.Rows(0).Cells(columnindex).Value = dsLogtot.Tables(0).Rows(0)(i) & ""
        Next
        For i = 14 To 16
            columnindex = i + 9
            FGlogpage.Rows(0).Cells(columnindex).Value = MinToStr(dsLogtot.Tables(0).Rows(0)(i) & "")
        Next

        ' Row 1 is left blank as a spacer between the brought-forward row and the entries.
        PageLine = 2

        'starts here ----------------------------------------------------------------------------------------------

        For RowLoopIndex = 0 To dsLogPage.Tables(0).Rows.Count - 1

            'check whether the record found is an entry, ignore if cfwd detail record
            If dsLogPage.Tables(0).Rows(CInt(RowLoopIndex)).Item(mch(27)) <> "cfwd details" Then
                'get values for page

                'set row colour
                If bg = True Then
                    ' bg flips on each shown entry, so the first entry gets row1colour and colours
                    ' alternate; carry-forward records do not flip it.
                    bg = False
                Else
                    bg = True
                End If
                If bg = True Then
                    'green
                    FGlogpage.Rows(PageLine).DefaultCellStyle.BackColor = logbookMod.row1colour
                Else
                    'grey
                    FGlogpage.Rows(PageLine).DefaultCellStyle.BackColor = logbookMod.row2colour
                End If

                'fill row details
                FGlogpage.Rows(PageLine).Cells(0).Value = Format$(dsLogPage.Tables(0).Rows(CInt(RowLoopIndex))(mch(7)), "Short Date")

                'fill entry details
                For i = 1 To 6
                    ' Columns 1 to 6 take their field values unchanged.
                    FGlogpage.Rows(PageLine).Cells(i).Value = dsLogPage.Tables(0).Rows(CInt(RowLoopIndex))(mch(i))
                Next i

                'fill times, convert to hhmm and accumulate page totals
                For i = 7 To 18
                    ' Columns 7 and 8 show the departure and arrival clock times and are not
                    ' totalled.
                    If i = 7 Or i = 8 Then
                        FGlogpage.Rows(PageLine).Cells(i).Value = Format$(dsLogPage.Tables(0).Rows(CInt(RowLoopIndex))(mch(i)), "HH:mm")
                    Else
                        ' TotVal index is column minus 7, so column 9 adds to TotVal(2) and column
                        ' 25 to TotVal(18).
                        FGlogpage.Rows(PageLine).Cells(i).Value = MinToStr((dsLogPage.Tables(0).Rows(CInt(RowLoopIndex))(mch(i))))
                        'accumulate page totals
                        TotVal(i - 7) += dsLogPage.Tables(0).Rows(CInt(RowLoopIndex))(mch(i))
                    End If
                Next

                'enter numbers and accumulate page totals
                For i = 19 To 22
                    FGlogpage.Rows(PageLine).Cells(i).Value = dsLogPage.Tables(0).Rows(CInt(RowLoopIndex))(mch(i))
                    'accumulate page totals
                    TotVal(i - 7) += dsLogPage.Tables(0).Rows(CInt(RowLoopIndex))(mch(i))
                Next

                'fill times, convert to hhmm and accumulate page totals
                For i = 23 To 25
                    FGlogpage.Rows(PageLine).Cells(i).Value = MinToStr((dsLogPage.Tables(0).Rows(CInt(RowLoopIndex))(mch(i))))
                    'accumulate page totals
                    TotVal(i - 7) += dsLogPage.Tables(0).Rows(CInt(RowLoopIndex))(mch(i))
                Next

                'fill entry details
                For i = 26 To 27
                    FGlogpage.Rows(PageLine).Cells(i).Value = dsLogPage.Tables(0).Rows(CInt(RowLoopIndex))(mch(i))
                Next i

                'increment pageline
                PageLine += 1
            Else
                'accumulate page totals
                For i = 7 To 25
                    ' A carry-forward record takes no grid line, but its figures are still added
                    ' into the page totals.
                    TotVal(i - 7) += dsLogPage.Tables(0).Rows(CInt(RowLoopIndex))(mch(i))
                Next
            End If
        Next


        'output page total

        PageLine += 1
        'get a row and set it to red
        FGlogpage.Rows(PageLine).DefaultCellStyle.ForeColor = Color.Red

        'fill captions
        FGlogpage.Rows(PageLine).Cells(0).Value = "Page Totals"

        'time totals
        For i = 9 To 18
            ' PageLine was advanced past the last entry line, leaving one blank row; e.g. 3
            ' fetched rows with one carry-forward give entries on rows 2 and 3, a blank row 4 and
            ' "Page Totals" on row 5.
            FGlogpage.Rows(PageLine).Cells(i).Value = MinToStr(TotVal(i - 7))
        Next

        'number totals
        For i = 19 To 22
            FGlogpage.Rows(PageLine).Cells(i).Value = TotVal(i - 7)
        Next

        'time totals
        For i = 23 To 25
            FGlogpage.Rows(PageLine).Cells(i).Value = MinToStr(TotVal(i - 7))
        Next

        ' TotVal(0) is reused as the sum of TotVal(2) to TotVal(9), the eight day and night time
        ' columns 9 to 16; e.g. 90 day PIC plus 30 night P2 gives 120 before MinToStr.
        TotVal(0) = 0
        For i = 2 To 9
            TotVal(0) = TotVal(0) + TotVal(i)
        Next


        'enter page total
        PageLine += 1
        'get a row and set it to red
        FGlogpage.Rows(PageLine).DefaultCellStyle.ForeColor = Color.Red

        'fill captions
        FGlogpage.Rows(PageLine).Cells(0).Value = "Page Total"

        ' The combined flying time goes in column 1 because this row's time columns carry no
        ' separate values.
        FGlogpage.Rows(PageLine).Cells(1).Value = MinToStr(TotVal(0))

        FGlogpage.Visible = True
        Me.Cursor = Cursors.Default


    End Sub

    Private Sub ButBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButBack.Click

        ' Stepping back from January wraps to December of the year before; repaint False then lets
        ' the year change alone rebuild the page.
        mth -= 1L                                         'previous month
        If mth < 1 Then
            mth = 12
            yr -= 1L
            repaint = False
        End If
        ' The lower limit is January 1900, matching the clamp in NUDyear_Leave.
        If yr < 1900 Then
            yr = 1900
            mth = 1
            repaint = True
        End If
        monyr()


    End Sub

    Private Sub ButFwd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButFwd.Click
        ' Stepping forward from December wraps to January of the next year, again leaving the
        ' rebuild to the year change.
        mth += 1                                          'next month
        If mth > 12 Then
            mth = 1
            yr += 1L
            repaint = False
        End If

        ' Going past the last allowed year returns to December of that year, e.g. from January of
        ' current year + 6 back to December of current year + 5.
        If yr > Year(Now) + 5 Then
            yr -= 1
            mth = 12
            repaint = True
        End If
        monyr()

    End Sub

    Private Sub ButClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButClose.Click

        Me.Close()
    End Sub

    Private Sub CBmonth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBmonth.SelectedIndexChanged

        ' The month number is read by parsing a date built from the combo text with day 01 and the
        ' fixed year 2000.
        mth = Month(CDate("01/" & CBmonth.Text & "/" & "2000"))                            'transfer values from screen
        If repaint = False Then
            repaint = True
            Exit Sub
        Else
            pagecpl()                   'create selected page
        End If

    End Sub

    Private Sub NUDyear_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUDyear.ValueChanged
        yr = CLng(NUDyear.Value)                         'transfer values from screen
        ' Every year change rebuilds the page using the mth already held.
        pagecpl()                'create selected page
    End Sub

    Private Sub NUDyear_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles NUDyear.Leave

        ' Keeps a typed year within 1900 to current year + 5, the same range the month buttons
        ' keep.
        If NUDyear.Value < 1900 Then NUDyear.Value = 1900
        If NUDyear.Value > Year(Now) + 5 Then NUDyear.Value = Year(Now) + 5
    End Sub

    Private Sub LogPage_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        'find the date of the last entry in the log
        On Error Resume Next
        ' Carry-forward records are excluded so the page opens on the month of the latest real
        ' entry.
        LogPageCom.CommandText = "SELECT max (atd) FROM Log_Entry where remarks<>'cfwd details'"
        LogPageCom.CommandType = CommandType.Text
        LogPageCom.Connection = LogEntryCon
        LogEntryCon.Open()
        Dim ep As Date = LogPageCom.ExecuteScalar()
        LogEntryCon.Close()

        ' When no date was read, the page opens on the current month.
        If ep = Nothing Then ep = Now           'if log has no entries set start date to today
        yr = Year(ep)                          'transfer date values to screen
        mth = Month(ep)

        LogPageDA.SelectCommand.CommandText = "SELECT * FROM Log_Entry inner join aircraft ON log_entry.reg=aircraft.registration WHERE log_entry.atd Between (@startd) And (@finishd) ORDER BY log_entry.atd"
        ' The names startd and finishd must match the names pagecpl uses to set their values, and
        ' must be added before monyr triggers the first build.
        LogPageDA.SelectCommand.Parameters.Add("startd", System.Data.OleDb.OleDbType.Date)
        LogPageDA.SelectCommand.Parameters.Add("finishd", System.Data.OleDb.OleDbType.Date)

        LogTotDA.SelectCommand.CommandText = "select sum([dp1]) as tdp1, sum([dp1s]) as tdp1s, sum([dp2]) as tdp2, sum([dd]) as tdd, sum([np1]) as tnp1, sum([np1s]) as tnp1s, sum([np2]) as tnp2, sum([nd]) as tnd, sum([IFR]) as tIFR, sum([other]) as tother, sum([TOday]) as ttod, sum([TOnight]) as tton, sum([LAday]) as tld, sum([LAnight]) as tln, sum([Xctry]) as tXC, sum([InstD]) as tID, sum([InstN]) as tIN from log_entry where atd < @startd"
        LogTotDA.SelectCommand.Parameters.Add("startd", System.Data.OleDb.OleDbType.Date)

        ' LogPageCom already has this connection from the query above, so both adapters use
        ' LogEntryCon; monyr then sets the controls and starts the first page build.
        LogTotCom.Connection = LogEntryCon : monyr()

        'Page update code starts here
        'use date values to update logpage screen

    End Sub




    Private Sub FGlogpage_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles FGlogpage.CellDoubleClick

        Try

            ' Rows without a date or departure time, such as total or blank rows, make this or the
            ' parse throw, and the empty Catch leaves nothing done.
            Dim dt As String = FGlogpage.CurrentRow.Cells(0).Value.ToString
            Dim tm As String = FGlogpage.CurrentRow.Cells(7).Value.ToString
            ' One minute is taken off the departure time before it is passed to FindEntry.
            Dim dtt As DateTime = DateTime.Parse(dt & " " & tm).AddMinutes(-1)

            Dim logentry_form_exists As Boolean = False
            ' An open entry window is found by its caption "Logbook Entry", told to find the entry
            ' and brought to the front.
            For i As Integer = 0 To MdiParent.MdiChildren.Length - 1 Step 1
                If MdiParent.MdiChildren(i).Text = "Logbook Entry" Then
                    Dim testform As Form
                    testform = MdiParent.MdiChildren(i)
                    CType(testform, Log_Entry).FindEntry(dtt)
                    logentry_form_exists = True
                    testform.BringToFront()
                End If
            Next
            ' Without such a window a new one is opened as a child of the same MDI parent before
            ' the search.
            If Not logentry_form_exists Then
                Dim F8 As New Log_Entry
                F8.MdiParent = MdiParent
                F8.Show()
                F8.FindEntry(dtt)
            End If


        Catch

        End Try


    End Sub

    Private Sub FGlogpage_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles FGlogpage.MouseDown

        Try
            ' Only a right click opens the CopyGrid menu, placed at the pointer within the grid.
            If e.Button = Windows.Forms.MouseButtons.Right Then
                If FGlogpage.Rows.Count > 0 Then
                    CopyGrid.Show(CType(sender, Control), e.Location)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Try
            Clipboard.SetDataObject(FGlogpage.GetClipboardContent())
        Catch

        End Try
    End Sub

    Private Sub CopyAllDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyAllDataToolStripMenuItem.Click
        Try
            ' Everything is selected first so the copy holds the whole page, headers and totals
            ' rows included.
            FGlogpage.SelectAll()
            Clipboard.SetDataObject(FGlogpage.GetClipboardContent())
        Catch

        End Try
    End Sub
End Class
