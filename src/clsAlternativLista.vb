''' <summary>
''' A choice among texts; Index is the selected one, 0 at first.
''' </summary>
Public Class clsAlternativLista
    Public MaxAntal As Integer
    Public Index As Integer
    Private m_Items As New List(Of String)

    Public WriteOnly Property AddItem() As String
        Set(ByVal Value As String)
            m_Items.Add(Value)
        End Set
    End Property

    Public ReadOnly Property Antal() As Integer
        Get
            Return m_Items.Count
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal i As Integer) As String
        Get
            Return m_Items(i)
        End Get
    End Property

    ''' <summary>
    ''' The selected text, "" while Index points at no item. A set selects the item of that text
    ''' regardless of case; an unknown text leaves Index as it is.
    ''' </summary>
    Public Property text() As String
        Get
            If Index < 0 Or Index >= m_Items.Count Then Return ""
            Return m_Items(Index)
        End Get
        Set(ByVal Value As String)
            For i As Integer = 0 To m_Items.Count - 1
                If StrComp(m_Items(i), Value, CompareMethod.Text) = 0 Then
                    Index = i
                    Exit For
                End If
            Next
        End Set
    End Property
End Class
