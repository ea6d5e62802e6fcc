Option Explicit On

Public NotInheritable Class ResultGridForm
#Region "Variables"
    Dim i As Integer

    'ADO Objects
    Dim cmd As Object
    Dim cmdReader As Object

    'Column Sorting
    Dim ColumnMan As Object

    Private ReadOnly ResultData As New DataSet("ResultData")

    Dim HeaderCategory(5) As String
    Dim HeaderText(5) As String
    Dim Row As Long

#End Region
#Region "Form Functions"
    Private Sub SimulatorsInUseForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'First, remember the widths the user may have altered
        For i = 0 To 5
            ' Columns 0 to 5 must exist here. Load sets ColumnCount to 6, and each width is saved
            ' as a string.
            SettingsAccess.Settings.SimPageWidths(i) = ResultGrid.Columns(i).Width.ToString
        Next
        'Second, remember size and location. Form may be minimized, in which case, save RestoreBounds
        If Me.WindowState = FormWindowState.Normal Then
            SettingsAccess.Settings.SimPageLocation = Me.Location
            SettingsAccess.Settings.SimPageSize = Me.Size
        Else
            SettingsAccess.Settings.SimPageLocation = Me.RestoreBounds.Location
            SettingsAccess.Settings.SimPageSize = Me.RestoreBounds.Size
        End If
        SettingsAccess.Settings.Save()
    End Sub

    ''' <summary>
    ''' Initialization code that must be run after the form is created using the New() statement
    ''' </summary>
    Private Sub SimulatorsInUseForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        'Retrieve the user's previous setting for screen size and location
        Me.Location = SettingsAccess.Settings.SimPageLocation
        Me.Size = SettingsAccess.Settings.SimPageSize
        cmd = AppHelpers.HostAssembly.CreateInstance("ADODB.Command")
        ColumnMan = AppHelpers.HostAssembly.CreateInstance("myeval.ColumnSort")
        ColumnMan.DataGridView = ResultGrid
        ResultGrid.ColumnCount = 6
        HeaderCategory = {"Simulator", "Simulator", "Op. Date", "Departure", "Dest", "Type"}
        For i = 0 To 5
            Dim intWidth As Integer

            'Retrieve the user's previous setting for the column widths
            intWidth = CInt(Val(SettingsAccess.Settings.SimPageWidths(i)))
            ' A missing or non-numeric saved width comes back from Val as 0. A 10 pixel minimum
            ' keeps the column visible so the user can widen it.
            If intWidth = 0 Then intWidth = 10
            ResultGrid.Columns.Item(i).Width = intWidth
        Next
        HeaderText = {"Simulator", "Sim", "Date", "Dep", "Dest", "Type"}
        For i = 0 To 5
            ResultGrid.Columns(i).HeaderCell.Value = HeaderText(i)
            ResultGrid.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        cmd.CommandText = ""
        cmd.CommandType = CommandType.Text

        cmd.ActiveConnection = AppHelpers.GetLogbookConnection()
    End Sub

    Public Sub LoadResults()
        Dim shadeRow As Boolean = False
        Try
            ' The connection is opened only for this load and is closed again in the Finally
            ' blocks.
            If AppHelpers.GetLogbookConnection().State = ConnectionState.Closed Then AppHelpers.GetLogbookConnection().Open()
            cmdReader = cmd.Execute
            Try
                Cursor = Cursors.WaitCursor
                ResultGrid.SuspendLayout()
                ' Clearing the rows first means a repeat call replaces the list instead of
                ' appending to it.
                ResultGrid.RowCount = 0
                Row = 0
                Do While cmdReader.Read
                    ResultGrid.RowCount += 1
                    ' The flag flips before each row, so rows 0, 2, 4 get PrimaryColor and rows 1,
                    ' 3, 5 get SecondaryColor.
                    shadeRow = Not (shadeRow)
                    If shadeRow Then
                        ResultGrid.Rows(CInt(Row)).DefaultCellStyle.BackColor = AppHelpers.PrimaryColor
                    Else
                        ResultGrid.Rows(CInt(Row)).DefaultCellStyle.BackColor = AppHelpers.SecondaryColor
                    End If
                    ResultGrid.Rows(CInt(Row)).Cells(0).Value = Format(cmdReader(0), "M/d/yy")
                    ResultGrid.Rows(CInt(Row)).Cells(1).Value = cmdReader(1)
                    ResultGrid.Rows(CInt(Row)).Cells(2).Value = AppHelpers.FormatDecimalHours(cmdReader(2))
                    Dim i As Integer
                    For i = 3 To 5
                        ResultGrid.Rows(CInt(Row)).Cells(i).Value = cmdReader(i)
                    Next
                    Row += 1
                Loop
            Catch
                Throw
            Finally
                ' The reader and connection are closed even when reading a row throws, and the
                ' rows read so far stay in the grid.
                cmdReader.Close()
                AppHelpers.GetLogbookConnection().Close()
            End Try
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            If AppHelpers.GetLogbookConnection().State <> ConnectionState.Closed Then AppHelpers.GetLogbookConnection().Close()
            ResultGrid.ResumeLayout()
            Me.Refresh()
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub OKButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' This routine takes the datagridview cell that the user has selected and calls the MoveToRecord routine,
    ''' passing the row from the datagridview to the form.
    ''' </summary>
    Private Sub dgv_CellMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles ResultGrid.CellMouseDoubleClick
        Try
            Dim requestedRow As Integer
            ' The grid row index is passed unchanged as the record position for MoveToRecord.
            requestedRow = ResultGrid.CurrentRow.Index
            Dim ChildrenFormActive As Boolean = False
            For i As Integer = 0 To Me.MdiParent.MdiChildren.Length - 1
                ' The editor is found by its window caption, so every child with this caption is
                ' moved to the record.
                If Me.MdiParent.MdiChildren(i).Text = "Log Book Page" Then
                    Dim Frm As Form = Me.MdiParent.MdiChildren(i)
                    DirectCast(Frm, RecordEditorForm).MoveToRecord(requestedRow)
                    ChildrenFormActive = True
                    Frm.BringToFront()
                End If
            Next
            If Not (ChildrenFormActive) Then
                Dim f As New RecordEditorForm
                f.MdiParent = Me.MdiParent
                ' Show runs the editor's Load before MoveToRecord is called.
                f.Show()
                f.MoveToRecord(requestedRow)
            End If
        Catch

        End Try
    End Sub
#End Region
#Region "Context Menu"
    ''' <summary>
    ''' This routine checks if a row/column was selected by the user right-clicking
    ''' on the datagridview. If so, it will display the context menu at the user's
    ''' choice of location
    ''' </summary>
    Private Sub dgv_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ResultGrid.MouseDown
        Try
            ' The menu is shown only when there are rows to copy.
            If e.Button = MouseButtons.Right AndAlso ResultGrid.Rows.Count > 0 Then
                GridContextMenu.Show(DirectCast(sender, Control), e.Location)
            End If
        Catch
            'no previous cell
        End Try
    End Sub

    ''' <summary>
    ''' Copies the cell content to the clipboard
    ''' </summary>
    Private Sub CopyToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CopyMenuItem.Click
        Try
            Clipboard.SetDataObject(ResultGrid.GetClipboardContent)
        Catch
            'no previous cell
        End Try
    End Sub

    ''' <summary>
    ''' Copies all the rows to the clipboard
    ''' </summary>
    Private Sub CopyAllToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SelectAllMenuItem.Click
        Try
            ' The whole grid stays selected after this copy.
            ResultGrid.SelectAll()
            Clipboard.SetDataObject(ResultGrid.GetClipboardContent)
        Catch
            'no previous cell
        End Try
    End Sub
#End Region

    Private Sub SimulatorsInUseForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Hiding the grid while rows are added avoids repainting it for each row.
        ResultGrid.Visible = False
        LoadResults()
        ResultGrid.Visible = True
    End Sub

End Class
