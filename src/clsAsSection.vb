''' <summary>
''' Keeps section results per position in a dictionary keyed by the current stang and a position
''' number NR, and prints them as a report table. save creates or overwrites the entry for (stang,
''' NR). load copies an entry back into the caller's ByRef variables and arrays. Dmitt, DokLeft and
''' DokRight read single depths from fixed positions. Report loads positions 1 to ANTAL in turn and
''' writes rows through synolorApp.Doc. Set stang before saving or reading, since it is half of
''' every key; Asmaxmm2 and init act on entries of every stang.
''' </summary>
Public Class clsAsSection
    ''' <summary>
    ''' Changing this switches save, load and the depth readers to another set of entries without
    ''' removing any.
    ''' </summary>
    Public Property stang As Integer

    Private Structure structKey
        Dim STANG As Integer
        Dim NR As Integer
    End Structure
    ''' <summary>
    ''' Areas are held in m² and depths in m, since Report and Asmaxmm2 scale them by 10^6 and 1000.
    ''' Layer j sits at index j when the entry was filled by the list overload of save, and NLOK and
    ''' NLUK are the layer counts that Report loops over.
    ''' </summary>
    Public Structure structData
        Dim NEd, MEd, AreaTop, AreaBottom As Single
        Dim NoOfBarsTop As Integer
        Dim dtop As Single
        Dim NoOfBarsBottom As Integer
        Dim dbottom As Single
        Dim NLOK, NLUK As Integer
        Dim BarsTop As List(Of Single)
        Dim BarsBottom As List(Of Single)
    End Structure
    Private list As New Dictionary(Of structKey, structData)

    Public Property szTextOk As List(Of String)
    Public Property szTextUk As List(Of String)

    Public Sub New()
    End Sub
    Public Sub init()
        list.Clear()

    End Sub
    ''' <summary>
    ''' Returns the largest AreaTop or AreaBottom over all entries, in mm². An empty store gives 0;
    ''' a largest area of 0.000402 m² gives 402.
    ''' </summary>
    Public Function Asmaxmm2()
        Dim AS_max As Single = 0

        For Each kvp As KeyValuePair(Of structKey, structData) In list
            AS_max = Math.Max(Math.Max(AS_max, kvp.Value.AreaTop), kvp.Value.AreaBottom)
        Next
        Return (AS_max * 10 ^ 6)   ' mm2
    End Function
    ''' <summary>
    ''' If no entry exists for (stang, NR), every ByRef argument keeps its value. Otherwise each
    ''' array is zeroed and then filled from index 0 with the stored list, so the array must be at
    ''' least as long as that list.
    ''' </summary>
    Public Sub load(ByRef NR As Integer, ByRef NEd As Single, ByRef MEd As Single, ByRef AreaTop As Single, ByRef AreaBottom As Single, ByRef NoOfBarsTop As Integer, ByRef dtop As Single, ByRef NoOfBarsBottom As Integer, ByRef dbottom As Single, ByRef NLOK As Integer, ByRef BarsTop() As Single, ByRef NLUK As Integer, ByRef BarsBottom() As Single)
        Dim key_load As New structKey
        Dim data As New structData
        Dim i As Integer
        key_load.STANG = stang
        key_load.NR = NR
        If list.TryGetValue(key_load, data) Then
            NEd = data.NEd
            MEd = data.MEd
            AreaTop = data.AreaTop
            AreaBottom = data.AreaBottom
            NoOfBarsTop = data.NoOfBarsTop
            dtop = data.dtop
            NoOfBarsBottom = data.NoOfBarsBottom
            dbottom = data.dbottom
            NLOK = data.NLOK
            NLUK = data.NLUK
            i = 0
            ' Zeroing first keeps counts from an earlier, longer entry out of the tail of the
            ' array.
            Array.Clear(BarsTop, 0, BarsTop.Count)
            For Each NoOfBars As Single In data.BarsTop
                BarsTop(i) = NoOfBars
                i += 1
            Next
            i = 0
            Array.Clear(BarsBottom, 0, BarsBottom.Count)
            For Each NoOfBars As Single In data.BarsBottom
                BarsBottom(i) = NoOfBars
                i += 1
            Next


        End If


    End Sub
    ''' <summary>
    ''' Array overload: the arrays are copied into lists as they stand, and NLOK and NLUK are stored
    ''' exactly as given, with no index-0 entry added.
    ''' </summary>
    Public Sub save(ByRef NR As Integer, ByRef NDIM As Single, ByRef MDIM As Single, ByRef AreaTop As Single, ByRef AreaBottom As Single, ByRef NoOfBarsTop As Integer, ByRef dtop As Single, ByRef NoOfBarsBottom As Integer, ByRef dbottom As Single, ByRef NLOK As Integer, ByRef BarsTop() As Single, ByRef NLUK As Integer, ByRef BarsBottom() As Single)
        Dim key_save As New structKey
        Dim data As New structData
        key_save.STANG = stang
        key_save.NR = NR
        data.NEd = NDIM
        data.MEd = MDIM
        data.AreaTop = AreaTop
        data.AreaBottom = AreaBottom
        data.NoOfBarsTop = NoOfBarsTop
        data.dtop = dtop
        data.NoOfBarsBottom = NoOfBarsBottom
        data.dbottom = dbottom
        data.NLOK = NLOK
        data.NLUK = NLUK
        data.BarsTop = BarsTop.ToList
        data.BarsBottom = BarsBottom.ToList
        ' An entry with the same key is replaced, so the last save wins.
        If list.ContainsKey(key_save) Then
            list(key_save) = data
        Else
            list.Add(key_save, data)
        End If
    End Sub

    ''' <summary>
    ''' List overload: NLOK and NLUK become the list lengths, and a 0 is stored first so that layer
    ''' j lands at index j. For example, BarsTop {3, 2} is stored as {0, 3, 2} with NLOK 2.
    ''' </summary>
    Public Sub save(ByRef NR As Integer, ByRef NEd As Single, ByRef MEd As Single, ByRef AreaTop As Single, ByRef AreaBottom As Single, ByRef NoOfBarsTop As Integer, ByRef dtop As Single, ByRef NoOfBarsBottom As Integer, ByRef dbottom As Single, ByRef BarsTop As List(Of Single), ByRef BarsBottom As List(Of Single))

        Dim key_save As New structKey
        Dim data As New structData
        key_save.STANG = stang
        key_save.NR = NR
        data.NEd = NEd
        data.MEd = MEd
        data.AreaTop = AreaTop
        data.AreaBottom = AreaBottom
        data.NoOfBarsTop = NoOfBarsTop
        data.dtop = dtop
        data.NoOfBarsBottom = NoOfBarsBottom
        data.dbottom = dbottom
        data.NLOK = BarsTop.Count
        data.BarsTop = New List(Of Single)
        data.BarsTop.Add(0.0#)
        For Each var In BarsTop
            data.BarsTop.Add(CSng(var))
        Next

        data.NLUK = BarsBottom.Count
        data.BarsBottom = New List(Of Single)
        data.BarsBottom.Add(0.0#)
        For Each var In BarsBottom
            data.BarsBottom.Add(CSng(var))
        Next


        If list.ContainsKey(key_save) Then
            list(key_save) = data
        Else
            list.Add(key_save, data)
        End If
    End Sub

    ''' <summary>
    ''' Returns the bottom depth of position 2 for the current stang, or 0 when there is no entry.
    ''' </summary>
    Public Function Dmitt() As Single
        Dim mittpunkt As New structData
        Dim key_mittpunkt As New structKey
        key_mittpunkt.STANG = stang
        key_mittpunkt.NR = 2
        If list.TryGetValue(key_mittpunkt, mittpunkt) Then
            Return mittpunkt.dbottom
        End If
        Return 0.0#
    End Function
    ''' <summary>
    ''' Returns the top depth of position 1 for the current stang, or 0 when there is no entry.
    ''' </summary>
    Public Function DokLeft() As Single
        Dim anslutning As New structData
        Dim key_anslutning As New structKey
        key_anslutning.STANG = stang
        key_anslutning.NR = 1
        If list.TryGetValue(key_anslutning, anslutning) Then
            Return anslutning.dtop
        End If
        Return 0.0#
    End Function
    ''' <summary>
    ''' Returns the top depth of position 3 for the current stang, or 0 when there is no entry.
    ''' </summary>
    Public Function DokRight() As Single
        Dim anslutning As New structData
        Dim key_anslutning As New structKey
        key_anslutning.STANG = stang
        key_anslutning.NR = 3
        If list.TryGetValue(key_anslutning, anslutning) Then
            Return anslutning.dtop
        End If
        Return 0.0#
    End Function

    ''' <summary>
    ''' Each NR gives a top row labelled szTextOk(NR - 1) and a bottom row labelled szTextUk(NR -
    ''' 1), so both lists need at least ANTAL items. With BALK set, bar counts per layer are shown;
    ''' otherwise a spacing is shown, using FI(1) for the top and FI(2) for the bottom.
    ''' </summary>
    Public Sub Report(ByRef BALK As Boolean, ByRef ANTAL As Integer, ByRef FI() As Single, ByRef NEXC As Single, ByRef Z As Single)
        Dim MDIM, NDIM, AreaTop, dtop, AreaBottom, dbottom As Single
        Dim TEXT As String
        Dim SPACE As String = ""
        Dim NoOfBarsTop, NLOK, NoOfBarsBottom, NLUK As Integer
        ' These arrays have indices 0 to 10 and load fills them from index 0, so a stored list
        ' longer than 11 entries cannot be loaded here.
        Dim BarsTop(10) As Single
        Dim BarsBottom(10) As Single

        Dim NR As Integer
        Dim flRubrik() As String = {"Armeringsmängder .............................................@",
        "Läge   MEd    NEd   en    d    As  Ntot Antal järn i lager nr  ",
        "       kNm     kN   mm   mm   mm2  st   1  2  3  4  5  6  7  8 ",
        "Läge   MEd    NEd   en    d    As   delning                    ",
        "       kNm     kN   mm   mm   mm2     mm                       ",
        "Tryckzonens höjd.........................................     m"}

        synolorApp.Doc.BeginTable(5)
        synolorApp.Doc.AddRows(2)
        synolorApp.Doc.AddText(flRubrik(0))
        If BALK Then
            synolorApp.Doc.AddRows(1)
            synolorApp.Doc.AddText(flRubrik(1))
            synolorApp.Doc.AddText(flRubrik(2))
        Else
            synolorApp.Doc.AddRows(1)
            synolorApp.Doc.AddText(flRubrik(3))
            synolorApp.Doc.AddText(flRubrik(4))
        End If
        'Data
        For NR = 1 To ANTAL
            ' The variables are declared outside the loop, so if an NR has no entry the previous
            ' row's values are printed again.
            load(NR, NDIM, MDIM, AreaTop, AreaBottom, NoOfBarsTop, dtop, NoOfBarsBottom, dbottom, NLOK, BarsTop, NLUK, BarsBottom)
            If BALK Then
                TEXT = " "
                ' The loop starts at 1 because index 0 holds the placeholder written by the list
                ' overload of save.
                For j = 1 To NLOK
                    TEXT = TEXT & synolorApp.Doc.Format_Flyttal(BarsTop(j), 3, 0)
                Next
                synolorApp.Doc.AddWrite(New String() {"A", "F8.1", "F7.1", "F5.0", "F5.0", "F6.0", "I4", "A"}, szTextOk(NR - 1), MDIM, NDIM, NEXC * 1000.0#, dtop * 1000.0#, AreaTop * 10 ^ 6, NoOfBarsTop, TEXT)
            Else
                ASPACE(AreaTop, FI(1), SPACE)
                synolorApp.Doc.AddWrite(New String() {"A", "F8.1", "F7.1", "F5.0", "F6.0", "F6.0", "3X", "A"}, szTextOk(NR - 1), MDIM, NDIM, NEXC * 1000.0#, dtop * 1000.0#, AreaTop * 10 ^ 6, SPACE)
            End If

            If BALK Then
                TEXT = " "
                For j = 1 To NLUK
                    TEXT = TEXT & synolorApp.Doc.Format_Flyttal(BarsBottom(j), 3, 0)
                Next
                synolorApp.Doc.AddWrite(New String() {"A", "20X", "F5.0", "F6.0", "I4", "A"}, szTextUk(NR - 1), dbottom * 1000.0#, AreaBottom * 10 ^ 6, NoOfBarsBottom, TEXT)
            Else
                ASPACE(AreaBottom, FI(2), SPACE)
                synolorApp.Doc.AddWrite(New String() {"A", "20X", "F5.0", "F6.0", "3X", "A"}, szTextUk(NR - 1), dbottom * 1000.0#, AreaBottom * 10 ^ 6, SPACE)
            End If
        Next NR
        synolorApp.Doc.EndTable()
        ' Z is in m and is printed rounded to whole mm, and only when that rounded value is above
        ' zero; for example, 0.1234 gives 123.
        If Math.Round(Z * 1000) > 0.0# Then
            synolorApp.Doc.AddRows(1)
            synolorApp.Doc.AddWrite(New String() {"A", "T55", "I5"}, flRubrik(5), Math.Round(Z * 1000))
        End If
    End Sub
    ''' <summary>
    ''' Finds how many bars of diameter FI make up ArmArea, then divides 1000 by that count and
    ''' rounds to an integer. ArmArea and FI² must be in the same units. For FI 0.016, one bar is
    ''' about 0.000201, so ArmArea 0.001005 gives 5 bars and a spacing of 200.
    ''' </summary>
    Public Sub ASPACE(ByRef ArmArea As Single, ByRef FI As Single, ByRef SPACE As String)
        Dim intTal As Integer
        Dim DouArea As Double
        DouArea = (Math.PI * FI ^ 2) / 4
        'Armering ej given skyddsskikt.utnyttkrav kvar.dokan
        If ArmArea < 1.0E-06 Then
            SPACE = "...."
        Else
            intTal = 1000 / (ArmArea / DouArea)
            ' Small areas give large spacings, and any value above 9999 is shown as dots instead.
            If intTal > 9999 Then
                SPACE = "...."
            Else
                SPACE = synolorApp.Doc.Format_Heltal(intTal, 4)
            End If
        End If

    End Sub
End Class
