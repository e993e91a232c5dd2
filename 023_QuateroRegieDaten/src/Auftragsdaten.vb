' Holds one record of the KleinteilKopf table in typed properties, loads it from a DataTable and
' writes it back, and deletes the record together with its dependent data. DatenLesen fills the
' properties from the first row of a query result, and DatenSchreiben checks by Nummer whether the
' row exists, then sends every persisted property through DatenFelderSetzen into either an insert
' or an update. Nummer is the key that ties everything together: the existence check, the update
' filter, the delete statements and the positions, appointments and hours removed in LöschenStart
' are all keyed by it. It must therefore be set, through the constructor or DatenLesen, before any
' database method is called. A few properties are derived rather than stored, such as the
' equipment description, the price field name and the text of the record kind.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank

''' <summary>
''' Only Nummer is wired to the IRegieAuftragsdaten interface; every other property is reached
''' through this class directly.
''' </summary>
Public Class Auftragsdaten
    Implements Quatero.Basis.IRegieAuftragsdaten

    ''' <summary>
    ''' Values are stored as integers in the Art column and read back through UtilInt.NZ, so the
    ''' numbers, not the names, are what the database holds; renumbering or reordering members would
    ''' change the meaning of records already saved.
    ''' </summary>
    Public Enum VorgangsArten
        Angebot = 0
        Rechnung = 1
        Lieferschein = 2
        Sammelrechnung = 3
        Gutschrift = 4
        Arbeitsauftrag = 5
        WartungsAuftrag = 6
        Wartungsrechnung = 7
        Auftrag = 8
        Baustelle = 9
        Adresse = 10
    End Enum

    ''' <summary>
    ''' Backing store for LfdNr_Termin, kept private so that every read and write goes through the
    ''' NZLeft normalisation in that property.
    ''' </summary>
    Private m_LfdNr_Termin As String

    ''' <summary>
    ''' Key of the record: DatenSchreiben, AuftragIstVorhanden, Löschen and the delete helpers all
    ''' build their filters from this value, with single quotes doubled before it is placed in SQL
    ''' text.
    ''' </summary>
    Public Property Nummer() As String Implements Quatero.Basis.IRegieAuftragsdaten.Nummer
    Public Property Vortext As String = ""
    Public Property Schlusstext As String = ""
    ''' <summary>
    ''' Filled by DatenLesen from the same Erteilt_Am column as Erteilt_Am below, but only
    ''' Erteilt_Am is sent back by DatenFelderSetzen, so changes made to this property are not
    ''' saved.
    ''' </summary>
    Public Property ErteiltAm As Date
    Public Property Monteur As String = ""
    Public Property AusstattungsNummer As Integer = 0
    Public Property Bezeichnung As String = ""
    Public Property RechnungNummer As String = ""
    Public Property LieferscheinNummer As String = ""
    Public Property AngebotsNummer As String = ""
    ''' <summary>
    ''' Gruppe and KundenNummer are neither read in DatenLesen nor written in DatenFelderSetzen, so
    ''' they only carry values set in memory by callers.
    ''' </summary>
    Public Property Gruppe As Short
    Public Property KundenNummer As Long
    Public Property VorNummer As String = ""
    Public Property SchlussNummer As String = ""
    Public Property ZahlNummer As String = ""
    Public Property ZahlBedingung As String = ""
    Public Property ErfassungsDatum As Date
    Public Property RechnungsDatum As Date
    Public Property BuchungsDatum As Date
    Public Property SachbearbeiterNummer As String = ""
    Public Property LS_Gedruckt As Boolean = False
    Public Property AG_Gedruckt As Boolean = False
    Public Property RG_Gedruckt As Boolean = False
    Public Property Gebucht As Boolean = False
    Public Property Konto As String = ""
    Public Property GegenKonto As String = ""
    Public Property Rabatt As Double
    Public Property Skonto As Double
    Public Property Beschreibung As String = ""
    Public Property DurchgeführteArbeiten As String = ""
    Public Property KalkulationsArt As String = ""
    Public Property KalkulationNettoPreis As String = ""
    Public Property KalkulationsMulti As Double
    ''' <summary>
    ''' Defaults to Angebot (0), which is also what DatenLesen assigns when the Art column yields a
    ''' zero value through UtilInt.NZ.
    ''' </summary>
    Public Property Art As VorgangsArten = VorgangsArten.Angebot
    Public Property SkontoZiel As Short
    Public Property ZahlungZiel As Short
    Public Property VorgangsNummer As String = ""
    Public Property Abgeschlossen As Boolean
    Public Property Kopieren As Boolean = False
    Public Property Bezahlt As Boolean = False
    Public Property GutschriftsNummer As String = ""
    Public Property MWST As Double
    Public Property Sachbearbeiter As String = ""
    Public Property ArbeitsAuftragsNummer As String = ""
    Public Property ArbeitsauftragBemerkung As String = ""
    Public Property HistorieText As String = ""
    Public Property MesswerteText As String = ""
    Public Property AusstattungText As String = ""
    Public Property AusstattungsBezeichnung As String = ""
    Public Property WartungsAuftragsNummer As String = ""
    Public Property Hauswährung As Short
    Public Property Druckwährung As Short
    ''' <summary>
    ''' Suchname is not part of the load or save field lists, so it lives only in memory.
    ''' </summary>
    Public Property Suchname As String = ""
    Public Property PreisGruppe As String = ""
    Public Property MwstDruck As Short
    Public Property Gewerk As String = ""
    Public Property SonderBemerkung As String = ""
    Public Property VorherAnrufen As Boolean  'Kunde vor dem Anfahren anrufen
    Public Property Erteilt_Am As Date
    Public Property Erteilt_Durch As String = ""
    Public Property Erteilt_Wie As String = ""
    Public Property ABA_Status As String = ""
    Public Property Kostenstelle_1 As String = ""
    Public Property Kostenstelle_2 As String = ""
    Public Property Termin As String = ""
    Public Property Zeit As String = ""
    Public Property Rechnungskopien As Short
    Public Property BankEinzug As Boolean = False
    Public Property Bankname As String = ""
    Public Property BLZ As String = ""
    Public Property BankKonto As String = ""
    Public Property KontoInhaber As String = ""
    ''' <summary>
    ''' Read in DatenLesen but not included in DatenFelderSetzen, so it is never written by
    ''' DatenSchreiben.
    ''' </summary>
    Public Property ID As Integer 'ID der Auftragsdaten ohne vorstehende Regie (Int) ... 
    Public Property FälligkeitsID As Integer
    Public Property InterneInfo As String = ""
    Public Property LagerBuchen As Boolean = False
    Public Property WieBezahlt As Short 'SkontoZiel oder SofortBarZahlung oder was immer (Int) 
    Public Property ArbeitAnfang As Date
    Public Property ArbeitEnde As Date
    Public Property Mareon_Auftrag As Boolean = False
    Public Property Mareon_AuftragsTyp As String = ""
    Public Property Mareon_RechnungsTyp As String = ""
    Public Property Mareon_EPSchlüssel As String = ""
    Public Property Mareon_JobNummer As String = ""
    Public Property Mareon_InvoiceMareon As String = ""
    Public Property Mareon_InvoiceERP As String = ""
    Public Property Mareon_InvoiceAmount As Double
    Public Property Mareon_RechnungGesendet As Boolean = False
    Public Property Mareon_RechnungStatus As String = ""
    Public Property Mareon_Schätzkosten As Double
    Public Property ZuHändenDrucken As Boolean = False
    Public Property Kupferpreis As Double = 0.0
    Public Property ProvisionsEmpfänger As Integer = 0
    Public Property ProvisionsSatz As Double = 0.0
    ''' <summary>
    ''' 01.01.1900 is used as the "no reminder date" value; DatenLesen and DatenFelderSetzen pass
    ''' the same date as fallback to UtilDate.NZ, so an empty column loads as 1900 and is written
    ''' back as 1900 rather than being skipped like the other dates.
    ''' </summary>
    Public Property ErinnerungAm As Date = CDate("01.01.1900")
    Public Property Erinnern As Boolean
    Public Property ZahlzielZuMonatsEnde As Boolean
    Public Property SkontoZielZuMonatsEnde As Boolean

    ''' <summary>
    ''' Getter and setter both run the value through UtilString.NZLeft with "01" and 2, so a value
    ''' read back has passed the same normalisation as one stored, whichever side the caller used.
    ''' </summary>
    Public Property LfdNr_Termin As String
        Get
            ' Normalising again on read also covers the case where the setter was never called and
            ' the field is still Nothing.
            Return UtilString.NZLeft(m_LfdNr_Termin, "01", 2)
        End Get
        Set(value As String)
            m_LfdNr_Termin = UtilString.NZLeft(value, "01", 2)
        End Set
    End Property

    Public Property RG_GedrucktAm As Date
    Public Property AG_GedrucktAm As Date
    Public Property LS_GedrucktAm As Date
    Public Property ProjektNummer As String = ""
    Public Property Kommission As String = ""
    Public Property PDA_Status As Short
    Public Property Datum_Abgleich As Date
    Public Property BilderDrucken As Boolean = False
    ''' <summary>
    ''' Handy, B_Handy and the three Land properties are not loaded or saved by this class.
    ''' </summary>
    Public Property Handy As String = ""
    Public Property B_Handy As String = ""
    Public Property Leerzeilen As Short
    Public Property AB_Gedruckt As Boolean = False
    Public Property Land As String = ""
    Public Property B_Land As String = ""
    Public Property P_Land As String = ""
    Public Property AuftragsNummer As String = ""
    Public Property Para35aTextDrucken As Boolean = False
    Public Property BearbeitungSperren As Boolean = False
    Public Property AuftragErhaltenAm As Date
    Public Property AuftragGedrucktAm As Date
    Public Property AuftragGedruckt As Boolean = False
    Public Property GutschriftGedrucktAm As Date
    Public Property GutschriftGedruckt As Boolean = False
    Public Property VertretenDurch As String = ""
    Public Property GesamtBetrag As Double
    Public Property VomMonteurFreigegeben As Boolean = False
    Public Property ZurVerrechnungFreigegeben As Boolean = False
    Public Property ArbeitsAuftragGedrucktAm As Date
    Public Property ArbeitsAuftragGedruckt As Boolean = False
    Public Property Lieferdatum As Date
    Public Property LeistungsDatum As Date
    Public Property AktuelleTerminNr As String = ""
    Public Property IDBankverbindung As Integer
    Public Property Vor_BestellNrUnter As Boolean = False
    Public Property Vor_LangtextDrucken As Boolean = False
    Public Property Vor_ÜberträgeDrucken As Boolean = False
    Public Property Vor_MengenEinheitDrucken As Boolean = False
    Public Property Vor_MengenEinheitExtraZeile As Boolean = False
    Public Property Vor_RabattTextDrucken As Boolean = False
    Public Property Vor_VorgangsNrUnter As Boolean = False
    Public Property Vor_VorDruckPositionieren As Boolean = False
    Public Property Vor_LSMitPreise As Boolean = False
    Public Property Vor_AbAdresseImmerDrucken As Boolean = False
    Public Property Vor_ExterneBemerkungDrucken As Boolean = False
    Public Property Vor_TeilRechnungMitMwst As Boolean = False
    Public Property Vor_Druckvorlage As Integer
    Public Property Zeitspanne As String = ""
    Public Property MobilErfasst As Boolean = False
    Public Property ZuschlagMulti As Double
    Public Property ListeMulti As Double
    Public Property Vor_LeerzeilenImPaket As Boolean = False
    Public Property Termin_Dauer As Double
    Public Property Termin_Art As Integer = 0
    Public Property ArbeitenAbgeschlossen As Boolean = False
    Public Property ArbeitenNochOffen As Boolean = False
    Public Property StundenberichtPDF As String = ""
    Public Property Mareon_Barcode As String = ""
    Public Property Mareon_estg35a As Integer = 0
    Public Property Mareon_RealJobNummer As String = ""
    Public Property Mareon_Mieterschaden As Boolean = False
    Public Property Mareon_Versicherungsfall As Boolean = False
    Public Property Vor_PosWahlfrei As Boolean = False
    Public Property AW_Taktung As Short

    ''' <summary>
    ''' Name of the price column to use: "Vk1" for list-price calculation, "Vk2" otherwise; IIf
    ''' returns Object, which is converted to String on return.
    ''' </summary>
    Public ReadOnly Property Get_PreisFeld As String
        Get
            Return IIf(Me.IsListenPreisKalkulation = True, "Vk1", "Vk2")
        End Get
    End Property

    ''' <summary>
    ''' A record without a Nummer counts as list-price calculation; one with a Nummer does so only
    ''' when KalkulationsArt is exactly "L". Example: Nummer "R100", KalkulationsArt "N" gives
    ''' False, so Get_PreisFeld returns "Vk2".
    ''' </summary>
    Public ReadOnly Property IsListenPreisKalkulation() As Boolean
        Get
            If UtilString.IsStringLeer(Nummer) = False Then
                Return UtilString.NZ(Me.KalkulationsArt) = "L"
            Else
                ' A new, unsaved record has no KalkulationsArt loaded yet, so it falls back to the
                ' list-price case.
                Return True
            End If
        End Get
    End Property

    ''' <summary>
    ''' Copies the first row of dt into the properties and returns True; an empty table returns
    ''' False and leaves every property as it was. Extra rows are ignored. A column missing from dt
    ''' makes the row indexer throw, and the exception is shown in a message box and turned into
    ''' False, with properties assigned before the failing column keeping their new values.
    ''' </summary>
    Public Function DatenLesen(ByVal dt As DataTable) As Boolean
        Try
            If dt.Rows.Count > 0 Then
                ' Each column goes through the matching NZ helper for its type, so database nulls
                ' arrive as that helper's default instead of DBNull.
                Me.Nummer = UtilString.NZ(dt.Rows(0)("Nummer"))

                Me.Vortext = UtilString.NZ(dt.Rows(0)("Vortext"))
                Me.Schlusstext = UtilString.NZ(dt.Rows(0)("Schlusstext"))
                Me.ErteiltAm = UtilDate.NZ(dt.Rows(0)("Erteilt_Am"))
                Me.Monteur = UtilString.NZ(dt.Rows(0)("Monteur"))
                Me.AusstattungsNummer = UtilInt.NZ(dt.Rows(0)("AusstattungsNummer"))
                ' Cleared first so that a record without equipment does not keep the description
                ' of a previously loaded one.
                Me.AusstattungsBezeichnung = ""
                ' Only a non-empty equipment number triggers the extra lookup in KD_Anlagen by
                ' AnlageID; this is the one derived value, and it is not written back by
                ' DatenFelderSetzen.
                If UtilInt.NumLeer(Me.AusstattungsNummer) = False Then
                    Me.AusstattungsBezeichnung = UtilString.NZ(RegieAuftrag.SqlConnector.DLookUp("Bezeichnung", "KD_Anlagen", "AnlageID=" & Me.AusstattungsNummer))
                End If
                Me.Bezeichnung = UtilString.NZ(dt.Rows(0)("Bezeichnung"))
                Me.RechnungNummer = UtilString.NZ(dt.Rows(0)("RechnungNummer"))
                Me.LieferscheinNummer = UtilString.NZ(dt.Rows(0)("LieferscheinNummer"))
                Me.AngebotsNummer = UtilString.NZ(dt.Rows(0)("AngebotsNummer"))
                Me.VorNummer = UtilString.NZ(dt.Rows(0)("VorNummer"))
                Me.SchlussNummer = UtilString.NZ(dt.Rows(0)("SchlussNummer"))
                Me.ZahlNummer = UtilString.NZ(dt.Rows(0)("ZahlNummer"))
                Me.ZahlBedingung = UtilString.NZ(dt.Rows(0)("ZahlBedingung"))
                Me.ErfassungsDatum = UtilDate.NZ(dt.Rows(0)("ErfassungsDatum"))
                Me.RechnungsDatum = UtilDate.NZ(dt.Rows(0)("RechnungsDatum"))
                Me.BuchungsDatum = UtilDate.NZ(dt.Rows(0)("BuchungsDatum"))
                Me.SachbearbeiterNummer = UtilString.NZ(dt.Rows(0)("SachbearbeiterNummer"))
                Me.LS_Gedruckt = UtilBool.NZ(dt.Rows(0)("LS_Gedruckt"))
                Me.AG_Gedruckt = UtilBool.NZ(dt.Rows(0)("AG_Gedruckt"))
                Me.RG_Gedruckt = UtilBool.NZ(dt.Rows(0)("RG_Gedruckt"))
                Me.Gebucht = UtilBool.NZ(dt.Rows(0)("Gebucht"))
                Me.Konto = UtilString.NZ(dt.Rows(0)("Konto"))
                Me.GegenKonto = UtilString.NZ(dt.Rows(0)("GegenKonto"))
                Me.Rabatt = UtilDouble.NZ(dt.Rows(0)("Rabatt"))
                Me.Skonto = UtilDouble.NZ(dt.Rows(0)("Skonto"))
                Me.Beschreibung = UtilString.NZ(dt.Rows(0)("Beschreibung"))
                Me.DurchgeführteArbeiten = UtilString.NZ(dt.Rows(0)("DurchgeführteArbeiten"))
                Me.KalkulationsArt = UtilString.NZ(dt.Rows(0)("KalkulationsArt"))
                Me.KalkulationNettoPreis = UtilString.NZ(dt.Rows(0)("KalkulationNettoPreis"))
                Me.KalkulationsMulti = UtilDouble.NZ(dt.Rows(0)("KalkulationsMulti"))
                ' The integer is assigned to the enum as it stands; a number outside 0 to 10 is
                ' kept and shows up as digits in GetArtText.
                Me.Art = UtilInt.NZ(dt.Rows(0)("Art"))
                Me.SkontoZiel = UtilInt.NZ(dt.Rows(0)("SkontoZiel"))
                Me.ZahlungZiel = UtilInt.NZ(dt.Rows(0)("ZahlungZiel"))
                Me.VorgangsNummer = UtilString.NZ(dt.Rows(0)("VorgangsNummer"))
                Me.Abgeschlossen = UtilBool.NZ(dt.Rows(0)("Abgeschlossen"))
                Me.Kopieren = UtilBool.NZ(dt.Rows(0)("Kopieren"))
                Me.Bezahlt = UtilBool.NZ(dt.Rows(0)("Bezahlt"))
                Me.GutschriftsNummer = UtilString.NZ(dt.Rows(0)("GutschriftsNummer"))
                Me.MWST = UtilDouble.NZ(dt.Rows(0)("Mwst"))
                Me.Sachbearbeiter = UtilString.NZ(dt.Rows(0)("Sachbearbeiter"))
                Me.ArbeitsAuftragsNummer = UtilString.NZ(dt.Rows(0)("ArbeitsAuftragsNummer"))
                Me.ArbeitsauftragBemerkung = UtilString.NZ(dt.Rows(0)("ArbeitsauftragBemerkung"))
                Me.HistorieText = UtilString.NZ(dt.Rows(0)("HistorieText"))
                Me.MesswerteText = UtilString.NZ(dt.Rows(0)("MesswerteText"))
                Me.AusstattungText = UtilString.NZ(dt.Rows(0)("AusstattungText"))
                Me.WartungsAuftragsNummer = UtilString.NZ(dt.Rows(0)("WartungsAuftragsNummer"))
                Me.Hauswährung = UtilInt.NZ(dt.Rows(0)("Hauswährung"))
                Me.Druckwährung = UtilInt.NZ(dt.Rows(0)("Druckwährung"))
                Me.PreisGruppe = UtilString.NZ(dt.Rows(0)("PreisGruppe"))
                Me.MwstDruck = UtilInt.NZ(dt.Rows(0)("MwstDruck"))
                Me.Gewerk = UtilString.NZ(dt.Rows(0)("Gewerk"))
                Me.SonderBemerkung = UtilString.NZ(dt.Rows(0)("SonderBemerkung"))
                Me.VorherAnrufen = UtilBool.NZ(dt.Rows(0)("VorherAnrufen"))
                Me.Erteilt_Am = UtilDate.NZ(dt.Rows(0)("Erteilt_Am"))
                Me.Erteilt_Durch = UtilString.NZ(dt.Rows(0)("Erteilt_Durch"))
                Me.Erteilt_Wie = UtilString.NZ(dt.Rows(0)("Erteilt_Wie"))
                Me.ABA_Status = UtilString.NZ(dt.Rows(0)("ABA_Status"))
                Me.Kostenstelle_1 = UtilString.NZ(dt.Rows(0)("Kostenstelle_1"))
                Me.Kostenstelle_2 = UtilString.NZ(dt.Rows(0)("Kostenstelle_2"))
                Me.Termin = UtilString.NZ(dt.Rows(0)("Termin"))
                Me.Zeit = UtilString.NZ(dt.Rows(0)("Zeit"))
                Me.Rechnungskopien = UtilInt.NZ(dt.Rows(0)("Rechnungskopien"))
                Me.BankEinzug = UtilBool.NZ(dt.Rows(0)("BankEinzug"))
                Me.Bankname = UtilString.NZ(dt.Rows(0)("Bankname"))
                Me.BLZ = UtilString.NZ(dt.Rows(0)("BLZ"))
                Me.BankKonto = UtilString.NZ(dt.Rows(0)("BankKonto"))
                Me.KontoInhaber = UtilString.NZ(dt.Rows(0)("KontoInhaber"))
                Me.ID = UtilInt.NZ(dt.Rows(0)("ID"))
                Me.FälligkeitsID = UtilInt.NZ(dt.Rows(0)("FälligkeitsID"))
                Me.InterneInfo = UtilString.NZ(dt.Rows(0)("InterneInfo"))
                Me.LagerBuchen = UtilBool.NZ(dt.Rows(0)("LagerBuchen"))
                Me.WieBezahlt = UtilInt.NZ(dt.Rows(0)("WieBezahlt"))
                Me.ArbeitAnfang = UtilDate.NZ(dt.Rows(0)("ArbeitAnfang"))
                Me.ArbeitEnde = UtilDate.NZ(dt.Rows(0)("ArbeitEnde"))
                Me.Mareon_Auftrag = UtilBool.NZ(dt.Rows(0)("Mareon_Auftrag"))
                Me.Mareon_AuftragsTyp = UtilString.NZ(dt.Rows(0)("Mareon_AuftragsTyp"))
                Me.Mareon_RechnungsTyp = UtilString.NZ(dt.Rows(0)("Mareon_RechnungsTyp"))
                Me.Mareon_EPSchlüssel = UtilString.NZ(dt.Rows(0)("Mareon_EPSchlüssel"))
                Me.Mareon_JobNummer = UtilDouble.NZ(dt.Rows(0)("Mareon_JobNummer"))
                Me.Mareon_InvoiceMareon = UtilDouble.NZ(dt.Rows(0)("Mareon_InvoiceMareon"))
                Me.Mareon_InvoiceERP = UtilDouble.NZ(dt.Rows(0)("Mareon_InvoiceERP"))
                Me.Mareon_InvoiceAmount = UtilDouble.NZ(dt.Rows(0)("Mareon_InvoiceAmount"))
                Me.Mareon_RechnungGesendet = UtilBool.NZ(dt.Rows(0)("Mareon_RechnungGesendet"))
                Me.Mareon_RechnungStatus = UtilString.NZ(dt.Rows(0)("Mareon_RechnungStatus"))
                Me.Mareon_Schätzkosten = UtilDouble.NZ(dt.Rows(0)("Mareon_Schätzkosten"))
                Me.ZuHändenDrucken = UtilBool.NZ(dt.Rows(0)("ZuHändenDrucken"))
                Me.Kupferpreis = UtilDouble.NZ(dt.Rows(0)("Kupferpreis"))
                Me.ProvisionsEmpfänger = UtilInt.NZ(dt.Rows(0)("ProvisionsEmpfänger"))
                Me.ProvisionsSatz = UtilDouble.NZ(dt.Rows(0)("ProvisionsSatz"))
                ' Goes through the LfdNr_Termin setter, so the loaded value is normalised by
                ' NZLeft before it is stored.
                Me.LfdNr_Termin = UtilString.NZ(dt.Rows(0)("LfdNr_Termin"))
                Me.RG_GedrucktAm = UtilDate.NZ(dt.Rows(0)("RG_GedrucktAm"))
                Me.AG_GedrucktAm = UtilDate.NZ(dt.Rows(0)("AG_GedrucktAm"))
                Me.LS_GedrucktAm = UtilDate.NZ(dt.Rows(0)("LS_GedrucktAm"))
                Me.ProjektNummer = UtilString.NZ(dt.Rows(0)("ProjektNummer"))
                Me.Kommission = UtilString.NZ(dt.Rows(0)("Kommission"))
                Me.PDA_Status = UtilInt.NZ(dt.Rows(0)("PDA_Status"))
                Me.Datum_Abgleich = UtilDate.NZ(dt.Rows(0)("Datum_Abgleich"))
                Me.BilderDrucken = UtilBool.NZ(dt.Rows(0)("BilderDrucken"))
                Me.Leerzeilen = UtilInt.NZ(dt.Rows(0)("Leerzeilen"))
                Me.AB_Gedruckt = UtilBool.NZ(dt.Rows(0)("AB_Gedruckt"))
                Me.AuftragsNummer = UtilString.NZ(dt.Rows(0)("AuftragsNummer"))
                Me.Para35aTextDrucken = UtilBool.NZ(dt.Rows(0)("Para35aTextDrucken"))
                Me.BearbeitungSperren = UtilBool.NZ(dt.Rows(0)("BearbeitungSperren"))
                Me.AuftragErhaltenAm = UtilDate.NZ(dt.Rows(0)("AuftragErhaltenAm"))
                Me.AuftragGedrucktAm = UtilDate.NZ(dt.Rows(0)("AuftragGedrucktAm"))
                Me.AuftragGedruckt = UtilBool.NZ(dt.Rows(0)("AuftragGedruckt"))
                Me.GutschriftGedrucktAm = UtilDate.NZ(dt.Rows(0)("GutschriftGedrucktAm"))
                Me.GutschriftGedruckt = UtilBool.NZ(dt.Rows(0)("GutschriftGedruckt"))
                Me.VertretenDurch = UtilString.NZ(dt.Rows(0)("VertretenDurch"))
                Me.GesamtBetrag = UtilDouble.NZ(dt.Rows(0)("GesamtBetrag"))
                Me.VomMonteurFreigegeben = UtilBool.NZ(dt.Rows(0)("VomMonteurFreigegeben"))
                Me.ZurVerrechnungFreigegeben = UtilBool.NZ(dt.Rows(0)("ZurVerrechnungFreigegeben"))
                Me.ArbeitsAuftragGedrucktAm = UtilDate.NZ(dt.Rows(0)("ArbeitsAuftragGedrucktAm"))
                Me.ArbeitsAuftragGedruckt = UtilBool.NZ(dt.Rows(0)("ArbeitsAuftragGedruckt"))
                Me.Lieferdatum = UtilDate.NZ(dt.Rows(0)("Lieferdatum"))
                Me.LeistungsDatum = UtilDate.NZ(dt.Rows(0)("LeistungsDatum"))
                Me.AktuelleTerminNr = UtilString.NZ(dt.Rows(0)("AktuelleTerminNr"))
                Me.IDBankverbindung = UtilInt.NZ(dt.Rows(0)("IDBankverbindung"))
                Me.Vor_BestellNrUnter = UtilBool.NZ(dt.Rows(0)("Vor_BestellNrUnter"))
                Me.Vor_LangtextDrucken = UtilBool.NZ(dt.Rows(0)("Vor_LangtextDrucken"))
                Me.Vor_ÜberträgeDrucken = UtilBool.NZ(dt.Rows(0)("Vor_ÜberträgeDrucken"))
                Me.Vor_MengenEinheitDrucken = UtilBool.NZ(dt.Rows(0)("Vor_MengenEinheitDrucken"))
                Me.Vor_MengenEinheitExtraZeile = UtilBool.NZ(dt.Rows(0)("Vor_MengenEinheitExtraZeile"))
                Me.Vor_RabattTextDrucken = UtilBool.NZ(dt.Rows(0)("Vor_RabattTextDrucken"))
                Me.Vor_VorgangsNrUnter = UtilBool.NZ(dt.Rows(0)("Vor_VorgangsNrUnter"))
                Me.Vor_VorDruckPositionieren = UtilBool.NZ(dt.Rows(0)("Vor_VorDruckPositionieren"))
                Me.Vor_LSMitPreise = UtilBool.NZ(dt.Rows(0)("Vor_LSMitPreise"))
                Me.Vor_AbAdresseImmerDrucken = UtilBool.NZ(dt.Rows(0)("Vor_AbAdresseImmerDrucken"))
                Me.Vor_ExterneBemerkungDrucken = UtilBool.NZ(dt.Rows(0)("Vor_ExterneBemerkungDrucken"))
                Me.Vor_TeilRechnungMitMwst = UtilBool.NZ(dt.Rows(0)("Vor_TeilRechnungMitMwst"))
                Me.Vor_Druckvorlage = UtilInt.NZ(dt.Rows(0)("Vor_Druckvorlage"))
                Me.Zeitspanne = UtilString.NZ(dt.Rows(0)("Zeitspanne"))
                Me.MobilErfasst = UtilBool.NZ(dt.Rows(0)("MobilErfasst"))
                Me.ZuschlagMulti = UtilDouble.NZ(dt.Rows(0)("ZuschlagMulti"))
                Me.ListeMulti = UtilDouble.NZ(dt.Rows(0)("ListeMulti"))
                Me.Vor_LeerzeilenImPaket = UtilBool.NZ(dt.Rows(0)("Vor_LeerzeilenImPaket"))
                Me.Termin_Dauer = UtilDouble.NZ(dt.Rows(0)("Termin_Dauer"))
                Me.Termin_Art = UtilInt.NZ(dt.Rows(0)("Termin_Art"))
                Me.ArbeitenAbgeschlossen = UtilBool.NZ(dt.Rows(0)("ArbeitenAbgeschlossen"))
                Me.ArbeitenNochOffen = UtilBool.NZ(dt.Rows(0)("ArbeitenNochOffen"))
                Me.StundenberichtPDF = UtilString.NZ(dt.Rows(0)("StundenberichtPDF"))
                Me.Mareon_Barcode = UtilString.NZ(dt.Rows(0)("Mareon_Barcode"))
                Me.Mareon_estg35a = UtilInt.NZ(dt.Rows(0)("Mareon_estg35a"))
                Me.Mareon_RealJobNummer = UtilString.NZ(dt.Rows(0)("Mareon_RealJobNummer"))
                Me.Mareon_Mieterschaden = UtilBool.NZ(dt.Rows(0)("Mareon_Mieterschaden"))
                Me.Mareon_Versicherungsfall = UtilBool.NZ(dt.Rows(0)("Mareon_Versicherungsfall"))
                Me.Vor_PosWahlfrei = UtilBool.NZ(dt.Rows(0)("Vor_PosWahlfrei"))
                ' Unlike the other dates, a null here becomes 01.01.1900 instead of UtilDate.NZ's
                ' plain default, matching the property's initial value.
                Me.ErinnerungAm = UtilDate.NZ(dt.Rows(0)("ErinnerungAm"), CDate("01.01.1900"))
                Me.Erinnern = UtilBool.NZ(dt.Rows(0)("Erinnern"))
                Me.SkontoZielZuMonatsEnde = UtilBool.NZ(dt.Rows(0)("SkontoZielZuMonatsEnde"))
                Me.ZahlzielZuMonatsEnde = UtilBool.NZ(dt.Rows(0)("ZahlzielZuMonatsEnde"))
                Me.AW_Taktung = UtilInt.NZ(dt.Rows(0)("AW_Taktung"))
                ' True is only reached after every column has been copied without an exception.
                Return True
            End If
        Catch ex As Exception
            Quatero.Basis.Forms.EvrovanMsgBox.Show(ex.ToString)
            Return False
        End Try
        ' Reached when dt has no rows.
        Return False
    End Function

    ''' <summary>
    ''' Returns the enum member name for Art, for example "Rechnung" for 1; a stored value with no
    ''' matching member, such as 42, yields "42".
    ''' </summary>
    Public Function GetArtText() As String
        Return Me.Art.ToString
    End Function

    ''' <summary>
    ''' Adds the date field only when it is later than 01.01.2010; an unset Date (01.01.0001) or any
    ''' earlier date is left out of the statement entirely, so it carries no value for that column.
    ''' Example: ErfassungsDatum 15.03.2012 is sent, 31.12.2009 is not.
    ''' </summary>
    Private Sub DatumFelderSetzen(ByRef sqlUpdate As Object, ByVal FeldName As String, ByVal Wert As Date)
        If UtilDate.NZ(Wert) > CDate("01.01.2010") Then
            sqlUpdate.AddFeldWithValue(FeldName, Wert)
        End If
    End Sub

    ''' <summary>
    ''' True when at least one KleinteilKopf row has this Nummer; a null count is treated as 0
    ''' through UtilInt.NZ with 0 as fallback.
    ''' </summary>
    Public Function AuftragIstVorhanden() As Boolean
        If UtilInt.NZ(RegieAuftrag.SqlConnector.DCount("Nummer", "KleinteilKopf", "Nummer='" & Replace(Me.Nummer, "'", "''") & "'"), 0) > 0 Then Return True Else Return False
    End Function

    ''' <summary>
    ''' Removes the appointment links whose VorgangNr_Regie is this Nummer plus exactly two trailing
    ''' characters.
    ''' </summary>
    Private Sub TerminDatenLöschen()
        ' In SQL Server, SUBSTRING starting at 0 returns one character less than the length given,
        ' so the comparison uses the first LEN - 2 characters. Example: "A100001" has length 7,
        ' SUBSTRING(s, 0, 6) returns "A1000", which matches Nummer "A1000".
        RegieAuftrag.SqlConnector.RunSql("DELETE FROM pm_Termin_Regie_Verknüpfung WHERE SUBSTRING(VorgangNr_Regie, 0, LEN(VorgangNr_Regie) - 1) ='" & Replace(Me.Nummer, "'", "''") & "'")
    End Sub

    ''' <summary>
    ''' Deletes everything tied to Nummer in a fixed order: positions, appointment data, hours,
    ''' appointment links, and the KleinteilKopf row last. Because the header goes last, a failure
    ''' in an earlier step leaves it in place, so AuftragIstVorhanden still finds the record and the
    ''' deletion can be run again.
    ''' </summary>
    Private Sub LöschenStart()
        ' Positionsdaten and TerminDaten are constructed with the same Nummer, so each helper
        ' works on this record's data only.
        Dim Pos As New Positionsdaten(Me.Nummer)
        Pos.DeleteAllePosition()
        'Termindaten löschen
        Dim tDat As New TerminDaten(Me.Nummer)
        tDat.Löschen(True)
        'Stundenzeiten löschen
        Dim St As New Stunden
        St.VorgangNummer = Me.Nummer
        St.StundenLöschen()
        TerminDatenLöschen()
        ' Header row removed only after all dependent data above has been deleted.
        RegieAuftrag.SqlConnector.RunSql("DELETE FROM KleinteilKopf WHERE Nummer='" & Replace(Me.Nummer, "'", "''") & "'")
    End Sub

    ''' <summary>
    ''' Does nothing when no KleinteilKopf row has this Nummer. With NurAuftragLöschen the record is
    ''' deleted without asking; otherwise a confirmation dialog is shown and deletion happens only
    ''' on a Yes answer. Any exception is shown in a message box and not passed to the caller.
    ''' </summary>
    Public Sub Löschen(Optional ByVal NurAuftragLöschen As Boolean = False)
        Try
            ' Checked first so that neither the dialog nor the dependent deletes run for a record
            ' that is not stored.
            If Me.AuftragIstVorhanden() = False Then Exit Sub
            If NurAuftragLöschen = True Then
                LöschenStart()
            Else
                Dim sqlCon = SqlConnect.GetSqlConNeu

                ' The dialog receives the Nummer and a question text naming it; SetInfoText has to
                ' be called before ShowDialog so the text is in place when the form opens.
                Dim frmLoeschen As New Quatero.Debitoren.Allgemein.frmDebitorLoeschenFrage()
                frmLoeschen.SetInfoText("REGIE_Del", 0, 1, "", Me.Nummer, True, True, True, False, "Wollen Sie den Regievorgang '" & Me.Nummer & "' wirklich löschen?" & vbCrLf & vbCrLf & "Buchungen...", False)
                frmLoeschen.ShowDialog()
                ' Any result other than EvrovanYes, including closing the dialog, leaves the
                ' record untouched.
                If frmLoeschen.Result = Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanYes Then
                    LöschenStart()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Adds every persisted property as a named field to the insert or update object passed in,
    ''' then executes it; the same list serves both cases, so a column added here is written on
    ''' insert and on update alike. Dates go through DatumFelderSetzen and may be left out. ID and
    ''' the properties noted above as in-memory only are not part of the list.
    ''' </summary>
    Private Sub DatenFelderSetzen(ByRef sqlUpdate As Object)
        ' Nummer is included in the update too, where it equals the value in the filter, so the
        ' key stays unchanged.
        sqlUpdate.AddFeldWithValue("Nummer", UtilString.NZ(Me.Nummer))
        sqlUpdate.AddFeldWithValue("Vortext", UtilString.NZ(Me.Vortext))
        sqlUpdate.AddFeldWithValue("Schlusstext", UtilString.NZ(Me.Schlusstext))
        sqlUpdate.AddFeldWithValue("Monteur", UtilString.NZ(Me.Monteur))
        sqlUpdate.AddFeldWithValue("AusstattungsNummer", UtilInt.NZ(Me.AusstattungsNummer))
        sqlUpdate.AddFeldWithValue("Bezeichnung", UtilString.NZ(Me.Bezeichnung))
        sqlUpdate.AddFeldWithValue("RechnungNummer", UtilString.NZ(Me.RechnungNummer))
        sqlUpdate.AddFeldWithValue("LieferscheinNummer", UtilString.NZ(Me.LieferscheinNummer))
        sqlUpdate.AddFeldWithValue("AngebotsNummer", UtilString.NZ(Me.AngebotsNummer))
        sqlUpdate.AddFeldWithValue("VorNummer", UtilString.NZ(Me.VorNummer))
        sqlUpdate.AddFeldWithValue("SchlussNummer", UtilString.NZ(Me.SchlussNummer))
        sqlUpdate.AddFeldWithValue("ZahlNummer", UtilString.NZ(Me.ZahlNummer))
        sqlUpdate.AddFeldWithValue("ZahlBedingung", UtilString.NZ(Me.ZahlBedingung))
        ' Routed through DatumFelderSetzen, so a date on or before 01.01.2010 is not sent with the
        ' statement.
        DatumFelderSetzen(sqlUpdate, "ErfassungsDatum", UtilDate.NZ(Me.ErfassungsDatum))
        DatumFelderSetzen(sqlUpdate, "RechnungsDatum", UtilDate.NZ(Me.RechnungsDatum))
        DatumFelderSetzen(sqlUpdate, "BuchungsDatum", UtilDate.NZ(Me.BuchungsDatum))
        sqlUpdate.AddFeldWithValue("SachbearbeiterNummer", UtilString.NZ(Me.SachbearbeiterNummer))
        sqlUpdate.AddFeldWithValue("LS_Gedruckt", UtilBool.NZ(Me.LS_Gedruckt))
        sqlUpdate.AddFeldWithValue("AG_Gedruckt", UtilBool.NZ(Me.AG_Gedruckt))
        sqlUpdate.AddFeldWithValue("RG_Gedruckt", UtilBool.NZ(Me.RG_Gedruckt))
        sqlUpdate.AddFeldWithValue("Gebucht", UtilBool.NZ(Me.Gebucht))
        sqlUpdate.AddFeldWithValue("Konto", UtilString.NZ(Me.Konto))
        sqlUpdate.AddFeldWithValue("GegenKonto", UtilString.NZ(Me.GegenKonto))
        sqlUpdate.AddFeldWithValue("Rabatt", UtilDouble.NZ(Me.Rabatt))
        sqlUpdate.AddFeldWithValue("Skonto", UtilDouble.NZ(Me.Skonto))
        sqlUpdate.AddFeldWithValue("Beschreibung", UtilString.NZ(Me.Beschreibung))
        sqlUpdate.AddFeldWithValue("DurchgeführteArbeiten", UtilString.NZ(Me.DurchgeführteArbeiten))
        sqlUpdate.AddFeldWithValue("KalkulationsArt", UtilString.NZ(Me.KalkulationsArt))
        ' A few values, such as this one and the numeric ones below, are passed without an NZ
        ' helper, so whatever the property holds is sent as it stands.
        sqlUpdate.AddFeldWithValue("KalkulationNettoPreis", Me.KalkulationNettoPreis)
        sqlUpdate.AddFeldWithValue("KalkulationsMulti", Me.KalkulationsMulti)
        ' The enum is stored as its integer value, matching how DatenLesen reads it back.
        sqlUpdate.AddFeldWithValue("Art", UtilInt.NZ(Me.Art))
        sqlUpdate.AddFeldWithValue("SkontoZiel", Me.SkontoZiel)
        sqlUpdate.AddFeldWithValue("ZahlungZiel", Me.ZahlungZiel)
        sqlUpdate.AddFeldWithValue("Abgeschlossen", UtilBool.NZ(Me.Abgeschlossen))
        sqlUpdate.AddFeldWithValue("Kopieren", UtilBool.NZ(Me.Kopieren))
        sqlUpdate.AddFeldWithValue("Bezahlt", UtilBool.NZ(Me.Bezahlt))
        sqlUpdate.AddFeldWithValue("GutschriftsNummer", UtilString.NZ(Me.GutschriftsNummer))
        sqlUpdate.AddFeldWithValue("MWST", Me.MWST)
        sqlUpdate.AddFeldWithValue("Sachbearbeiter", UtilString.NZ(Me.Sachbearbeiter))
        ' The only string passed through NZLeft with a length of 10 instead of plain NZ.
        sqlUpdate.AddFeldWithValue("ArbeitsAuftragsNummer", UtilString.NZLeft(Me.ArbeitsAuftragsNummer, 10))
        sqlUpdate.AddFeldWithValue("ArbeitsauftragBemerkung", UtilString.NZ(Me.ArbeitsauftragBemerkung))
        sqlUpdate.AddFeldWithValue("HistorieText", UtilString.NZ(Me.HistorieText))
        sqlUpdate.AddFeldWithValue("MesswerteText", UtilString.NZ(Me.MesswerteText))
        sqlUpdate.AddFeldWithValue("AusstattungText", UtilString.NZ(Me.AusstattungText))
        sqlUpdate.AddFeldWithValue("WartungsAuftragsNummer", UtilString.NZ(Me.WartungsAuftragsNummer))
        sqlUpdate.AddFeldWithValue("Hauswährung", Me.Hauswährung)
        sqlUpdate.AddFeldWithValue("Druckwährung", Me.Druckwährung)
        sqlUpdate.AddFeldWithValue("PreisGruppe", UtilString.NZ(Me.PreisGruppe))
        sqlUpdate.AddFeldWithValue("MwstDruck", Me.MwstDruck)
        sqlUpdate.AddFeldWithValue("Gewerk", UtilString.NZ(Me.Gewerk))
        sqlUpdate.AddFeldWithValue("SonderBemerkung", UtilString.NZ(Me.SonderBemerkung))
        sqlUpdate.AddFeldWithValue("VorherAnrufen", UtilBool.NZ(Me.VorherAnrufen))
        ' Only Erteilt_Am is written; the ErteiltAm property, loaded from the same column, does
        ' not take part in saving.
        DatumFelderSetzen(sqlUpdate, "Erteilt_Am", UtilDate.NZ(Me.Erteilt_Am))
        sqlUpdate.AddFeldWithValue("Erteilt_Durch", Me.Erteilt_Durch)
        sqlUpdate.AddFeldWithValue("Erteilt_Wie", Me.Erteilt_Wie)
        sqlUpdate.AddFeldWithValue("ABA_Status", UtilString.NZ(Me.ABA_Status))
        sqlUpdate.AddFeldWithValue("Kostenstelle_1", UtilString.NZ(Me.Kostenstelle_1))
        sqlUpdate.AddFeldWithValue("Kostenstelle_2", UtilString.NZ(Me.Kostenstelle_2))
        sqlUpdate.AddFeldWithValue("Termin", UtilString.NZ(Me.Termin))
        sqlUpdate.AddFeldWithValue("Zeit", UtilString.NZ(Me.Zeit))
        sqlUpdate.AddFeldWithValue("Rechnungskopien", Me.Rechnungskopien)
        sqlUpdate.AddFeldWithValue("BankEinzug", UtilBool.NZ(Me.BankEinzug))
        sqlUpdate.AddFeldWithValue("Bankname", UtilString.NZ(Me.Bankname))
        sqlUpdate.AddFeldWithValue("BLZ", UtilString.NZ(Me.BLZ))
        sqlUpdate.AddFeldWithValue("BankKonto", UtilString.NZ(Me.BankKonto))
        sqlUpdate.AddFeldWithValue("KontoInhaber", UtilString.NZ(Me.KontoInhaber))
        sqlUpdate.AddFeldWithValue("FälligkeitsID", Me.FälligkeitsID)
        sqlUpdate.AddFeldWithValue("InterneInfo", UtilString.NZ(Me.InterneInfo))
        sqlUpdate.AddFeldWithValue("LagerBuchen", UtilBool.NZ(Me.LagerBuchen))
        sqlUpdate.AddFeldWithValue("WieBezahlt", Me.WieBezahlt)
        ' ArbeitAnfang and ArbeitEnde are passed straight to DatumFelderSetzen without
        ' UtilDate.NZ, which makes no difference for a Date value that is already set.
        DatumFelderSetzen(sqlUpdate, "ArbeitAnfang", Me.ArbeitAnfang)
        DatumFelderSetzen(sqlUpdate, "ArbeitEnde", Me.ArbeitEnde)
        sqlUpdate.AddFeldWithValue("Mareon_Auftrag", Me.Mareon_Auftrag)
        sqlUpdate.AddFeldWithValue("Mareon_AuftragsTyp", UtilString.NZ(Me.Mareon_AuftragsTyp))
        sqlUpdate.AddFeldWithValue("Mareon_RechnungsTyp", UtilString.NZ(Me.Mareon_RechnungsTyp))
        sqlUpdate.AddFeldWithValue("Mareon_EPSchlüssel", UtilString.NZ(Me.Mareon_EPSchlüssel))
        sqlUpdate.AddFeldWithValue("Mareon_JobNummer", UtilString.NZ(Me.Mareon_JobNummer))
        sqlUpdate.AddFeldWithValue("Mareon_InvoiceMareon", UtilString.NZ(Me.Mareon_InvoiceMareon))
        sqlUpdate.AddFeldWithValue("Mareon_InvoiceERP", UtilString.NZ(Me.Mareon_InvoiceERP))
        sqlUpdate.AddFeldWithValue("Mareon_InvoiceAmount", Me.Mareon_InvoiceAmount)
        sqlUpdate.AddFeldWithValue("Mareon_RechnungGesendet", Me.Mareon_RechnungGesendet)
        sqlUpdate.AddFeldWithValue("Mareon_RechnungStatus", UtilString.NZ(Me.Mareon_RechnungStatus))
        sqlUpdate.AddFeldWithValue("Mareon_Schätzkosten", Me.Mareon_Schätzkosten)
        sqlUpdate.AddFeldWithValue("ZuHändenDrucken", UtilBool.NZ(Me.ZuHändenDrucken))
        sqlUpdate.AddFeldWithValue("Kupferpreis", Me.Kupferpreis)
        sqlUpdate.AddFeldWithValue("ProvisionsEmpfänger", Me.ProvisionsEmpfänger)
        sqlUpdate.AddFeldWithValue("ProvisionsSatz", Me.ProvisionsSatz)
        ' Reads through the property getter, so the stored value is the NZLeft-normalised one.
        sqlUpdate.AddFeldWithValue("LfdNr_Termin", UtilString.NZ(Me.LfdNr_Termin))
        DatumFelderSetzen(sqlUpdate, "RG_GedrucktAm", UtilDate.NZ(Me.RG_GedrucktAm))
        DatumFelderSetzen(sqlUpdate, "AG_GedrucktAm", UtilDate.NZ(Me.AG_GedrucktAm))
        DatumFelderSetzen(sqlUpdate, "LS_GedrucktAm", UtilDate.NZ(Me.LS_GedrucktAm))
        sqlUpdate.AddFeldWithValue("ProjektNummer", UtilString.NZ(Me.ProjektNummer))
        sqlUpdate.AddFeldWithValue("Kommission", UtilString.NZ(Me.Kommission))
        sqlUpdate.AddFeldWithValue("PDA_Status", Me.PDA_Status)
        DatumFelderSetzen(sqlUpdate, "Datum_Abgleich", UtilDate.NZ(Me.Datum_Abgleich))
        sqlUpdate.AddFeldWithValue("BilderDrucken", UtilBool.NZ(Me.BilderDrucken))
        sqlUpdate.AddFeldWithValue("Leerzeilen", Me.Leerzeilen)
        sqlUpdate.AddFeldWithValue("AB_Gedruckt", UtilBool.NZ(Me.AB_Gedruckt))
        sqlUpdate.AddFeldWithValue("AuftragsNummer", UtilString.NZ(Me.AuftragsNummer))
        sqlUpdate.AddFeldWithValue("Para35aTextDrucken", UtilBool.NZ(Me.Para35aTextDrucken))
        sqlUpdate.AddFeldWithValue("BearbeitungSperren", UtilBool.NZ(Me.BearbeitungSperren))
        DatumFelderSetzen(sqlUpdate, "AuftragErhaltenAm", Me.AuftragErhaltenAm)
        DatumFelderSetzen(sqlUpdate, "AuftragGedrucktAm", UtilDate.NZ(Me.AuftragGedrucktAm))
        DatumFelderSetzen(sqlUpdate, "GutschriftGedrucktAm", UtilDate.NZ(Me.GutschriftGedrucktAm))
        sqlUpdate.AddFeldWithValue("AuftragGedruckt", UtilBool.NZ(Me.AuftragGedruckt))
        sqlUpdate.AddFeldWithValue("GutschriftGedruckt", UtilBool.NZ(Me.GutschriftGedruckt))
        sqlUpdate.AddFeldWithValue("VertretenDurch", UtilString.NZ(Me.VertretenDurch))
        sqlUpdate.AddFeldWithValue("GesamtBetrag", UtilDouble.NZ(Me.GesamtBetrag))
        sqlUpdate.AddFeldWithValue("VomMonteurFreigegeben", UtilBool.NZ(Me.VomMonteurFreigegeben))
        sqlUpdate.AddFeldWithValue("ZurVerrechnungFreigegeben", UtilBool.NZ(Me.ZurVerrechnungFreigegeben))
        DatumFelderSetzen(sqlUpdate, "ArbeitsAuftragGedrucktAm", UtilDate.NZ(Me.ArbeitsAuftragGedrucktAm))
        sqlUpdate.AddFeldWithValue("ArbeitsAuftragGedruckt", UtilBool.NZ(Me.ArbeitsAuftragGedruckt))
        DatumFelderSetzen(sqlUpdate, "Lieferdatum", UtilDate.NZ(Me.Lieferdatum))
        DatumFelderSetzen(sqlUpdate, "LeistungsDatum", UtilDate.NZ(Me.LeistungsDatum))
        sqlUpdate.AddFeldWithValue("AktuelleTerminNr", UtilString.NZ(Me.AktuelleTerminNr))
        sqlUpdate.AddFeldWithValue("IDBankverbindung", UtilInt.NZ(Me.IDBankverbindung))
        sqlUpdate.AddFeldWithValue("Vor_BestellNrUnter", UtilBool.NZ(Me.Vor_BestellNrUnter))
        sqlUpdate.AddFeldWithValue("Vor_LangtextDrucken", UtilBool.NZ(Me.Vor_LangtextDrucken))
        sqlUpdate.AddFeldWithValue("Vor_ÜberträgeDrucken", UtilBool.NZ(Me.Vor_ÜberträgeDrucken))
        sqlUpdate.AddFeldWithValue("Vor_MengenEinheitDrucken", UtilBool.NZ(Me.Vor_MengenEinheitDrucken))
        sqlUpdate.AddFeldWithValue("Vor_MengenEinheitExtraZeile", UtilBool.NZ(Me.Vor_MengenEinheitExtraZeile))
        sqlUpdate.AddFeldWithValue("Vor_RabattTextDrucken", UtilBool.NZ(Me.Vor_RabattTextDrucken))
        sqlUpdate.AddFeldWithValue("Vor_VorgangsNrUnter", UtilBool.NZ(Me.Vor_VorgangsNrUnter))
        sqlUpdate.AddFeldWithValue("Vor_VorDruckPositionieren", UtilBool.NZ(Me.Vor_VorDruckPositionieren))
        sqlUpdate.AddFeldWithValue("Vor_LSMitPreise", UtilBool.NZ(Me.Vor_LSMitPreise))
        sqlUpdate.AddFeldWithValue("Vor_AbAdresseImmerDrucken", UtilBool.NZ(Me.Vor_AbAdresseImmerDrucken))
        sqlUpdate.AddFeldWithValue("Vor_ExterneBemerkungDrucken", UtilBool.NZ(Me.Vor_ExterneBemerkungDrucken))
        sqlUpdate.AddFeldWithValue("Vor_TeilRechnungMitMwst", UtilBool.NZ(Me.Vor_TeilRechnungMitMwst))
        sqlUpdate.AddFeldWithValue("Vor_Druckvorlage", UtilInt.NZ(Me.Vor_Druckvorlage))
        sqlUpdate.AddFeldWithValue("Zeitspanne", Me.Zeitspanne)
        sqlUpdate.AddFeldWithValue("MobilErfasst", UtilBool.NZ(Me.MobilErfasst))
        sqlUpdate.AddFeldWithValue("ZuschlagMulti", UtilDouble.NZ(Me.ZuschlagMulti))
        sqlUpdate.AddFeldWithValue("ListeMulti", UtilDouble.NZ(Me.ListeMulti))
        sqlUpdate.AddFeldWithValue("Vor_LeerzeilenImPaket", Me.Vor_LeerzeilenImPaket)
        sqlUpdate.AddFeldWithValue("Termin_Dauer", Me.Termin_Dauer)
        sqlUpdate.AddFeldWithValue("Termin_Art", Me.Termin_Art)
        sqlUpdate.AddFeldWithValue("ArbeitenAbgeschlossen", UtilBool.NZ(Me.ArbeitenAbgeschlossen))
        sqlUpdate.AddFeldWithValue("ArbeitenNochOffen", UtilBool.NZ(Me.ArbeitenNochOffen))
        sqlUpdate.AddFeldWithValue("StundenberichtPDF", Me.StundenberichtPDF)
        sqlUpdate.AddFeldWithValue("Mareon_Barcode", Me.Mareon_Barcode)
        sqlUpdate.AddFeldWithValue("Mareon_estg35a", Me.Mareon_estg35a)
        sqlUpdate.AddFeldWithValue("Mareon_RealJobNummer", Me.Mareon_RealJobNummer)
        sqlUpdate.AddFeldWithValue("Mareon_Mieterschaden", Me.Mareon_Mieterschaden)
        sqlUpdate.AddFeldWithValue("Mareon_Versicherungsfall", UtilBool.NZ(Me.Mareon_Versicherungsfall))
        sqlUpdate.AddFeldWithValue("Vor_PosWahlfrei", UtilBool.NZ(Me.Vor_PosWahlfrei))
        ' Always sent, with 01.01.1900 as fallback, because it does not go through the 2010 filter
        ' in DatumFelderSetzen.
        sqlUpdate.AddFeldWithValue("ErinnerungAm", UtilDate.NZ(Me.ErinnerungAm, CDate("01.01.1900")))
        sqlUpdate.AddFeldWithValue("Erinnern", UtilBool.NZ(Me.Erinnern))
        sqlUpdate.AddFeldWithValue("SkontoZielZuMonatsEnde", UtilBool.NZ(Me.SkontoZielZuMonatsEnde))
        sqlUpdate.AddFeldWithValue("ZahlzielZuMonatsEnde", UtilBool.NZ(Me.ZahlzielZuMonatsEnde))
        sqlUpdate.AddFeldWithValue("AW_Taktung", UtilInt.NZ(Me.AW_Taktung))
        ' The statement runs only here, after all fields have been added; a failure surfaces as an
        ' exception to DatenSchreiben.
        sqlUpdate.Execute()
    End Sub

    ''' <summary>
    ''' Writes the record to KleinteilKopf, inserting it when no row with this Nummer exists and
    ''' updating that row otherwise. Returns False and shows the error in a message box when any
    ''' step throws.
    ''' </summary>
    Public Function DatenSchreiben() As Boolean
        Dim Result As Boolean = True 'Bis hierher sei alles gut.
        Try
            ' An empty lookup result means no row with this Nummer yet, so the insert branch is
            ' taken; the same quote doubling as elsewhere is applied to the key.
            If UtilString.IsStringLeer(RegieAuftrag.SqlConnector.DLookUp("Nummer", "KleinteilKopf", "Nummer='" & Replace(Me.Nummer, "'", "''") & "'")) Then
                ' SqlShortInsert and SqlShortUpdate are both handed to DatenFelderSetzen, which
                ' takes its parameter As Object and relies on each having AddFeldWithValue and
                ' Execute.
                Dim sqlUpdate As New SqlShortInsert("KleinteilKopf")
                DatenFelderSetzen(sqlUpdate)
            Else
                ' The filter limits the update to the row whose Nummer matches this record.
                Dim sqlUpdate As New SqlShortUpdate("KleinteilKopf", "Nummer='" & Replace(Me.Nummer, "'", "''") & "'")
                DatenFelderSetzen(sqlUpdate)
            End If
            Result = True
        Catch ex As Exception
            Quatero.Basis.Forms.EvrovanMsgBox.Show(ex.ToString)
            Result = False
        End Try
        Return Result
    End Function

    ''' <summary>
    ''' Leaves Nummer unset; it has to be assigned, directly or by DatenLesen, before
    ''' DatenSchreiben, Löschen or AuftragIstVorhanden can target a row.
    ''' </summary>
    Public Sub New()
    End Sub


    ''' <summary>
    ''' Sets only the key; the other properties keep their defaults until DatenLesen fills them.
    ''' </summary>
    Public Sub New(ByVal VorgangsNummer As String)
        Me.Nummer = VorgangsNummer
    End Sub

End Class
