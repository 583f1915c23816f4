Imports MyControls

Public Class RotationAnglesInputControlTests

    <Fact>
    Public Sub AnglesReadBackAndANonDigitIsAnError()
        Dim r As RotationAnglesInputControl = Shown(New RotationAnglesInputControl)
        r.XAngle = 10
        r.YAngle = 20
        r.ZAngle = 30
        Assert.Equal({10, 20, 30}, {r.XAngle, r.YAngle, r.ZAngle})
        Dim events As New List(Of Boolean)
        AddHandler r.ErrorStatusChanged, Sub(s, e) events.Add(e)
        Dim y As NumericUpDown = Part(Of NumericUpDown)(r, "NumericUpDown2")
        Type(y, "2-0")
        Assert.True(r.isError)
        Assert.Equal({0, 0, 0}, {r.XAngle, r.YAngle, r.ZAngle})
        Type(y, "20")
        Assert.False(r.isError)
        Assert.Equal(10, r.XAngle)
        Assert.Equal({True, False}, events)
    End Sub

    <Fact>
    Public Sub AnEmptyFieldBecomesZero()
        Dim r As RotationAnglesInputControl = Shown(New RotationAnglesInputControl)
        r.XAngle = 45
        Part(Of NumericUpDown)(r, "NumericUpDown1").Text = ""
        Assert.Equal(0, r.XAngle)
        Assert.False(r.isError)
    End Sub

    <Fact>
    Public Sub DrawDegFillsFromTwelveToThreeOClock()
        Dim bmp As Bitmap = RotationAnglesInputControl.DrawDeg(24, 90, Color.Transparent, Color.White)
        Assert.Equal(Color.White.ToArgb(), bmp.GetPixel(16, 8).ToArgb())
        Assert.NotEqual(Color.White.ToArgb(), bmp.GetPixel(8, 8).ToArgb())
        Assert.NotEqual(Color.White.ToArgb(), bmp.GetPixel(16, 16).ToArgb())
    End Sub
End Class
