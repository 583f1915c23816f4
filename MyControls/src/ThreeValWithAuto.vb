Option Compare Text

<Serializable()> _
<System.Drawing.ToolboxBitmap("C:\Documents\VisualStudioProjects\MyControls\MyControls\Resources\TriInput.bmp")> _
Partial Public Class ThreeValWithAuto
    Inherits System.Windows.Forms.UserControl

#Region " Var and UI elements "
    Private bError As Boolean = False
    Private bXError As Boolean = False
    Private bYError As Boolean = False
    Private bZError As Boolean = False
    Private bIsLoading As Boolean = True
    Private WithEvents m_ToolTip As ToolTip
    Private m_DefaultValue As Object = 1
    Private m_ShowAuto As Boolean = False
    Private m_ShowProp As Boolean = False
    Private m_Prop As Boolean = False
    Private m_Auto As Boolean = False
    Private m_Initializing As Boolean = True
    Private m_AutoValidate As Boolean = False
    Private m_ErrorForeColor As Color = Color.White
    Private m_ErrorBackColor As Color = Color.IndianRed
    Private m_DataType As Globals.DataTypes = Globals.DataTypes.Anything
    Private m_ValueExtendedCheck As Globals.ExtendedCheck = Globals.ExtendedCheck.None
    Private m_BackColor As Color = Color.Transparent
    Private m_ForeColor As Color
    Private m_LabelFontColor As Color = Color.Yellow
    Private m_TextBackColor As Color
    Private m_TextForeColor As Color
    Private m_NormalBackColor As Color
    Private m_NormalForeColor As Color
    Private m_LabelFont As Font = New Font("Lucida Console", 12.0!, FontStyle.Bold, GraphicsUnit.Pixel, CType(0, Byte))
    Private ErrorStatusChangeEventsHandlers As New ArrayList
    Private valchangeeventshandlers As New ArrayList
#End Region

#Region " Properties "

#Region " Behavior "

    ''' <summary>
    ''' True while at least one of the three boxes is in error; EvaluateData keeps this flag up to
    ''' date.
    ''' </summary>
    <System.ComponentModel.Category("Behavior")> _
    Public ReadOnly Property isError() As Boolean
        Get
            Return bError
        End Get
    End Property

    <System.ComponentModel.Category("Behavior")> _
    Public Property AutovalidateValues() As Boolean
        Get
            Return m_AutoValidate
        End Get
        Set(ByVal Value As Boolean)
            ' The flag is kept here and also pushed to every box, so all three validate the same
            ' way.
            m_AutoValidate = Value
            TextBox1.Autovalidate = Value
            TextBox2.Autovalidate = Value
            TextBox3.Autovalidate = Value
        End Set
    End Property

    <System.ComponentModel.Category("Behavior")> _
    Public Property DefaultValue() As Object
        Get
            Return m_DefaultValue
        End Get
        Set(ByVal Value As Object)
            m_DefaultValue = Value
            TextBox1.DefaultValue = Value
            TextBox2.DefaultValue = Value
            TextBox3.DefaultValue = Value
        End Set
    End Property

    <System.ComponentModel.Category("Format")> _
    Public Property DataType() As Globals.DataTypes
        Get
            Return m_DataType
        End Get
        Set(ByVal Value As Globals.DataTypes)
            ' Any exception thrown while assigning the type to a box is swallowed, so a box may
            ' keep its old type while m_DataType already holds the new one.
            Try
                m_DataType = Value
                TextBox1.datatype = Value
                TextBox2.datatype = Value
                TextBox3.datatype = Value
            Catch ex As Exception

            End Try
        End Set
    End Property

    <System.ComponentModel.Category("Behavior")> _
    Public Property ExtendedCheck() As Globals.ExtendedCheck
        Get
            Return m_ValueExtendedCheck
        End Get
        Set(ByVal Value As Globals.ExtendedCheck)
            m_ValueExtendedCheck = Value
            TextBox1.ValueExtendedCheck = Value
            TextBox2.ValueExtendedCheck = Value
            TextBox3.ValueExtendedCheck = Value
        End Set
    End Property

    <System.ComponentModel.Category("Data")> _
    Public Property X() As Double
        Get
            ' CDbl parses the box text with the current culture and throws InvalidCastException on
            ' text that is not a number, such as an empty box.
            Return CDbl(TextBox1.Text)
        End Get
        Set(ByVal Value As Double)
            ' The Double is turned into text by implicit conversion, which sets the box text and
            ' so fires its TextChanged.
            TextBox1.Text = Value
        End Set
    End Property

    <System.ComponentModel.Category("Data")> _
    Public Property Y() As Double
        Get
            Return CDbl(TextBox2.Text)
        End Get
        Set(ByVal Value As Double)
            TextBox2.Text = Value
        End Set
    End Property

    <System.ComponentModel.Category("Data")> _
    Public Property Z() As Double
        Get
            Return CDbl(TextBox3.Text)
        End Get
        Set(ByVal Value As Double)
            TextBox3.Text = Value
        End Set
    End Property

