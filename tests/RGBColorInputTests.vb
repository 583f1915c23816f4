Imports MyControls

Public Class RGBColorInputTests

    <Fact>
    Public Sub ColorRGBDblIsOnTheZeroToOneScale()
        Dim c As New RGBColorInput With {.R = 51, .G = 255, .B = 0}
        Dim d As RGBColorInput.ColorRGBDbl = c.toColorRGBDbl
        Assert.Equal(0.2, d.R)
        Assert.Equal(1.0, d.G)
        Assert.Equal(0.0, d.B)
    End Sub
End Class
