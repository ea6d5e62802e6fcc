<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TimeBox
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

    Friend WithEvents BorderPanel As System.Windows.Forms.Panel
    Friend WithEvents MinTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MinSplit As System.Windows.Forms.Label
    Friend WithEvents SecTextBox As System.Windows.Forms.TextBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.BorderPanel = New System.Windows.Forms.Panel()
        Me.SecTextBox = New System.Windows.Forms.TextBox()
        Me.MinSplit = New System.Windows.Forms.Label()
        Me.MinTextBox = New System.Windows.Forms.TextBox()
        Me.BorderPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'BorderPanel
        '
        Me.BorderPanel.BackColor = System.Drawing.SystemColors.Window
        Me.BorderPanel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.BorderPanel.Controls.Add(Me.SecTextBox)
        Me.BorderPanel.Controls.Add(Me.MinSplit)
        Me.BorderPanel.Controls.Add(Me.MinTextBox)
        Me.BorderPanel.Location = New System.Drawing.Point(0, 4)
        Me.BorderPanel.Name = "BorderPanel"
        Me.BorderPanel.Size = New System.Drawing.Size(51, 22)
        Me.BorderPanel.TabIndex = 0
        '
        'SecTextBox
        '
        Me.SecTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.SecTextBox.Location = New System.Drawing.Point(24, 0)
        Me.SecTextBox.Name = "SecTextBox"
        Me.SecTextBox.Size = New System.Drawing.Size(16, 13)
        Me.SecTextBox.TabIndex = 3
        Me.SecTextBox.Text = "00"
        '
        'MinSplit
        '
        Me.MinSplit.AutoSize = True
        Me.MinSplit.BackColor = System.Drawing.SystemColors.Window
        Me.MinSplit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinSplit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.MinSplit.Location = New System.Drawing.Point(16, 0)
        Me.MinSplit.Name = "MinSplit"
        Me.MinSplit.Size = New System.Drawing.Size(11, 13)
        Me.MinSplit.TabIndex = 2
        Me.MinSplit.Text = ":"
        Me.MinSplit.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'MinTextBox
        '
        Me.MinTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.MinTextBox.Location = New System.Drawing.Point(0, 0)
        Me.MinTextBox.Name = "MinTextBox"
        Me.MinTextBox.Size = New System.Drawing.Size(16, 13)
        Me.MinTextBox.TabIndex = 1
        Me.MinTextBox.Text = "00"
        Me.MinTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TimeBox
        '
        Me.Controls.Add(Me.BorderPanel)
        Me.DoubleBuffered = True
        Me.Enabled = False
        Me.Name = "TimeBox"
        Me.Size = New System.Drawing.Size(51, 26)
        Me.BorderPanel.ResumeLayout(False)
        Me.BorderPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
