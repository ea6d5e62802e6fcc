<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SunTimesForm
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

    Friend WithEvents DateCaption As System.Windows.Forms.Label
    Friend WithEvents LocationCaption As System.Windows.Forms.Label
    Friend WithEvents OfficialRadio As System.Windows.Forms.RadioButton
    Friend WithEvents CivilRadio As System.Windows.Forms.RadioButton
    Friend WithEvents NauticalRadio As System.Windows.Forms.RadioButton
    Friend WithEvents LatitudeCaption As System.Windows.Forms.Label
    Friend WithEvents LongitudeCaption As System.Windows.Forms.Label
    Friend WithEvents SunriseCaption As System.Windows.Forms.Label
    Friend WithEvents SunsetCaption As System.Windows.Forms.Label
    Friend Shadows WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents ComputeButton As System.Windows.Forms.Button
    Friend WithEvents DetailsButton As System.Windows.Forms.Button
    Friend WithEvents DatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents UpdateTimer As System.Windows.Forms.Timer
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents SunriseLabel As System.Windows.Forms.Label
    Friend WithEvents SunsetLabel As System.Windows.Forms.Label
    Friend WithEvents NoonLabel As System.Windows.Forms.Label
    Friend WithEvents DayLengthLabel As System.Windows.Forms.Label
    Friend WithEvents LatitudeInput As Latitude.Latitude
    Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents LongitudeInput As Longitude.Longitude

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SunTimesForm))
        Me.DatePicker = New System.Windows.Forms.DateTimePicker()
        Me.DateCaption = New System.Windows.Forms.Label()
        Me.LocationCaption = New System.Windows.Forms.Label()
        Me.OfficialRadio = New System.Windows.Forms.RadioButton()
        Me.CivilRadio = New System.Windows.Forms.RadioButton()
        Me.NauticalRadio = New System.Windows.Forms.RadioButton()
        Me.CancelButton = New System.Windows.Forms.Button()
        Me.ComputeButton = New System.Windows.Forms.Button()
        Me.LatitudeCaption = New System.Windows.Forms.Label()
        Me.LongitudeCaption = New System.Windows.Forms.Label()
        Me.SunriseCaption = New System.Windows.Forms.Label()
        Me.SunsetCaption = New System.Windows.Forms.Label()
        Me.DetailsButton = New System.Windows.Forms.Button()
        Me.UpdateTimer = New System.Windows.Forms.Timer(Me.components)
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.SunriseLabel = New System.Windows.Forms.Label()
        Me.SunsetLabel = New System.Windows.Forms.Label()
        Me.NoonLabel = New System.Windows.Forms.Label()
        Me.DayLengthLabel = New System.Windows.Forms.Label()
        Me.LatitudeInput = New Latitude.Latitude()
        Me.LongitudeInput = New Longitude.Longitude()
        Me.HelpProvider = New System.Windows.Forms.HelpProvider()
        Me.SuspendLayout()
        '
        'DatePicker
        '
        Me.DatePicker.CustomFormat = "dd MMM yyyy"
        Me.DatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.HelpProvider.SetHelpKeyword(Me.DatePicker, "SunTimes_Date")
        Me.HelpProvider.SetHelpNavigator(Me.DatePicker, System.Windows.Forms.HelpNavigator.Topic)
        Me.DatePicker.Location = New System.Drawing.Point(88, 16)
        Me.DatePicker.MinDate = New Date(1903, 12, 17, 0, 0, 0, 0)
        Me.DatePicker.Name = "DatePicker"
        Me.HelpProvider.SetShowHelp(Me.DatePicker, True)
        Me.DatePicker.Size = New System.Drawing.Size(128, 20)
        Me.DatePicker.TabIndex = 0
        '
        'DateCaption
        '
        Me.DateCaption.BackColor = System.Drawing.Color.Transparent
        Me.DateCaption.ForeColor = System.Drawing.Color.White
        Me.HelpProvider.SetHelpKeyword(Me.DateCaption, "SunTimes_DateCaption")
        Me.HelpProvider.SetHelpNavigator(Me.DateCaption, System.Windows.Forms.HelpNavigator.Topic)
        Me.DateCaption.Location = New System.Drawing.Point(24, 12)
        Me.DateCaption.Name = "DateCaption"
        Me.HelpProvider.SetShowHelp(Me.DateCaption, True)
        Me.DateCaption.Size = New System.Drawing.Size(48, 20)
        Me.DateCaption.TabIndex = 1
        Me.DateCaption.Text = "Date:"
        Me.DateCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LocationCaption
        '
        Me.LocationCaption.BackColor = System.Drawing.Color.Transparent
        Me.LocationCaption.ForeColor = System.Drawing.Color.White
        Me.HelpProvider.SetHelpKeyword(Me.LocationCaption, "SunTimes_LocationCaption")
        Me.HelpProvider.SetHelpNavigator(Me.LocationCaption, System.Windows.Forms.HelpNavigator.Topic)
        Me.LocationCaption.Location = New System.Drawing.Point(24, 56)
        Me.LocationCaption.Name = "LocationCaption"
        Me.HelpProvider.SetShowHelp(Me.LocationCaption, True)
        Me.LocationCaption.Size = New System.Drawing.Size(48, 20)
        Me.LocationCaption.TabIndex = 2
        Me.LocationCaption.Text = "Position:"
        Me.LocationCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'OfficialRadio
        '
        Me.OfficialRadio.BackColor = System.Drawing.Color.Transparent
        Me.OfficialRadio.Checked = True
        Me.OfficialRadio.ForeColor = System.Drawing.Color.White
        Me.HelpProvider.SetHelpKeyword(Me.OfficialRadio, "SunTimes_Zenith96")
        Me.HelpProvider.SetHelpNavigator(Me.OfficialRadio, System.Windows.Forms.HelpNavigator.Topic)
        Me.OfficialRadio.Location = New System.Drawing.Point(360, 20)
        Me.OfficialRadio.Name = "OfficialRadio"
        Me.HelpProvider.SetShowHelp(Me.OfficialRadio, True)
        Me.OfficialRadio.Size = New System.Drawing.Size(132, 16)
        Me.OfficialRadio.TabIndex = 4
        Me.OfficialRadio.TabStop = True
        Me.OfficialRadio.Text = "Zenith 96°"
        Me.OfficialRadio.UseVisualStyleBackColor = False
        '
        'CivilRadio
        '
        Me.CivilRadio.BackColor = System.Drawing.Color.Transparent
        Me.CivilRadio.ForeColor = System.Drawing.Color.White
        Me.HelpProvider.SetHelpKeyword(Me.CivilRadio, "SunTimes_Zenith102")
        Me.HelpProvider.SetHelpNavigator(Me.CivilRadio, System.Windows.Forms.HelpNavigator.Topic)
        Me.CivilRadio.Location = New System.Drawing.Point(360, 46)
        Me.CivilRadio.Name = "CivilRadio"
        Me.HelpProvider.SetShowHelp(Me.CivilRadio, True)
        Me.CivilRadio.Size = New System.Drawing.Size(132, 16)
        Me.CivilRadio.TabIndex = 5
        Me.CivilRadio.Text = "Zenith 102°"
        Me.CivilRadio.UseVisualStyleBackColor = False
        '
        'NauticalRadio
        '
        Me.NauticalRadio.BackColor = System.Drawing.Color.Transparent
        Me.NauticalRadio.ForeColor = System.Drawing.Color.White
        Me.HelpProvider.SetHelpKeyword(Me.NauticalRadio, "SunTimes_Zenith108")
        Me.HelpProvider.SetHelpNavigator(Me.NauticalRadio, System.Windows.Forms.HelpNavigator.Topic)
        Me.NauticalRadio.Location = New System.Drawing.Point(360, 72)
        Me.NauticalRadio.Name = "NauticalRadio"
        Me.HelpProvider.SetShowHelp(Me.NauticalRadio, True)
        Me.NauticalRadio.Size = New System.Drawing.Size(132, 16)
        Me.NauticalRadio.TabIndex = 6
        Me.NauticalRadio.Text = "Zenith 108°"
        Me.NauticalRadio.UseVisualStyleBackColor = False
        '
        'CancelButton
        '
        Me.CancelButton.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.HelpProvider.SetHelpKeyword(Me.CancelButton, "SunTimes_Cancel")
        Me.HelpProvider.SetHelpNavigator(Me.CancelButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.CancelButton.Location = New System.Drawing.Point(416, 156)
        Me.CancelButton.Name = "CancelButton"
        Me.HelpProvider.SetShowHelp(Me.CancelButton, True)
        Me.CancelButton.Size = New System.Drawing.Size(72, 28)
        Me.CancelButton.TabIndex = 7
        Me.CancelButton.Text = "Cancel"
        Me.CancelButton.UseVisualStyleBackColor = False
        '
        'ComputeButton
        '
        Me.ComputeButton.BackColor = System.Drawing.SystemColors.ControlLight
        Me.HelpProvider.SetHelpKeyword(Me.ComputeButton, "SunTimes_Compute")
        Me.HelpProvider.SetHelpNavigator(Me.ComputeButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.ComputeButton.Location = New System.Drawing.Point(416, 192)
        Me.ComputeButton.Name = "ComputeButton"
        Me.HelpProvider.SetShowHelp(Me.ComputeButton, True)
        Me.ComputeButton.Size = New System.Drawing.Size(72, 28)
        Me.ComputeButton.TabIndex = 8
        Me.ComputeButton.Text = "Calculate"
        Me.ComputeButton.UseVisualStyleBackColor = False
        '
        'LatitudeCaption
        '
        Me.LatitudeCaption.BackColor = System.Drawing.Color.Transparent
        Me.LatitudeCaption.ForeColor = System.Drawing.Color.White
        Me.HelpProvider.SetHelpKeyword(Me.LatitudeCaption, "SunTimes_SunriseCaption")
        Me.HelpProvider.SetHelpNavigator(Me.LatitudeCaption, System.Windows.Forms.HelpNavigator.Topic)
        Me.LatitudeCaption.Location = New System.Drawing.Point(40, 164)
        Me.LatitudeCaption.Name = "LatitudeCaption"
        Me.HelpProvider.SetShowHelp(Me.LatitudeCaption, True)
        Me.LatitudeCaption.Size = New System.Drawing.Size(76, 20)
        Me.LatitudeCaption.TabIndex = 9
        Me.LatitudeCaption.Text = "Sunrise:"
        Me.LatitudeCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LongitudeCaption
        '
        Me.LongitudeCaption.BackColor = System.Drawing.Color.Transparent
        Me.LongitudeCaption.ForeColor = System.Drawing.Color.White
        Me.HelpProvider.SetHelpKeyword(Me.LongitudeCaption, "SunTimes_SunsetCaption")
        Me.HelpProvider.SetHelpNavigator(Me.LongitudeCaption, System.Windows.Forms.HelpNavigator.Topic)
        Me.LongitudeCaption.Location = New System.Drawing.Point(40, 196)
        Me.LongitudeCaption.Name = "LongitudeCaption"
        Me.HelpProvider.SetShowHelp(Me.LongitudeCaption, True)
        Me.LongitudeCaption.Size = New System.Drawing.Size(68, 20)
        Me.LongitudeCaption.TabIndex = 10
        Me.LongitudeCaption.Text = "Sunset:"
        Me.LongitudeCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SunriseCaption
        '
        Me.SunriseCaption.BackColor = System.Drawing.Color.Transparent
        Me.SunriseCaption.ForeColor = System.Drawing.Color.White
        Me.HelpProvider.SetHelpKeyword(Me.SunriseCaption, "SunTimes_TwilightStartCaption")
        Me.HelpProvider.SetHelpNavigator(Me.SunriseCaption, System.Windows.Forms.HelpNavigator.Topic)
        Me.SunriseCaption.Location = New System.Drawing.Point(220, 164)
        Me.SunriseCaption.Name = "SunriseCaption"
        Me.HelpProvider.SetShowHelp(Me.SunriseCaption, True)
        Me.SunriseCaption.Size = New System.Drawing.Size(112, 20)
        Me.SunriseCaption.TabIndex = 11
        Me.SunriseCaption.Text = "Twilight begins:"
        Me.SunriseCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SunsetCaption
        '
        Me.SunsetCaption.BackColor = System.Drawing.Color.Transparent
        Me.SunsetCaption.ForeColor = System.Drawing.Color.White
        Me.HelpProvider.SetHelpKeyword(Me.SunsetCaption, "SunTimes_TwilightEndCaption")
        Me.HelpProvider.SetHelpNavigator(Me.SunsetCaption, System.Windows.Forms.HelpNavigator.Topic)
        Me.SunsetCaption.Location = New System.Drawing.Point(220, 196)
        Me.SunsetCaption.Name = "SunsetCaption"
        Me.HelpProvider.SetShowHelp(Me.SunsetCaption, True)
        Me.SunsetCaption.Size = New System.Drawing.Size(108, 20)
        Me.SunsetCaption.TabIndex = 12
        Me.SunsetCaption.Text = "Twilight ends:"
        Me.SunsetCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DetailsButton
        '
        Me.DetailsButton.BackColor = System.Drawing.Color.Transparent
        Me.DetailsButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.DetailsButton.ForeColor = System.Drawing.Color.Transparent
        Me.HelpProvider.SetHelpKeyword(Me.DetailsButton, "SunTimes_Details")
        Me.HelpProvider.SetHelpNavigator(Me.DetailsButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.DetailsButton.Image = CType(resources.GetObject("DetailsButton.Image"), System.Drawing.Image)
        Me.DetailsButton.Location = New System.Drawing.Point(28, 84)
        Me.DetailsButton.Name = "DetailsButton"
        Me.HelpProvider.SetShowHelp(Me.DetailsButton, True)
        Me.DetailsButton.Size = New System.Drawing.Size(32, 32)
        Me.DetailsButton.TabIndex = 15
        Me.DetailsButton.UseVisualStyleBackColor = False
        '
        'UpdateTimer
        '
        Me.UpdateTimer.Enabled = True
        Me.UpdateTimer.Interval = 1000
        '
        'StatusLabel
        '
        Me.StatusLabel.BackColor = System.Drawing.Color.Transparent
        Me.StatusLabel.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider.SetHelpKeyword(Me.StatusLabel, "SunTimes_Status")
        Me.HelpProvider.SetHelpNavigator(Me.StatusLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.StatusLabel.Location = New System.Drawing.Point(104, 132)
        Me.StatusLabel.Name = "StatusLabel"
        Me.HelpProvider.SetShowHelp(Me.StatusLabel, True)
        Me.StatusLabel.Size = New System.Drawing.Size(248, 16)
        Me.StatusLabel.TabIndex = 24
        '
        'SunriseLabel
        '
        Me.SunriseLabel.BackColor = System.Drawing.Color.Transparent
        Me.SunriseLabel.ForeColor = System.Drawing.Color.White
        Me.HelpProvider.SetHelpKeyword(Me.SunriseLabel, "SunTimes_Sunrise")
        Me.HelpProvider.SetHelpNavigator(Me.SunriseLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.SunriseLabel.Location = New System.Drawing.Point(120, 164)
        Me.SunriseLabel.Name = "SunriseLabel"
        Me.HelpProvider.SetShowHelp(Me.SunriseLabel, True)
        Me.SunriseLabel.Size = New System.Drawing.Size(36, 20)
        Me.SunriseLabel.TabIndex = 25
        Me.SunriseLabel.Text = "N/A"
        Me.SunriseLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SunsetLabel
        '
        Me.SunsetLabel.BackColor = System.Drawing.Color.Transparent
        Me.SunsetLabel.ForeColor = System.Drawing.Color.White
        Me.HelpProvider.SetHelpKeyword(Me.SunsetLabel, "SunTimes_Sunset")
        Me.HelpProvider.SetHelpNavigator(Me.SunsetLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.SunsetLabel.Location = New System.Drawing.Point(120, 196)
        Me.SunsetLabel.Name = "SunsetLabel"
        Me.HelpProvider.SetShowHelp(Me.SunsetLabel, True)
        Me.SunsetLabel.Size = New System.Drawing.Size(36, 20)
        Me.SunsetLabel.TabIndex = 26
        Me.SunsetLabel.Text = "N/A"
        Me.SunsetLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NoonLabel
        '
        Me.NoonLabel.BackColor = System.Drawing.Color.Transparent
        Me.NoonLabel.ForeColor = System.Drawing.Color.White
        Me.HelpProvider.SetHelpKeyword(Me.NoonLabel, "SunTimes_TwilightEnd")
        Me.HelpProvider.SetHelpNavigator(Me.NoonLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.NoonLabel.Location = New System.Drawing.Point(320, 196)
        Me.NoonLabel.Name = "NoonLabel"
        Me.HelpProvider.SetShowHelp(Me.NoonLabel, True)
        Me.NoonLabel.Size = New System.Drawing.Size(36, 20)
        Me.NoonLabel.TabIndex = 28
        Me.NoonLabel.Text = "N/A"
        Me.NoonLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DayLengthLabel
        '
        Me.DayLengthLabel.BackColor = System.Drawing.Color.Transparent
        Me.DayLengthLabel.ForeColor = System.Drawing.Color.White
        Me.HelpProvider.SetHelpKeyword(Me.DayLengthLabel, "SunTimes_TwilightStart")
        Me.HelpProvider.SetHelpNavigator(Me.DayLengthLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.DayLengthLabel.Location = New System.Drawing.Point(320, 164)
        Me.DayLengthLabel.Name = "DayLengthLabel"
        Me.HelpProvider.SetShowHelp(Me.DayLengthLabel, True)
        Me.DayLengthLabel.Size = New System.Drawing.Size(36, 20)
        Me.DayLengthLabel.TabIndex = 27
        Me.DayLengthLabel.Text = "N/A"
        Me.DayLengthLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LatitudeInput
        '
        Me.LatitudeInput.Degrees = 90.0R
        Me.HelpProvider.SetHelpKeyword(Me.LatitudeInput, "SunTimes_Latitude")
        Me.HelpProvider.SetHelpNavigator(Me.LatitudeInput, System.Windows.Forms.HelpNavigator.Topic)
        Me.LatitudeInput.LatText = "N 90°00.000"
        Me.LatitudeInput.Location = New System.Drawing.Point(84, 44)
        Me.LatitudeInput.Masked = "L 00°00.000"
        Me.LatitudeInput.Name = "LatitudeInput"
        Me.HelpProvider.SetShowHelp(Me.LatitudeInput, True)
        Me.LatitudeInput.Size = New System.Drawing.Size(164, 36)
        Me.LatitudeInput.TabIndex = 29
        Me.LatitudeInput.WGS84 = "N 90°00.000"
        '
        'LongitudeInput
        '
        Me.LongitudeInput.Degrees = 0.0R
        Me.HelpProvider.SetHelpKeyword(Me.LongitudeInput, "SunTimes_Longitude")
        Me.HelpProvider.SetHelpNavigator(Me.LongitudeInput, System.Windows.Forms.HelpNavigator.Topic)
        Me.LongitudeInput.Location = New System.Drawing.Point(84, 76)
        Me.LongitudeInput.LongText = "E 000°00.000"
        Me.LongitudeInput.Masked = "L 000°00.000"
        Me.LongitudeInput.Name = "LongitudeInput"
        Me.HelpProvider.SetShowHelp(Me.LongitudeInput, True)
        Me.LongitudeInput.Size = New System.Drawing.Size(164, 36)
        Me.LongitudeInput.TabIndex = 30
        Me.LongitudeInput.WGS84 = "E 000°00.000"
        '
        'HelpProvider
        '
        Me.HelpProvider.HelpNamespace = "Help.chm"
        '
        'SunTimesForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(524, 235)
        Me.Controls.Add(Me.LongitudeInput)
        Me.Controls.Add(Me.LatitudeInput)
        Me.Controls.Add(Me.NoonLabel)
        Me.Controls.Add(Me.DayLengthLabel)
        Me.Controls.Add(Me.SunsetLabel)
        Me.Controls.Add(Me.SunriseLabel)
        Me.Controls.Add(Me.StatusLabel)
        Me.Controls.Add(Me.DetailsButton)
        Me.Controls.Add(Me.SunsetCaption)
        Me.Controls.Add(Me.SunriseCaption)
        Me.Controls.Add(Me.LongitudeCaption)
        Me.Controls.Add(Me.LatitudeCaption)
        Me.Controls.Add(Me.ComputeButton)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.NauticalRadio)
        Me.Controls.Add(Me.CivilRadio)
        Me.Controls.Add(Me.OfficialRadio)
        Me.Controls.Add(Me.LocationCaption)
        Me.Controls.Add(Me.DateCaption)
        Me.Controls.Add(Me.DatePicker)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider.SetHelpKeyword(Me, "SunTimes")
        Me.HelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SunTimesForm"
        Me.HelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Sunrise"
        Me.ResumeLayout(False)

    End Sub
End Class
