''' <summary>
''' Concrete, bars, section and parameters that clsEc240 designs with.
''' </summary>
<TestFixture>
Public Class MaterialTests

    <Test>
    Public Sub Rebar_d_OfABottomLayerFollowsANewHeight()
        Dim rebar As New clsRebar
        rebar.Init(enumSectionSide.eBottom, 0.4, 0.016, 0.05, 0.01, 0.032)
        ' For a bottom layer, d is the height less the cover 0.05, the 0.01 and half the 0.016
        ' bar: 0.4 - 0.068 = 0.332.
        Assert.AreEqual(0.4 - 0.05 - 0.01 - 0.008, rebar.d, 0.000001)
        ' The one-argument Init changes only the height. d follows to 0.432 while the cover stays
        ' 0.05.
        rebar.Init(0.5)
        Assert.AreEqual(0.5 - 0.05 - 0.01 - 0.008, rebar.d, 0.000001)
        Assert.AreEqual(0.05!, rebar.cm.side)
    End Sub

    <Test>
    Public Sub Rebar_lb_Of16InC30()
        ' Starta gives the default C30 concrete that the hand computation below assumes.
        Starta()
        Dim rebar As New clsRebar
        rebar.Init(enumSectionSide.eBottom, 0.4, 0.016, 0.05, 0.01, 0.032)
        ' fctm = 0.3 * 30^(2/3) = 2.8965, fctd = 0.7 * 2.8965 / 1.5 = 1.3517, fbd = 2.25 * 1.3517 = 3.0413
        ' lb = 0.016 / 4 * 434.78 / 3.0413 = 0.5718
        Assert.AreEqual(0.5718, rebar.lb(rebar.fyd), 0.0002)
    End Sub

    <Test>
    Public Sub Section_GenSection_OfAStrip()
        ' For a plate strip 1 wide and 0.4 high, the area is 0.4 and the centroid sits at
        ' mid-height, 0.2. The second moment is b·h³/12, about 0.00533.
        Dim section As New clsSection
        section.h.num = 0.4
        section.bw.num = 1
        section.Typ = enumTvarSnittsTyper.ePlatta
        section.GenSection()
        Assert.AreEqual(0.4, section.Areacon, 0.0001)
        Assert.AreEqual(0.2, section.ztpcon, 0.0001)
        Assert.AreEqual(0.4 ^ 3 / 12, section.Icon, 0.00001)
    End Sub

    <Test>
    Public Sub ConcreteMaterial_UtMaterial_Lines()
        Starta()
        With synolorApp.Construction
            ' Clear first, so the comparison holds only UtMaterial's rows. fcd 20 is 30/1.5, fyd
            ' 434.8 is 500/1.15, and each side passed gives one bar row.
            synolorApp.Doc.Clear()
            .BetongMaterial.UtMaterial(.Asx, .Asy, Nothing)
            CollectionAssert.AreEqual(New String() {"", "", "Material.....................................................", "",
                "Betong            C30/37  fck 30.0 MPa  fcd 20.0 MPa  fctd 1.35 MPa",
                "Armering          B500B   fyd 434.8 MPa",
                "Stänger           ø 16 mm  täckskikt  50 mm",
                "Stänger           ø 16 mm  täckskikt  50 mm"}, synolorApp.Doc.Lines)
            ' With Nothing for the second side and a stirrup of 0.01, the last row becomes "Byglar
            ' ø 10 mm". Skip(6) passes the heading and material rows.
            synolorApp.Doc.Clear()
            .Stirrup.fi = 0.01
            .BetongMaterial.UtMaterial(.Asx, Nothing, .Stirrup)
            Assert.AreEqual(New String() {"Stänger           ø 16 mm  täckskikt  50 mm", "Byglar            ø 10 mm"}, synolorApp.Doc.Lines.Skip(6).ToArray())
        End With
    End Sub

    <Test>
    Public Sub ConcreteMaterialAndParam_ComeBackThroughTheInputStore()
        Starta()
        With synolorApp.Construction
            ' Construction.SetIndataParam writes every changed object at once, and fresh objects
            ' then read them back.
            .BetongMaterial.Betong.Klass.text = "C25/30"
            .BetongMaterial.ArmeringUk.diam.num = 0.02
            .BetongMaterial.CmUk.num = 0.04
            .Parametrar.kt.num = 0.6
            .Parametrar.wkmaxUk.num = 0.0003
            .OkMiljo.Exponeringsklass.text = "XS1"
            .SetIndataParam()
        End With
        Dim material As New clsConcreteMaterial
        Dim param As New clsParam
        ' Kant chooses which face's row each exposure object reads. The bottom face keeps its
        ' default XC2.
        Dim miljo As New clsSS137010 With {.Kant = enumKant.eOk}
        Dim miljoUk As New clsSS137010 With {.Kant = enumKant.eUk}
        material.GetIndataParam()
        param.GetIndataParam()
        miljo.GetIndataParam()
        miljoUk.GetIndataParam()
        ' fck 25 follows from the class text. The untouched values, top bar 0.016, Dmax 0.032 and
        ' FIeff 2.0, read back as defaults.
        Assert.AreEqual(25.0!, material.Betong.fck)
        Assert.AreEqual(0.02!, material.ArmeringUk.diam.num)
        Assert.AreEqual(0.016!, material.ArmeringOk.diam.num)
        Assert.AreEqual(0.04!, material.CmUk.num)
        Assert.AreEqual(0.032!, material.Dmax.num)
        Assert.AreEqual("B500B", material.ArmeringUk.Lista.text)
        Assert.AreEqual(0.6!, param.kt.num)
        Assert.AreEqual(0.0003!, param.wkmaxUk.num)
        Assert.AreEqual(2.0!, param.FIeff.num)
        Assert.AreEqual("XS1", miljo.Exponeringsklass.text)
        Assert.AreEqual("XC2", miljoUk.Exponeringsklass.text, "each face under its own row")
    End Sub
End Class
