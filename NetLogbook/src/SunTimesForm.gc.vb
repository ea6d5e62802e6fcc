Partial Class SunTimesForm
    ' The date format of the date picker: its CustomFormat, which Mono's picker parses its Text
    ' with. It is nested here because a global gc would hide System.GC.
    Private NotInheritable Class gc
        Public Const DatePickerFormat As String = "dd MMM yyyy"
    End Class
End Class
