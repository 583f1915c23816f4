Imports MyControls

Public Class ThreeValWithAutoTests

    <Fact>
    Public Sub ReadsThreeValuesAndReportsAnErrorOnce()
        Dim t As ThreeValWithAuto = Shown(New ThreeValWithAuto With {.DataType = Globals.DataTypes.SignedLong})
        t.X = 1.5
        t.Y = 2
        t.Z = -3
        Assert.Equal({1.5, 2.0, -3.0}, {t.X, t.Y, t.Z})
        Dim events As New List(Of Boolean)
        AddHandler t.ErrorStatusChanged, Sub(s, e) events.Add(e)
        Part(Of TextBox)(t, "TextBox2").Text = "2b"
        Part(Of TextBox)(t, "TextBox3").Text = "x"
        Assert.True(t.isError)
        Assert.Equal({True}, events)
    End Sub

    <Fact>
    Public Sub PropCopiesXAndAutoSetsOne()
        Dim t As ThreeValWithAuto = Shown(New ThreeValWithAuto With {.ShowAuto = True, .ShowProp = True})
        Assert.Equal(420, Part(Of Panel)(t, "pThreeValPanel").Width)
        t.X = 4
        Part(Of Button)(t, "btnPropScale").PerformClick()
        Assert.True(t.Prop)
        Assert.Equal({4.0, 4.0, 4.0}, {t.X, t.Y, t.Z})
        Assert.Equal(4.0, t.Scale)
        Part(Of Button)(t, "bAutoScale").PerformClick()
        Assert.True(t.Auto)
        Assert.False(t.Prop)
        Assert.Equal({1.0, 1.0, 1.0}, {t.X, t.Y, t.Z})
        Assert.False(Part(Of TextBox)(t, "TextBox1").Visible)
    End Sub

    <Fact>
    Public Sub HidingAToggleSwitchesItsModeOff()
        Dim t As ThreeValWithAuto = Shown(New ThreeValWithAuto With {.ShowAuto = True, .ShowProp = True})
        Part(Of Button)(t, "bAutoScale").PerformClick()
        t.ShowAuto = False
        Assert.False(t.Auto)
        Assert.True(Part(Of TextBox)(t, "TextBox1").Visible)
        Assert.Equal(375, Part(Of Panel)(t, "pThreeValPanel").Width)
        Part(Of Button)(t, "btnPropScale").PerformClick()
        t.ShowProp = False
        Assert.False(t.Prop)
        Assert.True(Part(Of TextBox)(t, "TextBox2").Visible)
    End Sub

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
