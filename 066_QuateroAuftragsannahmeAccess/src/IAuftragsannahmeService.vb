Imports System.ServiceModel
Imports Quatero.Basis.WPF.EvrovanWCFCommunication

''' <summary>
''' The service "AuftragsannahmeMainService" of the order-intake window (MainWindow), through which
''' InteropStart hands on the calls of the Access front end.
''' </summary>
<ServiceContract()>
Public Interface IAuftragsannahmeService
    Inherits BaseServiceContract

    <OperationContract()>
    Sub OpenAuftragsannahmeMain()

    <OperationContract()>
    Sub AdrNummerEinfuegen(ByVal AdrNr As Integer)

    <OperationContract()>
    Sub SetGeparktinAuswahlByID(ByVal ID As Integer)

End Interface
