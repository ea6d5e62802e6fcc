''' <summary>
''' Written for MainForm2, which opens it as an MDI child and uses no member of its own: no file
''' declared it and nothing in the code says what it shows.
''' </summary>
Public Class RecordsForm
    Inherits System.Windows.Forms.Form
End Class
