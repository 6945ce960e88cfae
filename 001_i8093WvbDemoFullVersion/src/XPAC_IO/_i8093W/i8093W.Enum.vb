' Named values for the counter input mode and the signal active level.
Namespace XPAC_IO._i8093W
    Public Enum Mode
        CW_CCW = &H1
        Pulse_Dir = &H2
        Quadrant = &H3
    End Enum


    Public Enum ActiveState
        ActiveHigh = 0
        ActiveLow = 1
    End Enum


End Namespace
