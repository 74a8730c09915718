''' <summary>
''' Holds the application-level input model and the drawing code of a footing calculation. clscaeApp
''' returns fixed about-box rows and owns the Construction and RecentFiles objects. clsGraphics
''' reads the Plint dimensions through synolorApp.Construction and turns them into draw objects for
''' the screen or the first printed page. clsKrafter and clsPlint hold editable numeric fields, each
''' with a range, a format and a default, and copy them to and from synolorApp.InputParam.
''' clsKrafter stores its load rows one at a time through Loads, and its public fields act as a
''' single edit buffer for the current row.
''' </summary>
Public Class clscaeApp
    Inherits clscaeApp_bas

    Public Construction As New clsEc240
    Public RecentFiles As New clsRecentFiles

    ''' <summary>
    ''' Returns one row per index r, with the text in szRad and bRubrik True for a heading row. For
    ''' any r outside 0 to 11 it returns False and leaves szRad and bRubrik untouched, so a caller
    ''' can stop at the first False.
    ''' </summary>
    Public Overloads Function GetAboutText(ByVal r As Integer, ByRef szRad As String, ByRef bRubrik As Boolean) As Boolean

        GetAboutText = True

        ' Rows 1, 2, 4, 6, 8 and 10 are headings, and rows 0, 3, 5, 7, 9 and 11 are body text.
        Select Case r
            Case 0
                bRubrik = False
                szRad = "Program för dimensionering av grundplattor m h t stjälpning, marktryck och armeringsmängd. " _
                    & "Resultat är erforderlig längd, bredd och tjocklek på plattan samt erforderlig armering m h t böjning, skjuvning och genomstansning. " _
                    & "Sprickvidder kontrolleras för angiven armeringsmängd."
            Case 1
                bRubrik = True
                szRad = "Teknisk beskrivning"
            Case 2
                bRubrik = True
                szRad = "Grundtryck"
            Case 3
                bRubrik = False
                szRad = "Vid grundläggning med plattor i geoteknisk kategori 1 kan en förenklad verifiering baserad på grundtrycksvärde enligt BKR, avsnitt 4:312 användas."
            Case 4
                bRubrik = True
                szRad = "Armeringsmängd"
            Case 5
                bRubrik = False
                szRad = "Beräkning av erforderlig armering samt tvärkraftskapacitet sker enligt Eurokod."
            Case 6
                bRubrik = True
                szRad = "Genomstansning"
            Case 7
                bRubrik = False
                szRad = "Utföres enligt Eurokod. Excentricitetsmomenten är lika med summan av det pålagda momentet och moment av horisontalkraften."
            Case 8
                bRubrik = True
                szRad = "Förankringslängd"
            Case 9
                bRubrik = False
                szRad = "Beräkning av förankringslängden utföres enligt Eurokod."
            Case 10
                bRubrik = True
                szRad = "Sprickvidder"
            Case 11
                bRubrik = False
                szRad = "Kontroll av sprickvidder utföres med program synolorEc204 där spricksäkerhetsfaktorn 1.0."
            Case Else
                GetAboutText = False
                Exit Function
        End Select

    End Function
End Class

