<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Find
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Find))
        Me.HelpProvider = New System.Windows.Forms.HelpProvider
        Me.FGTotal = New System.Windows.Forms.DataGridView
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.CbCombine = New System.Windows.Forms.ComboBox
        Me.TxtValue2 = New System.Windows.Forms.TextBox
        Me.CbComp2 = New System.Windows.Forms.ComboBox
        Me.CbField2 = New System.Windows.Forms.ComboBox
        Me.TxtValue1 = New System.Windows.Forms.TextBox
        Me.CbComp1 = New System.Windows.Forms.ComboBox
        Me.CbField1 = New System.Windows.Forms.ComboBox
        Me.ButGenerate = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.ToDate = New System.Windows.Forms.DateTimePicker
        Me.FromDate = New System.Windows.Forms.DateTimePicker
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ButMoveDown = New System.Windows.Forms.Button
        Me.ButMoveUp = New System.Windows.Forms.Button
        Me.ButUSelAll = New System.Windows.Forms.Button
        Me.ButUSel1 = New System.Windows.Forms.Button
        Me.ButSelAll = New System.Windows.Forms.Button
        Me.ButSel1 = New System.Windows.Forms.Button
        Me.ListSelected = New System.Windows.Forms.ListBox
        Me.ListSource = New System.Windows.Forms.ListBox
        Me.dgDetails = New System.Windows.Forms.DataGridView
        Me.Label4 = New System.Windows.Forms.Label
        Me.CopyGrid = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyAllDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        CType(Me.FGTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.dgDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CopyGrid.SuspendLayout()
        Me.SuspendLayout()
        '
        'HelpProvider
        '
        Me.HelpProvider.HelpNamespace = "Swift-E-Logbook.chm"
        '
        'FGTotal
        '
        Me.FGTotal.AllowUserToAddRows = False
        Me.FGTotal.AllowUserToDeleteRows = False
        Me.FGTotal.AllowUserToResizeRows = False
        Me.FGTotal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FGTotal.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.FGTotal.Location = New System.Drawing.Point(11, 467)
        Me.FGTotal.Name = "FGTotal"
        Me.FGTotal.RowHeadersVisible = False
        Me.FGTotal.Size = New System.Drawing.Size(577, 87)
        Me.FGTotal.TabIndex = 20
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.CbCombine)
        Me.Panel2.Controls.Add(Me.TxtValue2)
        Me.Panel2.Controls.Add(Me.CbComp2)
        Me.Panel2.Controls.Add(Me.CbField2)
        Me.Panel2.Controls.Add(Me.TxtValue1)
        Me.Panel2.Controls.Add(Me.CbComp1)
        Me.Panel2.Controls.Add(Me.CbField1)
        Me.Panel2.Controls.Add(Me.ButGenerate)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.ToDate)
        Me.Panel2.Controls.Add(Me.FromDate)
        Me.Panel2.Location = New System.Drawing.Point(11, 176)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(576, 127)
        Me.Panel2.TabIndex = 19
        '
        'CbCombine
        '
        Me.CbCombine.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbCombine.FormattingEnabled = True
        Me.CbCombine.Items.AddRange(New Object() {"", "AND", "OR"})
        Me.CbCombine.Location = New System.Drawing.Point(478, 46)
        Me.CbCombine.Name = "CbCombine"
        Me.CbCombine.Size = New System.Drawing.Size(63, 21)
        Me.CbCombine.TabIndex = 23
        '
        'TxtValue2
        '
        Me.TxtValue2.AcceptsReturn = True
        Me.TxtValue2.Location = New System.Drawing.Point(304, 84)
        Me.TxtValue2.Name = "TxtValue2"
        Me.TxtValue2.Size = New System.Drawing.Size(161, 20)
        Me.TxtValue2.TabIndex = 22
        '
        'CbComp2
        '
        Me.CbComp2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbComp2.FormattingEnabled = True
        Me.CbComp2.Items.AddRange(New Object() {"", "=", ">=", "<=", "<", ">", "<>", " Like ", " Not Like "})
        Me.CbComp2.Location = New System.Drawing.Point(209, 84)
        Me.CbComp2.Name = "CbComp2"
        Me.CbComp2.Size = New System.Drawing.Size(76, 21)
        Me.CbComp2.TabIndex = 21
        '
        'CbField2
        '
        Me.CbField2.FormattingEnabled = True
        Me.CbField2.Items.AddRange(New Object() {"", "Approach", "Category", "Class", "Crew", "Engine Model", "Engine Number", "Engine Size", "Engine Type", "Instruments", "Make", "MTOM", "P1 Name", "P2 Name", "Pressurised", "Propeller", "Registration", "Remarks", "Undercarriage", "Use", "Wing Number", "Wing Position", "Wing Shape"})
        Me.CbField2.Location = New System.Drawing.Point(13, 84)
        Me.CbField2.Name = "CbField2"
        Me.CbField2.Size = New System.Drawing.Size(172, 21)
        Me.CbField2.Sorted = True
        Me.CbField2.TabIndex = 20
        '
        'TxtValue1
        '
        Me.TxtValue1.Location = New System.Drawing.Point(304, 46)
        Me.TxtValue1.Name = "TxtValue1"
        Me.TxtValue1.Size = New System.Drawing.Size(161, 20)
        Me.TxtValue1.TabIndex = 19
        '
        'CbComp1
        '
        Me.CbComp1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbComp1.FormattingEnabled = True
        Me.CbComp1.Items.AddRange(New Object() {"", "=", ">=", "<=", "<", ">", "<>", " Like ", " Not Like "})
        Me.CbComp1.Location = New System.Drawing.Point(209, 45)
        Me.CbComp1.Name = "CbComp1"
        Me.CbComp1.Size = New System.Drawing.Size(76, 21)
        Me.CbComp1.TabIndex = 18
        '
        'CbField1
        '
        Me.CbField1.FormattingEnabled = True
        Me.CbField1.Items.AddRange(New Object() {"", "Approach", "Category", "Class", "Crew", "Engine Model", "Engine Number", "Engine Size", "Engine Type", "Instruments", "Make", "MTOM", "P1 Name", "P2 Name", "Pressurised", "Propeller", "Registration", "Remarks", "Undercarriage", "Use", "Wing Number", "Wing Position", "Wing Shape"})
        Me.CbField1.Location = New System.Drawing.Point(13, 46)
        Me.CbField1.Name = "CbField1"
        Me.CbField1.Size = New System.Drawing.Size(172, 21)
        Me.CbField1.Sorted = True
        Me.CbField1.TabIndex = 17
        '
        'ButGenerate
        '
        Me.ButGenerate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButGenerate.Location = New System.Drawing.Point(486, 84)
        Me.ButGenerate.Name = "ButGenerate"
        Me.ButGenerate.Size = New System.Drawing.Size(77, 26)
        Me.ButGenerate.TabIndex = 0
        Me.ButGenerate.Text = "Generate"
        Me.ButGenerate.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(321, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(46, 13)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "To Date"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(11, 12)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 13)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "From Date"
        '
        'ToDate
        '
        Me.ToDate.CustomFormat = "dd MMMM yyyy     HH:mm"
        Me.ToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.ToDate.Location = New System.Drawing.Point(373, 8)
        Me.ToDate.Name = "ToDate"
        Me.ToDate.ShowUpDown = True
        Me.ToDate.Size = New System.Drawing.Size(164, 20)
        Me.ToDate.TabIndex = 14
        '
        'FromDate
        '
        Me.FromDate.CustomFormat = "dd MMMM yyyy     HH:mm"
        Me.FromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.FromDate.Location = New System.Drawing.Point(73, 8)
        Me.FromDate.Name = "FromDate"
        Me.FromDate.ShowUpDown = True
        Me.FromDate.Size = New System.Drawing.Size(164, 20)
        Me.FromDate.TabIndex = 13
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.ButMoveDown)
        Me.Panel1.Controls.Add(Me.ButMoveUp)
        Me.Panel1.Controls.Add(Me.ButUSelAll)
        Me.Panel1.Controls.Add(Me.ButUSel1)
        Me.Panel1.Controls.Add(Me.ButSelAll)
        Me.Panel1.Controls.Add(Me.ButSel1)
        Me.Panel1.Controls.Add(Me.ListSelected)
        Me.Panel1.Controls.Add(Me.ListSource)
        Me.Panel1.Location = New System.Drawing.Point(12, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(577, 149)
        Me.Panel1.TabIndex = 18
        '
        'ButMoveDown
        '
        Me.ButMoveDown.Location = New System.Drawing.Point(478, 43)
        Me.ButMoveDown.Name = "ButMoveDown"
        Me.ButMoveDown.Size = New System.Drawing.Size(77, 26)
        Me.ButMoveDown.TabIndex = 36
        Me.ButMoveDown.Text = "Move Down"
        Me.ButMoveDown.UseVisualStyleBackColor = True
        '
        'ButMoveUp
        '
        Me.ButMoveUp.Location = New System.Drawing.Point(478, 11)
        Me.ButMoveUp.Name = "ButMoveUp"
        Me.ButMoveUp.Size = New System.Drawing.Size(77, 26)
        Me.ButMoveUp.TabIndex = 35
        Me.ButMoveUp.Text = "Move Up"
        Me.ButMoveUp.UseVisualStyleBackColor = True
        '
        'ButUSelAll
        '
        Me.ButUSelAll.Location = New System.Drawing.Point(208, 107)
        Me.ButUSelAll.Name = "ButUSelAll"
        Me.ButUSelAll.Size = New System.Drawing.Size(77, 26)
        Me.ButUSelAll.TabIndex = 34
        Me.ButUSelAll.Text = "Remove All"
        Me.ButUSelAll.UseVisualStyleBackColor = True
        '
        'ButUSel1
        '
        Me.ButUSel1.Location = New System.Drawing.Point(208, 75)
        Me.ButUSel1.Name = "ButUSel1"
        Me.ButUSel1.Size = New System.Drawing.Size(77, 26)
        Me.ButUSel1.TabIndex = 33
        Me.ButUSel1.Text = "Remove"
        Me.ButUSel1.UseVisualStyleBackColor = True
        '
        'ButSelAll
        '
        Me.ButSelAll.Location = New System.Drawing.Point(208, 43)
        Me.ButSelAll.Name = "ButSelAll"
        Me.ButSelAll.Size = New System.Drawing.Size(77, 26)
        Me.ButSelAll.TabIndex = 32
        Me.ButSelAll.Text = "Select All"
        Me.ButSelAll.UseVisualStyleBackColor = True
        '
        'ButSel1
        '
        Me.ButSel1.Location = New System.Drawing.Point(208, 11)
        Me.ButSel1.Name = "ButSel1"
        Me.ButSel1.Size = New System.Drawing.Size(77, 26)
        Me.ButSel1.TabIndex = 31
        Me.ButSel1.Text = "Select"
        Me.ButSel1.UseVisualStyleBackColor = True
        '
        'ListSelected
        '
        Me.ListSelected.AllowDrop = True
        Me.ListSelected.FormattingEnabled = True
        Me.ListSelected.Location = New System.Drawing.Point(304, 12)
        Me.ListSelected.Name = "ListSelected"
        Me.ListSelected.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListSelected.Size = New System.Drawing.Size(161, 121)
        Me.ListSelected.TabIndex = 30
        '
        'ListSource
        '
        Me.ListSource.AllowDrop = True
        Me.ListSource.FormattingEnabled = True
        Me.ListSource.Items.AddRange(New Object() {"Approach", "ATA", "ATD", "Category", "Class", "Crew", "Departure FAA", "Departure IATA", "Departure ICAO", "Departure Name", "Departure Short Name", "Destination FAA", "Destination IATA", "Destination ICAO", "Destination Name", "Destination Short Name", "Engine Model", "Engine Number", "Engine Size", "Engine Type", "Instruments", "Make", "MTOM", "P1 Name", "P2 Name", "Pressurised", "Propeller", "Registration", "Remarks", "Undercarriage", "Use", "Wing Number", "Wing Position", "Wing Shape"})
        Me.ListSource.Location = New System.Drawing.Point(24, 12)
        Me.ListSource.Name = "ListSource"
        Me.ListSource.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListSource.Size = New System.Drawing.Size(161, 121)
        Me.ListSource.Sorted = True
        Me.ListSource.TabIndex = 29
        '
        'dgDetails
        '
        Me.dgDetails.AllowUserToAddRows = False
        Me.dgDetails.AllowUserToDeleteRows = False
        Me.dgDetails.AllowUserToOrderColumns = True
        Me.dgDetails.AllowUserToResizeRows = False
        Me.dgDetails.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgDetails.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgDetails.Location = New System.Drawing.Point(11, 317)
        Me.dgDetails.Name = "dgDetails"
        Me.dgDetails.ReadOnly = True
        Me.dgDetails.RowHeadersVisible = False
        Me.dgDetails.Size = New System.Drawing.Size(577, 131)
        Me.dgDetails.TabIndex = 17
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 451)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(36, 13)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Totals"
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
        'Find
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(601, 573)
        Me.Controls.Add(Me.FGTotal)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.dgDetails)
        Me.Controls.Add(Me.Label4)
        Me.HelpProvider.SetHelpKeyword(Me, "netlogbook_Form_Find.htm")
        Me.HelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(609, 600)
        Me.Name = "Find"
        Me.HelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Find"
        CType(Me.FGTotal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.dgDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CopyGrid.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents FGTotal As System.Windows.Forms.DataGridView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents CbCombine As System.Windows.Forms.ComboBox
    Friend WithEvents TxtValue2 As System.Windows.Forms.TextBox
    Friend WithEvents CbComp2 As System.Windows.Forms.ComboBox
    Friend WithEvents CbField2 As System.Windows.Forms.ComboBox
    Friend WithEvents TxtValue1 As System.Windows.Forms.TextBox
    Friend WithEvents CbComp1 As System.Windows.Forms.ComboBox
    Friend WithEvents CbField1 As System.Windows.Forms.ComboBox
    Friend WithEvents ButGenerate As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents FromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ButMoveDown As System.Windows.Forms.Button
    Friend WithEvents ButMoveUp As System.Windows.Forms.Button
    Friend WithEvents ButUSelAll As System.Windows.Forms.Button
    Friend WithEvents ButUSel1 As System.Windows.Forms.Button
    Friend WithEvents ButSelAll As System.Windows.Forms.Button
    Friend WithEvents ButSel1 As System.Windows.Forms.Button
    Friend WithEvents ListSelected As System.Windows.Forms.ListBox
    Friend WithEvents ListSource As System.Windows.Forms.ListBox
    Friend WithEvents dgDetails As System.Windows.Forms.DataGridView
    Friend WithEvents CopyGrid As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyAllDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
