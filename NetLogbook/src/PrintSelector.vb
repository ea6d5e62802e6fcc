''' <summary>
''' Lets the user pick which logbook sections to print and over what date range, saving every choice
''' to application settings. Load creates a SQL Server CE command and data adapter through asm35 and
''' links them, so Load must run before the timer tick that uses them. The tick sets the default
''' range from the earliest and latest entry dates and prepares the last-printed option. Print
''' stores the selections and records the last chosen section in Last before closing.
''' </summary>
Public Class PrintSelector

    Private PsCom As Object
    Private PsDA As Object
    Private dsPs As New System.Data.DataSet("DSLogPage")
    ''' <summary>
    ''' lastp holds the last printed date and fdate the earliest entry date, so the radio toggle can
    ''' switch FromDate between them.
    ''' </summary>
    Dim lastp, fdate As DateTime

    Private Sub ButPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButPrint.Click
        My.Settings.PfrontCover = ChkFcover.Checked
        ' Each checked box overwrites Last, so Last ends as the latest section in this order; for
        ' example, with summary and flights checked it becomes "flights".
        If ChkFcover.Checked Then Last = "fcover"
        My.Settings.Ppersonal = ChkPersonal.Checked
        If ChkPersonal.Checked Then Last = "personal"
        My.Settings.Pprevious = ChkPrevious.Checked
        If ChkPrevious.Checked Then Last = "previous"
        My.Settings.Pexpiry = ChkExpiry.Checked
        If ChkExpiry.Checked Then Last = "expiry"
        My.Settings.Psummary = ChkSummary.Checked
        If ChkSummary.Checked Then Last = "summary"
        My.Settings.Pairports = ChkAirports.Checked
        If ChkAirports.Checked Then Last = "airfields"
        My.Settings.Paircraft = ChkAircraft.Checked
        If ChkAircraft.Checked Then Last = "aircraft"
        My.Settings.Pflights = ChkFlights.Checked
        If ChkFlights.Checked Then Last = "flights"
        My.Settings.PrearCover = ChkRcover.Checked
        If ChkRcover.Checked Then Last = "rcover"
        My.Settings.Pdateselection = RadDateSelection.Checked
        My.Settings.PfromDate = FromDate.Value
        My.Settings.ptoDate = ToDate.Value
        My.Settings.pAirfieldOrder = CBairfieldsOrder.SelectedItem
        My.Settings.Save()
        Me.Close()
    End Sub

    Private Sub ButCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButCancel.Click
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Disabled first so the setup runs once.
        Timer1.Enabled = False '* disable timer 
        ' Any failure, such as Rows(0) on an empty result, skips that step and continues, so the
        ' form still opens.
        On Error Resume Next
        ' UNION puts sim dates under the atd column, and the ORDER BY makes the first row the
        ' earliest and the last row the latest date across both tables; carry-forward rows are
        ' left out.
        PsCom.CommandText = "SELECT atd,remarks FROM log_entry WHERE remarks<>'cfwd details' UNION select simdate, practice from sim WHERE practice<>'cfwd details' ORDER BY atd;"
        PsCom.CommandType = CommandType.Text
        PsCom.Connection = LogEntryCon
        dsPs.Clear()
        PsDA.Fill(dsPs)
        FromDate.Value = dsPs.Tables(0).Rows(0).Item("atd")
        fdate = FromDate.Value
        ToDate.Value = dsPs.Tables(0).Rows(dsPs.Tables(0).Rows.Count - 1).Item("atd")
        Dim lastPrintedText = CType(My.Settings.LastPrintedDate, String)
        ' An empty setting means nothing has been printed yet, so only the date-selection option
        ' is offered.
        If lastPrintedText = "" Then
            RadLastPrinted.Enabled = False
            RadDateSelection.Checked = True
        Else
            RadLastPrinted.Text = "From Last Printed : " + lastPrintedText
            lastp = CType(lastPrintedText, Date)
        End If

        CBairfieldsOrder.SelectedIndex = 0
        Opacity = 100
    End Sub

    Private Sub PrintSelector_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        My.Settings.PrintSelectorLocation = Me.Location
        My.Settings.Save()
    End Sub

    Private Sub PrintSelector_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Location = My.Settings.PrintSelectorLocation
        PsCom = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")
        PsDA = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeDataAdapter")
        ' Fill runs PsCom, so the tick only needs to set its text and connection.
        PsDA.SelectCommand = PsCom
    End Sub

    Private Sub RadLastPrinted_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadLastPrinted.CheckedChanged
        ' While last-printed is chosen, FromDate is locked to that date; otherwise the earliest
        ' entry date saved by the tick is restored.
        If RadLastPrinted.Checked Then
            FromDate.Value = lastp
            FromDate.Enabled = False
        Else
            FromDate.Value = fdate
            FromDate.Enabled = True
        End If
    End Sub

End Class
