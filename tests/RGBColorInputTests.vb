Imports MyControls

Public Class RGBColorInputTests

    <Fact>
    Public Sub ChannelsSetTheSwatchAndRaiseValueChanged()
        Dim c As RGBColorInput = Shown(New RGBColorInput)
        Dim changes As Integer = 0
        AddHandler c.ValueChanged, Sub(s) changes += 1
        c.R = 10
        c.G = 20
        c.B = 30
        Assert.Equal(Color.FromArgb(10, 20, 30), Part(Of Button)(c, "RGBColorLabelButton").BackColor)
        Assert.Equal(3, changes)
    End Sub

    <Fact>
    Public Sub GivesTheColourInEveryForm()
        Dim c As New RGBColorInput With {.R = 10, .G = 255, .B = 0}
        Assert.Equal("0x0AFF00", c.ToHexColor(RGBColorInput.hexstyles.CStyle))
        Assert.Equal("&H0AFF00", c.ToHexColor(RGBColorInput.hexstyles.VBStyle))
        Assert.Equal("#0AFF00", c.ToHexColor(RGBColorInput.hexstyles.HTMLStyle))
        Assert.Equal(720640L, c.toRGB)
        Assert.Equal(65290L, c.toBGR)
        Assert.Equal(-16056576L, c.toARGB)
        Assert.Equal(-16711926L, c.ToRGBA)
        Assert.Equal(New RGBColorInput.ColorRGBInt With {.R = 10, .G = 255, .B = 0}, c.ToColorRGBInt)
        Assert.Equal(Color.FromArgb(10, 255, 0), c.ToDrawingColor)
        Assert.Equal("10,255,0", c.ToString)
    End Sub

    <Fact>
    Public Sub ColorRGBDblIsOnTheZeroToOneScale()
        Dim c As New RGBColorInput With {.R = 51, .G = 255, .B = 0}
        Dim d As RGBColorInput.ColorRGBDbl = c.toColorRGBDbl
        Assert.Equal(0.2, d.R)
        Assert.Equal(1.0, d.G)
        Assert.Equal(0.0, d.B)
    End Sub

    <Fact>
    Public Sub ANonDigitIsAnErrorUntilFixed()
        Dim c As RGBColorInput = Shown(New RGBColorInput)
        Dim events As New List(Of Boolean)
        AddHandler c.ErrorStatusChanged, Sub(s, e) events.Add(e)
        Dim red As NumericUpDown = Part(Of NumericUpDown)(c, "NumericUpDown1")
        Type(red, "0")
        Type(red, "0.")
        Assert.True(c.isError)
        Type(red, "7")
        Assert.False(c.isError)
        Dim normal As Color = red.BackColor
        Dim green As NumericUpDown = Part(Of NumericUpDown)(c, "NumericUpDown2")
        Type(red, "7.")
        Type(green, "0")
        Type(green, "0.")
        Type(red, "7")
        Assert.Equal(normal, red.BackColor)
        Type(green, "0")
        Assert.False(c.isError)
        Assert.Equal({True, False, True, False}, events)
    End Sub
End Class
