''' <summary>
''' The exposure class of one face (eOk the top, eUk the bottom) after SS 137010.
''' </summary>
Public Class clsSS137010
    Public Kant As enumKant
    Public Exponeringsklass As New clsAlternativLista

    Public Sub New()
        For Each klass As String In New String() {"X0", "XC1", "XC2", "XC3", "XC4", "XD1", "XD2", "XD3", "XS1", "XS2", "XS3",
                                                  "XF1", "XF2", "XF3", "XF4", "XA1", "XA2", "XA3"}
            Exponeringsklass.AddItem = klass
        Next
        Exponeringsklass.MaxAntal = Exponeringsklass.Antal
        Exponeringsklass.Index = 2
    End Sub

    Public Sub SetIndataParam()
        ' Kant is the row, eOk at 0 and eUk at 1, so the top face and the bottom face share one
        ' key in the store and in the file, and the class is kept as its name.
        synolorApp.InputParam.SetIndataParamText(enumInPar.eMiljo_rad_Exponeringsklass, Exponeringsklass.text, Kant, 0)
    End Sub

    Public Sub GetIndataParam()
        Exponeringsklass.text = synolorApp.InputParam.GetIndataParamText(enumInPar.eMiljo_rad_Exponeringsklass, Kant, 0)
    End Sub
End Class
