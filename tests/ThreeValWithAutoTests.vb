Imports MyControls

Public Class ThreeValWithAutoTests

    <Fact>
    Public Sub LabelFontReachesEveryAxisLabel()
        Dim t As New ThreeValWithAuto
        Dim f As New Font("Arial", 20)
        t.LabelFont = f
        For Each name As String In {"XLabel", "YLabel", "ZLabel"}
            Assert.Same(f, Part(Of Label)(t, name).Font)
        Next
    End Sub

    <Fact>
    Public Sub ScaleWritesXOnlyInProportionalMode()
        Dim t As New ThreeValWithAuto With {.ShowProp = True}
        t.Scale = 2
        Assert.Equal(1.0, t.X)
        Assert.Equal(2.0, t.Scale)
        t.Prop = True
        t.Scale = 3
        Assert.Equal(3.0, t.X)
        Assert.Equal(3.0, t.Scale)
    End Sub
End Class
