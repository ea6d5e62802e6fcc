Partial Public NotInheritable Class OptionsForm
    Inherits System.Windows.Forms.Form

    ' Required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OptionsForm))
        Me.MainTabs = New System.Windows.Forms.TabControl
        Me.DisplayTab = New System.Windows.Forms.TabPage
        Me.PreviewCheck = New System.Windows.Forms.CheckBox
        Me.LogCheck = New System.Windows.Forms.CheckBox
        Me.UnitLabel = New System.Windows.Forms.Label
        Me.RegexModeCombo = New System.Windows.Forms.ComboBox
        Me.PatternLabel = New System.Windows.Forms.Label
        Me.PatternCombo = New System.Windows.Forms.ComboBox
        Me.PlaceholderLabel = New System.Windows.Forms.Label
        Me.PlaceholderTextBox = New System.Windows.Forms.TextBox
        Me.ShowAircraftTypeCheck = New System.Windows.Forms.CheckBox
        Me.NotLoggedCheck = New System.Windows.Forms.CheckBox
        Me.ShowSwitchTypeCheck = New System.Windows.Forms.CheckBox
        Me.DeleteOnToggleCheck = New System.Windows.Forms.CheckBox
        Me.DeleteOnSelectionCheck = New System.Windows.Forms.CheckBox
        Me.UpperPickButton = New System.Windows.Forms.Button
        Me.LowerPickButton = New System.Windows.Forms.Button
        Me.LoadWindowSizeCheck = New System.Windows.Forms.CheckBox
        Me.LoadWindowLocationCheck = New System.Windows.Forms.CheckBox
        Me.LowerPathTextBox = New System.Windows.Forms.TextBox
        Me.PrintList = New System.Windows.Forms.ListBox
        Me.PrintLabel = New System.Windows.Forms.Label
        Me.UpperPathTextBox = New System.Windows.Forms.TextBox
        Me.LowSpeedList = New System.Windows.Forms.ListBox
        Me.LowSpeedLabel = New System.Windows.Forms.Label
        Me.ScrollTextBox = New System.Windows.Forms.TextBox
        Me.ScrollList = New System.Windows.Forms.ListBox
        Me.ScrollLabel = New System.Windows.Forms.Label
        Me.PlaybackTextBox = New System.Windows.Forms.TextBox
        Me.PlaybackList = New System.Windows.Forms.ListBox
        Me.PlaybackLabel = New System.Windows.Forms.Label
        Me.AdvancedTextBox = New System.Windows.Forms.TextBox
        Me.AdvancedList = New System.Windows.Forms.ListBox
        Me.AdvancedLabel = New System.Windows.Forms.Label
        Me.GeneralList = New System.Windows.Forms.ListBox
        Me.GeneralLabel = New System.Windows.Forms.Label
        Me.WindowTab = New System.Windows.Forms.TabPage
        Me.TabsGroup = New System.Windows.Forms.GroupBox
        Me.TabButton16 = New System.Windows.Forms.Button
        Me.TabButton15 = New System.Windows.Forms.Button
        Me.TabButton14 = New System.Windows.Forms.Button
        Me.TabButton13 = New System.Windows.Forms.Button
        Me.TabButton12 = New System.Windows.Forms.Button
        Me.TabButton11 = New System.Windows.Forms.Button
        Me.TabButton10 = New System.Windows.Forms.Button
        Me.TabButton9 = New System.Windows.Forms.Button
        Me.RunButton = New System.Windows.Forms.Button
        Me.StopButton = New System.Windows.Forms.Button
        Me.ResetButton = New System.Windows.Forms.Button
        Me.BrowseButton = New System.Windows.Forms.Button
        Me.SaveButton = New System.Windows.Forms.Button
        Me.LoadButton = New System.Windows.Forms.Button
        Me.TabButton2 = New System.Windows.Forms.Button
        Me.ExitButton = New System.Windows.Forms.Button
        Me.TabsLabel = New System.Windows.Forms.Label
        Me.TabsCombo = New System.Windows.Forms.ComboBox
        Me.SampleLabel = New System.Windows.Forms.Label
        Me.FontInfoLabel = New System.Windows.Forms.Label
        Me.TabOptionButton = New System.Windows.Forms.Button
        Me.TabsCheck = New System.Windows.Forms.CheckBox
        Me.TabBottomButton = New System.Windows.Forms.Button
        Me.TabTopButton = New System.Windows.Forms.Button
        Me.SettingsTab = New System.Windows.Forms.TabPage
        Me.OptionsGroup = New System.Windows.Forms.GroupBox
        Me.ChooseButton = New System.Windows.Forms.Button
        Me.RemoveButton = New System.Windows.Forms.Button
        Me.AddButton = New System.Windows.Forms.Button
        Me.SizeGroup = New System.Windows.Forms.GroupBox
        Me.UpButton = New System.Windows.Forms.Button
        Me.DownButton = New System.Windows.Forms.Button
        Me.XNumeric = New System.Windows.Forms.NumericUpDown
        Me.YNumeric = New System.Windows.Forms.NumericUpDown
        Me.ZNumeric = New System.Windows.Forms.NumericUpDown
        Me.MinNumeric = New System.Windows.Forms.NumericUpDown
        Me.MaxNumeric = New System.Windows.Forms.NumericUpDown
        Me.StepNumeric = New System.Windows.Forms.NumericUpDown
        Me.XLabel = New System.Windows.Forms.Label
        Me.YLabel = New System.Windows.Forms.Label
        Me.ZLabel = New System.Windows.Forms.Label
        Me.MinLabel = New System.Windows.Forms.Label
        Me.MaxLabel = New System.Windows.Forms.Label
        Me.TopRowLabel = New System.Windows.Forms.Label
        Me.WidthNumeric = New System.Windows.Forms.NumericUpDown
        Me.WidthLabel = New System.Windows.Forms.Label
        Me.HeightLabel = New System.Windows.Forms.Label
        Me.HeightNumeric = New System.Windows.Forms.NumericUpDown
        Me.DepthLabel = New System.Windows.Forms.Label
        Me.UnitsLabel = New System.Windows.Forms.Label
        Me.PluginsTab = New System.Windows.Forms.TabPage
        Me.ConfigButton = New System.Windows.Forms.Button
        Me.NameTextBox = New System.Windows.Forms.TextBox
        Me.NameLabel = New System.Windows.Forms.Label
        Me.PathTextBox = New System.Windows.Forms.TextBox
        Me.PathLabel = New System.Windows.Forms.Label
        Me.ValueTextBox = New System.Windows.Forms.TextBox
        Me.ValueLabel = New System.Windows.Forms.Label
        Me.EnableCheck = New System.Windows.Forms.CheckBox
        Me.ServiceButton = New System.Windows.Forms.Button
        Me.RegionalTab = New System.Windows.Forms.TabPage
        Me.StatusLabel = New System.Windows.Forms.Label
        Me.PreviewBox = New System.Windows.Forms.PictureBox
        Me.PictureButton = New System.Windows.Forms.Button
        Me.CountNumeric = New System.Windows.Forms.NumericUpDown
        Me.CountLabel = New System.Windows.Forms.Label
        Me.AutoCheck = New System.Windows.Forms.CheckBox
        Me.SpinnerNumeric = New System.Windows.Forms.NumericUpDown
        Me.SpinnerLabel = New System.Windows.Forms.Label
        Me.OkDialogButton = New System.Windows.Forms.Button
        Me.CancelDialogButton = New System.Windows.Forms.Button
        Me.ColorChooser = New System.Windows.Forms.ColorDialog
        Me.FontChooser = New System.Windows.Forms.FontDialog
        Me.HelpProvider = New System.Windows.Forms.HelpProvider
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.MainTabs.SuspendLayout()
        Me.DisplayTab.SuspendLayout()
        Me.WindowTab.SuspendLayout()
        Me.TabsGroup.SuspendLayout()
        Me.SettingsTab.SuspendLayout()
        Me.OptionsGroup.SuspendLayout()
        Me.SizeGroup.SuspendLayout()
        CType(Me.XNumeric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.YNumeric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ZNumeric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MinNumeric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MaxNumeric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StepNumeric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WidthNumeric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HeightNumeric, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PluginsTab.SuspendLayout()
        Me.RegionalTab.SuspendLayout()
        CType(Me.PreviewBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CountNumeric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinnerNumeric, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainTabs
        '
        Me.MainTabs.Controls.Add(Me.DisplayTab)
        Me.MainTabs.Controls.Add(Me.WindowTab)
        Me.MainTabs.Controls.Add(Me.SettingsTab)
        Me.MainTabs.Controls.Add(Me.PluginsTab)
        Me.MainTabs.Controls.Add(Me.RegionalTab)
        Me.HelpProvider.SetHelpKeyword(Me.MainTabs, StackGuard.cr(-1286707312))
        Me.HelpProvider.SetHelpNavigator(Me.MainTabs, System.Windows.Forms.HelpNavigator.Topic)
        Me.MainTabs.Location = New System.Drawing.Point(20, 16)
        Me.MainTabs.Name = "MainTabs"
        Me.MainTabs.SelectedIndex = 0
        Me.HelpProvider.SetShowHelp(Me.MainTabs, True)
        Me.MainTabs.Size = New System.Drawing.Size(392, 491)
        Me.MainTabs.TabIndex = 19
        '
        'DisplayTab
        '
        Me.DisplayTab.Controls.Add(Me.PreviewCheck)
        Me.DisplayTab.Controls.Add(Me.LogCheck)
        Me.DisplayTab.Controls.Add(Me.UnitLabel)
        Me.DisplayTab.Controls.Add(Me.RegexModeCombo)
        Me.DisplayTab.Controls.Add(Me.PatternLabel)
        Me.DisplayTab.Controls.Add(Me.PatternCombo)
        Me.DisplayTab.Controls.Add(Me.PlaceholderLabel)
        Me.DisplayTab.Controls.Add(Me.PlaceholderTextBox)
        Me.DisplayTab.Controls.Add(Me.ShowAircraftTypeCheck)
        Me.DisplayTab.Controls.Add(Me.NotLoggedCheck)
        Me.DisplayTab.Controls.Add(Me.ShowSwitchTypeCheck)
        Me.DisplayTab.Controls.Add(Me.DeleteOnToggleCheck)
        Me.DisplayTab.Controls.Add(Me.DeleteOnSelectionCheck)
        Me.DisplayTab.Controls.Add(Me.UpperPickButton)
        Me.DisplayTab.Controls.Add(Me.LowerPickButton)
        Me.DisplayTab.Controls.Add(Me.LoadWindowSizeCheck)
        Me.DisplayTab.Controls.Add(Me.LoadWindowLocationCheck)
        Me.DisplayTab.Controls.Add(Me.LowerPathTextBox)
        Me.DisplayTab.Controls.Add(Me.PrintList)
        Me.DisplayTab.Controls.Add(Me.PrintLabel)
        Me.DisplayTab.Controls.Add(Me.UpperPathTextBox)
        Me.DisplayTab.Controls.Add(Me.LowSpeedList)
        Me.DisplayTab.Controls.Add(Me.LowSpeedLabel)
        Me.DisplayTab.Controls.Add(Me.ScrollTextBox)
        Me.DisplayTab.Controls.Add(Me.ScrollList)
        Me.DisplayTab.Controls.Add(Me.ScrollLabel)
        Me.DisplayTab.Controls.Add(Me.PlaybackTextBox)
        Me.DisplayTab.Controls.Add(Me.PlaybackList)
        Me.DisplayTab.Controls.Add(Me.PlaybackLabel)
        Me.DisplayTab.Controls.Add(Me.AdvancedTextBox)
        Me.DisplayTab.Controls.Add(Me.AdvancedList)
        Me.DisplayTab.Controls.Add(Me.AdvancedLabel)
        Me.DisplayTab.Controls.Add(Me.GeneralList)
        Me.DisplayTab.Controls.Add(Me.GeneralLabel)
        Me.HelpProvider.SetHelpKeyword(Me.DisplayTab, StackGuard.cr(-1286707258))
        Me.HelpProvider.SetHelpNavigator(Me.DisplayTab, System.Windows.Forms.HelpNavigator.Topic)
        Me.DisplayTab.Location = New System.Drawing.Point(4, 22)
        Me.DisplayTab.Name = "DisplayTab"
        Me.HelpProvider.SetShowHelp(Me.DisplayTab, True)
        Me.DisplayTab.Size = New System.Drawing.Size(384, 465)
        Me.DisplayTab.TabIndex = 0
        Me.DisplayTab.Text = "Aircraft Types Display"
        Me.DisplayTab.UseVisualStyleBackColor = True
        '
        'PreviewCheck
        '
        Me.PreviewCheck.Checked = True
        Me.PreviewCheck.CheckState = System.Windows.Forms.CheckState.Checked
        Me.HelpProvider.SetHelpKeyword(Me.PreviewCheck, StackGuard.cr(-1286707443))
        Me.HelpProvider.SetHelpNavigator(Me.PreviewCheck, System.Windows.Forms.HelpNavigator.Topic)
        Me.PreviewCheck.Location = New System.Drawing.Point(200, 381)
        Me.PreviewCheck.Name = "PreviewCheck"
        Me.HelpProvider.SetShowHelp(Me.PreviewCheck, True)
        Me.PreviewCheck.Size = New System.Drawing.Size(116, 20)
        Me.PreviewCheck.TabIndex = 52
        Me.PreviewCheck.Text = "Show Type"
        '
        'LogCheck
        '
        Me.HelpProvider.SetHelpKeyword(Me.LogCheck, StackGuard.cr(-1286707373))
        Me.HelpProvider.SetHelpNavigator(Me.LogCheck, System.Windows.Forms.HelpNavigator.Topic)
        Me.LogCheck.Location = New System.Drawing.Point(36, 378)
        Me.LogCheck.Name = "LogCheck"
        Me.HelpProvider.SetShowHelp(Me.LogCheck, True)
        Me.LogCheck.Size = New System.Drawing.Size(132, 20)
        Me.LogCheck.TabIndex = 51
        Me.LogCheck.Text = "Regex Format"
        '
        'UnitLabel
        '
        Me.HelpProvider.SetHelpKeyword(Me.UnitLabel, StackGuard.cr(-1286708033))
        Me.HelpProvider.SetHelpNavigator(Me.UnitLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.UnitLabel.Location = New System.Drawing.Point(36, 438)
        Me.UnitLabel.Name = "UnitLabel"
        Me.HelpProvider.SetShowHelp(Me.UnitLabel, True)
        Me.UnitLabel.Size = New System.Drawing.Size(96, 16)
        Me.UnitLabel.TabIndex = 50
        Me.UnitLabel.Text = "Regex Mode"
        '
        'RegexModeCombo
        '
        Me.RegexModeCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.HelpProvider.SetHelpKeyword(Me.RegexModeCombo, StackGuard.cr(-1286707977))
        Me.HelpProvider.SetHelpNavigator(Me.RegexModeCombo, System.Windows.Forms.HelpNavigator.Topic)
        Me.RegexModeCombo.Items.AddRange(New Object() {"Standard .Net (Global Setting)", "Automatic"})
        Me.RegexModeCombo.Location = New System.Drawing.Point(144, 434)
        Me.RegexModeCombo.Name = "RegexModeCombo"
        Me.HelpProvider.SetShowHelp(Me.RegexModeCombo, True)
        Me.RegexModeCombo.Size = New System.Drawing.Size(164, 21)
        Me.RegexModeCombo.TabIndex = 49
        '
        'PatternLabel
        '
        Me.HelpProvider.SetHelpKeyword(Me.PatternLabel, StackGuard.cr(-1286708033))
        Me.HelpProvider.SetHelpNavigator(Me.PatternLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.PatternLabel.Location = New System.Drawing.Point(36, 411)
        Me.PatternLabel.Name = "PatternLabel"
        Me.HelpProvider.SetShowHelp(Me.PatternLabel, True)
        Me.PatternLabel.Size = New System.Drawing.Size(96, 16)
        Me.PatternLabel.TabIndex = 48
        Me.PatternLabel.Text = "Standard Pattern"
        '
        'PatternCombo
        '
        Me.HelpProvider.SetHelpKeyword(Me.PatternCombo, StackGuard.cr(-1286707977))
        Me.HelpProvider.SetHelpNavigator(Me.PatternCombo, System.Windows.Forms.HelpNavigator.Topic)
        Me.PatternCombo.Items.AddRange(New Object() {"", StackGuard.cr(-1286702335), StackGuard.cr(-1286702308), StackGuard.cr(-1286702280), StackGuard.cr(-1286702270), StackGuard.cr(-1286702239), StackGuard.cr(-1286702966), StackGuard.cr(-1286702935), StackGuard.cr(-1286702924), StackGuard.cr(-1286702893), StackGuard.cr(-1286702867), StackGuard.cr(-1286702855), StackGuard.cr(-1286702861), StackGuard.cr(-1286703089), StackGuard.cr(-1286703079), StackGuard.cr(-1286703085), StackGuard.cr(-1286703059), StackGuard.cr(-1286703047), StackGuard.cr(-1286703032), StackGuard.cr(-1286703038), StackGuard.cr(-1286703022)})
        Me.PatternCombo.Location = New System.Drawing.Point(144, 407)
        Me.PatternCombo.Name = "PatternCombo"
        Me.HelpProvider.SetShowHelp(Me.PatternCombo, True)
        Me.PatternCombo.Size = New System.Drawing.Size(132, 21)
        Me.PatternCombo.TabIndex = 47
        '
        'PlaceholderLabel
        '
        Me.HelpProvider.SetHelpKeyword(Me.PlaceholderLabel, StackGuard.cr(-1286707813))
        Me.HelpProvider.SetHelpNavigator(Me.PlaceholderLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.PlaceholderLabel.Location = New System.Drawing.Point(216, 356)
        Me.PlaceholderLabel.Name = "PlaceholderLabel"
        Me.HelpProvider.SetShowHelp(Me.PlaceholderLabel, True)
        Me.PlaceholderLabel.Size = New System.Drawing.Size(72, 16)
        Me.PlaceholderLabel.TabIndex = 46
        Me.PlaceholderLabel.Text = "Placeholder:"
        '
        'PlaceholderTextBox
        '
        Me.HelpProvider.SetHelpKeyword(Me.PlaceholderTextBox, StackGuard.cr(-1286707747))
        Me.HelpProvider.SetHelpNavigator(Me.PlaceholderTextBox, System.Windows.Forms.HelpNavigator.Topic)
        Me.PlaceholderTextBox.Location = New System.Drawing.Point(292, 352)
        Me.PlaceholderTextBox.Name = "PlaceholderTextBox"
        Me.HelpProvider.SetShowHelp(Me.PlaceholderTextBox, True)
        Me.PlaceholderTextBox.Size = New System.Drawing.Size(24, 20)
        Me.PlaceholderTextBox.TabIndex = 45
        '
        'ShowAircraftTypeCheck
        '
        Me.ShowAircraftTypeCheck.Checked = True
        Me.ShowAircraftTypeCheck.CheckState = System.Windows.Forms.CheckState.Checked
        Me.HelpProvider.SetHelpKeyword(Me.ShowAircraftTypeCheck, StackGuard.cr(-1286707373))
        Me.HelpProvider.SetHelpNavigator(Me.ShowAircraftTypeCheck, System.Windows.Forms.HelpNavigator.Topic)
        Me.ShowAircraftTypeCheck.Location = New System.Drawing.Point(36, 352)
        Me.ShowAircraftTypeCheck.Name = "ShowAircraftTypeCheck"
        Me.HelpProvider.SetShowHelp(Me.ShowAircraftTypeCheck, True)
        Me.ShowAircraftTypeCheck.Size = New System.Drawing.Size(132, 20)
        Me.ShowAircraftTypeCheck.TabIndex = 44
        Me.ShowAircraftTypeCheck.Text = "Show Aircraft Type"
        '
        'NotLoggedCheck
        '
        Me.NotLoggedCheck.Checked = True
        Me.NotLoggedCheck.CheckState = System.Windows.Forms.CheckState.Checked
        Me.HelpProvider.SetHelpKeyword(Me.NotLoggedCheck, StackGuard.cr(-1286707895))
        Me.HelpProvider.SetHelpNavigator(Me.NotLoggedCheck, System.Windows.Forms.HelpNavigator.Topic)
        Me.NotLoggedCheck.Location = New System.Drawing.Point(36, 328)
        Me.NotLoggedCheck.Name = "NotLoggedCheck"
        Me.HelpProvider.SetShowHelp(Me.NotLoggedCheck, True)
        Me.NotLoggedCheck.Size = New System.Drawing.Size(132, 20)
        Me.NotLoggedCheck.TabIndex = 43
        Me.NotLoggedCheck.Text = "Not Logged Version"
        '
        'ShowSwitchTypeCheck
        '
        Me.ShowSwitchTypeCheck.Checked = True
        Me.ShowSwitchTypeCheck.CheckState = System.Windows.Forms.CheckState.Checked
        Me.HelpProvider.SetHelpKeyword(Me.ShowSwitchTypeCheck, StackGuard.cr(-1286707443))
        Me.HelpProvider.SetHelpNavigator(Me.ShowSwitchTypeCheck, System.Windows.Forms.HelpNavigator.Topic)
        Me.ShowSwitchTypeCheck.Location = New System.Drawing.Point(200, 328)
        Me.ShowSwitchTypeCheck.Name = "ShowSwitchTypeCheck"
        Me.HelpProvider.SetShowHelp(Me.ShowSwitchTypeCheck, True)
        Me.ShowSwitchTypeCheck.Size = New System.Drawing.Size(120, 20)
        Me.ShowSwitchTypeCheck.TabIndex = 42
        Me.ShowSwitchTypeCheck.Text = "Show Switch Type"
        '
        'DeleteOnToggleCheck
        '
        Me.DeleteOnToggleCheck.Checked = True
        Me.DeleteOnToggleCheck.CheckState = System.Windows.Forms.CheckState.Checked
        Me.HelpProvider.SetHelpKeyword(Me.DeleteOnToggleCheck, StackGuard.cr(-1286706483))
        Me.HelpProvider.SetHelpNavigator(Me.DeleteOnToggleCheck, System.Windows.Forms.HelpNavigator.Topic)
        Me.DeleteOnToggleCheck.Location = New System.Drawing.Point(200, 304)
        Me.DeleteOnToggleCheck.Name = "DeleteOnToggleCheck"
        Me.HelpProvider.SetShowHelp(Me.DeleteOnToggleCheck, True)
        Me.DeleteOnToggleCheck.Size = New System.Drawing.Size(120, 20)
        Me.DeleteOnToggleCheck.TabIndex = 41
        Me.DeleteOnToggleCheck.Text = "Delete On Toggle Panel"
        '
        'DeleteOnSelectionCheck
        '
        Me.DeleteOnSelectionCheck.Checked = True
        Me.DeleteOnSelectionCheck.CheckState = System.Windows.Forms.CheckState.Checked
        Me.HelpProvider.SetHelpKeyword(Me.DeleteOnSelectionCheck, StackGuard.cr(-1286706648))
        Me.HelpProvider.SetHelpNavigator(Me.DeleteOnSelectionCheck, System.Windows.Forms.HelpNavigator.Topic)
        Me.DeleteOnSelectionCheck.Location = New System.Drawing.Point(200, 280)
        Me.DeleteOnSelectionCheck.Name = "DeleteOnSelectionCheck"
        Me.HelpProvider.SetShowHelp(Me.DeleteOnSelectionCheck, True)
        Me.DeleteOnSelectionCheck.Size = New System.Drawing.Size(120, 20)
        Me.DeleteOnSelectionCheck.TabIndex = 40
        Me.DeleteOnSelectionCheck.Text = "Delete On Selection"
        '
        'UpperPickButton
        '
        Me.HelpProvider.SetHelpKeyword(Me.UpperPickButton, StackGuard.cr(-1286706569))
        Me.HelpProvider.SetHelpNavigator(Me.UpperPickButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.UpperPickButton.Image = CType(resources.GetObject("UpperPickButton.Image"), System.Drawing.Image)
        Me.UpperPickButton.Location = New System.Drawing.Point(344, 200)
        Me.UpperPickButton.Name = "UpperPickButton"
        Me.HelpProvider.SetShowHelp(Me.UpperPickButton, True)
        Me.UpperPickButton.Size = New System.Drawing.Size(24, 20)
        Me.UpperPickButton.TabIndex = 39
        '
        'LowerPickButton
        '
        Me.HelpProvider.SetHelpKeyword(Me.LowerPickButton, StackGuard.cr(-1286706247))
        Me.HelpProvider.SetHelpNavigator(Me.LowerPickButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.LowerPickButton.Image = CType(resources.GetObject("LowerPickButton.Image"), System.Drawing.Image)
        Me.LowerPickButton.Location = New System.Drawing.Point(344, 244)
        Me.LowerPickButton.Name = "LowerPickButton"
        Me.HelpProvider.SetShowHelp(Me.LowerPickButton, True)
        Me.LowerPickButton.Size = New System.Drawing.Size(24, 20)
        Me.LowerPickButton.TabIndex = 38
        '
        'LoadWindowSizeCheck
        '
        Me.LoadWindowSizeCheck.Checked = True
        Me.LoadWindowSizeCheck.CheckState = System.Windows.Forms.CheckState.Checked
        Me.HelpProvider.SetHelpKeyword(Me.LoadWindowSizeCheck, StackGuard.cr(-1286706199))
        Me.HelpProvider.SetHelpNavigator(Me.LoadWindowSizeCheck, System.Windows.Forms.HelpNavigator.Topic)
        Me.LoadWindowSizeCheck.Location = New System.Drawing.Point(36, 304)
        Me.LoadWindowSizeCheck.Name = "LoadWindowSizeCheck"
        Me.HelpProvider.SetShowHelp(Me.LoadWindowSizeCheck, True)
        Me.LoadWindowSizeCheck.Size = New System.Drawing.Size(132, 20)
        Me.LoadWindowSizeCheck.TabIndex = 37
        Me.LoadWindowSizeCheck.Text = "Load Window Size"
        '
        'LoadWindowLocationCheck
        '
        Me.LoadWindowLocationCheck.Checked = True
        Me.LoadWindowLocationCheck.CheckState = System.Windows.Forms.CheckState.Checked
        Me.HelpProvider.SetHelpKeyword(Me.LoadWindowLocationCheck, StackGuard.cr(-1286706380))
        Me.HelpProvider.SetHelpNavigator(Me.LoadWindowLocationCheck, System.Windows.Forms.HelpNavigator.Topic)
        Me.LoadWindowLocationCheck.Location = New System.Drawing.Point(36, 280)
        Me.LoadWindowLocationCheck.Name = "LoadWindowLocationCheck"
        Me.HelpProvider.SetShowHelp(Me.LoadWindowLocationCheck, True)
        Me.LoadWindowLocationCheck.Size = New System.Drawing.Size(120, 20)
        Me.LoadWindowLocationCheck.TabIndex = 36
        Me.LoadWindowLocationCheck.Text = "Load Window Loc"
        '
        'LowerPathTextBox
        '
        Me.LowerPathTextBox.Enabled = False
        Me.HelpProvider.SetHelpKeyword(Me.LowerPathTextBox, StackGuard.cr(-1286707041))
        Me.HelpProvider.SetHelpNavigator(Me.LowerPathTextBox, System.Windows.Forms.HelpNavigator.Topic)
        Me.LowerPathTextBox.Location = New System.Drawing.Point(224, 244)
        Me.LowerPathTextBox.Name = "LowerPathTextBox"
        Me.HelpProvider.SetShowHelp(Me.LowerPathTextBox, True)
        Me.LowerPathTextBox.Size = New System.Drawing.Size(108, 20)
        Me.LowerPathTextBox.TabIndex = 35
        '
        'PrintList
        '
        Me.HelpProvider.SetHelpKeyword(Me.PrintList, StackGuard.cr(-1286706993))
        Me.HelpProvider.SetHelpNavigator(Me.PrintList, System.Windows.Forms.HelpNavigator.Topic)
        Me.PrintList.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.PrintList.Location = New System.Drawing.Point(116, 240)
        Me.PrintList.Name = "PrintList"
        Me.HelpProvider.SetShowHelp(Me.PrintList, True)
        Me.PrintList.Size = New System.Drawing.Size(96, 30)
        Me.PrintList.TabIndex = 34
        '
        'PrintLabel
        '
        Me.HelpProvider.SetHelpKeyword(Me.PrintLabel, StackGuard.cr(-1286707156))
        Me.HelpProvider.SetHelpNavigator(Me.PrintLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.PrintLabel.Location = New System.Drawing.Point(36, 248)
        Me.PrintLabel.Name = "PrintLabel"
        Me.HelpProvider.SetShowHelp(Me.PrintLabel, True)
        Me.PrintLabel.Size = New System.Drawing.Size(76, 16)
        Me.PrintLabel.TabIndex = 33
        Me.PrintLabel.Text = "Print Logbook"
        '
        'UpperPathTextBox
        '
        Me.UpperPathTextBox.Enabled = False
        Me.HelpProvider.SetHelpKeyword(Me.UpperPathTextBox, StackGuard.cr(-1286707105))
        Me.HelpProvider.SetHelpNavigator(Me.UpperPathTextBox, System.Windows.Forms.HelpNavigator.Topic)
        Me.UpperPathTextBox.Location = New System.Drawing.Point(224, 200)
        Me.UpperPathTextBox.Name = "UpperPathTextBox"
        Me.HelpProvider.SetShowHelp(Me.UpperPathTextBox, True)
        Me.UpperPathTextBox.Size = New System.Drawing.Size(108, 20)
        Me.UpperPathTextBox.TabIndex = 32
        '
        'LowSpeedList
        '
        Me.HelpProvider.SetHelpKeyword(Me.LowSpeedList, StackGuard.cr(-1286706815))
        Me.HelpProvider.SetHelpNavigator(Me.LowSpeedList, System.Windows.Forms.HelpNavigator.Topic)
        Me.LowSpeedList.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.LowSpeedList.Location = New System.Drawing.Point(116, 196)
        Me.LowSpeedList.Name = "LowSpeedList"
        Me.HelpProvider.SetShowHelp(Me.LowSpeedList, True)
        Me.LowSpeedList.Size = New System.Drawing.Size(96, 30)
        Me.LowSpeedList.TabIndex = 31
        '
        'LowSpeedLabel
        '
        Me.HelpProvider.SetHelpKeyword(Me.LowSpeedLabel, StackGuard.cr(-1286706749))
        Me.HelpProvider.SetHelpNavigator(Me.LowSpeedLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.LowSpeedLabel.Location = New System.Drawing.Point(36, 204)
        Me.LowSpeedLabel.Name = "LowSpeedLabel"
        Me.HelpProvider.SetShowHelp(Me.LowSpeedLabel, True)
        Me.LowSpeedLabel.Size = New System.Drawing.Size(76, 16)
        Me.LowSpeedLabel.TabIndex = 30
        Me.LowSpeedLabel.Text = "LowSpeed Sel"
        '
        'ScrollTextBox
        '
        Me.HelpProvider.SetHelpKeyword(Me.ScrollTextBox, StackGuard.cr(-1286706702))
        Me.HelpProvider.SetHelpNavigator(Me.ScrollTextBox, System.Windows.Forms.HelpNavigator.Topic)
        Me.ScrollTextBox.Location = New System.Drawing.Point(224, 156)
        Me.ScrollTextBox.Name = "ScrollTextBox"
        Me.HelpProvider.SetShowHelp(Me.ScrollTextBox, True)
        Me.ScrollTextBox.Size = New System.Drawing.Size(68, 20)
        Me.ScrollTextBox.TabIndex = 29
        Me.ScrollTextBox.Text = "Playback"
        '
        'ScrollList
        '
        Me.HelpProvider.SetHelpKeyword(Me.ScrollList, StackGuard.cr(-1286706879))
        Me.HelpProvider.SetHelpNavigator(Me.ScrollList, System.Windows.Forms.HelpNavigator.Topic)
        Me.ScrollList.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.ScrollList.Location = New System.Drawing.Point(116, 152)
        Me.ScrollList.Name = "ScrollList"
        Me.HelpProvider.SetShowHelp(Me.ScrollList, True)
        Me.ScrollList.Size = New System.Drawing.Size(96, 30)
        Me.ScrollList.TabIndex = 28
        '
        'ScrollLabel
        '
        Me.HelpProvider.SetHelpKeyword(Me.ScrollLabel, StackGuard.cr(-1286705533))
        Me.HelpProvider.SetHelpNavigator(Me.ScrollLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.ScrollLabel.Location = New System.Drawing.Point(36, 160)
        Me.ScrollLabel.Name = "ScrollLabel"
        Me.HelpProvider.SetShowHelp(Me.ScrollLabel, True)
        Me.ScrollLabel.Size = New System.Drawing.Size(76, 16)
        Me.ScrollLabel.TabIndex = 27
        Me.ScrollLabel.Text = "Spooky Scroll"
        '
        'PlaybackTextBox
        '
        Me.HelpProvider.SetHelpKeyword(Me.PlaybackTextBox, StackGuard.cr(-1286705486))
        Me.HelpProvider.SetHelpNavigator(Me.PlaybackTextBox, System.Windows.Forms.HelpNavigator.Topic)
        Me.PlaybackTextBox.Location = New System.Drawing.Point(224, 112)
        Me.PlaybackTextBox.Name = "PlaybackTextBox"
        Me.HelpProvider.SetShowHelp(Me.PlaybackTextBox, True)
        Me.PlaybackTextBox.Size = New System.Drawing.Size(68, 20)
        Me.PlaybackTextBox.TabIndex = 26
        Me.PlaybackTextBox.Text = "Playback"
        '
        'PlaybackList
        '
        Me.HelpProvider.SetHelpKeyword(Me.PlaybackList, StackGuard.cr(-1286705420))
        Me.HelpProvider.SetHelpNavigator(Me.PlaybackList, System.Windows.Forms.HelpNavigator.Topic)
        Me.PlaybackList.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.PlaybackList.Location = New System.Drawing.Point(116, 108)
        Me.PlaybackList.Name = "PlaybackList"
        Me.HelpProvider.SetShowHelp(Me.PlaybackList, True)
        Me.PlaybackList.Size = New System.Drawing.Size(96, 30)
        Me.PlaybackList.TabIndex = 25
        '
        'PlaybackLabel
        '
        Me.HelpProvider.SetHelpKeyword(Me.PlaybackLabel, StackGuard.cr(-1286705610))
        Me.HelpProvider.SetHelpNavigator(Me.PlaybackLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.PlaybackLabel.Location = New System.Drawing.Point(36, 116)
        Me.PlaybackLabel.Name = "PlaybackLabel"
        Me.HelpProvider.SetShowHelp(Me.PlaybackLabel, True)
        Me.PlaybackLabel.Size = New System.Drawing.Size(76, 16)
        Me.PlaybackLabel.TabIndex = 24
        Me.PlaybackLabel.Text = "Playback Line"
        '
        'AdvancedTextBox
        '
        Me.HelpProvider.SetHelpKeyword(Me.AdvancedTextBox, StackGuard.cr(-1286705543))
        Me.HelpProvider.SetHelpNavigator(Me.AdvancedTextBox, System.Windows.Forms.HelpNavigator.Topic)
        Me.AdvancedTextBox.Location = New System.Drawing.Point(224, 68)
        Me.AdvancedTextBox.Name = "AdvancedTextBox"
        Me.HelpProvider.SetShowHelp(Me.AdvancedTextBox, True)
        Me.AdvancedTextBox.Size = New System.Drawing.Size(68, 20)
        Me.AdvancedTextBox.TabIndex = 23
        Me.AdvancedTextBox.Text = "Advanced"
        '
        'AdvancedList
        '
        Me.HelpProvider.SetHelpKeyword(Me.AdvancedList, StackGuard.cr(-1286705230))
        Me.HelpProvider.SetHelpNavigator(Me.AdvancedList, System.Windows.Forms.HelpNavigator.Topic)
        Me.AdvancedList.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.AdvancedList.Location = New System.Drawing.Point(116, 64)
        Me.AdvancedList.Name = "AdvancedList"
        Me.HelpProvider.SetShowHelp(Me.AdvancedList, True)
        Me.AdvancedList.Size = New System.Drawing.Size(96, 30)
        Me.AdvancedList.TabIndex = 22
        '
        'AdvancedLabel
        '
        Me.HelpProvider.SetHelpKeyword(Me.AdvancedLabel, StackGuard.cr(-1286705164))
        Me.HelpProvider.SetHelpNavigator(Me.AdvancedLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.AdvancedLabel.Location = New System.Drawing.Point(36, 72)
        Me.AdvancedLabel.Name = "AdvancedLabel"
        Me.HelpProvider.SetShowHelp(Me.AdvancedLabel, True)
        Me.AdvancedLabel.Size = New System.Drawing.Size(76, 16)
        Me.AdvancedLabel.TabIndex = 21
        Me.AdvancedLabel.Text = StackGuard.cr(-1286661377)
        '
        'GeneralList
        '
        Me.HelpProvider.SetHelpKeyword(Me.GeneralList, StackGuard.cr(-1286705369))
        Me.HelpProvider.SetHelpNavigator(Me.GeneralList, System.Windows.Forms.HelpNavigator.Topic)
        Me.GeneralList.Items.AddRange(New Object() {StackGuard.cr(-1286705304), "Enabled"})
        Me.GeneralList.Location = New System.Drawing.Point(116, 20)
        Me.GeneralList.Name = "GeneralList"
        Me.HelpProvider.SetShowHelp(Me.GeneralList, True)
        Me.GeneralList.Size = New System.Drawing.Size(96, 30)
        Me.GeneralList.TabIndex = 20
        '
        'GeneralLabel
        '
        Me.HelpProvider.SetHelpKeyword(Me.GeneralLabel, StackGuard.cr(-1286705292))
        Me.HelpProvider.SetHelpNavigator(Me.GeneralLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.GeneralLabel.Location = New System.Drawing.Point(36, 28)
        Me.GeneralLabel.Name = "GeneralLabel"
        Me.HelpProvider.SetShowHelp(Me.GeneralLabel, True)
        Me.GeneralLabel.Size = New System.Drawing.Size(76, 16)
        Me.GeneralLabel.TabIndex = 19
        Me.GeneralLabel.Text = StackGuard.cr(-1286637931)
        '
        'WindowTab
        '
        Me.WindowTab.Controls.Add(Me.TabsGroup)
        Me.WindowTab.Controls.Add(Me.TabsLabel)
        Me.WindowTab.Controls.Add(Me.TabsCombo)
        Me.WindowTab.Controls.Add(Me.SampleLabel)
        Me.WindowTab.Controls.Add(Me.FontInfoLabel)
        Me.WindowTab.Controls.Add(Me.TabOptionButton)
        Me.WindowTab.Controls.Add(Me.TabsCheck)
        Me.WindowTab.Controls.Add(Me.TabBottomButton)
        Me.WindowTab.Controls.Add(Me.TabTopButton)
        Me.HelpProvider.SetHelpKeyword(Me.WindowTab, StackGuard.cr(-1286706009))
        Me.HelpProvider.SetHelpNavigator(Me.WindowTab, System.Windows.Forms.HelpNavigator.Topic)
        Me.WindowTab.Location = New System.Drawing.Point(4, 22)
        Me.WindowTab.Name = "WindowTab"
        Me.HelpProvider.SetShowHelp(Me.WindowTab, True)
        Me.WindowTab.Size = New System.Drawing.Size(384, 465)
        Me.WindowTab.TabIndex = 1
        Me.WindowTab.Text = "Window Max"
        Me.WindowTab.UseVisualStyleBackColor = True
        '
        'TabsGroup
        '
        Me.TabsGroup.Controls.Add(Me.TabButton16)
        Me.TabsGroup.Controls.Add(Me.TabButton15)
        Me.TabsGroup.Controls.Add(Me.TabButton14)
        Me.TabsGroup.Controls.Add(Me.TabButton13)
        Me.TabsGroup.Controls.Add(Me.TabButton12)
        Me.TabsGroup.Controls.Add(Me.TabButton11)
        Me.TabsGroup.Controls.Add(Me.TabButton10)
        Me.TabsGroup.Controls.Add(Me.TabButton9)
        Me.TabsGroup.Controls.Add(Me.RunButton)
        Me.TabsGroup.Controls.Add(Me.StopButton)
        Me.TabsGroup.Controls.Add(Me.ResetButton)
        Me.TabsGroup.Controls.Add(Me.BrowseButton)
        Me.TabsGroup.Controls.Add(Me.SaveButton)
        Me.TabsGroup.Controls.Add(Me.LoadButton)
        Me.TabsGroup.Controls.Add(Me.TabButton2)
        Me.TabsGroup.Controls.Add(Me.ExitButton)
        Me.HelpProvider.SetHelpKeyword(Me.TabsGroup, StackGuard.cr(-1286705936))
        Me.HelpProvider.SetHelpNavigator(Me.TabsGroup, System.Windows.Forms.HelpNavigator.Topic)
        Me.TabsGroup.Location = New System.Drawing.Point(24, 256)
        Me.TabsGroup.Name = "TabsGroup"
        Me.HelpProvider.SetShowHelp(Me.TabsGroup, True)
        Me.TabsGroup.Size = New System.Drawing.Size(192, 148)
        Me.TabsGroup.TabIndex = 7
        Me.TabsGroup.TabStop = False
        Me.TabsGroup.Text = "Window Max. Tabs"
        '
        'TabButton16
        '
        Me.HelpProvider.SetHelpKeyword(Me.TabButton16, StackGuard.cr(-1286706104))
        Me.HelpProvider.SetHelpNavigator(Me.TabButton16, System.Windows.Forms.HelpNavigator.Topic)
        Me.TabButton16.Location = New System.Drawing.Point(140, 112)
        Me.TabButton16.Name = "TabButton16"
        Me.HelpProvider.SetShowHelp(Me.TabButton16, True)
        Me.TabButton16.Size = New System.Drawing.Size(36, 28)
        Me.TabButton16.TabIndex = 38
        '
        'TabButton15
        '
        Me.HelpProvider.SetHelpKeyword(Me.TabButton15, StackGuard.cr(-1286705782))
        Me.HelpProvider.SetHelpNavigator(Me.TabButton15, System.Windows.Forms.HelpNavigator.Topic)
        Me.TabButton15.Location = New System.Drawing.Point(99, 112)
        Me.TabButton15.Name = "TabButton15"
        Me.HelpProvider.SetShowHelp(Me.TabButton15, True)
        Me.TabButton15.Size = New System.Drawing.Size(36, 28)
        Me.TabButton15.TabIndex = 37
        '
        'TabButton14
        '
        Me.HelpProvider.SetHelpKeyword(Me.TabButton14, StackGuard.cr(-1286705716))
        Me.HelpProvider.SetHelpNavigator(Me.TabButton14, System.Windows.Forms.HelpNavigator.Topic)
        Me.TabButton14.Location = New System.Drawing.Point(58, 112)
        Me.TabButton14.Name = "TabButton14"
        Me.HelpProvider.SetShowHelp(Me.TabButton14, True)
        Me.TabButton14.Size = New System.Drawing.Size(36, 28)
        Me.TabButton14.TabIndex = 36
        '
        'TabButton13
        '
        Me.HelpProvider.SetHelpKeyword(Me.TabButton13, StackGuard.cr(-1286705906))
        Me.HelpProvider.SetHelpNavigator(Me.TabButton13, System.Windows.Forms.HelpNavigator.Topic)
        Me.TabButton13.Location = New System.Drawing.Point(17, 112)
        Me.TabButton13.Name = "TabButton13"
        Me.HelpProvider.SetShowHelp(Me.TabButton13, True)
        Me.TabButton13.Size = New System.Drawing.Size(36, 28)
        Me.TabButton13.TabIndex = 35
        '
        'TabButton12
        '
        Me.HelpProvider.SetHelpKeyword(Me.TabButton12, StackGuard.cr(-1286705856))
        Me.HelpProvider.SetHelpNavigator(Me.TabButton12, System.Windows.Forms.HelpNavigator.Topic)
        Me.TabButton12.Location = New System.Drawing.Point(140, 80)
        Me.TabButton12.Name = "TabButton12"
        Me.HelpProvider.SetShowHelp(Me.TabButton12, True)
        Me.TabButton12.Size = New System.Drawing.Size(36, 28)
        Me.TabButton12.TabIndex = 34
        '
        'TabButton11
        '
        Me.HelpProvider.SetHelpKeyword(Me.TabButton11, StackGuard.cr(-1286696318))
        Me.HelpProvider.SetHelpNavigator(Me.TabButton11, System.Windows.Forms.HelpNavigator.Topic)
        Me.TabButton11.Location = New System.Drawing.Point(99, 80)
        Me.TabButton11.Name = "TabButton11"
        Me.HelpProvider.SetShowHelp(Me.TabButton11, True)
        Me.TabButton11.Size = New System.Drawing.Size(36, 28)
        Me.TabButton11.TabIndex = 33
        '
        'TabButton10
        '
        Me.HelpProvider.SetHelpKeyword(Me.TabButton10, StackGuard.cr(-1286696252))
        Me.HelpProvider.SetHelpNavigator(Me.TabButton10, System.Windows.Forms.HelpNavigator.Topic)
        Me.TabButton10.Location = New System.Drawing.Point(58, 80)
        Me.TabButton10.Name = "TabButton10"
        Me.HelpProvider.SetShowHelp(Me.TabButton10, True)
        Me.TabButton10.Size = New System.Drawing.Size(36, 28)
        Me.TabButton10.TabIndex = 32
        '
        'TabButton9
        '
        Me.HelpProvider.SetHelpKeyword(Me.TabButton9, StackGuard.cr(-1286696442))
        Me.HelpProvider.SetHelpNavigator(Me.TabButton9, System.Windows.Forms.HelpNavigator.Topic)
        Me.TabButton9.Location = New System.Drawing.Point(17, 80)
        Me.TabButton9.Name = "TabButton9"
        Me.HelpProvider.SetShowHelp(Me.TabButton9, True)
        Me.TabButton9.Size = New System.Drawing.Size(36, 28)
        Me.TabButton9.TabIndex = 31
        '
        'RunButton
        '
        Me.HelpProvider.SetHelpKeyword(Me.RunButton, StackGuard.cr(-1286696378))
        Me.HelpProvider.SetHelpNavigator(Me.RunButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.RunButton.Location = New System.Drawing.Point(140, 48)
        Me.RunButton.Name = "RunButton"
        Me.HelpProvider.SetShowHelp(Me.RunButton, True)
        Me.RunButton.Size = New System.Drawing.Size(36, 28)
        Me.RunButton.TabIndex = 30
        '
        'StopButton
        '
        Me.HelpProvider.SetHelpKeyword(Me.StopButton, StackGuard.cr(-1286696058))
        Me.HelpProvider.SetHelpNavigator(Me.StopButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.StopButton.Location = New System.Drawing.Point(99, 48)
        Me.StopButton.Name = "StopButton"
        Me.HelpProvider.SetShowHelp(Me.StopButton, True)
        Me.StopButton.Size = New System.Drawing.Size(36, 28)
        Me.StopButton.TabIndex = 29
        '
        'ResetButton
        '
        Me.HelpProvider.SetHelpKeyword(Me.ResetButton, StackGuard.cr(-1286695994))
        Me.HelpProvider.SetHelpNavigator(Me.ResetButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.ResetButton.Location = New System.Drawing.Point(58, 48)
        Me.ResetButton.Name = "ResetButton"
        Me.HelpProvider.SetShowHelp(Me.ResetButton, True)
        Me.ResetButton.Size = New System.Drawing.Size(36, 28)
        Me.ResetButton.TabIndex = 28
        '
        'BrowseButton
        '
        Me.HelpProvider.SetHelpKeyword(Me.BrowseButton, StackGuard.cr(-1286696186))
        Me.HelpProvider.SetHelpNavigator(Me.BrowseButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.BrowseButton.Location = New System.Drawing.Point(17, 48)
        Me.BrowseButton.Name = "BrowseButton"
        Me.HelpProvider.SetShowHelp(Me.BrowseButton, True)
        Me.BrowseButton.Size = New System.Drawing.Size(36, 28)
        Me.BrowseButton.TabIndex = 27
        '
        'SaveButton
        '
        Me.HelpProvider.SetHelpKeyword(Me.SaveButton, StackGuard.cr(-1286696122))
        Me.HelpProvider.SetHelpNavigator(Me.SaveButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.SaveButton.Location = New System.Drawing.Point(140, 16)
        Me.SaveButton.Name = "SaveButton"
        Me.HelpProvider.SetShowHelp(Me.SaveButton, True)
        Me.SaveButton.Size = New System.Drawing.Size(36, 28)
        Me.SaveButton.TabIndex = 26
        '
        'LoadButton
        '
        Me.HelpProvider.SetHelpKeyword(Me.LoadButton, StackGuard.cr(-1286696826))
        Me.HelpProvider.SetHelpNavigator(Me.LoadButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.LoadButton.Location = New System.Drawing.Point(99, 16)
        Me.LoadButton.Name = "LoadButton"
        Me.HelpProvider.SetShowHelp(Me.LoadButton, True)
        Me.LoadButton.Size = New System.Drawing.Size(36, 28)
        Me.LoadButton.TabIndex = 25
        '
        'TabButton2
        '
        Me.HelpProvider.SetHelpKeyword(Me.TabButton2, StackGuard.cr(-1286696762))
        Me.HelpProvider.SetHelpNavigator(Me.TabButton2, System.Windows.Forms.HelpNavigator.Topic)
        Me.TabButton2.Location = New System.Drawing.Point(58, 16)
        Me.TabButton2.Name = "TabButton2"
        Me.HelpProvider.SetShowHelp(Me.TabButton2, True)
        Me.TabButton2.Size = New System.Drawing.Size(36, 28)
        Me.TabButton2.TabIndex = 24
        '
        'ExitButton
        '
        Me.HelpProvider.SetHelpKeyword(Me.ExitButton, StackGuard.cr(-1286696954))
        Me.HelpProvider.SetHelpNavigator(Me.ExitButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.ExitButton.Location = New System.Drawing.Point(17, 16)
        Me.ExitButton.Name = "ExitButton"
        Me.HelpProvider.SetShowHelp(Me.ExitButton, True)
        Me.ExitButton.Size = New System.Drawing.Size(36, 28)
        Me.ExitButton.TabIndex = 23
        '
        'TabsLabel
        '
        Me.HelpProvider.SetHelpKeyword(Me.TabsLabel, StackGuard.cr(-1286696890))
        Me.HelpProvider.SetHelpNavigator(Me.TabsLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.TabsLabel.Location = New System.Drawing.Point(24, 228)
        Me.TabsLabel.Name = "TabsLabel"
        Me.HelpProvider.SetShowHelp(Me.TabsLabel, True)
        Me.TabsLabel.Size = New System.Drawing.Size(88, 17)
        Me.TabsLabel.TabIndex = 6
        Me.TabsLabel.Text = "Show Tabs"
        '
        'TabsCombo
        '
        Me.TabsCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.HelpProvider.SetHelpKeyword(Me.TabsCombo, StackGuard.cr(-1286696559))
        Me.HelpProvider.SetHelpNavigator(Me.TabsCombo, System.Windows.Forms.HelpNavigator.Topic)
        Me.TabsCombo.Location = New System.Drawing.Point(120, 224)
        Me.TabsCombo.Name = "TabsCombo"
        Me.HelpProvider.SetShowHelp(Me.TabsCombo, True)
        Me.TabsCombo.Size = New System.Drawing.Size(124, 21)
        Me.TabsCombo.TabIndex = 5
        '
        'SampleLabel
        '
        Me.SampleLabel.AutoSize = True
        Me.HelpProvider.SetHelpKeyword(Me.SampleLabel, StackGuard.cr(-1286696495))
        Me.HelpProvider.SetHelpNavigator(Me.SampleLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.SampleLabel.Location = New System.Drawing.Point(172, 172)
        Me.SampleLabel.Name = "SampleLabel"
        Me.HelpProvider.SetShowHelp(Me.SampleLabel, True)
        Me.SampleLabel.Size = New System.Drawing.Size(45, 13)
        Me.SampleLabel.TabIndex = 4
        Me.SampleLabel.Text = StackGuard.cr(-1286666387)
        '
        'FontInfoLabel
        '
        Me.FontInfoLabel.AutoSize = True
        Me.FontInfoLabel.Location = New System.Drawing.Point(172, 196)
        Me.FontInfoLabel.Name = "FontInfoLabel"
        Me.FontInfoLabel.TabIndex = 8
        '
        'TabOptionButton
        '
        Me.HelpProvider.SetHelpKeyword(Me.TabOptionButton, StackGuard.cr(-1286696701))
        Me.HelpProvider.SetHelpNavigator(Me.TabOptionButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.TabOptionButton.Location = New System.Drawing.Point(20, 160)
        Me.TabOptionButton.Name = "TabOptionButton"
        Me.HelpProvider.SetShowHelp(Me.TabOptionButton, True)
        Me.TabOptionButton.Size = New System.Drawing.Size(132, 36)
        Me.TabOptionButton.TabIndex = 3
        Me.TabOptionButton.Text = StackGuard.cr(-1286696613)
        '
        'TabsCheck
        '
        Me.HelpProvider.SetHelpKeyword(Me.TabsCheck, StackGuard.cr(-1286696605))
        Me.HelpProvider.SetHelpNavigator(Me.TabsCheck, System.Windows.Forms.HelpNavigator.Topic)
        Me.TabsCheck.Location = New System.Drawing.Point(20, 20)
        Me.TabsCheck.Name = "TabsCheck"
        Me.HelpProvider.SetShowHelp(Me.TabsCheck, True)
        Me.TabsCheck.Size = New System.Drawing.Size(120, 16)
        Me.TabsCheck.TabIndex = 2
        Me.TabsCheck.Text = StackGuard.cr(-1286695259)
        '
        'TabBottomButton
        '
        Me.HelpProvider.SetHelpKeyword(Me.TabBottomButton, StackGuard.cr(-1286695223))
        Me.HelpProvider.SetHelpNavigator(Me.TabBottomButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.TabBottomButton.Location = New System.Drawing.Point(20, 104)
        Me.TabBottomButton.Name = "TabBottomButton"
        Me.HelpProvider.SetShowHelp(Me.TabBottomButton, True)
        Me.TabBottomButton.Size = New System.Drawing.Size(196, 20)
        Me.TabBottomButton.TabIndex = 1
        Me.TabBottomButton.Text = StackGuard.cr(-1286695413)
        '
        'TabTopButton
        '
        Me.HelpProvider.SetHelpKeyword(Me.TabTopButton, StackGuard.cr(-1286695393))
        Me.HelpProvider.SetHelpNavigator(Me.TabTopButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.TabTopButton.Location = New System.Drawing.Point(20, 80)
        Me.TabTopButton.Name = "TabTopButton"
        Me.HelpProvider.SetShowHelp(Me.TabTopButton, True)
        Me.TabTopButton.Size = New System.Drawing.Size(196, 20)
        Me.TabTopButton.TabIndex = 0
        Me.TabTopButton.Text = StackGuard.cr(-1286695343)
        '
        'SettingsTab
        '
        Me.SettingsTab.Controls.Add(Me.OptionsGroup)
        Me.SettingsTab.Controls.Add(Me.SizeGroup)
        Me.SettingsTab.Controls.Add(Me.WidthNumeric)
        Me.SettingsTab.Controls.Add(Me.WidthLabel)
        Me.SettingsTab.Controls.Add(Me.HeightLabel)
        Me.SettingsTab.Controls.Add(Me.HeightNumeric)
        Me.SettingsTab.Controls.Add(Me.DepthLabel)
        Me.SettingsTab.Controls.Add(Me.UnitsLabel)
        Me.HelpProvider.SetHelpKeyword(Me.SettingsTab, StackGuard.cr(-1286707258))
        Me.HelpProvider.SetHelpNavigator(Me.SettingsTab, System.Windows.Forms.HelpNavigator.Topic)
        Me.SettingsTab.Location = New System.Drawing.Point(4, 22)
        Me.SettingsTab.Name = "SettingsTab"
        Me.HelpProvider.SetShowHelp(Me.SettingsTab, True)
        Me.SettingsTab.Size = New System.Drawing.Size(384, 465)
        Me.SettingsTab.TabIndex = 4
        Me.SettingsTab.Text = "Network && Logbook"
        Me.SettingsTab.UseVisualStyleBackColor = True
        '
        'OptionsGroup
        '
        Me.OptionsGroup.Controls.Add(Me.ChooseButton)
        Me.OptionsGroup.Controls.Add(Me.RemoveButton)
        Me.OptionsGroup.Controls.Add(Me.AddButton)
        Me.OptionsGroup.Location = New System.Drawing.Point(33, 362)
        Me.OptionsGroup.Name = "OptionsGroup"
        Me.OptionsGroup.Size = New System.Drawing.Size(326, 75)
        Me.OptionsGroup.TabIndex = 7
        Me.OptionsGroup.TabStop = False
        Me.OptionsGroup.Text = "Window Sizes"
        '
        'ChooseButton
        '
        Me.ChooseButton.BackColor = System.Drawing.Color.LightBlue
        Me.ChooseButton.Location = New System.Drawing.Point(237, 35)
        Me.ChooseButton.Name = "ChooseButton"
        Me.ChooseButton.Size = New System.Drawing.Size(83, 23)
        Me.ChooseButton.TabIndex = 15
        Me.ChooseButton.Text = "Resize Log"
        Me.ChooseButton.UseVisualStyleBackColor = False
        '
        'RemoveButton
        '
        Me.RemoveButton.BackColor = System.Drawing.Color.MediumSlateBlue
        Me.RemoveButton.Location = New System.Drawing.Point(124, 35)
        Me.RemoveButton.Name = "RemoveButton"
        Me.RemoveButton.Size = New System.Drawing.Size(83, 23)
        Me.RemoveButton.TabIndex = 14
        Me.RemoveButton.Text = "Resize UCS"
        Me.RemoveButton.UseVisualStyleBackColor = False
        '
        'AddButton
        '
        Me.AddButton.BackColor = System.Drawing.Color.LightCyan
        Me.AddButton.Location = New System.Drawing.Point(6, 35)
        Me.AddButton.Name = "AddButton"
        Me.AddButton.Size = New System.Drawing.Size(83, 23)
        Me.AddButton.TabIndex = 13
        Me.AddButton.Text = "Small Size"
        Me.AddButton.UseVisualStyleBackColor = False
        '
        'SizeGroup
        '
        Me.SizeGroup.Controls.Add(Me.UpButton)
        Me.SizeGroup.Controls.Add(Me.DownButton)
        Me.SizeGroup.Controls.Add(Me.XNumeric)
        Me.SizeGroup.Controls.Add(Me.YNumeric)
        Me.SizeGroup.Controls.Add(Me.ZNumeric)
        Me.SizeGroup.Controls.Add(Me.MinNumeric)
        Me.SizeGroup.Controls.Add(Me.MaxNumeric)
        Me.SizeGroup.Controls.Add(Me.StepNumeric)
        Me.SizeGroup.Controls.Add(Me.XLabel)
        Me.SizeGroup.Controls.Add(Me.YLabel)
        Me.SizeGroup.Controls.Add(Me.ZLabel)
        Me.SizeGroup.Controls.Add(Me.MinLabel)
        Me.SizeGroup.Controls.Add(Me.MaxLabel)
        Me.SizeGroup.Controls.Add(Me.TopRowLabel)
        Me.SizeGroup.Location = New System.Drawing.Point(33, 140)
        Me.SizeGroup.Name = "SizeGroup"
        Me.SizeGroup.Size = New System.Drawing.Size(326, 197)
        Me.SizeGroup.TabIndex = 6
        Me.SizeGroup.TabStop = False
        Me.SizeGroup.Text = "Network Settings"
        '
        'UpButton
        '
        Me.UpButton.BackColor = System.Drawing.Color.Red
        Me.UpButton.Location = New System.Drawing.Point(198, 151)
        Me.UpButton.Name = "UpButton"
        Me.UpButton.Size = New System.Drawing.Size(49, 23)
        Me.UpButton.TabIndex = 13
        Me.UpButton.UseVisualStyleBackColor = False
        '
        'DownButton
        '
        Me.DownButton.BackColor = System.Drawing.Color.Orange
        Me.DownButton.Location = New System.Drawing.Point(111, 151)
        Me.DownButton.Name = "DownButton"
        Me.DownButton.Size = New System.Drawing.Size(49, 23)
        Me.DownButton.TabIndex = 12
        Me.DownButton.UseVisualStyleBackColor = False
        '
        'XNumeric
        '
        Me.XNumeric.Location = New System.Drawing.Point(198, 117)
        Me.XNumeric.Maximum = New Decimal(New Integer() {672, 0, 0, 0})
        Me.XNumeric.Name = "XNumeric"
        Me.XNumeric.Size = New System.Drawing.Size(49, 20)
        Me.XNumeric.TabIndex = 11
        Me.XNumeric.Value = New Decimal(New Integer() {190, 0, 0, 0})
        '
        'YNumeric
        '
        Me.YNumeric.Location = New System.Drawing.Point(111, 117)
        Me.YNumeric.Maximum = New Decimal(New Integer() {672, 0, 0, 0})
        Me.YNumeric.Name = "YNumeric"
        Me.YNumeric.Size = New System.Drawing.Size(49, 20)
        Me.YNumeric.TabIndex = 10
        Me.YNumeric.Value = New Decimal(New Integer() {190, 0, 0, 0})
        '
        'ZNumeric
        '
        Me.ZNumeric.Location = New System.Drawing.Point(198, 86)
        Me.ZNumeric.Maximum = New Decimal(New Integer() {336, 0, 0, 0})
        Me.ZNumeric.Name = "ZNumeric"
        Me.ZNumeric.Size = New System.Drawing.Size(49, 20)
        Me.ZNumeric.TabIndex = 9
        Me.ZNumeric.Value = New Decimal(New Integer() {95, 0, 0, 0})
        '
        'MinNumeric
        '
        Me.MinNumeric.Location = New System.Drawing.Point(111, 86)
        Me.MinNumeric.Maximum = New Decimal(New Integer() {336, 0, 0, 0})
        Me.MinNumeric.Name = "MinNumeric"
        Me.MinNumeric.Size = New System.Drawing.Size(49, 20)
        Me.MinNumeric.TabIndex = 8
        Me.MinNumeric.Value = New Decimal(New Integer() {95, 0, 0, 0})
        '
        'MaxNumeric
        '
        Me.MaxNumeric.Location = New System.Drawing.Point(198, 54)
        Me.MaxNumeric.Maximum = New Decimal(New Integer() {168, 0, 0, 0})
        Me.MaxNumeric.Name = "MaxNumeric"
        Me.MaxNumeric.Size = New System.Drawing.Size(49, 20)
        Me.MaxNumeric.TabIndex = 7
        Me.MaxNumeric.Value = New Decimal(New Integer() {60, 0, 0, 0})
        '
        'StepNumeric
        '
        Me.StepNumeric.Location = New System.Drawing.Point(111, 56)
        Me.StepNumeric.Maximum = New Decimal(New Integer() {168, 0, 0, 0})
        Me.StepNumeric.Name = "StepNumeric"
        Me.StepNumeric.Size = New System.Drawing.Size(49, 20)
        Me.StepNumeric.TabIndex = 6
        Me.StepNumeric.Value = New Decimal(New Integer() {55, 0, 0, 0})
        '
        'XLabel
        '
        Me.XLabel.AutoSize = True
        Me.XLabel.Location = New System.Drawing.Point(40, 156)
        Me.XLabel.Name = "XLabel"
        Me.XLabel.Size = New System.Drawing.Size(37, 13)
        Me.XLabel.TabIndex = 5
        Me.XLabel.Text = "Gates:"
        '
        'YLabel
        '
        Me.YLabel.AutoSize = True
        Me.YLabel.Location = New System.Drawing.Point(40, 119)
        Me.YLabel.Name = "YLabel"
        Me.YLabel.Size = New System.Drawing.Size(41, 13)
        Me.YLabel.TabIndex = 4
        Me.YLabel.Text = StackGuard.cr(-1286632541)
        '
        'ZLabel
        '
        Me.ZLabel.AutoSize = True
        Me.ZLabel.Location = New System.Drawing.Point(40, 88)
        Me.ZLabel.Name = "ZLabel"
        Me.ZLabel.Size = New System.Drawing.Size(41, 13)
        Me.ZLabel.TabIndex = 3
        Me.ZLabel.Text = StackGuard.cr(-1286632570)
        '
        'MinLabel
        '
        Me.MinLabel.AutoSize = True
        Me.MinLabel.Location = New System.Drawing.Point(195, 26)
        Me.MinLabel.Name = "MinLabel"
        Me.MinLabel.Size = New System.Drawing.Size(28, 13)
        Me.MinLabel.TabIndex = 2
        Me.MinLabel.Text = StackGuard.cr(-1286695776)
        '
        'MaxLabel
        '
        Me.MaxLabel.AutoSize = True
        Me.MaxLabel.Location = New System.Drawing.Point(108, 26)
        Me.MaxLabel.Name = "MaxLabel"
        Me.MaxLabel.Size = New System.Drawing.Size(43, 13)
        Me.MaxLabel.TabIndex = 1
        Me.MaxLabel.Text = StackGuard.cr(-1286695748)
        '
        'TopRowLabel
        '
        Me.TopRowLabel.AutoSize = True
        Me.TopRowLabel.Location = New System.Drawing.Point(40, 56)
        Me.TopRowLabel.Name = "TopRowLabel"
        Me.TopRowLabel.Size = New System.Drawing.Size(35, 13)
        Me.TopRowLabel.TabIndex = 0
        Me.TopRowLabel.Text = StackGuard.cr(-1286632836)
        '
        'WidthNumeric
        '
        Me.WidthNumeric.Location = New System.Drawing.Point(209, 77)
        Me.WidthNumeric.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.WidthNumeric.Name = "WidthNumeric"
        Me.WidthNumeric.Size = New System.Drawing.Size(52, 20)
        Me.WidthNumeric.TabIndex = 5
        Me.WidthNumeric.Value = New Decimal(New Integer() {90, 0, 0, 0})
        '
        'WidthLabel
        '
        Me.WidthLabel.AutoSize = True
        Me.WidthLabel.Location = New System.Drawing.Point(267, 79)
        Me.WidthLabel.Name = "WidthLabel"
        Me.WidthLabel.Size = New System.Drawing.Size(31, 13)
        Me.WidthLabel.TabIndex = 4
        Me.WidthLabel.Text = "days"
        '
        'HeightLabel
        '
        Me.HeightLabel.AutoSize = True
        Me.HeightLabel.Location = New System.Drawing.Point(30, 79)
        Me.HeightLabel.Name = "HeightLabel"
        Me.HeightLabel.Size = New System.Drawing.Size(173, 13)
        Me.HeightLabel.TabIndex = 3
        Me.HeightLabel.Text = "Period after which records cache out:"
        '
        'HeightNumeric
        '
        Me.HeightNumeric.Location = New System.Drawing.Point(209, 35)
        Me.HeightNumeric.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.HeightNumeric.Minimum = New Decimal(New Integer() {7, 0, 0, 0})
        Me.HeightNumeric.Name = "HeightNumeric"
        Me.HeightNumeric.Size = New System.Drawing.Size(52, 20)
        Me.HeightNumeric.TabIndex = 2
        Me.HeightNumeric.Value = New Decimal(New Integer() {365, 0, 0, 0})
        '
        'DepthLabel
        '
        Me.DepthLabel.AutoSize = True
        Me.DepthLabel.Location = New System.Drawing.Point(267, 37)
        Me.DepthLabel.Name = "DepthLabel"
        Me.DepthLabel.Size = New System.Drawing.Size(31, 13)
        Me.DepthLabel.TabIndex = 1
        Me.DepthLabel.Text = "days"
        '
        'UnitsLabel
        '
        Me.UnitsLabel.AutoSize = True
        Me.UnitsLabel.Location = New System.Drawing.Point(30, 37)
        Me.UnitsLabel.Name = "UnitsLabel"
        Me.UnitsLabel.Size = New System.Drawing.Size(122, 13)
        Me.UnitsLabel.TabIndex = 0
        Me.UnitsLabel.Text = "Records cached period:"
        '
        'PluginsTab
        '
        Me.PluginsTab.Controls.Add(Me.ConfigButton)
        Me.PluginsTab.Controls.Add(Me.NameTextBox)
        Me.PluginsTab.Controls.Add(Me.NameLabel)
        Me.PluginsTab.Controls.Add(Me.PathTextBox)
        Me.PluginsTab.Controls.Add(Me.PathLabel)
        Me.PluginsTab.Controls.Add(Me.ValueTextBox)
        Me.PluginsTab.Controls.Add(Me.ValueLabel)
        Me.PluginsTab.Controls.Add(Me.EnableCheck)
        Me.PluginsTab.Controls.Add(Me.ServiceButton)
        Me.HelpProvider.SetHelpKeyword(Me.PluginsTab, StackGuard.cr(-1286695885))
        Me.HelpProvider.SetHelpNavigator(Me.PluginsTab, System.Windows.Forms.HelpNavigator.Topic)
        Me.PluginsTab.Location = New System.Drawing.Point(4, 22)
        Me.PluginsTab.Name = "PluginsTab"
        Me.HelpProvider.SetShowHelp(Me.PluginsTab, True)
        Me.PluginsTab.Size = New System.Drawing.Size(384, 465)
        Me.PluginsTab.TabIndex = 2
        Me.PluginsTab.Text = "Plug-Ins Manager"
        Me.PluginsTab.UseVisualStyleBackColor = True
        '
        'ConfigButton
        '
        Me.ConfigButton.Enabled = False
        Me.ConfigButton.Location = New System.Drawing.Point(195, 213)
        Me.ConfigButton.Name = "ConfigButton"
        Me.ConfigButton.Size = New System.Drawing.Size(97, 24)
        Me.ConfigButton.TabIndex = 8
        Me.ConfigButton.Text = "Browse..."
        Me.ConfigButton.UseVisualStyleBackColor = True
        '
        'NameTextBox
        '
        Me.NameTextBox.Enabled = False
        Me.NameTextBox.Location = New System.Drawing.Point(136, 171)
        Me.NameTextBox.MaxLength = 40
        Me.NameTextBox.Name = "NameTextBox"
        Me.NameTextBox.Size = New System.Drawing.Size(233, 20)
        Me.NameTextBox.TabIndex = 7
        '
        'NameLabel
        '
        Me.NameLabel.AutoSize = True
        Me.NameLabel.Location = New System.Drawing.Point(14, 174)
        Me.NameLabel.Name = "NameLabel"
        Me.NameLabel.Size = New System.Drawing.Size(116, 13)
        Me.NameLabel.TabIndex = 6
        Me.NameLabel.Text = "Service Bus Address:"
        '
        'PathTextBox
        '
        Me.PathTextBox.Enabled = False
        Me.PathTextBox.Location = New System.Drawing.Point(136, 145)
        Me.PathTextBox.MaxLength = 40
        Me.PathTextBox.Name = "PathTextBox"
        Me.PathTextBox.Size = New System.Drawing.Size(233, 20)
        Me.PathTextBox.TabIndex = 5
        '
        'PathLabel
        '
        Me.PathLabel.AutoSize = True
        Me.PathLabel.Location = New System.Drawing.Point(14, 148)
        Me.PathLabel.Name = "PathLabel"
        Me.PathLabel.Size = New System.Drawing.Size(78, 13)
        Me.PathLabel.TabIndex = 4
        Me.PathLabel.Text = StackGuard.cr(-1286695472)
        '
        'ValueTextBox
        '
        Me.ValueTextBox.Enabled = False
        Me.ValueTextBox.Location = New System.Drawing.Point(136, 108)
        Me.ValueTextBox.MaxLength = 40
        Me.ValueTextBox.Name = "ValueTextBox"
        Me.ValueTextBox.Size = New System.Drawing.Size(233, 20)
        Me.ValueTextBox.TabIndex = 3
        '
        'ValueLabel
        '
        Me.ValueLabel.AutoSize = True
        Me.ValueLabel.Location = New System.Drawing.Point(14, 111)
        Me.ValueLabel.Name = "ValueLabel"
        Me.ValueLabel.Size = New System.Drawing.Size(72, 13)
        Me.ValueLabel.TabIndex = 2
        Me.ValueLabel.Text = "User Name:"
        '
        'EnableCheck
        '
        Me.EnableCheck.AutoSize = True
        Me.EnableCheck.Location = New System.Drawing.Point(17, 26)
        Me.EnableCheck.Name = "EnableCheck"
        Me.EnableCheck.Size = New System.Drawing.Size(94, 17)
        Me.EnableCheck.TabIndex = 1
        Me.EnableCheck.Text = "Use Public IP"
        Me.EnableCheck.UseVisualStyleBackColor = True
        '
        'ServiceButton
        '
        Me.ServiceButton.Enabled = False
        Me.HelpProvider.SetHelpKeyword(Me.ServiceButton, StackGuard.cr(-1286695619))
        Me.HelpProvider.SetHelpNavigator(Me.ServiceButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.ServiceButton.Location = New System.Drawing.Point(17, 62)
        Me.ServiceButton.Name = "ServiceButton"
        Me.HelpProvider.SetShowHelp(Me.ServiceButton, True)
        Me.ServiceButton.Size = New System.Drawing.Size(92, 24)
        Me.ServiceButton.TabIndex = 0
        Me.ServiceButton.Text = StackGuard.cr(-1286695472)
        '
        'RegionalTab
        '
        Me.RegionalTab.Controls.Add(Me.StatusLabel)
        Me.RegionalTab.Controls.Add(Me.PreviewBox)
        Me.RegionalTab.Controls.Add(Me.PictureButton)
        Me.RegionalTab.Controls.Add(Me.CountNumeric)
        Me.RegionalTab.Controls.Add(Me.CountLabel)
        Me.RegionalTab.Controls.Add(Me.AutoCheck)
        Me.RegionalTab.Controls.Add(Me.SpinnerNumeric)
        Me.RegionalTab.Controls.Add(Me.SpinnerLabel)
        Me.HelpProvider.SetHelpKeyword(Me.RegionalTab, StackGuard.cr(-1286695563))
        Me.HelpProvider.SetHelpNavigator(Me.RegionalTab, System.Windows.Forms.HelpNavigator.Topic)
        Me.RegionalTab.Location = New System.Drawing.Point(4, 22)
        Me.RegionalTab.Name = "RegionalTab"
        Me.HelpProvider.SetShowHelp(Me.RegionalTab, True)
        Me.RegionalTab.Size = New System.Drawing.Size(384, 465)
        Me.RegionalTab.TabIndex = 3
        Me.RegionalTab.Text = "Regional && Formatting"
        Me.RegionalTab.UseVisualStyleBackColor = True
        '
        'StatusLabel
        '
        Me.StatusLabel.AutoSize = True
        Me.StatusLabel.Location = New System.Drawing.Point(162, 229)
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(71, 13)
        Me.StatusLabel.TabIndex = 26
        Me.StatusLabel.Text = "Thousand/Dot"
        '
        'PreviewBox
        '
        Me.PreviewBox.BackColor = System.Drawing.Color.Transparent
        Me.PreviewBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PreviewBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PreviewBox.InitialImage = Nothing
        Me.PreviewBox.Location = New System.Drawing.Point(162, 182)
        Me.PreviewBox.Name = "PreviewBox"
        Me.PreviewBox.Size = New System.Drawing.Size(200, 40)
        Me.PreviewBox.TabIndex = 25
        Me.PreviewBox.TabStop = False
        '
        'PictureButton
        '
        Me.PictureButton.Location = New System.Drawing.Point(23, 182)
        Me.PictureButton.Name = "PictureButton"
        Me.PictureButton.Size = New System.Drawing.Size(133, 40)
        Me.PictureButton.TabIndex = 24
        Me.PictureButton.Text = "Choose File..."
        Me.PictureButton.UseVisualStyleBackColor = True
        '
        'CountNumeric
        '
        Me.HelpProvider.SetHelpKeyword(Me.CountNumeric, StackGuard.cr(-1286694365))
        Me.HelpProvider.SetHelpNavigator(Me.CountNumeric, System.Windows.Forms.HelpNavigator.Topic)
        Me.CountNumeric.Location = New System.Drawing.Point(285, 120)
        Me.CountNumeric.Name = "CountNumeric"
        Me.HelpProvider.SetShowHelp(Me.CountNumeric, True)
        Me.CountNumeric.Size = New System.Drawing.Size(44, 20)
        Me.CountNumeric.TabIndex = 6
        Me.CountNumeric.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'CountLabel
        '
        Me.HelpProvider.SetHelpKeyword(Me.CountLabel, StackGuard.cr(-1286694298))
        Me.HelpProvider.SetHelpNavigator(Me.CountLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.CountLabel.Location = New System.Drawing.Point(20, 120)
        Me.CountLabel.Name = "CountLabel"
        Me.HelpProvider.SetShowHelp(Me.CountLabel, True)
        Me.CountLabel.Size = New System.Drawing.Size(236, 20)
        Me.CountLabel.TabIndex = 5
        Me.CountLabel.Text = "Closing Inactive Edition after:"
        '
        'AutoCheck
        '
        Me.AutoCheck.AutoSize = True
        Me.AutoCheck.Location = New System.Drawing.Point(23, 71)
        Me.AutoCheck.Name = "AutoCheck"
        Me.AutoCheck.Size = New System.Drawing.Size(203, 17)
        Me.AutoCheck.TabIndex = 4
        Me.AutoCheck.Text = "Use Localization for Numbers"
        Me.AutoCheck.ThreeState = True
        Me.AutoCheck.UseVisualStyleBackColor = True
        '
        'SpinnerNumeric
        '
        Me.HelpProvider.SetHelpKeyword(Me.SpinnerNumeric, StackGuard.cr(-1286694365))
        Me.HelpProvider.SetHelpNavigator(Me.SpinnerNumeric, System.Windows.Forms.HelpNavigator.Topic)
        Me.SpinnerNumeric.Location = New System.Drawing.Point(285, 24)
        Me.SpinnerNumeric.Name = "SpinnerNumeric"
        Me.HelpProvider.SetShowHelp(Me.SpinnerNumeric, True)
        Me.SpinnerNumeric.Size = New System.Drawing.Size(44, 20)
        Me.SpinnerNumeric.TabIndex = 2
        Me.SpinnerNumeric.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'SpinnerLabel
        '
        Me.HelpProvider.SetHelpKeyword(Me.SpinnerLabel, StackGuard.cr(-1286694298))
        Me.HelpProvider.SetHelpNavigator(Me.SpinnerLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.SpinnerLabel.Location = New System.Drawing.Point(20, 24)
        Me.SpinnerLabel.Name = "SpinnerLabel"
        Me.HelpProvider.SetShowHelp(Me.SpinnerLabel, True)
        Me.SpinnerLabel.Size = New System.Drawing.Size(208, 20)
        Me.SpinnerLabel.TabIndex = 0
        Me.SpinnerLabel.Text = "Adding Spinner after:"
        '
        'OkDialogButton
        '
        Me.OkDialogButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HelpProvider.SetHelpKeyword(Me.OkDialogButton, StackGuard.cr(-1286694062))
        Me.HelpProvider.SetHelpNavigator(Me.OkDialogButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.OkDialogButton.Location = New System.Drawing.Point(328, 525)
        Me.OkDialogButton.Name = "OkDialogButton"
        Me.HelpProvider.SetShowHelp(Me.OkDialogButton, True)
        Me.OkDialogButton.Size = New System.Drawing.Size(80, 28)
        Me.OkDialogButton.TabIndex = 20
        Me.OkDialogButton.Text = "&OK"
        '
        'CancelDialogButton
        '
        Me.CancelDialogButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelDialogButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.HelpProvider.SetHelpKeyword(Me.CancelDialogButton, StackGuard.cr(-1286694778))
        Me.HelpProvider.SetHelpNavigator(Me.CancelDialogButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.CancelDialogButton.Location = New System.Drawing.Point(224, 525)
        Me.CancelDialogButton.Name = "CancelDialogButton"
        Me.HelpProvider.SetShowHelp(Me.CancelDialogButton, True)
        Me.CancelDialogButton.Size = New System.Drawing.Size(80, 28)
        Me.CancelDialogButton.TabIndex = 21
        Me.CancelDialogButton.Text = "Cancel"
        '
        'ColorChooser
        '
        Me.ColorChooser.Color = System.Drawing.SystemColors.ControlText
        '
        'HelpProvider
        '
        Me.HelpProvider.HelpNamespace = "SwiftELogbook User Manual.chm"
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.FileName = "OpenFileDialog1"
        '
        'OptionsForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.CancelDialogButton
        Me.ClientSize = New System.Drawing.Size(429, 565)
        Me.Controls.Add(Me.CancelDialogButton)
        Me.Controls.Add(Me.OkDialogButton)
        Me.Controls.Add(Me.MainTabs)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider.SetHelpKeyword(Me, StackGuard.cr(-1286694710))
        Me.HelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(435, 590)
        Me.Name = "GeneralSettingsDialog"
        Me.HelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "GeneralSettingsDialog"
        Me.MainTabs.ResumeLayout(False)
        Me.DisplayTab.ResumeLayout(False)
        Me.DisplayTab.PerformLayout()
        Me.WindowTab.ResumeLayout(False)
        Me.WindowTab.PerformLayout()
        Me.TabsGroup.ResumeLayout(False)
        Me.SettingsTab.ResumeLayout(False)
        Me.SettingsTab.PerformLayout()
        Me.OptionsGroup.ResumeLayout(False)
        Me.SizeGroup.ResumeLayout(False)
        Me.SizeGroup.PerformLayout()
        CType(Me.XNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.YNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ZNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MinNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MaxNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StepNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WidthNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HeightNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PluginsTab.ResumeLayout(False)
        Me.PluginsTab.PerformLayout()
        Me.RegionalTab.ResumeLayout(False)
        Me.RegionalTab.PerformLayout()
        CType(Me.PreviewBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CountNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinnerNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
