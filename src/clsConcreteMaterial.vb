''' <summary>
''' Concrete, bars, covers and largest aggregate of the design; lengths in m.
''' </summary>
Public Class clsConcreteMaterial
    Public Betong As New clsConcrete
    ''' <summary>
    ''' ArmeringOk and ArmeringUk start at 0.016 m and ArmeringByg at 0.01 m; each clsArmering
    ''' clears its own diameter flag.
    ''' </summary>
    Public ArmeringOk As New clsArmering(0.016)
    Public ArmeringUk As New clsArmering(0.016)
    Public ArmeringByg As New clsArmering(0.01)
    Public CmOk As New clsFlyttal
    Public CmUk As New clsFlyttal
    Public Dmax As New clsFlyttal

    Public Sub New()
        ' The two covers and Dmax share the range 0.005..0.2 m and start at 0.035 m; Dmax is then
        ' set to 0.032 m.
        For Each f As clsFlyttal In New clsFlyttal() {CmOk, CmUk, Dmax}
            f.MinTal = 0.005
            f.MaxTal = 0.2
            f.FormatTal = "0.000"
            f.num = 0.035
        Next
        Dmax.num = 0.032
        ' The initial values raise the flags through num; this call clears them so a new object
        ' reads as unmodified.
        Modifierad()
    End Sub

    ''' <summary>
    ''' Or, not OrElse, so every field's flag is called and cleared.
    ''' </summary>
    Public Function Modifierad() As Boolean
        ' Only the three diameters and the three lengths carry flags; a new concrete class or
        ' steel grade does not make this True.
        Return ArmeringOk.diam.Modifierad() _
        Or ArmeringUk.diam.Modifierad() _
        Or ArmeringByg.diam.Modifierad() _
        Or CmOk.Modifierad() _
        Or CmUk.Modifierad() _
        Or Dmax.Modifierad()
    End Function

    Public Sub SetIndataParam()
        ' Each value goes under its own key with 0, 0 as the last two arguments; GetIndataParam
        ' reads the same keys, so a key changed here must change there too.
        With synolorApp.InputParam
            .SetIndataParamText(enumInPar.eMaterial_Betong_Klass, Betong.Klass.text, 0, 0)
            .SetIndataParamSingle(enumInPar.eMaterial_Armering_Ok_diam, ArmeringOk.diam.num, 0, 0)
            .SetIndataParamText(enumInPar.eMaterial_Armering_Ok_Typ, ArmeringOk.Lista.text, 0, 0)
            .SetIndataParamSingle(enumInPar.eMaterial_Armering_Uk_diam, ArmeringUk.diam.num, 0, 0)
            .SetIndataParamText(enumInPar.eMaterial_Armering_Uk_Typ, ArmeringUk.Lista.text, 0, 0)
            .SetIndataParamSingle(enumInPar.eMaterial_Armering_Byg_diam, ArmeringByg.diam.num, 0, 0)
            .SetIndataParamText(enumInPar.eMaterial_Armering_Byg_Typ, ArmeringByg.Lista.text, 0, 0)
            .SetIndataParamSingle(enumInPar.eMaterial_Tackskikt_Ok, CmOk.num, 0, 0)
            .SetIndataParamSingle(enumInPar.eMaterial_Tackskikt_Uk, CmUk.num, 0, 0)
            .SetIndataParamSingle(enumInPar.eMaterial_Dmax, Dmax.num, 0, 0)
        End With
    End Sub

    Public Sub GetIndataParam()
        With synolorApp.InputParam
            ' Texts go through clsAlternativLista.text, which matches regardless of case and keeps
            ' the earlier selection when the stored text is unknown.
            Betong.Klass.text = .GetIndataParamText(enumInPar.eMaterial_Betong_Klass, 0, 0)
            ' Numbers go straight into num without the MinTal..MaxTal check, and raise the
            ' modified flag when they differ.
            ArmeringOk.diam.num = .GetIndataParamSingle(enumInPar.eMaterial_Armering_Ok_diam, 0, 0)
            ArmeringOk.Lista.text = .GetIndataParamText(enumInPar.eMaterial_Armering_Ok_Typ, 0, 0)
            ArmeringUk.diam.num = .GetIndataParamSingle(enumInPar.eMaterial_Armering_Uk_diam, 0, 0)
            ArmeringUk.Lista.text = .GetIndataParamText(enumInPar.eMaterial_Armering_Uk_Typ, 0, 0)
            ArmeringByg.diam.num = .GetIndataParamSingle(enumInPar.eMaterial_Armering_Byg_diam, 0, 0)
            ArmeringByg.Lista.text = .GetIndataParamText(enumInPar.eMaterial_Armering_Byg_Typ, 0, 0)
            CmOk.num = .GetIndataParamSingle(enumInPar.eMaterial_Tackskikt_Ok, 0, 0)
            CmUk.num = .GetIndataParamSingle(enumInPar.eMaterial_Tackskikt_Uk, 0, 0)
            Dmax.num = .GetIndataParamSingle(enumInPar.eMaterial_Dmax, 0, 0)
        End With
    End Sub

    ''' <summary>
    ''' The material part of the report: concrete, steel, and each rebar given with its diameter
    ''' and cover in mm; the stirrups only when given.
    ''' </summary>
    Public Sub UtMaterial(ByVal AsTop As clsRebar, ByVal AsBottom As clsRebar, ByVal Stirrup As clsStirrup)
        With synolorApp.Doc
            .AddRows(2)
            .AddText("Material.....................................................@")
            .AddRows(1)
            ' T19 starts the value at column 19; for C30/37 the numbers come out as " 30.0", "
            ' 20.0" and " 1.35".
            .AddWrite(New String() {"A", "T19", "A", "T27", "A", "F5.1", "A", "F5.1", "A", "F5.2", "A"},
                      "Betong", Betong.Klass.text, "fck", Betong.fck, " MPa  fcd", Betong.fcd, " MPa  fctd", Betong.fctd, " MPa")
            ' fyd comes from AsBottom, or from AsTop when AsBottom is Nothing; the grade text is
            ' always ArmeringUk's.
            .AddWrite(New String() {"A", "T19", "A", "T27", "A", "F6.1", "A"}, "Armering", ArmeringUk.Lista.text, "fyd", If(AsBottom, AsTop).fyd, " MPa")
            For Each Rebar As clsRebar In New clsRebar() {AsTop, AsBottom}
                If Rebar IsNot Nothing Then
                    ' Lengths in m times 1000 give mm: ø 0.016 m prints " 16" and a 0.035 m cover
                    ' "  35".
                    .AddWrite(New String() {"A", "T19", "A", "I3", "A", "I4", "A"}, "Stänger", "ø", Rebar.fi * 1000, " mm  täckskikt", Rebar.cm.side * 1000, " mm")
                End If
            Next
            If Stirrup IsNot Nothing Then
                .AddWrite(New String() {"A", "T19", "A", "I3", "A"}, "Byglar", "ø", Stirrup.fi * 1000, " mm")
            End If
        End With
    End Sub
End Class
