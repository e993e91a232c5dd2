' Settings page whose only action opens the address import dialog modally and waits for it to
' close.
Imports System.Windows

Public Class AdressenImportView
    Inherits Schnittstellen.VorgabeViewControl

    Private Sub btnAdressenImportÖffnen_Click(sender As Object, e As RoutedEventArgs) Handles btnAdressenImportÖffnen.Click
        Dim AdrImport As New BelleTra.Adressen.AdrImport
        AdrImport.ShowDialog()
    End Sub
End Class
