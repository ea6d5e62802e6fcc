' Prepares a print run when PrintDocument1 starts printing. It copies the logbook file to a
' temporary path and points the logbook connection at the copy. For each aircraft in use, it then
' writes into the copy's Printing table the first non-empty value among four configured flight
' fields of that aircraft's newest flight. Next it reads duplex support and the section settings,
' sums configured flight columns into _runningTotals, and loads a data set and a floor-divided
' page count for each enabled section. Finally it resets the page and row counters and builds the
' fonts, brushes, margins and _printCommand.
Imports System.IO
Imports System.Drawing.Printing

Partial Public NotInheritable Class MainForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Errors up to the outer Catch are shown in a message box, and the section setup after it
    ''' still runs. Failures after that point are not caught here and propagate out of the
    ''' BeginPrint handler.
    ''' </summary>
    Private Sub PrintReportPages(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        Dim i As Integer
        Dim fieldOrder() As String
        Dim count As Integer
        Dim fieldIndex As Integer
        Dim summaryReader As Object
        Dim connectionString As String
        Dim aircraftIds() As String
        Dim formula As String
        Dim firstValues() As String
        Dim sqlCommand As Object
        Dim charIndex As Integer
        Dim currentReader As Object
        Dim cellText As String
        Dim fromDate As Date
        Dim reader As Object
        Dim firstValue, cellValue As String
        Dim firstRow, aircraftReader As Object
        Dim toDate As Date
        Dim flightCount As Integer
        Dim result As String
        Dim summaryColumn As Integer
        Try
            Me.Cursor = Cursors.WaitCursor
            ' The logbook connection is repointed at this copy below, so the DELETE and INSERT on
            ' Printing change only the copy and never the user's book.
            _tempFilePath = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
            File.Copy(SettingsAccess.Settings.Book, _tempFilePath, True)
            connectionString = CStr(AppHelpers.GetLogbookConnection().ConnectionString)
            ' The text up to and including "Source=" is kept, the old path is replaced by the temp
            ' copy, and everything from "mode=" onward is kept. For example, "Data
            ' Source=old;mode=x;" becomes "Data Source=<temp path>;mode=x;Mode=ReadWrite;".
            Dim sourceIndex = connectionString.IndexOf("Source=")
            Dim modeIndex = connectionString.IndexOf("mode=")
            Dim prefix As String = connectionString.Substring(0, sourceIndex + "Source=".Length)
            Dim suffix As String = connectionString.Substring(modeIndex)
            connectionString = prefix + _tempFilePath + ";" + suffix + "Mode=ReadWrite;"
            AppHelpers.GetLogbookConnection().ConnectionString = connectionString
            _workCommand.CommandType = CommandType.Text
            _workCommand.Connection = AppHelpers.GetLogbookConnection()
            ' Collects the MFD of every aircraft marked in use, in descending MFD order. The same
            ' order is used later when building the Printing rows.
            _workCommand.CommandText = "SELECT MFD FROM Aircraft WHERE (acInUse<>0) ORDER BY MFD Desc"
            aircraftIds = Nothing
            count = 0
            Try
                Try
                    If AppHelpers.GetLogbookConnection().State <> ConnectionState.Open Then
                        AppHelpers.GetLogbookConnection().Open()
                    End If
                    aircraftReader = _workCommand.ExecuteReader
                    While aircraftReader.Read
                        ' The array grows by one slot per row, so count ends equal to the number
                        ' of rows read. If there are no rows, aircraftIds stays Nothing.
                        ReDim Preserve aircraftIds(count)
                        aircraftIds(count) = aircraftReader.Item(0)
                        count += 1
                    End While
                Catch ex As Exception
                    MessageBox.Show(ex.ToString, String.Empty, MessageBoxButtons.OK)
                End Try
            Finally
                ' Closes the connection even when the read failed and the error was only shown.
                AppHelpers.GetLogbookConnection().Close()
            End Try
            ReDim fieldOrder(3)
            fieldOrder(0) = SettingsAccess.Settings.pAirfield_Order1
            fieldOrder(1) = SettingsAccess.Settings.pAirfield_Order2
            fieldOrder(2) = SettingsAccess.Settings.pAirfield_Order3
            fieldOrder(3) = SettingsAccess.Settings.pAirfield_Order4
            ' Maps the "Date" choice to the real column name. If none of the four settings is
            ' "Date", IndexOf returns -1, the assignment throws, and the outer Catch reports it.
            fieldOrder(Array.IndexOf(fieldOrder, "Date")) = "Flight_Date"
            ' The four configured columns come back in setting order, newest flight first, so the
            ' single Read below sees only the latest flight of the aircraft.
            LoadedInstanceD.CommandText = "SELECT " & fieldOrder(0) & "," & fieldOrder(1) & "," & fieldOrder(2) & "," & fieldOrder(3) & " FROM Flights INNER JOIN Aircraft ON Flights.Flight_Aircraft = Aircraft.MFD WHERE (Aircraft.MFD =?) ORDER BY Flights.Flight_Date Desc"
            LoadedInstanceD.Connection = AppHelpers.GetAirfieldsConnection()
            LoadedInstanceD.Parameters.Clear()
            LoadedInstanceD.Parameters.Add("pMFD", SqlDbType.NVarChar, 15)
            LoadedInstanceD.Parameters("pMFD").Size = 15
            System.Windows.Forms.Application.DoEvents()
            Try
                If AppHelpers.GetAirfieldsConnection().State <> ConnectionState.Open Then
                    AppHelpers.GetAirfieldsConnection().Open()
                End If
                LoadedInstanceD.ExecuteNonQuery()
            Catch ex As Exception
            End Try
            ' Turns count into the last valid index. With no aircraft it becomes -1, so
            ' firstValues is an empty array and all three loops below skip, so the Nothing
            ' aircraftIds is never indexed.
            count -= 1
            ReDim firstValues(count)
            For i = 0 To count
                LoadedInstanceD.Parameters("pMFD").Value = aircraftIds(i)
                If AppHelpers.GetAirfieldsConnection().State <> ConnectionState.Open Then
                    AppHelpers.GetAirfieldsConnection().Open()
                End If
                reader = LoadedInstanceD.ExecuteReader
                currentReader = reader
                firstValue = String.Empty
                fieldIndex = 0
                ' An aircraft with no flights skips the column scan, and its firstValue stays
                ' empty.
                If Not currentReader.Read() Then fieldIndex = 4
                While fieldIndex <= 3
                    If Not currentReader.IsDBNull(fieldIndex) Then
                        cellText = CStr(currentReader.Item(fieldIndex).ToString)
                        If cellText.Length > 0 Then
                            ' A Time value counts only with more than two characters. With the
                            ' order Time, Date, for example, a Time of "0" is passed over and the
                            ' date is taken.
                            If fieldOrder(fieldIndex) = "Time" Then
                                If cellText.Length > 2 Then
                                    firstValue = cellText
                                    Exit While
                                End If
                            Else
                                firstValue = cellText
                                Exit While
                            End If
                        End If
                    End If
                    fieldIndex += 1
                End While
                currentReader = Nothing
                ' The reader is closed before the next iteration runs ExecuteReader again on the
                ' same connection.
                reader.Close()
                firstValues(i) = firstValue
            Next
            AppHelpers.GetAirfieldsConnection().Close()
            LoadedInstanceD.Parameters.Clear()
            reader = Nothing
            AppHelpers.GetLogbookConnection().Close()

            ' Both parameters are created here once and reused by the INSERT loop, which changes
            ' only CommandText.
            _workCommand.CommandText = "DELETE FROM Printing WHERE Printing_Aircraft=?"
            _workCommand.Connection = AppHelpers.GetLogbookConnection()
            _workCommand.Parameters.Clear()
            _workCommand.Parameters.Add("@Printing_Aircraft", SqlDbType.NVarChar, 20)
            _workCommand.Parameters("@Printing_Aircraft").Size = 20
            _workCommand.Parameters.Add("@Printing_MFD", SqlDbType.NVarChar, 15)
            _workCommand.Parameters("@Printing_MFD").Size = 15
            Try
                _workCommand.ExecuteNonQuery()
            Catch ex As Exception
            End Try
            If AppHelpers.GetLogbookConnection().State <> ConnectionState.Open Then
                AppHelpers.GetLogbookConnection().Open()
            End If
            ' All deletes run before any insert. If each delete were paired with its insert, a
            ' later aircraft with the same first value would delete the row just inserted for an
            ' earlier one.
            For i = 0 To count
                Try
                    If firstValues(i) <> String.Empty Then
                        _workCommand.Parameters("@Printing_Aircraft").Value = firstValues(i)
                        _workCommand.Parameters("@Printing_MFD").Value = aircraftIds(i)
                        _workCommand.ExecuteNonQuery()
                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.ToString, String.Empty, MessageBoxButtons.OK)
                End Try
            Next

            ' Insert failures are ignored without a message, unlike the delete loop above.
            _workCommand.CommandText = "INSERT INTO Printing(Printing_Aircraft,Printing_MFD) VALUES(?,?)"
            For i = 0 To count
                Try
                    If firstValues(i) <> String.Empty Then
                        _workCommand.Parameters("@Printing_Aircraft").Value = firstValues(i)
                        _workCommand.Parameters("@Printing_MFD").Value = aircraftIds(i)
                        _workCommand.ExecuteNonQuery()
                    End If
                Catch ex As Exception
                End Try
            Next
            AppHelpers.GetLogbookConnection().Close()
        Catch ex As Exception
            MessageBox.Show(ex.ToString, String.Empty, MessageBoxButtons.OK)
        Finally
            Me.Cursor = Cursors.Default
        End Try
        ' Runs after the outer Try, so section setup continues even when the Printing table step
        ' failed.
        AppHelpers.HalfPageCount = 0
        _canDuplex = PrintDocument1.PrinterSettings.CanDuplex
        Me.Cursor = Cursors.WaitCursor
        If _canDuplex Then
            PrintDocument1.PrinterSettings.Duplex = Printing.Duplex.Horizontal
            ' HalfPageCount is 0 for a simplex printer and -1 when the printer can duplex.
            AppHelpers.HalfPageCount = -1
        End If
        _workCommand.CommandType = CommandType.Text
        _workCommand.Connection = AppHelpers.GetLogbookConnection()

        LoadedInstanceM.CommandType = CommandType.Text
        LoadedInstanceM.Connection = AppHelpers.GetLogbookConnection()

        _printCoverPage = SettingsAccess.Settings.PfrontCover
        _printFlights = SettingsAccess.Settings.Pflights
        _printBackCover = SettingsAccess.Settings.PrearCover
        _printProfilePages = SettingsAccess.Settings.Ppersonal
        _printTotalsPages = SettingsAccess.Settings.Pprevious
        _printRemindersPages = SettingsAccess.Settings.Pexpiry
        _printAircraftTotalsPages = SettingsAccess.Settings.Psummary
        _printLocationPages = SettingsAccess.Settings.Pairports
        _printCodePages = SettingsAccess.Settings.Paircraft
        If _printFlights = True Then
            fromDate = SettingsAccess.Settings.PfromDate
            toDate = SettingsAccess.Settings.ptoDate
            ' The flight count sizes the total arrays, and the summary loop below adds into
            ' _runningTotals.
            sqlCommand = AppHelpers.HostAssembly.CreateInstance("System.Data.SqlClient.SqlCommand")
            sqlCommand.Connection = AppHelpers.GetStylesConnection()
            sqlCommand.CommandText = "SELECT COUNT(*) FROM Flights WHERE Flight_Date>= @FilterValue"
            sqlCommand.Parameters.Clear()
            sqlCommand.Parameters.AddWithValue("@FilterValue", AppHelpers.FilterValue)
            If AppHelpers.GetStylesConnection().State = ConnectionState.Closed Then
                AppHelpers.GetStylesConnection().Open()
            End If
            flightCount = sqlCommand.ExecuteScalar
            AppHelpers.GetStylesConnection().Close()
            ' ReDim takes an upper bound, so 120 flights give 121 slots, indexes 0 to 120.
            ReDim _pageTotals(flightCount)
            ReDim _runningTotals(flightCount)
            _workCommand.CommandText = "RAZE_Summary"
            _workCommand.Parameters.Clear()
            _workCommand.Parameters.AddWithValue("Min_Date", fromDate)
            _flightsData.Clear()
            FlightsAdapter.Fill(_flightsData)
            sqlCommand.CommandText = "SELECT Flight_No,Flight_Aircraft,Flight_Date,Flight_Day,Flight_From,Flight_To,Flight_night,IDd From Flights WHERE Flight_Date = @FilterValue"
            cellValue = String.Empty
            Dim columnCodes, placeholder As String
            Dim columnNames() As String
            ' The field _logbookRow is the loop counter here. It ends one past the last row, which
            ' is why it is reset to 0 afterwards.
            For _logbookRow = 0 To _flightsData.Tables(0).Rows.Count - 1
                If AppHelpers.GetStylesConnection().State = ConnectionState.Closed Then
                    AppHelpers.GetStylesConnection().Open()
                End If
                summaryReader = sqlCommand.ExecuteReader()
                While summaryReader.Read
                    ' Field 4 is the target slot in _runningTotals. Rows with 0 or less are
                    ' skipped. A slot above flightCount would throw outside any Try.
                    If summaryReader.Item(4) > 0 Then
                        columnCodes = summaryReader.Item(8)
                        ' Field 6 is a "|"-separated list of flight column names. The length of
                        ' field 8 decides how many of them are read.
                        columnNames = summaryReader.Item(6).Split("|")
                        If Not summaryReader.IsDBNull(5) Then
                            formula = summaryReader.Item(5)
                        Else
                            formula = String.Empty
                        End If

                        For charIndex = 1 To columnCodes.Length
                            ' Appending String.Empty turns a DBNull cell into an empty string, so
                            ' Replace and Val get text.
                            cellValue = _flightsData.Tables(0).Rows(_logbookRow)(columnNames(charIndex - 1)) & String.Empty
                            If formula.Length <> 0 Then
                                ' Format gives two digits, so the first column replaces "<01" and
                                ' the twelfth replaces "<12". For example, "<01+<02" with values
                                ' 1.5 and 0.5 becomes "1.5+0.5".
                                placeholder = "<" & Format(charIndex, "00")
                                formula = formula.Replace(placeholder, cellValue)
                            End If
                        Next
                        If formula.Length <> 0 Then
                            result = Convert.ToString(JSUtil.Util.Eval(formula), System.Globalization.CultureInfo.InvariantCulture)
                        Else
                            ' Without a formula, the result is the value of the last column read
                            ' in the loop.
                            result = cellValue
                        End If
                        summaryColumn = summaryReader.Item(4)
                        ' Val only accepts a period as the decimal separator. The
                        ' invariant-culture conversion above keeps 2.5 from being written as "2,5"
                        ' and summed as 2.
                        If summaryColumn > 0 Then _runningTotals(summaryColumn) += Val(result)
                    End If
                End While
                summaryReader = Nothing
                AppHelpers.GetStylesConnection().Close()
            Next

            _workCommand.CommandText = "RAZE_Summary"
            _workCommand.Parameters.Clear()
            _workCommand.Parameters.AddWithValue("Min_Date", fromDate)
            _workCommand.Parameters.AddWithValue("Max_Date", toDate)

            _flightsData.Clear()
            FlightsAdapter.Fill(_flightsData)

            LoadedInstanceAE.CommandType = CommandType.Text
            LoadedInstanceAE.Connection = AppHelpers.GetLogbookConnection()
            LoadedInstanceAE.CommandText = "SELECT Flight_No,Flight_Aircraft,Flight_Date,Flight_Day,Flight_From,Flight_To,Flight_night,IDd From Flights WHERE Flight_Date=? ORDER BY Flight_Date"
            LoadedInstanceAE.Parameters.Clear()
            LoadedInstanceAE.Parameters.Add("?", SqlDbType.Int)
            If AppHelpers.GetLogbookConnection().State = ConnectionState.Closed Then
                AppHelpers.GetLogbookConnection().Open()
            End If
            Try
                LoadedInstanceAE.ExecuteNonQuery()
            Catch ex As Exception
            End Try
            AppHelpers.GetLogbookConnection().Close()
        End If

        ' Page printing starts again from the first flight row.
        _logbookRow = 0
        If _printTotalsPages = True Then
            PreviousPilotsCommand.CommandText = "SELECT * FROM PreviousPilots"
            PreviousPilotsCommand.CommandType = CommandType.Text
            PreviousPilotsCommand.Connection = AppHelpers.GetLogbookConnection()
            _totalsData.Clear()
            PreviousPilotsAdapter.Fill(_totalsData)
            _previousCount = _totalsData.Tables(0).Rows.Count
            ' Int rounds down, so 45 rows give 2, 44 give 2, and 21 give 0. Totals pages use 22
            ' rows per unit of this count.
            _totalsPageCount = Int(_previousCount / 22)
            _totalsPage = 0
        End If

        If _printRemindersPages = True Then
            LoadedInstanceJ.CommandText = "SELECT * FROM ExpiryNotice"
            LoadedInstanceJ.CommandType = CommandType.Text
            LoadedInstanceJ.Connection = AppHelpers.GetLogbookConnection()
            _expiryReminders.Clear()
            LoadedInstanceW.Fill(_expiryReminders)
            _expiryCount = _expiryReminders.Tables(0).Rows.Count
            ' Reminder pages use 44 rows per unit, so 100 reminders give Int(2.27) = 2.
            _expiryPages = Int(_expiryCount / 44)
            _remindersPage = 0
        End If

        If _printAircraftTotalsPages = True Then
            SummaryCommand.CommandText = "SELECT * FROM Flights WHERE Flight_From='N/A'"
            SummaryCommand.CommandType = CommandType.Text
            SummaryCommand.Connection = AppHelpers.GetLogbookConnection()
            _summaryData.Clear()
            SummaryAdapter.Fill(_summaryData)
            _summaryCount = _summaryData.Tables(0).Rows.Count
            ' Aircraft summary rows are the flights whose Flight_From is 'N/A', counted at 22 per
            ' unit.
            _summaryPages = Int(_summaryCount / 22)
            _aircraftTotalsPage = 0
        End If

        If _printLocationPages = True Then
            AirportsCommand.CommandText = "SELECT * FROM Airports_Aircraft"
            AirportsCommand.CommandType = CommandType.Text
            AirportsCommand.Connection = AppHelpers.GetLogbookConnection()
            _airportsData.Clear()
            LoadedInstanceO.SelectCommand = AirportsCommand
            LoadedInstanceO.Fill(_airportsData)
            LoadedInstanceD.CommandText = "SELECT * FROM Aircraft WHERE MFD=?"
            LoadedInstanceD.Connection = AppHelpers.GetAirfieldsConnection()
            LoadedInstanceD.Parameters.Clear()
            LoadedInstanceD.Parameters.Add("pMFD", SqlDbType.NVarChar, 15)
            LoadedInstanceD.Parameters("pMFD").Size = 15
            Try
                LoadedInstanceD.ExecuteNonQuery()
            Catch ex As Exception
            End Try
            _airportCount = _airportsData.Tables(0).Rows.Count
            ' Location pages use 44 rows per unit, the same as reminders.
            _airportPages = Int(_airportCount / 44)
            _locationPage = 0
        End If

        If _printCodePages = True Then
            ' TOP 66 caps the rows at 66, so _aircraftPages below can only be 0, or 1 when exactly
            ' 66 aircraft are returned.
            AircraftCommand.CommandText = "Select Top 66 * FROM Aircraft Where MFD >= '!'"
            AircraftCommand.CommandType = CommandType.Text
            AircraftCommand.Connection = AppHelpers.GetLogbookConnection()
            _aircraftData.Clear()
            AircraftAdapter.Fill(_aircraftData)
            _aircraftCount = _aircraftData.Tables(0).Rows.Count
            _aircraftPages = Int(_aircraftCount / 66)
            _codePage = 0
        End If

        PrintingCommand.CommandText = "DELETE FROM Printing WHERE Not Printing_Case=0"
        PrintingCommand.CommandType = CommandType.Text
        PrintingCommand.Connection = AppHelpers.GetLogbookConnection()
        _printingData.Clear()
        PrintingAdapter.Fill(_printingData)

        ' Both list page and row positions restart at zero for every print run.
        _firstListPage = 0 : _secondListPage = 0 : _secondListRow = 0 : _firstListRow = 0
        If _printingData.Tables(0).Rows.Count > 0 Then
            firstRow = _printingData.Tables(0).Rows(0)
            ' AndAlso keeps Length from being read on a DBNull value. A null or empty first value
            ' names the job "Printing File".
            PrintDocument1.DocumentName = If(Not IsDBNull(firstRow.Item("Printing_Aircraft")) AndAlso firstRow.Item("Printing_Aircraft").Length > 0, firstRow.Item("Printing_Aircraft").ToString, "Printing File")
        End If

        ' Each margin setting is multiplied by 3.973 and stored as a whole number. A setting of 10
        ' gives 39.73, which is stored as 40.
        PrintDocument1.DefaultPageSettings.Margins.Left = SettingsAccess.Settings.PMarginLeft * 3.973
        PrintDocument1.DefaultPageSettings.Margins.Right = SettingsAccess.Settings.PMarginRight * 3.973
        PrintDocument1.DefaultPageSettings.Margins.Top = SettingsAccess.Settings.PMarginTop * 3.973
        PrintDocument1.DefaultPageSettings.Margins.Bottom = SettingsAccess.Settings.PMarginBottom * 3.973
        Me.Cursor = Cursors.Default

        ' The page counter starts at -1, one below the first page number.
        _pageCounter = -1
        _invertColors = SettingsAccess.Settings.PrinterBW
        _printerPause = SettingsAccess.Settings.PrinterPause
        ' The command is created by name from the host assembly. Only "@?" gets a value here,
        ' FilterValue. "@0" is added with its size but no value.
        _printCommand = AppHelpers.HostAssembly.CreateInstance("System.Data.SqlClient.SqlCommand")
        _printCommand.Connection = AppHelpers.GetStylesConnection()
        _printCommand.Parameters.Clear()
        _printCommand.Parameters.Add("@?", SqlDbType.NVarChar, 15)
        _printCommand.Parameters("@?").Size = 15
        _printCommand.Parameters("@?").Value = AppHelpers.FilterValue
        _printCommand.Parameters.Add("@0", SqlDbType.NVarChar, 10)
        _printCommand.Parameters("@0").Size = 10
        _textFont = AppHelpers.DisplayFont
        ' The bold value font is derived from the same display font as the plain text font.
        _valueFont = New System.Drawing.Font(AppHelpers.DisplayFont, FontStyle.Bold)
        _textBrush = New SolidBrush(Color.Black)
        _lightBandBrush = New SolidBrush(AppHelpers.PrimaryColor)
        _darkBandBrush = New SolidBrush(AppHelpers.SecondaryColor)
        _borderPen = New Pen(Color.Black)
        ' The black-and-white printer setting replaces the red accent with black.
        If _invertColors = True Then _accentColor = Color.Black Else _accentColor = Color.Red
        ' Decodes the stored Base64 signature setting into an image for the printed pages.
        _signatureImage = AppHelpers.Base64ToImage(SettingsAccess.Settings.Signature)
        PrintDocument1.DefaultPageSettings.Margins.Left = SettingsAccess.Settings.PMarginLeft * 3.973
        PrintDocument1.DefaultPageSettings.Margins.Right = SettingsAccess.Settings.PMarginRight * 3.973
        PrintDocument1.DefaultPageSettings.Margins.Top = SettingsAccess.Settings.PMarginTop * 3.973
        PrintDocument1.DefaultPageSettings.Margins.Bottom = SettingsAccess.Settings.PMarginBottom * 3.973
        ' The display connection stays open after this method returns, for _printCommand, which
        ' is bound to it.
        If AppHelpers.GetStylesConnection().State = ConnectionState.Closed Then
            AppHelpers.GetStylesConnection().Open()
        End If
    End Sub

End Class