#End Region


#Region " Appearance "

    <System.ComponentModel.Category("Appearance")> _
    Public Property PanelBackColor() As Color
        Get
            ' The same colour goes to the panel and to every label, so labels stay blended with
            ' the panel instead of keeping their own designer colours.
            Return m_BackColor
        End Get
        Set(ByVal Value As Color)
            m_BackColor = Value
            pThreeValPanel.BackColor = Value
            XLabel.BackColor = Value
            YLabel.BackColor = Value
            ZLabel.BackColor = Value
            lblpropScale.BackColor = Value
            lblAutoScale.BackColor = Value
        End Set
    End Property

    <System.ComponentModel.Category("Appearance")> _
    Public Property PanelForeColor() As Color
        Get
            Return m_ForeColor
        End Get
        Set(ByVal Value As Color)
            m_ForeColor = Value
            pThreeValPanel.ForeColor = Value
        End Set
    End Property

    <System.ComponentModel.Category("Appearance")> _
    Public Property LabelFontColor() As Color
        Get
            Return m_LabelFontColor
        End Get
        Set(ByVal Value As Color)
            m_LabelFontColor = Value
            XLabel.ForeColor = Value
            YLabel.ForeColor = Value
            ZLabel.ForeColor = Value
            lblpropScale.ForeColor = Value
            lblAutoScale.ForeColor = Value
        End Set
    End Property

    <System.ComponentModel.Category("Appearance")> _
    Public Property LabelFont() As Font
        Get
            Return m_LabelFont
        End Get
        Set(ByVal Value As Font)
            m_LabelFont = Value
            XLabel.Font = Value
            YLabel.Font = Value
            ZLabel.Font = Value
        End Set
    End Property

    <System.ComponentModel.Category("Appearance")> _
    Public Property TextBackColor() As Color
        Get
            Return m_TextBackColor
        End Get
        Set(ByVal Value As Color)
            ' Also routed through NormalBackColor, so the normal colour stored in each box matches
            ' the colour that was just shown.
            m_TextBackColor = Value
            TextBox1.BackColor = Value
            TextBox2.BackColor = Value
            TextBox3.BackColor = Value
            NormalBackColor = Value
        End Set
    End Property

    <System.ComponentModel.Category("Appearance")> _
    Public Property TextForeColor() As Color
        Get
            Return m_TextForeColor
        End Get
        Set(ByVal Value As Color)
            ' Also routed through NormalForeColor, so each box's stored normal text colour matches
            ' the new one.
            m_TextForeColor = Value
            TextBox1.ForeColor = Value
            TextBox2.ForeColor = Value
            TextBox3.ForeColor = Value
            NormalForeColor = Value
        End Set
    End Property

    ''' <summary>
    ''' Private, so it can be set only through TextBackColor, which keeps the normal colour and the
    ''' shown colour the same.
    ''' </summary>
    <System.ComponentModel.Category("Appearance")> _
    Private Property NormalBackColor() As Color
        Get
            Return m_NormalBackColor
        End Get
        Set(ByVal Value As Color)
            m_NormalBackColor = Value
            TextBox1.NormalBackColor = Value
            TextBox2.NormalBackColor = Value
            TextBox3.NormalBackColor = Value
        End Set
    End Property

    <System.ComponentModel.Category("Appearance")> _
    Public Property ErrorBackColor() As Color
        Get
            Return m_ErrorBackColor
        End Get
        Set(ByVal Value As Color)
            m_ErrorBackColor = Value
            TextBox1.ErrorBackColor = Value
            TextBox2.ErrorBackColor = Value
            TextBox3.ErrorBackColor = Value
        End Set
    End Property

    <System.ComponentModel.Category("Appearance")> _
    Private Property NormalForeColor() As Color
        Get
            Return m_NormalForeColor
        End Get
        Set(ByVal Value As Color)
            m_NormalForeColor = Value
            TextBox1.NormalForeColor = Value
            TextBox2.NormalForeColor = Value
            TextBox3.NormalForeColor = Value
        End Set
    End Property

    <System.ComponentModel.Category("Appearance")> _
    Public Property ErrorForeColor() As Color
        Get
            Return m_ErrorForeColor
        End Get
        Set(ByVal Value As Color)
            m_ErrorForeColor = Value
            TextBox1.ErrorForeColor = Value
            TextBox2.ErrorForeColor = Value
            TextBox3.ErrorForeColor = Value
        End Set
    End Property

