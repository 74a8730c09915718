' Computes a column's second-order moment by magnifying the first-order moment with a critical
' buckling load, which is derived from a nominal bending stiffness, and writes the inputs and
' intermediate results to a report. SetLcr must run first to fix the buckling length and minimum
' eccentricity. CalcIs must run with Ztp already set so that the reinforcement inertia is known.
' MII then fills the private fields that Report prints afterwards. SetIndataParam and
' GetIndataParam copy six of the inputs to and from synolorApp.InputParam under matching keys.
Option Explicit On
Imports System.Math


Public Class clsPelare

    Public NEd_SLS As New clsFlyttal
    Public MEd_SLS As New clsFlyttal

    ''' <summary>
    ''' Buckling length, written only by SetLcr and read by MII and Report; it stays 0 until SetLcr
    ''' runs.
    ''' </summary>
    Private Lcr As Single = 0

    Public Kryptal As New clsFlyttal
    Public Krokningsfordelning As New clsAlternativLista
    Public PelarLangd As New clsFlyttal
    Public AntalPelare As New clsFlyttal
    Public Euler As New clsAlternativLista
    Public Ic As Single
    Public Ac As Single
    Public Ztp As Single  'Skall sättas externt innan anrop till MII.
    ''' <summary>
    ''' Written only by CalcIs; until then it is 0, so EI in MII gets no reinforcement term.
    ''' </summary>
    Private I_s As Single  'Tröghetsmomentet hos armeringen.
    ''' <summary>
    ''' Set by SetLcr; MII adds it to the inclination eccentricity from esned.
    ''' </summary>
    Private e0 As Single 'Minsta excentricitet.

    'Konstanter
    Private Const Es As Single = 200000.0

    Private Const gamma As Single = 1.5 ' Partialkoefficient för betong.
    Private Const gammacE As Single = 1.2 ' Partialkoefficient för betongens elasticitetsmodul.

    'Effektivt krypningstal.
    Private FIeff_betong As Single
    'Nominell böjstyvhet.
    Private EI As Single
    'Faktor beroende på momentfördelningen.
    Private beta As Single
    'Slankhet.
    Private lambda As Single
    'Kritisk knäcklast.
    Private Ncr As Single
    'Första ordningens moment inklusive excentriciteter.
    Private M0Ed As Single

    ''' <summary>
    ''' Sets each numeric input's allowed range, display format and default, and fills the two
    ''' option lists in the order that the index checks in MII, SetLcr and esned rely on.
    ''' </summary>
    Sub New()

        NEd_SLS.MinTal = -10000
        NEd_SLS.MaxTal = 0
        NEd_SLS.FormatTal = "#0.00"
        NEd_SLS.num = -100

        MEd_SLS.MinTal = 0
        MEd_SLS.MaxTal = 1000
        MEd_SLS.FormatTal = "#0.00"
        MEd_SLS.num = 90

        Kryptal.MinTal = 0
        Kryptal.MaxTal = 10
        Kryptal.FormatTal = "#0.00"
        Kryptal.num = 2.0

        ' Indexes 0 to 3 here select DD = 12, 9.6, 10 and 8 in MII.
        Krokningsfordelning.MaxAntal = 4
        Krokningsfordelning.AddItem = "Triangulär"
        Krokningsfordelning.AddItem = "Parabolisk"
        Krokningsfordelning.AddItem = "Sinusformad"
        Krokningsfordelning.AddItem = "Rektangulär"
        Krokningsfordelning.Index = 0

        ' Entries follow enumEuler order, so Euler.Index compares directly with its members; no
        ' Index is set here.
        Euler.MaxAntal = 3
        Euler.AddItem = "Pendel"
        Euler.AddItem = "Konsol stagad"
        Euler.AddItem = "Konsol"

        PelarLangd.MinTal = 0
        PelarLangd.MaxTal = 20
        PelarLangd.FormatTal = "0.0"
        PelarLangd.num = 10.0

        AntalPelare.MinTal = 0
        AntalPelare.MaxTal = 30
        AntalPelare.FormatTal = "0"
        AntalPelare.num = 1

    End Sub

    ''' <summary>
    ''' Maps the Euler choice to 1.0, 0.8 or 2.1 times PelarLangd; an index outside the three cases
    ''' leaves Lcr unchanged.
    ''' </summary>
    Public Sub SetLcr(h As Single)

        Select Case Euler.Index

            Case enumEuler.eEulerPendel
                Lcr = PelarLangd.num
            Case enumEuler.eEulerKonsolStagad
                Lcr = PelarLangd.num * 0.8
            Case enumEuler.eEulerKonsol
                Lcr = PelarLangd.num * 2.1
        End Select

        ' Example: h = 0.9 gives h/30 = 0.03, above 0.02, so e0 = 0.03; any h up to 0.6 gives
        ' 0.02.
        e0 = Math.Max(0.02, h / 30.0F)

    End Sub

    ''' <summary>
    ''' Returns a status code and passes the moment back through MII_res; the other ByRef arguments
    ''' are only read. Uses Lcr and e0 from SetLcr and I_s from CalcIs, and leaves M0Ed,
    ''' FIeff_betong, lambda, EI, beta and Ncr in fields for Report.
    ''' </summary>
    Public Function MII(ByRef MEdULS As Single, ByRef NEd As Single, ByRef MEdSLS As Single, ByRef fck As Single, ByRef Ecd As Single, ByRef MII_res As Single) As enumRebarStatusCode

        'Moment från excentrisk last.
        M0Ed = MEdULS + Abs(NEd) * (e0 + esned())

        'Effektivt krypningstal
        If Abs(MEdSLS) > 0.001 Then
            ' Creep is scaled by the service-to-ultimate moment ratio; e.g. Kryptal 2.0 with
            ' moments 45 and 90 gives 1.0. A near-zero service moment uses the full creep number.
            FIeff_betong = Kryptal.num * Abs(MEdSLS / MEdULS)
        Else
            FIeff_betong = Kryptal.num
        End If

        'Hjälpvariabler
        Dim sigma_c_SLS_qp As Single
        Dim alpha As Single
        Dim fcd As Single
        Dim nrel As Single

        alpha = 1.0
        ' Example: fck = 30 gives Sqrt(1.5) ≈ 1.22.
        sigma_c_SLS_qp = Sqrt(fck / 20.0F)
        fcd = fck / gamma
        'Relativ normalkraft
        nrel = Abs(NEd) / (Ac * fcd)
        ' Slenderness is Lcr over the radius of gyration Sqrt(Ic/Ac).
        lambda = Lcr / Sqrt(Ic / Ac)
        Dim sigma_c_eff As Single
        ' Capped at 0.2; e.g. nrel 0.3 and lambda 50 give 15/170 ≈ 0.088, below the cap.
        sigma_c_eff = Min(nrel * lambda / 170.0F, 0.2)
        'Faktor för betongens bidrag till böjstyvheten.
        Dim multproduct As Single
        ' Higher effective creep lowers this factor and so only the concrete part of EI; the
        ' reinforcement term is not reduced.
        multproduct = sigma_c_SLS_qp * sigma_c_eff / (1 + FIeff_betong)

        'Nominell böjstyvhet.
        EI = multproduct * Ecd * Ic + alpha * Es * I_s
        'Faktor beroende på momentfördelningen.
        Dim DD As Single
        Select Case Krokningsfordelning.Index
            Case 0 ' Triangulär 
                DD = 12.0
            Case 1 ' Parabolisk
                DD = 9.6
            Case 2 ' Sinus
                DD = 10.0
            Case 3 ' Rektangulär
                DD = 8.0
        End Select

        ' Example: the triangular case gives beta = 9.87/12 ≈ 0.82, the sinusoidal case ≈ 0.99.
        beta = PI ^ 2 / DD
        'Kritisk knäcklast, N cr
        Ncr = PI ^ 2 * EI / Lcr ^ 2
        ' When |NEd| exceeds Ncr the magnifier would turn negative, so a fixed factor of 3 is
        ' returned together with the instability status.
        If Ncr < Abs(NEd) Then
            MII_res = M0Ed * 3.0
            MII = enumRebarStatusCode.ColumnInstable
        Else
            'Förstorat moment med hänsyn till andra ordningens effekter.
            MII_res = M0Ed * (1.0 + beta / (Ncr / Abs(NEd) - 1.0))
            ' Example for the magnified moment: Ncr four times |NEd| with beta 0.82 gives M0Ed ×
            ' (1 + 0.82/3) ≈ 1.27 × M0Ed.
            MII = enumRebarStatusCode.Ok
        End If

    End Function

    ''' <summary>
    ''' Sums each reinforcement area times its squared distance from Ztp, so Ztp must be set first;
    ''' e.g. dok 0.05, Ztp 0.30 and area 0.001 add 0.0625 × 0.001.
    ''' </summary>
    Public Sub CalcIs(ByRef dok As Single, ByRef ArmAreaOk As Single, ByRef duk As Single, ByRef ArmAreaUk As Single)

        I_s = (dok - Ztp) ^ 2 * ArmAreaOk + (duk - Ztp) ^ 2 * ArmAreaUk

    End Sub

    ''' <summary>
    ''' Returns an inclination eccentricity for the cantilever case only, else 0; MII adds it to e0.
    ''' </summary>
    Public Function esned() As Single

        If Euler.Index = enumEuler.eEulerKonsol Then
            Dim k As Single = AntalPelare.num 'Antal samverkande pelare.
            Dim kw0 As Single
            Dim alpham As Single
            ' 2/Sqrt(L) clamped to the range 2/3 to 1; e.g. L = 10 gives 0.63, raised to 0.667.
            kw0 = Min(Max(2 / Sqrt(PelarLangd.num), 2 / 3), 1.0)
            ' More cooperating columns lower this toward Sqrt(0.5); one column gives 1, so L = 10
            ' returns 0.005 × 0.667 × 10 ≈ 0.033.
            alpham = Sqrt(0.5 * (1 + 1 / k))
            Return 0.5 / 100.0 * kw0 * alpham * PelarLangd.num
        Else
            Return 0.0
        End If

    End Function


    ''' <summary>
    ''' Stores six inputs under keys that GetIndataParam reads back, so the two methods must change
    ''' together.
    ''' </summary>
    Public Sub SetIndataParam()


        synolorApp.InputParam.SetIndataParamSingle(enumInPar.eLastKomb_MEd2_Lengd, PelarLangd.num, 0, 0)
        synolorApp.InputParam.SetIndataParamSingle(enumInPar.eLastKomb_MEd2_FI_betong, Kryptal.num, 0, 0)
        synolorApp.InputParam.SetIndataParamInteger(enumInPar.eLastKomb_MEd2_Randvillkor, Krokningsfordelning.Index, 0, 0)
        synolorApp.InputParam.SetIndataParamInteger(enumInPar.ePelare_euler, Euler.Index, 0, 0)
        synolorApp.InputParam.SetIndataParamSingle(enumInPar.eSnittkraft_Bruks_rad_SNd, NEd_SLS.num, 0, 0)
        synolorApp.InputParam.SetIndataParamSingle(enumInPar.eSnittkraft_bruks_rad_Smdy, MEd_SLS.num, 0, 0)

    End Sub
    Public Sub GetIndataParam()


        PelarLangd.num = synolorApp.InputParam.GetIndataParamSingle(enumInPar.eLastKomb_MEd2_Lengd, 0, 0)
        Kryptal.num = synolorApp.InputParam.GetIndataParamSingle(enumInPar.eLastKomb_MEd2_FI_betong, 0, 0)
        Krokningsfordelning.Index = synolorApp.InputParam.GetIndataParamInteger(enumInPar.eLastKomb_MEd2_Randvillkor, 0, 0)
        Euler.Index = synolorApp.InputParam.GetIndataParamInteger(enumInPar.ePelare_euler, 0, 0)
        NEd_SLS.num = synolorApp.InputParam.GetIndataParamSingle(enumInPar.eSnittkraft_Bruks_rad_SNd, 0, 0)
        MEd_SLS.num = synolorApp.InputParam.GetIndataParamSingle(enumInPar.eSnittkraft_bruks_rad_Smdy, 0, 0)

    End Sub


    ''' <summary>
    ''' Prints the fields left by the last SetLcr and MII calls, so it must run after them; ULS
    ''' forces and the axial-force eccentricity are passed in.
    ''' </summary>
    Public Sub Report(MEdULS As Single, NEdULS As Single, Nexc As Single)

        Dim texten() As String = {"Pelarlängd............................ ---.-- m",
                                  "Kryptal............................... ---.-- ",
                                  "NEd SLS............................... ---.-- kN",
                                  "MEd SLS............................... ---.-- kNm",
                                  "NEd ULS............................... ---.-- kN",
                                  "MEd ULS............................... ---.-- kNm",
                                  "Normalkraftens excentricitet.......... ---.-- mm",
                                  "Snedställning, ei..................... ---.-- mm",
                                  "Minsta excentricitet, e0.............. ---.-- mm",
                                  "Effektivt kryptal..................... ---.-- ",
                                  "Knäcklängd, l0........................ ---.-- m",
                                  "Lambda................................ ---.-- ",
                                  "Böjstyvheten, EI...................... ---.-- kNm2",
                                  "Beta.................................. ---.-- ",
                                  "Kritisk knäcklast, NB................. ---.-- kN",
                                  "M0Ed.................................. ---.-- kNm"}

        synolorApp.Doc.AddRows(2)
        synolorApp.Doc.AddText("Andra ordningen, " & Krokningsfordelning.text & " momentfördelning..@")
        synolorApp.Doc.AddRows(1)
        synolorApp.Doc.AddWrite({"A", "T40", "F6.2"}, {texten(0), PelarLangd.num})
        synolorApp.Doc.AddWrite({"A", "T40", "F6.2"}, {texten(1), Kryptal.num})
        synolorApp.Doc.AddRows(1)
        synolorApp.Doc.AddWrite({"A", "T40", "F6.0"}, {texten(2), NEd_SLS.num})
        synolorApp.Doc.AddWrite({"A", "T40", "F6.0"}, {texten(3), MEd_SLS.num})
        synolorApp.Doc.AddWrite({"A", "T40", "F6.0"}, {texten(4), NEdULS})
        synolorApp.Doc.AddWrite({"A", "T40", "F6.0"}, {texten(5), MEdULS})
        synolorApp.Doc.AddWrite({"A", "T40", "F6.0"}, {texten(6), Nexc * 1000})
        synolorApp.Doc.AddRows(1)
        ' Matches esned, which is nonzero only for the cantilever case.
        If Euler.Index = enumEuler.eEulerKonsol Then
            synolorApp.Doc.AddWrite({"A", "T40", "F6.0"}, {texten(7), esned() * 1000})
        End If
        synolorApp.Doc.AddWrite({"A", "T40", "F6.0"}, {texten(8), e0 * 1000})
        synolorApp.Doc.AddWrite({"A", "T40", "F6.2"}, {texten(9), FIeff_betong})
        synolorApp.Doc.AddWrite({"A", "T40", "F6.1"}, {texten(10), Lcr})
        synolorApp.Doc.AddWrite({"A", "T40", "F6.1"}, {texten(11), lambda})
        synolorApp.Doc.AddRows(1)
        ' Multiplied by 1000 to reach the printed units, as the eccentricities are for
        ' millimetres.
        synolorApp.Doc.AddWrite({"A", "T40", "F6.0"}, {texten(12), EI * 1000})
        synolorApp.Doc.AddWrite({"A", "T40", "F6.2"}, {texten(13), beta})
        synolorApp.Doc.AddWrite({"A", "T40", "F6.0"}, {texten(14), Ncr * 1000})
        synolorApp.Doc.AddWrite({"A", "T40", "F6.1"}, {texten(15), M0Ed * 1000})

    End Sub

    ''' <summary>
    ''' Values 0, 1 and 2 match the order entries are added to Euler in New.
    ''' </summary>
    Protected Enum enumEuler As Integer
        eEulerPendel
        eEulerKonsolStagad
        eEulerKonsol
    End Enum

End Class
