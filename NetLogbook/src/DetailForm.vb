''' <summary>
''' Written for its callers (MainForm, PersonEditorForm, MainForm2): no file declared it. Search
''' window: SearchButton lists the rows of TableBox whose FieldBox lies between the two operator and
''' value pairs; the callsign fields are those MainForm fills in before clicking SimpSearch.
''' </summary>
Public Class DetailForm
    Inherits System.Windows.Forms.Form

    Public begin As Date
    Friend WithEvents throughdate As New DateTimePicker
    Friend throughtime, fromtime, frombase, endbase, fromcall, toopcall, toexcallsign As TextBox
    Friend TableBox, FieldBox, FromOperatorBox, ToOperatorBox, FromValueBox, ToValueBox, CaptionBox As TextBox
    Friend WithEvents SimpSearch As New Button With {.Text = "Search"}
    Friend WithEvents SearchButton As New Button With {.Text = "Find"}
    Friend ResultGrid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True}

    Public Sub New()
        Dim boxes As New FlowLayoutPanel With {.Dock = DockStyle.Top, .AutoSize = True}
        Dim made As New List(Of TextBox)
        For i As Integer = 1 To 14
            made.Add(New TextBox With {.Width = 80})
        Next
        throughtime = made(0) : fromtime = made(1) : frombase = made(2) : endbase = made(3)
        fromcall = made(4) : toopcall = made(5) : toexcallsign = made(6) : TableBox = made(7)
        FieldBox = made(8) : FromOperatorBox = made(9) : ToOperatorBox = made(10)
        FromValueBox = made(11) : ToValueBox = made(12) : CaptionBox = made(13)
        boxes.Controls.Add(throughdate)
        boxes.Controls.AddRange(made.ToArray())
        boxes.Controls.Add(SimpSearch)
        boxes.Controls.Add(SearchButton)
        Me.Controls.Add(ResultGrid)
        Me.Controls.Add(boxes)
        Me.ClientSize = New Size(640, 400)
        Me.Name = "DetailForm"
        Me.Text = "Details"
    End Sub

    Private Sub DetailForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If CaptionBox.Text <> String.Empty Then Me.Text = CaptionBox.Text
    End Sub

    ''' <summary>
    ''' Only the six comparison operators are taken; the values go in as parameters.
    ''' </summary>
    Private Sub SearchButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SearchButton.Click
        Dim operators() As String = {"=", "<>", "<", "<=", ">", ">="}
        If Array.IndexOf(operators, FromOperatorBox.Text) < 0 OrElse Array.IndexOf(operators, ToOperatorBox.Text) < 0 Then Return
        Dim field As String = "[" & FieldBox.Text.Replace("]", "]]") & "]"
        Dim command As Object = AppHelpers.HostAssembly.CreateInstance("System.Data.SqlClient.SqlCommand")
        Dim adapter As Object = AppHelpers.HostAssembly.CreateInstance("System.Data.SqlClient.SqlDataAdapter")
        command.Connection = AppHelpers.GetLogbookConnection()
        command.CommandText = "SELECT * FROM [" & TableBox.Text.Replace("]", "]]") & "] WHERE " & field & " " &
            FromOperatorBox.Text & " @fromValue AND " & field & " " & ToOperatorBox.Text & " @toValue"
        command.Parameters.AddWithValue("@fromValue", FromValueBox.Text)
        command.Parameters.AddWithValue("@toValue", ToValueBox.Text)
        adapter.SelectCommand = command
        Dim found As New DataTable
        adapter.Fill(found)
        ResultGrid.DataSource = found
    End Sub
End Class
