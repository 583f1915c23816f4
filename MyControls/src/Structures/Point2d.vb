Namespace Structures
    ''' <summary>
    ''' Mutable pair of doubles with plain get and set. Unlike the other structures, it implements
    ''' no library interface.
    ''' </summary>
    <Serializable()> _
    Public Class Point2d
        <ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never)> _
        Private m_x As Double
        Property x() As Double
            Get
                Return Me.m_x
            End Get
            Set(ByVal value As Double)
                Me.m_x = value
            End Set
        End Property
        <ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never)> _
        Private m_y As Double
        Property y() As Double
            Get
                Return Me.m_y
            End Get
            Set(ByVal value As Double)
                Me.m_y = value
            End Set
        End Property

        ''' <summary>
        ''' Leaves a new point at the origin, (0, 0).
        ''' </summary>
        Public Sub New()
            Me.m_x = 0
            Me.m_y = 0
        End Sub
    End Class
End Namespace
