' Stand-in for the catalogue SOAP service of the wholesalers Bratavan and KOE (stubs/BratavanKatalog).
' A SOAP 1.1 server on 127.0.0.1 that answers XkatCall as 106_GALRIVIK's search (clsBratavanApi)
' uses it: login with the account it was given (a session ID, else SoapErr 1), logout, and a query
' (Qry.Statement) over the titles handed to it, read from Data(0).From with Data(0).Count records,
' the hit count in Qry.Total. Of the statement's fields "XX: (value)", ST, SK, VT and TI (each word
' in the title or publisher), VL (publisher) and NR (the EAN, or its ISBN-10 digits) are applied,
' others not. Point the setting GALRIVIK_Bratavan_Katalog at Url.
Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Xml.Serialization
Imports LiBraSBiblio.Bratavan

Public Class KatalogServer
    Inherits WholesalerSoap.LokalerHttpServer

    Private Const Ns As String = "http://hahnkamp.de/webservice/wsdl"
    Private Shared ReadOnly Anfrage As New XmlSerializer(GetType(XkatCallParam), New XmlRootAttribute("XkatCallParam") With {.Namespace = Ns})
    Private Shared ReadOnly Antwort As New XmlSerializer(GetType(XkatCallResponse), New XmlRootAttribute("XkatCallResponse") With {.Namespace = Ns})

    Private ReadOnly Benutzer, Passwort As String
    Private ReadOnly Titel As New List(Of XkatInfo)
    Private ReadOnly Sitzungen As New HashSet(Of String)

    ''' <summary>The endpoint address, http://127.0.0.1:port/katalog/ on a free port.</summary>
    Public ReadOnly Property Url As String

    Public Sub New(Benutzer As String, Passwort As String)
        MyBase.New("katalog/")
        Me.Benutzer = Benutzer : Me.Passwort = Passwort
        Url = Basis & "katalog/"
    End Sub

    ''' <summary>Adds a title (its Text, Vlg, Ean, Id, ...).</summary>
    Public Sub AddTitel(Info As XkatInfo)
        SyncLock Titel
            Titel.Add(Info)
        End SyncLock
    End Sub

    Protected Overrides Sub Antworten(ctx As HttpListenerContext)
        SoapAntworten(ctx, "XkatCallParam",
            Function(aufruf)
                Dim doc As New XDocument
                Using w = doc.CreateWriter()
                    Antwort.Serialize(w, XkatCall(CType(Anfrage.Deserialize(aufruf.CreateReader()), XkatCallParam)))
                End Using
                Return doc.Root
            End Function)
    End Sub

    Private Function XkatCall(p As XkatCallParam) As XkatCallResponse
        Dim res As New XkatCallResponse
        If p.SoapLogin IsNot Nothing Then
            If p.SoapLogin <> Benutzer OrElse p.SoapPwd <> Passwort Then res.SoapErr = 1 : Return res
            res.SoapSession = Guid.NewGuid().ToString("N")
            SyncLock Sitzungen : Sitzungen.Add(res.SoapSession) : End SyncLock
            Return res
        End If
        SyncLock Sitzungen
            If Not Sitzungen.Contains(If(p.SoapSession, "")) Then res.SoapErr = 2 : Return res
            If p.SoapLogout Then Sitzungen.Remove(p.SoapSession) : Return res
        End SyncLock
        If p.Qry IsNot Nothing Then
            Dim felder = Regex.Matches(If(p.Qry.Statement, ""), "(\w\w):\s*\(([^()]*)\)").Cast(Of Match)().Select(Function(m) (m.Groups(1).Value, m.Groups(2).Value)).ToList()
            Dim treffer As List(Of XkatInfo)
            SyncLock Titel
                treffer = Titel.Where(Function(t) felder.All(Function(f) Passt(t, f.Item1, f.Item2))).ToList()
            End SyncLock
            res.Qry = New XkatQuery With {.Kat = p.Qry.Kat, .Total = treffer.Count, .TotalSpecified = True}
            Dim lesen = If(p.Data IsNot Nothing AndAlso p.Data.Length > 0, p.Data(0), New XkatGetData With {.From = 1, .Count = treffer.Count})
            res.Data = treffer.Skip(Math.Max(0, lesen.From - 1)).Take(lesen.Count).Select(Function(t) New XkatDocumentData With {.Titel = {New XkatDocumentTitel With {.Kat = p.Qry.Kat, .Info = t}}}).ToArray()
        End If
        Return res
    End Function

    Private Shared Function Passt(t As XkatInfo, feld As String, wert As String) As Boolean
        Dim worte = wert.Replace("""", "").Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
        Select Case feld
            Case "ST", "SK", "VT", "TI"
                Return worte.All(Function(w) {t.Text, t.Vlg}.Any(Function(f) f IsNot Nothing AndAlso f.IndexOf(w, StringComparison.OrdinalIgnoreCase) >= 0))
            Case "VL"
                Return worte.All(Function(w) t.Vlg IsNot Nothing AndAlso t.Vlg.IndexOf(w, StringComparison.OrdinalIgnoreCase) >= 0)
            Case "NR"
                Dim nr = wert.Replace("-", "").Trim()
                Return t.Ean IsNot Nothing AndAlso (t.Ean = nr OrElse (nr.Length = 10 AndAlso t.Ean.Substring(3, 9) = nr.Substring(0, 9)))
            Case Else
                Return True
        End Select
    End Function
End Class
