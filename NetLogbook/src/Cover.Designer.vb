Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Cover
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Cover))
        Me.ButUpdate = New System.Windows.Forms.Button
        Me.ButCancel = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.DTPto = New System.Windows.Forms.DateTimePicker
        Me.DTPfrom = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.LabTitle = New System.Windows.Forms.Label
        Me.TxtTitle = New System.Windows.Forms.TextBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.ButAddress = New System.Windows.Forms.Button
        Me.TxtFullName = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.CbName = New System.Windows.Forms.ComboBox
        Me.DTP_DateOfBirth = New System.Windows.Forms.DateTimePicker
        Me.TxtLicenceNumber = New System.Windows.Forms.TextBox
        Me.TxtLicenceType = New System.Windows.Forms.TextBox
        Me.TxtPostcode = New System.Windows.Forms.TextBox
        Me.TxtAddress = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.ButNewEmp = New System.Windows.Forms.Button
        Me.txtEPostcode = New System.Windows.Forms.TextBox
        Me.txtEAddress = New System.Windows.Forms.TextBox
        Me.txtEName = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.ExpiryDGV = New System.Windows.Forms.DataGridView
        Me.ButClose = New System.Windows.Forms.Button
        Me.HelpProvider = New System.Windows.Forms.HelpProvider
        Me.CopyGrid = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyAllDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        CType(Me.ExpiryDGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CopyGrid.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButUpdate
        '
        Me.ButUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.HelpProvider.SetHelpKeyword(Me.ButUpdate, "netlogbook_Form_Cover.htm#Cover_ButUpdate")
        Me.HelpProvider.SetHelpNavigator(Me.ButUpdate, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButUpdate.Location = New System.Drawing.Point(24, 330)
        Me.ButUpdate.Name = "ButUpdate"
        Me.HelpProvider.SetShowHelp(Me.ButUpdate, True)
        Me.ButUpdate.Size = New System.Drawing.Size(80, 28)
        Me.ButUpdate.TabIndex = 0
        Me.ButUpdate.Text = "&Update"
        '
        'ButCancel
        '
        Me.ButCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.HelpProvider.SetHelpKeyword(Me.ButCancel, "netlogbook_Form_Cover.htm#Cover_ButCancel")
        Me.HelpProvider.SetHelpNavigator(Me.ButCancel, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButCancel.Location = New System.Drawing.Point(124, 330)
        Me.ButCancel.Name = "ButCancel"
        Me.HelpProvider.SetShowHelp(Me.ButCancel, True)
        Me.ButCancel.Size = New System.Drawing.Size(80, 28)
        Me.ButCancel.TabIndex = 1
        Me.ButCancel.Text = "&Cancel"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.HelpProvider.SetHelpKeyword(Me.TabControl1, "netlogbook_Form_Cover.htm#Cover_TabControl1")
        Me.HelpProvider.SetHelpNavigator(Me.TabControl1, System.Windows.Forms.HelpNavigator.Topic)
        Me.TabControl1.HotTrack = True
        Me.TabControl1.Location = New System.Drawing.Point(20, 20)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.HelpProvider.SetShowHelp(Me.TabControl1, True)
        Me.TabControl1.Size = New System.Drawing.Size(378, 298)
        Me.TabControl1.TabIndex = 2
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Controls.Add(Me.DTPto)
        Me.TabPage1.Controls.Add(Me.DTPfrom)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.LabTitle)
        Me.TabPage1.Controls.Add(Me.TxtTitle)
        Me.HelpProvider.SetHelpKeyword(Me.TabPage1, "netlogbook_Form_Cover.htm#Cover_TabPage1_0")
        Me.HelpProvider.SetHelpNavigator(Me.TabPage1, System.Windows.Forms.HelpNavigator.Topic)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.HelpProvider.SetShowHelp(Me.TabPage1, True)
        Me.TabPage1.Size = New System.Drawing.Size(370, 272)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Title"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.HelpProvider.SetHelpKeyword(Me.PictureBox1, "netlogbook_Form_Cover.htm#Cover_PictureBox1")
        Me.HelpProvider.SetHelpNavigator(Me.PictureBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(120, 144)
        Me.PictureBox1.Name = "PictureBox1"
        Me.HelpProvider.SetShowHelp(Me.PictureBox1, True)
        Me.PictureBox1.Size = New System.Drawing.Size(109, 103)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 6
        Me.PictureBox1.TabStop = False
        '
        'DTPto
        '
        Me.DTPto.CustomFormat = "dd MMM yyyy"
        Me.DTPto.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.HelpProvider.SetHelpKeyword(Me.DTPto, "netlogbook_Form_Cover.htm#Cover_DTPto")
        Me.HelpProvider.SetHelpNavigator(Me.DTPto, System.Windows.Forms.HelpNavigator.Topic)
        Me.DTPto.Location = New System.Drawing.Point(176, 104)
        Me.DTPto.MinDate = New Date(1903, 12, 17, 0, 0, 0, 0)
        Me.DTPto.Name = "DTPto"
        Me.HelpProvider.SetShowHelp(Me.DTPto, True)
        Me.DTPto.Size = New System.Drawing.Size(120, 20)
        Me.DTPto.TabIndex = 5
        '
        'DTPfrom
        '
        Me.DTPfrom.CustomFormat = "dd MMM yyyy"
        Me.DTPfrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.HelpProvider.SetHelpKeyword(Me.DTPfrom, "netlogbook_Form_Cover.htm#Cover_DTPfrom")
        Me.HelpProvider.SetHelpNavigator(Me.DTPfrom, System.Windows.Forms.HelpNavigator.Topic)
        Me.DTPfrom.Location = New System.Drawing.Point(40, 104)
        Me.DTPfrom.MinDate = New Date(1903, 12, 17, 0, 0, 0, 0)
        Me.DTPfrom.Name = "DTPfrom"
        Me.HelpProvider.SetShowHelp(Me.DTPfrom, True)
        Me.DTPfrom.Size = New System.Drawing.Size(120, 20)
        Me.DTPfrom.TabIndex = 4
        '
        'Label2
        '
        Me.HelpProvider.SetHelpKeyword(Me.Label2, "netlogbook_Form_Cover.htm#Cover_Label2")
        Me.HelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(204, 80)
        Me.Label2.Name = "Label2"
        Me.HelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(68, 21)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "To (Date)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.HelpProvider.SetHelpKeyword(Me.Label1, "netlogbook_Form_Cover.htm#Cover_Label1")
        Me.HelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(64, 80)
        Me.Label1.Name = "Label1"
        Me.HelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(68, 21)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "From (Date)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabTitle
        '
        Me.HelpProvider.SetHelpKeyword(Me.LabTitle, "netlogbook_Form_Cover.htm#Cover_LabTitle")
        Me.HelpProvider.SetHelpNavigator(Me.LabTitle, System.Windows.Forms.HelpNavigator.Topic)
        Me.LabTitle.Location = New System.Drawing.Point(44, 28)
        Me.LabTitle.Name = "LabTitle"
        Me.HelpProvider.SetShowHelp(Me.LabTitle, True)
        Me.LabTitle.Size = New System.Drawing.Size(48, 20)
        Me.LabTitle.TabIndex = 1
        Me.LabTitle.Text = "Title"
        Me.LabTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtTitle
        '
        Me.HelpProvider.SetHelpKeyword(Me.TxtTitle, "netlogbook_Form_Cover.htm#Cover_TxtTitle")
        Me.HelpProvider.SetHelpNavigator(Me.TxtTitle, System.Windows.Forms.HelpNavigator.Topic)
        Me.TxtTitle.Location = New System.Drawing.Point(100, 28)
        Me.TxtTitle.Name = "TxtTitle"
        Me.HelpProvider.SetShowHelp(Me.TxtTitle, True)
        Me.TxtTitle.Size = New System.Drawing.Size(176, 20)
        Me.TxtTitle.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.ButAddress)
        Me.TabPage2.Controls.Add(Me.TxtFullName)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.CbName)
        Me.TabPage2.Controls.Add(Me.DTP_DateOfBirth)
        Me.TabPage2.Controls.Add(Me.TxtLicenceNumber)
        Me.TabPage2.Controls.Add(Me.TxtLicenceType)
        Me.TabPage2.Controls.Add(Me.TxtPostcode)
        Me.TabPage2.Controls.Add(Me.TxtAddress)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.HelpProvider.SetHelpKeyword(Me.TabPage2, "netlogbook_Form_Cover.htm#Cover_TabPage2_2")
        Me.HelpProvider.SetHelpNavigator(Me.TabPage2, System.Windows.Forms.HelpNavigator.Topic)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.HelpProvider.SetShowHelp(Me.TabPage2, True)
        Me.TabPage2.Size = New System.Drawing.Size(370, 272)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Personal"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'ButAddress
        '
        Me.ButAddress.Location = New System.Drawing.Point(224, 146)
        Me.ButAddress.Name = "ButAddress"
        Me.ButAddress.Size = New System.Drawing.Size(96, 23)
        Me.ButAddress.TabIndex = 16
        Me.ButAddress.Text = "New Address"
        Me.ButAddress.UseVisualStyleBackColor = True
        '
        'TxtFullName
        '
        Me.HelpProvider.SetHelpKeyword(Me.TxtFullName, "netlogbook_Form_Cover.htm#Cover_TxtFullName")
        Me.HelpProvider.SetHelpNavigator(Me.TxtFullName, System.Windows.Forms.HelpNavigator.Topic)
        Me.TxtFullName.Location = New System.Drawing.Point(108, 38)
        Me.TxtFullName.Name = "TxtFullName"
        Me.HelpProvider.SetShowHelp(Me.TxtFullName, True)
        Me.TxtFullName.Size = New System.Drawing.Size(212, 20)
        Me.TxtFullName.TabIndex = 14
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.HelpProvider.SetHelpKeyword(Me.Label12, "netlogbook_Form_Cover.htm#Cover_Label12")
        Me.HelpProvider.SetHelpNavigator(Me.Label12, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label12.Location = New System.Drawing.Point(16, 38)
        Me.Label12.Name = "Label12"
        Me.HelpProvider.SetShowHelp(Me.Label12, True)
        Me.Label12.Size = New System.Drawing.Size(54, 13)
        Me.Label12.TabIndex = 13
        Me.Label12.Text = "Full Name"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CbName
        '
        Me.CbName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbName.FormattingEnabled = True
        Me.HelpProvider.SetHelpKeyword(Me.CbName, "netlogbook_Form_Cover.htm#Cover_CbName")
        Me.HelpProvider.SetHelpNavigator(Me.CbName, System.Windows.Forms.HelpNavigator.Topic)
        Me.CbName.Location = New System.Drawing.Point(108, 8)
        Me.CbName.Name = "CbName"
        Me.HelpProvider.SetShowHelp(Me.CbName, True)
        Me.CbName.Size = New System.Drawing.Size(212, 21)
        Me.CbName.TabIndex = 12
        '
        'DTP_DateOfBirth
        '
        Me.DTP_DateOfBirth.CustomFormat = "dd MMM yyyy"
        Me.DTP_DateOfBirth.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.HelpProvider.SetHelpKeyword(Me.DTP_DateOfBirth, "netlogbook_Form_Cover.htm#Cover_DTP_DateOfBirth")
        Me.HelpProvider.SetHelpNavigator(Me.DTP_DateOfBirth, System.Windows.Forms.HelpNavigator.Topic)
        Me.DTP_DateOfBirth.Location = New System.Drawing.Point(108, 236)
        Me.DTP_DateOfBirth.Name = "DTP_DateOfBirth"
        Me.HelpProvider.SetShowHelp(Me.DTP_DateOfBirth, True)
        Me.DTP_DateOfBirth.Size = New System.Drawing.Size(124, 20)
        Me.DTP_DateOfBirth.TabIndex = 11
        '
        'TxtLicenceNumber
        '
        Me.HelpProvider.SetHelpKeyword(Me.TxtLicenceNumber, "netlogbook_Form_Cover.htm#Cover_TxtLicenceNumber")
        Me.HelpProvider.SetHelpNavigator(Me.TxtLicenceNumber, System.Windows.Forms.HelpNavigator.Topic)
        Me.TxtLicenceNumber.Location = New System.Drawing.Point(108, 204)
        Me.TxtLicenceNumber.Name = "TxtLicenceNumber"
        Me.HelpProvider.SetShowHelp(Me.TxtLicenceNumber, True)
        Me.TxtLicenceNumber.Size = New System.Drawing.Size(124, 20)
        Me.TxtLicenceNumber.TabIndex = 10
        '
        'TxtLicenceType
        '
        Me.HelpProvider.SetHelpKeyword(Me.TxtLicenceType, "netlogbook_Form_Cover.htm#Cover_TxtLicenceType")
        Me.HelpProvider.SetHelpNavigator(Me.TxtLicenceType, System.Windows.Forms.HelpNavigator.Topic)
        Me.TxtLicenceType.Location = New System.Drawing.Point(108, 176)
        Me.TxtLicenceType.Name = "TxtLicenceType"
        Me.HelpProvider.SetShowHelp(Me.TxtLicenceType, True)
        Me.TxtLicenceType.Size = New System.Drawing.Size(80, 20)
        Me.TxtLicenceType.TabIndex = 9
        '
        'TxtPostcode
        '
        Me.HelpProvider.SetHelpKeyword(Me.TxtPostcode, "netlogbook_Form_Cover.htm#Cover_TxtPostcode")
        Me.HelpProvider.SetHelpNavigator(Me.TxtPostcode, System.Windows.Forms.HelpNavigator.Topic)
        Me.TxtPostcode.Location = New System.Drawing.Point(108, 148)
        Me.TxtPostcode.Name = "TxtPostcode"
        Me.HelpProvider.SetShowHelp(Me.TxtPostcode, True)
        Me.TxtPostcode.Size = New System.Drawing.Size(80, 20)
        Me.TxtPostcode.TabIndex = 8
        '
        'TxtAddress
        '
        Me.HelpProvider.SetHelpKeyword(Me.TxtAddress, "netlogbook_Form_Cover.htm#Cover_TxtAddress")
        Me.HelpProvider.SetHelpNavigator(Me.TxtAddress, System.Windows.Forms.HelpNavigator.Topic)
        Me.TxtAddress.Location = New System.Drawing.Point(108, 72)
        Me.TxtAddress.Multiline = True
        Me.TxtAddress.Name = "TxtAddress"
        Me.TxtAddress.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.HelpProvider.SetShowHelp(Me.TxtAddress, True)
        Me.TxtAddress.Size = New System.Drawing.Size(212, 64)
        Me.TxtAddress.TabIndex = 7
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.HelpProvider.SetHelpKeyword(Me.Label8, "netlogbook_Form_Cover.htm#Cover_Label8")
        Me.HelpProvider.SetHelpNavigator(Me.Label8, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label8.Location = New System.Drawing.Point(16, 240)
        Me.Label8.Name = "Label8"
        Me.HelpProvider.SetShowHelp(Me.Label8, True)
        Me.Label8.Size = New System.Drawing.Size(66, 13)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "Date of Birth"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.HelpProvider.SetHelpKeyword(Me.Label7, "netlogbook_Form_Cover.htm#Cover_Label7")
        Me.HelpProvider.SetHelpNavigator(Me.Label7, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label7.Location = New System.Drawing.Point(16, 208)
        Me.Label7.Name = "Label7"
        Me.HelpProvider.SetShowHelp(Me.Label7, True)
        Me.Label7.Size = New System.Drawing.Size(85, 13)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "Licence Number"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.HelpProvider.SetHelpKeyword(Me.Label6, "netlogbook_Form_Cover.htm#Cover_Label6")
        Me.HelpProvider.SetHelpNavigator(Me.Label6, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label6.Location = New System.Drawing.Point(16, 180)
        Me.Label6.Name = "Label6"
        Me.HelpProvider.SetShowHelp(Me.Label6, True)
        Me.Label6.Size = New System.Drawing.Size(72, 13)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Licence Type"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.HelpProvider.SetHelpKeyword(Me.Label5, "netlogbook_Form_Cover.htm#Cover_Label5")
        Me.HelpProvider.SetHelpNavigator(Me.Label5, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label5.Location = New System.Drawing.Point(16, 152)
        Me.Label5.Name = "Label5"
        Me.HelpProvider.SetShowHelp(Me.Label5, True)
        Me.Label5.Size = New System.Drawing.Size(52, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Postcode"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.HelpProvider.SetHelpKeyword(Me.Label4, "netlogbook_Form_Cover.htm#Cover_Label4")
        Me.HelpProvider.SetHelpNavigator(Me.Label4, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label4.Location = New System.Drawing.Point(16, 72)
        Me.Label4.Name = "Label4"
        Me.HelpProvider.SetShowHelp(Me.Label4, True)
        Me.Label4.Size = New System.Drawing.Size(45, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Address"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.HelpProvider.SetHelpKeyword(Me.Label3, "netlogbook_Form_Cover.htm#Cover_Label3")
        Me.HelpProvider.SetHelpNavigator(Me.Label3, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label3.Location = New System.Drawing.Point(16, 8)
        Me.Label3.Name = "Label3"
        Me.HelpProvider.SetShowHelp(Me.Label3, True)
        Me.Label3.Size = New System.Drawing.Size(60, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "User Name"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.ButNewEmp)
        Me.TabPage3.Controls.Add(Me.txtEPostcode)
        Me.TabPage3.Controls.Add(Me.txtEAddress)
        Me.TabPage3.Controls.Add(Me.txtEName)
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Controls.Add(Me.Label10)
        Me.TabPage3.Controls.Add(Me.Label11)
        Me.HelpProvider.SetHelpKeyword(Me.TabPage3, "netlogbook_Form_Cover.htm#Cover_TabPage3_1")
        Me.HelpProvider.SetHelpNavigator(Me.TabPage3, System.Windows.Forms.HelpNavigator.Topic)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.HelpProvider.SetShowHelp(Me.TabPage3, True)
        Me.TabPage3.Size = New System.Drawing.Size(370, 272)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Employer"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'ButNewEmp
        '
        Me.ButNewEmp.Location = New System.Drawing.Point(220, 203)
        Me.ButNewEmp.Name = "ButNewEmp"
        Me.ButNewEmp.Size = New System.Drawing.Size(96, 23)
        Me.ButNewEmp.TabIndex = 15
        Me.ButNewEmp.Text = "New Employer"
        Me.ButNewEmp.UseVisualStyleBackColor = True
        '
        'txtEPostcode
        '
        Me.HelpProvider.SetHelpKeyword(Me.txtEPostcode, "netlogbook_Form_Cover.htm#Cover_txtEPostcode")
        Me.HelpProvider.SetHelpNavigator(Me.txtEPostcode, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtEPostcode.Location = New System.Drawing.Point(104, 176)
        Me.txtEPostcode.Name = "txtEPostcode"
        Me.HelpProvider.SetShowHelp(Me.txtEPostcode, True)
        Me.txtEPostcode.Size = New System.Drawing.Size(80, 20)
        Me.txtEPostcode.TabIndex = 14
        '
        'txtEAddress
        '
        Me.HelpProvider.SetHelpKeyword(Me.txtEAddress, "netlogbook_Form_Cover.htm#Cover_txtEAddress")
        Me.HelpProvider.SetHelpNavigator(Me.txtEAddress, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtEAddress.Location = New System.Drawing.Point(104, 48)
        Me.txtEAddress.Multiline = True
        Me.txtEAddress.Name = "txtEAddress"
        Me.txtEAddress.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.HelpProvider.SetShowHelp(Me.txtEAddress, True)
        Me.txtEAddress.Size = New System.Drawing.Size(212, 116)
        Me.txtEAddress.TabIndex = 13
        '
        'txtEName
        '
        Me.HelpProvider.SetHelpKeyword(Me.txtEName, "netlogbook_Form_Cover.htm#Cover_txtEName")
        Me.HelpProvider.SetHelpNavigator(Me.txtEName, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtEName.Location = New System.Drawing.Point(104, 20)
        Me.txtEName.Name = "txtEName"
        Me.HelpProvider.SetShowHelp(Me.txtEName, True)
        Me.txtEName.Size = New System.Drawing.Size(212, 20)
        Me.txtEName.TabIndex = 12
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.HelpProvider.SetHelpKeyword(Me.Label9, "netlogbook_Form_Cover.htm#Cover_Label9")
        Me.HelpProvider.SetHelpNavigator(Me.Label9, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label9.Location = New System.Drawing.Point(12, 180)
        Me.Label9.Name = "Label9"
        Me.HelpProvider.SetShowHelp(Me.Label9, True)
        Me.Label9.Size = New System.Drawing.Size(52, 13)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "Postcode"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.HelpProvider.SetHelpKeyword(Me.Label10, "netlogbook_Form_Cover.htm#Cover_Label10")
        Me.HelpProvider.SetHelpNavigator(Me.Label10, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label10.Location = New System.Drawing.Point(12, 48)
        Me.Label10.Name = "Label10"
        Me.HelpProvider.SetShowHelp(Me.Label10, True)
        Me.Label10.Size = New System.Drawing.Size(45, 13)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "Address"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.HelpProvider.SetHelpKeyword(Me.Label11, "netlogbook_Form_Cover.htm#Cover_Label11")
        Me.HelpProvider.SetHelpNavigator(Me.Label11, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label11.Location = New System.Drawing.Point(12, 20)
        Me.Label11.Name = "Label11"
        Me.HelpProvider.SetShowHelp(Me.Label11, True)
        Me.Label11.Size = New System.Drawing.Size(35, 13)
        Me.Label11.TabIndex = 9
        Me.Label11.Text = "Name"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.ExpiryDGV)
        Me.HelpProvider.SetHelpKeyword(Me.TabPage4, "netlogbook_Form_Cover.htm#Cover_TabPage4_3")
        Me.HelpProvider.SetHelpNavigator(Me.TabPage4, System.Windows.Forms.HelpNavigator.Topic)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.HelpProvider.SetShowHelp(Me.TabPage4, True)
        Me.TabPage4.Size = New System.Drawing.Size(370, 272)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Expiry Dates"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'ExpiryDGV
        '
        Me.ExpiryDGV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ExpiryDGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ExpiryDGV.Location = New System.Drawing.Point(3, 11)
        Me.ExpiryDGV.Name = "ExpiryDGV"
        Me.ExpiryDGV.Size = New System.Drawing.Size(364, 241)
        Me.ExpiryDGV.TabIndex = 1
        '
        'ButClose
        '
        Me.ButClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HelpProvider.SetHelpKeyword(Me.ButClose, "netlogbook_Form_Cover.htm#Cover_ButClose")
        Me.HelpProvider.SetHelpNavigator(Me.ButClose, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButClose.Location = New System.Drawing.Point(318, 330)
        Me.ButClose.Name = "ButClose"
        Me.HelpProvider.SetShowHelp(Me.ButClose, True)
        Me.ButClose.Size = New System.Drawing.Size(76, 28)
        Me.ButClose.TabIndex = 3
        Me.ButClose.Text = "Close"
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
        'Cover
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.ButCancel
        Me.ClientSize = New System.Drawing.Size(422, 363)
        Me.Controls.Add(Me.ButClose)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ButCancel)
        Me.Controls.Add(Me.ButUpdate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider.SetHelpKeyword(Me, "netlogbook_Form_Cover.htm")
        Me.HelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Cover"
        Me.HelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Cover Details"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        CType(Me.ExpiryDGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CopyGrid.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CopyGrid As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyAllDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButAddress As System.Windows.Forms.Button
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents ButNewEmp As System.Windows.Forms.Button
    Friend WithEvents ButUpdate As System.Windows.Forms.Button
    Friend WithEvents ButCancel As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TxtTitle As System.Windows.Forms.TextBox
    Friend WithEvents LabTitle As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtAddress As System.Windows.Forms.TextBox
    Friend WithEvents TxtPostcode As System.Windows.Forms.TextBox
    Friend WithEvents TxtLicenceType As System.Windows.Forms.TextBox
    Friend WithEvents TxtLicenceNumber As System.Windows.Forms.TextBox
    Friend WithEvents DTP_DateOfBirth As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents DTPto As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPfrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtEAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtEName As System.Windows.Forms.TextBox
    Friend WithEvents txtEPostcode As System.Windows.Forms.TextBox
    Friend WithEvents ButClose As System.Windows.Forms.Button
    Friend WithEvents CbName As System.Windows.Forms.ComboBox
    Friend WithEvents TxtFullName As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents ExpiryDGV As System.Windows.Forms.DataGridView

#End Region
End Class
