' Stand-in for the support web service (stubs/QuateroSoapServices): it keeps each support record it
' is sent (the SendSupportInformation body, readable through Empfangen) for the application key it
' was given, and refuses other keys. Point the local setting EvrovanSupportInfo_Url at Url.
Public Class SupportInfoServer
    Inherits SoapServer

    Private Shared ReadOnly Ns As XNamespace = "http://quatero.de/"
    Private ReadOnly ApplicationKey As String

    ''' <summary>The request bodies received, in order.</summary>
    Public ReadOnly Property Empfangen As New List(Of XElement)

    Public Sub New(ApplicationKey As String)
        MyBase.New("supportinfo")
        Me.ApplicationKey = ApplicationKey
    End Sub

    Protected Overrides Function Antworten(Anfrage As XElement) As XElement
        If Anfrage.Name.LocalName <> "SendSupportInformation" Then Throw New InvalidOperationException("Unbekannte Operation " & Anfrage.Name.LocalName)
        Dim result As New XElement(Ns + "SendSupportInformationResult")
        If Wert(Anfrage, "ApplicationKey") = ApplicationKey Then
            Empfangen.Add(Anfrage)
            result.Add(New XElement(Ns + "ErrCode", 0))
        Else
            result.Add(New XElement(Ns + "ErrCode", 1), New XElement(Ns + "ErrText", "Unbekannte Anwendung"))
        End If
        Return New XElement(Ns + "SendSupportInformationResponse", result)
    End Function
End Class
