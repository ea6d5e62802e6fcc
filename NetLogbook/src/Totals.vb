' Shows logged flight time summed per aircraft registration between two dates in the grid FGTotal,
' with subtotals per make, per single- or multi-engine block, and a grand total. Totals_Load
' creates a SQL CE command and data adapter by name from asm35 and binds them, and every later
' query reuses that pair and the one DataSet dsTotal, changing CommandText and parameters before
' each Fill. The radio buttons fill the From and To pickers, getFirstdate supplies the earliest
' entry date for the All range, and ButTotal_Click runs three queries and lays out the rows.
' Column widths and window bounds are kept in My.Settings between sessions.
Imports System
Imports System.Data
Imports System.Data.SqlTypes
Imports System.Data.SqlClient


Public Class Totals
    ''' <summary>
    ''' Held as Object, so every member call on the command and the adapter is bound late, at run
    ''' time.
    ''' </summary>
    Dim TotalCom As Object
    Dim TotalDA As Object
    Dim startd As Date
    Dim finishd As Date
    Dim temp As Object
    ''' <summary>
    ''' Shared counter: ButTotal_Click first uses it for a row estimate and then reuses it as a
    ''' column index, so the estimate must be used before the loops start.
    ''' </summary>
    Dim i As Integer
    ''' <summary>
    ''' One header text per grid column, index 0 to 20.
    ''' </summary>
    Dim tl(20) As String
    Dim FirstDate As Date
    Dim danum As Date
    ''' <summary>
    ''' One DataSet reused by every query; each caller clears it before Fill and reads only
    ''' Tables(0).
    ''' </summary>
    Dim dsTotal As New DataSet("DSBfwdTotals")

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub ButClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButClose.Click
        'close the form

        Me.Close()
    End Sub

    Private Sub Totals_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Stores one width string per grid column, read back by the same index in Totals_Load.
        For i = 0 To 20
            My.Settings.TotalsWidths(i) = FGTotal.Columns(i).Width.ToString
        Next
        ' When the form is maximized or minimized, RestoreBounds gives its normal-window bounds,
        ' so the next Load reopens at a normal size.
        If Me.WindowState = FormWindowState.Normal Then
            My.Settings.TotalsLocation = Me.Location
            My.Settings.TotalsSize = Me.Size
        Else
            My.Settings.TotalsLocation = Me.RestoreBounds.Location
            My.Settings.TotalsSize = Me.RestoreBounds.Size
        End If
        My.Settings.Save()
    End Sub

    Private Sub Totals_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Location = My.Settings.TotalsLocation
        Size = My.Settings.TotalsSize

        ' The SQL CE types are created by name from asm35 rather than referenced directly.
        TotalCom = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")
        TotalDA = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeDataAdapter")
        ' With the command set as SelectCommand, each later change to TotalCom's text or
        ' parameters changes what TotalDA.Fill runs.
        TotalDA.SelectCommand = TotalCom

        'Fill in the column headers
        tl(0) = "Type" & vbCrLf
        tl(1) = "Registration" & vbCrLf
        ' The vbCrLf splits each header onto two lines. Columns 2 to 20 show the values held at
        ' M's first index 0 to 18 in ButTotal_Click.
        tl(2) = "Day" & vbCrLf & "PIC"
        tl(3) = "Day" & vbCrLf & "PICUS"
        tl(4) = "Day" & vbCrLf & "P2"
        tl(5) = "Day" & vbCrLf & "PUT"
        tl(6) = "Day" & vbCrLf & "Total"
        tl(7) = "Night" & vbCrLf & "PIC"
        tl(8) = "Night" & vbCrLf & "PICUS"
        tl(9) = "Night" & vbCrLf & "P2"
        tl(10) = "Night" & vbCrLf & "PUT"
        tl(11) = "Night" & vbCrLf & "Total"
        tl(12) = "IFR" & vbCrLf
        tl(13) = "Other" & vbCrLf
        tl(14) = "Day" & vbCrLf & "Takeoffs"
        tl(15) = "Night" & vbCrLf & "Takeoffs"
        tl(16) = "Day" & vbCrLf & "Landings"
        tl(17) = "Night" & vbCrLf & "Landings"
        tl(18) = "X-Country" & vbCrLf
        tl(19) = "Day" & vbCrLf & "Instructor"
        tl(20) = "Night" & vbCrLf & "Instructor"

        'Set the column count in the summary flexgrid
        FGTotal.ColumnCount = 21
        For i = 0 To 20
            FGTotal.Columns.Item(i).HeaderCell.Value = tl(i)
            ' False converts to the NotSortable mode, so the user cannot re-sort the grid; the
            ' subtotal layout depends on row position.
            FGTotal.Columns.Item(i).SortMode = False
        Next i

        For i = 0 To 20
            ' Val gives 0 for an empty or non-numeric setting, and the width then falls back to
            ' 10. For example, "" gives 10 and "85" gives 85.
            Dim wid As Integer = Val(My.Settings.TotalsWidths(i))
            If wid = 0 Then wid = 10
            FGTotal.Columns.Item(i).Width = wid
        Next


        ' FirstDate is loaded before RadAll is checked. Setting Checked raises
        ' RadAll_CheckedChanged only if the button was not already checked.
        getFirstdate()

        RadAll.Checked = True
    End Sub

    Private Sub RadAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadAll.CheckedChanged

        Try
            getFirstdate()
        Catch
        End Try


        ' If getFirstdate failed, FirstDate keeps whatever value it had before.
        FromDate.Value = FirstDate
        ' .Date drops the time of day, so the range starts at midnight.
        FromDate.Value = FromDate.Value.Date

        ToDate.Value = Now
        ' Preset ranges lock both pickers; only RadSelected unlocks them.
        ToDate.Enabled = False
        FromDate.Enabled = False

    End Sub
    Private Sub RadLYear_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadLYear.CheckedChanged
        ToDate.Value = Now

        ' At 14:30 today, this gives the same calendar day one year earlier at 14:30, which the
        ' next two lines cut back to 00:00.
        danum = DateAdd(DateInterval.Year, -1, Now)
        FromDate.Value = danum
        FromDate.Value = FromDate.Value.Date

        ToDate.Enabled = False
        FromDate.Enabled = False
    End Sub
    Private Sub RadL28_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadL28.CheckedChanged
        ToDate.Value = Now

        ' Covers the 28 days before today, starting at midnight.
        danum = DateAdd(DateInterval.Day, -28, Now)
        FromDate.Value = danum
        FromDate.Value = FromDate.Value.Date

        ToDate.Enabled = False
        FromDate.Enabled = False
    End Sub
    Private Sub RadL7_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadL7.CheckedChanged
        ToDate.Value = Now

        danum = DateAdd(DateInterval.Day, -7, Now)
        FromDate.Value = danum
        FromDate.Value = FromDate.Value.Date

        ToDate.Enabled = False
        FromDate.Enabled = False
    End Sub
    Private Sub RadSelected_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadSelected.CheckedChanged
        ToDate.Enabled = True
        FromDate.Enabled = True
    End Sub

    ''' <summary>
    ''' An engine number above 1 counts as multi-engine. For example, 2 gives True, while 1 or 0
    ''' gives False.
    ''' </summary>
    Private Function Multi(ByVal n As Integer) As Boolean
        If n > 1 Then
            Multi = True
        Else
            Multi = False
        End If

    End Function

    Private Sub ButTotal_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButTotal.Click
        Dim Tempreg As String
        ' The first index is a data column (0 to 18, shown in grid column index+2). The second
        ' index is the level: 0 for the current registration row, 1 for the make total, 2 for the
        ' single/multi block, and 3 for the grand total.
        Dim M(18, 3) As Double

        ' The All range is re-anchored to FirstDate so the start matches the earliest entry.
        If RadAll.Checked Then FromDate.Value = FirstDate

        'convert for sort
        startd = FromDate.Value
        finishd = ToDate.Value

        'correct dates if reversed
        If startd > finishd Then
            ' Swaps the two dates and writes them back to the pickers. For example, a From later
            ' than the To is reported, then the two values trade places.
            MsgBox("dates reversed")
            temp = startd
            startd = finishd
            finishd = temp
            FromDate.Value = startd
            ToDate.Value = finishd
        End If

        ' Excludes makes that are empty or start with an asterisk.
        TotalCom.CommandText = _
            "SELECT DISTINCT make FROM log_entry INNER JOIN aircraft " & _
            "ON log_entry.reg = aircraft.registration " & _
            "WHERE atd between @startDate and @finishDate and make<>'' and make not like '*%';"



        TotalDA.SelectCommand.Parameters.Clear()
        TotalDA.SelectCommand.Parameters.AddWithValue("@startDate", startd)
        TotalDA.SelectCommand.Parameters.AddWithValue("@finishDate", finishd)

        TotalCom.CommandType = CommandType.Text
        TotalCom.Connection = LogEntryCon
        dsTotal.Clear()
        TotalDA.Fill(dsTotal)

        ' i begins as the number of distinct makes, one subtotal line each.
        i = dsTotal.Tables(0).Rows.Count
        ' Get the Engine numbers

        TotalCom.CommandText = _
            "SELECT DISTINCT engno FROM log_entry INNER JOIN aircraft " & _
            "ON log_entry.reg = aircraft.registration " & _
            "WHERE atd between @startDate and @finishDate and make<>'' and make not like '*%';"


        TotalDA.SelectCommand.Parameters.Clear()
        TotalDA.SelectCommand.Parameters.AddWithValue("@startDate", startd)
        TotalDA.SelectCommand.Parameters.AddWithValue("@finishDate", finishd)

        TotalCom.CommandType = CommandType.Text
        TotalCom.Connection = LogEntryCon
        dsTotal.Clear()
        TotalDA.Fill(dsTotal)

        ' Adds three rows per distinct engine number. For example, 2 makes and engine numbers 1
        ' and 2 give i = 2 + 6 = 8.
        i += dsTotal.Tables(0).Rows.Count * 3
        'because a multi engine aircraft will occur w same type 3 times

        'now get the total data
        TotalCom.CommandText = _
            "SELECT [make], [reg], Sum([dp1]) AS tdp1, Sum([dp1s]) AS tdp1s, " & _
            "Sum([dp2]) AS tdp2, Sum([dd]) AS tdd, Sum([np1]) AS tnp1, " & _
            "Sum([np1s]) AS tnp1s, Sum([np2]) AS tnp2, Sum([nd]) AS tnd, " & _
            "Sum([ifr]) AS tifr, Sum([other]) AS tother, sum([TOday]) as ttod, " & _
            "sum([TOnight]) as tton, sum([LAday]) as tld, sum([LAnight]) as tln, " & _
            "sum([Xctry]) as tXC, sum([InstD]) as tID, sum([InstN]) as tIN, [engNo] " & _
            "FROM Log_Entry INNER JOIN aircraft " & _
            "ON log_entry.reg = aircraft.registration " & _
            "WHERE atd between @startDate and @finishDate and make not like '*%' " & _
            "GROUP BY [engno], [make], [reg];"

        ' Parameters are not cleared here, so the @startDate and @finishDate added for the
        ' engine-number query carry over to this one. GROUP BY gives one row per engno, make and
        ' reg.
        TotalCom.CommandType = CommandType.Text
        TotalCom.Connection = LogEntryCon

        ' DataSet.Clear removes rows, not columns, so Tables(0) stays the same table refilled by
        ' each query.
        dsTotal.Clear()

        ' The grid stays hidden while rows are written, and is shown again at the end or on the
        ' empty-range exit.
        FGTotal.Visible = False

        TotalDA.Fill(dsTotal)

        ' Cuts the previous output back before the new row count is set.
        FGTotal.RowCount = 2

        ' i is zero only when both count queries returned no rows.
        If i = 0 Then
            MsgBox("No Entries Found Between the Selected Dates", vbExclamation, "No Entries")
            FGTotal.Visible = True
            GoTo 0
        End If

        'i holds the number of records
        FGTotal.RowCount = i + dsTotal.Tables(0).Rows.Count + 5
        'add lines for each type subtotal
        Dim thisMake As String = Trim(dsTotal.Tables(0).Rows(0).Item("make") & "")
        ' Seeding make and block from the first row means that row triggers neither subtotal.
        Dim ThisMulti As Boolean = Multi(dsTotal.Tables(0).Rows(0).Item("engno"))

        ' Starts at 1, so grid row 0 stays blank.
        Dim l As Integer = 1 'line counter
        'set all counters to zero at the start of each page

        Dim count As Integer


        ' For each row, the make change is handled before the engine-block change, so the previous
        ' make's total is written before its block subtotal.
        For count = 0 To dsTotal.Tables(0).Rows.Count - 1
            Tempreg = Trim(dsTotal.Tables(0).Rows(count).Item("reg") & "")

            'see if the type changed
            If thisMake.ToUpper <> Trim(dsTotal.Tables(0).Rows(count).Item("make") & "").ToUpper Then 'changed type 

                'Write the type subtotal line
                If M(4, 1) <> 0 OrElse M(9, 1) <> 0 Then ' make sure they are not all zero
                    ' The make line is written only when the make had any day or night time, but
                    ' its sums roll into level 2 either way.
                    FGTotal.Rows(l).Cells(0).Value = thisMake
                    FGTotal.Rows(l).Cells(1).Value = "Total"
                    i = 0
                    Do Until i > 11
                        FGTotal.Rows(l).Cells(i + 2).Value = MinToStr(M(i, 1))
                        M(i, 2) += M(i, 1)
                        M(i, 1) = 0
                        i += 1
                    Loop
                    ' Columns 12 to 15 are counts of takeoffs and landings, so they are written
                    ' raw rather than through MinToStr.
                    i = 12
                    Do Until i > 15
                        FGTotal.Rows(l).Cells(i + 2).Value = M(i, 1)
                        M(i, 2) += M(i, 1)
                        M(i, 1) = 0
                        i += 1
                    Loop
                    i = 16
                    Do Until i > 18
                        FGTotal.Rows(l).Cells(i + 2).Value = MinToStr(M(i, 1))
                        M(i, 2) += M(i, 1)
                        M(i, 1) = 0
                        i += 1
                    Loop
                Else
                    ' This cancels the l += 1 below, so a make with no time uses no grid row.
                    l -= 1
                    For i = 0 To 18
                        M(i, 2) += M(i, 1)
                        M(i, 1) = 0
                    Next
                End If
                l += 1
                'refresh the type
                thisMake = Trim(dsTotal.Tables(0).Rows(count).Item("make") & "")
            End If

            'Look for change in Multi/Single
            If ThisMulti <> Multi(dsTotal.Tables(0).Rows(count).Item("engno")) Then
                ' make sure they are not all zero
                If M(4, 2) <> 0 OrElse M(9, 2) <> 0 Then
                    ' Leaves one blank row before the block subtotal.
                    l += 1 'go to next line (blank)
                    If ThisMulti = True Then
                        FGTotal.Rows(l).Cells(0).Value = "Multi"
                    Else
                        FGTotal.Rows(l).Cells(0).Value = "Single"
                    End If
                    FGTotal.Rows(l).Cells(1).Value = "Subtotal"
                    i = 0
                    Do Until i > 11
                        FGTotal.Rows(l).Cells(i + 2).Value = MinToStr(M(i, 2))
                        i += 1
                    Loop
                    i = 12
                    Do Until i > 15
                        FGTotal.Rows(l).Cells(i + 2).Value = M(i, 2)
                        i += 1
                    Loop
                    i = 16
                    Do Until i > 18
                        FGTotal.Rows(l).Cells(i + 2).Value = MinToStr(M(i, 2))
                        i += 1
                    Loop
                    ' Skips past the subtotal and one more blank row before the next make's rows.
                    l += 2 'Add a line now, the type sub line added later is one more, just to be sure

                    For i = 0 To 18
                        M(i, 3) += M(i, 2) 'total the Multi/Single block counters
                        M(i, 2) = 0
                    Next

                Else
                    For i = 0 To 18
                        M(i, 3) += M(i, 2)
                        M(i, 2) = 0
                    Next
                End If

                ' ThisMulti moves on at every change, whether or not the block had any time.
                ThisMulti = Multi(dsTotal.Tables(0).Rows(count).Item("engno"))
            End If

            'print each line
            FGTotal.Rows(l).Cells(0).Value = thisMake
            ' Make and registration are written before the row is known to hold time. A zero-time
            ' row is written over by whatever comes next.
            FGTotal.Rows(l).Cells(1).Value = Tempreg

            M(0, 0) += dsTotal.Tables(0).Rows(count).Item("tdp1")
            M(1, 0) += dsTotal.Tables(0).Rows(count).Item("tdp1s")
            M(2, 0) += dsTotal.Tables(0).Rows(count).Item("tdp2")
            M(3, 0) += dsTotal.Tables(0).Rows(count).Item("tdd")

            M(5, 0) += dsTotal.Tables(0).Rows(count).Item("tnp1")
            M(6, 0) += dsTotal.Tables(0).Rows(count).Item("tnp1s")
            M(7, 0) += dsTotal.Tables(0).Rows(count).Item("tnp2")
            M(8, 0) += dsTotal.Tables(0).Rows(count).Item("tnd")

            M(10, 0) += dsTotal.Tables(0).Rows(count).Item("tifr")
            M(11, 0) += dsTotal.Tables(0).Rows(count).Item("tother")

            M(12, 0) += dsTotal.Tables(0).Rows(count).Item("ttod")
            M(13, 0) += dsTotal.Tables(0).Rows(count).Item("tton")
            M(14, 0) += dsTotal.Tables(0).Rows(count).Item("tld")
            M(15, 0) += dsTotal.Tables(0).Rows(count).Item("tln")
            M(16, 0) += dsTotal.Tables(0).Rows(count).Item("txc")
            M(17, 0) += dsTotal.Tables(0).Rows(count).Item("tid")
            M(18, 0) += dsTotal.Tables(0).Rows(count).Item("tin")

            ' Day and night totals are derived rather than queried. For example, dp1 60, dp1s 0,
            ' dp2 30 and dd 0 give M(4,0) = 90 in the Day Total column.
            M(4, 0) = M(0, 0) + M(1, 0) + M(2, 0) + M(3, 0)
            M(9, 0) = M(5, 0) + M(6, 0) + M(7, 0) + M(8, 0)
            If M(4, 0) <> 0 OrElse M(9, 0) <> 0 Then
                i = 0
                Do Until i > 11
                    FGTotal.Rows(l).Cells(i + 2).Value = MinToStr(M(i, 0))
                    i += 1
                Loop
                i = 12
                Do Until i > 15
                    FGTotal.Rows(l).Cells(i + 2).Value = M(i, 0)
                    i += 1
                Loop
                i = 16
                Do Until i > 18
                    FGTotal.Rows(l).Cells(i + 2).Value = MinToStr(M(i, 0))
                    i += 1
                Loop
            Else 'remove an extra line
                ' This pairs with the l += 1 below, so the next row reuses this one. Its counts
                ' still roll into the totals.
                l -= 1
            End If

            'total the subtotal
            For i = 0 To 18
                ' Each row's sums move up to the make level and are reset, so level 0 only ever
                ' holds one registration.
                M(i, 1) += M(i, 0)
                M(i, 0) = 0
            Next
            l += 1
        Next

        'now total the last set of records
        If M(4, 1) <> 0 OrElse M(9, 1) <> 0 Then ' make sure they are not all zero
            ' Closes the make still open when the loop ends, using the same rule as inside the
            ' loop.
            FGTotal.Rows(l).Cells(0).Value = thisMake
            FGTotal.Rows(l).Cells(1).Value = "Total"
            i = 0
            Do Until i > 11
                FGTotal.Rows(l).Cells(i + 2).Value = MinToStr(M(i, 1))
                M(i, 2) += M(i, 1)
                M(i, 1) = 0
                i += 1
            Loop
            i = 12
            Do Until i > 15
                FGTotal.Rows(l).Cells(i + 2).Value = M(i, 1)
                M(i, 2) += M(i, 1)
                M(i, 1) = 0
                i += 1
            Loop
            i = 16
            Do Until i > 18
                FGTotal.Rows(l).Cells(i + 2).Value = MinToStr(M(i, 1))
                M(i, 2) += M(i, 1)
                M(i, 1) = 0
                i += 1
            Loop
            l += 1
        Else
            For i = 0 To 18
                M(i, 2) += M(i, 1)
                M(i, 1) = 0
            Next
        End If

        ' Closes the last single/multi block. Level 2 is not reset here because nothing reads it
        ' afterwards.
        If M(4, 2) <> 0 OrElse M(9, 2) <> 0 Then
            l += 1 'go to next line (blank)
            If ThisMulti = True Then
                FGTotal.Rows(l).Cells(0).Value = "Multi"
            Else
                FGTotal.Rows(l).Cells(0).Value = "Single"
            End If
            FGTotal.Rows(l).Cells(1).Value = "Subtotal"
            i = 0
            Do Until i > 11
                FGTotal.Rows(l).Cells(i + 2).Value = MinToStr(M(i, 2))
                M(i, 3) += M(i, 2)
                i += 1
            Loop
            i = 12
            Do Until i > 15
                FGTotal.Rows(l).Cells(i + 2).Value = M(i, 2)
                M(i, 3) += M(i, 2)
                i += 1
            Loop
            i = 16
            Do Until i > 18
                FGTotal.Rows(l).Cells(i + 2).Value = MinToStr(M(i, 2))
                M(i, 3) += M(i, 2)
                i += 1
            Loop
        Else
            For i = 0 To 18
                M(i, 3) += M(i, 2)
            Next
        End If


        ' Leaves a blank row before the grand total.
        l += 2 'add a blank line

        FGTotal.Rows(l).Cells(0).Value = "All"
        FGTotal.Rows(l).Cells(1).Value = "Total"
        i = 0
        Do Until i > 11
            FGTotal.Rows(l).Cells(i + 2).Value = MinToStr(M(i, 3))
            i += 1
        Loop
        i = 12
        Do Until i > 15
            FGTotal.Rows(l).Cells(i + 2).Value = M(i, 3)
            i += 1
        Loop
        i = 16
        Do Until i > 18
            FGTotal.Rows(l).Cells(i + 2).Value = MinToStr(M(i, 3))
            i += 1
        Loop

        l += 2

        ' Total time is the grand day total plus the grand night total, written under
        ' Registration. For example, 90 day and 30 night gives MinToStr(120).
        FGTotal.Rows(l).Cells(1).Value = MinToStr(M(4, 3) + M(9, 3)) 'total the engines for total time

        FGTotal.Visible = True
0:
        ' The empty-range GoTo 0 arrives here with the grid visible again.
        Exit Sub
NoE:
        If Err.Number = 94 OrElse Err.Number = 3021 Then ' No/Eof entries
        Else
            MsgBox("error" & Err.Number & Err.Description)
        End If
        Resume Next
    End Sub

    Private Sub getFirstdate()
        ' Any failure, such as Rows(0) on an empty log, skips to the next statement, leaving
        ' FirstDate unchanged.
        On Error Resume Next
        TotalCom.CommandText = _
            "SELECT top (1) atd FROM Log_Entry WHERE [from]<>'' AND [to]<>'' " & _
            " ORDER BY atd;"

        TotalCom.CommandType = CommandType.Text
        TotalCom.Connection = LogEntryCon
        dsTotal.Clear()
        TotalDA.Fill(dsTotal)
        FirstDate = dsTotal.Tables(0).Rows(0).Item("atd")

        'keep the date within the pickers' minimum date
        If FirstDate < New Date(1903, 12, 17) Then FirstDate = New Date(1903, 12, 17)
        ' FirstDate starts as Date's default, which is earlier than the clamp, so an empty log
        ' gives the clamp date.
        FromDate.Value = FirstDate
    End Sub

    Private Sub FGTotal_MouseDown( _
        ByVal sender As Object, _
        ByVal e As System.Windows.Forms.MouseEventArgs _
        ) Handles FGTotal.MouseDown
        Try
            ' The copy menu opens only on a right-click, and only when the grid has rows.
            If e.Button = Windows.Forms.MouseButtons.Right AndAlso _
            FGTotal.Rows.Count > 0 Then
                CopyGrid.Show(sender, e.Location)
            End If
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Try
            ' Copies only the selected cells. Any clipboard failure, including an empty selection,
            ' is ignored.
            Clipboard.SetDataObject(FGTotal.GetClipboardContent)
        Catch
        End Try
    End Sub

    Private Sub CopyAllDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyAllDataToolStripMenuItem.Click
        Try
            ' Selects every cell first so that the whole grid is copied.
            FGTotal.SelectAll()
            Clipboard.SetDataObject(FGTotal.GetClipboardContent)
        Catch
        End Try
    End Sub
End Class
