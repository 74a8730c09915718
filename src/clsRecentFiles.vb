''' <summary>
''' The last input files opened or saved, most recent first, kept across runs in a text file in
''' the user's application-data folder.
''' </summary>
Public Class clsRecentFiles
    Private Const MaxAntal As Integer = 4
    Private ReadOnly m_FileName As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "synolor", "recent.txt")
    Public ReadOnly Files As New List(Of String)

    Public Sub New()
        If File.Exists(m_FileName) Then Files.AddRange(File.ReadAllLines(m_FileName).Take(MaxAntal))
    End Sub

    Public Sub Add(ByVal fileName As String)
        Files.Remove(fileName)
        Files.Insert(0, fileName)
        If Files.Count > MaxAntal Then Files.RemoveRange(MaxAntal, Files.Count - MaxAntal)
        Directory.CreateDirectory(Path.GetDirectoryName(m_FileName))
        File.WriteAllLines(m_FileName, Files)
    End Sub
End Class
