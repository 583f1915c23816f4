Option Compare Text
#Region ".:Imports:."
Imports System.ComponentModel

#End Region
<Serializable(), ToolboxBitmap("C:\Documents\VisualStudioProjects\MyControls\MyControls\Resources\schemasel.bmp")> _
Partial Public Class ColorSchema
#Region ".: Members :.  "
    ''' <summary>
    ''' Holds the subscribers of CheckedChanged in the order they were added; the same delegate can
    ''' be added twice and is then called twice.
    ''' </summary>
    Private eventshandlers As New ArrayList
#End Region


#Region ".:Interfaces:. "

#End Region

#Region ".:Methods:."
#Region ".: Public :.  "
#Region ".: underlying properties :. "
    ''' <summary>
    ''' Hides the inherited BackColor so the inner panel and the control itself always get the same
    ''' colour.
    ''' </summary>
    <Category("Appearance")> _
    Public Overloads Property BackColor() As Color
        Get
            Return prpSchema.BackColor
        End Get
        Set(ByVal value As Color)
            prpSchema.BackColor = value
            MyBase.BackColor = value
        End Set
    End Property

#End Region

#End Region

#Region ".: Private :.  "
    ''' <summary>
    ''' The tooltip is only created when the control loads, so ToolTipAndEvents can run only after
    ''' m_ToolTip is assigned below.
    ''' </summary>
    Private Sub ColorSchema_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        AddHandler Schema1.CheckedChanged, AddressOf Schema_CheckedChanged
        AddHandler Schema2.CheckedChanged, AddressOf Schema_CheckedChanged
        AddHandler Schema3.CheckedChanged, AddressOf Schema_CheckedChanged
        AddHandler Schema4.CheckedChanged, AddressOf Schema_CheckedChanged
        m_ToolTip = New ToolTip


        m_ToolTip.OwnerDraw = True
        ' Setting AutomaticDelay recomputes AutoPopDelay, InitialDelay and ReshowDelay, so those
        ' three must be set after it or their values would be overwritten.
        m_ToolTip.AutomaticDelay = 1000
        m_ToolTip.AutoPopDelay = 2000
        ' FromName resolves the system colour names, so the tooltip follows the current Windows
        ' info colours.
        m_ToolTip.BackColor = Color.FromName("Info")
        m_ToolTip.ForeColor = Color.FromName("InfoText")
        m_ToolTip.InitialDelay = 1500
        m_ToolTip.IsBalloon = True
        m_ToolTip.ReshowDelay = 200
        m_ToolTip.ShowAlways = False
        m_ToolTip.StripAmpersands = True
        m_ToolTip.ToolTipIcon = ToolTipIcon.Info
        m_ToolTip.UseAnimation = True
        m_ToolTip.UseFading = True

        ToolTipAndEvents(Schema1, "Color Schema 1")
        ToolTipAndEvents(Schema2, "Color Schema 2")
        ToolTipAndEvents(Schema3, "Color Schema 3")
        ToolTipAndEvents(Schema4, "Color Schema 4")
    End Sub

#End Region

#End Region

#Region ".:Properties:."

#End Region
    ''' <summary>
    ''' The getter converts the panel Tag to Integer, so the designer's string "1" reads as 1. The
    ''' setter stores any value, but only 1 to 4 check a button; with 7 the Tag reads 7 while the
    ''' old button stays checked.
    ''' </summary>
    <Category("Default")> _
    Public Property Schema() As Integer
        Get
            Return prpSchema.Tag
        End Get
        Set(ByVal Value As Integer)
            ' The button is checked first, while the Tag still holds the old schema, so the handler
            ' skips the old button and reports only the new one.
            Select Case Value
                Case 1
                    Schema1.Checked = True
                Case 2
                    Schema2.Checked = True
                Case 3
                    Schema3.Checked = True
                Case 4
                    Schema4.Checked = True
            End Select
            prpSchema.Tag = Value
        End Set
    End Property
    ''' <summary>
    ''' For a click on 2 while 1 is checked, button 1's tag equals the stored 1 and is skipped.
    ''' Button 2 differs, so it becomes the stored value, is drawn white, and 2 is reported.
    ''' </summary>
    Private Sub Schema_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Schema1.CheckedChanged, Schema2.CheckedChanged, Schema3.CheckedChanged, Schema4.CheckedChanged

        ' A button whose Tag the designer has not set yet (Schema1 is checked before its Tag is
        ' assigned) is skipped, so Schema keeps the designer's 1.
        If IsNumeric(sender.tag) AndAlso CInt(prpSchema.Tag) <> CInt(sender.tag) Then

            prpSchema.Tag = CInt(sender.tag)
            Dim o As Type
            For i As Integer = 0 To prpSchema.Controls.Count() - 1
                o = prpSchema.Controls(i).GetType()
                ' LCase makes the type-name match ignore case; only exact RadioButton types are
                ' greyed, not subclasses.
                If LCase(o.ToString) = LCase("System.Windows.Forms.Radiobutton") Then
                    prpSchema.Controls(i).ForeColor = Color.Gray
                End If
            Next
            sender.ForeColor = Color.White
            RaiseEvent CheckedChanged(Me, CInt(prpSchema.Tag))

        End If
    End Sub

    Private Sub ToolTipAndEvents(ByVal fctrl As Control, ByVal sStr As String)
        m_ToolTip.SetToolTip(fctrl, sStr)
        AddHandler fctrl.MouseHover, AddressOf tooltip_MouseHover
        AddHandler fctrl.MouseLeave, AddressOf tooltip_MouseLeave
    End Sub

    Private Sub tooltip_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The designer gives every button a Hand cursor, so Help only appears on controls with
        ' some other cursor.
        If CType(sender.Cursor, Cursor) <> Cursors.Hand Then
            sender.Cursor = Cursors.Help
        End If
    End Sub

    Private Sub tooltip_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Only a Help cursor is reset, so a Hand cursor survives leaving the control.
        If CType(sender.cursor, Cursor) = Cursors.Help Then
            sender.Cursor = Cursors.Default
        End If
    End Sub

#Region ".:Events:."
    Public Delegate Sub CheckChange(ByVal myself As Object, ByVal SelectedSchema As Integer)

    Public Custom Event CheckedChanged As CheckChange
        AddHandler(ByVal value As CheckChange)
            eventshandlers.Add(value)
        End AddHandler
        RemoveHandler(ByVal value As CheckChange)
            eventshandlers.Remove(value)
        End RemoveHandler
        RaiseEvent(ByVal myself As Object, ByVal SelectedSchema As Integer)
            For Each handler As CheckChange In eventshandlers
                ' Handlers always receive Me as the sender, whatever is passed as myself.
                handler.Invoke(Me, SelectedSchema)
            Next
        End RaiseEvent
    End Event

#End Region

End Class
