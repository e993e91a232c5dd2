Imports System.ServiceModel
Imports Quatero.Basis.WPF.EvrovanWCFCommunication

''' <summary>
''' The contract of the project-order application server (the positions editor started with
''' /start=StartWCFServer), which the Access front end's calls reach through
''' EvrovanWCFCommunication.Client under the service name "PJServices" &amp; ProgID.
''' </summary>
<ServiceContract()>
Public Interface IProjektauftragService
    Inherits BaseServiceContract

    <OperationContract()>
    Function PositionKennungEingabe(ByVal GAEBBieter As Boolean, ByVal AktKennung As String) As String

    <OperationContract()>
    Sub AuftragFuerKundeAnlegen(ByVal Kundennummer As Integer, ByVal ZielStatus As Integer, ByVal ArtikelAusUGSÜbernehmen As Boolean, ByVal AdrBauherr As Integer, ByVal AdrProjekt As Integer, ByVal AdrPostanschrift As Integer)

    <OperationContract()>
    Sub CheckWiedervorlagen()

    <OperationContract()>
    Sub SetZUGFeRDDateien(ByVal Quelle As Integer, ByVal VorgangNr As String)

    <OperationContract()>
    Sub ShowProjektauftrag(ByVal AuftragNr As String)

    <OperationContract()>
    Sub ShowAufmassApp()

    <OperationContract()>
    Sub SendenAnAufmassApp(ByVal AuftragNr As String, ByVal Empfaenger As Integer)

End Interface
