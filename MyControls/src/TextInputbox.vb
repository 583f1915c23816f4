Option Compare Text

Imports System
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Drawing

''' <summary>
''' Erweiterte Textbox mit Datenvalidierung
''' </summary>
''' <remarks></remarks>
<Serializable()> _
<ToolboxBitmap("C:\Documents\VisualStudioProjects\MyControls\MyControls\Resources\AnyTextBox.bmp")> _
Public Class TextInputbox
    Inherits TextBox

    ''' <summary>
    ''' Signature of ErrorStatusChanged handlers. bError carries the new error state and is true
    ''' when the text failed validation.
    ''' </summary>
    Public Delegate Sub ErrorValue(ByVal myself As Object, ByVal bError As Boolean)
    Public Delegate Sub ValueChange(ByVal myself As Object, ByVal e As EventArgs)

    ''' <summary>
    ''' Handlers live in the eventshandlers list and are called in the order they were added. Adding
    ''' the same handler twice makes it run twice, and removing it takes out one copy.
    ''' </summary>
    Public Custom Event ErrorStatusChanged As ErrorValue
        AddHandler(ByVal value As ErrorValue)
            eventshandlers.Add(value)
        End AddHandler
        RemoveHandler(ByVal value As ErrorValue)
            eventshandlers.Remove(value)
        End RemoveHandler
        RaiseEvent(ByVal myself As Object, ByVal bError As Boolean)
            ' The myself argument given to RaiseEvent is ignored, so every handler receives this
            ' box as sender.
            For Each handler As ErrorValue In eventshandlers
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
        RaiseEvent(ByVal myself As Object, ByVal e As EventArgs)
            ' Handlers always receive Nothing for e, so they must not read it.
            For Each handler As ValueChange In ValueChangeeventshandlers
                handler.Invoke(Me, Nothing)
            Next
        End RaiseEvent
    End Event

    'Private Definitions
    Private m_DefaultValue As Object
    Private m_DefaultValueStr As String
    Private m_RegExCheck As String
    Private m_ExtendedCheck As Globals.ExtendedCheck

    Private m_NormalBackColor As Color
    Private m_ErrorBackColor As Color
    Private m_NormalForeColor As Color
    Private m_ErrorForeColor As Color
    ''' <summary>
    ''' m_Error holds the current validation result. m_OldError is the last state reported through
    ''' ErrorStatusChanged, and comparing the two lets the event fire only on a real change.
    ''' </summary>
    Private m_Error As Boolean
    Private m_OldError As Boolean
    Private m_Autovalidate As Boolean
    ''' <summary>
    ''' Patterns are indexed by the numeric value of the data type, in the same order as the Select
    ''' in the datatype setter. Each is anchored with ^ and $, so the whole text must match. For
    ''' example, index 4 accepts "359" but rejects "360", and the last entry accepts any text.
    ''' </summary>
    Dim m_RegExVerify As String() = {"^(([+|-]?\d+(\.\d*)?)|([+|-]?(\d*\.)?\d+))$", _
                        "^((\d+(\.\d*)?)|((\d*\.)?\d+))$", _
                        "^[-+]?\b\d+\b$", _
                        "^(?<!\S)\d+(?!\S)$", _
                        "^((3[0-5][0-9])|(2[0-9][0-9])|(1[0-9][0-9])|([0-9][0-9])|([0-9]))$", _
                        "^((2[5][0-5])|(2[0-4][0-9])|(1[0-9][0-9])|(1[0-9][0-9])|([0-9][0-9])|([0-9]))$", _
                        "^((0)|(1)|(1\.0+)|(((0\.)|(\.))\d*))$", _
                        "^((100)|([0-9][0-9])|([0-9]))$", _
                        "^[^/?*<>|]+$", _
                        "^[^/?*<>|]+$", _
                        "^[^/?*<>|]+$", _
                        "^.*$"}
    ''' <summary>
    ''' Starts as SignedLong, but the datatype setter does not run for this initial value.
    ''' RegExCheck therefore stays empty and BaseType keeps its default until datatype is assigned.
    ''' </summary>
    Private m_DataType As Globals.DataTypes = Globals.DataTypes.SignedLong
    Private m_BaseType As TypeCode
    Dim eventshandlers As New ArrayList
    Dim ValueChangeeventshandlers As New ArrayList


    ''' <summary>
    ''' Default value
    ''' </summary>
    ''' <remarks></remarks>
    <System.ComponentModel.Category("Behavior")> _
    Public Property DefaultValue() As Object
        Get
            Return m_DefaultValue
        End Get
        Set(ByVal value As Object)
            m_DefaultValue = value
        End Set
    End Property

    ''' <summary>
    ''' Data verification REGEX string
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.ComponentModel.Category("Format")> _
    Public Property RegExCheck() As String
        Get
            Return m_RegExCheck
        End Get
        Set(ByVal value As String)
            m_RegExCheck = value
        End Set
    End Property

    ''' <summary>
    ''' Datatype of the box
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.ComponentModel.Category("Format")> _
    Public Property datatype() As Globals.DataTypes
        Get
            Return m_DataType
        End Get
        Set(ByVal value As Globals.DataTypes)
            m_DataType = value
            ' Picks the pattern for the new type by its number. A number past the end of the array
            ' throws inside the Try, the exception is swallowed, and the previous RegExCheck
            ' stays. A RegExCheck set by hand is overwritten here.
            Try
                Me.RegExCheck = m_RegExVerify(m_DataType)
            Catch ex As Exception
            End Try

            ' Maps the type to the TypeCode recorded in BaseType. A number past Anything matches no
            ' case and leaves BaseType unchanged. Changing the type does not revalidate the current
            ' text.
            Select Case m_DataType
                Case Globals.DataTypes.SignedLong, Globals.DataTypes.UnsignedLong
                    Me.BaseType = TypeCode.Double
                Case Globals.DataTypes.SignedInteger, Globals.DataTypes.UnsignedInteger
                    Me.BaseType = TypeCode.Int64
                Case Globals.DataTypes.Rotation
                    Me.BaseType = TypeCode.Double
                Case Globals.DataTypes.ColorRGBInt
                    Me.BaseType = TypeCode.Byte
                Case Globals.DataTypes.ColorRGBDbl
                    Me.BaseType = TypeCode.Double
                Case Globals.DataTypes.Shadow
                    Me.BaseType = TypeCode.Byte
                Case Globals.DataTypes.Name To Globals.DataTypes.Directory
                    Me.BaseType = TypeCode.String
                Case Globals.DataTypes.Anything
                    Me.BaseType = TypeCode.Object
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Base type
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.ComponentModel.Category("Format")> _
    Public Property BaseType() As System.TypeCode
        Get
            Return Me.m_BaseType
        End Get
        Set(ByVal value As System.TypeCode)
            Me.m_BaseType = value
        End Set
    End Property

    ''' <summary>
    ''' Apply an extended check on the data
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.ComponentModel.Category("Behavior")> _
    Public Property ValueExtendedCheck() As Globals.ExtendedCheck
        Get
            Return Me.m_ExtendedCheck
        End Get
        Set(ByVal value As Globals.ExtendedCheck)
            Me.m_ExtendedCheck = value
        End Set
    End Property

    ''' <summary>
    ''' Automatically check data format on change
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.ComponentModel.Category("Behavior")> _
    Public Property Autovalidate() As Boolean
        Get
            Return Me.m_Autovalidate
        End Get
        Set(ByVal value As Boolean)
            Me.m_Autovalidate = value
        End Set
    End Property

    <System.ComponentModel.Category("Appearance")> _
    Public Property NormalBackColor() As Color
        Get
            Return Me.m_NormalBackColor
        End Get
        Set(ByVal value As Color)
            Me.m_NormalBackColor = value
        End Set
    End Property

    <System.ComponentModel.Category("Appearance")> _
    Public Property ErrorBackColor() As Color
        Get
            Return Me.m_ErrorBackColor
        End Get
        Set(ByVal value As Color)
            Me.m_ErrorBackColor = value
        End Set
    End Property


    <System.ComponentModel.Category("Appearance")> _
    Public Property NormalForeColor() As Color
        Get
            Return Me.m_NormalForeColor
        End Get
        Set(ByVal value As Color)
            Me.m_NormalForeColor = value
        End Set
    End Property

    <System.ComponentModel.Category("Appearance")> _
    Public Property ErrorForeColor() As Color
        Get
            Return Me.m_ErrorForeColor
        End Get
        Set(ByVal value As Color)
            Me.m_ErrorForeColor = value
        End Set
    End Property

    ''' <summary>
    ''' Retrieve error state of input box
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.ComponentModel.Category("Behavior")> _
    Public Property isError() As Boolean
        Get
            Return Me.m_Error
        End Get
        Set(ByVal value As Boolean)
            Me.m_Error = value
            ' Colours follow the error state only while the box is enabled. A disabled box keeps
            ' its current colours, but the flag itself is still stored.
            If Me.m_Error = True Then
                If Me.Enabled Then
                    Me.BackColor = Me.m_ErrorBackColor
                    Me.ForeColor = Me.m_ErrorForeColor
                End If
            Else
                If Me.Enabled Then
                    Me.BackColor = Me.m_NormalBackColor
                    Me.ForeColor = Me.m_NormalForeColor
                End If
            End If
            ' ErrorStatusChanged fires only when the state differs from m_OldError, which
            ' ValidateData also keeps in step. Setting the same value twice therefore raises the
            ' event once.
            If (Me.m_OldError <> Me.m_Error) Then
                RaiseEvent ErrorStatusChanged(Me, Me.m_Error)
            End If
            Me.m_OldError = Me.m_Error
        End Set
    End Property


    ''' <summary>
    ''' Constructor
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        MyBase.New()

        Me.m_DefaultValue = 0.0R
        Me.m_DefaultValueStr = "0.0"
        Me.m_RegExCheck = ""
        Me.m_ExtendedCheck = MyControls.Globals.ExtendedCheck.None
        Me.m_NormalBackColor = Me.BackColor
        Me.m_ErrorBackColor = Color.IndianRed
        Me.m_NormalForeColor = Me.ForeColor
        Me.m_ErrorForeColor = Color.White
        Me.m_Error = False
        Me.m_OldError = False
        Me.m_Autovalidate = False
        InitializeComponent()
        ' InitializeComponent reassigns isError and Text, and its Text assignment raises
        ' TextChanged with Autovalidate off, so only TextValueChanged is raised. m_OldError is
        ' then realigned so the first state change after construction is reported.
        Me.m_OldError = Me.m_Error
    End Sub

    ''' <summary>
    ''' Validate data
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ValidateData() As Boolean
        Dim bCheckOk As Boolean = True

        ' An empty RegExCheck skips the pattern test, so only the extended and length checks
        ' apply.
        If Me.m_RegExCheck <> "" Then
            Dim RegExCheck As Regex = New Regex(Me.m_RegExCheck)
            ' A failed match is forgiven only for empty text under EmptyIsOkay. No other extended
            ' check can rescue it.
            If Not RegExCheck.IsMatch(Me.Text) Then
                Select Case Me.m_ExtendedCheck
                    Case Globals.ExtendedCheck.EmptyIsOkay
                        If Me.Text = "" Then
                            bCheckOk = True
                        Else
                            bCheckOk = False
                        End If
                    Case Else
                        bCheckOk = False
                End Select
            End If
        End If

        ' Only one extended check applies, because ValueExtendedCheck holds a single value.
        ' EmptyIsOkay and None fall through this Select with no further test.
        If bCheckOk Then
            Select Case Me.m_ExtendedCheck
                Case Globals.ExtendedCheck.CheckInputFile
                    ' Text that is blank after trimming fails, as does any path that File.Exists
                    ' does not report as an existing file.
                    If Not System.IO.File.Exists(Me.Text) Or Trim(Me.Text) = "" Then bCheckOk = False
                Case Globals.ExtendedCheck.CheckOutputFile
                    ' Only the folder that would contain the path must exist. The path itself may
                    ' be new, for example a file name still to be created. Text that is no path at
                    ' all, such as an empty box, fails.
                    Try
                        If Not System.IO.Directory.Exists(My.Computer.FileSystem.GetParentPath(Me.Text)) Then bCheckOk = False
                    Catch ex As Exception
                        bCheckOk = False
                    End Try
                Case Globals.ExtendedCheck.CheckDirectory
                    If Not System.IO.Directory.Exists(Me.Text) Then bCheckOk = False
                Case Globals.ExtendedCheck.NoZero
                    Try
                        ' CDbl parses with the current culture. "0", "0.00" and text that cannot
                        ' be converted, including an empty box, all fail.
                        If CDbl(Me.Text) = 0.0R Then bCheckOk = False
                    Catch ex As Exception
                        bCheckOk = False
                    End Try
            End Select
        End If

        If bCheckOk Then
            ' MaxLength limits typing, but text assigned in code can exceed it, so the length is
            ' checked here as well.
            If Me.Text.Length > Me.MaxLength Then
                bCheckOk = False
            End If

        End If

        ' The error colours, the m_Error flag and the event change only when the box is enabled. A
        ' disabled box just returns the result.
        If Not bCheckOk Then
            If Me.Enabled Then
                Me.BackColor = Me.m_ErrorBackColor
                Me.ForeColor = Me.m_ErrorForeColor
                Me.m_Error = True
                If (Me.m_OldError <> Me.m_Error) Then
                    RaiseEvent ErrorStatusChanged(Me, Me.m_Error)
                    Me.m_OldError = Me.m_Error
                End If

                ' Moves input focus to the failing box so the user can correct it.
                Me.Focus()
            End If
        Else
            ' Success restores the normal colours, which are captured at construction or set
            ' through NormalBackColor and NormalForeColor. A cleared error is reported once.
            If Me.Enabled Then
                Me.ForeColor = Me.m_NormalForeColor
                Me.BackColor = Me.m_NormalBackColor
                Me.m_Error = False
                If (Me.m_OldError <> Me.m_Error) Then
                    RaiseEvent ErrorStatusChanged(Me, Me.m_Error)
                    Me.m_OldError = Me.m_Error
                End If

            End If

        End If

        ' The result is returned even when the box is disabled and its state was left untouched.
        Return bCheckOk

    End Function

    ''' <summary>
    ''' Runs on every TextChanged, and through InpKeyDown on every key down and key up. A single
    ''' keystroke can therefore validate and raise TextValueChanged up to three times.
    ''' </summary>
    Private Sub EvaluateData(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.TextChanged

        ' Validation here is optional: without Autovalidate the caller must call ValidateData
        ' itself. TextValueChanged is raised either way.
        If Me.m_Autovalidate Then
            Me.ValidateData()
        End If
        RaiseEvent TextValueChanged(Me, Nothing)
    End Sub

    ''' <summary>
    ''' Treats key presses like text changes, so keys that do not alter the text, such as arrows,
    ''' still trigger validation and the event.
    ''' </summary>
    Private Sub InpKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown, Me.KeyUp
        Me.EvaluateData(sender, e)
    End Sub


End Class
