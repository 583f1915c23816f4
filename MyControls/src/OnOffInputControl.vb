Option Compare Text

Imports System.ComponentModel

''' <summary>
''' The attribute only sets the toolbox icon.
''' </summary>
<ToolboxBitmap("C:\Documents\VisualStudioProjects\MyControls\MyControls\Resources\OnOff.bmp")> _
Public Class OnOffInputControl
#Region " Private Members"

    ''' <summary>
    ''' Last state reported through CheckedChanged. The Checked setter updates it without raising
    ''' the event, so only clicks that change the state notify handlers.
    ''' </summary>
    Private m_OldChecked As Boolean = False

    ''' <summary>
    ''' Besides the tab stops, this decides whether On_KeyDown swallows arrow keys.
    ''' </summary>
    Private m_EnableTabStops As Boolean = False


    ''' <summary>
    ''' Handler list behind CheckedChanged. Handlers run in the order they were added.
    ''' </summary>
    Private eventshandlers As ArrayList = New ArrayList
    Public Delegate Sub CheckChange(ByVal myself As Object, ByVal bChecked As Boolean)
    Public Custom Event CheckedChanged As CheckChange
        AddHandler(ByVal value As CheckChange)
            eventshandlers.Add(value)
        End AddHandler
        RemoveHandler(ByVal value As CheckChange)
            eventshandlers.Remove(value)
        End RemoveHandler
        RaiseEvent(ByVal myself As Object, ByVal bChecked As Boolean)
            For Each handler As CheckChange In eventshandlers
                ' Handlers receive this control and RadioButton1's state, whatever arguments
                ' RaiseEvent was given.
                handler.Invoke(Me, RadioButton1.Checked)
            Next
        End RaiseEvent
    End Event
#End Region
#Region " Public Properties "
    ''' <summary>
    ''' The switch state is RadioButton1.Checked, the ON button. The setter repaints both buttons
    ''' through SetSwitch.
    ''' </summary>
    <Category("Default")> _
    Public Property Checked() As Boolean
        'Allows Read/Write property of the child button, Checked
        Get
            Return RadioButton1.Checked
        End Get
        Set(ByVal Value As Boolean)
            RadioButton1.Checked = Value
            m_OldChecked = RadioButton1.Checked
            If RadioButton1.Checked Then
                Me.SetSwitch(RadioButton1, RadioButton2, 1)
            Else
                Me.SetSwitch(RadioButton1, RadioButton2, 0)
            End If
        End Set
    End Property

    <Category("Behavior")> _
    Public Property EnableTabstops() As Boolean
        Get
            Return m_EnableTabStops
        End Get
        Set(ByVal Value As Boolean)
            ' Returns early when the value is unchanged. Otherwise the control, the panel and both
            ' buttons get the same tab stop setting together.
            If m_EnableTabStops = Value Then
                Exit Property
            End If
            Panel1.TabStop = Value
            Me.TabStop = Value
            RadioButton1.TabStop = Value
            RadioButton2.TabStop = Value
            m_EnableTabStops = Value
        End Set
    End Property

    ''' <summary>
    ''' Panel, control and caption share one colour. The buttons keep their own colours, which
    ''' SetSwitch manages.
    ''' </summary>
    <Category("Appearance")> _
    Public Property BackColor() As Color
        Get
            Return Panel1.BackColor
        End Get

        Set(ByVal Value As Color)
            Panel1.BackColor = Value
            MyBase.BackColor = Value
            Label1.BackColor = Value
            Me.Refresh()
        End Set
    End Property

    ''' <summary>
    ''' Affects the caption only, not the buttons.
    ''' </summary>
    <Category("Appearance")> _
    Public Property LabelForeColor() As Color
        Get
            Return Label1.ForeColor
        End Get
        Set(ByVal Value As Color)
            Label1.ForeColor = Value
            Me.Refresh()
        End Set
    End Property

    <Category("Appearance")> _
    Public Property LabelFont() As Font
        Get
            Return Label1.Font
        End Get
        Set(ByVal Value As Font)
            Label1.Font = Value
            Me.Refresh()
        End Set
    End Property

    ''' <summary>
    ''' Clearing the caption hides it, moves both buttons left and shrinks the panel and the control
    ''' by 30 pixels, the caption's designer width. For example, a control 112 wide becomes 82.
    ''' Restoring a caption reverses this. Resizing only on a change between empty and non-empty
    ''' keeps repeated sets from shifting things again.
    ''' </summary>
    <Category("Data")> _
    Public Property Label() As String
        Get
            Return Label1.Text
        End Get
        Set(ByVal Value As String)
            ' A binary comparison, so a change of letter case alone, e.g. "X:" to "x:", is applied
            ' despite Option Compare Text; Nothing still counts as "".
            If StrComp(Label1.Text, Value, CompareMethod.Binary) = 0 Then
                Exit Property
            End If
            If Value = "" Then
                Label1.Visible = False
                RadioButton1.Left = RadioButton1.Left - 30
                RadioButton2.Left = RadioButton2.Left - 30
                Panel1.Width = Panel1.Width - 30
                Me.Width = Me.Width - 30
            ElseIf Label1.Text = "" Then
                Me.Width = Me.Width + 30
                Panel1.Width = Panel1.Width + 30
                RadioButton2.Left = RadioButton2.Left + 30
                RadioButton1.Left = RadioButton1.Left + 30
                Label1.Visible = True
            End If
            Label1.Text = Value
            Me.Refresh()
        End Set
    End Property

