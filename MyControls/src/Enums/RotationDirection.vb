' Serializable left-hand or right-hand rotation conventions, numbered from 1 with 0 left unnamed.
Namespace Enums
<Serializable()> _
Public Enum RotationDirection
    LeftHand = 1
    RightHand = 2
End Enum
End Namespace
