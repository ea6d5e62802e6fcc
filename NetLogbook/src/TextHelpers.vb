Module TextHelpers
    Public Function FitText(ByVal value As String, ByVal length As Integer) As String
        If String.IsNullOrEmpty(value) Then
            Return value
        End If
        ' FitText("ABCDEF", 3) gives "ABC"; a negative length throws.
        Return If(value.Length <= length, value, value.Substring(0, length))
    End Function
End Module
