Option Compare Text
Imports System.ComponentModel
Imports System.ComponentModel.Design

<System.Drawing.ToolboxBitmap("C:\Documents\VisualStudioProjects\MyControls\MyControls\Resources\schemasel.bmp")> _
<Serializable()> _
Public Class ColorSchemaSmall
    Private WithEvents m_ToolTip As ToolTip = New ToolTip
    ''' <summary>
    ''' Count of schema buttons left visible. Setting the width clips away the buttons past this
    ''' count; their controls are never removed.
    ''' </summary>
    Private m_Num As Integer = 1
    Private m_List As List(Of RadioButton) = New List(Of RadioButton)
    ''' <summary>
    ''' Holds the delegates subscribed to CheckedChanged, in subscription order. A delegate added
    ''' twice is stored twice, so it is also invoked twice.
    ''' </summary>
    Private eventshandlers As ArrayList = New ArrayList

    ''' <summary>
    ''' Overloads this property so the inner panel and the control itself always receive the same
    ''' colour.
    ''' </summary>
    <Category("Appearance")> _
    Public Overloads Property BackColor() As Color
        Get
            Return Me.prpSchema.BackColor
        End Get
        Set(ByVal Value As Color)
            Me.prpSchema.BackColor = Value
            MyBase.BackColor = Value
        End Set
    End Property
    ''' <summary>
    ''' Number of Color Schemas available (min = 1, max = 8
    ''' </summary>
    <DefaultValue(1), _
    Category("Behavior"), _
    TypeConverter(GetType(Integer)), _
    Browsable(True), _
    EditorBrowsable(EditorBrowsableState.Always), _
    Description("Number of Color Schemas available (min = 1, max = 8")> _
     Public Property NumberOfSchemas() As Integer
        Get
            Return Me.m_Num
        End Get
        Set(ByVal value As Integer)
            ' Values outside 1 to 8, or equal to the current count, are ignored without error.
            If Me.m_Num <> value And value > 0 And value < 9 Then
                Me.m_Num = value
                ' Buttons are 24 px wide and placed 26 px apart, so n buttons need n*26-2 px. For
                ' example, 4 gives 102, which is where the fourth button ends (78+24).
                Me.prpSchema.Width = (Me.m_Num * 26) - 2
                Me.Width = (Me.m_Num * 26) - 2
                If Me.prpSchema.Tag > value Then
                    Me.Schema1.Checked = True
                    Me.Schema_CheckedChanged(Me.Schema1, EventArgs.Empty)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Signature of the CheckedChanged event: the sender plus the newly selected schema number, 1
    ''' to 8.
    ''' </summary>
    Public Delegate Sub CheckChange(ByVal myself As Object, ByVal SelectedSchema As Integer)

    ''' <summary>
    ''' Event that fires as a result of checking a Schema RadioButton
    ''' </summary>
    Public Custom Event CheckedChanged As CheckChange

        AddHandler(ByVal value As CheckChange)
            eventshandlers.Add(value)
        End AddHandler

        RemoveHandler(ByVal value As CheckChange)
            eventshandlers.Remove(value)
        End RemoveHandler

        RaiseEvent(ByVal myself As Object, ByVal SelectedSchema As Integer)
            Dim item As CheckChange
            ' Each stored handler is called in order, with this control as the sender.
            For Each item In eventshandlers
                item.Invoke(Me, SelectedSchema)
            Next

        End RaiseEvent
    End Event

    Public Sub New()

        ' This call is required by the Control Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Runs the same width rule as NumberOfSchemas, so a count set before loading takes effect. It
    ''' then builds m_List in button order, so index i always holds the button numbered i+1.
    ''' </summary>
    Private Sub ColorSchemaSmall_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.prpSchema.Width = (Me.m_Num * 26) - 2
        Me.Width = (Me.m_Num * 26) - 2

        Me.m_List = New List(Of RadioButton)
        Me.m_ToolTip = New System.Windows.Forms.ToolTip
        Me.m_List.Add(Me.Schema1)
        Me.m_List.Add(Me.Schema2)
        Me.m_List.Add(Me.Schema3)
        Me.m_List.Add(Me.Schema4)
        Me.m_List.Add(Me.Schema5)
        Me.m_List.Add(Me.Schema6)
        Me.m_List.Add(Me.Schema7)
        Me.m_List.Add(Me.Schema8)
        For i As Integer = 0 To Me.m_List.Count - 1

            AddHandler Me.m_List(i).CheckedChanged, AddressOf Schema_CheckedChanged
            ' Each button gets the tooltip text "Color Schema n" along with the hover and leave
            ' cursor handlers.
            Me.ToolTipAndEvents(Me.m_List(i), "Color Schema " & (i + 1).ToString())

        Next

        ' The tooltip appearance is set after all the buttons are registered.
        Me.m_ToolTip.OwnerDraw = True
        Me.m_ToolTip.AutomaticDelay = 1000
        Me.m_ToolTip.AutoPopDelay = 2000
        Me.m_ToolTip.BackColor = System.Drawing.Color.FromName("Info")
        Me.m_ToolTip.ForeColor = System.Drawing.Color.FromName("InfoText")
        Me.m_ToolTip.InitialDelay = 1500
        Me.m_ToolTip.IsBalloon = True
        Me.m_ToolTip.ReshowDelay = 200
        Me.m_ToolTip.ShowAlways = False
        Me.m_ToolTip.StripAmpersands = True
        Me.m_ToolTip.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.m_ToolTip.UseAnimation = True
        Me.m_ToolTip.UseFading = True
    End Sub
    ''' <summary>
    ''' The selected schema number is kept in prpSchema.Tag, which starts as "1" in the designer.
    ''' The getter converts that Object to Integer implicitly.
    ''' </summary>
    <Category("Default")> _
    Public Property Schema() As Integer
        Get
            Return Me.prpSchema.Tag
        End Get
        Set(ByVal Value As Integer)

            If Me.prpSchema.Tag <> Value And Value > 0 And Value < 9 Then
                Try
                    ' The button is found by name, so this works before Load has filled m_List. It
                    ' is checked while the Tag still holds the old schema, so the handler skips the
                    ' old button, then stores Value, highlights the new one and raises
                    ' CheckedChanged once.
                    CType(Me.prpSchema.Controls("Schema" & Value), RadioButton).Checked = True
                Catch ex As Exception

                End Try
            End If
        End Set
    End Property

    ''' <summary>
    ''' Reads the schema number from the Tag ("1" to "8") of whichever button raised the event.
    ''' </summary>
    Private Sub Schema_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Schema1.CheckedChanged, Schema2.CheckedChanged, Schema3.CheckedChanged, Schema4.CheckedChanged, Schema5.CheckedChanged, Schema6.CheckedChanged, Schema7.CheckedChanged, Schema8.CheckedChanged

        Dim iColorSchema As Integer = 0
        Try

            ' A Tag that is not numeric, or lies outside 1 to 8, leaves iColorSchema at 0.
            If IsNumeric(sender.tag) And sender.tag > 0 And sender.tag < 9 Then iColorSchema = sender.tag
        Catch ex As Exception

        End Try
        If iColorSchema <> 0 Then
            ' Re-checking the already stored schema does nothing and raises no event.
            If CInt(Me.prpSchema.Tag) <> iColorSchema Then
                Me.prpSchema.Tag = iColorSchema

                ' Greys every button, then whitens only the sender, so exactly one number stands
                ' out.
                For Each b As Control In Me.prpSchema.Controls
                    b.ForeColor = Color.Gray
                Next
                sender.ForeColor = Color.White
                RaiseEvent CheckedChanged(Me, iColorSchema)

            End If
        End If
    End Sub
    ''' <summary>
    ''' Attaches the tooltip text and the cursor handlers to a single control.
    ''' </summary>
    Private Sub ToolTipAndEvents(ByVal fCtrl As Control, ByVal sStr As String)
        Me.m_ToolTip.SetToolTip(fCtrl, sStr)
        AddHandler fCtrl.MouseHover, AddressOf tooltip_MouseHover
        AddHandler fCtrl.MouseLeave, AddressOf tooltip_MouseLeave
    End Sub
    Private Sub tooltip_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The designer gives every schema button the Hand cursor, so these buttons keep Hand; only
        ' other controls switch to Help.
        If CType(sender.Cursor, Cursor) <> Cursors.Hand Then sender.Cursor = Cursors.Help
    End Sub
    Private Sub tooltip_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Restores the default cursor only if the hover handler had set Help.
        If CType(sender.cursor, Cursor) = Cursors.Help Then sender.Cursor = Cursors.Default
    End Sub


End Class