#End Region

#Region " Layout "

    <System.ComponentModel.Category("Layout")> _
    Public Property ShowAuto() As Boolean
        Get
            Return m_ShowAuto
        End Get
        Set(ByVal Value As Boolean)
            ' Three cases: hiding while visible (first switch auto-scaling off if its Tag is 1, so
            ' the text boxes reappear), showing, or hiding while already hidden. Both hiding cases
            ' clear m_Auto.
            m_ShowAuto = Value
            If m_ShowAuto = False And bAutoScale.Visible = True Then
                If CInt(bAutoScale.Tag) = 1 Then
                    AutoScaleSwitch(bAutoScale)
                End If
                bAutoScale.Visible = False
                m_Auto = False
            ElseIf m_ShowAuto = True Then
                bAutoScale.Visible = True
            Else
                bAutoScale.Visible = False
                m_Auto = False
            End If
            ' With both toggles shown, the control widens from 375 to 420. The prop button stays
            ' at 335 and auto moves to 380, so prop spans 335–370 and auto spans 380–415, both
            ' inside 420.
            If m_ShowAuto = True And m_ShowProp = True Then
                Me.Width = 420
                pThreeValPanel.Width = 420
                Me.Refresh()
                bAutoScale.Left = 380
                bAutoScale.Visible = True
                bAutoScale.BringToFront()
                btnPropScale.Left = 335
                btnPropScale.Visible = True
                btnPropScale.BringToFront()
                Me.Refresh()
            Else
                ' With at most one toggle shown, that toggle takes the single slot at 335, where
                ' it ends at 370 in a 375-wide control. The hidden button is moved there too,
                ' which does no harm.
                Me.Width = 375
                pThreeValPanel.Width = 375
                If m_ShowAuto = True Then
                    bAutoScale.Left = 335
                Else
                    btnPropScale.Left = 335
                End If
                Me.Refresh()
            End If
        End Set
    End Property

    <System.ComponentModel.Category("Layout")> _
    Public Property ShowProp() As Boolean
        Get
            Return m_ShowProp
        End Get
        Set(ByVal Value As Boolean)
            m_ShowProp = Value
            ' Same three-case logic as ShowAuto, applied to the proportional toggle. The layout
            ' block after it is shared word for word, so whichever property is set last decides
            ' the width.
            If m_ShowProp = False And btnPropScale.Visible = True Then
                If CInt(btnPropScale.Tag) = 1 Then
                    PropScaleSwitch(btnPropScale)
                End If
                btnPropScale.Visible = False
                m_Prop = False
            ElseIf m_ShowProp = True Then
                btnPropScale.Visible = True
            Else
                btnPropScale.Visible = False
                m_Prop = False
            End If
            If m_ShowAuto = True And m_ShowProp = True Then
                Me.Width = 420
                pThreeValPanel.Width = 420
                Me.Refresh()
                bAutoScale.Left = 380
                bAutoScale.Visible = True
                bAutoScale.BringToFront()
                btnPropScale.Left = 335
                btnPropScale.Visible = True
                btnPropScale.BringToFront()
                Me.Refresh()
            Else
                Me.Width = 375
                pThreeValPanel.Width = 375
                If m_ShowAuto = True Then
                    bAutoScale.Left = 335
                Else
                    btnPropScale.Left = 335
                End If
                Me.Refresh()
            End If
        End Set
    End Property

#End Region

