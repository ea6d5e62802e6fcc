' Exports logbook records into a new spreadsheet workbook by driving a COM automation server
' through late-bound calls, then saves it in a format that depends on the server's version. One
' click handler does everything in order. It starts the server and reads its version, asks the
' user for a target file, has AppHelpers create the workbook, then fills three sheets in turn from
' three queries on the logbook connection. The first sheet also looks up extra columns through a
' second query on the airfields connection. The Finally block and the cancel branch both quit the
' server, release the COM references and restore the culture set by
' AppHelpers.UseInvariantCulture.
Imports System.Reflection

Partial Public NotInheritable Class DataExportForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on the button's Click. Every exit path quits the server, releases its references and
    ''' restores the culture: the startup Catch, the Finally after the dialog is accepted, and the
    ''' Else branch after it is cancelled.
    ''' </summary>
    Private Sub ExportToSpreadsheet(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonTab4.Click
        ' With SelectedIndex below 2 the message is shown but the handler carries on. The effect
        ' is applied later: the first two sheet loops stop after 20 records.
        If AppHelpers.SelectedIndex < 2 Then
            MsgBox(StackGuard.cr(-1286621944), MsgBoxStyle.Exclamation, StackGuard.cr(-1286620526))
        End If

        ' These are declared outside the Try so the Catch, the Finally and the cancel branch can
        ' all reach them. The Catch tests them for Nothing, because startup can fail before any of
        ' them is set.
        Dim excelApp As Object = Nothing
        Dim workbook As Object = Nothing
        Dim sheet As Object = Nothing
        ' This stays 0 if the server fails before its version is read. The Catch exits in that
        ' case, so the value is never used.
        Dim version As Integer

        Try
            ' The culture is switched before any automation call. It is restored only on the exit
            ' paths, so the whole export runs under it.
            AppHelpers.UseInvariantCulture()

            ' The server object is created from a ProgID string. If creation fails, excelApp stays
            ' Nothing, and the Catch then skips quitting and releasing.
            excelApp = CreateObject(StackGuard.cr(-1286622863))
            ' A new workbook is added through a collection property of the application. Its first
            ' sheet is then taken from the workbook's own sheet collection.
            workbook = CallByName(CallByName(excelApp, StackGuard.cr(-1286621543), CallType.Get), StackGuard.cr(-1286654914), CallType.Get)
            sheet = CallByName(CallByName(workbook, StackGuard.cr(-1286621527), CallType.Get), StackGuard.cr(-1286654914), CallType.Get)
            Application.DoEvents()
            ' The version is read as an integer through two nested property gets. Below 12 selects
            ' the older file extension, filter and save format at every later branch.
            version = CInt(CallByName(CallByName(workbook, StackGuard.cr(-1286621512), CallType.Get), StackGuard.cr(-1286663557), CallType.Get))
        Catch
            ' Startup failed. The Catch sets a property to False, calls a method on the server,
            ' and releases whichever references were obtained before the culture is restored and
            ' the handler exits.
            MsgBox(StackGuard.cr(-1286621494), MsgBoxStyle.Exclamation, StackGuard.cr(-1286664340))

            If excelApp IsNot Nothing Then
                CallByName(excelApp, StackGuard.cr(-1286619474), CallType.Let, False)
                CallByName(excelApp, StackGuard.cr(-1286619422), CallType.Method)
                If sheet IsNot Nothing AndAlso Runtime.InteropServices.Marshal.IsComObject(sheet) Then Runtime.InteropServices.Marshal.ReleaseComObject(sheet)
                If workbook IsNot Nothing AndAlso Runtime.InteropServices.Marshal.IsComObject(workbook) Then Runtime.InteropServices.Marshal.ReleaseComObject(workbook)
                If Runtime.InteropServices.Marshal.IsComObject(excelApp) Then Runtime.InteropServices.Marshal.ReleaseComObject(excelApp)
            End If

            AppHelpers.RestoreCulture()

            ' GC.Collect runs after ReleaseComObject so any runtime wrappers still left are
            ' finalised and the server process can end.
            GC.Collect()

            Exit Sub
        End Try

        ' The same save dialog is fetched again on each line and configured. Extension and filter
        ' come in two pairs chosen by version, so the dialog offers only the format the server can
        ' write.
        GetSaveDialog().InitialDirectory = _initialDirectory
        GetSaveDialog().FileName = String.Empty
        GetSaveDialog().DefaultExt = If(version < 12, StackGuard.cr(-1286621459), StackGuard.cr(-1286621652))
        GetSaveDialog().Filter = If(version < 12, StackGuard.cr(-1286621465), StackGuard.cr(-1286621639))
        ' The overwrite prompt is turned off because an existing file at the chosen path is
        ' deleted outright a few lines below.
        GetSaveDialog().OverwritePrompt = False

        ' Any result other than Cancel counts as accepted. The Else branch at the end tears the
        ' server down the same way the Catch does.
        If GetSaveDialog().ShowDialog() <> DialogResult.Cancel Then
            Cursor = Cursors.WaitCursor
            GetImportProgress().Visible = True
            ' The button stays disabled through the whole export. It is only enabled again after
            ' the Finally has run.
            GetButtonTab4().Enabled = False
            GetStatusLabel().Text = StackGuard.cr(-1286620495)
            Refresh()

            ' The old file is removed before AppHelpers writes to the path. The code then pauses
            ' half a second and pumps messages before going on.
            If IO.File.Exists(GetSaveDialog().FileName) Then
                IO.File.Delete(GetSaveDialog().FileName)
                Threading.Thread.Sleep(500)
                Application.DoEvents()
            End If

            ' AppHelpers gets the chosen path, the version and the three server references. The
            ' workbook is then opened again from that file on the next lines.
            AppHelpers.ExportWorkbook(GetSaveDialog().FileName, version, excelApp, workbook, sheet)

            Dim extension As String
            Dim progressStep As Integer
            Dim rowCount As Integer
            Dim fileFormat As Long
            Dim savePath As String
            ' This is set only by the Catch below. The Finally reads it to decide whether to save
            ' before closing.
            Dim exportFailed As Boolean = False

            Try
                AppHelpers.UseInvariantCulture()

                ' The workbook collection is called with the chosen file name. The member name is
                ' the same one used to open the database connections. The sheet is then picked by
                ' name instead of by index.
                workbook = CallByName(CallByName(excelApp, StackGuard.cr(-1286621543), CallType.Get), StackGuard.cr(-1286665961), CallType.Get, GetSaveDialog().FileName)
                sheet = CallByName(workbook, StackGuard.cr(-1286621527), CallType.Get, StackGuard.cr(-1286620453))
                ' One command object, created by type name from the host assembly, serves all
                ' three sheets. Only its command text changes between the count query and the
                ' record queries.
                Dim recordQuery As Object = AppHelpers.HostAssembly.CreateInstance(StackGuard.cr(-1286662555))
                CallByName(recordQuery, StackGuard.cr(-1286662393), CallType.Set, AppHelpers.GetLogbookConnection())
                CallByName(recordQuery, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286620439))
                ' The logbook connection is opened for the count and closed again before the command
                ' text changes. It is reopened just before the reader is taken.
                CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665961), CallType.Method)
                rowCount = CInt(CallByName(recordQuery, StackGuard.cr(-1286665045), CallType.Get))
                ' The data rows start at index 2 and end at rowCount + 1, so a maximum of rowCount
                ' + 2 keeps every progress value in range. For example, 100 records give a maximum
                ' of 102 and a last row index of 101.
                GetImportProgress().Maximum = rowCount + 2

                GetStatusLabel().Text = StackGuard.cr(-1286620657)

                CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665711), CallType.Method)
                ' With the connection closed again, the command text is switched from the count
                ' query to the record query for the first sheet.
                CallByName(recordQuery, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286620651))

                ' The lookups run on the airfields connection, not on the logbook connection that the
                ' main reader keeps open while the loop runs.
                Dim lookupQuery As Object = AppHelpers.HostAssembly.CreateInstance(StackGuard.cr(-1286662555))
                CallByName(lookupQuery, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286620405))
                CallByName(lookupQuery, StackGuard.cr(-1286662393), CallType.Set, AppHelpers.GetAirfieldsConnection())
                ' A single parameter, typed NVarChar with size 15, is added to the lookup
                ' command's parameter collection. Each row only sets its value before executing
                ' again.
                CallByName(CallByName(lookupQuery, StackGuard.cr(-1286664214), CallType.Get), StackGuard.cr(-1286654914), CallType.Method, StackGuard.cr(-1286620345), SqlDbType.NVarChar, 15)
                CallByName(AppHelpers.GetAirfieldsConnection(), StackGuard.cr(-1286665961), CallType.Method)
                ' A parameterless method is called once on the lookup command after its connection
                ' is open. The loop then reuses this same command for every lookup.
                CallByName(lookupQuery, StackGuard.cr(-1286620335), CallType.Method)

                ' Row 1 is left to whatever AppHelpers put on the sheet. Records are written from
                ' row 2 down, one sheet row per record.
                Dim rowIndex As Integer = 2
                CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665961), CallType.Method)
                Dim reader As Object = CallByName(recordQuery, StackGuard.cr(-1286665923), CallType.Get)
                ' The step is taken from the first count and reused by all three loops. For
                ' example, 1000 records give a step of 20. Anything under 50 records gives 0,
                ' which is raised to 1, so every row updates the bar.
                progressStep = Math.Max(1, rowCount \ 50)
                ' Each Read advances the reader by one record until it returns False. Cells are
                ' addressed by row and column through a late-bound property get, then assigned
                ' through a Let.
                While CallByName(reader, StackGuard.cr(-1286665894), CallType.Get)

                    ' Field 5 is written twice, here with one format pattern and again in column
                    ' 13 with another.
                    CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 1), StackGuard.cr(-1286659573), CallType.Let, Format(CallByName(reader, StackGuard.cr(-1286665156), CallType.Get, 5), StackGuard.cr(-1286665278)))

                    ' Fields 0 to 3 go to columns 2 to 5. Each is null-checked first, so null
                    ' fields leave their cells empty instead of failing the read.
                    If Not CallByName(reader, StackGuard.cr(-1286659524), CallType.Get, 0) Then
                        CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 2), StackGuard.cr(-1286659573), CallType.Let, CallByName(reader, StackGuard.cr(-1286659540), CallType.Get, 0))
                    End If
                    If Not CallByName(reader, StackGuard.cr(-1286659524), CallType.Get, 1) Then
                        CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 3), StackGuard.cr(-1286659573), CallType.Let, CallByName(reader, StackGuard.cr(-1286659540), CallType.Get, 1))
                    End If
                    If Not CallByName(reader, StackGuard.cr(-1286659524), CallType.Get, 2) Then
                        CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 4), StackGuard.cr(-1286659573), CallType.Let, CallByName(reader, StackGuard.cr(-1286659540), CallType.Get, 2))
                    End If
                    If Not CallByName(reader, StackGuard.cr(-1286659524), CallType.Get, 3) Then
                        CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 5), StackGuard.cr(-1286659573), CallType.Let, CallByName(reader, StackGuard.cr(-1286659540), CallType.Get, 3))
                    End If

                    ' Field 26 is a lookup key. When it is non-empty, its looked-up fields 1 to 3
                    ' go to columns 6 to 8. When it is empty, those columns stay blank and no
                    ' query runs.
                    If CallByName(reader, StackGuard.cr(-1286659540), CallType.Get, 26) <> String.Empty Then
                        ' The key is assigned to the one named parameter through the parameter
                        ' collection's default indexer. The field-27 lookup reuses the same
                        ' parameter.
                        CallByName(CallByName(lookupQuery, StackGuard.cr(-1286664214), CallType.Get)(StackGuard.cr(-1286659390)), StackGuard.cr(-1286659573), CallType.Let, CallByName(reader, StackGuard.cr(-1286659540), CallType.Get, 26))
                        ' Each lookup reader is disposed before the command runs again. This keeps
                        ' at most one open reader on the airfields connection. Only the first
                        ' matching row is used.
                        Using lookupReader As Object = CallByName(lookupQuery, StackGuard.cr(-1286665923), CallType.Get)
                            If CallByName(lookupReader, StackGuard.cr(-1286665894), CallType.Get) Then
                                If Not CallByName(lookupReader, StackGuard.cr(-1286659524), CallType.Get, 1) Then
                                    CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 6), StackGuard.cr(-1286659573), CallType.Let, CallByName(lookupReader, StackGuard.cr(-1286659540), CallType.Get, 1))
                                End If
                                If Not CallByName(lookupReader, StackGuard.cr(-1286659524), CallType.Get, 2) Then
                                    CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 7), StackGuard.cr(-1286659573), CallType.Let, CallByName(lookupReader, StackGuard.cr(-1286659540), CallType.Get, 2))
                                End If
                                If Not CallByName(lookupReader, StackGuard.cr(-1286659524), CallType.Get, 3) Then
                                    CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 8), StackGuard.cr(-1286659573), CallType.Let, CallByName(lookupReader, StackGuard.cr(-1286659540), CallType.Get, 3))
                                End If
                            End If
                        End Using
                    End If

                    ' Field 4 sits between the two lookup groups in column 9. Field 27 then drives
                    ' the second lookup into columns 10 to 12.
                    If Not CallByName(reader, StackGuard.cr(-1286659524), CallType.Get, 4) Then
                        CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 9), StackGuard.cr(-1286659573), CallType.Let, CallByName(reader, StackGuard.cr(-1286659540), CallType.Get, 4))
                    End If

                    If CallByName(reader, StackGuard.cr(-1286659540), CallType.Get, 27) <> String.Empty Then
                        CallByName(CallByName(lookupQuery, StackGuard.cr(-1286664214), CallType.Get)(StackGuard.cr(-1286659390)), StackGuard.cr(-1286659573), CallType.Let, CallByName(reader, StackGuard.cr(-1286659540), CallType.Get, 27))
                        Using lookupReader As Object = CallByName(lookupQuery, StackGuard.cr(-1286665923), CallType.Get)
                            If CallByName(lookupReader, StackGuard.cr(-1286665894), CallType.Get) Then
                                If Not CallByName(lookupReader, StackGuard.cr(-1286659524), CallType.Get, 1) Then
                                    CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 10), StackGuard.cr(-1286659573), CallType.Let, CallByName(lookupReader, StackGuard.cr(-1286659540), CallType.Get, 1))
                                End If
                                If Not CallByName(lookupReader, StackGuard.cr(-1286659524), CallType.Get, 2) Then
                                    CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 11), StackGuard.cr(-1286659573), CallType.Let, CallByName(lookupReader, StackGuard.cr(-1286659540), CallType.Get, 2))
                                End If
                                If Not CallByName(lookupReader, StackGuard.cr(-1286659524), CallType.Get, 3) Then
                                    CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 12), StackGuard.cr(-1286659573), CallType.Let, CallByName(lookupReader, StackGuard.cr(-1286659540), CallType.Get, 3))
                                End If
                            End If
                        End Using
                    End If

                    ' Fields 5 and 6 are formatted with the same pattern into columns 13 and 14.
                    CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 13), StackGuard.cr(-1286659573), CallType.Let, Format(CallByName(reader, StackGuard.cr(-1286665156), CallType.Get, 5), StackGuard.cr(-1286637230)))
                    CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 14), StackGuard.cr(-1286659573), CallType.Let, Format(CallByName(reader, StackGuard.cr(-1286665156), CallType.Get, 6), StackGuard.cr(-1286637230)))

                    ' Fields 7 to 16 and 21 to 23 are read with one typed accessor and passed
                    ' through AppHelpers.FormatDecimalHours. None of them is null-checked, unlike
                    ' the text fields.
                    CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 15), StackGuard.cr(-1286659573), CallType.Let, AppHelpers.FormatDecimalHours(CallByName(reader, StackGuard.cr(-1286645818), CallType.Get, 7)))
                    CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 16), StackGuard.cr(-1286659573), CallType.Let, AppHelpers.FormatDecimalHours(CallByName(reader, StackGuard.cr(-1286645818), CallType.Get, 8)))
                    CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 17), StackGuard.cr(-1286659573), CallType.Let, AppHelpers.FormatDecimalHours(CallByName(reader, StackGuard.cr(-1286645818), CallType.Get, 9)))
                    CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 18), StackGuard.cr(-1286659573), CallType.Let, AppHelpers.FormatDecimalHours(CallByName(reader, StackGuard.cr(-1286645818), CallType.Get, 10)))

                    CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 19), StackGuard.cr(-1286659573), CallType.Let, AppHelpers.FormatDecimalHours(CallByName(reader, StackGuard.cr(-1286645818), CallType.Get, 11)))
                    CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 20), StackGuard.cr(-1286659573), CallType.Let, AppHelpers.FormatDecimalHours(CallByName(reader, StackGuard.cr(-1286645818), CallType.Get, 12)))
                    CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 21), StackGuard.cr(-1286659573), CallType.Let, AppHelpers.FormatDecimalHours(CallByName(reader, StackGuard.cr(-1286645818), CallType.Get, 13)))
                    CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 22), StackGuard.cr(-1286659573), CallType.Let, AppHelpers.FormatDecimalHours(CallByName(reader, StackGuard.cr(-1286645818), CallType.Get, 14)))

                    CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 23), StackGuard.cr(-1286659573), CallType.Let, AppHelpers.FormatDecimalHours(CallByName(reader, StackGuard.cr(-1286645818), CallType.Get, 15)))
                    CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 24), StackGuard.cr(-1286659573), CallType.Let, AppHelpers.FormatDecimalHours(CallByName(reader, StackGuard.cr(-1286645818), CallType.Get, 16)))

                    ' Fields 17 to 20 are read with another typed accessor and written as they
                    ' come, without formatting or a null check.
                    CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 25), StackGuard.cr(-1286659573), CallType.Let, CallByName(reader, StackGuard.cr(-1286645801), CallType.Get, 17))
                    CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 26), StackGuard.cr(-1286659573), CallType.Let, CallByName(reader, StackGuard.cr(-1286645801), CallType.Get, 18))
                    CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 27), StackGuard.cr(-1286659573), CallType.Let, CallByName(reader, StackGuard.cr(-1286645801), CallType.Get, 19))
                    CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 28), StackGuard.cr(-1286659573), CallType.Let, CallByName(reader, StackGuard.cr(-1286645801), CallType.Get, 20))

                    CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 29), StackGuard.cr(-1286659573), CallType.Let, AppHelpers.FormatDecimalHours(CallByName(reader, StackGuard.cr(-1286645818), CallType.Get, 21)))
                    CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 30), StackGuard.cr(-1286659573), CallType.Let, AppHelpers.FormatDecimalHours(CallByName(reader, StackGuard.cr(-1286645818), CallType.Get, 22)))
                    CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 31), StackGuard.cr(-1286659573), CallType.Let, AppHelpers.FormatDecimalHours(CallByName(reader, StackGuard.cr(-1286645818), CallType.Get, 23)))

                    ' Fields 24 and 25 close the row in columns 32 and 33. They use the same null
                    ' guard as the other text fields.
                    If Not CallByName(reader, StackGuard.cr(-1286659524), CallType.Get, 24) Then
                        CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 32), StackGuard.cr(-1286659573), CallType.Let, CallByName(reader, StackGuard.cr(-1286659540), CallType.Get, 24))
                    End If
                    If Not CallByName(reader, StackGuard.cr(-1286659524), CallType.Get, 25) Then
                        CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 33), StackGuard.cr(-1286659573), CallType.Let, CallByName(reader, StackGuard.cr(-1286659540), CallType.Get, 25))
                    End If

                    ' The bar moves only on multiples of the step. With a step of 20, it updates
                    ' at rows 20, 40 and so on.
                    If rowIndex Mod progressStep = 0 Then GetImportProgress().Value = rowIndex
                    rowIndex += 1

                    ' rowIndex has already been incremented at this point. After row 21 it becomes
                    ' 22, so with SelectedIndex below 2 rows 2 to 21 are written: exactly 20
                    ' records.
                    If AppHelpers.SelectedIndex < 2 AndAlso rowIndex > 21 Then Exit While

                End While

                ' Both connections are closed after the first set. The airfields connection is not
                ' used again.
                CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665711), CallType.Method)
                CallByName(AppHelpers.GetAirfieldsConnection(), StackGuard.cr(-1286665711), CallType.Method)

                ' The second sheet is picked by name. The same command is reused: text set,
                ' connection opened, count read, connection closed, then new text set and the
                ' reader taken.
                sheet = CallByName(workbook, StackGuard.cr(-1286621527), CallType.Get, StackGuard.cr(-1286658391))

                CallByName(recordQuery, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286620293))

                CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665961), CallType.Method)

                ' The late-bound count plus 2 is converted with CInt. The progress step is still
                ' the one computed from the first count.
                GetImportProgress().Maximum = CInt(CallByName(recordQuery, StackGuard.cr(-1286665045), CallType.Get) + 2)
                GetStatusLabel().Text = StackGuard.cr(-1286621029)

                CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665711), CallType.Method)
                CallByName(recordQuery, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286621021))
                ' The row index is reset so the second sheet also starts under its first row.
                rowIndex = 2
                CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665961), CallType.Method)
                reader = CallByName(recordQuery, StackGuard.cr(-1286665923), CallType.Get)
                While CallByName(reader, StackGuard.cr(-1286665894), CallType.Get)

                    ' Field 0 is formatted with the same pattern as column 1 of the first sheet.
                    ' Field 2 goes through FormatDecimalHours into column 3.
                    CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 1), StackGuard.cr(-1286659573), CallType.Let, Format(CallByName(reader, StackGuard.cr(-1286665156), CallType.Get, 0), StackGuard.cr(-1286665278)))

                    ' Fields 1, 3, 4 and 5 are null-checked and copied into columns 2, 4, 5 and 6.
                    If Not CallByName(reader, StackGuard.cr(-1286659524), CallType.Get, 1) Then
                        CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 2), StackGuard.cr(-1286659573), CallType.Let, CallByName(reader, StackGuard.cr(-1286659540), CallType.Get, 1))
                    End If

                    CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 3), StackGuard.cr(-1286659573), CallType.Let, AppHelpers.FormatDecimalHours(CallByName(reader, StackGuard.cr(-1286645818), CallType.Get, 2)))

                    If Not CallByName(reader, StackGuard.cr(-1286659524), CallType.Get, 3) Then
                        CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 4), StackGuard.cr(-1286659573), CallType.Let, CallByName(reader, StackGuard.cr(-1286659540), CallType.Get, 3))
                    End If
                    If Not CallByName(reader, StackGuard.cr(-1286659524), CallType.Get, 4) Then
                        CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 5), StackGuard.cr(-1286659573), CallType.Let, CallByName(reader, StackGuard.cr(-1286659540), CallType.Get, 4))
                    End If
                    If Not CallByName(reader, StackGuard.cr(-1286659524), CallType.Get, 5) Then
                        CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 6), StackGuard.cr(-1286659573), CallType.Let, CallByName(reader, StackGuard.cr(-1286659540), CallType.Get, 5))
                    End If

                    If rowIndex Mod progressStep = 0 Then GetImportProgress().Value = rowIndex
                    rowIndex += 1

                    ' This is the same 20-record cap as the first loop, applied when SelectedIndex
                    ' is below 2.
                    If AppHelpers.SelectedIndex < 2 AndAlso rowIndex > 21 Then Exit While

                End While

                CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665711), CallType.Method)

                ' The third sheet is picked by name, counted and filled in the same sequence as
                ' the second.
                sheet = CallByName(workbook, StackGuard.cr(-1286621527), CallType.Get, StackGuard.cr(-1286662932))

                CallByName(recordQuery, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286621166))

                CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665961), CallType.Method)

                GetImportProgress().Maximum = CInt(CallByName(recordQuery, StackGuard.cr(-1286665045), CallType.Get) + 2)
                GetStatusLabel().Text = StackGuard.cr(-1286621088)

                CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665711), CallType.Method)
                CallByName(recordQuery, StackGuard.cr(-1286662365), CallType.Let, StackGuard.cr(-1286620791))
                rowIndex = 2
                CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665961), CallType.Method)
                reader = CallByName(recordQuery, StackGuard.cr(-1286665923), CallType.Get)
                ' This loop has no SelectedIndex check. It writes fields 0 to 17 into columns 1 to
                ' 18 until the reader runs out.
                While CallByName(reader, StackGuard.cr(-1286665894), CallType.Get)

                    ' Every field here is null-checked before it is copied. Most use the text
                    ' accessor.
                    If Not CallByName(reader, StackGuard.cr(-1286659524), CallType.Get, 0) Then
                        CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 1), StackGuard.cr(-1286659573), CallType.Let, CallByName(reader, StackGuard.cr(-1286659540), CallType.Get, 0))
                    End If
                    If Not CallByName(reader, StackGuard.cr(-1286659524), CallType.Get, 1) Then
                        CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 2), StackGuard.cr(-1286659573), CallType.Let, CallByName(reader, StackGuard.cr(-1286659540), CallType.Get, 1))
                    End If
                    If Not CallByName(reader, StackGuard.cr(-1286659524), CallType.Get, 2) Then
                        ' Field 2 uses the same typed accessor as the first sheet's fields 17 to
                        ' 20, without the hours formatting.
                        CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 3), StackGuard.cr(-1286659573), CallType.Let, CallByName(reader, StackGuard.cr(-1286645801), CallType.Get, 2))
                    End If
                    If Not CallByName(reader, StackGuard.cr(-1286659524), CallType.Get, 3) Then
                        CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 4), StackGuard.cr(-1286659573), CallType.Let, CallByName(reader, StackGuard.cr(-1286659540), CallType.Get, 3))
                    End If
                    If Not CallByName(reader, StackGuard.cr(-1286659524), CallType.Get, 4) Then
                        CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 5), StackGuard.cr(-1286659573), CallType.Let, CallByName(reader, StackGuard.cr(-1286659540), CallType.Get, 4))
                    End If
                    If Not CallByName(reader, StackGuard.cr(-1286659524), CallType.Get, 5) Then
                        CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 6), StackGuard.cr(-1286659573), CallType.Let, CallByName(reader, StackGuard.cr(-1286659540), CallType.Get, 5))
                    End If
                    If Not CallByName(reader, StackGuard.cr(-1286659524), CallType.Get, 6) Then
                        CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 7), StackGuard.cr(-1286659573), CallType.Let, CallByName(reader, StackGuard.cr(-1286659540), CallType.Get, 6))
                    End If
                    If Not CallByName(reader, StackGuard.cr(-1286659524), CallType.Get, 7) Then
                        ' Field 7 is read with the accessor that feeds FormatDecimalHours on the
                        ' first sheet, but here it is written raw.
                        CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 8), StackGuard.cr(-1286659573), CallType.Let, CallByName(reader, StackGuard.cr(-1286645818), CallType.Get, 7))
                    End If
                    If Not CallByName(reader, StackGuard.cr(-1286659524), CallType.Get, 8) Then
                        CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 9), StackGuard.cr(-1286659573), CallType.Let, CallByName(reader, StackGuard.cr(-1286659540), CallType.Get, 8))
                    End If
                    If Not CallByName(reader, StackGuard.cr(-1286659524), CallType.Get, 9) Then
                        CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 10), StackGuard.cr(-1286659573), CallType.Let, CallByName(reader, StackGuard.cr(-1286659540), CallType.Get, 9))
                    End If
                    If Not CallByName(reader, StackGuard.cr(-1286659524), CallType.Get, 10) Then
                        CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 11), StackGuard.cr(-1286659573), CallType.Let, CallByName(reader, StackGuard.cr(-1286659540), CallType.Get, 10))
                    End If
                    If Not CallByName(reader, StackGuard.cr(-1286659524), CallType.Get, 11) Then
                        CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 12), StackGuard.cr(-1286659573), CallType.Let, CallByName(reader, StackGuard.cr(-1286659540), CallType.Get, 11))
                    End If
                    If Not CallByName(reader, StackGuard.cr(-1286659524), CallType.Get, 12) Then
                        CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 13), StackGuard.cr(-1286659573), CallType.Let, CallByName(reader, StackGuard.cr(-1286659540), CallType.Get, 12))
                    End If
                    If Not CallByName(reader, StackGuard.cr(-1286659524), CallType.Get, 13) Then
                        CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 14), StackGuard.cr(-1286659573), CallType.Let, CallByName(reader, StackGuard.cr(-1286659540), CallType.Get, 13))
                    End If
                    If Not CallByName(reader, StackGuard.cr(-1286659524), CallType.Get, 14) Then
                        CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 15), StackGuard.cr(-1286659573), CallType.Let, CallByName(reader, StackGuard.cr(-1286659540), CallType.Get, 14))
                    End If
                    If Not CallByName(reader, StackGuard.cr(-1286659524), CallType.Get, 15) Then
                        CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 16), StackGuard.cr(-1286659573), CallType.Let, CallByName(reader, StackGuard.cr(-1286659540), CallType.Get, 15))
                    End If
                    If Not CallByName(reader, StackGuard.cr(-1286659524), CallType.Get, 16) Then
                        CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 17), StackGuard.cr(-1286659573), CallType.Let, CallByName(reader, StackGuard.cr(-1286659540), CallType.Get, 16))
                    End If
                    If Not CallByName(reader, StackGuard.cr(-1286659524), CallType.Get, 17) Then
                        ' Field 17 uses yet another accessor, seen nowhere else in the handler.
                        CallByName(CallByName(sheet, StackGuard.cr(-1286620305), CallType.Get, rowIndex, 18), StackGuard.cr(-1286659573), CallType.Let, CallByName(reader, StackGuard.cr(-1286620818), CallType.Get, 17))
                    End If

                    If rowIndex Mod progressStep = 0 Then GetImportProgress().Value = rowIndex
                    rowIndex += 1

                End While

            Catch ex As Exception
                ' Any failure in the three sheets lands here. The message is shown, and the flag
                ' makes the Finally close the workbook without saving.
                exportFailed = True
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            Finally
                ' The logbook connection is closed again whether the loops finished or threw part
                ' way through.
                CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286665711), CallType.Method)

                Cursor = Cursors.Default
                GetStatusLabel().Text = String.Empty
                GetImportProgress().Visible = False
                ' Below version 12 the extension is fixed and replaces whatever the user typed.
                ' Otherwise it is taken from the chosen file name.
                extension = If(version < 12, StackGuard.cr(-1286620815), IO.Path.GetExtension(GetSaveDialog().FileName))
                ' The format code depends on the version and the extension. Below 12 it is always
                ' -4143. Otherwise the extension is compared against four strings in turn, and
                ' anything unmatched falls back to &H38, the same code as the first match.
                fileFormat = If(version < 12, -4143, If(extension = StackGuard.cr(-1286620815), &H38&, If(extension = StackGuard.cr(-1286619510), &H33&, If(extension = StackGuard.cr(-1286619514), &H34&, If(extension = StackGuard.cr(-1286619502), &H32&, &H38&)))))

                ' The same property that the startup Catch sets to False is set here, before the
                ' save.
                CallByName(excelApp, StackGuard.cr(-1286619474), CallType.Let, False)

                ' The path keeps the chosen folder and base name and swaps in the decided
                ' extension. For example, log.abc saved below version 12 becomes log plus the
                ' fixed extension, in the same folder.
                savePath = IO.Path.Combine(IO.Path.GetDirectoryName(GetSaveDialog().FileName), IO.Path.GetFileNameWithoutExtension(GetSaveDialog().FileName) + extension)
                ' Saving happens only on success. The format code and path go through reflection's
                ' InvokeMember with a parameter-name array, not through CallByName.
                If Not exportFailed Then
                    workbook.GetType().InvokeMember(StackGuard.cr(-1286619470), BindingFlags.InvokeMethod, Nothing, workbook, New Object() {fileFormat, savePath}, Nothing, Nothing, New String() {StackGuard.cr(-1286619455)})
                End If
                ' The workbook is always closed with False passed, whether or not it was saved
                ' just above.
                workbook.GetType().InvokeMember(StackGuard.cr(-1286665711), BindingFlags.InvokeMethod, Nothing, workbook, New Object() {False}, Nothing, Nothing, New String() {StackGuard.cr(-1286619440)})

                ' The server is quit before its references are released, so the process is not
                ' left running.
                CallByName(excelApp, StackGuard.cr(-1286619422), CallType.Method)

                ' All three references are released after the quit, and GC.Collect then finalises
                ' any runtime wrappers that remain.
                Runtime.InteropServices.Marshal.ReleaseComObject(sheet)
                Runtime.InteropServices.Marshal.ReleaseComObject(workbook)
                Runtime.InteropServices.Marshal.ReleaseComObject(excelApp)

                AppHelpers.RestoreCulture()
                GC.Collect()
            End Try

            ' The button is only enabled again after the Finally has run, quit and released
            ' everything.
            GetButtonTab4().Enabled = True
        Else
            ' The dialog was cancelled. Nothing was written, and the server started at the top is
            ' quit and released just as in the startup Catch.
            CallByName(excelApp, StackGuard.cr(-1286619474), CallType.Let, False)
            CallByName(excelApp, StackGuard.cr(-1286619422), CallType.Method)
            Runtime.InteropServices.Marshal.ReleaseComObject(sheet)
            Runtime.InteropServices.Marshal.ReleaseComObject(workbook)
            Runtime.InteropServices.Marshal.ReleaseComObject(excelApp)
            AppHelpers.RestoreCulture()
            GC.Collect()
        End If

    End Sub

End Class
