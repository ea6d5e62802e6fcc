' Stand-in for the program's hidden string table, which is not in the code and is not rebuilt.
' It decodes nothing and holds no text: every id gives String.Empty.
Friend NotInheritable Class StackGuard
    Public Shared Function cr(ByVal id As Integer) As String
        Return String.Empty
    End Function

    Public Shared Function GetString(ByVal id As Integer) As String
        Return String.Empty
    End Function

    Public Shared Function GetText(ByVal id As Integer) As String
        Return String.Empty
    End Function

    Public Shared Function DecodeString(ByVal id As Integer) As String
        Return String.Empty
    End Function
End Class
