''' <summary>
''' The main window and the dialogs as a user drives them: the start, the guide, the two input
''' dialogs, input files and recent files, printing and About.
''' </summary>
<TestFixture>
Public Class WindowTests

    ''' <summary>
    ''' The program started and its main window shown.
    ''' </summary>
    Private Function Fonster() As frmMain
        ' A fresh application each time keeps changes from earlier tests away from this window.
        Starta()
        Dim frm As New frmMain
        frm.Show()
        Return frm
    End Function

    Private Sub Klicka(ByVal kontroll As Control)
        ' OnClick is protected, so it is called through reflection. This raises Click as a user
        ' would, on check boxes that have no PerformClick.
        kontroll.GetType().GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(kontroll, New Object() {EventArgs.Empty})
    End Sub

    <Test>
    Public Sub Main_StartsWithTheDrawingAndTheReportOfTheStartUpInput()
        Dim visad As frmMain = Nothing
        Dim antal As Integer
        Dim rapport() As String = Nothing
        ' main runs its own message loop. Styr's timer finds the main window once it is shown,
        ' reads the drawing count and the report, and closes it so that main returns.
        Styr(Sub() basSynolorApp.main(), Function(f As Form)
                                             If Not TypeOf f Is frmMain Then Return False
                                             visad = f
                                             antal = visad.drawObjects.Count
                                             rapport = visad.txtRapport.Lines
                                             f.Close()
                                             Return True
                                         End Function)
        ' Both references to the window must hold the very form that main showed.
        Assert.AreSame(visad, synolorApp.frm)
        Assert.AreSame(visad, basSynolorApp.frm)
        ' The start-up input has two loads, and the drawing made from it has six objects.
        Assert.AreEqual(2, synolorApp.Construction.Krafter.Antal)
        Assert.AreEqual(6, antal)
        Assert.AreEqual("Grundplatta under pelare variant platta......................", rapport(0))
        ' The expected rows carry exact spacing, so any change to the report's column widths
        ' breaks them.
        CollectionAssert.Contains(rapport, " 1 Bruksgräns  1050.0     0.0     0.0  0.280  0.300 0.00   ")
        CollectionAssert.Contains(rapport, "x-led        332     1046      192       572       442")
    End Sub

    <Test>
    Public Sub Guide_NextBackAndBreak()
        Dim frm As frmMain = Fonster()
        Dim steg As New List(Of String)
        ' The guide shows Grundplatta and then Snittkrafter, each with Nästa and a visible back
        ' button. Step 1 goes on, 2 goes back and 3 goes on again. Closing in step 4 ends the
        ' guide, after which Guiden must be False and the input stored.
        Styr(Sub() frm.mnuGuide.PerformClick(),
             Function(f As Form)
                 ' The main window stays open behind the guide and is left alone.
                 If TypeOf f Is frmMain Then Return False
                 Dim ok As Button = f.Controls("OKButton"), bak As Button = f.Controls("btnBacka")
                 steg.Add(f.Name & " " & ok.Text & IIf(bak.Visible, " <", ""))
                 Select Case steg.Count
                     Case 1, 3 : ok.PerformClick()
                     Case 2 : bak.PerformClick()
                     Case Else : f.Close()
                 End Select
                 Return True
             End Function)
        CollectionAssert.AreEqual(New String() {"dlgGrundplatta Nästa > <", "dlgSnittkrafter Nästa > <", "dlgGrundplatta Nästa > <", "dlgSnittkrafter Nästa > <"}, steg)
        Assert.IsFalse(clsfrm.Guiden)
        Assert.IsTrue(frm.Enabled, "the main window answers again after the guide")
        Assert.AreEqual(2, synolorApp.InputParam.GetIndataParamInteger(enumInPar.eLast_Kraft_Antal, 0, 0), "the input is stored after the guide")

        steg.Clear()
        ' Opened from its menu alone, the dialog shows Stäng and no back button.
        Styr(Sub() frm.mnuGrundplatta.PerformClick(),
             Function(f As Form)
                 If TypeOf f Is frmMain Then Return False
                 Dim ok As Button = f.Controls("OKButton"), bak As Button = f.Controls("btnBacka")
                 steg.Add(f.Name & " " & ok.Text & IIf(bak.Visible, " <", ""))
                 ok.PerformClick()
                 Return True
             End Function)
        CollectionAssert.AreEqual(New String() {"dlgGrundplatta Stäng"}, steg)
        Assert.IsTrue(frm.Enabled, "the main window answers again after Grundplatta")
        frm.Close()
    End Sub

    <Test>
    Public Sub Snittkrafter_GridRowsBecomeTheLoads()
        Dim frm As frmMain = Fonster()
        Dim eof As New List(Of Boolean)
        Dim texter As List(Of String) = Nothing
        Dim iEdit As Boolean
        Styr(Sub() frm.mnuSnittkrafter.PerformClick(),
             Function(f As Form)
                 If Not TypeOf f Is dlgSnittkrafter Then Return False
                 Dim dlg As dlgSnittkrafter = f
                 With dlg.GridEdit
                     ' Row index 2 is a third load after the two start-up loads. Column 0 takes
                     ' the combination text and columns 1 to 3 the forces.
                     .CurrentRow = 2
                     .CurrentCol = 0 : .Txt = "Brottsgräns."
                     .CurrentCol = 1 : .Num = 500
                     .CurrentCol = 2 : .Num = 10
                     .CurrentCol = 3 : .Num = 20
                     ' eof must be False for the row just filled and True for row 3 beyond it.
                     eof.Add(.eof(2))
                     eof.Add(.eof(3))
                     ' 99999 lies outside -9999.9 to 9999.9. EndEdit must show one message and
                     ' keep the cell in edit, and CancelEdit then drops the value so OK can close
                     ' the dialog.
                     .CurrentCell = .Rows(3).Cells(1)
                     .BeginEdit(False)
                     .EditingControl.Text = "99999"
                     texter = Meddelanden(Sub() .EndEdit())
                     iEdit = .IsCurrentCellInEditMode
                     .CancelEdit()
                     .EndEdit()
                 End With
                 dlg.OKButton.PerformClick()
                 Return True
             End Function)
        Assert.IsTrue(frm.Enabled, "the main window answers again after Snittkrafter")
        CollectionAssert.AreEqual(New Boolean() {False, True}, eof)
        Assert.AreEqual(New String() {"Ange ett tal mellan -9999.9 och 9999.9"}, texter)
        Assert.IsTrue(iEdit, "the refused cell stays in edit")
        With synolorApp.Construction.Krafter
            Assert.AreEqual(3, .Antal)
            .Load(2)
            ' Columns 1 to 3 map to Spzd, Spyd and Smyd in that order, and "Brottsgräns." gives
            ' LastkombStadie index 1.
            Assert.AreEqual(New Single() {500, 10, 20, 1}, New Single() {.Spzd.num, .Spyd.num, .Smyd.num, .LastkombStadie.Index})
            .Load(0)
            ' Row 0 still holds the start-up load of 1050.
            Assert.AreEqual(1050.0!, .Spzd.num)
        End With
        frm.Close()
    End Sub

    <Test>
    Public Sub Grundplatta_TogglesHideTheYBoxesAndAValueOutOfRangeIsRefused()
        Dim frm As frmMain = Fonster()
        Dim synliga As New List(Of String)
        Dim texter As List(Of String) = Nothing
        Dim giltig As Boolean
        Styr(Sub() frm.mnuGrundplatta.PerformClick(),
             Function(f As Form)
                 If Not TypeOf f Is dlgGrundplatta Then Return False
                 Dim dlg As dlgGrundplatta = f
                 ' Records whether the By, Ly and ratio boxes are visible.
                 Dim synligt = Sub() synliga.Add(String.Join(" ", dlg.edtBy.Visible, dlg.edtLy.Visible, dlg.edtLxLyKvot.Visible))
                 synligt()
                 ' The long-strip box hides all three boxes, and a second click restores them. The
                 ' analysis box hides only the ratio box.
                 Klicka(dlg.chkLangStrackt)
                 synligt()
                 Klicka(dlg.chkLangStrackt)
                 Klicka(dlg.chkAnalys)
                 synligt()
                 Klicka(dlg.chkAnalys)
                 ' 500 is above 99.99, so ValidateChildren returns False with one message. "2,5"
                 ' is then taken as 2.5 and stored by OK. LangStrackt ends False after two clicks.
                 dlg.edtLx.Text = "500"
                 texter = Meddelanden(Sub() giltig = dlg.ValidateChildren())
                 dlg.edtLx.Text = "2,5"
                 dlg.ValidateChildren()
                 dlg.OKButton.PerformClick()
                 Return True
             End Function)
        CollectionAssert.AreEqual(New String() {"True True True", "False False False", "True True False"}, synliga)
        Assert.AreEqual(New String() {"Ange ett tal mellan 0.1 och 99.99"}, texter)
        Assert.IsFalse(giltig)
        Assert.IsFalse(synolorApp.Construction.Plint.LangStrackt.Value)
        Assert.AreEqual(2.5!, synolorApp.Construction.Plint.Lx.num)
        frm.Close()
    End Sub

    <Test>
    Public Sub RecentFiles_MostRecentFirstAtMostFourKeptAcrossRuns()
        Dim senaste As New clsRecentFiles
        ' Adding "b" again moves it to the front instead of duplicating it, and "a" falls out
        ' because only four are kept.
        For Each fil As String In New String() {"a", "b", "c", "d", "e", "b"}
            senaste.Add(fil)
        Next
        CollectionAssert.AreEqual(New String() {"b", "e", "d", "c"}, senaste.Files)
        ' A new instance reads the same list, so the list outlives the object.
        CollectionAssert.AreEqual(New String() {"b", "e", "d", "c"}, New clsRecentFiles().Files)
    End Sub

    <Test>
    Public Sub InputFile_SavedAndOpenedAgainGivesTheSameReport()
        Dim frm As frmMain = Fonster()
        Dim fil As String = Path.Combine(Path.GetTempPath(), "synolor-test.ec240")
        synolorApp.Construction.Plint.Hplatta.num = 0.5
        ' The report for a plate height of 0.5 is kept before saving. Changing the height and load
        ' count alters it, and opening the file must restore it exactly, the removed load
        ' included.
        frm.mnuBerakna.PerformClick()
        Dim rapport() As String = frm.txtRapport.Lines
        frm.Spara(fil)
        synolorApp.Construction.Plint.Hplatta.num = 0.6
        synolorApp.Construction.Krafter.Antal = 1
        frm.mnuBerakna.PerformClick()
        CollectionAssert.AreNotEqual(rapport, frm.txtRapport.Lines)
        frm.Oppna(fil)
        CollectionAssert.AreEqual(rapport, frm.txtRapport.Lines)
        ' Opening puts the file first among recent files and in the Arkiv menu as "&1 " followed
        ' by the path.
        Assert.AreEqual(fil, synolorApp.RecentFiles.Files(0))
        CollectionAssert.Contains(frm.mnuArkiv.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text).ToList(), "&1 " & fil)
        frm.Close()
    End Sub

    ''' <summary>
    ''' The text rows of a printed PDF page, as pdftotext reads them: ligatures undone, blanks
    ''' collapsed and empty rows left out, so that they compare with the report's rows.
    ''' </summary>
    Private Function Rader(ByVal utskrift As String) As List(Of String)
        ' The ff, fi and fl ligature characters are spelled out and runs of blanks collapsed,
        ' since the page layout spaces text differently from the report.
        Return utskrift.Replace(ChrW(&HFB00), "ff").Replace(ChrW(&HFB01), "fi").Replace(ChrW(&HFB02), "fl").Split(New String() {vbLf}, StringSplitOptions.None) _
            .Select(Function(r) Text.RegularExpressions.Regex.Replace(r, "\s+", " ").Trim()).Where(Function(r) r <> "").ToList()
    End Function

    <Test>
    Public Sub Print_EveryReportRowOnceInOrderWithTheDrawingAbovePageOne()
        Dim frm As frmMain = Fonster()
        Dim mapp As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        Directory.CreateDirectory(mapp)
        ' PDFs already in the folder are remembered, so the new one is the only file not among
        ' them.
        Dim fore As New HashSet(Of String)(Directory.GetFiles(mapp, "*.pdf"))
        frm.mnuSkrivUt.PerformClick()
        Dim pdf As String = Nothing
        Dim klar As Date = Now.AddSeconds(60)
        ' Waits, for at most 60 seconds, until a new PDF exists and lpstat -o lists no queued job.
        Do While pdf Is Nothing OrElse Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("lpstat", "-o") With {.UseShellExecute = False, .RedirectStandardOutput = True}).StandardOutput.ReadToEnd() <> ""
            Assert.Less(Now, klar, "the print reaches the cups-pdf printer")
            Threading.Thread.Sleep(250)
            pdf = Directory.GetFiles(mapp, "*.pdf").FirstOrDefault(Function(f) Not fore.Contains(f))
        Loop
        Dim info As New Diagnostics.ProcessStartInfo("pdftotext", "-layout """ & pdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True, .StandardOutputEncoding = Text.Encoding.UTF8}
        ' pdftotext ends each page with a form feed, so more than two parts means at least two
        ' pages.
        Dim sidor() As String = Diagnostics.Process.Start(info).StandardOutput.ReadToEnd().Split(ControlChars.FormFeed)
        Dim rapport As List(Of String) = Rader(String.Join(vbLf, synolorApp.Doc.Lines))
        Dim sida1 As List(Of String) = Rader(sidor(0))
        ' Rows on page 1 before the report's first row come from the drawing, whose measures 2000
        ' and 300 must appear there.
        Dim forsta As Integer = sida1.IndexOf(rapport(0))
        Assert.That(sida1.Take(forsta).ToList(), Has.Member("2000").And.Member("300"), "the drawing's measures above the report on page 1")
        Assert.Greater(sidor.Length, 2, "the report goes on to page 2")
        ' From the report's first row onward, the rows of all pages must equal the report's rows
        ' in order, none lost or repeated.
        CollectionAssert.AreEqual(rapport, sidor.SelectMany(Function(s) Rader(s)).Skip(forsta).ToList())
        frm.Close()
    End Sub

    <Test>
    Public Sub About_ShowsTheRowsWithEachHeadingOnALineOfItsOwn()
        Dim frm As frmMain = Fonster()
        Dim texter = Meddelanden(Sub() frm.mnuOm.PerformClick())
        ' About shows one message box, whose text is split into rows. Each heading stands alone
        ' between empty rows, and twelve rows in all have text.
        Dim rader() As String = texter(0).Split(New String() {Environment.NewLine}, StringSplitOptions.None)
        StringAssert.StartsWith("Program för dimensionering av grundplattor", rader(0))
        CollectionAssert.AreEqual(New String() {"", "Teknisk beskrivning", "", "Grundtryck", "Vid grundläggning med plattor i geoteknisk kategori 1 kan en förenklad verifiering baserad på grundtrycksvärde enligt BKR, avsnitt 4:312 användas.", ""},
                                  rader.Skip(1).Take(6).ToArray())
        Assert.AreEqual(12, rader.Count(Function(r) r <> ""))
        frm.Close()
    End Sub
End Class
