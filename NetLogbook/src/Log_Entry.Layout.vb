Partial Public Class Log_Entry
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Log_Entry))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.DTPdate = New System.Windows.Forms.DateTimePicker
        Me.CBregistration = New System.Windows.Forms.ComboBox
        Me.ButAircraft = New System.Windows.Forms.Button
        Me.TxtCaptain = New System.Windows.Forms.TextBox
        Me.TxtP2 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtFrom = New System.Windows.Forms.TextBox
        Me.TxtTo = New System.Windows.Forms.TextBox
        Me.ButTo = New System.Windows.Forms.Button
        Me.ButFrom = New System.Windows.Forms.Button
        Me.ButSwap = New System.Windows.Forms.Button
        Me.ButLocal = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.TxtRemarks = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.TxtLd = New System.Windows.Forms.TextBox
        Me.ButAdd = New System.Windows.Forms.Button
        Me.ButDelete = New System.Windows.Forms.Button
        Me.ButEdit = New System.Windows.Forms.Button
        Me.ButUpdate = New System.Windows.Forms.Button
        Me.ButCancel = New System.Windows.Forms.Button
        Me.ButGoto = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ButFwdEnd = New System.Windows.Forms.Button
        Me.ButFwdOne = New System.Windows.Forms.Button
        Me.TxtNav = New System.Windows.Forms.TextBox
        Me.ButBackOne = New System.Windows.Forms.Button
        Me.ButBackStart = New System.Windows.Forms.Button
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.TxtLn = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.ButClose = New System.Windows.Forms.Button
        Me.LabTBS = New System.Windows.Forms.Label
        Me.LabDay = New System.Windows.Forms.Label
        Me.LabNight = New System.Windows.Forms.Label
        Me.TxtTOn = New System.Windows.Forms.TextBox
        Me.TxtTOd = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.CBApproach = New System.Windows.Forms.ComboBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.TBnins = New TimeBox.TimeBox
        Me.TBnd = New TimeBox.TimeBox
        Me.TBnp2 = New TimeBox.TimeBox
        Me.TBnp1s = New TimeBox.TimeBox
        Me.TBnp1 = New TimeBox.TimeBox
        Me.TBdins = New TimeBox.TimeBox
        Me.TBdd = New TimeBox.TimeBox
        Me.TBdp2 = New TimeBox.TimeBox
        Me.TBdp1s = New TimeBox.TimeBox
        Me.TBdp1 = New TimeBox.TimeBox
        Me.ButInst = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.ButDual = New System.Windows.Forms.Button
        Me.ButP2 = New System.Windows.Forms.Button
        Me.ButP1s = New System.Windows.Forms.Button
        Me.ButP1 = New System.Windows.Forms.Button
        Me.ToolTipFrom = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTipTo = New System.Windows.Forms.ToolTip(Me.components)
        Me.LabGCdist = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ButHandling = New System.Windows.Forms.Button
        Me.TBatd = New System.Windows.Forms.DateTimePicker
        Me.TBata = New System.Windows.Forms.DateTimePicker
        Me.HelpProvider = New System.Windows.Forms.HelpProvider
        Me.LabNight1 = New System.Windows.Forms.Label
        Me.LabDay1 = New System.Windows.Forms.Label
        Me.LabTBS1 = New System.Windows.Forms.Label
        Me.ButCapt = New System.Windows.Forms.Button
        Me.ButCo = New System.Windows.Forms.Button
        Me.DsLogEntry1 = New System.Data.DataSet
        Me.TBifr = New TimeBox.TimeBox
        Me.TBnav = New TimeBox.TimeBox
        Me.TBother = New TimeBox.TimeBox
        Me.ToolTipAcftType = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.DsLogEntry1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.HelpProvider.SetHelpKeyword(Me.Label1, "netlogbook_Form_Log_Entry.htm#Log_Entry_Label1")
        Me.HelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(8, 12)
        Me.Label1.Name = "Label1"
        Me.HelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(30, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Date"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.HelpProvider.SetHelpKeyword(Me.Label2, "netlogbook_Form_Log_Entry.htm#Log_Entry_Label2")
        Me.HelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(148, 12)
        Me.Label2.Name = "Label2"
        Me.HelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(63, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Registration"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.HelpProvider.SetHelpKeyword(Me.Label3, "netlogbook_Form_Log_Entry.htm#Log_Entry_Label3")
        Me.HelpProvider.SetHelpNavigator(Me.Label3, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label3.Location = New System.Drawing.Point(300, 12)
        Me.Label3.Name = "Label3"
        Me.HelpProvider.SetShowHelp(Me.Label3, True)
        Me.Label3.Size = New System.Drawing.Size(43, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Captain"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.HelpProvider.SetHelpKeyword(Me.Label4, "netlogbook_Form_Log_Entry.htm#Log_Entry_Label4")
        Me.HelpProvider.SetHelpNavigator(Me.Label4, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label4.Location = New System.Drawing.Point(488, 12)
        Me.Label4.Name = "Label4"
        Me.HelpProvider.SetShowHelp(Me.Label4, True)
        Me.Label4.Size = New System.Drawing.Size(91, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Co-Pilot / Student"
        '
        'DTPdate
        '
        Me.DTPdate.CustomFormat = "dd MMM yyyy"
        Me.DTPdate.Enabled = False
        Me.DTPdate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.HelpProvider.SetHelpKeyword(Me.DTPdate, "netlogbook_Form_Log_Entry.htm#Log_Entry_DTPdate")
        Me.HelpProvider.SetHelpNavigator(Me.DTPdate, System.Windows.Forms.HelpNavigator.Topic)
        Me.DTPdate.Location = New System.Drawing.Point(12, 32)
        Me.DTPdate.MinDate = New Date(1903, 12, 17, 0, 0, 0, 0)
        Me.DTPdate.Name = "DTPdate"
        Me.HelpProvider.SetShowHelp(Me.DTPdate, True)
        Me.DTPdate.Size = New System.Drawing.Size(124, 20)
        Me.DTPdate.TabIndex = 0
        '
        'CBregistration
        '
        Me.CBregistration.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBregistration.Enabled = False
        Me.HelpProvider.SetHelpKeyword(Me.CBregistration, "netlogbook_Form_Log_Entry.htm#Log_Entry_CBregistration")
        Me.HelpProvider.SetHelpNavigator(Me.CBregistration, System.Windows.Forms.HelpNavigator.Topic)
        Me.CBregistration.Location = New System.Drawing.Point(144, 32)
        Me.CBregistration.Name = "CBregistration"
        Me.HelpProvider.SetShowHelp(Me.CBregistration, True)
        Me.CBregistration.Size = New System.Drawing.Size(100, 21)
        Me.CBregistration.TabIndex = 1
        '
        'ButAircraft
        '
        Me.ButAircraft.Enabled = False
        Me.HelpProvider.SetHelpKeyword(Me.ButAircraft, "netlogbook_Form_Log_Entry.htm#Log_Entry_ButAircraft")
        Me.HelpProvider.SetHelpNavigator(Me.ButAircraft, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButAircraft.Image = CType(resources.GetObject("ButAircraft.Image"), System.Drawing.Image)
        Me.ButAircraft.Location = New System.Drawing.Point(252, 28)
        Me.ButAircraft.Name = "ButAircraft"
        Me.HelpProvider.SetShowHelp(Me.ButAircraft, True)
        Me.ButAircraft.Size = New System.Drawing.Size(24, 24)
        Me.ButAircraft.TabIndex = 39
        '
        'TxtCaptain
        '
        Me.TxtCaptain.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.TxtCaptain.Enabled = False
        Me.HelpProvider.SetHelpKeyword(Me.TxtCaptain, "netlogbook_Form_Log_Entry.htm#Log_Entry_TxtCaptain")
        Me.HelpProvider.SetHelpNavigator(Me.TxtCaptain, System.Windows.Forms.HelpNavigator.Topic)
        Me.TxtCaptain.Location = New System.Drawing.Point(300, 32)
        Me.TxtCaptain.MaxLength = 15
        Me.TxtCaptain.Name = "TxtCaptain"
        Me.HelpProvider.SetShowHelp(Me.TxtCaptain, True)
        Me.TxtCaptain.Size = New System.Drawing.Size(156, 20)
        Me.TxtCaptain.TabIndex = 2
        '
        'TxtP2
        '
        Me.TxtP2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.TxtP2.Enabled = False
        Me.HelpProvider.SetHelpKeyword(Me.TxtP2, "netlogbook_Form_Log_Entry.htm#Log_Entry_TxtP2")
        Me.HelpProvider.SetHelpNavigator(Me.TxtP2, System.Windows.Forms.HelpNavigator.Topic)
        Me.TxtP2.Location = New System.Drawing.Point(488, 32)
        Me.TxtP2.MaxLength = 15
        Me.TxtP2.Name = "TxtP2"
        Me.HelpProvider.SetShowHelp(Me.TxtP2, True)
        Me.TxtP2.Size = New System.Drawing.Size(156, 20)
        Me.TxtP2.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.HelpProvider.SetHelpKeyword(Me.Label5, "netlogbook_Form_Log_Entry.htm#Log_Entry_Label5")
        Me.HelpProvider.SetHelpNavigator(Me.Label5, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label5.Location = New System.Drawing.Point(12, 84)
        Me.Label5.Name = "Label5"
        Me.HelpProvider.SetShowHelp(Me.Label5, True)
        Me.Label5.Size = New System.Drawing.Size(30, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "From"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.HelpProvider.SetHelpKeyword(Me.Label6, "netlogbook_Form_Log_Entry.htm#Log_Entry_Label6")
        Me.HelpProvider.SetHelpNavigator(Me.Label6, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label6.Location = New System.Drawing.Point(304, 84)
        Me.Label6.Name = "Label6"
        Me.HelpProvider.SetShowHelp(Me.Label6, True)
        Me.Label6.Size = New System.Drawing.Size(20, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "To"
        '
        'TxtFrom
        '
        Me.TxtFrom.Enabled = False
        Me.HelpProvider.SetHelpKeyword(Me.TxtFrom, "netlogbook_Form_Log_Entry.htm#Log_Entry_TxtFrom")
        Me.HelpProvider.SetHelpNavigator(Me.TxtFrom, System.Windows.Forms.HelpNavigator.Topic)
        Me.TxtFrom.Location = New System.Drawing.Point(16, 108)
        Me.TxtFrom.MaxLength = 20
        Me.TxtFrom.Name = "TxtFrom"
        Me.HelpProvider.SetShowHelp(Me.TxtFrom, True)
        Me.TxtFrom.Size = New System.Drawing.Size(176, 20)
        Me.TxtFrom.TabIndex = 4
        '
        'TxtTo
        '
        Me.TxtTo.Enabled = False
        Me.HelpProvider.SetHelpKeyword(Me.TxtTo, "netlogbook_Form_Log_Entry.htm#Log_Entry_TxtTo")
        Me.HelpProvider.SetHelpNavigator(Me.TxtTo, System.Windows.Forms.HelpNavigator.Topic)
        Me.TxtTo.Location = New System.Drawing.Point(308, 108)
        Me.TxtTo.MaxLength = 20
        Me.TxtTo.Name = "TxtTo"
        Me.HelpProvider.SetShowHelp(Me.TxtTo, True)
        Me.TxtTo.Size = New System.Drawing.Size(176, 20)
        Me.TxtTo.TabIndex = 5
        '
        'ButTo
        '
        Me.ButTo.Enabled = False
        Me.HelpProvider.SetHelpKeyword(Me.ButTo, "netlogbook_Form_Log_Entry.htm#Log_Entry_ButTo")
        Me.HelpProvider.SetHelpNavigator(Me.ButTo, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButTo.Image = CType(resources.GetObject("ButTo.Image"), System.Drawing.Image)
        Me.ButTo.Location = New System.Drawing.Point(332, 76)
        Me.ButTo.Name = "ButTo"
        Me.HelpProvider.SetShowHelp(Me.ButTo, True)
        Me.ButTo.Size = New System.Drawing.Size(24, 24)
        Me.ButTo.TabIndex = 41
        '
        'ButFrom
        '
        Me.ButFrom.Enabled = False
        Me.HelpProvider.SetHelpKeyword(Me.ButFrom, "netlogbook_Form_Log_Entry.htm#Log_Entry_ButFrom")
        Me.HelpProvider.SetHelpNavigator(Me.ButFrom, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButFrom.Image = CType(resources.GetObject("ButFrom.Image"), System.Drawing.Image)
        Me.ButFrom.Location = New System.Drawing.Point(56, 76)
        Me.ButFrom.Name = "ButFrom"
        Me.HelpProvider.SetShowHelp(Me.ButFrom, True)
        Me.ButFrom.Size = New System.Drawing.Size(24, 24)
        Me.ButFrom.TabIndex = 40
        '
        'ButSwap
        '
        Me.ButSwap.Enabled = False
        Me.HelpProvider.SetHelpKeyword(Me.ButSwap, "netlogbook_Form_Log_Entry.htm#Log_Entry_ButSwap")
        Me.HelpProvider.SetHelpNavigator(Me.ButSwap, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButSwap.Location = New System.Drawing.Point(228, 80)
        Me.ButSwap.Name = "ButSwap"
        Me.HelpProvider.SetShowHelp(Me.ButSwap, True)
        Me.ButSwap.Size = New System.Drawing.Size(48, 20)
        Me.ButSwap.TabIndex = 42
        Me.ButSwap.Text = "<---->"
        '
        'ButLocal
        '
        Me.ButLocal.Enabled = False
        Me.HelpProvider.SetHelpKeyword(Me.ButLocal, "netlogbook_Form_Log_Entry.htm#Log_Entry_ButLocal")
        Me.HelpProvider.SetHelpNavigator(Me.ButLocal, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButLocal.Location = New System.Drawing.Point(228, 104)
        Me.ButLocal.Name = "ButLocal"
        Me.HelpProvider.SetShowHelp(Me.ButLocal, True)
        Me.ButLocal.Size = New System.Drawing.Size(48, 20)
        Me.ButLocal.TabIndex = 43
        Me.ButLocal.Text = "Local"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.HelpProvider.SetHelpKeyword(Me.Label7, "netlogbook_Form_Log_Entry.htm#Log_Entry_Label7")
        Me.HelpProvider.SetHelpNavigator(Me.Label7, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label7.Location = New System.Drawing.Point(512, 80)
        Me.Label7.Name = "Label7"
        Me.HelpProvider.SetShowHelp(Me.Label7, True)
        Me.Label7.Size = New System.Drawing.Size(60, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Off Chocks"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.HelpProvider.SetHelpKeyword(Me.Label8, "netlogbook_Form_Log_Entry.htm#Log_Entry_Label8")
        Me.HelpProvider.SetHelpNavigator(Me.Label8, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label8.Location = New System.Drawing.Point(588, 80)
        Me.Label8.Name = "Label8"
        Me.HelpProvider.SetShowHelp(Me.Label8, True)
        Me.Label8.Size = New System.Drawing.Size(60, 13)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "On Chocks"
        '
        'Label11
        '
        Me.HelpProvider.SetHelpKeyword(Me.Label11, "netlogbook_Form_Log_Entry.htm#Log_Entry_Label11")
        Me.HelpProvider.SetHelpNavigator(Me.Label11, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label11.Location = New System.Drawing.Point(228, 180)
        Me.Label11.Name = "Label11"
        Me.HelpProvider.SetShowHelp(Me.Label11, True)
        Me.Label11.Size = New System.Drawing.Size(24, 24)
        Me.Label11.TabIndex = 16
        Me.Label11.Text = "IFR"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.HelpProvider.SetHelpKeyword(Me.Label12, "netlogbook_Form_Log_Entry.htm#Log_Entry_Label12")
        Me.HelpProvider.SetHelpNavigator(Me.Label12, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label12.Location = New System.Drawing.Point(228, 236)
        Me.Label12.Name = "Label12"
        Me.HelpProvider.SetShowHelp(Me.Label12, True)
        Me.Label12.Size = New System.Drawing.Size(44, 24)
        Me.Label12.TabIndex = 20
        Me.Label12.Text = "Other"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtRemarks
        '
        Me.TxtRemarks.Enabled = False
        Me.HelpProvider.SetHelpKeyword(Me.TxtRemarks, "netlogbook_Form_Log_Entry.htm#Log_Entry_TxtRemarks")
        Me.HelpProvider.SetHelpNavigator(Me.TxtRemarks, System.Windows.Forms.HelpNavigator.Topic)
        Me.TxtRemarks.Location = New System.Drawing.Point(428, 276)
        Me.TxtRemarks.MaxLength = 20
        Me.TxtRemarks.Multiline = True
        Me.TxtRemarks.Name = "TxtRemarks"
        Me.HelpProvider.SetShowHelp(Me.TxtRemarks, True)
        Me.TxtRemarks.Size = New System.Drawing.Size(216, 52)
        Me.TxtRemarks.TabIndex = 19
        '
        'Label13
        '
        Me.HelpProvider.SetHelpKeyword(Me.Label13, "netlogbook_Form_Log_Entry.htm#Log_Entry_Label13")
        Me.HelpProvider.SetHelpNavigator(Me.Label13, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label13.Location = New System.Drawing.Point(348, 292)
        Me.Label13.Name = "Label13"
        Me.HelpProvider.SetShowHelp(Me.Label13, True)
        Me.Label13.Size = New System.Drawing.Size(80, 32)
        Me.Label13.TabIndex = 30
        Me.Label13.Text = "Remarks and Endorsements"
        '
        'Label14
        '
        Me.HelpProvider.SetHelpKeyword(Me.Label14, "netlogbook_Form_Log_Entry.htm#Log_Entry_Label14")
        Me.HelpProvider.SetHelpNavigator(Me.Label14, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label14.Location = New System.Drawing.Point(368, 216)
        Me.Label14.Name = "Label14"
        Me.HelpProvider.SetShowHelp(Me.Label14, True)
        Me.Label14.Size = New System.Drawing.Size(52, 16)
        Me.Label14.TabIndex = 24
        Me.Label14.Text = "Landings"
        '
        'TxtLd
        '
        Me.TxtLd.Enabled = False
        Me.HelpProvider.SetHelpKeyword(Me.TxtLd, "netlogbook_Form_Log_Entry.htm#Log_Entry_TxtLd")
        Me.HelpProvider.SetHelpNavigator(Me.TxtLd, System.Windows.Forms.HelpNavigator.Topic)
        Me.TxtLd.Location = New System.Drawing.Point(428, 212)
        Me.TxtLd.Name = "TxtLd"
        Me.HelpProvider.SetShowHelp(Me.TxtLd, True)
        Me.TxtLd.Size = New System.Drawing.Size(28, 20)
        Me.TxtLd.TabIndex = 16
        '
        'ButAdd
        '
        Me.HelpProvider.SetHelpKeyword(Me.ButAdd, "netlogbook_Form_Log_Entry.htm#Log_Entry_ButAdd")
        Me.HelpProvider.SetHelpNavigator(Me.ButAdd, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButAdd.Location = New System.Drawing.Point(8, 344)
        Me.ButAdd.Name = "ButAdd"
        Me.HelpProvider.SetShowHelp(Me.ButAdd, True)
        Me.ButAdd.Size = New System.Drawing.Size(72, 24)
        Me.ButAdd.TabIndex = 20
        Me.ButAdd.Text = "&Add"
        '
        'ButDelete
        '
        Me.HelpProvider.SetHelpKeyword(Me.ButDelete, "netlogbook_Form_Log_Entry.htm#Log_Entry_ButDelete")
        Me.HelpProvider.SetHelpNavigator(Me.ButDelete, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButDelete.Location = New System.Drawing.Point(84, 344)
        Me.ButDelete.Name = "ButDelete"
        Me.HelpProvider.SetShowHelp(Me.ButDelete, True)
        Me.ButDelete.Size = New System.Drawing.Size(72, 24)
        Me.ButDelete.TabIndex = 21
        Me.ButDelete.Text = "&Delete"
        '
        'ButEdit
        '
        Me.HelpProvider.SetHelpKeyword(Me.ButEdit, "netlogbook_Form_Log_Entry.htm#Log_Entry_ButEdit")
        Me.HelpProvider.SetHelpNavigator(Me.ButEdit, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButEdit.Location = New System.Drawing.Point(160, 344)
        Me.ButEdit.Name = "ButEdit"
        Me.HelpProvider.SetShowHelp(Me.ButEdit, True)
        Me.ButEdit.Size = New System.Drawing.Size(72, 24)
        Me.ButEdit.TabIndex = 22
        Me.ButEdit.Text = "&Edit"
        '
        'ButUpdate
        '
        Me.ButUpdate.Enabled = False
        Me.HelpProvider.SetHelpKeyword(Me.ButUpdate, "netlogbook_Form_Log_Entry.htm#Log_Entry_ButUpdate")
        Me.HelpProvider.SetHelpNavigator(Me.ButUpdate, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButUpdate.Location = New System.Drawing.Point(236, 344)
        Me.ButUpdate.Name = "ButUpdate"
        Me.HelpProvider.SetShowHelp(Me.ButUpdate, True)
        Me.ButUpdate.Size = New System.Drawing.Size(72, 24)
        Me.ButUpdate.TabIndex = 23
        Me.ButUpdate.Text = "&Update"
        '
        'ButCancel
        '
        Me.ButCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButCancel.Enabled = False
        Me.HelpProvider.SetHelpKeyword(Me.ButCancel, "netlogbook_Form_Log_Entry.htm#Log_Entry_ButCancel")
        Me.HelpProvider.SetHelpNavigator(Me.ButCancel, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButCancel.Location = New System.Drawing.Point(312, 344)
        Me.ButCancel.Name = "ButCancel"
        Me.HelpProvider.SetShowHelp(Me.ButCancel, True)
        Me.ButCancel.Size = New System.Drawing.Size(72, 24)
        Me.ButCancel.TabIndex = 24
        Me.ButCancel.Text = "&Cancel"
        '
        'ButGoto
        '
        Me.HelpProvider.SetHelpKeyword(Me.ButGoto, "netlogbook_Form_Log_Entry.htm#Log_Entry_ButGoto")
        Me.HelpProvider.SetHelpNavigator(Me.ButGoto, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButGoto.Location = New System.Drawing.Point(388, 344)
        Me.ButGoto.Name = "ButGoto"
        Me.HelpProvider.SetShowHelp(Me.ButGoto, True)
        Me.ButGoto.Size = New System.Drawing.Size(72, 24)
        Me.ButGoto.TabIndex = 25
        Me.ButGoto.Text = "&Goto"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.ButFwdEnd)
        Me.Panel1.Controls.Add(Me.ButFwdOne)
        Me.Panel1.Controls.Add(Me.TxtNav)
        Me.Panel1.Controls.Add(Me.ButBackOne)
        Me.Panel1.Controls.Add(Me.ButBackStart)
        Me.HelpProvider.SetHelpKeyword(Me.Panel1, "netlogbook_Form_Log_Entry.htm#Log_Entry_Panel1")
        Me.HelpProvider.SetHelpNavigator(Me.Panel1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Panel1.Location = New System.Drawing.Point(148, 376)
        Me.Panel1.Name = "Panel1"
        Me.HelpProvider.SetShowHelp(Me.Panel1, True)
        Me.Panel1.Size = New System.Drawing.Size(240, 24)
        Me.Panel1.TabIndex = 54
        '
        'ButFwdEnd
        '
        Me.HelpProvider.SetHelpKeyword(Me.ButFwdEnd, "netlogbook_Form_Log_Entry.htm#Log_Entry_ButFwdEnd")
        Me.HelpProvider.SetHelpNavigator(Me.ButFwdEnd, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButFwdEnd.Location = New System.Drawing.Point(208, 0)
        Me.ButFwdEnd.Name = "ButFwdEnd"
        Me.HelpProvider.SetShowHelp(Me.ButFwdEnd, True)
        Me.ButFwdEnd.Size = New System.Drawing.Size(28, 20)
        Me.ButFwdEnd.TabIndex = 4
        Me.ButFwdEnd.Text = ">|"
        '
        'ButFwdOne
        '
        Me.HelpProvider.SetHelpKeyword(Me.ButFwdOne, "netlogbook_Form_Log_Entry.htm#Log_Entry_ButFwdOne")
        Me.HelpProvider.SetHelpNavigator(Me.ButFwdOne, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButFwdOne.Location = New System.Drawing.Point(180, 0)
        Me.ButFwdOne.Name = "ButFwdOne"
        Me.HelpProvider.SetShowHelp(Me.ButFwdOne, True)
        Me.ButFwdOne.Size = New System.Drawing.Size(28, 20)
        Me.ButFwdOne.TabIndex = 3
        Me.ButFwdOne.Text = ">"
        '
        'TxtNav
        '
        Me.TxtNav.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.HelpProvider.SetHelpKeyword(Me.TxtNav, "netlogbook_Form_Log_Entry.htm#Log_Entry_TxtNav")
        Me.HelpProvider.SetHelpNavigator(Me.TxtNav, System.Windows.Forms.HelpNavigator.Topic)
        Me.TxtNav.Location = New System.Drawing.Point(56, 0)
        Me.TxtNav.Name = "TxtNav"
        Me.HelpProvider.SetShowHelp(Me.TxtNav, True)
        Me.TxtNav.Size = New System.Drawing.Size(124, 20)
        Me.TxtNav.TabIndex = 2
        '
        'ButBackOne
        '
        Me.HelpProvider.SetHelpKeyword(Me.ButBackOne, "netlogbook_Form_Log_Entry.htm#Log_Entry_ButBackOne")
        Me.HelpProvider.SetHelpNavigator(Me.ButBackOne, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButBackOne.Location = New System.Drawing.Point(28, 0)
        Me.ButBackOne.Name = "ButBackOne"
        Me.HelpProvider.SetShowHelp(Me.ButBackOne, True)
        Me.ButBackOne.Size = New System.Drawing.Size(28, 20)
        Me.ButBackOne.TabIndex = 1
        Me.ButBackOne.Text = "<"
        '
        'ButBackStart
        '
        Me.HelpProvider.SetHelpKeyword(Me.ButBackStart, "netlogbook_Form_Log_Entry.htm#Log_Entry_ButBackStart")
        Me.HelpProvider.SetHelpNavigator(Me.ButBackStart, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButBackStart.Location = New System.Drawing.Point(0, 0)
        Me.ButBackStart.Name = "ButBackStart"
        Me.HelpProvider.SetShowHelp(Me.ButBackStart, True)
        Me.ButBackStart.Size = New System.Drawing.Size(28, 20)
        Me.ButBackStart.TabIndex = 0
        Me.ButBackStart.Text = "|<"
        '
        'Label15
        '
        Me.HelpProvider.SetHelpKeyword(Me.Label15, "netlogbook_Form_Log_Entry.htm#Log_Entry_Label15")
        Me.HelpProvider.SetHelpNavigator(Me.Label15, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label15.Location = New System.Drawing.Point(428, 160)
        Me.Label15.Name = "Label15"
        Me.HelpProvider.SetShowHelp(Me.Label15, True)
        Me.Label15.Size = New System.Drawing.Size(36, 16)
        Me.Label15.TabIndex = 55
        Me.Label15.Text = "Day"
        '
        'Label16
        '
        Me.HelpProvider.SetHelpKeyword(Me.Label16, "netlogbook_Form_Log_Entry.htm#Log_Entry_Label16")
        Me.HelpProvider.SetHelpNavigator(Me.Label16, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label16.Location = New System.Drawing.Point(476, 160)
        Me.Label16.Name = "Label16"
        Me.HelpProvider.SetShowHelp(Me.Label16, True)
        Me.Label16.Size = New System.Drawing.Size(36, 16)
        Me.Label16.TabIndex = 58
        Me.Label16.Text = "Night"
        '
        'TxtLn
        '
        Me.TxtLn.Enabled = False
        Me.HelpProvider.SetHelpKeyword(Me.TxtLn, "netlogbook_Form_Log_Entry.htm#Log_Entry_TxtLn")
        Me.HelpProvider.SetHelpNavigator(Me.TxtLn, System.Windows.Forms.HelpNavigator.Topic)
        Me.TxtLn.Location = New System.Drawing.Point(476, 212)
        Me.TxtLn.Name = "TxtLn"
        Me.HelpProvider.SetShowHelp(Me.TxtLn, True)
        Me.TxtLn.Size = New System.Drawing.Size(28, 20)
        Me.TxtLn.TabIndex = 17
        '
        'Label17
        '
        Me.HelpProvider.SetHelpKeyword(Me.Label17, "netlogbook_Form_Log_Entry.htm#Log_Entry_Label17")
        Me.HelpProvider.SetHelpNavigator(Me.Label17, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label17.Location = New System.Drawing.Point(228, 208)
        Me.Label17.Name = "Label17"
        Me.HelpProvider.SetShowHelp(Me.Label17, True)
        Me.Label17.Size = New System.Drawing.Size(60, 24)
        Me.Label17.TabIndex = 18
        Me.Label17.Text = "X-Country"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ButClose
        '
        Me.HelpProvider.SetHelpKeyword(Me.ButClose, "netlogbook_Form_Log_Entry.htm#Log_Entry_ButClose")
        Me.HelpProvider.SetHelpNavigator(Me.ButClose, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButClose.Location = New System.Drawing.Point(572, 344)
        Me.ButClose.Name = "ButClose"
        Me.HelpProvider.SetShowHelp(Me.ButClose, True)
        Me.ButClose.Size = New System.Drawing.Size(72, 24)
        Me.ButClose.TabIndex = 26
        Me.ButClose.Text = "Close"
        '
        'LabTBS
        '
        Me.LabTBS.BackColor = System.Drawing.SystemColors.Control
        Me.LabTBS.ForeColor = System.Drawing.Color.Green
        Me.HelpProvider.SetHelpKeyword(Me.LabTBS, "netlogbook_Form_Log_Entry.htm#Log_Entry_LabTBS")
        Me.HelpProvider.SetHelpNavigator(Me.LabTBS, System.Windows.Forms.HelpNavigator.Topic)
        Me.LabTBS.Location = New System.Drawing.Point(539, 136)
        Me.LabTBS.Name = "LabTBS"
        Me.HelpProvider.SetShowHelp(Me.LabTBS, True)
        Me.LabTBS.Size = New System.Drawing.Size(54, 16)
        Me.LabTBS.TabIndex = 83
        Me.LabTBS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabDay
        '
        Me.LabDay.BackColor = System.Drawing.SystemColors.Control
        Me.LabDay.ForeColor = System.Drawing.Color.Green
        Me.HelpProvider.SetHelpKeyword(Me.LabDay, "netlogbook_Form_Log_Entry.htm#Log_Entry_LabDay")
        Me.HelpProvider.SetHelpNavigator(Me.LabDay, System.Windows.Forms.HelpNavigator.Topic)
        Me.LabDay.Location = New System.Drawing.Point(539, 160)
        Me.LabDay.Name = "LabDay"
        Me.HelpProvider.SetShowHelp(Me.LabDay, True)
        Me.LabDay.Size = New System.Drawing.Size(54, 16)
        Me.LabDay.TabIndex = 84
        Me.LabDay.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabNight
        '
        Me.LabNight.BackColor = System.Drawing.SystemColors.Control
        Me.LabNight.ForeColor = System.Drawing.Color.Green
        Me.HelpProvider.SetHelpKeyword(Me.LabNight, "netlogbook_Form_Log_Entry.htm#Log_Entry_LabNight")
        Me.HelpProvider.SetHelpNavigator(Me.LabNight, System.Windows.Forms.HelpNavigator.Topic)
        Me.LabNight.Location = New System.Drawing.Point(539, 184)
        Me.LabNight.Name = "LabNight"
        Me.HelpProvider.SetShowHelp(Me.LabNight, True)
        Me.LabNight.Size = New System.Drawing.Size(54, 16)
        Me.LabNight.TabIndex = 85
        Me.LabNight.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtTOn
        '
        Me.TxtTOn.Enabled = False
        Me.HelpProvider.SetHelpKeyword(Me.TxtTOn, "netlogbook_Form_Log_Entry.htm#Log_Entry_TxtTOn")
        Me.HelpProvider.SetHelpNavigator(Me.TxtTOn, System.Windows.Forms.HelpNavigator.Topic)
        Me.TxtTOn.Location = New System.Drawing.Point(476, 184)
        Me.TxtTOn.Name = "TxtTOn"
        Me.HelpProvider.SetShowHelp(Me.TxtTOn, True)
        Me.TxtTOn.Size = New System.Drawing.Size(28, 20)
        Me.TxtTOn.TabIndex = 15
        '
        'TxtTOd
        '
        Me.TxtTOd.Enabled = False
        Me.HelpProvider.SetHelpKeyword(Me.TxtTOd, "netlogbook_Form_Log_Entry.htm#Log_Entry_TxtTOd")
        Me.HelpProvider.SetHelpNavigator(Me.TxtTOd, System.Windows.Forms.HelpNavigator.Topic)
        Me.TxtTOd.Location = New System.Drawing.Point(428, 184)
        Me.TxtTOd.Name = "TxtTOd"
        Me.HelpProvider.SetShowHelp(Me.TxtTOd, True)
        Me.TxtTOd.Size = New System.Drawing.Size(28, 20)
        Me.TxtTOd.TabIndex = 14
        '
        'Label19
        '
        Me.HelpProvider.SetHelpKeyword(Me.Label19, "netlogbook_Form_Log_Entry.htm#Log_Entry_Label19")
        Me.HelpProvider.SetHelpNavigator(Me.Label19, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label19.Location = New System.Drawing.Point(368, 188)
        Me.Label19.Name = "Label19"
        Me.HelpProvider.SetShowHelp(Me.Label19, True)
        Me.Label19.Size = New System.Drawing.Size(56, 16)
        Me.Label19.TabIndex = 22
        Me.Label19.Text = "Take Offs"
        '
        'Label20
        '
        Me.HelpProvider.SetHelpKeyword(Me.Label20, "netlogbook_Form_Log_Entry.htm#Log_Entry_Label20")
        Me.HelpProvider.SetHelpNavigator(Me.Label20, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label20.Location = New System.Drawing.Point(368, 244)
        Me.Label20.Name = "Label20"
        Me.HelpProvider.SetShowHelp(Me.Label20, True)
        Me.Label20.Size = New System.Drawing.Size(56, 16)
        Me.Label20.TabIndex = 28
        Me.Label20.Text = "Approach"
        '
        'CBApproach
        '
        Me.CBApproach.Enabled = False
        Me.HelpProvider.SetHelpKeyword(Me.CBApproach, "netlogbook_Form_Log_Entry.htm#Log_Entry_CBApproach")
        Me.HelpProvider.SetHelpNavigator(Me.CBApproach, System.Windows.Forms.HelpNavigator.Topic)
        Me.CBApproach.Location = New System.Drawing.Point(428, 240)
        Me.CBApproach.Name = "CBApproach"
        Me.HelpProvider.SetShowHelp(Me.CBApproach, True)
        Me.CBApproach.Size = New System.Drawing.Size(132, 21)
        Me.CBApproach.TabIndex = 18
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.TBnins)
        Me.Panel2.Controls.Add(Me.TBnd)
        Me.Panel2.Controls.Add(Me.TBnp2)
        Me.Panel2.Controls.Add(Me.TBnp1s)
        Me.Panel2.Controls.Add(Me.TBnp1)
        Me.Panel2.Controls.Add(Me.TBdins)
        Me.Panel2.Controls.Add(Me.TBdd)
        Me.Panel2.Controls.Add(Me.TBdp2)
        Me.Panel2.Controls.Add(Me.TBdp1s)
        Me.Panel2.Controls.Add(Me.TBdp1)
        Me.Panel2.Controls.Add(Me.ButInst)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.ButDual)
        Me.Panel2.Controls.Add(Me.ButP2)
        Me.Panel2.Controls.Add(Me.ButP1s)
        Me.Panel2.Controls.Add(Me.ButP1)
        Me.HelpProvider.SetHelpKeyword(Me.Panel2, "netlogbook_Form_Log_Entry.htm#Log_Entry_Panel2")
        Me.HelpProvider.SetHelpNavigator(Me.Panel2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Panel2.Location = New System.Drawing.Point(12, 156)
        Me.Panel2.Name = "Panel2"
        Me.HelpProvider.SetShowHelp(Me.Panel2, True)
        Me.Panel2.Size = New System.Drawing.Size(208, 180)
        Me.Panel2.TabIndex = 9
        '
        'TBnins
        '
        Me.TBnins.DecHM = False
        Me.TBnins.Enabled = False
        Me.TBnins.Location = New System.Drawing.Point(137, 138)
        Me.TBnins.Mins = CType(0, Long)
        Me.TBnins.Name = "TBnins"
        Me.TBnins.Size = New System.Drawing.Size(51, 26)
        Me.TBnins.TabIndex = 118
        Me.TBnins.TimeText = "00:00"
        '
        'TBnd
        '
        Me.TBnd.DecHM = False
        Me.TBnd.Enabled = False
        Me.TBnd.Location = New System.Drawing.Point(137, 111)
        Me.TBnd.Mins = CType(0, Long)
        Me.TBnd.Name = "TBnd"
        Me.TBnd.Size = New System.Drawing.Size(51, 26)
        Me.TBnd.TabIndex = 117
        Me.TBnd.TimeText = "00:00"
        '
        'TBnp2
        '
        Me.TBnp2.DecHM = False
        Me.TBnp2.Enabled = False
        Me.TBnp2.Location = New System.Drawing.Point(137, 84)
        Me.TBnp2.Mins = CType(0, Long)
        Me.TBnp2.Name = "TBnp2"
        Me.TBnp2.Size = New System.Drawing.Size(51, 26)
        Me.TBnp2.TabIndex = 116
        Me.TBnp2.TimeText = "00:00"
        '
        'TBnp1s
        '
        Me.TBnp1s.DecHM = False
        Me.TBnp1s.Enabled = False
        Me.TBnp1s.Location = New System.Drawing.Point(137, 57)
        Me.TBnp1s.Mins = CType(0, Long)
        Me.TBnp1s.Name = "TBnp1s"
        Me.TBnp1s.Size = New System.Drawing.Size(51, 26)
        Me.TBnp1s.TabIndex = 115
        Me.TBnp1s.TimeText = "00:00"
        '
        'TBnp1
        '
        Me.TBnp1.DecHM = False
        Me.TBnp1.Enabled = False
        Me.TBnp1.Location = New System.Drawing.Point(137, 30)
        Me.TBnp1.Mins = CType(0, Long)
        Me.TBnp1.Name = "TBnp1"
        Me.TBnp1.Size = New System.Drawing.Size(51, 26)
        Me.TBnp1.TabIndex = 114
        Me.TBnp1.TimeText = "00:00"
        '
        'TBdins
        '
        Me.TBdins.DecHM = False
        Me.TBdins.Enabled = False
        Me.TBdins.Location = New System.Drawing.Point(80, 138)
        Me.TBdins.Mins = CType(0, Long)
        Me.TBdins.Name = "TBdins"
        Me.TBdins.Size = New System.Drawing.Size(51, 26)
        Me.TBdins.TabIndex = 113
        Me.TBdins.TimeText = "00:00"
        '
        'TBdd
        '
        Me.TBdd.DecHM = False
        Me.TBdd.Enabled = False
        Me.TBdd.Location = New System.Drawing.Point(80, 111)
        Me.TBdd.Mins = CType(0, Long)
        Me.TBdd.Name = "TBdd"
        Me.TBdd.Size = New System.Drawing.Size(51, 26)
        Me.TBdd.TabIndex = 112
        Me.TBdd.TimeText = "00:00"
        '
        'TBdp2
        '
        Me.TBdp2.DecHM = False
        Me.TBdp2.Enabled = False
        Me.TBdp2.Location = New System.Drawing.Point(80, 84)
        Me.TBdp2.Mins = CType(0, Long)
        Me.TBdp2.Name = "TBdp2"
        Me.TBdp2.Size = New System.Drawing.Size(51, 26)
        Me.TBdp2.TabIndex = 111
        Me.TBdp2.TimeText = "00:00"
        '
        'TBdp1s
        '
        Me.TBdp1s.DecHM = False
        Me.TBdp1s.Enabled = False
        Me.TBdp1s.Location = New System.Drawing.Point(80, 57)
        Me.TBdp1s.Mins = CType(0, Long)
        Me.TBdp1s.Name = "TBdp1s"
        Me.TBdp1s.Size = New System.Drawing.Size(51, 26)
        Me.TBdp1s.TabIndex = 110
        Me.TBdp1s.TimeText = "00:00"
        '
        'TBdp1
        '
        Me.TBdp1.DecHM = False
        Me.TBdp1.Enabled = False
        Me.TBdp1.Location = New System.Drawing.Point(80, 30)
        Me.TBdp1.Mins = CType(0, Long)
        Me.TBdp1.Name = "TBdp1"
        Me.TBdp1.Size = New System.Drawing.Size(51, 26)
        Me.TBdp1.TabIndex = 109
        Me.TBdp1.TimeText = "00:00"
        '
        'ButInst
        '
        Me.ButInst.Enabled = False
        Me.HelpProvider.SetHelpKeyword(Me.ButInst, "netlogbook_Form_Log_Entry.htm#Log_Entry_ButInst")
        Me.HelpProvider.SetHelpNavigator(Me.ButInst, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButInst.Location = New System.Drawing.Point(4, 144)
        Me.ButInst.Name = "ButInst"
        Me.HelpProvider.SetShowHelp(Me.ButInst, True)
        Me.ButInst.Size = New System.Drawing.Size(64, 20)
        Me.ButInst.TabIndex = 4
        Me.ButInst.Text = "Instrutor"
        '
        'Label10
        '
        Me.HelpProvider.SetHelpKeyword(Me.Label10, "netlogbook_Form_Log_Entry.htm#Log_Entry_Label10")
        Me.HelpProvider.SetHelpNavigator(Me.Label10, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label10.Location = New System.Drawing.Point(148, 4)
        Me.Label10.Name = "Label10"
        Me.HelpProvider.SetShowHelp(Me.Label10, True)
        Me.Label10.Size = New System.Drawing.Size(44, 20)
        Me.Label10.TabIndex = 108
        Me.Label10.Text = "Night"
        '
        'Label9
        '
        Me.HelpProvider.SetHelpKeyword(Me.Label9, "netlogbook_Form_Log_Entry.htm#Log_Entry_Label9")
        Me.HelpProvider.SetHelpNavigator(Me.Label9, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label9.Location = New System.Drawing.Point(87, 5)
        Me.Label9.Name = "Label9"
        Me.HelpProvider.SetShowHelp(Me.Label9, True)
        Me.Label9.Size = New System.Drawing.Size(44, 20)
        Me.Label9.TabIndex = 107
        Me.Label9.Text = "Day"
        '
        'ButDual
        '
        Me.ButDual.Enabled = False
        Me.HelpProvider.SetHelpKeyword(Me.ButDual, "netlogbook_Form_Log_Entry.htm#Log_Entry_ButDual")
        Me.HelpProvider.SetHelpNavigator(Me.ButDual, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButDual.Location = New System.Drawing.Point(4, 117)
        Me.ButDual.Name = "ButDual"
        Me.HelpProvider.SetShowHelp(Me.ButDual, True)
        Me.ButDual.Size = New System.Drawing.Size(64, 20)
        Me.ButDual.TabIndex = 3
        Me.ButDual.Text = "PUT/Dual"
        '
        'ButP2
        '
        Me.ButP2.Enabled = False
        Me.HelpProvider.SetHelpKeyword(Me.ButP2, "netlogbook_Form_Log_Entry.htm#Log_Entry_ButP2")
        Me.HelpProvider.SetHelpNavigator(Me.ButP2, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButP2.Location = New System.Drawing.Point(4, 90)
        Me.ButP2.Name = "ButP2"
        Me.HelpProvider.SetShowHelp(Me.ButP2, True)
        Me.ButP2.Size = New System.Drawing.Size(64, 20)
        Me.ButP2.TabIndex = 2
        Me.ButP2.Text = "P2"
        '
        'ButP1s
        '
        Me.ButP1s.Enabled = False
        Me.HelpProvider.SetHelpKeyword(Me.ButP1s, "netlogbook_Form_Log_Entry.htm#Log_Entry_ButP1s")
        Me.HelpProvider.SetHelpNavigator(Me.ButP1s, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButP1s.Location = New System.Drawing.Point(4, 63)
        Me.ButP1s.Name = "ButP1s"
        Me.HelpProvider.SetShowHelp(Me.ButP1s, True)
        Me.ButP1s.Size = New System.Drawing.Size(64, 20)
        Me.ButP1s.TabIndex = 1
        Me.ButP1s.Text = "PICUS"
        '
        'ButP1
        '
        Me.ButP1.Enabled = False
        Me.HelpProvider.SetHelpKeyword(Me.ButP1, "netlogbook_Form_Log_Entry.htm#Log_Entry_ButP1")
        Me.HelpProvider.SetHelpNavigator(Me.ButP1, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButP1.Location = New System.Drawing.Point(4, 36)
        Me.ButP1.Name = "ButP1"
        Me.HelpProvider.SetShowHelp(Me.ButP1, True)
        Me.ButP1.Size = New System.Drawing.Size(64, 20)
        Me.ButP1.TabIndex = 0
        Me.ButP1.Text = "PIC"
        '
        'LabGCdist
        '
        Me.LabGCdist.AutoSize = True
        Me.LabGCdist.ForeColor = System.Drawing.Color.Green
        Me.HelpProvider.SetHelpKeyword(Me.LabGCdist, "netlogbook_Form_Log_Entry.htm#Log_Entry_LabGCdist")
        Me.HelpProvider.SetHelpNavigator(Me.LabGCdist, System.Windows.Forms.HelpNavigator.Topic)
        Me.LabGCdist.Location = New System.Drawing.Point(90, 131)
        Me.LabGCdist.Name = "LabGCdist"
        Me.HelpProvider.SetShowHelp(Me.LabGCdist, True)
        Me.LabGCdist.Size = New System.Drawing.Size(0, 13)
        Me.LabGCdist.TabIndex = 107
        Me.LabGCdist.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Timer1
        '
        Me.Timer1.Interval = 2
        '
        'ButHandling
        '
        Me.ButHandling.Enabled = False
        Me.HelpProvider.SetHelpKeyword(Me.ButHandling, "netlogbook_Form_Log_Entry.htm#Log_Entry_ButHandling")
        Me.HelpProvider.SetHelpNavigator(Me.ButHandling, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButHandling.Location = New System.Drawing.Point(228, 272)
        Me.ButHandling.Name = "ButHandling"
        Me.HelpProvider.SetShowHelp(Me.ButHandling, True)
        Me.ButHandling.Size = New System.Drawing.Size(68, 24)
        Me.ButHandling.TabIndex = 13
        Me.ButHandling.Text = "Handling"
        '
        'TBatd
        '
        Me.TBatd.CustomFormat = "HH:mm"
        Me.TBatd.Enabled = False
        Me.TBatd.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.HelpProvider.SetHelpKeyword(Me.TBatd, "netlogbook_Form_Log_Entry.htm#Log_Entry_TBatd")
        Me.HelpProvider.SetHelpNavigator(Me.TBatd, System.Windows.Forms.HelpNavigator.Topic)
        Me.TBatd.Location = New System.Drawing.Point(515, 108)
        Me.TBatd.Name = "TBatd"
        Me.HelpProvider.SetShowHelp(Me.TBatd, True)
        Me.TBatd.ShowUpDown = True
        Me.TBatd.Size = New System.Drawing.Size(55, 20)
        Me.TBatd.TabIndex = 6
        Me.TBatd.Value = New Date(2010, 7, 24, 0, 0, 0, 0)
        '
        'TBata
        '
        Me.TBata.CustomFormat = "HH:mm"
        Me.TBata.Enabled = False
        Me.TBata.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.HelpProvider.SetHelpKeyword(Me.TBata, "netlogbook_Form_Log_Entry.htm#Log_Entry_TBata")
        Me.HelpProvider.SetHelpNavigator(Me.TBata, System.Windows.Forms.HelpNavigator.Topic)
        Me.TBata.Location = New System.Drawing.Point(591, 108)
        Me.TBata.Name = "TBata"
        Me.HelpProvider.SetShowHelp(Me.TBata, True)
        Me.TBata.ShowUpDown = True
        Me.TBata.Size = New System.Drawing.Size(55, 20)
        Me.TBata.TabIndex = 8
        Me.TBata.Value = New Date(2010, 7, 24, 0, 0, 0, 0)
        '
        'HelpProvider
        '
        Me.HelpProvider.HelpNamespace = "Swift-E-Logbook.chm"
        '
        'LabNight1
        '
        Me.LabNight1.BackColor = System.Drawing.SystemColors.Control
        Me.LabNight1.ForeColor = System.Drawing.Color.Green
        Me.HelpProvider.SetHelpKeyword(Me.LabNight1, "netlogbook_Form_Log_Entry.htm#Log_Entry_LabNight")
        Me.HelpProvider.SetHelpNavigator(Me.LabNight1, System.Windows.Forms.HelpNavigator.Topic)
        Me.LabNight1.Location = New System.Drawing.Point(591, 184)
        Me.LabNight1.Name = "LabNight1"
        Me.HelpProvider.SetShowHelp(Me.LabNight1, True)
        Me.LabNight1.Size = New System.Drawing.Size(40, 16)
        Me.LabNight1.TabIndex = 113
        Me.LabNight1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabDay1
        '
        Me.LabDay1.BackColor = System.Drawing.SystemColors.Control
        Me.LabDay1.ForeColor = System.Drawing.Color.Green
        Me.HelpProvider.SetHelpKeyword(Me.LabDay1, "netlogbook_Form_Log_Entry.htm#Log_Entry_LabDay")
        Me.HelpProvider.SetHelpNavigator(Me.LabDay1, System.Windows.Forms.HelpNavigator.Topic)
        Me.LabDay1.Location = New System.Drawing.Point(591, 160)
        Me.LabDay1.Name = "LabDay1"
        Me.HelpProvider.SetShowHelp(Me.LabDay1, True)
        Me.LabDay1.Size = New System.Drawing.Size(40, 16)
        Me.LabDay1.TabIndex = 112
        Me.LabDay1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabTBS1
        '
        Me.LabTBS1.BackColor = System.Drawing.SystemColors.Control
        Me.LabTBS1.ForeColor = System.Drawing.Color.Green
        Me.HelpProvider.SetHelpKeyword(Me.LabTBS1, "netlogbook_Form_Log_Entry.htm#Log_Entry_LabTBS")
        Me.HelpProvider.SetHelpNavigator(Me.LabTBS1, System.Windows.Forms.HelpNavigator.Topic)
        Me.LabTBS1.Location = New System.Drawing.Point(591, 136)
        Me.LabTBS1.Name = "LabTBS1"
        Me.HelpProvider.SetShowHelp(Me.LabTBS1, True)
        Me.LabTBS1.Size = New System.Drawing.Size(40, 16)
        Me.LabTBS1.TabIndex = 111
        Me.LabTBS1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ButCapt
        '
        Me.HelpProvider.SetHelpKeyword(Me.ButCapt, "netlogbook_Form_Log_Entry.htm#Log_Entry_ButTo")
        Me.HelpProvider.SetHelpNavigator(Me.ButCapt, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButCapt.Image = CType(resources.GetObject("ButCapt.Image"), System.Drawing.Image)
        Me.ButCapt.Location = New System.Drawing.Point(432, 6)
        Me.ButCapt.Name = "ButCapt"
        Me.HelpProvider.SetShowHelp(Me.ButCapt, True)
        Me.ButCapt.Size = New System.Drawing.Size(24, 24)
        Me.ButCapt.TabIndex = 114
        '
        'ButCo
        '
        Me.HelpProvider.SetHelpKeyword(Me.ButCo, "netlogbook_Form_Log_Entry.htm#Log_Entry_ButTo")
        Me.HelpProvider.SetHelpNavigator(Me.ButCo, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButCo.Image = CType(resources.GetObject("ButCo.Image"), System.Drawing.Image)
        Me.ButCo.Location = New System.Drawing.Point(620, 6)
        Me.ButCo.Name = "ButCo"
        Me.HelpProvider.SetShowHelp(Me.ButCo, True)
        Me.ButCo.Size = New System.Drawing.Size(24, 24)
        Me.ButCo.TabIndex = 115
        '
        'DsLogEntry1
        '
        Me.DsLogEntry1.DataSetName = "NewDataSet"
        '
        'TBifr
        '
        Me.TBifr.DecHM = False
        Me.TBifr.Enabled = False
        Me.TBifr.Location = New System.Drawing.Point(300, 178)
        Me.TBifr.Mins = CType(0, Long)
        Me.TBifr.Name = "TBifr"
        Me.TBifr.Size = New System.Drawing.Size(51, 26)
        Me.TBifr.TabIndex = 10
        Me.TBifr.TimeText = "00:00"
        '
        'TBnav
        '
        Me.TBnav.DecHM = False
        Me.TBnav.Enabled = False
        Me.TBnav.Location = New System.Drawing.Point(300, 207)
        Me.TBnav.Mins = CType(0, Long)
        Me.TBnav.Name = "TBnav"
        Me.TBnav.Size = New System.Drawing.Size(51, 26)
        Me.TBnav.TabIndex = 11
        Me.TBnav.TimeText = "00:00"
        '
        'TBother
        '
        Me.TBother.DecHM = False
        Me.TBother.Enabled = False
        Me.TBother.Location = New System.Drawing.Point(300, 236)
        Me.TBother.Mins = CType(0, Long)
        Me.TBother.Name = "TBother"
        Me.TBother.Size = New System.Drawing.Size(51, 25)
        Me.TBother.TabIndex = 12
        Me.TBother.TimeText = "00:00"
        '
        'Log_Entry
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(654, 408)
        Me.Controls.Add(Me.ButCo)
        Me.Controls.Add(Me.ButCapt)
        Me.Controls.Add(Me.LabNight1)
        Me.Controls.Add(Me.LabDay1)
        Me.Controls.Add(Me.LabTBS1)
        Me.Controls.Add(Me.TBother)
        Me.Controls.Add(Me.TBnav)
        Me.Controls.Add(Me.TBifr)
        Me.Controls.Add(Me.TBata)
        Me.Controls.Add(Me.TBatd)
        Me.Controls.Add(Me.ButHandling)
        Me.Controls.Add(Me.LabGCdist)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.CBApproach)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.TxtTOn)
        Me.Controls.Add(Me.TxtTOd)
        Me.Controls.Add(Me.TxtLn)
        Me.Controls.Add(Me.TxtLd)
        Me.Controls.Add(Me.TxtRemarks)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtTo)
        Me.Controls.Add(Me.TxtFrom)
        Me.Controls.Add(Me.TxtP2)
        Me.Controls.Add(Me.TxtCaptain)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.LabNight)
        Me.Controls.Add(Me.LabDay)
        Me.Controls.Add(Me.LabTBS)
        Me.Controls.Add(Me.ButClose)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ButGoto)
        Me.Controls.Add(Me.ButCancel)
        Me.Controls.Add(Me.ButUpdate)
        Me.Controls.Add(Me.ButEdit)
        Me.Controls.Add(Me.ButDelete)
        Me.Controls.Add(Me.ButAdd)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.ButLocal)
        Me.Controls.Add(Me.ButSwap)
        Me.Controls.Add(Me.ButFrom)
        Me.Controls.Add(Me.ButTo)
        Me.Controls.Add(Me.ButAircraft)
        Me.Controls.Add(Me.CBregistration)
        Me.Controls.Add(Me.DTPdate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider.SetHelpKeyword(Me, "netlogbook_Form_Log_Entry.htm")
        Me.HelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Log_Entry"
        Me.HelpProvider.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Logbook Entry"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.DsLogEntry1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
