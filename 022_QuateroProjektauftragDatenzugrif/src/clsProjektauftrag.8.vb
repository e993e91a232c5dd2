' Exposes an order's print-control settings as properties that read and write fields of
' AuftragDaten and raise PropertyChanged after each write. Some settings live outside AuftragDaten
' in a separate store of extra order data, keyed by AuftragNr and AuftragStatus, where a saved "1"
' means on and a missing entry means off. Several input properties pack flags into bit masks and
' keep cached copies in fields, using -1 as a not-yet-loaded marker.
' SummenDruckVariablenDefinieren gives the print engine totals for partial invoices, credit notes
' and Regie invoices, or zero placeholders in design mode. Option Compare Text makes the <> string
' comparisons below ignore letter case.
Option Compare Text
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis
Imports Quatero.Basis.Interfaces
Imports Quatero.Basis.Vorgaben
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Regieauftrag.Datenzugriff
Imports Quatero.Artikel.Daten
Imports Quatero.Kostenueberwachung.Datenzugriff
Imports Quatero.Projektauftrag.Datenzugriff.tblAuftrag_PositionenTableAdapters
Imports Quatero.Terminplaner.Allgemein
Imports Quatero.Basis.Datenbank.Tools
Imports quatero.Druckengine.Interfaces
Imports Quatero.Debitoren.Allgemein
Imports Quatero.GOBD.Interfaces
Imports Quatero.Projektauftrag.Datenzugriff.tblAuftrag_RechnungenTableAdapters
Imports Quatero.Basis.Registry

Partial Public Class clsProjektauftrag
	Inherits Quatero.ProjektRegieauftrag.Basis.clsBaseDatenhandling
	Implements IProjektRegieVorgang, quatero.Druckengine.Interfaces.IZUGFeRDErzeugung, IZUGFeRD_DateianhangVerarbeitung

#Region "Properties für Grundeigenschaften"
	''' <summary>
	''' aktuelle DB-Verbindung
	''' </summary>
	''' <value>SQlConnection für die Dateverbindung</value>
	Public Property Connection() As sqlclient.SqlConnection
		Get
			' Only returns the stored field; the setter is what also updates the settings.
			Connection = objConnection
		End Get
		Set(ByVal Value As sqlclient.SqlConnection)
			' The connection is stored before anything else, so it stays assigned even if updating
			' the setting fails below.
			objConnection = Value
			' When the connection is set, DBConnect is refreshed from
			' SqlConnect.GetConnectionString, not read from Value; setting Nothing clears the
			' field and leaves DBConnect unchanged.
			If Not Value Is Nothing Then
				With My.Settings
					Try
						.DBConnect = SqlConnect.GetConnectionString
					Catch loException As Exception
						' A failure is only shown in a message box; the setter still finishes
						' normally and the caller is not told.
						MsgBox("Fehler bei DBConnect setzen: " & loException.Message)
					End Try
				End With
			End If
		End Set
	End Property
	''' <summary>
	''' The order number is the key used by every lookup and save of extra order data in this part
	''' of the class.
	''' </summary>
	Public Property [AuftragNr]() As String Implements IProjektRegieVorgang.[AuftragNr]
		Get
			[AuftragNr] = strAuftragNr
		End Get
		Set(value As String)
			' "Kostenueberwachung" is notified before the new number is stored, and only on a real
			' change; under Option Compare Text, "a1" and "A1" count as equal, so no notification
			' is raised but the new spelling is still stored.
			If strAuftragNr <> value Then PropertyChanged("Kostenueberwachung", False)
			strAuftragNr = value
		End Set
	End Property
#End Region

#Region "Textfelder"
	''' <summary>
	''' The display texts depend on the GAEB address objects being assigned; if one is Nothing,
	''' reading its property raises a NullReferenceException.
	''' </summary>
	Public Overridable ReadOnly Property GAEB_AnzeigeAuftraggeber() As String
		Get
			Return GAEB_AdresseAG.GetKurzanzeigeString
		End Get
	End Property
	Public Overridable ReadOnly Property GAEB_AnzeigeAuftragnehmer() As String
		Get
			Return GAEB_AdresseAN.GetKurzanzeigeString
		End Get
	End Property
	Public Overridable ReadOnly Property GAEB_AnzeigeAusfuehrungsort() As String
		Get
			Return GAEB_AdresseAusfOrt.GetKurzanzeigeString
		End Get
	End Property
#End Region

