' Declares a WCF service contract that extends a shared base contract. It adds one parameterless
' operation and one that takes a VorgangNummer string, a data source and an Anlegen flag.
Imports Quatero.Basis.WPF

<System.ServiceModel.ServiceContractAttribute()>
Public Interface iBestellwesenService
    Inherits EvrovanWCFCommunication.BaseServiceContract

    <System.ServiceModel.OperationContractAttribute()>
    Sub OpenBestellwesenMain()
    <System.ServiceModel.OperationContractAttribute()>
    Sub StartBestellung(VorgangNummer As String, Datenquelle As Vorgabewerte.eDatenQuelle, Anlegen As Boolean)
End Interface
