' Declares the shared contracts of a mesh-editing library: a message sink, small vector, color and
' matrix value shapes, and read-only object statistics. It also declares pairs of settings
' interfaces and operation interfaces for cloning, adjusting and rippling a mesh. Each operation
' interface holds its settings object as a property and exposes action methods, a RoundDataPoints
' method whose precision defaults to -1, and the same three transformation events. The matrix
' builder supplies factory functions, so callers can create vectors, rows and matrices without
' referring to concrete classes.
Option Explicit On
Option Strict On
Option Infer On

''' <summary>
''' Four sinks, one per severity, all with the same signature; nolinebreak defaults to False, so a
''' caller must pass True explicitly to ask that the message stay on the current line.
''' </summary>
Public Interface IMessaging
    Sub AddInfo(ByVal msg As String, Optional ByVal nolinebreak As Boolean = False)
    Sub AddError(ByVal msg As String, Optional ByVal nolinebreak As Boolean = False)
    Sub AddWarning(ByVal msg As String, Optional ByVal nolinebreak As Boolean = False)
    Sub AddDebug(ByVal msg As String, Optional ByVal nolinebreak As Boolean = False)
End Interface

''' <summary>
''' Plain three-component double value, reused for offsets, scales, centers, axes, translations and
''' object bounds across these contracts.
''' </summary>
Public Interface IVector
    Property X As Double
    Property Y As Double
    Property Z As Double
End Interface

''' <summary>
''' Color channels are Integer, and the interface itself enforces no range on them.
''' </summary>
Public Interface IRGB
    Property R As Integer
    Property G As Integer
    Property B As Integer
End Interface

''' <summary>
''' Holds both a single scale factor and a per-axis scale vector; the interface does not decide how
''' they interact with CloneScaleProportional.
''' </summary>
Public Interface ICloneSettings
    Property CloneScaleProportional As Boolean
    Property CloneOffset As IVector
    Property CloneScaleAll As Double
    Property CloneScale As IVector
    Property Precision As Integer
End Interface
Public Interface ICloneMesh
    Property CloneSettings As ICloneSettings
    Sub CloneObject()
    ''' <summary>
    ''' Scalar overload of the vector form below; the three n arguments default to 1 when omitted.
    ''' </summary>
    Sub CloneObject(ByVal lx As Double, ByVal ly As Double, ByVal lz As Double, Optional ByVal nx As Double = 1, Optional ByVal ny As Double = 1, Optional ByVal nz As Double = 1)
    Sub CloneObject(ByVal shift As IVector, ByVal scale As IVector)
    ''' <summary>
    ''' The -1 default lets callers leave out a precision, and how that value is read is up to each
    ''' implementer.
    ''' </summary>
    Sub RoundDataPoints(Optional ByVal prec As Integer = -1)
    ''' <summary>
    ''' Event arguments are typed as Object, so handlers must cast sender and e before using them.
    ''' </summary>
    Event TransformationStarted(ByVal sender As Object, ByVal e As Object)
    Event TransformationError(ByVal sender As Object, ByVal e As Object)
    Event TransformationCompleted(ByVal sender As Object, ByVal e As Object)
End Interface

Public Interface IMeshAdjustmentSettings
    Property UseTransformMatrix As Boolean
    Property CenterX As Boolean
    Property CenterY As Boolean
    Property CenterZ As Boolean
    Property CenterAll As Boolean
    Property FlipX As Boolean
    Property FlipY As Boolean
    Property FlipZ As Boolean

    Property AutoScale As Boolean
    Property AutoScaleMaxObjectSize() As Double
    Property AutoScaleMinObjectSize() As Double
    Property ScaleProportional As Boolean
    Property RemoveUnusedItems As Boolean

    Property Center As IVector
    Property RotateX As Double
    Property RotateY As Double
    Property RotateZ As Double
    Property RotateAxis As IVector
    Property RotateAngle As Double

    Property ScaleAll As Double
    Property Scale As IVector
    Property ScaleOrientation As IVector
    Property ScaleOrientationAngle As Double

    Property Translate As IVector
    Property Precision() As Integer
    ''' <summary>
    ''' A whole matrix sits beside the individual center, rotate, scale and translate parameters,
    ''' and UseTransformMatrix is the flag that selects between the two forms.
    ''' </summary>
    Property Transform As IMatrix
End Interface
Public Interface IMeshManipulator
    Property Settings As IMeshAdjustmentSettings

    Sub AdjustObject()

    Sub CenterX()
    Sub CenterY()
    Sub CenterZ()
    Sub CenterAll()

    Sub FlipX()
    Sub FlipY()
    Sub FlipZ()

    Sub ScaleObject(Optional ByVal xscale As Double = 1, Optional ByVal yscale As Double = 1, Optional ByVal zscale As Double = 1)
    Sub ScaleObject(ByVal v As IVector)

    Sub ScaleRotateObject(ByVal v As IVector, ByVal axis As IVector, ByVal amount As Double)

    Sub ShiftObject(Optional ByVal xshift As Double = 0, Optional ByVal yshift As Double = 0, Optional ByVal zshift As Double = 0)
    Sub ShiftObject(ByVal v As IVector)

    Sub RotateObject(ByVal lx As Double, ByVal ly As Double, ByVal lz As Double)
    ''' <summary>
    ''' With Option Strict On, a call with three Integer arguments binds to this overload rather
    ''' than the Double one, because Integer is the more specific match.
    ''' </summary>
    Sub RotateObject(ByVal lx As Integer, ByVal ly As Integer, ByVal lz As Integer)
    Sub RotateObjectArbitraryAxis(ByVal axis As IVector, ByVal amount As Double)

    Sub RoundDataPoints(Optional ByVal prec As Integer = -1)
    ''' <summary>
    ''' bisUndo is optional and defaults to False, so ordinary calls leave it unset.
    ''' </summary>
    Sub TransformObject(ByVal m As IMatrix, Optional ByVal bisUndo As Boolean = False)
    Sub UndoTransformObject()

    Sub RemoveUnused()

    ''' <summary>
    ''' When the arguments are omitted, the size bounds default to 100 and 1000.
    ''' </summary>
    Sub AutoScaleObject(Optional ByVal minsize As Double = 100, Optional ByVal maxsize As Double = 1000)

    Event TransformationStarted(ByVal sender As Object, ByVal e As Object)
    Event TransformationError(ByVal sender As Object, ByVal e As Object)
    Event TransformationCompleted(ByVal sender As Object, ByVal e As Object)
End Interface
#Region "Matrix"
''' <summary>
''' Four-component row: X, Y and Z plus a fourth value named s.
''' </summary>
Public Interface IVectrix
    Property X As Double
    Property Y As Double
    Property Z As Double
    Property s As Double
