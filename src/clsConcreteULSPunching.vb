''' <summary>
''' Punching of a footing under an internal column without punching reinforcement (EN 1992-1-1
''' 6.4.4(2), 6.4.5). Units m, MN, MNm, MPa.
''' </summary>
Public Class clsConcreteULSPunching
    Public Concrete As clsConcrete
    Public Asx As clsRebar
    Public Asy As clsRebar
    Public Stirrup As clsStirrup
    Private Const CRdc As Double = 0.18 / 1.5

    ''' <summary>
    ''' k of table 6.1 for the column sides c1 (in the moment's plane) and c2.
    ''' </summary>
    Private Function kBeta(ByVal c1 As Double, ByVal c2 As Double) As Double
        Dim kvot As Double = c1 / c2
        If kvot <= 0.5 Then Return 0.45
        If kvot <= 1 Then Return 0.45 + (kvot - 0.5) / 0.5 * 0.15
        If kvot <= 2 Then Return 0.6 + (kvot - 1) * 0.1
        If kvot <= 3 Then Return 0.7 + (kvot - 2) * 0.1
        Return 0.8
    End Function

    ''' <summary>
    ''' W of (6.41) with 2d replaced by the distance a of the control perimeter.
    ''' </summary>
    Private Function W(ByVal c1 As Double, ByVal c2 As Double, ByVal a As Double) As Double
        Return c1 ^ 2 / 2 + c1 * c2 + 2 * c2 * a + 4 * a ^ 2 + Math.PI * a * c1
    End Function

    ''' <summary>
    ''' vRd,c at the distance a from the column face (6.50), without punching reinforcement.
    ''' </summary>
    Private Function vRdc(ByVal rhol As Double, ByVal k As Double, ByVal d As Double, ByVal a As Double) As Double
        Return clsSectionConcreteULS.vRdc(Concrete, k, rhol) * 2 * d / a
    End Function

    Private Function Beta(ByVal MEdx As Double, ByVal MEdy As Double, ByVal bx As Double, ByVal by As Double, ByVal a As Double,
                          ByVal u As Double, ByVal VEdred As Double) As Double
        Return 1 + (kBeta(bx, by) * Math.Abs(MEdx) / W(bx, by, a) + kBeta(by, bx) * Math.Abs(MEdy) / W(by, bx, a)) * u / VEdred
    End Function

    ''' <summary>
    ''' fVEd is the column load. Checks the control perimeters at 0.1d to 2d from the column face
    ''' and keeps the one with the largest vEd/vRd,c. Where vEd exceeds vRd,c there, raax and raay
    ''' (bar area over d) are raised towards the ratio that carries it, at most 0.02. VRd is then
    ''' vRd,c at that perimeter, and 0 when the column face crushes (vRd,max). VRd0, zRed_x,
    ''' zRed_y, eRaad and the punching-bar arguments belong to slabs with punching reinforcement
    ''' and are not used.
    ''' </summary>
    Public Sub Dim_Gen(ByRef DVbn As Single, ByRef fVEd As Single, ByRef MEdx As Single, ByRef MEdy As Single, ByRef q As Single,
                       ByRef MiljoKod As String, ByRef PlattStolp As String, ByRef PartialFactor As String, ByRef bx As Single, ByRef by As Single,
                       ByRef GFYK As Single, ByRef GFYWD As Single, ByRef GFYD As Single, ByRef dx As Single, ByRef dy As Single,
                       ByRef raax As Single, ByRef raay As Single, ByRef fvRdc As Single, ByRef VRd0 As Single, ByRef vRdmax As Single,
                       ByRef uout As Single, ByRef zRed_x As Single, ByRef zRed_y As Single, ByRef k As Single, ByRef vEd As Single,
                       ByRef VRd As Single, ByRef eRaad As Single, ByRef MEd As Single)
        Dim d As Double = (dx + dy) / 2
        Dim fck As Double = Concrete.fck
        Dim rhol As Double = Math.Min(Math.Sqrt(raax * raay), 0.02)
        k = Math.Min(1 + Math.Sqrt(200 / (d * 1000)), 2)
        MEd = Math.Abs(MEdx) + Math.Abs(MEdy)

        ' The governing perimeter: a, its vEd and beta.
        Dim aDim As Double = 2 * d
        Dim vEdDim As Double = 0
        Dim betaDim As Double = 1
        Dim kvotMax As Double = -1
        For i As Integer = 1 To 20
            Dim a As Double = i * 0.1 * d
            Dim u As Double = 2 * (bx + by) + 2 * Math.PI * a
            Dim VEdred As Double = fVEd - q * (bx * by + 2 * a * (bx + by) + Math.PI * a ^ 2)
            If VEdred > 0 Then
                Dim b As Double = Beta(MEdx, MEdy, bx, by, a, u, VEdred)
                Dim v As Double = b * VEdred / (u * d)
                Dim kvot As Double = v / vRdc(rhol, k, d, a)
                If kvot > kvotMax Then
                    kvotMax = kvot
                    aDim = a
                    vEdDim = v
                    betaDim = b
                End If
            End If
        Next
        vEd = vEdDim

        If vEd > vRdc(rhol, k, d, aDim) Then
            Dim rhoKrav As Double = (vEd * aDim / (2 * d) / (CRdc * k)) ^ 3 / (100 * fck)
            raax = Math.Min(Math.Max(raax, rhoKrav), 0.02)
            raay = Math.Min(Math.Max(raay, rhoKrav), 0.02)
            rhol = Math.Min(Math.Sqrt(raax * raay), 0.02)
        End If
        fvRdc = vRdc(rhol, k, d, aDim)
        VRd = fvRdc
        uout = betaDim * fVEd / (fvRdc * d)

        Dim nu As Double = 0.6 * (1 - fck / 250)
        vRdmax = 0.4 * nu * Concrete.fcd
        Dim u0 As Double = 2 * (bx + by)
        If Beta(MEdx, MEdy, bx, by, 0, u0, fVEd) * fVEd / (u0 * d) > vRdmax Then VRd = 0
    End Sub
End Class
