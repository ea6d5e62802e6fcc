<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Totals
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Totals))
        Me.ButTotal = New System.Windows.Forms.Button()
        Me.ButClose = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.FromDate = New System.Windows.Forms.DateTimePicker()
        Me.ToDate = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadSelected = New System.Windows.Forms.RadioButton()
        Me.RadL7 = New System.Windows.Forms.RadioButton()
        Me.RadL28 = New System.Windows.Forms.RadioButton()
        Me.RadLYear = New System.Windows.Forms.RadioButton()
        Me.RadAll = New System.Windows.Forms.RadioButton()
        Me.FGTotal = New System.Windows.Forms.DataGridView()
        Me.HelpProvider = New System.Windows.Forms.HelpProvider()
        Me.CopyGrid = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyAllDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox1.SuspendLayout()
        CType(Me.FGTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CopyGrid.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButTotal
        '
        Me.ButTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HelpProvider.SetHelpKeyword(Me.ButTotal, "netlogbook_Form_Totals.htm#Totals_ButTotal")
        Me.HelpProvider.SetHelpNavigator(Me.ButTotal, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButTotal.Location = New System.Drawing.Point(672, 12)
        Me.ButTotal.Name = "ButTotal"
        Me.HelpProvider.SetShowHelp(Me.ButTotal, True)
        Me.ButTotal.Size = New System.Drawing.Size(76, 24)
        Me.ButTotal.TabIndex = 0
        Me.ButTotal.Text = "&Total"
        '
        'ButClose
        '
        Me.ButClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.HelpProvider.SetHelpKeyword(Me.ButClose, "netlogbook_Form_Totals.htm#Totals_ButClose")
        Me.HelpProvider.SetHelpNavigator(Me.ButClose, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButClose.Location = New System.Drawing.Point(672, 52)
        Me.ButClose.Name = "ButClose"
        Me.HelpProvider.SetShowHelp(Me.ButClose, True)
        Me.ButClose.Size = New System.Drawing.Size(76, 24)
        Me.ButClose.TabIndex = 1
        Me.ButClose.Text = "&Close"
        '
        'Label1
        '
        Me.HelpProvider.SetHelpKeyword(Me.Label1, "netlogbook_Form_Totals.htm#Totals_Label1")
        Me.HelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(188, 20)
        Me.Label1.Name = "Label1"
        Me.HelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(68, 20)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Start"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.HelpProvider.SetHelpKeyword(Me.Label2, "netlogbook_Form_Totals.htm#Totals_Label2")
        Me.HelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(188, 56)
        Me.Label2.Name = "Label2"
        Me.HelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(68, 20)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Finish"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FromDate
        '
        Me.FromDate.CustomFormat = "dd MMMM yyyy    HH:mm"
        Me.FromDate.Enabled = False
        Me.FromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.HelpProvider.SetHelpKeyword(Me.FromDate, "netlogbook_Form_Totals.htm#Totals_FromDate")
        Me.HelpProvider.SetHelpNavigator(Me.FromDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.FromDate.Location = New System.Drawing.Point(264, 19)
        Me.FromDate.MinDate = New Date(1903, 12, 17, 0, 0, 0, 0)
        Me.FromDate.Name = "FromDate"
        Me.HelpProvider.SetShowHelp(Me.FromDate, True)
        Me.FromDate.ShowUpDown = True
        Me.FromDate.Size = New System.Drawing.Size(158, 20)
        Me.FromDate.TabIndex = 5
        '
        'ToDate
        '
        Me.ToDate.CustomFormat = "dd MMMM yyyy    HH:mm"
        Me.ToDate.Enabled = False
        Me.ToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.HelpProvider.SetHelpKeyword(Me.ToDate, "netlogbook_Form_Totals.htm#Totals_ToDate")
        Me.HelpProvider.SetHelpNavigator(Me.ToDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.ToDate.Location = New System.Drawing.Point(264, 56)
        Me.ToDate.MinDate = New Date(1903, 12, 17, 0, 0, 0, 0)
        Me.ToDate.Name = "ToDate"
        Me.HelpProvider.SetShowHelp(Me.ToDate, True)
        Me.ToDate.ShowUpDown = True
        Me.ToDate.Size = New System.Drawing.Size(158, 20)
        Me.ToDate.TabIndex = 6
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadSelected)
        Me.GroupBox1.Controls.Add(Me.RadL7)
        Me.GroupBox1.Controls.Add(Me.RadL28)
        Me.GroupBox1.Controls.Add(Me.RadLYear)
        Me.GroupBox1.Controls.Add(Me.RadAll)
        Me.HelpProvider.SetHelpKeyword(Me.GroupBox1, "netlogbook_Form_Totals.htm#Totals_GroupBox1")
        Me.HelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.HelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(140, 150)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        '
        'RadSelected
        '
        Me.HelpProvider.SetHelpKeyword(Me.RadSelected, "netlogbook_Form_Totals.htm#Totals_RadSelected")
        Me.HelpProvider.SetHelpNavigator(Me.RadSelected, System.Windows.Forms.HelpNavigator.Topic)
        Me.RadSelected.Location = New System.Drawing.Point(17, 119)
        Me.RadSelected.Name = "RadSelected"
        Me.HelpProvider.SetShowHelp(Me.RadSelected, True)
        Me.RadSelected.Size = New System.Drawing.Size(104, 28)
        Me.RadSelected.TabIndex = 4
        Me.RadSelected.Text = "Selected Range"
        '
        'RadL7
        '
        Me.HelpProvider.SetHelpKeyword(Me.RadL7, "netlogbook_Form_Totals.htm#Totals_RadL7")
        Me.HelpProvider.SetHelpNavigator(Me.RadL7, System.Windows.Forms.HelpNavigator.Topic)
        Me.RadL7.Location = New System.Drawing.Point(17, 91)
        Me.RadL7.Name = "RadL7"
        Me.HelpProvider.SetShowHelp(Me.RadL7, True)
        Me.RadL7.Size = New System.Drawing.Size(104, 28)
        Me.RadL7.TabIndex = 3
        Me.RadL7.Text = "Last 7 Days"
        '
        'RadL28
        '
        Me.HelpProvider.SetHelpKeyword(Me.RadL28, "netlogbook_Form_Totals.htm#Totals_RadL28")
        Me.HelpProvider.SetHelpNavigator(Me.RadL28, System.Windows.Forms.HelpNavigator.Topic)
        Me.RadL28.Location = New System.Drawing.Point(17, 63)
        Me.RadL28.Name = "RadL28"
        Me.HelpProvider.SetShowHelp(Me.RadL28, True)
        Me.RadL28.Size = New System.Drawing.Size(104, 28)
        Me.RadL28.TabIndex = 2
        Me.RadL28.Text = "Last 28 Days"
        '
        'RadLYear
        '
        Me.HelpProvider.SetHelpKeyword(Me.RadLYear, "netlogbook_Form_Totals.htm#Totals_RadLYear")
        Me.HelpProvider.SetHelpNavigator(Me.RadLYear, System.Windows.Forms.HelpNavigator.Topic)
        Me.RadLYear.Location = New System.Drawing.Point(17, 35)
        Me.RadLYear.Name = "RadLYear"
        Me.HelpProvider.SetShowHelp(Me.RadLYear, True)
        Me.RadLYear.Size = New System.Drawing.Size(104, 28)
        Me.RadLYear.TabIndex = 1
        Me.RadLYear.Text = "Last Year"
        '
        'RadAll
        '
        Me.HelpProvider.SetHelpKeyword(Me.RadAll, "netlogbook_Form_Totals.htm#Totals_RadAll")
        Me.HelpProvider.SetHelpNavigator(Me.RadAll, System.Windows.Forms.HelpNavigator.Topic)
        Me.RadAll.Location = New System.Drawing.Point(17, 7)
        Me.RadAll.Name = "RadAll"
        Me.HelpProvider.SetShowHelp(Me.RadAll, True)
        Me.RadAll.Size = New System.Drawing.Size(104, 28)
        Me.RadAll.TabIndex = 0
        Me.RadAll.TabStop = True
        Me.RadAll.Text = "All"
        '
        'FGTotal
        '
        Me.FGTotal.AllowUserToAddRows = False
        Me.FGTotal.AllowUserToDeleteRows = False
        Me.FGTotal.AllowUserToResizeRows = False
        Me.FGTotal.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FGTotal.ColumnHeadersHeight = 40
        Me.HelpProvider.SetHelpKeyword(Me.FGTotal, "netlogbook_Form_Totals.htm#Totals_FGTotal")
        Me.HelpProvider.SetHelpNavigator(Me.FGTotal, System.Windows.Forms.HelpNavigator.Topic)
        Me.FGTotal.Location = New System.Drawing.Point(20, 160)
        Me.FGTotal.Name = "FGTotal"
        Me.FGTotal.ReadOnly = True
        Me.FGTotal.RowHeadersVisible = False
        Me.FGTotal.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.HelpProvider.SetShowHelp(Me.FGTotal, True)
        Me.FGTotal.Size = New System.Drawing.Size(728, 240)
        Me.FGTotal.TabIndex = 8
        '
        'HelpProvider
        '
        Me.HelpProvider.HelpNamespace = "Swift-E-Logbook.chm"
        '
        'CopyGrid
        '
        Me.CopyGrid.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.CopyAllDataToolStripMenuItem})
        Me.CopyGrid.Name = "CopyGrid"
        Me.CopyGrid.Size = New System.Drawing.Size(177, 70)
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
        'Totals
        '
        Me.AcceptButton = Me.ButTotal
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.ButClose
        Me.ClientSize = New System.Drawing.Size(768, 417)
        Me.Controls.Add(Me.FGTotal)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToDate)
        Me.Controls.Add(Me.FromDate)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ButClose)
        Me.Controls.Add(Me.ButTotal)
        Me.HelpProvider.SetHelpKeyword(Me, "netlogbook_Form_Totals.htm")
        Me.HelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(588, 328)
        Me.Name = "Totals"
        Me.HelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Logbook Summary"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.FGTotal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CopyGrid.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButTotal As System.Windows.Forms.Button
    Friend WithEvents ButClose As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadAll As System.Windows.Forms.RadioButton
    Friend WithEvents RadLYear As System.Windows.Forms.RadioButton
    Friend WithEvents RadL28 As System.Windows.Forms.RadioButton
    Friend WithEvents RadL7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadSelected As System.Windows.Forms.RadioButton
    Friend WithEvents FGTotal As System.Windows.Forms.DataGridView
    Friend WithEvents FromDate As DateTimePicker
    Friend WithEvents ToDate As DateTimePicker
    Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents CopyGrid As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyAllDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
