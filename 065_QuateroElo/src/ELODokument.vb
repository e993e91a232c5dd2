' Builds a keyword mask for one document from one of four sources: a scanned barcode, a debtor or
' creditor object, a transaction number, or an address. Every Set method creates a fresh mask
' object and fills it. Its Kurzbezeichnung is the name field chosen by ELOVorgaben.Register, then
' "." and the customer or supplier number. The finished mask is stored in m_Verschlagwortung,
' replacing the previous one. Query-based methods leave the stored mask untouched when no row is
' found. A BelegDatum of 1 Jan 1900 means "no date given" and makes each method use the record's
' own date. SetAdresse delegates to SetDebitor or SetKreditor. SetDebitorMaskeToBarcode reads
' m_Barcode, so Barcode must be set before it is called.
Imports System.Data
Imports Quatero.Debitoren.Allgemein
Imports Quatero.Kreditoren.Allgemein
Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis.Datentypen

Public Class ELODokument

    Private m_PostboxZeilenNummer As Integer
    ''' <summary>
    ''' Initialised to an empty string so PostboxDateiName never returns Nothing before it is
    ''' assigned.
    ''' </summary>
    Private m_PostboxDateiName As String = ""
    ''' <summary>
    ''' Used by SetDebitorMaskeToBarcode as the KleinteilKopf.Nummer to look up.
    ''' </summary>
    Private m_Barcode As String

    ''' <summary>
    ''' Untyped on purpose: holds an ELOMaskeDebitor, ELOMaskeKreditor or ELOMaskeEvrovanWord,
    ''' depending on which Set method ran last.
    ''' </summary>
    Private m_Verschlagwortung

    ''' <summary>
    ''' Only its Register value is read; it decides which address name field begins Kurzbezeichnung.
    ''' </summary>
    Private m_EloVorgaben As New ELOVorgaben

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Fills a debtor mask from the KleinteilKopf header whose Nummer equals the stored barcode,
    ''' using only the first returned row; no row means no change to m_Verschlagwortung.
    ''' </summary>
    Sub SetDebitorMaskeToBarcode(ByVal register As DebitorRegister, ByVal BelegDatum As Date)

        Dim maske As New ELOMaskeDebitor

        Dim RegisterAblage=m_EloVorgaben.Register


        Dim Data As DataTable

        ' Single quotes in the barcode are doubled so the value stays inside the SQL string
        ' literal; the LEFT JOIN keeps the header row even if no address matches number and group,
        ' leaving SuchName null.
        Data = ELOConnect.SqlConnector.GetData("SELECT k.KundenNummer, k.Name1, k.Name2, a.SuchName, " & _
        "k.B_KundenNummer, k.ErfassungsDatum, k.RechnungNummer, k.GutschriftsNummer  " & _
        " FROM KleinteilKopf As k LEFT JOIN Adressen As a ON k.KundenNummer=a.Nummer AND k.Gruppe=a.Gruppe " & _
        " WHERE k.Nummer='" & Replace(m_Barcode, "'", "''") & "'")

        If Data.Rows.Count > 0 Then

            maske.Register = register

            ' The barcode itself becomes the transaction number of the mask.
            maske.PNr = m_Barcode

            ' 1 Jan 1900 is the "no date" marker; the header's ErfassungsDatum is used instead,
            ' with Date.Today passed as the fallback for a missing value.
            If BelegDatum = #1/1/1900# Then
                maske.Datum = UtilDate.NZ(Data.Rows(0)("ErfassungsDatum"), Date.Today)
            Else
                maske.Datum = BelegDatum
            End If

            maske.KdNr = UtilString.NZ(Data.Rows(0)("KundenNummer"))
            maske.KdRefNr = UtilString.NZ(Data.Rows(0)("B_KundenNummer"))
            maske.RechNr = UtilString.NZ(Data.Rows(0)("RechnungNummer"))
            maske.GsNr = UtilString.NZ(Data.Rows(0)("GutschriftsNummer"))

            ' Kurzbezeichnung starts as Nothing, which string concatenation treats as empty; if
            ' RegisterAblage matches none of the three cases only "." and KdNr remain. Example:
            ' Name1 "Meier KG" and KdNr "10042" give "Meier KG.10042".
            Select Case RegisterAblage
                Case ELO.RegisterAblage.Name1
                    maske.Kurzbezeichnung += UtilString.NZ(Data.Rows(0)("Name1"))
                Case ELO.RegisterAblage.Name2
                    maske.Kurzbezeichnung += UtilString.NZ(Data.Rows(0)("Name2"))
                Case ELO.RegisterAblage.SuchName
                    maske.Kurzbezeichnung += UtilString.NZ(Data.Rows(0)("SuchName"))
            End Select

            maske.Kurzbezeichnung += "." & maske.KdNr

            m_Verschlagwortung = maske


        End If

    End Sub

    ''' <summary>
    ''' Fills a debtor mask directly from an in-memory debtor and its address without a query;
    ''' KdRefNr and GsNr are left unset.
    ''' </summary>
    Sub SetDebitor(ByVal d As Quatero.Debitoren.Allgemein.DebitorBase, ByVal Register As DebitorRegister, ByVal BelegDatum As Date)

        Dim RegisterAblage=m_EloVorgaben.Register

        Dim adr As Quatero.Adressen.Allgemein.Adresse = d.GetAdresse

        Dim maske As New ELOMaskeDebitor

        maske.Register = Register
        maske.PNr = d.VorgNr
        ' Without an explicit document date the debtor's invoice date is used.
        If BelegDatum = #1/1/1900# Then
            maske.Datum = d.RechDatum
        Else
            maske.Datum = BelegDatum
        End If
        maske.KdNr = d.KdNr
        maske.RechNr = d.RechNr

        Select Case RegisterAblage
            Case ELO.RegisterAblage.Name1
                maske.Kurzbezeichnung += UtilString.NZ(adr.Name1)
            Case ELO.RegisterAblage.Name2
                maske.Kurzbezeichnung += UtilString.NZ(adr.Name2)
            Case ELO.RegisterAblage.SuchName
                maske.Kurzbezeichnung += UtilString.NZ(adr.SuchName)
        End Select

        maske.Kurzbezeichnung += "." & maske.KdNr


        m_Verschlagwortung = maske


    End Sub


    ''' <summary>
    ''' Same pattern as SetDebitor for creditors: the supplier number LiefNr goes into KdNr, so the
    ''' short name ends with it, and no PNr is set.
    ''' </summary>
    Sub SetKreditor(ByVal k As Quatero.Kreditoren.Allgemein.KreditorBase, ByVal Register As KreditorRegister, ByVal BelegDatum As Date)


        Dim RegisterAblage=m_EloVorgaben.Register

        Dim adr As Quatero.Adressen.Allgemein.Adresse = k.GetAdresse

        Dim maske As New ELOMaskeKreditor

        maske.Register = Register
        If BelegDatum = #1/1/1900# Then
            maske.Datum = k.RechDatum
        Else
            maske.Datum = BelegDatum
        End If
        maske.KdNr = k.LiefNr
        maske.RechNr = k.RechNr

        Select Case RegisterAblage
            Case ELO.RegisterAblage.Name1
                maske.Kurzbezeichnung += UtilString.NZ(adr.Name1)
            Case ELO.RegisterAblage.Name2
                maske.Kurzbezeichnung += UtilString.NZ(adr.Name2)
            Case ELO.RegisterAblage.SuchName
                maske.Kurzbezeichnung += UtilString.NZ(adr.SuchName)
        End Select

        maske.Kurzbezeichnung += "." & maske.KdNr

        m_Verschlagwortung = maske

    End Sub

    ''' <summary>
    ''' Art "P" takes the Auftrag/Projekte path; any other value, including empty, takes the
    ''' KleinteilKopf path. Both paths fill the mask only when the query returns a row.
    ''' </summary>
    Sub SetVorgang(ByVal Art As String, ByVal VorgNr As String, ByVal Register As DebitorRegister, ByVal BelegDatum As Date)

        Dim RegisterAblage=m_EloVorgaben.Register

        Dim maske As New ELOMaskeDebitor

        If Art = "P" Then

            Dim Data As DataTable

            ' The three LEFT JOINs on credit notes, partial invoices and delivery notes multiply
            ' rows. For example, 2 delivery notes and 3 partial invoices yield 6 rows for one
            ' order. The address is joined with group 1, and the site address falls back to the
            ' customer address.
            Data = ELOConnect.SqlConnector.GetData("SELECT au.AuftragNr, au.Gewerk, " & _
            "p.AdrKunde, isnull(p.AdrBaustelle, p.AdrKunde) As AdrBaustelle, " & _
            " au.RechnungNr, ag.GutschriftNr, p.AnlageDatum, a.Name1, a.Name2, a.SuchName, au.Status, " & _
            "au.AngebotNr, au.Anzeige_AuftragNr, " & _
            " ar.RechnungNr As AbschRechnungNr, al.LieferscheinNr " & _
            " FROM Auftrag As au " & _
            " INNER JOIN Projekte As p ON p.ProjektNr=au.AuftragNr " & _
            " LEFT OUTER JOIN Auftrag_Gutschriften As ag ON ag.Gutschrift_AuftragNr=au.AuftragNr " & _
            " LEFT OUTER JOIN Auftrag_Rechnungen As ar ON ar.Rechnung_AuftragNr=au.AuftragNr " & _
            " LEFT OUTER JOIN Auftrag_Lieferschein As al ON al.Lieferschein_AuftragNr=au.AuftragNr " & _
            " LEFT OUTER JOIN Adressen As a ON (a.Nummer=p.AdrKunde AND a.Gruppe=1) " & _
            " WHERE au.AuftragNr='" & Replace(VorgNr, "'", "''") & "'")


            If Data.Rows.Count > 0 Then

                ' Defaults come from the first row; Status is the stored order status that later
                ' picks Nummer.
                Dim LieferscheinNr As String = UtilString.NZ(Data.Rows(0)("LieferscheinNr"))
                Dim AbschlRechNr As String = UtilString.NZ(Data.Rows(0)("AbschRechnungNr"))
                Dim GutschriftNr As String = UtilString.NZ(Data.Rows(0)("GutschriftNr"))
                Dim Status As Integer = UtilInt.NZ(Data.Rows(0)("Status"))

                ' With several rows the user picks one combination in BarcodeScanBelegAuswahl. On
                ' OK, the chosen numbers replace the defaults. On cancel, the first row's values
                ' and the stored Status stay.
                If Data.Rows.Count > 1 Then
                    Dim auwahlliste As New List(Of BelegAuswahlDokument)
                    Dim auswahl As BelegAuswahlDokument

                    For Each row As DataRow In Data.Rows
                        auswahl = New BelegAuswahlDokument
                        auswahl.ProjektNr = UtilString.NZ(row("AuftragNr"))
                        auswahl.GutschriftNr = UtilString.NZ(row("GutschriftNr"))
                        auswahl.AbschlRechNr = UtilString.NZ(row("AbschRechnungNr"))
                        auswahl.LieferscheinNr = UtilString.NZ(row("LieferscheinNr"))
                        auwahlliste.Add(auswahl)
                    Next

                    Dim formauswahl As New BarcodeScanBelegAuswahl(auwahlliste)
                    If formauswahl.ShowDialog = Windows.Forms.DialogResult.OK Then
                        LieferscheinNr = formauswahl.Auswahl.LieferscheinNr
                        AbschlRechNr = formauswahl.Auswahl.AbschlRechNr
                        GutschriftNr = formauswahl.Auswahl.GutschriftNr

                        ' Status is overridden from the target register so that the Select Case on
                        ' Status below picks the chosen number. For example, Register Rechnungen
                        ' sets AbschlagsRechnung, so Nummer becomes the selected AbschlRechNr.
                        ' Other registers keep the stored Status.
                        Select Case Register
                            Case DebitorRegister.Lieferscheine
                                Status = DebitorbelegePositionStatus.Lieferung
                            Case DebitorRegister.Rechnungen
                                Status = DebitorbelegePositionStatus.AbschlagsRechnung
                            Case DebitorRegister.Gutschriften
                                Status = DebitorbelegePositionStatus.Gutschrift
                        End Select

                    End If

                End If

                maske.Register = Register
                maske.PNr = VorgNr
                ' The project's AnlageDatum stands in for a missing document date, with Date.Today
                ' as fallback.
                If BelegDatum = #1/1/1900# Then
                    maske.Datum = UtilDate.NZ(Data.Rows(0)("AnlageDatum"), Date.Today)
                Else
                    maske.Datum = BelegDatum
                End If
                maske.KdNr = UtilString.NZ(Data.Rows(0)("AdrKunde"))
                ' KdRefNr holds the site address, which the query already replaced by the customer
                ' address when null.
                maske.KdRefNr = UtilString.NZ(Data.Rows(0)("AdrBaustelle"))
                maske.RechNr = UtilString.NZ(Data.Rows(0)("RechnungNr"))
                ' GsNr always comes from the first row; only Nummer reflects a dialog choice.
                maske.GsNr = UtilString.NZ(Data.Rows(0)("GutschriftNr"))

                Select Case RegisterAblage
                    Case ELO.RegisterAblage.Name1
                        maske.Kurzbezeichnung += UtilString.NZ(Data.Rows(0)("Name1"))
                    Case ELO.RegisterAblage.Name2
                        maske.Kurzbezeichnung += UtilString.NZ(Data.Rows(0)("Name2"))
                    Case ELO.RegisterAblage.SuchName
                        maske.Kurzbezeichnung += UtilString.NZ(Data.Rows(0)("SuchName"))
                End Select

                maske.Kurzbezeichnung += "." & maske.KdNr


                ' Status decides which number is filed as Nummer. Offer and order confirmation
                ' both use AngebotNr, order and site management both use Anzeige_AuftragNr. Any
                ' status not listed leaves Nummer unset.
                Select Case Status

                    Case DebitorbelegePositionStatus.Angebot
                        maske.Nummer = UtilString.NZ(Data.Rows(0)("AngebotNr"))

                    Case DebitorbelegePositionStatus.Auftragsbestätigung
                        maske.Nummer = UtilString.NZ(Data.Rows(0)("AngebotNr"))

                    Case DebitorbelegePositionStatus.Auftrag
                        maske.Nummer = UtilString.NZ(Data.Rows(0)("Anzeige_AuftragNr"))

                    Case DebitorbelegePositionStatus.Bauleitung
                        maske.Nummer = UtilString.NZ(Data.Rows(0)("Anzeige_AuftragNr"))

                    Case DebitorbelegePositionStatus.Lieferung
                        maske.Nummer = LieferscheinNr

                    Case DebitorbelegePositionStatus.AbschlagsRechnung
                        maske.Nummer = AbschlRechNr

                    Case DebitorbelegePositionStatus.Rechnung
                        maske.Nummer = UtilString.NZ(Data.Rows(0)("RechnungNr"))

                    Case DebitorbelegePositionStatus.Gutschrift
                        maske.Nummer = GutschriftNr
                End Select

                m_Verschlagwortung = maske

            End If

        Else

            Dim Data As DataTable

            ' Same header lookup as SetDebitorMaskeToBarcode, plus Art and the per-type number
            ' columns needed to choose Nummer.
            Data = ELOConnect.SqlConnector.GetData("SELECT k.KundenNummer, k.Name1, k.Name2, a.SuchName, " & _
            "k.B_KundenNummer, k.ErfassungsDatum, k.RechnungNummer, k.GutschriftsNummer,  " & _
            " k.Art, k.AngebotsNummer, k.AuftragsNummer, k.LieferscheinNummer, k.ArbeitsAuftragsNummer, k.WartungsAuftragsNummer  " & _
            " FROM KleinteilKopf As k LEFT JOIN Adressen As a ON k.KundenNummer=a.Nummer AND k.Gruppe=a.Gruppe " & _
            " WHERE k.Nummer='" & Replace(VorgNr, "'", "''") & "'")

            If Data.Rows.Count > 0 Then

                maske.Register = Register
                maske.PNr = VorgNr
                If BelegDatum = #1/1/1900# Then
                    maske.Datum = UtilDate.NZ(Data.Rows(0)("ErfassungsDatum"), Date.Today)
                Else
                    maske.Datum = BelegDatum
                End If
                maske.KdNr = UtilString.NZ(Data.Rows(0)("KundenNummer"))
                maske.KdRefNr = UtilString.NZ(Data.Rows(0)("B_KundenNummer"))
                maske.RechNr = UtilString.NZ(Data.Rows(0)("RechnungNummer"))
                maske.GsNr = UtilString.NZ(Data.Rows(0)("GutschriftsNummer"))

                Select Case RegisterAblage
                    Case ELO.RegisterAblage.Name1
                        maske.Kurzbezeichnung += UtilString.NZ(Data.Rows(0)("Name1"))
                    Case ELO.RegisterAblage.Name2
                        maske.Kurzbezeichnung += UtilString.NZ(Data.Rows(0)("Name2"))
                    Case ELO.RegisterAblage.SuchName
                        maske.Kurzbezeichnung += UtilString.NZ(Data.Rows(0)("SuchName"))
                End Select

                maske.Kurzbezeichnung += "." & maske.KdNr

                ' The header's Art picks the number column. For example, Art Gutschrift gives
                ' GutschriftsNummer, and several types share RechnungNummer. An Art not listed
                ' leaves Nummer unset.
                Select Case UtilInt.NZ(Data.Rows(0)("Art"))
                    Case KleinteilArt.Angebot
                        maske.Nummer = UtilString.NZ(Data.Rows(0)("AngebotsNummer"))
                    Case KleinteilArt.AngebotonLieferschein
                        maske.Nummer = UtilString.NZ(Data.Rows(0)("RechnungNummer"))
                    Case KleinteilArt.AufLieferscheinMotag
                        maske.Nummer = UtilString.NZ(Data.Rows(0)("LieferscheinNummer"))
                    Case KleinteilArt.AufLieferscheinOhneMotag
                        maske.Nummer = UtilString.NZ(Data.Rows(0)("RechnungNummer"))
                    Case KleinteilArt.Gutschrift
                        maske.Nummer = UtilString.NZ(Data.Rows(0)("GutschriftsNummer"))
                    Case KleinteilArt.Leistungserfassung
                        maske.Nummer = UtilString.NZ(Data.Rows(0)("ArbeitsAuftragsNummer"))
                    Case KleinteilArt.Wartungsauftrag
                        maske.Nummer = UtilString.NZ(Data.Rows(0)("WartungsAuftragsNummer"))
                    Case KleinteilArt.Leistungsrechnung
                        maske.Nummer = UtilString.NZ(Data.Rows(0)("RechnungNummer"))
                    Case KleinteilArt.Regiescheine
                        maske.Nummer = UtilString.NZ(Data.Rows(0)("AuftragsNummer"))

                End Select

                m_Verschlagwortung = maske


            End If


        End If

    End Sub

    ''' <summary>
    ''' Register is a member name that Enum.Parse turns into DebitorRegister or KreditorRegister. A
    ''' name matching no member throws ArgumentException. HauptRegister values other than the three
    ''' handled leave the mask unchanged.
    ''' </summary>
    Sub SetAdresse(ByVal a As Quatero.Adressen.Allgemein.Adresse, ByVal Hauptregister As HauptRegister, ByVal Register As String, ByVal BelegDatum As Date)

        Dim RegisterAblage=m_EloVorgaben.Register

        Select Case Hauptregister
            Case HauptRegister.Debitoren

                ' A new debtor carrying only the address number is passed on, so every other field
                ' SetDebitor reads comes from DebitorBase's defaults.
                Dim d As New DebitorBase
                d.KdNr = a.Nummer
                SetDebitor(d, CType(System.Enum.Parse(GetType(DebitorRegister), Register), DebitorRegister), BelegDatum)

            Case HauptRegister.Kreditoren

                Dim k As New KreditorBase
                k.LiefNr = a.Nummer
                SetKreditor(k, CType(System.Enum.Parse(GetType(KreditorRegister), Register), KreditorRegister), BelegDatum)

            Case HauptRegister.Schriftverkehr

                ' Correspondence gets its own mask type. BelegDatum is used as given, without the
                ' 1900 fallback, and the Register argument is ignored.
                Dim maske As New ELOMaskeEvrovanWord

                maske.Datum = BelegDatum
                maske.KdNr = a.Nummer
                Select Case RegisterAblage
                    Case ELO.RegisterAblage.Name1
                        maske.Kurzbezeichnung += UtilString.NZ(a.Name1)
                    Case ELO.RegisterAblage.Name2
                        maske.Kurzbezeichnung += UtilString.NZ(a.Name2)
                    Case ELO.RegisterAblage.SuchName
                        maske.Kurzbezeichnung += UtilString.NZ(a.SuchName)
                End Select

                maske.Kurzbezeichnung += "." & maske.KdNr

                m_Verschlagwortung = maske

        End Select


    End Sub


    Property PostboxZeilenNummer() As Integer
        Get
            Return m_PostboxZeilenNummer
        End Get
        Set(ByVal value As Integer)
            m_PostboxZeilenNummer = value
        End Set
    End Property

    Property PostboxDateiName() As String
        Get
            Return m_PostboxDateiName
        End Get
        Set(ByVal value As String)
            m_PostboxDateiName = value
        End Set
    End Property

    ''' <summary>
    ''' Must be set before SetDebitorMaskeToBarcode, which reads it for its query.
    ''' </summary>
    Property Barcode() As String
        Get
            Return m_Barcode
        End Get
        Set(ByVal value As String)
            m_Barcode = value
        End Set
    End Property

    ''' <summary>
    ''' Untyped: callers must check which mask class it holds, and it is Nothing until a Set method
    ''' has stored a mask.
    ''' </summary>
    Property Verschlagwortung()
        Get
            Return m_Verschlagwortung
        End Get
        Set(ByVal value)
            m_Verschlagwortung = value
        End Set
    End Property

End Class