#Region " Action "

    <System.ComponentModel.Category("Action")> _
    Public Property Auto() As Boolean
        Get
            ' Reports False whenever the auto toggle is hidden, even if m_Auto is still set.
            If Not m_ShowAuto Then
                Return False
            Else
                Return m_Auto
            End If
        End Get
        Set(ByVal Value As Boolean)
            ' Acts only on a real change. Turning auto on may also switch proportional mode off
            ' through PropScaleSwitch, which raises its own ValueChanged. One assignment can
            ' therefore fire ValueChanged twice.
            If Not m_Auto = Value Then
                m_Auto = Value
                If m_Auto Then
                    TurnAutoScaleOn()
                Else
                    TurnAutoScaleOff()
                End If
                RaiseEvent ValueChanged(Me)
            End If
        End Set
    End Property

    <System.ComponentModel.Category("Action")> _
    Public Property Prop() As Boolean
        Get
            ' Reading this while the proportional toggle is hidden also clears m_Prop.
            If Not m_ShowProp Then
                m_Prop = False
            Else
                Return m_Prop
            End If
        End Get
        Set(ByVal Value As Boolean)
            ' Mirrors Auto: turning proportional mode on can switch auto off first, so listeners
            ' may get two ValueChanged events.
            If Not m_Prop = Value Then
                m_Prop = Value
                If m_Prop Then
                    TurnPropScaleOn()
                Else
                    TurnPropScaleOff()
                End If
                RaiseEvent ValueChanged(Me)
            End If
        End Set
    End Property

#End Region

#Region " Data "

    <System.ComponentModel.Category("Data")> _
    Public Property Scale() As Double
        Get
            ' In proportional mode the scale is the single visible value in TextBox1, converted to
            ' Double. Otherwise it is the default value.
            If m_Prop = True Then
                Return TextBox1.Text
            Else
                Return m_DefaultValue
            End If
        End Get
        Set(ByVal Value As Double)
            ' Like the getter, depends on Prop: only in proportional mode does it write X.
            If m_Prop = True Then
                TextBox1.Text = Value
            Else
                m_DefaultValue = Value
            End If
        End Set
    End Property

#End Region

#Region " Labels "

    <System.ComponentModel.Category("Appearance")> _
    Public Property LabelValue1() As String
        Get
            Return XLabel.Text
        End Get
        Set(ByVal Value As String)
            XLabel.Text = Value
        End Set
    End Property

    <System.ComponentModel.Category("Appearance")> _
    Public Property LabelValue2() As String
        Get
            Return YLabel.Text
        End Get
        Set(ByVal Value As String)
            YLabel.Text = Value
        End Set
    End Property

    <System.ComponentModel.Category("Appearance")> _
    Public Property LabelValue3() As String
        Get
            Return ZLabel.Text
        End Get
        Set(ByVal Value As String)
            ZLabel.Text = Value
        End Set
    End Property

#End Region

#End Region

#Region " Events "

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The property setters below also push each value into all three boxes. The explicit
        ' per-box assignments that follow repeat that.
        AutoSize = True
        DataType = Globals.DataTypes.Anything
        ExtendedCheck = Globals.ExtendedCheck.None
        DefaultValue = 1
        AutovalidateValues = True
        ShowAuto = False
        ShowProp = False
        ' Both flags are already False, so these setters see no change and raise nothing.
        ' ValueChanged handlers are not wired until Load either way.
        Prop = False
        Auto = False
        ' Text changes here fire no ValueChanged, because ValChangedEvent is attached only in the
        ' Load handler.
        TextBox1.Text = DefaultValue
        TextBox1.datatype = DataType
        TextBox1.ValueExtendedCheck = ExtendedCheck
        TextBox1.Autovalidate = AutovalidateValues
        TextBox2.Text = DefaultValue
        TextBox2.datatype = DataType
        TextBox2.ValueExtendedCheck = ExtendedCheck
        TextBox2.Autovalidate = AutovalidateValues
        TextBox3.Text = DefaultValue
        TextBox3.datatype = DataType
        TextBox3.ValueExtendedCheck = ExtendedCheck
        TextBox3.Autovalidate = AutovalidateValues
    End Sub

