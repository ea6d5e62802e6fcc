''' <summary>
''' The text of a coordinate as the Latitude and Longitude controls show and read it: a hemisphere
''' letter, then degrees, minutes and seconds. The two controls differ only in the letters and in
''' the number of degree digits (DDMMSS for latitude, DDDMMSS for longitude); Longitude compiles this
''' file too.
''' </summary>
Friend Module Coordinate
    ''' <summary>The value rounded to whole seconds; marked adds the degree, minute and second marks.</summary>
    Friend Function FormatText(ByVal value As Double, ByVal marked As Boolean, ByVal degreeDigits As Integer, ByVal positive As String, ByVal negative As String) As String
        Dim seconds As Long = CLng(Math.Round(Math.Abs(value) * 3600))
        Dim degrees As String = If(value < 0, negative, positive) & Format(seconds \ 3600, New String("0"c, degreeDigits))
        If Not marked Then
            Return degrees & Format((seconds \ 60) Mod 60, "00") & Format(seconds Mod 60, "00")
        End If
        Return degrees & "°" & Format((seconds \ 60) Mod 60, "00") & "'" & Format(seconds Mod 60, "00") & """"
    End Function

    ''' <summary>
    ''' The digits of text fill degrees, minutes and seconds from the left; any other characters are
    ''' skipped and missing digits read as 0. Text starting with the negative letter is negative.
    ''' </summary>
    Friend Function ParseText(ByVal text As String, ByVal degreeDigits As Integer, ByVal negative As String) As Double
        Dim digits As String = ""
        For Each c As Char In text
            If Char.IsDigit(c) Then digits &= c
        Next
        digits = (digits & New String("0"c, degreeDigits + 4)).Substring(0, degreeDigits + 4)
        Dim value As Double = CInt(digits.Substring(0, degreeDigits)) + CInt(digits.Substring(degreeDigits, 2)) / 60 + CInt(digits.Substring(degreeDigits + 2, 2)) / 3600
        Return If(text.Trim().ToUpper().StartsWith(negative), -value, value)
    End Function
End Module
