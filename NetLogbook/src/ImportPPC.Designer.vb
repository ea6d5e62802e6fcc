<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ImportPPC
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ImportPPC))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Listflts = New System.Windows.Forms.ListBox()
        Me.ButImport = New System.Windows.Forms.Button()
        Me.ButRemove = New System.Windows.Forms.Button()
        Me.HelpProvider = New System.Windows.Forms.HelpProvider()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(138, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Connect Pocket PC Device"
        '
        'Listflts
        '
        Me.Listflts.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Listflts.FormattingEnabled = True
        Me.Listflts.Location = New System.Drawing.Point(12, 48)
        Me.Listflts.Name = "Listflts"
        Me.Listflts.Size = New System.Drawing.Size(254, 95)
        Me.Listflts.TabIndex = 1
        '
        'ButImport
        '
        Me.ButImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButImport.Enabled = False
        Me.ButImport.Location = New System.Drawing.Point(284, 50)
        Me.ButImport.Name = "ButImport"
        Me.ButImport.Size = New System.Drawing.Size(113, 39)
        Me.ButImport.TabIndex = 2
        Me.ButImport.Text = "Import Flight"
        Me.ButImport.UseVisualStyleBackColor = True
        '
        'ButRemove
        '
        Me.ButRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButRemove.Enabled = False
        Me.ButRemove.Location = New System.Drawing.Point(284, 103)
        Me.ButRemove.Name = "ButRemove"
        Me.ButRemove.Size = New System.Drawing.Size(113, 39)
        Me.ButRemove.TabIndex = 3
        Me.ButRemove.Text = "Remove From Device"
        Me.ButRemove.UseVisualStyleBackColor = True
        '
        'HelpProvider
        '
        Me.HelpProvider.HelpNamespace = "Swift-E-Logbook.chm"
        '
        'ImportPPC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(409, 167)
        Me.Controls.Add(Me.ButRemove)
        Me.Controls.Add(Me.ButImport)
        Me.Controls.Add(Me.Listflts)
        Me.Controls.Add(Me.Label1)
        Me.HelpProvider.SetHelpKeyword(Me, "NetLogbook_ImportPPC.htm")
        Me.HelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(417, 194)
        Me.Name = "ImportPPC"
        Me.HelpProvider.SetShowHelp(Me, True)
        Me.Text = "Import from Pocket PC"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Listflts As System.Windows.Forms.ListBox
    Friend WithEvents ButImport As System.Windows.Forms.Button
    Friend WithEvents ButRemove As System.Windows.Forms.Button
    Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider
End Class
