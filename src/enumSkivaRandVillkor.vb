''' <summary>
''' Enumeration of three members whose implicit values are zero, one and two.
''' </summary>
Public Enum enumSkivaRandVillkor
    eKontinuerlig
    eKonsol
    eFriAnde
End Enum
