<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Longitude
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

    Friend WithEvents LongTextBox As System.Windows.Forms.TextBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.LongTextBox = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'LongTextBox
        '
        Me.LongTextBox.Location = New System.Drawing.Point(0, 4)
        Me.LongTextBox.MaxLength = 12
        Me.LongTextBox.Name = "LongTextBox"
        Me.LongTextBox.Size = New System.Drawing.Size(100, 20)
        Me.LongTextBox.TabIndex = 0
        Me.LongTextBox.Text = "E0000000"
        '
        'Longitude
        '
        Me.Controls.Add(Me.LongTextBox)
        Me.Name = "Longitude"
        Me.Size = New System.Drawing.Size(164, 36)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
