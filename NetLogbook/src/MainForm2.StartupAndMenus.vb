Imports System.IO
Imports System.Configuration

Partial Public NotInheritable Class MainForm2
    Inherits Form

    Private Sub OnStartup(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Shown
        Try
            Me.BringToFront()
            My.Forms.About.Hide()
        Catch
        End Try

        CheckForUpdates()
        uCreateOpenLogbook()
        UpgradeDatabase()
        uUpdateClipboard()
        ValidateLicense()
        AppHelpers.SelectedIndex = AppHelpers.GetLicenseLevel()
        ShowExpiryWarnings()
        CheckBackupDue()
        Select Case AppHelpers.SelectedIndex
            Case 1
            Case 0
                Me.TopMost = True
                MessageBox.Show(StackGuard.cr(-1286610278) & Environment.NewLine & Environment.NewLine & StackGuard.cr(-1286711231), StackGuard.cr(-1286610196), MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Dim obr As New ActivationForm
                obr.ShowDialog()

                Me.WindowState = FormWindowState.Minimized
                Me.Close()
                Exit Sub
            Case Else
                Exit Sub
        End Select

        Me.Text = StackGuard.cr(-1286610189)
        Dim Y2KCode As String

        Y2KCode = My.Settings.GraphColors(16)
        If Y2KCode.Length >= 2 Then
            If Y2KCode.Substring(0, 2) = StackGuard.cr(-1286711172) Then Y2KCode = String.Empty
        End If

        If Y2KCode = String.Empty Then
            Y2KCode = StackGuard.cr(-1286711177) & Format(Now, StackGuard.cr(-1286710898))
            My.Settings.GraphColors(16) = Y2KCode
            My.Settings.Save()
        End If

        Y2KCode = StackGuard.cr(-1286710883) & Y2KCode.Substring(2, 2) & StackGuard.cr(-1286644727) & Y2KCode.Substring(6, 2) & StackGuard.cr(-1286644727) & Y2KCode.Substring(4, 2)
        Dim dtLastUpdt As Date = Date.ParseExact(Y2KCode, StackGuard.cr(-1286637063), System.Globalization.CultureInfo.InvariantCulture)
        Dim lAlertDays As Integer = CInt(30 - DateDiff(DateInterval.Day, dtLastUpdt, Now))
        If lAlertDays < 0 Then
            MessageBox.Show(StackGuard.cr(-1286710892) & Environment.NewLine & StackGuard.cr(-1286710846), StackGuard.cr(-1286710795), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Dim objfm As New ActivationForm
            objfm.ShowDialog()
            MessageBox.Show(StackGuard.cr(-1286711014), StackGuard.cr(-1286711005), MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Me.Close()
            Exit Sub
        Else
            MessageBox.Show(StackGuard.cr(-1286710991) & CStr(lAlertDays) & StackGuard.cr(-1286710954) & Environment.NewLine & StackGuard.cr(-1286710846), StackGuard.cr(-1286663998), MessageBoxButtons.OK)
        End If
    End Sub

    Private Sub SendSystemReport(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton19.Click, CrewFlightsToolStripMenuItem.Click
        Try
            Dim msgBody As New System.Text.StringBuilder(StackGuard.cr(-1286710919))
            msgBody.AppendLine()
            msgBody.AppendLine(StackGuard.cr(-1286709632) & Me.ProductVersion)
            msgBody.AppendLine(My.Computer.Info.OSFullName) 'os
            If IntPtr.Size = 8 Then
                msgBody.AppendLine(StackGuard.cr(-1286709599))
            Else
                msgBody.AppendLine(StackGuard.cr(-1286709572))
            End If
            msgBody.AppendLine(StackGuard.cr(-1286709557) & My.Computer.Info.OSVersion & StackGuard.cr(-1286629823))
            msgBody.AppendLine(StackGuard.cr(-1286709565))
            msgBody.AppendLine()
            msgBody.AppendLine(StackGuard.cr(-1286709515))
            Process.Start(StackGuard.cr(-1286709733) & msgBody.ToString().Replace(Environment.NewLine, StackGuard.cr(-1286629799)))

        Catch
            MessageBox.Show(StackGuard.cr(-1286629754), StackGuard.cr(-1286629640), MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub CheckForUpdates()
        Dim LastChk As Date

        If String.IsNullOrEmpty(System.Convert.ToString(My.Settings.LastUpdateChk)) Then
            My.Settings.LastUpdateChk = Now.Date
            My.Settings.Save()
        Else
            LastChk = My.Settings.LastUpdateChk
            If (Now - LastChk).Days > 14 Then
                My.Settings.LastUpdateChk = Now.Date
                My.Settings.Save()

                Dim response As DialogResult = MessageBox.Show(StackGuard.cr(-1286605258), StackGuard.cr(-1286661185), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If response = DialogResult.Yes Then
                    btnUpdtFiles.PerformClick()
                End If
            End If
        End If
    End Sub

    Private Sub CheckBackupDue()
        Dim LastChk As Date

        If String.IsNullOrEmpty(System.Convert.ToString(My.Settings.LastBackupDate)) Then
            My.Settings.LastBackupDate = Now.Date
            My.Settings.Save()
        Else
            LastChk = My.Settings.LastBackupDate
            If (Now - LastChk).Days > My.Settings.DaysBeforeBackup Then

                Dim response As DialogResult = MessageBox.Show(StackGuard.cr(-1286709676), StackGuard.cr(-1286709634), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If response = DialogResult.Yes Then
                    SaveDatabaseBackup()
                    My.Settings.LastBackupDate = Now.Date
                    My.Settings.Save()
                End If
            End If
        End If
    End Sub


    Private Sub ExportSettings(ByVal sender As Object, ByVal e As EventArgs) Handles FileSubItem1ToolStripMenuItem.Click
        Try
            Dim sfdf As New SaveFileDialog
            sfdf.FileName = StackGuard.cr(-1286709363)
            sfdf.Filter = StackGuard.cr(-1286709346)
            If sfdf.ShowDialog() = DialogResult.OK Then
                Dim configFile As System.Configuration.Configuration = My.MySettings.UserConfiguration()
                System.IO.File.Copy(configFile.FilePath, sfdf.FileName, True)
                MessageBox.Show(StackGuard.cr(-1286709312))
            End If
        Catch ex As Exception
            MessageBox.Show(StackGuard.cr(-1286709272), ex.Message.ToString, MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub ImportSettings(ByVal sender As Object, ByVal e As EventArgs) Handles FileSubItem2ToolStripMenuItem.Click
        Try
            Dim ofdf As New OpenFileDialog
            ofdf.FileName = StackGuard.cr(-1286709363)
            ofdf.Filter = StackGuard.cr(-1286709346)
            If ofdf.ShowDialog() = DialogResult.OK Then
                Dim configFile As System.Configuration.Configuration = My.MySettings.UserConfiguration()
                System.IO.File.Copy(ofdf.FileName, configFile.FilePath, True)

                My.Settings.Reload()
                MessageBox.Show(StackGuard.cr(-1286709493))
            End If
        Catch ex As Exception
            MessageBox.Show(StackGuard.cr(-1286709485), ex.Message.ToString, MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub OnFilesDropped(ByVal sender As Object, ByVal e As DragEventArgs) Handles MyBase.DragDrop
        Dim files As String() = DirectCast(e.Data.GetData(DataFormats.FileDrop), String())
        For Each file As String In files
            OpenBookDialog(file)
        Next
    End Sub

#Region "Enable Form To Accept - DragEnter()"
    Private Sub ApplyDroppedFile(ByVal sender As Object, ByVal e As DragEventArgs) Handles MyBase.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim files As String() = DirectCast(e.Data.GetData(DataFormats.FileDrop), String())
            For Each file As String In files
                If IsRecognizedFile(file) Then
                    e.Effect = DragDropEffects.Copy
                Else
                    e.Effect = DragDropEffects.None
                End If
            Next
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub
#End Region

    Public Function IsRecognizedFile(ByVal szFileLoc As String) As Boolean
        If szFileLoc = String.Empty Then Return False
        Dim fileSig As UInt32 = 0
        Try
            Using fs As New FileStream(szFileLoc, FileMode.Open, FileAccess.Read)
                Using reader As New BinaryReader(fs)
                    fs.Seek(16, SeekOrigin.Begin)
                    fileSig = reader.ReadUInt32()
                End Using
            End Using
            Return fileSig = 3505053 OrElse fileSig = 3505625
        Catch
        End Try
        Return False
    End Function

    Private Sub OnFormShown(ByVal sender As Object, ByVal e As EventArgs) Handles NewDatabaseToolStripMenuItem.Click, NewDatabaseToolStripButton.Click
        ExportToFile()
    End Sub

    Private Sub ResetDropState(ByVal sender As Object, ByVal e As EventArgs) Handles OpenDatabaseToolStripMenuItem.Click, OpenDatabaseToolStripButton.Click
        OpenBookDialog(String.Empty)
    End Sub

    Private Sub OpenOptionsPrompt(ByVal sender As Object, ByVal e As EventArgs) Handles FileItem11ToolStripMenuItem.Click
        If ActivateChildByTitle(StackGuard.cr(-1286709454)) = False Then
            Dim obr As New PrintSelector
            If AppHelpers.GetLogbookConnection() IsNot Nothing Then
                If obr.ShowDialog() = DialogResult.OK Then
                    uPrintDialog()
                End If
            End If
        End If
    End Sub

    Private Sub OpenAndApplyOption(ByVal sender As Object, ByVal e As EventArgs) Handles FileItem10ToolStripMenuItem.Click
        If ActivateChildByTitle(StackGuard.cr(-1286709454)) = False Then
            If AppHelpers.GetLogbookConnection() IsNot Nothing Then
                Dim obr As New PrintSelector
                If obr.ShowDialog() = DialogResult.OK Then
                    ShowPrintPreview()
                End If
            End If
        End If
    End Sub

    Private Sub OnRunRequested(ByVal sender As Object, ByVal e As EventArgs) Handles CutToolStripMenuItem.Click
        uCopy()
    End Sub

    Private Sub OnSecondaryRequested(ByVal sender As Object, ByVal e As EventArgs) Handles CopyToolStripMenuItem.Click
        uPaste()
    End Sub

    Private Sub OnTertiaryRequested(ByVal sender As Object, ByVal e As EventArgs) Handles PasteToolStripMenuItem.Click
        uCut()
    End Sub

    Private Sub OpenSearchWindow(ByVal sender As Object, ByVal e As EventArgs) Handles NewRoleToolStripMenuItem.Click, NewRoleToolStripButton.Click
        If ActivateChildByTitle(StackGuard.cr(-1286639122)) = False Then
            Dim obr As New LicenseExpiryForm()
            obr.MdiParent = Me
            Me.Refresh()
            obr.Show()
        End If
    End Sub

    Private Sub OpenReportWindow(ByVal sender As Object, ByVal e As EventArgs) Handles NewFlightNoteToolStripMenuItem.Click
        If ActivateChildByTitle(StackGuard.cr(-1286666058)) = False Then
            Dim obr As New NewRecordDialog()
            obr.MdiParent = Me
            Me.Refresh()
            obr.Show()
        End If
    End Sub

    Private Sub OpenLogWindow(ByVal sender As Object, ByVal e As EventArgs) Handles NewFlightToolStripMenuItem.Click, NewFlightToolStripButton.Click
        If ActivateChildByTitle(StackGuard.cr(-1286615859)) = False Then
            Dim obr As New Log_Entry
            obr.MdiParent = Me
            obr.Show()
        End If
    End Sub

    Private Sub OpenColorWindow(ByVal sender As Object, ByVal e As EventArgs) Handles TasageFlightsToolStripMenuItem.Click, TasageFlightsToolStripButton.Click
        If ActivateChildByTitle(StackGuard.cr(-1286616019)) = False Then
            Dim obr As New LogPage()
            obr.MdiParent = Me
            Me.Refresh()
            obr.Show()
        End If
    End Sub

    Private Sub OpenHistoryWindow(ByVal sender As Object, ByVal e As EventArgs) Handles NewAircraftToolStripMenuItem.Click, NewAircraftToolStripButton.Click
        If ActivateChildByTitle(StackGuard.cr(-1286615680)) = False Then
            Dim obr As New RecordEditorForm()
            obr.MdiParent = Me
            Me.Refresh()
            obr.Show()
        End If
    End Sub

    Private Sub OpenExportWindow(ByVal sender As Object, ByVal e As EventArgs) Handles AddItem10ToolStripMenuItem.Click, AddItem10ToolStripButton.Click
        If ActivateChildByTitle(StackGuard.cr(-1286615578)) = False Then
            Dim obr As New SimPage()
            obr.MdiParent = Me
            Me.Refresh()
            obr.Show()
        End If
    End Sub

    Private Sub OpenAboutWindow(ByVal sender As Object, ByVal e As EventArgs) Handles AboutToolStripMenuItem.Click
        If ActivateChildByTitle(StackGuard.cr(-1286615713)) = False Then
            Dim obr As New About()
            obr.MdiParent = Me
            Me.Refresh()
            obr.Show()
        End If
    End Sub

    Private Sub OpenFilterWindow(ByVal sender As Object, ByVal e As EventArgs) Handles NewRouteToolStripMenuItem.Click, NewRouteToolStripButton.Click
        If ActivateChildByTitle(StackGuard.cr(-1286652864)) = False Then
            Dim obr As New AirfieldsForm()
            obr.MdiParent = Me
            Me.Refresh()
            obr.Show()
        End If
    End Sub

    Private Sub OpenStatsWindow(ByVal sender As Object, ByVal e As EventArgs) Handles AircraftFlightsToolStripMenuItem.Click, AircraftFlightsToolStripButton.Click
        If ActivateChildByTitle(StackGuard.cr(-1286624775)) = False Then
            Dim obr As New Graphs()
            obr.MdiParent = Me
            Me.Refresh()
            obr.Show()
        End If
    End Sub

    Private Sub ShowHelp(ByVal sender As Object, ByVal e As EventArgs) Handles HelpContentsToolStripMenuItem.Click, HelpToolStripButton.Click
        System.Windows.Forms.Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
    End Sub

    Private Sub OpenToolsWindow(ByVal sender As Object, ByVal e As EventArgs) Handles FlightsMontionsToolStripMenuItem.Click, FlightsMontionsToolStripButton.Click
        If ActivateChildByTitle(StackGuard.cr(-1286650533)) = False Then
            Dim obr As New CalculatorForm()
            obr.MdiParent = Me
            Me.Refresh()
            obr.Show()
        End If
    End Sub

    Private Sub OpenImageWindow(ByVal sender As Object, ByVal e As EventArgs) Handles NewCountryToolStripMenuItem.Click, NewCountryToolStripButton.Click
        If ActivateChildByTitle(StackGuard.cr(-1286606562)) = False Then
            Dim obr As New SunTimesForm()
            obr.MdiParent = Me
            Me.Refresh()
            obr.Show()
        End If
    End Sub

    Private Sub OpenScanWindow(ByVal sender As Object, ByVal e As EventArgs) Handles NewSalutationToolStripMenuItem.Click, NewSalutationToolStripButton.Click
        If ActivateChildByTitle(StackGuard.cr(-1286653349)) = False Then
            Dim obr As New EditDialog()
            obr.MdiParent = Me
            Me.Refresh()
            obr.Show()
        End If
    End Sub

    Private Sub OpenCompareWindow(ByVal sender As Object, ByVal e As EventArgs) Handles NewPassengerToolStripMenuItem.Click, NewPassengerToolStripButton.Click
        If ActivateChildByTitle(StackGuard.cr(-1286605911)) = False Then
            Dim obr As New PersonEditorForm()
            obr.MdiParent = Me
            Me.Refresh()
            obr.Show()
        End If
    End Sub

    Private Sub OpenArchiveWindow(ByVal sender As Object, ByVal e As EventArgs) Handles FlightsNotesToolStripMenuItem.Click
        If ActivateChildByTitle(StackGuard.cr(-1286606006)) = False Then
            Dim obr As New MainForm()
            obr.MdiParent = Me
            Me.Refresh()
            obr.Show()
        End If
    End Sub

End Class
