Option Compare Text
Imports System
Imports System.Windows.Forms
Imports System.Drawing
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.drawing.Drawing2D

<Serializable(), _
System.Runtime.InteropServices.ComVisible(False), ToolboxBitmap("C:\Documents\VisualStudioProjects\MyControls\MyControls\Resources\RGBInput.bmp")> _
Public Partial Class RGBColorInput
    Inherits System.Windows.Forms.UserControl

    ' Color input class 
    Public Structure ColorRGBDbl
        ''' <summary>
        ''' Holds per-channel doubles filled by toColorRGBDbl; nothing in the structure limits their
        ''' range.
        ''' </summary>
        Dim R, G, B As Double
    End Structure

    ''' <summary>
    ''' Holds the three channels as whole numbers, 0 to 255 when filled from the boxes by
    ''' ToColorRGBInt or toARGB.
    ''' </summary>
    Public Structure ColorRGBInt
        Dim R, G, B As Integer
    End Structure

    ''' <summary>
    ''' Selects the prefix ToHexColor puts before the six hex digits; any other value, cast from an
    ''' Integer, gets no prefix.
    ''' </summary>
    Public Enum hexstyles
        CStyle = 0
        VBStyle = 1
        HTMLStyle = 2
    End Enum

#Region "private custom control"

    Private Class ColVal : Inherits NumericUpDown
        Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)

            Dim hb As New System.Drawing.Drawing2D.HatchBrush(HatchStyle.DarkDownwardDiagonal, Color.FromArgb(255, 64, 32, 16))
            ' The rectangle is one pixel short of Width and Height so it ends on the last drawable
            ' pixel of the control.
            Dim r As New Rectangle(0, 0, MyClass.Width - 1, MyClass.Height - 1)
            e.Graphics.FillRectangle(hb, r)
            Dim fn As New Font("Arial Black", 40, FontStyle.Bold, GraphicsUnit.Pixel, 0, False)
            Dim b As New SolidBrush(Color.FromArgb(255, 16, 32, 64))

            Dim rf As RectangleF
            Dim sf As New StringFormat
            sf.Alignment = StringAlignment.Near
            sf.FormatFlags = StringFormatFlags.FitBlackBox
            rf = New RectangleF(0, 0, 20, 20)
            e.Graphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
            e.Graphics.TextContrast = 0

        End Sub
    End Class

