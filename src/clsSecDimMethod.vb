''' <summary>
''' Keeps a section dimensioning method and a bar count, and copies both to and from
''' synolorApp.InputParam. SetIndataParam stores the method as a one-letter code, and GetIndataParam
''' maps that code back to the enum value.
''' </summary>
Public Class clsSecDimMethod
    Private meSecDimMethod As enumSecDimMethod = enumSecDimMethod.Dimension
    Public NoOfBars As New clsHelTal(0, 99, 0)
    ''' <summary>
    ''' Indexed by the numeric value of meSecDimMethod, so this order must follow enumSecDimMethod.
    ''' </summary>
    Private Text() As String = {"G", "S", "D"}
    Public Property eSecDimMethod As enumSecDimMethod
        Get
            Return meSecDimMethod
        End Get
        Set(ByVal eValue As enumSecDimMethod)
            meSecDimMethod = eValue
        End Set
    End Property
    Public Sub SetIndataParam()
        ' The enum value is used directly as the index into Text, so "G", "S" or "D" is written.
        synolorApp.InputParam.SetIndataParamText(enumInPar.eArmering_Utformning, Text(meSecDimMethod), 0, 0)
        synolorApp.InputParam.SetIndataParamInteger(enumInPar.eArmering_Given, NoOfBars.num, 0, 0)
    End Sub
    Public Sub GetIndataParam()
        ' These letters match Text, so a method written by SetIndataParam reads back unchanged.
        Select Case synolorApp.InputParam.GetIndataParamText(enumInPar.eArmering_Utformning, 0, 0)
            Case "G"
                meSecDimMethod = enumSecDimMethod.Given
            Case "S"
                meSecDimMethod = enumSecDimMethod.Symmetric
            ' Empty or unknown text falls back to Dimension.
            Case Else
                meSecDimMethod = enumSecDimMethod.Dimension
        End Select
        ' The bar count is read for every method, not only Given.
        NoOfBars.num = synolorApp.InputParam.GetIndataParamInteger(enumInPar.eArmering_Given, 0, 0)
    End Sub
End Class
