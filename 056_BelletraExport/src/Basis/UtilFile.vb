Namespace Global.Belletra.Basis
    ''' <summary>Shows files to the user.</summary>
    Public NotInheritable Class UtilFile

        Private Sub New()
        End Sub

        ''' <summary>Opens the folder with the file selected (Windows Explorer), elsewhere just the folder.</summary>
        Public Shared Sub OpenFolderInExplorer(ByVal Verzeichnis As String, ByVal Dateiname As String)
            If Environment.OSVersion.Platform = PlatformID.Win32NT Then
                Process.Start("explorer.exe", "/select,""" & IO.Path.Combine(Verzeichnis, Dateiname) & """")
            Else
                Process.Start(Verzeichnis)
            End If
        End Sub

    End Class
End Namespace
