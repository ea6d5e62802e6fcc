''' <summary>
''' Written for its callers (SunTimesForm, OptionsForm, TimeEntryForm, MainForm2): no file declared
''' it. Picks an airfield from the Airports table of the airfields connection, by name or, with SCC
''' checked, by code, starting with the text of TextBox32. OK hands the choice back the way the
''' callers read it: PickedAirfield the code, PickedAirfieldName the name, PickedAirfieldKey the key (as
''' AirfieldEditor), Latitude and Longitude. Closing without a choice leaves PickedAirfield "Cndl" for the
''' modal callers (OptionsForm) and "RecDesign", which stops SunTimesForm's polling, when modeless.
''' </summary>
Public Class EditDialog
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox32 As New TextBox With {.Location = New Point(8, 8), .Width = 200}
    Friend WithEvents SCC As New CheckBox With {.Location = New Point(216, 8), .Text = "Code", .AutoSize = True}
    Friend WithEvents AirfieldList As New ListBox With {.Location = New Point(8, 36), .Size = New Size(280, 160)}
    Friend WithEvents OkButton As New Button With {.Location = New Point(132, 204), .Text = "OK"}
    Friend WithEvents CancelDialogButton As New Button With {.Location = New Point(213, 204), .Text = "Cancel"}
    Private ReadOnly airfields As New DataTable

    Public Sub New()
        Me.Controls.AddRange(New Control() {TextBox32, SCC, AirfieldList, OkButton, CancelDialogButton})
        Me.AcceptButton = OkButton
        Me.CancelButton = CancelDialogButton
        Me.ClientSize = New Size(296, 236)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.Text = "Airfield"
    End Sub

    Private Sub FindAirfields(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load, TextBox32.TextChanged, SCC.CheckedChanged
        Dim column As String = If(SCC.Checked, "[Name]", "[AirfieldName]")
        Dim command As Object = AppHelpers.HostAssembly.CreateInstance("System.Data.OleDb.OleDbCommand")
        Dim adapter As Object = AppHelpers.HostAssembly.CreateInstance("System.Data.OleDb.OleDbDataAdapter")
        command.Connection = AppHelpers.GetAirfieldsConnection()
        command.CommandText = "SELECT * FROM Airports WHERE " & column & " LIKE @find ORDER BY " & column
        command.Parameters.AddWithValue("@find", TextBox32.Text.Trim & "%")
        adapter.SelectCommand = command
        airfields.Clear()
        adapter.Fill(airfields)
        AirfieldList.Items.Clear()
        For Each row As DataRow In airfields.Rows
            AirfieldList.Items.Add(row("Name") & "  " & row("AirfieldName"))
        Next
        If AirfieldList.Items.Count > 0 Then AirfieldList.SelectedIndex = 0
    End Sub

    Private Sub OkButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OkButton.Click, AirfieldList.DoubleClick
        If AirfieldList.SelectedIndex < 0 Then Return
        Dim row As DataRow = airfields.Rows(AirfieldList.SelectedIndex)
        AppHelpers.PickedAirfieldName = row("AirfieldName") & String.Empty
        AppHelpers.PickedAirfieldKey = row("Other") & String.Empty
        AppHelpers.Latitude = CDbl(row("LatD"))
        AppHelpers.Longitude = CDbl(row("LonD"))
        AppHelpers.PickedAirfield = row("Name") & String.Empty
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub CancelDialogButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancelDialogButton.Click
        Me.Close()
    End Sub

    Private Sub EditDialog_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If Me.DialogResult <> DialogResult.OK Then AppHelpers.PickedAirfield = If(Me.Modal, "Cndl", "RecDesign")
    End Sub
End Class
