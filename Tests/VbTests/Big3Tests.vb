Imports System.Windows.Forms
Imports NetLogbook
Imports Xunit

' TimeEntryForm and OptionsForm through their own code, with no licence stored (what an unlicensed
' user can run). DataExportForm has no test: its construction stops at a hidden type name (README).
Public Class Big3Tests
    Private Shared ReadOnly Settings As NetLogbook.My.MySettings = NetLogbook.My.SettingsAccess.Settings

    ' The flight screen without its Load and FormClosing, which stop at hidden type and member names.
    Private Shared Function NewFlightScreen() As TimeEntryForm
        Dim screen As New TimeEntryForm
        For Each joined In {("Load", GetType(EventHandler), "LoadFormData"), ("FormClosing", GetType(FormClosingEventHandler), "SaveSettingsOnClose")}
            GetType(Form).GetEvent(joined.Item1).RemoveEventHandler(screen, [Delegate].CreateDelegate(joined.Item2, screen, joined.Item3))
        Next
        screen.Show()
        Return screen
    End Function

    ' The options window, with the duty limits and display font the start reads from the settings.
    Private Shared Function NewOptionsWindow() As OptionsForm
        AppHelpers.DutyDaysBefore = Settings.LastDutyHours : AppHelpers.DutyDaysAfter = Settings.NextDutyHours
        AppHelpers.Duty7DayWarning = Settings.day7C : AppHelpers.Duty14DayWarning = Settings.day14C : AppHelpers.Duty28DayWarning = Settings.day28C
        AppHelpers.Duty7DayLimit = Settings.day7L : AppHelpers.Duty14DayLimit = Settings.day14L : AppHelpers.Duty28DayLimit = Settings.day28L
        AppHelpers.DisplayFont = Settings.NormFont
        Dim window As New OptionsForm
        window.Show()
        Return window
    End Function

    <Fact>
    Public Sub EditThenPicColumnTakesTheComputedDayAndNightTime()
        Using screen = NewFlightScreen()
            Assert.False(screen.TimeRowButton0.Enabled)
            screen.UndoButton.PerformClick()
            Assert.True(screen.TimeRowButton0.Enabled)
            screen.DepartureBlockTimeBox.Mins = 40
            AppHelpers.DayMinutes = 95 : AppHelpers.NightMinutes = 25
            AppHelpers.OptionValues(14) = 0 : AppHelpers.OptionValues(15) = 0
            screen.TimeRowButton0.PerformClick()
            Assert.Equal({95L, 25L, 0L}, {screen.BeginFlightTimeBox.Mins, screen.ToV6TimeBox.Mins, screen.DepartureBlockTimeBox.Mins})
            Assert.Equal({0L, 0L}, {AppHelpers.DayMinutes, AppHelpers.NightMinutes})
            Assert.False(screen.TimeRowButton1.Enabled)
        End Using
    End Sub

    ' The instructor column copies the first column when no time is waiting, and takes the waiting time otherwise.
    <Fact>
    Public Sub InstructorColumnCopiesTheFirstColumnWhenNoTimeIsWaiting()
        Using screen = NewFlightScreen()
            screen.UndoButton.PerformClick()
            screen.BeginFlightTimeBox.Mins = 60 : screen.ToV6TimeBox.Mins = 0
            AppHelpers.DayMinutes = 0 : AppHelpers.NightMinutes = 30
            AppHelpers.OptionValues(11) = 0 : AppHelpers.OptionValues(12) = 0 : AppHelpers.OptionValues(13) = 0 : AppHelpers.OptionValues(14) = 0
            screen.TimeRowButton4.PerformClick()
            Assert.Equal({60L, 30L, 30L}, {screen.ToFlightTimeBox.Mins, screen.EndFlightTimeBox.Mins, screen.ToV6TimeBox.Mins})
            Assert.False(screen.TimeRowButton4.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub SwapExchangesDepartureAndDestination()
        Using screen = NewFlightScreen()
            screen.UndoButton.PerformClick()
            AppHelpers.FromAirfieldKey = String.Empty : AppHelpers.ToAirfieldKey = String.Empty
            screen.DescriptionBox.Text = "EGLL" : screen.ReferenceBox.Text = "LFPG"
            screen.BrowseButton.PerformClick()
            Assert.Equal({"LFPG", "EGLL"}, {screen.DescriptionBox.Text, screen.ReferenceBox.Text})
        End Using
    End Sub

    <Fact>
    Public Sub OptionChangedAndSavedIsReadBackAtTheNextLoad()
        ' The To identifier is picked in the airfield dialog; the IFR deduction is typed.
        AppHelpers.HostAssembly = asm35
        Dim airfields As Object = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeConnection")
        FamilyBTests.NewDatabase("airports.sql", airfields)
        FamilyBTests.Exec(airfields, "INSERT INTO AIRPORTS (AirfieldName, Name, LatD, LonD, Other) VALUES ('Gatwick', 'EGKK', 51.15, -0.19, 'NEW0002')")
        AppHelpers.SetAirfieldsConnection(airfields)
        Using answers As New Answerer(), window = NewOptionsWindow()
            answers.Actions.Enqueue(Sub(f) CType(f, EditDialog).OkButton.PerformClick())
            window.LowerPickButton.PerformClick()
            window.PlaceholderTextBox.Text = "20"
            window.DeleteOnSelectionCheck.Checked = True
            window.CountNumeric.Value = 12
            window.OkDialogButton.PerformClick()
        End Using
        Settings.Reload()
        Assert.Equal({"-1", "12", "NEW0002", "20"}, {Settings.et10, Settings.DaysBeforeBackup.ToString, Settings.ToID, Settings.et12})
        Using window = NewOptionsWindow()
            Assert.True(window.DeleteOnSelectionCheck.Checked)
            Assert.Equal(12D, window.CountNumeric.Value)
            window.CancelDialogButton.PerformClick()
        End Using
    End Sub

    ' A deduction that is not a number is reset to 31 when the box is left; the box is usable only while its check is set.
    <Fact>
    Public Sub IfrDeductionBoxFollowsItsCheckAndTakesOnlyNumbers()
        Using window = NewOptionsWindow()
            window.ShowAircraftTypeCheck.Checked = False
            Assert.False(window.PlaceholderTextBox.Enabled)
            window.ShowAircraftTypeCheck.Checked = True
            window.PlaceholderTextBox.Focus()
            window.PlaceholderTextBox.Text = "ten"
            window.PatternCombo.Focus()
            Application.DoEvents()
            Assert.Equal("31", window.PlaceholderTextBox.Text)
            window.CancelDialogButton.PerformClick()
        End Using
    End Sub

    ' The password choice is saved at once, so Cancel keeps it; it enables the change-password button.
    <Fact>
    Public Sub UsePasswordIsSavedEvenWhenCancelled()
        Settings.UsePassword = "False" : Settings.Save()
        Using window = NewOptionsWindow()
            Assert.False(window.ServiceButton.Enabled)
            window.EnableCheck.Checked = True
            Assert.True(window.ServiceButton.Enabled)
            window.CancelDialogButton.PerformClick()
        End Using
        Settings.Reload()
        Assert.True(CBool(Settings.UsePassword))
        Settings.UsePassword = "False" : Settings.Save()
    End Sub

    <Fact>
    Public Sub PickedColourIsSavedAsTheGraphColour()
        Using window = NewOptionsWindow()
            Dim answer As New Timer With {.Interval = 100}
            AddHandler answer.Tick, Sub()
                                        Dim dialog = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal)
                                        If dialog IsNot Nothing Then answer.Stop() : dialog.DialogResult = DialogResult.OK
                                    End Sub
            window.ColorChooser.Color = Drawing.Color.FromArgb(255, 10, 20, 30)
            window.MainTabs.SelectedTab = window.WindowTab
            answer.Start()
            window.TabButton9.PerformClick()
            answer.Dispose()
            window.OkDialogButton.PerformClick()
        End Using
        Settings.Reload()
        Assert.Equal(Drawing.Color.FromArgb(255, 10, 20, 30).ToArgb.ToString, Settings.GraphColors(8))
    End Sub
End Class
