' Wraps one row of the typed KleinteilKopf table in a bindable entity whose column properties read
' and write either that row or a private backing field. The choice is made on every access: with
' no row attached, or with TempMode set, a property uses its backing field; otherwise it uses the
' row's column. CopyToTemp fills this entity's backing fields from another entity's public
' properties, and CopyFromTemp pushes another entity's backing fields through this entity's
' setters. SaveChanges writes the row to the database through a table adapter. Most setters raise
' PropertyChanged, and some also ask the parent Regieauftrag to reload its project list.
Imports System.ComponentModel
Imports Quatero.Basis
Imports Quatero.Basis.DataSets


''' <summary>
''' The class is both a view over a live database row and a detached buffer for edits. Each property
''' checks objRow and TempMode on every get and set, so flipping TempMode switches the whole entity
''' between the two stores at once without copying anything. Moving values between the stores has to
''' be done explicitly with CopyToTemp and CopyFromTemp.
''' </summary>
<Serializable()> _
Public Class clsKleinteilKopfEntity
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Typed row that the entity reads and writes while TempMode is off. It is set by the
    ''' constructor and by the Row setter, and it may be Nothing; the properties that test it then
    ''' fall back to their backing fields. IDBankverbindung and MinutenProArbeitswert dereference it
    ''' without that test, so they need a row attached.
    ''' </summary>
    Private objRow As tblKleinteilKopf.KleinteilKopfRow

    ''' <summary>
    ''' Exposes the wrapped row so callers can attach or replace it after construction. No property
    ''' caches row values, so replacing the row changes what every row-backed property returns on
    ''' its next read.
    ''' </summary>
    Public Property Row As tblKleinteilKopf.KleinteilKopfRow
        Get
            Return objRow
        End Get
        Set(value As tblKleinteilKopf.KleinteilKopfRow)
            objRow = value
            ' Only the name "Row" is announced. Bindings to single columns such as Nummer are not
            ' told that their values now come from a different row, so a caller that swaps rows
            ' and needs those bindings refreshed must raise their names through PropertyChanged or
            ' rebind.
            PropertyChanged("Row")
        End Set
    End Property

    ''' <summary>
    ''' Persists the current row through a newly created table adapter. Only what is in the row is
    ''' written. Values held in backing fields, because TempMode is on or no row was attached, are
    ''' not saved until they have been moved into the row, for example by switching TempMode off and
    ''' calling CopyFromTemp.
    ''' </summary>
    Public Sub SaveChanges()
        ' A new adapter is created for each call, so no adapter or connection state is kept
        ' between saves; the adapter's own connection settings decide which database is used.
        Dim Ad As New tblKleinteilKopfTableAdapters.KleinteilKopfTableAdapter
        ' Update on a single DataRow issues an INSERT, UPDATE or DELETE according to the row's
        ' RowState, and an unchanged row produces no command. A row must be attached before this
        ' is called.
        Ad.Update(Row)
        Ad = Nothing
    End Sub

    ''' <summary>
    ''' Alias for the AW_Taktung column that always works on the row, ignoring TempMode and the
    ''' shtAW_Taktung backing field, so it needs a row attached. It announces
    ''' "MinutenProArbeitswert" but not "AW_Taktung", and the AW_Taktung property announces only its
    ''' own name. A binding on one of the two names is therefore not told when the value is changed
    ''' through the other.
    ''' </summary>
    Public Property MinutenProArbeitswert As Short

        Get
            Return Row.AW_Taktung
        End Get
        Set(value As Short)
            Row.AW_Taktung = value
            PropertyChanged("MinutenProArbeitswert")
        End Set

    End Property

    ' Temporäre Werte
    Public Property TempMode As Boolean

    ''' <summary>
    ''' Copies Src's backing fields into this entity through its public setters, so where each value
    ''' lands depends on this entity's own mode: into objRow when a row is attached and TempMode is
    ''' off, otherwise into this entity's backing fields. Src's TempMode and row are ignored,
    ''' because its fields are read directly, which private access within the same class allows.
    ''' Each assignment raises its PropertyChanged, and the setters that request a parent reload do
    ''' so once per such field.
    ''' </summary>
    Public Sub CopyFromTemp(Src As clsKleinteilKopfEntity)
        ' Src may be this same instance. Switching TempMode off and then calling CopyFromTemp(Me)
        ' moves the entity's own buffered values into its row, since the fields are read while the
        ' setters now target the row.
        Nummer = Src.strNummer
        ' Bezeichnung is the first of the fields whose setter also calls
        ' Regieauftrag.SetProjektAuswahllisteReload when a parent is set; RechnungNummer,
        ' LieferscheinNummer and AngebotsNummer on the next lines do the same.
        Bezeichnung = Src.strBezeichnung
        RechnungNummer = Src.strRechnungNummer
        LieferscheinNummer = Src.strLieferscheinNummer
        AngebotsNummer = Src.strAngebotsNummer
        ' The Byte field feeds the Byte property Gruppe, so the value is limited to 0 through 255
        ' in both modes.
        Gruppe = Src.bytGruppe
        KundenNummer = Src.intKundenNummer
        Anrede = Src.strAnrede
        ' Name1 to Name3 are written one by one, each raising its own notification; none of them
        ' requests the parent reload.
        Name1 = Src.strName1
        Name2 = Src.strName2
        Name3 = Src.strName3
        Strasse = Src.strStrasse
        PLZ = Src.strPLZ
        Ort = Src.strOrt
        VorNummer = Src.strVorNummer
        VorText = Src.strVorText
        SchlussNummer = Src.strSchlussNummer
        SchlussText = Src.strSchlussText
        ZahlNummer = Src.strZahlNummer
        ZahlBedingung = Src.strZahlBedingung
        ' ErfassungsDatum is a plain DateTime on both sides, so whatever the source field holds,
        ' DateTime.MinValue if it was never set, is written to the target unchanged.
        ErfassungsDatum = Src.datErfassungsDatum
        ' Src's DateTime field widens to the nullable property type, so this copy always passes a
        ' value and never Nothing. A backing field that was never filled carries DateTime.MinValue
        ' into the row.
        RechnungsDatum = Src.datRechnungsDatum
        BuchungsDatum = Src.datBuchungsDatum
        SachbearbeiterNummer = Src.strSachbearbeiterNummer
        LS_Gedruckt = Src.blnLS_Gedruckt
        AG_Gedruckt = Src.blnAG_Gedruckt
        RG_Gedruckt = Src.blnRG_Gedruckt
        Gebucht = Src.blnGebucht
        Konto = Src.strKonto
        GegenKonto = Src.strGegenKonto
        ' Rabatt and Skonto are copied as raw Double values; nothing on this path rounds them or
        ' checks their range.
        Rabatt = Src.dblRabatt
        Skonto = Src.dblSkonto
        Beschreibung = Src.strBeschreibung
        KalkulationsArt = Src.strKalkulationsArt
        KalkulationNettoPreis = Src.strKalkulationNettoPreis
        KalkulationsMulti = Src.dblKalkulationsMulti
        ' Art is copied as an Integer, and its setter writes it to the row without a cast, unlike
        ' SkontoZiel and ZahlungZiel on the next lines, whose setters narrow to Short.
        Art = Src.intArt
        ' In row mode the SkontoZiel setter applies CShort, so a buffered value outside -32768 to
        ' 32767 throws OverflowException here. The copy then stops part way, and the fields
        ' assigned before this line stay written.
        SkontoZiel = Src.intSkontoZiel
        ZahlungZiel = Src.intZahlungZiel
        ' VorgangsNummer is written without a reload request, unlike the number fields at the top
        ' of the list.
        VorgangsNummer = Src.strVorgangsNummer
        Abgeschlossen = Src.blnAbgeschlossen
        Kopieren = Src.blnKopieren
        Bezahlt = Src.blnBezahlt
        ' GutschriftsNummer is another setter that requests the parent reload.
        GutschriftsNummer = Src.strGutschriftsNummer
        ' The B_ fields begin here; they are copied on their own, and nothing links them to the
        ' main address fields above.
        B_KundenNummer = Src.intB_KundenNummer
        B_Gruppe = Src.intB_Gruppe
        B_Anrede = Src.strB_Anrede
        B_Name1 = Src.strB_Name1
        B_Name2 = Src.strB_Name2
        B_Name3 = Src.strB_Name3
        B_Strasse = Src.strB_Strasse
        B_PLZ = Src.strB_PLZ
        B_Ort = Src.strB_Ort
        MWST = Src.dblMWST
        ' If this lands in the row, the setter keeps only the first 30 characters, so a
        ' 35-character value is stored as its first 30. If it lands in a backing field, the full
        ' text is kept.
        Sachbearbeiter = Src.strSachbearbeiter
        ' ArbeitsAuftragsNummer requests the parent reload as well.
        ArbeitsAuftragsNummer = Src.strArbeitsAuftragsNummer
        ArbeitsauftragBemerkung = Src.strArbeitsauftragBemerkung
        Monteur = Src.strMonteur
        AusstattungsNummer = Src.intAusstattungsNummer
        WartungsAuftragsNummer = Src.strWartungsAuftragsNummer
        ' Hauswährung and Druckwährung both pass through CShort in row mode, so the same Short
        ' range applies to them as to SkontoZiel.
        Hauswährung = Src.intHauswährung
        Druckwährung = Src.intDruckwährung
        Suchname = Src.strSuchname
        PreisGruppe = Src.strPreisGruppe
        MwstDruck = Src.intMwstDruck
        Gewerk = Src.strGewerk
        Telefon = Src.strTelefon
        B_Telefon = Src.strB_Telefon
        SonderBemerkung = Src.strSonderBemerkung
        VorherAnrufen = Src.blnVorherAnrufen
        ' Erteilt_Am widens from a DateTime field just like RechnungsDatum, so the row receives a
        ' real value here even when the source never set one.
        Erteilt_Am = Src.datErteilt_Am
        Erteilt_Durch = Src.strErteilt_Durch
        Erteilt_Wie = Src.strErteilt_Wie
        ABA_Status = Src.strABA_Status
        Kostenstelle_1 = Src.strKostenstelle_1
        Kostenstelle_2 = Src.strKostenstelle_2
        Termin = Src.strTermin
        Zeit = Src.strZeit
        ' Rechnungskopien is narrowed with CShort in row mode, so a buffered count above 32767
        ' throws and ends the copy.
        Rechnungskopien = Src.intRechnungskopien
        Bankeinzug = Src.blnBankEinzug
        Bankname = Src.strBankname
        BLZ = Src.strBLZ
        BankKonto = Src.strBankKonto
        KontoInhaber = Src.strKontoInhaber
        ' ID is copied like any other column. In row mode this overwrites the row's ID with the
        ' source field. If the source buffer was filled by CopyToTemp from the same record, the
        ' value stays the same.
        ID = Src.intID
        FälligkeitsID = Src.intFälligkeitsID
        InterneInfo = Src.strInterneInfo
        LagerBuchen = Src.blnLagerBuchen
        B_Suchname = Src.strB_Suchname
        WieBezahlt = Src.intWieBezahlt
        ' ArbeitAnfang's backing field has no initializer. Unlike the printed-date fields further
        ' down, an unset buffer carries DateTime.MinValue into the row, not the #12/31/1899#
        ' literal that the getter maps to Nothing.
        ArbeitAnfang = Src.datArbeitAnfang
        ArbeitEnde = Src.datArbeitEnde
        Mareon_Auftrag = Src.blnMareon_Auftrag
        Mareon_AuftragsTyp = Src.strMareon_AuftragsTyp
        Mareon_RechnungsTyp = Src.strMareon_RechnungsTyp
        Mareon_EPSchlüssel = Src.strMareon_EPSchlüssel
        Mareon_JobNummer = Src.strMareon_JobNummer
        Mareon_InvoiceMareon = Src.strMareon_InvoiceMareon
        Mareon_InvoiceERP = Src.strMareon_InvoiceERP
        Mareon_InvoiceAmount = Src.dblMareon_InvoiceAmount
        Mareon_RechnungGesendet = Src.blnMareon_RechnungGesendet
        Mareon_RechnungStatus = Src.strMareon_RechnungStatus
        Mareon_Schätzkosten = Src.dblMareon_Schätzkosten
        ZuHändenDrucken = Src.blnZuHändenDrucken
        Kupferpreis = Src.dblKupferpreis
        ProvisionsEmpfänger = Src.intProvisionsEmpfänger
        ' Setting ProvisionsSatz also announces "ProvisionsSatzProzent", so views bound to the
        ' percent form refresh during the copy as well.
        ProvisionsSatz = Src.dblProvisionsSatz
        LfdNr_Termin = Src.strLfdNr_Termin
        P_Suchname = Src.strP_Suchname
        P_KundenNummer = Src.intP_KundenNummer
        P_Gruppe = Src.intP_Gruppe
        P_Anrede = Src.strP_Anrede
        P_Name1 = Src.strP_Name1
        P_Name2 = Src.strP_Name2
        P_Name3 = Src.strP_Name3
        P_Strasse = Src.strP_Strasse
        P_PLZ = Src.strP_PLZ
        P_Ort = Src.strP_Ort
        P_Telefon = Src.strP_Telefon
        WB_KundenNummer = Src.intWB_KundenNummer
        WB_Gruppe = Src.intWB_Gruppe
        RG_GedrucktAm = Src.datRG_GedrucktAm
        ' AG_GedrucktAm's buffer starts at #12/31/1899#, and its row-mode getter reads that
        ' literal as Nothing. An untouched buffer copied here is therefore read back as Nothing
        ' afterwards.
        AG_GedrucktAm = Src.datAG_GedrucktAm
        LS_GedrucktAm = Src.datLS_GedrucktAm
        ProjektNummer = Src.strProjektNummer
        Kommission = Src.strKommission
        PDA_Status = Src.intPDA_Status
        Datum_Abgleich = Src.datDatum_Abgleich
        BilderDrucken = Src.blnBilderDrucken
        Handy = Src.strHandy
        B_Handy = Src.strB_Handy
        Leerzeilen = Src.intLeerzeilen
        AB_Gedruckt = Src.blnAB_Gedruckt
        Land = Src.strLand
        B_Land = Src.strB_Land
        P_Land = Src.strP_Land
        AuftragsNummer = Src.strAuftragsNummer
        Para35aTextDrucken = Src.blnPara35aTextDrucken
        BearbeitungSperren = Src.blnBearbeitungSperren
        AuftragErhaltenAm = Src.datAuftragErhaltenAm
        AuftragGedrucktAm = Src.datAuftragGedrucktAm
        AuftragGedruckt = Src.blnAuftragGedruckt
        VertretenDurch = Src.strVertretenDurch
        ' GesamtBetrag is copied as a stored number; this class never recomputes it from other
        ' columns.
        GesamtBetrag = Src.dblGesamtBetrag
        GutschriftGedrucktAm = Src.datGutschriftGedrucktAm
        GutschriftGedruckt = Src.blnGutschriftGedruckt
        VomMonteurFreigegeben = Src.blnVomMonteurFreigegeben
        ZurVerrechnungFreigegeben = Src.blnZurVerrechnungFreigegeben
        ' ArbeitsAuftragGedrucktAm is a plain DateTime property, so the field value is sent as it
        ' is, including the #12/31/1899# initial value of an untouched buffer.
        ArbeitsAuftragGedrucktAm = Src.datArbeitsAuftragGedrucktAm
        ArbeitsAuftragGedruckt = Src.blnArbeitsAuftragGedruckt
        Lieferdatum = Src.datLieferdatum
        LeistungsDatum = Src.datLeistungsDatum
        AktuelleTerminNr = Src.strAktuelleTerminNr
        Vor_BestellNrUnter = Src.blnVor_BestellNrUnter
        Vor_LangtextDrucken = Src.blnVor_LangtextDrucken
        Vor_ÜberträgeDrucken = Src.blnVor_ÜberträgeDrucken
        Vor_MengenEinheitDrucken = Src.blnVor_MengenEinheitDrucken
        Vor_MengenEinheitExtraZeile = Src.blnVor_MengenEinheitExtraZeile
        Vor_RabattTextDrucken = Src.blnVor_RabattTextDrucken
        Vor_VorgangsNrUnter = Src.blnVor_VorgangsNrUnter
        Vor_VorDruckPositionieren = Src.blnVor_VorDruckPositionieren
        Vor_LSMitPreise = Src.blnVor_LSMitPreise
        Vor_AbAdresseImmerDrucken = Src.blnVor_AbAdresseImmerDrucken
        Vor_ExterneBemerkungDrucken = Src.blnVor_ExterneBemerkungDrucken
        Vor_TeilRechnungMitMwst = Src.blnVor_TeilRechnungMitMwst
        ' Vor_Druckvorlage is an Integer passed to the row with no cast, unlike Leerzeilen above,
        ' which is narrowed with CShort.
        Vor_Druckvorlage = Src.intVor_Druckvorlage
        Zeitspanne = Src.strZeitspanne
        MobilErfasst = Src.blnMobilErfasst
        ZuschlagMulti = Src.dblZuschlagMulti
        ListeMulti = Src.dblListeMulti
        Vor_LeerzeilenImPaket = Src.blnVor_LeerzeilenImPaket
        Termin_Dauer = Src.dblTermin_Dauer
        Termin_Art = Src.intTermin_Art
        ArbeitenAbgeschlossen = Src.blnArbeitenAbgeschlossen
        ArbeitenNochOffen = Src.blnArbeitenNochOffen
        StundenberichtPDF = Src.strStundenberichtPDF
        Mareon_Barcode = Src.strMareon_Barcode
        Mareon_estg35a = Src.intMareon_estg35a
        Mareon_RealJobNummer = Src.strMareon_RealJobNummer
        Mareon_Mieterschaden = Src.blnMareon_Mieterschaden
        Mareon_Versicherungsfall = Src.blnMareon_Versicherungsfall
        Vor_PosWahlfrei = Src.blnVor_PosWahlfrei
        Mareon_RealSubUNR = Src.strMareon_RealSubUNR
        Mareon_SubUNR = Src.strMareon_SubUNR
        ' These free-text columns pass through setters that apply no length limit, unlike
        ' Sachbearbeiter.
        DurchgeführteArbeiten = Src.strDurchgeführteArbeiten
        HistorieText = Src.strHistorieText
        MesswerteText = Src.strMesswerteText
        AusstattungText = Src.strAusstattungText
        Name4 = Src.strName4
        B_Name4 = Src.strB_Name4
        ' Last copied member. IDBankverbindung, AW_Taktung and MinutenProArbeitswert are not in
        ' the list, so they keep whatever this entity already had; TempMode and Regieauftrag are
        ' not copied either.
        SammelRgNr = Src.strSammelRgNr

    End Sub

    ''' <summary>
    ''' Fills this entity's backing fields from Src's public getters, the reverse direction of
    ''' CopyFromTemp. Src's getters pick the source: its row when Src has one and is not in
    ''' TempMode, otherwise Src's own backing fields. The fields are assigned directly, so no
    ''' PropertyChanged is raised and no reload is requested. The buffered values become visible
    ''' through this entity's properties only while it is in TempMode or has no row.
    ''' </summary>
    Public Sub CopyToTemp(Src As clsKleinteilKopfEntity)
        ' Direct field writes bypass the setters, so neither the 30-character cut on
        ' Sachbearbeiter nor the CShort narrowing of the Short columns is applied on this path.
        Me.strNummer = Src.Nummer
        Me.strBezeichnung = Src.Bezeichnung
        Me.strRechnungNummer = Src.RechnungNummer
        Me.strLieferscheinNummer = Src.LieferscheinNummer
        Me.strAngebotsNummer = Src.AngebotsNummer
        Me.bytGruppe = Src.Gruppe
        ' KundenNummer arrives through Src's getter. Parent reloads are only requested from
        ' setters, so none happens here.
        Me.intKundenNummer = Src.KundenNummer
        Me.strAnrede = Src.Anrede
        Me.strName1 = Src.Name1
        Me.strName2 = Src.Name2
        Me.strName3 = Src.Name3
        Me.strStrasse = Src.Strasse
        Me.strPLZ = Src.PLZ
        Me.strOrt = Src.Ort
        Me.strVorNummer = Src.VorNummer
        Me.strVorText = Src.VorText
        Me.strSchlussNummer = Src.SchlussNummer
        Me.strSchlussText = Src.SchlussText
        Me.strZahlNummer = Src.ZahlNummer
        Me.strZahlBedingung = Src.ZahlBedingung
        Me.datErfassungsDatum = Src.ErfassungsDatum
        Me.datRechnungsDatum = Src.RechnungsDatum
        Me.datBuchungsDatum = Src.BuchungsDatum
        Me.strSachbearbeiterNummer = Src.SachbearbeiterNummer
        Me.blnLS_Gedruckt = Src.LS_Gedruckt
        Me.blnAG_Gedruckt = Src.AG_Gedruckt
        Me.blnRG_Gedruckt = Src.RG_Gedruckt
        Me.blnGebucht = Src.Gebucht
        Me.strKonto = Src.Konto
        Me.strGegenKonto = Src.GegenKonto
        Me.dblRabatt = Src.Rabatt
        Me.dblSkonto = Src.Skonto
        Me.strBeschreibung = Src.Beschreibung
        Me.strKalkulationsArt = Src.KalkulationsArt
        Me.strKalkulationNettoPreis = Src.KalkulationNettoPreis
        Me.dblKalkulationsMulti = Src.KalkulationsMulti
        Me.intArt = Src.Art
        Me.intSkontoZiel = Src.SkontoZiel
        Me.intZahlungZiel = Src.ZahlungZiel
        Me.strVorgangsNummer = Src.VorgangsNummer
        Me.blnAbgeschlossen = Src.Abgeschlossen
        Me.blnKopieren = Src.Kopieren
        Me.blnBezahlt = Src.Bezahlt
        Me.strGutschriftsNummer = Src.GutschriftsNummer
        Me.intB_KundenNummer = Src.B_KundenNummer
        Me.intB_Gruppe = Src.B_Gruppe
        Me.strB_Anrede = Src.B_Anrede
        Me.strB_Name1 = Src.B_Name1
        Me.strB_Name2 = Src.B_Name2
        Me.strB_Name3 = Src.B_Name3
        Me.strB_Strasse = Src.B_Strasse
        Me.strB_PLZ = Src.B_PLZ
        Me.strB_Ort = Src.B_Ort
        Me.dblMWST = Src.MWST
        ' Sachbearbeiter is read from Src. If Src reads it from its row, the value was already
        ' limited to 30 characters when it was stored there.
        Me.strSachbearbeiter = Src.Sachbearbeiter
        Me.strArbeitsAuftragsNummer = Src.ArbeitsAuftragsNummer
        Me.strArbeitsauftragBemerkung = Src.ArbeitsauftragBemerkung
        Me.strMonteur = Src.Monteur
        Me.intAusstattungsNummer = Src.AusstattungsNummer
        Me.strWartungsAuftragsNummer = Src.WartungsAuftragsNummer
        Me.intHauswährung = Src.Hauswährung
        Me.intDruckwährung = Src.Druckwährung
        Me.strSuchname = Src.Suchname
        Me.strPreisGruppe = Src.PreisGruppe
        Me.intMwstDruck = Src.MwstDruck
        Me.strGewerk = Src.Gewerk
        Me.strTelefon = Src.Telefon
        Me.strB_Telefon = Src.B_Telefon
        Me.strSonderBemerkung = Src.SonderBemerkung
        Me.blnVorherAnrufen = Src.VorherAnrufen
        Me.datErteilt_Am = Src.Erteilt_Am
        Me.strErteilt_Durch = Src.Erteilt_Durch
        Me.strErteilt_Wie = Src.Erteilt_Wie
        Me.strABA_Status = Src.ABA_Status
        Me.strKostenstelle_1 = Src.Kostenstelle_1
        Me.strKostenstelle_2 = Src.Kostenstelle_2
        Me.strTermin = Src.Termin
        Me.strZeit = Src.Zeit
        ' Values that came from a Short column fit into the Integer field, so this direction
        ' cannot overflow.
        Me.intRechnungskopien = Src.Rechnungskopien
        Me.blnBankEinzug = Src.Bankeinzug
        Me.strBankname = Src.Bankname
        Me.strBLZ = Src.BLZ
        Me.strBankKonto = Src.BankKonto
        Me.strKontoInhaber = Src.KontoInhaber
        ' ID is buffered too, so a later CopyFromTemp writes the same ID value back to the row.
        Me.intID = Src.ID
        Me.intFälligkeitsID = Src.FälligkeitsID
        Me.strInterneInfo = Src.InterneInfo
        Me.blnLagerBuchen = Src.LagerBuchen
        Me.strB_Suchname = Src.B_Suchname
        Me.intWieBezahlt = Src.WieBezahlt
        Me.datArbeitAnfang = Src.ArbeitAnfang
        Me.datArbeitEnde = Src.ArbeitEnde
        Me.blnMareon_Auftrag = Src.Mareon_Auftrag
        Me.strMareon_AuftragsTyp = Src.Mareon_AuftragsTyp
        Me.strMareon_RechnungsTyp = Src.Mareon_RechnungsTyp
        Me.strMareon_EPSchlüssel = Src.Mareon_EPSchlüssel
        Me.strMareon_JobNummer = Src.Mareon_JobNummer
        Me.strMareon_InvoiceMareon = Src.Mareon_InvoiceMareon
        Me.strMareon_InvoiceERP = Src.Mareon_InvoiceERP
        Me.dblMareon_InvoiceAmount = Src.Mareon_InvoiceAmount
        Me.blnMareon_RechnungGesendet = Src.Mareon_RechnungGesendet
        Me.strMareon_RechnungStatus = Src.Mareon_RechnungStatus
        Me.dblMareon_Schätzkosten = Src.Mareon_Schätzkosten
        Me.blnZuHändenDrucken = Src.ZuHändenDrucken
        Me.dblKupferpreis = Src.Kupferpreis
        Me.intProvisionsEmpfänger = Src.ProvisionsEmpfänger
        Me.dblProvisionsSatz = Src.ProvisionsSatz
        Me.strLfdNr_Termin = Src.LfdNr_Termin
        Me.strP_Suchname = Src.P_Suchname
        Me.intP_KundenNummer = Src.P_KundenNummer
        Me.intP_Gruppe = Src.P_Gruppe
        Me.strP_Anrede = Src.P_Anrede
        Me.strP_Name1 = Src.P_Name1
        Me.strP_Name2 = Src.P_Name2
        Me.strP_Name3 = Src.P_Name3
        Me.strP_Strasse = Src.P_Strasse
        Me.strP_PLZ = Src.P_PLZ
        Me.strP_Ort = Src.P_Ort
        Me.strP_Telefon = Src.P_Telefon
        Me.intWB_KundenNummer = Src.WB_KundenNummer
        Me.intWB_Gruppe = Src.WB_Gruppe
        Me.datRG_GedrucktAm = Src.RG_GedrucktAm
        Me.datAG_GedrucktAm = Src.AG_GedrucktAm
        Me.datLS_GedrucktAm = Src.LS_GedrucktAm
        Me.strProjektNummer = Src.ProjektNummer
        Me.strKommission = Src.Kommission
        Me.intPDA_Status = Src.PDA_Status
        Me.datDatum_Abgleich = Src.Datum_Abgleich
        Me.blnBilderDrucken = Src.BilderDrucken
        Me.strHandy = Src.Handy
        Me.strB_Handy = Src.B_Handy
        Me.intLeerzeilen = Src.Leerzeilen
        Me.blnAB_Gedruckt = Src.AB_Gedruckt
        Me.strLand = Src.Land
        Me.strB_Land = Src.B_Land
        Me.strP_Land = Src.P_Land
        Me.strAuftragsNummer = Src.AuftragsNummer
        Me.blnPara35aTextDrucken = Src.Para35aTextDrucken
        Me.blnBearbeitungSperren = Src.BearbeitungSperren
        Me.datAuftragErhaltenAm = Src.AuftragErhaltenAm
        Me.datAuftragGedrucktAm = Src.AuftragGedrucktAm
        Me.blnAuftragGedruckt = Src.AuftragGedruckt
        Me.strVertretenDurch = Src.VertretenDurch
        Me.dblGesamtBetrag = Src.GesamtBetrag
        Me.datGutschriftGedrucktAm = Src.GutschriftGedrucktAm
        Me.blnGutschriftGedruckt = Src.GutschriftGedruckt
        Me.blnVomMonteurFreigegeben = Src.VomMonteurFreigegeben
        Me.blnZurVerrechnungFreigegeben = Src.ZurVerrechnungFreigegeben
        Me.datArbeitsAuftragGedrucktAm = Src.ArbeitsAuftragGedrucktAm
        Me.blnArbeitsAuftragGedruckt = Src.ArbeitsAuftragGedruckt
        Me.datLieferdatum = Src.Lieferdatum
        Me.datLeistungsDatum = Src.LeistungsDatum
        Me.strAktuelleTerminNr = Src.AktuelleTerminNr
        Me.blnVor_BestellNrUnter = Src.Vor_BestellNrUnter
        Me.blnVor_LangtextDrucken = Src.Vor_LangtextDrucken
        Me.blnVor_ÜberträgeDrucken = Src.Vor_ÜberträgeDrucken
        Me.blnVor_MengenEinheitDrucken = Src.Vor_MengenEinheitDrucken
        Me.blnVor_MengenEinheitExtraZeile = Src.Vor_MengenEinheitExtraZeile
        Me.blnVor_RabattTextDrucken = Src.Vor_RabattTextDrucken
        Me.blnVor_VorgangsNrUnter = Src.Vor_VorgangsNrUnter
        Me.blnVor_VorDruckPositionieren = Src.Vor_VorDruckPositionieren
        Me.blnVor_LSMitPreise = Src.Vor_LSMitPreise
        Me.blnVor_AbAdresseImmerDrucken = Src.Vor_AbAdresseImmerDrucken
        Me.blnVor_ExterneBemerkungDrucken = Src.Vor_ExterneBemerkungDrucken
        Me.blnVor_TeilRechnungMitMwst = Src.Vor_TeilRechnungMitMwst
        ' Vor_Druckvorlage is read as an Integer, and copying it never narrows.
        Me.intVor_Druckvorlage = Src.Vor_Druckvorlage
        Me.strZeitspanne = Src.Zeitspanne
        Me.blnMobilErfasst = Src.MobilErfasst
        Me.dblZuschlagMulti = Src.ZuschlagMulti
        Me.dblListeMulti = Src.ListeMulti
        Me.blnVor_LeerzeilenImPaket = Src.Vor_LeerzeilenImPaket
        Me.dblTermin_Dauer = Src.Termin_Dauer
        Me.intTermin_Art = Src.Termin_Art
        Me.blnArbeitenAbgeschlossen = Src.ArbeitenAbgeschlossen
        Me.blnArbeitenNochOffen = Src.ArbeitenNochOffen
        Me.strStundenberichtPDF = Src.StundenberichtPDF
        Me.strMareon_Barcode = Src.Mareon_Barcode
        Me.intMareon_estg35a = Src.Mareon_estg35a
        Me.strMareon_RealJobNummer = Src.Mareon_RealJobNummer
        Me.blnMareon_Mieterschaden = Src.Mareon_Mieterschaden
        Me.blnMareon_Versicherungsfall = Src.Mareon_Versicherungsfall
        Me.blnVor_PosWahlfrei = Src.Vor_PosWahlfrei
        Me.strMareon_RealSubUNR = Src.Mareon_RealSubUNR
        Me.strMareon_SubUNR = Src.Mareon_SubUNR
        Me.strDurchgeführteArbeiten = Src.DurchgeführteArbeiten
        Me.strHistorieText = Src.HistorieText
        Me.strMesswerteText = Src.MesswerteText
        Me.strAusstattungText = Src.AusstattungText
        Me.strName4 = Src.Name4
        Me.strB_Name4 = Src.B_Name4
        ' SammelRgNr closes the list. As in CopyFromTemp, IDBankverbindung and AW_Taktung are left
        ' out, so after CopyToTemp the shtAW_Taktung buffer still holds its earlier value.
        Me.strSammelRgNr = Src.SammelRgNr

    End Sub


#Region "INotifyPropertyChanged Members"

    ''' <summary>
    ''' The interface event is declared Private under another name. Other code can subscribe only
    ''' through an INotifyPropertyChanged reference, such as the data-binding engine holds, and can
    ''' raise it only through the public PropertyChanged method below.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Public so that outside code can announce a property by name, for example after swapping Row.
    ''' The name must match the property's spelling for a binding to react, and RaiseEvent with no
    ''' subscribers does nothing.
    ''' </summary>
    Public Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

