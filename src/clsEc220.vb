''' <summary>
''' Column variant of the section design. Before the design call, calc copies Icon, Areacon and
''' ztpcon of Tvarsnitt into Pelare, calls Pelare.SetLcr with the height, and passes Pelare to each
''' design routine. The design's MEdII is kept and reported, scaled by 1000, in place of the input
''' moment. Only a ColumnInstable status makes calc return False.
''' </summary>
Public Class clsEc220
    Inherits clsEc201
    Public Pelare As New clsPelare
    ''' <summary>
    ''' Set by calc from SectionDimConcrete.MEdII and read by Report.
    ''' </summary>
    Dim MEdII As Single

    Public Overrides Sub Initialize()
        MyBase.Initialize()
        ' A negative normal force means compression, by the sign rule in SNd_ToolTipText.
        Snittkrafter.SNdBrott.num = -600.0#
        Snittkrafter.SMdBrott.num = 50.0#
        ' This reads Tvarsnitt.h, so the height must already hold its value. With h 0.5, en
        ' becomes -0.25, which is mid-depth when measured from the top with up positive.
        Snittkrafter.en.num = -Tvarsnitt.h.num / 2.0#
        Pelare.NEd_SLS.num = 0.0!
        Pelare.MEd_SLS.num = 0.0!
        Pelare.Kryptal.num = 1.5!
        Pelare.PelarLangd.num = 5.0!
        DimMetod.eSecDimMethod = enumSecDimMethod.Symmetric
    End Sub

    Public Overrides Sub SetIndataParam()
        '---Set
        MyBase.SetIndataParam()
        Pelare.SetIndataParam()
    End Sub
    Public Overrides Sub GetIndataParam()
        '---Set
        MyBase.GetIndataParam()
        Pelare.GetIndataParam()

    End Sub
    Public Overrides Function calc() As Boolean
        Dim NDIM, MDIM As Single
        Dim CODE As enumRebarStatusCode
        With Snittkrafter
            ' -----  beräkningsvärden
            MDIM = .SMdBrott.num
            NDIM = .SNdBrott.num
        End With
        With BetongMaterial
            '----Armeringsdata
            AsTop.Init(enumSectionSide.eTop, Tvarsnitt.h.num, .ArmeringOk.diam.num, .CmOk.num, .ArmeringByg.diam.num, .Dmax.num)
            AsTop.Desc = .ArmeringOk.Lista.text
            AsBottom.Init(enumSectionSide.eBottom, Tvarsnitt.h.num, .ArmeringUk.diam.num, .CmUk.num, .ArmeringByg.diam.num, .Dmax.num)
            AsBottom.Desc = .ArmeringUk.Lista.text
            Stirrups.Init(.ArmeringByg.diam.num)
            Stirrups.Desc = .ArmeringByg.Lista.text
        End With
        Pelare.Ic = Tvarsnitt.Icon
        Pelare.Ac = Tvarsnitt.Areacon
        Pelare.Ztp = Tvarsnitt.ztpcon

        ' Pelare gets its section values and SetLcr before the design routines, which take it as
        ' their last argument.
        Pelare.SetLcr(Tvarsnitt.h.num)
        With SectionDimConcrete
            .AsTop = AsTop
            .AsBottom = AsBottom
            .Section = Tvarsnitt
            .Section.GenSection()  'Generate Geometry
            .Concrete = BetongMaterial.Betong
            Select Case DimMetod.eSecDimMethod
                Case enumSecDimMethod.Dimension
                    ' Dimension is handled as given compression bars, with 2 in the place that
                    ' DimMetod.NoOfBars fills for Given.
                    CODE = .CompressionBarsGiven(NDIM / 1000, MDIM / 1000, .Section.h.num, Snittkrafter.en.num, 2, Pelare)
                Case enumSecDimMethod.Given
                    CODE = .CompressionBarsGiven(NDIM / 1000, MDIM / 1000, .Section.h.num, Snittkrafter.en.num, DimMetod.NoOfBars.num, Pelare)
                Case enumSecDimMethod.Symmetric
                    CODE = .Symmetric(NDIM / 1000, MDIM / 1000, .Section.h.num, Snittkrafter.en.num, Pelare)
            End Select

            ' Read only after the design call, which produces it.
            MEdII = .MEdII
            Z = .BendingData.z

            AsResult.DataAccess(1, .AsTop.d, .AsTop.Area, .AsBottom.d, .AsBottom.Area, "SAVE")

            ''ritning

            DrawReinforcement.bars = New List(Of TypeBar)
            For Each lager As TypeBar In .AsTop.GetListOfBars(.Section)
                DrawReinforcement.bars.Add(lager)
            Next
            For Each lager As TypeBar In .AsBottom.GetListOfBars(.Section)
                DrawReinforcement.bars.Add(lager)
            Next
        End With
        ' Every other status code, including other failures, returns True with no message.
        If CODE = enumRebarStatusCode.ColumnInstable Then
            MsgBox("Pelaren är inte stabil", MsgBoxStyle.Exclamation)
            Return False
        Else
            Return True
        End If

    End Function

    Public Overrides Sub Report()
        '---------------------------
        '--Pelarparametrar        --
        '---------------------------
        synolorApp.Doc.AddRub("Pelardimensionering")
        MyBase.ReportInput()
        Pelare.Report(Snittkrafter.SMdBrott.num, Snittkrafter.SNdBrott.num, Snittkrafter.en.num)
        With Snittkrafter
            ' MEdII times 1000 turns the design value back to the scale of the input moment.
            AsResult.Report(.SNdBrott.num, MEdII * 1000, Snittkrafter.en.num, Tvarsnitt, Z)
        End With

    End Sub
End Class
