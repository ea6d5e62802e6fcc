Imports Latitude.Latitude
Imports Longitude.Longitude
Partial Public Class Log_Entry
    Inherits System.Windows.Forms.Form
    'Handles the Log entry page

    Private Sub UpdateDisplay()
        'updates the display section with details from table at bound position.
        On Error Resume Next
        ' With no rows, .Current throws, and On Error Resume Next skips each failing read, so the
        ' fields keep their old values. The Count = 0 block at the end then clears them.
        With BindingContext(DsLogEntry1.Tables("log_entry"))
            ' Appending "" turns a DBNull into an empty string, so null and blank both fall back
            ' to Now.
            If .Current("atd") & "" <> "" Then
                DTPdate.Value = .Current("atd")
            Else
                DTPdate.Value = Now
            End If
            CBregistration.Text = .Current("reg") & ""
            TxtCaptain.Text = .Current("P1") & ""
            TxtP2.Text = .Current("P2") & ""
            TxtFrom.Text = .Current("from") & ""
            TxtTo.Text = .Current("to") & ""
            gafdID1 = .Current("fromID") & ""
            gafdID2 = .Current("toID") & ""
            TBatd.Value = .Current("atd")
            TBata.Value = .Current("ata")
            ' Val of an empty string is 0, so null minute columns display as zero.
            TBdp1.Mins = Val(.Current("dp1") & "")
            TBdp1s.Mins = Val(.Current("dp1s") & "")
            TBdp2.Mins = Val(.Current("dp2") & "")
            TBdd.Mins = Val(.Current("dd") & "")
            TBnp1.Mins = Val(.Current("np1") & "")
            TBnp1s.Mins = Val(.Current("np1s") & "")
            TBnp2.Mins = Val(.Current("np2") & "")
            TBnd.Mins = Val(.Current("nd") & "")
            TBifr.Mins = Val(.Current("IFR") & "")
            TBother.Mins = Val(.Current("other") & "")
            TxtRemarks.Text = .Current("remarks") & ""
            TxtTOd.Text = .Current("TOday") & ""
            TxtTOn.Text = .Current("TOnight") & ""
            TxtLd.Text = .Current("LAday") & ""
            TxtLn.Text = .Current("LAnight") & ""
            TBnav.Mins = Val(.Current("Xctry") & "")
            TBdins.Mins = Val(.Current("InstD") & "")
            TBnins.Mins = Val(.Current("InstN") & "")
            CBApproach.Text = .Current("App") & ""
            ' Position is zero-based, hence the +1. With no rows Position is -1, so this reads
            ' "Entry 0 of 0".
            TxtNav.Text = "Entry " & (.Position + 1).ToString & " of " & .Count.ToString
            'set tooltips to descriptions FROM and TO
            ToolTipFrom.SetToolTip(TxtFrom, SetToolTip(gafdID1))
            ToolTipTo.SetToolTip(TxtTo, SetToolTip(gafdID2))
            If .Count = 0 Then
                ButDelete.Enabled = False
                ButEdit.Enabled = False
                ButGoto.Enabled = False
                TxtCaptain.Text = ""
                TxtP2.Text = ""
                TxtFrom.Text = ""
                TxtTo.Text = ""
                gafdID1 = ""
                gafdID2 = ""
                ' This drops the time part, leaving the pickers at midnight of their current date.
                TBatd.Value = TBatd.Value.ToShortDateString
                TBata.Value = TBata.Value.ToShortDateString
                TBdp1.Mins = 0
                TBdp1s.Mins = 0
                TBdp2.Mins = 0
                TBdd.Mins = 0
                TBnp1.Mins = 0
                TBnp1s.Mins = 0
                TBnp2.Mins = 0
                TBnd.Mins = 0
                TBifr.Mins = 0
                TBother.Mins = 0
                TxtRemarks.Text = ""
                TxtTOd.Text = ""
                TxtTOn.Text = ""
                TxtLd.Text = ""
                TxtLn.Text = ""
                TBnav.Mins = 0
                TBdins.Mins = 0
                TBnins.Mins = 0
                CBApproach.Text = ""
            End If
        End With
    End Sub

    Private Sub ButEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButEdit.Click
        unlock()
    End Sub

    ''' <summary>
    ''' Navigation and add/delete are disabled while editing. This keeps the bound position fixed
    ''' until UpdateDatabase writes to it.
    ''' </summary>
    Private Sub unlock()
        'unlocks display 
        DTPdate.Enabled = True
        CBregistration.Enabled = True
        ButAircraft.Enabled = True
        TxtCaptain.Enabled = True
        TxtP2.Enabled = True
        TxtFrom.Enabled = True
        ButFrom.Enabled = True
        TxtTo.Enabled = True
        ButTo.Enabled = True
        ButSwap.Enabled = True
        ButLocal.Enabled = True
        TBata.Enabled = True
        TBatd.Enabled = True
        TBdp1.Enabled = True
        TBdp1s.Enabled = True
        TBdp2.Enabled = True
        TBdd.Enabled = True
        TBdins.Enabled = True
        TBnp1.Enabled = True
        TBnp1s.Enabled = True
        TBnp2.Enabled = True
        TBnd.Enabled = True
        TBnins.Enabled = True
        TBifr.Enabled = True
        TBnav.Enabled = True
        TBother.Enabled = True
        TxtRemarks.Enabled = True
        TxtTOd.Enabled = True
        TxtTOn.Enabled = True
        TxtLd.Enabled = True
        TxtLn.Enabled = True
        CBApproach.Enabled = True
        ButUpdate.Enabled = True
        ButCancel.Enabled = True
        ButAdd.Enabled = False
        ButDelete.Enabled = False
        ButEdit.Enabled = False
        ButGoto.Enabled = False
        ButClose.Enabled = False
        ButBackStart.Enabled = False
        ButBackOne.Enabled = False
        ButFwdOne.Enabled = False
        ButFwdEnd.Enabled = False
        ButP1.Enabled = True
        ButP1s.Enabled = True
        ButP2.Enabled = True
        ButDual.Enabled = True
        ButInst.Enabled = True
        ButHandling.Enabled = True
    End Sub

    ''' <summary>
    ''' This does not save. ButUpdate_Click calls UpdateDatabase before calling this.
    ''' </summary>
    Private Sub lock()
        'save database and lock display.
        'exit from the add entry page.
        DTPdate.Enabled = False
        CBregistration.Enabled = False
        ButAircraft.Enabled = False
        TxtCaptain.Enabled = False
        TxtP2.Enabled = False
        TxtFrom.Enabled = False
        ButFrom.Enabled = False
        TxtTo.Enabled = False
        ButTo.Enabled = False
        ButSwap.Enabled = False
        ButLocal.Enabled = False
        TBata.Enabled = False
        TBatd.Enabled = False
        TBdp1.Enabled = False
        TBdp1s.Enabled = False
        TBdp2.Enabled = False
        TBdd.Enabled = False
        TBdins.Enabled = False
        TBnp1.Enabled = False
        TBnp1s.Enabled = False
        TBnp2.Enabled = False
        TBnd.Enabled = False
        TBnins.Enabled = False
        TBifr.Enabled = False
        TBnav.Enabled = False
        TBother.Enabled = False
        TxtRemarks.Enabled = False
        TxtTOd.Enabled = False
        TxtTOn.Enabled = False
        TxtLd.Enabled = False
        TxtLn.Enabled = False
        CBApproach.Enabled = False
        ButUpdate.Enabled = False
        ButCancel.Enabled = False
        ButInst.Enabled = False
        ButAdd.Enabled = True
        ButDelete.Enabled = True
        ButEdit.Enabled = True
        ButGoto.Enabled = True
        ButClose.Enabled = True
        ButBackStart.Enabled = True
        ButBackOne.Enabled = True
        ButFwdOne.Enabled = True
        ButFwdEnd.Enabled = True
        ButP1.Enabled = False
        ButP1s.Enabled = False
        ButP2.Enabled = False
        ButDual.Enabled = False
        ButInst.Enabled = False
        ButHandling.Enabled = False
        Try ' in case logbook page is not loaded
            Dim V As Integer
            ' This refreshes the completion figure on an open "Logbook Page" child. The Try covers
            ' a form with no MDI parent.
            For V = 0 To MdiParent.MdiChildren.Length - 1 ' V = 0 to (number of MDI child pages -1)
                If MdiParent.MdiChildren(V).Text = "Logbook Page" Then DirectCast(MdiParent.MdiChildren(V), LogPage).pagecpl() 'checks if page is the logbook page, and updates percentage
            Next
        Catch : End Try
    End Sub

    Private Sub ButUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButUpdate.Click
        'changes edit made to TxtRemarks to upper case if selected.
        If opts(7) = -1 Then TxtRemarks.Text = TxtRemarks.Text.ToUpper
        UpdateDatabase()
        ToolTipFrom.SetToolTip(TxtFrom, SetToolTip(gafdID1))
        ToolTipTo.SetToolTip(TxtTo, SetToolTip(gafdID2))
        lock()
    End Sub

    Private Sub ButCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButCancel.Click
        'cancel addition with no database change required 
        Dim position As Long = BindingContext(DsLogEntry1.Tables("log_entry")).Position 'hold pointer in position
        ' A fresh dataset is filled from the database, which discards unsaved edits. The position
        ' is saved first because the new table gets its own binding position.
        DsLogEntry1 = New DataSet
        SqlCeDAlogEntry.Fill(DsLogEntry1, "log_entry") ' get version of database without changes
        BindingContext(DsLogEntry1.Tables("log_entry")).Position = position ' reset original pointer
        UpdateDisplay()
        lock()
    End Sub

    Private Sub UpdateDatabase() 'save edits to db
        ' The arrival is rolled into the next day before it is stored. For example, atd 23:30 with
        ' ata 00:45 on the same date becomes ata 00:45 the following day, a 75-minute leg.
        If TBata.Value < TBatd.Value Then TBata.Value = TBata.Value.AddDays(1) 'if arrival time (without date) before departure time, then next day
        With Me.BindingContext(DsLogEntry1.Tables("log_entry")) 'get pointer to logentry table
            'edited values are placed into db 
            DsLogEntry1.Tables("log_entry").Rows(.Position)("reg") = CBregistration.Text & ""
            DsLogEntry1.Tables("log_entry").Rows(.Position)("P1") = TxtCaptain.Text & ""
            DsLogEntry1.Tables("log_entry").Rows(.Position)("P2") = TxtP2.Text & ""
            DsLogEntry1.Tables("log_entry").Rows(.Position)("from") = TxtFrom.Text & ""
            DsLogEntry1.Tables("log_entry").Rows(.Position)("to") = TxtTo.Text & ""
            DsLogEntry1.Tables("log_entry").Rows(.Position)("fromID") = gafdID1
            DsLogEntry1.Tables("log_entry").Rows(.Position)("toID") = gafdID2
            DsLogEntry1.Tables("log_entry").Rows(.Position)("atd") = TBatd.Value
            DsLogEntry1.Tables("log_entry").Rows(.Position)("ata") = TBata.Value
            DsLogEntry1.Tables("log_entry").Rows(.Position)("dp1") = TBdp1.Mins
            DsLogEntry1.Tables("log_entry").Rows(.Position)("dp1s") = TBdp1s.Mins
            DsLogEntry1.Tables("log_entry").Rows(.Position)("dp2") = TBdp2.Mins
            DsLogEntry1.Tables("log_entry").Rows(.Position)("dd") = TBdd.Mins
            DsLogEntry1.Tables("log_entry").Rows(.Position)("np1") = TBnp1.Mins
            DsLogEntry1.Tables("log_entry").Rows(.Position)("np1s") = TBnp1s.Mins
            DsLogEntry1.Tables("log_entry").Rows(.Position)("np2") = TBnp2.Mins
            DsLogEntry1.Tables("log_entry").Rows(.Position)("nd") = TBnd.Mins
            DsLogEntry1.Tables("log_entry").Rows(.Position)("other") = TBother.Mins
            DsLogEntry1.Tables("log_entry").Rows(.Position)("remarks") = TxtRemarks.Text & ""
            ' Val keeps the leading number and gives 0 for non-numeric text. For example, "3x"
            ' stores 3.
            DsLogEntry1.Tables("log_entry").Rows(.Position)("TOday") = Val(TxtTOd.Text & "")
            DsLogEntry1.Tables("log_entry").Rows(.Position)("TOnight") = Val(TxtTOn.Text & "")
            DsLogEntry1.Tables("log_entry").Rows(.Position)("LAday") = Val(TxtLd.Text & "")
            DsLogEntry1.Tables("log_entry").Rows(.Position)("LAnight") = Val(TxtLn.Text & "")
            DsLogEntry1.Tables("log_entry").Rows(.Position)("App") = CBApproach.Text & ""
            DsLogEntry1.Tables("log_entry").Rows(.Position)("IFR") = TBifr.Mins
            DsLogEntry1.Tables("log_entry").Rows(.Position)("Xctry") = TBnav.Mins
            DsLogEntry1.Tables("log_entry").Rows(.Position)("InstD") = TBdins.Mins
            DsLogEntry1.Tables("log_entry").Rows(.Position)("InstN") = TBnins.Mins
            TxtNav.Text = "Entry " & (.Position + 1).ToString & " of " & .Count.ToString
            SqlCeDAlogEntry.Update(DsLogEntry1.Tables("log_entry"))
        End With
        ButEdit.Enabled = True
        ButDelete.Enabled = True
    End Sub

    ''' <summary>
    ''' Looks up both airports by ident and shows duration, day and night time, distance and speed.
    ''' It also sets gDay, gNight and allo for the column buttons.
    ''' </summary>
    Public Sub splitter()
        Dim D1, D2, D3, D4 As Double 'end points of the leg in degrees
        Dim time1 As Long ' departure time of leg, in minutes after midnight
        LabTBS.Text = ""
        LabDay.Text = ""
        LabNight.Text = ""
        LabTBS1.Text = ""
        LabDay1.Text = ""
        LabNight1.Text = ""
        LabGCdist.Text = ""
        gDay = 0
        gNight = 0
        ' Single quotes in the ident are doubled so the value stays inside the SQL string literal.
        AfldCom.CommandText = "Select * from AIRPORTS where ident = '" & Replace(gafdID1, "'", "''") & "'"
        AfldCom.CommandType = CommandType.Text
        AfldCom.Connection = SecureCon
        dsAirfield.Clear()
        On Error Resume Next
        AfdDA.Fill(dsAirfield)
        ' Leaving here keeps the labels blank and gDay and gNight at 0, and leaves allo unchanged
        ' from before.
        If dsAirfield.Tables.Count = 0 OrElse dsAirfield.Tables(0).Rows.Count = 0 Then Exit Sub 'exit if no matching airfield
        D1 = dsAirfield.Tables(0).Rows(0).Item("lat")   'latitude of first airport
        D2 = dsAirfield.Tables(0).Rows(0).Item("lon")   'longitude of first airport
        AfldCom.CommandText = "Select * from AIRPORTS where ident = '" & Replace(gafdID2, "'", "''") & "'"
        dsAirfield.Clear()
        On Error Resume Next
        AfdDA.Fill(dsAirfield)
        If dsAirfield.Tables.Count = 0 OrElse dsAirfield.Tables(0).Rows.Count = 0 Then Exit Sub 'exit if no matching airfield
        D3 = dsAirfield.Tables(0).Rows(0).Item("lat")   'latitude of second airport
        D4 = dsAirfield.Tables(0).Rows(0).Item("lon")   'longitude of second airport
        ' This clears the pending error. The Resume Next handler set above stays in force for the
        ' rest of the method.
        On Error GoTo -1
        ' DateDiff compares full date-times. For example, atd 22:00 and ata 01:30 on the same date
        ' gives -1230, and adding 1440 at the next line makes it 210 minutes.
        allo = DateDiff(DateInterval.Minute, TBatd.Value, TBata.Value) 'find duration of flight
        If allo < 0 Then allo += 1440       ' add 24 hours if arrival time is before departure.
        LabTBS.Text = "Duration"
        LabTBS1.Text = MinToStr(allo) 'allo is time in minutes; function converts to hours:minutes
        ' For example, a departure at 14:35 gives 875.
        time1 = TBatd.Value.Hour * 60 + TBatd.Value.Minute 'departure time in minutes after midnight
        ' The date comes from DTPdate, while the clock time comes from TBatd. Results are read
        ' back from gDay, gNight, gGCdist and gSpeed.
        Call DayNight(D1, D2, D3, D4, DTPdate.Value, allo, time1) 'calculates day and night time
        LabGCdist.Text = "Great Circle Distance: " & gGCdist & " nm.     Average Ground Speed: " & gSpeed & " kts"
        LabDay.Text = "Day"
        LabDay1.Text = MinToStr(gDay)       ' day time in HH:MM format
        LabNight.Text = "Night"
        LabNight1.Text = MinToStr(gNight)   ' night time in HH:MM format
        ' allo is replaced by the day plus night sum. The P1/P1s/P2/Dual handlers then use this
        ' figure for cross-country and IFR time, not the raw DateDiff duration.
        allo = gDay + gNight
    End Sub

    Private Sub ButSwap_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButSwap.Click
        'swap the from and to entries
        Dim temp As String
        temp = TxtFrom.Text
        TxtFrom.Text = TxtTo.Text
        TxtTo.Text = temp
        ' The IDs are swapped with the text so lookups and tooltips follow the displayed airports.
        temp = gafdID1
        gafdID1 = gafdID2
        gafdID2 = temp
        ToolTipFrom.SetToolTip(TxtFrom, SetToolTip(gafdID1))
        ToolTipTo.SetToolTip(TxtTo, SetToolTip(gafdID2))
        Timer1.Enabled = True

    End Sub

    Private Sub ButLocal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButLocal.Click
        ' set the to field to be the same as the from field
        TxtTo.Text = TxtFrom.Text
        gafdID2 = gafdID1
        ToolTipTo.SetToolTip(TxtTo, SetToolTip(gafdID2))
        Timer1.Enabled = True
    End Sub

    Private Sub ButP1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButP1.Click
        'set day and night times to P1 column in the display
        TBdp1.Mins = gDay
        TBnp1.Mins = gNight
        ' Choosing P1 clears the P2 columns, and P2 clears P1. P1s and Dual leave the other
        ' columns alone.
        TBdp2.Mins = 0
        TBnp2.Mins = 0
        If opts(15) <> 0 Then ' P1 = instruction time is selected
            TBdins.Mins = gDay
            TBnins.Mins = gNight
            ButInst.Enabled = False 'disable instruction button.
        End If
        ' The times are zeroed once assigned. A later column button pressed before splitter runs
        ' again would write zeros.
        gDay = 0
        gNight = 0
        ' Equal from and to IDs (as set by ButLocal) count as a local flight and get no
        ' cross-country time.
        If opts(14) <> 0 AndAlso gafdID1 <> gafdID2 Then
            'cross country is selected and gafdID1 and gafdID2 are different
            TBnav.Mins = allo
        End If
        ButP1.Enabled = False
        ButP1s.Enabled = False
        ButP2.Enabled = False
        ButDual.Enabled = False
    End Sub

    Private Sub ButP1s_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButP1s.Click
        'set day and night times to P1S column in the display, also sets T/O and L/A if opts 11,12 true (non-zero)
        'and sets IFR time in response to opts 13.
        TBdp1s.Mins = gDay
        TBnp1s.Mins = gNight
        gDay = 0
        gNight = 0
        If opts(11) <> 0 Then 'time to take-off and landings selected
            Dim tal As Boolean
            tal = False
            ' -1 is the True value. Any other value sends the count to the night slot.
            If gTOday = -1 Then 'if element set to display T/O
                tal = True
            Else
                tal = False
            End If
            'place "1" in the appropriate T/O or Landing slot. 
            If tal Then
                TxtTOd.Text = "1"
            Else
                TxtTOn.Text = "1"
            End If
        End If
        If opts(12) <> 0 Then ' landings
            Dim tal As Boolean
            tal = False
            'place "1" in the appropriate landing slot. 
            If gLAday = -1 Then
                tal = True
            Else
                tal = False
            End If
            If tal Then
                TxtLd.Text = "1"
            Else
                TxtLn.Text = "1"
            End If
        End If
        'IFR selection. opdt(6) is the value in the showtbs array for the ifr time; i.e. the time between
        'takeoff and landing.
        If opts(13) <> 0 Then 'calculate IFR time
            ' IFR time is the leg total less opdt(6) minutes. For example, allo 90 and opdt(6)
            ' "10" gives 80. A non-numeric opdt(6) counts as 0.
            TBifr.Mins = allo - Val(opdt(6))
        End If
        If opts(14) <> 0 AndAlso gafdID1 <> gafdID2 Then TBnav.Mins = allo
        ' The default approach is filled only when none has been entered.
        If CBApproach.Text = "" Then CBApproach.Text = opdt(8)
        ButP1.Enabled = False
        ButP1s.Enabled = False
        ButP2.Enabled = False
        ButDual.Enabled = False
    End Sub

    Private Sub ButP2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButP2.Click
        TBdp2.Mins = gDay
        TBnp2.Mins = gNight
        TBdp1.Mins = 0
        TBnp1.Mins = 0
        gDay = 0
        gNight = 0
        If opts(14) <> 0 AndAlso gafdID1 <> gafdID2 Then
            'cross country is selected and gafdID1 and gafdID2 are different
            TBnav.Mins = allo
        End If
        ButP1.Enabled = False
        ButP1s.Enabled = False
        ButP2.Enabled = False
        ButDual.Enabled = False

    End Sub

    Private Sub ButDual_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButDual.Click
        TBdd.Mins = gDay
        TBnd.Mins = gNight
        gDay = 0
        gNight = 0
        If opts(14) <> 0 AndAlso gafdID1 <> gafdID2 Then
            'cross country is selected and gafdID1 and gafdID2 are different
            TBnav.Mins = allo
        End If
        ButP1.Enabled = False
        ButP1s.Enabled = False
        ButP2.Enabled = False
        ButDual.Enabled = False
    End Sub

End Class
