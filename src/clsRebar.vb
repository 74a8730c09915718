''' <summary>
''' One layer of bars in one direction, per m width; lengths in m, Area in m² per m.
''' </summary>
Public Class clsRebar
    Public Desc As String
    Public eSectionTension As enumSectionTensionSide
    Public fi As Single
    Public Area As Single
    Public cm As New clsCover
    Private m_side As enumSectionSide
    Private m_h As Single
    Private m_fiByg As Single
    Private m_dmax As Single

    Public Sub Init(ByVal side As enumSectionSide, ByVal h As Single, ByVal fi As Single, ByVal cm As Single, ByVal fiByg As Single, ByVal dmax As Single)
        m_side = side
        Me.fi = fi
        Me.cm.side = cm
        m_fiByg = fiByg
        m_dmax = dmax
        Init(h)
    End Sub

    ''' <summary>
    ''' The same bars in a section of the new height h.
    ''' </summary>
    Public Sub Init(ByVal h As Single)
        m_h = h
    End Sub

    ''' <summary>
    ''' Effective depth, from the top of the section to the centre of the bars.
    ''' </summary>
    Public ReadOnly Property d() As Single
        Get
            If m_side = enumSectionSide.eBottom Then
                Return m_h - cm.side - m_fiByg - fi / 2
            End If
            Return cm.side + m_fiByg + fi / 2
        End Get
    End Property

    ''' <summary>
    ''' B500B, the one grade of the program.
    ''' </summary>
    Public ReadOnly Property fyk() As Single
        Get
            Return 500
        End Get
    End Property

    Public ReadOnly Property fyd() As Single
        Get
            Return fyk / 1.15
        End Get
    End Property

    ''' <summary>
    ''' Basic required anchorage length for the bar stress sigma (EN 1992-1-1 8.4.3), with good bond
    ''' and fi up to 32: fbd = 2.25 fctd.
    ''' </summary>
    Public Function lb(ByVal sigma As Single) As Single
        Dim fbd As Single = 2.25 * 1.0 * 1.0 * synolorApp.Construction.BetongMaterial.Betong.fctd
        Return (fi / 4) * (sigma / fbd)
    End Function
End Class

''' <summary>
''' The concrete cover of a layer of bars, in m.
''' </summary>
Public Class clsCover
    Public side As Single
End Class