#End Region

#Region " Events "
    Private Sub OnOffInputControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Click is handled rather than CheckedChanged, so setting Checked in code never reaches
        ' SwitchValue.
        AddHandler RadioButton1.Click, AddressOf Me.SwitchValue
        AddHandler RadioButton2.Click, AddressOf Me.SwitchValue
    End Sub


    Private Sub On_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioButton1.KeyDown, RadioButton2.KeyDown
        ' With tab stops disabled, arrow-key presses on either button are suppressed. With them
        ' enabled, arrow keys pass through.
        If Not (m_EnableTabStops) Then
            If (e.KeyCode = Keys.Left) Or (e.KeyCode = Keys.Right) Or (e.KeyCode = Keys.Up) Or (e.KeyCode = Keys.Down) Then
                e.SuppressKeyPress = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Repaints on every click but raises CheckedChanged only when the state differs from the last
    ''' one reported, e.g. clicking ON while already on notifies nobody.
    ''' </summary>
    Private Sub SwitchValue(ByVal sender As Object, ByVal e As System.EventArgs)
        If RadioButton1.Checked Then
            Me.SetSwitch(RadioButton1, RadioButton2, 1)
        Else
            Me.SetSwitch(RadioButton1, RadioButton2, 0)
        End If
        If m_OldChecked <> RadioButton1.Checked Then
            m_OldChecked = RadioButton1.Checked
            RaiseEvent CheckedChanged(Me, RadioButton1.Checked)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' isOn 1 lights the ON button lime green with a bold font and dims the OFF button. Any other
    ''' value does the reverse, with dark red on OFF. Fonts are built anew on every call from the
    ''' control's Font, not from the button fonts set in the designer. The arguments are late-bound
    ''' Objects.
    ''' </summary>
    Private Sub SetSwitch(ByRef OnSwitch As Object, ByRef OffSwitch As Object, ByVal isOn As Integer)
        Dim newFont As Object = New System.Drawing.Font(Me.Font, FontStyle.Bold)
        Dim oldFont As Object = New System.Drawing.Font(Me.Font, FontStyle.Regular)
        If isOn = 1 Then
            OnSwitch.BackColor = System.Drawing.Color.LimeGreen
            OnSwitch.ForeColor = System.Drawing.Color.White
            OnSwitch.Font = newFont
            OffSwitch.BackColor = System.Drawing.Color.FromArgb(255, 50, 50, 50)
            OffSwitch.ForeColor = System.Drawing.Color.White
            OffSwitch.Font = oldFont
        Else

            OnSwitch.BackColor = System.Drawing.Color.FromArgb(255, 50, 50, 50)
            OnSwitch.ForeColor = System.Drawing.Color.White
            OnSwitch.Font = oldFont
            OffSwitch.BackColor = System.Drawing.Color.DarkRed
            OffSwitch.ForeColor = System.Drawing.Color.White
            OffSwitch.Font = newFont
        End If
    End Sub
End Class
