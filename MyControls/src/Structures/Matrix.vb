Option Compare Text

Imports System

Namespace Structures
    ''' <summary>
    ''' Four-row matrix whose rows a to d are Vectrix values with X, Y, Z and s components. It
    ''' converts to and from a text form that uses commas and spaces.
    ''' </summary>
    <Serializable()> _
    <CLSCompliant(False)> _
    Public Class Matrix
        Implements VOBJLibInterfaces.IMatrix

        ''' <summary>
        ''' Rows are stored as Vectrix, so a value assigned through an IVectrix property must be a
        ''' Vectrix instance or the conversion fails at runtime.
        ''' </summary>
        Private m_a As Vectrix
        Public Property a() As VOBJLibInterfaces.IVectrix Implements VOBJLibInterfaces.IMatrix.a
            Get
                Return m_a
            End Get
            Set(ByVal value As VOBJLibInterfaces.IVectrix)
                m_a = value
            End Set
        End Property
        Private m_b As Vectrix
        Public Property b() As VOBJLibInterfaces.IVectrix Implements VOBJLibInterfaces.IMatrix.b
            Get
                Return m_b
            End Get
            Set(ByVal value As VOBJLibInterfaces.IVectrix)
                m_b = value
            End Set
        End Property
        Private m_c As Vectrix
        Public Property c() As VOBJLibInterfaces.IVectrix Implements VOBJLibInterfaces.IMatrix.c
            Get
                Return m_c
            End Get
            Set(ByVal value As VOBJLibInterfaces.IVectrix)
                m_c = value
            End Set
        End Property
        Private m_d As Vectrix
        Public Property d() As VOBJLibInterfaces.IVectrix Implements VOBJLibInterfaces.IMatrix.d
            Get
                Return m_d
            End Get
            Set(ByVal value As VOBJLibInterfaces.IVectrix)
                m_d = value
            End Set
        End Property

        ''' <summary>
        ''' Any row not supplied gets the matching identity row. New Matrix() is the 4 by 4
        ''' identity, and New Matrix(v) keeps rows b to d as identity rows.
        ''' </summary>
        Public Sub New(Optional ByVal a As Vectrix = Nothing, Optional ByVal b As Vectrix = Nothing, Optional ByVal c As Vectrix = Nothing, Optional ByVal d As Vectrix = Nothing)
            Me.m_a = If(Not a Is Nothing, a, New Vectrix(1, 0, 0, 0))
            Me.m_b = If(Not b Is Nothing, b, New Vectrix(0, 1, 0, 0))
            Me.m_c = If(Not c Is Nothing, c, New Vectrix(0, 0, 1, 0))
            Me.m_d = If(Not d Is Nothing, d, New Vectrix(0, 0, 0, 1))
        End Sub


        ''' <summary>
        ''' Writes each row as X Y Z s separated by spaces, with rows separated by commas. The
        ''' identity gives "1 0 0 0,0 1 0 0,0 0 1 0,0 0 0 1".
        ''' </summary>
        Public Overrides Function ToString() As String
            Dim ret As String = ""

            ret = ret & Me.m_a.X.ToString & " " & Me.m_a.Y.ToString & " " & Me.m_a.Z.ToString & " " & Me.m_a.s.ToString & ","
            ret = ret & Me.m_b.X.ToString & " " & Me.m_b.Y.ToString & " " & Me.m_b.Z.ToString & " " & Me.m_b.s.ToString & ","
            ret = ret & Me.m_c.X.ToString & " " & Me.m_c.Y.ToString & " " & Me.m_c.Z.ToString & " " & Me.m_c.s.ToString & ","
            ret = ret & Me.m_d.X.ToString & " " & Me.m_d.Y.ToString & " " & Me.m_d.Z.ToString & " " & Me.m_d.s.ToString


            Return ret
        End Function

        ''' <summary>
        ''' Accepts exactly four comma-separated groups and otherwise leaves the matrix untouched.
        ''' Each group needs at least four space-separated numbers, read as Double. A bad number or
        ''' a missing token throws after earlier rows may already have been replaced.
        ''' </summary>
        Public Sub FromString(ByVal str As String)
            Dim arr As String() = Split(str, ",")
            If arr.Length = 4 Then
                Me.m_a = New Vectrix(CDbl(Split(arr(0), " ")(0)), CDbl(Split(arr(0), " ")(1)), CDbl(Split(arr(0), " ")(2)), CDbl(Split(arr(0), " ")(3)))
                Me.m_b = New Vectrix(CDbl(Split(arr(1), " ")(0)), CDbl(Split(arr(1), " ")(1)), CDbl(Split(arr(1), " ")(2)), CDbl(Split(arr(1), " ")(3)))
                Me.m_c = New Vectrix(CDbl(Split(arr(2), " ")(0)), CDbl(Split(arr(2), " ")(1)), CDbl(Split(arr(2), " ")(2)), CDbl(Split(arr(2), " ")(3)))
                Me.m_d = New Vectrix(CDbl(Split(arr(3), " ")(0)), CDbl(Split(arr(3), " ")(1)), CDbl(Split(arr(3), " ")(2)), CDbl(Split(arr(3), " ")(3)))
            End If
        End Sub
    End Class
End Namespace
