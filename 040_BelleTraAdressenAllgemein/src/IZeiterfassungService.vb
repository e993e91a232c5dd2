Imports System.ServiceModel
Imports Belletra.Basis
Imports Belletra.Basis.WPF

<ServiceContract>
Public Interface IZeiterfassungService
    Inherits WPF.BelletraWCFCommunication.BaseServiceContract

    ''' <summary>
    ''' Not marked one way, so the caller waits for the reply.
    ''' </summary>
    <OperationContract>
    Sub Open_ZeitenBoard()

End Interface
