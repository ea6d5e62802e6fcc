' Exports the active logbook from SQL Server to a text file picked in a save dialog, in three
' passes that run one after another. Each pass counts its rows to size the progress bar, then
' reads rows and writes one line per row. The SqlClient commands are created by name from the host
' assembly and used late-bound, so their members resolve only at run time. The logbook connection
' carries the counts and the main readers, and the airfields connection carries the name lookups
' for each row. On any error the partial file is deleted and the error is rethrown, and the
' Finally block always closes both connections and restores the form.
Partial Public NotInheritable Class DataExportForm
    Inherits Form

    Private Sub ExportButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTab3.Click
        ' The same test, SelectedIndex below 2, later limits the first two passes to 20 rows each,
        ' so this notice goes with a shortened export.
        If (AppHelpers.SelectedIndex < 2) Then
            MessageBox.Show("" & System.Environment.NewLine & System.Environment.NewLine & "Data will be exported from the active logbook", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        Dim dbCmd As Object
        Dim dbRead As Object
        Dim intRow As Integer
        ' This default is kept unless the format dialog returns OK, so cancelling that dialog
        ' still goes on with the export.
        Dim strDateFormat As String = "[a-z][A-Z][0-9]/ .-"
        Dim frm As New DateFormatDialog
        If (frm.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            strDateFormat = frm.GetSelectedFormat()
        End If
        ' The overwrite prompt is turned off because an existing file of the chosen name is
        ' deleted below without asking.
        GetSaveDialog().InitialDirectory = _initialDirectory
        GetSaveDialog().FileName = String.Empty
        GetSaveDialog().DefaultExt = "*.xml"
        GetSaveDialog().Filter = "XML files (*.xml)|*.xml|All files (*.*)|*.*"
        GetSaveDialog().OverwritePrompt = False
        ' Cancelling returns before the Try block, so the button, cursor and progress bar are
        ' never changed and the Finally block has nothing to undo.
        If (GetSaveDialog().ShowDialog() = Windows.Forms.DialogResult.Cancel) Then Exit Sub
        Try
        GetButtonTab3().Enabled = False
        Me.Cursor = Cursors.WaitCursor
        GetImportProgress().Visible = True
        ' The old file is removed before the writer opens it. The pause and DoEvents let the form
        ' repaint while the delete completes.
        If (IO.File.Exists(GetSaveDialog().FileName)) Then
            IO.File.Delete(GetSaveDialog().FileName)
            Threading.Thread.Sleep(500)
            Application.DoEvents()
        End If
        Using writer = My.Computer.FileSystem.OpenTextFileWriter(GetSaveDialog().FileName, False)
            writer.WriteLine("")
            writer.WriteLine("")
            ' The command is held as Object, so every member call on it below is late-bound and is
            ' checked only when it runs.
            dbCmd = AppHelpers.HostAssembly.CreateInstance("System.Data.SqlClient.SqlCommand")
            dbCmd.Connection = AppHelpers.GetLogbookConnection()
            dbCmd.CommandText = "SELECT COUNT(*) FROM dbo.LogBookEntries"
            If (AppHelpers.GetLogbookConnection().State = ConnectionState.Closed) Then AppHelpers.GetLogbookConnection().Open()
            ' The progress bar's Maximum is the row count plus 2 because intRow starts at 2. For
            ' example, 50 rows give a Maximum of 52, and the last row sets Value to 51, which
            ' stays in range.
            GetImportProgress().Maximum = CInt(dbCmd.ExecuteScalar + 2)
            GetStatusLabel().Text = "Exporting data from logbook... (this may take a while)"
            ' The connection is closed after the count and opened again just before ExecuteReader,
            ' so each step leaves it in a known state.
            AppHelpers.GetLogbookConnection().Close()
            ' The reader below fetches every field by ordinal, so adding, removing or reordering
            ' items in this select list changes which column each GetX index reads. Rows come
            ' newest first, by date and then by start time.
            dbCmd.CommandText = "SELECT " _
    & "[SPAN{A1}] [Date]" _
    & ", [StartTime]" _
    & ", [LandingAirport] " _
    & ", [LogBookEntries].[PilotFlying]+[LogBookEntries].[PilotMonitoring] AS [Intention]" _
    & ", [LogBookEntries].[FlightNumber]" _
    & ", [ACReg]" _
    & ", [ACType]" _
    & ", [OnBlocks]" _
    & ", [OffBlocks]" _
    & ", [TakeOff]" _
    & ", [Landing]" _
    & ", [FltHrs]" _
    & ", [FDT]" _
    & ", ROUND(DATEDIFF(SECOND,0,[Night])/3600.0, 2)" _
    & ", ROUND(DATEDIFF(SECOND,0,[Instrument])/3600.0, 2)" _
    & ", ROUND(DATEDIFF(SECOND,0,[IFRTime])/3600.0, 2)" _
    & ", ROUND(DATEDIFF(SECOND,0,[VMCTime])/3600.0, 2)" _
    & ", [RouteFrom], [RouteVia], [RouteTo]" _
    & ", [Pilot]" _
    & ", [PICName] " _
    & ", [RemarksGeneral], [RemarksPrivate]" _
    & ", [ImportKey]" _
    & " FROM dbo.LogBookEntries" _
    & " ORDER BY dbo.LogBookEntries.[Date] DESC, dbo.LogBookEntries.[StartTime] DESC"
            ' Name lookups run on the airfields connection while the main reader stays open on the
            ' logbook connection. A SqlClient connection cannot run a second command while one of
            ' its readers is open unless multiple active result sets are enabled.
            Dim dbPeople As Object = AppHelpers.HostAssembly.CreateInstance("System.Data.SqlClient.SqlCommand")
            dbPeople.CommandText = "SELECT * FROM dbo.Names WHERE [EntryID] = @EntryID"
            dbPeople.Connection = AppHelpers.GetAirfieldsConnection()
            ' The parameter's type and size are set before Prepare, because SqlClient needs a size
            ' on variable-length parameters in order to prepare them. Each lookup then replaces
            ' only the Value.
            dbPeople.Parameters.Add("@EntryID", SqlDbType.NVarChar, 15)
            dbPeople.Parameters("@EntryID").Value = 15
            If (AppHelpers.GetAirfieldsConnection().State = ConnectionState.Closed) Then AppHelpers.GetAirfieldsConnection().Open()
            dbPeople.Prepare()
            ' intRow is both the progress value and the row counter. It starts at 2 to match the
            ' +2 added to Maximum.
            intRow = 2
            If (AppHelpers.GetLogbookConnection().State = ConnectionState.Closed) Then AppHelpers.GetLogbookConnection().Open()
            dbRead = dbCmd.ExecuteReader
            Do While dbRead.Read
                ' Each line opens with a uid made from the date in column 5, formatted with the
                ' pattern chosen in the date format dialog.
                writer.Write(String.Format("<entry uid=""{0}"">", Format(dbRead.GetDateTime(5), strDateFormat)))
                ' A NULL column is written as empty text, so a missing value leaves an empty field
                ' and does not stop the row.
                writer.Write(If(Not dbRead.IsDBNull(0), dbRead.Item(0), String.Empty) & "")
                writer.Write(If(Not dbRead.IsDBNull(1), dbRead.Item(1), String.Empty) & "")
                writer.Write(If(Not dbRead.IsDBNull(2), dbRead.Item(2), String.Empty) & "")
                writer.Write(If(Not dbRead.IsDBNull(3), dbRead.Item(3), String.Empty) & "")
                ' A lookup runs only when column 26 is not empty. Only the first matching Names
                ' row is used, and its columns 1 to 3 are written. If no row matches, nothing is
                ' written for that lookup.
                If (dbRead.GetValue(26) <> String.Empty) Then
                    dbPeople.Parameters("@EntryID").Value = dbRead.GetValue(26)
                    ' The lookup reader must be disposed before the next ExecuteReader on the
                    ' airfields connection, because that connection cannot have two open readers.
                    Using dbReadPeople As Object = dbPeople.ExecuteReader
                        If dbReadPeople.Read Then
                            writer.Write(If(Not dbReadPeople.IsDBNull(1), dbReadPeople.Item(1), String.Empty) & "")
                            writer.Write(If(Not dbReadPeople.IsDBNull(2), dbReadPeople.Item(2), String.Empty) & "")
                            writer.Write(If(Not dbReadPeople.IsDBNull(3), dbReadPeople.Item(3), String.Empty) & "")
                        End If
                    End Using
                Else
                    writer.Write("")
                End If
                writer.Write(If(Not dbRead.IsDBNull(4), dbRead.Item(4), String.Empty) & "")
                ' The same prepared command is used again for column 27 by changing only its
                ' parameter value.
                If (dbRead.Item(27) <> String.Empty) Then
                    dbPeople.Parameters("@EntryID").Value = dbRead.Item(27)
                    Using dbReadCrew As Object = dbPeople.ExecuteReader
                        If dbReadCrew.Read Then
                            writer.Write(If(Not dbReadCrew.IsDBNull(1), dbReadCrew.Item(1), String.Empty) & "")
                            writer.Write(If(Not dbReadCrew.IsDBNull(2), dbReadCrew.Item(2), String.Empty) & "")
                            writer.Write(If(Not dbReadCrew.IsDBNull(3), dbReadCrew.Item(3), String.Empty) & "")
                        End If
                    End Using
                Else
                    writer.Write("")
                End If
                writer.Write(String.Format("", Format(dbRead.GetDateTime(5), ""), Format(dbRead.GetDateTime(6), "")))
                writer.Write(String.Format("", AppHelpers.FormatDecimalHours(dbRead.GetDecimal(7)), AppHelpers.FormatDecimalHours(dbRead.GetDecimal(8)), AppHelpers.FormatDecimalHours(dbRead.GetDecimal(9)), AppHelpers.FormatDecimalHours(dbRead.GetDecimal(10))))
                writer.Write(String.Format("", AppHelpers.FormatDecimalHours(dbRead.GetDecimal(11)), AppHelpers.FormatDecimalHours(dbRead.GetDecimal(12)), AppHelpers.FormatDecimalHours(dbRead.GetDecimal(13)), AppHelpers.FormatDecimalHours(dbRead.GetDecimal(14))))
                writer.Write(String.Format("", AppHelpers.FormatDecimalHours(dbRead.GetDecimal(15)), AppHelpers.FormatDecimalHours(dbRead.GetDecimal(16)), dbRead.GetString(17), dbRead.GetString(18), dbRead.GetString(19), dbRead.GetString(20)))
                writer.Write(String.Format("", AppHelpers.FormatDecimalHours(dbRead.GetDecimal(21)), AppHelpers.FormatDecimalHours(dbRead.GetDecimal(22)), AppHelpers.FormatDecimalHours(dbRead.GetDecimal(23))))
                writer.Write(If(Not dbRead.IsDBNull(24), dbRead.Item(24), String.Empty) & "")
                writer.WriteLine(If(Not dbRead.IsDBNull(25), dbRead.Item(25), String.Empty))
                GetImportProgress().Value = intRow
                intRow += 1
                ' When SelectedIndex is below 2, the loop stops once intRow passes 21. That
                ' happens after the rows that set Value 2 to 21, which is 20 rows.
                If (AppHelpers.SelectedIndex < 2 AndAlso intRow > 21) Then Exit Do
            Loop
            ' Both connections are closed before the next section, and the next query reopens the
            ' logbook connection.
            AppHelpers.GetLogbookConnection().Close()
            AppHelpers.GetAirfieldsConnection().Close()
            writer.WriteLine()
            writer.WriteLine("")
            writer.WriteLine("")
            dbCmd.CommandText = ""
            If (AppHelpers.GetLogbookConnection().State = ConnectionState.Closed) Then AppHelpers.GetLogbookConnection().Open()
            ' The second pass sizes the progress bar the same way, with the row count plus 2, and
            ' then closes the connection before it opens the reader.
            GetImportProgress().Maximum = CInt(dbCmd.ExecuteScalar + 2)
            GetStatusLabel().Text = ""
            AppHelpers.GetLogbookConnection().Close()
            dbCmd.CommandText = ""
            If (AppHelpers.GetLogbookConnection().State = ConnectionState.Closed) Then AppHelpers.GetLogbookConnection().Open()
            dbRead = dbCmd.ExecuteReader
            ' The counter starts at 2 again so the progress bar restarts for this pass.
            intRow = 2
            Do While dbRead.Read
                writer.Write(String.Format("<entry uid=""{0}"">", Format(dbRead.GetDateTime(0), strDateFormat)))
                writer.Write(If(Not dbRead.IsDBNull(1), dbRead.Item(1), String.Empty) & "")
                writer.Write(String.Format("<entry uid=""{0}"">", AppHelpers.FormatDecimalHours(dbRead.GetDecimal(2))))
                writer.Write(If(Not dbRead.IsDBNull(3), dbRead.Item(3), String.Empty) & "")
                writer.Write(If(Not dbRead.IsDBNull(4), dbRead.Item(4), String.Empty) & "")
                writer.WriteLine(If(Not dbRead.IsDBNull(5), dbRead.Item(5), String.Empty))
                GetImportProgress().Value = intRow
                intRow += 1
                ' The second pass has the same 20-row limit as the first one.
                If (AppHelpers.SelectedIndex < 2 AndAlso intRow > 21) Then Exit Do
            Loop
            AppHelpers.GetLogbookConnection().Close()
            writer.WriteLine()
            writer.WriteLine("")
            writer.WriteLine("")
            dbCmd.CommandText = ""
            If (AppHelpers.GetLogbookConnection().State = ConnectionState.Closed) Then AppHelpers.GetLogbookConnection().Open()
            GetImportProgress().Maximum = CInt(dbCmd.ExecuteScalar + 2)
            GetStatusLabel().Text = ""
            AppHelpers.GetLogbookConnection().Close()
            dbCmd.CommandText = ""
            If (AppHelpers.GetLogbookConnection().State = ConnectionState.Closed) Then AppHelpers.GetLogbookConnection().Open()
            dbRead = dbCmd.ExecuteReader
            ' The third pass has no SelectedIndex limit, so it writes every row it reads in either
            ' mode.
            intRow = 2
            Do While dbRead.Read
                writer.Write(If(Not dbRead.IsDBNull(0), dbRead.Item(0), String.Empty) & "")
                writer.Write(If(Not dbRead.IsDBNull(1), dbRead.Item(1), String.Empty) & "")
                ' Typed getters such as GetString, GetDecimal and GetInt32 throw when the column
                ' has a different type. That exception reaches the Catch block, which deletes the
                ' file.
                writer.Write(If(Not dbRead.IsDBNull(2), dbRead.GetString(2).ToString, String.Empty) & "")
                writer.Write(If(Not dbRead.IsDBNull(3), dbRead.Item(3), String.Empty) & "")
                writer.Write(If(Not dbRead.IsDBNull(4), dbRead.Item(4), String.Empty) & "")
                writer.Write(If(Not dbRead.IsDBNull(5), dbRead.Item(5), String.Empty) & "")
                writer.Write(If(Not dbRead.IsDBNull(6), dbRead.Item(6), String.Empty) & "")
                writer.Write(If(Not dbRead.IsDBNull(7), dbRead.GetDecimal(7).ToString, String.Empty) & "")
                writer.Write(If(Not dbRead.IsDBNull(8), dbRead.Item(8), String.Empty) & "")
                writer.Write(If(Not dbRead.IsDBNull(9), dbRead.Item(9), String.Empty) & "")
                writer.Write(If(Not dbRead.IsDBNull(10), dbRead.Item(10), String.Empty) & "")
                writer.Write(If(Not dbRead.IsDBNull(11), dbRead.Item(11), String.Empty) & "")
                writer.Write(If(Not dbRead.IsDBNull(12), dbRead.Item(12), String.Empty) & "")
                writer.Write(If(Not dbRead.IsDBNull(13), dbRead.Item(13), String.Empty) & "")
                writer.Write(If(Not dbRead.IsDBNull(14), dbRead.Item(14), String.Empty) & "")
                writer.Write(If(Not dbRead.IsDBNull(15), dbRead.Item(15), String.Empty) & "")
                writer.Write(If(Not dbRead.IsDBNull(16), dbRead.Item(16), String.Empty) & "")
                writer.WriteLine(If(Not dbRead.IsDBNull(17), dbRead.GetInt32(17).ToString, String.Empty))
                GetImportProgress().Value = intRow
                intRow += 1
            Loop
            AppHelpers.GetLogbookConnection().Close()
        End Using
        Catch
            ' By the time this runs, the Using block has already disposed the writer, so the file
            ' handle is released and the partial file can be deleted. The exception is then
            ' rethrown to the caller.
            If (IO.File.Exists(GetSaveDialog().FileName)) Then IO.File.Delete(GetSaveDialog().FileName)
            Throw
        Finally
            ' Finally runs after a normal finish and after the rethrow. Closing a connection that
            ' is already closed has no effect, so this is done without checking its state.
            AppHelpers.GetLogbookConnection().Close()
            AppHelpers.GetAirfieldsConnection().Close()
            ' The UI is restored here in every case: the button is enabled again, the cursor is
            ' reset, the status is cleared and the progress bar is hidden.
            GetButtonTab3().Enabled = True
            Me.Cursor = Cursors.Default
            GetStatusLabel().Text = String.Empty
            GetImportProgress().Visible = False
        End Try
    End Sub

End Class
