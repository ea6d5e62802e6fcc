' Stands in for the database providers the program creates by name (SQL Server Compact, Jet/ACE OLE DB, SQL Server, ADO/ADOX): connection, command, adapter and command builder on SQLite.
Imports System.Collections.Generic
Imports System.Globalization
Imports System.Text.RegularExpressions

Namespace Global.DataHost

    ''' <summary>A connection to the SQLite file named by the Data Source of a connection string in the form the program wrote it.</summary>
    Public Class HostConnection
        Inherits DbConnection
        Friend ReadOnly Inner As New SqliteConnection()
        Friend ReadOnly Readers As New List(Of DbDataReader)
        Private given As String = ""

        Public Overrides Property ConnectionString As String
            Get
                Return given
            End Get
            Set(value As String)
                given = If(value, "")
                ' The file must already exist, as with the providers this stands in for.
                Inner.ConnectionString = "Data Source=" & Dialect.FilePath(given) & ";FailIfMissing=True"
            End Set
        End Property

        ''' <summary>A connection given where a connection string is wanted gives its own string.</summary>
        Public Shared Narrowing Operator CType(value As HostConnection) As String
            Return value.ConnectionString
        End Operator

        Public Overrides ReadOnly Property Database As String
            Get
                Return Inner.Database
            End Get
        End Property

        Public Overrides ReadOnly Property DataSource As String
            Get
                Return Dialect.FilePath(given)
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                Return Inner.ServerVersion
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return Inner.State
            End Get
        End Property

        Public Overrides Sub ChangeDatabase(databaseName As String)
            Inner.ChangeDatabase(databaseName)
        End Sub

        Public Overrides Sub Close()
            ' Closing the connection closes the readers still open on it, as SQL CE does.
            For Each reader As DbDataReader In Readers
                reader.Close()
            Next
            Readers.Clear()
            Inner.Close()
        End Sub

        Public Overrides Sub Open()
            Inner.Open()
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then Inner.Dispose()
            MyBase.Dispose(disposing)
        End Sub

        Protected Overrides Function BeginDbTransaction(isolationLevel As IsolationLevel) As DbTransaction
            Return Inner.BeginTransaction(isolationLevel)
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New HostCommand() With {.Connection = Me}
        End Function
    End Class

    ''' <summary>A command whose SQL is passed to SQLite as written, save the dialect SQLite lacks (see Dialect.Translate).</summary>
    Public Class HostCommand
        Inherits DbCommand
        Private ReadOnly inner As New SqliteCommand()
        Private ReadOnly params As New HostParameters()
        Private conn As HostConnection
        Private tran As DbTransaction

        Public Overrides Property CommandText As String = ""
        Public Overrides Property CommandTimeout As Integer = 30
        Public Overrides Property CommandType As CommandType = CommandType.Text
        Public Overrides Property DesignTimeVisible As Boolean
        Public Overrides Property UpdatedRowSource As UpdateRowSource

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return conn
            End Get
            Set(value As DbConnection)
                conn = DirectCast(value, HostConnection)
            End Set
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return params
            End Get
        End Property

        Protected Overrides Property DbTransaction As DbTransaction
            Get
                Return tran
            End Get
            Set(value As DbTransaction)
                tran = value
            End Set
        End Property

        Public Overrides Sub Cancel()
            inner.Cancel()
        End Sub

        Public Overrides Sub Prepare()
            Bind().Prepare()
        End Sub

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New SqliteParameter()
        End Function

        Protected Overrides Function ExecuteDbDataReader(behavior As CommandBehavior) As DbDataReader
            Dim reader As DbDataReader = Bind().ExecuteReader(behavior)
            If conn IsNot Nothing Then conn.Readers.Add(reader)
            Return reader
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Return Bind().ExecuteNonQuery()
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Return Bind().ExecuteScalar()
        End Function

        ''' <summary>Hands the translated SQL and the parameter values to the SQLite command.</summary>
        Private Function Bind() As SqliteCommand
            inner.Connection = If(conn Is Nothing, Nothing, conn.Inner)
            inner.Transaction = TryCast(tran, SqliteTransaction)
            inner.CommandTimeout = CommandTimeout
            Dim placeholders As Integer
            inner.CommandText = Dialect.Translate(CommandText, placeholders)
            inner.Parameters.Clear()
            For Each p As DbParameter In params
                ' Jet's ? placeholders take the first values in order; named ones match by name.
                If placeholders > 0 AndAlso inner.Parameters.Count = placeholders Then Exit For
                Dim name As String = If(placeholders > 0, Nothing, Dialect.ParameterName(p.ParameterName))
                inner.Parameters.Add(New SqliteParameter(name, If(p.Value, DBNull.Value)))
            Next
            Return inner
        End Function
    End Class

    ''' <summary>The parameters of a command, with the Add forms the program calls.</summary>
    Public Class HostParameters
        Inherits DbParameterCollection
        Private ReadOnly items As New List(Of DbParameter)

        Public Overloads Function Add(parameterName As String, type As SqlDbType) As DbParameter
            Return Add(New SqliteParameter(parameterName, DbTypeOf(type)))
        End Function

        Public Overloads Function Add(parameterName As String, type As SqlDbType, size As Integer) As DbParameter
            Return Add(New SqliteParameter(parameterName, DbTypeOf(type), size))
        End Function

        Public Overloads Function Add(parameterName As String, type As OleDb.OleDbType) As DbParameter
            Return Add(New SqliteParameter(parameterName, If(type = OleDb.OleDbType.Date, DbType.DateTime, DbType.Object)))
        End Function

        Public Overloads Function Add(parameterName As String, value As Object) As DbParameter
            Return AddWithValue(parameterName, value)
        End Function

        Public Overloads Function Add(parameter As DbParameter) As DbParameter
            items.Add(parameter)
            Return parameter
        End Function

        Public Function AddWithValue(parameterName As String, value As Object) As DbParameter
            Return Add(New SqliteParameter(parameterName, value))
        End Function

        Private Shared Function DbTypeOf(type As SqlDbType) As DbType
            Select Case type
                Case SqlDbType.Int : Return DbType.Int32
                Case SqlDbType.DateTime : Return DbType.DateTime
                Case Else : Return DbType.String
            End Select
        End Function

        Public Overrides Function Add(value As Object) As Integer
            items.Add(DirectCast(value, DbParameter))
            Return items.Count - 1
        End Function

        Public Overrides Sub AddRange(values As Array)
            For Each v In values
                Add(v)
            Next
        End Sub

        Public Overrides Sub Clear()
            items.Clear()
        End Sub

        Public Overrides Function Contains(value As Object) As Boolean
            Return items.Contains(TryCast(value, DbParameter))
        End Function

        Public Overrides Function Contains(value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Sub CopyTo(array As Array, index As Integer)
            DirectCast(items, ICollection).CopyTo(array, index)
        End Sub

        Public Overrides ReadOnly Property Count As Integer
            Get
                Return items.Count
            End Get
        End Property

        Public Overrides Function GetEnumerator() As IEnumerator
            Return items.GetEnumerator()
        End Function

        Protected Overrides Function GetParameter(index As Integer) As DbParameter
            Return items(index)
        End Function

        Protected Overrides Function GetParameter(parameterName As String) As DbParameter
            Return items(IndexOf(parameterName))
        End Function

        Public Overrides Function IndexOf(value As Object) As Integer
            Return items.IndexOf(TryCast(value, DbParameter))
        End Function

        ''' <summary>Names match with or without the @ prefix, case-insensitively.</summary>
        Public Overrides Function IndexOf(parameterName As String) As Integer
            Return items.FindIndex(Function(p) String.Equals(Dialect.ParameterName(p.ParameterName), Dialect.ParameterName(parameterName), StringComparison.OrdinalIgnoreCase))
        End Function

        Public Overrides Sub Insert(index As Integer, value As Object)
            items.Insert(index, DirectCast(value, DbParameter))
        End Sub

        Public Overrides Sub Remove(value As Object)
            items.Remove(TryCast(value, DbParameter))
        End Sub

        Public Overrides Sub RemoveAt(index As Integer)
            items.RemoveAt(index)
        End Sub

        Public Overrides Sub RemoveAt(parameterName As String)
            items.RemoveAt(IndexOf(parameterName))
        End Sub

        Protected Overrides Sub SetParameter(index As Integer, value As DbParameter)
            items(index) = value
        End Sub

        Protected Overrides Sub SetParameter(parameterName As String, value As DbParameter)
            items(IndexOf(parameterName)) = value
        End Sub

        Public Overrides ReadOnly Property SyncRoot As Object
            Get
                Return items
            End Get
        End Property
    End Class

    ''' <summary>A data adapter that raises RowUpdating, so a command builder can supply the insert, update and delete commands.</summary>
    Public Class HostAdapter
        Inherits DbDataAdapter
        Public Event RowUpdating As EventHandler(Of RowUpdatingEventArgs)

        Protected Overrides Sub OnRowUpdating(value As RowUpdatingEventArgs)
            RaiseEvent RowUpdating(Me, value)
        End Sub
    End Class

    ''' <summary>Makes the insert, update and delete commands of an adapter from its select command.</summary>
    Public Class HostBuilder
        Inherits DbCommandBuilder

        Public Sub New()
            QuotePrefix = "["
            QuoteSuffix = "]"
        End Sub

        Protected Overrides Sub ApplyParameterInfo(parameter As DbParameter, row As DataRow, statementType As StatementType, whereClause As Boolean)
            ' SQLite binds each value by its own type, so the column's type is not copied.
        End Sub

        Protected Overrides Function GetParameterName(parameterOrdinal As Integer) As String
            Return "@p" & parameterOrdinal.ToString(CultureInfo.InvariantCulture)
        End Function

        Protected Overrides Function GetParameterName(parameterName As String) As String
            Return "@" & parameterName
        End Function

        Protected Overrides Function GetParameterPlaceholder(parameterOrdinal As Integer) As String
            Return GetParameterName(parameterOrdinal)
        End Function

        Protected Overrides Sub SetRowUpdatingHandler(adapter As DbDataAdapter)
            Dim host = DirectCast(adapter, HostAdapter)
            If adapter Is DataAdapter Then
                RemoveHandler host.RowUpdating, AddressOf OnRowUpdating
            Else
                AddHandler host.RowUpdating, AddressOf OnRowUpdating
            End If
        End Sub

        Private Sub OnRowUpdating(sender As Object, e As RowUpdatingEventArgs)
            RowUpdatingHandler(e)
        End Sub
    End Class

    ''' <summary>What the SQL of the stood-in providers needs and SQLite lacks.</summary>
    Friend Module Dialect
        Private ReadOnly LocalDate As New Regex("^'\d{1,4}[./-]\d{1,2}[./-]\d{1,4}")
        Private ReadOnly Tokens As New Regex("'(?:[^']|'')*'|\[[^\]]*\]|#[^#'\r\n]*#|\s+|\w+|.", RegexOptions.Singleline)

        ''' <summary>The file named by Data Source in a SQL CE, Jet/ACE OLE DB or ADO connection string.</summary>
        Function FilePath(connectionString As String) As String
            For Each part In If(connectionString, "").Split(";"c)
                Dim pair = part.Trim().Trim(""""c)
                Dim eq = pair.IndexOf("="c)
                If eq > 0 AndAlso String.Equals(pair.Substring(0, eq).Trim(), "Data Source", StringComparison.OrdinalIgnoreCase) Then
                    Dim file = pair.Substring(eq + 1).Trim().Trim(""""c, "'"c)
                    If Path.DirectorySeparatorChar = "/"c Then file = file.Replace("\"c, "/"c)
                    Return file
                End If
            Next
            Return ""
        End Function

        ''' <summary>A parameter name with the @ prefix SQLite matches on.</summary>
        Function ParameterName(name As String) As String
            If String.IsNullOrEmpty(name) OrElse "@:$".IndexOf(name(0)) >= 0 Then Return name
            Return "@" & name
        End Function

        ''' <summary>
        ''' TOP(n) or TOP n becomes LIMIT n; + next to a string literal, or between two bracketed
        ''' names, becomes ||; a Jet #date# literal, or a local date string compared with &lt; or &gt;,
        ''' becomes an ISO date string; BINARY before a name and Jet's WITH PRIMARY after an
        ''' index, which SQLite lacks, are dropped. placeholders counts Jet's ? placeholders.
        ''' </summary>
        Function Translate(sql As String, ByRef placeholders As Integer) As String
            Dim t As New List(Of String)
            For Each m As Match In Tokens.Matches(If(sql, ""))
                t.Add(m.Value)
            Next
            placeholders = t.FindAll(Function(x) x = "?").Count
            Dim limit As String = Nothing
            For i = 0 To t.Count - 1
                Dim tok = t(i)
                If tok.Length > 2 AndAlso tok.StartsWith("#") AndAlso tok.EndsWith("#") Then
                    Dim d As Date
                    If Date.TryParse(tok.Trim("#"c), CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then t(i) = IsoLiteral(d)
                ElseIf limit Is Nothing AndAlso tok.Equals("TOP", StringComparison.OrdinalIgnoreCase) AndAlso
                        {"SELECT", "DISTINCT"}.Contains(Neighbour(t, i, -1).ToUpperInvariant()) Then
                    Dim j = NextWord(t, i)
                    Dim paren = t(j) = "("
                    If paren Then j = NextWord(t, j)
                    limit = t(j)
                    If paren Then j = NextWord(t, j)
                    For k = i To j
                        t(k) = ""
                    Next
                ElseIf tok.StartsWith("'") AndAlso {"<", ">", "<=", ">="}.Contains(ComparisonBefore(t, i)) AndAlso LocalDate.IsMatch(tok) Then
                    ' A date written in the local short form and compared with a date column.
                    Dim d As Date
                    If Date.TryParse(tok.Trim("'"c), CultureInfo.CurrentCulture, DateTimeStyles.None, d) Then t(i) = IsoLiteral(d)
                ElseIf tok.Equals("BINARY", StringComparison.OrdinalIgnoreCase) AndAlso Neighbour(t, i, 1) <> "(" Then
                    t(i) = ""
                ElseIf tok.Equals("WITH", StringComparison.OrdinalIgnoreCase) AndAlso Neighbour(t, i, 1).Equals("PRIMARY", StringComparison.OrdinalIgnoreCase) Then
                    t(i) = "" : t(NextWord(t, i)) = ""
                ElseIf tok = "+" Then
                    Dim before = Neighbour(t, i, -1), after = Neighbour(t, i, 1)
                    If before.StartsWith("'") OrElse after.StartsWith("'") OrElse (before.StartsWith("[") AndAlso after.StartsWith("[")) Then t(i) = "||"
                End If
            Next
            Dim result = String.Concat(t)
            If limit IsNot Nothing Then
                Dim body = result.TrimEnd()
                Dim semi = body.EndsWith(";")
                If semi Then body = body.Substring(0, body.Length - 1)
                result = body & " LIMIT " & limit & If(semi, ";", "")
            End If
            Return result
        End Function

        ''' <summary>A date as SQLite stores it, so that text comparison follows date order.</summary>
        Private Function IsoLiteral(d As Date) As String
            Return "'" & d.ToString(If(d.TimeOfDay = TimeSpan.Zero, "yyyy-MM-dd", "yyyy-MM-dd HH:mm:ss"), CultureInfo.InvariantCulture) & "'"
        End Function

        ''' <summary>The comparison operator before token i, e.g. &gt;= from its two characters.</summary>
        Private Function ComparisonBefore(t As List(Of String), i As Integer) As String
            Dim j = i - 1
            While j >= 0 AndAlso t(j).Trim() = ""
                j -= 1
            End While
            If j < 0 Then Return ""
            If t(j) = "=" AndAlso j > 0 AndAlso (t(j - 1) = "<" OrElse t(j - 1) = ">") Then Return t(j - 1) & "="
            Return t(j)
        End Function

        Private Function Neighbour(t As List(Of String), i As Integer, direction As Integer) As String
            Dim j = i + direction
            While j >= 0 AndAlso j < t.Count AndAlso t(j).Trim() = ""
                j += direction
            End While
            Return If(j >= 0 AndAlso j < t.Count, t(j), "")
        End Function

        Private Function NextWord(t As List(Of String), i As Integer) As Integer
            Dim j = i + 1
            While j < t.Count - 1 AndAlso t(j).Trim() = ""
                j += 1
            End While
            Return j
        End Function
    End Module
End Namespace