''' <summary>
''' Diagram must be set before Create; only ePaintMain and page 1 of ePrinter produce drawing
''' objects.
''' </summary>
Public Class clsGraphics
    Inherits clsGraphics_bas
    Private xstart As Single = 10
    Private zstart As Single
    Private m_diagram As enumGraphics
    Public WriteOnly Property Diagram() As enumGraphics
        Set(value As enumGraphics)
            m_diagram = value
        End Set
    End Property
    ''' <summary>
    ''' drawObjects is cleared only in the branches that repaint. For any other diagram kind, or for
    ''' printer pages other than 1, the list comes back as it was passed in.
    ''' </summary>
    Public Overrides Sub Create(ByVal xwindow As Integer, ByVal zwindow As Integer, ByVal drawObjects As List(Of clsDrawObject), Optional ByVal clipboard As Boolean = False)
        xstart = xwindow * 0.03
        Select Case m_diagram
            Case enumGraphics.ePaintMain
                drawObjects.Clear()
                xstart = xwindow * 0.05
                zstart = zwindow * 0.45
                Call PaintMain(xwindow, zwindow, drawObjects)
            Case enumGraphics.ePrinter
                ' Only the first printed page gets the drawing; later pages add nothing.
                Select Case pageNumber
                    Case 1
                        drawObjects.Clear()
                        xstart = xwindow * 0.05
                        zstart = zwindow * 0.85
                        Call PaintMain(xwindow, zwindow, drawObjects)
                    Case Else
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' Draws a side view of the footing as six objects: the outline polygon, a ground line,
    ''' horizontal dimension lines for Bx and Lx, and vertical ones for Hplatta and the total
    ''' height. All six share scaleGraph, so the proportions are kept.
    ''' </summary>
    Private Sub PaintMain(ByVal xwindow As Integer, ByVal zwindow As Integer, ByVal drawObjects As List(Of clsDrawObject))
        Dim draw As clsDrawObject
        Dim fpgeom(,) As Single
        Dim scaleGraph As Single
        Dim i As Integer
        Dim lx As Single
        Dim ly As Single
        Dim scalex As Single
        Dim scaley As Single

        ' Ho is the total height: the upper part plus the slab.
        Dim Ho = synolorApp.Construction.Plint.Hplint.num + _
                 synolorApp.Construction.Plint.Hplatta.num
        lx = synolorApp.Construction.Plint.Lx.num
        ly = Ho
        ' The vertical extent used for scaling is the larger of Ho and Hmark, so a ground level
        ' above the footing top still fits.
        If ly < synolorApp.Construction.Plint.Hmark.num Then
            ly = synolorApp.Construction.Plint.Hmark.num
        End If

        ' The smaller of the two scales is used, so the shape fits within 80% of the width and 60%
        ' of the height. Example: xwindow 1000 and Lx 2 give 400; zwindow 500 and ly 1.5 give 200;
        ' scaleGraph becomes 200.
        scalex = 0.8 * xwindow / synolorApp.Construction.Plint.Lx.num
        scaley = 0.6 * zwindow / ly
        If scalex > scaley Then
            scaleGraph = scaley
        Else
            scaleGraph = scalex
        End If

        ' Row 0 holds x and row 1 holds z for eight corners. The first four trace the left half,
        ' from the bottom outer corner up to the top of the upper part.
        ReDim fpgeom(1, 7)
        fpgeom(0, 0) = -synolorApp.Construction.Plint.Lx.num / 2
        fpgeom(1, 0) = 0
        fpgeom(0, 1) = -synolorApp.Construction.Plint.Lx.num / 2
        fpgeom(1, 1) = synolorApp.Construction.Plint.Hplatta.num
        fpgeom(0, 2) = -synolorApp.Construction.Plint.Bx.num / 2
        fpgeom(1, 2) = synolorApp.Construction.Plint.Hplatta.num
        fpgeom(0, 3) = -synolorApp.Construction.Plint.Bx.num / 2
        fpgeom(1, 3) = Ho
        ' Mirrors the left half: point 7-i is point i with x negated, so the corners run around
        ' the shape in order. With Lx 2, Bx 0.3, Hplatta 0.4 and Ho 1.5, the points are (-1,0),
        ' (-1,0.4), (-0.15,0.4), (-0.15,1.5), (0.15,1.5), (0.15,0.4), (1,0.4), (1,0).
        For i = 0 To 3
            fpgeom(0, 7 - i) = -fpgeom(0, i)
            fpgeom(1, 7 - i) = fpgeom(1, i)
        Next i
        ' Flips z so it is measured downward from the top. With Ho 1.5 the base moves to z 1.5 and
        ' the top to z 0.
        For i = 0 To 7
            fpgeom(1, i) = Ho - fpgeom(1, i)
        Next i
        draw = New clsDrawObject
        draw.xstartpaper = CInt(xwindow / 2)
        draw.zstartpaper = CInt(zwindow * 0.2)
        ' CInt rounds, so any Bx below 1 gives an offset of 0 here.
        draw.xstartgeom = CInt(-synolorApp.Construction.Plint.Bx.num / 2)
        Call draw.Geometri(1, scaleGraph, fpgeom, 8, False)
        draw.FillColour = enumFarg.eGrey
        drawObjects.Add(draw)

        draw = New clsDrawObject
        draw.xstartpaper = CInt(xwindow / 2)
        draw.zstartpaper = CInt(zwindow * 0.2)
        ' The ground line starts 0.6·Lx left of centre and is 1.2·Lx long, reaching 0.1·Lx past
        ' each slab edge. Its depth, Ho - Hmark below the top, puts it Hmark above the slab base.
        draw.xstartgeom = CInt(-synolorApp.Construction.Plint.Lx.num * 0.6 * scaleGraph)
        draw.zstartgeom = CInt((Ho - synolorApp.Construction.Plint.Hmark.num) * scaleGraph)
        Call draw.Xaxel(scaleGraph, synolorApp.Construction.Plint.Lx.num * 1.2)
        draw.LinjeTjocklek = enumLinjeTjocklek.egrov
        draw.FillColour = enumFarg.eGrey
        drawObjects.Add(draw)

        draw = New clsDrawObject
        draw.xstartpaper = CInt(xwindow / 2)
        ' Each horizontal dimension line sits a further 6% of the window height lower than the
        ' previous object, so the Bx and Lx lines do not overlap.
        draw.zstartpaper = CInt(zwindow * 0.2 + zwindow * 0.06)
        draw.xstartgeom = CInt(-synolorApp.Construction.Plint.Bx.num / 2 * scaleGraph)
        draw.zstartgeom = CInt(Ho * scaleGraph)
        draw.Mattlinje(scaleGraph, synolorApp.Construction.Plint.Bx.num, False)
        draw.FillColour = enumFarg.eGrey
        drawObjects.Add(draw)

        draw = New clsDrawObject
        draw.xstartpaper = CInt(xwindow / 2)
        draw.zstartpaper = CInt(zwindow * 0.2 + zwindow * 0.12)
        draw.xstartgeom = CInt(-synolorApp.Construction.Plint.Lx.num / 2 * scaleGraph)
        draw.zstartgeom = CInt(Ho * scaleGraph)
        draw.Mattlinje(scaleGraph, synolorApp.Construction.Plint.Lx.num, False)
        draw.FillColour = enumFarg.eGrey
        drawObjects.Add(draw)

        draw = New clsDrawObject
        ' The vertical dimensions sit at 8% and 5% of the window width, left of the footing. This
        ' one starts at the top of the slab, (Ho - Hplatta) scaled, and spans Hplatta.
        draw.xstartpaper = CInt(xwindow * 0.08)
        draw.zstartpaper = CInt(zwindow * 0.2)
        draw.zstartgeom = CInt(Ho * scaleGraph - synolorApp.Construction.Plint.Hplatta.num * scaleGraph)
        draw.MattLinjexy(scaleGraph, 0, synolorApp.Construction.Plint.Hplatta.num, 0, False)
        draw.FillColour = enumFarg.eGrey
        drawObjects.Add(draw)

        draw = New clsDrawObject
        draw.xstartpaper = CInt(xwindow * 0.05)
        draw.zstartpaper = CInt(zwindow * 0.2)
        ' No zstartgeom is set, so this line starts at the object's default and spans the full
        ' height Ho.
        draw.MattLinjexy(scaleGraph, 0, synolorApp.Construction.Plint.Hplatta.num + synolorApp.Construction.Plint.Hplint.num, 0, False)
        draw.FillColour = enumFarg.eGrey
        drawObjects.Add(draw)
    End Sub
End Class

''' <summary>
''' Works as an edit buffer for one load row at a time: Spzd, Smyd, Spyd and LastkombStadie show the
''' current row, while all rows are stored through Loads under 1-based row numbers.
''' </summary>
Public Class clsKrafter
    Public Smyd As New clsFlyttal
    Public Spzd As New clsFlyttal
    Public Spyd As New clsFlyttal
    ''' <summary>
    ''' Two choices, at index 0 and 1, which are stored as type 1 and 2 through iLkbTyp.
    ''' </summary>
    Public LastkombStadie As New clsAlternativLista
    'internal
    Private fSpzd As Single
    Private fSmyd As Single
    Private fSpyd As Single
    Private iLkbTyp As Short
    ''' <summary>
    ''' Number of load rows; it is 0 after construction.
    ''' </summary>
    Private m_Antal As Short

    Private Sub Class_Initialize()
        ' Each force allows -99999.9 to 99999.9, shown with one decimal, and starts at 0.
        Smyd.MinTal = -99999.9
        Smyd.MaxTal = 99999.9
        Smyd.FormatTal = "######0.0"
        Smyd.num = 0
        Spzd.MinTal = -99999.9
        Spzd.MaxTal = 99999.9
        Spzd.FormatTal = "######0.0"
        Spzd.num = 0
        Spyd.MinTal = -99999.9
        Spyd.MaxTal = 99999.9
        Spyd.FormatTal = "######0.0"
        Spyd.num = 0
        LastkombStadie.MaxAntal = 2
        LastkombStadie.AddItem = "Bruksgräns."
        LastkombStadie.AddItem = "Brottsgräns."
        m_Antal = 0
        Call Modifierad()
    End Sub
    ''' <summary>
    ''' VB.NET does not call Class_Initialize automatically, so New calls it.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Class_Initialize()
    End Sub
    Public Property Antal() As Short
        Get
            Return m_Antal
        End Get
        Set(ByVal Value As Short)
            m_Antal = Value
        End Set
    End Property
    ''' <summary>
    ''' Uses Or rather than OrElse, so every field's Modifierad is called even after one returns
    ''' True.
    ''' </summary>
    Public Function Modifierad() As Boolean
        Return Smyd.Modifierad() _
        Or Spzd.Modifierad() _
        Or Spyd.Modifierad()
    End Function

    ''' <summary>
    ''' Each stored row is first loaded into the buffer fields through Load, which overwrites any
    ''' row being edited, and then written at index i. The count is written last; with m_Antal 0
    ''' only the count is written.
    ''' </summary>
    Public Sub SetIndataParam()
        Dim i As Integer
        For i = 0 To m_Antal - 1
            Call Load(CShort(i))
            synolorApp.InputParam.SetIndataParamSingle(enumInPar.eLast_Kraft_rad_Spyd, Spyd.num, i, 0)
            synolorApp.InputParam.SetIndataParamSingle(enumInPar.eLast_Kraft_rad_Smyd, Smyd.num, i, 0)
            synolorApp.InputParam.SetIndataParamSingle(enumInPar.eLast_Kraft_rad_Spzd, Spzd.num, i, 0)
            synolorApp.InputParam.SetIndataParamInteger(enumInPar.eLast_Kraft_rad_Stadie, LastkombStadie.Index, i, 0)
        Next i
        synolorApp.InputParam.SetIndataParamInteger(enumInPar.eLast_Kraft_Antal, m_Antal, 0, 0)
    End Sub
    Public Sub GetIndataParam()
        Dim i As Integer
        ' The count is read first because it bounds the loop.
        m_Antal = synolorApp.InputParam.GetIndataParamInteger(enumInPar.eLast_Kraft_Antal, 0, 0)

        ' Each row passes through the buffer fields and Save. After the loop the fields hold the
        ' last row, or their earlier values if the count is 0.
        For i = 0 To m_Antal - 1
            Spyd.num = synolorApp.InputParam.GetIndataParamSingle(enumInPar.eLast_Kraft_rad_Spyd, i, 0)
            Smyd.num = synolorApp.InputParam.GetIndataParamSingle(enumInPar.eLast_Kraft_rad_Smyd, i, 0)
            Spzd.num = synolorApp.InputParam.GetIndataParamSingle(enumInPar.eLast_Kraft_rad_Spzd, i, 0)
            LastkombStadie.Index = synolorApp.InputParam.GetIndataParamInteger(enumInPar.eLast_Kraft_rad_Stadie, i, 0)
            Call Save(CShort(i))
        Next i
        Call Modifierad()
    End Sub

    ''' <summary>
    ''' Divides by 1000 and shifts both the index and the row number up by one. Example: row 0 with
    ''' Spzd 1500 and the second choice is stored as nr 1, Spzd 1.5, type 2.
    ''' </summary>
    Public Sub Save(ByVal iLastNr As Short)
        Dim nr As Integer

        fSpzd = Spzd.num / 1000
        fSmyd = Smyd.num / 1000
        fSpyd = Spyd.num / 1000
        iLkbTyp = LastkombStadie.Index + 1
        nr = iLastNr + 1
        Call Loads(nr, iLkbTyp, fSpzd, fSmyd, fSpyd, "SAVE")

    End Sub
    ''' <summary>
    ''' Reverse of Save: reads row iLastNr + 1, multiplies by 1000 and maps the type back to a
    ''' 0-based index. The results are read back from the same private fields after the call.
    ''' </summary>
    Public Sub Load(ByVal iLastNr As Short)
        Dim nr As Integer
        nr = iLastNr + 1
        Call Loads(nr, iLkbTyp, fSpzd, fSmyd, fSpyd, "LOAD")
        Spzd.num = fSpzd * 1000
        Smyd.num = fSmyd * 1000
        Spyd.num = fSpyd * 1000
        LastkombStadie.Index = iLkbTyp - 1
    End Sub

