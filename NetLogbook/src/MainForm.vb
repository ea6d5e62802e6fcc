' A statistics window for a logbook date range. On load it restores the saved window placement,
' sets the end date from a scalar query, derives the start date and lays out the grids, then runs
' the search. The search pushes one shared late-bound command through a fixed chain of queries,
' first on the logbook connection and then on the airfields connection. Early sections fill the
' list and grids, and later sections read those cells, often hidden ones, as per-row parameters.
' Clicking a lookup row or double-clicking a stop opens a prefilled DetailForm, and closing the
' window stores its placement.
Imports System.IO

Partial Public NotInheritable Class MainForm
    ''' <summary>
    ''' Start of the range, worked out in MainForm_Load and then copied into PickerFrom.
    ''' </summary>
    Private date1 As Date
    ''' <summary>
    ''' Typed as Object, so every member call on it is bound at run time. It is created once in
    ''' MainForm_Load and reused by every query in ButtonSearch_Click, so Load must run before any
    ''' search.
    ''' </summary>
    Private cmd As Object

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub Form_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Try
            ' When the window is minimized or maximized, RestoreBounds holds the normal-state
            ' rectangle, so the saved placement is always a restorable one.
            Select Case Me.WindowState
                Case FormWindowState.Normal
                    SettingsAccess.Settings.StatsLocation = Me.Location
                    SettingsAccess.Settings.StatsSize = Me.Size
                Case Else
                    SettingsAccess.Settings.StatsLocation = Me.RestoreBounds.Location
                    SettingsAccess.Settings.StatsSize = Me.RestoreBounds.Size
            End Select
        Catch
            'Never mind.
        End Try

        ' Runs even when reading the bounds failed, so the settings are saved on every close.
        SettingsAccess.Settings.Save()

    End Sub
    Private Sub MainForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = SettingsAccess.Settings.StatsLocation
        Me.Size = SettingsAccess.Settings.StatsSize
        ' The command object is built here and lives for the whole form, so the search handler can
        ' reuse it.
        cmd = AppHelpers.HostAssembly.CreateInstance("")
        cmd.Connection = AppHelpers.GetLogbookConnection()
        cmd.CommandType = CommandType.Text
        cmd.Connection = AppHelpers.GetLogbookConnection()
        cmd.CommandText = ""
        Try
            ' The connection is opened only when it is closed, so a connection that is already
            ' open is left as it is.
            Select Case AppHelpers.GetLogbookConnection().State
                Case ConnectionState.Closed
                    AppHelpers.GetLogbookConnection().Open()
                Case Else
                    'OK
            End Select
            ' Any failure falls back to the current time through the Catch below, including a
            ' result that cannot become a Date.
            Me.PickerTo.Value = cmd.ExecuteScalar
        Catch
            Me.PickerTo.Value = Now
        Finally
            ' Always closes the connection, even after a failure, so the search starts from a
            ' known state.
            AppHelpers.GetLogbookConnection().Close()
        End Try
        Dim i As Integer = 0
        i = Me.PickerTo.Value.Day
        ' If the end date falls on the 1st, the range covers the month before. For example,
        ' PickerTo 1 April 09:00 gives date1 1 March 09:00, and PickerTo becomes 1 April 00:00.
        If i = 1 Then
            date1 = DateAdd(DateInterval.Month, -1, Me.PickerTo.Value)
            Me.PickerTo.Value = Me.PickerTo.Value.Date
        Else
            ' Any other day moves back to the 1st of the same month. For example, day 15 gives
            ' 0-15+1 = -14, so 15 March 10:30 becomes 1 March 10:30. PickerTo keeps its time in
            ' this branch.
            date1 = DateAdd(DateInterval.Day, (0 - i + 1), Me.PickerTo.Value)
        End If
        Me.PickerFrom.Text = date1
        ' Drops the time part, so the range starts at midnight.
        Me.PickerFrom.Value = Me.PickerFrom.Value.Date
        With Me.GridDaily
            .ColumnCount = 10
            ' Columns with empty headers are hidden and only hold values that later queries read
            ' or write by index. Cell 1 holds the key, cells 6 and 7 hold latitude and longitude.
            Dim coltellers() As String = {"Callsign", "", "Time", "Base", "Channel", "Outcome", "", "", "Status", "Satellite"}
            Dim colvisible() As Boolean = {True, False, True, True, True, True, False, False, True, True}
            For i = 0 To .ColumnCount - 1 Step 1
                .Columns(i).HeaderText = coltellers(i)
                ' The length check keeps the loop from reading past the visibility array if
                ' ColumnCount grows.
                If i < colvisible.Length Then .Columns(i).Visible = colvisible(i)
            Next
        End With
        With Me.GridWeekly
            .ColumnCount = 9
            ' Hidden cells 1 to 6 hold the two keys and their coordinate pairs, which the distance
            ' calculation reads. Cell 7 is a count and cell 8 is the distance.
            Dim coltellers() As String = {"Base", "", "", "", "", "", "", "Arrival", "Callsigns"}
            Dim colvisible() As Boolean = {True, False, False, False, False, False, False, True, True}
            For i = 0 To .ColumnCount - 1 Step 1
                .Columns(i).HeaderText = coltellers(i)
                If i < colvisible.Length Then .Columns(i).Visible = colvisible(i)
            Next
        End With
        With Me.GridLookup
            .ColumnCount = 2
            .Columns(0).HeaderText = "Callsign"
            .Columns(1).HeaderText = "Arrival"
        End With
        ' Fills every view at startup with the same code the user runs later.
        Me.ButtonSearch.PerformClick()
    End Sub

    ''' <summary>
    ''' Each query runs in its own Try, so one failure skips only that section and later sections
    ''' use whatever rows are already loaded. The logbook connection serves everything up to the
    ''' Finally that closes it, then the airfields connection takes over.
    ''' </summary>
    Private Sub ButtonSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSearch.Click
        Dim i As Integer
        Dim reader As Object

        Me.Cursor = Cursors.WaitCursor
        ' Points the shared command back at the logbook connection, since the previous search left
        ' it on the airfields connection.
        cmd.Connection = AppHelpers.GetLogbookConnection()
        cmd.CommandText = ""
        cmd.Parameters.Clear()
        ' These two date parameters stay on the command for every logbook query below, until they
        ' are cleared when the command switches to the airfields connection.
        cmd.Parameters.AddWithValue("", Me.PickerFrom.Value)
        cmd.Parameters.AddWithValue("", Me.PickerTo.Value)

        Try
            If AppHelpers.GetLogbookConnection().State = ConnectionState.Closed Then AppHelpers.GetLogbookConnection().Open()
            reader = cmd.ExecuteReader
            Me.ListStops.Items.Clear()
            While reader.Read
                ' Pads the name to at least 7 characters and right-aligns the count in 3. For
                ' example, "AB" becomes "AB     " and 5 becomes "  5".
                Dim stopName As String = reader(0).ToString.PadRight(7)
                Dim stopCount As String = reader(1).ToString.PadLeft(3)
                Me.ListStops.Items.Add(String.Format("", stopName, stopCount))
            End While
            reader.Close()
            Me.LabelStopCount.Text = "Current List: " & Me.ListStops.Items.Count
        Catch
        End Try

        cmd.CommandText = ""
        reader = Nothing
        Try
            If AppHelpers.GetLogbookConnection().State = ConnectionState.Closed Then AppHelpers.GetLogbookConnection().Open()
            reader = cmd.ExecuteReader
            Me.GridLookup.RowCount = 0
            ' Each column ends on automatic sort mode, so clicking its header sorts it after the
            ' reload.
            For Each column As DataGridViewColumn In Me.GridLookup.Columns
                column.SortMode = DataGridViewColumnSortMode.NotSortable
                column.SortMode = DataGridViewColumnSortMode.Automatic
            Next
            While reader.Read
                ' Rows are added one at a time, and each new row is the last one, at RowCount - 1.
                Me.GridLookup.RowCount += 1
                Me.GridLookup.Rows(Me.GridLookup.RowCount - 1).Cells(0).Value = reader(0)
            End While
            reader.Close()
            Me.LabelLookupCount.Text = "" & Me.GridLookup.RowCount
        Catch
        End Try

        cmd.CommandText = ""
        reader = Nothing
        Try
            If AppHelpers.GetLogbookConnection().State = ConnectionState.Closed Then AppHelpers.GetLogbookConnection().Open()
            reader = cmd.ExecuteReader
            Me.GridDaily.RowCount = 0
            For Each column As DataGridViewColumn In Me.GridDaily.Columns
                column.SortMode = DataGridViewColumnSortMode.NotSortable
                column.SortMode = DataGridViewColumnSortMode.Automatic
            Next
            While reader.Read
                Me.GridDaily.RowCount += 1
                Me.GridDaily.Rows(Me.GridDaily.RowCount - 1).Cells(0).Value = reader(0)
                Me.GridDaily.Rows(Me.GridDaily.RowCount - 1).Cells(1).Value = reader(1)
            End While
            reader.Close()
            ' Sorting happens before the per-row lookups, which address rows by index and read the
            ' key from the same row. The results still land on the right rows.
            Me.GridDaily.Sort(Me.GridDaily.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
            Me.LabelRouteCount.Text = "" & Me.GridDaily.RowCount
        Catch
        End Try

        cmd.CommandText = ""
        reader = Nothing
        Try
            If AppHelpers.GetLogbookConnection().State = ConnectionState.Closed Then AppHelpers.GetLogbookConnection().Open()
            reader = cmd.ExecuteReader
            Me.GridWeekly.RowCount = 0
            For Each column As DataGridViewColumn In Me.GridWeekly.Columns
                column.SortMode = DataGridViewColumnSortMode.NotSortable
                column.SortMode = DataGridViewColumnSortMode.Automatic
            Next
            While reader.Read
                Me.GridWeekly.RowCount += 1
                Me.GridWeekly.Rows(Me.GridWeekly.RowCount - 1).Cells(0).Value = reader(0)
                Me.GridWeekly.Rows(Me.GridWeekly.RowCount - 1).Cells(1).Value = reader(1)
                Me.GridWeekly.Rows(Me.GridWeekly.RowCount - 1).Cells(2).Value = reader(2)
            End While
            reader.Close()
            Me.LabelWeeklyCount.Text = "" & Me.GridWeekly.RowCount
        Catch
        End Try

        cmd.CommandText = ""
        Try
            If AppHelpers.GetLogbookConnection().State = ConnectionState.Closed Then AppHelpers.GetLogbookConnection().Open()
            ' Runs the same query once per weekly row. The label keeps the value from the last row
            ' that returned data.
            For i = 0 To Me.GridWeekly.RowCount - 1
                reader = cmd.ExecuteReader
                With reader
                    If .Read() Then Me.LabelDateRange.Text = "" & .Item(0)
                End With
                reader.Close()
            Next
        Catch
        End Try

        cmd.CommandText = ""
        ' Adds @call to the two date parameters already on the command. Each loop below overwrites
        ' its value once per row.
        cmd.Parameters.Add("@call", SqlDbType.NVarChar, 15)
        cmd.Parameters("@call").Size = 15
        reader = Nothing
        Try
            If AppHelpers.GetLogbookConnection().State = ConnectionState.Closed Then AppHelpers.GetLogbookConnection().Open()
            Try
                ' If Prepare fails, the loop still runs, and the command executes unprepared.
                cmd.Prepare()
            Catch
                'aah, whatever
            End Try
            For i = 0 To Me.GridDaily.RowCount - 1
                ' The key comes from hidden cell 1, and the first returned value goes into the
                ' Status column (cell 8). A row that returns nothing keeps its old cell value.
                cmd.Parameters("@call").Value = Me.GridDaily.Rows(i).Cells(1).Value
                reader = cmd.ExecuteReader
                With reader
                    If .Read() Then Me.GridDaily.Rows(i).Cells(8).Value = .Item(0)
                End With
                reader.Close()
            Next
        Catch
        End Try

        cmd.CommandText = ""
        reader = Nothing
        Try
            If AppHelpers.GetLogbookConnection().State = ConnectionState.Closed Then AppHelpers.GetLogbookConnection().Open()
            For i = 0 To Me.GridDaily.RowCount - 1
                ' Same key, but the result goes into the Satellite column (cell 9).
                cmd.Parameters("@call").Value = Me.GridDaily.Rows(i).Cells(1).Value
                reader = cmd.ExecuteReader
                With reader
                    If .Read() Then Me.GridDaily.Rows(i).Cells(9).Value = .Item(0)
                End With
                reader.Close()
            Next
        Catch
        End Try

        cmd.CommandText = ""
        reader = Nothing
        Try
            If AppHelpers.GetLogbookConnection().State = ConnectionState.Closed Then AppHelpers.GetLogbookConnection().Open()
            For i = 0 To Me.GridLookup.RowCount - 1
                ' Keyed by the visible callsign in cell 0, and the result fills the Arrival
                ' column.
                cmd.Parameters("@call").Value = Me.GridLookup.Rows(i).Cells(0).Value
                reader = cmd.ExecuteReader
                With reader
                    If .Read() Then Me.GridLookup.Rows(i).Cells(1).Value = .Item(0)
                End With
                reader.Close()
            Next
        Catch
        End Try

        cmd.CommandText = ""
        cmd.Parameters.Add("", SqlDbType.NVarChar, 15)
        cmd.Parameters("").Size = 15
        reader = Nothing
        Try
            If AppHelpers.GetLogbookConnection().State = ConnectionState.Closed Then AppHelpers.GetLogbookConnection().Open()
            Try
                cmd.Prepare()
            Catch
            End Try
            For i = 0 To Me.GridWeekly.RowCount - 1
                ' Each weekly row supplies both keys, from hidden cells 1 and 2. The result fills
                ' the Arrival cell (7), which later multiplies that row's distance.
                cmd.Parameters("").Value = Me.GridWeekly.Rows(i).Cells(1).Value
                cmd.Parameters("@call").Value = Me.GridWeekly.Rows(i).Cells(2).Value
                reader = cmd.ExecuteReader
                With reader
                    If .Read() Then Me.GridWeekly.Rows(i).Cells(7).Value = .Item(0)
                End With
                reader.Close()
            Next
        Catch
        Finally
            ' Closes the logbook connection after the last query that uses it.
            AppHelpers.GetLogbookConnection().Close()
        End Try

        ' Clearing the parameters drops both dates, so only @call remains for the airfields
        ' queries.
        cmd.Connection = AppHelpers.GetAirfieldsConnection()
        cmd.Parameters.Clear()
        cmd.CommandText = ""
        cmd.Parameters.Add("@call", SqlDbType.NVarChar, 15)
        cmd.Parameters("@call").Size = 15
        reader = Nothing
        Dim northmostStop As String = String.Empty
        ' The starting values lie outside the valid latitude and longitude ranges, so the first
        ' row that returns coordinates replaces all four extremes.
        Dim northmostLatitude As Double = -100
        Dim southmostStop As String = String.Empty
        Dim southmostLatitude As Double = 100
        Dim westmostStop As String = String.Empty
        Dim westmostLongitude As Double = 190
        Dim eastmostStop As String = String.Empty
        Dim eastmostLongitude As Double = -190
        Try
            If AppHelpers.GetAirfieldsConnection().State = ConnectionState.Closed Then AppHelpers.GetAirfieldsConnection().Open()
            Try
                cmd.Prepare()
            Catch
            End Try
            For i = 0 To Me.GridDaily.RowCount - 1
                cmd.Parameters("@call").Value = Me.GridDaily.Rows(i).Cells(1).Value
                reader = cmd.ExecuteReader
                With reader
                    ' The reader must be closed before the next ExecuteReader on the same
                    ' connection, so a row with no data closes it before skipping.
                    If Not .Read() Then reader.Close() : Continue For
                    Me.GridDaily.Rows(i).Cells(2).Value = .Item(0)
                    ' Items 1 to 3 are copied only when they are not null, so those cells keep any
                    ' earlier value. Items 4 and 5 are latitude and longitude and are compared
                    ' numerically below.
                    If Not .IsDBNull(1) Then Me.GridDaily.Rows(i).Cells(3).Value = .Item(1)
                    If Not .IsDBNull(2) Then Me.GridDaily.Rows(i).Cells(4).Value = .Item(2)
                    If Not .IsDBNull(3) Then Me.GridDaily.Rows(i).Cells(5).Value = .Item(3)
                    Me.GridDaily.Rows(i).Cells(6).Value = .Item(4)
                    Me.GridDaily.Rows(i).Cells(7).Value = .Item(5)
                    If .Item(4) > northmostLatitude Then
                        northmostLatitude = .Item(4)
                        northmostStop = Me.GridDaily.Rows(i).Cells(0).Value
                    End If
                    If .Item(4) < southmostLatitude Then
                        southmostLatitude = .Item(4)
                        southmostStop = Me.GridDaily.Rows(i).Cells(0).Value
                    End If
                    If .Item(5) > eastmostLongitude Then
                        eastmostLongitude = .Item(5)
                        eastmostStop = Me.GridDaily.Rows(i).Cells(0).Value
                    End If
                    If .Item(5) < westmostLongitude Then
                        westmostLongitude = .Item(5)
                        westmostStop = Me.GridDaily.Rows(i).Cells(0).Value
                    End If
                End With
                reader.Close()
                ' The labels are rewritten on every matched row, so they show the running
                ' extremes. If no row matches, they keep their previous text.
                Me.LabelNorthmostStop.Text = "" & northmostStop & "" & AppHelpers.FormatLatitude(northmostLatitude) & ""
                Me.LabelSouthmostStop.Text = "" & southmostStop & "" & AppHelpers.FormatLatitude(southmostLatitude) & ""
                Me.LabelWestmostStop.Text = "" & westmostStop & "" & AppHelpers.FormatLongitude(westmostLongitude) & ""
                Me.LabelEastmostStop.Text = "" & eastmostStop & "" & AppHelpers.FormatLongitude(eastmostLongitude) & ""
            Next
        Catch
        End Try

        ' Clearing the image list resets image indexes to 0, which keeps them in step with index.
        Me.ImageList1.Images.Clear()
        Me.ListViewStops.Items.Clear()
        cmd.CommandText = ""
        Dim index As Integer = 0
        Try
            If AppHelpers.GetAirfieldsConnection().State = ConnectionState.Closed Then AppHelpers.GetAirfieldsConnection().Open()
            For i = 0 To Me.GridDaily.RowCount - 1
                ' The first two characters of the Base cell plus " Base" form the key. For
                ' example, "KX12" gives "KX Base". A shorter or empty value throws, and the catch
                ' ends the whole section.
                cmd.Parameters("@call").Value = Me.GridDaily.Rows(i).Cells(3).Value.ToString.Substring(0, 2) & " Base"
                reader = cmd.ExecuteReader
                With reader
                    ' FindItemWithText with prefix search off matches the whole item text, so
                    ' each type name is added once with its image.
                    If .Read() AndAlso (Me.ListViewStops.Items.Count = 0 OrElse Me.ListViewStops.FindItemWithText(.GetString(0), False, 0, False) Is Nothing) Then
                        Using ms As New MemoryStream()
                            ' Copies the image column in 512-byte chunks until GetBytes returns 0.
                            ' For example, 1300 bytes come back as 512, 512, 276 and then 0.
                            Dim buffer As Byte() = New Byte(511) {}
                            Dim ordinal As Integer = reader.GetOrdinal("")
                            Dim position As Integer = 0
                            Dim byCount As Integer = Convert.ToInt32(reader.GetBytes(ordinal, position, buffer, 0, 512))
                            While byCount > 0
                                ms.Write(buffer, 0, byCount)
                                position += byCount
                                byCount = Convert.ToInt32(reader.GetBytes(ordinal, position, buffer, 0, 512))
                            End While
                            ' Rewinds the stream so Image.FromStream reads from the first byte.
                            ms.Position = 0
                            Me.ImageList1.Images.Add(Image.FromStream(ms))
                        End Using
                        ' index is the position of the image just added, so each item shows its
                        ' own picture.
                        Me.ListViewStops.Items.Add(.GetString(0), index)
                        index += 1
                    End If
                End With
                reader.Close()
            Next
            Me.LabelStopItemCount.Text = "Unique Types: " & Me.ListViewStops.Items.Count
        Catch
        End Try

        cmd.CommandText = ""
        Try
            If AppHelpers.GetAirfieldsConnection().State = ConnectionState.Closed Then AppHelpers.GetAirfieldsConnection().Open()
            ' The first pass stores the coordinates for key cell 1 in cells 3 and 4. The second
            ' pass stores those for key cell 2 in cells 5 and 6.
            For i = 0 To Me.GridWeekly.RowCount - 1
                cmd.Parameters("@call").Value = Me.GridWeekly.Rows(i).Cells(1).Value
                reader = cmd.ExecuteReader
                With reader
                    If Not .Read() Then reader.Close() : Continue For
                    Me.GridWeekly.Rows(i).Cells(3).Value = .Item(0)
                    Me.GridWeekly.Rows(i).Cells(4).Value = .Item(1)
                End With
                reader.Close()
            Next
            For i = 0 To Me.GridWeekly.RowCount - 1
                cmd.Parameters("@call").Value = Me.GridWeekly.Rows(i).Cells(2).Value
                reader = cmd.ExecuteReader
                With reader
                    If Not .Read() Then reader.Close() : Continue For
                    Me.GridWeekly.Rows(i).Cells(5).Value = .Item(0)
                    Me.GridWeekly.Rows(i).Cells(6).Value = .Item(1)
                End With
                reader.Close()
            Next

            Dim tempmeters As Integer = 10000000
            Dim tempbase As String = ""
            Dim tempmost As Integer = 0
            Dim mostbase As String = ""
            Dim totalmeters As Integer = 0
            Dim thisdistance As Integer = 0
            For i = 0 To Me.GridWeekly.RowCount - 1
                ' Great-circle distance, using the haversine form 2·asin(√(sin²(Δlat/2) +
                ' cos·cos·sin²(Δlon/2))) scaled by the constant. The 0.5 is added before the value
                ' is converted to Integer on assignment.
                thisdistance = 0.5 + 6875.4935 * Math.Asin(Math.Sqrt(Math.Sin((AppHelpers.DegreesToRadians(Me.GridWeekly.Rows(i).Cells(3).Value) - AppHelpers.DegreesToRadians(Me.GridWeekly.Rows(i).Cells(5).Value)) / 2) ^ 2 + Math.Cos(AppHelpers.DegreesToRadians(Me.GridWeekly.Rows(i).Cells(3).Value)) * Math.Cos(AppHelpers.DegreesToRadians(Me.GridWeekly.Rows(i).Cells(5).Value)) * Math.Sin((AppHelpers.DegreesToRadians(Me.GridWeekly.Rows(i).Cells(6).Value) - AppHelpers.DegreesToRadians(Me.GridWeekly.Rows(i).Cells(4).Value)) / 2) ^ 2))
                ' Each distance is weighted by the row's Arrival count. For example, 120 meters
                ' with 3 arrivals adds 360.
                totalmeters = totalmeters + thisdistance * Me.GridWeekly.Rows(i).Cells(7).Value
                Me.GridWeekly.Rows(i).Cells(8).Value = thisdistance
                If thisdistance > tempmost Then
                    tempmost = thisdistance
                    mostbase = Me.GridWeekly.Rows(i).Cells(0).Value
                End If
                ' Zero distances are left out of the minimum. If no row is positive, the label
                ' shows the 10000000 starting value and an empty name.
                If thisdistance > 0 AndAlso thisdistance < tempmeters Then
                    tempmeters = thisdistance
                    tempbase = Me.GridWeekly.Rows(i).Cells(0).Value
                End If
            Next
            ' For example, 43200 meters gives 43200 / 21600 = 2, so the label ends with "for 2 12
            ' hour days."
            If totalmeters > 21600 Then
                Me.LabelTotalDistance.Text = "Total Distance: " & totalmeters & " meters for " & Format(totalmeters / 21600, "General Number") & " 12 hour days."
            Else
                Me.LabelTotalDistance.Text = "Total Distance: " & totalmeters & " meters."
            End If
            ' Strips every "?>" from the base name before showing it.
            Me.LabelMinDistance.Text = "Best Buddies: " & tempbase.Replace("?>", "") & " and " & tempmeters & " meters"
            Me.LabelMaxDistance.Text = "Popular: " & mostbase.Replace("?>", "") & " and " & tempmost & " meters"
        Catch
        Finally
            ' Closes the airfields connection whether or not the section succeeded.
            AppHelpers.GetAirfieldsConnection().Close()
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub GridLookup_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridLookup.CellContentClick
        ' The detail window opens only when CheckRestriction returns False for this key.
        If Not My.Forms.StartForm.CheckRestriction("restrict_overall_view") Then
            Dim detailSearch As New DetailForm
            detailSearch.begin = Me.PickerFrom.Value
            detailSearch.throughdate.Value = Me.PickerTo.Value
            detailSearch.throughtime.Text = "23:59:59"
            detailSearch.fromtime.Text = "00:00:00"
            detailSearch.frombase.Text = ""
            detailSearch.endbase.Text = ""
            ' The clicked callsign fills both the from and to callsign fields, and times span the
            ' whole day of each end date.
            detailSearch.fromcall.Text = Me.GridLookup.CurrentRow.Cells(0).Value.ToString
            detailSearch.toopcall.Text = Me.GridLookup.CurrentRow.Cells(0).Value.ToString
            detailSearch.toexcallsign.Text = ""
            ' The form is shown before the click, so the search runs against a form that is
            ' already visible.
            detailSearch.Show()

            'Give it a shot right away
            detailSearch.SimpSearch.PerformClick()
        End If

    End Sub

    ''' <summary>
    ''' True when a window of that form name is open, so callers open only one.
    ''' </summary>
    Public Function IsFormOpen(ByVal formName As String) As Boolean
        ' Matches on the form's Name property, not its caption.
        For Each openForm As Form In Application.OpenForms
            If openForm.Name = formName Then Return True
        Next
        Return False
    End Function

    Private Sub ListStops_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListStops.DoubleClick
        If Not My.Forms.StartForm.CheckRestriction("restrict_overall_view") Then
            Dim detailSearch As New DetailForm
            detailSearch.begin = Me.PickerFrom.Value
            detailSearch.throughdate.Value = Me.PickerTo.Value
            detailSearch.throughtime.Text = "23:59:59"
            detailSearch.frombase.Text = ""

            ' The name is everything before the character that precedes "-Op-". For example, "ABC
            ' -Op-7" gives index 4 and Substring(0, 3) = "ABC". If the marker is absent, IndexOf
            ' returns -1 and Substring throws.
            Dim firstspace As Integer = Me.ListStops.SelectedItem.ToString.IndexOf("-Op-")
            detailSearch.fromcall.Text = Me.ListStops.SelectedItem.ToString.Substring(0, firstspace - 1)
            detailSearch.toexcallsign.Text = String.Empty
            detailSearch.Show()

            'Give it a shot right away
            detailSearch.SimpSearch.PerformClick()
        End If
    End Sub

End Class
