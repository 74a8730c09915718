''' <summary>
''' A concrete section, lengths in m. GenSection builds it in strips through basBBKTVR and keeps
''' its area, second moment and centroid (from the top).
''' </summary>
Public Class clsSection
    Public h As New clsFlyttal
    Public bw As New clsFlyttal
    Public Typ As enumTvarSnittsTyper
    Public Areacon As Single
    Public Icon As Single
    Public ztpcon As Single

    Public Sub GenSection()
        Dim MATT(8) As Single
        Dim TVRTYP As Integer = Typ
        MATT(1) = h.num
        MATT(2) = bw.num
        GENTVR(TVRTYP, MATT)
        IATVR(com_BZ, com_DZ, NDZ, Icon, Areacon, ztpcon)
    End Sub
End Class
