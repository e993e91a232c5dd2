Imports System.ServiceModel
Imports Quatero.Basis.WPF.EvrovanWCFCommunication

''' <summary>
''' The service of the register window (MainServiceProvider of the register program), through
''' which another program brings the register forward.
''' </summary>
<ServiceContract()>
Public Interface IKasseService
    Inherits BaseServiceContract

    <OperationContract()>
    Sub OpenKasseMain()

End Interface
