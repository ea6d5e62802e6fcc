<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CloneDlg
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Required designer variable.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Clean up any resources being used.
    ''' </summary>
    ''' <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' Required method for Designer support - do not modify
    ''' the contents of this method with the code editor.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Labprompt = New System.Windows.Forms.Label
        Me.CBreg = New System.Windows.Forms.ComboBox
        Me.ButCancel = New System.Windows.Forms.Button
        Me.LabMake = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtReg = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(343, 101)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 28)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Labprompt
        '
        Me.Labprompt.AutoSize = True
        Me.Labprompt.Location = New System.Drawing.Point(10, 34)
        Me.Labprompt.Name = "Labprompt"
        Me.Labprompt.Size = New System.Drawing.Size(202, 13)
        Me.Labprompt.TabIndex = 1
        Me.Labprompt.Text = "Select Registration to Clone Details From:"
        '
        'CBreg
        '
        Me.CBreg.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBreg.FormattingEnabled = True
        Me.CBreg.Items.AddRange(New Object() {"g-abcd", "g-deft"})
        Me.CBreg.Location = New System.Drawing.Point(230, 31)
        Me.CBreg.Name = "CBreg"
        Me.CBreg.Size = New System.Drawing.Size(94, 21)
        Me.CBreg.TabIndex = 2
        '
        'ButCancel
        '
        Me.ButCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButCancel.Location = New System.Drawing.Point(343, 61)
        Me.ButCancel.Name = "ButCancel"
        Me.ButCancel.Size = New System.Drawing.Size(67, 28)
        Me.ButCancel.TabIndex = 3
        Me.ButCancel.Text = "Cancel"
        Me.ButCancel.UseVisualStyleBackColor = True
        '
        'LabMake
        '
        Me.LabMake.Location = New System.Drawing.Point(230, 69)
        Me.LabMake.Name = "LabMake"
        Me.LabMake.Size = New System.Drawing.Size(94, 13)
        Me.LabMake.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 104)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "New Registration:"
        '
        'TxtReg
        '
        Me.TxtReg.Location = New System.Drawing.Point(230, 101)
        Me.TxtReg.Name = "TxtReg"
        Me.TxtReg.Size = New System.Drawing.Size(94, 20)
        Me.TxtReg.TabIndex = 6
        '
        'CloneDlg
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButCancel
        Me.ClientSize = New System.Drawing.Size(422, 141)
        Me.Controls.Add(Me.TxtReg)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LabMake)
        Me.Controls.Add(Me.ButCancel)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.CBreg)
        Me.Controls.Add(Me.Labprompt)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(428, 166)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(428, 166)
        Me.Name = "CloneDlg"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Registration ?"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Labprompt As System.Windows.Forms.Label
    Friend WithEvents CBreg As System.Windows.Forms.ComboBox
    Friend WithEvents ButCancel As System.Windows.Forms.Button
    Friend WithEvents LabMake As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtReg As System.Windows.Forms.TextBox
End Class
