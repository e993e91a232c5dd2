' Declares five WCF service contracts that all build on
' EvrovanWCFCommunication.BaseServiceContract. Each contract exposes one parameterless operation
' with no result, so a client can only trigger it and gets nothing back. Operations with the same
' name sit in separate contracts, which keeps them distinct service endpoints.
Imports Quatero.Basis.WPF
<System.ServiceModel.ServiceContract>
Public Interface IStatistikService
  Inherits EvrovanWCFCommunication.BaseServiceContract

  ''' <summary>
  ''' The OperationContract attribute is what publishes this method through WCF; a method without it
  ''' would not be callable by clients.
  ''' </summary>
  <System.ServiceModel.OperationContractAttribute()>
  Sub OpenStatistikMain()

End Interface


<System.ServiceModel.ServiceContract>
Public Interface IStatistikService_AlterDerLagerWare
  Inherits EvrovanWCFCommunication.BaseServiceContract

  <System.ServiceModel.OperationContractAttribute()>
  Sub OpenMainWindow()

End Interface

<System.ServiceModel.ServiceContract>
Public Interface IStatistikService_LieferantenUmsatz
  Inherits EvrovanWCFCommunication.BaseServiceContract

  <System.ServiceModel.OperationContractAttribute()>
  Sub OpenMainWindow()

End Interface


<System.ServiceModel.ServiceContract>
Public Interface IStatistikService_Handel
  Inherits EvrovanWCFCommunication.BaseServiceContract

  <System.ServiceModel.OperationContractAttribute()>
  Sub OpenHandelsSpanneMain()

End Interface


<System.ServiceModel.ServiceContract>
Public Interface IStatistikService_Auswertungen
  Inherits EvrovanWCFCommunication.BaseServiceContract

  <System.ServiceModel.OperationContractAttribute()>
  Sub OpenStatistikMain()

End Interface
