''' <summary>
''' Shows simulator sessions from the sim table in a six-column grid and keeps the form's column
''' widths, position and size in My.Settings between runs. Load creates the SQL CE command and
''' adapter by type name through asm35 and sets up the columns. Shown then calls pagecpl, which
''' fills the dataset and copies each row into the grid cell by cell. Double-clicking a row sends
''' its grid index to MoveToRecord on a RecordEditorForm. It reuses an open "Simulator Entry" MDI
''' child or else opens a new one. A right-click menu copies the selected cells or all cells to the
''' clipboard.
''' </summary>
Public Class SimPage
    ' form loads to viewable col widths. other methods ensure last used
    'widths are actually read
    Dim SimPageCom, SimPageDA As Object
    Dim dsSimPage As New DataSet("DSsim")
    Dim i As Integer
    ''' <summary>
    ''' Index i in both arrays matches grid column i, and pagecpl reads field mch(i) into cell i.
    ''' </summary>
    Dim ttl(5) As String, mch(5) As String 'mch is machine name, and ttl are titles read from screen
    Dim RowLoopIndex As Long

    Private Sub SimPage_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' SimPageWidths must hold at least six entries, one per grid column.
        For i = 0 To 5
            My.Settings.SimPageWidths(i) = FGSimPage.Columns.Item(i).Width.ToString
        Next
        ' When the form is maximised or minimised, RestoreBounds is saved so the next load reopens
        ' at the normal size.
        If Me.WindowState = FormWindowState.Normal Then
            My.Settings.SimPageLocation = Me.Location
            My.Settings.SimPageSize = Me.Size
        Else
            My.Settings.SimPageLocation = Me.RestoreBounds.Location
            My.Settings.SimPageSize = Me.RestoreBounds.Size
        End If
        My.Settings.Save()
    End Sub

    Private Sub SimPage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = My.Settings.SimPageLocation
        Me.Size = My.Settings.SimPageSize
        SimPageCom = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")
        SimPageDA = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeDataAdapter")
        ' Binding the command here means pagecpl only has to set its text and connection before
        ' Fill.
        SimPageDA.SelectCommand = SimPageCom
        FGSimPage.ColumnCount = 6
        mch(0) = "simdate" ' machine name for table FOR EACH DATA COL
        mch(1) = "make" ' machine name for table
        mch(2) = "stime" ' machine name for table
        mch(3) = "practice" ' machine name for table
        mch(4) = "Instructor" ' machine name for table
        mch(5) = "SimPartner" ' machine name for table
        For i = 0 To 5
            Dim width As Integer = CInt(Val(My.Settings.SimPageWidths(i)))
            ' Val gives 0 for a non-numeric setting, so "abc" becomes width 10 and the column
            ' stays visible.
            If width = 0 Then width = 10
            FGSimPage.Columns.Item(i).Width = width
        Next
        ttl(0) = "Date"
        ttl(1) = "Type"
        ttl(2) = "Time"
        ttl(3) = "Practice"
        ttl(4) = "Instructor"
        ttl(5) = "Sim Partner"
        For i = 0 To 5
            FGSimPage.Columns.Item(i).HeaderCell.Value = ttl(i)
            ' Turning off sorting keeps grid row positions in the simdate order that pagecpl
            ' loads.
            FGSimPage.Columns.Item(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
    End Sub

    Public Sub pagecpl()  ' gets simulator sessions from database table sim

        Dim RowAlt As Boolean
        Dim rno As Integer = 0 ' rno is row number with dg

        Try ' try added for diagnosing errors 12/11/08

            ' Rows whose practice is 'cfwd details' are left out.
            SimPageCom.CommandText = "SELECT * FROM sim where practice <> 'cfwd details' ORDER BY sim.simdate;"
            SimPageCom.CommandType = CommandType.Text
            SimPageCom.Connection = LogEntryCon
            ' Fill adds rows to the existing table, so without Clear a second call would duplicate
            ' every session.
            dsSimPage.Clear()
            SimPageDA.Fill(dsSimPage)
            ' Hiding the grid while cells are written avoids a repaint per cell. It is shown again
            ' after the Try block, even if loading fails.
            FGSimPage.Visible = False
            ' The grid is sized before the loop, and rno advances in step with RowLoopIndex.
            FGSimPage.RowCount = dsSimPage.Tables(0).Rows.Count
            For RowLoopIndex = 0 To dsSimPage.Tables(0).Rows.Count - 1
                ' RowAlt flips before it is used, so row 0 gets row1colour, row 1 gets row2colour,
                ' and so on.
                If RowAlt = True Then
                    RowAlt = False
                Else
                    RowAlt = True
                End If
                If RowAlt = True Then
                    FGSimPage.Rows.Item(rno).DefaultCellStyle.BackColor = row1colour
                Else
                    FGSimPage.Rows.Item(rno).DefaultCellStyle.BackColor = row2colour
                End If
                FGSimPage.Rows.Item(rno).Cells(0).Value = Format(dsSimPage.Tables(0).Rows(RowLoopIndex).Item(mch(0)), "short date") 'assy
                FGSimPage.Rows.Item(rno).Cells(0).Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                For i = 1 To 5
                    FGSimPage.Rows.Item(rno).Cells(i).Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                    ' Only column 2 (stime) goes through MinToStr. The other columns take the raw
                    ' field value.
                    If i = 2 Then
                        FGSimPage.Rows.Item(rno).Cells(i).Value = MinToStr(dsSimPage.Tables(0).Rows(RowLoopIndex).Item(mch(i))) 'time
                    Else
                        FGSimPage.Rows.Item(rno).Cells(i).Value = dsSimPage.Tables(0).Rows(RowLoopIndex).Item(mch(i))
                    End If
                Next
                rno += 1
            Next

        Catch ex As Exception
            ' The grid still shows whatever rows were written before the error.
            MsgBox("Simulator sessions could not be loaded: " & ex.Message, MsgBoxStyle.Exclamation)
        End Try
        FGSimPage.Visible = True
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub ButClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButClose.Click
        Me.Close()
    End Sub

    Private Sub FGSimPage_CellMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles FGSimPage.CellMouseDoubleClick
        Try
            Dim rn As Integer
            ' After a double-click, the current row is the clicked row.
            rn = Me.FGSimPage.CurrentRow.Index
            Dim alreadyopen As Boolean = False
            Dim ix As Integer
            ' Every child titled "Simulator Entry" is cast to RecordEditorForm. A cast failure is
            ' swallowed by the empty Catch.
            For ix = 0 To Me.MdiParent.MdiChildren.Length - 1  ' look for a property of owner class called mdichildren(ix), class being common mdi child
                If Me.MdiParent.MdiChildren(ix).Text = "Simulator Entry" Then
                    DirectCast(Me.MdiParent.MdiChildren(ix), RecordEditorForm).MoveToRecord(rn)
                    alreadyopen = True
                    Me.MdiParent.MdiChildren(ix).BringToFront()
                End If
            Next
            If alreadyopen = False Then
                Dim x As New RecordEditorForm
                x.MdiParent = Me.MdiParent
                ' Show runs the new form's Load event before MoveToRecord is called.
                x.Show()
                x.MoveToRecord(rn)
            End If
        Catch
        End Try
    End Sub

    Private Sub FGSimPage_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles FGSimPage.MouseDown
        Try
            ' The copy menu appears only when the grid has rows.
            If e.Button = Windows.Forms.MouseButtons.Right AndAlso FGSimPage.Rows.Count > 0 Then
                CopyGrid.Show(CType(sender, Control), e.Location)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Try
            Clipboard.SetDataObject(FGSimPage.GetClipboardContent)
        Catch
        End Try
    End Sub

    Private Sub CopyAllDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyAllDataToolStripMenuItem.Click
        Try
            ' Selecting every cell first makes GetClipboardContent copy the whole grid.
            FGSimPage.SelectAll()
            Clipboard.SetDataObject(FGSimPage.GetClipboardContent)
        Catch
        End Try
    End Sub

    Private Sub SimPage_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        ' Running on Shown means the columns set up in Load exist before rows are written.
        pagecpl()
    End Sub
End Class
