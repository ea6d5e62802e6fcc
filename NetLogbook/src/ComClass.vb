''' <summary>
''' Type names of the command and adapter that DateReportForm creates from the data library, the
''' same OleDb pair the other family-A screens ask it for.
''' </summary>
Friend Module ComClass
    Public Const dbCommand As String = "System.Data.OleDb.OleDbCommand"
    Public Const dbAdapter As String = "System.Data.OleDb.OleDbDataAdapter"
End Module
