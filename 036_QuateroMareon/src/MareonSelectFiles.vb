''' <summary>The files chosen for upload: their names and the folder (ending in "\") they stand in.</summary>
Public Class MareonSelectFilesResult
    Public Property Verzeichnis As String
    Public Property Files As New List(Of String)
End Class

''' <summary>
''' Lets the user choose the files to upload to the portal, starting in the order's folder below
''' the client path (else below the server path, else the client path itself).
''' </summary>
Public Class MareonSelectFiles

    ''' <summary>Nothing when the user chose no file.</summary>
    Public Shared Function GetFiles(ByVal ClientPfad As String, ByVal ServerPfad As String, ByVal VorgangPfad As String) As MareonSelectFilesResult
        Using dlg As New OpenFileDialog With {.Multiselect = True, .Title = "Dokumente für Mareon auswählen"}
            For Each p As String In {IO.Path.Combine(ClientPfad, VorgangPfad), IO.Path.Combine(ServerPfad, VorgangPfad), ClientPfad}
                If IO.Directory.Exists(p) Then dlg.InitialDirectory = p : Exit For
            Next
            If dlg.ShowDialog() <> DialogResult.OK OrElse dlg.FileNames.Length = 0 Then Return Nothing
            Dim r As New MareonSelectFilesResult With {.Verzeichnis = IO.Path.GetDirectoryName(dlg.FileNames(0)) & IO.Path.DirectorySeparatorChar}
            r.Files.AddRange(dlg.FileNames.Select(Function(f) IO.Path.GetFileName(f)))
            Return r
        End Using
    End Function

End Class
