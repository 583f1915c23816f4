Imports System.IO
Imports MyControls

Public Class ExtendedCheckTests

    Private Function Box(ByVal check As Globals.ExtendedCheck, ByVal text As String) As TextInputbox
        Dim b As New TextInputbox
        b.datatype = Globals.DataTypes.Anything
        b.ValueExtendedCheck = check
        b.Text = text
        Return b
    End Function

    <Fact>
    Public Sub CheckInputFileAcceptsAnExistingFileOnly()
        Dim f As String = Path.GetTempFileName()
        Assert.True(Box(Globals.ExtendedCheck.CheckInputFile, f).ValidateData())
        Assert.False(Box(Globals.ExtendedCheck.CheckInputFile, f & ".missing").ValidateData())
        File.Delete(f)
    End Sub

    <Fact>
    Public Sub CheckOutputFileWantsTheFolderOnly()
        Dim dir As String = Path.GetTempPath()
        Assert.True(Box(Globals.ExtendedCheck.CheckOutputFile, Path.Combine(dir, "new.txt")).ValidateData())
        Assert.False(Box(Globals.ExtendedCheck.CheckOutputFile, Path.Combine(dir, "missing-dir", "new.txt")).ValidateData())
    End Sub

    <Fact>
    Public Sub CheckDirectoryWantsAnExistingFolder()
        Assert.True(Box(Globals.ExtendedCheck.CheckDirectory, Path.GetTempPath()).ValidateData())
        Assert.False(Box(Globals.ExtendedCheck.CheckDirectory, Path.Combine(Path.GetTempPath(), "missing-dir")).ValidateData())
    End Sub

    <Fact>
    Public Sub NoZeroRefusesZero()
        Dim t As TextInputbox = Box(Globals.ExtendedCheck.NoZero, "0.0")
        t.datatype = Globals.DataTypes.SignedLong
        Assert.False(t.ValidateData())
        t.Text = "0.5"
        Assert.True(t.ValidateData())

        Dim n As New NumberInputbox
        n.datatype = Globals.intDataTypes.Alpha
        n.ValueExtendedCheck = Globals.intExtendedCheck.NoZero
        n.Text = "0"
        Assert.False(n.intValidate())
        n.Text = "7"
        Assert.True(n.intValidate())
    End Sub
End Class
