Imports System.Reflection
Imports System.Windows.Forms
Imports NetLogbook
Imports Xunit

' Family-A screens, through their own code. No licence is stored, so every test runs what an
' unlicensed user can run.
Public Class FamilyATests
    Private Shared ReadOnly Settings As NetLogbook.My.MySettings = NetLogbook.My.MySettings.GetInstance()

    Private Shared Function Key(form As Form, text As String) As Button
        Return form.Controls.OfType(Of Button)().First(Function(b) b.Text = text)
    End Function

    <Fact>
    Public Sub CalculatorComputesChainsAndFunctions()
        Using calc As New CalculatorForm()
            calc.Show()
            Dim display As TextBox = calc.Controls.OfType(Of TextBox)().Single()
            ' 12 + 30 * 2 = works left to right, as the keys are pressed.
            For Each k In {"1", "2", "+", "3", "0", "*", "2", "="}
                Key(calc, k).PerformClick()
            Next
            Assert.Equal("84", display.Text)
            ' A function applies to the shown value; C clears it.
            Key(calc, "sqrt").PerformClick()
            Assert.StartsWith("9.16", display.Text)
            Key(calc, "C").PerformClick()
            For Each k In {"1", ".", "5", "/", "0", ".", "5", "="}
                Key(calc, k).PerformClick()
            Next
            Assert.Equal("3", display.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ActivationRefusesAKeyAndStoresNothing()
        Dim before As Integer = Settings.UserLicenses.Count
        Using activation As New ActivationForm()
            activation.Show()
            activation.UserNameBox.Text = "Pilot"
            activation.LicenseKeyBox.Text = "AAAA-BBBB"
            activation.ValidateButton.PerformClick()
        End Using
        Assert.Equal(before, Settings.UserLicenses.Count)
        Assert.Equal(0, AppHelpers.GetLicenseLevel())
    End Sub

    <Fact>
    Public Sub PrintSetupSavesTheTypedMargins()
        ' With no printer installed, Load stops at the paper list, so the boxes are typed in here.
        Using setup As New PrintSetupDialog()
            setup.Show()
            setup.LeftMarginBox.Text = "12"
            setup.BottomMarginBox.Text = "9"
            setup.OkButton.PerformClick()
        End Using
        Assert.Equal(12, Settings.PMarginLeft)
        Assert.Equal(9, Settings.PMarginBottom)
    End Sub

    <Fact>
    Public Sub ErrorReportTextIsOneLineWithTheException()
        Using report As New ErrorReportForm()
            Try
                Throw New InvalidOperationException("wheels up")
            Catch ex As Exception
                report.ReportedException = ex
            End Try
            Dim body As String = CStr(GetType(ErrorReportForm).GetMethod("MakeExceptionBody", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(report, Nothing))
            Assert.Contains("wheels up", body)
            Assert.DoesNotContain(Environment.NewLine, body)
        End Using
    End Sub

    <Fact>
    Public Sub DateFormatDialogReturnsTheChosenOrTypedFormat()
        Using dialog As New DateFormatDialog()
            dialog.Show()
            dialog.CB_FormatSelector.SelectedIndex = 3
            dialog.BTN_OK.PerformClick()
            Assert.Equal("dd/MM/yyyy HH:mm", dialog.GetSelectedFormat())
        End Using
        Using dialog As New DateFormatDialog()
            dialog.Show()
            ' The last item is the custom entry, which opens the free-text box.
            dialog.CB_FormatSelector.SelectedIndex = dialog.CB_FormatSelector.Items.Count - 1
            Assert.True(dialog.TB_new_format.Visible)
            dialog.TB_new_format.Text = "yyyy-MM-dd"
            Assert.Equal(Date.Now.ToString("yyyy-MM-dd"), dialog.LB_Output.Text)
            dialog.BTN_OK.PerformClick()
            Assert.Equal("yyyy-MM-dd", dialog.GetSelectedFormat())
        End Using
    End Sub

    <Fact>
    Public Sub SunTimesTakesThePlacePickedInTheAirfieldDialog()
        ' The sunrise and sunset texts come from a hidden format string, so they stay empty here;
        ' the place handed back by the picker is what this form can show.
        Using sun As New SunTimesForm()
            sun.Show()
            AppHelpers.RiseLabel = "EGLL"
            AppHelpers.Latitude = 51.4775
            AppHelpers.Longitude = -0.4614
            sun.UpdateTimer.Enabled = True
            GetType(SunTimesForm).GetMethod("TimerSunRise_Tick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(sun, New Object() {Nothing, EventArgs.Empty})
            Assert.False(sun.UpdateTimer.Enabled)
            Assert.Equal(51.4775, sun.LatitudeInput.Degrees, 3)
            Assert.Equal(-0.4614, sun.LongitudeInput.Degrees, 3)
            Assert.Equal("Sunrise: EGLL", sun.Text)
            ' "RecDesign" (the picker closed without a choice) stops the polling and moves nothing.
            AppHelpers.RiseLabel = "RecDesign"
            AppHelpers.Latitude = 10
            sun.UpdateTimer.Enabled = True
            GetType(SunTimesForm).GetMethod("TimerSunRise_Tick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(sun, New Object() {Nothing, EventArgs.Empty})
            Assert.False(sun.UpdateTimer.Enabled)
            Assert.Equal(51.4775, sun.LatitudeInput.Degrees, 3)
        End Using
    End Sub
End Class
