<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Sunrise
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

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ButExit As System.Windows.Forms.Button
    Friend WithEvents ButCalc As System.Windows.Forms.Button
    Friend WithEvents ButPin As System.Windows.Forms.Button
    Friend WithEvents DTP1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents LabNote As System.Windows.Forms.Label
    Friend WithEvents LabT1 As System.Windows.Forms.Label
    Friend WithEvents LabT2 As System.Windows.Forms.Label
    Friend WithEvents LabT4 As System.Windows.Forms.Label
    Friend WithEvents LabT3 As System.Windows.Forms.Label
    Friend WithEvents Latitude1 As Latitude.Latitude
    Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents Longitude1 As Longitude.Longitude
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Sunrise))
        Me.DTP1 = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.ButExit = New System.Windows.Forms.Button()
        Me.ButCalc = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ButPin = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.LabNote = New System.Windows.Forms.Label()
        Me.LabT1 = New System.Windows.Forms.Label()
        Me.LabT2 = New System.Windows.Forms.Label()
        Me.LabT4 = New System.Windows.Forms.Label()
        Me.LabT3 = New System.Windows.Forms.Label()
        Me.Latitude1 = New Latitude.Latitude()
        Me.Longitude1 = New Longitude.Longitude()
        Me.HelpProvider = New System.Windows.Forms.HelpProvider()
        Me.SuspendLayout()
        '
        'DTP1
        '
        Me.DTP1.CustomFormat = "dd MMM yyyy"
        Me.DTP1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.HelpProvider.SetHelpKeyword(Me.DTP1, "netlogbook_Form_Sunrise.htm#Sunrise_DTP1")
        Me.HelpProvider.SetHelpNavigator(Me.DTP1, System.Windows.Forms.HelpNavigator.Topic)
        Me.DTP1.Location = New System.Drawing.Point(88, 16)
        Me.DTP1.MinDate = New Date(1903, 12, 17, 0, 0, 0, 0)
        Me.DTP1.Name = "DTP1"
        Me.HelpProvider.SetShowHelp(Me.DTP1, True)
        Me.DTP1.Size = New System.Drawing.Size(128, 20)
        Me.DTP1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.HelpProvider.SetHelpKeyword(Me.Label1, "netlogbook_Form_Sunrise.htm#Sunrise_Label1")
        Me.HelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(24, 12)
        Me.Label1.Name = "Label1"
        Me.HelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(48, 20)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Date"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.HelpProvider.SetHelpKeyword(Me.Label2, "netlogbook_Form_Sunrise.htm#Sunrise_Label2")
        Me.HelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(24, 56)
        Me.Label2.Name = "Label2"
        Me.HelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(48, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Position"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RadioButton1
        '
        Me.RadioButton1.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton1.Checked = True
        Me.RadioButton1.ForeColor = System.Drawing.Color.White
        Me.HelpProvider.SetHelpKeyword(Me.RadioButton1, "netlogbook_Form_Sunrise.htm#Sunrise_RadioButton1")
        Me.HelpProvider.SetHelpNavigator(Me.RadioButton1, System.Windows.Forms.HelpNavigator.Topic)
        Me.RadioButton1.Location = New System.Drawing.Point(360, 20)
        Me.RadioButton1.Name = "RadioButton1"
        Me.HelpProvider.SetShowHelp(Me.RadioButton1, True)
        Me.RadioButton1.Size = New System.Drawing.Size(132, 16)
        Me.RadioButton1.TabIndex = 4
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Civil Twilight"
        Me.RadioButton1.UseVisualStyleBackColor = False
        '
        'RadioButton2
        '
        Me.RadioButton2.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton2.ForeColor = System.Drawing.Color.White
        Me.HelpProvider.SetHelpKeyword(Me.RadioButton2, "netlogbook_Form_Sunrise.htm#Sunrise_RadioButton2")
        Me.HelpProvider.SetHelpNavigator(Me.RadioButton2, System.Windows.Forms.HelpNavigator.Topic)
        Me.RadioButton2.Location = New System.Drawing.Point(360, 46)
        Me.RadioButton2.Name = "RadioButton2"
        Me.HelpProvider.SetShowHelp(Me.RadioButton2, True)
        Me.RadioButton2.Size = New System.Drawing.Size(132, 16)
        Me.RadioButton2.TabIndex = 5
        Me.RadioButton2.Text = "Nautical Twilight"
        Me.RadioButton2.UseVisualStyleBackColor = False
        '
        'RadioButton3
        '
        Me.RadioButton3.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton3.ForeColor = System.Drawing.Color.White
        Me.HelpProvider.SetHelpKeyword(Me.RadioButton3, "netlogbook_Form_Sunrise.htm#Sunrise_RadioButton3")
        Me.HelpProvider.SetHelpNavigator(Me.RadioButton3, System.Windows.Forms.HelpNavigator.Topic)
        Me.RadioButton3.Location = New System.Drawing.Point(360, 72)
        Me.RadioButton3.Name = "RadioButton3"
        Me.HelpProvider.SetShowHelp(Me.RadioButton3, True)
        Me.RadioButton3.Size = New System.Drawing.Size(132, 16)
        Me.RadioButton3.TabIndex = 6
        Me.RadioButton3.Text = "Astronomical Twilight"
        Me.RadioButton3.UseVisualStyleBackColor = False
        '
        'ButExit
        '
        Me.ButExit.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ButExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.HelpProvider.SetHelpKeyword(Me.ButExit, "netlogbook_Form_Sunrise.htm#Sunrise_ButExit")
        Me.HelpProvider.SetHelpNavigator(Me.ButExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButExit.Location = New System.Drawing.Point(416, 156)
        Me.ButExit.Name = "ButExit"
        Me.HelpProvider.SetShowHelp(Me.ButExit, True)
        Me.ButExit.Size = New System.Drawing.Size(72, 28)
        Me.ButExit.TabIndex = 7
        Me.ButExit.Text = "Close"
        Me.ButExit.UseVisualStyleBackColor = False
        '
        'ButCalc
        '
        Me.ButCalc.BackColor = System.Drawing.SystemColors.ControlLight
        Me.HelpProvider.SetHelpKeyword(Me.ButCalc, "netlogbook_Form_Sunrise.htm#Sunrise_ButCalc")
        Me.HelpProvider.SetHelpNavigator(Me.ButCalc, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButCalc.Location = New System.Drawing.Point(416, 192)
        Me.ButCalc.Name = "ButCalc"
        Me.HelpProvider.SetShowHelp(Me.ButCalc, True)
        Me.ButCalc.Size = New System.Drawing.Size(72, 28)
        Me.ButCalc.TabIndex = 8
        Me.ButCalc.Text = "&Calculate"
        Me.ButCalc.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.HelpProvider.SetHelpKeyword(Me.Label4, "netlogbook_Form_Sunrise.htm#Sunrise_Label4")
        Me.HelpProvider.SetHelpNavigator(Me.Label4, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label4.Location = New System.Drawing.Point(40, 164)
        Me.Label4.Name = "Label4"
        Me.HelpProvider.SetShowHelp(Me.Label4, True)
        Me.Label4.Size = New System.Drawing.Size(76, 20)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Sunrise UTC"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.HelpProvider.SetHelpKeyword(Me.Label5, "netlogbook_Form_Sunrise.htm#Sunrise_Label5")
        Me.HelpProvider.SetHelpNavigator(Me.Label5, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label5.Location = New System.Drawing.Point(40, 196)
        Me.Label5.Name = "Label5"
        Me.HelpProvider.SetShowHelp(Me.Label5, True)
        Me.Label5.Size = New System.Drawing.Size(68, 20)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Sunset UTC"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.HelpProvider.SetHelpKeyword(Me.Label6, "netlogbook_Form_Sunrise.htm#Sunrise_Label6")
        Me.HelpProvider.SetHelpNavigator(Me.Label6, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label6.Location = New System.Drawing.Point(220, 164)
        Me.Label6.Name = "Label6"
        Me.HelpProvider.SetShowHelp(Me.Label6, True)
        Me.Label6.Size = New System.Drawing.Size(112, 20)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Morning Twilight"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.HelpProvider.SetHelpKeyword(Me.Label7, "netlogbook_Form_Sunrise.htm#Sunrise_Label7")
        Me.HelpProvider.SetHelpNavigator(Me.Label7, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label7.Location = New System.Drawing.Point(220, 196)
        Me.Label7.Name = "Label7"
        Me.HelpProvider.SetShowHelp(Me.Label7, True)
        Me.Label7.Size = New System.Drawing.Size(108, 20)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Evening Twilight"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ButPin
        '
        Me.ButPin.BackColor = System.Drawing.Color.Transparent
        Me.ButPin.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButPin.ForeColor = System.Drawing.Color.Transparent
        Me.HelpProvider.SetHelpKeyword(Me.ButPin, "netlogbook_Form_Sunrise.htm#Sunrise_ButPin")
        Me.HelpProvider.SetHelpNavigator(Me.ButPin, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButPin.Image = CType(resources.GetObject("ButPin.Image"), System.Drawing.Image)
        Me.ButPin.Location = New System.Drawing.Point(28, 84)
        Me.ButPin.Name = "ButPin"
        Me.HelpProvider.SetShowHelp(Me.ButPin, True)
        Me.ButPin.Size = New System.Drawing.Size(32, 32)
        Me.ButPin.TabIndex = 15
        Me.ButPin.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'LabNote
        '
        Me.LabNote.BackColor = System.Drawing.Color.Transparent
        Me.LabNote.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider.SetHelpKeyword(Me.LabNote, "netlogbook_Form_Sunrise.htm#Sunrise_LabNote")
        Me.HelpProvider.SetHelpNavigator(Me.LabNote, System.Windows.Forms.HelpNavigator.Topic)
        Me.LabNote.Location = New System.Drawing.Point(104, 132)
        Me.LabNote.Name = "LabNote"
        Me.HelpProvider.SetShowHelp(Me.LabNote, True)
        Me.LabNote.Size = New System.Drawing.Size(248, 16)
        Me.LabNote.TabIndex = 24
        '
        'LabT1
        '
        Me.LabT1.BackColor = System.Drawing.Color.Transparent
        Me.LabT1.ForeColor = System.Drawing.Color.White
        Me.HelpProvider.SetHelpKeyword(Me.LabT1, "netlogbook_Form_Sunrise.htm#Sunrise_LabT1")
        Me.HelpProvider.SetHelpNavigator(Me.LabT1, System.Windows.Forms.HelpNavigator.Topic)
        Me.LabT1.Location = New System.Drawing.Point(120, 164)
        Me.LabT1.Name = "LabT1"
        Me.HelpProvider.SetShowHelp(Me.LabT1, True)
        Me.LabT1.Size = New System.Drawing.Size(36, 20)
        Me.LabT1.TabIndex = 25
        Me.LabT1.Text = "00:00"
        Me.LabT1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabT2
        '
        Me.LabT2.BackColor = System.Drawing.Color.Transparent
        Me.LabT2.ForeColor = System.Drawing.Color.White
        Me.HelpProvider.SetHelpKeyword(Me.LabT2, "netlogbook_Form_Sunrise.htm#Sunrise_LabT2")
        Me.HelpProvider.SetHelpNavigator(Me.LabT2, System.Windows.Forms.HelpNavigator.Topic)
        Me.LabT2.Location = New System.Drawing.Point(120, 196)
        Me.LabT2.Name = "LabT2"
        Me.HelpProvider.SetShowHelp(Me.LabT2, True)
        Me.LabT2.Size = New System.Drawing.Size(36, 20)
        Me.LabT2.TabIndex = 26
        Me.LabT2.Text = "00:00"
        Me.LabT2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabT4
        '
        Me.LabT4.BackColor = System.Drawing.Color.Transparent
        Me.LabT4.ForeColor = System.Drawing.Color.White
        Me.HelpProvider.SetHelpKeyword(Me.LabT4, "netlogbook_Form_Sunrise.htm#Sunrise_LabT4")
        Me.HelpProvider.SetHelpNavigator(Me.LabT4, System.Windows.Forms.HelpNavigator.Topic)
        Me.LabT4.Location = New System.Drawing.Point(320, 196)
        Me.LabT4.Name = "LabT4"
        Me.HelpProvider.SetShowHelp(Me.LabT4, True)
        Me.LabT4.Size = New System.Drawing.Size(36, 20)
        Me.LabT4.TabIndex = 28
        Me.LabT4.Text = "00:00"
        Me.LabT4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabT3
        '
        Me.LabT3.BackColor = System.Drawing.Color.Transparent
        Me.LabT3.ForeColor = System.Drawing.Color.White
        Me.HelpProvider.SetHelpKeyword(Me.LabT3, "netlogbook_Form_Sunrise.htm#Sunrise_LabT3")
        Me.HelpProvider.SetHelpNavigator(Me.LabT3, System.Windows.Forms.HelpNavigator.Topic)
        Me.LabT3.Location = New System.Drawing.Point(320, 164)
        Me.LabT3.Name = "LabT3"
        Me.HelpProvider.SetShowHelp(Me.LabT3, True)
        Me.LabT3.Size = New System.Drawing.Size(36, 20)
        Me.LabT3.TabIndex = 27
        Me.LabT3.Text = "00:00"
        Me.LabT3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Latitude1
        '
        Me.Latitude1.Degrees = 50.0R
        Me.HelpProvider.SetHelpKeyword(Me.Latitude1, "netlogbook_Form_Sunrise.htm#Sunrise_Latitude")
        Me.HelpProvider.SetHelpNavigator(Me.Latitude1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Latitude1.LatText = "N500000"
        Me.Latitude1.Location = New System.Drawing.Point(84, 44)
        Me.Latitude1.masked = "N50° 0000'"
        Me.Latitude1.Name = "Latitude1"
        Me.HelpProvider.SetShowHelp(Me.Latitude1, True)
        Me.Latitude1.Size = New System.Drawing.Size(164, 36)
        Me.Latitude1.TabIndex = 29
        Me.Latitude1.WGS84 = "N500000"
        '
        'Longitude1
        '
        Me.Longitude1.Degrees = 0.0R
        Me.HelpProvider.SetHelpKeyword(Me.Longitude1, "netlogbook_Form_Sunrise.htm#Sunrise_Longitude")
        Me.HelpProvider.SetHelpNavigator(Me.Longitude1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Longitude1.Location = New System.Drawing.Point(84, 76)
        Me.Longitude1.LongText = "E0000000"
        Me.Longitude1.masked = "E000° 0000'"
        Me.Longitude1.Name = "Longitude1"
        Me.HelpProvider.SetShowHelp(Me.Longitude1, True)
        Me.Longitude1.Size = New System.Drawing.Size(164, 36)
        Me.Longitude1.TabIndex = 30
        Me.Longitude1.WGS84 = "E0000000"
        '
        'HelpProvider
        '
        Me.HelpProvider.HelpNamespace = "Swift-E-Logbook.chm"
        '
        'Sunrise
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(524, 235)
        Me.Controls.Add(Me.Longitude1)
        Me.Controls.Add(Me.Latitude1)
        Me.Controls.Add(Me.LabT4)
        Me.Controls.Add(Me.LabT3)
        Me.Controls.Add(Me.LabT2)
        Me.Controls.Add(Me.LabT1)
        Me.Controls.Add(Me.LabNote)
        Me.Controls.Add(Me.ButPin)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ButCalc)
        Me.Controls.Add(Me.ButExit)
        Me.Controls.Add(Me.RadioButton3)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DTP1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider.SetHelpKeyword(Me, "netlogbook_Form_Sunrise.htm")
        Me.HelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Sunrise"
        Me.HelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Sunrise / Sunset"
        Me.ResumeLayout(False)

    End Sub

End Class
