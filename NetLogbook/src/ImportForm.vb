' Written for the gap: DataExportForm and MainForm2 open ImportForm, which no file declares.
' It holds only the members its callers use; the buttons have no work joined to them in the code.
Partial Public NotInheritable Class ImportForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents ImportButton As Button
    Friend WithEvents Button8 As Button
    Friend WithEvents PMF As Button
    Friend WithEvents Dymn As Button
    Friend WithEvents RadioButton4 As RadioButton

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Function GetImportButton() As Button
        Return ImportButton
    End Function

    Public Function GetButton8() As Button
        Return Button8
    End Function

    Private Sub InitializeComponent()
        Me.ImportButton = New Button()
        Me.Button8 = New Button()
        Me.PMF = New Button()
        Me.Dymn = New Button()
        Me.RadioButton4 = New RadioButton()
        Me.SuspendLayout()
        Me.ImportButton.Location = New System.Drawing.Point(12, 12)
        Me.Button8.Location = New System.Drawing.Point(12, 41)
        Me.PMF.Location = New System.Drawing.Point(12, 70)
        Me.Dymn.Location = New System.Drawing.Point(12, 99)
        Me.RadioButton4.Location = New System.Drawing.Point(12, 128)
        Me.RadioButton4.Enabled = False
        Me.Controls.Add(Me.ImportButton)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.PMF)
        Me.Controls.Add(Me.Dymn)
        Me.Controls.Add(Me.RadioButton4)
        Me.ClientSize = New System.Drawing.Size(200, 160)
        Me.ResumeLayout(False)
    End Sub

End Class