End Interface

''' <summary>
''' Four rows a to d of four values each, giving sixteen entries in total.
''' </summary>
Public Interface IMatrix
    Property a As IVectrix
    Property b As IVectrix
    Property c As IVectrix
    Property d As IVectrix
End Interface


''' <summary>
''' Its properties mirror the transform fields of the adjustment settings, and Build turns them into
''' one matrix. Combine merges two matrices into a single result.
''' </summary>
Public Interface IMatrixBuilder
    Property Center As IVector
    Property Translate As IVector
    Property Rotate As IVector
    Property RotateAngle() As Double
    Property RotateX As Double
    Property RotateY As Double
    Property RotateZ As Double
    Property Scale As IVector
    Property ScaleOrientation As IVector
    Property ScaleOrientationAngle As Double
    Function Build() As IMatrix
    Function Combine(ByVal m1 As IMatrix, ByVal m2 As IMatrix) As IMatrix

    Function BuildMatrix(ByVal a As IVectrix, ByVal b As IVectrix, ByVal c As IVectrix, ByVal d As IVectrix) As IMatrix
    Function BuildVectrix(ByVal x As Double, ByVal y As Double, ByVal z As Double, ByVal s As Double) As IVectrix
    Function BuildVector(ByVal x As Double, ByVal y As Double, ByVal z As Double) As IVector

End Interface
#End Region

Public Interface IOrientation
    Property Roll As Double
    Property Pitch As Double
    Property Yaw As Double

End Interface

''' <summary>
''' Mixes writable identity and status flags with read-only counts and bounds, such as Size, Min,
''' Max and CenterOffset, that an implementer derives from the mesh data.
''' </summary>
Public Interface IObjectInfo
    Property Name As String
    Property FX As String
    Property FileName As String
    Property VOBJOrigin As Integer
    Property Visible As Boolean
    Property Modified As Boolean

    Property NoInfoMessages As Boolean
    Property NoComments As Boolean
    Property MeshCompleted As Boolean

    ReadOnly Property BriefSummary As String
    ReadOnly Property Key As String
    ReadOnly Property ColorCount As Integer
    ReadOnly Property PolyCount As Integer
    ReadOnly Property TriangleCount As Integer
    ReadOnly Property QuadCount As Integer
    ReadOnly Property DataCount As Integer
    ReadOnly Property EdgeCount As Integer
    ReadOnly Property AnimatedCount As Integer
    ReadOnly Property AnimXCount As Integer
    ReadOnly Property AnimYCount As Integer
    ReadOnly Property AnimZCount As Integer
    ReadOnly Property Size As IVector
    ReadOnly Property Min As IVector
    ReadOnly Property Max As IVector
    ReadOnly Property CenterOffset As IVector
    ReadOnly Property MinSize As Double
    ReadOnly Property MaxSize As Double
End Interface

''' <summary>
''' Axis is an Integer, not a vector, so it selects one axis by number.
''' </summary>
Public Interface IRippleMeshSettings
    Property WaveLength As Double
    Property Amplitude As Double
    Property Shift As Double
    Property Axis As Integer
    Property Precision As Integer
End Interface

''' <summary>
''' Follows the same settings, action, rounding and event pattern as the clone and adjustment
''' interfaces.
''' </summary>
Public Interface IRippleMesh
    Property RippleSettings() As IRippleMeshSettings

    Sub RippleMesh()
    Sub RoundDataPoints(Optional ByVal prec As Integer = -1)

    Event TransformationStarted(ByVal sender As Object, ByVal e As Object)
    Event TransformationError(ByVal sender As Object, ByVal e As Object)
    Event TransformationCompleted(ByVal sender As Object, ByVal e As Object)
End Interface
