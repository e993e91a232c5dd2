' Stand-in for the cloud service's registration / licence service (VelbefenRegService,
' stubs/VelbefenServices). It grants nothing: every call is answered with an empty response, so
' no customer data (no key, no database address) comes back and the licence check stays in force.
' Point the local setting VelbefenRegService_Url at Url.
Public Class VelbefenRegServer
    Inherits SoapServer

    ''' <summary>The operations that were asked, in order.</summary>
    Public ReadOnly Property Anfragen As New List(Of String)

    Public Sub New()
        MyBase.New("velbefenreg")
    End Sub

    Protected Overrides Function Antworten(Anfrage As XElement) As XElement
        Anfragen.Add(Anfrage.Name.LocalName)
        Return New XElement(Anfrage.Name.Namespace + (Anfrage.Name.LocalName & "Response"))
    End Function
End Class
