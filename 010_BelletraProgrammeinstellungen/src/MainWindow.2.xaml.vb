' Code-behind of the WPF main window. When the window loads, it registers the permission of the
' Mahnstufe bound to MaBez and then creates the Einstellungen object used for writing settings.
' The Kunden click handler switches the ribbon to the Adressen_Daten tab.
Imports System.Data.SqlClient

Imports Belletra.Adressen.AdressenAllgemein
Imports Belletra.Artikel.Allgemein
Imports Quatero.Kasse
Imports lorreZo
Imports LibrasFTPDLL
Imports Quatero.Basis

Class MainWindow

#Region "variable"

    Private ansicht As Setup_EingabeSettingAnsicht
    Private artikelnr As String
    Public Shared _Ansicht As Setup_EingabeSettingAnsicht

    Private einstellungenObjekt As Einstellungen 'Methode Aufruf 

#End Region

#Region "Programm öffnen"

    Private comKasse As New KasseAllgemeinDB

    Sub New()
        InitializeComponent()

    End Sub

#End Region

#Region "SetupWindow"

    Private Sub Window_Loaded(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.Loaded
        ' This fails if MaBez.DataContext is not a Mahnstufe, and the Einstellungen creation below
        ' is then skipped.
        ImportInterFaceDB.BerechtigungHinzufügen(CType(MaBez.DataContext, Mahnstufe).Berechtigung)

        ' Created only here, so einstellungenObjekt stays Nothing until Loaded fires.
        einstellungenObjekt = New Einstellungen 'Übergabe der Parameter hier

    End Sub

#End Region

#Region "ehem. ART_Top100_Click"

    Private Sub ART_Top100_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)

    End Sub

#End Region

#Region "ehem. Kunden_Click"

    Private Sub Kunden_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)
        RibbonBars.SelectedTab = CType(StandardRibbonBars.DataContext, StandardRibbonBar).Adressen_Daten
    End Sub

#End Region

End Class
