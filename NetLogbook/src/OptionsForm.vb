' Lets the user view and edit the application's settings: on load, values held in AppHelpers and
' SettingsAccess.Settings are copied into the controls, and the OK button copies them back,
' mirrors them into Settings and saves. Duty thresholds are stored in minutes but edited in hours,
' and colours are held as the BackColor of buttons that open a colour dialog. Logbook style names
' are read from the database on a BackgroundWorker: FetchStyleNames fills _styleNames off the UI
' thread and OnStyleNamesLoaded moves them into TabsCombo. A signature bitmap is kept in settings
' as base64 text through EncodeImage and DecodeImage. The logbook database password can also be
' changed here.
#Region "Imports"

Imports System.IO
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Security.Cryptography
Imports System.Net.Mail

#End Region

Partial Public NotInheritable Class OptionsForm
    Inherits Form

    ''' <summary>
    ''' Font shown on SampleLabel and FontInfoLabel; it starts as AppHelpers.DisplayFont, is
    ''' replaced only when the font dialog returns OK, and is saved as NormFont.
    ''' </summary>
    Dim _currentFont As System.Drawing.Font
    ''' <summary>
    ''' Started once per form load by LoadStyleNames; its DoWork and RunWorkerCompleted events are
    ''' handled by FetchStyleNames and OnStyleNamesLoaded.
    ''' </summary>
    Private WithEvents _worker As New System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' Filled by FetchStyleNames on the worker thread and read only in OnStyleNamesLoaded on the UI
    ''' thread.
    ''' </summary>
    Private ReadOnly _styleNames As New List(Of String)

    ''' <summary>
    ''' Launches Colour Dialog and applies the selected colour to the sender
    ''' </summary>

    Private Sub PickColor(ByVal sender As Object, ByVal e As EventArgs) Handles ExitButton.Click, TabButton2.Click, LoadButton.Click, SaveButton.Click, BrowseButton.Click, ResetButton.Click, StopButton.Click, RunButton.Click, TabButton9.Click, TabButton10.Click, TabButton11.Click, TabButton12.Click, TabButton13.Click, TabButton14.Click, TabButton15.Click, TabButton16.Click, TabTopButton.Click, TabBottomButton.Click, DownButton.Click, UpButton.Click, AddButton.Click, ChooseButton.Click, RemoveButton.Click
        ' This parses as (ShowDialog() = Cancel) = False, so the colour is applied on any dialog
        ' result other than Cancel.
        If ColorChooser.ShowDialog() = Windows.Forms.DialogResult.Cancel = False Then
            ' Late-bound: sender must expose a settable BackColor property (read back on save), or
            ' the call fails at run time.
            sender.BackColor = ColorChooser.Color
        End If
    End Sub

    ''' <summary>
    ''' Save Settings
    ''' </summary>

    Private Sub SaveSettings(ByVal sender As Object, ByVal e As EventArgs) Handles OkDialogButton.Click
        ' SelectedIndex is -1 when a list has no selection, and that -1 is stored as it is.
        AppHelpers.OptionValues(0) = GeneralList.SelectedIndex
        AppHelpers.OptionValues(1) = AdvancedList.SelectedIndex
        AppHelpers.OptionValues(2) = PlaybackList.SelectedIndex
        AppHelpers.OptionValues(3) = ScrollList.SelectedIndex
        AppHelpers.OptionValues(4) = LowSpeedList.SelectedIndex
        AppHelpers.OptionValues(5) = PrintList.SelectedIndex

        AppHelpers.LabelTexts(0) = AdvancedTextBox.Text
        AppHelpers.LabelTexts(1) = PlaybackTextBox.Text
        AppHelpers.LabelTexts(2) = ScrollTextBox.Text
        AppHelpers.LabelTexts(3) = UpperPathTextBox.Text
        AppHelpers.LabelTexts(4) = LowerPathTextBox.Text
        AppHelpers.LabelTexts(6) = PlaceholderTextBox.Text
        AppHelpers.LabelTexts(8) = PatternCombo.Text

        AppHelpers.CalculationKind = RegexModeCombo.Text

        ' Check states go into the same OptionValues array as the list indexes; OnFormLoad turns
        ' them back into Booleans with CBool.
        AppHelpers.OptionValues(6) = TabsCheck.Checked
        AppHelpers.OptionValues(7) = LoadWindowLocationCheck.Checked
        AppHelpers.OptionValues(9) = LogCheck.Checked
        AppHelpers.OptionValues(11) = LoadWindowSizeCheck.Checked
        AppHelpers.OptionValues(12) = NotLoggedCheck.Checked
        AppHelpers.OptionValues(13) = ShowAircraftTypeCheck.Checked
        AppHelpers.OptionValues(14) = DeleteOnSelectionCheck.Checked
        AppHelpers.OptionValues(15) = DeleteOnToggleCheck.Checked
        AppHelpers.OptionValues(16) = ShowSwitchTypeCheck.Checked
        AppHelpers.OptionValues(17) = PreviewCheck.Checked

        AppHelpers.PrimaryColor = TabTopButton.BackColor
        AppHelpers.SecondaryColor = TabBottomButton.BackColor

        AppHelpers.LogBookStyle = TabsCombo.Text

        ' CLng rounds a fractional spinner value to the nearest whole number, with halves going to
        ' the even number, so 2.5 becomes 2.
        AppHelpers.OptionValues(10) = CLng(SpinnerNumeric.Value)

        ' The first six option values are joined with no separator and saved as fill, so indexes
        ' 2,0,1,3,0,1 give "201301".
        Dim PrefBuilded As New System.Text.StringBuilder

        Dim optionIndex As Int64 = 0

        While optionIndex <= 5
            PrefBuilded.Append(AppHelpers.OptionValues(optionIndex))
            optionIndex += 1
        End While

        AppHelpers.DutyDaysBefore = CInt(HeightNumeric.Value)
        AppHelpers.DutyDaysAfter = CInt(WidthNumeric.Value)

        ' The hour spinners are turned into minutes: 42.5 hours gives 2550. OnFormLoad divides by
        ' 60 to show hours again.
        AppHelpers.Duty7DayWarning = CInt(StepNumeric.Value * 60)
        AppHelpers.Duty14DayWarning = CInt(MinNumeric.Value * 60)
        AppHelpers.Duty28DayWarning = CInt(YNumeric.Value * 60)

        AppHelpers.Duty7DayLimit = CInt(MaxNumeric.Value * 60)
        AppHelpers.Duty14DayLimit = CInt(ZNumeric.Value * 60)
        AppHelpers.Duty28DayLimit = CInt(XNumeric.Value * 60)

        AppHelpers.DutyWarningColor = DownButton.BackColor
        AppHelpers.DutyLimitColor = UpButton.BackColor
        AppHelpers.DayOffColor = AddButton.BackColor
        AppHelpers.HalfDutyColor = ChooseButton.BackColor
        AppHelpers.DutyColor = RemoveButton.BackColor

        ' The two row colours come from the tab colour buttons, by way of AppHelpers.
        SettingsAccess.Settings.RowC1 = AppHelpers.PrimaryColor
        SettingsAccess.Settings.RowC2 = AppHelpers.SecondaryColor

        ' Each colour is stored as the text of its signed ARGB integer, so opaque red becomes
        ' "-65536". OnFormLoad passes that text back to Color.FromArgb.
        SettingsAccess.Settings.GraphColors(0) = ExitButton.BackColor.ToArgb.ToString
        SettingsAccess.Settings.GraphColors(1) = TabButton2.BackColor.ToArgb.ToString
        SettingsAccess.Settings.GraphColors(2) = LoadButton.BackColor.ToArgb.ToString
        SettingsAccess.Settings.GraphColors(3) = SaveButton.BackColor.ToArgb.ToString
        SettingsAccess.Settings.GraphColors(4) = BrowseButton.BackColor.ToArgb.ToString
        SettingsAccess.Settings.GraphColors(5) = ResetButton.BackColor.ToArgb.ToString
        SettingsAccess.Settings.GraphColors(6) = StopButton.BackColor.ToArgb.ToString
        SettingsAccess.Settings.GraphColors(7) = RunButton.BackColor.ToArgb.ToString
        SettingsAccess.Settings.GraphColors(8) = TabButton9.BackColor.ToArgb.ToString
        SettingsAccess.Settings.GraphColors(9) = TabButton10.BackColor.ToArgb.ToString
        SettingsAccess.Settings.GraphColors(10) = TabButton11.BackColor.ToArgb.ToString
        SettingsAccess.Settings.GraphColors(11) = TabButton12.BackColor.ToArgb.ToString
        SettingsAccess.Settings.GraphColors(12) = TabButton13.BackColor.ToArgb.ToString
        SettingsAccess.Settings.GraphColors(13) = TabButton14.BackColor.ToArgb.ToString
        SettingsAccess.Settings.GraphColors(14) = TabButton15.BackColor.ToArgb.ToString
        SettingsAccess.Settings.GraphColors(15) = TabButton16.BackColor.ToArgb.ToString
        ' The collection is changed in place; setting it back marks it changed, so Save writes it.
        SettingsAccess.Settings.GraphColors = SettingsAccess.Settings.GraphColors

        SettingsAccess.Settings.LogBookStyle = AppHelpers.LogBookStyle

        SettingsAccess.Settings.fill = PrefBuilded.ToString

        SettingsAccess.Settings.et0 = AppHelpers.LabelTexts(0)
        SettingsAccess.Settings.et1 = AppHelpers.LabelTexts(1)
        SettingsAccess.Settings.et2 = AppHelpers.LabelTexts(2)
        SettingsAccess.Settings.et3 = AppHelpers.LabelTexts(3)
        SettingsAccess.Settings.et4 = AppHelpers.LabelTexts(4)

        SettingsAccess.Settings.app = AppHelpers.LabelTexts(8)

        SettingsAccess.Settings.et5 = AppHelpers.OptionValues(6)
        SettingsAccess.Settings.et6 = AppHelpers.OptionValues(7)
        SettingsAccess.Settings.et7 = AppHelpers.OptionValues(11)
        SettingsAccess.Settings.et8 = AppHelpers.OptionValues(12)
        SettingsAccess.Settings.et9 = AppHelpers.OptionValues(13)
        SettingsAccess.Settings.et10 = AppHelpers.OptionValues(14)
        SettingsAccess.Settings.et11 = AppHelpers.OptionValues(15)
        SettingsAccess.Settings.et13 = AppHelpers.OptionValues(16)
        SettingsAccess.Settings.et14 = AppHelpers.OptionValues(17)

        SettingsAccess.Settings.et12 = AppHelpers.LabelTexts(6)

        SettingsAccess.Settings.dec = AppHelpers.OptionValues(9)
        SettingsAccess.Settings.ExpiryWarn = AppHelpers.OptionValues(10)
        ' Appending "" turns Nothing into an empty string. LabelTexts(5) and (7) are set only by
        ' PickFromId and PickToId, not read from a text box here.
        SettingsAccess.Settings.FromID = AppHelpers.LabelTexts(5) & ""
        SettingsAccess.Settings.ToID = AppHelpers.LabelTexts(7) & ""
        SettingsAccess.Settings.NightMode = AppHelpers.CalculationKind & ""

        SettingsAccess.Settings.SyncExpiry = AutoCheck.Checked

        SettingsAccess.Settings.NormFont = _currentFont
        SettingsAccess.Settings.LastDutyHours = AppHelpers.DutyDaysBefore
        SettingsAccess.Settings.NextDutyHours = AppHelpers.DutyDaysAfter

        SettingsAccess.Settings.day7C = AppHelpers.Duty7DayWarning
        SettingsAccess.Settings.day14C = AppHelpers.Duty14DayWarning
        SettingsAccess.Settings.day28C = AppHelpers.Duty28DayWarning

        SettingsAccess.Settings.day7L = AppHelpers.Duty7DayLimit
        SettingsAccess.Settings.day14L = AppHelpers.Duty14DayLimit
        SettingsAccess.Settings.day28L = AppHelpers.Duty28DayLimit

        SettingsAccess.Settings.DutyCcol = AppHelpers.DutyWarningColor
        SettingsAccess.Settings.DutyLcol = AppHelpers.DutyLimitColor
        SettingsAccess.Settings.DayOffcol = AppHelpers.DayOffColor

        SettingsAccess.Settings.HalfDutycol = AppHelpers.HalfDutyColor
        SettingsAccess.Settings.Dutycol = AppHelpers.DutyColor

        SettingsAccess.Settings.DaysBeforeBackup = CInt(CountNumeric.Value)
        ' EncodeImage returns Nothing when PreviewBox has no image. OnFormLoad and
        ' RefreshSignature both treat a Nothing signature as empty.
        SettingsAccess.Settings.Signature = EncodeImage(PreviewBox.BackgroundImage)

        ' Close below raises FormClosing, which sets OptionsLocation and saves again.
        SettingsAccess.Settings.Save()

        Close()
    End Sub

    ''' <summary>
    ''' Only the values copied across in SaveSettings are skipped. Changes that ToggleUsePassword,
    ''' ChooseSignatureImage and ChangeBookPassword have already made still stand.
    ''' </summary>
    Private Sub OnCancelClick(ByVal sender As Object, ByVal e As EventArgs) Handles CancelDialogButton.Click
        Close()
    End Sub

    ''' <summary>
    ''' Runs however the form closes (OK, Cancel or the window's close box), so the dialog's
    ''' position is always kept.
    ''' </summary>
    Private Overloads Sub OnFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SettingsAccess.Settings.OptionsLocation = Me.Location
        SettingsAccess.Settings.Save()
    End Sub

    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' The position saved by OnFormClosing is restored before any control is filled.
        Me.Location = SettingsAccess.Settings.OptionsLocation
        ' Assigning an index outside a list's item range throws ArgumentOutOfRangeException, so
        ' the stored values must fit the designer's items; -1 clears the selection.
        GeneralList.SelectedIndex = AppHelpers.OptionValues(0)
        AdvancedList.SelectedIndex = AppHelpers.OptionValues(1)
        PlaybackList.SelectedIndex = AppHelpers.OptionValues(2)
        ScrollList.SelectedIndex = AppHelpers.OptionValues(3)
        LowSpeedList.SelectedIndex = AppHelpers.OptionValues(4)
        PrintList.SelectedIndex = AppHelpers.OptionValues(5)

        AdvancedTextBox.Text = AppHelpers.LabelTexts(0)
        PlaybackTextBox.Text = AppHelpers.LabelTexts(1)
        ScrollTextBox.Text = AppHelpers.LabelTexts(2)
        UpperPathTextBox.Text = AppHelpers.LabelTexts(3)
        LowerPathTextBox.Text = AppHelpers.LabelTexts(4)
        PlaceholderTextBox.Text = AppHelpers.LabelTexts(6)
        PatternCombo.Text = AppHelpers.LabelTexts(8)
        RegexModeCombo.Text = AppHelpers.CalculationKind

        TabsCheck.Checked = CBool(AppHelpers.OptionValues(6))
        LoadWindowLocationCheck.Checked = CBool(AppHelpers.OptionValues(7))
        LoadWindowSizeCheck.Checked = CBool(AppHelpers.OptionValues(11))
        NotLoggedCheck.Checked = CBool(AppHelpers.OptionValues(12))
        ShowAircraftTypeCheck.Checked = CBool(AppHelpers.OptionValues(13))
        DeleteOnSelectionCheck.Checked = CBool(AppHelpers.OptionValues(14))
        DeleteOnToggleCheck.Checked = CBool(AppHelpers.OptionValues(15))
        ShowSwitchTypeCheck.Checked = CBool(AppHelpers.OptionValues(16))
        PreviewCheck.Checked = CBool(AppHelpers.OptionValues(17))
        ' If this changes the check state it raises ToggleUsePassword, which saves the same value
        ' again and sets ServiceButton.Enabled to match.
        EnableCheck.Checked = SettingsAccess.Settings.UsePassword

        ' Any exception while reading SyncExpiry is swallowed, and the box keeps its designer
        ' state.
        Try
            AutoCheck.Checked = SettingsAccess.Settings.SyncExpiry
        Catch
        End Try

        LogCheck.Checked = CBool(AppHelpers.OptionValues(9))
        TabTopButton.BackColor = AppHelpers.PrimaryColor
        TabBottomButton.BackColor = AppHelpers.SecondaryColor
        ' A NumericUpDown throws ArgumentOutOfRangeException for a value outside its Minimum to
        ' Maximum range. This holds for every spinner filled in this method.
        SpinnerNumeric.Value = AppHelpers.OptionValues(10)
        CountNumeric.Value = SettingsAccess.Settings.DaysBeforeBackup

        _currentFont = AppHelpers.DisplayFont

        SampleLabel.Font = _currentFont
        FontInfoLabel.Font = _currentFont

        ' Produces text such as "Arial | Bold | 9".
        FontInfoLabel.Text = _currentFont.Name & " " & "|" & " " & _currentFont.Style.ToString & " " & "|" & " " & _currentFont.Size

        ' The style list fills asynchronously; TabsCombo stays empty until the worker
        ' completes.
        LoadStyleNames()

        ' Each stored string is converted late-bound to the Integer that FromArgb expects. Text
        ' that is not a number fails here.
        ExitButton.BackColor = Color.FromArgb(SettingsAccess.Settings.GraphColors(0))
        TabButton2.BackColor = Color.FromArgb(SettingsAccess.Settings.GraphColors(1))
        LoadButton.BackColor = Color.FromArgb(SettingsAccess.Settings.GraphColors(2))
        SaveButton.BackColor = Color.FromArgb(SettingsAccess.Settings.GraphColors(3))
        BrowseButton.BackColor = Color.FromArgb(SettingsAccess.Settings.GraphColors(4))
        ResetButton.BackColor = Color.FromArgb(SettingsAccess.Settings.GraphColors(5))
        StopButton.BackColor = Color.FromArgb(SettingsAccess.Settings.GraphColors(6))
        RunButton.BackColor = Color.FromArgb(SettingsAccess.Settings.GraphColors(7))
        TabButton9.BackColor = Color.FromArgb(SettingsAccess.Settings.GraphColors(8))
        TabButton10.BackColor = Color.FromArgb(SettingsAccess.Settings.GraphColors(9))
        TabButton11.BackColor = Color.FromArgb(SettingsAccess.Settings.GraphColors(10))
        TabButton12.BackColor = Color.FromArgb(SettingsAccess.Settings.GraphColors(11))
        TabButton13.BackColor = Color.FromArgb(SettingsAccess.Settings.GraphColors(12))
        TabButton14.BackColor = Color.FromArgb(SettingsAccess.Settings.GraphColors(13))
        TabButton15.BackColor = Color.FromArgb(SettingsAccess.Settings.GraphColors(14))
        TabButton16.BackColor = Color.FromArgb(SettingsAccess.Settings.GraphColors(15))

        HeightNumeric.Value = AppHelpers.DutyDaysBefore
        WidthNumeric.Value = AppHelpers.DutyDaysAfter

        ' Minutes are shown as hours with fractions: 2550 becomes 42.5, which SaveSettings turns
        ' back into 2550.
        StepNumeric.Value = AppHelpers.Duty7DayWarning / 60
        MinNumeric.Value = AppHelpers.Duty14DayWarning / 60
        YNumeric.Value = AppHelpers.Duty28DayWarning / 60

        MaxNumeric.Value = AppHelpers.Duty7DayLimit / 60
        ZNumeric.Value = AppHelpers.Duty14DayLimit / 60
        XNumeric.Value = AppHelpers.Duty28DayLimit / 60

        DownButton.BackColor = AppHelpers.DutyWarningColor
        UpButton.BackColor = AppHelpers.DutyLimitColor
        AddButton.BackColor = AppHelpers.DayOffColor
        ChooseButton.BackColor = AppHelpers.HalfDutyColor
        RemoveButton.BackColor = AppHelpers.DutyColor

        ' The tab page is taken out of the tab control each time the form loads, so the user
        ' cannot select it.
        MainTabs.TabPages.Remove(SettingsTab)

        ' In Visual Basic a Nothing string compares equal to String.Empty, so an unset signature
        ' skips the decode as well.
        If SettingsAccess.Settings.Signature <> String.Empty Then
            Dim signatureImage As Bitmap = CType(DecodeImage(SettingsAccess.Settings.Signature), Bitmap)
            signatureImage.MakeTransparent()
            PreviewBox.BackgroundImage = signatureImage
        End If
    End Sub

    ''' <summary>
    ''' Reads the choice that AppHelpers holds after the modal EditDialog closes. Cancelling the
    ''' dialog is not checked here.
    ''' </summary>
    Private Sub PickFromId(ByVal sender As Object, ByVal e As EventArgs) Handles UpperPickButton.Click
        Dim dialog As New EditDialog()
        dialog.ShowDialog()

        ' When PickedAirfield is "Cndl" the text box keeps its value, but LabelTexts(5) takes
        ' PickedAirfieldKey either way and is later saved as FromID.
        If AppHelpers.PickedAirfield <> "Cndl" Then UpperPathTextBox.Text = AppHelpers.PickedAirfield
        ' The key goes into the slot that SaveSettings writes to FromID.
        AppHelpers.LabelTexts(5) = AppHelpers.PickedAirfieldKey
    End Sub

    Private Sub PickToId(ByVal sender As Object, ByVal e As EventArgs) Handles LowerPickButton.Click
        Dim dialog As New EditDialog()
        dialog.ShowDialog()

        ' As in PickFromId, "Cndl" leaves the text box unchanged while LabelTexts(7) is still set.
        If AppHelpers.PickedAirfield <> "Cndl" Then LowerPathTextBox.Text = AppHelpers.PickedAirfield
        ' This slot is written to ToID by SaveSettings.
        AppHelpers.LabelTexts(7) = AppHelpers.PickedAirfieldKey
    End Sub

    Private Sub ToggleNumberBox(ByVal sender As Object, ByVal e As EventArgs) Handles ShowAircraftTypeCheck.CheckedChanged
        If ShowAircraftTypeCheck.Checked = True Then
            PlaceholderTextBox.Enabled = True
        Else
            PlaceholderTextBox.Enabled = False
        End If
    End Sub

    Private Sub ValidateNumberBox(ByVal sender As Object, ByVal e As EventArgs) Handles PlaceholderTextBox.Leave
        ' Text that IsNumeric rejects is replaced by "31" when the box loses focus.
        If Not IsNumeric(PlaceholderTextBox.Text) Then PlaceholderTextBox.Text = "31"
        PlaceholderTextBox.Focus()
    End Sub

    Private Sub ChooseFont(ByVal sender As Object, ByVal e As EventArgs) Handles TabOptionButton.Click
        ' The dialog will not offer sizes below 4 points.
        FontChooser.MinSize = 4
        ' The dialog opens on a copy of the current font.
        FontChooser.Font = New Font(_currentFont, _currentFont.Style)

        If FontChooser.ShowDialog = Windows.Forms.DialogResult.OK Then
            _currentFont = FontChooser.Font

            SampleLabel.Font = _currentFont
            FontInfoLabel.Font = _currentFont

            FontInfoLabel.Text = _currentFont.Name & " " & "|" & " " & _currentFont.Style.ToString & " " & "|" & " " & _currentFont.Size

        End If
    End Sub

    Private Sub LoadStyleNames()
        ' RunWorkerAsync throws InvalidOperationException if the worker is still busy. It is
        ' called only from OnFormLoad.
        _worker.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Runs on the worker thread, so it must not touch controls; results are passed through
    ''' _styleNames to OnStyleNamesLoaded.
    ''' </summary>
    Private Sub FetchStyleNames(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles _worker.DoWork
        ' Emptied first so that a later run does not add the names twice.
        _styleNames.Clear()

        ' The command is created by type name from AppHelpers.HostAssembly and held as Object, so
        ' Connection, CommandText and ExecuteReader are resolved at run time.
        Dim cmd As Object = AppHelpers.HostAssembly.CreateInstance("System.Data.OleDb.OleDbCommand")
        cmd.Connection = AppHelpers.GetStylesConnection()
        cmd.CommandText = "select distinct(name) from tblVariationFactor"

        ' The connection is opened only if it is closed, and is closed again after the rows are
        ' read.
        If AppHelpers.GetStylesConnection().State = ConnectionState.Closed Then AppHelpers.GetStylesConnection().Open()

        Dim styleReader As Object = cmd.ExecuteReader

        ' Each row gives one name from the first column of the distinct query.
        While styleReader.Read
            _styleNames.Add(styleReader.Item(0))
        End While

        styleReader = Nothing
        AppHelpers.GetStylesConnection().Close()
    End Sub

    ''' <summary>
    ''' Runs on the UI thread after DoWork ends. If DoWork threw, BackgroundWorker passes the
    ''' exception in e.Error and this method still fills the combo from whatever _styleNames holds.
    ''' </summary>
    Private Sub OnStyleNamesLoaded(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _worker.RunWorkerCompleted
        TabsCombo.Items.Clear()

        For Each style As String In _styleNames
            TabsCombo.Items.Add(style)
        Next

        ' The saved style takes priority. With no saved style, the first name read is chosen, and
        ' an empty list leaves the combo blank.
        If Not String.IsNullOrEmpty(AppHelpers.LogBookStyle) Then
            TabsCombo.Text = AppHelpers.LogBookStyle
        ElseIf TabsCombo.Items.Count > 0 Then
            TabsCombo.Text = TabsCombo.Items(0)
        End If
    End Sub

    ''' <summary>
    ''' Saved at once, so the choice stands even if the dialog is later cancelled. ServiceButton is
    ''' usable only while the password is enabled.
    ''' </summary>
    Private Sub ToggleUsePassword(ByVal sender As Object, ByVal e As EventArgs) Handles EnableCheck.CheckedChanged
        If EnableCheck.Checked Then
            SettingsAccess.Settings.UsePassword = True
            SettingsAccess.Settings.Save()
            ServiceButton.Enabled = True
        Else
            SettingsAccess.Settings.UsePassword = False
            SettingsAccess.Settings.Save()
            ServiceButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Unlocks the current password, new password and confirmation boxes and the button that
    ''' applies the change.
    ''' </summary>
    Private Sub EnableEditing(sender As Object, e As EventArgs) Handles ServiceButton.Click
        ValueTextBox.Enabled = True
        PathTextBox.Enabled = True
        NameTextBox.Enabled = True
        ConfigButton.Enabled = True
    End Sub

    Private Sub ChangeBookPassword(sender As Object, e As EventArgs) Handles ConfigButton.Click
        ' PathTextBox holds the new password and NameTextBox its confirmation. If they differ,
        ' both are cleared and the fields stay unlocked for another try.
        If PathTextBox.Text <> NameTextBox.Text Then
            MessageBox.Show("Passwords Do not match. Please Re-Enter.", "Password Reset", MessageBoxButtons.OK)
            PathTextBox.Text = String.Empty
            NameTextBox.Text = String.Empty
            Exit Sub
        End If

        Try
            Dim bookPath = SettingsAccess.Settings.Book
            ' The current password comes from ValueTextBox. Both connection strings point at the
            ' same Jet file, SettingsAccess.Settings.Book.
            Dim connstring = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & bookPath & ";Jet OLEDB:DataBase Password=" & ValueTextBox.Text & ";"

            Dim newconnstring = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & bookPath & ";Jet OLEDB:DataBase Password=" & PathTextBox.Text & ";"

            Dim myConn As Object = AppHelpers.HostAssembly.CreateInstance("System.Data.OleDb.OleDbConnection")
            myConn.ConnectionString = connstring

            ' The late-bound Change call gets the new connection string. The logbook connection
            ' switches to it only if Change returns without throwing.
            myConn.Change(newconnstring)
            AppHelpers.GetLogbookConnection().ConnectionString = newconnstring

        Catch ex As Exception
            ' On failure the message is shown and the logbook connection string keeps its old
            ' value.
            MessageBox.Show("An Error has occured: " & ex.Message, "Contact Support", MessageBoxButtons.OK)
        End Try
        ' Whether the change worked or failed, the fields are locked again, so ServiceButton must
        ' be pressed before another attempt.
        ValueTextBox.Enabled = False
        PathTextBox.Enabled = False
        NameTextBox.Enabled = False
        ConfigButton.Enabled = False
    End Sub

    Private Sub ChooseSignatureImage(sender As Object, e As EventArgs) Handles PictureButton.Click
        ' The dialog starts in the folder of the last chosen file name, or in My Pictures if none
        ' was saved.
        Dim startPath As String = SettingsAccess.Settings.PicFileName
        If startPath = String.Empty Then startPath = Environment.GetFolderPath(Environment.SpecialFolder.MyPictures)

        ' FileDialog and OpenFileDialog name the same dialog component.
        Dim FileDialog = OpenFileDialog
        FileDialog.Title = "Find your Signature file. (.bmp only) Best results with PrintScreen"
        FileDialog.FileName = String.Empty
        FileDialog.InitialDirectory = startPath
        FileDialog.Filter = "Bitmap (*.bmp)|*.bmp"

        If OpenFileDialog.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            ' The file name and the encoded image are saved at once, separately from SaveSettings.
            SettingsAccess.Settings.PicFileName = FileDialog.FileName
            SettingsAccess.Settings.Save()
            Dim picture As Bitmap = New Bitmap(FileDialog.FileName)

            picture.MakeTransparent()

            PreviewBox.BackgroundImage = picture

            ' The loaded bitmap, after MakeTransparent, is what gets encoded and stored.
            SettingsAccess.Settings.Signature = EncodeImage(CType(picture, Image))
            SettingsAccess.Settings.Save()

        Else

            ' Cancelling the file dialog asks whether to clear the signature. Yes removes both the
            ' preview and the stored text; No leaves them as they were.
            If MessageBox.Show("Would you like to not set a PIC of yourself.", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                PreviewBox.BackgroundImage = Nothing
                SettingsAccess.Settings.Signature = String.Empty
                SettingsAccess.Settings.Save()
            End If
        End If

        ' Clears only the local reference. The dialog component stays with the form.
        FileDialog = Nothing
    End Sub

    ''' <summary>
    ''' ImageConverter turns the image into a byte array. The Base64 text gets a line break every 76
    ''' characters, so a Nothing image gives Nothing rather than text.
    ''' </summary>
    Private Function EncodeImage(img As System.Drawing.Image) As String

        If img Is Nothing Then Return Nothing
        Dim converter As ImageConverter = New ImageConverter()
        Return Convert.ToBase64String(DirectCast(converter.ConvertTo(img, GetType(Byte())), Byte()), Base64FormattingOptions.InsertLineBreaks)
    End Function

    Private Function DecodeImage(base64String As String) As Image

        If String.IsNullOrEmpty(base64String) Then Return Nothing

        ' FromBase64String skips white space, so the line breaks that EncodeImage adds decode
        ' cleanly. Text that is not valid Base64 throws FormatException.
        Dim imageBytes As Byte() = Convert.FromBase64String(base64String)
        If imageBytes Is Nothing Then Return Nothing

        Dim converter As ImageConverter = New ImageConverter()
        ' TryCast returns Nothing if the bytes do not convert to an Image.
        Return TryCast(converter.ConvertFrom(imageBytes), Image)
    End Function

    ''' <summary>
    ''' The tab is matched by its caption, so the preview is decoded again from settings each time
    ''' the "E-Mail" tab is selected.
    ''' </summary>
    Private Sub RefreshSignature(sender As Object, e As EventArgs) Handles MainTabs.SelectedIndexChanged
        If MainTabs.SelectedTab.Text = "E-Mail" Then
            Dim signature As String = SettingsAccess.Settings.Signature
            ' A Nothing or all-blank signature leaves the current preview unchanged.
            If signature Is Nothing Then signature = String.Empty
            If signature.Trim.Length > 0 Then
                Dim bmp As Bitmap = CType(DecodeImage(signature), Bitmap)
                bmp.MakeTransparent()
                PreviewBox.BackgroundImage = bmp
                PreviewBox.Refresh()
            End If
        End If
    End Sub

End Class
