''' <summary>
''' Test helpers: a shown Form to host a control, as a program does (so its Load handler runs), the
''' designer parts of a control by name, and an answer to the next modal window.
''' </summary>
Friend Module Host

    Friend Function Shown(Of T As Control)(ByVal c As T) As T
        Dim f As New Form With {.Width = 700, .Height = 400}
        f.Controls.Add(c)
        f.Show()
        Application.DoEvents()
        Return c
    End Function

    Friend Function Part(Of T As Control)(ByVal owner As Control, ByVal name As String) As T
        Return CType(owner.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>
    ''' Types text into a NumericUpDown's edit box, as a user does.
    ''' </summary>
    Friend Sub Type(ByVal box As NumericUpDown, ByVal text As String)
        box.Controls.OfType(Of TextBox)().First().Text = text
    End Sub

    ''' <summary>
    ''' When the next modal window opens, runs choose (if any) and presses its button captioned
    ''' caption.
    ''' </summary>
    Friend Sub Answer(ByVal caption As String, Optional ByVal choose As Action = Nothing)
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   If f.Modal Then
                                       t.Stop()
                                       If choose IsNot Nothing Then choose()
                                       For Each b As Control In f.Controls
                                           If b.Text = caption Then CType(b, Button).PerformClick()
                                       Next
                                       Return
                                   End If
                               Next
                           End Sub
        t.Start()
    End Sub
End Module
