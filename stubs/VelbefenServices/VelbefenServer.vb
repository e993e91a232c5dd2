' Stand-in for the cloud time-recording service (VelbefenService, stubs/VelbefenServices): it keeps
' the records each Insert/Update operation sends, per operation, and answers with an empty
' response in the request's namespace; a Get operation answers the records kept under the same
' name (GetX after InsertX/UpdateX). Point the local setting VelbefenService_Url at Url.
Public Class VelbefenServer
    Inherits SoapServer

    ''' <summary>The list elements each Insert/Update operation received (operation name without its verb).</summary>
    Public ReadOnly Property Gesendet As New Dictionary(Of String, List(Of XElement))

    Public Sub New()
        MyBase.New("velbefen")
    End Sub

    Protected Overrides Function Antworten(Anfrage As XElement) As XElement
        Dim ns = Anfrage.Name.Namespace, op = Anfrage.Name.LocalName
        Dim verb = {"Insert", "Update", "Get"}.FirstOrDefault(Function(v) op.StartsWith(v))
        Dim thema = If(verb Is Nothing, op, op.Substring(verb.Length))
        Dim antwort As New XElement(ns + (op & "Response"))
        If verb = "Get" Then
            Dim liste As List(Of XElement) = Nothing
            If Gesendet.TryGetValue(thema, liste) Then antwort.Add(New XElement(ns + (op & "Result"), liste))
        ElseIf verb IsNot Nothing Then
            ' The body holds the login first and the records (one list element) after it.
            If Not Gesendet.ContainsKey(thema) Then Gesendet(thema) = New List(Of XElement)
            Gesendet(thema).AddRange(Anfrage.Elements().Last().Elements())
        End If
        Return antwort
    End Function
End Class
