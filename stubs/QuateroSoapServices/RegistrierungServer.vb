' Stand-in for the registration / licence service (stubs/QuateroSoapServices). It grants nothing:
' every call (GetStatus, GetInformation, GetKundenInformation, GetKundenModule) is answered with an
' error code and no registration key, customer data or modules, so the licence check stays in force.
' Point the local setting EvrovanRegService_Url at Url.
Public Class RegistrierungServer
    Inherits SoapServer

    Private Shared ReadOnly Ns As XNamespace = "http://registration.example/"
    Private Shared ReadOnly NsResult As XNamespace = "http://quatero.de/"

    ''' <summary>The customer numbers that asked, in order.</summary>
    Public ReadOnly Property Anfragen As New List(Of String)

    Public Sub New()
        MyBase.New("registrierung")
    End Sub

    Protected Overrides Function Antworten(Anfrage As XElement) As XElement
        Dim op = Anfrage.Name.LocalName
        Anfragen.Add(Wert(Anfrage, "KdNr"))
        Return New XElement(Ns + (op & "Response"), New XElement(Ns + (op & "Result"),
            New XElement(NsResult + "ErrCode", 1), New XElement(NsResult + "ErrText", "Keine Lizenz für Kunde " & Wert(Anfrage, "KdNr"))))
    End Function
End Class
