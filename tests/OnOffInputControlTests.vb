Imports MyControls

Public Class OnOffInputControlTests

    <Fact>
    Public Sub ClicksSwitchAndReportEachChangeOnce()
        Dim o As OnOffInputControl = Shown(New OnOffInputControl)
        Dim events As New List(Of Boolean)
        AddHandler o.CheckedChanged, Sub(s, c) events.Add(c)
        Part(Of RadioButton)(o, "RadioButton1").PerformClick()
        Part(Of RadioButton)(o, "RadioButton1").PerformClick()
        Assert.True(o.Checked)
        Part(Of RadioButton)(o, "RadioButton2").PerformClick()
        Assert.False(o.Checked)
        Assert.Equal({True, False}, events)
    End Sub

    <Fact>
    Public Sub CheckedSetInCodeRaisesNothing()
        Dim o As OnOffInputControl = Shown(New OnOffInputControl)
        Dim events As Integer = 0
        AddHandler o.CheckedChanged, Sub(s, c) events += 1
        o.Checked = True
        Part(Of RadioButton)(o, "RadioButton1").PerformClick()
        Assert.True(o.Checked)
        Assert.Equal(0, events)
    End Sub

    <Fact>
    Public Sub AnEmptyLabelNarrowsTheControl()
        Dim o As New OnOffInputControl
        Dim width As Integer = o.Width
        o.Label = ""
        Assert.Equal(width - 30, o.Width)
        o.Label = "Y:"
        Assert.Equal(width, o.Width)
    End Sub
End Class
