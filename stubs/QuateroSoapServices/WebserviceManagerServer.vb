' Stand-in for the web-service manager (stubs/QuateroSoapServices): the notices a test hands to it,
' each for one customer number; GetWebServiceInformation answers with those of the customer number
' it is sent. Point the local setting EvrovanWebserviceManager_Url at Url.
Public Class WebserviceManagerServer
    Inherits SoapServer

    Private Shared ReadOnly Ns As XNamespace = "http://tempuri.org/"
    Private Shared ReadOnly MeldeNummern As String() = {"Undefiniert", "Information", "Warnung", "Serverumstellung"}
    Private ReadOnly Meldungen As New List(Of KeyValuePair(Of Integer, XElement))

    Public Sub New()
        MyBase.New("webservicemanager")
    End Sub

    ''' <summary>Adds a notice for a customer; MeldeNummer 1 is an information, 2 a warning.</summary>
    Public Sub AddMeldung(KdNr As Integer, ID As Integer, MeldeNummer As Integer, Meldung As String, Aktiv As Boolean)
        Dim m As New XElement(Ns + "WebserviceInformation",
            New XElement(Ns + "ID", ID), New XElement(Ns + "AnlageDatum", Date.Now.AddMinutes(ID).ToString("s")),
            New XElement(Ns + "MeldeNummer", MeldeNummer), New XElement(Ns + "Meldung", Meldung),
            New XElement(Ns + "ServerNrVon", 0), New XElement(Ns + "ServerNrNach", 0),
            New XElement(Ns + "Aktiv", Aktiv.ToString.ToLower), New XElement(Ns + "MeldeNummerTypisiert", MeldeNummern(MeldeNummer)))
        SyncLock Me
            Meldungen.Add(New KeyValuePair(Of Integer, XElement)(KdNr, m))
        End SyncLock
    End Sub

    Protected Overrides Function Antworten(Anfrage As XElement) As XElement
        If Anfrage.Name.LocalName <> "GetWebServiceInformation" Then Throw New InvalidOperationException("Unbekannte Operation " & Anfrage.Name.LocalName)
        Dim kdNr = CInt(Wert(Anfrage, "EvrovanKdNr"))
        Return New XElement(Ns + "GetWebServiceInformationResponse", New XElement(Ns + "GetWebServiceInformationResult",
            New XElement(Ns + "ErrCode", 0),
            New XElement(Ns + "Informations", Meldungen.Where(Function(m) m.Key = kdNr).Select(Function(m) m.Value))))
    End Function
End Class
