''' <summary>
''' The foundation: number fields, choice lists, the input store and file, the report writer, and
''' the load store of the first commit.
''' </summary>
<TestFixture>
Public Class FoundationTests

    ''' <summary>
    ''' Builds a number field with only its range and display format set, so that Validate and
    ''' Modifierad are tested without any other state on the field.
    ''' </summary>
    Private Function Falt(ByVal MinTal As Single, ByVal MaxTal As Single, ByVal FormatTal As String) As clsFlyttal
        Dim f As New clsFlyttal
        f.MinTal = MinTal
        f.MaxTal = MaxTal
        f.FormatTal = FormatTal
        Return f
    End Function

    <Test>
    Public Sub Flyttal_Validate_TakesANumberInRangeAndRefusesTheRest()
        ' With the range 0.05 to 9.999 and the format "0.00", "1,5" is read with a comma as the
        ' decimal sign. It sets num to 1.5 and txt, and returns txt. The same value typed with a
        ' point comes back as "1.50".
        Dim f As clsFlyttal = Falt(0.05, 9.999, "0.00")
        Dim cancel As Boolean
        Dim text As String = f.Validate("1,5", cancel)
        Assert.AreEqual(f.txt, text)
        Assert.AreEqual(1.5!, f.num)
        Assert.IsFalse(cancel)
        Assert.AreEqual("1.50", f.Validate("1.5", cancel), "point as decimal sign, formatted by FormatTal")

        ' "12" lies above 9.999 and "abc" is no number. Each must show exactly one message box
        ' naming the range and set cancel. It must return the text as typed and leave num at the
        ' earlier 1.5.
        For Each fel As String In New String() {"12", "abc"}
            Dim svar As String = Nothing
            ' cancel is reset each round, so the assertion below shows that this input set it and
            ' not the previous one.
            cancel = False
            Dim texter = Meddelanden(Sub() svar = f.Validate(fel, cancel))
            Assert.AreEqual(New String() {"Ange ett tal mellan 0.05 och 9.999"}, texter)
            Assert.IsTrue(cancel)
            Assert.AreEqual(fel, svar, "the text stays as typed")
            Assert.AreEqual(1.5!, f.num, "num unchanged")
        Next
    End Sub

    <Test>
    Public Sub Flyttal_Validatemm_ConvertsAndChecksTheRangeInMetres()
        ' Validatemm takes millimetres and checks them against a range held in metres. "300" gives
        ' num 0.3. The message shows the range times 1000, 50 to 9999, so "20" (0.02 m) is
        ' refused.
        Dim f As clsFlyttal = Falt(0.05, 9.999, "####0")
        Dim cancel As Boolean
        Assert.AreEqual("300", f.Validatemm("300", cancel))
        ' A tolerance is used because 300 divided by 1000 in Single need not equal the literal 0.3
        ' exactly.
        Assert.AreEqual(0.3!, f.num, 0.000001)
        Assert.AreEqual("300", f.txtmm)
        Dim texter = Meddelanden(Sub() f.Validatemm("20", cancel))
        Assert.AreEqual(New String() {"Ange ett tal mellan 50 och 9999"}, texter)
        Assert.IsTrue(cancel)
        Assert.AreEqual(0.3!, f.num, 0.000001)
    End Sub

    <Test>
    Public Sub Flyttal_Modifierad_TellsAChangeOnceAndEveryCallClearsIt()
        ' Modifierad reports a change only once. The first call after setting 2 returns True, and
        ' the next returns False because that call cleared it. Setting the same 2 again counts as
        ' no change.
        Dim f As clsFlyttal = Falt(0, 10, "0.0")
        f.num = 2
        Assert.IsTrue(f.Modifierad())
        Assert.IsFalse(f.Modifierad())
        f.num = 2
        Assert.IsFalse(f.Modifierad(), "the same value is no change")
    End Sub

    <Test>
    Public Sub AlternativLista_TextAndIndexFollowEachOther()
        Dim lista As New clsAlternativLista
        lista.AddItem = "Bruksgräns."
        lista.AddItem = "Brottsgräns."
        Assert.AreEqual(2, lista.Antal)
        Assert.AreEqual("Bruksgräns.", lista.text)
        ' Matching the text ignores case, so "BROTTSGRÄNS." selects index 1, and text then returns
        ' the stored spelling.
        lista.text = "BROTTSGRÄNS."
        Assert.AreEqual(1, lista.Index)
        Assert.AreEqual("Brottsgräns.", lista.text)
        lista.text = "Olycka"
        Assert.AreEqual(1, lista.Index, "an unknown text leaves Index")
        ' Setting Index moves text with it, and the default indexer reads an item by its position.
        lista.Index = 0
        Assert.AreEqual("Bruksgräns.", lista(0))
        Assert.AreEqual("Bruksgräns.", lista.text)
    End Sub

    <Test>
    Public Sub InputParam_FileGivesTheValuesBackInAFreshStore()
        ' GetTempFileName creates an empty file, which WriteFile fills and the test deletes at the
        ' end.
        Dim fil As String = Path.GetTempFileName()
        Dim store As New clsInputParam
        ' Values are keyed by parameter, row and column. Row 3 shows that rows other than 0
        ' survive the file.
        store.SetIndataParamSingle(enumInPar.eGrund_platta_h, 0.45!, 0, 0)
        store.SetIndataParamSingle(enumInPar.eLast_Kraft_rad_Spzd, -1234.5!, 3, 0)
        store.SetIndataParamInteger(enumInPar.eLast_Kraft_Antal, 4, 0, 0)
        store.SetIndataParamText(enumInPar.eGrund_platta_Analys, "J", 0, 0)
        store.WriteFile(fil)

        ' lx is set to 9 before reading, so the test can show that ReadFile replaces the contents
        ' rather than merging with them.
        Dim ny As New clsInputParam
        ny.SetIndataParamSingle(enumInPar.eGrund_platta_lx, 9, 0, 0)
        ny.ReadFile(fil)
        Assert.AreEqual(0.45!, ny.GetIndataParamSingle(enumInPar.eGrund_platta_h, 0, 0))
        Assert.AreEqual(-1234.5!, ny.GetIndataParamSingle(enumInPar.eLast_Kraft_rad_Spzd, 3, 0))
        Assert.AreEqual(4, ny.GetIndataParamInteger(enumInPar.eLast_Kraft_Antal, 0, 0))
        Assert.AreEqual("J", ny.GetIndataParamText(enumInPar.eGrund_platta_Analys, 0, 0))
        Assert.AreEqual(0!, ny.GetIndataParamSingle(enumInPar.eGrund_platta_lx, 0, 0), "reading replaces what was stored")
        ' An entry never written reads back as 0 for a number and "" for text, without an error.
        Assert.AreEqual(0!, ny.GetIndataParamSingle(enumInPar.eLast_Kraft_rad_Spzd, 2, 0), "a missing row")
        Assert.AreEqual("", ny.GetIndataParamText(enumInPar.eGrund_platta_Skiva, 0, 0), "a missing key")
        ' The file holds tab-separated lines of name, row, column and value.
        StringAssert.Contains("eLast_Kraft_rad_Spzd" & vbTab & "3" & vbTab & "0" & vbTab & "-1234.5", File.ReadAllText(fil))
        File.Delete(fil)
    End Sub

    <Test>
    Public Sub Doc_AddWrite_EditDescriptors()
        Dim doc As New clsDoc
        ' I2 writes 3 as " 3", and F8.1 rounds 1234.56 to "  1234.6". T20 jumps to column 20,
        ' padding with blanks, and F7.3 gives "  0.123". 2X adds two blanks before "slut".
        doc.AddWrite(New String() {"I2", "1X", "A", "F8.1", "T20", "F7.3", "2X", "A"}, 3, "ab", 1234.56, 0.12345, "slut")
        Assert.AreEqual(" 3 ab  1234.6      " & "  0.123" & "  slut", doc.Lines(0))
        ' F4.1 has room for four characters, but 12345.6 needs seven and is written in full. I2
        ' rounds 2.5 up to 3.
        doc.AddWrite(New String() {"F4.1", "I2"}, New Object() {12345.6, 2.5})
        Assert.AreEqual("12345.6 3", doc.Lines(1), "values as one array; a wider number written whole; halves away from zero")
        ' A writes all ten letters. T5 goes back to column 5, and F4.1 writes " 1.3" over "efgh",
        ' leaving "ij" at the end.
        doc.AddWrite(New String() {"A", "T5", "F4.1"}, "abcdefghij", 1.25)
        Assert.AreEqual("abcd 1.3ij", doc.Lines(2), "T goes back over a template")
    End Sub

    <Test>
    Public Sub Doc_TrailingAtIsNotWrittenAndARubricIsUnderlined()
        Dim doc As New clsDoc
        ' A trailing @ is dropped. AddRub underlines with as many "=" as characters written, nine
        ' here, while AddText gets no underline.
        doc.AddRub("Rubrik...@")
        doc.AddText("Underrubrik.....@")
        doc.AddRows(1)
        CollectionAssert.AreEqual(New String() {"Rubrik...", "=========", "Underrubrik.....", ""}, doc.Lines)
    End Sub

    <Test>
    Public Sub Doc_PrintHeading_OncePerTable()
        Dim doc As New clsDoc
        ' PrintHeading is True only on its first call after BeginTable, and False after EndTable
        ' until a new table begins.
        doc.BeginTable(5)
        Assert.IsTrue(doc.PrintHeading(1))
        Assert.IsFalse(doc.PrintHeading(1))
        doc.EndTable()
        Assert.IsFalse(doc.PrintHeading(1))
        doc.BeginTable(5)
        Assert.IsTrue(doc.PrintHeading(1))
    End Sub

    <Test>
    Public Sub Krafter_SavedLoadsComeBackThroughLoadsAndTheInputStore()
        ' Starta builds a fresh application, so no loads from earlier tests remain.
        Starta()
        Dim k As clsKrafter = synolorApp.Construction.Krafter
        k.Spzd.num = 500 : k.Smyd.num = 20 : k.Spyd.num = -5 : k.LastkombStadie.Index = 0
        k.Save(0)
        k.Spzd.num = 700 : k.Smyd.num = 0 : k.Spyd.num = 10 : k.LastkombStadie.Index = 1
        k.Save(1)
        k.Antal = 2
        k.Load(0)
        Assert.AreEqual(New Single() {500, 20, -5, 0}, New Single() {k.Spzd.num, k.Smyd.num, k.Spyd.num, k.LastkombStadie.Index})
        Dim fSpzd, fSmyd, fSpyd As Single
        Dim typ As Integer
        ' Load number 2 is row index 1. Its type 2 follows LastkombStadie index 1, and the forces
        ' come out divided by 1000: 700 becomes 0.7 and 10 becomes 0.01.
        basSynolorApp.Loads(2, typ, fSpzd, fSmyd, fSpyd, "LOAD")
        Assert.AreEqual(New Single() {2, 0.7, 0, 0.01}, New Single() {typ, fSpzd, fSmyd, fSpyd}, "row 1 is load 2, in MN")

        ' SetIndataParam copies the rows into the input store. The later Save calls with 1 must
        ' not reach the store, and k2, a new object, reads back 700 and 500 through
        ' GetIndataParam.
        k.SetIndataParam()
        k.Spzd.num = 1 : k.Save(0) : k.Save(1)
        Dim k2 As New clsKrafter
        k2.GetIndataParam()
        Assert.AreEqual(2, k2.Antal)
        k2.Load(1)
        Assert.AreEqual(New Single() {700, 0, 10, 1}, New Single() {k2.Spzd.num, k2.Smyd.num, k2.Spyd.num, k2.LastkombStadie.Index})
        k2.Load(0)
        Assert.AreEqual(New Single() {500, 20, -5, 0}, New Single() {k2.Spzd.num, k2.Smyd.num, k2.Spyd.num, k2.LastkombStadie.Index})
    End Sub
End Class
