Option Compare Text

Imports System.ComponentModel

''' <summary>
''' The attribute only sets the icon shown in the toolbox and has no effect at run time.
''' </summary>
<ToolboxBitmap("C:\Documents\VisualStudioProjects\MyControls\MyControls\Resources\NumberInput.bmp")> _
Public Class NumberInputbox
    Inherits NumericUpDown
#Region " Private Declarations"
    ''' <summary>
    ''' When auto-validation finds the box empty, EvaluateData writes this value into it. It holds
    ''' 0.0 after construction, so an emptied box shows "0".
    ''' </summary>
    Private m_DefaultValue As Object
    Private m_DefaultValueStr As String
    ''' <summary>
    ''' intValidate applies this pattern to the text. An empty string turns the pattern check off,
    ''' and only the extended check is left.
    ''' </summary>
    Private m_RegExCheck As String
    Private m_ExtendedCheck As intExtendedCheck
    ''' <summary>
    ''' Successful validation restores these colours. The constructor copies them from the base
    ''' control's defaults.
    ''' </summary>
    Private m_NormalBackColor As Color
    Private m_ErrorBackColor As Color
    Private m_NormalForeColor As Color
    Private m_ErrorForeColor As Color
    ''' <summary>
    ''' Current error state. Validation and the isError setter both write it.
    ''' </summary>
    Private m_Error As Boolean = False
    ''' <summary>
    ''' Last state reported through ErrorStatusChanged, so the event fires only when the state
    ''' actually changes.
    ''' </summary>
    Private m_OldError As Boolean = False
    ''' <summary>
    ''' While False, typing and text changes start no validation, and the host must call intValidate
    ''' itself.
    ''' </summary>
    Private m_Autovalidate As Boolean = False
    ''' <summary>
    ''' The datatype setter indexes these patterns by the integer value of intDataTypes. The first
    ''' accepts digits only, with no sign, decimal point or space. The others bound the number, e.g.
    ''' the third accepts "255" but rejects "256". Two-digit forms with a leading zero, such as
    ''' "07", pass.
    ''' </summary>
    Private m_RegExVerify As String() = {"^(?<!\S)\d+(?!\S)$" _
                                        , "^((3[0-5][0-9])|(2[0-9][0-9])|(1[0-9][0-9])|([0-9][0-9])|([0-9]))$" _
                                        , "^((2[5][0-5])|(2[0-4][0-9])|(1[0-9][0-9])|(1[0-9][0-9])|([0-9][0-9])|([0-9]))$" _
                                        , "^((100)|([0-9][0-9])|([0-9]))$" _
                                        , "^((2[5][0-5])|(2[0-4][0-9])|(1[0-9][0-9])|(1[0-9][0-9])|([0-9][0-9])|([0-9]))$"}
    ''' <summary>
    ''' This initialiser does not go through the datatype setter, so RegExCheck stays empty until
    ''' datatype is assigned.
    ''' </summary>
    Private m_DataType As intDataTypes = intDataTypes.UnsignedInteger
    ''' <summary>
    ''' Per-instance handler lists behind the two custom events. Handlers run in the order they were
    ''' added, and Remove drops only the first equal delegate.
    ''' </summary>
    Private eventshandlers As ArrayList = New ArrayList
    Private ValueChangeeventshandlers As ArrayList = New ArrayList
#End Region

    Public Delegate Sub ErrorValue(ByVal myself As Object, ByVal bError As Boolean)
    Public Delegate Sub ValueChange(ByVal myself As Object, ByVal e As System.EventArgs)

    Public Custom Event ErrorStatusChanged As ErrorValue
        AddHandler(ByVal value As ErrorValue)
            eventshandlers.Add(value)
        End AddHandler
        RemoveHandler(ByVal value As ErrorValue)
            eventshandlers.Remove(value)
        End RemoveHandler
        RaiseEvent(ByVal myself As Object, ByVal bError As Boolean)
            For Each handler As ErrorValue In eventshandlers
                ' The myself argument is ignored, and handlers always receive this control as
                ' sender.
                handler.Invoke(Me, bError)
            Next
        End RaiseEvent
    End Event

    Public Custom Event TextValueChanged As ValueChange
        AddHandler(ByVal value As ValueChange)
            ValueChangeeventshandlers.Add(value)
        End AddHandler
        RemoveHandler(ByVal value As ValueChange)
            ValueChangeeventshandlers.Remove(value)
        End RemoveHandler
        RaiseEvent(ByVal myself As Object, ByVal e As System.EventArgs)
            For Each handler As ValueChange In ValueChangeeventshandlers
                ' Handlers always receive EventArgs.Empty, whatever argument the caller passed.
                handler.Invoke(Me, System.EventArgs.Empty)
            Next
        End RaiseEvent
    End Event

