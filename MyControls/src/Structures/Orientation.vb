Imports System

Namespace Structures
    ''' <summary>
    ''' Holds roll, pitch and yaw as plain doubles. The properties store any value given, with no
    ''' range check or wrapping.
    ''' </summary>
    <Serializable()> _
    Public Class Orientation
        Implements VOBJLibInterfaces.IOrientation
        Private m_Roll As Double
        Public Property Roll() As Double Implements VOBJLibInterfaces.IOrientation.Roll
            Get
                Return m_Roll
            End Get
            Set(ByVal value As Double)
                m_Roll = value
            End Set
        End Property
        Private m_Pitch As Double
        Public Property Pitch() As Double Implements VOBJLibInterfaces.IOrientation.Pitch
            Get
                Return m_Pitch
            End Get
            Set(ByVal value As Double)
                m_Pitch = value
            End Set
        End Property
        Private m_Yaw As Double
        Public Property Yaw() As Double Implements VOBJLibInterfaces.IOrientation.Yaw
            Get
                Return m_Yaw
            End Get
            Set(ByVal value As Double)
                m_Yaw = value
            End Set
        End Property
        ''' <summary>
        ''' Each angle defaults to 0, so New Orientation() has all three at zero.
        ''' </summary>
        Public Sub New(Optional ByVal Roll As Double = 0, Optional ByVal Pitch As Double = 0, Optional ByVal Yaw As Double = 0)
            Me.m_Roll = Roll
            Me.m_Pitch = Pitch
            Me.m_Yaw = Yaw
        End Sub

    End Class
End Namespace
