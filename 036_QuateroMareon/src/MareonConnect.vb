' Create hands out one shared instance, and its constructor reads the version and login settings
' once. Every portal call builds a fresh proxy through Dienst, sends the same version, customer
' number and login block, and passes its result through Ok. Ok shows a message box for any nonzero
' code. The Load methods share one pattern: call the portal, stop before touching the table on
' error, delete this computer's rows through Leeren and insert one row per returned item through
' Zeile. Each table therefore holds the last successful fetch per RechnerID. Baskets travel as XML
' nodes, converted by ZuWarenkorb and ZuXml.
Imports Quatero.WebService.TelbeNia
Imports System.Xml
Imports System.Xml.Serialization
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben
Imports Quatero.WebService.TelbeNia.WarenkorbXML
Imports Portal = BrinoTec.EvrovanMareon

''' <summary>
''' The exchange with the Mareon portal through the portal proxy of 107_BrinoTec: lists of companies,
''' orders, invoices, attachments and fixed prices are stored per computer in the Mareon_* tables,
''' single orders and invoices are handed over as Warenkorb. The login comes from the settings
''' mareon_User / mareon_Passwort, the address from the local setting EvrovanMareon_Url (else the
''' server number WarenkorbServerNr_Mareon).
''' </summary>
Partial Public Class MareonConnect

    Public Enum MareonAttachmentTyp
        AuftragsAttachment
        RechnungsAttachment
    End Enum

    ''' <summary>
    ''' Holds the local database connector that every method and the forms use; its GetSqlComputerId
    ''' value is the RechnerID that separates one computer's rows from another's in every Mareon_
    ''' table.
    ''' </summary>
    Public Shared Property SqlConnector As New SqlConnector
    ''' <summary>
    ''' The single instance that Create returns, built on the first call.
    ''' </summary>
    Private Shared s_Obj As MareonConnect

    ''' <summary>
    ''' These four values are filled by VorgabenLesen and sent as the first arguments of every
    ''' portal call.
    ''' </summary>
    Public Property MDEVersion As Double
    Public Property EvrovanKdNr As Integer
    Public Property MareonName As String
    Public Property MareonPasswort As String

    Public Shared Function Create() As MareonConnect
        ' The first call builds the instance and reads the settings; later calls reuse it. Changed
        ' settings only reach the portal calls after VorgabenLesen runs again.
        If s_Obj Is Nothing Then s_Obj = New MareonConnect
        Return s_Obj
    End Function

    ''' <summary>
    ''' Private, so instances come only through Create.
    ''' </summary>
    Private Sub New()
        VorgabenLesen()
    End Sub

    ''' <summary>Mareon 2.4 (setting Mareon2): no UNR in the order list, the text positions are invoiced too.</summary>
    Public Shared ReadOnly Property IsVersion24Aktiv As Boolean
        Get
            Return VorgabeBool.GetVorgabewert("Mareon2", False)
        End Get
    End Property

    Public Sub VorgabenLesen()
        MDEVersion = VorgabeDouble.GetVorgabewert("Version")
        ' 999999 is the value used when the setting is missing.
        EvrovanKdNr = VorgabeInt.GetVorgabewert("EvrovanKundenNr", 999999)
        MareonName = VorgabeStr.GetVorgabewert("mareon_User", "")
        MareonPasswort = VorgabeStr.GetVorgabewert("mareon_Passwort", "")
    End Sub

    ''' <summary>
    ''' A new proxy is built for each portal call, so a changed local URL setting applies from the
    ''' next call on.
    ''' </summary>
    Private Function Dienst() As Portal.EvrovanMareon
        Dim url As String = ""
        BrinoTec.BrinoTec.EvrovanService_MakeUrl(WebserviceConfig.ServerNr_MareonSchnittstelle, BrinoTec.BrinoTec.UrlTyp.EvrovanMareon, url)
        Return New Portal.EvrovanMareon With {.Url = RegistryStr.GetSetting(RegistrySection.Lokal, "EvrovanMareon_Url", url)}
    End Function

    ''' <summary>Shows a portal error (rc not 0) and answers whether the call succeeded.</summary>
    Private Function Ok(ByVal rc As Integer, ByVal FehlerTxt As String) As Boolean
        ' Code 0 means success. Any other code shows the code and the portal's text in a modal
        ' box, so a False from any caller has already been reported to the user.
        If rc = 0 Then Return True
        MsgBox("Fehler beim Zugriff auf Mareon!" & vbCrLf & rc & " " & FehlerTxt, MsgBoxStyle.Critical, "Achtung")
        Return False
    End Function

    ''' <summary>
    ''' Overload for the list and detail answers, which carry the code and text in a ResponseStruct.
    ''' </summary>
    Private Function Ok(ByVal r As Portal.ResponseStruct) As Boolean
        Return Ok(r.Code, r.Meldung)
    End Function

    Private Shared Function RechnerID() As String
        Return SqlConnector.GetSqlComputerId()
    End Function

    Private Shared Sub Leeren(ByVal Tabelle As String, Optional ByVal Where As String = "")
        Dim cmd = SqlConnector.CreateSqlCommand()
        cmd.CommandText = "DELETE FROM " & Tabelle & " WHERE RechnerID=@RechnerID" & Where
        cmd.Parameters.AddWithValue("@RechnerID", RechnerID())
        cmd.ExecuteNonQuery()
    End Sub

    Private Shared Function Zeile(ByVal Tabelle As String) As SqlShortInsert
        ' Each new row starts with this computer's RechnerID, so that Leeren and the per-computer
        ' SELECTs find it again; the caller adds the other fields and calls Execute.
        Dim q As New SqlShortInsert(Tabelle)
        q.AddFeldWithValue("RechnerID", RechnerID())
        Return q
    End Function

    Private Shared Function ZuWarenkorb(ByVal Node As XmlNode) As WarenkorbXML.Warenkorb
        ' A missing node gives Nothing, which the callers return as "no basket".
        If Node Is Nothing Then Return Nothing
        Return CType(New XmlSerializer(GetType(WarenkorbXML.Warenkorb)).Deserialize(New XmlNodeReader(Node)), WarenkorbXML.Warenkorb)
    End Function

    Private Shared Function ZuXml(ByVal w As WarenkorbXML.Warenkorb) As XmlNode
        ' Serializes to a string and parses that into an XmlDocument, because the proxy takes an
        ' XmlNode. With XmlResolver set to Nothing, LoadXml resolves no external references, and
        ' the root element is returned.
        Dim sw As New IO.StringWriter
        Dim x As New XmlSerializer(GetType(WarenkorbXML.Warenkorb))
        x.Serialize(sw, w)
        Dim doc As New XmlDocument With {.XmlResolver = Nothing}
        doc.LoadXml(sw.ToString)
        Return doc.DocumentElement
    End Function

    Public Sub LoadUnternehmensListe()
        Dim r = Dienst().GetUnternehmensListe("", MDEVersion, EvrovanKdNr, MareonName, MareonPasswort, "")
        ' The error check comes before Leeren, so after a failed call the table keeps its previous
        ' rows.
        If Not Ok(r.Response) Then Exit Sub
        Leeren("Mareon_UnternehmensListe")
        ' If(r.Item, {}) treats a missing item array as an empty list, so an empty answer leaves
        ' the table empty for this computer.
        For Each u In If(r.Item, {})
            Dim q = Zeile("Mareon_UnternehmensListe")
            q.AddFeldWithValue("UNR", UtilString.NZ(u.HauptUnternehmensNr))
            q.AddFeldWithValue("PN", UtilString.NZ(u.PersonenNr))
            q.AddFeldWithValue("SubUNR", UtilString.NZ(u.SubUnternehmensNr))
            q.AddFeldWithValue("Bezeichnung", UtilString.NZ(u.Bezeichnung))
            q.AddFeldWithValue("FesteStornierungsgruende", u.FesteStornierungsgruende)
            q.AddFeldWithValue("Stornierungsgruende", UtilString.NZ(u.Stornierungsgruende))
            q.AddFeldWithValue("AlleFPAKatalogeLesen", u.AlleFPAKatalogeLesen)
            q.AddFeldWithValue("benutztSubUnternehmensNr", u.benutztSubUnternehmensNr)
            q.AddFeldWithValue("ZahlungsZielDeaktiviert", u.ZahlungsZielDeaktiviert)
            q.Execute()
        Next
    End Sub

    ''' <summary>
    ''' Fills Mareon_AuftragsListe anew from the portal. The link to a job order (VorgangsNr) of an
    ''' order already listed is kept.
    ''' </summary>
    Public Function LoadAuftragsListe() As Boolean
        Dim r = Dienst().GetAuftragsListe("", MDEVersion, EvrovanKdNr, MareonName, MareonPasswort, "")
        If Not Ok(r.Response) Then Return False
        ' Read before Leeren, because the VorgangsNr links live only in these old rows and are
        ' copied back to the new ones below.
        Dim alt As DataTable = SqlConnector.GetData("SELECT SubUNR, AuftragsNr, VorgangsNr FROM Mareon_AuftragsListe WHERE RechnerID='" & RechnerID() & "'")
        Leeren("Mareon_AuftragsListe")
        For Each a In If(r.Item, {})
            Dim q = Zeile("Mareon_AuftragsListe")
            q.AddFeldWithValue("UNR", UtilString.NZ(a.HauptUnternehmensNr))
            ' PN is looked up in the stored company list by SubUNR, with quotes doubled for the
            ' SQL literal, so LoadUnternehmensListe has to have filled that list first.
            q.AddFeldWithValue("PN", UtilString.NZ(SqlConnector.DLookUpResultObject("PN", "Mareon_UnternehmensListe", "RechnerID='" & RechnerID() & "' AND SubUNR='" & UtilString.NZ(a.SubUnternehmensNr).Replace("'", "''") & "'")))
            q.AddFeldWithValue("SubUNR", UtilString.NZ(a.SubUnternehmensNr))
            q.AddFeldWithValue("AuftragsNr", UtilString.NZ(a.AuftragsNr))
            q.AddFeldWithValue("AnzeigeAuftragsNr", UtilString.NZ(a.AnzeigeAuftragsNr))
            q.AddFeldWithValue("AuftragsStatus", UtilString.NZ(a.AuftragsStatus))
            q.AddFeldWithValue("AuftragsTyp", UtilString.NZ(a.AuftragsTyp))
            q.AddFeldWithValue("Telefonisch", a.Telefonisch)
            q.AddFeldWithValue("ErteiltAm", a.ErteiltAm)
            q.AddFeldWithValue("LetzteAenderung", a.LetzteAenderung)
            q.AddFeldWithValue("Schaetzkosten", a.Schaetzkosten)
            ' Matches an old row on SubUNR plus AuftragsNr, both quote-escaped for the DataTable
            ' filter, and carries over the first match's VorgangsNr. Example: order 4711 of SubUNR
            ' 12, linked to job order K100 before the fetch, is linked to K100 again after it.
            Dim v = alt.Select("SubUNR='" & UtilString.NZ(a.SubUnternehmensNr).Replace("'", "''") & "' AND AuftragsNr='" & UtilString.NZ(a.AuftragsNr).Replace("'", "''") & "'")
            If v.Length > 0 Then q.AddFeldWithValue("VorgangsNr", UtilString.NZ(v(0)("VorgangsNr")))
            q.Execute()
        Next
        Return True
    End Function

    Public Function LoadRechnungsListe() As Boolean
        Dim r = Dienst().GetRechnungsListe("", MDEVersion, EvrovanKdNr, MareonName, MareonPasswort, "")
        If Not Ok(r.Response) Then Return False
        ' Replaces this computer's whole invoice list. Earlier states of an invoice survive only
        ' as far as the portal list itself repeats them, and GetRechnungStatusHistorie reads
        ' exactly these rows.
        Leeren("Mareon_RechnungsListe")
        For Each a In If(r.Item, {})
            Dim q = Zeile("Mareon_RechnungsListe")
            q.AddFeldWithValue("UNR", UtilString.NZ(a.HauptUnternehmensNr))
            q.AddFeldWithValue("SubUNR", UtilString.NZ(a.SubUnternehmensNr))
            q.AddFeldWithValue("invoiceMareonId", UtilString.NZ(a.invoiceMareonId))
            q.AddFeldWithValue("invoiceErpId", UtilString.NZ(a.invoiceErpId))
            q.AddFeldWithValue("clientId", UtilString.NZ(a.clientId))
            q.AddFeldWithValue("RechnungsStatus", UtilString.NZ(a.RechnungsStatus))
            q.AddFeldWithValue("LetzteAenderung", a.LetzteAenderung)
            q.AddFeldWithValue("RechnungsTyp", UtilString.NZ(a.RechnungsTyp))
            q.AddFeldWithValue("Bruttobetrag", a.Bruttobetrag)
            q.Execute()
        Next
        Return True
    End Function

    Public Function GetAuftragDetails(ByVal ma As MareonAuftrag) As WarenkorbXML.Warenkorb
        ' The order is named by the four keys held on MareonAuftrag. The result is Nothing after a
        ' portal error or when the answer holds no basket.
        Dim r = Dienst().GetAuftrag("", MDEVersion, EvrovanKdNr, MareonName, MareonPasswort, "", ma.UNR, ma.PN, ma.SubUNR, ma.AuftragsNr)
        If Not Ok(r.Response) Then Return Nothing
        Return ZuWarenkorb(r.EvrovanWarenkorb)
    End Function

    Public Function GetRechnung(ByVal ma As MareonAuftrag) As WarenkorbXML.Warenkorb
        ' Uses RechNrMareon, which the invoice screen sets from its grid before it calls here.
        Dim r = Dienst().GetRechnung("", MDEVersion, EvrovanKdNr, MareonName, MareonPasswort, "", ma.UNR, ma.PN, ma.SubUNR, ma.RechNrMareon)
        If Not Ok(r.Response) Then Return Nothing
        Return ZuWarenkorb(r.EvrovanWarenkorb)
    End Function

    ''' <summary>The invoice's states as the last invoice list gave them.</summary>
    Public Function GetRechnungStatusHistorie(ByVal ma As MareonAuftrag) As DataTable
        Dim cmd = SqlConnector.CreateSqlCommand()
        ' Reads only what the last LoadRechnungsListe stored, oldest change first. A missing
        ' RechNrMareon queries with an empty ID and returns no rows.
        cmd.CommandText = "SELECT RechnungsStatus, LetzteAenderung, Bruttobetrag FROM Mareon_RechnungsListe WHERE RechnerID=@RechnerID AND invoiceMareonId=@Id ORDER BY LetzteAenderung"
        cmd.Parameters.AddWithValue("@RechnerID", RechnerID())
        cmd.Parameters.AddWithValue("@Id", If(ma.RechNrMareon, ""))
        Return SqlConnector.GetData(cmd)
    End Function

    ''' <summary>The portal takes one reason: the cancel reason, else the park reason and note.</summary>
    Public Function SetAuftragStatus(ByVal UNR As String, ByVal PN As String, ByVal SubUNR As String, ByVal AuftragsNr As String, ByVal NeuerStatus As String,
                                     ByVal StornierungsGrund As String, ByVal ParkGrund As String, ByVal ParkNotiz As String) As Boolean
        Dim rc As Integer, txt As String = ""
        ' A cancel reason is sent alone. Without one, the park reason and note are joined by a
        ' space and trimmed. Example: park reason "Material" with an empty note gives "Material".
        Dim Grund As String = If(UtilString.IsStringLeer(StornierungsGrund), Trim(UtilString.NZ(ParkGrund) & " " & UtilString.NZ(ParkNotiz)), StornierungsGrund)
        Dienst().SetAuftragStatus("", MDEVersion, EvrovanKdNr, MareonName, MareonPasswort, "", UNR, PN, SubUNR, AuftragsNr, NeuerStatus, Grund, rc, txt)
        Return Ok(rc, txt)
    End Function

    Public Function SendeRechnung(ByVal ma As MareonAuftrag, ByVal Rechnung As WarenkorbXML.Warenkorb, ByRef Bruttobetrag As Double, ByRef invoiceMareonId As String, ByVal rc As Integer) As Boolean
        Dim txt As String = ""
        ' The basket goes out as XML through ZuXml; the outcome is judged from rc and txt as the
        ' proxy call leaves them.
        Dienst().SendeRechnung("", MDEVersion, EvrovanKdNr, MareonName, MareonPasswort, "", ma.UNR, ma.PN, ma.SubUNR, ZuXml(Rechnung), Bruttobetrag, invoiceMareonId, rc, txt)
        Return Ok(rc, txt)
    End Function

    Public Function RechnungWeiterleiten(ByVal UNR As String, ByVal PN As String, ByVal SubUNR As String, ByVal RechNr As String) As Boolean
        Dim rc As Integer, txt As String = ""
        Dienst().RechnungWeiterleiten("", MDEVersion, EvrovanKdNr, MareonName, MareonPasswort, "", UNR, PN, SubUNR, RechNr, rc, txt)
        Return Ok(rc, txt)
    End Function

    Public Function RechnungsEntwurfLöschen(ByVal UNR As String, ByVal PN As String, ByVal SubUNR As String, ByVal RechNr As String) As Boolean
        Dim rc As Integer, txt As String = ""
        ' Sends the portal's LoescheRechnung call for the invoice number RechNr.
        Dienst().LoescheRechnung("", MDEVersion, EvrovanKdNr, MareonName, MareonPasswort, "", UNR, PN, SubUNR, RechNr, rc, txt)
        Return Ok(rc, txt)
    End Function

    ''' <summary>The portal files an attachment under an invoice or order number (Nummer).</summary>
    Public Function SendeAttachment(ByVal UNR As String, ByVal PN As String, ByVal SubUNR As String, ByVal Typ As MareonAttachmentTyp, ByVal Nummer As String,
                                    ByVal Name As String, ByVal Pfad As String) As Boolean
        Dim rc As Integer, txt As String = "", id As Integer
        ' The whole file at Pfad is read into memory and sent as bytes. A missing file throws from
        ' ReadAllBytes before the portal is called.
        Dienst().SendeAttachment("", MDEVersion, EvrovanKdNr, MareonName, MareonPasswort, "", UNR, PN, SubUNR, Nummer, Name, IO.File.ReadAllBytes(Pfad), id, rc, txt)
        Return Ok(rc, txt)
    End Function

    Public Sub LoadAttachmentListe(ByVal UNR As String, ByVal PN As String, ByVal SubUNR As String, ByVal invoiceMareonId As String, ByVal AuftragsNr As String)
        Dim r = Dienst().GetAttachmentListe("", MDEVersion, EvrovanKdNr, MareonName, MareonPasswort, "", UNR, PN, SubUNR, invoiceMareonId, AuftragsNr)
        If Not Ok(r.Response) Then Exit Sub
        ' Clears all attachment rows of this computer, not only those of this invoice or order, so
        ' the table only ever holds the list fetched last.
        Leeren("Mareon_AttachmentListe")
        For Each a In If(r.Item, {})
            Dim q = Zeile("Mareon_AttachmentListe")
            q.AddFeldWithValue("invoiceMareonId", UtilString.NZ(invoiceMareonId))
            q.AddFeldWithValue("AuftragsNr", UtilString.NZ(AuftragsNr))
            ' Auswahl starts unchecked for every fetched attachment.
            q.AddFeldWithValue("Auswahl", False)
            q.AddFeldWithValue("Name", UtilString.NZ(a.Name))
            q.AddFeldWithValue("AttachmentID", a.AttachmentID)
            q.AddFeldWithValue("AktuelleVersion", a.AktuelleVersion)
            q.AddFeldWithValue("Erstellt", a.Erstellt)
            q.AddFeldWithValue("LetzteÄnderung", a.LetzteAenderung)
            q.AddFeldWithValue("Gelöscht", a.geloescht)
            q.AddFeldWithValue("IsReadOnly", a.isReadOnly)
            q.Execute()
        Next
    End Sub

    Public Function GetAttachment(ByVal UNR As String, ByVal PN As String, ByVal SubUNR As String, ByVal AttachmentID As Integer, ByVal ZielDirectory As String, ByRef Dateiname As String) As Boolean
        Dim r = Dienst().GetAttachment("", MDEVersion, EvrovanKdNr, MareonName, MareonPasswort, "", UNR, PN, SubUNR, AttachmentID)
        If Not Ok(r.Response) Then Return False
        ' The file is written into ZielDirectory under the name the portal sends, and a file of
        ' that name is overwritten. Dateiname hands that name back to the caller.
        Dateiname = r.Dateiname
        IO.File.WriteAllBytes(IO.Path.Combine(ZielDirectory, Dateiname), r.buf)
        Return True
    End Function

    Public Function LoescheAttachment(ByVal UNR As String, ByVal PN As String, ByVal SubUNR As String, ByVal AttachmentID As Integer) As Boolean
        Dim rc As Integer, txt As String = ""
        Dienst().LoescheAttachment("", MDEVersion, EvrovanKdNr, MareonName, MareonPasswort, "", UNR, PN, SubUNR, AttachmentID, rc, txt)
        Return Ok(rc, txt)
    End Function

    Public Sub LoadFestpreisNamensListe(ByVal UNR As String, ByVal SubUNR As String, ByVal PN As String)
        Dim r = Dienst().GetFestpreisNamensListe("", MDEVersion, EvrovanKdNr, MareonName, MareonPasswort, "", UNR, PN, SubUNR)
        If Not Ok(r.Response) Then Exit Sub
        ' Only this SubUNR's rows are replaced, so LoadAlleFestpreise can fill the table company
        ' by company.
        Leeren("Mareon_FestpreisNamensListe", " AND SubUNR='" & UtilString.NZ(SubUNR).Replace("'", "''") & "'")
        For Each a In If(r.Item, {})
            Dim q = Zeile("Mareon_FestpreisNamensListe")
            q.AddFeldWithValue("UNR", UtilString.NZ(UNR))
            q.AddFeldWithValue("PN", UtilString.NZ(PN))
            q.AddFeldWithValue("SubUNR", UtilString.NZ(SubUNR))
            q.AddFeldWithValue("Festpreisabkommen", UtilString.NZ(a.Festpreisabkommen))
            q.Execute()
        Next
    End Sub

    Public Sub LoadFestpreisListe(ByVal UNR As String, ByVal SubUNR As String, ByVal PN As String, ByVal Festpreisabkommen As String)
        Dim r = Dienst().GetFestpreisListe("", MDEVersion, EvrovanKdNr, MareonName, MareonPasswort, "", UNR, PN, SubUNR, Festpreisabkommen)
        If Not Ok(r.Response) Then Exit Sub
        ' Replaces only the rows of this one agreement of this SubUNR, so the other agreements
        ' already fetched stay.
        Leeren("Mareon_FestpreisListe", " AND SubUNR='" & UtilString.NZ(SubUNR).Replace("'", "''") & "' AND Festpreisabkommen='" & UtilString.NZ(Festpreisabkommen).Replace("'", "''") & "'")
        For Each a In If(r.Item, {})
            Dim q = Zeile("Mareon_FestpreisListe")
            q.AddFeldWithValue("UNR", UtilString.NZ(UNR))
            q.AddFeldWithValue("SubUNR", UtilString.NZ(SubUNR))
            q.AddFeldWithValue("Festpreisabkommen", UtilString.NZ(Festpreisabkommen))
            q.AddFeldWithValue("KeyNummer", UtilString.NZ(a.Key))
            q.AddFeldWithValue("Kurztext", UtilString.NZ(a.KurzText))
            q.AddFeldWithValue("Langtext", UtilString.NZ(a.LangText))
            q.AddFeldWithValue("Preis", a.Preis)
            q.AddFeldWithValue("Einheit", UtilString.NZ(a.Einheit))
            q.AddFeldWithValue("Typ", UtilString.NZ(a.Typ))
            q.AddFeldWithValue("GültigVon", a.GueltigVon)
            q.AddFeldWithValue("GültigBis", a.GueltigBis)
            q.Execute()
        Next
    End Sub

    ''' <summary>Every agreement of every company in the company list, the label shows which one is fetched.</summary>
    Public Sub LoadAlleFestpreise(ByVal Info As Label)
        For Each u As DataRow In SqlConnector.GetData("SELECT UNR, SubUNR, PN FROM Mareon_UnternehmensListe WHERE RechnerID='" & RechnerID() & "'").Rows
            ' A company row with an empty UNR sends its SubUNR as UNR. Example: UNR "" and SubUNR
            ' "123" calls the portal with UNR "123".
            Dim UNR As String = If(UtilString.IsStringLeer(u("UNR")), UtilString.NZ(u("SubUNR")), UtilString.NZ(u("UNR")))
            LoadFestpreisNamensListe(UNR, UtilString.NZ(u("SubUNR")), UtilString.NZ(u("PN")))
            ' Reads the agreement names that the call just above stored for this SubUNR, so that
            ' call must come first.
            For Each f As DataRow In SqlConnector.GetData("SELECT Festpreisabkommen FROM Mareon_FestpreisNamensListe WHERE RechnerID='" & RechnerID() & "' AND SubUNR='" & UtilString.NZ(u("SubUNR")).Replace("'", "''") & "'").Rows
                ' Refresh repaints the label at once, so each agreement's name shows while the
                ' long loop is still running.
                If Info IsNot Nothing Then Info.Text = UtilString.NZ(f(0)) : Info.Refresh()
                LoadFestpreisListe(UNR, UtilString.NZ(u("SubUNR")), UtilString.NZ(u("PN")), UtilString.NZ(f(0)))
            Next
        Next
    End Sub

    Public Function LoadAlleFestpreisAbZuschläge() As Boolean
        ' Cleared once before the loop and before any portal call. A portal error for one company
        ' returns False and leaves only the rows of the companies fetched up to then.
        Leeren("Mareon_FestpreisAbschlagsListe")
        For Each u As DataRow In SqlConnector.GetData("SELECT UNR, SubUNR, PN FROM Mareon_UnternehmensListe WHERE RechnerID='" & RechnerID() & "'").Rows
            Dim UNR As String = If(UtilString.IsStringLeer(u("UNR")), UtilString.NZ(u("SubUNR")), UtilString.NZ(u("UNR")))
            Dim r = Dienst().GetFestpreisAbschlagsListe("", MDEVersion, EvrovanKdNr, MareonName, MareonPasswort, "", UNR, UtilString.NZ(u("PN")), UtilString.NZ(u("SubUNR")))
            If Not Ok(r.Response) Then Return False
            For Each a In If(r.Item, {})
                Dim q = Zeile("Mareon_FestpreisAbschlagsListe")
                q.AddFeldWithValue("UNR", UNR)
                q.AddFeldWithValue("SubUNR", UtilString.NZ(u("SubUNR")))
                q.AddFeldWithValue("FestPreisabkommen", UtilString.NZ(a.Festpreisabkommen))
                q.AddFeldWithValue("Typ", UtilString.NZ(a.Typ))
                q.AddFeldWithValue("Limit", a.Limit)
                q.AddFeldWithValue("Betrag", a.Betrag)
                q.Execute()
            Next
        Next
        Return True
    End Function

End Class
