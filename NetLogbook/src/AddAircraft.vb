''' <summary>
''' Adds an aircraft to the logbook's aircraft table: its registration (TxtREG), make and number of
''' engines, which the totals group by. OK stores
''' it and leaves the registration in gReg, or shows why it could not; Cancel stores nothing.
''' </summary>
Public Class AddAircraft
    Inherits System.Windows.Forms.Form

    Friend WithEvents TxtREG As New TextBox With {.Location = New Point(90, 12), .Width = 150, .CharacterCasing = CharacterCasing.Upper}
    Friend WithEvents TxtMake As New TextBox With {.Location = New Point(90, 40), .Width = 150}
    Friend WithEvents TxtEngNo As New TextBox With {.Location = New Point(90, 68), .Width = 40, .Text = "1"}
    Friend WithEvents ButOK As New Button With {.Text = "OK", .Location = New Point(84, 100)}
    Friend WithEvents ButCancel As New Button With {.Text = "Cancel", .Location = New Point(165, 100), .DialogResult = DialogResult.Cancel}

    Public Sub New()
        Text = "Add Aircraft"
        ClientSize = New Size(255, 134)
        FormBorderStyle = FormBorderStyle.FixedDialog
        Controls.AddRange(New Control() {New Label With {.Text = "Registration", .Location = New Point(8, 15)}, TxtREG,
                                         New Label With {.Text = "Make", .Location = New Point(8, 43)}, TxtMake,
                                         New Label With {.Text = "Engines", .Location = New Point(8, 71)}, TxtEngNo, ButOK, ButCancel})
        AcceptButton = ButOK
        CancelButton = ButCancel
    End Sub

    Private Sub ButOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButOK.Click
        If Trim(TxtREG.Text) = "" Then Exit Sub
        Dim com As Object = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")
        com.Connection = LogEntryCon
        com.CommandText = "INSERT INTO aircraft (registration, make, EngNo) VALUES (@reg, @make, @engno)"
        com.Parameters.AddWithValue("@reg", Trim(TxtREG.Text))
        com.Parameters.AddWithValue("@make", Trim(TxtMake.Text))
        com.Parameters.AddWithValue("@engno", Trim(TxtEngNo.Text))
        LogEntryCon.Open()
        Try
            com.ExecuteNonQuery()
        Catch ex As Exception
            ' A registration that is already stored, for one.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")
            Exit Sub
        Finally
            LogEntryCon.Close()
        End Try
        gReg = Trim(TxtREG.Text)
        DialogResult = DialogResult.OK
    End Sub
End Class
