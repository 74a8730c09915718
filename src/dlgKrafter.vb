' Edits the list of forces kept in clsForceFile_bas.List inside a dialog that the caller steps
' through with OK and Backa. The list box rows follow the order of that list, and Force holds the
' entry being edited. Choosing a row loads that entry into Force, and skriv then copies its fields
' into the boxes. The Validating handlers and the radio buttons write straight back into Force.
' Status tells the caller which way the dialog was left.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic


Public Class dlgKrafter
    Inherits System.Windows.Forms.Form
    Private m_Status As enumDialogStatus
    Dim bChanged As Boolean

    ' A force of its own while the list is empty, so the type box, the value boxes and the
    ' placement buttons have one to act on until Ny adds one.
    Property Force As New clsForce

    ''' <summary>
    ''' The dialog starts on the first force when there is one. Setting SelectedIndex to 0 also runs
    ''' listKrafter_SelectedIndexChanged.
    ''' </summary>
    Private Sub dlgKrafter_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        synolorApp.frm.SetOkAndBackaButton(OKButton, btnBacka, Nothing)
        If clsForceFile_bas.List.Count > 0 Then
            Force = clsForceFile_bas.List.Item(0)
            skrivlista()
            skriv()
            rbtnOverkant.Checked = (Force.Placering.Value = "O")
            rbtnUnderkant.Checked = (Force.Placering.Value = "U")
            listKrafter.SelectedIndex = 0
        End If

        ' eBreak stays the status unless OK or Backa sets another one before the dialog is hidden.
        m_Status = enumDialogStatus.eBreak
    End Sub

    Private Sub dlgKrafter_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim i As Short
        Dim f As New synolor.clsForce
        cmbTyp.Items.Clear()
        ' The combo items follow the order of Typer, so a combo index can be used directly as a
        ' Typer index.
        For i = 0 To f.Typer.Antal - 1S
            Call cmbTyp.Items.Insert(i, f.Typer.Item(i))
        Next
    End Sub

    Private Sub cmbTyp_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbTyp.Validating
        ' Changing the type changes which value boxes are shown and the text of the list row, so
        ' both are refreshed.
        Force.Typer.Index = cmbTyp.SelectedIndex
        skriv()
        skrivlista()
        e.Cancel = False
    End Sub

    Private Sub edtVanster_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edtVanster.Validating
        ' The box shows whatever text the value's Validate returns, which may differ from what was
        ' typed.
        edtVanster.Text = Force.Vanster.Validate(edtVanster.Text, e.Cancel)
    End Sub

    Private Sub edtHoger_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edtHoger.Validating
        edtHoger.Text = Force.Hoger.Validate(edtHoger.Text, e.Cancel)
    End Sub

    Private Sub edtStart_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edtStart.Validating
        edtStart.Text = Force.Start.Validate(edtStart.Text, e.Cancel)
    End Sub

    Private Sub edtUtbredning_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edtUtbredning.Validating
        edtUtbredning.Text = Force.Utbredning.Validate(edtUtbredning.Text, e.Cancel)
    End Sub

    Private Sub rbtnOverkant_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnOverkant.Click
        Force.Placering.Value = "O"
    End Sub

    Private Sub rbtnUnderkant_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnUnderkant.Click
        Force.Placering.Value = "U"
    End Sub

    Private Sub listKrafter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles listKrafter.SelectedIndexChanged
        ' SelectedIndex is -1 when nothing is selected, for example after the items are cleared,
        ' so there is no entry to load.
        If listKrafter.SelectedIndex < 0 Then
            Return
        End If
        ' This relies on the rows matching clsForceFile_bas.List index for index, which skrivlista
        ' builds from that list.
        Force = clsForceFile_bas.List.Item(listKrafter.SelectedIndex)
        If bChanged Then
            skrivlista()
        End If
        rbtnOverkant.Checked = (Force.Placering.Value = "O")
        rbtnUnderkant.Checked = (Force.Placering.Value = "U")
        skriv()
    End Sub

    Private Sub OKButton_Click(sender As System.Object, e As System.EventArgs) Handles OKButton.Click
        Hide()
        m_Status = enumDialogStatus.eNext
    End Sub

    Private Sub btnBacka_Click(sender As System.Object, e As System.EventArgs) Handles btnBacka.Click
        Hide()
        m_Status = enumDialogStatus.ePrevious
    End Sub

    Property Status As enumDialogStatus
        Get
            Return m_Status
        End Get
        Set(value As enumDialogStatus)
            m_Status = value
        End Set
    End Property


    Private Sub btnNy_Click(sender As System.Object, e As System.EventArgs) Handles btnNy.Click
        Dim s As String = ""
        Force = New clsForce
        ' Any combo index other than 0, including -1 when nothing is chosen, gives an evenly
        ' distributed load.
        If cmbTyp.SelectedIndex = 0 Then
            Force.Typ = clsForce_bas.enumForceType.Punktkraft
        Else                                        'Jämt utbredd last
            Force.Typ = clsForce_bas.enumForceType.Jamtutbredd
        End If
        Force.LoadType.Typ = clsLoadType.enumStandard.eCombinedLoad
        synolorApp.Construction.Skiva.ForceFile.add(Force)
        ' The row number is one past the current count. With two rows, row "3" is added at index
        ' 2, and selecting it loads the new force through the selection handler.
        listKrafter.Items.Add(CStr(listKrafter.Items.Count + 1) & " " & Force.Typer.text)
        listKrafter.SelectedIndex = listKrafter.Items.Count - 1
    End Sub

    Private Sub btnBorttag_Click(sender As System.Object, e As System.EventArgs) Handles btnBorttag.Click
        If listKrafter.SelectedIndex < 0 Then
            Return
        End If
        synolorApp.Construction.Skiva.ForceFile.Delete(listKrafter.SelectedIndex)
        ' The remaining rows keep their old numbers until skrivlista rebuilds them. Removing "2"
        ' of three leaves "1" and "3".
        listKrafter.Items.RemoveAt(listKrafter.SelectedIndex)
    End Sub

    Private Sub skriv()
        cmbTyp.Text = Force.Typer.text
        ' Each box is shown only if the force uses that value. Hidden boxes keep their earlier
        ' text.
        edtVanster.Visible = Force.omVanster
        If Force.omVanster Then
            edtVanster.Text = Force.Vanster.txt
        End If

        edtHoger.Visible = Force.omHoger
        If Force.omHoger Then
            edtHoger.Text = Force.Hoger.txt
        End If

        edtStart.Visible = Force.omStart
        If Force.omStart Then
            edtStart.Text = Force.Start.txt
        End If
        edtUtbredning.Visible = Force.omUtbredning
        If Force.omUtbredning Then
            edtUtbredning.Text = Force.Utbredning.txt
        End If

    End Sub

    Private Sub skrivlista()
        Dim i As Integer
        i = 0
        listKrafter.Items.Clear()
        ' This loop variable shadows the Force property, so the force being edited is left as it
        ' was.
        For Each Force As synolor.clsForce In clsForceFile_bas.List
            i = i + 1
            listKrafter.Items.Add(CStr(i) & " " & Force.Typer.text)
        Next
        bChanged = False
    End Sub
End Class
