''' <summary>
''' Written for the callers that ask My.Forms.StartForm whether a view is restricted (MainForm):
''' no file declared it. A view is restricted below the full licence level.
''' </summary>
Public Class StartForm
    Inherits System.Windows.Forms.Form

    Public Function CheckRestriction(ByVal restriction As String) As Boolean
        Return AppHelpers.GetLicenseLevel() < 2
    End Function
End Class
