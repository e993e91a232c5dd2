' Stand-in for the Mareon portal service (stubs/QuateroSoapServices), which the portal proxy of
' 107_BrinoTec (EvrovanMareon) calls for 036_QuateroMareon: the companies and orders a test hands
' to it, answered to the login it was given. SetAuftragStatus moves an order to the state a status
' code names, SendeRechnung keeps an invoice under a new portal number and totals it gross,
' RechnungWeiterleiten and LoescheRechnung forward or drop it. Point the local setting
' EvrovanMareon_Url at Url.
Imports System.Globalization

Public Class MareonServer
    Inherits SoapServer

    Private Shared ReadOnly Ns As XNamespace = "http://tempuri1.org/"
    Private Shared ReadOnly Zustände As New Dictionary(Of String, String) From {{"SEEN", "Gesehen"}, {"ACCEPTED", "Bestätigt"},
        {"DONE", "Leistung erbracht"}, {"CANCELED", "Vom Handwerker abgelehnt"}, {"PARKED", "Geparkt"}, {"CONDITIONALACCEPTANCE", "Unter Vorbehalt angenommen"}}
    Private ReadOnly Benutzer, Passwort As String
    Private ReadOnly Unternehmen As New List(Of XElement)
    Private ReadOnly Auftraege As New List(Of XElement)
    Private ReadOnly Warenkoerbe As New Dictionary(Of String, XElement)
    ''' <summary>The invoices received, by portal invoice number.</summary>
    Public ReadOnly Property Rechnungen As New Dictionary(Of String, XElement)
    ''' <summary>The state of each invoice, by portal invoice number.</summary>
    Public ReadOnly Property RechnungsStatus As New Dictionary(Of String, String)

    Public Sub New(Benutzer As String, Passwort As String)
        MyBase.New("mareon")
        Me.Benutzer = Benutzer : Me.Passwort = Passwort
    End Sub

    Public Sub AddUnternehmen(UNR As String, PN As String, SubUNR As String, Bezeichnung As String)
        Unternehmen.Add(New XElement(Ns + "UnternehmensListeItemStruct", E("HauptUnternehmensNr", UNR), E("PersonenNr", PN), E("SubUnternehmensNr", SubUNR),
            E("Bezeichnung", Bezeichnung), E("FesteStornierungsgruende", "false"), E("AlleFPAKatalogeLesen", "false"),
            E("benutztSubUnternehmensNr", "false"), E("ZahlungsZielDeaktiviert", "false")))
    End Sub

    ''' <summary>Adds an order in state "Neu erteilt" whose details are the Warenkorb document.</summary>
    Public Sub AddAuftrag(UNR As String, SubUNR As String, AuftragsNr As String, AuftragsTyp As String, Schaetzkosten As Double, Warenkorb As XElement)
        Auftraege.Add(New XElement(Ns + "AuftragsItemStruct", E("HauptUnternehmensNr", UNR), E("SubUnternehmensNr", SubUNR), E("AuftragsNr", AuftragsNr),
            E("AnzeigeAuftragsNr", AuftragsNr), E("AuftragsStatus", "Neu erteilt"), E("Telefonisch", "false"), E("ErteiltAm", Date.Today.ToString("s")),
            E("LetzteAenderung", Date.Now.ToString("s")), E("Schaetzkosten", Schaetzkosten.ToString(CultureInfo.InvariantCulture)), E("AuftragsTyp", AuftragsTyp)))
        Warenkoerbe(AuftragsNr) = Warenkorb
    End Sub

    ''' <summary>The state of an order, as the last call left it.</summary>
    Public Function GetStatus(AuftragsNr As String) As String
        SyncLock Me
            Return Suchen(AuftragsNr).Element(Ns + "AuftragsStatus").Value
        End SyncLock
    End Function

    Private Function Suchen(AuftragsNr As String) As XElement
        Return Auftraege.FirstOrDefault(Function(a) a.Element(Ns + "AuftragsNr").Value = AuftragsNr)
    End Function

    Private Shared Function E(Name As String, Wert As Object) As XElement
        Return New XElement(Ns + Name, Wert)
    End Function

    Private Shared Function Response(Code As Integer, Meldung As String) As XElement
        Return E("Response", {E("Code", Code), E("Meldung", Meldung)})
    End Function

    Protected Overrides Function Antworten(Anfrage As XElement) As XElement
        Dim op = Anfrage.Name.LocalName
        Dim code = If(Wert(Anfrage, "mareon_name") = Benutzer AndAlso Wert(Anfrage, "mareon_pass") = Passwort, 0, 1)
        Dim meldung = If(code = 0, "", "Anmeldung bei Mareon fehlgeschlagen")
        Dim inhalt As New List(Of XElement)
        Dim nr = Wert(Anfrage, "AuftragsNr"), rechNr = Wert(Anfrage, "invoiceMareonId")
        If code = 0 Then
            Select Case op
                Case "GetUnternehmensListe"
                    inhalt.Add(E("Item", Unternehmen))
                Case "GetAuftragsListe"
                    inhalt.Add(E("Item", Auftraege))
                Case "GetAuftrag", "GetRechnung"
                    Dim w As XElement = Nothing
                    If If(op = "GetAuftrag", Warenkoerbe.TryGetValue(nr, w), Rechnungen.TryGetValue(rechNr, w)) Then
                        inhalt.Add(E("EvrovanWarenkorb", w))
                    Else
                        code = 2 : meldung = "Unbekannt: " & nr & rechNr
                    End If
                Case "SetAuftragStatus"
                    Dim zustand As String = Nothing
                    If Suchen(nr) Is Nothing OrElse Not Zustände.TryGetValue(Wert(Anfrage, "NeuerAuftragsStatus"), zustand) Then
                        code = 2 : meldung = "Status " & Wert(Anfrage, "NeuerAuftragsStatus") & " für Auftrag " & nr & " nicht möglich"
                    Else
                        Suchen(nr).Element(Ns + "AuftragsStatus").Value = zustand
                    End If
                Case "SendeRechnung"
                    Dim w = Anfrage.Element(Ns + "Warenkorb").Elements().First()
                    Dim netto = w.Descendants().Where(Function(x) x.Name.LocalName = "Position").
                        Sum(Function(p) Zahl(p, "Menge") * Zahl(p, "NettoPreis"))
                    Dim brutto = Math.Round(netto * (1 + Zahl(w, "MWStProzent") / 100), 2)
                    rechNr = If(rechNr = "", "R" & (Rechnungen.Count + 1), rechNr)
                    Rechnungen(rechNr) = w : RechnungsStatus(rechNr) = "Entwurf"
                    inhalt.Add(E("Bruttobetrag", brutto.ToString(CultureInfo.InvariantCulture)))
                    inhalt.Add(E("invoiceMareonId", rechNr))
                Case "RechnungWeiterleiten", "LoescheRechnung"
                    If Not Rechnungen.ContainsKey(rechNr) Then
                        code = 2 : meldung = "Unbekannte Rechnung " & rechNr
                    ElseIf op = "LoescheRechnung" Then
                        Rechnungen.Remove(rechNr) : RechnungsStatus.Remove(rechNr)
                    Else
                        RechnungsStatus(rechNr) = "Weitergeleitet"
                    End If
                Case Else
                    Throw New InvalidOperationException("Unbekannte Operation " & op)
            End Select
        End If
        If op.StartsWith("Get") Then
            inhalt.Insert(0, Response(code, meldung))
            Return E(op & "Response", E(op & "Result", inhalt))
        End If
        inhalt.Add(E("rc", code))
        inhalt.Add(E("FehlerTxt", meldung))
        Return E(op & "Response", inhalt)
    End Function

    ''' <summary>The number in the first element below e with that local name, 0 without one.</summary>
    Private Shared Function Zahl(e As XElement, Name As String) As Double
        Dim v = Wert(e, Name)
        Return If(v = "", 0, Double.Parse(v, CultureInfo.InvariantCulture))
    End Function
End Class
