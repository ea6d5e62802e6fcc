' Stands in for the provider classes the program creates by name (SQL Server Compact, Jet/ACE OLE DB, SQL Server, ADO/ADOX and the data library's own classes), each on the SQLite classes in Host.vb.
Imports DataHost

Namespace Global.System.Data.SqlServerCe
    Public Class SqlCeConnection
        Inherits HostConnection
    End Class

    Public Class SqlCeCommand
        Inherits HostCommand
    End Class

    Public Class SqlCeDataAdapter
        Inherits HostAdapter
    End Class

    Public Class SqlCeCommandBuilder
        Inherits HostBuilder
    End Class

    Public Enum RepairOption
        DeleteCorruptedRows
        RecoverAllPossibleRows
    End Enum

    ''' <summary>Maintenance of the database file named by LocalConnectionString.</summary>
    Public Class SqlCeEngine
        Implements IDisposable

        Public Property LocalConnectionString As String

        ''' <summary>The repair choices, reached through the engine as the program does.</summary>
        Public ReadOnly Property RepairOption As RepairOption

        ''' <summary>Rewrites the file in the current engine's format.</summary>
        Public Sub Upgrade()
            Run(LocalConnectionString, "VACUUM")
        End Sub

        Public Function Verify() As Boolean
            Return CStr(Run(LocalConnectionString, "PRAGMA integrity_check")) = "ok"
        End Function

        ''' <summary>Rebuilds the indexes from the rows; DeleteCorruptedRows also rewrites the file without unreadable pages.</summary>
        Public Sub Repair(connectionString As String, options As RepairOption)
            Dim target = If(connectionString, LocalConnectionString)
            Run(target, "REINDEX")
            If options = RepairOption.DeleteCorruptedRows Then Run(target, "VACUUM")
        End Sub

        ''' <summary>Compacts the file in place, or into the file of destConnectionString when that names another one.</summary>
        Public Sub Compact(destConnectionString As String)
            Dim dest = Dialect.FilePath(destConnectionString)
            If dest = "" OrElse dest = Dialect.FilePath(LocalConnectionString) Then
                Run(LocalConnectionString, "VACUUM")
            Else
                Run(LocalConnectionString, "VACUUM INTO @dest", dest)
            End If
        End Sub

        Private Shared Function Run(connectionString As String, sql As String, Optional dest As String = Nothing) As Object
            Using cn As New SqlCeConnection With {.ConnectionString = connectionString}, cmd = cn.CreateCommand()
                cmd.CommandText = sql
                If dest IsNot Nothing Then cmd.Parameters.Add(New Mono.Data.Sqlite.SqliteParameter("@dest", dest))
                cn.Open()
                Return cmd.ExecuteScalar()
            End Using
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class
End Namespace

Namespace Global.System.Data.OleDb
    Public Class OleDbConnection
        Inherits HostConnection
    End Class

    Public Class OleDbCommand
        Inherits HostCommand
    End Class

    Public Class OleDbDataAdapter
        Inherits HostAdapter
    End Class

    Public Class OleDbCommandBuilder
        Inherits HostBuilder
    End Class
End Namespace

Namespace Global.System.Data.SqlClient
    Public Class SqlCommand
        Inherits HostCommand
    End Class

    Public Class SqlDataAdapter
        Inherits HostAdapter
    End Class

    Public Class SqlCommandBuilder
        Inherits HostBuilder
    End Class
End Namespace

Namespace Global.System.Data
    ''' <summary>The table the record editor creates by name and does not use further.</summary>
    Public Class DataTable
    End Class
End Namespace

Namespace Global.System.Data.Common
    Public Class DataCommand
        Inherits HostAdapter
    End Class
End Namespace

Namespace Global.ADODB
    Public Class Connection
        Inherits HostConnection

        ''' <summary>Whether the file named by the connection string is there.</summary>
        Public ReadOnly Property Exists As Boolean
            Get
                Return File.Exists(DataSource)
            End Get
        End Property

        Public Sub BeginTrans()
            BeginTransaction()
        End Sub
    End Class

    Public Class Command
        Inherits HostCommand
        Private ReadOnly builder As New HostBuilder()

        Public Property ActiveConnection As Object
            Get
                Return Connection
            End Get
            Set(value As Object)
                Connection = value
            End Set
        End Property

        ''' <summary>Runs the command; a statement that returns no rows leaves its reader closed.</summary>
        Public Function Execute() As DbDataReader
            Dim reader = ExecuteReader()
            If reader.FieldCount = 0 Then reader.Close()
            Return reader
        End Function

        ''' <summary>The number of rows the command's query returns.</summary>
        Public ReadOnly Property RecordCount As Integer
            Get
                Dim count = 0
                Using reader = ExecuteReader()
                    While reader.Read()
                        count += 1
                    End While
                End Using
                Return count
            End Get
        End Property

        ''' <summary>The adapter whose changes this command's builder turns into SQL.</summary>
        Public WriteOnly Property DataAdapter As Object
            Set(value As Object)
                builder.DataAdapter = value
            End Set
        End Property
    End Class

    Public Class Recordset
        Inherits HostAdapter

        Public Sub New()
            SelectCommand = New HostCommand()
        End Sub

        Public Property ActiveConnection As Object
            Get
                Return SelectCommand.Connection
            End Get
            Set(value As Object)
                SelectCommand.Connection = value
            End Set
        End Property

        Public ReadOnly Property Connection As Object
            Get
                Return ActiveConnection
            End Get
        End Property
    End Class
End Namespace

Namespace Global.ADOX
    Public Class Catalog
        Public Property ConnectionString As String

        ''' <summary>Creates the empty database file named by the connection string.</summary>
        Public Sub Create()
            Using cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & Dialect.FilePath(ConnectionString))
                cn.Open()
            End Using
        End Sub
    End Class
End Namespace

Namespace Global.myeval
    ''' <summary>Holds the object whose rows the program's result grid sorts by.</summary>
    Public Class ColumnSort
        Public Property DataGridView As Object
    End Class
End Namespace

Namespace Global
    ''' <summary>The command the program asks for by its short name.</summary>
    Public Class SqlCeCommand
        Inherits HostCommand
    End Class
End Namespace
