<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LicenseExpiryForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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

    Friend WithEvents ctmAggr As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuDataCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrivSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents bDetectNext As System.Windows.Forms.Button
    Friend WithEvents bDetectUpdates As System.Windows.Forms.Button
    Friend WithEvents bOk As System.Windows.Forms.Button
    Friend WithEvents bCancel As System.Windows.Forms.Button
    Friend WithEvents tcOptions As System.Windows.Forms.TabControl
    Friend WithEvents tpAggrPrivs As System.Windows.Forms.TabPage
    Friend WithEvents LicenseTab As System.Windows.Forms.TabPage
    Friend WithEvents NotesTab As System.Windows.Forms.TabPage
    Friend WithEvents tpPrivsData As System.Windows.Forms.TabPage
    Friend WithEvents TitleTextBox As System.Windows.Forms.TextBox
    Friend WithEvents l8 As System.Windows.Forms.Label
    Friend WithEvents l7 As System.Windows.Forms.Label
    Friend WithEvents l1 As System.Windows.Forms.Label
    Friend WithEvents LogoPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents l2 As System.Windows.Forms.Label
    Friend WithEvents l5 As System.Windows.Forms.Label
    Friend WithEvents l3 As System.Windows.Forms.Label
    Friend WithEvents l4 As System.Windows.Forms.Label
    Friend WithEvents l6 As System.Windows.Forms.Label
    Friend WithEvents l10 As System.Windows.Forms.Label
    Friend WithEvents LicenseNotesBox As System.Windows.Forms.TextBox
    Friend WithEvents tbDue As System.Windows.Forms.TextBox
    Friend WithEvents tbDetectAmount As System.Windows.Forms.TextBox
    Friend WithEvents tbDetectAircraft As System.Windows.Forms.TextBox
    Friend WithEvents ExpiryDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents l11 As System.Windows.Forms.Label
    Friend WithEvents l12 As System.Windows.Forms.Label
    Friend WithEvents l13 As System.Windows.Forms.Label
    Friend WithEvents EndDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents StartDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents tbDUFacility As System.Windows.Forms.TextBox
    Friend WithEvents tbDUStatus As System.Windows.Forms.TextBox
    Friend WithEvents tbDULongStatus As System.Windows.Forms.TextBox
    Friend WithEvents bHelp As System.Windows.Forms.Button
    Friend WithEvents ProductComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents LicenseKeyBox As System.Windows.Forms.TextBox
    Friend WithEvents l14 As System.Windows.Forms.Label
    Friend WithEvents hpHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents UserGrid As System.Windows.Forms.DataGridView

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LicenseExpiryForm))
        Me.bOk = New System.Windows.Forms.Button()
        Me.bCancel = New System.Windows.Forms.Button()
        Me.tcOptions = New System.Windows.Forms.TabControl()
        Me.tpAggrPrivs = New System.Windows.Forms.TabPage()
        Me.LogoPictureBox = New System.Windows.Forms.PictureBox()
        Me.EndDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.StartDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.l1 = New System.Windows.Forms.Label()
        Me.l7 = New System.Windows.Forms.Label()
        Me.l8 = New System.Windows.Forms.Label()
        Me.TitleTextBox = New System.Windows.Forms.TextBox()
        Me.LicenseTab = New System.Windows.Forms.TabPage()
        Me.bDetectNext = New System.Windows.Forms.Button()
        Me.LicenseKeyBox = New System.Windows.Forms.TextBox()
        Me.l14 = New System.Windows.Forms.Label()
        Me.ProductComboBox = New System.Windows.Forms.ComboBox()
        Me.ExpiryDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.tbDetectAircraft = New System.Windows.Forms.TextBox()
        Me.tbDetectAmount = New System.Windows.Forms.TextBox()
        Me.tbDue = New System.Windows.Forms.TextBox()
        Me.LicenseNotesBox = New System.Windows.Forms.TextBox()
        Me.l10 = New System.Windows.Forms.Label()
        Me.l6 = New System.Windows.Forms.Label()
        Me.l4 = New System.Windows.Forms.Label()
        Me.l3 = New System.Windows.Forms.Label()
        Me.l5 = New System.Windows.Forms.Label()
        Me.l2 = New System.Windows.Forms.Label()
        Me.NotesTab = New System.Windows.Forms.TabPage()
        Me.bDetectUpdates = New System.Windows.Forms.Button()
        Me.tbDULongStatus = New System.Windows.Forms.TextBox()
        Me.tbDUFacility = New System.Windows.Forms.TextBox()
        Me.tbDUStatus = New System.Windows.Forms.TextBox()
        Me.l11 = New System.Windows.Forms.Label()
        Me.l12 = New System.Windows.Forms.Label()
        Me.l13 = New System.Windows.Forms.Label()
        Me.tpPrivsData = New System.Windows.Forms.TabPage()
        Me.UserGrid = New System.Windows.Forms.DataGridView()
        Me.bHelp = New System.Windows.Forms.Button()
        Me.hpHelpProvider = New System.Windows.Forms.HelpProvider()
        Me.ctmAggr = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuDataCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrivSelectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.tcOptions.SuspendLayout()
        Me.tpAggrPrivs.SuspendLayout()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LicenseTab.SuspendLayout()
        Me.NotesTab.SuspendLayout()
        Me.tpPrivsData.SuspendLayout()
        CType(Me.UserGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctmAggr.SuspendLayout()
        Me.SuspendLayout()
        '
        'bOk
        '
        Me.bOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.hpHelpProvider.SetHelpKeyword(Me.bOk, "LicenseExpiry.htm")
        Me.hpHelpProvider.SetHelpNavigator(Me.bOk, System.Windows.Forms.HelpNavigator.Topic)
        Me.bOk.Location = New System.Drawing.Point(24, 330)
        Me.bOk.Name = "bOk"
        Me.hpHelpProvider.SetShowHelp(Me.bOk, True)
        Me.bOk.Size = New System.Drawing.Size(80, 28)
        Me.bOk.TabIndex = 0
        Me.bOk.Text = "OK"
        '
        'bCancel
        '
        Me.bCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.hpHelpProvider.SetHelpKeyword(Me.bCancel, "LicenseExpiry.htm")
        Me.hpHelpProvider.SetHelpNavigator(Me.bCancel, System.Windows.Forms.HelpNavigator.Topic)
        Me.bCancel.Location = New System.Drawing.Point(124, 330)
        Me.bCancel.Name = "bCancel"
        Me.hpHelpProvider.SetShowHelp(Me.bCancel, True)
        Me.bCancel.Size = New System.Drawing.Size(80, 28)
        Me.bCancel.TabIndex = 1
        Me.bCancel.Text = "Cancel"
        '
        'tcOptions
        '
        Me.tcOptions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tcOptions.Controls.Add(Me.tpAggrPrivs)
        Me.tcOptions.Controls.Add(Me.LicenseTab)
        Me.tcOptions.Controls.Add(Me.NotesTab)
        Me.tcOptions.Controls.Add(Me.tpPrivsData)
        Me.hpHelpProvider.SetHelpKeyword(Me.tcOptions, "LicenseExpiry.htm")
        Me.hpHelpProvider.SetHelpNavigator(Me.tcOptions, System.Windows.Forms.HelpNavigator.Topic)
        Me.tcOptions.HotTrack = True
        Me.tcOptions.Location = New System.Drawing.Point(20, 20)
        Me.tcOptions.Name = "tcOptions"
        Me.tcOptions.SelectedIndex = 0
        Me.hpHelpProvider.SetShowHelp(Me.tcOptions, True)
        Me.tcOptions.Size = New System.Drawing.Size(378, 298)
        Me.tcOptions.TabIndex = 2
        '
        'tpAggrPrivs
        '
        Me.tpAggrPrivs.Controls.Add(Me.LogoPictureBox)
        Me.tpAggrPrivs.Controls.Add(Me.EndDatePicker)
        Me.tpAggrPrivs.Controls.Add(Me.StartDatePicker)
        Me.tpAggrPrivs.Controls.Add(Me.l1)
        Me.tpAggrPrivs.Controls.Add(Me.l7)
        Me.tpAggrPrivs.Controls.Add(Me.l8)
        Me.tpAggrPrivs.Controls.Add(Me.TitleTextBox)
        Me.hpHelpProvider.SetHelpKeyword(Me.tpAggrPrivs, "LicenseExpiry.htm")
        Me.hpHelpProvider.SetHelpNavigator(Me.tpAggrPrivs, System.Windows.Forms.HelpNavigator.Topic)
        Me.tpAggrPrivs.Location = New System.Drawing.Point(4, 22)
        Me.tpAggrPrivs.Name = "tpAggrPrivs"
        Me.hpHelpProvider.SetShowHelp(Me.tpAggrPrivs, True)
        Me.tpAggrPrivs.Size = New System.Drawing.Size(370, 272)
        Me.tpAggrPrivs.TabIndex = 0
        Me.tpAggrPrivs.Text = "Title"
        Me.tpAggrPrivs.UseVisualStyleBackColor = True
        '
        'LogoPictureBox
        '
        Me.LogoPictureBox.BackColor = System.Drawing.Color.Transparent
        Me.hpHelpProvider.SetHelpKeyword(Me.LogoPictureBox, "LicenseExpiry.htm")
        Me.hpHelpProvider.SetHelpNavigator(Me.LogoPictureBox, System.Windows.Forms.HelpNavigator.Topic)
        Me.LogoPictureBox.Image = CType(resources.GetObject("LogoPictureBox.Image"), System.Drawing.Image)
        Me.LogoPictureBox.Location = New System.Drawing.Point(120, 144)
        Me.LogoPictureBox.Name = "LogoPictureBox"
        Me.hpHelpProvider.SetShowHelp(Me.LogoPictureBox, True)
        Me.LogoPictureBox.Size = New System.Drawing.Size(109, 103)
        Me.LogoPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.LogoPictureBox.TabIndex = 6
        Me.LogoPictureBox.TabStop = False
        '
        'EndDatePicker
        '
        Me.EndDatePicker.CustomFormat = "dd-MMM-yyyy"
        Me.EndDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.hpHelpProvider.SetHelpKeyword(Me.EndDatePicker, "LicenseExpiry.htm")
        Me.hpHelpProvider.SetHelpNavigator(Me.EndDatePicker, System.Windows.Forms.HelpNavigator.Topic)
        Me.EndDatePicker.Location = New System.Drawing.Point(176, 104)
        Me.EndDatePicker.MinDate = New Date(1903, 12, 17, 0, 0, 0, 0, System.DateTimeKind.Utc)
        Me.EndDatePicker.Name = "EndDatePicker"
        Me.hpHelpProvider.SetShowHelp(Me.EndDatePicker, True)
        Me.EndDatePicker.Size = New System.Drawing.Size(120, 20)
        Me.EndDatePicker.TabIndex = 5
        '
        'StartDatePicker
        '
        Me.StartDatePicker.CustomFormat = "dd-MMM-yyyy"
        Me.StartDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.hpHelpProvider.SetHelpKeyword(Me.StartDatePicker, "LicenseExpiry.htm")
        Me.hpHelpProvider.SetHelpNavigator(Me.StartDatePicker, System.Windows.Forms.HelpNavigator.Topic)
        Me.StartDatePicker.Location = New System.Drawing.Point(40, 104)
        Me.StartDatePicker.MinDate = New Date(1903, 12, 17, 0, 0, 0, 0, System.DateTimeKind.Utc)
        Me.StartDatePicker.Name = "StartDatePicker"
        Me.hpHelpProvider.SetShowHelp(Me.StartDatePicker, True)
        Me.StartDatePicker.Size = New System.Drawing.Size(120, 20)
        Me.StartDatePicker.TabIndex = 4
        '
        'l1
        '
        Me.hpHelpProvider.SetHelpKeyword(Me.l1, "LicenseExpiry.htm")
        Me.hpHelpProvider.SetHelpNavigator(Me.l1, System.Windows.Forms.HelpNavigator.Topic)
        Me.l1.Location = New System.Drawing.Point(204, 80)
        Me.l1.Name = "l1"
        Me.hpHelpProvider.SetShowHelp(Me.l1, True)
        Me.l1.Size = New System.Drawing.Size(68, 21)
        Me.l1.TabIndex = 3
        Me.l1.Text = "To"
        Me.l1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'l7
        '
        Me.hpHelpProvider.SetHelpKeyword(Me.l7, "LicenseExpiry.htm")
        Me.hpHelpProvider.SetHelpNavigator(Me.l7, System.Windows.Forms.HelpNavigator.Topic)
        Me.l7.Location = New System.Drawing.Point(64, 80)
        Me.l7.Name = "l7"
        Me.hpHelpProvider.SetShowHelp(Me.l7, True)
        Me.l7.Size = New System.Drawing.Size(68, 21)
        Me.l7.TabIndex = 2
        Me.l7.Text = "From"
        Me.l7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'l8
        '
        Me.hpHelpProvider.SetHelpKeyword(Me.l8, "LicenseExpiry.htm")
        Me.hpHelpProvider.SetHelpNavigator(Me.l8, System.Windows.Forms.HelpNavigator.Topic)
        Me.l8.Location = New System.Drawing.Point(44, 28)
        Me.l8.Name = "l8"
        Me.hpHelpProvider.SetShowHelp(Me.l8, True)
        Me.l8.Size = New System.Drawing.Size(48, 20)
        Me.l8.TabIndex = 1
        Me.l8.Text = "Title"
        Me.l8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TitleTextBox
        '
        Me.hpHelpProvider.SetHelpKeyword(Me.TitleTextBox, "LicenseExpiry.htm")
        Me.hpHelpProvider.SetHelpNavigator(Me.TitleTextBox, System.Windows.Forms.HelpNavigator.Topic)
        Me.TitleTextBox.Location = New System.Drawing.Point(100, 28)
        Me.TitleTextBox.Name = "TitleTextBox"
        Me.hpHelpProvider.SetShowHelp(Me.TitleTextBox, True)
        Me.TitleTextBox.Size = New System.Drawing.Size(176, 20)
        Me.TitleTextBox.TabIndex = 0
        '
        'LicenseTab
        '
        Me.LicenseTab.Controls.Add(Me.bDetectNext)
        Me.LicenseTab.Controls.Add(Me.LicenseKeyBox)
        Me.LicenseTab.Controls.Add(Me.l14)
        Me.LicenseTab.Controls.Add(Me.ProductComboBox)
        Me.LicenseTab.Controls.Add(Me.ExpiryDatePicker)
        Me.LicenseTab.Controls.Add(Me.tbDetectAircraft)
        Me.LicenseTab.Controls.Add(Me.tbDetectAmount)
        Me.LicenseTab.Controls.Add(Me.tbDue)
        Me.LicenseTab.Controls.Add(Me.LicenseNotesBox)
        Me.LicenseTab.Controls.Add(Me.l10)
        Me.LicenseTab.Controls.Add(Me.l6)
        Me.LicenseTab.Controls.Add(Me.l4)
        Me.LicenseTab.Controls.Add(Me.l3)
        Me.LicenseTab.Controls.Add(Me.l5)
        Me.LicenseTab.Controls.Add(Me.l2)
        Me.hpHelpProvider.SetHelpKeyword(Me.LicenseTab, "LicenseExpiry.htm")
        Me.hpHelpProvider.SetHelpNavigator(Me.LicenseTab, System.Windows.Forms.HelpNavigator.Topic)
        Me.LicenseTab.Location = New System.Drawing.Point(4, 22)
        Me.LicenseTab.Name = "LicenseTab"
        Me.hpHelpProvider.SetShowHelp(Me.LicenseTab, True)
        Me.LicenseTab.Size = New System.Drawing.Size(370, 272)
        Me.LicenseTab.TabIndex = 1
        Me.LicenseTab.Text = "Licence"
        Me.LicenseTab.UseVisualStyleBackColor = True
        '
        'bDetectNext
        '
        Me.bDetectNext.Location = New System.Drawing.Point(224, 146)
        Me.bDetectNext.Name = "bDetectNext"
        Me.bDetectNext.Size = New System.Drawing.Size(96, 23)
        Me.bDetectNext.TabIndex = 16
        Me.bDetectNext.Text = "Clear"
        Me.bDetectNext.UseVisualStyleBackColor = True
        '
        'LicenseKeyBox
        '
        Me.hpHelpProvider.SetHelpKeyword(Me.LicenseKeyBox, "LicenseExpiry.htm")
        Me.hpHelpProvider.SetHelpNavigator(Me.LicenseKeyBox, System.Windows.Forms.HelpNavigator.Topic)
        Me.LicenseKeyBox.Location = New System.Drawing.Point(108, 38)
        Me.LicenseKeyBox.Name = "LicenseKeyBox"
        Me.hpHelpProvider.SetShowHelp(Me.LicenseKeyBox, True)
        Me.LicenseKeyBox.Size = New System.Drawing.Size(212, 20)
        Me.LicenseKeyBox.TabIndex = 14
        '
        'l14
        '
        Me.l14.AutoSize = True
        Me.hpHelpProvider.SetHelpKeyword(Me.l14, "LicenseExpiry.htm")
        Me.hpHelpProvider.SetHelpNavigator(Me.l14, System.Windows.Forms.HelpNavigator.Topic)
        Me.l14.Location = New System.Drawing.Point(16, 38)
        Me.l14.Name = "l14"
        Me.hpHelpProvider.SetShowHelp(Me.l14, True)
        Me.l14.Size = New System.Drawing.Size(54, 13)
        Me.l14.TabIndex = 13
        Me.l14.Text = "Licence key"
        Me.l14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ProductComboBox
        '
        Me.ProductComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ProductComboBox.FormattingEnabled = True
        Me.hpHelpProvider.SetHelpKeyword(Me.ProductComboBox, "LicenseExpiry.htm")
        Me.hpHelpProvider.SetHelpNavigator(Me.ProductComboBox, System.Windows.Forms.HelpNavigator.Topic)
        Me.ProductComboBox.Location = New System.Drawing.Point(108, 8)
        Me.ProductComboBox.Name = "ProductComboBox"
        Me.hpHelpProvider.SetShowHelp(Me.ProductComboBox, True)
        Me.ProductComboBox.Size = New System.Drawing.Size(212, 21)
        Me.ProductComboBox.TabIndex = 12
        '
        'ExpiryDatePicker
        '
        Me.ExpiryDatePicker.CustomFormat = "dd-MMM-yyyy"
        Me.ExpiryDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.hpHelpProvider.SetHelpKeyword(Me.ExpiryDatePicker, "LicenseExpiry.htm")
        Me.hpHelpProvider.SetHelpNavigator(Me.ExpiryDatePicker, System.Windows.Forms.HelpNavigator.Topic)
        Me.ExpiryDatePicker.Location = New System.Drawing.Point(108, 236)
        Me.ExpiryDatePicker.Name = "ExpiryDatePicker"
        Me.hpHelpProvider.SetShowHelp(Me.ExpiryDatePicker, True)
        Me.ExpiryDatePicker.Size = New System.Drawing.Size(124, 20)
        Me.ExpiryDatePicker.TabIndex = 11
        '
        'tbDetectAircraft
        '
        Me.hpHelpProvider.SetHelpKeyword(Me.tbDetectAircraft, "LicenseExpiry.htm")
        Me.hpHelpProvider.SetHelpNavigator(Me.tbDetectAircraft, System.Windows.Forms.HelpNavigator.Topic)
        Me.tbDetectAircraft.Location = New System.Drawing.Point(108, 204)
        Me.tbDetectAircraft.Name = "tbDetectAircraft"
        Me.hpHelpProvider.SetShowHelp(Me.tbDetectAircraft, True)
        Me.tbDetectAircraft.Size = New System.Drawing.Size(124, 20)
        Me.tbDetectAircraft.TabIndex = 10
        '
        'tbDetectAmount
        '
        Me.hpHelpProvider.SetHelpKeyword(Me.tbDetectAmount, "LicenseExpiry.htm")
        Me.hpHelpProvider.SetHelpNavigator(Me.tbDetectAmount, System.Windows.Forms.HelpNavigator.Topic)
        Me.tbDetectAmount.Location = New System.Drawing.Point(108, 176)
        Me.tbDetectAmount.Name = "tbDetectAmount"
        Me.hpHelpProvider.SetShowHelp(Me.tbDetectAmount, True)
        Me.tbDetectAmount.Size = New System.Drawing.Size(80, 20)
        Me.tbDetectAmount.TabIndex = 9
        '
        'tbDue
        '
        Me.hpHelpProvider.SetHelpKeyword(Me.tbDue, "LicenseExpiry.htm")
        Me.hpHelpProvider.SetHelpNavigator(Me.tbDue, System.Windows.Forms.HelpNavigator.Topic)
        Me.tbDue.Location = New System.Drawing.Point(108, 148)
        Me.tbDue.Name = "tbDue"
        Me.hpHelpProvider.SetShowHelp(Me.tbDue, True)
        Me.tbDue.Size = New System.Drawing.Size(80, 20)
        Me.tbDue.TabIndex = 8
        '
        'LicenseNotesBox
        '
        Me.hpHelpProvider.SetHelpKeyword(Me.LicenseNotesBox, "LicenseExpiry.htm")
        Me.hpHelpProvider.SetHelpNavigator(Me.LicenseNotesBox, System.Windows.Forms.HelpNavigator.Topic)
        Me.LicenseNotesBox.Location = New System.Drawing.Point(108, 72)
        Me.LicenseNotesBox.Multiline = True
        Me.LicenseNotesBox.Name = "LicenseNotesBox"
        Me.LicenseNotesBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.hpHelpProvider.SetShowHelp(Me.LicenseNotesBox, True)
        Me.LicenseNotesBox.Size = New System.Drawing.Size(212, 64)
        Me.LicenseNotesBox.TabIndex = 7
        '
        'l10
        '
        Me.l10.AutoSize = True
        Me.hpHelpProvider.SetHelpKeyword(Me.l10, "LicenseExpiry.htm")
        Me.hpHelpProvider.SetHelpNavigator(Me.l10, System.Windows.Forms.HelpNavigator.Topic)
        Me.l10.Location = New System.Drawing.Point(16, 240)
        Me.l10.Name = "l10"
        Me.hpHelpProvider.SetShowHelp(Me.l10, True)
        Me.l10.Size = New System.Drawing.Size(66, 13)
        Me.l10.TabIndex = 5
        Me.l10.Text = "Expiry date"
        Me.l10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'l6
        '
        Me.l6.AutoSize = True
        Me.hpHelpProvider.SetHelpKeyword(Me.l6, "LicenseExpiry.htm")
        Me.hpHelpProvider.SetHelpNavigator(Me.l6, System.Windows.Forms.HelpNavigator.Topic)
        Me.l6.Location = New System.Drawing.Point(16, 208)
        Me.l6.Name = "l6"
        Me.hpHelpProvider.SetShowHelp(Me.l6, True)
        Me.l6.Size = New System.Drawing.Size(85, 13)
        Me.l6.TabIndex = 4
        Me.l6.Text = "Cost"
        Me.l6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'l4
        '
        Me.l4.AutoSize = True
        Me.hpHelpProvider.SetHelpKeyword(Me.l4, "LicenseExpiry.htm")
        Me.hpHelpProvider.SetHelpNavigator(Me.l4, System.Windows.Forms.HelpNavigator.Topic)
        Me.l4.Location = New System.Drawing.Point(16, 180)
        Me.l4.Name = "l4"
        Me.hpHelpProvider.SetShowHelp(Me.l4, True)
        Me.l4.Size = New System.Drawing.Size(72, 13)
        Me.l4.TabIndex = 3
        Me.l4.Text = "Seats"
        Me.l4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'l3
        '
        Me.l3.AutoSize = True
        Me.hpHelpProvider.SetHelpKeyword(Me.l3, "LicenseExpiry.htm")
        Me.hpHelpProvider.SetHelpNavigator(Me.l3, System.Windows.Forms.HelpNavigator.Topic)
        Me.l3.Location = New System.Drawing.Point(16, 152)
        Me.l3.Name = "l3"
        Me.hpHelpProvider.SetShowHelp(Me.l3, True)
        Me.l3.Size = New System.Drawing.Size(52, 13)
        Me.l3.TabIndex = 2
        Me.l3.Text = "Reference"
        Me.l3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'l5
        '
        Me.l5.AutoSize = True
        Me.hpHelpProvider.SetHelpKeyword(Me.l5, "LicenseExpiry.htm")
        Me.hpHelpProvider.SetHelpNavigator(Me.l5, System.Windows.Forms.HelpNavigator.Topic)
        Me.l5.Location = New System.Drawing.Point(16, 72)
        Me.l5.Name = "l5"
        Me.hpHelpProvider.SetShowHelp(Me.l5, True)
        Me.l5.Size = New System.Drawing.Size(45, 13)
        Me.l5.TabIndex = 1
        Me.l5.Text = "Notes"
        Me.l5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'l2
        '
        Me.l2.AutoSize = True
        Me.hpHelpProvider.SetHelpKeyword(Me.l2, "LicenseExpiry.htm")
        Me.hpHelpProvider.SetHelpNavigator(Me.l2, System.Windows.Forms.HelpNavigator.Topic)
        Me.l2.Location = New System.Drawing.Point(16, 8)
        Me.l2.Name = "l2"
        Me.hpHelpProvider.SetShowHelp(Me.l2, True)
        Me.l2.Size = New System.Drawing.Size(60, 13)
        Me.l2.TabIndex = 0
        Me.l2.Text = "User"
        Me.l2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NotesTab
        '
        Me.NotesTab.Controls.Add(Me.bDetectUpdates)
        Me.NotesTab.Controls.Add(Me.tbDULongStatus)
        Me.NotesTab.Controls.Add(Me.tbDUFacility)
        Me.NotesTab.Controls.Add(Me.tbDUStatus)
        Me.NotesTab.Controls.Add(Me.l11)
        Me.NotesTab.Controls.Add(Me.l12)
        Me.NotesTab.Controls.Add(Me.l13)
        Me.hpHelpProvider.SetHelpKeyword(Me.NotesTab, "LicenseExpiry.htm")
        Me.hpHelpProvider.SetHelpNavigator(Me.NotesTab, System.Windows.Forms.HelpNavigator.Topic)
        Me.NotesTab.Location = New System.Drawing.Point(4, 22)
        Me.NotesTab.Name = "NotesTab"
        Me.hpHelpProvider.SetShowHelp(Me.NotesTab, True)
        Me.NotesTab.Size = New System.Drawing.Size(370, 272)
        Me.NotesTab.TabIndex = 2
        Me.NotesTab.Text = "Supplier"
        Me.NotesTab.UseVisualStyleBackColor = True
        '
        'bDetectUpdates
        '
        Me.bDetectUpdates.Location = New System.Drawing.Point(220, 203)
        Me.bDetectUpdates.Name = "bDetectUpdates"
        Me.bDetectUpdates.Size = New System.Drawing.Size(96, 23)
        Me.bDetectUpdates.TabIndex = 15
        Me.bDetectUpdates.Text = "Clear"
        Me.bDetectUpdates.UseVisualStyleBackColor = True
        '
        'tbDULongStatus
        '
        Me.hpHelpProvider.SetHelpKeyword(Me.tbDULongStatus, "LicenseExpiry.htm")
        Me.hpHelpProvider.SetHelpNavigator(Me.tbDULongStatus, System.Windows.Forms.HelpNavigator.Topic)
        Me.tbDULongStatus.Location = New System.Drawing.Point(104, 176)
        Me.tbDULongStatus.Name = "tbDULongStatus"
        Me.hpHelpProvider.SetShowHelp(Me.tbDULongStatus, True)
        Me.tbDULongStatus.Size = New System.Drawing.Size(80, 20)
        Me.tbDULongStatus.TabIndex = 14
        '
        'tbDUFacility
        '
        Me.hpHelpProvider.SetHelpKeyword(Me.tbDUFacility, "LicenseExpiry.htm")
        Me.hpHelpProvider.SetHelpNavigator(Me.tbDUFacility, System.Windows.Forms.HelpNavigator.Topic)
        Me.tbDUFacility.Location = New System.Drawing.Point(104, 48)
        Me.tbDUFacility.Multiline = True
        Me.tbDUFacility.Name = "tbDUFacility"
        Me.tbDUFacility.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.hpHelpProvider.SetShowHelp(Me.tbDUFacility, True)
        Me.tbDUFacility.Size = New System.Drawing.Size(212, 116)
        Me.tbDUFacility.TabIndex = 13
        '
        'tbDUStatus
        '
        Me.hpHelpProvider.SetHelpKeyword(Me.tbDUStatus, "LicenseExpiry.htm")
        Me.hpHelpProvider.SetHelpNavigator(Me.tbDUStatus, System.Windows.Forms.HelpNavigator.Topic)
        Me.tbDUStatus.Location = New System.Drawing.Point(104, 20)
        Me.tbDUStatus.Name = "tbDUStatus"
        Me.hpHelpProvider.SetShowHelp(Me.tbDUStatus, True)
        Me.tbDUStatus.Size = New System.Drawing.Size(212, 20)
        Me.tbDUStatus.TabIndex = 12
        '
        'l11
        '
        Me.l11.AutoSize = True
        Me.hpHelpProvider.SetHelpKeyword(Me.l11, "LicenseExpiry.htm")
        Me.hpHelpProvider.SetHelpNavigator(Me.l11, System.Windows.Forms.HelpNavigator.Topic)
        Me.l11.Location = New System.Drawing.Point(12, 180)
        Me.l11.Name = "l11"
        Me.hpHelpProvider.SetShowHelp(Me.l11, True)
        Me.l11.Size = New System.Drawing.Size(52, 13)
        Me.l11.TabIndex = 11
        Me.l11.Text = "Reference"
        Me.l11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'l12
        '
        Me.l12.AutoSize = True
        Me.hpHelpProvider.SetHelpKeyword(Me.l12, "LicenseExpiry.htm")
        Me.hpHelpProvider.SetHelpNavigator(Me.l12, System.Windows.Forms.HelpNavigator.Topic)
        Me.l12.Location = New System.Drawing.Point(12, 48)
        Me.l12.Name = "l12"
        Me.hpHelpProvider.SetShowHelp(Me.l12, True)
        Me.l12.Size = New System.Drawing.Size(45, 13)
        Me.l12.TabIndex = 10
        Me.l12.Text = "Notes"
        Me.l12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'l13
        '
        Me.l13.AutoSize = True
        Me.hpHelpProvider.SetHelpKeyword(Me.l13, "LicenseExpiry.htm")
        Me.hpHelpProvider.SetHelpNavigator(Me.l13, System.Windows.Forms.HelpNavigator.Topic)
        Me.l13.Location = New System.Drawing.Point(12, 20)
        Me.l13.Name = "l13"
        Me.hpHelpProvider.SetShowHelp(Me.l13, True)
        Me.l13.Size = New System.Drawing.Size(35, 13)
        Me.l13.TabIndex = 9
        Me.l13.Text = "Name"
        Me.l13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tpPrivsData
        '
        Me.tpPrivsData.Controls.Add(Me.UserGrid)
        Me.hpHelpProvider.SetHelpKeyword(Me.tpPrivsData, "LicenseExpiry.htm")
        Me.hpHelpProvider.SetHelpNavigator(Me.tpPrivsData, System.Windows.Forms.HelpNavigator.Topic)
        Me.tpPrivsData.Location = New System.Drawing.Point(4, 22)
        Me.tpPrivsData.Name = "tpPrivsData"
        Me.hpHelpProvider.SetShowHelp(Me.tpPrivsData, True)
        Me.tpPrivsData.Size = New System.Drawing.Size(370, 272)
        Me.tpPrivsData.TabIndex = 3
        Me.tpPrivsData.Text = "Expiry"
        Me.tpPrivsData.UseVisualStyleBackColor = True
        '
        'UserGrid
        '
        Me.UserGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UserGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.UserGrid.Location = New System.Drawing.Point(3, 11)
        Me.UserGrid.Name = "UserGrid"
        Me.UserGrid.Size = New System.Drawing.Size(364, 241)
        Me.UserGrid.TabIndex = 1
        '
        'bHelp
        '
        Me.bHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.hpHelpProvider.SetHelpKeyword(Me.bHelp, "LicenseExpiry.htm")
        Me.hpHelpProvider.SetHelpNavigator(Me.bHelp, System.Windows.Forms.HelpNavigator.Topic)
        Me.bHelp.Location = New System.Drawing.Point(318, 330)
        Me.bHelp.Name = "bHelp"
        Me.hpHelpProvider.SetShowHelp(Me.bHelp, True)
        Me.bHelp.Size = New System.Drawing.Size(76, 28)
        Me.bHelp.TabIndex = 3
        Me.bHelp.Text = "Close"
        '
        'hpHelpProvider
        '
        Me.hpHelpProvider.HelpNamespace = "SwiftELB.chm"
        '
        'ctmAggr
        '
        Me.ctmAggr.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDataCopy, Me.mnuPrivSelectAll})
        Me.ctmAggr.Name = "ctmAggr"
        Me.ctmAggr.Size = New System.Drawing.Size(177, 70)
        '
        'mnuDataCopy
        '
        Me.mnuDataCopy.Name = "mnuDataCopy"
        Me.mnuDataCopy.Size = New System.Drawing.Size(176, 22)
        Me.mnuDataCopy.Text = "Copy"
        '
        'mnuPrivSelectAll
        '
        Me.mnuPrivSelectAll.Name = "mnuPrivSelectAll"
        Me.mnuPrivSelectAll.Size = New System.Drawing.Size(176, 22)
        Me.mnuPrivSelectAll.Text = "Select all and copy"
        '
        'LicenseExpiryForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.bCancel
        Me.ClientSize = New System.Drawing.Size(422, 363)
        Me.Controls.Add(Me.bHelp)
        Me.Controls.Add(Me.tcOptions)
        Me.Controls.Add(Me.bCancel)
        Me.Controls.Add(Me.bOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.hpHelpProvider.SetHelpKeyword(Me, "LicenseExpiry.htm")
        Me.hpHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "LicenseExpiryForm"
        Me.hpHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Licence Expiry"
        Me.tcOptions.ResumeLayout(False)
        Me.tpAggrPrivs.ResumeLayout(False)
        Me.tpAggrPrivs.PerformLayout()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LicenseTab.ResumeLayout(False)
        Me.LicenseTab.PerformLayout()
        Me.NotesTab.ResumeLayout(False)
        Me.NotesTab.PerformLayout()
        Me.tpPrivsData.ResumeLayout(False)
        CType(Me.UserGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctmAggr.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
