' Exports the logbook database to an Excel workbook through late-bound COM automation. The click
' handler starts Excel and reads its version to choose the save-dialog filters. It lets CreateXLS
' prepare the file at the chosen path, closes Excel, then reopens that file and fills its Flights,
' Simulator and Aircraft sheets from SQL Server Compact readers. Each flight row also looks up
' airport codes through a second command on SecureCon. A Finally block saves the workbook in a
' format picked from the Excel version and the chosen extension, releases the COM objects and
' restores the culture that was changed at the start.
Imports System.IO
#If Not PocketPC Then
Imports System.Runtime.InteropServices
#End If
Partial Public Class FrmImportExport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The evaluation notice is only a message box and does not stop the export. The limit itself
    ''' is applied later, inside the Flights and Simulator loops.
    ''' </summary>
    Private Sub ButExportXLS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButExportXLS.Click
        If RegistrationStatus < 2 Then MsgBox("The Evaluation Version of Swift-E-Logbook is Limited to 20 Export Entries" & vbCrLf & vbCrLf & "Purchase the Full version from www.logbookvendor.example for Unlimited Exports", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Evaluation Restriction")
        Dim xlApp As Object = Nothing
        Dim xlBook As Object = Nothing
        Dim xlSheet As Object = Nothing
        Dim xlVersion As Integer
        Dim iRow As Integer
        Try
            ' The culture is switched before any Excel call. Every exit path below, including the
            ' cancel branch and the Finally block, calls ResetCurrentCulture to undo it.
            SetNewCurrentCulture()
            xlApp = CreateObject("Excel.Application")
            xlBook = xlApp.Workbooks
            xlBook = xlApp.Workbooks.Add
            xlSheet = xlBook.Worksheets.Add
            Application.DoEvents()
            ' Reading the version is the last call in this Try, so any failure while starting
            ' Excel, adding the workbook or adding the sheet lands in the Catch. The version is
            ' kept because it later decides both the dialog filters and the save format.
            xlVersion = xlBook.Application.version
        Catch ex As Exception
            MsgBox("Excel 97 or later required", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")
            ResetCurrentCulture()
            xlApp = Nothing
            xlBook = Nothing
            xlSheet = Nothing
            GC.Collect()
            Exit Sub
        End Try
        SaveFD.InitialDirectory = loc
        SaveFD.FileName = ""
        ' Versions below 12 are offered only the .xls filter. Newer versions get the open-XML,
        ' macro-enabled, binary and legacy choices, and the chosen extension later maps to a
        ' FileFormat.
        If xlVersion < 12 Then
            SaveFD.DefaultExt = "xls"
            SaveFD.Filter = "Excel Workbook (*.xls)|*.xls|All Files (*.*)|*.*"
        Else
            SaveFD.DefaultExt = "xlsx"
            SaveFD.Filter = "Excel Workbook (*.xlsx)|*.xlsx|Excel Macro Enabled Workbook (*.xlsm)|*.xlsm|Excel 2000-2003 Workbook (*.xls)|*.xls|Excel Binary Workbook (*.xlsb)|*.xlsb|All Files (*.*)|*.*"
        End If
        SaveFD.OverwritePrompt = False
        ' On cancel, the objects are released in the order sheet, book, application and then
        ' GC.Collect runs, so that no COM reference keeps Excel alive after Quit.
        If SaveFD.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            xlBook.Close(SaveChanges:=False)
            xlApp.Quit()
            If Marshal.IsComObject(xlSheet) Then Marshal.ReleaseComObject(xlSheet)
            If Marshal.IsComObject(xlBook) Then Marshal.ReleaseComObject(xlBook)
            If Marshal.IsComObject(xlApp) Then Marshal.ReleaseComObject(xlApp)
            xlApp = Nothing
            xlBook = Nothing
            xlSheet = Nothing
            ResetCurrentCulture()
            GC.Collect()
            Exit Sub
        End If
        ' The button stays disabled for the whole export so a second click cannot start another
        ' Excel session. It is only re-enabled after the Finally block.
        ButExportXLS.Enabled = False
        ' The reopen below loads SaveFD.FileName and then selects the sheets Flights, Simulator
        ' and Aircraft by name. The file at that path must therefore exist and contain those
        ' sheets once CreateXLS returns.
        CreateXLS(SaveFD.FileName, xlVersion, xlApp, xlBook, xlSheet)
        xlBook.Close(SaveChanges:=False)
        xlApp.Quit()
        Me.Cursor = Cursors.WaitCursor
        PB1.Visible = True
        Try
            xlApp = CreateObject("Excel.Application")
            xlBook = xlApp.Workbooks
            xlBook = xlApp.Workbooks.Open(SaveFD.FileName)
            xlSheet = xlBook.Worksheets("Flights")
            ' The command is created by reflection from asm35 and held as Object. As a result,
            ' every member call on cmd1, dr1, cmd2 and dra1 is late-bound and resolved only at run
            ' time.
            Dim cmd1 As Object = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")
            Dim dr1 As Object
            cmd1.Connection = LogEntryCon
            cmd1.CommandText = "Select count(id) from log_entry"
            ' The connection is opened only for the count and closed again, so the reader below
            ' can open it freshly. The count plus 2 becomes the progress maximum because rows
            ' start at 2. For example, 5 flights give a maximum of 7, and the bar values run from
            ' 2 to 6.
            LogEntryCon.Open()
            PB1.Maximum = cmd1.ExecuteScalar + 2
            LabProgress.Text = "Writing Flights"
            LogEntryCon.Close()
            ' Every GetXxx index in the loop below depends on this column order: 5 is ATD, 6 is
            ' ATA, 26 is FromID and 27 is ToID. Inserting or moving a column shifts all of them.
            cmd1.commandText = "Select reg, p1, p2,[From],[To],[ATD],[ATA],dp1,dp1s, dp2,dd,np1,np1s,np2,nd,[IFR],[Other],TOday,TOnight,LAday,LAnight,Xctry,InstD,InstN,App,[Remarks],[FromID],[ToID] from log_entry order by ATD"

            Dim cmd2 As Object = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")
            cmd2.CommandText = "Select top (1) Ident,ICAO,IATA,FAA from AIRPORTS where [Ident] = @idt"
            cmd2.Connection = SecureCon
            cmd2.Parameters.Add("idt", SqlDbType.NVarChar, 15)
            SecureCon.Open()
            ' A failed Prepare is ignored, and the command still executes unprepared for each
            ' lookup.
            Try
                cmd2.prepare()
            Catch
            End Try
            ' Writing starts at row 2, so row 1 keeps whatever the reopened file already holds.
            iRow = 2
            Dim dra1 As Object
            LogEntryCon.Open()
            dr1 = cmd1.ExecuteReader
            Do While dr1.read
                xlSheet.Cells(iRow, 1).value = Format(dr1.GetDateTime(5), "long date")
                If Not dr1.Isdbnull(0) Then xlSheet.Cells(iRow, 2).value = dr1.GetString(0) & ""
                If Not dr1.Isdbnull(1) Then xlSheet.Cells(iRow, 3).value = dr1.GetString(1) & ""
                If Not dr1.Isdbnull(2) Then xlSheet.Cells(iRow, 4).value = dr1.GetString(2) & ""
                If Not dr1.Isdbnull(3) Then xlSheet.Cells(iRow, 5).value = dr1.GetString(3) & ""
                ' An empty departure ID skips the lookup, leaving columns 6 to 8 blank. When the
                ' ident matches, the ICAO, IATA and FAA codes fill those three cells, and each
                ' code is checked separately for null.
                If dr1.getstring(26) <> "" Then 'FromID
                    cmd2.Parameters("@idt").Value = dr1.getstring(26)
                    dra1 = cmd2.ExecuteReader
                    With dra1
                        If .Read() Then
                            If Not .IsDBNull(1) Then xlSheet.Cells(iRow, 6).value = .GetString(1)
                            If Not .IsDBNull(2) Then xlSheet.Cells(iRow, 7).value = .GetString(2)
                            If Not .IsDBNull(3) Then xlSheet.Cells(iRow, 8).value = .GetString(3)
                        End If
                    End With
                    ' The lookup reader is closed after every use because cmd2 runs again for the
                    ' arrival ID and for the next row.
                    dra1.Close()
                End If
                If Not dr1.Isdbnull(4) Then xlSheet.Cells(iRow, 9).value = dr1.GetString(4) & ""
                ' The arrival lookup mirrors the departure one and writes to columns 10 to 12.
                If dr1.getstring(27) <> "" Then 'ToID
                    cmd2.Parameters("@idt").Value = dr1.getstring(27)
                    dra1 = cmd2.ExecuteReader
                    With dra1
                        If .Read() Then
                            If Not .IsDBNull(1) Then xlSheet.Cells(iRow, 10).value = .GetString(1)
                            If Not .IsDBNull(2) Then xlSheet.Cells(iRow, 11).value = .GetString(2)
                            If Not .IsDBNull(3) Then xlSheet.Cells(iRow, 12).value = .GetString(3)
                        End If
                    End With
                    dra1.Close()
                End If

                ' The date in column 1 and the departure time in column 13 both come from ATD, so
                ' the row date is the departure date.
                xlSheet.Cells(iRow, 13).value = Format(dr1.GetDateTime(5), "HH:mm")
                xlSheet.Cells(iRow, 14).value = Format(dr1.GetDateTime(6), "HH:mm")
                ' These columns hold minute counts that MinToStr turns into display text. The
                ' Int16 columns 17 to 20 that follow are written as raw numbers.
                xlSheet.Cells(iRow, 15).value = MinToStr(dr1.GetInt32(7))
                xlSheet.Cells(iRow, 16).value = MinToStr(dr1.GetInt32(8))
                xlSheet.Cells(iRow, 17).value = MinToStr(dr1.GetInt32(9))
                xlSheet.Cells(iRow, 18).value = MinToStr(dr1.GetInt32(10))
                xlSheet.Cells(iRow, 19).value = MinToStr(dr1.GetInt32(11))
                xlSheet.Cells(iRow, 20).value = MinToStr(dr1.GetInt32(12))
                xlSheet.Cells(iRow, 21).value = MinToStr(dr1.GetInt32(13))
                xlSheet.Cells(iRow, 22).value = MinToStr(dr1.GetInt32(14))
                xlSheet.Cells(iRow, 23).value = MinToStr(dr1.GetInt32(15))
                xlSheet.Cells(iRow, 24).value = MinToStr(dr1.GetInt32(16))
                xlSheet.Cells(iRow, 25).value = dr1.GetInt16(17)
                xlSheet.Cells(iRow, 26).value = dr1.GetInt16(18)
                xlSheet.Cells(iRow, 27).value = dr1.GetInt16(19)
                xlSheet.Cells(iRow, 28).value = dr1.GetInt16(20)
                xlSheet.Cells(iRow, 29).value = MinToStr(dr1.GetInt32(21))
                xlSheet.Cells(iRow, 30).value = MinToStr(dr1.GetInt32(22))
                xlSheet.Cells(iRow, 31).value = MinToStr(dr1.GetInt32(23))
                If Not dr1.Isdbnull(24) Then xlSheet.Cells(iRow, 32).value = dr1.GetString(24) & ""
                If Not dr1.Isdbnull(25) Then xlSheet.Cells(iRow, 33).value = dr1.GetString(25) & ""
                PB1.Value = iRow
                iRow += 1
                ' The limit is checked after the increment. Once row 21 is written, iRow becomes
                ' 22 and the loop ends, so exactly 20 data rows (rows 2 to 21) are exported.
                If RegistrationStatus < 2 And iRow > 21 Then Exit Do
            Loop
            dr1 = Nothing
            LogEntryCon.Close()
            ' SecureCon is closed here because only the flight rows need airport lookups.
            SecureCon.close()

            ' cmd1 and LogEntryCon are reused for the Simulator sheet, following the same
            ' count-then-read pattern and the same 20-row evaluation limit.
            xlSheet = xlBook.Worksheets("Simulator")
            cmd1.CommandText = "Select count(id) from sim"
            LogEntryCon.Open()
            PB1.Maximum = cmd1.ExecuteScalar + 2
            LabProgress.Text = "Writing Simulator"
            LogEntryCon.Close()
            cmd1.CommandText = "Select SimDate, make, stime, practice, instructor, simpartner from Sim order by SimDate"
            iRow = 2
            LogEntryCon.Open()
            dr1 = cmd1.ExecuteReader
            Do While dr1.read
                xlSheet.Cells(iRow, 1).value = Format(dr1.GetDateTime(0), "long date")
                If Not dr1.Isdbnull(1) Then xlSheet.Cells(iRow, 2).value = dr1.GetString(1) & ""
                xlSheet.Cells(iRow, 3).value = MinToStr(dr1.GetInt32(2))
                If Not dr1.Isdbnull(3) Then xlSheet.Cells(iRow, 4).value = dr1.GetString(3) & ""
                If Not dr1.Isdbnull(4) Then xlSheet.Cells(iRow, 5).value = dr1.GetString(4) & ""
                If Not dr1.Isdbnull(5) Then xlSheet.Cells(iRow, 6).value = dr1.GetString(5) & ""
                PB1.Value = iRow
                iRow += 1
                If RegistrationStatus < 2 And iRow > 21 Then Exit Do
            Loop
            dr1 = Nothing
            LogEntryCon.Close()

            xlSheet = xlBook.Worksheets("Aircraft")
            ' The count and the select both skip aircraft whose make starts with '*', so the
            ' progress maximum matches the rows actually written. This loop has no evaluation
            ' limit.
            cmd1.CommandText = "Select count(registration) from aircraft where substring(make,1,1)<>'*'"
            LogEntryCon.Open()
            PB1.Maximum = cmd1.ExecuteScalar + 2
            LabProgress.Text = "Writing Aircraft"
            LogEntryCon.Close()
            cmd1.CommandText = "Select registration, make, EngNo, Category, [Class], [Use], Crew, MTOM, EngType, EngModel, EngSize, Prop, UC, WingNo, WingShape, WingPosn, Instruments, Press from aircraft where substring(make,1,1)<>'*' order by registration"
            iRow = 2
            LogEntryCon.Open()
            dr1 = cmd1.ExecuteReader
            Do While dr1.read
                If Not dr1.Isdbnull(0) Then xlSheet.Cells(iRow, 1).value = dr1.GetString(0) & ""
                If Not dr1.Isdbnull(1) Then xlSheet.Cells(iRow, 2).value = dr1.GetString(1) & ""
                xlSheet.Cells(iRow, 3).value = dr1.GetInt16(2)
                If Not dr1.Isdbnull(3) Then xlSheet.Cells(iRow, 4).value = dr1.GetString(3) & ""
                If Not dr1.Isdbnull(4) Then xlSheet.Cells(iRow, 5).value = dr1.GetString(4) & ""
                If Not dr1.Isdbnull(5) Then xlSheet.Cells(iRow, 6).value = dr1.GetString(5) & ""
                If Not dr1.Isdbnull(6) Then xlSheet.Cells(iRow, 7).value = dr1.GetString(6) & ""
                xlSheet.Cells(iRow, 8).value = dr1.GetInt32(7)
                If Not dr1.Isdbnull(8) Then xlSheet.Cells(iRow, 9).value = dr1.GetString(8) & ""
                If Not dr1.Isdbnull(9) Then xlSheet.Cells(iRow, 10).value = dr1.GetString(9) & ""
                If Not dr1.Isdbnull(10) Then xlSheet.Cells(iRow, 11).value = dr1.GetString(10) & ""
                If Not dr1.Isdbnull(11) Then xlSheet.Cells(iRow, 12).value = dr1.GetString(11) & ""
                If Not dr1.Isdbnull(12) Then xlSheet.Cells(iRow, 13).value = dr1.GetString(12) & ""
                If Not dr1.Isdbnull(13) Then xlSheet.Cells(iRow, 14).value = dr1.GetString(13) & ""
                If Not dr1.Isdbnull(14) Then xlSheet.Cells(iRow, 15).value = dr1.GetString(14) & ""
                If Not dr1.Isdbnull(15) Then xlSheet.Cells(iRow, 16).value = dr1.GetString(15) & ""
                If Not dr1.Isdbnull(16) Then xlSheet.Cells(iRow, 17).value = dr1.GetString(16) & ""
                xlSheet.Cells(iRow, 18).value = dr1.GetBoolean(17)
                PB1.Value = iRow
                iRow += 1
            Loop
            dr1 = Nothing
        Catch ex As Exception
            MsgBox("The export did not complete: " & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")
        Finally
            ' This block runs after either success or an error, so whatever rows were written are
            ' still saved.
            LogEntryCon.close()
            SecureCon.Close()
            Dim extension As String = ""
            Dim FileFormat As Long
            ' For versions below 12 the .xls extension is forced. For newer versions, extension
            ' stays empty and the type comes from FileFormat, chosen by the dialog's extension. An
            ' unknown extension falls back to the same value as .xls. For example,
            ' C:\Logs\book.xlsm gives FileFormat 52, and SaveAs receives C:\Logs\book.
            If xlVersion < 12 Then
                extension = ".xls"
                FileFormat = -4143 'xlWorkbookNormal
            Else
                Select Case Path.GetExtension(SaveFD.FileName)
                    Case ".xls"
                        FileFormat = 56 'xlExcel8
                    Case ".xlsx"
                        FileFormat = 51 'xlOpenXMLWorkbook
                    Case ".xlsm"
                        FileFormat = 52 'xlOpenXMLWorkbookMacroEnabled
                    Case ".xlsb"
                        FileFormat = 50 'xlExcel12
                    Case Else
                        FileFormat = 56 'xlExcel8
                End Select
            End If
            With xlBook
                .SaveAs(Path.GetDirectoryName(SaveFD.FileName) & "\" & Path.GetFileNameWithoutExtension(SaveFD.FileName) & extension, FileFormat:=FileFormat)
                .Close(SaveChanges:=False)
            End With

            ' Quit comes before the references are released, and the same release order as the
            ' cancel path is used so that the Excel process can end.
            xlApp.Quit()
            If Marshal.IsComObject(xlSheet) Then Marshal.ReleaseComObject(xlSheet)
            If Marshal.IsComObject(xlBook) Then Marshal.ReleaseComObject(xlBook)
            If Marshal.IsComObject(xlApp) Then Marshal.ReleaseComObject(xlApp)
            xlApp = Nothing
            xlBook = Nothing
            xlSheet = Nothing
            ResetCurrentCulture()
            GC.Collect()
        End Try
        ' These resets run only after the Finally block has completed, restoring the button,
        ' cursor, label and progress bar for the next export.
        ButExportXLS.Enabled = True
        Me.Cursor = Cursors.Default
        LabProgress.Text = ""
        PB1.Visible = False
    End Sub
End Class
