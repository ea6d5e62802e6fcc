' Provides the navigation, loading, add and delete logic for the form that shows one log_entry row
' at a time. On load, SQL Server CE command and adapter objects are created through asm35 by type
' name. The log_entry rows, ordered by atd, are filled into DsLogEntry1, and the newest row is
' selected. Every handler moves the same BindingContext manager for that table and then calls
' UpdateDisplay. Adds and deletes go through SqlCeDAlogEntry.Update, whose insert, update and
' delete commands come from sqlbuilder1, so the form must have loaded first.
#Region " Option Statements "

Option Explicit On

#End Region

#Region " Imports "

Imports System.Data.SqlClient
Imports System.Data.OleDb
#End Region

Partial Public Class Log_Entry
    Inherits System.Windows.Forms.Form

#Region " Variables "

    'LogBook CE 3.5

    'airport

    'aircraft

#End Region
#Region " navigation "
    ''' <summary>
    ''' Advances one row, or beeps when already on the last row (Position = Count - 1).
    ''' </summary>
    Private Sub ButFwdOne_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButFwdOne.Click
        'try to move to one record higher
        Dim z As BindingManagerBase
        z = Me.BindingContext(DsLogEntry1.Tables("log_entry"))
        If z.Position = z.Count - 1 Then
            Beep()
        Else
            z.Position += 1
            UpdateDisplay()
        End If
        z = Nothing
    End Sub

    ''' <summary>
    ''' Steps back one row, or beeps when already on row 0.
    ''' </summary>
    Private Sub ButBackOne_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButBackOne.Click
        'try to move to one record back
        Dim z As BindingManagerBase
        z = Me.BindingContext(DsLogEntry1.Tables("log_entry"))
        If z.Position = 0 Then
            Beep()
        Else
            z.Position -= 1
            UpdateDisplay()
        End If
        z = Nothing
    End Sub

    ''' <summary>
    ''' Jumps to the newest entry, which is last because the query orders by atd.
    ''' </summary>
    Private Sub ButFwdEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButFwdEnd.Click
        'move to final record
        Dim z As BindingManagerBase
        z = Me.BindingContext(DsLogEntry1.Tables("log_entry"))
        z.Position = z.Count - 1
        UpdateDisplay()
    End Sub

    Private Sub ButBackStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButBackStart.Click
        'move to first record
        Dim z As BindingManagerBase
        z = Me.BindingContext(DsLogEntry1.Tables("log_entry"))
        z.Position = 0
        UpdateDisplay()
    End Sub
#End Region


    ''' <summary>
    ''' When the form is maximized or minimized, RestoreBounds gives the location of the normal
    ''' window. Saving that keeps the next open from starting at the maximized or minimized
    ''' position.
    ''' </summary>
    Private Sub Log_Entry_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Me.WindowState = FormWindowState.Normal Then
            My.Settings.LogEntryLocation = Me.Location
        Else
            My.Settings.LogEntryLocation = Me.RestoreBounds.Location
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Restores the saved location, builds the data objects, fills the table and selects the newest
    ''' entry.
    ''' </summary>
    Private Sub Log_Entry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Location = My.Settings.LogEntryLocation  'position form
        Me.WindowState = FormWindowState.Normal

        'LogBook CE 3.5
        LogCom = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")
        ' The SqlCe objects are created by type name through asm35 rather than with New, so they
        ' are late bound.
        DnameDA = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeDataAdapter")
        SqlCeDAlogEntry = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeDataAdapter")
        SqlCeSelectCommand1 = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")
        sqlbuilder1 = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommandBuilder")

        'airport
        AfldCom = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")
        AfdDA = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeDataAdapter")

        'Aircraft
        DAcftCom = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")
        DAcftDA = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeDataAdapter")

        AcftCom = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")
        AcftDA = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeDataAdapter")

        AfdDA.SelectCommand = AfldCom
        DAcftDA.SelectCommand = DAcftCom
        AcftDA.SelectCommand = AcftCom

        DnameDA.SelectCommand = LogCom

        SqlCeSelectCommand1.Connection = LogEntryCon
        SqlCeDAlogEntry.SelectCommand = SqlCeSelectCommand1

        AcftDA.SelectCommand.Connection = LogEntryCon

        sqlbuilder1 = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommandBuilder")
        SqlCeDAlogEntry.SelectCommand = SqlCeSelectCommand1
        ' Rows whose remarks are 'cfwd details' are left out, so navigation and counts cover only
        ' ordinary entries.
        SqlCeSelectCommand1.CommandText = "SELECT ID, reg, p1, p2, [from], [to], remarks, dp1, dp1s, dp2, dd, np1, np1s, np2, nd, IFR, other, ata, atd, TOday, TOnight, LAday, LAnight, Xctry, InstD, InstN, App, FromID, ToID FROM  log_entry WHERE (remarks <> 'cfwd details') ORDER BY atd"
        ' Attaching the builder lets the adapter generate its insert, update and delete commands
        ' from this select. ButAdd and ButDelete depend on those commands.
        sqlbuilder1.DataAdapter = SqlCeDAlogEntry

        DsLogEntry1.Clear()
        ' FillSchema loads the source schema, including key information, before the data, so the
        ' table has the column details the builder needs.
        SqlCeDAlogEntry.FillSchema(DsLogEntry1, SchemaType.Source, "log_entry")
        SqlCeDAlogEntry.Fill(DsLogEntry1, "log_entry")

        ' With no rows, Edit and Delete are disabled because there is no current row to act on.
        If DsLogEntry1.Tables("log_entry").Rows.Count > 0 Then
            Me.BindingContext(DsLogEntry1.Tables("log_entry")).Position = Me.BindingContext(DsLogEntry1.Tables("log_entry")).Count - 1
        Else
            ButEdit.Enabled = False
            ButDelete.Enabled = False
        End If
        LoadRegs()
        LoadAutoComplete()
        UpdateDisplay()

        'set hours dec if opts set
        If opts(9) = -1 Then
            TBdp1.DecHM = True
            TBdp1s.DecHM = True
            TBdp2.DecHM = True
            TBdd.DecHM = True
            TBdins.DecHM = True
            TBnp1.DecHM = True
            TBnp1s.DecHM = True
            TBnp2.DecHM = True
            TBnd.DecHM = True
            TBnins.DecHM = True
            TBifr.DecHM = True
            TBnav.DecHM = True
            TBother.DecHM = True
        End If

    End Sub
    ''' <summary>
    ''' Shows the airfield picker modally and reads its result from shared globals. gname "-1" means
    ''' nothing was picked, so the text is kept. The ID in gafldID is copied to gafdID1 either way.
    ''' </summary>
    Private Sub ButFrom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButFrom.Click

        Dim as1 As New AirfieldSelector
        as1.ShowDialog()
        If gname <> "-1" Then
            Me.TxtFrom.Text = gSname
        End If
        gafdID1 = gafldID
    End Sub


    ''' <summary>
    ''' Same as ButFrom_Click, but for the arrival field and gafdID2.
    ''' </summary>
    Private Sub ButTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButTo.Click

        Dim as1 As New AirfieldSelector
        as1.ShowDialog()
        If gname <> "-1" Then
            Me.TxtTo.Text = gSname
        End If
        gafdID2 = gafldID
    End Sub


    ''' <summary>
    ''' Passes the trimmed, upper-cased registration to the AddAircraft dialog. On OK, the
    ''' registration list is reloaded and gReg, as the dialog left it, is put back in the combo when
    ''' it is not empty.
    ''' </summary>
    Private Sub ButAircraft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButAircraft.Click

        gReg = Trim(CBregistration.Text).ToUpper

        AddAircraft.TxtREG.Text = gReg
        AddAircraft.ShowDialog()
        If AddAircraft.DialogResult = System.Windows.Forms.DialogResult.OK Then
            LoadRegs()
            If gReg <> "" Then
                CBregistration.Text = gReg
            End If
        End If
    End Sub
    ''' <summary>
    ''' Asks for a date and positions near it, using the same walk as FindEntry. Input that IsDate
    ''' rejects does nothing.
    ''' </summary>
    Private Sub ButGoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButGoto.Click
        Dim txt1 As String
        Dim date1 As Date
        Dim x As BindingManagerBase

        txt1 = InputBox("Goto Date..", "Goto")
        If IsDate(txt1) Then
            date1 = CType(txt1, Date)
            x = Me.BindingContext(DsLogEntry1.Tables("log_entry"))
            x.Position = x.Count - 1
            ' Walks back from the newest entry while it departed after the target date, stopping
            ' at row 0. An empty table has no entry to go to.
            If x.Count = 0 Then Exit Sub
            Do While DsLogEntry1.Tables("log_entry").Rows(x.Position).Item("atd") > date1
                x.Position -= 1
                If x.Position = 0 Then Exit Do
            Loop
            If x.Position > 0 Then
                x.Position += 1
            End If
            x = Nothing
            UpdateDisplay()
        End If
    End Sub

    ''' <summary>
    ''' Walks back from the newest entry while its atd is later than the target, then steps forward
    ''' one unless it stopped at row 0. Example with atd values 1 Jan, 5 Jan, 9 Jan and a target of
    ''' 6 Jan: position 2 (9 Jan) is later, so it moves to 1. 5 Jan is not later, so the loop ends,
    ''' and the step forward lands on 9 Jan. Any exception, such as indexing with no rows, is
    ''' swallowed. The call is ignored while ButGoto is disabled.
    ''' </summary>
    Public Sub FindEntry(ByVal atd As Date)
        Dim x As BindingManagerBase
        If ButGoto.Enabled = False Then Exit Sub

        Try
            x = Me.BindingContext(DsLogEntry1.Tables("log_entry"))
            x.Position = x.Count - 1
            Do While DsLogEntry1.Tables("log_entry").Rows(x.Position).Item("atd") > atd
                x.Position -= 1
                If x.Position = 0 Then Exit Do
            Loop
            If x.Position > 0 Then
                x.Position += 1
            End If
            x = Nothing
            UpdateDisplay()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ButClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Creates a new entry prefilled from the newest one and saves it at once.
    ''' </summary>
    Private Sub ButAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButAdd.Click
        ' A failing statement below does not stop the add; the remaining steps still run, except
        ' after a failed save, which drops the new row.
        On Error Resume Next

        Dim revDate As Date
        Dim atd1 As Date
        Dim ata1 As Date

        Dim z As BindingManagerBase
        z = Me.BindingContext(DsLogEntry1.Tables("log_entry"))
        z.Position = z.Count - 1
        z = Nothing
        ' The current field values are read only after the newest entry is shown, so the captured
        ' crew, airfields, registration and times belong to that entry.
        UpdateDisplay()

        gcrw1 = TxtCaptain.Text
        gcrw2 = TxtP2.Text
        gafd1 = TxtFrom.Text
        gafd2 = TxtTo.Text
        revDate = TBata.Value
        gReg = CBregistration.Text
        atd1 = TBatd.Value
        ata1 = TBata.Value
        ' An arrival earlier than departure is taken to cross midnight. For example, departure
        ' 22:00 and arrival 01:30 moves both ata1 and revDate one day later.
        If ata1 < atd1 Then     'add a day to arrival times 
            ata1 = ata1.AddDays(1)
            revDate = revDate.AddDays(1)
        End If

        'update datarows
        Dim myrow As System.Data.DataRow
        myrow = DsLogEntry1.Tables("log_entry").NewRow()
        ' Now is a placeholder time for the insert. The times shown are replaced further down.
        myrow("atd") = Now
        myrow("ata") = Now
        ' In each of opts(1) to opts(5), a 0 takes the default stored in opdt instead of the value
        ' from the form.
        If opts(1) = 0 Then
            myrow("reg") = opdt(0)
        Else    'reg from ui
            myrow("reg") = gReg
        End If
        If opts(2) = 0 Then
            myrow("p1") = opdt(1)
        Else    'captain from ui
            myrow("p1") = gcrw1
        End If
        If opts(3) = 0 Then
            myrow("p2") = opdt(2)
        Else    'crew from ui
            myrow("p2") = gcrw2
        End If
        ' Reverse sector swaps the last entry's airfields and IDs, so the new leg starts where the
        ' last one ended. Appending "" turns an unset ID into a string.
        If opts(6) = -1 Then             'taking reverse sector 
            myrow("from") = gafd2
            myrow("fromID") = gafdID2 & ""
            myrow("to") = gafd1
            myrow("toID") = gafdID1 & ""
        Else
            If opts(4) = 0 Then
                myrow("from") = opdt(3) 'text from prevs sect
                myrow("fromid") = opdt(5)
            Else
                myrow("from") = gafd1 'from interface
                myrow("fromID") = gafdID1 & ""
            End If
            If opts(5) = 0 Then
                myrow("to") = opdt(4) 'text from prevs sect
                myrow("toID") = opdt(6)
            Else
                myrow("to") = gafd2 'from interface
                myrow("toID") = gafdID2 & ""
            End If
        End If
        ' All time and count columns start at zero, and app and remarks start empty, so the saved
        ' row has values in every field.
        myrow("dp1") = 0
        myrow("dp1s") = 0
        myrow("dp2") = 0
        myrow("dd") = 0
        myrow("np1") = 0
        myrow("np1s") = 0
        myrow("np2") = 0
        myrow("nd") = 0
        myrow("IFR") = 0
        myrow("other") = 0
        myrow("TOday") = 0
        myrow("LAday") = 0
        myrow("TOnight") = 0
        myrow("LAnight") = 0
        myrow("Xctry") = 0
        myrow("InstD") = 0
        myrow("InstN") = 0
        myrow("app") = ""
        myrow("remarks") = ""
        DsLogEntry1.Tables("log_entry").Rows.Add(myrow)

        ' The error is cleared first, so Err.Number afterwards reflects only the save.
        Err.Clear()
        SqlCeDAlogEntry.Update(DsLogEntry1.Tables("log_entry"))
        If Err.Number <> 0 Then
            MsgBox(Err.Description, MsgBoxStyle.Exclamation, "Add")
            ' RejectChanges on an added row takes it back out of the table.
            myrow.RejectChanges()
            Exit Sub
        End If
        ' Reloading refreshes the table from the database, including values the database sets
        ' itself.
        DsLogEntry1.Clear()
        SqlCeDAlogEntry.Fill(DsLogEntry1, "log_entry")

        Me.BindingContext(DsLogEntry1.Tables("log_entry")).Position = 0
        ' The new row carries atd = Now, so after the atd ordering it is last unless some entry
        ' has a later atd.
        Me.BindingContext(DsLogEntry1.Tables("log_entry")).Position = Me.BindingContext(DsLogEntry1.Tables("log_entry")).Count - 1

        'save times before update..gross
        UpdateDisplay()
        ' In date mode (opts(0) = 1), the shown times become midnight of revDate. That is the
        ' previous arrival date, plus a day if it crossed midnight. In any other mode they become
        ' midnight today.
        If opts(0) = 1 Then     'date mode, set date to date selected and time to ...
            myrow("atd") = Format(revDate, "short date") & " 00:00"
            myrow("ata") = Format(revDate, "short date") & " 00:00"
            TBatd.Value = CType(Format(revDate, "short date") & " 00:00", Date)
            TBata.Value = CType(Format(revDate, "short date") & " 00:00", Date)
            DTPdate.Value = revDate
        Else                   'time mode, set date to date selected and time to ...
            myrow("atd") = Format(Now, "short date") & " 00:00"
            myrow("ata") = Format(Now, "short date") & " 00:00"
            TBatd.Value = CType(Format(Now, "short date") & " 00:00", Date)
            TBata.Value = CType(Format(Now, "short date") & " 00:00", Date)
            DTPdate.Value = Now
        End If

        ' Leaves Delete available for the new entry, disables Cancel, and puts the cursor in the
        ' departure time.
        unlock()
        ButDelete.Enabled = True
        ButCancel.Enabled = False
        TBatd.Focus()
    End Sub
    Private Sub ButDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButDelete.Click

        If MsgBox("Delete this entry", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Deletion Confirmation") = MsgBoxResult.No Then Exit Sub

        ' Marks the current row deleted, and Update then removes it from the database. After
        ' confirmation, nothing else guards the delete.
        GetRow.Delete()
        SqlCeDAlogEntry.Update(DsLogEntry1.Tables("log_entry"))

        ' After the delete the next entry is already current; the display is refreshed and the
        ' entry is locked.
        UpdateDisplay()
        lock()
        ' When the last entry is gone, Edit and Delete are disabled, as on an empty load.
        If DsLogEntry1.Tables("log_entry").Rows.Count = 0 Then
            ButEdit.Enabled = False
            ButDelete.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' A DataTable bound through BindingContext presents its rows as DataRowView items, so Current
    ''' is cast and its underlying DataRow is returned.
    ''' </summary>
    Public Function GetRow() As System.Data.DataRow
        GetRow = CType(Me.BindingContext(DsLogEntry1.Tables("log_entry")).Current, System.Data.DataRowView).Row
    End Function
End Class
