''' <summary>
''' Ultimate limit state of a concrete slab strip (EN 1992-1-1): bending bars and shear without
''' shear reinforcement. Units m, MN, MNm, MPa.
''' </summary>
Public Class clsSectionConcreteULS
    Public AsTop As clsRebar
    Public AsBottom As clsRebar
    Public Stirrup As clsStirrup
    Public Section As clsSection
    Public Concrete As clsConcrete
    Public ShearData As New clsShearData
    Private Const Es As Single = 200000
    Private Const EpsCu3 As Single = 0.0035

    ''' <summary>
    ''' Minimum bars of 9.2.1.1 in a width b with effective depth d.
    ''' </summary>
    Public Shared Function Asmin(ByVal Concrete As clsConcrete, ByVal Rebar As clsRebar, ByVal b As Single) As Single
        Return Math.Max(0.26 * Concrete.fctm / Rebar.fyk, 0.0013) * b * Rebar.d
    End Function

    ''' <summary>
    ''' Shear stress carried without shear reinforcement (6.2a, 6.2b, without sigma,cp), MPa.
    ''' </summary>
    Public Shared Function vRdc(ByVal Concrete As clsConcrete, ByVal k As Double, ByVal rhol As Double) As Double
        Return Math.Max(0.18 / 1.5 * k * (100 * rhol * Concrete.fck) ^ (1 / 3), 0.035 * k ^ 1.5 * Math.Sqrt(Concrete.fck))
    End Function

    ''' <summary>
    ''' Tension bars for MEd over the width b with the rectangular stress block (lambda 0.8, eta 1),
    ''' stored in Rebar.Area. False when the compression zone is deeper than the balanced depth, which
    ''' would need compression bars.
    ''' </summary>
    Public Function CalcAsSlab(ByVal MEd As Single, ByVal b As Single, ByVal Rebar As clsRebar) As Boolean
        Dim d As Single = Rebar.d
        Dim mu As Double = MEd / (b * d ^ 2 * Concrete.fcd)
        Dim omega As Double = 1 - Math.Sqrt(Math.Max(1 - 2 * mu, 0))
        Rebar.Area = Math.Max(omega * b * d * Concrete.fcd / Rebar.fyd, Asmin(Concrete, Rebar, b))
        Return omega * d / 0.8 <= d * EpsCu3 / (EpsCu3 + Rebar.fyd / Es)
    End Function

    ''' <summary>
    ''' Shear capacity without shear reinforcement (6.2.2(1)) into ShearData.Vrdc; LTB when VEd
    ''' crushes the web (6.14). NEd is positive in tension, alpha and theta in degrees.
    ''' </summary>
    Public Function ShearDesign(ByVal NEd As Single, ByVal MEd As Single, ByVal VEd As Single, ByVal h As Single, ByVal bw As Single,
                                ByVal en As Single, ByVal alpha As Single, ByVal theta As Single) As enumAsvFmStatusCode
        Dim d As Single = AsBottom.d
        Dim fck As Single = Concrete.fck
        Dim k As Double = Math.Min(1 + Math.Sqrt(200 / (d * 1000)), 2)
        Dim rhol As Double = Math.Min(AsBottom.Area / (bw * d), 0.02)
        Dim sigmacp As Double = Math.Min(-NEd / (bw * h), 0.2 * Concrete.fcd)
        ShearData.Vrdc = (vRdc(Concrete, k, rhol) + 0.15 * sigmacp) * bw * d

        Dim cotTheta As Double = 1 / Math.Tan(theta * Math.PI / 180)
        Dim cotAlpha As Double = 1 / Math.Tan(alpha * Math.PI / 180)
        Dim nu1 As Double = 0.6 * (1 - fck / 250)
        Dim VRdmax As Double = bw * 0.9 * d * nu1 * Concrete.fcd * (cotTheta + cotAlpha) / (1 + cotTheta ^ 2)
        If VEd > VRdmax Then Return enumAsvFmStatusCode.LTB
        Return enumAsvFmStatusCode.Ok
    End Function
End Class

Public Class clsShearData
    Public Vrdc As Single
End Class
