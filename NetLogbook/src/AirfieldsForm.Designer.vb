<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AirfieldsForm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AirfieldsForm))
        Me.CountLabel = New System.Windows.Forms.Label()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.AirfieldsGrid = New System.Windows.Forms.DataGridView()
        Me.HelpProvider = New System.Windows.Forms.HelpProvider()
        Me.GridContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectAllMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.AirfieldsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GridContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'CountLabel
        '
        Me.CountLabel.AutoSize = True
        Me.HelpProvider.SetHelpKeyword(Me.CountLabel, "Aeroports.html")
        Me.HelpProvider.SetHelpNavigator(Me.CountLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.CountLabel.Location = New System.Drawing.Point(24, 12)
        Me.CountLabel.Name = "CountLabel"
        Me.HelpProvider.SetShowHelp(Me.CountLabel, True)
        Me.CountLabel.Size = New System.Drawing.Size(0, 13)
        Me.CountLabel.TabIndex = 0
        '
        'CloseButton
        '
        Me.CloseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CloseButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.HelpProvider.SetHelpKeyword(Me.CloseButton, "Aeroports.html")
        Me.HelpProvider.SetHelpNavigator(Me.CloseButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.CloseButton.Location = New System.Drawing.Point(660, 8)
        Me.CloseButton.Name = "CloseButton"
        Me.HelpProvider.SetShowHelp(Me.CloseButton, True)
        Me.CloseButton.Size = New System.Drawing.Size(76, 24)
        Me.CloseButton.TabIndex = 1
        Me.CloseButton.Text = "&Sortir"
        '
        'AirfieldsGrid
        '
        Me.AirfieldsGrid.AllowUserToAddRows = False
        Me.AirfieldsGrid.AllowUserToDeleteRows = False
        Me.AirfieldsGrid.AllowUserToResizeRows = False
        Me.AirfieldsGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AirfieldsGrid.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.HelpProvider.SetHelpKeyword(Me.AirfieldsGrid, "Aeroports.html")
        Me.HelpProvider.SetHelpNavigator(Me.AirfieldsGrid, System.Windows.Forms.HelpNavigator.Topic)
        Me.AirfieldsGrid.Location = New System.Drawing.Point(20, 60)
        Me.AirfieldsGrid.Name = "AirfieldsGrid"
        Me.AirfieldsGrid.ReadOnly = True
        Me.AirfieldsGrid.RowHeadersVisible = False
        Me.AirfieldsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.HelpProvider.SetShowHelp(Me.AirfieldsGrid, True)
        Me.AirfieldsGrid.Size = New System.Drawing.Size(724, 322)
        Me.AirfieldsGrid.TabIndex = 6
        Me.AirfieldsGrid.Visible = False
        '
        'HelpProvider
        '
        Me.HelpProvider.HelpNamespace = "Logbook_Help.chm"
        '
        'GridContextMenu
        '
        Me.GridContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyMenuItem, Me.SelectAllMenuItem})
        Me.GridContextMenu.Name = "GridContextMenu"
        Me.GridContextMenu.Size = New System.Drawing.Size(177, 48)
        '
        'CopyMenuItem
        '
        Me.CopyMenuItem.Name = "CopyMenuItem"
        Me.CopyMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.CopyMenuItem.Text = "Copiar al porta paper"
        '
        'SelectAllMenuItem
        '
        Me.SelectAllMenuItem.Name = "SelectAllMenuItem"
        Me.SelectAllMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.SelectAllMenuItem.Text = "Selecciona tot"
        '
        'AirfieldsForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.CloseButton
        Me.ClientSize = New System.Drawing.Size(760, 395)
        Me.Controls.Add(Me.AirfieldsGrid)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.CountLabel)
        Me.HelpProvider.SetHelpKeyword(Me, "Aeroports.html")
        Me.HelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "AirfieldsForm"
        Me.HelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Aeroports visitats"
        CType(Me.AirfieldsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GridContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout

End Sub
    Friend WithEvents GridContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectAllMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider
    Private WithEvents BackgroundWorker1 As New System.ComponentModel.BackgroundWorker
    Private components As System.ComponentModel.IContainer
    Friend WithEvents CountLabel As System.Windows.Forms.Label
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents AirfieldsGrid As System.Windows.Forms.DataGridView
End Class
