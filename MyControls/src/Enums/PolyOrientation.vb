' Serializable polygon winding directions numbered from 1, with CW and CCW as aliases.
Namespace Enums
<Serializable()> _
Public Enum PolyOrientation
    ClockWise = 1
    CounterClockWise = 2

    CW = 1
    CCW = 2
End Enum
End Namespace
