<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Graphs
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Graphs))
        Me.FGrid2 = New System.Windows.Forms.DataGridView
        Me.ButDraw = New System.Windows.Forms.Button
        Me.LabMonth = New System.Windows.Forms.Label
        Me.LabYear = New System.Windows.Forms.Label
        Me.LabDecade = New System.Windows.Forms.Label
        Me.CBmonth = New System.Windows.Forms.ComboBox
        Me.CByear = New System.Windows.Forms.ComboBox
        Me.CBdecade = New System.Windows.Forms.ComboBox
        Me.CBy = New System.Windows.Forms.ComboBox
        Me.CBx = New System.Windows.Forms.ComboBox
        Me.CBtype = New System.Windows.Forms.ComboBox
        Me.LabType = New System.Windows.Forms.Label
        Me.ButClose = New System.Windows.Forms.Button
        Me.FGrid = New System.Windows.Forms.DataGridView
        Me.PanGraph = New System.Windows.Forms.Panel
        Me.HelpProvider = New System.Windows.Forms.HelpProvider
        CType(Me.FGrid2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FGrid2
        '
        Me.FGrid2.Location = New System.Drawing.Point(16, 260)
        Me.FGrid2.Name = "FGrid2"
        Me.FGrid2.Size = New System.Drawing.Size(607, 215)
        Me.FGrid2.TabIndex = 2
        Me.FGrid2.Visible = False
        '
        'ButDraw
        '
        Me.ButDraw.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButDraw.Location = New System.Drawing.Point(416, 506)
        Me.ButDraw.Name = "ButDraw"
        Me.ButDraw.Size = New System.Drawing.Size(88, 32)
        Me.ButDraw.TabIndex = 2
        Me.ButDraw.Text = "Draw Graph"
        '
        'LabMonth
        '
        Me.LabMonth.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabMonth.Location = New System.Drawing.Point(248, 493)
        Me.LabMonth.Name = "LabMonth"
        Me.LabMonth.Size = New System.Drawing.Size(96, 16)
        Me.LabMonth.TabIndex = 22
        Me.LabMonth.Text = "Month"
        '
        'LabYear
        '
        Me.LabYear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabYear.Location = New System.Drawing.Point(144, 493)
        Me.LabYear.Name = "LabYear"
        Me.LabYear.Size = New System.Drawing.Size(96, 16)
        Me.LabYear.TabIndex = 21
        Me.LabYear.Text = "Year"
        '
        'LabDecade
        '
        Me.LabDecade.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabDecade.Location = New System.Drawing.Point(32, 493)
        Me.LabDecade.Name = "LabDecade"
        Me.LabDecade.Size = New System.Drawing.Size(96, 16)
        Me.LabDecade.TabIndex = 20
        Me.LabDecade.Text = "Decade"
        '
        'CBmonth
        '
        Me.CBmonth.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CBmonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBmonth.Location = New System.Drawing.Point(248, 517)
        Me.CBmonth.Name = "CBmonth"
        Me.CBmonth.Size = New System.Drawing.Size(84, 21)
        Me.CBmonth.TabIndex = 19
        '
        'CByear
        '
        Me.CByear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CByear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CByear.Location = New System.Drawing.Point(136, 517)
        Me.CByear.Name = "CByear"
        Me.CByear.Size = New System.Drawing.Size(84, 21)
        Me.CByear.TabIndex = 18
        '
        'CBdecade
        '
        Me.CBdecade.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CBdecade.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBdecade.Location = New System.Drawing.Point(24, 517)
        Me.CBdecade.Name = "CBdecade"
        Me.CBdecade.Size = New System.Drawing.Size(84, 21)
        Me.CBdecade.TabIndex = 17
        '
        'CBy
        '
        Me.CBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBy.Items.AddRange(New Object() {"Hours", "Approaches", "T/O & Landings"})
        Me.CBy.Location = New System.Drawing.Point(16, 8)
        Me.CBy.Name = "CBy"
        Me.CBy.Size = New System.Drawing.Size(100, 21)
        Me.CBy.TabIndex = 23
        '
        'CBx
        '
        Me.CBx.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CBx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBx.Items.AddRange(New Object() {"Date", "Aircraft"})
        Me.CBx.Location = New System.Drawing.Point(517, 8)
        Me.CBx.Name = "CBx"
        Me.CBx.Size = New System.Drawing.Size(104, 21)
        Me.CBx.TabIndex = 24
        '
        'CBtype
        '
        Me.CBtype.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CBtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBtype.Location = New System.Drawing.Point(24, 517)
        Me.CBtype.Name = "CBtype"
        Me.CBtype.Size = New System.Drawing.Size(84, 21)
        Me.CBtype.TabIndex = 26
        Me.CBtype.Visible = False
        '
        'LabType
        '
        Me.LabType.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabType.Location = New System.Drawing.Point(24, 493)
        Me.LabType.Name = "LabType"
        Me.LabType.Size = New System.Drawing.Size(84, 16)
        Me.LabType.TabIndex = 25
        Me.LabType.Text = "Type"
        Me.LabType.Visible = False
        '
        'ButClose
        '
        Me.ButClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButClose.Location = New System.Drawing.Point(533, 506)
        Me.ButClose.Name = "ButClose"
        Me.ButClose.Size = New System.Drawing.Size(88, 32)
        Me.ButClose.TabIndex = 27
        Me.ButClose.Text = "Close"
        '
        'FGrid
        '
        Me.FGrid.AllowUserToAddRows = False
        Me.FGrid.AllowUserToDeleteRows = False
        Me.FGrid.AllowUserToResizeRows = False
        Me.FGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FGrid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.FGrid.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.FGrid.Location = New System.Drawing.Point(14, 260)
        Me.FGrid.MultiSelect = False
        Me.FGrid.Name = "FGrid"
        Me.FGrid.ReadOnly = True
        Me.FGrid.RowHeadersVisible = False
        Me.FGrid.ShowCellErrors = False
        Me.FGrid.ShowEditingIcon = False
        Me.FGrid.ShowRowErrors = False
        Me.FGrid.Size = New System.Drawing.Size(607, 215)
        Me.FGrid.TabIndex = 2
        '
        'PanGraph
        '
        Me.PanGraph.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanGraph.BackColor = System.Drawing.Color.White
        Me.PanGraph.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanGraph.Location = New System.Drawing.Point(16, 50)
        Me.PanGraph.Name = "PanGraph"
        Me.PanGraph.Padding = New System.Windows.Forms.Padding(0, 0, 100, 100)
        Me.PanGraph.Size = New System.Drawing.Size(607, 204)
        Me.PanGraph.TabIndex = 29
        '
        'HelpProvider
        '
        Me.HelpProvider.HelpNamespace = "Swift-E-Logbook.chm"
        '
        'Graphs
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(637, 546)
        Me.Controls.Add(Me.PanGraph)
        Me.Controls.Add(Me.ButClose)
        Me.Controls.Add(Me.CBtype)
        Me.Controls.Add(Me.LabType)
        Me.Controls.Add(Me.CBx)
        Me.Controls.Add(Me.CBy)
        Me.Controls.Add(Me.LabMonth)
        Me.Controls.Add(Me.LabYear)
        Me.Controls.Add(Me.LabDecade)
        Me.Controls.Add(Me.CBmonth)
        Me.Controls.Add(Me.CByear)
        Me.Controls.Add(Me.CBdecade)
        Me.Controls.Add(Me.ButDraw)
        Me.Controls.Add(Me.FGrid)
        Me.Controls.Add(Me.FGrid2)
        Me.HelpProvider.SetHelpKeyword(Me, "NetLogbook_Form_Charts.htm")
        Me.HelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(600, 450)
        Me.Name = "Graphs"
        Me.HelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Graphs"
        CType(Me.FGrid2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents ButClose As System.Windows.Forms.Button
    Friend WithEvents ButDraw As System.Windows.Forms.Button
    Friend WithEvents FGrid2 As System.Windows.Forms.DataGridView
    Friend WithEvents FGrid As System.Windows.Forms.DataGridView
    Friend WithEvents LabMonth As System.Windows.Forms.Label
    Friend WithEvents LabDecade As System.Windows.Forms.Label
    Friend WithEvents CBmonth As System.Windows.Forms.ComboBox
    Friend WithEvents CByear As System.Windows.Forms.ComboBox
    Friend WithEvents CBdecade As System.Windows.Forms.ComboBox
    Friend WithEvents LabYear As System.Windows.Forms.Label
    Friend WithEvents CBy As System.Windows.Forms.ComboBox
    Friend WithEvents CBx As System.Windows.Forms.ComboBox
    Friend WithEvents CBtype As System.Windows.Forms.ComboBox
    Friend WithEvents LabType As System.Windows.Forms.Label
    Friend WithEvents PanGraph As System.Windows.Forms.Panel
End Class
