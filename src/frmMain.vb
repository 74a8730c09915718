''' <summary>
''' The main window: the footing drawing above the report, and the menus that run the program.
''' </summary>
Public Class frmMain
    Friend drawObjects As New List(Of clsDrawObject)
    Private m_Rad As Integer
    Private m_Sida As Integer

    Public Sub New()
        InitializeComponent()
        synolorApp.frm = Me
        VisaSenaste()
    End Sub

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Uppdatera()
    End Sub

    ''' <summary>
    ''' The report of the last calculation and the drawing of the footing.
    ''' </summary>
    Friend Sub Uppdatera()
        synolorApp.Doc.Clear()
        synolorApp.Construction.report()
        txtRapport.Lines = synolorApp.Doc.Lines.ToArray()
        Rita()
    End Sub

    Private Sub Rita()
        synolorApp.Construction.Graphics.Diagram = enumGraphics.ePaintMain
        synolorApp.Construction.Graphics.Create(picRitning.Width, picRitning.Height, drawObjects)
        picRitning.Invalidate()
    End Sub

    ''' <summary>
    ''' Construction.Modifierad recalculates and stores the input.
    ''' </summary>
    Private Sub Berakna()
        synolorApp.Construction.Modifierad()
        Uppdatera()
    End Sub

    Private Sub picRitning_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles picRitning.Resize
        Rita()
    End Sub

    Private Sub picRitning_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles picRitning.Paint
        For Each draw As clsDrawObject In drawObjects
            draw.Draw(e.Graphics)
        Next
    End Sub

    Private Sub mnuOppna_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuOppna.Click
        If dlgOppna.ShowDialog(Me) = DialogResult.OK Then Oppna(dlgOppna.FileName)
    End Sub

    Friend Sub Oppna(ByVal fileName As String)
        synolorApp.InputParam.ReadFile(fileName)
        synolorApp.Construction.GetIndataParam()
        synolorApp.RecentFiles.Add(fileName)
        VisaSenaste()
        Berakna()
    End Sub

    Private Sub mnuSpara_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuSpara.Click
        If dlgSpara.ShowDialog(Me) = DialogResult.OK Then Spara(dlgSpara.FileName)
    End Sub

    Friend Sub Spara(ByVal fileName As String)
        synolorApp.Construction.SetIndataParam()
        synolorApp.InputParam.WriteFile(fileName)
        synolorApp.RecentFiles.Add(fileName)
        VisaSenaste()
    End Sub

    ''' <summary>
    ''' The recent files stand in the Arkiv menu between its separator and Skriv ut.
    ''' </summary>
    Private Sub VisaSenaste()
        Dim items As ToolStripItemCollection = mnuArkiv.DropDownItems
        Do While items.IndexOf(mnuSkrivUt) > items.IndexOf(mnuSenaste) + 1
            items.RemoveAt(items.IndexOf(mnuSenaste) + 1)
        Loop
        For i As Integer = 0 To synolorApp.RecentFiles.Files.Count - 1
            Dim fil As String = synolorApp.RecentFiles.Files(i)
            Dim item As New ToolStripMenuItem("&" & CStr(i + 1) & " " & fil)
            AddHandler item.Click, Sub() Oppna(fil)
            items.Insert(items.IndexOf(mnuSkrivUt), item)
        Next
    End Sub

    Private Sub mnuSkrivUt_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuSkrivUt.Click
        PrintDocument1.Print()
    End Sub

    Friend Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        m_Rad = 0
        m_Sida = 0
    End Sub

    ''' <summary>
    ''' Page 1 has the drawing on its upper part and the report under it; the rest of the report
    ''' follows on the next pages.
    ''' </summary>
    Friend Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        m_Sida += 1
        ' Mono places text in points whatever PageUnit says, so the page is drawn in points;
        ' MarginBounds is in hundredths of an inch.
        e.Graphics.PageUnit = GraphicsUnit.Point
        Dim marg As RectangleF = e.MarginBounds
        marg = New RectangleF(marg.X * 0.72!, marg.Y * 0.72!, marg.Width * 0.72!, marg.Height * 0.72!)
        Dim y As Single = marg.Top
        If m_Sida = 1 Then
            Dim ritning As New List(Of clsDrawObject)
            Dim hojd As Integer = marg.Height * 0.4
            With synolorApp.Construction.Graphics
                .Diagram = enumGraphics.ePrinter
                .pageNumber = m_Sida
                .Create(marg.Width, hojd, ritning)
            End With
            e.Graphics.TranslateTransform(marg.Left, marg.Top)
            For Each draw As clsDrawObject In ritning
                draw.Draw(e.Graphics)
            Next
            e.Graphics.ResetTransform()
            y += hojd
        End If
        Using font As New Font("Courier New", 9)
            Dim radhojd As Single = font.GetHeight(e.Graphics)
            Do While m_Rad < synolorApp.Doc.Lines.Count AndAlso y + radhojd <= marg.Bottom
                e.Graphics.DrawString(synolorApp.Doc.Lines(m_Rad), font, Brushes.Black, marg.Left, y)
                y += radhojd
                m_Rad += 1
            Loop
        End Using
        e.HasMorePages = m_Rad < synolorApp.Doc.Lines.Count
    End Sub

    Private Sub mnuAvsluta_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuAvsluta.Click
        Close()
    End Sub

    ''' <summary>
    ''' The guide runs dlgGrundplatta, then dlgSnittkrafter: Next goes on, Back goes back and a break
    ''' stops it.
    ''' </summary>
    Private Sub mnuGuide_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuGuide.Click
        Dim dialoger() As Object = {New dlgGrundplatta, New dlgSnittkrafter}
        Dim steg As Integer = 0
        clsfrm.Guiden = True
        Do While steg < dialoger.Length
            Select Case VisaDialog(dialoger(steg))
                Case enumDialogStatus.eNext
                    steg += 1
                Case enumDialogStatus.ePrevious
                    steg = Math.Max(steg - 1, 0)
                Case Else
                    Exit Do
            End Select
        Loop
        clsfrm.Guiden = False
        For Each dlg As Form In dialoger
            dlg.Dispose()
        Next
        Berakna()
    End Sub

    ''' <summary>
    ''' A dialog's Shown runs only at its first showing, so its status is reset here. The dialogs
    ''' end by Hide, after which Mono leaves their owner disabled, so the window is enabled again.
    ''' </summary>
    Private Function VisaDialog(ByVal dlg As Object) As enumDialogStatus
        dlg.Status = enumDialogStatus.eBreak
        dlg.ShowDialog(Me)
        Enabled = True
        Return dlg.Status
    End Function

    Private Sub mnuGrundplatta_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuGrundplatta.Click
        Using dlg As New dlgGrundplatta
            VisaDialog(dlg)
        End Using
        Berakna()
    End Sub

    Private Sub mnuSnittkrafter_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuSnittkrafter.Click
        Using dlg As New dlgSnittkrafter
            VisaDialog(dlg)
        End Using
        Berakna()
    End Sub

    Private Sub mnuBerakna_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuBerakna.Click
        Berakna()
    End Sub

    Private Sub mnuOm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuOm.Click
        MsgBox(OmText(), vbInformation, "Om")
    End Sub

    ''' <summary>
    ''' The rows of GetAboutText, each heading on a line of its own after an empty one.
    ''' </summary>
    Friend Function OmText() As String
        Dim text As New System.Text.StringBuilder
        Dim rad As String = ""
        Dim rubrik As Boolean
        Dim r As Integer = 0
        Do While synolorApp.GetAboutText(r, rad, rubrik)
            If rubrik Then text.AppendLine()
            text.AppendLine(rad)
            r += 1
        Loop
        Return text.ToString()
    End Function
End Class
