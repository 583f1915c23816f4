<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TextInputbox
    Inherits System.Windows.Forms.TextBox

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
      Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ErrorBackColor = System.Drawing.Color.IndianRed
        Me.ValueExtendedCheck = MyControls.Globals.ExtendedCheck.None
        Me.ErrorForeColor = System.Drawing.Color.White
        Me.NormalBackColor = Me.BackColor
        Me.NormalForeColor = Me.ForeColor
        Me.DefaultValue = 0.0R
        Me.RegExCheck = ""
        Me.isError = False
        Me.Autovalidate = False
        Me.AutoSize = False
        Me.Text = CStr(Me.DefaultValue)

    End Sub
End Class
