<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DutyForm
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
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DutyForm))
        Me.DetailsButton = New System.Windows.Forms.Button
        Me.LocationDialog = New System.Windows.Forms.OpenFileDialog
        Me.DutyGrid = New System.Windows.Forms.DataGridView
        Me.IndexColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.StartDateColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.StartTimeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EndTimeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ShiftColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BreakColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DepartureColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NightColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.WeekendColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TotalHoursColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RefreshButton = New System.Windows.Forms.Button
        Me.CloseButton = New System.Windows.Forms.Button
        Me.HelpProvider = New System.Windows.Forms.HelpProvider
        Me.RefreshTimer = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.SummaryGroup = New System.Windows.Forms.GroupBox
        Me.SummaryLabel = New System.Windows.Forms.Label
        Me.HiddenRowColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DateColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TimeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OwnerColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.HoursColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.StatusColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NoteColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FlagColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TotalColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LastColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.DutyGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SummaryGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'DetailsButton
        '
        Me.DetailsButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.HelpProvider.SetHelpKeyword(Me.DetailsButton, "FastXXX.chm::/hlp/Intro.htm")
        Me.HelpProvider.SetHelpNavigator(Me.DetailsButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.DetailsButton.Location = New System.Drawing.Point(23, 345)
        Me.DetailsButton.Name = "btmBuildDays"
        Me.HelpProvider.SetShowHelp(Me.DetailsButton, True)
        Me.DetailsButton.Size = New System.Drawing.Size(85, 34)
        Me.DetailsButton.TabIndex = 1
        Me.DetailsButton.Text = "Build Days"
        Me.DetailsButton.UseVisualStyleBackColor = True
        '
        'LocationDialog
        '
        Me.LocationDialog.FileName = "SchedDef.mdb"
        '
        'DutyGrid
        '
        Me.DutyGrid.AllowUserToAddRows = False
        Me.DutyGrid.AllowUserToDeleteRows = False
        Me.DutyGrid.AllowUserToResizeRows = False
        Me.DutyGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DutyGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DutyGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DutyGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IndexColumn, Me.StartDateColumn, Me.StartTimeColumn, Me.EndTimeColumn, Me.ShiftColumn, Me.BreakColumn, Me.DepartureColumn, Me.NightColumn, Me.WeekendColumn, Me.TotalHoursColumn})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DutyGrid.DefaultCellStyle = DataGridViewCellStyle2
        Me.HelpProvider.SetHelpKeyword(Me.DutyGrid, "FastXXX.chm::/hlp/Intro.htm")
        Me.HelpProvider.SetHelpNavigator(Me.DutyGrid, System.Windows.Forms.HelpNavigator.Topic)
        Me.DutyGrid.Location = New System.Drawing.Point(23, 12)
        Me.DutyGrid.Name = "dgvSchedule"
        Me.DutyGrid.RowHeadersVisible = False
        Me.HelpProvider.SetShowHelp(Me.DutyGrid, True)
        Me.DutyGrid.Size = New System.Drawing.Size(680, 291)
        Me.DutyGrid.TabIndex = 0
        '
        'IndexColumn
        '
        Me.IndexColumn.HeaderText = "ID"
        Me.IndexColumn.Name = "colSchedID"
        Me.IndexColumn.Visible = False
        '
        'StartDateColumn
        '
        Me.StartDateColumn.HeaderText = "Date Z"
        Me.StartDateColumn.Name = "colSchedDate"
        Me.StartDateColumn.Width = 80
        '
        'StartTimeColumn
        '
        Me.StartTimeColumn.HeaderText = "Day"
        Me.StartTimeColumn.Name = "colSchedDay"
        Me.StartTimeColumn.Width = 60
        '
        'EndTimeColumn
        '
        Me.EndTimeColumn.HeaderText = "Duty"
        Me.EndTimeColumn.Name = "colSchedGivenTime"
        Me.EndTimeColumn.Width = 60
        '
        'ShiftColumn
        '
        Me.ShiftColumn.HeaderText = "Code"
        Me.ShiftColumn.Name = "colSchedCode"
        Me.ShiftColumn.Width = 70
        '
        'BreakColumn
        '
        Me.BreakColumn.HeaderText = "DutyTime"
        Me.BreakColumn.Name = "colSchedFlight"
        Me.BreakColumn.Width = 60
        '
        'DepartureColumn
        '
        Me.DepartureColumn.HeaderText = "DEP"
        Me.DepartureColumn.Name = "colSchedDEP"
        Me.DepartureColumn.Width = 66
        '
        'NightColumn
        '
        Me.NightColumn.HeaderText = "DEPZ"
        Me.NightColumn.Name = "colSchedDEPUTC"
        Me.NightColumn.Width = 66
        '
        'WeekendColumn
        '
        Me.WeekendColumn.HeaderText = "ARR"
        Me.WeekendColumn.Name = "colSchedARR"
        Me.WeekendColumn.Width = 66
        '
        'TotalHoursColumn
        '
        Me.TotalHoursColumn.HeaderText = "ARRZ"
        Me.TotalHoursColumn.Name = "colSchedARRUTC"
        '
        'RefreshButton
        '
        Me.RefreshButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HelpProvider.SetHelpKeyword(Me.RefreshButton, "FastXXX.chm::/hlp/Intro.htm")
        Me.HelpProvider.SetHelpNavigator(Me.RefreshButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.RefreshButton.Location = New System.Drawing.Point(513, 345)
        Me.RefreshButton.Name = "btnCancelFrt"
        Me.HelpProvider.SetShowHelp(Me.RefreshButton, True)
        Me.RefreshButton.Size = New System.Drawing.Size(85, 34)
        Me.RefreshButton.TabIndex = 2
        Me.RefreshButton.Text = "Cancel"
        Me.RefreshButton.UseVisualStyleBackColor = True
        '
        'CloseButton
        '
        Me.CloseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HelpProvider.SetHelpKeyword(Me.CloseButton, "FastXXX.chm::/hlp/Intro.htm")
        Me.HelpProvider.SetHelpNavigator(Me.CloseButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.CloseButton.Location = New System.Drawing.Point(618, 345)
        Me.CloseButton.Name = "btnOpenFrt"
        Me.HelpProvider.SetShowHelp(Me.CloseButton, True)
        Me.CloseButton.Size = New System.Drawing.Size(85, 34)
        Me.CloseButton.TabIndex = 3
        Me.CloseButton.Text = "Close"
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'HelpProvider
        '
        Me.HelpProvider.HelpNamespace = "FastAPL.chm"
        '
        'RefreshTimer
        '
        Me.RefreshTimer.Enabled = True
        '
        'ToolTip
        '
        Me.ToolTip.AutoPopDelay = 500
        Me.ToolTip.InitialDelay = 500
        Me.ToolTip.ReshowDelay = 100
        Me.ToolTip.ShowAlways = True
        '
        'SummaryGroup
        '
        Me.SummaryGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SummaryGroup.Controls.Add(Me.SummaryLabel)
        Me.SummaryGroup.Location = New System.Drawing.Point(154, 319)
        Me.SummaryGroup.Name = "GroupBox1"
        Me.SummaryGroup.Size = New System.Drawing.Size(301, 82)
        Me.SummaryGroup.TabIndex = 6
        Me.SummaryGroup.TabStop = False
        Me.SummaryGroup.Text = "Show"
        '
        'SummaryLabel
        '
        Me.SummaryLabel.AutoSize = True
        Me.SummaryLabel.Location = New System.Drawing.Point(7, 20)
        Me.SummaryLabel.Name = "grbSchedGroup"
        Me.SummaryLabel.Size = New System.Drawing.Size(178, 13)
        Me.SummaryLabel.TabIndex = 0
        Me.SummaryLabel.Text = "to be built when the ""Build Days"" Is clicked"
        '
        'HiddenRowColumn
        '
        Me.HiddenRowColumn.HeaderText = "ID"
        Me.HiddenRowColumn.Name = "JunkToEatColumn"
        Me.HiddenRowColumn.Visible = False
        '
        'DateColumn
        '
        Me.DateColumn.HeaderText = "Date Z"
        Me.DateColumn.Name = "DataGridViewTextBoxColumn1"
        Me.DateColumn.Width = 80
        '
        'TimeColumn
        '
        Me.TimeColumn.HeaderText = "Day"
        Me.TimeColumn.Name = "DataGridViewTextBoxColumn2"
        Me.TimeColumn.Width = 60
        '
        'OwnerColumn
        '
        Me.OwnerColumn.HeaderText = "Duty"
        Me.OwnerColumn.Name = "DataGridViewTextBoxColumn3"
        Me.OwnerColumn.Width = 60
        '
        'HoursColumn
        '
        Me.HoursColumn.HeaderText = "Code"
        Me.HoursColumn.Name = "DataGridViewTextBoxColumn4"
        Me.HoursColumn.Width = 70
        '
        'StatusColumn
        '
        Me.StatusColumn.HeaderText = "DutyTime"
        Me.StatusColumn.Name = "DataGridViewTextBoxColumn5"
        Me.StatusColumn.Width = 60
        '
        'NoteColumn
        '
        Me.NoteColumn.HeaderText = "DEP"
        Me.NoteColumn.Name = "DataGridViewTextBoxColumn6"
        Me.NoteColumn.Width = 66
        '
        'FlagColumn
        '
        Me.FlagColumn.HeaderText = "DEPZ"
        Me.FlagColumn.Name = "DataGridViewTextBoxColumn7"
        Me.FlagColumn.Width = 66
        '
        'TotalColumn
        '
        Me.TotalColumn.HeaderText = "ARR"
        Me.TotalColumn.Name = "DataGridViewTextBoxColumn8"
        Me.TotalColumn.Width = 66
        '
        'LastColumn
        '
        Me.LastColumn.HeaderText = "ARRZ"
        Me.LastColumn.Name = "DataGridViewTextBoxColumn9"
        '
        'DutyForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(734, 413)
        Me.Controls.Add(Me.SummaryGroup)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.RefreshButton)
        Me.Controls.Add(Me.DutyGrid)
        Me.Controls.Add(Me.DetailsButton)
        Me.HelpProvider.SetHelpKeyword(Me, "FastXXX.chm::/hlp/Intro.htm")
        Me.HelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(742, 429)
        Me.Name = "fastento"
        Me.HelpProvider.SetShowHelp(Me, True)
        Me.Text = "DutyTime"
        CType(Me.DutyGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SummaryGroup.ResumeLayout(False)
        Me.SummaryGroup.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DetailsButton As System.Windows.Forms.Button
    Friend WithEvents LocationDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents DutyGrid As System.Windows.Forms.DataGridView
    Friend WithEvents RefreshButton As System.Windows.Forms.Button
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents HiddenRowColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DateColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TimeColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OwnerColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HoursColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StatusColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NoteColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FlagColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LastColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RefreshTimer As System.Windows.Forms.Timer
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents SummaryGroup As System.Windows.Forms.GroupBox
    Friend WithEvents SummaryLabel As System.Windows.Forms.Label
    Friend WithEvents IndexColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StartDateColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StartTimeColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EndTimeColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ShiftColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BreakColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DepartureColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NightColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WeekendColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalHoursColumn As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