#Region " Properties"
    '*********************************************************
    ' Defaultvalue
    '*********************************************************
    <Category("Behavior")> Public Property DefaultValue() As Object
        Get
            Return m_DefaultValue
        End Get
        Set(ByVal Value As Object)
            m_DefaultValue = Value
        End Set
    End Property

    '*********************************************************
    ' RegExCheck
    '*********************************************************
    <Category("Format")> Public Property RegExCheck() As String
        Get
            Return m_RegExCheck
        End Get
        Set(ByVal Value As String)
            Me.m_RegExCheck = Value
        End Set
    End Property

    '*********************************************************
    ' Datatype
    '*********************************************************
    <Category("Format")> Public Property datatype() As intDataTypes
        Get
            Return m_DataType
        End Get
        Set(ByVal Value As intDataTypes)
            m_DataType = Value
            ' The enum value is used directly as an array index. A value with no matching pattern
            ' throws, the exception is swallowed, and RegExCheck keeps its previous pattern.
            Try

                Me.RegExCheck = m_RegExVerify(m_DataType)
            Catch ex As Exception

            End Try
        End Set
    End Property

    '*********************************************************
    ' ExtendedCheck
    '*********************************************************
    <Category("Behavior")> Public Property ValueExtendedCheck() As intExtendedCheck
        Get
            Return m_ExtendedCheck
        End Get
        Set(ByVal Value As intExtendedCheck)
            m_ExtendedCheck = Value
        End Set
    End Property

    '*********************************************************
    ' Autovalidate
    '*********************************************************
    <Category("Behavior")> Public Property IntAutovalidate() As Boolean
        Get
            Return Me.m_Autovalidate
        End Get
        Set(ByVal Value As Boolean)
            Me.m_Autovalidate = Value
        End Set
    End Property

    '*********************************************************
    ' NormalBackcolor
    '*********************************************************
    <Category("Appearance")> Public Property NormalBackColor() As Color
        Get
            Return Me.m_NormalBackColor
        End Get
        Set(ByVal Value As Color)
            Me.m_NormalBackColor = Value
        End Set
    End Property

    '*********************************************************
    ' ErrorBackColor
    '*********************************************************
    <Category("Appearance")> Public Property ErrorBackColor() As Color
        Get
            Return Me.m_ErrorBackColor
        End Get
        Set(ByVal Value As Color)
            Me.m_ErrorBackColor = Value
        End Set
    End Property

    '*********************************************************
    ' NormalForeColor
    '*********************************************************
    <Category("Appearance")> Public Property NormalForeColor() As Color
        Get
            Return m_NormalForeColor
        End Get
        Set(ByVal Value As Color)
            Me.m_NormalForeColor = Value
        End Set
    End Property

    '*********************************************************
    ' ErrorForeColor
    '*********************************************************
    <Category("Appearance")> Public Property ErrorForeColor() As Color
        Get
            Return Me.m_ErrorForeColor
        End Get
        Set(ByVal Value As Color)
            Me.m_ErrorForeColor = Value
        End Set
    End Property


    '*********************************************************
    ' isError
    '*********************************************************
    <Category("Behavior")> Public Property isError() As Boolean
        Get
            Return m_Error
        End Get
        Set(ByVal Value As Boolean)
            m_Error = Value
            ' Colours change only while the control is enabled, but the flag and the event update
            ' either way.
            If m_Error Then
                If Me.Enabled = True Then
                    Me.BackColor = m_ErrorBackColor
                    Me.ForeColor = m_ErrorForeColor
                End If
            Else
                If Me.Enabled = True Then
                    Me.BackColor = Me.m_NormalBackColor
                    Me.ForeColor = Me.m_NormalForeColor
                End If
            End If
            ' The event is raised only on a transition, so assigning the same state twice notifies
            ' once.
            If m_OldError <> m_Error Then
                RaiseEvent ErrorStatusChanged(Me, m_Error)
            End If
            m_OldError = m_Error
        End Set
    End Property
