<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.LabelFromDate = New System.Windows.Forms.Label
        Me.LabelToDate = New System.Windows.Forms.Label
        Me.LabelDateRange = New System.Windows.Forms.Label
        Me.MainTabs = New System.Windows.Forms.TabControl
        Me.PageStops = New System.Windows.Forms.TabPage
        Me.ListStops = New System.Windows.Forms.ListBox
        Me.LabelStopCount = New System.Windows.Forms.Label
        Me.PageDaily = New System.Windows.Forms.TabPage
        Me.ListViewStops = New System.Windows.Forms.ListView
        Me.StopNameColumn = New System.Windows.Forms.ColumnHeader
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.LabelStopItemCount = New System.Windows.Forms.Label
        Me.GridDaily = New System.Windows.Forms.DataGridView
        Me.LabelEastmostStop = New System.Windows.Forms.Label
        Me.LabelWestmostStop = New System.Windows.Forms.Label
        Me.LabelSouthmostStop = New System.Windows.Forms.Label
        Me.LabelNorthmostStop = New System.Windows.Forms.Label
        Me.LabelRouteCount = New System.Windows.Forms.Label
        Me.PageWeekly = New System.Windows.Forms.TabPage
        Me.GridWeekly = New System.Windows.Forms.DataGridView
        Me.LabelWeeklyCount = New System.Windows.Forms.Label
        Me.LabelTotalDistance = New System.Windows.Forms.Label
        Me.LabelMaxDistance = New System.Windows.Forms.Label
        Me.LabelMinDistance = New System.Windows.Forms.Label
        Me.PageLookup = New System.Windows.Forms.TabPage
        Me.GridLookup = New System.Windows.Forms.DataGridView
        Me.LabelLookupCount = New System.Windows.Forms.Label
        Me.ButtonSearch = New System.Windows.Forms.Button
        Me.PickerFrom = New System.Windows.Forms.DateTimePicker
        Me.PickerTo = New System.Windows.Forms.DateTimePicker
        Me.HelpLinks = New System.Windows.Forms.HelpProvider
        Me.MainTabs.SuspendLayout()
        Me.PageStops.SuspendLayout()
        Me.PageDaily.SuspendLayout()
        CType(Me.GridDaily, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PageWeekly.SuspendLayout()
        CType(Me.GridWeekly, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PageLookup.SuspendLayout()
        CType(Me.GridLookup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelFromDate
        '
        Me.LabelFromDate.AutoSize = True
        Me.LabelFromDate.Location = New System.Drawing.Point(27, 36)
        Me.LabelFromDate.Name = "LabelFromDate"
        Me.LabelFromDate.Size = New System.Drawing.Size(49, 13)
        Me.LabelFromDate.TabIndex = 0
        Me.LabelFromDate.Text = "Starting:"
        '
        'LabelToDate
        '
        Me.LabelToDate.AutoSize = True
        Me.LabelToDate.Location = New System.Drawing.Point(264, 36)
        Me.LabelToDate.Name = "LabelToDate"
        Me.LabelToDate.Size = New System.Drawing.Size(25, 13)
        Me.LabelToDate.TabIndex = 3
        Me.LabelToDate.Text = "Until"
        '
        'LabelDateRange
        '
        Me.LabelDateRange.AutoSize = True
        Me.LabelDateRange.Location = New System.Drawing.Point(24, 23)
        Me.LabelDateRange.Name = "LabelDateRange"
        Me.LabelDateRange.Size = New System.Drawing.Size(37, 13)
        Me.LabelDateRange.TabIndex = 6
        Me.LabelDateRange.Text = "Label5"
        '
        'MainTabs
        '
        Me.MainTabs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MainTabs.Controls.Add(Me.PageStops)
        Me.MainTabs.Controls.Add(Me.PageDaily)
        Me.MainTabs.Controls.Add(Me.PageWeekly)
        Me.MainTabs.Controls.Add(Me.PageLookup)
        Me.MainTabs.Location = New System.Drawing.Point(12, 72)
        Me.MainTabs.Name = "MainTabs"
        Me.MainTabs.SelectedIndex = 0
        Me.MainTabs.Size = New System.Drawing.Size(609, 291)
        Me.MainTabs.TabIndex = 3
        '
        'PageStops
        '
        Me.PageStops.Controls.Add(Me.ListStops)
        Me.PageStops.Controls.Add(Me.LabelStopCount)
        Me.PageStops.Location = New System.Drawing.Point(4, 22)
        Me.PageStops.Name = "PageStops"
        Me.PageStops.Padding = New System.Windows.Forms.Padding(3)
        Me.PageStops.Size = New System.Drawing.Size(601, 265)
        Me.PageStops.TabIndex = 0
        Me.PageStops.Text = "Callsigns"
        Me.PageStops.UseVisualStyleBackColor = True
        '
        'ListStops
        '
        Me.ListStops.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListStops.Font = New System.Drawing.Font("Lucida Console", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListStops.FormattingEnabled = True
        Me.ListStops.ItemHeight = 17
        Me.ListStops.Location = New System.Drawing.Point(29, 72)
        Me.ListStops.Name = "ListStops"
        Me.ListStops.Size = New System.Drawing.Size(238, 106)
        Me.ListStops.TabIndex = 13
        '
        'LabelStopCount
        '
        Me.LabelStopCount.AutoSize = True
        Me.LabelStopCount.Location = New System.Drawing.Point(26, 23)
        Me.LabelStopCount.Name = "LabelStopCount"
        Me.LabelStopCount.Size = New System.Drawing.Size(71, 13)
        Me.LabelStopCount.TabIndex = 11
        Me.LabelStopCount.Text = "Current List: x"
        '
        'PageDaily
        '
        Me.PageDaily.Controls.Add(Me.ListViewStops)
        Me.PageDaily.Controls.Add(Me.LabelStopItemCount)
        Me.PageDaily.Controls.Add(Me.GridDaily)
        Me.PageDaily.Controls.Add(Me.LabelEastmostStop)
        Me.PageDaily.Controls.Add(Me.LabelWestmostStop)
        Me.PageDaily.Controls.Add(Me.LabelSouthmostStop)
        Me.PageDaily.Controls.Add(Me.LabelNorthmostStop)
        Me.PageDaily.Controls.Add(Me.LabelRouteCount)
        Me.PageDaily.Location = New System.Drawing.Point(4, 22)
        Me.PageDaily.Name = "PageDaily"
        Me.PageDaily.Size = New System.Drawing.Size(601, 265)
        Me.PageDaily.TabIndex = 3
        Me.PageDaily.Text = "Symbols"
        Me.PageDaily.UseVisualStyleBackColor = True
        '
        'ListViewStops
        '
        Me.ListViewStops.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ListViewStops.AutoArrange = False
        Me.ListViewStops.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.StopNameColumn})
        Me.ListViewStops.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.ListViewStops.HideSelection = False
        Me.ListViewStops.LargeImageList = Me.ImageList1
        Me.ListViewStops.Location = New System.Drawing.Point(14, 198)
        Me.ListViewStops.MultiSelect = False
        Me.ListViewStops.Name = "ListViewStops"
        Me.ListViewStops.Size = New System.Drawing.Size(226, 43)
        Me.ListViewStops.SmallImageList = Me.ImageList1
        Me.ListViewStops.TabIndex = 20
        Me.ListViewStops.UseCompatibleStateImageBehavior = False
        Me.ListViewStops.View = System.Windows.Forms.View.Details
        '
        'StopNameColumn
        '
        Me.StopNameColumn.Width = 180
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'LabelStopItemCount
        '
        Me.LabelStopItemCount.AutoSize = True
        Me.LabelStopItemCount.Location = New System.Drawing.Point(11, 168)
        Me.LabelStopItemCount.Name = "LabelStopItemCount"
        Me.LabelStopItemCount.Size = New System.Drawing.Size(51, 13)
        Me.LabelStopItemCount.TabIndex = 18
        Me.LabelStopItemCount.Text = "Type List"
        '
        'GridDaily
        '
        Me.GridDaily.AllowUserToAddRows = False
        Me.GridDaily.AllowUserToDeleteRows = False
        Me.GridDaily.AllowUserToOrderColumns = True
        Me.GridDaily.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridDaily.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.GridDaily.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridDaily.Location = New System.Drawing.Point(271, 51)
        Me.GridDaily.Name = "GridDaily"
        Me.GridDaily.ReadOnly = True
        Me.GridDaily.RowHeadersVisible = False
        Me.GridDaily.Size = New System.Drawing.Size(314, 190)
        Me.GridDaily.TabIndex = 11
        '
        'LabelEastmostStop
        '
        Me.LabelEastmostStop.AutoSize = True
        Me.LabelEastmostStop.Location = New System.Drawing.Point(11, 124)
        Me.LabelEastmostStop.Name = "LabelEastmostStop"
        Me.LabelEastmostStop.Size = New System.Drawing.Size(69, 13)
        Me.LabelEastmostStop.TabIndex = 10
        Me.LabelEastmostStop.Text = "Last Element"
        '
        'LabelWestmostStop
        '
        Me.LabelWestmostStop.AutoSize = True
        Me.LabelWestmostStop.Location = New System.Drawing.Point(11, 88)
        Me.LabelWestmostStop.Name = "LabelWestmostStop"
        Me.LabelWestmostStop.Size = New System.Drawing.Size(73, 13)
        Me.LabelWestmostStop.TabIndex = 9
        Me.LabelWestmostStop.Text = "Most Recent"
        '
        'LabelSouthmostStop
        '
        Me.LabelSouthmostStop.AutoSize = True
        Me.LabelSouthmostStop.Location = New System.Drawing.Point(11, 52)
        Me.LabelSouthmostStop.Name = "LabelSouthmostStop"
        Me.LabelSouthmostStop.Size = New System.Drawing.Size(76, 13)
        Me.LabelSouthmostStop.TabIndex = 8
        Me.LabelSouthmostStop.Text = "Last Activity"
        '
        'LabelNorthmostStop
        '
        Me.LabelNorthmostStop.AutoSize = True
        Me.LabelNorthmostStop.Location = New System.Drawing.Point(11, 16)
        Me.LabelNorthmostStop.Name = "LabelNorthmostStop"
        Me.LabelNorthmostStop.Size = New System.Drawing.Size(74, 13)
        Me.LabelNorthmostStop.TabIndex = 7
        Me.LabelNorthmostStop.Text = "Current List: x"
        '
        'LabelRouteCount
        '
        Me.LabelRouteCount.AutoSize = True
        Me.LabelRouteCount.Location = New System.Drawing.Point(268, 16)
        Me.LabelRouteCount.Name = "LabelRouteCount"
        Me.LabelRouteCount.Size = New System.Drawing.Size(118, 13)
        Me.LabelRouteCount.TabIndex = 6
        Me.LabelRouteCount.Text = "First and Last Activity:"
        '
        'PageWeekly
        '
        Me.PageWeekly.Controls.Add(Me.GridWeekly)
        Me.PageWeekly.Controls.Add(Me.LabelWeeklyCount)
        Me.PageWeekly.Controls.Add(Me.LabelTotalDistance)
        Me.PageWeekly.Controls.Add(Me.LabelMaxDistance)
        Me.PageWeekly.Controls.Add(Me.LabelMinDistance)
        Me.PageWeekly.Controls.Add(Me.LabelDateRange)
        Me.PageWeekly.Location = New System.Drawing.Point(4, 22)
        Me.PageWeekly.Name = "PageWeekly"
        Me.PageWeekly.Padding = New System.Windows.Forms.Padding(3)
        Me.PageWeekly.Size = New System.Drawing.Size(601, 265)
        Me.PageWeekly.TabIndex = 1
        Me.PageWeekly.Text = "Bases"
        Me.PageWeekly.UseVisualStyleBackColor = True
        '
        'GridWeekly
        '
        Me.GridWeekly.AllowUserToAddRows = False
        Me.GridWeekly.AllowUserToDeleteRows = False
        Me.GridWeekly.AllowUserToOrderColumns = True
        Me.GridWeekly.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridWeekly.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.GridWeekly.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridWeekly.Location = New System.Drawing.Point(26, 102)
        Me.GridWeekly.Name = "GridWeekly"
        Me.GridWeekly.ReadOnly = True
        Me.GridWeekly.RowHeadersVisible = False
        Me.GridWeekly.Size = New System.Drawing.Size(530, 137)
        Me.GridWeekly.TabIndex = 16
        '
        'LabelWeeklyCount
        '
        Me.LabelWeeklyCount.AutoSize = True
        Me.LabelWeeklyCount.Location = New System.Drawing.Point(156, 23)
        Me.LabelWeeklyCount.Name = "LabelWeeklyCount"
        Me.LabelWeeklyCount.Size = New System.Drawing.Size(72, 13)
        Me.LabelWeeklyCount.TabIndex = 14
        Me.LabelWeeklyCount.Text = "Most Recent"
        '
        'LabelTotalDistance
        '
        Me.LabelTotalDistance.AutoSize = True
        Me.LabelTotalDistance.Location = New System.Drawing.Point(286, 23)
        Me.LabelTotalDistance.Name = "LabelTotalDistance"
        Me.LabelTotalDistance.Size = New System.Drawing.Size(76, 13)
        Me.LabelTotalDistance.TabIndex = 13
        Me.LabelTotalDistance.Text = "Frequent Base"
        '
        'LabelMaxDistance
        '
        Me.LabelMaxDistance.AutoSize = True
        Me.LabelMaxDistance.Location = New System.Drawing.Point(23, 77)
        Me.LabelMaxDistance.Name = "LabelMaxDistance"
        Me.LabelMaxDistance.Size = New System.Drawing.Size(77, 13)
        Me.LabelMaxDistance.TabIndex = 12
        Me.LabelMaxDistance.Text = "Frequent Call: x"
        '
        'LabelMinDistance
        '
        Me.LabelMinDistance.AutoSize = True
        Me.LabelMinDistance.Location = New System.Drawing.Point(23, 51)
        Me.LabelMinDistance.Name = "LabelMinDistance"
        Me.LabelMinDistance.Size = New System.Drawing.Size(78, 13)
        Me.LabelMinDistance.TabIndex = 11
        Me.LabelMinDistance.Text = "Last Activity: x"
        '
        'PageLookup
        '
        Me.PageLookup.Controls.Add(Me.GridLookup)
        Me.PageLookup.Controls.Add(Me.LabelLookupCount)
        Me.PageLookup.Location = New System.Drawing.Point(4, 22)
        Me.PageLookup.Name = "PageLookup"
        Me.PageLookup.Size = New System.Drawing.Size(601, 265)
        Me.PageLookup.TabIndex = 2
        Me.PageLookup.Text = "Callsign History"
        Me.PageLookup.UseVisualStyleBackColor = True
        '
        'GridLookup
        '
        Me.GridLookup.AllowUserToAddRows = False
        Me.GridLookup.AllowUserToDeleteRows = False
        Me.GridLookup.AllowUserToOrderColumns = True
        Me.GridLookup.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridLookup.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridLookup.Location = New System.Drawing.Point(192, 36)
        Me.GridLookup.Name = "GridLookup"
        Me.GridLookup.ReadOnly = True
        Me.GridLookup.RowHeadersVisible = False
        Me.GridLookup.Size = New System.Drawing.Size(350, 197)
        Me.GridLookup.TabIndex = 8
        '
        'LabelLookupCount
        '
        Me.LabelLookupCount.AutoSize = True
        Me.LabelLookupCount.Location = New System.Drawing.Point(23, 36)
        Me.LabelLookupCount.Name = "LabelLookupCount"
        Me.LabelLookupCount.Size = New System.Drawing.Size(60, 13)
        Me.LabelLookupCount.TabIndex = 7
        Me.LabelLookupCount.Text = "x operators"
        '
        'ButtonSearch
        '
        Me.ButtonSearch.Location = New System.Drawing.Point(503, 31)
        Me.ButtonSearch.Name = "ButtonSearch"
        Me.ButtonSearch.Size = New System.Drawing.Size(75, 23)
        Me.ButtonSearch.TabIndex = 2
        Me.ButtonSearch.Text = "Okay"
        Me.ButtonSearch.UseVisualStyleBackColor = True
        '
        'PickerFrom
        '
        Me.PickerFrom.CustomFormat = "M/d/yyyy"
        Me.PickerFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.PickerFrom.Location = New System.Drawing.Point(98, 34)
        Me.PickerFrom.MinDate = New Date(1903, 12, 17, 0, 0, 0, 0)
        Me.PickerFrom.Name = "PickerFrom"
        Me.PickerFrom.ShowUpDown = True
        Me.PickerFrom.Size = New System.Drawing.Size(158, 20)
        Me.PickerFrom.TabIndex = 0
        '
        'PickerTo
        '
        Me.PickerTo.CustomFormat = "M/d/yyyy"
        Me.PickerTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.PickerTo.Location = New System.Drawing.Point(295, 34)
        Me.PickerTo.MinDate = New Date(1903, 12, 17, 0, 0, 0, 0)
        Me.PickerTo.Name = "PickerTo"
        Me.PickerTo.ShowUpDown = True
        Me.PickerTo.Size = New System.Drawing.Size(158, 20)
        Me.PickerTo.TabIndex = 1
        '
        'HelpLinks
        '
        Me.HelpLinks.HelpNamespace = "Q:\ThePrineVan\ComServer.chm"
        '
        'MainForm
        '
        Me.AcceptButton = Me.ButtonSearch
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(633, 375)
        Me.Controls.Add(Me.PickerTo)
        Me.Controls.Add(Me.PickerFrom)
        Me.Controls.Add(Me.ButtonSearch)
        Me.Controls.Add(Me.MainTabs)
        Me.Controls.Add(Me.LabelToDate)
        Me.Controls.Add(Me.LabelFromDate)
        Me.HelpLinks.SetHelpKeyword(Me, "PrineVanClient.htm")
        Me.HelpLinks.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(614, 397)
        Me.Name = "MainForm"
        Me.HelpLinks.SetShowHelp(Me, True)
        Me.Text = "Launchpad"
        Me.MainTabs.ResumeLayout(False)
        Me.PageStops.ResumeLayout(False)
        Me.PageStops.PerformLayout()
        Me.PageDaily.ResumeLayout(False)
        Me.PageDaily.PerformLayout()
        CType(Me.GridDaily, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PageWeekly.ResumeLayout(False)
        Me.PageWeekly.PerformLayout()
        CType(Me.GridWeekly, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PageLookup.ResumeLayout(False)
        Me.PageLookup.PerformLayout()
        CType(Me.GridLookup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelFromDate As System.Windows.Forms.Label
    Friend WithEvents LabelToDate As System.Windows.Forms.Label
    Friend WithEvents LabelDateRange As System.Windows.Forms.Label
    Friend WithEvents MainTabs As System.Windows.Forms.TabControl
    Friend WithEvents PageStops As System.Windows.Forms.TabPage
    Friend WithEvents ListStops As System.Windows.Forms.ListBox
    Friend WithEvents LabelStopCount As System.Windows.Forms.Label
    Friend WithEvents PageDaily As System.Windows.Forms.TabPage
    Friend WithEvents LabelEastmostStop As System.Windows.Forms.Label
    Friend WithEvents LabelWestmostStop As System.Windows.Forms.Label
    Friend WithEvents LabelSouthmostStop As System.Windows.Forms.Label
    Friend WithEvents LabelNorthmostStop As System.Windows.Forms.Label
    Friend WithEvents LabelRouteCount As System.Windows.Forms.Label
    Friend WithEvents PageWeekly As System.Windows.Forms.TabPage
    Friend WithEvents LabelWeeklyCount As System.Windows.Forms.Label
    Friend WithEvents LabelTotalDistance As System.Windows.Forms.Label
    Friend WithEvents LabelMaxDistance As System.Windows.Forms.Label
    Friend WithEvents LabelMinDistance As System.Windows.Forms.Label
    Friend WithEvents PageLookup As System.Windows.Forms.TabPage
    Friend WithEvents LabelLookupCount As System.Windows.Forms.Label
    Friend WithEvents ButtonSearch As System.Windows.Forms.Button
    Friend WithEvents PickerFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents PickerTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents GridDaily As System.Windows.Forms.DataGridView
    Friend WithEvents GridWeekly As System.Windows.Forms.DataGridView
    Friend WithEvents LabelStopItemCount As System.Windows.Forms.Label
    Friend WithEvents GridLookup As System.Windows.Forms.DataGridView
    Friend WithEvents HelpLinks As System.Windows.Forms.HelpProvider
    Friend WithEvents ListViewStops As System.Windows.Forms.ListView
    Friend WithEvents StopNameColumn As System.Windows.Forms.ColumnHeader
    Private WithEvents ImageList1 As System.Windows.Forms.ImageList
End Class
