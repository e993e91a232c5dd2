' Stand-in for the order web service (stubs/QuateroSoapServices): the orders a test hands to it,
' answered to the login it was given. GetAuftraegeCount and GetAuftraege report the orders still in
' state Erstellt, SetAuftraegeEingegangen moves every order up to the ID it is sent to Eingegangen.
' Point the local setting EvrovanService_Url at Url.
Public Class AuftraegeServer
    Inherits SoapServer

    Private Shared ReadOnly Ns As XNamespace = "http://quatero.de/"
    Private Shared ReadOnly NsCount As XNamespace = "http://vendor.example/"
    Private ReadOnly Mandant, Benutzer, Passwort As String
    Private ReadOnly Auftraege As New List(Of XElement)

    Public Sub New(Mandant As String, Benutzer As String, Passwort As String)
        MyBase.New("auftraege")
        Me.Mandant = Mandant : Me.Benutzer = Benutzer : Me.Passwort = Passwort
    End Sub

    ''' <summary>
    ''' Adds an order in state Erstellt. Felder are further order fields (name, value) in the order
    ''' the contract lists them, between RechKundeNr and Status.
    ''' </summary>
    Public Sub AddAuftrag(ID As Integer, RechKundeNr As Integer, ParamArray Felder As String())
        Dim a As New XElement(Ns + "Auftrag", New XElement(Ns + "ID", ID), New XElement(Ns + "RechKundeID", RechKundeNr), New XElement(Ns + "RechKundeNr", RechKundeNr))
        For i = 0 To Felder.Length - 2 Step 2
            a.Add(New XElement(Ns + Felder(i), Felder(i + 1)))
        Next
        a.Add(New XElement(Ns + "Status", "Erstellt"), New XElement(Ns + "ErstellDatum", Date.Now.ToString("s")))
        SyncLock Me
            Auftraege.Add(a)
        End SyncLock
    End Sub

    ''' <summary>The state of an order, as the last call left it.</summary>
    Public Function GetStatus(ID As Integer) As String
        SyncLock Me
            Return Auftraege.First(Function(a) CInt(a.Element(Ns + "ID")) = ID).Element(Ns + "Status").Value
        End SyncLock
    End Function

    Protected Overrides Function Antworten(Anfrage As XElement) As XElement
        Dim op = Anfrage.Name.LocalName
        Dim fehler = If(Wert(Anfrage, "EvrovanMandant") = Mandant AndAlso Wert(Anfrage, "BenutzerName") = Benutzer AndAlso Wert(Anfrage, "Passwort") = Passwort, Nothing, "Zugangsdaten ungültig")
        Dim offen = Auftraege.Where(Function(a) a.Element(Ns + "Status").Value = Wert(Anfrage, "Filter")).ToList
        Dim result As XElement
        Select Case op
            Case "GetAuftraegeCount"
                result = New XElement(Ns + "GetAuftraegeCountResult", New XElement(NsCount + "CountNeuAuftrage", If(fehler Is Nothing, offen.Count, 0)))
                Return Antwort(op, result, NsCount, fehler)
            Case "GetAuftraege"
                result = New XElement(Ns + "GetAuftraegeResult")
                If fehler Is Nothing Then result.Add(New XElement(Ns + "Auftraege", offen))
                result.Add(New XElement(Ns + "MaxAuftragsID", If(fehler Is Nothing, offen.Select(Function(a) CInt(a.Element(Ns + "ID"))).DefaultIfEmpty(0).Max(), 0)))
            Case "SetAuftraegeEingegangen"
                If fehler Is Nothing Then
                    For Each a In Auftraege.Where(Function(x) CInt(x.Element(Ns + "ID")) <= CInt(Wert(Anfrage, "BisAuftragsID")))
                        a.Element(Ns + "Status").Value = "Eingegangen"
                    Next
                End If
                result = New XElement(Ns + "SetAuftraegeEingegangenResult")
            Case Else
                Throw New InvalidOperationException("Unbekannte Operation " & op)
        End Select
        Return Antwort(op, result, Ns, fehler)
    End Function

    Private Shared Function Antwort(op As String, result As XElement, nsResult As XNamespace, fehler As String) As XElement
        result.Add(New XElement(nsResult + "ErrCode", If(fehler Is Nothing, 0, 1)))
        If fehler IsNot Nothing Then result.Add(New XElement(nsResult + "ErrText", fehler))
        Return New XElement(Ns + (op & "Response"), result)
    End Function
End Class
