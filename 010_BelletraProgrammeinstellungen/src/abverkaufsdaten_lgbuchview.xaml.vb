' When loaded, checks the folder named in the local-path text box and offers to create it if it
' does not exist.
Imports System.Windows
Imports Quatero.Basis.WPF
Imports Belletra.Programmeinstellungen.Schnittstellen

''' <summary>
''' Interaktionslogik für Abverkaufsdaten_LGBuchView.xaml
''' </summary>
Public Class Abverkaufsdaten_LGBuchView
    Inherits VorgabeViewControl

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub VorgabeViewControl_Loaded(sender As Object, e As RoutedEventArgs)
        ' An empty path is skipped entirely, so no dialog appears. Otherwise, only a yes answer
        ' creates the folder, including any missing parent folders.
        If Not LokalerPfad.Text = "" Then
            If Not IO.Directory.Exists(LokalerPfad.Text) Then
                If EvrovanWpfMsgBox.Show("Form_Vorgabewerte_Abverkaufsdaten_LGBuch", "Pfad Fehlt", "Der lokale Pfad exitiert nicht. Soll er jetzt angelegt werden?", "Pfad Fehlt", "Pfad jetzt anlegen", "Kein pfad anlegen") = MsgBoxResult.Yes Then
                    IO.Directory.CreateDirectory(LokalerPfad.Text)
                End If
            End If
        End If
    End Sub
End Class
