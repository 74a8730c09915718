''' <summary>
''' An unassigned variable of this type holds 0, meaning Given.
''' </summary>
Public Enum enumSecDimMethod
    [Given] = 0
    [Symmetric] = 1
    [Dimension] = 2
End Enum

''' <summary>
''' An unassigned variable of this type holds 0, meaning eTriangular.
''' </summary>
Public Enum enumKrokningsfordelning
    [eTriangular] = 0
    [eParabolisk] = 1
    [eSinusformad] = 2
    [eRektangular] = 3
End Enum
