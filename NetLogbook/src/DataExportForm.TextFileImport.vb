Imports System.Text

Partial Public NotInheritable Class DataExportForm
    Inherits Form
    Private Sub ImportButtonClick(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonTab6.Click
        GetOpenDialog().InitialDirectory = _initialDirectory
        GetOpenDialog().DefaultExt = StackGuard.cr(-1286626793)
        GetOpenDialog().Filter = StackGuard.cr(-1286626783)
        If GetOpenDialog().ShowDialog() <> DialogResult.Cancel Then
            'Hide the Dialog and update our files according to the response from the open dialog.
            GetButtonTab6().Enabled = False
            GetImportProgress().Visible = True
            Me.Cursor = Cursors.WaitCursor
            Me.Refresh()
            'Begin Processing the Files
            Try
                Dim rowIndex As Long
                Dim newRow As DataRow
                Dim dsLogProgram As DataSet
                dsLogProgram = AppHelpers.LoadDataSetFromTextFile(GetOpenDialog().FileName)
                Dim logTable As DataTable = dsLogProgram.Tables(StackGuard.cr(-1286620453))
                GetRecordsGrid().DataSource = logTable
                CallByName(CallByName(MainAdapter, StackGuard.cr(-1286625716), CallType.Get), StackGuard.cr(-1286662393), CallType.Set, AppHelpers.GetLogbookConnection())
                CallByName(CallByName(MainAdapter, StackGuard.cr(-1286625703), CallType.Get), StackGuard.cr(-1286662365), CallType.Set, StackGuard.cr(-1286619564))
                GetMainDataSet().Clear()
                CallByName(MainAdapter, StackGuard.cr(-1286625710), CallType.Method, GetMainDataSet(), StackGuard.cr(-1286619249))
                GetImportProgress().Maximum = logTable.Rows.Count
                GetStatusLabel().Text = StackGuard.cr(-1286619233)
                GetStatusLabel().Refresh()
                For rowIndex = 0 To logTable.Rows.Count - 1
                    newRow = GetMainDataSet().Tables(StackGuard.cr(-1286619249)).NewRow
                    'TIEMPO
                    Dim entryDate As Date = CDate(logTable.Rows(rowIndex)(StackGuard.cr(-1286637931)))
                    newRow(StackGuard.cr(-1286645728)) = logTable.Rows(rowIndex)(StackGuard.cr(-1286661377)) & String.Empty
                    newRow(StackGuard.cr(-1286645702)) = logTable.Rows(rowIndex)(StackGuard.cr(-1286619203)) & String.Empty
                    newRow(StackGuard.cr(-1286645707)) = logTable.Rows(rowIndex)(StackGuard.cr(-1286619189)) & String.Empty
                    newRow(StackGuard.cr(-1286644892)) = logTable.Rows(rowIndex)(StackGuard.cr(-1286657128)) & String.Empty
                    newRow(StackGuard.cr(-1286645626)) = logTable.Rows(rowIndex)(StackGuard.cr(-1286635891)) & String.Empty
                    newRow(StackGuard.cr(-1286645675)) = logTable.Rows(rowIndex)(StackGuard.cr(-1286636029)) & String.Empty
                    newRow(StackGuard.cr(-1286644816)) = Me.ParseMinutes(logTable.Rows(rowIndex)(StackGuard.cr(-1286619176)))
                    newRow(StackGuard.cr(-1286644790)) = Me.ParseMinutes(logTable.Rows(rowIndex)(StackGuard.cr(-1286619178)))
                    newRow(StackGuard.cr(-1286644793)) = Me.ParseMinutes(logTable.Rows(rowIndex)(StackGuard.cr(-1286619162)))
                    newRow(StackGuard.cr(-1286644783)) = Me.ParseMinutes(logTable.Rows(rowIndex)(StackGuard.cr(-1286619147)))
                    newRow(StackGuard.cr(-1286644760)) = Me.ParseMinutes(logTable.Rows(rowIndex)(StackGuard.cr(-1286619389)))
                    newRow(StackGuard.cr(-1286644766)) = Me.ParseMinutes(logTable.Rows(rowIndex)(StackGuard.cr(-1286619373)))
                    newRow(StackGuard.cr(-1286644737)) = Me.ParseMinutes(logTable.Rows(rowIndex)(StackGuard.cr(-1286619355)))
                    newRow(StackGuard.cr(-1286644983)) = Me.ParseMinutes(logTable.Rows(rowIndex)(StackGuard.cr(-1286619342)))
                    newRow(StackGuard.cr(-1286657495)) = Me.ParseMinutes(logTable.Rows(rowIndex)(StackGuard.cr(-1286657495)))
                    newRow(StackGuard.cr(-1286644992)) = Me.ParseMinutes(logTable.Rows(rowIndex)(StackGuard.cr(-1286657501)))
                    Dim startTime As Date
                    If logTable.Rows(rowIndex)(StackGuard.cr(-1286634763)) <> String.Empty Then
                        startTime = entryDate.Date & StackGuard.cr(-1286636050) & Convert.ToDateTime(logTable.Rows(rowIndex)(StackGuard.cr(-1286634763))).TimeOfDay.ToString()
                    Else
                        startTime = StackGuard.cr(-1286636058)
                    End If
                    Dim endTime As Date
                    If logTable.Rows(rowIndex)(StackGuard.cr(-1286634757)) <> String.Empty Then
                        endTime = entryDate.Date & StackGuard.cr(-1286636050) & Convert.ToDateTime(logTable.Rows(rowIndex)(StackGuard.cr(-1286634757))).TimeOfDay.ToString()
                    Else
                        endTime = StackGuard.cr(-1286636058)
                    End If
                    If endTime < startTime Then
                        endTime = endTime.AddDays(1)
                    End If
                    newRow(StackGuard.cr(-1286644879)) = startTime
                    newRow(StackGuard.cr(-1286645615)) = endTime
                    newRow(StackGuard.cr(-1286644964)) = Val(logTable.Rows(rowIndex)(StackGuard.cr(-1286619326)) & String.Empty)
                    newRow(StackGuard.cr(-1286644952)) = Val(logTable.Rows(rowIndex)(StackGuard.cr(-1286619305)) & String.Empty)
                    newRow(StackGuard.cr(-1286644954)) = Val(logTable.Rows(rowIndex)(StackGuard.cr(-1286619270)) & String.Empty)
                    newRow(StackGuard.cr(-1286644942)) = Val(logTable.Rows(rowIndex)(StackGuard.cr(-1286620017)) & String.Empty)
                    newRow(StackGuard.cr(-1286644928)) = AppHelpers.ParseHoursMinutes(logTable.Rows(rowIndex)(StackGuard.cr(-1286634077)) & String.Empty)
                    newRow(StackGuard.cr(-1286644900)) = AppHelpers.ParseHoursMinutes(logTable.Rows(rowIndex)(StackGuard.cr(-1286620014)) & String.Empty)
                    newRow(StackGuard.cr(-1286644888)) = AppHelpers.ParseHoursMinutes(logTable.Rows(rowIndex)(StackGuard.cr(-1286619975)) & String.Empty)
                    newRow(StackGuard.cr(-1286634038)) = logTable.Rows(rowIndex)(StackGuard.cr(-1286628097)) & String.Empty
                    newRow(StackGuard.cr(-1286643932)) = ComposeAddressKey(logTable.Rows(rowIndex)(StackGuard.cr(-1286619954)) & String.Empty, logTable.Rows(rowIndex)(StackGuard.cr(-1286619938)) & String.Empty, logTable.Rows(rowIndex)(StackGuard.cr(-1286619922)) & String.Empty, logTable.Rows(rowIndex)(StackGuard.cr(-1286657128)) & String.Empty)
                    newRow(StackGuard.cr(-1286643917)) = ComposeAddressKey(logTable.Rows(rowIndex)(StackGuard.cr(-1286619905)) & String.Empty, logTable.Rows(rowIndex)(StackGuard.cr(-1286620147)) & String.Empty, logTable.Rows(rowIndex)(StackGuard.cr(-1286620133)) & String.Empty, logTable.Rows(rowIndex)(StackGuard.cr(-1286635891)) & String.Empty)
                    GetMainDataSet().Tables(StackGuard.cr(-1286651979)).Rows.Add(newRow)
                    '// End of Insert
                    GetImportProgress().Value = rowIndex
                Next

                CallByName(MainAdapter, StackGuard.cr(-1286625681), CallType.Method, GetMainDataSet(), StackGuard.cr(-1286619249))
                'End of Update()

                Dim Log10book As DataTable
                Log10book = dsLogProgram.Tables(StackGuard.cr(-1286658391))
                CallByName(CallByName(ArchiveAdapter, StackGuard.cr(-1286625672), CallType.Get), StackGuard.cr(-1286662393), CallType.Set, AppHelpers.GetLogbookConnection()) 'Set the connection for the command Class
                GetArchiveDataSet().Clear()

                CallByName(ArchiveAdapter, StackGuard.cr(-1286625675), CallType.Method, GetArchiveDataSet(), StackGuard.cr(-1286620087))
                GetImportProgress().Maximum = Log10book.Rows.Count
                GetImportProgress().Value = 0
                GetStatusLabel().Text = StackGuard.cr(-1286620093)
                GetStatusLabel().Refresh()
                For rowIndex = 0 To Log10book.Rows.Count - 1
                    newRow = GetArchiveDataSet().Tables(StackGuard.cr(-1286620087)).NewRow
                    'TIEMPO
                    Dim entryDate As Date = CDate(Log10book.Rows(rowIndex)(StackGuard.cr(-1286637931)))
                    newRow(StackGuard.cr(-1286620053)) = Format(entryDate, StackGuard.cr(-1286644506))
                    newRow(StackGuard.cr(-1286662478)) = Log10book.Rows(rowIndex)(StackGuard.cr(-1286667989)) & String.Empty
                    newRow(StackGuard.cr(-1286645290)) = ParseMinutes(Log10book.Rows(rowIndex)(StackGuard.cr(-1286620039)))
                    newRow(StackGuard.cr(-1286644092)) = Log10book.Rows(rowIndex)(StackGuard.cr(-1286620042)) & String.Empty
                    newRow(StackGuard.cr(-1286657434)) = Log10book.Rows(rowIndex)(StackGuard.cr(-1286657434)) & String.Empty
                    newRow(StackGuard.cr(-1286619769)) = Log10book.Rows(rowIndex)(StackGuard.cr(-1286619754)) & String.Empty
                    GetArchiveDataSet().Tables(StackGuard.cr(-1286620087)).Rows.Add(newRow)
                    GetImportProgress().Value = rowIndex
                Next

                CallByName(ArchiveAdapter, StackGuard.cr(-1286625394), CallType.Method, GetArchiveDataSet(), StackGuard.cr(-1286620087))
                'End of Update()

                Dim Log10block As DataTable
                Log10block = dsLogProgram.Tables(StackGuard.cr(-1286662932))
                CallByName(CallByName(BackupAdapter, StackGuard.cr(-1286625381), CallType.Get), StackGuard.cr(-1286662393), CallType.Set, AppHelpers.GetLogbookConnection()) 'Set the connection for the command Class
                CallByName(CallByName(BackupAdapter, StackGuard.cr(-1286625388), CallType.Get), StackGuard.cr(-1286662365), CallType.Set, StackGuard.cr(-1286662347))
                GetBackupDataSet().Clear()
                CallByName(BackupAdapter, StackGuard.cr(-1286625375), CallType.Method, GetBackupDataSet(), StackGuard.cr(-1286662974)) 'Fill the Dataset
                GetImportProgress().Maximum = Log10block.Rows.Count
                GetImportProgress().Value = 0
                GetStatusLabel().Text = StackGuard.cr(-1286619692)
                GetStatusLabel().Refresh()
                For rowIndex = 0 To Log10block.Rows.Count - 1
                    newRow = GetBackupDataSet().Tables(StackGuard.cr(-1286662974)).NewRow
                    newRow(StackGuard.cr(-1286662495)) = Log10block.Rows(rowIndex)(StackGuard.cr(-1286661377)) & String.Empty
                    newRow(StackGuard.cr(-1286662478)) = Log10block.Rows(rowIndex)(StackGuard.cr(-1286662915)) & String.Empty
                    Dim numericValue As Integer = CInt(Val(Log10block.Rows(rowIndex)(StackGuard.cr(-1286619651))))
                    newRow(StackGuard.cr(-1286619899)) = numericValue
                    newRow(StackGuard.cr(-1286662922)) = Log10block.Rows(rowIndex)(StackGuard.cr(-1286662922)) & String.Empty
                    newRow(StackGuard.cr(-1286663161)) = Log10block.Rows(rowIndex)(StackGuard.cr(-1286663161)) & String.Empty
                    newRow(StackGuard.cr(-1286619887)) = Log10block.Rows(rowIndex)(StackGuard.cr(-1286663149)) & String.Empty
                    newRow(StackGuard.cr(-1286619861)) = Log10block.Rows(rowIndex)(StackGuard.cr(-1286663916)) & String.Empty
                    newRow(StackGuard.cr(-1286663123)) = Val(Log10block.Rows(rowIndex)(StackGuard.cr(-1286663123)))
                    newRow(StackGuard.cr(-1286663130)) = Log10block.Rows(rowIndex)(StackGuard.cr(-1286667686)) & String.Empty
                    newRow(StackGuard.cr(-1286663116)) = Log10block.Rows(rowIndex)(StackGuard.cr(-1286667585)) & String.Empty
                    newRow(StackGuard.cr(-1286663099)) = Log10block.Rows(rowIndex)(StackGuard.cr(-1286628336)) & String.Empty
                    newRow(StackGuard.cr(-1286663085)) = Log10block.Rows(rowIndex)(StackGuard.cr(-1286661035)) & String.Empty
                    newRow(StackGuard.cr(-1286663060)) = Log10block.Rows(rowIndex)(StackGuard.cr(-1286668285)) & String.Empty
                    newRow(StackGuard.cr(-1286663065)) = Log10block.Rows(rowIndex)(StackGuard.cr(-1286619868)) & String.Empty
                    newRow(StackGuard.cr(-1286663054)) = Log10block.Rows(rowIndex)(StackGuard.cr(-1286628252)) & String.Empty
                    newRow(StackGuard.cr(-1286662782)) = Log10block.Rows(rowIndex)(StackGuard.cr(-1286628272)) & String.Empty
                    newRow(StackGuard.cr(-1286662765)) = Log10block.Rows(rowIndex)(StackGuard.cr(-1286662765)) & String.Empty
                    newRow(StackGuard.cr(-1286662437)) = Log10block.Rows(rowIndex)(StackGuard.cr(-1286663873))
                    GetBackupDataSet().Tables(StackGuard.cr(-1286662974)).Rows.Add(newRow)
                    GetImportProgress().Value = rowIndex
                Next

                Try

                    CallByName(BackupAdapter, StackGuard.cr(-1286625350), CallType.Method, GetBackupDataSet(), StackGuard.cr(-1286662974))

                Catch
                    MessageBox.Show(StackGuard.cr(-1286625353), String.Empty, MessageBoxButtons.OK)
                End Try
            Catch
                MessageBox.Show(StackGuard.cr(-1286619833), String.Empty, MessageBoxButtons.OK)
            End Try
            GetButtonTab6().Enabled = True
            Me.Cursor = Cursors.Default
            GetImportProgress().Visible = False
            Dim importScreen As New ImportForm
            importScreen.Show()
            Me.Hide()
            importScreen.GetButton8().PerformClick()
            Close()
        End If
    End Sub
    Private Function ComposeAddressKey(ByVal firstPart As String, ByVal secondPart As String, ByVal thirdPart As String, ByVal fallbackPart As String) As String
        Dim sqlBuilder As StringBuilder
        Dim reader As Object
        Dim result As String
        Dim foundValue As String = String.Empty
        firstPart = firstPart.Trim()
        secondPart = secondPart.Trim()
        thirdPart = thirdPart.Trim()
        fallbackPart = fallbackPart.Trim()
        If firstPart & secondPart & thirdPart = String.Empty Then
            result = String.Empty
        Else
            sqlBuilder = New StringBuilder(StackGuard.cr(-1286625321))
            If firstPart.Length > 1 Then
                sqlBuilder.Append(StackGuard.cr(-1286625521)).Append(firstPart).Append(StackGuard.cr(-1286625519))
            End If
            If secondPart.Length > 1 Then
                sqlBuilder.Append(StackGuard.cr(-1286625492)).Append(secondPart).Append(StackGuard.cr(-1286625519))
            End If
            If thirdPart.Length > 1 Then
                sqlBuilder.Append(StackGuard.cr(-1286625474)).Append(thirdPart).Append(StackGuard.cr(-1286625519))
            End If
            If firstPart.Length < 3 AndAlso thirdPart.Length < 3 AndAlso fallbackPart.Length > 1 Then
                sqlBuilder.Append(StackGuard.cr(-1286625471)).Append(fallbackPart).Append(StackGuard.cr(-1286625452)).Append(fallbackPart).Append(StackGuard.cr(-1286625410))
            End If
            If sqlBuilder.ToString().EndsWith(StackGuard.cr(-1286626161)) Then
                sqlBuilder.Length -= 5
            End If
            CallByName(LookupCommand, StackGuard.cr(-1286626149), CallType.Set, sqlBuilder.ToString())
            'Link the Command Object
            CallByName(LookupCommand, StackGuard.cr(-1286626156), CallType.Set, AppHelpers.GetAirfieldsConnection())
            If CallByName(AppHelpers.GetAirfieldsConnection(), StackGuard.cr(-1286655805), CallType.Get) = ConnectionState.Closed Then
                CallByName(AppHelpers.GetAirfieldsConnection(), StackGuard.cr(-1286665961), CallType.Method)
            End If
            reader = Nothing
            Try
                LookupDataReader = CallByName(LookupCommand, StackGuard.cr(-1286626143), CallType.Get)
                reader = LookupDataReader
                While CBool(CallByName(reader, StackGuard.cr(-1286626112), CallType.Get))
                    If Not CallByName(reader, StackGuard.cr(-1286626118), CallType.Get, 0) Then
                        foundValue = CStr(CallByName(reader, StackGuard.cr(-1286626121), CallType.Get, 0))
                    End If
                End While
            Finally
                If reader IsNot Nothing Then
                    CallByName(reader, "Close", CallType.Method)
                End If
                reader = Nothing
                CallByName(AppHelpers.GetAirfieldsConnection(), StackGuard.cr(-1286653065), CallType.Method)
            End Try
            result = foundValue
        End If
        Return result
    End Function
    Private Function ParseMinutes(ByVal timeText As String) As Long
        timeText = timeText.Trim()
        Dim separatorIndex As Integer
        Dim textLength As Integer = timeText.Length
        separatorIndex = timeText.IndexOf(StackGuard.cr(-1286658805))
        If separatorIndex < 0 Then
            Return CLng(Val(timeText) * 60)
        End If
        Dim hours As Integer = CInt(Val(timeText.Substring(0, separatorIndex)))
        Dim minutes As Integer = CInt(Val(timeText.Substring(separatorIndex + 1, textLength - separatorIndex - 1)))
        Return hours * 60 + minutes
    End Function
End Class
