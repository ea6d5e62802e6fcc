Imports System.Drawing.Imaging

Public Module ImageTools
    ''' <summary>
    ''' Returns a lighter copy of the image for printouts with inverted colours: each colour goes
    ''' halfway to white, and transparency is kept. Converting a converted image lightens it again.
    ''' </summary>
    Public Function ConvertToLight(ByVal picture As Image) As Bitmap
        Dim result As New Bitmap(picture.Width, picture.Height)
        Dim matrix As New ColorMatrix(New Single()() { _
            New Single() {0.5F, 0, 0, 0, 0}, _
            New Single() {0, 0.5F, 0, 0, 0}, _
            New Single() {0, 0, 0.5F, 0, 0}, _
            New Single() {0, 0, 0, 1, 0}, _
            New Single() {0.5F, 0.5F, 0.5F, 0, 1}})
        Using attributes As New ImageAttributes, canvas As Graphics = Graphics.FromImage(result)
            attributes.SetColorMatrix(matrix)
            canvas.DrawImage(picture, New Rectangle(0, 0, picture.Width, picture.Height), 0, 0, picture.Width, picture.Height, GraphicsUnit.Pixel, attributes)
        End Using
        Return result
    End Function
End Module