#Region "Eigenschaften Drucksteuerung Auftrag"
	''' <summary>
	''' Ermittlung des aktuellen NACHTRKZ
	''' wenn zu Alternativpositionen ein Angebotsnachtrag erzeugt wurde hat dieser Vorrang.
	''' </summary>
	''' <returns>
	''' aktueller Nachtrag zur Anzeige im Formular
	''' </returns>
	Protected Overridable Function GetAngebotNACHTRKZFürAuftrag() As String
		' Auftrag enthält die aktuellen Werte
		GetAngebotNACHTRKZFürAuftrag = AktAngebotNACHTRKZ
	End Function
	''' <summary>
	''' This property and the simple ones after it pass straight through to the same-named field of
	''' AuftragDaten; each setter raises PropertyChanged with its own name even when the value did
	''' not change.
	''' </summary>
	Public Overridable Property BestArtikelNrAusgabe() As Integer
		Get
			Return AuftragDaten.BestArtikelNrAusgabe
		End Get
		Set(ByVal Value As Integer)
			Me.AuftragDaten.BestArtikelNrAusgabe = Value
			PropertyChanged("BestArtikelNrAusgabe")
		End Set
	End Property
	Public Overridable Property ArtikelNrDrucken() As Boolean
		Get
			Return AuftragDaten.ArtikelNrDrucken
		End Get
		Set(ByVal Value As Boolean)
			AuftragDaten.ArtikelNrDrucken = Value
			PropertyChanged("ArtikelNrDrucken")
		End Set
	End Property
	Public Overridable Property MengenDrucken() As Boolean
		Get
			Return AuftragDaten.MengenDrucken
		End Get
		Set(ByVal Value As Boolean)
			AuftragDaten.MengenDrucken = Value
			PropertyChanged("MengenDrucken")
		End Set
	End Property
	Public Overridable Property MengenEinheitDrucken() As Boolean
		Get
			Return AuftragDaten.MengenEinheitDrucken
		End Get
		Set(ByVal Value As Boolean)
			AuftragDaten.MengenEinheitDrucken = Value
			PropertyChanged("MengenEinheitDrucken")
		End Set
	End Property
	Public Overridable Property MengeInPaketen() As Boolean
		Get
			Return AuftragDaten.MengeInPaketen
		End Get
		Set(ByVal Value As Boolean)
			AuftragDaten.MengeInPaketen = Value
			PropertyChanged("MengeInPaketen")
		End Set
	End Property
	Public Overridable Property BeschreibungsArtikelDruck() As Boolean
		Get
			Return AuftragDaten.BeschreibungsArtikelDruck
		End Get
		Set(ByVal Value As Boolean)
			AuftragDaten.BeschreibungsArtikelDruck = Value
			PropertyChanged("BeschreibungsArtikelDruck")
		End Set
	End Property
	Public Overridable Property ProzZuschlägeDruck() As Boolean
		Get
			Return AuftragDaten.ProzZuschlägeDruck
		End Get
		Set(ByVal Value As Boolean)
			AuftragDaten.ProzZuschlägeDruck = Value
			PropertyChanged("ProzZuschlägeDruck")
		End Set
	End Property
	Public Overridable Property ProzAbschlägeDruck() As Boolean
		Get
			Return AuftragDaten.ProzAbschlägeDruck
		End Get
		Set(ByVal Value As Boolean)
			AuftragDaten.ProzAbschlägeDruck = Value
			PropertyChanged("ProzAbschlägeDruck")
		End Set
	End Property
	Public Overridable Property UnterpositionenDrucken() As Boolean
		Get
			Return AuftragDaten.UnterpositionenDrucken
		End Get
		Set(ByVal Value As Boolean)
			AuftragDaten.UnterpositionenDrucken = Value
			PropertyChanged("UnterpositionenDrucken")
		End Set
	End Property
	Public Overridable Property RTFAlsANSIDrucken() As Boolean
		Get
			Return AuftragDaten.RTFAlsANSIDrucken
		End Get
		Set(ByVal Value As Boolean)
			AuftragDaten.RTFAlsANSIDrucken = Value
			PropertyChanged("RTFAlsANSIDrucken")
		End Set
	End Property

	''' <summary>
	''' Stored as Short, so values are limited to the Short range.
	''' </summary>
	Public Overridable Property LeerzeilenAnzahl() As Short
		Get
			Return AuftragDaten.LeerzeilenAnzahl
		End Get
		Set(ByVal Value As Short)
			AuftragDaten.LeerzeilenAnzahl = Value
			PropertyChanged("LeerzeilenAnzahl")
		End Set
	End Property
	Public Overridable Property BilderDrucken() As Boolean
		Get
			Return AuftragDaten.BilderDrucken
		End Get
		Set(ByVal Value As Boolean)
			AuftragDaten.BilderDrucken = Value
			PropertyChanged("BilderDrucken")
		End Set
	End Property
	Public Overridable Property NACHTRKZUnterdrücken() As Boolean
		Get
			Return AuftragDaten.NACHTRKZUnterdrücken
		End Get
		Set(ByVal Value As Boolean)
			AuftragDaten.NACHTRKZUnterdrücken = Value
			PropertyChanged("NACHTRKZUnterdrücken")
		End Set
	End Property
	Public Overridable Property HierarchieSummenSplitten() As Boolean
		Get
			Return AuftragDaten.HierarchieSummenSplitten
		End Get
		Set(ByVal Value As Boolean)
			AuftragDaten.HierarchieSummenSplitten = Value
			PropertyChanged("HierarchieSummenSplitten")
		End Set
	End Property
	''' <summary>
	''' Not kept in AuftragDaten but in the extra order data under AuftragNr and AuftragStatus. For
	''' partial invoices, final invoices and credit notes, the getter always returns False, and the
	''' setter returns without saving or notifying. A True value saves "1" (the IIf can only yield
	''' "1" there). A False value deletes the entry instead of saving "0", so no entry means off.
	''' </summary>
	Public Property EingabeRechabschlussUnterdruecken() As Boolean
		Get
			' laden der Sonstigen Daten
			' Vorsichtsmassnahme: diese Option macht nur bei bestimmten Dokumenttypen Sinn
			If (AuftragStatus = TypAuftragStatus.StatusAbschlagRechnung OrElse AuftragStatus = TypAuftragStatus.StatusSchlußRechnung) OrElse AuftragStatus = TypAuftragStatus.StatusGutschrift Then Return False
			' Buffer that the load call fills with the stored text.
			Dim laData As String = ""
			If evrovanProjektauftragSonstigeDaten.AuftragLoadSonstigeDaten(AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.RechnungsAbschlußUnterdrücken, laData, "", AuftragStatus, "0", False, False) Then
				' Val reads a leading number: "1" gives True, while "" or non-numeric text gives 0
				' and so False.
				Return (Val(laData) <> 0)
			End If
			' No stored entry means the option is off.
			Return False
		End Get
		Set(ByVal Value As Boolean)
			' Vorsichtsmassnahme: diese Option macht nur bei bestimmten Dokumenttypen Sinn
			If (AuftragStatus = TypAuftragStatus.StatusAbschlagRechnung OrElse AuftragStatus = TypAuftragStatus.StatusSchlußRechnung) OrElse AuftragStatus = TypAuftragStatus.StatusGutschrift Then Exit Property
			' ermitteln sonstige Daten
			If Value Then
				' save nur bei true
				evrovanProjektauftragSonstigeDaten.AuftragSaveSonstigeDaten(SqlConnect.GetSqlCon, AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.RechnungsAbschlußUnterdrücken, IIf(Value, "1", "0"), "", AuftragStatus, False)
			Else
				' delete nur bei false
				evrovanProjektauftragSonstigeDaten.AuftragDeleteSonstigeDaten(SqlConnect.GetSqlCon, AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.RechnungsAbschlußUnterdrücken, "", AuftragStatus, False)
			End If
			' Notification PropertyChanged
			PropertyChanged("EingabeRechabschlussUnterdruecken")
		End Set
	End Property
	Public Overridable Property KundAdrDrucken() As Boolean
		Get
			Return AuftragDaten.KundAdrDrucken
		End Get
		Set(ByVal Value As Boolean)
			AuftragDaten.KundAdrDrucken = Value
			PropertyChanged("KundAdrDrucken")
		End Set
	End Property
	Public Overridable Property PauschalPreisKZ9() As Boolean
		Get
			Return AuftragDaten.PauschalPreisKZ9
		End Get
		Set(ByVal Value As Boolean)
			AuftragDaten.PauschalPreisKZ9 = Value
			PropertyChanged("PauschalPreisKZ9")
		End Set
	End Property
	Public Overridable Property LieferscheinMitPreis() As Boolean
		Get
			Return AuftragDaten.LieferscheinMitPreis
		End Get
		Set(ByVal Value As Boolean)
			AuftragDaten.LieferscheinMitPreis = Value
			PropertyChanged("LieferscheinMitPreis")
		End Set
	End Property
	Public Overridable Property [LeerzeilenInPaketen]() As Boolean
		Get
			Return AuftragDaten.LeerzeilenInPaketen
		End Get
		Set(ByVal Value As Boolean)
			AuftragDaten.LeerzeilenInPaketen = Value
			PropertyChanged("LeerzeilenInPaketen")
		End Set
	End Property
	Public Overridable Property [NeuPositionieren]() As Boolean
		Get
			Return AuftragDaten.NeuPositionieren
		End Get
		Set(ByVal Value As Boolean)
			AuftragDaten.NeuPositionieren = Value
			PropertyChanged("NeuPositionieren")
		End Set
	End Property
	Public Overridable Property [ME_inNeueZeile]() As Boolean
		Get
			Return AuftragDaten.ME_inNeueZeile
		End Get
		Set(ByVal Value As Boolean)
			AuftragDaten.ME_inNeueZeile = Value
			PropertyChanged("ME_inNeueZeile")
		End Set
	End Property
	''' <summary>
	''' A numeric style code, passed through to AuftragDaten without any range check.
	''' </summary>
	Public Overridable Property [PaketDruckdarstellung]() As Integer
		Get
			Return AuftragDaten.PaketDruckdarstellung
		End Get
		Set(ByVal Value As Integer)
			AuftragDaten.PaketDruckdarstellung = Value
			PropertyChanged("PaketDruckdarstellung")
		End Set
	End Property
	''' <summary>
	''' AuftragDaten.MaterialLohnGetrennt holds two inputs in one integer: bits &amp;H1C (4, 8, 16)
	''' are the output variant shown by EingabeMaterialLohnAusgabe, and the remaining bits are this
	''' setting. Example: a stored 13 reads here as 13 And Not &amp;H1C = 1, and as 13 And &amp;H1C
	''' = 12 for the output variant.
	''' </summary>
	Public Property EingabeMaterialLohnGetrennt() As Integer
		Get
			' The masked value is also cached, because the setter of EingabeMaterialLohnAusgabe
			' combines with this cache.
			intEingabeMaterialLohnGetrennt = AuftragDaten.MaterialLohnGetrennt And (Not &H1C)
			EingabeMaterialLohnGetrennt = intEingabeMaterialLohnGetrennt
		End Get
		Set(ByVal Value As Integer)
			intEingabeMaterialLohnGetrennt = Value
			' Combines the new value with the cached output bits. Example: Value 1 with a cached
			' output of 12 writes 13. Value is not masked, so it is written exactly as given.
			AuftragDaten.MaterialLohnGetrennt = intEingabeMaterialLohnGetrennt Or intEingabeMaterialLohnAusgabe
			PropertyChanged("EingabeMaterialLohnGetrennt")
		End Set
	End Property
	Public Property EingabeMaterialLohnAusgabe() As Integer
		Get
			' -1 marks the cache as not loaded, so only the first read takes the bits from
			' AuftragDaten; later reads return the cached value.
			If intEingabeMaterialLohnAusgabe = -1 Then intEingabeMaterialLohnAusgabe = AuftragDaten.MaterialLohnGetrennt And &H1C
			EingabeMaterialLohnAusgabe = intEingabeMaterialLohnAusgabe
		End Get
		Set(ByVal Value As Integer)
			' der Wert darf nur im Eingabe-Kontext gesetzt werden
			' fehlerhafte Eingaben abfangen
			If blnBeiUpd_EingabeMaterialLohnAusgabe Then Exit Property
			' The flag is raised before writing, so any set reached again during the
			' PropertyChanged notification returns at once instead of recursing.
			blnBeiUpd_EingabeMaterialLohnAusgabe = True
			' Errors from the write or from the notification are caught and ignored; the caller
			' sees no failure.
			Try
				intEingabeMaterialLohnAusgabe = Value
				AuftragDaten.MaterialLohnGetrennt = intEingabeMaterialLohnGetrennt Or intEingabeMaterialLohnAusgabe
				PropertyChanged("EingabeMaterialLohnAusgabe")
			Catch ex As Exception
			End Try
			' Reset after the Try block, so the guard is cleared even when the write or the
			' notification threw.
			blnBeiUpd_EingabeMaterialLohnAusgabe = False
		End Set
	End Property
	''' <summary>
	''' Bit 1 means short text, bit 2 long text and bit 4 position remarks. The first two come from
	''' AuftragDaten; the third is an extra-data entry under SonstKey. Example: short and long text
	''' on with a stored "1" for remarks gives 1 Or 2 Or 4 = 7.
	''' </summary>
	Public Property EingabeTextausgabeVariante() As Integer
		Get
			Dim laDummy As String = ""
			' The value is rebuilt from scratch on every read, so the cached field always reflects
			' current data.
			intEingabeTextausgabeVariante = 0
			If AuftragDaten.TextDruckenKurz Then intEingabeTextausgabeVariante = intEingabeTextausgabeVariante Or &H1
			If AuftragDaten.TextDruckenLang Then intEingabeTextausgabeVariante = intEingabeTextausgabeVariante Or &H2
			If evrovanProjektauftragSonstigeDaten.AuftragLoadSonstigeDaten(AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.PosBemerkungenDrucken, laDummy, SonstKey, AuftragStatus, "0", False, False) Then
				Try
					' Text that CDbl cannot convert throws; the exception is swallowed and bit 4
					' stays clear.
					If CDbl(laDummy) <> 0 Then intEingabeTextausgabeVariante = intEingabeTextausgabeVariante Or &H4
				Catch ex As Exception
				End Try
			End If
			' Example: only long text on and no remarks entry returns 2.
			EingabeTextausgabeVariante = intEingabeTextausgabeVariante
		End Get
		Set(ByVal Value As Integer)
			' der Wert darf nur im Eingabe-Kontext gesetzt werden
			intEingabeTextausgabeVariante = Value
			' The old long-text flag is saved before the overwrite so that a change can be
			' detected below.
			Dim laLangTextDrucken As Boolean = AuftragDaten.TextDruckenLang
			' IIf returns Object, which is converted to Boolean on assignment.
			AuftragDaten.TextDruckenKurz = IIf((Value And &H1) <> 0, True, False)
			AuftragDaten.TextDruckenLang = IIf((Value And &H2) <> 0, True, False)
			' As with the invoice-closing option, a set bit 4 saves "1" and a clear one deletes
			' the entry, matching how the getter reads it.
			If (Value And &H4) <> 0 Then
				evrovanProjektauftragSonstigeDaten.AuftragSaveSonstigeDaten(SqlConnect.GetSqlCon, AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.PosBemerkungenDrucken, "1", SonstKey, AuftragStatus, False)
			Else
				evrovanProjektauftragSonstigeDaten.AuftragDeleteSonstigeDaten(SqlConnect.GetSqlCon, AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.PosBemerkungenDrucken, SonstKey, AuftragStatus, False)
			End If
			' Only a change in the long-text flag matters here. Every position in every status
			' collection then gets a "LangtextWirdGedruckt" notification, so anything bound to
			' that value reads it again. Toggling only the short text skips this loop.
			If laLangTextDrucken <> AuftragDaten.TextDruckenLang Then
				' Kurz/Langtext auf Hierarchieebene
				For Each loPosColl As clsPositionCollection In PositionenZuStatusCollection
					For Each loPos As clsAuftragPosition In loPosColl.Items
						loPos.PropertyChanged("LangtextWirdGedruckt")
					Next
				Next
			End If
			' Notified after all writes, including the extra-data save or delete.
			PropertyChanged("EingabeTextausgabeVariante")
		End Set
	End Property
	''' <summary>
	''' Bit 1 maps to ÜberträgeDruck and bit 2 to ÜbertrageProTitelZwischenSumme. The value is
	''' cached with -1 as a not-loaded marker.
	''' </summary>
	Public Property EingabeUebertraegeDruck() As Integer
		Get
			If intEingabeUebertraegeDruck = -1 Then
				' Example: both flags True gives 1 + 2 = 3; only the per-title flag gives 2.
				intEingabeUebertraegeDruck = IIf(AuftragDaten.ÜberträgeDruck, 1, 0) + IIf(AuftragDaten.ÜbertrageProTitelZwischenSumme, 2, 0)
			End If
			Return intEingabeUebertraegeDruck
		End Get
		Set(ByVal Value As Integer)
			' The cache is replaced directly, so the next read returns Value as given, including
			' bits other than 1 and 2. Value 2 clears ÜberträgeDruck and sets the per-title flag.
			intEingabeUebertraegeDruck = Value
			AuftragDaten.ÜberträgeDruck = (Value And &H1) = &H1
			AuftragDaten.ÜbertrageProTitelZwischenSumme = (Value And &H2) = &H2
			PropertyChanged("EingabeUebertraegeDruck")
		End Set
	End Property
#End Region


#Region "übergebene Variable fuer Text"
	''' <summary>
	''' Hands the print engine totals in three groups, each under the prefix plus "Summen.":
	''' Abschlagsrechnungen, Gutschriften and Regie. In design mode, every one of the 25 variable
	''' names gets 0 and the method exits without touching the database, so the designer can offer
	''' all names. Otherwise, each group is queried only when the receiver reports that it is used.
	''' </summary>
	Private Sub SummenDruckVariablenDefinieren(ByVal DatenEmpfänger As Druckengine.Interfaces.IVariablenÜbergabe, _
										ByVal DesignModus As Boolean)
		Dim ldNettoAbschlag, ldBruttoAbschlag, ldNettoRegie, ldBruttoRegie, ldDebiZahlbetragNetto, ldDebiZahlbetragBrutto As Double, _
		 ldDebiSkontoGrenzdatum As Date, ldRechBetragSkonto, ldBruttoSkonto, ldDebiSkontoProzent As Double, _
		 ldDebiMinderungBetragNetto, ldDebiMinderungBetragBrutto, ldMahnsperreBetrag, ldDebiAzvBetragNetto, ldDebiAzvBetragBrutto, ldDebiAzvProzent As Double, _
		 liDebiKennzahl As Integer, lsGutschriftNr As String = "", liGutschriftCount As Integer = 0
		' These accumulators are shared by all three groups; each later group sets them back to
		' zero before summing.
		Dim ldNettoAnzahlung As Double = 0.0, ldBruttoAnzahlung As Double = 0.0
		Dim ldSummeNettoZahlAbschlag As Double = 0.0, ldSummeBruttoZahlAbschlag As Double = 0.0, _
		 ldNettoSkontoAbschlag As Double = 0.0, ldBruttoSkontoAbschlag As Double = 0.0, _
		 ldNettoMinderungAbschlag As Double = 0.0, ldBruttoMinderungAbschlag As Double = 0.0
		' A dot is added only after a non-empty prefix. Example: "Auftrag" gives
		' "Auftrag.Summen.Regie.Netto", while an empty prefix gives "Summen.Regie.Netto".
		Dim lsPrefix As String = Me.Prefix & IIf(Me.Prefix <> "", ".", "")
		' Design mode leaves out the Minderung variables for credit notes, matching the live
		' branch below.
		If DesignModus Then
			' alle Variablen die Basis des Textes sind mit Dummys versehen
			DatenEmpfänger.SetVariable(lsPrefix & "Summen.Abschlagsrechnungen.Anzahl", 0, "", False, False)
			DatenEmpfänger.SetVariable(lsPrefix & "Summen.Abschlagsrechnungen.Netto", 0, "", False, False)
			DatenEmpfänger.SetVariable(lsPrefix & "Summen.Abschlagsrechnungen.Brutto", 0, "", False, False)
			DatenEmpfänger.SetVariable(lsPrefix & "Summen.Abschlagsrechnungen.NettoZahlbetrag", 0, "", False, False)
			DatenEmpfänger.SetVariable(lsPrefix & "Summen.Abschlagsrechnungen.BruttoZahlbetrag", 0, "", False, False)
			DatenEmpfänger.SetVariable(lsPrefix & "Summen.Abschlagsrechnungen.NettoSkontoGebucht", 0, "", False, False)
			DatenEmpfänger.SetVariable(lsPrefix & "Summen.Abschlagsrechnungen.BruttoSkontoGebucht", 0, "", False, False)
			DatenEmpfänger.SetVariable(lsPrefix & "Summen.Abschlagsrechnungen.NettoMinderungGebucht", 0, "", False, False)
			DatenEmpfänger.SetVariable(lsPrefix & "Summen.Abschlagsrechnungen.BruttoMinderungGebucht", 0, "", False, False)

			DatenEmpfänger.SetVariable(lsPrefix & "Summen.Gutschriften.Anzahl", 0, "", False, False)
			DatenEmpfänger.SetVariable(lsPrefix & "Summen.Gutschriften.Netto", 0, "", False, False)
			DatenEmpfänger.SetVariable(lsPrefix & "Summen.Gutschriften.Brutto", 0, "", False, False)
			DatenEmpfänger.SetVariable(lsPrefix & "Summen.Gutschriften.NettoZahlbetrag", 0, "", False, False)
			DatenEmpfänger.SetVariable(lsPrefix & "Summen.Gutschriften.BruttoZahlbetrag", 0, "", False, False)
			DatenEmpfänger.SetVariable(lsPrefix & "Summen.Gutschriften.NettoSkontoGebucht", 0, "", False, False)
			DatenEmpfänger.SetVariable(lsPrefix & "Summen.Gutschriften.BruttoSkontoGebucht", 0, "", False, False)
			' beim Gutschriften gibt es keine Minderung

			DatenEmpfänger.SetVariable(lsPrefix & "Summen.Regie.Anzahl", 0, "", False, False)
			DatenEmpfänger.SetVariable(lsPrefix & "Summen.Regie.Netto", 0, "", False, False)
			DatenEmpfänger.SetVariable(lsPrefix & "Summen.Regie.Brutto", 0, "", False, False)
			DatenEmpfänger.SetVariable(lsPrefix & "Summen.Regie.NettoZahlbetrag", 0, "", False, False)
			DatenEmpfänger.SetVariable(lsPrefix & "Summen.Regie.BruttoZahlbetrag", 0, "", False, False)
			DatenEmpfänger.SetVariable(lsPrefix & "Summen.Regie.NettoSkontoGebucht", 0, "", False, False)
			DatenEmpfänger.SetVariable(lsPrefix & "Summen.Regie.BruttoSkontoGebucht", 0, "", False, False)
			DatenEmpfänger.SetVariable(lsPrefix & "Summen.Regie.NettoMinderungGebucht", 0, "", False, False)
			DatenEmpfänger.SetVariable(lsPrefix & "Summen.Regie.BruttoMinderungGebucht", 0, "", False, False)
			Exit Sub
		End If

		' Checked against the group prefix, so one used variable of the group is enough to compute
		' and set all nine.
		If DatenEmpfänger.VariableUsed(lsPrefix & "Summen.Abschlagsrechnungen.") Then
			Dim loAdapter As New Auftrag_RechnungenTableAdapter
			' The typed adapter loads every partial-invoice row of this order; the row count
			' becomes the Anzahl value.
			Dim loRechnungen As tblAuftrag_Rechnungen.Auftrag_RechnungenDataTable = loAdapter.GetDataByAuftragNr(AuftragNr)
			' The variable is named for credit notes but serves as the count for each group in
			' turn.
			liGutschriftCount = loRechnungen.Rows.Count
			For Each loRechnung As tblAuftrag_Rechnungen.Auftrag_RechnungenRow In loRechnungen.Rows
				' A DBNull invoice amount counts as 0; the debtor columns below are added without
				' such a check.
				ldNettoAnzahlung += IIf(IsDBNull(loRechnung._RechBetrag_Netto_), 0, loRechnung._RechBetrag_Netto_)
				ldBruttoAnzahlung += IIf(IsDBNull(loRechnung._RechBetrag_Brutto_), 0, loRechnung._RechBetrag_Brutto_)
				ldSummeNettoZahlAbschlag += loRechnung.DebiZahlbetragNetto
				ldSummeBruttoZahlAbschlag += loRechnung.DebiZahlbetragBrutto
				ldNettoSkontoAbschlag += loRechnung.DebiSkontoGebuchtBetragNetto
				ldBruttoSkontoAbschlag += loRechnung.DebiSkontoGebuchtBetragBrutto
				ldNettoMinderungAbschlag += loRechnung.DebiMinderungBetragNetto
				ldBruttoMinderungAbschlag += loRechnung.DebiMinderungBetragBrutto
			Next
			' All nine variables are set even when there are no rows, giving 0 for every value.
			DatenEmpfänger.SetVariable(lsPrefix & "Summen.Abschlagsrechnungen.Anzahl", liGutschriftCount, "", False, False)
			DatenEmpfänger.SetVariable(lsPrefix & "Summen.Abschlagsrechnungen.Netto", ldNettoAnzahlung, "", False, False)
			DatenEmpfänger.SetVariable(lsPrefix & "Summen.Abschlagsrechnungen.Brutto", ldBruttoAnzahlung, "", False, False)
			DatenEmpfänger.SetVariable(lsPrefix & "Summen.Abschlagsrechnungen.NettoZahlbetrag", ldSummeNettoZahlAbschlag, "", False, False)
			DatenEmpfänger.SetVariable(lsPrefix & "Summen.Abschlagsrechnungen.BruttoZahlbetrag", ldSummeBruttoZahlAbschlag, "", False, False)
			DatenEmpfänger.SetVariable(lsPrefix & "Summen.Abschlagsrechnungen.NettoSkontoGebucht", ldNettoSkontoAbschlag, "", False, False)
			DatenEmpfänger.SetVariable(lsPrefix & "Summen.Abschlagsrechnungen.BruttoSkontoGebucht", ldBruttoSkontoAbschlag, "", False, False)
			DatenEmpfänger.SetVariable(lsPrefix & "Summen.Abschlagsrechnungen.NettoMinderungGebucht", ldNettoMinderungAbschlag, "", False, False)
			DatenEmpfänger.SetVariable(lsPrefix & "Summen.Abschlagsrechnungen.BruttoMinderungGebucht", ldBruttoMinderungAbschlag, "", False, False)
		End If

		' The counters are reset because the partial-invoice block may already have filled them.
		If DatenEmpfänger.VariableUsed(lsPrefix & "Summen.Gutschriften") Then
			liGutschriftCount = 0
			ldNettoAnzahlung = 0.0
			ldBruttoAnzahlung = 0.0
			ldSummeNettoZahlAbschlag = 0.0
			ldSummeBruttoZahlAbschlag = 0.0
			ldNettoSkontoAbschlag = 0.0
			ldBruttoSkontoAbschlag = 0.0
			ldBruttoMinderungAbschlag = 0.0
			ldNettoMinderungAbschlag = 0.0
			' The order number is embedded as a SQL literal with single quotes doubled; Nothing
			' becomes an empty string.
			Dim loDS As DataSet = evrovanProjektauftrag.OpenDataset(SqlConnect.GetSqlCon, "SELECT * FROM Auftrag_Gutschriften WHERE Gutschrift_AuftragNr='" & If(AuftragNr, "").Replace("'", "''") & "'")
			' With no credit notes, none of the Gutschriften variables is set at all, unlike the
			' Regie group.
			If loDS.Tables(0).Rows.Count > 0 Then
				Dim loDebi As New DebiAllgemeinConnect
				For Each loRow As DataRow In loDS.Tables(0).Rows
					' The debtor lookup fills the ByRef locals for each credit note number.
					' Payment, discount and reduction amounts come from it, while net and gross
					' amounts come from the row's _DW columns.
					loDebi.DebiVerw_GetDebitorWerteNeu(loRow("GutschriftNr").ToString, ldDebiSkontoGrenzdatum, ldDebiZahlbetragNetto, ldDebiZahlbetragBrutto, _
					 ldDebiSkontoProzent, ldMahnsperreBetrag, ldNettoAbschlag, ldBruttoAbschlag, ldDebiMinderungBetragNetto, ldDebiMinderungBetragBrutto, _
					 ldDebiAzvBetragNetto, ldDebiAzvBetragBrutto, ldRechBetragSkonto, ldBruttoSkonto, ldDebiAzvProzent, liDebiKennzahl, lsGutschriftNr, 0, 0, #12/31/2999#)
					liGutschriftCount += 1
					' A DBNull amount counts as 0.
					ldNettoAnzahlung += IIf(IsDBNull(loRow("RechBetragNetto_DW")), 0, loRow("RechBetragNetto_DW"))
					ldBruttoAnzahlung += IIf(IsDBNull(loRow("RechBetragBrutto_DW")), 0, loRow("RechBetragBrutto_DW"))
					ldSummeNettoZahlAbschlag += ldDebiZahlbetragNetto
					ldSummeBruttoZahlAbschlag += ldDebiZahlbetragBrutto
					ldNettoSkontoAbschlag += ldRechBetragSkonto
					ldBruttoSkontoAbschlag += ldBruttoSkonto
					ldBruttoMinderungAbschlag += ldDebiMinderungBetragBrutto
					ldNettoMinderungAbschlag += ldDebiMinderungBetragNetto
				Next
				' Only seven values are output; the Minderung sums are gathered but not passed on.
				DatenEmpfänger.SetVariable(lsPrefix & "Summen.Gutschriften.Anzahl", liGutschriftCount, "", False, False)
				DatenEmpfänger.SetVariable(lsPrefix & "Summen.Gutschriften.Netto", ldNettoAnzahlung, "", False, False)
				DatenEmpfänger.SetVariable(lsPrefix & "Summen.Gutschriften.Brutto", ldBruttoAnzahlung, "", False, False)
				DatenEmpfänger.SetVariable(lsPrefix & "Summen.Gutschriften.NettoZahlbetrag", ldSummeNettoZahlAbschlag, "", False, False)
				DatenEmpfänger.SetVariable(lsPrefix & "Summen.Gutschriften.BruttoZahlbetrag", ldSummeBruttoZahlAbschlag, "", False, False)
				DatenEmpfänger.SetVariable(lsPrefix & "Summen.Gutschriften.NettoSkontoGebucht", ldNettoSkontoAbschlag, "", False, False)
				DatenEmpfänger.SetVariable(lsPrefix & "Summen.Gutschriften.BruttoSkontoGebucht", ldBruttoSkontoAbschlag, "", False, False)
			End If
		End If

		' Regie invoices are the Kleinteilkopf rows of this project that carry a non-empty
		' RechnungNummer.
		If DatenEmpfänger.VariableUsed(lsPrefix & "Summen.Regie") Then
			liGutschriftCount = 0
			ldNettoAnzahlung = 0.0
			ldBruttoAnzahlung = 0.0
			ldSummeNettoZahlAbschlag = 0.0
			ldSummeBruttoZahlAbschlag = 0.0
			ldNettoSkontoAbschlag = 0.0
			ldBruttoSkontoAbschlag = 0.0
			ldNettoMinderungAbschlag = 0.0
			ldBruttoMinderungAbschlag = 0.0
			' Same quote doubling as in the credit-note query.
			Dim loDS As DataSet = evrovanProjektauftrag.OpenDataset(SqlConnect.GetSqlCon, "SELECT Nummer, RechnungNummer FROM Kleinteilkopf WHERE ProjektNummer='" & If(AuftragNr, "").Replace("'", "''") & "' AND ISNULL(RechnungNummer,'')<>''")
			If loDS.Tables(0).Rows.Count > 0 Then
				Dim loDebi As New DebiAllgemeinConnect
				For Each loRow As DataRow In loDS.Tables(0).Rows
					' Unlike the credit-note call, this one also returns the gross and net invoice
					' amounts through ldBruttoRegie and ldNettoRegie (gross first); these are what
					' get summed as Netto and Brutto.
					loDebi.DebiVerw_GetDebitorWerteNeu(loRow("RechnungNummer").ToString, ldDebiSkontoGrenzdatum, ldDebiZahlbetragNetto, ldDebiZahlbetragBrutto, _
					 ldDebiSkontoProzent, ldMahnsperreBetrag, ldNettoAbschlag, ldBruttoAbschlag, ldDebiMinderungBetragNetto, ldDebiMinderungBetragBrutto, _
					 ldDebiAzvBetragNetto, ldDebiAzvBetragBrutto, ldRechBetragSkonto, ldBruttoSkonto, ldDebiAzvProzent, liDebiKennzahl, lsGutschriftNr, ldBruttoRegie, ldNettoRegie, #12/31/2999#)
					liGutschriftCount += 1
					' Each invoice adds its net amount. Example: two invoices with 100 and 50 net
					' give Netto 150 and Anzahl 2.
					ldNettoAnzahlung += ldNettoRegie
					ldBruttoAnzahlung += ldBruttoRegie
					ldSummeNettoZahlAbschlag += ldDebiZahlbetragNetto
					ldSummeBruttoZahlAbschlag += ldDebiZahlbetragBrutto
					ldNettoSkontoAbschlag += ldRechBetragSkonto
					ldBruttoSkontoAbschlag += ldBruttoSkonto
					ldBruttoMinderungAbschlag += ldDebiMinderungBetragBrutto
					ldNettoMinderungAbschlag += ldDebiMinderungBetragNetto
				Next
			End If
			' These are set even when no rows were found, so the template shows zeros rather than
			' unset variables.
			DatenEmpfänger.SetVariable(lsPrefix & "Summen.Regie.Anzahl", liGutschriftCount, "", False, False)
			DatenEmpfänger.SetVariable(lsPrefix & "Summen.Regie.Netto", ldNettoAnzahlung, "", False, False)
			DatenEmpfänger.SetVariable(lsPrefix & "Summen.Regie.Brutto", ldBruttoAnzahlung, "", False, False)
			DatenEmpfänger.SetVariable(lsPrefix & "Summen.Regie.NettoZahlbetrag", ldSummeNettoZahlAbschlag, "", False, False)
			DatenEmpfänger.SetVariable(lsPrefix & "Summen.Regie.BruttoZahlbetrag", ldSummeBruttoZahlAbschlag, "", False, False)
			DatenEmpfänger.SetVariable(lsPrefix & "Summen.Regie.NettoSkontoGebucht", ldNettoSkontoAbschlag, "", False, False)
			DatenEmpfänger.SetVariable(lsPrefix & "Summen.Regie.BruttoSkontoGebucht", ldBruttoSkontoAbschlag, "", False, False)
			DatenEmpfänger.SetVariable(lsPrefix & "Summen.Regie.NettoMinderungGebucht", ldNettoMinderungAbschlag, "", False, False)
			DatenEmpfänger.SetVariable(lsPrefix & "Summen.Regie.BruttoMinderungGebucht", ldBruttoMinderungAbschlag, "", False, False)
		End If
	End Sub

#End Region

End Class
