Imports System.IO

Namespace Global.Belletra.Basis
    ''' <summary>File helpers of the Belletra parts.</summary>
    Public NotInheritable Class UtilDienst

        Private Sub New()
        End Sub

        ''' <summary>Copies the folder with all files and subfolders; existing files are overwritten.</summary>
        Public Shared Sub CopyAll(ByVal Quelle As String, ByVal Ziel As String)
            Directory.CreateDirectory(Ziel)
            For Each Datei In Directory.GetFiles(Quelle)
                File.Copy(Datei, Path.Combine(Ziel, Path.GetFileName(Datei)), True)
            Next
            For Each Ordner In Directory.GetDirectories(Quelle)
                CopyAll(Ordner, Path.Combine(Ziel, Path.GetFileName(Ordner)))
            Next
        End Sub

        ''' <summary>The file name of a path with either slash.</summary>
        Public Shared Function GetFileName(ByVal Pfad As String) As String
            Return Path.GetFileName(Pfad.Replace("\"c, Path.DirectorySeparatorChar))
        End Function

    End Class
End Namespace
