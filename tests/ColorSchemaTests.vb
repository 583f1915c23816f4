Imports System.ComponentModel
Imports MyControls

Public Class ColorSchemaTests

    <Fact>
    Public Sub ClickingASchemaReportsItOnce()
        Dim c As ColorSchema = Shown(New ColorSchema)
        Assert.Equal(1, c.Schema)
        Dim events As New List(Of Integer)
        AddHandler c.CheckedChanged, Sub(s, n) events.Add(n)
        Part(Of RadioButton)(c, "Schema3").PerformClick()
        Assert.Equal({3}, events)
        Assert.Equal(3, c.Schema)
        c.Schema = 2
        Assert.True(Part(Of RadioButton)(c, "Schema2").Checked)
        Assert.Equal({3, 2}, events)
    End Sub

    <Fact>
    Public Sub SmallShowsItsNumberOfSchemasAndReportsTheChosenOne()
        Dim c As ColorSchemaSmall = Shown(New ColorSchemaSmall With {.NumberOfSchemas = 5})
        Assert.Equal(5 * 26 - 2, c.Width)
        c.NumberOfSchemas = 9
        Assert.Equal(5 * 26 - 2, c.Width)
        Dim events As New List(Of Integer)
        AddHandler c.CheckedChanged, Sub(s, n) events.Add(n)
        Part(Of RadioButton)(c, "Schema4").PerformClick()
        Assert.Equal({4}, events)
        c.Schema = 2
        Assert.True(Part(Of RadioButton)(c, "Schema2").Checked)
        Assert.Equal(Color.White, Part(Of RadioButton)(c, "Schema2").ForeColor)
        Assert.Equal(Color.Gray, Part(Of RadioButton)(c, "Schema4").ForeColor)
        Assert.Equal({4, 2}, events)
        Assert.Equal(2, c.Schema)
    End Sub

    <Fact>
    Public Sub SmallKeepsWhatTheDesignerSetsBeforeLoad()
        Dim c As New ColorSchemaSmall
        c.NumberOfSchemas = 4
        Assert.True(TypeDescriptor.GetProperties(c)("NumberOfSchemas").ShouldSerializeValue(c))
        c.Schema = 3
        Shown(c)
        Assert.Equal(3, c.Schema)
        Assert.True(Part(Of RadioButton)(c, "Schema3").Checked)
        Assert.Equal(Color.White, Part(Of RadioButton)(c, "Schema3").ForeColor)
        Assert.Equal(Color.Gray, Part(Of RadioButton)(c, "Schema1").ForeColor)
    End Sub

    <Fact>
    Public Sub SmallGoesBackToSchema1OnlyWhenFewerSchemasHideTheChosenOne()
        Dim c As ColorSchemaSmall = Shown(New ColorSchemaSmall With {.NumberOfSchemas = 5})
        Part(Of RadioButton)(c, "Schema3").PerformClick()
        Dim events As New List(Of Integer)
        AddHandler c.CheckedChanged, Sub(s, n) events.Add(n)
        c.NumberOfSchemas = 8
        Assert.Equal(3, c.Schema)
        Assert.True(Part(Of RadioButton)(c, "Schema3").Checked)
        Assert.Empty(events)
        c.NumberOfSchemas = 2
        Assert.Equal(1, c.Schema)
        Assert.True(Part(Of RadioButton)(c, "Schema1").Checked)
        Assert.Equal({1}, events)
    End Sub
End Class
