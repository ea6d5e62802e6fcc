Imports System.Reflection

' The globals and helpers of the screens that LogPage.vb reaches through logbookMod.
Public Module logbookMod
    ' The data provider and the two connections: the logbook and the airports database.
    Public asm35 As Assembly
    Public LogEntryCon As Object
    Public SecureCon As Object
End Module
