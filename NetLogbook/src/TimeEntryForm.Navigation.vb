' Drives record navigation and editing on a form over one table of the _bookingData DataSet, whose
' name comes from StackGuard.GetString(-1286651979). Each move goes through the form's
' BindingContext manager for that table and then calls LoadSelectedRow, so the controls follow the
' manager's Position. LoadFormData must run first: it creates the data objects by type name from
' AppHelpers.HostAssembly, links them through CallByName, fills the table and starts on its last
' row. SaveNewRecord and DeleteRecord write changes through _adapter. The closing handler stores
' the window location in the settings.
Imports System.Environment
Imports System.ComponentModel
Imports System
Imports System.Drawing.Drawing2D
Imports System.Data
Imports System.Text

Partial Public NotInheritable Class TimeEntryForm
    Inherits System.Windows.Forms.Form




    ''' <summary>
    ''' Steps one row forward. At the last row (Position = Count - 1) it beeps instead, so Position
    ''' is never pushed past the end.
    ''' </summary>
    Private Sub MoveNextRecord(ByVal sender As Object, ByVal e As EventArgs) Handles CloseButton.Click
        With Me.BindingContext(_bookingData.Tables(StackGuard.GetString(-1286651979)))
            If .Position = .Count - 1 Then
                Beep()
            Else
                .Position += 1
                LoadSelectedRow()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Steps one row back, the mirror of MoveNextRecord. At row 0 it beeps and leaves Position
    ''' unchanged.
    ''' </summary>
    Private Sub MovePreviousRecord(ByVal sender As Object, ByVal e As EventArgs) Handles DeleteButton.Click
        With Me.BindingContext(_bookingData.Tables(StackGuard.GetString(-1286651979)))
            If .Position = 0 Then
                Beep()
            Else
                .Position -= 1
                LoadSelectedRow()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Jumps to the last row, which is also where LoadFormData and SaveNewRecord leave the form.
    ''' </summary>
    Private Sub MoveToLastRecord(ByVal sender As Object, ByVal e As EventArgs) Handles AddButton.Click
        Dim manager As BindingManagerBase = Me.BindingContext(_bookingData.Tables(StackGuard.GetString(-1286651979)))
        manager.Position = manager.Count - 1
        LoadSelectedRow()
    End Sub

    ''' <summary>
    ''' Jumps to row 0 and reloads the controls from it.
    ''' </summary>
    Private Sub MoveToFirstRecord(ByVal sender As Object, ByVal e As EventArgs) Handles CopyButton.Click
        Me.BindingContext(_bookingData.Tables(StackGuard.GetString(-1286651979))).Position = 0
        LoadSelectedRow()
    End Sub

    ''' <summary>
    ''' Invokes a named method on the airfields connection before saving. The stored point is
    ''' Location only in the Normal state. When minimized or maximized, RestoreBounds.Location is
    ''' used, so the saved value is always the normal-window position.
    ''' </summary>
    Private Sub SaveSettingsOnClose(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        CallByName(AppHelpers.GetAirfieldsConnection(), StackGuard.GetString(-1286653065), CallType.Method)
        SettingsAccess.Settings.LogEntryLocation = If(WindowState = FormWindowState.Normal, Location, RestoreBounds.Location)
        SettingsAccess.Settings.Save()
    End Sub

    Private Sub LoadFormData(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Location = SettingsAccess.Settings.LogEntryLocation
        WindowState = FormWindowState.Normal
        '-inizzializzo gli oggetti
        _autoCompleteCommand = AppHelpers.HostAssembly.CreateInstance(StackGuard.GetString(-1286662555))
        _autoCompleteAdapter = AppHelpers.HostAssembly.CreateInstance(StackGuard.GetString(-1286662242))
        _adapter = AppHelpers.HostAssembly.CreateInstance(StackGuard.GetString(-1286662242))

        _commandObject = AppHelpers.HostAssembly.CreateInstance(StackGuard.GetString(-1286662555))
        _reportObject = AppHelpers.HostAssembly.CreateInstance(StackGuard.GetString(-1286662193))

        _command = AppHelpers.HostAssembly.CreateInstance(StackGuard.GetString(-1286662555))
        _dataAdapter = AppHelpers.HostAssembly.CreateInstance(StackGuard.GetString(-1286662242))

        _parameterValue = AppHelpers.HostAssembly.CreateInstance(StackGuard.GetString(-1286662555))
        _parameterFormatter = AppHelpers.HostAssembly.CreateInstance(StackGuard.GetString(-1286662242))

        _equipmentCommand = AppHelpers.HostAssembly.CreateInstance(StackGuard.GetString(-1286662555))
        _equipmentAdapter = AppHelpers.HostAssembly.CreateInstance(StackGuard.GetString(-1286662242))


        ' Links the objects in pairs by setting named properties. Each object from the -1286662242
        ' name receives one from the -1286662555 name, and _commandObject receives the logbook
        ' connection. As a result, _adapter works against the logbook database through
        ' _commandObject.
        CallByName(_dataAdapter, StackGuard.GetString(-1286704830), CallType.Set, _command)
        CallByName(_parameterFormatter, StackGuard.GetString(-1286704801), CallType.Set, _parameterValue)
        CallByName(_equipmentAdapter, StackGuard.GetString(-1286704792), CallType.Set, _equipmentCommand)
        CallByName(_autoCompleteAdapter, StackGuard.GetString(-1286704795), CallType.Set, _autoCompleteCommand)
        CallByName(_commandObject, StackGuard.GetString(-1286704770), CallType.Set, AppHelpers.GetLogbookConnection())
        CallByName(_adapter, StackGuard.GetString(-1286703477), CallType.Set, _commandObject)


        ' The inner call reads an object from _equipmentAdapter, and the value is then set on that
        ' object rather than on the adapter.
        CallByName(CallByName(_equipmentAdapter, StackGuard.GetString(-1286703484), CallType.Get), StackGuard.GetString(-1286662393), CallType.Set, AppHelpers.GetLogbookConnection())


        _reportObject = AppHelpers.HostAssembly.CreateInstance(StackGuard.GetString(-1286662193))
        CallByName(_adapter, StackGuard.GetString(-1286703471), CallType.Set, _commandObject)
        CallByName(_commandObject, StackGuard.GetString(-1286703446), CallType.Set, StackGuard.GetString(-1286703449))
        CallByName(_reportObject, StackGuard.GetString(-1286703186), CallType.Set, _adapter)
        ' _command is set to CommandType.Text and given the airfields connection. _dataAdapter
        ' received _command above, so it works against the airfields database while _adapter uses
        ' the logbook one.
        CallByName(_command, StackGuard.GetString(-1286703173), CallType.Set, CommandType.Text)
        CallByName(_command, StackGuard.GetString(-1286703180), CallType.Set, AppHelpers.GetAirfieldsConnection())

        ' Empties the DataSet, then makes two named calls on _adapter. The first carries
        ' SchemaType.Source; the second carries only the DataSet and the table name. The table
        ' must exist in _bookingData after them, because the following lines index it by that
        ' name.
        _bookingData.Clear()
        CallByName(_adapter, StackGuard.GetString(-1286703167), CallType.Method, _bookingData, SchemaType.Source, StackGuard.GetString(-1286651979))
        CallByName(_adapter, StackGuard.GetString(-1286703142), CallType.Method, _bookingData, StackGuard.GetString(-1286651979))
        ' With rows present, the form starts on the last one. An empty table disables UndoButton
        ' and ResetButton, and ResetButton is what triggers DeleteRecord.
        If _bookingData.Tables(StackGuard.GetString(-1286651979)).Rows.Count > 0 Then
            BindingContext(_bookingData.Tables(StackGuard.GetString(-1286651979))).Position = BindingContext(_bookingData.Tables(StackGuard.GetString(-1286651979))).Count - 1
        Else
            Me.UndoButton.Enabled = False
            Me.ResetButton.Enabled = False
        End If
        ' The combo items are set up and LoadItemsAsync is started before LoadSelectedRow fills
        ' the controls from the current row.
        InitializeComboItems()
        LoadItemsAsync()
        LoadSelectedRow()
        ' An option value of -1, which is True as an integer in VB, switches every listed time box
        ' to DecHM together.
        If AppHelpers.OptionValues(9) = -1 Then
            Me.BeginFlightTimeBox.DecHM = True
            Me.PostFlightTimeBox.DecHM = True
            Me.DepartureBlockTimeBox.DecHM = True
            Me.ArrivalBlockTimeBox.DecHM = True
            Me.ToFlightTimeBox.DecHM = True
            Me.ToV6TimeBox.DecHM = True
            Me.ToV8TimeBox.DecHM = True
            Me.PreFlightTimeBox.DecHM = True
            Me.CrewTimeBox.DecHM = True
            Me.EndFlightTimeBox.DecHM = True
            Me.NightTimeBox1.DecHM = True
            Me.NightTimeBox2.DecHM = True
            Me.NightTimeBox3.DecHM = True
        End If

        ' _isLoading is cleared only after every step above has run.
        _isLoading = False

    End Sub

    Private Sub EditFirstValue(ByVal sender As Object, ByVal e As EventArgs) Handles PrintButton.Click
        ' The dialog is modal; its choice is read back afterwards from AppHelpers shared values,
        ' not from the dialog object.
        Dim dialog As New EditDialog
        dialog.ShowDialog()
        ' The description is replaced only when PickedAirfield differs from the compared string, but
        ' FromAirfieldKey is overwritten in every case.
        If AppHelpers.PickedAirfield <> StackGuard.GetString(-1286653321) Then
            Me.DescriptionBox.Text = AppHelpers.PickedAirfieldName
        End If

        ' FromAirfieldKey stays paired with the description text; SaveNewRecord writes the two
        ' together.
        AppHelpers.FromAirfieldKey = AppHelpers.PickedAirfieldKey

    End Sub

    ''' <summary>
    ''' Works like EditFirstValue, but fills ReferenceBox and ToAirfieldKey from the same picked
    ''' values.
    ''' </summary>
    Private Sub EditSecondValue(ByVal sender As Object, ByVal e As EventArgs) Handles NextButton.Click
        Dim dialog As New EditDialog
        dialog.ShowDialog()
        If AppHelpers.PickedAirfield <> StackGuard.GetString(-1286653321) Then
            Me.ReferenceBox.Text = AppHelpers.PickedAirfieldName
        End If

        ' ToAirfieldKey stays paired with the detail text in the same way.
        AppHelpers.ToAirfieldKey = AppHelpers.PickedAirfieldKey
    End Sub

    Private Sub SelectProfile(ByVal sender As Object, ByVal e As EventArgs) Handles ExportButton.Click
        ' Trims and upper-cases the BaseComboBox text, pre-fills ProfileForm's name box with it
        ' and shows the form modally through My.Forms. The items are reloaded only when the form
        ' closes with OK.
        AppHelpers.SelectedAircraft = Trim(DirectCast(Me.BaseComboBox, ComboBox).Text).ToUpper

        My.Forms.ProfileForm.ProfileNameTextBox.Text = AppHelpers.SelectedAircraft
        My.Forms.ProfileForm.ShowDialog()
        If My.Forms.ProfileForm.DialogResult = DialogResult.OK Then
            LoadItemsAsync()
        End If

    End Sub

    Private Sub JumpToDate(ByVal sender As Object, ByVal e As EventArgs) Handles RefreshButton.Click
        Dim FindDate As String
        ' IsDate guards the conversion. Text that is not a date leaves Position unchanged.
        FindDate = InputBox(StackGuard.GetString(-1286703145), StackGuard.GetString(-1286641586))
        If IsDate(FindDate) = True Then
            Dim sDate As Date
            sDate = Convert.ToDateTime(FindDate)
            With Me.BindingContext(_bookingData.Tables(StackGuard.GetString(-1286651979)))
                .Position = .Count - 1
                ' Walks back from the last row while that row's date column is later than the
                ' entered date, stopping at row 0. Example with rows dated 1, 5 and 9 Mar and
                ' input 6 Mar: the walk starts at 2 (9 Mar is later), moves to 1 (5 Mar is not
                ' later) and stops there. The +1 then lands on row 2. When the walk ends at row 0,
                ' no step is added, so row 0 is shown.
                Do While .Position > 0 AndAlso _bookingData.Tables(StackGuard.GetString(-1286651979)).Rows(.Position)(StackGuard.GetString(-1286644879)) > sDate
                    .Position -= 1
                Loop
                If .Position > 0 Then .Position += 1
            End With
            LoadSelectedRow()
        End If
    End Sub

    ''' <summary>
    ''' Runs the same date search for a given date, but only while RefreshButton is enabled. Any
    ''' exception in the search is swallowed, leaving Position wherever the walk had reached and
    ''' skipping LoadSelectedRow.
    ''' </summary>
    Public Sub FindRecordByDate(ByVal targetDate As Date)
        If Me.RefreshButton.Enabled Then
            Try
                With Me.BindingContext(_bookingData.Tables(StackGuard.GetString(-1286651979)))
                    .Position = .Count - 1
                    Do While .Position > 0 AndAlso _bookingData.Tables(StackGuard.GetString(-1286651979)).Rows(.Position)(StackGuard.GetString(-1286644879)) > targetDate
                        .Position -= 1
                    Loop
                    If .Position > 0 Then .Position += 1
                End With
                LoadSelectedRow()
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub CloseForm(ByVal sender As Object, ByVal e As EventArgs) Handles ApproveButton.Click
        ' Close raises FormClosing, so SaveSettingsOnClose runs from here. Exceptions from Close
        ' are swallowed.
        Try
            Close()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub SaveNewRecord(ByVal sender As Object, ByVal e As EventArgs) Handles RejectButton.Click
        Try
            ' The four text boxes are read only after the manager is on the last row and
            ' LoadSelectedRow has run for it.
            BindingContext(_bookingData.Tables(StackGuard.GetString(-1286651979))).Position = BindingContext(_bookingData.Tables(StackGuard.GetString(-1286651979))).Count - 1
            LoadSelectedRow()
            _entryCode = StartTextBox.Text
            _entryName = EndTextBox.Text
            _entryNote = DescriptionBox.Text
            _entryDetail = ReferenceBox.Text

            'NEW DATE
            Dim srow As DataRow
            Dim i As Integer
            Dim newcols() As String
            Dim NewStartDate As Date

            NewStartDate = ArrivalTimePicker.Value
            AppHelpers.SelectedAircraft = DirectCast(BaseComboBox, ComboBox).Text
            Dim startDate As Date = ArrivalDatePicker.Value
            Dim logDate As Date = ArrivalTimePicker.Value


            ' A time picker value earlier than the date picker value is taken to fall on the next
            ' day. Example: date picker 10 Mar 08:00 and time picker 10 Mar 07:30 move both
            ' logDate and NewStartDate to 11 Mar, so under option 0 = 1 the row gets 11 Mar.
            If logDate < startDate Then
                logDate = logDate.AddDays(1)
                NewStartDate = NewStartDate.AddDays(1)
            End If
            'NEW DATE END
            srow = _bookingData.Tables(StackGuard.GetString(-1286651979)).NewRow

            ' An option of 1 starts the row on the computed start date; any other value on today.
            Dim rowDate As Date = If(AppHelpers.OptionValues(0) = 1, NewStartDate.Date, Now.Date)
            srow(StackGuard.GetString(-1286644879)) = rowDate
            srow(StackGuard.GetString(-1286645615)) = rowDate

            ' For the aircraft, code and name columns, an option of 0 writes the matching
            ' LabelTexts entry instead of the entered value.
            If AppHelpers.OptionValues(1) = 0 Then srow(StackGuard.GetString(-1286645728)) = AppHelpers.LabelTexts(0) Else srow(StackGuard.GetString(-1286645728)) = AppHelpers.SelectedAircraft
            If AppHelpers.OptionValues(2) = 0 Then srow(StackGuard.GetString(-1286645702)) = AppHelpers.LabelTexts(1) Else srow(StackGuard.GetString(-1286645702)) = _entryCode
            If AppHelpers.OptionValues(3) = 0 Then srow(StackGuard.GetString(-1286645707)) = AppHelpers.LabelTexts(2) Else srow(StackGuard.GetString(-1286645707)) = _entryName
            ' Under option 6 the detail and note go to swapped columns. Each text still travels
            ' with its own value: the note with FromAirfieldKey and the detail with ToAirfieldKey.
            If AppHelpers.OptionValues(6) = -1 Then


                srow(StackGuard.GetString(-1286644892)) = _entryDetail
                srow(StackGuard.GetString(-1286645621)) = AppHelpers.ToAirfieldKey.ToString


                srow(StackGuard.GetString(-1286645626)) = _entryNote
                srow(StackGuard.GetString(-1286645589)) = AppHelpers.FromAirfieldKey.ToString


            Else
                ' Without option 6, each of options 4 and 5 decides a text column and its key
                ' column together. A value of 0 writes LabelTexts 3 and 5 (or 4 and 7); any other
                ' value writes the note with FromAirfieldKey (or the detail with ToAirfieldKey).
                If AppHelpers.OptionValues(4) = 0 Then srow(StackGuard.GetString(-1286644892)) = AppHelpers.LabelTexts(3) Else srow(StackGuard.GetString(-1286644892)) = _entryNote
                If AppHelpers.OptionValues(4) = 0 Then srow(StackGuard.GetString(-1286645621)) = AppHelpers.LabelTexts(5).ToString Else srow(StackGuard.GetString(-1286645621)) = AppHelpers.FromAirfieldKey.ToString


                If AppHelpers.OptionValues(5) = 0 Then srow(StackGuard.GetString(-1286645626)) = AppHelpers.LabelTexts(4) Else srow(StackGuard.GetString(-1286645626)) = _entryDetail
                If AppHelpers.OptionValues(5) = 0 Then srow(StackGuard.GetString(-1286645589)) = AppHelpers.LabelTexts(7).ToString Else srow(StackGuard.GetString(-1286645589)) = AppHelpers.ToAirfieldKey.ToString
            End If


            ' The seventeen columns listed here start at 0, and the two after them start as empty
            ' strings, so each of these columns has a value when the row is added.
            newcols = {StackGuard.GetString(-1286644816), StackGuard.GetString(-1286644790), StackGuard.GetString(-1286644793), StackGuard.GetString(-1286644783), StackGuard.GetString(-1286644760), StackGuard.GetString(-1286644766), StackGuard.GetString(-1286644737), StackGuard.GetString(-1286644983), StackGuard.GetString(-1286657495), StackGuard.GetString(-1286644992), StackGuard.GetString(-1286644964), StackGuard.GetString(-1286644954), StackGuard.GetString(-1286644952), StackGuard.GetString(-1286644942), StackGuard.GetString(-1286644928), StackGuard.GetString(-1286644900), StackGuard.GetString(-1286644888)}
            i = 0
            Dim columnName As String
            Do While i < newcols.Length
                columnName = newcols(i)
                srow(columnName) = 0
                i += 1
            Loop

            srow(StackGuard.GetString(-1286645669)) = String.Empty
            srow(StackGuard.GetString(-1286645675)) = String.Empty

            _bookingData.Tables(StackGuard.GetString(-1286651979)).Rows.Add(srow)

            ' The row is written through a named _adapter method that takes the table. The DataSet
            ' is then cleared and refilled, so from here on the table holds reloaded rows, not
            ' srow itself.
            CallByName(_adapter, StackGuard.GetString(-1286703111), CallType.Method, _bookingData.Tables(StackGuard.GetString(-1286651979)))
            _bookingData.Clear()
            CallByName(_adapter, StackGuard.GetString(-1286703118), CallType.Method, _bookingData, StackGuard.GetString(-1286651979))
            ' Position is set to 0 and then to the last row, so the manager ends on the last row
            ' of the reloaded table.
            BindingContext(_bookingData.Tables(StackGuard.GetString(-1286651979))).Position = 0

            BindingContext(_bookingData.Tables(StackGuard.GetString(-1286651979))).Position = BindingContext(_bookingData.Tables(StackGuard.GetString(-1286651979))).Count - 1
            LoadSelectedRow()
            ' Resets the three pickers to the date-only value that was used for the row: the
            ' computed start date under option 0 = 1, otherwise today.
            If AppHelpers.OptionValues(0) = 1 Then
                ArrivalDatePicker.Value = NewStartDate.Date
                ArrivalTimePicker.Value = NewStartDate.Date
                DateTimePicker.Value = NewStartDate.Date
            Else
                ArrivalDatePicker.Value = Now.Date
                ArrivalTimePicker.Value = Now.Date
                DateTimePicker.Value = Now.Date
            End If
            EnableEditControls()
            ResetButton.Enabled = True
            PreviousButton.Enabled = False
            ArrivalDatePicker.Focus()
        Catch ex As Exception
            ' Any failure in the sequence, including the adapter calls, shows the exception
            ' message. Steps already done, such as adding the row, are not undone here.
            MessageBox.Show(StackGuard.GetString(-1286703345) & ex.Message, StackGuard.GetString(-1286664340), MessageBoxButtons.OK)
        End Try

    End Sub

    Private Sub DeleteRecord(ByVal sender As Object, ByVal e As EventArgs) Handles ResetButton.Click

        ' On Yes, the row is marked deleted and written through _adapter. Position then steps
        ' forward one, and the controls and the parent list are reloaded.
        If MessageBox.Show(StackGuard.GetString(-1286639792), StackGuard.GetString(-1286639752), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
            GetCurrentRow().Delete()
            CallByName(_adapter, StackGuard.GetString(-1286703317), CallType.Method, _bookingData.Tables(StackGuard.GetString(-1286651979)))
            Me.BindingContext(_bookingData.Tables(StackGuard.GetString(-1286651979))).Position += 1
            LoadSelectedRow()
            RefreshParentList()

            ' Once the table has no rows, the same two buttons that LoadFormData disables for an
            ' empty table are disabled here.
            If _bookingData.Tables(StackGuard.GetString(-1286651979)).Rows.Count = 0 Then

                Me.UndoButton.Enabled = False
                Me.ResetButton.Enabled = False
            End If
        End If
    End Sub

    Public Function GetCurrentRow() As DataRow
        ' A DataTable's binding manager yields DataRowView items, so Current is cast to
        ' DataRowView and its underlying DataRow is returned.
        Return DirectCast(Me.BindingContext(_bookingData.Tables(StackGuard.GetString(-1286651979))).Current, DataRowView).Row
    End Function


End Class
