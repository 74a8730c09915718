''' <summary>
''' A concrete class of EN 1992-1-1 table 3.1; strengths in MPa.
''' </summary>
Public Class clsConcrete
    Public Klass As New clsAlternativLista
    ''' <summary>
    ''' fck in MPa, in the order of the names in Klass; Klass.Index must stay in 0..8 to index it.
    ''' </summary>
    Private ReadOnly m_fck() As Single = {12, 16, 20, 25, 30, 35, 40, 45, 50}

    Public Sub New()
        Klass.MaxAntal = 9
        For Each namn As String In New String() {"C12/15", "C16/20", "C20/25", "C25/30", "C30/37", "C35/45", "C40/50", "C45/55", "C50/60"}
            Klass.AddItem = namn
        Next
        ' Index 4 starts at C30/37, fck 30 MPa.
        Klass.Index = 4
    End Sub

    Public ReadOnly Property fck() As Single
        Get
            Return m_fck(Klass.Index)
        End Get
    End Property

    Public ReadOnly Property fcd() As Single
        Get
            Return fck / 1.5
        End Get
    End Property

    Public ReadOnly Property fctm() As Single
        Get
            ' For fck 30: 0.3 * 30^(2/3) = 0.3 * 9.65 ≈ 2.90 MPa; fctd is then 0.7 * 2.90 / 1.5 ≈
            ' 1.35 MPa.
            Return 0.3 * fck ^ (2 / 3)
        End Get
    End Property

    Public ReadOnly Property fctd() As Single
        Get
            Return 0.7 * fctm / 1.5
        End Get
    End Property

    Public ReadOnly Property Ecm() As Single
        Get
            ' For fck 30: 22000 * 3.8^0.3 ≈ 32800 MPa.
            Return 22000 * ((fck + 8) / 10) ^ 0.3
        End Get
    End Property
End Class
