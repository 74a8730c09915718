''' <summary>
''' Designs a reinforced concrete spread footing under a column or a wall and writes its calculation
''' report. calc copies geometry, soil and material input from the application into fields, hands
''' the same rebar, section and concrete objects to the ULS, SLS and punching checkers, and calls
''' BERBBK40. BERBBK40 first sizes the plan with DIMSUL against ground pressure and overturning for
''' every load case. It then sizes bending steel and checks shear and punching for ultimate cases,
''' thickening the slab in 0.05 m steps when a check fails, and checks crack widths for the other
''' cases. Per-case results go to basSynolorApp through SAVE calls and the UT40x routines read them
''' back with LOAD calls, so report depends on a prior calc.
''' </summary>
Public Class clsEc240
    Public BetongMaterial As New clsConcreteMaterial
    Public Plint As New clsPlint
    Public Krafter As New clsKrafter
    Public Parametrar As New clsParam
    Public Graphics As New clsGraphics
    Public OkMiljo As New clsSS137010
    Public UkMiljo As New clsSS137010

    Public DimConcreteULS As New clsSectionConcreteULS
    Public DimConcreteSLS As New clsSectionConcreteSLS
    Public PunchingULS As New clsConcreteULSPunching
    Public Asx As New clsRebar
    Public Asy As New clsRebar
    Public Stirrup As New clsStirrup

    Private Section As New clsSection


    Private FYK(3) As Single
    Private Fbtg(9) As Single
    Private fYmark As Single
    Private fd As Single
    Private bSkiva As Boolean
    Private bAnalysGeom As Boolean
    Private lNlast As Integer
    Private NRIKT As Integer
    Private fH1 As Single
    Private fH2 As Single
    Private fH3 As Single
    Private fbx As Single
    Private fby As Single
    Private fLxLyKvot As Single
    Private fLymax As Single
    Private fLxmax As Single
    Private LY As Single
    Private LX As Single
    Private ZetaUk As Single
    Private FIEFF As Single
    Private wkmaxuk As Single
    Private szdmax As String
    Private kt As Single
    Private cPlint As String
    Private cAnalysGeom As String
    Private cSkiva As String
    Private bplint As Boolean

    ''' <summary>
    ''' Its values double as array indexes: BERBBK40 iterates them as Integer, so xriktning selects
    ''' element 0 and yriktning element 1 of ArmNumber and li.
    ''' </summary>
    Public Enum enumRiktning
        xriktning
        yriktning
    End Enum
    ''' <summary>
    ''' Weight per cubic metre applied to slab and pedestal volumes in PTOTAL and to the slab in
    ''' qegentyngd, in the same units as the loads and the /1000-scaled soil weight.
    ''' </summary>
    Private Const YBTG As Single = 0.024

    ''' <summary>
    ''' Returned by DIMSUL and BERBBK40; calc shows a message only for ostabil and geometrifel and
    ''' returns True only for ok.
    ''' </summary>
    Public Enum enumEc240StatusCode
        ok
        ostabil
        geometrifel
        tvarkraft
        grundtrycketoverskrids
    End Enum

#Region " Dimensionerings rutiner "

    '------------------------------------------------DIMSUL---------------------------------------------------
    Public Function DIMSUL(ByRef bULS As Boolean, ByRef bAnalys As Boolean, ByRef bMoment As Boolean, ByRef Ymark As Single, ByRef fd As Single, ByRef HDIM As Single, ByRef MDIM As Single, ByRef NDIM As Single,
                           ByRef LBKVOT As Single, ByRef LYMAX As Single, ByRef LXMAX As Single, ByRef BX As Single, ByRef BY As Single,
                           ByRef H1 As Single, ByRef H2 As Single, ByRef H3 As Single, ByRef LY As Single, ByRef LX As Single,
                           ByRef PTOT As Single, ByRef LE As Single, ByRef SIGAKT As Single, ByRef SIGTIL As Single, ByRef STJFKT As Single) _
                           As enumEc240StatusCode

        ' Checks one load case against ground pressure and, when moments act, against overturning.
        ' In analysis mode it judges the given plan once and returns; in design mode it grows LY
        ' and LX, written back through ByRef, until the checks pass or both maxima are reached. It
        ' leaves SIGAKT, SIGTIL, STJFKT and LE from the last pass for the caller to store.
        Dim Alpha As Single
        Dim dLYLX As Single = 0.05
        Dim dSigma As Single

        ' bCont True means the current plan fails and must grow in design mode or be reported in
        ' analysis mode.
        Dim bCont As Boolean = True
        Do While bCont
            ptotal(Ymark, NDIM, HDIM, LY, LX, H1, H2, H3, BX, BY, PTOT, Alpha)
            ' A near-zero or negative total load cannot resist uplift: analysis stops with
            ' ostabil, while design skips both checks and goes straight to enlarging, since a
            ' larger plan adds self weight.
            If PTOT < 0.001 Then
                If bAnalys Then
                    Return enumEc240StatusCode.ostabil
                Else
                    bCont = True
                    GoTo Hopp
                End If
            End If
            ' With moment, the stability factor is the resisting moment from MMOTH over the
            ' overturning moment from MPDR; only when it reaches 1 is the pressure under the
            ' reduced width from TRYCK compared with fd.
            If bMoment Then
                dSigma = PTOT
                STJFKT = Math.Abs(MMOTH(fd, dSigma, LY, LX, LE) / MPDR(MDIM, HDIM, H1, H2))
                bCont = STJFKT < 1
                If Not bCont Then
                    TRYCK(MDIM, HDIM, PTOT, LY, LX, H1, H2, SIGAKT, LE)
                    SIGTIL = fd
                    bCont = SIGAKT > SIGTIL
                End If
            Else
                ' Pure axial load gives uniform pressure over the full plan and no overturning, so
                ' LE is the full width. E.g. PTOT = 0.5 on a 1.0 x 1.0 plan gives 0.5; against an
                ' fd of 0.3 the plan must grow.
                STJFKT = 0
                SIGTIL = fd
                SIGAKT = PTOT / (LX * LY)
                LE = LX
                bCont = SIGAKT > SIGTIL
            End If
