''' <summary>
''' Lets the user edit column input and section forces held in synolorApp.Construction, without
''' keeping its own copy of the values. Load fills the two combo boxes and the tooltips. Shown syncs
''' the radio buttons and calls Skriv to copy the model's text into every box. Each Validating
''' handler writes one edited box back through the model and shows the text it returns, and each
''' method radio button changes DimMetod and redraws through Skriv. OK and Back both push the input
''' parameters on and hide the form, leaving the chosen direction in Status for the caller to read.
''' </summary>
Public Class dlgPelare

    ''' <summary>
    ''' Result the caller reads after the form hides. Shown resets it to eBreak and only OK or Back
    ''' replace that, so any other way of closing reports eBreak.
    ''' </summary>
    Private m_Status As enumDialogStatus
    ''' <summary>
    ''' One ToolTip component serves all three force boxes set up in Load.
    ''' </summary>
    Dim ToolTipText As New ToolTip

    Private Sub dlgSnittKrafter_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        'Laddar combboxarna
        Dim i As Integer
        Dim antal As Integer

        'Krokningsfördelning
        cmbKrokningsfordelning.Items.Clear()
        antal = synolorApp.Construction.Pelare.Krokningsfordelning.Antal
        For i = 0 To antal - 1
            cmbKrokningsfordelning.Items.Insert(i, synolorApp.Construction.Pelare.Krokningsfordelning.Item(i))
        Next i

        'Euler
        cmbEuler.Items.Clear()
        antal = synolorApp.Construction.Pelare.Euler.Antal
        For i = 0 To antal - 1
            cmbEuler.Items.Insert(i, synolorApp.Construction.Pelare.Euler.Item(i))
        Next i
        'TooltipText som förklarar för användaren
        ToolTipText.AutomaticDelay = 250 'tid innan tooltip-rutan framträder
        ToolTipText.SetToolTip(edtMsdBrott, synolorApp.Construction.Snittkrafter.SMd_ToolTipText())
        ToolTipText.SetToolTip(edtNsdBrott, synolorApp.Construction.Snittkrafter.SNd_ToolTipText())
        ToolTipText.SetToolTip(edtNexc, synolorApp.Construction.Tvarsnitt.Nexc_ToolTipText())
    End Sub

    'Initierar formen och sätter värdet till default
    Private Sub dlgSnittKrafter_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Shown

        synolorApp.frm.SetOkAndBackaButton(OKButton, btnBacka, Nothing)
        ' The label's last character is built at runtime from code point 966 rather than typed in
        ' the designer.
        labelKryptal.Text = "Kryptal " & Convert.ToChar(966)

        ' When the stored method matches one of the three values, exactly one button ends up
        ' checked; for any other value none is.
        rbtnDimensionera.Checked = (synolorApp.Construction.DimMetod.eSecDimMethod = enumSecDimMethod.Dimension)
        rbtnGiven.Checked = (synolorApp.Construction.DimMetod.eSecDimMethod = enumSecDimMethod.Given)
        rbtnSymmetrisk.Checked = (synolorApp.Construction.DimMetod.eSecDimMethod = enumSecDimMethod.Symmetric)

        Skriv()
        ' Set after Skriv so the status starts at eBreak each time the dialog is shown, even if an
        ' earlier showing ended with eNext or ePrevious.
        m_Status = enumDialogStatus.eBreak

    End Sub

    'Hanterar då man klickar på OK-knappen
    Private Sub OKButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OKButton.Click
        ' Both input sets are committed before hiding, in the same order as in btnBacka_Click; the
        ' two buttons differ only in the status they leave.
        synolorApp.Construction.Snittkrafter.SetIndataParam()
        synolorApp.Construction.Tvarsnitt.SetIndataParam()
        ' Hide rather than Close keeps the form and its Status available to the caller.
        Me.Hide()
        m_Status = enumDialogStatus.eNext
    End Sub

    'Hanterar då man klickar på ÅtergåButton
    Private Sub btnBacka_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnBacka.Click
        synolorApp.Construction.Snittkrafter.SetIndataParam()
        synolorApp.Construction.Tvarsnitt.SetIndataParam()
        Me.Hide()
        m_Status = enumDialogStatus.ePrevious
    End Sub

    Public Property Status() As enumDialogStatus
        Get
            Status = m_Status
        End Get
        Set(ByVal val As enumDialogStatus)
            m_Status = val
        End Set
    End Property

    Private Sub edtNEd_SLS_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edtNEd_SLS.Validating
        ' The typed text and e.Cancel go to the model's Validate, and the string it returns
        ' replaces the box text, so the box shows the model's form of the value. The other
        ' text-box handlers below follow the same pattern.
        edtNEd_SLS.Text = synolorApp.Construction.Pelare.NEd_SLS.Validate(edtNEd_SLS.Text, e.Cancel)
    End Sub

    Private Sub edtMEd_SLS_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edtMEd_SLS.Validating
        edtMEd_SLS.Text = synolorApp.Construction.Pelare.MEd_SLS.Validate(edtMEd_SLS.Text, e.Cancel)
    End Sub

    Private Sub cmbEuler_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbEuler.Validating
        ' SelectedIndex is -1 when nothing is selected, and that value is passed on unchanged.
        synolorApp.Construction.Pelare.Euler.Index = cmbEuler.SelectedIndex
        ' Cancel is cleared, so leaving this combo box is never blocked.
        e.Cancel = False
    End Sub

    Private Sub edtKryptal_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edtKryptal.Validating
        edtKryptal.Text = synolorApp.Construction.Pelare.Kryptal.Validate(edtKryptal.Text, e.Cancel)
    End Sub

    Private Sub cmbKrokningsfordelning_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbKrokningsfordelning.Validating
        synolorApp.Construction.Pelare.Krokningsfordelning.Index = cmbKrokningsfordelning.SelectedIndex
    End Sub

    Private Sub edtPelarLangd_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edtPelarLangd.Validating
        edtPelarLangd.Text = synolorApp.Construction.Pelare.PelarLangd.Validate(edtPelarLangd.Text, e.Cancel)
    End Sub

    Private Sub edtAntalPelare_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edtAntalPelare.Validating
        edtAntalPelare.Text = synolorApp.Construction.Pelare.AntalPelare.Validate(edtAntalPelare.Text, e.Cancel)
    End Sub
    Private Sub edtMsdBrott_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edtMsdBrott.Validating
        edtMsdBrott.Text = synolorApp.Construction.Snittkrafter.SMdBrott.Validate(edtMsdBrott.Text, e.Cancel)
    End Sub
    Private Sub edtNsdBrott_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edtNsdBrott.Validating
        edtNsdBrott.Text = synolorApp.Construction.Snittkrafter.SNdBrott.Validate(edtNsdBrott.Text, e.Cancel)
    End Sub
    Private Sub edtNexc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edtNexc.Validating
        ' This box uses Validatemm here and txtmm in Skriv, pairing the input and the display of
        ' the same value.
        edtNexc.Text = synolorApp.Construction.Snittkrafter.en.Validatemm(edtNexc.Text, e.Cancel)
    End Sub

    Private Sub edtAntalJarn_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edtAntalJarn.Validating
        ' The bar count can only be edited while FrameAntalJarn is shown, which Skriv allows just
        ' for the Given method.
        edtAntalJarn.Text = synolorApp.Construction.DimMetod.NoOfBars.Validate(edtAntalJarn.Text, e.Cancel)
    End Sub

    ''' <summary>
    ''' Each method button stores its choice in DimMetod and redraws through Skriv, so the bar-count
    ''' frame appears or disappears at once.
    ''' </summary>
    Private Sub rbtnDimensionera_Click(ByVal sender As Object, ByVal e As EventArgs) Handles rbtnDimensionera.Click
        synolorApp.Construction.DimMetod.eSecDimMethod = enumSecDimMethod.Dimension
        Skriv()
    End Sub

    Private Sub rbtnGiven_Click(ByVal sender As Object, ByVal e As EventArgs) Handles rbtnGiven.Click
        synolorApp.Construction.DimMetod.eSecDimMethod = enumSecDimMethod.Given
        Skriv()
    End Sub
    Private Sub rbtnSymmetrisk_Click(sender As Object, e As EventArgs) Handles rbtnSymmetrisk.Click
        synolorApp.Construction.DimMetod.eSecDimMethod = enumSecDimMethod.Symmetric
        Skriv()
    End Sub

    ''' <summary>
    ''' Copies each value's current text from the model into the controls. It only reads the model,
    ''' so calling it again after a method change just refreshes the form.
    ''' </summary>
    Private Sub Skriv()

        edtNEd_SLS.Text = synolorApp.Construction.Pelare.NEd_SLS.txt
        edtMEd_SLS.Text = synolorApp.Construction.Pelare.MEd_SLS.txt
        edtKryptal.Text = synolorApp.Construction.Pelare.Kryptal.txt
        edtPelarLangd.Text = synolorApp.Construction.Pelare.PelarLangd.txt
        edtAntalPelare.Text = synolorApp.Construction.Pelare.AntalPelare.txt
        cmbEuler.Text = synolorApp.Construction.Pelare.Euler.text
        cmbKrokningsfordelning.Text = synolorApp.Construction.Pelare.Krokningsfordelning.text

        ' Example: with Given the flag is True, so the frame is shown and the bar count is
        ' refilled. With Dimension or Symmetric it is False, the frame is hidden and edtAntalJarn
        ' keeps whatever text it had.
        Dim visible As Boolean = synolorApp.Construction.DimMetod.eSecDimMethod = enumSecDimMethod.Given
        edtMsdBrott.Text = synolorApp.Construction.Snittkrafter.SMdBrott.txt
        edtNsdBrott.Text = synolorApp.Construction.Snittkrafter.SNdBrott.txt
        edtNexc.Text = synolorApp.Construction.Snittkrafter.en.txtmm

        FrameAntalJarn.Visible = visible
        If visible Then edtAntalJarn.Text = synolorApp.Construction.DimMetod.NoOfBars.txt

    End Sub

End Class