#Region " Autoscale & Proportional scale "

    ''' <summary>
    ''' Shared by the button click, ShowProp and TurnAutoScaleOn. It flips m_Prop, records the
    ''' result in the button Tag as 1 or 0, and lets the Tag choose on or off. Then it always
    ''' notifies listeners.
    ''' </summary>
    Private Sub PropScaleSwitch(ByVal switchButton As Button)
        m_Prop = Not m_Prop
        ' The designer stores Tag as the string "0". From here on it holds an Integer, and CInt
        ' reads either form.
        switchButton.Tag = BooleanToInt(m_Prop)
        If CInt(switchButton.Tag) = 1 Then
            TurnPropScaleOn()
        Else
            TurnPropScaleOff()
        End If
        RaiseEvent ValueChanged(Me)
    End Sub

    ''' <summary>
    ''' Same pattern as PropScaleSwitch for auto-scaling. Example: Tag 1 → m_Auto True becomes False
    ''' → Tag 0 → TurnAutoScaleOff → ValueChanged.
    ''' </summary>
    Private Sub AutoScaleSwitch(ByVal switchButton As Button)
        m_Auto = Not m_Auto
        switchButton.Tag = BooleanToInt(m_Auto)
        If CInt(switchButton.Tag) = 1 Then
            TurnAutoScaleOn()
        Else
            TurnAutoScaleOff()
        End If
        RaiseEvent ValueChanged(Me)
    End Sub

    Private Sub TurnPropScaleOn()
        ' The Tag is set to 1 before auto is checked. This leaves the proportional state settled
        ' before AutoScaleSwitch runs and raises its event.
        m_Prop = True
        btnPropScale.Tag = 1
        ' The two modes exclude each other. If auto is active, it is switched off first so its
        ' label and hidden boxes are restored.
        If CInt(bAutoScale.Tag) = 1 Then
            AutoScaleSwitch(bAutoScale)
        End If
        ' The caption is moved over the Y column, which TextBox2 and TextBox3 leave empty once
        ' hidden. Only TextBox1 stays visible for editing.
        lblpropScale.Top = YLabel.Top
        lblpropScale.Left = YLabel.Left
        lblpropScale.Visible = True
        ' Copying X into Y and Z makes all three properties read the same value while only X can
        ' be edited.
        TextBox2.Text = TextBox1.Text
        TextBox3.Text = TextBox1.Text
        TextBox2.Visible = False
        TextBox3.Visible = False
        XLabel.Visible = False
        YLabel.Visible = False
        ZLabel.Visible = False
        btnPropScale.BackColor = Color.FromArgb(255, 0, 192, 0)
    End Sub

    Private Sub TurnPropScaleOff()
        ' Y and Z are shown again still holding the value copied from X; nothing restores their
        ' earlier values.
        m_Prop = False
        btnPropScale.Tag = 0
        TextBox2.Visible = True
        TextBox3.Visible = True
        XLabel.Visible = True
        YLabel.Visible = True
        ZLabel.Visible = True
        lblpropScale.Visible = False
        btnPropScale.BackColor = Color.Red
    End Sub

    Private Sub TurnAutoScaleOn()
        ' The Tag is set before checking proportional mode, for the same reason as in
        ' TurnPropScaleOn.
        m_Auto = True
        bAutoScale.Tag = 1
        If CInt(btnPropScale.Tag) = 1 Then
            PropScaleSwitch(btnPropScale)
        End If
        ' The caption stretches from the X label to just past the Z box. With the designer layout:
        ' (271 + 55) − 14 + 2 = 314 pixels wide, starting at 14.
        lblAutoScale.Top = TextBox1.Top
        lblAutoScale.Left = XLabel.Left
        lblAutoScale.Width = ((TextBox3.Left + TextBox3.Width) - XLabel.Left) + 2
        lblAutoScale.Height = lblpropScale.Height
        ' Auto-scaling forces every value to 1 and hides all boxes, so X, Y and Z read 1 until it
        ' is turned off.
        TextBox1.Text = 1
        TextBox2.Text = 1
        TextBox3.Text = 1
        TextBox1.Visible = False
        TextBox2.Visible = False
        TextBox3.Visible = False
        XLabel.Visible = False
        YLabel.Visible = False
        ZLabel.Visible = False
        lblAutoScale.Visible = True
        lblAutoScale.BringToFront()
        bAutoScale.BackColor = Color.ForestGreen
    End Sub

    Private Sub TurnAutoScaleOff()
        ' The boxes come back still holding 1, as set by TurnAutoScaleOn.
        m_Auto = False
        bAutoScale.Tag = 0
        TextBox1.Visible = True
        TextBox2.Visible = True
        TextBox3.Visible = True
        XLabel.Visible = True
        YLabel.Visible = True
        ZLabel.Visible = True
        lblAutoScale.Visible = False
        bAutoScale.BackColor = Color.Red
    End Sub


#End Region

#Region " Local Helpers "

    ''' <summary>
    ''' Encodes a mode flag for a button Tag: True → 1, False → 0.
    ''' </summary>
    Private Function BooleanToInt(ByVal Bool As Boolean) As Integer
        If Bool Then Return 1 Else Return 0
    End Function

    Private Function IntToBoolean(ByVal Inte As Integer) As Boolean
        ' Any non-zero value counts as True.
        If Inte = 0 Then Return False Else Return True
    End Function


