Partial Class PrintSetupDialog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents PaperSizeLabel As System.Windows.Forms.Label
    Friend WithEvents PaperSizeCombo As System.Windows.Forms.ComboBox
    Friend WithEvents PaperSourceCombo As System.Windows.Forms.ComboBox
    Friend WithEvents PaperSourceLabel As System.Windows.Forms.Label
    Friend WithEvents MarginsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents LeftMarginLabel As System.Windows.Forms.Label
    Friend WithEvents RightMarginLabel As System.Windows.Forms.Label
    Friend WithEvents TopMarginLabel As System.Windows.Forms.Label
    Friend WithEvents BottomMarginLabel As System.Windows.Forms.Label
    Friend WithEvents PrinterCombo As System.Windows.Forms.ComboBox
    Friend WithEvents PrinterLabel As System.Windows.Forms.Label
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend Shadows WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents SetupTabs As System.Windows.Forms.TabControl
    Friend WithEvents PrintTab As System.Windows.Forms.TabPage
    Friend WithEvents PageTab As System.Windows.Forms.TabPage
    Friend WithEvents GutterLabel As System.Windows.Forms.Label
    Friend WithEvents PreviewPicture As System.Windows.Forms.PictureBox
    Friend WithEvents PortraitRadio As System.Windows.Forms.RadioButton
    Friend WithEvents LandscapeRadio As System.Windows.Forms.RadioButton
    Friend WithEvents OptionsTab As System.Windows.Forms.TabPage
    Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents TopMarginBox As System.Windows.Forms.NumericUpDown
    Friend WithEvents GutterBox As System.Windows.Forms.NumericUpDown
    Friend WithEvents RightMarginBox As System.Windows.Forms.NumericUpDown
    Friend WithEvents LeftMarginBox As System.Windows.Forms.NumericUpDown
    Friend WithEvents BottomMarginBox As System.Windows.Forms.NumericUpDown
    Friend WithEvents PauseCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents BlackWhiteCheckBox As System.Windows.Forms.CheckBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.PreviewPicture = New System.Windows.Forms.PictureBox()
        Me.PaperSizeLabel = New System.Windows.Forms.Label()
        Me.PaperSizeCombo = New System.Windows.Forms.ComboBox()
        Me.PaperSourceCombo = New System.Windows.Forms.ComboBox()
        Me.PaperSourceLabel = New System.Windows.Forms.Label()
        Me.MarginsGroup = New System.Windows.Forms.GroupBox()
        Me.LandscapeRadio = New System.Windows.Forms.RadioButton()
        Me.PortraitRadio = New System.Windows.Forms.RadioButton()
        Me.LeftMarginLabel = New System.Windows.Forms.Label()
        Me.RightMarginLabel = New System.Windows.Forms.Label()
        Me.TopMarginLabel = New System.Windows.Forms.Label()
        Me.BottomMarginLabel = New System.Windows.Forms.Label()
        Me.PrinterCombo = New System.Windows.Forms.ComboBox()
        Me.PrinterLabel = New System.Windows.Forms.Label()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.CancelButton = New System.Windows.Forms.Button()
        Me.SetupTabs = New System.Windows.Forms.TabControl()
        Me.PrintTab = New System.Windows.Forms.TabPage()
        Me.GutterBox = New System.Windows.Forms.NumericUpDown()
        Me.RightMarginBox = New System.Windows.Forms.NumericUpDown()
        Me.LeftMarginBox = New System.Windows.Forms.NumericUpDown()
        Me.BottomMarginBox = New System.Windows.Forms.NumericUpDown()
        Me.TopMarginBox = New System.Windows.Forms.NumericUpDown()
        Me.GutterLabel = New System.Windows.Forms.Label()
        Me.PageTab = New System.Windows.Forms.TabPage()
        Me.OptionsTab = New System.Windows.Forms.TabPage()
        Me.PauseCheckBox = New System.Windows.Forms.CheckBox()
        Me.BlackWhiteCheckBox = New System.Windows.Forms.CheckBox()
        Me.HelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.PreviewPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MarginsGroup.SuspendLayout()
        Me.SetupTabs.SuspendLayout()
        Me.PrintTab.SuspendLayout()
        CType(Me.GutterBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightMarginBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftMarginBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BottomMarginBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopMarginBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PageTab.SuspendLayout()
        Me.OptionsTab.SuspendLayout()
        Me.SuspendLayout()
        '
        'PreviewPicture
        '
        Me.PreviewPicture.BackColor = System.Drawing.Color.Transparent
        Me.HelpProvider.SetHelpKeyword(Me.PreviewPicture, "1)      To open the page setup dialog, go to | Files | Print Page Setup menu")
        Me.HelpProvider.SetHelpNavigator(Me.PreviewPicture, System.Windows.Forms.HelpNavigator.Topic)
        Me.PreviewPicture.Location = New System.Drawing.Point(336, 48)
        Me.PreviewPicture.Name = "PreviewPicture"
        Me.HelpProvider.SetShowHelp(Me.PreviewPicture, True)
        Me.PreviewPicture.Size = New System.Drawing.Size(176, 160)
        Me.PreviewPicture.TabIndex = 1
        Me.PreviewPicture.TabStop = False
        '
        'PaperSizeLabel
        '
        Me.HelpProvider.SetHelpKeyword(Me.PaperSizeLabel, "1)      To open the page setup dialog, go to | Files | Print Page Setup menu")
        Me.HelpProvider.SetHelpNavigator(Me.PaperSizeLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.PaperSizeLabel.Location = New System.Drawing.Point(8, 12)
        Me.PaperSizeLabel.Name = "PaperSizeLabel"
        Me.HelpProvider.SetShowHelp(Me.PaperSizeLabel, True)
        Me.PaperSizeLabel.Size = New System.Drawing.Size(40, 16)
        Me.PaperSizeLabel.TabIndex = 0
        Me.PaperSizeLabel.Text = "Size"
        Me.PaperSizeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PaperSizeCombo
        '
        Me.PaperSizeCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.HelpProvider.SetHelpKeyword(Me.PaperSizeCombo, "1)      To open the page setup dialog, go to | Files | Print Page Setup menu")
        Me.HelpProvider.SetHelpNavigator(Me.PaperSizeCombo, System.Windows.Forms.HelpNavigator.Topic)
        Me.PaperSizeCombo.Location = New System.Drawing.Point(72, 12)
        Me.PaperSizeCombo.Name = "PaperSizeCombo"
        Me.HelpProvider.SetShowHelp(Me.PaperSizeCombo, True)
        Me.PaperSizeCombo.Size = New System.Drawing.Size(192, 21)
        Me.PaperSizeCombo.TabIndex = 1
        '
        'PaperSourceCombo
        '
        Me.PaperSourceCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.HelpProvider.SetHelpKeyword(Me.PaperSourceCombo, "1)      To open the page setup dialog, go to | Files | Print Page Setup menu")
        Me.HelpProvider.SetHelpNavigator(Me.PaperSourceCombo, System.Windows.Forms.HelpNavigator.Topic)
        Me.PaperSourceCombo.Location = New System.Drawing.Point(72, 48)
        Me.PaperSourceCombo.Name = "PaperSourceCombo"
        Me.HelpProvider.SetShowHelp(Me.PaperSourceCombo, True)
        Me.PaperSourceCombo.Size = New System.Drawing.Size(192, 21)
        Me.PaperSourceCombo.TabIndex = 3
        '
        'PaperSourceLabel
        '
        Me.HelpProvider.SetHelpKeyword(Me.PaperSourceLabel, "1)      To open the page setup dialog, go to | Files | Print Page Setup menu")
        Me.HelpProvider.SetHelpNavigator(Me.PaperSourceLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.PaperSourceLabel.Location = New System.Drawing.Point(8, 48)
        Me.PaperSourceLabel.Name = "PaperSourceLabel"
        Me.HelpProvider.SetShowHelp(Me.PaperSourceLabel, True)
        Me.PaperSourceLabel.Size = New System.Drawing.Size(48, 16)
        Me.PaperSourceLabel.TabIndex = 2
        Me.PaperSourceLabel.Text = "Source"
        Me.PaperSourceLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MarginsGroup
        '
        Me.MarginsGroup.Controls.Add(Me.LandscapeRadio)
        Me.MarginsGroup.Controls.Add(Me.PortraitRadio)
        Me.HelpProvider.SetHelpKeyword(Me.MarginsGroup, "1)      To open the page setup dialog, go to | Files | Print Page Setup menu")
        Me.HelpProvider.SetHelpNavigator(Me.MarginsGroup, System.Windows.Forms.HelpNavigator.Topic)
        Me.MarginsGroup.Location = New System.Drawing.Point(8, 88)
        Me.MarginsGroup.Name = "MarginsGroup"
        Me.HelpProvider.SetShowHelp(Me.MarginsGroup, True)
        Me.MarginsGroup.Size = New System.Drawing.Size(100, 100)
        Me.MarginsGroup.TabIndex = 3
        Me.MarginsGroup.TabStop = False
        Me.MarginsGroup.Text = "Orientation"
        '
        'LandscapeRadio
        '
        Me.HelpProvider.SetHelpKeyword(Me.LandscapeRadio, "1)      To open the page setup dialog, go to | Files | Print Page Setup menu")
        Me.HelpProvider.SetHelpNavigator(Me.LandscapeRadio, System.Windows.Forms.HelpNavigator.Topic)
        Me.LandscapeRadio.Location = New System.Drawing.Point(10, 64)
        Me.LandscapeRadio.Name = "LandscapeRadio"
        Me.HelpProvider.SetShowHelp(Me.LandscapeRadio, True)
        Me.LandscapeRadio.Size = New System.Drawing.Size(80, 16)
        Me.LandscapeRadio.TabIndex = 1
        Me.LandscapeRadio.Text = "Landscape"
        '
        'PortraitRadio
        '
        Me.HelpProvider.SetHelpKeyword(Me.PortraitRadio, "1)      To open the page setup dialog, go to | Files | Print Page Setup menu")
        Me.HelpProvider.SetHelpNavigator(Me.PortraitRadio, System.Windows.Forms.HelpNavigator.Topic)
        Me.PortraitRadio.Location = New System.Drawing.Point(10, 28)
        Me.PortraitRadio.Name = "PortraitRadio"
        Me.HelpProvider.SetShowHelp(Me.PortraitRadio, True)
        Me.PortraitRadio.Size = New System.Drawing.Size(80, 16)
        Me.PortraitRadio.TabIndex = 0
        Me.PortraitRadio.Text = "Portrait"
        '
        'LeftMarginLabel
        '
        Me.HelpProvider.SetHelpKeyword(Me.LeftMarginLabel, "1)      To open the page setup dialog, go to | Files | Print Page Setup menu")
        Me.HelpProvider.SetHelpNavigator(Me.LeftMarginLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.LeftMarginLabel.Location = New System.Drawing.Point(24, 79)
        Me.LeftMarginLabel.Name = "LeftMarginLabel"
        Me.HelpProvider.SetShowHelp(Me.LeftMarginLabel, True)
        Me.LeftMarginLabel.Size = New System.Drawing.Size(28, 20)
        Me.LeftMarginLabel.TabIndex = 0
        Me.LeftMarginLabel.Text = "Left"
        Me.LeftMarginLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RightMarginLabel
        '
        Me.HelpProvider.SetHelpKeyword(Me.RightMarginLabel, "1)      To open the page setup dialog, go to | Files | Print Page Setup menu")
        Me.HelpProvider.SetHelpNavigator(Me.RightMarginLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.RightMarginLabel.Location = New System.Drawing.Point(24, 111)
        Me.RightMarginLabel.Name = "RightMarginLabel"
        Me.HelpProvider.SetShowHelp(Me.RightMarginLabel, True)
        Me.RightMarginLabel.Size = New System.Drawing.Size(40, 20)
        Me.RightMarginLabel.TabIndex = 2
        Me.RightMarginLabel.Text = "Right"
        Me.RightMarginLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TopMarginLabel
        '
        Me.HelpProvider.SetHelpKeyword(Me.TopMarginLabel, "1)      To open the page setup dialog, go to | Files | Print Page Setup menu")
        Me.HelpProvider.SetHelpNavigator(Me.TopMarginLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.TopMarginLabel.Location = New System.Drawing.Point(24, 15)
        Me.TopMarginLabel.Name = "TopMarginLabel"
        Me.HelpProvider.SetShowHelp(Me.TopMarginLabel, True)
        Me.TopMarginLabel.Size = New System.Drawing.Size(40, 20)
        Me.TopMarginLabel.TabIndex = 4
        Me.TopMarginLabel.Text = "Top"
        Me.TopMarginLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BottomMarginLabel
        '
        Me.HelpProvider.SetHelpKeyword(Me.BottomMarginLabel, "1)      To open the page setup dialog, go to | Files | Print Page Setup menu")
        Me.HelpProvider.SetHelpNavigator(Me.BottomMarginLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.BottomMarginLabel.Location = New System.Drawing.Point(24, 47)
        Me.BottomMarginLabel.Name = "BottomMarginLabel"
        Me.HelpProvider.SetShowHelp(Me.BottomMarginLabel, True)
        Me.BottomMarginLabel.Size = New System.Drawing.Size(44, 20)
        Me.BottomMarginLabel.TabIndex = 6
        Me.BottomMarginLabel.Text = "Bottom"
        Me.BottomMarginLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PrinterCombo
        '
        Me.PrinterCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.HelpProvider.SetHelpKeyword(Me.PrinterCombo, "1)      To open the page setup dialog, go to | Files | Print Page Setup menu")
        Me.HelpProvider.SetHelpNavigator(Me.PrinterCombo, System.Windows.Forms.HelpNavigator.Topic)
        Me.PrinterCombo.Location = New System.Drawing.Point(72, 260)
        Me.PrinterCombo.Name = "PrinterCombo"
        Me.HelpProvider.SetShowHelp(Me.PrinterCombo, True)
        Me.PrinterCombo.Size = New System.Drawing.Size(268, 21)
        Me.PrinterCombo.TabIndex = 6
        '
        'PrinterLabel
        '
        Me.HelpProvider.SetHelpKeyword(Me.PrinterLabel, "1)      To open the page setup dialog, go to | Files | Print Page Setup menu")
        Me.HelpProvider.SetHelpNavigator(Me.PrinterLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.PrinterLabel.Location = New System.Drawing.Point(16, 264)
        Me.PrinterLabel.Name = "PrinterLabel"
        Me.HelpProvider.SetShowHelp(Me.PrinterLabel, True)
        Me.PrinterLabel.Size = New System.Drawing.Size(48, 16)
        Me.PrinterLabel.TabIndex = 5
        Me.PrinterLabel.Text = "Printer"
        Me.PrinterLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'OkButton
        '
        Me.HelpProvider.SetHelpKeyword(Me.OkButton, "1)      To open the page setup dialog, go to | Files | Print Page Setup menu")
        Me.HelpProvider.SetHelpNavigator(Me.OkButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.OkButton.Location = New System.Drawing.Point(364, 252)
        Me.OkButton.Name = "OkButton"
        Me.HelpProvider.SetShowHelp(Me.OkButton, True)
        Me.OkButton.Size = New System.Drawing.Size(72, 28)
        Me.OkButton.TabIndex = 7
        Me.OkButton.Text = "OK"
        '
        'CancelButton
        '
        Me.CancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.HelpProvider.SetHelpKeyword(Me.CancelButton, "1)      To open the page setup dialog, go to | Files | Print Page Setup menu")
        Me.HelpProvider.SetHelpNavigator(Me.CancelButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.CancelButton.Location = New System.Drawing.Point(448, 252)
        Me.CancelButton.Name = "CancelButton"
        Me.HelpProvider.SetShowHelp(Me.CancelButton, True)
        Me.CancelButton.Size = New System.Drawing.Size(72, 28)
        Me.CancelButton.TabIndex = 8
        Me.CancelButton.Text = "Cancel"
        '
        'SetupTabs
        '
        Me.SetupTabs.Controls.Add(Me.PrintTab)
        Me.SetupTabs.Controls.Add(Me.PageTab)
        Me.SetupTabs.Controls.Add(Me.OptionsTab)
        Me.HelpProvider.SetHelpKeyword(Me.SetupTabs, "1)      To open the page setup dialog, go to | Files | Print Page Setup menu")
        Me.HelpProvider.SetHelpNavigator(Me.SetupTabs, System.Windows.Forms.HelpNavigator.Topic)
        Me.SetupTabs.Location = New System.Drawing.Point(16, 20)
        Me.SetupTabs.Name = "SetupTabs"
        Me.SetupTabs.SelectedIndex = 0
        Me.HelpProvider.SetShowHelp(Me.SetupTabs, True)
        Me.SetupTabs.Size = New System.Drawing.Size(288, 224)
        Me.SetupTabs.TabIndex = 9
        '
        'PrintTab
        '
        Me.PrintTab.Controls.Add(Me.GutterBox)
        Me.PrintTab.Controls.Add(Me.RightMarginBox)
        Me.PrintTab.Controls.Add(Me.LeftMarginBox)
        Me.PrintTab.Controls.Add(Me.BottomMarginBox)
        Me.PrintTab.Controls.Add(Me.TopMarginBox)
        Me.PrintTab.Controls.Add(Me.GutterLabel)
        Me.PrintTab.Controls.Add(Me.TopMarginLabel)
        Me.PrintTab.Controls.Add(Me.BottomMarginLabel)
        Me.PrintTab.Controls.Add(Me.LeftMarginLabel)
        Me.PrintTab.Controls.Add(Me.RightMarginLabel)
        Me.HelpProvider.SetHelpKeyword(Me.PrintTab, "1)      To open the page setup dialog, go to | Files | Print Page Setup menu")
        Me.HelpProvider.SetHelpNavigator(Me.PrintTab, System.Windows.Forms.HelpNavigator.Topic)
        Me.PrintTab.Location = New System.Drawing.Point(4, 22)
        Me.PrintTab.Name = "Print"
        Me.HelpProvider.SetShowHelp(Me.PrintTab, True)
        Me.PrintTab.Size = New System.Drawing.Size(280, 198)
        Me.PrintTab.TabIndex = 0
        Me.PrintTab.Text = "Print"
        '
        'GutterBox
        '
        Me.GutterBox.Location = New System.Drawing.Point(76, 143)
        Me.GutterBox.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.GutterBox.Name = "GutterBox"
        Me.GutterBox.Size = New System.Drawing.Size(59, 20)
        Me.GutterBox.TabIndex = 14
        '
        'RightMarginBox
        '
        Me.RightMarginBox.Location = New System.Drawing.Point(76, 111)
        Me.RightMarginBox.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.RightMarginBox.Name = "RightMarginBox"
        Me.RightMarginBox.Size = New System.Drawing.Size(59, 20)
        Me.RightMarginBox.TabIndex = 13
        '
        'LeftMarginBox
        '
        Me.LeftMarginBox.Location = New System.Drawing.Point(76, 79)
        Me.LeftMarginBox.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.LeftMarginBox.Name = "LeftMarginBox"
        Me.LeftMarginBox.Size = New System.Drawing.Size(59, 20)
        Me.LeftMarginBox.TabIndex = 12
        '
        'BottomMarginBox
        '
        Me.BottomMarginBox.Location = New System.Drawing.Point(76, 47)
        Me.BottomMarginBox.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.BottomMarginBox.Name = "BottomMarginBox"
        Me.BottomMarginBox.Size = New System.Drawing.Size(59, 20)
        Me.BottomMarginBox.TabIndex = 11
        '
        'TopMarginBox
        '
        Me.TopMarginBox.Location = New System.Drawing.Point(76, 15)
        Me.TopMarginBox.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.TopMarginBox.Name = "TopMarginBox"
        Me.TopMarginBox.Size = New System.Drawing.Size(59, 20)
        Me.TopMarginBox.TabIndex = 10
        '
        'GutterLabel
        '
        Me.HelpProvider.SetHelpKeyword(Me.GutterLabel, "1)      To open the page setup dialog, go to | Files | Print Page Setup menu")
        Me.HelpProvider.SetHelpNavigator(Me.GutterLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.GutterLabel.Location = New System.Drawing.Point(24, 143)
        Me.GutterLabel.Name = "GutterLabel"
        Me.HelpProvider.SetShowHelp(Me.GutterLabel, True)
        Me.GutterLabel.Size = New System.Drawing.Size(40, 20)
        Me.GutterLabel.TabIndex = 8
        Me.GutterLabel.Text = "Gutter"
        Me.GutterLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PageTab
        '
        Me.PageTab.Controls.Add(Me.PaperSizeLabel)
        Me.PageTab.Controls.Add(Me.PaperSourceCombo)
        Me.PageTab.Controls.Add(Me.PaperSourceLabel)
        Me.PageTab.Controls.Add(Me.PaperSizeCombo)
        Me.PageTab.Controls.Add(Me.MarginsGroup)
        Me.HelpProvider.SetHelpKeyword(Me.PageTab, "1)      To open the page setup dialog, go to | Files | Print Page Setup menu")
        Me.HelpProvider.SetHelpNavigator(Me.PageTab, System.Windows.Forms.HelpNavigator.Topic)
        Me.PageTab.Location = New System.Drawing.Point(4, 22)
        Me.PageTab.Name = "Page"
        Me.HelpProvider.SetShowHelp(Me.PageTab, True)
        Me.PageTab.Size = New System.Drawing.Size(280, 198)
        Me.PageTab.TabIndex = 1
        Me.PageTab.Text = "Page"
        '
        'OptionsTab
        '
        Me.OptionsTab.Controls.Add(Me.PauseCheckBox)
        Me.OptionsTab.Controls.Add(Me.BlackWhiteCheckBox)
        Me.HelpProvider.SetHelpKeyword(Me.OptionsTab, "1)      To open the page setup dialog, go to | Files | Print Page Setup menu")
        Me.HelpProvider.SetHelpNavigator(Me.OptionsTab, System.Windows.Forms.HelpNavigator.Topic)
        Me.OptionsTab.Location = New System.Drawing.Point(4, 22)
        Me.OptionsTab.Name = "OptionsTab"
        Me.HelpProvider.SetShowHelp(Me.OptionsTab, True)
        Me.OptionsTab.Size = New System.Drawing.Size(280, 198)
        Me.OptionsTab.TabIndex = 2
        Me.OptionsTab.Text = "Options"
        '
        'PauseCheckBox
        '
        Me.HelpProvider.SetHelpKeyword(Me.PauseCheckBox, "1)      To open the page setup dialog, go to | Files | Print Page Setup menu")
        Me.HelpProvider.SetHelpNavigator(Me.PauseCheckBox, System.Windows.Forms.HelpNavigator.Topic)
        Me.PauseCheckBox.Location = New System.Drawing.Point(20, 50)
        Me.PauseCheckBox.Name = "PauseCheckBox"
        Me.HelpProvider.SetShowHelp(Me.PauseCheckBox, True)
        Me.PauseCheckBox.Size = New System.Drawing.Size(192, 20)
        Me.PauseCheckBox.TabIndex = 1
        Me.PauseCheckBox.Text = "Pause before each page"
        '
        'BlackWhiteCheckBox
        '
        Me.HelpProvider.SetHelpKeyword(Me.BlackWhiteCheckBox, "1)      To open the page setup dialog, go to | Files | Print Page Setup menu")
        Me.HelpProvider.SetHelpNavigator(Me.BlackWhiteCheckBox, System.Windows.Forms.HelpNavigator.Topic)
        Me.BlackWhiteCheckBox.Location = New System.Drawing.Point(20, 24)
        Me.BlackWhiteCheckBox.Name = "BlackWhiteCheckBox"
        Me.HelpProvider.SetShowHelp(Me.BlackWhiteCheckBox, True)
        Me.BlackWhiteCheckBox.Size = New System.Drawing.Size(192, 20)
        Me.BlackWhiteCheckBox.TabIndex = 0
        Me.BlackWhiteCheckBox.Text = "Black and White"
        '
        'HelpProvider
        '
        Me.HelpProvider.HelpNamespace = "elbero.chm"
        '
        'PrintSetupDialog
        '
        Me.AcceptButton = Me.OkButton
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        MyBase.CancelButton = Me.CancelButton
        Me.ClientSize = New System.Drawing.Size(526, 291)
        Me.Controls.Add(Me.SetupTabs)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.PrinterCombo)
        Me.Controls.Add(Me.PrinterLabel)
        Me.Controls.Add(Me.PreviewPicture)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpProvider.SetHelpKeyword(Me, "1)      To open the page setup dialog, go to | Files | Print Page Setup menu")
        Me.HelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PrintSetupDialog"
        Me.HelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Print Page Setup"
        CType(Me.PreviewPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MarginsGroup.ResumeLayout(False)
        Me.SetupTabs.ResumeLayout(False)
        Me.PrintTab.ResumeLayout(False)
        CType(Me.GutterBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightMarginBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftMarginBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BottomMarginBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopMarginBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PageTab.ResumeLayout(False)
        Me.OptionsTab.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
