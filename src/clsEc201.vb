' Runs one reinforced concrete section design under axial force and bending, then reports it. calc
' re-initialises the top and bottom bars and stirrups from BetongMaterial, generates the geometry
' of Tvarsnitt and calls SectionDimConcrete in the form that DimMetod selects. The resulting
' depths and areas are stored as position 1 in AsResult, BendingData.z is kept in Z, and the bar
' layers are rebuilt in DrawReinforcement. Report prints the inputs and then AsResult with Z, so
' calc must run before it.
Option Strict Off
Option Explicit On
Public Class clsEc201
    Public BetongMaterial As clsConcreteMaterial
    Public Snittkrafter As clsSnittKrafter
    Public Tvarsnitt As clsSection
    Public AntalJarnPerLager As clsRebarArrange
    Public DimMetod As clsSecDimMethod
    Public Graphics As clsGraphics
    Public OkMiljo As clsSS137010
    Public UkMiljo As clsSS137010
    ' Armeringsdata
    Public DrawReinforcement As clsDrawReinforcement
    Public SectionDimConcrete As clsSectionConcreteULS
    Public AsTop As clsRebar
    Public AsBottom As clsRebar
    Public Stirrups As clsStirrup
    ''' <summary>
    ''' This receives AsTop and AsBottom at construction, so those two must be created before it.
    ''' </summary>
    Public AsResult As clsAsCalcBuffer
    ''' <summary>
    ''' Set by calc from BendingData.z and passed on by ReportResult.
    ''' </summary>
    Protected Z As Single
    Public Sub New()
        BetongMaterial = New clsConcreteMaterial
        Snittkrafter = New clsSnittKrafter
        Tvarsnitt = New clsSection
        AntalJarnPerLager = New clsRebarArrange
        DimMetod = New clsSecDimMethod
        Graphics = New clsGraphics
        OkMiljo = New clsSS137010
        UkMiljo = New clsSS137010

        DrawReinforcement = New clsDrawReinforcement
        SectionDimConcrete = New clsSectionConcreteULS
        AsTop = New clsRebar
        AsBottom = New clsRebar
        Stirrups = New clsStirrup
        AsResult = New clsAsCalcBuffer(AsTop, AsBottom)
    End Sub
    Public Overridable Sub Initialize()
        OkMiljo.Kant = enumKant.eok
        UkMiljo.Kant = enumKant.euk
    End Sub
    ''' <summary>
    ''' The flag is taken before calc and SetIndataParam run, so it reflects the state before this
    ''' call; every call also recalculates and writes the input parameters back. DimMetod and the
    ''' two exposure objects do not count toward the flag.
    ''' </summary>
    Public Function Modifierad() As Boolean
        Modifierad = BetongMaterial.Modifierad Or Snittkrafter.Modifierad Or Tvarsnitt.Modifierad Or AntalJarnPerLager.Modifierad
        calc()
        SetIndataParam()
    End Function
    Public Overridable Sub SetIndataParam()

        '---Set
        BetongMaterial.SetIndataParam()
        Snittkrafter.SetIndataParam()
        Tvarsnitt.SetIndataParam()
        AntalJarnPerLager.SetIndataParam()
        DimMetod.SetIndataParam()
        OkMiljo.SetIndataParam()
        UkMiljo.SetIndataParam()
    End Sub
    Public Overridable Sub GetIndataParam()

        '---Set
        BetongMaterial.GetIndataParam()
        Snittkrafter.GetIndataParam()
        Tvarsnitt.GetIndataParam()
        AntalJarnPerLager.GetIndataParam()
        DimMetod.GetIndataParam()
        OkMiljo.GetIndataParam()
        UkMiljo.GetIndataParam()
    End Sub
    Public Overridable Function calc() As Boolean
        Dim NDIM, MDIM As Single
        Dim CODE As enumRebarStatusCode

        ' The bars and stirrups are re-initialised on every calc from the current section height,
        ' covers and diameters.
        With BetongMaterial
            '----Armeringsdata
            AsTop.Init(enumSectionSide.eTop, Tvarsnitt.h.num, .ArmeringOk.diam.num, .CmOk.num, .ArmeringByg.diam.num, .Dmax.num)
            AsTop.Desc = .ArmeringOk.Lista.text
            AsBottom.Init(enumSectionSide.eBottom, Tvarsnitt.h.num, .ArmeringUk.diam.num, .CmUk.num, .ArmeringByg.diam.num, .Dmax.num)
            AsBottom.Desc = .ArmeringUk.Lista.text
            Stirrups.Init(.ArmeringByg.diam.num)
            Stirrups.Desc = .ArmeringByg.Lista.text

        End With
        With Snittkrafter
            ' -----  beräkningsvärden
            MDIM = .SMdBrott.num
            NDIM = .SNdBrott.num
        End With
        With SectionDimConcrete
            .AsTop = AsTop
            .AsBottom = AsBottom
            .Section = Tvarsnitt
            .Section.GenSection()  'Generate Geometry
            .Concrete = BetongMaterial.Betong
            ' If eSecDimMethod matches no case, no design runs and CODE keeps its default value.
            Select Case DimMetod.eSecDimMethod
                Case enumSecDimMethod.Dimension
                    ' Forces are divided by 1000, turning the kN and kNm of the input into MN and
                    ' MNm.
                    CODE = .SingleReinforced(NDIM / 1000, MDIM / 1000, .Section.h.num, Snittkrafter.en.num)
                Case enumSecDimMethod.Given
                    CODE = .CompressionBarsGiven(NDIM / 1000, MDIM / 1000, .Section.h.num, Snittkrafter.en.num, DimMetod.NoOfBars.num)
                Case enumSecDimMethod.Symmetric
                    CODE = .Symmetric(NDIM / 1000, MDIM / 1000, .Section.h.num, Snittkrafter.en.num)
            End Select

            Z = .BendingData.z

            ' The results are saved as position 1 whatever the status code.
            AsResult.DataAccess(1, .AsTop.d, .AsTop.Area, .AsBottom.d, .AsBottom.Area, "SAVE")

            ''ritning

            DrawReinforcement.bars = New List(Of TypeBar)

            ' The bar list is created anew on each calc, with top layers added before bottom ones.
            For Each lager As TypeBar In .AsTop.GetListOfBars(.Section)
                DrawReinforcement.bars.Add(lager)
            Next

            For Each lager As TypeBar In .AsBottom.GetListOfBars(.Section)
                DrawReinforcement.bars.Add(lager)
            Next

        End With

        ' Any status other than Ok shows a message and returns False, after the results have
        ' already been saved and the bars listed.
        If CODE = enumRebarStatusCode.Ok Then
            Return True
        Else
            MsgBox("Calc: " & RebarStatusCode(CODE), MsgBoxStyle.Critical)
            Return False
        End If
    End Function
    Public Overridable Sub Report()
        synolorApp.Doc.AddRub("Drag- & tryckarmering")
        ReportInput()
        ReportResult()
    End Sub
    Public Overridable Sub ReportInput()
        BetongMaterial.UtMaterial(SectionDimConcrete.AsTop, SectionDimConcrete.AsBottom, Stirrups)
        Tvarsnitt.Report()
    End Sub
    Protected Sub ReportResult()
        With Snittkrafter
            AsResult.Report(.SNdBrott.num, .SMdBrott.num, Snittkrafter.en.num, Tvarsnitt, Z)
        End With
    End Sub
End Class
