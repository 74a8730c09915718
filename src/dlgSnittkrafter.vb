' A dialog for editing a table of rows held in synolorApp.Construction.Krafter, where each row has
' a stage name and three numeric values. On Load the grid is built with a stage combo column
' filled from LastkombStadie and three numeric columns. On Shown each stored row is loaded into
' the grid. Every finished cell edit, and both buttons, write the whole grid back and reset the
' row count. The OK and Back buttons hide the form and set Status, which the caller reads
' afterwards.
Option Strict Off
Option Explicit On
Public Class dlgSnittkrafter
    Private m_Status As enumDialogStatus
    Private stadieComboBoxes As DataGridViewComboBoxColumn
    ''' <summary>
    ''' Stage names offered in the combo, filled in Grid_Init, and matched against the cell text in
    ''' GetDataFromGrid.
    ''' </summary>
    Dim sz(10) As String
    Private Sub dlgSnittkrafter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Grid_Init()
    End Sub
    Private Sub Grid_Init()
        Dim lToppRad As Short
        Dim sLabel(3) As String
        sLabel(0) = "Stadie"
        sLabel(1) = "PzEd"
        sLabel(2) = "PxEd"
        sLabel(3) = "MyEd"
        With GridEdit
            'Gridegenskaper
            .RowHeadersVisible = False

            'Rekommenderar: Lägg till rader och kolumner i designläget
            ' - antal rader som används i preliminär design 
            .NumberOfRows = 10
            ' - antal kolumner som används
            .NumberOfCols = 0
            'En combobox 
            stadieComboBoxes = New DataGridViewComboBoxColumn
            stadieComboBoxes.HeaderText = sLabel(0)
            stadieComboBoxes.Name = sLabel(0)
            ' The array gets exactly Antal entries, so with 3 stages its indices run 0 to 2, which
            ' is the range the loop in GetDataFromGrid walks.
            ReDim sz(synolorApp.Construction.Krafter.LastkombStadie.Antal - 1)

            For lToppRad = 0 To synolorApp.Construction.Krafter.LastkombStadie.Antal - 1
                sz(lToppRad) = synolorApp.Construction.Krafter.LastkombStadie(lToppRad)
            Next
            stadieComboBoxes.Items.AddRange(sz)
            .Columns.Add(stadieComboBoxes)
            ' Alternativt kan vi lägga till fler kolumner.
            .NumberOfCols = 4   'Lagt till en kolumn
            For lToppRad = 0 To .NumberOfCols - 1
                .CurrentCol = lToppRad
                .ColLabel = sLabel(lToppRad)
                Select Case lToppRad
                    Case 0
                        .ColWidth = 100
                        .ControlTyp = enumControlTyp.eEditCombo
                    Case Else
                        ' Numeric columns accept values from -9999.9 to 9999.9 and show one
                        ' decimal.
                        .ColMinTal = -9999.9!
                        .ColMaxTal = 9999.9!
                        .ColFormat = "0.0"
                        .ControlTyp = enumControlTyp.eEdittal
                        .ColWidth = 50
                End Select
            Next
            .NumberOfRows = 10
            'Vid ändring av ColWidth,ColAlign,ColLabel och ColminTal
            .Adjust(20)
            'Rad rubriker (-labels) 
            .SetRowLabels()
            'Radhöjd
            .SetRowHeight(18)
            .Width = .Width - 40
            .ColumnHeaderLines = enumColumnHeaderLines.e1lineoftext
            .SetFrmSize(Me, Me.btnBacka, Me.OKButton, 12)

        End With
    End Sub

    ''' <summary>
    ''' Each completed cell edit saves the entire grid, not only the edited cell.
    ''' </summary>
    Private Sub GridEdit_CellEndEdit(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridEdit.CellEndEdit
        Call GetDataFromGrid()
    End Sub

    Private Sub dlgSnittkrafter_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        synolorApp.frm.SetOkAndBackaButton(OKButton, btnBacka, Nothing)
        ' The grid is filled only once the form is shown, and eBreak stays as the status unless a
        ' button replaces it.
        Call SetDataToGridEdit()
        m_Status = enumDialogStatus.eBreak
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Call GetDataFromGrid()
        ' Hiding rather than closing keeps the form alive so the caller can still read Status.
        Me.Hide()
        m_Status = enumDialogStatus.eNext
    End Sub

    Private Sub btnBacka_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBacka.Click
        Call GetDataFromGrid()
        Me.Hide()
        m_Status = enumDialogStatus.ePrevious
    End Sub
    Property Status() As enumDialogStatus
        Get
            Return m_Status
        End Get
        Set(ByVal Value As enumDialogStatus)
            m_Status = Value
        End Set
    End Property

    Private Sub SetDataToGridEdit()
        Dim lRow As Short
        Dim lCol As Short
        With Me.GridEdit
            ' Load(lRow) makes row lRow current in Krafter, and its fields are then read column by
            ' column, so grid rows past Antal stay empty.
            For lRow = 0 To synolorApp.Construction.Krafter.Antal - 1
                .CurrentRow = lRow
                ' Stadie och kombinationsdata
                synolorApp.Construction.Krafter.Load(lRow)
                For lCol = 0 To .NumberOfCols - 1
                    .CurrentCol = lCol
                    Select Case lCol
                        Case 0
                            .Txt = synolorApp.Construction.Krafter.LastkombStadie.text
                        Case 1 'PzEd
                            .Num = synolorApp.Construction.Krafter.Spzd.num
                        Case 2 'PxEd
                            .Num = synolorApp.Construction.Krafter.Spyd.num
                        Case 3 'MyEd
                            .Num = synolorApp.Construction.Krafter.Smyd.num
                    End Select
                Next lCol
            Next lRow
        End With
    End Sub

    Private Sub GetDataFromGrid()
        Dim lRow As Short
        Dim lCol As Short
        Dim i As Integer

        With Me.GridEdit
            lRow = 0
            ' Rows are read from 0 until eof reports the end, and the count reached becomes the
            ' new Antal.
            Do While .eof(lRow) = False
                ' Ingen hänsyn tas till kombinationsnummer. Kombinationsnamn antages unikt !!
                For lCol = 0 To .NumberOfCols - 1
                    .CurrentCol = lCol
                    Select Case lCol
                        Case 0
                            ' The match ignores case, so typed "stadie 1" stores the listed
                            ' "Stadie 1"; if nothing matches, LastkombStadie.text keeps the value
                            ' it already had.
                            For i = 0 To UBound(sz)
                                If StrComp(sz(i), .Txt, vbTextCompare) = 0 Then
                                    synolorApp.Construction.Krafter.LastkombStadie.text = sz(i)
                                End If
                            Next
                        Case 1 'PzEd
                            synolorApp.Construction.Krafter.Spzd.num = .Num
                        Case 2 'PxEd
                            synolorApp.Construction.Krafter.Spyd.num = .Num
                        Case 3 'MyEd
                            synolorApp.Construction.Krafter.Smyd.num = .Num
                    End Select
                Next lCol
                'Datan sparas
                synolorApp.Construction.Krafter.Save(lRow)
                lRow = lRow + 1
            Loop
        End With
        ' Antal is set to the number of rows read, so stored rows beyond that no longer count.
        synolorApp.Construction.Krafter.Antal = lRow
        synolorApp.Construction.Krafter.SetIndataParam()
    End Sub
End Class
