''' <summary>
''' The footing calculation: clsEc240.calc and its paths, the three design engines, and the first
''' commit's soil pressure, anchorage and load-store rules. Hand values for the start-up footing:
''' h 0.4 m, d = 0.4 - 0.05 - 0.01 - 0.016/2 = 0.332 m, C30/37 (fctm 2.8965, Ecm 32837), B500B.
''' </summary>
<TestFixture>
Public Class EngineTests

    ''' <summary>
    ''' Bottom bars of 16 mm in a 0.4 m slab with 50 mm cover and 10 mm fiByg, giving d = 0.4 - 0.05
    ''' - 0.01 - 0.008 = 0.332 m as in the fixture's hand values.
    ''' </summary>
    Private Function Stang() As clsRebar
        Dim rebar As New clsRebar
        rebar.Init(enumSectionSide.eBottom, 0.4, 0.016, 0.05, 0.01, 0.032)
        Return rebar
    End Function

    ''' <summary>
    ''' Sets only the vertical force and the stage of load nr before Krafter.Save stores it; the
    ''' other fields of Krafter go in as they stand.
    ''' </summary>
    Private Sub Last(ByVal nr As Short, ByVal stadie As Integer, ByVal Spzd As Single)
        With synolorApp.Construction.Krafter
            .Spzd.num = Spzd
            .LastkombStadie.Index = stadie
            .Save(nr)
        End With
    End Sub

    ''' <summary>
    ''' Doc is cleared first so the lines come from this report alone, the same way
    ''' frmMain.Uppdatera does it.
    ''' </summary>
    Private Function Rapport() As List(Of String)
        synolorApp.Doc.Clear()
        synolorApp.Construction.report()
        Return synolorApp.Doc.Lines
    End Function

    <Test>
    Public Sub Calc_DesignsTheStartUpFooting()
        Starta()
        ' Load 0 becomes the 800 kN serviceability case at stage 0 that the comments below trace.
        Last(0, 0, 800)
        Assert.IsTrue(synolorApp.Construction.calc())
        ' ULS 1150 kN on the largest plan 2 x 2: PTOT = 1.15 + 4*0.4*0.024 + 0.09*1.1*0.024 + 3.91*0.4*0.018
        ' = 1.218928 MN, qnetto = PTOT/4 - 0.4*(0.024 + 0.018) = 0.287932 MPa, MEd = qnetto*0.85^2/2
        ' = 0.104016 MNm/m, mu = MEd/(0.332^2*20) = 0.047184, omega = 0.048353, As = omega*0.332*20/434.78
        ' = 738 mm2/m, s = 1000*201.06/738 = 272 mm.
        ' Anchorage: lb = 572 mm; The = 0.4*sqrt(1.3517*1.2/2/(3*0.287932)) = 0.3876,
        ' lb,till = 434.78/Mrsd*(0.3876 - 0.05) = 442 mm.
        Assert.AreEqual(0.000738, synolorApp.Construction.Asx.Area, 0.000001)
        ' Both directions get the same bars on the square 2 x 2 plan.
        Assert.AreEqual(0.000738, synolorApp.Construction.Asy.Area, 0.000001)
        Dim rader = Rapport()
        CollectionAssert.Contains(rader, " 0.40    1.10    0.80    2.00    2.00    0.30    0.30")
        CollectionAssert.Contains(rader, "x-led        332      738      272       572       442")
        CollectionAssert.Contains(rader, "y-led        332      738      272       572       442")
        ' SLS 800 kN on the final plan 2 x 2, which the ULS case grew after the SLS case was taken:
        ' PTOT = 0.8 + 4*0.4*0.024 + 0.002376 + 3.91*0.4*0.018 = 0.868928, MEd = (PTOT/4 - 0.0168)*0.85^2/2
        ' = 0.07241 < Mcr 0.0927, uncracked: sigma,s = 18.27*0.07241*(0.332 - 0.2)/0.005333 = 32.7 MPa.
        CollectionAssert.Contains(rader, "x-led            72.4     92.7  0.40     0     32.7    0.00")
        ' calc returned True even though the report carries this pressure note.
        CollectionAssert.Contains(rader, "OBS ! Dimensionernade grundtrycksvärde överskrids")
    End Sub

    <Test>
    Public Sub Calc_HandsTheCrackSafetyFactorToTheCrackCheck()
        Starta()
        ' ZetaUk is the crack safety factor that calc hands on to DimConcreteSLS.Zeta.
        synolorApp.Construction.Parametrar.ZetaUk.num = 1.5
        synolorApp.Construction.calc()
        Assert.AreEqual(1.5!, synolorApp.Construction.DimConcreteSLS.Zeta)
        Dim rader = Rapport()
        CollectionAssert.Contains(rader, "Spricksäkerhetsfaktor............................  1.50")
        Assert.IsTrue(rader.Any(Function(r) r.StartsWith("x-led") And r.Contains("61.8")), "Msr = 92.7/1.5")
    End Sub

    <Test>
    Public Sub Calc_MessagesOfTheFailingPaths()
        Starta()
        With synolorApp.Construction
            .Plint.Analys.Value = True
            .Plint.Hplatta.num = 0.15
            Last(1, 1, 1000)
            Dim ok As Boolean = True
            ' Each failing path is expected to make calc return False with exactly this one
            ' message.
            Assert.AreEqual(New String() {"Sulan är för tunn öka tjockleken"}, Meddelanden(Sub() ok = .calc()))
            Assert.IsFalse(ok)

            .Plint.Hplatta.num = 0.4
            Last(0, 0, -200)
            Assert.AreEqual(New String() {"Plattan lyfter öka dimensionerna"}, Meddelanden(Sub() ok = .calc()))
            Assert.IsFalse(ok)

            ' Having no loads at all is a failing path of its own.
            .Krafter.Antal = 0
            Assert.AreEqual(New String() {"Det saknas snittkrafter"}, Meddelanden(Sub() ok = .calc()))
            Assert.IsFalse(ok)
        End With
    End Sub

    <Test>
    Public Sub Calc_EachDirectionWithItsOwnBarsAndTheEccentricMomentAtTheFace()
        Starta()
        With synolorApp.Construction
            ' Analysis of 2 x 3 at h 0.5, d 0.432: x needs only As,min = 0.26*2.8965/500*0.432 = 651 mm2/m
            ' and stays uncracked under SLS, MEd = (1.15629/6 - 0.0174)*0.85^2/2 = 63.3 kNm/m,
            ' sigma,s = 18.27*0.063333*(0.432 - 0.25)/0.0104167 = 20.2 MPa; y is raised for its cracks.
            .Plint.Analys.Value = True
            .Plint.Ly.num = 3 : .Plint.Hplatta.num = 0.5
            Assert.IsTrue(.calc())
            Dim rader = Rapport()
            ' Spacing s = 1000*201.06/651 = 309 mm for a 16 mm bar of 201.06 mm²; the y row's 1325
            ' mm²/m gives 152 mm.
            CollectionAssert.Contains(rader, "x-led        432      651      309       572       850")
            CollectionAssert.Contains(rader, "x-led            63.3    132.8  0.40     0     20.2    0.00")
            CollectionAssert.Contains(rader, "y-led        432     1325      152       572       719")

            ' e = 0.6 leaves a block LA = 2 - 2*0.6 = 0.8 at the edge, short of the cantilever 0.85:
            ' qnetto = 1/(0.8*2) - 0.0168 = 0.6082, MEd = qnetto*0.8*(0.85 - 0.8/2) = 0.21895 MNm/m.
            Dim LE As Single = 2, qnetto, VEd, MEd As Single
            .CalcMEdVEd(0, 0.018, 1, 1, 0.6, 0, 2, 2, 0.4, 1.1, 0.8, 0.3, 0.3, 0.332, LE, qnetto, VEd, MEd)
            Assert.AreEqual(0.6082, qnetto, 0.0001)
            Assert.AreEqual(0.21895, MEd, 0.0001)
        End With
    End Sub

    ''' <summary>
    ''' The timeout fails the test if calc keeps iterating; the plan row still starting with 0.40
    ''' shows that h was not raised.
    ''' </summary>
    <Test, Timeout(20000)>
    Public Sub Calc_WithServiceabilityLoadsOnlyEndsAfterOnePass()
        Starta()
        synolorApp.Construction.Krafter.Antal = 1
        Assert.IsTrue(synolorApp.Construction.calc())
        Assert.IsTrue(Rapport().Any(Function(r) r.StartsWith(" 0.40    1.10    0.80")), "the slab is not thickened")
    End Sub

    <Test>
    Public Sub ULS_CalcAsSlab_BarsMinimumAndTheBalancedDepth()
        Dim uls As New clsSectionConcreteULS With {.Concrete = New clsConcrete}
        Dim rebar As clsRebar = Stang()
        Assert.IsTrue(uls.CalcAsSlab(0.104016, 1, rebar))
        Assert.AreEqual(0.000738, rebar.Area, 0.000001)
        ' A small moment falls back to As,min: 0.26*2.8965/500*0.332 = 0.000500 m²/m, which is
        ' above 0.0013*0.332 = 0.000432.
        Assert.IsTrue(uls.CalcAsSlab(0.01, 1, rebar))
        Assert.AreEqual(0.26 * 2.8965 / 500 * 0.332, rebar.Area, 0.000001, "As,min")
        ' Balanced: x/d = 0.0035/(0.0035 + 434.78/200000) = 0.6169, omega = 0.4935, mu = 0.3717, MEd = 0.8195
        Assert.IsTrue(uls.CalcAsSlab(0.8, 1, rebar))
        ' 0.84 is past the balanced 0.8195, so the result is False; CalcAsSlab has still stored an
        ' area in rebar before it returns.
        Assert.IsFalse(uls.CalcAsSlab(0.84, 1, rebar))
    End Sub

    <Test>
    Public Sub ULS_ShearDesign_VrdcAndWebCrushing()
        Dim uls As New clsSectionConcreteULS With {.Concrete = New clsConcrete, .AsBottom = Stang()}
        uls.AsBottom.Area = 0.000738
        ' alpha 90 makes cotAlpha practically 0. Here k = 1 + sqrt(200/332) = 1.776 and vmin =
        ' 0.035*k^1.5*sqrt(30) = 0.4538 MPa, which beats the rho term of 0.4011, so Vrdc =
        ' 0.4538*0.332 = 0.15066.
        Assert.AreEqual(enumAsvFmStatusCode.Ok, uls.ShearDesign(0, 0, 0.1, 0.4, 1, -0.2, 90, 32))
        Assert.AreEqual(0.15066, uls.ShearData.Vrdc, 0.00002, "vmin governs")
        uls.AsBottom.Area = 0.003
        uls.ShearDesign(0, 0, 0.1, 0.4, 1, -0.2, 90, 32)
        ' rhol = 0.003/0.332 = 0.00904, so 0.12*1.776*(100*0.00904*30)^(1/3) = 0.6403 MPa governs,
        ' giving 0.6403*0.332 = 0.21257.
        Assert.AreEqual(0.21257, uls.ShearData.Vrdc, 0.00002)
        ' NEd -0.4 MN is compression: sigmacp = 0.4/(1*0.4) = 1.0 MPa, under 0.2*fcd = 4, which
        ' adds 0.15*1.0*0.332 = 0.0498.
        uls.ShearDesign(-0.4, 0, 0.1, 0.4, 1, -0.2, 90, 32)
        Assert.AreEqual(0.26237, uls.ShearData.Vrdc, 0.00002, "compression adds 0.15 sigma,cp")
        ' VRd,max = 0.9*0.332*0.6*(1 - 30/250)*20*cot32/(1 + cot^2 32) = 1.4180
        Assert.AreEqual(enumAsvFmStatusCode.Ok, uls.ShearDesign(0, 0, 1.4, 0.4, 1, -0.2, 90, 32))
        Assert.AreEqual(enumAsvFmStatusCode.LTB, uls.ShearDesign(0, 0, 1.44, 0.4, 1, -0.2, 90, 32))
    End Sub

    <Test>
    Public Sub SLS_CrackWidth_UncrackedCrackedAndRaised()
        Dim section As New clsSection With {.Typ = enumTvarSnittsTyper.ePlatta}
        section.h.num = 0.4
        section.bw.num = 1
        section.GenSection()
        Dim sls As New clsSectionConcreteSLS With {.Concrete = New clsConcrete, .AsBottom = Stang(), .Section = section,
                                                   .kt = 0.4, .fiEff = 2, .wkmaxbottom = 0.0004}
        ' k = 1.6 - h, which is 1.2 at 0.4 m; at 0.8 m the 0.8 is raised to the floor of 1.0.
        Assert.AreEqual(1.2!, sls.k(0.4))
        Assert.AreEqual(1.0!, sls.k(0.8))

        ' Mcr = 1.2*2.8965*0.4^3/12/0.2 = 0.09269; alpha,e = 200000/(32837/3) = 18.27
        sls.AsBottom.Area = 0.0015
        sls.CrackWidth(0, 0.05, 0.4, -0.2)
        Assert.AreEqual(0.09269, sls.StdII.Mdcracked, 0.00002)
        Assert.AreEqual(0!, sls.wk())
        Assert.AreEqual(0!, sls.srm)
        ' Uncracked stress 18.27*0.05*(0.332 - 0.2)/0.005333 = 22.61 MPa, with Icon = 0.4^3/12.
        Assert.AreEqual(22.61, sls.StdII.Sigmastedge, 0.02)

        ' Cracked: x = 0.1103, sigma,s = 225.8, hc,ef = 0.0966, sr,max = 0.3451, wk = 0.000234
        sls.CrackWidth(0, 0.1, 0.4, -0.2)
        ' wk 0.000234 is within 0.0004 on the first pass, so the loop exits before raising the
        ' area.
        Assert.AreEqual(0.0015!, sls.AsBottom.Area, "enough bars stay as they are")
        Assert.AreEqual(225.8, sls.StdII.Sigmastedge, 0.1)
        Assert.AreEqual(0.3451, sls.srm, 0.0002)
        Assert.AreEqual(0.000234, sls.wk(), 0.000001)

        ' Raised from 738 mm2/m by 1 % steps until wk <= 0.4 mm: 1077 mm2/m.
        sls.AsBottom.Area = 0.000738
        sls.CrackWidth(0, 0.1, 0.4, -0.2)
        ' 38 steps of 1 %: 738*1.01^38 ≈ 1077 mm²/m, while 37 steps give 1066.
        Assert.AreEqual(0.001077, sls.AsBottom.Area, 0.000001)
        Assert.LessOrEqual(sls.wk(), 0.0004!)
        Assert.AreEqual(0.000395, sls.wk(), 0.000001)
    End Sub

    <Test>
    Public Sub Punching_DimGen_PassesRaisesAndFails()
        Dim punching As New clsConcreteULSPunching With {.Concrete = New clsConcrete}
        Dim vEd, VRd, fvRdc, vRdmax, uout, k, MEd, dummy As Single
        ' The asserts on kontroll's result read raa as it stands after Dim_Gen, and vEd, VRd and
        ' the other captured outputs are read after each call.
        Dim kontroll = Function(fVEd As Single, q As Single, raa As Single) As Single
                           punching.Dim_Gen(90, fVEd, 0, 0, q, "R", "I", "X", 0.3, 0.3, 0, 0, 0, 0.332, 0.332, raa, raa,
                                            fvRdc, dummy, vRdmax, uout, dummy, dummy, k, vEd, VRd, dummy, MEd)
                           Return raa
                       End Function
        ' The start-up design: governing at a = d, vEd 0.834 < vRd,c = vmin*2 = 0.908; nothing raised.
        Assert.AreEqual(0.000738 / 0.332, kontroll(1.15, 0.287932, 0.000738 / 0.332), 0.000001)
        Assert.AreEqual(0.8338, vEd, 0.0005)
        Assert.AreEqual(0.9076, VRd, 0.0005)
        Assert.AreEqual(0.4 * 0.6 * (1 - 30 / 250) * 20, vRdmax, 0.0001)

        ' 1.5 MN with q 0.2: governing at a = 1.4d, the ratio raised to 0.00868 and vRd,c = vEd.
        Assert.AreEqual(0.00868, kontroll(1.5, 0.2, 0.000738 / 0.332), 0.00001)
        Assert.AreEqual(vEd, VRd, 0.001)

        ' 1.65 MN without soil relief would need 2.7 %: held at 2 %, and it fails.
        Assert.AreEqual(0.02!, kontroll(1.65, 0, 0.000738 / 0.332))
        Assert.AreEqual(0.8344, VRd, 0.0005)
        Assert.Less(VRd, vEd)

        ' 1.8 MN crushes the column face: 1.8/(1.2*0.332) = 4.52 > vRd,max 4.224.
        kontroll(1.8, 0, 0.02)
        ' VRd 0 marks the crushed column face.
        Assert.AreEqual(0!, VRd)
    End Sub

    <Test>
    Public Sub SoilPressure_TRYCK_MMOTH_DIMSUL()
        Starta()
        With synolorApp.Construction
            Dim LE, SIGAKT As Single
            ' LE = 2 - 2*0.2 = 1.6 and SIGAKT = 1/(2*1.6) = 0.3125 MPa.
            .TRYCK(0.2, 0, 1, 2, 2, 0.4, 1.1, SIGAKT, LE)
            Assert.AreEqual(1.6!, LE, 0.00001)
            Assert.AreEqual(1 / (2 * 1.6), SIGAKT, 0.00001)
            .TRYCK(1.2, 0, 1, 2, 2, 0.4, 1.1, SIGAKT, LE)
            Assert.AreEqual(0.01!, LE, "floor when e reaches LX/2")

            ' LE converges to PTOT/(LY*fd) = 1.6667; the moment PTOT*(LX - LE)/2.
            Assert.AreEqual(1 / 6, .MMOTH(0.3, 1, 2, 2, LE), 0.0005)
            Assert.AreEqual(1 / 0.6, LE, 0.001)

            Dim PTOT, SIGTIL, STJFKT As Single
            Dim LY As Single = 2, LX As Single = 2
            ' Analysis, 0.1 MNm: STJFKT = MMOTH/MPDR > 1 and the pressure holds.
            Assert.AreEqual(clsEc240.enumEc240StatusCode.ok, .DIMSUL(True, True, True, 0.018, 0.3, 0, 0.1, 1.0, 1, 2, 2, 0.3, 0.3, 0.4, 1.1, 0.8,
                                                               LY, LX, PTOT, LE, SIGAKT, SIGTIL, STJFKT))
            Assert.Greater(STJFKT, 1.0!)
            Assert.LessOrEqual(SIGAKT, SIGTIL)
            ' 0.6 MNm overturns it.
            Assert.AreEqual(clsEc240.enumEc240StatusCode.grundtrycketoverskrids, .DIMSUL(True, True, True, 0.018, 0.3, 0, 0.6, 1.0, 1, 2, 2, 0.3, 0.3, 0.4, 1.1, 0.8,
                                                                                   LY, LX, PTOT, LE, SIGAKT, SIGTIL, STJFKT))
            Assert.Less(STJFKT, 1.0!)
            ' Design grows the plan from the column until the pressure holds.
            LY = 0.3 : LX = 0.3
            ' LY and LX start at 0.3 and grow until the pressure holds, with LX ending 0.05 longer
            ' than LY.
            Assert.AreEqual(clsEc240.enumEc240StatusCode.ok, .DIMSUL(True, False, False, 0.018, 0.3, 0, 0, 1.0, 1, 3, 3, 0.3, 0.3, 0.4, 1.1, 0.8,
                                                               LY, LX, PTOT, LE, SIGAKT, SIGTIL, STJFKT))
            Assert.LessOrEqual(SIGAKT, 0.3!)
            Assert.AreEqual(LY + 0.05, LX, 0.0001)
            ' The plan one step smaller, (LY - 0.05) by LY, would load the soil above fd 0.3.
            Assert.Greater(PTOT / ((LY - 0.05) * LY), 0.3, "one step less would not hold")
        End With
    End Sub

    <Test>
    Public Sub Avkortning_AvailableLengthFromThePressure()
        Starta()
        Dim lberf, lbtillg As Single
        With synolorApp.Construction
            .Avkortning(.Asx, 0.000738, 0.4, 0.85, 0.287932, lberf, lbtillg)
            ' lberf = 0.016/4*434.78/(2.25*1.3517) = 0.5718 m, the anchorage at full design
            ' stress.
            Assert.AreEqual(0.5718, lberf, 0.0002)
            Assert.AreEqual(0.442, lbtillg, 0.0005)
            .Avkortning(.Asx, 0.000738, 0.4, 0.85, 0, lberf, lbtillg)
            ' Without soil pressure the available length is the whole 0.85 m cantilever.
            Assert.AreEqual(0.85!, lbtillg, "no pressure: the whole cantilever")
        End With
    End Sub

    <Test>
    Public Sub Loads_DELE_ShiftsLaterLoadsDown()
        ' Loads 1 to 3 carry type nr and forces 0.1*nr, 0.01*nr and 0.001*nr, so each slot can be
        ' told apart by its values.
        For nr As Integer = 1 To 3
            basSynolorApp.Loads(nr, nr, nr * 0.1!, nr * 0.01!, nr * 0.001!, "SAVE")
        Next
        ' Slot 21 lies beyond the deleted one; after DELE, slot 20 holds its value, so the slots
        ' above 2 move down one while slot 21 keeps its own.
        basSynolorApp.Loads(21, 2, 9, 9, 9, "SAVE")
        basSynolorApp.Loads(2, 0, 0, 0, 0, "DELE")
        Dim typ As Integer
        Dim N, M, H As Single
        basSynolorApp.Loads(2, typ, N, M, H, "LOAD")
        ' Load 3's type and forces now read back at slot 2.
        Assert.AreEqual(New Single() {3, 0.3, 0.03, 0.003}, New Single() {typ, N, M, H})
        basSynolorApp.Loads(1, typ, N, M, H, "LOAD")
        Assert.AreEqual(0.1!, N)
        basSynolorApp.Loads(20, typ, N, M, H, "LOAD")
        Assert.AreEqual(9.0!, N)
        basSynolorApp.Loads(21, typ, N, M, H, "LOAD")
        Assert.AreEqual(9.0!, N, "slot 21 keeps its value")
    End Sub

    <Test>
    Public Sub IFEL40_TheLastFailingLoadGivesTheCode()
        Dim sigma As Single = 0.2, fd As Single = 0.3, ptot As Single = 1, le As Single = 2
        Dim stjfkt As Single = 0.5
        ' Load 1 with a moment and too low stability, load 2 within the pressure.
        basSynolorApp.Loads(1, 1, 1, 0.1, 0, "SAVE")
        basSynolorApp.Loads(2, 2, 1, 0, 0, "SAVE")
        ' Both loads stand at 0.2 MPa under fd 0.3 and share the stability factor 0.5.
        basSynolorApp.SigmaGround(1, sigma, fd, stjfkt, ptot, le, "SAVE")
        basSynolorApp.SigmaGround(2, sigma, fd, stjfkt, ptot, le, "SAVE")
        ' Code 2 comes from load 1's stability, since load 2 has no moment and passes; with 0
        ' loads the code is 0.
        Assert.AreEqual(2, basSynolorApp.IFEL40(2))
        Assert.AreEqual(0, basSynolorApp.IFEL40(0))
        Dim hog As Single = 0.4
        basSynolorApp.SigmaGround(2, hog, fd, stjfkt, ptot, le, "SAVE")
        ' 0.4 MPa over fd on load 2 gives code 1, the code of the last failing load.
        Assert.AreEqual(1, basSynolorApp.IFEL40(2))
        basSynolorApp.SigmaGround(1, hog, fd, stjfkt, ptot, le, "SAVE")
        basSynolorApp.SigmaGround(2, sigma, fd, stjfkt, ptot, le, "SAVE")
        Assert.AreEqual(1, basSynolorApp.IFEL40(2), "pressure before stability on load 1; load 2 passes")
    End Sub
End Class
