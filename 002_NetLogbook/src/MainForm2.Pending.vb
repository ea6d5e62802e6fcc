' TEMPORARY, to be deleted at merge: placeholders for names MainForm2 uses that other issues bring in
' (issues 5/6/7: the screens MainForm2 opens). Each holds only what MainForm2 names, so that MainForm2 builds
' and its own tests run on this branch. Delete each piece when the real one lands.
Partial Class MonthlyReportForm : Inherits Form
    Public Sub LoadMonthReport() ' TimeEntryForm (issue 6) calls it
    End Sub
End Class
