' Defines a WCF service contract with two operations: one opens the main view for a given content
' view, and one shows a search using the criteria passed in.
Imports System.ServiceModel
Imports Quatero.Basis.WPF.EvrovanWCFCommunication


<ServiceContract()>
Public Interface IDocboxService
    Inherits BaseServiceContract

#Region "Main"

    '********************************************************
    ' öffnen/Anzeigen
    '********************************************************

    <OperationContract()>
    Sub OpenDocboxMain(ByVal ContentView As Byte)

    ''' <summary>
    ''' Each search criterion is a separate parameter, so adding one changes the contract for every
    ''' client.
    ''' </summary>
    <OperationContract()>
    Sub ShowSuche(ByVal Art As Int32, ByVal DokumentTyp As Int32, ByVal DokumentTypNummer As String, ByVal ProjektNr As String, ByVal VorgangsNr As String, ByVal BelegNr As String, ByVal AdrNummer As Int32, ByVal PersonalNummer As Int32)

#End Region

End Interface
