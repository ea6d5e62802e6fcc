Partial Class LogPage
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents FGlogpage As System.Windows.Forms.DataGridView
    Private HelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents CopyGrid As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyAllDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents ButBack As System.Windows.Forms.Button
    Friend WithEvents ButFwd As System.Windows.Forms.Button
    Friend WithEvents CBmonth As System.Windows.Forms.ComboBox
    Friend WithEvents ButClose As System.Windows.Forms.Button
    Friend WithEvents NUDyear As System.Windows.Forms.NumericUpDown
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LogPage))
        Me.ButBack = New System.Windows.Forms.Button()
        Me.ButFwd = New System.Windows.Forms.Button()
        Me.CBmonth = New System.Windows.Forms.ComboBox()
        Me.ButClose = New System.Windows.Forms.Button()
        Me.NUDyear = New System.Windows.Forms.NumericUpDown()
        Me.FGlogpage = New System.Windows.Forms.DataGridView()
        Me.HelpProvider = New System.Windows.Forms.HelpProvider()
        Me.CopyGrid = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyAllDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.NUDyear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FGlogpage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CopyGrid.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButBack
        '
        Me.HelpProvider.SetHelpKeyword(Me.ButBack, "netlogbook_Form_LogPage.htm#LogPage_ButBack")
        Me.HelpProvider.SetHelpNavigator(Me.ButBack, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButBack.Location = New System.Drawing.Point(12, 12)
        Me.ButBack.Name = "ButBack"
        Me.HelpProvider.SetShowHelp(Me.ButBack, True)
        Me.ButBack.Size = New System.Drawing.Size(72, 24)
        Me.ButBack.TabIndex = 0
        Me.ButBack.Text = "Back"
        '
        'ButFwd
        '
        Me.HelpProvider.SetHelpKeyword(Me.ButFwd, "netlogbook_Form_LogPage.htm#LogPage_ButFwd")
        Me.HelpProvider.SetHelpNavigator(Me.ButFwd, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButFwd.Location = New System.Drawing.Point(280, 12)
        Me.ButFwd.Name = "ButFwd"
        Me.HelpProvider.SetShowHelp(Me.ButFwd, True)
        Me.ButFwd.Size = New System.Drawing.Size(72, 24)
        Me.ButFwd.TabIndex = 1
        Me.ButFwd.Text = "Forward"
        '
        'CBmonth
        '
        Me.CBmonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.HelpProvider.SetHelpKeyword(Me.CBmonth, "netlogbook_Form_LogPage.htm#LogPage_CBmonth")
        Me.HelpProvider.SetHelpNavigator(Me.CBmonth, System.Windows.Forms.HelpNavigator.Topic)
        Me.CBmonth.Items.AddRange(New Object() {"January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December"})
        Me.CBmonth.Location = New System.Drawing.Point(100, 12)
        Me.CBmonth.Name = "CBmonth"
        Me.HelpProvider.SetShowHelp(Me.CBmonth, True)
        Me.CBmonth.Size = New System.Drawing.Size(84, 21)
        Me.CBmonth.TabIndex = 2
        '
        'ButClose
        '
        Me.ButClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.HelpProvider.SetHelpKeyword(Me.ButClose, "netlogbook_Form_LogPage.htm#LogPage_ButClose")
        Me.HelpProvider.SetHelpNavigator(Me.ButClose, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButClose.Location = New System.Drawing.Point(612, 12)
        Me.ButClose.Name = "ButClose"
        Me.HelpProvider.SetShowHelp(Me.ButClose, True)
        Me.ButClose.Size = New System.Drawing.Size(72, 24)
        Me.ButClose.TabIndex = 4
        Me.ButClose.Text = "Close"
        '
        'NUDyear
        '
        Me.HelpProvider.SetHelpKeyword(Me.NUDyear, "netlogbook_Form_LogPage.htm#LogPage_NUDyear")
        Me.HelpProvider.SetHelpNavigator(Me.NUDyear, System.Windows.Forms.HelpNavigator.Topic)
        Me.NUDyear.Location = New System.Drawing.Point(200, 12)
        Me.NUDyear.Maximum = New Decimal(New Integer() {1900, 0, 0, 0})
        Me.NUDyear.Minimum = New Decimal(New Integer() {1900, 0, 0, 0})
        Me.NUDyear.Name = "NUDyear"
        Me.HelpProvider.SetShowHelp(Me.NUDyear, True)
        Me.NUDyear.Size = New System.Drawing.Size(64, 20)
        Me.NUDyear.TabIndex = 7
        Me.NUDyear.Value = New Decimal(New Integer() {1900, 0, 0, 0})
        '
        'FGlogpage
        '
        Me.FGlogpage.AllowUserToAddRows = False
        Me.FGlogpage.AllowUserToDeleteRows = False
        Me.FGlogpage.AllowUserToResizeRows = False
        Me.FGlogpage.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FGlogpage.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.FGlogpage.ColumnHeadersHeight = 40
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FGlogpage.DefaultCellStyle = DataGridViewCellStyle1
        Me.HelpProvider.SetHelpKeyword(Me.FGlogpage, "netlogbook_Form_LogPage.htm#LogPage_FGlogpage")
        Me.HelpProvider.SetHelpNavigator(Me.FGlogpage, System.Windows.Forms.HelpNavigator.Topic)
        Me.FGlogpage.Location = New System.Drawing.Point(13, 53)
        Me.FGlogpage.Name = "FGlogpage"
        Me.FGlogpage.ReadOnly = True
        Me.FGlogpage.RowHeadersVisible = False
        Me.HelpProvider.SetShowHelp(Me.FGlogpage, True)
        Me.FGlogpage.Size = New System.Drawing.Size(671, 264)
        Me.FGlogpage.TabIndex = 8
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
        'LogPage
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.ButClose
        Me.ClientSize = New System.Drawing.Size(700, 329)
        Me.Controls.Add(Me.FGlogpage)
        Me.Controls.Add(Me.NUDyear)
        Me.Controls.Add(Me.ButClose)
        Me.Controls.Add(Me.CBmonth)
        Me.Controls.Add(Me.ButFwd)
        Me.Controls.Add(Me.ButBack)
        Me.HelpProvider.SetHelpKeyword(Me, "netlogbook_Form_LogPage.htm")
        Me.HelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(464, 180)
        Me.Name = "LogPage"
        Me.HelpProvider.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Logbook Page"
        CType(Me.NUDyear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FGlogpage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CopyGrid.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
