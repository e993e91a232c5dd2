-- LiBraS database (the one the Belletra/LiBraS parts open: TableAdapters through their LiBraSVVAConnectionString
-- setting, SQL strings through SqlConnect): T-SQL, loaded by the SQL Server stand-in with
--   mono bin/SqlServer/SqlServer.exe create <data dir>/<database>.db database/Belletra.sql
-- Tables guarded with IF OBJECT_ID(N'X') IS NULL; append only.

-- Tables behind the typed DataSets of 025_LiBraSArtikelDatenzugriff (orders, positions,
-- measurements, print work tables). Columns and types derived from the TableAdapters.

-- Artikel_ISBN_Stapel (typed DataSet Artikel_ISBN_Stapel in 025_LiBraSArtikelDatenzugriff)
IF OBJECT_ID(N'Artikel_ISBN_Stapel') IS NULL
CREATE TABLE [dbo].[Artikel_ISBN_Stapel] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [ISBN] VARCHAR(MAX) NULL,
    [Min] FLOAT NULL,
    [Max] FLOAT NULL,
    [WarGr] VARCHAR(MAX) NULL,
    [Menge] FLOAT NULL,
    [EK_Datum] DATETIME NULL,
    [MengeÜbernommen] BIT NOT NULL,
    CONSTRAINT [PK_Artikel_ISBN_Stapel] PRIMARY KEY ([ID])
);
GO
-- Artikel_KundenReservierung (typed DataSet Artikel_Kundenreservierungen, tblArtikel_KundenReservierung in 025_LiBraSArtikelDatenzugriff)
IF OBJECT_ID(N'Artikel_KundenReservierung') IS NULL
CREATE TABLE [dbo].[Artikel_KundenReservierung] (
    [VorgangNr] VARCHAR(8) NOT NULL,
    [KundenNr] INT NULL,
    [DatumOrder] DATETIME NULL,
    [Skonto] FLOAT NULL,
    [DatumSkontoBis] DATETIME NULL,
    [IhrZeichen] VARCHAR(MAX) NULL,
    [UnserZeichen] VARCHAR(MAX) NULL,
    [Bemerkung] VARCHAR(MAX) NULL,
    [Verarbeitungshinweis] VARCHAR(MAX) NULL,
    [eMail_Abweichend] VARCHAR(MAX) NULL,
    [eMail_BE] BIT NULL,
    [eMail_WE] BIT NULL,
    [eMail_FM] BIT NULL,
    [eMail_BE_sent] BIT NULL,
    [eMail_WE_sent] BIT NULL,
    [eMail_FM_sent] BIT NULL,
    [ArtBenachrichtigung] SMALLINT NULL,
    [InfoFlag] INT NULL,
    [Anrufen] BIT NOT NULL,
    [ModusAbholscheinAusgabe] SMALLINT NULL,
    CONSTRAINT [PK_Artikel_KundenReservierung] PRIMARY KEY ([VorgangNr])
);
GO
-- Artikel_KundenReservierung_Details (typed DataSet Artikel_Kundenreservierungen, tblArtikel_KundenReservierung, tblArtikel_KundenReservierung_Details in 025_LiBraSArtikelDatenzugriff)
IF OBJECT_ID(N'Artikel_KundenReservierung_Details') IS NULL
CREATE TABLE [dbo].[Artikel_KundenReservierung_Details] (
    [VorgangNr] VARCHAR(255) NOT NULL,
    [LfdNr] SMALLINT NOT NULL,
    [ArtikelIdent] INT NULL,
    [MengeBestellt] FLOAT NULL,
    [MengeZugewiesen] FLOAT NULL,
    [Best_VorgangNr] INT NULL,
    [Best_WE_VorgangNr] INT NULL,
    [Best_LfdNr] SMALLINT NULL,
    [VK] FLOAT NULL,
    [vormerken] BIT NOT NULL,
    [VerlagBest] BIT NOT NULL,
    [BestAbt_Bemerkung] TEXT NULL,
    [MengeAusLagerGebucht] FLOAT NULL,
    [LagerBuchungsDatum] DATETIME NULL,
    [Bemerkung] VARCHAR(MAX) NULL,
    [MengeUrsprünglichBestellt] FLOAT NOT NULL,
    [ZugewiesenDatum] DATETIME NULL,
    [RückgabeMenge] INT NOT NULL,
    CONSTRAINT [PK_Artikel_KundenReservierung_Details] PRIMARY KEY ([VorgangNr], [LfdNr])
);
GO
-- Artikel_KundenReservierung_Details_Bundle (typed DataSet Artikel_Kundenreservierungen, tblArtikel_KundenReservierung_Details_Bundle in 025_LiBraSArtikelDatenzugriff)
IF OBJECT_ID(N'Artikel_KundenReservierung_Details_Bundle') IS NULL
CREATE TABLE [dbo].[Artikel_KundenReservierung_Details_Bundle] (
    [VorgangNr] VARCHAR(8) NOT NULL,
    [LfdNr] SMALLINT NOT NULL,
    [EAN] VARCHAR(255) NOT NULL,
    [MWST] TINYINT NULL,
    [MWSTSatz] FLOAT NULL,
    [Anzahl] FLOAT NULL,
    [VK] FLOAT NULL,
    [Bezeichnung] VARCHAR(MAX) NULL,
    [Leistungsart] TINYINT NULL,
    CONSTRAINT [PK_Artikel_KundenReservierung_Details_Bundle] PRIMARY KEY ([VorgangNr], [LfdNr], [EAN])
);
GO
-- Artikel_KundenReservierung_WE (typed DataSet Artikel_Kundenreservierungen in 025_LiBraSArtikelDatenzugriff)
IF OBJECT_ID(N'Artikel_KundenReservierung_WE') IS NULL
CREATE TABLE [dbo].[Artikel_KundenReservierung_WE] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [VorgangNr] VARCHAR(MAX) NOT NULL,
    [LfdNr] SMALLINT NOT NULL,
    [Best_VorgangNr] INT NULL,
    [Best_LfdNr] SMALLINT NULL,
    CONSTRAINT [PK_Artikel_KundenReservierung_WE] PRIMARY KEY ([ID])
);
GO
-- WebBest_Adresse (typed DataSet WebBest, tblWebBest_Adresse in 025_LiBraSArtikelDatenzugriff)
IF OBJECT_ID(N'WebBest_Adresse') IS NULL
CREATE TABLE [dbo].[WebBest_Adresse] (
    [KopfID] INT NOT NULL,
    [Art] TINYINT NOT NULL,
    [Quell_KundenNr] VARCHAR(MAX) NULL,
    [Anrede] VARCHAR(MAX) NULL,
    [Anrede_Titel] VARCHAR(MAX) NULL,
    [SuchName] VARCHAR(MAX) NULL,
    [Name1] VARCHAR(MAX) NULL,
    [Name2] VARCHAR(MAX) NULL,
    [Strasse] VARCHAR(MAX) NULL,
    [Land] VARCHAR(MAX) NULL,
    [PLZ] VARCHAR(MAX) NULL,
    [Ort] VARCHAR(MAX) NULL,
    [Telefon] VARCHAR(MAX) NULL,
    [Fax] VARCHAR(MAX) NULL,
    [eMail] VARCHAR(MAX) NULL,
    [Handy] VARCHAR(MAX) NULL,
    [AdrGruppeZugeordnet] TINYINT NULL,
    [AdrNummerZugeordnet] INT NULL,
    [Kostenstelle] VARCHAR(MAX) NULL,
    [Postfach] VARCHAR(MAX) NULL,
    [PackstationNr] VARCHAR(MAX) NULL,
    CONSTRAINT [PK_WebBest_Adresse] PRIMARY KEY ([KopfID], [Art])
);
GO
-- WebBest_Details (typed DataSet WebBest, tblWebBest_Details in 025_LiBraSArtikelDatenzugriff)
IF OBJECT_ID(N'WebBest_Details') IS NULL
CREATE TABLE [dbo].[WebBest_Details] (
    [KopfID] INT NOT NULL,
    [LfdNr] INT NOT NULL,
    [Artikelident] INT NULL,
    [EAN] VARCHAR(MAX) NULL,
    [Bezeichnung] VARCHAR(MAX) NULL,
    [Bestellmenge] FLOAT NULL,
    [BestellzeichenKunde] VARCHAR(MAX) NULL,
    [KST] VARCHAR(MAX) NULL,
    [Abteilung] VARCHAR(MAX) NULL,
    [VKBrutto] FLOAT NOT NULL,
    [VKNetto] FLOAT NOT NULL,
    [Rabatt] FLOAT NOT NULL,
    [MWSTID] TINYINT NOT NULL,
    [BestellNummer] VARCHAR(MAX) NULL,
    [VerarbStatusLieferant] NVARCHAR(MAX) NULL,
    [Zahlart] NVARCHAR(MAX) NULL,
    [Produkttyp] NVARCHAR(MAX) NULL,
    CONSTRAINT [PK_WebBest_Details] PRIMARY KEY ([KopfID], [LfdNr])
);
GO
-- WebBest_Details_SonstDaten (typed DataSet WebBest in 025_LiBraSArtikelDatenzugriff)
IF OBJECT_ID(N'WebBest_Details_SonstDaten') IS NULL
CREATE TABLE [dbo].[WebBest_Details_SonstDaten] (
    [KopfID] INT NOT NULL,
    [Art] TINYINT NOT NULL,
    [Wert] TEXT NULL,
    [LfdNr] INT NOT NULL,
    CONSTRAINT [PK_WebBest_Details_SonstDaten] PRIMARY KEY ([KopfID], [Art], [LfdNr])
);
GO
-- WebBest_Kopf (typed DataSet WebBest, tblWebBest_Kopf in 025_LiBraSArtikelDatenzugriff)
IF OBJECT_ID(N'WebBest_Kopf') IS NULL
CREATE TABLE [dbo].[WebBest_Kopf] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [Quelle] INT NOT NULL,
    [Quell_BestellungNr] VARCHAR(MAX) NULL,
    [ImportiertAm] DATETIME NULL,
    [Bestelldatum] DATETIME NULL,
    [WeiterverarbeitetAm] DATETIME NULL,
    [Bemerkung] TEXT NULL,
    CONSTRAINT [PK_WebBest_Kopf] PRIMARY KEY ([ID])
);
GO
-- Adressen (typed DataSet tblAdressen in 025_LiBraSArtikelDatenzugriff)
IF OBJECT_ID(N'Adressen') IS NULL
CREATE TABLE [dbo].[Adressen] (
    [AdressID] INT IDENTITY(1,1) NOT NULL,
    [Gruppe] TINYINT NOT NULL,
    [Nummer] INT NOT NULL,
    [Zeitmarke] ROWVERSION NULL,
    [SuchName] VARCHAR(40) NULL,
    [Anrede] VARCHAR(MAX) NULL,
    [Anrede_Titel] VARCHAR(MAX) NULL,
    [Name1] VARCHAR(MAX) NULL,
    [Name2] VARCHAR(MAX) NULL,
    [Strasse] VARCHAR(MAX) NULL,
    [Land] VARCHAR(MAX) NULL,
    [PLZ] VARCHAR(MAX) NULL,
    [Ort] VARCHAR(40) NULL,
    [Telefon] VARCHAR(MAX) NULL,
    [Fax] VARCHAR(MAX) NULL,
    [eMail] VARCHAR(80) NULL,
    [Handy] VARCHAR(MAX) NULL,
    [UserDefTelefonBezeichnung] VARCHAR(MAX) NULL,
    [UserDefTelefon] VARCHAR(MAX) NULL,
    [Briefanrede] VARCHAR(MAX) NULL,
    [zuHänden] VARCHAR(MAX) NULL,
    [Bemerkung] TEXT NULL,
    [Anlagedatum] DATETIME NULL,
    [Markiert] BIT NULL,
    [BankName] VARCHAR(MAX) NULL,
    [BLZ] VARCHAR(MAX) NULL,
    [BankKontoNummer] VARCHAR(MAX) NULL,
    [KontoInhaber] VARCHAR(MAX) NULL,
    [Bankeinzung] BIT NULL,
    [Bearbeiter] VARCHAR(MAX) NULL,
    [Rabatt] FLOAT NULL,
    [Zahlungsfrist] SMALLINT NULL,
    [Skontofrist] SMALLINT NULL,
    [Skonto] FLOAT NULL,
    [PreisGruppe] VARCHAR(MAX) NULL,
    [FibuKontonummer] VARCHAR(MAX) NULL,
    [VersandBedingung] TINYINT NULL,
    [Rabatt_Limit] MONEY NULL,
    [Kreditlimit] MONEY NULL,
    [UmsatzSteuerID] VARCHAR(MAX) NULL,
    [SozialversicherungsNr] VARCHAR(MAX) NULL,
    [Geburtstag] DATETIME NULL,
    [Nachricht_Bestelleingang_eMail] BIT NULL,
    [Nachricht_Bestelleingang_SMS] BIT NULL,
    [Nachricht_Fehlermeldung_eMail] BIT NULL,
    [Nachricht_Fehlermeldung_SMS] BIT NULL,
    [Nachricht_Wareneingang_eMail] BIT NULL,
    [Nachricht_Wareneingang_SMS] BIT NULL,
    [VorTextNr] CHAR(255) NULL,
    [SchlussTextNr] CHAR(255) NULL,
    [ZahlBedingNr] CHAR(255) NULL,
    [FirmenKunde] BIT NULL,
    [Rechnungskopien] SMALLINT NULL,
    [AbobenachrichtigungspreisKz] SMALLINT NULL,
    [Auto_RechnungsErstellung] BIT NULL,
    [VerkehrsNr] VARCHAR(MAX) NULL,
    [VerlagsStammNr] NVARCHAR(MAX) NULL,
    [Verlagsauslieferung] VARCHAR(MAX) NULL,
    [Unsere Kundennummer] VARCHAR(MAX) NULL,
    [Kontaktperson] VARCHAR(MAX) NULL,
    [BAG] SMALLINT NULL,
    [VersandArt] VARCHAR(MAX) NULL,
    [Bestell_Verlagsauslieferung] BIT NULL,
    [Franko ab] MONEY NULL,
    [Könemann] BIT NULL,
    [Remissionstage] SMALLINT NULL,
    [Kundendatenblatt_Gedruckt] BIT NULL,
    [Homepage] VARCHAR(MAX) NULL,
    [Vormerken] BIT NULL,
    [VNAusAdresse] BIT NULL,
    [Bonität] SMALLINT NULL,
    [Jahresguthaben] FLOAT NULL,
    [AktuellesGuthaben] FLOAT NULL,
    [Organschaft] BIT NULL,
    [Letzte_Änderung] DATETIME NULL,
    [VVAAuslieferung] BIT NULL,
    [BestGruppieren] BIT NULL,
    [MitgliedIn] SMALLINT NULL,
    [Mitgliedsnummer] VARCHAR(MAX) NULL,
    [Anrufen] BIT NULL,
    [AutoBestellung] BIT NULL,
    [AutoBestellung_Zeit] DATETIME NULL,
    [FormVorlage01] SMALLINT NULL,
    [FormVorlage02] SMALLINT NULL,
    [KundenKartenNr] VARCHAR(MAX) NULL,
    [ProPositionNeueRg] BIT NULL,
    [LS_OhneBeschreibung] BIT NULL,
    [KeinAbholschein] BIT NULL,
    [IBAN] VARCHAR(MAX) NULL,
    [BIC] VARCHAR(MAX) NULL,
    [BücherGilde] BIT NULL,
    [MinBestellwert] FLOAT NULL,
    [MinBestellAnzahl] FLOAT NULL,
    [MinBestellwertAktion] SMALLINT NULL,
    [MinBestellAnzahlAktion] SMALLINT NULL,
    [Kunde_deaktiv] BIT NULL,
    [LS_MWSTSatz_Voll] FLOAT NULL,
    [LS_MWSTSatz_halb] FLOAT NULL,
    [MaxPosBestellMenge] FLOAT NULL,
    [MaxPosBestellMengeAktion] SMALLINT NULL,
    [AutoBestellung_ZeitSA] DATETIME NULL,
    [AuslieferungID] INT NULL,
    [ModusMinBestWert] TINYINT NULL,
    [Name3] NVARCHAR(MAX) NULL,
    [Mahnen] BIT NULL,
    [Gegenkonto] VARCHAR(MAX) NULL,
    [Website] NVARCHAR(MAX) NULL,
    [VerkehrsNrLieferant] VARCHAR(MAX) NULL,
    [SEPAMandatsreferenz] VARCHAR(MAX) NULL,
    [AT_SteuerregistrierNr] VARCHAR(MAX) NULL,
    [AboOhneRabatt] BIT NULL,
    [MinBestellgewicht] FLOAT NULL,
    [MinBestellgewichtAktion] INT NULL,
    [RgVierNachkommaStellen] BIT NULL,
    [StaffelRabatt_Aktiv] BIT NULL,
    [Lief_Kalkulationsfaktor] FLOAT NULL,
    [AnzahlRückgaben] INT NULL,
    [SummeRückgaben] FLOAT NULL,
    [Bestellung_AN] INT NULL,
    [Remission_AN] INT NULL,
    [Reklamation_AN] INT NULL,
    [ZusammenSchlussID] INT NULL,
    [TypID] INT NULL,
    [BelegArt] INT NULL,
    [Abbestellung_AN] INT NULL,
    [DSGVO_Vom] DATETIME NULL,
    [LieferscheinKopien] INT NULL,
    [FakturaTyp] INT NULL,
    [BeiRechnungImmerPdfErstellen] INT NULL,
    [VKPreisgruppe] INT NULL,
    [VKPreisgruppenTyp] INT NULL,
    [GLN] NVARCHAR(MAX) NULL,
    CONSTRAINT [PK_Adressen] PRIMARY KEY ([Gruppe], [Nummer])
);
GO
-- Artikel (typed DataSet tblArtikel in 025_LiBraSArtikelDatenzugriff)
IF OBJECT_ID(N'Artikel') IS NULL
CREATE TABLE [dbo].[Artikel] (
    [Artikelident] INT IDENTITY(1,1) NOT NULL,
    [ArtikelArt] TINYINT NULL,
    [ISBN] VARCHAR(20) NULL,
    [EigeneArtikelNummer] VARCHAR(15) NULL,
    [Artikelnummer] VARCHAR(MAX) NULL,
    [VerlagStammNr] VARCHAR(MAX) NULL,
    [Warengruppe] VARCHAR(MAX) NULL,
    [Matchcode] VARCHAR(50) NULL,
    [Bezeichnung] TEXT NULL,
    [EK] FLOAT NULL,
    [Letzter EK] FLOAT NULL,
    [Austausch EK] FLOAT NULL,
    [Aktiv] BIT NULL,
    [Bestellen] BIT NULL,
    [MWST] VARCHAR(MAX) NULL,
    [Verkauft] FLOAT NULL,
    [MIN Bestand] FLOAT NULL,
    [Max Bestand] FLOAT NULL,
    [Opt Bestand] FLOAT NULL,
    [VK] FLOAT NULL,
    [Preisinfo] VARCHAR(MAX) NULL,
    [Bestand] FLOAT NULL,
    [GesZugang] FLOAT NULL,
    [GesAbgang] FLOAT NULL,
    [Lieferzeit] SMALLINT NULL,
    [EinheitText] VARCHAR(MAX) NULL,
    [VerpackEinh] FLOAT NULL,
    [LetztEKDatum] DATETIME NULL,
    [LetztVKDatum] DATETIME NULL,
    [Autor] VARCHAR(MAX) NULL,
    [Untertitel] TEXT NULL,
    [Verlag] VARCHAR(MAX) NULL,
    [Auflage] VARCHAR(MAX) NULL,
    [Reihe] VARCHAR(MAX) NULL,
    [Einband] VARCHAR(MAX) NULL,
    [Bemerkung] TEXT NULL,
    [BandNr] VARCHAR(MAX) NULL,
    [TBA_Kürzel] VARCHAR(MAX) NULL,
    [ErschJahr] VARCHAR(MAX) NULL,
    [LagerFach] VARCHAR(MAX) NULL,
    [Gewicht] FLOAT NULL,
    [Höhe] FLOAT NULL,
    [breite] FLOAT NULL,
    [Tiefe] FLOAT NULL,
    [Konto] VARCHAR(MAX) NULL,
    [VK_Empfohlen] FLOAT NULL,
    [EindeutigeZuweisung] BIT NULL,
    [Lohn] BIT NULL,
    [AE] FLOAT NULL,
    [BauteilIdent] INT NULL,
    [BildNr] VARCHAR(MAX) NULL,
    [WarGrIndex] VARCHAR(MAX) NULL,
    [ISBN_Text] VARCHAR(MAX) NULL,
    [EAN_Doppelt] VARCHAR(MAX) NULL,
    [LastUpdate] DATETIME NULL,
    [Seiten] SMALLINT NULL,
    [SeitenText] VARCHAR(MAX) NULL,
    [Barsortiment] VARCHAR(MAX) NULL,
    [VK_EUR] FLOAT NULL,
    [VK_blockieren] BIT NULL,
    [Artikel_blockieren] BIT NULL,
    [Verleihartikel] BIT NULL,
    [VerleihPreisGruppe] SMALLINT NULL,
    [Im_Verleih_Vorhanden] BIT NULL,
    [SkontoFähig] BIT NULL,
    [KatalogArtikelNummer] VARCHAR(MAX) NULL,
    [Groesse] VARCHAR(MAX) NULL,
    [Preisbindung] BIT NULL,
    [Rabattierbar] BIT NULL,
    [AlterPreis] FLOAT NULL,
    [Warengruppe_Blockieren] BIT NULL,
    [Matchcode_Blockieren] BIT NULL,
    [Artikel_deaktiv] BIT NULL,
    [Zeitmarke] ROWVERSION NOT NULL,
    [WarengruppeGeliefert] VARCHAR(MAX) NULL,
    [VerlagGeliefert] VARCHAR(MAX) NULL,
    [Artikel_AutoBest] DATETIME NULL,
    [AutoBestBestand] BIT NULL,
    [Verlag_Org] VARCHAR(MAX) NULL,
    [KasseAnz] BIT NULL,
    [BratavanRegal] BIT NULL,
    [BundleBlockieren] BIT NULL,
    [PushArtikel] BIT NULL,
    [VerlagzusammenschlussBezeichnung] NVARCHAR(MAX) NULL,
    [MindestBestellMenge] INT NULL,
    [AnzahlungsArtikel] BIT NULL,
    [ListenEK] FLOAT NULL,
    [isEbook] BIT NULL,
    [ebookFormat] NVARCHAR(MAX) NULL,
    [Kommissionsware] BIT NULL,
    [GLN_Lieferant] NVARCHAR(MAX) NULL,
    [Verlag_Blockieren] BIT NULL,
    [UseRundungID] INT NULL,
    CONSTRAINT [PK_Artikel] PRIMARY KEY ([Artikelident])
);
GO
-- Artikel_Bestellung_ImportDef (typed DataSet tblArtikel_Bestellung_ImportDef in 025_LiBraSArtikelDatenzugriff)
IF OBJECT_ID(N'Artikel_Bestellung_ImportDef') IS NULL
CREATE TABLE [dbo].[Artikel_Bestellung_ImportDef] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [Bezeichnung] VARCHAR(MAX) NULL,
    [Format] TINYINT NOT NULL,
    [StringSep] VARCHAR(MAX) NULL,
    [ColumnSep] VARCHAR(MAX) NULL,
    [VorgabeLieferantNr] INT NULL,
    CONSTRAINT [PK_Artikel_Bestellung_ImportDef] PRIMARY KEY ([ID])
);
GO
-- Artikel_Bestellung_ImportDef_Details (typed DataSet tblArtikel_Bestellung_ImportDef_Details in 025_LiBraSArtikelDatenzugriff)
IF OBJECT_ID(N'Artikel_Bestellung_ImportDef_Details') IS NULL
CREATE TABLE [dbo].[Artikel_Bestellung_ImportDef_Details] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [KopfID] INT NOT NULL,
    [ColumnHeader] VARCHAR(MAX) NULL,
    [Zielfeld] INT NULL,
    CONSTRAINT [PK_Artikel_Bestellung_ImportDef_Details] PRIMARY KEY ([ID])
);
GO
-- Artikel_Bundle (typed DataSet tblArtikel_Bundle in 025_LiBraSArtikelDatenzugriff)
IF OBJECT_ID(N'Artikel_Bundle') IS NULL
CREATE TABLE [dbo].[Artikel_Bundle] (
    [KopfArtikelident] INT NOT NULL,
    [EAN] VARCHAR(255) NOT NULL,
    [MWST] TINYINT NOT NULL,
    [VK] FLOAT NOT NULL,
    [Anzahl] FLOAT NOT NULL,
    [Bezeichnung] VARCHAR(MAX) NULL,
    [ZollWarennummer] VARCHAR(MAX) NULL,
    [Leistungsart] TINYINT NOT NULL,
    [Internalident] INT NULL,
    CONSTRAINT [PK_Artikel_Bundle] PRIMARY KEY ([KopfArtikelident], [EAN])
);
GO
-- Artikel_ELS_Detail (typed DataSet tblArtikel_ELS_Detail in 025_LiBraSArtikelDatenzugriff)
IF OBJECT_ID(N'Artikel_ELS_Detail') IS NULL
CREATE TABLE [dbo].[Artikel_ELS_Detail] (
    [ELSID] INT NOT NULL,
    [LfdNummer] INT NOT NULL,
    [ELSText] TEXT NULL,
    [verarbeitet] BIT NOT NULL,
    [verarbeiten] BIT NOT NULL,
    [EAN] VARCHAR(MAX) NULL,
    [Menge] FLOAT NULL,
    [Artikelident] INT NULL,
    [Meldenummer] VARCHAR(MAX) NULL,
    [RRDatum] DATETIME NULL,
    [RRMenge] FLOAT NULL,
    [LSNr] VARCHAR(MAX) NULL,
    [LSNr_PosNr] VARCHAR(MAX) NULL,
    [BestVorgangNr] INT NULL,
    [BestLfdNr] INT NULL,
    [ReferenzNummer] VARCHAR(MAX) NULL,
    [VerkehrsNr_Absender] VARCHAR(MAX) NULL,
    [Rabatt] FLOAT NULL,
    [Einzelpreis] FLOAT NULL,
    CONSTRAINT [PK_Artikel_ELS_Detail] PRIMARY KEY ([ELSID], [LfdNummer])
);
GO
-- Artikel Einkauf (typed DataSet tblArtikel_Einkauf in 025_LiBraSArtikelDatenzugriff)
IF OBJECT_ID(N'Artikel Einkauf') IS NULL
CREATE TABLE [dbo].[Artikel Einkauf] (
    [Artikelident] INT NOT NULL,
    [ARTGRP] VARCHAR(MAX) NULL,
    [LieferantNr] INT NOT NULL,
    [BestellNr] VARCHAR(50) NULL,
    [EK] FLOAT NULL,
    [Letzter EK] FLOAT NULL,
    [MengeRabatt] FLOAT NULL,
    [Skonto] FLOAT NULL,
    [BankeinzugRabatt] FLOAT NULL,
    [HerstellerNr Gruppe] INT NULL,
    [HerstellerNr] INT NULL,
    [Austausch EK] FLOAT NULL,
    [TitelNr] VARCHAR(50) NULL,
    [Meldeschlüssel] VARCHAR(MAX) NULL,
    [LetzterEintrag] DATETIME NULL,
    [MinBestellMenge] FLOAT NULL,
    [RR_Datum] DATETIME NULL,
    [RR_Menge] FLOAT NULL,
    [Hauptlieferant] BIT NULL,
    [Rabatt] FLOAT NULL,
    [Zeitmarke] ROWVERSION NOT NULL,
    [MitBestellNrBestellen] BIT NULL,
    [LetztEKDatum] DATETIME NULL,
    [VerpackMenge] FLOAT NULL,
    [ListenEK] FLOAT NULL,
    [VKBrutto] FLOAT NULL,
    CONSTRAINT [PK_Artikel Einkauf] PRIMARY KEY ([Artikelident], [LieferantNr])
);
GO
-- Artikel_KundenReservierung_Details_SonstDaten (typed DataSet tblArtikel_KundenReservierung_Details_SonstDaten in 025_LiBraSArtikelDatenzugriff)
IF OBJECT_ID(N'Artikel_KundenReservierung_Details_SonstDaten') IS NULL
CREATE TABLE [dbo].[Artikel_KundenReservierung_Details_SonstDaten] (
    [ReservierungVorgangNr] VARCHAR(8) NOT NULL,
    [ReservierungLfdNr] INT NOT NULL,
    [Art] TINYINT NOT NULL,
    [LfdNr] INT NOT NULL,
    [Datum] DATETIME NULL,
    [MAKuerzel] VARCHAR(MAX) NOT NULL,
    [Bemerkung] TEXT NULL,
    CONSTRAINT [PK_Artikel_KundenReservierung_Details_SonstDaten] PRIMARY KEY ([ReservierungVorgangNr], [ReservierungLfdNr], [Art], [LfdNr])
);
GO
-- Artikel_LieferantBestellung_RemiDaten (typed DataSet tblArtikel_LieferantBestellung_RemiDaten in 025_LiBraSArtikelDatenzugriff)
IF OBJECT_ID(N'Artikel_LieferantBestellung_RemiDaten') IS NULL
CREATE TABLE [dbo].[Artikel_LieferantBestellung_RemiDaten] (
    [VorgangNr] INT NOT NULL,
    [LfdNr] SMALLINT NOT NULL,
    [BestellDatum] DATETIME NULL,
    [LieferDatum] DATETIME NULL,
    [RechnungNr] NVARCHAR(MAX) NULL,
    [LieferscheinNr] NVARCHAR(MAX) NULL,
    [Bemerkung] NVARCHAR(MAX) NULL,
    [Rabatt] FLOAT NULL,
    [Grund] INT NULL,
    [VorgangNr_Remittiert] INT NULL,
    [LfdNr_Remittiert] SMALLINT NULL,
    CONSTRAINT [PK_Artikel_LieferantBestellung_RemiDaten] PRIMARY KEY ([LfdNr], [VorgangNr])
);
GO
-- Artikel_LieferantBestellungen (typed DataSet tblArtikel_LieferantBestellungen in 025_LiBraSArtikelDatenzugriff)
IF OBJECT_ID(N'Artikel_LieferantBestellungen') IS NULL
CREATE TABLE [dbo].[Artikel_LieferantBestellungen] (
    [VorgangNr] INT NOT NULL,
    [AnfrageNr] INT NULL,
    [BestellDatum] DATETIME NULL,
    [LieferantNr] INT NULL,
    [Status] VARCHAR(2) NULL,
    [LieferScheinNr] VARCHAR(MAX) NULL,
    [RechnungNr] VARCHAR(MAX) NULL,
    [LieferDatum] DATETIME NULL,
    [RechnungDatum] DATETIME NULL,
    [AnlageDatum] DATETIME NULL,
    [BestellWert] FLOAT NULL,
    [Summe_Halb] FLOAT NULL,
    [Summe_Ohne] FLOAT NULL,
    [Bemerkung] TEXT NULL,
    [Fälligkeit] VARCHAR(MAX) NULL,
    [ÜberweisungAm] DATETIME NULL,
    [VerkehrsNrAusAdresse] BIT NOT NULL,
    [GesendetAn] VARCHAR(MAX) NULL,
    [VorgangsWährung] VARCHAR(MAX) NULL,
    [MwST_voll] FLOAT NULL,
    [MwST_halb] FLOAT NULL,
    [Summe_voll] FLOAT NULL,
    [Lieferkosten] FLOAT NULL,
    [Bezahlt] BIT NOT NULL,
    [Bezahlen] BIT NOT NULL,
    [FiBuGebucht] BIT NOT NULL,
    [FiBuGebuchtDate] DATETIME NULL,
    [VVABestellungen] BIT NOT NULL,
    [AutoWareneingangAbDem] DATETIME NULL,
    CONSTRAINT [PK_Artikel_LieferantBestellungen] PRIMARY KEY ([VorgangNr])
);
GO
-- Artikel_LieferantBestellungen_Details (typed DataSet tblArtikel_LieferantBestellungen_Details in 025_LiBraSArtikelDatenzugriff)
IF OBJECT_ID(N'Artikel_LieferantBestellungen_Details') IS NULL
CREATE TABLE [dbo].[Artikel_LieferantBestellungen_Details] (
    [VorgangNr] INT NOT NULL,
    [LfdNr] SMALLINT NOT NULL,
    [Artikelident] INT NOT NULL,
    [Menge] FLOAT NULL,
    [BestellSchlüssel] VARCHAR(MAX) NULL,
    [ErfasstDatum] DATETIME NULL,
    [ErledigtDatum] DATETIME NULL,
    [Remittierbar] FLOAT NULL,
    [RemittierbarBis] DATETIME NULL,
    [Partie] SMALLINT NULL,
    [Versandart] SMALLINT NULL,
    [Bedingung] TINYINT NULL,
    [Verlagsauslieferung] VARCHAR(MAX) NULL,
    [Rabatt] FLOAT NULL,
    [Einzelpreis] FLOAT NULL,
    [Adressat] SMALLINT NULL,
    [MengeZugewiesen] FLOAT NULL,
    [Abholername] VARCHAR(MAX) NULL,
    [MengeRemittiert] FLOAT NULL,
    [Vormerken] BIT NULL,
    [Bemerkung] VARCHAR(MAX) NULL,
    [UrLieferantNr] INT NULL,
    [Rückmeldung] VARCHAR(MAX) NULL,
    [ParentVorgangNr] INT NULL,
    [ParentLfdNr] SMALLINT NULL,
    [TmpLieferantNr] INT NULL,
    [TmpGeändert] BIT NOT NULL,
    [TmpStatus] VARCHAR(MAX) NULL,
    [Abteilung] SMALLINT NULL,
    [UnserZeichen] VARCHAR(MAX) NULL,
    [ReferenzNummer] VARCHAR(MAX) NULL,
    [MWSTSatz] FLOAT NOT NULL,
    CONSTRAINT [PK_Artikel_LieferantBestellungen_Details] PRIMARY KEY ([VorgangNr], [LfdNr])
);
GO
-- Artikel_LieferantBestellungen_Details_Bundles (typed DataSet tblArtikel_LieferantBestellungen_Details_Bundles in 025_LiBraSArtikelDatenzugriff)
IF OBJECT_ID(N'Artikel_LieferantBestellungen_Details_Bundles') IS NULL
CREATE TABLE [dbo].[Artikel_LieferantBestellungen_Details_Bundles] (
    [VorgangNr] INT NOT NULL,
    [LfdNr] SMALLINT NOT NULL,
    [EAN] VARCHAR(20) NOT NULL,
    [MWST] TINYINT NOT NULL,
    [MWSTSatz] FLOAT NOT NULL,
    [Rabatt] FLOAT NOT NULL,
    [Anzahl] FLOAT NOT NULL,
    [Bezeichnung] VARCHAR(200) NULL,
    [VK] FLOAT NOT NULL,
    CONSTRAINT [PK_Artikel_LieferantBestellungen_Details_Bundles] PRIMARY KEY ([VorgangNr], [LfdNr], [EAN])
);
GO
-- Artikel Preise (typed DataSet tblArtikel_Preise in 025_LiBraSArtikelDatenzugriff)
IF OBJECT_ID(N'Artikel Preise') IS NULL
CREATE TABLE [dbo].[Artikel Preise] (
    [Artikelident] INT NOT NULL,
    [Preisgruppe] VARCHAR(255) NOT NULL,
    [VK] FLOAT NULL,
    [Faktor] FLOAT NULL,
    [VK_fest] BIT NULL,
    [RabattGeplant] FLOAT NULL,
    [SkontoGeplant] FLOAT NULL,
    [AufschlagGeplant] FLOAT NULL,
    CONSTRAINT [PK_Artikel Preise] PRIMARY KEY ([Artikelident], [Preisgruppe])
);
GO
-- L_Artikel_Bestellung_Schnellerfassung_Bundles (typed DataSet tblL_Artikel_Bestellung_Schnellerfassung_Bundles in 025_LiBraSArtikelDatenzugriff)
IF OBJECT_ID(N'L_Artikel_Bestellung_Schnellerfassung_Bundles') IS NULL
CREATE TABLE [dbo].[L_Artikel_Bestellung_Schnellerfassung_Bundles] (
    [ProgID] VARCHAR(20) NOT NULL,
    [LfdNr] INT NOT NULL,
    [EAN] VARCHAR(255) NOT NULL,
    [MWST] TINYINT NOT NULL,
    [MWSTSatz] FLOAT NOT NULL,
    [Rabatt] FLOAT NOT NULL,
    [Anzahl] FLOAT NOT NULL,
    [Bezeichnung] VARCHAR(MAX) NULL,
    [VK] FLOAT NOT NULL,
    CONSTRAINT [PK_L_Artikel_Bestellung_Schnellerfassung_Bundles] PRIMARY KEY ([ProgID], [LfdNr], [EAN])
);
GO
-- L_Artikel_Schnellwareneingang_Filialen (typed DataSet tblL_Artikel_Schnellwareneingang_Filialen in 025_LiBraSArtikelDatenzugriff)
IF OBJECT_ID(N'L_Artikel_Schnellwareneingang_Filialen') IS NULL
CREATE TABLE [dbo].[L_Artikel_Schnellwareneingang_Filialen] (
    [ProgID] NVARCHAR(20) NOT NULL,
    [LfdNr] INT NOT NULL,
    [FilialNr] INT NOT NULL,
    [Menge] FLOAT NULL,
    CONSTRAINT [PK_L_Artikel_Schnellwareneingang_Filialen] PRIMARY KEY ([ProgID], [LfdNr], [FilialNr])
);
GO
-- TMPArtikel_Bestellung_Schnellerfassung (typed DataSet tblTMPArtikel_Bestellung_Schnellerfassung in 025_LiBraSArtikelDatenzugriff)
IF OBJECT_ID(N'TMPArtikel_Bestellung_Schnellerfassung') IS NULL
CREATE TABLE [dbo].[TMPArtikel_Bestellung_Schnellerfassung] (
    [ProgID] VARCHAR(20) NOT NULL,
    [LfdNr] INT NOT NULL,
    [Artikelident] INT NULL,
    [Menge] FLOAT NULL,
    [ISBN] VARCHAR(MAX) NULL,
    [Matchcode] VARCHAR(MAX) NULL,
    [Rabatt] FLOAT NULL,
    [NettoEK] FLOAT NULL,
    [BruttoEK] FLOAT NULL,
    [VK] FLOAT NULL,
    [MWST] VARCHAR(MAX) NULL,
    [LieferantNr] INT NULL,
    [MinBestand] FLOAT NULL,
    [MaxBestand] FLOAT NULL,
    [Warengruppe] VARCHAR(MAX) NULL,
    [WarGrIndex] VARCHAR(MAX) NULL,
    [Partie] FLOAT NULL,
    [RRDatum] DATETIME NULL,
    [RRMenge] FLOAT NULL,
    [Meldenummer] VARCHAR(MAX) NULL,
    [LSNr] VARCHAR(MAX) NULL,
    [LSNr_PosNr] VARCHAR(MAX) NULL,
    [BestVorgangNr] VARCHAR(MAX) NULL,
    [BestLfdNr] VARCHAR(MAX) NULL,
    [VK_blockieren] BIT NOT NULL,
    [Warengruppe_blockieren] BIT NOT NULL,
    [Matchcode_blockieren] BIT NOT NULL,
    [Referenznummer] VARCHAR(MAX) NULL,
    [EigeneArtikelNummer] VARCHAR(MAX) NULL,
    [verarbeiten] BIT NOT NULL,
    [ZuvielGelieferteAuchBuchen] BIT NOT NULL,
    [Abholdatum] DATETIME NULL,
    [Verlag] VARCHAR(MAX) NULL,
    [VerkehrsNr_Absender] VARCHAR(MAX) NULL,
    [Titel] TEXT NULL,
    [MengeGeliefert] FLOAT NULL,
    [MWSTSatz] FLOAT NULL,
    [BestellNr] VARCHAR(MAX) NULL,
    [KNVNr] VARCHAR(MAX) NULL,
    [BratavanNr] VARCHAR(MAX) NULL,
    [BestellDatum] DATETIME NULL,
    CONSTRAINT [PK_TMPArtikel_Bestellung_Schnellerfassung] PRIMARY KEY ([ProgID], [LfdNr])
);
GO
-- Warengruppen (typed DataSet tblWarengruppen in 025_LiBraSArtikelDatenzugriff)
IF OBJECT_ID(N'Warengruppen') IS NULL
CREATE TABLE [dbo].[Warengruppen] (
    [Warengruppe] VARCHAR(6) NOT NULL,
    [Bezeichnung] VARCHAR(MAX) NULL,
    [Maskenart] VARCHAR(MAX) NULL,
    [Regalmeter] FLOAT NULL,
    [Kostenstelle] VARCHAR(MAX) NULL,
    [BratavanRegal] BIT NOT NULL,
    [BratavanRegalDateiname] VARCHAR(MAX) NULL,
    [Anzahlung] BIT NOT NULL,
    [UseRundungID] INT NOT NULL,
    CONSTRAINT [PK_Warengruppen] PRIMARY KEY ([Warengruppe])
);
GO
-- Artikel_BestandBuchungen (typed DataSet tblArtikel_BestandBuchungen in 025_LiBraSArtikelDatenzugriff)
IF OBJECT_ID(N'Artikel_BestandBuchungen') IS NULL
CREATE TABLE [dbo].[Artikel_BestandBuchungen] (
    [ArtikelIdent] INT NOT NULL,
    [ID] INT NOT NULL,
    [Datum] DATETIME NULL,
    [Menge] FLOAT NULL,
    [BestandAlt] FLOAT NULL,
    [BestandNeu] FLOAT NULL,
    [Bemerkung] NVARCHAR(MAX) NULL,
    CONSTRAINT [PK_Artikel_BestandBuchungen] PRIMARY KEY ([ArtikelIdent], [ID])
);
GO
