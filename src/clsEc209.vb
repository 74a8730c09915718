' Computes the tension forces F1 and F2 in two reinforcement groups, A1 and A2, from the loads VEd
' and HEd, converts each force into a required steel area and bar count, and prints inputs and
' results. Inputs come from the PelarTopp and BetongMaterial objects, and calc stores its results
' in private fields that report reads, so calc must run before report. Modifierad reruns calc and
' then writes every input group back to the shared input store. GetIndataParam fills the same
' objects from that store.
Option Strict Off
Option Explicit On

Public Class clsEc209

    Public PelarTopp As New clsPelarTopp
    Public BetongMaterial As New clsConcreteMaterial
    Public Graphics As New clsGraphics
    Public OkMiljo As New clsSS137010
    Public UkMiljo As New clsSS137010

    Public AsTop As New clsRebar ' Armering i överkant
    Private F1 As Single ' Dragkraft i A 1 enligt BU 31 figur 4a, sid 43. Använd ENBE Bygg: Avsnitt AElementregler/Spänningar i betongen förorsakade av lokala laster, sid 26 - 43
    Private F2 As Single ' Dragkraft i A 2 enligt BU 31 figur 4a, sid 43. Använd ENBE Bygg: Avsnitt AElementregler/Spänningar i betongen förorsakade av lokala laster, sid 26 - 43
    Private AsAreaLayer_1 As Single ' Erforderlig armeringsarea av A1-armering
    Private AsAreaLayer_2 As Single ' Erforderlig armeringsarea av A2-armering
    Private NoOfBarsLayer_1 As Integer ' Nödvändigt antal stänger i överkant
    Private NoOfBarsLayer_2 As Integer ' Nödvändigt antal stänger i underkant

#Region "Initialize" '=====================================================================

    ''' <summary>
    ''' OkMiljo and UkMiljo are the same class, so this call is what marks one as the top edge and
    ''' the other as the bottom edge.
    ''' </summary>
    Sub Initialize()
        OkMiljo.Kant = enumKant.eok
        UkMiljo.Kant = enumKant.euk
    End Sub

#End Region

#Region "Modifierad" '====================================================================

    ''' <summary>
    ''' Returns only BetongMaterial's modified flag, but recalculates and writes all inputs back
    ''' whatever the flag is.
    ''' </summary>
    Function Modifierad() As Boolean
        Modifierad = BetongMaterial.Modifierad
        calc()
        SetIndataParam()
    End Function

    ''' <summary>
    ''' SetIndataParam and GetIndataParam cover the same four objects, so a new input group has to
    ''' be added to both or it will be saved but not reloaded.
    ''' </summary>
    Sub SetIndataParam()
        Call BetongMaterial.SetIndataParam()
        Call PelarTopp.SetIndataParam()
        Call OkMiljo.SetIndataParam()
        Call UkMiljo.SetIndataParam()
    End Sub

    Sub GetIndataParam()
        Call BetongMaterial.GetIndataParam()
        Call PelarTopp.GetIndataParam()
        Call OkMiljo.GetIndataParam()
        Call UkMiljo.GetIndataParam()
    End Sub
#End Region

