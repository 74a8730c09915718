''' <summary>
''' The result report, built line by line; the main window shows and prints Lines.
''' </summary>
Public Class clsDoc
    Public Lines As New List(Of String)
    Private m_Rubrik As Boolean

    Public Sub Clear()
        Lines.Clear()
    End Sub

    ''' <summary>
    ''' A trailing '@' marks a sub-heading in the program's texts and is not written.
    ''' </summary>
    Private Function UtanSnabel(ByVal text As String) As String
        If text.EndsWith("@") Then Return text.Substring(0, text.Length - 1)
        Return text
    End Function

    Public Sub AddRub(ByVal text As String)
        text = UtanSnabel(text)
        Lines.Add(text)
        Lines.Add(New String("="c, text.Length))
    End Sub

    Public Sub AddRows(ByVal n As Integer)
        For i As Integer = 1 To n
            Lines.Add("")
        Next
    End Sub

    Public Sub AddText(ByVal text As String)
        Lines.Add(UtanSnabel(text))
    End Sub

    ''' <summary>
    ''' One line from Fortran edit descriptors: A (the value as text), Fw.d, Iw, nX (n spaces) and
    ''' Tn (go on at column n, 1-based). A, F and I each take the next value.
    ''' </summary>
    Public Sub AddWrite(ByVal formats() As String, ByVal ParamArray values() As Object)
        Dim rad As New System.Text.StringBuilder
        Dim pos As Integer = 0
        Dim nr As Integer = 0
        For Each f As String In formats
            Dim text As String = Nothing
            Select Case True
                Case f = "A"
                    text = CStr(values(nr))
                    nr += 1
                Case f.StartsWith("F")
                    Dim wd() As String = f.Substring(1).Split("."c)
                    text = Format_Flyttal(values(nr), CInt(wd(0)), CInt(wd(1)))
                    nr += 1
                Case f.StartsWith("I")
                    text = Format_Heltal(values(nr), CInt(f.Substring(1)))
                    nr += 1
                Case f.EndsWith("X")
                    pos += CInt(f.Substring(0, f.Length - 1))
                Case f.StartsWith("T")
                    pos = CInt(f.Substring(1)) - 1
            End Select
            If rad.Length < pos Then rad.Append(" "c, pos - rad.Length)
            If text IsNot Nothing Then
                ' Written over what stands from pos, as a Fortran T moves back over a template.
                rad.Remove(pos, Math.Min(text.Length, rad.Length - pos))
                rad.Insert(pos, text)
                pos += text.Length
            End If
        Next
        Lines.Add(rad.ToString())
    End Sub

    ''' <summary>
    ''' Fw.d: value with d decimals right-aligned in w characters; a wider number is written whole.
    ''' </summary>
    Public Function Format_Flyttal(ByVal value As Double, ByVal width As Integer, ByVal decimals As Integer) As String
        Return Math.Round(value, decimals, MidpointRounding.AwayFromZero).ToString("F" & decimals, CultureInfo.InvariantCulture).PadLeft(width)
    End Function

    ''' <summary>
    ''' Iw: value rounded to a whole number right-aligned in w characters.
    ''' </summary>
    Public Function Format_Heltal(ByVal value As Double, ByVal width As Integer) As String
        Return Math.Round(value, MidpointRounding.AwayFromZero).ToString("F0", CultureInfo.InvariantCulture).PadLeft(width)
    End Function

    ''' <summary>
    ''' n, the table's rows kept together, is not used: the report is one running text.
    ''' </summary>
    Public Sub BeginTable(ByVal n As Integer)
        m_Rubrik = True
    End Sub

    Public Sub EndTable()
        m_Rubrik = False
    End Sub

    ''' <summary>
    ''' True at the first call after BeginTable, so a table's heading is written once.
    ''' </summary>
    Public Function PrintHeading(ByVal n As Integer) As Boolean
        PrintHeading = m_Rubrik
        m_Rubrik = False
    End Function
End Class
