<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ResultGridForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Required designer variable.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents ResultGrid As System.Windows.Forms.DataGridView
    Friend WithEvents GridContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectAllMenuItem As System.Windows.Forms.ToolStripMenuItem
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ResultGridForm))
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.ResultGrid = New System.Windows.Forms.DataGridView()
        Me.HelpProvider = New System.Windows.Forms.HelpProvider()
        Me.GridContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectAllMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.ResultGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GridContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'CloseButton
        '
        Me.CloseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CloseButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.HelpProvider.SetHelpKeyword(Me.CloseButton, "SimulatorsInUse.htm#Simulators_ClosingForm")
        Me.HelpProvider.SetHelpNavigator(Me.CloseButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.CloseButton.Location = New System.Drawing.Point(414, 310)
        Me.CloseButton.Name = "OKButton"
        Me.HelpProvider.SetShowHelp(Me.CloseButton, True)
        Me.CloseButton.Size = New System.Drawing.Size(80, 24)
        Me.CloseButton.TabIndex = 0
        Me.CloseButton.Text = "Close"
        '
        'ResultGrid
        '
        Me.ResultGrid.AllowUserToAddRows = False
        Me.ResultGrid.AllowUserToDeleteRows = False
        Me.ResultGrid.AllowUserToResizeRows = False
        Me.ResultGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                        Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HelpProvider.SetHelpKeyword(Me.ResultGrid, "SimulatorsInUse.htm#Simulators_Present")
        Me.HelpProvider.SetHelpNavigator(Me.ResultGrid, System.Windows.Forms.HelpNavigator.Topic)
        Me.ResultGrid.Location = New System.Drawing.Point(8, 16)
        Me.ResultGrid.Name = "dgv"
        Me.ResultGrid.ReadOnly = True
        Me.ResultGrid.RowHeadersVisible = False
        Me.ResultGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.HelpProvider.SetShowHelp(Me.ResultGrid, True)
        Me.ResultGrid.Size = New System.Drawing.Size(494, 274)
        Me.ResultGrid.TabIndex = 1
        '
        'HelpProvider
        '
        Me.HelpProvider.HelpNamespace = "Help\SwiftE_Help.htm"
        '
        'GridContextMenu
        '
        Me.GridContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyMenuItem, Me.SelectAllMenuItem})
        Me.GridContextMenu.Name = "ContextMenuStrip1"
        Me.GridContextMenu.Size = New System.Drawing.Size(177, 48)
        '
        'CopyMenuItem
        '
        Me.CopyMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.CopyMenuItem.Text = "Copy selected cell"
        '
        'SelectAllMenuItem
        '
        Me.SelectAllMenuItem.Name = "CopyAllToolStripMenuItem"
        Me.SelectAllMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.SelectAllMenuItem.Text = "Copy All"
        '
        'ResultGridForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.CloseButton
        Me.ClientSize = New System.Drawing.Size(514, 339)
        Me.Controls.Add(Me.ResultGrid)
        Me.Controls.Add(Me.CloseButton)
        Me.HelpProvider.SetHelpKeyword(Me, "SimulatorsInUse.htm#Simulators_Present")
        Me.HelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(340, 280)
        Me.Name = "SimulatorsInUseForm"
        Me.HelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Simulators Seen in Use"
        CType(Me.ResultGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GridContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
