' Imports a logbook file chosen by the user into three database tables, one sheet at a time. The
' picked file is copied to a temporary name, loaded as a workbook into a DataSet, and the copy is
' deleted. Each stage clears an in-memory DataSet, saves it through its adapter, adds one new row
' per sheet row, then saves again; it reads and writes the data set through a Get/Set pair. The
' stages run in order (flights, aircraft models, aircraft), with the progress bar and status label
' tracking each one. After the dialog closes, whether it was cancelled or the import failed, the
' form opens an ImportForm, starts its import and closes itself.
Imports System.IO

Partial Public NotInheritable Class DataExportForm
    Inherits Form

    ''' <summary>
    ''' Runs synchronously on the UI thread, so the Refresh calls let the label and progress bar
    ''' repaint between stages.
    ''' </summary>
    Private Sub OnImportClick(ByVal as_Sender As System.Object, ByVal by_Args As System.EventArgs) Handles ButtonTab7.Click

        GetOpenDialog().InitialDirectory = _initialDirectory
        GetOpenDialog().Filter = "LogTen File |*.*"
        ' Any result other than Cancel continues the import.
        If GetOpenDialog().ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            GetImportProgress().Visible = True
            Cursor = Cursors.WaitCursor
            ' Blocks a second click while the import runs; it is re-enabled after the Try, on
            ' success, failure or cancel.
            GetButtonTab7().Enabled = False
            Refresh()
            Try


                Dim li_Flights As Long

                Dim ldr_Row As DataRow

                Dim ldt_Flights As DataTable
                Dim ldt_Aircraft As DataTable
                Dim lds_Main As DataSet
                Dim lds_Archive As DataSet
                Dim lds_Backup As DataSet
                Dim ldt_MT As DataTable

                Dim ls_ShortDBFilename As String = Path.GetRandomFileName
                Dim li_AcNo As Integer
                Dim lds_Data As DataSet

                Dim ldt_Departure As DateTime
                Dim ldt_Arrival As DateTime
                Dim ldt_Block As DateTime
                Dim lbo_Found As Boolean

                Dim ls_Extension As String = Path.GetExtension(GetOpenDialog().FileName)

                ls_ShortDBFilename = Path.GetFileNameWithoutExtension(ls_ShortDBFilename) & ls_Extension
                ' Overwrites any file of the same name; the loader reads this copy, not the user's
                ' original.
                File.Copy(GetOpenDialog().FileName, ls_ShortDBFilename, True)
                lds_Data = AppHelpers.LoadDataSetFromWorkbook(ls_ShortDBFilename)
                ' A failed delete is ignored, so a locked copy cannot abort the import, but the
                ' file may then remain on disk.
                Try
                    File.Delete(ls_ShortDBFilename)
                Catch
                End Try

                ' DataTableCollection returns Nothing for a missing sheet name; the first member
                ' access on it then throws and lands in the Catch below.
                ldt_Flights = lds_Data.Tables("Flights")
                GetRecordsGrid().DataSource = ldt_Flights
                ' MainAdapter is declared As Object, so these members are bound at run time, and
                ' a missing member throws MissingMemberException.
                MainAdapter.LogBookDB.CommandTimeout = AppHelpers.GetLogbookConnection()
                MainAdapter.LogBookCommand.Truncate = "LogTrendFlights"
                ' Clear drops every row and its pending changes, so the rows added below are the
                ' only changes the next Update sends.
                GetMainDataSet().Clear()

                ' The data set is read through the getter, saved and stored back, so the form
                ' holds the instance the adapter just updated.
                lds_Main = GetMainDataSet()
                MainAdapter.Update(lds_Main, "LogTrendFlights")
                SetMainDataSet(lds_Main)

                ' The loop sets Value to the row index, so with 50 rows the bar ends at 49; an
                ' empty sheet gives Maximum 0 and the loop does not run.
                GetImportProgress().Maximum = ldt_Flights.Rows.Count
                GetStatusLabel().Text = "Flights"
                GetStatusLabel().Refresh()

                Dim li_UseTimes As Integer
                For li_Flights = 0 To ldt_Flights.Rows.Count - 1

                    ldr_Row = GetMainDataSet().Tables("LogTrendFlights").NewRow
                    ' A DBNull or unparseable date throws here and ends the whole import.
                    ldt_Departure = CDate(ldt_Flights.Rows(li_Flights)("Departure Date"))
                    ' Concatenating String.Empty turns a DBNull cell into empty text rather than
                    ' storing a null.
                    ldr_Row.Item("Date") = ldt_Flights.Rows(li_Flights)("Flight Aircraft ID") & String.Empty
                    ldr_Row.Item("Ident") = ldt_Flights.Rows(li_Flights)("Flight From") & String.Empty
                    ldr_Row.Item("Arrival") = ldt_Flights.Rows(li_Flights)("Flight To") & String.Empty
                    ldr_Row.Item("Approach") = ldt_Flights.Rows(li_Flights)("Flight Approach ID") & String.Empty
                    ldr_Row.Item("FullRegistration") = ldt_Flights.Rows(li_Flights)("Ldg Sim Night") & String.Empty
                    ldr_Row.Item("Comment") = ldt_Flights.Rows(li_Flights)("Flight Comment") & String.Empty
                    ' Source times are fractions of a day; multiplying by 1440 gives minutes, so
                    ' 0.0625 becomes 90.
                    ldr_Row.Item("AirTime") = Val(ldt_Flights.Rows(li_Flights)("Airborne")) * 1440
                    ldr_Row.Item("Night") = Val(ldt_Flights.Rows(li_Flights)("Total Time")) * 1440
                    ldr_Row.Item("Duty") = Val(ldt_Flights.Rows(li_Flights)("Total Instrument")) * 1440
                    ldr_Row.Item("REGUServices") = Val(ldt_Flights.Rows(li_Flights)("Total Multi-Engine")) * 1440
                    ldr_Row.Item("Rest") = Val(ldt_Flights.Rows(li_Flights)("Night")) * 1440
                    ldr_Row.Item("SNGL") = Val(ldt_Flights.Rows(li_Flights)("Total Single Engine")) * 1440
                    ldr_Row.Item("IRE") = Val(ldt_Flights.Rows(li_Flights)("Night T/O")) * 1440
                    ldr_Row.Item("MELT") = Val(ldt_Flights.Rows(li_Flights)("Crosscounts")) * 1440
                    ldr_Row.Item("TotalFlight1") = Val(ldt_Flights.Rows(li_Flights)("TotalFlight1")) * 1440
                    ldr_Row.Item("BlockTime") = Val(ldt_Flights.Rows(li_Flights)("Block")) * 1440
                    ' The scheduled clock times are added to midnight of the departure date: 0.375
                    ' of a day is 540 minutes, giving 09:00.
                    ldt_Block = ldt_Departure.Date.AddMinutes(Val(ldt_Flights.Rows(li_Flights)("SDep")) * 1440)
                    ldt_Arrival = ldt_Departure.Date.AddMinutes(Val(ldt_Flights.Rows(li_Flights)("SArr")) * 1440)
                    ' An arrival earlier than the departure is taken as crossing midnight; 22:30
                    ' out and 01:30 in moves the arrival to the next day, three hours later.
                    If ldt_Arrival < ldt_Block Then ldt_Arrival = ldt_Arrival.AddDays(1)
                    ldr_Row.Item("OUT") = ldt_Block
                    ldr_Row.Item("IN") = ldt_Arrival
                    ' Appending String.Empty before Val makes a DBNull cell parse as 0.
                    ldr_Row.Item("PIC") = Val(ldt_Flights.Rows(li_Flights)("PIC") & String.Empty)
                    ldr_Row.Item("SIC") = Val(ldt_Flights.Rows(li_Flights)("SIC") & String.Empty)
                    ldr_Row.Item("TotalPIC") = Val(ldt_Flights.Rows(li_Flights)("Total PIC") & String.Empty)
                    ldr_Row.Item("TotalSIC") = Val(ldt_Flights.Rows(li_Flights)("Total SIC") & String.Empty)
                    ldr_Row.Item("SECPilotTT") = AppHelpers.ParseHoursMinutes(ldt_Flights.Rows(li_Flights)("User 2") & String.Empty)
                    ldr_Row.Item("Position") = AppHelpers.ParseHoursMinutes(ldt_Flights.Rows(li_Flights)("Total Time") & String.Empty)
                    ldr_Row.Item("Flying") = AppHelpers.ParseHoursMinutes(ldt_Flights.Rows(li_Flights)("User 1") & String.Empty)
                    ldr_Row.Item("Crew") = ldt_Flights.Rows(li_Flights)("Date Entered") & String.Empty
                    ldr_Row.Item("LdgDay") = ComposeAddressKey(ldt_Flights.Rows(li_Flights)("ApproachType") & String.Empty, ldt_Flights.Rows(li_Flights)("ApproachQualifier") & String.Empty, ldt_Flights.Rows(li_Flights)("ApproachRunway") & String.Empty, ldt_Flights.Rows(li_Flights)("Flight Approach ID") & String.Empty) & String.Empty
                    ldr_Row.Item("TakeOffDay") = ComposeAddressKey(ldt_Flights.Rows(li_Flights)("Ldg Flight Day") & String.Empty, ldt_Flights.Rows(li_Flights)("Ldg Flight Night") & String.Empty, ldt_Flights.Rows(li_Flights)("Ldg To Night") & String.Empty, ldt_Flights.Rows(li_Flights)("Ldg Sim Night") & String.Empty) & String.Empty
                    ' Replaces the Approach value set above; when the ID is empty the parts are
                    ' joined with dots, so "ILS", "Z", "27" and an empty ID give "ILS.Z.27.".
                    If ldt_Flights.Rows(li_Flights)("Flight Approach ID") & String.Empty = String.Empty Then
                        ldr_Row.Item("Approach") = ldt_Flights.Rows(li_Flights)("ApproachType") & "." & ldt_Flights.Rows(li_Flights)("ApproachQualifier") & "." & ldt_Flights.Rows(li_Flights)("ApproachRunway") & "." & ldt_Flights.Rows(li_Flights)("Flight Approach ID")
                    Else
                        ldr_Row.Item("Approach") = ldt_Flights.Rows(li_Flights)("Flight Approach ID")
                    End If
                    ' Replaces FullRegistration from above in the same way, joining the four
                    ' landing fields with dots when the last one is empty.
                    If ldt_Flights.Rows(li_Flights)("Ldg Sim Night") & String.Empty = String.Empty Then
                        ldr_Row.Item("FullRegistration") = ldt_Flights.Rows(li_Flights)("Ldg Flight Day") & "." & ldt_Flights.Rows(li_Flights)("Ldg Flight Night") & "." & ldt_Flights.Rows(li_Flights)("Ldg To Night") & "." & ldt_Flights.Rows(li_Flights)("Ldg Sim Night")
                    Else
                        ldr_Row.Item("FullRegistration") = ldt_Flights.Rows(li_Flights)("Ldg Sim Night")
                    End If
                    ' Rows added here are in the Added state and are written by the Update after
                    ' the loop.
                    GetMainDataSet().Tables("LogTrendFlights").Rows.Add(ldr_Row)
                    GetImportProgress().Value = li_Flights
                Next

                lds_Main = GetMainDataSet()
                MainAdapter.Update(lds_Main, "LogTrendFlights")
                SetMainDataSet(lds_Main)

                ' Second stage: the AircraftName sheet fills LogTrendData through the archive
                ' adapter; unlike the other two stages, no Truncate value is set first.
                ldt_MT = lds_Data.Tables("AircraftName")
                ArchiveAdapter.LogTrendDB.CommandTimeout = AppHelpers.GetLogbookConnection()
                GetArchiveDataSet().Clear()

                lds_Archive = GetArchiveDataSet()
                ArchiveAdapter.Update(lds_Archive, "LogTrendData")
                SetArchiveDataSet(lds_Archive)

                GetImportProgress().Maximum = ldt_MT.Rows.Count
                GetImportProgress().Value = 0
                GetStatusLabel().Text = "Aircraft Models"
                GetStatusLabel().Refresh()
                For li_Flights = 0 To ldt_MT.Rows.Count - 1

                    ldr_Row = GetArchiveDataSet().Tables("LogTrendData").NewRow
                    ldt_Departure = CDate(ldt_MT.Rows(li_Flights)("Departure Date"))
                    ' The date is stored as text in year-month-day form, which does not depend on
                    ' the current culture.
                    ldr_Row.Item("fromDate") = Format(ldt_Departure, "yyyy-MM-dd")
                    ldr_Row.Item("Name") = ldt_MT.Rows(li_Flights)("Aircraft Model Name") & String.Empty
                    ldr_Row.Item("weight") = Val(ldt_MT.Rows(li_Flights)("TotalFlight")) * 1440
                    ldr_Row.Item("model") = ldt_MT.Rows(li_Flights)("Aircraft Name") & String.Empty
                    ldr_Row.Item("Flight Flight Number") = ldt_MT.Rows(li_Flights)("Flight Flight Number") & String.Empty
                    ldr_Row.Item("Flight Aircraft Type") = ldt_MT.Rows(li_Flights)("Flight Aircraft Type") & String.Empty

                    GetArchiveDataSet().Tables("LogTrendData").Rows.Add(ldr_Row)
                    GetImportProgress().Value = li_Flights
                Next

                lds_Archive = GetArchiveDataSet()
                ArchiveAdapter.Update(lds_Archive, "LogTrendData")
                SetArchiveDataSet(lds_Archive)

                ' Third stage: the Aircraft sheet fills LogTrendCrew, keeping one row per aircraft
                ' ID.
                ldt_Aircraft = lds_Data.Tables("Aircraft")
                BackupAdapter.LogCrewDB.CommandTimeout = AppHelpers.GetLogbookConnection()
                BackupAdapter.LogCrewCommand.Truncate = "LogTrendCrew"
                GetBackupDataSet().Clear()

                lds_Backup = GetBackupDataSet()
                BackupAdapter.Update(lds_Backup, "LogTrendCrew")
                SetBackupDataSet(lds_Backup)

                GetImportProgress().Maximum = ldt_Aircraft.Rows.Count
                GetImportProgress().Value = 0
                GetStatusLabel().Text = "Aircrafts"
                GetStatusLabel().Refresh()


                ' Each sheet row is checked against the rows already in LogTrendCrew; since the
                ' table was cleared, only rows added earlier in this loop match, so the first row
                ' for an ID wins and later ones are skipped.
                For li_Flights = 0 To ldt_Aircraft.Rows.Count - 1
                    lbo_Found = False
                    For li_AcNo = 0 To GetBackupDataSet().Tables("LogTrendCrew").Rows.Count - 1
                        ' The check is a linear scan, so n sheet rows cost up to about n²/2
                        ' comparisons.
                        If GetBackupDataSet().Tables("LogTrendCrew").Rows(li_AcNo)("FlightAircraftID") & String.Empty = ldt_Aircraft.Rows(li_Flights)("Flight Aircraft ID") & String.Empty Then
                            lbo_Found = True
                            Exit For
                        End If
                    Next
                    If lbo_Found = False Then
                        ldr_Row = GetBackupDataSet().Tables("LogTrendCrew").NewRow
                        ldr_Row.Item("FlightAircraftID") = ldt_Aircraft.Rows(li_Flights)("Flight Aircraft ID") & String.Empty
                        ldr_Row.Item("Name") = ldt_Aircraft.Rows(li_Flights)("Crew Crew Name") & String.Empty
                        ' CInt rounds half to even (2.5 becomes 2, 3.5 becomes 4) and throws
                        ' OverflowException outside the Integer range.
                        li_UseTimes = CInt(Val(ldt_Aircraft.Rows(li_Flights)("Use Times (Airframe)")))
                        ldr_Row.Item("UseTimesAirframe") = li_UseTimes
                        ldr_Row.Item("Aircraft Aircraft ID") = ldt_Aircraft.Rows(li_Flights)("Aircraft Aircraft ID") & String.Empty
                        ldr_Row.Item("Aircraft Aircraft Type") = ldt_Aircraft.Rows(li_Flights)("Aircraft Aircraft Type") & String.Empty
                        ldr_Row.Item("User Text") = ldt_Aircraft.Rows(li_Flights)("User Text") & String.Empty
                        ldr_Row.Item("Date Entered") = ldt_Aircraft.Rows(li_Flights)("Date Entered") & String.Empty
                        ' Stored as the number Val reads from the start of the text, 0 when none
                        ' is found.
                        ldr_Row.Item("User Comment") = Val(ldt_Aircraft.Rows(li_Flights)("User Comment"))
                        ldr_Row.Item("Modification") = ldt_Aircraft.Rows(li_Flights)("Modification") & String.Empty
                        ldr_Row.Item("AircraftField1") = ldt_Aircraft.Rows(li_Flights)("Aircraft Field 1") & String.Empty
                        ldr_Row.Item("AircraftField2") = ldt_Aircraft.Rows(li_Flights)("Aircraft Field 2") & String.Empty
                        ldr_Row.Item("AircraftField3") = ldt_Aircraft.Rows(li_Flights)("Aircraft Field 3") & String.Empty
                        ldr_Row.Item("AircraftField4") = ldt_Aircraft.Rows(li_Flights)("Aircraft Field 4") & String.Empty
                        ldr_Row.Item("AircraftField5") = ldt_Aircraft.Rows(li_Flights)("Aircraft Field 5") & String.Empty
                        ldr_Row.Item("AircraftField6") = ldt_Aircraft.Rows(li_Flights)("Aircraft Field 6") & String.Empty
                        ldr_Row.Item("AircraftField7") = ldt_Aircraft.Rows(li_Flights)("Aircraft Field 7") & String.Empty
                        ldr_Row.Item("AircraftField8") = ldt_Aircraft.Rows(li_Flights)("Aircraft Field 8") & String.Empty
                        ' Unlike the fields above, the raw value is assigned, so a DBNull stays
                        ' null instead of becoming empty text.
                        ldr_Row.Item("AircraftField9") = ldt_Aircraft.Rows(li_Flights)("Aircraft Field 9")

                        GetBackupDataSet().Tables("LogTrendCrew").Rows.Add(ldr_Row)
                    End If
                    ' The bar advances for skipped duplicates as well as added rows.
                    GetImportProgress().Value = li_Flights
                Next

                lds_Backup = GetBackupDataSet()
                BackupAdapter.Update(lds_Backup, "LogTrendCrew")
                SetBackupDataSet(lds_Backup)

            Catch ex As Exception

                ' Stages whose Update already ran stay saved; only the failing stage and the
                ' stages after it are left undone.
                MessageBox.Show("Import of LogTrend failed." & Environment.NewLine & ex.ToString, "Import failed", MessageBoxButtons.OK)

            End Try

        End If

        ' Runs after both a cancelled dialog and a finished or failed import.
        GetButtonTab7().Enabled = True
        Cursor = Cursors.Default
        GetImportProgress().Visible = False
        ' Control passes to a new ImportForm: this form hides, PerformClick raises that form's
        ' import button Click at once, and this form then closes.
        Dim lb_Trend As New ImportForm
        lb_Trend.Show()
        Hide()
        lb_Trend.GetImportButton().PerformClick()
        Close()

    End Sub

End Class
