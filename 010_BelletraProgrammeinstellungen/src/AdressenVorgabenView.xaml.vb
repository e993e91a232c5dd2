Imports System.Windows
Imports Quatero.Basis
Imports Belletra.Programmeinstellungen.Schnittstellen


Public Class AdressenVorgabenView
    Inherits VorgabeViewControl


    ''' <summary>
    ''' Öffnet die AdressSuchen Funktion
    ''' </summary>
    Private Sub btnAdrRouteStartAdrAuswahl_Click(sender As Object, e As System.Windows.RoutedEventArgs) Handles btnAdrRouteStartAdrAuswahl.Click

        ' Searches suppliers of every type. If the search returns Nothing, the current text stays
        ' as it is.
        Dim Adresse = BelleTra.Adressen.Allgemein.Adresse.Suchen(BelleTra.Adressen.Allgemein.AdrGruppe.Lieferanten, BelleTra.Adressen.Allgemein.LieferantTypSuchFilter.alle)

        If Adresse IsNot Nothing Then
            ' The address number is stored, limited to 25 characters by the text box.
            txtRouteStartAdr.Text = Adresse.Nummer
        End If
    End Sub

    ''' <summary>
    ''' Öffnet die Dateiauswahl und schreibt die ausgewählte Datei in das TextBoxfeld.
    ''' </summary>
    Private Sub btnETelPfadAuswählen_Click(sender As Object, e As System.Windows.RoutedEventArgs) Handles btnETelPfadAuswählen.Click
        ' The path box is disabled in the XAML, so users can change it only through this picker.
        txtETelPfad.Text = UtilDienst.SelectFile(txtETelPfad.Text)
    End Sub
End Class
