' Stand-in for the host program's 3D object, which this project does not have. ColorGrid.VOBJ binds
' to it and then calls, late-bound, only the members below: Colors.Item(i).R/.G/.B/.ID,
' Colors.ColorInput, Colors.AddByRef, PolyCount and Surfaces.Item(i).ColorID. The lists are real.

''' <summary>
''' The object: its colour table and its surfaces, each of which uses one colour by ID.
''' </summary>
Public Class HostObject
    Public ReadOnly Property Colors As New HostColors
    Public ReadOnly Property Surfaces As New List(Of HostSurface)

    Public ReadOnly Property PolyCount() As Integer
        Get
            Return Surfaces.Count
        End Get
    End Property
End Class

Public Class HostColor
    Public Property ID As Integer
    Public Property R As Integer
    Public Property G As Integer
    Public Property B As Integer
    Public Property A As Integer
End Class

Public Class HostColors
    Inherits List(Of HostColor)

    ''' <summary>
    ''' Makes a colour entry, not yet in the table.
    ''' </summary>
    Public Function ColorInput(ByVal id As Integer, ByVal r As Integer, ByVal g As Integer, ByVal b As Integer, ByVal a As Integer) As HostColor
        Return New HostColor With {.ID = id, .R = r, .G = g, .B = b, .A = a}
    End Function

    Public Sub AddByRef(ByVal entry As HostColor)
        Add(entry)
    End Sub
End Class

Public Class HostSurface
    Public Property ColorID As Integer
End Class
