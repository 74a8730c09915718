''' <summary>
''' The store behind every SetIndataParam/GetIndataParam, keyed by (key, i, j) where i is the row,
''' e.g. the load number. WriteFile and ReadFile keep it in a UTF-8 text file, one line per value:
''' key name, i, j and value separated by tabs, numbers in the invariant culture.
''' </summary>
Public Class clsInputParam
    Private m_Values As New Dictionary(Of String, String)

    Private Function Nyckel(ByVal key As enumInPar, ByVal i As Integer, ByVal j As Integer) As String
        Return key.ToString() & vbTab & CStr(i) & vbTab & CStr(j)
    End Function

    Public Sub SetIndataParamText(ByVal key As enumInPar, ByVal value As String, ByVal i As Integer, ByVal j As Integer)
        m_Values(Nyckel(key, i, j)) = value
    End Sub

    Public Sub SetIndataParamSingle(ByVal key As enumInPar, ByVal value As Single, ByVal i As Integer, ByVal j As Integer)
        SetIndataParamText(key, value.ToString("R", CultureInfo.InvariantCulture), i, j)
    End Sub

    Public Sub SetIndataParamInteger(ByVal key As enumInPar, ByVal value As Integer, ByVal i As Integer, ByVal j As Integer)
        SetIndataParamText(key, value.ToString(CultureInfo.InvariantCulture), i, j)
    End Sub

    ''' <summary>
    ''' The stored text, "" where none is stored.
    ''' </summary>
    Public Function GetIndataParamText(ByVal key As enumInPar, ByVal i As Integer, ByVal j As Integer) As String
        Dim value As String = Nothing
        If m_Values.TryGetValue(Nyckel(key, i, j), value) Then Return value
        Return ""
    End Function

    Public Function GetIndataParamSingle(ByVal key As enumInPar, ByVal i As Integer, ByVal j As Integer) As Single
        Dim value As Single
        Single.TryParse(GetIndataParamText(key, i, j), NumberStyles.Float, CultureInfo.InvariantCulture, value)
        Return value
    End Function

    Public Function GetIndataParamInteger(ByVal key As enumInPar, ByVal i As Integer, ByVal j As Integer) As Integer
        Dim value As Integer
        Integer.TryParse(GetIndataParamText(key, i, j), NumberStyles.Integer, CultureInfo.InvariantCulture, value)
        Return value
    End Function

    Public Sub WriteFile(ByVal path As String)
        Dim lines As New List(Of String)
        For Each kvp As KeyValuePair(Of String, String) In m_Values
            lines.Add(kvp.Key & vbTab & kvp.Value)
        Next
        File.WriteAllLines(path, lines, New System.Text.UTF8Encoding(False))
    End Sub

    ''' <summary>
    ''' Replaces what is stored with the values of the file.
    ''' </summary>
    Public Sub ReadFile(ByVal path As String)
        m_Values.Clear()
        For Each line As String In File.ReadAllLines(path, System.Text.Encoding.UTF8)
            Dim part() As String = line.Split(New Char() {ControlChars.Tab}, 4)
            If part.Length = 4 Then
                Dim key As enumInPar = [Enum].Parse(GetType(enumInPar), part(0))
                SetIndataParamText(key, part(3), CInt(part(1)), CInt(part(2)))
            End If
        Next
    End Sub
End Class
