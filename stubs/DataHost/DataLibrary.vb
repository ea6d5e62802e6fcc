' Stands in for the data library's own classes, which the program creates by name (MainForm2.LoadAndRecentBooks.vb).
' They stand in the project's root namespace, which the project file reads from the names the
' program asks for.
Imports DataHost

Public Class clsLogbook
    Inherits HostCommand
End Class

''' <summary>An adapter whose setters, as the program wires them at start, give it its select command.</summary>
Public Class clsLogbook2
    Inherits HostAdapter

    Public WriteOnly Property SetEnvironment As Object
        Set(value As Object)
            SelectCommand = value
        End Set
    End Property

    Public WriteOnly Property SetEncEnvironment As Object
        Set(value As Object)
            SelectCommand = value
        End Set
    End Property

    Public WriteOnly Property SetEnvironment2 As Object
        Set(value As Object)
            SelectCommand = value
        End Set
    End Property

    Public WriteOnly Property SetUtils As Object
        Set(value As Object)
            SelectCommand = value
        End Set
    End Property

    Public WriteOnly Property SetCurrency As Object
        Set(value As Object)
            SelectCommand = value
        End Set
    End Property
End Class

''' <summary>Holds the adapter the program hands it at start.</summary>
Public Class clsEnv
    Public Property SetCryptoObject As Object
End Class
