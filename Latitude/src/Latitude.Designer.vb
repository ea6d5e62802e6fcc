<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Latitude
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LatTextBox As System.Windows.Forms.TextBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.LatTextBox = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'LatTextBox
        '
        Me.LatTextBox.Location = New System.Drawing.Point(0, 4)
        Me.LatTextBox.MaxLength = 12
        Me.LatTextBox.Name = "LatTextBox"
        Me.LatTextBox.Size = New System.Drawing.Size(100, 20)
        Me.LatTextBox.TabIndex = 0
        Me.LatTextBox.Text = "N000000"
        '
        'Latitude
        '
        Me.Controls.Add(Me.LatTextBox)
        Me.Name = "Latitude"
        Me.Size = New System.Drawing.Size(164, 36)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
