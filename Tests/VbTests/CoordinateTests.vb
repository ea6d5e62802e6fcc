Imports Xunit

Public Class CoordinateTests
    <Fact>
    Public Sub LatitudeDegreesAndTextAgree()
        Dim control As New Global.Latitude.Latitude()
        ' Typed digits fill DDMMSS from the left.
        control.Controls(0).Text = "S5030"
        Assert.Equal(-50.5, control.Degrees, 9)

        control.Degrees = 1.5
        Assert.Equal("N013000", control.LatText)
    End Sub

    <Fact>
    Public Sub LongitudeDegreesAndTextAgree()
        Dim control As New Global.Longitude.Longitude()
        control.Controls(0).Text = "W00130"
        Assert.Equal(-1.5, control.Degrees, 9)

        control.Degrees = 100.25
        Assert.Equal("E1001500", control.LongText)
    End Sub
End Class