#End Region

    ''' <summary>
    ''' Both instances are replaced in the Load handler, so any setting made on them before Load is
    ''' lost.
    ''' </summary>
    Private WithEvents m_ToolTip As New ToolTip
    Private WithEvents m_ColDialog As New ColorDialog
    ''' <summary>
    ''' Combined error state, True while any of the three per-channel flags is set; written only in
    ''' EvaluateData, which raises ErrorStatusChanged each time it changes.
    ''' </summary>
    Private bError As Boolean = False

    <System.ComponentModel.Category("Behavior")> Public ReadOnly Property isError() As Boolean
        Get
            Return bError
        End Get
    End Property

    ''' <summary>
    ''' True until the Load handler has wired all events; while it is True, EvaluateData skips the
    ''' text check and error handling but still syncs the swatch.
    ''' </summary>
    Private bIsLoading As Boolean = True

    ''' <summary>
    ''' Reads the red box; on set, NumericUpDown throws ArgumentOutOfRangeException for values
    ''' outside 0 to 255, and an accepted change raises ValueChanged, which runs EvaluateData.
    ''' </summary>
    <System.ComponentModel.Category("Data")> Public Property R() As Integer
        Get
            Return Convert.ToInt32(Me.NumericUpDown1.Value)
        End Get
        Set(ByVal value As Integer)
            Me.NumericUpDown1.Value = value
        End Set
    End Property

    <System.ComponentModel.Category("Data")> Public Property G() As Integer
        Get
            Return Convert.ToInt32(Me.NumericUpDown2.Value)
        End Get
        Set(ByVal value As Integer)
            Me.NumericUpDown2.Value = value
        End Set
    End Property

    <System.ComponentModel.Category("Data")> Public Property B() As Integer
        Get
            Return Convert.ToInt32(Me.NumericUpDown3.Value)
        End Get
        Set(ByVal value As Integer)
            Me.NumericUpDown3.Value = value
        End Set
    End Property

    ''' <summary>
    ''' Declared with Overloads, so it hides rather than overrides the base property: only callers
    ''' holding an RGBColorInput reference reach this setter, which also recolors the panel and
    ''' label; setting through a Control reference changes just the base color.
    ''' </summary>
    <System.ComponentModel.Category("Appearance")> _
    Public Overloads Property [BackColor]() As Color
        Get
            Return MyBase.BackColor
        End Get
        Set(ByVal value As Color)
            MyBase.BackColor = value
            Me.Panel1.BackColor = value
            Me.RGBLabel.BackColor = value
        End Set
    End Property


    ''' <summary>
    ''' Hidden the same way as BackColor; it also overwrites RGBLabel.ForeColor, so whichever of
    ''' this and LabelFontColor is set last decides the label color.
    ''' </summary>
    <System.ComponentModel.Category("Appearance")> _
    Public Overloads Property [ForeColor]() As System.Drawing.Color
        Get
            Return MyBase.ForeColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            MyBase.ForeColor = value
            Me.Panel1.ForeColor = value
            Me.RGBLabel.ForeColor = value
        End Set
    End Property

    <System.ComponentModel.Category("Appearance")> _
    Public Property LabelFontColor() As System.Drawing.Color
        Get
            Return Me.RGBLabel.ForeColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            Me.RGBLabel.ForeColor = value
        End Set
    End Property

    <System.ComponentModel.Category("Appearance")> _
    Public Property LabelFont() As System.Drawing.Font
        Get
            Return Me.RGBLabel.Font
        End Get
        Set(ByVal value As System.Drawing.Font)
            Me.RGBLabel.Font = value
        End Set
    End Property

    ''' <summary>
    ''' The getter reports only the red box while the setter writes all three, so they stay equal
    ''' only while changes go through this property.
    ''' </summary>
    <System.ComponentModel.Category("Appearance")> _
    Public Property RGBValueFontColor() As System.Drawing.Color
        Get
            Return Me.NumericUpDown1.ForeColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            Me.NumericUpDown1.ForeColor = value
            Me.NumericUpDown2.ForeColor = value
            Me.NumericUpDown3.ForeColor = value
        End Set
    End Property

    <System.ComponentModel.Category("Appearance")> _
    Public Property RGBValueBackColor() As System.Drawing.Color
        Get
            Return Me.NumericUpDown1.BackColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            Me.NumericUpDown1.BackColor = value
            Me.NumericUpDown2.BackColor = value
            Me.NumericUpDown3.BackColor = value
        End Set
    End Property

    <System.ComponentModel.Category("Appearance")> _
    Public Property RGBValueFont() As System.Drawing.Font
        Get
            Return Me.NumericUpDown1.Font
        End Get
        Set(ByVal value As System.Drawing.Font)
            Me.NumericUpDown1.Font = value
            Me.NumericUpDown2.Font = value
            Me.NumericUpDown3.Font = value
        End Set
    End Property

    ''' <summary>
    ''' Signature for ErrorStatusChanged; handlers always receive the control itself as the first
    ''' argument, whatever the raiser passes.
    ''' </summary>
    Public Delegate Sub ErrorStatusChange(ByVal myself As Object, ByVal isError As Boolean)

    ''' <summary>
    ''' Handler list for ErrorStatusChanged; adding the same delegate twice makes it run twice, and
    ''' each Remove takes out one occurrence.
    ''' </summary>
    Private ErrorStatusChangeEventsHandlers As New ArrayList

    Public Custom Event ErrorStatusChanged As ErrorStatusChange
        AddHandler(ByVal value As ErrorStatusChange)
            ErrorStatusChangeEventsHandlers.Add(value)
        End AddHandler
        RemoveHandler(ByVal value As ErrorStatusChange)
            ErrorStatusChangeEventsHandlers.Remove(value)
        End RemoveHandler
        RaiseEvent(ByVal myself As Object, ByVal bIsError As Boolean)
            ' Handlers run in the order added; a handler that adds or removes a handler during the
            ' loop makes the ArrayList enumerator throw InvalidOperationException.
            For Each handler As ErrorStatusChange In ErrorStatusChangeEventsHandlers
                handler.Invoke(Me, bIsError)
            Next
        End RaiseEvent
    End Event

    ''' <summary>
    ''' One flag per channel, set by EvaluateData when that box's text holds a non-digit character;
    ''' bError is their Or.
    ''' </summary>
    Private bRError As Boolean = False
    Private bGError As Boolean = False
    Private bBError As Boolean = False

    <System.ComponentModel.Category("Format")> _
     Public ReadOnly Property ToDrawingColor() As Drawing.Color
        Get
            ' Alpha is always 255, so the result is fully opaque.
            Return Drawing.Color.FromArgb(255, Convert.ToInt32(NumericUpDown1.Value), Convert.ToInt32(NumericUpDown2.Value), Convert.ToInt32(NumericUpDown3.Value))
        End Get
    End Property

    <System.ComponentModel.Category("Format")> _
    Public ReadOnly Property ToColorRGBInt() As ColorRGBInt
        Get
            Dim tCol As ColorRGBInt
            tCol.R = Convert.ToInt32(NumericUpDown1.Value)
            tCol.G = Convert.ToInt32(NumericUpDown2.Value)
            tCol.B = Convert.ToInt32(NumericUpDown3.Value)
            Return tCol
        End Get
    End Property

    <System.ComponentModel.Category("Format")> _
     Public ReadOnly Property toColorRGBDbl() As ColorRGBDbl
        Get
            Dim tCol As ColorRGBDbl
            ' Divides the channel by 255 and rounds to six places: 51 gives 0.2, 128 gives
            ' 0.501961, 255 gives 1.0 and 0 gives 0.0.
            tCol.R = Math.Round(Convert.ToDouble(NumericUpDown1.Value) / 255, 6)
            tCol.G = Math.Round(Convert.ToDouble(NumericUpDown2.Value) / 255, 6)
            tCol.B = Math.Round(Convert.ToDouble(NumericUpDown3.Value) / 255, 6)
            Return tCol
        End Get
    End Property

    <System.ComponentModel.Category("Format")> _
     Public ReadOnly Property ToHexColor(Optional ByVal style As hexstyles = hexstyles.CStyle) As String
        Get
            Dim tStr As String = ""

            ' Each channel becomes uppercase hex from Hex, is prefixed with "0" and cut to its
            ' last two characters, so R=10, G=255, B=0 in CStyle gives "0x0AFF00".
            Select Case style

                Case hexstyles.CStyle '0x
                    tStr = "0x" + Microsoft.VisualBasic.Strings.Right("0" + Hex(NumericUpDown1.Value), 2) + Microsoft.VisualBasic.Strings.Right("0" + Hex(NumericUpDown2.Value), 2) + _
                            Microsoft.VisualBasic.Strings.Right("0" + Hex(NumericUpDown3.Value), 2)

                Case hexstyles.HTMLStyle '#
                    tStr = "#" + Microsoft.VisualBasic.Strings.Right("0" + Hex(NumericUpDown1.Value), 2) + Microsoft.VisualBasic.Strings.Right("0" + Hex(NumericUpDown2.Value), 2) + _
                            Microsoft.VisualBasic.Strings.Right("0" + Hex(NumericUpDown3.Value), 2)

                Case hexstyles.VBStyle '&H
                    tStr = "&H" + Microsoft.VisualBasic.Strings.Right("0" + Hex(NumericUpDown1.Value), 2) + Microsoft.VisualBasic.Strings.Right("0" + Hex(NumericUpDown2.Value), 2) + _
                            Microsoft.VisualBasic.Strings.Right("0" + Hex(NumericUpDown3.Value), 2)

                ' Reached by an Integer cast outside the enum values; returns the six digits with
                ' no prefix.
                Case Else
                    tStr = Microsoft.VisualBasic.Strings.Right("0" + Hex(NumericUpDown1.Value), 2) + Microsoft.VisualBasic.Strings.Right("0" + Hex(NumericUpDown2.Value), 2) + _
                       Microsoft.VisualBasic.Strings.Right("0" + Hex(NumericUpDown3.Value), 2)

            End Select


            Return tStr
        End Get
    End Property

    <System.ComponentModel.Category("Format")> _
     Public ReadOnly Property ToRGBA() As Long
        Get
            Dim rgba As Long
            Dim alpha As Integer = 255
            If alpha > 127 Then
                ' Multiplying 255 by &H1000000 as Integer would overflow, so 127 is shifted up
                ' instead and the Or with &H80000000 restores the top bit, giving a top byte of
                ' &HFF.
                Dim alphaLowBits As Integer = (alpha - 128) * &H1000000
                ' Red goes in the low byte, green above it and blue in bits 16 to 23; Or with the
                ' Decimal values is done on Long, and the negative Integer top part is
                ' sign-extended, so R=1, G=2, B=3 returns -16580095, the signed value of
                ' &HFF030201.
                rgba = alphaLowBits Or &H80000000 Or _
                       (NumericUpDown1.Value) Or _
                        NumericUpDown2.Value * &H100 _
                           Or _
                           NumericUpDown3.Value * &H10000
            Else
                rgba = alpha * &H1000000 Or _
                      NumericUpDown1.Value Or _
                       NumericUpDown2.Value * &H100 _
                          Or
                       NumericUpDown3.Value * &H10000


                'ensures that only first byte is above 127 (which has the sign bit),
                 'but also makes sure the AND'ing is done on numeric value rather than bit values.
            End If
            Return rgba
        End Get
    End Property

    <System.ComponentModel.Category("Format")> _
    Public ReadOnly Property toARGB() As Long
        Get
            Dim tCol As ColorRGBInt

            tCol.R = Convert.ToInt32(NumericUpDown1.Value)
            tCol.G = Convert.ToInt32(NumericUpDown2.Value)
            tCol.B = Convert.ToInt32(NumericUpDown3.Value)
            ' Color.ToArgb packs alpha, red, green and blue from the top byte down into an
            ' Integer; with alpha 255 it is negative, so R=1, G=2, B=3 returns -16711165
            ' (&HFF010203) widened to Long.
            Return Color.FromArgb(255, tCol.R, tCol.G, tCol.B).ToArgb()
        End Get
    End Property

    <System.ComponentModel.Category("Format")> _
        Public ReadOnly Property toRGB() As Long
        Get
            ' Red in bits 16 to 23, green in 8 to 15, blue in the low byte, never negative: R=1,
            ' G=2, B=3 gives 66051 (&H010203).
            Return (NumericUpDown3.Value) + NumericUpDown2.Value * &H100 + NumericUpDown1.Value * &H10000
        End Get
    End Property

    <System.ComponentModel.Category("Format")> _
    Public ReadOnly Property toBGR() As Long
        Get
            ' Swaps the low and high bytes of toRGB and keeps green; And binds tighter than Or and
            ' \ tighter than And, so 66051 becomes 197121 (&H030201). toRGB is evaluated three
            ' times.
            Return (toRGB() And &HFF) * &H10000 Or toRGB() And &HFF00 Or (toRGB() And &HFF0000) \ &H10000
        End Get
    End Property

    <System.ComponentModel.Category("Format")> _
        Public ReadOnly Property ToString() As String
        Get
            ' Declared without Overrides, so it hides Object.ToString: code holding the control as
            ' Object or Control gets the inherited text, not "R,G,B" such as "255,128,0".
            Return NumericUpDown1.Value & "," & NumericUpDown2.Value & "," & NumericUpDown3.Value
        End Get
    End Property

    ''' <summary>
    ''' Colors of the first box EvaluateData sees, captured once and shared by all three;
    ''' Transparent means not yet captured, and the back color is what an errored box reverts to.
    ''' </summary>
    Private BackupForeColor As Color = Color.Transparent, BackupBackColor As Color = Color.Transparent

    Private Sub RGBColorInput_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        m_ToolTip = New ToolTip
        Me.m_ColDialog = New ColorDialog
        ' Together with the Handles clauses on EvaluateData and ValueKeydown, these lines attach
        ' those handlers again, so each event runs them twice; EvaluateData compares against
        ' stored state before raising, so the repeat raises no second event.
        AddHandler RGBColorLabelButton.Click, AddressOf Me.OpenColorDialog
        AddHandler NumericUpDown1.ValueChanged, AddressOf Me.EvaluateData
        AddHandler NumericUpDown2.ValueChanged, AddressOf Me.EvaluateData
        AddHandler NumericUpDown3.ValueChanged, AddressOf Me.EvaluateData
        AddHandler NumericUpDown1.KeyDown, AddressOf Me.ValueKeydown
        AddHandler NumericUpDown2.KeyDown, AddressOf Me.ValueKeydown
        AddHandler NumericUpDown3.KeyDown, AddressOf Me.ValueKeydown
        ' KeyUp is routed to the same handler, so the text is rechecked after a key has changed
        ' it.
        AddHandler NumericUpDown1.KeyUp, AddressOf Me.ValueKeydown
        AddHandler NumericUpDown2.KeyUp, AddressOf Me.ValueKeydown
        AddHandler NumericUpDown3.KeyUp, AddressOf Me.ValueKeydown

        Me.m_ToolTip.OwnerDraw = True
        Me.m_ToolTip.AutomaticDelay = 1000
        Me.m_ToolTip.AutoPopDelay = 2000
        ' Color.FromName resolves the system Info colors by their known-color names.
        Me.m_ToolTip.BackColor = Color.FromName("Info")
        Me.m_ToolTip.ForeColor = Color.FromName("InfoText")
        Me.m_ToolTip.InitialDelay = 1500
        Me.m_ToolTip.IsBalloon = True
        Me.m_ToolTip.ReshowDelay = 200
        Me.m_ToolTip.ShowAlways = False
        Me.m_ToolTip.StripAmpersands = True
        Me.m_ToolTip.ToolTipIcon = ToolTipIcon.Info
        Me.m_ToolTip.UseAnimation = True
        Me.m_ToolTip.UseFading = True


        ' Each call sets the tip text and hooks the hover and leave handlers that swap the cursor.
        Me.ToolTipAndEvents(NumericUpDown1, "RED (0-255)")
        Me.ToolTipAndEvents(NumericUpDown2, "GREEN (0-255)")
        Me.ToolTipAndEvents(NumericUpDown3, "BLUE (0-255)")
        ToolTipAndEvents(RGBColorLabelButton, "PICK a Color")

        ' TextChanged fires on every keystroke, before the box commits a Value, so invalid
        ' characters are caught while typing.
        AddHandler NumericUpDown1.TextChanged, AddressOf Me.ValChangedEvent
        AddHandler NumericUpDown2.TextChanged, AddressOf Me.ValChangedEvent
        AddHandler NumericUpDown3.TextChanged, AddressOf Me.ValChangedEvent

        ' Cleared last so that validation starts only once every handler is wired.
        bIsLoading = False

    End Sub

    ''' <summary>
    ''' Signature for ValueChanged; the control itself is always passed.
    ''' </summary>
    Public Delegate Sub ValueChange(ByVal myself As Object)

    ''' <summary>
    ''' Same rules as the error handler list: duplicates run repeatedly, and changing the list
    ''' during a raise throws.
    ''' </summary>
    Private valchangeeventshandlers As New ArrayList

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

    ''' <summary>
    ''' The KeyEventArgs is passed through, but EvaluateData does not read it.
    ''' </summary>
    Private Sub ValueKeydown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NumericUpDown1.KeyUp, NumericUpDown1.KeyDown, NumericUpDown2.KeyUp, NumericUpDown2.KeyDown, NumericUpDown3.KeyUp, NumericUpDown3.KeyDown
        EvaluateData(sender, e)
    End Sub


    Private Sub ValChangedEvent(ByVal sender As System.Object, ByVal e As System.EventArgs)
        EvaluateData(sender, Nothing)
    End Sub
    Private Sub ToolTipAndEvents(ByVal fctrl As Control, ByVal sStr As String)
        Me.m_ToolTip.SetToolTip(fctrl, sStr)
        AddHandler fctrl.MouseHover, AddressOf tooltip_MouseHover
        AddHandler fctrl.MouseLeave, AddressOf tooltip_MouseLeave
    End Sub

    ''' <summary>
    ''' The sender is late bound; controls with the Hand cursor keep it, and others show Help while
    ''' hovered.
    ''' </summary>
    Private Sub tooltip_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If CType(sender.Cursor, Cursor) <> Cursors.Hand Then sender.Cursor = Cursors.Help
    End Sub

    ''' <summary>
    ''' Resets only a Help cursor, which the hover handler set, and leaves Hand intact.
    ''' </summary>
    Private Sub tooltip_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If CType(sender.cursor, Cursor) = Cursors.Help Then sender.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Seeds the dialog with the current channels; Cancel leaves the values unchanged.
    ''' </summary>
    Private Sub OpenColorDialog(ByVal sender As System.Object, ByVal e As System.EventArgs)

        m_ColDialog.Color = Color.FromArgb(255, System.Convert.ToInt32(Me.NumericUpDown1.Value), System.Convert.ToInt32(Me.NumericUpDown2.Value), System.Convert.ToInt32(Me.NumericUpDown3.Value))
        m_ColDialog.AllowFullOpen = True
        m_ColDialog.FullOpen = True
        If m_ColDialog.ShowDialog() = DialogResult.OK Then
            ' Each assignment fires ValueChanged separately, so listeners can see up to three
            ' ValueChanged events with intermediate colors, such as the new red with the old green
            ' and blue.
            NumericUpDown1.Value = m_ColDialog.Color.R
            NumericUpDown2.Value = m_ColDialog.Color.G
            NumericUpDown3.Value = m_ColDialog.Color.B
        End If

    End Sub

    ''' <summary>
    ''' The late-bound sender must be one of the three boxes. Checks its text for non-digits,
    ''' updates that channel's flag, raises ErrorStatusChanged and recolors only when the combined
    ''' state changes, then updates the swatch and raises ValueChanged if the color differs.
    ''' </summary>
    Private Sub EvaluateData(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged, NumericUpDown2.ValueChanged, NumericUpDown3.ValueChanged
        Dim sValue As String
        Dim errFlag As Boolean = False
        Dim ct As Integer
        If bIsLoading = False Then
            sValue = sender.Value
            If BackupForeColor = Color.Transparent Then BackupForeColor = sender.forecolor
            If BackupBackColor = Color.Transparent Then BackupBackColor = sender.BackColor

            ' An empty box is refilled with 255; that Text change fires TextChanged, which
            ' re-enters this method with "255", and the empty case itself sets no error.
            If sender.text = "" Then
                sender.text = 255

            Else
                ' Any character outside '0' to '9' sets the error, including a minus sign, a space
                ' or a decimal separator: "12a" fails at "a" (Asc 97, above 57).
                For ct = 1 To Len(sender.text)
                    If Asc(Mid(sender.text, ct, 1)) < Asc("0") Or Asc(Mid(sender.text, ct, 1)) > Asc("9") Then errFlag = True
                Next
            End If

            ' Dispatches on the control's Name, so a box with another name updates no flag.
            Select Case sender.Name
                Case "NumericUpDown1"
                    If errFlag <> bRError Then bRError = errFlag
                Case "NumericUpDown2"
                    If errFlag <> bGError Then bGError = errFlag
                Case "NumericUpDown3"
                    If errFlag <> bBError Then bBError = errFlag
            End Select
            ' A box whose own text is valid again gets its normal colour back, even while another
            ' box keeps the combined error.
            If Not errFlag Then sender.BackColor = BackupBackColor

            ' Acts only when the combined state flips, so a second bad box while already in error
            ' raises nothing and is not recolored.
            If ((bRError Or bGError Or bBError) <> bError) Then
                bError = bRError Or bGError Or bBError
                RaiseEvent ErrorStatusChanged(Me, bError)
                ' color error = &HFFFFC0C0
                If bError = True Then
                    ' Pale red marks the box whose edit set the error, and focus returns to it.
                    sender.BackColor = Color.FromArgb(255, 255, 192, 192)
                    sender.Focus()
                End If
            End If

        End If

        ' Runs even while loading and reads Value, not the text, so while in error the swatch
        ' keeps the last committed color; ValueChanged is raised only when the swatch color
        ' actually changes, which keeps repeated calls from raising it twice.
        If bError = False Then
            If Me.RGBColorLabelButton.BackColor <> Color.FromArgb(255, System.Convert.ToInt32(Me.NumericUpDown1.Value), _
        System.Convert.ToInt32(Me.NumericUpDown2.Value), System.Convert.ToInt32(Me.NumericUpDown3.Value)) Then
                Me.RGBColorLabelButton.BackColor = Color.FromArgb(255, System.Convert.ToInt32(Me.NumericUpDown1.Value), _
                    System.Convert.ToInt32(Me.NumericUpDown2.Value), System.Convert.ToInt32(Me.NumericUpDown3.Value))
                RaiseEvent ValueChanged(Me)
            End If
        End If

    End Sub
End Class
