''' <summary>
''' Settings control for a self-service till login: BeimLaden is True from construction until the
''' Loaded event clears it. The test button builds an API client from the URL, the selected till's
''' Self_Schlüssel, the user name and the password text, calls TestZugang and reports the outcome in
''' a message box whose failure button asks the user to adjust the credentials.
''' </summary>
Public Class SelfServiceZugang
    Inherits Schnittstellen.VorgabeViewControl

    Private BeimLaden As Boolean
    Private BeimVerarbeiten As Boolean

    Public Sub New()
        InitializeComponent()
        BeimLaden = True
    End Sub

    Private Sub SelfServiceZugang_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        BeimLaden = False
    End Sub

    Private Sub btnZugangTesten_Click(sender As Object, e As RoutedEventArgs)
        Dim KoronaApiClient As New Quatero.Kasse.Daten.KoronaApiClient(tbx_URL.Text, cboInKassenNr.objItemSelected.Self_Schlüssel, tbx_Benutzer.Text, tbxPasswort.Text)
        'Überprüfen ob der Zugang zur Self-Service Kasse funktioniert
        Dim ZugangErfolgreich As Boolean = KoronaApiClient.TestZugang()
        If ZugangErfolgreich Then
            Quatero.Basis.WPF.EvrovanWpfMsgBox.ShowSimple("Zugang erfolgreich durchgefürt", "Zugang zur Self-Service Kasse testen", "OK")
        Else
            Quatero.Basis.WPF.EvrovanWpfMsgBox.ShowSimple("Zugang NICHT erfolgreich durchgefürt", "Zugang zur Self-Service Kasse testen", "Zugangsdaten anpassen")
        End If
    End Sub
End Class
