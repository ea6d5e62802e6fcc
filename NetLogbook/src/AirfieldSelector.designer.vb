<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AirfieldSelector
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

    Friend WithEvents ButAdd As System.Windows.Forms.Button

    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents TrackBarZoom As System.Windows.Forms.TrackBar
    Friend WithEvents ButHideMap As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AirfieldSelector))
        Me.Txt = New System.Windows.Forms.TextBox
        Me.RadName = New System.Windows.Forms.RadioButton
        Me.RadICAO = New System.Windows.Forms.RadioButton
        Me.RadIATA = New System.Windows.Forms.RadioButton
        Me.ButOK = New System.Windows.Forms.Button
        Me.ButCancel = New System.Windows.Forms.Button
        Me.ButPrevious = New System.Windows.Forms.Button
        Me.ButNext = New System.Windows.Forms.Button
        Me.LabName = New System.Windows.Forms.Label
        Me.LabICAO = New System.Windows.Forms.Label
        Me.LabIATA = New System.Windows.Forms.Label
        Me.LabCountry = New System.Windows.Forms.Label
        Me.RadFAA = New System.Windows.Forms.RadioButton
        Me.LabFAA = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.ButEdit = New System.Windows.Forms.Button
        Me.LabSname = New System.Windows.Forms.Label
        Me.HelpProvider = New System.Windows.Forms.HelpProvider
        Me.ButAdd = New System.Windows.Forms.Button
        Me.Lon = New Longitude.Longitude
        Me.Lat = New Latitude.Latitude
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser
        Me.TrackBarZoom = New System.Windows.Forms.TrackBar
        Me.ButHideMap = New System.Windows.Forms.Button
        Me.PicFlag = New System.Windows.Forms.PictureBox
        CType(Me.TrackBarZoom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicFlag, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Txt
        '
        Me.HelpProvider.SetHelpKeyword(Me.Txt, "NetLogbook_Form_AfldSelector.htm#AirfieldSelector_Type")
        Me.HelpProvider.SetHelpNavigator(Me.Txt, System.Windows.Forms.HelpNavigator.Topic)
        Me.Txt.Location = New System.Drawing.Point(16, 20)
        Me.Txt.Name = "Txt"
        Me.HelpProvider.SetShowHelp(Me.Txt, True)
        Me.Txt.Size = New System.Drawing.Size(172, 20)
        Me.Txt.TabIndex = 0
        '
        'RadName
        '
        Me.RadName.BackColor = System.Drawing.Color.Transparent
        Me.RadName.Checked = True
        Me.RadName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HelpProvider.SetHelpKeyword(Me.RadName, "NetLogbook_Form_AfldSelector.htm#AirfieldSelector_Type")
        Me.HelpProvider.SetHelpNavigator(Me.RadName, System.Windows.Forms.HelpNavigator.Topic)
        Me.RadName.Location = New System.Drawing.Point(252, 20)
        Me.RadName.Name = "RadName"
        Me.HelpProvider.SetShowHelp(Me.RadName, True)
        Me.RadName.Size = New System.Drawing.Size(76, 24)
        Me.RadName.TabIndex = 1
        Me.RadName.TabStop = True
        Me.RadName.Text = "Name"
        Me.RadName.UseVisualStyleBackColor = False
        '
        'RadICAO
        '
        Me.RadICAO.BackColor = System.Drawing.Color.Transparent
        Me.RadICAO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HelpProvider.SetHelpKeyword(Me.RadICAO, "NetLogbook_Form_AfldSelector.htm#AirfieldSelector_Type")
        Me.HelpProvider.SetHelpNavigator(Me.RadICAO, System.Windows.Forms.HelpNavigator.Topic)
        Me.RadICAO.Location = New System.Drawing.Point(252, 48)
        Me.RadICAO.Name = "RadICAO"
        Me.HelpProvider.SetShowHelp(Me.RadICAO, True)
        Me.RadICAO.Size = New System.Drawing.Size(76, 24)
        Me.RadICAO.TabIndex = 2
        Me.RadICAO.Text = "ICAO"
        Me.RadICAO.UseVisualStyleBackColor = False
        '
        'RadIATA
        '
        Me.RadIATA.BackColor = System.Drawing.Color.Transparent
        Me.RadIATA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HelpProvider.SetHelpKeyword(Me.RadIATA, "NetLogbook_Form_AfldSelector.htm#AirfieldSelector_Type")
        Me.HelpProvider.SetHelpNavigator(Me.RadIATA, System.Windows.Forms.HelpNavigator.Topic)
        Me.RadIATA.Location = New System.Drawing.Point(252, 76)
        Me.RadIATA.Name = "RadIATA"
        Me.HelpProvider.SetShowHelp(Me.RadIATA, True)
        Me.RadIATA.Size = New System.Drawing.Size(76, 24)
        Me.RadIATA.TabIndex = 3
        Me.RadIATA.Text = "IATA"
        Me.RadIATA.UseVisualStyleBackColor = False
        '
        'ButOK
        '
        Me.ButOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.HelpProvider.SetHelpKeyword(Me.ButOK, "NetLogbook_Form_AfldSelector.htm#AirfieldSelector_ButOK")
        Me.HelpProvider.SetHelpNavigator(Me.ButOK, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButOK.Location = New System.Drawing.Point(252, 300)
        Me.ButOK.Name = "ButOK"
        Me.HelpProvider.SetShowHelp(Me.ButOK, True)
        Me.ButOK.Size = New System.Drawing.Size(80, 28)
        Me.ButOK.TabIndex = 4
        Me.ButOK.Text = "OK"
        '
        'ButCancel
        '
        Me.ButCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.HelpProvider.SetHelpKeyword(Me.ButCancel, "NetLogbook_Form_AfldSelector.htm#AirfieldSelector_ButCancel")
        Me.HelpProvider.SetHelpNavigator(Me.ButCancel, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButCancel.Location = New System.Drawing.Point(252, 264)
        Me.ButCancel.Name = "ButCancel"
        Me.HelpProvider.SetShowHelp(Me.ButCancel, True)
        Me.ButCancel.Size = New System.Drawing.Size(80, 28)
        Me.ButCancel.TabIndex = 5
        Me.ButCancel.Text = "Cancel"
        '
        'ButPrevious
        '
        Me.ButPrevious.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.HelpProvider.SetHelpKeyword(Me.ButPrevious, "NetLogbook_Form_AfldSelector.htm#AirfieldSelector_ButPrevious")
        Me.HelpProvider.SetHelpNavigator(Me.ButPrevious, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButPrevious.Location = New System.Drawing.Point(12, 300)
        Me.ButPrevious.Name = "ButPrevious"
        Me.HelpProvider.SetShowHelp(Me.ButPrevious, True)
        Me.ButPrevious.Size = New System.Drawing.Size(80, 28)
        Me.ButPrevious.TabIndex = 6
        Me.ButPrevious.Text = "&Previous"
        '
        'ButNext
        '
        Me.ButNext.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.HelpProvider.SetHelpKeyword(Me.ButNext, "NetLogbook_Form_AfldSelector.htm#AirfieldSelector_ButNext")
        Me.HelpProvider.SetHelpNavigator(Me.ButNext, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButNext.Location = New System.Drawing.Point(100, 300)
        Me.ButNext.Name = "ButNext"
        Me.HelpProvider.SetShowHelp(Me.ButNext, True)
        Me.ButNext.Size = New System.Drawing.Size(80, 28)
        Me.ButNext.TabIndex = 7
        Me.ButNext.Text = "&Next"
        '
        'LabName
        '
        Me.LabName.AutoSize = True
        Me.LabName.BackColor = System.Drawing.Color.Transparent
        Me.LabName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabName.Location = New System.Drawing.Point(16, 48)
        Me.LabName.Name = "LabName"
        Me.LabName.Size = New System.Drawing.Size(0, 13)
        Me.LabName.TabIndex = 8
        '
        'LabICAO
        '
        Me.LabICAO.BackColor = System.Drawing.Color.Transparent
        Me.LabICAO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabICAO.Location = New System.Drawing.Point(24, 204)
        Me.LabICAO.Name = "LabICAO"
        Me.LabICAO.Size = New System.Drawing.Size(68, 16)
        Me.LabICAO.TabIndex = 9
        '
        'LabIATA
        '
        Me.LabIATA.BackColor = System.Drawing.Color.Transparent
        Me.LabIATA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabIATA.Location = New System.Drawing.Point(100, 204)
        Me.LabIATA.Name = "LabIATA"
        Me.LabIATA.Size = New System.Drawing.Size(72, 16)
        Me.LabIATA.TabIndex = 10
        '
        'LabCountry
        '
        Me.LabCountry.BackColor = System.Drawing.Color.Transparent
        Me.LabCountry.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabCountry.Location = New System.Drawing.Point(24, 236)
        Me.LabCountry.Name = "LabCountry"
        Me.LabCountry.Size = New System.Drawing.Size(188, 16)
        Me.LabCountry.TabIndex = 13
        '
        'RadFAA
        '
        Me.RadFAA.BackColor = System.Drawing.Color.Transparent
        Me.RadFAA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HelpProvider.SetHelpKeyword(Me.RadFAA, "NetLogbook_Form_AfldSelector.htm#AirfieldSelector_Type")
        Me.HelpProvider.SetHelpNavigator(Me.RadFAA, System.Windows.Forms.HelpNavigator.Topic)
        Me.RadFAA.Location = New System.Drawing.Point(252, 104)
        Me.RadFAA.Name = "RadFAA"
        Me.HelpProvider.SetShowHelp(Me.RadFAA, True)
        Me.RadFAA.Size = New System.Drawing.Size(76, 24)
        Me.RadFAA.TabIndex = 14
        Me.RadFAA.Text = "FAA"
        Me.RadFAA.UseVisualStyleBackColor = False
        '
        'LabFAA
        '
        Me.LabFAA.BackColor = System.Drawing.Color.Transparent
        Me.LabFAA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabFAA.Location = New System.Drawing.Point(180, 204)
        Me.LabFAA.Name = "LabFAA"
        Me.LabFAA.Size = New System.Drawing.Size(72, 16)
        Me.LabFAA.TabIndex = 15
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(180, 176)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 16)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "FAA"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(100, 176)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 16)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "IATA"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(24, 176)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 16)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "ICAO"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ButEdit
        '
        Me.ButEdit.Enabled = False
        Me.ButEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.HelpProvider.SetHelpKeyword(Me.ButEdit, "NetLogbook_Form_AfldSelector.htm#AirfieldSelector_ButEdit")
        Me.HelpProvider.SetHelpNavigator(Me.ButEdit, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButEdit.Location = New System.Drawing.Point(12, 264)
        Me.ButEdit.Name = "ButEdit"
        Me.HelpProvider.SetShowHelp(Me.ButEdit, True)
        Me.ButEdit.Size = New System.Drawing.Size(80, 28)
        Me.ButEdit.TabIndex = 19
        Me.ButEdit.Text = "Edit"
        '
        'LabSname
        '
        Me.LabSname.AutoSize = True
        Me.LabSname.BackColor = System.Drawing.Color.Transparent
        Me.LabSname.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabSname.Location = New System.Drawing.Point(16, 76)
        Me.LabSname.Name = "LabSname"
        Me.LabSname.Size = New System.Drawing.Size(0, 13)
        Me.LabSname.TabIndex = 22
        '
        'HelpProvider
        '
        Me.HelpProvider.HelpNamespace = "Swift-E-Logbook.chm"
        '
        'ButAdd
        '
        Me.ButAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.HelpProvider.SetHelpKeyword(Me.ButAdd, "NetLogbook_Form_AfldSelector.htm#AirfieldSelector_ButAdd")
        Me.HelpProvider.SetHelpNavigator(Me.ButAdd, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButAdd.Location = New System.Drawing.Point(100, 264)
        Me.ButAdd.Name = "ButAdd"
        Me.HelpProvider.SetShowHelp(Me.ButAdd, True)
        Me.ButAdd.Size = New System.Drawing.Size(80, 28)
        Me.ButAdd.TabIndex = 33
        Me.ButAdd.Text = "Add"
        '
        'Lon
        '
        Me.Lon.Degrees = 0
        Me.Lon.Enabled = False
        Me.HelpProvider.SetHelpKeyword(Me.Lon, "NetLogbook_Form_AfldSelector.htm#AirfieldSelector_Lon")
        Me.HelpProvider.SetHelpNavigator(Me.Lon, System.Windows.Forms.HelpNavigator.Topic)
        Me.Lon.Location = New System.Drawing.Point(12, 136)
        Me.Lon.LongText = "E0000000"
        Me.Lon.masked = "E000° 0000'"
        Me.Lon.Name = "Lon"
        Me.HelpProvider.SetShowHelp(Me.Lon, True)
        Me.Lon.Size = New System.Drawing.Size(164, 36)
        Me.Lon.TabIndex = 32
        Me.Lon.WGS84 = "E0000000"
        '
        'Lat
        '
        Me.Lat.Degrees = 0
        Me.Lat.Enabled = False
        Me.HelpProvider.SetHelpKeyword(Me.Lat, "NetLogbook_Form_AfldSelector.htm#AirfieldSelector_Lat")
        Me.HelpProvider.SetHelpNavigator(Me.Lat, System.Windows.Forms.HelpNavigator.Topic)
        Me.Lat.LatText = "N000000"
        Me.Lat.Location = New System.Drawing.Point(12, 100)
        Me.Lat.masked = "N00° 0000'"
        Me.Lat.Name = "Lat"
        Me.HelpProvider.SetShowHelp(Me.Lat, True)
        Me.Lat.Size = New System.Drawing.Size(164, 36)
        Me.Lat.TabIndex = 31
        Me.Lat.WGS84 = "N000000"
        '
        'WebBrowser1
        '
        Me.WebBrowser1.AllowWebBrowserDrop = False
        Me.WebBrowser1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.WebBrowser1.CausesValidation = False
        Me.HelpProvider.SetHelpKeyword(Me.WebBrowser1, "NetLogbook_Form_AfldSelector.htm#AirfieldSelector_Map")
        Me.HelpProvider.SetHelpNavigator(Me.WebBrowser1, System.Windows.Forms.HelpNavigator.Topic)
        Me.WebBrowser1.Location = New System.Drawing.Point(382, 2)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.ScrollBarsEnabled = False
        Me.HelpProvider.SetShowHelp(Me.WebBrowser1, True)
        Me.WebBrowser1.Size = New System.Drawing.Size(360, 300)
        Me.WebBrowser1.TabIndex = 34
        Me.WebBrowser1.Visible = False
        Me.WebBrowser1.WebBrowserShortcutsEnabled = False
        '
        'TrackBarZoom
        '
        Me.TrackBarZoom.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HelpProvider.SetHelpKeyword(Me.TrackBarZoom, "NetLogbook_Form_AfldSelector.htm#AirfieldSelector_Zoom")
        Me.HelpProvider.SetHelpNavigator(Me.TrackBarZoom, System.Windows.Forms.HelpNavigator.Topic)
        Me.TrackBarZoom.LargeChange = 1
        Me.TrackBarZoom.Location = New System.Drawing.Point(382, 308)
        Me.TrackBarZoom.Maximum = 18
        Me.TrackBarZoom.Minimum = 1
        Me.TrackBarZoom.Name = "TrackBarZoom"
        Me.HelpProvider.SetShowHelp(Me.TrackBarZoom, True)
        Me.TrackBarZoom.Size = New System.Drawing.Size(360, 42)
        Me.TrackBarZoom.TabIndex = 35
        Me.TrackBarZoom.Value = 14
        '
        'ButHideMap
        '
        Me.ButHideMap.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider.SetHelpKeyword(Me.ButHideMap, "NetLogbook_Form_AfldSelector.htm#AirfieldSelector_Show_Map")
        Me.HelpProvider.SetHelpNavigator(Me.ButHideMap, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButHideMap.Location = New System.Drawing.Point(334, 136)
        Me.ButHideMap.Name = "ButHideMap"
        Me.HelpProvider.SetShowHelp(Me.ButHideMap, True)
        Me.ButHideMap.Size = New System.Drawing.Size(38, 30)
        Me.ButHideMap.TabIndex = 36
        Me.ButHideMap.Text = "<<"
        Me.ButHideMap.UseVisualStyleBackColor = True
        '
        'PicFlag
        '
        Me.PicFlag.Location = New System.Drawing.Point(252, 176)
        Me.PicFlag.Name = "PicFlag"
        Me.PicFlag.Size = New System.Drawing.Size(48, 48)
        Me.PicFlag.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicFlag.TabIndex = 37
        Me.PicFlag.TabStop = False
        '
        'AirfieldSelector
        '
        Me.AcceptButton = Me.ButOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.ButCancel
        Me.ClientSize = New System.Drawing.Size(743, 337)
        Me.Controls.Add(Me.PicFlag)
        Me.Controls.Add(Me.ButHideMap)
        Me.Controls.Add(Me.TrackBarZoom)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Controls.Add(Me.ButAdd)
        Me.Controls.Add(Me.Lon)
        Me.Controls.Add(Me.Lat)
        Me.Controls.Add(Me.LabSname)
        Me.Controls.Add(Me.ButEdit)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.LabFAA)
        Me.Controls.Add(Me.RadFAA)
        Me.Controls.Add(Me.LabCountry)
        Me.Controls.Add(Me.LabIATA)
        Me.Controls.Add(Me.LabICAO)
        Me.Controls.Add(Me.LabName)
        Me.Controls.Add(Me.ButNext)
        Me.Controls.Add(Me.ButPrevious)
        Me.Controls.Add(Me.ButCancel)
        Me.Controls.Add(Me.ButOK)
        Me.Controls.Add(Me.RadIATA)
        Me.Controls.Add(Me.RadICAO)
        Me.Controls.Add(Me.RadName)
        Me.Controls.Add(Me.Txt)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider.SetHelpKeyword(Me, "netlogbook_Form_AfldSelector.htm")
        Me.HelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AirfieldSelector"
        Me.HelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Airfield Search"
        CType(Me.TrackBarZoom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicFlag, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider

    Friend WithEvents PicFlag As System.Windows.Forms.PictureBox
    Friend WithEvents Txt As System.Windows.Forms.TextBox
    Friend WithEvents ButOK As System.Windows.Forms.Button
    Friend WithEvents ButCancel As System.Windows.Forms.Button
    Friend WithEvents ButPrevious As System.Windows.Forms.Button
    Friend WithEvents ButNext As System.Windows.Forms.Button
    Friend WithEvents LabName As System.Windows.Forms.Label
    Friend WithEvents LabICAO As System.Windows.Forms.Label
    Friend WithEvents LabIATA As System.Windows.Forms.Label
    Friend WithEvents LabCountry As System.Windows.Forms.Label
    Friend WithEvents RadName As System.Windows.Forms.RadioButton
    Friend WithEvents RadICAO As System.Windows.Forms.RadioButton
    Friend WithEvents RadIATA As System.Windows.Forms.RadioButton
    Friend WithEvents RadFAA As System.Windows.Forms.RadioButton
    Friend WithEvents LabFAA As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ButEdit As System.Windows.Forms.Button
    Friend WithEvents LabSname As System.Windows.Forms.Label
    Friend WithEvents Lon As Longitude.Longitude
    Friend WithEvents Lat As Latitude.Latitude
End Class
