''' <summary>
''' A drawing: Create fills drawObjects for a window of xwindow by zwindow pixels.
''' </summary>
Public Class clsGraphics_bas
    Public pageNumber As Integer

    Public Overridable Sub Create(ByVal xwindow As Integer, ByVal zwindow As Integer, ByVal drawObjects As List(Of clsDrawObject), Optional ByVal clipboard As Boolean = False)
    End Sub
End Class
