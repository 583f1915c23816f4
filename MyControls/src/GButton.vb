Option Compare Text

Imports System.ComponentModel
Imports System.Drawing.Drawing2D

''' <summary>
''' Button whose face is a gradient from BeginColor to EndColor, with its Text in ForeColor. While
''' disabled it uses BeginColorDisabled, EndColorDisabled and ForeColorDisabled instead. A change of
''' these colours shows after the next Refresh.
''' </summary>
Public Class GButton
    Inherits Button

    <Category("Appearance")> Public Property BeginColor As Color
    <Category("Appearance")> Public Property EndColor As Color
    <Category("Appearance")> Public Property BeginColorDisabled As Color
    <Category("Appearance")> Public Property EndColorDisabled As Color
    <Category("Appearance")> Public Property ForeColorDisabled As Color

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim r As New Rectangle(0, 0, Me.Width, Me.Height)
        Using br As New LinearGradientBrush(r, If(Me.Enabled, BeginColor, BeginColorDisabled), If(Me.Enabled, EndColor, EndColorDisabled), LinearGradientMode.Vertical)
            e.Graphics.FillRectangle(br, r)
        End Using
        ControlPaint.DrawBorder(e.Graphics, r, Color.Gray, ButtonBorderStyle.Solid)
        TextRenderer.DrawText(e.Graphics, Me.Text, Me.Font, r, If(Me.Enabled, Me.ForeColor, ForeColorDisabled), TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
    End Sub
End Class
