' Moves the logbook between its database and three file formats (comma-delimited text, XML and
' Excel workbooks), and writes blank templates in the first two. Every format passes through one
' in-memory DataSet whose tables and columns come from the sections array. NewBook builds the
' empty shape; ReadBook fills it from the database for export; ReadDelimited, ReadXML and ReadXLS
' fill it from a file; WriteBook adds its rows to the database. Each button handler asks for a
' file first and then hands the work to RunJob. WriteBook relies on the adapters, commands and
' command builders that Load creates.
Imports System.Data.OleDb
Imports System.IO
Imports System.Windows.Forms
Partial Public Class FrmImportExport
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' A minimized or maximized form records RestoreBounds, so the next Load puts the window back
    ''' where its normal state sat.
    ''' </summary>
    Private Sub FrmImportExport_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Me.WindowState = FormWindowState.Normal Then
            My.Settings.ImportExportLocation = Me.Location
        Else
            My.Settings.ImportExportLocation = Me.RestoreBounds.Location
        End If
        My.Settings.Save()
    End Sub

    Private Sub FrmImportExport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = My.Settings.ImportExportLocation
        ' loc ends up as the folder that holds the book file; both file dialogs open there.
        loc = My.Settings.Book
        Dim f As New System.IO.FileInfo(loc)
        loc = f.DirectoryName

        ' Every adapter, command and builder is created by type name through asm35 and used
        ' late-bound.
        SQLceDAbook = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeDataAdapter")
        SQLceDasim = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeDataAdapter")
        SQLceDAaircraft = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeDataAdapter")
        OleDbSelectCommand3 = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")
        sqlbuilder3 = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommandBuilder")
        OleDbSelectCommand1 = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")
        sqlbuilder1 = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommandBuilder")
        OleDbSelectCommand2 = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")
        sqlbuilder2 = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommandBuilder")
        ' These instances replace the three commands created a few lines above, and they are the
        ' ones given texts and adapters below.
        OleDbSelectCommand1 = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")
        OleDbSelectCommand2 = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")
        OleDbSelectCommand3 = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")


        ' The command builders derive their INSERT commands from these select texts, so WriteBook
        ' can only store columns named here.
        With OleDbSelectCommand1
            .CommandText = "SELECT App, ata, atd, dd, dp1, dp1s, dp2, [from], FromID, ID, IFR, InstD, " & _
            "InstN, LAday, LAnight, nd, np1, np1s, np2, other, p1,  p2, reg, remarks, [to], " & _
            "TOday, ToID, TOnight, Xctry FROM log_entry ORDER BY atd"

        End With
        SQLceDAbook.SelectCommand = OleDbSelectCommand1

        With OleDbSelectCommand2
            .CommandText = "SELECT ID, make, stime, practice, SimDate, Instructor, SimPartner FROM sim"
        End With
        SQLceDasim.SelectCommand = OleDbSelectCommand2

        With OleDbSelectCommand3
            .CommandText = "SELECT Category, Class, Crew, EngModel, EngNo, EngSize, EngType, Instruments, " & _
            "make, MTOM, Press, Prop, registration, UC, Use, WingNo, WingPosn, WingShape " & _
             "FROM aircraft"
        End With
        SQLceDAaircraft.SelectCommand = OleDbSelectCommand3


        ' With a builder attached, each adapter's Update can insert the rows WriteBook adds; the
        ' commands get their connection in WriteBook, not here.
        sqlbuilder1.DataAdapter = SQLceDAbook
        sqlbuilder2.DataAdapter = SQLceDasim
        sqlbuilder3.DataAdapter = SQLceDAaircraft
    End Sub
    
    ' A workbook with the Flights, Simulator and Aircraft sheets and their headers: AppHelpers.ExportWorkbook.
    Private Sub CreateXLS(ByVal fileName As String, ByVal version As Integer, ByVal xlApp As Object, ByVal xlBook As Object, ByVal xlSheet As Object)
        ExportWorkbook(fileName, version, xlApp, xlBook, xlSheet)
    End Sub
    ' The columns of the Flights, Simulator and Aircraft sections, in the order ButExportXLS_Click
    ' writes the sheets' columns; the delimited and XML files and the workbook share them.
    Private ReadOnly sections()() As String = {
        New String() {"Flights", "Date", "reg", "p1", "p2", "from", "FromICAO", "FromIATA", "FromFAA", "to", "ToICAO", "ToIATA", "ToFAA", "atd", "ata",
                      "dp1", "dp1s", "dp2", "dd", "np1", "np1s", "np2", "nd", "IFR", "other", "TOday", "TOnight", "LAday", "LAnight", "Xctry", "InstD", "InstN", "App", "remarks"},
        New String() {"Simulator", "SimDate", "make", "stime", "practice", "Instructor", "SimPartner"},
        New String() {"Aircraft", "registration", "make", "EngNo", "Category", "Class", "Use", "Crew", "MTOM", "EngType", "EngModel", "EngSize", "Prop", "UC",
                      "WingNo", "WingShape", "WingPosn", "Instruments", "Press"}}

    ''' <summary>An empty book: one table of text columns for each section.</summary>
    Private Function NewBook() As DataSet
        ' The first entry of each section names the table and the rest become untyped (String)
        ' columns, so the Simulator table gets six columns, SimDate to SimPartner.
        Dim book As New DataSet("Logbook")
        For Each section() As String In sections
            Dim table As DataTable = book.Tables.Add(section(0))
            For i As Integer = 1 To section.Length - 1
                table.Columns.Add(section(i))
            Next
        Next
        Return book
    End Function

    ''' <summary>
    ''' The logbook as ButExportXLS_Click writes it: flights with the codes of their airfields,
    ''' simulator sessions and aircraft whose make does not start with '*'. Evaluation copies give at
    ''' most 20 flights and 20 sessions.
    ''' </summary>
    Private Function ReadBook() As DataSet
        Dim book As DataSet = NewBook()
        ' One adapter serves every query; its SelectCommand switches between cmd1 on the logbook
        ' connection and cmd2 on the airports connection.
        Dim da As Object = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeDataAdapter")
        Dim cmd1 As Object = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")
        Dim cmd2 As Object = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")
        cmd1.Connection = LogEntryCon
        cmd2.Connection = SecureCon
        cmd2.CommandText = "Select top (1) Ident,ICAO,IATA,FAA from AIRPORTS where [Ident] = @idt"
        cmd2.Parameters.Add("@idt", SqlDbType.NVarChar, 15)
        Dim rows As New DataSet
        da.SelectCommand = cmd1
        cmd1.CommandText = "Select reg, p1, p2,[From],[To],[ATD],[ATA],dp1,dp1s, dp2,dd,np1,np1s,np2,nd,[IFR],[Other],TOday,TOnight,LAday,LAnight,Xctry,InstD,InstN,App,[Remarks],[FromID],[ToID] from log_entry order by ATD"
        da.Fill(rows, "log_entry")
        For Each r As DataRow In rows.Tables("log_entry").Rows
            ' When RegistrationStatus is below 2, the check runs before each add, so the table
            ' stops at exactly 20 rows.
            If RegistrationStatus() < 2 And book.Tables("Flights").Rows.Count >= 20 Then Exit For
            Dim f As DataRow = book.Tables("Flights").NewRow
            ' The departure's date and time go to separate columns; WriteBook joins them again and
            ' reads this text with CDate under the culture RunJob sets.
            f("Date") = Format(r("ATD"), "long date")
            For Each col As String In New String() {"reg", "p1", "p2", "from", "to", "App", "remarks"}
                ' Appending "" turns a DBNull value into an empty string.
                f(col) = r(col) & ""
            Next
            ' The airfields' ICAO, IATA and FAA codes, looked up by ident.
            For Each side As String In New String() {"From", "To"}
                ' Each flight can cost two airport queries. An empty ident, or one with no
                ' AIRPORTS row, leaves that side's three code columns unset.
                If r(side & "ID") & "" <> "" Then
                    cmd2.Parameters("@idt").Value = r(side & "ID")
                    da.SelectCommand = cmd2
                    Dim afld As New DataTable
                    da.Fill(afld)
                    If afld.Rows.Count > 0 Then
                        f(side & "ICAO") = afld.Rows(0)("ICAO") & ""
                        f(side & "IATA") = afld.Rows(0)("IATA") & ""
                        f(side & "FAA") = afld.Rows(0)("FAA") & ""
                    End If
                End If
            Next
            f("atd") = Format(r("ATD"), "HH:mm")
            f("ata") = Format(r("ATA"), "HH:mm")
            ' MinToStr writes the minute totals as text, which StrToMin reads back on import.
            For Each col As String In New String() {"dp1", "dp1s", "dp2", "dd", "np1", "np1s", "np2", "nd", "IFR", "other", "Xctry", "InstD", "InstN"}
                f(col) = MinToStr(r(col))
            Next
            For Each col As String In New String() {"TOday", "TOnight", "LAday", "LAnight"}
                ' Val turns an empty or null count into 0.
                f(col) = Val(r(col) & "")
            Next
            book.Tables("Flights").Rows.Add(f)
        Next
        ' The airport loop left cmd2 on the adapter, so cmd1 must be put back before the next
        ' fill.
        da.SelectCommand = cmd1
        cmd1.CommandText = "Select SimDate, make, stime, practice, instructor, simpartner from Sim order by SimDate"
        da.Fill(rows, "sim")
        For Each r As DataRow In rows.Tables("sim").Rows
            If RegistrationStatus() < 2 And book.Tables("Simulator").Rows.Count >= 20 Then Exit For
            ' Values are passed by position in the Simulator section's column order.
            book.Tables("Simulator").Rows.Add(Format(r("SimDate"), "long date"), r("make") & "", MinToStr(r("stime")), r("practice") & "", r("instructor") & "", r("simpartner") & "")
        Next
        ' The selected columns follow the Aircraft section's order, so ItemArray can be copied by
        ' position. Makes starting with '*' are skipped, and aircraft have no evaluation cap.
        cmd1.CommandText = "Select registration, make, EngNo, Category, [Class], [Use], Crew, MTOM, EngType, EngModel, EngSize, Prop, UC, WingNo, WingShape, WingPosn, Instruments, Press from aircraft where substring(make,1,1)<>'*' order by registration"
        da.Fill(rows, "aircraft")
        For Each r As DataRow In rows.Tables("aircraft").Rows
            book.Tables("Aircraft").Rows.Add(Array.ConvertAll(r.ItemArray, Function(v) v & ""))
        Next
        Return book
    End Function

    ''' <summary>
    ''' Adds the flights, simulator sessions and new aircraft of a book to the logbook through the
    ''' adapters that Load builds. The airfields are found by their ICAO, IATA or FAA code.
    ''' </summary>
    Private Sub WriteBook(ByVal book As DataSet)
        ' Fill opens and closes these connections itself, and Update does the same.
        OleDbSelectCommand1.Connection = LogEntryCon
        OleDbSelectCommand2.Connection = LogEntryCon
        OleDbSelectCommand3.Connection = LogEntryCon
        ' The tables are cleared and refilled, so filled rows are unchanged; Update then sends
        ' only the rows this method adds.
        DsLog_Entry.Clear()
        DSsim.Clear()
        DSaircraft.Clear()
        SQLceDAbook.Fill(DsLog_Entry, "log_entry")
        SQLceDasim.Fill(DSsim, "sim")
        SQLceDAaircraft.Fill(DSaircraft, "aircraft")
        ' The extra 1 leaves the bar one step short of its maximum. For 3 flights, 1 session and 2
        ' aircraft, Maximum is 7 and the bar ends at 6.
        PB1.Maximum = book.Tables("Flights").Rows.Count + book.Tables("Simulator").Rows.Count + book.Tables("Aircraft").Rows.Count + 1
        PB1.Value = 0
        For Each f As DataRow In book.Tables("Flights").Rows
            Dim r As DataRow = DsLog_Entry.Tables("log_entry").NewRow
            For Each col As String In New String() {"reg", "p1", "p2", "from", "to", "App", "remarks"}
                r(col) = f(col) & ""
            Next
            ' An airfield with no matching code gets an empty ident.
            r("FromID") = MatchAirfield(f("FromICAO") & "", f("FromIATA") & "", f("FromFAA") & "")
            r("ToID") = MatchAirfield(f("ToICAO") & "", f("ToIATA") & "", f("ToFAA") & "")
            Dim day As Date = CDate(f("Date"))
            ' TimeSpan.Parse reads the "HH:mm" text, so "14:30" on the flight's date gives 14:30
            ' on that day.
            r("atd") = day + TimeSpan.Parse(f("atd") & "")
            r("ata") = day + TimeSpan.Parse(f("ata") & "")
            ' An arrival before the departure is on the next day.
            If r("ata") < r("atd") Then r("ata") = CDate(r("ata")).AddDays(1)
            For Each col As String In New String() {"dp1", "dp1s", "dp2", "dd", "np1", "np1s", "np2", "nd", "IFR", "other", "Xctry", "InstD", "InstN"}
                r(col) = StrToMin(f(col) & "")
            Next
            For Each col As String In New String() {"TOday", "TOnight", "LAday", "LAnight"}
                r(col) = Val(f(col) & "")
            Next
            DsLog_Entry.Tables("log_entry").Rows.Add(r)
            PB1.Value += 1
        Next
        For Each s As DataRow In book.Tables("Simulator").Rows
            ' Arguments follow the sim select's column order (ID, make, stime, practice, SimDate,
            ' Instructor, SimPartner); Nothing for ID lets that column take its default.
            DSsim.Tables("sim").Rows.Add(Nothing, s("make") & "", StrToMin(s("stime") & ""), s("practice") & "", CDate(s("SimDate")), s("Instructor") & "", s("SimPartner") & "")
            PB1.Value += 1
        Next
        For Each a As DataRow In book.Tables("Aircraft").Rows
            ' The registration's quotes are doubled for the filter expression. Rows added earlier
            ' in this loop count too, so a registration repeated in the file is added once.
            If DSaircraft.Tables("aircraft").Select("registration = '" & Replace(a("registration") & "", "'", "''") & "'").Length = 0 Then
                Dim r As DataRow = DSaircraft.Tables("aircraft").NewRow
                ' An empty value stays empty (NULL) in the typed columns (EngNo, MTOM, Press).
                For Each col As DataColumn In book.Tables("Aircraft").Columns
                    ' Book columns are copied onto the aircraft columns with the same names.
                    If a(col) & "" <> "" Then r(col.ColumnName) = a(col)
                Next
                DSaircraft.Tables("aircraft").Rows.Add(r)
            End If
            PB1.Value += 1
        Next
        ' Flights, sessions and aircraft are saved in that order, each through its own adapter.
        SQLceDAbook.Update(DsLog_Entry, "log_entry")
        SQLceDasim.Update(DSsim, "sim")
        SQLceDAaircraft.Update(DSaircraft, "aircraft")
    End Sub

    ' The ident of the airfield with one of these codes, or "" when none has.
    Private Function MatchAirfield(ByVal icao As String, ByVal iata As String, ByVal faa As String) As String
        ' Each code gets its own query, and the connection is opened and closed around it.
        ocs.Connection = SecureCon
        ' Codes are tried in the order ICAO, IATA, FAA, and the first match wins. An empty ICAO
        ' code with a non-empty IATA code goes straight to the IATA query.
        For Each code() As String In New String()() {New String() {"ICAO", icao}, New String() {"IATA", iata}, New String() {"FAA", faa}}
            If code(1) <> "" Then
                ' The column name comes only from the fixed list above; the code itself goes in as
                ' a parameter.
                ocs.CommandText = "SELECT Ident FROM AIRPORTS WHERE " & code(0) & " = @code"
                ocs.Parameters.Clear()
                ocs.Parameters.AddWithValue("@code", code(1))
                SecureCon.Open()
                Dim ident As Object = ocs.ExecuteScalar()
                SecureCon.Close()
                ' ExecuteScalar gives Nothing when no row matches, and then the next code is
                ' tried.
                If ident IsNot Nothing AndAlso Not IsDBNull(ident) Then Return ident
            End If
        Next
        Return ""
    End Function

    ' Hours and minutes as MinToStr writes them, e.g. "1:15", back to minutes.
    Private Function StrToMin(ByVal text As String) As Integer
        Dim parts() As String = text.Split(":"c)
        ' Text without a colon, including an empty cell, counts as 0 minutes.
        If parts.Length < 2 Then Return 0
        ' Appending "1" to the hours keeps the sign even for a zero hour. "-0:30" gives Val("-01")
        ' = -1 and 0*60+30 = 30, so -30; "1:15" gives 1 and 60+15, so 75. Any part after a second
        ' colon is ignored.
        Return Math.Sign(Val(parts(0) & "1")) * (Math.Abs(CInt(Val(parts(0)))) * 60 + CInt(Val(parts(1))))
    End Function

    ''' <summary>Asks for the file to write. False when the user cancels.</summary>
    Private Function AskSaveFile(ByVal ext As String, ByVal filter As String) As Boolean
        SaveFD.InitialDirectory = loc
        ' Clearing the name keeps the previous choice out of the new dialog.
        SaveFD.FileName = ""
        SaveFD.DefaultExt = ext
        SaveFD.Filter = filter & "|All Files (*.*)|*.*"
        SaveFD.OverwritePrompt = True
        ' Any result other than Cancel counts as a chosen file.
        Return SaveFD.ShowDialog <> DialogResult.Cancel
    End Function

    ''' <summary>
    ''' Works like AskSaveFile, but with the open dialog and no overwrite prompt.
    ''' </summary>
    Private Function AskOpenFile(ByVal ext As String, ByVal filter As String) As Boolean
        OpenFD.InitialDirectory = loc
        OpenFD.FileName = ""
        OpenFD.DefaultExt = ext
        OpenFD.Filter = filter & "|All Files (*.*)|*.*"
        Return OpenFD.ShowDialog <> DialogResult.Cancel
    End Function

    ''' <summary>A book as comma-delimited text: each section's name, its column names, then its rows.</summary>
    Private Sub WriteDelimited(ByVal book As DataSet, ByVal file As String)
        ' The StreamWriter replaces any existing file rather than appending to it.
        Using sw As New StreamWriter(file)
            For Each table As DataTable In book.Tables
                sw.WriteLine(table.TableName)
                sw.WriteLine(String.Join(",", table.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName)))
                For Each row As DataRow In table.Rows
                    ' Every value is quoted, and quotes inside it are doubled: He said "hi"
                    ' becomes "He said ""hi""". Null values are written as "".
                    sw.WriteLine(String.Join(",", row.ItemArray.Select(Function(v) """" & Replace(v & "", """", """""") & """")))
                Next
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Reads the layout WriteDelimited writes back into a new book; lines before the first section
    ''' name are skipped.
    ''' </summary>
    Private Function ReadDelimited(ByVal file As String) As DataSet
        Dim book As DataSet = NewBook()
        Dim table As DataTable = Nothing
        Using parser As New FileIO.TextFieldParser(file)
            parser.SetDelimiters(",")
            parser.HasFieldsEnclosedInQuotes = True
            Do Until parser.EndOfData
                Dim fields() As String = parser.ReadFields()
                If fields Is Nothing Then Continue Do
                ' A line with a single field naming a section switches the target table.
                If fields.Length = 1 AndAlso book.Tables.Contains(fields(0)) Then
                    table = book.Tables(fields(0))
                ElseIf table IsNot Nothing AndAlso fields(0) <> table.Columns(0).ColumnName Then
                    ' Rows are cut or padded to the table's width, so a 4-field Simulator row gets
                    ' two empty trailing values.
                    ReDim Preserve fields(table.Columns.Count - 1)
                    table.Rows.Add(fields)
                End If
            Loop
        End Using
        Return book
    End Function

    Private Function ReadXML(ByVal file As String) As DataSet
        Dim book As DataSet = NewBook()
        ' Starting from NewBook gives the tables their columns. IgnoreSchema skips any inline
        ' schema, including the one the XML export writes, and drops data that does not fit these
        ' tables.
        book.ReadXml(file, XmlReadMode.IgnoreSchema)
        Return book
    End Function

    ''' <summary>The Flights, Simulator and Aircraft sheets of a workbook, from row 2 to the first empty row.</summary>
    Private Function ReadXLS(ByVal file As String) As DataSet
        Dim book As DataSet = NewBook()
        ' Excel is started through COM automation, so an installed Excel is needed.
        Dim xlApp As Object = CreateObject("Excel.Application")
        Dim xlBook As Object = xlApp.Workbooks.Open(file)
        Try
            For Each table As DataTable In book.Tables
                ' A workbook without a sheet of this name throws, and RunJob reports the error.
                Dim xlSheet As Object = xlBook.Worksheets(table.TableName)
                Dim iRow As Integer = 2
                ' Row 1 holds the headers. Reading stops at the first row whose column A is empty,
                ' so a gap ends a sheet early.
                Do While xlSheet.Cells(iRow, 1).value & "" <> ""
                    Dim values(table.Columns.Count - 1) As Object
                    For c As Integer = 0 To values.Length - 1
                        ' Cells are taken by position, column A being the table's first column.
                        values(c) = xlSheet.Cells(iRow, c + 1).value & ""
                    Next
                    table.Rows.Add(values)
                    iRow += 1
                Loop
            Next
        Finally
            ' The workbook is closed without saving and Excel is quit even when reading fails.
            xlBook.Close(SaveChanges:=False)
            xlApp.Quit()
        End Try
        Return book
    End Function

    ''' <summary>Runs an export or import with the wait cursor and the culture that the XLS export uses.</summary>
    Private Sub RunJob(ByVal button As Button, ByVal job As Action)
        ' Disabling the button keeps the same job from being started again while it runs.
        button.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        PB1.Visible = True
        Try
            ' Dates and times are written and parsed under this same culture, which the finally
            ' block restores.
            SetNewCurrentCulture()
            job()
            LabProgress.Text = "Done"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")
            LabProgress.Text = ""
        Finally
            ResetCurrentCulture()
            ' An error can leave a connection open, so both are closed here.
            If LogEntryCon.State = ConnectionState.Open Then LogEntryCon.Close()
            If SecureCon.State = ConnectionState.Open Then SecureCon.Close()
            Me.Cursor = Cursors.Default
            PB1.Visible = False
            button.Enabled = True
        End Try
    End Sub

    Private Sub EvaluationNotice()
        ' This only warns before an export; ReadBook applies the 20-row cap itself.
        If RegistrationStatus() < 2 Then MsgBox("The Evaluation Version is Limited to 20 Export Entries", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Evaluation Restriction")
    End Sub

    Private Sub ButBlankDelim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButBlankDelim.Click
        If Not AskSaveFile("csv", "Delimited Text (*.csv)|*.csv") Then Exit Sub
        ' An empty book gives only the section names and their header lines, a template for
        ' ReadDelimited.
        RunJob(ButBlankDelim, Sub() WriteDelimited(NewBook(), SaveFD.FileName))
    End Sub

    Private Sub ButBlankXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButBlankXML.Click
        If Not AskSaveFile("xml", "XML File (*.xml)|*.xml") Then Exit Sub
        ' The schema written here is ignored by ReadXML on import.
        RunJob(ButBlankXML, Sub() NewBook().WriteXml(SaveFD.FileName, XmlWriteMode.WriteSchema))
    End Sub

    Private Sub ButExDelim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButExDelim.Click
        EvaluationNotice()
        If Not AskSaveFile("csv", "Delimited Text (*.csv)|*.csv") Then Exit Sub
        RunJob(ButExDelim, Sub() WriteDelimited(ReadBook(), SaveFD.FileName))
    End Sub

    Private Sub ButExXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButExXML.Click
        EvaluationNotice()
        If Not AskSaveFile("xml", "XML File (*.xml)|*.xml") Then Exit Sub
        RunJob(ButExXML, Sub() ReadBook().WriteXml(SaveFD.FileName, XmlWriteMode.WriteSchema))
    End Sub

    Private Sub ButIMdelim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButIMdelim.Click
        If Not AskOpenFile("csv", "Delimited Text (*.csv)|*.csv") Then Exit Sub
        ' Imports have no evaluation cap; every row the file yields goes to WriteBook.
        RunJob(ButIMdelim, Sub() WriteBook(ReadDelimited(OpenFD.FileName)))
    End Sub

    Private Sub ButimXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButimXML.Click
        If Not AskOpenFile("xml", "XML File (*.xml)|*.xml") Then Exit Sub
        RunJob(ButimXML, Sub() WriteBook(ReadXML(OpenFD.FileName)))
    End Sub

    Private Sub ButImportXLS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButImportXLS.Click
        If Not AskOpenFile("xlsx", "Excel Workbook (*.xlsx;*.xls)|*.xlsx;*.xls") Then Exit Sub
        ' ReadXLS expects the Flights, Simulator and Aircraft sheets with headers in row 1.
        RunJob(ButImportXLS, Sub() WriteBook(ReadXLS(OpenFD.FileName)))
    End Sub
End Class