Hopp:
            ' Analysis mode never loops: the first evaluation decides the status.
            If bAnalys Then
                If bCont Then
                    Return enumEc240StatusCode.grundtrycketoverskrids
                Else
                    Return enumEc240StatusCode.ok
                End If
            Else
                If bCont Then
                    ' Y grows first in 0.05 steps. X is then reset from the ratio, rounded to
                    ' 0.01, and raised one step: with LBKVOT = 1 and LY = 1.35 this gives
                    ' LX = 1.35, then 1.4.
                    If LYMAX - LY > dLYLX Then
                        LY = Math.Min(LY + dLYLX, LYMAX)
                        LX = Math.Round(LBKVOT * LY, 2)
                        LX = Math.Min(LX + dLYLX, LXMAX)
                    ElseIf LXMAX - LX > dLYLX Then
                        LX = Math.Min(LX + dLYLX, LXMAX)
                    Else
                        ' Both dimensions are at their maxima: the loop ends, the function returns
                        ' ok, and the last pass's values stay in the ByRef outputs, where UT403
                        ' later flags them.
                        bCont = False
                    End If
                End If
            End If
        Loop
        Return enumEc240StatusCode.ok
    End Function

    '---------------------------------------------------PTOTAL------------------------------------------------------

    ''--SUBPTOTAL--'
    Public Sub PTOTAL(ByRef YMARK As Single, ByRef NDIM As Single, ByRef HDIM As Single, ByRef LY As Single,
                      ByRef LX As Single, ByRef H1 As Single, ByRef H2 As Single, ByRef H3 As Single,
                      ByRef BX As Single, ByRef BY As Single, ByRef PTOT As Single, ByRef ALPHA As Single)

        ' Total vertical load: applied load, slab LY·LX·H1 and pedestal BX·BY·H2 in concrete, plus
        ' soil over the slab outside the pedestal footprint with depth H3 − H1 floored at 0. E.g.
        ' N = 0.4, 1.5 x 1.5 plan, H1 = 0.3, pedestal 0.4 x 0.4 x 0.5, H3 = 1.0, soil weight
        ' 0.018: 0.4 + 0.0162 + 0.00192 + 2.09·0.7·0.018 ≈ 0.444.
        PTOT = NDIM + LY * LX * H1 * YBTG + BX * BY * H2 * YBTG + (LY * LX - BX * BY) * Math.Max(H3 - H1, 0) * YMARK
        ' ALPHA is the horizontal force over the total vertical load, returned through ByRef.
        ALPHA = HDIM / PTOT
    End Sub

    ''' <summary>
    ''' Downward pressure from slab and overlying soil per unit plan area; CalcMEdVEd subtracts it
    ''' so only the net upward pressure loads the cantilever. H2 is accepted but is not part of the
    ''' sum.
    ''' </summary>
    Public Function qegentyngd(ByRef YMARK As Single, ByRef H1 As Single, ByRef H2 As Single, ByRef H3 As Single) As Single
        Return H1 * YBTG + Math.Max(H3 - H1, 0) * YMARK
    End Function
    ''--SUBMPDR--'
    Public Function MPDR(ByRef MDIM As Single, ByRef HDIM As Single, ByRef H1 As Single, ByRef H2 As Single) As Single
        ' Overturning moment at the footing base: the applied moment plus the horizontal force
        ' times the height H1 + H2 from the base to the pedestal top.
        Return MDIM + HDIM * (H1 + H2)
    End Function

    '---------------------------------------------------MMOTH------------------------------------------------------
    Public Function MMOTH(ByRef fd As Single, ByRef PTOT As Single, ByRef LY As Single, ByRef LX As Single, ByRef LE As Single) As Single
        'set default values
        Dim lebetzw As Single
        ' Finds the width LE of a strip compressed at stress fd that carries PTOT, by averaging
        ' the previous estimate with PTOT/(LY·fd) until they agree within TOL or after 21 passes.
        ' The result PTOT·(LX − LE)/2 is the moment of PTOT about that strip's centre at the
        ' footing edge. E.g. PTOT = 0.3, LY = 1, fd = 0.3, LX = 2: LE settles at 1.0, giving 0.15.
        Dim TOL As Single = 0.001
        'inititate variables
        LE = LX
        lebetzw = 0
        Dim niter As Integer = 0
        'iterate until result achieved:
        Do
            niter += 1
            ' On the first pass lebetzw is still 0, so LE halves to LX/2; afterwards each pass
            ' halves the gap to PTOT/(LY·fd).
            LE = (LE + lebetzw) / 2
            lebetzw = PTOT / (LY * fd)
        Loop Until (Math.Abs(LE - lebetzw) < TOL) Or niter > 20
        'end of calculations
        Return PTOT * (LX - LE) / 2
    End Function

    '--------------------------------------------------TRYCK------------------------------------------------
    Public Sub TRYCK(ByRef MDIM As Single, ByRef HDIM As Single, ByRef PTOT As Single, ByRef LY As Single, ByRef LX As Single,
                     ByRef H1 As Single, ByRef H2 As Single, ByRef SIGAKT As Single, ByRef LE As Single)

        ' Effective width of a pressure block centred on the load resultant: twice the distance
        ' from the resultant to the plan edge, with e = base moment / PTOT, floored at 0.01 so the
        ' stress stays finite. E.g. LX = 2, base moment 0.1, PTOT = 0.5: e = 0.2, LE = 1.6, and
        ' with LY = 1, SIGAKT = 0.3125.
        LE = Math.Max(2 * (LX / 2 - (MDIM + (H1 + H2) * HDIM) / PTOT), 0.01)
        SIGAKT = PTOT / (LY * LE)
    End Sub

#End Region

#Region " Berbek 6.5 "
    ''' <summary>
    ''' Runs the whole footing design. hslab and H2 are calc's slab and pedestal heights passed
    ''' ByRef, so a thickened slab and the grown plan LY, LX are written back to the class fields.
    ''' The outer loop repeats the full sequence after any ultimate check fails; LY and LX are not
    ''' reset between passes, so a plan grown earlier is kept.
    ''' </summary>
    Public Function BERBBK40(ByRef Ymark As Single, ByRef fd As Single, ByRef bSkiva As Boolean, ByRef bAnalysGeom As Boolean,
                             ByRef NLAST As Integer, ByRef NRIKT As Integer, ByRef hslab As Single, ByRef H2 As Single,
                             ByRef H3 As Single, ByRef BX As Single, ByRef BY As Single, ByRef LBKVOT As Single, ByRef LYMAX As Single,
                             ByRef LXMAX As Single, ByRef LY As Single, ByRef LX As Single) _
                             As enumEc240StatusCode

        Dim i As Integer
        Dim liLastMax As Integer
        Dim qNetto As Single
        Dim LastTyp As Integer
        Dim PLx As Single 'Ex kN/m
        Dim QPL As Single
        Dim MxSd As Single
        Dim MySd As Single
        Dim bbreakLoop As Boolean
        Dim ArmArea As Single
        Dim li(3) As Integer
        Dim VEd As Single
        Dim MEd As Single
        Dim VRdc As Single
        Dim ArmNumber(1) As Single
        Dim qsMax As Single
        Dim LE As Single
        Dim SIGAKT As Single
        Dim SIGTIL As Single
        Dim STJFKT As Single
        Dim eStatus As enumEc240StatusCode
        Dim raax As Single
        Dim raay As Single
        Dim lberfX As Single
        Dim lbtillgX As Single
        Dim lberfY As Single
        Dim lbtillgY As Single

        ' x is always checked; y only for a column footing (NRIKT = 2), since a wall footing is
        ' designed as a unit strip in one direction.
        Dim eKontrollRiktning As New List(Of enumRiktning)
        eKontrollRiktning.Add(enumRiktning.xriktning)
        If NRIKT = 2 Then
            eKontrollRiktning.Add(enumRiktning.yriktning)
        End If

        ' Analysis mode checks the maximum plan as given; design mode starts from the pedestal
        ' footprint and lets DIMSUL grow it.
        If bAnalysGeom Then
            LY = LYMAX
            LX = LXMAX
        Else
            LY = BY
            LX = BX
        End If

        bbreakLoop = True
        Dim bContinue As Boolean = True
        Do While bbreakLoop
            ' bContinue is True only on the first pass; any later pass means a ULS check failed on
            ' the previous pass.
            If bContinue Then
                bContinue = False
            Else
                If bAnalysGeom Then
                    Return enumEc240StatusCode.geometrifel
                Else
                    ' Thickening the slab by 0.05 while lowering H2 by the same amount keeps the
                    ' total height H1 + H2 unchanged; both rebar objects are given the new
                    ' thickness.
                    hslab += 0.05
                    Asx.Init(hslab)
                    Asy.Init(hslab)
                    H2 -= 0.05
                End If
            End If

            ' qsMax collects the largest net pressure of this pass for the anchorage check after
            ' the loop.
            qsMax = 0
            ' Only an ultimate load case can ask for another pass; with none, one pass ends it.
            bbreakLoop = False

            ArmNumber(0) = 0
            ArmNumber(1) = 0
            liLastMax = NLAST
            ' LXsparad and LYsparad hold the plan at the start of a sweep, so growth caused by any
            ' case is detected at its end.
            Dim LXsparad As Single = LX, LYsparad As Single = LY
            i = 1
            Do While i <= liLastMax
                basSynolorApp.Loads(i, LastTyp, PLx, MxSd, MySd, "LOAD")

                ' The argument order maps MySd to the horizontal force, MxSd to the moment and PLx
                ' to the vertical load; a moment counts only above 1e-6 in absolute value.
                eStatus = DIMSUL(ULS(LastTyp), bAnalysGeom, Math.Abs(MxSd) > 0.000001 Or Math.Abs(MySd) > 0.000001, Ymark, fd, MySd, MxSd, PLx,
                                                        LBKVOT, LYMAX, LXMAX, BX, BY, hslab, H2, H3, LY, LX, QPL, LE, SIGAKT, SIGTIL, STJFKT)
                If eStatus <> enumEc240StatusCode.ok Then
                    Return eStatus
                End If
                ' Stores pressure, allowed pressure, stability factor, total load and effective
                ' width per case; the ULS and SLS sweeps and UT403 read them back in this order.
                basSynolorApp.SigmaGround(i, SIGAKT, SIGTIL, STJFKT, QPL, LE, "SAVE")
                i += 1
                ' When a later case enlarged the plan, every case is taken again on the final plan.
                If i > liLastMax And (LX <> LXsparad Or LY <> LYsparad) Then
                    LXsparad = LX : LYsparad = LY : i = 1
                End If
            Loop

            ' Second sweep: ultimate cases only, using the results stored for the final plan.
            i = 1
            Do While i <= liLastMax
                basSynolorApp.Loads(i, LastTyp, PLx, MxSd, MySd, "LOAD")

                If ULS(LastTyp) Then
                    basSynolorApp.SigmaGround(i, SIGAKT, SIGTIL, STJFKT, QPL, LE, "LOAD")
                    ' Per direction: bending steel, then one-way shear. Either failure records the
                    ' case in li(3) and leaves bbreakLoop True, which ends this sweep and starts
                    ' another outer pass with a thicker slab.
                    For Each k As Integer In eKontrollRiktning
                        With DimConcreteULS
                            ' The ULS checker's bottom bars are switched to this direction's rebar
                            ' before its shear design runs.
                            .AsBottom = If(k = enumRiktning.xriktning, Asx, Asy)
                            If k = enumRiktning.xriktning Then
                                CalcMEdVEd(k, Ymark, QPL, PLx, MxSd, MySd, LY, LX, hslab, H2, H3, BX, BY, Asx.d, LE, qNetto, VEd, MEd)
                                bbreakLoop = Not .CalcAsSlab(MEd, 1, Asx)
                                ArmArea = Asx.Area
                            Else
                                CalcMEdVEd(k, Ymark, QPL, PLx, MxSd, MySd, LY, LX, hslab, H2, H3, BX, BY, Asy.d, LE, qNetto, VEd, MEd)
                                bbreakLoop = Not .CalcAsSlab(MEd, 1, Asy)
                                ArmArea = Asy.Area
                            End If
                            qsMax = Math.Max(qsMax, qNetto)
                            If bbreakLoop Then
                                li(3) = i
                                Exit For
                            End If
                            ' ArmNumber(k) keeps the largest bar area over all cases and li(k) the
                            ' case that produced it.
                            ArmNumber(k) = MAXI(i, ArmNumber(k), ArmArea, li(k))
                            Dim sStatusKod As enumAsvFmStatusCode
                            With DimConcreteULS
                                ' One-way shear on a 1 m strip of depth hslab, with the fixed
                                ' arguments passed as they stand; the case fails when VRdc, the
                                ' capacity without shear steel, is below VEd or the status is LTB.
                                sStatusKod = .ShearDesign(0, 0, VEd, hslab, 1, -hslab / 2, 90, 32)
                                ArmArea = 0
                                VRdc = .ShearData.Vrdc
                            End With
                            bbreakLoop = VRdc < VEd Or sStatusKod = enumAsvFmStatusCode.LTB
                            If bbreakLoop Then
                                li(3) = i
                                Exit For
                            End If
                            ArmNumber(k) = MAXI(i, ArmNumber(k), ArmArea, li(k))
                        End With

                    Next
                    If bbreakLoop Then
                        Exit Do
                    End If
                    ' Punching is checked only for a column footing that is not a skiva. raax and
                    ' raay are bar area over effective depth; Punching may change them through
                    ' ByRef, and their products with d are folded back into the maximum areas.
                    If Not bSkiva And NRIKT = 2 Then
                        raax = ArmNumber(0) / Asx.d
                        raay = ArmNumber(1) / Asy.d
                        ' The moment combines MxSd with MySd times the height hslab + H2, as in
                        ' MPDR; a True result means the punching resistance is exceeded.
                        bbreakLoop = Punching(PLx, MxSd + MySd * (hslab + H2), 0, qNetto, BX, BY, Asx, Asy, raax, raay)
                        If bbreakLoop Then
                            li(3) = i
                            Exit Do
                        End If
                        ArmNumber(0) = MAXI(i, ArmNumber(0), raax * Asx.d, li(0))
                        ArmNumber(1) = MAXI(i, ArmNumber(1), raay * Asy.d, li(1))
                    End If
                End If

                i += 1
            Loop
        Loop

        ' Anchorage uses the largest bar area and the largest net pressure from the final pass,
        ' over the cantilever length (LX − BX)/2.
        Avkortning(Asx, ArmNumber(0), hslab, (LX - BX) / 2, qsMax, lberfX, lbtillgX)
        If NRIKT = 2 Then
            Avkortning(Asy, ArmNumber(1), hslab, (LY - BY) / 2, qsMax, lberfY, lbtillgY)
        End If

        ' li and the required and available anchorage lengths are stored for UT404; the y lengths
        ' stay 0 for a wall footing.
        basSynolorApp.ResultFile(li, lberfX, lbtillgX, lberfY, lbtillgY, "SAVE")


        ' Serviceability sweep: every non-ultimate case is checked for crack width per direction,
        ' using the total load stored by the first sweep.
        i = 1
        While i <= NLAST
            basSynolorApp.Loads(i, LastTyp, PLx, MxSd, MySd, "LOAD")
            If Not ULS(LastTyp) Then

                basSynolorApp.SigmaGround(i, SIGAKT, SIGTIL, STJFKT, QPL, LE, "LOAD")
                For Each k As Integer In eKontrollRiktning
                        If k = enumRiktning.xriktning Then
                            CalcMEdVEd(k, Ymark, QPL, PLx, MxSd, MySd, LY, LX, hslab, H2, H3, BX, BY, Asx.d, LE, qNetto, VEd, MEd)
                        Else
                            CalcMEdVEd(k, Ymark, QPL, PLx, MxSd, MySd, LY, LX, hslab, H2, H3, BX, BY, Asy.d, LE, qNetto, VEd, MEd)
                        End If
                        With DimConcreteSLS
                            .AsBottom = If(k = enumRiktning.xriktning, Asx, Asy)
                            ' CrackWidth may raise the bar area; its results are stored with the
                            ' direction index k for UT404.
                            .CrackWidth(0, MEd, hslab, -hslab / 2)
                            basSynolorApp.CrackResult(k, MEd, .StdII.Mdcracked, .kt, .srm, .StdII.Sigmastedge, .wk(), "SAVE")
                            ' The area after the crack check can only raise the stored maximum.
                            ArmNumber(k) = Math.Max(.AsBottom.Area, ArmNumber(k))
                        End With

                Next
            End If
            i += 1
        End While

        'End of calculations 1600
        Asx.Area = ArmNumber(0)
        ' Asx and Asy leave with the largest areas found over the ULS, punching and crack checks,
        ' which UT404 prints.
        Asy.Area = ArmNumber(1)
        Return enumEc240StatusCode.ok
    End Function

  ''' <summary>
  ''' Load type 2 is an ultimate combination; UT403 labels type 1 Bruksgräns and type 2 Brottgräns.
  ''' </summary>
  Private Function ULS(LKBTYP As Integer) As Boolean
        Return LKBTYP = 2
    End Function

    ''' <summary>
    ''' Design shear and moment per metre width at the pedestal face for one direction, from the net
    ''' upward pressure.
    ''' </summary>
    Sub CalcMEdVEd(ByRef eRiktning As enumRiktning, ByVal YMARK As Single, ByVal PTOT As Single, ByVal NDIM As Single, ByVal MDIM As Single,
                   ByVal HDIM As Single, ByVal LY As Single, ByVal LX As Single, ByVal H1 As Single, ByVal H2 As Single, ByVal H3 As Single,
                   ByVal BX As Single, ByVal BY As Single, ByVal D As Single, ByVal LE As Single, ByRef qnetto As Single,
                   ByRef VEd As Single, ByRef MEd As Single)
        Dim qexen As Single
        ' Eccentricity of the resultant: base moment over total load.
        qexen = MPDR(MDIM, HDIM, H1, H2) / PTOT
        Dim LA As Single
        ' LA is the effective width of the uniform pressure block, as in TRYCK but without the
        ' 0.01 floor.
        LA = (LX / 2 - qexen) * 2
        ' E.g. PTOT = 0.5, e = 0.2, LX = 2, LY = 1 gives LA = 1.6 and a gross 0.3125; with H1 =
        ' 0.3, H3 = 1.0 and soil weight 0.018 the self weight is 0.0198, so qnetto ≈ 0.293.
        qnetto = PTOT / (LA * LY) - qegentyngd(YMARK, H1, H2, H3)
        If eRiktning = enumRiktning.xriktning Then
            ' When the block reaches past the cantilever c = (LX − BX)/2, the whole cantilever is
            ' loaded: shear is taken at distance D from the face and the moment is qnetto·c²/2.
            ' E.g. c = 0.8, qnetto = 0.293: MEd ≈ 0.094.
            If LA > LX / 2 - BX / 2 Then
                VEd = qnetto * (LX / 2 - BX / 2 - D)
                MEd = qnetto * (LX / 2 - BX / 2) ^ 2 / 2
            Else
                ' Otherwise only the outer LA of the cantilever is loaded; its resultant sits LA/2
                ' from the edge, so its arm to the face is c − LA/2.
                VEd = qnetto * LA
                MEd = qnetto * LA * (LX / 2 - BX / 2 - LA / 2)
            End If
        Else
            ' The y direction has no eccentricity term and uses the full cantilever (LY − BY)/2.
            VEd = qnetto * (LY / 2 - BY / 2 - D)
            MEd = qnetto * (LY / 2 - BY / 2) ^ 2 / 2
        End If
    End Sub
