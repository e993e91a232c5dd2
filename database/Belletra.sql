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
    [Markiert] BIT NULL DEFAULT (0),
    [BankName] VARCHAR(MAX) NULL,
    [BLZ] VARCHAR(MAX) NULL,
    [BankKontoNummer] VARCHAR(MAX) NULL,
    [KontoInhaber] VARCHAR(MAX) NULL,
    [Bankeinzung] BIT NULL DEFAULT (0),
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
    [Nachricht_Bestelleingang_eMail] BIT NULL DEFAULT (0),
    [Nachricht_Bestelleingang_SMS] BIT NULL DEFAULT (0),
    [Nachricht_Fehlermeldung_eMail] BIT NULL DEFAULT (0),
    [Nachricht_Fehlermeldung_SMS] BIT NULL DEFAULT (0),
    [Nachricht_Wareneingang_eMail] BIT NULL DEFAULT (0),
    [Nachricht_Wareneingang_SMS] BIT NULL DEFAULT (0),
    [VorTextNr] CHAR(255) NULL,
    [SchlussTextNr] CHAR(255) NULL,
    [ZahlBedingNr] CHAR(255) NULL,
    [FirmenKunde] BIT NULL DEFAULT (0),
    [Rechnungskopien] SMALLINT NULL,
    [AbobenachrichtigungspreisKz] SMALLINT NULL,
    [Auto_RechnungsErstellung] BIT NULL DEFAULT (0),
    [VerkehrsNr] VARCHAR(MAX) NULL,
    [VerlagsStammNr] NVARCHAR(MAX) NULL,
    [Verlagsauslieferung] VARCHAR(MAX) NULL,
    [Unsere Kundennummer] VARCHAR(MAX) NULL,
    [Kontaktperson] VARCHAR(MAX) NULL,
    [BAG] SMALLINT NULL DEFAULT (0),
    [VersandArt] VARCHAR(MAX) NULL,
    [Bestell_Verlagsauslieferung] BIT NULL DEFAULT (0),
    [Franko ab] MONEY NULL,
    [Könemann] BIT NULL DEFAULT (0),
    [Remissionstage] SMALLINT NULL,
    [Kundendatenblatt_Gedruckt] BIT NULL DEFAULT (0),
    [Homepage] VARCHAR(MAX) NULL,
    [Vormerken] BIT NULL DEFAULT (0),
    [VNAusAdresse] BIT NULL DEFAULT (0),
    [Bonität] SMALLINT NULL,
    [Jahresguthaben] FLOAT NULL,
    [AktuellesGuthaben] FLOAT NULL,
    [Organschaft] BIT NULL DEFAULT (0),
    [Letzte_Änderung] DATETIME NULL,
    [VVAAuslieferung] BIT NULL DEFAULT (0),
    [BestGruppieren] BIT NULL DEFAULT (0),
    [MitgliedIn] SMALLINT NULL,
    [Mitgliedsnummer] VARCHAR(MAX) NULL,
    [Anrufen] BIT NULL DEFAULT (0),
    [AutoBestellung] BIT NULL DEFAULT (0),
    [AutoBestellung_Zeit] DATETIME NULL,
    [FormVorlage01] SMALLINT NULL,
    [FormVorlage02] SMALLINT NULL,
    [KundenKartenNr] VARCHAR(MAX) NULL,
    [ProPositionNeueRg] BIT NULL DEFAULT (0),
    [LS_OhneBeschreibung] BIT NULL DEFAULT (0),
    [KeinAbholschein] BIT NULL DEFAULT (0),
    [IBAN] VARCHAR(MAX) NULL,
    [BIC] VARCHAR(MAX) NULL,
    [BücherGilde] BIT NULL DEFAULT (0),
    [MinBestellwert] FLOAT NULL DEFAULT (0),
    [MinBestellAnzahl] FLOAT NULL DEFAULT (0),
    [MinBestellwertAktion] SMALLINT NULL DEFAULT (0),
    [MinBestellAnzahlAktion] SMALLINT NULL DEFAULT (0),
    [Kunde_deaktiv] BIT NULL DEFAULT (0),
    [LS_MWSTSatz_Voll] FLOAT NULL DEFAULT (0),
    [LS_MWSTSatz_halb] FLOAT NULL DEFAULT (0),
    [MaxPosBestellMenge] FLOAT NULL DEFAULT (0),
    [MaxPosBestellMengeAktion] SMALLINT NULL DEFAULT (0),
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
    [BeiRechnungImmerPdfErstellen] INT NULL DEFAULT (1),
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
    [VK] FLOAT NULL DEFAULT (0),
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
-- Settings of the program (Vorgabe, 068): one row per setting, Wert as text.
IF OBJECT_ID(N'Vorgaben') IS NULL
CREATE TABLE [dbo].[Vorgaben] (
    [Feldname] NVARCHAR(255) NOT NULL,
    [Wert] NTEXT NULL,
    CONSTRAINT [PK_Vorgaben] PRIMARY KEY ([Feldname])
);
GO
-- Till receipts and their lines, invoice heads and lines, cancelled heads, and the log of sales
-- periods sent (sales exports of 056, SalesCollector). VerkaufsdatenGesendetAn holds one bit per
-- export target.
IF OBJECT_ID(N'KassenBelege') IS NULL
CREATE TABLE [dbo].[KassenBelege] (
    [KassenNr] INT NOT NULL,
    [BelegNr] INT NOT NULL,
    [Datum] DATETIME NULL,
    [AdrGruppe] TINYINT NULL,
    [AdrNummer] INT NULL,
    [VerkaufsdatenGesendetAn] INT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_KassenBelege] PRIMARY KEY ([KassenNr], [BelegNr])
);
GO
IF OBJECT_ID(N'KassenVorgänge') IS NULL
CREATE TABLE [dbo].[KassenVorgänge] (
    [KassenNr] INT NOT NULL,
    [BelegNr] INT NOT NULL,
    [LfdNummer] INT NOT NULL,
    [VorgangsArt] INT NULL,
    [ArtikelIdent] INT NULL,
    [ISBN] VARCHAR(20) NULL,
    [MatchCode] VARCHAR(50) NULL,
    [Menge] FLOAT NULL,
    [VK] FLOAT NULL,
    [BundleArtikel] VARCHAR(50) NULL,
    CONSTRAINT [PK_KassenVorgänge] PRIMARY KEY ([KassenNr], [BelegNr], [LfdNummer])
);
GO
IF OBJECT_ID(N'KleinteilKopf') IS NULL
CREATE TABLE [dbo].[KleinteilKopf] (
    [Nummer] INT NOT NULL,
    [Art] INT NULL,
    [Gruppe] TINYINT NULL,
    [KundenNummer] INT NULL,
    [Inaktiv] BIT NOT NULL DEFAULT (0),
    [Erfassungsdatum] DATETIME NULL,
    [RechungsDatum] DATETIME NULL,
    [VerkaufsdatenGesendetAn] INT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_KleinteilKopf] PRIMARY KEY ([Nummer])
);
GO
IF OBJECT_ID(N'Kleinteilelemente') IS NULL
CREATE TABLE [dbo].[Kleinteilelemente] (
    [KopfNummer] INT NOT NULL,
    [LaufendeNummer] INT NOT NULL,
    [Artikelnummer] INT NULL,
    [ISBN] VARCHAR(20) NULL,
    [Bezeichnung] NVARCHAR(MAX) NULL,
    [MatchCode] VARCHAR(50) NULL,
    [Stueck] FLOAT NULL,
    [VK1] FLOAT NULL,
    [BundleArtikel] VARCHAR(50) NULL,
    CONSTRAINT [PK_Kleinteilelemente] PRIMARY KEY ([KopfNummer], [LaufendeNummer])
);
GO
IF OBJECT_ID(N'KleinteilKopf_Storno') IS NULL
CREATE TABLE [dbo].[KleinteilKopf_Storno] (
    [Nummer] INT NOT NULL,
    CONSTRAINT [PK_KleinteilKopf_Storno] PRIMARY KEY ([Nummer])
);
GO
IF OBJECT_ID(N'VerkaufsdatenSendeHistorie') IS NULL
CREATE TABLE [dbo].[VerkaufsdatenSendeHistorie] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [VonDatum] DATETIME NULL,
    [BisDatum] DATETIME NULL,
    [GesendetAn] INT NOT NULL,
    CONSTRAINT [PK_VerkaufsdatenSendeHistorie] PRIMARY KEY ([ID])
);
GO

-- Adressen_Alpha_Daten (Alphabuch data of an address; Belletra.Basis.tblAdressen_Alpha_Daten in 056, read by
-- BelleTra.Adressen.Allgemein.AdrConnect before an address is deleted)
IF OBJECT_ID(N'Adressen_Alpha_Daten') IS NULL
CREATE TABLE [dbo].[Adressen_Alpha_Daten] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [Gruppe] TINYINT NOT NULL,
    [Nummer] INT NOT NULL,
    CONSTRAINT [PK_Adressen_Alpha_Daten] PRIMARY KEY ([ID])
);
GO
-- Electronic delivery notes (ELS) and the ELS finder of 037_BelleTraArtikelELS: note heads, the
-- rating of each position against the supplier orders (Artikel_ELS_Status), the finder's work
-- tables per installation (ProgID), the export formats a download can be started for, further
-- sender numbers of a supplier, and the views and procedures the finder reads.
IF OBJECT_ID(N'Artikel_ELS_Kopf') IS NULL
CREATE TABLE [dbo].[Artikel_ELS_Kopf] (
    [ELSID] INT NOT NULL,
    [AbholDatum] DATETIME NULL,
    [LieferscheinNr] VARCHAR(50) NULL,
    [Dateiname] VARCHAR(MAX) NULL,
    [verarbeitet] BIT NOT NULL DEFAULT 0,
    CONSTRAINT [PK_Artikel_ELS_Kopf] PRIMARY KEY ([ELSID])
);
GO
IF OBJECT_ID(N'Artikel_ELS_Status') IS NULL
CREATE TABLE [dbo].[Artikel_ELS_Status] (
    [ELSID] INT NOT NULL,
    [LfdNummer] INT NOT NULL,
    [Status] VARCHAR(20) NULL,
    [StatusNr] INT NULL,
    [AnzBestellungen] INT NULL,
    CONSTRAINT [PK_Artikel_ELS_Status] PRIMARY KEY ([ELSID], [LfdNummer])
);
GO
IF OBJECT_ID(N'ELS_Finder_Lieferanten') IS NULL
CREATE TABLE [dbo].[ELS_Finder_Lieferanten] (
    [ProgID] VARCHAR(50) NOT NULL,
    [VerkehrsNr] VARCHAR(50) NULL,
    [Lieferant] VARCHAR(40) NULL,
    [Verarbeiten] BIT NOT NULL DEFAULT 0,
    [Positionen] INT NULL
);
GO
IF OBJECT_ID(N'ELS_Finder_Lieferscheine') IS NULL
CREATE TABLE [dbo].[ELS_Finder_Lieferscheine] (
    [ProgID] VARCHAR(50) NOT NULL,
    [ELSID] INT NOT NULL,
    [Verarbeiten] BIT NOT NULL DEFAULT 0,
    [AbholDatum] DATETIME NULL,
    [LieferscheinNr] VARCHAR(50) NULL,
    [Lieferant] VARCHAR(40) NULL,
    [VerkehrsNr] VARCHAR(50) NULL,
    [Dateiname] VARCHAR(MAX) NULL,
    [StatusNr] INT NULL
);
GO
IF OBJECT_ID(N'VorgabewerteBestellExport') IS NULL
CREATE TABLE [dbo].[VorgabewerteBestellExport] (
    [ZielFormat] VARCHAR(50) NOT NULL,
    [FormatAktiv] BIT NOT NULL DEFAULT 0,
    CONSTRAINT [PK_VorgabewerteBestellExport] PRIMARY KEY ([ZielFormat])
);
GO
IF OBJECT_ID(N'Adressen_LieferantVerkehrsnummer') IS NULL
CREATE TABLE [dbo].[Adressen_LieferantVerkehrsnummer] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [LieferantID] INT NOT NULL,
    [VerkehrsNr] VARCHAR(50) NOT NULL,
    CONSTRAINT [PK_Adressen_LieferantVerkehrsnummer] PRIMARY KEY ([ID])
);
GO
-- Supplier order positions with their order head.
CREATE VIEW SArtikelLieferantBestMitPos AS
SELECT b.VorgangNr, d.LfdNr, d.Artikelident AS ArtikelIdent, d.Menge, b.Status, b.LieferantNr, b.AnfrageNr, b.BestellDatum
FROM Artikel_LieferantBestellungen b INNER JOIN Artikel_LieferantBestellungen_Details d ON d.VorgangNr = b.VorgangNr
GO
-- A sender number's supplier: its own number or one of its further numbers.
CREATE VIEW SArtikel_LieferantVerkehrsNr AS
SELECT AdressID, SuchName, VerkehrsNr FROM Adressen WHERE Gruppe = 3 AND VerkehrsNr <> ''
UNION
SELECT a.AdressID, a.SuchName, v.VerkehrsNr FROM Adressen a INNER JOIN Adressen_LieferantVerkehrsnummer v ON v.LieferantID = a.AdressID
GO
-- The senders (supplier search name, sender number) of positions not yet processed.
CREATE VIEW SArtikel_LieferantAusELS AS
SELECT DISTINCT l.SuchName AS AdrSName, d.VerkehrsNr_Absender AS AdrVNr
FROM Artikel_ELS_Detail d LEFT JOIN SArtikel_LieferantVerkehrsNr l ON l.VerkehrsNr = d.VerkehrsNr_Absender
WHERE d.verarbeitet = 0
GO
-- Fills the finder's suppliers of this installation: one row per sender with positions not yet
-- processed on notes fetched in the period ('*': every sender).
CREATE PROCEDURE ELS_Finder_LieferantenErzeugen @ProgId VARCHAR(50), @VonDatum DATETIME, @BisDatum DATETIME, @Filter_VerkehrsNr VARCHAR(50)
AS
BEGIN
    DELETE FROM ELS_Finder_Lieferanten WHERE ProgID = @ProgId
    INSERT INTO ELS_Finder_Lieferanten (ProgID, VerkehrsNr, Lieferant, Verarbeiten, Positionen)
    SELECT @ProgId, d.VerkehrsNr_Absender, MAX(l.SuchName), MIN(CAST(d.verarbeiten AS INT)), COUNT(*)
    FROM Artikel_ELS_Detail d INNER JOIN Artikel_ELS_Kopf k ON k.ELSID = d.ELSID
    LEFT JOIN SArtikel_LieferantVerkehrsNr l ON l.VerkehrsNr = d.VerkehrsNr_Absender
    WHERE d.verarbeitet = 0 AND k.AbholDatum >= @VonDatum AND k.AbholDatum <= @BisDatum
      AND (@Filter_VerkehrsNr = '*' OR d.VerkehrsNr_Absender = @Filter_VerkehrsNr)
    GROUP BY d.VerkehrsNr_Absender
END
GO
-- Fills the finder's delivery notes of this installation: the notes not yet processed fetched in
-- the period, with their sender ('*': every sender).
CREATE PROCEDURE ELS_Finder_LieferscheineErzeugen @ProgId VARCHAR(50), @VonDatum DATETIME, @BisDatum DATETIME, @Filter_VerkehrsNr VARCHAR(50)
AS
BEGIN
    DELETE FROM ELS_Finder_Lieferscheine WHERE ProgID = @ProgId
    INSERT INTO ELS_Finder_Lieferscheine (ProgID, ELSID, Verarbeiten, AbholDatum, LieferscheinNr, Lieferant, VerkehrsNr, Dateiname, StatusNr)
    SELECT @ProgId, k.ELSID, MIN(CAST(d.verarbeiten AS INT)), k.AbholDatum, k.LieferscheinNr, MAX(l.SuchName), MAX(d.VerkehrsNr_Absender), k.Dateiname, 0
    FROM Artikel_ELS_Kopf k INNER JOIN Artikel_ELS_Detail d ON d.ELSID = k.ELSID
    LEFT JOIN SArtikel_LieferantVerkehrsNr l ON l.VerkehrsNr = d.VerkehrsNr_Absender
    WHERE k.verarbeitet = 0 AND d.verarbeitet = 0 AND k.AbholDatum >= @VonDatum AND k.AbholDatum <= @BisDatum
      AND (@Filter_VerkehrsNr = '*' OR d.VerkehrsNr_Absender = @Filter_VerkehrsNr)
    GROUP BY k.ELSID, k.AbholDatum, k.LieferscheinNr, k.Dateiname
END
GO
GO

-- Register (Kasse) tables of the DSFinV-K export (075_BelletraPOS, typed DataSets in KasseDaten/): the
-- register list, payments, closings and TSE signatures; the receipt tables above get the columns
-- that the register TableAdapters read.
ALTER TABLE [dbo].[KassenBelege] ADD [KassiererNummer] INT NULL;
ALTER TABLE [dbo].[KassenBelege] ADD [Bemerkung] NVARCHAR(MAX) NULL;
ALTER TABLE [dbo].[KassenBelege] ADD [RechnungNr] VARCHAR(MAX) NULL;
ALTER TABLE [dbo].[KassenBelege] ADD [Kundensuchname] NVARCHAR(MAX) NULL;
ALTER TABLE [dbo].[KassenBelege] ADD [ZahlungsZeit] DATETIME NULL;
ALTER TABLE [dbo].[KassenBelege] ADD [Geparkt] BIT NULL;
ALTER TABLE [dbo].[KassenBelege] ADD [Storniert] BIT NULL;
ALTER TABLE [dbo].[KassenBelege] ADD [Storno] BIT NULL;
ALTER TABLE [dbo].[KassenBelege] ADD [Nachlass_Proz] FLOAT NULL;
ALTER TABLE [dbo].[KassenBelege] ADD [Nachlass_DM] FLOAT NULL;
ALTER TABLE [dbo].[KassenBelege] ADD [StornoBemerkung] NVARCHAR(MAX) NULL;
ALTER TABLE [dbo].[KassenBelege] ADD [Initialien] NVARCHAR(MAX) NULL;
ALTER TABLE [dbo].[KassenBelege] ADD [LetzterAbgleich] DATETIME NULL;
ALTER TABLE [dbo].[KassenBelege] ADD [Gebucht] BIT NULL;
ALTER TABLE [dbo].[KassenBelege] ADD [BuchungsDatum] DATETIME NULL;
ALTER TABLE [dbo].[KassenBelege] ADD [ZahlungsBetrag] FLOAT NULL;
ALTER TABLE [dbo].[KassenBelege] ADD [ÜbergabeBetrag] FLOAT NULL;
ALTER TABLE [dbo].[KassenBelege] ADD [RückgabeBetrag] FLOAT NULL;
ALTER TABLE [dbo].[KassenBelege] ADD [Skonto] FLOAT NULL;
ALTER TABLE [dbo].[KassenBelege] ADD [ZahlungsArt] SMALLINT NULL;
ALTER TABLE [dbo].[KassenBelege] ADD [GiroKontoNr] VARCHAR(MAX) NULL;
ALTER TABLE [dbo].[KassenBelege] ADD [BLZ] VARCHAR(MAX) NULL;
ALTER TABLE [dbo].[KassenBelege] ADD [BelegArt] TINYINT NULL;
ALTER TABLE [dbo].[KassenBelege] ADD [Konto_Inhaber] VARCHAR(MAX) NULL;
ALTER TABLE [dbo].[KassenBelege] ADD [Gesellschaft] VARCHAR(MAX) NULL;
ALTER TABLE [dbo].[KassenBelege] ADD [Zeitmarke] ROWVERSION NULL;
ALTER TABLE [dbo].[KassenBelege] ADD [IBAN] VARCHAR(MAX) NULL;
ALTER TABLE [dbo].[KassenBelege] ADD [BIC] VARCHAR(MAX) NULL;
ALTER TABLE [dbo].[KassenBelege] ADD [ÜbergabeBetrag2] FLOAT NULL;
ALTER TABLE [dbo].[KassenBelege] ADD [ZahlungsArt2] TINYINT NULL;
ALTER TABLE [dbo].[KassenBelege] ADD [AbschlussGebucht] BIT NULL;
ALTER TABLE [dbo].[KassenBelege] ADD [RechnungsBetrag] FLOAT NULL;
ALTER TABLE [dbo].[KassenBelege] ADD [RechnungsNummer] NVARCHAR(MAX) NULL;
ALTER TABLE [dbo].[KassenBelege] ADD [Gegenkonto] NVARCHAR(MAX) NULL;
ALTER TABLE [dbo].[KassenBelege] ADD [WurdeEingezogen] BIT NULL;
ALTER TABLE [dbo].[KassenBelege] ADD [Beleg_VorgangsArt] VARCHAR(MAX) NULL;
ALTER TABLE [dbo].[KassenBelege] ADD [DSGVO_Daten] NVARCHAR(MAX) NULL;
ALTER TABLE [dbo].[KassenBelege] ADD [TransactionGuid] NVARCHAR(MAX) NULL;
ALTER TABLE [dbo].[KassenBelege] ADD [Abschluss_FK] INT NULL;
GO
ALTER TABLE [dbo].[KassenVorgänge] ADD [ArtikelNummer] NVARCHAR(MAX) NULL;
ALTER TABLE [dbo].[KassenVorgänge] ADD [Bezeichnung] NTEXT NULL;
ALTER TABLE [dbo].[KassenVorgänge] ADD [Beschreibung] NTEXT NULL;
ALTER TABLE [dbo].[KassenVorgänge] ADD [Gesamt] FLOAT NULL;
ALTER TABLE [dbo].[KassenVorgänge] ADD [Datum] DATETIME NULL;
ALTER TABLE [dbo].[KassenVorgänge] ADD [LagerNummer] NVARCHAR(MAX) NULL;
ALTER TABLE [dbo].[KassenVorgänge] ADD [MWSt] NVARCHAR(1) NULL;
ALTER TABLE [dbo].[KassenVorgänge] ADD [NichtImLager] BIT NULL;
ALTER TABLE [dbo].[KassenVorgänge] ADD [VorgangsArtikel] BIT NULL;
ALTER TABLE [dbo].[KassenVorgänge] ADD [Rabatt] FLOAT NULL;
ALTER TABLE [dbo].[KassenVorgänge] ADD [ReservierungsNummer] NVARCHAR(12) NULL;
ALTER TABLE [dbo].[KassenVorgänge] ADD [Lager] INT NULL;
ALTER TABLE [dbo].[KassenVorgänge] ADD [Vk2] FLOAT NULL;
ALTER TABLE [dbo].[KassenVorgänge] ADD [BestandNachVK] FLOAT NULL;
ALTER TABLE [dbo].[KassenVorgänge] ADD [LetzterAbgleich] DATETIME NULL;
ALTER TABLE [dbo].[KassenVorgänge] ADD [LagerBereitsGebucht] BIT NULL;
ALTER TABLE [dbo].[KassenVorgänge] ADD [GutscheinVonKasse] INT NULL;
ALTER TABLE [dbo].[KassenVorgänge] ADD [LG_Buch_Übertragen] BIT NULL;
ALTER TABLE [dbo].[KassenVorgänge] ADD [VonVerlag] BIT NULL;
ALTER TABLE [dbo].[KassenVorgänge] ADD [FiBu_Konto] VARCHAR(MAX) NULL;
ALTER TABLE [dbo].[KassenVorgänge] ADD [ReservierungsArt] INT NULL;
ALTER TABLE [dbo].[KassenVorgänge] ADD [Zeitmarke] ROWVERSION NULL;
ALTER TABLE [dbo].[KassenVorgänge] ADD [Gebucht] BIT NULL;
ALTER TABLE [dbo].[KassenVorgänge] ADD [MwstSatz] FLOAT NULL;
ALTER TABLE [dbo].[KassenVorgänge] ADD [GutscheinVonFilialNr] INT NULL;
ALTER TABLE [dbo].[KassenVorgänge] ADD [HKZ] NVARCHAR(MAX) NULL;
ALTER TABLE [dbo].[KassenVorgänge] ADD [BestellNr] NVARCHAR(MAX) NULL;
ALTER TABLE [dbo].[KassenVorgänge] ADD [Skonto] FLOAT NULL;
ALTER TABLE [dbo].[KassenVorgänge] ADD [NettoVK] FLOAT NULL;
ALTER TABLE [dbo].[KassenVorgänge] ADD [Ek] FLOAT NULL;
ALTER TABLE [dbo].[KassenVorgänge] ADD [DSGVO_Daten] NVARCHAR(MAX) NULL;
GO
IF OBJECT_ID(N'Kassen') IS NULL
CREATE TABLE [dbo].[Kassen] (
    [KassenNr] INT NOT NULL,
    [KassenName] NVARCHAR(MAX) NULL,
    [AnfangsBestand] FLOAT NULL,
    [AktuellerBestand] FLOAT NULL,
    [EndBestand] FLOAT NULL,
    [ClientGuid] NVARCHAR(MAX) NULL,
    [SerienNummer] NVARCHAR(MAX) NULL,
    CONSTRAINT [PK_Kassen] PRIMARY KEY ([KassenNr])
);
GO
IF OBJECT_ID(N'Kassenzahlungen') IS NULL
CREATE TABLE [dbo].[Kassenzahlungen] (
    [KassenNr] INT NOT NULL,
    [BelegNr] INT NOT NULL,
    [LfdNr] INT NOT NULL,
    [Bemerkung] NVARCHAR(MAX) NULL,
    [ZahlungsBetrag] FLOAT NULL,
    [ÜbergabeBetrag] FLOAT NULL,
    [RückgabeBetrag] FLOAT NULL,
    [ScheckNr] NVARCHAR(MAX) NULL,
    [GiroKontoNr] NVARCHAR(MAX) NULL,
    [BLZ] NVARCHAR(MAX) NULL,
    [KartenZahl] NVARCHAR(MAX) NULL,
    [CCNummer] NVARCHAR(MAX) NULL,
    [Gesellschaft] NVARCHAR(MAX) NULL,
    [ZahlungsArt] TINYINT NULL,
    [VorgangsArt] NVARCHAR(MAX) NULL,
    [Skonto] FLOAT NULL,
    [SkontoBetrag] FLOAT NULL,
    [Konto_Inhaber] NVARCHAR(MAX) NULL,
    [Datum] DATETIME NULL,
    [DSGVO_Daten] NVARCHAR(MAX) NULL,
    [LetzterAbgleich] DATETIME NULL,
    [Easyzvt_Haendlerbeleg] VARCHAR(MAX) NULL,
    [Easyzvt_Drucktext] VARCHAR(MAX) NULL,
    [Easyzvt_BelegNr] VARCHAR(MAX) NULL,
    [Easyzvt_HaendlerbelegOptional] BIT NOT NULL,
    CONSTRAINT [PK_Kassenzahlungen] PRIMARY KEY ([KassenNr], [BelegNr], [LfdNr])
);
GO
-- Kasse_AbschlussDaten (register closings; typed DataSet in 075_BelletraPOS)
IF OBJECT_ID(N'dbo.Kasse_AbschlussDaten') IS NULL
CREATE TABLE [dbo].[Kasse_AbschlussDaten] (
    [ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [TarExportID] NVARCHAR(MAX) NULL,
    [Kasse] INT NULL,
    [AbschlussNr] INT NULL,
    [AbschlussID] NVARCHAR(MAX) NULL,
    [Bar] FLOAT NULL,
    [Lastschriften_Ist] FLOAT NULL,
    [Lastschriften_Soll] FLOAT NULL,
    [Bücherschecks_Ist] FLOAT NULL,
    [Bücherschecks_Soll] FLOAT NULL,
    [Kreditkarten_Ist] FLOAT NULL,
    [Kreditkarten_Soll] FLOAT NULL,
    [Telecash_Ist] FLOAT NULL,
    [Teleash_Soll] FLOAT NULL,
    [Anfang] FLOAT NULL,
    [Ist] FLOAT NULL,
    [Soll] FLOAT NULL,
    [Differenz] FLOAT NULL,
    [Abschöpfung] FLOAT NULL,
    [Vortrag] FLOAT NULL,
    [Einzahlungen] FLOAT NULL,
    [Auszahlungen] FLOAT NULL,
    [Gutscheine] FLOAT NULL,
    [Gutschriften] FLOAT NULL,
    [Umsatz_Voll] FLOAT NOT NULL DEFAULT (0),
    [Umsatz_Halb] FLOAT NOT NULL DEFAULT (0),
    [Umsatz_Ohne] FLOAT NOT NULL DEFAULT (0),
    [BezahlteRechnungen] FLOAT NULL,
    [AnzahlKunden] FLOAT NULL,
    [LadenUmsatz] FLOAT NULL,
    [BesorgungsUmsatz] FLOAT NULL,
    [Geändert] INT NULL,
    [LetzteÄnderung] DATETIME NULL,
    [Bemerkung] NVARCHAR(MAX) NULL,
    [Zeitmarke] ROWVERSION,
    [VonDatum] DATETIME NULL,
    [BisDatum] DATETIME NULL,
    [Kassierer] INT NULL,
    [TeleCash_soll] FLOAT NULL,
    [Gebucht] BIT NULL,
    [Auszahlungen_Voll] FLOAT NULL,
    [Auszahlungen_Halb] FLOAT NULL,
    [Auszahlungen_Ohne] FLOAT NULL,
    [Cent_1Anz] INT NULL,
    [Cent_2Anz] INT NULL,
    [Cent_5Anz] INT NULL,
    [Cent_10Anz] INT NULL,
    [Cent_20Anz] INT NULL,
    [Cent_50Anz] INT NULL,
    [Euro_1Anz] INT NULL,
    [Euro_2Anz] INT NULL,
    [Euro_5Anz] INT NULL,
    [Euro_10Anz] INT NULL,
    [Euro_20Anz] INT NULL,
    [Euro_50Anz] INT NULL,
    [Euro_100Anz] INT NULL,
    [Euro_200Anz] INT NULL,
    [Euro_500Anz] INT NULL,
    [Cent_1Anz_Rolle] INT NULL,
    [Cent_2Anz_Rolle] INT NULL,
    [Cent_5Anz_Rolle] INT NULL,
    [Cent_10Anz_Rolle] INT NULL,
    [Cent_50Anz_Rolle] INT NULL,
    [Euro_1Anz_Rolle] INT NULL,
    [Euro_2Anz_Rolle] INT NULL,
    [Lastschriften_Anz] INT NULL,
    [Kreditkarten_Anz] INT NULL,
    [Telecash_Anz] INT NULL,
    [Bücherschecks_Anz] INT NULL,
    [BelegDatum] DATETIME NULL,
    [Cent_20Anz_Rolle] INT NULL,
    [PruefProtokoll] NVARCHAR(MAX) NULL,
    [Telecash_Voll] FLOAT NULL,
    [Telecash_Halb] FLOAT NULL,
    [Telecash_Null] FLOAT NULL,
    [Kredit_Voll] FLOAT NULL,
    [Kredit_Halb] FLOAT NULL,
    [Kredit_Null] FLOAT NULL,
    [Bar_Gutschriften] FLOAT NOT NULL DEFAULT (0),
    [Bar_Gutscheine] FLOAT NOT NULL DEFAULT (0),
    [Bar_Null] FLOAT NOT NULL DEFAULT (0),
    [Bar_Rechnungen] FLOAT NOT NULL DEFAULT (0),
    [Bar_Halb] FLOAT NOT NULL DEFAULT (0),
    [Bar_Voll] FLOAT NOT NULL DEFAULT (0),
    [Kredit_Gutschriften] FLOAT NULL,
    [Kredit_Gutscheine] FLOAT NULL,
    [Kredit_Rechnungen] FLOAT NULL,
    [Telecash_Gutschriften] FLOAT NULL,
    [Telecash_Gutscheine] FLOAT NULL,
    [Telecash_Rechnungen] FLOAT NULL,
    [Maestro_Gutschriften] FLOAT NULL,
    [Maestro_Gutscheine] FLOAT NULL,
    [Maestro_Rechnungen] FLOAT NULL,
    [Maestro_Null] FLOAT NULL,
    [Maestro_Halb] FLOAT NULL,
    [Maestro_Voll] FLOAT NULL,
    [Maestro_Anz] FLOAT NULL,
    [Maestro_Soll] FLOAT NULL,
    [Maestro_Ist] FLOAT NULL,
    [RabattBetrag_Voll] FLOAT NULL,
    [RabattBetrag_Halb] FLOAT NULL,
    [RabattBetrag_Ohne] FLOAT NULL
);
GO
IF OBJECT_ID(N'Kasse_TSE_Daten') IS NULL
CREATE TABLE [dbo].[Kasse_TSE_Daten] (
    [KassenNr] INT NOT NULL,
    [BelegNr] INT NOT NULL,
    [TransaktionsGUID] NVARCHAR(50) NOT NULL,
    [TseGuid] NVARCHAR(50) NULL,
    [Transaktionsnummer] INT NULL,
    [Start] DATETIME NULL,
    [Ende] DATETIME NULL,
    [Signatur] NVARCHAR(MAX) NULL,
    [Signatur_Counter] BIGINT NULL,
    CONSTRAINT [PK_Kasse_TSE_Daten] PRIMARY KEY ([KassenNr], [BelegNr], [TransaktionsGUID])
);
GO
IF OBJECT_ID(N'Kasse_TSE_Kopf') IS NULL
CREATE TABLE [dbo].[Kasse_TSE_Kopf] (
    [TseGUID] NVARCHAR(50) NOT NULL PRIMARY KEY,
    [TseInternalVersionNumber] INT NULL
);
GO

-- Tables of three more typed DataSets of 025_LiBraSArtikelDatenzugriff.
-- Artikel_ReservierungLogTabelle: one counter row; MaxKey is the last reservation number handed out.
IF OBJECT_ID(N'Artikel_ReservierungLogTabelle') IS NULL
CREATE TABLE [dbo].[Artikel_ReservierungLogTabelle] (
    [ID] INT NOT NULL,
    [MaxKey] VARCHAR(20) NULL,
    CONSTRAINT [PK_Artikel_ReservierungLogTabelle] PRIMARY KEY ([ID])
);
GO
INSERT INTO [dbo].[Artikel_ReservierungLogTabelle] ([ID], [MaxKey])
SELECT 1, '00000000' WHERE NOT EXISTS (SELECT 1 FROM [dbo].[Artikel_ReservierungLogTabelle]);
GO
-- Artikel_Bratavan_ShopBest_ELS: delivery-file lines of shop orders waiting to become web orders.
IF OBJECT_ID(N'Artikel_Bratavan_ShopBest_ELS') IS NULL
CREATE TABLE [dbo].[Artikel_Bratavan_ShopBest_ELS] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [ELSZeile] VARCHAR(MAX) NULL,
    [Verarbeitet] BIT NOT NULL DEFAULT 0,
    CONSTRAINT [PK_Artikel_Bratavan_ShopBest_ELS] PRIMARY KEY ([ID])
);
GO
-- Artikel_BestellungLieferantZuordnen: orders to LieferantNr go to BestBeiLieferant instead.
IF OBJECT_ID(N'Artikel_BestellungLieferantZuordnen') IS NULL
CREATE TABLE [dbo].[Artikel_BestellungLieferantZuordnen] (
    [LieferantNr] INT NOT NULL,
    [BestBeiLieferant] INT NOT NULL,
    CONSTRAINT [PK_Artikel_BestellungLieferantZuordnen] PRIMARY KEY ([LieferantNr])
);
GO
-- Short letters of 015_BelleTraTextverarbeitungKurzBrie: the letter, its recipients, the text
-- templates and the users' signatures.
IF OBJECT_ID(N'KurzBriefBrief') IS NULL
CREATE TABLE [dbo].[KurzBriefBrief] (
    [BriefID] INT IDENTITY(1,1) NOT NULL,
    [Sachbearbeiter] NVARCHAR(100) NULL,
    [Betreff] NVARCHAR(255) NULL,
    [RTFText] NVARCHAR(MAX) NULL,
    [Datum] DATETIME NULL,
    [RegieVorgang] NVARCHAR(50) NULL,
    [ProjektVorgang] NVARCHAR(50) NULL,
    [BestellVorgang] NVARCHAR(50) NULL,
    [RTF] NVARCHAR(MAX) NULL,
    [gedrucktam] DATETIME NULL,
    [UnserZeichen] NVARCHAR(50) NULL,
    [UnsereNachricht] DATETIME NULL,
    CONSTRAINT [PK_KurzBriefBrief] PRIMARY KEY ([BriefID])
);
GO
IF OBJECT_ID(N'KurzBriefUser') IS NULL
CREATE TABLE [dbo].[KurzBriefUser] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [KundenNr] INT NULL,
    [BriefId] INT NULL,
    [Anrede] NVARCHAR(50) NULL,
    [Name1] NVARCHAR(100) NULL,
    [Name2] NVARCHAR(100) NULL,
    [Name3] NVARCHAR(100) NULL,
    [zuHänden] NVARCHAR(100) NULL,
    [Straße] NVARCHAR(100) NULL,
    [PLZ] NVARCHAR(20) NULL,
    [Ort] NVARCHAR(100) NULL,
    [Land] NVARCHAR(50) NULL,
    [IhrZeichen] NVARCHAR(50) NULL,
    [IhreNachricht] DATETIME NULL,
    [Fax] NVARCHAR(50) NULL,
    [Tel] NVARCHAR(50) NULL,
    [eMail] NVARCHAR(100) NULL,
    [KundenGr] INT NULL,
    CONSTRAINT [PK_KurzBriefUser] PRIMARY KEY ([ID])
);
GO
IF OBJECT_ID(N'KurzBriefVorlageTexte') IS NULL
CREATE TABLE [dbo].[KurzBriefVorlageTexte] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [Bezeichnung] NVARCHAR(100) NULL,
    [Vorlagetexte] NVARCHAR(MAX) NULL,
    [Betreff] NVARCHAR(255) NULL,
    [Sort] INT NULL,
    CONSTRAINT [PK_KurzBriefVorlageTexte] PRIMARY KEY ([ID])
);
GO
IF OBJECT_ID(N'KurzBriefSignaturen') IS NULL
CREATE TABLE [dbo].[KurzBriefSignaturen] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [Bezeichnung] NVARCHAR(100) NULL,
    [Signaturtext] NVARCHAR(MAX) NULL,
    [UserID] INT NULL,
    CONSTRAINT [PK_KurzBriefSignaturen] PRIMARY KEY ([ID])
);
GO