#Region "Calculate" '=========================================================================
    Function calc() As Boolean
        Dim DprPelare As Single  ' Pelardiameter eller bredden beroende på pelarens form

        ' For typ "D" the width is half of l, so the default l = 0.3 gives 0.15; every other type
        ' uses a.
        If PelarTopp.typ.Value = "D" Then
            DprPelare = PelarTopp.l.num / 2 ' Circle pillar, half pillar-diameter
        Else
            DprPelare = PelarTopp.a.num ' Rectangular pillar
        End If

        ' Top layer A1reinforcements (fi)
        Dim cm As Single ' täckande betongskikt
        Dim ztp As Single
        Dim BarArea As Single

        With BetongMaterial ' Pelartopp
            ' AsTop is rebuilt on every calc from h1 and BetongMaterial's top bar diameter, top
            ' cover, ArmeringByg diameter and Dmax.
            AsTop.Init(enumSectionSide.eTop, PelarTopp.h1.num, .ArmeringOk.diam.num, .CmOk.num, .ArmeringByg.diam.num, .Dmax.num)
            AsTop.Desc = .ArmeringOk.Lista.text
        End With

        ' Area of one bar; fi = 0.016 gives about 2.01e-4.
        BarArea = Math.PI * AsTop.fi ^ 2 / 4

        AsTop.Area = BarArea
        cm = AsTop.cm.ztp(0) 'towards the rebar, first layer

        '--------Two reinforcement layers, layer A1 and layer A2 --------
        'First layer
        F1 = PelarTopp.VEd.num * (1 - (PelarTopp.aprim / DprPelare)) / 3 + (PelarTopp.HEd.num * (1 + (2 * (cm + PelarTopp.h1.num)) / (3 * DprPelare)))
        ' report multiplies this area by 1000² and labels it mm², so it is held in m².
        AsAreaLayer_1 = F1 / (AsTop.fyd * 1000.0)
        ' Adding 0.5 before the implicit rounding conversion to Integer turns a fractional count
        ' into the next whole number: 2.3 becomes 2.8, which becomes 3.
        NoOfBarsLayer_1 = AsAreaLayer_1 / BarArea + 0.5
        'Second layer
        Dim cmLayer_2 As New List(Of Single)
        Dim i As Integer
        ' Depths of the A2 layers. Entry 0 is d2, and each later entry is one vertical spacing
        ' plus one bar diameter lower. For example, d2 0.13, spacing 0.02 and fi 0.016 give 0.13,
        ' 0.166, 0.202.
        cmLayer_2.Add(PelarTopp.d2.num)
        ' One layer for each of up to 99 bars, so CalcD never runs out of layers.
        For i = 1 To 98
            cmLayer_2.Add(cmLayer_2(i - 1) + AsTop.cm.vertical + AsTop.fi)
        Next i

        ' Tries bar counts from 1 upward. Each trial takes the mean depth of that many bars,
        ' recomputes F2 for it and stops at the first count that covers the bars F2 needs. If no
        ' count does, the results of the 99-bar trial remain.
        For i = 1 To 99
            Dim dA2 As Single ' Medelavstånd till A2-lagren
            ' Bars fill MaxSt per layer from the top layer down, so dA2 stays at d2 until i
            ' exceeds MaxSt.
            dA2 = CSng(CalcD(i, PelarTopp.MaxSt.num, cmLayer_2))
            '*      Second layer
            Dim x1 As Single
            Dim dz As Single
            Dim F2d As Single
            Dim F2b As Single
            Dim aPel As Single
            F2d = 0
            aPel = PelarTopp.a.num
            ' ztp starts at 0.2*a. Each pass then replaces it with a depth from the force divided
            ' by 2*b1*fcd*1000.
            ztp = 0.2 * aPel
            '*
            Dim iter As Integer
            iter = 0
            ' Fixed-point iteration on the lever dz = dA2 - ztp. Because ztp is computed from x1,
            ' the force before the pass, the second pass runs with ztp = 0. The loop stops when
            ' the force changes by less than 0.1, or after 201 passes.
            Do
                x1 = F2d
                dz = dA2 - ztp
                F2d = (1 / dz) * (PelarTopp.VEd.num * ((aPel * aPel / (DprPelare + aPel)) - (PelarTopp.a1.num / 4)) / 2 - PelarTopp.HEd.num * (PelarTopp.h1.num + ztp) / 2)
                ztp = x1 / (2 * PelarTopp.b1.num * BetongMaterial.Betong.fcd * 1000.0)
                iter = iter + 1
            Loop Until Math.Abs(F2d - x1) < 0.1 Or iter > 200

            '* Second layer
            F2b = 0
            ztp = 0.2 * aPel
            iter = 0
            ' Same iteration with the lever fixed at a instead of the A2 depth; between passes
            ' only ztp in the HEd term changes.
            Do
                x1 = F2b
                dz = PelarTopp.a.num
                F2b = (1 / dz) * (PelarTopp.VEd.num * ((aPel * aPel / (DprPelare + aPel)) - (PelarTopp.a1.num / 4)) / 2 - PelarTopp.HEd.num * (PelarTopp.h1.num + ztp) / 2)
                ztp = x1 / (2 * PelarTopp.b1.num * BetongMaterial.Betong.fcd * 1000.0)
                iter = iter + 1
            Loop Until Math.Abs(F2b - x1) < 0.1 Or iter > 200

            ' The larger of the two forces governs A2.
            F2 = Math.Max(F2d, F2b)

            AsAreaLayer_2 = F2 / (AsTop.fyd * 1000.0)
            ' Rounded the same way as layer 1. If this count fits within the i bars assumed for
            ' dA2, the search ends. Otherwise the next trial adds a bar, which can push bars into
            ' a deeper layer and raise dA2.
            NoOfBarsLayer_2 = AsAreaLayer_2 / BarArea + 0.5
            '-------------------------------------------
            If NoOfBarsLayer_2 <= i Then Exit For
        Next i

    End Function

    ''' <summary>
    ''' Mean of the layer depths, weighted by how many bars sit in each layer, with
    ''' MaxNoOfBarsPerLayer bars per layer from cmLevel2(0) on. Example: 6 bars, 4 per layer, depths
    ''' 0.13 and 0.166 give (4*0.13 + 2*0.166)/6 = 0.142. A per-layer maximum of zero or less keeps
    ''' the loop running forever, and zero bars gives 0/0.
    ''' </summary>
    Function CalcD(ByVal NoOfBars As Integer, ByVal MaxNoOfBarsPerLayer As Integer, ByVal cmLevel2 As List(Of Single)) As Object
        Dim totCm As Single
        Dim i As Integer
        Dim tempNoOfBars As Integer
        tempNoOfBars = NoOfBars
        totCm = 0
        i = 0
        Do While tempNoOfBars > 0
            If tempNoOfBars > MaxNoOfBarsPerLayer Then
                totCm = totCm + MaxNoOfBarsPerLayer * cmLevel2(i)
            Else
                totCm = totCm + tempNoOfBars * cmLevel2(i)
            End If
            tempNoOfBars = tempNoOfBars - MaxNoOfBarsPerLayer
            i = i + 1
        Loop
        CalcD = totCm / NoOfBars
    End Function

