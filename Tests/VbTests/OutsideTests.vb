Imports System.Drawing
Imports System.Drawing.Printing
Imports Xunit

' Jobs that reach outside programs or Windows calls, run through their stand-ins or mends.
Public Class OutsideTests
    ' Printing adjusts a page's margins for the printer before drawing the page. Here no printer offset can be
    ' read, so the margins stay as set and the page can still be drawn on.
    <Fact>
    Public Sub PrintPageKeepsItsMarginsAndCanBeDrawn()
        Using page As New Bitmap(850, 1100), graphics As Graphics = Graphics.FromImage(page)
            Dim margins As New Margins(100, 90, 80, 70)
            NetLogbook.PrintMarginHelper.AdjustMargins(margins, graphics)
            Assert.Equal(New Margins(100, 90, 80, 70), margins)
            graphics.DrawString("Page", SystemFonts.DefaultFont, Brushes.Black, margins.Left, margins.Top)
        End Using
    End Sub
End Class
