<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DateFormatDialog
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CB_FormatSelector = New System.Windows.Forms.ComboBox()
        Me.LB_Output = New System.Windows.Forms.Label()
        Me.BTN_Cancel = New System.Windows.Forms.Button()
        Me.BTN_OK = New System.Windows.Forms.Button()
        Me.TB_new_format = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'CB_FormatSelector
        '
        Me.CB_FormatSelector.FormattingEnabled = True
        Me.CB_FormatSelector.Location = New System.Drawing.Point(29, 55)
        Me.CB_FormatSelector.Name = "CB_FormatSelector"
        Me.CB_FormatSelector.Size = New System.Drawing.Size(209, 21)
        Me.CB_FormatSelector.TabIndex = 0
        '
        'LB_Output
        '
        Me.LB_Output.AutoSize = True
        Me.LB_Output.Location = New System.Drawing.Point(26, 21)
        Me.LB_Output.Name = "LB_Output"
        Me.LB_Output.Size = New System.Drawing.Size(39, 13)
        Me.LB_Output.TabIndex = 1
        Me.LB_Output.Text = "Label1"
        '
        'BTN_Cancel
        '
        Me.BTN_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BTN_Cancel.Location = New System.Drawing.Point(29, 129)
        Me.BTN_Cancel.Name = "BTN_Cancel"
        Me.BTN_Cancel.Size = New System.Drawing.Size(92, 41)
        Me.BTN_Cancel.TabIndex = 2
        Me.BTN_Cancel.Text = "Cancella"
        Me.BTN_Cancel.UseVisualStyleBackColor = True
        '
        'BTN_OK
        '
        Me.BTN_OK.Location = New System.Drawing.Point(146, 128)
        Me.BTN_OK.Name = "BTN_OK"
        Me.BTN_OK.Size = New System.Drawing.Size(92, 41)
        Me.BTN_OK.TabIndex = 3
        Me.BTN_OK.Text = "Conferma"
        Me.BTN_OK.UseVisualStyleBackColor = True
        '
        'TB_new_format
        '
        Me.TB_new_format.Location = New System.Drawing.Point(29, 92)
        Me.TB_new_format.Name = "TB_new_format"
        Me.TB_new_format.Size = New System.Drawing.Size(209, 20)
        Me.TB_new_format.TabIndex = 4
        Me.TB_new_format.Visible = False
        '
        'DateFormat
        '
        Me.AcceptButton = Me.BTN_OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BTN_Cancel
        Me.ClientSize = New System.Drawing.Size(261, 191)
        Me.ControlBox = False
        Me.Controls.Add(Me.TB_new_format)
        Me.Controls.Add(Me.BTN_OK)
        Me.Controls.Add(Me.BTN_Cancel)
        Me.Controls.Add(Me.LB_Output)
        Me.Controls.Add(Me.CB_FormatSelector)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "DateFormat"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CB_FormatSelector As System.Windows.Forms.ComboBox
    Friend WithEvents LB_Output As System.Windows.Forms.Label
    Friend WithEvents BTN_Cancel As System.Windows.Forms.Button
    Friend WithEvents BTN_OK As System.Windows.Forms.Button
    Friend WithEvents TB_new_format As System.Windows.Forms.TextBox
End Class