#End Region

#Region "Report" '===========================================================================
    ''' <summary>
    ''' Prints the inputs together with the results left by the last calc, and does not call calc
    ''' itself.
    ''' </summary>
    Sub report()
        Dim Text() As String ' Para text
        Dim text2() As String ' Allm. para text

        synolorApp.Doc.AddRub("Pelartopp")
        Call BetongMaterial.UtMaterial(AsTop)

        ' Each row is a label. AddWrite gets the format codes, the label and the value, with
        ' lengths multiplied by 1000 and rounded to the mm the labels show.
        ReDim Text(11)
        Text(0) = "Geometri och laster...............................................@"
        Text(1) = "Avståndet mellan upplag................................2*l ---- mm"
        Text(2) = "Avstånd från upplag till kant i balkens riktning.........a ---- mm"
        Text(3) = "Mått utkragande upplag..................................a´ ---- mm"
        Text(4) = "Bredd pelartopp..........................................b ---- mm"
        Text(5) = "Längd syll..............................................a1 ---- mm"
        Text(6) = "Bredd syll..............................................b1 ---- mm"
        Text(7) = "Höjd syll...............................................h1 ---- mm"
        Text(8) = "Avstånd ök pelare till A2,s första lager.................. ---- mm"
        Text(9) = "Max antal järn i varje lager av A2........................ -"
        Text(10) = "Dimensionerande kraftens vertikalkomposant.............VEd ----- kN"
        Text(11) = "Dimensionerande kraftens horisontalkomposant...........HEd ----- kN"
        synolorApp.Doc.AddRows(2)
        synolorApp.Doc.AddText(Text(0))
        synolorApp.Doc.AddRows(1)

        With PelarTopp ' Pelartopp
            ' Only typ "D" prints the l row, since only that type makes calc use l.
            If .typ.Value = "D" Then
                synolorApp.Doc.AddWrite({"A", "T60", "I4"}, Text(1), Math.Round(PelarTopp.l.num * 1000.0)) : synolorApp.Doc.AddWrite({"A", "T60", "I4"}, Text(2), Math.Round(PelarTopp.a.num * 1000.0))
            Else
                synolorApp.Doc.AddWrite({"A", "T60", "I4"}, Text(2), Math.Round(PelarTopp.a.num * 1000.0))
            End If
            synolorApp.Doc.AddWrite({"A", "T60", "I4"}, Text(3), Math.Round(PelarTopp.aprim * 1000.0)) : synolorApp.Doc.AddWrite({"A", "T60", "I4"}, Text(4), Math.Round(PelarTopp.b.num * 1000.0)) _
             : synolorApp.Doc.AddWrite({"A", "T60", "I4"}, Text(5), Math.Round(PelarTopp.a1.num * 1000.0)) _
             : synolorApp.Doc.AddWrite({"A", "T60", "I4"}, Text(6), Math.Round(PelarTopp.b1.num * 1000.0)) _
             : synolorApp.Doc.AddWrite({"A", "T60", "I4"}, Text(7), Math.Round(PelarTopp.h1.num * 1000.0)) _
             : synolorApp.Doc.AddWrite({"A", "T60", "I4"}, Text(8), Math.Round(PelarTopp.d2.num * 1000.0)) _
             : synolorApp.Doc.AddWrite({"A", "T60", "I2"}, Text(9), PelarTopp.MaxSt.num) _
             : synolorApp.Doc.AddWrite({"A", "T60", "F5.0"}, Text(10), PelarTopp.VEd.num) _
             : synolorApp.Doc.AddWrite({"A", "T60", "F5.0"}, Text(11), PelarTopp.HEd.num)
        End With

        ReDim text2(8)
        text2(0) = "Resultat pelartopp"
        text2(1) = "Övre armeringen A1............................................@"
        text2(2) = "Dragkraft F1........................................  ----.- kN"
        text2(3) = "Armeringsarea.......................................  ------ mm2"
        text2(4) = "Antal stänger.......................................  ------ st"
        text2(5) = "Undre armeringen A2..........................................@"
        text2(6) = "Dragkraft F2........................................  ----.- kN"
        text2(7) = "Armeringsarea.......................................  ------ mm2"
        text2(8) = "Antal stänger.......................................  ------ st"
        synolorApp.Doc.AddRows(2) : synolorApp.Doc.AddRub(text2(0))
        synolorApp.Doc.AddRows(1) : synolorApp.Doc.AddText(text2(1))
        synolorApp.Doc.AddRows(1) : synolorApp.Doc.AddWrite({"A", "T55", "F6.1"}, text2(2), F1) : synolorApp.Doc.AddWrite({"A", "T55", "I6"}, text2(3), Math.Round(AsAreaLayer_1 * 1000 ^ 2))
        synolorApp.Doc.AddWrite({"A", "T55", "I6"}, text2(4), NoOfBarsLayer_1)
        synolorApp.Doc.AddRows(1) : synolorApp.Doc.AddText(text2(5)) : synolorApp.Doc.AddRows(1) : synolorApp.Doc.AddWrite({"A", "T55", "F6.1"}, text2(6), F2) : synolorApp.Doc.AddWrite({"A", "T55", "I6"}, text2(7), Math.Round(AsAreaLayer_2 * 1000 ^ 2))
        synolorApp.Doc.AddWrite({"A", "T55", "I6"}, text2(8), NoOfBarsLayer_2)

    End Sub

#End Region

End Class