End Class

''' <summary>
''' Holds the footing geometry and soil input. Each clsFlyttal has a range, a display format and a
''' default, and each clsCheckJN holds a yes/no flag. SetIndataParam and GetIndataParam copy all of
''' them to and from InputParam.
''' </summary>
Public Class clsPlint

    Public Hplatta As New clsFlyttal
    Public Hplint As New clsFlyttal
    Public Hmark As New clsFlyttal
    Public Bx As New clsFlyttal
    Public By As New clsFlyttal
    Public Lx As New clsFlyttal
    Public Ly As New clsFlyttal
    Public LxLyKvot As New clsFlyttal
    Public Ymark As New clsFlyttal
    Public fd As New clsFlyttal
    Public LangStrackt As New clsCheckJN
    Public Skiva As New clsCheckJN
    Public Analys As New clsCheckJN
    Private m_Antal As Short

    Private Sub Class_Initialize()

        ' By default the slab is 0.4 and the upper part 1.1, so Ho is 1.5 in the drawing.
        Hplatta.MinTal = 0.05
        Hplatta.MaxTal = 9.999
        Hplatta.FormatTal = "###0.00"
        Hplatta.num = 0.4

        Hplint.MinTal = 0.05
        Hplint.MaxTal = 9.999
        Hplint.FormatTal = "###0.00"
        Hplint.num = 1.1

        Hmark.MinTal = 0.05
        Hmark.MaxTal = 9.999
        Hmark.FormatTal = "###0.0"
        Hmark.num = 0.8

        Bx.MinTal = 0.05
        Bx.MaxTal = 9.999
        Bx.FormatTal = "####0"
        Bx.num = 0.3
        By.MinTal = 0.05
        By.MaxTal = 9.999
        By.FormatTal = "####0"
        By.num = 0.3

        ' Lx and Ly both default to 2, consistent with the default ratio LxLyKvot of 1.0.
        Lx.MinTal = 0.1
        Lx.MaxTal = 99.99
        Lx.FormatTal = "###.#0"
        Lx.num = 2
        Ly.MinTal = 0.1
        Ly.MaxTal = 99.99
        Ly.FormatTal = "###.#0"
        Ly.num = 2
        LxLyKvot.MinTal = 0.2
        LxLyKvot.MaxTal = 9.9
        LxLyKvot.FormatTal = "#.0"
        LxLyKvot.num = 1.0

        Ymark.MinTal = 2
        Ymark.MaxTal = 99.9
        Ymark.FormatTal = "##.0"
        Ymark.num = 18
        fd.MinTal = 0.2
        fd.MaxTal = 9999.9
        fd.FormatTal = "####.0"
        fd.num = 300
        LangStrackt.Value = False
        Skiva.Value = False
        Analys.Value = False

        Call Modifierad()

    End Sub

    Public Sub New()
        MyBase.New()

        Call Class_Initialize()

    End Sub

    ''' <summary>
    ''' As in clsKrafter, Or evaluates every field's Modifierad, the flags included.
    ''' </summary>
    Public Function Modifierad() As Boolean
        Return Hplatta.Modifierad() _
        Or Hplint.Modifierad() _
        Or Hmark.Modifierad() _
        Or Bx.Modifierad() _
        Or By.Modifierad() _
        Or Lx.Modifierad() _
        Or Ly.Modifierad() _
        Or LxLyKvot.Modifierad() _
        Or Ymark.Modifierad() _
        Or fd.Modifierad() _
        Or LangStrackt.Modifierad() _
        Or Analys.Modifierad() _
        Or Skiva.Modifierad()


    End Function

    ''' <summary>
    ''' Hplint, Bx and By are written under eTvarsnitt keys and the rest under eGrund_platta keys,
    ''' all at index 0, 0. GetIndataParam must read the same keys back.
    ''' </summary>
    Public Sub SetIndataParam()
        synolorApp.InputParam.SetIndataParamSingle(enumInPar.eTvarsnitt_rad_Lengd, Hplint.num, 0, 0)
        synolorApp.InputParam.SetIndataParamSingle(enumInPar.eTvarsnitt_rad_bx, Bx.num, 0, 0)
        synolorApp.InputParam.SetIndataParamSingle(enumInPar.eTvarsnitt_rad_by, By.num, 0, 0)

        synolorApp.InputParam.SetIndataParamSingle(enumInPar.eGrund_platta_h, Hplatta.num, 0, 0)
        synolorApp.InputParam.SetIndataParamSingle(enumInPar.eGrund_platta_lx, Lx.num, 0, 0)
        synolorApp.InputParam.SetIndataParamSingle(enumInPar.eGrund_platta_ly, Ly.num, 0, 0)
        synolorApp.InputParam.SetIndataParamSingle(enumInPar.eGrund_platta_lxlykvot, LxLyKvot.num, 0, 0)
        synolorApp.InputParam.SetIndataParamSingle(enumInPar.eGrund_platta_mark_Ymark, Ymark.num, 0, 0)
        synolorApp.InputParam.SetIndataParamSingle(enumInPar.eGrund_platta_mark_fd, fd.num, 0, 0)
        synolorApp.InputParam.SetIndataParamSingle(enumInPar.eGrund_platta_mark_h, Hmark.num, 0, 0)

        ' The yes/no flags are stored as text through ValueJN, not as Boolean.
        synolorApp.InputParam.SetIndataParamText(enumInPar.eGrund_platta_LangStrackt, LangStrackt.ValueJN, 0, 0)
        synolorApp.InputParam.SetIndataParamText(enumInPar.eGrund_platta_Analys, Analys.ValueJN, 0, 0)
        synolorApp.InputParam.SetIndataParamText(enumInPar.eGrund_platta_Skiva, Skiva.ValueJN, 0, 0)
    End Sub
    ''' <summary>
    ''' Reads back key for key what SetIndataParam writes, so the two lists must change together.
    ''' </summary>
    Public Sub GetIndataParam()
        Hplint.num = synolorApp.InputParam.GetIndataParamSingle(enumInPar.eTvarsnitt_rad_Lengd, 0, 0)
        Bx.num = synolorApp.InputParam.GetIndataParamSingle(enumInPar.eTvarsnitt_rad_bx, 0, 0)
        By.num = synolorApp.InputParam.GetIndataParamSingle(enumInPar.eTvarsnitt_rad_by, 0, 0)

        Hplatta.num = synolorApp.InputParam.GetIndataParamSingle(enumInPar.eGrund_platta_h, 0, 0)
        Lx.num = synolorApp.InputParam.GetIndataParamSingle(enumInPar.eGrund_platta_lx, 0, 0)
        Ly.num = synolorApp.InputParam.GetIndataParamSingle(enumInPar.eGrund_platta_ly, 0, 0)
        LxLyKvot.num = synolorApp.InputParam.GetIndataParamSingle(enumInPar.eGrund_platta_lxlykvot, 0, 0)
        Ymark.num = synolorApp.InputParam.GetIndataParamSingle(enumInPar.eGrund_platta_mark_Ymark, 0, 0)
        fd.num = synolorApp.InputParam.GetIndataParamSingle(enumInPar.eGrund_platta_mark_fd, 0, 0)
        Hmark.num = synolorApp.InputParam.GetIndataParamSingle(enumInPar.eGrund_platta_mark_h, 0, 0)

        LangStrackt.ValueJN = synolorApp.InputParam.GetIndataParamText(enumInPar.eGrund_platta_LangStrackt, 0, 0)
        Analys.ValueJN = synolorApp.InputParam.GetIndataParamText(enumInPar.eGrund_platta_Analys, 0, 0)
        Skiva.ValueJN = synolorApp.InputParam.GetIndataParamText(enumInPar.eGrund_platta_Skiva, 0, 0)
    End Sub

End Class
