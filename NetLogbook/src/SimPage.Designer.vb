<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SimPage
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents ButClose As System.Windows.Forms.Button
    Friend WithEvents FGSimPage As System.Windows.Forms.DataGridView

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SimPage))
        Me.ButClose = New System.Windows.Forms.Button
        Me.FGSimPage = New System.Windows.Forms.DataGridView
        Me.HelpProvider = New System.Windows.Forms.HelpProvider
        Me.CopyGrid = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyAllDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        CType(Me.FGSimPage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CopyGrid.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButClose
        '
        Me.ButClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.HelpProvider.SetHelpKeyword(Me.ButClose, "netlogbook_Form_SimPage.htm#SimPage_ButClose")
        Me.HelpProvider.SetHelpNavigator(Me.ButClose, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButClose.Location = New System.Drawing.Point(414, 310)
        Me.ButClose.Name = "ButClose"
        Me.HelpProvider.SetShowHelp(Me.ButClose, True)
        Me.ButClose.Size = New System.Drawing.Size(80, 24)
        Me.ButClose.TabIndex = 0
        Me.ButClose.Text = "Close"
        '
        'FGSimPage
        '
        Me.FGSimPage.AllowUserToAddRows = False
        Me.FGSimPage.AllowUserToDeleteRows = False
        Me.FGSimPage.AllowUserToResizeRows = False
        Me.FGSimPage.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HelpProvider.SetHelpKeyword(Me.FGSimPage, "netlogbook_Form_SimPage.htm#SimPage_FGSimPage")
        Me.HelpProvider.SetHelpNavigator(Me.FGSimPage, System.Windows.Forms.HelpNavigator.Topic)
        Me.FGSimPage.Location = New System.Drawing.Point(8, 16)
        Me.FGSimPage.Name = "FGSimPage"
        Me.FGSimPage.ReadOnly = True
        Me.FGSimPage.RowHeadersVisible = False
        Me.FGSimPage.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.HelpProvider.SetShowHelp(Me.FGSimPage, True)
        Me.FGSimPage.Size = New System.Drawing.Size(494, 274)
        Me.FGSimPage.TabIndex = 1
        '
        'HelpProvider
        '
        Me.HelpProvider.HelpNamespace = "Swift-E-Logbook.chm"
        '
        'CopyGrid
        '
        Me.CopyGrid.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.CopyAllDataToolStripMenuItem})
        Me.CopyGrid.Name = "CopyGrid"
        Me.CopyGrid.Size = New System.Drawing.Size(177, 48)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(176, 22)
        Me.ToolStripMenuItem1.Text = "Copy Selected Data"
        '
        'CopyAllDataToolStripMenuItem
        '
        Me.CopyAllDataToolStripMenuItem.Name = "CopyAllDataToolStripMenuItem"
        Me.CopyAllDataToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.CopyAllDataToolStripMenuItem.Text = "Copy All Data"
        '
        'SimPage
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.ButClose
        Me.ClientSize = New System.Drawing.Size(514, 339)
        Me.Controls.Add(Me.FGSimPage)
        Me.Controls.Add(Me.ButClose)
        Me.HelpProvider.SetHelpKeyword(Me, "netlogbook_Form_SimPage.htm")
        Me.HelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(340, 280)
        Me.Name = "SimPage"
        Me.HelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Simulator Page"
        CType(Me.FGSimPage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CopyGrid.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents CopyGrid As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyAllDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
