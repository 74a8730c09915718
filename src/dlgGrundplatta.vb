Option Strict Off
Option Explicit On
''' <summary>
''' Input step for a pad footing. Every value is read from and written straight back to
''' synolorApp.Construction, so the form holds no data of its own apart from the exit status.
''' </summary>
Public Class dlgGrundplatta
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Exit status read by the caller through Status; it is reset to eBreak on every show, so only
	''' a click on OK or Back changes it to eNext or ePrevious.
	''' </summary>
	Private m_Status As enumDialogStatus
	
	
    Private Sub dlgGrundplatta_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' In guided mode OK moves to the next step and Back is offered; otherwise the single OK
        ' button just closes.
        If clsfrm.Guiden Then
            OKButton.Text = "Nästa >"
            btnBacka.Visible = True
        Else
            OKButton.Text = "Stäng"
            btnBacka.Visible = False
        End If

        'övriga inställningar
        chkAnalys.Checked = synolorApp.Construction.Plint.Analys.lValue
        chkSkiva.Checked = synolorApp.Construction.Plint.Skiva.lValue
        chkLangStrackt.Checked = synolorApp.Construction.Plint.LangStrackt.lValue

        'värden
        Call skriv()
        ' Set after the fields are filled, so a form that was shown before does not return its
        ' previous exit status.
        m_Status = enumDialogStatus.eBreak

    End Sub

    Private Sub dlgGrundplatta_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' AutomaticDelay of 250 milliseconds also sets the tooltip's initial, reshow and autopop
        ' delays from that one value.
        ToolTipText.AutomaticDelay() = 250
        ToolTipText.SetToolTip(chkSkiva, _
                               "Grundplattan dimensioneras som en skiva, ingen kontroll " & _
                               "av genomstansning")
        ToolTipText.SetToolTip(chkAnalys, _
                               "Analys av grundplatta med givna dimensioner")
        ToolTipText.SetToolTip(chkLangStrackt, _
                               "Endast dimensionering av grundplattans armering i tvärled")
        ToolTipText.SetToolTip(edtHplatta, _
                               "Grundplattans tjocklek, används som startvärde vid dimensionering")
        ToolTipText.SetToolTip(edtHplint, _
                               "Pelarens/Murens höjd, anges från ök grundplatta")
        ToolTipText.SetToolTip(edtHmark, _
                               "Avståndet från uk grundplatta till ök mark")
        ToolTipText.SetToolTip(edtLx, _
                               "Grundplattans längd i x-led, maxvärde vid dimensionering")
        ToolTipText.SetToolTip(edtLy, _
                               "Grundplattans längd i y-led, maxvärde vid dimensionering")
        ToolTipText.SetToolTip(edtLxLyKvot, _
                               "Förhållande mellan grundplattans x- och y-mått, används vid dimensionering")
        ToolTipText.SetToolTip(edtBx, _
                               "Pelarens/Murens dimension i x-led")
        ToolTipText.SetToolTip(edtBy, _
                               "Pelarens dimension i y-led")
        ToolTipText.SetToolTip(edtfd, _
                               "Dimensionerande grundtrycksvärde, Berg=400, Morän=200, " & _
                               "Grus=150, Sand=100, Silt=50, Fast Lera=100")
        ToolTipText.SetToolTip(edtYmark, _
                               "Tunghet för fyllning ovan grundplatta")

    End Sub

    Private Sub OKButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OKButton.Click
        ' Commits the inputs before hiding, so the next step sees the edited values; Parametrar is
        ' committed before Plint.
        synolorApp.Construction.Parametrar.SetIndataParam()
        synolorApp.Construction.Plint.SetIndataParam()

        Me.Hide()
        m_Status = enumDialogStatus.eNext
    End Sub

    Private Sub btnBacka_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnBacka.Click
        ' Back commits the values as well, so stepping back keeps what was entered.
        synolorApp.Construction.Parametrar.SetIndataParam()
        synolorApp.Construction.Plint.SetIndataParam()
        Me.Hide()
        m_Status = enumDialogStatus.ePrevious
    End Sub

    ''' <summary>
    ''' The caller reads this after the form is hidden to choose the next step; the setter lets the
    ''' caller preset the value.
    ''' </summary>
    Public Property Status() As enumDialogStatus
        Get
            Status = m_Status
        End Get
        Set(ByVal Value As enumDialogStatus)
            m_Status = Value
        End Set
    End Property

    Private Sub chkAnalys_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkAnalys.Click
        ' IIf returns Object, and Option Strict Off converts it to the flag's type; skriv then
        ' shows or hides the boxes that depend on this flag.
        synolorApp.Construction.Plint.Analys.Value = IIf(chkAnalys.Checked, 1, 0)
        Call skriv()
    End Sub

    Private Sub chkSkiva_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkSkiva.Click
        synolorApp.Construction.Plint.Skiva.Value = IIf(chkSkiva.Checked, 1, 0)
        Call skriv()
    End Sub

    Private Sub chkLangStrackt_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkLangStrackt.Click
        synolorApp.Construction.Plint.LangStrackt.Value = IIf(chkLangStrackt.Checked, 1, 0)
        Call skriv()
    End Sub

    Private Sub edtBeta_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles edtBeta.Validating
        ' edtBeta is bound to Parametrar.kt. Each Validating handler follows this pattern: the
        ' text and eventArgs.Cancel go to the parameter, and the returned text replaces the box
        ' content. If the parameter takes Cancel ByRef, VB copies a changed value back into the
        ' property after the call, which keeps focus in the box.
        edtBeta.Text = synolorApp.Construction.Parametrar.kt.Validate(edtBeta.Text, eventArgs.Cancel)
    End Sub


    Private Sub edtZetaUk_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles edtZetaUk.Validating
        edtZetaUk.Text = synolorApp.Construction.Parametrar.ZetaUk.Validate(edtZetaUk.Text, eventArgs.Cancel)
    End Sub

    Private Sub edtFIeff_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles edtFIeff.Validating
        edtFIeff.Text = synolorApp.Construction.Parametrar.FIeff.Validate(edtFIeff.Text, eventArgs.Cancel)
    End Sub

    Private Sub edtBx_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles edtBx.Validating
        ' Bx and By use Validatemm, and skriv shows them with txtmm, so input and display go
        ' through the same variant; edtwkmax does the same.
        edtBx.Text = synolorApp.Construction.Plint.Bx.Validatemm(edtBx.Text, eventArgs.Cancel)
    End Sub

    Private Sub edtBy_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles edtBy.Validating
        edtBy.Text = synolorApp.Construction.Plint.By.Validatemm(edtBy.Text, eventArgs.Cancel)
    End Sub

    Private Sub edtLx_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles edtLx.Validating
        edtLx.Text = synolorApp.Construction.Plint.Lx.Validate(edtLx.Text, eventArgs.Cancel)
    End Sub

    Private Sub edtLy_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles edtLy.Validating
        edtLy.Text = synolorApp.Construction.Plint.Ly.Validate(edtLy.Text, eventArgs.Cancel)
    End Sub

    Private Sub edtLxLyKvot_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles edtLxLyKvot.Validating
        edtLxLyKvot.Text = synolorApp.Construction.Plint.LxLyKvot.Validate(edtLxLyKvot.Text, eventArgs.Cancel)
    End Sub

    Private Sub edtHmark_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles edtHmark.Validating
        edtHmark.Text = synolorApp.Construction.Plint.Hmark.Validate(edtHmark.Text, eventArgs.Cancel)
    End Sub

    Private Sub edtHplatta_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles edtHplatta.Validating
        edtHplatta.Text = synolorApp.Construction.Plint.Hplatta.Validate(edtHplatta.Text, eventArgs.Cancel)
    End Sub

    Private Sub edtHplint_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles edtHplint.Validating
        edtHplint.Text = synolorApp.Construction.Plint.Hplint.Validate(edtHplint.Text, eventArgs.Cancel)
    End Sub

    Private Sub edtfd_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles edtfd.Validating
        edtfd.Text = synolorApp.Construction.Plint.fd.Validate(edtfd.Text, eventArgs.Cancel)
    End Sub

    Private Sub edtYmark_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles edtYmark.Validating
        edtYmark.Text = synolorApp.Construction.Plint.Ymark.Validate(edtYmark.Text, eventArgs.Cancel)
    End Sub
    Private Sub edtwkmax_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles edtwkmax.Validating
        ' wkmaxUk belongs to Parametrar, not Plint, even though it is shown among the footing
        ' fields.
        edtwkmax.Text = synolorApp.Construction.Parametrar.wkmaxUk.Validatemm(edtwkmax.Text, eventArgs.Cancel)
    End Sub

    ''' <summary>
    ''' Rewrites every box from the model. It runs on Shown and after each checkbox click, so any
    ''' text that has not yet been validated in a box is overwritten.
    ''' </summary>
    Private Sub skriv()
        With synolorApp.Construction.Parametrar
            edtBeta.Text = .kt.txt
            edtZetaUk.Text = .ZetaUk.txt
            edtFIeff.Text = .FIeff.txt
        End With

        With synolorApp.Construction.Plint
            edtBx.Text = .Bx.txtmm
            edtLx.Text = .Lx.txt
            ' When LangStrackt is set, only the transverse direction is designed, so the
            ' y-direction boxes and the ratio box are hidden. They are not refreshed and keep
            ' whatever text they last had.
            If .LangStrackt.Value Then
                edtBy.Visible = False
                edtLy.Visible = False
                edtLxLyKvot.Visible = False
            Else
                edtBy.Text = .By.txtmm
                edtLy.Text = .Ly.txt
                edtLxLyKvot.Text = .LxLyKvot.txt
                edtBy.Visible = True
                edtLy.Visible = True
                ' The Lx/Ly ratio box is visible only when the flag's Value is false under VB's
                ' numeric-to-Boolean conversion. When LangStrackt is set, the ratio box stays
                ' hidden whatever Analys holds.
                edtLxLyKvot.Visible = Not (.Analys.Value)
            End If
            edtHplint.Text = .Hplint.txt
            edtHmark.Text = .Hmark.txt
            edtHplatta.Text = .Hplatta.txt

            edtfd.Text = .fd.txt
            edtYmark.Text = .Ymark.txt

            ' Read through the full path because the surrounding With block refers to Plint, not
            ' Parametrar.
            edtwkmax.Text = synolorApp.Construction.Parametrar.wkmaxUk.txtmm
        End With
    End Sub


End Class
