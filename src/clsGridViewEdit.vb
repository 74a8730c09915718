''' <summary>
''' A grid edited cell by cell through a current row and column. Each column keeps its kind
''' (ControlTyp), format and range; a value in an eEdittal column that is no number, or lies
''' outside ColMinTal..ColMaxTal, is refused and the cell stays in edit.
''' </summary>
Public Class clsGridViewEdit
    Inherits DataGridView

    ''' <summary>
    ''' Settings of one column, kept in its Tag and made on first use by Kolumn.
    ''' </summary>
    Private Class clsKolumn
        Public ControlTyp As enumControlTyp
        Public Format As String = "0.0"
        ''' <summary>
        ''' Limits this wide let any ordinary number pass until ColMinTal and ColMaxTal are set.
        ''' </summary>
        Public MinTal As Single = -1.0E+30
        Public MaxTal As Single = 1.0E+30
    End Class

    ''' <summary>
    ''' The cell that Txt, Num, Bool and ToolTip use; setting these checks nothing, so they may
    ''' point outside the grid.
    ''' </summary>
    Private m_Row As Integer
    Private m_Col As Integer
    Private m_ColumnHeaderLines As enumColumnHeaderLines

    Public Sub New()
        ' Rows then come and go only through NumberOfRows.
        AllowUserToAddRows = False
        AllowUserToDeleteRows = False
    End Sub

    Private Function Cell() As DataGridViewCell
        ' Outside the grid there is no cell: the getters that use it return an empty value and the
        ' setters do nothing.
        If m_Row < 0 Or m_Row >= RowCount Or m_Col < 0 Or m_Col >= ColumnCount Then Return Nothing
        Return Rows(m_Row).Cells(m_Col)
    End Function

    Private Function Kolumn(Optional ByVal col As Integer = -1) As clsKolumn
        If col < 0 Then col = m_Col
        ' A fresh clsKolumn not stored anywhere: reads give the defaults and sets are lost.
        If col < 0 Or col >= ColumnCount Then Return New clsKolumn
        ' Made once per column, so later calls return the same object and its settings stay.
        If Columns(col).Tag Is Nothing Then Columns(col).Tag = New clsKolumn
        Return Columns(col).Tag
    End Function

    ''' <summary>
    ''' Shadows the grid's own CurrentRow with a plain index; setting it does not move the grid's
    ''' selection.
    ''' </summary>
    Public Shadows Property CurrentRow() As Integer
        Get
            Return m_Row
        End Get
        Set(ByVal Value As Integer)
            m_Row = Value
        End Set
    End Property

    Public Property CurrentCol() As Integer
        Get
            Return m_Col
        End Get
        Set(ByVal Value As Integer)
            m_Col = Value
        End Set
    End Property

    Public Property Txt() As String
        Get
            If Cell() Is Nothing OrElse Cell.Value Is Nothing Then Return ""
            ' A Boolean cell reads "True" or "False".
            Return CStr(Cell.Value)
        End Get
        Set(ByVal Value As String)
            If Cell() IsNot Nothing Then Cell.Value = Value
        End Set
    End Property

    Public Property Num() As Single
        Get
            Dim value As Single
            ' A failed parse leaves 0, so an empty or non-numeric cell reads 0; a comma counts as
            ' decimal point, so "2,5" reads 2.5.
            Single.TryParse(Txt.Replace(",", "."), NumberStyles.Float, CultureInfo.InvariantCulture, value)
            Return value
        End Get
        Set(ByVal Value As Single)
            ' Uses the current column's format: 2.34 with "0.0" gives "2.3" or "2,3" by the
            ' culture's decimal separator, which the getter reads back either way.
            Txt = Format(Value, Kolumn.Format)
        End Set
    End Property

    Public Property Bool() As Boolean
        Get
            ' Only a Boolean value counts: a cell holding the text "True" reads False.
            Return Cell() IsNot Nothing AndAlso TypeOf Cell.Value Is Boolean AndAlso Cell.Value
        End Get
        Set(ByVal Value As Boolean)
            If Cell() IsNot Nothing Then Cell.Value = Value
        End Set
    End Property

    Public Property ToolTip() As String
        Get
            If Cell() Is Nothing Then Return ""
            Return Cell.ToolTipText
        End Get
        Set(ByVal Value As String)
            If Cell() IsNot Nothing Then Cell.ToolTipText = Value
        End Set
    End Property

    Public Property RowLabel() As String
        Get
            If m_Row < 0 Or m_Row >= RowCount Then Return ""
            Return CStr(Rows(m_Row).HeaderCell.Value)
        End Get
        Set(ByVal Value As String)
            If m_Row >= 0 And m_Row < RowCount Then Rows(m_Row).HeaderCell.Value = Value
        End Set
    End Property

    Public Property ColLabel() As String
        Get
            If m_Col < 0 Or m_Col >= ColumnCount Then Return ""
            Return Columns(m_Col).HeaderText
        End Get
        Set(ByVal Value As String)
            If m_Col >= 0 And m_Col < ColumnCount Then Columns(m_Col).HeaderText = Value
        End Set
    End Property

    Public Property ColWidth() As Integer
        Get
            If m_Col < 0 Or m_Col >= ColumnCount Then Return 0
            Return Columns(m_Col).Width
        End Get
        Set(ByVal Value As Integer)
            If m_Col >= 0 And m_Col < ColumnCount Then Columns(m_Col).Width = Value
        End Set
    End Property

    Public Property ColAlign() As DataGridViewContentAlignment
        Get
            If m_Col < 0 Or m_Col >= ColumnCount Then Return DataGridViewContentAlignment.NotSet
            Return Columns(m_Col).DefaultCellStyle.Alignment
        End Get
        Set(ByVal Value As DataGridViewContentAlignment)
            If m_Col >= 0 And m_Col < ColumnCount Then Columns(m_Col).DefaultCellStyle.Alignment = Value
        End Set
    End Property

    Public Property ColFormat() As String
        Get
            Return Kolumn.Format
        End Get
        Set(ByVal Value As String)
            Kolumn.Format = Value
        End Set
    End Property

    Public Property ColMinTal() As Single
        Get
            Return Kolumn.MinTal
        End Get
        Set(ByVal Value As Single)
            Kolumn.MinTal = Value
        End Set
    End Property

    Public Property ColMaxTal() As Single
        Get
            Return Kolumn.MaxTal
        End Get
        Set(ByVal Value As Single)
            Kolumn.MaxTal = Value
        End Set
    End Property

    Public Property ControlTyp() As enumControlTyp
        Get
            Return Kolumn.ControlTyp
        End Get
        Set(ByVal Value As enumControlTyp)
            Kolumn.ControlTyp = Value
        End Set
    End Property

    Public Property NumberOfRows() As Integer
        Get
            Return RowCount
        End Get
        Set(ByVal Value As Integer)
            ' Ignored while the grid has no columns.
            If ColumnCount > 0 Then RowCount = Value
        End Set
    End Property

    ''' <summary>
    ''' A set adds text columns at the end or removes columns from the end.
    ''' </summary>
    Public Property NumberOfCols() As Integer
        Get
            Return ColumnCount
        End Get
        Set(ByVal Value As Integer)
            Do While ColumnCount < Value
                ' Not sortable, so the rows keep the order the code gave them.
                Columns.Add(New DataGridViewTextBoxColumn With {.SortMode = DataGridViewColumnSortMode.NotSortable})
            Loop
            Do While ColumnCount > Value
                ' Removing from the end drops those columns' settings in their Tags as well.
                Columns.RemoveAt(ColumnCount - 1)
            Loop
        End Set
    End Property

    Public Property RowHeight() As Integer
        Get
            Return RowTemplate.Height
        End Get
        Set(ByVal Value As Integer)
            ' Goes through SetRowHeight, so rows already present change too.
            SetRowHeight(Value)
        End Set
    End Property

    Public Property RowLabelWidth() As Integer
        Get
            Return RowHeadersWidth
        End Get
        Set(ByVal Value As Integer)
            RowHeadersWidth = Value
        End Set
    End Property

    Public Property CornerLabel() As String
        Get
            Return CStr(TopLeftHeaderCell.Value)
        End Get
        Set(ByVal Value As String)
            TopLeftHeaderCell.Value = Value
        End Set
    End Property

    Public Property CornerToolTip() As String
        Get
            Return TopLeftHeaderCell.ToolTipText
        End Get
        Set(ByVal Value As String)
            TopLeftHeaderCell.ToolTipText = Value
        End Set
    End Property

    ''' <summary>
    ''' The column headers' height in lines of text.
    ''' </summary>
    Public Property ColumnHeaderLines() As enumColumnHeaderLines
        Get
            Return m_ColumnHeaderLines
        End Get
        Set(ByVal Value As enumColumnHeaderLines)
            m_ColumnHeaderLines = Value
            ' Value + 1 font lines plus 8 pixels: Value 1 with a 13-pixel font gives 2 * 13 + 8 =
            ' 34.
            ColumnHeadersHeight = (Value + 1) * Font.Height + 8
        End Set
    End Property

    ''' <summary>
    ''' The grid's width to its columns and the width kept for row labels, plus extra.
    ''' </summary>
    Public Sub Adjust(ByVal extra As Integer)
        Dim bredd As Integer = RowHeadersWidth
        For Each col As DataGridViewColumn In Columns
            ' Hidden columns add no width; with row labels 40, columns 60 and 80 and extra 3 the
            ' grid is 183 wide.
            If col.Visible Then bredd += col.Width
        Next
        Width = bredd + extra
    End Sub

    Public Sub SetRowLabels()
        For i As Integer = 0 To RowCount - 1
            ' Labels count from 1: row 0 shows "1".
            Rows(i).HeaderCell.Value = CStr(i + 1)
        Next
    End Sub

    Public Sub SetRowHeight(ByVal h As Integer)
        ' The template serves rows added later; the loop resizes those already there.
        RowTemplate.Height = h
        For Each row As DataGridViewRow In Rows
            row.Height = h
        Next
    End Sub

    ''' <summary>
    ''' The grid at margin from the form's corner, tall enough for its rows, the two buttons under
    ''' its right end and the form sized round them.
    ''' </summary>
    Public Sub SetFrmSize(ByVal frm As Form, ByVal btnBack As Button, ByVal btnOK As Button, ByVal margin As Integer)
        Location = New Point(margin, margin)
        ' Headers 34, five rows of 22 and 3 pixels give 147; the buttons below depend on this
        ' height, so it comes first.
        Height = ColumnHeadersHeight + RowCount * RowTemplate.Height + 3
        btnOK.Location = New Point(Right - btnOK.Width, Bottom + margin)
        ' margin / 2 is rounded to a whole pixel: margin 10 leaves a gap of 5 between the buttons.
        btnBack.Location = New Point(btnOK.Left - margin / 2 - btnBack.Width, Bottom + margin)
        ' Sized last, from btnOK's bottom, so it holds the grid and both buttons.
        frm.ClientSize = New Size(Right + margin, btnOK.Bottom + margin)
    End Sub

    ''' <summary>
    ''' Moves the current row to row, and tells whether the rows end there: True from the first row
    ''' whose cells are all empty.
    ''' </summary>
    Public Function eof(ByVal row As Integer) As Boolean
        ' The current row moves even when True is returned, possibly past the last row, where Txt
        ' then reads "".
        m_Row = row
        If row >= RowCount Then Return True
        For Each c As DataGridViewCell In Rows(row).Cells
            ' Text of only spaces counts as content, and so does a Boolean False, whose CStr is
            ' "False".
            If c.Value IsNot Nothing AndAlso CStr(c.Value) <> "" Then Return False
        Next
        Return True
    End Function

    Private Sub clsGridViewEdit_CellValidating(ByVal sender As Object, ByVal e As DataGridViewCellValidatingEventArgs) Handles Me.CellValidating
        ' e.ColumnIndex, not m_Col: the user may edit any cell, wherever the current position is.
        Dim kol As clsKolumn = Kolumn(e.ColumnIndex)
        Dim text As String = CStr(e.FormattedValue)
        ' Other column kinds and empty text pass unchecked, so a number cell can be cleared.
        If kol.ControlTyp <> enumControlTyp.eEdittal Or text = "" Then Return
        Dim value As Single
        ' Same comma handling as Num, limits inclusive: with 0..10, "10" passes and "10,1" is
        ' refused.
        If Not Single.TryParse(text.Replace(",", "."), NumberStyles.Float, CultureInfo.InvariantCulture, value) _
            OrElse value < kol.MinTal OrElse value > kol.MaxTal Then
            MsgBox("Ange ett tal mellan " & CStr(kol.MinTal) & " och " & CStr(kol.MaxTal), vbExclamation)
            ' Cancel keeps the cell in edit mode with the refused text.
            e.Cancel = True
        End If
    End Sub
End Class
