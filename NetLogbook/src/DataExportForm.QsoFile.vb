' Two button handlers move logbook data between a file and the logbook connection. The import
' handler loads a DataSet from a chosen .swiftefile and copies three tables in a fixed order into
' three adapter-backed datasets: QSOTable into QSO, RxQSO into DXC, and LookUpTable into Lookup.
' Each stage fills its target, appends the new rows, then calls Update before the next stage
' begins, and ImportProgress and StatusLabel are reset for each stage. The export handler writes
' the column names of those same three sections as a tab-separated layout, with no data rows. Both
' handlers share _initialDirectory as the dialogs' starting folder.
Partial Public NotInheritable Class DataExportForm
    Inherits Form

    Private Sub ImportDataClick(sender As Object, e As EventArgs) Handles ButtonTab8.Click
        OpenDialog.InitialDirectory = _initialDirectory
        OpenDialog.DefaultExt = "swiftefile"
        OpenDialog.Filter = "eLogbook file|*.swiftefile"

        ' A cancelled dialog skips only the import itself. The cleanup, the opening of ImportForm
        ' and the closing of this form below still run, as they do after an exception.
        If OpenDialog.ShowDialog() <> DialogResult.Cancel Then
            ImportProgress.Visible = True
            Cursor = Cursors.WaitCursor
            ButtonTab8.Enabled = False
            Try
                Dim i As Long
                Dim dr As DataRow
                Dim dt, ddt As DataTable
                Dim dxt As DataTable

                ' Tables are looked up by name, so the file must contain QSOTable, RxQSO and
                ' LookUpTable. A missing name returns Nothing, and the first access to its Rows
                ' throws, which lands in the Catch below.
                Dim ds As DataSet = AppHelpers.LoadDataSetFromXml(OpenDialog.FileName)
                dt = ds.Tables("QSOTable")
                ' The grid shows the raw rows as read from the file, before any remapping into the
                ' QSO layout.
                RecordsGrid.DataSource = dt
                MainAdapter.DataConnection.Path = AppHelpers.GetLogbookConnection()
                MainAdapter.DataConnection.Enabled = "True"
                ' Clearing before Fill ensures the dataset holds only what the logbook connection
                ' currently returns, plus the rows appended by the loop below.
                MainDataSet.Clear()
                MainAdapter.Fill(MainDataSet, "QSO")

                ' Append xml records to QSO table
                ImportProgress.Maximum = dt.Rows.Count : StatusLabel.Text = "Editing table" : StatusLabel.Refresh()
                For i = 0 To dt.Rows.Count - 1
                    dr = MainDataSet.Tables("QSO").NewRow
                    Dim odtg As Date = CDate(dt.Rows(i).Item("QSO_DATE"))
                    ' Concatenating with String.Empty turns a DBNull cell into an empty string
                    ' rather than storing a null. The text columns that follow use the same idiom.
                    dr("ODX") = dt.Rows(i).Item("CALL") & String.Empty
                    dr("OFREQ") = dt.Rows(i).Item("My_CNTY") & String.Empty
                    dr("OMODE") = dt.Rows(i).Item("MY_DXCC") & String.Empty
                    dr("OPOWER") = dt.Rows(i).Item("MY_ARRL_SECT") & String.Empty
                    dr("OQSLR") = dt.Rows(i).Item("ARRL_SECT") & String.Empty
                    dr("OSPCLS") = dt.Rows(i).Item("ON_NOTES") & String.Empty
                    ' The result of ParseMinutes is stored in each of these columns, whichever
                    ' source field feeds it. Each target column takes a differently named source
                    ' field, so the mapping is positional and must be kept in step with the
                    ' exporting side.
                    dr("DIGITS") = ParseMinutes(dt.Rows(i).Item("RST_RCVD"))
                    dr("OQSLS1") = ParseMinutes(dt.Rows(i).Item("RST_SENT"))
                    dr("OQSLS") = ParseMinutes(dt.Rows(i).Item("FREQ_RX"))
                    dr("OGRID") = ParseMinutes(dt.Rows(i).Item("FREQ"))
                    dr("OZONE") = ParseMinutes(dt.Rows(i).Item("MODE"))
                    dr("OCOUNTY") = ParseMinutes(dt.Rows(i).Item("QSL_VIA"))
                    dr("OSPCNM") = ParseMinutes(dt.Rows(i).Item("STATE"))
                    dr("ONAME") = ParseMinutes(dt.Rows(i).Item("DXCC"))
                    dr("DARC_DOK") = ParseMinutes(dt.Rows(i).Item("DARC_DOK"))
                    dr("SECTN") = ParseMinutes(dt.Rows(i).Item("QSL_SENT"))
                    ' Only the time of day of TIME_ON and TIME_OFF is used. Both are grafted onto
                    ' the calendar day of QSO_DATE, and any date part in those cells is dropped.
                    Dim rtime As Date = odtg.Date.Add(Convert.ToDateTime(dt.Rows(i).Item("TIME_ON")).TimeOfDay)
                    Dim stime As Date = odtg.Date.Add(Convert.ToDateTime(dt.Rows(i).Item("TIME_OFF")).TimeOfDay)
                    ' This handles a contact that crosses midnight. With TIME_ON 23:50 and
                    ' TIME_OFF 00:10, stime starts out 23 h 40 min earlier than rtime, so one day
                    ' is added and the end becomes 20 minutes after the start.
                    If stime < rtime Then stime = stime.AddDays(1)
                    dr("ORADIO") = rtime
                    dr("OSETUP") = stime
                    ' Val reads leading numeric characters and stops at the first invalid one, so
                    ' "12abc" gives 12 and an empty or non-numeric cell gives 0. A bad value never
                    ' throws here.
                    dr("ONR") = Val(dt.Rows(i).Item("QSO_COMPLETE") & String.Empty)
                    dr("OSPCNM2") = Val(dt.Rows(i).Item("GRIDSQUARE") & String.Empty)
                    dr("NOTES_NUM") = Val(dt.Rows(i).Item("MY_GRIDSQUARE") & String.Empty)
                    dr("OSRX") = Val(dt.Rows(i).Item("SRX") & String.Empty)
                    ' These three columns take their value from AppHelpers.ParseHoursMinutes,
                    ' applied to the cell's text. A DBNull cell is first turned into an empty
                    ' string.
                    dr("OGRID6") = AppHelpers.ParseHoursMinutes(CStr(dt.Rows(i).Item("STX") & String.Empty))
                    dr("OSKEDFRQ") = AppHelpers.ParseHoursMinutes(CStr(dt.Rows(i).Item("PFX") & String.Empty))
                    dr("OSKED") = AppHelpers.ParseHoursMinutes(CStr(dt.Rows(i).Item("SWIFT_QSL") & String.Empty))
                    dr("LOC_ID") = dt.Rows(i).Item("MY_CITY") & String.Empty
                    ' OT and NOTES are each built by ComposeAddressKey from four source fields.
                    ' The fourth argument reuses MY_ARRL_SECT and ARRL_SECT, which are also copied
                    ' on their own into OPOWER and OQSLR above.
                    dr("OT") = ComposeAddressKey(CStr(dt.Rows(i).Item("APP_SWIFT_QSLMSG") & String.Empty), CStr(dt.Rows(i).Item("APP_SWIFT_CQZONE") & String.Empty), CStr(dt.Rows(i).Item("APP_SWIFT_ITUZONE") & String.Empty), CStr(dt.Rows(i).Item("MY_ARRL_SECT") & String.Empty))
                    dr("NOTES") = ComposeAddressKey(CStr(dt.Rows(i).Item("APP_SWIFT_CQCONT") & String.Empty), CStr(dt.Rows(i).Item("APP_SWIFT_CQLAT") & String.Empty), CStr(dt.Rows(i).Item("APP_SWIFT_CQLON") & String.Empty), CStr(dt.Rows(i).Item("ARRL_SECT") & String.Empty))
                    MainDataSet.Tables("QSO").Rows.Add(dr)
                    ImportProgress.Value = i
                Next

                ' QSO rows are sent through MainAdapter only once, after the whole table has been
                ' appended. An exception inside the loop skips this call, but a failure in a later
                ' stage does not undo it.
                MainAdapter.Update(MainDataSet, "QSO")

                ' Now Obtain the data for from the imported log
                dxt = ds.Tables("RxQSO")
                ArchiveAdapter.DataConnection.Path = AppHelpers.GetLogbookConnection()
                ArchiveDataSet.Clear()
                ArchiveAdapter.Fill(ArchiveDataSet, "DXC")
                ' The progress bar is reset to zero because it still holds the last index from the
                ' QSO stage.
                ImportProgress.Maximum = dxt.Rows.Count : ImportProgress.Value = 0 : StatusLabel.Text = "DxCData" : StatusLabel.Refresh()
                For i = 0 To dxt.Rows.Count - 1
                    dr = ArchiveDataSet.Tables("DXC").NewRow
                    Dim odtg As Date = CDate(dxt.Rows(i).Item("QSO_DATE"))
                    ' QSO_DATE is stored in ODT as an eight-digit year-month-day string, not as a
                    ' Date.
                    dr("ODT") = Format(odtg, "yyyyMMdd")
                    dr("NAME") = CStr(dxt.Rows(i).Item("TXQSOHDR_DXCC") & String.Empty)
                    dr("CMNT") = ParseMinutes(CStr(dxt.Rows(i).Item("CMNT") & String.Empty))
                    dr("ODXC") = CStr(dxt.Rows(i).Item("BDXCC") & String.Empty)
                    dr("SPOTTER") = CStr(dxt.Rows(i).Item("SPOTTER") & String.Empty)
                    dr("CASSOCIATE") = CStr(dxt.Rows(i).Item("CASSOCIATE") & String.Empty)
                    ArchiveDataSet.Tables("DXC").Rows.Add(dr)
                    ImportProgress.Value = i
                Next

                ' The DXC rows are committed here, independently of the Lookup stage that follows.
                ArchiveAdapter.Update(ArchiveDataSet, "DXC")

                ' Now Obtain the data for from the imported log
                ddt = ds.Tables("LookUpTable")
                BackupAdapter.DataConnection.Path = AppHelpers.GetLogbookConnection()
                ' The Lookup stage repeats the pattern of the QSO stage: point the adapter at the
                ' logbook connection, clear, fill, append, then Update.
                BackupAdapter.DataConnection.Enabled = "True"
                BackupDataSet.Clear()
                BackupAdapter.Fill(BackupDataSet, "Lookup")
                ImportProgress.Maximum = ddt.Rows.Count : ImportProgress.Value = 0 : StatusLabel.Text = "LookUpTable" : StatusLabel.Refresh()
                For i = 0 To ddt.Rows.Count - 1
                    dr = BackupDataSet.Tables("Lookup").NewRow
                    dr("CNTRY") = CStr(ddt.Rows(i).Item("CALL") & String.Empty)
                    dr("NAME") = CStr(ddt.Rows(i).Item("NAME") & String.Empty)
                    ' CInt rounds the number that Val returns using banker's rounding, so "7.6"
                    ' becomes 8 and "2.5" becomes 2.
                    dr("TENTEN") = CInt(Val(ddt.Rows(i).Item("TENTEN")))
                    dr("ITURegion") = CStr(ddt.Rows(i).Item("ITURegion") & String.Empty)
                    dr("QSL") = CStr(ddt.Rows(i).Item("QSL") & String.Empty)
                    dr("QSL1") = CStr(ddt.Rows(i).Item("QSL1") & String.Empty)
                    dr("OCODE") = CStr(ddt.Rows(i).Item("OCODE") & String.Empty)
                    dr("OP") = Val(ddt.Rows(i).Item("OP"))
                    dr("OCALL") = CStr(ddt.Rows(i).Item("OCALL") & String.Empty)
                    dr("ORADIO") = CStr(ddt.Rows(i).Item("ORADIO") & String.Empty)
                    dr("OSPCLS") = CStr(ddt.Rows(i).Item("OSPCLS") & String.Empty)
                    dr("SKEDFRQ") = CStr(ddt.Rows(i).Item("SKEDFRQ") & String.Empty)
                    dr("ATNOTES") = CStr(ddt.Rows(i).Item("ATNOTES") & String.Empty)
                    dr("SKED") = CStr(ddt.Rows(i).Item("SKED") & String.Empty)
                    dr("TT") = CStr(ddt.Rows(i).Item("TT") & String.Empty)
                    dr("JT") = CStr(ddt.Rows(i).Item("JT") & String.Empty)
                    dr("Bearing") = CStr(ddt.Rows(i).Item("Bearing") & String.Empty)
                    ' LastRun is copied unconverted, so a DBNull or any other cell value goes
                    ' straight into the Lookup row.
                    dr("LastRun") = ddt.Rows(i).Item("LastRun")
                    BackupDataSet.Tables("Lookup").Rows.Add(dr)
                    ImportProgress.Value = i
                Next

                BackupAdapter.Update(BackupDataSet, "Lookup")

            Catch ex As Exception
                ' One message covers a failure in any of the three stages. Stages whose Update has
                ' already run are not rolled back.
                MessageBox.Show("Error reading XML File", String.Empty, MessageBoxButtons.OK)
            End Try
        End If
        ' The controls are restored on every path, including cancel and failure, because these
        ' lines sit outside both the If and the Try.
        ButtonTab8.Enabled = True
        Cursor = Cursors.Default
        ImportProgress.Visible = False
        ' ImportForm is shown before this form hides and closes. Its PMF button is then clicked in
        ' code, which raises PMF's Click handler.
        Dim chain As New ImportForm
        chain.Show()
        Me.Hide()
        chain.PMF.PerformClick()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only header lines are written: a section name, then its tab-separated column names, for
    ''' QSOTable, RxQSO and LookUpTable. The file holds plain tab-separated text, not XML markup,
    ''' despite the .xml extension.
    ''' </summary>
    Private Sub ExportDataClick(sender As Object, e As EventArgs) Handles ButtonTab0.Click
        SaveDialog.InitialDirectory = _initialDirectory
        SaveDialog.FileName = String.Empty
        SaveDialog.DefaultExt = "xml"
        SaveDialog.Filter = "XML file|*.xml"
        ' With the prompt off and append set to False on the writer below, an existing file of the
        ' chosen name is replaced without asking.
        SaveDialog.OverwritePrompt = False
        If SaveDialog.ShowDialog() <> DialogResult.Cancel Then
            ButtonTab0.Enabled = False
            ' The Using block disposes the writer, which flushes and closes the file even when the
            ' handler leaves early.
            Using SWriter As System.IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(SaveDialog.FileName, False)
                SWriter.Write("QSOTable")
                SWriter.Write(Environment.NewLine)
                SWriter.Write("QSO_DATE")
                SWriter.Write(vbTab)
                SWriter.Write("CALL")
                SWriter.Write(vbTab)
                SWriter.Write("My_CNTY")
                SWriter.Write(vbTab)
                SWriter.Write("MY_DXCC")
                SWriter.Write(vbTab)
                SWriter.Write("MY_ARRL_SECT")
                SWriter.Write(vbTab)
                SWriter.Write("APP_SWIFT_QSLMSG")
                SWriter.Write(vbTab)
                SWriter.Write("APP_SWIFT_CQZONE")
                SWriter.Write(vbTab)
                SWriter.Write("APP_SWIFT_ITUZONE")
                SWriter.Write(vbTab)
                SWriter.Write("ARRL_SECT")
                SWriter.Write(vbTab)
                SWriter.Write("APP_SWIFT_CQCONT")
                SWriter.Write(vbTab)
                SWriter.Write("APP_SWIFT_CQLAT")
                SWriter.Write(vbTab)
                SWriter.Write("APP_SWIFT_CQLON")
                SWriter.Write(vbTab)
                SWriter.Write("TIME_ON")
                SWriter.Write(vbTab)
                SWriter.Write("TIME_OFF")
                SWriter.Write(vbTab)
                SWriter.Write("RST_RCVD")
                SWriter.Write(vbTab)
                SWriter.Write("RST_SENT")
                SWriter.Write(vbTab)
                SWriter.Write("FREQ_RX")
                SWriter.Write(vbTab)
                SWriter.Write("FREQ")
                SWriter.Write(vbTab)
                SWriter.Write("MODE")
                SWriter.Write(vbTab)
                SWriter.Write("QSL_VIA")
                SWriter.Write(vbTab)
                SWriter.Write("STATE")
                SWriter.Write(vbTab)
                SWriter.Write("DXCC")
                SWriter.Write(vbTab)
                SWriter.Write("DARC_DOK")
                SWriter.Write(vbTab)
                SWriter.Write("QSL_SENT")
                SWriter.Write(vbTab)
                SWriter.Write("QSO_COMPLETE")
                SWriter.Write(vbTab)
                SWriter.Write("GRIDSQUARE")
                SWriter.Write(vbTab)
                SWriter.Write("MY_GRIDSQUARE")
                SWriter.Write(vbTab)
                SWriter.Write("SRX")
                SWriter.Write(vbTab)
                SWriter.Write("STX")
                SWriter.Write(vbTab)
                SWriter.Write("PFX")
                SWriter.Write(vbTab)
                SWriter.Write("SWIFT_QSL")
                SWriter.Write(vbTab)
                SWriter.Write("MY_CITY")
                SWriter.Write(vbTab)
                SWriter.Write("ON_NOTES")
                ' Two line breaks end the column row and leave a blank line between sections.
                SWriter.Write(System.Environment.NewLine)
                SWriter.Write(System.Environment.NewLine)
                SWriter.Write("RxQSO")
                SWriter.Write(Environment.NewLine)
                SWriter.Write("QSO_DATE")
                SWriter.Write(vbTab)
                SWriter.Write("TXQSOHDR_DXCC")
                SWriter.Write(vbTab)
                SWriter.Write("CMNT")
                SWriter.Write(vbTab)
                SWriter.Write("BDXCC")
                SWriter.Write(vbTab)
                SWriter.Write("SPOTTER")
                SWriter.Write(vbTab)
                SWriter.Write("CASSOCIATE")
                SWriter.Write(System.Environment.NewLine)
                SWriter.Write(System.Environment.NewLine)
                SWriter.Write("LookUpTable")
                SWriter.Write(System.Environment.NewLine)
                SWriter.Write("CALL")
                SWriter.Write(vbTab)
                SWriter.Write("NAME")
                SWriter.Write(vbTab)
                SWriter.Write("TENTEN")
                SWriter.Write(vbTab)
                SWriter.Write("ITURegion")
                SWriter.Write(vbTab)
                SWriter.Write("QSL")
                SWriter.Write(vbTab)
                SWriter.Write("QSL1")
                SWriter.Write(vbTab)
                SWriter.Write("OCODE")
                SWriter.Write(vbTab)
                SWriter.Write("OP")
                SWriter.Write(vbTab)
                SWriter.Write("OCALL")
                SWriter.Write(vbTab)
                SWriter.Write("ORADIO")
                SWriter.Write(vbTab)
                SWriter.Write("OSPCLS")
                SWriter.Write(vbTab)
                SWriter.Write("SKEDFRQ")
                SWriter.Write(vbTab)
                SWriter.Write("ATNOTES")
                SWriter.Write(vbTab)
                SWriter.Write("SKED")
                SWriter.Write(vbTab)
                SWriter.Write("TT")
                SWriter.Write(vbTab)
                SWriter.Write("JT")
                SWriter.Write(vbTab)
                SWriter.Write("Bearing")
                SWriter.Write(vbTab)
                SWriter.Write("LastRun")
                SWriter.Write(System.Environment.NewLine)
            End Using
        End If
        ' After a cancel, the button was never disabled, so setting it again has no effect.
        ButtonTab0.Enabled = True
    End Sub

End Class
