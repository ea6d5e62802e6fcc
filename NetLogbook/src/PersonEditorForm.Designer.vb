<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PersonEditorForm
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PersonEditorForm))
        Me.PhotoBox = New System.Windows.Forms.PictureBox()
        Me.PersonCombo = New System.Windows.Forms.ComboBox()
        Me.CodeLabel = New System.Windows.Forms.Label()
        Me.CodeBox = New System.Windows.Forms.TextBox()
        Me.NameBox = New System.Windows.Forms.TextBox()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.txtFam2 = New System.Windows.Forms.TextBox()
        Me.NameLabel = New System.Windows.Forms.Label()
        Me.UnitLabel1 = New System.Windows.Forms.Label()
        Me.UnitLabel2 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CityLabel = New System.Windows.Forms.Label()
        Me.PostcodeLabel = New System.Windows.Forms.Label()
        Me.CountryLabel = New System.Windows.Forms.Label()
        Me.NotesLabel = New System.Windows.Forms.Label()
        Me.AddressBox = New System.Windows.Forms.TextBox()
        Me.AddressExtraBox = New System.Windows.Forms.TextBox()
        Me.CityBox = New System.Windows.Forms.TextBox()
        Me.PostcodeBox = New System.Windows.Forms.TextBox()
        Me.CountryBox = New System.Windows.Forms.TextBox()
        Me.NotesBox = New System.Windows.Forms.TextBox()
        Me.HiddenBox1 = New System.Windows.Forms.TextBox()
        Me.HiddenBox2 = New System.Windows.Forms.TextBox()
        Me.HiddenBox3 = New System.Windows.Forms.TextBox()
        Me.HiddenBox4 = New System.Windows.Forms.TextBox()
        Me.txtNotes = New System.Windows.Forms.RichTextBox()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.ShowDialogButton = New System.Windows.Forms.Button()
        Me.EditButton = New System.Windows.Forms.Button()
        Me.CancelButton = New System.Windows.Forms.Button()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.MiscLabel = New System.Windows.Forms.Label()
        Me.PictureDialog = New System.Windows.Forms.OpenFileDialog()
        Me.AgeBox = New System.Windows.Forms.TextBox()
        Me.lblLogDateFrom = New System.Windows.Forms.Label()
        Me.HomepageLink = New System.Windows.Forms.LinkLabel()
        Me.ContactLink = New System.Windows.Forms.LinkLabel()
        Me.SupportLink = New System.Windows.Forms.LinkLabel()
        Me.lnkJug2 = New System.Windows.Forms.LinkLabel()
        Me.HelpProvider = New System.Windows.Forms.HelpProvider()
        Me.ZipCodeBox = New System.Windows.Forms.TextBox()
        Me.BirthplaceBox = New System.Windows.Forms.TextBox()
        Me.cboGrade = New System.Windows.Forms.TextBox()
        Me.ZipCodeLabel = New System.Windows.Forms.Label()
        Me.BirthplaceLabel = New System.Windows.Forms.Label()
        Me.BirthDateLabel = New System.Windows.Forms.Label()
        Me.lblCBadgeNomenclatureGrade = New System.Windows.Forms.Label()
        Me.cboCBadgeNomenclature = New System.Windows.Forms.TextBox()
        CType(Me.PhotoBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PhotoBox
        '
        Me.PhotoBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PhotoBox.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PhotoBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.HelpProvider.SetHelpKeyword(Me.PhotoBox, "Logbook.htm#people_inscription")
        Me.HelpProvider.SetHelpNavigator(Me.PhotoBox, System.Windows.Forms.HelpNavigator.Topic)
        Me.PhotoBox.Location = New System.Drawing.Point(418, 56)
        Me.PhotoBox.Name = "PicBox"
        Me.HelpProvider.SetShowHelp(Me.PhotoBox, True)
        Me.PhotoBox.Size = New System.Drawing.Size(156, 202)
        Me.PhotoBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PhotoBox.TabIndex = 1
        Me.PhotoBox.TabStop = False
        '
        'PersonCombo
        '
        Me.PersonCombo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PersonCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PersonCombo.FormattingEnabled = True
        Me.HelpProvider.SetHelpKeyword(Me.PersonCombo, "Logbook.htm#people_person")
        Me.HelpProvider.SetHelpNavigator(Me.PersonCombo, System.Windows.Forms.HelpNavigator.Topic)
        Me.PersonCombo.Location = New System.Drawing.Point(373, 10)
        Me.PersonCombo.Name = "cboFrom"
        Me.HelpProvider.SetShowHelp(Me.PersonCombo, True)
        Me.PersonCombo.Size = New System.Drawing.Size(201, 21)
        Me.PersonCombo.TabIndex = 0
        '
        'CodeLabel
        '
        Me.CodeLabel.AutoSize = True
        Me.CodeLabel.Location = New System.Drawing.Point(15, 59)
        Me.CodeLabel.Name = "lblCallsign"
        Me.CodeLabel.Size = New System.Drawing.Size(58, 13)
        Me.CodeLabel.TabIndex = 4
        Me.CodeLabel.Text = "&First Name"
        '
        'CodeBox
        '
        Me.CodeBox.Enabled = False
        Me.HelpProvider.SetHelpKeyword(Me.CodeBox, "Logbook.htm#people_first_name")
        Me.HelpProvider.SetHelpNavigator(Me.CodeBox, System.Windows.Forms.HelpNavigator.Topic)
        Me.CodeBox.Location = New System.Drawing.Point(81, 56)
        Me.CodeBox.MaxLength = 30
        Me.CodeBox.Name = "txtFirstName"
        Me.HelpProvider.SetShowHelp(Me.CodeBox, True)
        Me.CodeBox.Size = New System.Drawing.Size(185, 20)
        Me.CodeBox.TabIndex = 3
        '
        'NameBox
        '
        Me.NameBox.Enabled = False
        Me.HelpProvider.SetHelpKeyword(Me.NameBox, "Logbook.htm#people_last_name")
        Me.HelpProvider.SetHelpNavigator(Me.NameBox, System.Windows.Forms.HelpNavigator.Topic)
        Me.NameBox.Location = New System.Drawing.Point(81, 31)
        Me.NameBox.MaxLength = 30
        Me.NameBox.Name = "txtFam1"
        Me.HelpProvider.SetShowHelp(Me.NameBox, True)
        Me.NameBox.Size = New System.Drawing.Size(185, 20)
        Me.NameBox.TabIndex = 2
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.Location = New System.Drawing.Point(15, 8)
        Me.TitleLabel.Name = "lblFirstName"
        Me.TitleLabel.Size = New System.Drawing.Size(60, 13)
        Me.TitleLabel.TabIndex = 6
        Me.TitleLabel.Text = "Last Name"
        '
        'txtFam2
        '
        Me.txtFam2.Enabled = False
        Me.HelpProvider.SetHelpKeyword(Me.txtFam2, "Logbook.htm#people_full_name")
        Me.HelpProvider.SetHelpNavigator(Me.txtFam2, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtFam2.Location = New System.Drawing.Point(81, 5)
        Me.txtFam2.MaxLength = 30
        Me.txtFam2.Name = "txtFam2"
        Me.HelpProvider.SetShowHelp(Me.txtFam2, True)
        Me.txtFam2.Size = New System.Drawing.Size(185, 20)
        Me.txtFam2.TabIndex = 1
        '
        'NameLabel
        '
        Me.NameLabel.AutoSize = True
        Me.NameLabel.Location = New System.Drawing.Point(15, 34)
        Me.NameLabel.Name = "lblFam1"
        Me.NameLabel.Size = New System.Drawing.Size(61, 13)
        Me.NameLabel.TabIndex = 8
        Me.NameLabel.Text = "Middle name"
        '
        'UnitLabel1
        '
        Me.UnitLabel1.AutoSize = True
        Me.UnitLabel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitLabel1.Location = New System.Drawing.Point(131, 161)
        Me.UnitLabel1.Name = "Label14"
        Me.UnitLabel1.Size = New System.Drawing.Size(35, 13)
        Me.UnitLabel1.TabIndex = 10
        Me.UnitLabel1.Text = "Nation"
        '
        'UnitLabel2
        '
        Me.UnitLabel2.AutoSize = True
        Me.UnitLabel2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitLabel2.Location = New System.Drawing.Point(308, 161)
        Me.UnitLabel2.Name = "Label12"
        Me.UnitLabel2.Size = New System.Drawing.Size(33, 13)
        Me.UnitLabel2.TabIndex = 11
        Me.UnitLabel2.Text = "Name"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(15, 178)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(41, 13)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "Prefix"
        '
        'CityLabel
        '
        Me.CityLabel.AutoSize = True
        Me.CityLabel.Location = New System.Drawing.Point(15, 203)
        Me.CityLabel.Name = "Label8"
        Me.CityLabel.Size = New System.Drawing.Size(41, 13)
        Me.CityLabel.TabIndex = 13
        Me.CityLabel.Text = "Rank"
        '
        'PostcodeLabel
        '
        Me.PostcodeLabel.AutoSize = True
        Me.PostcodeLabel.Location = New System.Drawing.Point(15, 227)
        Me.PostcodeLabel.Name = "Label6"
        Me.PostcodeLabel.Size = New System.Drawing.Size(27, 13)
        Me.PostcodeLabel.TabIndex = 14
        Me.PostcodeLabel.Text = "City"
        '
        'CountryLabel
        '
        Me.CountryLabel.AutoSize = True
        Me.CountryLabel.Location = New System.Drawing.Point(15, 250)
        Me.CountryLabel.Name = "Label5"
        Me.CountryLabel.Size = New System.Drawing.Size(34, 13)
        Me.CountryLabel.TabIndex = 15
        Me.CountryLabel.Text = "State"
        '
        'NotesLabel
        '
        Me.NotesLabel.AutoSize = True
        Me.NotesLabel.Location = New System.Drawing.Point(15, 274)
        Me.NotesLabel.Name = "txtIfh"
        Me.NotesLabel.Size = New System.Drawing.Size(49, 13)
        Me.NotesLabel.TabIndex = 16
        Me.NotesLabel.Text = "Zip Code"
        '
        'AddressBox
        '
        Me.AddressBox.Enabled = False
        Me.HelpProvider.SetHelpKeyword(Me.AddressBox, "Logbook.htm#people_rank")
        Me.HelpProvider.SetHelpNavigator(Me.AddressBox, System.Windows.Forms.HelpNavigator.Topic)
        Me.AddressBox.Location = New System.Drawing.Point(81, 175)
        Me.AddressBox.MaxLength = 20
        Me.AddressBox.Name = "txtNation2"
        Me.HelpProvider.SetShowHelp(Me.AddressBox, True)
        Me.AddressBox.Size = New System.Drawing.Size(150, 20)
        Me.AddressBox.TabIndex = 5
        '
        'AddressExtraBox
        '
        Me.AddressExtraBox.Enabled = False
        Me.HelpProvider.SetHelpKeyword(Me.AddressExtraBox, "Logbook.htm#people_rank")
        Me.HelpProvider.SetHelpNavigator(Me.AddressExtraBox, System.Windows.Forms.HelpNavigator.Topic)
        Me.AddressExtraBox.Location = New System.Drawing.Point(247, 175)
        Me.AddressExtraBox.MaxLength = 20
        Me.AddressExtraBox.Name = "txtNation1"
        Me.HelpProvider.SetShowHelp(Me.AddressExtraBox, True)
        Me.AddressExtraBox.Size = New System.Drawing.Size(150, 20)
        Me.AddressExtraBox.TabIndex = 6
        '
        'CityBox
        '
        Me.CityBox.Enabled = False
        Me.HelpProvider.SetHelpKeyword(Me.CityBox, "Logbook.htm#people_rank")
        Me.HelpProvider.SetHelpNavigator(Me.CityBox, System.Windows.Forms.HelpNavigator.Topic)
        Me.CityBox.Location = New System.Drawing.Point(81, 200)
        Me.CityBox.MaxLength = 20
        Me.CityBox.Name = "txtBirthDate"
        Me.HelpProvider.SetShowHelp(Me.CityBox, True)
        Me.CityBox.Size = New System.Drawing.Size(150, 20)
        Me.CityBox.TabIndex = 7
        '
        'PostcodeBox
        '
        Me.PostcodeBox.Enabled = False
        Me.HelpProvider.SetHelpKeyword(Me.PostcodeBox, "Logbook.htm#people_rank")
        Me.HelpProvider.SetHelpNavigator(Me.PostcodeBox, System.Windows.Forms.HelpNavigator.Topic)
        Me.PostcodeBox.Location = New System.Drawing.Point(247, 200)
        Me.PostcodeBox.MaxLength = 20
        Me.PostcodeBox.Name = "txtPrefix"
        Me.HelpProvider.SetShowHelp(Me.PostcodeBox, True)
        Me.PostcodeBox.Size = New System.Drawing.Size(150, 20)
        Me.PostcodeBox.TabIndex = 8
        '
        'CountryBox
        '
        Me.CountryBox.Enabled = False
        Me.HelpProvider.SetHelpKeyword(Me.CountryBox, "Logbook.htm#people_rank")
        Me.HelpProvider.SetHelpNavigator(Me.CountryBox, System.Windows.Forms.HelpNavigator.Topic)
        Me.CountryBox.Location = New System.Drawing.Point(81, 224)
        Me.CountryBox.MaxLength = 20
        Me.CountryBox.Name = "txtTFh"
        Me.HelpProvider.SetShowHelp(Me.CountryBox, True)
        Me.CountryBox.Size = New System.Drawing.Size(150, 20)
        Me.CountryBox.TabIndex = 9
        '
        'NotesBox
        '
        Me.NotesBox.Enabled = False
        Me.HelpProvider.SetHelpKeyword(Me.NotesBox, "Logbook.htm#people_rank")
        Me.HelpProvider.SetHelpNavigator(Me.NotesBox, System.Windows.Forms.HelpNavigator.Topic)
        Me.NotesBox.Location = New System.Drawing.Point(247, 224)
        Me.NotesBox.MaxLength = 20
        Me.NotesBox.Name = "txtCity"
        Me.HelpProvider.SetShowHelp(Me.NotesBox, True)
        Me.NotesBox.Size = New System.Drawing.Size(150, 20)
        Me.NotesBox.TabIndex = 10
        '
        'HiddenBox1
        '
        Me.HelpProvider.SetHelpKeyword(Me.HiddenBox1, "Logbook.htm#people_rank")
        Me.HelpProvider.SetHelpNavigator(Me.HiddenBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.HiddenBox1.Location = New System.Drawing.Point(81, 247)
        Me.HiddenBox1.MaxLength = 30
        Me.HiddenBox1.Name = "txtZipCode"
        Me.HelpProvider.SetShowHelp(Me.HiddenBox1, True)
        Me.HiddenBox1.Size = New System.Drawing.Size(150, 20)
        Me.HiddenBox1.TabIndex = 11
        Me.HiddenBox1.Visible = False
        '
        'HiddenBox2
        '
        Me.HelpProvider.SetHelpKeyword(Me.HiddenBox2, "Logbook.htm#people_rank")
        Me.HelpProvider.SetHelpNavigator(Me.HiddenBox2, System.Windows.Forms.HelpNavigator.Topic)
        Me.HiddenBox2.Location = New System.Drawing.Point(247, 247)
        Me.HiddenBox2.MaxLength = 30
        Me.HiddenBox2.Name = "txtCountry"
        Me.HelpProvider.SetShowHelp(Me.HiddenBox2, True)
        Me.HiddenBox2.Size = New System.Drawing.Size(150, 20)
        Me.HiddenBox2.TabIndex = 12
        Me.HiddenBox2.Visible = False
        '
        'HiddenBox3
        '
        Me.HelpProvider.SetHelpKeyword(Me.HiddenBox3, "Logbook.htm#people_rank")
        Me.HelpProvider.SetHelpNavigator(Me.HiddenBox3, System.Windows.Forms.HelpNavigator.Topic)
        Me.HiddenBox3.Location = New System.Drawing.Point(81, 271)
        Me.HiddenBox3.MaxLength = 30
        Me.HiddenBox3.Name = "txtPhone"
        Me.HelpProvider.SetShowHelp(Me.HiddenBox3, True)
        Me.HiddenBox3.Size = New System.Drawing.Size(150, 20)
        Me.HiddenBox3.TabIndex = 13
        Me.HiddenBox3.Visible = False
        '
        'HiddenBox4
        '
        Me.HelpProvider.SetHelpKeyword(Me.HiddenBox4, "Logbook.htm#people_rank")
        Me.HelpProvider.SetHelpNavigator(Me.HiddenBox4, System.Windows.Forms.HelpNavigator.Topic)
        Me.HiddenBox4.Location = New System.Drawing.Point(247, 271)
        Me.HiddenBox4.MaxLength = 30
        Me.HiddenBox4.Name = "txtE_Mail"
        Me.HelpProvider.SetShowHelp(Me.HiddenBox4, True)
        Me.HiddenBox4.Size = New System.Drawing.Size(150, 20)
        Me.HiddenBox4.TabIndex = 14
        Me.HiddenBox4.Visible = False
        '
        'txtNotes
        '
        Me.txtNotes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNotes.Enabled = False
        Me.HelpProvider.SetHelpKeyword(Me.txtNotes, "Logbook.htm#people_notes")
        Me.HelpProvider.SetHelpNavigator(Me.txtNotes, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtNotes.Location = New System.Drawing.Point(18, 322)
        Me.txtNotes.Name = "txtNotes"
        Me.HelpProvider.SetShowHelp(Me.txtNotes, True)
        Me.txtNotes.Size = New System.Drawing.Size(556, 101)
        Me.txtNotes.TabIndex = 19
        Me.txtNotes.Text = ""
        '
        'CloseButton
        '
        Me.CloseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HelpProvider.SetHelpKeyword(Me.CloseButton, "Logbook.htm#cancel_btn")
        Me.HelpProvider.SetHelpNavigator(Me.CloseButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.CloseButton.Location = New System.Drawing.Point(502, 429)
        Me.CloseButton.Name = "btnCancel"
        Me.HelpProvider.SetShowHelp(Me.CloseButton, True)
        Me.CloseButton.Size = New System.Drawing.Size(72, 28)
        Me.CloseButton.TabIndex = 26
        Me.CloseButton.Text = "Close"
        '
        'ShowDialogButton
        '
        Me.ShowDialogButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HelpProvider.SetHelpKeyword(Me.ShowDialogButton, "Logbook.htm#update_save_btn")
        Me.HelpProvider.SetHelpNavigator(Me.ShowDialogButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.ShowDialogButton.Location = New System.Drawing.Point(426, 429)
        Me.ShowDialogButton.Name = "btnOK"
        Me.HelpProvider.SetShowHelp(Me.ShowDialogButton, True)
        Me.ShowDialogButton.Size = New System.Drawing.Size(72, 28)
        Me.ShowDialogButton.TabIndex = 25
        Me.ShowDialogButton.Text = "Update"
        '
        'EditButton
        '
        Me.EditButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EditButton.Enabled = False
        Me.HelpProvider.SetHelpKeyword(Me.EditButton, "Logbook.htm#delete_btn")
        Me.HelpProvider.SetHelpNavigator(Me.EditButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.EditButton.Location = New System.Drawing.Point(198, 429)
        Me.EditButton.Name = "btnDelete"
        Me.HelpProvider.SetShowHelp(Me.EditButton, True)
        Me.EditButton.Size = New System.Drawing.Size(72, 28)
        Me.EditButton.TabIndex = 20
        Me.EditButton.Text = "&Delete"
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.Enabled = False
        Me.HelpProvider.SetHelpKeyword(Me.CancelButton, "Logbook.htm#select_btn")
        Me.HelpProvider.SetHelpNavigator(Me.CancelButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.CancelButton.Location = New System.Drawing.Point(350, 429)
        Me.CancelButton.Name = "btnSelect"
        Me.HelpProvider.SetShowHelp(Me.CancelButton, True)
        Me.CancelButton.Size = New System.Drawing.Size(72, 28)
        Me.CancelButton.TabIndex = 23
        Me.CancelButton.Text = "&Select"
        '
        'SaveButton
        '
        Me.SaveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SaveButton.Enabled = False
        Me.HelpProvider.SetHelpKeyword(Me.SaveButton, "Logbook.htm#deficiency_match_btn")
        Me.HelpProvider.SetHelpNavigator(Me.SaveButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.SaveButton.Location = New System.Drawing.Point(274, 429)
        Me.SaveButton.Name = "btnMatch"
        Me.HelpProvider.SetShowHelp(Me.SaveButton, True)
        Me.SaveButton.Size = New System.Drawing.Size(72, 28)
        Me.SaveButton.TabIndex = 22
        Me.SaveButton.Text = "&Match"
        '
        'MiscLabel
        '
        Me.MiscLabel.AutoSize = True
        Me.MiscLabel.Location = New System.Drawing.Point(15, 306)
        Me.MiscLabel.Name = "lblTo"
        Me.MiscLabel.Size = New System.Drawing.Size(36, 13)
        Me.MiscLabel.TabIndex = 34
        Me.MiscLabel.Text = "Badge"
        '
        'AgeBox
        '
        Me.AgeBox.Enabled = False
        Me.HelpProvider.SetHelpKeyword(Me.AgeBox, "Logbook.htm#people_initials")
        Me.HelpProvider.SetHelpNavigator(Me.AgeBox, System.Windows.Forms.HelpNavigator.Topic)
        Me.AgeBox.Location = New System.Drawing.Point(318, 82)
        Me.AgeBox.MaxLength = 10
        Me.AgeBox.Name = "MaskUID"
        Me.HelpProvider.SetShowHelp(Me.AgeBox, True)
        Me.AgeBox.Size = New System.Drawing.Size(79, 20)
        Me.AgeBox.TabIndex = 4
        '
        'lblLogDateFrom
        '
        Me.lblLogDateFrom.AutoSize = True
        Me.lblLogDateFrom.Location = New System.Drawing.Point(244, 85)
        Me.lblLogDateFrom.Name = "lblLogDateFrom"
        Me.lblLogDateFrom.Size = New System.Drawing.Size(36, 13)
        Me.lblLogDateFrom.TabIndex = 35
        Me.lblLogDateFrom.Text = "Unique"
        '
        'HomepageLink
        '
        Me.HomepageLink.AutoSize = True
        Me.HelpProvider.SetHelpKeyword(Me.HomepageLink, "Logbook.htm#people_rank")
        Me.HelpProvider.SetHelpNavigator(Me.HomepageLink, System.Windows.Forms.HelpNavigator.Topic)
        Me.HomepageLink.Location = New System.Drawing.Point(82, 250)
        Me.HomepageLink.Name = "lnkJug1"
        Me.HelpProvider.SetShowHelp(Me.HomepageLink, True)
        Me.HomepageLink.Size = New System.Drawing.Size(91, 13)
        Me.HomepageLink.TabIndex = 15
        Me.HomepageLink.TabStop = True
        Me.HomepageLink.Text = "Registration Number"
        '
        'ContactLink
        '
        Me.ContactLink.AutoSize = True
        Me.HelpProvider.SetHelpKeyword(Me.ContactLink, "Logbook.htm#people_rank")
        Me.HelpProvider.SetHelpNavigator(Me.ContactLink, System.Windows.Forms.HelpNavigator.Topic)
        Me.ContactLink.Location = New System.Drawing.Point(256, 250)
        Me.ContactLink.Name = "lnkTgt"
        Me.HelpProvider.SetShowHelp(Me.ContactLink, True)
        Me.ContactLink.Size = New System.Drawing.Size(80, 13)
        Me.ContactLink.TabIndex = 16
        Me.ContactLink.TabStop = True
        Me.ContactLink.Text = "Professional Ref"
        '
        'SupportLink
        '
        Me.SupportLink.AutoSize = True
        Me.HelpProvider.SetHelpKeyword(Me.SupportLink, "Logbook.htm#people_rank")
        Me.HelpProvider.SetHelpNavigator(Me.SupportLink, System.Windows.Forms.HelpNavigator.Topic)
        Me.SupportLink.Location = New System.Drawing.Point(82, 274)
        Me.SupportLink.Name = "lnkFrom"
        Me.HelpProvider.SetShowHelp(Me.SupportLink, True)
        Me.SupportLink.Size = New System.Drawing.Size(99, 13)
        Me.SupportLink.TabIndex = 17
        Me.SupportLink.TabStop = True
        Me.SupportLink.Text = "International Ref 1"
        '
        'lnkJug2
        '
        Me.lnkJug2.AutoSize = True
        Me.HelpProvider.SetHelpKeyword(Me.lnkJug2, "Logbook.htm#people_rank")
        Me.HelpProvider.SetHelpNavigator(Me.lnkJug2, System.Windows.Forms.HelpNavigator.Topic)
        Me.lnkJug2.Location = New System.Drawing.Point(256, 274)
        Me.lnkJug2.Name = "lnkJug2"
        Me.HelpProvider.SetShowHelp(Me.lnkJug2, True)
        Me.lnkJug2.Size = New System.Drawing.Size(96, 13)
        Me.lnkJug2.TabIndex = 18
        Me.lnkJug2.TabStop = True
        Me.lnkJug2.Text = "International Ref 2"
        '
        'HelpProvider
        '
        Me.HelpProvider.HelpNamespace = "hlp/Logbook.chm"
        '
        'ZipCodeBox
        '
        Me.ZipCodeBox.Enabled = False
        Me.HelpProvider.SetHelpKeyword(Me.ZipCodeBox, "Logbook.htm#people_initials")
        Me.HelpProvider.SetHelpNavigator(Me.ZipCodeBox, System.Windows.Forms.HelpNavigator.Topic)
        Me.ZipCodeBox.Location = New System.Drawing.Point(318, 108)
        Me.ZipCodeBox.MaxLength = 8
        Me.ZipCodeBox.Name = "MaskInscription"
        Me.HelpProvider.SetShowHelp(Me.ZipCodeBox, True)
        Me.ZipCodeBox.Size = New System.Drawing.Size(79, 20)
        Me.ZipCodeBox.TabIndex = 36
        '
        'BirthplaceBox
        '
        Me.BirthplaceBox.Enabled = False
        Me.HelpProvider.SetHelpKeyword(Me.BirthplaceBox, "Logbook.htm#people_first_name")
        Me.HelpProvider.SetHelpNavigator(Me.BirthplaceBox, System.Windows.Forms.HelpNavigator.Topic)
        Me.BirthplaceBox.Location = New System.Drawing.Point(81, 108)
        Me.BirthplaceBox.MaxLength = 20
        Me.BirthplaceBox.Name = "MaskBadgeDateFrom"
        Me.HelpProvider.SetShowHelp(Me.BirthplaceBox, True)
        Me.BirthplaceBox.Size = New System.Drawing.Size(138, 20)
        Me.BirthplaceBox.TabIndex = 38
        '
        'cboGrade
        '
        Me.cboGrade.Enabled = False
        Me.HelpProvider.SetHelpKeyword(Me.cboGrade, "Logbook.htm#people_initials")
        Me.HelpProvider.SetHelpNavigator(Me.cboGrade, System.Windows.Forms.HelpNavigator.Topic)
        Me.cboGrade.Location = New System.Drawing.Point(81, 82)
        Me.cboGrade.MaxLength = 20
        Me.cboGrade.Name = "cboGrade"
        Me.HelpProvider.SetShowHelp(Me.cboGrade, True)
        Me.cboGrade.Size = New System.Drawing.Size(139, 20)
        Me.cboGrade.TabIndex = 40
        '
        'ZipCodeLabel
        '
        Me.ZipCodeLabel.AutoSize = True
        Me.ZipCodeLabel.Location = New System.Drawing.Point(244, 111)
        Me.ZipCodeLabel.Name = "lblGrade"
        Me.ZipCodeLabel.Size = New System.Drawing.Size(68, 13)
        Me.ZipCodeLabel.TabIndex = 37
        Me.ZipCodeLabel.Text = "CP Number"
        '
        'BirthplaceLabel
        '
        Me.BirthplaceLabel.AutoSize = True
        Me.BirthplaceLabel.Location = New System.Drawing.Point(15, 111)
        Me.BirthplaceLabel.Name = "lblUnit"
        Me.BirthplaceLabel.Size = New System.Drawing.Size(54, 13)
        Me.BirthplaceLabel.TabIndex = 39
        Me.BirthplaceLabel.Text = "Unit name"
        '
        'BirthDateLabel
        '
        Me.BirthDateLabel.AutoSize = True
        Me.BirthDateLabel.Location = New System.Drawing.Point(15, 85)
        Me.BirthDateLabel.Name = "lblBadgeDateFrom"
        Me.BirthDateLabel.Size = New System.Drawing.Size(40, 13)
        Me.BirthDateLabel.TabIndex = 41
        Me.BirthDateLabel.Text = "Grade"
        '
        'lblCBadgeNomenclatureGrade
        '
        Me.lblCBadgeNomenclatureGrade.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCBadgeNomenclatureGrade.AutoSize = True
        Me.lblCBadgeNomenclatureGrade.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCBadgeNomenclatureGrade.Location = New System.Drawing.Point(279, 13)
        Me.lblCBadgeNomenclatureGrade.Name = "lblCBadgeNomenclatureGrade"
        Me.lblCBadgeNomenclatureGrade.Size = New System.Drawing.Size(88, 13)
        Me.lblCBadgeNomenclatureGrade.TabIndex = 2
        Me.lblCBadgeNomenclatureGrade.Text = "Badge Nomenclature"
        '
        'cboCBadgeNomenclature
        '
        Me.HelpProvider.SetHelpKeyword(Me.cboCBadgeNomenclature, "Logbook.htm#people_full_name")
        Me.HelpProvider.SetHelpNavigator(Me.cboCBadgeNomenclature, System.Windows.Forms.HelpNavigator.Topic)
        Me.cboCBadgeNomenclature.Location = New System.Drawing.Point(373, 11)
        Me.cboCBadgeNomenclature.MaxLength = 30
        Me.cboCBadgeNomenclature.Name = "cboCBadgeNomenclature"
        Me.HelpProvider.SetShowHelp(Me.cboCBadgeNomenclature, True)
        Me.cboCBadgeNomenclature.Size = New System.Drawing.Size(201, 20)
        Me.cboCBadgeNomenclature.TabIndex = 42
        Me.cboCBadgeNomenclature.Visible = False
        '
        'PersonEditorForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(586, 465)
        Me.Controls.Add(Me.cboGrade)
        Me.Controls.Add(Me.BirthDateLabel)
        Me.Controls.Add(Me.BirthplaceBox)
        Me.Controls.Add(Me.BirthplaceLabel)
        Me.Controls.Add(Me.ZipCodeBox)
        Me.Controls.Add(Me.ZipCodeLabel)
        Me.Controls.Add(Me.lnkJug2)
        Me.Controls.Add(Me.SupportLink)
        Me.Controls.Add(Me.ContactLink)
        Me.Controls.Add(Me.HomepageLink)
        Me.Controls.Add(Me.AgeBox)
        Me.Controls.Add(Me.lblLogDateFrom)
        Me.Controls.Add(Me.MiscLabel)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.ShowDialogButton)
        Me.Controls.Add(Me.EditButton)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.HiddenBox4)
        Me.Controls.Add(Me.HiddenBox3)
        Me.Controls.Add(Me.HiddenBox2)
        Me.Controls.Add(Me.HiddenBox1)
        Me.Controls.Add(Me.NotesBox)
        Me.Controls.Add(Me.CountryBox)
        Me.Controls.Add(Me.PostcodeBox)
        Me.Controls.Add(Me.CityBox)
        Me.Controls.Add(Me.AddressExtraBox)
        Me.Controls.Add(Me.AddressBox)
        Me.Controls.Add(Me.NotesLabel)
        Me.Controls.Add(Me.CountryLabel)
        Me.Controls.Add(Me.PostcodeLabel)
        Me.Controls.Add(Me.CityLabel)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.UnitLabel2)
        Me.Controls.Add(Me.UnitLabel1)
        Me.Controls.Add(Me.txtFam2)
        Me.Controls.Add(Me.NameLabel)
        Me.Controls.Add(Me.NameBox)
        Me.Controls.Add(Me.TitleLabel)
        Me.Controls.Add(Me.CodeBox)
        Me.Controls.Add(Me.CodeLabel)
        Me.Controls.Add(Me.lblCBadgeNomenclatureGrade)
        Me.Controls.Add(Me.PhotoBox)
        Me.Controls.Add(Me.PersonCombo)
        Me.Controls.Add(Me.cboCBadgeNomenclature)
        Me.HelpProvider.SetHelpKeyword(Me, "Logbook.htm#people")
        Me.HelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(594, 492)
        Me.Name = "PeopleForm"
        Me.HelpProvider.SetShowHelp(Me, True)
        Me.Text = "PeopleForm"
        CType(Me.PhotoBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PhotoBox As System.Windows.Forms.PictureBox
    Friend WithEvents PersonCombo As System.Windows.Forms.ComboBox
    Friend WithEvents CodeLabel As System.Windows.Forms.Label
    Friend WithEvents CodeBox As System.Windows.Forms.TextBox
    Friend WithEvents NameBox As System.Windows.Forms.TextBox
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents txtFam2 As System.Windows.Forms.TextBox
    Friend WithEvents NameLabel As System.Windows.Forms.Label
    Friend WithEvents UnitLabel1 As System.Windows.Forms.Label
    Friend WithEvents UnitLabel2 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents CityLabel As System.Windows.Forms.Label
    Friend WithEvents PostcodeLabel As System.Windows.Forms.Label
    Friend WithEvents CountryLabel As System.Windows.Forms.Label
    Friend WithEvents NotesLabel As System.Windows.Forms.Label
    Friend WithEvents AddressBox As System.Windows.Forms.TextBox
    Friend WithEvents AddressExtraBox As System.Windows.Forms.TextBox
    Friend WithEvents CityBox As System.Windows.Forms.TextBox
    Friend WithEvents PostcodeBox As System.Windows.Forms.TextBox
    Friend WithEvents CountryBox As System.Windows.Forms.TextBox
    Friend WithEvents NotesBox As System.Windows.Forms.TextBox
    Friend WithEvents HiddenBox1 As System.Windows.Forms.TextBox
    Friend WithEvents HiddenBox2 As System.Windows.Forms.TextBox
    Friend WithEvents HiddenBox3 As System.Windows.Forms.TextBox
    Friend WithEvents HiddenBox4 As System.Windows.Forms.TextBox
    Friend WithEvents txtNotes As System.Windows.Forms.RichTextBox
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents ShowDialogButton As System.Windows.Forms.Button
    Friend WithEvents EditButton As System.Windows.Forms.Button
    Friend WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents MiscLabel As System.Windows.Forms.Label
    Friend WithEvents PictureDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents AgeBox As System.Windows.Forms.TextBox
    Friend WithEvents lblLogDateFrom As System.Windows.Forms.Label
    Friend WithEvents HomepageLink As System.Windows.Forms.LinkLabel
    Friend WithEvents ContactLink As System.Windows.Forms.LinkLabel
    Friend WithEvents SupportLink As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkJug2 As System.Windows.Forms.LinkLabel
    Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents ZipCodeBox As System.Windows.Forms.TextBox
    Friend WithEvents ZipCodeLabel As System.Windows.Forms.Label
    Friend WithEvents BirthplaceBox As System.Windows.Forms.TextBox
    Friend WithEvents BirthplaceLabel As System.Windows.Forms.Label
    Friend WithEvents cboGrade As System.Windows.Forms.TextBox
    Friend WithEvents BirthDateLabel As System.Windows.Forms.Label
    Friend WithEvents lblCBadgeNomenclatureGrade As System.Windows.Forms.Label
    Friend WithEvents cboCBadgeNomenclature As System.Windows.Forms.TextBox
End Class
