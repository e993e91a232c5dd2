' Stand-in for the book marketplace service (dorderel.asmx) that 001's WebService class calls for
' GALRIVIK: providers, offers and wanted items as the callers send them (each gets a new GUID and
' the login's customer group and number), the searches over them (every criterion must be found,
' ignoring case, in the field its type names; the own list gives the login's own entries), buying
' and selling against the quantity held, and deleting the login's own entries.
Public Class MarktServer

    Private ReadOnly Anbieter As New List(Of XElement)
    Private ReadOnly Angebote As New List(Of XElement)   ' Artikel + Angebot
    Private ReadOnly Gesuche As New List(Of XElement)

    Public Sub New(Host As SoapHost)
        Host.Register("dorderel.asmx", AddressOf Aufruf)
    End Sub

    Private Function Aufruf(op As XElement) As XElement
        Dim ns = TypNs(op)
        Dim login = op.Kind("Login")
        Dim gruppe = login.Wert("KdGruppe"), nr = login.Wert("KdNr")
        Dim kopie = Function(e As XElement, name As String) New XElement(ns + name, e.Elements().Select(Function(f) If(f.HasElements, kopieTief(ns, f), New XElement(ns + f.Name.LocalName, f.Value))))
        Dim eigen = Function(e As XElement) e.Wert("KdGruppe") = gruppe AndAlso e.Wert("KdNummer") = nr
        Dim anbieterVon = Function(e As XElement) Anbieter.FirstOrDefault(Function(a) a.Wert("KdGruppe") = e.Wert("KdGruppe") AndAlso a.Wert("KdNummer") = e.Wert("KdNummer"))
        Dim code = 0, meldung = "OK"
        SyncLock Angebote
            Select Case op.Name.LocalName
                Case "AddAnbieter"
                    Dim a = kopie(op.Kind("Anbieter"), "Anbieter")
                    a.SetElementValue(ns + "KdGruppe", gruppe) : a.SetElementValue(ns + "KdNummer", nr)
                    Anbieter.RemoveAll(Function(x) eigen(x)) : Anbieter.Add(a)
                    Return Antwort(op, Response(ns, 0, "OK").Elements())
                Case "AddAngebot", "AddGesuch"
                    Dim istAngebot = op.Name.LocalName = "AddAngebot"
                    Dim guids As New List(Of XElement)
                    For Each p In op.Elements().Last().Elements()
                        Dim neu = kopie(p, "Eintrag")
                        Dim kern = If(istAngebot, neu.Kind("Angebot"), neu)
                        Dim guid = System.Guid.NewGuid().ToString()
                        kern.SetElementValue(ns + If(istAngebot, "AngebotsGUID", "GesuchssGUID"), guid)
                        kern.SetElementValue(ns + "KdGruppe", gruppe) : kern.SetElementValue(ns + "KdNummer", nr)
                        If istAngebot Then Angebote.Add(neu) Else Gesuche.Add(neu)
                        guids.Add(New XElement(ns + If(istAngebot, "AddAngebotResponseItemStruct", "AddGesucheResponseItemStruct"), New XElement(ns + If(istAngebot, "AngebotsGUID", "GesuchssGUID"), guid)))
                    Next
                    Return Antwort(op, {Response(ns, 0, "OK"), New XElement(ns + "item", guids)})
                Case "AngebotsSuche", "GesuchsSuche"
                    Dim istAngebot = op.Name.LocalName = "AngebotsSuche"
                    Dim kriterien = op.Kind("SuchListe").Elements().Select(Function(k) {k.Wert("SuchTyp"), k.Wert("SuchString")}).ToList()
                    Dim treffer = (If(istAngebot, Angebote, Gesuche)).Where(Function(e)
                        Dim kern = If(istAngebot, e.Kind("Angebot"), e)
                        If op.Wert("EigenListe") = "true" Then Return eigen(kern)
                        Return kriterien.All(Function(k) Passt(k(0), k(1), e, anbieterVon(kern)))
                    End Function).ToList()
                    Dim items = treffer.Select(Function(e) New XElement(ns + If(istAngebot, "AngebotsSuchResponseItemStruct", "GesuchsSuchResponseItemStruct"),
                        If(istAngebot, e.Elements(), {New XElement(ns + "Gesuch", e.Elements())}),
                        If(anbieterVon(If(istAngebot, e.Kind("Angebot"), e)) Is Nothing, Nothing, New XElement(ns + "Anbieter", anbieterVon(If(istAngebot, e.Kind("Angebot"), e)).Elements()))))
                    Return Antwort(op, {Response(ns, 0, "OK"), New XElement(ns + "Item", items)})
                Case "LoescheAngebot", "LoescheGesuch"
                    Dim istAngebot = op.Name.LocalName = "LoescheAngebot"
                    For Each guid In op.Kind("LoeschListe").Elements().Select(Function(g) g.Value)
                        Dim n = If(istAngebot, Angebote.RemoveAll(Function(e) e.Kind("Angebot").Wert("AngebotsGUID") = guid AndAlso eigen(e.Kind("Angebot"))),
                                               Gesuche.RemoveAll(Function(e) e.Wert("GesuchssGUID") = guid AndAlso eigen(e)))
                        If n = 0 Then code = 2 : meldung = "Nicht gefunden: " & guid
                    Next
                    Return Antwort(op, Response(ns, code, meldung).Elements())
                Case "Kaufe", "Verkaufe"
                    Dim istKauf = op.Name.LocalName = "Kaufe"
                    Dim guid = op.Elements().ElementAt(1).Value
                    Dim kern = If(istKauf, Angebote.Select(Function(e) e.Kind("Angebot")).FirstOrDefault(Function(a) a.Wert("AngebotsGUID") = guid),
                                           Gesuche.FirstOrDefault(Function(g) g.Wert("GesuchssGUID") = guid))
                    Dim menge = Xml.XmlConvert.ToDecimal(op.Wert("Menge"))
                    If kern Is Nothing Then
                        code = 2 : meldung = "Nicht gefunden: " & guid
                    ElseIf Xml.XmlConvert.ToDecimal(kern.Wert("Menge")) < menge Then
                        code = 3 : meldung = "Nur " & kern.Wert("Menge") & " vorhanden"
                    Else
                        kern.SetElementValue(ns + "Menge", Xml.XmlConvert.ToString(Xml.XmlConvert.ToDecimal(kern.Wert("Menge")) - menge))
                    End If
                    Return Antwort(op, Response(ns, code, meldung).Elements())
            End Select
        End SyncLock
        Throw New NotSupportedException(op.Name.LocalName)
    End Function

    Private Shared Function kopieTief(ns As XNamespace, e As XElement) As XElement
        Return New XElement(ns + e.Name.LocalName, e.Elements().Select(Function(f) If(f.HasElements, kopieTief(ns, f), New XElement(ns + f.Name.LocalName, f.Value))))
    End Function

    Private Shared Function Response(ns As XNamespace, code As Integer, meldung As String) As XElement
        Return New XElement(ns + "Response", New XElement(ns + "Code", code), New XElement(ns + "Meldung", meldung))
    End Function

    ''' <summary>Whether the text is found in the field the search type names (VollText: any field).</summary>
    Private Shared Function Passt(typ As String, text As String, eintrag As XElement, anbieter As XElement) As Boolean
        Dim felder = eintrag.Descendants().Where(Function(f) Not f.HasElements).ToList()
        If anbieter IsNot Nothing Then felder.AddRange(anbieter.Elements())
        Return felder.Any(Function(f) (typ = "VollText" OrElse f.Name.LocalName = typ) AndAlso f.Value.IndexOf(text, StringComparison.OrdinalIgnoreCase) >= 0)
    End Function
End Class
