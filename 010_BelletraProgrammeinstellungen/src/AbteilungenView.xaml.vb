' Shows the rows of Artikel_Abteilungen in an editable grid and fills the Artikel_Abteilung
' selector from the same table through a second query result. Grid edits are written back when the
' grid loses focus.
Imports Belletra.Programmeinstellungen.Schnittstellen
Imports System.Data.SqlClient

Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports System.Windows.Threading

Public Class AbteilungenView
    Inherits VorgabeViewControl

    Private objAbteilung As Datenbank.SqlConnectResult
    Private objArtikel_Abteilung As Datenbank.SqlConnectResult


    Public Sub New()
        InitializeComponent()


        objAbteilung = SQLConnect.GetDataEdit("SELECT AbteilungNr, Bezeichnung FROM Artikel_Abteilungen")
        objArtikel_Abteilung = SQLConnect.GetDataEdit("SELECT AbteilungNr, Bezeichnung FROM [Artikel_Abteilungen]")

        If objAbteilung IsNot Nothing Then
            dataGrid.AutoGenerateColumns = True
            dataGrid.ItemsSource = objAbteilung.DataTable.DefaultView
        End If

        If objArtikel_Abteilung IsNot Nothing Then
            ' The selector displays Bezeichnung, but its SelectedValue is the AbteilungNr of the
            ' chosen row.
            Artikel_Abteilung.ItemsSource = objArtikel_Abteilung.DataTable.DefaultView
            Artikel_Abteilung.DisplayMemberPath = "Bezeichnung"
            Artikel_Abteilung.SelectedValuePath = "AbteilungNr"
        End If
    End Sub


    ''' <summary>
    ''' SaveChanges runs on every focus loss of the grid, whether or not a row was edited. It is
    ''' skipped when the query returned Nothing.
    ''' </summary>
    Private Sub dataGrid_LostFocus(sender As Object, e As System.Windows.RoutedEventArgs) Handles dataGrid.LostFocus
        If objAbteilung IsNot Nothing Then
            objAbteilung.SaveChanges()
        End If

    End Sub

End Class
