''' <summary>
''' Parameters of the crack-width check; the largest crack widths in m.
''' </summary>
Public Class clsParam
    Public kt As New clsFlyttal
    Public ZetaUk As New clsFlyttal
    Public FIeff As New clsFlyttal
    Public wkmaxOk As New clsFlyttal
    Public wkmaxUk As New clsFlyttal

    ''' <summary>
    ''' Each value gets its input range, display format and start value here; kt 0.4, FIeff 2.0 and
    ''' the largest crack width 0.0004 m are the values the SLS crack test sets by hand, and ZetaUk
    ''' 1.0 leaves the cracking moment undivided.
    ''' </summary>
    Public Sub New()
        kt.MinTal = 0.1
        kt.MaxTal = 1.0
        kt.FormatTal = "0.00"
        kt.num = 0.4
        ZetaUk.MinTal = 0.5
        ZetaUk.MaxTal = 5.0
        ZetaUk.FormatTal = "0.00"
        ZetaUk.num = 1.0
        FIeff.MinTal = 0.0
        FIeff.MaxTal = 10.0
        FIeff.FormatTal = "0.00"
        FIeff.num = 2.0
        ' Both widths are held in m, so the range 0.00005 to 0.001 is 0.05 to 1 mm and the start
        ' value 0.0004 is 0.4 mm.
        For Each wkmax As clsFlyttal In New clsFlyttal() {wkmaxOk, wkmaxUk}
            ' Entered and shown in mm.
            wkmax.MinTal = 0.00005
            wkmax.MaxTal = 0.001
            wkmax.FormatTal = "0.00"
            wkmax.num = 0.0004
        Next
    End Sub

    Public Sub SetIndataParam()
        With synolorApp.InputParam
            .SetIndataParamSingle(enumInPar.eParameter_kt, kt.num, 0, 0)
            .SetIndataParamSingle(enumInPar.eParameter_ZetaUk, ZetaUk.num, 0, 0)
            .SetIndataParamSingle(enumInPar.eParameter_FIeff, FIeff.num, 0, 0)
            .SetIndataParamSingle(enumInPar.eParameter_wkmaxOk, wkmaxOk.num, 0, 0)
            .SetIndataParamSingle(enumInPar.eParameter_wkmaxUk, wkmaxUk.num, 0, 0)
        End With
    End Sub

    ''' <summary>
    ''' A key missing from the store reads as 0, because GetIndataParamText gives "" and the failed
    ''' parse leaves 0; SetIndataParam writes every value at row 0, column 0, which is where these
    ''' reads look.
    ''' </summary>
    Public Sub GetIndataParam()
        With synolorApp.InputParam
            kt.num = .GetIndataParamSingle(enumInPar.eParameter_kt, 0, 0)
            ZetaUk.num = .GetIndataParamSingle(enumInPar.eParameter_ZetaUk, 0, 0)
            FIeff.num = .GetIndataParamSingle(enumInPar.eParameter_FIeff, 0, 0)
            wkmaxOk.num = .GetIndataParamSingle(enumInPar.eParameter_wkmaxOk, 0, 0)
            wkmaxUk.num = .GetIndataParamSingle(enumInPar.eParameter_wkmaxUk, 0, 0)
        End With
    End Sub
End Class
