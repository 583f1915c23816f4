Imports MyControls

Public Class NumberInputboxTests

    <Fact>
    Public Sub AutovalidatesAndReportsOnlyChangesOfState()
        Dim n As NumberInputbox = Shown(New NumberInputbox With {.Maximum = 1000, .datatype = Globals.intDataTypes.Alpha,
                                        .ValueExtendedCheck = Globals.intExtendedCheck.NoZero, .DefaultValue = 7, .IntAutovalidate = True})
        Dim events As New List(Of Boolean)
        AddHandler n.ErrorStatusChanged, Sub(s, e) events.Add(e)
        n.Text = "300"
        Assert.True(n.isError)
        n.Text = "0"
        Assert.True(n.isError)
        n.Text = "20"
        Assert.False(n.isError)
        n.Text = ""
        Assert.Equal("7", n.Text)
        Assert.False(n.isError)
        Assert.Equal({True, False}, events)
    End Sub

    <Fact>
    Public Sub IntValidateChecksThePatternThenNoZero()
        Dim n As New NumberInputbox With {.Maximum = 1000, .datatype = Globals.intDataTypes.Alpha}
        Dim changes As Integer = 0
        AddHandler n.TextValueChanged, Sub(s, e) changes += 1
        n.Text = "256"
        Assert.False(n.intValidate())
        n.Text = "0"
        Assert.True(n.intValidate())
        n.ValueExtendedCheck = Globals.intExtendedCheck.NoZero
        Assert.False(n.intValidate())
        Assert.True(n.isError)
        Assert.Equal(3, changes)
    End Sub
End Class
