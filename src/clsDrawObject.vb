''' <summary>
''' One object of a drawing: a filled outline, a line or a dimension line. Its origin lies at
''' (xstartpaper + xstartgeom, zstartpaper + zstartgeom) pixels, z downward. The last argument of
''' the shape methods, when True, draws the lines dashed.
''' </summary>
Public Class clsDrawObject
    Public xstartpaper As Integer
    Public zstartpaper As Integer
    Public xstartgeom As Integer
    Public zstartgeom As Integer
    Public FillColour As enumFarg
    Public LinjeTjocklek As enumLinjeTjocklek
    Private m_Punkter() As PointF
    Private m_Sluten As Boolean
    Private m_Streckad As Boolean
    Private m_Matt As String

    ''' <summary>
    ''' A closed outline of npoints, geom(0, i) = x and geom(1, i) = z in m, filled with FillColour.
    ''' </summary>
    Public Sub Geometri(ByVal n As Integer, ByVal scale As Single, ByVal geom(,) As Single, ByVal npoints As Integer, ByVal flag As Boolean)
        ReDim m_Punkter(npoints - 1)
        For i As Integer = 0 To npoints - 1
            m_Punkter(i) = New PointF(geom(0, i) * scale, geom(1, i) * scale)
        Next
        m_Sluten = True
        m_Streckad = flag
    End Sub

    ''' <summary>
    ''' A horizontal line of length m.
    ''' </summary>
    Public Sub Xaxel(ByVal scale As Single, ByVal length As Single)
        m_Punkter = New PointF() {New PointF(0, 0), New PointF(length * scale, 0)}
    End Sub

    Public Sub Mattlinje(ByVal scale As Single, ByVal length As Single, ByVal flag As Boolean)
        MattLinjexy(scale, length, 0, 0, flag)
    End Sub

    ''' <summary>
    ''' A dimension line along (dx, dz) m, moved offset m to its side, with its length in mm.
    ''' </summary>
    Public Sub MattLinjexy(ByVal scale As Single, ByVal dx As Single, ByVal dz As Single, ByVal offset As Single, ByVal flag As Boolean)
        Dim length As Single = Math.Sqrt(dx ^ 2 + dz ^ 2)
        Dim nx As Single = dz / length * offset * scale
        Dim nz As Single = -dx / length * offset * scale
        m_Punkter = New PointF() {New PointF(nx, nz), New PointF(nx + dx * scale, nz + dz * scale)}
        m_Matt = (length * 1000).ToString("0")
        m_Streckad = flag
    End Sub

    Public Sub Draw(ByVal g As Graphics)
        Dim farg As Color = If(FillColour = enumFarg.eGrey, Color.Gray, Color.Black)
        Dim state As Drawing2D.GraphicsState = g.Save()
        g.TranslateTransform(xstartpaper + xstartgeom, zstartpaper + zstartgeom)
        Using pen As New Pen(If(m_Sluten, Color.Black, farg), If(LinjeTjocklek = enumLinjeTjocklek.egrov, 3, 1))
            If m_Streckad Then pen.DashStyle = Drawing2D.DashStyle.Dash
            If m_Sluten Then
                Using brush As New SolidBrush(farg)
                    g.FillPolygon(brush, m_Punkter)
                End Using
                g.DrawPolygon(pen, m_Punkter)
            Else
                g.DrawLine(pen, m_Punkter(0), m_Punkter(1))
            End If
            If m_Matt IsNot Nothing Then
                ' Ticks across both ends, the length written at the middle on the line's upper or left side.
                Dim dx As Single = m_Punkter(1).X - m_Punkter(0).X
                Dim dz As Single = m_Punkter(1).Y - m_Punkter(0).Y
                Dim length As Single = Math.Sqrt(dx ^ 2 + dz ^ 2)
                Dim tx As Single = dz / length * 4
                Dim tz As Single = -dx / length * 4
                For Each p As PointF In m_Punkter
                    g.DrawLine(pen, p.X - tx, p.Y - tz, p.X + tx, p.Y + tz)
                Next
                Using font As New Font("Arial", 8)
                    Dim storlek As SizeF = g.MeasureString(m_Matt, font)
                    g.TranslateTransform((m_Punkter(0).X + m_Punkter(1).X) / 2, (m_Punkter(0).Y + m_Punkter(1).Y) / 2)
                    If Math.Abs(dz) > Math.Abs(dx) Then g.RotateTransform(-90)
                    g.DrawString(m_Matt, font, Brushes.Black, -storlek.Width / 2, -storlek.Height)
                End Using
            End If
        End Using
        g.Restore(state)
    End Sub
End Class
