Imports MyControls

''' <summary>
''' Shows one of each control and writes a console line for each event they raise. It does the
''' host's part: it binds the ColorGrid to a stand-in of the host's 3D object (stubs/).
''' </summary>
Public Module Program

    Private ReadOnly form As New Form With {.Text = "MyControls example", .Width = 760, .Height = 680, .AutoScroll = True}
    Private top As Integer = 10

    <STAThread>
    Public Sub Main()
        Dim text As New TextInputbox With {.datatype = Globals.DataTypes.SignedLong, .Autovalidate = True}
        AddHandler text.ErrorStatusChanged, Sub(s, e) Log("TextInputbox ErrorStatusChanged", e)
        AddHandler text.TextValueChanged, Sub(s, e) Log("TextInputbox TextValueChanged", text.Text)
        Place("TextInputbox", text)

        Dim number As New NumberInputbox With {.Maximum = 255, .datatype = Globals.intDataTypes.Alpha, .ValueExtendedCheck = Globals.intExtendedCheck.NoZero, .IntAutovalidate = True}
        AddHandler number.ErrorStatusChanged, Sub(s, e) Log("NumberInputbox ErrorStatusChanged", e)
        AddHandler number.TextValueChanged, Sub(s, e) Log("NumberInputbox TextValueChanged", number.Text, number.isError)
        Place("NumberInputbox", number)

        Dim onOff As New OnOffInputControl
        AddHandler onOff.CheckedChanged, Sub(s, e) Log("OnOffInputControl CheckedChanged", e)
        Place("OnOffInputControl", onOff)

        Dim angles As New RotationAnglesInputControl
        AddHandler angles.ErrorStatusChanged, Sub(s, e) Log("RotationAnglesInputControl ErrorStatusChanged", e)
        AddHandler angles.ValueChanged, Sub(s) Log("RotationAnglesInputControl ValueChanged", angles.XAngle, angles.YAngle, angles.ZAngle)
        Place("RotationAngles", angles)

        Dim three As New ThreeValWithAuto With {.DataType = Globals.DataTypes.SignedLong, .ShowAuto = True, .ShowProp = True}
        AddHandler three.ErrorStatusChanged, Sub(s, e) Log("ThreeValWithAuto ErrorStatusChanged", e)
        AddHandler three.ValueChanged, Sub(s)
                                           If three.isError Then Log("ThreeValWithAuto ValueChanged", "isError") Else Log("ThreeValWithAuto ValueChanged", three.X, three.Y, three.Z, three.Scale)
                                       End Sub
        Place("ThreeValWithAuto", three)

        Dim rgb As New RGBColorInput
        AddHandler rgb.ErrorStatusChanged, Sub(s, e) Log("RGBColorInput ErrorStatusChanged", e)
        AddHandler rgb.ValueChanged, Sub(s) Log("RGBColorInput ValueChanged", rgb.ToHexColor, rgb.toRGB)
        Place("RGBColorInput", rgb)

        Dim host As New Stubs.HostObject
        For Each c As Color In {Color.Red, Color.Lime, Color.Blue, Color.Yellow}
            host.Colors.AddByRef(host.Colors.ColorInput(host.Colors.Count + 1, c.R, c.G, c.B, 255))
        Next
        For Each id As Integer In {1, 3}
            host.Surfaces.Add(New Stubs.HostSurface With {.ColorID = id})
        Next
        Dim grid As New ColorGrid
        For Each c As Stubs.HostColor In host.Colors
            grid.AddColor(c.ID, c.R, c.G, c.B)
        Next
        grid.VOBJ(host)
        ' Printed once the click that changed the object has finished.
        Dim printHost As Action = Sub() Log("Host colours", host.Colors.ConvertAll(Function(c) c.ID & "=(" & c.R & "," & c.G & "," & c.B & ")").ToArray())
        AddHandler grid.SelectedColorChanged, Sub(s, c)
                                                  Log("ColorGrid SelectedColorChanged", c, grid.CurrentColorId)
                                                  If form.Visible Then form.BeginInvoke(printHost)
                                              End Sub
        AddHandler grid.NewColorAdded, Sub(s, c, id) Log("ColorGrid NewColorAdded", c, id)
        AddHandler grid.ApplyColorGradient, Sub(s, f, t, d) Log("ColorGrid ApplyColorGradient", f, t, d)
        AddHandler grid.ApplyColorBlend, Sub(s, c, a, r) Log("ColorGrid ApplyColorBlend", c, a, r)
        Place("ColorGrid", grid)

        Dim schema As New ColorSchema
        AddHandler schema.CheckedChanged, Sub(s, n) Log("ColorSchema CheckedChanged", n)
        Place("ColorSchema", schema)

        Dim small As New ColorSchemaSmall With {.NumberOfSchemas = 8}
        AddHandler small.CheckedChanged, Sub(s, n) Log("ColorSchemaSmall CheckedChanged", n)
        Place("ColorSchemaSmall", small)

        Application.Run(form)
    End Sub

    Private Sub Place(ByVal caption As String, ByVal c As Control)
        form.Controls.Add(New Label With {.Text = caption, .Left = 10, .Top = top + 4, .Width = 140})
        c.Left = 150
        c.Top = top
        form.Controls.Add(c)
        top += c.Height + 10
    End Sub

    Private Sub Log(ByVal what As String, ByVal ParamArray values() As Object)
        Console.WriteLine(what & ": " & String.Join(", ", values))
    End Sub
End Module