-- Print setup of the cash-desk and book-trade prints (030_lorreZo): the form types and their templates
-- (typed DataSets of 057_QuateroBasisDataSets), the help texts of their variables, and the TSE columns a receipt prints.
IF OBJECT_ID(N'dbo.Druck_Formulartypen') IS NULL
CREATE TABLE [dbo].[Druck_Formulartypen] (
    [FormTypID] INT NOT NULL,
    [Bezeichnung] VARCHAR(MAX) NULL,
    [Beschreibung] TEXT NULL,
    [MailButtonAnzeigen] BIT NOT NULL,
    [Flags] INT NOT NULL,
    CONSTRAINT [PK_Druck_Formulartypen] PRIMARY KEY ([FormTypID])
);
GO
IF OBJECT_ID('Auftrag_Formular_Neu') IS NULL
CREATE TABLE Auftrag_Formular_Neu (
    [FormNummer] int NOT NULL, [FormStatus] int NOT NULL, [Formatdatei] varchar(max) NULL,
    [PDFArchivDatei] varchar(max) NULL, [Absender] varchar(max) NULL, [Kopftext] text NULL,
    [ProjektText] varchar(max) NULL, [BauherrText] varchar(max) NULL,
    [GewerkText] varchar(max) NULL, [AngebotNrText] varchar(max) NULL,
    [ProjektNrText] varchar(max) NULL, [KundenNrText] varchar(max) NULL,
    [SachbearbeiterText] varchar(max) NULL, [DatumText] varchar(max) NULL,
    [ÜberschriftText] varchar(max) NULL, [BetreffText] text NULL, [Anschrift] varchar(max) NULL,
    [BetreffTexte] varchar(max) NULL, [NettoBetragText] varchar(max) NULL,
    [MwStText] varchar(max) NULL, [EndBetragText] varchar(max) NULL, [Übertrag] varchar(max) NULL,
    [FussZeile1] varchar(max) NULL, [FussZeile2] varchar(max) NULL, [FussZeile3] varchar(max) NULL,
    [KopfZeile1] varchar(max) NULL, [KopfZeile2] varchar(max) NULL, [KopfZeile3] varchar(max) NULL,
    [AnzahlKopien] smallint NULL, [AllgemeinSchlussText] text NULL, [BerichtArt] smallint NULL,
    [MEFont_Name] varchar(max) NULL, [MEFont_Size] smallint NULL, [MEFont_Bold] bit NULL,
    [MEFont_Italic] bit NULL, [MEFont_Underline] bit NULL, [MEFont_Strikethrough] bit NULL,
    [MEFont_Color] int NULL, [MengenEinheitFormat] varchar(max) NULL,
    [FussZeile4] varchar(max) NULL, [FussZeile5] varchar(max) NULL, [FussZeile6] varchar(max) NULL,
    [FussZeile7] varchar(max) NULL, [FussZeile8] varchar(max) NULL, [FussZeile9] varchar(max) NULL,
    [FussZeile10] varchar(max) NULL, [KopfGrafik] varchar(max) NULL, [FussGrafik] varchar(max) NULL,
    [DeckblattDatei] varchar(max) NULL, [VorlagenBez] nvarchar(max) NULL,
    [PDFWeiterverarbeitung] smallint NULL, [PDFDateinameMailVersand] nvarchar(max) NULL,
    [PDFMailBetreff] nvarchar(max) NULL, [PDFMailText] ntext NULL,
    PRIMARY KEY ([FormNummer], [FormStatus]))
GO
IF OBJECT_ID(N'dbo.Druck_Formulartypen_VarFields_Hilfe') IS NULL
CREATE TABLE [dbo].[Druck_Formulartypen_VarFields_Hilfe] (
    [FormTypID] INT NOT NULL,
    [FeldName] NVARCHAR(255) NOT NULL,
    [Beschreibung] NVARCHAR(MAX) NULL,
    CONSTRAINT [PK_Druck_Formulartypen_VarFields_Hilfe] PRIMARY KEY ([FormTypID], [FeldName])
);
GO
ALTER TABLE [dbo].[Kasse_TSE_Daten] ADD [Signatur_Algorithmus] NVARCHAR(MAX) NULL;
ALTER TABLE [dbo].[Kasse_TSE_Daten] ADD [Signatur_PublicKey] NVARCHAR(MAX) NULL;
ALTER TABLE [dbo].[Kasse_TSE_Daten] ADD [Zeitformat] NVARCHAR(MAX) NULL;
ALTER TABLE [dbo].[Kasse_TSE_Daten] ADD [Zertifikat_Seriennummer] NVARCHAR(MAX) NULL;
ALTER TABLE [dbo].[Kasse_TSE_Daten] ADD [Client_Seriennummer] NVARCHAR(MAX) NULL;
ALTER TABLE [dbo].[Kasse_TSE_Daten] ADD [QrCodeData] NVARCHAR(MAX) NULL;
GO

-- Article tables of BelleTra.Artikel.Allgemein (091) and the DataSets it reads (Belletra.Basis.tblArtikel_EAN in 056,
-- tblArtikel_KundenReservierung_Details_AboLink and tblArtikel_VerpackEinh_Artikel in 025, tblArtikel_Inventurbestand in 091).
-- Artikel_EAN: further EANs of an article, each a packaging unit of VE pieces with its own price.
IF OBJECT_ID(N'Artikel_EAN') IS NULL
CREATE TABLE [dbo].[Artikel_EAN] (
    [Artikelident] INT NOT NULL,
    [EAN] VARCHAR(20) NOT NULL,
    [VE] FLOAT NULL,
    [VE_VK] FLOAT NULL,
    [VE_Bezeichnung] VARCHAR(MAX) NULL,
    CONSTRAINT [PK_Artikel_EAN] PRIMARY KEY ([Artikelident], [EAN])
);
GO
-- Artikel_VerpackEinh_Artikel: an article sold as a packaging unit of VerpackEinh pieces of a base article, per supplier.
IF OBJECT_ID(N'Artikel_VerpackEinh_Artikel') IS NULL
CREATE TABLE [dbo].[Artikel_VerpackEinh_Artikel] (
    [Artikelident_Basis] INT NOT NULL,
    [Artikelident_Verpack] INT NOT NULL,
    [LieferantNr] INT NOT NULL,
    [VerpackEinh] FLOAT NULL,
    CONSTRAINT [PK_Artikel_VerpackEinh_Artikel] PRIMARY KEY ([Artikelident_Basis], [Artikelident_Verpack], [LieferantNr])
);
GO
-- Artikel_KundenReservierung_Details_AboLink: the subscription position a reservation position was made for.
IF OBJECT_ID(N'Artikel_KundenReservierung_Details_AboLink') IS NULL
CREATE TABLE [dbo].[Artikel_KundenReservierung_Details_AboLink] (
    [ResVorgangNr] VARCHAR(8) NOT NULL,
    [ResLfdNr] INT NOT NULL,
    [AboVorgangNr] INT NULL,
    [AboVorgangLfdNr] INT NULL,
    CONSTRAINT [PK_Artikel_KundenReservierung_Details_AboLink] PRIMARY KEY ([ResVorgangNr], [ResLfdNr])
);
GO
-- Artikel_InventurBestand: quantities counted for an article during an inventory.
IF OBJECT_ID(N'Artikel_InventurBestand') IS NULL
CREATE TABLE [dbo].[Artikel_InventurBestand] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [ArtikelIdent] INT NULL,
    [Schlüsselwert] VARCHAR(MAX) NULL,
    [Menge] FLOAT NULL,
    [Status] INT NULL,
    [ErfasstDatum] DATETIME NULL,
    [Matchcode] VARCHAR(MAX) NULL,
    [EK] FLOAT NULL,
    [VK] FLOAT NULL,
    [Ort] INT NULL,
    [ProgID] VARCHAR(MAX) NULL,
    [Dateiname] VARCHAR(MAX) NULL,
    [MengenVeränderung] FLOAT NULL,
    [InventurID] INT NULL,
    CONSTRAINT [PK_Artikel_InventurBestand] PRIMARY KEY ([ID])
);
GO
-- NeueArtikelNummer (clsArtikel.NeueArtikelnummer in 025, ArtikelConnect.ArtikelFreieNummerSuchen in 091): the next free
-- article number, one above the highest numeric number in Artikel (issue 25: 007's ArtikelSuchenNummer and its
-- callers read the article number as a number).
CREATE PROCEDURE NeueArtikelNummer @Result NVARCHAR(10) OUTPUT
AS
BEGIN
    SET NOCOUNT ON
    SELECT @Result = CAST(ISNULL(MAX(TRY_CAST(Artikelnummer AS INT)), 0) + 1 AS NVARCHAR(10)) FROM Artikel
END
GO
-- 020_BelleTraAdressen: the customer-number pool of an Alpha chain bookshop (Nummernkreise.AnzahlVerfügbareAlphaKundenNr).
IF OBJECT_ID(N'AdrNummernPool') IS NULL
CREATE TABLE [dbo].[AdrNummernPool] (
    [Nummer] INT NOT NULL,
    CONSTRAINT [PK_AdrNummernPool] PRIMARY KEY ([Nummer])
);
GO
-- 020_BelleTraAdressen: the sections of an address shown in the address tree and its detail panels
-- (phone numbers, notes, selection fields, interests, links, e-mail addresses, sub-addresses), the
-- salutation lists, and the columns of Adressen the address screens read beside the base data.
IF OBJECT_ID(N'Telefon') IS NULL
CREATE TABLE [dbo].[Telefon] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [AdrGruppe] TINYINT NOT NULL,
    [AdrNummer] INT NOT NULL,
    [ZeilenNr] SMALLINT NOT NULL DEFAULT (0),
    [Typ] TINYINT NULL,
    [Bezeichnung] VARCHAR(MAX) NULL,
    [Telefon] VARCHAR(MAX) NULL,
    CONSTRAINT [PK_Telefon] PRIMARY KEY ([ID])
);
GO
IF OBJECT_ID(N'AdressenLogbuch') IS NULL
CREATE TABLE [dbo].[AdressenLogbuch] (
    [LogID] INT IDENTITY(1,1) NOT NULL,
    [AdrGruppe] TINYINT NOT NULL,
    [AdrNummer] INT NOT NULL,
    [Datum] DATETIME NULL,
    [Bearbeiter] NVARCHAR(50) NULL,
    [Erfasser] NVARCHAR(50) NULL,
    [Bemerkung] NVARCHAR(MAX) NULL,
    [Wiedervorlage] BIT NULL,
    [WiedervorlageDatum] DATETIME NULL,
    CONSTRAINT [PK_AdressenLogbuch] PRIMARY KEY ([LogID])
);
GO
IF OBJECT_ID(N'AdressenUserdef') IS NULL
CREATE TABLE [dbo].[AdressenUserdef] (
    [AdrGruppe] TINYINT NOT NULL,
    [AdrNummer] INT NOT NULL,
    [Userdef1] VARCHAR(MAX) NULL, [Userdef2] VARCHAR(MAX) NULL, [Userdef3] VARCHAR(MAX) NULL, [Userdef4] VARCHAR(MAX) NULL,
    [Userdef5] VARCHAR(MAX) NULL, [Userdef6] VARCHAR(MAX) NULL, [Userdef7] VARCHAR(MAX) NULL, [Userdef8] VARCHAR(MAX) NULL,
    [Userdef9] VARCHAR(MAX) NULL, [Userdef10] VARCHAR(MAX) NULL, [Userdef11] VARCHAR(MAX) NULL, [Userdef12] VARCHAR(MAX) NULL,
    CONSTRAINT [PK_AdressenUserdef] PRIMARY KEY ([AdrGruppe], [AdrNummer])
);
GO
IF OBJECT_ID(N'AdressenInteressenBezeichnungen') IS NULL
CREATE TABLE [dbo].[AdressenInteressenBezeichnungen] (
    [AdrInterBezID] INT IDENTITY(1,1) NOT NULL,
    [AdrGruppe] TINYINT NOT NULL,
    [InteressenID] NVARCHAR(10) NOT NULL,
    [Bezeichnung] NVARCHAR(50) NULL,
    CONSTRAINT [PK_AdressenInteressenBezeichnungen] PRIMARY KEY ([AdrInterBezID])
);
GO
IF OBJECT_ID(N'AdressenInteressen Neu') IS NULL
CREATE TABLE [dbo].[AdressenInteressen Neu] (
    [AdrGruppe] TINYINT NOT NULL,
    [AdrNr] INT NOT NULL,
    [InteressenID] NVARCHAR(10) NOT NULL,
    [AdrInterBezID] INT NOT NULL,
    CONSTRAINT [PK_AdressenInteressen Neu] PRIMARY KEY ([AdrGruppe], [AdrNr], [AdrInterBezID])
);
GO
IF OBJECT_ID(N'AdressenHyperlinks') IS NULL
CREATE TABLE [dbo].[AdressenHyperlinks] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [AdrGruppe] TINYINT NOT NULL,
    [AdrNummer] INT NOT NULL,
    [Hyperlink] NVARCHAR(500) NULL,
    [Bezeichnung] NVARCHAR(100) NULL,
    CONSTRAINT [PK_AdressenHyperlinks] PRIMARY KEY ([ID])
);
GO
IF OBJECT_ID(N'Adressen_Email') IS NULL
CREATE TABLE [dbo].[Adressen_Email] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [AdrGruppe] TINYINT NOT NULL,
    [AdrNummer] INT NOT NULL,
    [EmailTyp] TINYINT NOT NULL DEFAULT (0),
    [Email] NVARCHAR(255) NULL,
    CONSTRAINT [PK_Adressen_Email] PRIMARY KEY ([ID])
);
GO
IF OBJECT_ID(N'Adressen_UnterAdressen') IS NULL
CREATE TABLE [dbo].[Adressen_UnterAdressen] (
    [HauptGruppe] TINYINT NOT NULL,
    [HauptNummer] INT NOT NULL,
    [UnterGruppe] TINYINT NOT NULL,
    [UnterNummer] INT NOT NULL,
    CONSTRAINT [PK_Adressen_UnterAdressen] PRIMARY KEY ([HauptGruppe], [HauptNummer], [UnterGruppe], [UnterNummer])
);
GO
IF OBJECT_ID(N'Anreden') IS NULL
CREATE TABLE [dbo].[Anreden] (
    [AnredeID] INT IDENTITY(1,1) NOT NULL,
    [Anrede] NVARCHAR(30) NULL,
    CONSTRAINT [PK_Anreden] PRIMARY KEY ([AnredeID])
);
GO
IF OBJECT_ID(N'Brief Anreden') IS NULL
CREATE TABLE [dbo].[Brief Anreden] (
    [AnredeID] INT IDENTITY(1,1) NOT NULL,
    [Anrede] NVARCHAR(80) NULL,
    CONSTRAINT [PK_Brief Anreden] PRIMARY KEY ([AnredeID])
);
GO
ALTER TABLE [dbo].[Adressen] ADD [Meldung] NVARCHAR(MAX) NULL;
ALTER TABLE [dbo].[Adressen] ADD [ExterneBemerkung] NVARCHAR(MAX) NULL;
GO
-- Register (Kasse) tables of 018_QuateroKasseDaten (typed DataSets beside their TableAdapters), the receipt-number lock
-- (Quatero.Basis.Nummernkreise.LockKasse) and the customer-card points (Belletra.Basis.KundenKartenPunkte).
IF OBJECT_ID(N'dbo.Kasse_Anzahlungen') IS NULL
CREATE TABLE [dbo].[Kasse_Anzahlungen] (
    [KassenNr] INT NULL,
    [Reservierungsnummer] NVARCHAR(MAX) NULL,
    [BelegNr] INT NULL,
    [Bemerkung] NVARCHAR(MAX) NULL,
    [AdrGruppe] TINYINT NULL,
    [AdrNummer] INT NULL,
    [AnlageZeit] DATETIME NULL,
    [Betrag] FLOAT NULL,
    [Erledigt] BIT NULL,
    [LetzterAbgleich] DATETIME NULL,
    [MWST] SMALLINT NULL,
    [MWST_Satz] FLOAT NULL
);
GO
IF OBJECT_ID(N'dbo.Kasse_ArtikelFuerAbschluss') IS NULL
CREATE TABLE [dbo].[Kasse_ArtikelFuerAbschluss] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [ArtikelID] INT NULL,
    [Stück] FLOAT NULL,
    [Umsatz] FLOAT NULL,
    [Typ] TINYINT NULL,
    [AbschlussNummer] INT NULL,
    [KontoNummer] NVARCHAR(MAX) NULL,
    [Gutschein] BIT NULL,
    CONSTRAINT [PK_Kasse_ArtikelFuerAbschluss] PRIMARY KEY ([ID])
);
GO
IF OBJECT_ID(N'dbo.Kasse_Bestellungen') IS NULL
CREATE TABLE [dbo].[Kasse_Bestellungen] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [HKZ] NVARCHAR(MAX) NULL,
    [BestellNr] NVARCHAR(MAX) NULL,
    [ArtikelIdent] INT NULL,
    [Menge] FLOAT NULL,
    [KassenNr] INT NULL,
    CONSTRAINT [PK_Kasse_Bestellungen] PRIMARY KEY ([ID])
);
GO
IF OBJECT_ID(N'dbo.Kasse_StartTasten') IS NULL
CREATE TABLE [dbo].[Kasse_StartTasten] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [Taste] NVARCHAR(MAX) NULL,
    [AdrNummer] INT NULL,
    [Initialien] NVARCHAR(MAX) NULL,
    CONSTRAINT [PK_Kasse_StartTasten] PRIMARY KEY ([ID])
);
GO
IF OBJECT_ID(N'dbo.Kasse_AbschlussBemerkung') IS NULL
CREATE TABLE [dbo].[Kasse_AbschlussBemerkung] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [Text] NVARCHAR(MAX) NULL,
    CONSTRAINT [PK_Kasse_AbschlussBemerkung] PRIMARY KEY ([ID])
);
GO
IF OBJECT_ID(N'dbo.Artikel_Kasse_SchnellZugriff') IS NULL
CREATE TABLE [dbo].[Artikel_Kasse_SchnellZugriff] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [KassenNr] INT NULL,
    [ArtikelIdent] INT NULL,
    [HKZ] NVARCHAR(MAX) NULL,
    [BestellNr] NVARCHAR(MAX) NULL,
    [Sortierung] INT NULL,
    CONSTRAINT [PK_Artikel_Kasse_SchnellZugriff] PRIMARY KEY ([ID])
);
GO
IF OBJECT_ID(N'dbo.Kasse_Gutschriften') IS NULL
CREATE TABLE [dbo].[Kasse_Gutschriften] (
    [KassenNr] INT NOT NULL,
    [GutschriftNr] INT NULL,
    [BelegNr] INT NULL,
    [Bemerkung] NVARCHAR(MAX) NULL,
    [AdrGruppe] TINYINT NULL,
    [AdrNummer] INT NULL,
    [AnlageZeit] DATETIME NULL,
    [Betrag] FLOAT NULL,
    [Erledigt] BIT NULL,
    [LetzterAbgleich] DATETIME NULL,
    [Eingelöst_Am] DATETIME NULL,
    [Mwst] SMALLINT NULL,
    [Filiale] INT NULL,
    [FilialKundenNr] INT NULL,
    [AdrSuchName] NVARCHAR(MAX) NULL,
    [AdrStrasse] NVARCHAR(MAX) NULL,
    [AdrPLZ] NVARCHAR(MAX) NULL,
    [AdrOrt] NVARCHAR(MAX) NULL,
    [AusstellungsBetrag] FLOAT NULL,
    [Storniert] BIT NULL,
    [ProgID] NVARCHAR(MAX) NULL
);
GO
IF OBJECT_ID(N'dbo.Kasse_NummernkreisSperre') IS NULL
CREATE TABLE [dbo].[Kasse_NummernkreisSperre] (
    [KassenNr] INT NOT NULL,
    [GesperrtSeit] DATETIME NULL,
    CONSTRAINT [PK_Kasse_NummernkreisSperre] PRIMARY KEY ([KassenNr])
);
GO
IF OBJECT_ID(N'dbo.Kundenkarten_Punkte') IS NULL
CREATE TABLE [dbo].[Kundenkarten_Punkte] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [KundenKartenNr] NVARCHAR(50) NULL,
    [Punkte] FLOAT NULL,
    [BetragVoll] FLOAT NULL,
    [BetragHalb] FLOAT NULL,
    [Bemerkung] NVARCHAR(MAX) NULL,
    [Datum] DATETIME NULL,
    CONSTRAINT [PK_Kundenkarten_Punkte] PRIMARY KEY ([ID])
);
GO
-- Columns of Artikel that BelleTra.Artikel.Allgemein.ArtikelBase reads (Nachlesen) and writes (Speichern).
ALTER TABLE [dbo].[Artikel] ADD [HauptlesemotivCode] VARCHAR(MAX) NULL;
ALTER TABLE [dbo].[Artikel] ADD [NebenlesemotivCode] VARCHAR(MAX) NULL;
ALTER TABLE [dbo].[Artikel] ADD [Dispo_Bemerkung] VARCHAR(MAX) NULL;
ALTER TABLE [dbo].[Artikel] ADD [OnlineShopArtikelNummer] VARCHAR(MAX) NULL;
ALTER TABLE [dbo].[Artikel] ADD [VE_Handling_Aktiv] BIT NULL;
ALTER TABLE [dbo].[Artikel] ADD [VeAufHauptArtikelBuchen] BIT NULL;
ALTER TABLE [dbo].[Artikel] ADD [MengenEinheit] VARCHAR(MAX) NULL;
ALTER TABLE [dbo].[Artikel] ADD [KeinEtikett] BIT NULL;
GO
-- Kasse_AbschlussSummen (AbschlussDaten.Get_AbschlussDaten in 018_QuateroKasseDaten): one total over the
-- registers' receipts of the period (not parked, not cancelled; one cashier when one above 0 is given) by @IN_Art
-- (AbschlussDaten.DatenArt_Abschluss): 1 customers (receipts), 7/8/9 sales at the full/reduced/no VAT rate,
-- 32/42 all sales (optionally of one payment type), and per payment type (KassenZahlungen.ZahlungsArt:
-- 0 cash, 1 direct debit, 2 credit card, 3 EC, 4 Maestro, 6 book cheque) the amount (25-29, 40) or the
-- number of payments (2-5, 39). Other kinds give 0.
CREATE PROCEDURE Kasse_AbschlussSummen @IN_KassenNr INT, @IN_Art INT, @IN_VonDatum DATETIME, @IN_BisDatum DATETIME, @IN_Kassierer INT = 0,
    @IN_BisKassenNr INT, @IN_SummenBerechnen BIT = 1, @IN_Von_KostenStelle NVARCHAR(50) = NULL, @IN_Bis_KostenStelle NVARCHAR(50) = NULL,
    @IN_Von_FiBuKonto NVARCHAR(50) = NULL, @IN_ZahlungsArt INT = -1
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @Zahlart INT
    SET @Zahlart = CASE WHEN @IN_Art = 25 THEN 0 WHEN @IN_Art IN (3, 27) THEN 1 WHEN @IN_Art IN (4, 28) THEN 2
        WHEN @IN_Art IN (2, 26) THEN 3 WHEN @IN_Art IN (39, 40) THEN 4 WHEN @IN_Art IN (5, 29) THEN 6 ELSE -2 END
    IF @IN_Art = 1
        SELECT COUNT(*) FROM KassenBelege b
        WHERE b.KassenNr >= @IN_KassenNr AND b.KassenNr <= @IN_BisKassenNr AND b.Datum >= @IN_VonDatum AND b.Datum <= @IN_BisDatum
          AND ISNULL(b.Geparkt, 0) = 0 AND ISNULL(b.Storno, 0) = 0 AND (ISNULL(@IN_Kassierer, 0) <= 0 OR b.KassiererNummer = @IN_Kassierer)
    ELSE IF @IN_Art IN (7, 8, 9, 32)
        SELECT ISNULL(SUM(v.Gesamt), 0) FROM KassenVorgänge v JOIN KassenBelege b ON b.KassenNr = v.KassenNr AND b.BelegNr = v.BelegNr
        WHERE b.KassenNr >= @IN_KassenNr AND b.KassenNr <= @IN_BisKassenNr AND b.Datum >= @IN_VonDatum AND b.Datum <= @IN_BisDatum
          AND ISNULL(b.Geparkt, 0) = 0 AND ISNULL(b.Storno, 0) = 0 AND (ISNULL(@IN_Kassierer, 0) <= 0 OR b.KassiererNummer = @IN_Kassierer)
          AND v.VorgangsArt = '1' AND (@IN_ZahlungsArt = -1 OR b.ZahlungsArt = @IN_ZahlungsArt)
          AND (@IN_Art = 32 OR v.MWSt = CASE @IN_Art WHEN 7 THEN '1' WHEN 8 THEN '2' ELSE '0' END)
    ELSE IF @Zahlart >= 0 AND @IN_Art IN (2, 3, 4, 5, 39)
        SELECT COUNT(*) FROM Kassenzahlungen z JOIN KassenBelege b ON b.KassenNr = z.KassenNr AND b.BelegNr = z.BelegNr
        WHERE b.KassenNr >= @IN_KassenNr AND b.KassenNr <= @IN_BisKassenNr AND b.Datum >= @IN_VonDatum AND b.Datum <= @IN_BisDatum
          AND ISNULL(b.Geparkt, 0) = 0 AND ISNULL(b.Storno, 0) = 0 AND (ISNULL(@IN_Kassierer, 0) <= 0 OR b.KassiererNummer = @IN_Kassierer)
          AND z.ZahlungsArt = @Zahlart
    ELSE IF @Zahlart >= 0
        SELECT ISNULL(SUM(z.ZahlungsBetrag), 0) FROM Kassenzahlungen z JOIN KassenBelege b ON b.KassenNr = z.KassenNr AND b.BelegNr = z.BelegNr
        WHERE b.KassenNr >= @IN_KassenNr AND b.KassenNr <= @IN_BisKassenNr AND b.Datum >= @IN_VonDatum AND b.Datum <= @IN_BisDatum
          AND ISNULL(b.Geparkt, 0) = 0 AND ISNULL(b.Storno, 0) = 0 AND (ISNULL(@IN_Kassierer, 0) <= 0 OR b.KassiererNummer = @IN_Kassierer)
          AND z.ZahlungsArt = @Zahlart
    ELSE
        SELECT 0
END
GO
-- Kasse_BelegSumme (KassenVorgängeTableAdapter.GET_Kasse_BelegSumme, clsDaten_Vorgänge.Get_BelegSumme in 018): the
-- total of a receipt's lines.
CREATE PROCEDURE Kasse_BelegSumme @IN_KassenNr INT, @IN_BelegNr INT
AS
BEGIN
    SET NOCOUNT ON
    SELECT ISNULL(SUM(Gesamt), 0) FROM KassenVorgänge WHERE KassenNr = @IN_KassenNr AND BelegNr = @IN_BelegNr
