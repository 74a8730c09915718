''' <summary>
''' Holds the design moment and normal force for three load cases, plus the eccentricity en, each as
''' a bounded clsFlyttal. SetIndataParam writes them to synolorApp.InputParam under one key each,
''' and GetIndataParam reads them back from the same keys.
''' </summary>
Public Class clsSnittKrafter
    ''' <summary>
    ''' Shared bounds for all six force values.
    ''' </summary>
    Private Const max_kraft = 999999
    Private Const min_kraft = -999999
    'Snittkrafter
    Public SMdBrott As New clsFlyttal(min_kraft, max_kraft, "#0.0", 100.0!)
    Public SNdBrott As New clsFlyttal(min_kraft, max_kraft, "#0.0", 100.0!)

    Public SMdBruks As New clsFlyttal(min_kraft, max_kraft, "#0.0", 100.0!)
    Public SNdBruks As New clsFlyttal(min_kraft, max_kraft, "#0.0", 100.0!)

    Public SMdOlycks As New clsFlyttal(min_kraft, max_kraft, "#0.0", 100.0!)
    Public SNdOlycks As New clsFlyttal(min_kraft, max_kraft, "#0.0", 100.0!)

    ''' <summary>
    ''' en has its own limits of -9.9 to 9.9 and is measured from the top with up positive, as
    ''' en_ToolTipText states.
    ''' </summary>
    Public en As New clsFlyttal(-9.9, 9.9, "#0", 0.0!)

    ''' <summary>
    ''' Modifierad is called here only to evaluate it; its result is discarded.
    ''' </summary>
    Private Sub Class_Initialize()
        Modifierad()

    End Sub

    Public Sub New()
        Class_Initialize()
    End Sub
    ''' <summary>
    ''' Returns True if any of the seven values reports Modifierad; Or evaluates every operand.
    ''' </summary>
    Public Function Modifierad() As Boolean
        Return SMdBrott.Modifierad Or SNdBrott.Modifierad Or SMdBruks.Modifierad Or SNdBruks.Modifierad Or SMdOlycks.Modifierad Or SNdOlycks.Modifierad Or en.Modifierad
    End Function

    ''' <summary>
    ''' Both index arguments are 0 for every key.
    ''' </summary>
    Public Sub SetIndataParam()
        synolorApp.InputParam.SetIndataParamSingle(enumInPar.eSnittkraft_bruks_rad_sMd, SMdBruks.num, 0, 0)
        synolorApp.InputParam.SetIndataParamSingle(enumInPar.eSnittkraft_Bruks_rad_SNd, SNdBruks.num, 0, 0)

        synolorApp.InputParam.SetIndataParamSingle(enumInPar.eSnittkraft_Brott_rad_sMd, SMdBrott.num, 0, 0)
        synolorApp.InputParam.SetIndataParamSingle(enumInPar.eSnittkraft_Brott_rad_sNd, SNdBrott.num, 0, 0)

        synolorApp.InputParam.SetIndataParamSingle(enumInPar.eSnittkraft_Olycks_rad_SMd, SMdOlycks.num, 0, 0)
        synolorApp.InputParam.SetIndataParamSingle(enumInPar.eSnittkraft_Olycks_rad_SNd, SNdOlycks.num, 0, 0)

        synolorApp.InputParam.SetIndataParamSingle(enumInPar.eSnittkraft_rad_Nexc, en.num, 0, 0)
    End Sub

    Public Sub GetIndataParam()
        SMdBruks.num = synolorApp.InputParam.GetIndataParamSingle(enumInPar.eSnittkraft_bruks_rad_sMd, 0, 0)
        SNdBruks.num = synolorApp.InputParam.GetIndataParamSingle(enumInPar.eSnittkraft_Bruks_rad_SNd, 0, 0)

        SMdBrott.num = synolorApp.InputParam.GetIndataParamSingle(enumInPar.eSnittkraft_Brott_rad_sMd, 0, 0)
        SNdBrott.num = synolorApp.InputParam.GetIndataParamSingle(enumInPar.eSnittkraft_Brott_rad_sNd, 0, 0)

        SMdOlycks.num = synolorApp.InputParam.GetIndataParamSingle(enumInPar.eSnittkraft_Olycks_rad_SMd, 0, 0)
        SNdOlycks.num = synolorApp.InputParam.GetIndataParamSingle(enumInPar.eSnittkraft_Olycks_rad_SNd, 0, 0)

        en.num = synolorApp.InputParam.GetIndataParamSingle(enumInPar.eSnittkraft_rad_Nexc, 0, 0)
        ' The result is discarded here as well.
        Modifierad()
    End Sub
    Public Function SMd_ToolTipText() As String
        Return "Momentet är positivt vid dragen underkant"
    End Function

    Public Function SNd_ToolTipText() As String
        Return "Normalkraften är positiv för draget tvärsnitt"
    End Function

    ''' <summary>
    ''' The English text is returned only when the current language is En; any other language gets
    ''' the Swedish text.
    ''' </summary>
    Public Function en_ToolTipText() As String
        If clsfrm.CurrentLanguage = enumLanguage.En Then
            Return "Normal force's eccentricity from the top of the section with a positive sign up."
        Else
            Return "Normalkraftens excentricitet anges ifrån överkant tvärsnittet med positivt tecken uppåt."
        End If
    End Function

End Class
