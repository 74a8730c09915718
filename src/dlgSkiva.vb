''' <summary>
''' Edits the plate ("Skiva") settings held in synolorApp.Construction.Skiva for a V side and an H
''' side. On load it fills the two boundary-condition combo boxes from the model's lists, and when
''' shown it sets radio buttons and checkboxes from stored values and fills text fields through
''' skriv. Every edit handler writes straight back to the model, so the model holds each accepted
''' change before either button is pressed. Text boxes pass through the model's Validate or
''' Validatemm, whose returned text replaces what was typed. OK and Backa both run CheckIndata, hide
''' the dialog and set Status to eNext or ePrevious, which the caller reads to decide where to go
''' next.
''' </summary>
Public Class dlgSkiva
    ''' <summary>
    ''' Holds the result exposed through Status; it is eBreak from Shown until one of the two
    ''' buttons replaces it.
    ''' </summary>
    Private m_Status As synolor.enumDialogStatus
    ''' <summary>
    ''' Items are inserted at position i, so combo index i equals list index i; the
    ''' SelectedIndexChanged handlers rely on this when storing SelectedIndex back as the model's
    ''' Index.
    ''' </summary>
    Private Sub dlgSkiva_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Short

        cmbRandVillkorV.Items.Clear()
        ' With Antal 0 the loop does not run and the combo stays empty.
        For i = 0 To synolorApp.Construction.Skiva.RandVillkorV.Antal - 1
            cmbRandVillkorV.Items.Insert(i, synolorApp.Construction.Skiva.RandVillkorV(i))
        Next i

        cmbRandVillkorH.Items.Clear()
        For i = 0 To synolorApp.Construction.Skiva.RandvillkorH.Antal - 1
            cmbRandVillkorH.Items.Insert(i, synolorApp.Construction.Skiva.RandvillkorH(i))
        Next i

    End Sub
    Private Sub dlgSkiva_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Shown
        synolorApp.frm.SetOkAndBackaButton(OKButton, btnBacka, Nothing)

        ' Each radio button is checked only when the stored code equals its letter, so a code
        ' other than D, E or S leaves all three of a side unchecked.
        rbtnDubbelV.Checked = (synolorApp.Construction.Skiva.PlattaTypUkV.Value = "D")
        rbtnDubbelH.Checked = (synolorApp.Construction.Skiva.PlattaTypUkH.Value = "D")

        rbtnEnkelV.Checked = (synolorApp.Construction.Skiva.PlattaTypUkV.Value = "E")
        rbtnEnkelH.Checked = (synolorApp.Construction.Skiva.PlattaTypUkH.Value = "E")

        rbtnSaknasV.Checked = (synolorApp.Construction.Skiva.PlattaTypUkV.Value = "S")
        rbtnSaknasH.Checked = (synolorApp.Construction.Skiva.PlattaTypUkH.Value = "S")

        ' The stored Value is assigned to a Boolean Checked, so it must convert to True or False.
        chkArmTypV.Checked = synolorApp.Construction.Skiva.ArmTypV.Value
        chkArmTypH.Checked = synolorApp.Construction.Skiva.ArmTypH.Value

        skriv()
        ' Set last, so Status reports eBreak unless OK or Backa later replaces it.
        m_Status = synolor.enumDialogStatus.eBreak

    End Sub
    Private Sub edtLengd_Validating(ByVal eventSender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edtLengd.Validating
        ' e.Cancel is handed to the model's Validate together with the typed text, and the
        ' returned text is shown in place of the input.
        edtLengd.Text = synolorApp.Construction.Skiva.lengd.Validate(edtLengd.Text, e.Cancel)
    End Sub
    Private Sub edttplatta_Validating(ByVal eventSender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edttplatta.Validating
        ' tplatta and tskiva use the mm variants here and txtmm in skriv; changing one pairing
        ' without the other would show and parse values in different forms.
        edttplatta.Text = synolorApp.Construction.Skiva.tplatta.Validatemm(edttplatta.Text, e.Cancel)
    End Sub
    Private Sub edttskiva_Validating(ByVal eventSender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edttskiva.Validating
        edttskiva.Text = synolorApp.Construction.Skiva.tskiva.Validatemm(edttskiva.Text, e.Cancel)
    End Sub
    Private Sub edthskiva_Validating(ByVal eventSender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edthskiva.Validating
        edthskiva.Text = synolorApp.Construction.Skiva.hskiva.Validate(edthskiva.Text, e.Cancel)
    End Sub
    Private Sub rbtnDubbelV_Click(ByVal eventSender As System.Object, ByVal e As System.EventArgs) Handles rbtnDubbelV.Click
        ' The code is written to the model at once, so pressing Backa afterwards does not undo it.
        synolorApp.Construction.Skiva.PlattaTypUkV.Value = "D"
    End Sub

    Private Sub rbtnDubbelH_Click(ByVal eventSender As System.Object, ByVal e As System.EventArgs) Handles rbtnDubbelH.Click
        synolorApp.Construction.Skiva.PlattaTypUkH.Value = "D"
    End Sub
    Private Sub rbtnEnkelV_Click(ByVal eventSender As System.Object, ByVal e As System.EventArgs) Handles rbtnEnkelV.Click
        synolorApp.Construction.Skiva.PlattaTypUkV.Value = "E"
    End Sub

    Private Sub rbtnEnkelH_Click(ByVal eventSender As System.Object, ByVal e As System.EventArgs) Handles rbtnEnkelH.Click
        synolorApp.Construction.Skiva.PlattaTypUkH.Value = "E"
    End Sub
    Private Sub rbtnSaknasV_Click(ByVal eventSender As System.Object, ByVal e As System.EventArgs) Handles rbtnSaknasV.Click
        synolorApp.Construction.Skiva.PlattaTypUkV.Value = "S"
    End Sub

    Private Sub rbtnSaknasH_Click(ByVal eventSender As System.Object, ByVal e As System.EventArgs) Handles rbtnSaknasH.Click
        synolorApp.Construction.Skiva.PlattaTypUkH.Value = "S"
    End Sub
    Private Sub chkArmTypV_Click(ByVal eventSender As System.Object, ByVal e As System.EventArgs) Handles chkArmTypV.Click
        ' Click is raised after the box has toggled, so Checked already holds the new state.
        synolorApp.Construction.Skiva.ArmTypV.Value = chkArmTypV.Checked

    End Sub

    Private Sub chkArmTypH_Click(ByVal eventSender As System.Object, ByVal e As System.EventArgs) Handles chkArmTypH.Click
        synolorApp.Construction.Skiva.ArmTypH.Value = chkArmTypH.Checked
    End Sub
    Private Sub edtLengdV_Validating(ByVal eventSender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edtLengdV.Validating
        edtLengdV.Text = synolorApp.Construction.Skiva.LengdV.Validate(edtLengdV.Text, e.Cancel)

    End Sub

    Private Sub edtLengdH_Validating(ByVal eventSender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edtLengdH.Validating
        edtLengdH.Text = synolorApp.Construction.Skiva.LengdH.Validate(edtLengdH.Text, e.Cancel)

    End Sub
    Private Sub edtSmdV_Validating(ByVal eventSender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edtSmdV.Validating
        edtSmdV.Text = synolorApp.Construction.Skiva.SmdV.Validate(edtSmdV.Text, e.Cancel)
    End Sub

    Private Sub edtSmdH_Validating(ByVal eventSender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edtSmdH.Validating
        edtSmdH.Text = synolorApp.Construction.Skiva.SmdH.Validate(edtSmdH.Text, e.Cancel)

    End Sub

    Private Sub edtSvdV_Validating(ByVal eventSender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edtSvdV.Validating
        edtSvdV.Text = synolorApp.Construction.Skiva.SvdV.Validate(edtSvdV.Text, e.Cancel)

    End Sub

    Private Sub edtSvdH_Validating(ByVal eventSender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edtSvdH.Validating
        edtSvdH.Text = synolorApp.Construction.Skiva.SvdH.Validate(edtSvdH.Text, e.Cancel)

    End Sub
    Private Sub OKButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OKButton.Click
        ' Both buttons run the same check and hide; only the Status value differs.
        synolorApp.Construction.Skiva.CheckIndata()
        Hide()
        m_Status = synolor.enumDialogStatus.eNext
    End Sub
    Private Sub btnBacka_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnBacka.Click
        synolorApp.Construction.Skiva.CheckIndata()
        Hide()
        m_Status = synolor.enumDialogStatus.ePrevious
    End Sub
    ''' <summary>
    ''' The setter lets the caller preset the status before showing the dialog again.
    ''' </summary>
    Public Property Status() As synolor.enumDialogStatus
        Get
            Status = m_Status
        End Get
        Set(ByVal Value As synolor.enumDialogStatus)
            m_Status = Value
        End Set
    End Property
    ''' <summary>
    ''' Copies model values into the controls; it runs on show and after every boundary-condition
    ''' change.
    ''' </summary>
    Private Sub skriv()
        edtLengd.Text = synolorApp.Construction.Skiva.lengd.txt
        edttplatta.Text = synolorApp.Construction.Skiva.tplatta.txtmm
        edttskiva.Text = synolorApp.Construction.Skiva.tskiva.txtmm
        edthskiva.Text = synolorApp.Construction.Skiva.hskiva.txt
        cmbRandVillkorV.Text = synolorApp.Construction.Skiva.RandVillkorV.text
        cmbRandVillkorH.Text = synolorApp.Construction.Skiva.RandvillkorH.text

        ' Example: RandVillkorV.Index = 2 gives vis = False, so LengdV, SmdV and SvdV are hidden
        ' and their text is not refreshed; Index 0, 1 or -1 gives vis = True, and they are
        ' refilled and shown.
        Dim vis As Boolean = (Not (synolorApp.Construction.Skiva.RandVillkorV.Index = 2))

        If vis Then
            edtLengdV.Text = synolorApp.Construction.Skiva.LengdV.txt
            edtSmdV.Text = synolorApp.Construction.Skiva.SmdV.txt
            edtSvdV.Text = synolorApp.Construction.Skiva.SvdV.txt
        End If

        edtLengdV.Visible = vis
        edtSmdV.Visible = vis
        edtSvdV.Visible = vis
        ' vis is reused for the H side under the same rule.
        vis = (Not (synolorApp.Construction.Skiva.RandvillkorH.Index = 2))

        If vis Then
            edtLengdH.Text = synolorApp.Construction.Skiva.LengdH.txt
            edtSmdH.Text = synolorApp.Construction.Skiva.SmdH.txt
            edtSvdH.Text = synolorApp.Construction.Skiva.SvdH.txt
        End If
        edtLengdH.Visible = vis
        edtSmdH.Visible = vis
        edtSvdH.Visible = vis
    End Sub
    Private Sub cmbRandVillkorV_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbRandVillkorV.SelectedIndexChanged
        ' SelectedIndex is stored as is, which holds only because the combo was filled in list
        ' order; skriv then shows or hides the V fields to match.
        synolorApp.Construction.Skiva.RandVillkorV.Index = cmbRandVillkorV.SelectedIndex
        skriv()
    End Sub

    Private Sub cmbRandVillkorH_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbRandVillkorH.SelectedIndexChanged
        ' Same as the V side: store the index, then redraw so the H fields follow it.
        synolorApp.Construction.Skiva.RandvillkorH.Index = cmbRandVillkorH.SelectedIndex
        skriv()
    End Sub
End Class
