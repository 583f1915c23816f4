Imports System

Namespace Structures
    ''' <summary>
    ''' Like Vector with a fourth component s. Matrix uses it as a row, with s as the fourth number
    ''' of each row in its text form.
    ''' </summary>
    <Serializable()> _
    Public Class Vectrix
        Implements VOBJLibInterfaces.IVectrix
        Private m_X As Double
        Public Property X() As Double Implements VOBJLibInterfaces.IVectrix.X
            Get
                Return Me.m_X
            End Get
            Set(ByVal value As Double)
                Me.m_X = value
            End Set
        End Property
        Private m_Y As Double
        Public Property Y() As Double Implements VOBJLibInterfaces.IVectrix.Y
            Get
                Return Me.m_Y
            End Get
            Set(ByVal value As Double)
                Me.m_Y = value
            End Set
        End Property
        Private m_Z As Double
        Public Property Z() As Double Implements VOBJLibInterfaces.IVectrix.Z
            Get
                Return Me.m_Z
            End Get
            Set(ByVal value As Double)
                Me.m_Z = value
            End Set
        End Property
        Private m_s As Double
        Public Property s() As Double Implements VOBJLibInterfaces.IVectrix.s
            Get
                Return Me.m_s
            End Get
            Set(ByVal value As Double)
                Me.m_s = value
            End Set
        End Property

        ''' <summary>
        ''' All four components default to 0, so New Vectrix() is the zero row. The identity rows
        ''' that Matrix supplies are built by passing explicit values such as (1, 0, 0, 0).
        ''' </summary>
        Public Sub New(Optional ByVal x As Double = 0, Optional ByVal y As Double = 0, Optional ByVal z As Double = 0, Optional ByVal s As Double = 0)
            Me.m_X = x
            Me.m_Y = y
            Me.m_Z = z
            Me.m_s = s
        End Sub
    End Class
End Namespace
