' Builds a cross-section as a stack of NDZ equal slices down the depth MATT(1), holding one value
' per slice in BZ. GENTVR fills BZ from the MATT dimensions for section type TVRTYP. BERNDZ can
' refine the slice count so slice edges fall on a given depth. IATVR integrates BZ*DZ into area,
' centroid and second moment, and INVTVR reverses the slice order. The short GENTVR and INVTVR
' overloads, BBZ and SetBBZPlatta all work on the shared module profile NDZ, com_DZ and com_BZ.
Option Strict Off
Option Explicit On
Module basBBKTVR
    ''' <summary>
    ''' com_BZ has slots 0..MaxNdz, but every routine here uses only slots 1..NDZ.
    ''' </summary>
    Public Const MaxNdz As Integer = 1000
    Public NDZ As Integer
    Public com_DZ As Single
    Public com_BZ(MaxNdz) As Single
    ''' <summary>
    ''' Writes straight into the module-level profile, so BBZ reads the new section afterwards.
    ''' </summary>
    Sub GENTVR(ByRef TVRTYP As Integer, ByRef MATT() As Single)
        GENTVR(TVRTYP, MATT, NDZ, com_BZ, com_DZ)
    End Sub
Sub INVTVR()
INVTVR(com_BZ, NDZ)
End Sub
Public Sub GENTVR(ByRef TVRTYP As Integer, ByRef MATT() As Single, ByRef NDZ As Integer, ByRef BZ() As Single, ByRef DZ As Single)
'LokalaVariabler:
Dim ZLOKAL  As Single
Dim DBB() As Single
Dim SHOG As Single
Dim NDMAX() As Integer
Dim I As Integer

ReDim DBB(3)
SHOG = 0.5
NDMAX = New Integer() {100, 100, 100, 100, 100, 1000, 1000, 1000, 1000, 1000}
' NDMAX is zero-based and TVRTYP indexes it directly, so types 1-5 get a floor of 100 slices and
' types 6-9 get 1000. For example, TVRTYP 2 with MATT(1)=0.35 gives min(max(100,350),1000)=350.
NDZ = Math.Min(Math.Max(NDMAX(TVRTYP), MATT(1) / 0.001), MaxNdz)
' With MATT(3..8) zeroed, every branch of the general loop below falls through to MATT(2), so the
' profile is uniform.
If TVRTYP = 1 Or TVRTYP = 7 Then
    For I = 3 To 8
        MATT(I) = 0
    Next
ElseIf TVRTYP = 2 Or TVRTYP = 3 Then
    For I = 6 To 8
        MATT(I) = 0
    Next
    ' BERNDZ may replace NDZ with a count from 950 to 1000, so DZ is computed only after it runs.
    BERNDZ(MATT(1), MATT(4), NDZ)
ElseIf TVRTYP = 4 Then
    For I = 3 To 5
        MATT(I) = 0
    Next
    BERNDZ(MATT(1), MATT(7), NDZ)
End If
DZ = MATT(1) / NDZ
' Type 9 holds MATT(3) above depth MATT(4), then runs linearly from MATT(5) at MATT(4) down to
' MATT(2) at the bottom.
If TVRTYP = 9 Then
    DBB(1) = MATT(1) - MATT(4)
    For I = 1 To NDZ
        ' Each slice is sampled at its midpoint, (I-0.5)*DZ.
        ZLOKAL = (I - SHOG) * DZ
        If ZLOKAL < MATT(4) Then
            BZ(I) = MATT(3)
        Else
            BZ(I) = MATT(5) - (MATT(5) - MATT(2)) * ((ZLOKAL - MATT(4)) / DBB(1))
        End If
    Next
Else
    ' Top zones are tested before bottom zones, so where they overlap the top values win.
    For I = 1 To NDZ
        ZLOKAL = (I - SHOG) * DZ
        If ZLOKAL < MATT(4) Then
            BZ(I) = MATT(3)
        ElseIf ZLOKAL < MATT(4) + MATT(5) Then
            BZ(I) = MATT(3) + (MATT(2) - MATT(3)) * ((ZLOKAL - MATT(4)) / MATT(5))
        ElseIf ZLOKAL > MATT(1) - MATT(7) Then
            BZ(I) = MATT(6)
        ElseIf ZLOKAL > MATT(1) - (MATT(7) + MATT(8)) Then
            BZ(I) = MATT(6) + (MATT(2) - MATT(6)) * ((MATT(1) - (ZLOKAL + MATT(7))) / MATT(8))
        Else
            BZ(I) = MATT(2)
        End If
    Next
