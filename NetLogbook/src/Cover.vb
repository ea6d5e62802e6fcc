' Edits a logbook's cover details: the newest row of the personal table (owner, addresses,
' licence, logbook start and finish dates, a second contact block) and a grid of expiry items, all
' held in a SQL Server Compact database through late-bound objects created from asm35. Load builds
' the commands, adapters and grid columns, and Shown then calls fillboxes to read everything into
' the controls. Edits raise bolDirty through setDirty. ButUpdate writes the personal row back,
' replaces every expiry row from the grid and may copy expiry dates into the Outlook calendar.
' Closing stores the window position and column widths and offers to save if anything is still
' dirty.
Imports System.Data
Imports System.Windows.Forms
Imports System.Runtime.InteropServices

Public Class Cover

    Dim col1 As Integer
    Dim col2 As Integer
    Dim col3 As Integer
    ''' <summary>
    ''' Set by setDirty and by fillboxes when it clamps a stored date. Cleared after loading,
    ''' cancelling and updating. Only FormClosing reads it, to decide whether to prompt for a save.
    ''' </summary>
    Dim bolDirty As Boolean
    ''' <summary>
    ''' Holds the personal table filled by coverDA, ordered newest ID first, so Rows(0) is the
    ''' record every method reads and writes.
    ''' </summary>
    Dim dsCover As New DataSet
    ''' <summary>
    ''' Used only in ButUpdate, as a scratch table for re-inserting expiry rows; the grid itself is
    ''' filled from a data reader, not bound.
    ''' </summary>
    Dim dsexpiry As New DataSet("DSexpiry")

    ''' <summary>
    ''' Declared without a type, so these are Object and every member call on them is resolved at
    ''' run time against the SqlCe types created in Cover_Load.
    ''' </summary>
    Dim SqlCeDBCom
    Dim ExpiryCom
    Dim CoverCom
    Dim SelectPersonal
    Dim SelectExpiry
    Dim sqlBuilder1
    Dim coverDA
    Dim expiryDA
    Dim sqlBuilder2

    Private Sub Cover_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim i As Integer

        ' When the form is minimized or maximized, RestoreBounds gives its normal-state position,
        ' so the next Load does not restore an off-screen or maximized location.
        If WindowState = FormWindowState.Normal Then
            My.Settings.CoverLocation = Me.Location
        Else
            My.Settings.CoverLocation = Me.RestoreBounds.Location
        End If
        ' Only the first three column widths are kept; Load reads the same three indexes, so
        ' ExpiryWidths must hold at least three entries.
        For i = 0 To 2
            My.Settings.ExpiryWidths.Item(i) = ExpiryDGV.Columns(i).Width
        Next
        If bolDirty Then
            If MsgBox("Save Changes", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Update Records") = MsgBoxResult.Yes Then
                ' Saving goes through the button so closing uses exactly the same update path as a
                ' manual save.
                ButUpdate.PerformClick()
            End If
        End If
        ' SyncExpiry is a three-state string: empty means the user has not been asked yet, while
        ' "True" and "False" remember the answer.
        If My.Settings.SyncExpiry = "" Then
            If MsgBox("Set reminders of expiry dates in Outlook", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Reminder") = MsgBoxResult.Yes Then
                My.Settings.SyncExpiry = "True"
                SyncOutlook()
            Else
                My.Settings.SyncExpiry = "False"
            End If
        End If
        My.Settings.Save()
    End Sub
    Private Sub Cover_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer

        ' Each SqlCe object is created by full type name and used late-bound, so nothing here is
        ' compiled against that provider.
        SqlCeDBCom = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")
        ExpiryCom = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")
        CoverCom = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")
        SelectPersonal = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")
        SelectExpiry = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")
        sqlBuilder1 = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommandBuilder")
        coverDA = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeDataAdapter")
        expiryDA = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeDataAdapter")
        sqlBuilder2 = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommandBuilder")
        ' These select commands are placeholders replaced near the end of this method; the command
        ' builders generate insert, update and delete from whatever select the adapter holds when
        ' Update runs.
        coverDA.SelectCommand = CoverCom
        sqlBuilder1.DataAdapter = coverDA
        expiryDA.SelectCommand = ExpiryCom
        sqlBuilder2.DataAdapter = expiryDA

        Me.Location = My.Settings.CoverLocation
        ' Two plain columns plus two ExpiryColumns inserted at indexes 1 and 2 give four columns;
        ' the second plain column is pushed to index 3 and hidden.
        ExpiryDGV.ColumnCount = 2

        Dim CalColumn As New ExpiryColumn()
        Dim CalColumn2 As New ExpiryColumn()

        ExpiryDGV.Columns.Insert(1, CalColumn)
        ExpiryDGV.Columns.Insert(2, CalColumn2)
        ExpiryDGV.Columns(3).Visible = False

        For i = 0 To 2
            ExpiryDGV.Columns(i).Width = My.Settings.ExpiryWidths.Item(i)
            ExpiryDGV.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        ExpiryDGV.Columns(1).MinimumWidth = 90
        ExpiryDGV.Columns(2).MinimumWidth = 90
        ExpiryDGV.Columns(0).HeaderCell.Value = "Item"
        ExpiryDGV.Columns(1).HeaderCell.Value = "Last" & vbCrLf & "Date"
        ExpiryDGV.Columns(2).HeaderCell.Value = "Expiry" & vbCrLf & "Date"

        SelectPersonal.Connection = LogEntryCon
        SelectExpiry.Connection = LogEntryCon
        ' Descending ID order is what makes Rows(0) the most recently added personal row, which
        ' the New Employer and New Address toggles rely on.
        SelectPersonal.CommandText = "SELECT * FROM personal order by ID desc"
        coverDA.SelectCommand = SelectPersonal
        ' ButUpdate later replaces this text with select * before filling dsexpiry.
        SelectExpiry.CommandText = "select expiry_item as Item, last_date as [Last Date], expiry_date as [Expiry Date],ID from expiry order by expiry_date"
        expiryDA.SelectCommand = SelectExpiry

    End Sub
    Private Sub ButClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButClose.Click
        Me.Close()
    End Sub
    Private Sub ButCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButCancel.Click
        ' Reloading from the database discards edits; the flag is cleared afterwards because
        ' filling the controls fires setDirty.
        fillboxes()
        bolDirty = False
    End Sub
    ''' <summary>
    ''' Rebuilds every control from the database: licensed user names, the allowed range of the
    ''' start and finish pickers, the personal row and the expiry grid. SqlCeDBCom gets its
    ''' connection here, so ButUpdate depends on this having run first.
    ''' </summary>
    Private Sub fillboxes()
        Dim intCount As Integer
        Dim intCount2 As Integer
        Dim intCount3 As Integer
        Dim strtemp As String
        Dim ctemp As String
        Dim uname As String
        Dim ulicence As String
        Dim SqlCECom2 As Object
        Dim dbDate As String
        Dim entryDate As Date
        Dim flightDate As Date
        Dim CoverDate As Date
        Dim uName2 As String
        Dim uCount As Integer

        CbName.Items.Clear()
        intCount = 0
        ' Scans up to 100 stored name and licence pairs. An index past the end of either
        ' collection throws, and the catch blanks both, so that slot is skipped.
        Do
            Try
                uname = Trim(My.Settings.UserNames(intCount))
                ulicence = Trim(My.Settings.UserLicenses(intCount)).TrimEnd("=")
            Catch
                uname = ""
                ulicence = ""
            End Try
            If ulicence <> "" Then
                intCount2 = 0
                Do
                    ' A name counts as licensed if EncryptName of a two-digit prefix from 00 to 03
                    ' plus the name matches the stored licence, with trailing '=' padding removed
                    ' from both sides. For "Smith" the four inputs tried are "00Smith" to
                    ' "03Smith".
                    If EncryptName(Format(intCount2, "00") & uname).TrimEnd("=") = ulicence Then
                        ctemp = uname
                        ' Names already in the list, compared trimmed, are not added again, so one
                        ' name with several matching licences appears once.
                        For intCount3 = 0 To (CbName.Items.Count - 1)
                            strtemp = Trim(CbName.Items.Item(intCount3))
                            If strtemp = Trim(ctemp) Then
                                ctemp = ""
                            End If
                        Next
                        If ctemp <> "" Then
                            CbName.Items.Add(ctemp)
                        End If
                    End If
                    intCount2 = intCount2 + 1
                Loop Until intCount2 > 3
            End If
            intCount = intCount + 1
        Loop Until intCount > 99
        SqlCECom2 = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")
        ' Rows marked 'cfwd details' are excluded from each minimum and maximum query. Any failed
        ' query or conversion leaves the Date or String as Nothing, which the tests below treat as
        ' "no data".
        SqlCECom2.CommandText = "SELECT min(simdate) AS dte FROM sim WHERE practice<>'cfwd details'"
        SqlCECom2.CommandType = System.Data.CommandType.Text
        SqlCECom2.Connection = LogEntryCon
        LogEntryCon.Open()
        Try
            dbDate = SqlCECom2.ExecuteScalar
        Catch
            dbDate = Nothing
        End Try
        SqlCECom2.CommandText = "select min(ATD) as matd from log_entry where remarks<>'cfwd details'"
        Try
            flightDate = SqlCECom2.ExecuteScalar
        Catch
            flightDate = Nothing
        End Try
        Try
            ' The start picker's MaxDate becomes the earlier of the first flight and first sim
            ' date, so the logbook cannot start after its first entry. With a flight on 1 March
            ' and a sim on 1 May, MaxDate is 1 March. With no data at all, MaxDate is left
            ' unchanged.
            If flightDate = Nothing AndAlso dbDate = Nothing Then
                entryDate = Now
            ElseIf flightDate = Nothing Then
                entryDate = CDate(dbDate)
                DTPfrom.MaxDate = CDate(dbDate)
            ElseIf dbDate = Nothing Then
                entryDate = flightDate
                DTPfrom.MaxDate = flightDate
            ElseIf flightDate < CDate(dbDate) Then
                DTPfrom.MaxDate = flightDate
            Else
                entryDate = CDate(dbDate)
                DTPfrom.MaxDate = CDate(dbDate)
            End If
        Catch ex As Exception
            entryDate = Now
        End Try
        ' The latest flight ATA and latest sim date go through the same pattern below, setting the
        ' finish picker's MinDate to the later of the two, so the logbook cannot finish before its
        ' last entry.
        SqlCECom2.CommandText = "select max(ATA) as mata from log_entry where remarks<>'cfwd details'"
        Try
            CoverDate = SqlCECom2.ExecuteScalar
        Catch
            CoverDate = Nothing
        End Try
        SqlCECom2.CommandText = "SELECT max(simdate) AS dte FROM sim WHERE practice<>'cfwd details'"
        Try
            flightDate = SqlCECom2.ExecuteScalar
        Catch
            flightDate = Nothing
        End Try
        Try
            If CoverDate = Nothing AndAlso flightDate = Nothing Then
                entryDate = Now
            ElseIf CoverDate = Nothing Then
                DTPto.MinDate = flightDate
            ElseIf flightDate = Nothing Then
                DTPto.MinDate = CoverDate
            ElseIf CoverDate > flightDate Then
                DTPto.MinDate = CoverDate
            Else
                DTPto.MinDate = flightDate
            End If
        Catch ex As Exception
            entryDate = Now
        End Try
        LogEntryCon.Close()
        dsCover.Clear()
        ' FillSchema loads the table's key information, which the command builder needs to
        ' generate update and delete commands; Clear first prevents rows piling up across reloads.
        coverDA.FillSchema(dsCover, SchemaType.Source, "personal")
        coverDA.Fill(dsCover, "personal")

        ' Appending "" turns a DBNull field into an empty string. At least one personal row must
        ' exist, since Rows(0) is read directly.
        TxtTitle.Text = dsCover.Tables(0).Rows(0).Item("title") & ""
        If Not (IsDBNull(dsCover.Tables(0).Rows(0).Item("startd"))) Then
            Dim strdate As Date = CDate(dsCover.Tables(0).Rows(0).Item("startd"))
            ' A stored start date on or after MaxDate is clamped to MaxDate and the form is marked
            ' dirty, so closing offers to save the corrected value. The finish date below is
            ' clamped to MinDate the same way.
            If strdate < (DTPfrom.MaxDate) Then
                DTPfrom.Value = CDate(dsCover.Tables(0).Rows(0).Item("startd"))
            Else
                DTPfrom.Value = DTPfrom.MaxDate
                bolDirty = True
            End If
        Else
            DTPfrom.Value = DTPfrom.MaxDate
        End If
        If Not (IsDBNull(dsCover.Tables(0).Rows(0).Item("finishd"))) Then
            Dim strdate As Date = CDate(dsCover.Tables(0).Rows(0).Item("finishd"))
            If strdate > (DTPto.MinDate) Then
                DTPto.Value = CDate(dsCover.Tables(0).Rows(0).Item("finishd"))
            Else
                DTPto.Value = DTPto.MinDate
                bolDirty = True
            End If
        Else
            DTPto.Value = DTPto.MinDate
        End If
        ' An empty stored user name falls back to the first licensed name in the list.
        Dim strtest As String = dsCover.Tables(0).Rows(0).Item("username")
        If strtest.Length > 0 Then
            CbName.Text = strtest
        Else
            CbName.Text = CbName.Items.Item(0).ToString
        End If
        TxtFullName.Text = dsCover.Tables(0).Rows(0).Item("full_name")
        ' The four address columns are joined with CRLF into one multiline box; ButUpdate splits
        ' it back on CR into the same four columns.
        TxtAddress.Text = dsCover.Tables(0).Rows(0).Item("address_1") & vbCrLf
        TxtAddress.Text &= dsCover.Tables(0).Rows(0).Item("address_2") & vbCrLf
        TxtAddress.Text &= dsCover.Tables(0).Rows(0).Item("address_3") & vbCrLf
        TxtAddress.Text &= dsCover.Tables(0).Rows(0).Item("address_4") & ""
        TxtPostcode.Text = dsCover.Tables(0).Rows(0).Item("postcode") & ""
        TxtLicenceType.Text = dsCover.Tables(0).Rows(0).Item("licence_type") & ""
        TxtLicenceNumber.Text = dsCover.Tables(0).Rows(0).Item("licence_no") & ""
        If Not (IsDBNull(dsCover.Tables(0).Rows(0).Item("dob"))) Then
            DTP_DateOfBirth.Value = CDate(dsCover.Tables(0).Rows(0).Item("dob"))
        End If
        txtEName.Text = dsCover.Tables(0).Rows(0).Item("e_name") & ""
        txtEAddress.Text = dsCover.Tables(0).Rows(0).Item("e_add_1") & vbCrLf
        txtEAddress.Text &= dsCover.Tables(0).Rows(0).Item("e_add_2") & vbCrLf
        txtEAddress.Text &= dsCover.Tables(0).Rows(0).Item("e_add_3") & vbCrLf
        txtEAddress.Text &= dsCover.Tables(0).Rows(0).Item("e_add_4") & ""
        txtEPostcode.Text = dsCover.Tables(0).Rows(0).Item("e_pc") & ""

        SqlCeDBCom.Connection = LogEntryCon
        SqlCeDBCom.CommandType = System.Data.CommandType.Text
        LogEntryCon.Open()

        SqlCeDBCom.CommandText = "select count(1) from expiry"
        uCount = SqlCeDBCom.ExecuteScalar
        ' One row beyond the stored count is allocated; saving and syncing loop to RowCount - 2,
        ' so the last grid row is never written.
        ExpiryDGV.RowCount = (uCount + 1)
        SqlCeDBCom.CommandText = "select Expiry_item, last_date, expiry_date, ID from expiry order by expiry_date"

        intCount = 0
        Dim dtr2 As Object = SqlCeDBCom.ExecuteReader

        ' Only the item and the two dates are copied into the grid. The ID read by the query is
        ' not placed in the hidden column.
        Do While dtr2.Read
            ExpiryDGV.Rows(intCount).Cells(0).Value = dtr2.GetString(0)
            ExpiryDGV.Rows(intCount).Cells(1).Value = dtr2.GetDateTime(1)
            ExpiryDGV.Rows(intCount).Cells(2).Value = dtr2.GetDateTime(2)
            intCount = intCount + 1
        Loop
        dtr2 = Nothing
        LogEntryCon.Close()
        ExpiryDGV.Visible = True
    End Sub
    Private Sub ButUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButUpdate.Click
        Dim intCount As Integer
        Dim strsql As String
        Dim intline As Integer
        Dim adrline() As String
        Dim NewRow As DataRow
        Dim eArray() As String
        Dim dbDate1 As String

        ' The button is disabled while saving and re-enabled at the end; under On Error Resume
        ' Next that final line still runs after a failed statement.
        ButUpdate.Enabled = False
        ' Any failing statement is skipped and the next one runs. For example, an address typed as
        ' two lines splits into two parts, so adrline(2) and adrline(3) fail and address_3 and
        ' address_4 keep the blanks set just before.
        On Error Resume Next
        intCount = dsCover.Tables(0).Rows.Count
        ' On an empty table a blank row is added so the assignments below have a target.
        If intCount = 0 Then
            NewRow = dsCover.Tables(0).NewRow
            dsCover.Tables(0).Rows.Add(NewRow)
        End If
        dsCover.Tables("personal").Rows(0).Item("title") = TxtTitle.Text
        dsCover.Tables("personal").Rows(0).Item("startd") = DTPfrom.Value
        dsCover.Tables("personal").Rows(0).Item("finishd") = DTPto.Value
        dsCover.Tables("personal").Rows(0).Item("username") = CbName.Text
        dsCover.Tables("personal").Rows(0).Item("full_name") = TxtFullName.Text
        dsCover.Tables("personal").Rows(0).Item("address_1") = ""
        dsCover.Tables("personal").Rows(0).Item("address_2") = ""
        dsCover.Tables("personal").Rows(0).Item("address_3") = ""
        dsCover.Tables("personal").Rows(0).Item("address_4") = ""
        ' Splitting on CR alone leaves the LF at the start of each later part, hence the Replace
        ' calls and Trim.
        adrline = TxtAddress.Text.Split(vbCr)
        dsCover.Tables("personal").Rows(0).Item("address_1") = Trim(adrline(0).Replace(vbCr, "").Replace(vbLf, ""))
        dsCover.Tables("personal").Rows(0).Item("address_2") = Trim(adrline(1).Replace(vbCr, "").Replace(vbLf, ""))
        dsCover.Tables("personal").Rows(0).Item("address_3") = Trim(adrline(2).Replace(vbCr, "").Replace(vbLf, ""))
        dsCover.Tables("personal").Rows(0).Item("address_4") = Trim(adrline(3).Replace(vbCr, "").Replace(vbLf, ""))
        dsCover.Tables("personal").Rows(0).Item("postcode") = TxtPostcode.Text
        dsCover.Tables("personal").Rows(0).Item("licence_type") = TxtLicenceType.Text
        dsCover.Tables("personal").Rows(0).Item("licence_no") = TxtLicenceNumber.Text
        dsCover.Tables("personal").Rows(0).Item("dob") = DTP_DateOfBirth.Value
        dsCover.Tables("personal").Rows(0).Item("e_name") = txtEName.Text
        dsCover.Tables("personal").Rows(0).Item("e_add_1") = ""
        dsCover.Tables("personal").Rows(0).Item("e_add_2") = ""
        dsCover.Tables("personal").Rows(0).Item("e_add_3") = ""
        dsCover.Tables("personal").Rows(0).Item("e_add_4") = ""
        eArray = txtEAddress.Text.Split(vbCr)
        dsCover.Tables("personal").Rows(0).Item("e_add_1") = Trim(eArray(0).Replace(vbCr, "").Replace(vbLf, ""))
        dsCover.Tables("personal").Rows(0).Item("e_add_2") = Trim(eArray(1).Replace(vbCr, "").Replace(vbLf, ""))
        dsCover.Tables("personal").Rows(0).Item("e_add_3") = Trim(eArray(2).Replace(vbCr, "").Replace(vbLf, ""))
        dsCover.Tables("personal").Rows(0).Item("e_add_4") = Trim(eArray(3).Replace(vbCr, "").Replace(vbLf, ""))
        dsCover.Tables("personal").Rows(0).Item("e_pc") = txtEPostcode.Text
        coverDA.Update(dsCover, "personal")

        ' Every expiry row is deleted and the whole grid is re-inserted, so row order and IDs in
        ' the table follow the grid rather than earlier saves.
        SqlCeDBCom.CommandText = "delete from expiry"
        LogEntryCon.Open()
        intline = SqlCeDBCom.ExecuteScalar
        LogEntryCon.Close()

        ' Filling from the now-empty table gives dsexpiry its column layout, which NewRow needs.
        expiryDA.SelectCommand.Connection = LogEntryCon
        strsql = "select * from expiry"
        expiryDA.SelectCommand.CommandText = strsql
        dsexpiry.Clear()
        expiryDA.Fill(dsexpiry)
        For intline = 0 To (ExpiryDGV.RowCount - 2)
            Dim NewRow2 As DataRow = dsexpiry.Tables(0).NewRow
            ' Item text is cut to its first 20 characters before storing.
            NewRow2.Item("Expiry_item") = Mid(ExpiryDGV.Rows(intline).Cells.Item(0).Value, 1, 20)
            ' Dates are formatted as short-date strings in the current culture before being stored
            ' in the date columns.
            dbDate1 = Format(ExpiryDGV.Rows(intline).Cells.Item(1).Value, "short date")
            NewRow2.Item("last_date") = dbDate1
            dbDate1 = Format(ExpiryDGV.Rows(intline).Cells.Item(2).Value, "short date")
            NewRow2.Item("expiry_date") = dbDate1
            dsexpiry.Tables(0).Rows.Add(NewRow2)
        Next
        expiryDA.Update(dsexpiry)

        ' "False" falls through with no action; an empty setting asks once and saves the answer
        ' straight away.
        Select Case My.Settings.SyncExpiry
            Case "True"
                SyncOutlook()
            Case ""
                If MsgBox("Set reminders of expiry dates in Outlook", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Reminder") = MsgBoxResult.Yes Then
                    My.Settings.SyncExpiry = "True"
                    SyncOutlook()
                Else
                    My.Settings.SyncExpiry = "False"
                End If
                My.Settings.Save()
        End Select

        RegisterUser(CbName.Text)
        security()

        ButUpdate.Enabled = True
        ' Both are reset even if an earlier statement failed, because errors were skipped rather
        ' than raised.
        bolDirty = False
    End Sub

    ''' <summary>
    ''' One handler covers the text boxes and date pickers; grid edits count only through a click on
    ''' the grid, and CbName is not listed, so changing only the name leaves the form clean.
    ''' </summary>
    Private Sub setDirty(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExpiryDGV.Click, DTP_DateOfBirth.ValueChanged, DTPfrom.ValueChanged, DTPto.ValueChanged, txtEAddress.TextChanged, txtEName.TextChanged, txtEPostcode.TextChanged, TxtAddress.TextChanged, TxtLicenceNumber.TextChanged, TxtLicenceType.TextChanged, TxtPostcode.TextChanged, TxtTitle.TextChanged
        bolDirty = True
    End Sub
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles ExpiryDGV.DataError
        ' Only the two date columns are checked: text that is not a date shows a message and sets
        ' Cancel. Errors in the item column pass without a message.
        If ExpiryDGV.CurrentCell.ColumnIndex > 0 AndAlso IsDate(ExpiryDGV.CurrentCell.Value.ToString) = False Then
            MsgBox("Enter a Valid Date", MsgBoxStyle.Critical, "Error")
            e.Cancel = True
        End If
    End Sub
    Private Sub ButNewEmp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButNewEmp.Click
        Dim vals
        Dim intCount As Integer
        Dim NewRow As DataRow

        ' The button caption holds the toggle state. "New Employer" copies the current row with
        ' its first column cleared and columns 10 to 15 blanked, by position in select *. It saves
        ' the copy and reloads, and the copy is read as Rows(0) because of the descending ID
        ' order. "Erase" deletes that newest row and reloads the previous one.
        If ButNewEmp.Text = "New Employer" Then
            vals = dsCover.Tables("personal").Rows(0).ItemArray
            vals(0) = Nothing
            For intCount = 10 To 15
                vals(intCount) = ""
            Next
            NewRow = dsCover.Tables("personal").NewRow
            NewRow.ItemArray = vals
            dsCover.Tables("personal").Rows.Add(NewRow)
            coverDA.Update(dsCover, "personal")
            fillboxes()
            ButNewEmp.Text = "Erase"
        Else
            dsCover.Tables("personal").Rows(0).Delete()
            coverDA.Update(dsCover, "personal")
            fillboxes()
            ButNewEmp.Text = "New Employer"
        End If
    End Sub

    Private Sub ButAddress_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButAddress.Click
        Dim vals
        Dim intCount As Integer
        Dim NewRow As DataRow

        ' Same toggle as ButNewEmp_Click, but the blanked positions are columns 2 to 6.
        If ButAddress.Text = "New Address" Then
            vals = dsCover.Tables("personal").Rows(0).ItemArray
            vals(0) = Nothing
            For intCount = 2 To 6
                vals(intCount) = ""
            Next
            NewRow = dsCover.Tables("personal").NewRow
            NewRow.ItemArray = vals
            dsCover.Tables("personal").Rows.Add(NewRow)
            coverDA.Update(dsCover, "personal")
            fillboxes()
            ButAddress.Text = "Erase"
        Else
            dsCover.Tables("personal").Rows(0).Delete()
            coverDA.Update(dsCover, "personal")
            fillboxes()
            ButAddress.Text = "New Address"
        End If
    End Sub

    Private Sub SyncOutlook()
        ' Any failure, including Outlook being absent, is skipped silently, so saving never stops
        ' because of the calendar step.
        On Error Resume Next

        Dim OutlookApp As Object
        Dim ns As Object
        Dim calFolder As Object
        Dim calItems As Object
        Dim calItem As Object
        Dim intl As Short

        OutlookApp = CreateObject("Outlook.Application")
        ns = OutlookApp.getnamespace("MAPI")
        calFolder = ns.GetDefaultFolder(9)
        calItems = calFolder.Items
        ' Items are deleted from Count down to 1 so that removing one does not shift the indexes
        ' still to be visited; only items whose first 15 subject characters match the prefix
        ' written below are removed.
        For intl = calItems.Count To 1 Step -1
            If Mid(calItems.Item(intl).subject, 1, 15) = "Swift-E-Logbook" Then calItems.Item(intl).delete()
        Next
        ' One all-day appointment with a reminder is created per saved grid row, starting on the
        ' expiry date in column 2; like ButUpdate, it skips the last grid row.
        For intl = 0 To (ExpiryDGV.RowCount - 2)
            calItem = OutlookApp.CreateItem(1)
            calItem.Subject = "Swift-E-Logbook '" & ExpiryDGV.Rows(intl).Cells(0).Value & "' Expiry Warning"
            calItem.Body = "Expiry date transfered from Swift-E-Logbbok"
            calItem.Location = ""
            calItem.Start = ExpiryDGV.Rows(intl).Cells(2).Value
            calItem.AllDayEvent = True
            calItem.ReminderSet = True
            calItem.IsOnlineMeeting = False
            calItem.Save()
        Next
        ' References to the late-bound automation objects are released once the sync ends.
        calItem = Nothing
        calItems = Nothing
        calFolder = Nothing
        ns = Nothing
        OutlookApp = Nothing
    End Sub

    Private Sub ExpiryDGV_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ExpiryDGV.MouseDown
        Try
            If e.Button = MouseButtons.Right Then
                ' The context menu opens at the click point only when the grid has rows; any error
                ' is ignored.
                If ExpiryDGV.Rows.Count > 0 Then
                    CopyGrid.Show(sender, e.Location)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Try
            ' Copies the current selection in the grid's own clipboard format; failures, such as
            ' an empty selection, are ignored.
            Clipboard.SetDataObject(ExpiryDGV.GetClipboardContent)
        Catch
        End Try
    End Sub

    Private Sub CopyAllDataToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CopyAllDataToolStripMenuItem.Click
        Try
            ' Selects every cell first so the same copy call takes the whole grid.
            ExpiryDGV.SelectAll()
            Clipboard.SetDataObject(ExpiryDGV.GetClipboardContent)
        Catch
        End Try
    End Sub

    Private Sub Cover_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Loading runs on Shown rather than Load, after the columns and commands are set up. The
        ' flag is then cleared because filling the controls, and any date clamping, set it.
        fillboxes()
        bolDirty = False
    End Sub
End Class
