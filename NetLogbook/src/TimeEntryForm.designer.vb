Partial Public NotInheritable Class TimeEntryForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TimeEntryForm))
        Me.StartLabel = New System.Windows.Forms.Label
        Me.EndLabel = New System.Windows.Forms.Label
        Me.ShiftLabel = New System.Windows.Forms.Label
        Me.BreakLabel = New System.Windows.Forms.Label
        Me.DateTimePicker = New System.Windows.Forms.DateTimePicker
        Me.ExportButton = New System.Windows.Forms.Button
        Me.StartTextBox = New System.Windows.Forms.TextBox
        Me.EndTextBox = New System.Windows.Forms.TextBox
        Me.NoteLabel = New System.Windows.Forms.Label
        Me.EmployeeLabel = New System.Windows.Forms.Label
        Me.DescriptionBox = New System.Windows.Forms.TextBox
        Me.ReferenceBox = New System.Windows.Forms.TextBox
        Me.NextButton = New System.Windows.Forms.Button
        Me.PrintButton = New System.Windows.Forms.Button
        Me.BrowseButton = New System.Windows.Forms.Button
        Me.HelpButton = New System.Windows.Forms.Button
        Me.ProjectLabel = New System.Windows.Forms.Label
        Me.TaskLabel = New System.Windows.Forms.Label
        Me.CostCodeLabel = New System.Windows.Forms.Label
        Me.CommentLabel = New System.Windows.Forms.Label
        Me.CommentBox = New System.Windows.Forms.TextBox
        Me.HoursLabel = New System.Windows.Forms.Label
        Me.OvertimeLabel = New System.Windows.Forms.Label
        Me.NameBox = New System.Windows.Forms.TextBox
        Me.RejectButton = New System.Windows.Forms.Button
        Me.ResetButton = New System.Windows.Forms.Button
        Me.UndoButton = New System.Windows.Forms.Button
        Me.RedoButton = New System.Windows.Forms.Button
        Me.PreviousButton = New System.Windows.Forms.Button
        Me.RefreshButton = New System.Windows.Forms.Button
        Me.EntryPanel = New System.Windows.Forms.Panel
        Me.AddButton = New System.Windows.Forms.Button
        Me.CloseButton = New System.Windows.Forms.Button
        Me.SearchTextBox = New System.Windows.Forms.TextBox
        Me.DeleteButton = New System.Windows.Forms.Button
        Me.CopyButton = New System.Windows.Forms.Button
        Me.FromLabel = New System.Windows.Forms.Label
        Me.ToLabel = New System.Windows.Forms.Label
        Me.CodeBox = New System.Windows.Forms.TextBox
        Me.UnitLabel = New System.Windows.Forms.Label
        Me.ApproveButton = New System.Windows.Forms.Button
        Me.RatingLabel = New System.Windows.Forms.Label
        Me.StatusLabel = New System.Windows.Forms.Label
        Me.SummaryLabel = New System.Windows.Forms.Label
        Me.IdBox = New System.Windows.Forms.TextBox
        Me.NightBox = New System.Windows.Forms.TextBox
        Me.NightLabel = New System.Windows.Forms.Label
        Me.HomeBaseLabel = New System.Windows.Forms.Label
        Me.HomeBaseComboBox = New System.Windows.Forms.ComboBox
        Me.TimesPanel = New System.Windows.Forms.Panel
        Me.EndFlightTimeBox = New TimeBox.TimeBox
        Me.CrewTimeBox = New TimeBox.TimeBox
        Me.PreFlightTimeBox = New TimeBox.TimeBox
        Me.ToV8TimeBox = New TimeBox.TimeBox
        Me.ToV6TimeBox = New TimeBox.TimeBox
        Me.ToFlightTimeBox = New TimeBox.TimeBox
        Me.ArrivalBlockTimeBox = New TimeBox.TimeBox
        Me.DepartureBlockTimeBox = New TimeBox.TimeBox
        Me.PostFlightTimeBox = New TimeBox.TimeBox
        Me.BeginFlightTimeBox = New TimeBox.TimeBox
        Me.TimeRowButton4 = New System.Windows.Forms.Button
        Me.ColumnLabel2 = New System.Windows.Forms.Label
        Me.ColumnLabel1 = New System.Windows.Forms.Label
        Me.TimeRowButton3 = New System.Windows.Forms.Button
        Me.TimeRowButton2 = New System.Windows.Forms.Button
        Me.TimeRowButton1 = New System.Windows.Forms.Button
        Me.TimeRowButton0 = New System.Windows.Forms.Button
        Me.HelpToolTip = New System.Windows.Forms.ToolTip(Me._components)
        Me.PlaneToolTip = New System.Windows.Forms.ToolTip(Me._components)
        Me.TotalLabel = New System.Windows.Forms.Label
        Me.ApplyButton = New System.Windows.Forms.Button
        Me.ArrivalDatePicker = New System.Windows.Forms.DateTimePicker
        Me.ArrivalTimePicker = New System.Windows.Forms.DateTimePicker
        Me.FormHelpProvider = New System.Windows.Forms.HelpProvider
        Me.TitleLabel = New System.Windows.Forms.Label
        Me.DateLabel = New System.Windows.Forms.Label
        Me.TimeLabel = New System.Windows.Forms.Label
        Me.SaveButton = New System.Windows.Forms.Button
        Me.CancelButton = New System.Windows.Forms.Button
        Me._bookingData = New System.Data.DataSet
        Me.NightTimeBox1 = New TimeBox.TimeBox
        Me.NightTimeBox2 = New TimeBox.TimeBox
        Me.NightTimeBox3 = New TimeBox.TimeBox
        Me.HintToolTip = New System.Windows.Forms.ToolTip(Me._components)
        Me.BaseComboBox = New WildCombo.EasyCompletionComboBox
        Me.RefreshTimer = New System.Windows.Forms.Timer(Me._components)
        Me.EntryPanel.SuspendLayout()
        Me.TimesPanel.SuspendLayout()
        CType(Me._bookingData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StartLabel
        '
        Me.StartLabel.AutoSize = True
        Me.FormHelpProvider.SetHelpKeyword(Me.StartLabel, Global.NetLogbook.My.Resources.ManageRecord.Help_ModifDate_date)
        Me.FormHelpProvider.SetHelpNavigator(Me.StartLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.StartLabel.Location = New System.Drawing.Point(8, 12)
        Me.StartLabel.Name = "StartLabel"
        Me.FormHelpProvider.SetShowHelp(Me.StartLabel, True)
        Me.StartLabel.Size = New System.Drawing.Size(30, 13)
        Me.StartLabel.TabIndex = 0
        Me.StartLabel.Text = "Date"
        '
        'EndLabel
        '
        Me.EndLabel.AutoSize = True
        Me.FormHelpProvider.SetHelpKeyword(Me.EndLabel, Global.NetLogbook.My.Resources.ManageRecord.Help_ModifDate_From)
        Me.FormHelpProvider.SetHelpNavigator(Me.EndLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.EndLabel.Location = New System.Drawing.Point(148, 12)
        Me.EndLabel.Name = "EndLabel"
        Me.FormHelpProvider.SetShowHelp(Me.EndLabel, True)
        Me.EndLabel.Size = New System.Drawing.Size(63, 13)
        Me.EndLabel.TabIndex = 1
        Me.EndLabel.Text = "Dep. Base"
        '
        'ShiftLabel
        '
        Me.ShiftLabel.AutoSize = True
        Me.FormHelpProvider.SetHelpKeyword(Me.ShiftLabel, Global.NetLogbook.My.Resources.ManageRecord.Help_ModifDate_To)
        Me.FormHelpProvider.SetHelpNavigator(Me.ShiftLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.ShiftLabel.Location = New System.Drawing.Point(300, 12)
        Me.ShiftLabel.Name = "ShiftLabel"
        Me.FormHelpProvider.SetShowHelp(Me.ShiftLabel, True)
        Me.ShiftLabel.Size = New System.Drawing.Size(43, 13)
        Me.ShiftLabel.TabIndex = 4
        Me.ShiftLabel.Text = "Dest 1"
        '
        'BreakLabel
        '
        Me.BreakLabel.AutoSize = True
        Me.FormHelpProvider.SetHelpKeyword(Me.BreakLabel, Global.NetLogbook.My.Resources.ManageRecord.Help_ModifDate_MissionN)
        Me.FormHelpProvider.SetHelpNavigator(Me.BreakLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.BreakLabel.Location = New System.Drawing.Point(488, 12)
        Me.BreakLabel.Name = "BreakLabel"
        Me.FormHelpProvider.SetShowHelp(Me.BreakLabel, True)
        Me.BreakLabel.Size = New System.Drawing.Size(91, 13)
        Me.BreakLabel.TabIndex = 6
        Me.BreakLabel.Text = "Mission Name"
        '
        'DateTimePicker
        '
        Me.DateTimePicker.CustomFormat = ""
        Me.DateTimePicker.Enabled = False
        Me.DateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.FormHelpProvider.SetHelpKeyword(Me.DateTimePicker, Global.NetLogbook.My.Resources.ManageRecord.Help_ModifDate_Date)
        Me.FormHelpProvider.SetHelpNavigator(Me.DateTimePicker, System.Windows.Forms.HelpNavigator.Topic)
        Me.DateTimePicker.Location = New System.Drawing.Point(12, 32)
        Me.DateTimePicker.MinDate = New Date(1903, 12, 17, 0, 0, 0, 0)
        Me.DateTimePicker.Name = "DateTimePicker"
        Me.FormHelpProvider.SetShowHelp(Me.DateTimePicker, True)
        Me.DateTimePicker.Size = New System.Drawing.Size(124, 20)
        Me.DateTimePicker.TabIndex = 0
        '
        'ExportButton
        '
        Me.ExportButton.Enabled = False
        Me.FormHelpProvider.SetHelpKeyword(Me.ExportButton, Global.NetLogbook.My.Resources.ManageRecord.Help_ModifDate_ChangeDate)
        Me.FormHelpProvider.SetHelpNavigator(Me.ExportButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.ExportButton.Image = CType(resources.GetObject("Label6.Image"), System.Drawing.Image)
        Me.ExportButton.Location = New System.Drawing.Point(252, 28)
        Me.ExportButton.Name = "ExportButton"
        Me.FormHelpProvider.SetShowHelp(Me.ExportButton, True)
        Me.ExportButton.Size = New System.Drawing.Size(24, 24)
        Me.ExportButton.TabIndex = 39
        '
        'StartTextBox
        '
        Me.StartTextBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.StartTextBox.Enabled = False
        Me.FormHelpProvider.SetHelpKeyword(Me.StartTextBox, Global.NetLogbook.My.Resources.ManageRecord.Help_ModifDate_ChangeDateTex)
        Me.FormHelpProvider.SetHelpNavigator(Me.StartTextBox, System.Windows.Forms.HelpNavigator.Topic)
        Me.StartTextBox.Location = New System.Drawing.Point(300, 32)
        Me.StartTextBox.MaxLength = 20
        Me.StartTextBox.Name = "StartTextBox"
        Me.FormHelpProvider.SetShowHelp(Me.StartTextBox, True)
        Me.StartTextBox.Size = New System.Drawing.Size(156, 20)
        Me.StartTextBox.TabIndex = 2
        '
        'EndTextBox
        '
        Me.EndTextBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.EndTextBox.Enabled = False
        Me.FormHelpProvider.SetHelpKeyword(Me.EndTextBox, Global.NetLogbook.My.Resources.ManageRecord.Help_ModifDate_GrTextBox)
        Me.FormHelpProvider.SetHelpNavigator(Me.EndTextBox, System.Windows.Forms.HelpNavigator.Topic)
        Me.EndTextBox.Location = New System.Drawing.Point(488, 32)
        Me.EndTextBox.MaxLength = 20
        Me.EndTextBox.Name = "EndTextBox"
        Me.FormHelpProvider.SetShowHelp(Me.EndTextBox, True)
        Me.EndTextBox.Size = New System.Drawing.Size(156, 20)
        Me.EndTextBox.TabIndex = 3
        '
        'NoteLabel
        '
        Me.NoteLabel.AutoSize = True
        Me.FormHelpProvider.SetHelpKeyword(Me.NoteLabel, Global.NetLogbook.My.Resources.ManageRecord.Help_ModifDate_Pln)
        Me.FormHelpProvider.SetHelpNavigator(Me.NoteLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.NoteLabel.Location = New System.Drawing.Point(12, 84)
        Me.NoteLabel.Name = "NoteLabel"
        Me.FormHelpProvider.SetShowHelp(Me.NoteLabel, True)
        Me.NoteLabel.Size = New System.Drawing.Size(30, 13)
        Me.NoteLabel.TabIndex = 8
        Me.NoteLabel.Text = "Pln. "
        '
        'EmployeeLabel
        '
        Me.EmployeeLabel.AutoSize = True
        Me.FormHelpProvider.SetHelpKeyword(Me.EmployeeLabel, Global.NetLogbook.My.Resources.ManageRecord.Help_ModifDate_Tel)
        Me.FormHelpProvider.SetHelpNavigator(Me.EmployeeLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.EmployeeLabel.Location = New System.Drawing.Point(304, 84)
        Me.EmployeeLabel.Name = "EmployeeLabel"
        Me.FormHelpProvider.SetShowHelp(Me.EmployeeLabel, True)
        Me.EmployeeLabel.Size = New System.Drawing.Size(20, 13)
        Me.EmployeeLabel.TabIndex = 10
        Me.EmployeeLabel.Text = "Tel."
        '
        'DescriptionBox
        '
        Me.DescriptionBox.Enabled = False
        Me.FormHelpProvider.SetHelpKeyword(Me.DescriptionBox, Global.NetLogbook.My.Resources.ManageRecord.Help_ModifDate_TelTextBox)
        Me.FormHelpProvider.SetHelpNavigator(Me.DescriptionBox, System.Windows.Forms.HelpNavigator.Topic)
        Me.DescriptionBox.Location = New System.Drawing.Point(16, 108)
        Me.DescriptionBox.MaxLength = 20
        Me.DescriptionBox.Name = "DescriptionBox"
        Me.FormHelpProvider.SetShowHelp(Me.DescriptionBox, True)
        Me.DescriptionBox.Size = New System.Drawing.Size(176, 20)
        Me.DescriptionBox.TabIndex = 4
        '
        'ReferenceBox
        '
        Me.ReferenceBox.Enabled = False
        Me.FormHelpProvider.SetHelpKeyword(Me.ReferenceBox, Global.NetLogbook.My.Resources.ManageRecord.Help_ModifDate_ATCVText)
        Me.FormHelpProvider.SetHelpNavigator(Me.ReferenceBox, System.Windows.Forms.HelpNavigator.Topic)
        Me.ReferenceBox.Location = New System.Drawing.Point(308, 108)
        Me.ReferenceBox.MaxLength = 20
        Me.ReferenceBox.Name = "ReferenceBox"
        Me.FormHelpProvider.SetShowHelp(Me.ReferenceBox, True)
        Me.ReferenceBox.Size = New System.Drawing.Size(176, 20)
        Me.ReferenceBox.TabIndex = 5
        '
        'NextButton
        '
        Me.NextButton.Enabled = False
        Me.FormHelpProvider.SetHelpKeyword(Me.NextButton, Global.NetLogbook.My.Resources.ManageRecord.Help_ModifDate_DirectTo)
        Me.FormHelpProvider.SetHelpNavigator(Me.NextButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.NextButton.Image = CType(resources.GetObject("txFrom.Image"), System.Drawing.Image)
        Me.NextButton.Location = New System.Drawing.Point(332, 76)
        Me.NextButton.Name = "NextButton"
        Me.FormHelpProvider.SetShowHelp(Me.NextButton, True)
        Me.NextButton.Size = New System.Drawing.Size(24, 24)
        Me.NextButton.TabIndex = 41
        '
        'PrintButton
        '
        Me.PrintButton.Enabled = False
        Me.FormHelpProvider.SetHelpKeyword(Me.PrintButton, Global.NetLogbook.My.Resources.ManageRecord.Help_ModifDate_ChangeDestination)
        Me.FormHelpProvider.SetHelpNavigator(Me.PrintButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.PrintButton.Image = CType(resources.GetObject("btn_ChangeTo.Image"), System.Drawing.Image)
        Me.PrintButton.Location = New System.Drawing.Point(56, 76)
        Me.PrintButton.Name = "PrintButton"
        Me.FormHelpProvider.SetShowHelp(Me.PrintButton, True)
        Me.PrintButton.Size = New System.Drawing.Size(24, 24)
        Me.PrintButton.TabIndex = 40
        '
        'BrowseButton
        '
        Me.BrowseButton.Enabled = False
        Me.FormHelpProvider.SetHelpKeyword(Me.BrowseButton, Global.NetLogbook.My.Resources.ManageRecord.Help_ModifDate_ChangeFrom)
        Me.FormHelpProvider.SetHelpNavigator(Me.BrowseButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.BrowseButton.Location = New System.Drawing.Point(228, 80)
        Me.BrowseButton.Name = "BrowseButton"
        Me.FormHelpProvider.SetShowHelp(Me.BrowseButton, True)
        Me.BrowseButton.Size = New System.Drawing.Size(48, 20)
        Me.BrowseButton.TabIndex = 42
        Me.BrowseButton.Text = "DepTo 1 "
        '
        'HelpButton
        '
        Me.HelpButton.Enabled = False
        Me.FormHelpProvider.SetHelpKeyword(Me.HelpButton, Global.NetLogbook.My.Resources.ManageRecord.Help_ModifDate_ChangeTo)
        Me.FormHelpProvider.SetHelpNavigator(Me.HelpButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.HelpButton.Location = New System.Drawing.Point(228, 104)
        Me.HelpButton.Name = "HelpButton"
        Me.FormHelpProvider.SetShowHelp(Me.HelpButton, True)
        Me.HelpButton.Size = New System.Drawing.Size(48, 20)
        Me.HelpButton.TabIndex = 43
        Me.HelpButton.Text = "Dest 1"
        '
        'ProjectLabel
        '
        Me.ProjectLabel.AutoSize = True
        Me.FormHelpProvider.SetHelpKeyword(Me.ProjectLabel, Global.NetLogbook.My.Resources.ManageRecord.Help_ModifDate_ICOM12)
        Me.FormHelpProvider.SetHelpNavigator(Me.ProjectLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.ProjectLabel.Location = New System.Drawing.Point(512, 80)
        Me.ProjectLabel.Name = "ProjectLabel"
        Me.FormHelpProvider.SetShowHelp(Me.ProjectLabel, True)
        Me.ProjectLabel.Size = New System.Drawing.Size(60, 13)
        Me.ProjectLabel.TabIndex = 12
        Me.ProjectLabel.Text = "Comm. ICS"
        '
        'TaskLabel
        '
        Me.TaskLabel.AutoSize = True
        Me.FormHelpProvider.SetHelpKeyword(Me.TaskLabel, Global.NetLogbook.My.Resources.ManageRecord.Help_ModifDate_Queep)
        Me.FormHelpProvider.SetHelpNavigator(Me.TaskLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.TaskLabel.Location = New System.Drawing.Point(588, 80)
        Me.TaskLabel.Name = "TaskLabel"
        Me.FormHelpProvider.SetShowHelp(Me.TaskLabel, True)
        Me.TaskLabel.Size = New System.Drawing.Size(60, 13)
        Me.TaskLabel.TabIndex = 14
        Me.TaskLabel.Text = "Comm. UHF"
        '
        'CostCodeLabel
        '
        Me.FormHelpProvider.SetHelpKeyword(Me.CostCodeLabel, Global.NetLogbook.My.Resources.ManageRecord.Help_ModifDate_Real)
        Me.FormHelpProvider.SetHelpNavigator(Me.CostCodeLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.CostCodeLabel.Location = New System.Drawing.Point(228, 180)
        Me.CostCodeLabel.Name = "CostCodeLabel"
        Me.FormHelpProvider.SetShowHelp(Me.CostCodeLabel, True)
        Me.CostCodeLabel.Size = New System.Drawing.Size(24, 24)
        Me.CostCodeLabel.TabIndex = 16
        Me.CostCodeLabel.Text = "A "
        Me.CostCodeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CommentLabel
        '
        Me.FormHelpProvider.SetHelpKeyword(Me.CommentLabel, "")
        Me.FormHelpProvider.SetHelpNavigator(Me.CommentLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.CommentLabel.Location = New System.Drawing.Point(228, 236)
        Me.CommentLabel.Name = "CommentLabel"
        Me.FormHelpProvider.SetShowHelp(Me.CommentLabel, True)
        Me.CommentLabel.Size = New System.Drawing.Size(44, 24)
        Me.CommentLabel.TabIndex = 20
        Me.CommentLabel.Text = ""
        Me.CommentLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CommentBox
        '
        Me.CommentBox.Enabled = False
        Me.FormHelpProvider.SetHelpKeyword(Me.CommentBox, "")
        Me.FormHelpProvider.SetHelpNavigator(Me.CommentBox, System.Windows.Forms.HelpNavigator.Topic)
        Me.CommentBox.Location = New System.Drawing.Point(428, 276)
        Me.CommentBox.MaxLength = 20
        Me.CommentBox.Multiline = True
        Me.CommentBox.Name = "CommentBox"
        Me.FormHelpProvider.SetShowHelp(Me.CommentBox, True)
        Me.CommentBox.Size = New System.Drawing.Size(216, 52)
        Me.CommentBox.TabIndex = 19
        '
        'HoursLabel
        '
        Me.FormHelpProvider.SetHelpKeyword(Me.HoursLabel, "")
        Me.FormHelpProvider.SetHelpNavigator(Me.HoursLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.HoursLabel.Location = New System.Drawing.Point(348, 292)
        Me.HoursLabel.Name = "HoursLabel"
        Me.FormHelpProvider.SetShowHelp(Me.HoursLabel, True)
        Me.HoursLabel.Size = New System.Drawing.Size(80, 32)
        Me.HoursLabel.TabIndex = 30
        Me.HoursLabel.Text = ""
        '
        'OvertimeLabel
        '
        Me.FormHelpProvider.SetHelpKeyword(Me.OvertimeLabel, "")
        Me.FormHelpProvider.SetHelpNavigator(Me.OvertimeLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.OvertimeLabel.Location = New System.Drawing.Point(368, 216)
        Me.OvertimeLabel.Name = "OvertimeLabel"
        Me.FormHelpProvider.SetShowHelp(Me.OvertimeLabel, True)
        Me.OvertimeLabel.Size = New System.Drawing.Size(52, 16)
        Me.OvertimeLabel.TabIndex = 24
        Me.OvertimeLabel.Text = ""
        '
        'NameBox
        '
        Me.NameBox.Enabled = False
        Me.FormHelpProvider.SetHelpKeyword(Me.NameBox, "")
        Me.FormHelpProvider.SetHelpNavigator(Me.NameBox, System.Windows.Forms.HelpNavigator.Topic)
        Me.NameBox.Location = New System.Drawing.Point(428, 212)
        Me.NameBox.Name = "NameBox"
        Me.FormHelpProvider.SetShowHelp(Me.NameBox, True)
        Me.NameBox.Size = New System.Drawing.Size(28, 20)
        Me.NameBox.TabIndex = 16
        '
        'RejectButton
        '
        Me.FormHelpProvider.SetHelpKeyword(Me.RejectButton, "")
        Me.FormHelpProvider.SetHelpNavigator(Me.RejectButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.RejectButton.Location = New System.Drawing.Point(8, 344)
        Me.RejectButton.Name = "RejectButton"
        Me.FormHelpProvider.SetShowHelp(Me.RejectButton, True)
        Me.RejectButton.Size = New System.Drawing.Size(72, 24)
        Me.RejectButton.TabIndex = 20
        Me.RejectButton.Text = ""
        '
        'ResetButton
        '
        Me.FormHelpProvider.SetHelpKeyword(Me.ResetButton, "")
        Me.FormHelpProvider.SetHelpNavigator(Me.ResetButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.ResetButton.Location = New System.Drawing.Point(84, 344)
        Me.ResetButton.Name = "ResetButton"
        Me.FormHelpProvider.SetShowHelp(Me.ResetButton, True)
        Me.ResetButton.Size = New System.Drawing.Size(72, 24)
        Me.ResetButton.TabIndex = 21
        Me.ResetButton.Text = ""
        '
        'UndoButton
        '
        Me.FormHelpProvider.SetHelpKeyword(Me.UndoButton, "")
        Me.FormHelpProvider.SetHelpNavigator(Me.UndoButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.UndoButton.Location = New System.Drawing.Point(160, 344)
        Me.UndoButton.Name = "UndoButton"
        Me.FormHelpProvider.SetShowHelp(Me.UndoButton, True)
        Me.UndoButton.Size = New System.Drawing.Size(72, 24)
        Me.UndoButton.TabIndex = 22
        Me.UndoButton.Text = ""
        '
        'RedoButton
        '
        Me.RedoButton.Enabled = False
        Me.FormHelpProvider.SetHelpKeyword(Me.RedoButton, "")
        Me.FormHelpProvider.SetHelpNavigator(Me.RedoButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.RedoButton.Location = New System.Drawing.Point(236, 344)
        Me.RedoButton.Name = "RedoButton"
        Me.FormHelpProvider.SetShowHelp(Me.RedoButton, True)
        Me.RedoButton.Size = New System.Drawing.Size(72, 24)
        Me.RedoButton.TabIndex = 23
        Me.RedoButton.Text = ""
        '
        'PreviousButton
        '
        Me.PreviousButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.PreviousButton.Enabled = False
        Me.FormHelpProvider.SetHelpKeyword(Me.PreviousButton, Global.NetLogbook.My.Resources.ManageRecord.Help_ModifDate_SetMain)
        Me.FormHelpProvider.SetHelpNavigator(Me.PreviousButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.PreviousButton.Location = New System.Drawing.Point(312, 344)
        Me.PreviousButton.Name = "PreviousButton"
        Me.FormHelpProvider.SetShowHelp(Me.PreviousButton, True)
        Me.PreviousButton.Size = New System.Drawing.Size(72, 24)
        Me.PreviousButton.TabIndex = 24
        Me.PreviousButton.Text = " Set Main"
        '
        'RefreshButton
        '
        Me.FormHelpProvider.SetHelpKeyword(Me.RefreshButton, Global.NetLogbook.My.Resources.ManageRecord.Help_ModifDate_SetAux)
        Me.FormHelpProvider.SetHelpNavigator(Me.RefreshButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.RefreshButton.Location = New System.Drawing.Point(388, 344)
        Me.RefreshButton.Name = "RefreshButton"
        Me.FormHelpProvider.SetShowHelp(Me.RefreshButton, True)
        Me.RefreshButton.Size = New System.Drawing.Size(72, 24)
        Me.RefreshButton.TabIndex = 25
        Me.RefreshButton.Text = " Set Aux"
        '
        'EntryPanel
        '
        Me.EntryPanel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.EntryPanel.Controls.Add(Me.AddButton)
        Me.EntryPanel.Controls.Add(Me.CloseButton)
        Me.EntryPanel.Controls.Add(Me.SearchTextBox)
        Me.EntryPanel.Controls.Add(Me.DeleteButton)
        Me.EntryPanel.Controls.Add(Me.CopyButton)
        Me.FormHelpProvider.SetHelpKeyword(Me.EntryPanel, Global.NetLogbook.My.Resources.ManageRecord.Help_ModifDate_GroupePln)
        Me.FormHelpProvider.SetHelpNavigator(Me.EntryPanel, System.Windows.Forms.HelpNavigator.Topic)
        Me.EntryPanel.Location = New System.Drawing.Point(148, 376)
        Me.EntryPanel.Name = "EntryPanel"
        Me.FormHelpProvider.SetShowHelp(Me.EntryPanel, True)
        Me.EntryPanel.Size = New System.Drawing.Size(240, 29)
        Me.EntryPanel.TabIndex = 54
        '
        'AddButton
        '
        Me.FormHelpProvider.SetHelpKeyword(Me.AddButton, Global.NetLogbook.My.Resources.ManageRecord.Help_ModifDate_MyFlightButton)
        Me.FormHelpProvider.SetHelpNavigator(Me.AddButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.AddButton.Location = New System.Drawing.Point(208, 0)
        Me.AddButton.Name = "AddButton"
        Me.FormHelpProvider.SetShowHelp(Me.AddButton, True)
        Me.AddButton.Size = New System.Drawing.Size(28, 20)
        Me.AddButton.TabIndex = 4
        Me.AddButton.Text = "MFE"
        '
        'CloseButton
        '
        Me.FormHelpProvider.SetHelpKeyword(Me.CloseButton, Global.NetLogbook.My.Resources.ManageRecord.Help_ModifDate_MachButton)
        Me.FormHelpProvider.SetHelpNavigator(Me.CloseButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.CloseButton.Location = New System.Drawing.Point(180, 0)
        Me.CloseButton.Name = "CloseButton"
        Me.FormHelpProvider.SetShowHelp(Me.CloseButton, True)
        Me.CloseButton.Size = New System.Drawing.Size(28, 20)
        Me.CloseButton.TabIndex = 3
        Me.CloseButton.Text = "Mac"
        '
        'SearchTextBox
        '
        Me.SearchTextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.FormHelpProvider.SetHelpKeyword(Me.SearchTextBox, Global.NetLogbook.My.Resources.ManageRecord.Help_ModifDate_MyFlightTextBox)
        Me.FormHelpProvider.SetHelpNavigator(Me.SearchTextBox, System.Windows.Forms.HelpNavigator.Topic)
        Me.SearchTextBox.Location = New System.Drawing.Point(56, 0)
        Me.SearchTextBox.Name = "SearchTextBox"
        Me.FormHelpProvider.SetShowHelp(Me.SearchTextBox, True)
        Me.SearchTextBox.Size = New System.Drawing.Size(124, 20)
        Me.SearchTextBox.TabIndex = 2
        '
        'DeleteButton
        '
        Me.FormHelpProvider.SetHelpKeyword(Me.DeleteButton, Global.NetLogbook.My.Resources.ManageRecord.Help_ModifDate_Ala32Button)
        Me.FormHelpProvider.SetHelpNavigator(Me.DeleteButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.DeleteButton.Location = New System.Drawing.Point(28, 0)
        Me.DeleteButton.Name = "DeleteButton"
        Me.FormHelpProvider.SetShowHelp(Me.DeleteButton, True)
        Me.DeleteButton.Size = New System.Drawing.Size(28, 20)
        Me.DeleteButton.TabIndex = 1
        Me.DeleteButton.Text = "A32"
        '
        'CopyButton
        '
        Me.FormHelpProvider.SetHelpKeyword(Me.CopyButton, Global.NetLogbook.My.Resources.ManageRecord.Help_NVGLogModifDate_NVGLogNumbButt)
        Me.FormHelpProvider.SetHelpNavigator(Me.CopyButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.CopyButton.Location = New System.Drawing.Point(0, 0)
        Me.CopyButton.Name = "CopyButton"
        Me.FormHelpProvider.SetShowHelp(Me.CopyButton, True)
        Me.CopyButton.Size = New System.Drawing.Size(28, 20)
        Me.CopyButton.TabIndex = 0
        Me.CopyButton.Text = "Log#"
        '
        'FromLabel
        '
        Me.FormHelpProvider.SetHelpKeyword(Me.FromLabel, Global.NetLogbook.My.Resources.ManageRecord.Help_NVGLogModifDate_NVGLogNu)
        Me.FormHelpProvider.SetHelpNavigator(Me.FromLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.FromLabel.Location = New System.Drawing.Point(428, 160)
        Me.FromLabel.Name = "FromLabel"
        Me.FormHelpProvider.SetShowHelp(Me.FromLabel, True)
        Me.FromLabel.Size = New System.Drawing.Size(36, 16)
        Me.FromLabel.TabIndex = 55
        Me.FromLabel.Text = "Log 2"
        '
        'ToLabel
        '
        Me.FormHelpProvider.SetHelpKeyword(Me.ToLabel, "")
        Me.FormHelpProvider.SetHelpNavigator(Me.ToLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.ToLabel.Location = New System.Drawing.Point(476, 160)
        Me.ToLabel.Name = "ToLabel"
        Me.FormHelpProvider.SetShowHelp(Me.ToLabel, True)
        Me.ToLabel.Size = New System.Drawing.Size(36, 16)
        Me.ToLabel.TabIndex = 58
        Me.ToLabel.Text = ""
        '
        'CodeBox
        '
        Me.CodeBox.Enabled = False
        Me.FormHelpProvider.SetHelpKeyword(Me.CodeBox, "")
        Me.FormHelpProvider.SetHelpNavigator(Me.CodeBox, System.Windows.Forms.HelpNavigator.Topic)
        Me.CodeBox.Location = New System.Drawing.Point(476, 212)
        Me.CodeBox.Name = "CodeBox"
        Me.FormHelpProvider.SetShowHelp(Me.CodeBox, True)
        Me.CodeBox.Size = New System.Drawing.Size(28, 20)
        Me.CodeBox.TabIndex = 17
        '
        'UnitLabel
        '
        Me.FormHelpProvider.SetHelpKeyword(Me.UnitLabel, Global.NetLogbook.My.Resources.ManageRecord.Help_NVGLogModifDate_NVGLogDestination)
        Me.FormHelpProvider.SetHelpNavigator(Me.UnitLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.UnitLabel.Location = New System.Drawing.Point(228, 208)
        Me.UnitLabel.Name = "UnitLabel"
        Me.FormHelpProvider.SetShowHelp(Me.UnitLabel, True)
        Me.UnitLabel.Size = New System.Drawing.Size(60, 24)
        Me.UnitLabel.TabIndex = 18
        Me.UnitLabel.Text = "NVG Log 2 "
        Me.UnitLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ApproveButton
        '
        Me.FormHelpProvider.SetHelpKeyword(Me.ApproveButton, Global.NetLogbook.My.Resources.ManageRecord.Help_ModifDate_ApplyAll)
        Me.FormHelpProvider.SetHelpNavigator(Me.ApproveButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.ApproveButton.Location = New System.Drawing.Point(572, 344)
        Me.ApproveButton.Name = "ApproveButton"
        Me.FormHelpProvider.SetShowHelp(Me.ApproveButton, True)
        Me.ApproveButton.Size = New System.Drawing.Size(72, 24)
        Me.ApproveButton.TabIndex = 26
        Me.ApproveButton.Text = "Save and"
        '
        'RatingLabel
        '
        Me.RatingLabel.BackColor = System.Drawing.SystemColors.Control
        Me.RatingLabel.ForeColor = System.Drawing.Color.Green
        Me.FormHelpProvider.SetHelpKeyword(Me.RatingLabel, Global.NetLogbook.My.Resources.ManageRecord.Help_NVGLogModifDate_Hours)
        Me.FormHelpProvider.SetHelpNavigator(Me.RatingLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.RatingLabel.Location = New System.Drawing.Point(539, 136)
        Me.RatingLabel.Name = "RatingLabel"
        Me.FormHelpProvider.SetShowHelp(Me.RatingLabel, True)
        Me.RatingLabel.Size = New System.Drawing.Size(54, 16)
        Me.RatingLabel.TabIndex = 83
        Me.RatingLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'StatusLabel
        '
        Me.StatusLabel.BackColor = System.Drawing.SystemColors.Control
        Me.StatusLabel.ForeColor = System.Drawing.Color.Green
        Me.FormHelpProvider.SetHelpKeyword(Me.StatusLabel, Global.NetLogbook.My.Resources.ManageRecord.Help_ModifDate_GroupeNvg)
        Me.FormHelpProvider.SetHelpNavigator(Me.StatusLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.StatusLabel.Location = New System.Drawing.Point(539, 160)
        Me.StatusLabel.Name = "StatusLabel"
        Me.FormHelpProvider.SetShowHelp(Me.StatusLabel, True)
        Me.StatusLabel.Size = New System.Drawing.Size(54, 16)
        Me.StatusLabel.TabIndex = 84
        Me.StatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SummaryLabel
        '
        Me.SummaryLabel.BackColor = System.Drawing.SystemColors.Control
        Me.SummaryLabel.ForeColor = System.Drawing.Color.Green
        Me.FormHelpProvider.SetHelpKeyword(Me.SummaryLabel, Global.NetLogbook.My.Resources.ManageRecord.Help_ModifDate_GroupeNvgH2)
        Me.FormHelpProvider.SetHelpNavigator(Me.SummaryLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.SummaryLabel.Location = New System.Drawing.Point(539, 184)
        Me.SummaryLabel.Name = "SummaryLabel"
        Me.FormHelpProvider.SetShowHelp(Me.SummaryLabel, True)
        Me.SummaryLabel.Size = New System.Drawing.Size(54, 16)
        Me.SummaryLabel.TabIndex = 85
        Me.SummaryLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'IdBox
        '
        Me.IdBox.Enabled = False
        Me.FormHelpProvider.SetHelpKeyword(Me.IdBox, Global.NetLogbook.My.Resources.ManageRecord.Help_ModifDate_GroupeNvgNumb)
        Me.FormHelpProvider.SetHelpNavigator(Me.IdBox, System.Windows.Forms.HelpNavigator.Topic)
        Me.IdBox.Location = New System.Drawing.Point(476, 184)
        Me.IdBox.Name = "IdBox"
        Me.FormHelpProvider.SetShowHelp(Me.IdBox, True)
        Me.IdBox.Size = New System.Drawing.Size(28, 20)
        Me.IdBox.TabIndex = 15
        '
        'NightBox
        '
        Me.NightBox.Enabled = False
        Me.FormHelpProvider.SetHelpKeyword(Me.NightBox, Global.NetLogbook.My.Resources.ManageRecord.Help_ModifDate_GroupeVn)
        Me.FormHelpProvider.SetHelpNavigator(Me.NightBox, System.Windows.Forms.HelpNavigator.Topic)
        Me.NightBox.Location = New System.Drawing.Point(428, 184)
        Me.NightBox.Name = "NightBox"
        Me.FormHelpProvider.SetShowHelp(Me.NightBox, True)
        Me.NightBox.Size = New System.Drawing.Size(28, 20)
        Me.NightBox.TabIndex = 14
        '
        'NightLabel
        '
        Me.FormHelpProvider.SetHelpKeyword(Me.NightLabel, Global.NetLogbook.My.Resources.ManageRecord.Help_ModifDate_GroupeNvgH3)
        Me.FormHelpProvider.SetHelpNavigator(Me.NightLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.NightLabel.Location = New System.Drawing.Point(368, 188)
        Me.NightLabel.Name = "NightLabel"
        Me.FormHelpProvider.SetShowHelp(Me.NightLabel, True)
        Me.NightLabel.Size = New System.Drawing.Size(56, 16)
        Me.NightLabel.TabIndex = 22
        Me.NightLabel.Text = "Vn / N Go"
        '
        'HomeBaseLabel
        '
        Me.FormHelpProvider.SetHelpKeyword(Me.HomeBaseLabel, Global.NetLogbook.My.Resources.ManageRecord.Help_ModifDate_HomeBase2)
        Me.FormHelpProvider.SetHelpNavigator(Me.HomeBaseLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.HomeBaseLabel.Location = New System.Drawing.Point(368, 244)
        Me.HomeBaseLabel.Name = "HomeBaseLabel"
        Me.FormHelpProvider.SetShowHelp(Me.HomeBaseLabel, True)
        Me.HomeBaseLabel.Size = New System.Drawing.Size(56, 16)
        Me.HomeBaseLabel.TabIndex = 28
        Me.HomeBaseLabel.Text = "Home Base"
        '
        'HomeBaseComboBox
        '
        Me.HomeBaseComboBox.Enabled = False
        Me.FormHelpProvider.SetHelpKeyword(Me.HomeBaseComboBox, Global.NetLogbook.My.Resources.ManageRecord.Help_ModifDate_GroupeNvgBase)
        Me.FormHelpProvider.SetHelpNavigator(Me.HomeBaseComboBox, System.Windows.Forms.HelpNavigator.Topic)
        Me.HomeBaseComboBox.Location = New System.Drawing.Point(428, 240)
        Me.HomeBaseComboBox.Name = "HomeBaseComboBox"
        Me.FormHelpProvider.SetShowHelp(Me.HomeBaseComboBox, True)
        Me.HomeBaseComboBox.Size = New System.Drawing.Size(132, 21)
        Me.HomeBaseComboBox.TabIndex = 18
        '
        'TimesPanel
        '
        Me.TimesPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TimesPanel.Controls.Add(Me.EndFlightTimeBox)
        Me.TimesPanel.Controls.Add(Me.CrewTimeBox)
        Me.TimesPanel.Controls.Add(Me.PreFlightTimeBox)
        Me.TimesPanel.Controls.Add(Me.ToV8TimeBox)
        Me.TimesPanel.Controls.Add(Me.ToV6TimeBox)
        Me.TimesPanel.Controls.Add(Me.ToFlightTimeBox)
        Me.TimesPanel.Controls.Add(Me.ArrivalBlockTimeBox)
        Me.TimesPanel.Controls.Add(Me.DepartureBlockTimeBox)
        Me.TimesPanel.Controls.Add(Me.PostFlightTimeBox)
        Me.TimesPanel.Controls.Add(Me.BeginFlightTimeBox)
        Me.TimesPanel.Controls.Add(Me.TimeRowButton4)
        Me.TimesPanel.Controls.Add(Me.ColumnLabel2)
        Me.TimesPanel.Controls.Add(Me.ColumnLabel1)
        Me.TimesPanel.Controls.Add(Me.TimeRowButton3)
        Me.TimesPanel.Controls.Add(Me.TimeRowButton2)
        Me.TimesPanel.Controls.Add(Me.TimeRowButton1)
        Me.TimesPanel.Controls.Add(Me.TimeRowButton0)
        Me.FormHelpProvider.SetHelpKeyword(Me.TimesPanel, Global.NetLogbook.My.Resources.ManageRecord.Help_ModifDate_TimeBorder)
        Me.FormHelpProvider.SetHelpNavigator(Me.TimesPanel, System.Windows.Forms.HelpNavigator.Topic)
        Me.TimesPanel.Location = New System.Drawing.Point(12, 156)
        Me.TimesPanel.Name = "TimesPanel"
        Me.FormHelpProvider.SetShowHelp(Me.TimesPanel, True)
        Me.TimesPanel.Size = New System.Drawing.Size(208, 180)
        Me.TimesPanel.TabIndex = 9
        '
        'EndFlightTimeBox
        '
        Me.EndFlightTimeBox.DecHM = False
        Me.EndFlightTimeBox.Enabled = False
        Me.EndFlightTimeBox.Location = New System.Drawing.Point(137, 138)
        Me.EndFlightTimeBox.Mins = 0
        Me.EndFlightTimeBox.Name = "EndFlightTimeBox"
        Me.EndFlightTimeBox.Size = New System.Drawing.Size(51, 26)
        Me.EndFlightTimeBox.TabIndex = 118
        Me.EndFlightTimeBox.TimeText = "00:00"
        '
        'CrewTimeBox
        '
        Me.CrewTimeBox.DecHM = False
        Me.CrewTimeBox.Enabled = False
        Me.CrewTimeBox.Location = New System.Drawing.Point(137, 111)
        Me.CrewTimeBox.Mins = 0
        Me.CrewTimeBox.Name = "CrewTimeBox"
        Me.CrewTimeBox.Size = New System.Drawing.Size(51, 26)
        Me.CrewTimeBox.TabIndex = 117
        Me.CrewTimeBox.TimeText = "00:00"
        '
        'PreFlightTimeBox
        '
        Me.PreFlightTimeBox.DecHM = False
        Me.PreFlightTimeBox.Enabled = False
        Me.PreFlightTimeBox.Location = New System.Drawing.Point(137, 84)
        Me.PreFlightTimeBox.Mins = 0
        Me.PreFlightTimeBox.Name = "PreFlightTimeBox"
        Me.PreFlightTimeBox.Size = New System.Drawing.Size(51, 26)
        Me.PreFlightTimeBox.TabIndex = 116
        Me.PreFlightTimeBox.TimeText = "00:00"
        '
        'ToV8TimeBox
        '
        Me.ToV8TimeBox.DecHM = False
        Me.ToV8TimeBox.Enabled = False
        Me.ToV8TimeBox.Location = New System.Drawing.Point(137, 57)
        Me.ToV8TimeBox.Mins = 0
        Me.ToV8TimeBox.Name = "ToV8TimeBox"
        Me.ToV8TimeBox.Size = New System.Drawing.Size(51, 26)
        Me.ToV8TimeBox.TabIndex = 115
        Me.ToV8TimeBox.TimeText = "00:00"
        '
        'ToV6TimeBox
        '
        Me.ToV6TimeBox.DecHM = False
        Me.ToV6TimeBox.Enabled = False
        Me.ToV6TimeBox.Location = New System.Drawing.Point(137, 30)
        Me.ToV6TimeBox.Mins = 0
        Me.ToV6TimeBox.Name = "ToV6TimeBox"
        Me.ToV6TimeBox.Size = New System.Drawing.Size(51, 26)
        Me.ToV6TimeBox.TabIndex = 114
        Me.ToV6TimeBox.TimeText = "00:00"
        '
        'ToFlightTimeBox
        '
        Me.ToFlightTimeBox.DecHM = False
        Me.ToFlightTimeBox.Enabled = False
        Me.ToFlightTimeBox.Location = New System.Drawing.Point(80, 138)
        Me.ToFlightTimeBox.Mins = 0
        Me.ToFlightTimeBox.Name = "ToFlightTimeBox"
        Me.ToFlightTimeBox.Size = New System.Drawing.Size(51, 26)
        Me.ToFlightTimeBox.TabIndex = 113
        Me.ToFlightTimeBox.TimeText = "00:00"
        '
        'ArrivalBlockTimeBox
        '
        Me.ArrivalBlockTimeBox.DecHM = False
        Me.ArrivalBlockTimeBox.Enabled = False
        Me.ArrivalBlockTimeBox.Location = New System.Drawing.Point(80, 111)
        Me.ArrivalBlockTimeBox.Mins = 0
        Me.ArrivalBlockTimeBox.Name = "ArrivalBlockTimeBox"
        Me.ArrivalBlockTimeBox.Size = New System.Drawing.Size(51, 26)
        Me.ArrivalBlockTimeBox.TabIndex = 112
        Me.ArrivalBlockTimeBox.TimeText = "00:00"
        '
        'DepartureBlockTimeBox
        '
        Me.DepartureBlockTimeBox.DecHM = False
        Me.DepartureBlockTimeBox.Enabled = False
        Me.DepartureBlockTimeBox.Location = New System.Drawing.Point(80, 84)
        Me.DepartureBlockTimeBox.Mins = 0
        Me.DepartureBlockTimeBox.Name = "DepartureBlockTimeBox"
        Me.DepartureBlockTimeBox.Size = New System.Drawing.Size(51, 26)
        Me.DepartureBlockTimeBox.TabIndex = 111
        Me.DepartureBlockTimeBox.TimeText = "00:00"
        '
        'PostFlightTimeBox
        '
        Me.PostFlightTimeBox.DecHM = False
        Me.PostFlightTimeBox.Enabled = False
        Me.PostFlightTimeBox.Location = New System.Drawing.Point(80, 57)
        Me.PostFlightTimeBox.Mins = 0
        Me.PostFlightTimeBox.Name = "PostFlightTimeBox"
        Me.PostFlightTimeBox.Size = New System.Drawing.Size(51, 26)
        Me.PostFlightTimeBox.TabIndex = 110
        Me.PostFlightTimeBox.TimeText = "00:00"
        '
        'BeginFlightTimeBox
        '
        Me.BeginFlightTimeBox.DecHM = False
        Me.BeginFlightTimeBox.Enabled = False
        Me.BeginFlightTimeBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BeginFlightTimeBox.Location = New System.Drawing.Point(80, 30)
        Me.BeginFlightTimeBox.Mins = 0
        Me.BeginFlightTimeBox.Name = "BeginFlightTimeBox"
        Me.BeginFlightTimeBox.Size = New System.Drawing.Size(51, 26)
        Me.BeginFlightTimeBox.TabIndex = 109
        Me.BeginFlightTimeBox.TimeText = "00:00"
        '
        'TimeRowButton4
        '
        Me.TimeRowButton4.Enabled = False
        Me.FormHelpProvider.SetHelpKeyword(Me.TimeRowButton4, "")
        Me.FormHelpProvider.SetHelpNavigator(Me.TimeRowButton4, System.Windows.Forms.HelpNavigator.Topic)
        Me.TimeRowButton4.Location = New System.Drawing.Point(4, 144)
        Me.TimeRowButton4.Name = "TimeRowButton4"
        Me.FormHelpProvider.SetShowHelp(Me.TimeRowButton4, True)
        Me.TimeRowButton4.Size = New System.Drawing.Size(64, 20)
        Me.TimeRowButton4.TabIndex = 4
        Me.TimeRowButton4.Text = ""
        '
        'ColumnLabel2
        '
        Me.FormHelpProvider.SetHelpKeyword(Me.ColumnLabel2, "")
        Me.FormHelpProvider.SetHelpNavigator(Me.ColumnLabel2, System.Windows.Forms.HelpNavigator.Topic)
        Me.ColumnLabel2.Location = New System.Drawing.Point(148, 4)
        Me.ColumnLabel2.Name = "ColumnLabel2"
        Me.FormHelpProvider.SetShowHelp(Me.ColumnLabel2, True)
        Me.ColumnLabel2.Size = New System.Drawing.Size(44, 20)
        Me.ColumnLabel2.TabIndex = 108
        Me.ColumnLabel2.Text = ""
        '
        'ColumnLabel1
        '
        Me.FormHelpProvider.SetHelpKeyword(Me.ColumnLabel1, "")
        Me.FormHelpProvider.SetHelpNavigator(Me.ColumnLabel1, System.Windows.Forms.HelpNavigator.Topic)
        Me.ColumnLabel1.Location = New System.Drawing.Point(87, 5)
        Me.ColumnLabel1.Name = "ColumnLabel1"
        Me.FormHelpProvider.SetShowHelp(Me.ColumnLabel1, True)
        Me.ColumnLabel1.Size = New System.Drawing.Size(44, 20)
        Me.ColumnLabel1.TabIndex = 107
        Me.ColumnLabel1.Text = "Log 2"
        '
        'TimeRowButton3
        '
        Me.TimeRowButton3.Enabled = False
        Me.FormHelpProvider.SetHelpKeyword(Me.TimeRowButton3, "")
        Me.FormHelpProvider.SetHelpNavigator(Me.TimeRowButton3, System.Windows.Forms.HelpNavigator.Topic)
        Me.TimeRowButton3.Location = New System.Drawing.Point(4, 117)
        Me.TimeRowButton3.Name = "TimeRowButton3"
        Me.FormHelpProvider.SetShowHelp(Me.TimeRowButton3, True)
        Me.TimeRowButton3.Size = New System.Drawing.Size(64, 20)
        Me.TimeRowButton3.TabIndex = 3
        Me.TimeRowButton3.Text = ""
        '
        'TimeRowButton2
        '
        Me.TimeRowButton2.Enabled = False
        Me.FormHelpProvider.SetHelpKeyword(Me.TimeRowButton2, "")
        Me.FormHelpProvider.SetHelpNavigator(Me.TimeRowButton2, System.Windows.Forms.HelpNavigator.Topic)
        Me.TimeRowButton2.Location = New System.Drawing.Point(4, 90)
        Me.TimeRowButton2.Name = "TimeRowButton2"
        Me.FormHelpProvider.SetShowHelp(Me.TimeRowButton2, True)
        Me.TimeRowButton2.Size = New System.Drawing.Size(64, 20)
        Me.TimeRowButton2.TabIndex = 2
        Me.TimeRowButton2.Text = ""
        '
        'TimeRowButton1
        '
        Me.TimeRowButton1.Enabled = False
        Me.FormHelpProvider.SetHelpKeyword(Me.TimeRowButton1, "")
        Me.FormHelpProvider.SetHelpNavigator(Me.TimeRowButton1, System.Windows.Forms.HelpNavigator.Topic)
        Me.TimeRowButton1.Location = New System.Drawing.Point(4, 63)
        Me.TimeRowButton1.Name = "TimeRowButton1"
        Me.FormHelpProvider.SetShowHelp(Me.TimeRowButton1, True)
        Me.TimeRowButton1.Size = New System.Drawing.Size(64, 20)
        Me.TimeRowButton1.TabIndex = 1
        Me.TimeRowButton1.Text = ""
        '
        'TimeRowButton0
        '
        Me.TimeRowButton0.Enabled = False
        Me.FormHelpProvider.SetHelpKeyword(Me.TimeRowButton0, "")
        Me.FormHelpProvider.SetHelpNavigator(Me.TimeRowButton0, System.Windows.Forms.HelpNavigator.Topic)
        Me.TimeRowButton0.Location = New System.Drawing.Point(4, 36)
        Me.TimeRowButton0.Name = "TimeRowButton0"
        Me.FormHelpProvider.SetShowHelp(Me.TimeRowButton0, True)
        Me.TimeRowButton0.Size = New System.Drawing.Size(64, 20)
        Me.TimeRowButton0.TabIndex = 0
        Me.TimeRowButton0.Text = ""
        '
        'TotalLabel
        '
        Me.TotalLabel.AutoSize = True
        Me.TotalLabel.ForeColor = System.Drawing.Color.Green
        Me.FormHelpProvider.SetHelpKeyword(Me.TotalLabel, "")
        Me.FormHelpProvider.SetHelpNavigator(Me.TotalLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.TotalLabel.Location = New System.Drawing.Point(90, 131)
        Me.TotalLabel.Name = "TotalLabel"
        Me.FormHelpProvider.SetShowHelp(Me.TotalLabel, True)
        Me.TotalLabel.Size = New System.Drawing.Size(0, 13)
        Me.TotalLabel.TabIndex = 107
        Me.TotalLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ApplyButton
        '
        Me.ApplyButton.Enabled = False
        Me.FormHelpProvider.SetHelpKeyword(Me.ApplyButton, "")
        Me.FormHelpProvider.SetHelpNavigator(Me.ApplyButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.ApplyButton.Location = New System.Drawing.Point(228, 272)
        Me.ApplyButton.Name = "ApplyButton"
        Me.FormHelpProvider.SetShowHelp(Me.ApplyButton, True)
        Me.ApplyButton.Size = New System.Drawing.Size(68, 24)
        Me.ApplyButton.TabIndex = 13
        Me.ApplyButton.Text = ""
        '
        'ArrivalDatePicker
        '
        Me.ArrivalDatePicker.CustomFormat = ""
        Me.ArrivalDatePicker.Enabled = False
        Me.ArrivalDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.FormHelpProvider.SetHelpKeyword(Me.ArrivalDatePicker, Global.NetLogbook.My.Resources.ManageRecord.Help_ModifDate_ArrivDate)
        Me.FormHelpProvider.SetHelpNavigator(Me.ArrivalDatePicker, System.Windows.Forms.HelpNavigator.Topic)
        Me.ArrivalDatePicker.Location = New System.Drawing.Point(515, 108)
        Me.ArrivalDatePicker.Name = "ArrivalDatePicker"
        Me.FormHelpProvider.SetShowHelp(Me.ArrivalDatePicker, True)
        Me.ArrivalDatePicker.ShowUpDown = True
        Me.ArrivalDatePicker.Size = New System.Drawing.Size(55, 20)
        Me.ArrivalDatePicker.TabIndex = 6
        Me.ArrivalDatePicker.Value = New Date(2010, 7, 24, 0, 0, 0, 0)
        '
        'ArrivalTimePicker
        '
        Me.ArrivalTimePicker.CustomFormat = ""
        Me.ArrivalTimePicker.Enabled = False
        Me.ArrivalTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.FormHelpProvider.SetHelpKeyword(Me.ArrivalTimePicker, Global.NetLogbook.My.Resources.ManageRecord.Help_ModifDate_ArrivalTime)
        Me.FormHelpProvider.SetHelpNavigator(Me.ArrivalTimePicker, System.Windows.Forms.HelpNavigator.Topic)
        Me.ArrivalTimePicker.Location = New System.Drawing.Point(591, 108)
        Me.ArrivalTimePicker.Name = "ArrivalTimePicker"
        Me.FormHelpProvider.SetShowHelp(Me.ArrivalTimePicker, True)
        Me.ArrivalTimePicker.ShowUpDown = True
        Me.ArrivalTimePicker.Size = New System.Drawing.Size(55, 20)
        Me.ArrivalTimePicker.TabIndex = 8
        Me.ArrivalTimePicker.Value = New Date(2010, 7, 24, 0, 0, 0, 0)
        '
        'FormHelpProvider
        '
        Me.FormHelpProvider.HelpNamespace = "ModifDate.chm"
        '
        'TitleLabel
        '
        Me.TitleLabel.BackColor = System.Drawing.SystemColors.Control
        Me.TitleLabel.ForeColor = System.Drawing.Color.Green
        Me.FormHelpProvider.SetHelpKeyword(Me.TitleLabel, Global.NetLogbook.My.Resources.ManageRecord.Help_ModifDate_GroupeNvgH2)
        Me.FormHelpProvider.SetHelpNavigator(Me.TitleLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.TitleLabel.Location = New System.Drawing.Point(591, 184)
        Me.TitleLabel.Name = "TitleLabel"
        Me.FormHelpProvider.SetShowHelp(Me.TitleLabel, True)
        Me.TitleLabel.Size = New System.Drawing.Size(40, 16)
        Me.TitleLabel.TabIndex = 113
        Me.TitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DateLabel
        '
        Me.DateLabel.BackColor = System.Drawing.SystemColors.Control
        Me.DateLabel.ForeColor = System.Drawing.Color.Green
        Me.FormHelpProvider.SetHelpKeyword(Me.DateLabel, Global.NetLogbook.My.Resources.ManageRecord.Help_ModifDate_GroupeNvg)
        Me.FormHelpProvider.SetHelpNavigator(Me.DateLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.DateLabel.Location = New System.Drawing.Point(591, 160)
        Me.DateLabel.Name = "DateLabel"
        Me.FormHelpProvider.SetShowHelp(Me.DateLabel, True)
        Me.DateLabel.Size = New System.Drawing.Size(40, 16)
        Me.DateLabel.TabIndex = 112
        Me.DateLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TimeLabel
        '
        Me.TimeLabel.BackColor = System.Drawing.SystemColors.Control
        Me.TimeLabel.ForeColor = System.Drawing.Color.Green
        Me.FormHelpProvider.SetHelpKeyword(Me.TimeLabel, Global.NetLogbook.My.Resources.ManageRecord.Help_NVGLogModifDate_Hours)
        Me.FormHelpProvider.SetHelpNavigator(Me.TimeLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.TimeLabel.Location = New System.Drawing.Point(591, 136)
        Me.TimeLabel.Name = "TimeLabel"
        Me.FormHelpProvider.SetShowHelp(Me.TimeLabel, True)
        Me.TimeLabel.Size = New System.Drawing.Size(40, 16)
        Me.TimeLabel.TabIndex = 111
        Me.TimeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SaveButton
        '
        Me.FormHelpProvider.SetHelpKeyword(Me.SaveButton, Global.NetLogbook.My.Resources.ManageRecord.Help_ModifDate_DirectTo)
        Me.FormHelpProvider.SetHelpNavigator(Me.SaveButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.SaveButton.Image = CType(resources.GetObject("btnOK.Image"), System.Drawing.Image)
        Me.SaveButton.Location = New System.Drawing.Point(432, 6)
        Me.SaveButton.Name = "SaveButton"
        Me.FormHelpProvider.SetShowHelp(Me.SaveButton, True)
        Me.SaveButton.Size = New System.Drawing.Size(24, 24)
        Me.SaveButton.TabIndex = 114
        '
        'CancelButton
        '
        Me.FormHelpProvider.SetHelpKeyword(Me.CancelButton, Global.NetLogbook.My.Resources.ManageRecord.Help_ModifDate_DirectTo)
        Me.FormHelpProvider.SetHelpNavigator(Me.CancelButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.CancelButton.Image = CType(resources.GetObject("btn_ApplyLog.Image"), System.Drawing.Image)
        Me.CancelButton.Location = New System.Drawing.Point(620, 6)
        Me.CancelButton.Name = "CancelButton"
        Me.FormHelpProvider.SetShowHelp(Me.CancelButton, True)
        Me.CancelButton.Size = New System.Drawing.Size(24, 24)
        Me.CancelButton.TabIndex = 115
        '
        '_bookingData
        '
        Me._bookingData.DataSetName = "BookingData"
        '
        'NightTimeBox1
        '
        Me.NightTimeBox1.DecHM = False
        Me.NightTimeBox1.Enabled = False
        Me.NightTimeBox1.Location = New System.Drawing.Point(300, 178)
        Me.NightTimeBox1.Mins = 0
        Me.NightTimeBox1.Name = "NightTimeBox1"
        Me.NightTimeBox1.Size = New System.Drawing.Size(51, 26)
        Me.NightTimeBox1.TabIndex = 10
        Me.NightTimeBox1.TimeText = "00:00"
        '
        'NightTimeBox2
        '
        Me.NightTimeBox2.DecHM = False
        Me.NightTimeBox2.Enabled = False
        Me.NightTimeBox2.Location = New System.Drawing.Point(300, 207)
        Me.NightTimeBox2.Mins = 0
        Me.NightTimeBox2.Name = "NightTimeBox2"
        Me.NightTimeBox2.Size = New System.Drawing.Size(51, 26)
        Me.NightTimeBox2.TabIndex = 11
        Me.NightTimeBox2.TimeText = "00:00"
        '
        'NightTimeBox3
        '
        Me.NightTimeBox3.DecHM = False
        Me.NightTimeBox3.Enabled = False
        Me.NightTimeBox3.Location = New System.Drawing.Point(300, 236)
        Me.NightTimeBox3.Mins = 0
        Me.NightTimeBox3.Name = "NightTimeBox3"
        Me.NightTimeBox3.Size = New System.Drawing.Size(51, 25)
        Me.NightTimeBox3.TabIndex = 12
        Me.NightTimeBox3.TimeText = "00:00"
        '
        'BaseComboBox
        '
        Me.BaseComboBox.Enabled = False
        Me.BaseComboBox.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BaseComboBox.Location = New System.Drawing.Point(148, 31)
        Me.BaseComboBox.MatchingMethod = WildCombo.StringMatchingMethod.NoWildcards
        Me.BaseComboBox.Name = "BaseComboBox"
        Me.BaseComboBox.Size = New System.Drawing.Size(98, 23)
        Me.BaseComboBox.TabIndex = 1
        '
        'TimeEntryForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(654, 408)
        Me.Controls.Add(Me.BaseComboBox)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.TitleLabel)
        Me.Controls.Add(Me.DateLabel)
        Me.Controls.Add(Me.TimeLabel)
        Me.Controls.Add(Me.NightTimeBox3)
        Me.Controls.Add(Me.NightTimeBox2)
        Me.Controls.Add(Me.NightTimeBox1)
        Me.Controls.Add(Me.ArrivalTimePicker)
        Me.Controls.Add(Me.ArrivalDatePicker)
        Me.Controls.Add(Me.ApplyButton)
        Me.Controls.Add(Me.TotalLabel)
        Me.Controls.Add(Me.TimesPanel)
        Me.Controls.Add(Me.HomeBaseComboBox)
        Me.Controls.Add(Me.HomeBaseLabel)
        Me.Controls.Add(Me.IdBox)
        Me.Controls.Add(Me.NightBox)
        Me.Controls.Add(Me.CodeBox)
        Me.Controls.Add(Me.NameBox)
        Me.Controls.Add(Me.CommentBox)
        Me.Controls.Add(Me.TaskLabel)
        Me.Controls.Add(Me.ProjectLabel)
        Me.Controls.Add(Me.EmployeeLabel)
        Me.Controls.Add(Me.NoteLabel)
        Me.Controls.Add(Me.BreakLabel)
        Me.Controls.Add(Me.ShiftLabel)
        Me.Controls.Add(Me.EndLabel)
        Me.Controls.Add(Me.StartLabel)
        Me.Controls.Add(Me.ReferenceBox)
        Me.Controls.Add(Me.DescriptionBox)
        Me.Controls.Add(Me.EndTextBox)
        Me.Controls.Add(Me.StartTextBox)
        Me.Controls.Add(Me.NightLabel)
        Me.Controls.Add(Me.SummaryLabel)
        Me.Controls.Add(Me.StatusLabel)
        Me.Controls.Add(Me.RatingLabel)
        Me.Controls.Add(Me.ApproveButton)
        Me.Controls.Add(Me.UnitLabel)
        Me.Controls.Add(Me.ToLabel)
        Me.Controls.Add(Me.FromLabel)
        Me.Controls.Add(Me.EntryPanel)
        Me.Controls.Add(Me.RefreshButton)
        Me.Controls.Add(Me.PreviousButton)
        Me.Controls.Add(Me.RedoButton)
        Me.Controls.Add(Me.UndoButton)
        Me.Controls.Add(Me.ResetButton)
        Me.Controls.Add(Me.RejectButton)
        Me.Controls.Add(Me.OvertimeLabel)
        Me.Controls.Add(Me.HoursLabel)
        Me.Controls.Add(Me.CommentLabel)
        Me.Controls.Add(Me.CostCodeLabel)
        Me.Controls.Add(Me.HelpButton)
        Me.Controls.Add(Me.BrowseButton)
        Me.Controls.Add(Me.PrintButton)
        Me.Controls.Add(Me.NextButton)
        Me.Controls.Add(Me.ExportButton)
        Me.Controls.Add(Me.DateTimePicker)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.FormHelpProvider.SetHelpKeyword(Me, "03_Manage_flight.htm#ModifFlightDate")
        Me.FormHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "TimeEntryForm"
        Me.FormHelpProvider.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Modify - Change : Date, Pln, Destination, Crew complement, Mach and time"
        Me.EntryPanel.ResumeLayout(False)
        Me.EntryPanel.PerformLayout()
        Me.TimesPanel.ResumeLayout(False)
        CType(Me._bookingData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