#End Region


#Region " Constructor "
    Public Sub New()
        MyBase.New()
        Me.m_ErrorBackColor = Color.IndianRed
        Me.m_ExtendedCheck = intExtendedCheck.None
        Me.m_ErrorForeColor = Color.White
        ' These are snapshots taken at construction. The next successful validation writes them
        ' back, which replaces any BackColor or ForeColor set later unless the Normal properties
        ' are set too.
        Me.m_NormalBackColor = Me.BackColor
        Me.m_NormalForeColor = Me.ForeColor
        Me.m_DefaultValue = 0.0
        Me.m_RegExCheck = ""
        Me.m_Error = False
        m_OldError = m_Error
        Me.m_Autovalidate = False
        Me.AutoSize = False
        ' CStr(0.0) yields "0", the starting text.
        Me.Text = CStr(Me.m_DefaultValue)
    End Sub
#End Region

#Region " SUBs & METHODs "
    ' Based on the RegExPattern does validation of the control
    Public Function intValidate() As Boolean
        Dim bRes As Boolean = True
        If m_RegExCheck <> "" Then
            ' A new Regex is built on every call, and an invalid pattern throws ArgumentException
            ' out of this method.
            Dim re As New System.Text.RegularExpressions.Regex(m_RegExCheck)
            If re.IsMatch(Me.Text) = False Then
                bRes = False
            End If
        End If
        If bRes Then
            Select Case Me.m_ExtendedCheck
                ' The text is converted with CDbl. "0" and "0.0" fail, and text that CDbl cannot
                ' convert fails too.
                Case intExtendedCheck.NoZero
                    Try
                        If CDbl(Me.Text) = 0 Then
                            bRes = False
                        End If
                    Catch ex As Exception
                        bRes = False
                    End Try
            End Select
        End If
        ' Colours and m_Error change only while enabled. A disabled control keeps its previous
        ' flag, yet the result is still returned.
        If Not bRes Then
            If Me.Enabled = True Then
                Me.BackColor = m_ErrorBackColor
                Me.ForeColor = m_ErrorForeColor
                m_Error = True
            End If
        Else
            If Me.Enabled = True Then
                Me.ForeColor = m_NormalForeColor
                Me.BackColor = m_NormalBackColor
                m_Error = False
            End If
        End If
        ' Fires on every call, whether or not anything changed. Raising ErrorStatusChanged is left
        ' to the callers.
        RaiseEvent TextValueChanged(Me, Nothing)
        Return bRes
    End Function

    ''' <summary>
    ''' Runs on TextChanged, and through InpKeyDown on every key down and key up, so one keystroke
    ''' can validate several times.
    ''' </summary>
    Private Sub EvaluateData(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.TextChanged
        If m_Autovalidate Then
            ' sender is late-bound; in these handlers it is this control. An empty box is refilled
            ' with DefaultValue before validation.
            If (sender.text = "") Then
                sender.text = m_DefaultValue
            End If
            ' With the lines below, this sets m_Error from the result even when the control is
            ' disabled, where intValidate leaves the flag untouched.
            Me.m_Error = False
            Dim bOK As Boolean = Me.intValidate()
            If Not bOK Then
                m_Error = True
            End If

            If m_Error Then
                ' On error, focus is pulled back to the box.
                sender.Focus()
            End If
            If m_OldError <> m_Error Then
                RaiseEvent ErrorStatusChanged(Me, m_Error)
            End If
            m_OldError = m_Error

        End If
    End Sub

    Private Sub NumberInputbox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        ' Selects as many characters as Value's string has, e.g. three for Value 123, so typing
        ' replaces the whole number.
        Me.Select(0, Value.ToString().Length)
    End Sub

    ''' <summary>
    ''' Handles both KeyDown and KeyUp, so each key validates on press and again on release.
    ''' </summary>
    Private Sub InpKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown, Me.KeyUp
        Me.EvaluateData(sender, e)
    End Sub
#End Region
End Class
