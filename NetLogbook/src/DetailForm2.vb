''' <summary>
''' Written for DutyForm, which opens it to edit the duty days (no file declared it): BuildWeek with a
''' date lists the SchedDays rows of the seven days from that date, and with a record ID puts the
''' cursor on that row. Save writes the edited rows back and refreshes the open DutyForm.
''' </summary>
Public Class DetailForm2
    Inherits System.Windows.Forms.Form

    Friend WeekGrid As New DataGridView With {.Dock = DockStyle.Fill}
    Friend WithEvents SaveButton As New Button With {.Dock = DockStyle.Bottom, .Text = "Save"}
    Private ReadOnly weekTable As New DataTable("SchedDays")
    Private weekAdapter As Object

    Public Sub New()
        Me.Controls.Add(WeekGrid)
        Me.Controls.Add(SaveButton)
        Me.ClientSize = New Size(640, 300)
        Me.Text = "Duty Week"
    End Sub

    Public Sub BuildWeek(ByVal firstDay As Date)
        Dim command As Object = ComActivator.CreateInstance("ADODB.Command")
        Dim builder As Object = ComActivator.CreateInstance("ADODB.Command")
        weekAdapter = ComActivator.CreateInstance("ADODB.Recordset")
        command.Connection = DutyConnection
        command.CommandText = "SELECT * FROM SchedDays WHERE SchedDate >= @FirstDay AND SchedDate < @NextWeek ORDER BY SchedDate, DepDateZ"
        command.Parameters.AddWithValue("@FirstDay", firstDay.Date)
        command.Parameters.AddWithValue("@NextWeek", firstDay.Date.AddDays(7))
        weekAdapter.SelectCommand = command
        builder.DataAdapter = weekAdapter
        weekTable.Clear()
        weekAdapter.Fill(weekTable)
        WeekGrid.DataSource = weekTable
    End Sub

    Public Sub BuildWeek(ByVal recordId As Integer)
        For Each row As DataGridViewRow In WeekGrid.Rows
            If Not row.IsNewRow AndAlso CInt(row.Cells("ID").Value) = recordId Then WeekGrid.CurrentCell = row.Cells("ID")
        Next
    End Sub

    Private Sub SaveButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        If weekAdapter Is Nothing Then Return
        WeekGrid.EndEdit()
        Me.BindingContext(weekTable).EndCurrentEdit()
        weekAdapter.Update(weekTable)
        For Each child As Form In If(Me.MdiParent?.MdiChildren, New Form() {})
            If TypeOf child Is DutyForm Then CType(child, DutyForm).RefreshGrid()
        Next
    End Sub
End Class
