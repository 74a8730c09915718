' Holds the column-top geometry and loads that clsEc209.calc uses, with a default and limit for
' each, and copies them to and from the shared input store synolorApp.InputParam. Lengths are
' plain numbers that the report multiplies by 1000 to print mm, so l = 0.3 prints as 300. aprim
' chooses between a and apr by typ. GetIndataParam and SetIndataParam mirror each other field for
' field and key for key.
Option Explicit On

Public Class clsPelarTopp

    ''' <summary>
    ''' Allowed letters are E, D, O and U. "D", the default, makes calc use half of l as the width,
    ''' and "O" makes aprim equal a.
    ''' </summary>
    Public typ As New clsAlternativ ' Profiletyp profile 

    Public l As New clsFlyttal ' Pelardiameter
    Public a As New clsFlyttal ' ork-avståndet till långa pelarsidan, a > e + 0<sub>,60</sub>h<sub>2</sub>
    Public apr As New clsFlyttal ' Ork-avståndet till korta pelarsidan
    Public b As New clsFlyttal ' obs! Kvadratpelare
    Public a1  As New clsFlyttal    ' syll längd utskjutning (ork till syllkant inkl.
    Public b1  As New clsFlyttal    ' Syll bredd
    Public h1   As New clsFlyttal    ' Syll höjd

    ''' <summary>
    ''' Becomes entry 0 of the A2 depth list in clsEc209.calc.
    ''' </summary>
    Public d2 As New clsFlyttal ' A2, avstånd ök till nederkant första lager

    Public MaxSt As New clsHelTal ' Max antal järn i varje lager av A2
    ' ----- Input parameters -----------------------------------------------------------------------------------
    Public VEd As New clsFlyttal 'Dimensionerande kraftens vertikalkomposant
    Public HEd As New clsFlyttal 'Dimensionerande kraftens horisontalkomposant

#Region "Initialize" '=====================================================================

    ''' <summary>
    ''' Called from New, so each instance starts with these values. Lengths are capped at 9.99 and
    ''' forces at 99999.9.
    ''' </summary>
    Private Sub Class_Initialize()
        typ.TillatnaTecken = "EDOU"
        typ.Value = "D"

        l.MaxTal = 0
        l.MaxTal = 9.99#
        l.FormatTal = "####"
        l.num = 0.3

        a.MaxTal = 0
        a.MaxTal = 9.99#
        a.FormatTal = "####"
        a.num = 0.15

        apr.MaxTal = 0
        apr.MaxTal = 9.99#
        apr.FormatTal = "####"
        apr.num = 0.1

        a1.MaxTal = 0
        a1.MaxTal = 9.99#
        a1.FormatTal = "####"
        a1.num = 0.1

        b.MaxTal = 0
        b.MaxTal = 9.99#
        b.FormatTal = "####"
        b.num = 0.28

        b1.MaxTal = 0
        b1.MaxTal = 9.99#
        b1.FormatTal = "####"
        b1.num = 0.2

        h1.MaxTal = 0
        h1.MaxTal = 9.99#
        h1.FormatTal = "####"
        h1.num = 0.02

        d2.MaxTal = 0
        d2.MaxTal = 9.99#
        d2.FormatTal = "####"
        d2.num = 0.13

        ' MaxSt must be at least 1 for CalcD's loop to end.
        MaxSt.MaxTal = 0
        MaxSt.MaxTal = 90
        MaxSt.num = 4

        VEd.MaxTal = 0
        VEd.MaxTal = 99999.9
        VEd.FormatTal = "######.0"
        ' Forces are in kN, as the report labels them. The defaults, VEd 1000 and HEd 150, give F1
        ' ≈ 301 with a cover depth of 0.04.
        VEd.num = 1000

        HEd.MaxTal = 0
        HEd.MaxTal = 99999.9
        HEd.FormatTal = "######.0"
        HEd.num = 150
    End Sub

    Sub New()
        Class_Initialize()
    End Sub

#End Region

#Region "PropertyGet" '==================================================================

    ''' <summary>
    ''' Returns a when typ is "O" and apr otherwise. calc divides it by the width, so the defaults
    ''' give 0.1/0.15.
    ''' </summary>
    ReadOnly Property aprim() As Single
        Get
            If typ.Value = "O" Then aprim = a.num Else aprim = apr.num
        End Get
    End Property
#End Region

#Region "Interface to InputParam" '==================================================

    ''' <summary>
    ''' d2 and MaxSt come from reinforcement keys, and VEd and HEd from section-force keys rather
    ''' than column-top keys, so they share those entries with any other code that uses the same
    ''' keys.
    ''' </summary>
    Sub GetIndataParam()
        typ.Value = synolorApp.InputParam.GetIndataParamText(enumInPar.ePelartopp_typ, 0, 0)
        l.num = synolorApp.InputParam.GetIndataParamSingle(enumInPar.ePelartopp_l, 0, 0)
        a.num = synolorApp.InputParam.GetIndataParamSingle(enumInPar.ePelartopp_a, 0, 0)
        apr.num = synolorApp.InputParam.GetIndataParamSingle(enumInPar.ePelartopp_apr, 0, 0)
        b.num = synolorApp.InputParam.GetIndataParamSingle(enumInPar.ePelartopp_b, 0, 0)
        a1.num = synolorApp.InputParam.GetIndataParamSingle(enumInPar.ePelartopp_a1, 0, 0)
        b1.num = synolorApp.InputParam.GetIndataParamSingle(enumInPar.ePelartopp_b1, 0, 0)
        h1.num = synolorApp.InputParam.GetIndataParamSingle(enumInPar.ePelartopp_h1, 0, 0)
        d2.num = synolorApp.InputParam.GetIndataParamSingle(enumInPar.eArmering_D_Ok, 0, 0)
        MaxSt.num = synolorApp.InputParam.GetIndataParamInteger(enumInPar.eArmering_Jarn_Ok_Per_Lager, 0, 0)
        VEd.num = synolorApp.InputParam.GetIndataParamSingle(enumInPar.eSnittkraft_Brott_rad_Svd, 0, 0)
        HEd.num = synolorApp.InputParam.GetIndataParamSingle(enumInPar.eSnittkraft_Brott_rad_Shd, 0, 0)
    End Sub

    ''' <summary>
    ''' Writes the same fields under the same keys as GetIndataParam, so a save followed by a load
    ''' restores these values.
    ''' </summary>
    Sub SetIndataParam()
        synolorApp.InputParam.SetIndataParamText(enumInPar.ePelartopp_typ, typ.Value, 0, 0)
        synolorApp.InputParam.SetIndataParamSingle(enumInPar.ePelartopp_l, l.num, 0, 0)
        synolorApp.InputParam.SetIndataParamSingle(enumInPar.ePelartopp_a, a.num, 0, 0)
        synolorApp.InputParam.SetIndataParamSingle(enumInPar.ePelartopp_apr, apr.num, 0, 0)
        synolorApp.InputParam.SetIndataParamSingle(enumInPar.ePelartopp_b, b.num, 0, 0)
        synolorApp.InputParam.SetIndataParamSingle(enumInPar.ePelartopp_a1, a1.num, 0, 0)
        synolorApp.InputParam.SetIndataParamSingle(enumInPar.ePelartopp_b1, b1.num, 0, 0)
        synolorApp.InputParam.SetIndataParamSingle(enumInPar.ePelartopp_h1, h1.num, 0, 0)
        synolorApp.InputParam.SetIndataParamSingle(enumInPar.eArmering_D_Ok, d2.num, 0, 0)
        synolorApp.InputParam.SetIndataParamInteger(enumInPar.eArmering_Jarn_Ok_Per_Lager, MaxSt.num, 0, 0)
        synolorApp.InputParam.SetIndataParamSingle(enumInPar.eSnittkraft_Brott_rad_Svd, VEd.num, 0, 0)
        synolorApp.InputParam.SetIndataParamSingle(enumInPar.eSnittkraft_Brott_rad_Shd, HEd.num, 0, 0)
    End Sub
#End Region

#Region "Modifierad" '=====================================================================

    Function Modifierad() As Boolean

        Modifierad = Modifierad
    End Function

    ''' <summary>
    ''' Writes the inputs back to the store only when Modifierad returns True.
    ''' </summary>
    Function Modifierad_SetIndataParam() As Boolean
        Modifierad_SetIndataParam = Modifierad()
        If Modifierad_SetIndataParam Then SetIndataParam()
    End Function
#End Region

End Class
