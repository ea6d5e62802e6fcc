Imports System.IO
Imports System.Reflection

' The globals and helpers of the screens that LogPage.vb reaches through logbookMod.
Public Module logbookMod
    ' The data provider and the two connections: the logbook and the airports database.
    ' The provider is the data library built beside the program; module start-up loads it, so it
    ' is ready before any form creates a command from it.
    Public asm35 As Assembly = Assembly.LoadFrom(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DataHost.dll"))
    Public LogEntryCon As Object = NewConnection(My.Settings.Book)
    Public SecureCon As Object = NewConnection(My.Settings.LocAirfields)

    ''' <summary>A closed connection to the database file at path, made by the provider in asm35.</summary>
    Private Function NewConnection(ByVal path As String) As Object
        Dim con As Object = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeConnection")
        con.ConnectionString = "Data Source=" & path
        Return con
    End Function
End Module
