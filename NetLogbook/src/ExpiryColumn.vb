''' <summary>
''' Date column of the expiry grid in LicenseExpiryForm: holds a Date and shows it as the header's
''' [dd-mmm-yyyy]; a text that is no date raises the grid's DataError.
''' </summary>
Public Class ExpiryColumn
    Inherits DataGridViewTextBoxColumn

    Public Sub New()
        Me.ValueType = GetType(Date)
        Me.DefaultCellStyle.Format = "dd-MMM-yyyy"
    End Sub
End Class
