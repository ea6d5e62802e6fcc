''' <summary>
''' Lists each departure airfield recorded in the logbook's Ruta table, with its first and last
''' visit dates, and fills in the remaining details by looking each one up through a second
''' connection. Load builds the late-bound command objects and the table's columns, then starts
''' BackgroundWorker1. DoWork fills and enriches myDataTable off the UI thread, and
''' RunWorkerCompleted binds that table to the grid and lays out its columns. Window bounds and grid
''' column widths are restored from My.Settings on load and saved back on closing.
''' </summary>
Public NotInheritable Class AirfieldsForm

    ''' <summary>
    ''' These are typed Object, so every member used on them later is resolved at run time against
    ''' whatever instance Load creates.
    ''' </summary>
    Dim SelCommand As Object
    Dim SelAdapter As Object
    Dim SQLcommand As Object

    ' Create a DataTable
    Private ReadOnly myDataTable As New DataTable("Aeroports")

    ''' <summary>
    ''' RestoreBounds supplies the normal-state bounds when the form is maximized or minimized, so
    ''' the next load always reopens at a normal size.
    ''' </summary>
    Private Sub Airfields_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Me.WindowState = FormWindowState.Normal Then
            My.Settings.AirfieldsLocation = Me.Location
            My.Settings.AirfieldsSize = Me.Size
        Else
            My.Settings.AirfieldsLocation = Me.RestoreBounds.Location
            My.Settings.AirfieldsSize = Me.RestoreBounds.Size
        End If

        ' Grid column 0 is skipped and widths are stored one slot lower, mirroring the restore
        ' loop in RunWorkerCompleted; for example, column 3's width goes to AirfieldsWidths(2).
        For Each col As DataGridViewColumn In AirfieldsGrid.Columns
            If col.Index > 0 Then My.Settings.AirfieldsWidths.Item(col.Index - 1) = col.Width.ToString()
        Next

        My.Settings.Save()
    End Sub

    Private Sub Airfields_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The command and adapter are created by name from the host assembly, so their concrete
        ' types are decided there and not here.
        SelCommand = AppHelpers.HostAssembly.CreateInstance("")
        SelAdapter = AppHelpers.HostAssembly.CreateInstance("")
        SQLcommand = AppHelpers.HostAssembly.CreateInstance("")

        ' The two commands use different connections: the grouping query reads the logbook, and
        ' the per-row lookup reads the airfields source.
        SelCommand.CommandType = CommandType.Text
        SelCommand.Connection = AppHelpers.GetLogbookConnection()
        SQLcommand.Connection = AppHelpers.GetAirfieldsConnection()
        SQLcommand.CommandType = CommandType.Text

        Me.Location = My.Settings.AirfieldsLocation
        Me.Size = My.Settings.AirfieldsSize

        ' Create DataColumn objects
        myDataTable.Columns.Add(New DataColumn("Ident", GetType(String)))
        ' DoWork writes lookup results by position, so this order is load-bearing: Ident 0,
        ' Data_Inici 1, Data_Final 2, Aerodrom 3, Ciutat 4, Pais 5, Latitud 6, Longitud 7, Altitud
        ' 8 and the last column 9.
        myDataTable.Columns.Add(New DataColumn("Data_Inici", GetType(Date)))
        myDataTable.Columns.Add(New DataColumn("Data_Final", GetType(Date)))
        myDataTable.Columns.Add(New DataColumn("Aerodrom", GetType(String)))
        myDataTable.Columns.Add(New DataColumn("Ciutat", GetType(String)))
        myDataTable.Columns.Add(New DataColumn("Pais", GetType(String)))
        myDataTable.Columns.Add(New DataColumn("Latitud", GetType(String)))
        myDataTable.Columns.Add(New DataColumn("Longitud", GetType(String)))
        myDataTable.Columns.Add(New DataColumn("Altitud", GetType(String)))
        myDataTable.Columns.Add(New DataColumn("", GetType(String)))

        ' The wait cursor is reset in RunWorkerCompleted once the grid is populated.
        Me.Cursor = Cursors.WaitCursor
        BackgroundWorker1.RunWorkerAsync()

    End Sub
    ''' <summary>
    ''' Runs on a worker thread, so it touches only myDataTable and the commands, never a control.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork

        ' The aliases match table column names, so Fill places results in Ident, Data_Inici,
        ' Data_Final, Aerodrom and Pais; Aerodrom initially receives the first city value of each
        ' group.
        SelCommand.CommandText = "SELECT Ruta.AerodromSortida AS Ident, First(Ruta.DatadeSortida) AS Data_Inici," & _
            " Last(Ruta.DatadeArribada) AS Data_Final, First(Ruta.Ciutat) AS Aerodrom, First(Ruta.Pais) AS Pais" & _
            " FROM Ruta GROUP BY Ruta.AerodromSortida"
        SelAdapter.SelectCommand = SelCommand
        SelAdapter.Fill(myDataTable)

        ' With no routes, the lookup is skipped and the airfields connection is never opened.
        If myDataTable.Rows.Count > 0 Then
            SQLcommand.CommandText = ""
            ' One parameter is added and reused; only its Value changes for each row.
            SQLcommand.Parameters.Add("@Ident", SqlDbType.NVarChar, 15)
            SQLcommand.Parameters("@Ident").Size = 15

            If AppHelpers.GetAirfieldsConnection().State = ConnectionState.Closed Then AppHelpers.GetAirfieldsConnection().Open()
            ' A failure to prepare is ignored, and the command then simply runs unprepared.
            Try
                SQLcommand.Prepare()
            Catch
            End Try

            For Each airf As DataRow In myDataTable.Rows
                SQLcommand.Parameters("@Ident").Value = airf(0)

                ' Each reader is closed at the end of its iteration, before the next row executes
                ' the command again on the same connection.
                Dim LocRow As Object = SQLcommand.ExecuteReader
                LocRow.Read()
                airf.Item(3) = LocRow.Item(0)
                airf.Item(4) = LocRow.Item(2)
                ' These fields only overwrite when present, so a null leaves whatever the row
                ' already holds, such as the Pais value from Fill.
                If Not LocRow.IsDBNull(3) Then airf.Item(5) = LocRow.Item(3)
                If Not LocRow.IsDBNull(4) Then airf.Item(6) = LocRow.Item(4)
                If Not LocRow.IsDBNull(5) Then airf.Item(7) = LocRow.Item(5)
                ' Reader fields 6 and 7 are converted to Double and stored as formatted text in
                ' row items 8 and 9.
                airf.Item(8) = AppHelpers.FormatLatitude(CDbl(LocRow.Item(6)))
                airf.Item(9) = AppHelpers.FormatLongitude(CDbl(LocRow.Item(7)))
                LocRow.Close()
                LocRow = Nothing
            Next

            AppHelpers.GetAirfieldsConnection().Close()
        End If
    End Sub

    ''' <summary>
    ''' Raised on the UI thread after DoWork finishes, which is why binding and column setup happen
    ''' here.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted

        AirfieldsGrid.SuspendLayout()

        AirfieldsGrid.DataSource = myDataTable

        ' Setting Properties of Datagridview
        AirfieldsGrid.Columns(0).Visible = False
        ' Setting a DisplayIndex shifts the other columns, so the final left-to-right order
        ' depends on this sequence, including Data_Final being placed last.
        AirfieldsGrid.Columns("Ident").DisplayIndex = 0
        AirfieldsGrid.Columns("Ident").Visible = False
        AirfieldsGrid.Columns("Aerodrom").DisplayIndex = 1
        AirfieldsGrid.Columns("Ciutat").DisplayIndex = 2
        AirfieldsGrid.Columns("Data_Inici").DisplayIndex = 3
        AirfieldsGrid.Columns("Pais").DisplayIndex = 5
        AirfieldsGrid.Columns("Latitud").DisplayIndex = 6
        AirfieldsGrid.Columns("Longitud").DisplayIndex = 7
        AirfieldsGrid.Columns("Altitud").DisplayIndex = 8
        AirfieldsGrid.Columns("").DisplayIndex = 9
        AirfieldsGrid.Columns("Data_Final").DisplayIndex = 4
        AirfieldsGrid.Columns("Aerodrom").HeaderCell.Value = "Inici"
        AirfieldsGrid.Columns("Ciutat").HeaderCell.Value = "Final"
        AirfieldsGrid.Columns("Data_Inici").HeaderCell.Value = "Primera Visita"
        AirfieldsGrid.Columns("Data_Final").HeaderCell.Value = "Darrera Visita"
        AirfieldsGrid.Columns("Pais").HeaderCell.Value = "Pais"
        AirfieldsGrid.Columns("Latitud").HeaderCell.Value = "Latitud"
        AirfieldsGrid.Columns("Longitud").HeaderCell.Value = "Longitud"
        AirfieldsGrid.Columns("Altitud").HeaderCell.Value = ""
        AirfieldsGrid.Columns("").HeaderCell.Value = ""
        ' The type and format make both visit dates display as day/month/year.
        Dim DateColumnsList() As String = {"Data_Inici", "Data_Final"}
        For Each col As String In DateColumnsList
            AirfieldsGrid.Columns(col).ValueType = GetType(DateTime)
            AirfieldsGrid.Columns(col).DefaultCellStyle.Format = "dd/MM/yyyy"
        Next
        ' Columns 1 to 9 take the widths saved by FormClosing; Val parses the stored text as a
        ' number.
        For i = 1 To 9
            AirfieldsGrid.Columns(i).Width = Val(My.Settings.AirfieldsWidths(i - 1))
        Next

        AirfieldsGrid.ResumeLayout(True)
        AirfieldsGrid.Visible = True

        ' Calculate and display the RowCount.
        Select Case AirfieldsGrid.RowCount
            ' A single row gets its own case; any count below 1 falls through to the zero text.
            Case 1
                CountLabel.Text = "Nombre d'aeroports visitats: 1"
            Case Is > 1
                CountLabel.Text = "Nombre d'aeroports visitats: " & AirfieldsGrid.RowCount
            Case Else
                CountLabel.Text = "Nombre d'aeroports visitats: 0"
        End Select

        Me.Cursor = Me.DefaultCursor
    End Sub
    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Double-clicking the currently sorted column reverses its direction, and double-clicking any
    ''' other column sorts it ascending; any failure from Sort is shown in a message box.
    ''' </summary>
    Private Sub AirfieldsGrid_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles AirfieldsGrid.CellDoubleClick

        Try
            If AirfieldsGrid.SortedColumn IsNot Nothing AndAlso AirfieldsGrid.SortedColumn.Index = e.ColumnIndex Then
                AirfieldsGrid.Sort(AirfieldsGrid.SortedColumn, If(AirfieldsGrid.SortOrder = SortOrder.Descending, System.ComponentModel.ListSortDirection.Ascending, System.ComponentModel.ListSortDirection.Descending))
            Else
                AirfieldsGrid.Sort(AirfieldsGrid.Columns(e.ColumnIndex), System.ComponentModel.ListSortDirection.Ascending)
            End If
        Catch ex As Exception
            MessageBox.Show("Error al ordenar l'element: " & ex.Message, "Logbook Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub AirfieldsGrid_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles AirfieldsGrid.MouseDown

        ' The context menu only opens on a right click and only when the grid has rows, so the
        ' copy items never act on an empty grid.
        If e.Button = Windows.Forms.MouseButtons.Right AndAlso AirfieldsGrid.Rows.Count > 0 Then
            GridContextMenu.Show(CType(sender, Control), e.Location)
        End If

    End Sub
    ''' <summary>
    ''' Copies only the currently selected cells, in the grid's own clipboard format.
    ''' </summary>
    Private Sub CopyMenuItem_Click(sender As Object, e As EventArgs) Handles CopyMenuItem.Click
        ' Declare the DataObject.
        Dim dataObj As DataObject
        ' Obtain the contents of the selected cells.
        dataObj = AirfieldsGrid.GetClipboardContent()
        ' Copy the contents to the clipboard.
        Clipboard.SetDataObject(dataObj)
    End Sub
    Private Sub SelectAllMenuItem_Click(sender As Object, e As EventArgs) Handles SelectAllMenuItem.Click
        Dim selectedContents As DataObject

        ' Selecting every cell first makes the copy cover the whole grid.
        AirfieldsGrid.SelectAll()
        selectedContents = AirfieldsGrid.GetClipboardContent

        ' Copy the contents to the clipboard.
        Clipboard.SetDataObject(selectedContents)
    End Sub

End Class
