''' <summary>
''' Screen kinds the MxCalc screens lay themselves out for (Device_Type 1 and 2).
''' </summary>
Public Enum DevicesEnum
    PocketPc = 1
    Landscape = 2
End Enum

''' <summary>
''' Angle modes of the expression parser (Angle_Type): 0 degrees, 1 radians, 2 grads.
''' </summary>
Public Enum DegRadMode
    Radian = 1
End Enum
