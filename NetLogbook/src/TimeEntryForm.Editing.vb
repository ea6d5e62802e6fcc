' Moves one booking row between a bound DataTable and the form's editors, and works out day and
' night minutes for the entered trip in the background. LoadSelectedRow copies the row at the
' binding position into the controls. SaveCurrentRow writes the controls back and passes the table
' to _adapter. EnableEditControls and RefreshParentList switch between an editing state and a
' browsing state, and RefreshParentList also reloads an open MonthlyReportForm. Swapping the
' places starts RefreshTimer, whose tick clears the result labels and starts SaveWorker; DoWork
' looks up both places' coordinates and calls AppHelpers.CalculateTravelSunEvents, and the
' completion handler shows the figures held in AppHelpers. The two place keys live in shared
' AppHelpers fields rather than in controls, so every step reads and writes them there.
Partial Public NotInheritable Class TimeEntryForm
    Inherits Form

    Private Sub LoadSelectedRow()
        Try
            ' Position comes from the CurrencyManager for the table and is -1 when the list has no
            ' current item, which sends control to the clearing branch below.
            Dim index As Integer = Me.BindingContext(_bookingData.Tables(StackGuard.cr(-1286651979))).Position

            If (index >= 0) Then

                Dim row As DataRow = _bookingData.Tables(StackGuard.cr(-1286651979)).Rows(index)

                ' Each column follows the same rule: a DBNull value becomes Now for pickers, an
                ' empty string for text and 0 for minute boxes, so a partly filled row still
                ' loads. DateTimePicker and ArrivalDatePicker are both filled from this same
                ' column.
                DateTimePicker.Value = If(IsDBNull(row(StackGuard.cr(-1286644879))) = False, Convert.ToDateTime(row(StackGuard.cr(-1286644879))), Now)
                CType(BaseComboBox, ComboBox).Text = If(IsDBNull(row(StackGuard.cr(-1286645728))) = False, row(StackGuard.cr(-1286645728)).ToString, String.Empty)
                StartTextBox.Text = If(IsDBNull(row(StackGuard.cr(-1286634061))) = False, row(StackGuard.cr(-1286634061)).ToString, String.Empty)
                EndTextBox.Text = If(IsDBNull(row(StackGuard.cr(-1286657528))) = False, row(StackGuard.cr(-1286657528)).ToString, String.Empty)
                DescriptionBox.Text = If(IsDBNull(row(StackGuard.cr(-1286644892))) = False, row(StackGuard.cr(-1286644892)).ToString, String.Empty)
                ReferenceBox.Text = If(IsDBNull(row(StackGuard.cr(-1286645626))) = False, row(StackGuard.cr(-1286645626)).ToString, String.Empty)
                ' The place keys go into the shared AppHelpers fields rather than a control.
                ' ComputeTotals, SwapEntries, SaveCurrentRow and the tooltips all read them from
                ' there.
                AppHelpers.FromAirfieldKey = If(IsDBNull(row(StackGuard.cr(-1286645621))) = False, row(StackGuard.cr(-1286645621)).ToString, String.Empty)
                AppHelpers.ToAirfieldKey = If(IsDBNull(row(StackGuard.cr(-1286645589))) = False, row(StackGuard.cr(-1286645589)).ToString, String.Empty)
                ArrivalDatePicker.Value = If(IsDBNull(row(StackGuard.cr(-1286644879))) = False, Convert.ToDateTime(row(StackGuard.cr(-1286644879))), Now)
                ArrivalTimePicker.Value = If(IsDBNull(row(StackGuard.cr(-1286645615))) = False, Convert.ToDateTime(row(StackGuard.cr(-1286645615))), Now)

                ' Val reads the leading number of the text and gives 0 when there is none, so "90"
                ' loads as 90 and non-numeric text loads as 0.
                BeginFlightTimeBox.Mins = If(IsDBNull(row(StackGuard.cr(-1286644816))) = False, Val(row(StackGuard.cr(-1286644816)).ToString), 0)
                PostFlightTimeBox.Mins = If(IsDBNull(row(StackGuard.cr(-1286644790))) = False, Val(row(StackGuard.cr(-1286644790)).ToString), 0)
                DepartureBlockTimeBox.Mins = If(IsDBNull(row(StackGuard.cr(-1286644793))) = False, Val(row(StackGuard.cr(-1286644793)).ToString), 0)
                ArrivalBlockTimeBox.Mins = If(IsDBNull(row(StackGuard.cr(-1286644783))) = False, Val(row(StackGuard.cr(-1286644783)).ToString), 0)
                ToV6TimeBox.Mins = If(IsDBNull(row(StackGuard.cr(-1286644760))) = False, Val(row(StackGuard.cr(-1286644760)).ToString), 0)
                ToV8TimeBox.Mins = If(IsDBNull(row(StackGuard.cr(-1286644766))) = False, Val(row(StackGuard.cr(-1286644766)).ToString), 0)
                PreFlightTimeBox.Mins = If(IsDBNull(row(StackGuard.cr(-1286644737))) = False, Val(row(StackGuard.cr(-1286644737)).ToString), 0)
                CrewTimeBox.Mins = If(IsDBNull(row(StackGuard.cr(-1286644983))) = False, Val(row(StackGuard.cr(-1286644983)).ToString), 0)
                NightTimeBox1.Mins = If(IsDBNull(row(StackGuard.cr(-1286657495))) = False, Val(row(StackGuard.cr(-1286657495)).ToString), 0)
                NightTimeBox3.Mins = If(IsDBNull(row(StackGuard.cr(-1286644992))) = False, Val(row(StackGuard.cr(-1286644992)).ToString), 0)
                CommentBox.Text = If(IsDBNull(row(StackGuard.cr(-1286645675))) = False, row(StackGuard.cr(-1286645675)).ToString, String.Empty)
                NightBox.Text = If(IsDBNull(row(StackGuard.cr(-1286644964))) = False, row(StackGuard.cr(-1286644964)).ToString, String.Empty)
                IdBox.Text = If(IsDBNull(row(StackGuard.cr(-1286644952))) = False, row(StackGuard.cr(-1286644952)).ToString, String.Empty)
                NameBox.Text = If(IsDBNull(row(StackGuard.cr(-1286644954))) = False, row(StackGuard.cr(-1286644954)).ToString, String.Empty)
                CodeBox.Text = If(IsDBNull(row(StackGuard.cr(-1286644942))) = False, row(StackGuard.cr(-1286644942)).ToString, String.Empty)
                NightTimeBox2.Mins = If(IsDBNull(row(StackGuard.cr(-1286644928))) = False, Val(row(StackGuard.cr(-1286644928)).ToString), 0)
                ToFlightTimeBox.Mins = If(IsDBNull(row(StackGuard.cr(-1286644900))) = False, Val(row(StackGuard.cr(-1286644900)).ToString), 0)
                EndFlightTimeBox.Mins = If(IsDBNull(row(StackGuard.cr(-1286644888))) = False, Val(row(StackGuard.cr(-1286644888)).ToString), 0)
                HomeBaseComboBox.Text = If(IsDBNull(row(StackGuard.cr(-1286634038))) = False, row(StackGuard.cr(-1286634038)).ToString, String.Empty)
                ' Shows the one-based position and the row count through a format string; for the
                ' first of 12 rows, index 0 is passed as 1 and the count as 12.
                SearchTextBox.Text = String.Format(StackGuard.cr(-1286703324), index + 1, Me.BindingContext(_bookingData.Tables(StackGuard.cr(-1286651979))).Count)
                ' The tooltips are rebuilt from the keys just loaded, so they describe this row's
                ' places and not the previous row's.
                HelpToolTip.SetToolTip(DescriptionBox, BuildDetailText(AppHelpers.FromAirfieldKey))
                PlaneToolTip.SetToolTip(ReferenceBox, BuildDetailText(AppHelpers.ToAirfieldKey))

            Else

                ' A negative position while rows still exist leaves the controls as they were;
                ' only an empty list clears them.
                If (Me.BindingContext(_bookingData.Tables(StackGuard.cr(-1286651979))).Count = 0) Then

                    ' With no rows there is nothing to save or revert, so these buttons are turned
                    ' off until SaveCurrentRow or RefreshParentList enables them again.
                    ResetButton.Enabled = False
                    UndoButton.Enabled = False
                    RefreshButton.Enabled = False

                    StartTextBox.Text = String.Empty
                    EndTextBox.Text = String.Empty
                    DescriptionBox.Text = String.Empty
                    ReferenceBox.Text = String.Empty
                    AppHelpers.FromAirfieldKey = String.Empty
                    AppHelpers.ToAirfieldKey = String.Empty

                    ' Round-tripping through the short date string drops the time part and leaves
                    ' midnight of the picker's current date, so 14:35 on a date becomes 00:00 of
                    ' that date.
                    ArrivalDatePicker.Value = CDate(ArrivalDatePicker.Value.ToShortDateString)
                    ArrivalTimePicker.Value = CDate(ArrivalTimePicker.Value.ToShortDateString)

                    BeginFlightTimeBox.Mins = 0
                    PostFlightTimeBox.Mins = 0
                    DepartureBlockTimeBox.Mins = 0
                    ArrivalBlockTimeBox.Mins = 0
                    ToV6TimeBox.Mins = 0
                    ToV8TimeBox.Mins = 0
                    PreFlightTimeBox.Mins = 0
                    CrewTimeBox.Mins = 0
                    NightTimeBox1.Mins = 0
                    NightTimeBox3.Mins = 0
                    CommentBox.Text = String.Empty
                    NightBox.Text = String.Empty
                    IdBox.Text = String.Empty
                    NameBox.Text = String.Empty
                    CodeBox.Text = String.Empty
                    NightTimeBox2.Mins = 0
                    ToFlightTimeBox.Mins = 0
                    EndFlightTimeBox.Mins = 0
                    HomeBaseComboBox.Text = String.Empty

                End If

            End If

            ' Sends mouse focus to the date of entry
            DateTimePicker.Focus()

        Catch eX As Exception

            ' Any failure while reading the row, such as a value Convert.ToDateTime can't parse,
            ' is reported here. The fields filled before the failure keep their new values, and
            ' the focus call is skipped.
            MessageBox.Show(StackGuard.cr(-1286703283) + eX.Message, StackGuard.cr(-1286664340), MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    ''' <summary>
    ''' A click on UndoButton switches the form into the editing state.
    ''' </summary>
    Private Sub HandleEnableControls(ByVal sender As Object, ByVal e As System.EventArgs) Handles UndoButton.Click
        EnableEditControls()
    End Sub

    ''' <summary>
    ''' Enables the field editors and editing buttons and disables the record-level buttons.
    ''' RefreshParentList applies the same two lists with the opposite settings, so a control added
    ''' to one method must be added to the other as well.
    ''' </summary>
    Private Sub EnableEditControls()

        AppHelpers.SetControlsEnabled(
            True,
            New Control() {
                DateTimePicker,
                BaseComboBox,
                ExportButton,
                StartTextBox,
                EndTextBox,
                DescriptionBox,
                PrintButton,
                ReferenceBox,
                NextButton,
                BrowseButton,
                HelpButton,
                ArrivalTimePicker,
                ArrivalDatePicker,
                BeginFlightTimeBox,
                PostFlightTimeBox,
                DepartureBlockTimeBox,
                ArrivalBlockTimeBox,
                ToFlightTimeBox,
                ToV6TimeBox,
                ToV8TimeBox,
                PreFlightTimeBox,
                CrewTimeBox,
                EndFlightTimeBox,
                NightTimeBox1,
                NightTimeBox2,
                NightTimeBox3,
                CommentBox,
                NightBox,
                IdBox,
                NameBox,
                CodeBox,
                HomeBaseComboBox,
                RedoButton,
                PreviousButton,
                TimeRowButton0,
                TimeRowButton1,
                TimeRowButton2,
                TimeRowButton3,
                TimeRowButton4,
                ApplyButton
            }
        )

        AppHelpers.SetControlsEnabled(
            False,
            New Control() {
                RejectButton,
                ResetButton,
                UndoButton,
                RefreshButton,
                ApproveButton,
                CopyButton,
                DeleteButton,
                CloseButton,
                AddButton
            }
        )

    End Sub

    ''' <summary>
    ''' Returns the form to browsing state by reversing EnableEditControls, then reloads the month
    ''' report of an open MonthlyReportForm.
    ''' </summary>
    Private Sub RefreshParentList()

        AppHelpers.SetControlsEnabled(
            True,
            New Control() {
                RejectButton,
                ResetButton,
                UndoButton,
                RefreshButton,
                ApproveButton,
                CopyButton,
                DeleteButton,
                CloseButton,
                AddButton
            }
        )

        AppHelpers.SetControlsEnabled(
            False,
            New Control() {
                DateTimePicker,
                BaseComboBox,
                ExportButton,
                StartTextBox,
                EndTextBox,
                DescriptionBox,
                PrintButton,
                ReferenceBox,
                NextButton,
                BrowseButton,
                HelpButton,
                ArrivalTimePicker,
                ArrivalDatePicker,
                BeginFlightTimeBox,
                PostFlightTimeBox,
                DepartureBlockTimeBox,
                ArrivalBlockTimeBox,
                ToFlightTimeBox,
                ToV6TimeBox,
                ToV8TimeBox,
                PreFlightTimeBox,
                CrewTimeBox,
                EndFlightTimeBox,
                NightTimeBox1,
                NightTimeBox2,
                NightTimeBox3,
                CommentBox,
                NightBox,
                IdBox,
                NameBox,
                CodeBox,
                HomeBaseComboBox,
                RedoButton,
                PreviousButton,
                TimeRowButton0,
                TimeRowButton1,
                TimeRowButton2,
                TimeRowButton3,
                TimeRowButton4,
                ApplyButton
            }
        )

        Try

            Me.Cursor = Cursors.WaitCursor

            Dim a As Form

            ' Searches the MDI parent's children, so the form must be an MDI child when this runs.
            ' Only the first MonthlyReportForm found is reloaded, and if none is open nothing is
            ' reloaded.
            For Each a In MdiParent.MdiChildren

                If TypeOf a Is MonthlyReportForm Then
                    DirectCast(a, MonthlyReportForm).LoadMonthReport()
                    ' Return leaves the loop at once, and the Finally block still restores the
                    ' cursor.
                    Return
                End If

            Next

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub OnAfterEdit(ByVal sender As Object, ByVal e As System.EventArgs) Handles RedoButton.Click

        ' When option 7 holds -1, the numeric form of True in Visual Basic, the comment is
        ' upper-cased before it is saved.
        If AppHelpers.OptionValues(7) = -1 Then
            CommentBox.Text = CommentBox.Text.ToUpper
        End If

        ' Saving comes before the tooltips are refreshed and before RefreshParentList locks the
        ' editors, so the stored row matches what the controls showed.
        SaveCurrentRow()

        HelpToolTip.SetToolTip(DescriptionBox, BuildDetailText(AppHelpers.FromAirfieldKey))
        PlaneToolTip.SetToolTip(ReferenceBox, BuildDetailText(AppHelpers.ToAirfieldKey))

        RefreshParentList()

    End Sub

    Private Sub OnRowChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PreviousButton.Click
        ' Reloads the current row into the controls, which replaces any unsaved edits, and then
        ' returns the form to browsing state.
        LoadSelectedRow()
        RefreshParentList()
    End Sub

    Private Sub SaveCurrentRow()

        ' An arrival time earlier than the departure value is moved to the next day. For 22:00 and
        ' 01:30 on the same date, the time becomes 01:30 of the following day, and ComputeTotals
        ' later sees a difference of 210 minutes. Only one day is ever added.
        If ArrivalTimePicker.Value < ArrivalDatePicker.Value Then
            ArrivalTimePicker.Value = ArrivalTimePicker.Value.AddDays(1)
        End If

        ' Every write targets the row at the CurrencyManager's current position, so this needs a
        ' position of 0 or more; with no current row, Rows(-1) fails.
        With Me.BindingContext(_bookingData.Tables(StackGuard.cr(-1286651979)))
            ' Appending an empty string turns a Nothing text into an empty string instead of
            ' storing Nothing.
            _bookingData.Tables(StackGuard.cr(-1286651979)).Rows(.Position)(StackGuard.cr(-1286645728)) = CType(BaseComboBox, ComboBox).Text & ""
            _bookingData.Tables(StackGuard.cr(-1286651979)).Rows(.Position)(StackGuard.cr(-1286634061)) = StartTextBox.Text & ""
            _bookingData.Tables(StackGuard.cr(-1286651979)).Rows(.Position)(StackGuard.cr(-1286657528)) = EndTextBox.Text & ""
            _bookingData.Tables(StackGuard.cr(-1286651979)).Rows(.Position)(StackGuard.cr(-1286644892)) = DescriptionBox.Text & ""
            _bookingData.Tables(StackGuard.cr(-1286651979)).Rows(.Position)(StackGuard.cr(-1286645626)) = ReferenceBox.Text & ""
            ' The place keys are written from the shared AppHelpers fields, so the stored values
            ' are whatever LoadSelectedRow or SwapEntries last put there.
            _bookingData.Tables(StackGuard.cr(-1286651979)).Rows(.Position)(StackGuard.cr(-1286645621)) = AppHelpers.FromAirfieldKey
            _bookingData.Tables(StackGuard.cr(-1286651979)).Rows(.Position)(StackGuard.cr(-1286645589)) = AppHelpers.ToAirfieldKey
            _bookingData.Tables(StackGuard.cr(-1286651979)).Rows(.Position)(StackGuard.cr(-1286644879)) = ArrivalDatePicker.Value
            _bookingData.Tables(StackGuard.cr(-1286651979)).Rows(.Position)(StackGuard.cr(-1286645615)) = ArrivalTimePicker.Value
            _bookingData.Tables(StackGuard.cr(-1286651979)).Rows(.Position)(StackGuard.cr(-1286644816)) = BeginFlightTimeBox.Mins
            _bookingData.Tables(StackGuard.cr(-1286651979)).Rows(.Position)(StackGuard.cr(-1286644790)) = PostFlightTimeBox.Mins
            _bookingData.Tables(StackGuard.cr(-1286651979)).Rows(.Position)(StackGuard.cr(-1286644793)) = DepartureBlockTimeBox.Mins
            _bookingData.Tables(StackGuard.cr(-1286651979)).Rows(.Position)(StackGuard.cr(-1286644783)) = ArrivalBlockTimeBox.Mins
            _bookingData.Tables(StackGuard.cr(-1286651979)).Rows(.Position)(StackGuard.cr(-1286644760)) = ToV6TimeBox.Mins
            _bookingData.Tables(StackGuard.cr(-1286651979)).Rows(.Position)(StackGuard.cr(-1286644766)) = ToV8TimeBox.Mins
            _bookingData.Tables(StackGuard.cr(-1286651979)).Rows(.Position)(StackGuard.cr(-1286644737)) = PreFlightTimeBox.Mins
            _bookingData.Tables(StackGuard.cr(-1286651979)).Rows(.Position)(StackGuard.cr(-1286644983)) = CrewTimeBox.Mins
            _bookingData.Tables(StackGuard.cr(-1286651979)).Rows(.Position)(StackGuard.cr(-1286644992)) = NightTimeBox3.Mins
            _bookingData.Tables(StackGuard.cr(-1286651979)).Rows(.Position)(StackGuard.cr(-1286645675)) = CommentBox.Text & ""
            ' These four boxes are stored as numbers. Val gives 0 for empty or non-numeric text,
            ' so "12a" is saved as 12.
            _bookingData.Tables(StackGuard.cr(-1286651979)).Rows(.Position)(StackGuard.cr(-1286644964)) = Val(NightBox.Text & "")
            _bookingData.Tables(StackGuard.cr(-1286651979)).Rows(.Position)(StackGuard.cr(-1286644952)) = Val(IdBox.Text & "")
            _bookingData.Tables(StackGuard.cr(-1286651979)).Rows(.Position)(StackGuard.cr(-1286644954)) = Val(NameBox.Text & "")
            _bookingData.Tables(StackGuard.cr(-1286651979)).Rows(.Position)(StackGuard.cr(-1286644942)) = Val(CodeBox.Text & "")
            _bookingData.Tables(StackGuard.cr(-1286651979)).Rows(.Position)(StackGuard.cr(-1286634038)) = HomeBaseComboBox.Text & ""
            _bookingData.Tables(StackGuard.cr(-1286651979)).Rows(.Position)(StackGuard.cr(-1286657495)) = NightTimeBox1.Mins
            _bookingData.Tables(StackGuard.cr(-1286651979)).Rows(.Position)(StackGuard.cr(-1286644928)) = NightTimeBox2.Mins
            _bookingData.Tables(StackGuard.cr(-1286651979)).Rows(.Position)(StackGuard.cr(-1286644900)) = ToFlightTimeBox.Mins
            _bookingData.Tables(StackGuard.cr(-1286651979)).Rows(.Position)(StackGuard.cr(-1286644888)) = EndFlightTimeBox.Mins
            ' Rebuilds the one-based position text from the same CurrencyManager that selected the
            ' row.
            SearchTextBox.Text = StackGuard.cr(-1286630790) & (.Position + 1).ToString & StackGuard.cr(-1286630519) & .Count.ToString
            ' The whole table goes to _adapter through a late-bound call by method name, and only
            ' after every column of the row has been set.
            CallByName(_adapter, StackGuard.cr(-1286703254), CallType.Method, _bookingData.Tables(StackGuard.cr(-1286651979)))
        End With

        ' Turns these two buttons back on, since LoadSelectedRow disables them when the list is
        ' empty.
        UndoButton.Enabled = True
        ResetButton.Enabled = True

    End Sub

    ''' <summary>
    ''' Clears the result labels, waits for any running computation to end and starts a new one.
    ''' ShowTotals fills the labels again when that run completes.
    ''' </summary>
    Public Sub Recalculate() Handles RefreshTimer.Tick
        ' Each change turns the timer on again, so one tick recalculates once.
        RefreshTimer.Enabled = False

        ' Blanking the labels first keeps stale totals off the screen while the new computation
        ' runs.
        RatingLabel.Text = String.Empty
        StatusLabel.Text = String.Empty
        SummaryLabel.Text = String.Empty
        TimeLabel.Text = String.Empty
        DateLabel.Text = String.Empty
        TitleLabel.Text = String.Empty
        TotalLabel.Text = String.Empty

        ' RunWorkerAsync throws while the worker is still busy, so this loop keeps processing UI
        ' messages until the earlier run has ended.
        While (SaveWorker.IsBusy)
            Application.DoEvents()
        End While

        SaveWorker.RunWorkerAsync()

    End Sub

    ''' <summary>
    ''' Runs on SaveWorker's thread and leaves its results in AppHelpers fields, which ShowTotals
    ''' reads after completion.
    ''' </summary>
    Private Sub ComputeTotals(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles SaveWorker.DoWork
        Try

            ' The coordinates start at 0 and stay 0 for a place that LookupCoordinates can't find.
            Dim latPIC As Double = 0, latDEPT As Double = 0
            Dim lonPIC As Double = 0, lonDEPT As Double = 0

            ' Both place codes are needed. DayMinutes and NightMinutes are reset first, so
            ' returning here leaves ShowTotals showing zero rather than earlier values.
            AppHelpers.DayMinutes = 0
            AppHelpers.NightMinutes = 0
            If String.IsNullOrEmpty(AppHelpers.FromAirfieldKey) OrElse String.IsNullOrEmpty(AppHelpers.ToAirfieldKey) Then
                Return
            End If

            LookupCoordinates(AppHelpers.FromAirfieldKey, latPIC, lonPIC)
            LookupCoordinates(AppHelpers.ToAirfieldKey, latDEPT, lonDEPT)

            Dim difference As TimeSpan = ArrivalTimePicker.Value - ArrivalDatePicker.Value
            ' Convert.ToInt32 rounds fractional minutes to the nearest whole number.
            _currentTotal = System.Convert.ToInt32(difference.TotalMinutes)
            ' Folds the difference into a single day. 210 stays 210, -45 becomes 1395, and exactly
            ' 1440 becomes 0, so the trip length passed on runs from 0 to 1439 for differences
            ' within one day either way.
            _currentTotal = (_currentTotal + 1440) Mod 1440

            ' The start is given as minutes after midnight of ArrivalDatePicker, so 14:35 gives
            ' 875.
            Dim start_time As Long = ArrivalDatePicker.Value.Hour * 60 + ArrivalDatePicker.Value.Minute
            AppHelpers.DayMinutes = 0
            AppHelpers.NightMinutes = 0

            ' Receives both coordinate pairs, the entry date, the trip length and the start
            ' minute. ShowTotals then reads DayMinutes, NightMinutes, DistanceArcMinutes and
            ' AverageSpeed from AppHelpers.
            AppHelpers.CalculateTravelSunEvents(
                latPIC,
                lonPIC,
                latDEPT,
                lonDEPT,
                DateTimePicker.Value,
                _currentTotal,
                start_time
            )

        Catch ex As Exception

            ' Errors end up here, including a failed coordinate lookup rethrown by
            ' LookupCoordinates. Because they are caught, the worker still completes normally and
            ' ShowTotals still runs.
            MessageBox.Show(
                StackGuard.cr(-1286703257) + ex.Message,
                StackGuard.cr(-1286664340),
                MessageBoxButtons.OK,
                MessageBoxIcon.Error
            )

        End Try
    End Sub

    ''' <summary>
    ''' Runs on every completion of SaveWorker, including after the early return or a caught error,
    ''' and shows whatever AppHelpers holds at that moment.
    ''' </summary>
    Private Sub ShowTotals(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles SaveWorker.RunWorkerCompleted

        RatingLabel.Text = StackGuard.cr(-1286703999)
        ' TimeLabel shows the sum of day and night minutes, DateLabel the day part and TitleLabel
        ' the night part, each formatted as decimal hours by AppHelpers.
        TimeLabel.Text = AppHelpers.FormatDecimalHours(
            AppHelpers.DayMinutes +
            AppHelpers.NightMinutes
        )
        ' Distance and average speed are placed into a format string in that order.
        TotalLabel.Text = String.Format(StackGuard.cr(-1286703970), AppHelpers.DistanceArcMinutes, AppHelpers.AverageSpeed)

        StatusLabel.Text = StackGuard.cr(-1286657304)
        DateLabel.Text = AppHelpers.FormatDecimalHours(AppHelpers.DayMinutes)
        SummaryLabel.Text = StackGuard.cr(-1286657507)
        TitleLabel.Text = AppHelpers.FormatDecimalHours(AppHelpers.NightMinutes)

    End Sub

    ''' <summary>
    ''' Prepares _command through late-bound calls, passing placeCode along with a fixed string. It
    ''' then fills _placeData through _dataAdapter and reads two columns of the first row as doubles
    ''' into lat and lng.
    ''' </summary>
    Private Sub LookupCoordinates(ByVal placeCode As String, ByRef lat As Double, ByRef lng As Double)

        CallByName(CallByName(_command, StackGuard.cr(-1286703913), CallType.Get), StackGuard.cr(-1286664195), CallType.Method)
        CallByName(_command, StackGuard.cr(-1286703904), CallType.Let, StackGuard.cr(-1286703875))
        CallByName(CallByName(_command, StackGuard.cr(-1286704081), CallType.Get), StackGuard.cr(-1286664446), CallType.Method, StackGuard.cr(-1286645229), placeCode)

        ' Cleared first, so that after the fill table 0 holds only this lookup's rows.
        _placeData.Clear()

        Try

            CallByName(_dataAdapter, StackGuard.cr(-1286704072), CallType.Method, _placeData)

            ' Only the first matching row is used. If no row matches, lat and lng keep the
            ' caller's values, which are 0 in ComputeTotals. A failed fill is passed on to the caller.
            If (_placeData.Tables(0).Rows.Count > 0) Then
                lat = System.Convert.ToDouble(_placeData.Tables(0).Rows(0)(StackGuard.cr(-1286659475)))
                lng = System.Convert.ToDouble(_placeData.Tables(0).Rows(0)(StackGuard.cr(-1286659465)))
            End If

        Catch
            ' Cleared again before rethrowing, so a failed lookup leaves no partial rows behind
            ' for the next call.
            _placeData.Clear()
            Throw
        End Try

        ' Cleared after use as well, so _placeData is empty between lookups.
        _placeData.Clear()

    End Sub

    ''' <summary>
    ''' Swaps both the display texts and the AppHelpers keys, so each text stays paired with its
    ''' key. The row itself changes only when SaveCurrentRow runs.
    ''' </summary>
    Private Sub SwapEntries(sender As Object, e As EventArgs) Handles BrowseButton.Click
        Dim tmp As String = DescriptionBox.Text
        DescriptionBox.Text = ReferenceBox.Text
        ReferenceBox.Text = tmp

        tmp = AppHelpers.FromAirfieldKey
        AppHelpers.FromAirfieldKey = AppHelpers.ToAirfieldKey
        AppHelpers.ToAirfieldKey = tmp

        HelpToolTip.SetToolTip(DescriptionBox, BuildDetailText(AppHelpers.FromAirfieldKey))
        PlaneToolTip.SetToolTip(ReferenceBox, BuildDetailText(AppHelpers.ToAirfieldKey))

        ' Starting the timer leads to Recalculate on its next tick, which computes the totals for
        ' the swapped direction.
        RefreshTimer.Enabled = True
    End Sub
End Class
