''' <summary>
''' Serviceability of a concrete slab strip (EN 1992-1-1 7.3.4): crack width of the bottom bars,
''' raising their area until the largest crack width holds. Units m, MN, MNm, MPa.
''' </summary>
Public Class clsSectionConcreteSLS
    Public AsTop As clsRebar
    Public AsBottom As clsRebar
    Public Section As clsSection
    Public Concrete As clsConcrete
    Public kt As Single
    Public fiEff As Single
    Public wkmaxtop As Single
    Public wkmaxbottom As Single
    Public Zeta As Single = 1.0
    Public StdII As New clsStdII
    Public srm As Single
    Private m_wk As Single
    Private Const Es As Single = 200000

    Public Function wk() As Single
        Return m_wk
    End Function

    ''' <summary>
    ''' Flexural over axial tensile strength (3.1.8), h in m.
    ''' </summary>
    Public Function k(ByVal h As Single) As Single
        Return Math.Max(1.6 - h, 1.0)
    End Function

    ''' <summary>
    ''' Regenerates the section only when h has changed, because Icon and ztpcon depend on h. Below
    ''' the cracking moment it reports no crack and the elastic bar stress. Above it, it raises
    ''' AsBottom.Area in 1 % steps until wk is within wkmaxbottom, so the caller reads the resulting
    ''' bars from AsBottom.
    ''' </summary>
    Public Sub CrackWidth(ByVal NEd As Single, ByVal MEd As Single, ByVal h As Single, ByVal en As Single)
        If Section.h.num <> h Then
            Section.h.num = h
            Section.GenSection()
        End If
        Dim fctm As Single = Concrete.fctm
        Dim d As Single = AsBottom.d
        Dim bw As Single = Section.bw.num
        ' Effective modulus with creep: with Ecm 32837 and fiEff 2, alphae = 200000/(32837/3) =
        ' 18.27.
        Dim alphae As Double = Es / (Concrete.Ecm / (1 + fiEff))
        ' Zeta divides the cracking moment, so Zeta 1.5 turns 92.7 into 61.8 kNm/m.
        StdII.Mdcracked = k(h) * fctm * Section.Icon / ((h - Section.ztpcon) * Zeta)
        If MEd <= StdII.Mdcracked Then
            m_wk = 0
            srm = 0
            StdII.Sigmastedge = alphae * MEd * (d - Section.ztpcon) / Section.Icon
            Return
        End If
        If AsBottom.Area <= 0 Then AsBottom.Area = clsSectionConcreteULS.Asmin(Concrete, AsBottom, bw)
        Do
            Dim As_ As Double = AsBottom.Area
            Dim arho As Double = alphae * As_ / (bw * d)
            Dim x As Double = d * (-arho + Math.Sqrt(arho ^ 2 + 2 * arho))
            Dim sigmas As Double = MEd / (As_ * (d - x / 3))
            Dim hcef As Double = Math.Min(Math.Min(2.5 * (h - d), (h - x) / 3), h / 2)
            Dim rhopeff As Double = As_ / (bw * hcef)
            ' The strain difference never falls below 0.6*sigmas/Es, so a high kt cannot make wk
            ' zero or negative once the section has cracked.
            Dim epsilon As Double = Math.Max((sigmas - kt * fctm / rhopeff * (1 + alphae * rhopeff)) / Es, 0.6 * sigmas / Es)
            srm = 3.4 * AsBottom.cm.side + 0.8 * 0.5 * 0.425 * AsBottom.fi / rhopeff
            StdII.Sigmastedge = sigmas
            m_wk = srm * epsilon
            If m_wk <= wkmaxbottom Then Exit Do
            AsBottom.Area = As_ * 1.01
        Loop
    End Sub
End Class

Public Class clsStdII
    Public Mdcracked As Single
    Public Sigmastedge As Single
End Class
