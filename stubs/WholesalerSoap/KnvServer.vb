' Stand-in for the KNV wholesaler's SOAP web service (stubs/WholesalerSoap). A SOAP 1.1 server on
' 127.0.0.1 that answers WSCall as the online search of 105_LiBraSBiblio (clsKNVAPI) uses it: login
' with the access data it was given (a session ID), the title search by EAN or ISBN over the titles
' handed to it (Suchart "RechtsUngenau": the number starts with the search value), the found
' records in the range SatzVon..SatzBis (and whether more follow), and logout. Point the setting LiBraSBiblio_KNVWebService
' at Url.
Imports System.Net
Imports System.Text

Public Class KnvServer
    Inherits LokalerHttpServer

    Private Shared ReadOnly Ws As XNamespace = "http://ws.pcbis.de/"

    Private ReadOnly Benutzer, Passwort, VKN As String
    Private ReadOnly Titel As New List(Of String())   ' EAN, ISBN, record (ArtikelDaten)
    Private ReadOnly Sitzungen As New HashSet(Of String)

    ''' <summary>The endpoint address, http://127.0.0.1:port/knv/ on a free port.</summary>
    Public ReadOnly Property Url As String
    ''' <summary>Number of WSCall requests answered.</summary>
    Public Property Aufrufe As Integer

    Public Sub New(Benutzer As String, Passwort As String, VKN As String)
        MyBase.New("knv/")
        Me.Benutzer = Benutzer : Me.Passwort = Passwort : Me.VKN = VKN
        Url = Basis & "knv/"
    End Sub

    ''' <summary>Adds a title: its EAN, ISBN-10 and its record in the service's title format.</summary>
    Public Sub AddTitel(EAN As String, ISBN As String, ArtikelDaten As String)
        SyncLock Titel
            Titel.Add({EAN, ISBN, ArtikelDaten})
        End SyncLock
    End Sub

    Protected Overrides Sub Antworten(ctx As HttpListenerContext)
        SoapAntworten(ctx, "wscallParam", AddressOf WSCall)
    End Sub

    Private Function WSCall(p As XElement) As XElement
        Aufrufe += 1
        Dim antwort As New XElement(Ws + "wscallResponse", New XAttribute(XNamespace.Xmlns + "ns", Ws))
        Dim sitzung As String = If(p.Kind("SessionID")?.Value, "")
        Dim login = p.Kind("LoginInfo")
        If login IsNot Nothing Then
            If login.Kind("Benutzer")?.Value <> Benutzer OrElse login.Kind("Passwort")?.Value <> Passwort OrElse login.Kind("VKN")?.Value <> VKN Then
                Return Fehler(antwort, 1, "Login fehlgeschlagen")
            End If
            sitzung = Guid.NewGuid().ToString("N")
            SyncLock Sitzungen : Sitzungen.Add(sitzung) : End SyncLock
        ElseIf Not Sitzungen.Contains(sitzung) Then
            Return Fehler(antwort, 2, "Ungültige Session")
        End If

        Dim abmelden = p.Kind("Logout")?.Value = "Yes"
        If abmelden Then SyncLock Sitzungen : Sitzungen.Remove(sitzung) : End SyncLock
        antwort.Add(New XElement("SessionID", If(abmelden, "", sitzung)))

        Dim term = p.Kind("Suchen")?.Kind("Suche")?.Kind("SimpleTerm")
        If term IsNot Nothing Then
            Dim feld = If(CStr(term.Attribute("Suchfeld")) = "ISBN", 1, 0)
            Dim wert = If(CStr(term.Attribute("Suchwert")), "")
            Dim genau = CStr(term.Attribute("Suchart")) <> "RechtsUngenau"
            Dim treffer As List(Of String())
            SyncLock Titel
                treffer = Titel.Where(Function(t) If(genau, t(feld) = wert, t(feld).StartsWith(wert))).ToList()
            End SyncLock
            antwort.Add(New XElement("Suchergebnis", New XElement("TrefferGesamt", treffer.Count)))
            Dim lesen = p.Kind("Lesen")
            If lesen IsNot Nothing AndAlso treffer.Count > 0 Then
                Dim von = Math.Max(1, CInt(If(lesen.Kind("SatzVon")?.Value, "1")))
                Dim bis = Math.Min(treffer.Count, CInt(If(lesen.Kind("SatzBis")?.Value, treffer.Count.ToString())))
                antwort.Add(New XElement("Daten",
                    New XElement("SatzVon", von), New XElement("SatzBis", bis), New XElement("WeitereVorhanden", If(bis < treffer.Count, "true", "false")),
                    New XElement("Datensaetze", treffer.Skip(von - 1).Take(Math.Max(0, bis - von + 1)).Select(Function(t) New XElement("Record", New XElement("ArtikelDaten", t(2)))))))
            End If
        End If
        Return antwort
    End Function

    Private Shared Function Fehler(antwort As XElement, nummer As Integer, text As String) As XElement
        antwort.Add(New XElement("FehlerMeldung", New XElement("Fehlernummer", nummer), New XElement("Fehlertext", text)))
        Return antwort
    End Function
End Class

Friend Module XmlKind
    ''' <summary>The first child element of that local name, whatever its namespace.</summary>
    <Runtime.CompilerServices.Extension>
    Function Kind(e As XElement, name As String) As XElement
        Return e?.Elements().FirstOrDefault(Function(x) x.Name.LocalName = name)
    End Function
End Module
