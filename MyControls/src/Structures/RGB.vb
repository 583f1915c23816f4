Imports System

Namespace Structures
    ''' <summary>
    ''' Colour as three Integer channels. Values are stored as given, with no clamping to the range
    ''' 0 to 255.
    ''' </summary>
    <Serializable()> _
    Public Class RGB
        Implements VOBJLibInterfaces.IRGB
        <ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never)> _
        Private m_R As Integer
        Public Property R() As Integer Implements VOBJLibInterfaces.IRGB.R
            Get
                Return Me.m_R
            End Get
            Set(ByVal value As Integer)
                Me.m_R = value
            End Set
        End Property
        <ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never)> _
        Private m_G As Integer
        Public Property G() As Integer Implements VOBJLibInterfaces.IRGB.G
            Get
                Return Me.m_G
            End Get
            Set(ByVal value As Integer)
                Me.m_G = value
            End Set
        End Property
        <ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never)> _
        Private m_B As Integer
        Public Property B() As Integer Implements VOBJLibInterfaces.IRGB.B
            Get
                Return Me.m_B
            End Get
            Set(ByVal value As Integer)
                Me.m_B = value
            End Set
        End Property


        ''' <summary>
        ''' A new colour starts as white, with 255 in each channel.
        ''' </summary>
        Public Sub New()
            Me.m_R = 255
            Me.m_G = 255
            Me.m_B = 255
        End Sub

        ''' <summary>
        ''' Joins the channels with a tab, a bar and a tab, so white becomes 255, tab, |, tab, 255,
        ''' tab, |, tab, 255 on one row.
        ''' </summary>
        Public Overrides Function ToString() As String
            Dim sep As String = vbTab & "|" & vbTab
            Return Me.m_R.ToString & sep & Me.m_G.ToString & sep & Me.m_B.ToString
        End Function
        ''' <summary>
        ''' Returns a header row R, G, B using the same separator as ToString. The labels line up
        ''' with the values when both are written one under the other.
        ''' </summary>
        Public Function Names() As String
            Dim sep As String = vbTab & "|" & vbTab
            Return "R" & sep & "G" & sep & "B"
        End Function
    End Class
End Namespace
