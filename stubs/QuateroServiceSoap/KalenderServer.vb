' Stand-in for the vendor's calendar interface (Kalender.asmx) that 016's KalenderClass calls for
' the scheduler's calendar sync: a login is the customer number and refresh token a test gives
' (another token answers 10001, as an expired authorisation); calendars a test adds; events that
' StapelEintragen stores, StapelLoeschen marks deleted and TermineLesen returns when changed at or
' after the time asked. The calendar licence count (GetAnzahlKalender) always answers 0: the
' licence check is not passed.
Public Class KalenderServer

    Private ReadOnly KdNr As Integer
    Private ReadOnly RefreshToken As String
    Private ReadOnly Kalender As New List(Of String())   ' KalenderID, Name, Beschreibung
    Private ReadOnly Termine As New List(Of XElement)     ' stored TerminStruct fields

    Public Sub New(Host As SoapHost, KdNr As Integer, RefreshToken As String)
        Me.KdNr = KdNr : Me.RefreshToken = RefreshToken
        Host.Register("Kalender.asmx", AddressOf Aufruf)
    End Sub

    Public Sub AddKalender(KalenderID As String, Name As String, Beschreibung As String)
        SyncLock Termine : Kalender.Add({KalenderID, Name, Beschreibung}) : End SyncLock
    End Sub

    ''' <summary>The events stored for a calendar, deleted ones included.</summary>
    Public Function TermineVon(KalenderID As String) As List(Of XElement)
        SyncLock Termine
            Return Termine.Where(Function(t) t.Wert("KalenderID") = KalenderID).ToList()
        End SyncLock
    End Function

    Private Function Aufruf(op As XElement) As XElement
        Dim ns = TypNs(op)
        Dim login = op.Kind("Login")
        Dim code = 0, meldung = "OK"
        If CInt(login.Wert("Evrovan_KdNr")) <> KdNr OrElse login.Wert("RefreshToken") <> RefreshToken Then
            code = 10001 : meldung = "Autorisierung abgelaufen"
        End If
        Dim response = Function() New XElement(ns + "Response", New XElement(ns + "Code", code), New XElement(ns + "Meldung", meldung))
        SyncLock Termine
            Select Case If(code = 0, op.Name.LocalName, "")
                Case "GetServerDateTime"
                    Return Antwort(op, {response(), New XElement(ns + "ServerDateTime", Datum(Now))})
                Case "GetAnzahlKalender"
                    Return Antwort(op, {response(), New XElement(ns + "Anz", 0)})
                Case "KalenderListe"
                    Return Antwort(op, {response(), New XElement(ns + "Item", Kalender.Select(Function(k) New XElement(ns + "KalenderStruct",
                        New XElement(ns + "KalenderID", k(0)), New XElement(ns + "Name", k(1)), New XElement(ns + "Beschreibung", k(2)))))})
                Case "StapelEintragen"
                    Dim zurück As New List(Of XElement)
                    For Each t In op.Kind("KalList").Elements()
                        Dim neu As New XElement(ns + "TerminStruct", t.Elements().Select(Function(f) New XElement(ns + f.Name.LocalName, f.Value)))
                        If String.IsNullOrEmpty(neu.Wert("EventID")) Then neu.SetElementValue(ns + "EventID", Guid.NewGuid().ToString("N"))
                        Termine.RemoveAll(Function(x) x.Wert("EventID") = neu.Wert("EventID"))
                        neu.SetElementValue(ns + "Updated", Datum(Now))
                        Termine.Add(neu)
                        zurück.Add(New XElement(ns + "TerminReturnStruct", New XElement(ns + "Key", neu.Wert("Key")),
                            New XElement(ns + "EventID", neu.Wert("EventID")), New XElement(ns + "Updated", neu.Wert("Updated"))))
                    Next
                    Return Antwort(op, {response(), New XElement(ns + "Item", zurück)})
                Case "StapelLoeschen"
                    For Each l In op.Kind("KalList").Elements()
                        Dim t = Termine.FirstOrDefault(Function(x) x.Wert("KalenderID") = l.Wert("KalenderID") AndAlso x.Wert("EventID") = l.Wert("EventID"))
                        If t Is Nothing Then
                            code = 404 : meldung = "Termin " & l.Wert("EventID") & " nicht gefunden"
                        Else
                            t.SetElementValue(ns + "geloescht", "true") : t.SetElementValue(ns + "Updated", Datum(Now))
                        End If
                    Next
                    Return Antwort(op, response().Elements())
                Case "TermineLesen"
                    Dim ab = Xml.XmlConvert.ToDateTime(op.Wert("Changed"), Xml.XmlDateTimeSerializationMode.Local)
                    Dim geändert = Termine.Where(Function(t) t.Wert("KalenderID") = op.Wert("KalenderID") AndAlso
                        Xml.XmlConvert.ToDateTime(t.Wert("Updated"), Xml.XmlDateTimeSerializationMode.Local) >= ab).ToList()
                    Return Antwort(op, {response(), New XElement(ns + "Item", geändert)})
            End Select
        End SyncLock
        Return If(op.Name.LocalName = "StapelLoeschen", Antwort(op, response().Elements()), Antwort(op, {response()}))
    End Function
End Class

' Stand-in for the vendor's maps registration (Maps.asmx) that 016's MapsClass asks before
' geocoding: it is a registration service, so it always answers "not registered".
Public Class MapsServer
    Public Sub New(Host As SoapHost)
        Host.Register("Maps.asmx", Function(op) Antwort(op, {
            New XElement(TypNs(op) + "Response", New XElement(TypNs(op) + "Code", 0), New XElement(TypNs(op) + "Meldung", "Nicht registriert")),
            New XElement(TypNs(op) + "Registriert", False)}))
    End Sub
End Class
