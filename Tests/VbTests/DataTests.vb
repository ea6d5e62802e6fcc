Imports System.IO
Imports NetLogbook
Imports Xunit

''' <summary>
''' Logbook data through the program's provider (logbookMod.asm35, the data library beside the
''' exe), late-bound as the screens call it, on databases made from the shipped schema.
''' </summary>
Public Class DataTests

    ''' <summary>Points con at a new database file made from a shipped schema, through the provider's command.</summary>
    Private Shared Sub NewDatabase(ByVal schema As String, ByVal con As Object, Optional ByVal prefix As String = "Data Source=", Optional ByVal suffix As String = "")
        Dim file As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        IO.File.WriteAllBytes(file, New Byte() {})
        con.ConnectionString = prefix & file & suffix
        Dim cmd As Object = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")
        cmd.Connection = con
        cmd.CommandText = IO.File.ReadAllText(FamilyBTests.SchemaFile(schema))
        con.Open()
        cmd.ExecuteNonQuery()
        con.Close()
    End Sub

    <Fact>
    Public Sub FlightSavedThroughLogEntryAdapterIsReadBackAndEdited()
        NewDatabase("logbook.sql", LogEntryCon)
        ' Log_Entry_Load's command, adapter and command builder.
        Dim SqlCeSelectCommand1 As Object = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")
        Dim SqlCeDAlogEntry As Object = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeDataAdapter")
        Dim sqlbuilder1 As Object = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommandBuilder")
        SqlCeSelectCommand1.Connection = LogEntryCon
        SqlCeDAlogEntry.SelectCommand = SqlCeSelectCommand1
        SqlCeSelectCommand1.CommandText = "SELECT ID, reg, p1, p2, [from], [to], remarks, dp1, dp1s, dp2, dd, np1, np1s, np2, nd, IFR, other, ata, atd, TOday, TOnight, LAday, LAnight, Xctry, InstD, InstN, App, FromID, ToID FROM  log_entry WHERE (remarks <> 'cfwd details') ORDER BY atd"
        sqlbuilder1.DataAdapter = SqlCeDAlogEntry
        Dim DsLogEntry1 As New DataSet()
        SqlCeDAlogEntry.FillSchema(DsLogEntry1, SchemaType.Source, "log_entry")
        SqlCeDAlogEntry.Fill(DsLogEntry1, "log_entry")

        Dim myrow As DataRow = DsLogEntry1.Tables("log_entry").NewRow()
        myrow("atd") = New Date(2026, 3, 1, 10, 0, 0)
        myrow("ata") = New Date(2026, 3, 1, 11, 30, 0)
        myrow("reg") = "G-ABCD"
        myrow("from") = "Heathrow"
        myrow("fromID") = "EGLL"
        myrow("to") = "Gatwick"
        myrow("toID") = "EGKK"
        myrow("dp1") = 90
        myrow("remarks") = ""
        DsLogEntry1.Tables("log_entry").Rows.Add(myrow)
        SqlCeDAlogEntry.Update(DsLogEntry1, "log_entry")

        DsLogEntry1.Clear()
        SqlCeDAlogEntry.Fill(DsLogEntry1, "log_entry")
        Dim saved As DataRow = DsLogEntry1.Tables("log_entry").Rows(0)
        Assert.Equal(New Date(2026, 3, 1, 10, 0, 0), saved("atd"))
        Assert.Equal("Heathrow", saved("from"))
        Assert.Equal(90L, CLng(saved("dp1")))

        ' Graphs' yearly totals compare atd with dates written in the local short form.
        Dim startd As String = "1/1/" & 2026, finishd As String = CDate(startd).AddYears(1)
        Dim TotalCom As Object = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")
        TotalCom.Connection = LogEntryCon
        TotalCom.CommandText = "SELECT  Sum([dp1]) AS tdp1 FROM Log_Entry WHERE atd >='" + startd + "' and atd <'" + finishd + "' and remarks<>'cfwd details';"
        LogEntryCon.Open()
        Assert.Equal(90L, CLng(TotalCom.ExecuteScalar()))
        LogEntryCon.Close()

        ' ButUpdate's path: the changed row goes back through the builder's update command.
        saved("dp1") = 95
        SqlCeDAlogEntry.Update(DsLogEntry1, "log_entry")
        DsLogEntry1.Clear()
        SqlCeDAlogEntry.Fill(DsLogEntry1, "log_entry")
        Assert.Equal(1, DsLogEntry1.Tables("log_entry").Rows.Count)
        Assert.Equal(95L, CLng(DsLogEntry1.Tables("log_entry").Rows(0)("dp1")))
    End Sub

    <Fact>
    Public Sub AirfieldSelectorFindsAirportByNameAndItsCountryThroughSecureCon()
        NewDatabase("airports.sql", SecureCon)
        Dim cmd As Object = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")
        cmd.Connection = SecureCon
        cmd.CommandText = "INSERT INTO AIRPORTS (Ident, ICAO, AName, SName, lat, lon) VALUES (@ident, @icao, @aname, @sname, 51.47, -0.46)"
        cmd.Parameters.AddWithValue("@ident", "EGLL")
        cmd.Parameters.AddWithValue("@icao", "EGLL")
        cmd.Parameters.AddWithValue("@aname", "London ")
        cmd.Parameters.AddWithValue("@sname", "Heathrow")
        SecureCon.Open()
        cmd.ExecuteNonQuery()
        cmd.Parameters.Clear()
        cmd.CommandText = "INSERT INTO country (des, country, flagID) VALUES ('EG', 'United Kingdom', 7)"
        cmd.ExecuteNonQuery()
        SecureCon.Close()

        ' AirfieldSelector's name search: aName + SName is one string.
        Dim AfldSelCom As Object = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")
        Dim AfldDA As Object = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeDataAdapter")
        AfldDA.SelectCommand = AfldSelCom
        AfldSelCom.CommandText = "Select * from AIRPORTS where [aName] + [SName] like @name order by aName"
        AfldSelCom.Parameters.AddWithValue("@name", "%London Heath%")
        AfldSelCom.Connection = SecureCon
        Dim dsAirfields As New DataSet()
        AfldDA.Fill(dsAirfields)
        Assert.Equal("EGLL", dsAirfields.Tables(0).Rows(0)("Ident"))

        ' Its country lookup: the first country whose code starts the ICAO code.
        AfldSelCom.CommandText = "Select top(1) * from country where des like @des"
        AfldSelCom.Parameters.Clear()
        AfldSelCom.Parameters.AddWithValue("@des", "EG%")
        Dim dsCountry As New DataSet()
        AfldDA.Fill(dsCountry)
        Assert.Equal("United Kingdom", dsCountry.Tables(0).Rows(0)("country"))
        Assert.Equal(7, CInt(dsCountry.Tables(0).Rows(0)("flagID")))
    End Sub

    <Fact>
    Public Sub DutyFormCreatesSchedDefAndReadsDaysAfterAJetDateLiteral()
        ' CreateSchedDef: ADOX makes the file, then the readable DDL makes the table.
        Dim myPathSchedDef As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & ".mdb")
        Dim DutyConnection As Object = asm35.CreateInstance("ADODB.Connection")
        Dim myCMD As Object = asm35.CreateInstance("ADODB.Command")
        DutyConnection.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & myPathSchedDef & "; Persist Security Info=False"
        Dim schedCatalog As Object = asm35.CreateInstance("ADOX.Catalog")
        schedCatalog.ConnectionString = DutyConnection.ConnectionString
        schedCatalog.Create()
        Assert.True(DutyConnection.Exists)
        myCMD.Connection = DutyConnection
        myCMD.CommandType = CommandType.Text
        myCMD.CommandText = "CREATE TABLE SchedDays (ID COUNTER PRIMARY KEY, SchedDate DATETIME, DepDateZ DATETIME, ShiftOrDay INTEGER, Note TEXT(255), ArrDateZ DATETIME, DepFltZ TEXT(4), ArrFltZ TEXT(4), SchedNumber INTEGER, ShiftOrDayIndicator INTEGER)"
        DutyConnection.Open()
        myCMD.Execute()

        myCMD.CommandText = "INSERT INTO SchedDays (SchedDate, ShiftOrDay, ShiftOrDayIndicator) VALUES (@SchedDate, 3, 1)"
        For Each day As Date In {#12/9/2026#, #12/11/2026#}
            myCMD.Parameters.Clear()
            myCMD.Parameters.Add("@SchedDate", SqlDbType.DateTime)
            myCMD.Parameters.Item("@SchedDate").Value = day
            myCMD.ExecuteNonQuery()
        Next

        ' UpdateSchedNumbers, then RefreshGrid's query with its #yyyy/MM/dd# literal.
        myCMD.Parameters.Clear()
        myCMD.CommandText = "UPDATE SchedDays SET SCHEDNUmber = ShiftOrDay WHERE Shiftordayindicator = 1 AND SchedDate > @SchedDate"
        myCMD.Parameters.Add("@SchedDate", SqlDbType.DateTime)
        myCMD.Parameters.Item("@SchedDate").Value = #12/10/2026#
        Assert.Equal(1, myCMD.ExecuteNonQuery())
        myCMD.Parameters.Clear()
        myCMD.CommandText = "SELECT * FROM SchedDays WHERE SchedDate > " & Format(#12/10/2026#, "#yyyy/MM/dd#") & " ORDER BY SchedDate, depdatez, depfltz"
        Using reader As Object = myCMD.Execute()
            Assert.True(reader.Read())
            Assert.Equal(#12/11/2026#, reader("SchedDate"))
            Assert.Equal(3L, CLng(reader("SchedNumber")))
            Assert.False(reader.Read())
        End Using
        DutyConnection.Close()
    End Sub

    <Fact>
    Public Sub PrintingLabelsGoInThroughJetPlaceholdersOnAnAceBook()
        ' uCreateOpenLogbook's ACE connection string, password part included.
        Dim book As Object = asm35.CreateInstance("System.Data.OleDb.OleDbConnection")
        NewDatabase("logbook.sql", book, "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=", ";Jet OLEDB:Database Password=;")
        Dim _workCommand As Object = asm35.CreateInstance("System.Data.OleDb.OleDbCommand")
        _workCommand.Connection = book
        _workCommand.Parameters.Add("@Printing_Aircraft", SqlDbType.NVarChar, 20)
        _workCommand.Parameters.Add("@Printing_MFD", SqlDbType.NVarChar, 15)
        _workCommand.Parameters("@Printing_Aircraft").Value = "G-ABCD"
        _workCommand.Parameters("@Printing_MFD").Value = "C152"
        _workCommand.CommandText = "INSERT INTO Printing(Printing_Aircraft,Printing_MFD) VALUES(?,?)"
        book.Open()
        _workCommand.ExecuteNonQuery()
        _workCommand.CommandText = "SELECT Printing_MFD FROM Printing WHERE Printing_Aircraft=?"
        Assert.Equal("C152", _workCommand.ExecuteScalar())
        _workCommand.CommandText = "DELETE FROM Printing WHERE Printing_Aircraft=?"
        Assert.Equal(1, _workCommand.ExecuteNonQuery())
        book.Close()
    End Sub
End Class