#End Region

#Region " Punching "
    ''' <summary>
    ''' Runs the punching design for the column through PunchingULS and returns True when the design
    ''' resistance VRd is below the acting vEd; the string and zero arguments are fixed inputs
    ''' passed as they stand.
    ''' </summary>
    Function Punching(ByVal fVEd As Single, ByVal MEdx As Single, ByVal MEdy As Single, ByVal q As Single, ByVal bx As Single, by As Single, ByRef asx As clsRebar, ByRef asy As clsRebar,
                      ByRef raax As Single, ByRef raay As Single) As Boolean
        Dim DVbn As Single = 90
        Dim MiljoKod As String = "R"
        Dim PlattStolp As String = "I"
        Dim PartialFactor As String = "X"

        Dim GFYK As Single = 0
        Dim GFYWD As Single = 0
        Dim GFYD As Single = 0
        Dim fvRdc As Single
        Dim VRd0 As Single
        Dim vRdmax As Single
        Dim uout As Single
        Dim zRed_x As Single
        Dim zRed_y As Single
        Dim k As Single
        Dim vEd As Single
        Dim eRaad As Single
        Dim MEd As Single
        Dim VRd As Single

        PunchingULS.Dim_Gen(DVbn, fVEd, MEdx, MEdy, q, MiljoKod, PlattStolp, PartialFactor, bx, by, GFYK, GFYWD, GFYD,
                             asx.d, asy.d, raax, raay, fvRdc, VRd0, vRdmax, uout, zRed_x, zRed_y, k, vEd, VRd, eRaad, MEd)

        Punching = VRd < vEd
    End Function
#End Region

#Region " Avkortning "
    ''' <summary>
    ''' Anchorage over cantilever length A: lberf is the length needed to develop fyd, lbtillg the
    ''' length the cantilever provides.
    ''' </summary>
    Sub Avkortning(ByRef Rebar As clsRebar, ByVal ArmArea As Single, ByVal H As Single, ByVal A As Single, ByRef QS As Single,
                   ByRef lberf As Single, ByRef lbtillg As Single)

        lberf = Rebar.lb(Rebar.fyd)
        Dim Mrsd As Single
        ' The is a distance from the edge set by the concrete tensile strength, a thickness factor
        ' and the net pressure QS; a larger QS gives a shorter distance.
        Dim The As Single = H * Math.Sqrt(DimConcreteSLS.Concrete.fctd * DimConcreteSLS.k(H) / 2 / (3 * QS))
        If The < A Then
            ' QS·The·(A − The/2) is a moment from the pressure over a strip of width The; divided
            ' by the lever arm 0.9·d it becomes a force and by ArmArea a steel stress. The
            ' available length then scales The less the side cover by fyd over that stress, capped
            ' at A.
            Mrsd = QS / (0.9 * Rebar.d) * The * (A - The / 2) / ArmArea
            lbtillg = Math.Min(Rebar.fyd / Mrsd * (The - Rebar.cm.side), A)
        Else
            ' When The reaches past the cantilever, the whole cantilever length counts as
            ' available.
            lbtillg = A
        End If
    End Sub
#End Region

#Region "Hjälprutiner"
    ''' <summary>
    ''' Returns the larger value and sets IMAXI to LASTNR only when TAL2 is strictly larger, so a
    ''' tie keeps the earlier case. E.g. TAL1 = 5, TAL2 = 7, LASTNR = 3 gives 7 and IMAXI = 3; TAL2
    ''' = 5 leaves IMAXI unchanged.
    ''' </summary>
    Public Function MAXI(ByRef LASTNR As Integer, ByRef TAL1 As Single, ByRef TAL2 As Single, ByRef IMAXI As Integer) As Single

        If TAL1 < TAL2 Then
            IMAXI = LASTNR
        End If
        Return Math.Max(TAL1, TAL2)
    End Function
