''' <summary>
''' Shows sun event times for a chosen date and position, recomputing whenever the date, the radio
''' choice or the coordinates change. All of the calculation happens in one handler, which calls
''' AppHelpers.CalculateSunEventTime twice with the radio-chosen zenith and twice with bottomZ.
''' Every other path reaches it through ComputeButton.PerformClick. A position can also come from
''' EditDialog, which the form polls through UpdateTimer by watching the shared
''' AppHelpers.PickedAirfield value.
''' </summary>
Public NotInheritable Class SunTimesForm

#Region "Declarations"
    ''' <summary>
    ''' Zenith for the sunrise and sunset labels; unlike the day-length and noon pair, it does not
    ''' follow the radio buttons.
    ''' </summary>
    Private ReadOnly bottomZ As Double = 90.83333
#End Region

    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        Me.Close()
    End Sub

    Private Sub DetailsButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DetailsButton.Click
        ' Clearing the shared value first lets the timer tell a fresh pick from an old one; the
        ' dialog is modeless, so the timer polls for its result.
        AppHelpers.PickedAirfield = String.Empty
        Dim newMap As New EditDialog
        newMap.Show()
        UpdateTimer.Enabled = True
    End Sub

    Private Sub OfficialRadio_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OfficialRadio.CheckedChanged, CivilRadio.CheckedChanged, NauticalRadio.CheckedChanged, ComputeButton.Click, DatePicker.ValueChanged
        ' A failing statement is skipped, so the labels it would have set keep their previous
        ' text.
        On Error Resume Next
        Me.StatusLabel.Text = String.Empty
        Dim localZ As Double
        ' If no radio is checked, localZ stays 0 and is passed as is.
        Select Case True
            Case Me.OfficialRadio.Checked : localZ = 96
            Case Me.CivilRadio.Checked : localZ = 102
            Case Me.NauticalRadio.Checked : localZ = 108
        End Select
        ' The final Boolean picks which result comes back: True fills DayLengthLabel and False
        ' fills NoonLabel.
        Dim presentDayA As String = AppHelpers.CalculateSunEventTime(CDate(Me.DatePicker.Value).Day, _
                                           CDate(Me.DatePicker.Value).Month, _
                                           CDate(Me.DatePicker.Value).Year, _
                                           Me.LatitudeInput.Degrees, _
                                           Me.LongitudeInput.Degrees, _
                                           localZ, True)
        Me.DayLengthLabel.Text = presentDayA
        Me.NoonLabel.Text = AppHelpers.CalculateSunEventTime(CDate(Me.DatePicker.Value).Day, _
                                  CDate(Me.DatePicker.Value).Month, _
                                  CDate(Me.DatePicker.Value).Year, _
                                  Me.LatitudeInput.Degrees, _
                                  Me.LongitudeInput.Degrees, _
                                  localZ, False)
        ' The helper reports polar cases through the True result: "N/A" is shown as sun always up
        ' and "A" as sun always down, and either one blanks both labels.
        If presentDayA = "N/A" Then
            Me.DayLengthLabel.Text = "N/A"
            Me.NoonLabel.Text = "N/A"
            Me.StatusLabel.Text = "Present Day: Sun Always Up"
        End If
        If presentDayA = "A" Then
            Me.DayLengthLabel.Text = "N/A"
            Me.NoonLabel.Text = "N/A"
            Me.StatusLabel.Text = "Present Day: Sun Always Down"
        End If
        ' Official sunrise and sunset
        presentDayA = AppHelpers.CalculateSunEventTime(CDate(Me.DatePicker.Value).Day, _
                                CDate(Me.DatePicker.Value).Month, _
                                CDate(Me.DatePicker.Value).Year, _
                                Me.LatitudeInput.Degrees, _
                                Me.LongitudeInput.Degrees, _
                                bottomZ, True)
        Me.SunriseLabel.Text = presentDayA
        Me.SunsetLabel.Text = AppHelpers.CalculateSunEventTime(CDate(Me.DatePicker.Value).Day, _
                                 CDate(Me.DatePicker.Value).Month, _
                                 CDate(Me.DatePicker.Value).Year, _
                                 Me.LatitudeInput.Degrees, _
                                 Me.LongitudeInput.Degrees, _
                                 bottomZ, False)
        ' These checks run after the first pair's, so when both apply, this status text is the one
        ' left showing.
        If presentDayA = "N/A" Then
            Me.SunriseLabel.Text = "N/A"
            Me.SunsetLabel.Text = "N/A"
            Me.StatusLabel.Text = "Present Day: Sun Always Up"
        End If
        If presentDayA = "A" Then
            Me.SunriseLabel.Text = "N/A"
            Me.SunsetLabel.Text = "N/A"
            Me.StatusLabel.Text = "Present Day: Sun Always Down"
        End If
    End Sub

    Private Sub Sunflight_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Save form position for next time
        SettingsAccess.Settings.SunriseLocation = Me.Location
        ' Pairs with Load, which reads SunriseLocation back.
        SettingsAccess.Settings.Save()
    End Sub

    Private Sub SunFlight_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Get past Location
        Me.Location = SettingsAccess.Settings.SunriseLocation
        Me.DatePicker.Text = Format(Now, gc.DatePickerFormat)
        Me.LatitudeInput.Degrees = 50
        Me.LongitudeInput.Degrees = 0
        ' Fills every label using the default position 50, 0.
        Me.ComputeButton.PerformClick()
    End Sub

    Private Sub Sunflight_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LatitudeInput.Leave, LongitudeInput.Leave
        ' Location has changed; recalculate Sun data
        Me.ComputeButton.PerformClick()
        ' Drops any airfield name the timer put in the title, since the typed coordinates may no
        ' longer match it.
        Me.Text = "Sunrise"
    End Sub

    Private Sub TimerSunRise_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpdateTimer.Tick
        ' The "RecDesign" value stops polling without changing the coordinates; clearing it first
        ' makes the next check skip it.
        If AppHelpers.PickedAirfield = "RecDesign" Then
            AppHelpers.PickedAirfield = String.Empty
            Me.UpdateTimer.Enabled = False
        End If
        ' Any other non-empty value is a picked airfield, so its AppHelpers coordinates replace
        ' the inputs before recomputing.
        If AppHelpers.PickedAirfield <> String.Empty Then
            Me.UpdateTimer.Enabled = False
            Me.LatitudeInput.Degrees = AppHelpers.Latitude
            Me.LongitudeInput.Degrees = AppHelpers.Longitude
            Me.Text = "Sunrise: " & AppHelpers.PickedAirfield
            Me.ComputeButton.PerformClick()
        End If
    End Sub

End Class
