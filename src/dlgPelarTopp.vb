' Edits the PelarTopp input values held on synolorApp.Construction. When the form is shown, it
' checks the radio button that matches typ.Value and calls skriv to copy each stored value into
' its text box. Each radio click writes its letter back to typ and calls skriv again, so the
' visible fields follow the chosen type. Each text box's Validating handler sends its text through
' the matching parameter and copies back the result and the Cancel flag. OK and Backa both call
' SetIndataParam, hide the form and record eNext or ePrevious in Status.
Option Strict Off
Option Explicit On 
Imports VB = Microsoft.VisualBasic
Public Class dlgPelarTopp
	Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' Holds the outcome of the last OK or Backa click. Nothing here resets it when the form is
	''' shown again, so it keeps its old value until one of those buttons is pressed.
	''' </summary>
	Dim m_Status As enumDialogStatus
	
	Public Property Status() As enumDialogStatus
		Get
			Status = m_Status
		End Get
		Set(ByVal Value As enumDialogStatus)
			m_Status = Value
		End Set
	End Property
	
	''' <summary>
	''' One ToolTip serves every text box set up in Load. Its AutomaticDelay of 250 ms derives the
	''' initial, reshow and auto-pop delays from that single value.
	''' </summary>
	Dim ToolTipText As New ToolTip
	
	Private Sub dlgPelarTopp_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		ToolTipText.AutomaticDelay = 250
        ToolTipText.SetToolTip(edta, "Avståndet från den punkt på upplagen där vertikalkraften verkar till pelarens närmaste kant i balkens riktning.")
        ToolTipText.SetToolTip(edtapr, "Avståndet från den punkt på upplagen där vertikalkraften verkar till pelarens närmaste kant under utkragning i balkens riktning.")
        ToolTipText.SetToolTip(edtb, "Pelartoppens dimension vinkelrätt balkriktningen. Standardmått: b >= 230 mm vid enkelt upplag och b >= 280 mm vid dubbelt upplag enl. Betongelement KAP 4.33.")
        ToolTipText.SetToolTip(edta1, "a1 > 100 mm enligt Betongelement KAP 4.33")
        ToolTipText.SetToolTip(edtd2, "Avstånd ök pelare till A2 övre lagers tyngdpunkt, bör vara 1.2*a'")
        ToolTipText.SetToolTip(edtMaxSt, "Max antal järn i varje lager av A2")
	End Sub
	
	Private Sub dlgPelarTopp_Shown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Shown
		synolorApp.frm.SetOkAndBackaButton(OKButton, btnBacka, Nothing)
		' A button is checked only when typ.Value equals its letter, so a value other than E, D, U
		' or O leaves all four unchecked. Setting Checked from code does not raise Click, so typ
		' is not rewritten here.
		rbtnEnkelt.Checked = synolorApp.Construction.PelarTopp.typ.Value = "E"
		rbtnDubbelt.Checked = synolorApp.Construction.PelarTopp.typ.Value = "D"
		rbtnUndre.Checked = synolorApp.Construction.PelarTopp.typ.Value = "U"
		rbtnOvre.Checked = synolorApp.Construction.PelarTopp.typ.Value = "O"
		
		' Runs after the radio buttons are set, because which fields skriv shows depends on typ.
		skriv()
	End Sub
	
	Private Sub rbtnEnkelt_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbtnEnkelt.Click
		' Click also fires on an already checked button. The guard writes typ only while this
		' button is checked, and skriv refreshes the fields either way.
		If rbtnEnkelt.Checked Then
			synolorApp.Construction.PelarTopp.typ.Value = "E"
		End If
		skriv()
	End Sub
	
	Private Sub rbtnDubbelt_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbtnDubbelt.Click
		If rbtnDubbelt.Checked Then
			synolorApp.Construction.PelarTopp.typ.Value = "D"
		End If
		skriv()
	End Sub
	
	Private Sub rbtnOvre_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbtnOvre.Click
		If (rbtnOvre.Checked) Then
			synolorApp.Construction.PelarTopp.typ.Value = "O"
		End If
		skriv()
	End Sub
	
	Private Sub rbtnUndre_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbtnUndre.Click
		If (rbtnUndre.Checked) Then
			synolorApp.Construction.PelarTopp.typ.Value = "U"
		End If
		skriv()
	End Sub
	
	''' <summary>
	''' Every Validating handler follows this pattern. Cancel starts from the event's flag and goes
	''' to the parameter's Validatemm or Validate call, whose returned text replaces the box
	''' content. Whatever Cancel holds afterwards is copied back, and True keeps focus in the box.
	''' </summary>
	Private Sub edtl_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles edtl.Validating
		Dim Cancel As Boolean = eventArgs.Cancel
		edtl.Text = synolorApp.Construction.PelarTopp.l.Validatemm(edtl.Text, Cancel)
		eventArgs.Cancel = Cancel
	End Sub
	
	Private Sub edta_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles edta.Validating
		Dim Cancel As Boolean = eventArgs.Cancel
		edta.Text = synolorApp.Construction.PelarTopp.a.Validatemm(edta.Text, Cancel)
		eventArgs.Cancel = Cancel
	End Sub
	
	Private Sub edtapr_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles edtapr.Validating
		Dim Cancel As Boolean = eventArgs.Cancel
		edtapr.Text = synolorApp.Construction.PelarTopp.apr.Validatemm(edtapr.Text, Cancel)
		eventArgs.Cancel = Cancel
	End Sub
	
	Private Sub edtb_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles edtb.Validating
		Dim Cancel As Boolean = eventArgs.Cancel
		edtb.Text = synolorApp.Construction.PelarTopp.b.Validatemm(edtb.Text, Cancel)
		eventArgs.Cancel = Cancel
	End Sub
	
	Private Sub edta1_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles edta1.Validating
		Dim Cancel As Boolean = eventArgs.Cancel
		edta1.Text = synolorApp.Construction.PelarTopp.a1.Validatemm(edta1.Text, Cancel)
		eventArgs.Cancel = Cancel
	End Sub
	
	Private Sub edtb1_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles edtb1.Validating
		Dim Cancel As Boolean = eventArgs.Cancel
		edtb1.Text = synolorApp.Construction.PelarTopp.b1.Validatemm(edtb1.Text, Cancel)
		eventArgs.Cancel = Cancel
	End Sub
	
	Private Sub edth1_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles edth1.Validating
		Dim Cancel As Boolean = eventArgs.Cancel
		edth1.Text = synolorApp.Construction.PelarTopp.h1.Validatemm(edth1.Text, Cancel)
		eventArgs.Cancel = Cancel
	End Sub
	
	''' <summary>
	''' Handles edtVEd, not a box of its own name. VEd and HEd go through Validate rather than
	''' Validatemm, matching skriv, which shows them through txt instead of txtmm.
	''' </summary>
	Private Sub edtSvd_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles edtVEd.Validating
		Dim Cancel As Boolean = eventArgs.Cancel
		edtVEd.Text = synolorApp.Construction.PelarTopp.VEd.Validate(edtVEd.Text, Cancel)
		eventArgs.Cancel = Cancel
	End Sub
	
	Private Sub edtShd_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles edtHEd.Validating
		Dim Cancel As Boolean = eventArgs.Cancel
		edtHEd.Text = synolorApp.Construction.PelarTopp.HEd.Validate(edtHEd.Text, Cancel)
		eventArgs.Cancel = Cancel
	End Sub
	
	Private Sub edtd2_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles edtd2.Validating
		Dim Cancel As Boolean = eventArgs.Cancel
		edtd2.Text = synolorApp.Construction.PelarTopp.d2.Validatemm(edtd2.Text, Cancel)
		eventArgs.Cancel = Cancel
	End Sub
	
	''' <summary>
	''' MaxSt is likewise validated with Validate and shown through txt, not the mm variants.
	''' </summary>
	Private Sub edtMaxSt_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles edtMaxSt.Validating
		Dim Cancel As Boolean = eventArgs.Cancel
		edtMaxSt.Text = synolorApp.Construction.PelarTopp.MaxSt.Validate(edtMaxSt.Text, Cancel)
		eventArgs.Cancel = Cancel
	End Sub
	
	''' <summary>
	''' Copies every PelarTopp value into its text box and sets which fields are visible. For typ D,
	''' edtl and edtapr are shown. For E or U, edtl is hidden and edtapr is shown. For O, both are
	''' hidden. A hidden box is not refreshed, so it keeps whatever text it had before.
	''' </summary>
	Private Sub skriv()
        Dim l As Boolean = synolorApp.Construction.PelarTopp.typ.Value = "D"
        edtl.Visible = l
        lbll.Visible = l
        If l Then
            edtl.Text = synolorApp.Construction.PelarTopp.l.txtmm
        End If

        edta.Text = synolorApp.Construction.PelarTopp.a.txtmm

        ' l is reused here for the edtapr row, which is shown for every type except O.
        l = synolorApp.Construction.PelarTopp.typ.Value <> "O"
        edtapr.Visible = l
        lblapr.Visible = l
        If l Then
            edtapr.Text = synolorApp.Construction.PelarTopp.apr.txtmm
        End If

        edtb.Text = synolorApp.Construction.PelarTopp.b.txtmm
        edta1.Text = synolorApp.Construction.PelarTopp.a1.txtmm
        edtb1.Text = synolorApp.Construction.PelarTopp.b1.txtmm
        edth1.Text = synolorApp.Construction.PelarTopp.h1.txtmm
        edtVEd.Text = synolorApp.Construction.PelarTopp.VEd.txt
        edtHEd.Text = synolorApp.Construction.PelarTopp.HEd.txt
        edtd2.Text = synolorApp.Construction.PelarTopp.d2.txtmm
        edtMaxSt.Text = synolorApp.Construction.PelarTopp.MaxSt.txt
    End Sub
	
	Private Sub OKButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OKButton.Click
		' Both buttons call SetIndataParam before hiding, so entered values are committed whether
		' the user moves forward or back. Only the Status value differs between the two.
		synolorApp.Construction.PelarTopp.SetIndataParam()
		Me.Hide()
		' Status is assigned after Hide, so any code that runs during Hide still sees the previous
		' Status.
		m_Status = enumDialogStatus.eNext
	End Sub
	
	Private Sub btnBacka_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnBacka.Click
		synolorApp.Construction.PelarTopp.SetIndataParam()
		Me.Hide()
		m_Status = enumDialogStatus.ePrevious
	End Sub
End Class
