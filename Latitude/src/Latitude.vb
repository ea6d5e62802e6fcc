Partial Public Class Latitude

    ''' <summary>
    ''' Latitude in decimal degrees, north positive and south negative.
    ''' </summary>
    ''' <remarks>Setting it rewrites the text as N or S and DDMMSS, rounded to whole seconds.</remarks>
    Public Property Degrees() As Double
        Set(ByVal value As Double)
            ' The text is set first: its TextChanged stores the rounded value, replaced here by the exact one.
            LatTextBox.Text = FormatText(value, MaskedValue <> "N")
            DegreesValue = value
        End Set
        Get
            Return DegreesValue
        End Get
    End Property
    Private DegreesValue As Double

    ''' <summary>
    ''' The coordinate as N or S and DDMMSS, e.g. "N503000" for 50°30'00" north.
    ''' </summary>
    ''' <remarks>Any other characters are skipped and missing digits read as 0, so "N" is 0 degrees.</remarks>
    Public Property LatText() As String
        Set(ByVal value As String)
            LatTextBox.Text = value
        End Set
        Get
            Return FormatText(DegreesValue, False)
        End Get
    End Property

    ''' <summary>
    ''' The same coordinate as LatText, read as a WGS84 position.
    ''' </summary>
    Public Property WGS84() As String
        Set(ByVal value As String)
            LatText = value
        End Set
        Get
            Return LatText
        End Get
    End Property

    ''' <summary>
    ''' How the box shows the coordinate: "N" shows it plain (N503000), anything else with
    ''' degree, minute and second marks (N50°30'00"). Either form can be typed.
    ''' </summary>
    Public Property Masked() As String
        Set(ByVal value As String)
            MaskedValue = value
            LatTextBox.Text = FormatText(DegreesValue, MaskedValue <> "N")
        End Set
        Get
            Return MaskedValue
        End Get
    End Property
    Private MaskedValue As String = "N"

    Private Shared Function FormatText(ByVal value As Double, ByVal marked As Boolean) As String
        Return Coordinate.FormatText(value, marked, 2, "N", "S")
    End Function

    Private Sub LatTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LatTextBox.TextChanged
        ' The digits fill DDMMSS from the left, so "N5" already reads as 50 degrees.
        DegreesValue = Coordinate.ParseText(LatTextBox.Text, 2, "S")
    End Sub

    Private Sub LatTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LatTextBox.Leave
        LatTextBox.Text = FormatText(DegreesValue, MaskedValue <> "N")
    End Sub

End Class
