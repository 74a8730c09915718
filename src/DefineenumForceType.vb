' Declares a force-type enumeration whose four members carry explicit values zero through three.
Option Explicit On
Option Strict On


Public Module DefineenumForceType

    Public Enum enumForceType
        eFT_Punktkraft = 0
        eFT_Punktmoment = 1
        eFT_Jamtutbredd = 2
        eFT_Trapets = 3
    End Enum

End Module
