Partial Class ReportForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Private components As System.ComponentModel.IContainer
    Friend WithEvents RefreshButton As System.Windows.Forms.Button
    Friend WithEvents ShadowGrid As System.Windows.Forms.DataGridView
    Friend WithEvents MainGrid As System.Windows.Forms.DataGridView
    Friend WithEvents SubPeriodLabel As System.Windows.Forms.Label
    Friend WithEvents PeriodLabel As System.Windows.Forms.Label
    Friend WithEvents SubPeriodBox As System.Windows.Forms.ComboBox
    Friend WithEvents MonthBox As System.Windows.Forms.ComboBox
    Friend WithEvents YearBox As System.Windows.Forms.ComboBox
    Friend WithEvents MonthLabel As System.Windows.Forms.Label
    Friend WithEvents ViewModeBox As System.Windows.Forms.ComboBox
    Friend WithEvents RangeBox As System.Windows.Forms.ComboBox
    Friend WithEvents DayBox As System.Windows.Forms.ComboBox
    Friend WithEvents DayLabel As System.Windows.Forms.Label
    Friend WithEvents HeaderPanel As System.Windows.Forms.Panel

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    '''<summary>
    '''Required method for Designer support - do not modify
    '''the contents of this method with the code editor.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportForm))
        Me.ShadowGrid = New System.Windows.Forms.DataGridView
        Me.RefreshButton = New System.Windows.Forms.Button
        Me.SubPeriodLabel = New System.Windows.Forms.Label
        Me.MonthLabel = New System.Windows.Forms.Label
        Me.PeriodLabel = New System.Windows.Forms.Label
        Me.SubPeriodBox = New System.Windows.Forms.ComboBox
        Me.MonthBox = New System.Windows.Forms.ComboBox
        Me.YearBox = New System.Windows.Forms.ComboBox
        Me.ViewModeBox = New System.Windows.Forms.ComboBox
        Me.RangeBox = New System.Windows.Forms.ComboBox
        Me.DayBox = New System.Windows.Forms.ComboBox
        Me.DayLabel = New System.Windows.Forms.Label
        Me.CloseButton = New System.Windows.Forms.Button
        Me.MainGrid = New System.Windows.Forms.DataGridView
        Me.HeaderPanel = New System.Windows.Forms.Panel
        Me.HelpProvider = New System.Windows.Forms.HelpProvider
        CType(Me.ShadowGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ShadowGrid
        '
        Me.ShadowGrid.Location = New System.Drawing.Point(16, 260)
        Me.ShadowGrid.Name = "ShadowGrid"
        Me.ShadowGrid.Size = New System.Drawing.Size(607, 215)
        Me.ShadowGrid.TabIndex = 2
        Me.ShadowGrid.Visible = False
        '
        'RefreshButton
        '
        Me.RefreshButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RefreshButton.Location = New System.Drawing.Point(416, 595)
        Me.RefreshButton.Name = "RefreshButton"
        Me.RefreshButton.Size = New System.Drawing.Size(88, 32)
        Me.RefreshButton.TabIndex = 2
        Me.RefreshButton.Text = "Print"
        '
        'SubPeriodLabel
        '
        Me.SubPeriodLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SubPeriodLabel.Location = New System.Drawing.Point(248, 582)
        Me.SubPeriodLabel.Name = "SubPeriodLabel"
        Me.SubPeriodLabel.Size = New System.Drawing.Size(96, 16)
        Me.SubPeriodLabel.TabIndex = 22
        Me.SubPeriodLabel.Text = "Day"
        '
        'MonthLabel
        '
        Me.MonthLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MonthLabel.Location = New System.Drawing.Point(144, 582)
        Me.MonthLabel.Name = "MonthLabel"
        Me.MonthLabel.Size = New System.Drawing.Size(96, 16)
        Me.MonthLabel.TabIndex = 21
        Me.MonthLabel.Text = "From"
        '
        'PeriodLabel
        '
        Me.PeriodLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PeriodLabel.Location = New System.Drawing.Point(32, 582)
        Me.PeriodLabel.Name = "PeriodLabel"
        Me.PeriodLabel.Size = New System.Drawing.Size(96, 16)
        Me.PeriodLabel.TabIndex = 20
        Me.PeriodLabel.Text = "Financial Year From"
        '
        'SubPeriodBox
        '
        Me.SubPeriodBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SubPeriodBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SubPeriodBox.Location = New System.Drawing.Point(248, 606)
        Me.SubPeriodBox.Name = "SubPeriodBox"
        Me.SubPeriodBox.Size = New System.Drawing.Size(84, 21)
        Me.SubPeriodBox.TabIndex = 19
        '
        'MonthBox
        '
        Me.MonthBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MonthBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MonthBox.Location = New System.Drawing.Point(136, 606)
        Me.MonthBox.Name = "MonthBox"
        Me.MonthBox.Size = New System.Drawing.Size(84, 21)
        Me.MonthBox.TabIndex = 18
        '
        'YearBox
        '
        Me.YearBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.YearBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.YearBox.Location = New System.Drawing.Point(24, 606)
        Me.YearBox.Name = "YearBox"
        Me.YearBox.Size = New System.Drawing.Size(84, 21)
        Me.YearBox.TabIndex = 17
        '
        'ViewModeBox
        '
        Me.ViewModeBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ViewModeBox.Items.AddRange(New Object() {"Calendar Year", "Financial Year", "Date Period"})
        Me.ViewModeBox.Location = New System.Drawing.Point(16, 8)
        Me.ViewModeBox.Name = "ViewModeBox"
        Me.ViewModeBox.Size = New System.Drawing.Size(100, 21)
        Me.ViewModeBox.TabIndex = 23
        '
        'RangeBox
        '
        Me.RangeBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RangeBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.RangeBox.Items.AddRange(New Object() {"(Last Entry)", "(First Entry)"})
        Me.RangeBox.Location = New System.Drawing.Point(517, 8)
        Me.RangeBox.Name = "RangeBox"
        Me.RangeBox.Size = New System.Drawing.Size(104, 21)
        Me.RangeBox.TabIndex = 24
        '
        'DayBox
        '
        Me.DayBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DayBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DayBox.Location = New System.Drawing.Point(24, 606)
        Me.DayBox.Name = "DayBox"
        Me.DayBox.Size = New System.Drawing.Size(84, 21)
        Me.DayBox.TabIndex = 26
        Me.DayBox.Visible = False
        '
        'DayLabel
        '
        Me.DayLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DayLabel.Location = New System.Drawing.Point(24, 582)
        Me.DayLabel.Name = "DayLabel"
        Me.DayLabel.Size = New System.Drawing.Size(84, 16)
        Me.DayLabel.TabIndex = 25
        Me.DayLabel.Text = "Simulator"
        Me.DayLabel.Visible = False
        '
        'CloseButton
        '
        Me.CloseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CloseButton.Location = New System.Drawing.Point(533, 595)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(88, 32)
        Me.CloseButton.TabIndex = 27
        Me.CloseButton.Text = "Cancel"
        '
        'MainGrid
        '
        Me.MainGrid.AllowUserToAddRows = False
        Me.MainGrid.AllowUserToDeleteRows = False
        Me.MainGrid.AllowUserToResizeRows = False
        Me.MainGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MainGrid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.MainGrid.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.MainGrid.Location = New System.Drawing.Point(14, 295)
        Me.MainGrid.MultiSelect = False
        Me.MainGrid.Name = "MainGrid"
        Me.MainGrid.ReadOnly = True
        Me.MainGrid.RowHeadersVisible = False
        Me.MainGrid.ShowCellErrors = False
        Me.MainGrid.ShowEditingIcon = False
        Me.MainGrid.ShowRowErrors = False
        Me.MainGrid.Size = New System.Drawing.Size(607, 269)
        Me.MainGrid.TabIndex = 2
        '
        'HeaderPanel
        '
        Me.HeaderPanel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HeaderPanel.BackColor = System.Drawing.Color.White
        Me.HeaderPanel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.HeaderPanel.Location = New System.Drawing.Point(16, 50)
        Me.HeaderPanel.Name = "HeaderPanel"
        Me.HeaderPanel.Padding = New System.Windows.Forms.Padding(0, 0, 100, 100)
        Me.HeaderPanel.Size = New System.Drawing.Size(607, 239)
        Me.HeaderPanel.TabIndex = 29
        '
        'HelpProvider
        '
        Me.HelpProvider.HelpNamespace = "eLogbook.chm"
        '
        'ReportForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(637, 635)
        Me.Controls.Add(Me.HeaderPanel)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.DayBox)
        Me.Controls.Add(Me.DayLabel)
        Me.Controls.Add(Me.RangeBox)
        Me.Controls.Add(Me.ViewModeBox)
        Me.Controls.Add(Me.SubPeriodLabel)
        Me.Controls.Add(Me.MonthLabel)
        Me.Controls.Add(Me.PeriodLabel)
        Me.Controls.Add(Me.SubPeriodBox)
        Me.Controls.Add(Me.MonthBox)
        Me.Controls.Add(Me.YearBox)
        Me.Controls.Add(Me.RefreshButton)
        Me.Controls.Add(Me.MainGrid)
        Me.Controls.Add(Me.ShadowGrid)
        Me.HelpProvider.SetHelpKeyword(Me, "elogbook.hlp.htm#toc4")
        Me.HelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(600, 450)
        Me.Name = "ReportForm"
        Me.HelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "ReportForm"
        CType(Me.ShadowGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
