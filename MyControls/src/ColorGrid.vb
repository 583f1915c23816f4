' A Windows Forms user control that manages a palette of up to 99 RGB colors, each with an integer
' ID, shown as a grid of clickable buttons, plus editors for a gradient pair, a blend color and
' the current selection. Three parallel lists (innerCol, innerBtn, innerID) hold one entry per
' palette slot at the same index, and usedColors flags which IDs are taken; every add, change and
' delete must keep all four in step. SetCurrent is the single point that moves the selection,
' refreshes the detail fields and raises SelectedColorChanged. When an object is passed to VOBJ,
' edits are mirrored into its late-bound Colors collection and deletes are checked against its
' Surfaces. Option Compare Text makes the string comparisons here, including the Select Case on
' control names and axis text, case-insensitive.
Option Compare Text

Imports VOBJLibInterfaces

<System.Drawing.ToolboxBitmap("C:\Documents\VisualStudioProjects\MyControls\MyControls\Resources\ColorGrid.bmp")> _
Partial Public Class ColorGrid

#Region "Member Vars"

    ''' <summary>
    ''' Size of each palette button in pixels; AddColor and RedrawColorButton both use these to turn
    ''' a slot index into a grid position.
    ''' </summary>
    Private m_ButtonSizeW As Integer = 19
    Private m_ButtonSizeH As Integer = 30

    ''' <summary>
    ''' Parallel lists: the color, its button and its ID for one palette slot share the same index,
    ''' and each button's Tag holds that index.
    ''' </summary>
    Private innerCol As New List(Of Color)
    Private innerBtn As New List(Of Button)
    Private innerID As New List(Of Integer)

    ''' <summary>
    ''' Buttons per grid row; slot i sits in column i Mod 20 and row i \ 20.
    ''' </summary>
    Private m_NumPerLine As Integer = 20

    ''' <summary>
    ''' -1 means nothing is selected; OpenColorDialog and btnDelete_Click test for it before
    ''' touching the current entry.
    ''' </summary>
    Private m_CurrentColorIndex As Integer = -1
    Private m_CurrentColorId As Integer = 0
    Private m_CurrentColor As Color = Nothing

    ''' <summary>
    ''' Used only by ToolTipAndEvents; the palette buttons get their tips from the designer's
    ''' ToolTip1 instead.
    ''' </summary>
    Private WithEvents m_ToolTip As New ToolTip
    Private WithEvents m_ColDialog As New ColorDialog
    ''' <summary>
    ''' Late-bound target object; its Colors, Surfaces and PolyCount members are reached only
    ''' through this Object reference, so their shape is checked at run time.
    ''' </summary>
    Private m_Vobj As Object = Nothing

    Private m_GradientDirection As GradientDirections = GradientDirections.XAxis

    ''' <summary>
    ''' Flags indexed by color ID, 100 entries for IDs 0 to 99; 1 means the ID is in use. Any ID
    ''' passed to AddColor or ChangeColor must fall in that range.
    ''' </summary>
    Private usedColors(99) As Integer

#End Region
#Region "Properties"


    <System.ComponentModel.Category("Data")> _
    Public Property CurrentColorIndex() As Integer
        Get
            Return m_CurrentColorIndex
        End Get
        Set(ByVal value As Integer)
            ' Assigning the index it already holds does nothing, so no SelectedColorChanged is
            ' raised.
            If Not m_CurrentColorIndex = value Then
                m_CurrentColorIndex = value
                SetCurrent(value)
            End If
        End Set
    End Property

    <System.ComponentModel.Category("Data")> _
    Public Property CurrentColorId() As Integer
        Get
            Return m_CurrentColorId
        End Get
        Set(ByVal value As Integer)
            ' The ID is stored even when no entry carries it; the selection then stays where it
            ' was.
            m_CurrentColorId = value
            For i As Integer = 0 To innerID.Count - 1
                If innerID(i) = value Then
                    SetCurrent(i)
                    Exit Property
                End If
            Next
        End Set
    End Property

    <System.ComponentModel.Category("Data")> _
    Public Property CurrentColor() As Color
        Get
            Return m_CurrentColor
        End Get
        Set(ByVal value As Color)
            m_CurrentColor = value
            ' Matches on R, G and B only, ignoring alpha, and selects the first matching slot;
            ' with no match only the field changes.
            For i As Integer = 0 To innerCol.Count - 1
                If innerCol(i).R = value.R And _
                    innerCol(i).G = value.G And _
                    innerCol(i).B = value.B Then
                    SetCurrent(i)
                    Exit Property
                End If
            Next
        End Set
    End Property

    <System.ComponentModel.Category("Data")> _
    Public Property GradientFrom() As Color
        Get
            Return lGradientFrom.BackColor
        End Get
        Set(ByVal value As Color)
            If Not lGradientFrom.BackColor = value Then
                lGradientFrom.BackColor = value
            End If
        End Set
    End Property
    <System.ComponentModel.Category("Data")> _
    Public Property GradientTo() As Color
        Get
            Return lGradientto.BackColor
        End Get
        Set(ByVal value As Color)
            If Not lGradientto.BackColor = value Then
                lGradientto.BackColor = value
            End If
        End Set
    End Property
    <System.ComponentModel.Category("Data")> _
    Public Property GradientDirection() As GradientDirections
        Get
            Return m_GradientDirection
        End Get
        Set(ByVal value As GradientDirections)
            If Not m_GradientDirection = value Then
                m_GradientDirection = value
                Select Case m_GradientDirection
                    Case GradientDirections.XAxis
                        listDirection.Text = "X-Axis"
                    Case GradientDirections.YAxis
                        listDirection.Text = "Y-Axis"
                    Case GradientDirections.ZAxis
                        listDirection.Text = "Z-Axis"
                End Select
            End If
        End Set
    End Property

    <System.ComponentModel.Category("Data")> _
    Public Property BlendColor() As Color
        Get
            Return lBlendColor.BackColor
        End Get
        Set(ByVal value As Color)
            If Not lBlendColor.BackColor = value Then
                lBlendColor.BackColor = value
            End If
        End Set
    End Property
    <System.ComponentModel.Category("Data")> _
    Public Property BlendAlpha() As Integer
        Get
            ' Falls back to fully opaque when the alpha box reports an input error.
            If txtBlendAlpha.isError Then Return 255
            Return Convert.ToInt32(txtBlendAlpha.Value)
        End Get
        Set(ByVal value As Integer)
            If Not txtBlendAlpha.Value = value Then
                txtBlendAlpha.Value = value
            End If
        End Set
    End Property
    <System.ComponentModel.Category("Data")> _
    Public Property BlendRate() As Double
        Get
            ' Yields 0 when the text is flagged as invalid; otherwise the text is converted to
            ' Double implicitly.
            If txtBlendRate.isError Then Return 0.0#
            Return txtBlendRate.Text
        End Get
        Set(ByVal value As Double)
            If Not txtBlendRate.Text = value Then
                txtBlendRate.Text = value
            End If
        End Set
    End Property


#End Region


    <CLSCompliant(False)> _
    Public Sub VOBJ(ByRef oVobjObject As Object)
        m_Vobj = oVobjObject
    End Sub

    ''' <summary>
    ''' Appends a color at the next slot and selects it. Returns the new slot index, or -1 when the
    ''' palette already has 99 entries or iD is already taken. For example, the 25th color (Count
    ''' 24) lands at Left (24 Mod 20) * 19 = 76 and Top Floor(24 / 20) * 30 = 30.
    ''' </summary>
    Public Function AddColor(ByVal iD As Integer, _
                             ByVal r As Integer, _
                             ByVal g As Integer, _
                             ByVal b As Integer) As Integer

        Dim retval As Integer = innerCol.Count

        ' And evaluates both sides, so usedColors(iD) is read even when the palette is full.
        If innerCol.Count < 99 And usedColors(iD) = 0 Then

            usedColors(iD) = 1

            Dim cBtn As New Button
            Dim cCol As Color = Color.FromArgb(255, r, g, b)
            cBtn.Name = "col" & innerCol.Count
            ' Tag carries the slot index that ColClick passes to SetCurrent; RedrawColorButton
            ' renumbers it after deletions.
            cBtn.Tag = innerCol.Count
            cBtn.Text = ""
            cBtn.BackColor = cCol
            cBtn.Width = m_ButtonSizeW
            cBtn.Height = m_ButtonSizeH

            Dim tLeft As Integer = ((innerCol.Count Mod m_NumPerLine) * m_ButtonSizeW)
            Dim tTop As Integer = (Math.Floor(innerCol.Count / m_NumPerLine) * m_ButtonSizeH)


            ToolTip1.SetToolTip(cBtn, "ID: " & iD & " (Idx: " & innerCol.Count & ")" & vbCrLf & _
                                      "R: " & r & vbCrLf & _
                                      "G: " & g & vbCrLf & _
                                      "B: " & b)

            ' The button is added to the panel before it is positioned; Top and Left are relative
            ' to pColors.
            pColors.Controls.Add(cBtn)
            cBtn.Top = tTop
            cBtn.Left = tLeft
            cBtn.Cursor = Cursors.Hand
            cBtn.FlatStyle = FlatStyle.Standard
            cBtn.FlatAppearance.BorderColor = Color.FromArgb(255, 128, 128, 128)
            cBtn.FlatAppearance.BorderSize = 2


            ' Both handlers run on each click, in this order. ColClick selects the entry first, so
            ' when OpenColorDialogOnDoubleClick opens the dialog through btnCurrCol, the dialog
            ' edits the entry just clicked.
            AddHandler cBtn.Click, AddressOf ColClick
            AddHandler cBtn.Click, AddressOf OpenColorDialogOnDoubleClick

            ' All three lists grow together so that index Count - 1 refers to the same slot in
            ' each before SetCurrent reads them.
            innerCol.Add(cCol)
            innerBtn.Add(cBtn)
            innerID.Add(iD)
            txtCount.Text = innerCol.Count
            SetCurrent(innerCol.Count - 1)

        Else
            retval = -1
        End If

        Return retval

    End Function

    ''' <summary>
    ''' Moves every button to the grid cell of its current index and rewrites its Tag, closing the
    ''' gap left by a deletion. For example, after slot 3 of 25 is removed, the old slot 20 becomes
    ''' index 19 and moves from (0, 30) to (361, 0).
    ''' </summary>
    Private Sub RedrawColorButton()

        For i As Integer = 0 To innerCol.Count - 1

            Dim tLeft As Integer = ((i Mod m_NumPerLine) * m_ButtonSizeW)
            Dim tTop As Integer = (Math.Floor(i / m_NumPerLine) * m_ButtonSizeH)

            innerBtn(i).Top = tTop
            innerBtn(i).Left = tLeft
            innerBtn(i).Tag = i

        Next


    End Sub


    Private Sub ColClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Tag holds a boxed index, read late-bound from sender; reselecting the current slot is
        ' skipped, so no event is raised.
        If Not m_CurrentColorIndex = CInt(sender.tag) Then
            SetCurrent(sender.tag)
        End If
    End Sub

    ''' <summary>
    ''' Recolors the slot at index and optionally gives it a new ID, then mirrors both onto the same
    ''' index of the attached object's Colors. An index past the end is ignored.
    ''' </summary>
    Public Sub ChangeColor(ByVal iD As Integer, ByVal index As Integer, ByVal r As Integer, ByVal g As Integer, ByVal b As Integer)


        If index > innerCol.Count - 1 Then Exit Sub


        ' Rejects an ID that already belongs to a different slot; keeping the slot's own ID passes
        ' this test.
        If innerID(index) <> iD And usedColors(iD) = 1 Then
            MsgBox("A color with ID '" & iD & "' already exists in the collection.", MsgBoxStyle.OkOnly, "Cannot Change Color")
            Exit Sub
        End If

        innerCol(index) = Color.FromArgb(255, r, g, b)
        innerBtn(index).BackColor = innerCol(index)
        ToolTip1.SetToolTip(innerBtn(index), "ID: " & iD & " (Idx: " & index & ")" & vbCrLf & _
                  "R: " & r & vbCrLf & _
                  "G: " & g & vbCrLf & _
                  "B: " & b)

        If m_Vobj IsNot Nothing Then
            m_Vobj.Colors.Item(index).R = r
            m_Vobj.Colors.Item(index).G = g
            m_Vobj.Colors.Item(index).B = b
        End If
        ' On an ID change the old ID is freed before the new one is flagged, so a later
        ' FindNextAvailableColorID can hand the old ID out again.
        If Not innerID(index) = iD Then
            usedColors(innerID(index)) = 0
            innerID(index) = iD
            usedColors(iD) = 1
            If m_Vobj IsNot Nothing Then
                m_Vobj.Colors.Item(index).ID = iD
            End If

        End If
        ' Refreshes the detail fields and raises SelectedColorChanged when the edited slot is the
        ' selected one.
        If m_CurrentColorIndex = index Then SetCurrent(index)


    End Sub

    ''' <summary>
    ''' Removes every button from the panel, empties the three lists and reallocates usedColors so
    ''' that all IDs are free again; the selection returns to the none state.
    ''' </summary>
    Public Sub ClearColors()
        innerCol.Clear()
        For i As Integer = 0 To innerBtn.Count - 1
            pColors.Controls.Remove(innerBtn(i))
        Next
        innerBtn.Clear()
        innerID.Clear()
        usedColors = Nothing
        ReDim usedColors(99)
        ResetCurrentColor()

        txtCount.Text = 0

    End Sub

    ''' <summary>
    ''' Indexes past the last slot are ignored. Otherwise it copies the slot into the m_Current
    ''' fields and the detail boxes, returns all buttons to Standard style, and gives the chosen one
    ''' a flat border that contrasts with its color. SelectedColorChanged is raised on every call
    ''' that gets past the range check.
    ''' </summary>
    Private Sub SetCurrent(ByVal Index As Integer)
        If Index > innerCol.Count - 1 Then
            Exit Sub
        End If

        m_CurrentColorIndex = Index
        m_CurrentColorId = innerID(Index)
        m_CurrentColor = innerCol(Index)

        lCurrentColor.BackColor = m_CurrentColor
        lCurrentColor.Tag = Index

        txtID.Text = m_CurrentColorId
        txtR.Text = m_CurrentColor.R
        txtG.Text = m_CurrentColor.G
        txtB.Text = m_CurrentColor.B


        For i As Integer = 0 To innerCol.Count - 1
            innerBtn(i).FlatStyle = FlatStyle.Standard
        Next

        innerBtn(Index).FlatStyle = FlatStyle.Flat
        innerBtn(Index).FlatAppearance.BorderColor = DetermineSelectBorderColor(m_CurrentColor)

        RaiseEvent SelectedColorChanged(Me, m_CurrentColor)

    End Sub

    ''' <summary>
    ''' Each channel flips to the opposite extreme: above 128 becomes 0, otherwise 255. For example,
    ''' (200, 100, 50) gives a border of (0, 255, 255), and a channel of exactly 128 gives 255.
    ''' </summary>
    Private Shared Function DetermineSelectBorderColor(ByVal col As Color) As Color

        Dim rval As Integer
        Dim gval As Integer
        Dim bval As Integer

        If col.R > 128 Then rval = 0 Else rval = 255
        If col.G > 128 Then gval = 0 Else gval = 255
        If col.B > 128 Then bval = 0 Else bval = 255

        Return Color.FromArgb(255, rval, gval, bval)

    End Function

    ''' <summary>
    ''' All six buttons share OpenColorDialog, which decides what to edit from the sender's Name.
    ''' </summary>
    Private Sub ColorGrid_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        AddHandler btnGradientFrom.Click, AddressOf OpenColorDialog
        AddHandler btnGradientTo.Click, AddressOf OpenColorDialog
        AddHandler btnBlend.Click, AddressOf OpenColorDialog
        AddHandler btnCurrCol.Click, AddressOf OpenColorDialog
        AddHandler btnAdd.Click, AddressOf OpenColorDialog
        AddHandler btnChange.Click, AddressOf OpenColorDialog

    End Sub
    Public Sub New()
        ' InitializeComponent has to run first, because the lines below set properties on the
        ' labels and list it creates.
        Me.InitializeComponent()
        m_ToolTip = New ToolTip
        listDirection.Text = "X-Axis"
        m_GradientDirection = GradientDirections.XAxis
        m_ColDialog = New ColorDialog
        Me.lBlendColor.BackColor = Color.FromArgb(255, Byte.MaxValue, Byte.MaxValue, Byte.MaxValue)
        Me.lGradientFrom.BackColor = Color.FromArgb(255, Byte.MaxValue, 0, 0)
        Me.lGradientto.BackColor = Color.FromArgb(255, 0, 0, Byte.MaxValue)
        Me.lCurrentColor.BackColor = Color.FromArgb(255, 192, 192, 192)

    End Sub

    ''' <summary>
    ''' Tick count of the previous palette click, used to spot a double click across two separate
    ''' Click events.
    ''' </summary>
    Dim lLastClick As Long = Environment.TickCount

    Private Sub OpenColorDialogOnDoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' A second click 76 to 499 ms after the last one counts as a double click. For example,
        ' clicks at ticks 1000 and 1300 differ by 300 and open the dialog; a gap of 60 does not.
        ' Both branches store the current tick, so each click starts a new measurement window.
        If (Environment.TickCount - lLastClick) < 500& And ((Environment.TickCount - lLastClick) > 75&) Then
            lLastClick = Environment.TickCount
            OpenColorDialog(btnCurrCol, e)
        Else
            lLastClick = Environment.TickCount
        End If
    End Sub

    ''' <summary>
    ''' Opens the color dialog for whichever editor the sender's Name picks. After OK it paints the
    ''' swatch; current-color edits and additions are then written to the palette.
    ''' </summary>
    Private Sub OpenColorDialog(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim lastCol As Color

        Dim swatch As Object = sender
        ' Dispatch is by control Name, so designer names must match these Case strings. lastCol
        ' preselects the dialog, and swatch is the label that shows the result.
        Select Case sender.name
            Case "btnGradientFrom"
                lastCol = lGradientFrom.BackColor
                swatch = lGradientFrom
            Case "btnGradientTo"
                lastCol = lGradientto.BackColor
                swatch = lGradientto
            Case "btnBlend"
                lastCol = lBlendColor.BackColor
                swatch = lBlendColor
            Case "btnCurrCol"
                ' btnCurrCol and btnChange need an existing selection to edit; with none, no
                ' dialog is shown.
                If Not m_CurrentColorIndex = -1 Then
                    lastCol = lCurrentColor.BackColor
                    swatch = lCurrentColor
                Else
                    Exit Sub
                End If
            Case "btnAdd"
                ' The dialog is not offered at 99 colors, which matches the cap in AddColor.
                If innerCol.Count = 99 Then
                    MsgBox("You reached the maximum of 99 colors and cannot add any more colors to this object.", _
                           MsgBoxStyle.OkOnly, "Maxium Number of Colors")
                    Exit Sub
                End If
                lastCol = lCurrentColor.BackColor
                ' Adding shows the chosen color on the current-color swatch; the new slot then
                ' becomes current through AddColor.
                swatch = lCurrentColor
            Case "btnChange"
                If Not m_CurrentColorIndex = -1 Then
                    lastCol = lCurrentColor.BackColor
                    swatch = lCurrentColor
                Else
                    Exit Sub
                End If


        End Select


        m_ColDialog.Color = lastCol
        m_ColDialog.AllowFullOpen = True
        m_ColDialog.FullOpen = True

        ' Cancel leaves the swatch and the palette untouched.
        If m_ColDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            swatch.BackColor = m_ColDialog.Color
        Else
            Exit Sub
        End If

        ' If the picked RGB already exists in the palette, that slot is selected instead of
        ' creating a duplicate color; otherwise the current slot is recolored in place, keeping
        ' its ID.
        If sender.name = "btnCurrCol" Or sender.name = "btnChange" Then
            Dim bFound As Boolean = False
            For i As Integer = 0 To innerCol.Count - 1
                If innerCol(i).R = m_ColDialog.Color.R And _
                   innerCol(i).G = m_ColDialog.Color.G And _
                   innerCol(i).B = m_ColDialog.Color.B Then
                    bFound = True
                    SetCurrent(i)
                    Exit Sub
                End If
            Next
            If Not bFound Then
                ChangeColor(m_CurrentColorId, _
                            m_CurrentColorIndex, _
                            m_ColDialog.Color.R, _
                            m_ColDialog.Color.G, _
                            m_ColDialog.Color.B)
                SetCurrent(m_CurrentColorIndex)
            End If
        ElseIf sender.name = "btnAdd" Then
            Dim bFound As Boolean = False
            For i As Integer = 0 To innerCol.Count - 1
                If innerCol(i).R = m_ColDialog.Color.R And _
                   innerCol(i).G = m_ColDialog.Color.G And _
                   innerCol(i).B = m_ColDialog.Color.B Then
                    bFound = True
                    SetCurrent(i)
                    Exit Sub
                End If
            Next
            ' With fewer than 99 colors at least one ID from 1 to 99 is free, so the ID found here
            ' is a valid one. The palette is updated first, then listeners are notified, then the
            ' attached object gets a matching color with alpha 255.
            If Not bFound Then
                Dim newid As Integer = FindNextAvailableColorID()
                AddColor(newid, m_ColDialog.Color.R, m_ColDialog.Color.G, m_ColDialog.Color.B)
                RaiseEvent NewColorAdded(Me, m_ColDialog.Color, newid)
                If m_Vobj IsNot Nothing Then
                    Dim idx As Object = m_Vobj.Colors.ColorInput(newid, m_ColDialog.Color.R, m_ColDialog.Color.G, m_ColDialog.Color.B, 255)
                    m_Vobj.Colors.AddByRef(idx)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Gives a control a tooltip and a Help cursor while hovered.
    ''' </summary>
    Private Sub ToolTipAndEvents(ByVal fctrl As Control, ByVal sStr As String)
        m_ToolTip.SetToolTip(fctrl, sStr)
        AddHandler fctrl.MouseHover, AddressOf Me.tooltip_MouseHover
        AddHandler fctrl.MouseLeave, AddressOf Me.tooltip_MouseLeave
    End Sub

    Private Sub tooltip_MouseHover(ByVal sender As Object, ByVal e As EventArgs)
        ' Controls that show the Hand cursor, such as palette buttons, keep it on hover.
        If CType(sender.Cursor, Cursor) <> Cursors.Hand Then
            sender.Cursor = Cursors.Help
        End If
    End Sub
    Private Sub tooltip_MouseLeave(ByVal sender As Object, ByVal e As EventArgs)
        ' Only a Help cursor set by the hover handler is reset, so other cursors survive leaving
        ' the control.
        If CType(sender.cursor, Cursor) = Cursors.Help Then
            sender.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Returns the lowest free ID from 1 to 99, or -1 when all are taken; ID 0 is never handed out
    ''' here.
    ''' </summary>
    Private Function FindNextAvailableColorID() As Integer

        For i As Integer = 1 To 99
            If usedColors(i) = 0 Then Return i
        Next
        Return -1

    End Function

    Private Sub ResetCurrentColor()

        m_CurrentColorIndex = -1
        m_CurrentColorId = 0
        m_CurrentColor = Nothing

        lCurrentColor.BackColor = Color.Black
        txtID.Text = 0
        txtR.Text = 0
        txtG.Text = 0
        txtB.Text = 0

    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        ' And does not short-circuit, so both conditions are always evaluated; the index test
        ' guards the list accesses below.
        If Not m_CurrentColorIndex = -1 And m_CurrentColorIndex < innerCol.Count Then
            Dim canRemove As Boolean = True
            If m_Vobj IsNot Nothing Then
                ' A color is kept while any surface of the attached object still refers to its ID;
                ' without an object, deletion needs only the user's confirmation.
                For i As Integer = 0 To m_Vobj.PolyCount - 1
                    If m_Vobj.Surfaces.Item(i).ColorID = m_CurrentColorId Then
                        canRemove = False
                        Exit For
                    End If
                Next
            End If

            If Not canRemove Then
                MsgBox("The Selected Color is Currently in Use and Cannot be Deleted.", MsgBoxStyle.OkOnly, "Cannot Delete Color")
            ElseIf MsgBox("Are you sure that you want to delete the seleted color?", MsgBoxStyle.YesNo, "Delete Color") = MsgBoxResult.Yes Then
                ' The entry is removed from all three lists before SetCurrent runs, because
                ' SetCurrent reads them by index. Its ID is freed for reuse.
                usedColors(innerID(m_CurrentColorIndex)) = 0
                innerCol.RemoveAt(m_CurrentColorIndex)
                pColors.Controls.Remove(innerBtn(m_CurrentColorIndex))
                innerBtn.RemoveAt(m_CurrentColorIndex)
                innerID.RemoveAt(m_CurrentColorIndex)
                If innerCol.Count > 0 Then
                    ' After the lists shrink, deleting slot 0 selects the entry that moved into
                    ' slot 0; otherwise the slot before it is selected, for example deleting slot
                    ' 3 selects slot 2.
                    If m_CurrentColorIndex = 0 Then
                        SetCurrent(m_CurrentColorIndex)
                    Else
                        SetCurrent(m_CurrentColorIndex - 1)
                    End If
                    ' Runs after SetCurrent, so Tags and positions are renumbered once the
                    ' selection already points at the right slot.
                    RedrawColorButton()
                Else
                    ResetCurrentColor()
                End If
                With txtCount
                    ' The count text is converted to a number implicitly, reduced by one and
                    ' written back.
                    .Text = .Text - 1
                End With
            End If
        End If

    End Sub

    Private Sub btnFlip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFlip.Click

        Dim lastCol As Color = lGradientFrom.BackColor

        lGradientFrom.BackColor = lGradientto.BackColor
        lGradientto.BackColor = lastCol

    End Sub

    ''' <summary>
    ''' Only reports the gradient endpoints and axis; applying them is left to the event's handlers.
    ''' </summary>
    Private Sub btnApplyGradient_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplyGradient.Click

        RaiseEvent ApplyColorGradient(Me, lGradientFrom.BackColor, lGradientto.BackColor, m_GradientDirection)

    End Sub
    Private Sub btnApplyBlend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplyBlend.Click

        ' Validation runs first so that the isError check in the BlendRate getter reflects the
        ' current text. The alpha is read straight from txtBlendAlpha.Value and does not use the
        ' 255 fallback in BlendAlpha.
        txtBlendRate.ValidateData()
        RaiseEvent ApplyColorBlend(Me, lBlendColor.BackColor, Convert.ToInt32(txtBlendAlpha.Value), BlendRate)

    End Sub

    Private Sub listDirection_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listDirection.SelectedIndexChanged

        ' The list text is matched against the same labels that the GradientDirection setter
        ' writes; any other text leaves the direction unchanged.
        Select Case listDirection.Text
            Case "X-Axis"
                m_GradientDirection = GradientDirections.XAxis
            Case "Y-Axis"
                m_GradientDirection = GradientDirections.YAxis
            Case "Z-Axis"
                m_GradientDirection = GradientDirections.ZAxis
        End Select

    End Sub

    Private Sub lGradientFrom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lGradientFrom.Click
        ' Clicking a swatch label is routed through its matching button so the Name-based dispatch
        ' in OpenColorDialog picks the right editor.
        OpenColorDialog(btnGradientFrom, e)
    End Sub
    Private Sub lBlendColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lBlendColor.Click
        OpenColorDialog(btnBlend, e)
    End Sub
    Private Sub lGradientto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lGradientto.Click
        OpenColorDialog(btnGradientTo, e)
    End Sub
    Private Sub lCurrentColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lCurrentColor.Click
        ' The current-color swatch opens the dialog only when a slot is selected.
        If Not m_CurrentColorIndex = -1 Then
            OpenColorDialog(btnCurrCol, e)
        End If
    End Sub


    ''' <summary>
    ''' Values start at 1, so no member equals the default 0.
    ''' </summary>
    Enum GradientDirections
        XAxis = 1
        YAxis = 2
        ZAxis = 3
    End Enum


#Region "Events"

    Public Delegate Sub SelectedColorChangeEventHandler(ByVal myself As Object, ByVal SelectedColor As Color)
    ''' <summary>
    ''' Subscribers are kept in an ArrayList and called in the order they were added; Remove drops
    ''' only the first matching delegate.
    ''' </summary>
    Private SelectedColorChangeeventshandlers As New ArrayList
    Public Custom Event SelectedColorChanged As SelectedColorChangeEventHandler
        AddHandler(ByVal value As SelectedColorChangeEventHandler)
            SelectedColorChangeeventshandlers.Add(value)
        End AddHandler
        RemoveHandler(ByVal value As SelectedColorChangeEventHandler)
            SelectedColorChangeeventshandlers.Remove(value)
        End RemoveHandler
        RaiseEvent(ByVal myself As Object, ByVal SelectedColor As Color)
            For Each handler As SelectedColorChangeEventHandler In SelectedColorChangeeventshandlers
                ' Handlers always receive this control as the sender, whatever value is passed to
                ' myself.
                handler.Invoke(Me, SelectedColor)
            Next
        End RaiseEvent
    End Event

    Public Delegate Sub NewColorAddEventHandler(ByVal myself As Object, ByVal NewColor As Color, ByVal NewColorID As Integer)
    Private NewColorAddeventshandlers As New ArrayList
    Public Custom Event NewColorAdded As NewColorAddEventHandler
        AddHandler(ByVal value As NewColorAddEventHandler)
            NewColorAddeventshandlers.Add(value)
        End AddHandler
        RemoveHandler(ByVal value As NewColorAddEventHandler)
            NewColorAddeventshandlers.Remove(value)
        End RemoveHandler
        RaiseEvent(ByVal myself As Object, ByVal NewColor As Color, ByVal NewColorID As Integer)
            For Each handler As NewColorAddEventHandler In NewColorAddeventshandlers
                ' Raised by OpenColorDialog after AddColor, so the new slot is already present and
                ' selected when handlers run.
                handler.Invoke(Me, NewColor, NewColorID)
            Next
        End RaiseEvent
    End Event

    Public Delegate Sub ApplyGradientEventHandler(ByVal myself As Object, ByVal GradientFrom As Color, ByVal GradientTo As Color, ByVal Direction As GradientDirections)
    Private ApplyGradienteventshandlers As New ArrayList
    Public Custom Event ApplyColorGradient As ApplyGradientEventHandler
        AddHandler(ByVal value As ApplyGradientEventHandler)
            ApplyGradienteventshandlers.Add(value)
        End AddHandler
        RemoveHandler(ByVal value As ApplyGradientEventHandler)
            ApplyGradienteventshandlers.Remove(value)
        End RemoveHandler
        RaiseEvent(ByVal myself As Object, ByVal GradientFrom As Color, ByVal GradientTo As Color, ByVal Direction As GradientDirections)
            For Each handler As ApplyGradientEventHandler In ApplyGradienteventshandlers
                ' Direction is one of the GradientDirections values taken from
                ' m_GradientDirection.
                handler.Invoke(Me, GradientFrom, GradientTo, Direction)
            Next
        End RaiseEvent
    End Event

    Public Delegate Sub ApplyBlendEventHandler(ByVal myself As Object, ByVal BlendColor As Color, ByVal alpha As Integer, ByVal Blendrate As Double)
    Private ApplyBlendeventshandlers As New ArrayList
    Public Custom Event ApplyColorBlend As ApplyBlendEventHandler
        AddHandler(ByVal value As ApplyBlendEventHandler)
            ApplyBlendeventshandlers.Add(value)
        End AddHandler
        RemoveHandler(ByVal value As ApplyBlendEventHandler)
            ApplyBlendeventshandlers.Remove(value)
        End RemoveHandler
        RaiseEvent(ByVal myself As Object, ByVal BlendColor As Color, ByVal alpha As Integer, ByVal Blendrate As Double)
            For Each handler As ApplyBlendEventHandler In ApplyBlendeventshandlers
                ' Alpha and rate arrive already converted by btnApplyBlend_Click.
                handler.Invoke(Me, BlendColor, alpha, Blendrate)
            Next
        End RaiseEvent
    End Event

#End Region

#Region "Mouse Effects"

#Region "Flip"

    Private Sub btnFlip_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFlip.MouseEnter
        ' Enter darkens by (20, 20, 30) and leave adds the same amount back; alpha is unchanged
        ' because the delta's alpha is 0. Because ByteValueCheck clamps, the pair cancels out only
        ' when no channel dropped below 0 on enter.
        btnFlip.BackColor = ColorSubtract(btnFlip.BackColor, Color.FromArgb(0, 20, 20, 30))
        btnFlip.ForeColor = Color.Yellow
        btnFlip.Refresh()
    End Sub

    Private Sub btnFlip_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFlip.MouseLeave
        btnFlip.BackColor = ColorAdd(btnFlip.BackColor, Color.FromArgb(0, 20, 20, 30))
        btnFlip.ForeColor = Color.Black
        btnFlip.Refresh()
    End Sub

#End Region
#Region "Apply Gradient"

    Private Sub btnApplyGradient_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplyGradient.MouseEnter
        btnApplyGradient.BackColor = ColorSubtract(btnApplyGradient.BackColor, Color.FromArgb(0, 20, 20, 30))
        btnApplyGradient.ForeColor = Color.Yellow
        btnApplyGradient.Refresh()
    End Sub

    Private Sub btnApplyGradient_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplyGradient.MouseLeave
        btnApplyGradient.BackColor = ColorAdd(btnApplyGradient.BackColor, Color.FromArgb(0, 20, 20, 30))
        btnApplyGradient.ForeColor = Color.White
        btnApplyGradient.Refresh()
    End Sub

#End Region
#Region "Apply Blend"

    Private Sub btnApplyBlend_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplyBlend.MouseEnter
        btnApplyBlend.BackColor = ColorSubtract(btnApplyBlend.BackColor, Color.FromArgb(0, 20, 20, 30))
        btnApplyBlend.ForeColor = Color.Yellow
        btnApplyBlend.Refresh()
    End Sub

    Private Sub btnApplyBlend_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplyBlend.MouseLeave
        btnApplyBlend.BackColor = ColorAdd(btnApplyBlend.BackColor, Color.FromArgb(0, 20, 20, 30))
        btnApplyBlend.ForeColor = Color.White
        btnApplyBlend.Refresh()
    End Sub

#End Region
#Region "Add"

    Private Sub btnAdd_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.MouseEnter
        ' On the add, change and delete buttons the hover shift is applied to EndColor rather than
        ' BackColor.
        btnAdd.EndColor = ColorSubtract(btnAdd.EndColor, Color.FromArgb(0, 20, 20, 30))
        btnAdd.ForeColor = Color.White
        btnAdd.Refresh()
    End Sub

    Private Sub btnAdd_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.MouseLeave
        btnAdd.EndColor = ColorAdd(btnAdd.EndColor, Color.FromArgb(0, 20, 20, 30))
        btnAdd.ForeColor = Color.Black
        btnAdd.Refresh()
    End Sub

#End Region
#Region "Change"

    Private Sub btnChange_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChange.MouseEnter
        ' Change and delete use their own deltas, (30, 30, 20) and (30, 20, 20), with the same
        ' amount added back on leave.
        btnChange.EndColor = ColorSubtract(btnChange.EndColor, Color.FromArgb(0, 30, 30, 20))
        btnChange.ForeColor = Color.White
        btnChange.Refresh()
    End Sub

    Private Sub btnChange_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChange.MouseLeave
        btnChange.EndColor = ColorAdd(btnChange.EndColor, Color.FromArgb(0, 30, 30, 20))
        btnChange.ForeColor = Color.Black
        btnChange.Refresh()
    End Sub

#End Region
#Region "Delete"

    Private Sub btnDelete_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.MouseEnter
        btnDelete.EndColor = ColorSubtract(btnDelete.EndColor, Color.FromArgb(0, 30, 20, 20))
        btnDelete.ForeColor = Color.White
        btnDelete.Refresh()
    End Sub

    Private Sub btnDelete_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.MouseLeave
        btnDelete.EndColor = ColorAdd(btnDelete.EndColor, Color.FromArgb(0, 30, 20, 20))
        btnDelete.ForeColor = Color.Black
        btnDelete.Refresh()
    End Sub

#End Region

#Region "Color add/sub"

    ''' <summary>
    ''' Channel-wise sum of two colors, including alpha, with each result clamped to 0 to 255; for
    ''' example, R 250 + 20 gives 255.
    ''' </summary>
    Private Function ColorAdd(ByVal col1 As Color, ByVal col2 As Color) As Color
        Return Color.FromArgb(ByteValueCheck(CInt(col1.A) + col2.A), _
                              ByteValueCheck(CInt(col1.R) + col2.R), _
                              ByteValueCheck(CInt(col1.G) + col2.G), _
                              ByteValueCheck(CInt(col1.B) + col2.B))
    End Function

    ''' <summary>
    ''' Channel-wise difference with the same clamping; for example, R 10 - 20 gives 0, not a
    ''' negative value.
    ''' </summary>
    Private Function ColorSubtract(ByVal col1 As Color, ByVal col2 As Color) As Color
        Return Color.FromArgb(ByteValueCheck(CInt(col1.A) - col2.A), _
                              ByteValueCheck(CInt(col1.R) - col2.R), _
                              ByteValueCheck(CInt(col1.G) - col2.G), _
                              ByteValueCheck(CInt(col1.B) - col2.B))
    End Function

    ''' <summary>
    ''' Clamps an Integer into byte range, so Color.FromArgb always receives values from 0 to 255.
    ''' </summary>
    Private Function ByteValueCheck(ByVal b As Integer) As Byte
        If b > 255 Then Return 255
        If b < 0 Then Return 0
        Return CType(b, Byte)
    End Function


#End Region

#End Region


End Class
