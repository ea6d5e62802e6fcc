Imports System.ComponentModel
Imports System.Text

Partial Public NotInheritable Class TimeEntryForm
    Inherits Form

    ''' <summary>
    ''' Both lookups now point at the same key. With ToAirfieldKey equal to FromAirfieldKey, the option 14
    ''' checks below skip updating NightTimeBox2.
    ''' </summary>
    Private Sub SyncFirstSelection(sender As Object, e As EventArgs) Handles HelpButton.Click
        ReferenceBox.Text = DescriptionBox.Text
        AppHelpers.ToAirfieldKey = AppHelpers.FromAirfieldKey
        PlaneToolTip.SetToolTip(ReferenceBox, BuildDetailText(AppHelpers.ToAirfieldKey))
        RefreshTimer.Enabled = True
    End Sub

    Private Sub ResetBoundsAndDisable(sender As Object, e As EventArgs) Handles TimeRowButton0.Click
        BeginFlightTimeBox.Mins = AppHelpers.DayMinutes
        ToV6TimeBox.Mins = AppHelpers.NightMinutes
        DepartureBlockTimeBox.Mins = 0
        PreFlightTimeBox.Mins = 0

        ' The pending boxes take the same counters, but only when option 15 is set. This must run
        ' before the counters are zeroed.
        If AppHelpers.OptionValues(15) <> 0 Then
            ToFlightTimeBox.Mins = AppHelpers.DayMinutes
            EndFlightTimeBox.Mins = AppHelpers.NightMinutes
            TimeRowButton4.Enabled = False
        End If

        AppHelpers.DayMinutes = 0
        AppHelpers.NightMinutes = 0

        If AppHelpers.OptionValues(14) <> 0 Then
            ' FromAirfieldKey holds the key from the first lookup and ToAirfieldKey the key from the
            ' second. The total is only written when the two keys differ.
            If AppHelpers.FromAirfieldKey <> AppHelpers.ToAirfieldKey Then
                NightTimeBox2.Mins = _currentTotal
            End If
        End If


        TimeRowButton0.Enabled = False
        TimeRowButton1.Enabled = False
        TimeRowButton2.Enabled = False
        TimeRowButton3.Enabled = False
    End Sub

    Private Sub ApplyCurrentBounds(sender As Object, e As EventArgs) Handles TimeRowButton1.Click
        PostFlightTimeBox.Mins = AppHelpers.DayMinutes
        ToV8TimeBox.Mins = AppHelpers.NightMinutes
        ' The counters are consumed once, so a later handler does not apply the same values again.
        AppHelpers.DayMinutes = 0
        AppHelpers.NightMinutes = 0

        If AppHelpers.OptionValues(11) <> 0 Then
            If AppHelpers.TakeOffByDay Then
                NightBox.Text = StackGuard.cr(-1286650131)
            Else
                IdBox.Text = StackGuard.cr(-1286650131)
            End If
        End If

        If AppHelpers.OptionValues(12) <> 0 Then
            If AppHelpers.LandingByDay Then
                NameBox.Text = StackGuard.cr(-1286650131)
            Else
                CodeBox.Text = StackGuard.cr(-1286650131)
            End If
        End If

        If AppHelpers.OptionValues(13) <> 0 Then
            ' Val returns 0 for text that does not start with a number. For example, a total of 90
            ' and a label of "15" give 75, while a label of "abc" leaves 90.
            NightTimeBox1.Mins = _currentTotal - Val(AppHelpers.LabelTexts(6))
        End If

        If AppHelpers.OptionValues(14) <> 0 Then
            If AppHelpers.FromAirfieldKey <> AppHelpers.ToAirfieldKey Then
                NightTimeBox2.Mins = _currentTotal
            End If
        End If

        ' A default is filled in only when nothing is chosen, so the user's selection is kept.
        If HomeBaseComboBox.Text = String.Empty Then
            HomeBaseComboBox.Text = AppHelpers.LabelTexts(8)
        End If

        TimeRowButton0.Enabled = False
        TimeRowButton1.Enabled = False
        TimeRowButton2.Enabled = False
        TimeRowButton3.Enabled = False
    End Sub

    ''' <summary>
    ''' This mirrors ResetBoundsAndDisable with the pairs swapped. The second pair takes the
    ''' counters and the first pair is cleared.
    ''' </summary>
    Private Sub ApplySecondBounds(sender As Object, e As EventArgs) Handles TimeRowButton2.Click
        DepartureBlockTimeBox.Mins = AppHelpers.DayMinutes
        PreFlightTimeBox.Mins = AppHelpers.NightMinutes
        BeginFlightTimeBox.Mins = 0
        ToV6TimeBox.Mins = 0
        AppHelpers.DayMinutes = 0
        AppHelpers.NightMinutes = 0

        If AppHelpers.OptionValues(14) <> 0 Then
            If AppHelpers.FromAirfieldKey <> AppHelpers.ToAirfieldKey Then
                NightTimeBox2.Mins = _currentTotal
            End If
        End If


        TimeRowButton0.Enabled = False
        TimeRowButton1.Enabled = False
        TimeRowButton2.Enabled = False
        TimeRowButton3.Enabled = False
    End Sub

    Private Sub ApplyLastBounds(sender As Object, e As EventArgs) Handles TimeRowButton3.Click
        ArrivalBlockTimeBox.Mins = AppHelpers.DayMinutes
        CrewTimeBox.Mins = AppHelpers.NightMinutes
        AppHelpers.DayMinutes = 0
        AppHelpers.NightMinutes = 0

        If AppHelpers.OptionValues(14) <> 0 Then
            If AppHelpers.FromAirfieldKey <> AppHelpers.ToAirfieldKey Then
                NightTimeBox2.Mins = _currentTotal
            End If
        End If

        TimeRowButton0.Enabled = False
        TimeRowButton1.Enabled = False
        TimeRowButton2.Enabled = False
        TimeRowButton3.Enabled = False
    End Sub

    ''' <summary>
    ''' Each counter is handled on its own. A nonzero value goes into both the pending and first
    ''' boxes and is then zeroed. A zero value leaves the counter alone and copies the first box
    ''' into the pending box.
    ''' </summary>
    Private Sub ApplyPendingBounds(sender As Object, e As EventArgs) Handles TimeRowButton4.Click
        If AppHelpers.DayMinutes <> 0 Then
            ToFlightTimeBox.Mins = AppHelpers.DayMinutes
            BeginFlightTimeBox.Mins = AppHelpers.DayMinutes

            If AppHelpers.OptionValues(11) <> 0 Then
                If AppHelpers.TakeOffByDay Then
                    NightBox.Text = StackGuard.cr(-1286650131)
                Else
                    IdBox.Text = StackGuard.cr(-1286650131)
                End If
            End If

            If AppHelpers.OptionValues(12) <> 0 Then
                If AppHelpers.LandingByDay Then
                    NameBox.Text = StackGuard.cr(-1286650131)
                Else
                    CodeBox.Text = StackGuard.cr(-1286650131)
                End If
            End If

            If AppHelpers.OptionValues(13) <> 0 Then
                NightTimeBox1.Mins = _currentTotal - Val(AppHelpers.LabelTexts(6))
            End If

            If AppHelpers.OptionValues(14) <> 0 Then
                If AppHelpers.FromAirfieldKey <> AppHelpers.ToAirfieldKey Then
                    NightTimeBox2.Mins = _currentTotal
                End If
            End If


            TimeRowButton0.Enabled = False
            TimeRowButton1.Enabled = False
            TimeRowButton2.Enabled = False
            TimeRowButton3.Enabled = False
            AppHelpers.DayMinutes = 0
        Else
            ToFlightTimeBox.Mins = BeginFlightTimeBox.Mins
        End If

        If AppHelpers.NightMinutes <> 0 Then
            EndFlightTimeBox.Mins = AppHelpers.NightMinutes
            ToV6TimeBox.Mins = AppHelpers.NightMinutes

            If AppHelpers.OptionValues(11) <> 0 Then
                If AppHelpers.TakeOffByDay Then
                    NightBox.Text = StackGuard.cr(-1286650131)
                Else
                    IdBox.Text = StackGuard.cr(-1286650131)
                End If
            End If

            If AppHelpers.OptionValues(12) <> 0 Then
                If AppHelpers.LandingByDay Then
                    NameBox.Text = StackGuard.cr(-1286650131)
                Else
                    CodeBox.Text = StackGuard.cr(-1286650131)
                End If
            End If

            If AppHelpers.OptionValues(13) <> 0 Then
                NightTimeBox1.Mins = _currentTotal - Val(AppHelpers.LabelTexts(6))
            End If

            If AppHelpers.OptionValues(14) <> 0 Then
                If AppHelpers.FromAirfieldKey <> AppHelpers.ToAirfieldKey Then
                    NightTimeBox2.Mins = _currentTotal
                End If
            End If


            TimeRowButton0.Enabled = False
            TimeRowButton1.Enabled = False
            TimeRowButton2.Enabled = False
            TimeRowButton3.Enabled = False
            AppHelpers.NightMinutes = 0
        Else
            EndFlightTimeBox.Mins = ToV6TimeBox.Mins
        End If

        TimeRowButton4.Enabled = False
    End Sub

    Private Sub SearchFromFirstCombo(sender As Object, e As EventArgs) Handles DescriptionBox.Leave
        _firstComboActive = True
        RunSearch(DescriptionBox.Text)
    End Sub

    Private Sub SearchFromSecondCombo(sender As Object, e As EventArgs) Handles ReferenceBox.Leave
        _firstComboActive = False
        RunSearch(ReferenceBox.Text)
    End Sub

    Private Sub TitleCaseSelectedText(sender As Object, e As EventArgs) Handles StartTextBox.Leave, EndTextBox.Leave
        ' sender is late-bound, so any control with a Text property works. ProperCase also
        ' lowercases the rest of each word, so "ABC" becomes "Abc".
        sender.Text = StrConv(sender.Text, VbStrConv.ProperCase)
    End Sub

    Public Sub LoadItemsAsync()
        RefreshWorker.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' This runs on the background worker. _itemList is replaced on every run and read by
    ''' ApplyLoadedItems on the UI thread once the worker has completed.
    ''' </summary>
    Private Sub LoadComboItems(sender As Object, e As DoWorkEventArgs) Handles RefreshWorker.DoWork
        Dim readerItems, commandItems As Object

        commandItems = AppHelpers.HostAssembly.CreateInstance("SqlCeCommand")      'use automation to prevent assembly from loading using ADO
        commandItems.Connection = AppHelpers.GetLogbookConnection()
        commandItems.CommandType = CommandType.Text


        If AppHelpers.OptionValues(16) <> 0 Then
            commandItems.CommandText = StackGuard.cr(-1286704050)
        Else
            commandItems.CommandText = "Select DISTINCT Model FROM Equipment"
        End If
        _itemList = New List(Of String)

        ' The shared connection is opened only if it is closed, and it is closed again after
        ' reading.
        If AppHelpers.GetLogbookConnection().State = ConnectionState.Closed Then AppHelpers.GetLogbookConnection().Open()

        readerItems = commandItems.ExecuteReader
        Do While readerItems.Read
            _itemList.Add(readerItems.GetString(0))
        Loop
        AppHelpers.GetLogbookConnection().Close()
    End Sub

    Private Sub ApplyLoadedItems(sender As Object, e As RunWorkerCompletedEventArgs) Handles RefreshWorker.RunWorkerCompleted
        BaseComboBox.Items.Clear()
        BaseComboBox.Items.AddRange(_itemList.ToArray)
        ' The stored model text is put back only when it is non-empty, so an empty value does not
        ' blank the combo.
        If AppHelpers.SelectedAircraft <> String.Empty Then BaseComboBox.Text = AppHelpers.SelectedAircraft
    End Sub

    Private Sub LoadSelectedDescription(sender As Object, e As EventArgs) Handles BaseComboBox.SelectedIndexChanged
        _equipmentCommand.CommandText = "SELECT * FROM Equipment WHERE [Model]=@Model"
        _equipmentCommand.Parameters.Clear()
        _equipmentCommand.Parameters.AddWithValue("@Model", BaseComboBox.Text)
        _equipmentCommand.CommandType = CommandType.Text
        _equipmentCommand.Connection = AppHelpers.GetLogbookConnection()
        _detailData.Clear()
        ' From here on, errors are skipped. When no row matches, the tooltip is set with whatever
        ' _modelDescription already held.
        On Error Resume Next
        _equipmentAdapter.Fill(_detailData)
        _modelDescription = _detailData.Tables(0).Rows(0)("Description")
        HintToolTip.SetToolTip(BaseComboBox, _modelDescription)
    End Sub

    Public Sub RunSearch(searchValue As String)
        _pendingSearchText = Trim(searchValue)
        ' RunWorkerAsync throws while the worker is busy, so this waits for the previous search to
        ' finish. DoEvents keeps messages flowing so the completion handler can run. The new text
        ' is already in _pendingSearchText, and LookupWorker copies it at start.
        Do While LoadWorker.IsBusy
            Application.DoEvents()
        Loop
        LoadWorker.RunWorkerAsync()
    End Sub

    Private Sub LookupWorker(sender As Object, e As DoWorkEventArgs) Handles LoadWorker.DoWork
        Dim searchText As String = _pendingSearchText
        Dim searchTextNormalized As String = StrConv(searchText, VbStrConv.ProperCase)

        ' The first attempt uses the title-cased text. The fallbacks for 3- and 4-character input
        ' use the text as typed and share the second fallback column. Any other length, or no
        ' match at all, opens the edit dialog.
        If Not TryExecuteQuery(StackGuard.cr(-1286653030), searchTextNormalized) Then
            Select Case searchText.Length
                Case 3
                    If TryExecuteQuery(StackGuard.cr(-1286654225), searchText) OrElse TryExecuteQuery(StackGuard.cr(-1286654836), searchText) Then Exit Select
                    OpenEditDialog(searchText)
                Case 4
                    If TryExecuteQuery(StackGuard.cr(-1286654268), searchText) OrElse TryExecuteQuery(StackGuard.cr(-1286654836), searchText) Then Exit Select
                    OpenEditDialog(searchText)
                Case Else
                    OpenEditDialog(searchText)
            End Select
        End If

        ' Copying only happens when the last query, including the one run after the edit dialog,
        ' returned rows. Otherwise the AppHelpers values keep their earlier contents.
        If _placeData.Tables(0).Rows.Count > 0 Then
            AppHelpers.PickedAirfield = _placeData.Tables(0).Rows(0)(StackGuard.cr(-1286659568)).ToString.Trim
            AppHelpers.PickedAirfieldName = _placeData.Tables(0).Rows(0)(StackGuard.cr(-1286653030)).ToString.Trim
            AppHelpers.PickedAirfieldKey = _placeData.Tables(0).Rows(0)(StackGuard.cr(-1286653034)).ToString.Trim
        End If
    End Sub

    Private Function TryExecuteQuery(columnName As String, searchValue As String) As Boolean
        Try
            ' The column name is placed into the SQL text, while the search value goes in as a
            ' parameter.
            _command.CommandText = String.Format(StackGuard.cr(-1286702473), columnName)
            _command.Parameters.Clear()
            _command.Parameters.AddWithValue(StackGuard.cr(-1286702131), searchValue)
            _placeData.Clear()
            _dataAdapter.Fill(_placeData)
            Return _placeData.Tables(0).Rows.Count > 0
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Sub OpenEditDialog(searchText As String)
        Dim dialog As New EditDialog
        dialog.SCC.Checked = True
        dialog.TextBox32.Text = searchText
        dialog.ShowDialog()
        ' This re-queries with the current PickedAirfieldKey so that _placeData holds a row for
        ' LookupWorker to copy.
        TryExecuteQuery(StackGuard.cr(-1286653034), AppHelpers.PickedAirfieldKey)
    End Sub

    Private Sub ShowLookupResults(sender As Object, e As RunWorkerCompletedEventArgs) Handles LoadWorker.RunWorkerCompleted
        ' _firstComboActive decides which box and which key, FromAirfieldKey or ToAirfieldKey, receives the
        ' result.
        If _firstComboActive Then
            DescriptionBox.Text = AppHelpers.PickedAirfieldName
            AppHelpers.FromAirfieldKey = AppHelpers.PickedAirfieldKey
            HelpToolTip.SetToolTip(DescriptionBox, BuildDetailText(AppHelpers.FromAirfieldKey))
        Else
            ReferenceBox.Text = AppHelpers.PickedAirfieldName
            AppHelpers.ToAirfieldKey = AppHelpers.PickedAirfieldKey
            PlaneToolTip.SetToolTip(ReferenceBox, BuildDetailText(AppHelpers.ToAirfieldKey))
        End If
        RefreshTimer.Enabled = True
    End Sub

    Private Sub ExecuteDefaultAction(sender As Object, e As EventArgs)
        ' The method is looked up by name at run time. A sender without it throws
        ' MissingMemberException.
        CallByName(sender, StackGuard.cr(-1286641987), CallType.Method)
    End Sub

    Public Function BuildDetailText(searchValue As String) As String
        ' Empty input returns without a query.
        If String.IsNullOrEmpty(searchValue) Then Return String.Empty

        Dim sb As New StringBuilder
        Dim currentRow As Object
        _command.Parameters.Clear()
        _command.CommandText = StackGuard.cr(-1286703875)
        _command.Parameters.AddWithValue(StackGuard.cr(-1286645229), searchValue)
        _placeData.Clear()

        ' Any failure returns an empty string, including no row or a latitude or longitude that
        ' CDbl cannot convert. Because _placeData is cleared on success too, lookup data must
        ' be copied out before this is called.
        Try
            _dataAdapter.Fill(_placeData)

            currentRow = _placeData.Tables(0).Rows(0)

            Dim titleText As String = currentRow.Item(StackGuard.cr(-1286653030)).ToString.Trim
            Dim subtitleText As String = currentRow.Item(StackGuard.cr(-1286659568)).ToString.Trim
            Dim thirdText As String = currentRow.Item(StackGuard.cr(-1286654268)).ToString.Trim
            Dim fourthText As String = currentRow.Item(StackGuard.cr(-1286654225)).ToString.Trim
            Dim fifthText As String = currentRow.Item(StackGuard.cr(-1286654836)).ToString.Trim
            Dim latitudeText As String = AppHelpers.FormatLatitude(CDbl(currentRow.Item(StackGuard.cr(-1286659475))))
            Dim longitudeText As String = AppHelpers.FormatLongitude(CDbl(currentRow.Item(StackGuard.cr(-1286659465))))
            sb.Append(titleText)
            ' The subtitle is shown only when it differs from the title, and lines three to five
            ' only when non-empty. Latitude and longitude are always the last two lines.
            If subtitleText <> titleText Then sb.AppendLine.Append(subtitleText)
            If Not String.IsNullOrEmpty(thirdText) Then sb.AppendLine.Append(thirdText)
            If Not String.IsNullOrEmpty(fourthText) Then sb.AppendLine.Append(fourthText)
            If Not String.IsNullOrEmpty(fifthText) Then sb.AppendLine.Append(fifthText)
            sb.AppendLine.Append(latitudeText)
            sb.AppendLine.Append(longitudeText)
            _placeData.Clear()
        Catch
            Return String.Empty
        End Try

        Return sb.ToString
    End Function

    Private Sub HandleEnterKey(sender As Object, e As KeyPressEventArgs) Handles SearchTextBox.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            JumpToRowNumber()
        End If
    End Sub

    Private Sub JumpToRowNumber()
        If IsNumeric(SearchTextBox.Text) Then
            With Me.BindingContext(_bookingData.Tables(StackGuard.cr(-1286651979)))
                ' The input is 1-based. "5" gives position 4, and "2.7" becomes 1.7, which CLng
                ' rounds to position 2. Values out of range leave the position unchanged.
                Dim rowIndex As Long = CLng(Val(SearchTextBox.Text) - 1)
                If rowIndex >= 0 AndAlso rowIndex < .Count Then
                    .Position = CInt(rowIndex)
                End If
            End With
        End If
        ' This runs even when the text is not numeric, so the current row is reloaded.
        LoadSelectedRow()
    End Sub

    Private Sub ResetFieldsOnAction(sender As Object, e As EventArgs) Handles ApplyButton.Click
        ApplyButton.Enabled = False

        If AppHelpers.OptionValues(11) <> 0 Then
            If AppHelpers.TakeOffByDay Then
                NightBox.Text = StackGuard.cr(-1286650131)
            Else
                IdBox.Text = StackGuard.cr(-1286650131)
            End If
        End If

        If AppHelpers.OptionValues(12) <> 0 Then
            If AppHelpers.LandingByDay Then
                NameBox.Text = StackGuard.cr(-1286650131)
            Else
                CodeBox.Text = StackGuard.cr(-1286650131)
            End If
        End If

        If AppHelpers.OptionValues(13) <> 0 Then
            NightTimeBox1.Mins = _currentTotal - Val(AppHelpers.LabelTexts(6))
        End If

        If HomeBaseComboBox.Text = String.Empty Then
            HomeBaseComboBox.Text = AppHelpers.LabelTexts(8)
        End If
    End Sub

    Private Sub UpdateDateRange(sender As Object, e As EventArgs) Handles DateTimePicker.ValueChanged
        ' Each picker is rebuilt through text and parsed by CDate with the current culture, so the
        ' formatted pieces must parse back as a date.
        ArrivalDatePicker.Value = CDate(Format(DateTimePicker.Value, StackGuard.cr(-1286644506)) & StackGuard.cr(-1286636050) & Format(ArrivalDatePicker.Value, StackGuard.cr(-1286637230)))
        ArrivalTimePicker.Value = CDate(Format(DateTimePicker.Value, StackGuard.cr(-1286644506)) & StackGuard.cr(-1286636050) & Format(ArrivalTimePicker.Value, StackGuard.cr(-1286637230)))

        RefreshTimer.Enabled = True
    End Sub

    Private Sub InitializeComboItems()
        Try
            ' These calls set the connection on _autoCompleteCommand. QueryColumnValues below
            ' relies on that and does not set it itself.
            LoadAutoComplete(StackGuard.cr(-1286645702), StartTextBox)
            LoadAutoComplete(StackGuard.cr(-1286645707), EndTextBox)

            HomeBaseComboBox.SuspendLayout()
            HomeBaseComboBox.Items.Clear()
            HomeBaseComboBox.Items.AddRange(QueryColumnValues(StackGuard.cr(-1286634038), StackGuard.cr(-1286651979)))

            Dim comboClasses As New List(Of String) From {String.Empty,
                                                          StackGuard.cr(-1286702335),
                                                          StackGuard.cr(-1286702308),
                                                          StackGuard.cr(-1286702280),
                                                          StackGuard.cr(-1286702270),
                                                          StackGuard.cr(-1286702239),
                                                          StackGuard.cr(-1286702966),
                                                          StackGuard.cr(-1286702935),
                                                          StackGuard.cr(-1286702924),
                                                          StackGuard.cr(-1286702893),
                                                          StackGuard.cr(-1286702867),
                                                          StackGuard.cr(-1286702855),
                                                          StackGuard.cr(-1286702861),
                                                          StackGuard.cr(-1286703089),
                                                          StackGuard.cr(-1286703079),
                                                          StackGuard.cr(-1286703085),
                                                          StackGuard.cr(-1286703059),
                                                          StackGuard.cr(-1286703047),
                                                          StackGuard.cr(-1286703032),
                                                          StackGuard.cr(-1286703038),
                                                          StackGuard.cr(-1286703022)}

            ' Fixed entries are added only when the database did not already supply them, so the
            ' list has no duplicates. The empty entry gives a blank choice.
            For Each comboClass As String In comboClasses
                If Not HomeBaseComboBox.Items.Contains(comboClass) Then
                    HomeBaseComboBox.Items.Add(comboClass)
                End If
            Next

            HomeBaseComboBox.ResumeLayout()
        Catch ex As Exception
            MessageBox.Show(StackGuard.cr(-1286703004) & ex.Message, StackGuard.cr(-1286664340), MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try
    End Sub

    Private Sub LoadAutoComplete(columnName As String, targetBox As TextBox)
        _autoCompleteCommand.CommandText = String.Format(StackGuard.cr(-1286702701), columnName)
        _autoCompleteCommand.CommandType = CommandType.Text
        _autoCompleteCommand.Connection = AppHelpers.GetLogbookConnection()
        _autoCompleteData.Clear()
        _autoCompleteAdapter.Fill(_autoCompleteData)

        Dim suggestions As AutoCompleteStringCollection
        ' With no rows, the box keeps its previous suggestion list.
        If _autoCompleteData.Tables(0).Rows.Count > 0 Then
            suggestions = New AutoCompleteStringCollection
            For Each row As DataRow In _autoCompleteData.Tables(0).Rows
                suggestions.Add(row(columnName).ToString)
            Next
            targetBox.SuspendLayout()
            targetBox.AutoCompleteMode = AutoCompleteMode.None
            targetBox.AutoCompleteCustomSource.Clear()
            targetBox.AutoCompleteCustomSource = suggestions
            targetBox.AutoCompleteMode = AutoCompleteMode.SuggestAppend
            targetBox.AutoCompleteSource = AutoCompleteSource.CustomSource
            targetBox.ResumeLayout()
        End If
    End Sub

    Private Function QueryColumnValues(columnName As String, tableName As String) As String()
        _autoCompleteCommand.CommandText = String.Format(StackGuard.cr(-1286702618), columnName, tableName)
        _autoCompleteData.Clear()
        _autoCompleteAdapter.Fill(_autoCompleteData)

        Dim values As New List(Of String)
        If _autoCompleteData.Tables(0).Rows.Count > 0 Then
            For Each row As DataRow In _autoCompleteData.Tables(0).Rows
                values.Add(row(columnName).ToString)
            Next
        End If
        ' An empty result gives an empty array, never Nothing, so AddRange is always safe to call.
        Return values.ToArray
    End Function
End Class
