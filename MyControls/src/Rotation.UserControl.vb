Option Compare Text
<System.Serializable(), _
ToolboxBitMap("C:\Documents\VisualStudioProjects\MyControls\MyControls\Resources\Rotation.bmp")> _
Public Class RotationAnglesInputControl

    ''' <summary>
    ''' Of these three range fields, only m_Minimum is read here, as the value written into a field
    ''' whose text has been cleared.
    ''' </summary>
    Dim m_Maximum As Integer = 360
    Dim m_Minimum As Integer = 0
    Dim m_Increment As Integer = 1
    ''' <summary>
    ''' Transparent means the colour has not been captured yet. EvaluateData copies the first
    ''' validated field's own colours into these fields. Later, a field whose text is valid again
    ''' gets its BackColor back from BackupBackColor.
    ''' </summary>
    Dim BackupForeColor As Color = Color.Transparent
    Dim BackupBackColor As Color = Color.Transparent
    Dim m_BackColor As Color = Color.Transparent
    ''' <summary>
    ''' bXError, bYError and bZError are per-axis flags that EvaluateData sets according to the
    ''' sender's Name. bError is their OR, and it is what isError, the angle getters and the dial
    ''' redraw check.
    ''' </summary>
    Dim bError As Boolean = False
    Dim bXError As Boolean = False
    Dim bYError As Boolean = False
    Dim bZError As Boolean = False
    Private WithEvents m_ToolTip As ToolTip
    Dim m_DrawingColor As Color = Color.White
    ''' <summary>
    ''' Load resets the drawing colour and the colour-capture markers, then wires every input so
    ''' that editing, arrow clicks and key presses all run EvaluateData.
    ''' </summary>
    Private Sub RotationAnglesInputControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.AutoSize = True
        m_DrawingColor = Color.White
        BackupForeColor = Color.Transparent
        BackupBackColor = Color.Transparent

        AddHandler NumericUpDown1.ValueChanged, AddressOf EvaluateData
        AddHandler NumericUpDown2.ValueChanged, AddressOf EvaluateData
        AddHandler NumericUpDown3.ValueChanged, AddressOf EvaluateData
        AddHandler NumericUpDown1.TextChanged, AddressOf EvaluateData
        AddHandler NumericUpDown2.TextChanged, AddressOf EvaluateData
        AddHandler NumericUpDown3.TextChanged, AddressOf EvaluateData

        AddHandler NumericUpDown1.KeyDown, AddressOf InpKeyDown
        AddHandler NumericUpDown2.KeyDown, AddressOf InpKeyDown
        AddHandler NumericUpDown3.KeyDown, AddressOf InpKeyDown
        AddHandler NumericUpDown1.KeyUp, AddressOf InpKeyDown
        AddHandler NumericUpDown2.KeyUp, AddressOf InpKeyDown
        AddHandler NumericUpDown3.KeyUp, AddressOf InpKeyDown
        ' The tooltip must exist before ToolTipAndEvents is called, because that method registers
        ' text on m_ToolTip.
        m_ToolTip = New ToolTip
        m_ToolTip.OwnerDraw = True
        m_ToolTip.AutomaticDelay = 1000
        m_ToolTip.AutoPopDelay = 2000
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
        Call ToolTipAndEvents(NumericUpDown1, "Rotation Angle X-Axis (0-360)")
        Call ToolTipAndEvents(NumericUpDown2, "Rotation Angle Y-Axis (0-360)")
        Call ToolTipAndEvents(NumericUpDown3, "Rotation Angle Z-Axis (0-360)")
        ' ValChangedEvent runs validation first and then raises ValueChanged. Subscribers
        ' therefore see a text edit only after the error flags and dials have been updated.
        AddHandler NumericUpDown1.TextChanged, AddressOf ValChangedEvent
        AddHandler NumericUpDown2.TextChanged, AddressOf ValChangedEvent
        AddHandler NumericUpDown3.TextChanged, AddressOf ValChangedEvent
        ' This flag is cleared last, so validation and colour capture stay off while the handlers
        ' above are being attached.
        bIsLoading = False
    End Sub

    Public Sub New()
        MyBase.New()
        InitializeComponent()


        ' Each dial starts as an empty 24-pixel circle at 0 degrees on a transparent background,
        ' before Load runs.
        ZAnglePicture.Image = DrawDeg(24, 0, Color.Transparent, Color.White)
        YAnglePicture.Image = DrawDeg(24, 0, Color.Transparent, Color.White)
        XAnglePicture.Image = DrawDeg(24, 0, Color.Transparent, Color.White)
    End Sub
    ''' <summary>
    ''' bIsLoading is True from construction until the end of Load. While it is set, EvaluateData
    ''' skips validation but still redraws the dials.
    ''' </summary>
    Dim bIsLoading As Boolean = True

    ''' <summary>
    ''' Handlers are kept in an ArrayList and invoked in subscription order. Raising always passes
    ''' this control as sender, whatever is given as myself. Removing a handler drops only the first
    ''' equal delegate.
    ''' </summary>
    Public Custom Event ErrorStatusChanged As ErrorStatusChange
        AddHandler(ByVal value As ErrorStatusChange)
            ErrorStatusChangeEventsHandlers.Add(value)
        End AddHandler
        RemoveHandler(ByVal value As ErrorStatusChange)
            ErrorStatusChangeEventsHandlers.Remove(value)
        End RemoveHandler
        RaiseEvent(ByVal myself As Object, ByVal bIsError As Boolean)
            For Each handler As ErrorStatusChange In ErrorStatusChangeEventsHandlers
                handler.Invoke(Me, bIsError)
            Next
        End RaiseEvent
    End Event

    ''' <summary>
    ''' ValChangedEvent passes Nothing as the event args; EvaluateData never reads them.
    ''' </summary>
    Private Sub ValChangedEvent(ByVal sender As Object, ByVal e As System.EventArgs)
        Call EvaluateData(sender, Nothing)
        RaiseEvent ValueChanged(Me)
    End Sub

    ''' <summary>
    ''' ValueChanged works the same way as ErrorStatusChanged, but its handlers get only the sender.
    ''' </summary>
    Public Custom Event ValueChanged As ValueChange
        AddHandler(ByVal value As ValueChange)
            valchangeeventshandlers.Add(value)
        End AddHandler
        RemoveHandler(ByVal value As ValueChange)
            valchangeeventshandlers.Remove(value)
        End RemoveHandler
        RaiseEvent(ByVal myself As Object)
            For Each handler As ValueChange In valchangeeventshandlers
                handler.Invoke(Me)
            Next
        End RaiseEvent
    End Event
    Public Delegate Sub ErrorStatusChange(ByVal myself As Object, ByVal isError As Boolean)
    Public Delegate Sub ValueChange(ByVal myself As Object)
    Private ErrorStatusChangeEventsHandlers As New ArrayList
    Private valchangeeventshandlers As New ArrayList
    <System.ComponentModel.Category("Behavior")> _
    Public ReadOnly Property isError() As Boolean
        Get
            Return bError
        End Get
    End Property
    <System.ComponentModel.Category("Data")>
    Property XAngle() As Integer
        Get
            ' An error on any axis makes all three getters return 0, not just the getter for the
            ' bad field.
            If bError Then Return 0
            Return NumericUpDown1.Value
        End Get
        Set(ByVal value As Integer)
            ' The setter assigns Value first, then rewrites Text from the integer, then calls
            ' validation directly. This updates the flags and dials even if no change event fires.
            NumericUpDown1.Value = value
            NumericUpDown1.Text = value
            EvaluateData(NumericUpDown1, New System.EventArgs)
        End Set
    End Property
    <System.ComponentModel.Category("Data")>
    Property YAngle() As Integer
        Get
            If bError Then Return 0
            Return NumericUpDown2.Value
        End Get
        Set(ByVal value As Integer)
            NumericUpDown2.Value = value
            NumericUpDown2.Text = value
            EvaluateData(NumericUpDown2, New System.EventArgs)
        End Set
    End Property
    <System.ComponentModel.Category("Data")>
    Property ZAngle() As Integer
        Get
            If bError Then Return 0
            Return NumericUpDown3.Value
        End Get
        Set(ByVal value As Integer)
            NumericUpDown3.Value = value
            NumericUpDown3.Text = value
            EvaluateData(NumericUpDown3, New System.EventArgs)
        End Set
    End Property
    <System.ComponentModel.Category("Appearance")>
    Public Property DrawingColor() As Color
        Get
            Return m_DrawingColor
        End Get
        Set(ByVal value As Color)
            m_DrawingColor = value
        End Set
    End Property
    <System.ComponentModel.Category("Appearance")>
    Public Property BackgroundColor() As Color
        Get
            Return m_BackColor
        End Get
        Set(ByVal value As Color)
            ' An unchanged colour returns early, which skips the updates to the eight child
            ' controls.
            If m_BackColor = value Then Return
            m_BackColor = value
            pRotationAnglesInput.BackColor = value
            Me.BackColor = value
            XLabel.BackColor = value
            YLabel.BackColor = value
            ZLabel.BackColor = value
            XAnglePicture.BackColor = value
            YAnglePicture.BackColor = value
            ZAnglePicture.BackColor = value
        End Set
    End Property

    ''' <summary>
    ''' RotVal fills its client area with a dark diagonal hatch and draws its AccessibleName text
    ''' over it.
    ''' </summary>
    Private Class RotVal
        Inherits NumericUpDown

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim hb As New System.Drawing.Drawing2D.HatchBrush(Drawing2D.HatchStyle.DarkDownwardDiagonal, Color.FromArgb(255, 64, 32, 16))
            Dim r As New Rectangle(0, 0, Me.Width - 1, Me.Height - 1)
            e.Graphics.FillRectangle(hb, r)
            Dim fnt As Font = New Font("Arial Black", 40, FontStyle.Bold, GraphicsUnit.Pixel, 0, False)
            Dim b1 As SolidBrush = New SolidBrush(Color.FromArgb(255, 16, 32, 64))
            Dim sf As New StringFormat
            sf.Alignment = StringAlignment.Near
            sf.FormatFlags = StringFormatFlags.FitBlackBox

            ' The 40-pixel text is laid out inside a 20 by 20 box at the top-left corner.
            Dim rectF2 As New RectangleF(0, 0, 20, 20)
            e.Graphics.DrawString(Me.AccessibleName, fnt, b1, rectF2, sf)
            e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
            e.Graphics.TextContrast = 0
            ' Each brush, font and format created above is disposed on every paint.
            hb.Dispose() : fnt.Dispose() : b1.Dispose() : sf.Dispose()
        End Sub
    End Class
    <System.ComponentModel.Category("Appearance")> _
    Public Property LabelForeColor() As Color
        Get
            Return Me.XLabel.ForeColor
        End Get
        Set(ByVal value As Color)
            XLabel.ForeColor = value
            YLabel.ForeColor = value
            ZLabel.ForeColor = value
        End Set
    End Property
    <System.ComponentModel.Category("Appearance")>
    Public Property LabelFont() As Font
        Get
            Return Me.XLabel.Font
        End Get
        Set(ByVal value As Font)
            XLabel.Font = value
            YLabel.Font = value
            ZLabel.Font = value
        End Set
    End Property
    <System.ComponentModel.Category("Appearance")> _
    Public Property InputForeColor() As Color
        Get
            Return Me.NumericUpDown1.ForeColor
        End Get
        Set(ByVal value As Color)
            NumericUpDown1.ForeColor = value
            NumericUpDown2.ForeColor = value
            NumericUpDown3.ForeColor = value
        End Set
    End Property
    <System.ComponentModel.Category("Appearance")> _
    Public Property InputBackColor() As Color
        Get
            Return Me.NumericUpDown1.BackColor
        End Get
        Set(ByVal value As Color)
            NumericUpDown1.BackColor = value
            NumericUpDown2.BackColor = value
            NumericUpDown3.BackColor = value
        End Set
    End Property
    <System.ComponentModel.Category("Appearance")> _
    Public Property InputFont() As Font
        Get
            Return NumericUpDown1.Font
        End Get
        Set(ByVal value As Font)
            NumericUpDown1.Font = value
            NumericUpDown2.Font = value
            NumericUpDown3.Font = value
        End Set
    End Property
    <System.ComponentModel.Category("Layout")> _
    Public Property ShowAxisLabels() As Boolean
        Get
            Return XLabel.Visible
        End Get
        Set(ByVal value As Boolean)
            XLabel.Visible = value
            YLabel.Visible = value
            ZLabel.Visible = value
        End Set
    End Property
    ''' <summary>
    ''' Registers the tooltip text and the cursor handlers for one control. It needs m_ToolTip to
    ''' exist already, which Load ensures.
    ''' </summary>
    Private Sub ToolTipAndEvents(ByVal fctrl As Control, ByVal sStr As String)
        m_ToolTip.SetToolTip(fctrl, sStr)
        AddHandler fctrl.MouseHover, AddressOf tooltip_MouseHover
        AddHandler fctrl.MouseLeave, AddressOf tooltip_MouseLeave
    End Sub
    Private Sub tooltip_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' sender is late bound. A Hand cursor set elsewhere is kept; any other cursor becomes Help
        ' while hovering.
        If sender.Cursor <> Cursors.Hand Then
            sender.Cursor = Cursors.Help
        End If
    End Sub

    Private Sub tooltip_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Only the Help cursor set on hover is reset, so any other cursor survives the mouse
        ' leaving.
        If sender.cursor = Cursors.Help Then
            sender.Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' DrawDeg returns a size-by-size bitmap showing a circle outline with a pie slice of the given
    ''' angle. Callers here always use 24 pixels and a transparent background.
    ''' </summary>
    Public Shared Function DrawDeg(ByVal size As Integer, ByVal degrees As Integer, ByVal bgcol As Color, ByVal fillcol As Color) As System.Drawing.Bitmap
        'returns small bitmap to display the grades Of azimuth anticlockwise; counting grades clock wise
        Dim y As Integer = size / 2
        Dim x As Integer = size / 2
        ' Example for size 24: x = y = 12 and r = 8, so the circle sits in a 16 by 16 box starting
        ' at (4,4). The / operator yields a Double that is rounded on assignment, so size 25 gives
        ' 12.5, which rounds to 12.
        Dim r As Integer = size / 2 - 4
        'make a bitmap of the correct size
        Dim oBitmap As New System.Drawing.Bitmap(size, size)
        'set up the drawing area
        Dim oGraphic As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(oBitmap)

        Dim rec As New Rectangle(x - r, y - r, r * 2, r * 2)
        Dim bkb As New SolidBrush(fillcol)
        oGraphic.PageUnit = GraphicsUnit.Pixel

        ' The background is filled first so the outline and pie draw over it. Anti-aliasing is
        ' switched on after DrawEllipse, so it affects only the pie.
        oGraphic.FillRectangle(New SolidBrush(bgcol), 0, 0, size, size)
        oGraphic.DrawEllipse(New Pen(fillcol, 1), rec)
        oGraphic.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        ' FillPie starts at 0 degrees, the 3 o'clock point, and sweeps clockwise. For example, 90
        ' fills the lower-right quarter at this stage.
        oGraphic.FillPie(bkb, rec, 0, degrees)
        ' Rotate270 turns the image 90 degrees anticlockwise, which moves the start of the sweep
        ' to 12 o'clock. After this turn, 90 fills the upper-right quarter.
        oBitmap.RotateFlip(RotateFlipType.Rotate270FlipNone)
        Return oBitmap
    End Function
    ''' <summary>
    ''' EvaluateData validates the sender's text, normalises its value and updates that axis's error
    ''' flag. It then recomputes the combined error and redraws all three dials when the combined
    ''' error is clear.
    ''' </summary>
    Private Sub EvaluateData(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown3.ValueChanged, NumericUpDown2.ValueChanged, NumericUpDown1.ValueChanged
        If Not bIsLoading Then
            Dim sInput As String
            Dim bBadInput As Boolean = False
            ' sender is late bound; the Text, Value, Minimum, Maximum and Name lookups are all
            ' resolved at run time.
            sInput = sender.Text
            ' Colour capture happens once, from whichever field is validated first after Load.
            If BackupForeColor = Color.Transparent Then
                BackupForeColor = sender.forecolor
            End If
            If BackupBackColor = Color.Transparent Then
                BackupBackColor = sender.BackColor
            End If
            ' Empty text counts as valid and is replaced by m_Minimum, which is 0.
            If (sInput = "") Then
                sender.text = m_Minimum
                sender.value = m_Minimum
            Else
                Dim Count As Integer
                ' Every character must be an ASCII digit from 48 to 57. A minus sign, decimal
                ' separator or space sets bBadInput, so "-5" and "12.5" are bad while "045" is
                ' good.
                For Count = 1 To Len(sInput)
                    If (Asc(Mid(sInput, Count, 1)) < 48 Or Asc(Mid(sInput, Count, 1)) > 57) Then
                        bBadInput = True
                    End If
                Next
            End If

            If Not bBadInput Then
                ' Range correction runs only for digit-only text. Values above Maximum are reduced
                ' by repeatedly subtracting Maximum; for example, 725 with Maximum 360 becomes 365
                ' and then 5.
                If sender.value < sender.Minimum Then
                    sender.value = sender.Minimum
                Else
                    If sender.value > sender.Maximum Then
                        Do While sender.value > sender.Maximum
                            sender.value = sender.value - sender.Maximum
                        Loop
                    End If
                End If
            End If

            ' Option Compare Text makes this Name match case-insensitive. A sender with any other
            ' name leaves all three axis flags unchanged.
            Select Case sender.Name

                Case "NumericUpDown1"
                    If bBadInput <> bXError Then
                        bXError = bBadInput
                    End If
                Case "NumericUpDown2"
                    If bBadInput <> bYError Then
                        bYError = bBadInput
                    End If
                Case "NumericUpDown3"
                    If bBadInput <> bZError Then
                        bZError = bBadInput
                    End If
            End Select
            ' A field whose own text is valid again gets its normal colour back, even while another
            ' field keeps the combined error.
            If Not bBadInput Then sender.BackColor = BackupBackColor


            ' The event and the highlight fire only when the combined state flips. The field that
            ' turns it to error is tinted pink and focused; fields that go bad while an error
            ' already stands keep their colour.
            If (bXError Or bYError Or bZError) <> bError Then
                bError = bXError Or bYError Or bZError
                RaiseEvent ErrorStatusChanged(Me, bError)
                If bError Then
                    sender.BackColor = Color.FromArgb(255, 255, 192, 192)
                    sender.Focus()
                End If

            End If
        End If
        ' This redraw also runs during loading. The Text strings are converted implicitly to
        ' Integer, so the dials follow the digits currently shown.
        If Not bError Then
            XAnglePicture.Image = DrawDeg(24, NumericUpDown1.Text, Color.Transparent, m_DrawingColor)
            YAnglePicture.Image = DrawDeg(24, NumericUpDown2.Text, Color.Transparent, m_DrawingColor)
            ZAnglePicture.Image = DrawDeg(24, NumericUpDown3.Text, Color.Transparent, m_DrawingColor)
        End If

    End Sub
    ''' <summary>
    ''' InpKeyDown is attached to both KeyDown and KeyUp, so every keystroke validates the text as
    ''' typed, before the control commits a new Value.
    ''' </summary>
    Private Sub InpKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NumericUpDown3.KeyUp, NumericUpDown3.KeyDown, NumericUpDown2.KeyUp, NumericUpDown2.KeyDown, NumericUpDown1.KeyUp, NumericUpDown1.KeyDown
        Call EvaluateData(sender, e)
    End Sub
End Class
