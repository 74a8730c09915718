' Sizes the reinforcement of a deep wall beam between two supports and writes the input, the
' results and a text drawing of it to the report. Initialize fills the application's Skiva input
' with a sample case and runs calc. calc refreshes the bar data, copies the input into the class
' arrays and calls BERBBK12, which runs STAT for the statics and then ARMDIM for the sizing, with
' all arrays passed by reference. Results stay in the class arrays, which use elements 1 and up,
' and Report only reads them, so calc must run before Report. Forces enter in kN and kNm and are
' divided by 1000, and output multiplies them back.
Option Strict Off
Option Explicit On

Public Class clsEc212

    ''' <summary>
    ''' InitArmering sets up the bar objects from BetongMaterial. Their fyd and fi values then feed
    ''' BERBBK12, and the drawing uses their diameters.
    ''' </summary>
    Public BetongMaterial As New clsConcreteMaterial
    Public AsTop As New clsRebar
    Public AsBottom As New clsRebar
    Public Stirrups As New clsStirrup

    Public Skiva As New clsSkiva
    Public Graphics As New clsGraphics

    ''' <summary>
    ''' Two objects of the same class, told apart only by the Kant value that Initialize sets. They
    ''' take part in SetIndataParam and GetIndataParam together with the other input holders.
    ''' </summary>
    Public OkMiljo As New clsSS137010
    Public UkMiljo As New clsSS137010

    ''' <summary>
    ''' Spans in m: L(1) is the adjacent span at the left, L(2) this beam's span and L(3) the
    ''' adjacent span at the right.
    ''' </summary>
    Dim L(3) As Single
    Dim H As Single
    Dim T As Single
    Dim H1 As Single
    ''' <summary>
    ''' Per side, 1 left and 2 right. ANSTYP "F" skips support steel and takes the single-support
    ''' path in BERF, and "K" widens the span in HSZS. UPLTYP "D" or "E" and ARMTYP "N" choose the
    ''' K2 type in BERF.
    ''' </summary>
    Dim UPLTYP(2) As String
    Dim ANSTYP(2) As String
    Dim ARMTYP(2) As String
    ''' <summary>
    ''' End moments and extra support reactions coming from the adjacent panels, in thousands of the
    ''' kNm and kN input.
    ''' </summary>
    Dim M(2) As Single
    Dim V(2) As Single
    ''' <summary>
    ''' Bar diameters in m: 1 for top bars, 2 for bottom bars, 3 for stirrups.
    ''' </summary>
    Dim FI(3) As Single
    ''' <summary>
    ''' MD(1) and MD(2) are support moments and MD(3) is the field moment. VD holds the end shears
    ''' and RD the support reactions. RD(2) negates VD(2), so the right end shear is expected with
    ''' the opposite sign.
    ''' </summary>
    Dim MD(3) As Single
    Dim VD(2) As Single
    Dim RD(2) As Single
    ''' <summary>
    ''' ASF holds bottom and web horizontal steel areas, ASS the top steel per support and LASS its
    ''' bar lengths. ASUPPH is the hanging steel per metre. ASV holds stirrup areas per metre in
    ''' four zones bounded by LASV(1..3), and UPPL the minimum support widths.
    ''' </summary>
    Dim ASF(3) As Single
    Dim ASS(2) As Single
    Dim LASS(2) As Single
    Dim ASUPPH As Single
    Dim ASV(4) As Single
    Dim LASV(3) As Single
    Dim UPPL(2) As Single
    Private BtgKl As Integer

    ''' <summary>
    ''' The order is fixed: edge tags, bar data, sample input, then calc. Because testexempel writes
    ''' into Skiva, any input present before Initialize is replaced by the sample case.
    ''' </summary>
    Public Sub Initialize()
        OkMiljo.Kant = enumKant.eok
        UkMiljo.Kant = enumKant.euk

        InitArmering()

        testexempel()
        calc()
    End Sub

    ''' <summary>
    ''' T is read before the rebar Init calls because both longitudinal bar sets need the thickness.
    ''' The stirrup diameter, cover and Dmax are passed to them as well. calc reruns this so that
    ''' changed material input reaches the bars.
    ''' </summary>
    Sub InitArmering()
        T = synolorApp.Construction.Skiva.tskiva.num
        With BetongMaterial
            AsTop.Init(enumSectionSide.eTop, T, .ArmeringOk.diam.num, .CmOk.num, .ArmeringByg.diam.num, .Dmax.num)
            AsTop.Desc = .ArmeringOk.Lista.text
            AsBottom.Init(enumSectionSide.eBottom, T, .ArmeringUk.diam.num, .CmUk.num, .ArmeringByg.diam.num, .Dmax.num)
            AsBottom.Desc = .ArmeringUk.Lista.text
            Stirrups.Init(.ArmeringByg.diam.num)
            Stirrups.Desc = .ArmeringByg.Lista.text
        End With

        ' FI is copied after Init so it holds the diameters the rebar objects ended with.
        FI(1) = AsTop.fi
        FI(2) = AsBottom.fi
        FI(3) = Stirrups.fi


    End Sub

    ''' <summary>
    ''' BalkLengd gets L(2) from the previous calc, before calc refreshes it. VB's Or evaluates both
    ''' Modifierad calls. calc and SetIndataParam run whether or not anything changed.
    ''' </summary>
    Public Function Modifierad() As Boolean
        clsForce_bas.BalkLengd = L(2)

        Modifierad = BetongMaterial.Modifierad() Or Skiva.Modifierad()
        calc()
        SetIndataParam()
    End Function

    Public Sub SetIndataParam()
        BetongMaterial.SetIndataParam()
        Skiva.SetIndataParam()
        OkMiljo.SetIndataParam()
        UkMiljo.SetIndataParam()
    End Sub

    Public Sub GetIndataParam()
        BetongMaterial.GetIndataParam()
        Skiva.GetIndataParam()
        OkMiljo.GetIndataParam()
        UkMiljo.GetIndataParam()
    End Sub


    ''' <summary>
    ''' Calls InitArmering first, so T and the diameters match the current input. Moments and
    ''' reactions are divided by 1000, so -882 kNm becomes -0.882. BERBBK12 writes the result arrays
    ''' in place through its ByRef parameters. The function always returns True; a failed shear
    ''' check reaches the user only through the message box in ARMDIM.
    ''' </summary>
    Public Function calc() As Boolean


        InitArmering()
        L(1) = synolorApp.Construction.Skiva.LengdV.num
        L(2) = synolorApp.Construction.Skiva.lengd.num
        L(3) = synolorApp.Construction.Skiva.LengdH.num
        H = synolorApp.Construction.Skiva.hskiva.num
        T = synolorApp.Construction.Skiva.tskiva.num
        H1 = synolorApp.Construction.Skiva.tplatta.num
        M(1) = synolorApp.Construction.Skiva.SmdV.num / 1000
        M(2) = synolorApp.Construction.Skiva.SmdH.num / 1000
        V(1) = synolorApp.Construction.Skiva.SvdV.num / 1000
        V(2) = synolorApp.Construction.Skiva.SvdH.num / 1000
        ANSTYP(1) = synolorApp.Construction.Skiva.GetRandvillkorV()
        ANSTYP(2) = synolorApp.Construction.Skiva.GetRandvillkorH()
        ' ARMTYP takes the J/N text of a Boolean input, and BERF compares it with "N".
        ARMTYP(1) = synolorApp.Construction.Skiva.ArmTypV.cValueJN
        ARMTYP(2) = synolorApp.Construction.Skiva.ArmTypH.cValueJN
        UPLTYP(1) = synolorApp.Construction.Skiva.PlattaTypUkV.Value
        UPLTYP(2) = synolorApp.Construction.Skiva.PlattaTypUkH.Value

        BERBBK12(L,
              H,
              T,
              H1,
              UPLTYP,
              ANSTYP,
              ARMTYP,
              M,
              V,
              MD,
              VD,
              RD,
              ASF,
              ASS,
              LASS,
              ASUPPH,
              ASV,
              LASV,
              UPPL)
        Return True
    End Function

    ''' <summary>
    ''' Sample case: span 4.2 m, height 2.8 m, thickness 0.2 m, no left neighbour, and a right
    ''' support moment of -882 kNm with an extra reaction of 1050 kN. ForceFile is initialised, then
    ''' two uniform loads of 200 kN/m over the whole 4.2 m are added. One is placed "U" and one "O",
    ''' the two placements STAT treats separately. CheckIndata runs on the completed input.
    ''' </summary>
    Sub testexempel()
        synolorApp.Construction.Skiva.LengdV.num = 0                  'm
        synolorApp.Construction.Skiva.lengd.num = 4.2                  'm   spännvidd
        synolorApp.Construction.Skiva.LengdH.num = 4.2                   'm
        synolorApp.Construction.Skiva.hskiva.num = 2.8                  'm
        synolorApp.Construction.Skiva.tskiva.num = 0.2                  'm
        synolorApp.Construction.Skiva.tplatta.num = 0.2                'm
        synolorApp.Construction.Skiva.SmdV.num = 0                  'kNm
        synolorApp.Construction.Skiva.SmdH.num = -882                 'kNm
        synolorApp.Construction.Skiva.SvdV.num = 0                   'kN
        synolorApp.Construction.Skiva.SvdH.num = 1050                  'kN
        synolorApp.Construction.Skiva.PlattaTypUkV.Value = "D"
        synolorApp.Construction.Skiva.PlattaTypUkH.Value = "D"
        synolorApp.Construction.Skiva.ArmTypV.Value = False
        synolorApp.Construction.Skiva.ArmTypH.Value = False
        synolorApp.Construction.Skiva.RandVillkorV.Index = 2
        synolorApp.Construction.Skiva.RandvillkorH.Index = 0



        synolorApp.Construction.Skiva.ForceFile.Init()
        Dim Force As New clsForce
        Force.Typ = clsForce_bas.enumForceType.Jamtutbredd
        Force.LoadType.Typ = clsLoadType.enumStandard.eCombinedLoad
        Force.Vanster.num = 200
        Force.Hoger.num = 200
        Force.Placering.Value = "U"
        Force.Utbredning.num = 4.2
        synolorApp.Construction.Skiva.ForceFile.add(Force)

        Force = New clsForce
        Force.Typ = clsForce_bas.enumForceType.Jamtutbredd
        Force.LoadType.Typ = clsLoadType.enumStandard.eCombinedLoad
        Force.Vanster.num = 200
        Force.Hoger.num = 200
        Force.Placering.Value = "O"
        Force.Utbredning.num = 4.2
        synolorApp.Construction.Skiva.ForceFile.add(Force)

        synolorApp.Construction.Skiva.CheckIndata()


    End Sub

    ''' <summary>
    ''' The parameters share the names of the class fields, and calc passes those fields, so every
    ''' assignment here lands in the fields. FST follows the FI order: top, bottom, stirrups. STAT
    ''' must run first because the LASS lines and ARMDIM use its MD, VD, RD, M0, QUK and ZFD.
    ''' </summary>
    Public Sub BERBBK12(ByRef L() As Single,
                        ByRef H As Single,
                        ByRef T As Single,
                        ByRef H1 As Single,
                        ByRef UPLTYP() As String,
                        ByRef ANSTYP() As String,
                        ByRef ARMTYP() As String,
                        ByRef M() As Single,
                        ByRef V() As Single,
                        ByRef MD() As Single,
                        ByRef VD() As Single,
                        ByRef RD() As Single,
                        ByRef ASF() As Single,
                        ByRef ASS() As Single,
                        ByRef LASS() As Single,
                        ByRef ASUPPH As Single,
                        ByRef ASV() As Single,
                        ByRef LASV() As Single,
                        ByRef UPPL() As Single
                        )

        Dim FCC As Single = BetongMaterial.Betong.fcd
        Dim FCT As Single = BetongMaterial.Betong.fctd
        Dim FST(3) As Single
        Dim M0(3) As Single
        FST(1) = AsTop.fyd
        FST(2) = AsBottom.fyd
        FST(3) = Stirrups.fyd

        Dim QUK As Single   'Belastning från platta i balkens tyngdpunkt (kN/m)
        Dim ZFD As Single   'Hävarm för positivt moment  (m)
        ' Caps the effective height at the span: H 2.8 m with span 4.2 m gives 2.8 m, and H 5 m
        ' with span 4.2 m gives 4.2 m.
        Dim HSF As Single = System.Math.Min(H, L(2))

        STAT(L(2), HSF, M, V,
             M0, MD, VD, RD,
             QUK, ZFD,
             LASV)
        ' |MD/VD| is the distance over which the support moment would fall to zero at the end
        ' shear, and 30 top bar diameters are added. Example: 0.882/0.6 = 1.47 m plus 30 × 0.016 =
        ' 1.95 m. Both sides use the top bar diameter. A zero VD gives an infinite or NaN Single,
        ' not an exception.
        LASS(1) = Math.Abs(MD(1) / VD(1)) + 30 * AsTop.fi
        LASS(2) = Math.Abs(MD(2) / VD(2)) + 30 * AsTop.fi

        ' M0(3) is the total simply supported field moment from both load placements.
        ARMDIM(FCC,
               FST, FCT,
               QUK, M0(3),
               MD, VD, RD,
               L, H, H1, T,
               ZFD, UPLTYP, ANSTYP, ARMTYP,
               ASF,
               ASS, ASUPPH,
               ASV,
               UPPL)

    End Sub

    ''' <summary>
    ''' STAT1 runs four times. The first two runs use zero end moments, once for "O" loads and once
    ''' for "U" loads, and give their free field moments and end shears. The third gives the design
    ''' field moment, and the fourth gives the end shears under the full end moments.
    ''' </summary>
    Public Sub STAT(ByRef L As Single,
                    ByRef HF As Single,
                    ByRef M() As Single,
                    ByRef V() As Single,
                    ByRef M0() As Single,
                    ByRef MD() As Single,
                    ByRef VD() As Single,
                    ByRef RD() As Single,
                    ByRef QUK As Single,
                    ByRef ZFD As Single,
                    ByRef LASV() As Single)

        Dim MF As Single
        Dim MK(3) As Single
        Dim QKANT As Single
        Dim RK As Single

        ' RK and QKANT receive the left and right end shears. MK keeps the larger magnitude for
        ' each placement.
        STAT1("O", L, 0, 0, M0(1), RK, QKANT)
        MK(1) = System.Math.Max(RK, System.Math.Abs(QKANT))
        STAT1("U", L, 0, 0, M0(2), RK, QKANT)
        MK(2) = System.Math.Max(RK, System.Math.Abs(QKANT))

        'Belastning från platta i balkens tyngdpunkt (kN/m)
        QUK = (RK - QKANT) / L

        M0(3) = M0(1) + M0(2)
        MK(3) = MK(1) + MK(2)

        'Hävarm för positivt moment  (m)
        If M0(3) / (HF * MK(3)) < 1 Then
            If System.Math.Abs(MK(1)) < 0.001 Then
                ZFD = 0.45 + 0.4 * M0(2) / (HF * MK(2))
            ElseIf System.Math.Abs(MK(2)) < 0.001 Then
                ZFD = 0.65 + 0.2 * M0(1) / (HF * MK(1))
            Else
                ZFD = (0.65 + 0.2 * M0(1) / (HF * MK(1))) * M0(1) / M0(3) _
                    + (0.45 + 0.4 * M0(2) / (HF * MK(2))) * M0(2) / M0(3)
            End If
        Else
            ZFD = 0.85
        End If


        ' Math.Max(M/2, M) halves a negative end moment and keeps a positive one, so -0.882
        ' becomes -0.441. MD(3) is therefore the field moment under all loads with only half of
        ' any negative restraint.
        STAT1(Nothing, L, Math.Max(M(1) / 2, M(1)), Math.Max(M(2) / 2, M(2)), MD(3), RK, QKANT)

        '**********************************************************
        '*    Bärighetberäkning                                   *
        '*                IN : L,M,V                              *
        '*                UT : MD,VD,RD                           *
        '**********************************************************
        STAT1(Nothing, L, M(1), M(2), MF, VD(1), VD(2))

        MD(1) = M(1)
        MD(2) = M(2)

        ' RD is the beam's end shear, negated on the right, plus the neighbour's reaction, raised
        ' by 10%. Example: VD(2) = -0.6 and V(2) = 1.05 give (0.6 + 1.05)·1.1 = 1.815.
        RD(1) = (System.Math.Abs(VD(1)) + V(1)) * 1.1
        RD(2) = (-VD(2) + V(2)) * 1.1

        ' STAT2 must follow the last STAT1, because it reads the segment data that run saved in
        ' clsFrame.SectionForces.
        STAT2(VD, LASV)

    End Sub


    ''' <summary>
    ''' Prepares clsFrame for span L and generates loads filtered by STYR, where Nothing takes all
    ''' of them. It stores the end values, splits the span into segments and saves them. The sixth
    ''' EXTREM output becomes MF, and the end values are read back through EdgeForce.load into the
    ''' ByRef VV, MV, VH and MH.
    ''' </summary>
    Public Sub STAT1(ByRef STYR As String,
                     ByRef L As Single,
                     ByRef MV As Single,
                     ByRef MH As Single,
                     ByRef MF As Single,
                     ByRef VV As Single, ByRef VH As Single)
        Dim DUMMY As Single

        clsFrame.SectionForces.ForceKrd.Init(L)
        synolorApp.Construction.Skiva.ForceFile.GenLaster(STYR)
        clsFrame.SectionForces.LSTSNT(1, L, 0, 1)
        clsFrame.EdgeForce.save(1, 1, 0, VV, MV, 0, 0, MH)
        clsFrame.SectionForces.SEGVV(1, 1, clsFrame.SectionForces.ForceKrd.AntalSegment(), L)

        'UPPDELA BELASTNINGAR I SEGMENT
        clsFrame.SectionForces.SEGNMV(1, 1, clsFrame.SectionForces.ForceKrd.AntalSegment(), "SAVE")

        ' DUMMY absorbs every EXTREM output except the sixth.
        clsFrame.SectionForces.EXTREM(1, clsFrame.SectionForces.ForceKrd.AntalSegment(), DUMMY, DUMMY, DUMMY, MF, DUMMY, DUMMY)

        clsFrame.EdgeForce.load(1, 1, DUMMY, VV, MV, DUMMY, VH, MH)

    End Sub

    ''' <summary>
    ''' Finds where the segment values cross a third of the left end shear, zero and a third of the
    ''' right end shear. For a uniform load over 4.2 m that gives 1.4, 2.1 and 2.8 m. Later segments
    ''' overwrite earlier matches. A threshold that no segment crosses leaves its LASV element at
    ''' its previous value.
    ''' </summary>
    Public Sub STAT2(ByRef VD() As Single, ByRef LASV() As Single)
        '*************************************************************
        '*         YTTERLIGARE BÄRIGHETSBERÄKNING AV BALK            *
        '*         IN : VD                                           *
        '*         UT : LASV1,LASV2,LASV3                            *
        '*************************************************************

        Dim ARAND1 As Single, ARAND2 As Single, ARAND3 As Single, VMAX As Single

        Dim V(40) As Single, VGR(3) As Single

        Dim X1 As Single, X2 As Single, X3 As Single

        VGR(1) = VD(1) / 3
        VGR(2) = 0
        VGR(3) = VD(2) / 3
        For ILC As Integer = 1 To clsFrame.SectionForces.ForceKrd.AntalSegment()
            clsFrame.SectionForces.load(1, ILC, X1, ARAND2, VMAX, X2, VMAX, VMAX, VMAX, ARAND3, ARAND3, VMAX, ARAND1, VMAX)

            ' X3 is X2 reduced by ARAND3 over the length ARAND2.
            X3 = X2 - ARAND3 * ARAND2
            For I As Integer = 1 To 3
                ' A crossing inside the linear drop is interpolated. With X1 = 0, X2 = 0.42,
                ' ARAND3 = 0.2 and VGR = 0.14, (0.42 − 0.14)/0.2 = 1.4. A zero ARAND3 gives the
                ' segment start. A crossing within the further step ARAND1 gives the segment end.
                If X2 >= VGR(I) And X3 <= VGR(I) Then
                    If ARAND3 > 0 Then
                        LASV(I) = (X2 - VGR(I)) / ARAND3 + X1
                    Else
                        LASV(I) = X1
                    End If
                ElseIf X3 >= VGR(I) And X3 - ARAND1 <= VGR(I) Then
                    LASV(I) = X1 + ARAND2
                End If
            Next
        Next
    End Sub

    Public Sub ARMDIM(ByRef FCC As Single,
                      ByRef FST() As Single,
                      ByRef FCT As Single,
                      ByRef QUK As Single,
                      ByRef M0 As Single,
                      ByRef MD() As Single,
                      ByRef VD() As Single,
                      ByRef RD() As Single,
                      ByRef L() As Single,
                      ByRef H As Single,
                      ByRef H1 As Single,
                      ByRef T As Single,
                      ByRef ZFD As Single,
                      ByRef UPLTYP() As String,
                      ByRef ANSTYP() As String,
                      ByRef ARMTYP() As String,
                      ByRef ASF() As Single,
                      ByRef ASS() As Single,
                      ByRef ASUPPH As Single,
                      ByRef ASV() As Single,
                      ByRef UPPL() As Single)
        '*********************************************************
        '*        DIMENSIONERING AV HÖG BALK, BBK12              *
        '*        IN: L,H,T,FCC,FCT,FST                          *
        '*            M0,QUK,ZFD                                 *
        '*            MD,VD,RD                                   *
        '*        UT: ASF,ASS,ASUPPH,ASV,UPPL                    *
        '*********************************************************

        Dim ZSF As Single
        Dim BfH As Single
        Dim Lhref As Single
        Dim BVREF As Single
        Dim VDMAX As Single
        Dim MSF As Single
        Dim MVREF As Single
        Dim MTF As Single
        Dim CCBRTVRGR As String = "Tvärkraften överskrider gränsen för livtryckbrot"

        ' Lhref caps the height at the span. MTF, half of it, is the reference length for blending
        ' support widths in BERF.
        Lhref = System.Math.Min(H, L(2))

        MTF = 0.5 * Lhref

        VDMAX = System.Math.Max(System.Math.Abs(VD(1)), System.Math.Abs(VD(2)))

        ' The lever arm is ZFD times 7/8 of Lhref. For the sample, 2.45 × 0.6625 ≈ 1.62 m, and
        ' ASF(1) is MD(3) divided by lever arm times bottom fyd.
        ZSF = 7 * Lhref / 8

        MSF = ZFD * ZSF
        ASF(1) = MD(3) / (MSF * FST(2))
        ' Web layers are needed only when the larger end shear exceeds T·Lhref·FCT. ASF(3) is then
        ' twice ASF(2).
        If VDMAX > T * Lhref * FCT Then
            ASF(2) = (FCT / FST(2)) * T * 0.25 * Lhref
            ASF(3) = (FCT / FST(2)) * T * 0.5 * Lhref
        Else
            ASF(2) = 0
            ASF(3) = 0
        End If

        'Vid enkelupplag
        If ANSTYP(1) = "F" Or ANSTYP(2) = "F" Then
            If M0 > 0.5 * T * Lhref ^ 2 * FCT Then
                ASF(2) = 2 * FCT / FST(2) * T * 0.25 * Lhref
            End If
        End If


        '////////////////////////
        '/// NEGATIVA MOMENTET
        '////////////////////////

        For I As Integer = 1 To 2
            ' For a side that is not "F", HSZS with that side's adjacent span gives the lever arm
            ' MVREF. ASS is the larger of moment over lever arm times fyd and 0.2·RD/fyd. Example:
            ' 0.882/1.645 = 0.536, divided by fyd. An "F" side's ASS keeps its previous value.
            If ANSTYP(I) <> "F" Then
                If I = 1 Then
                    HSZS(ANSTYP(1), H, L(2), L(1), BVREF, MVREF)
                Else
                    HSZS(ANSTYP(2), H, L(2), L(3), BVREF, MVREF)
                End If
                ASS(I) = (System.Math.Max(System.Math.Abs(MD(I)) / (MVREF * FST(1)), 0.2 * RD(I) / FST(1)))
            End If
        Next

        '***************************************
        '       TVÄRKRAFTSARMERING
        '***************************************

        ASUPPH = QUK / FST(3)
        ' The argument order puts the minimum in ASV(2) and ASV(3) and the demand in ASV(1) and
        ' ASV(4). The end zones get the demand and the inner zones the minimum. On False the
        ' message box shows and that end's ASV elements keep their earlier values.
        If Not OKASV(System.Math.Abs(VD(1)), M0, Lhref, T, FCC, FCT, FST(3), ASV(2), ASV(1)) Then
            MsgBox(CCBRTVRGR)
        End If

        If Not OKASV(System.Math.Abs(VD(2)), M0, Lhref, T, FCC, FCT, FST(3), ASV(3), ASV(4)) Then
            MsgBox(CCBRTVRGR)
        End If

        ' MD(3)/MSF is the bottom bar force, scaled by T/(0.25·H). BERF receives it as FS, the
        ' denominator of the angle in K1.
        BfH = MD(3) / MSF * T / (0.25 * H)

        ' Each support width uses the adjacent span on its own side and MTF as the reference
        ' length.
        UPPL(1) = BERF(UPLTYP(1), ANSTYP(1), ARMTYP(1), FCC, RD(1), BfH, H1, T, L(1), MTF)
        UPPL(2) = BERF(UPLTYP(2), ANSTYP(2), ARMTYP(2), FCC, RD(2), BfH, H1, T, L(3), MTF)

    End Sub

    ''' <summary>
    ''' Returns zero steel when VDMAX is below T·HF·FCT. Returns False, leaving both outputs
    ''' unassigned, when VDMAX exceeds 0.25·FCC·T·HF. Otherwise ASV1 is the minimum per metre, and
    ''' ASV2 is the demand, no less than ASV1. Example: shear ratio 2 and a uniform load with L 4.2,
    ''' HF 2.8 give 2 − 0.5·4·2.8/4.2 = 0.667, so the minimum governs. A zero M0 divides by zero.
    ''' </summary>
    Public Function OKASV(ByRef VDMAX As Single,
                          ByRef M0 As Single,
                          ByRef HF As Single,
                          ByRef T As Single,
                          ByRef FCC As Single,
                          ByRef FCT As Single,
                          ByRef FST As Single,
                          ByRef ASV1 As Single,
                          ByRef ASV2 As Single) As Boolean


        If VDMAX < T * HF * FCT Then
            '****************************************
            '*   INGEN TVÄRKRAFTSARMERING BEHÖVS
            '****************************************
            ASV1 = 0
            ASV2 = 0
            Return True
        End If


        If VDMAX > 0.25 * FCC * T * HF Then
            Return False
        End If
        ASV1 = (FCT / FST) * T
        ASV2 = (FCT / FST) * T * (VDMAX / (T * HF * FCT) - 0.5 * VDMAX * HF / M0)
        ASV2 = Math.Max(ASV1, ASV2)

        Return True
    End Function

    Public Function BERF(ByRef UPLTYP As String,
                         ByRef ANSTYP As String,
                         ByRef ARMTYP As String,
                         ByRef FCC As Single,
                         ByRef RD As Single,
                         ByRef FS As Single,
                         ByRef H1 As Single,
                         ByRef T As Single,
                         ByRef L As Single,
                         ByRef LREF As Single) As Single


        '********************************************************************
        '*    BERÄKNING AV UPPLAGSBREDD FÖR KONCENTRERAD REAKTION             *
        '*    IN : ANSTYP,UPLTYP,ARMTYP,H1,RD,T,FS,L,LREF                     *
        '********************************************************************

        Dim TYP As String

        Dim KT As Single

        Dim FS0 As Single, FS1 As Single

        Dim B1 As Single, B2 As Single, BREF1 As Single, B As Single
        Dim RDOK As Single

        Dim N As Integer


        ' RDOK is one thousandth of RD and goes only to OKINP2.
        RDOK = RD * 0.001

        ' KT falls linearly with thickness: 0.2 m or less gives 1.4, 0.4 m gives 1.2, and above
        ' 0.6 m gives 1.
        If T <= 0.2 Then
            KT = 1.4
        ElseIf T > 0.6 Then
            KT = 1
        Else
            KT = 1.6 - T
        End If

        If ANSTYP = "F" Then 'Enkelupplag
            FS0 = 0
            FS1 = 0

            B = T
            N = 0
' B starts at T and is floored at 0.1·T on each pass. OKINP2 receives B and the capacity by
' reference. The loop repeats while it returns False, for at most ten passes. VB's And still calls
' OKINP2 on the tenth pass. BERF returns B as it stands afterwards.
TAKBREDD:   N += 1
            B = Math.Max(B, 0.1 * T)
            B1 = K1(UPLTYP, RD, FS, H1, B) * 0.55 * KT * FCC * T * B
            If Not OKINP2(FS0, FS1, B, B1, RD, RDOK) And N < 10 Then GoTo TAKBREDD
        Else 'Dubbelupplag
            ' Slab type "D" or "E" with ARMTYP "N" gives the B types, and any other ARMTYP gives
            ' the A types. Any other slab type gives "S", for which K2 returns 1.
            If UPLTYP = "D" Then
                If ARMTYP = "N" Then
                    TYP = "B1"
                Else
                    TYP = "A1"
                End If
            ElseIf UPLTYP = "E" Then
                If ARMTYP = "N" Then
                    TYP = "B2"
                Else
                    TYP = "A2"
                End If
            Else
                TYP = "S"
            End If


            FS0 = 0
            FS1 = 0
            B = T
            N = 0
TWBREDD:    N += 1
            B = Math.Max(B, 0.1 * T)
            BREF1 = K2(TYP, H1, B) * 0.8 * KT * FCC * T * B
            ' An adjacent span shorter than LREF blends the K1 capacity toward the K2 capacity in
            ' proportion to L/LREF. L = 0 gives B1 and L = LREF/2 lands halfway. K1 receives the
            ' slab type UPLTYP, not TYP.
            If L < LREF Then
                B1 = K1(UPLTYP, RD, FS, H1, B) * 0.55 * KT * FCC * T * B
                B2 = B1 + (BREF1 - B1) * L / LREF
            Else
                B2 = BREF1
            End If
            If Not OKINP2(FS0, FS1, B, B2, RD, RDOK) And N < 10 Then GoTo TWBREDD
        End If

        BERF = B

    End Function

    ''' <summary>
    ''' "S" gives 0.9. Otherwise α = atan(RD/FS), and D1/B is capped at 1.2. When RD exceeds FS the
    ''' sine form is used. Example: RD = FS with AD1 = 1 gives max(0.707 + 1.414, 1.7) = 2.121, and
    ''' "E" halves that to 1.06, raised to 1.1. FS = 0 with positive RD gives α = π/2 and K1 ≈ 1.
    ''' </summary>
    Public Function K1(ByRef TYP As String, ByRef RD As Single, ByRef FS As Single, ByRef D1 As Single, ByRef B As Single) As Single
        '*************************************************************
        '* I: RD, TYP, FS, D1, B     U: K1
        '* REDUKTIONSKOEFFICIENT K1
        '*************************************************************

        If TYP = "S" Then
            K1 = 0.9
        Else
            Dim ALFA2 As Single, AD1 As Single
            ALFA2 = RD / FS
            ALFA2 = System.Math.Atan(ALFA2)
            AD1 = Math.Min(D1 / B, 1.2)


            If System.Math.Tan(ALFA2) > 1 Then
                K1 = System.Math.Sin(ALFA2) + 2 * AD1 * System.Math.Cos(ALFA2)
            Else
                K1 = System.Math.Max(1 / System.Math.Cos(ALFA2) - System.Math.Cos(ALFA2) + 2 * AD1 * System.Math.Sin(ALFA2),
                                     0.5 + 1.2 * AD1)
            End If
            If TYP = "E" Then
                K1 = K1 * 0.5
                K1 = System.Math.Max(K1, 1.1)
            End If


        End If
    End Function

    ''' <summary>
    ''' K2 grows linearly with H1/B up to a cap per type and has no lower bound. Example: A1 with
    ''' H1/B = 1 gives 1 + 0.93·1.62 = 2.507, and H1/B = 2 reaches the cap of 2.85.
    ''' </summary>
    Public Function K2(ByRef TYP As String, ByRef H1 As Single, ByRef B As Single) As Single
        '*****************************************************************************
        '* IN: TYP, H1, B    UT: K2
        '* KOEFFICIENT K2
        '*****************************************************************************
        If TYP = "A1" Then
            K2 = Math.Min(1 + (H1 / B - 0.07) * 1.62, 2.85)
        ElseIf TYP = "B1" Then
            K2 = System.Math.Min(1 + (H1 / B - 0.13) * 1.18, 2.29)
        ElseIf TYP = "A2" Then
            K2 = Math.Min(1 + (H1 / B - 0.07) * 0.89, 2.02)
        ElseIf TYP = "B2" Then
            K2 = Math.Min(1 + (H1 / B - 0.13) * 0.68, 1.74)
        Else
            K2 = 1
        End If
    End Function

    ''' <summary>
    ''' "K" counts the adjacent span twice. Example with a 4.2 m span and a 4.2 m neighbour: B = 4.2
    ''' m, HS = min(2.8, 4.2) = 2.8 m, ZS = min(1.12 + 0.525, 2.52 − 0.2) = 1.645 m. "K" would make
    ''' B 6.3 m.
    ''' </summary>
    Public Sub HSZS(ByRef ANSTYP As String,
                    ByRef H As Single,
                    ByRef LFALT As Single,
                    ByRef LANS As Single,
                    ByRef HS As Single,
                    ByRef ZS As Single)
        '********************************************************************
        '* BERÄKNING AV HÄVARM (ZS) FÖR STÖDPUNKTSARMERING OCH HÖJD (HS)     *
        '********************************************************************

        Dim B As Single 'Spännvidd
        If ANSTYP = "K" Then
            B = (LFALT + 2 * LANS) / 2
        Else
            B = (LFALT + LANS) / 2
        End If


        HS = Math.Min(H, B)
        ZS = Math.Min(0.4 * HS + 0.125 * B, 0.9 * H - 0.2)

    End Sub

    ''' <summary>
    ''' Reads only the fields left by the last calc. For an "F" side HSZS is skipped, and the False
    ''' flag hides its support items in the drawing.
    ''' </summary>
    Sub Report()

        synolorApp.Doc.AddRub("Hög balk enligt BH kap 6.6:3 och 6.6:5")
        UTINPBBK12()

        synolorApp.Doc.MakeNewPage()
        synolorApp.Doc.AddRub("Resultat")
        UTRESBBK12()

        Dim HSH As Single, HSV As Single, ZSH As Single, ZSV As Single, OKV As Boolean, OKH As Boolean
        OKV = (ANSTYP(1) <> "F")
        OKH = (ANSTYP(2) <> "F")
        If OKV Then
            HSZS(ANSTYP(1), H, L(2), L(1), HSV, ZSV)
        End If
        If OKH Then
            HSZS(ANSTYP(2), H, L(2), L(3), HSH, ZSH)
        End If

        RITBBK12(FI, L(2), Math.Min(H, L(2)), ASF, OKV, HSV, ZSV, LASS(1), OKH, HSH, ZSH, LASS(2), ASS, ASUPPH, ASV, LASV, UPPL)

    End Sub

    ''' <summary>
    ''' Converts moments and reactions back to kNm and kN by multiplying by 1000. The force table
    ''' lists clsForceFile_bas.List.
    ''' </summary>
    Public Sub UTINPBBK12()
        '*******************************************************
        '*    UTSKRIFT AV INPUT TILL BERBBK12                  *
        '*******************************************************


        Dim Ix As Integer
        Dim TXT(1) As String

        Dim SKUC(7) As String


        TXT(0) = "System (Mått i m).............................................@"
        TXT(1) = "Spännvidd      Höjd         Tjocklek       Tjocklek platta uk "

        BetongMaterial.UtMaterial(AsTop, AsBottom, Stirrups)
        synolorApp.Doc.AddRows(2)
        synolorApp.Doc.AddText(TXT(0))

        synolorApp.Doc.AddRows(1)
        synolorApp.Doc.AddText(TXT(1))
        synolorApp.Doc.AddWrite({"F7.2", "T16", "F5.2", "T31", "F5.2", "T50", "F5.2"}, L(2), H, T, H1)

        SKUC(0) = "Anslutningar..................................................@"
        SKUC(1) = "Anslutande platta, Dubbel/Enkel/Saknas ...............Platta   "
        SKUC(2) = "Anslutande skiva, Konsol/Balk/Fri ände ...............Skiva    "
        SKUC(3) = "Spännvidd anslutande skiva............................Spännvidd"
        SKUC(4) = "Inspänningsmoment (Från anslutande skiva).............Moment   "
        SKUC(5) = "Bidrag till upplagsreaktionen (Från anslutande skiva).Reaktion "
        SKUC(6) = "Extra armering enligt BH kap 6.6:52 fig :26...........Armering "
        SKUC(7) = " Stöd   Platta   Skiva    Spännvidd  Moment Reaktion   Armering"


        synolorApp.Doc.AddRows(2)
        synolorApp.Doc.AddText(SKUC(0))

        synolorApp.Doc.AddRows(1)
        synolorApp.Doc.AddText(SKUC(1))

        For Ix = 2 To 6
            synolorApp.Doc.AddText(SKUC(Ix))
        Next

        synolorApp.Doc.AddRows(1)
        synolorApp.Doc.AddText(SKUC(7))

        synolorApp.Doc.AddWrite({"A", "T11", "A", "T20", "A", "T29", "F5.2", "T36", "F8.1", "T45", "F8.1", "T59", "A"},
                            "Vänster", UPLTYP(1), ANSTYP(1), L(1), M(1) * 1000.0, V(1) * 1000.0, ARMTYP(1))
        synolorApp.Doc.AddWrite({"A", "T11", "A", "T20", "A", "T29", "F5.2", "T36", "F8.1", "T45", "F8.1", "T59", "A"},
                            "Höger", UPLTYP(2), ANSTYP(2), L(3), M(2) * 1000.0, V(2) * 1000.0, ARMTYP(2))

        Dim SUF(5) As String
        SUF(0) = "Krafter.......................................................@"
        SUF(1) = "Punktkraft ( kN ) ...........1  Jämnt fördelad kraft( kN/m )..3"
        SUF(2) = "Punktmoment ( kNm ) .........2  Trapetskraft( kN/m )..........4"
        SUF(3) = "Last. Kraft...................................................."
        SUF(4) = " nr    typ    Kant     Storlek..........   Läge    Utbredning  "
        SUF(5) = "       1234            Vänster   Höger       m         m       "

        '****************************************************
        '*     Utskrift av krafter
        '*****************************************************
        synolorApp.Doc.AddRows(2)
        synolorApp.Doc.BeginTable(10)
        With synolorApp.Doc
            .AddRows(2)
            .AddText(SUF(0))
            .AddRows(1)
            .AddText(SUF(1))
            .AddText(SUF(2))
        End With
        Ix = 0
        For Each force As clsForce In clsForceFile_bas.List
            Ix += 1
            ' The column heading rows are written only when PrintHeading(1) returns True.
            If synolorApp.Doc.PrintHeading(1) Then
                With synolorApp.Doc
                    .AddRows(1)
                    .AddText(SUF(3))
                    .AddText(SUF(4))
                    .AddText(SUF(5))
                End With
            End If
            With force
                ' Indices 0 and 1 print value and start, 2 only the value, and 3 both end values
                ' with start and extent. Any other index prints nothing but still advances Ix.
                Select Case .Typer.Index
                    Case 0, 1
                        synolorApp.Doc.AddWrite({"I2", "6X", "I1", "6X", "A", "5X", "F9.2", "13X", "F5.2"},
                            Ix, .Typ_base_1, .Placering.Value, .Vanster.num, .Start.num)
                    Case 2
                        synolorApp.Doc.AddWrite({"I2", "6X", "I1", "6X", "A", "5X", "F9.2"},
                            Ix, .Typ_base_1, .Placering.Value, .Vanster.num)
                    Case 3
                        synolorApp.Doc.AddWrite({"I2", "6X", "I1", "6X", "A", "5X", "F9.2", "1X", "F9.2", "3X", "F5.2", "5X", "F5.2"},
                            Ix, .Typ_base_1, .Placering.Value, .Vanster.num, .Hoger.num, .Start.num, .Utbredning.num)
                End Select
            End With
        Next force

    End Sub
    ''' <summary>
    ''' Writes one row from left support to right support. Forces are multiplied by 1000 to kN and
    ''' kNm, and areas by 1000² to mm².
    ''' </summary>
    Public Sub UTRESBBK12()
        '*******************************************************
        '*    UTSKRIFT RESULTAT TILL BERBBK12                  *
        '*******************************************************


        Dim SUT(2) As String
        SUT(0) = "Dimensionerande krafter och armering.......@"
        SUT(1) = "  REd,v VEd,v MEd,v asök,v MEd,f asuk,f MEd,h asök,h VEd,h REd,h"
        SUT(2) = "   kN    kN    kNm   mm2    kNm   mm2    kNm   mm2    kN    kN"


        synolorApp.Doc.AddRows(2)
        synolorApp.Doc.AddText(SUT(0))

        synolorApp.Doc.AddRows(1)
        synolorApp.Doc.AddText(SUT(1))
        synolorApp.Doc.AddText(SUT(2))
        synolorApp.Doc.AddWrite({"F6.0", "F6.0", "F6.0", "F7.0", "F6.0", "F7.0", "F6.0", "F7.0", "F6.0", "F7.0"},
        RD(1) * 1000.0, VD(1) * 1000.0, MD(1) * 1000.0, ASS(1) * 1000 ^ 2, MD(3) * 1000.0, ASF(1) * 1000 ^ 2, MD(2) * 1000.0, ASS(2) * 1000 ^ 2, VD(2) * 1000.0, RD(2) * 1000.0)

    End Sub

    ''' <summary>
    ''' Builds 71-character rows from top to bottom, with markers at columns 13 and 29 on every row.
    ''' Left items sit near columns 1 to 27 and right items near columns 44 to 71. Dimensions are
    ''' printed in mm. Support items appear only when OKV or OKH is True.
    ''' </summary>
    Public Sub RITBBK12(ByRef FI() As Single,
                        ByRef L As Single,
                        ByRef HF As Single,
                        ByRef ASF() As Single,
                        ByRef OKV As Boolean, ByRef HSV As Single, ByRef ZSV As Single, ByRef LOKV As Single,
                        ByRef OKH As Boolean, ByRef HSH As Single, ByRef ZSH As Single, ByRef LOKH As Single,
                        ByRef ASS() As Single, ByRef ASUPPH As Single, ByRef ASV() As Single, ByRef LASV() As Single, ByRef UPPL() As Single)
        '*****************************************************
        '*     RITNING AV HÖG BALK                           *
        '*****************************************************

        Dim RADL, N1 As Integer
        Dim CBUF As String = Nothing
        Dim RADRET As Integer

        RADL = 71

        synolorApp.Doc.AddRows(2)

        CBUF = StrDup(RADL, "―")
        CBUF = synolorApp.Doc.InsertText(CBUF, 29, 33, "^" & (HF * 1000.0).ToString("0"))
        synolorApp.Doc.AddText(CBUF)
        CBUF = StrDup(RADL, " ")
        If OKV Then
            CBUF = synolorApp.Doc.InsertText(CBUF, 3, 7, "/" & (HSV * 1000.0).ToString("0"))
        End If
        CBUF = synolorApp.Doc.InsertText(CBUF, 13, 13, "ǁ")
        CBUF = synolorApp.Doc.InsertText(CBUF, 29, 29, ".")
        If OKH Then
            CBUF = synolorApp.Doc.InsertText(CBUF, 65, 69, "/" & (HSH * 1000.0).ToString("0"))
        End If

        synolorApp.Doc.AddText(CBUF)
        CBUF = StrDup(RADL, " ")
        If OKV Then
            CBUF = synolorApp.Doc.InsertText(CBUF, 3, 3, ".")
        End If
        CBUF = synolorApp.Doc.InsertText(CBUF, 13, 13, "ǁ")
        CBUF = synolorApp.Doc.InsertText(CBUF, 29, 29, ".")
        If OKH Then
            CBUF = synolorApp.Doc.InsertText(CBUF, 65, 65, ".")
        End If
        synolorApp.Doc.AddText(CBUF)
        CBUF = StrDup(RADL, " ")
        If OKV Then
            CBUF = synolorApp.Doc.InsertText(CBUF, 1, 27, "■■+■■■■■■ " & N(ASS(1), FI(1)).ToString("0") & " Ø " &
                (FI(1) * 1000.0).ToString("0") & " " & (LOKV * 1000.0).ToString("0") & " ■■")
        End If

        CBUF = synolorApp.Doc.InsertText(CBUF, 29, 29, ".")
        CBUF = synolorApp.Doc.InsertText(CBUF, 13, 13, "ǁ")
        If OKH Then
            CBUF = synolorApp.Doc.InsertText(CBUF, 44, 71, "■■ " & N(ASS(2), FI(1)).ToString("0") & " Ø " &
                        (FI(1) * 1000.0).ToString("0") & " " & (LOKH * 1000.0).ToString("0") &
                        " ■■■■+■■■■■■")
        End If

        synolorApp.Doc.AddText(CBUF)
        CBUF = (StrDup(RADL, " "))
        If OKV Then
            CBUF = synolorApp.Doc.InsertText(CBUF, 3, 3, ".")
        End If
        CBUF = synolorApp.Doc.InsertText(CBUF, 13, 13, "ǁ")
        CBUF = synolorApp.Doc.InsertText(CBUF, 29, 29, ".")
        If OKH Then
            CBUF = synolorApp.Doc.InsertText(CBUF, 65, 65, ".")
        End If
        synolorApp.Doc.AddText(CBUF)

        RITBBK121(CBUF, RADRET)

        CBUF = (StrDup(RADL, " "))
        If OKV Then
            ' Prints 2·ZS − 0.8·HS. With ZS 1.645 and HS 2.8 that is 1.05 m, shown as 1050.
            CBUF = synolorApp.Doc.InsertText(CBUF, 3, 7, "^" & ((2 * ZSV - 0.8 * HSV) * 1000.0).ToString("0"))

        End If
        CBUF = synolorApp.Doc.InsertText(CBUF, 13, 13, "ǁ")
        CBUF = synolorApp.Doc.InsertText(CBUF, 29, 29, ".")
        If OKH Then
            CBUF = synolorApp.Doc.InsertText(CBUF, 65, 69, "^" & ((2 * ZSH - 0.8 * HSH) * 1000.0).ToString("0"))
        End If
        synolorApp.Doc.AddText(CBUF)

        'Tvärkraftsarmering 
        RITBBK122(N(ASF(3), FI(3)), FI(3), CBUF, RADRET)
        RITBBK121(CBUF, RADRET)
        RITBBK121(CBUF, RADRET)
        ' Each zone's stirrup count is its area per metre, the larger of the zone's ASV and
        ' ASUPPH, times the zone length, divided into bars. The zones run 0–LASV(1),
        ' LASV(1)–LASV(2), LASV(2)–LASV(3) and LASV(3)–L.
        N1 = N(Math.Max(ASV(1), ASUPPH) * LASV(1), FI(3))
        CBUF = "/ " & N1.ToString("0") & " Ø " & (FI(3) * 1000.0).ToString("0") & "  >"
        Dim VSTR As String

        VSTR = (LASV(1) * 1000.0).ToString("0")
        CBUF = CBUF + VSTR
        N1 = N(Math.Max(ASV(2), ASUPPH) * (LASV(2) - LASV(1)), FI(3))
        VSTR = "/ " & N1.ToString("0") & " Ø " & (FI(3) * 1000.0).ToString("0") & "  >"
        CBUF = CBUF + VSTR
        VSTR = (LASV(2) * 1000.0).ToString("0")
        CBUF = CBUF + VSTR
        N1 = N(Math.Max(ASV(3), ASUPPH) * (LASV(3) - LASV(2)), FI(3))
        VSTR = "/ " & N1.ToString("0") & " Ø " & (FI(3) * 1000.0).ToString("0") & "  >"
        CBUF = CBUF + VSTR
        VSTR = (LASV(3) * 1000.0).ToString("0")

        CBUF = CBUF + VSTR

        N1 = N(Math.Max(ASV(4), ASUPPH) * (L - LASV(3)), FI(3))

        VSTR = "/ " & N1.ToString("0") & " Ø " & (FI(3) * 1000.0).ToString("0") & "  /"

        CBUF = CBUF + VSTR
        synolorApp.Doc.AddText(CBUF)

        RITBBK121(CBUF, RADRET)

        CBUF = StrDup(RADL, " ")
        CBUF = synolorApp.Doc.InsertText(CBUF, 13, 13, "ǁ")
        CBUF = synolorApp.Doc.InsertText(CBUF, 29, 33, "^" & (0.5 * HF * 1000.0).ToString("0"))
        synolorApp.Doc.AddText(CBUF)

        RITBBK121(CBUF, RADRET)
        RITBBK121(CBUF, RADRET)
        ' ASF(2) is counted in stirrup-diameter bars and ASF(1) in bottom-bar diameters.
        RITBBK122(N(ASF(2), FI(3)), FI(3), CBUF, RADRET)
        RITBBK121(CBUF, RADRET)
        RITBBK121(CBUF, RADRET)
        CBUF = StrDup(RADL, " ")

        CBUF = synolorApp.Doc.InsertText(CBUF, 13, 13, "ǁ")
        CBUF = synolorApp.Doc.InsertText(CBUF, 29, 33, "^" & (0.25 * HF * 1000.0).ToString("0"))
        synolorApp.Doc.AddText(CBUF)

        RITBBK121(CBUF, RADRET)
        RITBBK122(N(ASF(1), FI(2)), FI(2), CBUF, RADRET)
        RITBBK121(CBUF, RADRET)
        CBUF = StrDup(RADL, "―")
        CBUF = synolorApp.Doc.InsertText(CBUF, 1, 1, "+")
        CBUF = synolorApp.Doc.InsertText(CBUF, 10, 10, "+")
        CBUF = synolorApp.Doc.InsertText(CBUF, 62, 62, "+")
        CBUF = synolorApp.Doc.InsertText(CBUF, 71, 71, "+")
        synolorApp.Doc.AddText(CBUF)
        CBUF = StrDup(RADL, " ")
        CBUF = synolorApp.Doc.InsertText(CBUF, 1, 10, "| min    |")
        CBUF = synolorApp.Doc.InsertText(CBUF, 62, 71, "| min    |")
        synolorApp.Doc.AddText(CBUF)
        CBUF = StrDup(RADL, " ")
        CBUF = synolorApp.Doc.InsertText(CBUF, 1, 10, "| upplag |")
        CBUF = synolorApp.Doc.InsertText(CBUF, 62, 71, "| upplag |")
        synolorApp.Doc.AddText(CBUF)
        CBUF = StrDup(RADL, " ")
        Dim CR As String
        ' The minimum support widths are printed in mm inside the boxes at each end.
        CR = "|" & synolorApp.Doc.Format_Flyttal(UPPL(1) * 1000.0, 4, 0) & " mm |"

        CBUF = synolorApp.Doc.InsertText(CBUF, 1, 10, CR) + StrDup(RADL - 10, " ")
        CR = "|" & synolorApp.Doc.Format_Flyttal(UPPL(2) * 1000.0, 4, 0) & " mm |"
        CBUF = synolorApp.Doc.InsertText(CBUF, 62, 71, CR)

        synolorApp.Doc.AddText(CBUF)

        CBUF = StrDup(RADL, " ")
        CBUF = synolorApp.Doc.InsertText(CBUF, 1, 10, "+――――――――+")
        CBUF = synolorApp.Doc.InsertText(CBUF, 62, 71, "+――――――――+")
        synolorApp.Doc.AddText(CBUF)

    End Sub
    ''' <summary>
    ''' Writes a row with only the two markers. It overwrites CBUF, so the caller's buffer holds
    ''' that row afterwards.
    ''' </summary>
    Public Sub RITBBK121(ByRef CBUF As String, ByRef RADRET As Integer)
        '******************************************
        '*   Tom rad                              *
        '******************************************
        Dim RADL As Integer
        RADL = 71

        CBUF = StrDup(RADL, " ")
        CBUF = synolorApp.Doc.InsertText(CBUF, 13, 13, "ǁ")
        CBUF = synolorApp.Doc.InsertText(CBUF, 29, 29, ".")
        synolorApp.Doc.AddText(CBUF)

    End Sub

    ''' <summary>
    ''' Writes a row filled with ■ and places the bar count and diameter in mm at columns 31–41.
    ''' </summary>
    Public Sub RITBBK122(ByRef N As Integer, ByRef FI As Single, ByRef CBUF As String, ByRef RADRET As Integer)
        '*******************************************************
        '*    Rad med armering
        '*******************************************************
        Dim RADL As Integer
        RADL = 71
        CBUF = StrDup(RADL, "■")
        CBUF = synolorApp.Doc.InsertText(CBUF, 13, 13, "ǁ")
        CBUF = synolorApp.Doc.InsertText(CBUF, 29, 29, "⃝")
        CBUF = synolorApp.Doc.InsertText(CBUF, 31, 41, " " & N.ToString() & " Ø " & (FI * 1000.0).ToString("0"))
        synolorApp.Doc.AddText(CBUF)

    End Sub

    ''' <summary>
    ''' Divides an area by one bar's area π·fi²/4. CInt rounds to the nearest integer, with ties to
    ''' even, not up. Example: 0.001 m² of 16 mm bars is 4.97, giving 5, and 0.0011 m² is 5.47, also
    ''' giving 5. A zero diameter with a nonzero area makes CInt throw OverflowException.
    ''' </summary>
    Function N(ByRef AS_ As Single, ByRef FI As Single) As Integer
        Return CInt(AS_ / (System.Math.PI * FI ^ 2 / 4))
    End Function
End Class