#End Region

#Region "Properties"

    ''' <summary>
    ''' Backing field used for Nummer whenever objRow is Nothing or TempMode is True. Most
    ''' properties below share this shape: a private field with a type prefix, a getter and a setter
    ''' that choose field or row by the same test, and a notification carrying the property name.
    ''' </summary>
    Private strNummer As String
    Public Property Nummer() As String
        Get
            ' OrElse short-circuits, so the row is touched only when it exists and TempMode is
            ' off. With a row attached and TempMode True, the row's Nummer is neither read nor
            ' changed.
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strNummer Else Return objRow.Nummer
        End Get
        Set(value As String)
            ' The setter uses the same test as the getter. A value set while TempMode is on stays
            ' in strNummer and is read back from there; once TempMode is turned off, the getter
            ' returns the row's value again until CopyFromTemp moves the buffered value over.
            If (objRow Is Nothing) OrElse Me.TempMode Then strNummer = value Else objRow.Nummer = value
            ' The notification fires after the store has been updated, so a handler that reads
            ' Nummer sees the new value. It fires even when the value did not change, since
            ' nothing compares old and new.
            PropertyChanged("Nummer")
        End Set
    End Property

    Private strBezeichnung As String
    Public Property Bezeichnung() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strBezeichnung Else Return objRow.Bezeichnung
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strBezeichnung = value Else objRow.Bezeichnung = value
            PropertyChanged("Bezeichnung")
            ' After the notification, a parent Regieauftrag, if one is set, is asked to reload its
            ' project list. The same call follows RechnungNummer, LieferscheinNummer,
            ' AngebotsNummer, KundenNummer, GutschriftsNummer, ArbeitsAuftragsNummer,
            ' WartungsAuftragsNummer and Suchname, but not Nummer, and it runs in temp mode as
            ' well as in row mode.
            If Regieauftrag IsNot Nothing Then Regieauftrag.SetProjektAuswahllisteReload()
        End Set
    End Property

    Private strRechnungNummer As String
    Public Property RechnungNummer() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strRechnungNummer Else Return objRow.RechnungNummer
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strRechnungNummer = value Else objRow.RechnungNummer = value
            PropertyChanged("RechnungNummer")
            ' With Regieauftrag left Nothing the check skips the call, so an entity without a
            ' parent can be edited freely.
            If Regieauftrag IsNot Nothing Then Regieauftrag.SetProjektAuswahllisteReload()
        End Set
    End Property

    Private strLieferscheinNummer As String
    Public Property LieferscheinNummer() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strLieferscheinNummer Else Return objRow.LieferscheinNummer
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strLieferscheinNummer = value Else objRow.LieferscheinNummer = value
            PropertyChanged("LieferscheinNummer")
            ' Each setter with this line requests one reload per assignment, so CopyFromTemp with
            ' a parent attached requests nine reloads in a row, one for each of these fields.
            If Regieauftrag IsNot Nothing Then Regieauftrag.SetProjektAuswahllisteReload()
        End Set
    End Property

    Private strAngebotsNummer As String
    Public Property AngebotsNummer() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strAngebotsNummer Else Return objRow.AngebotsNummer
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strAngebotsNummer = value Else objRow.AngebotsNummer = value
            PropertyChanged("AngebotsNummer")
            If Regieauftrag IsNot Nothing Then Regieauftrag.SetProjektAuswahllisteReload()
        End Set
    End Property

    ''' <summary>
    ''' Byte field, so in temp mode Gruppe can hold only 0 through 255.
    ''' </summary>
    Private bytGruppe As Byte
    Public Property Gruppe() As Byte
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return bytGruppe Else Return objRow.Gruppe
        End Get
        Set(value As Byte)
            If (objRow Is Nothing) OrElse Me.TempMode Then bytGruppe = value Else objRow.Gruppe = value
            PropertyChanged("Gruppe")
        End Set
    End Property

    Private intKundenNummer As Integer
    Public Property KundenNummer() As Integer
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return intKundenNummer Else Return objRow.KundenNummer
        End Get
        Set(value As Integer)
            If (objRow Is Nothing) OrElse Me.TempMode Then intKundenNummer = value Else objRow.KundenNummer = value
            PropertyChanged("KundenNummer")
            If Regieauftrag IsNot Nothing Then Regieauftrag.SetProjektAuswahllisteReload()

        End Set
    End Property

    ''' <summary>
    ''' Anrede through Ort are plain string columns. The B_ and P_ groups further down have fields
    ''' with the same suffixes, and nothing in this class copies values between the groups.
    ''' </summary>
    Private strAnrede As String
    Public Property Anrede() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strAnrede Else Return objRow.Anrede
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strAnrede = value Else objRow.Anrede = value
            PropertyChanged("Anrede")
        End Set
    End Property

    Private strName1 As String
    Public Property Name1() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strName1 Else Return objRow.Name1
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strName1 = value Else objRow.Name1 = value
            PropertyChanged("Name1")
        End Set
    End Property

    Private strName2 As String
    Public Property Name2() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strName2 Else Return objRow.Name2
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strName2 = value Else objRow.Name2 = value
            PropertyChanged("Name2")
        End Set
    End Property

    Private strName3 As String
    Public Property Name3() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strName3 Else Return objRow.Name3
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strName3 = value Else objRow.Name3 = value
            PropertyChanged("Name3")
        End Set
    End Property

    Private strStrasse As String
    Public Property Strasse() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strStrasse Else Return objRow.Strasse
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strStrasse = value Else objRow.Strasse = value
            PropertyChanged("Strasse")
        End Set
    End Property

    ''' <summary>
    ''' PLZ is kept as a string, so no numeric format is checked and leading zeros are kept as
    ''' entered.
    ''' </summary>
    Private strPLZ As String
    Public Property PLZ() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strPLZ Else Return objRow.PLZ
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strPLZ = value Else objRow.PLZ = value
            PropertyChanged("PLZ")
        End Set
    End Property

    Private strOrt As String
    Public Property Ort() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strOrt Else Return objRow.Ort
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strOrt = value Else objRow.Ort = value
            PropertyChanged("Ort")
        End Set
    End Property

    ''' <summary>
    ''' VorNummer and VorText, like SchlussNummer and SchlussText or ZahlNummer and ZahlBedingung,
    ''' are paired string columns stored separately; setting the number neither looks up nor changes
    ''' the text.
    ''' </summary>
    Private strVorNummer As String
    Public Property VorNummer() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strVorNummer Else Return objRow.VorNummer

        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strVorNummer = value Else objRow.VorNummer = value
            PropertyChanged("VorNummer")
        End Set
    End Property

    Private strVorText As String
    Public Property VorText() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strVorText Else Return objRow.VorText
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strVorText = value Else objRow.VorText = value
            PropertyChanged("VorText")
        End Set
    End Property

    Private strSchlussNummer As String
    Public Property SchlussNummer() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strSchlussNummer Else Return objRow.SchlussNummer
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strSchlussNummer = value Else objRow.SchlussNummer = value
            PropertyChanged("SchlussNummer")
        End Set
    End Property

    Private strSchlussText As String
    Public Property SchlussText() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strSchlussText Else Return objRow.SchlussText
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strSchlussText = value Else objRow.SchlussText = value
            PropertyChanged("SchlussText")
        End Set
    End Property

    Private strZahlNummer As String
    Public Property ZahlNummer() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strZahlNummer Else Return objRow.ZahlNummer
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strZahlNummer = value Else objRow.ZahlNummer = value
            PropertyChanged("ZahlNummer")
        End Set
    End Property

    Private strZahlBedingung As String
    Public Property ZahlBedingung() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strZahlBedingung Else Return objRow.ZahlBedingung
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strZahlBedingung = value Else objRow.ZahlBedingung = value
            PropertyChanged("ZahlBedingung")
        End Set
    End Property

    ''' <summary>
    ''' ErfassungsDatum is the only date here read without an Is…Null check, so in row mode the
    ''' typed column value is returned directly.
    ''' </summary>
    Private datErfassungsDatum As DateTime
    Public Property ErfassungsDatum() As DateTime
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return datErfassungsDatum Else Return objRow.ErfassungsDatum
        End Get
        Set(value As DateTime)
            If (objRow Is Nothing) OrElse Me.TempMode Then datErfassungsDatum = value Else objRow.ErfassungsDatum = value
            PropertyChanged("ErfassungsDatum")
        End Set
    End Property

    ''' <summary>
    ''' The backing field is a plain DateTime while the property is DateTime?, so in temp mode the
    ''' getter always returns a value, DateTime.MinValue if nothing was stored. Only row mode can
    ''' yield Nothing.
    ''' </summary>
    Private datRechnungsDatum As DateTime
    Public Property RechnungsDatum() As DateTime?
        Get
            ' The Is…Null test runs first because a typed row's accessor raises
            ' StrongTypingException on a DBNull column by default; checking first maps the null to
            ' Nothing instead.
            If (objRow Is Nothing) OrElse Me.TempMode Then Return datRechnungsDatum Else If objRow.IsRechnungsDatumNull Then Return Nothing Else Return objRow.RechnungsDatum
        End Get
        Set(value As DateTime?)
            If (objRow Is Nothing) OrElse Me.TempMode Then datRechnungsDatum = value Else objRow.RechnungsDatum = value
            PropertyChanged("RechnungsDatum")
        End Set
    End Property

    ''' <summary>
    ''' Date is VB's alias for DateTime, so BuchungsDatum behaves like RechnungsDatum above.
    ''' </summary>
    Private datBuchungsDatum As Date
    Public Property BuchungsDatum() As Date?
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return datBuchungsDatum Else If objRow.IsBuchungsDatumNull Then Return Nothing Else Return objRow.BuchungsDatum
        End Get
        Set(value As Date?)
            If (objRow Is Nothing) OrElse Me.TempMode Then datBuchungsDatum = value Else objRow.BuchungsDatum = value
            PropertyChanged("BuchungsDatum")
        End Set
    End Property

    Private strSachbearbeiterNummer As String
    Public Property SachbearbeiterNummer() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strSachbearbeiterNummer Else Return objRow.SachbearbeiterNummer
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strSachbearbeiterNummer = value Else objRow.SachbearbeiterNummer = value
            PropertyChanged("SachbearbeiterNummer")
        End Set
    End Property

    ''' <summary>
    ''' LS_Gedruckt, AG_Gedruckt, RG_Gedruckt and Gebucht are independent Booleans. Setting one
    ''' never sets the matching GedrucktAm date, which has its own property further down.
    ''' </summary>
    Private blnLS_Gedruckt As Boolean
    Public Property LS_Gedruckt() As Boolean
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return blnLS_Gedruckt Else Return objRow.LS_Gedruckt
        End Get
        Set(value As Boolean)
            If (objRow Is Nothing) OrElse Me.TempMode Then blnLS_Gedruckt = value Else objRow.LS_Gedruckt = value
            PropertyChanged("LS_Gedruckt")
        End Set
    End Property

    Private blnAG_Gedruckt As Boolean
    Public Property AG_Gedruckt() As Boolean
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return blnAG_Gedruckt Else Return objRow.AG_Gedruckt
        End Get
        Set(value As Boolean)
            If (objRow Is Nothing) OrElse Me.TempMode Then blnAG_Gedruckt = value Else objRow.AG_Gedruckt = value
            PropertyChanged("AG_Gedruckt")
        End Set
    End Property

    Private blnRG_Gedruckt As Boolean
    Public Property RG_Gedruckt() As Boolean
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return blnRG_Gedruckt Else Return objRow.RG_Gedruckt
        End Get
        Set(value As Boolean)
            If (objRow Is Nothing) OrElse Me.TempMode Then blnRG_Gedruckt = value Else objRow.RG_Gedruckt = value
            PropertyChanged("RG_Gedruckt")
        End Set
    End Property

    Private blnGebucht As Boolean
    Public Property Gebucht() As Boolean
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return blnGebucht Else Return objRow.Gebucht
        End Get
        Set(value As Boolean)
            If (objRow Is Nothing) OrElse Me.TempMode Then blnGebucht = value Else objRow.Gebucht = value
            PropertyChanged("Gebucht")
        End Set
    End Property

    Private strKonto As String
    Public Property Konto() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strKonto Else Return objRow.Konto
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strKonto = value Else objRow.Konto = value
            PropertyChanged("Konto")
        End Set
    End Property

    Private strGegenKonto As String
    Public Property GegenKonto() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strGegenKonto Else Return objRow.GegenKonto
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strGegenKonto = value Else objRow.GegenKonto = value
            PropertyChanged("GegenKonto")
        End Set
    End Property

    ''' <summary>
    ''' Rabatt is a raw Double with no percent conversion, unlike ProvisionsSatz, which has a
    ''' separate percent view further down.
    ''' </summary>
    Private dblRabatt As Double
    Public Property Rabatt() As Double
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return dblRabatt Else Return objRow.Rabatt
        End Get
        Set(value As Double)
            If (objRow Is Nothing) OrElse Me.TempMode Then dblRabatt = value Else objRow.Rabatt = value
            PropertyChanged("Rabatt")
        End Set
    End Property

    Private dblSkonto As Double
    Public Property Skonto() As Double
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return dblSkonto Else Return objRow.Skonto
        End Get
        Set(value As Double)
            If (objRow Is Nothing) OrElse Me.TempMode Then dblSkonto = value Else objRow.Skonto = value
            PropertyChanged("Skonto")
        End Set
    End Property

    Private strBeschreibung As String
    Public Property Beschreibung() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strBeschreibung Else Return objRow.Beschreibung
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strBeschreibung = value Else objRow.Beschreibung = value
            PropertyChanged("Beschreibung")
        End Set
    End Property

    Private strKalkulationsArt As String
    Public Property KalkulationsArt() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strKalkulationsArt Else Return objRow.KalkulationsArt
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strKalkulationsArt = value Else objRow.KalkulationsArt = value
            PropertyChanged("KalkulationsArt")
        End Set
    End Property

    Private strKalkulationNettoPreis As String
    Public Property KalkulationNettoPreis() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strKalkulationNettoPreis Else Return objRow.KalkulationNettoPreis
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strKalkulationNettoPreis = value Else objRow.KalkulationNettoPreis = value
            PropertyChanged("KalkulationNettoPreis")
        End Set
    End Property

    Private dblKalkulationsMulti As Double
    Public Property KalkulationsMulti() As Double
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return dblKalkulationsMulti Else Return objRow.ZuschlagMulti
        End Get
        Set(value As Double)
            If (objRow Is Nothing) OrElse Me.TempMode Then dblKalkulationsMulti = value Else objRow.KalkulationsMulti = value
            PropertyChanged("KalkulationsMulti")
        End Set
    End Property

    Private intArt As Integer
    Public Property Art() As Integer
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return intArt Else Return objRow.Art
        End Get
        Set(value As Integer)
            If (objRow Is Nothing) OrElse Me.TempMode Then intArt = value Else objRow.Art = value
            PropertyChanged("Art")
        End Set
    End Property

    ''' <summary>
    ''' The backing field is an Integer although the row column takes a Short, so temp mode accepts
    ''' values that row mode rejects.
    ''' </summary>
    Private intSkontoZiel As Integer
    Public Property SkontoZiel() As Integer
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return intSkontoZiel Else Return objRow.SkontoZiel
        End Get
        Set(value As Integer)
            ' CShort narrows the Integer for the Short column. A value of 14 is stored as 14,
            ' while 40000 lies outside -32768 to 32767 and throws OverflowException, so neither
            ' the assignment nor the notification below happens.
            If (objRow Is Nothing) OrElse Me.TempMode Then intSkontoZiel = value Else objRow.SkontoZiel = CShort(value)
            PropertyChanged("SkontoZiel")
        End Set
    End Property

    Private intZahlungZiel As Integer
    Public Property ZahlungZiel() As Integer
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return intZahlungZiel Else Return objRow.ZahlungZiel
        End Get
        Set(value As Integer)
            ' Same narrowing as SkontoZiel, with the same Short range.
            If (objRow Is Nothing) OrElse Me.TempMode Then intZahlungZiel = value Else objRow.ZahlungZiel = CShort(value)
            PropertyChanged("ZahlungZiel")
        End Set
    End Property

    Private strVorgangsNummer As String
    Public Property VorgangsNummer() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strVorgangsNummer Else Return objRow.VorgangsNummer
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strVorgangsNummer = value Else objRow.VorgangsNummer = value
            PropertyChanged("VorgangsNummer")
        End Set
    End Property

    ''' <summary>
    ''' Abgeschlossen is only stored and announced; no setter in this class checks it before writing
    ''' other columns.
    ''' </summary>
    Private blnAbgeschlossen As Boolean
    Public Property Abgeschlossen() As Boolean
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return blnAbgeschlossen Else Return objRow.Abgeschlossen
        End Get
        Set(value As Boolean)
            If (objRow Is Nothing) OrElse Me.TempMode Then blnAbgeschlossen = value Else objRow.Abgeschlossen = value
            PropertyChanged("Abgeschlossen")
        End Set
    End Property

    Private blnKopieren As Boolean
    Public Property Kopieren() As Boolean
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return blnKopieren Else Return objRow.Kopieren
        End Get
        Set(value As Boolean)
            If (objRow Is Nothing) OrElse Me.TempMode Then blnKopieren = value Else objRow.Kopieren = value
            PropertyChanged("Kopieren")
        End Set
    End Property

    Private blnBezahlt As Boolean
    Public Property Bezahlt() As Boolean
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return blnBezahlt Else Return objRow.Bezahlt
        End Get
        Set(value As Boolean)
            If (objRow Is Nothing) OrElse Me.TempMode Then blnBezahlt = value Else objRow.Bezahlt = value
            PropertyChanged("Bezahlt")
        End Set
    End Property

    ''' <summary>
    ''' Another setter that requests the parent reload after its notification.
    ''' </summary>
    Private strGutschriftsNummer As String
    Public Property GutschriftsNummer() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strGutschriftsNummer Else Return objRow.GutschriftsNummer
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strGutschriftsNummer = value Else objRow.GutschriftsNummer = value
            PropertyChanged("GutschriftsNummer")
            If Regieauftrag IsNot Nothing Then Regieauftrag.SetProjektAuswahllisteReload()
        End Set
    End Property

    ''' <summary>
    ''' B_KundenNummer and B_Gruppe are Integers in both modes and reach the row without narrowing,
    ''' whereas Gruppe in the main block is a Byte.
    ''' </summary>
    Private intB_KundenNummer As Integer
    Public Property B_KundenNummer() As Integer
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return intB_KundenNummer Else Return objRow.B_KundenNummer
        End Get
        Set(value As Integer)
            If (objRow Is Nothing) OrElse Me.TempMode Then intB_KundenNummer = value Else objRow.B_KundenNummer = value
            PropertyChanged("B_KundenNummer")
        End Set
    End Property

    Private intB_Gruppe As Integer
    Public Property B_Gruppe() As Integer
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return intB_Gruppe Else Return objRow.B_Gruppe
        End Get
        Set(value As Integer)
            If (objRow Is Nothing) OrElse Me.TempMode Then intB_Gruppe = value Else objRow.B_Gruppe = value
            PropertyChanged("B_Gruppe")
        End Set
    End Property

    Private strB_Anrede As String
    Public Property B_Anrede() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strB_Anrede Else Return objRow.B_Anrede
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strB_Anrede = value Else objRow.B_Anrede = value
            PropertyChanged("B_Anrede")
        End Set
    End Property

    Private strB_Name1 As String
    Public Property B_Name1() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strB_Name1 Else Return objRow.B_Name1
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strB_Name1 = value Else objRow.B_Name1 = value
            PropertyChanged("B_Name1")
        End Set
    End Property

    Private strB_Name2 As String
    Public Property B_Name2() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strB_Name2 Else Return objRow.B_Name2
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strB_Name2 = value Else objRow.B_Name2 = value
            PropertyChanged("B_Name2")
        End Set
    End Property

    Private strB_Name3 As String
    Public Property B_Name3() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strB_Name3 Else Return objRow.B_Name3
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strB_Name3 = value Else objRow.B_Name3 = value
            PropertyChanged("B_Name3")
        End Set
    End Property

    Private strB_Strasse As String
    Public Property B_Strasse() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strB_Strasse Else Return objRow.B_Strasse
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strB_Strasse = value Else objRow.B_Strasse = value
            PropertyChanged("B_Strasse")
        End Set
    End Property

    Private strB_PLZ As String
    Public Property B_PLZ() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strB_PLZ Else Return objRow.B_PLZ
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strB_PLZ = value Else objRow.B_PLZ = value
            PropertyChanged("B_PLZ")
        End Set
    End Property

    Private strB_Ort As String
    Public Property B_Ort() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strB_Ort Else Return objRow.B_Ort
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strB_Ort = value Else objRow.B_Ort = value
            PropertyChanged("B_Ort")
        End Set
    End Property

    ''' <summary>
    ''' MWST is a raw Double; this class neither derives it from another column nor uses it in a
    ''' calculation.
    ''' </summary>
    Private dblMWST As Double
    Public Property MWST() As Double
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return dblMWST Else Return objRow.MWST
        End Get
        Set(value As Double)
            If (objRow Is Nothing) OrElse Me.TempMode Then dblMWST = value Else objRow.MWST = value
            PropertyChanged("MWST")
        End Set
    End Property

    ''' <summary>
    ''' The backing field keeps the full text; only the path into the row truncates.
    ''' </summary>
    Private strSachbearbeiter As String
    Public Property Sachbearbeiter() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strSachbearbeiter Else Return objRow.Sachbearbeiter
        End Get
        Set(value As String)
            ' Left takes at most 30 characters: a 12-character value stays whole, and a
            ' 42-character value keeps its first 30. Temp mode skips the cut, so a long buffered
            ' value is shortened only when CopyFromTemp later writes it to the row.
            If (objRow Is Nothing) OrElse Me.TempMode Then strSachbearbeiter = value Else objRow.Sachbearbeiter = Left(value, 30)
            PropertyChanged("Sachbearbeiter")
        End Set
    End Property

    Private strArbeitsAuftragsNummer As String
    Public Property ArbeitsAuftragsNummer() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strArbeitsAuftragsNummer Else Return objRow.ArbeitsAuftragsNummer
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strArbeitsAuftragsNummer = value Else objRow.ArbeitsAuftragsNummer = value
            PropertyChanged("ArbeitsAuftragsNummer")
            ' ArbeitsAuftragsNummer requests the reload, while the neighbouring
            ' ArbeitsauftragBemerkung does not.
            If Regieauftrag IsNot Nothing Then Regieauftrag.SetProjektAuswahllisteReload()
        End Set
    End Property

    Private strArbeitsauftragBemerkung As String
    Public Property ArbeitsauftragBemerkung() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strArbeitsauftragBemerkung Else Return objRow.ArbeitsauftragBemerkung
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strArbeitsauftragBemerkung = value Else objRow.ArbeitsauftragBemerkung = value
            PropertyChanged("ArbeitsauftragBemerkung")
        End Set
    End Property

    Private strMonteur As String
    Public Property Monteur() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strMonteur Else Return objRow.Monteur
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strMonteur = value Else objRow.Monteur = value
            PropertyChanged("Monteur")
        End Set
    End Property

    Private intAusstattungsNummer As Integer
    Public Property AusstattungsNummer() As Integer
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return intAusstattungsNummer Else Return objRow.AusstattungsNummer
        End Get
        Set(value As Integer)
            If (objRow Is Nothing) OrElse Me.TempMode Then intAusstattungsNummer = value Else objRow.AusstattungsNummer = value
            PropertyChanged("AusstattungsNummer")
        End Set
    End Property

    Private strWartungsAuftragsNummer As String
    Public Property WartungsAuftragsNummer() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strWartungsAuftragsNummer Else Return objRow.WartungsAuftragsNummer
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strWartungsAuftragsNummer = value Else objRow.WartungsAuftragsNummer = value
            PropertyChanged("WartungsAuftragsNummer")
            ' WartungsAuftragsNummer requests the parent reload too.
            If Regieauftrag IsNot Nothing Then Regieauftrag.SetProjektAuswahllisteReload()
        End Set
    End Property

    ''' <summary>
    ''' Integer buffer for a Short column, as with SkontoZiel.
    ''' </summary>
    Private intHauswährung As Integer
    Public Property Hauswährung() As Integer
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return intHauswährung Else Return objRow.Hauswährung
        End Get
        Set(value As Integer)
            ' CShort applies the -32768 to 32767 limit; a value of 1 passes unchanged, and
            ' anything outside the range throws before the notification.
            If (objRow Is Nothing) OrElse Me.TempMode Then intHauswährung = value Else objRow.Hauswährung = CShort(value)
            PropertyChanged("Hauswährung")
        End Set
    End Property

    Private intDruckwährung As Integer
    Public Property Druckwährung() As Integer
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return intDruckwährung Else Return objRow.Druckwährung
        End Get
        Set(value As Integer)
            ' Druckwährung is narrowed the same way as Hauswährung.
            If (objRow Is Nothing) OrElse Me.TempMode Then intDruckwährung = value Else objRow.Druckwährung = CShort(value)
            PropertyChanged("Druckwährung")
        End Set
    End Property

    Private strSuchname As String
    Public Property Suchname() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strSuchname Else Return objRow.Suchname
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strSuchname = value Else objRow.Suchname = value
            PropertyChanged("Suchname")
            ' Suchname is the last of the nine setters that request a reload; B_Suchname and
            ' P_Suchname further down do not.
            If Regieauftrag IsNot Nothing Then Regieauftrag.SetProjektAuswahllisteReload()
        End Set
    End Property

    Private strPreisGruppe As String
    Public Property PreisGruppe() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strPreisGruppe Else Return objRow.PreisGruppe
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strPreisGruppe = value Else objRow.PreisGruppe = value
            PropertyChanged("PreisGruppe")
        End Set
    End Property

    ''' <summary>
    ''' Integer buffer; its setter narrows with CShort in row mode, like the other Short columns.
    ''' </summary>
    Private intMwstDruck As Integer
    Public Property MwstDruck() As Integer
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return intMwstDruck Else Return objRow.MwstDruck
        End Get
        Set(value As Integer)
            If (objRow Is Nothing) OrElse Me.TempMode Then intMwstDruck = value Else objRow.MwstDruck = CShort(value)
            PropertyChanged("MwstDruck")
        End Set
    End Property

    Private strGewerk As String
    Public Property Gewerk() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strGewerk Else Return objRow.Gewerk
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strGewerk = value Else objRow.Gewerk = value
            PropertyChanged("Gewerk")
        End Set
    End Property

    Private strTelefon As String
    Public Property Telefon() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strTelefon Else Return objRow.Telefon
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strTelefon = value Else objRow.Telefon = value
            PropertyChanged("Telefon")
        End Set
    End Property

    Private strB_Telefon As String
    Public Property B_Telefon() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strB_Telefon Else Return objRow.B_Telefon
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strB_Telefon = value Else objRow.B_Telefon = value
            PropertyChanged("B_Telefon")
        End Set
    End Property

    Private strSonderBemerkung As String
    Public Property SonderBemerkung() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strSonderBemerkung Else Return objRow.SonderBemerkung
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strSonderBemerkung = value Else objRow.SonderBemerkung = value
            PropertyChanged("SonderBemerkung")
        End Set
    End Property

    ''' <summary>
    ''' VorherAnrufen is only stored and announced; nothing in this class acts on it.
    ''' </summary>
    Private blnVorherAnrufen As Boolean
    Public Property VorherAnrufen() As Boolean
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return blnVorherAnrufen Else Return objRow.VorherAnrufen
        End Get
        Set(value As Boolean)
            If (objRow Is Nothing) OrElse Me.TempMode Then blnVorherAnrufen = value Else objRow.VorherAnrufen = value
            PropertyChanged("VorherAnrufen")
        End Set
    End Property

    ''' <summary>
    ''' Erteilt_Am follows the RechnungsDatum scheme: only a DBNull column maps to Nothing, with no
    ''' #12/31/1899# check, unlike ArbeitAnfang below.
    ''' </summary>
    Private datErteilt_Am As DateTime
    Public Property Erteilt_Am() As DateTime?
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return datErteilt_Am Else If objRow.IsErteilt_AmNull Then Return Nothing Else Return objRow.Erteilt_Am
        End Get
        Set(value As DateTime?)
            If (objRow Is Nothing) OrElse Me.TempMode Then datErteilt_Am = value Else objRow.Erteilt_Am = value
            PropertyChanged("Erteilt_Am")
        End Set
    End Property

    Private strErteilt_Durch As String
    Public Property Erteilt_Durch() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strErteilt_Durch Else Return objRow.Erteilt_Durch
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strErteilt_Durch = value Else objRow.Erteilt_Durch = value
            PropertyChanged("Erteilt_Durch")
        End Set
    End Property

    Private strErteilt_Wie As String
    Public Property Erteilt_Wie() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strErteilt_Wie Else Return objRow.Erteilt_Wie
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strErteilt_Wie = value Else objRow.Erteilt_Wie = value
            PropertyChanged("Erteilt_Wie")
        End Set
    End Property

    Private strABA_Status As String
    Public Property ABA_Status() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strABA_Status Else Return objRow.ABA_Status
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strABA_Status = value Else objRow.ABA_Status = value
            PropertyChanged("ABA_Status")
        End Set
    End Property

    Private strKostenstelle_1 As String
    Public Property Kostenstelle_1() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strKostenstelle_1 Else Return objRow.Kostenstelle_1
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strKostenstelle_1 = value Else objRow.Kostenstelle_1 = value
            PropertyChanged("Kostenstelle_1")
        End Set
    End Property

    Private strKostenstelle_2 As String
    Public Property Kostenstelle_2() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strKostenstelle_2 Else Return objRow.Kostenstelle_2
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strKostenstelle_2 = value Else objRow.Kostenstelle_2 = value
            PropertyChanged("Kostenstelle_2")
        End Set
    End Property

    ''' <summary>
    ''' Termin and Zeit are kept as strings, so no date or time parsing happens here.
    ''' </summary>
    Private strTermin As String
    Public Property Termin() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strTermin Else Return objRow.Termin
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strTermin = value Else objRow.Termin = value
            PropertyChanged("Termin")
        End Set
    End Property

    Private strZeit As String
    Public Property Zeit() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strZeit Else Return objRow.Zeit
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strZeit = value Else objRow.Zeit = value
            PropertyChanged("Zeit")
        End Set
    End Property

    ''' <summary>
    ''' Integer buffer whose setter narrows to Short in row mode, so counts above 32767 are rejected
    ''' there but accepted in temp mode.
    ''' </summary>
    Private intRechnungskopien As Integer
    Public Property Rechnungskopien() As Integer
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return intRechnungskopien Else Return objRow.Rechnungskopien
        End Get
        Set(value As Integer)
            If (objRow Is Nothing) OrElse Me.TempMode Then intRechnungskopien = value Else objRow.Rechnungskopien = CShort(value)
            PropertyChanged("Rechnungskopien")
        End Set
    End Property

    ''' <summary>
    ''' The property is spelled Bankeinzug and the row column BankEinzug. VB identifiers ignore
    ''' case, so they match, and the notification uses the property's spelling "Bankeinzug".
    ''' </summary>
    Private blnBankEinzug As Boolean
    Public Property Bankeinzug() As Boolean
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return blnBankEinzug Else Return objRow.BankEinzug
        End Get
        Set(value As Boolean)
            If (objRow Is Nothing) OrElse Me.TempMode Then blnBankEinzug = value Else objRow.BankEinzug = value
            PropertyChanged("Bankeinzug")
        End Set
    End Property

    Private strBankname As String
    Public Property Bankname() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strBankname Else Return objRow.Bankname
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strBankname = value Else objRow.Bankname = value
            PropertyChanged("Bankname")
        End Set
    End Property

    Private strBLZ As String
    Public Property BLZ() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strBLZ Else Return objRow.BLZ
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strBLZ = value Else objRow.BLZ = value
            PropertyChanged("BLZ")
        End Set
    End Property

    Private strBankKonto As String
    Public Property BankKonto() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strBankKonto Else Return objRow.BankKonto
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strBankKonto = value Else objRow.BankKonto = value
            PropertyChanged("BankKonto")
        End Set
    End Property

    Private strKontoInhaber As String
    Public Property KontoInhaber() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strKontoInhaber Else Return objRow.KontoInhaber
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strKontoInhaber = value Else objRow.KontoInhaber = value
            PropertyChanged("KontoInhaber")
        End Set
    End Property

    ''' <summary>
    ''' ID is writable like any other column, so assigning it in row mode changes the row's ID value
    ''' that SaveChanges then sends.
    ''' </summary>
    Private intID As Integer
    Public Property ID() As Integer
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return intID Else Return objRow.ID
        End Get
        Set(value As Integer)
            If (objRow Is Nothing) OrElse Me.TempMode Then intID = value Else objRow.ID = value
            PropertyChanged("ID")
        End Set
    End Property

    Private intFälligkeitsID As Integer
    Public Property FälligkeitsID() As Integer
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return intFälligkeitsID Else Return objRow.FälligkeitsID
        End Get
        Set(value As Integer)
            If (objRow Is Nothing) OrElse Me.TempMode Then intFälligkeitsID = value Else objRow.FälligkeitsID = value
            PropertyChanged("FälligkeitsID")
        End Set
    End Property

    Private strInterneInfo As String
    Public Property InterneInfo() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strInterneInfo Else Return objRow.InterneInfo
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strInterneInfo = value Else objRow.InterneInfo = value
            PropertyChanged("InterneInfo")
        End Set
    End Property

    Private blnLagerBuchen As Boolean
    Public Property LagerBuchen() As Boolean
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return blnLagerBuchen Else Return objRow.LagerBuchen
        End Get
        Set(value As Boolean)
            If (objRow Is Nothing) OrElse Me.TempMode Then blnLagerBuchen = value Else objRow.LagerBuchen = value
            PropertyChanged("LagerBuchen")
        End Set
    End Property

    Private strB_Suchname As String
    Public Property B_Suchname() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strB_Suchname Else Return objRow.B_Suchname
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strB_Suchname = value Else objRow.B_Suchname = value
            PropertyChanged("B_Suchname")
        End Set
    End Property

    ''' <summary>
    ''' Integer buffer; the setter narrows WieBezahlt with CShort in row mode.
    ''' </summary>
    Private intWieBezahlt As Integer
    Public Property WieBezahlt() As Integer
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return intWieBezahlt Else Return objRow.WieBezahlt
        End Get
        Set(value As Integer)
            If (objRow Is Nothing) OrElse Me.TempMode Then intWieBezahlt = value Else objRow.WieBezahlt = CShort(value)
            PropertyChanged("WieBezahlt")
        End Set
    End Property

    ''' <summary>
    ''' The backing field has no initializer, so it starts at DateTime.MinValue, not at the
    ''' #12/31/1899# literal used by the printed-date fields below.
    ''' </summary>
    Private datArbeitAnfang As DateTime
    Public Property ArbeitAnfang() As DateTime?
        Get
            ' In row mode both a DBNull column and a stored #12/31/1899# read as Nothing, and any
            ' other stored value is returned as it is. In temp mode the field is returned even
            ' when it still holds DateTime.MinValue.
            If (objRow Is Nothing) OrElse Me.TempMode Then Return datArbeitAnfang Else If objRow.IsArbeitAnfangNull OrElse objRow.ArbeitAnfang = #12/31/1899# Then Return Nothing Else Return objRow.ArbeitAnfang
        End Get
        Set(value As DateTime?)
            If (objRow Is Nothing) OrElse Me.TempMode Then datArbeitAnfang = value Else objRow.ArbeitAnfang = value
            PropertyChanged("ArbeitAnfang")
        End Set
    End Property

    Private datArbeitEnde As DateTime
    Public Property ArbeitEnde() As DateTime?
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return datArbeitEnde Else If objRow.IsArbeitEndeNull OrElse objRow.ArbeitEnde = #12/31/1899# Then Return Nothing Else Return objRow.ArbeitEnde
        End Get
        Set(value As DateTime?)
            If (objRow Is Nothing) OrElse Me.TempMode Then datArbeitEnde = value Else objRow.ArbeitEnde = value
            PropertyChanged("ArbeitEnde")
        End Set
    End Property

    ''' <summary>
    ''' Unlike the other column properties, this one has no backing field and ignores TempMode, so
    ''' it needs objRow attached. A row value of 0 is treated as not set, and the getter substitutes
    ''' the first result of GetDefaultBankverbindung.
    ''' </summary>
    Public Property IDBankverbindung As Integer
        Get
            ' Only 0 triggers the lookup; any other value, negatives included, is returned from
            ' the row unchanged.
            If objRow.IDBankverbindung = 0 Then
                ' A new adapter is created on each read. While the row holds 0, every get runs
                ' this query again, because the result is not stored.
                Dim Ad As New tblAuftrag_Kreditoren_KtoStammdatenTableAdapters.Auftrag_Kreditoren_KtoStammdatenTableAdapter
                ' The call returns a table, and only its first row is used.
                Dim Bk = Ad.GetDefaultBankverbindung
                Ad = Nothing
                ' The first row's ID column is converted with CInt, and an empty result gives 0,
                ' the same as the row. For example, a row value of 0 and a first result ID of 5
                ' give 5, but the row still holds 0, so SaveChanges writes 0 unless the setter is
                ' called.
                If Bk.Rows.Count > 0 Then Return CInt(Bk.Rows(0)("ID")) Else Return 0
            Else
                Return objRow.IDBankverbindung
            End If
        End Get
        Set(value As Integer)
            ' The setter writes straight to the row with no 0 check, so assigning the value the
            ' getter returned is what makes a looked-up default permanent.
            objRow.IDBankverbindung = value
            PropertyChanged("IDBankverbindung")
        End Set
    End Property


    ''' <summary>
    ''' Starts a run of columns, up to the Schätzkosten field, that use the plain field-or-row
    ''' pattern with no conversions and no side effects beyond the notification.
    ''' </summary>
    Private blnMareon_Auftrag As Boolean
    Public Property Mareon_Auftrag() As Boolean
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return blnMareon_Auftrag Else Return objRow.Mareon_Auftrag
        End Get
        Set(value As Boolean)
            If (objRow Is Nothing) OrElse Me.TempMode Then blnMareon_Auftrag = value Else objRow.Mareon_Auftrag = value
            PropertyChanged("Mareon_Auftrag")
        End Set
    End Property

    Private strMareon_AuftragsTyp As String
    Public Property Mareon_AuftragsTyp() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strMareon_AuftragsTyp Else Return objRow.Mareon_AuftragsTyp
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strMareon_AuftragsTyp = value Else objRow.Mareon_AuftragsTyp = value
            PropertyChanged("Mareon_AuftragsTyp")
        End Set
    End Property

    Private strMareon_RechnungsTyp As String
    Public Property Mareon_RechnungsTyp() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strMareon_RechnungsTyp Else Return objRow.Mareon_RechnungsTyp
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strMareon_RechnungsTyp = value Else objRow.Mareon_RechnungsTyp = value
            PropertyChanged("Mareon_RechnungsTyp")
        End Set
    End Property

    Private strMareon_EPSchlüssel As String
    Public Property Mareon_EPSchlüssel() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strMareon_EPSchlüssel Else Return objRow.Mareon_EPSchlüssel
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strMareon_EPSchlüssel = value Else objRow.Mareon_EPSchlüssel = value
            PropertyChanged("Mareon_EPSchlüssel")
        End Set
    End Property

    Private strMareon_JobNummer As String
    Public Property Mareon_JobNummer() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strMareon_JobNummer Else Return objRow.Mareon_JobNummer
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strMareon_JobNummer = value Else objRow.Mareon_JobNummer = value
            PropertyChanged("Mareon_JobNummer")
        End Set
    End Property

    Private strMareon_InvoiceMareon As String
    Public Property Mareon_InvoiceMareon() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strMareon_InvoiceMareon Else Return objRow.Mareon_InvoiceMareon
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strMareon_InvoiceMareon = value Else objRow.Mareon_InvoiceMareon = value
            PropertyChanged("Mareon_InvoiceMareon")
        End Set
    End Property

    Private strMareon_InvoiceERP As String
    Public Property Mareon_InvoiceERP() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strMareon_InvoiceERP Else Return objRow.Mareon_InvoiceERP
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strMareon_InvoiceERP = value Else objRow.Mareon_InvoiceERP = value
            PropertyChanged("Mareon_InvoiceERP")
        End Set
    End Property

    ''' <summary>
    ''' Stored as a raw Double, with no rounding to two decimals.
    ''' </summary>
    Private dblMareon_InvoiceAmount As Double
    Public Property Mareon_InvoiceAmount() As Double
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return dblMareon_InvoiceAmount Else Return objRow.Mareon_InvoiceAmount
        End Get
        Set(value As Double)
            If (objRow Is Nothing) OrElse Me.TempMode Then dblMareon_InvoiceAmount = value Else objRow.Mareon_InvoiceAmount = value
            PropertyChanged("Mareon_InvoiceAmount")
        End Set
    End Property

    Private blnMareon_RechnungGesendet As Boolean
    Public Property Mareon_RechnungGesendet() As Boolean
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return blnMareon_RechnungGesendet Else Return objRow.Mareon_RechnungGesendet
        End Get
        Set(value As Boolean)
            If (objRow Is Nothing) OrElse Me.TempMode Then blnMareon_RechnungGesendet = value Else objRow.Mareon_RechnungGesendet = value
            PropertyChanged("Mareon_RechnungGesendet")
        End Set
    End Property

    Private strMareon_RechnungStatus As String
    Public Property Mareon_RechnungStatus() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strMareon_RechnungStatus Else Return objRow.Mareon_RechnungStatus
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strMareon_RechnungStatus = value Else objRow.Mareon_RechnungStatus = value
            PropertyChanged("Mareon_RechnungStatus")
        End Set
    End Property

    Private dblMareon_Schätzkosten As Double
    Public Property Mareon_Schätzkosten() As Double
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return dblMareon_Schätzkosten Else Return objRow.Mareon_Schätzkosten
        End Get
        Set(value As Double)
            If (objRow Is Nothing) OrElse Me.TempMode Then dblMareon_Schätzkosten = value Else objRow.Mareon_Schätzkosten = value
            PropertyChanged("Mareon_Schätzkosten")
        End Set
    End Property

    Private blnZuHändenDrucken As Boolean
    Public Property ZuHändenDrucken() As Boolean
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return blnZuHändenDrucken Else Return objRow.ZuHändenDrucken
        End Get
        Set(value As Boolean)
            If (objRow Is Nothing) OrElse Me.TempMode Then blnZuHändenDrucken = value Else objRow.ZuHändenDrucken = value
            PropertyChanged("ZuHändenDrucken")
        End Set
    End Property

    Private dblKupferpreis As Double
    Public Property Kupferpreis() As Double
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return dblKupferpreis Else Return objRow.Kupferpreis
        End Get
        Set(value As Double)
            If (objRow Is Nothing) OrElse Me.TempMode Then dblKupferpreis = value Else objRow.Kupferpreis = value
            PropertyChanged("Kupferpreis")
        End Set
    End Property

    Private intProvisionsEmpfänger As Integer
    Public Property ProvisionsEmpfänger() As Integer
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return intProvisionsEmpfänger Else Return objRow.ProvisionsEmpfänger
        End Get
        Set(value As Integer)
            If (objRow Is Nothing) OrElse Me.TempMode Then intProvisionsEmpfänger = value Else objRow.ProvisionsEmpfänger = value
            PropertyChanged("ProvisionsEmpfänger")
        End Set
    End Property

    ''' <summary>
    ''' ProvisionsSatz holds the fraction. ProvisionsSatzProzent below is the same number times 100
    ''' and has no storage of its own.
    ''' </summary>
    Private dblProvisionsSatz As Double
    Public Property ProvisionsSatz() As Double
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return dblProvisionsSatz Else Return objRow.ProvisionsSatz
        End Get
        Set(value As Double)
            If (objRow Is Nothing) OrElse Me.TempMode Then dblProvisionsSatz = value Else objRow.ProvisionsSatz = value
            PropertyChanged("ProvisionsSatz")
            ' A second notification is needed because ProvisionsSatzProzent is computed from this
            ' value; without it a binding to the percent form would show a stale number.
            PropertyChanged("ProvisionsSatzProzent")
        End Set
    End Property

    ''' <summary>
    ''' Percent view over ProvisionsSatz. The getter multiplies by 100, so 0.05 reads as 5. The
    ''' setter divides by 100, so entering 7.5 stores 0.075. It follows TempMode through
    ''' ProvisionsSatz.
    ''' </summary>
    Public Property ProvisionsSatzProzent As Double

        Get
            Return ProvisionsSatz * 100
        End Get
        Set(value As Double)
            ' Going through the ProvisionsSatz property rather than the field applies the same
            ' mode test and raises both notifications; this setter raises none of its own.
            ProvisionsSatz = value / 100
        End Set

    End Property

    Private strLfdNr_Termin As String
    Public Property LfdNr_Termin() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strLfdNr_Termin Else Return objRow.LfdNr_Termin
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strLfdNr_Termin = value Else objRow.LfdNr_Termin = value
            PropertyChanged("LfdNr_Termin")
        End Set
    End Property

    ''' <summary>
    ''' The P_ group, Suchname through Telefon plus Land, is stored and announced field by field,
    ''' and none of its setters requests the parent reload.
    ''' </summary>
    Private strP_Suchname As String
    Public Property P_Suchname() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strP_Suchname Else Return objRow.P_Suchname
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strP_Suchname = value Else objRow.P_Suchname = value
            PropertyChanged("P_Suchname")
        End Set
    End Property

    Private intP_KundenNummer As Integer
    Public Property P_KundenNummer() As Integer
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return intP_KundenNummer Else Return objRow.P_KundenNummer
        End Get
        Set(value As Integer)
            If (objRow Is Nothing) OrElse Me.TempMode Then intP_KundenNummer = value Else objRow.P_KundenNummer = value
            PropertyChanged("P_KundenNummer")
        End Set
    End Property

    Private intP_Gruppe As Integer
    Public Property P_Gruppe() As Integer
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return intP_Gruppe Else Return objRow.P_Gruppe
        End Get
        Set(value As Integer)
            If (objRow Is Nothing) OrElse Me.TempMode Then intP_Gruppe = value Else objRow.P_Gruppe = value
            PropertyChanged("P_Gruppe")
        End Set
    End Property

    Private strP_Anrede As String
    Public Property P_Anrede() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strP_Anrede Else Return objRow.P_Anrede
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strP_Anrede = value Else objRow.P_Anrede = value
            PropertyChanged("P_Anrede")
        End Set
    End Property

    Private strP_Name1 As String
    Public Property P_Name1() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strP_Name1 Else Return objRow.P_Name1
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strP_Name1 = value Else objRow.P_Name1 = value
            PropertyChanged("P_Name1")
        End Set
    End Property

    Private strP_Name2 As String
    Public Property P_Name2() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strP_Name2 Else Return objRow.P_Name2
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strP_Name2 = value Else objRow.P_Name2 = value
            PropertyChanged("P_Name2")
        End Set
    End Property

    Private strP_Name3 As String
    Public Property P_Name3() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strP_Name3 Else Return objRow.P_Name3
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strP_Name3 = value Else objRow.P_Name3 = value
            PropertyChanged("P_Name3")
        End Set
    End Property

    Private strP_Strasse As String
    Public Property P_Strasse() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strP_Strasse Else Return objRow.P_Strasse
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strP_Strasse = value Else objRow.P_Strasse = value
            PropertyChanged("P_Strasse")
        End Set
    End Property

    Private strP_PLZ As String
    Public Property P_PLZ() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strP_PLZ Else Return objRow.P_PLZ
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strP_PLZ = value Else objRow.P_PLZ = value
            PropertyChanged("P_PLZ")
        End Set
    End Property

    Private strP_Ort As String
    Public Property P_Ort() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strP_Ort Else Return objRow.P_Ort
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strP_Ort = value Else objRow.P_Ort = value
            PropertyChanged("P_Ort")
        End Set
    End Property

    Private strP_Telefon As String
    Public Property P_Telefon() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strP_Telefon Else Return objRow.P_Telefon
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strP_Telefon = value Else objRow.P_Telefon = value
            PropertyChanged("P_Telefon")
        End Set
    End Property

    ''' <summary>
    ''' WB_KundenNummer and WB_Gruppe are Integers written without narrowing.
    ''' </summary>
    Private intWB_KundenNummer As Integer
    Public Property WB_KundenNummer() As Integer
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return intWB_KundenNummer Else Return objRow.WB_KundenNummer
        End Get
        Set(value As Integer)
            If (objRow Is Nothing) OrElse Me.TempMode Then intWB_KundenNummer = value Else objRow.WB_KundenNummer = value
            PropertyChanged("WB_KundenNummer")
        End Set
    End Property

    Private intWB_Gruppe As Integer
    Public Property WB_Gruppe() As Integer
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return intWB_Gruppe Else Return objRow.WB_Gruppe
        End Get
        Set(value As Integer)
            If (objRow Is Nothing) OrElse Me.TempMode Then intWB_Gruppe = value Else objRow.WB_Gruppe = value
            PropertyChanged("WB_Gruppe")
        End Set
    End Property

    ''' <summary>
    ''' The printed-date buffer starts at the #12/31/1899# literal rather than DateTime.MinValue,
    ''' the same value that the row getters for AG_GedrucktAm and LS_GedrucktAm treat as empty.
    ''' </summary>
    Private datRG_GedrucktAm As DateTime = #12/31/1899#
    Public Property RG_GedrucktAm() As DateTime?
        Get
            If objRow Is Nothing OrElse Me.TempMode OrElse objRow.IsRG_GedrucktAmNull Then Return datRG_GedrucktAm Else If objRow.IsRG_GedrucktAmNull OrElse objRow.RG_GedrucktAm = #12/31/1899# Then Return Nothing Else Return objRow.RG_GedrucktAm
        End Get
        Set(value As DateTime?)
            If (objRow Is Nothing) OrElse Me.TempMode Then datRG_GedrucktAm = value Else objRow.RG_GedrucktAm = value
            PropertyChanged("RG_GedrucktAm")
        End Set
    End Property

    ''' <summary>
    ''' Same initial literal as the RG buffer.
    ''' </summary>
    Private datAG_GedrucktAm As DateTime = #12/31/1899#
    Public Property AG_GedrucktAm() As DateTime?
        Get
            ' In row mode, DBNull and #12/31/1899# both read as Nothing. In temp mode an unset
            ' buffer returns that literal as a real date, not Nothing.
            If (objRow Is Nothing) OrElse Me.TempMode Then Return datAG_GedrucktAm Else If objRow.IsAG_GedrucktAmNull OrElse objRow.AG_GedrucktAm = #12/31/1899# Then Return Nothing Else Return objRow.AG_GedrucktAm
        End Get
        Set(value As DateTime?)
            If (objRow Is Nothing) OrElse Me.TempMode Then datAG_GedrucktAm = value Else objRow.AG_GedrucktAm = value
            PropertyChanged("AG_GedrucktAm")
        End Set
    End Property

    Private datLS_GedrucktAm As DateTime = #12/31/1899#
    Public Property LS_GedrucktAm() As DateTime?
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return datLS_GedrucktAm Else If objRow.IsLS_GedrucktAmNull OrElse objRow.LS_GedrucktAm = #12/31/1899# Then Return Nothing Else Return objRow.LS_GedrucktAm
        End Get
        Set(value As DateTime?)
            If (objRow Is Nothing) OrElse Me.TempMode Then datLS_GedrucktAm = value Else objRow.LS_GedrucktAm = value
            PropertyChanged("LS_GedrucktAm")
        End Set
    End Property

    Private strProjektNummer As String
    Public Property ProjektNummer() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strProjektNummer Else Return objRow.ProjektNummer
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strProjektNummer = value Else objRow.ProjektNummer = value
            PropertyChanged("ProjektNummer")
        End Set
    End Property

    Private strKommission As String
    Public Property Kommission() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strKommission Else Return objRow.Kommission
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strKommission = value Else objRow.Kommission = value
            PropertyChanged("Kommission")
        End Set
    End Property

    ''' <summary>
    ''' Integer buffer; PDA_Status is narrowed with CShort on the way into the row.
    ''' </summary>
    Private intPDA_Status As Integer
    Public Property PDA_Status() As Integer
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return intPDA_Status Else Return objRow.PDA_Status
        End Get
        Set(value As Integer)
            If (objRow Is Nothing) OrElse Me.TempMode Then intPDA_Status = value Else objRow.PDA_Status = CShort(value)
            PropertyChanged("PDA_Status")
        End Set
    End Property

    ''' <summary>
    ''' No initializer, so unlike the neighbouring printed dates an unset buffer returns
    ''' DateTime.MinValue in temp mode.
    ''' </summary>
    Private datDatum_Abgleich As DateTime
    Public Property Datum_Abgleich() As DateTime?
        Get
            ' Same rule as ArbeitAnfang: DBNull or #12/31/1899# in the row give Nothing.
            If (objRow Is Nothing) OrElse Me.TempMode Then Return datDatum_Abgleich Else If objRow.IsDatum_AbgleichNull OrElse objRow.Datum_Abgleich = #12/31/1899# Then Return Nothing Else Return objRow.Datum_Abgleich
        End Get
        Set(value As DateTime?)
            If (objRow Is Nothing) OrElse Me.TempMode Then datDatum_Abgleich = value Else objRow.Datum_Abgleich = value
            PropertyChanged("Datum_Abgleich")
        End Set
    End Property

    Private blnBilderDrucken As Boolean
    Public Property BilderDrucken() As Boolean
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return blnBilderDrucken Else Return objRow.BilderDrucken
        End Get
        Set(value As Boolean)
            If (objRow Is Nothing) OrElse Me.TempMode Then blnBilderDrucken = value Else objRow.BilderDrucken = value
            PropertyChanged("BilderDrucken")
        End Set
    End Property

    Private strHandy As String
    Public Property Handy() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strHandy Else Return objRow.Handy
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strHandy = value Else objRow.Handy = value
            PropertyChanged("Handy")
        End Set
    End Property

    Private strB_Handy As String
    Public Property B_Handy() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strB_Handy Else Return objRow.B_Handy
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strB_Handy = value Else objRow.B_Handy = value
            PropertyChanged("B_Handy")
        End Set
    End Property

    ''' <summary>
    ''' Integer buffer; Leerzeilen is narrowed to Short in row mode.
    ''' </summary>
    Private intLeerzeilen As Integer
    Public Property Leerzeilen() As Integer
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return intLeerzeilen Else Return objRow.Leerzeilen
        End Get
        Set(value As Integer)
            If (objRow Is Nothing) OrElse Me.TempMode Then intLeerzeilen = value Else objRow.Leerzeilen = CShort(value)
            PropertyChanged("Leerzeilen")
        End Set
    End Property

    Private blnAB_Gedruckt As Boolean
    Public Property AB_Gedruckt() As Boolean
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return blnAB_Gedruckt Else Return objRow.AB_Gedruckt
        End Get
        Set(value As Boolean)
            If (objRow Is Nothing) OrElse Me.TempMode Then blnAB_Gedruckt = value Else objRow.AB_Gedruckt = value
            PropertyChanged("AB_Gedruckt")
        End Set
    End Property

    Private strLand As String
    Public Property Land() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strLand Else Return objRow.Land
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strLand = value Else objRow.Land = value
            PropertyChanged("Land")
        End Set
    End Property

    Private strB_Land As String
    Public Property B_Land() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strB_Land Else Return objRow.B_Land
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strB_Land = value Else objRow.B_Land = value
            PropertyChanged("B_Land")
        End Set
    End Property

    Private strP_Land As String
    Public Property P_Land() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strP_Land Else Return objRow.P_Land
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strP_Land = value Else objRow.P_Land = value
            PropertyChanged("P_Land")
        End Set
    End Property

    Private strAuftragsNummer As String
    Public Property AuftragsNummer() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strAuftragsNummer Else Return objRow.AuftragsNummer
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strAuftragsNummer = value Else objRow.AuftragsNummer = value
            PropertyChanged("AuftragsNummer")
        End Set
    End Property

    Private blnPara35aTextDrucken As Boolean
    Public Property Para35aTextDrucken() As Boolean
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return blnPara35aTextDrucken Else Return objRow.Para35aTextDrucken
        End Get
        Set(value As Boolean)
            If (objRow Is Nothing) OrElse Me.TempMode Then blnPara35aTextDrucken = value Else objRow.Para35aTextDrucken = value
            PropertyChanged("Para35aTextDrucken")
        End Set
    End Property

    ''' <summary>
    ''' BearbeitungSperren is only stored and announced; no setter here checks it before writing.
    ''' </summary>
    Private blnBearbeitungSperren As Boolean
    Public Property BearbeitungSperren() As Boolean
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return blnBearbeitungSperren Else Return objRow.BearbeitungSperren
        End Get
        Set(value As Boolean)
            If (objRow Is Nothing) OrElse Me.TempMode Then blnBearbeitungSperren = value Else objRow.BearbeitungSperren = value
            PropertyChanged("BearbeitungSperren")
        End Set
    End Property

    ''' <summary>
    ''' Same initial literal as the printed-date buffers, so an untouched buffer reads back as
    ''' #12/31/1899# in temp mode.
    ''' </summary>
    Private datAuftragErhaltenAm As DateTime = #12/31/1899#
    Public Property AuftragErhaltenAm() As DateTime?
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return datAuftragErhaltenAm Else If objRow.IsAuftragErhaltenAmNull OrElse objRow.AuftragErhaltenAm = #12/31/1899# Then Return Nothing Else Return objRow.AuftragErhaltenAm
        End Get
        Set(value As DateTime?)
            If (objRow Is Nothing) OrElse Me.TempMode Then datAuftragErhaltenAm = value Else objRow.AuftragErhaltenAm = value
            PropertyChanged("AuftragErhaltenAm")
        End Set
    End Property

    Private datAuftragGedrucktAm As DateTime = #12/31/1899#
    Public Property AuftragGedrucktAm() As DateTime?
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return datAuftragGedrucktAm Else If objRow.IsAuftragGedrucktAmNull OrElse objRow.AuftragGedrucktAm = #12/31/1899# Then Return Nothing Else Return objRow.AuftragGedrucktAm
        End Get
        Set(value As DateTime?)
            If (objRow Is Nothing) OrElse Me.TempMode Then datAuftragGedrucktAm = value Else objRow.AuftragGedrucktAm = value
            PropertyChanged("AuftragGedrucktAm")
        End Set
    End Property

    Private blnAuftragGedruckt As Boolean
    Public Property AuftragGedruckt() As Boolean
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return blnAuftragGedruckt Else Return objRow.AuftragGedruckt
        End Get
        Set(value As Boolean)
            If (objRow Is Nothing) OrElse Me.TempMode Then blnAuftragGedruckt = value Else objRow.AuftragGedruckt = value
            PropertyChanged("AuftragGedruckt")
        End Set
    End Property


    Private strVertretenDurch As String
    Public Property VertretenDurch() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strVertretenDurch Else Return objRow.VertretenDurch
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strVertretenDurch = value Else objRow.VertretenDurch = value
            PropertyChanged("VertretenDurch")
        End Set
    End Property

    Private dblGesamtBetrag As Double
    Public Property GesamtBetrag() As Double
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return dblGesamtBetrag Else Return objRow.GesamtBetrag
        End Get
        Set(value As Double)
            If (objRow Is Nothing) OrElse Me.TempMode Then dblGesamtBetrag = value Else objRow.GesamtBetrag = value
            PropertyChanged("GesamtBetrag")
        End Set
    End Property

    Private datGutschriftGedrucktAm As DateTime = #12/31/1899#
    Public Property GutschriftGedrucktAm() As DateTime?
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return datGutschriftGedrucktAm Else If objRow.IsGutschriftGedrucktAmNull OrElse objRow.GutschriftGedrucktAm = #12/31/1899# Then Return Nothing Else Return objRow.GutschriftGedrucktAm
        End Get
        Set(value As DateTime?)
            If (objRow Is Nothing) OrElse Me.TempMode Then datGutschriftGedrucktAm = value Else objRow.GutschriftGedrucktAm = value
            PropertyChanged("GutschriftGedrucktAm")
        End Set
    End Property

    ''' <summary>
    ''' GutschriftGedruckt and GutschriftGedrucktAm are separate columns; setting one does not set
    ''' the other.
    ''' </summary>
    Private blnGutschriftGedruckt As Boolean
    Public Property GutschriftGedruckt() As Boolean
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return blnGutschriftGedruckt Else Return objRow.GutschriftGedruckt
        End Get
        Set(value As Boolean)
            If (objRow Is Nothing) OrElse Me.TempMode Then blnGutschriftGedruckt = value Else objRow.GutschriftGedruckt = value
            PropertyChanged("GutschriftGedruckt")
        End Set
    End Property

    Private blnVomMonteurFreigegeben As Boolean
    Public Property VomMonteurFreigegeben() As Boolean
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return blnVomMonteurFreigegeben Else Return objRow.VomMonteurFreigegeben
        End Get
        Set(value As Boolean)
            If (objRow Is Nothing) OrElse Me.TempMode Then blnVomMonteurFreigegeben = value Else objRow.VomMonteurFreigegeben = value
            PropertyChanged("VomMonteurFreigegeben")
        End Set
    End Property

    Private blnZurVerrechnungFreigegeben As Boolean
    Public Property ZurVerrechnungFreigegeben() As Boolean
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return blnZurVerrechnungFreigegeben Else Return objRow.ZurVerrechnungFreigegeben
        End Get
        Set(value As Boolean)
            If (objRow Is Nothing) OrElse Me.TempMode Then blnZurVerrechnungFreigegeben = value Else objRow.ZurVerrechnungFreigegeben = value
            PropertyChanged("ZurVerrechnungFreigegeben")
        End Set
    End Property

    ''' <summary>
    ''' The buffer starts at the literal and the property type is plain DateTime, so in temp mode an
    ''' unset value reads back as #12/31/1899#.
    ''' </summary>
    Private datArbeitsAuftragGedrucktAm As DateTime = #12/31/1899#
    Public Property ArbeitsAuftragGedrucktAm() As DateTime
        Get
            ' Return Nothing in a DateTime property yields DateTime.MinValue, not a null, so in
            ' row mode DBNull and the literal both come back as DateTime.MinValue.
            If (objRow Is Nothing) OrElse Me.TempMode Then Return datArbeitsAuftragGedrucktAm Else If objRow.IsArbeitsAuftragGedrucktAmNull OrElse objRow.ArbeitsAuftragGedrucktAm = #12/31/1899# Then Return Nothing Else Return objRow.ArbeitsAuftragGedrucktAm
        End Get
        Set(value As DateTime)
            If (objRow Is Nothing) OrElse Me.TempMode Then datArbeitsAuftragGedrucktAm = value Else objRow.ArbeitsAuftragGedrucktAm = value
            PropertyChanged("ArbeitsAuftragGedrucktAm")
        End Set
    End Property

    Private blnArbeitsAuftragGedruckt As Boolean
    Public Property ArbeitsAuftragGedruckt() As Boolean
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return blnArbeitsAuftragGedruckt Else Return objRow.ArbeitsAuftragGedruckt
        End Get
        Set(value As Boolean)
            If (objRow Is Nothing) OrElse Me.TempMode Then blnArbeitsAuftragGedruckt = value Else objRow.ArbeitsAuftragGedruckt = value
            PropertyChanged("ArbeitsAuftragGedruckt")
        End Set
    End Property

    ''' <summary>
    ''' The buffer starts at the literal, but this getter, like LeistungsDatum's, checks only for
    ''' DBNull, so a row holding #12/31/1899# is returned as a real date.
    ''' </summary>
    Private datLieferdatum As DateTime = #12/31/1899#
    Public Property Lieferdatum() As DateTime?
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return datLieferdatum Else If objRow.IsLieferdatumNull Then Return Nothing Else Return objRow.Lieferdatum
        End Get
        Set(value As DateTime?)
            If (objRow Is Nothing) OrElse Me.TempMode Then datLieferdatum = value Else objRow.Lieferdatum = value
            PropertyChanged("Lieferdatum")
        End Set
    End Property

    Private datLeistungsDatum As DateTime = #12/31/1899#
    Public Property LeistungsDatum() As DateTime?
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return datLeistungsDatum Else If objRow.IsLeistungsDatumNull Then Return Nothing Else Return objRow.LeistungsDatum
        End Get
        Set(value As DateTime?)
            If (objRow Is Nothing) OrElse Me.TempMode Then datLeistungsDatum = value Else objRow.LeistungsDatum = value
            PropertyChanged("LeistungsDatum")
        End Set
    End Property

    Private strAktuelleTerminNr As String
    Public Property AktuelleTerminNr() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strAktuelleTerminNr Else Return objRow.AktuelleTerminNr
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strAktuelleTerminNr = value Else objRow.AktuelleTerminNr = value
            PropertyChanged("AktuelleTerminNr")
        End Set
    End Property

    ''' <summary>
    ''' The print-option flags from here through Vor_PosWahlfrei are plain Booleans with no links
    ''' between them; Vor_MengenEinheitExtraZeile can be True while Vor_MengenEinheitDrucken is
    ''' False, because no setter touches another.
    ''' </summary>
    Private blnVor_BestellNrUnter As Boolean
    Public Property Vor_BestellNrUnter() As Boolean
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return blnVor_BestellNrUnter Else Return objRow.Vor_BestellNrUnter
        End Get
        Set(value As Boolean)
            If (objRow Is Nothing) OrElse Me.TempMode Then blnVor_BestellNrUnter = value Else objRow.Vor_BestellNrUnter = value
            PropertyChanged("Vor_BestellNrUnter")
        End Set
    End Property

    Private blnVor_LangtextDrucken As Boolean
    Public Property Vor_LangtextDrucken() As Boolean
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return blnVor_LangtextDrucken Else Return objRow.Vor_LangtextDrucken
        End Get
        Set(value As Boolean)
            If (objRow Is Nothing) OrElse Me.TempMode Then blnVor_LangtextDrucken = value Else objRow.Vor_LangtextDrucken = value
            PropertyChanged("Vor_LangtextDrucken")
        End Set
    End Property

    Private blnVor_ÜberträgeDrucken As Boolean
    Public Property Vor_ÜberträgeDrucken() As Boolean
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return blnVor_ÜberträgeDrucken Else Return objRow.Vor_ÜberträgeDrucken
        End Get
        Set(value As Boolean)
            If (objRow Is Nothing) OrElse Me.TempMode Then blnVor_ÜberträgeDrucken = value Else objRow.Vor_ÜberträgeDrucken = value
            PropertyChanged("Vor_ÜberträgeDrucken")
        End Set
    End Property

    Private blnVor_MengenEinheitDrucken As Boolean
    Public Property Vor_MengenEinheitDrucken() As Boolean
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return blnVor_MengenEinheitDrucken Else Return objRow.Vor_MengenEinheitDrucken
        End Get
        Set(value As Boolean)
            If (objRow Is Nothing) OrElse Me.TempMode Then blnVor_MengenEinheitDrucken = value Else objRow.Vor_MengenEinheitDrucken = value
            PropertyChanged("Vor_MengenEinheitDrucken")
        End Set
    End Property

    Private blnVor_MengenEinheitExtraZeile As Boolean
    Public Property Vor_MengenEinheitExtraZeile() As Boolean
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return blnVor_MengenEinheitExtraZeile Else Return objRow.Vor_MengenEinheitExtraZeile
        End Get
        Set(value As Boolean)
            If (objRow Is Nothing) OrElse Me.TempMode Then blnVor_MengenEinheitExtraZeile = value Else objRow.Vor_MengenEinheitExtraZeile = value
            PropertyChanged("Vor_MengenEinheitExtraZeile")
        End Set
    End Property

    Private blnVor_RabattTextDrucken As Boolean
    Public Property Vor_RabattTextDrucken() As Boolean
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return blnVor_RabattTextDrucken Else Return objRow.Vor_RabattTextDrucken
        End Get
        Set(value As Boolean)
            If (objRow Is Nothing) OrElse Me.TempMode Then blnVor_RabattTextDrucken = value Else objRow.Vor_RabattTextDrucken = value
            PropertyChanged("Vor_RabattTextDrucken")
        End Set
    End Property

    Private blnVor_VorgangsNrUnter As Boolean
    Public Property Vor_VorgangsNrUnter() As Boolean
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return blnVor_VorgangsNrUnter Else Return objRow.Vor_VorgangsNrUnter
        End Get
        Set(value As Boolean)
            If (objRow Is Nothing) OrElse Me.TempMode Then blnVor_VorgangsNrUnter = value Else objRow.Vor_VorgangsNrUnter = value
            PropertyChanged("Vor_VorgangsNrUnter")
        End Set
    End Property

    Private blnVor_VorDruckPositionieren As Boolean
    Public Property Vor_VorDruckPositionieren() As Boolean
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return blnVor_VorDruckPositionieren Else Return objRow.Vor_VorDruckPositionieren
        End Get
        Set(value As Boolean)
            If (objRow Is Nothing) OrElse Me.TempMode Then blnVor_VorDruckPositionieren = value Else objRow.Vor_VorDruckPositionieren = value
            PropertyChanged("Vor_VorDruckPositionieren")
        End Set
    End Property

    Private blnVor_LSMitPreise As Boolean
    Public Property Vor_LSMitPreise() As Boolean
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return blnVor_LSMitPreise Else Return objRow.Vor_LSMitPreise
        End Get
        Set(value As Boolean)
            If (objRow Is Nothing) OrElse Me.TempMode Then blnVor_LSMitPreise = value Else objRow.Vor_LSMitPreise = value
            PropertyChanged("Vor_LSMitPreise")
        End Set
    End Property

    Private blnVor_AbAdresseImmerDrucken As Boolean
    Public Property Vor_AbAdresseImmerDrucken() As Boolean
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return blnVor_AbAdresseImmerDrucken Else Return objRow.Vor_AbAdresseImmerDrucken
        End Get
        Set(value As Boolean)
            If (objRow Is Nothing) OrElse Me.TempMode Then blnVor_AbAdresseImmerDrucken = value Else objRow.Vor_AbAdresseImmerDrucken = value
            PropertyChanged("Vor_AbAdresseImmerDrucken")
        End Set
    End Property

    Private blnVor_ExterneBemerkungDrucken As Boolean
    Public Property Vor_ExterneBemerkungDrucken() As Boolean
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return blnVor_ExterneBemerkungDrucken Else Return objRow.Vor_ExterneBemerkungDrucken
        End Get
        Set(value As Boolean)
            If (objRow Is Nothing) OrElse Me.TempMode Then blnVor_ExterneBemerkungDrucken = value Else objRow.Vor_ExterneBemerkungDrucken = value
            PropertyChanged("Vor_ExterneBemerkungDrucken")
        End Set
    End Property


    Private blnVor_TeilRechnungMitMwst As Boolean
    Public Property Vor_TeilRechnungMitMwst() As Boolean
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return blnVor_TeilRechnungMitMwst Else Return objRow.Vor_TeilRechnungMitMwst
        End Get
        Set(value As Boolean)
            If (objRow Is Nothing) OrElse Me.TempMode Then blnVor_TeilRechnungMitMwst = value Else objRow.Vor_TeilRechnungMitMwst = value
            PropertyChanged("Vor_TeilRechnungMitMwst")
        End Set
    End Property

    ''' <summary>
    ''' Integer column written without CShort, unlike Leerzeilen.
    ''' </summary>
    Private intVor_Druckvorlage As Integer
    Public Property Vor_Druckvorlage() As Integer
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return intVor_Druckvorlage Else Return objRow.Vor_Druckvorlage
        End Get
        Set(value As Integer)
            If (objRow Is Nothing) OrElse Me.TempMode Then intVor_Druckvorlage = value Else objRow.Vor_Druckvorlage = value
            PropertyChanged("Vor_Druckvorlage")
        End Set
    End Property

    Private strZeitspanne As String
    Public Property Zeitspanne() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strZeitspanne Else Return objRow.Zeitspanne
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strZeitspanne = value Else objRow.Zeitspanne = value
            PropertyChanged("Zeitspanne")
        End Set
    End Property

    Private blnMobilErfasst As Boolean
    Public Property MobilErfasst() As Boolean
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return blnMobilErfasst Else Return objRow.MobilErfasst
        End Get
        Set(value As Boolean)
            If (objRow Is Nothing) OrElse Me.TempMode Then blnMobilErfasst = value Else objRow.MobilErfasst = value
            PropertyChanged("MobilErfasst")
        End Set
    End Property

    ''' <summary>
    ''' ZuschlagMulti and ListeMulti are raw Double factors; nothing in this class multiplies by
    ''' them.
    ''' </summary>
    Private dblZuschlagMulti As Double
    Public Property ZuschlagMulti() As Double
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return dblZuschlagMulti Else Return objRow.ZuschlagMulti
        End Get
        Set(value As Double)
            If (objRow Is Nothing) OrElse Me.TempMode Then dblZuschlagMulti = value Else objRow.ZuschlagMulti = value
            PropertyChanged("ZuschlagMulti")
        End Set
    End Property

    Private dblListeMulti As Double
    Public Property ListeMulti() As Double
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return dblListeMulti Else Return objRow.ListeMulti
        End Get
        Set(value As Double)
            If (objRow Is Nothing) OrElse Me.TempMode Then dblListeMulti = value Else objRow.ListeMulti = value
            PropertyChanged("ListeMulti")
        End Set
    End Property

    Private blnVor_LeerzeilenImPaket As Boolean
    Public Property Vor_LeerzeilenImPaket() As Boolean
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return blnVor_LeerzeilenImPaket Else Return objRow.Vor_LeerzeilenImPaket
        End Get
        Set(value As Boolean)
            If (objRow Is Nothing) OrElse Me.TempMode Then blnVor_LeerzeilenImPaket = value Else objRow.Vor_LeerzeilenImPaket = value
            PropertyChanged("Vor_LeerzeilenImPaket")
        End Set
    End Property

    ''' <summary>
    ''' Termin_Dauer is stored as a Double and Termin_Art below as an Integer, both without
    ''' narrowing.
    ''' </summary>
    Private dblTermin_Dauer As Double
    Public Property Termin_Dauer() As Double
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return dblTermin_Dauer Else Return objRow.Termin_Dauer
        End Get
        Set(value As Double)
            If (objRow Is Nothing) OrElse Me.TempMode Then dblTermin_Dauer = value Else objRow.Termin_Dauer = value
            PropertyChanged("Termin_Dauer")
        End Set
    End Property

    Private intTermin_Art As Integer
    Public Property Termin_Art() As Integer
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return intTermin_Art Else Return objRow.Termin_Art
        End Get
        Set(value As Integer)
            If (objRow Is Nothing) OrElse Me.TempMode Then intTermin_Art = value Else objRow.Termin_Art = value
            PropertyChanged("Termin_Art")
        End Set
    End Property

    ''' <summary>
    ''' ArbeitenAbgeschlossen and ArbeitenNochOffen are separate Booleans, and both can be True at
    ''' once, since no setter clears the other.
    ''' </summary>
    Private blnArbeitenAbgeschlossen As Boolean
    Public Property ArbeitenAbgeschlossen() As Boolean
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return blnArbeitenAbgeschlossen Else Return objRow.ArbeitenAbgeschlossen
        End Get
        Set(value As Boolean)
            If (objRow Is Nothing) OrElse Me.TempMode Then blnArbeitenAbgeschlossen = value Else objRow.ArbeitenAbgeschlossen = value
            PropertyChanged("ArbeitenAbgeschlossen")
        End Set
    End Property

    Private blnArbeitenNochOffen As Boolean
    Public Property ArbeitenNochOffen() As Boolean
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return blnArbeitenNochOffen Else Return objRow.ArbeitenNochOffen
        End Get
        Set(value As Boolean)
            If (objRow Is Nothing) OrElse Me.TempMode Then blnArbeitenNochOffen = value Else objRow.ArbeitenNochOffen = value
            PropertyChanged("ArbeitenNochOffen")
        End Set
    End Property


    ''' <summary>
    ''' StundenberichtPDF holds only a string; this class does not open or check any file.
    ''' </summary>
    Private strStundenberichtPDF As String
    Public Property StundenberichtPDF() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strStundenberichtPDF Else Return objRow.StundenberichtPDF
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strStundenberichtPDF = value Else objRow.StundenberichtPDF = value
            PropertyChanged("StundenberichtPDF")
        End Set
    End Property

    Private strMareon_Barcode As String
    Public Property Mareon_Barcode() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strMareon_Barcode Else Return objRow.Mareon_Barcode
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strMareon_Barcode = value Else objRow.Mareon_Barcode = value
            PropertyChanged("Mareon_Barcode")
        End Set
    End Property

    ''' <summary>
    ''' Integer written to the row without narrowing.
    ''' </summary>
    Private intMareon_estg35a As Integer
    Public Property Mareon_estg35a() As Integer
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return intMareon_estg35a Else Return objRow.Mareon_estg35a
        End Get
        Set(value As Integer)
            If (objRow Is Nothing) OrElse Me.TempMode Then intMareon_estg35a = value Else objRow.Mareon_estg35a = value
            PropertyChanged("Mareon_estg35a")
        End Set
    End Property

    Private strMareon_RealJobNummer As String
    Public Property Mareon_RealJobNummer() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strMareon_RealJobNummer Else Return objRow.Mareon_RealJobNummer
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strMareon_RealJobNummer = value Else objRow.Mareon_RealJobNummer = value
            PropertyChanged("Mareon_RealJobNummer")
        End Set
    End Property

    Private blnMareon_Mieterschaden As Boolean
    Public Property Mareon_Mieterschaden() As Boolean
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return blnMareon_Mieterschaden Else Return objRow.Mareon_Mieterschaden
        End Get
        Set(value As Boolean)
            If (objRow Is Nothing) OrElse Me.TempMode Then blnMareon_Mieterschaden = value Else objRow.Mareon_Mieterschaden = value
            PropertyChanged("Mareon_Mieterschaden")
        End Set
    End Property

    Private blnMareon_Versicherungsfall As Boolean
    Public Property Mareon_Versicherungsfall() As Boolean
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return blnMareon_Versicherungsfall Else Return objRow.Mareon_Versicherungsfall
        End Get
        Set(value As Boolean)
            If (objRow Is Nothing) OrElse Me.TempMode Then blnMareon_Versicherungsfall = value Else objRow.Mareon_Versicherungsfall = value
            PropertyChanged("Mareon_Versicherungsfall")
        End Set
    End Property

    Private blnVor_PosWahlfrei As Boolean
    Public Property Vor_PosWahlfrei() As Boolean
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return blnVor_PosWahlfrei Else Return objRow.Vor_PosWahlfrei
        End Get
        Set(value As Boolean)
            If (objRow Is Nothing) OrElse Me.TempMode Then blnVor_PosWahlfrei = value Else objRow.Vor_PosWahlfrei = value
            PropertyChanged("Vor_PosWahlfrei")
        End Set
    End Property

    Private strMareon_RealSubUNR As String
    Public Property Mareon_RealSubUNR() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strMareon_RealSubUNR Else Return objRow.Mareon_RealSubUNR
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strMareon_RealSubUNR = value Else objRow.Mareon_RealSubUNR = value
            PropertyChanged("Mareon_RealSubUNR")
        End Set
    End Property

    Private strMareon_SubUNR As String
    Public Property Mareon_SubUNR() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strMareon_SubUNR Else Return objRow.Mareon_SubUNR
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strMareon_SubUNR = value Else objRow.Mareon_SubUNR = value
            PropertyChanged("Mareon_SubUNR")
        End Set
    End Property

    ''' <summary>
    ''' DurchgeführteArbeiten, HistorieText, MesswerteText and AusstattungText are free-text string
    ''' columns with no length limit applied here.
    ''' </summary>
    Private strDurchgeführteArbeiten As String
    Public Property DurchgeführteArbeiten() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strDurchgeführteArbeiten Else Return objRow.DurchgeführteArbeiten
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strDurchgeführteArbeiten = value Else objRow.DurchgeführteArbeiten = value
            PropertyChanged("DurchgeführteArbeiten")
        End Set
    End Property

    Private strHistorieText As String
    Public Property HistorieText() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strHistorieText Else Return objRow.HistorieText
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strHistorieText = value Else objRow.HistorieText = value
            PropertyChanged("HistorieText")
        End Set
    End Property

    Private strMesswerteText As String
    Public Property MesswerteText() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strMesswerteText Else Return objRow.MesswerteText
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strMesswerteText = value Else objRow.MesswerteText = value
            PropertyChanged("MesswerteText")
        End Set
    End Property

    Private strAusstattungText As String
    Public Property AusstattungText() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strAusstattungText Else Return objRow.AusstattungText
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strAusstattungText = value Else objRow.AusstattungText = value
            PropertyChanged("AusstattungText")
        End Set
    End Property

    ''' <summary>
    ''' Name4 and B_Name4 extend the Name1 to Name3 fields; the P_ group has no Name4 here.
    ''' </summary>
    Private strName4 As String
    Public Property Name4() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strName4 Else Return objRow.Name4
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strName4 = value Else objRow.Name4 = value
            PropertyChanged("Name4")
        End Set
    End Property

    Private strB_Name4 As String
    Public Property B_Name4() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strB_Name4 Else Return objRow.B_Name4
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strB_Name4 = value Else objRow.B_Name4 = value
            PropertyChanged("B_Name4")
        End Set
    End Property


    ''' <summary>
    ''' SammelRgNr is the last member handled by both CopyToTemp and CopyFromTemp.
    ''' </summary>
    Private strSammelRgNr As String
    Public Property SammelRgNr() As String
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return strSammelRgNr Else Return objRow.SammelRgNr
        End Get
        Set(value As String)
            If (objRow Is Nothing) OrElse Me.TempMode Then strSammelRgNr = value Else objRow.SammelRgNr = value
            PropertyChanged("SammelRgNr")
        End Set
    End Property

    ''' <summary>
    ''' Short buffer for AW_Taktung, used only in temp mode or without a row; MinutenProArbeitswert
    ''' bypasses it and always uses the row.
    ''' </summary>
    Private shtAW_Taktung As Short
    Public Property AW_Taktung() As Short
        Get
            If (objRow Is Nothing) OrElse Me.TempMode Then Return shtAW_Taktung Else Return objRow.AW_Taktung
        End Get
        Set(value As Short)
            ' No CShort is needed here because the property is already a Short.
            If (objRow Is Nothing) OrElse Me.TempMode Then shtAW_Taktung = value Else objRow.AW_Taktung = value
            PropertyChanged("AW_Taktung")
        End Set
    End Property

    ''' <summary>
    ''' Parent set by the constructor and settable later. It may be Nothing, in which case no reload
    ''' is requested, and CopyToTemp and CopyFromTemp do not copy it.
    ''' </summary>
    Public Property Regieauftrag As clsRegieauftrag


#End Region

    ''' <summary>
    ''' Links the entity to its parent and its row, either of which may be Nothing. TempMode starts
    ''' False, so when a row is given the properties read it at once; when R is Nothing they use the
    ''' backing fields until a row is assigned through Row.
    ''' </summary>
    Public Sub New(ParentRegievorgang As clsRegieauftrag, R As tblKleinteilKopf.KleinteilKopfRow)
        ' Assigned to the field rather than the Row property, so no "Row" notification is raised
        ' during construction.
        objRow = R
        Regieauftrag = ParentRegievorgang
    End Sub


End Class
