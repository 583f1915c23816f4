Imports System.Reflection
Imports MyControls
Imports Stubs

Public Class ColorGridTests

    ''' <summary>
    ''' A grid filled from a host object with colours 1 (red), 2 (green) and 3 (blue), and one
    ''' surface that uses colour 1, bound to it with VOBJ.
    ''' </summary>
    Private Shared Function BoundGrid(ByVal host As HostObject) As ColorGrid
        Dim g As ColorGrid = Shown(New ColorGrid)
        For Each c As Color In {Color.Red, Color.Lime, Color.Blue}
            host.Colors.AddByRef(host.Colors.ColorInput(host.Colors.Count + 1, c.R, c.G, c.B, 255))
            g.AddColor(host.Colors.Count, c.R, c.G, c.B)
        Next
        host.Surfaces.Add(New HostSurface With {.ColorID = 1})
        g.VOBJ(host)
        Return g
    End Function

    Private Shared Function Entries(ByVal g As ColorGrid) As Integer
        Return Part(Of Panel)(g, "pColors").Controls.Count
    End Function

    ''' <summary>
    ''' Answers the grid's next colour dialog with OK, as a user who picked colour c.
    ''' </summary>
    Private Shared Sub Pick(ByVal g As ColorGrid, ByVal c As Color)
        Dim dialog As ColorDialog = GetType(ColorGrid).GetField("_m_ColDialog", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(g)
        Answer("OK", Sub() dialog.Color = c)
    End Sub

    <Fact>
    Public Sub AddColorSelectsTheNewEntryAndRefusesATakenID()
        Dim g As ColorGrid = Shown(New ColorGrid)
        Dim selected As New List(Of Color)
        AddHandler g.SelectedColorChanged, Sub(s, c) selected.Add(c)
        Assert.Equal(0, g.AddColor(5, 1, 2, 3))
        Assert.Equal(1, g.AddColor(6, 4, 5, 6))
        Assert.Equal(-1, g.AddColor(5, 7, 8, 9))
        Assert.Equal({Color.FromArgb(1, 2, 3), Color.FromArgb(4, 5, 6)}, selected)
        Assert.Equal(6, g.CurrentColorId)
        Assert.Equal(2, Entries(g))
    End Sub

    <Fact>
    Public Sub SelectsByIndexIdAndColour()
        Dim g As ColorGrid = BoundGrid(New HostObject)
        g.CurrentColorIndex = 0
        Assert.Equal(Color.Red.ToArgb(), g.CurrentColor.ToArgb())
        g.CurrentColorId = 2
        Assert.Equal(1, g.CurrentColorIndex)
        g.CurrentColor = Color.FromArgb(0, 0, 255)
        Assert.Equal(3, g.CurrentColorId)
    End Sub

    <Fact>
    Public Sub ChangeColorWritesThroughToTheBoundObject()
        Dim host As New HostObject
        Dim g As ColorGrid = BoundGrid(host)
        g.ChangeColor(9, 1, 10, 20, 30)
        g.CurrentColorIndex = 1
        Assert.Equal(Color.FromArgb(10, 20, 30), g.CurrentColor)
        Assert.Equal({9, 10, 20, 30}, {host.Colors(1).ID, host.Colors(1).R, host.Colors(1).G, host.Colors(1).B})
        Assert.Equal(3, g.AddColor(2, 0, 0, 0))
    End Sub

    <Fact>
    Public Sub ChangeColorRefusesAnIDThatAnotherEntryHolds()
        Dim host As New HostObject
        Dim g As ColorGrid = BoundGrid(host)
        Answer("OK")
        g.ChangeColor(1, 1, 10, 20, 30)
        Assert.Equal(2, host.Colors(1).ID)
        Assert.Equal(255, host.Colors(1).G)
    End Sub

    <Fact>
    Public Sub ClearColorsEmptiesTheGridAndFreesTheIDs()
        Dim g As ColorGrid = BoundGrid(New HostObject)
        g.ClearColors()
        Assert.Equal(0, Entries(g))
        Assert.Equal(-1, g.CurrentColorIndex)
        Assert.Equal(0, g.AddColor(1, 1, 2, 3))
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheEntrySelectsThePreviousAndFreesItsID()
        Dim g As ColorGrid = BoundGrid(New HostObject)
        g.CurrentColorId = 3
        Answer("Yes")
        Part(Of Button)(g, "btnDelete").PerformClick()
        Assert.Equal(2, Entries(g))
        Assert.Equal(2, g.CurrentColorId)
        Assert.Equal(2, g.AddColor(3, 1, 2, 3))
    End Sub

    <Fact>
    Public Sub DeleteIsRefusedWhileASurfaceUsesTheColour()
        Dim g As ColorGrid = BoundGrid(New HostObject)
        g.CurrentColorId = 1
        Answer("OK")
        Part(Of Button)(g, "btnDelete").PerformClick()
        Assert.Equal(3, Entries(g))
        Assert.Equal(-1, g.AddColor(1, 1, 2, 3))
    End Sub

    <Fact>
    Public Sub AddButtonAddsThePickedColourWithTheNextFreeID()
        Dim host As New HostObject
        Dim g As ColorGrid = BoundGrid(host)
        g.ChangeColor(7, 1, 0, 255, 0)
        Dim added As New List(Of Integer)
        AddHandler g.NewColorAdded, Sub(s, c, id) added.Add(id)
        Pick(g, Color.FromArgb(10, 20, 30))
        Part(Of Button)(g, "btnAdd").PerformClick()
        Assert.Equal({2}, added)
        Assert.Equal(4, Entries(g))
        Assert.Equal(2, g.CurrentColorId)
        Dim last As HostColor = host.Colors(3)
        Assert.Equal({2, 10, 20, 30}, {last.ID, last.R, last.G, last.B})
    End Sub

    <Fact>
    Public Sub AddButtonSelectsAColourThatIsAlreadyThere()
        Dim host As New HostObject
        Dim g As ColorGrid = BoundGrid(host)
        Pick(g, Color.Red)
        Part(Of Button)(g, "btnAdd").PerformClick()
        Assert.Equal(3, Entries(g))
        Assert.Equal(1, g.CurrentColorId)
        Assert.Equal(3, host.Colors.Count)
    End Sub

    <Fact>
    Public Sub FlipAndApplyHandTheSettingsToTheHost()
        Dim g As ColorGrid = Shown(New ColorGrid)
        g.GradientFrom = Color.Red
        g.GradientTo = Color.Blue
        Part(Of Button)(g, "btnFlip").PerformClick()
        Assert.Equal({Color.Blue, Color.Red}, {g.GradientFrom, g.GradientTo})
        g.GradientDirection = ColorGrid.GradientDirections.YAxis
        g.BlendColor = Color.Green
        g.BlendAlpha = 100
        g.BlendRate = 0.25
        Dim gradient As Object() = Nothing, blend As Object() = Nothing
        AddHandler g.ApplyColorGradient, Sub(s, f, t, d) gradient = {f, t, d}
        AddHandler g.ApplyColorBlend, Sub(s, c, a, r) blend = {c, a, r}
        Part(Of Button)(g, "btnApplyGradient").PerformClick()
        Part(Of Button)(g, "btnApplyBlend").PerformClick()
        Assert.Equal(New Object() {Color.Blue, Color.Red, ColorGrid.GradientDirections.YAxis}, gradient)
        Assert.Equal(New Object() {Color.Green, 100, 0.25}, blend)
        Dim rate As TextInputbox = Part(Of TextInputbox)(g, "txtBlendRate")
        rate.Text = "x"
        Part(Of Button)(g, "btnApplyBlend").PerformClick()
        Assert.Equal(New Object() {Color.Green, 100, 0.0}, blend)
        Assert.Equal(Color.IndianRed, rate.BackColor)
    End Sub
End Class
