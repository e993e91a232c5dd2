Imports System.ServiceModel
Imports Quatero.Basis.WPF.EvrovanWCFCommunication

''' <summary>
''' The service "EvrovanBasisProgMainService" of the main menu (Hauptmenü), through which other
''' programs ask the main program to show an address.
''' </summary>
<ServiceContract()>
Public Interface IEvrovanBasisProgService
    Inherits BaseServiceContract

    <OperationContract()>
    Sub ShowAdresse(_AdrNr As Integer, _AdrGruppe As Integer)

    <OperationContract()>
    Sub ShowAdresseByTelefonNr(_TelNr As String, _AdrGruppe As Integer)

End Interface
