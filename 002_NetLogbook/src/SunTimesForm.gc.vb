Partial Class SunTimesForm
    ' The date format of the date picker: the twin Sunrise sets the same picker from
    ' Format(Now(), "long date"). It is nested here because a global gc would hide System.GC.
    Private NotInheritable Class gc
        Public Const cOD33 As String = "long date"
    End Class
End Class