#End Region
    'Initialize
    '------------------------------------------------------------------------------------------------------------
    Sub Initialize()

        ' Sets which edge each environment object describes and the bottom cover to 0.05 before
        ' the first calculation.
        OkMiljo.Kant = enumKant.eOk
        UkMiljo.Kant = enumKant.eUk
        BetongMaterial.CmUk.num = 0.05

        ' Test writes two sample load entries, so calc has load cases to design for.
        Test()
        calc()
    End Sub
    '------------------------------------------------------------------------------------------------------------
    Function Modifierad() As Boolean

        ' The modification flag is read before calc, then the current input values are pushed to
        ' the components.
        Modifierad = BetongMaterial.Modifierad
        calc()

        SetIndataParam()

    End Function
    '------------------------------------------------------------------------------------------------------------
    Sub SetIndataParam()


        ' Forwards to each input component in a fixed order; GetIndataParam below mirrors it over
        ' the same components in the same order.
        BetongMaterial.SetIndataParam()
        OkMiljo.SetIndataParam()
        UkMiljo.SetIndataParam()

        Plint.SetIndataParam()
        Krafter.SetIndataParam()
        Parametrar.SetIndataParam()

    End Sub
    '------------------------------------------------------------------------------------------------------------
    Sub GetIndataParam()


        BetongMaterial.GetIndataParam()
        OkMiljo.GetIndataParam()
        UkMiljo.GetIndataParam()

        Plint.GetIndataParam()
        Krafter.GetIndataParam()
        Parametrar.GetIndataParam()

    End Sub
    '------------------------------------------------------------------------------------------------------------
    Function calc() As Boolean
        ' Geometry, soil values and load count are copied into fields, which BERBBK40 then
        ' modifies through ByRef.
        lNlast = basSynolorApp.synolorApp.Construction.Krafter.Antal
        fH1 = basSynolorApp.synolorApp.Construction.Plint.Hplatta.num
        fH2 = basSynolorApp.synolorApp.Construction.Plint.Hplint.num
        fH3 = basSynolorApp.synolorApp.Construction.Plint.Hmark.num
        fbx = basSynolorApp.synolorApp.Construction.Plint.Bx.num
        fby = basSynolorApp.synolorApp.Construction.Plint.By.num


        fLxmax = basSynolorApp.synolorApp.Construction.Plint.Lx.num
        fLymax = basSynolorApp.synolorApp.Construction.Plint.Ly.num
        fLxLyKvot = basSynolorApp.synolorApp.Construction.Plint.LxLyKvot.num

        ' Soil weight and design ground pressure are divided by 1000; UT405 multiplies by 1000
        ' again when printing.
        fYmark = basSynolorApp.synolorApp.Construction.Plint.Ymark.num / 1000
        fd = basSynolorApp.synolorApp.Construction.Plint.fd.num / 1000

        ' The section is a 1 m wide strip of the slab thickness, as the slab checks work per
        ' metre.
        Section.h.num = fH1
        Section.bw.num = 1

        Section.Typ = enumTvarSnittsTyper.ePlatta

        With BetongMaterial
            ' Both directions are initialised from the same bottom bar type, cover, secondary bar
            ' diameter and aggregate size.
            Asx.Init(enumSectionSide.eBottom, fH1, .ArmeringUk.diam.num, .CmUk.num, .ArmeringByg.diam.num, .Dmax.num)
            Asx.Desc = .ArmeringUk.Lista.text
            Asx.eSectionTension = enumSectionTensionSide.eBottom
            Asy.Init(enumSectionSide.eBottom, fH1, .ArmeringUk.diam.num, .CmUk.num, .ArmeringByg.diam.num, .Dmax.num)
            Asy.Desc = .ArmeringUk.Lista.text
            Asy.eSectionTension = enumSectionTensionSide.eBottom
        End With

        ' The same Asx, Asy, Stirrup, Section and concrete are handed to the ULS, punching and SLS
        ' checkers; BERBBK40 later reassigns AsBottom per direction.
        With DimConcreteULS
            .AsTop = Asx
            .AsBottom = Asy
            .Stirrup = Stirrup
            .Section = Section
            .Section.GenSection()
            .Concrete = BetongMaterial.Betong
        End With


        With PunchingULS
            .Concrete = BetongMaterial.Betong
            .Asx = Asx
            .Asy = Asy
            .Stirrup = Stirrup
        End With
        With DimConcreteSLS
            .AsTop = Asx
            .AsBottom = Asy
            .Section = Section
            .Section.GenSection()
            .Concrete = BetongMaterial.Betong
            .kt = Parametrar.kt.num
            .fiEff = Parametrar.FIeff.num
            .wkmaxtop = Parametrar.wkmaxOk.num
            .wkmaxbottom = Parametrar.wkmaxUk.num
            .Zeta = Parametrar.ZetaUk.num
        End With


        ' A non-elongated footing is a column footing checked in two directions; otherwise it is a
        ' wall footing.
        bplint = Not basSynolorApp.synolorApp.Construction.Plint.LangStrackt.Value
        bAnalysGeom = basSynolorApp.synolorApp.Construction.Plint.Analys.Value
        bSkiva = basSynolorApp.synolorApp.Construction.Plint.Skiva.Value

        If bplint Then
            NRIKT = 2
            ' A ratio below 0.5 is replaced by 1, so DIMSUL grows a square plan.
            If fLxLyKvot < 0.5 Then
                fLxLyKvot = 1
            End If
            ' The pedestal is kept at least 0.01 smaller than the maximum plan so both cantilevers
            ' stay positive.
            fbx = Math.Min(fbx, fLxmax - 0.01)
            fby = Math.Min(fby, fLymax - 0.01)
        Else
            ' A wall footing is a 1 m long strip: the plan length and pedestal length are fixed at
            ' 1 and only x is designed.
            fLymax = 1
            fby = 1
            NRIKT = 1
        End If
        
        If lNlast > 0 Then
            ' fH1, fH2, LY and LX come back with the thickened slab and grown plan, which report
            ' prints.
            Dim retQ As enumEc240StatusCode = BERBBK40(fYmark, fd, bSkiva, bAnalysGeom, lNlast, NRIKT, fH1, fH2, fH3, fbx, fby, fLxLyKvot, fLymax, fLxmax, LY, LX)
            ' tvarkraft and grundtrycketoverskrids show no message, and calc returns False.
            Select Case retQ
                Case enumEc240StatusCode.ok
                    calc = True
                Case enumEc240StatusCode.ostabil
                    MsgBox("Plattan lyfter öka dimensionerna", vbInformation)
                Case enumEc240StatusCode.geometrifel
                    MsgBox("Sulan är för tunn öka tjockleken", vbInformation)
            End Select
        Else
            MsgBox("Det saknas snittkrafter", vbInformation)
        End If
        Return calc

    End Function
    Sub report()
        ' Prints the state left by the last calc, using the same fields.
        Call UT401(fYmark, fd, bplint, bSkiva, lNlast, NRIKT, fH1, fH2, fH3, fbx, fby, LY, LX)
    End Sub
    'Test
    '------------------------------------------------------------------------------------------------------------
    Private Sub Test()

        ' Two sample load entries, with stage indexes 0 and 1, are saved and the count set to 2.
        Krafter.Spzd.num = 1050
        Krafter.LastkombStadie.Index = 0
        Krafter.Save(0)
        Krafter.Spzd.num = 1150
        Krafter.LastkombStadie.Index = 1
        Krafter.Save(1)
        Krafter.Antal = 2

    End Sub
