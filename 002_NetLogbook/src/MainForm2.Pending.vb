' TEMPORARY, to be deleted at merge: placeholders for names MainForm2 uses that other issues bring in
' (issues 5/6/7: the screens MainForm2 opens). Each holds only what MainForm2 names, so that MainForm2 builds
' and its own tests run on this branch. Delete each piece when the real one lands.
Partial Class TimeEntryForm : Inherits Form : End Class
Partial Class MonthlyReportForm : Inherits Form : End Class
Partial Class OptionsForm : Inherits Form : End Class