End If
End Sub
''' <summary>
''' Tries ND from 950 to MaxNdz. For each, it takes a step that fits T a whole number of times and
''' measures how far whole steps miss H. NDZ is set only when the miss improves on the best so far,
''' so it stays as passed if nothing beats H. The loop stops early once the miss falls below H*1e-5.
''' </summary>
Public Sub BERNDZ(ByRef H As Single, ByRef T As Single, ByRef NDZ As Integer)
'LokalaVariabler:
Dim HELP As Single
Dim ND As Integer
Dim dZ As Single

HELP = H
ND = 950
Do
    dZ = T / Int(T / H * ND)
    dZ = Math.Abs(Int(H / dZ) * dZ - H)
    If HELP > dZ Then
        HELP = dZ
        NDZ = ND
        If HELP < H * 0.00001 Then Exit Do
    End If
    ND = ND + 1
Loop While ND <= MaxNdz
End Sub

Public Sub INVTVR(ByRef BZ() As Single, ByRef NDZ As Integer)
'Lokala variabler:
Dim TEMP As Single
Dim I As Integer
' NDZ/2 is rounded to an integer bound. For odd NDZ the middle slice either stays put or is
' swapped with itself.
For I = 1 To NDZ / 2
    TEMP = BZ(I)
    BZ(I) = BZ(NDZ - I + 1)
    BZ(NDZ - I + 1) = TEMP
Next
End Sub

''' <summary>
''' The slice index is Int(Z/com_DZ)+1, clamped to 1..NDZ. For example, com_DZ=0.001 and Z=0.0255
''' give slice 26.
''' </summary>
Public Function BBZ(ByRef Z As Single) As Single
Dim i2 As Integer
If (com_DZ < 0.00001) Then
    i2 = 1
Else
    i2 = Int(Z / com_DZ) + 1
End If
If (i2 <= 0) Then
    BBZ = com_BZ(1)
ElseIf i2 > NDZ Then
    BBZ = com_BZ(NDZ)
Else
    BBZ = com_BZ(i2)
End If
End Function
''' <summary>
''' Sets up a one-slice profile, so BBZ returns fB for any Z.
''' </summary>
Public Sub SetBBZPlatta(ByRef fB As Single)
    com_BZ(1) = fB
    com_DZ = 9999
    NDZ = 1
End Sub
''' <summary>
''' Uses midpoint sums, then applies the parallel-axis shift. For example, BZ=1 on two slices with
''' DZ=0.5 gives AREA=1, ZTP=0.5 and IY=0.3125-0.25=0.0625.
''' </summary>
Public Sub IATVR(ByRef BZ() As Single, ByRef DZ As Single, ByRef NDZ As Integer, ByRef IY As Single, ByRef AREA As Single, ByRef ZTP As Single)
'Lokala variabler:
Dim I As Integer
Dim ZLOKAL As Single
Dim SHOG As Single
Dim HELP As Single
Dim DIY As Single
Dim SAREA As Single
SHOG = 0.5
AREA = 0
SAREA = 0
DIY = 0
For I = 1 To NDZ
    ZLOKAL = (I - SHOG) * DZ
    HELP = BZ(I) * DZ
    AREA = AREA + (HELP)
    SAREA = SAREA + (ZLOKAL * HELP)
    DIY = DIY + (ZLOKAL * ZLOKAL * HELP)
Next
ZTP = SAREA / AREA
IY = DIY - AREA * CSng(ZTP ^ 2)
End Sub
''' <summary>
''' Prints the heading for TVRTYP, then the column line, then MATT(1..8) times 1000.
''' </summary>
Public Sub UTTVR(ByRef TVRTYP As Integer, ByRef MATT() As Single)
'Lokala variabler:
Dim TEXT() As String
TEXT = New String() {"Rektangulärt tvärsnitt, mått i mm.............................@", "T-tvärsnitt, mått i mm........................................@", "Kant-balk, mått i mm..........................................@", "Soff-balk, mått i mm..........................................@", "8-kantigt tvärsnitt, mått i mm................................@", "I-tvärsnitt, mått i mm........................................@", "Plattstrimla med bredden 1000, mått i mm......................@", _
    "Trågbalk, mått i mm...........................................@", "Plattbalk, mått i mm..........................................@", "    h      bw     bök    tök   tsök    buk    tuk   tsuk "}
synolorApp.Doc.AddRows(2)
synolorApp.Doc.AddText(TEXT(TVRTYP - 1))
synolorApp.Doc.AddRows(1)
synolorApp.Doc.AddText(TEXT(9))
synolorApp.Doc.AddWrite(New String() {"F7.0", "F7.0", "F7.0", "F7.0", "F7.0", "F7.0", "F7.0", "F7.0"}, MATT(1) * 1000, MATT(2) * 1000, MATT(3) * 1000, MATT(4) * 1000, MATT(5) * 1000, MATT(6) * 1000, MATT(7) * 1000, MATT(8) * 1000)
End Sub
End Module