#End Region

    Private Sub ThreeValWithAuto_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Adding handlers of events of children because here we avoid to call
        ' raise_ValueChanged if OOB the control try to raise those event on loading
        ' of datas
        AddHandler TextBox1.ErrorStatusChanged, AddressOf EvaluateData
        ' Attached here rather than in the constructor, so error events raised while the boxes are
        ' first filled are not forwarded. EvaluateData also checks the two loading flags set
        ' below.
        AddHandler TextBox2.ErrorStatusChanged, AddressOf EvaluateData
        AddHandler TextBox3.ErrorStatusChanged, AddressOf EvaluateData
        ' Cleared only after the error handlers are attached and before the text handlers.
        ' Together with bIsLoading, it gates EvaluateData.
        m_Initializing = False

        AddHandler TextBox1.TextChanged, AddressOf ValChangedEvent
        ' From here on, every text edit in any box, including the programmatic ones in the scale
        ' modes, raises this control's ValueChanged.
        AddHandler TextBox2.TextChanged, AddressOf ValChangedEvent
        AddHandler TextBox3.TextChanged, AddressOf ValChangedEvent
        bIsLoading = False
    End Sub

    ''' <summary>
    ''' The first argument is the control raising the event; the Boolean is the combined error state
    ''' of all three boxes.
    ''' </summary>
    Public Delegate Sub ErrorStatusChange(ByVal myself As Object, ByVal isError As Boolean)
    Public Delegate Sub ValueChange(ByVal myself As Object)

    Public Custom Event ErrorStatusChanged As ErrorStatusChange
        AddHandler(ByVal value As ErrorStatusChange)
            ' Handlers are kept in an ArrayList and called in the order they were added. A handler
            ' added twice runs twice.
            ErrorStatusChangeEventsHandlers.Add(value)
        End AddHandler
        RemoveHandler(ByVal value As ErrorStatusChange)
            ' ArrayList.Remove drops only the first matching delegate, so each removal undoes one
            ' addition.
            ErrorStatusChangeEventsHandlers.Remove(value)
        End RemoveHandler
        RaiseEvent(ByVal myself As Object, ByVal bIsError As Boolean)
            For Each handler As ErrorStatusChange In ErrorStatusChangeEventsHandlers
                ' The sender passed to handlers is always this control, whatever value was given
                ' as myself.
                handler.Invoke(Me, bIsError)
            Next
        End RaiseEvent
    End Event

    ''' <summary>
    ''' Forwards a text change in any box as this control's ValueChanged, with no argument about
    ''' which box changed.
    ''' </summary>
    Private Sub ValChangedEvent(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent ValueChanged(Me)
    End Sub

    Public Custom Event ValueChanged As ValueChange
        AddHandler(ByVal value As ValueChange)
            valchangeeventshandlers.Add(value)
        End AddHandler
        RemoveHandler(ByVal value As ValueChange)
            valchangeeventshandlers.Remove(value)
        End RemoveHandler
        RaiseEvent(ByVal myself As Object)
            For Each handler As ValueChange In valchangeeventshandlers
                ' Called in insertion order. An exception in one handler stops the rest from
                ' running.
                handler.Invoke(Me)
            Next
        End RaiseEvent
    End Event

    Private Sub EvaluateData(ByVal sender As Object, ByVal e As Boolean)
        ' Does nothing until Load has finished. Boxes reporting errors during setup do not change
        ' bError or move focus.
        If Not m_Initializing And Not bIsLoading Then
            ' The event fires only when the combined state flips. Example: X already in error,
            ' then Y goes into error — the OR stays True, so nothing is raised. Clearing both
            ' later raises False once.
            If (TextBox1.isError Or TextBox2.isError Or TextBox3.isError) <> bError Then
                bError = (TextBox1.isError Or TextBox2.isError Or TextBox3.isError)
                RaiseEvent ErrorStatusChanged(Me, bError)
            End If
            ' Late-bound call on the sender. Focus goes back to the box that just entered error,
            ' so the user can correct it.
            If sender.isError = True Then
                sender.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' One click handler serves both buttons and dispatches on the control Name. Under Option
    ''' Compare Text the name match ignores case.
    ''' </summary>
    Private Sub Switch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPropScale.Click, bAutoScale.Click
        If Not sender Is Nothing Then
            If sender.name = "btnPropScale" Then
                PropScaleSwitch(btnPropScale)
            End If
            If sender.name = "bAutoScale" Then
                AutoScaleSwitch(bAutoScale)
            End If
        End If
    End Sub

#End Region

End Class
