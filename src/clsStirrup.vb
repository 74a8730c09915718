''' <summary>
''' Shear bars. This program designs none; clsEc240 hands one to the design engines.
''' </summary>
Public Class clsStirrup
    Public fi As Single
    Public fyd As Single = 500 / 1.15
End Class
