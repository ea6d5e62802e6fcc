Partial Class AirfieldEditor
#Region " Windows Form Designer generated code "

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
    Private ReadOnly components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    Friend WithEvents NameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CodeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ShortCodeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SixCharTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NameLabel As System.Windows.Forms.Label
    Friend WithEvents CodeLabel As System.Windows.Forms.Label
    Friend WithEvents ShortCodeLabel As System.Windows.Forms.Label
    Friend WithEvents SixCharLabel As System.Windows.Forms.Label
    Friend WithEvents LatitudeLabel As System.Windows.Forms.Label
    Friend WithEvents LongitudeLabel As System.Windows.Forms.Label
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents BackButton As System.Windows.Forms.Button
    Friend WithEvents RefreshButton As System.Windows.Forms.Button
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents NavigationPanel As System.Windows.Forms.Panel
    Friend WithEvents LastButton As System.Windows.Forms.Button
    Friend WithEvents NextButton As System.Windows.Forms.Button
    Friend WithEvents PositionTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PreviousButton As System.Windows.Forms.Button
    Friend WithEvents FirstButton As System.Windows.Forms.Button
    Friend WithEvents DeleteButton As System.Windows.Forms.Button
    Friend WithEvents GoToButton As System.Windows.Forms.Button
    Friend WithEvents AirfieldData As System.Data.DataSet
    Friend WithEvents AddButton As System.Windows.Forms.Button
    Friend WithEvents LatitudeControl As Latitude.Latitude
    Friend WithEvents LongitudeControl As Longitude.Longitude
    Friend WithEvents SecondNameLabel As System.Windows.Forms.Label
    Friend WithEvents SecondNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents KeyLabel As System.Windows.Forms.Label
    Friend WithEvents ContextHelp As System.Windows.Forms.HelpProvider
    Friend WithEvents KeyTextBox As System.Windows.Forms.TextBox

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AirfieldEditor))
        Me.NameTextBox = New System.Windows.Forms.TextBox()
        Me.CodeTextBox = New System.Windows.Forms.TextBox()
        Me.ShortCodeTextBox = New System.Windows.Forms.TextBox()
        Me.SixCharTextBox = New System.Windows.Forms.TextBox()
        Me.NameLabel = New System.Windows.Forms.Label()
        Me.CodeLabel = New System.Windows.Forms.Label()
        Me.ShortCodeLabel = New System.Windows.Forms.Label()
        Me.SixCharLabel = New System.Windows.Forms.Label()
        Me.LatitudeLabel = New System.Windows.Forms.Label()
        Me.LongitudeLabel = New System.Windows.Forms.Label()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.BackButton = New System.Windows.Forms.Button()
        Me.AddButton = New System.Windows.Forms.Button()
        Me.RefreshButton = New System.Windows.Forms.Button()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.NavigationPanel = New System.Windows.Forms.Panel()
        Me.LastButton = New System.Windows.Forms.Button()
        Me.NextButton = New System.Windows.Forms.Button()
        Me.PositionTextBox = New System.Windows.Forms.TextBox()
        Me.PreviousButton = New System.Windows.Forms.Button()
        Me.FirstButton = New System.Windows.Forms.Button()
        Me.DeleteButton = New System.Windows.Forms.Button()
        Me.GoToButton = New System.Windows.Forms.Button()
        Me.AirfieldData = New System.Data.DataSet()
        Me.LatitudeControl = New Latitude.Latitude()
        Me.LongitudeControl = New Longitude.Longitude()
        Me.SecondNameLabel = New System.Windows.Forms.Label()
        Me.SecondNameTextBox = New System.Windows.Forms.TextBox()
        Me.KeyLabel = New System.Windows.Forms.Label()
        Me.KeyTextBox = New System.Windows.Forms.TextBox()
        Me.ContextHelp = New System.Windows.Forms.HelpProvider()
        Me.NavigationPanel.SuspendLayout()
        CType(Me.AirfieldData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'NameTextBox
        '
        Me.ContextHelp.SetHelpKeyword(Me.NameTextBox, "panels/view_castaway_log_view_edit.htm")
        Me.ContextHelp.SetHelpNavigator(Me.NameTextBox, System.Windows.Forms.HelpNavigator.Topic)
        Me.NameTextBox.Location = New System.Drawing.Point(120, 16)
        Me.NameTextBox.MaxLength = 55
        Me.NameTextBox.Name = "txtIcao"
        Me.ContextHelp.SetShowHelp(Me.NameTextBox, True)
        Me.NameTextBox.Size = New System.Drawing.Size(404, 20)
        Me.NameTextBox.TabIndex = 0
        '
        'CodeTextBox
        '
        Me.ContextHelp.SetHelpKeyword(Me.CodeTextBox, "panels/view_castaway_log_view_edit.htm")
        Me.ContextHelp.SetHelpNavigator(Me.CodeTextBox, System.Windows.Forms.HelpNavigator.Topic)
        Me.CodeTextBox.Location = New System.Drawing.Point(120, 80)
        Me.CodeTextBox.MaxLength = 4
        Me.CodeTextBox.Name = "txtName"
        Me.ContextHelp.SetShowHelp(Me.CodeTextBox, True)
        Me.CodeTextBox.Size = New System.Drawing.Size(96, 20)
        Me.CodeTextBox.TabIndex = 2
        '
        'ShortCodeTextBox
        '
        Me.ContextHelp.SetHelpKeyword(Me.ShortCodeTextBox, "panels/view_castaway_log_view_edit.htm")
        Me.ContextHelp.SetHelpNavigator(Me.ShortCodeTextBox, System.Windows.Forms.HelpNavigator.Topic)
        Me.ShortCodeTextBox.Location = New System.Drawing.Point(120, 104)
        Me.ShortCodeTextBox.MaxLength = 3
        Me.ShortCodeTextBox.Name = "txtLocation"
        Me.ContextHelp.SetShowHelp(Me.ShortCodeTextBox, True)
        Me.ShortCodeTextBox.Size = New System.Drawing.Size(96, 20)
        Me.ShortCodeTextBox.TabIndex = 3
        '
        'SixCharTextBox
        '
        Me.ContextHelp.SetHelpKeyword(Me.SixCharTextBox, "panels/view_castaway_log_view_edit.htm")
        Me.ContextHelp.SetHelpNavigator(Me.SixCharTextBox, System.Windows.Forms.HelpNavigator.Topic)
        Me.SixCharTextBox.Location = New System.Drawing.Point(120, 128)
        Me.SixCharTextBox.MaxLength = 6
        Me.SixCharTextBox.Name = "txtEndorm"
        Me.ContextHelp.SetShowHelp(Me.SixCharTextBox, True)
        Me.SixCharTextBox.Size = New System.Drawing.Size(96, 20)
        Me.SixCharTextBox.TabIndex = 4
        '
        'NameLabel
        '
        Me.ContextHelp.SetHelpKeyword(Me.NameLabel, "panels/view_castaway_log_view_edit.htm")
        Me.ContextHelp.SetHelpNavigator(Me.NameLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.NameLabel.Location = New System.Drawing.Point(20, 16)
        Me.NameLabel.Name = "lblIcao"
        Me.ContextHelp.SetShowHelp(Me.NameLabel, True)
        Me.NameLabel.Size = New System.Drawing.Size(92, 20)
        Me.NameLabel.TabIndex = 9
        Me.NameLabel.Text = "ICAO"
        Me.NameLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CodeLabel
        '
        Me.ContextHelp.SetHelpKeyword(Me.CodeLabel, "panels/view_castaway_log_view_edit.htm")
        Me.ContextHelp.SetHelpNavigator(Me.CodeLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.CodeLabel.Location = New System.Drawing.Point(20, 80)
        Me.CodeLabel.Name = "lblName"
        Me.ContextHelp.SetShowHelp(Me.CodeLabel, True)
        Me.CodeLabel.Size = New System.Drawing.Size(92, 20)
        Me.CodeLabel.TabIndex = 10
        Me.CodeLabel.Text = "Name"
        Me.CodeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ShortCodeLabel
        '
        Me.ContextHelp.SetHelpKeyword(Me.ShortCodeLabel, "panels/view_castaway_log_view_edit.htm")
        Me.ContextHelp.SetHelpNavigator(Me.ShortCodeLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.ShortCodeLabel.Location = New System.Drawing.Point(20, 104)
        Me.ShortCodeLabel.Name = "lblEndorm"
        Me.ContextHelp.SetShowHelp(Me.ShortCodeLabel, True)
        Me.ShortCodeLabel.Size = New System.Drawing.Size(92, 20)
        Me.ShortCodeLabel.TabIndex = 11
        Me.ShortCodeLabel.Text = "End of RM"
        Me.ShortCodeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SixCharLabel
        '
        Me.ContextHelp.SetHelpKeyword(Me.SixCharLabel, "panels/view_castaway_log_view_edit.htm")
        Me.ContextHelp.SetHelpNavigator(Me.SixCharLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.SixCharLabel.Location = New System.Drawing.Point(20, 128)
        Me.SixCharLabel.Name = "lblLocation"
        Me.ContextHelp.SetShowHelp(Me.SixCharLabel, True)
        Me.SixCharLabel.Size = New System.Drawing.Size(92, 20)
        Me.SixCharLabel.TabIndex = 12
        Me.SixCharLabel.Text = "Location"
        Me.SixCharLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LatitudeLabel
        '
        Me.ContextHelp.SetHelpKeyword(Me.LatitudeLabel, "panels/view_castaway_log_view_edit.htm")
        Me.ContextHelp.SetHelpNavigator(Me.LatitudeLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.LatitudeLabel.Location = New System.Drawing.Point(268, 92)
        Me.LatitudeLabel.Name = "lblVenue"
        Me.ContextHelp.SetShowHelp(Me.LatitudeLabel, True)
        Me.LatitudeLabel.Size = New System.Drawing.Size(92, 20)
        Me.LatitudeLabel.TabIndex = 13
        Me.LatitudeLabel.Text = "Latitude"
        Me.LatitudeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LongitudeLabel
        '
        Me.ContextHelp.SetHelpKeyword(Me.LongitudeLabel, "panels/view_castaway_log_view_edit.htm")
        Me.ContextHelp.SetHelpNavigator(Me.LongitudeLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.LongitudeLabel.Location = New System.Drawing.Point(268, 128)
        Me.LongitudeLabel.Name = "lblLatitude"
        Me.ContextHelp.SetShowHelp(Me.LongitudeLabel, True)
        Me.LongitudeLabel.Size = New System.Drawing.Size(92, 20)
        Me.LongitudeLabel.TabIndex = 14
        Me.LongitudeLabel.Text = "Longitude"
        Me.LongitudeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'OkButton
        '
        Me.OkButton.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ContextHelp.SetHelpKeyword(Me.OkButton, "panels/view_castaway_log_view_edit.htm")
        Me.ContextHelp.SetHelpNavigator(Me.OkButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.OkButton.Location = New System.Drawing.Point(480, 182)
        Me.OkButton.Name = "btnOk"
        Me.ContextHelp.SetShowHelp(Me.OkButton, True)
        Me.OkButton.Size = New System.Drawing.Size(72, 28)
        Me.OkButton.TabIndex = 14
        Me.OkButton.Text = "OK"
        '
        'BackButton
        '
        Me.BackButton.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ContextHelp.SetHelpKeyword(Me.BackButton, "panels/view_castaway_log_view_edit.htm")
        Me.ContextHelp.SetHelpNavigator(Me.BackButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.BackButton.Location = New System.Drawing.Point(164, 182)
        Me.BackButton.Name = "btnSuche"
        Me.ContextHelp.SetShowHelp(Me.BackButton, True)
        Me.BackButton.Size = New System.Drawing.Size(72, 28)
        Me.BackButton.TabIndex = 10
        Me.BackButton.Text = "Find"
        '
        'AddButton
        '
        Me.AddButton.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ContextHelp.SetHelpKeyword(Me.AddButton, "panels/view_castaway_log_view_edit.htm")
        Me.ContextHelp.SetHelpNavigator(Me.AddButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.AddButton.Location = New System.Drawing.Point(12, 182)
        Me.AddButton.Name = "btnNewAirfield"
        Me.ContextHelp.SetShowHelp(Me.AddButton, True)
        Me.AddButton.Size = New System.Drawing.Size(72, 28)
        Me.AddButton.TabIndex = 8
        Me.AddButton.Text = "New"
        '
        'RefreshButton
        '
        Me.RefreshButton.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.RefreshButton.Enabled = False
        Me.ContextHelp.SetHelpKeyword(Me.RefreshButton, "panels/view_castaway_log_view_edit.htm")
        Me.ContextHelp.SetHelpNavigator(Me.RefreshButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.RefreshButton.Location = New System.Drawing.Point(316, 182)
        Me.RefreshButton.Name = "btnDeleteAirfields"
        Me.ContextHelp.SetShowHelp(Me.RefreshButton, True)
        Me.RefreshButton.Size = New System.Drawing.Size(72, 28)
        Me.RefreshButton.TabIndex = 12
        Me.RefreshButton.Text = "Delete"
        '
        'SaveButton
        '
        Me.SaveButton.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.SaveButton.Enabled = False
        Me.ContextHelp.SetHelpKeyword(Me.SaveButton, "panels/view_castaway_log_view_edit.htm")
        Me.ContextHelp.SetHelpNavigator(Me.SaveButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.SaveButton.Location = New System.Drawing.Point(240, 182)
        Me.SaveButton.Name = "btnSaveAirfields"
        Me.ContextHelp.SetShowHelp(Me.SaveButton, True)
        Me.SaveButton.Size = New System.Drawing.Size(72, 28)
        Me.SaveButton.TabIndex = 11
        Me.SaveButton.Text = "Save"
        '
        'NavigationPanel
        '
        Me.NavigationPanel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.NavigationPanel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.NavigationPanel.Controls.Add(Me.LastButton)
        Me.NavigationPanel.Controls.Add(Me.NextButton)
        Me.NavigationPanel.Controls.Add(Me.PositionTextBox)
        Me.NavigationPanel.Controls.Add(Me.PreviousButton)
        Me.NavigationPanel.Controls.Add(Me.FirstButton)
        Me.ContextHelp.SetHelpKeyword(Me.NavigationPanel, "design_data_reflection/view_data.htm")
        Me.ContextHelp.SetHelpNavigator(Me.NavigationPanel, System.Windows.Forms.HelpNavigator.Topic)
        Me.NavigationPanel.Location = New System.Drawing.Point(172, 222)
        Me.NavigationPanel.Name = "PanelNavi"
        Me.ContextHelp.SetShowHelp(Me.NavigationPanel, True)
        Me.NavigationPanel.Size = New System.Drawing.Size(240, 24)
        Me.NavigationPanel.TabIndex = 55
        '
        'LastButton
        '
        Me.ContextHelp.SetHelpKeyword(Me.LastButton, "panels/view_castaway_log_view_navigation.htm")
        Me.ContextHelp.SetHelpNavigator(Me.LastButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.LastButton.Location = New System.Drawing.Point(208, 0)
        Me.LastButton.Name = "btnNaviLast"
        Me.ContextHelp.SetShowHelp(Me.LastButton, True)
        Me.LastButton.Size = New System.Drawing.Size(28, 20)
        Me.LastButton.TabIndex = 4
        Me.LastButton.Text = ">>"
        '
        'NextButton
        '
        Me.ContextHelp.SetHelpKeyword(Me.NextButton, "panels/view_castaway_log_view_navigation.htm")
        Me.ContextHelp.SetHelpNavigator(Me.NextButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.NextButton.Location = New System.Drawing.Point(180, 0)
        Me.NextButton.Name = "btnNaviFirst"
        Me.ContextHelp.SetShowHelp(Me.NextButton, True)
        Me.NextButton.Size = New System.Drawing.Size(28, 20)
        Me.NextButton.TabIndex = 3
        Me.NextButton.Text = "<<"
        '
        'PositionTextBox
        '
        Me.PositionTextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ContextHelp.SetHelpKeyword(Me.PositionTextBox, "design_data_reflection/view_data.htm")
        Me.ContextHelp.SetHelpNavigator(Me.PositionTextBox, System.Windows.Forms.HelpNavigator.Topic)
        Me.PositionTextBox.Location = New System.Drawing.Point(56, 0)
        Me.PositionTextBox.Name = "lblNaviPos"
        Me.ContextHelp.SetShowHelp(Me.PositionTextBox, True)
        Me.PositionTextBox.Size = New System.Drawing.Size(124, 20)
        Me.PositionTextBox.TabIndex = 2
        '
        'PreviousButton
        '
        Me.ContextHelp.SetHelpKeyword(Me.PreviousButton, "panels/view_castaway_log_view_navigation.htm")
        Me.ContextHelp.SetHelpNavigator(Me.PreviousButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.PreviousButton.Location = New System.Drawing.Point(28, 0)
        Me.PreviousButton.Name = "btnNaviStop"
        Me.ContextHelp.SetShowHelp(Me.PreviousButton, True)
        Me.PreviousButton.Size = New System.Drawing.Size(28, 20)
        Me.PreviousButton.TabIndex = 1
        Me.PreviousButton.Text = "||"
        '
        'FirstButton
        '
        Me.ContextHelp.SetHelpKeyword(Me.FirstButton, "panels/view_castaway_log_view_navigation.htm")
        Me.ContextHelp.SetHelpNavigator(Me.FirstButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.FirstButton.Location = New System.Drawing.Point(0, 0)
        Me.FirstButton.Name = "btnNaviPrevious"
        Me.ContextHelp.SetShowHelp(Me.FirstButton, True)
        Me.FirstButton.Size = New System.Drawing.Size(28, 20)
        Me.FirstButton.TabIndex = 0
        Me.FirstButton.Text = "<"
        '
        'DeleteButton
        '
        Me.DeleteButton.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ContextHelp.SetHelpKeyword(Me.DeleteButton, "panels/view_castaway_log_view_navigation.htm")
        Me.ContextHelp.SetHelpNavigator(Me.DeleteButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.DeleteButton.Location = New System.Drawing.Point(88, 182)
        Me.DeleteButton.Name = "btnNaviNext"
        Me.ContextHelp.SetShowHelp(Me.DeleteButton, True)
        Me.DeleteButton.Size = New System.Drawing.Size(72, 28)
        Me.DeleteButton.TabIndex = 9
        Me.DeleteButton.Text = ">"
        '
        'GoToButton
        '
        Me.GoToButton.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ContextHelp.SetHelpKeyword(Me.GoToButton, "panels/view_castaway_log_view_navigation.htm")
        Me.ContextHelp.SetHelpNavigator(Me.GoToButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.GoToButton.Location = New System.Drawing.Point(392, 182)
        Me.GoToButton.Name = "btnClose"
        Me.ContextHelp.SetShowHelp(Me.GoToButton, True)
        Me.GoToButton.Size = New System.Drawing.Size(72, 28)
        Me.GoToButton.TabIndex = 13
        Me.GoToButton.Text = "Search"
        '
        'AirfieldData
        '
        Me.AirfieldData.DataSetName = "SwiftELogbookDS"
        Me.AirfieldData.Locale = New System.Globalization.CultureInfo("de-DE")
        '
        'LatitudeControl
        '
        Me.LatitudeControl.Degrees = 0
        Me.ContextHelp.SetHelpKeyword(Me.LatitudeControl, "views/view_castaway_log_view_edit.htm")
        Me.ContextHelp.SetHelpNavigator(Me.LatitudeControl, System.Windows.Forms.HelpNavigator.Topic)
        Me.LatitudeControl.LatText = "N"
        Me.LatitudeControl.Location = New System.Drawing.Point(376, 84)
        Me.LatitudeControl.Masked = "N"
        Me.LatitudeControl.Name = "LatLatitude"
        Me.ContextHelp.SetShowHelp(Me.LatitudeControl, True)
        Me.LatitudeControl.Size = New System.Drawing.Size(164, 36)
        Me.LatitudeControl.TabIndex = 6
        Me.LatitudeControl.WGS84 = "N"
        '
        'LongitudeControl
        '
        Me.LongitudeControl.Degrees = 0
        Me.ContextHelp.SetHelpKeyword(Me.LongitudeControl, "views/view_castaway_log_view_edit.htm")
        Me.ContextHelp.SetHelpNavigator(Me.LongitudeControl, System.Windows.Forms.HelpNavigator.Topic)
        Me.LongitudeControl.Location = New System.Drawing.Point(376, 116)
        Me.LongitudeControl.LongText = "E"
        Me.LongitudeControl.Masked = "Z"
        Me.LongitudeControl.Name = "Longitude1"
        Me.ContextHelp.SetShowHelp(Me.LongitudeControl, True)
        Me.LongitudeControl.Size = New System.Drawing.Size(164, 36)
        Me.LongitudeControl.TabIndex = 7
        Me.LongitudeControl.WGS84 = "E"
        '
        'SecondNameLabel
        '
        Me.ContextHelp.SetHelpKeyword(Me.SecondNameLabel, "panels/view_castaway_log_view_edit.htm")
        Me.ContextHelp.SetHelpNavigator(Me.SecondNameLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.SecondNameLabel.Location = New System.Drawing.Point(20, 48)
        Me.SecondNameLabel.Name = "lblLongitude"
        Me.ContextHelp.SetShowHelp(Me.SecondNameLabel, True)
        Me.SecondNameLabel.Size = New System.Drawing.Size(92, 20)
        Me.SecondNameLabel.TabIndex = 61
        Me.SecondNameLabel.Text = "Latitude"
        Me.SecondNameLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SecondNameTextBox
        '
        Me.SecondNameTextBox.Enabled = False
        Me.ContextHelp.SetHelpKeyword(Me.SecondNameTextBox, "panels/view_castaway_log_view_edit.htm")
        Me.ContextHelp.SetHelpNavigator(Me.SecondNameTextBox, System.Windows.Forms.HelpNavigator.Topic)
        Me.SecondNameTextBox.Location = New System.Drawing.Point(120, 48)
        Me.SecondNameTextBox.MaxLength = 16
        Me.SecondNameTextBox.Name = "txtOther"
        Me.ContextHelp.SetShowHelp(Me.SecondNameTextBox, True)
        Me.SecondNameTextBox.Size = New System.Drawing.Size(164, 20)
        Me.SecondNameTextBox.TabIndex = 1
        '
        'KeyLabel
        '
        Me.ContextHelp.SetHelpKeyword(Me.KeyLabel, "panels/view_castaway_log_view_edit.htm")
        Me.ContextHelp.SetHelpNavigator(Me.KeyLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyLabel.Location = New System.Drawing.Point(20, 152)
        Me.KeyLabel.Name = "lblOther"
        Me.ContextHelp.SetShowHelp(Me.KeyLabel, True)
        Me.KeyLabel.Size = New System.Drawing.Size(92, 20)
        Me.KeyLabel.TabIndex = 63
        Me.KeyLabel.Text = "Other"
        Me.KeyLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'KeyTextBox
        '
        Me.KeyTextBox.Enabled = False
        Me.ContextHelp.SetHelpKeyword(Me.KeyTextBox, "panels/view_castaway_log_view_edit.htm")
        Me.ContextHelp.SetHelpNavigator(Me.KeyTextBox, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyTextBox.Location = New System.Drawing.Point(120, 152)
        Me.KeyTextBox.MaxLength = 16
        Me.KeyTextBox.Name = "txtLastIcao"
        Me.ContextHelp.SetShowHelp(Me.KeyTextBox, True)
        Me.KeyTextBox.Size = New System.Drawing.Size(96, 20)
        Me.KeyTextBox.TabIndex = 5
        '
        'ContextHelp
        '
        Me.ContextHelp.HelpNamespace = "help.chm"
        '
        'AirfieldEditor
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(576, 257)
        Me.Controls.Add(Me.KeyLabel)
        Me.Controls.Add(Me.KeyTextBox)
        Me.Controls.Add(Me.SecondNameLabel)
        Me.Controls.Add(Me.SecondNameTextBox)
        Me.Controls.Add(Me.LatitudeControl)
        Me.Controls.Add(Me.LongitudeControl)
        Me.Controls.Add(Me.GoToButton)
        Me.Controls.Add(Me.DeleteButton)
        Me.Controls.Add(Me.NavigationPanel)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.BackButton)
        Me.Controls.Add(Me.AddButton)
        Me.Controls.Add(Me.RefreshButton)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.LongitudeLabel)
        Me.Controls.Add(Me.LatitudeLabel)
        Me.Controls.Add(Me.SixCharLabel)
        Me.Controls.Add(Me.ShortCodeLabel)
        Me.Controls.Add(Me.CodeLabel)
        Me.Controls.Add(Me.NameLabel)
        Me.Controls.Add(Me.SixCharTextBox)
        Me.Controls.Add(Me.ShortCodeTextBox)
        Me.Controls.Add(Me.CodeTextBox)
        Me.Controls.Add(Me.NameTextBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.ContextHelp.SetHelpKeyword(Me, "templates/template_castaway_log_view_all.htm")
        Me.ContextHelp.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EditAirfields"
        Me.ContextHelp.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Edit Airfields"
        Me.NavigationPanel.ResumeLayout(False)
        Me.NavigationPanel.PerformLayout()
        CType(Me.AirfieldData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
