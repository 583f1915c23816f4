Imports MyControls

Public Class ColorGridTests

    <Fact>
    Public Sub DeleteFreesTheEntrysID()
        Dim g As ColorGrid = Shown(New ColorGrid)
        g.AddColor(1, 255, 0, 0)
        g.AddColor(2, 0, 255, 0)
        g.AddColor(3, 0, 0, 255)
        g.CurrentColorId = 2
        Answer("Yes")
        Part(Of Button)(g, "btnDelete").PerformClick()
        Assert.Equal(2, g.AddColor(2, 1, 2, 3))
    End Sub
End Class
