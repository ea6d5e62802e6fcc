Option Explicit On

Imports myeval.eval

Partial Public Class Log_Entry
    Inherits System.Windows.Forms.Form

    ''' <summary>The registrations of the aircraft table, for the registration box.</summary>
    Public Sub LoadRegs()
        AcftCom.CommandText = "SELECT registration FROM aircraft ORDER BY registration"
        dsAcft.Clear()
        AcftDA.Fill(dsAcft)
        CBregistration.Items.Clear()
        For Each row As DataRow In dsAcft.Tables(0).Rows
            CBregistration.Items.Add(row("registration") & "")
        Next
    End Sub

    ''' <summary>The crew names already logged, offered as the captain and P2 boxes are typed in.</summary>
    Private Sub LoadAutoComplete()
        LogCom.Connection = LogEntryCon
        For Each col As String In New String() {"p1", "p2"}
            LogCom.CommandText = "SELECT DISTINCT " & col & " FROM log_entry WHERE " & col & " <> ''"
            dsname.Clear()
            DnameDA.Fill(dsname)
            Dim names As New AutoCompleteStringCollection
            For Each row As DataRow In dsname.Tables(0).Rows
                names.Add(row(0) & "")
            Next
            If col = "p1" Then TxtCaptain.AutoCompleteCustomSource = names Else TxtP2.AutoCompleteCustomSource = names
        Next
    End Sub

    ''' <summary>The name and codes of the airfield with this ident, shown as the tooltip of its box.</summary>
    Public Function SetToolTip(ByVal ident As String) As String
        AfldCom.CommandText = "SELECT AName, ICAO, IATA FROM AIRPORTS WHERE Ident = @id"
        AfldCom.Parameters.Clear()
        AfldCom.Parameters.AddWithValue("@id", ident & "")
        AfldCom.Connection = SecureCon
        dsAirfield.Clear()
        AfdDA.Fill(dsAirfield)
        If dsAirfield.Tables(0).Rows.Count = 0 Then Return ""
        With dsAirfield.Tables(0).Rows(0)
            Return .Item("AName") & " " & .Item("ICAO") & " " & .Item("IATA")
        End With
    End Function

    ''' <summary>
    ''' Finds the airfield typed: by short name, then a 3-letter text by IATA and a 4-letter one by
    ''' ICAO, then by FAA. Returns through gSname and gafldID; with no match gSname keeps the text
    ''' and gafldID is empty.
    ''' </summary>
    Public Sub MatchAfld(ByVal text As String)
        text = Trim(text)
        gSname = text
        gafldID = ""
        Dim cols As New List(Of String) From {"SName"}
        If text.Length = 3 Then cols.Add("IATA")
        If text.Length = 4 Then cols.Add("ICAO")
        cols.Add("FAA")
        AfldCom.Connection = SecureCon
        For Each col As String In cols
            AfldCom.CommandText = "SELECT Ident, SName FROM AIRPORTS WHERE " & col & " = @t"
            AfldCom.Parameters.Clear()
            AfldCom.Parameters.AddWithValue("@t", text)
            dsAirfield.Clear()
            AfdDA.Fill(dsAirfield)
            If dsAirfield.Tables(0).Rows.Count > 0 Then
                gSname = dsAirfield.Tables(0).Rows(0)("SName") & ""
                gafldID = dsAirfield.Tables(0).Rows(0)("Ident") & ""
                Exit Sub
            End If
        Next
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        splitter()
    End Sub

    Private Sub Times_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TBatd.ValueChanged, TBata.ValueChanged
        Timer1.Enabled = True
    End Sub

    ''' <summary>A new date moves departure and arrival to that date, keeping their times.</summary>
    Private Sub DTPdate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DTPdate.ValueChanged
        TBatd.Value = DTPdate.Value.Date + TBatd.Value.TimeOfDay
        TBata.Value = DTPdate.Value.Date + TBata.Value.TimeOfDay
        Timer1.Enabled = True
    End Sub

    Private Sub TxtFrom_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtFrom.Leave
        MatchAfld(TxtFrom.Text)
        TxtFrom.Text = gSname
        gafdID1 = gafldID
        ToolTipFrom.SetToolTip(TxtFrom, SetToolTip(gafdID1))
        Timer1.Enabled = True
    End Sub

    Private Sub TxtTo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTo.Leave
        MatchAfld(TxtTo.Text)
        TxtTo.Text = gSname
        gafdID2 = gafldID
        ToolTipTo.SetToolTip(TxtTo, SetToolTip(gafdID2))
        Timer1.Enabled = True
    End Sub

    Private Sub Crew_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCaptain.Leave, TxtP2.Leave
        sender.Text = StrConv(sender.Text, VbStrConv.ProperCase)
    End Sub

    ' The default captain and P2 names of the options.
    Private Sub ButCapt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButCapt.Click
        TxtCaptain.Text = opdt(1)
    End Sub

    Private Sub ButCo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButCo.Click
        TxtP2.Text = opdt(2)
    End Sub

    ''' <summary>The aircraft's make as the registration box's tooltip.</summary>
    Private Sub CBregistration_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBregistration.SelectedIndexChanged
        DAcftCom.CommandText = "SELECT make FROM aircraft WHERE registration = @reg"
        DAcftCom.Parameters.Clear()
        DAcftCom.Parameters.AddWithValue("@reg", CBregistration.Text)
        DAcftCom.Connection = LogEntryCon
        dsDAircraft.Clear()
        DAcftDA.Fill(dsDAircraft)
        If dsDAircraft.Tables(0).Rows.Count > 0 Then Gtype = dsDAircraft.Tables(0).Rows(0)("make") & ""
        ToolTipAcftType.SetToolTip(CBregistration, Gtype)
    End Sub

    ''' <summary>
    ''' Instruction: the day and night times go to the P1 and instruction columns, with take-offs,
    ''' landings, IFR and cross-country as the options set. With no split waiting, the P1 times are
    ''' copied to the instruction columns.
    ''' </summary>
    Private Sub ButInst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButInst.Click
        If gDay <> 0 Or gNight <> 0 Then
            TBdp1.Mins = gDay
            TBnp1.Mins = gNight
            TBdins.Mins = gDay
            TBnins.Mins = gNight
            gDay = 0
            gNight = 0
            TakeOffsAndLandings()
            If opts(14) <> 0 AndAlso gafdID1 <> gafdID2 Then TBnav.Mins = allo
            ButP1.Enabled = False
            ButP1s.Enabled = False
            ButP2.Enabled = False
            ButDual.Enabled = False
        Else
            TBdins.Mins = TBdp1.Mins
            TBnins.Mins = TBnp1.Mins
        End If
        ButInst.Enabled = False
    End Sub

    ''' <summary>Handling: take-offs, landings, IFR and the default approach, without times.</summary>
    Private Sub ButHandling_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButHandling.Click
        ButHandling.Enabled = False
        TakeOffsAndLandings()
        If CBApproach.Text = "" Then CBApproach.Text = opdt(8)
    End Sub

    ' A take-off and a landing by day or night as the split found, and IFR time, as the options set.
    Private Sub TakeOffsAndLandings()
        If opts(11) <> 0 Then If gTOday Then TxtTOd.Text = "1" Else TxtTOn.Text = "1"
        If opts(12) <> 0 Then If gLAday Then TxtLd.Text = "1" Else TxtLn.Text = "1"
        If opts(13) <> 0 Then TBifr.Mins = allo - Val(opdt(6))
    End Sub
End Class
