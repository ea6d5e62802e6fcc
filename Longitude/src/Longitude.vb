Partial Public Class Longitude

    ''' <summary>
    ''' Longitude in decimal degrees, east positive and west negative.
    ''' </summary>
    ''' <remarks>Setting it rewrites the text as E or W and DDDMMSS, rounded to whole seconds.</remarks>
    Public Property Degrees() As Double
        Set(ByVal value As Double)
            ' The text is set first: its TextChanged stores the rounded value, replaced here by the exact one.
            LongTextBox.Text = FormatText(value, MaskedValue <> "N")
            DegreesValue = value
        End Set
        Get
            Return DegreesValue
        End Get
    End Property
    Private DegreesValue As Double

    ''' <summary>
    ''' The coordinate as E or W and DDDMMSS, e.g. "W0013000" for 1°30'00" west.
    ''' </summary>
    ''' <remarks>Any other characters are skipped and missing digits read as 0, so "N" is 0 degrees.</remarks>
    Public Property LongText() As String
        Set(ByVal value As String)
            LongTextBox.Text = value
        End Set
        Get
            Return FormatText(DegreesValue, False)
        End Get
    End Property

    ''' <summary>
    ''' The same coordinate as LongText, read as a WGS84 position.
    ''' </summary>
    Public Property WGS84() As String
        Set(ByVal value As String)
            LongText = value
        End Set
        Get
            Return LongText
        End Get
    End Property

    ''' <summary>
    ''' How the box shows the coordinate: "N" shows it plain (W0013000), anything else with
    ''' degree, minute and second marks (W001°30'00"). Either form can be typed.
    ''' </summary>
    Public Property Masked() As String
        Set(ByVal value As String)
            MaskedValue = value
            LongTextBox.Text = FormatText(DegreesValue, MaskedValue <> "N")
        End Set
        Get
            Return MaskedValue
        End Get
    End Property
    Private MaskedValue As String = "N"

    Private Shared Function FormatText(ByVal value As Double, ByVal marked As Boolean) As String
        Return Coordinate.FormatText(value, marked, 3, "E", "W")
    End Function

    Private Sub LongTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LongTextBox.TextChanged
        ' The digits fill DDDMMSS from the left, so "E01" already reads as 10 degrees.
        DegreesValue = Coordinate.ParseText(LongTextBox.Text, 3, "W")
    End Sub

    Private Sub LongTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LongTextBox.Leave
        LongTextBox.Text = FormatText(DegreesValue, MaskedValue <> "N")
    End Sub

End Class
