' The WCF contracts of the article tools programs (Belletra.Artikel.Tools.exe and the publisher
' groups tool) that InteropStart connects to. Those programs are not part of this code; only the
' contract that the client side calls is declared here. Each endpoint is named after a member of
' ArtikelToolsServiceName.
Imports System.ServiceModel
Imports Quatero.Basis.WPF.EvrovanWCFCommunication

Namespace Global.BelleTra.Artikel.Tools

    <ServiceContract()>
    Public Interface IArtikelToolsService
        Inherits BaseServiceContract

        <OperationContract()> Sub OpenIsbnStapelMain()
        <OperationContract()> Sub OpenGelbeSeitenMain()
        <OperationContract()> Sub OpenBuechertischMain()
        <OperationContract()> Sub OpenDiverseListenMain()
        <OperationContract()> Sub OpenDiverseListenMainArtikelUpdate()
        <OperationContract()> Sub OpenInventurModulMain()
        <OperationContract()> Sub OpenAbholfachPflegeMain()
        <OperationContract()> Sub OpenAbholfachPflegeFilteredByArtikelIdent(artikelIdent As String)
        <OperationContract()> Sub OpenAbholfachPflegeFilteredByKundenAdressNr(kundenNr As String)
        <OperationContract()> Sub OpenAbholfachPflegeFilteredByReservierungsNummer(reservierungsNummer As String)
        <OperationContract()> Sub OpenAbholfachPflegeFilteredByResVorgangNr(vorgangNr As String)
        <OperationContract()> Sub OpenDispositionshilfeMain()
        <OperationContract()> Sub OpenBarsortimentELSVerarbeitungMain()
        <OperationContract()> Function OpenBarsortimentELSVerarbeitungInitAbgeschlossen() As Boolean
        <OperationContract()> Sub OpenVerweildauerArtikelMain()
        <OperationContract()> Sub OpenPermanentInventurErfassungMain()
    End Interface

    <ServiceContract()>
    Public Interface IArtikel_VerlagsZusammen_Service
        Inherits BaseServiceContract

        <OperationContract()> Sub OpenVerlagsZusammenSchlussMain()
    End Interface

    Public Class MainServiceProvider

        Public Enum ArtikelToolsServiceName
            IsbnStapel
            GelbeSeiten
            Buechertisch
            DiverseListen
            DiverseListenArtikelUpdate
            Inventur
            Abholfachpflege
            Dispositionshilfe
            ELSVerarbeitung
            VerweildauerArtikel
            TeilbestandsErfassung
        End Enum

    End Class

End Namespace
