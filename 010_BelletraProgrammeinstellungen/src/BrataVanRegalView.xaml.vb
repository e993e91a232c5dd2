' When the view loads, checks the local path typed in LokalerPfad and, if it is not empty but
' missing on disk, asks the user whether to create it.
Imports System.IO
Imports System.Windows
Imports Quatero.Basis.WPF
Imports Belletra.Programmeinstellungen.Schnittstellen

Public Class BrataVanRegalView
    Inherits VorgabeViewControl

    Private Sub VorgabeViewControl_Loaded(sender As Object, e As RoutedEventArgs)

        If LokalerPfad.Text <> "" AndAlso Not Directory.Exists(LokalerPfad.Text) Then
            If EvrovanWpfMsgBox.Show("Form_Vorgabewerte_BratavanRegalmanager",
                                     "Pfad fehlt",
                                     "Der lokale Pfad existiert nicht, soll er angelegt werden?",
                                     "Pfad fehlt", "Pfad anlegen", "Nicht anlegen") = vbYes Then
                ' Also creates any missing parent folders; if the user declines, the text and the
                ' disk stay unchanged.
                Directory.CreateDirectory(LokalerPfad.Text)
            End If
        End If

    End Sub
End Class
