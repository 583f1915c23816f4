' Names the three coordinate axes as serializable values numbered 1 to 3.
Namespace Enums
<Serializable()> _
Public Enum Axis
    XAxis = 1
    YAxis = 2
    ZAxis = 3
End Enum
End Namespace
