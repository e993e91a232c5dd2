' WCF service contract adding one operation, Open_ZeitenBoard, to the shared base contract.
Imports System.ServiceModel
Imports Quatero.Basis
Imports Quatero.Basis.WPF

<ServiceContract>
Public Interface IZeiterfassungService
    Inherits WPF.EvrovanWCFCommunication.BaseServiceContract

    <OperationContract>
    Sub Open_ZeitenBoard()

End Interface