END
GO
-- 020_BelleTraAdressen: the profiles of the address import (AdrImportProfil, AdrImport) and their fixed column positions.
IF OBJECT_ID(N'AdrImportProfile') IS NULL
CREATE TABLE [dbo].[AdrImportProfile] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [Profilname] NVARCHAR(100) NULL,
    [Trennzeichen] NVARCHAR(10) NULL,
    [Umschlusszeichen] NVARCHAR(10) NULL,
    [ErsteZeileTitel] BIT NULL,
    [SpaltenVonBisStelle] BIT NULL,
    [Feld_NummerDefinition] NVARCHAR(255) NULL, [Feld_SuchnameDefinition] NVARCHAR(255) NULL, [Feld_AnredeDefinition] NVARCHAR(255) NULL,
    [Feld_Name1Definition] NVARCHAR(255) NULL, [Feld_Name2Definition] NVARCHAR(255) NULL, [Feld_Name3Definition] NVARCHAR(255) NULL,
    [Feld_StraßeDefinition] NVARCHAR(255) NULL, [Feld_LandDefinition] NVARCHAR(255) NULL, [Feld_PLZDefinition] NVARCHAR(255) NULL,
    [Feld_OrtDefinition] NVARCHAR(255) NULL, [Feld_TelefonDefinition] NVARCHAR(255) NULL, [Feld_FaxDefinition] NVARCHAR(255) NULL,
    [Feld_MobilDefinition] NVARCHAR(255) NULL, [Feld_EMailDefinition] NVARCHAR(255) NULL, [Feld_WebsiteDefinition] NVARCHAR(255) NULL,
    [Feld_InterneBemerkungDefinition] NVARCHAR(255) NULL, [Feld_ExterneBemerkungDefinition] NVARCHAR(255) NULL,
    [Feld_Untergruppe] INT NULL,
    CONSTRAINT [PK_AdrImportProfile] PRIMARY KEY ([ID])
);
GO
IF OBJECT_ID(N'AdrImportProfilStellen') IS NULL
CREATE TABLE [dbo].[AdrImportProfilStellen] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [ProfilID] INT NOT NULL,
    [FeldNummer] INT NOT NULL,
    [VonStelle] INT NULL,
    [BisStelle] INT NULL,
    CONSTRAINT [PK_AdrImportProfilStellen] PRIMARY KEY ([ID])
);
GO
-- 060_BelleTraArtikel: order lines handed on from the article screens (ArtikelBestellen) to the order entry, per ProgID.
IF OBJECT_ID(N'Artikel_FilialBest_Weiterleitung') IS NULL
CREATE TABLE [dbo].[Artikel_FilialBest_Weiterleitung] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [ProgID] NVARCHAR(100) NULL, [KundenNr] INT NULL, [Artikelident] INT NULL,
    [Menge] FLOAT NULL, [Partie] FLOAT NULL, [MengeVerlag] FLOAT NULL, [LieferantNr] INT NULL,
    [JetztBestellen] BIT NULL, [VerlagBest] BIT NULL, [Vormerken] BIT NULL, [Löschen] BIT NULL, [FilialBestellung] BIT NULL,
    [Abholername] NVARCHAR(255) NULL, [UrLieferantNr] INT NULL,
    [UrBest_VorgangNr] INT NULL, [UrBest_AnfrageNr] INT NULL, [UrBest_LfdNr] INT NULL,
    [Adressat] INT NULL, [VersandArt] NVARCHAR(10) NULL, [UnserZeichen] NVARCHAR(255) NULL, [Bemerkung] NVARCHAR(MAX) NULL,
    CONSTRAINT [PK_Artikel_FilialBest_Weiterleitung] PRIMARY KEY ([ID])
);
GO
-- 040 Adresse.BonAusgabe (the cash desk's address check, 021 clsUIAdressDatenPrüfen): how a customer's receipt is handed out.
ALTER TABLE [dbo].[Adressen] ADD [BonAusgabe] INT NULL;
GO
-- 060_BelleTraArtikel: the article panels of the tree (keywords, linked articles, season marks,
-- purchase discount tiers) and the tree search of the article window (ArtikelConnect.DatenSucheBaum).
IF OBJECT_ID(N'Artikel_Schlagworte') IS NULL
CREATE TABLE [dbo].[Artikel_Schlagworte] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [Artikelident] INT NOT NULL,
    [Schlagwort] NVARCHAR(255) NULL,
    CONSTRAINT [PK_Artikel_Schlagworte] PRIMARY KEY ([ID])
);
GO
IF OBJECT_ID(N'Artikel_Verknüpfung') IS NULL
CREATE TABLE [dbo].[Artikel_Verknüpfung] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [Artikelident] INT NOT NULL,
    [VerknüpftArtikelident] INT NOT NULL,
    CONSTRAINT [PK_Artikel_Verknüpfung] PRIMARY KEY ([ID])
);
GO
IF OBJECT_ID(N'Artikel_Saisonkennzeichen') IS NULL
CREATE TABLE [dbo].[Artikel_Saisonkennzeichen] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [Artikelident] INT NOT NULL,
    [Saisonkennzeichen] NVARCHAR(50) NULL,
    [GültigVon] DATETIME NULL,
    [GültigBis] DATETIME NULL,
    CONSTRAINT [PK_Artikel_Saisonkennzeichen] PRIMARY KEY ([ID])
);
GO
IF OBJECT_ID(N'Artikel_EKStaffelrabatte') IS NULL
CREATE TABLE [dbo].[Artikel_EKStaffelrabatte] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [Artikelident] INT NOT NULL,
    [LieferantNr] INT NULL,
    [AbMenge] FLOAT NULL,
    [Rabatt] FLOAT NULL,
    CONSTRAINT [PK_Artikel_EKStaffelrabatte] PRIMARY KEY ([ID])
);
GO
-- The articles whose number, ISBN (dashes ignored), own number, match code or title match the
-- first term (a LIKE pattern; "%" for none) and whose title or author match the second and third;
-- with the counts of their reservations, orders, further EANs, order numbers and keywords unless
-- @OhneAnzahlDerVorgaenge.
CREATE PROCEDURE ArtikelSucheBaum @SuchBegriff NVARCHAR(255), @SuchBegriff2 NVARCHAR(255), @SuchBegriff3 NVARCHAR(255), @SuchFelderOption INT, @OhneAnzahlDerVorgaenge BIT
AS
BEGIN
    SET NOCOUNT ON
    SELECT x.*,
        CAST(CASE WHEN x.AnzahlReservierungen > 0 THEN 1 ELSE 0 END AS BIT) AS ReservierungAktiv,
        CAST(CASE WHEN x.AnzahlBestellungen > 0 THEN 1 ELSE 0 END AS BIT) AS BestellungAktiv,
        CAST(0 AS BIT) AS KasseAktiv, CAST(0 AS BIT) AS RechnungAktiv, CAST(0 AS BIT) AS AbosAktiv, CAST(0 AS BIT) AS SchulbuchAktiv,
        0 AS AnzahlKassenVorgänge, 0 AS AnzahlRechnungen, 0 AS AnzahlAbos, 0 AS AnzahlSchulbuch
    FROM (SELECT a.Artikelident AS ArtikelIdent, a.Matchcode, a.ISBN,
            CASE WHEN @OhneAnzahlDerVorgaenge = 1 THEN 0 ELSE (SELECT COUNT(*) FROM Artikel_KundenReservierung_Details r WHERE r.ArtikelIdent = a.Artikelident) END AS AnzahlReservierungen,
            CASE WHEN @OhneAnzahlDerVorgaenge = 1 THEN 0 ELSE (SELECT COUNT(*) FROM Artikel_LieferantBestellungen_Details b WHERE b.Artikelident = a.Artikelident) END AS AnzahlBestellungen,
            (SELECT COUNT(*) FROM Artikel_EAN e WHERE e.Artikelident = a.Artikelident) AS AnzahlEAN,
            (SELECT COUNT(*) FROM [Artikel Einkauf] k WHERE k.Artikelident = a.Artikelident AND k.BestellNr IS NOT NULL) AS AnzahlBestellNr,
            (SELECT COUNT(*) FROM Artikel_Schlagworte s WHERE s.Artikelident = a.Artikelident) AS AnzahlSchlagwort
          FROM Artikel a
          WHERE (a.Artikelnummer LIKE @SuchBegriff OR REPLACE(a.ISBN, '-', '') LIKE @SuchBegriff OR a.EigeneArtikelNummer LIKE @SuchBegriff
                 OR (@SuchFelderOption = 0 AND (a.Matchcode LIKE @SuchBegriff OR a.Bezeichnung LIKE @SuchBegriff)))
            AND (ISNULL(a.Bezeichnung, '') LIKE ISNULL(@SuchBegriff2, '%') OR ISNULL(a.Autor, '') LIKE ISNULL(@SuchBegriff2, '%'))
            AND (ISNULL(a.Bezeichnung, '') LIKE ISNULL(@SuchBegriff3, '%') OR ISNULL(a.Autor, '') LIKE ISNULL(@SuchBegriff3, '%'))) x
    ORDER BY x.Matchcode
END
GO
-- 060_BelleTraArtikel: ArtikelKopieren (Artikel.Kopieren): a new article under the given number with the
-- data of the copied one (not its stock and sales) and its supplier rows.
CREATE PROCEDURE ArtikelKopieren @ArtikelToCopy_Ident INT, @ArtikelNummerNeu NVARCHAR(50)
AS
BEGIN
    SET NOCOUNT ON
    INSERT INTO Artikel ([Artikelnummer], [ArtikelArt], [ISBN], [EigeneArtikelNummer], [VerlagStammNr], [Warengruppe], [Matchcode], [Bezeichnung], [EK], [Letzter EK], [Austausch EK], [Aktiv], [Bestellen], [MWST], [MIN Bestand], [Max Bestand], [Opt Bestand], [VK], [Preisinfo], [Lieferzeit], [EinheitText], [VerpackEinh], [LetztEKDatum], [LetztVKDatum], [Autor], [Untertitel], [Verlag], [Auflage], [Reihe], [Einband], [Bemerkung], [BandNr], [TBA_Kürzel], [ErschJahr], [LagerFach], [Gewicht], [Höhe], [breite], [Tiefe], [Konto], [VK_Empfohlen], [EindeutigeZuweisung], [Lohn], [AE], [BauteilIdent], [BildNr], [WarGrIndex], [ISBN_Text], [EAN_Doppelt], [LastUpdate], [Seiten], [SeitenText], [Barsortiment], [VK_EUR], [VK_blockieren], [Artikel_blockieren], [Verleihartikel], [VerleihPreisGruppe], [Im_Verleih_Vorhanden], [SkontoFähig], [KatalogArtikelNummer], [Groesse], [Preisbindung], [Rabattierbar], [AlterPreis], [Warengruppe_Blockieren], [Matchcode_Blockieren], [Artikel_deaktiv], [WarengruppeGeliefert], [VerlagGeliefert], [Artikel_AutoBest], [AutoBestBestand], [Verlag_Org], [KasseAnz], [BratavanRegal], [BundleBlockieren], [PushArtikel], [VerlagzusammenschlussBezeichnung], [MindestBestellMenge], [AnzahlungsArtikel], [ListenEK], [isEbook], [ebookFormat], [Kommissionsware], [GLN_Lieferant], [Verlag_Blockieren], [UseRundungID])
    SELECT @ArtikelNummerNeu, [ArtikelArt], [ISBN], [EigeneArtikelNummer], [VerlagStammNr], [Warengruppe], [Matchcode], [Bezeichnung], [EK], [Letzter EK], [Austausch EK], [Aktiv], [Bestellen], [MWST], [MIN Bestand], [Max Bestand], [Opt Bestand], [VK], [Preisinfo], [Lieferzeit], [EinheitText], [VerpackEinh], [LetztEKDatum], [LetztVKDatum], [Autor], [Untertitel], [Verlag], [Auflage], [Reihe], [Einband], [Bemerkung], [BandNr], [TBA_Kürzel], [ErschJahr], [LagerFach], [Gewicht], [Höhe], [breite], [Tiefe], [Konto], [VK_Empfohlen], [EindeutigeZuweisung], [Lohn], [AE], [BauteilIdent], [BildNr], [WarGrIndex], [ISBN_Text], [EAN_Doppelt], [LastUpdate], [Seiten], [SeitenText], [Barsortiment], [VK_EUR], [VK_blockieren], [Artikel_blockieren], [Verleihartikel], [VerleihPreisGruppe], [Im_Verleih_Vorhanden], [SkontoFähig], [KatalogArtikelNummer], [Groesse], [Preisbindung], [Rabattierbar], [AlterPreis], [Warengruppe_Blockieren], [Matchcode_Blockieren], [Artikel_deaktiv], [WarengruppeGeliefert], [VerlagGeliefert], [Artikel_AutoBest], [AutoBestBestand], [Verlag_Org], [KasseAnz], [BratavanRegal], [BundleBlockieren], [PushArtikel], [VerlagzusammenschlussBezeichnung], [MindestBestellMenge], [AnzahlungsArtikel], [ListenEK], [isEbook], [ebookFormat], [Kommissionsware], [GLN_Lieferant], [Verlag_Blockieren], [UseRundungID] FROM Artikel WHERE Artikelident = @ArtikelToCopy_Ident
    INSERT INTO [Artikel Einkauf] ([Artikelident], [ARTGRP], [LieferantNr], [BestellNr], [EK], [Letzter EK], [MengeRabatt], [Skonto], [BankeinzugRabatt], [HerstellerNr Gruppe], [HerstellerNr], [Austausch EK], [TitelNr], [Meldeschlüssel], [LetzterEintrag], [MinBestellMenge], [RR_Datum], [RR_Menge], [Hauptlieferant], [Rabatt], [MitBestellNrBestellen], [LetztEKDatum], [VerpackMenge], [ListenEK], [VKBrutto])
    SELECT (SELECT MAX(Artikelident) FROM Artikel WHERE Artikelnummer = @ArtikelNummerNeu), [ARTGRP], [LieferantNr], [BestellNr], [EK], [Letzter EK], [MengeRabatt], [Skonto], [BankeinzugRabatt], [HerstellerNr Gruppe], [HerstellerNr], [Austausch EK], [TitelNr], [Meldeschlüssel], [LetzterEintrag], [MinBestellMenge], [RR_Datum], [RR_Menge], [Hauptlieferant], [Rabatt], [MitBestellNrBestellen], [LetztEKDatum], [VerpackMenge], [ListenEK], [VKBrutto] FROM [Artikel Einkauf] WHERE Artikelident = @ArtikelToCopy_Ident
END
GO
-- 020_BelleTraAdressen: the working times of an employee (AdrDetailsPersonalZeiten; printed by 030's clsPersonalzeiten)
-- and the kinds of time its lists offer.
IF OBJECT_ID(N'dbo.Adressen_Personal_Zeiten') IS NULL CREATE TABLE Adressen_Personal_Zeiten (
    ID INT IDENTITY(1,1) PRIMARY KEY, AdrGruppe INT NOT NULL DEFAULT 0, AdrNummer INT NOT NULL DEFAULT 0,
    BuchungsDatum DATETIME NULL, Zeitart INT NULL, Art INT NULL, Von DATETIME NULL, Bis DATETIME NULL,
    Menge DECIMAL(18,2) NULL, Bemerkung NVARCHAR(255) NULL, [Geprüft] BIT NOT NULL DEFAULT 0, Uebergeben BIT NOT NULL DEFAULT 0)
GO
IF OBJECT_ID(N'dbo.Zeiterfassung_Art') IS NULL CREATE TABLE Zeiterfassung_Art (Art INT PRIMARY KEY, Bezeichnung NVARCHAR(100) NULL)
GO
IF OBJECT_ID(N'dbo.Zeiterfassung_ZeitArt') IS NULL CREATE TABLE Zeiterfassung_ZeitArt (Nummer INT PRIMARY KEY, Bezeichnung NVARCHAR(100) NULL)
GO
-- 060_BelleTraArtikel: the article batch (ArtikelStapel): the articles a computer has selected by
-- the range filter (ArtikelConnect.DatenSucheStapel), with their Auswahl ticks.
IF OBJECT_ID(N'ArtikelAuswahlStapel') IS NULL
CREATE TABLE [dbo].[ArtikelAuswahlStapel] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [RechnerId] NVARCHAR(255) NOT NULL,
    [Auswahl] BIT NULL, [Markiert] BIT NULL, [Artikelident] INT NOT NULL,
    [EigeneArtikelNummer] NVARCHAR(50) NULL, [ArtikelNummer] NVARCHAR(50) NULL, [ISBN] NVARCHAR(50) NULL,
    [Matchcode] NVARCHAR(255) NULL, [Bezeichnung] NVARCHAR(MAX) NULL, [EK] FLOAT NULL, [VK] FLOAT NULL, [MWST] NVARCHAR(5) NULL,
    [Bestand] FLOAT NULL, [VerpackEinh] FLOAT NULL, [EinheitText] NVARCHAR(50) NULL, [Autor] NVARCHAR(255) NULL,
    [Untertitel] NVARCHAR(MAX) NULL, [Verlag] NVARCHAR(255) NULL, [Auflage] NVARCHAR(50) NULL, [Reihe] NVARCHAR(255) NULL,
    [Einband] NVARCHAR(50) NULL, [Bemerkung] NVARCHAR(MAX) NULL, [BandNr] NVARCHAR(50) NULL, [ErschJahr] NVARCHAR(50) NULL,
    [Gewicht] FLOAT NULL, [ISBN_Text] NVARCHAR(50) NULL, [LastUpdate] DATETIME NULL, [Preisbindung] BIT NULL,
    [Verlag_Org] NVARCHAR(255) NULL, [Artikel_deaktiv] BIT NULL,
    [UserDef1] NVARCHAR(255) NULL, [UserDef2] NVARCHAR(255) NULL, [UserDef3] NVARCHAR(255) NULL, [UserDef4] NVARCHAR(255) NULL,
    [UserDef5] NVARCHAR(255) NULL, [UserDef6] NVARCHAR(255) NULL, [UserDef7] NVARCHAR(255) NULL, [UserDef8] NVARCHAR(255) NULL,
    [UserDef9] NVARCHAR(255) NULL, [UserDef10] NVARCHAR(255) NULL, [UserDef11] NVARCHAR(255) NULL, [UserDef12] NVARCHAR(255) NULL,
    CONSTRAINT [PK_ArtikelAuswahlStapel] PRIMARY KEY ([ID])
);
GO
-- Fills the batch of this computer with the articles inside the ranges ("%": open end; a "to" value
-- compares the start of the field, so "M" to "M" takes every M); all start ticked. The extended
-- filter's SQL parts are taken as parameters but not applied here.
CREATE PROCEDURE ArtikelGetStapel @RechnerId NVARCHAR(255), @MatchcodeVon NVARCHAR(255), @MatchcodeBis NVARCHAR(255),
    @BezeichnungVon NVARCHAR(255), @BezeichnungBis NVARCHAR(255), @VerlagVon NVARCHAR(255), @VerlagBis NVARCHAR(255),
    @ISBNVon NVARCHAR(50), @ISBNBis NVARCHAR(50), @ErweitertFilterAktiv BIT = 0,
    @SQLFelder NVARCHAR(MAX) = NULL, @SQLFelderSelect NVARCHAR(MAX) = NULL, @SQLSortierung NVARCHAR(MAX) = NULL
AS
BEGIN
    SET NOCOUNT ON
    DELETE FROM ArtikelAuswahlStapel WHERE RechnerId = @RechnerId
    INSERT INTO ArtikelAuswahlStapel (RechnerId, Auswahl, Markiert, Artikelident, EigeneArtikelNummer, ArtikelNummer, ISBN, Matchcode, Bezeichnung,
        EK, VK, MWST, Bestand, VerpackEinh, EinheitText, Autor, Untertitel, Verlag, Auflage, Reihe, Einband, Bemerkung, BandNr, ErschJahr,
        Gewicht, ISBN_Text, LastUpdate, Preisbindung, Verlag_Org, Artikel_deaktiv)
    SELECT @RechnerId, 1, 0, a.Artikelident, a.EigeneArtikelNummer, a.Artikelnummer, a.ISBN, a.Matchcode, a.Bezeichnung,
        a.EK, a.VK, a.MWST, a.Bestand, a.VerpackEinh, a.EinheitText, a.Autor, a.Untertitel, a.Verlag, a.Auflage, a.Reihe, a.Einband, a.Bemerkung, a.BandNr, a.ErschJahr,
        a.Gewicht, a.ISBN_Text, a.LastUpdate, a.Preisbindung, a.Verlag_Org, a.Artikel_deaktiv
    FROM Artikel a
    WHERE (@MatchcodeVon = '%' OR ISNULL(a.Matchcode, '') >= @MatchcodeVon) AND (@MatchcodeBis = '%' OR LEFT(ISNULL(a.Matchcode, ''), LEN(@MatchcodeBis)) <= @MatchcodeBis)
      AND (@BezeichnungVon = '%' OR ISNULL(a.Bezeichnung, '') >= @BezeichnungVon) AND (@BezeichnungBis = '%' OR LEFT(ISNULL(a.Bezeichnung, ''), LEN(@BezeichnungBis)) <= @BezeichnungBis)
      AND (@VerlagVon = '%' OR ISNULL(a.Verlag, '') >= @VerlagVon) AND (@VerlagBis = '%' OR LEFT(ISNULL(a.Verlag, ''), LEN(@VerlagBis)) <= @VerlagBis)
      AND (@ISBNVon = '%' OR ISNULL(a.ISBN, '') >= @ISBNVon) AND (@ISBNBis = '%' OR LEFT(ISNULL(a.ISBN, ''), LEN(@ISBNBis)) <= @ISBNBis)
END
GO
-- Zeiterfassung_Statistik (AdrDetailsPersonalZeiten.StatistikRechnen in 020): the hours (Menge) an employee booked
-- (by BuchungsDatum; @IN_Art 0 = every kind) in the week (from Monday), month and year of @IN_StartDatum and in the
-- ones before, and the average per week, month and year with bookings.
CREATE PROCEDURE Zeiterfassung_Statistik @IN_AdrNummer INT, @IN_AdrGruppe INT, @IN_Art INT, @IN_StartDatum DATETIME,
    @Out_AktWoche DECIMAL(18,2) OUTPUT, @Out_AktMonat DECIMAL(18,2) OUTPUT, @Out_AktJahr DECIMAL(18,2) OUTPUT,
    @Out_VorWoche DECIMAL(18,2) OUTPUT, @Out_VorMonat DECIMAL(18,2) OUTPUT, @Out_VorJahr DECIMAL(18,2) OUTPUT,
    @Out_DurchWoche DECIMAL(18,2) OUTPUT, @Out_DurchMonat DECIMAL(18,2) OUTPUT, @Out_DurchJahr DECIMAL(18,2) OUTPUT
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @Woche DATETIME, @Monat DATETIME, @Jahr DATETIME
    SET @Woche = DATEADD(day, DATEDIFF(day, '19000101', @IN_StartDatum) / 7 * 7, '19000101')
    SET @Monat = DATEADD(month, DATEDIFF(month, '19000101', @IN_StartDatum), '19000101')
    SET @Jahr = DATEADD(year, DATEDIFF(year, '19000101', @IN_StartDatum), '19000101')
    SELECT @Out_AktWoche = ISNULL(SUM(CASE WHEN BuchungsDatum >= @Woche AND BuchungsDatum < DATEADD(day, 7, @Woche) THEN Menge ELSE 0 END), 0),
        @Out_AktMonat = ISNULL(SUM(CASE WHEN BuchungsDatum >= @Monat AND BuchungsDatum < DATEADD(month, 1, @Monat) THEN Menge ELSE 0 END), 0),
        @Out_AktJahr = ISNULL(SUM(CASE WHEN BuchungsDatum >= @Jahr AND BuchungsDatum < DATEADD(year, 1, @Jahr) THEN Menge ELSE 0 END), 0),
        @Out_VorWoche = ISNULL(SUM(CASE WHEN BuchungsDatum >= DATEADD(day, -7, @Woche) AND BuchungsDatum < @Woche THEN Menge ELSE 0 END), 0),
        @Out_VorMonat = ISNULL(SUM(CASE WHEN BuchungsDatum >= DATEADD(month, -1, @Monat) AND BuchungsDatum < @Monat THEN Menge ELSE 0 END), 0),
        @Out_VorJahr = ISNULL(SUM(CASE WHEN BuchungsDatum >= DATEADD(year, -1, @Jahr) AND BuchungsDatum < @Jahr THEN Menge ELSE 0 END), 0),
        @Out_DurchWoche = ISNULL(SUM(Menge) / COUNT(DISTINCT DATEDIFF(day, '19000101', BuchungsDatum) / 7), 0),
        @Out_DurchMonat = ISNULL(SUM(Menge) / COUNT(DISTINCT DATEDIFF(month, '19000101', BuchungsDatum)), 0),
        @Out_DurchJahr = ISNULL(SUM(Menge) / COUNT(DISTINCT YEAR(BuchungsDatum)), 0)
    FROM Adressen_Personal_Zeiten
    WHERE AdrNummer = @IN_AdrNummer AND AdrGruppe = @IN_AdrGruppe AND (@IN_Art = 0 OR Art = @IN_Art)
END
GO

