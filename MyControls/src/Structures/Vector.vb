Imports System

Namespace Structures
    ''' <summary>
    ''' Three-component vector of doubles that only stores X, Y and Z and offers no arithmetic.
    ''' </summary>
    <Serializable()> _
     Public Class Vector
        Implements VOBJLibInterfaces.IVector
        Private m_X As Double
        Public Property X() As Double Implements VOBJLibInterfaces.IVector.X
            Get
                Return Me.m_X
            End Get
            Set(ByVal value As Double)
                Me.m_X = value
            End Set
        End Property
        Private m_Y As Double
        Public Property Y() As Double Implements VOBJLibInterfaces.IVector.Y
            Get
                Return Me.m_Y
            End Get
            Set(ByVal value As Double)
                Me.m_Y = value
            End Set
        End Property
        Private m_Z As Double
        Public Property Z() As Double Implements VOBJLibInterfaces.IVector.Z
            Get
                Return Me.m_Z
            End Get
            Set(ByVal value As Double)
                Me.m_Z = value
            End Set
        End Property
        ''' <summary>
        ''' Missing components default to 0, so New Vector() is the zero vector and New Vector(1) is
        ''' (1, 0, 0).
        ''' </summary>
        Public Sub New(Optional ByVal x As Double = 0, Optional ByVal y As Double = 0, Optional ByVal z As Double = 0)
            Me.m_X = x
            Me.m_Y = y
            Me.m_Z = z
        End Sub


    End Class
End Namespace
