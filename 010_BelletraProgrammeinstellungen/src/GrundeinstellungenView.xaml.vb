' Code-behind for the settings view that guards the statistics checkbox with the admin password.
' BeimLaden stays True until Loaded fires, so checks raised before then pass without a prompt.
Imports System.Windows
Imports System.Windows.Controls
Imports Quatero.Kasse.Daten
Imports Belletra.Programmeinstellungen.Schnittstellen

Public Class GrundeinstellungenView
    Inherits VorgabeViewControl

    Dim BeimLaden As Boolean = True

    Public Sub New()

        ' Dieser Aufruf ist erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    Private Sub GrundeinstellungenView_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        BeimLaden = False
    End Sub

    Private Sub BelletraCheckBox_Checked(sender As Object, e As RoutedEventArgs)
        ' After loading, checking chkStatistik calls DiverseFunktionen.AdminPasswortOK, and a
        ' failed check unchecks the box again.
        If chkStatistik.IsChecked Then
            If BeimLaden Then Exit Sub
            If DiverseFunktionen.AdminPasswortOK Then

            Else
                chkStatistik.IsChecked = False
            End If

        End If
    End Sub

    Private Sub VorgabeWpfCheckBox_Error(sender As Object, e As ValidationErrorEventArgs)

    End Sub
End Class