-- Tables behind the typed DataSets of the settings (010_BelletraProgrammeinstellungen; DataSets in
-- 056_BelletraExport/src/Basis). Columns and types from the settings pages that read and write them.
-- Artikel_ELS_Filialen (typed DataSet tblArtikel_ELS_Filialen, the branches that take part in the ELS exchange, settings 010_BelletraProgrammeinstellungen)
IF OBJECT_ID(N'dbo.Artikel_ELS_Filialen') IS NULL
CREATE TABLE [dbo].[Artikel_ELS_Filialen] (
    [AdrGruppe] INT NOT NULL,
    [AdrNummer] INT NOT NULL,
    [ELS_FileName] NVARCHAR(255) NOT NULL,
    [Bestell_FileName] NVARCHAR(255) NULL,
    [NeueAdrGruppe1Übermitteln] BIT NULL,
    [NeueAdrGruppe3Übermitteln] BIT NULL,
    [NeueAdrGruppe4Übermitteln] BIT NULL,
    PRIMARY KEY ([AdrGruppe], [AdrNummer], [ELS_FileName])
);
GO
-- Adressen_BestSicherheitsabfrage (typed DataSet tblAdressen_BestSicherheitsabfrage, suppliers whose orders are confirmed before they go out, settings 010_BelletraProgrammeinstellungen)
IF OBJECT_ID(N'dbo.Adressen_BestSicherheitsabfrage') IS NULL
CREATE TABLE [dbo].[Adressen_BestSicherheitsabfrage] (
    [ID] INT NOT NULL,
    [AdressID] INT NULL,
    [BezVorgabeBestExport] NVARCHAR(255) NULL,
    PRIMARY KEY ([ID])
);
GO
-- VorgabewerteBestellExport (typed DataSet tblVorgabewerteBestellExport, the order export profiles, settings 010_BelletraProgrammeinstellungen)
IF OBJECT_ID(N'dbo.VorgabewerteBestellExport') IS NULL
CREATE TABLE [dbo].[VorgabewerteBestellExport] (
    [ZielFormat] NVARCHAR(255) NOT NULL,
    [FormatAktiv] BIT NULL,
    [BestellDatei] NVARCHAR(255) NULL,
    [Dateifilter] NVARCHAR(255) NULL,
    [Übermittlung] NVARCHAR(255) NULL,
    [Station] NVARCHAR(255) NULL,
    [TelefonNr] NVARCHAR(255) NULL,
    [BenutzerKennung] NVARCHAR(255) NULL,
    [Passwort] NVARCHAR(255) NULL,
    [MailboxPasswort] NVARCHAR(255) NULL,
    [VN_Eigen] NVARCHAR(255) NULL,
    [VN_Empfänger] NVARCHAR(255) NULL,
    [VN_Empf_VerlagBest] NVARCHAR(255) NULL,
    [EtikettenDrucken] BIT NULL,
    [EtikettenFuerReservierteArtikel] BIT NULL,
    PRIMARY KEY ([ZielFormat])
);
GO
-- Auftrag_Formular_Vorlagen (typed DataSet tblAuftrag_Formular_Vorlagen, the print templates of each form, settings 010_BelletraProgrammeinstellungen)
IF OBJECT_ID(N'dbo.Auftrag_Formular_Vorlagen') IS NULL
CREATE TABLE [dbo].[Auftrag_Formular_Vorlagen] (
    [FormularNr] INT NOT NULL,
    [FormularText] NVARCHAR(255) NOT NULL,
    PRIMARY KEY ([FormularNr], [FormularText])
);
GO
-- Brief Anreden (typed DataSet tblBriefanreden, the letter salutations, settings 010_BelletraProgrammeinstellungen)
IF OBJECT_ID(N'dbo.Brief Anreden') IS NULL
CREATE TABLE [dbo].[Brief Anreden] (
    [AnredeID] INT NOT NULL,
    [Anrede] NVARCHAR(255) NULL,
    PRIMARY KEY ([AnredeID])
);
GO
-- Artikel_Buchungsbemerkungen (typed DataSet tbl_Artikel_Buchungsbemerkungen, the reasons for stock bookings, settings 010_BelletraProgrammeinstellungen)
IF OBJECT_ID(N'dbo.Artikel_Buchungsbemerkungen') IS NULL
CREATE TABLE [dbo].[Artikel_Buchungsbemerkungen] (
    [Buchungsgrund] NVARCHAR(255) NOT NULL,
    PRIMARY KEY ([Buchungsgrund])
);
GO
-- Artikel_ELS_Verzeichnisse (typed DataSet tblArtikel_ELS_Verzeichnisse, the folders the ELS import reads, settings 010_BelletraProgrammeinstellungen)
IF OBJECT_ID(N'dbo.Artikel_ELS_Verzeichnisse') IS NULL
CREATE TABLE [dbo].[Artikel_ELS_Verzeichnisse] (
    [Pfad] NVARCHAR(255) NOT NULL,
    [Filter] NVARCHAR(255) NOT NULL,
    [ELSTyp] INT NULL,
    [BeiStdELSVerarbeitungIgnorieren] BIT NULL,
    [NachRefNrGruppieren] BIT NULL,
    [NichtZusammenfassen] BIT NULL,
    PRIMARY KEY ([Pfad], [Filter])
);
GO
-- Artikel_ELS_Umbestellung (typed DataSet tblArtikel_ELS_Umbestellung, supplier redirections of the ELS orders, settings 010_BelletraProgrammeinstellungen)
IF OBJECT_ID(N'dbo.Artikel_ELS_Umbestellung') IS NULL
CREATE TABLE [dbo].[Artikel_ELS_Umbestellung] (
    [VonLieferant] INT NOT NULL,
    [NachLieferant] INT NOT NULL,
    [InBestellStapel] TINYINT NULL,
    PRIMARY KEY ([VonLieferant], [NachLieferant])
);
GO
-- Artikel_Externe_Biblio (typed DataSet tblArtikel_Externe_Biblio, the order of the external bibliographies, settings 010_BelletraProgrammeinstellungen)
IF OBJECT_ID(N'dbo.Artikel_Externe_Biblio') IS NULL
CREATE TABLE [dbo].[Artikel_Externe_Biblio] (
    [ProgID] NVARCHAR(255) NOT NULL,
    [BiblioTyp] INT NOT NULL,
    [BiblioSortID] INT NOT NULL,
    [SortID] INT NULL,
    PRIMARY KEY ([ProgID], [BiblioTyp], [BiblioSortID])
);
GO
-- Artikel_ReservierungBemerkung (typed DataSet tblArtikelReservierungBemerkung, the remarks offered for reservations, settings 010_BelletraProgrammeinstellungen)
IF OBJECT_ID(N'dbo.Artikel_ReservierungBemerkung') IS NULL
CREATE TABLE [dbo].[Artikel_ReservierungBemerkung] (
    [Text] NVARCHAR(255) NOT NULL,
    PRIMARY KEY ([Text])
);
GO
-- VorgabewerteImport (typed DataSet tblVorgabewerteImport, the article import profiles, settings 010_BelletraProgrammeinstellungen)
IF OBJECT_ID(N'dbo.VorgabewerteImport') IS NULL
CREATE TABLE [dbo].[VorgabewerteImport] (
    [Key] INT NOT NULL,
    [Bezeichnung] NVARCHAR(255) NULL,
    [AufrufFunktionNr] INT NULL,
    [ImportDatei] NVARCHAR(255) NULL,
    [Lieferant] INT NULL,
    [Warengruppe] NVARCHAR(255) NULL,
    [VKImportProzZuschlag] FLOAT NULL,
    [ZuschlagAufMWSTArt] TINYINT NULL,
    PRIMARY KEY ([Key])
);
GO
-- Länderbezeichnungen (typed DataSet tblLänderbezeichnungen, the country names, settings 010_BelletraProgrammeinstellungen)
IF OBJECT_ID(N'dbo.Länderbezeichnungen') IS NULL
CREATE TABLE [dbo].[Länderbezeichnungen] (
    [LKZ] NVARCHAR(255) NOT NULL,
    [Bezeichnung] NVARCHAR(255) NULL,
    PRIMARY KEY ([LKZ])
);
GO
-- Artikel_WareneingangWizzard (typed DataSet tblArtikelWareneingangWizzard, the steps of the goods-receipt routing slip, settings 010_BelletraProgrammeinstellungen)
IF OBJECT_ID(N'dbo.Artikel_WareneingangWizzard') IS NULL
CREATE TABLE [dbo].[Artikel_WareneingangWizzard] (
    [SortID] INT NOT NULL,
    [AktionsTyp] INT NOT NULL,
    [Beschreibung] NVARCHAR(255) NULL,
    PRIMARY KEY ([SortID], [AktionsTyp])
);
GO
-- System_Dialog_Antworten (typed DataSet tblSystem_Dialog_Antworten, the messages a user chose not to see again, settings 010_BelletraProgrammeinstellungen)
IF OBJECT_ID(N'dbo.System_Dialog_Antworten') IS NULL
CREATE TABLE [dbo].[System_Dialog_Antworten] (
    [ID] INT NOT NULL,
    [MeldungNichtMehrZeigen] BIT NULL,
    [DefaultAuswahl] INT NULL,
    [ParentForm] NVARCHAR(255) NULL,
    [FormTag] NVARCHAR(255) NULL,
    [Meldungstext] NVARCHAR(MAX) NULL,
    [JaText] NVARCHAR(255) NULL,
    [NeinText] NVARCHAR(255) NULL,
    PRIMARY KEY ([ID])
);
GO
-- Umrechnungskurse_SQL (typed DataSet tblUmrechnungskurse, the exchange rates, settings 010_BelletraProgrammeinstellungen)
IF OBJECT_ID(N'dbo.Umrechnungskurse_SQL') IS NULL
CREATE TABLE [dbo].[Umrechnungskurse_SQL] (
    [ID] INT NOT NULL,
    [WKZ] NVARCHAR(255) NULL,
    [FaktorNachEuro] FLOAT NULL,
    [LetztePflege] DATETIME NULL,
    PRIMARY KEY ([ID])
);
GO
-- Vorgabe_Design (typed DataSet tblVorgabe_Design, the program designs, settings 010_BelletraProgrammeinstellungen)
IF OBJECT_ID(N'dbo.Vorgabe_Design') IS NULL
CREATE TABLE [dbo].[Vorgabe_Design] (
    [ID] INT NOT NULL,
    [Name] NVARCHAR(255) NULL,
    [Standard] BIT NULL,
    [Schriftart] NVARCHAR(255) NULL,
    [Fett] BIT NULL,
    [Kursiv] BIT NULL,
    [Unterstrichen] BIT NULL,
    [Schriftfarbe] INT NULL,
    [Hintergrund] INT NULL,
    [HintergrundLabel] INT NULL,
    [ButtonfarbeVon] INT NULL,
    [ButtonfarbeBis] INT NULL,
    [ButtonAuswahlVon] INT NULL,
    [ButtonAuswahlBis] INT NULL,
    [ButtonRahmen] INT NULL,
    [ButtonFocus] INT NULL,
    [ButtonSchrift] INT NULL,
    PRIMARY KEY ([ID])
);
GO
-- Adressen_Kundenreservierung_Verarbeitungshinweis (typed DataSet tblAdressen_Kundenreservierung_Verarbeitungshinweis, the handling notes for customer reservations, settings 010_BelletraProgrammeinstellungen)
IF OBJECT_ID(N'dbo.Adressen_Kundenreservierung_Verarbeitungshinweis') IS NULL
CREATE TABLE [dbo].[Adressen_Kundenreservierung_Verarbeitungshinweis] (
    [ID] INT NOT NULL,
    [Text] NVARCHAR(255) NULL,
    PRIMARY KEY ([ID])
);
GO
-- AdressenSerienbriefe (typed DataSet tblAdressenSerienbriefe, the form letters, settings 010_BelletraProgrammeinstellungen)
IF OBJECT_ID(N'dbo.AdressenSerienbriefe') IS NULL
CREATE TABLE [dbo].[AdressenSerienbriefe] (
    [SerienbriefID] INT NOT NULL,
    [Bezeichnung] NVARCHAR(255) NULL,
    [WordVorlage] NVARCHAR(255) NULL,
    PRIMARY KEY ([SerienbriefID])
);
GO
-- SpruchDesTages (typed DataSet tbl_SpruchDesTages, the sayings of the day, settings 010_BelletraProgrammeinstellungen)
IF OBJECT_ID(N'dbo.SpruchDesTages') IS NULL
CREATE TABLE [dbo].[SpruchDesTages] (
    [ID] INT NOT NULL,
    [Spruch] NVARCHAR(255) NULL,
    PRIMARY KEY ([ID])
);
GO
-- Artikel_StaffelRabatte_Global (typed DataSet tblArtikel_Staffelrabatte_Global, the global quantity discounts, settings 010_BelletraProgrammeinstellungen)
IF OBJECT_ID(N'dbo.Artikel_StaffelRabatte_Global') IS NULL
CREATE TABLE [dbo].[Artikel_StaffelRabatte_Global] (
    [ID] INT NOT NULL,
    [AbMenge] FLOAT NULL,
    [Rabatt] FLOAT NULL,
    [RundungAuf] INT NULL,
    PRIMARY KEY ([ID])
);
GO
-- TextBausteine (typed DataSet tblTextbausteine, the text blocks, settings 010_BelletraProgrammeinstellungen)
IF OBJECT_ID(N'dbo.TextBausteine') IS NULL
CREATE TABLE [dbo].[TextBausteine] (
    [Nummer] INT NOT NULL,
    [Kuerzel] NVARCHAR(255) NULL,
    [Bezeichnung] NVARCHAR(255) NULL,
    [Text] NVARCHAR(MAX) NULL,
    PRIMARY KEY ([Nummer])
);
GO
-- VorSchlussTexte (typed DataSet tblVorSchlussTexte, the opening and closing texts of the documents, settings 010_BelletraProgrammeinstellungen)
IF OBJECT_ID(N'dbo.VorSchlussTexte') IS NULL
CREATE TABLE [dbo].[VorSchlussTexte] (
    [Nummer] INT NOT NULL,
    [Kennung] SMALLINT NOT NULL,
    [Bezeichnung] NVARCHAR(255) NULL,
    [Text] NVARCHAR(MAX) NULL,
    [Standard] BIT NULL,
    PRIMARY KEY ([Nummer], [Kennung])
);
GO
-- Artikel_WarGr_EigeneArtNr (typed DataSet tblArtikel_WarGr_EigeneArtNr, own article number ranges per product group, settings 010_BelletraProgrammeinstellungen)
IF OBJECT_ID(N'dbo.Artikel_WarGr_EigeneArtNr') IS NULL
CREATE TABLE [dbo].[Artikel_WarGr_EigeneArtNr] (
    [WarGr] NVARCHAR(255) NOT NULL,
    [AnfangEigeneArtikelNummer] NVARCHAR(255) NULL,
    PRIMARY KEY ([WarGr])
);
GO
-- Artikel_KNV_Biblio (typed DataSet tblArtikel_KNV_Biblio, the KNV access data of each workstation, settings 010_BelletraProgrammeinstellungen)
IF OBJECT_ID(N'dbo.Artikel_KNV_Biblio') IS NULL
CREATE TABLE [dbo].[Artikel_KNV_Biblio] (
    [ProgID] NVARCHAR(255) NOT NULL,
    [SortID] INT NOT NULL,
    [LieferantNr] INT NULL,
    [Login] NVARCHAR(255) NULL,
    [Pwd] NVARCHAR(255) NULL,
    [VKN] NVARCHAR(255) NULL,
    [VKImportProzZuschlag] FLOAT NULL,
    [CDDB] NVARCHAR(255) NULL,
    [PfadZuCD] NVARCHAR(255) NULL,
    PRIMARY KEY ([ProgID], [SortID])
);
GO
-- Artikel_KOE_Biblio (typed DataSet tblArtikel_KOE_Biblio, the KOE access data of each workstation, settings 010_BelletraProgrammeinstellungen)
IF OBJECT_ID(N'dbo.Artikel_KOE_Biblio') IS NULL
CREATE TABLE [dbo].[Artikel_KOE_Biblio] (
    [ProgID] NVARCHAR(255) NOT NULL,
    [SortID] INT NOT NULL,
    [LieferantNr] INT NULL,
    [Login] NVARCHAR(255) NULL,
    [Pwd] NVARCHAR(255) NULL,
    [VKN] NVARCHAR(255) NULL,
    [VKImportProzZuschlag] FLOAT NULL,
    [CDDB] NVARCHAR(255) NULL,
    [PfadZuCD] NVARCHAR(255) NULL,
    PRIMARY KEY ([ProgID], [SortID])
);
GO
-- Artikel_Bratavan_Biblio (typed DataSet tblArtikel_Bratavan_Biblio, the Bratavan access data of each workstation, settings 010_BelletraProgrammeinstellungen)
IF OBJECT_ID(N'dbo.Artikel_Bratavan_Biblio') IS NULL
CREATE TABLE [dbo].[Artikel_Bratavan_Biblio] (
    [ProgID] NVARCHAR(255) NOT NULL,
    [SortID] INT NOT NULL,
    [LieferantNr] INT NULL,
    [Login] NVARCHAR(255) NULL,
    [Pwd] NVARCHAR(255) NULL,
    [VKN] NVARCHAR(255) NULL,
    [VKImportProzZuschlag] FLOAT NULL,
    [CDDB] NVARCHAR(255) NULL,
    [PfadZuCD] NVARCHAR(255) NULL,
    PRIMARY KEY ([ProgID], [SortID])
);
GO
-- Artikel_UMBREIT_Biblio (typed DataSet tblArtikel_Umbreit_Biblio, the UMBREIT access data of each workstation, settings 010_BelletraProgrammeinstellungen)
IF OBJECT_ID(N'dbo.Artikel_UMBREIT_Biblio') IS NULL
CREATE TABLE [dbo].[Artikel_UMBREIT_Biblio] (
    [ProgID] NVARCHAR(255) NOT NULL,
    [SortID] INT NOT NULL,
    [LieferantNr] INT NULL,
    [Login] NVARCHAR(255) NULL,
    [Pwd] NVARCHAR(255) NULL,
    [VKN] NVARCHAR(255) NULL,
    [VKImportProzZuschlag] FLOAT NULL,
    [CDDB] NVARCHAR(255) NULL,
    [PfadZuCD] NVARCHAR(255) NULL,
    PRIMARY KEY ([ProgID], [SortID])
);
GO
-- Artikel_VLB_Biblio (typed DataSet tblArtikel_VLB_Biblio, the VLB access data of each workstation, settings 010_BelletraProgrammeinstellungen)
IF OBJECT_ID(N'dbo.Artikel_VLB_Biblio') IS NULL
CREATE TABLE [dbo].[Artikel_VLB_Biblio] (
    [ProgID] NVARCHAR(255) NOT NULL,
    [SortID] INT NOT NULL,
    [LieferantNr] INT NULL,
    [Login] NVARCHAR(255) NULL,
    [Pwd] NVARCHAR(255) NULL,
    [VKN] NVARCHAR(255) NULL,
    [VKImportProzZuschlag] FLOAT NULL,
    [CDDB] NVARCHAR(255) NULL,
    [PfadZuCD] NVARCHAR(255) NULL,
    PRIMARY KEY ([ProgID], [SortID])
);
GO
-- AdrFavLieferant (typed DataSet tblFavLieferant, the preferred suppliers, settings 010_BelletraProgrammeinstellungen)
IF OBJECT_ID(N'dbo.AdrFavLieferant') IS NULL
CREATE TABLE [dbo].[AdrFavLieferant] (
    [ID] INT NOT NULL,
    [LieferantNr] INT NULL,
    PRIMARY KEY ([ID])
);
GO
-- Bank (typed DataSet Bank, the bank accounts of the invoicing program)
IF OBJECT_ID(N'dbo.Bank') IS NULL
CREATE TABLE [dbo].[Bank] (
    [Id] INT NOT NULL,
    [Name] NVARCHAR(255) NULL,
    [BLZ] NVARCHAR(255) NULL,
    [Konto] NVARCHAR(255) NULL,
    [Inhaber] NVARCHAR(255) NULL,
    PRIMARY KEY ([Id])
);
GO
-- FilialModul2_Filialen (typed DataSet tbl_FilialModul2_Filialen, the branches of the branch network, settings 010_BelletraProgrammeinstellungen)
IF OBJECT_ID(N'dbo.FilialModul2_Filialen') IS NULL
CREATE TABLE [dbo].[FilialModul2_Filialen] (
    [FilialID] INT NOT NULL,
    [Name] NVARCHAR(255) NULL,
    [AdressNrIntern] INT NULL,
    [FilialverbundAdressID] INT NULL,
    [isArtikeldatenSenden] BIT NULL,
    [isAdressdatenLieferantenSenden] BIT NULL,
    [isAdressdatenKundenSenden] BIT NULL,
    [isAdressdatenPersonalSenden] BIT NULL,
    [isRechnungskunde] BIT NULL,
    [isLieferscheinkunde] BIT NULL,
    [isEigeneKoerperschaft] BIT NULL,
    PRIMARY KEY ([FilialID])
);
GO
-- FilialModul2_Filialverbund (typed DataSet tbl_FilialModul2_Filialverbund, the branch network, settings 010_BelletraProgrammeinstellungen)
IF OBJECT_ID(N'dbo.FilialModul2_Filialverbund') IS NULL
CREATE TABLE [dbo].[FilialModul2_Filialverbund] (
    [FilialverbundID] INT NOT NULL,
    [Name] NVARCHAR(255) NULL,
    [HauptfilialeID] INT NULL,
    PRIMARY KEY ([FilialverbundID])
);
GO
-- Statistik_HandelsSpanne_Verkauf / _Einkauf (Storeds.Get_HandelsSpanne_Verkauf/_Einkauf, clsDaten_HandelsSpanne in
-- 026, window 034): the trade margin per article over the days @VonDatum to @BisDatum (whole days), for the articles
-- sold (Verkauf) or bought (Einkauf) in them, within the goods group and group-index ranges ('*' = open).
-- Sales: till lines (KassenVorgänge, VorgangsArt 1, receipt neither parked nor cancelled; line total Gesamt) and
-- booked invoices (KleinteilKopf Art 1/3/6 as in 056's SalesCollector, not cancelled; Stueck * VK1); the Verkauf
-- query takes each channel only when its flag is set (delivery notes are not counted). Purchases: the delivered
-- order lines (Artikel_LieferantBestellungen_Details by ErledigtDatum; Menge * Einzelpreis less Rabatt %).
-- DurchEK/DurchVK are the average prices, SpanneFaktor = DurchVK / DurchEK, SpanneProzent = the share of the
-- average sale price that is margin. @WhereStr is taken and not used.
CREATE PROCEDURE Statistik_HandelsSpanne_Verkauf @VonDatum DATETIME, @BisDatum DATETIME,
    @VonWarenGruppenIndex NVARCHAR(50) = '*', @BisWarenGruppenIndex NVARCHAR(50) = '*', @VonWarenGruppe NVARCHAR(50) = '*',
    @BisWarenGruppe NVARCHAR(50) = '*', @MitKassenUmsatz BIT = 1, @MitRechnungsUmsatz BIT = 1, @MitLieferscheinUmsatz BIT = 0,
    @WhereStr NVARCHAR(MAX) = ''
AS
BEGIN
    SET NOCOUNT ON
    SELECT x.*, x.DurchVK / NULLIF(x.DurchEK, 0) AS SpanneFaktor, (x.DurchVK - x.DurchEK) * 100 / NULLIF(x.DurchVK, 0) AS SpanneProzent
    FROM (SELECT a.Artikelident AS ArtikelIdent, a.ISBN, a.Matchcode, a.[Letzter EK] AS AktArtikelEK, a.VK AS AktArtikelVK, a.Bestand,
            a.Warengruppe, w.Bezeichnung AS Warengruppe_Bezeichnung, a.WarGrIndex AS Warengruppe_Index, a.WarGrIndex AS Warengruppe_Index_Bezeichnung,
            a.LetztEKDatum, a.LetztVKDatum, vk.Umsatz, vk.VKMenge, ek.Einkauf, ek.EKMenge,
            ek.Einkauf / NULLIF(ek.EKMenge, 0) AS DurchEK, vk.Umsatz / NULLIF(vk.VKMenge, 0) AS DurchVK
        FROM Artikel a
        JOIN (SELECT s.ArtikelIdent, SUM(s.Betrag) AS Umsatz, SUM(s.Menge) AS VKMenge
              FROM (SELECT v.ArtikelIdent, ISNULL(v.Gesamt, 0) AS Betrag, ISNULL(v.Menge, 0) AS Menge
                    FROM KassenVorgänge v JOIN KassenBelege b ON b.KassenNr = v.KassenNr AND b.BelegNr = v.BelegNr
                    WHERE @MitKassenUmsatz = 1 AND v.VorgangsArt = 1 AND ISNULL(b.Geparkt, 0) = 0 AND ISNULL(b.Storno, 0) = 0
                      AND b.Datum >= @VonDatum AND b.Datum < DATEADD(day, 1, @BisDatum)
                    UNION ALL
                    SELECT e.Artikelnummer, ISNULL(e.Stueck, 0) * ISNULL(e.VK1, 0), ISNULL(e.Stueck, 0)
                    FROM Kleinteilelemente e JOIN KleinteilKopf k ON k.Nummer = e.KopfNummer
                    WHERE @MitRechnungsUmsatz = 1 AND k.Inaktiv <> 0 AND k.Art IN (1, 3, 6) AND k.Nummer NOT IN (SELECT Nummer FROM KleinteilKopf_Storno)
                      AND k.RechungsDatum >= @VonDatum AND k.RechungsDatum < DATEADD(day, 1, @BisDatum)) s
              GROUP BY s.ArtikelIdent) vk ON vk.ArtikelIdent = a.Artikelident
        LEFT JOIN (SELECT d.Artikelident, SUM(ISNULL(d.Menge, 0) * ISNULL(d.Einzelpreis, 0) * (100 - ISNULL(d.Rabatt, 0)) / 100) AS Einkauf, SUM(ISNULL(d.Menge, 0)) AS EKMenge
              FROM Artikel_LieferantBestellungen_Details d
              WHERE d.ErledigtDatum >= @VonDatum AND d.ErledigtDatum < DATEADD(day, 1, @BisDatum)
              GROUP BY d.Artikelident) ek ON ek.Artikelident = a.Artikelident
        LEFT JOIN Warengruppen w ON w.Warengruppe = a.Warengruppe
        WHERE (@VonWarenGruppe = '*' OR a.Warengruppe >= @VonWarenGruppe) AND (@BisWarenGruppe = '*' OR a.Warengruppe <= @BisWarenGruppe)
          AND (@VonWarenGruppenIndex = '*' OR a.WarGrIndex >= @VonWarenGruppenIndex) AND (@BisWarenGruppenIndex = '*' OR a.WarGrIndex <= @BisWarenGruppenIndex)) x
    ORDER BY x.Matchcode
END
GO
CREATE PROCEDURE Statistik_HandelsSpanne_Einkauf @VonDatum DATETIME, @BisDatum DATETIME,
    @VonWarenGruppenIndex NVARCHAR(50) = '*', @BisWarenGruppenIndex NVARCHAR(50) = '*', @VonWarenGruppe NVARCHAR(50) = '*',
    @BisWarenGruppe NVARCHAR(50) = '*', @WhereStr NVARCHAR(MAX) = ''
AS
BEGIN
    SET NOCOUNT ON
    SELECT x.*, x.DurchVK / NULLIF(x.DurchEK, 0) AS SpanneFaktor, (x.DurchVK - x.DurchEK) * 100 / NULLIF(x.DurchVK, 0) AS SpanneProzent
    FROM (SELECT a.Artikelident AS ArtikelIdent, a.ISBN, a.Matchcode, a.[Letzter EK] AS AktArtikelEK, a.VK AS AktArtikelVK, a.Bestand,
            a.Warengruppe, w.Bezeichnung AS Warengruppe_Bezeichnung, a.WarGrIndex AS Warengruppe_Index, a.WarGrIndex AS Warengruppe_Index_Bezeichnung,
            a.LetztEKDatum, a.LetztVKDatum, vk.Umsatz, vk.VKMenge, ek.Einkauf, ek.EKMenge,
            ek.Einkauf / NULLIF(ek.EKMenge, 0) AS DurchEK, vk.Umsatz / NULLIF(vk.VKMenge, 0) AS DurchVK
        FROM Artikel a
        JOIN (SELECT d.Artikelident, SUM(ISNULL(d.Menge, 0) * ISNULL(d.Einzelpreis, 0) * (100 - ISNULL(d.Rabatt, 0)) / 100) AS Einkauf, SUM(ISNULL(d.Menge, 0)) AS EKMenge
              FROM Artikel_LieferantBestellungen_Details d
              WHERE d.ErledigtDatum >= @VonDatum AND d.ErledigtDatum < DATEADD(day, 1, @BisDatum)
              GROUP BY d.Artikelident) ek ON ek.Artikelident = a.Artikelident
        LEFT JOIN (SELECT s.ArtikelIdent, SUM(s.Betrag) AS Umsatz, SUM(s.Menge) AS VKMenge
              FROM (SELECT v.ArtikelIdent, ISNULL(v.Gesamt, 0) AS Betrag, ISNULL(v.Menge, 0) AS Menge
                    FROM KassenVorgänge v JOIN KassenBelege b ON b.KassenNr = v.KassenNr AND b.BelegNr = v.BelegNr
                    WHERE v.VorgangsArt = 1 AND ISNULL(b.Geparkt, 0) = 0 AND ISNULL(b.Storno, 0) = 0
                      AND b.Datum >= @VonDatum AND b.Datum < DATEADD(day, 1, @BisDatum)
                    UNION ALL
                    SELECT e.Artikelnummer, ISNULL(e.Stueck, 0) * ISNULL(e.VK1, 0), ISNULL(e.Stueck, 0)
                    FROM Kleinteilelemente e JOIN KleinteilKopf k ON k.Nummer = e.KopfNummer
                    WHERE k.Inaktiv <> 0 AND k.Art IN (1, 3, 6) AND k.Nummer NOT IN (SELECT Nummer FROM KleinteilKopf_Storno)
                      AND k.RechungsDatum >= @VonDatum AND k.RechungsDatum < DATEADD(day, 1, @BisDatum)) s
              GROUP BY s.ArtikelIdent) vk ON vk.ArtikelIdent = a.Artikelident
        LEFT JOIN Warengruppen w ON w.Warengruppe = a.Warengruppe
        WHERE (@VonWarenGruppe = '*' OR a.Warengruppe >= @VonWarenGruppe) AND (@BisWarenGruppe = '*' OR a.Warengruppe <= @BisWarenGruppe)
          AND (@VonWarenGruppenIndex = '*' OR a.WarGrIndex >= @VonWarenGruppenIndex) AND (@BisWarenGruppenIndex = '*' OR a.WarGrIndex <= @BisWarenGruppenIndex)) x
    ORDER BY x.Matchcode
END
GO
-- 020_BelleTraAdressen: the address batch (AdrStapel) of each computer (RechnerId): the addresses
-- AdrGetStapel picked by the range filter, with their Auswahl ticks, read by the batch functions,
-- prints, exports and form letters (columns as 020 reads them).
IF OBJECT_ID(N'dbo.AdrAuswahlStapel') IS NULL
CREATE TABLE AdrAuswahlStapel (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [RechnerId] nvarchar(128) NOT NULL, [Auswahl] bit NULL, [Markiert] bit NULL,
    [Gruppe] tinyint NOT NULL, [UnterGruppe] smallint NULL, [Nummer] int NOT NULL, [SuchName] nvarchar(255) NULL, [Anrede] nvarchar(255) NULL,
    [Name1] nvarchar(255) NULL, [Name2] nvarchar(255) NULL, [Straße] nvarchar(255) NULL, [Land] nvarchar(255) NULL,
    [PLZ] nvarchar(255) NULL, [Ort] nvarchar(255) NULL, [Telefon] nvarchar(255) NULL, [Fax] nvarchar(255) NULL, [eMail] nvarchar(255) NULL,
    [mobil] nvarchar(255) NULL, [Anlagedatum] datetime NULL, [BankName] nvarchar(255) NULL, [BLZ] nvarchar(255) NULL, [BankKontoNummer] nvarchar(255) NULL,
    [IBAN] nvarchar(255) NULL, [BIC] nvarchar(255) NULL, [SEPAMandatsreferenz] nvarchar(255) NULL, [KontoInhaber] nvarchar(255) NULL, [Bankeinzug] bit NULL,
    [Zahlungsfrist] smallint NULL, [Skontofrist] smallint NULL, [Skonto] float NULL, [Rabatt] float NULL, [Briefanrede] nvarchar(255) NULL,
    [zuHänden] nvarchar(255) NULL, [Bonität] smallint NULL, [FibuKontonummer] nvarchar(255) NULL, [Bemerkung] nvarchar(max) NULL,
    [UserDef1] nvarchar(max) NULL, [UserDef2] nvarchar(max) NULL, [UserDef3] nvarchar(max) NULL, [UserDef4] nvarchar(max) NULL,
    [UserDef5] nvarchar(max) NULL, [UserDef6] nvarchar(max) NULL, [UserDef7] nvarchar(max) NULL, [UserDef8] nvarchar(max) NULL,
    [UserDef9] nvarchar(max) NULL, [UserDef10] nvarchar(max) NULL, [UserDef11] nvarchar(max) NULL, [UserDef12] nvarchar(max) NULL,
    [SumUmsatzNetto] float NULL, [SumUmsatzBrutto] float NULL, [AnzahlDebitoren] int NULL)
GO
-- AdrGetStapel (AdrConnect.DatenSucheStapel): fills the batch of @RechnerId anew with the addresses
-- of @Gruppe inside the ranges ("%" leaves a bound open; a "to" value compares the start of the
-- field, so "M" to "M" takes every M), the place and remark like @Ort and @Bemerkung, with
-- @Markiert only the marked ones and with @SelektionAktiv the field criterion (on MasterTable: the
-- address with its user fields); all start ticked. LiBraS addresses have no sub-group and no
-- turnover view here, so @UnterGruppe and the extended filter's values are taken but not applied.
CREATE PROCEDURE [dbo].[AdrGetStapel] @RechnerId nvarchar(128), @Gruppe int, @UnterGruppe int,
    @SuchnameVon nvarchar(255), @SuchnameBis nvarchar(255), @Name1Von nvarchar(255), @Name1Bis nvarchar(255),
    @NummerVon int, @NummerBis int, @StraßeVon nvarchar(255), @StraßeBis nvarchar(255), @PLZVon nvarchar(255), @PLZBis nvarchar(255),
    @Ort nvarchar(255), @SelektionAktiv bit = 0, @SQLSelektionKrit nvarchar(max) = N'', @Bemerkung nvarchar(255) = N'%',
    @Markiert bit = 0, @ErweitertFilterAktiv bit = 0, @UmsatzNettoVon float = 0, @UmsatzNettoBis float = 0,
    @UmsatzDatumVon datetime = NULL, @UmsatzDatumBis datetime = NULL, @Umsatz_MitKassenUmsatz bit = 0, @Umsatz_MitRechnungsumsatz bit = 0,
    @Umsatz_MitLieferscheinUmsatz bit = 0, @SQLFelder nvarchar(max) = N'', @SQLFelderSelect nvarchar(max) = N'',
    @SQLInteressen nvarchar(max) = N'', @SQLSortierung nvarchar(max) = N''
AS
BEGIN
    SET NOCOUNT ON
    DELETE FROM AdrAuswahlStapel WHERE RechnerId = @RechnerId
    DECLARE @sql nvarchar(max) = N'INSERT INTO AdrAuswahlStapel (RechnerId, Auswahl, Markiert, Gruppe, Nummer, SuchName, Anrede, Name1, Name2, [Straße], Land, PLZ, Ort,'
        + N' Telefon, Fax, eMail, mobil, Anlagedatum, BankName, BLZ, BankKontoNummer, IBAN, BIC, SEPAMandatsreferenz, KontoInhaber, Bankeinzug, Zahlungsfrist, Skontofrist, Skonto, Rabatt,'
        + N' Briefanrede, [zuHänden], [Bonität], FibuKontonummer, Bemerkung, UserDef1, UserDef2, UserDef3, UserDef4, UserDef5, UserDef6, UserDef7, UserDef8,'
        + N' UserDef9, UserDef10, UserDef11, UserDef12)'
        + N' SELECT @RechnerId, 1, ISNULL(a.Markiert, 0), a.Gruppe, a.Nummer, a.SuchName, a.Anrede, a.Name1, a.Name2, a.Strasse, a.Land, a.PLZ, a.Ort,'
        + N' a.Telefon, a.Fax, a.eMail, a.Handy, a.Anlagedatum, a.BankName, a.BLZ, a.BankKontoNummer, a.IBAN, a.BIC, a.SEPAMandatsreferenz, a.KontoInhaber, a.Bankeinzung, a.Zahlungsfrist, a.Skontofrist, a.Skonto, a.Rabatt,'
        + N' a.Briefanrede, a.[zuHänden], a.[Bonität], a.FibuKontonummer, a.Bemerkung, a.UserDef1, a.UserDef2, a.UserDef3, a.UserDef4,'
        + N' a.UserDef5, a.UserDef6, a.UserDef7, a.UserDef8, a.UserDef9, a.UserDef10, a.UserDef11, a.UserDef12'
        + N' FROM (SELECT ad.*, u.Userdef1 AS UserDef1, u.Userdef2 AS UserDef2, u.Userdef3 AS UserDef3, u.Userdef4 AS UserDef4, u.Userdef5 AS UserDef5, u.Userdef6 AS UserDef6,'
        + N' u.Userdef7 AS UserDef7, u.Userdef8 AS UserDef8, u.Userdef9 AS UserDef9, u.Userdef10 AS UserDef10, u.Userdef11 AS UserDef11, u.Userdef12 AS UserDef12'
        + N' FROM Adressen ad LEFT JOIN AdressenUserdef u ON u.AdrGruppe = ad.Gruppe AND u.AdrNummer = ad.Nummer) a'
        + N' WHERE a.Gruppe = @Gruppe AND a.Nummer >= @NummerVon AND a.Nummer <= @NummerBis'
        + N' AND (@SuchnameVon = N''%'' OR ISNULL(a.SuchName, N'''') >= @SuchnameVon) AND (@SuchnameBis = N''%'' OR LEFT(ISNULL(a.SuchName, N''''), LEN(@SuchnameBis)) <= @SuchnameBis)'
        + N' AND (@Name1Von = N''%'' OR ISNULL(a.Name1, N'''') >= @Name1Von) AND (@Name1Bis = N''%'' OR LEFT(ISNULL(a.Name1, N''''), LEN(@Name1Bis)) <= @Name1Bis)'
        + N' AND (@StrVon = N''%'' OR ISNULL(a.Strasse, N'''') >= @StrVon) AND (@StrBis = N''%'' OR LEFT(ISNULL(a.Strasse, N''''), LEN(@StrBis)) <= @StrBis)'
        + N' AND (@PLZVon = N''%'' OR ISNULL(a.PLZ, N'''') >= @PLZVon) AND (@PLZBis = N''%'' OR LEFT(ISNULL(a.PLZ, N''''), LEN(@PLZBis)) <= @PLZBis)'
        + N' AND ISNULL(a.Ort, N'''') LIKE @Ort AND ISNULL(CAST(a.Bemerkung AS nvarchar(max)), N'''') LIKE @Bemerkung AND (@Markiert = 0 OR a.Markiert = 1)'
    IF @SelektionAktiv = 1 SET @sql = @sql + REPLACE(ISNULL(@SQLSelektionKrit, N''), N'MasterTable.', N'a.')
    EXEC sp_executesql @sql, N'@RechnerId nvarchar(128), @Gruppe int, @SuchnameVon nvarchar(255), @SuchnameBis nvarchar(255), @Name1Von nvarchar(255), @Name1Bis nvarchar(255), @NummerVon int, @NummerBis int, @StrVon nvarchar(255), @StrBis nvarchar(255), @PLZVon nvarchar(255), @PLZBis nvarchar(255), @Ort nvarchar(255), @Bemerkung nvarchar(255), @Markiert bit',
        @RechnerId = @RechnerId, @Gruppe = @Gruppe, @SuchnameVon = @SuchnameVon, @SuchnameBis = @SuchnameBis,
        @Name1Von = @Name1Von, @Name1Bis = @Name1Bis, @NummerVon = @NummerVon, @NummerBis = @NummerBis, @StrVon = @StraßeVon, @StrBis = @StraßeBis,
        @PLZVon = @PLZVon, @PLZBis = @PLZBis, @Ort = @Ort, @Bemerkung = @Bemerkung, @Markiert = @Markiert
END
GO
-- AdrKopieren (AdrConnect.AdresseKopieren, called by Adresse.Kopieren after SetNeueNummer): the
-- address row under the new number of its group, created today; with the options its phone
-- numbers (Telefon), notes (AdressenLogbuch), user fields (AdressenUserdef), interests
-- ([AdressenInteressen Neu]) and hyperlinks.
CREATE PROCEDURE [dbo].[AdrKopieren] @AdrToCopy_Nummer int, @AdrToCopy_Gruppe int, @AdrNummerNeu int,
    @CopyKontakte bit, @CopyNotizen bit, @CopySelektion bit, @CopyInteressen bit, @CopyHyperlinks bit
AS
BEGIN
    SET NOCOUNT ON
    INSERT INTO Adressen ([Nummer], [Anlagedatum], [Gruppe], [SuchName], [Anrede], [Anrede_Titel], [Name1], [Name2], [Strasse], [Land], [PLZ], [Ort], [Telefon], [Fax], [eMail], [Handy], [UserDefTelefonBezeichnung], [UserDefTelefon], [Briefanrede], [zuHänden], [Bemerkung], [Markiert], [BankName], [BLZ], [BankKontoNummer], [KontoInhaber], [Bankeinzung], [Bearbeiter], [Rabatt], [Zahlungsfrist], [Skontofrist], [Skonto], [PreisGruppe], [FibuKontonummer], [VersandBedingung], [Rabatt_Limit], [Kreditlimit], [UmsatzSteuerID], [SozialversicherungsNr], [Geburtstag], [Nachricht_Bestelleingang_eMail], [Nachricht_Bestelleingang_SMS], [Nachricht_Fehlermeldung_eMail], [Nachricht_Fehlermeldung_SMS], [Nachricht_Wareneingang_eMail], [Nachricht_Wareneingang_SMS], [VorTextNr], [SchlussTextNr], [ZahlBedingNr], [FirmenKunde], [Rechnungskopien], [AbobenachrichtigungspreisKz], [Auto_RechnungsErstellung], [VerkehrsNr], [VerlagsStammNr], [Verlagsauslieferung], [Unsere Kundennummer], [Kontaktperson], [BAG], [VersandArt], [Bestell_Verlagsauslieferung], [Franko ab], [Könemann], [Remissionstage], [Kundendatenblatt_Gedruckt], [Homepage], [Vormerken], [VNAusAdresse], [Bonität], [Jahresguthaben], [AktuellesGuthaben], [Organschaft], [Letzte_Änderung], [VVAAuslieferung], [BestGruppieren], [MitgliedIn], [Mitgliedsnummer], [Anrufen], [AutoBestellung], [AutoBestellung_Zeit], [FormVorlage01], [FormVorlage02], [KundenKartenNr], [ProPositionNeueRg], [LS_OhneBeschreibung], [KeinAbholschein], [IBAN], [BIC], [BücherGilde], [MinBestellwert], [MinBestellAnzahl], [MinBestellwertAktion], [MinBestellAnzahlAktion], [Kunde_deaktiv], [LS_MWSTSatz_Voll], [LS_MWSTSatz_halb], [MaxPosBestellMenge], [MaxPosBestellMengeAktion], [AutoBestellung_ZeitSA], [AuslieferungID], [ModusMinBestWert], [Name3], [Mahnen], [Gegenkonto], [Website], [VerkehrsNrLieferant], [SEPAMandatsreferenz], [AT_SteuerregistrierNr], [AboOhneRabatt], [MinBestellgewicht], [MinBestellgewichtAktion], [RgVierNachkommaStellen], [StaffelRabatt_Aktiv], [Lief_Kalkulationsfaktor], [AnzahlRückgaben], [SummeRückgaben], [Bestellung_AN], [Remission_AN], [Reklamation_AN], [ZusammenSchlussID], [TypID], [BelegArt], [Abbestellung_AN], [DSGVO_Vom], [LieferscheinKopien], [FakturaTyp], [BeiRechnungImmerPdfErstellen], [VKPreisgruppe], [VKPreisgruppenTyp], [GLN], [Meldung], [ExterneBemerkung], [BonAusgabe])
    SELECT @AdrNummerNeu, GETDATE(), [Gruppe], [SuchName], [Anrede], [Anrede_Titel], [Name1], [Name2], [Strasse], [Land], [PLZ], [Ort], [Telefon], [Fax], [eMail], [Handy], [UserDefTelefonBezeichnung], [UserDefTelefon], [Briefanrede], [zuHänden], [Bemerkung], [Markiert], [BankName], [BLZ], [BankKontoNummer], [KontoInhaber], [Bankeinzung], [Bearbeiter], [Rabatt], [Zahlungsfrist], [Skontofrist], [Skonto], [PreisGruppe], [FibuKontonummer], [VersandBedingung], [Rabatt_Limit], [Kreditlimit], [UmsatzSteuerID], [SozialversicherungsNr], [Geburtstag], [Nachricht_Bestelleingang_eMail], [Nachricht_Bestelleingang_SMS], [Nachricht_Fehlermeldung_eMail], [Nachricht_Fehlermeldung_SMS], [Nachricht_Wareneingang_eMail], [Nachricht_Wareneingang_SMS], [VorTextNr], [SchlussTextNr], [ZahlBedingNr], [FirmenKunde], [Rechnungskopien], [AbobenachrichtigungspreisKz], [Auto_RechnungsErstellung], [VerkehrsNr], [VerlagsStammNr], [Verlagsauslieferung], [Unsere Kundennummer], [Kontaktperson], [BAG], [VersandArt], [Bestell_Verlagsauslieferung], [Franko ab], [Könemann], [Remissionstage], [Kundendatenblatt_Gedruckt], [Homepage], [Vormerken], [VNAusAdresse], [Bonität], [Jahresguthaben], [AktuellesGuthaben], [Organschaft], [Letzte_Änderung], [VVAAuslieferung], [BestGruppieren], [MitgliedIn], [Mitgliedsnummer], [Anrufen], [AutoBestellung], [AutoBestellung_Zeit], [FormVorlage01], [FormVorlage02], [KundenKartenNr], [ProPositionNeueRg], [LS_OhneBeschreibung], [KeinAbholschein], [IBAN], [BIC], [BücherGilde], [MinBestellwert], [MinBestellAnzahl], [MinBestellwertAktion], [MinBestellAnzahlAktion], [Kunde_deaktiv], [LS_MWSTSatz_Voll], [LS_MWSTSatz_halb], [MaxPosBestellMenge], [MaxPosBestellMengeAktion], [AutoBestellung_ZeitSA], [AuslieferungID], [ModusMinBestWert], [Name3], [Mahnen], [Gegenkonto], [Website], [VerkehrsNrLieferant], [SEPAMandatsreferenz], [AT_SteuerregistrierNr], [AboOhneRabatt], [MinBestellgewicht], [MinBestellgewichtAktion], [RgVierNachkommaStellen], [StaffelRabatt_Aktiv], [Lief_Kalkulationsfaktor], [AnzahlRückgaben], [SummeRückgaben], [Bestellung_AN], [Remission_AN], [Reklamation_AN], [ZusammenSchlussID], [TypID], [BelegArt], [Abbestellung_AN], [DSGVO_Vom], [LieferscheinKopien], [FakturaTyp], [BeiRechnungImmerPdfErstellen], [VKPreisgruppe], [VKPreisgruppenTyp], [GLN], [Meldung], [ExterneBemerkung], [BonAusgabe]
    FROM Adressen WHERE Gruppe = @AdrToCopy_Gruppe AND Nummer = @AdrToCopy_Nummer
    IF @CopyKontakte = 1
        INSERT INTO Telefon (AdrNummer, Bezeichnung, Telefon, AdrGruppe, ZeilenNr, Typ)
        SELECT @AdrNummerNeu, Bezeichnung, Telefon, AdrGruppe, ZeilenNr, Typ FROM Telefon WHERE AdrGruppe = @AdrToCopy_Gruppe AND AdrNummer = @AdrToCopy_Nummer
    IF @CopyNotizen = 1
        INSERT INTO AdressenLogbuch (AdrGruppe, AdrNummer, Datum, Bearbeiter, Erfasser, Bemerkung, Wiedervorlage, WiedervorlageDatum)
        SELECT AdrGruppe, @AdrNummerNeu, Datum, Bearbeiter, Erfasser, Bemerkung, Wiedervorlage, WiedervorlageDatum FROM AdressenLogbuch WHERE AdrGruppe = @AdrToCopy_Gruppe AND AdrNummer = @AdrToCopy_Nummer
    IF @CopySelektion = 1
        INSERT INTO AdressenUserdef (AdrGruppe, AdrNummer, Userdef1, Userdef2, Userdef3, Userdef4, Userdef5, Userdef6, Userdef7, Userdef8, Userdef9, Userdef10, Userdef11, Userdef12)
        SELECT AdrGruppe, @AdrNummerNeu, Userdef1, Userdef2, Userdef3, Userdef4, Userdef5, Userdef6, Userdef7, Userdef8, Userdef9, Userdef10, Userdef11, Userdef12 FROM AdressenUserdef WHERE AdrGruppe = @AdrToCopy_Gruppe AND AdrNummer = @AdrToCopy_Nummer
    IF @CopyInteressen = 1
        INSERT INTO [AdressenInteressen Neu] (AdrGruppe, AdrNr, InteressenID, AdrInterBezID)
        SELECT AdrGruppe, @AdrNummerNeu, InteressenID, AdrInterBezID FROM [AdressenInteressen Neu] WHERE AdrGruppe = @AdrToCopy_Gruppe AND AdrNr = @AdrToCopy_Nummer
    IF @CopyHyperlinks = 1
        INSERT INTO AdressenHyperlinks (AdrGruppe, AdrNummer, Hyperlink, Bezeichnung)
        SELECT AdrGruppe, @AdrNummerNeu, Hyperlink, Bezeichnung FROM AdressenHyperlinks WHERE AdrGruppe = @AdrToCopy_Gruppe AND AdrNummer = @AdrToCopy_Nummer
END
GO
-- Debitoren_LoadAdressenStatistik (AdrConnect.LoadAdressenStatistik, before the statistics of a
-- customer are shown or printed): the LiBraS schema keeps no debtor figures to load ahead, so the
-- statistics are read as they stand.
CREATE PROCEDURE [dbo].[Debitoren_LoadAdressenStatistik] @KdNr int
AS
BEGIN
    SET NOCOUNT ON
END
GO
GO
-- Statistik_TagesUmsätze (Get_TagesUmsätze_Tag/_Woche/_Monat/_Jahr, Storeds.Get_TagesDaten ... in 026, window 080):
-- the turnover of each day (@Periode 'T'), week (Monday to Sunday, 'W'), month ('M') or year ('J') from @VonDatum
-- to @BisDatum against the same period a year before (weeks: 52 weeks before, so weekdays match). @UmsatzArt is
-- Storeds.eUmsatzArt with a leading zero: tens 1 the till (KassenVorgänge, VorgangsArt 1, receipt neither parked nor
-- cancelled; line total Gesamt, VAT code MWSt 1 full / 2 reduced / else none), 2 the booked invoices (KleinteilKopf
-- Art 1/3/6, not cancelled; Stueck * VK1, VAT code of the article), 99 both; units 1 all lines, 2 stock sales, 3
-- special orders (till lines with a customer order number; invoice lines carry none), 4 subscriptions (neither
-- table marks them, so none). With @BisAktTag the last week or month ends at @BisDatum, and so does its comparison.
CREATE PROCEDURE [dbo].[Statistik_TagesUmsätze] @Periode NVARCHAR(1), @VonDatum DATETIME, @BisDatum DATETIME,
    @UmsatzArt NVARCHAR(10), @BisAktTag BIT = 0
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @Art INT = CAST(@UmsatzArt AS INT)
    DECLARE @Kanal INT = @Art / 10
    DECLARE @Teil INT = @Art % 10
    DECLARE @Von DATETIME = DATEADD(day, DATEDIFF(day, 0, @VonDatum), 0)
    DECLARE @Bis DATETIME = DATEADD(day, DATEDIFF(day, 0, @BisDatum), 0)
    IF @Periode = 'W' SET @Von = DATEADD(day, 1 - DATEPART(dw, @Von), @Von)
    IF @Periode = 'M' SET @Von = DATEADD(day, 1 - DAY(@Von), @Von)
    IF @Periode = 'J' SET @Von = DATEADD(day, 1 - DATEPART(dy, @Von), @Von)
    CREATE TABLE #Perioden (ID INT, VonDatum DATETIME, BisDatum DATETIME, VonDatum_VorJahr DATETIME, BisDatum_VorJahr DATETIME)
    DECLARE @ID INT = 1
    DECLARE @Ende DATETIME
    DECLARE @VJ DATETIME
    WHILE @Von <= @Bis
    BEGIN
        SET @Ende = CASE @Periode WHEN 'W' THEN DATEADD(day, 6, @Von) WHEN 'M' THEN DATEADD(day, -1, DATEADD(month, 1, @Von))
            WHEN 'J' THEN DATEADD(day, -1, DATEADD(year, 1, @Von)) ELSE @Von END
        IF @BisAktTag = 1 AND @Ende > @Bis SET @Ende = @Bis
        SET @VJ = CASE WHEN @Periode = 'W' THEN DATEADD(day, -364, @Von) ELSE DATEADD(year, -1, @Von) END
        INSERT INTO #Perioden (ID, VonDatum, BisDatum, VonDatum_VorJahr, BisDatum_VorJahr)
        VALUES (@ID, @Von, @Ende, @VJ, DATEADD(day, DATEDIFF(day, @Von, @Ende), @VJ))
        SET @ID = @ID + 1
        SET @Von = DATEADD(day, 1, CASE @Periode WHEN 'W' THEN DATEADD(day, 6, @Von) WHEN 'M' THEN DATEADD(day, -1, DATEADD(month, 1, @Von))
            WHEN 'J' THEN DATEADD(day, -1, DATEADD(year, 1, @Von)) ELSE @Von END)
    END
    SELECT x.*, x.Stueck - x.Stueck_VorJahr AS Diff_Stueck, x.Umsatz_Null - x.Umsatz_Null_VorJahr AS Diff_Umsatz_Null,
        x.Umsatz_Halb - x.Umsatz_Halb_VorJahr AS Diff_Umsatz_Halb, x.Umsatz_Voll - x.Umsatz_Voll_VorJahr AS Diff_Umsatz_Voll,
        x.Umsatz_Gesamt - x.Umsatz_Gesamt_VorJahr AS Diff_Umsatz_Gesamt,
        (x.Stueck - x.Stueck_VorJahr) * 100 / NULLIF(x.Stueck_VorJahr, 0) AS Diff_Stueck_Prozent,
        (x.Umsatz_Null - x.Umsatz_Null_VorJahr) * 100 / NULLIF(x.Umsatz_Null_VorJahr, 0) AS Diff_Umsatz_Null_Prozent,
        (x.Umsatz_Halb - x.Umsatz_Halb_VorJahr) * 100 / NULLIF(x.Umsatz_Halb_VorJahr, 0) AS Diff_Umsatz_Halb_Prozent,
        (x.Umsatz_Voll - x.Umsatz_Voll_VorJahr) * 100 / NULLIF(x.Umsatz_Voll_VorJahr, 0) AS Diff_Umsatz_Voll_Prozent,
        (x.Umsatz_Gesamt - x.Umsatz_Gesamt_VorJahr) * 100 / NULLIF(x.Umsatz_Gesamt_VorJahr, 0) AS Diff_Umsatz_Gesamt_Prozent
    FROM (SELECT p.ID, @UmsatzArt AS UmsatzArt, p.VonDatum AS Datum, DATEPART(dw, p.VonDatum) AS WochenTag, MONTH(p.VonDatum) AS Monat,
            YEAR(p.VonDatum) AS Jahr, p.VonDatum, p.BisDatum, p.VonDatum_VorJahr AS Datum_VorJahr, DATEPART(dw, p.VonDatum_VorJahr) AS WochenTag_VorJahr,
            MONTH(p.VonDatum_VorJahr) AS Monat_VorJahr, YEAR(p.VonDatum_VorJahr) AS Jahr_VorJahr, p.VonDatum_VorJahr, p.BisDatum_VorJahr,
            ISNULL(SUM(CASE WHEN u.VorJahr = 0 THEN u.Stueck END), 0) AS Stueck,
            ISNULL(SUM(CASE WHEN u.VorJahr = 0 THEN u.Betrag END), 0) AS Umsatz_Gesamt,
            ISNULL(SUM(CASE WHEN u.VorJahr = 0 AND u.MWSt NOT IN ('1', '2') THEN u.Betrag END), 0) AS Umsatz_Null,
            ISNULL(SUM(CASE WHEN u.VorJahr = 0 AND u.MWSt = '2' THEN u.Betrag END), 0) AS Umsatz_Halb,
            ISNULL(SUM(CASE WHEN u.VorJahr = 0 AND u.MWSt = '1' THEN u.Betrag END), 0) AS Umsatz_Voll,
            ISNULL(SUM(CASE WHEN u.VorJahr = 1 THEN u.Stueck END), 0) AS Stueck_VorJahr,
            ISNULL(SUM(CASE WHEN u.VorJahr = 1 THEN u.Betrag END), 0) AS Umsatz_Gesamt_VorJahr,
            ISNULL(SUM(CASE WHEN u.VorJahr = 1 AND u.MWSt NOT IN ('1', '2') THEN u.Betrag END), 0) AS Umsatz_Null_VorJahr,
            ISNULL(SUM(CASE WHEN u.VorJahr = 1 AND u.MWSt = '2' THEN u.Betrag END), 0) AS Umsatz_Halb_VorJahr,
            ISNULL(SUM(CASE WHEN u.VorJahr = 1 AND u.MWSt = '1' THEN u.Betrag END), 0) AS Umsatz_Voll_VorJahr
        FROM #Perioden p
        LEFT JOIN (SELECT q.ID, CASE WHEN s.Datum >= q.VonDatum THEN 0 ELSE 1 END AS VorJahr, s.Stueck, s.Betrag, s.MWSt
              FROM #Perioden q
              JOIN (SELECT b.Datum, ISNULL(v.Menge, 0) AS Stueck, ISNULL(v.Gesamt, 0) AS Betrag, ISNULL(v.MWSt, '0') AS MWSt
                    FROM KassenVorgänge v JOIN KassenBelege b ON b.KassenNr = v.KassenNr AND b.BelegNr = v.BelegNr
                    WHERE @Kanal IN (1, 9) AND v.VorgangsArt = 1 AND ISNULL(b.Geparkt, 0) = 0 AND ISNULL(b.Storno, 0) = 0
                      AND (@Teil IN (1, 9) OR (@Teil = 2 AND ISNULL(v.ReservierungsNummer, '') = '') OR (@Teil = 3 AND ISNULL(v.ReservierungsNummer, '') <> ''))
                    UNION ALL
                    SELECT k.RechungsDatum, ISNULL(e.Stueck, 0), ISNULL(e.Stueck, 0) * ISNULL(e.VK1, 0), ISNULL(a.MWST, '0')
                    FROM Kleinteilelemente e JOIN KleinteilKopf k ON k.Nummer = e.KopfNummer LEFT JOIN Artikel a ON a.Artikelident = e.Artikelnummer
                    WHERE @Kanal IN (2, 9) AND @Teil IN (1, 2, 9) AND k.Inaktiv <> 0 AND k.Art IN (1, 3, 6)
                      AND k.Nummer NOT IN (SELECT Nummer FROM KleinteilKopf_Storno)) s
                ON (s.Datum >= q.VonDatum AND s.Datum < DATEADD(day, 1, q.BisDatum))
                OR (s.Datum >= q.VonDatum_VorJahr AND s.Datum < DATEADD(day, 1, q.BisDatum_VorJahr))) u ON u.ID = p.ID
        GROUP BY p.ID, p.VonDatum, p.BisDatum, p.VonDatum_VorJahr, p.BisDatum_VorJahr) x
    ORDER BY x.ID
    DROP TABLE #Perioden
END
GO
CREATE PROCEDURE [dbo].[Get_TagesUmsätze_Tag] @VonDatum DATETIME, @BisDatum DATETIME, @UmsatzArt NVARCHAR(10)
AS
BEGIN
    SET NOCOUNT ON
    EXEC [Statistik_TagesUmsätze] 'T', @VonDatum, @BisDatum, @UmsatzArt, 0
END
GO
CREATE PROCEDURE [dbo].[Get_TagesUmsätze_Woche] @VonDatum DATETIME, @BisDatum DATETIME, @UmsatzArt NVARCHAR(10), @BisAktTag BIT = 0
AS
BEGIN
    SET NOCOUNT ON
    EXEC [Statistik_TagesUmsätze] 'W', @VonDatum, @BisDatum, @UmsatzArt, @BisAktTag
END
GO
CREATE PROCEDURE [dbo].[Get_TagesUmsätze_Monat] @VonDatum DATETIME, @BisDatum DATETIME, @UmsatzArt NVARCHAR(10), @BisAktTag BIT = 0
AS
BEGIN
    SET NOCOUNT ON
    EXEC [Statistik_TagesUmsätze] 'M', @VonDatum, @BisDatum, @UmsatzArt, @BisAktTag
END
GO
CREATE PROCEDURE [dbo].[Get_TagesUmsätze_Jahr] @VonDatum DATETIME, @BisDatum DATETIME, @UmsatzArt NVARCHAR(10)
AS
BEGIN
    SET NOCOUNT ON
    EXEC [Statistik_TagesUmsätze] 'J', @VonDatum, @BisDatum, @UmsatzArt, 0
END
GO
GO
-- Umsätze_Ermitteln_WarenGrp (Storeds.Get_WarenGruppen_Verkauf in 026): the sales per goods group from @VonDatum to
-- @BisDatum (whole days) of the articles inside the group, group-index, publisher and ISBN ranges ('*' = open), of one
-- customer (@VonKunde above 0) or all: till lines (as in Statistik_TagesUmsätze), booked invoices and, with
-- @MitLieferscheinUmsatz, delivery notes (KleinteilKopf Art 2, by Erfassungsdatum), each channel when its flag is set.
-- Sorting, summing and the invoice-kind option are taken and not used: one row per group, ordered by group.
CREATE PROCEDURE [dbo].[Umsätze_Ermitteln_WarenGrp] @VonDatum DATETIME, @BisDatum DATETIME,
    @VonWarenGruppenIndex NVARCHAR(50) = '*', @BisWarenGruppenIndex NVARCHAR(50) = '*', @VonWarenGruppe NVARCHAR(50) = '*',
    @BisWarenGruppe NVARCHAR(50) = '*', @VonVerlag NVARCHAR(255) = '*', @BisVerlag NVARCHAR(255) = '*', @VonISBN NVARCHAR(50) = '*',
    @BisISBN NVARCHAR(50) = '*', @VonKunde INT = -1, @Sortierung NVARCHAR(255) = '*', @WerteAufsummieren BIT = 1,
    @NurGesamtUmsatzBerechnen BIT = 1, @OptionaleRechnungsArt INT = -1, @MitKassenUmsatz BIT = 1, @MitRechnungsUmsatz BIT = 1,
    @MitLieferscheinUmsatz BIT = 0
AS
BEGIN
    SET NOCOUNT ON
    SELECT a.Warengruppe, w.Bezeichnung, SUM(s.Stueck) AS Stueck, SUM(CASE WHEN s.MWSt NOT IN ('1', '2') THEN s.Betrag ELSE 0 END) AS Umsatz_Null,
        SUM(CASE WHEN s.MWSt = '2' THEN s.Betrag ELSE 0 END) AS Umsatz_Halb, SUM(CASE WHEN s.MWSt = '1' THEN s.Betrag ELSE 0 END) AS Umsatz_Voll,
        SUM(s.Betrag) AS Umsatz
    FROM (SELECT v.ArtikelIdent, ISNULL(v.Menge, 0) AS Stueck, ISNULL(v.Gesamt, 0) AS Betrag, ISNULL(v.MWSt, '0') AS MWSt
          FROM KassenVorgänge v JOIN KassenBelege b ON b.KassenNr = v.KassenNr AND b.BelegNr = v.BelegNr
          WHERE @MitKassenUmsatz = 1 AND v.VorgangsArt = 1 AND ISNULL(b.Geparkt, 0) = 0 AND ISNULL(b.Storno, 0) = 0
            AND b.Datum >= @VonDatum AND b.Datum < DATEADD(day, 1, @BisDatum) AND (@VonKunde <= 0 OR b.AdrNummer = @VonKunde)
          UNION ALL
          SELECT e.Artikelnummer, ISNULL(e.Stueck, 0), ISNULL(e.Stueck, 0) * ISNULL(e.VK1, 0), ISNULL(x.MWST, '0')
          FROM Kleinteilelemente e JOIN KleinteilKopf k ON k.Nummer = e.KopfNummer LEFT JOIN Artikel x ON x.Artikelident = e.Artikelnummer
          WHERE k.Nummer NOT IN (SELECT Nummer FROM KleinteilKopf_Storno) AND (@VonKunde <= 0 OR k.KundenNummer = @VonKunde)
            AND ((@MitRechnungsUmsatz = 1 AND k.Inaktiv <> 0 AND k.Art IN (1, 3, 6) AND k.RechungsDatum >= @VonDatum AND k.RechungsDatum < DATEADD(day, 1, @BisDatum))
              OR (@MitLieferscheinUmsatz = 1 AND k.Art = 2 AND k.Erfassungsdatum >= @VonDatum AND k.Erfassungsdatum < DATEADD(day, 1, @BisDatum)))) s
    JOIN Artikel a ON a.Artikelident = s.ArtikelIdent
    LEFT JOIN Warengruppen w ON w.Warengruppe = a.Warengruppe
    WHERE (@VonWarenGruppe = '*' OR a.Warengruppe >= @VonWarenGruppe) AND (@BisWarenGruppe = '*' OR a.Warengruppe <= @BisWarenGruppe)
      AND (@VonWarenGruppenIndex = '*' OR a.WarGrIndex >= @VonWarenGruppenIndex) AND (@BisWarenGruppenIndex = '*' OR a.WarGrIndex <= @BisWarenGruppenIndex)
      AND (@VonVerlag = '*' OR a.Verlag >= @VonVerlag) AND (@BisVerlag = '*' OR a.Verlag <= @BisVerlag)
      AND (@VonISBN = '*' OR a.ISBN >= @VonISBN) AND (@BisISBN = '*' OR a.ISBN <= @BisISBN)
    GROUP BY a.Warengruppe, w.Bezeichnung
    ORDER BY a.Warengruppe
END
GO
-- Einkauf_Ermitteln_Lieferant_DurchEK / Einkauf_Ermitteln_WarenGrp_DurchEK (Storeds.Get_Lieferanten_Einkauf /
-- Get_WarenGruppen_Einkauf in 026): the purchases per supplier (name from its address, group 3) or per goods group:
-- the order lines delivered from @VonDatum to @BisDatum (whole days; Artikel_LieferantBestellungen_Details by
-- ErledigtDatum, Menge * Einzelpreis less Rabatt %) of the articles inside the ranges ('*' = open), of one supplier
-- (@VonLieferant above 0) or all; EKMenge, Einkauf and the average price DurchEK. The chief-desk options of the
-- group query (@ProgID, @AuswertungNr, @StatistikID, @FeldNrInChefDetail, @Sortierung) are taken and not used:
-- the result is always the select.
CREATE PROCEDURE [dbo].[Einkauf_Ermitteln_Lieferant_DurchEK] @VonDatum DATETIME, @BisDatum DATETIME,
    @VonWarenGruppenIndex NVARCHAR(50) = '*', @BisWarenGruppenIndex NVARCHAR(50) = '*', @VonWarenGruppe NVARCHAR(50) = '*',
    @BisWarenGruppe NVARCHAR(50) = '*', @VonVerlag NVARCHAR(255) = '*', @BisVerlag NVARCHAR(255) = '*', @VonISBN NVARCHAR(50) = '*',
    @BisISBN NVARCHAR(50) = '*', @VonLieferant INT = -1
AS
BEGIN
    SET NOCOUNT ON
    SELECT x.*, x.Einkauf / NULLIF(x.EKMenge, 0) AS DurchEK
    FROM (SELECT k.LieferantNr AS LieferantNummer, MAX(ISNULL(l.SuchName, l.Name1)) AS LieferantName, SUM(ISNULL(d.Menge, 0)) AS EKMenge,
            SUM(ISNULL(d.Menge, 0) * ISNULL(d.Einzelpreis, 0) * (100 - ISNULL(d.Rabatt, 0)) / 100) AS Einkauf
        FROM Artikel_LieferantBestellungen_Details d
        JOIN Artikel_LieferantBestellungen k ON k.VorgangNr = d.VorgangNr
        JOIN Artikel a ON a.Artikelident = d.Artikelident
        LEFT JOIN Adressen l ON l.Gruppe = 3 AND l.Nummer = k.LieferantNr
        WHERE d.ErledigtDatum >= @VonDatum AND d.ErledigtDatum < DATEADD(day, 1, @BisDatum) AND (@VonLieferant <= 0 OR k.LieferantNr = @VonLieferant)
          AND (@VonWarenGruppe = '*' OR a.Warengruppe >= @VonWarenGruppe) AND (@BisWarenGruppe = '*' OR a.Warengruppe <= @BisWarenGruppe)
          AND (@VonWarenGruppenIndex = '*' OR a.WarGrIndex >= @VonWarenGruppenIndex) AND (@BisWarenGruppenIndex = '*' OR a.WarGrIndex <= @BisWarenGruppenIndex)
          AND (@VonVerlag = '*' OR a.Verlag >= @VonVerlag) AND (@BisVerlag = '*' OR a.Verlag <= @BisVerlag)
          AND (@VonISBN = '*' OR a.ISBN >= @VonISBN) AND (@BisISBN = '*' OR a.ISBN <= @BisISBN)
        GROUP BY k.LieferantNr) x
    ORDER BY x.LieferantNummer
END
GO
CREATE PROCEDURE [dbo].[Einkauf_Ermitteln_WarenGrp_DurchEK] @ProgID NVARCHAR(255) = '', @AuswertungNr INT = 0, @StatistikID INT = 0,
    @VonDatum DATETIME, @BisDatum DATETIME,
    @VonWarenGruppenIndex NVARCHAR(50) = '*', @BisWarenGruppenIndex NVARCHAR(50) = '*', @VonWarenGruppe NVARCHAR(50) = '*',
    @BisWarenGruppe NVARCHAR(50) = '*', @VonVerlag NVARCHAR(255) = '*', @BisVerlag NVARCHAR(255) = '*', @VonISBN NVARCHAR(50) = '*',
    @BisISBN NVARCHAR(50) = '*', @VonLieferant INT = -1, @Sortierung NVARCHAR(255) = '*', @ErgebnisAlsSelect BIT = 1, @FeldNrInChefDetail INT = 0
AS
BEGIN
    SET NOCOUNT ON
    SELECT x.*, x.Einkauf / NULLIF(x.EKMenge, 0) AS DurchEK
    FROM (SELECT a.Warengruppe, MAX(w.Bezeichnung) AS Bezeichnung, SUM(ISNULL(d.Menge, 0)) AS EKMenge,
            SUM(ISNULL(d.Menge, 0) * ISNULL(d.Einzelpreis, 0) * (100 - ISNULL(d.Rabatt, 0)) / 100) AS Einkauf
        FROM Artikel_LieferantBestellungen_Details d
        JOIN Artikel_LieferantBestellungen k ON k.VorgangNr = d.VorgangNr
        JOIN Artikel a ON a.Artikelident = d.Artikelident
        LEFT JOIN Warengruppen w ON w.Warengruppe = a.Warengruppe
        WHERE d.ErledigtDatum >= @VonDatum AND d.ErledigtDatum < DATEADD(day, 1, @BisDatum) AND (@VonLieferant <= 0 OR k.LieferantNr = @VonLieferant)
          AND (@VonWarenGruppe = '*' OR a.Warengruppe >= @VonWarenGruppe) AND (@BisWarenGruppe = '*' OR a.Warengruppe <= @BisWarenGruppe)
          AND (@VonWarenGruppenIndex = '*' OR a.WarGrIndex >= @VonWarenGruppenIndex) AND (@BisWarenGruppenIndex = '*' OR a.WarGrIndex <= @BisWarenGruppenIndex)
          AND (@VonVerlag = '*' OR a.Verlag >= @VonVerlag) AND (@BisVerlag = '*' OR a.Verlag <= @BisVerlag)
          AND (@VonISBN = '*' OR a.ISBN >= @VonISBN) AND (@BisISBN = '*' OR a.ISBN <= @BisISBN)
        GROUP BY a.Warengruppe) x
    ORDER BY x.Warengruppe
END
GO
GO
-- Kasse_BelegeBeiStartPlausiCheck (AbschlussDaten.BelegOhneAbschlussAufPlausiChecken in 018, at the till's start in
-- 021): the receipts of register @KassenNr not yet in a closing (neither parked nor cancelled, no closing receipt)
-- whose lines (KassenVorgänge.Gesamt) and payments (Kassenzahlungen.ZahlungsBetrag) differ by more than a cent, as a
-- sale broken off leaves them. @OUT_BelegNr is the first such receipt, @OUT_Ergebnis tells of it (with
-- @NurEinenFehlerSuchen = 0 of each, up to 500 characters); both stay empty (0) when all receipts agree.
CREATE PROCEDURE [dbo].[Kasse_BelegeBeiStartPlausiCheck] @KassenNr INT, @NurEinenFehlerSuchen BIT = 1,
    @OUT_Ergebnis NVARCHAR(500) = '' OUTPUT, @OUT_BelegNr INT = 0 OUTPUT
AS
BEGIN
    SET NOCOUNT ON
    SET @OUT_Ergebnis = ''
    SET @OUT_BelegNr = 0
    CREATE TABLE #Fehler (BelegNr INT, Positionen FLOAT, Zahlungen FLOAT)
    INSERT INTO #Fehler (BelegNr, Positionen, Zahlungen)
    SELECT x.BelegNr, x.Positionen, x.Zahlungen
    FROM (SELECT b.BelegNr, ISNULL((SELECT SUM(v.Gesamt) FROM KassenVorgänge v WHERE v.KassenNr = b.KassenNr AND v.BelegNr = b.BelegNr), 0) AS Positionen,
            ISNULL((SELECT SUM(z.ZahlungsBetrag) FROM Kassenzahlungen z WHERE z.KassenNr = b.KassenNr AND z.BelegNr = b.BelegNr), 0) AS Zahlungen
        FROM KassenBelege b
        WHERE b.KassenNr = @KassenNr AND ISNULL(b.Geparkt, 0) = 0 AND ISNULL(b.Storno, 0) = 0 AND ISNULL(b.AbschlussGebucht, 0) = 0
          AND ISNULL(b.Beleg_VorgangsArt, '') <> '99') x
    WHERE ABS(x.Positionen - x.Zahlungen) > 0.01
    DECLARE @Nr INT = (SELECT MIN(BelegNr) FROM #Fehler)
    SET @OUT_BelegNr = ISNULL(@Nr, 0)
    WHILE @Nr IS NOT NULL
    BEGIN
        SET @OUT_Ergebnis = LEFT(@OUT_Ergebnis + (SELECT 'Kasse ' + CAST(@KassenNr AS NVARCHAR(10)) + ', Beleg ' + CAST(BelegNr AS NVARCHAR(10))
            + ': Positionen ' + CAST(ROUND(Positionen, 2) AS NVARCHAR(20)) + ' €, Zahlungen ' + CAST(ROUND(Zahlungen, 2) AS NVARCHAR(20)) + ' €' + CHAR(13) + CHAR(10)
            FROM #Fehler WHERE BelegNr = @Nr), 500)
        SET @Nr = CASE WHEN @NurEinenFehlerSuchen = 1 THEN NULL ELSE (SELECT MIN(BelegNr) FROM #Fehler WHERE BelegNr > @Nr) END
    END
    DROP TABLE #Fehler
END
GO
-- Kasse_BelegePlausiCheck (AbschlussDaten.KasseAufPlausiPrüfen in 018, before a closing in 021): the receipts of
-- register @KassenNr after @VonDatum up to @BisDatum: the sums of their lines and payments, the last receipt number
-- and the one a gapless run from the first would end at, and the number of receipts in the receipt, line and payment
-- tables (the sums and counts without parked or cancelled receipts).
CREATE PROCEDURE [dbo].[Kasse_BelegePlausiCheck] @KassenNr INT, @VonDatum DATETIME, @BisDatum DATETIME
AS
BEGIN
    SET NOCOUNT ON
    SELECT ISNULL((SELECT SUM(v.Gesamt) FROM KassenVorgänge v JOIN KassenBelege b ON b.KassenNr = v.KassenNr AND b.BelegNr = v.BelegNr
            WHERE b.KassenNr = @KassenNr AND b.Datum > @VonDatum AND b.Datum <= @BisDatum AND ISNULL(b.Geparkt, 0) = 0 AND ISNULL(b.Storno, 0) = 0), 0) AS SummeVKPositionen,
        ISNULL((SELECT SUM(z.ZahlungsBetrag) FROM Kassenzahlungen z JOIN KassenBelege b ON b.KassenNr = z.KassenNr AND b.BelegNr = z.BelegNr
            WHERE b.KassenNr = @KassenNr AND b.Datum > @VonDatum AND b.Datum <= @BisDatum AND ISNULL(b.Geparkt, 0) = 0 AND ISNULL(b.Storno, 0) = 0), 0) AS SummeZahlungen,
        (SELECT MAX(BelegNr) FROM KassenBelege WHERE KassenNr = @KassenNr AND Datum > @VonDatum AND Datum <= @BisDatum) AS EndBelegNr,
        (SELECT MIN(BelegNr) + COUNT(*) - 1 FROM KassenBelege WHERE KassenNr = @KassenNr AND Datum > @VonDatum AND Datum <= @BisDatum) AS ErrechneteEndBelegNr,
        (SELECT COUNT(*) FROM KassenBelege b WHERE b.KassenNr = @KassenNr AND b.Datum > @VonDatum AND b.Datum <= @BisDatum
            AND ISNULL(b.Geparkt, 0) = 0 AND ISNULL(b.Storno, 0) = 0) AS AnzahlInBelegTabelle_OS,
        (SELECT COUNT(*) FROM KassenBelege b WHERE b.KassenNr = @KassenNr AND b.Datum > @VonDatum AND b.Datum <= @BisDatum
            AND ISNULL(b.Geparkt, 0) = 0 AND ISNULL(b.Storno, 0) = 0
            AND EXISTS (SELECT 1 FROM KassenVorgänge v WHERE v.KassenNr = b.KassenNr AND v.BelegNr = b.BelegNr)) AS AnzahlInVorgaengeTabelle_OS,
        (SELECT COUNT(*) FROM Kassenzahlungen z JOIN KassenBelege b ON b.KassenNr = z.KassenNr AND b.BelegNr = z.BelegNr
            WHERE b.KassenNr = @KassenNr AND b.Datum > @VonDatum AND b.Datum <= @BisDatum AND ISNULL(b.Geparkt, 0) = 0 AND ISNULL(b.Storno, 0) = 0) AS AnzahlInZahlungenTabelle_OS
END
GO
-- KassenAbschlussDaten: the special receipts of a register's closing (second page of the closing print,
-- clsKassenAbschlussSonderDruck in 030 reads them by KassenNr), filled by Kasse_Daten_BelegSeiteZwei_Erzeugen.
IF OBJECT_ID(N'dbo.KassenAbschlussDaten') IS NULL
CREATE TABLE [dbo].[KassenAbschlussDaten] (
    [ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [KassenNr] INT NOT NULL, [BelegNr] INT NOT NULL, [LfdNummer] INT NULL,
    [Datum] DATETIME NULL, [KassiererNummer] INT NULL, [VorgangsArt] INT NULL, [ArtikelNummer] NVARCHAR(MAX) NULL,
    [Bezeichnung] NVARCHAR(MAX) NULL, [Menge] FLOAT NULL, [Betrag] FLOAT NULL, [MWSt] NVARCHAR(1) NULL, [Storniert] BIT NULL,
    [StornoBemerkung] NVARCHAR(MAX) NULL)
GO
-- Kasse_Daten_BelegSeiteZwei_Erzeugen (AbschlussDatenAufbereiten.KassenAbschlussDatenFuellenZweiteSeite in 018, before
-- the closing is printed): KassenAbschlussDaten of register @IN_KassenNr anew with the lines of its receipts from
-- @IN_VonDatum to @IN_BisDatum (of one cashier when @IN_KassiererNr is above 0; parked ones left out) that are no
-- plain article sale (invoice, delivery note, voucher, deposit, payout, payment in) or stand on a cancelled receipt.
-- The register's vouchers are in its own tables here (GutscheinOnline in 056), so @IN_IsOnlineGutschein changes nothing.
CREATE PROCEDURE [dbo].[Kasse_Daten_BelegSeiteZwei_Erzeugen] @IN_KassenNr INT, @IN_KassiererNr INT = -1, @IN_VonDatum DATETIME,
    @IN_BisDatum DATETIME, @IN_IsOnlineGutschein BIT = 0
AS
BEGIN
    SET NOCOUNT ON
    DELETE FROM KassenAbschlussDaten WHERE KassenNr = @IN_KassenNr
    INSERT INTO KassenAbschlussDaten (KassenNr, BelegNr, LfdNummer, Datum, KassiererNummer, VorgangsArt, ArtikelNummer, Bezeichnung, Menge, Betrag, MWSt, Storniert, StornoBemerkung)
    SELECT b.KassenNr, b.BelegNr, v.LfdNummer, b.Datum, b.KassiererNummer, v.VorgangsArt, v.ArtikelNummer, CAST(v.Bezeichnung AS NVARCHAR(MAX)),
        v.Menge, v.Gesamt, v.MWSt, ISNULL(b.Storno, 0), b.StornoBemerkung
    FROM KassenVorgänge v JOIN KassenBelege b ON b.KassenNr = v.KassenNr AND b.BelegNr = v.BelegNr
    WHERE b.KassenNr = @IN_KassenNr AND b.Datum >= @IN_VonDatum AND b.Datum <= @IN_BisDatum AND ISNULL(b.Geparkt, 0) = 0
      AND (ISNULL(@IN_KassiererNr, -1) <= 0 OR b.KassiererNummer = @IN_KassiererNr)
      AND (ISNULL(v.VorgangsArt, 0) <> 1 OR ISNULL(b.Storno, 0) = 1)
END
GO
-- Statistik_BesorgungsUmsätzeErmitteln (AbschlussDaten.Get_BesorgungsUmsatz in 018): the special-order turnover from
-- @VonDatum to @BisDatum of the registers @VonKasse to @BisKasse (till article lines with a customer order number,
-- receipts neither parked nor cancelled) in @KasseBesorgung; the invoice lines carry no order mark, so
-- @RechnungBesorgung is 0.
CREATE PROCEDURE [dbo].[Statistik_BesorgungsUmsätzeErmitteln] @VonDatum DATETIME, @BisDatum DATETIME, @VonKasse INT, @BisKasse INT,
    @KasseBesorgung FLOAT = 0 OUTPUT, @RechnungBesorgung FLOAT = 0 OUTPUT
AS
BEGIN
    SET NOCOUNT ON
    SET @KasseBesorgung = ISNULL((SELECT SUM(v.Gesamt) FROM KassenVorgänge v JOIN KassenBelege b ON b.KassenNr = v.KassenNr AND b.BelegNr = v.BelegNr
        WHERE b.KassenNr >= @VonKasse AND (b.KassenNr <= @BisKasse OR @BisKasse < @VonKasse) AND b.Datum >= @VonDatum AND b.Datum <= @BisDatum
          AND ISNULL(b.Geparkt, 0) = 0 AND ISNULL(b.Storno, 0) = 0 AND v.VorgangsArt = 1 AND ISNULL(v.ReservierungsNummer, '') <> ''), 0)
    SET @RechnungBesorgung = 0
END
GO
-- Kasse_KundenStunden (the customers-per-hour bars of the closing statistics and the financial report in 021): the
-- receipts (customers) of the registers @IN_KassenNr to @IN_Bis_KassenNr from @IN_VonDatum to @IN_BisDatum, neither
-- parked nor cancelled, counted by the hour of the day they were made in, 08 to 20 o'clock.
CREATE PROCEDURE [dbo].[Kasse_KundenStunden] @IN_KassenNr INT, @IN_Bis_KassenNr INT, @IN_VonDatum DATETIME, @IN_BisDatum DATETIME,
    @Uhr_08 INT = 0 OUTPUT, @Uhr_09 INT = 0 OUTPUT, @Uhr_10 INT = 0 OUTPUT, @Uhr_11 INT = 0 OUTPUT, @Uhr_12 INT = 0 OUTPUT,
    @Uhr_13 INT = 0 OUTPUT, @Uhr_14 INT = 0 OUTPUT, @Uhr_15 INT = 0 OUTPUT, @Uhr_16 INT = 0 OUTPUT, @Uhr_17 INT = 0 OUTPUT,
    @Uhr_18 INT = 0 OUTPUT, @Uhr_19 INT = 0 OUTPUT, @Uhr_20 INT = 0 OUTPUT
AS
BEGIN
    SET NOCOUNT ON
    CREATE TABLE #Stunden (Stunde INT, Anzahl INT)
    INSERT INTO #Stunden (Stunde, Anzahl)
    SELECT DATEPART(hour, b.Datum), COUNT(*) FROM KassenBelege b
    WHERE b.KassenNr >= @IN_KassenNr AND b.KassenNr <= @IN_Bis_KassenNr AND b.Datum >= @IN_VonDatum AND b.Datum <= @IN_BisDatum
      AND ISNULL(b.Geparkt, 0) = 0 AND ISNULL(b.Storno, 0) = 0
    GROUP BY DATEPART(hour, b.Datum)
    SET @Uhr_08 = ISNULL((SELECT Anzahl FROM #Stunden WHERE Stunde = 8), 0)
    SET @Uhr_09 = ISNULL((SELECT Anzahl FROM #Stunden WHERE Stunde = 9), 0)
    SET @Uhr_10 = ISNULL((SELECT Anzahl FROM #Stunden WHERE Stunde = 10), 0)
    SET @Uhr_11 = ISNULL((SELECT Anzahl FROM #Stunden WHERE Stunde = 11), 0)
    SET @Uhr_12 = ISNULL((SELECT Anzahl FROM #Stunden WHERE Stunde = 12), 0)
    SET @Uhr_13 = ISNULL((SELECT Anzahl FROM #Stunden WHERE Stunde = 13), 0)
    SET @Uhr_14 = ISNULL((SELECT Anzahl FROM #Stunden WHERE Stunde = 14), 0)
    SET @Uhr_15 = ISNULL((SELECT Anzahl FROM #Stunden WHERE Stunde = 15), 0)
    SET @Uhr_16 = ISNULL((SELECT Anzahl FROM #Stunden WHERE Stunde = 16), 0)
    SET @Uhr_17 = ISNULL((SELECT Anzahl FROM #Stunden WHERE Stunde = 17), 0)
    SET @Uhr_18 = ISNULL((SELECT Anzahl FROM #Stunden WHERE Stunde = 18), 0)
    SET @Uhr_19 = ISNULL((SELECT Anzahl FROM #Stunden WHERE Stunde = 19), 0)
    SET @Uhr_20 = ISNULL((SELECT Anzahl FROM #Stunden WHERE Stunde = 20), 0)
    DROP TABLE #Stunden
END
GO
GO
-- System_ProgLog: the program's log (Quatero.Basis.ProgLog), written by the LiBraS parts too (e.g. each GDPR
-- deletion in 020); as in database/Quatero.sql.
IF OBJECT_ID(N'dbo.System_ProgLog') IS NULL
CREATE TABLE System_ProgLog (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [Modul] nvarchar(25) NULL, [Beschreibung] nvarchar(1000) NULL,
    [Wichtigkeit] int NULL, [Datum] datetime NULL, [Benutzer] int NULL)
GO
-- Chef_desk_detail: rows of an evaluation per installation (ProgID); the GDPR check (AdrDSGVO in 020) lists the
-- customers found under ProgID 'DSGVO' (AuswertungNr 1 to delete, 2 to set inactive).
IF OBJECT_ID(N'dbo.Chef_desk_detail') IS NULL
CREATE TABLE [dbo].[Chef_desk_detail] (
    [ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [ProgID] NVARCHAR(255) NULL, [AuswertungNr] INT NULL,
    [Bezeichnung01] NVARCHAR(255) NULL, [Bezeichnung02] NVARCHAR(255) NULL, [Bezeichnung03] NVARCHAR(255) NULL, [Bezeichnung04] NVARCHAR(255) NULL,
    [Feld01] FLOAT NULL, [Feld02] FLOAT NULL, [Feld03] FLOAT NULL, [Feld04] FLOAT NULL, [Feld05] FLOAT NULL)
GO
-- The GDPR deletion of 020 (AdrDSGVO): the customer @Nummer of group @Gruppe, or with @Nummer 0 every customer
-- (group 1), that was created before @VonDatum and has had no till receipt, invoice or customer order since then.
-- ADRDatenInfo_Kumuliert tells in @Result what the customer's documents are (or, for all customers, how many are
-- due); ADR_DSGVO_DatenLoeschen deletes the due addresses that have no document at all, with their phone numbers,
-- notes, user fields, interests, links, e-mail addresses and sub-address links; ADR_DSGVO_InAktivSetzen sets the
-- due ones that keep older documents (which must stay) inactive. With @NurPruefen they only count, and list the
-- addresses in Chef_desk_detail (ProgID 'DSGVO').
CREATE PROCEDURE [dbo].[ADRDatenInfo_Kumuliert] @Nummer INT, @Gruppe INT, @VonDatum DATETIME, @Result VARCHAR(5000) = '' OUTPUT
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @G INT = CASE WHEN @Nummer = 0 THEN 1 ELSE @Gruppe END
    CREATE TABLE #V (Art INT, Nummer INT, Datum DATETIME)
    INSERT INTO #V (Art, Nummer, Datum) SELECT 1, AdrNummer, Datum FROM KassenBelege WHERE AdrGruppe = @G AND AdrNummer IS NOT NULL
    INSERT INTO #V (Art, Nummer, Datum) SELECT 2, KundenNummer, ISNULL(RechungsDatum, Erfassungsdatum) FROM KleinteilKopf WHERE Gruppe = @G AND KundenNummer IS NOT NULL
    IF @G = 1 INSERT INTO #V (Art, Nummer, Datum) SELECT 3, KundenNr, DatumOrder FROM Artikel_KundenReservierung WHERE KundenNr IS NOT NULL
    IF @Nummer <> 0
        SET @Result = 'Kassenbelege: ' + CAST((SELECT COUNT(*) FROM #V WHERE Art = 1 AND Nummer = @Nummer) AS VARCHAR(10))
            + ', zuletzt: ' + ISNULL(CONVERT(VARCHAR(10), CAST((SELECT MAX(Datum) FROM #V WHERE Art = 1 AND Nummer = @Nummer) AS DATETIME), 104), '-') + CHAR(13) + CHAR(10)
            + 'Faktura Vorgänge: ' + CAST((SELECT COUNT(*) FROM #V WHERE Art = 2 AND Nummer = @Nummer) AS VARCHAR(10))
            + ', zuletzt: ' + ISNULL(CONVERT(VARCHAR(10), CAST((SELECT MAX(Datum) FROM #V WHERE Art = 2 AND Nummer = @Nummer) AS DATETIME), 104), '-') + CHAR(13) + CHAR(10)
            + 'Kundenbestellungen: ' + CAST((SELECT COUNT(*) FROM #V WHERE Art = 3 AND Nummer = @Nummer) AS VARCHAR(10))
            + ', zuletzt: ' + ISNULL(CONVERT(VARCHAR(10), CAST((SELECT MAX(Datum) FROM #V WHERE Art = 3 AND Nummer = @Nummer) AS DATETIME), 104), '-') + CHAR(13) + CHAR(10)
            + 'Vorgänge seit dem ' + CONVERT(VARCHAR(10), @VonDatum, 104) + ': ' + CAST((SELECT COUNT(*) FROM #V WHERE Nummer = @Nummer AND Datum >= @VonDatum) AS VARCHAR(10))
    ELSE
        SET @Result = 'Kunden ohne Vorgang seit dem ' + CONVERT(VARCHAR(10), @VonDatum, 104) + ': '
            + CAST((SELECT COUNT(*) FROM Adressen a WHERE a.Gruppe = 1 AND (a.Anlagedatum IS NULL OR a.Anlagedatum < @VonDatum)
                AND NOT EXISTS (SELECT 1 FROM #V v WHERE v.Nummer = a.Nummer AND v.Datum >= @VonDatum)) AS VARCHAR(10)) + CHAR(13) + CHAR(10)
            + 'davon ohne jeden Vorgang (werden gelöscht): '
            + CAST((SELECT COUNT(*) FROM Adressen a WHERE a.Gruppe = 1 AND (a.Anlagedatum IS NULL OR a.Anlagedatum < @VonDatum)
                AND NOT EXISTS (SELECT 1 FROM #V v WHERE v.Nummer = a.Nummer)) AS VARCHAR(10))
    DROP TABLE #V
END
GO
CREATE PROCEDURE [dbo].[ADR_DSGVO_DatenLoeschen] @Nummer INT, @Gruppe INT, @VonDatum DATETIME, @NurPruefen BIT = 1, @Result VARCHAR(5000) = '' OUTPUT
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @G INT = CASE WHEN @Nummer = 0 THEN 1 ELSE @Gruppe END
    CREATE TABLE #V (Nummer INT)
    INSERT INTO #V (Nummer) SELECT AdrNummer FROM KassenBelege WHERE AdrGruppe = @G AND AdrNummer IS NOT NULL
    INSERT INTO #V (Nummer) SELECT KundenNummer FROM KleinteilKopf WHERE Gruppe = @G AND KundenNummer IS NOT NULL
    IF @G = 1 INSERT INTO #V (Nummer) SELECT KundenNr FROM Artikel_KundenReservierung WHERE KundenNr IS NOT NULL
    CREATE TABLE #K (Nummer INT, SuchName NVARCHAR(255), Name1 NVARCHAR(255), Ort NVARCHAR(255))
    INSERT INTO #K (Nummer, SuchName, Name1, Ort)
    SELECT a.Nummer, a.SuchName, a.Name1, a.Ort FROM Adressen a
    WHERE a.Gruppe = @G AND (@Nummer = 0 OR a.Nummer = @Nummer) AND (a.Anlagedatum IS NULL OR a.Anlagedatum < @VonDatum)
      AND NOT EXISTS (SELECT 1 FROM #V v WHERE v.Nummer = a.Nummer)
    DECLARE @Anzahl INT = (SELECT COUNT(*) FROM #K)
    IF @NurPruefen = 1
    BEGIN
        DELETE FROM Chef_desk_detail WHERE ProgID = 'DSGVO' AND AuswertungNr = 1
        INSERT INTO Chef_desk_detail (ProgID, AuswertungNr, Bezeichnung01, Bezeichnung02, Bezeichnung03, Bezeichnung04, Feld01, Feld02)
        SELECT 'DSGVO', 1, SuchName, Name1, Ort, 'Löschen', Nummer, @G FROM #K
        SET @Result = 'Adressen ohne Vorgänge, zu löschen: ' + CAST(@Anzahl AS VARCHAR(10))
    END
    ELSE
    BEGIN
        DELETE FROM Telefon WHERE AdrGruppe = @G AND AdrNummer IN (SELECT Nummer FROM #K)
        DELETE FROM AdressenLogbuch WHERE AdrGruppe = @G AND AdrNummer IN (SELECT Nummer FROM #K)
        DELETE FROM AdressenUserdef WHERE AdrGruppe = @G AND AdrNummer IN (SELECT Nummer FROM #K)
        DELETE FROM [AdressenInteressen Neu] WHERE AdrGruppe = @G AND AdrNr IN (SELECT Nummer FROM #K)
        DELETE FROM AdressenHyperlinks WHERE AdrGruppe = @G AND AdrNummer IN (SELECT Nummer FROM #K)
        DELETE FROM Adressen_Email WHERE AdrGruppe = @G AND AdrNummer IN (SELECT Nummer FROM #K)
        DELETE FROM Adressen_UnterAdressen WHERE (HauptGruppe = @G AND HauptNummer IN (SELECT Nummer FROM #K)) OR (UnterGruppe = @G AND UnterNummer IN (SELECT Nummer FROM #K))
        DELETE FROM Adressen WHERE Gruppe = @G AND Nummer IN (SELECT Nummer FROM #K)
        SET @Result = 'Gelöschte Adressen: ' + CAST(@Anzahl AS VARCHAR(10))
    END
    DROP TABLE #K
    DROP TABLE #V
END
GO
CREATE PROCEDURE [dbo].[ADR_DSGVO_InAktivSetzen] @Nummer INT, @Gruppe INT, @VonDatum DATETIME, @NurPruefen BIT = 1, @Result VARCHAR(5000) = '' OUTPUT
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @G INT = CASE WHEN @Nummer = 0 THEN 1 ELSE @Gruppe END
    CREATE TABLE #V (Nummer INT, Datum DATETIME)
    INSERT INTO #V (Nummer, Datum) SELECT AdrNummer, Datum FROM KassenBelege WHERE AdrGruppe = @G AND AdrNummer IS NOT NULL
    INSERT INTO #V (Nummer, Datum) SELECT KundenNummer, ISNULL(RechungsDatum, Erfassungsdatum) FROM KleinteilKopf WHERE Gruppe = @G AND KundenNummer IS NOT NULL
    IF @G = 1 INSERT INTO #V (Nummer, Datum) SELECT KundenNr, DatumOrder FROM Artikel_KundenReservierung WHERE KundenNr IS NOT NULL
    CREATE TABLE #K (Nummer INT, SuchName NVARCHAR(255), Name1 NVARCHAR(255), Ort NVARCHAR(255))
    INSERT INTO #K (Nummer, SuchName, Name1, Ort)
    SELECT a.Nummer, a.SuchName, a.Name1, a.Ort FROM Adressen a
    WHERE a.Gruppe = @G AND (@Nummer = 0 OR a.Nummer = @Nummer) AND (a.Anlagedatum IS NULL OR a.Anlagedatum < @VonDatum)
      AND ISNULL(a.Kunde_deaktiv, 0) = 0 AND EXISTS (SELECT 1 FROM #V v WHERE v.Nummer = a.Nummer)
      AND NOT EXISTS (SELECT 1 FROM #V v WHERE v.Nummer = a.Nummer AND v.Datum >= @VonDatum)
    DECLARE @Anzahl INT = (SELECT COUNT(*) FROM #K)
    IF @NurPruefen = 1
    BEGIN
        DELETE FROM Chef_desk_detail WHERE ProgID = 'DSGVO' AND AuswertungNr = 2
        INSERT INTO Chef_desk_detail (ProgID, AuswertungNr, Bezeichnung01, Bezeichnung02, Bezeichnung03, Bezeichnung04, Feld01, Feld02)
        SELECT 'DSGVO', 2, SuchName, Name1, Ort, 'Inaktiv setzen', Nummer, @G FROM #K
        SET @Result = 'Adressen mit älteren Vorgängen, inaktiv zu setzen: ' + CAST(@Anzahl AS VARCHAR(10))
    END
    ELSE
    BEGIN
        UPDATE Adressen SET Kunde_deaktiv = 1, DSGVO_Vom = GETDATE() WHERE Gruppe = @G AND Nummer IN (SELECT Nummer FROM #K)
        SET @Result = 'Inaktiv gesetzte Adressen: ' + CAST(@Anzahl AS VARCHAR(10))
    END
    DROP TABLE #K
    DROP TABLE #V
END
GO
GO
-- Artikel_NeuenArtikelErzeugen (modArtikel.ArtikelSpeichern in 105, a bibliographic title not yet in stock): a new,
-- empty article (kind 1, created today, no stock) under the next free article number (NeueArtikelNummer), returned
-- as the result; the caller then fills its fields.
CREATE PROCEDURE [dbo].[Artikel_NeuenArtikelErzeugen]
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @Nr NVARCHAR(10)
    EXEC NeueArtikelNummer @Result = @Nr OUTPUT
    INSERT INTO Artikel (Artikelnummer, ArtikelArt, Bestand, LastUpdate) VALUES (@Nr, 1, 0, GETDATE())
    SELECT @Nr
END
GO
GO
-- Statistik_GetUmsatzLieferant_LetzterEK (Storeds.Get_Lieferanten_VKUmsatz, clsDaten_Lieferanten_VKUmsatz in 026): the
-- sales from @AbDatum to @BisDatum per supplier of the articles' last purchase (the supplier of each article's latest
-- delivered order line up to @BisDatum), of all suppliers or of @LieferantNummer (above 0): till lines, booked invoices
-- and delivery notes, each when its flag is set (as Umsätze_Ermitteln_WarenGrp); EKDatum is the supplier's latest such
-- delivery, TageSeitBestellung the days from it to @BisDatum, VerkaufsTage the days of the period and Umsatz_Tag the
-- sales per day of it. @WhereStr is taken and not used.
CREATE PROCEDURE [dbo].[Statistik_GetUmsatzLieferant_LetzterEK] @MitKasse BIT = 1, @MitRechnung BIT = 1, @MitLieferschein BIT = 0,
    @AbDatum DATETIME, @BisDatum DATETIME, @WhereStr NVARCHAR(MAX) = '', @LieferantNummer INT = -1
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @Tage INT = DATEDIFF(day, @AbDatum, @BisDatum) + 1
    CREATE TABLE #Letzter (Artikelident INT, EKDatum DATETIME, LieferantNr INT)
    INSERT INTO #Letzter (Artikelident, EKDatum, LieferantNr)
    SELECT d.Artikelident, d.ErledigtDatum, MAX(k.LieferantNr)
    FROM Artikel_LieferantBestellungen_Details d
    JOIN Artikel_LieferantBestellungen k ON k.VorgangNr = d.VorgangNr
    JOIN (SELECT Artikelident, MAX(ErledigtDatum) AS EKDatum FROM Artikel_LieferantBestellungen_Details
          WHERE ErledigtDatum <= @BisDatum GROUP BY Artikelident) m ON m.Artikelident = d.Artikelident AND m.EKDatum = d.ErledigtDatum
    GROUP BY d.Artikelident, d.ErledigtDatum
    SELECT x.*, DATEDIFF(day, x.EKDatum, @BisDatum) AS TageSeitBestellung, @Tage AS VerkaufsTage, x.Umsatz / NULLIF(@Tage, 0) AS Umsatz_Tag
    FROM (SELECT l.LieferantNr AS LieferantNummer, MAX(ISNULL(a.SuchName, a.Name1)) AS LieferantName, MAX(l.EKDatum) AS EKDatum,
            SUM(CASE WHEN s.MWSt NOT IN ('1', '2') THEN s.Betrag ELSE 0 END) AS UmsatzNull, SUM(CASE WHEN s.MWSt = '2' THEN s.Betrag ELSE 0 END) AS UmsatzHalb,
            SUM(CASE WHEN s.MWSt = '1' THEN s.Betrag ELSE 0 END) AS UmsatzVoll, SUM(s.Betrag) AS Umsatz, SUM(s.Stueck) AS VKMenge
        FROM (SELECT v.ArtikelIdent, ISNULL(v.Menge, 0) AS Stueck, ISNULL(v.Gesamt, 0) AS Betrag, ISNULL(v.MWSt, '0') AS MWSt
              FROM KassenVorgänge v JOIN KassenBelege b ON b.KassenNr = v.KassenNr AND b.BelegNr = v.BelegNr
              WHERE @MitKasse = 1 AND v.VorgangsArt = 1 AND ISNULL(b.Geparkt, 0) = 0 AND ISNULL(b.Storno, 0) = 0 AND b.Datum >= @AbDatum AND b.Datum <= @BisDatum
              UNION ALL
              SELECT e.Artikelnummer, ISNULL(e.Stueck, 0), ISNULL(e.Stueck, 0) * ISNULL(e.VK1, 0), ISNULL(r.MWST, '0')
              FROM Kleinteilelemente e JOIN KleinteilKopf k ON k.Nummer = e.KopfNummer LEFT JOIN Artikel r ON r.Artikelident = e.Artikelnummer
              WHERE k.Nummer NOT IN (SELECT Nummer FROM KleinteilKopf_Storno)
                AND ((@MitRechnung = 1 AND k.Inaktiv <> 0 AND k.Art IN (1, 3, 6) AND k.RechungsDatum >= @AbDatum AND k.RechungsDatum <= @BisDatum)
                  OR (@MitLieferschein = 1 AND k.Art = 2 AND k.Erfassungsdatum >= @AbDatum AND k.Erfassungsdatum <= @BisDatum))) s
        JOIN #Letzter l ON l.Artikelident = s.ArtikelIdent
        LEFT JOIN Adressen a ON a.Gruppe = 3 AND a.Nummer = l.LieferantNr
        WHERE @LieferantNummer <= 0 OR l.LieferantNr = @LieferantNummer
        GROUP BY l.LieferantNr) x
    ORDER BY x.LieferantNummer
    DROP TABLE #Letzter
END
GO
-- TagesUmsätzeErzeugen (Storeds.StatistikReorg in 026, the rebuild button of window 080): the turnover statistics
-- (Statistik_TagesUmsätze) are worked out from the receipts and invoices on each read, so there is no stored
-- turnover to rebuild.
CREATE PROCEDURE [dbo].[TagesUmsätzeErzeugen] @VonDatum DATETIME = NULL
AS
BEGIN
    SET NOCOUNT ON
END
GO
GO
-- Kasse_Statistik_Rechnung_Belletra (AbschlussDaten.Get_RechnungsUmsätze in 018, the financial report of 021): the
-- booked invoices (KleinteilKopf Art 1/3/6, not cancelled) from @VonDatum to @BisDatum, their lines (Stueck * VK1)
-- by the article's VAT code (1 full, 2 reduced, else none): the sales lines in RgVoll/RgHalb/RgOhne, the credited
-- (negative) lines in GSVoll/GSHalb/GSOhne.
CREATE PROCEDURE [dbo].[Kasse_Statistik_Rechnung_Belletra] @VonDatum DATETIME, @BisDatum DATETIME
AS
BEGIN
    SET NOCOUNT ON
    SELECT ISNULL(SUM(CASE WHEN s.Betrag >= 0 AND s.MWSt = '1' THEN s.Betrag END), 0) AS RgVoll,
        ISNULL(SUM(CASE WHEN s.Betrag >= 0 AND s.MWSt = '2' THEN s.Betrag END), 0) AS RgHalb,
        ISNULL(SUM(CASE WHEN s.Betrag >= 0 AND s.MWSt NOT IN ('1', '2') THEN s.Betrag END), 0) AS RgOhne,
        ISNULL(SUM(CASE WHEN s.Betrag < 0 AND s.MWSt = '1' THEN s.Betrag END), 0) AS GSVoll,
        ISNULL(SUM(CASE WHEN s.Betrag < 0 AND s.MWSt = '2' THEN s.Betrag END), 0) AS GSHalb,
        ISNULL(SUM(CASE WHEN s.Betrag < 0 AND s.MWSt NOT IN ('1', '2') THEN s.Betrag END), 0) AS GSOhne
    FROM (SELECT ISNULL(e.Stueck, 0) * ISNULL(e.VK1, 0) AS Betrag, ISNULL(a.MWST, '0') AS MWSt
          FROM Kleinteilelemente e JOIN KleinteilKopf k ON k.Nummer = e.KopfNummer LEFT JOIN Artikel a ON a.Artikelident = e.Artikelnummer
          WHERE k.Inaktiv <> 0 AND k.Art IN (1, 3, 6) AND k.Nummer NOT IN (SELECT Nummer FROM KleinteilKopf_Storno)
            AND k.RechungsDatum >= @VonDatum AND k.RechungsDatum <= @BisDatum) s
END
GO
-- 020_BelleTraAdressen: the address fields that the batch screens offer (AdrStapelZuweisen, the
-- preview's and the extended filter's field lists read its columns), under the names of Adressen,
-- so a criterion on MasterTable.<field> runs in AdrGetStapel and a field is assigned by its name.
IF OBJECT_ID(N'dbo.AdrAuswahlView') IS NULL
EXEC (N'CREATE VIEW AdrAuswahlView AS SELECT Gruppe, Nummer, SuchName, Anrede, Name1, Name2, Name3, Strasse, Land, PLZ, Ort,
    Telefon, Fax, Handy, eMail, Briefanrede, [zuHänden], Bankeinzung, Rabatt, Zahlungsfrist, Skontofrist, Skonto, [Bonität], Markiert, Anlagedatum
    FROM Adressen')
GO
-- AdrInteresseStapelSetzen (AdrConnect.InteresseStapelSetzen, AdrStapelInteressen): gives the ticked
-- addresses of the batch of @RechnerID the interest @InteressenBezID of their group
-- (@InteresseSetzen 1) or takes it from them (0); @CountZeilen: the addresses changed.
CREATE PROCEDURE [dbo].[AdrInteresseStapelSetzen] @RechnerID nvarchar(128), @InteresseSetzen int, @InteressenBezID int, @CountZeilen int = 0 OUTPUT
AS
BEGIN
    SET NOCOUNT ON
    IF @InteresseSetzen = 1
    BEGIN
        SELECT @CountZeilen = COUNT(*) FROM AdrAuswahlStapel s INNER JOIN AdressenInteressenBezeichnungen b ON b.AdrInterBezID = @InteressenBezID AND b.AdrGruppe = s.Gruppe
        WHERE s.RechnerId = @RechnerID AND s.Auswahl = 1
          AND NOT EXISTS (SELECT AdrNr FROM [AdressenInteressen Neu] i WHERE i.AdrGruppe = s.Gruppe AND i.AdrNr = s.Nummer AND i.AdrInterBezID = @InteressenBezID)
        INSERT INTO [AdressenInteressen Neu] (AdrGruppe, AdrNr, InteressenID, AdrInterBezID)
        SELECT s.Gruppe, s.Nummer, b.InteressenID, b.AdrInterBezID
        FROM AdrAuswahlStapel s INNER JOIN AdressenInteressenBezeichnungen b ON b.AdrInterBezID = @InteressenBezID AND b.AdrGruppe = s.Gruppe
        WHERE s.RechnerId = @RechnerID AND s.Auswahl = 1
          AND NOT EXISTS (SELECT AdrNr FROM [AdressenInteressen Neu] i WHERE i.AdrGruppe = s.Gruppe AND i.AdrNr = s.Nummer AND i.AdrInterBezID = @InteressenBezID)
    END
    ELSE
    BEGIN
        SELECT @CountZeilen = COUNT(*) FROM [AdressenInteressen Neu] i
        WHERE i.AdrInterBezID = @InteressenBezID
          AND EXISTS (SELECT ID FROM AdrAuswahlStapel s WHERE s.RechnerId = @RechnerID AND s.Auswahl = 1 AND s.Gruppe = i.AdrGruppe AND s.Nummer = i.AdrNr)
        DELETE FROM [AdressenInteressen Neu]
        WHERE AdrInterBezID = @InteressenBezID
          AND EXISTS (SELECT ID FROM AdrAuswahlStapel s WHERE s.RechnerId = @RechnerID AND s.Auswahl = 1 AND s.Gruppe = [AdressenInteressen Neu].AdrGruppe AND s.Nummer = [AdressenInteressen Neu].AdrNr)
    END
END
GO
-- AdrFelderStapelZuweisen (AdrConnect.FelderStapelZuweisen, AdrStapelZuweisen): sets the field
-- @FeldName of Adressen (with @UserDefNr 1 to 12 that user field of AdressenUserdef, its row made
-- where missing) to @WertSQLConform (a quoted text or a bare number, as the screen writes it; the
-- quotes are taken off and the value passed as a parameter) for the ticked addresses of the batch
-- of @RechnerID; @CountZeilen: the addresses changed.
CREATE PROCEDURE [dbo].[AdrFelderStapelZuweisen] @RechnerID nvarchar(128), @FeldName nvarchar(128), @WertSQLConform nvarchar(max), @UserDefNr int,
    @CountZeilen int = 0 OUTPUT
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @Wert nvarchar(max) = @WertSQLConform
    IF LEN(@Wert) >= 2 AND LEFT(@Wert, 1) = N'''' AND RIGHT(@Wert, 1) = N''''
        SET @Wert = REPLACE(SUBSTRING(@Wert, 2, LEN(@Wert) - 2), N'''''', N'''')
    SELECT @CountZeilen = COUNT(*) FROM AdrAuswahlStapel s INNER JOIN Adressen a ON a.Gruppe = s.Gruppe AND a.Nummer = s.Nummer
    WHERE s.RechnerId = @RechnerID AND s.Auswahl = 1
    DECLARE @sql nvarchar(max)
    IF @UserDefNr BETWEEN 1 AND 12
    BEGIN
        INSERT INTO AdressenUserdef (AdrGruppe, AdrNummer)
        SELECT s.Gruppe, s.Nummer FROM AdrAuswahlStapel s INNER JOIN Adressen a ON a.Gruppe = s.Gruppe AND a.Nummer = s.Nummer
        WHERE s.RechnerId = @RechnerID AND s.Auswahl = 1
          AND NOT EXISTS (SELECT AdrNummer FROM AdressenUserdef u WHERE u.AdrGruppe = s.Gruppe AND u.AdrNummer = s.Nummer)
        SET @sql = N'UPDATE AdressenUserdef SET Userdef' + CAST(@UserDefNr AS nvarchar(2)) + N' = @Wert'
            + N' WHERE EXISTS (SELECT ID FROM AdrAuswahlStapel s WHERE s.RechnerId = @RechnerID AND s.Auswahl = 1 AND s.Gruppe = AdressenUserdef.AdrGruppe AND s.Nummer = AdressenUserdef.AdrNummer)'
    END
    ELSE
        SET @sql = N'UPDATE Adressen SET [' + REPLACE(@FeldName, N']', N']]') + N'] = @Wert'
            + N' WHERE EXISTS (SELECT ID FROM AdrAuswahlStapel s WHERE s.RechnerId = @RechnerID AND s.Auswahl = 1 AND s.Gruppe = Adressen.Gruppe AND s.Nummer = Adressen.Nummer)'
    EXEC sp_executesql @sql, N'@Wert nvarchar(max), @RechnerID nvarchar(128)', @Wert = @Wert, @RechnerID = @RechnerID
END
GO
-- AdrSucheBaum (AdrConnect.DatenSucheBaum, the search box of the address window): the addresses of
-- @Gruppe whose Nummer or SuchName (@SuchFelderOption 1: or Name1, 2: or Name1 or Name2) is like
-- each of the three terms (AdrConnect.SplittSuchbegriff; a leading "@" only marks a term typed
-- with its own wildcards), with the counts of their tree sections as AdresseBaum.Nachlesen reads
-- them. The module flags (the same on every row) offer the sections LiBraS keeps: invoices,
-- sub-addresses, the till and, for customers, reservations.
CREATE PROCEDURE [dbo].[AdrSucheBaum] @Gruppe int, @SuchBegriff nvarchar(255), @SuchBegriff2 nvarchar(255), @SuchBegriff3 nvarchar(255), @SuchFelderOption int = 0
AS
BEGIN
    SET NOCOUNT ON
    IF LEFT(@SuchBegriff, 1) = N'@' SET @SuchBegriff = SUBSTRING(@SuchBegriff, 2, 255)
    SELECT x.*,
        CAST(CASE WHEN x.AnzahlKontakte > 0 THEN 1 ELSE 0 END AS bit) AS KontaktAktiv, CAST(CASE WHEN x.AnzahlNotizen > 0 THEN 1 ELSE 0 END AS bit) AS NotizenAktiv,
        CAST(CASE WHEN x.AnzahlSelektion > 0 THEN 1 ELSE 0 END AS bit) AS SelektionAktiv, CAST(CASE WHEN x.AnzahlInteressen > 0 THEN 1 ELSE 0 END AS bit) AS InteressenAktiv,
        CAST(CASE WHEN x.AnzahlHyperlinks > 0 THEN 1 ELSE 0 END AS bit) AS HyperlinksAktiv,
        CAST(1 AS bit) AS RechnungAktiv, CAST(1 AS bit) AS AdressUnteradressenAktiv, CAST(0 AS bit) AS AdressGroßeAnschriftAktiv,
        CAST(CASE WHEN @Gruppe = 1 THEN 1 ELSE 0 END AS bit) AS ReservierungAktiv, CAST(1 AS bit) AS KasseAktiv, CAST(0 AS bit) AS AbosAktiv, CAST(0 AS bit) AS BestellungAktiv,
        0 AS AnzahlAbos, 0 AS AnzahlBestellungen
    FROM (SELECT a.Gruppe, a.Nummer, a.SuchName, a.Name1, a.Ort, a.Meldung,
            (SELECT COUNT(*) FROM Telefon t WHERE t.AdrGruppe = a.Gruppe AND t.AdrNummer = a.Nummer) AS AnzahlKontakte,
            (SELECT COUNT(*) FROM AdressenLogbuch l WHERE l.AdrGruppe = a.Gruppe AND l.AdrNummer = a.Nummer) AS AnzahlNotizen,
            (SELECT COUNT(*) FROM AdressenUserdef u WHERE u.AdrGruppe = a.Gruppe AND u.AdrNummer = a.Nummer) AS AnzahlSelektion,
            (SELECT COUNT(*) FROM [AdressenInteressen Neu] i WHERE i.AdrGruppe = a.Gruppe AND i.AdrNr = a.Nummer) AS AnzahlInteressen,
            (SELECT COUNT(*) FROM AdressenHyperlinks h WHERE h.AdrGruppe = a.Gruppe AND h.AdrNummer = a.Nummer) AS AnzahlHyperlinks,
            (SELECT COUNT(*) FROM KleinteilKopf k WHERE k.Gruppe = a.Gruppe AND k.KundenNummer = a.Nummer) AS AnzahlRechnungen,
            (SELECT COUNT(*) FROM Adressen_UnterAdressen ua WHERE ua.HauptGruppe = a.Gruppe AND ua.HauptNummer = a.Nummer) AS AnzahlAdressUnteradressen,
            (SELECT COUNT(*) FROM Artikel_KundenReservierung r WHERE r.KundenNr = a.Nummer AND a.Gruppe = 1) AS AnzahlReservierungen,
            (SELECT COUNT(*) FROM KassenBelege b WHERE b.AdrGruppe = a.Gruppe AND b.AdrNummer = a.Nummer) AS AnzahlKassenBelege
          FROM Adressen a
          WHERE a.Gruppe = @Gruppe
            AND (CAST(a.Nummer AS nvarchar(20)) LIKE @SuchBegriff OR ISNULL(a.SuchName, N'') LIKE @SuchBegriff
                 OR (@SuchFelderOption >= 1 AND ISNULL(a.Name1, N'') LIKE @SuchBegriff) OR (@SuchFelderOption = 2 AND ISNULL(a.Name2, N'') LIKE @SuchBegriff))
            AND (CAST(a.Nummer AS nvarchar(20)) LIKE @SuchBegriff2 OR ISNULL(a.SuchName, N'') LIKE @SuchBegriff2
                 OR (@SuchFelderOption >= 1 AND ISNULL(a.Name1, N'') LIKE @SuchBegriff2) OR (@SuchFelderOption = 2 AND ISNULL(a.Name2, N'') LIKE @SuchBegriff2))
            AND (CAST(a.Nummer AS nvarchar(20)) LIKE @SuchBegriff3 OR ISNULL(a.SuchName, N'') LIKE @SuchBegriff3
                 OR (@SuchFelderOption >= 1 AND ISNULL(a.Name1, N'') LIKE @SuchBegriff3) OR (@SuchFelderOption = 2 AND ISNULL(a.Name2, N'') LIKE @SuchBegriff3))) x
    ORDER BY x.Nummer
END
GO

-- ===== issue 20: tables, columns and first rows that the LiBraS jobs read =====
-- Bonitätsgruppen: the credit-rating levels of an address (020 AdrDetailsBonitaetsgruppen edits
-- them, the account page's combo and 040's BonitätPictureBox show them; Sperren blocks the address).
IF OBJECT_ID(N'Bonitätsgruppen') IS NULL
CREATE TABLE [dbo].[Bonitätsgruppen] (
    [Stufe] INT NOT NULL PRIMARY KEY, [Bezeichnung] NVARCHAR(50) NULL, [Ampelfarbe] INT NULL, [Sperren] BIT NOT NULL DEFAULT (0))
GO
-- AdressenBAG: the book-trade associations a supplier can belong to (056 tblAdressenBAG, 020's
-- supplier page; Adressen.BAG holds the Nummer).
IF OBJECT_ID(N'AdressenBAG') IS NULL
CREATE TABLE [dbo].[AdressenBAG] (
    [Nummer] INT NOT NULL PRIMARY KEY, [Bezeichnung] NVARCHAR(100) NULL, [Kuerzel] NVARCHAR(20) NULL, [Adressatentyp] NVARCHAR(50) NULL)
GO
-- ZugriffsRechte: the access rights of the program's users (049 ZugriffRecht, checked before the
-- settings open); as in database/Quatero.sql, user 1 of a fresh installation has all rights.
IF OBJECT_ID(N'ZugriffsRechte') IS NULL
CREATE TABLE [dbo].[ZugriffsRechte] (
    [Nummer] INT NOT NULL, [RechtID] INT NOT NULL, [Berechtigt] BIT NOT NULL DEFAULT (0),
    PRIMARY KEY ([Nummer], [RechtID]))
GO
DECLARE @Recht int = 1
WHILE @Recht <= 200
BEGIN
    INSERT INTO ZugriffsRechte (Nummer, RechtID, Berechtigt) VALUES (1, @Recht, 1)
    SET @Recht = @Recht + 1
END
GO
-- Währungen: the currencies (057 tblWährungen, 010's currency page, 049 Waehrung); a fresh
-- installation holds the home currency (setting Hauswaehrung, default WKZID 1).
IF OBJECT_ID(N'Währungen') IS NULL
CREATE TABLE [dbo].[Währungen] (
    [WKZID] TINYINT NOT NULL, [WKZ] VARCHAR(255) NOT NULL, [FaktorEUR] DECIMAL(18, 8) NULL, [DINWKZ] VARCHAR(1024) NOT NULL,
    CONSTRAINT [PK_Währungen] PRIMARY KEY ([WKZ]))
GO
INSERT INTO Währungen (WKZID, WKZ, FaktorEUR, DINWKZ) VALUES (1, 'EUR', 1, 'EUR')
GO
-- The debtors' invoices and bookings, the ledger accounts and the FiBu export selection that 012's
-- ÖffneFibu opens (093 FiBuExportEingrenzung for the debtors), as in database/Quatero.sql.
IF OBJECT_ID(N'DebiVerw_Rechnungen') IS NULL
CREATE TABLE DebiVerw_Rechnungen (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [RechNr] nvarchar(10) NOT NULL UNIQUE,
    [KdNr] int NULL, [VorgNr] nvarchar(10) NULL, [RechDatum] datetime NULL, [Bankeinzug] bit NULL DEFAULT (0),
    [RechnungVon] int NULL, [Skontoziel] smallint NULL DEFAULT (0), [Zahlungsziel] smallint NULL DEFAULT (0),
    [Hauswährung] nvarchar(3) NULL DEFAULT ('EUR'), [Druckwährung] nvarchar(3) NULL DEFAULT ('EUR'), [Sachbearbeiter] nvarchar(30) NULL,
    [FiBuGebucht] bit NULL DEFAULT (0), [Konto] nvarchar(12) NULL, [Kostenstelle] nvarchar(10) NULL, [UST] float NULL DEFAULT (0),
    [ExtBemerkung] nvarchar(max) NULL, [Mahnen] bit NULL DEFAULT (1), [DruckBetrag] float NULL, [GoBDGesperrt] datetime NULL)
GO
IF OBJECT_ID(N'DebiVerw_Buchungen') IS NULL
CREATE TABLE [dbo].[DebiVerw_Buchungen] (
    [ID] INT IDENTITY(1,1) NOT NULL, [KdNr] INT NOT NULL, [VorgNr] NVARCHAR(10) NOT NULL, [RechNr] NVARCHAR(10) NOT NULL,
    [Datum] DATETIME NOT NULL, [Betrag] DECIMAL(18, 2) NOT NULL, [KontoFiBu] NVARCHAR(MAX) NOT NULL, [KontoEvrovan] NVARCHAR(MAX) NOT NULL,
    [Bemerkung] NVARCHAR(MAX) NULL, [OPBerechnung] BIT NOT NULL, [FiBuGebucht] BIT NOT NULL, [KST] NVARCHAR(MAX) NULL,
    CONSTRAINT [PK_DebiVerw_Buchungen] PRIMARY KEY ([ID]))
GO
IF OBJECT_ID(N'Konto') IS NULL
CREATE TABLE [dbo].[Konto] ([ID] INT IDENTITY(1,1) NOT NULL, [Konto] NVARCHAR(12) NULL, [Bezeichnung] NVARCHAR(100) NULL, CONSTRAINT [PK_Konto] PRIMARY KEY ([ID]))
GO
IF OBJECT_ID(N'FiBu_Konten') IS NULL
CREATE TABLE [dbo].[FiBu_Konten] ([Konto] NVARCHAR(50) NOT NULL PRIMARY KEY, [Bezeichnung] NVARCHAR(255) NULL)
GO
IF OBJECT_ID(N'FiBu_Export_Auswahl') IS NULL
CREATE TABLE [dbo].[FiBu_Export_Auswahl] (
    [ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [RechnerId] NVARCHAR(50) NOT NULL, [Modul] INT NOT NULL,
    [IDBuchTab] BIGINT NOT NULL, [Auswahl] BIT NOT NULL DEFAULT (1), [BuchDatum] DATETIME NULL, [RechNr] NVARCHAR(255) NULL,
    [VorgNr] NVARCHAR(255) NULL, [BelegNr] NVARCHAR(255) NULL, [Kundennummer] INT NULL, [Name1] NVARCHAR(255) NULL,
    [Konto] NVARCHAR(50) NULL, [GegenKonto] NVARCHAR(50) NULL, [KontoEvrovan] NVARCHAR(50) NULL, [Betrag] DECIMAL(18, 2) NULL,
    [UST] FLOAT NULL, [Kostenstelle] NVARCHAR(50) NULL, [RechnungDatum] DATETIME NULL, [Bemerkung] NVARCHAR(MAX) NULL,
    [FiBuGebucht] BIT NULL)
GO
-- GetFiBu_ExportEingrenzung (FiBuConnect): the debtors' bookings in the filter, chosen for this
-- workstation's export ("%" leaves a text range open). LiBraS keeps no creditors, so @Modul 1
-- chooses nothing.
CREATE PROCEDURE [dbo].[GetFiBu_ExportEingrenzung] @VonAdrNummer int, @BisAdrNummer int, @VonAdrName nvarchar(255), @BisAdrName nvarchar(255),
    @VonRechNr nvarchar(255), @BisRechNr nvarchar(255), @VonVorgNr nvarchar(255), @BisVorgNr nvarchar(255), @VonBelegNr nvarchar(255), @BisBelegNr nvarchar(255),
    @VonKonto nvarchar(50), @BisKonto nvarchar(50), @VonGegenKonto nvarchar(50), @BisGegenKonto nvarchar(50), @VonUST float, @BisUST float,
    @Sachbearbeiter nvarchar(255), @VonBuchDatum datetime, @BisBuchDatum datetime, @FiBuExportiert int, @RechnerID nvarchar(50), @Modul int
AS
BEGIN
    SET NOCOUNT ON
    DELETE FROM FiBu_Export_Auswahl WHERE RechnerId = @RechnerID
    IF @Modul = 0
        INSERT INTO FiBu_Export_Auswahl (RechnerId, Modul, IDBuchTab, BuchDatum, RechNr, VorgNr, Kundennummer, Name1, Konto, GegenKonto, KontoEvrovan, Betrag, UST, Kostenstelle, RechnungDatum, Bemerkung, FiBuGebucht)
        SELECT @RechnerID, 0, b.ID, b.Datum, b.RechNr, b.VorgNr, b.KdNr, (SELECT MIN(a.Name1) FROM Adressen a WHERE a.Nummer = b.KdNr AND a.Gruppe = 1), b.KontoFiBu, r.Konto, b.KontoEvrovan, b.Betrag, r.UST, ISNULL(b.KST, r.Kostenstelle), r.RechDatum, b.Bemerkung, b.FiBuGebucht
        FROM DebiVerw_Buchungen b LEFT OUTER JOIN DebiVerw_Rechnungen r ON r.RechNr = b.RechNr
        WHERE b.KdNr BETWEEN @VonAdrNummer AND @BisAdrNummer AND b.Datum BETWEEN @VonBuchDatum AND @BisBuchDatum
          AND (@VonRechNr = N'%' OR b.RechNr >= @VonRechNr) AND (@BisRechNr = N'%' OR b.RechNr <= @BisRechNr)
          AND (@VonVorgNr = N'%' OR b.VorgNr >= @VonVorgNr) AND (@BisVorgNr = N'%' OR b.VorgNr <= @BisVorgNr)
          AND (@VonKonto = N'%' OR b.KontoFiBu >= @VonKonto) AND (@BisKonto = N'%' OR b.KontoFiBu <= @BisKonto)
          AND (@VonGegenKonto = N'%' OR r.Konto >= @VonGegenKonto) AND (@BisGegenKonto = N'%' OR r.Konto <= @BisGegenKonto)
          AND ISNULL(r.UST, 0) BETWEEN @VonUST AND @BisUST
          AND (ISNULL(@Sachbearbeiter, N'%') = N'%' OR r.Sachbearbeiter = @Sachbearbeiter)
          AND (@FiBuExportiert = 2 OR b.FiBuGebucht = @FiBuExportiert)
    SELECT * FROM FiBu_Export_Auswahl WHERE RechnerId = @RechnerID ORDER BY BuchDatum, ID
END
GO
-- TMP_Artikel_SucheErgebnis: the hits of an online bibliographic search of one installation
-- (ProgID; 105 clsCDBib and the wholesalers' APIs), linked to an article by its EAN/ISBN.
IF OBJECT_ID(N'TMP_Artikel_SucheErgebnis') IS NULL
CREATE TABLE [dbo].[TMP_Artikel_SucheErgebnis] (
    [ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [ProgID] NVARCHAR(255) NULL, [Artikelident] INT NOT NULL DEFAULT (0), [EAN] VARCHAR(20) NULL)
GO
-- Adressen_Anschrift: an address's label written by hand (030 clsAdressEtikettDruck's AnschriftManuell).
IF OBJECT_ID(N'Adressen_Anschrift') IS NULL
CREATE TABLE [dbo].[Adressen_Anschrift] (
    [KundenGruppe] TINYINT NOT NULL, [KundenNr] INT NOT NULL, [Anschrift] NVARCHAR(MAX) NULL,
    PRIMARY KEY ([KundenGruppe], [KundenNr]))
GO
-- Ausgaben_Texte: the reasons of a till payout with their FiBu account and VAT code (021
-- clsUiAuszahlungen, 030 clsKasseAusgabenDetailsDruck).
IF OBJECT_ID(N'Ausgaben_Texte') IS NULL
CREATE TABLE [dbo].[Ausgaben_Texte] (
    [ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [Bezeichnung] NVARCHAR(100) NULL, [Fibu_Konto] NVARCHAR(20) NULL, [MwstKz] NVARCHAR(5) NULL)
GO
-- The columns of KleinteilKopf and Kleinteilelemente that 056's invoice data context maps
-- (RechnungDataContext, read by the e-invoice clsERechnung that 012's sendeERechnung runs). Zeitmarke
-- is plain binary here: the stand-in adds no rowversion column to a table that stands. The flags and
-- amounts of Adressen that it maps as NOT NULL default to 0 in the table above.
ALTER TABLE [dbo].[KleinteilKopf] ADD [Bezeichnung] NVARCHAR(30) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [RechnungNummer] VARCHAR(15) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [LieferscheinNummer] VARCHAR(15) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [AngebotsNummer] VARCHAR(15) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [Anrede] NVARCHAR(30) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [Name1] NVARCHAR(40) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [Name2] NVARCHAR(40) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [Name3] NVARCHAR(40) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [Strasse] NVARCHAR(40) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [Ort] NVARCHAR(40) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [VorNummer] NVARCHAR(5) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [VorText] NTEXT NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [SchlussNummer] NVARCHAR(5) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [SchlussText] NTEXT NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [ZahlNummer] NVARCHAR(5) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [ZahlBedingung] NTEXT NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [BuchnungsDatum] DATETIME NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [SachbearbeiterNummer] NVARCHAR(6) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [LS_Gedruckt] BIT NOT NULL DEFAULT (0);
ALTER TABLE [dbo].[KleinteilKopf] ADD [AG_Gedruckt] BIT NOT NULL DEFAULT (0);
ALTER TABLE [dbo].[KleinteilKopf] ADD [RG_Gedruckt] BIT NOT NULL DEFAULT (0);
ALTER TABLE [dbo].[KleinteilKopf] ADD [Gebucht] BIT NOT NULL DEFAULT (0);
ALTER TABLE [dbo].[KleinteilKopf] ADD [Konto] NVARCHAR(20) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [GegenKonto] NVARCHAR(20) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [Rabatt] FLOAT NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [Skonto] FLOAT NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [Beschreibung] NTEXT NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [KalkulationsArt] NVARCHAR(1) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [KalkulationNettoPreis] NVARCHAR(1) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [KalkulationsMulti] FLOAT NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [SkontoZiel] SMALLINT NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [ZahlungZiel] SMALLINT NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [VorgangsNummer] NVARCHAR(8) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [Abgeschlossen] BIT NOT NULL DEFAULT (0);
ALTER TABLE [dbo].[KleinteilKopf] ADD [Kopieren] BIT NOT NULL DEFAULT (0);
ALTER TABLE [dbo].[KleinteilKopf] ADD [Bezahlt] BIT NOT NULL DEFAULT (0);
ALTER TABLE [dbo].[KleinteilKopf] ADD [Preisgruppe] NVARCHAR(6) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [SammelLieferscheine] NVARCHAR(50) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [Land] NVARCHAR(3) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [NettoRechnung] BIT NOT NULL DEFAULT (0);
ALTER TABLE [dbo].[KleinteilKopf] ADD [AuftragsBestaetigungsNummer] VARCHAR(15) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [AboNummer] INT NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [AboRechnungsNummer] VARCHAR(15) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [AboLieferscheinNummer] VARCHAR(15) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [GesamtRabatt] BIT NOT NULL DEFAULT (0);
ALTER TABLE [dbo].[KleinteilKopf] ADD [RechnungsBetrag] FLOAT NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [AKontoRechnungsNummer] VARCHAR(15) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [SuchName] NVARCHAR(40) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [EuroRechnung] BIT NOT NULL DEFAULT (0);
ALTER TABLE [dbo].[KleinteilKopf] ADD [Sicherheitseinbehalt] FLOAT NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [Kennzeichen] NVARCHAR(15) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [KM_Stand] INT NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [Betriebsstunden] NVARCHAR(20) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [Kälte_Type] NVARCHAR(30) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [Kälte_SerienNummer] NVARCHAR(20) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [ServiceOrt] NTEXT NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [Mängel] NTEXT NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [HausWährung] SMALLINT NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [DruckWährung] SMALLINT NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [RechnungMwst_7] FLOAT NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [RechnungMwst_16] FLOAT NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [Wie_Bezahlt] NVARCHAR(50) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [Seriennummer] FLOAT NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [SeriennummerText] NVARCHAR(50) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [Auftrag] INT NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [BankEinzug] BIT NOT NULL DEFAULT (0);
ALTER TABLE [dbo].[KleinteilKopf] ADD [Bankname] NVARCHAR(40) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [BLZ] NVARCHAR(10) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [BankKonto] NVARCHAR(10) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [KontoInhaber] NVARCHAR(30) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [RechnungBetragMwst_0] FLOAT NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [RechnungBetragMwst_7] FLOAT NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [RechnungBetragMwst_16] FLOAT NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [RGGutschriftsNummer] VARCHAR(15) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [LieferscheinBetrag] FLOAT NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [LieferscheinBetrag_0] FLOAT NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [LieferscheinBetrag_7] FLOAT NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [LieferscheinBetrag_16] FLOAT NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [ZurAnsicht] BIT NOT NULL DEFAULT (0);
ALTER TABLE [dbo].[KleinteilKopf] ADD [ZurAnsicht_Bis] DATETIME NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [Sachbearbeiter] INT NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [Kostenstelle] NVARCHAR(30) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [InEuro] BIT NOT NULL DEFAULT (0);
ALTER TABLE [dbo].[KleinteilKopf] ADD [Chef_Bemerkung] NTEXT NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [FirmenBestellungsNummer] VARCHAR(15) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [L_Gruppe] SMALLINT NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [L_KundenNummer] INT NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [L_Anrede] NVARCHAR(20) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [L_Name1] NVARCHAR(40) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [L_Name2] NVARCHAR(40) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [L_Name3] NVARCHAR(40) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [L_Land] NVARCHAR(3) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [L_Ort] NVARCHAR(40) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [L_PLZ] VARCHAR(8) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [L_Strasse] NVARCHAR(40) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [Anrede_Titel] NVARCHAR(40) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [RabattBetrag] FLOAT NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [Abo_Benachrichtigung] NTEXT NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [LetzterAbgleich] DATETIME NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [LetzteBearbeitung] DATETIME NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [InternetBestellungsNummer] VARCHAR(15) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [L_Anrede_Titel] NVARCHAR(40) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [L_Suchname] NVARCHAR(40) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [PLZ] NVARCHAR(8) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [RemissionsNummer] VARCHAR(15) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [Kundendatenblatt_Gedruckt] BIT NOT NULL DEFAULT (0);
ALTER TABLE [dbo].[KleinteilKopf] ADD [Lieferdatum] DATETIME NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [Bestelldatum] DATETIME NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [MWSTVoll] FLOAT NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [MWSTHalb] FLOAT NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [KundenKontoGebucht] BIT NOT NULL DEFAULT (0);
ALTER TABLE [dbo].[KleinteilKopf] ADD [Organschaft] BIT NOT NULL DEFAULT (0);
ALTER TABLE [dbo].[KleinteilKopf] ADD [RM_Gedruckt] BIT NOT NULL DEFAULT (0);
ALTER TABLE [dbo].[KleinteilKopf] ADD [GS_Gedruckt] BIT NOT NULL DEFAULT (0);
ALTER TABLE [dbo].[KleinteilKopf] ADD [Gedruckt_Am] DATETIME NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [EPDruck4Kommastellen] BIT NOT NULL DEFAULT (0);
ALTER TABLE [dbo].[KleinteilKopf] ADD [LieferscheinRückgabeNummer] VARCHAR(15) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [Anschrift] NTEXT NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [L_Anschrift] NTEXT NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [Zeitmarke] BINARY(8) NOT NULL DEFAULT (0x0000000000000001);
ALTER TABLE [dbo].[KleinteilKopf] ADD [LS_OhneBeschreibung] BIT NOT NULL DEFAULT (0);
ALTER TABLE [dbo].[KleinteilKopf] ADD [IBAN] VARCHAR(34) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [BIC] VARCHAR(11) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [NichtEUKunde] BIT NOT NULL DEFAULT (0);
ALTER TABLE [dbo].[KleinteilKopf] ADD [Mandatsreferenz] VARCHAR(20) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [AT_KD_SteuerregistrierNr] VARCHAR(30) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [AT_Auftragsreferenz] VARCHAR(30) NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [AuftragsbestaetigungBetrag] FLOAT NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [AuftragsbestaetigungBetrag_0] FLOAT NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [AuftragsbestaetigungBetrag_7] FLOAT NULL;
ALTER TABLE [dbo].[KleinteilKopf] ADD [AuftragsbestaetigungBetrag_16] FLOAT NULL;
ALTER TABLE [dbo].[Kleinteilelemente] ADD [PositionsNummer] INT NULL;
ALTER TABLE [dbo].[Kleinteilelemente] ADD [HKZ] NVARCHAR(4) NULL;
ALTER TABLE [dbo].[Kleinteilelemente] ADD [BestellNummer] NVARCHAR(15) NULL;
ALTER TABLE [dbo].[Kleinteilelemente] ADD [Text1] NVARCHAR(40) NULL;
ALTER TABLE [dbo].[Kleinteilelemente] ADD [Text2] NVARCHAR(40) NULL;
ALTER TABLE [dbo].[Kleinteilelemente] ADD [Text3] NVARCHAR(40) NULL;
ALTER TABLE [dbo].[Kleinteilelemente] ADD [Langtext] NTEXT NULL;
ALTER TABLE [dbo].[Kleinteilelemente] ADD [Ek] FLOAT NULL;
ALTER TABLE [dbo].[Kleinteilelemente] ADD [Vk2] FLOAT NULL;
ALTER TABLE [dbo].[Kleinteilelemente] ADD [Multi] FLOAT NULL;
ALTER TABLE [dbo].[Kleinteilelemente] ADD [Rabatt] FLOAT NULL;
ALTER TABLE [dbo].[Kleinteilelemente] ADD [LohnMinuten] FLOAT NULL;
ALTER TABLE [dbo].[Kleinteilelemente] ADD [Kennziffer] NVARCHAR(2) NULL;
ALTER TABLE [dbo].[Kleinteilelemente] ADD [VonPos] INT NULL;
ALTER TABLE [dbo].[Kleinteilelemente] ADD [BisPos] INT NULL;
ALTER TABLE [dbo].[Kleinteilelemente] ADD [Paket] NVARCHAR(1) NULL;
ALTER TABLE [dbo].[Kleinteilelemente] ADD [Kopieren] BIT NOT NULL DEFAULT (0);
ALTER TABLE [dbo].[Kleinteilelemente] ADD [Gedruckt] BIT NOT NULL DEFAULT (0);
ALTER TABLE [dbo].[Kleinteilelemente] ADD [Verarbeitet] BIT NOT NULL DEFAULT (0);
ALTER TABLE [dbo].[Kleinteilelemente] ADD [Mwst] NVARCHAR(1) NULL;
ALTER TABLE [dbo].[Kleinteilelemente] ADD [Gebucht] BIT NOT NULL DEFAULT (0);
ALTER TABLE [dbo].[Kleinteilelemente] ADD [ReservierungsNummer] NVARCHAR(12) NULL;
ALTER TABLE [dbo].[Kleinteilelemente] ADD [VorgangsArtikel] BIT NOT NULL DEFAULT (0);
ALTER TABLE [dbo].[Kleinteilelemente] ADD [MengenEinheit] NVARCHAR(10) NULL;
ALTER TABLE [dbo].[Kleinteilelemente] ADD [Stueck Lager] FLOAT NULL;
ALTER TABLE [dbo].[Kleinteilelemente] ADD [Lager] INT NULL;
ALTER TABLE [dbo].[Kleinteilelemente] ADD [Kostenstelle] NVARCHAR(30) NULL;
ALTER TABLE [dbo].[Kleinteilelemente] ADD [Besteller] NVARCHAR(30) NULL;
ALTER TABLE [dbo].[Kleinteilelemente] ADD [Bemerkung] NVARCHAR(30) NULL;
ALTER TABLE [dbo].[Kleinteilelemente] ADD [Sachbearbeiter] INT NULL;
ALTER TABLE [dbo].[Kleinteilelemente] ADD [Lieferant] INT NULL;
ALTER TABLE [dbo].[Kleinteilelemente] ADD [BestandNachVK] FLOAT NULL;
ALTER TABLE [dbo].[Kleinteilelemente] ADD [LetzterAbgleich] DATETIME NULL;
ALTER TABLE [dbo].[Kleinteilelemente] ADD [LetzteBearbeitung] DATETIME NULL;
ALTER TABLE [dbo].[Kleinteilelemente] ADD [LG_Buch_Übertragen] BIT NOT NULL DEFAULT (0);
ALTER TABLE [dbo].[Kleinteilelemente] ADD [Gutschein_Erstellt] BIT NOT NULL DEFAULT (0);
ALTER TABLE [dbo].[Kleinteilelemente] ADD [Bestellt] BIT NOT NULL DEFAULT (0);
ALTER TABLE [dbo].[Kleinteilelemente] ADD [Zeitmarke] BINARY(8) NOT NULL DEFAULT (0x0000000000000001);
ALTER TABLE [dbo].[Kleinteilelemente] ADD [BestellMenge] FLOAT NULL;
ALTER TABLE [dbo].[Kleinteilelemente] ADD [Menge_AusLager] FLOAT NULL;
ALTER TABLE [dbo].[Kleinteilelemente] ADD [FilialNr] INT NULL;
ALTER TABLE [dbo].[Kleinteilelemente] ADD [MwstSatz] FLOAT NULL;
GO
-- SArtikel_Suche: the articles under each of their EANs, the ISBN and the further EANs of
-- Artikel_EAN (105 ArtikelSucheSQL finds a title by it before an online search adds one).
CREATE VIEW SArtikel_Suche AS
SELECT a.*, a.ISBN AS EAN FROM Artikel a
UNION ALL
SELECT a.*, e.EAN AS EAN FROM Artikel a INNER JOIN Artikel_EAN e ON e.Artikelident = a.Artikelident
GO
-- TMP_Artikel_LetztImportierte_verarbeiten: the articles an installation's online search took in
-- last (105 modArtikel), numbered per ProgID, for the screens that show them.
IF OBJECT_ID(N'TMP_Artikel_LetztImportierte_verarbeiten') IS NULL
CREATE TABLE [dbo].[TMP_Artikel_LetztImportierte_verarbeiten] (
    [ProgID] NVARCHAR(255) NOT NULL, [LfdNr] INT NOT NULL, [Artikelident] INT NULL, [LieferantNr] INT NULL,
    PRIMARY KEY ([ProgID], [LfdNr]))
GO
-- Artikel_HistoryVerlage / Artikel_HistoryAutoren: the publisher and author names met so far (105
-- adds a new publisher of a title it takes in; 060's main data page offers them).
IF OBJECT_ID(N'Artikel_HistoryVerlage') IS NULL
CREATE TABLE [dbo].[Artikel_HistoryVerlage] ([ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [VerlagBez] NVARCHAR(255) NULL)
GO
IF OBJECT_ID(N'Artikel_HistoryAutoren') IS NULL
CREATE TABLE [dbo].[Artikel_HistoryAutoren] ([ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [AutorName] NVARCHAR(255) NULL)
GO
-- Tables more LiBraS jobs read (python3 ../shared/tools/missing-tables), with the columns their callers use.
-- Publishers' distributors (105 modArtikel adds the one a title names; Adressen.AuslieferungID points at it).
IF OBJECT_ID(N'Adressen_Auslieferungen') IS NULL
CREATE TABLE [dbo].[Adressen_Auslieferungen] ([AuslieferungID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [Bezeichnung] NVARCHAR(100) NULL)
GO
-- The times at which a supplier's orders are sent (020 AdrDetailsLieferant_SendeZeiten).
IF OBJECT_ID(N'Adressen_Lieferanten_SendeZeiten') IS NULL
CREATE TABLE [dbo].[Adressen_Lieferanten_SendeZeiten] (
    [ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [LieferantID] INT NOT NULL, [Zeit] NVARCHAR(10) NULL, [Samstag] BIT NOT NULL DEFAULT (0),
    [PrüfenVerzögerung] INT NULL)
GO
-- Cost centres and further phone numbers of an address (020 Adresse moves them with a new number).
IF OBJECT_ID(N'AdressenKostenstellen') IS NULL
CREATE TABLE [dbo].[AdressenKostenstellen] (
    [ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [AdrGruppe] TINYINT NOT NULL, [AdrNummer] INT NOT NULL, [Kostenstelle] NVARCHAR(30) NULL)
GO
IF OBJECT_ID(N'AdressenTelefon') IS NULL
CREATE TABLE [dbo].[AdressenTelefon] (
    [ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [AdrGruppe] TINYINT NOT NULL, [AdrNummer] INT NOT NULL, [ZeilenNr] INT NULL, [Telefon] NVARCHAR(50) NULL)
GO
-- Departments of the shop (010 AbteilungenView, 020's supplier page).
IF OBJECT_ID(N'Artikel_Abteilungen') IS NULL
CREATE TABLE [dbo].[Artikel_Abteilungen] ([AbteilungNr] INT NOT NULL PRIMARY KEY, [Bezeichnung] NVARCHAR(100) NULL)
GO
-- Changes of an article's blocked fields (060 ArtikelDetailsAuditLog).
IF OBJECT_ID(N'Artikel_AuditLog') IS NULL
CREATE TABLE [dbo].[Artikel_AuditLog] (
    [ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [Artikelident] INT NOT NULL, [Zeit] DATETIME NULL DEFAULT (GETDATE()),
    [Matchcode_Alt] NVARCHAR(100) NULL, [Matchcode_Neu] NVARCHAR(100) NULL, [Matchcode_Blockieren_alt] BIT NULL, [Matchcode_Blockieren_neu] BIT NULL,
    [VK_alt] FLOAT NULL, [VK_neu] FLOAT NULL, [VK_Blockieren_alt] BIT NULL, [VK_Blockieren_neu] BIT NULL,
    [Warengruppe_alt] NVARCHAR(50) NULL, [Warengruppe_Neu] NVARCHAR(50) NULL, [Warengruppe_Blockieren_alt] BIT NULL, [Warengruppe_Blockieren_neu] BIT NULL,
    [Verlag_Alt] NVARCHAR(100) NULL, [Verlag_neu] NVARCHAR(100) NULL, [Verlag_Blockieren_alt] BIT NULL, [Verlag_Blockieren_neu] BIT NULL)
GO
-- Reasons for breaking off an order (010 ArtikelBestellAbbruchView).
IF OBJECT_ID(N'Artikel_BestellAbbruch_Kopf') IS NULL
CREATE TABLE [dbo].[Artikel_BestellAbbruch_Kopf] ([ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [Beschreibung] NVARCHAR(255) NULL, [WeitereOptionen] NVARCHAR(MAX) NULL)
GO
-- Free settings rows of the bibliographic sources, Feld2 naming the source (010 AnablitzView).
IF OBJECT_ID(N'Artikel_Biblo') IS NULL
CREATE TABLE [dbo].[Artikel_Biblo] (
    [ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [Feld2] NVARCHAR(255) NULL)
GO
-- The articles chosen for a label print (060 Artikel, ArtikelEtikettDruck).
IF OBJECT_ID(N'Artikel_DruckStapel') IS NULL
CREATE TABLE [dbo].[Artikel_DruckStapel] ([ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [Artikelident] INT NOT NULL)
GO
-- The column assignments of an Excel article import (060 Artikel_Import), per ImportTyp.
IF OBJECT_ID(N'Artikel_ExcelMitZuweisung') IS NULL
CREATE TABLE [dbo].[Artikel_ExcelMitZuweisung] (
    [ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [ImportTyp] INT NOT NULL, [Bezeichnung] NVARCHAR(100) NULL, [ExcelBez] NVARCHAR(255) NULL,
    [ExcelSpalte] INT NULL, [ArtikelBez] NVARCHAR(255) NULL, [Typ] NVARCHAR(50) NULL, [Laenge] INT NULL)
GO
-- Product-group mappings of the article exports (010 Export_WarGRView).
IF OBJECT_ID(N'Artikel_Export_WarGrMapping') IS NULL
CREATE TABLE [dbo].[Artikel_Export_WarGrMapping] (
    [ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [ExportVariante] NVARCHAR(50) NULL)
GO
-- The branches and their stock of a title (060 ArtikelDetailsFilialBestände, 091 ArtikelBase, 106, 010 Filial_EinstellungenView).
IF OBJECT_ID(N'Artikel_Filialen') IS NULL
CREATE TABLE [dbo].[Artikel_Filialen] ([FilialNr] INT NOT NULL PRIMARY KEY, [Bezeichnung] NVARCHAR(100) NULL)
GO
IF OBJECT_ID(N'Artikel_FilialBestände') IS NULL
CREATE TABLE [dbo].[Artikel_FilialBestände] (
    [FilialNr] INT NOT NULL, [ISBN] VARCHAR(20) NOT NULL, [Bestand] FLOAT NULL, [Reserviert] FLOAT NULL, [Bestellt] FLOAT NULL,
    PRIMARY KEY ([FilialNr], [ISBN]))
GO
-- ISBNs collected for a batch search (105 ArtikelProcedures).
IF OBJECT_ID(N'Artikel_ISBNStapel') IS NULL
CREATE TABLE [dbo].[Artikel_ISBNStapel] ([ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [ISBN] VARCHAR(20) NULL)
GO
-- Further keys of an order line (Art 1: the delivery note number) and further data of an order
-- (Art 1: who booked the goods in, Art 2: who ordered) (060's and 020's order lists).
IF OBJECT_ID(N'Artikel_LieferantBestellungen_Details_SonstKeys') IS NULL
CREATE TABLE [dbo].[Artikel_LieferantBestellungen_Details_SonstKeys] (
    [ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [VorgangNr] INT NOT NULL, [LfdNr] INT NOT NULL, [Art] INT NOT NULL, [SonstKey] NVARCHAR(100) NULL)
GO
IF OBJECT_ID(N'Artikel_LieferantBestellungen_SonstDaten') IS NULL
CREATE TABLE [dbo].[Artikel_LieferantBestellungen_SonstDaten] (
    [ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [VorgangNr] INT NOT NULL, [Art] INT NOT NULL, [Wert] NVARCHAR(MAX) NULL)
GO
-- An article's prices in other currencies (105 clsBaseLiBraSArtikel, 060 ArtikelDetailsSonstWaehrung).
IF OBJECT_ID(N'Artikel_PreiseFremdWährung') IS NULL
CREATE TABLE [dbo].[Artikel_PreiseFremdWährung] (
    [ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [Artikelident] INT NOT NULL, [WKZ] NVARCHAR(10) NULL, [Preis] FLOAT NULL)
GO
-- An article's prices of the price groups 1 to 5 (060 ArtikelDetailsPreisgruppen, 091 ArtikelBase/ArtikelConnect).
IF OBJECT_ID(N'Artikel_Preisgruppen') IS NULL
CREATE TABLE [dbo].[Artikel_Preisgruppen] (
    [Artikelident] INT NOT NULL PRIMARY KEY, [VK_Gruppe1] FLOAT NULL, [VK_Gruppe2] FLOAT NULL, [VK_Gruppe3] FLOAT NULL, [VK_Gruppe4] FLOAT NULL, [VK_Gruppe5] FLOAT NULL)
GO
-- Serial numbers (article keys) under which an article is found (105 ArtikelSucheSQL).
IF OBJECT_ID(N'Artikel_SerienNr') IS NULL
CREATE TABLE [dbo].[Artikel_SerienNr] ([ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [Artikelident] INT NOT NULL, [ArtikelKey] NVARCHAR(100) NULL)
GO
-- Special prices of an article from Von to Bis, and its quantity discounts (091 ArtikelConnect, 060 ArtikelDetailsStaffelrabatt).
IF OBJECT_ID(N'Artikel_Sonderpreise') IS NULL
CREATE TABLE [dbo].[Artikel_Sonderpreise] ([ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [Artikelident] INT NOT NULL, [Von] DATETIME NULL, [Bis] DATETIME NULL, [SonderVK] FLOAT NULL)
GO
IF OBJECT_ID(N'Artikel_StaffelRabatte') IS NULL
CREATE TABLE [dbo].[Artikel_StaffelRabatte] ([ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [Artikelident] INT NOT NULL, [AbMenge] FLOAT NULL, [Rabatt] FLOAT NULL)
GO
-- Sales of an article (Stueck_N), its returns (R_Stueck_N) and the same in value (WStueck_N, R_WStueck_N), N = 0 this year to 4
-- four years back (060 ArtikelDetailsGesamtumsatz/Diagrams, 091 ArtikelBase).
IF OBJECT_ID(N'Artikel_UmsatzZahlen') IS NULL
CREATE TABLE [dbo].[Artikel_UmsatzZahlen] (
    [Artikelident] INT NOT NULL PRIMARY KEY,
    [Stueck_0] FLOAT NULL, [Stueck_1] FLOAT NULL, [Stueck_2] FLOAT NULL, [Stueck_3] FLOAT NULL, [Stueck_4] FLOAT NULL,
    [R_Stueck_0] FLOAT NULL, [R_Stueck_1] FLOAT NULL, [R_Stueck_2] FLOAT NULL, [R_Stueck_3] FLOAT NULL, [R_Stueck_4] FLOAT NULL,
    [WStueck_0] FLOAT NULL, [WStueck_1] FLOAT NULL, [WStueck_2] FLOAT NULL, [WStueck_3] FLOAT NULL, [WStueck_4] FLOAT NULL,
    [R_WStueck_0] FLOAT NULL, [R_WStueck_1] FLOAT NULL, [R_WStueck_2] FLOAT NULL, [R_WStueck_3] FLOAT NULL, [R_WStueck_4] FLOAT NULL)
GO
-- ISBN prefixes of publishers with their name, merger and distributor (105 GetVerlagsBezeichnung,
-- 020 AdrDetailsVerlagszusammenschlüsse) and the prefixes marked as important (060 ArtikelWichtigeVerlageEintragen).
IF OBJECT_ID(N'Artikel_Verlagszuweisung') IS NULL
CREATE TABLE [dbo].[Artikel_Verlagszuweisung] (
    [ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [ISBNPräfix] NVARCHAR(20) NULL, [Bezeichnung] NVARCHAR(100) NULL,
    [AdressGruppe] TINYINT NULL, [AdressNummer] INT NULL, [ZusammenSchluss_AdrNummer] INT NULL, [VerlagzusammenschlussBezeichnung] NVARCHAR(100) NULL,
    [Auslieferung_AdrNummer] INT NULL)
GO
IF OBJECT_ID(N'Artikel_WichtigeVerlage') IS NULL
CREATE TABLE [dbo].[Artikel_WichtigeVerlage] ([ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [ISBNPräfix] NVARCHAR(20) NULL, [Bezeichnung] NVARCHAR(100) NULL)
GO
-- Parameters of a goods-receipt routing step (010 WareneingangWizzardView).
IF OBJECT_ID(N'Artikel_WareneingangWizzard_Par') IS NULL
CREATE TABLE [dbo].[Artikel_WareneingangWizzard_Par] ([ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [SortID] INT NOT NULL, [ParameterTyp] INT NOT NULL, [Parameter] NVARCHAR(MAX) NULL)
GO
-- The indexes of the product groups (060's main data page).
IF OBJECT_ID(N'Artikel_WarGrIndex') IS NULL
CREATE TABLE [dbo].[Artikel_WarGrIndex] ([WarGrIndex] NVARCHAR(5) NOT NULL PRIMARY KEY, [Bezeichnung] NVARCHAR(100) NULL)
GO
-- Subscriptions, their deliveries and the goods received for them (020 Adresse moves them with a new
-- customer number, 060 ArtikelDetailsAbos lists the deliveries, 091 ArtikelBase renames the article in them).
IF OBJECT_ID(N'BuchAbos') IS NULL
CREATE TABLE [dbo].[BuchAbos] (
    [Nummer] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [Art] INT NULL, [Gruppe] TINYINT NULL, [KundenNummer] INT NULL, [L_KundenGruppe] TINYINT NULL,
    [L_KundenNummer] INT NULL, [Suchname] NVARCHAR(40) NULL, [Artikelident] INT NULL, [Stueck] FLOAT NULL, [VK1] FLOAT NULL, [ErfassungsDatum] DATETIME NULL,
    [LSDrucken] BIT NULL, [RGDrucken] BIT NULL, [Abholer] NVARCHAR(100) NULL, [Aktiv] BIT NULL)
GO
IF OBJECT_ID(N'BuchAbos_Vorgänge') IS NULL
CREATE TABLE [dbo].[BuchAbos_Vorgänge] (
    [AboNummer] INT NOT NULL, [LfdNr] INT NOT NULL, [LieferscheinDrucken] BIT NULL, [RechnungDrucken] BIT NULL, [FaelligAm] DATETIME NULL,
    [VerarbeitetAm] DATETIME NULL, [Verarbeitet] BIT NULL, [Preis] FLOAT NULL, [Rechnungsnummer] NVARCHAR(20) NULL, [RechnungsDatum] DATETIME NULL,
    [BearbeitungsDatum] DATETIME NULL, [Ausgabe] NVARCHAR(100) NULL, [Stueck] FLOAT NULL, [AbholscheinDrucken] BIT NULL, [AbholscheinGedruckt] BIT NULL,
    PRIMARY KEY ([AboNummer], [LfdNr]))
GO
IF OBJECT_ID(N'BuchAbos_WarenEingang') IS NULL
CREATE TABLE [dbo].[BuchAbos_WarenEingang] (
    [ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [KundenNummer] INT NULL, [Artikelident] INT NULL, [MatchCode] NVARCHAR(100) NULL)
GO
-- Each opening of the cash drawer with its reason (075 Log).
IF OBJECT_ID(N'Kasse_Schublade_Log') IS NULL
CREATE TABLE [dbo].[Kasse_Schublade_Log] ([ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [Datum] DATETIME NULL, [Reason] NVARCHAR(255) NULL)
GO
-- The customer-service tree and its measurements (020 Adresse moves an address's nodes with a new number).
IF OBJECT_ID(N'KD_Baum') IS NULL
CREATE TABLE [dbo].[KD_Baum] ([BaumID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [ParentID] INT NULL, [Typ] INT NULL, [ObjektID] INT NULL)
GO
IF OBJECT_ID(N'KD_Meßwerte') IS NULL
CREATE TABLE [dbo].[KD_Meßwerte] ([ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [BaumID] INT NULL)
GO
-- Payments on an invoice taken at the till (018 DiverseFunktionen).
IF OBJECT_ID(N'KT_Zahlungen') IS NULL
CREATE TABLE [dbo].[KT_Zahlungen] (
    [Kopfnummer] INT NOT NULL, [LaufendeNummer] INT NOT NULL, [Datum] DATETIME NULL, [Betrag] FLOAT NULL, [Bemerkung] NVARCHAR(255) NULL,
    PRIMARY KEY ([Kopfnummer], [LaufendeNummer]))
GO
-- Work tables of a workstation (ProgID): the batch reservation of 060 ArtikelBestellen and the
-- articles imported last (060 ArtikelImportHistory keeps the latest 50).
IF OBJECT_ID(N'L_SQL_ArtikelStapelReservierung_Neu') IS NULL
CREATE TABLE [dbo].[L_SQL_ArtikelStapelReservierung_Neu] ([ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [ProgID] NVARCHAR(255) NULL, [Artikelident] INT NULL)
GO
IF OBJECT_ID(N'L_SQL_LetzteImportierteArtikel') IS NULL
CREATE TABLE [dbo].[L_SQL_LetzteImportierteArtikel] ([ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [ProgID] NVARCHAR(255) NULL, [Artikelident] INT NULL)
GO
-- The VAT rates (060 ArtikelDetailsBundle: MwSt as a fraction); a fresh installation holds the German full and reduced rate.
IF OBJECT_ID(N'MWST_Sätze') IS NULL
CREATE TABLE [dbo].[MWST_Sätze] ([ID] INT NOT NULL PRIMARY KEY, [MwSt] FLOAT NULL)
GO
INSERT INTO MWST_Sätze (ID, MwSt) VALUES (1, 0.19), (2, 0.07)
GO
-- Till sales of articles not kept in stock, per day (018 klsDaten_Vorgänge).
IF OBJECT_ID(N'NichtLagerUmsatzStatistik') IS NULL
CREATE TABLE [dbo].[NichtLagerUmsatzStatistik] (
    [ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [Datum] DATETIME NULL, [ArtikelIdent] INT NULL, [Menge] FLOAT NULL, [MWST] NVARCHAR(5) NULL,
    [VK] FLOAT NULL, [Vorgang] NVARCHAR(20) NULL, [KassenNr] INT NULL)
GO
-- The rounding tables of the own product groups (010 Warengruppen_EigeneViewModel).
IF OBJECT_ID(N'Rundungstabelle_Kopf') IS NULL
CREATE TABLE [dbo].[Rundungstabelle_Kopf] ([ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [Bezeichnung] NVARCHAR(100) NULL)
GO
-- School-book orders, their lines and the credit of teaching aids (018 Reservierungen and
-- klsDaten_Vorgänge at the till, 020 Adresse and AdrDSGVO).
IF OBJECT_ID(N'Schulbuch_Kopf') IS NULL
CREATE TABLE [dbo].[Schulbuch_Kopf] ([Nummer] NVARCHAR(20) NOT NULL PRIMARY KEY, [Gruppe] TINYINT NULL, [KundenNummer] INT NULL, [AbgeholtAm] DATETIME NULL)
GO
IF OBJECT_ID(N'Schulbuch_Elemente') IS NULL
CREATE TABLE [dbo].[Schulbuch_Elemente] (
    [ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [KopfNummer] NVARCHAR(20) NOT NULL, [ISBN] VARCHAR(20) NULL, [Matchcode] NVARCHAR(100) NULL, [Stueck] FLOAT NULL)
GO
IF OBJECT_ID(N'Schulbuch_Lehrmittel') IS NULL
CREATE TABLE [dbo].[Schulbuch_Lehrmittel] (
    [ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [SchulbuchNummer] NVARCHAR(20) NULL, [Betrag] FLOAT NULL, [Mwst] NVARCHAR(5) NULL,
    [Bemerkung] NVARCHAR(255) NULL, [Erledigt] BIT NOT NULL DEFAULT (0))
GO
-- A customer's support tickets (020 AdrDetailsSupportTickets; PersonalNr: the employee address of group 4).
IF OBJECT_ID(N'Ticket_Supporttickets') IS NULL
CREATE TABLE [dbo].[Ticket_Supporttickets] (
    [ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [KundenNr] INT NULL, [PersonalNr] INT NULL, [TicketStatus] NVARCHAR(50) NULL, [Prioritaet] NVARCHAR(50) NULL,
    [Erstellungsdatum] DATETIME NULL, [LetzteAenderung] DATETIME NULL, [Typ] NVARCHAR(50) NULL, [Beschreibung] NVARCHAR(MAX) NULL, [Geloest] BIT NULL,
    [SupportBemerkung] NVARCHAR(MAX) NULL)
GO
-- The lines of an electronic delivery note a workstation books in (105 ArtikelProcedures).
IF OBJECT_ID(N'TMPArtikelWareneingang') IS NULL
CREATE TABLE [dbo].[TMPArtikelWareneingang] ([ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [ProgID] NVARCHAR(255) NULL, [ELSID] INT NULL)
GO
-- Postcodes with their places (010 vorschlagOrtPLZView, 020 AdrPLZOrt), the labels of the user fields
-- (020's batch and selection screens, 030's data sheet), the saved extended search filters (040
-- AdrEingrenzFilterErweitert) and an address's turnover with its view (020 Adresse statistics): as in database/Quatero.sql.
IF OBJECT_ID(N'AdressenPLZ') IS NULL
CREATE TABLE AdressenPLZ (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [PLZ] nvarchar(10) NULL, [Ort] nvarchar(50) NULL, [Vorwahl] nvarchar(10) NULL, [Eigen] bit NULL, [Version] float NULL)
GO
IF OBJECT_ID(N'AdressenUserdefBezeichnung') IS NULL
CREATE TABLE AdressenUserdefBezeichnung (
    [Gruppe] tinyint NOT NULL, [Nummer] int NOT NULL, [Bezeichnung] nvarchar(50) NULL,
    PRIMARY KEY ([Gruppe], [Nummer]))
GO
IF OBJECT_ID(N'AdrSuchErweitertEingrenzungen') IS NULL
CREATE TABLE AdrSuchErweitertEingrenzungen (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Global] bit NULL, [RechnerId] nvarchar(128) NULL, [Bezeichnung] nvarchar(100) NULL, [Gruppe] tinyint NULL, [UnterGruppe] int NULL,
    [UmsatzNettoVon] float NULL, [UmsatzNettoBis] float NULL, [UmsatzDatumText] nvarchar(50) NULL,
    [UmsatzDatumVon] datetime NULL, [UmsatzDatumBis] datetime NULL, [UmsatzInclFremd] bit NULL,
    [FilterFeldStr1] nvarchar(max) NULL, [FilterFeldStr2] nvarchar(max) NULL, [FilterFeldStr3] nvarchar(max) NULL,
    [FilterFeldStr4] nvarchar(max) NULL, [FilterFeldStr5] nvarchar(max) NULL, [FilterFeldStr6] nvarchar(max) NULL,
    [SortierOptionStr1] nvarchar(max) NULL, [SortierOptionStr2] nvarchar(max) NULL,
    [FilterInteresseStr1] nvarchar(max) NULL, [FilterInteresseStr2] nvarchar(max) NULL,
    [FilterInteresseStr3] nvarchar(max) NULL, [FilterInteresseStr4] nvarchar(max) NULL)
GO
IF OBJECT_ID(N'Adressenstatistik') IS NULL
CREATE TABLE Adressenstatistik (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [AdrGruppe] tinyint NOT NULL, [AdrNummer] int NOT NULL,
    [Datum] datetime NULL, [Quelle] int NULL, [VorgangsTyp] int NULL, [VorgangsNr] nvarchar(20) NULL, [RechnungsNr] nvarchar(20) NULL,
    [Netto] float NULL, [Brutto] float NULL, [Bezeichnung] nvarchar(100) NULL,
    [VerrechnungMit_AdrGruppe] tinyint NULL, [VerrechnungMit_AdrNummer] int NULL)
GO
CREATE VIEW AdressenStatistikView AS
SELECT s.AdrGruppe, s.AdrNummer, s.Datum, s.Quelle, s.VorgangsTyp, s.VorgangsNr, s.RechnungsNr, s.Netto, s.Brutto, s.Bezeichnung,
       s.ID AS StatistID, s.VerrechnungMit_AdrGruppe, s.VerrechnungMit_AdrNummer,
       r.Zahlungsziel AS Zahlziel, DATEADD(day, ISNULL(r.Zahlungsziel, 0), r.RechDatum) AS Fällig,
       ISNULL((SELECT SUM(b.Betrag) FROM DebiVerw_Buchungen b WHERE b.RechNr = s.RechnungsNr AND b.OPBerechnung = 1), 0) * -1 AS Offen1,
       CASE WHEN DATEADD(day, ISNULL(r.Zahlungsziel, 0), r.RechDatum) < GETDATE()
             AND ISNULL((SELECT SUM(b.Betrag) FROM DebiVerw_Buchungen b WHERE b.RechNr = s.RechnungsNr AND b.OPBerechnung = 1), 0) <> 0
            THEN 1 ELSE 0 END AS Überfällig,
       CASE WHEN ISNULL(s.VerrechnungMit_AdrNummer, 0) = 0 THEN 1 ELSE 0 END AS IstEigen,
       ISNULL((SELECT SUM(b.Betrag) FROM DebiVerw_Buchungen b WHERE b.RechNr = s.RechnungsNr AND b.OPBerechnung = 1), 0) * -1 AS Offen,
       CASE WHEN EXISTS (SELECT r.RechNr FROM DebiVerw_Rechnungen r WHERE r.RechNr = s.RechnungsNr AND DATEADD(day, ISNULL(r.Zahlungsziel, 0), r.RechDatum) < GETDATE())
            THEN ISNULL((SELECT SUM(b.Betrag) FROM DebiVerw_Buchungen b WHERE b.RechNr = s.RechnungsNr AND b.OPBerechnung = 1), 0) * -1 ELSE 0 END AS FälligBetrag,
       (SELECT COUNT(*) FROM DebiVerw_Buchungen b WHERE b.RechNr = s.RechnungsNr AND b.KontoEvrovan = 'Mahngebühr' AND b.Betrag <= 0) AS Mahnstufe
FROM Adressenstatistik s LEFT JOIN DebiVerw_Rechnungen r ON r.RechNr = s.RechnungsNr
GO
-- The addresses of a form letter, per computer (020 AdrStapelSerienbrief writes them for the word processor).
IF OBJECT_ID(N'AdressenWord') IS NULL
CREATE TABLE [dbo].[AdressenWord] (
    [ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [RechnerId] NVARCHAR(128) NOT NULL, [Nummer] INT NULL, [SuchName] NVARCHAR(40) NULL, [UnterGruppe] INT NULL,
    [Anrede] NVARCHAR(50) NULL, [Anrede_Titel] NVARCHAR(50) NULL, [Name1] NVARCHAR(100) NULL, [Name2] NVARCHAR(100) NULL, [Straße] NVARCHAR(100) NULL,
    [Land] NVARCHAR(50) NULL, [PLZ] NVARCHAR(10) NULL, [Ort] NVARCHAR(50) NULL, [Telefon] NVARCHAR(50) NULL, [Fax] NVARCHAR(50) NULL, [eMail] NVARCHAR(100) NULL,
    [SMS] NVARCHAR(50) NULL, [Briefanrede] NVARCHAR(100) NULL, [zuHänden] NVARCHAR(100) NULL, [BankName] NVARCHAR(100) NULL, [BLZ] NVARCHAR(20) NULL,
    [BankKontoNummer] NVARCHAR(30) NULL, [IBAN] NVARCHAR(34) NULL, [BIC] NVARCHAR(11) NULL, [SEPAMandatsreferenz] NVARCHAR(50) NULL, [KontoInhaber] NVARCHAR(100) NULL,
    [BankeinzugText] NVARCHAR(50) NULL,
    [Userdef1] NVARCHAR(255) NULL, [Userdef2] NVARCHAR(255) NULL, [Userdef3] NVARCHAR(255) NULL, [Userdef4] NVARCHAR(255) NULL, [Userdef5] NVARCHAR(255) NULL,
    [Userdef6] NVARCHAR(255) NULL, [Userdef7] NVARCHAR(255) NULL, [Userdef8] NVARCHAR(255) NULL, [Userdef9] NVARCHAR(255) NULL, [Userdef10] NVARCHAR(255) NULL,
    [Userdef11] NVARCHAR(255) NULL, [Userdef12] NVARCHAR(255) NULL, [AdrGruppe] TINYINT NULL, [AdrNummer] INT NULL, [Bemerkung] NVARCHAR(MAX) NULL)
GO
-- The opening, closing and payment texts (Kennung 11, 21, 31) an address chooses (020 AdrDetailsTexte), as in database/Quatero.sql.
IF OBJECT_ID(N'VorSchlussText') IS NULL
CREATE TABLE [dbo].[VorSchlussText] (
    [Nummer] CHAR(5) NOT NULL, [Kennung] TINYINT NOT NULL, [Bezeichnung] VARCHAR(MAX) NULL, [Text] NTEXT NULL,
    CONSTRAINT [PK_VorSchlussText] PRIMARY KEY ([Nummer], [Kennung]))
GO
-- Publisher numbers with the length of their country code (105 clsEAN, modArtikel).
IF OBJECT_ID(N'VerlagsNummern') IS NULL
CREATE TABLE [dbo].[VerlagsNummern] ([VerlagsNr] NVARCHAR(20) NOT NULL PRIMARY KEY, [LandKZLänge] INT NULL)
GO
-- Packagings for shipping (010 VerpackungenView).
IF OBJECT_ID(N'Verpackungen') IS NULL
CREATE TABLE [dbo].[Verpackungen] ([ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [Bezeichnung] NVARCHAR(100) NULL, [Breite] FLOAT NULL, [Höhe] FLOAT NULL, [Tiefe] FLOAT NULL, [Gewicht] FLOAT NULL)
GO
-- Own product groups assigned to the KNO groups a wholesaler delivers (010 Warengruppen_ZuordnungView).
IF OBJECT_ID(N'WarGrZuordnung_LiBraS_KNO') IS NULL
CREATE TABLE [dbo].[WarGrZuordnung_LiBraS_KNO] (
    [ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [WarGr_LiBraS] NVARCHAR(50) NULL, [VonWarGrIndexCD] NVARCHAR(10) NULL, [BisWarGrIndexCD] NVARCHAR(10) NULL,
    [WarGrIndex_Libras] NVARCHAR(10) NULL, [WarGr_KNO] NVARCHAR(50) NULL)
GO
-- Issue 25 (H8): what 067's order jobs need.
-- GetMWSTFaktor (025 ArtikelBestellungen.CopyArtikelBundleInfoToBestVorgang): the VAT rate of a tax key as a
-- fraction, as GlobalVar.GetMWSTFaktor gives it: 1 full rate, 2 reduced rate (settings MwSt_voll / MwSt_halb,
-- in percent; 19 and 7 where unset), any other key 0.
CREATE FUNCTION dbo.GetMWSTFaktor (@MWST TINYINT) RETURNS FLOAT AS
BEGIN
    RETURN CASE @MWST
        WHEN 1 THEN ISNULL((SELECT CAST(CAST(Wert AS NVARCHAR(50)) AS FLOAT) FROM Vorgaben WHERE Feldname = 'MwSt_voll'), 19) / 100.0
        WHEN 2 THEN ISNULL((SELECT CAST(CAST(Wert AS NVARCHAR(50)) AS FLOAT) FROM Vorgaben WHERE Feldname = 'MwSt_halb'), 7) / 100.0
        ELSE 0 END
END
GO
-- Order numbers: normal orders count up from the highest (MaxVorgangNr + 1), batch orders down from the lowest
-- (MinVorgangNr - 1), and the order lists take VorgangNr > 0. Order 0, between the two, is the installation's first
-- row, so both queries answer 0 on a database without orders.
INSERT INTO [dbo].[Artikel_LieferantBestellungen] ([VorgangNr], [AnfrageNr], [VerkehrsNrAusAdresse], [Bezahlt], [Bezahlen], [FiBuGebucht], [VVABestellungen])
SELECT 0, 0, 0, 0, 0, 0, 0 WHERE NOT EXISTS (SELECT 1 FROM [dbo].[Artikel_LieferantBestellungen]);
GO