#Region " Dokumentation "

    ''' <summary>
    ''' Writes the report: a heading by footing type, geometry, loads with ground pressure,
    ''' material, parameters, reinforcement and crack results, and a warning when one applies.
    ''' </summary>
    Public Sub UT401(ByRef Ymark As Single, ByRef fd As Single, ByRef bPlint As Boolean, ByRef bSkiva As Boolean, ByRef NLAST As Integer, ByRef NRIKT As Integer,
                     ByRef H1 As Single, ByRef H2 As Single, ByRef H3 As Single, ByRef BX As Single, ByRef BY As Single, ByRef LY As Single, ByRef LX As Single)
        Dim IFEL As Integer
        Dim UTNR(3) As String

        UTNR(0) = "Grundplatta under mur variant platta.........................@"
        UTNR(1) = "Grundplatta under mur variant skiva..........................@"
        UTNR(2) = "Grundplatta under pelare variant platta......................@"
        UTNR(3) = "Grundplatta under pelare variant skiva......................."
        ' bPlint chooses column or wall and bSkiva the plate or skiva variant, giving four
        ' headings.
        If bPlint Then
            If bSkiva Then
                basSynolorApp.synolorApp.Doc.AddRub(UTNR(3))
            Else
                basSynolorApp.synolorApp.Doc.AddRub(UTNR(2))
            End If
        Else
            If bSkiva Then
                basSynolorApp.synolorApp.Doc.AddRub(UTNR(1))
            Else
                basSynolorApp.synolorApp.Doc.AddRub(UTNR(0))
            End If
        End If

        UT402(H1, H2, H3, LX, LY, BX, BY)
        UT403(NLAST, IFEL)

        With basSynolorApp.synolorApp.Construction
            .BetongMaterial.UtMaterial(.DimConcreteULS.AsTop, .DimConcreteULS.AsBottom, Nothing)
        End With
        With DimConcreteSLS
            UT405(.kt, .Zeta, .fiEff, .wkmaxbottom, Ymark, fd)
        End With
        UT404(NRIKT)

        ' IFEL is taken from basSynolorApp.IFEL40 here, replacing the value UT403 set; 1 or 2
        ' selects the warning in CFEL40.
        IFEL = basSynolorApp.IFEL40(NLAST)
        If IFEL <> 0 Then
            Call CFEL40(IFEL)
        End If

    End Sub
    '------------------------------------------------------------------------------------------------------------
    Public Sub UT402(ByRef H1 As Single, ByRef H2 As Single, ByRef H3 As Single, ByRef LX As Single, ByRef LY As Single, ByRef BX As Single, ByRef BY As Single)

        ' teckn(0) to teckn(7) draw the sketch; teckn(8) and teckn(9) head the dimension row.
        Dim teckn(9) As String
        Dim i As Integer

        teckn(0) = "   +-----------------+ /               +---+            /      "
        teckn(1) = "   |     / bx /      | |     ----------|   |----------  |   /  "
        teckn(2) = "   |     +----+ /    | |     ##########|   |##########  h2  |  "
        teckn(3) = "   |     |    | by   | ly              |   |            |   h3 "
        teckn(4) = "   |     +----+ /    | |     +---------+   +----------+ /   |  "
        teckn(5) = "   |                 | |     |                        | h1  |  "
        teckn(6) = "   +-----------------+ /     +------------------------+ /   /  "
        teckn(7) = "   /-------lx--------/                                         "
        teckn(8) = "Mått på ovanstående beteckningar ( m )........................@"

        teckn(9) = "  h1      h2      h3      lx      ly      bx      by    "

        basSynolorApp.synolorApp.Doc.AddRows(2)
        basSynolorApp.synolorApp.Doc.AddText(teckn(0))
        For i = 1 To 7
            basSynolorApp.synolorApp.Doc.AddText(teckn(i))
        Next i

        basSynolorApp.synolorApp.Doc.AddRows(2)
        basSynolorApp.synolorApp.Doc.AddText(teckn(8))
        basSynolorApp.synolorApp.Doc.AddRows(1)
        basSynolorApp.synolorApp.Doc.AddText(teckn(9))

        ' One row of the seven dimensions in metres, two decimals each.
        basSynolorApp.synolorApp.Doc.AddWrite(New String() {"F5.2", "F8.2", "F8.2", "F8.2", "F8.2", "F8.2", "F8.2"}, New Object() {H1, H2, H3, LX, LY, BX, BY})

    End Sub

    '------------------------------------------------------------------------------------------------------------
    Public Sub UT403(ByRef NLAST As Integer, ByRef IFEL As Integer) 'BERBBK 6.5

        Dim i As Integer
        Dim PxSd As Single, MxSd As Single, MySd As Single
        Dim NBUD As Integer
        Dim fE As Single, fR As Single, fSigma1 As Single
        Dim SigmaUk2 As Single, fDraga As Single
        Dim C As String

        Dim teckn(3) As String
        Dim topp(1) As String

        teckn(0) = "Lastkombinationer, markpåkänning och stjälpsäkerhet...........@"
        teckn(1) = "               Lasteffekt............. Sigma........           "
        teckn(2) = "Lastkombination  PzEd    PxEd    MyEd    E      R    Sfakt    "
        teckn(3) = "nr stadie.....    kN      kN     kNm    MPa    MPa   >1.0     "

        topp(0) = "Bruksgräns"
        topp(1) = "Brottgräns"

        ' IFEL ends with the flag of the last case that fails; a later flagged case overwrites an
        ' earlier one.
        IFEL = 0
        basSynolorApp.synolorApp.Doc.BeginTable(5)
        For i = 1 To NLAST

            If basSynolorApp.synolorApp.Doc.PrintHeading(1) Then
                basSynolorApp.synolorApp.Doc.AddRows(2)
                basSynolorApp.synolorApp.Doc.AddText(teckn(0))
                basSynolorApp.synolorApp.Doc.AddRows(1)
                basSynolorApp.synolorApp.Doc.AddText(teckn(1))
                basSynolorApp.synolorApp.Doc.AddText(teckn(2))
                basSynolorApp.synolorApp.Doc.AddText(teckn(3))
            End If

            basSynolorApp.Loads(i, NBUD, PxSd, MxSd, MySd, "LOAD")
            ' Reads back what BERBBK40 saved: fE the pressure, fR the allowed pressure, fDraga the
            ' stability factor.
            basSynolorApp.SigmaGround(i, fE, fR, fDraga, fSigma1, SigmaUk2, "LOAD")

            ' Pressure above the allowed value is flagged first; a low stability factor is flagged
            ' only when the case has a moment.
            If fE > fR Then
                C = "OBS >fd"
                IFEL = 1
            ElseIf (Math.Abs(MySd) > 0 Or Math.Abs(MxSd) > 0) And fDraga < 1.0 Then
                C = "OBS <1.0"
                IFEL = 2
            Else
                C = " "
            End If

            ' Forces and moments are multiplied by 1000 for the kN and kNm columns; topp(NBUD − 1)
            ' expects type 1 or 2.
            basSynolorApp.synolorApp.Doc.AddWrite(New String() {"I2", "1X", "A", "F8.1", "F8.1", "F8.1", "F7.3", "F7.3", "F5.2", "2X", "A"},
                                           New Object() {i, topp(NBUD - 1), PxSd * 1000.0, MySd * 1000.0, MxSd * 1000.0, fE, fR, fDraga, C})
        Next i
        basSynolorApp.synolorApp.Doc.EndTable()

    End Sub

    '------------------------------------------------------------------------------------------------------------
    Public Sub UT404(ByRef NRIKT As Integer)
        ' ArmNumber and Arminskar receive the required and available anchorage lengths from
        ' ResultFile, not areas.
        Dim li(3) As Integer
        Dim ArmNumber(1) As Single
        Dim Arminskar(1) As Single
        Dim MsrdUk(1) As Single
        Dim WKUK As Single
        Dim Mdcrack As Single
        Dim ktUk As Single
        Dim srm As Single


        Dim SIGUK As Single
        Dim teckn(7) As String
        Dim txt(1) As String

        '                 12345678901 123456789012345 123456789012345 123456 
        teckn(0) = "Geometri mått i ( m )........................................@"
        teckn(1) = "   ly        lx         Tjocklek                             "
        teckn(2) = "Armeringsmängder och kontroll förankringslängder ............@"
        teckn(3) = "Riktning     d       as        s       lb erf    lb till      "
        teckn(4) = "             mm     mm2/m      mm        mm        mm         "
        teckn(5) = "Sprickkontroll...............................................@"
        teckn(6) = "Riktning         MEd      Msr    kt    Srm  Sigma,st    wk "
        teckn(7) = "                 kNm      kNm          mm      MPa      mm"

        '                 01234567890123456789012
        txt(0) = "x-led"
        txt(1) = "y-led"

        basSynolorApp.ResultFile(li, ArmNumber(0), Arminskar(0), ArmNumber(1), Arminskar(1), "LOAD")


        basSynolorApp.synolorApp.Doc.BeginTable(5)
        basSynolorApp.synolorApp.Doc.AddRows(2)
        basSynolorApp.synolorApp.Doc.AddText(teckn(2))
        '--------------RESULT ---------------------------------------

        basSynolorApp.synolorApp.Doc.AddRows(1)
        basSynolorApp.synolorApp.Doc.AddText(teckn(3))
        basSynolorApp.synolorApp.Doc.AddText(teckn(4))

        ' Depth and anchorage lengths print in mm, area × 1000² gives mm²/m, and spacing is one
        ' bar's area over area per metre, in mm. E.g. fi = 0.012 and 565e-6 m²/m give about 200
        ' mm.
        basSynolorApp.synolorApp.Doc.AddWrite(New String() {"A", "T13", "F4.0", "F9.0", "F9.0", "F10.0", "F10.0"},
                                      New Object() {txt(0), Asx.d * 1000.0, Asx.Area * 1000 ^ 2,
                                                    1000.0 / Asx.Area * (Math.PI * Asx.fi ^ 2 / 4),
                                                    ArmNumber(0) * 1000.0, Arminskar(0) * 1000.0})

        If NRIKT = 2 Then
            basSynolorApp.synolorApp.Doc.AddWrite(New String() {"A", "T13", "F4.0", "F9.0", "F9.0", "F10.0", "F10.0"},
                                          New Object() {txt(1), Asy.d * 1000.0, Asy.Area * 1000 ^ 2,
                                                        1000.0 / Asy.Area * (Math.PI * Asy.fi ^ 2 / 4),
                                                        ArmNumber(1) * 1000.0, Arminskar(1) * 1000.0})
        End If
        basSynolorApp.synolorApp.Doc.EndTable()

        basSynolorApp.synolorApp.Doc.BeginTable(5)
        basSynolorApp.synolorApp.Doc.AddRows(2)
        basSynolorApp.synolorApp.Doc.AddText(teckn(5))
        basSynolorApp.synolorApp.Doc.AddRows(1)
        basSynolorApp.synolorApp.Doc.AddText(teckn(6))
        basSynolorApp.synolorApp.Doc.AddText(teckn(7))

        ' One crack row per checked direction, read with the direction index used when saving.
        For i As Integer = 0 To NRIKT - 1
            basSynolorApp.CrackResult(i, MsrdUk(i), Mdcrack, ktUk, srm, SIGUK, WKUK, "LOAD")

            basSynolorApp.synolorApp.Doc.AddWrite(New String() {"A", "T15", "F7.1", "T24", "F7.1", "T33", "F4.2", "T39", "I4", "T46",
                                                        "F6.1", "T55", "F5.2"},
                                          New Object() {txt(i), MsrdUk(i) * 1000.0, Mdcrack * 1000.0, ktUk,
                                                        Math.Round(srm * 1000.0), SIGUK, WKUK * 1000.0})
        Next i
        basSynolorApp.synolorApp.Doc.EndTable()


    End Sub

    '------------------------------------------------------------------------------------------------------------
    Public Sub UT405(ByRef kt As Single, ByRef zeta As Single, ByRef FIEFF As Single, ByRef WKMAX As Single, ByRef Ymark As Single, ByRef fd As Single)
        Dim teckn(6) As String

        teckn(0) = "Parametrar...................................................@"
        teckn(1) = "kt............................................... --.--"
        teckn(2) = "Spricksäkerhetsfaktor............................ --.--"
        teckn(3) = "Effektivt kryptal................................ --.--"
        teckn(4) = "Maximal sprickbredd.............................. --.-- [mm]"
        teckn(5) = "Markens tunghet.................................. ---.- [kN/m3]"
        teckn(6) = "Dimensionerande grundtrycksvärde................. ---.- [kPa] "

        basSynolorApp.synolorApp.Doc.AddRows(2)
        basSynolorApp.synolorApp.Doc.AddText(teckn(0))
        basSynolorApp.synolorApp.Doc.AddRows(1)

        basSynolorApp.synolorApp.Doc.AddWrite(New String() {"A", "T51", "F5.2"}, New Object() {teckn(1), kt})
        basSynolorApp.synolorApp.Doc.AddWrite(New String() {"A", "T51", "F5.2"}, New Object() {teckn(2), zeta})
        basSynolorApp.synolorApp.Doc.AddWrite(New String() {"A", "T51", "F5.2"}, New Object() {teckn(3), FIEFF})
        basSynolorApp.synolorApp.Doc.AddWrite(New String() {"A", "T51", "F5.2"}, New Object() {teckn(4), WKMAX * 1000.0})
        ' Soil weight and design pressure are multiplied by 1000, undoing the scaling in calc.
        basSynolorApp.synolorApp.Doc.AddWrite(New String() {"A", "T51", "F5.1"}, New Object() {teckn(5), Ymark * 1000})
        basSynolorApp.synolorApp.Doc.AddWrite(New String() {"A", "T51", "F5.1"}, New Object() {teckn(6), fd * 1000})

    End Sub
    '------------------------------------------------------------------------------------------------------------
    Public Sub CFEL40(ByRef IFEL As Integer)

        ' Prints one warning: IFEL 1 for exceeded ground pressure, 2 for too low overturning
        ' safety.
        Dim teckn(1) As String

        teckn(0) = "OBS ! Dimensionernade grundtrycksvärde överskrids"
        teckn(1) = "OBS ! Stjälpsäkerheten är för låg"

        basSynolorApp.synolorApp.Doc.AddRows(2)
        basSynolorApp.synolorApp.Doc.AddText(teckn(IFEL - 1))
    End Sub

#End Region


End Class
