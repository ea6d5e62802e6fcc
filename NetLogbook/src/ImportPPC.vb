' Pulls a pocket logbook database off a connected Windows Mobile device over RAPI and imports its
' flights one by one into the desktop logbook. On show, the device file is copied to a working
' file next to the current logbook, and its flights are listed. Importing a flight fills and saves
' a Log_Entry form, deletes that flight from the working file and relists the rest. The remove
' button, or the prompt when the form closes, copies the trimmed working file back over the device
' file and deletes the local copy.
Imports OpenNETCF.Desktop.Communication
Imports System.IO


Public Class ImportPPC
  ''' <summary>
  ''' Declared As Object, so every RAPI call below is late-bound. It stays Nothing if the RAPI
  ''' constructor fails in the Shown handler.
  ''' </summary>
  Private WithEvents myrapi As Object
  ''' <summary>
  ''' SQL Server CE objects are created by type name through asm35 and used late-bound, which is why
  ''' these have no declared type.
  ''' </summary>
  Dim SQLEngine, conn, cmd
  ''' <summary>
  ''' Holds the book ids in the same order as display and the Listflts items, so a list index picks
  ''' the matching id.
  ''' </summary>
  Dim key() As String
  Dim display() As String
  Dim Wrkfile As String
  Dim SelectedRec As String
  Dim Copied As Boolean

  ''' <summary>
  ''' An enabled ButRemove means flights were imported but the working file has not yet been copied
  ''' back to the device.
  ''' </summary>
  Private Sub ImportPPC_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    If ButRemove.Enabled = True Then
      If MsgBox("Save Changes to Device", vbYesNo, "Confirm") = MsgBoxResult.Yes Then
        ButRemove.PerformClick()    ' save updated file back to device
      End If
    End If
    ' When the form is minimised or maximised, RestoreBounds gives its normal position, so a
    ' non-normal window location is never saved.
    If Me.WindowState = FormWindowState.Normal Then
      My.Settings.ImportPpcLocation = Me.Location
    Else
      My.Settings.ImportPpcLocation = Me.RestoreBounds.Location
    End If
    My.Settings.Save()
    ' The check covers the case where the RAPI object was never created and the form closed from
    ' the Shown handler.
    If myrapi IsNot Nothing Then
      myrapi.Disconnect()
      myrapi.Dispose()
    End If
  End Sub

  Private Sub ImportPPC_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    Me.Location = My.Settings.ImportPpcLocation()
    SQLEngine = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeEngine")
    conn = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeConnection")
    cmd = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")
  End Sub

    Private Sub ImportPPC_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
    Try
      myrapi = New RAPI
    Catch
      MsgBox("ActiveSync or Windows Mobile Device Center MUST be installed to use this feature")
      Me.Close()
      Exit Sub
    End Try
    ' ConnectPPC sets Wrkfile and Copied, so it must run before Disp. If the copy failed, the list
    ' is left empty.
    ConnectPPC()
    If Copied Then Disp()
  End Sub

  Private Sub ConnectPPC()
    Me.Cursor = Cursors.WaitCursor
    Dim currbook As String = My.Settings.book     ' get oldbooks collection      
    Dim Wrkpath As String = Path.GetDirectoryName(currbook)
    ' ButRemove_Click builds this same path, so the device file is read from and written back to
    ' one working file.
    Wrkfile = Wrkpath & "\Xlogbook.sdf"        ' create full path for logbook for device connection
    Dim devicefile As String = "My Documents\Xlogbook.sdf"

    Try
      myrapi.Connect()    ' make RAPI connection
      ' Goes on only when the device reports present.
      If myrapi.DevicePresent = False Then
        Throw New Exception("No device is attached")
      End If
    Catch ex As Exception
      MessageBox.Show("The following error occurred while attempting to connect to your device - " & ex.Message, "Connection Error")
      ' A failed connection ends the whole application, not just this form.
      Application.Exit()
      Exit Sub
    End Try

    Try
      ' The arguments are local file, device file and overwrite. True replaces any working file
      ' left from an earlier run.
      myrapi.CopyFileFromDevice(Wrkfile, devicefile, True)
      Copied = True
    Catch ex As Exception
      ' Only this exact message text gets the advice about running programs. Any other copy error
      ' shows its raw message.
      If ex.Message.ToString = "Could not open remote file " Then
        MsgBox("Check file is not being used on Device, Settings - System - Memory - Running Programs" & vbNewLine & "Stop all except ActiveSync, then scan again")
      Else
        MsgBox(ex.Message, , "Copy From Device")
      End If
    End Try
    Me.Cursor = Cursors.Default
    Label1.Text = "Select a flight to import"
  End Sub

  Private Sub Disp()
    Try
      cmd = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")
      conn = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeConnection")
      conn.ConnectionString = "Data Source=" & Wrkfile
      cmd.Connection = conn
      cmd.CommandText = "select atd, reg, afrom, ato, ata, id from book"
      Dim dateArray As New ArrayList()
      Dim mstr As String

      conn.Open()
      Dim dr As Object
      Dim tdate As Date
      dr = cmd.ExecuteReader
      Listflts.Items.Clear()
      Dim cnt As Integer = 0
      Do While dr.Read()
        ' Both arrays grow by one slot per row, so key and display stay parallel with the list
        ' items added below.
        ReDim Preserve key(cnt)
        ReDim Preserve display(cnt)
        tdate = dr.GetDateTime(0)
        ' The start time comes from the same atd value as the date. For reg abc from x to y with
        ' times 09:15 and 10:40, the line reads date then "ABC X Y 09:15 10:40".
        mstr = Format(tdate, "dd MMM yy") + " "
        mstr = mstr & dr.GetString(1).ToUpper & " " 'registration
        mstr = mstr & dr.GetString(2).ToUpper & " " ' atd from
        mstr = mstr & dr.GetString(3).ToUpper & " " ' to
        mstr = mstr & Format(tdate, "HH:mm") + " "  ' start time
        mstr = mstr & Format(dr.GetDateTime(4), "HH:mm") ' end time
        ' The Int32 id is stored as a string here and turned back into a number with Val when a
        ' flight is imported.
        key(cnt) = dr.GetInt32(5)     ' save id
        display(cnt) = mstr       ' add date to start of flight, route and times
        cnt = cnt + 1
      Loop
      conn.Close()
      If cnt > 0 Then   ' add records to listbox
        ' The upper bound is worked out once before the loop reuses cnt. With three rows, cnt is 3
        ' and items 0 to 2 are added.
        For cnt = 0 To cnt - 1
          Listflts.Items.Add(display(cnt) & "")
        Next
      End If
      Listflts.Refresh()
      ' An empty list disables import. Selecting an item enables it again.
      If Listflts.Items.Count = 0 Then
        ButImport.Enabled = False
      End If
    Catch ex As Exception
      MsgBox(ex.Message, , "List Flights")
    Finally
      conn.Close()
    End Try
  End Sub

  Private Sub Listflts_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Listflts.MouseDoubleClick
    If Listflts.SelectedIndex <> -1 Then
      ButImport.PerformClick()
    End If
  End Sub

  Private Sub Listflts_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Listflts.SelectedIndexChanged
    ButImport.Enabled = True
  End Sub

  Private Sub ButImport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButImport.Click
    If Listflts.SelectedIndex <> -1 Then   ' if a record selected
      Try
        ' Val turns the stored id string back into a number, which then becomes part of the SQL
        ' text below. For example, "42" gives "where id=42".
        SelectedRec = Val(key(Listflts.SelectedIndex)) ' get selected flight id value
        conn = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeConnection")
        conn.ConnectionString = "Data Source=" & Wrkfile
        Dim stmt = "select atd, reg, afrom, ato, ata, P1, P2, remarks, app, dp1, dp1s, dp2, dd, np1, np1s, np2, nd, IFR, other, today, tonight, laday, lanight, xctry, instd, instn, ap1, ap1s, ap2, ad, ai, id from book where id=" & SelectedRec
        Dim cmd As Object = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")
        cmd.Connection = conn
        cmd.CommandText = stmt
        Dim afrom, Ato, areg, apilot, aco, aremarks, aapp As String
        Dim adate, atimeoff As Date
        afrom = "" : Ato = "" : areg = "" : apilot = "" : aco = "" : aremarks = "" : aapp = ""
        Dim adp1, adp1s, adp2, add, anp1, anp1s, anp2, and1, aifr, aother, atoday, atonight, aladay, alanight As Integer
        Dim axctry As Boolean
        Dim adinst, anshtd As Integer
        Dim aop1, aop1s, aag1, aod, aop4 As Boolean
        conn.Open()
        Dim dr As Object
        dr = cmd.ExecuteReader
        Do While dr.Read()
          adate = dr.GetDateTime(0)
          areg = dr.GetString(1).ToUpper
          afrom = dr.GetString(2)
          Ato = dr.GetString(3)
          atimeoff = dr.GetDateTime(4)
          ' Only columns 5 to 8 are checked for null and default to empty strings. A null in any
          ' other column throws and lands in the Catch, so that flight is not imported.
          If Not dr.IsDBNull(5) Then apilot = StrConv(dr.GetString(5), VbStrConv.ProperCase)
          If Not dr.IsDBNull(6) Then aco = StrConv(dr.GetString(6), VbStrConv.ProperCase)
          If Not dr.IsDBNull(7) Then aremarks = dr.GetString(7)
          If Not dr.IsDBNull(8) Then aapp = dr.GetString(8)

          adp1 = dr.GetInt32(9)
          adp1s = dr.GetInt32(10)
          adp2 = dr.GetInt32(11)
          add = dr.GetInt32(12)
          anp1 = dr.GetInt32(13)
          anp1s = dr.GetInt32(14)
          anp2 = dr.GetInt32(15)
          and1 = dr.GetInt32(16)
          aifr = dr.GetInt32(17)
          aother = dr.GetInt32(18)

          ' The take-off and landing counts are read as 16-bit values and widened into the Integer
          ' variables.
          atoday = dr.GetInt16(19)
          atonight = dr.GetInt16(20)
          aladay = dr.GetInt16(21)
          alanight = dr.GetInt16(22)

          axctry = dr.GetBoolean(23)
          adinst = dr.GetInt32(24)
          anshtd = dr.GetInt32(25)

          aop1 = dr.GetBoolean(26)
          aop1s = dr.GetBoolean(27)
          aag1 = dr.GetBoolean(28)
          aod = dr.GetBoolean(29)
          aop4 = dr.GetBoolean(30)
        Loop
        conn.Close()
        ' The entry form is shown without waiting, and ButAdd puts it in add mode before its
        ' fields are filled.
        Dim F3 As Log_Entry = New Log_Entry()
        F3.Show()
        F3.ButAdd.PerformClick()  '  start Add flight processing
        Dim CBIndex As Integer
        Dim pos As Integer = -1
        ' The loop keeps the last matching index. Any match counts as found.
        For CBIndex = 0 To F3.CBregistration.Items.Count - 1      ' find registration in combo list
          If F3.CBregistration.Items.Item(CBIndex).ToString = areg Then
            pos = CBIndex
          End If
        Next
        If pos >= 0 Then     ' if registration found  
          F3.CBregistration.Text = areg
        Else    ' if registration not in list
          MsgBox("Add Aircraft Details for " & areg, , "Add Aircraft")
          Dim aircraf As AddAircraft = New AddAircraft()
          aircraf.ShowDialog()
          ' After the add-aircraft dialog, the list is reloaded. A non-empty gReg is taken as the
          ' registration that was just added.
          F3.LoadRegs()   ' load new registrations list and look for last reg
          If gReg <> "" Then
            F3.CBregistration.Text = gReg      ' if registration has been added
          End If
        End If
        ' MatchAfld reports through the globals gSname and gafldID. The ID is copied to gafdID1
        ' before the second call overwrites it.
        F3.MatchAfld(afrom)        ' find IATA ID for afrom airport
        F3.TxtFrom.Text = gSname
        gafdID1 = gafldID       'save IATA ID
        F3.ToolTipFrom.SetToolTip(F3.TxtFrom, F3.SetToolTip(gafdID1))
        F3.MatchAfld(Ato)          ' find IATA ID for ato airport
        F3.TxtTo.Text = gSname
        gafdID2 = gafldID
        F3.ToolTipTo.SetToolTip(F3.TxtTo, F3.SetToolTip(gafdID2))
        F3.DTPdate.Value = adate    ' store flight date
        F3.TBatd.Value = adate      ' store takeoff time
        F3.TBata.Value = atimeoff   ' store time off
        ' Starting Timer1 lets the form compute flight time, which the day/night split below
        ' relies on.
        F3.Timer1.Enabled = True    ' start computing flight time
        F3.TxtRemarks.Text = aremarks       ' store user remarks
        F3.CBApproach.Text = aapp  ' store Approach
        F3.TxtCaptain.Text = apilot
        F3.TxtP2.Text = aco
        F3.TBifr.Mins = aifr
        F3.TBother.Mins = aother
        F3.TxtTOd.Text = atoday
        F3.TxtTOn.Text = atonight
        F3.TxtLd.Text = aladay
        F3.TxtLn.Text = alanight

        ' When the landing time equals the take-off time, none of the minute fields are set from
        ' this record.
        If atimeoff <> adate Then         ' if ata entered
          ' The loop waits until either gDay or gNight is non-zero. They are globals not set in
          ' this form, and the branches below use them.
          Do
          Loop Until gDay <> 0 Or gNight <> 0
          If axctry = True Then
            F3.TBnav.Mins = gDay + gNight
          End If
          ' Each flag picks a pair: when set, the computed gDay and gNight minutes; otherwise the
          ' minutes stored in the device record.
          If aop1 = True Then
            F3.TBdp1.Mins = gDay
            F3.TBnp1.Mins = gNight
          Else
            F3.TBdp1.Mins = adp1
            F3.TBnp1.Mins = anp1
          End If
          If aop1s = True Then
            F3.TBdp1s.Mins = gDay
            F3.TBnp1s.Mins = gNight
          Else
            F3.TBdp1s.Mins = adp1s
            F3.TBnp1s.Mins = anp1s
          End If
          If aag1 = True Then
            F3.TBdp2.Mins = gDay
            F3.TBnp2.Mins = gNight
          Else
            F3.TBdp2.Mins = adp2
            F3.TBnp2.Mins = anp2
          End If
          If aod = True Then
            F3.TBdd.Mins = gDay
            F3.TBnd.Mins = gNight
          Else
            F3.TBdd.Mins = add
            F3.TBnd.Mins = and1
          End If
          If aop4 = True Then
            F3.TBdins.Mins = gDay
            F3.TBnins.Mins = gNight
          Else
            F3.TBdins.Mins = adinst
            F3.TBnins.Mins = anshtd
          End If
        End If

        ' Saving the flight first and then deleting it from the working file means a flight
        ' already imported is no longer listed.
        F3.ButUpdate.PerformClick()  ' update database with new flight m/f

        cmd = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")
        conn = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeConnection")
        conn.connectionString = "Data Source=" & Wrkfile
        cmd.Connection = conn
        cmd.CommandText = "Delete from book where id=" & SelectedRec
        conn.Open()
        cmd.ExecuteNonQuery()
        conn.Close()
        ' Relisting rebuilds key and display, so list indices match ids again after the deletion.
        Disp()
        ' This marks the working file as changed, which the closing prompt checks.
        ButRemove.Enabled = True
      Catch ex As Exception
        MsgBox(ex.Message, , "Import Flight")
      Finally
        conn.Close()
      End Try
    End If
  End Sub

  Private Sub ButRemove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButRemove.Click
    Label1.Text = "Connect Pocket PC Device"
    Me.Cursor = Cursors.WaitCursor
    Dim currbook As String = My.Settings.book     ' get oldbooks collection
    Dim Wrkpath As String = Path.GetDirectoryName(currbook)
    Wrkfile = Wrkpath & "\Xlogbook.sdf"        ' create full path for logbook for device connection
    Dim devicefile As String = "My Documents\Xlogbook.sdf"


    ' A failed connection here also exits the application, leaving the working file in place.
    Try
      myrapi.Connect()    ' make RAPI connection
      If myrapi.DevicePresent = False Then
        Throw New Exception("No device is attached")
      End If
    Catch ex As Exception
      MessageBox.Show("The following error occurred while attempting to connect to your device - " & ex.Message, "Connection Error")
      Application.Exit()
      Exit Sub
    End Try

    Try
      ' If the copy fails, the method exits early: ButRemove stays enabled and the working file is
      ' kept for another try.
      myrapi.CopyFileToDevice(Wrkfile, devicefile, True)
    Catch ex As Exception
      If ex.Message.ToString = "Could not open remote file " Then
        MsgBox("Check file is not being used on Device, Settings - System - Memory - Running Programs" & vbNewLine & "Stop all except ActiveSync, then scan again")
      Else
        MsgBox(ex.Message, , "Copy To Device")
      End If
      Me.Cursor = Cursors.Default
      Exit Sub
    End Try

    Me.Cursor = Cursors.Default

    Label1.Text = "Pocket PC device Updated"
    Try
      ' Any error deleting the file is ignored. The device already holds the updated copy.
      System.IO.File.Delete(Wrkfile)       ' remove workfile once backed up
    Catch ex As System.Exception
    End Try
    ' With the button disabled, closing the form no longer asks to save to the device.
    ButRemove.Enabled = False
  End Sub
End Class
