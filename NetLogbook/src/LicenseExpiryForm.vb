''' <summary>
''' Edits one licence record from the AGGRPRIVS table and a grid of expiry items from the EXPIRY
''' table, and can copy those expiries into a calendar as all-day appointments through COM
''' automation. Loading runs on a BackgroundWorker that starts when the form is shown or Cancel is
''' clicked: FillListOfUsers builds the user list from settings, works out date limits from EXPIRY,
''' and fills the controls and grid, and then the completion handler applies the limits to the date
''' pickers and clears the dirty flag. bOk_Click saves the record through a command-builder adapter
''' and replaces every EXPIRY row with the grid contents. Any control change sets mbDirty, which
''' drives the save prompt on closing. The SyncExpiry setting is asked for once and then stored, and
''' it decides whether each save also rewrites the calendar entries. The Load handler creates the
''' OleDb objects, so they must exist before the first reload or save.
''' </summary>
Public NotInheritable Class LicenseExpiryForm

#Region " Constants "

    Private ReadOnly cPrivsColAircraft As Integer
    Private ReadOnly cPrivsColFrom As Integer
    Private ReadOnly cPrivsColTo As Integer

#End Region

#Region " Member variables "

    ' Licence record and expiry list
    Private ReadOnly moData As New DataSet
    ''' <summary>
    ''' Rebuilt from scratch on every save, so all of its rows are in the Added state and the grid
    ''' adapter inserts them; moData, by contrast, keeps the filled AGGRPRIVS table between a reload
    ''' and the next save.
    ''' </summary>
    Private ReadOnly moExpiryData As New DataSet("ExpiryData")

    ' Current status
    Private mbDirty As Boolean
    ''' <summary>
    ''' These objects are created by type name through AppHelpers.HostAssembly and typed As Object,
    ''' so every member call on them is late-bound and resolved only at run time.
    ''' </summary>
    Private moCommand As Object                         'General purpose command
    Private moGridInitCmd As Object                     'Initial select command of the expiry adapter
    Private moInitCmd As Object                         'Initial select command of the licence adapter
    Private moSelectCmd As Object                       'Licence select command
    Private moGridSelectCmd As Object                   'Expiry select command
    Private moBuilder As Object                         'Licence command builder
    Private moAdapter As Object                         'Licence data adapter
    Private moGridAdapter As Object                     'Expiry data adapter
    Private moGridBuilder As Object                     'Expiry command builder

    ''' <summary>
    ''' Reloads the form's data; it is started by the Shown event, by Cancel, and by the two
    ''' clear/load buttons. RunWorkerAsync needs the worker to be idle when it is called.
    ''' </summary>
    Private WithEvents mcbdoRunWorkerSyncExpiry As New System.ComponentModel.BackgroundWorker

    ' Work variables
    Private dtFromHigh As Date
    ''' <summary>
    ''' Date limits computed by the worker and applied to the pickers when it completes: dtFromHigh
    ''' caps the start date, dtToLow is the floor for the end date, and dtFromLow and dtToHigh are
    ''' the stored dates after clamping to those limits.
    ''' </summary>
    Private dtFromLow As Date
    Private dtToLow As Date
    Private dtToHigh As Date

    ''' <summary>
    ''' Carries the stored Title from the worker to TitleTextBox in the completion handler.
    ''' </summary>
    Private msMatchString As String = String.Empty

#End Region

#Region " Event handlers "

    ''' <summary>
    ''' Saves the window position and grid widths, offers to save pending edits, settles the
    ''' calendar-sync choice once, and then persists all settings.
    ''' </summary>
    Private Sub EventClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' RestoreBounds gives the normal-state position when the form is minimised or maximised,
        ' so the saved location is always one the next Load can reuse.
        If Me.WindowState = FormWindowState.Normal Then
            SettingsAccess.Settings.CoverLocation = Me.Location
        Else
            SettingsAccess.Settings.CoverLocation = Me.RestoreBounds.Location
        End If
        Dim p As Integer
        ' Only the three visible columns have stored widths; column 3 is hidden and never saved.
        For p = 0 To 2
            SettingsAccess.Settings.ExpiryWidths(p) = CStr(UserGrid.Columns(p).Width)
        Next

        If mbDirty Then
            If MessageBox.Show("There are unsaved changes - save now?",
                                        "SwiftELB User Security Management",
                                        MessageBoxButtons.YesNo,
                                         MessageBoxIcon.Question) _
                                         = DialogResult.Yes Then
                ' Saving goes through the same OK handler used by the button, so a save from here
                ' follows exactly the same steps and error handling.
                Me.bOk.PerformClick()
            End If
        End If

        ' An empty SyncExpiry means the user has not yet chosen; the answer is stored as Yes or
        ' No, so the question is not repeated on later closes or saves.
        If SettingsAccess.Settings.SyncExpiry = String.Empty Then

            If MessageBox.Show("Do you want to reverse date limits?  " & vbNewLine &
                               "(i.e. select aircraft which EXPIRES between given dates)",
                                        "Date Limit",
                                        MessageBoxButtons.YesNo,
                                         MessageBoxIcon.Question) _
                                         = DialogResult.Yes Then
                SettingsAccess.Settings.SyncExpiry = "Yes"
                SyncExpiryDatesToCalendar()
            Else
                SettingsAccess.Settings.SyncExpiry = "No"
            End If

        End If

        SettingsAccess.Settings.Save()

    End Sub

    ''' <summary>
    ''' Creates the OleDb objects, links each command builder to its adapter, builds the grid
    ''' columns, and points both adapters at their real SELECT statements.
    ''' </summary>
    Private Sub EventLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        moCommand = AppHelpers.HostAssembly.CreateInstance("System.Data.OleDb.OleDbCommand")
        moGridInitCmd = AppHelpers.HostAssembly.CreateInstance("System.Data.OleDb.OleDbCommand")
        moInitCmd = AppHelpers.HostAssembly.CreateInstance("System.Data.OleDb.OleDbCommand")
        moSelectCmd = AppHelpers.HostAssembly.CreateInstance("System.Data.OleDb.OleDbCommand")
        moGridSelectCmd = AppHelpers.HostAssembly.CreateInstance("System.Data.OleDb.OleDbCommand")
        moBuilder = AppHelpers.HostAssembly.CreateInstance("System.Data.OleDb.OleDbCommandBuilder")
        moAdapter = AppHelpers.HostAssembly.CreateInstance("System.Data.OleDb.OleDbDataAdapter")
        moGridAdapter = AppHelpers.HostAssembly.CreateInstance("System.Data.OleDb.OleDbDataAdapter")
        moGridBuilder = AppHelpers.HostAssembly.CreateInstance("System.Data.OleDb.OleDbCommandBuilder")

        ' Attaching the builder to the adapter lets the adapter's Update generate its insert,
        ' update and delete commands from whatever SelectCommand it holds when Update runs.
        moAdapter.SelectCommand = moInitCmd
        moBuilder.DataAdapter = moAdapter
        moGridAdapter.SelectCommand = moGridInitCmd
        moGridBuilder.DataAdapter = moGridAdapter

        Me.Location = SettingsAccess.Settings.CoverLocation

        ' Two text columns are created first; inserting the two ExpiryColumn objects at positions
        ' 1 and 2 pushes the second text column to index 3, which is then hidden, leaving Item,
        ' Expiry from and Expiry to visible at 0, 1 and 2.
        UserGrid.ColumnCount = 2

        Dim prDateDataGridViewColumn As New ExpiryColumn
        Dim prtoDateDataGridViewColumn As New ExpiryColumn

        UserGrid.Columns.Insert(1, prDateDataGridViewColumn)
        UserGrid.Columns.Insert(2, prtoDateDataGridViewColumn)

        UserGrid.Columns(3).Visible = False

        Dim p As Integer
        For p = 0 To 2
            UserGrid.Columns(p).Width = SettingsAccess.Settings.ExpiryWidths(p)
            UserGrid.Columns(p).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        UserGrid.Columns(1).MinimumWidth = 90
        UserGrid.Columns(2).MinimumWidth = 90

        UserGrid.Columns(0).HeaderCell.Value = "Item"
        UserGrid.Columns(1).HeaderCell.Value = "Expiry from" & System.Environment.NewLine & "[dd-mmm-yyyy]"
        UserGrid.Columns(2).HeaderCell.Value = "Expiry to" & System.Environment.NewLine & "[dd-mmm-yyyy]"

        moSelectCmd.Connection = AppHelpers.GetLogbookConnection()
        moGridSelectCmd.Connection = AppHelpers.GetLogbookConnection()
        moSelectCmd.CommandText = "SELECT * FROM [AGGRPRIVS]"
        ' The initial commands set above are replaced here, so both builders derive their update
        ' commands from these SELECT statements.
        moAdapter.SelectCommand = moSelectCmd
        moGridSelectCmd.CommandText = "SELECT [Item], [ExpiryFrom], [ExpiryTo] FROM [EXPIRY]"
        moGridAdapter.SelectCommand = moGridSelectCmd

    End Sub

    ''' <summary>
    ''' The Help button only closes the form, which raises EventClosing with its save and settings
    ''' steps.
    ''' </summary>
    Private Sub EventHelp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bHelp.Click
        Me.Close()
    End Sub

    ' Fill the combobox with the list of users.
    Private Sub aggrprivs_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles mcbdoRunWorkerSyncExpiry.DoWork
        ' The combo box is cleared first, so repeated reloads do not pile up duplicate user names.
        ProductComboBox.Items.Clear()
        FillListOfUsers()
    End Sub

    ''' <summary>
    ''' Runs after the worker finishes and copies its computed limits and title into the controls.
    ''' </summary>
    Private Sub aggrprivs_WorkCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles mcbdoRunWorkerSyncExpiry.RunWorkerCompleted

        ' MaxDate is set before Value, and MinDate before Value below, so that the clamped value
        ' already lies inside the picker's range when it is assigned; a DateTimePicker rejects
        ' values outside its range.
        Me.StartDatePicker.MaxDate = dtFromHigh
        Me.StartDatePicker.Value = dtFromLow

        Me.EndDatePicker.MinDate = dtToLow
        Me.EndDatePicker.Value = dtToHigh

        Me.TitleTextBox.Text = msMatchString
        ' Assigning the controls above raises change events that set mbDirty, so clearing it last
        ' leaves a freshly loaded form clean.
        mbDirty = False

    End Sub

    ''' <summary>
    ''' Does the reload work: it lists licensed users, reads date limits from EXPIRY, loads the
    ''' first AGGRPRIVS row into the controls, and fills the grid from EXPIRY.
    ''' </summary>
    Private Sub FillListOfUsers()

        Dim c As Integer
        Dim sb As System.Text.StringBuilder
        Dim oCmd As Object
        Dim oReader As Object
        Dim lU As Integer
        Dim sName As String
        Dim sLicense As String
        Dim sNameH As String
        Dim dtFirstFrom As Date
        Dim dtLastTo As Date
        Dim dtFirstTo As Date
        Dim sUser As String
        Dim dtStart As Date
        Dim dtEnd As Date
        Dim dtLastFrom As Date
        Dim iRows As Integer

        ' UserNames and UserLicenses are read as parallel lists by index; if either read fails,
        ' the entry becomes empty and is skipped.
        For c = 0 To SettingsAccess.Settings.UserNames.Count - 1

            Try
                sName = Trim(SettingsAccess.Settings.UserNames.Item(c))
                sLicense = Trim(SettingsAccess.Settings.UserLicenses.Item(c)).TrimEnd("="c)
            Catch  'bad access in registry
                sName = String.Empty
                sLicense = String.Empty
            End Try

            If sLicense <> String.Empty Then

                ' A user is listed when the stored licence matches the encrypted text of a
                ' two-digit level from 01 to 03 placed before the name, with trailing '=' removed
                ' from both sides; for example, level 2 compares against EncryptText("02" & name).
                For lU = 1 To 3
                    If AppHelpers.EncryptText(Format(lU, "00") & sName).TrimEnd("="c) = sLicense Then

                        sNameH = sName.Trim()
                        If Not ProductComboBox.Items.Contains(sNameH) Then
                            ProductComboBox.Items.Add(sNameH)
                        End If

                    End If

                Next

            End If

        Next

        ' Date limits taken from the expiry list
        oCmd = AppHelpers.HostAssembly.CreateInstance("System.Data.OleDb.OleDbCommand")
        oCmd.CommandText = "SELECT MIN([ExpiryFrom]) FROM [EXPIRY]"
        oCmd.CommandType = CommandType.Text
        oCmd.Connection = AppHelpers.GetLogbookConnection()
        ' The logbook connection is shared, so it is opened only when closed and is closed again
        ' once the four scalar queries are done.
        If AppHelpers.GetLogbookConnection().State = ConnectionState.Closed Then
            AppHelpers.GetLogbookConnection().Open()
        End If

        Try
            ' On an empty table the scalar is DBNull, so CDate throws and the fallback MinValue
            ' marks the date as empty for the helper functions.
            dtFirstFrom = CDate(oCmd.ExecuteScalar())
        Catch
            dtFirstFrom = System.DateTime.MinValue
        End Try

        oCmd.CommandText = "SELECT MIN([ExpiryTo]) FROM [EXPIRY]"

        Try
            dtFirstTo = CDate(oCmd.ExecuteScalar())
        Catch
            dtFirstTo = System.DateTime.MinValue
        End Try

        ' The start picker may not go past the earliest date found in either expiry column; for
        ' example, a minimum ExpiryFrom of 1 Mar and a minimum ExpiryTo of 15 Feb give 15 Feb.
        dtFromHigh = EarliestNonEmptyDate(dtFirstTo, dtFirstFrom)

        oCmd.CommandText = "SELECT MAX([ExpiryFrom]) FROM [EXPIRY]"

        Try
            ' On failure, dtLastFrom keeps its default Date value, which the helper treats as
            ' empty in the same way as the explicit fallbacks.
            dtLastFrom = CDate(oCmd.ExecuteScalar())
        Catch
        End Try

        oCmd.CommandText = "SELECT MAX([ExpiryTo]) FROM [EXPIRY]"

        Try
            dtLastTo = CDate(oCmd.ExecuteScalar())
        Catch
            dtLastTo = System.DateTime.MinValue
        End Try

        ' The end picker may not go before the latest date found in either expiry column.
        dtToLow = LatestNonEmptyDate(dtLastFrom, dtLastTo)

        AppHelpers.GetLogbookConnection().Close()

        ' Load the licence record
        moData.Clear()
        ' FillSchema brings in the table's key information so the builder can generate update
        ' commands, and Clear beforehand stops a reload from adding duplicate rows.
        moAdapter.FillSchema(moData, SchemaType.Source, "AGGRPRIVS")
        moAdapter.Fill(moData, "AGGRPRIVS")

        ' Concatenating with String.Empty turns a null Title into an empty string before CStr.
        msMatchString = CStr(moData.Tables(0).Rows(0)("Title") & String.Empty)

        If Not IsDBNull(moData.Tables(0).Rows(0)("StartDate")) Then
            dtStart = CDate(moData.Tables(0).Rows(0)("StartDate"))
            ' A stored start date on or after the cap is replaced by the cap; for example,
            ' StartDate 10 Jun with dtFromHigh 15 Feb gives dtFromLow 15 Feb.
            If dtStart < dtFromHigh Then
                dtFromLow = dtStart
            Else
                dtFromLow = dtFromHigh
                mbDirty = True
            End If
        Else
            dtFromLow = dtFromHigh
        End If

        If Not IsDBNull(moData.Tables(0).Rows(0)("EndDate")) Then
            dtEnd = CDate(moData.Tables(0).Rows(0)("EndDate"))
            ' The end date is clamped the other way: a stored EndDate on or before dtToLow is
            ' raised to dtToLow.
            If dtEnd > dtToLow Then
                dtToHigh = dtEnd
            Else
                dtToHigh = dtToLow
                mbDirty = True
            End If
        Else
            dtToHigh = dtToLow
        End If

        sUser = CStr(moData.Tables(0).Rows(0)("UserName"))
        If sUser.Length > 0 Then
            ProductComboBox.Text = sUser
        Else
            ' With no stored user, the first listed user is shown.
            ProductComboBox.Text = ProductComboBox.Items(0).ToString
        End If

        LicenseKeyBox.Text = CStr(moData.Tables(0).Rows(0)("LicenceKey"))

        ' The four Notes columns are joined one per line; bOk_Click splits the text box back into
        ' at most four lines.
        sb = New System.Text.StringBuilder
        sb.AppendLine(moData.Tables(0).Rows(0)("Notes1").ToString)
        sb.AppendLine(moData.Tables(0).Rows(0)("Notes2").ToString)
        sb.AppendLine(moData.Tables(0).Rows(0)("Notes3").ToString)
        sb.Append(moData.Tables(0).Rows(0)("Notes4").ToString)
        LicenseNotesBox.Text = sb.ToString

        tbDue.Text = moData.Tables(0).Rows(0)("Reference").ToString
        tbDetectAmount.Text = moData.Tables(0).Rows(0)("Seats").ToString
        tbDetectAircraft.Text = moData.Tables(0).Rows(0)("Cost").ToString

        If Not IsDBNull(moData.Tables(0).Rows(0)("ExpiryDate")) Then
            ExpiryDatePicker.Value = CDate(moData.Tables(0).Rows(0)("ExpiryDate"))
        End If

        tbDUStatus.Text = moData.Tables(0).Rows(0)("SupplierName").ToString

        sb.Clear()
        sb.AppendLine(moData.Tables(0).Rows(0)("SupplierNotes1").ToString)
        sb.AppendLine(moData.Tables(0).Rows(0)("SupplierNotes2").ToString)
        sb.AppendLine(moData.Tables(0).Rows(0)("SupplierNotes3").ToString)
        sb.Append(moData.Tables(0).Rows(0)("SupplierNotes4").ToString)
        tbDUFacility.Text = sb.ToString

        tbDULongStatus.Text = moData.Tables(0).Rows(0)("SupplierRef").ToString

        ' Load the expiry list into the grid
        moCommand.Connection = AppHelpers.GetLogbookConnection()
        moCommand.CommandType = CommandType.Text
        If AppHelpers.GetLogbookConnection().State = ConnectionState.Closed Then
            AppHelpers.GetLogbookConnection().Open()
        End If

        moCommand.CommandText = "SELECT COUNT(*) FROM [EXPIRY]"
        iRows = CInt(moCommand.ExecuteScalar())
        ' One extra row is left at the end as the grid's blank entry row; the save loop and the
        ' calendar sync both skip this last row.
        UserGrid.RowCount = iRows + 1

        moCommand.CommandText = "SELECT [Item], [ExpiryFrom], [ExpiryTo] FROM [EXPIRY]"
        c = 0
        oReader = moCommand.ExecuteReader()
        While oReader.Read()
            ' Null database values become empty cells; the item column is read with GetString, so
            ' it is expected to hold text.
            UserGrid.Rows(c).Cells(0).Value = If(Not oReader.IsDBNull(0), oReader.GetString(0), Nothing)
            UserGrid.Rows(c).Cells(1).Value = If(Not oReader.IsDBNull(1), oReader.GetValue(1), Nothing)
            UserGrid.Rows(c).Cells(2).Value = If(Not oReader.IsDBNull(2), oReader.GetValue(2), Nothing)
            c += 1
        End While
        oReader = Nothing

        AppHelpers.GetLogbookConnection().Close()
        UserGrid.Visible = True

    End Sub

    ''' <summary>
    ''' Writes the controls back to the first AGGRPRIVS row, replaces the EXPIRY table with the grid
    ''' rows, optionally syncs the calendar, and reports any exception in a message box.
    ''' </summary>
    Private Sub bOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOk.Click

        Try
            Me.bOk.Enabled = False

            ' Create a blank row if necessary
            If moData.Tables("AGGRPRIVS").Rows.Count = 0 Then
                moData.Tables("AGGRPRIVS").Rows.Add(moData.Tables("AGGRPRIVS").NewRow)
            End If

            ' Store the title and the validity dates
            Dim oRow As DataRow = moData.Tables("AGGRPRIVS").Rows(0)
            oRow("Title") = TitleTextBox.Text
            oRow("StartDate") = StartDatePicker.Value
            oRow("EndDate") = EndDatePicker.Value

            Dim p As Integer

            ' Store the licence data
            With moData.Tables("AGGRPRIVS").Rows(0)
                .Item("UserName") = ProductComboBox.Text
                .Item("LicenceKey") = LicenseKeyBox.Text
                ' All four note columns are blanked first, so a shorter text clears any leftover
                ' lines from an earlier save.
                .Item("Notes1") = String.Empty
                .Item("Notes2") = String.Empty
                .Item("Notes3") = String.Empty
                .Item("Notes4") = String.Empty

                ' Take(4) keeps only the first four lines; for a six-line note, lines five and six
                ' are dropped. Trim removes whitespace left around each line.
                Dim aArray As Object = Me.LicenseNotesBox.Text.Split(System.Environment.NewLine).Take(4).ToArray

                For p = 0 To aArray.Length - 1
                    .Item("Notes" & CStr(p + 1)) = aArray(p).Trim
                Next p

                .Item("Reference") = tbDue.Text
                .Item("Seats") = tbDetectAmount.Text
                .Item("Cost") = tbDetectAircraft.Text
                .Item("ExpiryDate") = ExpiryDatePicker.Value
            End With

            ' Store the supplier data
            With moData.Tables("AGGRPRIVS").Rows(0)
                .Item("SupplierName") = tbDUStatus.Text
                .Item("SupplierNotes1") = String.Empty
                .Item("SupplierNotes2") = String.Empty
                .Item("SupplierNotes3") = String.Empty
                .Item("SupplierNotes4") = String.Empty

                Dim bArray1 As Object = Me.tbDUFacility.Text.Split(System.Environment.NewLine).Take(4).ToArray

                For p = 0 To bArray1.Length - 1
                    .Item("SupplierNotes" & CStr(p + 1)) = bArray1(p).Trim
                Next p

                .Item("SupplierRef") = tbDULongStatus.Text
            End With

            ' Update sends the row's changes to the database through the commands generated by the
            ' builder.
            moAdapter.Update(moData, "AGGRPRIVS")

            ' Replace the stored expiry list with the grid contents
            moCommand.CommandText = "DELETE FROM [EXPIRY]"
            moCommand.Connection.Open()
            moCommand.ExecuteNonQuery()
            moCommand.Connection.Close()

            moExpiryData.Tables.Clear()
            moExpiryData.Tables.Add("EXPIRY")
            moExpiryData.Tables("EXPIRY").Columns.Add("Item", GetType(String))
            moExpiryData.Tables("EXPIRY").Columns.Add("ExpiryFrom", GetType(Date))
            moExpiryData.Tables("EXPIRY").Columns.Add("ExpiryTo", GetType(Date))

            Dim oNewRow As DataRow
            Dim sItem As String
            Dim oFrom As Object
            Dim oTo As Object

            For Each oGridRow As DataGridViewRow In UserGrid.Rows
                ' The last grid row is the blank entry row and is not saved.
                If oGridRow.Index < UserGrid.Rows.Count - 1 Then
                    oNewRow = moExpiryData.Tables("EXPIRY").NewRow
                    sItem = If(oGridRow.Cells(0).Value, String.Empty).ToString
                    ' Item text is cut to 20 characters; for example, a 25-character item keeps
                    ' its first 20.
                    If sItem.Length > 20 Then
                        sItem = sItem.Substring(0, 20)
                    End If
                    oNewRow("Item") = sItem

                    oFrom = oGridRow.Cells(1).Value
                    ' Any cell that is empty or not a date is stored as null rather than failing
                    ' the insert.
                    If oFrom IsNot Nothing AndAlso IsDate(oFrom) Then
                        oNewRow("ExpiryFrom") = CDate(oFrom)
                    Else
                        oNewRow("ExpiryFrom") = DBNull.Value
                    End If

                    oTo = oGridRow.Cells(2).Value
                    If oTo IsNot Nothing AndAlso IsDate(oTo) Then
                        oNewRow("ExpiryTo") = CDate(oTo)
                    Else
                        oNewRow("ExpiryTo") = DBNull.Value
                    End If

                    moExpiryData.Tables("EXPIRY").Rows.Add(oNewRow)
                End If
            Next

            If moExpiryData.Tables.Count > 0 Then
                moGridAdapter.Update(moExpiryData, "EXPIRY")
            End If

            ' Empty asks the question once and stores the answer; Yes resyncs the calendar on
            ' every save; No skips the sync.
            Select Case SettingsAccess.Settings.SyncExpiry
                Case String.Empty
                    If MessageBox.Show("Do you want to reverse date limits?  " & vbNewLine &
                                       "(i.e. select aircraft which EXPIRES between given dates)",
                                                "Date Limit",
                                                MessageBoxButtons.YesNo,
                                                 MessageBoxIcon.Question) _
                                                 = DialogResult.Yes Then
                        SettingsAccess.Settings.SyncExpiry = "Yes"
                        SyncExpiryDatesToCalendar()
                    Else
                        SettingsAccess.Settings.SyncExpiry = "No"
                    End If
                    SettingsAccess.Settings.Save()
                Case "Yes"
                    SyncExpiryDatesToCalendar()
            End Select

            ' The chosen user name is passed to AppHelpers and the licence level is then read
            ' again through GetLicenseLevel.
            AppHelpers.SaveUserName(ProductComboBox.Text)
            AppHelpers.GetLicenseLevel()

        Catch ex As Exception
            MessageBox.Show("Unexpected error - " & ex.Message,
                "SwiftELB Database Format Protection", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        Finally
            ' This runs even after an error, so the button is always re-enabled and the form
            ' counts as clean.
            Me.bOk.Enabled = True
            mbDirty = False
        End Try

    End Sub 'bOk_Click

#Region " Value_changed Events "

    ''' <summary>
    ''' Any edit, including a click on the grid, marks the form as having unsaved changes.
    ''' </summary>
    Private Sub EventChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TitleTextBox.TextChanged, LicenseNotesBox.TextChanged, tbDue.TextChanged, tbDetectAmount.TextChanged, tbDetectAircraft.TextChanged, ExpiryDatePicker.ValueChanged, EndDatePicker.ValueChanged, StartDatePicker.ValueChanged, tbDUFacility.TextChanged, tbDUStatus.TextChanged, tbDULongStatus.TextChanged, UserGrid.Click

        mbDirty = True

    End Sub 'monitor control values

#End Region

#Region "Data Grid Event Handlers"

    ''' <summary>
    ''' Only the date columns (index above 0) are checked; e.Cancel keeps the grid on the bad cell
    ''' until a valid date is entered.
    ''' </summary>
    Private Sub EventDataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles UserGrid.DataError

        If Me.UserGrid.CurrentCell.ColumnIndex > 0 Then
            If Not IsDate(Me.UserGrid.CurrentCell.Value.ToString) Then
                MessageBox.Show("Invalid date - please reenter",
                    "SwiftELB Database Format Protection", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                e.Cancel = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' The button toggles between two modes by its text. "Clear" inserts a copy of the record with
    ''' ItemArray position 0 set to Nothing and positions 10 to 15 blanked, and the other mode
    ''' deletes the first row. Each branch saves and then reloads through the worker.
    ''' </summary>
    Private Sub bDetectUpdates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bDetectUpdates.Click

        If Me.bDetectUpdates.Text = "Clear" Then
            'Add a copy of the record with the supplier fields cleared
            Dim oRow As System.Data.DataRow
            Dim olsArray As Object = moData.Tables("AGGRPRIVS").Rows(0).ItemArray

            ' Positions are by the column order of AGGRPRIVS as filled, so these indexes depend on
            ' that table's layout.
            olsArray(0) = Nothing

            For l As Integer = 10 To 15
                olsArray(l) = String.Empty
            Next

            oRow = moData.Tables("AGGRPRIVS").NewRow
            oRow.ItemArray = olsArray
            moData.Tables("AGGRPRIVS").Rows.Add(oRow)

            moAdapter.Update(moData, "AGGRPRIVS")
            'Reload the form
            mcbdoRunWorkerSyncExpiry.RunWorkerAsync()
            Me.bDetectUpdates.Text = "Load"
        Else
            'Delete the current record
            moData.Tables("AGGRPRIVS").Rows(0).Delete()
            moAdapter.Update(moData, "AGGRPRIVS")
            'Reload the form
            mcbdoRunWorkerSyncExpiry.RunWorkerAsync()
            'Change the button text to "clear" mode
            Me.bDetectUpdates.Text = "Clear"

        End If

    End Sub

    ''' <summary>
    ''' Works like bDetectUpdates_Click, but the copy blanks ItemArray positions 2 to 6 instead, and
    ''' its own button text switches between "Clear" and "Load".
    ''' </summary>
    Private Sub bDetectNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bDetectNext.Click

        If Me.bDetectNext.Text = "Clear" Then
            'Add a copy of the record with the licence fields cleared
            Dim oRow As System.Data.DataRow

            Dim olsArray As Object = moData.Tables("AGGRPRIVS").Rows(0).ItemArray

            olsArray(0) = Nothing

            For l As Integer = 2 To 6
                olsArray(l) = String.Empty
            Next

            oRow = moData.Tables("AGGRPRIVS").NewRow
            oRow.ItemArray = olsArray
            moData.Tables("AGGRPRIVS").Rows.Add(oRow)

            moAdapter.Update(moData, "AGGRPRIVS")
            'Reload the form
            mcbdoRunWorkerSyncExpiry.RunWorkerAsync()
            Me.bDetectNext.Text = "Load"
        Else
            'Delete the current record
            moData.Tables("AGGRPRIVS").Rows(0).Delete()
            moAdapter.Update(moData, "AGGRPRIVS")
            'Reload the form
            mcbdoRunWorkerSyncExpiry.RunWorkerAsync()
            'Change the button text to "clear" mode
            Me.bDetectNext.Text = "Clear"

        End If

    End Sub

#End Region

#End Region

#Region " Further subroutines "

    ' Replaces the expiry appointments in the Outlook calendar with the grid contents.
    Private Sub SyncExpiryDatesToCalendar()

        ' Removes every calendar item whose subject begins with the expiry prefix, then adds one
        ' all-day appointment with a reminder for each saved grid row, dated by its Expiry to
        ' cell. The new subjects use the same prefix, so the next sync removes them.
        Dim oAppointment As Object
        Dim oOutlook As Object = Nothing
        Dim oItems As Object
        Dim i As Integer
        Dim r As Integer
        Dim oNameSpace As Object = Nothing
        Dim oFolder As Object = Nothing
        oItems = Nothing

        Try
            oOutlook = CreateObject("Outlook.Application")
            oNameSpace = oOutlook.GetNamespace("MAPI")
            oFolder = oNameSpace.GetDefaultFolder(9)
            oItems = oFolder.Items

            ' The collection is 1-based and shrinks as items are deleted, so walking from Count
            ' down to 1 keeps the remaining indexes valid.
            For i = oItems.Count To 1 Step -1
                Dim oItem As Object = oItems.Item(i)
                If oItem.Subject.ToString.StartsWith("Licence expiry:", StringComparison.Ordinal) Then
                    oItem.Delete()
                End If
                ' Each COM item is released as soon as it is handled, so references are not held
                ' for the whole loop.
                If System.Runtime.InteropServices.Marshal.IsComObject(oItem) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(oItem)
            Next

            ' RowCount - 2 stops before the blank entry row at the end of the grid.
            For r = 0 To UserGrid.RowCount - 2
                oAppointment = oOutlook.CreateItem(1)
                oAppointment.Subject = "Licence expiry: " & UserGrid.Rows(r).Cells(0).Value & "."
                oAppointment.Location = "SwiftELB"
                oAppointment.Body = String.Empty
                ' The appointment is placed on the Expiry to date from column 2; the Expiry from
                ' column is not used here.
                oAppointment.Start = UserGrid.Rows(r).Cells(2).Value
                oAppointment.AllDayEvent = True
                oAppointment.ReminderSet = True
                oAppointment.ReminderPlaySound = False
                oAppointment.Save()
                If System.Runtime.InteropServices.Marshal.IsComObject(oAppointment) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(oAppointment)
            Next

        Catch ex As Exception
            MessageBox.Show("Calendar update failed - " & ex.Message,
                "SwiftELB Database Format Protection", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        Finally
            ' The COM objects are released in the reverse order of acquisition, each one only if
            ' it was actually obtained before any failure.
            If oItems IsNot Nothing AndAlso System.Runtime.InteropServices.Marshal.IsComObject(oItems) Then
                System.Runtime.InteropServices.Marshal.ReleaseComObject(oItems)
            End If
            If oFolder IsNot Nothing AndAlso System.Runtime.InteropServices.Marshal.IsComObject(oFolder) Then
                System.Runtime.InteropServices.Marshal.ReleaseComObject(oFolder)
            End If
            If oNameSpace IsNot Nothing AndAlso System.Runtime.InteropServices.Marshal.IsComObject(oNameSpace) Then
                System.Runtime.InteropServices.Marshal.ReleaseComObject(oNameSpace)
            End If
            If oOutlook IsNot Nothing AndAlso System.Runtime.InteropServices.Marshal.IsComObject(oOutlook) Then
                System.Runtime.InteropServices.Marshal.ReleaseComObject(oOutlook)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Dates equal to the #12:00:00 AM# literal, which is the default Date value produced by the
    ''' failed scalar reads, count as empty. For example, (empty, 1 Mar) gives 1 Mar and (1 Mar, 15
    ''' Feb) gives 15 Feb; equal dates return dtLow2, which is the same value.
    ''' </summary>
    Public Function EarliestNonEmptyDate(ByVal dtLow1 As Date, ByVal dtLow2 As Date) As Date
        'Finds the earlier of 2 dates, ignoring empty ones; today if both are empty
        If dtLow1 = #12:00:00 AM# AndAlso dtLow2 = #12:00:00 AM# Then

            Return Date.Today

        ElseIf dtLow1 = #12:00:00 AM# Then

            Return dtLow2

        ElseIf dtLow2 = #12:00:00 AM# Then

            Return dtLow1

        Else   'Both have values

            If dtLow1 < dtLow2 Then

                Return dtLow1

            Else

                Return dtLow2

            End If

        End If

    End Function

    ''' <summary>
    ''' The mirror of EarliestNonEmptyDate. For example, (empty, 30 Nov) gives 30 Nov and (30 Nov,
    ''' 12 Dec) gives 12 Dec; a tie returns dtHi2.
    ''' </summary>
    Public Function LatestNonEmptyDate(ByVal dtHi1 As Date, ByVal dtHi2 As Date) As Date

        'Finds the later of 2 dates, ignoring empty ones; today if both are empty
        If dtHi1 = #12:00:00 AM# AndAlso dtHi2 = #12:00:00 AM# Then

            Return Date.Today

        ElseIf dtHi1 = #12:00:00 AM# Then

            Return dtHi2

        ElseIf dtHi2 = #12:00:00 AM# Then

            Return dtHi1

        Else   'Both have values

            If dtHi1 > dtHi2 Then

                Return dtHi1

            Else

                Return dtHi2

            End If

        End If

    End Function
#End Region

    ''' <summary>
    ''' A right-click shows the grid's context menu at the mouse position relative to the grid, but
    ''' only when the grid has rows; any exception is ignored.
    ''' </summary>
    Private Sub EventRightClickMenu(ByVal sender As Object, ByVal e As MouseEventArgs) Handles UserGrid.MouseDown

        Try
            If (e.Button = Windows.Forms.MouseButtons.Right) AndAlso (Me.UserGrid.Rows.Count > 0) Then
                Me.ctmAggr.Show(CType(sender, Control), e.Location)
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Copies the current grid selection to the clipboard; any exception, such as one from having
    ''' nothing to copy, is ignored.
    ''' </summary>
    Private Sub EventCopyMenu(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDataCopy.Click

        Try
            Dim dtTemp As DataObject = Me.UserGrid.GetClipboardContent
            Clipboard.SetDataObject(dtTemp)

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Selects every cell first, so the whole grid is copied to the clipboard.
    ''' </summary>
    Private Sub EventSelectAllMenu(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrivSelectAll.Click

        Try
            UserGrid.SelectAll()
            'Put the selected content on the clipboard
            Dim dtTemp As DataObject = Me.UserGrid.GetClipboardContent
            Clipboard.SetDataObject(dtTemp)

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Shown and Cancel share this handler: Cancel reloads the record and grid from the database,
    ''' discarding unsaved edits, and the worker's completion then clears the dirty flag.
    ''' </summary>
    Private Sub EventShown(sender As Object, e As System.EventArgs) Handles MyBase.Shown, bCancel.Click

        mcbdoRunWorkerSyncExpiry.RunWorkerAsync()

    End Sub

End Class
