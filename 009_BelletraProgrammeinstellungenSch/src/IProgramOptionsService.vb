' WCF duplex contract for opening the program options from another process and jumping to one
' option. The required session carries the callback that reports, on close, whether the options
' were saved.
Imports System.ServiceModel
Imports Quatero.Basis.WPF.EvrovanWCFCommunication

<ServiceContract(CallbackContract:=GetType(IProgramOptionsServiceCallback), SessionMode:=SessionMode.Required)>
Public Interface IProgramOptionsService
    Inherits BaseServiceContract

    <OperationContract(IsOneWay:=True)>
    Sub OpenProgramOptions()

    <OperationContract(IsOneWay:=True)>
    Sub ShowOption(ParentElementName As String, ElementName As String, SubElementName As String, SubSubElementName As String)

End Interface

Public Interface IProgramOptionsServiceCallback

    <OperationContract(IsOneWay:=True)>
    Sub ProgramOptionsClosed(ProgramOptionsSaved As Boolean)

End Interface
