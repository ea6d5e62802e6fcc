''' <summary>
''' Calculates sunrise, sunset and twilight times for a chosen date and position and shows them in
''' paired labels. The calculation handler runs on the button, on each radio button change, on date
''' changes, on leaving the position fields and after load. Picking an airfield opens a selector and
''' starts a timer that polls the shared gname, glat and glon until a name appears, or until "-1"
''' cancels. The form's screen position is saved on closing and restored on load.
''' </summary>
Public Class Sunrise
    Private Sub ButExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButExit.Click
        Me.Close()
    End Sub
    Private Sub ButPin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButPin.Click
        ' Cleared first so the timer does not act on a name left over from an earlier pick.
        gname = ""
        Dim launi As New AirfieldSelector
        launi.Show()
        Timer1.Enabled = True
    End Sub

    Private Sub ButCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButCalc.Click, RadioButton1.CheckedChanged, RadioButton2.CheckedChanged, RadioButton3.CheckedChanged, DTP1.ValueChanged
        ' Any failing call is skipped, so a label can keep its previous text.
        On Error Resume Next
        LabNote.Text = ""
        Dim zen As Double
        ' The checked radio button picks the zenith passed to sun for the twilight pair; with none
        ' checked, zen stays 0.
        If RadioButton1.Checked = True Then zen = 96
        If RadioButton2.Checked = True Then zen = 102
        If RadioButton3.Checked = True Then zen = 108
        Dim dat As String
        dat = sun(DTP1.Value.Day, DTP1.Value.Month, DTP1.Value.Year, Latitude1.Degrees, Longitude1.Degrees, zen, True)
        LabT3.Text = dat
        LabT4.Text = sun(DTP1.Value.Day, DTP1.Value.Month, DTP1.Value.Year, Latitude1.Degrees, Longitude1.Degrees, zen, False)
        If dat = "Light" Then LabT3.Text = "00:00" : LabT4.Text = "00:00" : LabNote.Text = "No Twilight - Always Light"
        If dat = "Dark" Then LabT3.Text = "00:00" : LabT4.Text = "00:00" : LabNote.Text = "No Twilight - Always Dark"
        ' The sunrise pair runs second, so when both pairs report Light or Dark, the sunrise note
        ' is the one left in LabNote.
        dat = sun(DTP1.Value.Day, DTP1.Value.Month, DTP1.Value.Year, Latitude1.Degrees, Longitude1.Degrees, 90.83333, True)
        LabT1.Text = dat
        LabT2.Text = sun(DTP1.Value.Day, DTP1.Value.Month, DTP1.Value.Year, Latitude1.Degrees, Longitude1.Degrees, 90.83333, False)
        If dat = "Light" Then LabT1.Text = "00:00" : LabT2.Text = "00:00" : LabNote.Text = "Always Light"
        If dat = "Dark" Then LabT1.Text = "00:00" : LabT2.Text = "00:00" : LabNote.Text = "Always Dark"
    End Sub
    Private Sub Sunrise_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        My.Settings.SunriseLocation = Me.Location
        My.Settings.Save()
    End Sub
    Private Sub Sunrise_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = My.Settings.SunriseLocation
        DTP1.Value = Now()
        Latitude1.Degrees = 50
        Longitude1.Degrees = 0
        ' Runs the calculation once, with the default position of latitude 50 and longitude 0.
        ButCalc.PerformClick()
    End Sub
    Private Sub LatLong_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Longitude1.Leave, Latitude1.Leave
        ButCalc.PerformClick()
        Me.Text = "Sunrise / Sunset"
    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' "-1" stops polling without changing the position.
        If gname = "-1" Then gname = "" : Timer1.Enabled = False
        If gname <> "" Then
            Timer1.Enabled = False
            Latitude1.Degrees = glat
            Longitude1.Degrees = glon
            Text = "Sunrise / Sunset" & " - " & gname
            ButCalc.PerformClick()
        End If
    End Sub
End Class
