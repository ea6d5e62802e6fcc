' Shows a text report of flown legs, built from one of two queries depending on which option
' button is checked. On load, the form restores its saved bounds and creates a late-bound command
' and adapter from the host assembly, then starts the report for the checked option. Each report
' runs on its own background worker. Both workers share the command, adapter, DataSet and
' StringBuilder, so only one runs at a time. When a worker completes, it shows its text or error
' and then starts the other report if that option is now checked. Closing the form saves its
' normal-state bounds.
Partial Public NotInheritable Class DateReportForm
    ''' <summary>
    ''' Late-bound and created in Load, so property and method calls on it are resolved at run time;
    ''' it must exist before any worker starts.
    ''' </summary>
    Dim dbCommand As Object

    Dim dbAdapter As Object

    Private WithEvents BackgroundWorker1 As New System.ComponentModel.BackgroundWorker

    Private WithEvents BackgroundWorker2 As New System.ComponentModel.BackgroundWorker

    ''' <summary>
    ''' Shared by both workers: cleared at the start of each DoWork and read in the completion
    ''' handler.
    ''' </summary>
    Private ReadOnly strBldr As New System.Text.StringBuilder

    ''' <summary>
    ''' Cleared before every fill so rows from the previous query do not pile up; the loops read
    ''' only its first table.
    ''' </summary>
    Private ReadOnly dsMyDataSet As New DataSet(Resources.strPropertiesSettingsKey)

#Region "Dialog events"
    Private Sub CloseDialogBoxes(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub
#End Region

#Region "Flown Legs"
    Private Sub OptionTwo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptionTwo.Click
        ShowManualLegs()
    End Sub

    Private Sub ShowManualLegs()
        ' Because the workers share fields, a click while either is busy is dropped here; the
        ' completion handlers pick it up through the Checked test.
        If BackgroundWorker2.IsBusy OrElse BackgroundWorker1.IsBusy Then Return
        ReportBox.Visible = False
        ' The completion handler appends with +=, so the box must start empty.
        ReportBox.Text = String.Empty
        BackgroundWorker2.RunWorkerAsync()
    End Sub

    Private Sub BackgroundWorker2_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        strBldr.Clear()
        dbCommand.CommandText = Resources.strFlownLegsKey
        dbCommand.CommandType = CommandType.Text
        dbCommand.Connection = AppHelpers.GetLogbookConnection()
        dsMyDataSet.Clear()
        dbAdapter.Fill(dsMyDataSet)
        For i As Integer = 0 To dsMyDataSet.Tables(0).Rows.Count - 1
            ' This report pads the airport to 15 characters, while the automatic report pads it to
            ' 12.
            strBldr.Append(dsMyDataSet.Tables(0).Rows(i)("end_airport").ToString.PadRight(15) & vbTab)
            Dim d As Date = dsMyDataSet.Tables(0).Rows(i)("dateofflight")
            strBldr.Append(Format(d, Resources.strShortDate).PadRight(12) & vbTab)
            ' Counts calendar-day boundaries, ignoring time of day: a flight two days ago gives 2
            ' and the text "2" followed by strDaysAgoKey, padded to 10.
            Dim intDays As Integer = DateDiff(DateInterval.Day, d.Date, Today)
            If intDays = 0 Then
                strBldr.AppendLine(Resources.strTodayKey.PadRight(10))
            ElseIf intDays = 1 Then
                strBldr.AppendLine(Resources.strYesterdayKey.PadRight(10))
            Else
                strBldr.AppendLine((CStr(intDays) & Resources.strDaysAgoKey).PadRight(10))
            End If
        Next
    End Sub

    Private Sub BackgroundWorker2_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        ' Any exception thrown in DoWork, such as a failed fill, arrives here as e.Error, and its
        ' message replaces the report.
        Me.ReportBox.Text += If(e.Error IsNot Nothing, e.Error.Message, strBldr.ToString)
        Me.ReportBox.Visible = True
        ' A click on the other list while this one loaded is carried out now.
        If OptionOne.Checked Then ShowAutomaticLegs()
    End Sub

    Private Sub OptionOne_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptionOne.Click
        ShowAutomaticLegs()
    End Sub

    Private Sub ShowAutomaticLegs()
        If BackgroundWorker1.IsBusy OrElse BackgroundWorker2.IsBusy Then Return
        ReportBox.Visible = False
        ReportBox.Text = String.Empty
        BackgroundWorker1.RunWorkerAsync()
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        strBldr.Clear()
        dbCommand.CommandText = Resources.strAutomaticFlyoverKey
        dbCommand.CommandType = CommandType.Text
        dbCommand.Connection = AppHelpers.GetLogbookConnection()
        dsMyDataSet.Clear()
        dbAdapter.Fill(dsMyDataSet)
        For i As Integer = 0 To dsMyDataSet.Tables(0).Rows.Count - 1
            strBldr.Append(dsMyDataSet.Tables(0).Rows(i)("end_airport").ToString.PadRight(12) & vbTab)
            Dim d As Date = dsMyDataSet.Tables(0).Rows(i)("dateofflight")
            strBldr.Append(Format(d, Resources.strShortDate).PadRight(12) & vbTab)
            Dim intDays As Integer = DateDiff(DateInterval.Day, d.Date, Today)
            If intDays = 0 Then
                strBldr.AppendLine(Resources.strTodayKey.PadRight(10))
            ElseIf intDays = 1 Then
                strBldr.AppendLine(Resources.strYesterdayKey.PadRight(10))
            Else
                strBldr.AppendLine((CStr(intDays) & Resources.strDaysAgoKey).PadRight(10))
            End If
        Next
    End Sub


    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Me.ReportBox.Text += If(e.Error IsNot Nothing, e.Error.Message, strBldr.ToString)
        Me.ReportBox.Visible = True
        ' Mirrors the other completion handler, running the manual report if its option was
        ' clicked during this load.
        If OptionTwo.Checked Then ShowManualLegs()
    End Sub
#End Region

#Region "Form events"
    Private Sub DateReportForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' When the form is maximized or minimized, RestoreBounds gives the normal-state bounds, so
        ' the next Load does not reopen it at maximized size.
        If Me.WindowState = FormWindowState.Normal Then
            SettingsAccess.Settings.LFlownLocation = Me.Location
            SettingsAccess.Settings.LFlownSize = Me.Size
        Else
            SettingsAccess.Settings.LFlownLocation = Me.RestoreBounds.Location
            SettingsAccess.Settings.LFlownSize = Me.RestoreBounds.Size
        End If
        SettingsAccess.Settings.Save()

    End Sub

    Private Sub DateReportForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Location = SettingsAccess.Settings.LFlownLocation
        Me.Size = SettingsAccess.Settings.LFlownSize

        dbCommand = AppHelpers.HostAssembly.CreateInstance(ComClass.dbCommand)
        dbAdapter = AppHelpers.HostAssembly.CreateInstance(ComClass.dbAdapter)
        ' Ties the adapter to the shared command, so each Fill runs whatever CommandText the
        ' worker set.
        dbAdapter.SelectCommand = dbCommand
        ' If neither option is checked, no report is loaded until one is clicked.
        If OptionOne.Checked Then
            ShowAutomaticLegs()
        ElseIf OptionTwo.Checked Then
            ShowManualLegs()
        End If
    End Sub
#End Region

End Class
