''' <summary>
''' The choice of one kind of bars: diameter in m and steel grade.
''' </summary>
Public Class clsArmering
    Public diam As New clsFlyttal
    Public Lista As New clsAlternativLista

    Public Sub New(ByVal fi As Single)
        diam.MinTal = 0.006
        diam.MaxTal = 0.04
        diam.FormatTal = "0.000"
        diam.num = fi
        Lista.MaxAntal = 1
        Lista.AddItem = "B500B"
        diam.Modifierad()
    End Sub
End Class
