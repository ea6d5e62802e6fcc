Partial Class MonthlyReportForm
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MonthlyReportForm))
        Me.PreviousButton = New System.Windows.Forms.Button
        Me.NextButton = New System.Windows.Forms.Button
        Me.MonthComboBox = New System.Windows.Forms.ComboBox
        Me.CloseButton = New System.Windows.Forms.Button
        Me.YearUpDown = New System.Windows.Forms.NumericUpDown
        Me.ReportGrid = New System.Windows.Forms.DataGridView
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.GridContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SelectAllMenuItem = New System.Windows.Forms.ToolStripMenuItem
        CType(Me.YearUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GridContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'PreviousButton
        '
        Me.HelpProvider1.SetHelpKeyword(Me.PreviousButton, "OK.HelpKeyword")
        Me.HelpProvider1.SetHelpNavigator(Me.PreviousButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.PreviousButton.Location = New System.Drawing.Point(12, 12)
        Me.PreviousButton.Name = "OK"
        Me.HelpProvider1.SetShowHelp(Me.PreviousButton, True)
        Me.PreviousButton.Size = New System.Drawing.Size(72, 24)
        Me.PreviousButton.TabIndex = 0
        Me.PreviousButton.Text = "Previous"
        '
        'NextButton
        '
        Me.HelpProvider1.SetHelpKeyword(Me.NextButton, "Cancel.HelpKeyword")
        Me.HelpProvider1.SetHelpNavigator(Me.NextButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.NextButton.Location = New System.Drawing.Point(280, 12)
        Me.NextButton.Name = "Cancel"
        Me.HelpProvider1.SetShowHelp(Me.NextButton, True)
        Me.NextButton.Size = New System.Drawing.Size(72, 24)
        Me.NextButton.TabIndex = 1
        Me.NextButton.Text = "Next"
        '
        'MonthComboBox
        '
        Me.MonthComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.HelpProvider1.SetHelpKeyword(Me.MonthComboBox, "MonthComboBox.HelpKeyword")
        Me.HelpProvider1.SetHelpNavigator(Me.MonthComboBox, System.Windows.Forms.HelpNavigator.Topic)
        Me.MonthComboBox.Items.AddRange(New Object() {"January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December"})
        Me.MonthComboBox.Location = New System.Drawing.Point(100, 12)
        Me.MonthComboBox.Name = "MonthComboBox"
        Me.HelpProvider1.SetShowHelp(Me.MonthComboBox, True)
        Me.MonthComboBox.Size = New System.Drawing.Size(84, 21)
        Me.MonthComboBox.TabIndex = 2
        '
        'CloseButton
        '
        Me.CloseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CloseButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.HelpProvider1.SetHelpKeyword(Me.CloseButton, "CloseButton.HelpKeyword")
        Me.HelpProvider1.SetHelpNavigator(Me.CloseButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.CloseButton.Location = New System.Drawing.Point(612, 12)
        Me.CloseButton.Name = "CloseButton"
        Me.HelpProvider1.SetShowHelp(Me.CloseButton, True)
        Me.CloseButton.Size = New System.Drawing.Size(72, 24)
        Me.CloseButton.TabIndex = 4
        Me.CloseButton.Text = "Close"
        '
        'YearUpDown
        '
        Me.HelpProvider1.SetHelpKeyword(Me.YearUpDown, "NumericUpDown1.HelpKeyword")
        Me.HelpProvider1.SetHelpNavigator(Me.YearUpDown, System.Windows.Forms.HelpNavigator.Topic)
        Me.YearUpDown.Location = New System.Drawing.Point(200, 12)
        Me.YearUpDown.Maximum = New Decimal(New Integer() {1900, 0, 0, 0})
        Me.YearUpDown.Minimum = New Decimal(New Integer() {1900, 0, 0, 0})
        Me.YearUpDown.Name = "NumericUpDown1"
        Me.HelpProvider1.SetShowHelp(Me.YearUpDown, True)
        Me.YearUpDown.Size = New System.Drawing.Size(64, 20)
        Me.YearUpDown.TabIndex = 7
        Me.YearUpDown.Value = New Decimal(New Integer() {1900, 0, 0, 0})
        '
        'ReportGrid
        '
        Me.ReportGrid.AllowUserToAddRows = False
        Me.ReportGrid.AllowUserToDeleteRows = False
        Me.ReportGrid.AllowUserToResizeRows = False
        Me.ReportGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ReportGrid.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.ReportGrid.ColumnHeadersHeight = 40
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ReportGrid.DefaultCellStyle = DataGridViewCellStyle1
        Me.HelpProvider1.SetHelpKeyword(Me.ReportGrid, "ReportGrid.HelpKeyword")
        Me.HelpProvider1.SetHelpNavigator(Me.ReportGrid, System.Windows.Forms.HelpNavigator.Topic)
        Me.ReportGrid.Location = New System.Drawing.Point(13, 53)
        Me.ReportGrid.Name = "ReportGrid"
        Me.ReportGrid.ReadOnly = True
        Me.ReportGrid.RowHeadersVisible = False
        Me.HelpProvider1.SetShowHelp(Me.ReportGrid, True)
        Me.ReportGrid.Size = New System.Drawing.Size(671, 264)
        Me.ReportGrid.TabIndex = 8
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "Help\SwiftELogbook.chm"
        '
        'GridContextMenu
        '
        Me.GridContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyMenuItem, Me.SelectAllMenuItem})
        Me.GridContextMenu.Name = "GridContextMenu"
        Me.GridContextMenu.Size = New System.Drawing.Size(177, 48)
        '
        'CopyMenuItem
        '
        Me.CopyMenuItem.Name = "CopyTableToClipboardToolStripMenuItem"
        Me.CopyMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.CopyMenuItem.Text = "Copy table to clipboard"
        '
        'SelectAllMenuItem
        '
        Me.SelectAllMenuItem.Name = "SelectAllToolStripMenuItem"
        Me.SelectAllMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.SelectAllMenuItem.Text = "Select all and copy table"
        '
        'FrmLogPage
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.CloseButton
        Me.ClientSize = New System.Drawing.Size(700, 329)
        Me.Controls.Add(Me.ReportGrid)
        Me.Controls.Add(Me.YearUpDown)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.MonthComboBox)
        Me.Controls.Add(Me.NextButton)
        Me.Controls.Add(Me.PreviousButton)
        Me.HelpProvider1.SetHelpKeyword(Me, "$this.HelpKeyword")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(464, 180)
        Me.Name = "FrmLogPage"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Monthly log page"
        CType(Me.YearUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GridContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PreviousButton As System.Windows.Forms.Button
    Friend WithEvents NextButton As System.Windows.Forms.Button
    Friend WithEvents MonthComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents YearUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents ReportGrid As System.Windows.Forms.DataGridView
    Private HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents GridContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectAllMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
