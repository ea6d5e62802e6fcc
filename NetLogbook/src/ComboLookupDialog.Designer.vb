<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ComboLookupDialog
    Inherits System.Windows.Forms.Form

'Form reemplaza a Dispose para limpiar la lista de componentes.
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

'Requerido por el Diseñador de Windows Forms
Private components As System.ComponentModel.IContainer

'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
'Se puede modificar usando el Diseñador de Windows Forms.  
'No lo modifique con el editor de código.
<System.Diagnostics.DebuggerStepThrough()> _
Private Sub InitializeComponent()
        Me.Btn_Accept = New System.Windows.Forms.Button()
        Me.Lbl_Prompt = New System.Windows.Forms.Label()
        Me.Cbo_First = New WildCombo.EasyCompletionComboBox()
        Me.Btn_Cancel = New System.Windows.Forms.Button()
        Me.Lbl_First = New System.Windows.Forms.Label()
        Me.Lbl_Second = New System.Windows.Forms.Label()
        Me.Txt_Second = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'Btn_Accept
        '
        Me.Btn_Accept.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Btn_Accept.Location = New System.Drawing.Point(333, 94)
        Me.Btn_Accept.Name = "Btn_Accept"
        Me.Btn_Accept.Size = New System.Drawing.Size(67, 28)
        Me.Btn_Accept.TabIndex = 0
        Me.Btn_Accept.Text = "OK"
        '
        'Lbl_Prompt
        '
        Me.Lbl_Prompt.AutoSize = True
        Me.Lbl_Prompt.Location = New System.Drawing.Point(10, 34)
        Me.Lbl_Prompt.Name = "Lbl_Prompt"
        Me.Lbl_Prompt.Size = New System.Drawing.Size(202, 13)
        Me.Lbl_Prompt.TabIndex = 1
        Me.Lbl_Prompt.Text = "Unknown Text. Enter it in the 2nd column."
        '
        'Cbo_First
        '
        Me.Cbo_First.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cbo_First.Location = New System.Drawing.Point(218, 31)
        Me.Cbo_First.MatchingMethod = WildCombo.StringMatchingMethod.UseWildcards
        Me.Cbo_First.Name = "Cbo_First"
        Me.Cbo_First.Size = New System.Drawing.Size(94, 23)
        Me.Cbo_First.TabIndex = 2
        '
        'Btn_Cancel
        '
        Me.Btn_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btn_Cancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Btn_Cancel.Location = New System.Drawing.Point(333, 61)
        Me.Btn_Cancel.Name = "Btn_Cancel"
        Me.Btn_Cancel.Size = New System.Drawing.Size(67, 28)
        Me.Btn_Cancel.TabIndex = 3
        Me.Btn_Cancel.Text = "Cancel"
        Me.Btn_Cancel.UseVisualStyleBackColor = True
        '
        'Lbl_First
        '
        Me.Lbl_First.Location = New System.Drawing.Point(230, 69)
        Me.Lbl_First.Name = "Lbl_First"
        Me.Lbl_First.Size = New System.Drawing.Size(94, 13)
        Me.Lbl_First.TabIndex = 4
        '
        'Lbl_Second
        '
        Me.Lbl_Second.AutoSize = True
        Me.Lbl_Second.Location = New System.Drawing.Point(12, 98)
        Me.Lbl_Second.Name = "Lbl_Second"
        Me.Lbl_Second.Size = New System.Drawing.Size(91, 13)
        Me.Lbl_Second.TabIndex = 5
        Me.Lbl_Second.Text = "Corresponding:"
        '
        'Txt_Second
        '
        Me.Txt_Second.Location = New System.Drawing.Point(218, 95)
        Me.Txt_Second.Name = "Txt_Second"
        Me.Txt_Second.Size = New System.Drawing.Size(94, 20)
        Me.Txt_Second.TabIndex = 6
        '
        'MapWaypointNotFound
        '
        Me.AcceptButton = Me.Btn_Accept
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Btn_Cancel
        Me.ClientSize = New System.Drawing.Size(412, 141)
        Me.Controls.Add(Me.Txt_Second)
        Me.Controls.Add(Me.Lbl_Second)
        Me.Controls.Add(Me.Lbl_First)
        Me.Controls.Add(Me.Btn_Cancel)
        Me.Controls.Add(Me.Btn_Accept)
        Me.Controls.Add(Me.Cbo_First)
        Me.Controls.Add(Me.Lbl_Prompt)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(428, 180)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(428, 180)
        Me.Name = "MapWaypointNotFound"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Waypoint Not Found"
        Me.ResumeLayout(False)
        Me.PerformLayout()

End Sub

Friend WithEvents Btn_Accept As System.Windows.Forms.Button
Friend WithEvents Lbl_Prompt As System.Windows.Forms.Label
Friend WithEvents Btn_Cancel As System.Windows.Forms.Button
Friend WithEvents Lbl_First As System.Windows.Forms.Label
Friend WithEvents Lbl_Second As System.Windows.Forms.Label
Friend WithEvents Txt_Second As System.Windows.Forms.TextBox
Friend WithEvents Cbo_First As WildCombo.EasyCompletionComboBox

End Class
