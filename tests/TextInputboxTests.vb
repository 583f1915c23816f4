Imports System.IO
Imports MyControls

Public Class TextInputboxTests

    Private Shared Function Box(ByVal type As Globals.DataTypes, ByVal check As Globals.ExtendedCheck, ByVal text As String) As TextInputbox
        Dim b As New TextInputbox With {.datatype = type, .ValueExtendedCheck = check}
        b.Text = text
        Return b
    End Function

    <Fact>
    Public Sub ValidatesAgainstItsDatatypeAndReportsEachChangeOnce()
        Dim t As New TextInputbox With {.datatype = Globals.DataTypes.Rotation}
        Dim events As New List(Of Boolean)
        AddHandler t.ErrorStatusChanged, Sub(s, e) events.Add(e)
        t.Text = "360"
        Assert.False(t.ValidateData())
        Assert.False(t.ValidateData())
        Assert.True(t.isError)
        Assert.Equal(t.ErrorBackColor, t.BackColor)
        t.Text = "359"
        Assert.True(t.ValidateData())
        Assert.False(t.isError)
        Assert.Equal(t.NormalBackColor, t.BackColor)
        Assert.Equal({True, False}, events)
    End Sub

    <Fact>
    Public Sub ShadowStopsAt100()
        Assert.True(Box(Globals.DataTypes.Shadow, Globals.ExtendedCheck.None, "100").ValidateData())
        Assert.False(Box(Globals.DataTypes.Shadow, Globals.ExtendedCheck.None, "150").ValidateData())
    End Sub

    <Fact>
    Public Sub AutovalidateChecksEachTextChange()
        Dim t As New TextInputbox With {.datatype = Globals.DataTypes.UnsignedInteger, .Autovalidate = True}
        Dim changes As Integer = 0
        AddHandler t.TextValueChanged, Sub(s, e) changes += 1
        t.Text = "-5"
        Assert.True(t.isError)
        t.Text = "5"
        Assert.False(t.isError)
        Assert.Equal(2, changes)
    End Sub

    <Fact>
    Public Sub EmptyIsOkayForgivesOnlyAnEmptyBox()
        Assert.True(Box(Globals.DataTypes.UnsignedInteger, Globals.ExtendedCheck.EmptyIsOkay, "").ValidateData())
        Assert.False(Box(Globals.DataTypes.UnsignedInteger, Globals.ExtendedCheck.EmptyIsOkay, "x").ValidateData())
        Assert.False(Box(Globals.DataTypes.UnsignedInteger, Globals.ExtendedCheck.None, "").ValidateData())
    End Sub

    <Fact>
    Public Sub MaxLengthHoldsForTextSetInCode()
        Dim t As TextInputbox = Box(Globals.DataTypes.Anything, Globals.ExtendedCheck.None, "abcd")
        t.MaxLength = 3
        Assert.False(t.ValidateData())
    End Sub

    <Fact>
    Public Sub ExtendedChecksRefuseWhatTheyName()
        Dim file As String = Path.GetTempFileName()
        Dim dir As String = Path.GetTempPath()
        Dim missing As String = Path.Combine(dir, "missing-dir")
        Assert.True(Box(Globals.DataTypes.Anything, Globals.ExtendedCheck.CheckInputFile, file).ValidateData())
        Assert.False(Box(Globals.DataTypes.Anything, Globals.ExtendedCheck.CheckInputFile, file & ".missing").ValidateData())
        Assert.True(Box(Globals.DataTypes.Anything, Globals.ExtendedCheck.CheckOutputFile, Path.Combine(dir, "new.txt")).ValidateData())
        Assert.False(Box(Globals.DataTypes.Anything, Globals.ExtendedCheck.CheckOutputFile, Path.Combine(missing, "new.txt")).ValidateData())
        Assert.False(Box(Globals.DataTypes.Anything, Globals.ExtendedCheck.CheckOutputFile, "").ValidateData())
        Assert.True(Box(Globals.DataTypes.Anything, Globals.ExtendedCheck.CheckDirectory, dir).ValidateData())
        Assert.False(Box(Globals.DataTypes.Anything, Globals.ExtendedCheck.CheckDirectory, missing).ValidateData())
        Assert.False(Box(Globals.DataTypes.SignedLong, Globals.ExtendedCheck.NoZero, "0.0").ValidateData())
        Assert.True(Box(Globals.DataTypes.SignedLong, Globals.ExtendedCheck.NoZero, "0.5").ValidateData())
        IO.File.Delete(file)
    End Sub

    <Fact>
    Public Sub ADisabledBoxOnlyReturnsTheResult()
        Dim t As TextInputbox = Box(Globals.DataTypes.UnsignedInteger, Globals.ExtendedCheck.None, "x")
        t.Enabled = False
        Dim events As Integer = 0
        AddHandler t.ErrorStatusChanged, Sub(s, e) events += 1
        Assert.False(t.ValidateData())
        Assert.False(t.isError)
        Assert.Equal(0, events)
    End Sub
End Class
