' Moves a page's left and top margins inward by the printer's unprintable offset, so drawing at a
' margin lands where asked on the paper. The Graphics overload borrows the device context, passes
' it to the handle overload, then releases it. Both overloads put back the caller's incoming
' margins on an exception, using a copy held in a module field.
Imports System.Drawing.Printing

Public Module PrintMarginHelper
#Region "Voider"
    Private savedMargins As Margins

    Private physicalLeft As Double 'Physical offset, horizontal
    Private physicalTop As Double 'Physical offset, vertical

    Private horizontalPixels As Double
    Private verticalPixels As Double
    Private horizontalSizeInches As Double
    Private verticalSizeInches As Double

    Private adjustedTop As Double
    Private adjustedLeft As Double

    Private Declare Function GetDeviceCaps Lib "gdi32" Alias "GetDeviceCaps" _
  (ByVal p0 As Integer, ByVal p1 As Integer) As Integer

    Public Function AdjustMargins(ByRef margins As Margins, ByVal graphics As System.Drawing.Graphics) As Boolean
        Try
            Dim hdc As IntPtr = graphics.GetHdc
            ' The handle is released on the failure path as well as after success.
            If AdjustMargins(margins, hdc) = False Then graphics.ReleaseHdc(hdc) : Return False
            graphics.ReleaseHdc(hdc)
            Return True
        Catch ex As Exception
            margins = savedMargins
            Return False
        End Try
    End Function

    Public Function AdjustMargins(ByRef margins As Margins, ByVal hdc As IntPtr) As Boolean
        Try
            ' The copy is taken before any device query, so the Catch can restore the incoming
            ' margins.
            savedMargins = margins
            physicalLeft = CDbl(Math.Round(GetDeviceCaps(hdc.ToInt32, PrinterMargins.PHYSICALOFFSETX)))
            physicalTop = CDbl(Math.Round(GetDeviceCaps(hdc.ToInt32, PrinterMargins.PHYSICALOFFSETY)))

            verticalPixels = GetDeviceCaps(hdc.ToInt32, PrinterMargins.VERTRES)
            horizontalPixels = GetDeviceCaps(hdc.ToInt32, PrinterMargins.HORZRES)


            ' These size values are in millimetres, and dividing by 25.4 gives inches.
            verticalSizeInches = GetDeviceCaps(hdc.ToInt32, PrinterMargins.VERTSIZE) / 25.4
            horizontalSizeInches = GetDeviceCaps(hdc.ToInt32, PrinterMargins.HORZSIZE) / 25.4

            ' Offset pixels over pixels per inch, times 100, gives hundredths of an inch, the
            ' Margins unit; for example, 50 px at 600 px/in gives about 8.33.
            physicalTop = physicalTop / (verticalPixels / verticalSizeInches) * 100
            physicalLeft = physicalLeft / (horizontalPixels / horizontalSizeInches) * 100
            adjustedTop = margins.Top - physicalTop
            adjustedLeft = margins.Left - physicalLeft
            ' If the offset is larger than the margin, the margin is clamped to zero rather than
            ' going negative.
            If adjustedLeft < 0 Then adjustedLeft = 0
            If adjustedTop < 0 Then adjustedTop = 0
            ' Only left and top change, and right and bottom pass through unchanged.
            margins = New Margins(CInt(adjustedLeft), margins.Right, CInt(adjustedTop), margins.Bottom)
            Return True
        Catch ex As Exception
            margins = savedMargins
            Return False
        End Try
    End Function
#End Region
End Module
