' Code-behind for the KNV options dialog. Two buttons let the user pick the download and backup
' folders of the clsKNVWebBestQuelle set as DataContext, and a third closes the window.
Imports System.Windows
Imports LiBraS.Artikel.Datenzugriff

Class frmKNVWebBestOptionen

    Private Sub SelectDir_Click(sender As System.Object, e As System.Windows.RoutedEventArgs)
        Dim objSearchFile As New System.Windows.Forms.FolderBrowserDialog
        objSearchFile.RootFolder = Environment.SpecialFolder.MyComputer
        ' The DataContext must be a clsKNVWebBestQuelle or DirectCast throws. The browser opens on
        ' the stored folder, and the chosen path is written back and saved at once, before the
        ' caller's own SaveOptions after the dialog closes.
        objSearchFile.SelectedPath = DirectCast(Me.DataContext, clsKNVWebBestQuelle).DownloadVerzeichnis
        If CType(objSearchFile.ShowDialog(), System.Windows.Forms.DialogResult) Then
            With DirectCast(Me.DataContext, clsKNVWebBestQuelle)
                .DownloadVerzeichnis = objSearchFile.SelectedPath
                .SaveOptions()
            End With
        End If
    End Sub

    Private Sub SelectDir2_Click(sender As Object, e As RoutedEventArgs)
        Dim objSearchFile As New System.Windows.Forms.FolderBrowserDialog
        objSearchFile.RootFolder = Environment.SpecialFolder.MyComputer
        objSearchFile.SelectedPath = DirectCast(Me.DataContext, clsKNVWebBestQuelle).BackupVerzeichnis
        If CType(objSearchFile.ShowDialog(), System.Windows.Forms.DialogResult) Then
            With DirectCast(Me.DataContext, clsKNVWebBestQuelle)
                .BackupVerzeichnis = objSearchFile.SelectedPath
                .SaveOptions()
            End With
        End If
    End Sub


    ''' <summary>
    ''' Only closes the window; options are saved by the folder handlers and by the caller.
    ''' </summary>
    Private Sub Button_Click(sender As Object, e As RoutedEventArgs)
        Me.Close()
    End Sub
End Class
