''' <summary>
''' The GUIDs of booked app times that could not yet be locked in the app's cloud, kept in a file
''' beside the program (one a line) so the next run sends them again.
''' </summary>
Public Class ZeitErfZwischenspeicher
    Private Shared ReadOnly Property Datei As String
        Get
            Return IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "Quatero", "ZeitErfZwischenspeicher.txt")
        End Get
    End Property

    Public Shared Function ReadFile() As List(Of String)
        If Not IO.File.Exists(Datei) Then Return New List(Of String)
        Return IO.File.ReadAllLines(Datei).Where(Function(z) z <> "").ToList()
    End Function

    Public Shared Sub WriteFile(ByVal ids As List(Of String))
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(Datei))
        IO.File.WriteAllLines(Datei, ids)
    End Sub
End Class
