' Part of clsProjektauftrag that prints and manages an order's single sub-processes and exposes
' order fields to bindings. ABAusgabeBezAufbauen appends one payment or invoice row to a
' caller-owned DataTable and exports the whole table through a CFG-driven DataSetExport. Delivery
' notes and credit notes are each created in the same order: typed row added, model wrapped,
' optional Sachbearbeiter set, list extended, adapter updated, default print texts entered,
' overridable hook called, event raised. Deletion removes the row, renumbers LfdNr and updates the
' database. Most properties read AuftragDaten, the first row of objAuftragDT, or key/value rows
' handled by GetSonstDatenRow and SetSonstDaten. Option Compare Text makes string = and <>
' case-insensitive throughout, including currency and number matches.
Option Compare Text

Imports Quatero.Basis
Imports Quatero.Basis.evrovanProjektauftrag
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Datentypen
Imports Quatero.ProjektRegieauftrag.Basis

Partial Public Class clsProjektauftrag
    Inherits Quatero.ProjektRegieauftrag.Basis.clsBaseDatenhandling

#Region "Druckausgabe einzlne Vorgänge"

    ''' <summary>
    ''' Builds one detail row and returns whatever DoExport yields for the full table. objDTDetails
    ''' is ByRef, so a caller that passes the same table across calls accumulates rows, and each
    ''' call exports all rows collected so far. Invoice amounts are scaled into the print currency,
    ''' while payment amounts are stored as passed.
    ''' </summary>
    Private Function ABAusgabeBezAufbauen(ByVal AuftragDruckwährung As String, ByVal LfdNr As Integer, ByVal BruttoRechBetrag As Double, ByVal MwstBetrag As Double, _
        ByVal NettoRechBetrag As Double, ByVal MwStSatz As Double, ByVal ZahlDatum As Date, ByVal BruttoZahlbetrag As Double, ByVal MWSTZahlBetrag As Double, ByVal NettoZahlbetrag As Double, _
        ByVal SkontoZahlBetrag As Double, ByVal SkontoSatz As Double, ByVal Minderungsbetrag As Double, ByVal Hauswährung As String, ByVal Druckwährung As String, _
        ByVal RechnungsDatum As Date, ByVal RechnungsNummer As String, ByVal SicherheitProzent As Double, ByVal SicherheitBetrag As Double, _
        ByVal ABVorMWSTAbziehen As Boolean, ByVal BruttoRechBetrag_DW As Double, ByVal FürErweiterteABRechAusgabe As Boolean, _
        ByVal AktVorgangStatus As Integer, ByVal DebitorGefunden As Boolean, ByRef objDTDetails As DataTable, ByVal UseCFGExport As DataSetExport) As String
        ' Holds a conversion factor, not an amount: the ratio of the print-currency gross to the
        ' house-currency gross.
        Dim Hauswährungsbetrag As Double

        Dim objDruckFormate As New clsDruckFormate("Auftrag", Me.DrucktexteLKZ)

        ' Example: BruttoRechBetrag 1000 and BruttoRechBetrag_DW 1100 give a factor of 1.1, so a
        ' net amount of 840.34 prints as 924.37. The zero check prevents a division by zero. When
        ' the currencies match, ignoring case, the factor stays 1.
        If Hauswährung <> Druckwährung AndAlso BruttoRechBetrag <> 0 Then
            Hauswährungsbetrag = BruttoRechBetrag_DW / BruttoRechBetrag
        Else
            Hauswährungsbetrag = 1
        End If
        'Ab-Rechnungs-Positionen 
        ' dazu ist HWBetrag erforderlich
        If objDTDetails Is Nothing OrElse objDTDetails.Columns.Count = 0 Then
            objDTDetails = New DataTable
            objDTDetails.Columns.Add("VorgangStatus", GetType(Integer))
            objDTDetails.Columns.Add("DebitorGefunden", GetType(Integer))
            objDTDetails.Columns.Add("LfdNummer", GetType(String))
            objDTDetails.Columns.Add("BruttoRechBetrag", GetType(Double))
            objDTDetails.Columns.Add("NettoRechBetrag", GetType(Double))
            objDTDetails.Columns.Add("MWSTBetrag", GetType(Double))
            objDTDetails.Columns.Add("MWSTSatz", GetType(Double))
            objDTDetails.Columns.Add("MWSTSatz%", GetType(String))

            objDTDetails.Columns.Add("Zahldatum", GetType(String))
            objDTDetails.Columns.Add("ZahlBetrag", GetType(Double))
            objDTDetails.Columns.Add("BruttoZahlbetrag", GetType(Double))
            objDTDetails.Columns.Add("NettoZahlbetrag", GetType(Double))
            objDTDetails.Columns.Add("MWSTZahlBetrag", GetType(Double))
            objDTDetails.Columns.Add("SkontoZahlBetrag", GetType(Double))
            objDTDetails.Columns.Add("SkontoSatz", GetType(Double))
            objDTDetails.Columns.Add("SkontoSatz%", GetType(String))
            objDTDetails.Columns.Add("Minderungbetrag", GetType(Double))

            objDTDetails.Columns.Add("AuftragDruckwährung", GetType(String))
            objDTDetails.Columns.Add("Druckwährung", GetType(String))
            objDTDetails.Columns.Add("Hauswährung", GetType(String))
            objDTDetails.Columns.Add("RechnungDatum", GetType(String))
            objDTDetails.Columns.Add("RechnungNummer", GetType(String))
            objDTDetails.Columns.Add("SicherheitProzent", GetType(Double))
            objDTDetails.Columns.Add("SicherheitBetrag", GetType(Double))
            objDTDetails.Columns.Add("ABvorMWST", GetType(Int16))
        End If

        Dim neueRow As DataRow
        neueRow = objDTDetails.NewRow
        neueRow("VorgangStatus") = AktVorgangStatus
        ' CInt(True) is -1 in VB, so this column holds -1 or 0, not 1 or 0.
        neueRow("DebitorGefunden") = CInt(DebitorGefunden)
        neueRow("LfdNummer") = LfdNr
        neueRow("BruttoRechBetrag") = UtilDouble.SetNachkomma(Hauswährungsbetrag * BruttoRechBetrag, 2)
        neueRow("NettoRechBetrag") = UtilDouble.SetNachkomma(Hauswährungsbetrag * NettoRechBetrag, 2)
        ' The VAT is derived from the two rounded values, so gross = net + VAT holds exactly on
        ' the printout.
        neueRow("MWSTBetrag") = neueRow("BruttoRechBetrag") - neueRow("NettoRechBetrag")
        neueRow("MWSTSatz") = MwStSatz
        neueRow("MWSTSatz%") = objDruckFormate.FormatMWSTSatz(MwStSatz)

        ' #12/31/1899# is the marker for "no date" and prints as an empty string. Other dates
        ' print as dd.MM.yyyy.
        If ZahlDatum = #12/31/1899# Then
            neueRow("Zahldatum") = ""
        Else
            neueRow("Zahldatum") = Format(ZahlDatum, "dd.MM.yyyy")
        End If
        ' The paid amount includes the discount taken. For example, 1178.10 paid plus 11.90
        ' discount shows as 1190.00.
        neueRow("ZahlBetrag") = BruttoZahlbetrag + SkontoZahlBetrag
        neueRow("BruttoZahlbetrag") = BruttoZahlbetrag + SkontoZahlBetrag
        ' MwStSatz is used as a fraction here. The discount's net share is added: 11.90 / (1 +
        ' 0.19) = 10.00 on top of NettoZahlbetrag, and the VAT of the payment is the gross with
        ' discount minus that rounded net.
        neueRow("NettoZahlbetrag") = UtilDouble.SetNachkomma(NettoZahlbetrag + SkontoZahlBetrag / (1 + MwStSatz), 2)
        neueRow("MWSTZahlBetrag") = (BruttoZahlbetrag + SkontoZahlBetrag) - neueRow("NettoZahlBetrag")
        neueRow("SkontoZahlbetrag") = SkontoZahlBetrag
        neueRow("SkontoSatz") = SkontoSatz
        neueRow("SkontoSatz%") = objDruckFormate.FormatMWSTSatz(SkontoSatz)
        'Beim Druck immer eintragen. Dann kann der Designer entscheiden ob Zwischensumme zu drucken ist oder nicht
        If GlobaleVorgaben.ABRech_AuchAbzugMinderung() Then
            neueRow("Minderungbetrag") = Minderungsbetrag
        Else
            neueRow("Minderungbetrag") = 0
        End If

        neueRow("AuftragDruckwährung") = AuftragDruckwährung
        neueRow("Druckwährung") = Druckwährung
        neueRow("Hauswährung") = Hauswährung
        If RechnungsDatum = #12/31/1899# Then
            neueRow("RechnungDatum") = ""
        Else
            neueRow("RechnungDatum") = Format(RechnungsDatum, "dd.MM.yyyy")
        End If

        neueRow("RechnungNummer") = RechnungsNummer

        neueRow("SicherheitProzent") = SicherheitProzent
        neueRow("SicherheitBetrag") = SicherheitBetrag
        ' ABvorMWST stores 1 or 0, unlike DebitorGefunden, which stores -1 or 0.
        neueRow("ABvorMWST") = IIf(ABVorMWSTAbziehen, 1, 0)

        objDTDetails.Rows.Add(neueRow)

        Dim Datei As String
        Dim objDruckCFG As DataSetExport
        Dim strDruckkopieDefaultdrucker As String
        ' Without a supplied exporter, the config name is derived. It starts as AB_Text, or
        ' AB_Text_Kurz for the extended output, and gets a _KD suffix when that file exists in
        ' DatenPfad\CFG. For example, extended output plus an existing AB_Text_Kurz_KD.CFG selects
        ' that file.
        If UseCFGExport Is Nothing Then
            Datei = "AB_Text" & IIf(FürErweiterteABRechAusgabe, "_Kurz", "")
            If IO.File.Exists(App.ProgPfad.DatenPfad & "CFG\" & Datei & "_KD.CFG") Then Datei = Datei & "_KD"
            objDruckCFG = New DataSetExport(Datei & ".CFG", False)
            strDruckkopieDefaultdrucker = objDruckCFG.DoExport(objDTDetails)
        Else
            strDruckkopieDefaultdrucker = UseCFGExport.DoExport(objDTDetails)
        End If

        Return strDruckkopieDefaultdrucker
    End Function

#End Region

    ''' <summary>
    ''' Soll bei Auftrag gelöscht ein Deabitorenabgleich angeboten werden (Provider implementieren das)
    ''' Default False
    ''' </summary>
    Public Overridable Function MitDebitorenAbgleichFrage() As Boolean
        ' Derived classes override this to answer True. The base answers False.
        Return False
    End Function

    ''' <summary>
    ''' Hook for derived classes. It runs after the delivery note row is saved and its default print
    ''' texts are entered, and before DetailVorgangAngelegt is raised.
    ''' </summary>
    Public Overridable Sub AfterLieferscheinAnlegen(LieferscheinNr As String)

    End Sub
    ''' <summary>
    ''' Adds a delivery note to objDTLieferscheine and ListeLieferscheine, persists it at once and
    ''' always returns True. Exceptions from the adapter or the helpers propagate to the caller.
    ''' </summary>
    Public Function LieferscheinAnlegen(ByVal LieferscheinNr As String) As Boolean

        Dim dta As New tblAuftrag_LieferscheinTableAdapters.Auftrag_LieferscheinTableAdapter
        Dim newRow As clsLieferscheinModel = CreateLieferscheinModel( _
            objDTLieferscheine.AddAuftrag_LieferscheinRow(AuftragNr, Date.Today, "", LieferscheinNr, 0, Wechselkurs, WechselkursPJWaehrung))
        ' A Sachbearbeiter is set only when per-status clerks are enabled: either the logged-in
        ' user or the configured fixed name.
        If Me.ProjektRegieVorgaben.AUFTR_SachbearbProStatus Then
            If Me.ProjektRegieVorgaben.AUFTR_ProgBenutzerAlsSachbearbeiter Then
                newRow.Sachbearbeiter = ZugriffRecht.GetCurrentUserName()
            Else
                newRow.Sachbearbeiter = Me.ProjektRegieVorgaben.AUFTR_Sachbearbeiter
            End If
        End If
        ListeLieferscheine.Add(newRow)
        ' The update runs before the print texts, hook and event, so handlers see a delivery note
        ' that is already stored.
        dta.Update(objDTLieferscheine)

        evrovanProjektauftrag.AuftragDefaultDrucktexteEintragen(AuftragNr, TypAuftragStatus.StatusLieferschein, LieferscheinNr)
        AfterLieferscheinAnlegen(LieferscheinNr)
        RaiseEvent DetailVorgangAngelegt(TypAuftragStatus.StatusLieferschein, LieferscheinNr)
        Return True
    End Function

    ''' <summary>
    ''' Removes the first delivery note whose number matches, ignoring case. It renumbers the rest
    ''' and writes deletions and new numbers in one adapter update. If nothing matches, the
    ''' renumbering, update and event still happen.
    ''' </summary>
    Public Sub LieferscheinLöschen(ByVal LieferscheinNr As String)
        Dim dta As New tblAuftrag_LieferscheinTableAdapters.Auftrag_LieferscheinTableAdapter
        For Each vorgang As clsLieferscheinModel In ListeLieferscheine
            If vorgang.Row.LieferscheinNr = LieferscheinNr Then
                ' Delete marks the row as deleted so the adapter issues a DELETE. Exit For is
                ' required because removing from the list invalidates the running enumerator.
                vorgang.Row.Delete()
                ListeLieferscheine.Remove(vorgang)
                Exit For
            End If
        Next
        ' LfdNr is rewritten as 1..n in list order. Example: deleting the second of three notes
        ' leaves numbers 1 and 2.
        Dim i As Integer = 1
        For Each vorgang As clsLieferscheinModel In ListeLieferscheine
            vorgang.Row.LfdNr = i
            i += 1
        Next
        dta.Update(objDTLieferscheine)
        RaiseEvent DetailVorgangGelöscht(TypAuftragStatus.StatusLieferschein, LieferscheinNr)
    End Sub

    ''' <summary>
    ''' Same removal and renumbering as for delivery notes, applied to ListeGutschriften and
    ''' objDTGutschriften.
    ''' </summary>
    Public Sub GutschriftLöschen(ByVal GutschriftNr As String)
        Dim dta As New tblAuftrag_GutschriftenTableAdapters.Auftrag_GutschriftenTableAdapter
        For Each vorgang As clsGutschriftModel In ListeGutschriften
            If vorgang.Row.GutschriftNr = GutschriftNr Then
                vorgang.Row.Delete()
                ListeGutschriften.Remove(vorgang)
                Exit For
            End If
        Next
        Dim i As Integer = 1
        For Each vorgang As clsGutschriftModel In ListeGutschriften
            vorgang.Row.LfdNr = i
            i += 1
        Next
        dta.Update(objDTGutschriften)
        RaiseEvent DetailVorgangGelöscht(TypAuftragStatus.StatusGutschrift, GutschriftNr)
    End Sub

    ''' <summary>
    ''' Hook for derived classes. It is called after the credit note is stored and its print texts
    ''' are entered, and before the event.
    ''' </summary>
    Public Overridable Sub AfterGutschriftenAnlegen(GutschriftNr As String)

    End Sub

    ''' <summary>
    ''' Creates a credit note in the same order as LieferscheinAnlegen and always returns True.
    ''' </summary>
    Public Function GutschriftAnlegen(ByVal GutschriftNr As String) As Boolean

        Dim dta As New tblAuftrag_GutschriftenTableAdapters.Auftrag_GutschriftenTableAdapter
        ' UST is passed divided by 100, so a rate of 19 is stored as 0.19 next to MWST.
        Dim newRow As clsGutschriftModel = CreateGutschriftModel( _
            objDTGutschriften.AddAuftrag_GutschriftenRow(AuftragNr, Date.Today, "", 0, 0, Hauswaehrung, _
            Druckwaehrung, GutschriftNr, False, Wechselkurs, WechselkursPJWaehrung, 0, 0, 0, UST / 100, MWST))
        If Me.ProjektRegieVorgaben.AUFTR_SachbearbProStatus Then
            If Me.ProjektRegieVorgaben.AUFTR_ProgBenutzerAlsSachbearbeiter Then
                newRow.Sachbearbeiter = ZugriffRecht.GetCurrentUserName()
            Else
                newRow.Sachbearbeiter = Me.ProjektRegieVorgaben.AUFTR_Sachbearbeiter
            End If
        End If
        ListeGutschriften.Add(newRow)
        dta.Update(objDTGutschriften)

        evrovanProjektauftrag.AuftragDefaultDrucktexteEintragen(AuftragNr, TypAuftragStatus.StatusGutschrift, GutschriftNr)
        AfterGutschriftenAnlegen(GutschriftNr)

        RaiseEvent DetailVorgangAngelegt(TypAuftragStatus.StatusGutschrift, GutschriftNr)
        Return True
    End Function

    ''' <summary>
    ''' Each read creates a new table and loads every account from the database. Nothing is cached,
    ''' so repeated reads query again.
    ''' </summary>
    Public ReadOnly Property ListeKonten() As tblKonto.KontoDataTable
        Get
            Dim objDT As New tblKonto.KontoDataTable
            Dim objDTA As New tblKontoTableAdapters.KontoTableAdapter

            objDTA.Fill(objDT)
            Return objDT
        End Get
    End Property

    ''' <summary>
    ''' Loaded fresh on every read, like ListeKonten.
    ''' </summary>
    Public ReadOnly Property ListeKostenstellen() As tblKostenstellen.KostenstellenDataTable
        Get
            Dim objDT As New tblKostenstellen.KostenstellenDataTable
            Dim objDTA As New tblKostenstellenTableAdapters.KostenstellenTableAdapter

            objDTA.Fill(objDT)
            Return objDT
        End Get
    End Property

    ''' <summary>
    ''' Yields "Nummer Suchname, PLZ Ort". Any exception, for example from an unset Adresse1, gives
    ''' an empty string.
    ''' </summary>
    Public ReadOnly Property Kurzinformation As String
        Get
            Try
                Return Adresse1.Nummer & " " & Adresse1.Suchname & ", " & Adresse1.PLZ & " " & Adresse1.Ort
            Catch ex As Exception
                Return ""
            End Try
        End Get
    End Property

    Public Property DruckFormVorlage() As Integer
        Get
            Return AuftragDaten.DruckFormVorlage
        End Get
        Set(ByVal Value As Integer)
            AuftragDaten.DruckFormVorlage = Value
        End Set
    End Property

    ''' <summary>
    ''' Reads the print date of the offer, passing an empty key and lfdNr 1.
    ''' </summary>
    Public ReadOnly Property Druckdatum_Angebot As DateTime
        Get
            Dim lfdNr As Integer = 1
            Return evrovanProjektauftrag.GetDruckDatum(Connection, AuftragNr, TypAuftragStatus.StatusAngebot, "", lfdNr)
        End Get
    End Property

    ''' <summary>
    ''' The old number is read before it is overwritten, so SonstKeyChanged receives the old and new
    ''' values. The setter also flags the project list for reload and notifies AnzeigeSonstKey.
    ''' </summary>
    Public Overridable Property RechnungNr() As String
        Get
            Return AuftragDaten.RechnungNr
        End Get
        Set(ByVal Value As String)
            Dim oldRechnungNr As String = RechnungNr
            AuftragDaten.RechnungNr = Value
            blnProjektAuswahllisteReload = True
            RaiseEvent_SonstKeyChanged(TypAuftragStatus.StatusSchlußRechnung, oldRechnungNr, Value)
            PropertyChanged("RechnungNr")
            PropertyChanged("AnzeigeSonstKey")
        End Set
    End Property

    ''' <summary>
    ''' Derived from the print date of the final invoice under the current RechnungNr. The setter is
    ''' empty, so assignments have no effect.
    ''' </summary>
    Public Property RechnungsDatum As Date
        Get
            Return GetDruckdatum(TypAuftragStatus.StatusSchlußRechnung, RechnungNr, False)
        End Get
        Set(value As Date)

        End Set
    End Property

    ''' <summary>
    ''' Stored as a key/value row under StatusNichtFestgelegt with an empty key. A missing row reads
    ''' as "".
    ''' </summary>
    Public Property ReferenznummerKunde As String
        Get
            Dim dtr As tblAuftrag_SonstDaten.Auftrag_SonstDatenRow
            dtr = GetSonstDatenRow(TypAuftragStatus.StatusNichtFestgelegt, "", evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.ReferenznummerKunde)
            If dtr IsNot Nothing Then Return dtr.Wert
            Return ""
        End Get
        Set(ByVal Value As String)
            SetSonstDaten(TypAuftragStatus.StatusNichtFestgelegt, "", evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.ReferenznummerKunde, Value)
            PropertyChanged("ReferenznummerKunde")
        End Set
    End Property

    Public Overridable Property SachbearbeiterKunde As String
        Get
            Dim dtr As tblAuftrag_SonstDaten.Auftrag_SonstDatenRow
            dtr = GetSonstDatenRow(TypAuftragStatus.StatusNichtFestgelegt, "", evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.SachbearbeiterKunde)
            If dtr IsNot Nothing Then Return dtr.Wert
            Return ""
        End Get
        Set(ByVal Value As String)
            SetSonstDaten(TypAuftragStatus.StatusNichtFestgelegt, "", evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.SachbearbeiterKunde, Value)
            PropertyChanged("SachbearbeiterKunde")
        End Set
    End Property

    ''' <summary>
    ''' Written in the sortable "s" format, for example 2024-03-15T00:00:00, so reading back does
    ''' not depend on culture. An empty, missing or unparsable value reads as Nothing, and clearing
    ''' writes "".
    ''' </summary>
    Public Property BestelldatumKunde As Date?
        Get
            Dim dtr As tblAuftrag_SonstDaten.Auftrag_SonstDatenRow
            dtr = GetSonstDatenRow(TypAuftragStatus.StatusNichtFestgelegt, "", evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.BestelldatumKunde)
            If dtr IsNot Nothing AndAlso dtr.Wert <> "" Then
                Dim DatTmp As Date
                If Date.TryParse(dtr.Wert, DatTmp) Then Return DatTmp
            End If
            Return Nothing
        End Get
        Set(ByVal Value As Date?)
            If Not Value.HasValue Then
                SetSonstDaten(TypAuftragStatus.StatusNichtFestgelegt, "", evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.BestelldatumKunde, "")
            Else
                SetSonstDaten(TypAuftragStatus.StatusNichtFestgelegt, "", evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.BestelldatumKunde, Value.Value.ToString("s"))
            End If
            PropertyChanged("BestelldatumKunde")
        End Set
    End Property

    ''' <summary>
    ''' Plain auto-properties, held only in memory and not read or written by this code.
    ''' </summary>
    Public Property VerrechnetMitAuftrag As String
    Public Property VerrechnetMitAuftragNr As String
    Public Property VerrechnetMitRechnungNr As String
    Public Property VerrechnetMitDebitorInfo As String

    ''' <summary>
    ''' Queries the debitor store only when an invoice number exists. An empty number gives False
    ''' without a lookup.
    ''' </summary>
    Public Function SchlußrechnungInDebiGebucht() As Boolean
        If RechnungNr <> "" Then
            Return Debitoren.Allgemein.DebitorBase.ExistsInDb(RechnungNr)
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Both the printed flag and a real print date are required. The 12/31/1899 marker counts as
    ''' not printed.
    ''' </summary>
    Public ReadOnly Property SchlußrechnungGedruckt() As Boolean
        Get
            Return AuftragDaten.RechnungGedruckt AndAlso RechnungsDatum > #12/31/1899#
        End Get
    End Property


    ''' <summary>
    ''' Always reports today's date. The setter ignores the value.
    ''' </summary>
    Public Property Lieferdatum As Date
        Get
            Return Date.Today
        End Get
        Set(value As Date)

        End Set
    End Property
    ''' <summary>
    ''' Stored as text under StatusAbschlagRechnung. CStr and CDate use the current culture, so the
    ''' stored string round-trips only under the same culture. Dates not later than 1.1.2000 read as
    ''' Nothing, so 15.03.1999 counts as unset.
    ''' </summary>
    Public Property Leistungsdatum As Date?
        Get
            Dim LeistungsdatumRead As String = WeitereAuftragdaten(TypAuftragStatus.StatusAbschlagRechnung, "")
            If IsDate(LeistungsdatumRead) AndAlso CDate(LeistungsdatumRead) > DateSerial(2000, 1, 1) Then
                Return CType(LeistungsdatumRead, Date)
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal Value As Date?)
            If Not Value.HasValue Then
                WeitereAuftragdaten(TypAuftragStatus.StatusAbschlagRechnung, "") = ""
            Else
                WeitereAuftragdaten(TypAuftragStatus.StatusAbschlagRechnung, "") = CStr(Value.Value)
            End If
            PropertyChanged("Leistungsdatum")
        End Set
    End Property
    ''' <summary>
    ''' Same rules as Leistungsdatum, kept in the separate BisLeistungsdatum slot.
    ''' </summary>
    Public Property BisLeistungsdatum As Date?
        Get
            Dim LeistungsdatumRead As String = WeitereAuftragdaten.BisLeistungsdatum(TypAuftragStatus.StatusAbschlagRechnung, "")
            If IsDate(LeistungsdatumRead) AndAlso CDate(LeistungsdatumRead) > DateSerial(2000, 1, 1) Then
                Return CType(LeistungsdatumRead, Date)
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal Value As Date?)
            If Not Value.HasValue Then
                WeitereAuftragdaten.BisLeistungsdatum(TypAuftragStatus.StatusAbschlagRechnung, "") = ""
            Else
                WeitereAuftragdaten.BisLeistungsdatum(TypAuftragStatus.StatusAbschlagRechnung, "") = CStr(Value.Value)
            End If
            PropertyChanged("BisLeistungsdatum")
        End Set
    End Property
    ''' <summary>
    ''' A Nothing date makes its comparison Nothing, which ends up as False. Because the getters
    ''' return only dates after 2000, this is True exactly when either date is set.
    ''' </summary>
    Public ReadOnly Property LeistungszeitraumDefiniert() As Boolean
        Get
            Return Leistungsdatum > #12/31/1899# OrElse BisLeistungsdatum > #12/31/1899#
        End Get
    End Property

    Public Property Beschreibung_Leistungszeitraum() As String
        Get
            ' The found row is cached in objRowBeschreibung_Leistungszeitraum. The lookup repeats
            ' only while no row exists.
            If objRowBeschreibung_Leistungszeitraum Is Nothing Then objRowBeschreibung_Leistungszeitraum = _
                        GetSonstDatenRow(TypAuftragStatus.StatusAbschlagRechnung, "", evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.BeschreibungLeistungszeitraum)
            If objRowBeschreibung_Leistungszeitraum Is Nothing Then
                Return ""
            Else
                Return objRowBeschreibung_Leistungszeitraum.Wert
            End If
        End Get
        Set(ByVal Value As String)
            SetSonstDaten(TypAuftragStatus.StatusAbschlagRechnung, "", evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.BeschreibungLeistungszeitraum, Value)
            PropertyChanged("Beschreibung_Leistungszeitraum")
        End Set
    End Property
    Public Property AngebotNr() As String
        Get
            Return AuftragDaten.AngebotNr
        End Get
        Set(ByVal Value As String)
            AuftragDaten.AngebotNr = Value
            PropertyChanged("AngebotNr")
        End Set
    End Property

    ''' <summary>
    ''' Replacing this table also changes the row that AuftragDaten and every property built on it
    ''' return.
    ''' </summary>
    Public Property GetDataset() As tblAuftrag.AuftragDataTable
        Get
            Return objAuftragDT
        End Get
        Set(ByVal Value As tblAuftrag.AuftragDataTable)
            objAuftragDT = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns Nothing when the table is missing or empty. DruckFormVorlage, RechnungNr and
    ''' AngebotNr dereference it, so they need a loaded order.
    ''' </summary>
    Public ReadOnly Property AuftragDaten() As tblAuftrag.AuftragRow
        Get
            Return If(objAuftragDT IsNot Nothing AndAlso objAuftragDT.Rows.Count > 0, TryCast(objAuftragDT.Rows(0), tblAuftrag.AuftragRow), Nothing)
        End Get
    End Property

    ''' <summary>
    ''' objProjekteDT is not checked for Nothing here, only for rows.
    ''' </summary>
    Public ReadOnly Property ProjektDaten() As tblProjekte.ProjekteRow
        Get
            If objProjekteDT.Rows.Count > 0 Then
                Return CType(objProjekteDT.Rows(0), tblProjekte.ProjekteRow)
            Else
                Return Nothing
            End If
        End Get
    End Property

    ''' <summary>
    ''' Returns the children of the first position, which serves as the root. An empty collection
    ''' gives Nothing.
    ''' </summary>
    Public ReadOnly Property AktPositionenChildren() As ObjectModel.ObservableCollection(Of clsBaseAuftragPosition)
        Get
            If AktPositionen.Count > 0 Then
                Return AktPositionen.Item(0).Children
            Else
                Return Nothing
            End If
        End Get
    End Property

    Public Overridable Property AktPositionen() As clsPositionCollection
        Get
            Return objAktPositionen
        End Get
        Set(ByVal Value As clsPositionCollection)
            ' The outgoing collection is saved to the database before it is replaced, so pending
            ' position edits are written first. The notifications and AktPositionenChanged follow.
            If objAktPositionen IsNot Nothing Then objAktPositionen.SaveDataTableToDB()
            objAktPositionen = Value
            PropertyChanged("AktPositionen", False)
            PropertyChanged("AktPositionenChildren", False)
            RaiseEvent AktPositionenChanged()
        End Set
    End Property

End Class
