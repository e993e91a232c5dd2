-- Schema of the Quatero database (default name "evrovan"), in T-SQL, in its plainest working form:
-- the tables, views and procedures that the code reads and writes. Columns come from the
-- TableAdapters' table mappings and commands and from the SQL in the code. Grows with the parts.
-- Create an empty database: mono bin/SqlServer/SqlServer.exe create <data dir>/evrovan.db database/Quatero.sql

-- Settings of the program: one row per setting (Vorgabe, 068), Wert as text.
CREATE TABLE Vorgaben (
    [Feldname] nvarchar(255) NOT NULL PRIMARY KEY,
    [Wert] ntext NULL)
GO
-- Access rights of the program's users (ZugriffRecht, 049): one row per user (Nummer) and right.
CREATE TABLE ZugriffsRechte (
    [Nummer] int NOT NULL,
    [RechtID] int NOT NULL,
    [Berechtigt] bit NOT NULL DEFAULT (0),
    PRIMARY KEY ([Nummer], [RechtID]))
GO
-- issue 22: the access rights' names for the rights page (frmZugriffRecht, 049): one row per right
-- of ZugriffRecht.ZurgriffsRechtTyp (its ID, its name as the description, sorted by ID).
CREATE TABLE ZugriffsRechteBeschreibung (
    [ID] int NOT NULL PRIMARY KEY, [Beschreibung] nvarchar(255) NULL, [Hilfetext] nvarchar(max) NULL,
    [SortID] int NULL, [Anzeigen] bit NOT NULL DEFAULT (1))
GO
INSERT INTO ZugriffsRechteBeschreibung (ID, Beschreibung, SortID, Anzeigen) VALUES
    (1, N'EKPreise ansehen', 1, 1), (2, N'EKPreise bearbeiten', 2, 1), (3, N'VKbearbeiten', 3, 1),
    (4, N'Artikel öffnen', 4, 1), (5, N'Kasse', 5, 1), (8, N'Administration', 8, 1),
    (9, N'Zugriffrechte bearbeiten', 9, 1), (10, N'Benutzer bearbeiten', 10, 1), (11, N'Kasse Storno', 11, 1),
    (12, N'Wärmebedarfsberechnung', 12, 1), (13, N'Heizkörper Auslegung', 13, 1), (14, N'Einrohr Auslegung', 14, 1),
    (15, N'Flächenauszug Fußbodenheizung', 15, 1), (16, N'Rohrnetzberechnung Zweirohr', 16, 1),
    (17, N'Brauchwasser Berechnung', 17, 1), (18, N'Abwasser Berechnung', 18, 1), (19, N'Adreß Kundendatei', 19, 1),
    (20, N'Artikel Leistungstexte', 20, 1), (21, N'DataNorm', 21, 1), (22, N'Zusatzmodul Kundendienst', 22, 1),
    (23, N'MESS Schnittstelle', 23, 1), (24, N'Rapport Regieaufträge', 24, 1), (25, N'Energieberatung', 25, 1),
    (26, N'Objektverwaltung Auftragsbearbeitung', 26, 1), (27, N'Planung Projektierung', 27, 1),
    (28, N'GAEB Verarbeitung', 28, 1), (29, N'Preisspiegel', 29, 1), (30, N'Kalkulation Überschußrechnung', 30, 1),
    (31, N'Kalkulation Deckungsbeitrag', 31, 1), (32, N'Bestellung Bestellüberwachung', 32, 1),
    (33, N'Warenlogistik Lagerführung', 33, 1), (34, N'Aufmaßerfassung', 34, 1),
    (35, N'Objektüberwachung Baustellenfortschreibung', 35, 1), (36, N'Statistik Objektüberwachung', 36, 1),
    (37, N'Kreditoren', 37, 1), (38, N'Debitoren', 38, 1), (39, N'Kassenbuch Zahlungsverkehr', 39, 1),
    (40, N'Terminplaner', 40, 1), (41, N'Personal ansehen', 41, 1), (42, N'Barcode Verarbeitung', 42, 1),
    (43, N'ProgrammeinstellungenÄndern', 43, 1), (44, N'TabellenBearbeiten', 44, 1),
    (45, N'Menü Vorgabewerte', 45, 1), (46, N'Auftragsbearbeitung Löschen', 46, 1),
    (47, N'Regieaufträge Löschen', 47, 1), (48, N'Kalkulation Prüfen', 48, 1),
    (49, N'KontrollAufmaßErstellen', 49, 1), (50, N'ArbeitszeitenPrüfen', 50, 1),
    (51, N'ArbeitszeitenAusdrucke', 51, 1), (52, N'ArbeitszeitenErfassen', 52, 1),
    (53, N'ArbeitszeitenAbschluss', 53, 1), (54, N'Mareon Webserver Schnittstelle', 54, 1),
    (55, N'EVROVANPocket', 55, 1), (56, N'Notebook', 56, 1), (57, N'FormularGestaltung', 57, 1),
    (58, N'Profit Info Zentrum', 58, 1), (59, N'ELO Archivierung', 59, 1), (60, N'Zeiterfassung Neu', 60, 1),
    (61, N'Adreß Kundendatei bearbeiten', 61, 1), (62, N'RechnungBearbeitungssperreAufheben', 62, 1),
    (63, N'Mahnwesen', 63, 1), (64, N'FIBU', 64, 1), (65, N'ABAonline', 65, 1), (66, N'Schnittstellen', 66, 1),
    (67, N'TomTom', 67, 1), (68, N'TomTomFahrzeuge', 68, 1), (69, N'AdressenStapelButton', 69, 1),
    (70, N'Dashboard', 70, 1), (71, N'KIS', 71, 1), (72, N'TerminplanerTermineVerändern', 72, 1),
    (73, N'AdressenOutlookExport', 73, 1), (74, N'AbfrageWizard', 74, 1), (75, N'Docbox', 75, 1),
    (76, N'ZUGFeRD', 76, 1), (80, N'Kreditoren ZahlungGesperrt Setzen', 80, 1),
    (81, N'Kreditoren ZahlungGesperrt Entfernen', 81, 1), (82, N'Werkzeugverwaltung', 82, 1),
    (83, N'ChefKnopf', 83, 1), (84, N'MobZEGeraete', 84, 1), (85, N'MobZEAdmintool', 85, 1),
    (95, N'Artikel Bearbeiten', 95, 1), (96, N'Kundendienst Bearbeiten', 96, 1), (97, N'RechnungLöschen', 97, 1)
GO
-- Number ranges per client (Nummernkreise, 049); the last number given of each kind.
CREATE TABLE Nummernkreise (
    [Mandant] int NOT NULL PRIMARY KEY,
    [Bezeichnung] nvarchar(50) NULL,
    [RechnungsNummer] nvarchar(20) NULL, [AngebotsNummer] nvarchar(20) NULL, [AuftragsNummer] nvarchar(20) NULL,
    [LieferscheinNummer] nvarchar(20) NULL, [GutschriftsNummer] nvarchar(20) NULL, [VorgangsNummer] nvarchar(20) NULL,
    [WartungsRechnungsNummer] nvarchar(20) NULL, [ArbeitsAuftragsNummer] nvarchar(20) NULL, [OnlineNummer] nvarchar(20) NULL,
    [WartungsAuftragsNummer] nvarchar(20) NULL, [KassenGutschriftNummer] nvarchar(20) NULL, [BestellVorgangsNummer] nvarchar(20) NULL,
    [PreisSpiegelNummer] nvarchar(20) NULL, [KassenBeleg] nvarchar(20) NULL, [ProjektauftragsNummer] nvarchar(20) NULL,
    [KreditorenBelegNummer] nvarchar(20) NULL)
GO
-- Cost bookings of projects (Kostenüberwachung, 073 and 002).
CREATE TABLE Projekt_Kostenstellen (
    [Art] varchar(1) NOT NULL,
    [ProjektNr] varchar(10) NOT NULL,
    [LfdNr] int NOT NULL,
    [BuchungsDatum] datetime NULL, [DatumString] nvarchar(20) NULL, [KST] nvarchar(10) NULL, [KostenArt] smallint NULL,
    [Einzelpreis] float NULL, [BruttoEinzelpreis] float NULL, [Bemerkung] ntext NULL, [BemerkungIntern] nvarchar(50) NULL,
    [RessID] int NULL, [Menge] float NULL, [ArtikelIdent] int NULL,
    [Von] datetime NULL, [Bis] datetime NULL, [abgeschlossen] bit NULL, [geprüft] bit NULL,
    [HKZ] nvarchar(50) NULL, [BestellNr] nvarchar(50) NULL,
    PRIMARY KEY ([Art], [ProjektNr], [LfdNr]))
GO
-- Addresses (022, 089), articles (051) and resources/users (057, 049), from their TableAdapters.
CREATE TABLE Adressen (
    [Nummer] int NOT NULL,
    [SuchName] varchar(255),
    [Name1] varchar(255),
    [Name2] varchar(255),
    [Straße] varchar(255),
    [Land] varchar(255),
    [PLZ] varchar(255),
    [Ort] varchar(255),
    [Telefon] varchar(255),
    [Gruppe] tinyint NOT NULL,
    [Anrede] varchar(255),
    [zuHänden] varchar(255),
    [Handy] varchar(255),
    [UnterGruppe] smallint,
    [Fax] varchar(255),
    [eMail] varchar(255),
    [Briefanrede] varchar(255),
    [Bemerkung] ntext,
    [SonderBemerkung] ntext,
    [Anlagedatum] datetime,
    [Markiert] bit,
    [BankName] varchar(255),
    [BLZ] int,
    [BankKontoNummer] varchar(255),
    [KontoInhaber] varchar(255),
    [Bankeinzung] bit,
    [Bonität] tinyint,
    [Bearbeiter] varchar(255),
    [Rabatt] float,
    [Zahlungsfrist] smallint,
    [Skontofrist] smallint,
    [Skonto] float,
    [Regie_Zahlungsfrist] smallint,
    [Regie_Skontofrist] smallint,
    [Regie_Skonto] float,
    [Mahnen] bit,
    [PreisGruppe] varchar(255),
    [Stundenlohn] money,
    [LohnkostenProStunde] money,
    [VerrechnungssatzProStunde] money,
    [FibuKontonummer] varchar(255),
    [Währungskennzeichen] varchar(255),
    [Rechnungskopien] smallint,
    [Fahrtzone] int,
    [GegenKonto] varchar(255),
    [MwSt] smallint,
    [MwStSatz] float,
    [SchlussTextNummer] nvarchar(255),
    [ProvisionsSatz] float,
    [Breitengrad] int,
    [Langengrad] int,
    [VertretenDurch] nvarchar(255),
    [Name3] nvarchar(255),
    [Website] nvarchar(255),
    [IBAN] nvarchar(255),
    [BIC] nvarchar(255),
    [UStIdNr] nvarchar(255),
    [Mandatsnummer] nvarchar(255),
    [MandatsDatum] datetime,
    [Lastschriftsequenz] nvarchar(255),
    [GläubigerIDLieferant] nvarchar(255),
    [ZahlTextNummer] nvarchar(255),
    [Meldung] nvarchar(255),
    [ZahlzielZuMonatsende] bit,
    [SkontozielZuMonatsende] bit,
    [Regie_ZahlzielZuMonatsende] bit,
    [Regie_SkontozielZuMonatsende] bit,
    [VKKalkulationsFaktor] float,
    [VKKalkulationsTyp] tinyint,
    [BankeinzugNurWartungsrechnung] bit,
    [BreitengradLangengradCheckSumme] int,
    [Steuernummer] nvarchar(255),
    [DSGVO_Vom] datetime,
    [Terminart] int,
    [ArbeitszeitArt] tinyint,
    [Meldung2] nvarchar(255),
    [RechnungsMail] nvarchar(255),
    [UnsereAdressNr] nvarchar(255),
    [ElektronRechArt] int,
    PRIMARY KEY ([Gruppe], [Nummer]))
GO
CREATE TABLE Artikel (
    [Nummer] int IDENTITY(1,1) PRIMARY KEY,
    [BestellNr] varchar(255),
    [HKZ] varchar(255),
    [ArtikelNummer] varchar(255),
    [Text1] varchar(255),
    [Text2] varchar(255),
    [Text3] varchar(255),
    [PreisPer] smallint,
    [MengenEinheit] varchar(255),
    [MatchCode] varchar(255),
    [Brutto] float,
    [Netto] float,
    [Werks] float,
    [LohnMinuten] float,
    [EKMulti] float,
    [VKMulti] float,
    [Verarbeit1] varchar(255),
    [Verarbeit2] varchar(255),
    [RabattGr] varchar(255),
    [HauptWarenGruppe] varchar(255),
    [UnterWarenGruppe] varchar(255),
    [EK] float,
    [VKZuschlag] float,
    [VKListe] float,
    [EKFest] bit,
    [VKListeFest] bit,
    [VKZuschlagFest] bit,
    [AnlageDatum] datetime,
    [AenderungsDatum] datetime,
    [PreisAenderungsDatum] datetime,
    [BewegungsDatum] datetime,
    [TextKz] smallint,
    [LangTextSchluessel] varchar(255),
    [AlternativeArtikelNr] varchar(255),
    [KatalogSeite] varchar(255),
    [CU] varchar(255),
    [CU_Kz] smallint,
    [CU_Gewicht] float,
    [EuroArtikelNr] varchar(255),
    [AnbindungsNr] varchar(255),
    [KostenArt] smallint,
    [VerpackungsMenge] smallint,
    [RevKürzel] varchar(255),
    [RevNummer] varchar(255),
    [EigenerTextVorhanden] bit,
    [Verkauft] float,
    [SuchWortSatzNummer] int,
    [DurchSchnittsPreis] float,
    [Kennung] int,
    [LetztEKDatum] datetime,
    [Mwst] varchar(255),
    [Bestellen_BeiHkz] varchar(255),
    [LohnMinutenManuell] bit,
    [LangTextDisabled] bit,
    [LetzterEk] float,
    [HerstellerNr] varchar(255),
    [ZuschlGr] varchar(255),
    [LangTextImmerDrucken] bit,
    [WurdeVerkauft] bit,
    [EigeneLohnminuten] float,
    [LetzterBrutto] float,
    [LetzterNetto] float,
    [LetzterWerks] float,
    [LetztePreispflege] datetime,
    [LetzterEKMulti] float,
    [Kostenstelle] varchar(255),
    [RegieZuschlagsMultiFest] float,
    [AuftragZuschlagsMultiFest] float,
    [ArtikelMemo] ntext,
    [Para35Anteil] float,
    [Gelöscht] bit,
    [LöschDatum] datetime,
    [Gewicht] float,
    [ZollNummer] varchar(255),
    [eCIATss] varchar(255),
    [PraefUrsprung] varchar(255),
    [HandelUrsprung] varchar(255),
    [HauptArtikel] bit,
    [Notiz_anzeigen] bit)
GO
CREATE TABLE pm_Ressourcen (
    [RessourceID] int NOT NULL PRIMARY KEY,
    [Bezeichnung] nvarchar(255),
    [Norm_Benutzung] float,
    [Max_Benutzung] float,
    [Rüstzeit] float,
    [RessArt] int,
    [AngestelltenNr] nvarchar(255),
    [OrtID] int,
    [IstGruppe] bit,
    [PersonalNr] nvarchar(255),
    [IstProgBenutzer] bit,
    [LohnProStunde] float,
    [TPanzeigen] bit,
    [Farbe] varchar(255),
    [SortID] smallint,
    [Mandant] int,
    [IstVerwaltung] bit,
    [IstSupport] bit)
GO
-- KÜ_AddSatz (073): a new cost booking of a project; @LfdNr gives its running number.
CREATE PROCEDURE [dbo].[KÜ_AddSatz] @Art varchar(1), @ProjektNr varchar(10), @LfdNr int OUTPUT
AS
BEGIN
    SET NOCOUNT ON
    SELECT @LfdNr = ISNULL(MAX(LfdNr), 0) + 1 FROM Projekt_Kostenstellen WHERE Art = @Art AND ProjektNr = @ProjektNr
    INSERT INTO Projekt_Kostenstellen (Art, ProjektNr, LfdNr, BuchungsDatum) VALUES (@Art, @ProjektNr, @LfdNr, GETDATE())
END
GO
-- Rows of a fresh installation: the database version that MainFormProg.VersionChecken (094)
-- compares with the program's, client 1, and user 1 (no password) with all rights.
INSERT INTO Vorgaben (Feldname, Wert) VALUES (N'Version', N'2021,015')
INSERT INTO Nummernkreise (Mandant, Bezeichnung) VALUES (1, N'Mandant 1')
INSERT INTO pm_Ressourcen (RessourceID, Bezeichnung, IstGruppe, IstProgBenutzer, TPanzeigen, Mandant, IstVerwaltung, IstSupport)
    VALUES (1, N'Administrator', 0, 1, 1, 1, 1, 0)
DECLARE @Recht int = 1
WHILE @Recht <= 200
BEGIN
    INSERT INTO ZugriffsRechte (Nummer, RechtID, Berechtigt) VALUES (1, @Recht, 1)
    SET @Recht = @Recht + 1
END
GO

-- T-SQL tables behind the typed DataSets of 057_QuateroBasisDataSets.

-- Kleinteil_Checklisten (typed DataSet KT_Checklisten in 057_QuateroBasisDataSets)
CREATE TABLE [dbo].[Kleinteil_Checklisten] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [Auswahl] BIT NOT NULL,
    [AuftragNr] VARCHAR(10) NOT NULL,
    [AnlageID] INT NOT NULL,
    [ChecklistenID] INT NOT NULL,
    [ChecklistenObjektID] INT NOT NULL,
    CONSTRAINT [PK_Kleinteil_Checklisten] PRIMARY KEY ([ID])
);
GO

-- ZF_Personal_SollArbeitszeiten (typed DataSet ZFPersonalSollArbeitszeit in 057_QuateroBasisDataSets)
CREATE TABLE [dbo].[ZF_Personal_SollArbeitszeiten] (
    [AdrGruppe] SMALLINT NOT NULL,
    [AdrNummer] INT NOT NULL,
    [ModellID] INT NOT NULL,
    [Jahr] SMALLINT NOT NULL,
    [StundenProTag] FLOAT NULL,
    [UrlaubÜbertrag] FLOAT NULL,
    [UrlaubNeu] FLOAT NULL,
    [uebertrag] FLOAT NULL,
    [ÜStdÜbertrag] FLOAT NULL,
    [MonatsSollAZ] FLOAT NULL,
    [FeiertageBezahlen] BIT NOT NULL,
    CONSTRAINT [PK_ZF_Personal_SollArbeitszeiten] PRIMARY KEY ([AdrGruppe], [AdrNummer], [ModellID], [Jahr])
);
GO

-- ZeitErf_WochenModell (typed DataSet ZFWochenModelleTable in 057_QuateroBasisDataSets)
CREATE TABLE [dbo].[ZeitErf_WochenModell] (
    [WochenModellID] INT IDENTITY(1,1) NOT NULL,
    [WochenID] INT NULL,
    [Wochentag] TINYINT NULL,
    [KategorieID] TINYINT NULL,
    [Pause] FLOAT NULL,
    [ZeitenWerteID] INT NULL,
    [Aktiviert] BIT NULL,
    [Beginn] DATETIME NULL,
    [Ende] DATETIME NULL,
    CONSTRAINT [PK_ZeitErf_WochenModell] PRIMARY KEY ([WochenModellID])
);
GO

-- Telefon (typed DataSet tblAdressenTelefon in 057_QuateroBasisDataSets)
CREATE TABLE [dbo].[Telefon] (
    [AdrNummer] INT NOT NULL,
    [Bezeichnung] VARCHAR(MAX) NULL,
    [Telefon] VARCHAR(MAX) NULL,
    [AdrGruppe] TINYINT NOT NULL,
    [ZeilenNr] SMALLINT NOT NULL,
    [Typ] TINYINT NULL,
    [ID] INT IDENTITY(1,1) NOT NULL,
    CONSTRAINT [PK_Telefon] PRIMARY KEY ([ID])
);
GO

-- AdressenUserdef (typed DataSet tblAdressenUserdef in 057_QuateroBasisDataSets)
CREATE TABLE [dbo].[AdressenUserdef] (
    [AdrGruppe] TINYINT NOT NULL,
    [AdrNummer] INT NOT NULL,
    [Userdef1] VARCHAR(MAX) NULL,
    [Userdef2] VARCHAR(MAX) NULL,
    [Userdef3] VARCHAR(MAX) NULL,
    [Userdef4] VARCHAR(MAX) NULL,
    [Userdef5] VARCHAR(MAX) NULL,
    [Userdef6] VARCHAR(MAX) NULL,
    [Userdef7] VARCHAR(MAX) NULL,
    [Userdef8] VARCHAR(MAX) NULL,
    [Userdef9] VARCHAR(MAX) NULL,
    [Userdef10] VARCHAR(MAX) NULL,
    [Userdef11] DATETIME NULL,
    [Userdef12] DATETIME NULL,
    CONSTRAINT [PK_AdressenUserdef] PRIMARY KEY ([AdrGruppe], [AdrNummer])
);
GO

-- Artikel_Rohstoffe (typed DataSet tblArtikel_Rohstoffe in 057_QuateroBasisDataSets)
CREATE TABLE [dbo].[Artikel_Rohstoffe] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [HKZ] NVARCHAR(4) NULL,
    [Bestellnr] NVARCHAR(15) NULL,
    [Merker] NVARCHAR(MAX) NULL,
    [InterneID] INT NULL,
    [VerarbeitungsKennzeichen] INT NULL,
    [Gewicht] FLOAT NULL,
    [PreisBasis] FLOAT NULL,
    CONSTRAINT [PK_Artikel_Rohstoffe] PRIMARY KEY ([ID])
);
GO

-- Auftrag_Debitoren_SplittNachkalk (typed DataSet tblAuftrag_Debitoren_SplittNachkalk in 057_QuateroBasisDataSets)
CREATE TABLE [dbo].[Auftrag_Debitoren_SplittNachkalk] (
    [SatzID] INT IDENTITY(1,1) NOT NULL,
    [RechNr] VARCHAR(MAX) NULL,
    [BruttoBetrag] FLOAT NULL,
    [NettoBetrag] FLOAT NULL,
    [Art] VARCHAR(1) NULL,
    [ProjektNr] VARCHAR(10) NULL,
    [LfdNr] INT NULL,
    [gebucht] BIT NULL,
    [Bemerkung] VARCHAR(MAX) NULL,
    CONSTRAINT [PK_Auftrag_Debitoren_SplittNachkalk] PRIMARY KEY ([SatzID])
);
GO

-- Auftrag_Kreditoren_KtoStammdaten (typed DataSet tblAuftrag_Kreditoren_KtoStammdaten in 057_QuateroBasisDataSets)
CREATE TABLE [dbo].[Auftrag_Kreditoren_KtoStammdaten] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [Satzlänge] NVARCHAR(MAX) NULL,
    [Satzart] NVARCHAR(MAX) NULL,
    [Verfahren] NVARCHAR(MAX) NULL,
    [BLZ] NVARCHAR(MAX) NULL,
    [Bankfeld1] NVARCHAR(MAX) NULL,
    [Kontoinhaber] NVARCHAR(MAX) NULL,
    [Datum] NVARCHAR(MAX) NULL,
    [Bankfeld2] NVARCHAR(MAX) NULL,
    [Kontonummer] NVARCHAR(MAX) NOT NULL,
    [Referenznr] NVARCHAR(MAX) NULL,
    [Reserve] NVARCHAR(MAX) NULL,
    [Währung] NVARCHAR(MAX) NULL,
    [Kreditinstitut] NVARCHAR(MAX) NULL,
    [Kontoname] NVARCHAR(MAX) NULL,
    [Limit] FLOAT NULL,
    [AktBuchungsMonat] DATETIME NULL,
    [Dispo] FLOAT NULL,
    [IstKassenkonto] BIT NULL,
    [InKassenbuchAktiv] BIT NULL,
    [StartbelegNr] INT NULL,
    [FibuKontoNr] VARCHAR(MAX) NULL,
    [IBAN] NVARCHAR(MAX) NULL,
    [BIC] NVARCHAR(MAX) NULL,
    [GläubigerID] NVARCHAR(MAX) NULL,
    [GoBDKasse] BIT NULL,
    CONSTRAINT [PK_Auftrag_Kreditoren_KtoStammdaten] PRIMARY KEY ([ID])
);
GO

-- Auftrag_Kreditoren_SplittNachkalk (typed DataSet tblAuftrag_Kreditoren_SplittNachkalk in 057_QuateroBasisDataSets)
CREATE TABLE [dbo].[Auftrag_Kreditoren_SplittNachkalk] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [RechNr] NVARCHAR(MAX) NULL,
    [LiefNummer] INT NULL,
    [ProjektNr] NVARCHAR(10) NULL,
    [KST] NVARCHAR(MAX) NULL,
    [Betrag] FLOAT NULL,
    [Bemerkung] NVARCHAR(MAX) NULL,
    [gebucht] BIT NULL,
    [NettoBetrag] FLOAT NULL,
    [KST_LfdNr] SMALLINT NULL,
    [Art] NVARCHAR(1) NULL,
    [Hauswährung] SMALLINT NULL,
    [RechDatum] DATETIME NULL,
    CONSTRAINT [PK_Auftrag_Kreditoren_SplittNachkalk] PRIMARY KEY ([ID])
);
GO

-- Auftrag_Leiharbeiter (typed DataSet tblAuftrag_Leiharbeiter in 057_QuateroBasisDataSets)
CREATE TABLE [dbo].[Auftrag_Leiharbeiter] (
    [AuftragNr] VARCHAR(10) NOT NULL,
    [LfdNr] TINYINT NOT NULL,
    [Bezeichnung] VARCHAR(50) NULL,
    [Stunden] FLOAT NULL,
    [KostenProStd] FLOAT NULL,
    CONSTRAINT [PK_Auftrag_Leiharbeiter] PRIMARY KEY ([AuftragNr], [LfdNr])
);
GO

-- Auftrag_MinutenPreise (typed DataSet tblAuftrag_Minutenpreise in 057_QuateroBasisDataSets)
CREATE TABLE [dbo].[Auftrag_MinutenPreise] (
    [LfdNr] INT IDENTITY(1,1) NOT NULL,
    [MonteuereAnzahl1] INT NULL,
    [MonteuereAnzahl2] INT NULL,
    [MonteuereAnzahl3] INT NULL,
    [MonteuereAnzahl4] INT NULL,
    [MonteuereAnzahl5] INT NULL,
    [StundenLohn1] FLOAT NULL,
    [StundenLohn2] FLOAT NULL,
    [StundenLohn3] FLOAT NULL,
    [StundenLohn4] FLOAT NULL,
    [StundenLohn5] FLOAT NULL,
    [DurchschnittDaten] FLOAT NULL,
    [LohngebundeneKosten] FLOAT NULL,
    [Gemeinkosten] FLOAT NULL,
    [AuslösetageProWoche] FLOAT NULL,
    [AuslösungProTag] FLOAT NULL,
    [ArbeitsstdProWoche] FLOAT NULL,
    [FahrStdProWoche] FLOAT NULL,
    [Sonderkosten] FLOAT NULL,
    [GruppenMinuten] BIT NULL,
    [MontageProMinuteDaten] FLOAT NULL,
    [Bemerkung] VARCHAR(50) NULL,
    CONSTRAINT [PK_Auftrag_MinutenPreise] PRIMARY KEY ([LfdNr])
);
GO

-- DebiVerw_Buchungen (typed DataSet tblDebiVerw_Buchungen in 057_QuateroBasisDataSets)
CREATE TABLE [dbo].[DebiVerw_Buchungen] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [KdNr] INT NOT NULL,
    [VorgNr] NVARCHAR(10) NOT NULL,
    [RechNr] NVARCHAR(10) NOT NULL,
    [Datum] DATETIME NOT NULL,
    [Betrag] DECIMAL(18, 2) NOT NULL,
    [KontoFiBu] NVARCHAR(MAX) NOT NULL,
    [KontoEvrovan] NVARCHAR(MAX) NOT NULL,
    [Bemerkung] NVARCHAR(MAX) NULL,
    [OPBerechnung] BIT NOT NULL,
    [FiBuGebucht] BIT NOT NULL,
    [KST] NVARCHAR(MAX) NULL,
    CONSTRAINT [PK_DebiVerw_Buchungen] PRIMARY KEY ([ID])
);
GO

-- Druck_Formulartypen (typed DataSet tblDruck_Formulartypen in 057_QuateroBasisDataSets)
CREATE TABLE [dbo].[Druck_Formulartypen] (
    [FormTypID] INT NOT NULL,
    [Bezeichnung] VARCHAR(MAX) NULL,
    [Beschreibung] TEXT NULL,
    [MailButtonAnzeigen] BIT NOT NULL DEFAULT 0,
    [Flags] INT NOT NULL DEFAULT 0,
    CONSTRAINT [PK_Druck_Formulartypen] PRIMARY KEY ([FormTypID])
);
GO

-- Heizungslabel_Details (typed DataSet tblHeizungslabel_Details in 057_QuateroBasisDataSets)
CREATE TABLE [dbo].[Heizungslabel_Details] (
    [HeizungslabelID] INT NOT NULL,
    [Richtung] VARCHAR(1) NOT NULL,
    [LfdNrInHeizungslabel] INT NOT NULL,
    [SortID] VARCHAR(MAX) NOT NULL,
    [HStufe] SMALLINT NULL,
    [FormatID] SMALLINT NOT NULL,
    [PosReferenznummer] VARCHAR(MAX) NOT NULL,
    [UnterPosReferenznummer] VARCHAR(MAX) NOT NULL,
    [HKZ] VARCHAR(MAX) NULL,
    [BestellNummer] VARCHAR(MAX) NULL,
    [OZ] VARCHAR(MAX) NULL,
    [Einheit] VARCHAR(MAX) NULL,
    [AnzeigeMenge] FLOAT NULL,
    [Menge] FLOAT NULL,
    [Langtext] TEXT NULL,
    [Kurztext] TEXT NULL,
    [HaendlerPositionsNr] VARCHAR(MAX) NULL,
    [HaendlerUnterPositionsNr] VARCHAR(MAX) NULL,
    [Produkttyp] TINYINT NOT NULL,
    [Status] TINYINT NOT NULL,
    [LieferantenID] VARCHAR(MAX) NULL,
    [GTIN] VARCHAR(MAX) NULL,
    [Produktnummer] VARCHAR(MAX) NULL,
    [Fehlercode] INT NULL,
    [Fehlertext] TEXT NULL,
    [waehlbar] BIT NOT NULL,
    [gewaehlt] BIT NOT NULL,
    [IsPaketAnfang] BIT NOT NULL,
    [IsPaketEnde] BIT NOT NULL,
    [IsPaketPos] BIT NOT NULL,
    CONSTRAINT [PK_Heizungslabel_Details] PRIMARY KEY ([HeizungslabelID], [Richtung], [LfdNrInHeizungslabel])
);
GO

-- Heizungslabel_Kopf (typed DataSet tblHeizungslabel_Kopf in 057_QuateroBasisDataSets)
CREATE TABLE [dbo].[Heizungslabel_Kopf] (
    [HeizungslabelID] INT IDENTITY(1,1) NOT NULL,
    [ProgID] VARCHAR(MAX) NOT NULL,
    [SessionID] VARCHAR(50) NULL,
    [Herkunft] VARCHAR(1) NOT NULL,
    [VorgangNr] VARCHAR(10) NOT NULL,
    [VorgangStatus] INT NOT NULL,
    [Sonstkey] VARCHAR(20) NULL,
    [Anlagenfunktion] TINYINT NOT NULL,
    [Anlagentyp] TINYINT NOT NULL,
    [Lastprofil] TINYINT NOT NULL,
    [Einbausituation] TINYINT NOT NULL,
    [Solarverwendung] TINYINT NOT NULL,
    [LieferantVerbundanlage] VARCHAR(MAX) NULL,
    [Gesendet] DATETIME NULL,
    [Empfangen] DATETIME NULL,
    [verarbeitet] BIT NOT NULL,
    CONSTRAINT [PK_Heizungslabel_Kopf] PRIMARY KEY ([HeizungslabelID])
);
GO

-- Kleinteil_OÜ_Link (typed DataSet tblKleinteil_OÜ_Link in 057_QuateroBasisDataSets)
CREATE TABLE [dbo].[Kleinteil_OÜ_Link] (
    [Art] VARCHAR(1) NOT NULL,
    [ProjektNr] VARCHAR(10) NOT NULL,
    [LfdNr] INT NOT NULL,
    [RegieNummer] VARCHAR(10) NOT NULL,
    CONSTRAINT [PK_Kleinteil_OÜ_Link] PRIMARY KEY ([Art], [ProjektNr], [LfdNr], [RegieNummer])
);
GO

-- Lager (typed DataSet tblLager in 057_QuateroBasisDataSets)
CREATE TABLE [dbo].[Lager] (
    [Nummer] INT NOT NULL,
    [Bezeichnung] VARCHAR(MAX) NULL,
    [FilialVerkehrsNr] VARCHAR(MAX) NULL,
    [Wert] FLOAT NULL,
    [Handelsspanne] FLOAT NULL,
    [Effizienz] FLOAT NULL,
    CONSTRAINT [PK_Lager] PRIMARY KEY ([Nummer])
);
GO

-- Laum_Adresse (typed DataSet tblLaum_Adresse in 057_QuateroBasisDataSets)
CREATE TABLE [dbo].[Laum_Adresse] (
    [KopfNummer] VARCHAR(10) NOT NULL,
    [Kennung] VARCHAR(MAX) NULL,
    [Name1] VARCHAR(MAX) NULL,
    [Name2] VARCHAR(MAX) NULL,
    [Name3] VARCHAR(MAX) NULL,
    [Straße] VARCHAR(MAX) NULL,
    [Land] VARCHAR(MAX) NULL,
    [PLZ] VARCHAR(MAX) NULL,
    [ORT] VARCHAR(MAX) NULL,
    CONSTRAINT [PK_Laum_Adresse] PRIMARY KEY ([KopfNummer])
);
GO

-- Laum_END (typed DataSet tblLaum_END in 057_QuateroBasisDataSets)
CREATE TABLE [dbo].[Laum_END] (
    [KopfNummer] VARCHAR(10) NOT NULL,
    [Kennung] VARCHAR(MAX) NULL,
    [Text_1] VARCHAR(MAX) NULL,
    [Text_2] VARCHAR(MAX) NULL,
    [Text_3] VARCHAR(MAX) NULL,
    [Text_4] VARCHAR(MAX) NULL,
    CONSTRAINT [PK_Laum_END] PRIMARY KEY ([KopfNummer])
);
GO

-- Laum_Kopf (typed DataSet tblLaum_Kopf in 057_QuateroBasisDataSets)
CREATE TABLE [dbo].[Laum_Kopf] (
    [Nummer] VARCHAR(255) NOT NULL,
    [Kennung] VARCHAR(MAX) NULL,
    [KundenNrBeiGH] VARCHAR(MAX) NULL,
    [LieferantNrDesGH] VARCHAR(MAX) NULL,
    [AnfrageArt] VARCHAR(MAX) NULL,
    [AnfrageNummer] VARCHAR(15) NULL,
    [KundenAuftragsText] VARCHAR(MAX) NULL,
    [VorgangsNrGH] VARCHAR(MAX) NULL,
    [Lieferdatum] DATETIME NULL,
    [WKZ] VARCHAR(MAX) NULL,
    [Version] VARCHAR(MAX) NULL,
    [Sachbearbeiter] VARCHAR(MAX) NULL,
    [Status] VARCHAR(MAX) NULL,
    [LetzteÄnderung] DATETIME NULL,
    [AnfrageAn] VARCHAR(MAX) NULL,
    [Dateiname] VARCHAR(MAX) NULL,
    [Datei_Empfangen] VARCHAR(MAX) NULL,
    [P_Bezeichnung] VARCHAR(MAX) NULL,
    [P_SuchName] VARCHAR(MAX) NULL,
    [P_Status] INT NULL,
    [HKZ] VARCHAR(MAX) NULL,
    CONSTRAINT [PK_Laum_Kopf] PRIMARY KEY ([Nummer])
);
GO

-- Laum_Positionen (typed DataSet tblLaum_Positionen in 057_QuateroBasisDataSets)
CREATE TABLE [dbo].[Laum_Positionen] (
    [KopfNummer] VARCHAR(10) NOT NULL,
    [PosNrHW] VARCHAR(255) NOT NULL,
    [LaufendeNummer] INT NULL,
    [Kennung] VARCHAR(MAX) NULL,
    [PosNrGH] VARCHAR(MAX) NULL,
    [Artikelnummer] VARCHAR(MAX) NULL,
    [Menge] FLOAT NULL,
    [Bez_1] VARCHAR(MAX) NULL,
    [Bez_2] VARCHAR(MAX) NULL,
    [Brutto] FLOAT NULL,
    [PreisEinheit] VARCHAR(MAX) NULL,
    [Netto] FLOAT NULL,
    [Rabatt_1] FLOAT NULL,
    [Rabatt_2] FLOAT NULL,
    [LeistungsverzeichnisNr] VARCHAR(MAX) NULL,
    [Menge_Empfangen] FLOAT NULL,
    [EK_Empfangen] FLOAT NULL,
    [HKZ] VARCHAR(MAX) NULL,
    [Text_Empfangen] VARCHAR(MAX) NULL,
    [Mengeneinheit] NVARCHAR(MAX) NULL,
    CONSTRAINT [PK_Laum_Positionen] PRIMARY KEY ([KopfNummer], [PosNrHW])
);
GO

-- Laum_Texte (typed DataSet tblLaum_Texte in 057_QuateroBasisDataSets)
CREATE TABLE [dbo].[Laum_Texte] (
    [KopfNummer] VARCHAR(10) NOT NULL,
    [Kennung] VARCHAR(MAX) NULL,
    [PosNrHW] VARCHAR(MAX) NULL,
    [PosNrGH] VARCHAR(MAX) NULL,
    [Text_1] VARCHAR(MAX) NULL,
    [Text_2] VARCHAR(MAX) NULL,
    [Text_3] VARCHAR(MAX) NULL,
    [Text_4] VARCHAR(MAX) NULL,
    [ID] INT NOT NULL,
    CONSTRAINT [PK_Laum_Texte] PRIMARY KEY ([KopfNummer], [ID])
);
GO

-- MobileGeräte (typed DataSet tblMobileGeräte in 057_QuateroBasisDataSets)
CREATE TABLE [dbo].[MobileGeräte] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [Nummer] INT NULL,
    [Bezeichnung] NVARCHAR(MAX) NULL,
    [MonteurNummer] INT NULL,
    [GeräteID] NVARCHAR(MAX) NULL,
    [Benutzer] NVARCHAR(MAX) NULL,
    [Mwst] FLOAT NULL,
    [PreiseAnzeigen] BIT NOT NULL,
    [RechnungsAdresseAnzeigen] BIT NOT NULL,
    [AdressenAbrufen] BIT NOT NULL,
    [Hintergrund] NVARCHAR(MAX) NULL,
    [ArtikelNummerDrucken] BIT NOT NULL,
    [Zeitraster] INT NULL,
    [TerminAendern] BIT NOT NULL,
    [StatusTimerMinuten] INT NULL,
    [GeraeteArt] INT NULL,
    [Email] NVARCHAR(MAX) NULL,
    [IDS_Benutzer] NVARCHAR(MAX) NULL,
    [IDS_Passwort] NVARCHAR(MAX) NULL,
    [MesswerteBearbeiten] BIT NOT NULL,
    [AusstattungBearbeiten] BIT NOT NULL,
    CONSTRAINT [PK_MobileGeräte] PRIMARY KEY ([ID])
);
GO

-- PreisGruppen (typed DataSet tblPreisgruppen in 057_QuateroBasisDataSets)
CREATE TABLE [dbo].[PreisGruppen] (
    [Nummer] VARCHAR(255) NOT NULL,
    [Bezeichnung] VARCHAR(MAX) NULL,
    [KalkulationsSpanne] FLOAT NULL,
    [Tolleranz] FLOAT NULL,
    [Rundung] SMALLINT NULL,
    [AufVK] BIT NOT NULL,
    [KalkulationsArt] SMALLINT NULL,
    CONSTRAINT [PK_PreisGruppen] PRIMARY KEY ([Nummer])
);
GO

-- Projekt_KST_AbRech_Link (typed DataSet tblProjekt_KST_AbRech_Link in 057_QuateroBasisDataSets)
CREATE TABLE [dbo].[Projekt_KST_AbRech_Link] (
    [Art] VARCHAR(1) NOT NULL,
    [ProjektNr] VARCHAR(10) NOT NULL,
    [LfdNr] INT NOT NULL,
    [RechnungNr] VARCHAR(10) NOT NULL,
    CONSTRAINT [PK_Projekt_KST_AbRech_Link] PRIMARY KEY ([Art], [ProjektNr], [LfdNr])
);
GO

-- Projekt_KST_AdrVerknüpfung (typed DataSet tblProjekt_KST_AdrVerknüpfung in 057_QuateroBasisDataSets)
CREATE TABLE [dbo].[Projekt_KST_AdrVerknüpfung] (
    [Art] VARCHAR(1) NOT NULL,
    [ProjektNr] VARCHAR(10) NOT NULL,
    [LfdNr] INT NOT NULL,
    [AdrGruppe] TINYINT NULL,
    [AdrNummer] INT NULL,
    CONSTRAINT [PK_Projekt_KST_AdrVerknüpfung] PRIMARY KEY ([Art], [ProjektNr], [LfdNr])
);
GO

-- Projekt_KST_AusstattungVerknüpfung (typed DataSet tblProjekt_KST_AusstattungVerknüpfung in 057_QuateroBasisDataSets)
CREATE TABLE [dbo].[Projekt_KST_AusstattungVerknüpfung] (
    [Art] VARCHAR(1) NOT NULL,
    [ProjektNr] VARCHAR(10) NOT NULL,
    [LfdNr] INT NOT NULL,
    [AdrGruppe] TINYINT NULL,
    [AdrNummer] INT NULL,
    [Ausstattung] INT NULL,
    [SatzID] INT NULL,
    CONSTRAINT [PK_Projekt_KST_AusstattungVerknüpfung] PRIMARY KEY ([Art], [ProjektNr], [LfdNr])
);
GO

-- Projekt_Kostenstellen_Kopf (typed DataSet tblProjekt_Kostenstellen_Kopf in 057_QuateroBasisDataSets)
CREATE TABLE [dbo].[Projekt_Kostenstellen_Kopf] (
    [Art] VARCHAR(1) NOT NULL,
    [ProjektNr] VARCHAR(10) NOT NULL,
    [AdresseProBuchung] BIT NULL,
    [LetztBearbeitung] DATETIME NULL,
    [Abgeschlossen] BIT NULL,
    [AnlageDatum] DATETIME NULL,
    [Bemerkung] NTEXT NULL,
    [AdrNrKunde] INT NULL,
    [ProjektBezeichnung] NVARCHAR(MAX) NULL,
    [Gewerk] NVARCHAR(MAX) NULL,
    [Bauleiter] NVARCHAR(MAX) NULL,
    [Sachbearbeiter] NVARCHAR(MAX) NULL,
    [Verkäufer] NVARCHAR(MAX) NULL,
    CONSTRAINT [PK_Projekt_Kostenstellen_Kopf] PRIMARY KEY ([Art], [ProjektNr])
);
GO

-- System_LokaleSettings (typed DataSet tblSystem_LokaleSettings in 057_QuateroBasisDataSets)
CREATE TABLE [dbo].[System_LokaleSettings] (
    [ProgID] VARCHAR(20) NOT NULL,
    [Mandant] VARCHAR(50) NOT NULL,
    [Section] VARCHAR(50) NOT NULL,
    [Key] VARCHAR(50) NOT NULL,
    [Wert] TEXT NULL,
    CONSTRAINT [PK_System_LokaleSettings] PRIMARY KEY ([ProgID], [Mandant], [Section], [Key])
);
GO

-- Texte_Platzhalter (typed DataSet tblTexte_Platzhalter in 057_QuateroBasisDataSets)
CREATE TABLE [dbo].[Texte_Platzhalter] (
    [Platzhalter] VARCHAR(255) NOT NULL,
    [Beschreibung] VARCHAR(MAX) NULL,
    [Format] VARCHAR(MAX) NULL,
    [FeldKleinteile] VARCHAR(MAX) NULL,
    [FeldAuftrag] VARCHAR(MAX) NULL,
    [SystemFunktion] SMALLINT NULL,
    CONSTRAINT [PK_Texte_Platzhalter] PRIMARY KEY ([Platzhalter])
);
GO

-- VorSchlussText (typed DataSet tblVorSchlussText in 057_QuateroBasisDataSets)
CREATE TABLE [dbo].[VorSchlussText] (
    [Nummer] CHAR(5) NOT NULL,
    [Kennung] TINYINT NOT NULL,
    [Bezeichnung] VARCHAR(MAX) NULL,
    [Text] TEXT NULL,
    CONSTRAINT [PK_VorSchlussText] PRIMARY KEY ([Nummer], [Kennung])
);
GO

-- Vorgabe_MWSTSaetze (typed DataSet tblVorgabe_MWSTSaetze in 057_QuateroBasisDataSets)
CREATE TABLE [dbo].[Vorgabe_MWSTSaetze] (
    [ID] TINYINT NOT NULL,
    [Bezeichnung] VARCHAR(MAX) NOT NULL,
    [SatzDezimal] FLOAT NOT NULL,
    [Kuerzel] VARCHAR(MAX) NOT NULL,
    [Aktiv] BIT NOT NULL,
    [GegenKonto] VARCHAR(MAX) NULL,
    CONSTRAINT [PK_Vorgabe_MWSTSaetze] PRIMARY KEY ([ID])
);
GO

-- Währungen (typed DataSet tblWährungen in 057_QuateroBasisDataSets)
CREATE TABLE [dbo].[Währungen] (
    [WKZID] TINYINT NOT NULL,
    [WKZ] VARCHAR(255) NOT NULL,
    [FaktorEUR] DECIMAL(18, 8) NULL,
    [DINWKZ] VARCHAR(1024) NOT NULL,
    CONSTRAINT [PK_Währungen] PRIMARY KEY ([WKZ])
);
GO

-- Warenkorb_Adressen (typed DataSet tblWarenkorb_Adressen in 057_QuateroBasisDataSets)
CREATE TABLE [dbo].[Warenkorb_Adressen] (
    [WarenkorbID] INT NOT NULL,
    [Richtung] VARCHAR(1) NOT NULL,
    [Art] VARCHAR(255) NOT NULL,
    [AdressNr] VARCHAR(MAX) NULL,
    [Name1] VARCHAR(MAX) NULL,
    [Name2] VARCHAR(MAX) NULL,
    [Name3] VARCHAR(MAX) NULL,
    [Name4] VARCHAR(MAX) NULL,
    [Strasse] VARCHAR(MAX) NULL,
    [PLZ] VARCHAR(MAX) NULL,
    [Ort] VARCHAR(MAX) NULL,
    [Land] VARCHAR(MAX) NULL,
    [ILN] VARCHAR(MAX) NULL,
    [Ansprechpartner] VARCHAR(MAX) NULL,
    [Telefonnummer] VARCHAR(MAX) NULL,
    [Fax] VARCHAR(MAX) NULL,
    [eMail] VARCHAR(MAX) NULL,
    CONSTRAINT [PK_Warenkorb_Adressen] PRIMARY KEY ([WarenkorbID], [Richtung], [Art])
);
GO

-- Warenkorb_Details (typed DataSet tblWarenkorb_Details in 057_QuateroBasisDataSets)
CREATE TABLE [dbo].[Warenkorb_Details] (
    [WarenkorbID] INT NOT NULL,
    [Richtung] VARCHAR(1) NOT NULL,
    [LfdNrInWarenkorb] INT NOT NULL,
    [SortID] VARCHAR(MAX) NOT NULL,
    [HStufe] SMALLINT NULL,
    [FormatID] SMALLINT NOT NULL,
    [PosReferenznummer] VARCHAR(MAX) NOT NULL,
    [UnterPosReferenznummer] VARCHAR(MAX) NOT NULL,
    [HKZ] VARCHAR(MAX) NULL,
    [BestellNummer] VARCHAR(MAX) NULL,
    [OZ] VARCHAR(MAX) NULL,
    [Eventual] BIT NOT NULL,
    [Alternativ] BIT NOT NULL,
    [Einheit] VARCHAR(MAX) NULL,
    [AnzeigeMenge] FLOAT NULL,
    [Menge] FLOAT NULL,
    [Langtext] TEXT NULL,
    [Kurztext] TEXT NULL,
    [MWST] FLOAT NULL,
    [HaendlerPositionsNr] VARCHAR(MAX) NULL,
    [HaendlerUnterPositionsNr] VARCHAR(MAX) NULL,
    [Hinweis] TEXT NULL,
    [Fehlercode] INT NULL,
    [Fehlertext] TEXT NULL,
    [AngebotsPreis] FLOAT NULL,
    [NettoPreis] FLOAT NULL,
    [PreisBasis] FLOAT NULL,
    [ProzentZuAbschlag] FLOAT NULL,
    [waehlbar] BIT NOT NULL,
    [gewaehlt] BIT NOT NULL,
    [IsPaketAnfang] BIT NOT NULL,
    [IsPaketEnde] BIT NOT NULL,
    [IsPaketPos] BIT NOT NULL,
    [PosLöschen] BIT NOT NULL,
    [ArtikelPreispflege] BIT NOT NULL,
    CONSTRAINT [PK_Warenkorb_Details] PRIMARY KEY ([WarenkorbID], [Richtung], [LfdNrInWarenkorb])
);
GO

-- Warenkorb_Kopf (typed DataSet tblWarenkorb_Kopf in 057_QuateroBasisDataSets)
CREATE TABLE [dbo].[Warenkorb_Kopf] (
    [WarenkorbID] INT IDENTITY(1,1) NOT NULL,
    [ProgID] VARCHAR(20) NOT NULL,
    [SessionID] VARCHAR(50) NULL,
    [Herkunft] VARCHAR(MAX) NOT NULL,
    [VorgangNr] VARCHAR(MAX) NOT NULL,
    [Sonstkey] VARCHAR(MAX) NULL,
    [VorgangStatus] INT NOT NULL,
    [Gesendet] DATETIME NULL,
    [Empfangen] DATETIME NULL,
    [verarbeitet] BIT NOT NULL,
    [RueckgabeKennzeichen] VARCHAR(MAX) NULL,
    [Angebotsnummer] VARCHAR(MAX) NULL,
    [Bestellnummer] VARCHAR(MAX) NULL,
    [Auftragsbestaetigungsnummer] VARCHAR(MAX) NULL,
    [Lieferwoche] SMALLINT NULL,
    [Lieferjahr] INT NULL,
    [LieferDatum] DATETIME NULL,
    [Versandart] VARCHAR(MAX) NULL,
    [Zusatztext] VARCHAR(MAX) NULL,
    [Kommission] VARCHAR(MAX) NULL,
    [EmpfängerHKZ] VARCHAR(MAX) NULL,
    [EmpfängerFirmenNr] INT NOT NULL,
    [EmpfängerServerNr] INT NOT NULL,
    CONSTRAINT [PK_Warenkorb_Kopf] PRIMARY KEY ([WarenkorbID])
);
GO

-- Warenkorb_RohstoffAnteil (typed DataSet tblWarenkorb_RohstoffAnteil in 057_QuateroBasisDataSets)
CREATE TABLE [dbo].[Warenkorb_RohstoffAnteil] (
    [WarenkorbID] INT NOT NULL,
    [Richtung] VARCHAR(1) NOT NULL,
    [LfdNrInWarenkorb] INT NOT NULL,
    [Rohstoff] VARCHAR(MAX) NULL,
    [GewichtsanteilsWert] FLOAT NULL,
    [GewichtsanteilsEinheit] VARCHAR(MAX) NULL,
    [BasisWert] FLOAT NULL,
    [BasisEinheit] VARCHAR(MAX) NULL,
    [BasisDELNotierung] FLOAT NULL,
    [AktuellDELNotierung] FLOAT NULL,
    CONSTRAINT [PK_Warenkorb_RohstoffAnteil] PRIMARY KEY ([WarenkorbID], [Richtung], [LfdNrInWarenkorb])
);
GO

-- Webservice_Geraete (typed DataSet tblWebservice_Geraete in 057_QuateroBasisDataSets)
CREATE TABLE [dbo].[Webservice_Geraete] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [Nummer] INT NOT NULL,
    [MonteurNummer] INT NULL,
    [Bezeichnung] VARCHAR(30) NULL,
    [Benutzer] VARCHAR(MAX) NULL,
    [Passwort] VARCHAR(MAX) NULL,
    [Kommentar] VARCHAR(MAX) NULL,
    [VerarbArtenAufmassApp] INT NOT NULL,
    [KontoGUID] VARCHAR(MAX) NULL,
    [Version] DECIMAL(26, 6) NULL,
    [DeviceGUID] VARCHAR(MAX) NULL,
    [DeviceDescription] VARCHAR(MAX) NULL,
    CONSTRAINT [PK_Webservice_Geraete] PRIMARY KEY ([ID])
);
GO

-- Webservice_Nachrichten (typed DataSet tblWebservice_Nachrichten in 057_QuateroBasisDataSets)
CREATE TABLE [dbo].[Webservice_Nachrichten] (
    [ServerNr] TINYINT NOT NULL,
    [NachrichtID] INT NOT NULL,
    [NachrichtArt] INT NOT NULL,
    [VerarbeitungsStatus] INT NOT NULL,
    [EmpfangenAm] DATETIME NOT NULL,
    [SenderID] INT NOT NULL,
    [EmpfaengerID] INT NOT NULL,
    [Daten] TEXT NULL,
    [IsDatei] BIT NOT NULL,
    [ParentNachrichtID] INT NOT NULL,
    [GesendetAm] DATETIME NULL,
    [GesendetVon] VARCHAR(50) NULL,
    CONSTRAINT [PK_Webservice_Nachrichten] PRIMARY KEY ([ServerNr], [NachrichtID])
);
GO

-- Webservice_Nachrichten_Log (typed DataSet tblWebservice_Nachrichten_Log in 057_QuateroBasisDataSets)
CREATE TABLE [dbo].[Webservice_Nachrichten_Log] (
    [LogID] INT NOT NULL,
    [ServerNr] TINYINT NOT NULL,
    [NachrichtID] INT NOT NULL,
    [VerarbeitungsArt] TINYINT NOT NULL,
    [VerarbeitetAm] DATETIME NOT NULL,
    [VerarbeitetVon] INT NOT NULL,
    [VerarbeitetVonBez] VARCHAR(MAX) NOT NULL,
    CONSTRAINT [PK_Webservice_Nachrichten_Log] PRIMARY KEY ([LogID], [ServerNr])
);
GO

-- ÜberweisungsAusdrucke (typed DataSet tblÜberweisungsAusdrucke in 057_QuateroBasisDataSets)
CREATE TABLE [dbo].[ÜberweisungsAusdrucke] (
    [FormId] INT NOT NULL,
    [Beschreibung] VARCHAR(MAX) NOT NULL,
    [EigeneBankVerb_Debi] BIT NULL,
    [EigeneBankVerb_Kredi] BIT NULL,
    [X_Überweisung] INT NULL,
    [Y_Überweisung] INT NULL,
    [KonfigDatei] VARCHAR(MAX) NOT NULL,
    CONSTRAINT [PK_ÜberweisungsAusdrucke] PRIMARY KEY ([FormID])
);
GO

-- pm_ProjektTeilaufgaben (typed DataSet tblpm_ProjektTeilaufgaben in 057_QuateroBasisDataSets)
CREATE TABLE [dbo].[pm_ProjektTeilaufgaben] (
    [ProjektID] INT NOT NULL,
    [LfdNr] INT NOT NULL,
    [Beschreibung] TEXT NULL,
    [MinAnfang] DATETIME NULL,
    [MaxEnde] DATETIME NULL,
    [Anfang] DATETIME NULL,
    [Ende] DATETIME NULL,
    [Anfahrt] FLOAT NULL,
    [erledigt] FLOAT NULL,
    [KundeNachricht] BIT NULL,
    [Einheiten] FLOAT NULL,
    [Ort] INT NULL,
    [EinheitenBenötigt] FLOAT NULL,
    [PlanungOrtID] INT NULL,
    [ProjektDADID] INT NULL,
    [LfdNrDADID] INT NULL,
    [ProjektNr] VARCHAR(MAX) NULL,
    [SerienID] SMALLINT NULL,
    [Zeitstempel] ROWVERSION NOT NULL,
    [OutlookID] NVARCHAR(MAX) NULL,
    [Sachbearbeiter] NVARCHAR(MAX) NULL,
    [Zuständiger] NVARCHAR(MAX) NULL,
    CONSTRAINT [PK_pm_ProjektTeilaufgaben] PRIMARY KEY ([ProjektID], [LfdNr])
);
GO

-- pm_RessourcenBelegung (typed DataSet tblpm_RessourcenBelegung in 057_QuateroBasisDataSets)
CREATE TABLE [dbo].[pm_RessourcenBelegung] (
    [RessourceID] INT NOT NULL,
    [ProjektID] INT NOT NULL,
    [TeilaufgabeNr] INT NOT NULL,
    [AbzugMöglich] BIT NULL,
    [EinheitenBenötigt] FLOAT NULL,
    [RessDADID] INT NULL,
    [RegieGebucht_Nr] INT NULL,
    [Objektüberwachung_LfdNr] SMALLINT NULL,
    [EventID] NVARCHAR(MAX) NULL,
    [Geändert] DATETIME NULL,
    [GeändertGoogle] DATETIME NULL,
    CONSTRAINT [PK_pm_RessourcenBelegung] PRIMARY KEY ([RessourceID], [ProjektID], [TeilaufgabeNr])
);
GO

-- pm_Serientermine (typed DataSet tblpm_Serientermine in 057_QuateroBasisDataSets)
CREATE TABLE [dbo].[pm_Serientermine] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [vonUhrzeit] NVARCHAR(MAX) NULL,
    [bisUhrzeit] NVARCHAR(MAX) NULL,
    [Dauer] FLOAT NULL,
    [Beginnt] NVARCHAR(MAX) NULL,
    [Endet] NVARCHAR(MAX) NULL,
    [Serientyp] SMALLINT NULL,
    [Tage] INT NULL,
    [Sonntag] BIT NULL,
    [Montag] BIT NULL,
    [Dienstag] BIT NULL,
    [Mittwoch] BIT NULL,
    [Donnerstag] BIT NULL,
    [Freitag] BIT NULL,
    [Samstag] BIT NULL,
    [MonatTag] INT NULL,
    [JahrTag] NVARCHAR(MAX) NULL,
    [JahrMonat] NVARCHAR(MAX) NULL,
    [TerminendeAnzahl] INT NULL,
    [EndetArt] SMALLINT NULL,
    [SerientagTyp] SMALLINT NULL,
    [JedeAlleWochen] INT NULL,
    [EndeÜberDauer] BIT NULL,
    CONSTRAINT [PK_pm_Serientermine] PRIMARY KEY ([ID])
);
GO

-- pm_TeilaufgabenMeldungen (typed DataSet tblpm_TeilaufgabenMeldungen in 057_QuateroBasisDataSets)
CREATE TABLE [dbo].[pm_TeilaufgabenMeldungen] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [ProjektID] INT NULL,
    [LfdNr] INT NULL,
    [Bezugspunkt] SMALLINT NULL,
    [Zeitabstand] FLOAT NULL,
    [Meldung] NTEXT NULL,
    [MeldungZeigen] BIT NULL,
    [UserID] INT NULL,
    CONSTRAINT [PK_pm_TeilaufgabenMeldungen] PRIMARY KEY ([ID])
);
GO

-- pm_Termin_Regie_Verknüpfung (typed DataSet tblpm_Termin_Regie_Verknüpfung in 057_QuateroBasisDataSets)
CREATE TABLE [dbo].[pm_Termin_Regie_Verknüpfung] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [ProjektID] INT NULL,
    [LfdNr] INT NULL,
    [VorgangNr_Regie] VARCHAR(MAX) NULL,
    CONSTRAINT [PK_pm_Termin_Regie_Verknüpfung] PRIMARY KEY ([ID])
);
GO

-- T-SQL for 073_QuateroKostenueberwachungDatenzu: the table of its typed DataSet tblpm_Projekte, the tables only it
-- reads and writes, and the stored procedures it calls. Columns from the TableAdapter, the link classes and the SQL in the code.

-- pm_Projekte (typed DataSet tblpm_Projekte in 073_QuateroKostenueberwachungDatenzu)
CREATE TABLE [dbo].[pm_Projekte] (
    [ProjektID] INT IDENTITY(1,1) NOT NULL,
    [Bezeichnung] NVARCHAR(MAX) NULL,
    [Priorität] SMALLINT NULL,
    [Status] SMALLINT NULL,
    [Beginn] DATETIME NULL,
    [SollEnde] DATETIME NULL,
    [KundenNr] INT NULL,
    [ComputeInfo] NVARCHAR(MAX) NULL,
    [Farbe] NVARCHAR(MAX) NULL,
    [OutlookKalenderOrdner] NVARCHAR(MAX) NULL,
    [OutlookKalenderOrdner_StoreID] NVARCHAR(MAX) NULL,
    CONSTRAINT [PK_pm_Projekte] PRIMARY KEY ([ProjektID])
);
GO
-- ZF_OÜ_Link / ZF_Auslöse_OÜ_Link: time records (SatzID) linked to cost bookings (KÜ_ZeiterfassungLink,
-- KÜ_ZeiterfassungAuslöseLink, DeleteZeiterfassungsBuchung)
CREATE TABLE [dbo].[ZF_OÜ_Link] (
    [Art] VARCHAR(1) NOT NULL,
    [ProjektNr] VARCHAR(10) NOT NULL,
    [LfdNr] INT NOT NULL,
    [SatzID] INT NULL,
    CONSTRAINT [PK_ZF_OÜ_Link] PRIMARY KEY ([Art], [ProjektNr], [LfdNr])
);
GO
CREATE TABLE [dbo].[ZF_Auslöse_OÜ_Link] (
    [Art] VARCHAR(1) NOT NULL,
    [ProjektNr] VARCHAR(10) NOT NULL,
    [LfdNr] INT NOT NULL,
    [SatzID] INT NULL,
    CONSTRAINT [PK_ZF_Auslöse_OÜ_Link] PRIMARY KEY ([Art], [ProjektNr], [LfdNr])
);
GO
-- Preselection of the cost statistics per ProgID (KostenueberwachungDaten.KÜ_DatenVorselektieren)
CREATE TABLE [dbo].[TMPKÜStatistikDaten_Detail] (
    [ProgID] VARCHAR(50) NOT NULL,
    [Art] VARCHAR(1) NOT NULL,
    [ProjektNr] VARCHAR(10) NOT NULL,
    [LfdNr] INT NOT NULL,
    [Buchungsdatum] DATETIME NULL,
    [KST] VARCHAR(10) NULL,
    [KST_Bez] VARCHAR(50) NULL,
    [Kostenart] INT NULL,
    [Kostenart_Bez] VARCHAR(50) NULL,
    [Einzelpreis] FLOAT NULL,
    [Menge] FLOAT NULL,
    [RessID] INT NULL,
    [Bemerkung] TEXT NULL,
    [BemerkungIntern] VARCHAR(MAX) NULL,
    [ParentArt] VARCHAR(1) NULL,
    [ParentProjektNr] VARCHAR(10) NULL,
    [SortID] INT NULL
);
GO
CREATE TABLE [dbo].[TMPKÜAuftragStatusWahl] (
    [ProgID] VARCHAR(50) NOT NULL,
    [AuftragStatus] INT NOT NULL,
    CONSTRAINT [PK_TMPKÜAuftragStatusWahl] PRIMARY KEY ([ProgID], [AuftragStatus])
);
GO
CREATE TABLE [dbo].[TMPKÜBearbeitungsStatusWahl] (
    [ProgID] VARCHAR(50) NOT NULL,
    [BearbeitungsStatus] INT NOT NULL,
    CONSTRAINT [PK_TMPKÜBearbeitungsStatusWahl] PRIMARY KEY ([ProgID], [BearbeitungsStatus])
);
GO

-- Auftrag_Debitoren_SplittNachkalk (typed DataSet in 057) also keeps the order number: KostenueberwachungDaten.GetDebitorBuchungen reads AufNr.
ALTER TABLE [dbo].[Auftrag_Debitoren_SplittNachkalk] ADD [AufNr] VARCHAR(10) NULL;
GO

-- Stored procedures called by KostenüberwachungDatenzugriff and KostenüberwachungAufrufStoredProcs. They need the tables
-- Projekt_Kostenstellen (with HKZ and BestellNr), Projekt_Kostenstellen_Kopf, Auftrag_Debitoren_SplittNachkalk,
-- Auftrag_Kreditoren_SplittNachkalk, Kleinteil_OÜ_Link, Projekt_KST_AusstattungVerknüpfung (057) and Bestellwesen_OÜ_Link (102).
-- KÜ_AddSatz (the next running number and its empty booking row) already stands in database/Quatero.sql.
-- KÜ_SetBuchung fills a booking row, as KostenüberwachungDatenzugriff.AddSatz does (the net price in both price columns unless a gross one is given).
CREATE PROCEDURE [dbo].[KÜ_SetBuchung] @ProjArt VARCHAR(1), @ProjNr VARCHAR(10), @LfdNr INT, @BuchungsDatum DATETIME, @Kostenart SMALLINT,
    @Kostenstelle VARCHAR(10), @RessID INT, @NettoEinzelpreis FLOAT, @BruttoEinzelpreis FLOAT, @Menge FLOAT, @Bemerkung VARCHAR(MAX), @BemerkungIntern VARCHAR(MAX)
AS
BEGIN
    SET NOCOUNT ON
    UPDATE Projekt_Kostenstellen SET BuchungsDatum = @BuchungsDatum, DatumString = CONVERT(VARCHAR(10), @BuchungsDatum, 104), KST = @Kostenstelle,
        Kostenart = @Kostenart, Einzelpreis = @NettoEinzelpreis, BruttoEinzelpreis = ISNULL(@BruttoEinzelpreis, @NettoEinzelpreis),
        Bemerkung = @Bemerkung, BemerkungIntern = @BemerkungIntern, RessID = @RessID, Menge = @Menge
    WHERE Art = @ProjArt AND ProjektNr = @ProjNr AND LfdNr = @LfdNr
END
GO
CREATE PROCEDURE [dbo].[KÜ_AddBuchung] @ProjArt VARCHAR(1), @ProjNr VARCHAR(10), @BuchungsDatum DATETIME, @Kostenart SMALLINT, @Kostenstelle VARCHAR(10),
    @RessID INT, @NettoEinzelpreis FLOAT, @Menge FLOAT, @Bemerkung VARCHAR(MAX), @BemerkungIntern VARCHAR(MAX), @LfdNr INT OUTPUT
AS
BEGIN
    SET NOCOUNT ON
    EXEC KÜ_AddSatz @ProjArt, @ProjNr, @LfdNr OUTPUT
    EXEC KÜ_SetBuchung @ProjArt, @ProjNr, @LfdNr, @BuchungsDatum, @Kostenart, @Kostenstelle, @RessID, @NettoEinzelpreis, NULL, @Menge, @Bemerkung, @BemerkungIntern
END
GO
CREATE PROCEDURE [dbo].[KÜ_AddBuchungAusLager] @ProjArt VARCHAR(1), @ProjNr VARCHAR(10), @BuchungsDatum DATETIME, @Kostenart SMALLINT, @Kostenstelle VARCHAR(10),
    @ArtikelID INT, @HKZ VARCHAR(4), @BestellNr VARCHAR(30), @NettoEinzelpreis FLOAT, @Menge FLOAT, @Bemerkung VARCHAR(MAX), @BemerkungIntern VARCHAR(MAX), @LfdNr INT OUTPUT
AS
BEGIN
    SET NOCOUNT ON
    EXEC KÜ_AddBuchung @ProjArt, @ProjNr, @BuchungsDatum, @Kostenart, @Kostenstelle, NULL, @NettoEinzelpreis, @Menge, @Bemerkung, @BemerkungIntern, @LfdNr OUTPUT
    UPDATE Projekt_Kostenstellen SET ArtikelIdent = @ArtikelID, HKZ = @HKZ, BestellNr = @BestellNr WHERE Art = @ProjArt AND ProjektNr = @ProjNr AND LfdNr = @LfdNr
END
GO
CREATE PROCEDURE [dbo].[KÜ_CreateKostenüberwachung] @ProjArt VARCHAR(1), @ProjNr VARCHAR(10), @Bemerkung NVARCHAR(2000)
AS
BEGIN
    SET NOCOUNT ON
    IF NOT EXISTS (SELECT ProjektNr FROM Projekt_Kostenstellen_Kopf WHERE Art = @ProjArt AND ProjektNr = @ProjNr)
        INSERT INTO Projekt_Kostenstellen_Kopf (Art, ProjektNr, AnlageDatum, LetztBearbeitung, Abgeschlossen, Bemerkung)
        VALUES (@ProjArt, @ProjNr, GETDATE(), GETDATE(), 0, @Bemerkung)
END
GO
-- Bookings from other modules: the booking plus its row in the module's link table (columns as the KÜ_*Link classes write them).
CREATE PROCEDURE [dbo].[KÜ_AddBuchungAusKreditoren] @ProjArt VARCHAR(1), @ProjNr VARCHAR(10), @BuchungsDatum DATETIME, @Kostenart SMALLINT, @Kostenstelle VARCHAR(10),
    @NettoBetrag FLOAT, @BruttoBetrag FLOAT, @Bemerkung VARCHAR(MAX), @BemerkungIntern VARCHAR(MAX), @LieferantNr INT, @RechnungNr VARCHAR(20), @RechnungDatum DATETIME, @LfdNr INT OUTPUT
AS
BEGIN
    SET NOCOUNT ON
    EXEC KÜ_AddSatz @ProjArt, @ProjNr, @LfdNr OUTPUT
    EXEC KÜ_SetBuchung @ProjArt, @ProjNr, @LfdNr, @BuchungsDatum, @Kostenart, @Kostenstelle, NULL, @NettoBetrag, @BruttoBetrag, 1, @Bemerkung, @BemerkungIntern
    INSERT INTO Auftrag_Kreditoren_SplittNachkalk (Art, ProjektNr, KST_LfdNr, LiefNummer, RechNr, RechDatum, Betrag, NettoBetrag, gebucht, KST, Bemerkung)
    VALUES (@ProjArt, @ProjNr, @LfdNr, @LieferantNr, @RechnungNr, @RechnungDatum, @BruttoBetrag, @NettoBetrag, 1, @Kostenstelle, LEFT(@Bemerkung, 50))
END
GO
CREATE PROCEDURE [dbo].[KÜ_AddBuchungAusDebitoren] @ProjArt VARCHAR(1), @ProjNr VARCHAR(10), @BuchungsDatum DATETIME, @Kostenstelle VARCHAR(10),
    @NettoBetrag FLOAT, @BruttoBetrag FLOAT, @Bemerkung VARCHAR(MAX), @BemerkungIntern VARCHAR(MAX), @RechnungNr VARCHAR(10), @LfdNr INT OUTPUT
AS
BEGIN
    SET NOCOUNT ON
    EXEC KÜ_AddSatz @ProjArt, @ProjNr, @LfdNr OUTPUT
    EXEC KÜ_SetBuchung @ProjArt, @ProjNr, @LfdNr, @BuchungsDatum, 2, @Kostenstelle, NULL, @NettoBetrag, @BruttoBetrag, 1, @Bemerkung, @BemerkungIntern
    INSERT INTO Auftrag_Debitoren_SplittNachkalk (Art, ProjektNr, LfdNr, AufNr, RechNr, BruttoBetrag, NettoBetrag, gebucht, Bemerkung)
    VALUES (@ProjArt, @ProjNr, @LfdNr, @ProjNr, @RechnungNr, @BruttoBetrag, @NettoBetrag, 1, LEFT(@Bemerkung, 50))
END
GO
-- A credit note reduces the payments: its (unsigned) amounts are booked negative.
CREATE PROCEDURE [dbo].[KÜ_AddBuchungGutschriftAusDebitoren] @ProjArt VARCHAR(1), @ProjNr VARCHAR(10), @BuchungsDatum DATETIME, @Kostenstelle VARCHAR(10),
    @NettoBetrag FLOAT, @BruttoBetrag FLOAT, @Bemerkung VARCHAR(MAX), @BemerkungIntern VARCHAR(MAX), @RechnungNr VARCHAR(10), @LfdNr INT OUTPUT
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @Netto FLOAT = -@NettoBetrag, @Brutto FLOAT = -@BruttoBetrag
    EXEC KÜ_AddBuchungAusDebitoren @ProjArt, @ProjNr, @BuchungsDatum, @Kostenstelle, @Netto, @Brutto, @Bemerkung, @BemerkungIntern, @RechnungNr, @LfdNr OUTPUT
END
GO
CREATE PROCEDURE [dbo].[KÜ_DeleteBuchungAusDebitoren] @RechnungNr VARCHAR(10)
AS
BEGIN
    SET NOCOUNT ON
    DELETE FROM Projekt_Kostenstellen WHERE EXISTS (SELECT RechNr FROM Auftrag_Debitoren_SplittNachkalk D WHERE D.RechNr = @RechnungNr
        AND D.Art = Projekt_Kostenstellen.Art AND D.ProjektNr = Projekt_Kostenstellen.ProjektNr AND D.LfdNr = Projekt_Kostenstellen.LfdNr)
    DELETE FROM Auftrag_Debitoren_SplittNachkalk WHERE RechNr = @RechnungNr
END
GO
CREATE PROCEDURE [dbo].[KÜ_DeleteBuchungAusAuftrag] @ProjArt VARCHAR(1), @AuftragNr VARCHAR(10)
AS
BEGIN
    SET NOCOUNT ON
    DELETE FROM Projekt_Kostenstellen WHERE EXISTS (SELECT RechNr FROM Auftrag_Debitoren_SplittNachkalk D WHERE D.AufNr = @AuftragNr AND D.Art = @ProjArt
        AND D.Art = Projekt_Kostenstellen.Art AND D.ProjektNr = Projekt_Kostenstellen.ProjektNr AND D.LfdNr = Projekt_Kostenstellen.LfdNr)
    DELETE FROM Auftrag_Debitoren_SplittNachkalk WHERE AufNr = @AuftragNr AND Art = @ProjArt
END
GO
CREATE PROCEDURE [dbo].[KÜ_AddBuchungAusZeiterfassung] @ProjArt VARCHAR(1), @ProjNr VARCHAR(10), @BuchungsDatum DATETIME, @Kostenstelle VARCHAR(10),
    @NettoEinzelpreis FLOAT, @BruttoEinzelpreis FLOAT, @Bemerkung VARCHAR(MAX), @BemerkungIntern VARCHAR(MAX), @ZF_SatzID INT, @LfdNr INT OUTPUT
AS
BEGIN
    SET NOCOUNT ON
    EXEC KÜ_AddSatz @ProjArt, @ProjNr, @LfdNr OUTPUT
    EXEC KÜ_SetBuchung @ProjArt, @ProjNr, @LfdNr, @BuchungsDatum, 0, @Kostenstelle, NULL, @NettoEinzelpreis, @BruttoEinzelpreis, 1, @Bemerkung, @BemerkungIntern
    INSERT INTO ZF_OÜ_Link (Art, ProjektNr, LfdNr, SatzID) VALUES (@ProjArt, @ProjNr, @LfdNr, @ZF_SatzID)
END
GO
-- Allowances (Urlaub, Krank, Feiertag) are booked as Sonderleistung.
CREATE PROCEDURE [dbo].[KÜ_AddBuchungAuslöseAusZeiterfassung] @ProjArt VARCHAR(1), @ProjNr VARCHAR(10), @BuchungsDatum DATETIME, @Kostenstelle VARCHAR(10),
    @NettoEinzelpreis FLOAT, @BruttoEinzelpreis FLOAT, @Bemerkung VARCHAR(MAX), @BemerkungIntern VARCHAR(MAX), @ZF_SatzID INT, @LfdNr INT OUTPUT
AS
BEGIN
    SET NOCOUNT ON
    EXEC KÜ_AddSatz @ProjArt, @ProjNr, @LfdNr OUTPUT
    EXEC KÜ_SetBuchung @ProjArt, @ProjNr, @LfdNr, @BuchungsDatum, 5, @Kostenstelle, NULL, @NettoEinzelpreis, @BruttoEinzelpreis, 1, @Bemerkung, @BemerkungIntern
    INSERT INTO ZF_Auslöse_OÜ_Link (Art, ProjektNr, LfdNr, SatzID) VALUES (@ProjArt, @ProjNr, @LfdNr, @ZF_SatzID)
END
GO
CREATE PROCEDURE [dbo].[KÜ_AddBuchungAusBestellwesen] @ProjArt VARCHAR(1), @ProjNr VARCHAR(10), @BuchungsDatum DATETIME, @Kostenart SMALLINT, @Kostenstelle VARCHAR(10),
    @RessID INT, @NettoEinzelpreis FLOAT, @Menge FLOAT, @Bemerkung VARCHAR(MAX), @BemerkungIntern VARCHAR(MAX), @BestellwesenKopfNummer VARCHAR(10), @BestellwesenLfdNr INT, @LfdNr INT OUTPUT
AS
BEGIN
    SET NOCOUNT ON
    EXEC KÜ_AddBuchung @ProjArt, @ProjNr, @BuchungsDatum, @Kostenart, @Kostenstelle, @RessID, @NettoEinzelpreis, @Menge, @Bemerkung, @BemerkungIntern, @LfdNr OUTPUT
    INSERT INTO Bestellwesen_OÜ_Link (Art, ProjektNr, LfdNr, KopfNummer, LaufendeNummer) VALUES (@ProjArt, @ProjNr, @LfdNr, @BestellwesenKopfNummer, @BestellwesenLfdNr)
END
GO
CREATE PROCEDURE [dbo].[KÜ_AddBuchungAusKleinteile] @ProjArt VARCHAR(1), @ProjNr VARCHAR(10), @BuchungsDatum DATETIME, @Kostenart SMALLINT, @Kostenstelle VARCHAR(10),
    @RessID INT, @NettoEinzelpreis FLOAT, @Menge FLOAT, @Bemerkung VARCHAR(MAX), @BemerkungIntern VARCHAR(MAX), @VorgangNr VARCHAR(10), @LfdNr INT OUTPUT
AS
BEGIN
    SET NOCOUNT ON
    EXEC KÜ_AddBuchung @ProjArt, @ProjNr, @BuchungsDatum, @Kostenart, @Kostenstelle, @RessID, @NettoEinzelpreis, @Menge, @Bemerkung, @BemerkungIntern, @LfdNr OUTPUT
    INSERT INTO Kleinteil_OÜ_Link (Art, ProjektNr, LfdNr, RegieNummer) VALUES (@ProjArt, @ProjNr, @LfdNr, @VorgangNr)
END
GO
-- Customer service books maintenance (Art 'W') under the equipment number; the link follows through KÜ_AddKundendienstLink.
CREATE PROCEDURE [dbo].[KÜ_AddBuchungAusKundendienst] @ProjNr VARCHAR(10), @BuchungsDatum DATETIME, @Kostenart SMALLINT, @Kostenstelle VARCHAR(10),
    @RessID INT, @NettoEinzelpreis FLOAT, @Menge FLOAT, @Bemerkung VARCHAR(MAX), @BemerkungIntern VARCHAR(MAX), @AdrGruppe TINYINT, @AdrNummer INT, @AusstattungNr INT, @LfdNr INT OUTPUT
AS
BEGIN
    SET NOCOUNT ON
    EXEC KÜ_AddBuchung 'W', @ProjNr, @BuchungsDatum, @Kostenart, @Kostenstelle, @RessID, @NettoEinzelpreis, @Menge, @Bemerkung, @BemerkungIntern, @LfdNr OUTPUT
END
GO
CREATE PROCEDURE [dbo].[KÜ_AddKundendienstLink] @AusstattungNr INT, @LfdNr INT, @AdrGruppe SMALLINT, @AdrNummer INT
AS
BEGIN
    SET NOCOUNT ON
    INSERT INTO Projekt_KST_AusstattungVerknüpfung (Art, ProjektNr, LfdNr, AdrGruppe, AdrNummer, Ausstattung)
    VALUES ('W', CAST(@AusstattungNr AS VARCHAR(10)), @LfdNr, @AdrGruppe, @AdrNummer, @AusstattungNr)
END
GO
CREATE PROCEDURE [dbo].[KÜ_AddKundendienstLink2] @AusstattungNr INT, @LfdNr INT
AS
BEGIN
    SET NOCOUNT ON
    INSERT INTO Projekt_KST_AusstattungVerknüpfung (Art, ProjektNr, LfdNr, Ausstattung) VALUES ('W', CAST(@AusstattungNr AS VARCHAR(10)), @LfdNr, @AusstattungNr)
END
GO

-- 033_QuateroAdressenAllgemein: addresses (Adresse, AdrConnect, AdresseUnterGruppe, AdressePLZ,
-- AdrEingrenzFilterErweitert, BonitätPictureBox, AdressenOutlookKalender ...).
ALTER TABLE Adressen ADD [ElektronRechLeitwegID] nvarchar(255) NULL
GO
-- Subgroups of the addresses; NeueAdrNummer: the last number given in the subgroup's own range.
CREATE TABLE AdrGruppe (
    [Nummer] smallint NOT NULL PRIMARY KEY,
    [Gruppe] nvarchar(30) NULL,
    [Aktiv] bit NULL DEFAULT (1),
    [NeueAdrNummer] int NULL)
GO
CREATE TABLE Anreden (
    [Anrede] nvarchar(30) NOT NULL PRIMARY KEY,
    [Briefanrede] nvarchar(80) NULL)
GO
CREATE TABLE AdressenPLZ (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [PLZ] nvarchar(10) NULL, [Ort] nvarchar(50) NULL, [Vorwahl] nvarchar(10) NULL, [Eigen] bit NULL, [Version] float NULL)
GO
CREATE TABLE Bonitätsgruppen (
    [Stufe] int NOT NULL PRIMARY KEY,
    [Bezeichnung] nvarchar(50) NULL,
    [Ampelfarbe] int NULL)
GO
-- Labels of the user-defined fields (AdressenUserdef.UserdefN) per address group.
CREATE TABLE AdressenUserdefBezeichnung (
    [Gruppe] tinyint NOT NULL, [Nummer] int NOT NULL, [Bezeichnung] nvarchar(50) NULL,
    PRIMARY KEY ([Gruppe], [Nummer]))
GO
CREATE TABLE AdressenInteressenBezeichnungen (
    [AdrGruppe] tinyint NOT NULL, [InteressenID] nvarchar(10) NOT NULL, [Bezeichnung] nvarchar(50) NULL,
    PRIMARY KEY ([AdrGruppe], [InteressenID]))
GO
CREATE TABLE AdressenInteressen (
    [AdrGruppe] tinyint NOT NULL, [AdrNr] int NOT NULL, [InteressenID] nvarchar(10) NOT NULL,
    PRIMARY KEY ([AdrGruppe], [AdrNr], [InteressenID]))
GO
CREATE TABLE AdressenHyperlinks (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [AdrGruppe] tinyint NOT NULL, [AdrNummer] int NOT NULL, [Hyperlink] nvarchar(500) NULL, [Bezeichnung] nvarchar(100) NULL)
GO
CREATE TABLE AdressenOutlookKalender (
    [Nummer] int NOT NULL, [Gruppe] tinyint NOT NULL,
    [OutlookKalenderOrdner] nvarchar(255) NULL, [OutlookKalenderOrdner_StoreID] nvarchar(max) NULL,
    PRIMARY KEY ([Nummer], [Gruppe]))
GO
-- Addresses chosen for a Word serial letter, per computer (RechnerId); written out by AdrWordProvider.
CREATE TABLE AdressenWord (
    [RechnerId] nvarchar(128) NOT NULL, [Nummer] int NULL, [Anrede] nvarchar(30) NULL, [Name1] nvarchar(40) NULL,
    [Name2] nvarchar(40) NULL, [Straße] nvarchar(40) NULL, [PLZ] nvarchar(6) NULL, [Ort] nvarchar(40) NULL, [Briefanrede] nvarchar(80) NULL)
GO
-- Saved extended search filters (AdrEingrenzFilterErweitert), per computer or Global.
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
-- Turnover per address and document (AdrConnect.AdrStatistikBuchen); VerrechnungMit_*: the
-- address the document is charged to instead.
CREATE TABLE Adressenstatistik (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [AdrGruppe] tinyint NOT NULL, [AdrNummer] int NOT NULL,
    [Datum] datetime NULL, [Quelle] int NULL, [VorgangsTyp] int NULL, [VorgangsNr] nvarchar(20) NULL, [RechnungsNr] nvarchar(20) NULL,
    [Netto] float NULL, [Brutto] float NULL, [Bezeichnung] nvarchar(100) NULL,
    [VerrechnungMit_AdrGruppe] tinyint NULL, [VerrechnungMit_AdrNummer] int NULL)
GO
-- Tables of other parts that 033 reads: customer service tree (KD_Baum), suppliers (Händler), documents.
CREATE TABLE KD_Baum (
    [BaumID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [ParentID] int NULL, [Typ] int NULL, [ObjektID] int NULL)
GO
CREATE TABLE Händler (
    [Nummer] int NOT NULL PRIMARY KEY, [KundenNummer] int NULL, [NummerBeiLieferant] nvarchar(30) NULL)
GO
CREATE TABLE Dokumente (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [VorgangsNr] nvarchar(20) NULL, [Programmteil] int NULL, [Art] nvarchar(50) NULL, [Beschreibung] nvarchar(255) NULL,
    [PfadMitDatei] nvarchar(500) NULL, [Hinzugefügt] datetime NULL)
GO
CREATE TABLE Dokumente_Adressen (
    [DokumentID] int NOT NULL, [AdressGrp] tinyint NOT NULL, [AdressNr] int NOT NULL,
    PRIMARY KEY ([DokumentID], [AdressGrp], [AdressNr]))
GO
-- Addresses with their user-defined fields: the fields the extended search filters on.
CREATE VIEW AdrAuswahlView AS
SELECT a.Gruppe, a.UnterGruppe, a.Nummer, a.SuchName, a.Anrede, a.Name1, a.Name2, a.Name3, a.[Straße], a.Land, a.PLZ, a.Ort,
       a.Telefon, a.Fax, a.Handy, a.eMail, a.Bearbeiter, a.Anlagedatum, a.Bonität, a.Markiert,
       u.Userdef1 AS UserDef1, u.Userdef2 AS UserDef2, u.Userdef3 AS UserDef3, u.Userdef4 AS UserDef4, u.Userdef5 AS UserDef5,
       u.Userdef6 AS UserDef6, u.Userdef7 AS UserDef7, u.Userdef8 AS UserDef8, u.Userdef9 AS UserDef9, u.Userdef10 AS UserDef10,
       u.Userdef11 AS UserDef11, u.Userdef12 AS UserDef12
FROM Adressen a LEFT JOIN AdressenUserdef u ON u.AdrGruppe = a.Gruppe AND u.AdrNummer = a.Nummer
GO
-- Turnover of an address with what is still open of each invoice (DebiVerw_Buchungen, as
-- DebitorBase.GetOPBetrag), the part of it that is due and the dunning level (as
-- GetDebitorMahnstufe). IstEigen: the address is charged itself (no VerrechnungMit).
-- For 071's statistics grid and print: StatistID (the row's ID), Offen1 (the open amount), the
-- invoice's payment target (Zahlziel, days), its due date (Fällig) and Überfällig (1: due and
-- still open).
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
-- Adr_FreieNummerSuchen (AdrConnect.AdrFreieNummerSuchen): the first number from @SuchNummer on
-- that no address of the group has.
CREATE PROCEDURE [dbo].[Adr_FreieNummerSuchen] @SuchGruppe int, @SuchNummer int
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @Nummer int = @SuchNummer
    WHILE EXISTS (SELECT Nummer FROM Adressen WHERE Gruppe = @SuchGruppe AND Nummer = @Nummer)
        SET @Nummer = @Nummer + 1
    SELECT @Nummer AS Nummer
END
GO
-- AdrLöschen (AdrConnect.AdrLöschen): an address with turnover or invoices stays (@ReturnCode 1
-- and the reason); otherwise it is deleted with its own rows (@ReturnCode 0).
CREATE PROCEDURE [dbo].[AdrLöschen] @Gruppe int, @Nummer int, @ReturnCode int OUTPUT, @ReturnText nvarchar(max) OUTPUT
AS
BEGIN
    SET NOCOUNT ON
    IF EXISTS (SELECT ID FROM Adressenstatistik WHERE (AdrGruppe = @Gruppe AND AdrNummer = @Nummer) OR (VerrechnungMit_AdrGruppe = @Gruppe AND VerrechnungMit_AdrNummer = @Nummer))
    BEGIN
        SET @ReturnCode = 1
        SET @ReturnText = N'Zu der Adresse sind Umsätze gebucht.'
        RETURN
    END
    IF @Gruppe = 1 AND EXISTS (SELECT RechNr FROM DebiVerw_Rechnungen WHERE KdNr = @Nummer)
    BEGIN
        SET @ReturnCode = 2
        SET @ReturnText = N'Zu der Adresse sind Rechnungen vorhanden.'
        RETURN
    END
    DELETE FROM AdressenUserdef WHERE AdrGruppe = @Gruppe AND AdrNummer = @Nummer
    DELETE FROM AdressenInteressen WHERE AdrGruppe = @Gruppe AND AdrNr = @Nummer
    DELETE FROM AdressenHyperlinks WHERE AdrGruppe = @Gruppe AND AdrNummer = @Nummer
    DELETE FROM AdressenOutlookKalender WHERE Gruppe = @Gruppe AND Nummer = @Nummer
    DELETE FROM Adressen WHERE Gruppe = @Gruppe AND Nummer = @Nummer
    SET @ReturnCode = 0
    SET @ReturnText = N''
END
GO
-- AdrSuche (AdrConnect.DatenSucheNeu): addresses of @Gruppe (and @UnterGruppe, -1 all) whose
-- Nummer or SuchName (@SuchFelderOption 1: or Name1) is like each of the three terms (AdrConnect.SplittSuchbegriff;
-- a leading "@" only marks terms typed with their own wildcards). With @ErweitertFilterAktiv the
-- filter's SQL parts (AdrEingrenzFilterErweitert.GetSQL*) apply to MasterTable: AdrAuswahlView
-- with the net turnover (SumUmsatzNetto) and the number of documents (AnzahlDebitoren) in the period.
CREATE PROCEDURE [dbo].[AdrSuche] @Gruppe int, @SuchBegriff nvarchar(255), @SuchBegriff2 nvarchar(255), @SuchBegriff3 nvarchar(255), @UnterGruppe int,
    @UmsatzNettoVon float = 0, @UmsatzNettoBis float = 0, @UmsatzDatumVon datetime = NULL, @UmsatzDatumBis datetime = NULL, @UmsatzInclFremd bit = 0,
    @SQLFelder nvarchar(max) = N'', @SQLFelderSelect nvarchar(max) = N'', @SQLInteressen nvarchar(max) = N'', @SQLSortierung nvarchar(max) = N'',
    @ErweitertFilterAktiv bit = 0, @SuchFelderOption int = 0
AS
BEGIN
    SET NOCOUNT ON
    IF LEFT(@SuchBegriff, 1) = N'@' SET @SuchBegriff = SUBSTRING(@SuchBegriff, 2, 255)
    IF @UmsatzDatumVon IS NULL SET @UmsatzDatumVon = '19000101'
    IF @UmsatzDatumBis IS NULL SET @UmsatzDatumBis = '29991231'
    DECLARE @Felder nvarchar(max) = N'CAST(MasterTable.Nummer AS nvarchar(20)) LIKE @T OR ISNULL(MasterTable.SuchName, N'''') LIKE @T'
    IF @SuchFelderOption = 1 SET @Felder = @Felder + N' OR ISNULL(MasterTable.Name1, N'''') LIKE @T'
    DECLARE @sql nvarchar(max) = N'SELECT MasterTable.Gruppe, MasterTable.UnterGruppe, MasterTable.Nummer, MasterTable.SuchName, MasterTable.Name1, MasterTable.Name2, MasterTable.[Straße], MasterTable.PLZ, MasterTable.Ort, MasterTable.Telefon'
    IF @ErweitertFilterAktiv = 1 SET @sql = @sql + ISNULL(@SQLFelderSelect, N'')
    SET @sql = @sql + N' FROM (SELECT v.*, (SELECT SUM(s.Netto) FROM AdressenStatistikView s WHERE s.AdrGruppe = v.Gruppe AND s.AdrNummer = v.Nummer AND s.Datum >= @Von AND s.Datum <= @Bis AND (s.IstEigen = 1 OR @InclFremd = 1)) AS SumUmsatzNetto,'
        + N' (SELECT COUNT(*) FROM AdressenStatistikView s WHERE s.AdrGruppe = v.Gruppe AND s.AdrNummer = v.Nummer AND s.Datum >= @Von AND s.Datum <= @Bis AND (s.IstEigen = 1 OR @InclFremd = 1)) AS AnzahlDebitoren'
        + N' FROM AdrAuswahlView v) AS MasterTable WHERE MasterTable.Gruppe = @Gruppe AND (MasterTable.UnterGruppe = @UnterGruppe OR @UnterGruppe = -1)'
        + N' AND (' + REPLACE(@Felder, N'@T', N'@S1') + N') AND (' + REPLACE(@Felder, N'@T', N'@S2') + N') AND (' + REPLACE(@Felder, N'@T', N'@S3') + N')'
    IF @ErweitertFilterAktiv = 1
    BEGIN
        IF @UmsatzNettoVon <> 0 OR @UmsatzNettoBis <> 0 SET @sql = @sql + N' AND ISNULL(MasterTable.SumUmsatzNetto, 0) >= @NettoVon AND ISNULL(MasterTable.SumUmsatzNetto, 0) <= @NettoBis'
        SET @sql = @sql + ISNULL(@SQLFelder, N'') + N' ' + ISNULL(@SQLInteressen, N'')
    END
    IF @ErweitertFilterAktiv = 1 AND ISNULL(@SQLSortierung, N'') <> N''
        SET @sql = @sql + N' ' + @SQLSortierung
    ELSE
        SET @sql = @sql + N' ORDER BY MasterTable.Nummer'
    EXEC sp_executesql @sql, N'@Gruppe int, @UnterGruppe int, @S1 nvarchar(255), @S2 nvarchar(255), @S3 nvarchar(255), @Von datetime, @Bis datetime, @InclFremd bit, @NettoVon float, @NettoBis float',
        @Gruppe = @Gruppe, @UnterGruppe = @UnterGruppe, @S1 = @SuchBegriff, @S2 = @SuchBegriff2, @S3 = @SuchBegriff3,
        @Von = @UmsatzDatumVon, @Bis = @UmsatzDatumBis, @InclFremd = @UmsatzInclFremd, @NettoVon = @UmsatzNettoVon, @NettoBis = @UmsatzNettoBis
END
GO

-- 041_QuateroDebitorenAllgemein: invoices of the debtors (DebitorBase); their bookings stand in
-- DebiVerw_Buchungen (057) and are read by DebitorBase/DebitorBuchungBase.
CREATE TABLE DebiVerw_Rechnungen (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [RechNr] nvarchar(10) NOT NULL UNIQUE,
    [KdNr] int NULL, [VorgNr] nvarchar(10) NULL, [RechDatum] datetime NULL, [Bankeinzug] bit NULL DEFAULT (0),
    [RechnungVon] int NULL, [Skontoziel] smallint NULL DEFAULT (0), [Zahlungsziel] smallint NULL DEFAULT (0),
    [Hauswährung] nvarchar(3) NULL DEFAULT ('EUR'), [Druckwährung] nvarchar(3) NULL DEFAULT ('EUR'), [Sachbearbeiter] nvarchar(30) NULL,
    [FiBuGebucht] bit NULL DEFAULT (0), [Konto] nvarchar(12) NULL, [Kostenstelle] nvarchar(10) NULL, [UST] float NULL DEFAULT (0),
    [ExtBemerkung] nvarchar(max) NULL, [Mahnen] bit NULL DEFAULT (1), [DruckBetrag] float NULL, [GoBDGesperrt] datetime NULL)
GO
CREATE TABLE DebiVerw_Sicherheiten (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [RechNr] nvarchar(10) NOT NULL, [BeginnDatum] datetime NULL, [EndeDatum] datetime NULL, [Betrag] float NULL)
GO
-- Credit notes (GsNr) booked against invoices (RechNr).
CREATE TABLE DebiVerw_VerbuchteGutschriften (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [RechNr] nvarchar(10) NOT NULL, [GsNr] nvarchar(10) NOT NULL, [Betrag] float NULL, [Datum] datetime NULL)
GO
-- 047 DebiVerwCheckRechnummern: whether an invoice is a credit note (its amount booked on the
-- account Gutschrift, as DebitorBase books it); the payment date and cost centre as 073 reads them.
CREATE VIEW DebiVerwView AS
SELECT r.RechNr, r.KdNr, r.VorgNr, r.RechDatum, r.RechnungVon, r.FiBuGebucht, r.Mahnen, r.Kostenstelle,
       ISNULL((SELECT SUM(b.Betrag) FROM DebiVerw_Buchungen b WHERE b.RechNr = r.RechNr AND b.OPBerechnung = 1), 0) * -1 AS OPBetrag,
       (SELECT MAX(b.Datum) FROM DebiVerw_Buchungen b WHERE b.RechNr = r.RechNr AND b.KontoEvrovan = 'Zahlungseingang') AS ZahlDatum,
       CAST(CASE WHEN EXISTS (SELECT 1 FROM DebiVerw_Buchungen b WHERE b.RechNr = r.RechNr AND b.KontoEvrovan = 'Gutschrift') THEN 1 ELSE 0 END AS bit) AS IstGutschrift
FROM DebiVerw_Rechnungen r
GO
-- GetDebitoren_Faelligkeitsdatum (DebitorBase.GetFälligkeitsDatum): invoice date plus the payment
-- term in days.
CREATE PROCEDURE [dbo].[GetDebitoren_Faelligkeitsdatum] @RechNr nvarchar(10)
AS
BEGIN
    SET NOCOUNT ON
    SELECT RechNr, DATEADD(day, ISNULL(Zahlungsziel, 0), RechDatum) AS [fällig am] FROM DebiVerw_Rechnungen WHERE RechNr = @RechNr
END
GO

-- Bank codes imported from the Bundesbank file (BankdateiProvider, 049).
CREATE TABLE AdrBanken (
    [Bankleitzahl] nvarchar(8) NOT NULL, [Merkmal] nvarchar(1) NULL, [Bezeichnung] nvarchar(58) NULL,
    [PLZ] nvarchar(5) NULL, [Ort] nvarchar(35) NULL, [Kurzbezeichnung] nvarchar(27) NULL, [BIC] nvarchar(11) NULL)
GO
-- Registration values of the installation (Registrierung, 049 through 057's MSysObjects2 adapter).
CREATE TABLE MSysObjects2 (
    [Feldname] nvarchar(255) NOT NULL PRIMARY KEY,
    [Wert] ntext NULL)
GO

-- Article data (087_QuateroArtikelDaten): the tables behind its typed DataSets, with the columns and
-- types of their TableAdapters. Händler replaces the narrow table above, which typed the dealer code
-- (HKZ, e.g. '0001') as int.

-- ArtikelMakro_Kopf (typed DataSet ArtikelMakro_Kopf in 087_QuateroArtikelDaten)
CREATE TABLE [dbo].[ArtikelMakro_Kopf] (
    [HKZ] NVARCHAR(4) NULL,
    [MakroNummer] NVARCHAR(MAX) NULL,
    [Bezeichnung] NVARCHAR(100) NULL,
    [ID] INT IDENTITY(1,1) NOT NULL,
    [AnzahlArtikel] INT NULL,
    [Gesamtpreis] FLOAT NULL,
    [FuerOnlineZulassen] BIT NOT NULL DEFAULT (0),
    [Typ] INT NULL,
    [Gruppe] INT NULL,
    CONSTRAINT [PK_ArtikelMakro_Kopf] PRIMARY KEY ([ID])
);
GO

-- ArtikelMakros (typed DataSet ArtikelMakros in 087_QuateroArtikelDaten)
CREATE TABLE [dbo].[ArtikelMakros] (
    [HKZ] VARCHAR(4) NOT NULL,
    [MakroNummer] VARCHAR(15) NOT NULL,
    [ZeilenNummer] SMALLINT NOT NULL,
    [SetMerker] VARCHAR(MAX) NULL,
    [MatchCode] VARCHAR(MAX) NULL,
    [Text] VARCHAR(MAX) NULL,
    [AufrufMerker] VARCHAR(MAX) NULL,
    [ArtikelNr] VARCHAR(MAX) NULL,
    [Menge] FLOAT NULL,
    [Ident] INT NULL,
    [Haendler] VARCHAR(MAX) NULL,
    [Kennung] INT NULL,
    [VKz] SMALLINT NULL,
    [VKz_String] VARCHAR(MAX) NULL,
    [Text2] VARCHAR(MAX) NULL,
    [Kennziffer] NVARCHAR(MAX) NULL,
    [VonPos] SMALLINT NULL,
    [BisPos] SMALLINT NULL,
    [ID] INT IDENTITY(1,1) NOT NULL,
    [Text_Manuell] VARCHAR(MAX) NULL,
    [VK_Manuell] FLOAT NULL,
    [LohnMinuten_Manuell] FLOAT NULL,
    [LohnMinuten_Ignorieren] BIT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_ArtikelMakros] PRIMARY KEY ([ID])
);
GO

-- Händler (typed DataSet Händler in 087_QuateroArtikelDaten, tblHaendler in 057)
DROP TABLE Händler
GO
CREATE TABLE [dbo].[Händler] (
    [Nummer] VARCHAR(4) NOT NULL,
    [Name] VARCHAR(50) NULL,
    [KundenNummer] VARCHAR(10) NULL,
    [DatanormDatei] VARCHAR(MAX) NULL,
    [LetzteDatanormDatei] TEXT NULL,
    [NummerBeiLieferant] VARCHAR(20) NULL,
    [NummerBeiUns] VARCHAR(10) NULL,
    [DatanormPfad] VARCHAR(200) NULL,
    [ProzAbweichung] FLOAT NULL,
    [Standart] BIT NOT NULL DEFAULT (0),
    [OnlineAPI_Server] VARCHAR(MAX) NULL,
    [OnlineAPI_Proxy] VARCHAR(MAX) NULL,
    [OnlineAPI_ProgName] VARCHAR(MAX) NULL,
    [OnlineAPI_Mandant] VARCHAR(MAX) NULL,
    [OnlineAPI_Betrieb] VARCHAR(MAX) NULL,
    [OnlineAPI_KdNr] VARCHAR(MAX) NULL,
    [OnlineAPI_Benutzer] VARCHAR(MAX) NULL,
    [OnlineAPI_Passwort] VARCHAR(MAX) NULL,
    [Sortierung] SMALLINT NULL,
    [NettoPreiseLöschen] BIT NOT NULL DEFAULT (0),
    [Anzahl] INT NULL,
    [Data_LagerLöschen] BIT NOT NULL DEFAULT (0),
    [Data_MatchcodeÄndern] BIT NOT NULL DEFAULT (0),
    [Data_KurztextÄndern] BIT NOT NULL DEFAULT (0),
    [Data_GesperrtePreiseNichtÄndern] BIT NOT NULL DEFAULT (0),
    [Data_LohnMinutenErsetzen] BIT NOT NULL DEFAULT (0),
    [Data_MitHistorie] BIT NOT NULL DEFAULT (0),
    [Data_FaktorLohnÄndern] FLOAT NULL,
    CONSTRAINT [PK_Händler] PRIMARY KEY ([Nummer])
);
GO

-- Händler_DatanormOnline (typed DataSet Händler_DatanormOnline in 087_QuateroArtikelDaten)
CREATE TABLE [dbo].[Händler_DatanormOnline] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [HKZ] NCHAR(4) NULL,
    [Firmennummer] INT NULL,
    [FirmenBez] NVARCHAR(MAX) NULL,
    [KundenNummer] NVARCHAR(MAX) NULL,
    [Benutzer] NVARCHAR(MAX) NULL,
    [Passwort] NVARCHAR(MAX) NULL,
    [WarenKorb] BIT NOT NULL DEFAULT (0),
    [Evrovan_Benutzer] INT NULL,
    [KundenNummer_IDS] VARCHAR(MAX) NULL,
    [Benutzer_IDS] VARCHAR(MAX) NULL,
    [Passwort_IDS] VARCHAR(MAX) NULL,
    CONSTRAINT [PK_Händler_DatanormOnline] PRIMARY KEY ([ID])
);
GO

-- RabattGruppen (typed DataSet RabattGruppen in 087_QuateroArtikelDaten)
CREATE TABLE [dbo].[RabattGruppen] (
    [HKZ] VARCHAR(255) NOT NULL,
    [Nummer] VARCHAR(255) NOT NULL,
    [Bezeichnung] VARCHAR(MAX) NULL,
    [RabattKz] VARCHAR(MAX) NULL,
    [Rabatt] FLOAT NULL,
    [Prozent] FLOAT NULL,
    [Zuschlag] FLOAT NULL,
    [ZuschlagGruppe] VARCHAR(MAX) NULL,
    [Art] TINYINT NULL,
    [ZuschlagKleinteile] FLOAT NULL,
    [ZuschlagGruppeKleinteile] VARCHAR(MAX) NULL,
    CONSTRAINT [PK_RabattGruppen] PRIMARY KEY ([HKZ], [Nummer])
);
GO

-- WarenGruppen (typed DataSet WarenGruppen in 087_QuateroArtikelDaten)
CREATE TABLE [dbo].[WarenGruppen] (
    [PK] INT IDENTITY(1,1) NOT NULL,
    [HKZ] VARCHAR(MAX) NOT NULL,
    [Haupt] VARCHAR(MAX) NOT NULL,
    [Unter] VARCHAR(MAX) NOT NULL,
    [Bezeichnung] VARCHAR(MAX) NULL,
    [NichtÜbernehmen] BIT NOT NULL DEFAULT (0),
    CONSTRAINT [PK_WarenGruppen] PRIMARY KEY ([PK])
);
GO

-- Sub-articles of an article (Sätze.UnterArtikel, 087): quantity and control code per link.
CREATE TABLE Artikel_UnterArtikel (
    [HauptHKZ] varchar(4) NOT NULL, [HauptBestellNr] varchar(15) NOT NULL, [LfdNr] int NOT NULL,
    [UnterHKZ] varchar(4) NULL, [UnterBestellNr] varchar(15) NULL, [Menge] float NULL, [Steuerung] int NULL,
    PRIMARY KEY ([HauptHKZ], [HauptBestellNr], [LfdNr]))
GO
-- Pictures and file links of an article or bundle (Sätze.Artikel_Bilder_Verarbeiten, 087).
CREATE TABLE Artikel_Bilder (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [HKZ] varchar(4) NULL, [BestellNummer] varchar(15) NULL, [BildTyp] int NULL, [Dateiname] nvarchar(255) NULL)
GO
-- The stored article search of ArtikelSuchenStored (087): the search keys against the search field
-- that @IN_SuchArt names ("HKZ+" first when the dealer is given: then key 1 is the HKZ, "*" for
-- every dealer), in the direction of @IN_SuchRichtung (AKT equal, NEXT after, PREV before, RANDOM
-- from the key on), at most
-- @IN_AnzahlArtikel articles, deleted ones left out. Each row carries the article and the
-- surcharges of its discount group (RabattGruppen of its HKZ and RabattGr).
CREATE PROCEDURE [dbo].[ArtikelSuchen] @IN_Schlüssel_1 nvarchar(50), @IN_Schlüssel_2 nvarchar(50), @IN_Schlüssel_3 nvarchar(50),
    @IN_Schlüssel_4 nvarchar(50), @IN_Schlüssel_5 nvarchar(50), @IN_SuchArt nvarchar(50), @IN_PreisGruppe nvarchar(10),
    @IN_PreiseRunden bit, @IN_MitRundungsTabelle bit, @IN_MitKupfer bit, @IN_PreisPerBeruecksichtigen bit, @IN_Kupferpreis float,
    @IN_Hauswährung int, @IN_Projektwährung int, @IN_WährungsFaktor float, @IN_AnzahlArtikel int, @IN_MitLangText bit,
    @IN_NurWennLagerBestand bit, @IN_LagerNummer int, @IN_NurVerkaufte bit, @IN_MitRevSuche bit, @IN_SuchRichtung nvarchar(10),
    @IN_GanzeNummer bit, @IN_TeilDerNummer bit, @IN_EkMitDreiNachkomma bit, @IN_ZuschlagsMultiAuchFuerListe bit,
    @IN_AufrufVonModul int, @IN_AnzeigeArt int, @IN_VollTextSuche bit
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @Feld nvarchar(50) = @IN_SuchArt, @HKZ nvarchar(50) = NULL, @Wert nvarchar(50) = @IN_Schlüssel_1
    IF @Feld LIKE 'HKZ+%'
    BEGIN
        SET @Feld = SUBSTRING(@Feld, 5, 50)
        SET @HKZ = @IN_Schlüssel_1
        SET @Wert = @IN_Schlüssel_2
    END
    SELECT TOP (@IN_AnzahlArtikel) a.*,
        ISNULL(r.Zuschlag, 0) AS VKZuschlagAuftrag, ISNULL(r.ZuschlagKleinteile, 0) AS VKZuschlagKleinteile,
        1 + ISNULL(r.Zuschlag, 0) / 100 AS VKMultiAuftrag, 1 + ISNULL(r.ZuschlagKleinteile, 0) / 100 AS VKMultiKleinteile,
        ISNULL(r.ZuschlagGruppe, '') AS Rab_ZuschlagGruppeAuftrag, ISNULL(r.ZuschlagGruppeKleinteile, '') AS Rab_ZuschlagGruppeKleinteile,
        '' AS PreisArt, 0 AS LagerBestand, '' AS Lagerfach, a.RegieZuschlagsMultiFest AS Artikel_RegieZuschlagsMultiFest, 0 AS Sort,
        CASE WHEN EXISTS (SELECT 1 FROM Artikel_UnterArtikel u WHERE u.HauptHKZ = a.HKZ AND u.HauptBestellNr = a.BestellNr) THEN 1 ELSE 0 END AS HauptArtikel
    FROM (SELECT *, CASE @Feld WHEN 'Nummer' THEN CAST(Nummer AS nvarchar(20)) WHEN 'ArtikelNr' THEN ArtikelNummer
            WHEN 'Matchcode' THEN MatchCode WHEN 'Text1' THEN Text1 WHEN 'Text2' THEN Text2 WHEN 'Text3' THEN Text3
            WHEN 'AlternativeArtikelNr' THEN AlternativeArtikelNr WHEN 'EuroArtikelNr' THEN EuroArtikelNr ELSE BestellNr END AS SuchFeld
          FROM Artikel) a
    LEFT JOIN RabattGruppen r ON r.HKZ = a.HKZ AND r.Nummer = a.RabattGr
    WHERE ISNULL(a.Gelöscht, 0) = 0 AND (@HKZ IS NULL OR @HKZ = '*' OR a.HKZ = @HKZ)
      AND (ISNULL(@Wert, '') = ''
        OR (@IN_SuchRichtung = 'AKT' AND a.SuchFeld = @Wert)
        OR (@IN_SuchRichtung = 'NEXT' AND a.SuchFeld > @Wert)
        OR (@IN_SuchRichtung = 'PREV' AND a.SuchFeld < @Wert)
        OR (@IN_SuchRichtung = 'RANDOM' AND a.SuchFeld >= @Wert))
    ORDER BY CASE WHEN @IN_SuchRichtung = 'PREV' THEN a.SuchFeld END DESC, a.SuchFeld, a.HKZ
END
GO

-- Creditor invoices (081_QuateroKreditorenAllgemein): the tables behind its typed DataSets, with the
-- columns and types of their TableAdapters.

-- KrediVerw_Buchungen (typed DataSet tblKrediVerw_Buchungen)
CREATE TABLE [dbo].[KrediVerw_Buchungen] (
    [ID] BIGINT IDENTITY(1,1) NOT NULL,
    [RechNr] NVARCHAR(MAX) NOT NULL,
    [LiefNr] INT NOT NULL,
    [VorgNr] NVARCHAR(MAX) NOT NULL,
    [Datum] DATETIME NULL,
    [Betrag] DECIMAL(18, 2) NOT NULL,
    [KontoFiBu] NVARCHAR(MAX) NOT NULL,
    [KontoEvrovan] NVARCHAR(MAX) NOT NULL,
    [Bemerkung] NVARCHAR(MAX) NULL,
    [OPBerechnung] BIT NOT NULL,
    [FiBuGebucht] BIT NOT NULL,
    [Tag] NVARCHAR(MAX) NULL,
    [KST] NVARCHAR(MAX) NULL,
    CONSTRAINT [PK_KrediVerw_Buchungen] PRIMARY KEY ([ID])
);
GO

-- KrediVerw_Positionen (typed DataSet tblKrediVerw_Positionen)
CREATE TABLE [dbo].[KrediVerw_Positionen] (
    [ID] BIGINT IDENTITY(1,1) NOT NULL,
    [RechNr] NVARCHAR(20) NOT NULL,
    [LiefNr] INT NOT NULL,
    [Positionsnummer] NVARCHAR(MAX) NULL,
    [Bestellnummer] NVARCHAR(MAX) NULL,
    [BestellPositionsnummer] NVARCHAR(MAX) NULL,
    [Positionsnotiz] NVARCHAR(MAX) NULL,
    [Menge] DECIMAL(18, 4) NULL,
    [MengeEinheit] NVARCHAR(MAX) NULL,
    [BruttoPreis] DECIMAL(18, 2) NULL,
    [BruttoPreisBasisMenge] DECIMAL(18, 4) NULL,
    [NettoPreis] DECIMAL(18, 2) NULL,
    [NettoPreisBasisMenge] DECIMAL(18, 4) NULL,
    [GesamtPositionsBetrag] DECIMAL(18, 2) NULL,
    [ZuschlagAbschlagText] NVARCHAR(MAX) NULL,
    [GlobalID] NVARCHAR(MAX) NULL,
    [VerkäuferArtikelnummer] NVARCHAR(MAX) NULL,
    [KäuferArtikelnummer] NVARCHAR(MAX) NULL,
    [ArtikelBezeichnung] NVARCHAR(MAX) NULL,
    [ArtikelBeschreibung] NVARCHAR(MAX) NULL,
    CONSTRAINT [PK_KrediVerw_Positionen] PRIMARY KEY ([ID])
);
GO

-- KrediVerw_Rechnungen (typed DataSet tblKrediVerw_Rechnungen)
CREATE TABLE [dbo].[KrediVerw_Rechnungen] (
    [ID] BIGINT IDENTITY(1,1) NOT NULL,
    [RechNr] NVARCHAR(255) NOT NULL,
    [LiefNr] INT NOT NULL,
    [RechDatum] DATETIME NOT NULL,
    [ValutaDatum] DATETIME NOT NULL,
    [BelegNr] NVARCHAR(MAX) NULL,
    [Bankeinzug] BIT NOT NULL,
    [SkontoZiel] INT NOT NULL,
    [ZahlZiel] INT NOT NULL,
    [SkontoSatz] FLOAT NULL,
    [Hauswährung] NVARCHAR(MAX) NOT NULL,
    [Druckwährung] NVARCHAR(MAX) NOT NULL,
    [Sachbearbeiter] NVARCHAR(MAX) NULL,
    [FiBuGebucht] BIT NOT NULL,
    [Konto] NVARCHAR(MAX) NULL,
    [Kostenstelle] NVARCHAR(MAX) NULL,
    [UST] DECIMAL(5, 2) NOT NULL,
    [Kommission] VARCHAR(MAX) NULL,
    [ZahlungGesperrt] BIT NULL,
    CONSTRAINT [PK_KrediVerw_Rechnungen] PRIMARY KEY ([RechNr], [LiefNr])
);
GO

-- KrediVerw_Temp_KostenBuchen (typed DataSet tblKrediVerw_Temp_KostenBuchen)
CREATE TABLE [dbo].[KrediVerw_Temp_KostenBuchen] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [RechnerID] NVARCHAR(100) NULL,
    [Dokument] NVARCHAR(255) NULL,
    [ProjektArt] NVARCHAR(MAX) NULL,
    [ProjektNr] NVARCHAR(MAX) NULL,
    [KST] NVARCHAR(MAX) NULL,
    [Betrag] DECIMAL(18, 2) NULL,
    [NettoBetrag] DECIMAL(18, 2) NULL,
    [Datum] DATETIME NULL,
    [Bemerkung] NVARCHAR(MAX) NULL,
    CONSTRAINT [PK_KrediVerw_Temp_KostenBuchen] PRIMARY KEY ([ID])
);
GO

-- Order intake (089_QuateroAuftragsannahmeDaten): parked intakes (typed DataSet AuftragsannahmePark),
-- and the identity column AdressID that its address query RechnungKunde reads.
-- KT_AuftragsAnnahme_Park (typed DataSet AuftragsannahmePark in 089_QuateroAuftragsannahmeDaten)
CREATE TABLE [dbo].[KT_AuftragsAnnahme_Park] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [Anlage] DATETIME NULL,
    [ArbeitsauftragBemerkung] NVARCHAR(MAX) NULL,
    [KundenNummer] INT NULL,
    [AusstattungsNummer] INT NULL,
    [Termin] NVARCHAR(10) NULL,
    [Zeit] NVARCHAR(10) NULL,
    [Zeitspanne] NVARCHAR(50) NULL,
    [Erteilt_Durch] NVARCHAR(30) NULL,
    [Erteilt_Am] DATETIME NULL,
    [B_Suchname] NVARCHAR(30) NULL,
    [B_KundenNummer] INT NULL,
    [B_Anrede] NVARCHAR(30) NULL,
    [B_Name1] NVARCHAR(40) NULL,
    [B_Name2] NVARCHAR(40) NULL,
    [B_Name3] NVARCHAR(40) NULL,
    [B_Strasse] NVARCHAR(40) NULL,
    [B_PLZ] NVARCHAR(6) NULL,
    [B_Ort] NVARCHAR(40) NULL,
    [B_Land] NVARCHAR(3) NULL,
    [B_Telefon] NVARCHAR(80) NULL,
    [B_Handy] NVARCHAR(80) NULL,
    [Erteilt_Wie] NVARCHAR(30) NULL,
    [Name4] TEXT NULL,
    [Priorität] TINYINT NULL,
    [Suchname] NVARCHAR(30) NULL,
    [Gewerk] NVARCHAR(20) NULL,
    [Status] INT NULL,
    [Zuständiger] NVARCHAR(50) NULL,
    [TerminArtID] INT NULL,
    [Sachbearbeiter] NVARCHAR(50) NULL,
    CONSTRAINT [PK_KT_AuftragsAnnahme_Park] PRIMARY KEY ([ID])
);
GO
ALTER TABLE [dbo].[Adressen] ADD [AdressID] INT IDENTITY(1,1);
GO
-- Stored queries of the SQL query screen (SQLQueryAusführen, 032): one tree node per row, named by
-- Bezeichnung; SQLText is run as it stands.
CREATE TABLE System_SQLQuerys (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Bezeichnung] nvarchar(255) NOT NULL,
    [SQLText] nvarchar(max) NULL,
    [Ersteller] nvarchar(50) NULL,
    [Erstelldatum] datetime NULL,
    [IstGlobal] bit NOT NULL DEFAULT 1)
GO
-- The SQL update scripts run on this database and their versions (DBConnect.UpdateDatenbank, 032,
-- empties it so that all run again; 068 sets versions).
CREATE TABLE System_SQLScriptVersionen (
    [ScriptName] nvarchar(255) NOT NULL PRIMARY KEY,
    [Version] float NULL)
GO

-- Customer service (014_QuateroKundendienstAllgemein): installations (KDAnlage) and their due
-- dates (KDFälligkeit), which hang in the tree KD_Baum (address > installation > due dates).
CREATE TABLE KD_Anlagen (
    [AnlageID] int NOT NULL PRIMARY KEY,
    [Bezeichnung] nvarchar(50) NULL, [MakroID] int NULL, [Markiert] bit NULL, [Gesperrt] bit NULL)
GO
CREATE TABLE KD_Fälligkeiten (
    [FälligkeitsID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [BaumID] int NOT NULL, [VertragsID] int NULL, [ZeilenNr] int NULL, [Bezeichnung] nvarchar(255) NULL,
    [Fälligkeit] datetime NULL, [Intervall] tinyint NULL, [Wartung] bit NULL, [Rechnung] bit NULL)
GO
-- KD_GetChildIDsFromBaumID (KDConnect.GetChildIDsFromBaumID): the nodes of type @Typ anywhere
-- below @BaumID in KD_Baum.
CREATE PROCEDURE [dbo].[KD_GetChildIDsFromBaumID] @BaumID int, @Typ int
AS
BEGIN
    WITH Teilbaum (BaumID, ParentID, Typ) AS (
        SELECT BaumID, ParentID, Typ FROM KD_Baum WHERE ParentID = @BaumID
        UNION ALL
        SELECT b.BaumID, b.ParentID, b.Typ FROM KD_Baum b INNER JOIN Teilbaum t ON b.ParentID = t.BaumID)
    SELECT BaumID, ParentID FROM Teilbaum WHERE Typ = @Typ
END
GO

-- Program log (Quatero.Basis.ProgLog.Anlegen): one row per logged event of a module, e.g. an
-- address that was deleted or could not be deleted (AdrConnect.AdrLöschen).
CREATE TABLE System_ProgLog (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [Modul] nvarchar(25) NULL, [Beschreibung] nvarchar(1000) NULL,
    [Wichtigkeit] int NULL, [Datum] datetime NULL, [Benutzer] int NULL)
GO
-- Cost centres (Kostenstellen) and trades with their contra account (Auftrag_Gewerk), as the Regie
-- dialogs (031) and the order parts list them; created here unless another part's lines did so.
IF OBJECT_ID('Kostenstellen') IS NULL
CREATE TABLE Kostenstellen (
    [KostenStelle] nvarchar(10) NOT NULL PRIMARY KEY,
    [Bezeichnung] nvarchar(100) NULL,
    [Kostenart] int NULL)
GO
IF OBJECT_ID('Auftrag_Gewerk') IS NULL
CREATE TABLE Auftrag_Gewerk (
    [Gewerk] nvarchar(20) NOT NULL PRIMARY KEY,
    [Gegenkonto] nvarchar(20) NULL)
GO

-- Article work table (ArtikelUGS, 087_QuateroArtikelDaten): per program (ProgID) the articles the
-- search, the Doozer import and the UGS/basket readers hand on to the order parts.
IF OBJECT_ID('ArtikelUGS') IS NULL
CREATE TABLE ArtikelUGS (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [ProgID] varchar(50) NULL, [Uebernehmen] bit NULL,
    [Nummer] int NULL, [HKZ] varchar(255) NULL, [BestellNr] varchar(255) NULL, [ArtikelNummer] varchar(255) NULL,
    [AlternativeArtikelNr] varchar(255) NULL, [EuroArtikelNr] varchar(255) NULL, [HerstellerNr] varchar(255) NULL,
    [RevNummer] varchar(255) NULL, [Matchcode] varchar(255) NULL, [Text1] varchar(255) NULL, [Text2] varchar(255) NULL,
    [Text3] varchar(255) NULL, [Text4] varchar(255) NULL, [Langtext] nvarchar(max) NULL, [LangTextImmerDrucken] bit NULL,
    [Menge] float NULL, [MengenEinheit] varchar(255) NULL, [PreisPer] varchar(255) NULL, [PreisArt] varchar(255) NULL,
    [EK] float NULL, [Brutto] float NULL, [Netto] float NULL, [ListenVk] float NULL, [Werkspreis] float NULL,
    [Rabatt] float NULL, [VKMulti] float NULL, [VKMultiKleinteile] float NULL, [ZuschlagVk] float NULL,
    [ZuschlagVKKleinteile] float NULL, [ZuschlagGruppe] varchar(255) NULL, [Rab_ZuschlagGruppeAuftrag] varchar(255) NULL,
    [Rab_ZuschlagGruppeKleinteile] varchar(255) NULL, [Manueller_VK] bit NULL, [Mwst] varchar(255) NULL,
    [LohnMinuten] float NULL, [LohnMinutenEigen] float NULL, [Lohnanteil] float NULL, [Para35Anteil] float NULL,
    [Warengruppe] varchar(255) NULL, [Kennung] int NULL, [KZ] int NULL, [Kennziffer] varchar(10) NULL,
    [Vkz] int NULL, [VKZ_String] varchar(255) NULL, [PositionsNummer] varchar(255) NULL, [LaumPosNummer] varchar(255) NULL,
    [LaumPosNrHW] varchar(255) NULL, [Sortierung] int NULL, [Zeile] int NULL, [Ebene] int NULL, [ArtikelStufe] int NULL,
    [VonPos] int NULL, [BisPos] int NULL, [HauptArtikel] bit NULL, [MakroNummer] varchar(255) NULL,
    [MakroText] varchar(255) NULL, [MakroSetMerker] varchar(255) NULL, [VomWarenkorb] bit NULL, [Lager] int NULL,
    [Lagerfach] varchar(255) NULL, [LagerBestand] float NULL, [Menge_Bestellt] float NULL, [Menge_Disponibel] float NULL,
    [Menge_Verplant] float NULL, [Statistik_StueckVK] float NULL, [Gelöscht] bit NULL, [Löschdatum] datetime NULL,
    [AnlageDatum] datetime NULL, [AenderungsDatum] datetime NULL, [PreisAenderungsDatum] datetime NULL,
    [BewegungsDatum] datetime NULL, [LetztEKDatum] datetime NULL)
GO
-- Header of an imported Doozer order (Doozer_Positionen_Import), one row per ProgID; the order
-- parts (022, 054) read it after the import.
IF OBJECT_ID('Doozer_AuftragKopf') IS NULL
CREATE TABLE Doozer_AuftragKopf (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [ProgID] varchar(50) NULL, [Auftragsnummer] nvarchar(10) NULL,
    [Adresse] nvarchar(100) NULL, [Adresse_Strasse] nvarchar(100) NULL, [Adresse_PLZ] nvarchar(6) NULL,
    [Adresse_Ort] nvarchar(100) NULL, [Lage] nvarchar(100) NULL, [Gesamtfläche] nvarchar(20) NULL,
    [Vormieter] nvarchar(100) NULL, [Hauswart] nvarchar(100) NULL, [NeuvermietungsDatum] datetime NULL,
    [LeerstandsDatum] datetime NULL, [Start_Ausführung] datetime NULL, [Ende_Ausführung] datetime NULL,
    [WohnungsID] nvarchar(100) NULL, [Masnahmenart] nvarchar(100) NULL, [Sonstiges] nvarchar(max) NULL)
GO
-- Order statuses (StatusNr, text): the status list of the order parts (055, 002); the position
-- info options of 085 show one display mode per status up to 80.
IF OBJECT_ID('Auftrag_Status') IS NULL
CREATE TABLE Auftrag_Status (
    [StatusNr] int NOT NULL PRIMARY KEY, [StatusText] nvarchar(50) NULL)
GO
-- Documents (011 Quatero.Dokumente): what a filing records besides path and description, the
-- address role, the keywords, and the search that the documents window runs.
ALTER TABLE Dokumente ADD [Datei] nvarchar(255) NULL, [ProjektNr] nvarchar(20) NULL, [RegieNr] nvarchar(20) NULL,
    [Bewertung] int NULL, [ProgBenutzerID] int NULL, [Standard] bit NULL, [DokumentDatum] datetime NULL, [Geändert] datetime NULL
GO
ALTER TABLE Dokumente_Adressen ADD [AdressTyp] tinyint NULL
GO
CREATE TABLE Dokumente_Schlagworte (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [Bezeichnung] nvarchar(100) NOT NULL)
GO
CREATE TABLE Dokumente_Schlagworte_Link (
    [DokumentID] int NOT NULL, [SchlagwortID] int NOT NULL, PRIMARY KEY ([DokumentID], [SchlagwortID]))
GO
-- Every non-empty key (1 to 4; none when key 1 is empty) must occur in the description, the file,
-- the numbers or the customer's search name: anywhere with @IN_UnscharfeSuche, else at a word's
-- start. Standard documents of the part are listed only with @IN_StandardDokumenteJoin.
CREATE PROCEDURE [dbo].[GetDokumente_SuchenRs] @IN_ID int, @IN_Schlüssel_1 nvarchar(100), @IN_Schlüssel_2 nvarchar(100),
    @IN_Schlüssel_3 nvarchar(100), @IN_Schlüssel_4 nvarchar(100), @IN_SuchArt int, @IN_MaxAnzahlDokumente int,
    @IN_UnscharfeSuche bit, @IN_Sortierung nvarchar(50), @IN_ProgID nvarchar(50), @IN_Filter_Programmteil int,
    @IN_Filter_Schlagwort nvarchar(100), @IN_Filter_Adresse int, @IN_Filter_ProjektNummer nvarchar(20),
    @IN_Filter_RegieNummer nvarchar(20), @IN_Filter_Vorgangsnummer nvarchar(20), @IN_Filter_Beschreibung nvarchar(255),
    @IN_Filter_AdressTyp int, @IN_Filter_Bewertung int, @IN_StandardDokumenteJoin bit
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @Vorn nvarchar(2)
    SET @Vorn = CASE WHEN @IN_UnscharfeSuche = 1 THEN '%' ELSE '% ' END
    IF @IN_Schlüssel_1 = '' SELECT @IN_Schlüssel_2 = '', @IN_Schlüssel_3 = '', @IN_Schlüssel_4 = ''
    SELECT TOP (@IN_MaxAnzahlDokumente) x.ID, x.Datei, x.PfadMitDatei, x.Art, x.Beschreibung, x.DokumentDatum, x.Suchname, x.Ort,
        x.Hinzugefügt, x.Geändert, x.VorgangsNr, x.ProjektNr, x.RegieNr, x.AdressNr
    FROM (SELECT d.*, a.SuchName AS Suchname, a.Ort, k.AdressNr, ' ' + ISNULL(d.Beschreibung, '') + ' ' + ISNULL(d.Datei, '') + ' ' + ISNULL(d.VorgangsNr, '')
              + ' ' + ISNULL(d.ProjektNr, '') + ' ' + ISNULL(d.RegieNr, '') + ' ' + ISNULL(a.SuchName, '') AS Suchtext
          FROM Dokumente d
          LEFT JOIN Dokumente_Adressen k ON k.DokumentID = d.ID AND k.AdressTyp = 1
          LEFT JOIN Adressen a ON a.Gruppe = k.AdressGrp AND a.Nummer = k.AdressNr) x
    WHERE (@IN_ID <= 0 OR x.ID = @IN_ID)
      AND (@IN_Filter_Programmteil = -1 OR x.Programmteil = @IN_Filter_Programmteil)
      AND ISNULL(x.Bewertung, 0) >= @IN_Filter_Bewertung
      AND (@IN_Filter_Beschreibung = '' OR x.Beschreibung LIKE '%' + @IN_Filter_Beschreibung + '%')
      AND (@IN_Schlüssel_1 = '' OR x.Suchtext LIKE @Vorn + @IN_Schlüssel_1 + '%')
      AND (@IN_Schlüssel_2 = '' OR x.Suchtext LIKE @Vorn + @IN_Schlüssel_2 + '%')
      AND (@IN_Schlüssel_3 = '' OR x.Suchtext LIKE @Vorn + @IN_Schlüssel_3 + '%')
      AND (@IN_Schlüssel_4 = '' OR x.Suchtext LIKE @Vorn + @IN_Schlüssel_4 + '%')
      AND ((ISNULL(x.Standard, 0) = 1 AND @IN_StandardDokumenteJoin = 1)
        OR (ISNULL(x.Standard, 0) = 0
            AND (@IN_Filter_ProjektNummer = '' OR x.ProjektNr = @IN_Filter_ProjektNummer)
            AND (@IN_Filter_RegieNummer = '' OR x.RegieNr = @IN_Filter_RegieNummer)
            AND (@IN_Filter_Vorgangsnummer = '' OR x.VorgangsNr = @IN_Filter_Vorgangsnummer)
            AND (@IN_Filter_Adresse = -1 OR EXISTS (SELECT 1 FROM Dokumente_Adressen f WHERE f.DokumentID = x.ID
                 AND f.AdressNr = @IN_Filter_Adresse AND (@IN_Filter_AdressTyp = -1 OR f.AdressTyp = @IN_Filter_AdressTyp)))
            AND (@IN_Filter_Schlagwort = '' OR EXISTS (SELECT 1 FROM Dokumente_Schlagworte_Link l
                 JOIN Dokumente_Schlagworte s ON s.ID = l.SchlagwortID WHERE l.DokumentID = x.ID AND s.Bezeichnung = @IN_Filter_Schlagwort))))
    ORDER BY x.Beschreibung, x.ID
END
GO

-- Tables behind the typed DataSets of 022_QuateroProjektauftragDatenzugrif (orders, positions,
-- measurements, print work tables). Columns and types derived from the TableAdapters.

-- Auftrag (typed DataSet tblAuftrag in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'Auftrag') IS NULL
CREATE TABLE [dbo].[Auftrag] (
    [AuftragNr] VARCHAR(10) NOT NULL,
    [RechnungNr] VARCHAR(MAX) NULL,
    [Gruppe] TINYINT NULL,
    [Datum] DATETIME NULL,
    [LetzteÄnderung] DATETIME NULL,
    [Abgabetermin] DATETIME NULL,
    [MontageDMProMin] FLOAT NULL,
    [MontageDMProStd] FLOAT NULL,
    [KalkulationArt] VARCHAR(MAX) NULL,
    [Kalkulation] FLOAT NULL,
    [Kalkulation_DataNorm_Art] VARCHAR(MAX) NULL,
    [Kalkulation_DataNorm_Netto] FLOAT NULL,
    [KontoNummer] NVARCHAR(MAX) NULL,
    [GegenKonto] NVARCHAR(MAX) NULL,
    [Status] INT NULL,
    [MwSt] SMALLINT NULL,
    [IstGAEB] BIT NULL,
    [DP] NVARCHAR(MAX) NULL,
    [KURZLANG] NVARCHAR(MAX) NULL,
    [VERGAG] NVARCHAR(MAX) NULL,
    [DVNRAG] NVARCHAR(MAX) NULL,
    [BIETERAG] NVARCHAR(MAX) NULL,
    [VERGAN] NVARCHAR(MAX) NULL,
    [DVNRAN] NVARCHAR(MAX) NULL,
    [OZMASKE] VARCHAR(MAX) NULL,
    [VERSDTA] NVARCHAR(MAX) NULL,
    [LOSKZ] NVARCHAR(MAX) NULL,
    [LVBEZ] NVARCHAR(MAX) NULL,
    [LVDATUM] NVARCHAR(MAX) NULL,
    [DATZUS] NVARCHAR(MAX) NULL,
    [KZPREIS] NVARCHAR(MAX) NULL,
    [KZLOHN] NVARCHAR(MAX) NULL,
    [PROBEZ] NVARCHAR(MAX) NULL,
    [AGBEZ] NVARCHAR(MAX) NULL,
    [ANBEZ] NVARCHAR(MAX) NULL,
    [ANZEP] SMALLINT NULL,
    [BEZEITAN] NVARCHAR(MAX) NULL,
    [BEZEPAN1] NVARCHAR(MAX) NULL,
    [BEZEPAN2] NVARCHAR(MAX) NULL,
    [BEZEPAN3] NVARCHAR(MAX) NULL,
    [BEZEPAN4] NVARCHAR(MAX) NULL,
    [BEZEPAN5] NVARCHAR(MAX) NULL,
    [BEZEPAN6] NVARCHAR(MAX) NULL,
    [KOSTENNR] NVARCHAR(MAX) NULL,
    [LOKALIT] NVARCHAR(MAX) NULL,
    [LOKALNR] NVARCHAR(MAX) NULL,
    [DATUMGAEB] NVARCHAR(MAX) NULL,
    [LBKE] NVARCHAR(MAX) NULL,
    [AUFABFAK] FLOAT NULL,
    [AUFABDM] FLOAT NULL,
    [PAUSCH] FLOAT NULL,
    [WAEKU] FLOAT NULL,
    [WAEBEZ] NVARCHAR(MAX) NULL,
    [UST] FLOAT NULL,
    [ANGEBOTS] NVARCHAR(MAX) NULL,
    [SKONTO] FLOAT NULL,
    [ZAFRIST] SMALLINT NULL,
    [LeerzeilenAnzahl] SMALLINT NULL,
    [MaterialLohnGetrennt] TINYINT NULL,
    [TextDruckenLang] BIT NULL,
    [KundAdrDrucken] BIT NULL,
    [PlatzFürKopfFussZeilen] BIT NULL,
    [AbrechnungMitTitel] BIT NULL,
    [ÜbertrageProTitelZwischenSumme] BIT NULL,
    [ArtikelNrDrucken] BIT NULL,
    [MengenEinheitDrucken] BIT NULL,
    [PauschalPreisKZ9] BIT NULL,
    [PauschalArtikelDruck] TINYINT NULL,
    [NeuPositionieren] BIT NULL,
    [ZuschlägeInclZuschläge] BIT NULL,
    [BeschreibungsArtikelDruck] BIT NULL,
    [ProzZuschlägeDruck] BIT NULL,
    [ProzAbschlägeDruck] BIT NULL,
    [ÜberträgeDruck] SMALLINT NULL,
    [EndSummeDrucken] BIT NULL,
    [TitelZusammenVonBisSeite] BIT NULL,
    [BestellungDrucken] BIT NULL,
    [Für die Kalkulation] NVARCHAR(MAX) NULL,
    [MitZuschlägen] SMALLINT NULL,
    [MitAbschlägen] SMALLINT NULL,
    [GemeinkostenVorgabe] FLOAT NULL,
    [LohngebundeneKostenVorgabe] FLOAT NULL,
    [DruckFormVorlage] INT NULL,
    [Bemerkung] NVARCHAR(MAX) NULL,
    [MatBedarfMulti] FLOAT NULL,
    [BlattNrInit] INT NULL,
    [Hauswährung] SMALLINT NULL,
    [Druckwährung] SMALLINT NULL,
    [SkontoZiel] SMALLINT NULL,
    [AB_Netto] BIT NULL,
    [OhneAB_Vorgänger] BIT NULL,
    [AngebotNr] VARCHAR(MAX) NULL,
    [GAEBeingelesen] BIT NULL,
    [Gewerk] NVARCHAR(MAX) NULL,
    [Sachbearbeiter] NVARCHAR(MAX) NULL,
    [Anzeige_AuftragNr] VARCHAR(10) NULL,
    [OhneEPGP] BIT NULL,
    [ÜberträgeProTitel] BIT NULL,
    [Entscheidung] TINYINT NULL,
    [Sonderkosten] FLOAT NULL,
    [Skonto_Kalkulation] FLOAT NULL,
    [Bauleiter] NVARCHAR(MAX) NULL,
    [Verkäufer] NVARCHAR(MAX) NULL,
    [Zahlungsziel] SMALLINT NULL,
    [AuslösungProStdVorgabe] FLOAT NULL,
    [Konto] INT NULL,
    [AnzahlKopien] SMALLINT NULL,
    [OZSchrittweite] SMALLINT NULL,
    [ErfassDatum] DATETIME NULL,
    [ZuHänden_Kunde] NVARCHAR(MAX) NULL,
    [ZuHänden_Anschrift] NVARCHAR(MAX) NULL,
    [MengenDrucken] BIT NULL,
    [MaterialEingeben] BIT NULL,
    [MaterialÜbernehmen] BIT NULL,
    [ANZTA] SMALLINT NULL,
    [ANZTB] SMALLINT NULL,
    [TextDruckenKurz] BIT NULL,
    [AuftBest_AD] BIT NULL,
    [AuftBest_ED] BIT NULL,
    [ME_inNeueZeile] BIT NULL,
    [MengeInPaketen] BIT NULL,
    [STLBKeyDrucken] BIT NULL,
    [VorgabeMinutenWahl] NVARCHAR(10) NULL,
    [SBAutomatischAbziehen] BIT NULL,
    [AnzahlDeckblattSeiten] SMALLINT NULL,
    [ExterneBemerkung] NVARCHAR(MAX) NULL,
    [SkontoVorABsBerechnen] BIT NULL,
    [AbgabeTerminErinnern] BIT NULL,
    [NurGesamtzusammenStellung] BIT NULL,
    [SB_Vertrag] FLOAT NULL,
    [SB_Gewährleistung] FLOAT NULL,
    [BearbeitungsStatus] INT NULL,
    [BilderDrucken] BIT NULL,
    [RechnungGedruckt] BIT NULL,
    [BestArtikelNrAusgabe] SMALLINT NULL,
    [StartOZ] NVARCHAR(MAX) NULL,
    [LVBereich1] NVARCHAR(MAX) NULL,
    [LVBereich2] NVARCHAR(MAX) NULL,
    [LVBereich3] NVARCHAR(MAX) NULL,
    [LVBereich4] NVARCHAR(MAX) NULL,
    [LVBereich5] NVARCHAR(MAX) NULL,
    [LieferscheinMitPreis] BIT NULL,
    [Par35aTextDrucken] BIT NULL,
    [UnterpositionenDrucken] BIT NULL,
    [NACHTRKZUnterdrücken] BIT NULL,
    [RTFAlsANSIDrucken] BIT NULL,
    [VertretenDurch_Kunde] NVARCHAR(MAX) NULL,
    [VertretenDurch_Anschrift] NVARCHAR(MAX) NULL,
    [InAuftragGewechselt] DATETIME NULL,
    [AngebotGesperrt] BIT NULL,
    [RundungVerwenden] BIT NULL,
    [Wechselkurs] FLOAT NULL,
    [WechselkursPJWährung] FLOAT NULL,
    [PaketDruckdarstellung] TINYINT NULL,
    [DrucktexteLKZ] NVARCHAR(MAX) NULL,
    [SchlussRech_AD] BIT NULL,
    [SchlussRech_ED] BIT NULL,
    [Sonder_MatLohnGetrennt] BIT NULL,
    [LPreisKalkAufschlag] FLOAT NULL,
    [LPreisKalkNettoAufschlag] FLOAT NULL,
    [LeerzeilenInPaketen] BIT NULL,
    [HierarchieSummenSplitten] BIT NULL,
    [DebitorenAbgleich] TINYINT NULL,
    [ABRech_AD] BIT NULL,
    [ABRech_ED] BIT NULL,
    [EinleitendeGAEBTexte] BIT NULL,
    [MatBedarf_AD] BIT NULL,
    [MatBedarf_ED] BIT NULL,
    [AlleHierarchiestufenAusgeben] BIT NULL,
    [OhneEPGP_A_EP] BIT NULL,
    [OhneEPGP_E_EP] BIT NULL,
    [ErweiterteABRechnungsausgabe] BIT NULL,
    [SchlussRechVorABAbzugBuchen] BIT NULL,
    [RohstoffeKalkulieren] BIT NULL,
    [IDBankverbindung] INT NULL,
    [SystemFlags] INT NULL,
    [Par35aTextDruckenLohnGesamt] BIT NULL,
    CONSTRAINT [PK_Auftrag] PRIMARY KEY ([AuftragNr])
);
GO
-- Auftrag_Adr (typed DataSet tblAuftrag_Adr in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'Auftrag_Adr') IS NULL
CREATE TABLE [dbo].[Auftrag_Adr] (
    [Gruppe] TINYINT NOT NULL,
    [AuftragNr] VARCHAR(10) NOT NULL,
    [SuchName] VARCHAR(30) NULL,
    [Anrede] VARCHAR(30) NULL,
    [Name1] VARCHAR(40) NULL,
    [Name2] VARCHAR(250) NULL,
    [Straße] VARCHAR(40) NULL,
    [Land] VARCHAR(3) NULL,
    [PLZ] VARCHAR(6) NULL,
    [Ort] VARCHAR(40) NULL,
    [Telefon] VARCHAR(80) NULL,
    [Fax] VARCHAR(80) NULL,
    [Bemerkung] TEXT NULL,
    [zuHänden] VARCHAR(30) NULL,
    [Name3] TEXT NULL,
    [Name4] NVARCHAR(40) NULL,
    [LandBez] NVARCHAR(40) NULL,
    [ILN] NVARCHAR(20) NULL,
    [AnsprPartner] NVARCHAR(40) NULL,
    [eMail] NVARCHAR(250) NULL,
    [UStIdent] NVARCHAR(80) NULL,
    [Bankname] VARCHAR(30) NULL,
    [IBAN] VARCHAR(34) NULL,
    [BIC] VARCHAR(11) NULL,
    [MandatsDatum] DATETIME NULL,
    [MandatsNummer] VARCHAR(35) NULL,
    [AuftragStatus] INT NOT NULL,
    [SonstKey] VARCHAR(10) NOT NULL,
    [AdrGruppe] TINYINT NULL,
    [AdrNummer] INT NULL,
    [gesperrt] BIT NULL,
    [Kontoinhaber] VARCHAR(30) NULL,
    [Handy] VARCHAR(80) NULL,
    [Steuernummer] NVARCHAR(30) NULL,
    CONSTRAINT [PK_Auftrag_Adr] PRIMARY KEY ([Gruppe], [AuftragNr], [AuftragStatus], [SonstKey])
);
GO
-- Auftrag_Angebote (typed DataSet tblAuftrag_Angebote in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'Auftrag_Angebote') IS NULL
CREATE TABLE [dbo].[Auftrag_Angebote] (
    [AuftragNr] VARCHAR(10) NOT NULL,
    [NACHTRKZ] VARCHAR(3) NOT NULL,
    [AngebotNr] VARCHAR(10) NULL,
    [AnlageDatum] DATETIME NULL,
    [LetztAenderDatum] DATETIME NULL,
    [Erläuterung] TEXT NULL,
    [BetragBrutto] FLOAT NULL,
    [BetragNetto] FLOAT NULL,
    [MwStSatz] FLOAT NULL,
    [Hauswährung] SMALLINT NULL,
    [Druckwährung] SMALLINT NULL,
    [MwStArt] TINYINT NULL,
    [Wechselkurs] FLOAT NULL,
    [WechselkursPJWährung] FLOAT NULL,
    [NachtragZuNACHTRKZ] VARCHAR(3) NULL,
    [LfdNr] SMALLINT NULL,
    [gesperrt] BIT NULL,
    CONSTRAINT [PK_Auftrag_Angebote] PRIMARY KEY ([AuftragNr], [NACHTRKZ])
);
GO
-- Auftrag_Aufmaß_Dateilinks (typed DataSet tblAuftrag_Aufmaß_Dateilinks in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'Auftrag_Aufmaß_Dateilinks') IS NULL
CREATE TABLE [dbo].[Auftrag_Aufmaß_Dateilinks] (
    [AuftragNr] VARCHAR(10) NOT NULL,
    [BlattNr] VARCHAR(10) NOT NULL,
    [PosLfdZaehler] INT NOT NULL,
    [LfdNr] SMALLINT NOT NULL,
    [Dateiname] VARCHAR(MAX) NULL,
    [Drucken] BIT NOT NULL,
    [DateitypID] SMALLINT NOT NULL,
    CONSTRAINT [PK_Auftrag_Aufmaß_Dateilinks] PRIMARY KEY ([AuftragNr], [BlattNr], [PosLfdZaehler], [LfdNr])
);
GO
-- Auftrag_Aufmaß (typed DataSet tblAuftrag_Aufmass in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'Auftrag_Aufmaß') IS NULL
CREATE TABLE [dbo].[Auftrag_Aufmaß] (
    [Aufmass_AuftragNr] VARCHAR(10) NOT NULL,
    [BlattNr] VARCHAR(10) NOT NULL,
    [Datum] DATETIME NULL,
    [Erläuterung] TEXT NULL,
    [KontrolleZuBlattNr] VARCHAR(MAX) NULL,
    CONSTRAINT [PK_Auftrag_Aufmaß] PRIMARY KEY ([Aufmass_AuftragNr], [BlattNr])
);
GO
-- Auftrag_Aufmaß_Mengen (typed DataSet tblAuftrag_Aufmass_Mengen in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'Auftrag_Aufmaß_Mengen') IS NULL
CREATE TABLE [dbo].[Auftrag_Aufmaß_Mengen] (
    [Aufmaß_Mengen_AuftragNr] VARCHAR(10) NOT NULL,
    [BlattNr] VARCHAR(10) NOT NULL,
    [Auftrag_Position_AuftragNr] VARCHAR(MAX) NULL,
    [Position_LfdZaehler] INT NOT NULL,
    [Menge] FLOAT NULL,
    [BerechnungsFeld] TEXT NULL,
    [SortKey] VARCHAR(MAX) NULL,
    CONSTRAINT [PK_Auftrag_Aufmaß_Mengen] PRIMARY KEY ([Aufmaß_Mengen_AuftragNr], [BlattNr], [Position_LfdZaehler])
);
GO
-- Auftrag_Aufmass_Mengen_Details (typed DataSet tblAuftrag_Aufmass_Mengen_Details in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'Auftrag_Aufmass_Mengen_Details') IS NULL
CREATE TABLE [dbo].[Auftrag_Aufmass_Mengen_Details] (
    [AuftragNr] VARCHAR(10) NOT NULL,
    [BlattNr] VARCHAR(10) NOT NULL,
    [LfdZaehler] INT NOT NULL,
    [ZeileNr] TINYINT NOT NULL,
    [Index] TINYINT NOT NULL,
    [REB_FormelNr] TINYINT NOT NULL,
    [Faktor] FLOAT NOT NULL,
    [Kennzeichen] VARCHAR(MAX) NOT NULL,
    [BerechnungsFeld] TEXT NULL,
    [Ergebnis] FLOAT NOT NULL,
    [Bemerkung] VARCHAR(MAX) NULL,
    CONSTRAINT [PK_Auftrag_Aufmass_Mengen_Details] PRIMARY KEY ([AuftragNr], [BlattNr], [LfdZaehler], [ZeileNr], [Index])
);
GO
-- Auftrag_Druckdatum (typed DataSet tblAuftrag_Druckdatum in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'Auftrag_Druckdatum') IS NULL
CREATE TABLE [dbo].[Auftrag_Druckdatum] (
    [AuftragNr] VARCHAR(10) NOT NULL,
    [Status] INT NOT NULL,
    [Nummer] VARCHAR(20) NOT NULL,
    [DruckDatum] DATETIME NULL,
    [MengeAus] SMALLINT NULL,
    CONSTRAINT [PK_Auftrag_Druckdatum] PRIMARY KEY ([AuftragNr], [Status], [Nummer])
);
GO
-- Auftrag_DruckForm (typed DataSet tblAuftrag_Druckform in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'Auftrag_DruckForm') IS NULL
CREATE TABLE [dbo].[Auftrag_DruckForm] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [KalkulationArt] VARCHAR(MAX) NULL,
    [Kalkulation] FLOAT NULL,
    [Kalkulation_DataNorm_Art] VARCHAR(MAX) NULL,
    [Kalkulation_DataNorm_Netto] FLOAT NULL,
    [LeerzeilenAnzahl] SMALLINT NULL,
    [MaterialLohnGetrennt] TINYINT NULL,
    [TextDruckenLang] BIT NULL,
    [KundAdrDrucken] BIT NULL,
    [ArtikelNrDrucken] BIT NULL,
    [MengenEinheitDrucken] BIT NULL,
    [BeschreibungsArtikelDruck] BIT NULL,
    [PauschalPreisKZ9] BIT NULL,
    [NeuPositionieren] BIT NULL,
    [ProzZuschlägeDruck] BIT NULL,
    [ProzAbschlägeDruck] BIT NULL,
    [ÜberträgeDruck] SMALLINT NULL,
    [EndSummeDrucken] BIT NULL,
    [MitZuschlägen] SMALLINT NULL,
    [MitAbschlägen] SMALLINT NULL,
    [MontageDMProMin] FLOAT NULL,
    [GemeinkostenVorgabe] FLOAT NULL,
    [LohngebundeneKostenVorgabe] FLOAT NULL,
    [AbrechnungMitTitel] BIT NULL,
    [ÜbertrageProTitelZwischenSumme] BIT NULL,
    [TitelZusammenVonBisSeite] BIT NULL,
    [BlattNrInit] INT NULL,
    [OZMASKE] VARCHAR(MAX) NOT NULL,
    [MwSt] TINYINT NULL,
    [MatBedarfMulti] FLOAT NULL,
    [Druckwährung] SMALLINT NULL,
    [Hauswährung] SMALLINT NULL,
    [AB_Netto] BIT NULL,
    [OhneAB_Vorgänger] BIT NULL,
    [ÜberträgeProTitel] BIT NULL,
    [OhneEPGP] BIT NULL,
    [TextDruckenKurz] BIT NULL,
    [ME_inNeueZeile] BIT NULL,
    [MengeInPaketen] BIT NOT NULL,
    [SB_Vertrag] FLOAT NULL,
    [SB_Gewährleistung] FLOAT NULL,
    [SBAutomatischAbziehen] BIT NOT NULL,
    [BestArtikelNrAusgabe] SMALLINT NULL,
    [LieferscheinMitPreis] BIT NOT NULL,
    [Par35aTextDrucken] BIT NOT NULL,
    [UnterpositionenDrucken] BIT NOT NULL,
    [DrucktexteLKZ] NVARCHAR(MAX) NULL,
    [AuslösungProStdVorgabe] FLOAT NULL,
    [LPreisKalkAufschlag] FLOAT NULL,
    [LPreisKalkNettoAufschlag] FLOAT NULL,
    [LeerzeilenInPaketen] BIT NOT NULL,
    [HierarchieSummenSplitten] BIT NOT NULL,
    [BilderDrucken] BIT NOT NULL,
    [DebitorenAbgleich] TINYINT NULL,
    [AuftBest_AD] BIT NOT NULL,
    [AuftBest_ED] BIT NOT NULL,
    [SchlussRech_AD] BIT NOT NULL,
    [SchlussRech_ED] BIT NOT NULL,
    [ABRech_AD] BIT NOT NULL,
    [ABRech_ED] BIT NOT NULL,
    [EinleitendeGAEBTexte] BIT NOT NULL,
    [MatBedarf_AD] BIT NOT NULL,
    [MatBedarf_ED] BIT NOT NULL,
    [RohstoffeKalkulieren] BIT NOT NULL,
    [OhneEPGP_A_EP] BIT NOT NULL,
    [OhneEPGP_E_EP] BIT NOT NULL,
    [ErweiterteABRechnungsausgabe] BIT NOT NULL,
    [SchlussRechVorABAbzugBuchen] BIT NOT NULL,
    [IDBankverbindung] INT NULL,
    [Par35aTextDruckenLohnGesamt] BIT NOT NULL,
    CONSTRAINT [PK_Auftrag_DruckForm] PRIMARY KEY ([ID])
);
GO
-- Auftrag_GAEB_Daten (typed DataSet tblAuftrag_GAEB_Daten in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'Auftrag_GAEB_Daten') IS NULL
CREATE TABLE [dbo].[Auftrag_GAEB_Daten] (
    [AuftragNr] NVARCHAR(255) NOT NULL,
    [FeldGruppe] SMALLINT NOT NULL,
    [FeldNr] INT NOT NULL,
    [Wert] NVARCHAR(MAX) NULL,
    CONSTRAINT [PK_Auftrag_GAEB_Daten] PRIMARY KEY ([AuftragNr], [FeldGruppe], [FeldNr])
);
GO
-- Auftrag_Gaeb-Ausführung26er (typed DataSet tblAuftrag_GaebAusführung26er in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'Auftrag_Gaeb-Ausführung26er') IS NULL
CREATE TABLE [dbo].[Auftrag_Gaeb-Ausführung26er] (
    [Aus26_AuftragNr] VARCHAR(10) NOT NULL,
    [A26_OZ] VARCHAR(255) NOT NULL,
    [A26_UB] VARCHAR(255) NOT NULL,
    [A26_AUSNR] VARCHAR(255) NOT NULL,
    [A26_BlockNr] INT NOT NULL,
    [A26_KNR] VARCHAR(MAX) NULL,
    [A26_TEKZ] VARCHAR(MAX) NULL,
    [A26_ZeilenNr] SMALLINT NOT NULL,
    [A26_LANGTEXT] VARCHAR(MAX) NULL,
    CONSTRAINT [PK_Auftrag_Gaeb-Ausführung26er] PRIMARY KEY ([Aus26_AuftragNr], [A26_OZ], [A26_UB], [A26_AUSNR], [A26_BlockNr], [A26_ZeilenNr])
);
GO
-- Auftrag_Gaeb-Ausführung41er (typed DataSet tblAuftrag_GaebAusführung41er in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'Auftrag_Gaeb-Ausführung41er') IS NULL
CREATE TABLE [dbo].[Auftrag_Gaeb-Ausführung41er] (
    [Aus41_AuftragNr] VARCHAR(10) NOT NULL,
    [A41_OZ] VARCHAR(255) NOT NULL,
    [A41_UB] VARCHAR(255) NOT NULL,
    [A41_AUSNR] VARCHAR(255) NOT NULL,
    [A41_AUSBEZ] VARCHAR(MAX) NULL,
    [A41_Vor] BIT NULL,
    CONSTRAINT [PK_Auftrag_Gaeb-Ausführung41er] PRIMARY KEY ([Aus41_AuftragNr], [A41_OZ], [A41_UB], [A41_AUSNR])
);
GO
-- Auftrag_Gaeb-Ausführung42er (typed DataSet tblAuftrag_GaebAusführung42er in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'Auftrag_Gaeb-Ausführung42er') IS NULL
CREATE TABLE [dbo].[Auftrag_Gaeb-Ausführung42er] (
    [Aus42_AuftragNr] VARCHAR(10) NOT NULL,
    [A42_OZ] VARCHAR(255) NOT NULL,
    [A42_UB] VARCHAR(255) NOT NULL,
    [A42_AUSNR] VARCHAR(255) NOT NULL,
    [A42_BlockNr] INT NOT NULL,
    [A42_Kurz1] VARCHAR(MAX) NULL,
    [A42_AnzahlLangZeilen] INT NULL,
    [A42_TA] VARCHAR(MAX) NULL,
    [A42_TB] VARCHAR(MAX) NULL,
    [A42_TEXTSYST] VARCHAR(MAX) NULL,
    [A42_STLNR] VARCHAR(MAX) NULL,
    [Langtext] TEXT NULL,
    CONSTRAINT [PK_Auftrag_Gaeb-Ausführung42er] PRIMARY KEY ([Aus42_AuftragNr], [A42_OZ], [A42_UB], [A42_AUSNR], [A42_BlockNr])
);
GO
-- Auftrag_Gutschriften (typed DataSet tblAuftrag_Gutschriften in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'Auftrag_Gutschriften') IS NULL
CREATE TABLE [dbo].[Auftrag_Gutschriften] (
    [Gutschrift_AuftragNr] VARCHAR(10) NOT NULL,
    [Datum] DATETIME NULL,
    [Erläuterung] TEXT NULL,
    [GutschriftBetrag] FLOAT NULL,
    [LfdNr] INT NULL,
    [Hauswährung] SMALLINT NULL,
    [Druckwährung] SMALLINT NULL,
    [GutschriftNr] VARCHAR(10) NOT NULL,
    [GutschriftGedruckt] BIT NOT NULL,
    [Wechselkurs] FLOAT NULL,
    [WechselkursPJWährung] FLOAT NULL,
    [RechBetragBrutto_DW] FLOAT NULL,
    [RechBetragNetto_DW] FLOAT NULL,
    [MWSTBetrag_DW] FLOAT NULL,
    [MwSt_Satz] FLOAT NOT NULL,
    [MwStArt] TINYINT NOT NULL,
    CONSTRAINT [PK_Auftrag_Gutschriften] PRIMARY KEY ([Gutschrift_AuftragNr], [GutschriftNr])
);
GO
-- Auftrag_Heatinglabel (typed DataSet tblAuftrag_Heatinglabel in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'Auftrag_Heatinglabel') IS NULL
CREATE TABLE [dbo].[Auftrag_Heatinglabel] (
    [AuftragNr] VARCHAR(10) NOT NULL,
    [Anlagenfunktion] TINYINT NOT NULL,
    [Anlagentyp] TINYINT NOT NULL,
    [Lastprofil] TINYINT NOT NULL,
    [Einbausituation] TINYINT NOT NULL,
    [Solarverwendung] TINYINT NOT NULL,
    [LieferantVerbundanlage] VARCHAR(MAX) NULL,
    CONSTRAINT [PK_Auftrag_Heatinglabel] PRIMARY KEY ([AuftragNr])
);
GO
-- Auftrag_Kalkulations_Ergebnisse (typed DataSet tblAuftrag_Kalkulations_Ergebnisse in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'Auftrag_Kalkulations_Ergebnisse') IS NULL
CREATE TABLE [dbo].[Auftrag_Kalkulations_Ergebnisse] (
    [AuftragNr] VARCHAR(10) NOT NULL,
    [SonstKey] VARCHAR(10) NOT NULL,
    [Status] SMALLINT NOT NULL,
    [MengeAusAufmaß] BIT NOT NULL,
    [Netto_Material] FLOAT NULL,
    [Netto_Lohn] FLOAT NULL,
    [Netto_Sonder] FLOAT NULL,
    [Aufschlag_Material] FLOAT NULL,
    [Aufschlag_Lohn] FLOAT NULL,
    [Aufschlag_Sonder] FLOAT NULL,
    [Zuschlag_Material] FLOAT NULL,
    [Zuschlag_Lohn] FLOAT NULL,
    [Zuschlag_Sonder] FLOAT NULL,
    [Zuschlag_MaterialEK] FLOAT NULL,
    [Zuschlag_LohnEK] FLOAT NULL,
    [Zuschlag_SonderEK] FLOAT NULL,
    [Abschlag_Material] FLOAT NULL,
    [Abschlag_Lohn] FLOAT NULL,
    [Abschlag_Sonder] FLOAT NULL,
    [Abschlag_MaterialEK] FLOAT NULL,
    [Abschlag_LohnEK] FLOAT NULL,
    [Abschlag_SonderEK] FLOAT NULL,
    [Auslösung] FLOAT NULL,
    [GemeinkostenProz] FLOAT NULL,
    [LohnGebKostenProz] FLOAT NULL,
    [LohnSelbstkostenProStd] FLOAT NULL,
    [Aufschlag_MaterialEK] FLOAT NULL,
    [Aufschlag_SonderEK] FLOAT NULL,
    [GeldZuschlag] FLOAT NULL,
    [GeldAbschlag] FLOAT NULL,
    [MaterialNetto_FIX] FLOAT NULL,
    [MatAufschlag_FIX] FLOAT NULL,
    [MatZuschlag_FIX] FLOAT NULL,
    [MatAbschlag_FIX] FLOAT NULL,
    [MatAufschlagEK_FIX] FLOAT NULL,
    [MatZuschlagEK_FIX] FLOAT NULL,
    [MatAbschlagEK_FIX] FLOAT NULL,
    [LohnMinAnzahl_FIX] FLOAT NULL,
    [LohnStdAnzahl_FIX] FLOAT NULL,
    [LohnStdBetragSumme_FIX] FLOAT NULL,
    [LohnZuschlagSumme_FIX] FLOAT NULL,
    [LohnAbschlagSumme_FIX] FLOAT NULL,
    [LohnZuschlagSummeEK_FIX] FLOAT NULL,
    [LohnAbschlagSummeEK_FIX] FLOAT NULL,
    [LohnNettoBetrag_FIX] FLOAT NULL,
    [MontageProMinSumme_FIX] FLOAT NULL,
    [OhneKalk_FIX] FLOAT NULL,
    [OhneKalkAufschlag_FIX] FLOAT NULL,
    [OhneKalkZuschlag_FIX] FLOAT NULL,
    [OhneKalkAbschlag_FIX] FLOAT NULL,
    [OhneKalkAufschlagEK_FIX] FLOAT NULL,
    [OhneKalkZuschlagEK_FIX] FLOAT NULL,
    [OhneKalkAbschlagEK_FIX] FLOAT NULL,
    [MaterialAufschlagsMulti_FIX] FLOAT NULL,
    [Leih_Netto] FLOAT NULL,
    [Leih_Brutto] FLOAT NULL,
    [Leih_Aufschlag] FLOAT NULL,
    [Leih_Zuschlag] FLOAT NULL,
    [Leih_Abschlag] FLOAT NULL,
    [DB] FLOAT NULL,
    [DB_Std] FLOAT NULL,
    [LohnStdBetrag] FLOAT NULL,
    [MontageKostenProMin] FLOAT NULL,
    [AnzahlLohnMinuten] FLOAT NULL,
    [AnzahlLohnStd] FLOAT NULL,
    [LohnNettoBetrag] FLOAT NULL,
    [SonderBetrag] FLOAT NULL,
    [KalkMaterial] FLOAT NULL,
    [Gemeinkosten] FLOAT NULL,
    [LohnGebKosten] FLOAT NULL,
    [Endbetrag_Netto] FLOAT NULL,
    [Endbetrag_Brutto] FLOAT NULL,
    [KalkDatum] DATETIME NULL,
    [Benutzer] VARCHAR(MAX) NULL,
    CONSTRAINT [PK_Auftrag_Kalkulations_Ergebnisse] PRIMARY KEY ([AuftragNr], [SonstKey], [Status], [MengeAusAufmaß])
);
GO
-- Auftrag_Lagerbuchung (typed DataSet tblAuftrag_LagerBuchung in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'Auftrag_Lagerbuchung') IS NULL
CREATE TABLE [dbo].[Auftrag_Lagerbuchung] (
    [PK] INT NOT NULL,
    [AuftragNr] VARCHAR(10) NOT NULL,
    [Key2] VARCHAR(10) NULL,
    [Status] SMALLINT NULL,
    [LfdZaehler] INT NULL,
    [UPos_LfdNr] SMALLINT NULL,
    [BuchID] INT NULL,
    CONSTRAINT [PK_Auftrag_Lagerbuchung] PRIMARY KEY ([PK])
);
GO
-- Auftrag_Lieferschein (typed DataSet tblAuftrag_Lieferschein in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'Auftrag_Lieferschein') IS NULL
CREATE TABLE [dbo].[Auftrag_Lieferschein] (
    [Lieferschein_AuftragNr] VARCHAR(10) NOT NULL,
    [Datum] DATETIME NULL,
    [Erläuterung] TEXT NULL,
    [LieferscheinNr] VARCHAR(10) NOT NULL,
    [LfdNr] INT NULL,
    [Wechselkurs] FLOAT NULL,
    [WechselkursPJWährung] FLOAT NULL,
    CONSTRAINT [PK_Auftrag_Lieferschein] PRIMARY KEY ([Lieferschein_AuftragNr], [LieferscheinNr])
);
GO
-- Auftrag_LohngebKosten (typed DataSet tblAuftrag_LohngebKosten in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'Auftrag_LohngebKosten') IS NULL
CREATE TABLE [dbo].[Auftrag_LohngebKosten] (
    [KostenID] INT IDENTITY(1,1) NOT NULL,
    [Kalendertage] SMALLINT NULL,
    [ArbeitszeitProTag] FLOAT NULL,
    [SamstageSonntage] SMALLINT NULL,
    [Feiertage] SMALLINT NULL,
    [UrlaubstageM] SMALLINT NULL,
    [UrlaubstageA] SMALLINT NULL,
    [KrankheitstageM] SMALLINT NULL,
    [KrankheitstageA] SMALLINT NULL,
    [SchultageM] SMALLINT NULL,
    [SchultageA] SMALLINT NULL,
    [FortbildungM] SMALLINT NULL,
    [FortbildungA] SMALLINT NULL,
    [TariflAusfalltageM] SMALLINT NULL,
    [TariflAusfalltageA] SMALLINT NULL,
    [UnproduktiveStundenM] SMALLINT NULL,
    [UnproduktiveStundenA] SMALLINT NULL,
    [UrlaubsgeldM] FLOAT NULL,
    [UrlaubsgeldA] FLOAT NULL,
    [VLeistungenM] FLOAT NULL,
    [VLeistungenA] FLOAT NULL,
    [SonstigeLeistungenM] FLOAT NULL,
    [SonstigeLeistungenA] FLOAT NULL,
    [StundenLohnM] FLOAT NULL,
    [StundenLohnA] FLOAT NULL,
    [Kranken] FLOAT NULL,
    [Renten] FLOAT NULL,
    [Arbeitslosen] FLOAT NULL,
    [Ausgleichkasse] FLOAT NULL,
    [Berufsgenossenschaft] FLOAT NULL,
    [Haftpflicht] FLOAT NULL,
    [Sonstige] FLOAT NULL,
    [LohngebundeneM] FLOAT NULL,
    [LohngebundeneA] FLOAT NULL,
    [UrlaubInProzent] FLOAT NULL,
    [WeihnachtInProzent] FLOAT NULL,
    [AusgleichInProzent] FLOAT NULL,
    CONSTRAINT [PK_Auftrag_LohngebKosten] PRIMARY KEY ([KostenID])
);
GO
-- Auftrag_MWSTSaetze (typed DataSet tblAuftrag_MWSTSaetze in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'Auftrag_MWSTSaetze') IS NULL
CREATE TABLE [dbo].[Auftrag_MWSTSaetze] (
    [AuftragNr] VARCHAR(10) NOT NULL,
    [Status] SMALLINT NOT NULL,
    [SonstKey] VARCHAR(10) NOT NULL,
    [MWSTID] TINYINT NOT NULL,
    [Satz] FLOAT NOT NULL,
    [GegenKonto] VARCHAR(MAX) NULL,
    CONSTRAINT [PK_Auftrag_MWSTSaetze] PRIMARY KEY ([AuftragNr], [Status], [SonstKey], [MWSTID])
);
GO
-- Auftrag_Pos_Bemerkung_1 (typed DataSet tblAuftrag_Pos_Bemerkung_1 in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'Auftrag_Pos_Bemerkung_1') IS NULL
CREATE TABLE [dbo].[Auftrag_Pos_Bemerkung_1] (
    [AuftragNr] VARCHAR(10) NOT NULL,
    [Status] SMALLINT NOT NULL,
    [LfdZaehler] INT NOT NULL,
    [Bemerkung] TEXT NULL,
    CONSTRAINT [PK_Auftrag_Pos_Bemerkung_1] PRIMARY KEY ([AuftragNr], [Status], [LfdZaehler])
);
GO
-- Auftrag_Pos_Bemerkung_2 (typed DataSet tblAuftrag_Pos_Bemerkung_2 in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'Auftrag_Pos_Bemerkung_2') IS NULL
CREATE TABLE [dbo].[Auftrag_Pos_Bemerkung_2] (
    [AuftragNr] VARCHAR(10) NOT NULL,
    [Status] SMALLINT NOT NULL,
    [LfdZaehler] INT NOT NULL,
    [SonstKey] VARCHAR(10) NOT NULL,
    [Bemerkung] TEXT NULL,
    CONSTRAINT [PK_Auftrag_Pos_Bemerkung_2] PRIMARY KEY ([AuftragNr], [Status], [LfdZaehler], [SonstKey])
);
GO
-- Auftrag_Pos_RALDERELPos (typed DataSet tblAuftrag_Pos_RALDERELPos in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'Auftrag_Pos_RALDERELPos') IS NULL
CREATE TABLE [dbo].[Auftrag_Pos_RALDERELPos] (
    [AuftragNr] VARCHAR(10) NOT NULL,
    [LfdZaehler] INT NOT NULL,
    [LfdNummer] SMALLINT NOT NULL,
    [KapitelTeilID] INT NOT NULL,
    [BaugruppeTeilID] INT NOT NULL,
    [BauelementTeilID] INT NOT NULL,
    [LeistungID] INT NOT NULL,
    [Ausführung] VARCHAR(MAX) NULL,
    [Zyklus] INT NULL,
    [LohnminutenAbsolut] BIT NOT NULL,
    [Lohnminuten] FLOAT NULL,
    [FaktorGrundLohnminuten] FLOAT NOT NULL,
    [Grundlohnminuten] FLOAT NOT NULL,
    [ErgebnisLohnminuten] FLOAT NOT NULL,
    CONSTRAINT [PK_Auftrag_Pos_RALDERELPos] PRIMARY KEY ([AuftragNr], [LfdZaehler], [LfdNummer])
);
GO
-- Auftrag_Pos_RALDERELPos_Angebot (typed DataSet tblAuftrag_Pos_RALDERELPos_Angebot in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'Auftrag_Pos_RALDERELPos_Angebot') IS NULL
CREATE TABLE [dbo].[Auftrag_Pos_RALDERELPos_Angebot] (
    [AuftragNr] VARCHAR(10) NOT NULL,
    [LfdZaehler] INT NOT NULL,
    [LfdNummer] SMALLINT NOT NULL,
    [KapitelTeilID] INT NOT NULL,
    [BaugruppeTeilID] INT NOT NULL,
    [BauelementTeilID] INT NOT NULL,
    [LeistungID] INT NOT NULL,
    [Ausführung] VARCHAR(MAX) NULL,
    [Zyklus] INT NULL,
    [LohnminutenAbsolut] BIT NOT NULL,
    [Lohnminuten] FLOAT NULL,
    [FaktorGrundLohnminuten] FLOAT NOT NULL,
    [Grundlohnminuten] FLOAT NOT NULL,
    [ErgebnisLohnminuten] FLOAT NOT NULL,
    CONSTRAINT [PK_Auftrag_Pos_RALDERELPos_Angebot] PRIMARY KEY ([AuftragNr], [LfdZaehler], [LfdNummer])
);
GO
-- Auftrag_Pos_RALDERELPos_Gutschriften (typed DataSet tblAuftrag_Pos_RALDERELPos_Gutschriften in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'Auftrag_Pos_RALDERELPos_Gutschriften') IS NULL
CREATE TABLE [dbo].[Auftrag_Pos_RALDERELPos_Gutschriften] (
    [AuftragNr] VARCHAR(10) NOT NULL,
    [GutschriftNummer] VARCHAR(10) NOT NULL,
    [LfdZaehler] INT NOT NULL,
    [LfdNummer] SMALLINT NOT NULL,
    [KapitelTeilID] INT NOT NULL,
    [BaugruppeTeilID] INT NOT NULL,
    [BauelementTeilID] INT NOT NULL,
    [LeistungID] INT NOT NULL,
    [Ausführung] VARCHAR(MAX) NULL,
    [Zyklus] INT NULL,
    [LohnminutenAbsolut] BIT NOT NULL,
    [Lohnminuten] FLOAT NULL,
    [FaktorGrundLohnminuten] FLOAT NOT NULL,
    [Grundlohnminuten] FLOAT NOT NULL,
    [ErgebnisLohnminuten] FLOAT NOT NULL,
    CONSTRAINT [PK_Auftrag_Pos_RALDERELPos_Gutschriften] PRIMARY KEY ([AuftragNr], [GutschriftNummer], [LfdZaehler], [LfdNummer])
);
GO
-- Auftrag_Pos_RALDERELPos_Lieferscheine (typed DataSet tblAuftrag_Pos_RALDERELPos_Lieferscheine in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'Auftrag_Pos_RALDERELPos_Lieferscheine') IS NULL
CREATE TABLE [dbo].[Auftrag_Pos_RALDERELPos_Lieferscheine] (
    [AuftragNr] VARCHAR(10) NOT NULL,
    [LieferscheinNummer] VARCHAR(10) NOT NULL,
    [LfdZaehler] INT NOT NULL,
    [LfdNummer] SMALLINT NOT NULL,
    [KapitelTeilID] INT NOT NULL,
    [BaugruppeTeilID] INT NOT NULL,
    [BauelementTeilID] INT NOT NULL,
    [LeistungID] INT NOT NULL,
    [Ausführung] VARCHAR(MAX) NULL,
    [Zyklus] INT NULL,
    [LohnminutenAbsolut] BIT NOT NULL,
    [Lohnminuten] FLOAT NULL,
    [FaktorGrundLohnminuten] FLOAT NOT NULL,
    [Grundlohnminuten] FLOAT NOT NULL,
    [ErgebnisLohnminuten] FLOAT NOT NULL,
    CONSTRAINT [PK_Auftrag_Pos_RALDERELPos_Lieferscheine] PRIMARY KEY ([AuftragNr], [LieferscheinNummer], [LfdZaehler], [LfdNummer])
);
GO
-- Auftrag_Pos_RALDERELPos_Rechnungen (typed DataSet tblAuftrag_Pos_RALDERELPos_Rechnungen in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'Auftrag_Pos_RALDERELPos_Rechnungen') IS NULL
CREATE TABLE [dbo].[Auftrag_Pos_RALDERELPos_Rechnungen] (
    [AuftragNr] VARCHAR(10) NOT NULL,
    [RechnungNummer] VARCHAR(10) NOT NULL,
    [LfdZaehler] INT NOT NULL,
    [LfdNummer] SMALLINT NOT NULL,
    [KapitelTeilID] INT NOT NULL,
    [BaugruppeTeilID] INT NOT NULL,
    [BauelementTeilID] INT NOT NULL,
    [LeistungID] INT NOT NULL,
    [Ausführung] VARCHAR(MAX) NULL,
    [Zyklus] INT NULL,
    [LohnminutenAbsolut] BIT NOT NULL,
    [Lohnminuten] FLOAT NULL,
    [FaktorGrundLohnminuten] FLOAT NOT NULL,
    [Grundlohnminuten] FLOAT NOT NULL,
    [ErgebnisLohnminuten] FLOAT NOT NULL,
    CONSTRAINT [PK_Auftrag_Pos_RALDERELPos_Rechnungen] PRIMARY KEY ([AuftragNr], [RechnungNummer], [LfdZaehler], [LfdNummer])
);
GO
-- Auftrag_Pos_RALDERELPos_UPos_1 (typed DataSet tblAuftrag_Pos_RALDERELPos_UPos_1 in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'Auftrag_Pos_RALDERELPos_UPos_1') IS NULL
CREATE TABLE [dbo].[Auftrag_Pos_RALDERELPos_UPos_1] (
    [AuftragNr] VARCHAR(10) NOT NULL,
    [Status] SMALLINT NOT NULL,
    [LfdZaehler] INT NOT NULL,
    [UPosLfdNummer] SMALLINT NOT NULL,
    [LfdNummer] SMALLINT NOT NULL,
    [KapitelTeilID] INT NOT NULL,
    [BaugruppeTeilID] INT NOT NULL,
    [BauelementTeilID] INT NOT NULL,
    [LeistungID] INT NOT NULL,
    [Ausführung] VARCHAR(MAX) NULL,
    [Zyklus] INT NULL,
    [LohnminutenAbsolut] BIT NOT NULL,
    [Lohnminuten] FLOAT NULL,
    [FaktorGrundLohnminuten] FLOAT NOT NULL,
    [Grundlohnminuten] FLOAT NOT NULL,
    [ErgebnisLohnminuten] FLOAT NOT NULL,
    CONSTRAINT [PK_Auftrag_Pos_RALDERELPos_UPos_1] PRIMARY KEY ([AuftragNr], [Status], [LfdZaehler], [UPosLfdNummer], [LfdNummer])
);
GO
-- Auftrag_Pos_RALDERELPos_UPos_2 (typed DataSet tblAuftrag_Pos_RALDERELPos_UPos_2 in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'Auftrag_Pos_RALDERELPos_UPos_2') IS NULL
CREATE TABLE [dbo].[Auftrag_Pos_RALDERELPos_UPos_2] (
    [AuftragNr] VARCHAR(10) NOT NULL,
    [SonstKey] VARCHAR(10) NOT NULL,
    [Status] SMALLINT NOT NULL,
    [LfdZaehler] INT NOT NULL,
    [UPosLfdNummer] SMALLINT NOT NULL,
    [LfdNummer] SMALLINT NOT NULL,
    [KapitelTeilID] INT NOT NULL,
    [BaugruppeTeilID] INT NOT NULL,
    [BauelementTeilID] INT NOT NULL,
    [LeistungID] INT NOT NULL,
    [Ausführung] VARCHAR(MAX) NULL,
    [Zyklus] INT NULL,
    [LohnminutenAbsolut] BIT NOT NULL,
    [Lohnminuten] FLOAT NULL,
    [FaktorGrundLohnminuten] FLOAT NOT NULL,
    [Grundlohnminuten] FLOAT NOT NULL,
    [ErgebnisLohnminuten] FLOAT NOT NULL,
    CONSTRAINT [PK_Auftrag_Pos_RALDERELPos_UPos_2] PRIMARY KEY ([AuftragNr], [SonstKey], [Status], [LfdZaehler], [UPosLfdNummer], [LfdNummer])
);
GO
-- Auftrag_Pos_UnterPos_1 (typed DataSet tblAuftrag_Pos_UnterPos_1 in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'Auftrag_Pos_UnterPos_1') IS NULL
CREATE TABLE [dbo].[Auftrag_Pos_UnterPos_1] (
    [AuftragNr] VARCHAR(10) NOT NULL,
    [Status] SMALLINT NOT NULL,
    [LfdZaehler] INT NOT NULL,
    [LfdNummer] SMALLINT NOT NULL,
    [Menge] FLOAT NULL,
    [EINHEIT] VARCHAR(4) NULL,
    [Kennung] SMALLINT NULL,
    [KennungString] VARCHAR(10) NULL,
    [LohnMinuten] FLOAT NULL,
    [PreisProLohnMinute] FLOAT NULL,
    [Gemeinkosten] FLOAT NULL,
    [LohngebKosten] FLOAT NULL,
    [AuslösungProStd] FLOAT NULL,
    [HKZ] VARCHAR(4) NULL,
    [ArtikelNummer] VARCHAR(15) NULL,
    [BestellNummer] VARCHAR(15) NULL,
    [MATCHCODE] VARCHAR(15) NULL,
    [EP] FLOAT NULL,
    [PrBrutto] FLOAT NULL,
    [ZuschlagGruppe] VARCHAR(3) NULL,
    [ZuschlagAufLohnMatBeides] SMALLINT NULL,
    [ZuschlagNormAltEvtlKennung] SMALLINT NULL,
    [Multi] FLOAT NULL,
    [Kurz] TEXT NULL,
    [Langtext] TEXT NULL,
    [Lagerware] BIT NULL,
    [LohnMinutenEigen] FLOAT NULL,
    [LohnMinutenFremd] FLOAT NULL,
    [MinutenWahl] VARCHAR(5) NULL,
    [Zeilentyp] SMALLINT NULL,
    [Para35Anteil] FLOAT NULL,
    [UPosLfdZaehler] INT NULL,
    [MWSTID] TINYINT NULL,
    CONSTRAINT [PK_Auftrag_Pos_UnterPos_1] PRIMARY KEY ([AuftragNr], [Status], [LfdZaehler], [LfdNummer])
);
GO
-- Auftrag_Pos_UnterPos_2 (typed DataSet tblAuftrag_Pos_UnterPos_2 in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'Auftrag_Pos_UnterPos_2') IS NULL
CREATE TABLE [dbo].[Auftrag_Pos_UnterPos_2] (
    [AuftragNr] NVARCHAR(255) NOT NULL,
    [Status] SMALLINT NOT NULL,
    [LfdZaehler] INT NOT NULL,
    [SonstKey] NVARCHAR(255) NOT NULL,
    [LfdNummer] SMALLINT NOT NULL,
    [Menge] FLOAT NULL,
    [EINHEIT] NVARCHAR(MAX) NULL,
    [Kennung] SMALLINT NULL,
    [KennungString] NVARCHAR(MAX) NULL,
    [LohnMinuten] FLOAT NULL,
    [PreisProLohnMinute] FLOAT NULL,
    [Gemeinkosten] FLOAT NULL,
    [LohngebKosten] FLOAT NULL,
    [AuslösungProStd] FLOAT NULL,
    [HKZ] NVARCHAR(MAX) NULL,
    [ArtikelNummer] NVARCHAR(MAX) NULL,
    [BestellNummer] NVARCHAR(MAX) NULL,
    [MATCHCODE] NVARCHAR(MAX) NULL,
    [EP] FLOAT NULL,
    [PrBrutto] FLOAT NULL,
    [ZuschlagGruppe] NVARCHAR(MAX) NULL,
    [ZuschlagAufLohnMatBeides] SMALLINT NULL,
    [ZuschlagNormAltEvtlKennung] SMALLINT NULL,
    [Multi] FLOAT NULL,
    [Kurz] NVARCHAR(MAX) NULL,
    [Langtext] NVARCHAR(MAX) NULL,
    [Lagerware] BIT NULL,
    [LohnMinutenEigen] FLOAT NULL,
    [LohnMinutenFremd] FLOAT NULL,
    [MinutenWahl] NVARCHAR(MAX) NULL,
    [Zeitmarke] ROWVERSION NULL,
    [Zeilentyp] SMALLINT NULL,
    [Para35Anteil] FLOAT NULL,
    [UPosLfdZaehler] INT NULL,
    [MWSTID] TINYINT NULL,
    CONSTRAINT [PK_Auftrag_Pos_UnterPos_2] PRIMARY KEY ([AuftragNr], [LfdNummer], [LfdZaehler], [SonstKey], [Status])
);
GO
-- Auftrag_Positionen (typed DataSet tblAuftrag_Positionen in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'Auftrag_Positionen') IS NULL
CREATE TABLE [dbo].[Auftrag_Positionen] (
    [AuftragNr] VARCHAR(10) NOT NULL,
    [LfdZaehler] INT NOT NULL,
    [LfdNummer] VARCHAR(12) NULL,
    [EchterZähler] INT IDENTITY(1,1) NOT NULL,
    [UB] VARCHAR(2) NULL,
    [AUSNR] VARCHAR(4) NULL,
    [ZZ3] VARCHAR(3) NULL,
    [ZZ4] VARCHAR(1) NULL,
    [MENGE] FLOAT NULL,
    [EINHEIT] VARCHAR(4) NULL,
    [EP] FLOAT NULL,
    [ZEITANS] VARCHAR(10) NULL,
    [EPANTEL1] FLOAT NULL,
    [EPANTEL2] FLOAT NULL,
    [EPANTEL3] FLOAT NULL,
    [EPANTEL4] FLOAT NULL,
    [EPANTEL5] FLOAT NULL,
    [EPANTEL6] FLOAT NULL,
    [GP] FLOAT NULL,
    [Kurz1] VARCHAR(70) NULL,
    [Kurz2] VARCHAR(70) NULL,
    [Kurz3] VARCHAR(70) NULL,
    [Kurz4] VARCHAR(70) NULL,
    [Kurz5] VARCHAR(70) NULL,
    [Kurz6] VARCHAR(70) NULL,
    [Kurz7] VARCHAR(70) NULL,
    [Kurz8] VARCHAR(70) NULL,
    [Kurz9] VARCHAR(70) NULL,
    [POSART1] VARCHAR(1) NULL,
    [POSART2] VARCHAR(1) NULL,
    [Gruppe] VARCHAR(1) NULL,
    [LVGRART] VARCHAR(1) NULL,
    [KENNWORT] VARCHAR(14) NULL,
    [AUFABDM] FLOAT NULL,
    [PAUSCH] FLOAT NULL,
    [Posi] VARCHAR(1) NULL,
    [STLNR] VARCHAR(17) NULL,
    [VN] VARCHAR(1) NULL,
    [KNR1] VARCHAR(2) NULL,
    [KNR2] VARCHAR(2) NULL,
    [KNR3] VARCHAR(2) NULL,
    [KNR4] VARCHAR(2) NULL,
    [KNR5] VARCHAR(2) NULL,
    [KNR6] VARCHAR(2) NULL,
    [KNR7] VARCHAR(2) NULL,
    [KNR8] VARCHAR(2) NULL,
    [KNR9] VARCHAR(2) NULL,
    [POSTYP] VARCHAR(1) NULL,
    [POSSTAT] VARCHAR(1) NULL,
    [EPAUFGL] BIT NULL,
    [ZUSCHLAG] VARCHAR(1) NULL,
    [WIEVOR] VARCHAR(1) NULL,
    [KZFRMENG] VARCHAR(1) NULL,
    [MA] BIT NULL,
    [NACHTRKZ] VARCHAR(3) NULL,
    [TA] VARCHAR(1) NULL,
    [TB] VARCHAR(1) NULL,
    [TEXTSYST] VARCHAR(1) NULL,
    [AUFABFAK] FLOAT NULL,
    [AuftragsBearbeitungFelder] VARCHAR(1) NULL,
    [HKZ] VARCHAR(4) NULL,
    [LohnMinuten] FLOAT NULL,
    [PreisProLohnMinute] FLOAT NULL,
    [PreisProStdDurchschnitt] FLOAT NULL,
    [Gemeinkosten] FLOAT NULL,
    [LohngebKosten] FLOAT NULL,
    [ArtikelNummer] VARCHAR(15) NULL,
    [BestellNummer] VARCHAR(15) NULL,
    [MATCHCODE] VARCHAR(15) NULL,
    [Suchwort] VARCHAR(15) NULL,
    [MengeAufmass] FLOAT NULL,
    [VonAufmassBlätter] BIT NULL,
    [MengeLieferschein] FLOAT NULL,
    [VonLieferschein] BIT NULL,
    [DataNorm] VARCHAR(1) NULL,
    [Multi] FLOAT NULL,
    [StundenBetrag] FLOAT NULL,
    [StundenAnzahl] FLOAT NULL,
    [ProzentZuAbschlag] FLOAT NULL,
    [Langtext] TEXT NULL,
    [ArtikelAuswahl] SMALLINT NULL,
    [ZeilenTyp] SMALLINT NULL,
    [VonLfdNr] VARCHAR(12) NULL,
    [BisLfdNr] VARCHAR(12) NULL,
    [PaketPreis] FLOAT NULL,
    [PaketPreisMat] FLOAT NULL,
    [PaketPreisLohn] FLOAT NULL,
    [PaketMenge] FLOAT NULL,
    [ZuschlagAufLohnMatBeides] SMALLINT NULL,
    [PreisInfoArt] VARCHAR(10) NULL,
    [PreisInfoPreis] FLOAT NULL,
    [VonLfdZaehler] INT NULL,
    [BisLfdZaehler] INT NULL,
    [Kennung] SMALLINT NULL,
    [ZuschlagNormAltEvtlKennung] SMALLINT NULL,
    [KennungString] VARCHAR(10) NULL,
    [KURZAN] VARCHAR(55) NULL,
    [OZ28] VARCHAR(15) NULL,
    [GaebEP] FLOAT NULL,
    [GaebGB] FLOAT NULL,
    [Zu_Material] FLOAT NULL,
    [Zu_Lohn] FLOAT NULL,
    [OZ] VARCHAR(15) NULL,
    [Zu_Fremd] FLOAT NULL,
    [ZuschlagGruppe] VARCHAR(3) NULL,
    [AuslösungProStd] FLOAT NULL,
    [KalkIstOK] BIT NULL,
    [Ausblenden] BIT NULL,
    [ChildsClosed] BIT NULL,
    [ZugangLagerGebucht] FLOAT NULL,
    [AbgangLagerGebucht] FLOAT NULL,
    [GAEB_FrMenge] BIT NULL,
    [HatUnterPos] BIT NULL,
    [LohnMinutenEigen] FLOAT NULL,
    [LohnMinutenFremd] FLOAT NULL,
    [MinutenWahl] VARCHAR(5) NULL,
    [Zu_Lohn_EK] FLOAT NULL,
    [Zu_Material_EK] FLOAT NULL,
    [Zu_Fremd_EK] FLOAT NULL,
    [LfdNrTmp] INT NULL,
    [TmpFormatZahl] INT NULL,
    [LieferMontierenText] VARCHAR(5) NULL,
    [Zeitmarke] ROWVERSION NULL,
    [Para35Anteil] FLOAT NULL,
    [KalkManuellNichtOk] TINYINT NULL,
    [BruttoPreis] FLOAT NULL,
    [MWSTID] TINYINT NULL,
    CONSTRAINT [PK_Auftrag_Positionen] PRIMARY KEY ([AuftragNr], [LfdZaehler])
);
GO
-- Auftrag_Positionen_Angebot (typed DataSet tblAuftrag_Positionen_Angebot in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'Auftrag_Positionen_Angebot') IS NULL
CREATE TABLE [dbo].[Auftrag_Positionen_Angebot] (
    [AuftragNr] VARCHAR(10) NOT NULL,
    [LfdZaehler] INT NOT NULL,
    [LfdNummer] VARCHAR(12) NULL,
    [EchterZähler] INT IDENTITY(1,1) NOT NULL,
    [UB] VARCHAR(2) NULL,
    [AUSNR] VARCHAR(4) NULL,
    [ZZ3] VARCHAR(3) NULL,
    [ZZ4] VARCHAR(1) NULL,
    [MENGE] FLOAT NULL,
    [EINHEIT] VARCHAR(4) NULL,
    [EP] FLOAT NULL,
    [ZEITANS] VARCHAR(10) NULL,
    [EPANTEL1] FLOAT NULL,
    [EPANTEL2] FLOAT NULL,
    [EPANTEL3] FLOAT NULL,
    [EPANTEL4] FLOAT NULL,
    [EPANTEL5] FLOAT NULL,
    [EPANTEL6] FLOAT NULL,
    [GP] FLOAT NULL,
    [Kurz1] VARCHAR(70) NULL,
    [Kurz2] VARCHAR(70) NULL,
    [Kurz3] VARCHAR(70) NULL,
    [Kurz4] VARCHAR(70) NULL,
    [Kurz5] VARCHAR(70) NULL,
    [Kurz6] VARCHAR(70) NULL,
    [Kurz7] VARCHAR(70) NULL,
    [Kurz8] VARCHAR(70) NULL,
    [Kurz9] VARCHAR(70) NULL,
    [POSART1] VARCHAR(1) NULL,
    [POSART2] VARCHAR(1) NULL,
    [Gruppe] VARCHAR(1) NULL,
    [LVGRART] VARCHAR(1) NULL,
    [KENNWORT] VARCHAR(14) NULL,
    [AUFABDM] FLOAT NULL,
    [PAUSCH] FLOAT NULL,
    [Posi] VARCHAR(1) NULL,
    [STLNR] VARCHAR(17) NULL,
    [VN] VARCHAR(1) NULL,
    [KNR1] VARCHAR(2) NULL,
    [KNR2] VARCHAR(2) NULL,
    [KNR3] VARCHAR(2) NULL,
    [KNR4] VARCHAR(2) NULL,
    [KNR5] VARCHAR(2) NULL,
    [KNR6] VARCHAR(2) NULL,
    [KNR7] VARCHAR(2) NULL,
    [KNR8] VARCHAR(2) NULL,
    [KNR9] VARCHAR(2) NULL,
    [POSTYP] VARCHAR(1) NULL,
    [POSSTAT] VARCHAR(1) NULL,
    [EPAUFGL] BIT NULL,
    [ZUSCHLAG] VARCHAR(1) NULL,
    [WIEVOR] VARCHAR(1) NULL,
    [KZFRMENG] VARCHAR(1) NULL,
    [MA] BIT NULL,
    [NACHTRKZ] VARCHAR(3) NULL,
    [TA] VARCHAR(1) NULL,
    [TB] VARCHAR(1) NULL,
    [TEXTSYST] VARCHAR(1) NULL,
    [AUFABFAK] FLOAT NULL,
    [AuftragsBearbeitungFelder] VARCHAR(1) NULL,
    [HKZ] VARCHAR(4) NULL,
    [LohnMinuten] FLOAT NULL,
    [PreisProLohnMinute] FLOAT NULL,
    [PreisProStdDurchschnitt] FLOAT NULL,
    [Gemeinkosten] FLOAT NULL,
    [LohngebKosten] FLOAT NULL,
    [ArtikelNummer] VARCHAR(15) NULL,
    [BestellNummer] VARCHAR(15) NULL,
    [MATCHCODE] VARCHAR(15) NULL,
    [Suchwort] VARCHAR(15) NULL,
    [MengeAufmass] FLOAT NULL,
    [VonAufmassBlätter] BIT NULL,
    [MengeLieferschein] FLOAT NULL,
    [VonLieferschein] BIT NULL,
    [DataNorm] VARCHAR(1) NULL,
    [Multi] FLOAT NULL,
    [StundenBetrag] FLOAT NULL,
    [StundenAnzahl] FLOAT NULL,
    [ProzentZuAbschlag] FLOAT NULL,
    [Langtext] TEXT NULL,
    [ArtikelAuswahl] SMALLINT NULL,
    [ZeilenTyp] SMALLINT NULL,
    [VonLfdNr] VARCHAR(12) NULL,
    [BisLfdNr] VARCHAR(12) NULL,
    [PaketPreis] FLOAT NULL,
    [PaketPreisMat] FLOAT NULL,
    [PaketPreisLohn] FLOAT NULL,
    [PaketMenge] FLOAT NULL,
    [In_Auftrag_Positionen_gemovt] BIT NULL,
    [ZuschlagAufLohnMatBeides] SMALLINT NULL,
    [PreisInfoArt] VARCHAR(10) NULL,
    [PreisInfoPreis] FLOAT NULL,
    [VonLfdZaehler] INT NULL,
    [BisLfdZaehler] INT NULL,
    [Kennung] SMALLINT NULL,
    [ZuschlagNormAltEvtlKennung] SMALLINT NULL,
    [KennungString] VARCHAR(10) NULL,
    [KURZAN] VARCHAR(55) NULL,
    [OZ28] VARCHAR(15) NULL,
    [GaebEP] FLOAT NULL,
    [GaebGB] FLOAT NULL,
    [Zu_Material] FLOAT NULL,
    [Zu_Lohn] FLOAT NULL,
    [OZ] VARCHAR(15) NULL,
    [Zu_Fremd] FLOAT NULL,
    [ZuschlagGruppe] VARCHAR(3) NULL,
    [AuslösungProStd] FLOAT NULL,
    [KalkIstOK] BIT NULL,
    [Ausblenden] BIT NULL,
    [ChildsClosed] BIT NULL,
    [ZugangLagerGebucht] FLOAT NULL,
    [AbgangLagerGebucht] FLOAT NULL,
    [GAEB_FrMenge] BIT NULL,
    [HatUnterPos] BIT NULL,
    [LohnMinutenEigen] FLOAT NULL,
    [LohnMinutenFremd] FLOAT NULL,
    [MinutenWahl] VARCHAR(5) NULL,
    [Zu_Lohn_EK] FLOAT NULL,
    [Zu_Material_EK] FLOAT NULL,
    [Zu_Fremd_EK] FLOAT NULL,
    [LfdNrTmp] INT NULL,
    [TmpFormatZahl] INT NULL,
    [LieferMontierenText] VARCHAR(5) NULL,
    [Zeitmarke] ROWVERSION NULL,
    [Para35Anteil] FLOAT NULL,
    [KalkManuellNichtOk] TINYINT NULL,
    [BruttoPreis] FLOAT NULL,
    [MWSTID] TINYINT NULL,
    CONSTRAINT [PK_Auftrag_Positionen_Angebot] PRIMARY KEY ([AuftragNr], [LfdZaehler])
);
GO
-- Auftrag_Positionen_CU (typed DataSet tblAuftrag_Positionen_CU in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'Auftrag_Positionen_CU') IS NULL
CREATE TABLE [dbo].[Auftrag_Positionen_CU] (
    [AuftragNr] VARCHAR(10) NOT NULL,
    [AuftragStatus] INT NOT NULL,
    [SonstKey] VARCHAR(10) NOT NULL,
    [LfdZaehler] INT NOT NULL,
    [Gewicht] FLOAT NOT NULL,
    [Preisbasis] FLOAT NOT NULL,
    [MaterialArt] INT NULL,
    CONSTRAINT [PK_Auftrag_Positionen_CU] PRIMARY KEY ([AuftragNr], [AuftragStatus], [SonstKey], [LfdZaehler])
);
GO
-- Auftrag_Positionen_DateiLinks (typed DataSet tblAuftrag_Positionen_Dateilinks in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'Auftrag_Positionen_DateiLinks') IS NULL
CREATE TABLE [dbo].[Auftrag_Positionen_DateiLinks] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [AuftragNr] VARCHAR(10) NOT NULL,
    [Status] SMALLINT NOT NULL,
    [SonstKey] VARCHAR(10) NULL,
    [LfdZaehler] INT NOT NULL,
    [BildTyp] INT NULL,
    [DateitypID] SMALLINT NULL,
    [Reihenfolge] SMALLINT NULL,
    [Dateiname] VARCHAR(MAX) NULL,
    [Drucken] BIT NULL,
    CONSTRAINT [PK_Auftrag_Positionen_DateiLinks] PRIMARY KEY ([ID])
);
GO
-- Auftrag_Positionen_Gutschriften (typed DataSet tblAuftrag_Positionen_Gutschriften in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'Auftrag_Positionen_Gutschriften') IS NULL
CREATE TABLE [dbo].[Auftrag_Positionen_Gutschriften] (
    [AuftragNr] VARCHAR(10) NOT NULL,
    [LfdZaehler] INT NULL,
    [LfdNummer] VARCHAR(12) NULL,
    [EchterZähler] INT NOT NULL,
    [UB] VARCHAR(2) NULL,
    [AUSNR] VARCHAR(4) NULL,
    [ZZ3] VARCHAR(3) NULL,
    [ZZ4] VARCHAR(1) NULL,
    [MENGE] FLOAT NULL,
    [EINHEIT] VARCHAR(4) NULL,
    [EP] FLOAT NULL,
    [ZEITANS] VARCHAR(10) NULL,
    [EPANTEL1] FLOAT NULL,
    [EPANTEL2] FLOAT NULL,
    [EPANTEL3] FLOAT NULL,
    [EPANTEL4] FLOAT NULL,
    [EPANTEL5] FLOAT NULL,
    [EPANTEL6] FLOAT NULL,
    [GP] FLOAT NULL,
    [Kurz1] VARCHAR(70) NULL,
    [Kurz2] VARCHAR(70) NULL,
    [Kurz3] VARCHAR(70) NULL,
    [Kurz4] VARCHAR(70) NULL,
    [Kurz5] VARCHAR(70) NULL,
    [Kurz6] VARCHAR(70) NULL,
    [Kurz7] VARCHAR(70) NULL,
    [Kurz8] VARCHAR(70) NULL,
    [Kurz9] VARCHAR(70) NULL,
    [POSART1] VARCHAR(1) NULL,
    [POSART2] VARCHAR(1) NULL,
    [Gruppe] VARCHAR(1) NULL,
    [LVGRART] VARCHAR(1) NULL,
    [KENNWORT] VARCHAR(14) NULL,
    [AUFABDM] FLOAT NULL,
    [PAUSCH] FLOAT NULL,
    [Posi] VARCHAR(1) NULL,
    [STLNR] VARCHAR(17) NULL,
    [VN] VARCHAR(1) NULL,
    [KNR1] VARCHAR(2) NULL,
    [KNR2] VARCHAR(2) NULL,
    [KNR3] VARCHAR(2) NULL,
    [KNR4] VARCHAR(2) NULL,
    [KNR5] VARCHAR(2) NULL,
    [KNR6] VARCHAR(2) NULL,
    [KNR7] VARCHAR(2) NULL,
    [KNR8] VARCHAR(2) NULL,
    [KNR9] VARCHAR(2) NULL,
    [POSTYP] VARCHAR(1) NULL,
    [POSSTAT] VARCHAR(1) NULL,
    [EPAUFGL] BIT NULL,
    [ZUSCHLAG] VARCHAR(1) NULL,
    [WIEVOR] VARCHAR(1) NULL,
    [KZFRMENG] VARCHAR(1) NULL,
    [MA] BIT NULL,
    [NACHTRKZ] VARCHAR(3) NULL,
    [TA] VARCHAR(1) NULL,
    [TB] VARCHAR(1) NULL,
    [TEXTSYST] VARCHAR(1) NULL,
    [AUFABFAK] FLOAT NULL,
    [AuftragsBearbeitungFelder] VARCHAR(1) NULL,
    [HKZ] VARCHAR(4) NULL,
    [LohnMinuten] FLOAT NULL,
    [PreisProLohnMinute] FLOAT NULL,
    [PreisProStdDurchschnitt] FLOAT NULL,
    [Gemeinkosten] FLOAT NULL,
    [LohngebKosten] FLOAT NULL,
    [ArtikelNummer] VARCHAR(15) NULL,
    [BestellNummer] VARCHAR(15) NULL,
    [MATCHCODE] VARCHAR(15) NULL,
    [Suchwort] VARCHAR(15) NULL,
    [MengeAufmass] FLOAT NULL,
    [VonAufmassBlätter] BIT NULL,
    [MengeLieferschein] FLOAT NULL,
    [VonLieferschein] BIT NULL,
    [DataNorm] VARCHAR(1) NULL,
    [Multi] FLOAT NULL,
    [StundenBetrag] FLOAT NULL,
    [StundenAnzahl] FLOAT NULL,
    [ProzentZuAbschlag] FLOAT NULL,
    [Langtext] TEXT NULL,
    [ArtikelAuswahl] SMALLINT NULL,
    [ZeilenTyp] SMALLINT NULL,
    [VonLfdNr] VARCHAR(12) NULL,
    [BisLfdNr] VARCHAR(12) NULL,
    [PaketPreis] FLOAT NULL,
    [PaketPreisMat] FLOAT NULL,
    [PaketPreisLohn] FLOAT NULL,
    [PaketMenge] FLOAT NULL,
    [ZuschlagAufLohnMatBeides] SMALLINT NULL,
    [PreisInfoArt] VARCHAR(10) NULL,
    [PreisInfoPreis] FLOAT NULL,
    [VonLfdZaehler] INT NULL,
    [BisLfdZaehler] INT NULL,
    [Kennung] SMALLINT NULL,
    [ZuschlagNormAltEvtlKennung] SMALLINT NULL,
    [KennungString] VARCHAR(10) NULL,
    [KURZAN] VARCHAR(55) NULL,
    [OZ28] VARCHAR(15) NULL,
    [GaebEP] FLOAT NULL,
    [GaebGB] FLOAT NULL,
    [Zu_Material] FLOAT NULL,
    [Zu_Lohn] FLOAT NULL,
    [GutschriftNummer] VARCHAR(10) NULL,
    [OZ] VARCHAR(15) NULL,
    [Zu_Fremd] FLOAT NULL,
    [ZuschlagGruppe] VARCHAR(3) NULL,
    [AuslösungProStd] FLOAT NULL,
    [KalkIstOK] BIT NULL,
    [Ausblenden] BIT NULL,
    [ChildsClosed] BIT NULL,
    [ZugangLagerGebucht] FLOAT NULL,
    [AbgangLagerGebucht] FLOAT NULL,
    [GAEB_FrMenge] BIT NULL,
    [HatUnterPos] BIT NULL,
    [LohnMinutenEigen] FLOAT NULL,
    [LohnMinutenFremd] FLOAT NULL,
    [MinutenWahl] VARCHAR(5) NULL,
    [Zu_Lohn_EK] FLOAT NULL,
    [Zu_Material_EK] FLOAT NULL,
    [Zu_Fremd_EK] FLOAT NULL,
    [LfdNrTmp] INT NULL,
    [TmpFormatZahl] INT NULL,
    [LieferMontierenText] VARCHAR(5) NULL,
    [Zeitmarke] ROWVERSION NULL,
    [Para35Anteil] FLOAT NULL,
    [KalkManuellNichtOk] TINYINT NULL,
    [BruttoPreis] FLOAT NULL,
    [MWSTID] TINYINT NULL,
    CONSTRAINT [PK_Auftrag_Positionen_Gutschriften] PRIMARY KEY ([AuftragNr], [EchterZähler])
);
GO
-- Auftrag_Positionen_HL (typed DataSet tblAuftrag_Positionen_HL in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'Auftrag_Positionen_HL') IS NULL
CREATE TABLE [dbo].[Auftrag_Positionen_HL] (
    [AuftragNr] VARCHAR(10) NOT NULL,
    [AuftragStatus] INT NOT NULL,
    [SonstKey] VARCHAR(10) NOT NULL,
    [LfdZaehler] INT NOT NULL,
    [HeizungslabelRelevant] BIT NULL,
    [Produkttyp] TINYINT NULL,
    [Produktnummer] VARCHAR(80) NULL,
    [LieferantenID] VARCHAR(80) NULL,
    [GTIN] VARCHAR(13) NULL,
    CONSTRAINT [PK_Auftrag_Positionen_HL] PRIMARY KEY ([AuftragNr], [AuftragStatus], [SonstKey], [LfdZaehler])
);
GO
-- Auftrag_Positionen_Lieferscheine (typed DataSet tblAuftrag_Positionen_Lieferscheine in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'Auftrag_Positionen_Lieferscheine') IS NULL
CREATE TABLE [dbo].[Auftrag_Positionen_Lieferscheine] (
    [AuftragNr] VARCHAR(10) NOT NULL,
    [LfdZaehler] INT NULL,
    [LfdNummer] VARCHAR(12) NULL,
    [EchterZähler] INT NOT NULL,
    [UB] VARCHAR(2) NULL,
    [AUSNR] VARCHAR(4) NULL,
    [ZZ3] VARCHAR(3) NULL,
    [ZZ4] VARCHAR(1) NULL,
    [MENGE] FLOAT NULL,
    [EINHEIT] VARCHAR(4) NULL,
    [EP] FLOAT NULL,
    [ZEITANS] VARCHAR(10) NULL,
    [EPANTEL1] FLOAT NULL,
    [EPANTEL2] FLOAT NULL,
    [EPANTEL3] FLOAT NULL,
    [EPANTEL4] FLOAT NULL,
    [EPANTEL5] FLOAT NULL,
    [EPANTEL6] FLOAT NULL,
    [GP] FLOAT NULL,
    [Kurz1] VARCHAR(70) NULL,
    [Kurz2] VARCHAR(70) NULL,
    [Kurz3] VARCHAR(70) NULL,
    [Kurz4] VARCHAR(70) NULL,
    [Kurz5] VARCHAR(70) NULL,
    [Kurz6] VARCHAR(70) NULL,
    [Kurz7] VARCHAR(70) NULL,
    [Kurz8] VARCHAR(70) NULL,
    [Kurz9] VARCHAR(70) NULL,
    [POSART1] VARCHAR(1) NULL,
    [POSART2] VARCHAR(1) NULL,
    [Gruppe] VARCHAR(1) NULL,
    [LVGRART] VARCHAR(1) NULL,
    [KENNWORT] VARCHAR(50) NULL,
    [AUFABDM] FLOAT NULL,
    [PAUSCH] FLOAT NULL,
    [Posi] VARCHAR(1) NULL,
    [STLNR] VARCHAR(17) NULL,
    [VN] VARCHAR(1) NULL,
    [KNR1] VARCHAR(2) NULL,
    [KNR2] VARCHAR(2) NULL,
    [KNR3] VARCHAR(2) NULL,
    [KNR4] VARCHAR(2) NULL,
    [KNR5] VARCHAR(2) NULL,
    [KNR6] VARCHAR(2) NULL,
    [KNR7] VARCHAR(2) NULL,
    [KNR8] VARCHAR(2) NULL,
    [KNR9] VARCHAR(2) NULL,
    [POSTYP] VARCHAR(1) NULL,
    [POSSTAT] VARCHAR(1) NULL,
    [EPAUFGL] BIT NULL,
    [ZUSCHLAG] VARCHAR(1) NULL,
    [WIEVOR] VARCHAR(1) NULL,
    [KZFRMENG] VARCHAR(1) NULL,
    [MA] BIT NULL,
    [NACHTRKZ] VARCHAR(3) NULL,
    [TA] VARCHAR(1) NULL,
    [TB] VARCHAR(1) NULL,
    [TEXTSYST] VARCHAR(1) NULL,
    [AUFABFAK] FLOAT NULL,
    [AuftragsBearbeitungFelder] VARCHAR(1) NULL,
    [HKZ] VARCHAR(4) NULL,
    [LohnMinuten] FLOAT NULL,
    [PreisProLohnMinute] FLOAT NULL,
    [PreisProStdDurchschnitt] FLOAT NULL,
    [Gemeinkosten] FLOAT NULL,
    [LohngebKosten] FLOAT NULL,
    [ArtikelNummer] VARCHAR(15) NULL,
    [BestellNummer] VARCHAR(15) NULL,
    [MATCHCODE] VARCHAR(15) NULL,
    [Suchwort] VARCHAR(15) NULL,
    [MengeAufmass] FLOAT NULL,
    [VonAufmassBlätter] BIT NULL,
    [MengeLieferschein] FLOAT NULL,
    [VonLieferschein] BIT NULL,
    [DataNorm] VARCHAR(1) NULL,
    [Multi] FLOAT NULL,
    [StundenBetrag] FLOAT NULL,
    [StundenAnzahl] FLOAT NULL,
    [ProzentZuAbschlag] FLOAT NULL,
    [Langtext] TEXT NULL,
    [ArtikelAuswahl] SMALLINT NULL,
    [ZeilenTyp] SMALLINT NULL,
    [VonLfdNr] VARCHAR(12) NULL,
    [BisLfdNr] VARCHAR(12) NULL,
    [PaketPreis] FLOAT NULL,
    [PaketPreisMat] FLOAT NULL,
    [PaketPreisLohn] FLOAT NULL,
    [PaketMenge] FLOAT NULL,
    [ZuschlagAufLohnMatBeides] SMALLINT NULL,
    [PreisInfoArt] VARCHAR(10) NULL,
    [PreisInfoPreis] FLOAT NULL,
    [VonLfdZaehler] INT NULL,
    [BisLfdZaehler] INT NULL,
    [Kennung] SMALLINT NULL,
    [ZuschlagNormAltEvtlKennung] SMALLINT NULL,
    [KennungString] VARCHAR(10) NULL,
    [KURZAN] VARCHAR(55) NULL,
    [OZ28] VARCHAR(15) NULL,
    [GaebEP] FLOAT NULL,
    [GaebGB] FLOAT NULL,
    [Zu_Material] FLOAT NULL,
    [Zu_Lohn] FLOAT NULL,
    [LieferscheinNummer] VARCHAR(10) NULL,
    [OZ] VARCHAR(15) NULL,
    [Zu_Fremd] FLOAT NULL,
    [ZuschlagGruppe] VARCHAR(3) NULL,
    [AuslösungProStd] FLOAT NULL,
    [KalkIstOK] BIT NULL,
    [Ausblenden] BIT NULL,
    [ChildsClosed] BIT NULL,
    [ZugangLagerGebucht] FLOAT NULL,
    [AbgangLagerGebucht] FLOAT NULL,
    [GAEB_FrMenge] BIT NULL,
    [HatUnterPos] BIT NULL,
    [LohnMinutenEigen] FLOAT NULL,
    [LohnMinutenFremd] FLOAT NULL,
    [MinutenWahl] VARCHAR(5) NULL,
    [Zu_Lohn_EK] FLOAT NULL,
    [Zu_Material_EK] FLOAT NULL,
    [Zu_Fremd_EK] FLOAT NULL,
    [LfdNrTmp] INT NULL,
    [TmpFormatZahl] INT NULL,
    [LieferMontierenText] VARCHAR(5) NULL,
    [Zeitmarke] ROWVERSION NOT NULL,
    [Para35Anteil] FLOAT NULL,
    [KalkManuellNichtOk] TINYINT NULL,
    [BruttoPreis] FLOAT NULL,
    [MWSTID] TINYINT NULL,
    CONSTRAINT [PK_Auftrag_Positionen_Lieferscheine] PRIMARY KEY ([AuftragNr], [EchterZähler])
);
GO
-- Auftrag_Positionen_Rechnungen (typed DataSet tblAuftrag_Positionen_Rechnungen in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'Auftrag_Positionen_Rechnungen') IS NULL
CREATE TABLE [dbo].[Auftrag_Positionen_Rechnungen] (
    [AuftragNr] VARCHAR(10) NOT NULL,
    [LfdZaehler] INT NULL,
    [LfdNummer] VARCHAR(12) NULL,
    [EchterZähler] INT NOT NULL,
    [UB] VARCHAR(2) NULL,
    [AUSNR] VARCHAR(4) NULL,
    [ZZ3] VARCHAR(3) NULL,
    [ZZ4] VARCHAR(1) NULL,
    [MENGE] FLOAT NULL,
    [EINHEIT] VARCHAR(4) NULL,
    [EP] FLOAT NULL,
    [ZEITANS] VARCHAR(10) NULL,
    [EPANTEL1] FLOAT NULL,
    [EPANTEL2] FLOAT NULL,
    [EPANTEL3] FLOAT NULL,
    [EPANTEL4] FLOAT NULL,
    [EPANTEL5] FLOAT NULL,
    [EPANTEL6] FLOAT NULL,
    [GP] FLOAT NULL,
    [Kurz1] VARCHAR(70) NULL,
    [Kurz2] VARCHAR(70) NULL,
    [Kurz3] VARCHAR(70) NULL,
    [Kurz4] VARCHAR(70) NULL,
    [Kurz5] VARCHAR(70) NULL,
    [Kurz6] VARCHAR(70) NULL,
    [Kurz7] VARCHAR(70) NULL,
    [Kurz8] VARCHAR(70) NULL,
    [Kurz9] VARCHAR(70) NULL,
    [POSART1] VARCHAR(1) NULL,
    [POSART2] VARCHAR(1) NULL,
    [Gruppe] VARCHAR(1) NULL,
    [LVGRART] VARCHAR(1) NULL,
    [KENNWORT] VARCHAR(14) NULL,
    [AUFABDM] FLOAT NULL,
    [PAUSCH] FLOAT NULL,
    [Posi] VARCHAR(1) NULL,
    [STLNR] VARCHAR(17) NULL,
    [VN] VARCHAR(1) NULL,
    [KNR1] VARCHAR(2) NULL,
    [KNR2] VARCHAR(2) NULL,
    [KNR3] VARCHAR(2) NULL,
    [KNR4] VARCHAR(2) NULL,
    [KNR5] VARCHAR(2) NULL,
    [KNR6] VARCHAR(2) NULL,
    [KNR7] VARCHAR(2) NULL,
    [KNR8] VARCHAR(2) NULL,
    [KNR9] VARCHAR(2) NULL,
    [POSTYP] VARCHAR(1) NULL,
    [POSSTAT] VARCHAR(1) NULL,
    [EPAUFGL] BIT NULL,
    [ZUSCHLAG] VARCHAR(1) NULL,
    [WIEVOR] VARCHAR(1) NULL,
    [KZFRMENG] VARCHAR(1) NULL,
    [MA] BIT NULL,
    [NACHTRKZ] VARCHAR(3) NULL,
    [TA] VARCHAR(1) NULL,
    [TB] VARCHAR(1) NULL,
    [TEXTSYST] VARCHAR(1) NULL,
    [AUFABFAK] FLOAT NULL,
    [AuftragsBearbeitungFelder] VARCHAR(1) NULL,
    [HKZ] VARCHAR(4) NULL,
    [LohnMinuten] FLOAT NULL,
    [PreisProLohnMinute] FLOAT NULL,
    [PreisProStdDurchschnitt] FLOAT NULL,
    [Gemeinkosten] FLOAT NULL,
    [LohngebKosten] FLOAT NULL,
    [ArtikelNummer] VARCHAR(15) NULL,
    [BestellNummer] VARCHAR(15) NULL,
    [MATCHCODE] VARCHAR(15) NULL,
    [Suchwort] VARCHAR(15) NULL,
    [MengeAufmass] FLOAT NULL,
    [VonAufmassBlätter] BIT NULL,
    [MengeLieferschein] FLOAT NULL,
    [VonLieferschein] BIT NULL,
    [DataNorm] VARCHAR(1) NULL,
    [Multi] FLOAT NULL,
    [StundenBetrag] FLOAT NULL,
    [StundenAnzahl] FLOAT NULL,
    [ProzentZuAbschlag] FLOAT NULL,
    [Langtext] TEXT NULL,
    [ArtikelAuswahl] SMALLINT NULL,
    [ZeilenTyp] SMALLINT NULL,
    [VonLfdNr] VARCHAR(12) NULL,
    [BisLfdNr] VARCHAR(12) NULL,
    [PaketPreis] FLOAT NULL,
    [PaketPreisMat] FLOAT NULL,
    [PaketPreisLohn] FLOAT NULL,
    [PaketMenge] FLOAT NULL,
    [ZuschlagAufLohnMatBeides] SMALLINT NULL,
    [PreisInfoArt] VARCHAR(10) NULL,
    [PreisInfoPreis] FLOAT NULL,
    [VonLfdZaehler] INT NULL,
    [BisLfdZaehler] INT NULL,
    [Kennung] SMALLINT NULL,
    [ZuschlagNormAltEvtlKennung] SMALLINT NULL,
    [KennungString] VARCHAR(10) NULL,
    [KURZAN] VARCHAR(55) NULL,
    [OZ28] VARCHAR(15) NULL,
    [GaebEP] FLOAT NULL,
    [GaebGB] FLOAT NULL,
    [Zu_Material] FLOAT NULL,
    [Zu_Lohn] FLOAT NULL,
    [OZ] VARCHAR(15) NULL,
    [RechnungNummer] VARCHAR(10) NULL,
    [Zu_Fremd] FLOAT NULL,
    [ZuschlagGruppe] VARCHAR(3) NULL,
    [AuslösungProStd] FLOAT NULL,
    [KalkIstOK] BIT NULL,
    [Ausblenden] BIT NULL,
    [ChildsClosed] BIT NULL,
    [ZugangLagerGebucht] VARCHAR(10) NULL,
    [AbgangLagerGebucht] VARCHAR(10) NULL,
    [GAEB_FrMenge] BIT NULL,
    [HatUnterPos] BIT NULL,
    [LohnMinutenEigen] FLOAT NULL,
    [LohnMinutenFremd] FLOAT NULL,
    [MinutenWahl] VARCHAR(5) NULL,
    [Zu_Lohn_EK] FLOAT NULL,
    [Zu_Material_EK] FLOAT NULL,
    [Zu_Fremd_EK] FLOAT NULL,
    [LfdNrTmp] INT NULL,
    [TmpFormatZahl] INT NULL,
    [LieferMontierenText] VARCHAR(5) NULL,
    [Zeitmarke] ROWVERSION NULL,
    [Para35Anteil] FLOAT NULL,
    [KalkManuellNichtOk] TINYINT NULL,
    [BruttoPreis] FLOAT NULL,
    [MWSTID] TINYINT NULL,
    CONSTRAINT [PK_Auftrag_Positionen_Rechnungen] PRIMARY KEY ([AuftragNr], [EchterZähler])
);
GO
-- Auftrag_Positionen_UPos_CU (typed DataSet tblAuftrag_Positionen_UPos_CU in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'Auftrag_Positionen_UPos_CU') IS NULL
CREATE TABLE [dbo].[Auftrag_Positionen_UPos_CU] (
    [AuftragNr] VARCHAR(10) NOT NULL,
    [AuftragStatus] INT NOT NULL,
    [SonstKey] VARCHAR(10) NOT NULL,
    [LfdZaehler] INT NOT NULL,
    [LfdNummer] SMALLINT NOT NULL,
    [Gewicht] FLOAT NOT NULL,
    [Preisbasis] FLOAT NOT NULL,
    [MaterialArt] INT NULL,
    CONSTRAINT [PK_Auftrag_Positionen_UPos_CU] PRIMARY KEY ([AuftragNr], [AuftragStatus], [SonstKey], [LfdZaehler], [LfdNummer])
);
GO
-- Auftrag_Positionen_UPos_HL (typed DataSet tblAuftrag_Positionen_UPos_HL in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'Auftrag_Positionen_UPos_HL') IS NULL
CREATE TABLE [dbo].[Auftrag_Positionen_UPos_HL] (
    [AuftragNr] VARCHAR(10) NOT NULL,
    [AuftragStatus] INT NOT NULL,
    [SonstKey] VARCHAR(10) NOT NULL,
    [LfdZaehler] INT NOT NULL,
    [LfdNummer] SMALLINT NOT NULL,
    [Produkttyp] TINYINT NOT NULL,
    [HeizungslabelRelevant] BIT NOT NULL,
    [Produktnummer] VARCHAR(MAX) NULL,
    [GTIN] VARCHAR(MAX) NULL,
    [LieferantenID] VARCHAR(MAX) NULL,
    CONSTRAINT [PK_Auftrag_Positionen_UPos_HL] PRIMARY KEY ([AuftragNr], [AuftragStatus], [SonstKey], [LfdZaehler], [LfdNummer])
);
GO
-- Auftrag_Positionen_ZU (typed DataSet tblAuftrag_Positionen_ZU in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'Auftrag_Positionen_ZU') IS NULL
CREATE TABLE [dbo].[Auftrag_Positionen_ZU] (
    [AuftragNr] VARCHAR(10) NOT NULL,
    [AuftragStatus] INT NOT NULL,
    [SonstKey] VARCHAR(10) NOT NULL,
    [LfdZaehler] INT NOT NULL,
    [ZuschlagAufLfdZaehler] INT NOT NULL,
    CONSTRAINT [PK_Auftrag_Positionen_ZU] PRIMARY KEY ([AuftragNr], [AuftragStatus], [SonstKey], [LfdZaehler], [ZuschlagAufLfdZaehler])
);
GO
-- Auftrag_Rechnungen (typed DataSet tblAuftrag_Rechnungen in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'Auftrag_Rechnungen') IS NULL
CREATE TABLE [dbo].[Auftrag_Rechnungen] (
    [Rechnung_AuftragNr] VARCHAR(10) NOT NULL,
    [RechDatum] DATETIME NULL,
    [Erläuterung] TEXT NULL,
    [RechBetrag(Brutto)] FLOAT NULL,
    [LfdNr] INT NULL,
    [Hauswährung] SMALLINT NULL,
    [Druckwährung] SMALLINT NULL,
    [RechBetrag(Netto)] FLOAT NULL,
    [MwSt] FLOAT NULL,
    [AusgabeBez] TEXT NULL,
    [AbzugBetrag] FLOAT NULL,
    [AB_Netto] BIT NULL,
    [Netto] FLOAT NULL,
    [RechnungNr] VARCHAR(10) NOT NULL,
    [MwSt_Satz] FLOAT NULL,
    [VonAufmassBlatt] VARCHAR(10) NULL,
    [BisAufmassBlatt] VARCHAR(10) NULL,
    [MwStArt] TINYINT NULL,
    [RechnungGedruckt] BIT NULL,
    [Gegenkonto] VARCHAR(10) NULL,
    [Wechselkurs] FLOAT NULL,
    [WechselkursPJWährung] FLOAT NULL,
    [RechBetragBrutto_DW] FLOAT NULL,
    [RechBetragNetto_DW] FLOAT NULL,
    [MWSTBetrag_DW] FLOAT NULL,
    CONSTRAINT [PK_Auftrag_Rechnungen] PRIMARY KEY ([Rechnung_AuftragNr], [RechnungNr])
);
GO
-- Auftrag_RundungsTabelle (typed DataSet tblAuftrag_RundungsTabelle in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'Auftrag_RundungsTabelle') IS NULL
CREATE TABLE [dbo].[Auftrag_RundungsTabelle] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [AuftragNr] VARCHAR(10) NOT NULL,
    [VonWert] FLOAT NULL,
    [AufWert] FLOAT NULL,
    [RundungAuf] FLOAT NULL,
    CONSTRAINT [PK_Auftrag_RundungsTabelle] PRIMARY KEY ([ID])
);
GO
-- Auftrag_STLBBau (typed DataSet tblAuftrag_STLBBau in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'Auftrag_STLBBau') IS NULL
CREATE TABLE [dbo].[Auftrag_STLBBau] (
    [AuftragNr] VARCHAR(10) NOT NULL,
    [Status] SMALLINT NOT NULL,
    [LfdZaehler] INT NOT NULL,
    [KatName] VARCHAR(MAX) NULL,
    [VersMonat] SMALLINT NULL,
    [VersJahr] SMALLINT NULL,
    [LB] VARCHAR(MAX) NULL,
    [Gruppe] INT NULL,
    [Kgr] VARCHAR(MAX) NULL,
    CONSTRAINT [PK_Auftrag_STLBBau] PRIMARY KEY ([AuftragNr], [Status], [LfdZaehler])
);
GO
-- Auftrag_STLBBau_Details (typed DataSet tblAuftrag_STLBBau_Details in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'Auftrag_STLBBau_Details') IS NULL
CREATE TABLE [dbo].[Auftrag_STLBBau_Details] (
    [AuftragNr] VARCHAR(10) NOT NULL,
    [Status] SMALLINT NOT NULL,
    [LfdZaehler] INT NOT NULL,
    [LfdNummer] SMALLINT NOT NULL,
    [SmeID] INT NULL,
    [SmtSmi] INT NULL,
    [AprID] INT NULL,
    CONSTRAINT [PK_Auftrag_STLBBau_Details] PRIMARY KEY ([AuftragNr], [Status], [LfdZaehler], [LfdNummer])
);
GO
-- Auftrag_SonstDaten (typed DataSet tblAuftrag_SonstDaten in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'Auftrag_SonstDaten') IS NULL
CREATE TABLE [dbo].[Auftrag_SonstDaten] (
    [AuftragNr] VARCHAR(10) NOT NULL,
    [Status] SMALLINT NOT NULL,
    [SonstKey] VARCHAR(10) NOT NULL,
    [WertID] INT NOT NULL,
    [Wert] VARCHAR(2147483647) NULL,
    CONSTRAINT [PK_Auftrag_SonstDaten] PRIMARY KEY ([AuftragNr], [Status], [SonstKey], [WertID])
);
GO
-- Auftrag_Statuswechsel (typed DataSet tblAuftrag_Statuswechsel in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'Auftrag_Statuswechsel') IS NULL
CREATE TABLE [dbo].[Auftrag_Statuswechsel] (
    [AuftragNr] VARCHAR(10) NOT NULL,
    [Status] INT NOT NULL,
    [SonstKey] VARCHAR(255) NOT NULL,
    [WechselDatum] DATETIME NULL,
    CONSTRAINT [PK_Auftrag_Statuswechsel] PRIMARY KEY ([AuftragNr], [Status], [SonstKey])
);
GO
-- Auftrag_Weitere_LieferMontierenTexte (typed DataSet tblAuftrag_Weitere_LieferMontierenTexte in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'Auftrag_Weitere_LieferMontierenTexte') IS NULL
CREATE TABLE [dbo].[Auftrag_Weitere_LieferMontierenTexte] (
    [TextNr] VARCHAR(255) NOT NULL,
    [Status] INT NOT NULL,
    [LieferMontierenText] VARCHAR(MAX) NULL,
    [LieferText] VARCHAR(MAX) NULL,
    [MontierenText] VARCHAR(MAX) NULL,
    CONSTRAINT [PK_Auftrag_Weitere_LieferMontierenTexte] PRIMARY KEY ([TextNr], [Status])
);
GO
-- Projekte (typed DataSet tblProjekte in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'Projekte') IS NULL
CREATE TABLE [dbo].[Projekte] (
    [ProjektNr] VARCHAR(10) NOT NULL,
    [Bezeichnung] VARCHAR(100) NULL,
    [AnlageDatum] DATETIME NULL,
    [AdrBaustelle] INT NULL,
    [AdrKunde] INT NULL,
    [KundenSuchName] VARCHAR(30) NULL,
    [AdrBetreiber] INT NULL,
    [AdrAuftragAnschrift] INT NULL,
    [AngebotDatum] DATETIME NULL,
    [AngebotBetrag] FLOAT NULL,
    [AuftragDatum] DATETIME NULL,
    [AuftragBetrag] FLOAT NULL,
    [SchlußrechnungDatum] DATETIME NULL,
    [SchlußrechnungBetrag] FLOAT NULL,
    [SchlußrechnungRechnNr] VARCHAR(10) NULL,
    [Abschlagrechnungen] BIT NULL,
    [Gutschriften] BIT NULL,
    [Energieberatung] BIT NULL,
    [Wärmebedarf] BIT NULL,
    [HeizflächenAuslegung] BIT NULL,
    [Blankett] BIT NULL,
    [Materialbedarf] BIT NULL,
    [Lieferschein] BIT NULL,
    CONSTRAINT [PK_Projekte] PRIMARY KEY ([ProjektNr])
);
GO
-- TMPAuftrag_Aufmass_Pos_Bemerkungwahl (typed DataSet tblTMPAufmassPosBemWahl, tblTMPAuftrag_Aufmass_Pos_Bemerkungwahl in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'TMPAuftrag_Aufmass_Pos_Bemerkungwahl') IS NULL
CREATE TABLE [dbo].[TMPAuftrag_Aufmass_Pos_Bemerkungwahl] (
    [ProgID] VARCHAR(255) NOT NULL,
    [AuftragNr] VARCHAR(255) NOT NULL,
    [AuftragStatus] INT NOT NULL,
    [SonstKey] VARCHAR(255) NOT NULL,
    [SortKey] VARCHAR(255) NOT NULL,
    [gewaehlt] BIT NOT NULL,
    CONSTRAINT [PK_TMPAuftrag_Aufmass_Pos_Bemerkungwahl] PRIMARY KEY ([ProgID], [AuftragNr], [AuftragStatus], [SonstKey], [SortKey])
);
GO
-- TmpAuftrag_AufmassBlattWahl (typed DataSet tblTMPAuftrag_AufmassBlattWahl in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'TmpAuftrag_AufmassBlattWahl') IS NULL
CREATE TABLE [dbo].[TmpAuftrag_AufmassBlattWahl] (
    [ProgID] VARCHAR(50) NOT NULL,
    [AuftragNr] VARCHAR(15) NOT NULL,
    [BlattNr] VARCHAR(255) NOT NULL,
    [Gewählt] BIT NOT NULL,
    CONSTRAINT [PK_TmpAuftrag_AufmassBlattWahl] PRIMARY KEY ([ProgID], [AuftragNr], [BlattNr])
);
GO
-- TMPAuftrag_LagerMengePruefen (typed DataSet tblTMPAuftrag_LagerMengePruefen in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'TMPAuftrag_LagerMengePruefen') IS NULL
CREATE TABLE [dbo].[TMPAuftrag_LagerMengePruefen] (
    [ProgID] VARCHAR(20) NOT NULL,
    [AuftragNr] VARCHAR(20) NOT NULL,
    [AuftragStatus] INT NOT NULL,
    [SonstKey] VARCHAR(20) NOT NULL,
    [HKZ] VARCHAR(5) NOT NULL,
    [BestellNr] VARCHAR(20) NOT NULL,
    [LfdZaehler] INT NOT NULL,
    [UPos_LfdNr] INT NOT NULL,
    [LfdNummer] VARCHAR(12) NOT NULL,
    [Menge] FLOAT NULL,
    [PaketMenge] FLOAT NULL,
    [HauptPosMenge] FLOAT NULL,
    [Text1] VARCHAR(40) NULL,
    [Text2] VARCHAR(40) NULL,
    [Lager] INT NULL,
    [DiffBestand] FLOAT NULL,
    [DiffMinBestand] FLOAT NULL,
    [LagerBestandVorBuchung] FLOAT NULL,
    [LagerBestandNachBuchung] FLOAT NULL,
    [LagerMinBestand] FLOAT NULL,
    [EK] FLOAT NULL,
    [ListenVK] FLOAT NULL,
    [ZuschlagVK] FLOAT NULL,
    [VKMulti] FLOAT NULL,
    [BestandWarNegativ] BIT NOT NULL,
    [LagerBuchen] BIT NOT NULL,
    [MengeZugang] FLOAT NULL,
    [LagerZugangBuchungID] INT NULL,
    [LagerAbgangBuchungID] INT NULL,
    CONSTRAINT [PK_TMPAuftrag_LagerMengePruefen] PRIMARY KEY ([ProgID], [AuftragNr], [AuftragStatus], [SonstKey], [HKZ], [BestellNr], [LfdZaehler], [UPos_LfdNr])
);
GO
-- TMPAuftrag_NACHTRKZ_Wahl (typed DataSet tblTMPAuftrag_NACHTRKZ_Wahl in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'TMPAuftrag_NACHTRKZ_Wahl') IS NULL
CREATE TABLE [dbo].[TMPAuftrag_NACHTRKZ_Wahl] (
    [ProgID] VARCHAR(50) NOT NULL,
    [AuftragNr] VARCHAR(10) NOT NULL,
    [AuftragStatus] INT NOT NULL,
    [SonstKey] VARCHAR(20) NOT NULL,
    [NACHTRKZ] VARCHAR(3) NOT NULL,
    [gewaehlt] BIT NOT NULL,
    CONSTRAINT [PK_TMPAuftrag_NACHTRKZ_Wahl] PRIMARY KEY ([ProgID], [AuftragNr], [AuftragStatus], [SonstKey], [NACHTRKZ])
);
GO
-- TMPAuftrag_Positionen_CFGExport (typed DataSet tblTMPAuftrag_Positionen_CFGExport in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'TMPAuftrag_Positionen_CFGExport') IS NULL
CREATE TABLE [dbo].[TMPAuftrag_Positionen_CFGExport] (
    [ProgID] VARCHAR(50) NULL,
    [ID] INT NULL,
    [AuftragNr] NVARCHAR(MAX) NULL,
    [LfdZaehler] INT NULL,
    [LfdNummer] NVARCHAR(MAX) NULL,
    [UB] NVARCHAR(MAX) NULL,
    [AUSNR] NVARCHAR(MAX) NULL,
    [ZZ3] NVARCHAR(MAX) NULL,
    [ZZ4] NVARCHAR(MAX) NULL,
    [MENGE] FLOAT NULL,
    [EINHEIT] NVARCHAR(MAX) NULL,
    [EP] FLOAT NULL,
    [ZEITANS] NVARCHAR(MAX) NULL,
    [EPANTEL1] FLOAT NULL,
    [EPANTEL2] FLOAT NULL,
    [EPANTEL3] FLOAT NULL,
    [EPANTEL4] FLOAT NULL,
    [EPANTEL5] FLOAT NULL,
    [EPANTEL6] FLOAT NULL,
    [GP] FLOAT NULL,
    [Kurz1] NVARCHAR(MAX) NULL,
    [Kurz2] NVARCHAR(MAX) NULL,
    [Kurz3] NVARCHAR(MAX) NULL,
    [Kurz4] NVARCHAR(MAX) NULL,
    [Kurz5] NVARCHAR(MAX) NULL,
    [Kurz6] NVARCHAR(MAX) NULL,
    [Kurz7] NVARCHAR(MAX) NULL,
    [Kurz8] NVARCHAR(MAX) NULL,
    [Kurz9] NVARCHAR(MAX) NULL,
    [POSART1] NVARCHAR(MAX) NULL,
    [POSART2] NVARCHAR(MAX) NULL,
    [Gruppe] NVARCHAR(MAX) NULL,
    [LVGRART] NVARCHAR(MAX) NULL,
    [KENNWORT] NVARCHAR(MAX) NULL,
    [AUFABDM] FLOAT NULL,
    [PAUSCH] FLOAT NULL,
    [Posi] NVARCHAR(MAX) NULL,
    [STLNR] NVARCHAR(MAX) NULL,
    [VN] NVARCHAR(MAX) NULL,
    [KNR1] NVARCHAR(MAX) NULL,
    [KNR2] NVARCHAR(MAX) NULL,
    [KNR3] NVARCHAR(MAX) NULL,
    [KNR4] NVARCHAR(MAX) NULL,
    [KNR5] NVARCHAR(MAX) NULL,
    [KNR6] NVARCHAR(MAX) NULL,
    [KNR7] NVARCHAR(MAX) NULL,
    [KNR8] NVARCHAR(MAX) NULL,
    [KNR9] NVARCHAR(MAX) NULL,
    [POSTYP] NVARCHAR(MAX) NULL,
    [POSSTAT] NVARCHAR(MAX) NULL,
    [EPAUFGL] BIT NULL,
    [ZUSCHLAG] NVARCHAR(MAX) NULL,
    [WIEVOR] NVARCHAR(MAX) NULL,
    [KZFRMENG] NVARCHAR(MAX) NULL,
    [MA] BIT NULL,
    [NACHTRKZ] NVARCHAR(MAX) NULL,
    [TA] NVARCHAR(MAX) NULL,
    [TB] NVARCHAR(MAX) NULL,
    [TEXTSYST] NVARCHAR(MAX) NULL,
    [AUFABFAK] FLOAT NULL,
    [AuftragsBearbeitungFelder] NVARCHAR(MAX) NULL,
    [HKZ] NVARCHAR(MAX) NULL,
    [LohnMinuten] FLOAT NULL,
    [PreisProLohnMinute] FLOAT NULL,
    [PreisProStdDurchschnitt] FLOAT NULL,
    [Gemeinkosten] FLOAT NULL,
    [LohngebKosten] FLOAT NULL,
    [ArtikelNummer] NVARCHAR(MAX) NULL,
    [BestellNummer] NVARCHAR(MAX) NULL,
    [MATCHCODE] NVARCHAR(MAX) NULL,
    [Suchwort] NVARCHAR(MAX) NULL,
    [MengeAufmass] FLOAT NULL,
    [VonAufmassBlätter] BIT NULL,
    [MengeLieferschein] FLOAT NULL,
    [VonLieferschein] BIT NULL,
    [DataNorm] NVARCHAR(MAX) NULL,
    [Multi] FLOAT NULL,
    [StundenBetrag] FLOAT NULL,
    [StundenAnzahl] FLOAT NULL,
    [ProzentZuAbschlag] FLOAT NULL,
    [Langtext] NVARCHAR(MAX) NULL,
    [ArtikelAuswahl] SMALLINT NULL,
    [ZeilenTyp] SMALLINT NULL,
    [VonLfdNr] NVARCHAR(MAX) NULL,
    [BisLfdNr] NVARCHAR(MAX) NULL,
    [PaketPreis] FLOAT NULL,
    [PaketPreisMat] FLOAT NULL,
    [PaketPreisLohn] FLOAT NULL,
    [PaketMenge] FLOAT NULL,
    [ZuschlagAufLohnMatBeides] SMALLINT NULL,
    [PreisInfoArt] NVARCHAR(MAX) NULL,
    [PreisInfoPreis] FLOAT NULL,
    [VonLfdZaehler] INT NULL,
    [BisLfdZaehler] INT NULL,
    [Kennung] SMALLINT NULL,
    [ZuschlagNormAltEvtlKennung] SMALLINT NULL,
    [KennungString] NVARCHAR(MAX) NULL,
    [KURZAN] NVARCHAR(MAX) NULL,
    [OZ28] NVARCHAR(MAX) NULL,
    [GaebEP] FLOAT NULL,
    [GaebGB] FLOAT NULL,
    [Zu_Material] FLOAT NULL,
    [Zu_Lohn] FLOAT NULL,
    [OZ] NVARCHAR(MAX) NULL,
    [RechnungNummer] NVARCHAR(MAX) NULL,
    [Zu_Fremd] FLOAT NULL,
    [ZuschlagGruppe] NVARCHAR(MAX) NULL,
    [AuslösungProStd] FLOAT NULL,
    [KalkIstOK] BIT NULL,
    [Ausblenden] BIT NULL,
    [ChildsClosed] BIT NULL,
    [ZugangLagerGebucht] NVARCHAR(MAX) NULL,
    [AbgangLagerGebucht] NVARCHAR(MAX) NULL,
    [GAEB_FrMenge] BIT NULL,
    [HatUnterPos] BIT NULL,
    [LohnMinutenEigen] FLOAT NULL,
    [LohnMinutenFremd] FLOAT NULL,
    [MinutenWahl] NVARCHAR(MAX) NULL,
    [Zu_Lohn_EK] FLOAT NULL,
    [Zu_Material_EK] FLOAT NULL,
    [Zu_Fremd_EK] FLOAT NULL,
    [LfdNrTmp] INT NULL,
    [TmpFormatZahl] INT NULL,
    [LieferMontierenText] NVARCHAR(MAX) NULL,
    [Zeitmarke] ROWVERSION NULL,
    [Para35Anteil] FLOAT NULL,
    [KalkManuellNichtOk] TINYINT NULL,
    [BruttoPreis] FLOAT NULL,
    [MWSTID] TINYINT NULL
);
GO
-- TmpDrucktabelle_ABRechnungen (typed DataSet tblTMPDrucktabelle_ABRechnungen in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'TmpDrucktabelle_ABRechnungen') IS NULL
CREATE TABLE [dbo].[TmpDrucktabelle_ABRechnungen] (
    [ProgID] VARCHAR(20) NOT NULL,
    [AuftragNr] VARCHAR(15) NOT NULL,
    [RechnungNr] VARCHAR(255) NOT NULL,
    [LfdNr] INT NULL,
    [AbzugArt] VARCHAR(1) NOT NULL,
    [Bezeichnung] TEXT NULL,
    [KurzBezeichnung] TEXT NULL,
    [AbzugBetrag] FLOAT NULL,
    [NettoBetrag] FLOAT NULL,
    [BruttoBetrag] FLOAT NULL,
    [NettoZahlBetrag] FLOAT NULL,
    [BruttoZahlBetrag] FLOAT NULL,
    [MitDebiAbgleich] BIT NOT NULL,
    [NettoSkontoGebucht] FLOAT NULL,
    [BruttoSkontoGebucht] FLOAT NULL,
    [SkontoSatzGebucht] FLOAT NULL,
    CONSTRAINT [PK_TmpDrucktabelle_ABRechnungen] PRIMARY KEY ([ProgID], [AuftragNr], [RechnungNr], [AbzugArt], [MitDebiAbgleich])
);
GO
-- TmpDrucktabelle_Teilwerte (typed DataSet tblTMPDrucktabelle_Teilwerte in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'TmpDrucktabelle_Teilwerte') IS NULL
CREATE TABLE [dbo].[TmpDrucktabelle_Teilwerte] (
    [ProgID] VARCHAR(20) NOT NULL,
    [PrintID] VARCHAR(15) NOT NULL,
    [Art] VARCHAR(30) NOT NULL,
    [DruckWert] VARCHAR(MAX) NULL,
    [Wert] FLOAT NULL,
    CONSTRAINT [PK_TmpDrucktabelle_Teilwerte] PRIMARY KEY ([ProgID], [PrintID], [Art])
);
GO
-- TmpAuftrag_PositionWahl (typed DataSet tblTmpAuftrag_PositionWahl in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'TmpAuftrag_PositionWahl') IS NULL
CREATE TABLE [dbo].[TmpAuftrag_PositionWahl] (
    [ProgID] VARCHAR(50) NOT NULL,
    [AuftragNr] VARCHAR(15) NOT NULL,
    [AuftragStatus] INT NOT NULL,
    [SonstKey] VARCHAR(20) NOT NULL,
    [LfdZaehler] INT NOT NULL,
    [LfdNummer] VARCHAR(255) NOT NULL,
    [ParentLfdNummer] VARCHAR(MAX) NULL,
    [UPosLfdNummer] INT NOT NULL,
    [Zeilentyp] INT NOT NULL,
    [IsPaketPos] BIT NOT NULL,
    [IsPaketAnfang] BIT NOT NULL,
    [FixpreisFlag] SMALLINT NOT NULL,
    [Alternativ] BIT NOT NULL,
    [Eventual] BIT NOT NULL,
    [Pauschal] BIT NOT NULL,
    [HatUnterPos] BIT NOT NULL,
    [IsUnterPos] BIT NOT NULL,
    [ChildsGleich] BIT NOT NULL,
    [ChildsAutoMark] BIT NOT NULL,
    [Gewählt] BIT NOT NULL,
    CONSTRAINT [PK_TmpAuftrag_PositionWahl] PRIMARY KEY ([ProgID], [AuftragNr], [AuftragStatus], [SonstKey], [LfdNummer], [UPosLfdNummer])
);
GO
-- TmpDruck_PosWahl_WPF (typed DataSet tblTmpDruck_PosWahl_WPF in 022_QuateroProjektauftragDatenzugrif)
IF OBJECT_ID(N'TmpDruck_PosWahl_WPF') IS NULL
CREATE TABLE [dbo].[TmpDruck_PosWahl_WPF] (
    [ProgID] VARCHAR(20) NOT NULL,
    [AuftragNr] VARCHAR(15) NOT NULL,
    [AuftragStatus] INT NOT NULL,
    [SonstKey] VARCHAR(10) NOT NULL,
    [LfdNummer] VARCHAR(255) NOT NULL,
    CONSTRAINT [PK_TmpDruck_PosWahl_WPF] PRIMARY KEY ([ProgID], [AuftragNr], [AuftragStatus], [SonstKey], [LfdNummer])
);
GO

-- 053_QuateroStatistik (the dashboard, StatistikFunktionen): the evaluations to choose from, their
-- column formats, and the result rows that Chef_Umsatz writes per ProgID and panel (AuswertungNr).
-- Zeitraum: 1 this week, 2 this month, 4 this year, 8 last week, 16 last month, 32 last year, 64 all.
CREATE TABLE Chef_Statistiken_Überschriften (
    [Chef_ID] int NOT NULL PRIMARY KEY, [SpaltenFormat] nvarchar(15) NULL)
GO
CREATE TABLE Chef_Statistiken (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [Bezeichnung] nvarchar(100) NULL, [ProgTeil] nvarchar(2) NULL,
    [Zeitraum] int NULL, [VorgangsArt] int NULL, [GruppierenNach] nvarchar(20) NULL, [Überschrift] int NULL)
GO
CREATE TABLE Chef_Desk_Kopf (
    [ProgID] varchar(50) NOT NULL, [AuswertungNr] int NOT NULL, [StatistikID] int NULL, [Bezeichnung] nvarchar(100) NULL,
    [VonDatum] datetime NULL, [BisDatum] datetime NULL, PRIMARY KEY ([ProgID], [AuswertungNr]))
GO
CREATE TABLE Chef_Desk_Detail (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [ProgID] varchar(50) NOT NULL, [AuswertungNr] int NOT NULL, [LfdNr] int NULL,
    [Bezeichnung01] nvarchar(100) NULL, [Bezeichnung02] nvarchar(100) NULL, [Bezeichnung03] nvarchar(100) NULL, [Bezeichnung04] nvarchar(100) NULL,
    [Feld01] float NULL, [Feld02] float NULL, [Feld03] float NULL, [Feld04] float NULL,
    [Feld05] float NULL, [Feld06] float NULL, [Feld07] float NULL, [Feld08] float NULL)
GO
-- Chef_Umsatz: the turnover of the debtor invoices (DebiVerw_Rechnungen, DruckBetrag) in the
-- evaluation's period, one row per group (GruppierenNach: ART = invoice source Regie/Projekt,
-- MONAT = month, KUNDE = customer number): Feld01 the number of invoices, Feld02 their sum.
-- The rows replace the panel's earlier ones and are returned in the grid's column order.
CREATE PROCEDURE [dbo].[Chef_Umsatz] @ProgID varchar(50), @AuswertungNr int, @StatistikId int
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @Zeitraum int, @Gruppe nvarchar(20), @Bez nvarchar(100), @Heute datetime, @Von datetime, @Bis datetime
    SELECT @Zeitraum = ISNULL(Zeitraum, 4), @Gruppe = ISNULL(GruppierenNach, 'ART'), @Bez = Bezeichnung FROM Chef_Statistiken WHERE ID = @StatistikId
    SET @Heute = CONVERT(datetime, CONVERT(varchar(10), GETDATE(), 112))
    IF @Zeitraum = 1 OR @Zeitraum = 8
    BEGIN
        SET @Von = DATEADD(day, 1 - DATEPART(weekday, @Heute), @Heute)
        IF @Zeitraum = 8 SET @Von = DATEADD(day, -7, @Von)
        SET @Bis = DATEADD(day, 7, @Von)
    END
    ELSE IF @Zeitraum = 2 OR @Zeitraum = 16
    BEGIN
        SET @Von = DATEADD(day, 1 - DAY(@Heute), @Heute)
        IF @Zeitraum = 16 SET @Von = DATEADD(month, -1, @Von)
        SET @Bis = DATEADD(month, 1, @Von)
    END
    ELSE IF @Zeitraum = 64
    BEGIN
        SET @Von = '19800101'
        SET @Bis = DATEADD(day, 1, @Heute)
    END
    ELSE
    BEGIN
        SET @Von = DATEADD(year, YEAR(@Heute) - 1900, '19000101')
        IF @Zeitraum = 32 SET @Von = DATEADD(year, -1, @Von)
        SET @Bis = DATEADD(year, 1, @Von)
    END

    DELETE FROM Chef_Desk_Kopf WHERE ProgID = @ProgID AND AuswertungNr = @AuswertungNr
    DELETE FROM Chef_Desk_Detail WHERE ProgID = @ProgID AND AuswertungNr = @AuswertungNr
    INSERT INTO Chef_Desk_Kopf (ProgID, AuswertungNr, StatistikID, Bezeichnung, VonDatum, BisDatum)
    VALUES (@ProgID, @AuswertungNr, @StatistikId, @Bez, @Von, DATEADD(day, -1, @Bis))
    INSERT INTO Chef_Desk_Detail (ProgID, AuswertungNr, LfdNr, Bezeichnung01, Feld01, Feld02)
    SELECT @ProgID, @AuswertungNr, 0, g.Gruppe, COUNT(*), SUM(g.Betrag)
    FROM (SELECT CASE WHEN @Gruppe = 'MONAT' THEN CONVERT(varchar(7), RechDatum, 120)
                      WHEN @Gruppe = 'KUNDE' THEN CAST(KdNr AS varchar(10))
                      WHEN RechnungVon = 0 THEN 'Regie' WHEN RechnungVon = 1 THEN 'Projekt' ELSE 'Sonstige' END AS Gruppe,
                 ISNULL(DruckBetrag, 0) AS Betrag
          FROM DebiVerw_Rechnungen WHERE RechDatum >= @Von AND RechDatum < @Bis) g
    GROUP BY g.Gruppe ORDER BY g.Gruppe
    UPDATE Chef_Desk_Detail SET LfdNr = (SELECT COUNT(*) FROM Chef_Desk_Detail d WHERE d.ProgID = @ProgID AND d.AuswertungNr = @AuswertungNr AND d.ID <= Chef_Desk_Detail.ID)
    WHERE ProgID = @ProgID AND AuswertungNr = @AuswertungNr

    SELECT ID, ProgID, AuswertungNr, LfdNr, Bezeichnung01, Bezeichnung02, Bezeichnung03, Bezeichnung04,
           Feld01, Feld02, Feld03, Feld04, Feld05, Feld06, Feld07, Feld08
    FROM Chef_Desk_Detail WHERE ProgID = @ProgID AND AuswertungNr = @AuswertungNr ORDER BY LfdNr
END
GO


-- Tables of 051_QuateroProjektRegieauftragBasis and 054_QuateroRegieauftragDatenzugriff (small orders,

-- "Kleinteil" = Regieauftrag): columns from their TableAdapters; created unless another part did so.

-- Artikel_Rohstoffe_DELNotiz (typed DataSet tblArtikel_Rohstoffe_DELNotiz in 051_QuateroProjektRegieauftragBasis)
IF OBJECT_ID('Artikel_Rohstoffe_DELNotiz') IS NULL
CREATE TABLE [dbo].[Artikel_Rohstoffe_DELNotiz] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [InterneID] INT NULL,
    [Merker] NVARCHAR(MAX) NULL,
    [DEL_Notiz] FLOAT NULL,
    CONSTRAINT [PK_Artikel_Rohstoffe_DELNotiz] PRIMARY KEY ([ID])
);
GO

-- TMPAuftragSucheErgebnis (typed DataSet tblTMPAuftragSucheErgebnis in 051_QuateroProjektRegieauftragBasis)
IF OBJECT_ID('TMPAuftragSucheErgebnis') IS NULL
CREATE TABLE [dbo].[TMPAuftragSucheErgebnis] (
    [ProgID] VARCHAR(20) NOT NULL,
    [Herkunft] VARCHAR(255) NOT NULL,
    [AuftragNr] VARCHAR(255) NOT NULL,
    [Datum] DATETIME NULL,
    [AuftragStatus] INT NULL,
    [StatusText] VARCHAR(MAX) NULL,
    [Bezeichnung] VARCHAR(MAX) NULL,
    [SuchnameAdr1] VARCHAR(MAX) NULL,
    [SuchnameAdr2] VARCHAR(MAX) NULL,
    [SuchnameAdr3] VARCHAR(MAX) NULL,
    [SuchnameAdr4] VARCHAR(MAX) NULL,
    [AngebotNr] VARCHAR(MAX) NULL,
    [RechnungNr] VARCHAR(MAX) NULL,
    [ABRechnungNr] VARCHAR(MAX) NULL,
    [Sachbearbeiter] VARCHAR(MAX) NULL,
    [Bauleiter] VARCHAR(MAX) NULL,
    [Verkäufer] VARCHAR(MAX) NULL,
    [DruckDatumAngebot] DATETIME NULL,
    [DruckDatumAuftrag] DATETIME NULL,
    [DruckDatumRechnung] DATETIME NULL,
    [DruckDatumABRechnung] DATETIME NULL,
    [Adresse1Felder] INT NULL,
    [Adresse2Felder] INT NULL,
    [Adresse3Felder] INT NULL,
    [Adresse4Felder] INT NULL,
    [AuftragFelder] INT NULL,
    [DatumFelder] INT NULL,
    [BearbeitungsStatus] SMALLINT NULL,
    [SuchbegriffeGefunden] INT NOT NULL,
    CONSTRAINT [PK_TMPAuftragSucheErgebnis] PRIMARY KEY ([ProgID], [Herkunft], [AuftragNr])
);
GO

-- ZuschlagGruppen (typed DataSet tblZuschlagGruppen in 051_QuateroProjektRegieauftragBasis)
IF OBJECT_ID('ZuschlagGruppen') IS NULL
CREATE TABLE [dbo].[ZuschlagGruppen] (
    [Nummer] VARCHAR(255) NOT NULL,
    [Bezeichnung] VARCHAR(MAX) NULL,
    [Zuschlag] FLOAT NULL,
    [KleinZuschlag] FLOAT NULL,
    [DM/Min] FLOAT NULL,
    CONSTRAINT [PK_ZuschlagGruppen] PRIMARY KEY ([Nummer])
);
GO

-- Konto (typed DataSet tblKonto): the ledger accounts
IF OBJECT_ID('Konto') IS NULL
CREATE TABLE [dbo].[Konto] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [Konto] NVARCHAR(12) NULL,
    [Bezeichnung] NVARCHAR(100) NULL,
    CONSTRAINT [PK_Konto] PRIMARY KEY ([ID])
);
GO

-- KT_ABA_Online_Stunden (typed DataSet KT_ABA_Online_Stunden in 054_QuateroRegieauftragDatenzugriff)
IF OBJECT_ID('KT_ABA_Online_Stunden') IS NULL
CREATE TABLE [dbo].[KT_ABA_Online_Stunden] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [KopfNummer] NVARCHAR(10) NULL,
    [LfdNr] INT NULL,
    [Von] DATETIME NULL,
    [Bis] DATETIME NULL,
    [Dauer] FLOAT NULL,
    [Monteur] INT NULL,
    [Kostenstelle] NVARCHAR(MAX) NULL,
    [Pause] FLOAT NULL,
    [Bemerkung] NVARCHAR(MAX) NULL,
    [LfdNr_Termin] NVARCHAR(MAX) NULL,
    [Verrechnet] BIT NOT NULL,
    [Typ] INT NULL,
    CONSTRAINT [PK_KT_ABA_Online_Stunden] PRIMARY KEY ([ID])
);
GO

-- KT_ABA_Kopf_Temp (typed DataSet tblKT_ABA_Kopf_Temp in 054_QuateroRegieauftragDatenzugriff)
IF OBJECT_ID('KT_ABA_Kopf_Temp') IS NULL
CREATE TABLE [dbo].[KT_ABA_Kopf_Temp] (
    [ProgID] NVARCHAR(255) NOT NULL,
    [Vorgang] NVARCHAR(255) NOT NULL,
    [GeräteNummer] INT NOT NULL,
    [Bezeichnung] NVARCHAR(MAX) NULL,
    [Zeit] VARCHAR(MAX) NULL,
    [Arbeit_Straße] NVARCHAR(MAX) NULL,
    [Arbeit_Ort] NVARCHAR(MAX) NULL,
    [Arbeit_Telefon] NVARCHAR(MAX) NULL,
    [Arbeit_Handy] NVARCHAR(MAX) NULL,
    [AusstattungsNummer] INT NULL,
    [AngestelltenNr] INT NULL,
    [Monteur] NVARCHAR(MAX) NULL,
    [Termin] DATETIME NULL,
    [ArbeitsauftragBemerkung] TEXT NULL,
    [Suchname] NVARCHAR(MAX) NULL,
    [ABA_Status] NVARCHAR(MAX) NULL,
    [Arbeit_Name] NVARCHAR(MAX) NULL,
    [ZurVerrechnungFreigegeben] BIT NOT NULL,
    [Abgleichen] BIT NOT NULL,
    [AuftragGUID] NVARCHAR(MAX) NULL,
    CONSTRAINT [PK_KT_ABA_Kopf_Temp] PRIMARY KEY ([ProgID], [Vorgang], [GeräteNummer])
);
GO

-- KT_ABA_Termin (typed DataSet tblKT_ABA_Termin in 054_QuateroRegieauftragDatenzugriff)
IF OBJECT_ID('KT_ABA_Termin') IS NULL
CREATE TABLE [dbo].[KT_ABA_Termin] (
    [Nummer] VARCHAR(10) NOT NULL,
    [LfdNr] VARCHAR(255) NOT NULL,
    [Monteur] VARCHAR(MAX) NULL,
    [Termin] VARCHAR(MAX) NULL,
    [Zeit] VARCHAR(MAX) NULL,
    [ArbeitsauftragBemerkung] NTEXT NULL,
    [Erteilt_Am] DATETIME NULL,
    [Erteilt_Durch] NVARCHAR(MAX) NULL,
    [Erteilt_Wie] NVARCHAR(MAX) NULL,
    [VorherAnrufen] BIT NOT NULL DEFAULT (0),
    [Zeitspanne] NVARCHAR(MAX) NULL,
    [AngestelltenNr] INT NULL,
    [Termin_Dauer] FLOAT NULL,
    [Termin_Art] INT NULL,
    [AuftragGUID] NVARCHAR(MAX) NULL,
    [DurchgeführteArbeiten] TEXT NULL,
    CONSTRAINT [PK_KT_ABA_Termin] PRIMARY KEY ([Nummer], [LfdNr])
);
GO

-- KT_Positionen_DateiLinks (typed DataSet tblKT_Positionen_DateiLinks in 054_QuateroRegieauftragDatenzugriff)
IF OBJECT_ID('KT_Positionen_DateiLinks') IS NULL
CREATE TABLE [dbo].[KT_Positionen_DateiLinks] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [KopfNummer] VARCHAR(10) NOT NULL,
    [Status] SMALLINT NOT NULL,
    [SonstKey] VARCHAR(10) NULL,
    [LfdNummer] INT NOT NULL,
    [BildTyp] INT NULL,
    [DateitypID] SMALLINT NULL,
    [Reihenfolge] SMALLINT NULL,
    [Dateiname] VARCHAR(255) NULL,
    [Drucken] BIT NULL,
    [Zähler] INT NULL,
    CONSTRAINT [PK_KT_Positionen_DateiLinks] PRIMARY KEY ([ID])
);
GO

-- KleinteilElemente (typed DataSet tblKleinteilElemente in 054_QuateroRegieauftragDatenzugriff)
IF OBJECT_ID('KleinteilElemente') IS NULL
CREATE TABLE [dbo].[KleinteilElemente] (
    [KopfNummer] VARCHAR(10) NOT NULL,
    [LaufendeNummer] INT NOT NULL,
    [PositionsNummer] NVARCHAR(MAX) NULL,
    [ISBN] VARCHAR(MAX) NULL,
    [MatchCode] VARCHAR(MAX) NULL,
    [HKZ] VARCHAR(MAX) NULL,
    [Bezeichnung] TEXT NULL,
    [BestellNummer] VARCHAR(MAX) NULL,
    [Text1] VARCHAR(MAX) NULL,
    [Text2] VARCHAR(MAX) NULL,
    [Text3] VARCHAR(MAX) NULL,
    [Langtext] TEXT NULL,
    [Ek] FLOAT NULL,
    [Vk1] FLOAT NULL,
    [Vk2] FLOAT NULL,
    [Multi] FLOAT NULL,
    [Rabatt] FLOAT NULL,
    [Stueck] FLOAT NULL,
    [LohnMinuten] FLOAT NULL,
    [Kennziffer] VARCHAR(MAX) NULL,
    [VonPos] INT NULL,
    [BisPos] INT NULL,
    [Paket] VARCHAR(MAX) NULL,
    [Kopieren] BIT NULL,
    [Gedruckt] BIT NULL,
    [Verarbeitet] BIT NULL,
    [Mwst] VARCHAR(MAX) NULL,
    [MengenEinheit] VARCHAR(MAX) NULL,
    [ArtikelIdent] INT NULL,
    [MultiZuschlag] FLOAT NULL,
    [Zähler] INT NULL,
    [Langtext_Drucken] BIT NULL,
    [Lagernummer] INT NULL,
    [AlternativeArtikelNr] VARCHAR(MAX) NULL,
    [ArtikelNummer] VARCHAR(MAX) NULL,
    [LagerGebucht] BIT NULL,
    [ZuschlGr] VARCHAR(MAX) NULL,
    [ID] INT IDENTITY(1,1) NOT NULL,
    [PaketMenge] FLOAT NULL,
    [ArtikelZuschlagUnterdrücken] BIT NULL,
    [Mareon_LeistungsSchlüssel] VARCHAR(MAX) NULL,
    [Kupferpreis] FLOAT NULL,
    [Provision] BIT NULL,
    [KennungString] NVARCHAR(MAX) NULL,
    [Kennung] SMALLINT NULL,
    [PaketPreis] FLOAT NULL,
    [Para35Anteil] FLOAT NULL,
    [Zeitmarke] ROWVERSION     NULL,
    [Brutto] FLOAT NULL,
    [TerminLfdNr] NVARCHAR(MAX) NULL,
    CONSTRAINT [PK_KleinteilElemente] PRIMARY KEY ([KopfNummer], [LaufendeNummer])
);
GO

-- KleinteilKopf (typed DataSet tblKleinteilKopf in 054_QuateroRegieauftragDatenzugriff)
IF OBJECT_ID('KleinteilKopf') IS NULL
CREATE TABLE [dbo].[KleinteilKopf] (
    [Nummer] VARCHAR(10) NOT NULL,
    [Bezeichnung] VARCHAR(MAX) NULL,
    [RechnungNummer] VARCHAR(MAX) NULL,
    [LieferscheinNummer] VARCHAR(MAX) NULL,
    [AngebotsNummer] VARCHAR(MAX) NULL,
    [Gruppe] TINYINT NULL,
    [KundenNummer] INT NULL,
    [Anrede] VARCHAR(MAX) NULL,
    [Name1] VARCHAR(MAX) NULL,
    [Name2] VARCHAR(MAX) NULL,
    [Name3] VARCHAR(MAX) NULL,
    [Strasse] VARCHAR(MAX) NULL,
    [PLZ] VARCHAR(MAX) NULL,
    [Ort] VARCHAR(MAX) NULL,
    [VorNummer] VARCHAR(MAX) NULL,
    [VorText] TEXT NULL,
    [SchlussNummer] VARCHAR(MAX) NULL,
    [SchlussText] TEXT NULL,
    [ZahlNummer] VARCHAR(MAX) NULL,
    [ZahlBedingung] TEXT NULL,
    [ErfassungsDatum] DATETIME NULL,
    [RechnungsDatum] DATETIME NULL,
    [BuchungsDatum] DATETIME NULL,
    [SachbearbeiterNummer] VARCHAR(MAX) NULL,
    [LS_Gedruckt] BIT NULL,
    [AG_Gedruckt] BIT NULL,
    [RG_Gedruckt] BIT NULL,
    [Gebucht] BIT NULL,
    [Konto] VARCHAR(MAX) NULL,
    [GegenKonto] VARCHAR(MAX) NULL,
    [Rabatt] FLOAT NULL,
    [Skonto] FLOAT NULL,
    [Beschreibung] TEXT NULL,
    [KalkulationsArt] VARCHAR(MAX) NULL,
    [KalkulationNettoPreis] VARCHAR(MAX) NULL,
    [KalkulationsMulti] FLOAT NULL,
    [Art] INT NULL,
    [SkontoZiel] SMALLINT NULL,
    [ZahlungZiel] SMALLINT NULL,
    [VorgangsNummer] VARCHAR(MAX) NULL,
    [Abgeschlossen] BIT NULL,
    [Kopieren] BIT NULL,
    [Bezahlt] BIT NULL,
    [GutschriftsNummer] VARCHAR(MAX) NULL,
    [B_KundenNummer] INT NULL,
    [B_Gruppe] INT NULL,
    [B_Anrede] VARCHAR(MAX) NULL,
    [B_Name1] VARCHAR(MAX) NULL,
    [B_Name2] VARCHAR(MAX) NULL,
    [B_Name3] VARCHAR(MAX) NULL,
    [B_Strasse] VARCHAR(MAX) NULL,
    [B_PLZ] VARCHAR(MAX) NULL,
    [B_Ort] VARCHAR(MAX) NULL,
    [MWST] FLOAT NULL,
    [Sachbearbeiter] VARCHAR(MAX) NULL,
    [ArbeitsAuftragsNummer] VARCHAR(MAX) NULL,
    [ArbeitsauftragBemerkung] TEXT NULL,
    [Monteur] VARCHAR(MAX) NULL,
    [AusstattungsNummer] INT NULL,
    [WartungsAuftragsNummer] VARCHAR(MAX) NULL,
    [Hauswährung] SMALLINT NULL,
    [Druckwährung] SMALLINT NULL,
    [Suchname] VARCHAR(MAX) NULL,
    [PreisGruppe] VARCHAR(MAX) NULL,
    [MwstDruck] SMALLINT NULL,
    [Gewerk] VARCHAR(MAX) NULL,
    [Telefon] VARCHAR(MAX) NULL,
    [B_Telefon] VARCHAR(MAX) NULL,
    [SonderBemerkung] TEXT NULL,
    [VorherAnrufen] BIT NULL,
    [Erteilt_Am] DATETIME NULL,
    [Erteilt_Durch] VARCHAR(MAX) NULL,
    [Erteilt_Wie] VARCHAR(MAX) NULL,
    [ABA_Status] VARCHAR(MAX) NULL,
    [Kostenstelle_1] VARCHAR(MAX) NULL,
    [Kostenstelle_2] VARCHAR(MAX) NULL,
    [Termin] VARCHAR(MAX) NULL,
    [Zeit] VARCHAR(MAX) NULL,
    [Rechnungskopien] SMALLINT NULL,
    [BankEinzug] BIT NULL,
    [Bankname] VARCHAR(MAX) NULL,
    [BLZ] VARCHAR(MAX) NULL,
    [BankKonto] VARCHAR(MAX) NULL,
    [KontoInhaber] VARCHAR(MAX) NULL,
    [ID] INT IDENTITY(1,1) NOT NULL,
    [FälligkeitsID] INT NULL,
    [InterneInfo] VARCHAR(MAX) NULL,
    [LagerBuchen] BIT NULL,
    [B_Suchname] VARCHAR(MAX) NULL,
    [WieBezahlt] SMALLINT NULL,
    [ArbeitAnfang] DATETIME NULL,
    [ArbeitEnde] DATETIME NULL,
    [Mareon_Auftrag] BIT NULL,
    [Mareon_AuftragsTyp] VARCHAR(MAX) NULL,
    [Mareon_RechnungsTyp] VARCHAR(MAX) NULL,
    [Mareon_EPSchlüssel] VARCHAR(MAX) NULL,
    [Mareon_JobNummer] NVARCHAR(MAX) NULL,
    [Mareon_InvoiceMareon] NVARCHAR(MAX) NULL,
    [Mareon_InvoiceERP] NVARCHAR(MAX) NULL,
    [Mareon_InvoiceAmount] FLOAT NULL,
    [Mareon_RechnungGesendet] BIT NULL,
    [Mareon_RechnungStatus] NVARCHAR(MAX) NULL,
    [Mareon_Schätzkosten] FLOAT NULL,
    [ZuHändenDrucken] BIT NULL,
    [Kupferpreis] FLOAT NULL,
    [ProvisionsEmpfänger] INT NULL,
    [ProvisionsSatz] FLOAT NULL,
    [LfdNr_Termin] NVARCHAR(MAX) NULL,
    [P_Suchname] NVARCHAR(MAX) NULL,
    [P_KundenNummer] INT NULL,
    [P_Gruppe] INT NULL,
    [P_Anrede] VARCHAR(MAX) NULL,
    [P_Name1] NVARCHAR(MAX) NULL,
    [P_Name2] NVARCHAR(MAX) NULL,
    [P_Name3] NVARCHAR(MAX) NULL,
    [P_Strasse] NVARCHAR(MAX) NULL,
    [P_PLZ] NVARCHAR(MAX) NULL,
    [P_Ort] NVARCHAR(MAX) NULL,
    [P_Telefon] NVARCHAR(MAX) NULL,
    [WB_KundenNummer] INT NULL,
    [WB_Gruppe] INT NULL,
    [RG_GedrucktAm] DATETIME NULL,
    [AG_GedrucktAm] DATETIME NULL,
    [LS_GedrucktAm] DATETIME NULL,
    [ProjektNummer] NVARCHAR(10) NULL,
    [Kommission] NVARCHAR(MAX) NULL,
    [PDA_Status] SMALLINT NULL,
    [Datum_Abgleich] DATETIME NULL,
    [BilderDrucken] BIT NULL,
    [Handy] VARCHAR(MAX) NULL,
    [B_Handy] VARCHAR(MAX) NULL,
    [Leerzeilen] SMALLINT NULL,
    [AB_Gedruckt] BIT NULL,
    [Land] NVARCHAR(MAX) NULL,
    [B_Land] NVARCHAR(MAX) NULL,
    [P_Land] NVARCHAR(MAX) NULL,
    [AuftragsNummer] NVARCHAR(MAX) NULL,
    [Para35aTextDrucken] BIT NULL,
    [BearbeitungSperren] BIT NULL,
    [AuftragErhaltenAm] DATETIME NULL,
    [AuftragGedrucktAm] DATETIME NULL,
    [AuftragGedruckt] BIT NULL,
    [VertretenDurch] VARCHAR(MAX) NULL,
    [GesamtBetrag] FLOAT NULL,
    [GutschriftGedrucktAm] DATETIME NULL,
    [GutschriftGedruckt] BIT NULL,
    [VomMonteurFreigegeben] BIT NULL,
    [ZurVerrechnungFreigegeben] BIT NULL,
    [ArbeitsAuftragGedrucktAm] DATETIME NULL,
    [ArbeitsAuftragGedruckt] BIT NULL,
    [Lieferdatum] DATETIME NULL,
    [LeistungsDatum] DATETIME NULL,
    [AktuelleTerminNr] NVARCHAR(MAX) NULL,
    [Vor_BestellNrUnter] BIT NULL,
    [Vor_LangtextDrucken] BIT NULL,
    [Vor_ÜberträgeDrucken] BIT NULL,
    [Vor_MengenEinheitDrucken] BIT NULL,
    [Vor_MengenEinheitExtraZeile] BIT NULL,
    [Vor_RabattTextDrucken] BIT NULL,
    [Vor_VorgangsNrUnter] BIT NULL,
    [Vor_VorDruckPositionieren] BIT NULL,
    [Vor_LSMitPreise] BIT NULL,
    [Vor_AbAdresseImmerDrucken] BIT NULL,
    [Vor_ExterneBemerkungDrucken] BIT NULL,
    [Vor_TeilRechnungMitMwst] BIT NULL,
    [Vor_Druckvorlage] INT NULL,
    [Zeitmarke] ROWVERSION     NULL,
    [Zeitspanne] NVARCHAR(MAX) NULL,
    [MobilErfasst] BIT NULL,
    [ZuschlagMulti] FLOAT NULL,
    [ListeMulti] FLOAT NULL,
    [Vor_LeerzeilenImPaket] BIT NULL,
    [Termin_Dauer] FLOAT NULL,
    [Termin_Art] INT NULL,
    [ArbeitenAbgeschlossen] BIT NULL,
    [ArbeitenNochOffen] BIT NULL,
    [Mareon_RealJobNummer] NVARCHAR(MAX) NULL,
    [Mareon_Barcode] NVARCHAR(MAX) NULL,
    [StundenberichtPDF] NVARCHAR(MAX) NULL,
    [Mareon_estg35a] INT NULL,
    [Mareon_Mieterschaden] BIT NULL,
    [Mareon_Versicherungsfall] BIT NULL,
    [Vor_PosWahlfrei] BIT NULL,
    [Mareon_RealSubUNR] NVARCHAR(MAX) NULL,
    [Mareon_SubUNR] NVARCHAR(MAX) NULL,
    [DurchgeführteArbeiten] TEXT NULL,
    [HistorieText] TEXT NULL,
    [MesswerteText] TEXT NULL,
    [AusstattungText] TEXT NULL,
    [Name4] TEXT NULL,
    [B_Name4] TEXT NULL,
    [SammelRgNr] VARCHAR(MAX) NULL,
    [IDBankverbindung] INT NULL,
    [Mareon_PN] NVARCHAR(MAX) NULL,
    [Mareon_UNR] NVARCHAR(MAX) NULL,
    [Erinnern] BIT NULL,
    [ErinnerungAm] DATETIME NULL,
    [SkontoZielZuMonatsEnde] BIT NULL,
    [ZahlzielZuMonatsEnde] BIT NULL,
    [Mareon_IsPDFVorhanden] BIT NULL,
    [OZMASKE] NVARCHAR(MAX) NULL,
    [StartOZ] NVARCHAR(MAX) NULL,
    [OZSchrittweite] SMALLINT NULL,
    [AW_Taktung] SMALLINT NULL,
    CONSTRAINT [PK_KleinteilKopf] PRIMARY KEY ([Nummer])
);
GO

-- Kleinteil_Adr (typed DataSet tblKleinteil_Adr in 054_QuateroRegieauftragDatenzugriff)
IF OBJECT_ID('Kleinteil_Adr') IS NULL
CREATE TABLE [dbo].[Kleinteil_Adr] (
    [KopfNummer] VARCHAR(10) NOT NULL,
    [AuftragStatus] INT NOT NULL,
    [Gruppe] TINYINT NOT NULL,
    [AdrGruppe] TINYINT NOT NULL,
    [AdrNummer] INT NOT NULL,
    [gesperrt] BIT NOT NULL,
    [SuchName] NVARCHAR(MAX) NULL,
    [Anrede] NVARCHAR(MAX) NULL,
    [Name1] NVARCHAR(MAX) NULL,
    [Name2] NVARCHAR(MAX) NULL,
    [Name3] TEXT NULL,
    [Name4] NVARCHAR(MAX) NULL,
    [zuHänden] NVARCHAR(MAX) NULL,
    [AnsprPartner] NVARCHAR(MAX) NULL,
    [eMail] NVARCHAR(MAX) NULL,
    [Telefon] NVARCHAR(MAX) NULL,
    [Handy] NVARCHAR(MAX) NULL,
    [Fax] NVARCHAR(MAX) NULL,
    [Straße] NVARCHAR(MAX) NULL,
    [Land] NVARCHAR(MAX) NULL,
    [LandBez] NVARCHAR(MAX) NULL,
    [PLZ] NVARCHAR(MAX) NULL,
    [Ort] NVARCHAR(MAX) NULL,
    [Bemerkung] TEXT NULL,
    [ILN] NVARCHAR(MAX) NULL,
    [UStIdent] NVARCHAR(MAX) NULL,
    [Bankname] NVARCHAR(MAX) NULL,
    [IBAN] NVARCHAR(MAX) NULL,
    [BIC] NVARCHAR(MAX) NULL,
    [Bankeinzug] BIT NOT NULL,
    [MandatsDatum] DATETIME NULL,
    [MandatsNummer] NVARCHAR(MAX) NULL,
    [Kontoinhaber] NVARCHAR(MAX) NULL,
    [Steuernummer] NVARCHAR(MAX) NULL,
    CONSTRAINT [PK_Kleinteil_Adr] PRIMARY KEY ([KopfNummer], [AuftragStatus], [Gruppe])
);
GO

-- Kleinteil_Bemerkung (typed DataSet tblKleinteil_Bemerkung in 054_QuateroRegieauftragDatenzugriff)
IF OBJECT_ID('Kleinteil_Bemerkung') IS NULL
CREATE TABLE [dbo].[Kleinteil_Bemerkung] (
    [AuftragNr] VARCHAR(10) NOT NULL,
    [AuftragStatus] INT NOT NULL,
    [SonstKey] VARCHAR(10) NOT NULL,
    [LfdNr] SMALLINT NOT NULL,
    [Datum] DATETIME NULL,
    [Bearbeiter] VARCHAR(30) NULL,
    [Wiedervorlage] BIT NOT NULL,
    [WiedervorlageDatum] DATETIME NULL,
    [Erfasser] VARCHAR(MAX) NULL,
    [Notiz] TEXT NULL,
    CONSTRAINT [PK_Kleinteil_Bemerkung] PRIMARY KEY ([AuftragNr], [AuftragStatus], [SonstKey], [LfdNr])
);
GO

-- Kleinteil_Heatinglabel (typed DataSet tblKleinteil_Heatinglabel in 054_QuateroRegieauftragDatenzugriff)
IF OBJECT_ID('Kleinteil_Heatinglabel') IS NULL
CREATE TABLE [dbo].[Kleinteil_Heatinglabel] (
    [Nummer] VARCHAR(10) NOT NULL,
    [Anlagenfunktion] TINYINT NOT NULL,
    [Anlagentyp] TINYINT NOT NULL,
    [Lastprofil] TINYINT NOT NULL,
    [Einbausituation] TINYINT NOT NULL,
    [Solarverwendung] TINYINT NOT NULL,
    [LieferantVerbundanlage] VARCHAR(35) NULL,
    CONSTRAINT [PK_Kleinteil_Heatinglabel] PRIMARY KEY ([Nummer])
);
GO

-- Kleinteil_Positionen_CU (typed DataSet tblKleinteil_Positionen_CU in 054_QuateroRegieauftragDatenzugriff)
IF OBJECT_ID('Kleinteil_Positionen_CU') IS NULL
CREATE TABLE [dbo].[Kleinteil_Positionen_CU] (
    [KopfNummer] VARCHAR(10) NOT NULL,
    [AuftragStatus] INT NOT NULL,
    [LaufendeNummer] INT NOT NULL,
    [MaterialArt] INT NOT NULL,
    [Gewicht] FLOAT NOT NULL,
    [Preisbasis] FLOAT NOT NULL,
    CONSTRAINT [PK_Kleinteil_Positionen_CU] PRIMARY KEY ([KopfNummer], [AuftragStatus], [LaufendeNummer])
);
GO

-- Kleinteil_Projekt_Verrechnung (typed DataSet tblKleinteil_Projekt_Verrechnung in 054_QuateroRegieauftragDatenzugriff)
IF OBJECT_ID('Kleinteil_Projekt_Verrechnung') IS NULL
CREATE TABLE [dbo].[Kleinteil_Projekt_Verrechnung] (
    [Herkunft] TINYINT NOT NULL,
    [KopfNummer] VARCHAR(10) NOT NULL,
    [AuftragNr] VARCHAR(10) NOT NULL,
    [AuftragStatus] INT NOT NULL,
    [SonstKey] VARCHAR(10) NOT NULL,
    [LfdZaehler] INT NOT NULL,
    [RegieZaehler] INT NULL,
    CONSTRAINT [PK_Kleinteil_Projekt_Verrechnung] PRIMARY KEY ([Herkunft], [KopfNummer], [AuftragNr], [AuftragStatus], [SonstKey], [LfdZaehler])
);
GO

-- Kleinteil_Rundungstabelle (typed DataSet tblKleinteil_Rundungstabelle in 054_QuateroRegieauftragDatenzugriff)
IF OBJECT_ID('Kleinteil_Rundungstabelle') IS NULL
CREATE TABLE [dbo].[Kleinteil_Rundungstabelle] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [AuftragNr] VARCHAR(10) NOT NULL,
    [VonWert] FLOAT NOT NULL,
    [AufWert] FLOAT NOT NULL,
    [RundungAuf] INT NOT NULL,
    CONSTRAINT [PK_Kleinteil_Rundungstabelle] PRIMARY KEY ([ID])
);
GO

-- TmpRegieDrucktabelle (typed DataSet tblTmpRegieDrucktabelle in 054_QuateroRegieauftragDatenzugriff)
IF OBJECT_ID('TmpRegieDrucktabelle') IS NULL
CREATE TABLE [dbo].[TmpRegieDrucktabelle] (
    [ProgID] VARCHAR(20) NOT NULL,
    [VorgangNr] VARCHAR(15) NOT NULL,
    [SortID] INT NOT NULL,
    [LfdNr] INT NULL,
    [Zeilentyp] VARCHAR(MAX) NULL,
    [Bezeichnung] TEXT NULL,
    [Menge] FLOAT NULL,
    [EP] FLOAT NULL,
    [GP] FLOAT NULL,
    [DruckMenge] VARCHAR(MAX) NULL,
    [DruckEP] VARCHAR(MAX) NULL,
    [DruckGP] VARCHAR(MAX) NULL,
    [Einheit] VARCHAR(MAX) NULL,
    [Position] VARCHAR(MAX) NULL,
    [TextAusDatei] TEXT NULL,
    [BildAusDatei] TEXT NULL,
    [MWSTSatz] SMALLINT NULL,
    [IsPaketPos] BIT NULL,
    [IsUnterPos] BIT NULL,
    [ControlString] VARCHAR(MAX) NULL,
    [LohnEP] FLOAT NULL,
    [MaterialEP] FLOAT NULL,
    [LohnGP] FLOAT NULL,
    [MaterialGP] FLOAT NULL,
    [LohnGPRaw] FLOAT NULL,
    [MaterialGPRaw] FLOAT NULL,
    [InfoPreis] VARCHAR(MAX) NULL,
    [LohnMinEinzel] FLOAT NULL,
    [LohnMinGesamt] FLOAT NULL,
    [Bez1] TEXT NULL,
    [Bez2] TEXT NULL,
    [Bez3] TEXT NULL,
    [Bez4] TEXT NULL,
    [Bez5] TEXT NULL,
    [Bez6] TEXT NULL,
    [Bez7] TEXT NULL,
    [Bez8] TEXT NULL,
    [Bez9] TEXT NULL,
    [Bez10] TEXT NULL,
    [NichtDrucken] BIT NULL,
    [DruckLohnEP] FLOAT NULL,
    [DruckMaterialEP] FLOAT NULL,
    [ArtikelNummer] VARCHAR(MAX) NULL,
    [BestellNummer] VARCHAR(MAX) NULL,
    [IsBeschreibungsPos] BIT NULL,
    [Par35AnteilEP] FLOAT NULL,
    [Par35AnteilGP] FLOAT NULL,
    [Par35AnteilGPRaw] FLOAT NULL,
    [Listenpreis] FLOAT NULL,
    [Zeitstempel] ROWVERSION NULL,
    CONSTRAINT [PK_TmpRegieDrucktabelle] PRIMARY KEY ([ProgID], [VorgangNr], [SortID])
);
GO

-- Typed DataSets of 057 that 083 (the WPF base) reads and writes: cost types, units, text modules,
-- the input schemas of the WPF screens (header, controls in tab order, hint texts, default values)
-- and the print templates (FormStatus = form, FormNummer > 0 = template).
IF OBJECT_ID('Kostenarten') IS NULL
CREATE TABLE Kostenarten (
    [KostArtID] int NOT NULL PRIMARY KEY,
    [Bezeichnung] nvarchar(100) NULL)
GO
IF OBJECT_ID('MengenEinheiten') IS NULL
CREATE TABLE MengenEinheiten (
    [Nummer] int NOT NULL PRIMARY KEY,
    [Bezeichnung] nvarchar(50) NULL)
GO
IF OBJECT_ID('TextBausteine') IS NULL
CREATE TABLE TextBausteine (
    [Nummer] int NOT NULL PRIMARY KEY,
    [Bezeichnung] nvarchar(255) NULL, [Text] ntext NULL, [Kuerzel] nvarchar(50) NULL)
GO
IF OBJECT_ID('Auftrag_EingabeSchema_Kopf') IS NULL
CREATE TABLE Auftrag_EingabeSchema_Kopf (
    [Modul] int NOT NULL, [Ansicht] int NOT NULL,
    [SchemaID] int NOT NULL PRIMARY KEY,
    [Bezeichnung] varchar(255) NULL, [AlsDefaultSchema] bit NOT NULL DEFAULT (0))
GO
IF OBJECT_ID('Auftrag_EingabeSchema') IS NULL
CREATE TABLE Auftrag_EingabeSchema (
    [SchemaID] int NOT NULL, [ControlID] int NOT NULL, [TabIndex] int NULL,
    PRIMARY KEY ([SchemaID], [ControlID]))
GO
IF OBJECT_ID('Auftrag_EingabeSchema_Hinweise') IS NULL
CREATE TABLE Auftrag_EingabeSchema_Hinweise (
    [SchemaID] int NOT NULL, [ControlID] int NOT NULL, [Hinweis] ntext NULL,
    PRIMARY KEY ([SchemaID], [ControlID]))
GO
IF OBJECT_ID('Auftrag_EingabeSchema_Standardwerte') IS NULL
CREATE TABLE Auftrag_EingabeSchema_Standardwerte (
    [SchemaID] int NOT NULL, [ControlID] int NOT NULL, [Standardwert] ntext NULL,
    PRIMARY KEY ([SchemaID], [ControlID]))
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

-- Order tables of 022 (Quatero.Projektauftrag.Datenzugriff) that its TableAdapters written from
-- the callers read and write: notes, extra position values, supplement links, print texts and
-- the order's surcharge groups.
IF OBJECT_ID('Auftrag_Bemerkung') IS NULL
CREATE TABLE [dbo].[Auftrag_Bemerkung] (
    [AuftragNr] VARCHAR(10) NOT NULL,
    [AuftragStatus] INT NOT NULL,
    [SonstKey] VARCHAR(10) NOT NULL,
    [LfdNr] SMALLINT NOT NULL,
    [Datum] DATETIME NULL,
    [Bearbeiter] VARCHAR(30) NULL,
    [Wiedervorlage] BIT NOT NULL,
    [WiedervorlageDatum] DATETIME NULL,
    [Erfasser] VARCHAR(MAX) NULL,
    [Notiz] TEXT NULL,
    CONSTRAINT [PK_Auftrag_Bemerkung] PRIMARY KEY ([AuftragNr], [AuftragStatus], [SonstKey], [LfdNr])
);
GO
IF OBJECT_ID('Auftrag_Positionen_SonstDaten') IS NULL
CREATE TABLE [dbo].[Auftrag_Positionen_SonstDaten] (
    [AuftragNr] VARCHAR(10) NOT NULL,
    [AuftragStatus] INT NOT NULL,
    [SonstKey] VARCHAR(10) NOT NULL,
    [LfdZaehler] INT NOT NULL,
    [LfdNr] SMALLINT NOT NULL,
    [WertID] INT NOT NULL,
    [Wert] NVARCHAR(255) NULL,
    CONSTRAINT [PK_Auftrag_Positionen_SonstDaten] PRIMARY KEY ([AuftragNr], [AuftragStatus], [SonstKey], [LfdZaehler], [WertID], [LfdNr])
);
GO
IF OBJECT_ID('Auftrag_Positionen_Angebot_NT') IS NULL
CREATE TABLE [dbo].[Auftrag_Positionen_Angebot_NT] (
    [AuftragNr] VARCHAR(10) NOT NULL,
    [LfdZaehler] INT NOT NULL,
    [NachtragZuLfdZaehler] INT NOT NULL,
    CONSTRAINT [PK_Auftrag_Positionen_Angebot_NT] PRIMARY KEY ([AuftragNr], [LfdZaehler], [NachtragZuLfdZaehler])
);
GO
IF OBJECT_ID('Auftrag_Texte') IS NULL
CREATE TABLE [dbo].[Auftrag_Texte] (
    [AuftragNr] VARCHAR(10) NOT NULL,
    [Status] INT NOT NULL,
    [LfdNr] VARCHAR(10) NOT NULL,
    [VText] TEXT NULL,
    [SText] TEXT NULL,
    [ZText] TEXT NULL,
    CONSTRAINT [PK_Auftrag_Texte] PRIMARY KEY ([AuftragNr], [Status], [LfdNr])
);
GO
IF OBJECT_ID('Auftrag_ZuschlagGruppen') IS NULL
CREATE TABLE [dbo].[Auftrag_ZuschlagGruppen] (
    [AuftragNr] VARCHAR(10) NOT NULL,
    [Nummer] VARCHAR(255) NOT NULL,
    [Bezeichnung] VARCHAR(MAX) NULL,
    [Zuschlag] FLOAT NULL,
    [DM/Min] FLOAT NULL,
    CONSTRAINT [PK_Auftrag_ZuschlagGruppen] PRIMARY KEY ([AuftragNr], [Nummer])
);
GO

-- Web services (076_QuateroService): notices of the web-service manager and which were read
-- (WebserviceManagerProvider, WebserviceMeldung), the modules the registration service granted
-- (RegServiceProvider, RegistrierungOnline), and the delivery time slots of online orders
-- (ServiceProvider, KT_ABA_ZEITRAUM).
CREATE TABLE System_WebserviceMeldungen (
    [ID] INT NOT NULL PRIMARY KEY,
    [AnlageDatum] DATETIME NULL,
    [MeldeNummer] INT NULL,
    [Meldung] NVARCHAR(MAX) NULL,
    [MeldungHtml] NVARCHAR(MAX) NULL,
    [ServerNrVon] INT NULL,
    [ServerNrNach] INT NULL,
    [ServerDienst] NVARCHAR(100) NULL,
    [Aktiv] BIT NULL
);
GO
CREATE TABLE System_WebserviceMeldungenGelesen (
    [ID] INT NOT NULL PRIMARY KEY,
    [Gelesen] BIT NULL
);
GO
CREATE TABLE System_Module (
    [ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ModulInformation] NVARCHAR(MAX) NULL
);
GO
CREATE TABLE KT_ABA_ZEITRAUM (
    [ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Von] DATETIME NULL,
    [Bis] DATETIME NULL,
    [Beschreibung] NVARCHAR(50) NULL
);
GO

-- Artikel_HeatingLabel (typed DataSet tblArtikel_HeatingLabel in 051_QuateroProjektRegieauftragBasis): the
-- heating-label product data of an article.
CREATE TABLE [dbo].[Artikel_HeatingLabel] (
    [Nummer] INT NOT NULL PRIMARY KEY,
    [HKZ] NVARCHAR(10) NULL, [BestellNr] NVARCHAR(50) NULL, [LieferantID] NVARCHAR(50) NULL,
    [ProduktNummer] NVARCHAR(50) NULL, [ProdutkTyp] TINYINT NULL)
GO
-- Heating-label code lists read by 057's HeatingLabelCodeliste (ID, Code as in the XML, text).
CREATE TABLE [dbo].[HeatingLabel_Anlagenfunktionen] ([ID] INT NOT NULL PRIMARY KEY, [Code] NVARCHAR(50) NOT NULL, [Beschreibung] NVARCHAR(255) NULL)
GO
CREATE TABLE [dbo].[HeatingLabel_Anlagetypen] ([ID] INT NOT NULL PRIMARY KEY, [Code] NVARCHAR(50) NOT NULL, [Beschreibung] NVARCHAR(255) NULL)
GO
CREATE TABLE [dbo].[HeatingLabel_Lastprofile] ([ID] INT NOT NULL PRIMARY KEY, [Code] NVARCHAR(50) NOT NULL, [Beschreibung] NVARCHAR(255) NULL)
GO
CREATE TABLE [dbo].[HeatingLabel_Einbausituationen] ([ID] INT NOT NULL PRIMARY KEY, [Code] NVARCHAR(50) NOT NULL, [Beschreibung] NVARCHAR(255) NULL)
GO

-- Kleinteil_SonstDaten (typed DataSet tblKleinteil_SonstDaten in 054_QuateroRegieauftragDatenzugriff): an
-- order's further values, one row per order, status, key and value kind (WertID).
IF OBJECT_ID('Kleinteil_SonstDaten') IS NULL
CREATE TABLE [dbo].[Kleinteil_SonstDaten] (
    [AuftragNr] NVARCHAR(20) NOT NULL,
    [Status] INT NOT NULL,
    [SonstKey] NVARCHAR(50) NOT NULL,
    [WertID] INT NOT NULL,
    [Wert] NVARCHAR(MAX) NULL,
    CONSTRAINT [PK_Kleinteil_SonstDaten] PRIMARY KEY ([AuftragNr], [Status], [SonstKey], [WertID])
);
GO

-- Small-order tables written from 054_QuateroRegieauftragDatenzugriff's callers (typed DataSets
-- tblKleinteil_Positionen_HL, tblKleinteilElemente_SonstDaten, tblKleinteil_MWSTSaetze,
-- tblKT_ABA_Attachments, tblKT_ErteiltNamen): an order line's heating-label data, a line's further
-- values, an order's VAT rates, appointment attachments to send, and the names an order is placed by.
IF OBJECT_ID('Kleinteil_Positionen_HL') IS NULL
CREATE TABLE [dbo].[Kleinteil_Positionen_HL] (
    [KopfNummer] NVARCHAR(20) NOT NULL, [LaufendeNummer] INT NOT NULL, [HeizungslabelRelevant] BIT NULL,
    [Produkttyp] TINYINT NULL, [LieferantenID] NVARCHAR(50) NULL, [Produktnummer] NVARCHAR(50) NULL, [GTIN] NVARCHAR(50) NULL,
    CONSTRAINT [PK_Kleinteil_Positionen_HL] PRIMARY KEY ([KopfNummer], [LaufendeNummer]));
GO
IF OBJECT_ID('KleinteilElemente_SonstDaten') IS NULL
CREATE TABLE [dbo].[KleinteilElemente_SonstDaten] (
    [KopfNummer] NVARCHAR(20) NOT NULL, [LfdZaehler] INT NOT NULL, [LfdNr] SMALLINT NOT NULL, [WertID] INT NOT NULL,
    [Wert] NVARCHAR(MAX) NULL, CONSTRAINT [PK_KleinteilElemente_SonstDaten] PRIMARY KEY ([KopfNummer], [LfdZaehler], [LfdNr]));
GO
IF OBJECT_ID('Kleinteil_MWSTSaetze') IS NULL
CREATE TABLE [dbo].[Kleinteil_MWSTSaetze] (
    [KopfNummer] NVARCHAR(20) NOT NULL, [MWSTID] INT NOT NULL, [Satz] FLOAT NULL, [GegenKonto] NVARCHAR(20) NULL,
    CONSTRAINT [PK_Kleinteil_MWSTSaetze] PRIMARY KEY ([KopfNummer], [MWSTID]));
GO
IF OBJECT_ID('KT_ABA_Attachments') IS NULL
CREATE TABLE [dbo].[KT_ABA_Attachments] (
    [ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [ProgID] NVARCHAR(50) NULL, [Nummer] NVARCHAR(255) NULL,
    [AuftragGUID] NVARCHAR(50) NULL, [Gesendet] BIT NULL);
GO
IF OBJECT_ID('KT_ErteiltNamen') IS NULL
CREATE TABLE [dbo].[KT_ErteiltNamen] (
    [ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [Name] NVARCHAR(100) NULL);
GO
-- KleinteilElemente_Lagerbuchung (054_QuateroRegieauftragDatenzugriff): the stock bookings (PK of
-- Lagerbewegungsdaten) made for the lines (LfdZaehler) of a small order; removed with the order.
IF OBJECT_ID(N'dbo.KleinteilElemente_Lagerbuchung') IS NULL
CREATE TABLE [dbo].[KleinteilElemente_Lagerbuchung] (
    [AuftragNr] nvarchar(50) NOT NULL, [LfdZaehler] int NOT NULL, [PK] int NOT NULL);
GO
-- KT_ABA_Notebook (023 KT_ABA_Notebook, removed with the order by 054): the equipment and
-- measurement data of a small order handed to the notebook, as XML.
IF OBJECT_ID(N'dbo.KT_ABA_Notebook') IS NULL
CREATE TABLE [dbo].[KT_ABA_Notebook] (
    [AuftragGUID] nvarchar(50) NOT NULL PRIMARY KEY, [KopfNummer] nvarchar(50) NULL,
    [AusstattungXML] nvarchar(max) NULL, [MesswerteXML] nvarchar(max) NULL);
GO

-- Links of the measuring app's positions to the project order's positions (022,
-- tblAuftrag_Pos_AufmassApp_Link): the app counter of sender SenderID became position LfdZaehler.
IF OBJECT_ID(N'dbo.Auftrag_Pos_AufmassApp_Link') IS NULL
CREATE TABLE dbo.Auftrag_Pos_AufmassApp_Link (
    [SenderID] int NOT NULL,
    [AuftragNr] nvarchar(10) NOT NULL,
    [AppLfdZaehler] int NOT NULL,
    [LfdZaehler] int NOT NULL,
    PRIMARY KEY ([SenderID], [AuftragNr], [AppLfdZaehler]))
GO

-- Print engine (092_quateroDruckengine): printer trays per template and computer, export format
-- files of a template, the stored fields and variables of a form type with their help texts, and
-- the user variables of a template (FormStatus is the form number, FormNummer/VorlageNr the
-- template number).
IF OBJECT_ID(N'dbo.Auftrag_Formular_Druckerschacht_Neu') IS NULL
CREATE TABLE [dbo].[Auftrag_Formular_Druckerschacht_Neu] (
    [RechnerName] NVARCHAR(255) NOT NULL, [FormNummer] INT NOT NULL, [FormStatus] INT NOT NULL,
    [VonExemplar] SMALLINT NOT NULL, [BisExemplar] SMALLINT NOT NULL, [VonSeite] INT NOT NULL, [BisSeite] INT NOT NULL,
    [Drucker] NVARCHAR(255) NULL, [SchachtText] NVARCHAR(255) NULL, [SchachtNr] INT NULL,
    [LetzteSeiteZuerst] BIT NULL DEFAULT (0), [BemerkungAufKopie] BIT NULL DEFAULT (0),
    PRIMARY KEY ([RechnerName], [FormNummer], [FormStatus], [VonExemplar], [VonSeite]))
GO
IF OBJECT_ID(N'dbo.Auftrag_Formular_Export') IS NULL
CREATE TABLE [dbo].[Auftrag_Formular_Export] (
    [FormStatus] INT NOT NULL, [FormNummer] INT NOT NULL, [ExportTyp] INT NOT NULL, [Formatdatei] NVARCHAR(MAX) NULL,
    PRIMARY KEY ([FormStatus], [FormNummer], [ExportTyp]))
GO
IF OBJECT_ID(N'dbo.Druck_Formulartypen_Felder') IS NULL
CREATE TABLE [dbo].[Druck_Formulartypen_Felder] (
    [FormTypID] INT NOT NULL, [Datenbereich] TINYINT NOT NULL, [FeldName] NVARCHAR(255) NOT NULL,
    [DatenTyp] INT NULL, [DesignWert] NVARCHAR(MAX) NULL, [FürDateinameErzeugung] BIT NOT NULL DEFAULT (0),
    PRIMARY KEY ([FormTypID], [Datenbereich], [FeldName]))
GO
IF OBJECT_ID(N'dbo.Druck_Formulartypen_VarFields_Hilfe') IS NULL
CREATE TABLE [dbo].[Druck_Formulartypen_VarFields_Hilfe] (
    [FormTypID] INT NOT NULL, [FeldName] NVARCHAR(255) NOT NULL, [Beschreibung] NVARCHAR(MAX) NULL,
    PRIMARY KEY ([FormTypID], [FeldName]))
GO
IF OBJECT_ID(N'dbo.Druck_Formulartypen_VarUserDef') IS NULL
CREATE TABLE [dbo].[Druck_Formulartypen_VarUserDef] (
    [FormStatus] INT NOT NULL, [VorlageNr] INT NOT NULL, [VariablenName] VARCHAR(100) NOT NULL,
    [Datentyp] INT NULL, [Wert] NVARCHAR(MAX) NULL)
GO

-- Print engine (092): the standard print texts (sets and their fields), the print table of a small
-- order and its totals as the front end prepares them per program instance (ProgID) before it
-- calls the engine, and the country names of the address block.
IF OBJECT_ID(N'dbo.Auftrag_StandardTexte') IS NULL
CREATE TABLE [dbo].[Auftrag_StandardTexte] ([ID] NVARCHAR(10) NOT NULL PRIMARY KEY, [Bezeichnung] NVARCHAR(255) NULL)
GO
IF OBJECT_ID(N'dbo.Auftrag_StandardTexte_Details') IS NULL
CREATE TABLE [dbo].[Auftrag_StandardTexte_Details] ([Feldname] NVARCHAR(100) NOT NULL PRIMARY KEY, [Wert] NVARCHAR(MAX) NULL)
GO
IF OBJECT_ID(N'dbo.tmpRegieDrucktabelle') IS NULL
CREATE TABLE [dbo].[tmpRegieDrucktabelle] (
    [ProgID] NVARCHAR(20) NOT NULL, [VorgangNr] NVARCHAR(10) NOT NULL, [LfdNr] INT NOT NULL, [SortID] INT NULL,
    [ControlString] NVARCHAR(50) NULL, [Zeilentyp] NVARCHAR(50) NULL, [Position] NVARCHAR(20) NULL,
    [ArtikelNummer] NVARCHAR(50) NULL, [BestellNummer] NVARCHAR(50) NULL, [Bezeichnung] NVARCHAR(MAX) NULL,
    [Bez1] NVARCHAR(MAX) NULL, [Bez2] NVARCHAR(MAX) NULL, [Bez3] NVARCHAR(MAX) NULL, [Bez4] NVARCHAR(MAX) NULL,
    [Bez5] NVARCHAR(MAX) NULL, [Bez6] NVARCHAR(MAX) NULL, [Bez7] NVARCHAR(MAX) NULL, [Bez8] NVARCHAR(MAX) NULL, [Bez9] NVARCHAR(MAX) NULL,
    [Menge] FLOAT NULL, [DruckMenge] NVARCHAR(50) NULL, [Einheit] NVARCHAR(20) NULL, [EP] FLOAT NULL, [GP] FLOAT NULL,
    [DruckEP] NVARCHAR(50) NULL, [DruckGP] NVARCHAR(50) NULL, [InfoPreis] FLOAT NULL, [Listenpreis] FLOAT NULL,
    [LohnGP] FLOAT NULL, [MaterialGP] FLOAT NULL, [LohnMinEinzel] FLOAT NULL, [LohnMinGesamt] FLOAT NULL,
    [IsUnterPos] BIT NULL DEFAULT (0), [IsPaketPos] BIT NULL DEFAULT (0), [PosBemerkung] NVARCHAR(MAX) NULL,
    [TextAusDatei] NVARCHAR(255) NULL, [BildAusdatei] NVARCHAR(255) NULL,
    PRIMARY KEY ([ProgID], [VorgangNr], [LfdNr]))
GO
IF OBJECT_ID(N'dbo.TMPRegieDrucktabelle_Teilwerte') IS NULL
CREATE TABLE [dbo].[TMPRegieDrucktabelle_Teilwerte] (
    [ProgID] NVARCHAR(20) NOT NULL, [VorgangNr] NVARCHAR(10) NOT NULL, [Art] NVARCHAR(50) NOT NULL,
    [DruckWert] NVARCHAR(100) NULL, [Wert] FLOAT NULL)
GO
IF OBJECT_ID(N'dbo.Länderbezeichnungen') IS NULL
CREATE TABLE [dbo].[Länderbezeichnungen] ([LKZ] NVARCHAR(5) NOT NULL PRIMARY KEY, [Bezeichnung] NVARCHAR(100) NULL)
GO
-- The phone lines of the addresses as the print engine's address block reads them.
CREATE VIEW AdressenTelefonview AS
SELECT AdrGruppe, AdrNummer, ZeilenNr, Bezeichnung, Telefon, Typ FROM Telefon
GO
-- Stock (064_QuateroLager): one head row per article and store (LagerKopf_Satz), its movements
-- (LagerBewegungs_Satz) and the booking log of a run (LagerProtokoll_Satz).
IF OBJECT_ID(N'dbo.LagerKopf') IS NULL
CREATE TABLE [dbo].[LagerKopf] (
    [LagerArtikelIdent] INT NOT NULL PRIMARY KEY, [Lagernummer] INT NULL, [ArtikelIdent] INT NULL,
    [BestellNr] VARCHAR(30) NULL, [HKZ] VARCHAR(4) NULL, [Lagerfach Nr] VARCHAR(50) NULL, [Mwst] FLOAT NULL,
    [Min Bestand] FLOAT NULL, [Max Bestand] FLOAT NULL, [Opt Bestand] FLOAT NULL, [Verkauft] FLOAT NULL,
    [Lagerbestand] FLOAT NULL, [Inventurbestand] FLOAT NULL, [Differenz Stk] FLOAT NULL, [Differenz DM] FLOAT NULL,
    [DurchschnittEK] FLOAT NULL, [ABC] VARCHAR(10) NULL, [ABCProzent] FLOAT NULL, [AbgewertetAuf] FLOAT NULL,
    [Gelöscht] BIT NOT NULL DEFAULT (0), [LöschDatum] DATETIME NULL)
GO
IF OBJECT_ID(N'dbo.LagerBewegungsDaten') IS NULL
CREATE TABLE [dbo].[LagerBewegungsDaten] (
    [PK] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [Lagernummer] INT NULL, [LagerArtikelIdent] INT NULL,
    [ArtikelIdent] INT NULL, [EK_PREIS] FLOAT NULL, [Eingangsdatum] DATETIME NULL, [Zugang] FLOAT NULL,
    [Abgang] FLOAT NULL, [Gebucht] BIT NULL, [LieferscheinNr] VARCHAR(50) NULL, [Lieferanten] VARCHAR(50) NULL,
    [LieferGrp] VARCHAR(50) NULL, [Kommission] VARCHAR(100) NULL, [Kostenstelle] VARCHAR(10) NULL,
    [Retoure] BIT NULL DEFAULT (0), [Retoure_Kosten] FLOAT NULL, [MitarbeiterID] INT NULL)
GO
IF OBJECT_ID(N'dbo.Lager_BuchungsProtokoll') IS NULL
CREATE TABLE [dbo].[Lager_BuchungsProtokoll] (
    [ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [Lager] INT NULL, [ArtikelIdent] INT NULL, [Menge] FLOAT NULL,
    [LagerMenge] FLOAT NULL, [MinBestand] FLOAT NULL, [Beschreibung] VARCHAR(MAX) NULL, [ProgId] VARCHAR(50) NULL)
GO
-- Average purchase price of an article's receipts since the last inventory (Lager_Funktionen).
CREATE PROCEDURE [dbo].[Lager_DurchEKBerechnen] @IN_HKZ VARCHAR(4), @IN_BestellNr VARCHAR(30), @IN_LetzteInventur DATETIME, @OUT_DurchEK FLOAT OUTPUT
AS
BEGIN
    SET NOCOUNT ON
    SELECT @OUT_DurchEK = ISNULL(SUM(b.Zugang * b.EK_PREIS) / NULLIF(SUM(b.Zugang), 0), 0)
    FROM LagerBewegungsDaten b INNER JOIN LagerKopf k ON b.LagerArtikelIdent = k.LagerArtikelIdent
    WHERE k.HKZ = @IN_HKZ AND k.BestellNr = @IN_BestellNr AND b.Zugang > 0 AND b.Eingangsdatum >= @IN_LetzteInventur
END
GO

-- The project orders' processing states (055 order search: its state list and the active states).
IF OBJECT_ID(N'dbo.Auftrag_BearbeitungsStatus') IS NULL CREATE TABLE Auftrag_BearbeitungsStatus (
    BearbeitungsStatus int NOT NULL PRIMARY KEY,
    Bezeichnung nvarchar(50) NULL,
    Aktiv bit NOT NULL DEFAULT 1
)
GO

-- The orders whose prices a project order takes over, per workstation (024 AuftraegeFuerPreisuebernahmeFestlegen).
IF OBJECT_ID(N'dbo.TmpAuftraege_Preisuebernahme') IS NULL CREATE TABLE TmpAuftraege_Preisuebernahme (
    ProgID varchar(50) NOT NULL,
    AuftragNr varchar(10) NOT NULL,
    QuellAuftragNr varchar(10) NOT NULL,
    PRIMARY KEY (ProgID, AuftragNr, QuellAuftragNr)
)
GO

-- The time bookings of the employees (002 time recording: bookings, import, month closing).
IF OBJECT_ID(N'dbo.ZF_Personal_Zeiten') IS NULL CREATE TABLE ZF_Personal_Zeiten (
    SatzID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    AdrGruppe int NULL, AdrNummer int NULL, BuchungsDatum datetime NULL,
    Art varchar(1) NULL, ProjektNr varchar(50) NULL, Von datetime NULL, Bis datetime NULL,
    Pause float NULL, Menge float NULL, Multi float NULL, LohnkostenEinzel float NULL,
    Kostenstelle varchar(50) NULL, Lohnart varchar(50) NULL, Bemerkung nvarchar(max) NULL, Erfasser nvarchar(50) NULL,
    Krank bit NOT NULL DEFAULT 0, Urlaub bit NOT NULL DEFAULT 0, ZA bit NOT NULL DEFAULT 0,
    Überstunden bit NOT NULL DEFAULT 0, ÜStdBezahlt bit NOT NULL DEFAULT 0, ÜKat int NOT NULL DEFAULT 0,
    Tag float NULL, Typ int NULL, AusloeseID int NULL, ZeitErfSonderTypen int NULL, AZModell int NULL
)
GO

-- The wage types of the time recording (002 ZeitErfImportKlasse maps them to cost centres).
IF OBJECT_ID(N'dbo.ZF_Lohnarten') IS NULL CREATE TABLE ZF_Lohnarten (
    Lohnartnummer int NOT NULL PRIMARY KEY,
    Bezeichnung nvarchar(100) NULL,
    FID_Kostenstelle varchar(50) NULL,
    Zuschlag float NULL
)
GO

-- The month closings per employee: what is left of leave and overtime, sick hours so far (002 Monatsabschluss).
IF OBJECT_ID(N'dbo.ZeitErf_Monatsabschluß') IS NULL CREATE TABLE ZeitErf_Monatsabschluß (
    ID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    AdrNr int NOT NULL, AdrGrp int NOT NULL, Monat varchar(7) NOT NULL,
    UrlaubRest float NULL, UrlaubRest_Tag float NULL, KrankBisher float NULL, KrankBisher_Tag float NULL, ÜStdRest float NULL
)
GO

-- The members of a crew (002 crew bookings, 057 ZF_Kolonnen).
IF OBJECT_ID(N'dbo.Kolonnen_Zusammenstellung') IS NULL CREATE TABLE Kolonnen_Zusammenstellung (
    ID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    FID_AdressNr int NULL, FID_AdressGrp int NULL, FID_KolonneID int NULL
)
GO
-- Answers to dialogs that are kept for all workstations (EvrovanMsgBox, 035), keyed by the calling
-- form and tag.
IF OBJECT_ID(N'dbo.System_Dialog_Antworten') IS NULL
CREATE TABLE [dbo].[System_Dialog_Antworten] (
    [ID] INT NOT NULL PRIMARY KEY, [MeldungNichtMehrZeigen] BIT NULL, [DefaultAuswahl] INT NULL,
    [ParentForm] NVARCHAR(100) NULL, [FormTag] NVARCHAR(100) NULL, [Meldungstext] NVARCHAR(MAX) NULL,
    [JaText] NVARCHAR(100) NULL, [NeinText] NVARCHAR(100) NULL)
GO

-- 093_QuateroFiBu: the FiBu export. FiBu_Export_Auswahl holds the bookings a workstation has
-- chosen for the export (the Access front end's Fibu_AuswahlExportieren writes the file from the
-- checked rows); GetFiBu_ExportEingrenzung fills it from the debtors' (Modul 0) or creditors'
-- (Modul 1) bookings by the filter and returns it. "%" leaves a text range open.
IF OBJECT_ID(N'dbo.FiBu_Export_Auswahl') IS NULL
CREATE TABLE [dbo].[FiBu_Export_Auswahl] (
    [ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [RechnerId] NVARCHAR(50) NOT NULL, [Modul] INT NOT NULL,
    [IDBuchTab] BIGINT NOT NULL, [Auswahl] BIT NOT NULL DEFAULT (1), [BuchDatum] DATETIME NULL, [RechNr] NVARCHAR(255) NULL,
    [VorgNr] NVARCHAR(255) NULL, [BelegNr] NVARCHAR(255) NULL, [Kundennummer] INT NULL, [Name1] NVARCHAR(255) NULL,
    [Konto] NVARCHAR(50) NULL, [GegenKonto] NVARCHAR(50) NULL, [KontoEvrovan] NVARCHAR(50) NULL, [Betrag] DECIMAL(18, 2) NULL,
    [UST] FLOAT NULL, [Kostenstelle] NVARCHAR(50) NULL, [RechnungDatum] DATETIME NULL, [Bemerkung] NVARCHAR(MAX) NULL,
    [FiBuGebucht] BIT NULL)
GO
-- The FiBu configurations found in the data folder's CFG\FIBUK*.CFG files (FiBuUpdateVerfügbareFiBus).
IF OBJECT_ID(N'dbo.FIBUs_Dateinamen') IS NULL
CREATE TABLE [dbo].[FIBUs_Dateinamen] (
    [ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [Beschreibung] NVARCHAR(40) NULL, [FiBu] NVARCHAR(10) NULL)
GO
-- The FiBu account of each booking kind (AccessKey: the member name; Modul 0 debtors, 1 creditors).
IF OBJECT_ID(N'dbo.FiBu_Konten_Zuordnung') IS NULL
CREATE TABLE [dbo].[FiBu_Konten_Zuordnung] (
    [ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [AccessKey] NVARCHAR(100) NOT NULL, [Modul] INT NOT NULL,
    [Evrovan] BIT NOT NULL DEFAULT (1), [MwSt] FLOAT NULL, [Konto] NVARCHAR(50) NULL)
GO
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
        SELECT @RechnerID, 0, b.ID, b.Datum, b.RechNr, b.VorgNr, b.KdNr, (SELECT MIN(a.Name1) FROM Adressen a WHERE a.Nummer = b.KdNr), b.KontoFiBu, r.Konto, b.KontoEvrovan, b.Betrag, r.UST, ISNULL(b.KST, r.Kostenstelle), r.RechDatum, b.Bemerkung, b.FiBuGebucht
        FROM DebiVerw_Buchungen b LEFT OUTER JOIN DebiVerw_Rechnungen r ON r.RechNr = b.RechNr
        WHERE b.KdNr BETWEEN @VonAdrNummer AND @BisAdrNummer AND b.Datum BETWEEN @VonBuchDatum AND @BisBuchDatum
          AND (@VonRechNr = N'%' OR b.RechNr >= @VonRechNr) AND (@BisRechNr = N'%' OR b.RechNr <= @BisRechNr)
          AND (@VonVorgNr = N'%' OR b.VorgNr >= @VonVorgNr) AND (@BisVorgNr = N'%' OR b.VorgNr <= @BisVorgNr)
          AND (@VonKonto = N'%' OR b.KontoFiBu >= @VonKonto) AND (@BisKonto = N'%' OR b.KontoFiBu <= @BisKonto)
          AND (@VonGegenKonto = N'%' OR r.Konto >= @VonGegenKonto) AND (@BisGegenKonto = N'%' OR r.Konto <= @BisGegenKonto)
          AND ISNULL(r.UST, 0) BETWEEN @VonUST AND @BisUST
          AND (ISNULL(@Sachbearbeiter, N'%') = N'%' OR r.Sachbearbeiter = @Sachbearbeiter)
          AND (@FiBuExportiert = 2 OR b.FiBuGebucht = @FiBuExportiert)
    ELSE
        INSERT INTO FiBu_Export_Auswahl (RechnerId, Modul, IDBuchTab, BuchDatum, RechNr, VorgNr, BelegNr, Kundennummer, Name1, Konto, GegenKonto, KontoEvrovan, Betrag, UST, Kostenstelle, RechnungDatum, Bemerkung, FiBuGebucht)
        SELECT @RechnerID, 1, b.ID, b.Datum, b.RechNr, b.VorgNr, r.BelegNr, b.LiefNr, (SELECT MIN(a.Name1) FROM Adressen a WHERE a.Nummer = b.LiefNr), b.KontoFiBu, r.Konto, b.KontoEvrovan, b.Betrag, r.UST, ISNULL(b.KST, r.Kostenstelle), r.RechDatum, b.Bemerkung, b.FiBuGebucht
        FROM KrediVerw_Buchungen b LEFT OUTER JOIN KrediVerw_Rechnungen r ON r.RechNr = b.RechNr AND r.LiefNr = b.LiefNr
        WHERE b.LiefNr BETWEEN @VonAdrNummer AND @BisAdrNummer AND b.Datum BETWEEN @VonBuchDatum AND @BisBuchDatum
          AND (@VonRechNr = N'%' OR b.RechNr >= @VonRechNr) AND (@BisRechNr = N'%' OR b.RechNr <= @BisRechNr)
          AND (@VonVorgNr = N'%' OR b.VorgNr >= @VonVorgNr) AND (@BisVorgNr = N'%' OR b.VorgNr <= @BisVorgNr)
          AND (@VonBelegNr = N'%' OR r.BelegNr >= @VonBelegNr) AND (@BisBelegNr = N'%' OR r.BelegNr <= @BisBelegNr)
          AND (@VonKonto = N'%' OR b.KontoFiBu >= @VonKonto) AND (@BisKonto = N'%' OR b.KontoFiBu <= @BisKonto)
          AND (@VonGegenKonto = N'%' OR r.Konto >= @VonGegenKonto) AND (@BisGegenKonto = N'%' OR r.Konto <= @BisGegenKonto)
          AND ISNULL(r.UST, 0) BETWEEN @VonUST AND @BisUST
          AND (ISNULL(@Sachbearbeiter, N'%') = N'%' OR r.Sachbearbeiter = @Sachbearbeiter)
          AND (@FiBuExportiert = 2 OR b.FiBuGebucht = @FiBuExportiert)
    SELECT * FROM FiBu_Export_Auswahl WHERE RechnerId = @RechnerID ORDER BY BuchDatum, ID
END
GO
-- 003 short letters (KurzBrief): letters, their recipients, the users' signatures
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
IF OBJECT_ID(N'KurzBriefSignaturen') IS NULL
CREATE TABLE [dbo].[KurzBriefSignaturen] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [Bezeichnung] NVARCHAR(100) NULL,
    [Signaturtext] NVARCHAR(MAX) NULL,
    [UserID] INT NULL,
    CONSTRAINT [PK_KurzBriefSignaturen] PRIMARY KEY ([ID])
);
GO
-- The characteristics of an article (004 ArtikelMain's Merkmale grid, 087 Artikel_Merkmale_Elemente_Verarbeiten)
-- and the heating-label supplier IDs (004 HeatingLabel_LiefernantenIDs, the supplier combo).
IF OBJECT_ID(N'dbo.Artikel_Merkmale_Kopf') IS NULL
CREATE TABLE [dbo].[Artikel_Merkmale_Kopf] ([ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [Bezeichnung] NVARCHAR(255) NULL)
GO
IF OBJECT_ID(N'dbo.Artikel_Merkmale_Elemente') IS NULL
CREATE TABLE [dbo].[Artikel_Merkmale_Elemente] ([Nummer] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [KopfID] INT NULL, [ArtikelID] INT NULL,
    [Wert_Boolean] BIT NULL, [Wert_Text] NVARCHAR(MAX) NULL)
GO
IF OBJECT_ID(N'dbo.Heizungslabel_LieferantenID') IS NULL
CREATE TABLE [dbo].[Heizungslabel_LieferantenID] ([LieferantenID] VARCHAR(50) NOT NULL PRIMARY KEY, [Bezeichnung] NVARCHAR(255) NULL)
GO
-- 059 mobile time recording: the staging, booking and history tables of its import (ImportCollection.newBuchen)
IF OBJECT_ID(N'dbo.MZeitImport') IS NULL CREATE TABLE MZeitImport ([ID] int IDENTITY(1,1) PRIMARY KEY, [Datum] datetime, [HandyNr] varchar(50), [ProjektNr] varchar(50), [MonteurID] int, [Kostenstelle] varchar(50), [Info] varchar(50), [GPS] varchar(100), [Filename] varchar(255));
IF OBJECT_ID(N'dbo.MZeitHistory') IS NULL CREATE TABLE MZeitHistory ([ID] int IDENTITY(1,1) PRIMARY KEY, [Art] varchar(1), [AuftragsNr] varchar(50), [Zeit_Start] datetime, [Zeit_Ende] datetime, [GPS_Start] varchar(100), [GPS_Ende] varchar(100), [MonteurID] int);
IF OBJECT_ID(N'dbo.ZeitErf_TOMTOMBuchungen') IS NULL CREATE TABLE ZeitErf_TOMTOMBuchungen ([ID] int IDENTITY(1,1) PRIMARY KEY, [Art] varchar(1), [VorgangsNr] varchar(50), [MonteurNr] int, [Datum] datetime, [ZeitVon] datetime, [ZeitBis] datetime, [Lohnkosten] money, [Stunden] float, [Kostenstelle] varchar(50), [Bemerkung] varchar(max), [RechnerID] varchar(50));
IF OBJECT_ID(N'dbo.MZeitLog') IS NULL CREATE TABLE MZeitLog ([ID] int IDENTITY(1,1) PRIMARY KEY, [ProjektNr] varchar(50), [MonteurNr] varchar(50), [Datum] datetime, [Meldung] varchar(max));
IF OBJECT_ID(N'dbo.ZeitErf_Arbeitszeiten') IS NULL CREATE TABLE ZeitErf_Arbeitszeiten ([ID] int IDENTITY(1,1) PRIMARY KEY, [FID_Modell] int, [Di_Beginn] datetime, [Di_Ende] datetime, [Di_Pause] float, [Do_Beginn] datetime, [Do_Ende] datetime, [Do_Pause] float, [Fr_Beginn] datetime, [Fr_Ende] datetime, [Fr_Pause] float, [Mi_Beginn] datetime, [Mi_Ende] datetime, [Mi_Pause] float, [Mo_Beginn] datetime, [Mo_Ende] datetime, [Mo_Pause] float, [Sa_Beginn] datetime, [Sa_Ende] datetime, [Sa_Pause] float, [So_Beginn] datetime, [So_Ende] datetime, [So_Pause] float, [Ü1_Di_Beginn] datetime, [Ü1_Di_Ende] datetime, [Ü1_Do_Beginn] datetime, [Ü1_Do_Ende] datetime, [Ü1_Fr_Beginn] datetime, [Ü1_Fr_Ende] datetime, [Ü1_Mi_Beginn] datetime, [Ü1_Mi_Ende] datetime, [Ü1_Mo_Beginn] datetime, [Ü1_Mo_Ende] datetime, [Ü1_Multi] float, [Ü1_Sa_Beginn] datetime, [Ü1_Sa_Ende] datetime, [Ü1_So_Beginn] datetime, [Ü1_So_Ende] datetime, [Ü2_Di_Beginn] datetime, [Ü2_Di_Ende] datetime, [Ü2_Do_Beginn] datetime, [Ü2_Do_Ende] datetime, [Ü2_Fr_Beginn] datetime, [Ü2_Fr_Ende] datetime, [Ü2_Mi_Beginn] datetime, [Ü2_Mi_Ende] datetime, [Ü2_Mo_Beginn] datetime, [Ü2_Mo_Ende] datetime, [Ü2_Multi] float, [Ü2_Sa_Beginn] datetime, [Ü2_Sa_Ende] datetime, [Ü2_So_Beginn] datetime, [Ü2_So_Ende] datetime, [Ü3_Di_Beginn] datetime, [Ü3_Di_Ende] datetime, [Ü3_Do_Beginn] datetime, [Ü3_Do_Ende] datetime, [Ü3_Fr_Beginn] datetime, [Ü3_Fr_Ende] datetime, [Ü3_Mi_Beginn] datetime, [Ü3_Mi_Ende] datetime, [Ü3_Mo_Beginn] datetime, [Ü3_Mo_Ende] datetime, [Ü3_Multi] float, [Ü3_Sa_Beginn] datetime, [Ü3_Sa_Ende] datetime, [Ü3_So_Beginn] datetime, [Ü3_So_Ende] datetime, [Ü4_Di_Beginn] datetime, [Ü4_Di_Ende] datetime, [Ü4_Do_Beginn] datetime, [Ü4_Do_Ende] datetime, [Ü4_Fr_Beginn] datetime, [Ü4_Fr_Ende] datetime, [Ü4_Mi_Beginn] datetime, [Ü4_Mi_Ende] datetime, [Ü4_Mo_Beginn] datetime, [Ü4_Mo_Ende] datetime, [Ü4_Multi] float, [Ü4_Sa_Beginn] datetime, [Ü4_Sa_Ende] datetime, [Ü4_So_Beginn] datetime, [Ü4_So_Ende] datetime);

-- UGL files of a download folder per program (GC_Dateien, 099_QUATEROGCDateien: Daten fills it,
-- UGLDateiAuswahl marks the files to read in, UGL_InArtikelUGS_Einlesen reads the marked ones).
IF OBJECT_ID(N'dbo.GC_Dateien') IS NULL
CREATE TABLE GC_Dateien (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [ProgID] varchar(50) NULL, [Dateiname] nvarchar(255) NULL,
    [Groesse] int NULL, [Beschreibung] nvarchar(255) NULL, [Einspielen] bit NULL, [URL] nvarchar(255) NULL)
GO
-- 101 scheduler (Terminplaner): resources (pm_Objekte, columns from 027's tblpm_Objekte adapter), their kinds,
-- group members (tpObjekt.GetGruppe/GruppenZuordnungAnlegen), the customer of an appointment
-- (tpTermin.TerminSpeichern: VorgangNr holds the appointment's ProjektID) and the day list the calendar
-- reads (tpConnect.GetTagesTermine): one row per booked resource of the appointments that touch the day,
-- filtered by resource kind (0 = all) and appointment type (0 or the type 'Alle' = all).
IF OBJECT_ID(N'dbo.pm_Objekte') IS NULL
CREATE TABLE [dbo].[pm_Objekte] ([RessourceID] INT NOT NULL PRIMARY KEY, [Bezeichnung] NVARCHAR(255) NULL, [AngestelltenNr] INT NULL,
    [Farbe] INT NULL, [TypID] INT NULL, [SortID] SMALLINT NULL, [Aktiviert] BIT NULL DEFAULT 1, [GKalenderID] NVARCHAR(255) NULL,
    [WerVerID] INT NULL, [ProjektNr] NVARCHAR(50) NULL, [ProjektArt] NVARCHAR(1) NULL)
GO
IF OBJECT_ID(N'dbo.pm_Objekttypen') IS NULL
CREATE TABLE [dbo].[pm_Objekttypen] ([TypID] INT NOT NULL PRIMARY KEY, [Bezeichnung] NVARCHAR(255) NULL, [Eigener] BIT NULL)
GO
IF OBJECT_ID(N'dbo.pm_RessGruppen') IS NULL
CREATE TABLE [dbo].[pm_RessGruppen] ([GruppeDadID] INT NOT NULL, [GruppeSonID] INT NOT NULL, PRIMARY KEY ([GruppeDadID], [GruppeSonID]))
GO
IF OBJECT_ID(N'dbo.pm_TeilaufgabenKundenVerknüpfung') IS NULL
CREATE TABLE [dbo].[pm_TeilaufgabenKundenVerknüpfung] ([VorgangNr] INT NOT NULL, [ProjektLfdNr] INT NOT NULL, [KundenNr] INT NULL)
GO
CREATE PROCEDURE [dbo].[TP_GetTagestermine] @TypId int, @TerminArt int, @TagesDatum datetime
AS
BEGIN
    SELECT t.ProjektID, t.LfdNr, t.Beschreibung, t.Anfang, t.Ende, k.KundenNr, a.SuchName, a.Name1, a.Name2,
        a.Straße AS Strasse, a.Ort, a.Telefon, b.RessourceID, r.VorgangNr_Regie AS VorgangNr, p.Farbe, t.SerienID AS SerienId,
        t.ProjektNr, p.Bezeichnung AS TerminartBeschreibung, CAST(NULL AS nvarchar(20)) AS AbANummer,
        CAST(NULL AS nvarchar(20)) AS WatNummer, t.Sachbearbeiter, t.Zuständiger,
        CASE WHEN ISNULL(CAST(t.OutlookID AS nvarchar(255)), '') <> '' THEN 1 ELSE 0 END AS OutlookVerknuepft,
        CASE WHEN ISNULL(CAST(b.EventID AS nvarchar(255)), '') <> '' THEN 1 ELSE 0 END AS GoogleVerknuepft,
        CASE WHEN EXISTS (SELECT 1 FROM pm_TeilaufgabenMeldungen m WHERE m.ProjektID = t.ProjektID AND m.LfdNr = t.LfdNr) THEN 1 ELSE 0 END AS ErinnerungVorhanden
    FROM pm_ProjektTeilaufgaben t
        INNER JOIN pm_RessourcenBelegung b ON b.ProjektID = t.ProjektID AND b.TeilaufgabeNr = t.LfdNr
        INNER JOIN pm_Objekte o ON o.RessourceID = b.RessourceID
        LEFT JOIN pm_Projekte p ON p.ProjektID = t.ProjektID
        LEFT JOIN pm_TeilaufgabenKundenVerknüpfung k ON k.VorgangNr = t.ProjektID AND k.ProjektLfdNr = t.LfdNr
        LEFT JOIN Adressen a ON a.Nummer = k.KundenNr AND a.Gruppe = 1
        LEFT JOIN pm_Termin_Regie_Verknüpfung r ON r.ProjektID = t.ProjektID AND r.LfdNr = t.LfdNr
    WHERE t.Anfang < DATEADD(day, 1, @TagesDatum) AND t.Ende >= @TagesDatum
        AND (@TypId = 0 OR o.TypID = @TypId)
        AND (@TerminArt = 0 OR t.ProjektID = @TerminArt OR EXISTS (SELECT 1 FROM pm_Projekte x WHERE x.ProjektID = @TerminArt AND x.Bezeichnung = 'Alle'))
    ORDER BY t.Anfang
END
GO
-- 101 scheduler: the customer address of an appointment (reminder list, SMS, export, tooltip texts).
CREATE VIEW TpAdressenView AS
    SELECT k.VorgangNr AS ProjektID, k.ProjektLfdNr AS LfdNr, k.KundenNr, a.SuchName, a.Anrede, a.Name1, a.Name2,
        a.Straße AS Strasse, a.PLZ, a.Ort, a.Telefon, a.Handy, a.Fax, a.Briefanrede, a.zuHänden, a.eMail, a.Fahrtzone
    FROM pm_TeilaufgabenKundenVerknüpfung k LEFT JOIN Adressen a ON a.Nummer = k.KundenNr AND a.Gruppe = 1
GO

-- 006_QuateroKundendienst: the service batch of each workstation (KDStapelProvider, RechnerID from
-- KD_StapelGetRechnerID): built by KD_Arbeitsaufträge_StapelErzeugen, read by KD_GetArbeitsaufträgeStapel,
-- its due dates advanced by KD_StapelFälligkeitenHochsetzen.
IF OBJECT_ID(N'dbo.KD_Temp_AdressenArbeitsaufträge') IS NULL
CREATE TABLE KD_Temp_AdressenArbeitsaufträge (
    [Sort] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [RechnerID] nvarchar(50) NOT NULL, [Selektiert] bit NULL DEFAULT (1), [Übergeben] bit NULL DEFAULT (0),
    [AdrGruppe] int NULL, [AdrNummer] int NULL, [AusstattungsNummer] int NULL, [BaumID] int NULL, [MakroID] int NULL, [FällID] int NULL,
    [PositionsID] int NULL, [CheckListenID] int NULL, [VertragsID] int NULL, [Fälligkeit] datetime NULL, [neue Fälligkeit] datetime NULL,
    [Fälligkeit hochzählen] bit NULL, [FälligkeitsBezeichnung] nvarchar(255) NULL, [Wartung] bit NULL, [Rechnung] bit NULL, [Arbeitsauftrag] bit NULL,
    [Suchname] nvarchar(255) NULL, [UnterGruppe] int NULL, [UnterGruppeText] nvarchar(255) NULL, [Anrede] nvarchar(255) NULL, [Name1] nvarchar(255) NULL,
    [Name2] nvarchar(255) NULL, [Name3] nvarchar(255) NULL, [Straße] nvarchar(255) NULL, [Land] nvarchar(255) NULL, [PLZ] nvarchar(255) NULL,
    [Ort] nvarchar(255) NULL, [Telefon] nvarchar(255) NULL, [Fax] nvarchar(255) NULL, [eMail] nvarchar(255) NULL, [SMS] nvarchar(255) NULL,
    [Website] nvarchar(255) NULL, [Briefanrede] nvarchar(255) NULL, [zuHänden] nvarchar(255) NULL, [BankName] nvarchar(255) NULL, [IBAN] nvarchar(255) NULL,
    [BIC] nvarchar(255) NULL, [BLZ] int NULL, [BankKontoNummer] nvarchar(255) NULL, [KontoInhaber] nvarchar(255) NULL, [BankeinzugText] nvarchar(255) NULL,
    [Userdef1] nvarchar(255) NULL, [Userdef2] nvarchar(255) NULL, [Userdef3] nvarchar(255) NULL, [Userdef4] nvarchar(255) NULL, [Userdef5] nvarchar(255) NULL,
    [Userdef6] nvarchar(255) NULL, [Userdef7] nvarchar(255) NULL, [Userdef8] nvarchar(255) NULL, [Userdef9] nvarchar(255) NULL, [Userdef10] nvarchar(255) NULL,
    [Userdef11] nvarchar(255) NULL, [Userdef12] nvarchar(255) NULL, [VertragsBezeichnung] nvarchar(255) NULL, [VertragsAbschluss] datetime NULL,
    [VertragsEnde] datetime NULL, [Wartungszeitraum von] datetime NULL, [Wartungszeitraum bis] datetime NULL, [ABA_Status] int NULL,
    [Bemerkung] nvarchar(max) NULL, [AusstattungsBezeichnung] nvarchar(255) NULL, [Rech_AdrGruppe] int NULL, [Rech_AdrNummer] int NULL,
    [Rech_Suchname] nvarchar(255) NULL, [Rech_Anrede] nvarchar(255) NULL, [Rech_Name1] nvarchar(255) NULL, [Rech_Name2] nvarchar(255) NULL,
    [Rech_Straße] nvarchar(255) NULL, [Rech_Land] nvarchar(255) NULL, [Rech_PLZ] nvarchar(255) NULL, [Rech_Ort] nvarchar(255) NULL,
    [Rech_Telefon] nvarchar(255) NULL, [Rech_Fax] nvarchar(255) NULL, [Rech_eMail] nvarchar(255) NULL, [Rech_SMS] nvarchar(255) NULL,
    [Vorher anrufen Text] nvarchar(255) NULL, [Intervall] int NULL, [IntervallText] nvarchar(50) NULL, [KT_VorgangsNr] nvarchar(20) NULL,
    [KT_AuftragsNr] nvarchar(20) NULL, [Monteur] nvarchar(255) NULL, [Sachbearbeiter] nvarchar(255) NULL, [SonderBemerkung] nvarchar(max) NULL,
    [Post_AdrNummer] int NULL, [Post_Suchname] nvarchar(255) NULL, [Post_Anrede] nvarchar(255) NULL, [Post_Name1] nvarchar(255) NULL,
    [Post_Name2] nvarchar(255) NULL, [Post_Straße] nvarchar(255) NULL, [Post_Land] nvarchar(255) NULL, [Post_PLZ] nvarchar(255) NULL,
    [Post_Ort] nvarchar(255) NULL, [Post_Telefon] nvarchar(255) NULL, [Post_Fax] nvarchar(255) NULL, [Post_eMail] nvarchar(255) NULL,
    [Post_SMS] nvarchar(255) NULL, [WoBau_AdrGruppe] int NULL, [WoBau_AdrNummer] int NULL, [WoBau_Suchname] nvarchar(255) NULL,
    [WoBau_Anrede] nvarchar(255) NULL, [WoBau_Name1] nvarchar(255) NULL, [WoBau_Name2] nvarchar(255) NULL, [WoBau_Straße] nvarchar(255) NULL,
    [WoBau_Land] nvarchar(255) NULL, [WoBau_PLZ] nvarchar(255) NULL, [WoBau_Ort] nvarchar(255) NULL, [WoBau_Telefon] nvarchar(255) NULL,
    [WoBau_Fax] nvarchar(255) NULL, [WoBau_eMail] nvarchar(255) NULL, [WoBau_SMS] nvarchar(255) NULL, [Vertreten] nvarchar(255) NULL,
    [Termin_Dauer] float NULL)
GO
-- KD_Arbeitsaufträge_StapelErzeugen: fills the batch of @RechnerID (emptied first unless @Anhängen).
-- With a due-date filter (@Typ 1 service orders, 3 service invoices) one row per due date of an
-- installation (KD_Fälligkeiten under the installation's due-date node) from @FälligDatumVon to
-- @FälligDatumBis whose name is like @FälligBezeichnung (@FällTyp 1: service only, 2: invoice only);
-- with the other filters one row per installation (@Typ 4 and @AusstattungsNr > 0: of that macro).
-- Each row carries the customer above the installation in KD_Baum (address > installation > due dates),
-- limited by the address filter: Von/Bis pairs where '%' leaves the bound open, @Ort and @Bemerkung
-- as LIKE patterns, @Markiert for marked addresses only.
-- 006: KD_Arbeitsaufträge_StapelErzeugen without a recursive WITH before INSERT and an UPDATE through an alias,
-- which the SQL Server stand-in does not run.
CREATE PROCEDURE [dbo].[KD_Arbeitsaufträge_StapelErzeugen] @RechnerID nvarchar(50), @StapelVerwendung int = 0, @Typ int = 1, @FällTyp int = 0, @Anhängen bit = 0,
    @FilterID int = -1, @RegieFeldTyp int = 1, @FälligDatumVon datetime = NULL, @FälligDatumBis datetime = NULL, @FälligBezeichnung nvarchar(255) = N'%',
    @AusstattungsNr int = -1, @SuchnameVon nvarchar(255) = N'%', @SuchnameBis nvarchar(255) = N'%', @Name1Von nvarchar(255) = N'%', @Name1Bis nvarchar(255) = N'%',
    @NummerVon int = 0, @NummerBis int = 2147483647, @StrasseVon nvarchar(255) = N'%', @StrasseBis nvarchar(255) = N'%', @PLZVon nvarchar(255) = N'%',
    @PLZBis nvarchar(255) = N'%', @Ort nvarchar(255) = N'%', @SelektionAktiv bit = 0, @SelektionSQLKrit nvarchar(max) = N'', @Bemerkung nvarchar(255) = N'%',
    @Markiert bit = 0, @AusstattungsZeile int = -1, @AusstattungsSpalte int = -1, @AusstattungsVergleichOption int = -1,
    @AusstattungVergleichMit nvarchar(255) = N'%', @AusstattungVon nvarchar(255) = N'%', @AusstattungBis nvarchar(255) = N'%',
    @VertragAbschlussVon datetime = NULL, @VertragAbschlussBis datetime = NULL, @VertragEndeVon datetime = NULL, @VertragEndeBis datetime = NULL,
    @VertragBezeichnung nvarchar(255) = N'%', @UmsatzNettoVon float = 0, @UmsatzNettoBis float = 0, @UmsatzDatumVon datetime = NULL,
    @UmsatzDatumBis datetime = NULL, @UmsatzInclFremd bit = 0, @SQLFelder nvarchar(max) = N'', @SQLFelderSelect nvarchar(max) = N'',
    @SQLInteressen nvarchar(max) = N'', @SQLSortierung nvarchar(max) = N'', @ErweitertUnterGruppe int = -1, @ErweitertFilterTyp int = 0,
    @ErweitertFilterAktiv bit = 0
AS
BEGIN
    SET NOCOUNT ON
    IF @Anhängen = 0 DELETE FROM KD_Temp_AdressenArbeitsaufträge WHERE RechnerID = @RechnerID
    IF @FälligDatumVon IS NULL SET @FälligDatumVon = '19000101'
    IF @FälligDatumBis IS NULL SET @FälligDatumBis = '29991231'
    -- The nodes below each customer (KD_Baum: address > installation > due dates), down to the next address.
    CREATE TABLE #KDUnter (BaumID int, AdrNummer int, Typ int)
    INSERT INTO #KDUnter (BaumID, AdrNummer, Typ) SELECT BaumID, ObjektID, Typ FROM KD_Baum WHERE Typ = 1
    DECLARE @Vorher int = -1, @Jetzt int = 0
    WHILE @Jetzt > @Vorher
    BEGIN
        SET @Vorher = (SELECT COUNT(*) FROM #KDUnter)
        INSERT INTO #KDUnter (BaumID, AdrNummer, Typ) SELECT b.BaumID, u.AdrNummer, b.Typ FROM KD_Baum b INNER JOIN #KDUnter u ON b.ParentID = u.BaumID
            WHERE b.Typ <> 1 AND NOT EXISTS (SELECT 1 FROM #KDUnter x WHERE x.BaumID = b.BaumID)
        SET @Jetzt = (SELECT COUNT(*) FROM #KDUnter)
    END
    CREATE TABLE #KDAnlagen (BaumID int, AdrNummer int)
    INSERT INTO #KDAnlagen (BaumID, AdrNummer) SELECT u.BaumID, u.AdrNummer FROM #KDUnter u
        INNER JOIN Adressen a ON a.Gruppe = 1 AND a.Nummer = u.AdrNummer
        WHERE u.Typ = 2 AND a.Nummer >= @NummerVon AND a.Nummer <= @NummerBis
        AND (@SuchnameVon = N'%' OR a.SuchName >= @SuchnameVon) AND (@SuchnameBis = N'%' OR a.SuchName <= @SuchnameBis)
        AND (@Name1Von = N'%' OR a.Name1 >= @Name1Von) AND (@Name1Bis = N'%' OR a.Name1 <= @Name1Bis)
        AND (@StrasseVon = N'%' OR a.[Straße] >= @StrasseVon) AND (@StrasseBis = N'%' OR a.[Straße] <= @StrasseBis)
        AND (@PLZVon = N'%' OR a.PLZ >= @PLZVon) AND (@PLZBis = N'%' OR a.PLZ <= @PLZBis)
        AND ISNULL(a.Ort, N'') LIKE @Ort AND (@Bemerkung = N'%' OR CAST(a.Bemerkung AS nvarchar(max)) LIKE @Bemerkung)
        AND (@Markiert = 0 OR a.Markiert = 1)
    IF @Typ IN (1, 3)
        INSERT INTO KD_Temp_AdressenArbeitsaufträge (RechnerID, Selektiert, [Übergeben], AdrGruppe, AdrNummer, AusstattungsNummer, BaumID, MakroID,
            AusstattungsBezeichnung, [FällID], VertragsID, [Fälligkeit], [Fälligkeit hochzählen], FälligkeitsBezeichnung, Wartung, Rechnung, Intervall, Suchname, UnterGruppe, Anrede, Name1, Name2, Name3, [Straße], Land, PLZ, Ort, Telefon, Fax, eMail, Website, Briefanrede, [zuHänden], BankName, IBAN, BIC, BLZ, BankKontoNummer, KontoInhaber)
        SELECT @RechnerID, 1, 0, 1, k.AdrNummer, an.AnlageID, k.BaumID, an.MakroID, an.Bezeichnung, f.FälligkeitsID, f.VertragsID, f.[Fälligkeit], 1,
            f.Bezeichnung, f.Wartung, f.Rechnung, f.Intervall,
            a.SuchName, a.UnterGruppe, a.Anrede, a.Name1, a.Name2, a.Name3, a.[Straße], a.Land, a.PLZ, a.Ort, a.Telefon, a.Fax, a.eMail, a.Website, a.Briefanrede, a.[zuHänden], a.BankName, a.IBAN, a.BIC, a.BLZ, a.BankKontoNummer, a.KontoInhaber
        FROM #KDAnlagen k INNER JOIN Adressen a ON a.Gruppe = 1 AND a.Nummer = k.AdrNummer INNER JOIN KD_Baum ab ON ab.BaumID = k.BaumID INNER JOIN KD_Anlagen an ON an.AnlageID = ab.ObjektID
            INNER JOIN KD_Baum fb ON fb.ParentID = k.BaumID AND fb.Typ = 4 INNER JOIN KD_Fälligkeiten f ON f.BaumID = fb.BaumID
        WHERE f.[Fälligkeit] >= @FälligDatumVon AND f.[Fälligkeit] <= @FälligDatumBis AND ISNULL(f.Bezeichnung, N'') LIKE @FälligBezeichnung
            AND (@FällTyp = 0 OR (@FällTyp = 1 AND f.Wartung = 1) OR (@FällTyp = 2 AND f.Rechnung = 1))
        ORDER BY f.[Fälligkeit], k.AdrNummer
    ELSE
        INSERT INTO KD_Temp_AdressenArbeitsaufträge (RechnerID, Selektiert, [Übergeben], AdrGruppe, AdrNummer, AusstattungsNummer, BaumID, MakroID,
            AusstattungsBezeichnung, Suchname, UnterGruppe, Anrede, Name1, Name2, Name3, [Straße], Land, PLZ, Ort, Telefon, Fax, eMail, Website, Briefanrede, [zuHänden], BankName, IBAN, BIC, BLZ, BankKontoNummer, KontoInhaber)
        SELECT @RechnerID, 1, 0, 1, k.AdrNummer, an.AnlageID, k.BaumID, an.MakroID, an.Bezeichnung,
            a.SuchName, a.UnterGruppe, a.Anrede, a.Name1, a.Name2, a.Name3, a.[Straße], a.Land, a.PLZ, a.Ort, a.Telefon, a.Fax, a.eMail, a.Website, a.Briefanrede, a.[zuHänden], a.BankName, a.IBAN, a.BIC, a.BLZ, a.BankKontoNummer, a.KontoInhaber
        FROM #KDAnlagen k INNER JOIN Adressen a ON a.Gruppe = 1 AND a.Nummer = k.AdrNummer INNER JOIN KD_Baum ab ON ab.BaumID = k.BaumID INNER JOIN KD_Anlagen an ON an.AnlageID = ab.ObjektID
        ORDER BY k.AdrNummer
    DROP TABLE #KDAnlagen
    DROP TABLE #KDUnter
END
GO
GO
-- 104 creditors (Quatero.Kreditoren): credit notes booked against invoices, this computer's
-- payment and list selections, and the procedures of the open-item list, the invoice view and
-- the payment run. Invoice bookings are stored negative, payments, discounts and credit notes
-- positive; an invoice's open amount is the negated sum of its bookings with OPBerechnung.
IF OBJECT_ID(N'dbo.KrediVerw_VerbuchteGutschriften') IS NULL
CREATE TABLE [dbo].[KrediVerw_VerbuchteGutschriften] (
    [ID] INT IDENTITY(1,1) NOT NULL, [RechNr] NVARCHAR(255) NOT NULL, [GsNr] NVARCHAR(255) NOT NULL,
    [LiefNr] INT NOT NULL, [Betrag] DECIMAL(18, 2) NOT NULL, [Datum] DATETIME NULL,
    CONSTRAINT [PK_KrediVerw_VerbuchteGutschriften] PRIMARY KEY ([ID]))
GO
IF OBJECT_ID(N'dbo.KrediVerw_TempGsAuswahl') IS NULL
CREATE TABLE [dbo].[KrediVerw_TempGsAuswahl] (
    [ID] INT IDENTITY(1,1) NOT NULL, [RechnerId] NVARCHAR(100) NOT NULL, [Auswahl] BIT NOT NULL DEFAULT (0),
    [VerbuchBetrag] DECIMAL(18, 2) NULL, [VerbuchRechNr] NVARCHAR(255) NULL, [GsNr] NVARCHAR(255) NULL, [GsBetrag] DECIMAL(18, 2) NULL,
    [LiefNr] INT NULL, [LiefName] NVARCHAR(255) NULL, [VorgNr] NVARCHAR(50) NULL, [Datum] DATETIME NULL, [Beschreibung] NVARCHAR(255) NULL,
    CONSTRAINT [PK_KrediVerw_TempGsAuswahl] PRIMARY KEY ([ID]))
GO
-- Krediuebersicht's list: one row per invoice; Art 1 open, 2 paid, 3 overpaid, else all. "##" leaves a
-- text out; the search word matches the supplier's name or number.
CREATE PROCEDURE [dbo].[GetKreditoren_OPListe] @Art int, @Grp int, @LiefName nvarchar(255), @LiefNr nvarchar(50), @RechNr nvarchar(255),
    @BelegNr nvarchar(255), @Kommission nvarchar(255), @RechDatumVon datetime, @RechDatumBis datetime, @OPBetragVon float, @OPBetragBis float
AS
BEGIN
    SET NOCOUNT ON
    SELECT * FROM (
        SELECT r.ID AS ZuordNr, r.RechNr, r.LiefNr,
            (SELECT MIN(a.Name1) FROM Adressen a WHERE a.Nummer = r.LiefNr AND a.Gruppe = 3) AS LiefName,
            r.BelegNr, r.RechDatum, r.Kommission,
            -(SELECT ISNULL(SUM(b.Betrag), 0) FROM KrediVerw_Buchungen b WHERE b.RechNr = r.RechNr AND b.LiefNr = r.LiefNr
               AND b.KontoEvrovan IN ('Eingangsrechnung', 'KPL', 'VER', 'Gutschrift')) AS RechBetrag,
            -(SELECT ISNULL(SUM(b.Betrag), 0) FROM KrediVerw_Buchungen b WHERE b.RechNr = r.RechNr AND b.LiefNr = r.LiefNr AND b.OPBerechnung = 1) AS OPBetrag
        FROM KrediVerw_Rechnungen r) l
    WHERE (@RechNr = '##' OR l.RechNr = @RechNr)
      AND (@BelegNr = '##' OR l.BelegNr = @BelegNr)
      AND (@Kommission = '##' OR l.Kommission LIKE @Kommission)
      AND ((@LiefName = '##' AND @LiefNr = '##') OR l.LiefName LIKE @LiefName OR CAST(l.LiefNr AS nvarchar(50)) = @LiefNr)
      AND l.RechDatum BETWEEN @RechDatumVon AND @RechDatumBis
      AND l.OPBetrag BETWEEN @OPBetragVon AND @OPBetragBis
      AND (@Art NOT IN (1, 2, 3) OR (@Art = 1 AND l.OPBetrag > 0) OR (@Art = 2 AND l.OPBetrag = 0) OR (@Art = 3 AND l.OPBetrag < 0))
    ORDER BY l.RechDatum, l.RechNr
END
GO
-- The totals of one invoice by booking kind (Krediuebersicht.SetSummen), all as positive amounts.
CREATE PROCEDURE [dbo].[GetKreditoren_Uebersicht] @Grp int, @Nr nvarchar(255), @LiefNr int
AS
BEGIN
    SET NOCOUNT ON
    SELECT -SUM(CASE WHEN KontoEvrovan IN ('Eingangsrechnung', 'KPL', 'VER') THEN Betrag ELSE 0 END) AS RechBetrag_SR,
        SUM(CASE WHEN KontoEvrovan = 'Gutschrift' THEN Betrag ELSE 0 END) AS Gutschrift,
        SUM(CASE WHEN KontoEvrovan = 'Zahlungsausgang' THEN Betrag ELSE 0 END) AS Zahlung,
        SUM(CASE WHEN KontoEvrovan IN ('Skonto', 'ZahlungsSkonto') THEN Betrag ELSE 0 END) AS Skonto,
        SUM(CASE WHEN KontoEvrovan IN ('Minderung', 'ZahlungsMinderung') THEN Betrag ELSE 0 END) AS Minderung,
        SUM(CASE WHEN KontoEvrovan IN ('VerbuchteGutschrift', 'GSV') THEN Betrag ELSE 0 END) AS VerbuchteGutschrift,
        -SUM(CASE WHEN KontoEvrovan IN ('Gutschriftverbuchung', 'GSS') THEN Betrag ELSE 0 END) AS Gutschriftverbuchung
    FROM KrediVerw_Buchungen WHERE RechNr = @Nr AND LiefNr = @LiefNr
END
GO
-- The bookings of one invoice (Krediuebersicht.SetBuchungen): the amount without sign, S for a
-- negative booking, H for a positive one.
CREATE PROCEDURE [dbo].[GetKreditoren_Buchungen] @Grp int, @Nr nvarchar(255), @LiefNr int
AS
BEGIN
    SET NOCOUNT ON
    SELECT ID, RechNr, LiefNr, VorgNr, Datum, ABS(Betrag) AS Betrag, CASE WHEN Betrag < 0 THEN 'S' ELSE 'H' END AS [S/H],
        KontoEvrovan AS [Konto Intern], KontoFiBu AS [FiBu Konto], KST, Bemerkung, FiBuGebucht
    FROM KrediVerw_Buchungen WHERE RechNr = @Nr AND LiefNr = @LiefNr ORDER BY Datum, ID
END
GO
-- The payment list of one computer (KrediVerwZahlungsausgang): open invoices in the filter, the
-- discount proposed while the discount date is not past.
CREATE PROCEDURE [dbo].[GetKreditoren_ZahlungGefiltert] @VonLiefNr int, @BisLiefNr int, @VonLiefName nvarchar(255), @BisLiefName nvarchar(255),
    @VonRechNr nvarchar(255), @BisRechNr nvarchar(255), @VonBelegNr nvarchar(255), @BisBelegNr nvarchar(255), @Sachbearbeiter nvarchar(255),
    @VonRechDatum datetime, @BisRechDatum datetime, @VonValutaDatum datetime, @BisValutaDatum datetime, @VonZahlDatum datetime, @BisZahlDatum datetime,
    @VonKonto nvarchar(50), @BisKonto nvarchar(50), @VonGegenKonto nvarchar(50), @BisGegenKonto nvarchar(50), @VonKST nvarchar(50), @BisKST nvarchar(50),
    @VonKommission nvarchar(255), @BisKommission nvarchar(255), @VonUST float, @BisUST float, @Bankeinzug int, @RechnerId nvarchar(100),
    @ZahlDatum datetime, @ZahlungGesperrt int
AS
BEGIN
    SET NOCOUNT ON
    DELETE FROM KrediVerw_Temp_RechnungAuswahlErweitert WHERE RechnerId = @RechnerId
    INSERT INTO KrediVerw_Temp_RechnungAuswahlErweitert (RechnerId, Auswahl, RechNr, LiefNr, LiefName, BelegNr, RechDatum, ValutaDatum, FälligAm, SkontoBis,
        RechBetrag, OPBetrag, OPBetragOhneSkontoV, OffeneGutschrift, Zahlbetrag, Skonto, SkontoVorschlag, Minderung, DrkWährung, Druckwährung, Bankeinzug, ZahlungGesperrt, Konto)
    SELECT @RechnerId, 0, l.RechNr, l.LiefNr, l.LiefName, l.BelegNr, l.RechDatum, l.ValutaDatum, DATEADD(day, l.ZahlZiel, l.ValutaDatum),
        DATEADD(day, l.SkontoZiel, l.ValutaDatum), l.RechBetrag, l.OPBetrag, l.OPBetrag, 0,
        l.OPBetrag - CASE WHEN DATEADD(day, l.SkontoZiel, l.ValutaDatum) >= @ZahlDatum THEN ROUND(l.RechBetrag * ISNULL(l.SkontoSatz, 0) / 100, 2) ELSE 0 END,
        CASE WHEN DATEADD(day, l.SkontoZiel, l.ValutaDatum) >= @ZahlDatum THEN ROUND(l.RechBetrag * ISNULL(l.SkontoSatz, 0) / 100, 2) ELSE 0 END,
        CASE WHEN DATEADD(day, l.SkontoZiel, l.ValutaDatum) >= @ZahlDatum THEN ROUND(l.RechBetrag * ISNULL(l.SkontoSatz, 0) / 100, 2) ELSE 0 END,
        0, l.Druckwährung, l.Druckwährung, l.Bankeinzug, ISNULL(l.ZahlungGesperrt, 0), l.Konto
    FROM (SELECT r.*, (SELECT MIN(a.Name1) FROM Adressen a WHERE a.Nummer = r.LiefNr AND a.Gruppe = 3) AS LiefName,
            -(SELECT ISNULL(SUM(b.Betrag), 0) FROM KrediVerw_Buchungen b WHERE b.RechNr = r.RechNr AND b.LiefNr = r.LiefNr AND b.KontoEvrovan IN ('Eingangsrechnung', 'KPL', 'VER')) AS RechBetrag,
            -(SELECT ISNULL(SUM(b.Betrag), 0) FROM KrediVerw_Buchungen b WHERE b.RechNr = r.RechNr AND b.LiefNr = r.LiefNr AND b.OPBerechnung = 1 AND ISNULL(b.Tag, '') <> 'SkontoVorschlag') AS OPBetrag
          FROM KrediVerw_Rechnungen r) l
    WHERE l.OPBetrag <> 0 AND l.LiefNr BETWEEN @VonLiefNr AND @BisLiefNr
      AND (@VonRechNr = '%' OR l.RechNr >= @VonRechNr) AND (@BisRechNr = '%' OR l.RechNr <= @BisRechNr)
      AND (@VonBelegNr = '%' OR l.BelegNr >= @VonBelegNr) AND (@BisBelegNr = '%' OR l.BelegNr <= @BisBelegNr)
      AND (@VonLiefName = '%' OR l.LiefName >= @VonLiefName) AND (@BisLiefName = '%' OR l.LiefName <= @BisLiefName)
      AND (@VonKonto = '%' OR l.Konto >= @VonKonto) AND (@BisKonto = '%' OR l.Konto <= @BisKonto)
      AND (@VonKST = '%' OR l.Kostenstelle >= @VonKST) AND (@BisKST = '%' OR l.Kostenstelle <= @BisKST)
      AND (@VonKommission = '%' OR l.Kommission >= @VonKommission) AND (@BisKommission = '%' OR l.Kommission <= @BisKommission)
      AND (ISNULL(@Sachbearbeiter, '%') = '%' OR l.Sachbearbeiter = @Sachbearbeiter)
      AND l.RechDatum BETWEEN @VonRechDatum AND @BisRechDatum AND l.ValutaDatum BETWEEN @VonValutaDatum AND @BisValutaDatum
      AND l.UST BETWEEN @VonUST AND @BisUST
      AND (@Bankeinzug = 0 OR (@Bankeinzug = 1 AND l.Bankeinzug = 1) OR (@Bankeinzug = 2 AND l.Bankeinzug = 0))
      AND (@ZahlungGesperrt = -1 OR ISNULL(l.ZahlungGesperrt, 0) = @ZahlungGesperrt)
    ORDER BY l.LiefNr, l.RechNr
END
GO
-- Books the selected rows of the payment list: payment, discount and reduction against their
-- counter accounts, on the payment date.
CREATE PROCEDURE [dbo].[Kreditoren_ZahlungsausgangBuchen] @ZahlDatum datetime, @ZahlGegenKonto nvarchar(50), @SkontoGegenKonto nvarchar(50),
    @MinderungGegenKonto nvarchar(50), @RechnerId nvarchar(100), @ZahlTyp int, @Konto nvarchar(255)
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @LetzteID bigint
    SELECT @LetzteID = ISNULL(MAX(ID), 0) FROM KrediVerw_Buchungen
    DELETE FROM KrediVerw_Buchungslog WHERE RechnerId = @RechnerId
    INSERT INTO KrediVerw_Buchungen (RechNr, LiefNr, VorgNr, Datum, Betrag, KontoFiBu, KontoEvrovan, Bemerkung, OPBerechnung, FiBuGebucht)
    SELECT RechNr, LiefNr, 'NO_Vorg', @ZahlDatum, Zahlbetrag, @ZahlGegenKonto, 'Zahlungsausgang', @Konto, 1, 0
    FROM KrediVerw_Temp_RechnungAuswahlErweitert WHERE RechnerId = @RechnerId AND Auswahl = 1 AND ISNULL(Zahlbetrag, 0) <> 0
    INSERT INTO KrediVerw_Buchungen (RechNr, LiefNr, VorgNr, Datum, Betrag, KontoFiBu, KontoEvrovan, Bemerkung, OPBerechnung, FiBuGebucht)
    SELECT RechNr, LiefNr, 'NO_Vorg', @ZahlDatum, Skonto, @SkontoGegenKonto, 'Skonto', @Konto, 1, 0
    FROM KrediVerw_Temp_RechnungAuswahlErweitert WHERE RechnerId = @RechnerId AND Auswahl = 1 AND ISNULL(Skonto, 0) <> 0
    INSERT INTO KrediVerw_Buchungen (RechNr, LiefNr, VorgNr, Datum, Betrag, KontoFiBu, KontoEvrovan, Bemerkung, OPBerechnung, FiBuGebucht)
    SELECT RechNr, LiefNr, 'NO_Vorg', @ZahlDatum, Minderung, @MinderungGegenKonto, 'Minderung', @Konto, 1, 0
    FROM KrediVerw_Temp_RechnungAuswahlErweitert WHERE RechnerId = @RechnerId AND Auswahl = 1 AND ISNULL(Minderung, 0) <> 0
    INSERT INTO KrediVerw_Buchungslog (RechnerId, SqlTyp, ID, LiefNr, VorgNr, RechNr, Datum, Betrag, KontoFiBu, KontoEvrovan, Bemerkung, OPBerechnung, FiBuGebucht, Tag, KST)
    SELECT @RechnerId, 'Insert', ID, LiefNr, VorgNr, RechNr, Datum, Betrag, KontoFiBu, KontoEvrovan, Bemerkung, OPBerechnung, FiBuGebucht, Tag, KST
    FROM KrediVerw_Buchungen WHERE ID > @LetzteID
    INSERT INTO KrediVerw_Buchungslog (RechnerId, SqlTyp, ID, LiefNr, VorgNr, RechNr, Datum, Betrag, KontoFiBu, KontoEvrovan, Bemerkung, OPBerechnung, FiBuGebucht, Tag, KST)
    SELECT @RechnerId, 'Delete', b.ID, b.LiefNr, b.VorgNr, b.RechNr, b.Datum, b.Betrag, b.KontoFiBu, b.KontoEvrovan, b.Bemerkung, b.OPBerechnung, b.FiBuGebucht, b.Tag, b.KST
    FROM KrediVerw_Buchungen b WHERE b.Tag = 'SkontoVorschlag'
      AND EXISTS (SELECT ID FROM KrediVerw_Temp_RechnungAuswahlErweitert t WHERE t.RechnerId = @RechnerId AND t.Auswahl = 1 AND t.RechNr = b.RechNr AND t.LiefNr = b.LiefNr)
    DELETE FROM KrediVerw_Buchungen WHERE Tag = 'SkontoVorschlag'
      AND EXISTS (SELECT ID FROM KrediVerw_Temp_RechnungAuswahlErweitert t WHERE t.RechnerId = @RechnerId AND t.Auswahl = 1 AND t.RechNr = KrediVerw_Buchungen.RechNr AND t.LiefNr = KrediVerw_Buchungen.LiefNr)
    DELETE FROM KrediVerw_Temp_RechnungAuswahlErweitert WHERE RechnerId = @RechnerId AND Auswahl = 1
END
GO

-- 071 addresses: the notes of an address (AdrNotiz, AdrDetailsNotizen, the follow-up list), its
-- calculation groups (AdrDetailsKalkulation), both counted by the address tree (AdresseBaum), and
-- the import profiles of AdrImport with their fixed column positions.
IF OBJECT_ID(N'dbo.AdressenLogbuch') IS NULL
CREATE TABLE AdressenLogbuch (
    [LogID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [AdrGruppe] tinyint NOT NULL, [AdrNummer] int NOT NULL,
    [Datum] datetime NULL, [Bearbeiter] nvarchar(50) NULL, [Erfasser] nvarchar(50) NULL, [Bemerkung] nvarchar(max) NULL,
    [Wiedervorlage] bit NULL, [WiedervorlageDatum] datetime NULL)
GO
IF OBJECT_ID(N'dbo.AdressenKalkulationsGruppen') IS NULL
CREATE TABLE AdressenKalkulationsGruppen (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [AdrGruppe] tinyint NOT NULL, [AdrNummer] int NOT NULL,
    [KalkulationsGruppeID] int NULL, [Faktor] float NULL)
GO
IF OBJECT_ID(N'dbo.AdrImportProfile') IS NULL
CREATE TABLE AdrImportProfile (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [Profilname] nvarchar(100) NULL, [Trennzeichen] nvarchar(10) NULL,
    [Umschlusszeichen] nvarchar(10) NULL, [ErsteZeileTitel] bit NULL, [SpaltenVonBisStelle] bit NULL,
    [Feld_NummerDefinition] nvarchar(255) NULL, [Feld_SuchnameDefinition] nvarchar(255) NULL, [Feld_AnredeDefinition] nvarchar(255) NULL,
    [Feld_Name1Definition] nvarchar(255) NULL, [Feld_Name2Definition] nvarchar(255) NULL, [Feld_Name3Definition] nvarchar(255) NULL,
    [Feld_StraßeDefinition] nvarchar(255) NULL, [Feld_LandDefinition] nvarchar(255) NULL, [Feld_PLZDefinition] nvarchar(255) NULL,
    [Feld_OrtDefinition] nvarchar(255) NULL, [Feld_TelefonDefinition] nvarchar(255) NULL, [Feld_FaxDefinition] nvarchar(255) NULL,
    [Feld_MobilDefinition] nvarchar(255) NULL, [Feld_EMailDefinition] nvarchar(255) NULL, [Feld_WebsiteDefinition] nvarchar(255) NULL,
    [Feld_InterneBemerkungDefinition] nvarchar(255) NULL, [Feld_ExterneBemerkungDefinition] nvarchar(255) NULL, [Feld_Untergruppe] int NULL)
GO
IF OBJECT_ID(N'dbo.AdrImportProfilStellen') IS NULL
CREATE TABLE AdrImportProfilStellen (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [ProfilID] int NOT NULL, [FeldNummer] int NOT NULL, [VonStelle] int NULL, [BisStelle] int NULL)
GO
-- 071 the open-issues list of the support (AdrBugListe): one row per issue, with the customer
-- it concerns and who takes care of it.
IF OBJECT_ID(N'dbo.AdrBugListe') IS NULL
CREATE TABLE AdrBugListe (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [Erfasser] nvarchar(50) NULL, [Datum] datetime NULL, [Telefon] nvarchar(80) NULL,
    [Kunde] nvarchar(255) NULL, [KundenNr] int NULL, [Bemerkung] nvarchar(max) NULL, [Zustaendiger] nvarchar(50) NULL, [Erledigt] bit NULL)
GO
-- 102 orders of goods: heads (BestellKopf), their lines (BestellElemente) and the selection the
-- lines are taken from (BestellElementeAuswahl, one set per ProgID); columns from the typed DataSets.
IF OBJECT_ID(N'dbo.BestellKopf') IS NULL
CREATE TABLE BestellKopf (
    [ID] int IDENTITY(1,1) NOT NULL, [Nummer] nvarchar(255) NOT NULL, [Bezeichnung] nvarchar(255) NULL, [HKZ] nvarchar(255) NULL,
    [Gruppe] tinyint NULL, [KundenNummer] int NULL, [Anrede] nvarchar(255) NULL, [Name1] nvarchar(255) NULL,
    [Name2] nvarchar(255) NULL, [Name3] nvarchar(255) NULL, [Strasse] nvarchar(255) NULL,
    [PLZ] nvarchar(255) NULL, [Ort] nvarchar(255) NULL, [VorNummer] nvarchar(255) NULL,
    [VorText] nvarchar(max) NULL, [SchlussNummer] nvarchar(255) NULL, [SchlussText] nvarchar(max) NULL,
    [ZahlNummer] nvarchar(255) NULL, [ZahlBedingung] nvarchar(max) NULL, [ErfassungsDatum] datetime NULL,
    [LieferDatum] datetime NULL, [BestellDatum] datetime NULL, [BS_Gedruckt] bit NOT NULL DEFAULT 0,
    [Ware_Eingegangen] bit NOT NULL DEFAULT 0, [Lieferung_Ueberfaellig] bit NOT NULL DEFAULT 0,
    [Rabatt] float NULL, [Skonto] float NULL, [Beschreibung] nvarchar(max) NULL, [Art] int NULL,
    [SkontoZiel] smallint NULL, [ZahlungZiel] smallint NULL, [Abgeschlossen] bit NOT NULL DEFAULT 0,
    [Kopieren] bit NOT NULL DEFAULT 0, [Preisgruppe] nvarchar(255) NULL, [Land] nvarchar(255) NULL,
    [BestellBetrag] float NULL, [SuchName] nvarchar(255) NULL, [EuroBestellung] bit NULL,
    [HausWährung] smallint NULL, [DruckWährung] smallint NULL, [B_KundenNummer] int NULL, [B_Gruppe] int NULL,
    [B_Anrede] nvarchar(255) NULL, [B_Name1] nvarchar(255) NULL, [B_Name2] nvarchar(255) NULL,
    [B_Name3] nvarchar(255) NULL, [B_Strasse] nvarchar(255) NULL, [B_PLZ] nvarchar(255) NULL,
    [B_Ort] nvarchar(255) NULL, [L_KundenNummer] int NULL, [L_Anrede] nvarchar(255) NULL,
    [L_Name1] nvarchar(255) NULL, [L_Name2] nvarchar(255) NULL, [L_Name3] nvarchar(255) NULL,
    [L_Strasse] nvarchar(255) NULL, [L_PLZ] nvarchar(255) NULL, [L_Ort] nvarchar(255) NULL,
    [L_Land] nvarchar(255) NULL, [Konto] nvarchar(255) NULL, [GegenKonto] nvarchar(255) NULL,
    [BestellStatus] smallint NULL, [BestellInfo] nvarchar(255) NULL, [NurEinHKZ] smallint NULL,
    [L_Gruppe] tinyint NULL, [Gewerk] nvarchar(255) NULL, [GesamtRabatt] bit NOT NULL DEFAULT 0,
    [Sachbearbeiter] nvarchar(255) NULL, [Fax] nvarchar(255) NULL, [KommissionsNr] nvarchar(255) NULL,
    [Zusammengefasst] bit NOT NULL DEFAULT 0, [Überwachungsdatum] datetime NULL,
    [ÜberwachungsText] nvarchar(max) NULL, [PosAusTabelle] nvarchar(255) NULL,
    [BestellInfoLS] nvarchar(255) NULL, [MWSTDruck] smallint NULL,
    [Vor_VorDruckPositionieren] bit NOT NULL DEFAULT 0, [Vor_Druckvorlage] int NULL,
    [Reklamation_GedrucktAm] datetime NULL, [Preisanfrage_GedrucktAm] datetime NULL,
    [Bestellung_GedrucktAm] datetime NULL, [Preisanfrage_Gedruckt] bit NOT NULL DEFAULT 0,
    [Reklamation_Gedruckt] bit NOT NULL DEFAULT 0, [Bestellung_Gedruckt] bit NOT NULL DEFAULT 0,
    [AbrufAuftrag] bit NOT NULL DEFAULT 0, PRIMARY KEY ([Nummer]))
GO
IF OBJECT_ID(N'dbo.BestellElemente') IS NULL
CREATE TABLE BestellElemente (
    [ID] int IDENTITY(1,1) NOT NULL, [KopfNummer] nvarchar(255) NOT NULL, [LaufendeNummer] int NOT NULL, [MatchCode] nvarchar(255) NULL,
    [ArtikelNummer] nvarchar(255) NULL, [HKZ] nvarchar(255) NULL, [Bezeichnung] nvarchar(255) NULL,
    [BestellNummer] nvarchar(255) NULL, [Text1] nvarchar(255) NULL, [Text2] nvarchar(255) NULL,
    [Text3] nvarchar(255) NULL, [Langtext] nvarchar(max) NULL, [Ek] float NULL, [Vk1] float NULL,
    [Vk2] float NULL, [Multi] float NULL, [Rabatt] float NULL, [Stueck] float NULL, [LohnMinuten] float NULL,
    [Kennziffer] nvarchar(255) NULL, [VonPos] int NULL, [BisPos] int NULL, [Paket] nvarchar(255) NULL,
    [Kopieren] bit NOT NULL DEFAULT 0, [Gedruckt] bit NOT NULL DEFAULT 0, [Verarbeitet] bit NOT NULL DEFAULT 0,
    [Mwst] nvarchar(255) NULL, [Ware_Gekommen] bit NOT NULL DEFAULT 0, [MengenEinheit] nvarchar(255) NULL,
    [LieferMenge] float NULL, [LieferDatum] float NULL, [PreisPer] smallint NULL, [Stueck_Bestellt] float NULL,
    [Bestellen] bit NOT NULL DEFAULT 0, [ArtikelIdent] int NULL, [Geliefert] bit NULL,
    [AlternativeArtikelNr] nvarchar(255) NULL, [Bestellt] bit NOT NULL DEFAULT 0,
    [PosAusProjekt] nvarchar(255) NULL, [PositionsNummer] nvarchar(255) NULL, [Rabatt_2] float NULL,
    [Rabatt_3] float NULL, [Artikel_Ek] float NULL, [Langtext_Drucken] bit NOT NULL DEFAULT 0,
    [TeuerungsZuschlag] float NULL, [LagerMenge] float NULL, [LagerGebucht] bit NOT NULL DEFAULT 0,
    [Reklamiert] bit NOT NULL DEFAULT 0, [GH_Lieferdatum] datetime NULL, [GH_AuftragNummer] nvarchar(255) NULL,
    [GH_LieferungEintragen] bit NOT NULL DEFAULT 0, [UPosLfdZaehler] int NULL, [MWSTSatz] float NULL,
    PRIMARY KEY ([ID]))
GO
IF OBJECT_ID(N'dbo.BestellElementeAuswahl') IS NULL
CREATE TABLE BestellElementeAuswahl (
    [ProgID] nvarchar(255) NOT NULL, [Sort] nvarchar(255) NOT NULL, [MatchCode] nvarchar(255) NULL,
    [ArtikelNummer] nvarchar(255) NULL, [HKZ] nvarchar(255) NULL, [Bezeichnung] nvarchar(255) NULL,
    [BestellNummer] nvarchar(255) NULL, [Text1] nvarchar(255) NULL, [Text2] nvarchar(255) NULL,
    [Text3] nvarchar(255) NULL, [Langtext] nvarchar(max) NULL, [Ek] float NULL, [Vk1] float NULL,
    [Vk2] float NULL, [Multi] float NULL, [Rabatt] float NULL, [Stueck] float NULL, [LohnMinuten] float NULL,
    [Kennziffer] nvarchar(255) NULL, [VonPos] int NULL, [BisPos] int NULL, [Paket] nvarchar(255) NULL,
    [Kopieren] bit NOT NULL DEFAULT 0, [Gedruckt] bit NOT NULL DEFAULT 0, [Verarbeitet] bit NOT NULL DEFAULT 0,
    [Mwst] nvarchar(255) NULL, [Ware_Gekommen] bit NOT NULL DEFAULT 0, [MengenEinheit] nvarchar(255) NULL,
    [LieferMenge] float NULL, [LieferDatum] float NULL, [PreisPer] smallint NULL, [Stueck_Bestellt] float NULL,
    [Bestellen] bit NOT NULL DEFAULT 0, [ArtikelIdent] int NULL, [Geliefert] bit NULL,
    [AlternativeArtikelNr] nvarchar(255) NULL, [Bestellt] bit NOT NULL DEFAULT 0,
    [PosAusProjekt] nvarchar(255) NULL, [PositionsNummer] nvarchar(255) NULL, [OK] bit NOT NULL DEFAULT 0,
    [LagerMenge] float NULL, [ProjektEKVerwenden] bit NOT NULL DEFAULT 0, [UPosLfdZaehler] int NULL,
    PRIMARY KEY ([ProgID], [Sort]))
GO
-- 097 online orders: the status names of the order form, and the procedure that fills the order
-- list of one program instance (KT_ABA_Kopf_Temp, above) anew from the work orders (Art 5) of the
-- last @In_AnzTage days, with the site address as Arbeit_*.
IF OBJECT_ID(N'dbo.KT_ABA_Status') IS NULL
CREATE TABLE KT_ABA_Status ([ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [Bezeichnung] nvarchar(255) NULL)
GO
CREATE PROCEDURE [dbo].[KT_ABA_TempKopfDaten_Erzeugen] @IN_ProgID nvarchar(255), @IN_AllesMarkieren bit, @In_AnzTage int, @IN_EvrovanCloud bit = 0
AS
BEGIN
    SET NOCOUNT ON
    DELETE FROM KT_ABA_Kopf_Temp WHERE ProgID = @IN_ProgID
    INSERT INTO KT_ABA_Kopf_Temp (ProgID, Vorgang, GeräteNummer, Bezeichnung, Termin, Zeit, Monteur, ABA_Status, Suchname, Arbeit_Name,
        Arbeit_Straße, Arbeit_Ort, Arbeit_Telefon, Arbeit_Handy, ArbeitsauftragBemerkung, AusstattungsNummer, ZurVerrechnungFreigegeben, Abgleichen)
    SELECT @IN_ProgID, Nummer, 0, Bezeichnung, Termin, Zeit, Monteur, ABA_Status, Suchname, B_Name1,
        B_Strasse, B_Ort, B_Telefon, B_Handy, ArbeitsauftragBemerkung, AusstattungsNummer, ISNULL(ZurVerrechnungFreigegeben, 0), @IN_AllesMarkieren
    FROM KleinteilKopf WHERE Art = 5 AND ErfassungsDatum >= DATEADD(day, -@In_AnzTage, GETDATE())
END
GO

-- 103 customer information: the articles of the KIS article search, one list per computer
-- (KISConnect.KISArtikelSuchen/KISArtikelSuche_Auswählen); the chosen ones filter the tree.
IF OBJECT_ID(N'dbo.KIS_ArtikelAuswahl') IS NULL
CREATE TABLE KIS_ArtikelAuswahl (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [ComputerID] nvarchar(100) NOT NULL,
    [HKZ] nvarchar(4) NULL, [BestellNr] nvarchar(30) NULL, [Text1] nvarchar(255) NULL, [Ausgewählt] bit NOT NULL DEFAULT 0)
GO

-- 006_QuateroKundendienst: the equipment macros (KDMakroKopf, KDMakroSpalte, KDVorgabeAnlagen: header,
-- columns, default lines; each macro's equipment rows stand in its own table KD_AusstattungNNN) and the
-- kinds of due dates (KD_Fälligkeitsarten, the batch's due-date filter).
IF OBJECT_ID(N'dbo.KD_MakrosKopf') IS NULL
CREATE TABLE KD_MakrosKopf ([MakroID] int NOT NULL PRIMARY KEY, [Bezeichnung] nvarchar(50) NULL, [Icon] nvarchar(255) NULL)
GO
IF OBJECT_ID(N'dbo.KD_MakrosSpalten') IS NULL
CREATE TABLE KD_MakrosSpalten ([MakroID] int NOT NULL, [SpaltenNr] int NOT NULL, [Bezeichnung] nvarchar(50) NULL, [Breite] int NULL,
    PRIMARY KEY ([MakroID], [SpaltenNr]))
GO
IF OBJECT_ID(N'dbo.KD_MakrosZeilen') IS NULL
CREATE TABLE KD_MakrosZeilen ([MakroID] int NOT NULL, [ZeilenNr] smallint NOT NULL, [Bezeichnung] nvarchar(30) NULL, [Feld1] nvarchar(10) NULL,
    PRIMARY KEY ([MakroID], [ZeilenNr]))
GO
IF OBJECT_ID(N'dbo.KD_FälligkeitenArten') IS NULL
CREATE TABLE KD_FälligkeitenArten ([ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [Bezeichnung] nvarchar(255) NULL)
GO

-- 036_QuateroMareon: the Mareon portal's lists, one per computer (RechnerID), filled by MareonConnect
-- (companies, orders, invoices, attachments, fixed-price agreements and their rebates/surcharges)
-- and the time reports' list (SbConnect).
IF OBJECT_ID(N'dbo.Mareon_UnternehmensListe') IS NULL
CREATE TABLE Mareon_UnternehmensListe ([ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [RechnerID] nvarchar(100) NOT NULL,
    [UNR] nvarchar(256) NULL, [PN] nvarchar(50) NULL, [SubUNR] nvarchar(19) NULL, [Bezeichnung] nvarchar(255) NULL,
    [FesteStornierungsgruende] bit NULL, [Stornierungsgruende] nvarchar(max) NULL, [AlleFPAKatalogeLesen] bit NULL,
    [benutztSubUnternehmensNr] bit NULL, [ZahlungsZielDeaktiviert] bit NULL, [VorbehaltStatusAktiviert] bit NULL,
    [AuftragParkenAktiviert] bit NULL, [SignaturAktiviert] bit NULL, [ArchivAktiviert] bit NULL, [SkontoDeaktiviert] bit NULL,
    [RabattDeaktiviert] bit NULL, [FPAMitRabattAktiviert] bit NULL, [RechnungOhneErledigt] bit NULL)
GO
IF OBJECT_ID(N'dbo.Mareon_AuftragsListe') IS NULL
CREATE TABLE Mareon_AuftragsListe ([ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [RechnerID] nvarchar(100) NOT NULL,
    [UNR] nvarchar(256) NULL, [PN] nvarchar(50) NULL, [SubUNR] nvarchar(19) NULL, [AuftragsNr] nvarchar(30) NULL,
    [AnzeigeAuftragsNr] nvarchar(30) NULL, [AuftragsStatus] nvarchar(40) NULL, [AuftragsTyp] nvarchar(40) NULL, [Telefonisch] bit NULL,
    [ErteiltAm] datetime NULL, [LetzteAenderung] datetime NULL, [Schaetzkosten] float NULL, [AuftragsInfo] nvarchar(max) NULL,
    [VorgangsNr] nvarchar(10) NULL)
GO
IF OBJECT_ID(N'dbo.Mareon_RechnungsListe') IS NULL
CREATE TABLE Mareon_RechnungsListe ([ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [RechnerID] nvarchar(100) NOT NULL,
    [UNR] nvarchar(256) NULL, [SubUNR] nvarchar(19) NULL, [invoiceMareonId] nvarchar(50) NULL, [invoiceErpId] nvarchar(50) NULL,
    [clientId] nvarchar(50) NULL, [RechnungsStatus] nvarchar(40) NULL, [LetzteAenderung] datetime NULL, [RechnungsTyp] nvarchar(40) NULL,
    [Bruttobetrag] float NULL)
GO
IF OBJECT_ID(N'dbo.Mareon_AttachmentListe') IS NULL
CREATE TABLE Mareon_AttachmentListe ([ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [RechnerID] nvarchar(100) NOT NULL,
    [invoiceMareonId] nvarchar(50) NULL, [AuftragsNr] nvarchar(30) NULL, [Auswahl] bit NULL, [Name] nvarchar(255) NULL,
    [AttachmentID] int NULL, [AktuelleVersion] int NULL, [Erstellt] datetime NULL, [LetzteÄnderung] datetime NULL,
    [Gelöscht] bit NULL, [IsReadOnly] bit NULL)
GO
IF OBJECT_ID(N'dbo.Mareon_FestpreisNamensListe') IS NULL
CREATE TABLE Mareon_FestpreisNamensListe ([ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [RechnerID] nvarchar(100) NOT NULL,
    [UNR] nvarchar(256) NULL, [SubUNR] nvarchar(19) NULL, [PN] nvarchar(50) NULL, [Festpreisabkommen] nvarchar(100) NULL)
GO
IF OBJECT_ID(N'dbo.Mareon_FestpreisListe') IS NULL
CREATE TABLE Mareon_FestpreisListe ([ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [RechnerID] nvarchar(100) NOT NULL,
    [UNR] nvarchar(256) NULL, [SubUNR] nvarchar(19) NULL, [Festpreisabkommen] nvarchar(100) NULL, [KeyNummer] nvarchar(50) NULL,
    [Kurztext] nvarchar(255) NULL, [Langtext] nvarchar(max) NULL, [Preis] float NULL, [Einheit] nvarchar(20) NULL, [Typ] nvarchar(20) NULL,
    [GültigVon] datetime NULL, [GültigBis] datetime NULL)
GO
IF OBJECT_ID(N'dbo.Mareon_FestpreisAbschlagsListe') IS NULL
CREATE TABLE Mareon_FestpreisAbschlagsListe ([ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [RechnerID] nvarchar(100) NOT NULL,
    [UNR] nvarchar(256) NULL, [SubUNR] nvarchar(19) NULL, [FestPreisabkommen] nvarchar(100) NULL, [Typ] nvarchar(1) NULL,
    [Limit] float NULL, [Betrag] float NULL)
GO
IF OBJECT_ID(N'dbo.StundenberichtListe') IS NULL
CREATE TABLE StundenberichtListe ([ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [RechnerID] nvarchar(100) NOT NULL,
    [eMailID] nvarchar(100) NULL, [Datum] datetime NULL, [Von] nvarchar(255) NULL, [Status] int NULL, [XML_Dateiname] nvarchar(255) NULL,
    [PDF_Dateiname] nvarchar(255) NULL, [PDF_Groesse] int NULL)
GO

-- Number ranges (049 Nummernkreise.NeueNummer, used by 036's small orders and others):
-- NummernKreise_NeueNummerHolen gives the number after the last one of kind @Art (the kind's name in
-- capitals, VORGANG for the small orders) of client @Kasse; NummernKreise_NummerChecken tells
-- whether a number is already an order's number, invoice, order or offer number (other than
-- those of order @VorgangsNummer).
-- issue 22: the kinds named after their tables (Nummernkreise.Beleg.Table_*) keep their last number in a column each.
ALTER TABLE Nummernkreise ADD [Table_KassenVerw_Kassenbuch] nvarchar(20) NULL,
    [Table_KassenVerw_Kassenbuch_Splits] nvarchar(20) NULL, [Table_KassenVerw_Kassenschnitt] nvarchar(20) NULL,
    [Table_DebiVerw_Rechnungen] nvarchar(20) NULL, [Table_DebiVerw_Mahnlauf] nvarchar(20) NULL,
    [Table_DebiVerw_Abbuchung] nvarchar(20) NULL, [Table_KrediVerw_Rechnungen] nvarchar(20) NULL,
    [Table_KrediVerw_Buchungen] nvarchar(20) NULL, [Table_KrediVerw_Mahnlauf] nvarchar(20) NULL,
    [Table_KrediVerw_Abbuchung] nvarchar(20) NULL, [Table_BankVerw_Buchungen] nvarchar(20) NULL,
    [Table_BankVerw_Buchungen_Splits] nvarchar(20) NULL, [Table_BankVerw_Abbuchungen] nvarchar(20) NULL,
    [Table_base_Massnahmen] nvarchar(20) NULL, [Table_base_MassnahmenVorlagen] nvarchar(20) NULL
GO
CREATE PROCEDURE [dbo].[NummernKreise_NeueNummerHolen] @Art nvarchar(50), @Kasse int
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @Letzte nvarchar(20)
    SELECT @Letzte = CASE @Art WHEN 'VORGANG' THEN VorgangsNummer WHEN 'RECHNUNG' THEN RechnungsNummer WHEN 'WARTUNGSRECHNUNG' THEN RechnungsNummer
        WHEN 'ANGEBOT' THEN AngebotsNummer WHEN 'AUFTRAG' THEN AuftragsNummer WHEN 'LIEFERSCHEIN' THEN LieferscheinNummer
        WHEN 'GUTSCHRIFT' THEN GutschriftsNummer WHEN 'ARBEITSAUFTRAG' THEN ArbeitsAuftragsNummer WHEN 'ONLINE' THEN OnlineNummer
        WHEN 'WARTUNGSAUFTRAG' THEN WartungsAuftragsNummer WHEN 'KASSENGUTSCHRIFT' THEN KassenGutschriftNummer
        WHEN 'BESTELLUNG' THEN BestellVorgangsNummer WHEN 'PREISSPIEGEL' THEN PreisSpiegelNummer WHEN 'KASSENBELEG' THEN KassenBeleg
        WHEN 'PROJEKTAUFTRAG' THEN ProjektauftragsNummer WHEN 'KREDITORENBELEG' THEN KreditorenBelegNummer
        WHEN 'TABLE_KASSENVERW_KASSENBUCH' THEN Table_KassenVerw_Kassenbuch
        WHEN 'TABLE_KASSENVERW_KASSENBUCH_SPLITS' THEN Table_KassenVerw_Kassenbuch_Splits
        WHEN 'TABLE_KASSENVERW_KASSENSCHNITT' THEN Table_KassenVerw_Kassenschnitt
        WHEN 'TABLE_DEBIVERW_RECHNUNGEN' THEN Table_DebiVerw_Rechnungen
        WHEN 'TABLE_DEBIVERW_MAHNLAUF' THEN Table_DebiVerw_Mahnlauf
        WHEN 'TABLE_DEBIVERW_ABBUCHUNG' THEN Table_DebiVerw_Abbuchung
        WHEN 'TABLE_KREDIVERW_RECHNUNGEN' THEN Table_KrediVerw_Rechnungen
        WHEN 'TABLE_KREDIVERW_BUCHUNGEN' THEN Table_KrediVerw_Buchungen
        WHEN 'TABLE_KREDIVERW_MAHNLAUF' THEN Table_KrediVerw_Mahnlauf
        WHEN 'TABLE_KREDIVERW_ABBUCHUNG' THEN Table_KrediVerw_Abbuchung
        WHEN 'TABLE_BANKVERW_BUCHUNGEN' THEN Table_BankVerw_Buchungen
        WHEN 'TABLE_BANKVERW_BUCHUNGEN_SPLITS' THEN Table_BankVerw_Buchungen_Splits
        WHEN 'TABLE_BANKVERW_ABBUCHUNGEN' THEN Table_BankVerw_Abbuchungen
        WHEN 'TABLE_BASE_MASSNAHMEN' THEN Table_base_Massnahmen
        WHEN 'TABLE_BASE_MASSNAHMENVORLAGEN' THEN Table_base_MassnahmenVorlagen END
    FROM Nummernkreise WHERE Mandant = @Kasse
    SELECT CAST(CAST(ISNULL(@Letzte, '0') AS int) + 1 AS nvarchar(20)) AS NeueNummer, '0' AS Fehler
END
GO
CREATE PROCEDURE [dbo].[NummernKreise_NummerChecken] @Art nvarchar(50), @Nummer nvarchar(20), @VorgangsNummer nvarchar(20)
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @Eigene nvarchar(20) = ISNULL(@VorgangsNummer, '')
    DECLARE @Rechnung bit = CASE WHEN EXISTS (SELECT Nummer FROM KleinteilKopf WHERE RechnungNummer = @Nummer AND Nummer <> @Eigene) THEN 1 ELSE 0 END
    DECLARE @Vorgang bit = CASE WHEN EXISTS (SELECT Nummer FROM KleinteilKopf WHERE Nummer = @Nummer) THEN 1 ELSE 0 END
    DECLARE @Auftrag bit = CASE WHEN EXISTS (SELECT Nummer FROM KleinteilKopf WHERE AuftragsNummer = @Nummer AND Nummer <> @Eigene) THEN 1 ELSE 0 END
    DECLARE @Angebot bit = CASE WHEN EXISTS (SELECT Nummer FROM KleinteilKopf WHERE AngebotsNummer = @Nummer AND Nummer <> @Eigene) THEN 1 ELSE 0 END
    SELECT @Nummer AS Nummer,
        CASE WHEN @Rechnung = 1 THEN 'RechnungNummer' WHEN @Vorgang = 1 THEN 'Nummer' WHEN @Auftrag = 1 THEN 'AuftragsNummer' WHEN @Angebot = 1 THEN 'AngebotsNummer' ELSE '' END AS Feld,
        @Rechnung AS RechnungsNummerFound, @Vorgang AS VorgangsNummerFound, @Auftrag AS AuftragsNummerFound, @Angebot AS AngebotsNummerFound,
        0 AS PreisListenFound, 0 AS PreisSpiegelFound
END
GO
GO
-- The creditors' counter accounts (FiBuConnect.FiBuComboSetzenKredi, the FiBu account settings).
IF OBJECT_ID(N'dbo.Auftrag_Kreditoren_Gegenkonto') IS NULL
CREATE TABLE [dbo].[Auftrag_Kreditoren_Gegenkonto] (
    [ID] INT IDENTITY(1,1) NOT NULL, [Konto] NVARCHAR(50) NULL, [Bezeichnung] NVARCHAR(255) NULL,
    CONSTRAINT [PK_Auftrag_Kreditoren_Gegenkonto] PRIMARY KEY ([ID]))
GO

-- System_ModuleUsersLog / System_ModuleUsers (049 RegistrierungOnline): the workplaces that
-- the licence check counts (a row per computer, and the users logged in on it).
IF OBJECT_ID(N'dbo.System_ModuleUsersLog') IS NULL CREATE TABLE [dbo].[System_ModuleUsersLog] (
    [ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [RechnerID] NVARCHAR(50) NULL
);
GO
IF OBJECT_ID(N'dbo.System_ModuleUsers') IS NULL CREATE TABLE [dbo].[System_ModuleUsers] (
    [ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Computername] NVARCHAR(50) NULL,
    [Benutzer] NVARCHAR(50) NULL,
    [RechnerId] NVARCHAR(50) NULL,
    [Datum] DATETIME NULL,
    [TransactionID] BIGINT NULL
);
GO

-- 047 debtors (Quatero.Debitoren): the dunning settings per level (MahnEinstellungen), this
-- computer's payment list, and the procedures of the payment run and of raising the dunning
-- level. Invoice and fee bookings are stored negative, payments, discounts and reductions
-- positive; the open amount is the negated sum of the bookings with OPBerechnung; the dunning
-- level is the count of fee bookings (Mahngebühr, Betrag <= 0).
IF OBJECT_ID(N'dbo.DebiVerw_Mahnung_Einstellung') IS NULL
CREATE TABLE [dbo].[DebiVerw_Mahnung_Einstellung] (
    [Mahnstufe] INT NOT NULL PRIMARY KEY, [Karenztage] INT NULL, [Gebuehren] FLOAT NULL, [Zinsen] FLOAT NULL)
GO
IF OBJECT_ID(N'dbo.DebiVerw_TempAuswahlErweitert') IS NULL
CREATE TABLE [dbo].[DebiVerw_TempAuswahlErweitert] (
    [ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [RechnerId] NVARCHAR(100) NOT NULL, [Auswahl] BIT NOT NULL DEFAULT (0),
    [RechNr] NVARCHAR(10) NOT NULL, [Zahlbetrag] DECIMAL(18, 2) NULL, [SkontoEingabe] DECIMAL(18, 2) NULL,
    [MinderungEingabe] DECIMAL(18, 2) NULL, [SicherheitEingabe] DECIMAL(18, 2) NULL, [OPBetrag] DECIMAL(18, 2) NULL,
    [KdNr] INT NULL, [KdName] NVARCHAR(255) NULL, [VorgNr] NVARCHAR(10) NULL, [RechDatum] DATETIME NULL, [ZahlZiel] SMALLINT NULL,
    [RechBetrag] DECIMAL(18, 2) NULL, [ZahlungBisher] DECIMAL(18, 2) NULL, [ZahlDatum] DATETIME NULL, [Mahngebühr] DECIMAL(18, 2) NULL,
    [Mahnstufe] INT NULL, [Mahndatum] DATETIME NULL, [Mahnen] BIT NULL, [FälligAm] DATETIME NULL, [VertragBeginn] DATETIME NULL,
    [VertragEnde] DATETIME NULL, [Bemerkung] NVARCHAR(MAX) NULL, [ExtBemerkung] NVARCHAR(MAX) NULL)
GO
-- The payment list of one computer (DebiVerwZahlung): the open invoices in the filter, each
-- proposed for its whole open amount. Mahnfähige 1 dunnable, 2 not dunnable, 3 fees open; Mahnstufe
-- -1 any level; Bankeinzug 1 with, 2 without direct debit.
CREATE PROCEDURE [dbo].[GetDebitoren_ZahlungGefiltert] @VonKdNr int, @BisKdNr int, @VonKdName nvarchar(255), @BisKdName nvarchar(255),
    @VonRechNr nvarchar(255), @BisRechNr nvarchar(255), @VonVorgNr nvarchar(255), @BisVorgNr nvarchar(255),
    @VonRechDatum datetime, @BisRechDatum datetime, @VonZahlDatum datetime, @BisZahlDatum datetime,
    @VonKonto nvarchar(50), @BisKonto nvarchar(50), @VonGegenkonto nvarchar(50), @BisGegenkonto nvarchar(50),
    @Bankeinzug int, @Mahnfähige int, @Fällig bit, @BisFälligDatum datetime, @Mahnstufe int, @RechnerId nvarchar(100)
AS
BEGIN
    SET NOCOUNT ON
    DELETE FROM DebiVerw_TempAuswahlErweitert WHERE RechnerId = @RechnerId
    INSERT INTO DebiVerw_TempAuswahlErweitert (RechnerId, Auswahl, RechNr, Zahlbetrag, SkontoEingabe, MinderungEingabe, SicherheitEingabe,
        OPBetrag, KdNr, KdName, VorgNr, RechDatum, ZahlZiel, RechBetrag, ZahlungBisher, ZahlDatum, Mahngebühr, Mahnstufe, Mahndatum,
        Mahnen, FälligAm, Bemerkung, ExtBemerkung)
    SELECT @RechnerId, 0, l.RechNr, l.OPBetrag, 0, 0, 0, l.OPBetrag, l.KdNr, l.KdName, l.VorgNr, l.RechDatum, l.Zahlungsziel, l.RechBetrag,
        l.ZahlungBisher, l.ZahlDatum, l.Mahngebühr, l.Mahnstufe, l.Mahndatum, l.Mahnen, DATEADD(day, ISNULL(l.Zahlungsziel, 0), l.RechDatum), '', l.ExtBemerkung
    FROM (SELECT r.*, (SELECT MIN(a.Name1) FROM Adressen a WHERE a.Nummer = r.KdNr AND a.Gruppe = 1) AS KdName,
            -(SELECT ISNULL(SUM(b.Betrag), 0) FROM DebiVerw_Buchungen b WHERE b.RechNr = r.RechNr AND b.OPBerechnung = 1) AS OPBetrag,
            -(SELECT ISNULL(SUM(b.Betrag), 0) FROM DebiVerw_Buchungen b WHERE b.RechNr = r.RechNr AND b.KontoEvrovan IN ('Schlussrechnung', 'Abschlagrechnung', 'Gutschrift')) AS RechBetrag,
            (SELECT ISNULL(SUM(b.Betrag), 0) FROM DebiVerw_Buchungen b WHERE b.RechNr = r.RechNr AND b.KontoEvrovan = 'Zahlungseingang') AS ZahlungBisher,
            (SELECT MAX(b.Datum) FROM DebiVerw_Buchungen b WHERE b.RechNr = r.RechNr AND b.KontoEvrovan = 'Zahlungseingang') AS ZahlDatum,
            -(SELECT ISNULL(SUM(b.Betrag), 0) FROM DebiVerw_Buchungen b WHERE b.RechNr = r.RechNr AND b.KontoEvrovan = 'Mahngebühr') AS Mahngebühr,
            (SELECT COUNT(*) FROM DebiVerw_Buchungen b WHERE b.RechNr = r.RechNr AND b.KontoEvrovan = 'Mahngebühr' AND b.Betrag <= 0) AS Mahnstufe,
            (SELECT MAX(b.Datum) FROM DebiVerw_Buchungen b WHERE b.RechNr = r.RechNr AND b.KontoEvrovan = 'Mahngebühr') AS Mahndatum
          FROM DebiVerw_Rechnungen r) l
    WHERE l.OPBetrag <> 0 AND l.KdNr BETWEEN @VonKdNr AND @BisKdNr
      AND (@VonRechNr = '%' OR l.RechNr >= @VonRechNr) AND (@BisRechNr = '%' OR l.RechNr <= @BisRechNr)
      AND (@VonVorgNr = '%' OR l.VorgNr >= @VonVorgNr) AND (@BisVorgNr = '%' OR l.VorgNr <= @BisVorgNr)
      AND (@VonKdName = '%' OR l.KdName >= @VonKdName) AND (@BisKdName = '%' OR l.KdName <= @BisKdName)
      AND (@VonKonto = '%' OR l.Konto >= @VonKonto) AND (@BisKonto = '%' OR l.Konto <= @BisKonto)
      AND l.RechDatum BETWEEN @VonRechDatum AND @BisRechDatum
      AND (@Bankeinzug = 0 OR (@Bankeinzug = 1 AND l.Bankeinzug = 1) OR (@Bankeinzug = 2 AND ISNULL(l.Bankeinzug, 0) = 0))
      AND (@Mahnfähige = 0 OR (@Mahnfähige = 1 AND ISNULL(l.Mahnen, 1) = 1) OR (@Mahnfähige = 2 AND l.Mahnen = 0) OR (@Mahnfähige = 3 AND l.Mahngebühr > 0))
      AND (@Fällig = 0 OR DATEADD(day, ISNULL(l.Zahlungsziel, 0), l.RechDatum) <= @BisFälligDatum)
      AND (@Mahnstufe = -1 OR l.Mahnstufe = @Mahnstufe)
    ORDER BY l.KdNr, l.RechNr
END
GO
-- Books the selected rows of the payment list: payment, discount, reduction and security
-- against their counter accounts, on the payment date; the booked rows leave the list.
-- Each run logs its bookings for the workstation (its earlier run's log is dropped), which Debitoren_BuchungenRueckgaengig undoes.
CREATE PROCEDURE [dbo].[Debitoren_ZahlungsausgangBuchen] @ZahlDatum datetime, @ZahlGegenKonto nvarchar(50), @SkontoGegenKonto nvarchar(50),
    @MinderungGegenKonto nvarchar(50), @SicherheitGegenKonto nvarchar(50), @RechnerId nvarchar(100), @ZahlTyp int, @Konto nvarchar(255)
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @LetzteID int
    SELECT @LetzteID = ISNULL(MAX(ID), 0) FROM DebiVerw_Buchungen
    INSERT INTO DebiVerw_Buchungen (RechNr, KdNr, VorgNr, Datum, Betrag, KontoFiBu, KontoEvrovan, Bemerkung, OPBerechnung, FiBuGebucht)
    SELECT RechNr, KdNr, VorgNr, @ZahlDatum, Zahlbetrag, @ZahlGegenKonto, 'Zahlungseingang', @Konto, 1, 0
    FROM DebiVerw_TempAuswahlErweitert WHERE RechnerId = @RechnerId AND Auswahl = 1 AND ISNULL(Zahlbetrag, 0) <> 0
    INSERT INTO DebiVerw_Buchungen (RechNr, KdNr, VorgNr, Datum, Betrag, KontoFiBu, KontoEvrovan, Bemerkung, OPBerechnung, FiBuGebucht)
    SELECT RechNr, KdNr, VorgNr, @ZahlDatum, SkontoEingabe, @SkontoGegenKonto, 'Skonto', @Konto, 1, 0
    FROM DebiVerw_TempAuswahlErweitert WHERE RechnerId = @RechnerId AND Auswahl = 1 AND ISNULL(SkontoEingabe, 0) <> 0
    INSERT INTO DebiVerw_Buchungen (RechNr, KdNr, VorgNr, Datum, Betrag, KontoFiBu, KontoEvrovan, Bemerkung, OPBerechnung, FiBuGebucht)
    SELECT RechNr, KdNr, VorgNr, @ZahlDatum, MinderungEingabe, @MinderungGegenKonto, 'Minderung', @Konto, 1, 0
    FROM DebiVerw_TempAuswahlErweitert WHERE RechnerId = @RechnerId AND Auswahl = 1 AND ISNULL(MinderungEingabe, 0) <> 0
    INSERT INTO DebiVerw_Buchungen (RechNr, KdNr, VorgNr, Datum, Betrag, KontoFiBu, KontoEvrovan, Bemerkung, OPBerechnung, FiBuGebucht)
    SELECT RechNr, KdNr, VorgNr, @ZahlDatum, SicherheitEingabe, @SicherheitGegenKonto, 'Sicherheit', @Konto, 1, 0
    FROM DebiVerw_TempAuswahlErweitert WHERE RechnerId = @RechnerId AND Auswahl = 1 AND ISNULL(SicherheitEingabe, 0) <> 0
    DELETE FROM DebiVerw_TempAuswahlErweitert WHERE RechnerId = @RechnerId AND Auswahl = 1
    DELETE FROM DebiVerw_Buchungslog WHERE RechnerId = @RechnerId
    INSERT INTO DebiVerw_Buchungslog (RechnerId, SqlTyp, ID, KdNr, VorgNr, RechNr, Datum, Betrag, KontoFiBu, KontoEvrovan, Bemerkung, OPBerechnung, FiBuGebucht, KST)
    SELECT @RechnerId, 'Insert', ID, KdNr, VorgNr, RechNr, Datum, Betrag, KontoFiBu, KontoEvrovan, Bemerkung, OPBerechnung, FiBuGebucht, KST
    FROM DebiVerw_Buchungen WHERE ID > @LetzteID
END
GO
-- One dunning level more for an open invoice: a fee booking of the new fee (stored negative, so
-- it is owed). Not raised past level 3, nor for an invoice with nothing open.
CREATE PROCEDURE [dbo].[Debitoren_MahnstufeErhöhen] @RechNr nvarchar(10), @NeueMahngebühr float, @MahnstufeErhöht bit OUTPUT
AS
BEGIN
    SET NOCOUNT ON
    SET @MahnstufeErhöht = 0
    IF (SELECT COUNT(*) FROM DebiVerw_Buchungen WHERE RechNr = @RechNr AND KontoEvrovan = 'Mahngebühr' AND Betrag <= 0) < 3
       AND (SELECT ISNULL(SUM(Betrag), 0) FROM DebiVerw_Buchungen WHERE RechNr = @RechNr AND OPBerechnung = 1) < 0
    BEGIN
        INSERT INTO DebiVerw_Buchungen (RechNr, KdNr, VorgNr, Datum, Betrag, KontoFiBu, KontoEvrovan, Bemerkung, OPBerechnung, FiBuGebucht)
        SELECT RechNr, KdNr, ISNULL(VorgNr, ''), CAST(GETDATE() AS date), -ABS(ISNULL(@NeueMahngebühr, 0)), '', 'Mahngebühr', '', 1, 0
        FROM DebiVerw_Rechnungen WHERE RechNr = @RechNr
        SET @MahnstufeErhöht = 1
    END
END
GO

-- 058 account watch (Quatero.Kontoueberwachung): the import profiles of bank statement files with
-- their sign numbers, the movements of a file imported on a computer with the open item each is
-- booked with (KassenbuchZuordnungen), and the cash book (KassenbuchVorgänge) with its links to
-- debtor and creditor invoices.
IF OBJECT_ID(N'dbo.KassenbuchProfile') IS NULL
CREATE TABLE [dbo].[KassenbuchProfile] (
    [ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [Profilname] NVARCHAR(100) NULL, [KassenbuchKontoNr] INT NULL,
    [Trennzeichen] NVARCHAR(5) NULL, [Umschlusszeichen] NVARCHAR(5) NULL, [ErsteZeileTitel] BIT NULL,
    [SpalteAbsenderEmpf] INT NULL, [SpalteBetrag] INT NULL, [SpalteSoll] INT NULL, [SpalteHaben] INT NULL, [SpalteWährung] INT NULL,
    [SpalteVZ1] INT NULL, [SpalteVZ2] INT NULL, [SpalteVZ3] INT NULL, [SpalteVZ4] INT NULL, [SpalteVZ5] INT NULL, [SpalteVZ6] INT NULL,
    [SpalteBuchdatum] INT NULL, [SpalteVorzeichen] INT NULL,
    [SpalteAbsenderEmpf_VonStelle] INT NULL, [SpalteAbsenderEmpf_BisStelle] INT NULL, [SpalteBetrag_VonStelle] INT NULL, [SpalteBetrag_BisStelle] INT NULL,
    [SpalteSoll_VonStelle] INT NULL, [SpalteSoll_BisStelle] INT NULL, [SpalteHaben_VonStelle] INT NULL, [SpalteHaben_BisStelle] INT NULL,
    [SpalteWährung_VonStelle] INT NULL, [SpalteWährung_BisStelle] INT NULL, [SpalteVZ1_VonStelle] INT NULL, [SpalteVZ1_BisStelle] INT NULL,
    [SpalteVZ2_VonStelle] INT NULL, [SpalteVZ2_BisStelle] INT NULL, [SpalteVZ3_VonStelle] INT NULL, [SpalteVZ3_BisStelle] INT NULL,
    [SpalteVZ4_VonStelle] INT NULL, [SpalteVZ4_BisStelle] INT NULL, [SpalteVZ5_VonStelle] INT NULL, [SpalteVZ5_BisStelle] INT NULL,
    [SpalteVZ6_VonStelle] INT NULL, [SpalteVZ6_BisStelle] INT NULL, [SpalteBuchdatum_VonStelle] INT NULL, [SpalteBuchdatum_BisStelle] INT NULL,
    [SpalteVorzeichen_VonStelle] INT NULL, [SpalteVorzeichen_BisStelle] INT NULL,
    [VorzeichenNachNummern] BIT NULL, [LetzteZeileSummen] BIT NULL, [SpaltenVonBisStelle] BIT NULL, [FesteWährung] BIT NULL,
    [FesteWährungWKZ] NVARCHAR(10) NULL, [FormatDatum] NVARCHAR(20) NULL, [FormatBetrag] NVARCHAR(20) NULL)
GO
IF OBJECT_ID(N'dbo.KassenbuchProfilVorzeichenNummern') IS NULL
CREATE TABLE [dbo].[KassenbuchProfilVorzeichenNummern] (
    [ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [ProfilID] INT NULL, [Vorzeichen] NVARCHAR(1) NULL, [Nummer] NVARCHAR(10) NULL)
GO
IF OBJECT_ID(N'dbo.KassenbuchZuordnungen') IS NULL
CREATE TABLE [dbo].[KassenbuchZuordnungen] (
    [ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [RechnerId] NVARCHAR(100) NULL, [Name] NVARCHAR(100) NULL,
    [Betrag] FLOAT NULL, [Waehrung] NVARCHAR(10) NULL,
    [VZ1] NVARCHAR(500) NULL, [VZ2] NVARCHAR(500) NULL, [VZ3] NVARCHAR(500) NULL, [VZ4] NVARCHAR(500) NULL, [VZ5] NVARCHAR(500) NULL, [VZ6] NVARCHAR(500) NULL,
    [BuchDatum] DATETIME NULL, [VerbuchenMit_RNr] NVARCHAR(20) NULL, [VerbuchenMit_KdNr] NVARCHAR(20) NULL, [RechDatum] DATETIME NULL,
    [RechBetrag] FLOAT NULL, [OPBetrag] FLOAT NULL, [RechWaehrung] NVARCHAR(10) NULL,
    [Buchen] BIT NOT NULL DEFAULT (0), [Skonto] BIT NOT NULL DEFAULT (0), [OK] BIT NOT NULL DEFAULT (0),
    [BewArt] NVARCHAR(20) NULL, [Genauigkeit] INT NULL)
GO
IF OBJECT_ID(N'dbo.KassenbuchVorgänge') IS NULL
CREATE TABLE [dbo].[KassenbuchVorgänge] (
    [Mandant] INT NOT NULL, [BelegNr] INT NOT NULL, [KontoNr] INT NOT NULL, [BuchungsJahr] INT NOT NULL, [BuchungsMonat] INT NOT NULL,
    [Einzahlung] FLOAT NULL, [Auszahlung] FLOAT NULL, [RechNr] NVARCHAR(20) NULL, [BelegDatum] DATETIME NULL,
    [KST1] NVARCHAR(10) NULL, [KST2] NVARCHAR(10) NULL, [Skonto] FLOAT NULL, [UST] FLOAT NULL,
    [Verwendungszweck] NVARCHAR(100) NULL, [Gegenkonto] NVARCHAR(12) NULL,
    PRIMARY KEY ([Mandant], [BelegNr], [KontoNr], [BuchungsJahr], [BuchungsMonat]))
GO
IF OBJECT_ID(N'dbo.KassenbuchDebitoren') IS NULL
CREATE TABLE [dbo].[KassenbuchDebitoren] (
    [Mandant] INT NOT NULL, [BelegNr] INT NOT NULL, [KontoNr] INT NOT NULL, [BuchungsJahr] INT NOT NULL, [BuchungsMonat] INT NOT NULL,
    [RechNr] NVARCHAR(20) NOT NULL)
GO
IF OBJECT_ID(N'dbo.KassenbuchKreditoren') IS NULL
CREATE TABLE [dbo].[KassenbuchKreditoren] (
    [Mandant] INT NOT NULL, [BelegNr] INT NOT NULL, [KontoNr] INT NOT NULL, [BuchungsJahr] INT NOT NULL, [BuchungsMonat] INT NOT NULL,
    [LieferantNr] INT NOT NULL, [RechNr] NVARCHAR(20) NOT NULL)
GO

-- System_Hauptmenü (094 HauptmenüVerwaltung): the main menu's module buttons per profile (the
-- computer's HauptmenüProfilID), read by MainFormProg's module bar and the Hauptmenü window;
-- profile 1 holds the modules that ModulAufrufe.OpenModul opens.
IF OBJECT_ID(N'dbo.System_Hauptmenü') IS NULL
CREATE TABLE [dbo].[System_Hauptmenü] (
    [ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [ProfilID] INT NOT NULL DEFAULT (1),
    [ButtonKey] NVARCHAR(50) NULL, [ButtonText] NVARCHAR(100) NULL, [ButtonImageKey] NVARCHAR(100) NULL,
    [Position] INT NULL, [Umbruch] BIT NOT NULL DEFAULT (0), [Visible] BIT NOT NULL DEFAULT (1),
    [VisibleEinstellungen] BIT NOT NULL DEFAULT (1), [NeuesFenster] BIT NOT NULL DEFAULT (0))
GO
IF NOT EXISTS (SELECT ID FROM System_Hauptmenü)
INSERT INTO System_Hauptmenü (ProfilID, ButtonKey, ButtonText, ButtonImageKey, Position) VALUES
    (1, N'Adressen', N'Adressen', N'Adressen', 1), (1, N'Personal', N'Personal', N'Personal', 2),
    (1, N'Terminplaner', N'Terminplaner', N'Terminplaner', 3), (1, N'Onlineaufträge', N'Onlineaufträge', N'Onlineaufträge', 4),
    (1, N'Kundendienst', N'Kundendienst', N'Kundendienst', 5), (1, N'Auftragsannahme', N'Auftragsannahme', N'AuftragsannahmeMännchen', 6),
    (1, N'Kreditoren', N'Kreditoren', N'Kreditoren', 7), (1, N'Bugliste', N'Bugliste', N'Logeintrag', 8)
GO

-- issue 23 (H9): MeMe_ProjektInfos, the projects that the digital project folders know, Typ 0
-- MemoMeister, Typ 1 Craftnote (022's clsProjektauftrag and 054's clsRegieauftrag ask it; through a
-- project's print data it decides whether the print preview offers "an ... senden").
IF OBJECT_ID(N'dbo.MeMe_ProjektInfos') IS NULL
CREATE TABLE [dbo].[MeMe_ProjektInfos] ([ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [Typ] INT NOT NULL,
    [Art] NVARCHAR(1) NOT NULL, [ProjektNummer] NVARCHAR(50) NOT NULL)
GO

-- 101 scheduler (tpConnect.GetWochenTermine/GetMonatsTermine): the appointments of the days
-- @VonDatum to @BisDatum, in the columns of TP_GetTagestermine.
CREATE PROCEDURE [dbo].[TP_GetWochentermine] @TypId int, @TerminArt int, @VonDatum datetime, @BisDatum datetime
AS
BEGIN
    SELECT t.ProjektID, t.LfdNr, t.Beschreibung, t.Anfang, t.Ende, k.KundenNr, a.SuchName, a.Name1, a.Name2,
        a.Straße AS Strasse, a.Ort, a.Telefon, b.RessourceID, r.VorgangNr_Regie AS VorgangNr, p.Farbe, t.SerienID AS SerienId,
        t.ProjektNr, p.Bezeichnung AS TerminartBeschreibung, CAST(NULL AS nvarchar(20)) AS AbANummer,
        CAST(NULL AS nvarchar(20)) AS WatNummer, t.Sachbearbeiter, t.Zuständiger,
        CASE WHEN ISNULL(CAST(t.OutlookID AS nvarchar(255)), '') <> '' THEN 1 ELSE 0 END AS OutlookVerknuepft,
        CASE WHEN ISNULL(CAST(b.EventID AS nvarchar(255)), '') <> '' THEN 1 ELSE 0 END AS GoogleVerknuepft,
        CASE WHEN EXISTS (SELECT 1 FROM pm_TeilaufgabenMeldungen m WHERE m.ProjektID = t.ProjektID AND m.LfdNr = t.LfdNr) THEN 1 ELSE 0 END AS ErinnerungVorhanden
    FROM pm_ProjektTeilaufgaben t
        INNER JOIN pm_RessourcenBelegung b ON b.ProjektID = t.ProjektID AND b.TeilaufgabeNr = t.LfdNr
        INNER JOIN pm_Objekte o ON o.RessourceID = b.RessourceID
        LEFT JOIN pm_Projekte p ON p.ProjektID = t.ProjektID
        LEFT JOIN pm_TeilaufgabenKundenVerknüpfung k ON k.VorgangNr = t.ProjektID AND k.ProjektLfdNr = t.LfdNr
        LEFT JOIN Adressen a ON a.Nummer = k.KundenNr AND a.Gruppe = 1
        LEFT JOIN pm_Termin_Regie_Verknüpfung r ON r.ProjektID = t.ProjektID AND r.LfdNr = t.LfdNr
    WHERE t.Anfang < DATEADD(day, 1, @BisDatum) AND t.Ende >= @VonDatum
        AND (@TypId = 0 OR o.TypID = @TypId)
        AND (@TerminArt = 0 OR t.ProjektID = @TerminArt OR EXISTS (SELECT 1 FROM pm_Projekte x WHERE x.ProjektID = @TerminArt AND x.Bezeichnung = 'Alle'))
    ORDER BY t.Anfang
END
GO
CREATE PROCEDURE [dbo].[TP_GetMonatstermine] @TypId int, @TerminArt int, @VonDatum datetime, @BisDatum datetime
AS
BEGIN
    EXEC TP_GetWochentermine @TypId, @TerminArt, @VonDatum, @BisDatum
END
GO
-- tpConnect.GetTermin: one appointment with each of its bookings (the caller takes the first).
CREATE PROCEDURE [dbo].[TP_GetTermin] @ProjektId int, @LfdNr int
AS
BEGIN
    SELECT t.ProjektID, t.LfdNr, t.Beschreibung, t.Anfang, t.Ende, k.KundenNr, a.SuchName, a.Name1, a.Name2,
        a.Straße AS Strasse, a.Ort, a.Telefon, b.RessourceID, r.VorgangNr_Regie AS VorgangNr, t.SerienID AS SerienId,
        t.ProjektNr, t.Sachbearbeiter, t.Zuständiger, b.EventID
    FROM pm_ProjektTeilaufgaben t
        LEFT JOIN pm_RessourcenBelegung b ON b.ProjektID = t.ProjektID AND b.TeilaufgabeNr = t.LfdNr
        LEFT JOIN pm_TeilaufgabenKundenVerknüpfung k ON k.VorgangNr = t.ProjektID AND k.ProjektLfdNr = t.LfdNr
        LEFT JOIN Adressen a ON a.Nummer = k.KundenNr AND a.Gruppe = 1
        LEFT JOIN pm_Termin_Regie_Verknüpfung r ON r.ProjektID = t.ProjektID AND r.LfdNr = t.LfdNr
    WHERE t.ProjektID = @ProjektId AND t.LfdNr = @LfdNr
END
GO
-- tpTermin.CheckFrei: the appointments other than @IgnoreProjektID/@IgnoreLfdNr that overlap
-- @VonDatum to @BisDatum on a resource the caller put into #TEMP_RessAuswahl; the caller creates
-- that table on its session for each call, so it is dropped here.
CREATE PROCEDURE [dbo].[TP_CheckFrei] @VonDatum datetime, @BisDatum datetime, @IgnoreProjektID int, @IgnoreLfdNr int
AS
BEGIN
    SELECT o.Bezeichnung AS Ressource, t.Anfang, t.Ende, t.Beschreibung, a.SuchName AS Kunde
    FROM pm_ProjektTeilaufgaben t
        INNER JOIN pm_RessourcenBelegung b ON b.ProjektID = t.ProjektID AND b.TeilaufgabeNr = t.LfdNr
        INNER JOIN #TEMP_RessAuswahl s ON s.RessourceId = b.RessourceID
        LEFT JOIN pm_Objekte o ON o.RessourceID = b.RessourceID
        LEFT JOIN pm_TeilaufgabenKundenVerknüpfung k ON k.VorgangNr = t.ProjektID AND k.ProjektLfdNr = t.LfdNr
        LEFT JOIN Adressen a ON a.Nummer = k.KundenNr AND a.Gruppe = 1
    WHERE t.Anfang < @BisDatum AND t.Ende > @VonDatum AND NOT (t.ProjektID = @IgnoreProjektID AND t.LfdNr = @IgnoreLfdNr)
    ORDER BY t.Anfang
    DROP TABLE #TEMP_RessAuswahl
END
GO
-- tpTermin.TerminLoeschen/TerminBelegungLoeschen (027): with @RessourceId -1 the appointment with
-- its bookings, customer link, reminders and order link; else only that resource's booking.
CREATE PROCEDURE [dbo].[TP_TerminLoeschen] @ProjektId int, @LfdNr int, @RessourceId int
AS
BEGIN
    SET NOCOUNT ON
    IF @RessourceId <> -1
    BEGIN
        DELETE FROM pm_RessourcenBelegung WHERE ProjektID = @ProjektId AND TeilaufgabeNr = @LfdNr AND RessourceID = @RessourceId
        RETURN
    END
    DELETE FROM pm_RessourcenBelegung WHERE ProjektID = @ProjektId AND TeilaufgabeNr = @LfdNr
    DELETE FROM pm_TeilaufgabenKundenVerknüpfung WHERE VorgangNr = @ProjektId AND ProjektLfdNr = @LfdNr
    DELETE FROM pm_TeilaufgabenMeldungen WHERE ProjektID = @ProjektId AND LfdNr = @LfdNr
    DELETE FROM pm_Termin_Regie_Verknüpfung WHERE ProjektID = @ProjektId AND LfdNr = @LfdNr
    DELETE FROM pm_ProjektTeilaufgaben WHERE ProjektID = @ProjektId AND LfdNr = @LfdNr
END
GO
-- The appointments of series @SerienId as TP_TerminLoeschen deletes one; @Hauptsatz 1 also
-- deletes the series itself (pm_Serientermine).
CREATE PROCEDURE [dbo].[TP_SerienterminLoeschen] @SerienId int, @Hauptsatz bit = 1
AS
BEGIN
    SET NOCOUNT ON
    DELETE FROM pm_RessourcenBelegung WHERE EXISTS (SELECT 1 FROM pm_ProjektTeilaufgaben t
        WHERE t.SerienID = @SerienId AND t.ProjektID = pm_RessourcenBelegung.ProjektID AND t.LfdNr = pm_RessourcenBelegung.TeilaufgabeNr)
    DELETE FROM pm_TeilaufgabenKundenVerknüpfung WHERE EXISTS (SELECT 1 FROM pm_ProjektTeilaufgaben t
        WHERE t.SerienID = @SerienId AND t.ProjektID = pm_TeilaufgabenKundenVerknüpfung.VorgangNr AND t.LfdNr = pm_TeilaufgabenKundenVerknüpfung.ProjektLfdNr)
    DELETE FROM pm_TeilaufgabenMeldungen WHERE EXISTS (SELECT 1 FROM pm_ProjektTeilaufgaben t
        WHERE t.SerienID = @SerienId AND t.ProjektID = pm_TeilaufgabenMeldungen.ProjektID AND t.LfdNr = pm_TeilaufgabenMeldungen.LfdNr)
    DELETE FROM pm_Termin_Regie_Verknüpfung WHERE EXISTS (SELECT 1 FROM pm_ProjektTeilaufgaben t
        WHERE t.SerienID = @SerienId AND t.ProjektID = pm_Termin_Regie_Verknüpfung.ProjektID AND t.LfdNr = pm_Termin_Regie_Verknüpfung.LfdNr)
    DELETE FROM pm_ProjektTeilaufgaben WHERE SerienID = @SerienId
    IF @Hauptsatz = 1 DELETE FROM pm_Serientermine WHERE ID = @SerienId
END
GO
-- tpSuche: the appointments from @Von to @Bis whose text, customer or resource holds each given
-- word, at a word's start, or anywhere with @UngenaueSuche.
CREATE PROCEDURE [dbo].[TP_Suche] @SuchWort nvarchar(255), @SuchWort2 nvarchar(255), @SuchWort3 nvarchar(255), @SuchWort4 nvarchar(255),
    @SuchWort5 nvarchar(255), @Von datetime, @Bis datetime, @UngenaueSuche bit = 0
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @Vor nvarchar(1) = CASE WHEN @UngenaueSuche = 1 THEN N'' ELSE N' ' END
    SELECT * FROM (
        SELECT t.ProjektID AS ProjektId, t.LfdNr, t.Anfang, t.Ende, CAST(t.Beschreibung AS nvarchar(max)) AS Beschreibung,
            p.Bezeichnung AS Terminart, o.Bezeichnung AS Ressource, k.KundenNr, a.SuchName, a.Name1, a.Ort,
            N' ' + ISNULL(CAST(t.Beschreibung AS nvarchar(max)), N'') + N' ' + ISNULL(a.SuchName, N'') + N' ' + ISNULL(a.Name1, N'')
                + N' ' + ISNULL(a.Ort, N'') + N' ' + ISNULL(o.Bezeichnung, N'') + N' ' + ISNULL(t.ProjektNr, N'') AS Text
        FROM pm_ProjektTeilaufgaben t
            LEFT JOIN pm_Projekte p ON p.ProjektID = t.ProjektID
            LEFT JOIN pm_RessourcenBelegung b ON b.ProjektID = t.ProjektID AND b.TeilaufgabeNr = t.LfdNr AND ISNULL(b.RessDADID, -1) = -1
            LEFT JOIN pm_Objekte o ON o.RessourceID = b.RessourceID
            LEFT JOIN pm_TeilaufgabenKundenVerknüpfung k ON k.VorgangNr = t.ProjektID AND k.ProjektLfdNr = t.LfdNr
            LEFT JOIN Adressen a ON a.Nummer = k.KundenNr AND a.Gruppe = 1
        WHERE t.Anfang <= @Bis AND t.Ende >= @Von) s
    WHERE (ISNULL(@SuchWort, N'') = N'' OR s.Text LIKE N'%' + @Vor + @SuchWort + N'%')
        AND (ISNULL(@SuchWort2, N'') = N'' OR s.Text LIKE N'%' + @Vor + @SuchWort2 + N'%')
        AND (ISNULL(@SuchWort3, N'') = N'' OR s.Text LIKE N'%' + @Vor + @SuchWort3 + N'%')
        AND (ISNULL(@SuchWort4, N'') = N'' OR s.Text LIKE N'%' + @Vor + @SuchWort4 + N'%')
        AND (ISNULL(@SuchWort5, N'') = N'' OR s.Text LIKE N'%' + @Vor + @SuchWort5 + N'%')
    ORDER BY s.Anfang
END
GO
-- 071_QuateroAdressen: the address batch (AdrStapel) of each computer (RechnerId): the addresses
-- AdrGetStapel picked by the range filter, with their Auswahl ticks (AdrStapelEingrVorschau), read
-- by the batch functions, prints and exports; columns as 020's batch search and 039's export read them.
IF OBJECT_ID(N'dbo.AdrAuswahlStapel') IS NULL
CREATE TABLE AdrAuswahlStapel (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [RechnerId] nvarchar(128) NOT NULL, [Auswahl] bit NULL, [Markiert] bit NULL,
    [Gruppe] tinyint NOT NULL, [UnterGruppe] smallint NULL, [UnterGruppeText] nvarchar(30) NULL, [Nummer] int NOT NULL, [SuchName] nvarchar(255) NULL, [Anrede] nvarchar(255) NULL,
    [Name1] nvarchar(255) NULL, [Name2] nvarchar(255) NULL, [Name3] nvarchar(255) NULL, [Straße] nvarchar(255) NULL, [Land] nvarchar(255) NULL,
    [PLZ] nvarchar(255) NULL, [Ort] nvarchar(255) NULL, [Telefon] nvarchar(255) NULL, [Fax] nvarchar(255) NULL, [eMail] nvarchar(255) NULL,
    [mobil] nvarchar(255) NULL, [Anlagedatum] datetime NULL, [BankName] nvarchar(255) NULL, [BLZ] int NULL, [BankKontoNummer] nvarchar(255) NULL,
    [IBAN] nvarchar(255) NULL, [BIC] nvarchar(255) NULL, [KontoInhaber] nvarchar(255) NULL, [Zahlungsfrist] smallint NULL,
    [Skontofrist] smallint NULL, [Skonto] float NULL, [Rabatt] float NULL, [MwStSatz] float NULL, [Briefanrede] nvarchar(255) NULL,
    [zuHänden] nvarchar(255) NULL, [Bonität] tinyint NULL, [FibuKontonummer] nvarchar(255) NULL, [Bemerkung] nvarchar(max) NULL,
    [UserDef1] nvarchar(max) NULL, [UserDef2] nvarchar(max) NULL, [UserDef3] nvarchar(max) NULL, [UserDef4] nvarchar(max) NULL,
    [UserDef5] nvarchar(max) NULL, [UserDef6] nvarchar(max) NULL, [UserDef7] nvarchar(max) NULL, [UserDef8] nvarchar(max) NULL,
    [UserDef9] nvarchar(max) NULL, [UserDef10] nvarchar(max) NULL, [UserDef11] datetime NULL, [UserDef12] datetime NULL,
    [SumUmsatzNetto] float NULL, [SumUmsatzBrutto] float NULL, [AnzahlDebitoren] int NULL)
GO
-- AdrGetStapel (AdrConnect.DatenSucheStapel): fills the batch of @RechnerId anew with the addresses
-- of @Gruppe (and @UnterGruppe, -1 all) inside the ranges ("%" leaves a bound open; a "to" value
-- compares the start of the field, so "M" to "M" takes every M), the place and remark like @Ort and
-- @Bemerkung, with @Markiert only the marked ones and with @SelektionAktiv the field criterion
-- (AdrEingrenzFilterFeldEingrenzung.GetSqlKritKomplett, on MasterTable = AdrAuswahlView); all start
-- ticked, with their own turnover and number of documents.
CREATE PROCEDURE [dbo].[AdrGetStapel] @RechnerId nvarchar(128), @Gruppe int, @UnterGruppe int,
    @SuchnameVon nvarchar(255), @SuchnameBis nvarchar(255), @Name1Von nvarchar(255), @Name1Bis nvarchar(255),
    @NummerVon int, @NummerBis int, @StraßeVon nvarchar(255), @StraßeBis nvarchar(255), @PLZVon nvarchar(255), @PLZBis nvarchar(255),
    @Ort nvarchar(255), @SelektionAktiv bit = 0, @SQLSelektionKrit nvarchar(max) = N'', @Bemerkung nvarchar(255) = N'%',
    @Markiert bit = 0, @ErweitertFilterAktiv bit = 0
AS
BEGIN
    SET NOCOUNT ON
    DELETE FROM AdrAuswahlStapel WHERE RechnerId = @RechnerId
    DECLARE @sql nvarchar(max) = N'INSERT INTO AdrAuswahlStapel (RechnerId, Auswahl, Markiert, Gruppe, UnterGruppe, UnterGruppeText, Nummer, SuchName, Anrede, Name1, Name2, Name3, [Straße], Land, PLZ, Ort,'
        + N' Telefon, Fax, eMail, mobil, Anlagedatum, BankName, BLZ, BankKontoNummer, IBAN, BIC, KontoInhaber, Zahlungsfrist, Skontofrist, Skonto, Rabatt, MwStSatz,'
        + N' Briefanrede, [zuHänden], [Bonität], FibuKontonummer, Bemerkung, UserDef1, UserDef2, UserDef3, UserDef4, UserDef5, UserDef6, UserDef7, UserDef8,'
        + N' UserDef9, UserDef10, UserDef11, UserDef12, SumUmsatzNetto, SumUmsatzBrutto, AnzahlDebitoren)'
        + N' SELECT @RechnerId, 1, ISNULL(a.Markiert, 0), a.Gruppe, a.UnterGruppe, (SELECT g.Gruppe FROM AdrGruppe g WHERE g.Nummer = a.UnterGruppe), a.Nummer, a.SuchName, a.Anrede, a.Name1, a.Name2, a.Name3, a.[Straße], a.Land, a.PLZ, a.Ort,'
        + N' a.Telefon, a.Fax, a.eMail, a.Handy, a.Anlagedatum, a.BankName, a.BLZ, a.BankKontoNummer, a.IBAN, a.BIC, a.KontoInhaber, a.Zahlungsfrist, a.Skontofrist, a.Skonto, a.Rabatt, a.MwStSatz,'
        + N' a.Briefanrede, a.[zuHänden], a.[Bonität], a.FibuKontonummer, a.Bemerkung, MasterTable.UserDef1, MasterTable.UserDef2, MasterTable.UserDef3, MasterTable.UserDef4,'
        + N' MasterTable.UserDef5, MasterTable.UserDef6, MasterTable.UserDef7, MasterTable.UserDef8, MasterTable.UserDef9, MasterTable.UserDef10, MasterTable.UserDef11, MasterTable.UserDef12,'
        + N' (SELECT SUM(s.Netto) FROM AdressenStatistikView s WHERE s.AdrGruppe = a.Gruppe AND s.AdrNummer = a.Nummer AND s.IstEigen = 1),'
        + N' (SELECT SUM(s.Brutto) FROM AdressenStatistikView s WHERE s.AdrGruppe = a.Gruppe AND s.AdrNummer = a.Nummer AND s.IstEigen = 1),'
        + N' (SELECT COUNT(*) FROM AdressenStatistikView s WHERE s.AdrGruppe = a.Gruppe AND s.AdrNummer = a.Nummer AND s.IstEigen = 1)'
        + N' FROM AdrAuswahlView MasterTable INNER JOIN Adressen a ON a.Gruppe = MasterTable.Gruppe AND a.Nummer = MasterTable.Nummer'
        + N' WHERE a.Gruppe = @Gruppe AND (a.UnterGruppe = @UnterGruppe OR @UnterGruppe = -1) AND a.Nummer >= @NummerVon AND a.Nummer <= @NummerBis'
        + N' AND (@SuchnameVon = N''%'' OR ISNULL(a.SuchName, N'''') >= @SuchnameVon) AND (@SuchnameBis = N''%'' OR LEFT(ISNULL(a.SuchName, N''''), LEN(@SuchnameBis)) <= @SuchnameBis)'
        + N' AND (@Name1Von = N''%'' OR ISNULL(a.Name1, N'''') >= @Name1Von) AND (@Name1Bis = N''%'' OR LEFT(ISNULL(a.Name1, N''''), LEN(@Name1Bis)) <= @Name1Bis)'
        + N' AND (@StrVon = N''%'' OR ISNULL(a.[Straße], N'''') >= @StrVon) AND (@StrBis = N''%'' OR LEFT(ISNULL(a.[Straße], N''''), LEN(@StrBis)) <= @StrBis)'
        + N' AND (@PLZVon = N''%'' OR ISNULL(a.PLZ, N'''') >= @PLZVon) AND (@PLZBis = N''%'' OR LEFT(ISNULL(a.PLZ, N''''), LEN(@PLZBis)) <= @PLZBis)'
        + N' AND ISNULL(a.Ort, N'''') LIKE @Ort AND ISNULL(CAST(a.Bemerkung AS nvarchar(max)), N'''') LIKE @Bemerkung AND (@Markiert = 0 OR a.Markiert = 1)'
    IF @SelektionAktiv = 1 SET @sql = @sql + ISNULL(@SQLSelektionKrit, N'')
    EXEC sp_executesql @sql, N'@RechnerId nvarchar(128), @Gruppe int, @UnterGruppe int, @SuchnameVon nvarchar(255), @SuchnameBis nvarchar(255), @Name1Von nvarchar(255), @Name1Bis nvarchar(255), @NummerVon int, @NummerBis int, @StrVon nvarchar(255), @StrBis nvarchar(255), @PLZVon nvarchar(255), @PLZBis nvarchar(255), @Ort nvarchar(255), @Bemerkung nvarchar(255), @Markiert bit',
        @RechnerId = @RechnerId, @Gruppe = @Gruppe, @UnterGruppe = @UnterGruppe, @SuchnameVon = @SuchnameVon, @SuchnameBis = @SuchnameBis,
        @Name1Von = @Name1Von, @Name1Bis = @Name1Bis, @NummerVon = @NummerVon, @NummerBis = @NummerBis, @StrVon = @StraßeVon, @StrBis = @StraßeBis,
        @PLZVon = @PLZVon, @PLZBis = @PLZBis, @Ort = @Ort, @Bemerkung = @Bemerkung, @Markiert = @Markiert
END
GO
-- AdrKopieren (AdrConnect.AdresseKopieren, called by Adresse.Kopieren after SetNeueNummer): the
-- address row under the new number of its group, created today; with the options its phone
-- numbers (Kontakte, Telefon), notes (AdressenLogbuch), user fields (Selektion, AdressenUserdef),
-- interests and hyperlinks.
CREATE PROCEDURE [dbo].[AdrKopieren] @AdrToCopy_Nummer int, @AdrToCopy_Gruppe int, @AdrNummerNeu int,
    @CopyKontakte bit, @CopyNotizen bit, @CopySelektion bit, @CopyInteressen bit, @CopyHyperlinks bit
AS
BEGIN
    SET NOCOUNT ON
    INSERT INTO Adressen ([Nummer], [SuchName], [Name1], [Name2], [Straße], [Land], [PLZ], [Ort], [Telefon], [Gruppe], [Anrede], [zuHänden], [Handy], [UnterGruppe], [Fax], [eMail], [Briefanrede], [Bemerkung], [SonderBemerkung], [Anlagedatum], [Markiert], [BankName], [BLZ], [BankKontoNummer], [KontoInhaber], [Bankeinzung], [Bonität], [Bearbeiter], [Rabatt], [Zahlungsfrist], [Skontofrist], [Skonto], [Regie_Zahlungsfrist], [Regie_Skontofrist], [Regie_Skonto], [Mahnen], [PreisGruppe], [Stundenlohn], [LohnkostenProStunde], [VerrechnungssatzProStunde], [FibuKontonummer], [Währungskennzeichen], [Rechnungskopien], [Fahrtzone], [GegenKonto], [MwSt], [MwStSatz], [SchlussTextNummer], [ProvisionsSatz], [Breitengrad], [Langengrad], [VertretenDurch], [Name3], [Website], [IBAN], [BIC], [UStIdNr], [Mandatsnummer], [MandatsDatum], [Lastschriftsequenz], [GläubigerIDLieferant], [ZahlTextNummer], [Meldung], [ZahlzielZuMonatsende], [SkontozielZuMonatsende], [Regie_ZahlzielZuMonatsende], [Regie_SkontozielZuMonatsende], [VKKalkulationsFaktor], [VKKalkulationsTyp], [BankeinzugNurWartungsrechnung], [BreitengradLangengradCheckSumme], [Steuernummer], [DSGVO_Vom], [Terminart], [ArbeitszeitArt], [Meldung2], [RechnungsMail], [UnsereAdressNr], [ElektronRechArt], [ElektronRechLeitwegID])
    SELECT @AdrNummerNeu, [SuchName], [Name1], [Name2], [Straße], [Land], [PLZ], [Ort], [Telefon], [Gruppe], [Anrede], [zuHänden], [Handy], [UnterGruppe], [Fax], [eMail], [Briefanrede], [Bemerkung], [SonderBemerkung], GETDATE(), [Markiert], [BankName], [BLZ], [BankKontoNummer], [KontoInhaber], [Bankeinzung], [Bonität], [Bearbeiter], [Rabatt], [Zahlungsfrist], [Skontofrist], [Skonto], [Regie_Zahlungsfrist], [Regie_Skontofrist], [Regie_Skonto], [Mahnen], [PreisGruppe], [Stundenlohn], [LohnkostenProStunde], [VerrechnungssatzProStunde], [FibuKontonummer], [Währungskennzeichen], [Rechnungskopien], [Fahrtzone], [GegenKonto], [MwSt], [MwStSatz], [SchlussTextNummer], [ProvisionsSatz], [Breitengrad], [Langengrad], [VertretenDurch], [Name3], [Website], [IBAN], [BIC], [UStIdNr], [Mandatsnummer], [MandatsDatum], [Lastschriftsequenz], [GläubigerIDLieferant], [ZahlTextNummer], [Meldung], [ZahlzielZuMonatsende], [SkontozielZuMonatsende], [Regie_ZahlzielZuMonatsende], [Regie_SkontozielZuMonatsende], [VKKalkulationsFaktor], [VKKalkulationsTyp], [BankeinzugNurWartungsrechnung], [BreitengradLangengradCheckSumme], [Steuernummer], [DSGVO_Vom], [Terminart], [ArbeitszeitArt], [Meldung2], [RechnungsMail], [UnsereAdressNr], [ElektronRechArt], [ElektronRechLeitwegID]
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
        INSERT INTO AdressenInteressen (AdrGruppe, AdrNr, InteressenID)
        SELECT AdrGruppe, @AdrNummerNeu, InteressenID FROM AdressenInteressen WHERE AdrGruppe = @AdrToCopy_Gruppe AND AdrNr = @AdrToCopy_Nummer
    IF @CopyHyperlinks = 1
        INSERT INTO AdressenHyperlinks (AdrGruppe, AdrNummer, Hyperlink, Bezeichnung)
        SELECT AdrGruppe, @AdrNummerNeu, Hyperlink, Bezeichnung FROM AdressenHyperlinks WHERE AdrGruppe = @AdrToCopy_Gruppe AND AdrNummer = @AdrToCopy_Nummer
END
GO

-- 047/041 debtors (Quatero.Debitoren): the open-item list and the search, the totals and bookings
-- of one invoice. Amounts as in the payment list: invoices, credit notes and fees stored negative,
-- the open amount the negated sum of the bookings with OPBerechnung.
-- Art 0 all, 1 open, 2 paid, 3 overpaid, 5 due; "##" leaves a text out; the search word matches
-- the customer's name or number; Grp 0 sorts by customer, 1 by order, 2 by invoice number.
CREATE PROCEDURE [dbo].[GetDebitoren_OPListe] @Art int, @Grp int, @KdName nvarchar(255), @KdNr nvarchar(50), @VorgNr nvarchar(50),
    @RechNr nvarchar(50), @RechDatumVon datetime, @RechDatumBis datetime, @OPBetragVon float, @OPBetragBis float,
    @RechnerId nvarchar(100), @Result bit
AS
BEGIN
    SET NOCOUNT ON
    SELECT l.RechNr, l.KdNr, l.KdName, l.VorgNr, l.RechDatum, l.RechBetrag, l.OPBetrag FROM (
        SELECT r.RechNr, r.KdNr, r.VorgNr, r.RechDatum, DATEADD(day, ISNULL(r.Zahlungsziel, 0), r.RechDatum) AS FälligAm,
            (SELECT MIN(a.Name1) FROM Adressen a WHERE a.Nummer = r.KdNr AND a.Gruppe = 1) AS KdName,
            -(SELECT ISNULL(SUM(b.Betrag), 0) FROM DebiVerw_Buchungen b WHERE b.RechNr = r.RechNr AND b.KontoEvrovan IN ('Schlussrechnung', 'Abschlagrechnung', 'Gutschrift')) AS RechBetrag,
            -(SELECT ISNULL(SUM(b.Betrag), 0) FROM DebiVerw_Buchungen b WHERE b.RechNr = r.RechNr AND b.OPBerechnung = 1) AS OPBetrag
        FROM DebiVerw_Rechnungen r) l
    WHERE (@RechNr = '##' OR l.RechNr = @RechNr)
      AND (@VorgNr = '##' OR l.VorgNr = @VorgNr)
      AND ((@KdName = '##' AND @KdNr = '##') OR l.KdName LIKE @KdName OR CAST(l.KdNr AS nvarchar(50)) = @KdNr)
      AND l.RechDatum BETWEEN @RechDatumVon AND @RechDatumBis
      AND l.OPBetrag BETWEEN @OPBetragVon AND @OPBetragBis
      AND (@Art NOT IN (1, 2, 3, 5) OR (@Art = 1 AND l.OPBetrag > 0) OR (@Art = 2 AND l.OPBetrag = 0) OR (@Art = 3 AND l.OPBetrag < 0)
           OR (@Art = 5 AND l.OPBetrag > 0 AND l.FälligAm <= GETDATE()))
    ORDER BY CASE @Grp WHEN 0 THEN CAST(l.KdNr AS nvarchar(50)) WHEN 1 THEN l.VorgNr ELSE l.RechNr END, l.RechDatum, l.RechNr
END
GO
-- DebiSuche: the same list without dates and amounts, for the search box.
CREATE PROCEDURE [dbo].[Debitoren_Suche] @Art int, @KdName nvarchar(255), @KdNr nvarchar(50), @VorgNr nvarchar(50), @RechNr nvarchar(50)
AS
BEGIN
    SET NOCOUNT ON
    SELECT l.RechNr, l.KdNr, l.KdName, l.VorgNr, l.RechDatum, l.RechBetrag, l.OPBetrag FROM (
        SELECT r.RechNr, r.KdNr, r.VorgNr, r.RechDatum, DATEADD(day, ISNULL(r.Zahlungsziel, 0), r.RechDatum) AS FälligAm,
            (SELECT MIN(a.Name1) FROM Adressen a WHERE a.Nummer = r.KdNr AND a.Gruppe = 1) AS KdName,
            -(SELECT ISNULL(SUM(b.Betrag), 0) FROM DebiVerw_Buchungen b WHERE b.RechNr = r.RechNr AND b.KontoEvrovan IN ('Schlussrechnung', 'Abschlagrechnung', 'Gutschrift')) AS RechBetrag,
            -(SELECT ISNULL(SUM(b.Betrag), 0) FROM DebiVerw_Buchungen b WHERE b.RechNr = r.RechNr AND b.OPBerechnung = 1) AS OPBetrag
        FROM DebiVerw_Rechnungen r) l
    WHERE (@RechNr = '##' OR l.RechNr = @RechNr)
      AND (@VorgNr = '##' OR l.VorgNr = @VorgNr)
      AND ((@KdName = '##' AND @KdNr = '##') OR l.KdName LIKE @KdName OR CAST(l.KdNr AS nvarchar(50)) = @KdNr)
      AND (@Art NOT IN (1, 2, 3, 5) OR (@Art = 1 AND l.OPBetrag > 0) OR (@Art = 2 AND l.OPBetrag = 0) OR (@Art = 3 AND l.OPBetrag < 0)
           OR (@Art = 5 AND l.OPBetrag > 0 AND l.FälligAm <= GETDATE()))
    ORDER BY l.KdName, l.RechDatum, l.RechNr
END
GO
-- The totals of one invoice (Grp 2), order (1) or customer (0) by booking kind (Debiuebersicht.SetSummen):
-- invoice kinds negated to positive, the others as booked; MahngebSoll the fees charged, MahngebIst
-- the fees taken back.
CREATE PROCEDURE [dbo].[GetDebitoren_Uebersicht] @Grp int, @Nr nvarchar(255)
AS
BEGIN
    SET NOCOUNT ON
    SELECT -SUM(CASE WHEN KontoEvrovan = 'Schlussrechnung' THEN Betrag ELSE 0 END) AS RechBetrag_SR,
        -SUM(CASE WHEN KontoEvrovan = 'Abschlagrechnung' THEN Betrag ELSE 0 END) AS RechBetrag_AR,
        -SUM(CASE WHEN KontoEvrovan = 'Gutschrift' THEN Betrag ELSE 0 END) AS Gutschrift,
        SUM(CASE WHEN KontoEvrovan = 'Zahlungseingang' THEN Betrag ELSE 0 END) AS Zahlung,
        SUM(CASE WHEN KontoEvrovan = 'Skonto' THEN Betrag ELSE 0 END) AS Skonto,
        SUM(CASE WHEN KontoEvrovan = 'Minderung' THEN Betrag ELSE 0 END) AS Minderung,
        SUM(CASE WHEN KontoEvrovan = 'VerbuchteGutschrift' THEN Betrag ELSE 0 END) AS VerbuchteGutschrift,
        -SUM(CASE WHEN KontoEvrovan = 'Gutschriftverbuchung' THEN Betrag ELSE 0 END) AS Gutschriftverbuchung,
        -SUM(CASE WHEN KontoEvrovan = 'Mahngebühr' AND Betrag < 0 THEN Betrag ELSE 0 END) AS MahngebSoll,
        SUM(CASE WHEN KontoEvrovan = 'Mahngebühr' AND Betrag > 0 THEN Betrag ELSE 0 END) AS MahngebIst,
        SUM(CASE WHEN KontoEvrovan = 'Sicherheit' THEN Betrag ELSE 0 END) AS Sicherheit,
        SUM(CASE WHEN KontoEvrovan = 'Gewährleistung' THEN Betrag ELSE 0 END) AS Gewaehrleistung,
        SUM(CASE WHEN KontoEvrovan = 'Bürgschaft' THEN Betrag ELSE 0 END) AS Buergschaft,
        SUM(CASE WHEN KontoEvrovan = 'Material' THEN Betrag ELSE 0 END) AS Material,
        SUM(CASE WHEN KontoEvrovan = 'Lohn' THEN Betrag ELSE 0 END) AS Lohn,
        SUM(CASE WHEN KontoEvrovan = 'Wartung' THEN Betrag ELSE 0 END) AS Wartung,
        SUM(CASE WHEN KontoEvrovan = 'Sonderwartung' THEN Betrag ELSE 0 END) AS Sonderwartung,
        SUM(CASE WHEN KontoEvrovan = 'Fremdleistung' THEN Betrag ELSE 0 END) AS Fremdleistung
    FROM DebiVerw_Buchungen
    WHERE (@Grp = 2 AND RechNr = @Nr) OR (@Grp = 1 AND VorgNr = @Nr) OR (@Grp = 0 AND CAST(KdNr AS nvarchar(255)) = @Nr)
END
GO
-- The bookings of one invoice (Debiuebersicht.SetBuchungen): the amount without sign, S for a
-- negative booking, H for a positive one; the statistic split (Lohn, Material, ...) only with @Statistik.
CREATE PROCEDURE [dbo].[GetDebitoren_Buchungen] @Grp int, @Nr nvarchar(255), @Statistik bit
AS
BEGIN
    SET NOCOUNT ON
    SELECT ID, RechNr, KdNr, VorgNr, Datum, ABS(Betrag) AS Betrag, CASE WHEN Betrag < 0 THEN 'S' ELSE 'H' END AS [S/H],
        KontoEvrovan AS [Konto Intern], KontoFiBu AS [FiBu Konto], KST, Bemerkung, FiBuGebucht
    FROM DebiVerw_Buchungen
    WHERE ((@Grp = 2 AND RechNr = @Nr) OR (@Grp = 1 AND VorgNr = @Nr) OR (@Grp = 0 AND CAST(KdNr AS nvarchar(255)) = @Nr))
      AND (@Statistik = 1 OR KontoEvrovan NOT IN ('Lohn', 'Material', 'Wartung', 'Sonderwartung', 'Fremdleistung'))
    ORDER BY Datum, ID
END
GO
-- 047 dunning (Debitor.MahnungDrucken, DebiVerwStapelverarbeitung): the letters of one computer
-- as prepared for the print (level and fee to print), and the batch's columns of the invoice.
IF OBJECT_ID(N'dbo.DebiVerw_MahnungDrucken_Auswahl') IS NULL
CREATE TABLE [dbo].[DebiVerw_MahnungDrucken_Auswahl] (
    [ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [RechnerId] NVARCHAR(100) NOT NULL, [KdNr] INT NULL, [KdName] NVARCHAR(255) NULL,
    [RechNr] NVARCHAR(10) NULL, [VorgNr] NVARCHAR(10) NULL, [RechDatum] DATETIME NULL, [RechBetrag] DECIMAL(18, 2) NULL,
    [Mahngebühren] DECIMAL(18, 2) NULL, [Mahnstufe] INT NULL, [Mahnkosten_Gebührbetrag] DECIMAL(18, 2) NULL,
    [Mahnkosten_Verzugszinsbetrag] DECIMAL(18, 2) NULL, [MahnDatum] DATETIME NULL, [ZahlungBisher] DECIMAL(18, 2) NULL,
    [OPBetrag] DECIMAL(18, 2) NULL, [FälligAm] DATETIME NULL, [Sachbearbeiter] NVARCHAR(255) NULL, [ZahlZiel] DATETIME NULL,
    [ZahlDatum] DATETIME NULL, [ExtBemerkung] NVARCHAR(MAX) NULL, [Abzüge] DECIMAL(18, 2) NULL, [Druckwährung] NVARCHAR(3) NULL,
    [Hauswährung] NVARCHAR(3) NULL, [DrkWährungFaktor] FLOAT NULL, [Gedruckt] BIT NOT NULL DEFAULT (0))
GO
ALTER TABLE [dbo].[DebiVerw_TempAuswahlErweitert] ADD [Sachbearbeiter] NVARCHAR(255) NULL, [Druckwährung] NVARCHAR(3) NULL
GO
-- After the print: each letter (all, or only the printed ones unless @GedrucktEgal) raises its
-- open invoice to the printed level by a fee booking of the printed fee (stored negative); an
-- invoice already at that level (3 stays 3) gets none.
CREATE PROCEDURE [dbo].[Debitoren_MahnungenBuchen] @RechnerId nvarchar(100), @MahnGegenkonto nvarchar(50), @MahnDatum datetime, @GedrucktEgal bit
AS
BEGIN
    SET NOCOUNT ON
    INSERT INTO DebiVerw_Buchungen (RechNr, KdNr, VorgNr, Datum, Betrag, KontoFiBu, KontoEvrovan, Bemerkung, OPBerechnung, FiBuGebucht)
    SELECT m.RechNr, m.KdNr, ISNULL(m.VorgNr, ''), @MahnDatum, -ABS(ISNULL(m.Mahngebühren, 0)), ISNULL(@MahnGegenkonto, ''), 'Mahngebühr', '', 1, 0
    FROM DebiVerw_MahnungDrucken_Auswahl m
    WHERE m.RechnerId = @RechnerId AND (@GedrucktEgal = 1 OR m.Gedruckt = 1)
      AND (SELECT COUNT(*) FROM DebiVerw_Buchungen b WHERE b.RechNr = m.RechNr AND b.KontoEvrovan = 'Mahngebühr' AND b.Betrag <= 0) < ISNULL(m.Mahnstufe, 0)
      AND (SELECT ISNULL(SUM(b.Betrag), 0) FROM DebiVerw_Buchungen b WHERE b.RechNr = m.RechNr AND b.OPBerechnung = 1) < 0
END
GO
-- Fees per letter instead of per invoice: each customer's letter carries the highest fee once, on
-- its first row; the customer's other rows carry none.
CREATE PROCEDURE [dbo].[Debitoren_MahngebürenZusammenfassen] @RechnerId nvarchar(100)
AS
BEGIN
    SET NOCOUNT ON
    UPDATE DebiVerw_MahnungDrucken_Auswahl
    SET Mahngebühren = (SELECT MAX(m.Mahngebühren) FROM DebiVerw_MahnungDrucken_Auswahl m WHERE m.RechnerId = @RechnerId AND m.KdNr = DebiVerw_MahnungDrucken_Auswahl.KdNr),
        Mahnkosten_Gebührbetrag = (SELECT MAX(m.Mahnkosten_Gebührbetrag) FROM DebiVerw_MahnungDrucken_Auswahl m WHERE m.RechnerId = @RechnerId AND m.KdNr = DebiVerw_MahnungDrucken_Auswahl.KdNr)
    WHERE RechnerId = @RechnerId
      AND ID = (SELECT MIN(m.ID) FROM DebiVerw_MahnungDrucken_Auswahl m WHERE m.RechnerId = @RechnerId AND m.KdNr = DebiVerw_MahnungDrucken_Auswahl.KdNr)
    UPDATE DebiVerw_MahnungDrucken_Auswahl SET Mahngebühren = 0, Mahnkosten_Gebührbetrag = 0
    WHERE RechnerId = @RechnerId
      AND ID <> (SELECT MIN(m.ID) FROM DebiVerw_MahnungDrucken_Auswahl m WHERE m.RechnerId = @RechnerId AND m.KdNr = DebiVerw_MahnungDrucken_Auswahl.KdNr)
END
GO
-- Writes off the open fees of the invoices ticked in the batch list: a positive fee booking of the
-- open fee, so the level stays.
CREATE PROCEDURE [dbo].[Debitoren_MahngebührenAusbuchen] @RechnerId nvarchar(100)
AS
BEGIN
    SET NOCOUNT ON
    INSERT INTO DebiVerw_Buchungen (RechNr, KdNr, VorgNr, Datum, Betrag, KontoFiBu, KontoEvrovan, Bemerkung, OPBerechnung, FiBuGebucht)
    SELECT l.RechNr, l.KdNr, ISNULL(l.VorgNr, ''), CAST(GETDATE() AS date), l.OffeneGebühr, '', 'Mahngebühr', 'Ausgebucht', 1, 0
    FROM (SELECT t.RechNr, t.KdNr, t.VorgNr,
            -(SELECT ISNULL(SUM(b.Betrag), 0) FROM DebiVerw_Buchungen b WHERE b.RechNr = t.RechNr AND b.KontoEvrovan = 'Mahngebühr') AS OffeneGebühr
          FROM DebiVerw_TempAuswahlErweitert t WHERE t.RechnerId = @RechnerId AND t.Auswahl = 1) l
    WHERE l.OffeneGebühr > 0
END
GO
-- Sets the invoices ticked in the batch list back to no dunning level: their fee bookings go.
CREATE PROCEDURE [dbo].[Debitoren_MahnstufeZurück] @RechnerId nvarchar(100)
AS
BEGIN
    SET NOCOUNT ON
    DELETE FROM DebiVerw_Buchungen WHERE KontoEvrovan = 'Mahngebühr'
      AND RechNr IN (SELECT t.RechNr FROM DebiVerw_TempAuswahlErweitert t WHERE t.RechnerId = @RechnerId AND t.Auswahl = 1)
END
GO

-- 014 customer service (KDConnect.DatenSuche: KDSuche, KDAnlage.Suchen): the customers (address
-- group 1) whose number or search name (@SuchFelderOption 1: or Name1), or the name of one of
-- their plants, is like each of the three patterns; a row per plant below the address in KD_Baum,
-- one without a plant (AnlageID NULL) unless @NurAnlageAdressen. A leading "@" is dropped as in AdrSuche.
CREATE PROCEDURE [dbo].[KD_Suche] @SuchBegriff nvarchar(255), @SuchBegriff2 nvarchar(255), @SuchBegriff3 nvarchar(255), @UnterGruppe int,
    @SuchFelderOption int = 0, @NurAnlageAdressen bit = 0
AS
BEGIN
    SET NOCOUNT ON
    IF LEFT(@SuchBegriff, 1) = N'@' SET @SuchBegriff = SUBSTRING(@SuchBegriff, 2, 255)
    IF LEFT(@SuchBegriff2, 1) = N'@' SET @SuchBegriff2 = SUBSTRING(@SuchBegriff2, 2, 255)
    IF LEFT(@SuchBegriff3, 1) = N'@' SET @SuchBegriff3 = SUBSTRING(@SuchBegriff3, 2, 255);
    WITH Unter (BaumID, ObjektID, AdrNummer, Typ) AS (
        SELECT BaumID, ObjektID, ObjektID, Typ FROM KD_Baum WHERE Typ = 1
        UNION ALL
        SELECT b.BaumID, b.ObjektID, u.AdrNummer, b.Typ FROM KD_Baum b INNER JOIN Unter u ON b.ParentID = u.BaumID WHERE b.Typ <> 1)
    SELECT * FROM (
        SELECT a.Gruppe, a.UnterGruppe, a.Nummer AS AdrNummer, a.SuchName, a.Name1, a.Name2, a.[Straße], a.PLZ, a.Ort, a.Telefon,
            x.AnlageID, x.Bezeichnung AS Anlage,
            CASE WHEN @SuchFelderOption = 1 THEN a.Name1 END AS Name1Suche
        FROM Adressen a LEFT JOIN (SELECT u.AdrNummer, an.AnlageID, an.Bezeichnung FROM Unter u INNER JOIN KD_Anlagen an ON an.AnlageID = u.ObjektID
            WHERE u.Typ = 2) x ON x.AdrNummer = a.Nummer
        WHERE a.Gruppe = 1 AND (@UnterGruppe = -1 OR a.UnterGruppe = @UnterGruppe) AND (@NurAnlageAdressen = 0 OR x.AnlageID IS NOT NULL)) s
    WHERE (CAST(s.AdrNummer AS nvarchar(20)) LIKE @SuchBegriff OR s.SuchName LIKE @SuchBegriff OR s.Name1Suche LIKE @SuchBegriff OR s.Anlage LIKE @SuchBegriff)
        AND (CAST(s.AdrNummer AS nvarchar(20)) LIKE @SuchBegriff2 OR s.SuchName LIKE @SuchBegriff2 OR s.Name1Suche LIKE @SuchBegriff2 OR s.Anlage LIKE @SuchBegriff2)
        AND (CAST(s.AdrNummer AS nvarchar(20)) LIKE @SuchBegriff3 OR s.SuchName LIKE @SuchBegriff3 OR s.Name1Suche LIKE @SuchBegriff3 OR s.Anlage LIKE @SuchBegriff3)
    ORDER BY s.AdrNummer, s.AnlageID
END
GO
-- 006 KDSuchenGross (KDConnect.KD_SucheDetail): the tree elements of type @BaumTyp (-1 all of
-- address 1, plant 2, due date 4, contract 5, positions 6) whose text with their customer's and plant's names is like each
-- pattern, only below plants of macro @FilterMakroID unless -1. TypBaumID is the element's node.
CREATE PROCEDURE [dbo].[KD_SucheDetail] @SuchBegriff nvarchar(255), @SuchBegriff2 nvarchar(255), @SuchBegriff3 nvarchar(255), @BaumTyp int = -1,
    @FilterMakroID int = -1
AS
BEGIN
    SET NOCOUNT ON;
    WITH Unter (BaumID, Typ, ObjektID, AdrNummer, AnlageBaumID) AS (
        SELECT BaumID, Typ, ObjektID, ObjektID, CAST(NULL AS int) FROM KD_Baum WHERE Typ = 1
        UNION ALL
        SELECT b.BaumID, b.Typ, b.ObjektID, u.AdrNummer, CASE WHEN b.Typ = 2 THEN b.BaumID ELSE u.AnlageBaumID END
        FROM KD_Baum b INNER JOIN Unter u ON b.ParentID = u.BaumID WHERE b.Typ <> 1)
    SELECT ROW_NUMBER() OVER (ORDER BY s.KdNr, s.TypBaumID) AS SortID, s.* FROM (
        SELECT CASE u.Typ WHEN 1 THEN N'Adresse' WHEN 2 THEN N'Anlage' WHEN 5 THEN N'Vertrag' WHEN 6 THEN N'Positionen' ELSE N'Fälligkeit' END AS [Gefunden in],
            a.Nummer AS KdNr, a.SuchName, a.Name1, a.Ort, an.Bezeichnung AS Anlage, f.Bezeichnung AS Fälligkeit, f.[Fälligkeit] AS FälligAm,
            v.Bezeichnung AS Vertrag, pk.Bezeichnung AS Positionen, an.AnlageID, u.AnlageBaumID, u.BaumID AS TypBaumID,
            CAST(a.Nummer AS nvarchar(20)) + N' ' + ISNULL(a.SuchName, N'') + N' ' + ISNULL(a.Name1, N'') + N' ' + ISNULL(an.Bezeichnung, N'')
                + N' ' + ISNULL(f.Bezeichnung, N'') + N' ' + ISNULL(v.Bezeichnung, N'') + N' ' + ISNULL(pk.Bezeichnung, N'') AS Text
        FROM Unter u INNER JOIN Adressen a ON a.Gruppe = 1 AND a.Nummer = u.AdrNummer
            LEFT JOIN KD_Baum ab ON ab.BaumID = u.AnlageBaumID LEFT JOIN KD_Anlagen an ON an.AnlageID = ab.ObjektID
            LEFT JOIN KD_Fälligkeiten f ON u.Typ = 4 AND f.BaumID = u.BaumID
            LEFT JOIN KD_Vertraege v ON u.Typ = 5 AND v.VertragsID = u.ObjektID
            LEFT JOIN KD_Positionen_Kopf pk ON u.Typ = 6 AND pk.PositionsKopfID = u.ObjektID
        WHERE u.Typ IN (1, 2, 4, 5, 6) AND (@BaumTyp = -1 OR u.Typ = @BaumTyp) AND (@FilterMakroID = -1 OR an.MakroID = @FilterMakroID)) s
    WHERE s.Text LIKE @SuchBegriff AND s.Text LIKE @SuchBegriff2 AND s.Text LIKE @SuchBegriff3
END
GO
-- KDBaumCheckProvider.BaumSchleifenCheck: a node of KD_Baum whose parents lead round in a circle
-- (0 if none); if the circle holds an address node, that address and its node. Nodes without a
-- child left are taken away until only circles stay.
CREATE PROCEDURE [dbo].[KD_BaumCheckSchleifen] @BaumID int OUTPUT, @AdrNr int OUTPUT, @AdrBaumID int OUTPUT
AS
BEGIN
    SET NOCOUNT ON
    CREATE TABLE #KDRest (BaumID int, ParentID int, Typ int, ObjektID int)
    INSERT INTO #KDRest SELECT BaumID, ParentID, Typ, ObjektID FROM KD_Baum
    DECLARE @Weg int = 1
    WHILE @Weg > 0
    BEGIN
        DELETE FROM #KDRest WHERE NOT EXISTS (SELECT 1 FROM #KDRest c WHERE c.ParentID = #KDRest.BaumID)
        SET @Weg = @@ROWCOUNT
    END
    SET @BaumID = ISNULL((SELECT MIN(BaumID) FROM #KDRest), 0)
    SET @AdrBaumID = ISNULL((SELECT MIN(BaumID) FROM #KDRest WHERE Typ = 1), 0)
    SET @AdrNr = ISNULL((SELECT ObjektID FROM #KDRest WHERE BaumID = @AdrBaumID), 0)
    IF @AdrBaumID <> 0 SET @BaumID = @AdrBaumID
    DROP TABLE #KDRest
END
GO
-- KDConnect.GetRechAdresseFromBaumID: the billing address for the tree node @BaumID: the given
-- @AdrGrp/@AdrNr if set, else the customer address above the node.
CREATE PROCEDURE [dbo].[KD_GetRechAdresseFromBaumID] @BaumID int, @PositionsID int, @AdrGrp int OUTPUT, @AdrNr int OUTPUT
AS
BEGIN
    SET NOCOUNT ON
    IF ISNULL(@AdrNr, 0) <> 0 RETURN
    DECLARE @ID int = @BaumID, @n int = 0
    WHILE @ID IS NOT NULL AND @n < 100 AND ISNULL((SELECT Typ FROM KD_Baum WHERE BaumID = @ID), 1) <> 1
    BEGIN
        SET @ID = (SELECT ParentID FROM KD_Baum WHERE BaumID = @ID)
        SET @n = @n + 1
    END
    IF EXISTS (SELECT 1 FROM KD_Baum WHERE BaumID = @ID AND Typ = 1)
        SELECT @AdrGrp = 1, @AdrNr = ObjektID FROM KD_Baum WHERE BaumID = @ID
END
GO
-- 071 Debitoren_LoadAdressenStatistik (AdrConnect.LoadAdressenStatistik, before the statistics of
-- a customer are shown or printed): brings the debtor figures of the customer's statistics up to
-- date. Here AdressenStatistikView reckons the open and due amounts and the dunning level from
-- the debtors' bookings each time it is read, so there is nothing left to load.
CREATE PROCEDURE [dbo].[Debitoren_LoadAdressenStatistik] @KdNr int
AS
BEGIN
    SET NOCOUNT ON
END
GO
-- 102 orders of goods. Get_Bestellungen_Fuer_Suche (clsDaten_BestellKopf_Anzeige.Get_Bestellungen):
-- the order heads by number (a "*" is any text; "*" alone: all), status and kind (0: all), with
-- @MitDatum the order date (else the entry date) from @VonDatum to @BisDatum, the search term in
-- name, description, search name, commission or order info, the supplier (HKZ), and with
-- @Artikel_HKZ / @Artikel_Bestellnr only orders with such a line.
CREATE PROCEDURE [dbo].[Get_Bestellungen_Fuer_Suche] @Nummer nvarchar(255), @BestellStatus int, @Art int, @VonDatum datetime, @BisDatum datetime,
    @SuchBegriff nvarchar(255), @Von_Lieferant_HKZ nvarchar(255), @Artikel_HKZ nvarchar(255), @Artikel_Bestellnr nvarchar(255), @MitDatum bit
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @S nvarchar(257) = N'%' + ISNULL(@SuchBegriff, N'') + N'%'
    SELECT k.* FROM BestellKopf k
    WHERE k.Nummer LIKE REPLACE(@Nummer, N'*', N'%') AND (@BestellStatus = 0 OR k.BestellStatus = @BestellStatus) AND (@Art = 0 OR k.Art = @Art)
      AND (@MitDatum = 0 OR (ISNULL(k.BestellDatum, k.ErfassungsDatum) >= @VonDatum AND ISNULL(k.BestellDatum, k.ErfassungsDatum) < DATEADD(day, 1, @BisDatum)))
      AND (ISNULL(@SuchBegriff, N'') = N'' OR ISNULL(k.Name1, N'') LIKE @S OR ISNULL(k.Bezeichnung, N'') LIKE @S OR ISNULL(k.SuchName, N'') LIKE @S
           OR ISNULL(k.KommissionsNr, N'') LIKE @S OR ISNULL(k.BestellInfo, N'') LIKE @S)
      AND ISNULL(k.HKZ, N'') LIKE REPLACE(@Von_Lieferant_HKZ, N'*', N'%')
      AND (@Artikel_HKZ = N'*' AND @Artikel_Bestellnr = N'*' OR EXISTS (SELECT e.ID FROM BestellElemente e WHERE e.KopfNummer = k.Nummer
           AND ISNULL(e.HKZ, N'') LIKE REPLACE(@Artikel_HKZ, N'*', N'%') AND ISNULL(e.BestellNummer, N'') LIKE REPLACE(@Artikel_Bestellnr, N'*', N'%')))
    ORDER BY k.Nummer
END
GO
-- The print lists of the orders (clsDaten_BestellKopf_Anzeige.GetDatatable_*DruckVorschau): the
-- heads with numbers and suppliers from/to ("*": open end), status and kind (0: all) and with
-- @MitDatum the order date (else the entry date) in the period. @MitEk: the purchase prices of the
-- lines (Details) are printed.
CREATE PROCEDURE [dbo].[Get_Bestellungen_Fuer_DruckenVorschau] @Von_Nummer nvarchar(255), @Bis_Nummer nvarchar(255), @BestellStatus int, @Art int,
    @Von_Lieferant_HKZ nvarchar(255), @Bis_Lieferant_HKZ nvarchar(255), @MitDatum bit, @VonDatum datetime, @BisDatum datetime, @MitEk bit = 0
AS
BEGIN
    SET NOCOUNT ON
    SELECT k.* FROM BestellKopf k
    WHERE (@Von_Nummer = N'*' OR k.Nummer >= @Von_Nummer) AND (@Bis_Nummer = N'*' OR k.Nummer <= @Bis_Nummer)
      AND (@Von_Lieferant_HKZ = N'*' OR ISNULL(k.HKZ, N'') >= @Von_Lieferant_HKZ) AND (@Bis_Lieferant_HKZ = N'*' OR ISNULL(k.HKZ, N'') <= @Bis_Lieferant_HKZ)
      AND (@BestellStatus = 0 OR k.BestellStatus = @BestellStatus) AND (@Art = 0 OR k.Art = @Art)
      AND (@MitDatum = 0 OR (ISNULL(k.BestellDatum, k.ErfassungsDatum) >= @VonDatum AND ISNULL(k.BestellDatum, k.ErfassungsDatum) < DATEADD(day, 1, @BisDatum)))
    ORDER BY k.Nummer
END
GO
-- The financial plan: the same heads with the day their amount is due (delivery, else order date,
-- plus the payment term) and the amount after the discount, by that day.
CREATE PROCEDURE [dbo].[Get_Bestellungen_Fuer_DruckenVorschau_FinanzPlanung] @Von_Nummer nvarchar(255), @Bis_Nummer nvarchar(255), @BestellStatus int, @Art int,
    @Von_Lieferant_HKZ nvarchar(255), @Bis_Lieferant_HKZ nvarchar(255), @MitDatum bit, @VonDatum datetime, @BisDatum datetime, @MitEk bit = 0
AS
BEGIN
    SET NOCOUNT ON
    SELECT k.*, DATEADD(day, ISNULL(k.ZahlungZiel, 0), ISNULL(k.LieferDatum, ISNULL(k.BestellDatum, k.ErfassungsDatum))) AS FälligAm,
           ROUND(ISNULL(k.BestellBetrag, 0) * (1 - ISNULL(k.Skonto, 0)), 2) AS BestellBetragNettoSkonto
    FROM BestellKopf k
    WHERE (@Von_Nummer = N'*' OR k.Nummer >= @Von_Nummer) AND (@Bis_Nummer = N'*' OR k.Nummer <= @Bis_Nummer)
      AND (@Von_Lieferant_HKZ = N'*' OR ISNULL(k.HKZ, N'') >= @Von_Lieferant_HKZ) AND (@Bis_Lieferant_HKZ = N'*' OR ISNULL(k.HKZ, N'') <= @Bis_Lieferant_HKZ)
      AND (@BestellStatus = 0 OR k.BestellStatus = @BestellStatus) AND (@Art = 0 OR k.Art = @Art)
      AND (@MitDatum = 0 OR (ISNULL(k.BestellDatum, k.ErfassungsDatum) >= @VonDatum AND ISNULL(k.BestellDatum, k.ErfassungsDatum) < DATEADD(day, 1, @BisDatum)))
    ORDER BY FälligAm, k.Nummer
END
GO
-- The watch list: the same heads whose goods have not come in and whose watch date (else delivery
-- date) lies at most @AnzahlTageVorTermin days ahead; with @NurAbrufAuftrag only call-off orders.
CREATE PROCEDURE [dbo].[Get_Bestellungen_Fuer_DruckenVorschau_Überwachung] @Von_Nummer nvarchar(255), @Bis_Nummer nvarchar(255), @BestellStatus int, @Art int,
    @Von_Lieferant_HKZ nvarchar(255), @Bis_Lieferant_HKZ nvarchar(255), @MitDatum bit, @VonDatum datetime, @BisDatum datetime,
    @NurAbrufAuftrag bit = 0, @AnzahlTageVorTermin int = 0, @MitEk bit = 0
AS
BEGIN
    SET NOCOUNT ON
    SELECT k.* FROM BestellKopf k
    WHERE (@Von_Nummer = N'*' OR k.Nummer >= @Von_Nummer) AND (@Bis_Nummer = N'*' OR k.Nummer <= @Bis_Nummer)
      AND (@Von_Lieferant_HKZ = N'*' OR ISNULL(k.HKZ, N'') >= @Von_Lieferant_HKZ) AND (@Bis_Lieferant_HKZ = N'*' OR ISNULL(k.HKZ, N'') <= @Bis_Lieferant_HKZ)
      AND (@BestellStatus = 0 OR k.BestellStatus = @BestellStatus) AND (@Art = 0 OR k.Art = @Art)
      AND (@MitDatum = 0 OR (ISNULL(k.BestellDatum, k.ErfassungsDatum) >= @VonDatum AND ISNULL(k.BestellDatum, k.ErfassungsDatum) < DATEADD(day, 1, @BisDatum)))
      AND k.Ware_Eingegangen = 0 AND (@NurAbrufAuftrag = 0 OR k.AbrufAuftrag = 1)
      AND ISNULL(k.[Überwachungsdatum], k.LieferDatum) < DATEADD(day, @AnzahlTageVorTermin + 1, CAST(CONVERT(varchar(10), GETDATE(), 112) AS datetime))
    ORDER BY ISNULL(k.[Überwachungsdatum], k.LieferDatum), k.Nummer
END
GO
-- The detailed list: the same heads, each with its lines (purchase price and line amount only with @MitEk).
CREATE PROCEDURE [dbo].[Get_Bestellungen_Fuer_DruckenVorschau_Details] @Von_Nummer nvarchar(255), @Bis_Nummer nvarchar(255), @BestellStatus int, @Art int,
    @Von_Lieferant_HKZ nvarchar(255), @Bis_Lieferant_HKZ nvarchar(255), @MitDatum bit, @VonDatum datetime, @BisDatum datetime, @MitEk bit = 0
AS
BEGIN
    SET NOCOUNT ON
    SELECT k.*, e.LaufendeNummer, e.PositionsNummer, e.HKZ AS Pos_HKZ, e.BestellNummer AS Pos_BestellNummer, e.ArtikelNummer AS Pos_ArtikelNummer,
           e.Text1 AS Pos_Text1, e.Text2 AS Pos_Text2, e.Text3 AS Pos_Text3, e.Stueck AS Pos_Stueck, e.MengenEinheit AS Pos_MengenEinheit,
           CASE WHEN @MitEk = 1 THEN e.Ek END AS Pos_Ek, CASE WHEN @MitEk = 1 THEN e.Rabatt END AS Pos_Rabatt,
           CASE WHEN @MitEk = 1 THEN ROUND(ISNULL(e.Stueck, 0) * ISNULL(e.Ek, 0) * (1 - ISNULL(e.Rabatt, 0) / 100) / CASE WHEN ISNULL(e.PreisPer, 0) = 0 THEN 1 ELSE e.PreisPer END, 2) END AS Pos_Betrag
    FROM BestellKopf k INNER JOIN BestellElemente e ON e.KopfNummer = k.Nummer
    WHERE (@Von_Nummer = N'*' OR k.Nummer >= @Von_Nummer) AND (@Bis_Nummer = N'*' OR k.Nummer <= @Bis_Nummer)
      AND (@Von_Lieferant_HKZ = N'*' OR ISNULL(k.HKZ, N'') >= @Von_Lieferant_HKZ) AND (@Bis_Lieferant_HKZ = N'*' OR ISNULL(k.HKZ, N'') <= @Bis_Lieferant_HKZ)
      AND (@BestellStatus = 0 OR k.BestellStatus = @BestellStatus) AND (@Art = 0 OR k.Art = @Art)
      AND (@MitDatum = 0 OR (ISNULL(k.BestellDatum, k.ErfassungsDatum) >= @VonDatum AND ISNULL(k.BestellDatum, k.ErfassungsDatum) < DATEADD(day, 1, @BisDatum)))
    ORDER BY k.Nummer, e.LaufendeNummer
END
GO
-- Bestellung_LaufendeNummerBesetzen (clsDaten_BestellElemente.AddArtikel): the next running number
-- of the order's lines and, with @IN_PosNrBesetzen, the position number for it (four digits, as
-- the list numbers them: clsDaten_BestellElemente_Anzeige.NeuNummerieren), else an empty one.
CREATE PROCEDURE [dbo].[Bestellung_LaufendeNummerBesetzen] @IN_KopfNummer nvarchar(255), @IN_PosNrBesetzen bit,
    @Out_LaufendeNummer int OUTPUT, @Out_PositionsNummer nvarchar(15) OUTPUT
AS
BEGIN
    SET NOCOUNT ON
    SET @Out_LaufendeNummer = ISNULL((SELECT MAX(LaufendeNummer) FROM BestellElemente WHERE KopfNummer = @IN_KopfNummer), 0) + 1
    SET @Out_PositionsNummer = N''
    IF @IN_PosNrBesetzen = 1
    BEGIN
        SET @Out_PositionsNummer = CAST(@Out_LaufendeNummer AS nvarchar(15))
        IF LEN(@Out_PositionsNummer) < 4 SET @Out_PositionsNummer = RIGHT(N'0000' + @Out_PositionsNummer, 4)
    END
END
GO
-- Bestellung_PositionEinfügen (clsDaten_BestellElemente.Insert): an empty line (with the default
-- supplier) put in at @IN_LaufendeNummer under @IN_PositionsNummer; the lines from there move one
-- down, and with @IN_PosErhöhen their numeric position numbers count one up in their width.
CREATE PROCEDURE [dbo].[Bestellung_PositionEinfügen] @IN_KopfNummer nvarchar(255), @IN_LaufendeNummer int, @IN_PositionsNummer nvarchar(255),
    @IN_PosErhöhen bit, @IN_VorgabeHKZ nvarchar(255), @Out_LaufendeNummer int OUTPUT
AS
BEGIN
    SET NOCOUNT ON
    IF @IN_PosErhöhen = 1
        UPDATE BestellElemente SET PositionsNummer = RIGHT(REPLICATE(N'0', LEN(PositionsNummer)) + CAST(CAST(PositionsNummer AS int) + 1 AS nvarchar(15)), LEN(PositionsNummer))
        WHERE KopfNummer = @IN_KopfNummer AND LaufendeNummer >= @IN_LaufendeNummer AND ISNUMERIC(PositionsNummer) = 1
    UPDATE BestellElemente SET LaufendeNummer = LaufendeNummer + 1 WHERE KopfNummer = @IN_KopfNummer AND LaufendeNummer >= @IN_LaufendeNummer
    INSERT INTO BestellElemente (KopfNummer, LaufendeNummer, PositionsNummer, HKZ, Ek, Rabatt, Rabatt_2, Rabatt_3, LieferDatum)
    VALUES (@IN_KopfNummer, @IN_LaufendeNummer, @IN_PositionsNummer, @IN_VorgabeHKZ, 0, 0, 0, 0, 0)
    SET @Out_LaufendeNummer = @IN_LaufendeNummer
END
GO
-- 047 debtors' credit notes, securities and print lists. An open credit is an invoice or credit
-- note whose open amount is below zero; booking one against an invoice puts VerbuchteGutschrift
-- (+) on the invoice, Gutschriftverbuchung (-) on the credit note and a row in
-- DebiVerw_VerbuchteGutschriften (as DebiConnect.Debitoren_GutschriftAusbuchen takes them back).
IF OBJECT_ID(N'dbo.DebiVerw_TempGsAuswahl') IS NULL
CREATE TABLE [dbo].[DebiVerw_TempGsAuswahl] (
    [ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [RechnerId] NVARCHAR(100) NOT NULL, [Auswahl] BIT NOT NULL DEFAULT (0),
    [VerbuchBetrag] DECIMAL(18, 2) NULL, [VerbuchRechNr] NVARCHAR(10) NULL, [GsNr] NVARCHAR(10) NULL, [GsBetrag] DECIMAL(18, 2) NULL,
    [KdNr] INT NULL, [KdName] NVARCHAR(255) NULL, [VorgNr] NVARCHAR(10) NULL, [Datum] DATETIME NULL, [Beschreibung] NVARCHAR(255) NULL)
GO
ALTER TABLE DebiVerw_Sicherheiten ADD [KdNr] int NULL, [VorgNr] nvarchar(10) NULL
GO
-- The customer's open credits offered against one invoice (DebiVerwGutschriftAuswahl).
CREATE PROCEDURE [dbo].[GetDebitoren_GutschriftenZumVerbuchen] @KdNr int, @RechNr nvarchar(10), @RechnerId nvarchar(100)
AS
BEGIN
    SET NOCOUNT ON
    DELETE FROM DebiVerw_TempGsAuswahl WHERE RechnerId = @RechnerId
    INSERT INTO DebiVerw_TempGsAuswahl (RechnerId, Auswahl, VerbuchBetrag, VerbuchRechNr, GsNr, GsBetrag, KdNr, KdName, VorgNr, Datum, Beschreibung)
    SELECT @RechnerId, 0, 0, @RechNr, l.RechNr, -l.OPBetrag, l.KdNr, (SELECT MIN(a.Name1) FROM Adressen a WHERE a.Nummer = l.KdNr AND a.Gruppe = 1),
        l.VorgNr, l.RechDatum, 'Gutschrift'
    FROM (SELECT r.RechNr, r.KdNr, r.VorgNr, r.RechDatum,
            -(SELECT ISNULL(SUM(b.Betrag), 0) FROM DebiVerw_Buchungen b WHERE b.RechNr = r.RechNr AND b.OPBerechnung = 1) AS OPBetrag
          FROM DebiVerw_Rechnungen r WHERE r.KdNr = @KdNr AND r.RechNr <> @RechNr) l
    WHERE l.OPBetrag < 0
    ORDER BY l.RechDatum, l.RechNr
END
GO
-- Books the credits ticked in DebiVerw_TempGsAuswahl with their amounts against their invoice.
CREATE PROCEDURE [dbo].[Debitoren_GutschriftAuswahl_Verbuchen] @RechnerId nvarchar(100)
AS
BEGIN
    SET NOCOUNT ON
    INSERT INTO DebiVerw_Buchungen (RechNr, KdNr, VorgNr, Datum, Betrag, KontoFiBu, KontoEvrovan, Bemerkung, OPBerechnung, FiBuGebucht)
    SELECT t.VerbuchRechNr, r.KdNr, ISNULL(r.VorgNr, ''), CAST(GETDATE() AS date), t.VerbuchBetrag, '', 'VerbuchteGutschrift', t.GsNr, 1, 0
    FROM DebiVerw_TempGsAuswahl t INNER JOIN DebiVerw_Rechnungen r ON r.RechNr = t.VerbuchRechNr
    WHERE t.RechnerId = @RechnerId AND t.Auswahl = 1 AND t.VerbuchBetrag > 0
    INSERT INTO DebiVerw_Buchungen (RechNr, KdNr, VorgNr, Datum, Betrag, KontoFiBu, KontoEvrovan, Bemerkung, OPBerechnung, FiBuGebucht)
    SELECT t.GsNr, t.KdNr, ISNULL(t.VorgNr, ''), CAST(GETDATE() AS date), -t.VerbuchBetrag, '', 'Gutschriftverbuchung', t.VerbuchRechNr, 1, 0
    FROM DebiVerw_TempGsAuswahl t WHERE t.RechnerId = @RechnerId AND t.Auswahl = 1 AND t.VerbuchBetrag > 0
    INSERT INTO DebiVerw_VerbuchteGutschriften (RechNr, GsNr, Betrag, Datum)
    SELECT t.VerbuchRechNr, t.GsNr, t.VerbuchBetrag, CAST(GETDATE() AS date)
    FROM DebiVerw_TempGsAuswahl t WHERE t.RechnerId = @RechnerId AND t.Auswahl = 1 AND t.VerbuchBetrag > 0
    DELETE FROM DebiVerw_TempGsAuswahl WHERE RechnerId = @RechnerId
END
GO
-- Books one open credit against one open invoice (DebiVerwGutschriftenVerw): as much as both
-- leave open.
CREATE PROCEDURE [dbo].[Debitoren_Gutschrift_Verbuchen] @GsNr nvarchar(10), @RechNr nvarchar(10)
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @Gs float, @Op float, @Betrag float
    SET @Gs = (SELECT ISNULL(SUM(Betrag), 0) FROM DebiVerw_Buchungen WHERE RechNr = @GsNr AND OPBerechnung = 1)
    SET @Op = -(SELECT ISNULL(SUM(Betrag), 0) FROM DebiVerw_Buchungen WHERE RechNr = @RechNr AND OPBerechnung = 1)
    SET @Betrag = CASE WHEN @Gs < @Op THEN @Gs ELSE @Op END
    IF @Betrag > 0
    BEGIN
        INSERT INTO DebiVerw_Buchungen (RechNr, KdNr, VorgNr, Datum, Betrag, KontoFiBu, KontoEvrovan, Bemerkung, OPBerechnung, FiBuGebucht)
        SELECT RechNr, KdNr, ISNULL(VorgNr, ''), CAST(GETDATE() AS date), @Betrag, '', 'VerbuchteGutschrift', @GsNr, 1, 0 FROM DebiVerw_Rechnungen WHERE RechNr = @RechNr
        INSERT INTO DebiVerw_Buchungen (RechNr, KdNr, VorgNr, Datum, Betrag, KontoFiBu, KontoEvrovan, Bemerkung, OPBerechnung, FiBuGebucht)
        SELECT RechNr, KdNr, ISNULL(VorgNr, ''), CAST(GETDATE() AS date), -@Betrag, '', 'Gutschriftverbuchung', @RechNr, 1, 0 FROM DebiVerw_Rechnungen WHERE RechNr = @GsNr
        INSERT INTO DebiVerw_VerbuchteGutschriften (RechNr, GsNr, Betrag, Datum) VALUES (@RechNr, @GsNr, @Betrag, CAST(GETDATE() AS date))
    END
END
GO
-- The customers with credit notes (DebiVerwGutschriftenVerw): Art 1 with open credit, 2 with
-- credit booked against invoices, 0 all; GsBetrag the open credit. "%" leaves number or name out.
CREATE PROCEDURE [dbo].[GetDebitoren_GutschriftenGefiltert] @Art int, @KdNr nvarchar(50), @KdName nvarchar(255), @GsBetragVon float, @GsBetragBis float
AS
BEGIN
    SET NOCOUNT ON
    SELECT l.KdNr, l.KdName, l.GsBetrag FROM (
        SELECT r.KdNr, MIN(a.Name1) AS KdName,
            SUM(CASE WHEN o.OPBetrag < 0 THEN -o.OPBetrag ELSE 0 END) AS GsBetrag,
            SUM(CASE WHEN EXISTS (SELECT v.ID FROM DebiVerw_VerbuchteGutschriften v WHERE v.GsNr = r.RechNr) THEN 1 ELSE 0 END) AS Verrechnet,
            SUM(CASE WHEN EXISTS (SELECT b.ID FROM DebiVerw_Buchungen b WHERE b.RechNr = r.RechNr AND b.KontoEvrovan = 'Gutschrift') OR o.OPBetrag < 0 THEN 1 ELSE 0 END) AS Gutschriften
        FROM DebiVerw_Rechnungen r
        INNER JOIN (SELECT r2.RechNr, -(SELECT ISNULL(SUM(b.Betrag), 0) FROM DebiVerw_Buchungen b WHERE b.RechNr = r2.RechNr AND b.OPBerechnung = 1) AS OPBetrag
                    FROM DebiVerw_Rechnungen r2) o ON o.RechNr = r.RechNr
        LEFT JOIN Adressen a ON a.Nummer = r.KdNr AND a.Gruppe = 1
        GROUP BY r.KdNr) l
    WHERE l.Gutschriften > 0 AND (@KdNr = '%' OR CAST(l.KdNr AS nvarchar(50)) = @KdNr) AND (@KdName = '%' OR l.KdName LIKE @KdName)
      AND l.GsBetrag BETWEEN @GsBetragVon AND @GsBetragBis
      AND (@Art NOT IN (1, 2) OR (@Art = 1 AND l.GsBetrag > 0) OR (@Art = 2 AND l.Verrechnet > 0))
    ORDER BY l.KdName, l.KdNr
END
GO
-- One customer's credits: Art 1 the open ones, 2 those booked against invoices (one row per
-- booking), 0 all its credit notes.
CREATE PROCEDURE [dbo].[GetDebitoren_GutschriftenAuswahl] @Art int, @KdNr nvarchar(50)
AS
BEGIN
    SET NOCOUNT ON
    IF @Art = 2
        SELECT v.GsNr, v.RechNr, v.Betrag AS VerbBetrag, v.Datum FROM DebiVerw_VerbuchteGutschriften v
        INNER JOIN DebiVerw_Rechnungen r ON r.RechNr = v.GsNr WHERE CAST(r.KdNr AS nvarchar(50)) = @KdNr ORDER BY v.Datum, v.GsNr
    ELSE
        SELECT l.RechNr AS GsNr, l.KdNr, l.VorgNr, l.RechDatum AS Datum, -l.OPBetrag AS GsBetrag FROM (
            SELECT r.RechNr, r.KdNr, r.VorgNr, r.RechDatum,
                -(SELECT ISNULL(SUM(b.Betrag), 0) FROM DebiVerw_Buchungen b WHERE b.RechNr = r.RechNr AND b.OPBerechnung = 1) AS OPBetrag,
                (SELECT COUNT(*) FROM DebiVerw_Buchungen b WHERE b.RechNr = r.RechNr AND b.KontoEvrovan = 'Gutschrift') AS Gutschrift
            FROM DebiVerw_Rechnungen r WHERE CAST(r.KdNr AS nvarchar(50)) = @KdNr) l
        WHERE (@Art = 1 AND l.OPBetrag < 0) OR (@Art <> 1 AND l.Gutschrift > 0)
        ORDER BY l.RechDatum, l.RechNr
END
GO
-- The securities kept back on invoices (DebiVerwSicherheiten): Typ 0 warranty (Gewährleistung),
-- 1 guarantee (Bürgschaft); Art 1 running (still kept), 2 booked out, 5 due (running and its end
-- date past), 0 all. Betrag is what is still kept.
CREATE PROCEDURE [dbo].[GetDebitoren_Sicherheiten] @Art int, @Typ int
AS
BEGIN
    SET NOCOUNT ON
    SELECT l.KdNr, l.KdName, l.RechNr, l.VorgNr, l.Betrag, l.BeginnDatum, l.EndeDatum FROM (
        SELECT r.KdNr, (SELECT MIN(a.Name1) FROM Adressen a WHERE a.Nummer = r.KdNr AND a.Gruppe = 1) AS KdName, r.RechNr, r.VorgNr,
            (SELECT SUM(b.Betrag) FROM DebiVerw_Buchungen b WHERE b.RechNr = r.RechNr
               AND b.KontoEvrovan = CASE @Typ WHEN 1 THEN 'Bürgschaft' ELSE 'Gewährleistung' END) AS Betrag,
            CAST((SELECT MIN(s.BeginnDatum) FROM DebiVerw_Sicherheiten s WHERE s.RechNr = r.RechNr) AS datetime) AS BeginnDatum,
            CAST((SELECT MAX(s.EndeDatum) FROM DebiVerw_Sicherheiten s WHERE s.RechNr = r.RechNr) AS datetime) AS EndeDatum
        FROM DebiVerw_Rechnungen r) l
    WHERE l.Betrag IS NOT NULL
      AND (@Art NOT IN (1, 2, 5) OR (@Art = 1 AND l.Betrag > 0) OR (@Art = 2 AND l.Betrag <= 0)
           OR (@Art = 5 AND l.Betrag > 0 AND l.EndeDatum <= GETDATE()))
    ORDER BY l.KdNr, l.RechNr
END
GO
-- 104 creditors' print lists (KrediVerwDruckEingangsliste: invoice list, booking details, payment
-- proposal) and credit notes booked against invoices. The print lists of one computer stand in
-- KrediVerw_Temp_RechnungAuswahlErweitert, all ticked; Gruppierung holds the value the list is
-- grouped by (Sortierung 1 RechDatum, 2 RechNr, 3 BelegNr, 4 LiefNr, 5 Konto, 6 GegenKonto,
-- 7 Kostenstelle, 8 ValutaDatum, 9 LiefName, 10 RechBetrag, 11 ZahlDatum).
IF OBJECT_ID(N'dbo.KrediVerw_Temp_RechnungAuswahlErweitert') IS NULL
CREATE TABLE [dbo].[KrediVerw_Temp_RechnungAuswahlErweitert] (
    [ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [RechnerId] NVARCHAR(100) NOT NULL, [Auswahl] BIT NOT NULL DEFAULT (1),
    [RechNr] NVARCHAR(255) NOT NULL, [LiefNr] INT NOT NULL, [LiefName] NVARCHAR(255) NULL, [BelegNr] NVARCHAR(255) NULL,
    [RechDatum] DATETIME NULL, [ValutaDatum] DATETIME NULL, [FälligAm] DATETIME NULL, [SkontoBis] DATETIME NULL, [ZahlDatum] DATETIME NULL,
    [RechBetrag] DECIMAL(18, 2) NULL, [RechBetragNetto] DECIMAL(18, 2) NULL, [UST] DECIMAL(5, 2) NULL, [USTBetrag] DECIMAL(18, 2) NULL,
    [ZahlungBisher] DECIMAL(18, 2) NULL, [Skonto] DECIMAL(18, 2) NULL, [Minderung] DECIMAL(18, 2) NULL, [Gutschrift] DECIMAL(18, 2) NULL,
    [OPBetrag] DECIMAL(18, 2) NULL, [Konto] NVARCHAR(50) NULL, [GegenKonto] NVARCHAR(50) NULL, [Kostenstelle] NVARCHAR(50) NULL,
    [Kommission] NVARCHAR(255) NULL, [Sachbearbeiter] NVARCHAR(255) NULL, [KontoEvrovan] NVARCHAR(50) NULL, [Betrag] DECIMAL(18, 2) NULL,
    [Bemerkung] NVARCHAR(MAX) NULL, [Gruppierung] NVARCHAR(255) NULL, [OffeneGutschrift] DECIMAL(18, 2) NULL, [Zahlbetrag] DECIMAL(18, 2) NULL,
    [SkontoVorschlag] DECIMAL(18, 2) NULL, [OPBetragOhneSkontoV] DECIMAL(18, 2) NULL, [DrkWährung] NVARCHAR(10) NULL, [Druckwährung] NVARCHAR(10) NULL,
    [Bankeinzug] BIT NULL, [ZahlungGesperrt] BIT NULL)
GO
-- The invoices in the filter, one row each, or with @Detailbuchungen one row per booking (its
-- kind, amount as booked, date and remark). RechnungsArt 1 open, 2 paid, 3 overpaid, else all;
-- @Skontoabzugfähig: open with discount still to take on @VonSkontoDatum; @Fällig: open and due
-- by @BisFälligDatum.
CREATE PROCEDURE [dbo].[GetKreditoren_AllRechnungenGefiltert] @VonLiefNr int, @BisLiefNr int, @VonLiefName nvarchar(255), @BisLiefName nvarchar(255),
    @VonRechNr nvarchar(255), @BisRechNr nvarchar(255), @VonBelegNr nvarchar(255), @BisBelegNr nvarchar(255), @Sachbearbeiter nvarchar(255),
    @VonRechDatum datetime, @BisRechDatum datetime, @VonValutaDatum datetime, @BisValutaDatum datetime, @VonZahlDatum datetime, @BisZahlDatum datetime,
    @VonKonto nvarchar(50), @BisKonto nvarchar(50), @VonGegenKonto nvarchar(50), @BisGegenKonto nvarchar(50), @VonKST nvarchar(50), @BisKST nvarchar(50),
    @VonKommission nvarchar(255), @BisKommission nvarchar(255), @VonUST float, @BisUST float, @Bankeinzug int, @RechnerId nvarchar(100),
    @RechnungsArt int, @Sortierung int, @Detailbuchungen bit, @Skontoabzugfähig bit, @Fällig bit, @VonSkontoDatum datetime, @BisFälligDatum datetime
AS
BEGIN
    SET NOCOUNT ON
    DELETE FROM KrediVerw_Temp_RechnungAuswahlErweitert WHERE RechnerId = @RechnerId
    SELECT l.*, ROUND(l.RechBetrag * 100 / (100 + l.UST), 2) AS RechBetragNetto INTO #Kredi FROM (
        SELECT r.RechNr, r.LiefNr, r.BelegNr, r.RechDatum, r.ValutaDatum, r.UST, r.Konto, r.Kostenstelle, r.Kommission, r.Sachbearbeiter, r.Bankeinzug,
            DATEADD(day, r.ZahlZiel, r.ValutaDatum) AS FälligAm, DATEADD(day, r.SkontoZiel, r.ValutaDatum) AS SkontoBis, ISNULL(r.SkontoSatz, 0) AS SkontoSatz,
            (SELECT MIN(a.Name1) FROM Adressen a WHERE a.Nummer = r.LiefNr AND a.Gruppe = 3) AS LiefName,
            (SELECT MIN(b.KontoFiBu) FROM KrediVerw_Buchungen b WHERE b.RechNr = r.RechNr AND b.LiefNr = r.LiefNr AND b.KontoEvrovan IN ('Eingangsrechnung', 'KPL', 'VER', 'Gutschrift')) AS GegenKonto,
            (SELECT MAX(b.Datum) FROM KrediVerw_Buchungen b WHERE b.RechNr = r.RechNr AND b.LiefNr = r.LiefNr AND b.KontoEvrovan = 'Zahlungsausgang') AS ZahlDatum,
            -(SELECT ISNULL(SUM(b.Betrag), 0) FROM KrediVerw_Buchungen b WHERE b.RechNr = r.RechNr AND b.LiefNr = r.LiefNr AND b.KontoEvrovan IN ('Eingangsrechnung', 'KPL', 'VER', 'Gutschrift')) AS RechBetrag,
            (SELECT ISNULL(SUM(b.Betrag), 0) FROM KrediVerw_Buchungen b WHERE b.RechNr = r.RechNr AND b.LiefNr = r.LiefNr AND b.KontoEvrovan = 'Zahlungsausgang') AS ZahlungBisher,
            (SELECT ISNULL(SUM(b.Betrag), 0) FROM KrediVerw_Buchungen b WHERE b.RechNr = r.RechNr AND b.LiefNr = r.LiefNr AND b.KontoEvrovan IN ('Skonto', 'ZahlungsSkonto')) AS Skonto,
            (SELECT ISNULL(SUM(b.Betrag), 0) FROM KrediVerw_Buchungen b WHERE b.RechNr = r.RechNr AND b.LiefNr = r.LiefNr AND b.KontoEvrovan IN ('Minderung', 'ZahlungsMinderung')) AS Minderung,
            (SELECT ISNULL(SUM(b.Betrag), 0) FROM KrediVerw_Buchungen b WHERE b.RechNr = r.RechNr AND b.LiefNr = r.LiefNr AND b.KontoEvrovan IN ('VerbuchteGutschrift', 'GSV')) AS Gutschrift,
            -(SELECT ISNULL(SUM(b.Betrag), 0) FROM KrediVerw_Buchungen b WHERE b.RechNr = r.RechNr AND b.LiefNr = r.LiefNr AND b.OPBerechnung = 1) AS OPBetrag
        FROM KrediVerw_Rechnungen r) l
    WHERE l.LiefNr BETWEEN @VonLiefNr AND @BisLiefNr
      AND (@VonRechNr = '%' OR l.RechNr >= @VonRechNr) AND (@BisRechNr = '%' OR l.RechNr <= @BisRechNr)
      AND (@VonBelegNr = '%' OR l.BelegNr >= @VonBelegNr) AND (@BisBelegNr = '%' OR l.BelegNr <= @BisBelegNr)
      AND (@VonLiefName = '%' OR l.LiefName >= @VonLiefName) AND (@BisLiefName = '%' OR l.LiefName <= @BisLiefName)
      AND (@VonKonto = '%' OR l.Konto >= @VonKonto) AND (@BisKonto = '%' OR l.Konto <= @BisKonto)
      AND (@VonGegenKonto = '%' OR l.GegenKonto >= @VonGegenKonto) AND (@BisGegenKonto = '%' OR l.GegenKonto <= @BisGegenKonto)
      AND (@VonKST = '%' OR l.Kostenstelle >= @VonKST) AND (@BisKST = '%' OR l.Kostenstelle <= @BisKST)
      AND (@VonKommission = '%' OR l.Kommission >= @VonKommission) AND (@BisKommission = '%' OR l.Kommission <= @BisKommission)
      AND (ISNULL(@Sachbearbeiter, '%') = '%' OR l.Sachbearbeiter = @Sachbearbeiter)
      AND l.RechDatum BETWEEN @VonRechDatum AND @BisRechDatum AND l.ValutaDatum BETWEEN @VonValutaDatum AND @BisValutaDatum
      AND ISNULL(l.ZahlDatum, @VonZahlDatum) BETWEEN @VonZahlDatum AND @BisZahlDatum
      AND l.UST BETWEEN @VonUST AND @BisUST
      AND (@Bankeinzug = 0 OR (@Bankeinzug = 1 AND l.Bankeinzug = 1) OR (@Bankeinzug = 2 AND l.Bankeinzug = 0))
      AND (@RechnungsArt NOT IN (1, 2, 3) OR (@RechnungsArt = 1 AND l.OPBetrag > 0) OR (@RechnungsArt = 2 AND l.OPBetrag = 0) OR (@RechnungsArt = 3 AND l.OPBetrag < 0))
      AND (@Skontoabzugfähig = 0 OR (l.OPBetrag > 0 AND l.SkontoSatz > 0 AND l.SkontoBis >= @VonSkontoDatum))
      AND (@Fällig = 0 OR (l.OPBetrag > 0 AND l.FälligAm <= @BisFälligDatum))
    INSERT INTO KrediVerw_Temp_RechnungAuswahlErweitert (RechnerId, Auswahl, RechNr, LiefNr, LiefName, BelegNr, RechDatum, ValutaDatum, FälligAm, SkontoBis,
        ZahlDatum, RechBetrag, RechBetragNetto, UST, USTBetrag, ZahlungBisher, Skonto, Minderung, Gutschrift, OPBetrag, Konto, GegenKonto, Kostenstelle,
        Kommission, Sachbearbeiter, KontoEvrovan, Betrag, Bemerkung, Gruppierung)
    SELECT @RechnerId, 1, k.RechNr, k.LiefNr, k.LiefName, k.BelegNr, k.RechDatum, k.ValutaDatum, k.FälligAm, k.SkontoBis,
        CASE WHEN @Detailbuchungen = 1 THEN b.Datum ELSE k.ZahlDatum END, k.RechBetrag, k.RechBetragNetto, k.UST, k.RechBetrag - k.RechBetragNetto,
        k.ZahlungBisher, k.Skonto, k.Minderung, k.Gutschrift, k.OPBetrag, k.Konto, k.GegenKonto, k.Kostenstelle, k.Kommission, k.Sachbearbeiter,
        b.KontoEvrovan, b.Betrag, b.Bemerkung,
        CASE @Sortierung WHEN 1 THEN CAST(k.RechDatum AS nvarchar(30)) WHEN 2 THEN k.RechNr WHEN 3 THEN k.BelegNr WHEN 4 THEN CAST(k.LiefNr AS nvarchar(20))
            WHEN 5 THEN k.Konto WHEN 6 THEN k.GegenKonto WHEN 7 THEN k.Kostenstelle WHEN 8 THEN CAST(k.ValutaDatum AS nvarchar(30))
            WHEN 10 THEN CAST(k.RechBetrag AS nvarchar(30)) WHEN 11 THEN CAST(k.ZahlDatum AS nvarchar(30)) ELSE k.LiefName END
    FROM #Kredi k LEFT JOIN KrediVerw_Buchungen b ON @Detailbuchungen = 1 AND b.RechNr = k.RechNr AND b.LiefNr = k.LiefNr
    ORDER BY k.LiefNr, k.RechNr
    DROP TABLE #Kredi
END
GO
-- The supplier's open credits (open amount below zero) offered against one invoice
-- (KrediVerwGutschriftAuswahl), to be booked on @BuchDatum.
CREATE PROCEDURE [dbo].[GetKreditoren_GutschriftenZumVerbuchen] @LiefNr int, @RechNr nvarchar(255), @BuchDatum datetime, @RechnerId nvarchar(100)
AS
BEGIN
    SET NOCOUNT ON
    DELETE FROM KrediVerw_TempGsAuswahl WHERE RechnerId = @RechnerId
    INSERT INTO KrediVerw_TempGsAuswahl (RechnerId, Auswahl, VerbuchBetrag, VerbuchRechNr, GsNr, GsBetrag, LiefNr, LiefName, VorgNr, Datum, Beschreibung)
    SELECT @RechnerId, 0, 0, @RechNr, l.RechNr, -l.OPBetrag, l.LiefNr, (SELECT MIN(a.Name1) FROM Adressen a WHERE a.Nummer = l.LiefNr AND a.Gruppe = 3),
        'NO_Vorg', @BuchDatum, l.BelegNr
    FROM (SELECT r.RechNr, r.LiefNr, r.BelegNr, r.RechDatum,
            -(SELECT ISNULL(SUM(b.Betrag), 0) FROM KrediVerw_Buchungen b WHERE b.RechNr = r.RechNr AND b.LiefNr = r.LiefNr AND b.OPBerechnung = 1) AS OPBetrag
          FROM KrediVerw_Rechnungen r WHERE r.LiefNr = @LiefNr AND r.RechNr <> @RechNr) l
    WHERE l.OPBetrag < 0
    ORDER BY l.RechDatum, l.RechNr
END
GO
-- Books the credits ticked in KrediVerw_TempGsAuswahl with their amounts against their invoice:
-- VerbuchteGutschrift (+) on the invoice, Gutschriftverbuchung (-) on the credit note and the link
-- row (as KrediConnect.Kreditoren_GutschriftAusbuchen takes them back).
CREATE PROCEDURE [dbo].[Kreditoren_GutschriftAuswahl_Verbuchen] @RechnerId nvarchar(100)
AS
BEGIN
    SET NOCOUNT ON
    INSERT INTO KrediVerw_Buchungen (RechNr, LiefNr, VorgNr, Datum, Betrag, KontoFiBu, KontoEvrovan, Bemerkung, OPBerechnung, FiBuGebucht)
    SELECT VerbuchRechNr, LiefNr, 'NO_Vorg', Datum, VerbuchBetrag, '', 'VerbuchteGutschrift', GsNr, 1, 0
    FROM KrediVerw_TempGsAuswahl WHERE RechnerId = @RechnerId AND Auswahl = 1 AND VerbuchBetrag > 0
    INSERT INTO KrediVerw_Buchungen (RechNr, LiefNr, VorgNr, Datum, Betrag, KontoFiBu, KontoEvrovan, Bemerkung, OPBerechnung, FiBuGebucht)
    SELECT GsNr, LiefNr, 'NO_Vorg', Datum, -VerbuchBetrag, '', 'Gutschriftverbuchung', VerbuchRechNr, 1, 0
    FROM KrediVerw_TempGsAuswahl WHERE RechnerId = @RechnerId AND Auswahl = 1 AND VerbuchBetrag > 0
    INSERT INTO KrediVerw_VerbuchteGutschriften (RechNr, GsNr, LiefNr, Betrag, Datum)
    SELECT VerbuchRechNr, GsNr, LiefNr, VerbuchBetrag, Datum
    FROM KrediVerw_TempGsAuswahl WHERE RechnerId = @RechnerId AND Auswahl = 1 AND VerbuchBetrag > 0
    DELETE FROM KrediVerw_TempGsAuswahl WHERE RechnerId = @RechnerId
END
GO
-- One invoice's row of this computer's payment list after credits were booked: its open amount
-- again, the payment proposed being what stays open after the discount.
CREATE PROCEDURE [dbo].[Kreditoren_RefreshZahlungsausgangAuswahl] @RechNr nvarchar(255), @LiefNr int, @RechnerId nvarchar(100)
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @OP float
    SET @OP = -(SELECT ISNULL(SUM(Betrag), 0) FROM KrediVerw_Buchungen WHERE RechNr = @RechNr AND LiefNr = @LiefNr AND OPBerechnung = 1 AND ISNULL(Tag, '') <> 'SkontoVorschlag')
    UPDATE KrediVerw_Temp_RechnungAuswahlErweitert SET OPBetrag = @OP, Zahlbetrag = @OP - ISNULL(Skonto, 0)
    WHERE RechnerId = @RechnerId AND RechNr = @RechNr AND LiefNr = @LiefNr
END
GO
-- 022/103 order statistics (clsAuftragStatistikDaten.DatenErmitteln, the customer information's
-- project nodes): one row per document of an order (Auftrag_Druckdatum; Status 10 BL blank, 20 AG
-- offer, 30 MB material, 40 AU confirmation, 50 LS delivery note, 60 AB part invoice, 70 SR final
-- invoice, 80 GS credit note) of one order, or of the orders of one customer (invoice address),
-- printed in the range. An invoice's Betrag is its net amount in the debtors' ledger, with its
-- payments; the other documents carry no amount. With @JoinMitKISTempTabelle (a computer id)
-- only orders holding an article ticked in that computer's KIS_ArtikelAuswahl.
CREATE PROCEDURE [dbo].[AB_StatistikDaten] @AuftragNr varchar(10), @KundenNummer int, @VonDatum datetime, @BisDatum datetime,
    @NurGedruckte bit, @JoinMitKISTempTabelle varchar(100)
AS
BEGIN
    SET NOCOUNT ON
    SELECT CASE d.Status WHEN 10 THEN 'BL' WHEN 20 THEN 'AG' WHEN 30 THEN 'MB' WHEN 40 THEN 'AU' WHEN 50 THEN 'LS' WHEN 60 THEN 'AB'
            WHEN 70 THEN 'SR' WHEN 80 THEN 'GS' ELSE '' END AS Art,
        d.Nummer, d.AuftragNr, d.DruckDatum AS Datum, CASE WHEN d.DruckDatum IS NULL THEN 0 ELSE 1 END AS Gedruckt,
        'n.def.' AS NACHTRKZ, a.PROBEZ AS PROJEKTBEZ,
        CASE WHEN d.Status IN (60, 70, 80) THEN
            -(SELECT ISNULL(SUM(b.Betrag * 100 / (100 + ISNULL(r.UST, 0))), 0) FROM DebiVerw_Buchungen b INNER JOIN DebiVerw_Rechnungen r ON r.RechNr = b.RechNr
              WHERE b.RechNr = d.Nummer AND b.KontoEvrovan IN ('Schlussrechnung', 'Abschlagrechnung', 'Gutschrift'))
            ELSE 0 END AS Betrag,
        (SELECT SUM(b.Betrag) FROM DebiVerw_Buchungen b WHERE b.RechNr = d.Nummer AND b.KontoEvrovan = 'Zahlungseingang') AS ZahlBetrag,
        CAST((SELECT MAX(b.Datum) FROM DebiVerw_Buchungen b WHERE b.RechNr = d.Nummer AND b.KontoEvrovan = 'Zahlungseingang') AS datetime) AS ZahlDatum
    FROM Auftrag_Druckdatum d INNER JOIN Auftrag a ON a.AuftragNr = d.AuftragNr
    WHERE (ISNULL(@AuftragNr, '') = '' OR d.AuftragNr = @AuftragNr)
      AND (ISNULL(@KundenNummer, 0) = 0 OR EXISTS (SELECT x.AuftragNr FROM Auftrag_Adr x WHERE x.AuftragNr = d.AuftragNr AND x.Gruppe = 1 AND x.AdrNummer = @KundenNummer))
      AND ISNULL(d.DruckDatum, ISNULL(a.Datum, @VonDatum)) BETWEEN @VonDatum AND @BisDatum
      AND (@NurGedruckte = 0 OR d.DruckDatum IS NOT NULL)
      AND (ISNULL(@JoinMitKISTempTabelle, '') = '' OR EXISTS (SELECT p.AuftragNr FROM Auftrag_Positionen p INNER JOIN KIS_ArtikelAuswahl s
            ON s.HKZ = p.HKZ AND s.BestellNr = p.BestellNummer WHERE p.AuftragNr = d.AuftragNr AND s.ComputerID = @JoinMitKISTempTabelle AND s.Ausgewählt = 1))
    ORDER BY d.AuftragNr, d.Status, d.Nummer
END
GO

-- 101 deployment list (tpDruckenEinsatzliste, frmGeolocateTermineAuswahl; printed by tpDruckenProvider):
-- this computer's rows, one per appointment and resource.
IF OBJECT_ID(N'dbo.pm_EinsatzlisteDrucken') IS NULL
CREATE TABLE [dbo].[pm_EinsatzlisteDrucken] ([ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [RechnerId] NVARCHAR(100) NOT NULL,
    [ProjektId] INT NULL, [LfdNr] INT NULL, [RessourceId] INT NULL, [Beschreibung] NVARCHAR(MAX) NULL, [Anfang] DATETIME NULL,
    [Ende] DATETIME NULL, [ProjektNr] NVARCHAR(50) NULL, [RegieVorgNr] NVARCHAR(50) NULL, [TerminartRot] INT NULL,
    [TerminartGelb] INT NULL, [TerminartBlau] INT NULL, [Kdnr] INT NULL, [KdSuchName] NVARCHAR(255) NULL, [KdName1] NVARCHAR(255) NULL,
    [KdName2] NVARCHAR(255) NULL, [KdStraße] NVARCHAR(255) NULL, [KdPLZ] NVARCHAR(255) NULL, [KdOrt] NVARCHAR(255) NULL,
    [KdTel] NVARCHAR(255) NULL, [KdHandy] NVARCHAR(255) NULL, [KdFahrtzone] INT NULL, [Sachbearbeiter] NVARCHAR(255) NULL,
    [RegieAbANummer] NVARCHAR(20) NULL, [RegieWatNummer] NVARCHAR(20) NULL)
GO
-- TP_GetEinsatzDruckDaten: refills this computer's list with the appointments from @Von to @Bis on
-- the resources the caller put into #TEMP_RessAuswahl (dropped here, as in TP_CheckFrei), of
-- appointment type @Terminart and customer travel zone @Fahrtzone (-1: any), project number like
-- @ProjektNr; returns the list.
CREATE PROCEDURE [dbo].[TP_GetEinsatzDruckDaten] @Von datetime, @Bis datetime, @Terminart int, @Fahrtzone int, @ProjektNr nvarchar(50),
    @RechnerId nvarchar(100)
AS
BEGIN
    SET NOCOUNT ON
    DELETE FROM pm_EinsatzlisteDrucken WHERE RechnerId = @RechnerId
    INSERT INTO pm_EinsatzlisteDrucken (RechnerId, ProjektId, LfdNr, RessourceId, Beschreibung, Anfang, Ende, ProjektNr, RegieVorgNr,
        Kdnr, KdSuchName, KdName1, KdName2, [KdStraße], KdPLZ, KdOrt, KdTel, KdHandy, KdFahrtzone, Sachbearbeiter)
    SELECT @RechnerId, t.ProjektID, t.LfdNr, b.RessourceID, CAST(t.Beschreibung AS nvarchar(max)), t.Anfang, t.Ende, t.ProjektNr, r.VorgangNr_Regie,
        k.KundenNr, a.SuchName, a.Name1, a.Name2, a.[Straße], a.PLZ, a.Ort, a.Telefon, a.Handy, a.Fahrtzone, t.Sachbearbeiter
    FROM pm_ProjektTeilaufgaben t
        INNER JOIN pm_RessourcenBelegung b ON b.ProjektID = t.ProjektID AND b.TeilaufgabeNr = t.LfdNr
        INNER JOIN #TEMP_RessAuswahl s ON s.RessourceId = b.RessourceID
        LEFT JOIN pm_TeilaufgabenKundenVerknüpfung k ON k.VorgangNr = t.ProjektID AND k.ProjektLfdNr = t.LfdNr
        LEFT JOIN Adressen a ON a.Nummer = k.KundenNr AND a.Gruppe = 1
        LEFT JOIN pm_Termin_Regie_Verknüpfung r ON r.ProjektID = t.ProjektID AND r.LfdNr = t.LfdNr
    WHERE t.Anfang <= @Bis AND t.Ende >= @Von AND (@Terminart = -1 OR t.ProjektID = @Terminart)
        AND (@Fahrtzone = -1 OR a.Fahrtzone = @Fahrtzone) AND ISNULL(t.ProjektNr, N'') LIKE @ProjektNr
    DROP TABLE #TEMP_RessAuswahl
    SELECT e.ProjektId, e.LfdNr, e.RessourceId, o.Bezeichnung AS Ressource, e.Anfang AS Beginn, e.Ende, e.Beschreibung, e.KdSuchName,
        e.KdOrt, e.ProjektNr
    FROM pm_EinsatzlisteDrucken e LEFT JOIN pm_Objekte o ON o.RessourceID = e.RessourceId
    WHERE e.RechnerId = @RechnerId ORDER BY e.Anfang
END
GO

-- 006 KDConnect.KD_Arbeitsaufträge_StapelErzeugenRegieÜbergabe: the batch @RechnerID (the handover
-- batch) holds the plant of the Regie order @VorgangsNr (KleinteilKopf.AusstattungsNummer) with its
-- customer and the customer's address fields, as KD_Arbeitsaufträge_StapelErzeugen fills them.
CREATE PROCEDURE [dbo].[KD_Arbeitsaufträge_StapelErzeugenRegie] @RechnerID nvarchar(50), @VorgangsNr nvarchar(20)
AS
BEGIN
    SET NOCOUNT ON
    DELETE FROM KD_Temp_AdressenArbeitsaufträge WHERE RechnerID = @RechnerID
    INSERT INTO KD_Temp_AdressenArbeitsaufträge (RechnerID, Selektiert, [Übergeben], AdrGruppe, AdrNummer, AusstattungsNummer, BaumID, MakroID,
        AusstattungsBezeichnung, KT_VorgangsNr, KT_AuftragsNr, Suchname, UnterGruppe, Anrede, Name1, Name2, Name3, [Straße], Land, PLZ, Ort,
        Telefon, Fax, eMail, Website, Briefanrede, [zuHänden], BankName, IBAN, BIC, BLZ, BankKontoNummer, KontoInhaber)
    SELECT @RechnerID, 1, 0, 1, k.KundenNummer, an.AnlageID, (SELECT MIN(b.BaumID) FROM KD_Baum b WHERE b.Typ = 2 AND b.ObjektID = an.AnlageID),
        an.MakroID, an.Bezeichnung, k.Nummer, k.AuftragsNummer, a.SuchName, a.UnterGruppe, a.Anrede, a.Name1, a.Name2, a.Name3, a.[Straße], a.Land,
        a.PLZ, a.Ort, a.Telefon, a.Fax, a.eMail, a.Website, a.Briefanrede, a.[zuHänden], a.BankName, a.IBAN, a.BIC, a.BLZ, a.BankKontoNummer, a.KontoInhaber
    FROM KleinteilKopf k LEFT JOIN KD_Anlagen an ON an.AnlageID = k.AusstattungsNummer
        LEFT JOIN Adressen a ON a.Gruppe = 1 AND a.Nummer = k.KundenNummer
    WHERE k.Nummer = @VorgangsNr
END
GO

-- 101 tpVorgabeTermineLoeschen: the bookings from @Von to @Bis of resource @RessourceID and type
-- @ProjektID (-1: all), only those held in Google's calendar with @NurGoogleTermine, to be ticked
-- (Auswahl) for deletion on this computer.
CREATE PROCEDURE [dbo].[TP_GetTerminDatenVonBis] @Von datetime, @Bis datetime, @RessourceID int, @ProjektID int, @NurGoogleTermine bit,
    @RechnerId nvarchar(100)
AS
BEGIN
    SELECT CAST(0 AS bit) AS Auswahl, t.ProjektID AS ProjektId, t.LfdNr, @RechnerId AS RechnerId, t.Anfang, t.Ende,
        CAST(t.Beschreibung AS nvarchar(max)) AS Beschreibung, o.Bezeichnung AS Ressource, p.Bezeichnung AS Terminart, a.SuchName AS Kunde
    FROM pm_ProjektTeilaufgaben t
        INNER JOIN pm_RessourcenBelegung b ON b.ProjektID = t.ProjektID AND b.TeilaufgabeNr = t.LfdNr
        LEFT JOIN pm_Objekte o ON o.RessourceID = b.RessourceID
        LEFT JOIN pm_Projekte p ON p.ProjektID = t.ProjektID
        LEFT JOIN pm_TeilaufgabenKundenVerknüpfung k ON k.VorgangNr = t.ProjektID AND k.ProjektLfdNr = t.LfdNr
        LEFT JOIN Adressen a ON a.Nummer = k.KundenNr AND a.Gruppe = 1
    WHERE t.Anfang <= @Bis AND t.Ende >= @Von AND (@RessourceID = -1 OR b.RessourceID = @RessourceID)
        AND (@ProjektID = -1 OR t.ProjektID = @ProjektID) AND (@NurGoogleTermine = 0 OR ISNULL(CAST(b.EventID AS nvarchar(255)), N'') <> N'')
    ORDER BY t.Anfang
END
GO

-- 101 tpVorgabeDoppelte: the appointments booked twice (same resource, start, end and text), listed
-- per computer with Auswahl ticked; the window saves the ticks before TP_DeleteDoppelteTermine.
IF OBJECT_ID(N'dbo.pm_DoppelteTermineAuswahl') IS NULL
CREATE TABLE [dbo].[pm_DoppelteTermineAuswahl] ([ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [RechnerId] NVARCHAR(100) NOT NULL,
    [Auswahl] BIT NOT NULL DEFAULT 1, [ProjektId] INT NOT NULL, [LfdNr] INT NOT NULL, [RessourceId] INT NULL, [Anfang] DATETIME NULL,
    [Ende] DATETIME NULL, [Beschreibung] NVARCHAR(MAX) NULL, [Ressource] NVARCHAR(255) NULL, [Kunde] NVARCHAR(255) NULL)
GO
CREATE PROCEDURE [dbo].[TP_GetDoppelteTermine] @RechnerId nvarchar(100)
AS
BEGIN
    SET NOCOUNT ON
    DELETE FROM pm_DoppelteTermineAuswahl WHERE RechnerId = @RechnerId
    INSERT INTO pm_DoppelteTermineAuswahl (RechnerId, Auswahl, ProjektId, LfdNr, RessourceId, Anfang, Ende, Beschreibung, Ressource, Kunde)
    SELECT @RechnerId, 1, t.ProjektID, t.LfdNr, b.RessourceID, t.Anfang, t.Ende, CAST(t.Beschreibung AS nvarchar(max)), o.Bezeichnung, a.SuchName
    FROM pm_ProjektTeilaufgaben t
        INNER JOIN pm_RessourcenBelegung b ON b.ProjektID = t.ProjektID AND b.TeilaufgabeNr = t.LfdNr
        LEFT JOIN pm_Objekte o ON o.RessourceID = b.RessourceID
        LEFT JOIN pm_TeilaufgabenKundenVerknüpfung k ON k.VorgangNr = t.ProjektID AND k.ProjektLfdNr = t.LfdNr
        LEFT JOIN Adressen a ON a.Nummer = k.KundenNr AND a.Gruppe = 1
    WHERE EXISTS (SELECT 1 FROM pm_ProjektTeilaufgaben t2 INNER JOIN pm_RessourcenBelegung b2 ON b2.ProjektID = t2.ProjektID AND b2.TeilaufgabeNr = t2.LfdNr
        WHERE b2.RessourceID = b.RessourceID AND t2.Anfang = t.Anfang AND t2.Ende = t.Ende
            AND ISNULL(CAST(t2.Beschreibung AS nvarchar(max)), N'') = ISNULL(CAST(t.Beschreibung AS nvarchar(max)), N'')
            AND NOT (t2.ProjektID = t.ProjektID AND t2.LfdNr = t.LfdNr))
    SELECT ID, Auswahl, ProjektId, LfdNr, RechnerId, Anfang, Ende, Beschreibung, Ressource, Kunde FROM pm_DoppelteTermineAuswahl
    WHERE RechnerId = @RechnerId ORDER BY Anfang, Ressource, LfdNr
END
GO
-- TP_DeleteDoppelteTermine: deletes the ticked appointments of this computer's list (@LoeschAuswahl 0),
-- or of each ticked twin only the newer (1) or older (2) ones by LfdNr, as TP_TerminLoeschen does.
CREATE PROCEDURE [dbo].[TP_DeleteDoppelteTermine] @RechnerId nvarchar(100), @LoeschAuswahl int
AS
BEGIN
    SET NOCOUNT ON
    CREATE TABLE #TPWeg (ProjektId int, LfdNr int)
    INSERT INTO #TPWeg (ProjektId, LfdNr) SELECT DISTINCT d.ProjektId, d.LfdNr FROM pm_DoppelteTermineAuswahl d
    WHERE d.RechnerId = @RechnerId AND d.Auswahl = 1
        AND (@LoeschAuswahl = 0 OR EXISTS (SELECT 1 FROM pm_DoppelteTermineAuswahl z WHERE z.RechnerId = @RechnerId AND z.RessourceId = d.RessourceId
            AND z.Anfang = d.Anfang AND z.Ende = d.Ende AND ISNULL(z.Beschreibung, N'') = ISNULL(d.Beschreibung, N'')
            AND ((@LoeschAuswahl = 1 AND z.LfdNr < d.LfdNr) OR (@LoeschAuswahl = 2 AND z.LfdNr > d.LfdNr))))
    DELETE FROM pm_RessourcenBelegung WHERE EXISTS (SELECT 1 FROM #TPWeg w WHERE w.ProjektId = pm_RessourcenBelegung.ProjektID AND w.LfdNr = pm_RessourcenBelegung.TeilaufgabeNr)
    DELETE FROM pm_TeilaufgabenKundenVerknüpfung WHERE EXISTS (SELECT 1 FROM #TPWeg w WHERE w.ProjektId = pm_TeilaufgabenKundenVerknüpfung.VorgangNr AND w.LfdNr = pm_TeilaufgabenKundenVerknüpfung.ProjektLfdNr)
    DELETE FROM pm_TeilaufgabenMeldungen WHERE EXISTS (SELECT 1 FROM #TPWeg w WHERE w.ProjektId = pm_TeilaufgabenMeldungen.ProjektID AND w.LfdNr = pm_TeilaufgabenMeldungen.LfdNr)
    DELETE FROM pm_Termin_Regie_Verknüpfung WHERE EXISTS (SELECT 1 FROM #TPWeg w WHERE w.ProjektId = pm_Termin_Regie_Verknüpfung.ProjektID AND w.LfdNr = pm_Termin_Regie_Verknüpfung.LfdNr)
    DELETE FROM pm_ProjektTeilaufgaben WHERE EXISTS (SELECT 1 FROM #TPWeg w WHERE w.ProjektId = pm_ProjektTeilaufgaben.ProjektID AND w.LfdNr = pm_ProjektTeilaufgaben.LfdNr)
    DELETE FROM pm_DoppelteTermineAuswahl WHERE RechnerId = @RechnerId
    DROP TABLE #TPWeg
END
GO

-- Travel zones (004 Artikel_Fahrtzone edits them; the scheduler's deployment list filters and prints by them).
IF OBJECT_ID(N'dbo.Fahrtzone') IS NULL
CREATE TABLE [dbo].[Fahrtzone] ([Nummer] INT NOT NULL PRIMARY KEY, [Bezeichnung] NVARCHAR(255) NULL)
GO
-- 102 goods received against the order lines (typed DataSet BestellWarenEin): each delivery note's
-- quantity of a line, booked (Gebucht) once confirmed.
IF OBJECT_ID(N'dbo.BestellWarenEin') IS NULL
CREATE TABLE BestellWarenEin (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [KopfNummer] nvarchar(255) NOT NULL, [LieferscheinNummer] nvarchar(255) NULL,
    [LaufendeNummer] int NULL, [Ek] float NULL, [Stueck] float NULL, [LieferDatum] datetime NULL, [ArtikelIdent] int NULL,
    [Geliefert] bit NULL, [LagerNummer] int NULL, [RestMenge] float NULL, [NochOffen] float NULL, [HKZ] nvarchar(255) NULL,
    [BestellNummer] nvarchar(255) NULL, [Gebucht] bit NULL, [RechnungsNummer] nvarchar(255) NULL, [ID_Elemente] int NULL)
GO
-- Bestellung_LieferscheinUebersicht (clsDaten_BestellWarenEin_LS_Kopf_Uebersicht): the delivery notes
-- (order number and note number, date, supplier) of the goods received, by the order's project
-- ("AB ...") or small order ("RG ..."), note number and supplier ("*": all), with
-- @IN_DatumAuswerten the delivery date in the period, only the booked ones if asked, and with
-- a line of the article (HKZ, order number) whose delivered quantity compares by @IN_VergleichsOP
-- with @IN_LieferMenge_Von (-1: none; "=" with an upper bound: from) and stays at most @IN_LieferMenge_Bis (-1: none).
CREATE PROCEDURE [dbo].[Bestellung_LieferscheinUebersicht] @IN_AB_Nummer nvarchar(255), @IN_LS_Nummer nvarchar(255), @IN_RG_Nummer nvarchar(255),
    @IN_VonDatum datetime, @IN_BisDatum datetime, @IN_DatumAuswerten bit, @IN_NurBestaetigteLieferungen bit, @IN_Lieferant_HKZ nvarchar(255),
    @IN_Artikel_HKZ nvarchar(255), @IN_Artikel_BestellNr nvarchar(255), @IN_LieferMenge_Von float, @IN_LieferMenge_Bis float, @IN_VergleichsOP nvarchar(5)
AS
BEGIN
    SET NOCOUNT ON
    SELECT k.Nummer, w.LieferscheinNummer, MAX(w.LieferDatum) AS LieferDatum, k.HKZ, k.Name1, k.BestellInfo
    FROM BestellWarenEin w INNER JOIN BestellKopf k ON k.Nummer = w.KopfNummer
    WHERE (@IN_AB_Nummer = N'*' OR k.BestellInfo = N'AB ' + @IN_AB_Nummer) AND (@IN_RG_Nummer = N'*' OR k.BestellInfo = N'RG ' + @IN_RG_Nummer)
      AND ISNULL(w.LieferscheinNummer, N'') LIKE REPLACE(@IN_LS_Nummer, N'*', N'%') AND ISNULL(k.HKZ, N'') LIKE REPLACE(@IN_Lieferant_HKZ, N'*', N'%')
      AND (@IN_DatumAuswerten = 0 OR (w.LieferDatum >= @IN_VonDatum AND w.LieferDatum < DATEADD(day, 1, @IN_BisDatum)))
      AND (@IN_NurBestaetigteLieferungen = 0 OR w.Gebucht = 1)
      AND ISNULL(w.HKZ, N'') LIKE REPLACE(@IN_Artikel_HKZ, N'*', N'%') AND ISNULL(w.BestellNummer, N'') LIKE REPLACE(@IN_Artikel_BestellNr, N'*', N'%')
      AND (@IN_LieferMenge_Von = -1 OR CASE @IN_VergleichsOP WHEN N'<' THEN CASE WHEN w.Stueck < @IN_LieferMenge_Von THEN 1 END
           WHEN N'<=' THEN CASE WHEN w.Stueck <= @IN_LieferMenge_Von THEN 1 END WHEN N'>' THEN CASE WHEN w.Stueck > @IN_LieferMenge_Von THEN 1 END
           WHEN N'>=' THEN CASE WHEN w.Stueck >= @IN_LieferMenge_Von THEN 1 END WHEN N'<>' THEN CASE WHEN w.Stueck <> @IN_LieferMenge_Von THEN 1 END
           ELSE CASE WHEN w.Stueck = @IN_LieferMenge_Von OR (@IN_LieferMenge_Bis <> -1 AND w.Stueck >= @IN_LieferMenge_Von) THEN 1 END END = 1)
      AND (@IN_LieferMenge_Bis = -1 OR w.Stueck <= @IN_LieferMenge_Bis)
    GROUP BY k.Nummer, w.LieferscheinNummer, k.HKZ, k.Name1, k.BestellInfo
    ORDER BY k.Nummer, w.LieferscheinNummer
END
GO

-- 101 scheduler's car park (ParkplatzTermin, tpParkplatz): appointments waiting for a day and a resource.
IF OBJECT_ID(N'dbo.pm_Parkplatz') IS NULL
CREATE TABLE [dbo].[pm_Parkplatz] ([ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [Anlagedatum] DATETIME NULL DEFAULT (GETDATE()),
    [Beschreibung] NVARCHAR(MAX) NULL, [RessourceID] INT NULL, [ProjektID] INT NULL, [KundenNr] INT NULL, [ProjektNr] NVARCHAR(50) NULL,
    [VorgangNr] NVARCHAR(50) NULL, [Sachbearbeiter] NVARCHAR(50) NULL, [Anfang] DATETIME NULL, [Ende] DATETIME NULL, [Ganztägig] BIT NULL,
    [ZeitraumAktiv] BIT NULL, [Zuständiger] NVARCHAR(50) NULL, [Zeitstempel] ROWVERSION NOT NULL)
GO
-- TP_GetParkplatzView (ParkplatzProvider.GetParkplatzView): the parked appointments (Herkunft 'T') and
-- the order intake's parked orders (KT_AuftragsAnnahme_Park, Herkunft 'A') whose text, customer or
-- resource is like @Filter and whose person in charge is like @FilterZuständiger.
CREATE PROCEDURE [dbo].[TP_GetParkplatzView] @Filter nvarchar(255), @FilterZuständiger nvarchar(50)
AS
BEGIN
    SELECT * FROM (
        SELECT p.ID, N'T' AS Herkunft, CASE WHEN p.ZeitraumAktiv = 1 THEN p.Anfang END AS Beginn, CASE WHEN p.ZeitraumAktiv = 1 THEN p.Ende END AS Ende,
            p.Beschreibung, a.SuchName AS Kunde, p.KundenNr, a.Name1 AS KundenName, a.[Straße] AS [KundenStraße], a.PLZ AS KundenPLZ, a.Ort AS KundenOrt,
            o.Bezeichnung AS PersonalArb, p.RessourceID, p.ProjektID, t.Bezeichnung AS Terminart, p.ProjektNr, p.Sachbearbeiter, p.Zuständiger,
            CAST(NULL AS nvarchar(20)) AS Gewerk, CAST(NULL AS int) AS Status
        FROM pm_Parkplatz p LEFT JOIN Adressen a ON a.Gruppe = 1 AND a.Nummer = p.KundenNr
            LEFT JOIN pm_Objekte o ON o.RessourceID = p.RessourceID LEFT JOIN pm_Projekte t ON t.ProjektID = p.ProjektID
        UNION ALL
        SELECT k.ID, N'A', NULL, NULL, CAST(k.ArbeitsauftragBemerkung AS nvarchar(max)), k.Suchname, k.KundenNummer, k.B_Name1, k.B_Strasse, k.B_PLZ, k.B_Ort,
            NULL, -1, k.TerminArtID, t.Bezeichnung, NULL, k.Sachbearbeiter, k.Zuständiger, k.Gewerk, k.Status
        FROM KT_AuftragsAnnahme_Park k LEFT JOIN pm_Projekte t ON t.ProjektID = k.TerminArtID) v
    WHERE (ISNULL(v.Beschreibung, N'') LIKE @Filter OR ISNULL(v.Kunde, N'') LIKE @Filter OR ISNULL(v.KundenName, N'') LIKE @Filter
            OR ISNULL(v.KundenOrt, N'') LIKE @Filter OR ISNULL(v.PersonalArb, N'') LIKE @Filter)
        AND ISNULL(v.Zuständiger, N'') LIKE @FilterZuständiger
    ORDER BY v.ID
END
GO
-- The accounting's own accounts that the debtors' and creditors' account combos list beside the
-- bank accounts (FiBuConnect.FiBuComboSetzen*UndAllg, FiBuKontenZuordnung).
IF OBJECT_ID(N'dbo.FiBu_Konten') IS NULL
CREATE TABLE [dbo].[FiBu_Konten] ([Konto] NVARCHAR(50) NOT NULL PRIMARY KEY, [Bezeichnung] NVARCHAR(255) NULL)
GO
-- 047 debtors' print lists (DebiVerwDruckAusgangsliste, DebiDruckProvider): the invoices in the
-- filter for one computer, all ticked, one row each or with @Detialbuchungen one per booking
-- (its kind, S/H, remark and cost centre). RechnungsTyp 1 open, 2 paid, 3 overpaid, 5 due, else
-- all; Mahnstufe "%" any; FiBuExportiert 0 not, 1 exported, 2 all; Gutschriften 0 invoices,
-- 1 credit notes, 2 all; Sicherheit 1 any, 2 guarantee, 3 warranty kept back, 0 not looked at;
-- MwStOption 1 with, 2 without VAT. Gruppierung holds the value grouped by (1 RechDatum, 2 RechNr,
-- 3 VorgNr, 4 KdNr, 5 Konto, 6 Gegenkonto, 7 Kostenstelle, 8 Mahnstufe, else KdName).
IF OBJECT_ID(N'dbo.DebiVerw_TempAuswahl') IS NULL
CREATE TABLE [dbo].[DebiVerw_TempAuswahl] (
    [ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [RechnerId] NVARCHAR(100) NOT NULL, [Auswahl] BIT NOT NULL DEFAULT (1),
    [KdNr] INT NULL, [KdName] NVARCHAR(255) NULL, [KdSuchname] NVARCHAR(255) NULL, [RechNr] NVARCHAR(10) NULL, [VorgNr] NVARCHAR(10) NULL,
    [RechDatum] DATETIME NULL, [SH] NVARCHAR(1) NULL, [RechBetrag] DECIMAL(18, 2) NULL, [RechBetragNetto] DECIMAL(18, 2) NULL, [UST] FLOAT NULL,
    [USTBetrag] DECIMAL(18, 2) NULL, [Mahngebühr] DECIMAL(18, 2) NULL, [Mahnstufe] INT NULL, [Mahndatum] DATETIME NULL, [Mahnen] BIT NULL,
    [ZahlungBisher] DECIMAL(18, 2) NULL, [ZahlDatum] DATETIME NULL, [FälligAm] DATETIME NULL, [Gegenkonto] NVARCHAR(50) NULL,
    [Konto] NVARCHAR(50) NULL, [Kostenstelle] NVARCHAR(50) NULL, [KST_Buchung] NVARCHAR(50) NULL, [Skonto] DECIMAL(18, 2) NULL,
    [Minderung] DECIMAL(18, 2) NULL, [Sicherheit/Gew] DECIMAL(18, 2) NULL, [Gutschrift] DECIMAL(18, 2) NULL, [Bürgschaft] DECIMAL(18, 2) NULL,
    [Fremdleistung] DECIMAL(18, 2) NULL, [Lohn] DECIMAL(18, 2) NULL, [Material] DECIMAL(18, 2) NULL, [Sonderwartung] DECIMAL(18, 2) NULL,
    [Wartung] DECIMAL(18, 2) NULL, [OPBetrag] DECIMAL(18, 2) NULL, [KontoEvrovan] NVARCHAR(50) NULL, [Bemerkung] NVARCHAR(MAX) NULL,
    [ExtBemerkung] NVARCHAR(MAX) NULL, [Sachbearbeiter] NVARCHAR(255) NULL, [Zahlungsziel] SMALLINT NULL, [Skontoziel] SMALLINT NULL,
    [Bankeinzug] BIT NULL, [Rechnungen] NVARCHAR(50) NULL, [GruppiertNach] NVARCHAR(50) NULL, [Gruppierung] NVARCHAR(255) NULL,
    [GruppierungBemerkung] NVARCHAR(255) NULL)
GO
CREATE PROCEDURE [dbo].[GetDebitoren_AllRechnungenGefiltert] @RechnungsTyp int, @Mahnstufe nvarchar(10), @VonKdNr int, @BisKdNr int,
    @VonKdName nvarchar(255), @BisKdName nvarchar(255), @VonRechNr nvarchar(255), @BisRechNr nvarchar(255), @VonVorgNr nvarchar(255), @BisVorgNr nvarchar(255),
    @Sachbearbeiter nvarchar(255), @VonRechDatum datetime, @BisRechDatum datetime, @VonZahlDatum datetime, @BisZahlDatum datetime,
    @VonFaelligDatum datetime, @BisFaelligDatum datetime, @FiBuExportiert int, @Gutschriften int, @VonKonto nvarchar(50), @BisKonto nvarchar(50),
    @VonKST nvarchar(50), @BisKST nvarchar(50), @VonGegenkonto nvarchar(50), @BisGegenkonto nvarchar(50), @VonUST float, @BisUST float,
    @Gruppierung int, @Sicherheit int, @Detialbuchungen bit, @MwStOption int, @RechnerId nvarchar(100)
AS
BEGIN
    SET NOCOUNT ON
    DELETE FROM DebiVerw_TempAuswahl WHERE RechnerId = @RechnerId
    SELECT l.*, ROUND(l.RechBetrag * 100 / (100 + l.UST), 2) AS RechBetragNetto INTO #Debi FROM (
        SELECT r.RechNr, r.KdNr, r.VorgNr, r.RechDatum, ISNULL(r.UST, 0) AS UST, r.Konto, r.Kostenstelle, r.Sachbearbeiter, r.Bankeinzug, r.Mahnen,
            r.ExtBemerkung, r.Zahlungsziel, r.Skontoziel, r.FiBuGebucht, DATEADD(day, ISNULL(r.Zahlungsziel, 0), r.RechDatum) AS FälligAm,
            (SELECT MIN(a.Name1) FROM Adressen a WHERE a.Nummer = r.KdNr AND a.Gruppe = 1) AS KdName,
            (SELECT MIN(a.SuchName) FROM Adressen a WHERE a.Nummer = r.KdNr AND a.Gruppe = 1) AS KdSuchname,
            (SELECT MIN(b.KontoFiBu) FROM DebiVerw_Buchungen b WHERE b.RechNr = r.RechNr AND b.KontoEvrovan IN ('Schlussrechnung', 'Abschlagrechnung', 'Gutschrift')) AS Gegenkonto,
            -(SELECT ISNULL(SUM(b.Betrag), 0) FROM DebiVerw_Buchungen b WHERE b.RechNr = r.RechNr AND b.KontoEvrovan IN ('Schlussrechnung', 'Abschlagrechnung', 'Gutschrift')) AS RechBetrag,
            -(SELECT ISNULL(SUM(b.Betrag), 0) FROM DebiVerw_Buchungen b WHERE b.RechNr = r.RechNr AND b.KontoEvrovan = 'Mahngebühr') AS Mahngebühr,
            (SELECT COUNT(*) FROM DebiVerw_Buchungen b WHERE b.RechNr = r.RechNr AND b.KontoEvrovan = 'Mahngebühr' AND b.Betrag <= 0) AS Mahnstufe,
            (SELECT MAX(b.Datum) FROM DebiVerw_Buchungen b WHERE b.RechNr = r.RechNr AND b.KontoEvrovan = 'Mahngebühr') AS Mahndatum,
            (SELECT ISNULL(SUM(b.Betrag), 0) FROM DebiVerw_Buchungen b WHERE b.RechNr = r.RechNr AND b.KontoEvrovan = 'Zahlungseingang') AS ZahlungBisher,
            (SELECT MAX(b.Datum) FROM DebiVerw_Buchungen b WHERE b.RechNr = r.RechNr AND b.KontoEvrovan = 'Zahlungseingang') AS ZahlDatum,
            (SELECT ISNULL(SUM(b.Betrag), 0) FROM DebiVerw_Buchungen b WHERE b.RechNr = r.RechNr AND b.KontoEvrovan = 'Skonto') AS Skonto,
            (SELECT ISNULL(SUM(b.Betrag), 0) FROM DebiVerw_Buchungen b WHERE b.RechNr = r.RechNr AND b.KontoEvrovan = 'Minderung') AS Minderung,
            (SELECT ISNULL(SUM(b.Betrag), 0) FROM DebiVerw_Buchungen b WHERE b.RechNr = r.RechNr AND b.KontoEvrovan IN ('Sicherheit', 'Gewährleistung')) AS SicherheitGew,
            (SELECT ISNULL(SUM(b.Betrag), 0) FROM DebiVerw_Buchungen b WHERE b.RechNr = r.RechNr AND b.KontoEvrovan = 'Gewährleistung') AS Gewährleistung,
            (SELECT ISNULL(SUM(b.Betrag), 0) FROM DebiVerw_Buchungen b WHERE b.RechNr = r.RechNr AND b.KontoEvrovan = 'VerbuchteGutschrift') AS Gutschrift,
            (SELECT ISNULL(SUM(b.Betrag), 0) FROM DebiVerw_Buchungen b WHERE b.RechNr = r.RechNr AND b.KontoEvrovan = 'Bürgschaft') AS Bürgschaft,
            (SELECT ISNULL(SUM(b.Betrag), 0) FROM DebiVerw_Buchungen b WHERE b.RechNr = r.RechNr AND b.KontoEvrovan = 'Fremdleistung') AS Fremdleistung,
            (SELECT ISNULL(SUM(b.Betrag), 0) FROM DebiVerw_Buchungen b WHERE b.RechNr = r.RechNr AND b.KontoEvrovan = 'Lohn') AS Lohn,
            (SELECT ISNULL(SUM(b.Betrag), 0) FROM DebiVerw_Buchungen b WHERE b.RechNr = r.RechNr AND b.KontoEvrovan = 'Material') AS Material,
            (SELECT ISNULL(SUM(b.Betrag), 0) FROM DebiVerw_Buchungen b WHERE b.RechNr = r.RechNr AND b.KontoEvrovan = 'Sonderwartung') AS Sonderwartung,
            (SELECT ISNULL(SUM(b.Betrag), 0) FROM DebiVerw_Buchungen b WHERE b.RechNr = r.RechNr AND b.KontoEvrovan = 'Wartung') AS Wartung,
            -(SELECT ISNULL(SUM(b.Betrag), 0) FROM DebiVerw_Buchungen b WHERE b.RechNr = r.RechNr AND b.OPBerechnung = 1) AS OPBetrag
        FROM DebiVerw_Rechnungen r) l
    WHERE l.KdNr BETWEEN @VonKdNr AND @BisKdNr
      AND (@VonKdName = '%' OR l.KdName >= @VonKdName) AND (@BisKdName = '%' OR l.KdName <= @BisKdName)
      AND (@VonRechNr = '%' OR l.RechNr >= @VonRechNr) AND (@BisRechNr = '%' OR l.RechNr <= @BisRechNr)
      AND (@VonVorgNr = '%' OR l.VorgNr >= @VonVorgNr) AND (@BisVorgNr = '%' OR l.VorgNr <= @BisVorgNr)
      AND (ISNULL(@Sachbearbeiter, '%') = '%' OR l.Sachbearbeiter = @Sachbearbeiter)
      AND (@VonKonto = '%' OR l.Konto >= @VonKonto) AND (@BisKonto = '%' OR l.Konto <= @BisKonto)
      AND (@VonKST = '%' OR l.Kostenstelle >= @VonKST) AND (@BisKST = '%' OR l.Kostenstelle <= @BisKST)
      AND (@VonGegenkonto = '%' OR l.Gegenkonto >= @VonGegenkonto) AND (@BisGegenkonto = '%' OR l.Gegenkonto <= @BisGegenkonto)
      AND l.RechDatum BETWEEN @VonRechDatum AND @BisRechDatum AND l.FälligAm BETWEEN @VonFaelligDatum AND @BisFaelligDatum
      AND ISNULL(l.ZahlDatum, @VonZahlDatum) BETWEEN @VonZahlDatum AND @BisZahlDatum
      AND l.UST BETWEEN @VonUST AND @BisUST
      AND (ISNULL(@Mahnstufe, '%') = '%' OR CAST(l.Mahnstufe AS nvarchar(10)) = @Mahnstufe)
      AND (@FiBuExportiert NOT IN (0, 1) OR ISNULL(l.FiBuGebucht, 0) = @FiBuExportiert)
      AND (@Gutschriften NOT IN (0, 1) OR (@Gutschriften = 0 AND l.RechBetrag >= 0) OR (@Gutschriften = 1 AND l.RechBetrag < 0))
      AND (@Sicherheit NOT IN (1, 2, 3) OR (@Sicherheit = 1 AND (l.SicherheitGew <> 0 OR l.Bürgschaft <> 0)) OR (@Sicherheit = 2 AND l.Bürgschaft <> 0)
           OR (@Sicherheit = 3 AND l.Gewährleistung <> 0))
      AND (@MwStOption NOT IN (1, 2) OR (@MwStOption = 1 AND l.UST <> 0) OR (@MwStOption = 2 AND l.UST = 0))
      AND (@RechnungsTyp NOT IN (1, 2, 3, 5) OR (@RechnungsTyp = 1 AND l.OPBetrag > 0) OR (@RechnungsTyp = 2 AND l.OPBetrag = 0)
           OR (@RechnungsTyp = 3 AND l.OPBetrag < 0) OR (@RechnungsTyp = 5 AND l.OPBetrag > 0 AND l.FälligAm <= GETDATE()))
    INSERT INTO DebiVerw_TempAuswahl (RechnerId, Auswahl, KdNr, KdName, KdSuchname, RechNr, VorgNr, RechDatum, SH, RechBetrag, RechBetragNetto, UST, USTBetrag,
        Mahngebühr, Mahnstufe, Mahndatum, Mahnen, ZahlungBisher, ZahlDatum, FälligAm, Gegenkonto, Konto, Kostenstelle, KST_Buchung, Skonto, Minderung,
        [Sicherheit/Gew], Gutschrift, Bürgschaft, Fremdleistung, Lohn, Material, Sonderwartung, Wartung, OPBetrag, KontoEvrovan, Bemerkung, ExtBemerkung,
        Sachbearbeiter, Zahlungsziel, Skontoziel, Bankeinzug, Rechnungen, GruppiertNach, Gruppierung, GruppierungBemerkung)
    SELECT @RechnerId, 1, d.KdNr, d.KdName, d.KdSuchname, d.RechNr, d.VorgNr, d.RechDatum, CASE WHEN b.Betrag < 0 THEN 'S' WHEN b.Betrag >= 0 THEN 'H' END,
        d.RechBetrag, d.RechBetragNetto, d.UST, d.RechBetrag - d.RechBetragNetto, d.Mahngebühr, d.Mahnstufe, d.Mahndatum, d.Mahnen, d.ZahlungBisher,
        CASE WHEN @Detialbuchungen = 1 THEN b.Datum ELSE d.ZahlDatum END, d.FälligAm, d.Gegenkonto, d.Konto, d.Kostenstelle, b.KST, d.Skonto, d.Minderung,
        d.SicherheitGew, d.Gutschrift, d.Bürgschaft, d.Fremdleistung, d.Lohn, d.Material, d.Sonderwartung, d.Wartung, d.OPBetrag, b.KontoEvrovan, b.Bemerkung,
        d.ExtBemerkung, d.Sachbearbeiter, d.Zahlungsziel, d.Skontoziel, d.Bankeinzug,
        CASE @RechnungsTyp WHEN 1 THEN 'offene Rechnungen' WHEN 2 THEN 'bezahlte Rechnungen' WHEN 3 THEN 'überzahlte Rechnungen' WHEN 5 THEN 'fällige Rechnungen' ELSE 'alle Rechnungen' END,
        CASE @Gruppierung WHEN 1 THEN 'Rechnungsdatum' WHEN 2 THEN 'Rechnungsnummer' WHEN 3 THEN 'Vorgangsnummer' WHEN 4 THEN 'Kundennummer' WHEN 5 THEN 'Konto'
            WHEN 6 THEN 'Gegenkonto' WHEN 7 THEN 'Kostenstelle' WHEN 8 THEN 'Mahnstufe' ELSE 'Kundenname' END,
        CASE @Gruppierung WHEN 1 THEN CAST(d.RechDatum AS nvarchar(30)) WHEN 2 THEN d.RechNr WHEN 3 THEN d.VorgNr WHEN 4 THEN CAST(d.KdNr AS nvarchar(20))
            WHEN 5 THEN d.Konto WHEN 6 THEN d.Gegenkonto WHEN 7 THEN d.Kostenstelle WHEN 8 THEN CAST(d.Mahnstufe AS nvarchar(10)) ELSE d.KdName END,
        CASE @Gruppierung WHEN 4 THEN d.KdName ELSE '' END
    FROM #Debi d LEFT JOIN DebiVerw_Buchungen b ON @Detialbuchungen = 1 AND b.RechNr = d.RechNr
    ORDER BY d.KdNr, d.RechNr
    DROP TABLE #Debi
END
GO

-- pm_TerminKommentar (101 tpTermin.TerminBearbeiten): the comments of an appointment, keyed by its
-- type (ProjektID) and LfdNr; moved to the new type when an edit changes it.
IF OBJECT_ID(N'dbo.pm_TerminKommentar') IS NULL CREATE TABLE [dbo].[pm_TerminKommentar] (
    [ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ProjektID] INT NULL,
    [LfdNr] INT NULL
);
GO

-- Adressen.Zeitmarke (022 tblAdressen, 056 Adressen): the address row's version stamp.
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'Adressen' AND COLUMN_NAME = 'Zeitmarke')
ALTER TABLE Adressen ADD [Zeitmarke] ROWVERSION NULL
GO

-- KD_Vertraege (014 KDVertrag, 006 KDDetailVertrag/KDDruckProvider): the service contracts that hang
-- in the tree KD_Baum (Typ 5, ObjektID = VertragsID) below a plant.
IF OBJECT_ID(N'dbo.KD_Vertraege') IS NULL CREATE TABLE [dbo].[KD_Vertraege] (
    [VertragsID] INT NOT NULL PRIMARY KEY,
    [Bezeichnung] NVARCHAR(50) NULL,
    [Abschlußdatum] DATETIME NULL,
    [Enddatum] DATETIME NULL,
    [Vorher_anrufen] BIT NULL,
    [Bemerkung] NVARCHAR(MAX) NULL,
    [WordDokument] NVARCHAR(80) NULL
);
GO
-- KD_Positionen_Kopf (014 KDPositionsKopf, 071 Adresse): the header of a plant's positions in the
-- tree KD_Baum (Typ 6, ObjektID = PositionsKopfID), with its billing and postal address.
IF OBJECT_ID(N'dbo.KD_Positionen_Kopf') IS NULL CREATE TABLE [dbo].[KD_Positionen_Kopf] (
    [PositionsKopfID] INT NOT NULL PRIMARY KEY,
    [Bezeichnung] NVARCHAR(50) NULL,
    [Abschlußdatum] DATETIME NULL,
    [Enddatum] DATETIME NULL,
    [Vorher_anrufen] BIT NULL,
    [Bemerkung] NVARCHAR(MAX) NULL,
    [BemerkungEinmalig] NVARCHAR(MAX) NULL,
    [VorNummer] NVARCHAR(5) NULL,
    [SchlussNummer] NVARCHAR(5) NULL,
    [ZahlNummer] NVARCHAR(5) NULL,
    [Rech_AdrArt] TINYINT NULL,
    [Rech_AdrGrp] TINYINT NULL,
    [Rech_AdrNummer] INT NULL,
    [Post_AdrArt] TINYINT NULL,
    [Post_AdrGrp] TINYINT NULL,
    [Post_AdrNummer] INT NULL,
    [VertretenDurch] NVARCHAR(250) NULL,
    [MonteurNummer] INT NULL
);
GO

-- pm_GKalenderTermineGelöscht (101 GKalenderLöschTermin/-Provider, tpTermin.TerminBearbeiten): the online
-- calendar events of deleted or rewritten bookings, queued until the calendar sync removes them.
IF OBJECT_ID(N'dbo.pm_GKalenderTermineGelöscht') IS NULL CREATE TABLE [dbo].[pm_GKalenderTermineGelöscht] (
    [ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [EventID] NVARCHAR(255) NULL,
    [KalenderID] NVARCHAR(255) NULL,
    [LfdNr] INT NULL,
    [ProjektID] INT NULL,
    [RessourceID] INT NULL,
    [Personal_Arbeitsmittel] NVARCHAR(255) NULL,
    [Beschreibung] NVARCHAR(MAX) NULL,
    [Anfang] DATETIME NULL,
    [Ende] DATETIME NULL,
    [Geändert] DATETIME NULL,
    [GeändertGoogle] DATETIME NULL,
    [Gelöscht] DATETIME NULL DEFAULT GETDATE()
);
GO
-- TpTerminView (101 scheduler: calendar sync, tooltip and SMS placeholders, tpTermin's billing address):
-- one row per booked resource of an appointment; the billing address is the appointment's customer.
CREATE VIEW TpTerminView AS
    SELECT b.ProjektID AS Termin_ProjektId, b.TeilaufgabeNr AS Termin_LfdNr, b.RessourceID AS Termin_RessourceID,
        o.Bezeichnung AS Termin_PersonalArbeitsmittel, t.Beschreibung AS Termin_Beschreibung, t.Anfang AS Termin_Anfang, t.Ende AS Termin_Ende,
        a.Nummer AS Rech_KdNr, a.SuchName AS Rech_KdSuchname, a.Name1 AS Rech_KdName1, a.Name2 AS Rech_KdName2, a.Name3 AS Rech_KdName3,
        a.Straße AS Rech_KdStrasse, a.PLZ AS Rech_KdPLZ, a.Ort AS Rech_KdOrt, a.Telefon AS Rech_KdTelefon, a.Handy AS Rech_KdMobil
    FROM pm_RessourcenBelegung b INNER JOIN pm_ProjektTeilaufgaben t ON t.ProjektID = b.ProjektID AND t.LfdNr = b.TeilaufgabeNr
        LEFT JOIN pm_Objekte o ON o.RessourceID = b.RessourceID
        LEFT JOIN pm_TeilaufgabenKundenVerknüpfung k ON k.VorgangNr = b.ProjektID AND k.ProjektLfdNr = b.TeilaufgabeNr
        LEFT JOIN Adressen a ON a.Nummer = k.KundenNr AND a.Gruppe = 1
GO
-- KD_Positionen (014 KDPosition/KDPositionProvider, 006 KDDetailPositionen and prints): the article
-- lines below a positions header (KopfID = KD_Positionen_Kopf.PositionsKopfID).
IF OBJECT_ID(N'dbo.KD_Positionen') IS NULL CREATE TABLE [dbo].[KD_Positionen] (
    [KopfID] INT NOT NULL,
    [ZeilenNr] INT NOT NULL,
    [ArtikelIdent] INT NULL,
    [HKZ] NVARCHAR(4) NULL,
    [BestellNummer] NVARCHAR(15) NULL,
    [VK] FLOAT NULL,
    [Menge] FLOAT NULL,
    [Kennziffer] NVARCHAR(2) NULL,
    [Paket] NVARCHAR(1) NULL,
    [Löschkennzeichen] BIT NULL,
    [Gedruckt] BIT NULL,
    [Verarbeitet] BIT NULL,
    [MWST] FLOAT NULL,
    [DBKalk] BIT NULL,
    [Kurztext] NVARCHAR(40) NULL,
    [Wartung] BIT NULL,
    [Rechnung] BIT NULL,
    PRIMARY KEY ([KopfID], [ZeilenNr])
);
GO
-- AB_GetStringFromStatus (014, 054, 071, 101): the name of an order status, as evrovanProjektauftrag.AB_GetStringFromStatus (049) gives it.
CREATE FUNCTION dbo.AB_GetStringFromStatus (@Konst int) RETURNS nvarchar(50) AS
BEGIN
    RETURN CASE @Konst WHEN 10 THEN N'Blankett' WHEN 20 THEN N'Angebot' WHEN 30 THEN N'Materialbedarf' WHEN 40 THEN N'Auftrag'
        WHEN 50 THEN N'Lieferschein' WHEN 60 THEN N'Abschlagrechnung' WHEN 70 THEN N'Schlussrechnung' WHEN 80 THEN N'Gutschrift'
        WHEN 90 THEN N'Bestellung' WHEN 100 THEN N'Regierechnung' WHEN 110 THEN N'Sammelrechnung' WHEN 120 THEN N'Wartungsrechnung'
        WHEN 0 THEN N'Angebot' WHEN 1 THEN N'Regierechnung' WHEN 2 THEN N'Lieferschein' WHEN 3 THEN N'Sammelrechnung'
        WHEN 4 THEN N'Gutschrift' WHEN 5 THEN N'Arbeitsauftrag' WHEN 6 THEN N'Wartungsauftrag' WHEN 7 THEN N'Wartungsrechnung'
        WHEN 8 THEN N'Auftrag' WHEN 9 THEN N'Kulanz' WHEN 11 THEN N'Storno' ELSE N'Ausserhalb des Bereichs' END
END
GO

-- 102 BestellungAnlegen.LagerBestellung (Storeds.doZuBestellendeLagerMengenErmitteln): the stock
-- heads (LagerKopf with their article, filtered by the caller's @IN_Wherestr) whose disposable
-- stock has fallen below the minimum, with the quantity (Menge) that fills them up to the optimum
-- (@AuffuellArt 1) or the maximum (2). Disposable (Lagerbestand): the stock plus what open order
-- lines (goods not arrived, head not closed) bring, less, with @IN_Lager_VerplantVonBestandAbziehen,
-- what order lines plan to take from stock and have not booked yet (LagerMenge, LagerGebucht 0);
-- with @IN_Lager_VerplantMitReferenzArtikel also that of the articles sharing the reference number.
-- AuffuellArt 3 reads Artikel_UGS_Details, whose columns no file names: it gives no rows here.
CREATE PROCEDURE [dbo].[Bestellung_NachLagerMengen] @AuffuellArt int, @IN_Lager_VerplantVonBestandAbziehen bit,
    @IN_Lager_VerplantMitReferenzArtikel bit, @IN_Wherestr nvarchar(max)
AS
BEGIN
    SET NOCOUNT ON
    IF @AuffuellArt NOT IN (1, 2) RETURN
    DECLARE @sql nvarchar(max) = N'SELECT v.*, CASE WHEN @Art = 2 THEN v.[Max Bestand] ELSE v.[Opt Bestand] END - v.Lagerbestand AS Menge FROM ('
        + N'SELECT LagerKopf.Lagernummer, LagerKopf.ArtikelIdent, LagerKopf.HKZ, LagerKopf.BestellNr, LagerKopf.Mwst, ISNULL(LagerKopf.[Min Bestand], 0) AS [Min Bestand],'
        + N' ISNULL(LagerKopf.[Max Bestand], 0) AS [Max Bestand], ISNULL(LagerKopf.[Opt Bestand], 0) AS [Opt Bestand], ISNULL(LagerKopf.Lagerbestand, 0) AS KopfBestand,'
        + N' ISNULL(LagerKopf.Lagerbestand, 0)'
        + N' + (SELECT ISNULL(SUM(e.Stueck), 0) FROM BestellElemente e INNER JOIN BestellKopf k ON k.Nummer = e.KopfNummer'
        + N'     WHERE e.HKZ = LagerKopf.HKZ AND e.BestellNummer = LagerKopf.BestellNr AND e.Ware_Gekommen = 0 AND k.Abgeschlossen = 0)'
        + N' - CASE WHEN @Abziehen = 1 THEN (SELECT ISNULL(SUM(e.LagerMenge), 0) FROM BestellElemente e WHERE e.LagerGebucht = 0'
        + N'     AND ((e.HKZ = LagerKopf.HKZ AND e.BestellNummer = LagerKopf.BestellNr) OR (@Referenz = 1 AND ISNULL(Artikel.RevNummer, N'''') <> N'''''
        + N'     AND EXISTS (SELECT 1 FROM Artikel r WHERE r.HKZ = e.HKZ AND r.BestellNr = e.BestellNummer AND r.RevNummer = Artikel.RevNummer)))) ELSE 0 END AS Lagerbestand,'
        + N' Artikel.ArtikelNummer, Artikel.Text1, Artikel.Text2, Artikel.Text3, Artikel.MatchCode, Artikel.AlternativeArtikelNr, Artikel.RevNummer AS A_RevNummer,'
        + N' Artikel.PreisPer AS A_PreisPer, Artikel.Nummer AS A_Nummer, Artikel.MengenEinheit AS A_MengenEInheit, Artikel.Bestellen_BeiHkz AS A_Bestellen_BeiHkz,'
        + N' Artikel.HauptWarenGruppe, Artikel.HauptWarenGruppe AS A_HauptWarenGruppe'
        + N' FROM LagerKopf LEFT JOIN Artikel ON Artikel.HKZ = LagerKopf.HKZ AND Artikel.BestellNr = LagerKopf.BestellNr'
        + N' WHERE ISNULL(LagerKopf.[Gelöscht], 0) = 0 AND (' + ISNULL(NULLIF(@IN_Wherestr, N''), N'1=1') + N')) v'
        + N' WHERE v.Lagerbestand < v.[Min Bestand] AND CASE WHEN @Art = 2 THEN v.[Max Bestand] ELSE v.[Opt Bestand] END - v.Lagerbestand > 0'
        + N' ORDER BY v.HKZ, v.BestellNr, v.Lagernummer'
    EXEC sp_executesql @sql, N'@Art int, @Abziehen bit, @Referenz bit', @Art = @AuffuellArt,
        @Abziehen = @IN_Lager_VerplantVonBestandAbziehen, @Referenz = @IN_Lager_VerplantMitReferenzArtikel
END
GO
-- Debitoren_GetFehlendeRechnungsnummern (DebiVerwCheckRechnummern): of the invoice numbers like
-- @RechNrFormat (a prefix and '%') with @RechNrAnzahlZeichen characters (-1: any), invoices
-- (@Gutschriften 0) or credit notes (1) or both (@GutschriftenEgal 1), the numbers missing between
-- two that exist: up to @MaxAnzahlAuffüllen after each one, counting on the digits after the prefix
-- with their width. With @NurFehlende 0 the existing numbers are listed too (Fehlt 0).
CREATE PROCEDURE [dbo].[Debitoren_GetFehlendeRechnungsnummern] @Gutschriften int, @GutschriftenEgal int, @RechNrFormat nvarchar(50),
    @RechNrAnzahlZeichen int, @MaxAnzahlAuffüllen int, @NurFehlende bit
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @Praefix nvarchar(50) = REPLACE(@RechNrFormat, N'%', N'')
    DECLARE @P int = LEN(@Praefix)
    CREATE TABLE #RechNr (RechNr nvarchar(50), Zahl bigint, Stellen int)
    INSERT INTO #RechNr (RechNr, Zahl, Stellen)
    SELECT RechNr, CAST(SUBSTRING(RechNr, @P + 1, 50) AS bigint), LEN(RechNr) - @P FROM DebiVerwView
    WHERE (@GutschriftenEgal = 1 OR IstGutschrift = @Gutschriften) AND RechNr LIKE @RechNrFormat
        AND (LEN(RechNr) = @RechNrAnzahlZeichen OR @RechNrAnzahlZeichen = -1)
        AND LEN(RechNr) > @P AND ISNUMERIC(SUBSTRING(RechNr, @P + 1, 50)) = 1
    CREATE TABLE #Schritt (N int)
    DECLARE @i int = 1
    WHILE @i <= @MaxAnzahlAuffüllen
    BEGIN
        INSERT INTO #Schritt (N) VALUES (@i)
        SET @i = @i + 1
    END
    SELECT l.RechNr, l.Fehlt FROM (
        SELECT @Praefix + RIGHT(REPLICATE(N'0', n.Stellen) + CAST(n.Zahl + s.N AS nvarchar(20)), n.Stellen) AS RechNr, n.Zahl + s.N AS Zahl, CAST(1 AS bit) AS Fehlt
        FROM #RechNr n INNER JOIN #Schritt s ON 1 = 1
        WHERE n.Zahl + s.N < (SELECT MIN(x.Zahl) FROM #RechNr x WHERE x.Zahl > n.Zahl)
        UNION ALL
        SELECT RechNr, Zahl, CAST(0 AS bit) FROM #RechNr WHERE @NurFehlende = 0) l
    ORDER BY l.Zahl, l.RechNr
    DROP TABLE #RechNr
    DROP TABLE #Schritt
END
GO

-- 101 tpDruckenBestaetigung: the appointments whose confirmation is printed, one list per computer
-- with Auswahl ticked (the window saves the ticks; tpDruckenProvider.Drucken_Terminbestätigung prints
-- the ticked ones with their customer and Regie order).
IF OBJECT_ID(N'dbo.pm_BestaetigungDrucken') IS NULL
CREATE TABLE [dbo].[pm_BestaetigungDrucken] ([ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [RechnerId] NVARCHAR(100) NOT NULL,
    [Auswahl] BIT NOT NULL DEFAULT 1, [ProjektId] INT NOT NULL, [LfdNr] INT NOT NULL, [Anfang] DATETIME NULL, [Ende] DATETIME NULL,
    [Monteur] NVARCHAR(255) NULL, [Beschreibung] NVARCHAR(MAX) NULL, [ProjektNr] NVARCHAR(50) NULL, [RegieVorgNr] NVARCHAR(50) NULL,
    [KdNr] INT NULL, [KdAnrede] NVARCHAR(255) NULL, [KdSuchName] NVARCHAR(255) NULL, [KdName1] NVARCHAR(255) NULL, [KdName2] NVARCHAR(255) NULL,
    [KdStraße] NVARCHAR(255) NULL, [KdPLZ] NVARCHAR(20) NULL, [KdOrt] NVARCHAR(255) NULL, [KdTel] NVARCHAR(80) NULL, [KdFax] NVARCHAR(80) NULL,
    [KdHandy] NVARCHAR(80) NULL, [KdBriefanrede] NVARCHAR(255) NULL, [KdZuHänden] NVARCHAR(255) NULL, [KdeMail] NVARCHAR(255) NULL,
    [Sachbearbeiter] NVARCHAR(255) NULL, [RegieAbANummer] NVARCHAR(20) NULL, [RegieWatNummer] NVARCHAR(20) NULL)
GO
-- TP_GetBestaetigungDruckDaten: the appointment @LfdNr of type @ProjektId, or (@LfdNr -1) those of
-- type @ProjektId (-1: all) from @Von to @Bis; only those with a customer unless @Alle; the first
-- resource booked is the mechanic.
CREATE PROCEDURE [dbo].[TP_GetBestaetigungDruckDaten] @Von datetime, @Bis datetime, @ProjektId int, @LfdNr int, @Alle bit, @RechnerId nvarchar(100)
AS
BEGIN
    SET NOCOUNT ON
    DELETE FROM pm_BestaetigungDrucken WHERE RechnerId = @RechnerId
    INSERT INTO pm_BestaetigungDrucken (RechnerId, Auswahl, ProjektId, LfdNr, Anfang, Ende, Monteur, Beschreibung, ProjektNr, RegieVorgNr, KdNr, KdAnrede,
        KdSuchName, KdName1, KdName2, KdStraße, KdPLZ, KdOrt, KdTel, KdFax, KdHandy, KdBriefanrede, KdZuHänden, KdeMail, Sachbearbeiter)
    SELECT @RechnerId, 1, t.ProjektID, t.LfdNr, t.Anfang, t.Ende,
        (SELECT MIN(o.Bezeichnung) FROM pm_RessourcenBelegung b INNER JOIN pm_Objekte o ON o.RessourceID = b.RessourceID
            WHERE b.ProjektID = t.ProjektID AND b.TeilaufgabeNr = t.LfdNr),
        CAST(t.Beschreibung AS nvarchar(max)), t.ProjektNr,
        (SELECT MIN(CAST(r.VorgangNr_Regie AS nvarchar(50))) FROM pm_Termin_Regie_Verknüpfung r WHERE r.ProjektID = t.ProjektID AND r.LfdNr = t.LfdNr),
        a.Nummer, a.Anrede, a.SuchName, a.Name1, a.Name2, a.[Straße], a.PLZ, a.Ort, a.Telefon, a.Fax, a.Handy, a.Briefanrede, a.[zuHänden], a.eMail, t.Sachbearbeiter
    FROM pm_ProjektTeilaufgaben t
        LEFT JOIN pm_TeilaufgabenKundenVerknüpfung k ON k.VorgangNr = t.ProjektID AND k.ProjektLfdNr = t.LfdNr
        LEFT JOIN Adressen a ON a.Gruppe = 1 AND a.Nummer = k.KundenNr
    WHERE (@ProjektId = -1 OR t.ProjektID = @ProjektId) AND ((@LfdNr = -1 AND t.Anfang <= @Bis AND t.Ende >= @Von) OR t.LfdNr = @LfdNr)
        AND (@Alle = 1 OR a.Nummer IS NOT NULL)
    SELECT ID, Auswahl, Anfang AS Beginn, Ende, Monteur, KdName1, KdOrt, Beschreibung, ProjektNr, ProjektId, LfdNr, RechnerId
    FROM pm_BestaetigungDrucken WHERE RechnerId = @RechnerId ORDER BY KdName1, Anfang
END
GO

-- 071 AdrStapelDSGVOPruefenDetail: per customer from @KdNrVon to @KdNrBis, the records inside (In)
-- and outside (Out: older or undated) the ten-year period: small orders (Regie), orders of goods,
-- projects (customer role 21), invoices (Deb), incoming invoices (Kred), parked orders (Aa) and
-- appointments; whether an installation hangs below it (vorhKd). Löschen and Bereinigen are the
-- window's ticks. The till's receipts count (KassenBelege); cost control and price comparisons have no tables in this schema: 0.
CREATE PROCEDURE [dbo].[DSGVO_Adressen_Uebersicht] @KdNrVon int, @KdNrBis int
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @Frist datetime = DATEADD(year, -10, GETDATE())
    CREATE TABLE #DSGVO (Löschen bit NOT NULL, Bereinigen bit NOT NULL, Nummer int, Gruppe int, Name1 nvarchar(255), Name2 nvarchar(255),
        Strasse nvarchar(255), Ort nvarchar(255), vorhKd bit NOT NULL)
    INSERT INTO #DSGVO (Löschen, Bereinigen, Nummer, Gruppe, Name1, Name2, Strasse, Ort, vorhKd)
    SELECT 0, 0, a.Nummer, a.Gruppe, a.Name1, a.Name2, a.[Straße], a.Ort,
        CASE WHEN EXISTS (SELECT 1 FROM KD_Baum ab INNER JOIN KD_Baum an ON an.ParentID = ab.BaumID AND an.Typ = 2 WHERE ab.Typ = 1 AND ab.ObjektID = a.Nummer) THEN 1 ELSE 0 END
    FROM Adressen a WHERE a.Gruppe = 1 AND a.Nummer BETWEEN @KdNrVon AND @KdNrBis
    SELECT d.Löschen, d.Bereinigen, d.Nummer, d.Gruppe, d.Name1, d.Name2, d.Strasse, d.Ort,
        (SELECT COUNT(*) FROM KleinteilKopf k WHERE k.KundenNummer = d.Nummer AND k.ErfassungsDatum >= @Frist) AS anzRegieIn,
        (SELECT COUNT(*) FROM KleinteilKopf k WHERE k.KundenNummer = d.Nummer AND ISNULL(k.ErfassungsDatum, '19000101') < @Frist) AS anzRegieOut,
        (SELECT COUNT(*) FROM KassenBelege k WHERE k.AdrGruppe = d.Gruppe AND k.AdrNummer = d.Nummer AND k.Datum >= @Frist) AS anzKasseIn,
        (SELECT COUNT(*) FROM KassenBelege k WHERE k.AdrGruppe = d.Gruppe AND k.AdrNummer = d.Nummer AND ISNULL(k.Datum, '19000101') < @Frist) AS anzKasseOut,
        (SELECT COUNT(*) FROM BestellKopf b WHERE b.KundenNummer = d.Nummer AND b.ErfassungsDatum >= @Frist) AS anzBestellungenIn,
        (SELECT COUNT(*) FROM BestellKopf b WHERE b.KundenNummer = d.Nummer AND ISNULL(b.ErfassungsDatum, '19000101') < @Frist) AS anzBestellungenOut,
        (SELECT COUNT(*) FROM Auftrag p INNER JOIN Auftrag_Adr pa ON pa.AuftragNr = p.AuftragNr AND pa.Gruppe = 21 WHERE pa.AdrNummer = d.Nummer AND p.Datum >= @Frist) AS anzProjektIn,
        (SELECT COUNT(*) FROM Auftrag p INNER JOIN Auftrag_Adr pa ON pa.AuftragNr = p.AuftragNr AND pa.Gruppe = 21 WHERE pa.AdrNummer = d.Nummer AND ISNULL(p.Datum, '19000101') < @Frist) AS anzProjektOut,
        (SELECT COUNT(*) FROM DebiVerw_Rechnungen r WHERE r.KdNr = d.Nummer AND r.RechDatum >= @Frist) AS anzDebIn,
        (SELECT COUNT(*) FROM DebiVerw_Rechnungen r WHERE r.KdNr = d.Nummer AND ISNULL(r.RechDatum, '19000101') < @Frist) AS anzDebOut,
        (SELECT COUNT(*) FROM KrediVerw_Rechnungen r WHERE r.LiefNr = d.Nummer AND r.RechDatum >= @Frist) AS anzKredIn,
        (SELECT COUNT(*) FROM KrediVerw_Rechnungen r WHERE r.LiefNr = d.Nummer AND r.RechDatum < @Frist) AS anzKredOut,
        0 AS anzKost,
        (SELECT COUNT(*) FROM KT_AuftragsAnnahme_Park p WHERE p.KundenNummer = d.Nummer AND p.Anlage >= @Frist) AS anzAaIn,
        (SELECT COUNT(*) FROM KT_AuftragsAnnahme_Park p WHERE p.KundenNummer = d.Nummer AND ISNULL(p.Anlage, '19000101') < @Frist) AS anzAaOut,
        (SELECT COUNT(*) FROM pm_TeilaufgabenKundenVerknüpfung v INNER JOIN pm_ProjektTeilaufgaben t ON t.ProjektID = v.VorgangNr AND t.LfdNr = v.ProjektLfdNr
            WHERE v.KundenNr = d.Nummer AND t.Anfang >= @Frist) AS anzTermIn,
        (SELECT COUNT(*) FROM pm_TeilaufgabenKundenVerknüpfung v INNER JOIN pm_ProjektTeilaufgaben t ON t.ProjektID = v.VorgangNr AND t.LfdNr = v.ProjektLfdNr
            WHERE v.KundenNr = d.Nummer AND ISNULL(t.Anfang, '19000101') < @Frist) AS anzTermOut,
        0 AS anzPreis, d.vorhKd
    FROM #DSGVO d ORDER BY d.Nummer
    DROP TABLE #DSGVO
END
GO

-- 103 AdrDSGVO: the addresses a data-protection run concerns: the address @Nummer of @Gruppe, or
-- (@Nummer 0, batch) every customer without business since @VonDatum. Business (Umsatz): a sales
-- statistic, small order, invoice or project (customer role 21) dated since then.
-- DSGVO_DatenInfo_Kumuliert: their records, before and since @VonDatum, as text in @Result.
CREATE PROCEDURE [dbo].[DSGVO_DatenInfo_Kumuliert] @Nummer int, @Gruppe int, @VonDatum datetime, @Result varchar(5000) OUTPUT
AS
BEGIN
    SET NOCOUNT ON
    CREATE TABLE #DSGVOAdr (Nummer int, Gruppe int, Umsatz bit)
    INSERT INTO #DSGVOAdr (Nummer, Gruppe, Umsatz)
    SELECT a.Nummer, a.Gruppe, CASE WHEN EXISTS (SELECT 1 FROM Adressenstatistik s WHERE s.AdrGruppe = a.Gruppe AND s.AdrNummer = a.Nummer AND s.Datum >= @VonDatum)
            OR EXISTS (SELECT 1 FROM KleinteilKopf k WHERE k.KundenNummer = a.Nummer AND k.ErfassungsDatum >= @VonDatum)
            OR EXISTS (SELECT 1 FROM DebiVerw_Rechnungen r WHERE r.KdNr = a.Nummer AND r.RechDatum >= @VonDatum)
            OR EXISTS (SELECT 1 FROM Auftrag p INNER JOIN Auftrag_Adr pa ON pa.AuftragNr = p.AuftragNr AND pa.Gruppe = 21 WHERE pa.AdrNummer = a.Nummer AND p.Datum >= @VonDatum)
            THEN 1 ELSE 0 END
    FROM Adressen a WHERE (@Nummer <> 0 AND a.Nummer = @Nummer AND a.Gruppe = @Gruppe) OR (@Nummer = 0 AND a.Gruppe = 1)
    IF @Nummer = 0 DELETE FROM #DSGVOAdr WHERE Umsatz = 1
    DECLARE @nl varchar(2) = CHAR(13) + CHAR(10)
    SET @Result = 'Adressen: ' + CAST((SELECT COUNT(*) FROM #DSGVOAdr) AS varchar(20))
        + ', davon mit Umsatz seit ' + CONVERT(varchar(10), @VonDatum, 104) + ': ' + CAST((SELECT COUNT(*) FROM #DSGVOAdr WHERE Umsatz = 1) AS varchar(20)) + @nl
        + 'Faktura Vorgänge: ' + CAST((SELECT COUNT(*) FROM KleinteilKopf k INNER JOIN #DSGVOAdr d ON d.Nummer = k.KundenNummer) AS varchar(20))
        + ', seit ' + CONVERT(varchar(10), @VonDatum, 104) + ': ' + CAST((SELECT COUNT(*) FROM KleinteilKopf k INNER JOIN #DSGVOAdr d ON d.Nummer = k.KundenNummer WHERE k.ErfassungsDatum >= @VonDatum) AS varchar(20)) + @nl
        + 'Rechnungen: ' + CAST((SELECT COUNT(*) FROM DebiVerw_Rechnungen r INNER JOIN #DSGVOAdr d ON d.Nummer = r.KdNr) AS varchar(20))
        + ', seit ' + CONVERT(varchar(10), @VonDatum, 104) + ': ' + CAST((SELECT COUNT(*) FROM DebiVerw_Rechnungen r INNER JOIN #DSGVOAdr d ON d.Nummer = r.KdNr WHERE r.RechDatum >= @VonDatum) AS varchar(20)) + @nl
        + 'Projekte: ' + CAST((SELECT COUNT(*) FROM Auftrag_Adr pa INNER JOIN #DSGVOAdr d ON d.Nummer = pa.AdrNummer WHERE pa.Gruppe = 21) AS varchar(20)) + @nl
        + 'Termine: ' + CAST((SELECT COUNT(*) FROM pm_TeilaufgabenKundenVerknüpfung v INNER JOIN #DSGVOAdr d ON d.Nummer = v.KundenNr) AS varchar(20))
    DROP TABLE #DSGVOAdr
END
GO
-- DSGVO_DatenLoeschen: deletes those without business since @VonDatum with their contacts, small
-- orders, invoices, sales statistics and appointment links (AdrDSGVO deletes their projects after);
-- a single address with business since then is set inactive instead (subgroup DSGVO, DSGVO_Vom).
-- With @NurPruefen only @Result tells what a run would do.
CREATE PROCEDURE [dbo].[DSGVO_DatenLoeschen] @Nummer int, @Gruppe int, @VonDatum datetime, @NurPruefen bit, @Result varchar(5000) OUTPUT
AS
BEGIN
    SET NOCOUNT ON
    CREATE TABLE #DSGVOWeg (Nummer int, Gruppe int, Umsatz bit)
    INSERT INTO #DSGVOWeg (Nummer, Gruppe, Umsatz)
    SELECT a.Nummer, a.Gruppe, CASE WHEN EXISTS (SELECT 1 FROM Adressenstatistik s WHERE s.AdrGruppe = a.Gruppe AND s.AdrNummer = a.Nummer AND s.Datum >= @VonDatum)
            OR EXISTS (SELECT 1 FROM KleinteilKopf k WHERE k.KundenNummer = a.Nummer AND k.ErfassungsDatum >= @VonDatum)
            OR EXISTS (SELECT 1 FROM DebiVerw_Rechnungen r WHERE r.KdNr = a.Nummer AND r.RechDatum >= @VonDatum)
            OR EXISTS (SELECT 1 FROM Auftrag p INNER JOIN Auftrag_Adr pa ON pa.AuftragNr = p.AuftragNr AND pa.Gruppe = 21 WHERE pa.AdrNummer = a.Nummer AND p.Datum >= @VonDatum)
            THEN 1 ELSE 0 END
    FROM Adressen a WHERE (@Nummer <> 0 AND a.Nummer = @Nummer AND a.Gruppe = @Gruppe) OR (@Nummer = 0 AND a.Gruppe = 1)
    IF @Nummer = 0 DELETE FROM #DSGVOWeg WHERE Umsatz = 1
    DECLARE @Weg int = (SELECT COUNT(*) FROM #DSGVOWeg WHERE Umsatz = 0)
    DECLARE @Inaktiv int = (SELECT COUNT(*) FROM #DSGVOWeg WHERE Umsatz = 1)
    IF @NurPruefen = 1
    BEGIN
        SET @Result = 'Prüfung: ' + CAST(@Weg AS varchar(20)) + ' Adresse(n) würden gelöscht, ' + CAST(@Inaktiv AS varchar(20))
            + ' wegen Umsatz seit ' + CONVERT(varchar(10), @VonDatum, 104) + ' inaktiv gesetzt.'
        DROP TABLE #DSGVOWeg
        RETURN
    END
    DELETE FROM #DSGVOWeg WHERE Umsatz = 1 AND NOT EXISTS (SELECT 1 FROM AdrGruppe g WHERE g.Gruppe = 'DSGVO')
    SET @Inaktiv = (SELECT COUNT(*) FROM #DSGVOWeg WHERE Umsatz = 1)
    UPDATE Adressen SET UnterGruppe = (SELECT MIN(g.Nummer) FROM AdrGruppe g WHERE g.Gruppe = 'DSGVO'), DSGVO_Vom = GETDATE()
    WHERE EXISTS (SELECT 1 FROM #DSGVOWeg w WHERE w.Umsatz = 1 AND w.Nummer = Adressen.Nummer AND w.Gruppe = Adressen.Gruppe)
    DELETE FROM #DSGVOWeg WHERE Umsatz = 1
    DELETE FROM Telefon WHERE EXISTS (SELECT 1 FROM #DSGVOWeg w WHERE w.Nummer = Telefon.AdrNummer AND w.Gruppe = Telefon.AdrGruppe)
    DELETE FROM KleinteilElemente WHERE EXISTS (SELECT 1 FROM KleinteilKopf k INNER JOIN #DSGVOWeg w ON w.Nummer = k.KundenNummer WHERE k.Nummer = KleinteilElemente.KopfNummer)
    DELETE FROM KleinteilKopf WHERE EXISTS (SELECT 1 FROM #DSGVOWeg w WHERE w.Nummer = KleinteilKopf.KundenNummer)
    DELETE FROM DebiVerw_Buchungen WHERE EXISTS (SELECT 1 FROM DebiVerw_Rechnungen r INNER JOIN #DSGVOWeg w ON w.Nummer = r.KdNr WHERE r.RechNr = DebiVerw_Buchungen.RechNr)
    DELETE FROM DebiVerw_Rechnungen WHERE EXISTS (SELECT 1 FROM #DSGVOWeg w WHERE w.Nummer = DebiVerw_Rechnungen.KdNr)
    DELETE FROM Adressenstatistik WHERE EXISTS (SELECT 1 FROM #DSGVOWeg w WHERE w.Nummer = Adressenstatistik.AdrNummer AND w.Gruppe = Adressenstatistik.AdrGruppe)
    DELETE FROM pm_TeilaufgabenKundenVerknüpfung WHERE EXISTS (SELECT 1 FROM #DSGVOWeg w WHERE w.Nummer = pm_TeilaufgabenKundenVerknüpfung.KundenNr)
    DELETE FROM Adressen WHERE EXISTS (SELECT 1 FROM #DSGVOWeg w WHERE w.Nummer = Adressen.Nummer AND w.Gruppe = Adressen.Gruppe)
    SET @Result = CAST(@Weg AS varchar(20)) + ' Adresse(n) gelöscht, ' + CAST(@Inaktiv AS varchar(20)) + ' inaktiv gesetzt.'
    DROP TABLE #DSGVOWeg
END
GO

-- 022's project orders: deleting an order with all its data, deleting a delivery note, the
-- positions' running counters, renumbering a document's positions, an offer's positions taken
-- into the order, copying a measurement sheet (Aufmaß) and the stock check of an order.
-- The price comparisons' heads, which an order's deletion asks about (PreisSpiegelExist).
IF OBJECT_ID(N'dbo.PreisSpiegelKopf') IS NULL
CREATE TABLE [dbo].[PreisSpiegelKopf] (
    [Nummer] NVARCHAR(20) NOT NULL PRIMARY KEY, [PosAusProjekt] VARCHAR(10) NULL, [Gruppe] INT NULL, [KundenNummer] INT NULL)
GO
-- The stock check's work rows (evrovanProjektauftragLager.LagermengenPrüfen) are written without
-- the two flags, which default to 0 (not negative, not booked yet).
DROP TABLE IF EXISTS [dbo].[TMPAuftrag_LagerMengePruefen]
GO
CREATE TABLE [dbo].[TMPAuftrag_LagerMengePruefen] (
    [ProgID] VARCHAR(20) NOT NULL, [AuftragNr] VARCHAR(20) NOT NULL, [AuftragStatus] INT NOT NULL, [SonstKey] VARCHAR(20) NOT NULL,
    [HKZ] VARCHAR(5) NOT NULL, [BestellNr] VARCHAR(20) NOT NULL, [LfdZaehler] INT NOT NULL, [UPos_LfdNr] INT NOT NULL,
    [LfdNummer] VARCHAR(12) NOT NULL, [Menge] FLOAT NULL, [PaketMenge] FLOAT NULL, [HauptPosMenge] FLOAT NULL,
    [Text1] VARCHAR(40) NULL, [Text2] VARCHAR(40) NULL, [Lager] INT NULL, [DiffBestand] FLOAT NULL, [DiffMinBestand] FLOAT NULL,
    [LagerBestandVorBuchung] FLOAT NULL, [LagerBestandNachBuchung] FLOAT NULL, [LagerMinBestand] FLOAT NULL,
    [EK] FLOAT NULL, [ListenVK] FLOAT NULL, [ZuschlagVK] FLOAT NULL, [VKMulti] FLOAT NULL,
    [BestandWarNegativ] BIT NOT NULL DEFAULT (0), [LagerBuchen] BIT NOT NULL DEFAULT (0), [MengeZugang] FLOAT NULL,
    [LagerZugangBuchungID] INT NULL, [LagerAbgangBuchungID] INT NULL,
    CONSTRAINT [PK_TMPAuftrag_LagerMengePruefen] PRIMARY KEY ([ProgID], [AuftragNr], [AuftragStatus], [SonstKey], [HKZ], [BestellNr], [LfdZaehler], [UPos_LfdNr]))
GO
-- AB_DEL_AuftragKomplett (evrovanProjektauftrag.AB_Auftrag_Delete_Komplett, 103's AdrDSGVO): the
-- order and everything stored under its number: documents, positions and their sub-rows, texts,
-- measurements, print and GAEB data. The project row (Projekte) is the caller's to delete.
CREATE PROCEDURE [dbo].[AB_DEL_AuftragKomplett] @AuftragNr varchar(10)
AS
BEGIN
    SET NOCOUNT ON
    DELETE FROM Auftrag_Positionen WHERE AuftragNr = @AuftragNr
    DELETE FROM Auftrag_Positionen_Angebot WHERE AuftragNr = @AuftragNr
    DELETE FROM Auftrag_Positionen_Angebot_NT WHERE AuftragNr = @AuftragNr
    DELETE FROM Auftrag_Positionen_Lieferscheine WHERE AuftragNr = @AuftragNr
    DELETE FROM Auftrag_Positionen_Rechnungen WHERE AuftragNr = @AuftragNr
    DELETE FROM Auftrag_Positionen_Gutschriften WHERE AuftragNr = @AuftragNr
    DELETE FROM Auftrag_Positionen_CU WHERE AuftragNr = @AuftragNr
    DELETE FROM Auftrag_Positionen_HL WHERE AuftragNr = @AuftragNr
    DELETE FROM Auftrag_Positionen_UPos_CU WHERE AuftragNr = @AuftragNr
    DELETE FROM Auftrag_Positionen_UPos_HL WHERE AuftragNr = @AuftragNr
    DELETE FROM Auftrag_Positionen_ZU WHERE AuftragNr = @AuftragNr
    DELETE FROM Auftrag_Positionen_DateiLinks WHERE AuftragNr = @AuftragNr
    DELETE FROM Auftrag_Positionen_SonstDaten WHERE AuftragNr = @AuftragNr
    DELETE FROM Auftrag_Pos_UnterPos_1 WHERE AuftragNr = @AuftragNr
    DELETE FROM Auftrag_Pos_UnterPos_2 WHERE AuftragNr = @AuftragNr
    DELETE FROM Auftrag_Pos_Bemerkung_1 WHERE AuftragNr = @AuftragNr
    DELETE FROM Auftrag_Pos_Bemerkung_2 WHERE AuftragNr = @AuftragNr
    DELETE FROM Auftrag_Pos_RALDERELPos WHERE AuftragNr = @AuftragNr
    DELETE FROM Auftrag_Pos_RALDERELPos_Angebot WHERE AuftragNr = @AuftragNr
    DELETE FROM Auftrag_Pos_RALDERELPos_Lieferscheine WHERE AuftragNr = @AuftragNr
    DELETE FROM Auftrag_Pos_RALDERELPos_Rechnungen WHERE AuftragNr = @AuftragNr
    DELETE FROM Auftrag_Pos_RALDERELPos_Gutschriften WHERE AuftragNr = @AuftragNr
    DELETE FROM Auftrag_Pos_RALDERELPos_UPos_1 WHERE AuftragNr = @AuftragNr
    DELETE FROM Auftrag_Pos_RALDERELPos_UPos_2 WHERE AuftragNr = @AuftragNr
    DELETE FROM Auftrag_Pos_AufmassApp_Link WHERE AuftragNr = @AuftragNr
    DELETE FROM Auftrag_Aufmass_Mengen_Details WHERE AuftragNr = @AuftragNr
    DELETE FROM Auftrag_Aufmaß_Mengen WHERE Aufmaß_Mengen_AuftragNr = @AuftragNr
    DELETE FROM Auftrag_Aufmaß_Dateilinks WHERE AuftragNr = @AuftragNr
    DELETE FROM Auftrag_Aufmaß WHERE Aufmass_AuftragNr = @AuftragNr
    DELETE FROM Auftrag_Angebote WHERE AuftragNr = @AuftragNr
    DELETE FROM Auftrag_Lieferschein WHERE Lieferschein_AuftragNr = @AuftragNr
    DELETE FROM Auftrag_Rechnungen WHERE Rechnung_AuftragNr = @AuftragNr
    DELETE FROM Auftrag_Gutschriften WHERE Gutschrift_AuftragNr = @AuftragNr
    DELETE FROM Auftrag_Lagerbuchung WHERE AuftragNr = @AuftragNr
    DELETE FROM Auftrag_Adr WHERE AuftragNr = @AuftragNr
    DELETE FROM Auftrag_Bemerkung WHERE AuftragNr = @AuftragNr
    DELETE FROM Auftrag_Texte WHERE AuftragNr = @AuftragNr
    DELETE FROM Auftrag_Druckdatum WHERE AuftragNr = @AuftragNr
    DELETE FROM Auftrag_MWSTSaetze WHERE AuftragNr = @AuftragNr
    DELETE FROM Auftrag_SonstDaten WHERE AuftragNr = @AuftragNr
    DELETE FROM Auftrag_Statuswechsel WHERE AuftragNr = @AuftragNr
    DELETE FROM Auftrag_Kalkulations_Ergebnisse WHERE AuftragNr = @AuftragNr
    DELETE FROM Auftrag_ZuschlagGruppen WHERE AuftragNr = @AuftragNr
    DELETE FROM Auftrag_RundungsTabelle WHERE AuftragNr = @AuftragNr
    DELETE FROM Auftrag_Leiharbeiter WHERE AuftragNr = @AuftragNr
    DELETE FROM Auftrag_Heatinglabel WHERE AuftragNr = @AuftragNr
    DELETE FROM Auftrag_STLBBau_Details WHERE AuftragNr = @AuftragNr
    DELETE FROM Auftrag_STLBBau WHERE AuftragNr = @AuftragNr
    DELETE FROM Auftrag_GAEB_Daten WHERE AuftragNr = @AuftragNr
    DELETE FROM [Auftrag_Gaeb-Ausführung26er] WHERE Aus26_AuftragNr = @AuftragNr
    DELETE FROM [Auftrag_Gaeb-Ausführung41er] WHERE Aus41_AuftragNr = @AuftragNr
    DELETE FROM [Auftrag_Gaeb-Ausführung42er] WHERE Aus42_AuftragNr = @AuftragNr
    DELETE FROM Auftrag WHERE AuftragNr = @AuftragNr
END
GO
-- AB_DEL_Auftrag_Lieferschein (evrovanProjektauftragLieferscheine.DeleteLieferschein): one delivery
-- note (status 50) of the order with its positions, sub-rows, address, print date, VAT and data.
CREATE PROCEDURE [dbo].[AB_DEL_Auftrag_Lieferschein] @AuftragNr varchar(10), @LieferscheinNr varchar(10)
AS
BEGIN
    SET NOCOUNT ON
    DELETE FROM Auftrag_Positionen_Lieferscheine WHERE AuftragNr = @AuftragNr AND LieferscheinNummer = @LieferscheinNr
    DELETE FROM Auftrag_Pos_RALDERELPos_Lieferscheine WHERE AuftragNr = @AuftragNr AND LieferscheinNummer = @LieferscheinNr
    DELETE FROM Auftrag_Pos_UnterPos_2 WHERE AuftragNr = @AuftragNr AND Status = 50 AND SonstKey = @LieferscheinNr
    DELETE FROM Auftrag_Pos_Bemerkung_2 WHERE AuftragNr = @AuftragNr AND Status = 50 AND SonstKey = @LieferscheinNr
    DELETE FROM Auftrag_Pos_RALDERELPos_UPos_2 WHERE AuftragNr = @AuftragNr AND Status = 50 AND SonstKey = @LieferscheinNr
    DELETE FROM Auftrag_Positionen_SonstDaten WHERE AuftragNr = @AuftragNr AND AuftragStatus = 50 AND SonstKey = @LieferscheinNr
    DELETE FROM Auftrag_Adr WHERE AuftragNr = @AuftragNr AND AuftragStatus = 50 AND SonstKey = @LieferscheinNr
    DELETE FROM Auftrag_Druckdatum WHERE AuftragNr = @AuftragNr AND Status = 50 AND Nummer = @LieferscheinNr
    DELETE FROM Auftrag_MWSTSaetze WHERE AuftragNr = @AuftragNr AND Status = 50 AND SonstKey = @LieferscheinNr
    DELETE FROM Auftrag_SonstDaten WHERE AuftragNr = @AuftragNr AND Status = 50 AND SonstKey = @LieferscheinNr
    DELETE FROM Auftrag_Lieferschein WHERE Lieferschein_AuftragNr = @AuftragNr AND LieferscheinNr = @LieferscheinNr
END
GO
-- AB_GetGroesstenZaehler (evrovanProjektauftrag.AB_GetGrösstenZählerVonAllen): the running counter
-- (LfdZaehler) for a new position, above every counter of the positions' tables, above @Zaehler
-- and above the last one given out, which is kept (Vorgaben AB_LetzterLfdZaehler) so that rows
-- not saved yet don't get the same one twice.
CREATE PROCEDURE [dbo].[AB_GetGroesstenZaehler] @Zaehler int, @ResultZaehler int OUTPUT
AS
BEGIN
    SET NOCOUNT ON
    SELECT @ResultZaehler = MAX(z) FROM (
        SELECT MAX(LfdZaehler) AS z FROM Auftrag_Positionen UNION ALL SELECT MAX(LfdZaehler) FROM Auftrag_Positionen_Angebot
        UNION ALL SELECT MAX(LfdZaehler) FROM Auftrag_Positionen_Lieferscheine UNION ALL SELECT MAX(LfdZaehler) FROM Auftrag_Positionen_Rechnungen
        UNION ALL SELECT MAX(LfdZaehler) FROM Auftrag_Positionen_Gutschriften
        UNION ALL SELECT CAST(CAST(Wert AS nvarchar(20)) AS int) FROM Vorgaben WHERE Feldname = N'AB_LetzterLfdZaehler'
        UNION ALL SELECT @Zaehler) AS t
    SET @ResultZaehler = ISNULL(@ResultZaehler, 0) + 1
    DELETE FROM Vorgaben WHERE Feldname = N'AB_LetzterLfdZaehler'
    INSERT INTO Vorgaben (Feldname, Wert) VALUES (N'AB_LetzterLfdZaehler', CAST(@ResultZaehler AS nvarchar(20)))
END
GO
-- AB_GetGroesstenZaehler_WPF (the same with an order number): the counter above every counter of
-- that order's positions and above @Zaehler.
CREATE PROCEDURE [dbo].[AB_GetGroesstenZaehler_WPF] @AuftragNr varchar(10), @Zaehler int, @ResultZaehler int OUTPUT
AS
BEGIN
    SET NOCOUNT ON
    SELECT @ResultZaehler = MAX(z) FROM (
        SELECT MAX(LfdZaehler) AS z FROM Auftrag_Positionen WHERE AuftragNr = @AuftragNr
        UNION ALL SELECT MAX(LfdZaehler) FROM Auftrag_Positionen_Angebot WHERE AuftragNr = @AuftragNr
        UNION ALL SELECT MAX(LfdZaehler) FROM Auftrag_Positionen_Lieferscheine WHERE AuftragNr = @AuftragNr
        UNION ALL SELECT MAX(LfdZaehler) FROM Auftrag_Positionen_Rechnungen WHERE AuftragNr = @AuftragNr
        UNION ALL SELECT MAX(LfdZaehler) FROM Auftrag_Positionen_Gutschriften WHERE AuftragNr = @AuftragNr
        UNION ALL SELECT @Zaehler) AS t
    SET @ResultZaehler = ISNULL(@ResultZaehler, 0) + 1
END
GO
-- Auftrag_Renumber (clsPositionCollection.RenumberDB): the positions of one document (status and
-- key as AB_GetPositionenSourceSQL selects them) from @AbLfdNummer on are numbered one after the
-- other from @NeueLfdNummer, in their order (six digits, FormatLfdNummer). With @NurNACHTRKZ
-- (Auftrag_Renumber_WPF) an offer's positions are those of the offer @SonstKey.
CREATE PROCEDURE [dbo].[Auftrag_Renumber] @AuftragStatus int, @AuftragNr varchar(10), @SonstKey varchar(10), @AbLfdNummer varchar(12),
    @NeueLfdNummer int, @NurNACHTRKZ bit = 0
AS
BEGIN
    SET NOCOUNT ON
    DROP TABLE IF EXISTS #Renumber
    CREATE TABLE #Renumber (LfdZaehler int, LfdNummer varchar(12))
    IF @AuftragStatus IN (10, 20)
        INSERT INTO #Renumber (LfdZaehler, LfdNummer) SELECT LfdZaehler, LfdNummer FROM Auftrag_Positionen_Angebot
        WHERE AuftragNr = @AuftragNr AND LfdNummer >= @AbLfdNummer AND (@NurNACHTRKZ = 0 OR NACHTRKZ = @SonstKey)
    ELSE IF @AuftragStatus IN (30, 40, 70)
        INSERT INTO #Renumber (LfdZaehler, LfdNummer) SELECT LfdZaehler, LfdNummer FROM Auftrag_Positionen
        WHERE AuftragNr = @AuftragNr AND LfdNummer >= @AbLfdNummer
    ELSE IF @AuftragStatus = 50
        INSERT INTO #Renumber (LfdZaehler, LfdNummer) SELECT LfdZaehler, LfdNummer FROM Auftrag_Positionen_Lieferscheine
        WHERE AuftragNr = @AuftragNr AND LieferscheinNummer = @SonstKey AND LfdNummer >= @AbLfdNummer
    ELSE IF @AuftragStatus = 60
        INSERT INTO #Renumber (LfdZaehler, LfdNummer) SELECT LfdZaehler, LfdNummer FROM Auftrag_Positionen_Rechnungen
        WHERE AuftragNr = @AuftragNr AND RechnungNummer = @SonstKey AND LfdNummer >= @AbLfdNummer
    ELSE IF @AuftragStatus = 80
        INSERT INTO #Renumber (LfdZaehler, LfdNummer) SELECT LfdZaehler, LfdNummer FROM Auftrag_Positionen_Gutschriften
        WHERE AuftragNr = @AuftragNr AND GutschriftNummer = @SonstKey AND LfdNummer >= @AbLfdNummer
    -- The new number of a row: the start plus the rows before it.
    SELECT r.LfdZaehler, RIGHT(N'000000' + CAST(@NeueLfdNummer + (SELECT COUNT(*) FROM #Renumber v WHERE v.LfdNummer < r.LfdNummer
        OR (v.LfdNummer = r.LfdNummer AND v.LfdZaehler < r.LfdZaehler)) AS nvarchar(12)), 6) AS LfdNummer INTO #RenumberNeu FROM #Renumber r
    IF @AuftragStatus IN (10, 20)
        UPDATE p SET LfdNummer = n.LfdNummer FROM Auftrag_Positionen_Angebot p INNER JOIN #RenumberNeu n ON n.LfdZaehler = p.LfdZaehler
        WHERE p.AuftragNr = @AuftragNr
    ELSE IF @AuftragStatus IN (30, 40, 70)
        UPDATE p SET LfdNummer = n.LfdNummer FROM Auftrag_Positionen p INNER JOIN #RenumberNeu n ON n.LfdZaehler = p.LfdZaehler
        WHERE p.AuftragNr = @AuftragNr
    ELSE IF @AuftragStatus = 50
        UPDATE p SET LfdNummer = n.LfdNummer FROM Auftrag_Positionen_Lieferscheine p INNER JOIN #RenumberNeu n ON n.LfdZaehler = p.LfdZaehler
        WHERE p.AuftragNr = @AuftragNr AND p.LieferscheinNummer = @SonstKey
    ELSE IF @AuftragStatus = 60
        UPDATE p SET LfdNummer = n.LfdNummer FROM Auftrag_Positionen_Rechnungen p INNER JOIN #RenumberNeu n ON n.LfdZaehler = p.LfdZaehler
        WHERE p.AuftragNr = @AuftragNr AND p.RechnungNummer = @SonstKey
    ELSE IF @AuftragStatus = 80
        UPDATE p SET LfdNummer = n.LfdNummer FROM Auftrag_Positionen_Gutschriften p INNER JOIN #RenumberNeu n ON n.LfdZaehler = p.LfdZaehler
        WHERE p.AuftragNr = @AuftragNr AND p.GutschriftNummer = @SonstKey
    DROP TABLE #RenumberNeu
    DROP TABLE #Renumber
END
GO
CREATE PROCEDURE [dbo].[Auftrag_Renumber_WPF] @AuftragStatus int, @AuftragNr varchar(10), @SonstKey varchar(10), @AbLfdNummer varchar(12), @NeueLfdNummer int
AS
BEGIN
    SET NOCOUNT ON
    EXEC Auftrag_Renumber @AuftragStatus, @AuftragNr, @SonstKey, @AbLfdNummer, @NeueLfdNummer, 1
END
GO
-- AB_AngebotPos_In_Auftrag (evrovanProjektauftrag.Move_Auftrag_Positionen_Angebot_In_Auftrag_Positionen):
-- the offer's positions not taken over yet (In_Auftrag_Positionen_gemovt) go into the order's
-- positions (Auftrag_Positionen) under their counter, with their sub-positions, remarks and RALDEREL
-- rows (status 20 becomes 40), and are marked as taken over. Positions the order already has keep
-- their place: the new ones then follow the last one. One row: Geändert (positions taken over) and
-- PosVorhanden (the order had positions before). _WPF: only the offer @NACHTRKZ.
CREATE PROCEDURE [dbo].[AB_AngebotPos_In_Auftrag] @AuftragNr varchar(10), @NACHTRKZ varchar(10) = NULL
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @PosVorhanden bit = 0, @Geändert bit = 0, @Letzte int = 0
    IF EXISTS (SELECT LfdZaehler FROM Auftrag_Positionen WHERE AuftragNr = @AuftragNr) SET @PosVorhanden = 1
    DROP TABLE IF EXISTS #AngebotPos
    SELECT a.LfdZaehler, a.LfdNummer INTO #AngebotPos FROM Auftrag_Positionen_Angebot a
    WHERE a.AuftragNr = @AuftragNr AND ISNULL(a.In_Auftrag_Positionen_gemovt, 0) = 0 AND (@NACHTRKZ IS NULL OR a.NACHTRKZ = @NACHTRKZ)
      AND NOT EXISTS (SELECT p.LfdZaehler FROM Auftrag_Positionen p WHERE p.AuftragNr = a.AuftragNr AND p.LfdZaehler = a.LfdZaehler)
    IF EXISTS (SELECT LfdZaehler FROM #AngebotPos)
    BEGIN
        SET @Geändert = 1
        SELECT @Letzte = ISNULL(MAX(CAST(LfdNummer AS int)), 0) FROM Auftrag_Positionen WHERE AuftragNr = @AuftragNr AND ISNUMERIC(LfdNummer) = 1
        INSERT INTO Auftrag_Positionen (AuftragNr, LfdZaehler, LfdNummer, UB, AUSNR, ZZ3, ZZ4, MENGE, EINHEIT, EP, ZEITANS, EPANTEL1, EPANTEL2,
        EPANTEL3, EPANTEL4, EPANTEL5, EPANTEL6, GP, Kurz1, Kurz2, Kurz3, Kurz4, Kurz5, Kurz6, Kurz7, Kurz8, Kurz9,
        POSART1, POSART2, Gruppe, LVGRART, KENNWORT, AUFABDM, PAUSCH, Posi, STLNR, VN, KNR1, KNR2, KNR3, KNR4, KNR5,
        KNR6, KNR7, KNR8, KNR9, POSTYP, POSSTAT, EPAUFGL, ZUSCHLAG, WIEVOR, KZFRMENG, MA, NACHTRKZ, TA, TB, TEXTSYST,
        AUFABFAK, AuftragsBearbeitungFelder, HKZ, LohnMinuten, PreisProLohnMinute, PreisProStdDurchschnitt,
        Gemeinkosten, LohngebKosten, ArtikelNummer, BestellNummer, MATCHCODE, Suchwort, MengeAufmass,
        [VonAufmassBlätter], MengeLieferschein, VonLieferschein, DataNorm, Multi, StundenBetrag, StundenAnzahl,
        ProzentZuAbschlag, Langtext, ArtikelAuswahl, ZeilenTyp, VonLfdNr, BisLfdNr, PaketPreis, PaketPreisMat,
        PaketPreisLohn, PaketMenge, ZuschlagAufLohnMatBeides, PreisInfoArt, PreisInfoPreis, VonLfdZaehler,
        BisLfdZaehler, Kennung, ZuschlagNormAltEvtlKennung, KennungString, KURZAN, OZ28, GaebEP, GaebGB, Zu_Material,
        Zu_Lohn, OZ, Zu_Fremd, ZuschlagGruppe, [AuslösungProStd], KalkIstOK, Ausblenden, ChildsClosed,
        ZugangLagerGebucht, AbgangLagerGebucht, GAEB_FrMenge, HatUnterPos, LohnMinutenEigen, LohnMinutenFremd,
        MinutenWahl, Zu_Lohn_EK, Zu_Material_EK, Zu_Fremd_EK, LfdNrTmp, TmpFormatZahl, LieferMontierenText, Zeitmarke,
        Para35Anteil, KalkManuellNichtOk, BruttoPreis, MWSTID)
        SELECT AuftragNr, LfdZaehler, LfdNummer, UB, AUSNR, ZZ3, ZZ4, MENGE, EINHEIT, EP, ZEITANS, EPANTEL1, EPANTEL2,
        EPANTEL3, EPANTEL4, EPANTEL5, EPANTEL6, GP, Kurz1, Kurz2, Kurz3, Kurz4, Kurz5, Kurz6, Kurz7, Kurz8, Kurz9,
        POSART1, POSART2, Gruppe, LVGRART, KENNWORT, AUFABDM, PAUSCH, Posi, STLNR, VN, KNR1, KNR2, KNR3, KNR4, KNR5,
        KNR6, KNR7, KNR8, KNR9, POSTYP, POSSTAT, EPAUFGL, ZUSCHLAG, WIEVOR, KZFRMENG, MA, NACHTRKZ, TA, TB, TEXTSYST,
        AUFABFAK, AuftragsBearbeitungFelder, HKZ, LohnMinuten, PreisProLohnMinute, PreisProStdDurchschnitt,
        Gemeinkosten, LohngebKosten, ArtikelNummer, BestellNummer, MATCHCODE, Suchwort, MengeAufmass,
        [VonAufmassBlätter], MengeLieferschein, VonLieferschein, DataNorm, Multi, StundenBetrag, StundenAnzahl,
        ProzentZuAbschlag, Langtext, ArtikelAuswahl, ZeilenTyp, VonLfdNr, BisLfdNr, PaketPreis, PaketPreisMat,
        PaketPreisLohn, PaketMenge, ZuschlagAufLohnMatBeides, PreisInfoArt, PreisInfoPreis, VonLfdZaehler,
        BisLfdZaehler, Kennung, ZuschlagNormAltEvtlKennung, KennungString, KURZAN, OZ28, GaebEP, GaebGB, Zu_Material,
        Zu_Lohn, OZ, Zu_Fremd, ZuschlagGruppe, [AuslösungProStd], KalkIstOK, Ausblenden, ChildsClosed,
        ZugangLagerGebucht, AbgangLagerGebucht, GAEB_FrMenge, HatUnterPos, LohnMinutenEigen, LohnMinutenFremd,
        MinutenWahl, Zu_Lohn_EK, Zu_Material_EK, Zu_Fremd_EK, LfdNrTmp, TmpFormatZahl, LieferMontierenText, Zeitmarke,
        Para35Anteil, KalkManuellNichtOk, BruttoPreis, MWSTID
        FROM Auftrag_Positionen_Angebot WHERE AuftragNr = @AuftragNr AND LfdZaehler IN (SELECT LfdZaehler FROM #AngebotPos)
        IF @PosVorhanden = 1
            UPDATE Auftrag_Positionen SET LfdNummer = RIGHT(N'000000' + CAST(@Letzte + (SELECT COUNT(*) FROM #AngebotPos n WHERE n.LfdNummer < Auftrag_Positionen.LfdNummer
                OR (n.LfdNummer = Auftrag_Positionen.LfdNummer AND n.LfdZaehler <= Auftrag_Positionen.LfdZaehler)) AS nvarchar(12)), 6)
            WHERE AuftragNr = @AuftragNr AND LfdZaehler IN (SELECT LfdZaehler FROM #AngebotPos)
        INSERT INTO Auftrag_Pos_UnterPos_1 (AuftragNr, Status, LfdZaehler, LfdNummer, Menge, EINHEIT, Kennung, KennungString, LohnMinuten,
            PreisProLohnMinute, Gemeinkosten, LohngebKosten, AuslösungProStd, HKZ, ArtikelNummer, BestellNummer, MATCHCODE, EP, PrBrutto,
            ZuschlagGruppe, ZuschlagAufLohnMatBeides, ZuschlagNormAltEvtlKennung, Multi, Kurz, Langtext, Lagerware, LohnMinutenEigen,
            LohnMinutenFremd, MinutenWahl, Zeilentyp, Para35Anteil, UPosLfdZaehler, MWSTID)
        SELECT AuftragNr, 40, LfdZaehler, LfdNummer, Menge, EINHEIT, Kennung, KennungString, LohnMinuten,
            PreisProLohnMinute, Gemeinkosten, LohngebKosten, AuslösungProStd, HKZ, ArtikelNummer, BestellNummer, MATCHCODE, EP, PrBrutto,
            ZuschlagGruppe, ZuschlagAufLohnMatBeides, ZuschlagNormAltEvtlKennung, Multi, Kurz, Langtext, Lagerware, LohnMinutenEigen,
            LohnMinutenFremd, MinutenWahl, Zeilentyp, Para35Anteil, UPosLfdZaehler, MWSTID
        FROM Auftrag_Pos_UnterPos_1 WHERE AuftragNr = @AuftragNr AND Status = 20 AND LfdZaehler IN (SELECT LfdZaehler FROM #AngebotPos)
        INSERT INTO Auftrag_Pos_Bemerkung_1 (AuftragNr, Status, LfdZaehler, Bemerkung)
        SELECT AuftragNr, 40, LfdZaehler, Bemerkung FROM Auftrag_Pos_Bemerkung_1
        WHERE AuftragNr = @AuftragNr AND Status = 20 AND LfdZaehler IN (SELECT LfdZaehler FROM #AngebotPos)
        INSERT INTO Auftrag_Pos_RALDERELPos (AuftragNr, LfdZaehler, LfdNummer, KapitelTeilID, BaugruppeTeilID, BauelementTeilID, LeistungID,
            Ausführung, Zyklus, LohnminutenAbsolut, Lohnminuten, FaktorGrundLohnminuten, Grundlohnminuten, ErgebnisLohnminuten)
        SELECT AuftragNr, LfdZaehler, LfdNummer, KapitelTeilID, BaugruppeTeilID, BauelementTeilID, LeistungID,
            Ausführung, Zyklus, LohnminutenAbsolut, Lohnminuten, FaktorGrundLohnminuten, Grundlohnminuten, ErgebnisLohnminuten
        FROM Auftrag_Pos_RALDERELPos_Angebot WHERE AuftragNr = @AuftragNr AND LfdZaehler IN (SELECT LfdZaehler FROM #AngebotPos)
        INSERT INTO Auftrag_Pos_RALDERELPos_UPos_1 (AuftragNr, Status, LfdZaehler, UPosLfdNummer, LfdNummer, KapitelTeilID, BaugruppeTeilID,
            BauelementTeilID, LeistungID, Ausführung, Zyklus, LohnminutenAbsolut, Lohnminuten, FaktorGrundLohnminuten, Grundlohnminuten, ErgebnisLohnminuten)
        SELECT AuftragNr, 40, LfdZaehler, UPosLfdNummer, LfdNummer, KapitelTeilID, BaugruppeTeilID,
            BauelementTeilID, LeistungID, Ausführung, Zyklus, LohnminutenAbsolut, Lohnminuten, FaktorGrundLohnminuten, Grundlohnminuten, ErgebnisLohnminuten
        FROM Auftrag_Pos_RALDERELPos_UPos_1 WHERE AuftragNr = @AuftragNr AND Status = 20 AND LfdZaehler IN (SELECT LfdZaehler FROM #AngebotPos)
        UPDATE Auftrag_Positionen_Angebot SET In_Auftrag_Positionen_gemovt = 1
        WHERE AuftragNr = @AuftragNr AND LfdZaehler IN (SELECT LfdZaehler FROM #AngebotPos)
    END
    DROP TABLE #AngebotPos
    SELECT @Geändert AS Geändert, @PosVorhanden AS PosVorhanden
END
GO
CREATE PROCEDURE [dbo].[AB_AngebotPos_In_Auftrag_WPF] @NACHTRKZ varchar(10), @AuftragNr varchar(10)
AS
BEGIN
    SET NOCOUNT ON
    EXEC AB_AngebotPos_In_Auftrag @AuftragNr, @NACHTRKZ
END
GO
-- AB_AufmassKopieren (evrovanProjektauftrag.AufmassblattKopieren): measurement sheet @VonBlatt of
-- the order copied to sheet @NachBlatt (its head made if missing), quantities, their detail
-- lines and file links; what @NachBlatt held before is replaced.
CREATE PROCEDURE [dbo].[AB_AufmassKopieren] @AuftragNr nvarchar(10), @VonBlatt nvarchar(8), @NachBlatt nvarchar(8)
AS
BEGIN
    SET NOCOUNT ON
    IF NOT EXISTS (SELECT BlattNr FROM Auftrag_Aufmaß WHERE Aufmass_AuftragNr = @AuftragNr AND BlattNr = @NachBlatt)
        INSERT INTO Auftrag_Aufmaß (Aufmass_AuftragNr, BlattNr, Datum, Erläuterung, KontrolleZuBlattNr)
        SELECT Aufmass_AuftragNr, @NachBlatt, Datum, Erläuterung, KontrolleZuBlattNr FROM Auftrag_Aufmaß WHERE Aufmass_AuftragNr = @AuftragNr AND BlattNr = @VonBlatt
    DELETE FROM Auftrag_Aufmaß_Mengen WHERE Aufmaß_Mengen_AuftragNr = @AuftragNr AND BlattNr = @NachBlatt
    DELETE FROM Auftrag_Aufmass_Mengen_Details WHERE AuftragNr = @AuftragNr AND BlattNr = @NachBlatt
    DELETE FROM Auftrag_Aufmaß_Dateilinks WHERE AuftragNr = @AuftragNr AND BlattNr = @NachBlatt
    INSERT INTO Auftrag_Aufmaß_Mengen (Aufmaß_Mengen_AuftragNr, BlattNr, Auftrag_Position_AuftragNr, Position_LfdZaehler, Menge, BerechnungsFeld, SortKey)
    SELECT Aufmaß_Mengen_AuftragNr, @NachBlatt, Auftrag_Position_AuftragNr, Position_LfdZaehler, Menge, BerechnungsFeld, SortKey
    FROM Auftrag_Aufmaß_Mengen WHERE Aufmaß_Mengen_AuftragNr = @AuftragNr AND BlattNr = @VonBlatt
    INSERT INTO Auftrag_Aufmass_Mengen_Details (AuftragNr, BlattNr, LfdZaehler, ZeileNr, [Index], REB_FormelNr, Faktor, Kennzeichen, BerechnungsFeld, Ergebnis, Bemerkung)
    SELECT AuftragNr, @NachBlatt, LfdZaehler, ZeileNr, [Index], REB_FormelNr, Faktor, Kennzeichen, BerechnungsFeld, Ergebnis, Bemerkung
    FROM Auftrag_Aufmass_Mengen_Details WHERE AuftragNr = @AuftragNr AND BlattNr = @VonBlatt
    INSERT INTO Auftrag_Aufmaß_Dateilinks (AuftragNr, BlattNr, PosLfdZaehler, LfdNr, Dateiname, Drucken, DateitypID)
    SELECT AuftragNr, @NachBlatt, PosLfdZaehler, LfdNr, Dateiname, Drucken, DateitypID
    FROM Auftrag_Aufmaß_Dateilinks WHERE AuftragNr = @AuftragNr AND BlattNr = @VonBlatt
END
GO
-- AB_LagerMengenPruefen (evrovanProjektauftragLager.LagermengenPrüfen): the check's work rows get
-- the stock of their article in their store before and after the booking (all rows of the same
-- article and store together), the minimum stock, the differences that the caller tests
-- (DiffBestand < 0: stock goes negative; DiffMinBestand < 0: below its minimum) and the article's
-- sales prices; each row is marked for booking.
CREATE PROCEDURE [dbo].[AB_LagerMengenPruefen] @ProgID varchar(20), @AuftragNr varchar(10), @AuftragStatus int, @SonstKey varchar(10)
AS
BEGIN
    SET NOCOUNT ON
    UPDATE TMPAuftrag_LagerMengePruefen SET
        LagerBestandVorBuchung = ISNULL((SELECT SUM(k.Lagerbestand) FROM LagerKopf k WHERE k.HKZ = TMPAuftrag_LagerMengePruefen.HKZ
            AND k.BestellNr = TMPAuftrag_LagerMengePruefen.BestellNr AND k.Lagernummer = TMPAuftrag_LagerMengePruefen.Lager AND k.Gelöscht = 0), 0),
        LagerMinBestand = ISNULL((SELECT SUM(k.[Min Bestand]) FROM LagerKopf k WHERE k.HKZ = TMPAuftrag_LagerMengePruefen.HKZ
            AND k.BestellNr = TMPAuftrag_LagerMengePruefen.BestellNr AND k.Lagernummer = TMPAuftrag_LagerMengePruefen.Lager AND k.Gelöscht = 0), 0),
        ListenVK = (SELECT TOP 1 a.VKListe FROM Artikel a WHERE a.HKZ = TMPAuftrag_LagerMengePruefen.HKZ AND a.BestellNr = TMPAuftrag_LagerMengePruefen.BestellNr),
        ZuschlagVK = (SELECT TOP 1 a.VKZuschlag FROM Artikel a WHERE a.HKZ = TMPAuftrag_LagerMengePruefen.HKZ AND a.BestellNr = TMPAuftrag_LagerMengePruefen.BestellNr),
        VKMulti = (SELECT TOP 1 a.VKMulti FROM Artikel a WHERE a.HKZ = TMPAuftrag_LagerMengePruefen.HKZ AND a.BestellNr = TMPAuftrag_LagerMengePruefen.BestellNr),
        LagerBuchen = 1
    WHERE ProgID = @ProgID AND AuftragNr = @AuftragNr AND AuftragStatus = @AuftragStatus AND SonstKey = @SonstKey
    UPDATE TMPAuftrag_LagerMengePruefen SET
        LagerBestandNachBuchung = LagerBestandVorBuchung - (SELECT SUM(ISNULL(t.Menge, 0)) FROM TMPAuftrag_LagerMengePruefen t WHERE t.ProgID = @ProgID
            AND t.AuftragNr = @AuftragNr AND t.AuftragStatus = @AuftragStatus AND t.SonstKey = @SonstKey AND t.HKZ = TMPAuftrag_LagerMengePruefen.HKZ
            AND t.BestellNr = TMPAuftrag_LagerMengePruefen.BestellNr AND ISNULL(t.Lager, 0) = ISNULL(TMPAuftrag_LagerMengePruefen.Lager, 0)),
        BestandWarNegativ = CASE WHEN LagerBestandVorBuchung < 0 THEN 1 ELSE 0 END
    WHERE ProgID = @ProgID AND AuftragNr = @AuftragNr AND AuftragStatus = @AuftragStatus AND SonstKey = @SonstKey
    UPDATE TMPAuftrag_LagerMengePruefen SET DiffBestand = LagerBestandNachBuchung, DiffMinBestand = LagerBestandNachBuchung - LagerMinBestand
    WHERE ProgID = @ProgID AND AuftragNr = @AuftragNr AND AuftragStatus = @AuftragStatus AND SonstKey = @SonstKey
END
GO
-- DebiKredi_Umstellen (068's FiBuUmstellung.VersionSetzen): the version of the finance modules
-- (debtors, creditors, account control) that the program runs, as the settings
-- EvrovanModul_Debitoren/_Kreditoren/_Kontoüberwachung hold it (10 the old, 12 the new ones).
CREATE PROCEDURE [dbo].[DebiKredi_Umstellen] @Version int
AS
BEGIN
    SET NOCOUNT ON
    DELETE FROM Vorgaben WHERE Feldname IN (N'EvrovanModul_Debitoren', N'EvrovanModul_Kreditoren', N'EvrovanModul_Kontoüberwachung')
    INSERT INTO Vorgaben (Feldname, Wert) VALUES (N'EvrovanModul_Debitoren', CAST(@Version AS nvarchar(10)))
    INSERT INTO Vorgaben (Feldname, Wert) VALUES (N'EvrovanModul_Kreditoren', CAST(@Version AS nvarchar(10)))
    INSERT INTO Vorgaben (Feldname, Wert) VALUES (N'EvrovanModul_Kontoüberwachung', CAST(@Version AS nvarchar(10)))
END
GO

-- 064_QuateroLager: the stock value of a store (-1: all), a dealer ("*": all) and a shelf ("*": all),
-- from the article's purchase price (EK per PreisPer units) and from the average purchase price of
-- the stock head; only positive stock counts (Lager_Funktionen.DatenBerechnen.GetLagerWert).
CREATE PROCEDURE [dbo].[Lager_GetLagerWert] @IN_Lager int, @IN_HKZ varchar(4), @IN_Fach varchar(50)
AS
BEGIN
    SET NOCOUNT ON
    SELECT ISNULL(SUM(k.Lagerbestand * ISNULL(a.EK, 0) / (CASE WHEN ISNULL(a.PreisPer, 0) = 0 THEN 1 ELSE a.PreisPer END)), 0) AS LagerwertArtikelEK,
           ISNULL(SUM(k.Lagerbestand * ISNULL(k.DurchschnittEK, 0)), 0) AS LagerwertDurchEK
    FROM LagerKopf k LEFT JOIN Artikel a ON a.Nummer = k.ArtikelIdent
    WHERE ISNULL(k.Gelöscht, 0) = 0 AND k.Lagerbestand > 0
      AND (@IN_Lager = -1 OR k.Lagernummer = @IN_Lager)
      AND (@IN_HKZ = '*' OR @IN_HKZ = '' OR k.HKZ = @IN_HKZ)
      AND (@IN_Fach = '*' OR @IN_Fach = '' OR k.[Lagerfach Nr] = @IN_Fach)
END
GO
-- What an article (HKZ, order number) is worth in the ordering (102's BestellKopf/BestellElemente):
-- "ordered" are the lines sent to the supplier (Bestellt) whose goods haven't all come, less what
-- was delivered; "planned" is what order lines take from stock (LagerMenge) and haven't booked out
-- yet (LagerGebucht), for one transaction ("AB <order>", "RG <small order>": the head's BestellInfo)
-- or all (''). With @IN_VerplantMitRefrenzMengen the articles sharing the article's reference number
-- (Artikel.RevNummer) count too. Lager_Funktionen.DatenBerechnen, 022/051's order positions, 096.
CREATE PROCEDURE [dbo].[Bestellung_GetBestellteMengeFuerArtikel] @IN_HKZ varchar(4), @IN_BestellNr varchar(30), @IN_VerplantMitRefrenzMengen bit = 0
AS
BEGIN
    SET NOCOUNT ON
    SELECT ISNULL(SUM(ISNULL(e.Stueck, 0) - ISNULL(e.LieferMenge, 0)), 0) AS BestellteMenge
    FROM BestellElemente e INNER JOIN BestellKopf k ON k.Nummer = e.KopfNummer
    WHERE e.Bestellt <> 0 AND e.Ware_Gekommen = 0 AND k.Abgeschlossen = 0
      AND ((e.HKZ = @IN_HKZ AND e.BestellNummer = @IN_BestellNr)
        OR (@IN_VerplantMitRefrenzMengen = 1 AND EXISTS (SELECT 1 FROM Artikel r INNER JOIN Artikel a ON a.RevNummer = r.RevNummer
              WHERE a.HKZ = @IN_HKZ AND a.BestellNr = @IN_BestellNr AND ISNULL(a.RevNummer, '') <> '' AND r.HKZ = e.HKZ AND r.BestellNr = e.BestellNummer)))
END
GO
CREATE PROCEDURE [dbo].[Bestellung_GetVerplanteMengeFuerArtikel] @IN_HKZ varchar(4), @IN_BestellNr varchar(30), @IN_VerplantMitRefrenzMengen bit = 0, @IN_VorgangsNummer varchar(20) = ''
AS
BEGIN
    SET NOCOUNT ON
    SELECT ISNULL(SUM(ISNULL(e.LagerMenge, 0)), 0) AS VerplanteMenge
    FROM BestellElemente e INNER JOIN BestellKopf k ON k.Nummer = e.KopfNummer
    WHERE e.LagerGebucht = 0 AND ISNULL(e.LagerMenge, 0) <> 0
      AND (ISNULL(@IN_VorgangsNummer, '') = '' OR k.BestellInfo = @IN_VorgangsNummer)
      AND ((e.HKZ = @IN_HKZ AND e.BestellNummer = @IN_BestellNr)
        OR (@IN_VerplantMitRefrenzMengen = 1 AND EXISTS (SELECT 1 FROM Artikel r INNER JOIN Artikel a ON a.RevNummer = r.RevNummer
              WHERE a.HKZ = @IN_HKZ AND a.BestellNr = @IN_BestellNr AND ISNULL(a.RevNummer, '') <> '' AND r.HKZ = e.HKZ AND r.BestellNr = e.BestellNummer)))
END
GO
-- The orders behind the ordered / planned quantity, one row each (Nummer opens the order), with an
-- Info line for the article's stock info.
CREATE PROCEDURE [dbo].[Bestellung_GetVorgängeFuer_BestellteMengeFuerArtikel] @IN_HKZ varchar(4), @IN_BestellNr varchar(30), @IN_VerplantMitRefrenzMengen bit = 0
AS
BEGIN
    SET NOCOUNT ON
    SELECT k.Nummer, k.Bezeichnung, k.BestellInfo, k.BestellDatum, k.LieferDatum,
           SUM(ISNULL(e.Stueck, 0) - ISNULL(e.LieferMenge, 0)) AS Menge,
           'Bestellung ' + k.Nummer + ': ' + CAST(SUM(ISNULL(e.Stueck, 0) - ISNULL(e.LieferMenge, 0)) AS varchar(30)) AS Info
    FROM BestellElemente e INNER JOIN BestellKopf k ON k.Nummer = e.KopfNummer
    WHERE e.Bestellt <> 0 AND e.Ware_Gekommen = 0 AND k.Abgeschlossen = 0
      AND ((e.HKZ = @IN_HKZ AND e.BestellNummer = @IN_BestellNr)
        OR (@IN_VerplantMitRefrenzMengen = 1 AND EXISTS (SELECT 1 FROM Artikel r INNER JOIN Artikel a ON a.RevNummer = r.RevNummer
              WHERE a.HKZ = @IN_HKZ AND a.BestellNr = @IN_BestellNr AND ISNULL(a.RevNummer, '') <> '' AND r.HKZ = e.HKZ AND r.BestellNr = e.BestellNummer)))
    GROUP BY k.Nummer, k.Bezeichnung, k.BestellInfo, k.BestellDatum, k.LieferDatum
    ORDER BY k.LieferDatum, k.Nummer
END
GO
CREATE PROCEDURE [dbo].[Bestellung_GetVorgängeFuer_VerplanteMengeFuerArtikel] @IN_HKZ varchar(4), @IN_BestellNr varchar(30), @IN_VerplantMitRefrenzMengen bit = 0
AS
BEGIN
    SET NOCOUNT ON
    SELECT k.Nummer, k.Bezeichnung, k.BestellInfo, k.BestellDatum, k.LieferDatum,
           SUM(ISNULL(e.LagerMenge, 0)) AS Menge,
           'Verplant ' + ISNULL(k.BestellInfo, k.Nummer) + ': ' + CAST(SUM(ISNULL(e.LagerMenge, 0)) AS varchar(30)) AS Info
    FROM BestellElemente e INNER JOIN BestellKopf k ON k.Nummer = e.KopfNummer
    WHERE e.LagerGebucht = 0 AND ISNULL(e.LagerMenge, 0) <> 0
      AND ((e.HKZ = @IN_HKZ AND e.BestellNummer = @IN_BestellNr)
        OR (@IN_VerplantMitRefrenzMengen = 1 AND EXISTS (SELECT 1 FROM Artikel r INNER JOIN Artikel a ON a.RevNummer = r.RevNummer
              WHERE a.HKZ = @IN_HKZ AND a.BestellNr = @IN_BestellNr AND ISNULL(a.RevNummer, '') <> '' AND r.HKZ = e.HKZ AND r.BestellNr = e.BestellNummer)))
    GROUP BY k.Nummer, k.Bezeichnung, k.BestellInfo, k.BestellDatum, k.LieferDatum
    ORDER BY k.LieferDatum, k.Nummer
END
GO
-- The earliest delivery date of the article's open orders.
CREATE PROCEDURE [dbo].[Bestellung_GetLieferDatumFuerArtikel] @IN_HKZ varchar(4), @IN_BestellNr varchar(30)
AS
BEGIN
    SET NOCOUNT ON
    SELECT CAST(MIN(k.LieferDatum) AS datetime) AS Lieferdatum
    FROM BestellElemente e INNER JOIN BestellKopf k ON k.Nummer = e.KopfNummer
    WHERE e.Bestellt <> 0 AND e.Ware_Gekommen = 0 AND k.Abgeschlossen = 0 AND k.LieferDatum IS NOT NULL
      AND e.HKZ = @IN_HKZ AND e.BestellNummer = @IN_BestellNr
    HAVING MIN(k.LieferDatum) IS NOT NULL
END
GO
-- What of the article's stock is free: the stock of the store (0: all stores), less what is planned
-- when planned quantities aren't booked out at once (@IN_Lager_VerplantVonBestandAbziehen).
CREATE PROCEDURE [dbo].[Lager_GetDisponibleMengeFuerArtikel] @IN_HKZ varchar(4), @IN_BestellNr varchar(30), @IN_LagerNummer int,
    @IN_Lager_VerplantVonBestandAbziehen bit, @IN_Lager_VerplantMitReferenzArtikel bit
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @Bestand float, @Verplant float
    SELECT @Bestand = ISNULL(SUM(Lagerbestand), 0) FROM LagerKopf
    WHERE HKZ = @IN_HKZ AND BestellNr = @IN_BestellNr AND ISNULL(Gelöscht, 0) = 0 AND (@IN_LagerNummer <= 0 OR Lagernummer = @IN_LagerNummer)
    SET @Verplant = 0
    IF @IN_Lager_VerplantVonBestandAbziehen = 1
        SELECT @Verplant = ISNULL(SUM(ISNULL(e.LagerMenge, 0)), 0)
        FROM BestellElemente e
        WHERE e.LagerGebucht = 0
          AND ((e.HKZ = @IN_HKZ AND e.BestellNummer = @IN_BestellNr)
            OR (@IN_Lager_VerplantMitReferenzArtikel = 1 AND EXISTS (SELECT 1 FROM Artikel r INNER JOIN Artikel a ON a.RevNummer = r.RevNummer
                  WHERE a.HKZ = @IN_HKZ AND a.BestellNr = @IN_BestellNr AND ISNULL(a.RevNummer, '') <> '' AND r.HKZ = e.HKZ AND r.BestellNr = e.BestellNummer)))
    SELECT @Bestand - @Verplant AS Disponibel
END
GO
-- 087 Storeds: the article's stock per store, its open order lines and its planned lines.
CREATE PROCEDURE [dbo].[Lager_GetBestandInLagerFromArtikel] @IN_HKZ varchar(4), @IN_Bestellnummer varchar(30)
AS
BEGIN
    SET NOCOUNT ON
    SELECT k.Lagernummer, l.Bezeichnung, k.[Lagerfach Nr], k.Lagerbestand, k.[Min Bestand], k.DurchschnittEK
    FROM LagerKopf k LEFT JOIN Lager l ON l.Nummer = k.Lagernummer
    WHERE k.HKZ = @IN_HKZ AND k.BestellNr = @IN_Bestellnummer AND ISNULL(k.Gelöscht, 0) = 0
    ORDER BY k.Lagernummer
END
GO
CREATE PROCEDURE [dbo].[Bestellung_GetBestellungFromArtikel] @IN_HKZ varchar(4), @IN_Bestellnummer varchar(30)
AS
BEGIN
    SET NOCOUNT ON
    SELECT k.Nummer, k.Bezeichnung, k.BestellInfo, k.BestellDatum, k.LieferDatum, e.LaufendeNummer, e.Stueck, e.LieferMenge,
           ISNULL(e.Stueck, 0) - ISNULL(e.LieferMenge, 0) AS Offen
    FROM BestellElemente e INNER JOIN BestellKopf k ON k.Nummer = e.KopfNummer
    WHERE e.Bestellt <> 0 AND e.Ware_Gekommen = 0 AND k.Abgeschlossen = 0 AND e.HKZ = @IN_HKZ AND e.BestellNummer = @IN_Bestellnummer
    ORDER BY k.LieferDatum, k.Nummer, e.LaufendeNummer
END
GO
CREATE PROCEDURE [dbo].[Bestellung_GetVerplantFromArtikel] @IN_HKZ varchar(4), @IN_Bestellnummer varchar(30), @IN_VerplantMitRefrenzMengen bit = 0
AS
BEGIN
    SET NOCOUNT ON
    SELECT k.Nummer, k.Bezeichnung, k.BestellInfo, e.LaufendeNummer, e.HKZ, e.BestellNummer, e.LagerMenge AS Verplant
    FROM BestellElemente e INNER JOIN BestellKopf k ON k.Nummer = e.KopfNummer
    WHERE e.LagerGebucht = 0 AND ISNULL(e.LagerMenge, 0) <> 0
      AND ((e.HKZ = @IN_HKZ AND e.BestellNummer = @IN_Bestellnummer)
        OR (@IN_VerplantMitRefrenzMengen = 1 AND EXISTS (SELECT 1 FROM Artikel r INNER JOIN Artikel a ON a.RevNummer = r.RevNummer
              WHERE a.HKZ = @IN_HKZ AND a.BestellNr = @IN_Bestellnummer AND ISNULL(a.RevNummer, '') <> '' AND r.HKZ = e.HKZ AND r.BestellNr = e.BestellNummer)))
    ORDER BY k.Nummer, e.LaufendeNummer
END
GO

-- 064 stock maintenance. Lager_EKCheckTMP: the articles whose purchase or list price differs from
-- the one the stock suggests, per workstation (ProgID); ticked rows (Aktualisieren) are written
-- into the article master by Lager_EKCheck / Lager_VKCheck.
IF OBJECT_ID(N'dbo.Lager_EKCheckTMP') IS NULL
CREATE TABLE [dbo].[Lager_EKCheckTMP] (
    [ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [ProgID] VARCHAR(50) NULL, [Aktualisieren] BIT NOT NULL DEFAULT (0),
    [HKZ] VARCHAR(4) NULL, [Bestellnr] VARCHAR(30) NULL, [Text1] VARCHAR(255) NULL, [Text2] VARCHAR(255) NULL,
    [EKAlt] FLOAT NULL, [EkNeu] FLOAT NULL, [VkAlt] FLOAT NULL, [VKNeu] FLOAT NULL)
GO
-- The markups of the fixed list price by purchase price band (Lager_KalkualtionVK): an article whose
-- EK lies from Von to Bis (0: open) gets EK plus Aufschlag percent; PreisArt 1 marks a band with a markup.
IF OBJECT_ID(N'dbo.Artikel_Kalkulation_VKListe') IS NULL
CREATE TABLE [dbo].[Artikel_Kalkulation_VKListe] (
    [ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [Bezeichnung] NVARCHAR(255) NULL, [Von] FLOAT NULL, [Bis] FLOAT NULL,
    [Aufschlag] FLOAT NULL, [PreisArt] INT NULL)
GO
-- The stock of each head as it stood before "set all to 0" (Lager_BestandSichern).
IF OBJECT_ID(N'dbo.Lager_BestandSicherung') IS NULL
CREATE TABLE [dbo].[Lager_BestandSicherung] (
    [LagerArtikelIdent] INT NOT NULL PRIMARY KEY, [Lagernummer] INT NULL, [Lagerbestand] FLOAT NULL,
    [Inventurbestand] FLOAT NULL, [GesichertAm] DATETIME NULL)
GO
-- Saves the stock of a store (-1: all) into Lager_BestandSicherung, or with @IN_Restore writes it back.
CREATE PROCEDURE [dbo].[Lager_BestandSichern] @IN_Lager int, @IN_Restore bit = 0
AS
BEGIN
    SET NOCOUNT ON
    IF @IN_Restore = 1
    BEGIN
        UPDATE LagerKopf SET Lagerbestand = (SELECT s.Lagerbestand FROM Lager_BestandSicherung s WHERE s.LagerArtikelIdent = LagerKopf.LagerArtikelIdent)
        WHERE (@IN_Lager = -1 OR Lagernummer = @IN_Lager)
          AND EXISTS (SELECT 1 FROM Lager_BestandSicherung s WHERE s.LagerArtikelIdent = LagerKopf.LagerArtikelIdent)
        RETURN
    END
    DELETE FROM Lager_BestandSicherung WHERE @IN_Lager = -1 OR Lagernummer = @IN_Lager
        OR LagerArtikelIdent IN (SELECT LagerArtikelIdent FROM LagerKopf WHERE Lagernummer = @IN_Lager)
    INSERT INTO Lager_BestandSicherung (LagerArtikelIdent, Lagernummer, Lagerbestand, Inventurbestand, GesichertAm)
    SELECT LagerArtikelIdent, Lagernummer, Lagerbestand, Inventurbestand, GETDATE() FROM LagerKopf
    WHERE @IN_Lager = -1 OR Lagernummer = @IN_Lager
END
GO
-- The stock heads (with their articles) that the filter of LagerArtikelLöschen picks; with
-- @Loeschen they are deleted together with their movements. @Wherestr is the form's condition on
-- LagerKopf and Artikel.
CREATE PROCEDURE [dbo].[Lager_DatenLöschen] @Wherestr nvarchar(max), @Loeschen bit = 0
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @sql nvarchar(max)
    IF ISNULL(@Wherestr, N'') = N'' SET @Wherestr = N'1=1'
    CREATE TABLE #LagerLoeschen (LagerArtikelIdent int NOT NULL)
    SET @sql = N'INSERT INTO #LagerLoeschen (LagerArtikelIdent) SELECT LagerKopf.LagerArtikelIdent FROM LagerKopf LEFT JOIN Artikel ON Artikel.Nummer = LagerKopf.ArtikelIdent WHERE ' + @Wherestr
    EXEC (@sql)
    SELECT LagerKopf.Lagernummer, LagerKopf.LagerArtikelIdent, LagerKopf.HKZ, LagerKopf.BestellNr, Artikel.ArtikelNummer, Artikel.MatchCode,
           Artikel.Text1, Artikel.HauptWarenGruppe, LagerKopf.[Lagerfach Nr], LagerKopf.Lagerbestand
    FROM LagerKopf LEFT JOIN Artikel ON Artikel.Nummer = LagerKopf.ArtikelIdent
    WHERE LagerKopf.LagerArtikelIdent IN (SELECT LagerArtikelIdent FROM #LagerLoeschen)
    ORDER BY LagerKopf.Lagernummer, LagerKopf.HKZ, LagerKopf.BestellNr
    IF @Loeschen = 1
    BEGIN
        DELETE FROM LagerBewegungsDaten WHERE LagerArtikelIdent IN (SELECT LagerArtikelIdent FROM #LagerLoeschen)
        DELETE FROM LagerKopf WHERE LagerArtikelIdent IN (SELECT LagerArtikelIdent FROM #LagerLoeschen)
    END
    DROP TABLE #LagerLoeschen
END
GO
-- The stock heads of a store (-1: all) whose article link is broken: no article under ArtikelIdent
-- with the head's HKZ and order number (Lager_Konsistenz).
CREATE PROCEDURE [dbo].[Lager_KonsistenzCheck] @IN_Lager int
AS
BEGIN
    SET NOCOUNT ON
    SELECT k.Lagernummer, k.LagerArtikelIdent, k.ArtikelIdent, k.HKZ, k.BestellNr, k.Lagerbestand
    FROM LagerKopf k
    WHERE (@IN_Lager = -1 OR k.Lagernummer = @IN_Lager) AND ISNULL(k.Gelöscht, 0) = 0
      AND NOT EXISTS (SELECT 1 FROM Artikel a WHERE a.Nummer = k.ArtikelIdent AND a.HKZ = k.HKZ AND a.BestellNr = k.BestellNr)
    ORDER BY k.Lagernummer, k.HKZ, k.BestellNr
END
GO
-- The articles that stand more than once in the same store (Lager_Konsistenz, "Doppelte anzeigen").
CREATE PROCEDURE [dbo].[Lager_DoppelCheck] @IN_Lager int
AS
BEGIN
    SET NOCOUNT ON
    SELECT k.Lagernummer, k.LagerArtikelIdent, k.ArtikelIdent, k.HKZ, k.BestellNr, k.Lagerbestand
    FROM LagerKopf k
    WHERE (@IN_Lager = -1 OR k.Lagernummer = @IN_Lager) AND ISNULL(k.Gelöscht, 0) = 0
      AND (SELECT COUNT(*) FROM LagerKopf d WHERE d.Lagernummer = k.Lagernummer AND d.HKZ = k.HKZ AND d.BestellNr = k.BestellNr AND ISNULL(d.Gelöscht, 0) = 0) > 1
    ORDER BY k.Lagernummer, k.HKZ, k.BestellNr, k.LagerArtikelIdent
END
GO
-- The stock heads for the export (Lager_ImportExport); @WhereStr is the form's condition on LagerKopf.
CREATE PROCEDURE [dbo].[Lager_GetExportDaten] @WhereStr nvarchar(max)
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @sql nvarchar(max)
    IF ISNULL(@WhereStr, N'') = N'' SET @WhereStr = N'1=1'
    SET @sql = N'SELECT LagerKopf.* FROM LagerKopf WHERE ISNULL(LagerKopf.Gelöscht, 0) = 0 AND (' + @WhereStr + N') ORDER BY LagerKopf.Lagernummer, LagerKopf.HKZ, LagerKopf.BestellNr'
    EXEC (@sql)
END
GO
-- Writes the average purchase price of the receipts since the last inventory into the article
-- master (Netto, per PreisPer units) for every stock article of a dealer, as
-- Lager_Funktionen.DurchschnittsEKInArtikelStammEintragen does for one.
CREATE PROCEDURE [dbo].[Lager_DurchEKBerechnen_AlleArtikel] @IN_HKZ varchar(4), @IN_LetzteInventur datetime
AS
BEGIN
    SET NOCOUNT ON
    CREATE TABLE #DurchEK (HKZ varchar(4), BestellNr varchar(30), DurchEK float)
    INSERT INTO #DurchEK (HKZ, BestellNr, DurchEK)
    SELECT k.HKZ, k.BestellNr, SUM(b.Zugang * b.EK_PREIS) / SUM(b.Zugang)
    FROM LagerBewegungsDaten b INNER JOIN LagerKopf k ON b.LagerArtikelIdent = k.LagerArtikelIdent
    WHERE k.HKZ = @IN_HKZ AND b.Zugang > 0 AND b.Eingangsdatum >= @IN_LetzteInventur
    GROUP BY k.HKZ, k.BestellNr
    UPDATE Artikel SET Netto = (SELECT d.DurchEK FROM #DurchEK d WHERE d.HKZ = Artikel.HKZ AND d.BestellNr = Artikel.BestellNr)
        * (CASE WHEN ISNULL(Artikel.PreisPer, 0) = 0 THEN 1 ELSE Artikel.PreisPer END)
    WHERE Artikel.HKZ = @IN_HKZ AND EXISTS (SELECT 1 FROM #DurchEK d WHERE d.HKZ = Artikel.HKZ AND d.BestellNr = Artikel.BestellNr AND ISNULL(d.DurchEK, 0) <> 0)
    DROP TABLE #DurchEK
END
GO
-- Lager_EKCheck: the dealer's articles (HKZ given as a number) whose purchase price in the master
-- (Netto per unit) differs by more than @ProzentAbweichnung percent from the average of the receipts
-- since the last inventory, into Lager_EKCheckTMP for the workstation.
CREATE PROCEDURE [dbo].[Lager_DurchEkCheck_Neu] @IN_HKZ int, @IN_LetzteInventur datetime, @ProzentAbweichnung float, @ProgID varchar(50)
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @HKZ varchar(10) = RIGHT('0000' + CAST(@IN_HKZ AS varchar(10)), 4)
    DELETE FROM Lager_EKCheckTMP WHERE ProgID = @ProgID
    INSERT INTO Lager_EKCheckTMP (ProgID, Aktualisieren, HKZ, Bestellnr, Text1, Text2, EKAlt, EkNeu, VkAlt)
    SELECT @ProgID, 0, x.HKZ, x.BestellNr, x.Text1, x.Text2, x.EKAlt, x.EkNeu, x.VKListe
    FROM (SELECT a.HKZ, a.BestellNr, a.Text1, a.Text2, a.VKListe,
                 ISNULL(a.Netto, 0) / (CASE WHEN ISNULL(a.PreisPer, 0) = 0 THEN 1 ELSE a.PreisPer END) AS EKAlt,
                 (SELECT SUM(b.Zugang * b.EK_PREIS) / SUM(b.Zugang) FROM LagerBewegungsDaten b INNER JOIN LagerKopf k ON b.LagerArtikelIdent = k.LagerArtikelIdent
                  WHERE k.HKZ = a.HKZ AND k.BestellNr = a.BestellNr AND b.Zugang > 0 AND b.Eingangsdatum >= @IN_LetzteInventur) AS EkNeu
          FROM Artikel a WHERE (a.HKZ = @HKZ OR a.HKZ = CAST(@IN_HKZ AS varchar(10))) AND ISNULL(a.Gelöscht, 0) = 0) x
    WHERE x.EkNeu IS NOT NULL AND ABS(x.EkNeu - x.EKAlt) > ABS(x.EKAlt) * ISNULL(@ProzentAbweichnung, 0) / 100
END
GO
-- Lager_VKCheck: the dealer's articles whose list price differs by more than @ProzentAbweichnung
-- percent from the one the markup bands (Artikel_Kalkulation_VKListe) give, into Lager_EKCheckTMP.
CREATE PROCEDURE [dbo].[Lager_VkCheck_Neu] @IN_HKZ int, @ProzentAbweichnung float, @ProgID varchar(50)
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @HKZ varchar(10) = RIGHT('0000' + CAST(@IN_HKZ AS varchar(10)), 4)
    DELETE FROM Lager_EKCheckTMP WHERE ProgID = @ProgID
    INSERT INTO Lager_EKCheckTMP (ProgID, Aktualisieren, HKZ, Bestellnr, Text1, Text2, EKAlt, VkAlt, VKNeu)
    SELECT @ProgID, 0, x.HKZ, x.BestellNr, x.Text1, x.Text2, x.EK, x.VkAlt, x.VKNeu
    FROM (SELECT a.HKZ, a.BestellNr, a.Text1, a.Text2, ISNULL(a.EK, 0) AS EK, ISNULL(a.VKListe, 0) AS VkAlt,
                 (SELECT TOP 1 ISNULL(a.EK, 0) * (1 + ISNULL(v.Aufschlag, 0) / 100) FROM Artikel_Kalkulation_VKListe v
                  WHERE v.PreisArt = 1 AND ISNULL(a.EK, 0) >= ISNULL(v.Von, 0) AND (ISNULL(v.Bis, 0) = 0 OR ISNULL(a.EK, 0) <= v.Bis) ORDER BY v.Von DESC) AS VKNeu
          FROM Artikel a WHERE (a.HKZ = @HKZ OR a.HKZ = CAST(@IN_HKZ AS varchar(10))) AND ISNULL(a.Gelöscht, 0) = 0) x
    WHERE x.VKNeu IS NOT NULL AND ABS(x.VKNeu - x.VkAlt) > ABS(x.VkAlt) * ISNULL(@ProzentAbweichnung, 0) / 100
END
GO
-- The fixed list price from the markup bands for one article (@IN_BestellNr) or all of a dealer
-- (''); with @IN_NeuenPreisSchreiben it is written (VKListe, VKListeFest). @OUT_VkListe: the one article's price.
CREATE PROCEDURE [dbo].[Lager_VK_PreiseNeuKalkulieren] @IN_HKZ varchar(4), @IN_BestellNr varchar(30), @IN_NeuenPreisSchreiben bit, @OUT_VkListe float OUTPUT
AS
BEGIN
    SET NOCOUNT ON
    CREATE TABLE #VK (Nummer int, VK float)
    INSERT INTO #VK (Nummer, VK)
    SELECT x.Nummer, x.VK FROM (SELECT a.Nummer,
           (SELECT TOP 1 ISNULL(a.EK, 0) * (1 + ISNULL(v.Aufschlag, 0) / 100) FROM Artikel_Kalkulation_VKListe v
            WHERE v.PreisArt = 1 AND ISNULL(a.EK, 0) >= ISNULL(v.Von, 0) AND (ISNULL(v.Bis, 0) = 0 OR ISNULL(a.EK, 0) <= v.Bis) ORDER BY v.Von DESC) AS VK
        FROM Artikel a WHERE a.HKZ = @IN_HKZ AND (ISNULL(@IN_BestellNr, '') = '' OR a.BestellNr = @IN_BestellNr) AND ISNULL(a.Gelöscht, 0) = 0) x
    WHERE x.VK IS NOT NULL
    SELECT @OUT_VkListe = ISNULL(MAX(VK), 0) FROM #VK
    IF ISNULL(@IN_BestellNr, '') = '' SET @OUT_VkListe = 0
    IF @IN_NeuenPreisSchreiben = 1
        UPDATE Artikel SET VKListe = (SELECT v.VK FROM #VK v WHERE v.Nummer = Artikel.Nummer), VKListeFest = 1, PreisAenderungsDatum = GETDATE()
        WHERE Nummer IN (SELECT Nummer FROM #VK)
    DROP TABLE #VK
END
GO
-- 055 project search (frmProjektauftragSuchen, the search on several threads): the part searches
-- NETAuftrag_ProjektKopfdatenSuchen (order head) and NETAuftrag_ProjektAdressdatenSuchen (the
-- order's addresses) put their hits, one row per order and word of the search term, into
-- TMPAuftragSucheTeil; NETAuftrag_EndeProjektSuche takes the orders in which every word was
-- found into TMPAuftragSucheErgebnis, with the bits of the fields that held a word (the bit
-- positions are the Tags of the form's field tree).
IF OBJECT_ID(N'dbo.TMPAuftragSucheTeil') IS NULL CREATE TABLE [dbo].[TMPAuftragSucheTeil] (
    [ProgID] VARCHAR(20) NOT NULL,
    [Teil] CHAR(1) NOT NULL,
    [AuftragNr] VARCHAR(10) NOT NULL,
    [WortNr] INT NOT NULL,
    [Adresse1Felder] INT NOT NULL DEFAULT 0,
    [Adresse2Felder] INT NOT NULL DEFAULT 0,
    [Adresse3Felder] INT NOT NULL DEFAULT 0,
    [Adresse4Felder] INT NOT NULL DEFAULT 0,
    [AuftragFelder] INT NOT NULL DEFAULT 0
);
GO
-- The result list of the search shows the trade (Gewerk) of each order.
ALTER TABLE TMPAuftragSucheErgebnis ADD [Gewerk] NVARCHAR(MAX) NULL
GO
-- Clears what a search of this program instance left behind in the part hits.
CREATE PROCEDURE [dbo].[NETAuftrag_InitProjektSuche] @ProgID varchar(50)
AS
BEGIN
    SET NOCOUNT ON
    DELETE FROM TMPAuftragSucheTeil WHERE ProgID = @ProgID
END
GO
-- The orders dated @VonDatum..@BisDatum (undated ones always) of order status @AuftragStatus (-1
-- any, 1000 the invoices) and of a processing status in the list "1;4;" (empty: any), holding
-- the article @EnthältHKZ/@EnthältBestellNr if given, whose head fields hold a word of
-- @Suchbegriff (words split at blanks, * as wildcard; an empty term or @InitResults takes all).
-- Bits: 1 number (and 22), 2 description, 3 clerk, 4 salesman, 5 site manager, 7 quotation no.,
-- 8 invoice no., 9 remark, 10 trade, 12 order status, 13 processing status.
CREATE PROCEDURE [dbo].[NETAuftrag_ProjektKopfdatenSuchen] @ProgID varchar(20), @Suchbegriff varchar(2000), @ListeBearbeitungsStatus varchar(2000),
    @AuftragStatus int, @EnthältHKZ varchar(10), @EnthältBestellNr varchar(20), @InitResults bit, @InitGrunddatenZwischentabelle bit,
    @VonDatum datetime, @BisDatum datetime
AS
BEGIN
    SET NOCOUNT ON
    IF @InitGrunddatenZwischentabelle = 1 DELETE FROM TMPAuftragSucheTeil WHERE ProgID = @ProgID AND Teil = 'K'
    DECLARE @Rest varchar(2000) = LTRIM(RTRIM(REPLACE(ISNULL(@Suchbegriff, ''), '*', '%'))), @Wort varchar(2000), @M varchar(2002), @Nr int = 0, @p int
    IF @InitResults = 1 SET @Rest = ''
    WHILE @Nr = 0 OR @Rest <> ''
    BEGIN
        SET @p = CHARINDEX(' ', @Rest)
        IF @p = 0 BEGIN SET @Wort = @Rest SET @Rest = '' END
        ELSE BEGIN SET @Wort = LEFT(@Rest, @p - 1) SET @Rest = LTRIM(SUBSTRING(@Rest, @p + 1, 2000)) END
        SET @Nr = @Nr + 1
        SET @M = '%' + @Wort + '%'
        INSERT INTO TMPAuftragSucheTeil (ProgID, Teil, AuftragNr, WortNr, AuftragFelder)
        SELECT @ProgID, 'K', s.AuftragNr, @Nr, s.F FROM (
            SELECT a.AuftragNr,
                CASE WHEN a.AuftragNr LIKE @M THEN 2097153 ELSE 0 END + CASE WHEN a.PROBEZ LIKE @M THEN 2 ELSE 0 END
                + CASE WHEN a.Sachbearbeiter LIKE @M THEN 4 ELSE 0 END + CASE WHEN a.[Verkäufer] LIKE @M THEN 8 ELSE 0 END
                + CASE WHEN a.Bauleiter LIKE @M THEN 16 ELSE 0 END + CASE WHEN a.AngebotNr LIKE @M THEN 64 ELSE 0 END
                + CASE WHEN a.RechnungNr LIKE @M THEN 128 ELSE 0 END + CASE WHEN a.Bemerkung LIKE @M THEN 256 ELSE 0 END
                + CASE WHEN a.Gewerk LIKE @M THEN 512 ELSE 0 END + CASE WHEN st.StatusText LIKE @M THEN 2048 ELSE 0 END
                + CASE WHEN b.Bezeichnung LIKE @M THEN 4096 ELSE 0 END AS F
            FROM Auftrag a LEFT JOIN Auftrag_Status st ON st.StatusNr = a.Status
                LEFT JOIN Auftrag_BearbeitungsStatus b ON b.BearbeitungsStatus = a.BearbeitungsStatus
            WHERE (a.Datum IS NULL OR (a.Datum >= @VonDatum AND a.Datum <= @BisDatum))
                AND (@AuftragStatus = -1 OR a.Status = @AuftragStatus OR (@AuftragStatus = 1000 AND a.Status IN (60, 70)))
                AND (ISNULL(@ListeBearbeitungsStatus, '') = '' OR ';' + @ListeBearbeitungsStatus LIKE '%;' + CAST(ISNULL(a.BearbeitungsStatus, -999) AS varchar(10)) + ';%')
                AND (ISNULL(@EnthältHKZ, '') = '' OR EXISTS (SELECT 1 FROM Auftrag_Positionen p WHERE p.AuftragNr = a.AuftragNr AND p.HKZ = @EnthältHKZ
                    AND (ISNULL(@EnthältBestellNr, '') = '' OR p.BestellNummer = @EnthältBestellNr)))) s
        WHERE s.F <> 0 AND NOT EXISTS (SELECT 1 FROM TMPAuftragSucheTeil t WHERE t.ProgID = @ProgID AND t.Teil = 'K' AND t.AuftragNr = s.AuftragNr AND t.WortNr = @Nr)
    END
END
GO
-- As the head search, over the order's addresses (Auftrag_Adr of order status 0: customer group
-- 21 = Adresse1, builder 1 = Adresse2, project 2 = Adresse3, postal address 22 = Adresse4).
-- Bits: 1 search name, 2 for the attention of, 3 salutation, 4 name 1, 5 name 2, 6 phone, 7 fax,
-- 8 street, 9 postcode, 10 town, 11 address number, 12 e-mail, 13 mobile.
CREATE PROCEDURE [dbo].[NETAuftrag_ProjektAdressdatenSuchen] @ProgID varchar(20), @Suchbegriff varchar(2000), @ListeBearbeitungsStatus varchar(2000),
    @AuftragStatus int, @EnthältHKZ varchar(10), @EnthältBestellNr varchar(20), @InitResults bit, @InitErgebnistabelle bit,
    @VonDatum datetime, @BisDatum datetime
AS
BEGIN
    SET NOCOUNT ON
    IF @InitErgebnistabelle = 1 DELETE FROM TMPAuftragSucheTeil WHERE ProgID = @ProgID AND Teil = 'A'
    DECLARE @Rest varchar(2000) = LTRIM(RTRIM(REPLACE(ISNULL(@Suchbegriff, ''), '*', '%'))), @Wort varchar(2000), @M varchar(2002), @Nr int = 0, @p int
    IF @InitResults = 1 SET @Rest = ''
    WHILE @Nr = 0 OR @Rest <> ''
    BEGIN
        SET @p = CHARINDEX(' ', @Rest)
        IF @p = 0 BEGIN SET @Wort = @Rest SET @Rest = '' END
        ELSE BEGIN SET @Wort = LEFT(@Rest, @p - 1) SET @Rest = LTRIM(SUBSTRING(@Rest, @p + 1, 2000)) END
        SET @Nr = @Nr + 1
        SET @M = '%' + @Wort + '%'
        INSERT INTO TMPAuftragSucheTeil (ProgID, Teil, AuftragNr, WortNr, Adresse1Felder, Adresse2Felder, Adresse3Felder, Adresse4Felder)
        SELECT @ProgID, 'A', x.AuftragNr, @Nr, MAX(CASE WHEN x.Gruppe = 21 THEN x.F ELSE 0 END), MAX(CASE WHEN x.Gruppe = 1 THEN x.F ELSE 0 END),
            MAX(CASE WHEN x.Gruppe = 2 THEN x.F ELSE 0 END), MAX(CASE WHEN x.Gruppe = 22 THEN x.F ELSE 0 END)
        FROM (
            SELECT ad.AuftragNr, ad.Gruppe,
                CASE WHEN ad.SuchName LIKE @M THEN 1 ELSE 0 END + CASE WHEN ad.[zuHänden] LIKE @M THEN 2 ELSE 0 END
                + CASE WHEN ad.Anrede LIKE @M THEN 4 ELSE 0 END + CASE WHEN ad.Name1 LIKE @M THEN 8 ELSE 0 END
                + CASE WHEN ad.Name2 LIKE @M THEN 16 ELSE 0 END + CASE WHEN ad.Telefon LIKE @M THEN 32 ELSE 0 END
                + CASE WHEN ad.Fax LIKE @M THEN 64 ELSE 0 END + CASE WHEN ad.[Straße] LIKE @M THEN 128 ELSE 0 END
                + CASE WHEN ad.PLZ LIKE @M THEN 256 ELSE 0 END + CASE WHEN ad.Ort LIKE @M THEN 512 ELSE 0 END
                + CASE WHEN CAST(ad.AdrNummer AS varchar(20)) LIKE @M THEN 1024 ELSE 0 END + CASE WHEN ad.eMail LIKE @M THEN 2048 ELSE 0 END
                + CASE WHEN ad.Handy LIKE @M THEN 4096 ELSE 0 END AS F
            FROM Auftrag_Adr ad INNER JOIN Auftrag a ON a.AuftragNr = ad.AuftragNr
            WHERE ad.AuftragStatus = 0 AND ad.Gruppe IN (21, 1, 2, 22)
                AND (a.Datum IS NULL OR (a.Datum >= @VonDatum AND a.Datum <= @BisDatum))
                AND (@AuftragStatus = -1 OR a.Status = @AuftragStatus OR (@AuftragStatus = 1000 AND a.Status IN (60, 70)))
                AND (ISNULL(@ListeBearbeitungsStatus, '') = '' OR ';' + @ListeBearbeitungsStatus LIKE '%;' + CAST(ISNULL(a.BearbeitungsStatus, -999) AS varchar(10)) + ';%')
                AND (ISNULL(@EnthältHKZ, '') = '' OR EXISTS (SELECT 1 FROM Auftrag_Positionen p WHERE p.AuftragNr = a.AuftragNr AND p.HKZ = @EnthältHKZ
                    AND (ISNULL(@EnthältBestellNr, '') = '' OR p.BestellNummer = @EnthältBestellNr)))) x
        WHERE NOT EXISTS (SELECT 1 FROM TMPAuftragSucheTeil t WHERE t.ProgID = @ProgID AND t.Teil = 'A' AND t.AuftragNr = x.AuftragNr AND t.WortNr = @Nr)
        GROUP BY x.AuftragNr
        HAVING MAX(x.F) <> 0
    END
END
GO
-- Ends a search step: the orders of the part hits in which every word of @Suchbegriff was found
-- (in the head or an address) go into TMPAuftragSucheErgebnis with their list fields, the field
-- bits of all hits are ORed in, and the part hits are cleared for the next step.
CREATE PROCEDURE [dbo].[NETAuftrag_EndeProjektSuche] @ProgID varchar(4000), @Suchbegriff varchar(4000)
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @Rest varchar(4000) = LTRIM(RTRIM(ISNULL(@Suchbegriff, ''))), @Anzahl int = 0, @p int, @i int = 1
    WHILE @Rest <> ''
    BEGIN
        SET @p = CHARINDEX(' ', @Rest)
        IF @p = 0 SET @Rest = '' ELSE SET @Rest = LTRIM(SUBSTRING(@Rest, @p + 1, 4000))
        SET @Anzahl = @Anzahl + 1
    END
    INSERT INTO TMPAuftragSucheErgebnis (ProgID, Herkunft, AuftragNr, Datum, AuftragStatus, StatusText, Bezeichnung, Gewerk,
        SuchnameAdr1, SuchnameAdr2, SuchnameAdr3, SuchnameAdr4, AngebotNr, RechnungNr, ABRechnungNr, Sachbearbeiter, Bauleiter, [Verkäufer],
        DruckDatumAngebot, DruckDatumAuftrag, DruckDatumRechnung, DruckDatumABRechnung,
        Adresse1Felder, Adresse2Felder, Adresse3Felder, Adresse4Felder, AuftragFelder, DatumFelder, BearbeitungsStatus, SuchbegriffeGefunden)
    SELECT @ProgID, 'P', a.AuftragNr, a.Datum, a.Status, st.StatusText, a.PROBEZ, a.Gewerk,
        (SELECT MAX(ad.SuchName) FROM Auftrag_Adr ad WHERE ad.AuftragNr = a.AuftragNr AND ad.AuftragStatus = 0 AND ad.Gruppe = 21),
        (SELECT MAX(ad.SuchName) FROM Auftrag_Adr ad WHERE ad.AuftragNr = a.AuftragNr AND ad.AuftragStatus = 0 AND ad.Gruppe = 1),
        (SELECT MAX(ad.SuchName) FROM Auftrag_Adr ad WHERE ad.AuftragNr = a.AuftragNr AND ad.AuftragStatus = 0 AND ad.Gruppe = 2),
        (SELECT MAX(ad.SuchName) FROM Auftrag_Adr ad WHERE ad.AuftragNr = a.AuftragNr AND ad.AuftragStatus = 0 AND ad.Gruppe = 22),
        a.AngebotNr, a.RechnungNr, (SELECT MAX(r.RechnungNr) FROM Auftrag_Rechnungen r WHERE r.Rechnung_AuftragNr = a.AuftragNr),
        a.Sachbearbeiter, a.Bauleiter, a.[Verkäufer],
        (SELECT MAX(d.DruckDatum) FROM Auftrag_Druckdatum d WHERE d.AuftragNr = a.AuftragNr AND d.Status = 20),
        (SELECT MAX(d.DruckDatum) FROM Auftrag_Druckdatum d WHERE d.AuftragNr = a.AuftragNr AND d.Status = 40),
        (SELECT MAX(d.DruckDatum) FROM Auftrag_Druckdatum d WHERE d.AuftragNr = a.AuftragNr AND d.Status = 70),
        (SELECT MAX(d.DruckDatum) FROM Auftrag_Druckdatum d WHERE d.AuftragNr = a.AuftragNr AND d.Status = 60),
        0, 0, 0, 0, 0, 0, a.BearbeitungsStatus, t.Anzahl
    FROM (SELECT AuftragNr, COUNT(DISTINCT WortNr) AS Anzahl FROM TMPAuftragSucheTeil WHERE ProgID = @ProgID GROUP BY AuftragNr) t
        INNER JOIN Auftrag a ON a.AuftragNr = t.AuftragNr LEFT JOIN Auftrag_Status st ON st.StatusNr = a.Status
    WHERE t.Anzahl >= @Anzahl
        AND NOT EXISTS (SELECT 1 FROM TMPAuftragSucheErgebnis e WHERE e.ProgID = @ProgID AND e.Herkunft = 'P' AND e.AuftragNr = a.AuftragNr)
    IF @Anzahl = 0 SET @Anzahl = 1
    WHILE @i <= @Anzahl
    BEGIN
        UPDATE TMPAuftragSucheErgebnis SET
            Adresse1Felder = Adresse1Felder | ISNULL((SELECT t.Adresse1Felder FROM TMPAuftragSucheTeil t WHERE t.ProgID = @ProgID AND t.Teil = 'A' AND t.WortNr = @i AND t.AuftragNr = TMPAuftragSucheErgebnis.AuftragNr), 0),
            Adresse2Felder = Adresse2Felder | ISNULL((SELECT t.Adresse2Felder FROM TMPAuftragSucheTeil t WHERE t.ProgID = @ProgID AND t.Teil = 'A' AND t.WortNr = @i AND t.AuftragNr = TMPAuftragSucheErgebnis.AuftragNr), 0),
            Adresse3Felder = Adresse3Felder | ISNULL((SELECT t.Adresse3Felder FROM TMPAuftragSucheTeil t WHERE t.ProgID = @ProgID AND t.Teil = 'A' AND t.WortNr = @i AND t.AuftragNr = TMPAuftragSucheErgebnis.AuftragNr), 0),
            Adresse4Felder = Adresse4Felder | ISNULL((SELECT t.Adresse4Felder FROM TMPAuftragSucheTeil t WHERE t.ProgID = @ProgID AND t.Teil = 'A' AND t.WortNr = @i AND t.AuftragNr = TMPAuftragSucheErgebnis.AuftragNr), 0),
            AuftragFelder = AuftragFelder | ISNULL((SELECT t.AuftragFelder FROM TMPAuftragSucheTeil t WHERE t.ProgID = @ProgID AND t.Teil = 'K' AND t.WortNr = @i AND t.AuftragNr = TMPAuftragSucheErgebnis.AuftragNr), 0)
        WHERE ProgID = @ProgID AND Herkunft = 'P'
        SET @i = @i + 1
    END
    DELETE FROM TMPAuftragSucheTeil WHERE ProgID = @ProgID
END
GO
-- 023 Regie lines (Positionsdaten.LaufendeNummerBesetzen, before a line of the order is put in):
-- the next running number and counter (Zähler) of the order, and the next position number
-- ("001", "002", ...; 1000 and above unpadded) if @IN_PosNrBesetzen, else empty.
CREATE PROCEDURE [dbo].[Regie_LaufendeNummerBesetzen] @IN_KopfNummer varchar(10), @IN_PosNrBesetzen bit,
    @Out_LaufendeNummer int OUTPUT, @Out_PositionsNummer nvarchar(15) OUTPUT, @Out_Zähler int OUTPUT
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @Pos int
    SELECT @Out_LaufendeNummer = ISNULL(MAX(LaufendeNummer), 0) + 1, @Out_Zähler = ISNULL(MAX([Zähler]), 0) + 1,
        @Pos = ISNULL(MAX(TRY_CAST(PositionsNummer AS int)), 0) + 1
    FROM KleinteilElemente WHERE KopfNummer = @IN_KopfNummer
    SET @Out_PositionsNummer = CASE WHEN ISNULL(@IN_PosNrBesetzen, 0) = 0 THEN N''
        WHEN @Pos < 1000 THEN RIGHT(N'00' + CAST(@Pos AS nvarchar(15)), 3) ELSE CAST(@Pos AS nvarchar(15)) END
END
GO
-- 023 Positionsdaten.Verschieben: moves the lines of the order from running number @IN_AbLfdnr on
-- by @IN_AnzahlZeilen, so that many lines can go in before them (two steps keep the key unique).
CREATE PROCEDURE [dbo].[Regie_VerschiebenAbLfdNr] @IN_KopfNummer varchar(10), @IN_AbLfdnr int, @IN_AnzahlZeilen int
AS
BEGIN
    SET NOCOUNT ON
    UPDATE KleinteilElemente SET LaufendeNummer = -(LaufendeNummer + @IN_AnzahlZeilen)
    WHERE KopfNummer = @IN_KopfNummer AND LaufendeNummer >= @IN_AbLfdnr
    UPDATE KleinteilElemente SET LaufendeNummer = -LaufendeNummer
    WHERE KopfNummer = @IN_KopfNummer AND LaufendeNummer < 0
END
GO
-- 023 Berechnungen.VorgangSummeBerechnen (order totals, surcharge and discount lines): the sum of
-- the lines of the order with a counter (Zähler) from @IN_VonPos to @IN_BisPos, the line being
-- worked on (@IN_AktuelleLaufendeNummer) left out; a line is quantity x price (Vk1 if
-- @IN_VKwaehlen = 1, else Vk2) x (100 + discount) / 100 (a discount is stored negative). Labour
-- are the "LP" lines, material all but labour and surcharges ("ZU", "ZS"); @Out_TextPos names the
-- positions of the range ("Pos. 001 - 004").
CREATE PROCEDURE [dbo].[Regie_ZuschlägeBerechnen] @IN_KopfNummer varchar(10), @IN_VonPos int, @IN_BisPos int, @IN_VKwaehlen int,
    @IN_AktuelleLaufendeNummer int, @IN_PaketEinzelPreis float,
    @Out_TextPos nvarchar(40) OUTPUT, @Out_Meldung nvarchar(200) OUTPUT, @Out_Result float OUTPUT, @Out_Material float OUTPUT, @Out_Lohn float OUTPUT
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @VonNr nvarchar(15), @BisNr nvarchar(15)
    SELECT @Out_Result = ISNULL(SUM(w.Wert), 0),
        @Out_Lohn = ISNULL(SUM(CASE WHEN w.Kennziffer = 'LP' THEN w.Wert ELSE 0 END), 0),
        @Out_Material = ISNULL(SUM(CASE WHEN ISNULL(w.Kennziffer, '') IN ('LP', 'ZU', 'ZS') THEN 0 ELSE w.Wert END), 0),
        @VonNr = MIN(w.PositionsNummer), @BisNr = MAX(w.PositionsNummer)
    FROM (SELECT e.Kennziffer, e.PositionsNummer,
            ISNULL(e.Stueck, 0) * ISNULL(CASE WHEN @IN_VKwaehlen = 1 THEN e.Vk1 ELSE e.Vk2 END, 0) * (100 + ISNULL(e.Rabatt, 0)) / 100 AS Wert
        FROM KleinteilElemente e
        WHERE e.KopfNummer = @IN_KopfNummer AND e.[Zähler] BETWEEN @IN_VonPos AND @IN_BisPos
            AND e.LaufendeNummer <> ISNULL(@IN_AktuelleLaufendeNummer, 0)) w
    SET @Out_TextPos = LEFT(N'Pos. ' + ISNULL(@VonNr, N'') + CASE WHEN @BisNr <> @VonNr THEN N' - ' + @BisNr ELSE N'' END, 40)
    SET @Out_Meldung = CASE WHEN @IN_VonPos > @IN_BisPos THEN N'Die Von-Position liegt hinter der Bis-Position.' ELSE N'' END
END
GO
-- Regie order totals and gross profit (014 KDRegieProviderBasis.GetVorgangGesamt, customer
-- service and customer information; 023 AllgemeineFunktionen.SummenEinesVorgangsBerechnen): the
-- lines valued as in Regie_ZuschlägeBerechnen, purchase values quantity x Ek; each surcharge line
-- ("ZU", "ZS") is shared out on labour and material in the ratio of its range; the gross profit is
-- the total less the purchase values, per hour of the labour lines (a unit "Min..." counts 1/60).
CREATE PROCEDURE [dbo].[Regie_Rohertrag] @IN_KopfNummer varchar(10), @IN_VKwaehlen int,
    @Out_Gesamt float OUTPUT, @Out_Lohn_Verkauf float OUTPUT, @Out_Lohn_Einkauf float OUTPUT, @Out_Material_Verkauf float OUTPUT,
    @Out_Material_Einkauf float OUTPUT, @Out_Zuschlag_Verkauf float OUTPUT, @Out_Lohn_Zuschlag float OUTPUT, @Out_Material_Zuschlag float OUTPUT,
    @Out_Rohertrag float OUTPUT, @Out_Rohertrag_Stunde float OUTPUT
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @Stunden float
    SELECT e.[Zähler], e.VonPos, e.BisPos, CASE WHEN e.Kennziffer = 'LP' THEN 'L' WHEN ISNULL(e.Kennziffer, '') IN ('ZU', 'ZS') THEN 'Z' ELSE 'M' END AS Art,
        ISNULL(e.Stueck, 0) * ISNULL(CASE WHEN @IN_VKwaehlen = 1 THEN e.Vk1 ELSE e.Vk2 END, 0) * (100 + ISNULL(e.Rabatt, 0)) / 100 AS Verkauf,
        ISNULL(e.Stueck, 0) * ISNULL(e.Ek, 0) AS Einkauf,
        CASE WHEN e.Kennziffer = 'LP' THEN CASE WHEN e.MengenEinheit LIKE 'Min%' THEN ISNULL(e.Stueck, 0) / 60 ELSE ISNULL(e.Stueck, 0) END ELSE 0 END AS Stunden
    INTO #RegieWerte FROM KleinteilElemente e WHERE e.KopfNummer = @IN_KopfNummer
    SELECT @Out_Gesamt = ISNULL(SUM(Verkauf), 0),
        @Out_Lohn_Verkauf = ISNULL(SUM(CASE WHEN Art = 'L' THEN Verkauf ELSE 0 END), 0),
        @Out_Lohn_Einkauf = ISNULL(SUM(CASE WHEN Art = 'L' THEN Einkauf ELSE 0 END), 0),
        @Out_Material_Verkauf = ISNULL(SUM(CASE WHEN Art = 'M' THEN Verkauf ELSE 0 END), 0),
        @Out_Material_Einkauf = ISNULL(SUM(CASE WHEN Art = 'M' THEN Einkauf ELSE 0 END), 0),
        @Out_Zuschlag_Verkauf = ISNULL(SUM(CASE WHEN Art = 'Z' THEN Verkauf ELSE 0 END), 0),
        @Stunden = ISNULL(SUM(Stunden), 0)
    FROM #RegieWerte
    SELECT @Out_Lohn_Zuschlag = ISNULL(SUM(CASE WHEN s.L + s.M <> 0 THEN s.Verkauf * s.L / (s.L + s.M) ELSE 0 END), 0)
    FROM (SELECT z.Verkauf,
            ISNULL((SELECT SUM(w.Verkauf) FROM #RegieWerte w WHERE w.Art = 'L' AND w.[Zähler] BETWEEN z.VonPos AND z.BisPos), 0) AS L,
            ISNULL((SELECT SUM(w.Verkauf) FROM #RegieWerte w WHERE w.Art = 'M' AND w.[Zähler] BETWEEN z.VonPos AND z.BisPos), 0) AS M
        FROM #RegieWerte z WHERE z.Art = 'Z') s
    SET @Out_Material_Zuschlag = @Out_Zuschlag_Verkauf - @Out_Lohn_Zuschlag
    SET @Out_Rohertrag = @Out_Gesamt - @Out_Lohn_Einkauf - @Out_Material_Einkauf
    SET @Out_Rohertrag_Stunde = CASE WHEN @Stunden <> 0 THEN @Out_Rohertrag / @Stunden ELSE 0 END
    DROP TABLE #RegieWerte
END
GO
-- Measured values of the customer service (014 KDMesswerteProvider, 006 measurement screens): one
-- row per measurement below a measurement node (KD_Baum type 3) of a plant.
IF OBJECT_ID(N'dbo.KD_Meßwerte') IS NULL CREATE TABLE [dbo].[KD_Meßwerte] (
    [MeßwerteID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [BaumID] INT NOT NULL, [Datum] DATETIME NULL, [Brennstoff] TINYINT NULL,
    [Abgastemperatur] FLOAT NULL, [Raumtemperatur] FLOAT NULL, [Kohlendioxyd] FLOAT NULL, [Sauerstoff] FLOAT NULL, [Rußzahl] TINYINT NULL,
    [Kohlenmonoxyd] FLOAT NULL, [Stickstoffmonoxyd] FLOAT NULL, [Abgasverlust] FLOAT NULL, [Wirkungsgrad] FLOAT NULL, [Bemerkung] NVARCHAR(MAX) NULL,
    [Feld13] DECIMAL(18, 4) NULL, [Feld14] DECIMAL(18, 4) NULL, [Feld15] DECIMAL(18, 4) NULL, [Feld16] DECIMAL(18, 4) NULL,
    [Feld17] DECIMAL(18, 4) NULL, [Feld18] DECIMAL(18, 4) NULL, [Feld19] DECIMAL(18, 4) NULL, [Feld20] DECIMAL(18, 4) NULL,
    [Feld21] DECIMAL(18, 4) NULL, [Feld22] DECIMAL(18, 4) NULL, [Feld23] DECIMAL(18, 4) NULL, [Feld24] DECIMAL(18, 4) NULL)
GO
-- 092 print engine (clsBaseLLDatenProvider, the functions Ausstattung/AusstattungVonBis): field
-- @FeldNr (0 the description, n the column Feldn) of line @Zeile of the equipment of plant
-- @AusstattungsNr, which stands in the table of the plant's macro (KD_Ausstattung007 for macro 7);
-- empty if there is none or the macro has no such column.
CREATE PROCEDURE [dbo].[KD_GetAusstattungsFeld] @AusstattungsNr int, @Zeile int, @FeldNr int, @Feld nvarchar(max) OUTPUT
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @Makro int = (SELECT MakroID FROM KD_Anlagen WHERE AnlageID = @AusstattungsNr), @Tab nvarchar(128), @sql nvarchar(max), @Wert nvarchar(max)
    SET @Feld = N''
    IF @Makro IS NULL RETURN
    SET @Tab = N'KD_Ausstattung' + CASE WHEN @Makro < 1000 THEN RIGHT(N'00' + CAST(@Makro AS nvarchar(10)), 3) ELSE CAST(@Makro AS nvarchar(10)) END
    IF OBJECT_ID(@Tab) IS NULL OR (@FeldNr <> 0 AND NOT EXISTS (SELECT 1 FROM KD_MakrosSpalten WHERE MakroID = @Makro AND SpaltenNr = @FeldNr)) RETURN
    SET @sql = N'SELECT @F = CAST([' + CASE WHEN @FeldNr = 0 THEN N'Bezeichnung' ELSE N'Feld' + CAST(@FeldNr AS nvarchar(10)) END
        + N'] AS nvarchar(max)) FROM [' + @Tab + N'] WHERE AnlageID = @A AND ZeilenNr = @Z'
    EXEC sp_executesql @sql, N'@A int, @Z int, @F nvarchar(max) OUTPUT', @A = @AusstattungsNr, @Z = @Zeile, @F = @Wert OUTPUT
    SET @Feld = ISNULL(@Wert, N'')
END
GO
-- 092 print engine (function Messwert): the column @FeldName of the latest measurement of the
-- plant node @ParentID (its measurement nodes, or the node itself); empty if there is none.
CREATE PROCEDURE [dbo].[KD_GetMesswertFeld] @ParentID int, @FeldName nvarchar(max), @Feld nvarchar(max) OUTPUT
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @sql nvarchar(max), @Wert nvarchar(max)
    SET @sql = N'SELECT TOP 1 @F = CAST([' + REPLACE(@FeldName, N']', N']]') + N'] AS nvarchar(max)) FROM KD_Meßwerte WHERE BaumID = @P'
        + N' OR BaumID IN (SELECT BaumID FROM KD_Baum WHERE ParentID = @P AND Typ = 3) ORDER BY Datum DESC, MeßwerteID DESC'
    EXEC sp_executesql @sql, N'@P int, @F nvarchar(max) OUTPUT', @P = @ParentID, @F = @Wert OUTPUT
    SET @Feld = ISNULL(@Wert, N'')
END
GO
-- 092 print engine (function VertragZuAusstattung): the contracts below plant @AusstattungsNr.
CREATE PROCEDURE [dbo].[KD_GetVertragsFelder] @AusstattungsNr int
AS
BEGIN
    SET NOCOUNT ON
    SELECT kv.* FROM KD_Anlagen ka INNER JOIN KD_Baum kba ON kba.ObjektID = ka.AnlageID AND kba.Typ = 2
        INNER JOIN KD_Baum kbv ON kbv.ParentID = kba.BaumID AND kbv.Typ = 5 INNER JOIN KD_Vertraege kv ON kv.VertragsID = kbv.ObjektID
    WHERE ka.AnlageID = @AusstattungsNr
    ORDER BY kv.VertragsID
END
GO
-- 092 print texts (frmEingabeDruckStandardTextBez, evrovanDruckStandardTexte): a text set is the
-- rows "DRK_<ID>_<LKZ>" of Auftrag_StandardTexte_Details and its name in Auftrag_StandardTexte.
-- Copy: set @QuellLKZ becomes (or replaces) set @ZielLKZ named @ZielBez.
CREATE PROCEDURE [dbo].[NETAuftragDrucken_CopyVorgabeStrings] @QuellLKZ nvarchar(5), @ZielLKZ nvarchar(5), @ZielBez nvarchar(50)
AS
BEGIN
    SET NOCOUNT ON
    IF @QuellLKZ = @ZielLKZ RETURN
    DELETE FROM Auftrag_StandardTexte_Details WHERE LEFT(Feldname, 4) = N'DRK_' AND RIGHT(Feldname, LEN(@ZielLKZ) + 1) = N'_' + @ZielLKZ
    INSERT INTO Auftrag_StandardTexte_Details (Feldname, Wert)
    SELECT LEFT(Feldname, LEN(Feldname) - LEN(@QuellLKZ)) + @ZielLKZ, Wert FROM Auftrag_StandardTexte_Details
    WHERE LEFT(Feldname, 4) = N'DRK_' AND RIGHT(Feldname, LEN(@QuellLKZ) + 1) = N'_' + @QuellLKZ
    IF EXISTS (SELECT 1 FROM Auftrag_StandardTexte WHERE ID = @ZielLKZ)
        UPDATE Auftrag_StandardTexte SET Bezeichnung = @ZielBez WHERE ID = @ZielLKZ
    ELSE
        INSERT INTO Auftrag_StandardTexte (ID, Bezeichnung) VALUES (@ZielLKZ, @ZielBez)
END
GO
-- Delete: the texts and the name of set @LKZ (the standard set SDE stays).
CREATE PROCEDURE [dbo].[NETAuftragDrucken_DeleteVorgabeStrings] @LKZ nvarchar(5)
AS
BEGIN
    SET NOCOUNT ON
    IF @LKZ = N'SDE' RETURN
    DELETE FROM Auftrag_StandardTexte_Details WHERE LEFT(Feldname, 4) = N'DRK_' AND RIGHT(Feldname, LEN(@LKZ) + 1) = N'_' + @LKZ
    DELETE FROM Auftrag_StandardTexte WHERE ID = @LKZ
END
GO

-- 002 time recording: the tables its booking, schedule and allowance code reads and writes
-- (columns from the part's queries), and the GPS position and work values of a mobile booking.
IF OBJECT_ID(N'dbo.ZF_Modelle_SollMonatsArbeitszeiten') IS NULL CREATE TABLE ZF_Modelle_SollMonatsArbeitszeiten (
    ModellID int IDENTITY(1,1) NOT NULL PRIMARY KEY, Bezeichnung nvarchar(100) NULL,
    StandardWochenModellID int NULL, FlexModell bit NOT NULL DEFAULT 0)
GO
IF OBJECT_ID(N'dbo.ZeitErf_WochenModellIntervall') IS NULL CREATE TABLE ZeitErf_WochenModellIntervall (
    WochenModellIntervallID int IDENTITY(1,1) NOT NULL PRIMARY KEY, WochenModellID int NULL,
    VonKW int NULL, BisKW int NULL, Jahr int NULL, ObjID int NULL, ObjTyp int NULL, Jaehrlich bit NOT NULL DEFAULT 0)
GO
IF OBJECT_ID(N'dbo.ZeitErf_TagesAbweichung') IS NULL CREATE TABLE ZeitErf_TagesAbweichung (
    TagesAbweichungID int IDENTITY(1,1) NOT NULL PRIMARY KEY, Datum datetime NULL, Beginn datetime NULL, Ende datetime NULL,
    Pause float NULL, ObjID int NULL, ObjTyp int NULL, KategorieID int NULL, TagesID int NULL, ZeitenWerteID int NULL)
GO
IF OBJECT_ID(N'dbo.ZeitErf_Ausloese') IS NULL CREATE TABLE ZeitErf_Ausloese (
    AusloeseID int IDENTITY(1,1) NOT NULL PRIMARY KEY, AusloeseNr int NULL, Bezeichnung nvarchar(100) NULL, Betrag float NULL)
GO
-- The allowances booked for an employee; ID is the number the booking hands back (SatzID holds it too).
IF OBJECT_ID(N'dbo.ZF_Personal_Ausloese') IS NULL CREATE TABLE ZF_Personal_Ausloese (
    ID int IDENTITY(1,1) NOT NULL PRIMARY KEY, SatzID int NULL, AdrGruppe int NULL, AdrNummer int NULL, BuchungsDatum datetime NULL,
    Art varchar(1) NULL, ProjektNr varchar(50) NULL, Kostenstelle varchar(50) NULL, AusloeseID int NULL, Ausloese float NULL,
    Bemerkung nvarchar(max) NULL, Erfasser nvarchar(50) NULL)
GO
ALTER TABLE ZF_Personal_Zeiten ADD Arbeitswerte float NULL, PosLat float NULL, PosLng float NULL
GO

-- ZeitErf_ZeitenBuchen (002 ZeitErfBuchen, MobileZeiten): writes one time of an employee, a new row for
-- @SatzID -1 or the row @SatzID, and hands back its SatzID. An allowance (@Typ 1) goes to ZF_Personal_Ausloese
-- with the amount entered (or the allowance's own amount); leave and sickness are the cost centres of cost type 3 and 4;
-- @Typ 2 is time off in lieu, 3 paid overtime. Without an hourly wage the employee's is taken.
-- @NeueSatzID/@KeinErgebnis serve the crew and block bookings, which collect the numbers themselves.
CREATE PROCEDURE [dbo].[ZeitErf_ZeitenBuchen] @RechnerID nvarchar(100) = NULL, @UserID nvarchar(50) = NULL, @SatzID int = -1, @Datum datetime,
    @ZeitVon datetime = NULL, @ZeitBis datetime = NULL, @Mitarbeiter int, @Gruppe int = 4, @Arbeitszeit float = 0, @Lohn float = 0,
    @Lohnart int = 0, @Pause float = 0, @Multi float = 1, @Bemerkung nvarchar(max) = NULL, @AzModell int = 0, @Art varchar(1) = NULL,
    @ProjektNr varchar(50) = NULL, @KST varchar(50) = NULL, @UEStd float = 0, @Typ int = 0, @ÜKat int = 0, @Tage float = 0,
    @AusloeseID int = -1, @AW float = NULL, @PosLng float = NULL, @PosLat float = NULL, @NeueSatzID int = NULL OUTPUT, @KeinErgebnis bit = 0
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @Tag datetime = CONVERT(datetime, CONVERT(date, @Datum))
    IF @Typ = 1
    BEGIN
        DECLARE @Betrag float = @Lohn
        IF ISNULL(@Betrag, 0) = 0 SELECT @Betrag = Betrag FROM ZeitErf_Ausloese WHERE AusloeseID = @AusloeseID
        IF @SatzID > 0 AND EXISTS (SELECT ID FROM ZF_Personal_Ausloese WHERE ID = @SatzID)
        BEGIN
            UPDATE ZF_Personal_Ausloese SET AdrGruppe = @Gruppe, AdrNummer = @Mitarbeiter, BuchungsDatum = @Tag, Art = @Art, ProjektNr = @ProjektNr,
                Kostenstelle = @KST, AusloeseID = @AusloeseID, Ausloese = @Betrag, Bemerkung = @Bemerkung, Erfasser = @UserID WHERE ID = @SatzID
            SET @NeueSatzID = @SatzID
        END
        ELSE
        BEGIN
            INSERT INTO ZF_Personal_Ausloese (AdrGruppe, AdrNummer, BuchungsDatum, Art, ProjektNr, Kostenstelle, AusloeseID, Ausloese, Bemerkung, Erfasser)
            VALUES (@Gruppe, @Mitarbeiter, @Tag, @Art, @ProjektNr, @KST, @AusloeseID, @Betrag, @Bemerkung, @UserID)
            SET @NeueSatzID = SCOPE_IDENTITY()
            UPDATE ZF_Personal_Ausloese SET SatzID = ID WHERE ID = @NeueSatzID
        END
    END
    ELSE
    BEGIN
        DECLARE @Kostenart int = 0, @LohnEinzel float = @Lohn
        SELECT @Kostenart = ISNULL(Kostenart, 0) FROM Kostenstellen WHERE KostenStelle = @KST
        IF ISNULL(@LohnEinzel, 0) = 0 SELECT @LohnEinzel = LohnkostenProStunde FROM Adressen WHERE Gruppe = @Gruppe AND Nummer = @Mitarbeiter
        IF @SatzID > 0 AND EXISTS (SELECT SatzID FROM ZF_Personal_Zeiten WHERE SatzID = @SatzID)
        BEGIN
            UPDATE ZF_Personal_Zeiten SET AdrGruppe = @Gruppe, AdrNummer = @Mitarbeiter, BuchungsDatum = @Tag, Art = @Art, ProjektNr = @ProjektNr,
                Von = @ZeitVon, Bis = @ZeitBis, Pause = @Pause, Menge = @Arbeitszeit, Multi = @Multi, LohnkostenEinzel = @LohnEinzel,
                Kostenstelle = @KST, Lohnart = CAST(@Lohnart AS varchar(50)), Bemerkung = @Bemerkung, Erfasser = @UserID,
                Krank = CASE WHEN @Kostenart = 4 THEN 1 ELSE 0 END, Urlaub = CASE WHEN @Kostenart = 3 THEN 1 ELSE 0 END,
                ZA = CASE WHEN @Typ = 2 THEN 1 ELSE 0 END, Überstunden = CASE WHEN ISNULL(@UEStd, 0) <> 0 THEN 1 ELSE 0 END,
                ÜStdBezahlt = CASE WHEN @Typ = 3 THEN 1 ELSE 0 END, ÜKat = ISNULL(@ÜKat, 0), Tag = @Tage, Typ = @Typ, AusloeseID = @AusloeseID,
                ZeitErfSonderTypen = @Typ, AZModell = @AzModell, Arbeitswerte = ISNULL(@AW, Arbeitswerte),
                PosLat = ISNULL(@PosLat, PosLat), PosLng = ISNULL(@PosLng, PosLng)
            WHERE SatzID = @SatzID
            SET @NeueSatzID = @SatzID
        END
        ELSE
        BEGIN
            INSERT INTO ZF_Personal_Zeiten (AdrGruppe, AdrNummer, BuchungsDatum, Art, ProjektNr, Von, Bis, Pause, Menge, Multi, LohnkostenEinzel,
                Kostenstelle, Lohnart, Bemerkung, Erfasser, Krank, Urlaub, ZA, Überstunden, ÜStdBezahlt, ÜKat, Tag, Typ, AusloeseID,
                ZeitErfSonderTypen, AZModell, Arbeitswerte, PosLat, PosLng)
            VALUES (@Gruppe, @Mitarbeiter, @Tag, @Art, @ProjektNr, @ZeitVon, @ZeitBis, @Pause, @Arbeitszeit, @Multi, @LohnEinzel,
                @KST, CAST(@Lohnart AS varchar(50)), @Bemerkung, @UserID, CASE WHEN @Kostenart = 4 THEN 1 ELSE 0 END,
                CASE WHEN @Kostenart = 3 THEN 1 ELSE 0 END, CASE WHEN @Typ = 2 THEN 1 ELSE 0 END,
                CASE WHEN ISNULL(@UEStd, 0) <> 0 THEN 1 ELSE 0 END, CASE WHEN @Typ = 3 THEN 1 ELSE 0 END, ISNULL(@ÜKat, 0), @Tage, @Typ,
                @AusloeseID, @Typ, @AzModell, @AW, @PosLat, @PosLng)
            SET @NeueSatzID = SCOPE_IDENTITY()
        END
    END
    IF @KeinErgebnis = 0 SELECT @NeueSatzID AS SatzID
END
GO
-- ZeitErf_BuchenArbeitszeit: the hours alone, without start and end.
CREATE PROCEDURE [dbo].[ZeitErf_BuchenArbeitszeit] @RechnerID nvarchar(100) = NULL, @UserID nvarchar(50) = NULL, @SatzID int = -1, @Datum datetime,
    @Mitarbeiter int, @Gruppe int = 4, @Arbeitszeit float = 0, @Lohn float = 0, @Lohnart int = 0, @Pause float = 0, @Multi float = 1,
    @Bemerkung nvarchar(max) = NULL, @AzModell int = 0, @Art varchar(1) = NULL, @ProjektNr varchar(50) = NULL, @KST varchar(50) = NULL,
    @UEStd float = 0, @Typ int = 0, @ÜKat int = 0, @Tage float = 0, @AusloeseID int = -1
AS
BEGIN
    SET NOCOUNT ON
    EXEC ZeitErf_ZeitenBuchen @RechnerID, @UserID, @SatzID, @Datum, NULL, NULL, @Mitarbeiter, @Gruppe, @Arbeitszeit, @Lohn, @Lohnart, @Pause,
        @Multi, @Bemerkung, @AzModell, @Art, @ProjektNr, @KST, @UEStd, @Typ, @ÜKat, @Tage, @AusloeseID
END
GO
-- ZeitErf_KolonneZeitenBuchen: the same time for every employee of the crew (Kolonnen_Zusammenstellung), each
-- with his own model and, unless an allowance is booked, his own hourly wage; hands back their SatzIDs.
CREATE PROCEDURE [dbo].[ZeitErf_KolonneZeitenBuchen] @RechnerID nvarchar(100) = NULL, @UserID nvarchar(50) = NULL, @SatzID int = -1, @Datum datetime,
    @ZeitVon datetime = NULL, @ZeitBis datetime = NULL, @Kolonne int, @Gruppe int = 4, @Arbeitszeit float = 0, @Lohn float = 0, @Lohnart int = 0,
    @Pause float = 0, @Multi float = 1, @Bemerkung nvarchar(max) = NULL, @Art varchar(1) = NULL, @ProjektNr varchar(50) = NULL,
    @KST varchar(50) = NULL, @UEStd float = 0, @Typ int = 0, @ÜKat int = 0, @Tage float = 0, @AusloeseID int = -1
AS
BEGIN
    SET NOCOUNT ON
    CREATE TABLE #ZFKolonneSatzIDs (SatzID int)
    DECLARE @MA int = -1, @Modell int, @Neu int, @LohnMA float = CASE WHEN @Typ = 1 THEN @Lohn ELSE 0 END
    WHILE 1 = 1
    BEGIN
        SET @Neu = NULL
        SELECT @Neu = MIN(FID_AdressNr) FROM Kolonnen_Zusammenstellung WHERE FID_KolonneID = @Kolonne AND FID_AdressGrp = @Gruppe AND FID_AdressNr > @MA
        IF @Neu IS NULL BREAK
        SET @MA = @Neu
        SET @Modell = 0
        SELECT @Modell = ModellID FROM ZF_Personal_SollArbeitszeiten WHERE AdrGruppe = @Gruppe AND AdrNummer = @MA
        EXEC ZeitErf_ZeitenBuchen @RechnerID, @UserID, -1, @Datum, @ZeitVon, @ZeitBis, @MA, @Gruppe, @Arbeitszeit, @LohnMA, @Lohnart, @Pause,
            @Multi, @Bemerkung, @Modell, @Art, @ProjektNr, @KST, @UEStd, @Typ, @ÜKat, @Tage, @AusloeseID, NULL, NULL, NULL, @Neu OUTPUT, 1
        INSERT INTO #ZFKolonneSatzIDs (SatzID) VALUES (@Neu)
    END
    SELECT SatzID FROM #ZFKolonneSatzIDs ORDER BY SatzID
    DROP TABLE #ZFKolonneSatzIDs
END
GO
CREATE PROCEDURE [dbo].[ZeitErf_KolonneArbeitsZeitenBuchen] @RechnerID nvarchar(100) = NULL, @UserID nvarchar(50) = NULL, @SatzID int = -1, @Datum datetime,
    @Kolonne int, @Gruppe int = 4, @Arbeitszeit float = 0, @Lohn float = 0, @Lohnart int = 0, @Pause float = 0, @Multi float = 1,
    @Bemerkung nvarchar(max) = NULL, @Art varchar(1) = NULL, @ProjektNr varchar(50) = NULL, @KST varchar(50) = NULL,
    @UEStd float = 0, @Typ int = 0, @ÜKat int = 0, @Tage float = 0, @AusloeseID int = -1
AS
BEGIN
    SET NOCOUNT ON
    EXEC ZeitErf_KolonneZeitenBuchen @RechnerID, @UserID, @SatzID, @Datum, NULL, NULL, @Kolonne, @Gruppe, @Arbeitszeit, @Lohn, @Lohnart, @Pause,
        @Multi, @Bemerkung, @Art, @ProjektNr, @KST, @UEStd, @Typ, @ÜKat, @Tage, @AusloeseID
END
GO
-- ZeitErf_GetEinzelTagWerte: the day's schedule of an employee (category, start, end, break): his deviation for
-- that day if there is one, else the day @TagNr (1 Monday .. 7 Sunday) of the week model @WochenID.
CREATE PROCEDURE [dbo].[ZeitErf_GetEinzelTagWerte] @Datum datetime, @MaId int, @TagNr int, @WochenID int
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @Tag datetime = CONVERT(datetime, CONVERT(date, @Datum))
    IF EXISTS (SELECT TagesAbweichungID FROM ZeitErf_TagesAbweichung WHERE ObjID = @MaId AND Datum >= @Tag AND Datum < DATEADD(day, 1, @Tag))
        SELECT KategorieID, Beginn, Ende, Pause FROM ZeitErf_TagesAbweichung
        WHERE ObjID = @MaId AND Datum >= @Tag AND Datum < DATEADD(day, 1, @Tag) ORDER BY KategorieID
    ELSE
        SELECT KategorieID, Beginn, Ende, Pause FROM ZeitErf_WochenModell
        WHERE WochenID = @WochenID AND Wochentag = @TagNr AND ISNULL(Aktiviert, 1) = 1 ORDER BY KategorieID
END
GO
-- ZeitErf_ZeitUeberschneidung: the times (Von, Bis) of the employee on that day that overlap @Von-@Bis ('HH:mm';
-- an end of 00:00 is midnight).
CREATE PROCEDURE [dbo].[ZeitErf_ZeitUeberschneidung] @Von nvarchar(10), @Bis nvarchar(10), @Datum datetime, @Adrnr int
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @Tag datetime = CONVERT(datetime, CONVERT(date, @Datum))
    DECLARE @V nvarchar(5) = RIGHT('0' + LTRIM(@Von), 5), @B nvarchar(5) = RIGHT('0' + LTRIM(@Bis), 5)
    IF @B = '00:00' SET @B = '24:00'
    SELECT Von, Bis FROM ZF_Personal_Zeiten
    WHERE AdrGruppe = 4 AND AdrNummer = @Adrnr AND BuchungsDatum >= @Tag AND BuchungsDatum < DATEADD(day, 1, @Tag)
        AND Von IS NOT NULL AND Bis IS NOT NULL AND CONVERT(varchar(5), Von, 108) < @B
        AND (CASE WHEN CONVERT(varchar(5), Bis, 108) = '00:00' THEN '24:00' ELSE CONVERT(varchar(5), Bis, 108) END) > @V
    ORDER BY Von
END
GO
-- ZeitErf_ZeitenBuchenBlockzeit (002 ZeitErfBuchenBlockzeit): one time for each day from @DatumVon to @DatumBis on
-- which the employee works by his schedule (his deviation of the day or his week model @AzModell), leaving out the
-- holidays the caller put into #tmpFeiertageBlockBuchen. @SollGleichIst books the schedule's own start, end and
-- break instead of the ones entered. Hands back the SatzIDs.
CREATE PROCEDURE [dbo].[ZeitErf_ZeitenBuchenBlockzeit] @RechnerID nvarchar(100) = NULL, @UserID nvarchar(50) = NULL, @SatzID int = -1,
    @DatumVon datetime, @DatumBis datetime, @ZeitVon datetime = NULL, @ZeitBis datetime = NULL, @Mitarbeiter int, @Gruppe int = 4,
    @Arbeitszeit float = 0, @Lohn float = 0, @Lohnart int = 0, @Pause float = 0, @Multi float = 1, @Bemerkung nvarchar(max) = NULL,
    @AzModell int = 0, @Art varchar(1) = NULL, @ProjektNr varchar(50) = NULL, @KST varchar(50) = NULL, @UEStd float = 0, @Typ int = 0,
    @ÜKat int = 0, @Tage float = 0, @AusloeseID int = -1, @SollGleichIst bit = 0, @KeinErgebnis bit = 0
AS
BEGIN
    SET NOCOUNT ON
    IF @KeinErgebnis = 0 CREATE TABLE #ZFBlockSatzIDs (SatzID int)
    DECLARE @Tag datetime = CONVERT(datetime, CONVERT(date, @DatumVon)), @Ende datetime = CONVERT(datetime, CONVERT(date, @DatumBis))
    DECLARE @Beginn datetime, @Schluss datetime, @P float, @Std float, @Neu int, @TagNr int
    WHILE @Tag <= @Ende
    BEGIN
        SET @Beginn = NULL
        SET @Schluss = NULL
        SET @P = NULL
        SET @TagNr = DATEDIFF(day, '19000101', @Tag) % 7 + 1
        IF EXISTS (SELECT TagesAbweichungID FROM ZeitErf_TagesAbweichung WHERE ObjID = @Mitarbeiter AND Datum >= @Tag AND Datum < DATEADD(day, 1, @Tag))
            SELECT TOP 1 @Beginn = Beginn, @Schluss = Ende, @P = Pause FROM ZeitErf_TagesAbweichung
            WHERE ObjID = @Mitarbeiter AND Datum >= @Tag AND Datum < DATEADD(day, 1, @Tag) AND KategorieID = 1
        ELSE
            SELECT TOP 1 @Beginn = Beginn, @Schluss = Ende, @P = Pause FROM ZeitErf_WochenModell
            WHERE WochenID = @AzModell AND Wochentag = @TagNr AND KategorieID = 1 AND ISNULL(Aktiviert, 1) = 1
        IF @Beginn IS NOT NULL AND @Schluss IS NOT NULL AND NOT EXISTS (SELECT Typ FROM #tmpFeiertageBlockBuchen WHERE CONVERT(datetime, CONVERT(date, Datum)) = @Tag)
        BEGIN
            IF @SollGleichIst = 1
            BEGIN
                SET @Std = DATEDIFF(minute, @Beginn, @Schluss) / 60.0 - ISNULL(@P, 0)
                EXEC ZeitErf_ZeitenBuchen @RechnerID, @UserID, -1, @Tag, @Beginn, @Schluss, @Mitarbeiter, @Gruppe, @Std, @Lohn, @Lohnart, @P,
                    @Multi, @Bemerkung, @AzModell, @Art, @ProjektNr, @KST, @UEStd, @Typ, @ÜKat, @Tage, @AusloeseID, NULL, NULL, NULL, @Neu OUTPUT, 1
            END
            ELSE
                EXEC ZeitErf_ZeitenBuchen @RechnerID, @UserID, -1, @Tag, @ZeitVon, @ZeitBis, @Mitarbeiter, @Gruppe, @Arbeitszeit, @Lohn, @Lohnart, @Pause,
                    @Multi, @Bemerkung, @AzModell, @Art, @ProjektNr, @KST, @UEStd, @Typ, @ÜKat, @Tage, @AusloeseID, NULL, NULL, NULL, @Neu OUTPUT, 1
            INSERT INTO #ZFBlockSatzIDs (SatzID) VALUES (@Neu)
        END
        SET @Tag = DATEADD(day, 1, @Tag)
    END
    IF @KeinErgebnis = 0
    BEGIN
        SELECT SatzID FROM #ZFBlockSatzIDs ORDER BY SatzID
        DROP TABLE #ZFBlockSatzIDs
    END
END
GO
CREATE PROCEDURE [dbo].[ZeitErf_BuchenArbeitszeitBlockzeit] @RechnerID nvarchar(100) = NULL, @UserID nvarchar(50) = NULL, @SatzID int = -1,
    @DatumVon datetime, @DatumBis datetime, @Mitarbeiter int, @Gruppe int = 4, @Arbeitszeit float = 0, @Lohn float = 0, @Lohnart int = 0,
    @Pause float = 0, @Multi float = 1, @Bemerkung nvarchar(max) = NULL, @AzModell int = 0, @Art varchar(1) = NULL, @ProjektNr varchar(50) = NULL,
    @KST varchar(50) = NULL, @UEStd float = 0, @Typ int = 0, @ÜKat int = 0, @Tage float = 0, @AusloeseID int = -1
AS
BEGIN
    SET NOCOUNT ON
    EXEC ZeitErf_ZeitenBuchenBlockzeit @RechnerID, @UserID, @SatzID, @DatumVon, @DatumBis, NULL, NULL, @Mitarbeiter, @Gruppe, @Arbeitszeit, @Lohn,
        @Lohnart, @Pause, @Multi, @Bemerkung, @AzModell, @Art, @ProjektNr, @KST, @UEStd, @Typ, @ÜKat, @Tage, @AusloeseID, 0
END
GO
-- The crew's block booking: the block booking of each crew member, by his own model.
CREATE PROCEDURE [dbo].[ZeitErf_KolonneZeitenBuchenBlockzeit] @RechnerID nvarchar(100) = NULL, @UserID nvarchar(50) = NULL, @SatzID int = -1,
    @DatumVon datetime, @DatumBis datetime, @ZeitVon datetime = NULL, @ZeitBis datetime = NULL, @Kolonne int, @Gruppe int = 4,
    @Arbeitszeit float = 0, @Lohn float = 0, @Lohnart int = 0, @Pause float = 0, @Multi float = 1, @Bemerkung nvarchar(max) = NULL,
    @Art varchar(1) = NULL, @ProjektNr varchar(50) = NULL, @KST varchar(50) = NULL, @UEStd float = 0, @Typ int = 0, @ÜKat int = 0,
    @Tage float = 0, @AusloeseID int = -1, @SollGleichIst bit = 0
AS
BEGIN
    SET NOCOUNT ON
    CREATE TABLE #ZFBlockSatzIDs (SatzID int)
    DECLARE @MA int = -1, @Modell int, @Neu int, @LohnMA float = CASE WHEN @Typ = 1 THEN @Lohn ELSE 0 END
    WHILE 1 = 1
    BEGIN
        SET @Neu = NULL
        SELECT @Neu = MIN(FID_AdressNr) FROM Kolonnen_Zusammenstellung WHERE FID_KolonneID = @Kolonne AND FID_AdressGrp = @Gruppe AND FID_AdressNr > @MA
        IF @Neu IS NULL BREAK
        SET @MA = @Neu
        SET @Modell = 0
        SELECT @Modell = ModellID FROM ZF_Personal_SollArbeitszeiten WHERE AdrGruppe = @Gruppe AND AdrNummer = @MA
        EXEC ZeitErf_ZeitenBuchenBlockzeit @RechnerID, @UserID, -1, @DatumVon, @DatumBis, @ZeitVon, @ZeitBis, @MA, @Gruppe, @Arbeitszeit, @LohnMA,
            @Lohnart, @Pause, @Multi, @Bemerkung, @Modell, @Art, @ProjektNr, @KST, @UEStd, @Typ, @ÜKat, @Tage, @AusloeseID, @SollGleichIst, 1
    END
    SELECT SatzID FROM #ZFBlockSatzIDs ORDER BY SatzID
    DROP TABLE #ZFBlockSatzIDs
END
GO
CREATE PROCEDURE [dbo].[ZeitErf_KolonneArbeitsZeitenBuchenBlockzeit] @RechnerID nvarchar(100) = NULL, @UserID nvarchar(50) = NULL, @SatzID int = -1,
    @DatumVon datetime, @DatumBis datetime, @Kolonne int, @Gruppe int = 4, @Arbeitszeit float = 0, @Lohn float = 0, @Lohnart int = 0,
    @Pause float = 0, @Multi float = 1, @Bemerkung nvarchar(max) = NULL, @Art varchar(1) = NULL, @ProjektNr varchar(50) = NULL,
    @KST varchar(50) = NULL, @UEStd float = 0, @Typ int = 0, @ÜKat int = 0, @Tage float = 0, @AusloeseID int = -1
AS
BEGIN
    SET NOCOUNT ON
    EXEC ZeitErf_KolonneZeitenBuchenBlockzeit @RechnerID, @UserID, @SatzID, @DatumVon, @DatumBis, NULL, NULL, @Kolonne, @Gruppe, @Arbeitszeit,
        @Lohn, @Lohnart, @Pause, @Multi, @Bemerkung, @Art, @ProjektNr, @KST, @UEStd, @Typ, @ÜKat, @Tage, @AusloeseID, 0
END
GO
-- ZeitErf_KostenUeberwachungBuchen (002 ZeitErfBuchenClass): hands a booked time to the cost control of its
-- project/order: an allowance (@Sondertyp 1) as special cost linked in ZF_Auslöse_OÜ_Link, an equipment time
-- (@Sondertyp 4) under W with the equipment's address in Projekt_KST_AusstattungVerknüpfung, any other time as
-- wage (cost type 0) with the employee as resource, linked in ZF_OÜ_Link. A time booked before is replaced.
CREATE PROCEDURE [dbo].[ZeitErf_KostenUeberwachungBuchen] @Sondertyp int = 0, @SatzID int, @VorgangsArt varchar(1), @VorgangsNr varchar(10),
    @KST varchar(10) = NULL, @Menge float = 0, @Bemerkung varchar(max) = NULL, @MitarbeiterNr int = NULL, @BuchungsDatum datetime,
    @AusstattungsAdrNummer int = 0, @BruttoEinzelPreis float = 0, @NettoEinzelPreis float = 0
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @LfdNr int
    EXEC KÜ_CreateKostenüberwachung @VorgangsArt, @VorgangsNr, ''
    IF @Sondertyp = 1
    BEGIN
        DELETE FROM Projekt_Kostenstellen WHERE EXISTS (SELECT SatzID FROM ZF_Auslöse_OÜ_Link L WHERE L.SatzID = @SatzID
            AND L.Art = Projekt_Kostenstellen.Art AND L.ProjektNr = Projekt_Kostenstellen.ProjektNr AND L.LfdNr = Projekt_Kostenstellen.LfdNr)
        DELETE FROM ZF_Auslöse_OÜ_Link WHERE SatzID = @SatzID
        EXEC KÜ_AddBuchungAuslöseAusZeiterfassung @VorgangsArt, @VorgangsNr, @BuchungsDatum, @KST, @NettoEinzelPreis, @BruttoEinzelPreis,
            @Bemerkung, NULL, @SatzID, @LfdNr OUTPUT
        UPDATE Projekt_Kostenstellen SET RessID = @MitarbeiterNr WHERE Art = @VorgangsArt AND ProjektNr = @VorgangsNr AND LfdNr = @LfdNr
    END
    ELSE IF @Sondertyp = 4
    BEGIN
        DELETE FROM Projekt_Kostenstellen WHERE EXISTS (SELECT SatzID FROM Projekt_KST_AusstattungVerknüpfung L WHERE L.SatzID = @SatzID
            AND L.Art = Projekt_Kostenstellen.Art AND L.ProjektNr = Projekt_Kostenstellen.ProjektNr AND L.LfdNr = Projekt_Kostenstellen.LfdNr)
        DELETE FROM Projekt_KST_AusstattungVerknüpfung WHERE SatzID = @SatzID
        EXEC KÜ_AddSatz 'W', @VorgangsNr, @LfdNr OUTPUT
        EXEC KÜ_SetBuchung 'W', @VorgangsNr, @LfdNr, @BuchungsDatum, 0, @KST, @MitarbeiterNr, @NettoEinzelPreis, @BruttoEinzelPreis, @Menge, @Bemerkung, NULL
        INSERT INTO Projekt_KST_AusstattungVerknüpfung (Art, ProjektNr, LfdNr, AdrGruppe, AdrNummer, Ausstattung, SatzID)
        VALUES ('W', @VorgangsNr, @LfdNr, 21, @AusstattungsAdrNummer, TRY_CONVERT(int, @VorgangsNr), @SatzID)
    END
    ELSE
    BEGIN
        DELETE FROM Projekt_Kostenstellen WHERE EXISTS (SELECT SatzID FROM ZF_OÜ_Link L WHERE L.SatzID = @SatzID
            AND L.Art = Projekt_Kostenstellen.Art AND L.ProjektNr = Projekt_Kostenstellen.ProjektNr AND L.LfdNr = Projekt_Kostenstellen.LfdNr)
        DELETE FROM ZF_OÜ_Link WHERE SatzID = @SatzID
        EXEC KÜ_AddSatz @VorgangsArt, @VorgangsNr, @LfdNr OUTPUT
        EXEC KÜ_SetBuchung @VorgangsArt, @VorgangsNr, @LfdNr, @BuchungsDatum, 0, @KST, @MitarbeiterNr, @NettoEinzelPreis, @BruttoEinzelPreis, @Menge, @Bemerkung, NULL
        INSERT INTO ZF_OÜ_Link (Art, ProjektNr, LfdNr, SatzID) VALUES (@VorgangsArt, @VorgangsNr, @LfdNr, @SatzID)
    END
END
GO
-- The block booking's hand-over: each time in #SatzIDKostenueberwachungBlock with its own day, hours, factor and note.
CREATE PROCEDURE [dbo].[ZeitErf_KostenUeberwachungBuchenBlockzeit] @Sondertyp int = 0, @SatzID int = -1, @VorgangsArt varchar(1), @VorgangsNr varchar(10),
    @KST varchar(10) = NULL, @Menge float = 0, @Bemerkung varchar(max) = NULL, @MitarbeiterNr int = NULL, @BuchungsDatum datetime = NULL,
    @BuchungsDatumBis datetime = NULL, @AusstattungsAdrNummer int = 0, @BruttoEinzelPreis float = 0, @NettoEinzelPreis float = 0
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @ID int = -1, @Neu int, @Tag datetime, @Std float, @Faktor float, @Notiz varchar(max), @MA int, @Stelle varchar(10), @Preis float
    WHILE 1 = 1
    BEGIN
        SET @Neu = NULL
        SELECT @Neu = MIN(SatzID) FROM #SatzIDKostenueberwachungBlock WHERE SatzID > @ID
        IF @Neu IS NULL BREAK
        SET @ID = @Neu
        SELECT @Tag = ISNULL(BuchungsDatum, @BuchungsDatum), @Std = ISNULL(Menge, @Menge), @Faktor = ISNULL(Multi, 1), @Notiz = ISNULL(Bemerkung, @Bemerkung),
            @MA = ISNULL(AdrNummer, @MitarbeiterNr), @Stelle = ISNULL(Kostenstelle, @KST) FROM ZF_Personal_Zeiten WHERE SatzID = @ID
        IF @Sondertyp = 1
            SELECT @Tag = ISNULL(BuchungsDatum, @BuchungsDatum), @Std = 1, @Faktor = 1, @Notiz = 'Auslöse', @MA = ISNULL(AdrNummer, @MitarbeiterNr),
                @Stelle = ISNULL(Kostenstelle, @KST), @NettoEinzelPreis = ISNULL(Ausloese, @NettoEinzelPreis) FROM ZF_Personal_Ausloese WHERE ID = @ID
        IF @Faktor < 1 SET @Faktor = 1
        SET @Preis = @NettoEinzelPreis * @Faktor
        EXEC ZeitErf_KostenUeberwachungBuchen @Sondertyp, @ID, @VorgangsArt, @VorgangsNr, @Stelle, @Std, @Notiz, @MA, @Tag, @AusstattungsAdrNummer, @Preis, @Preis
    END
END
GO
-- ZeitErf_LoadData (002 ZeitErfBuchungenDaten, ZeitErfBuchungenDatenStapelLoeschen): the bookings list, times and
-- allowances (A = 1, SatzID = the allowance's ID), narrowed by the parameters given: from @LetztesDatum, one employee,
-- a period, Art and number, one day (@Datum 'dd.MM.yyyy'); @Top gives the first, @Bottom the last n rows.
CREATE PROCEDURE [dbo].[ZeitErf_LoadData] @LetztesDatum datetime = NULL, @MAEingrenzen int = 0, @Top int = NULL, @Bottom int = NULL,
    @FilterBeginn datetime = NULL, @FilterEnde datetime = NULL, @Art varchar(1) = '', @ProjektNr varchar(50) = '', @Datum nvarchar(10) = NULL
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @Tag datetime = NULL, @Ende datetime = NULL
    IF ISNULL(@Datum, '') <> '' SET @Tag = CONVERT(datetime, @Datum, 104)
    IF @FilterEnde IS NOT NULL SET @Ende = DATEADD(day, 1, CONVERT(datetime, CONVERT(date, @FilterEnde)))
    CREATE TABLE #ZFDaten (SatzID int, Art varchar(1), ProjektNr varchar(50), AdrNummer int, Mitarbeiter varchar(255), Datum datetime,
        [Zeit von] datetime, [Zeit bis] datetime, Pausen float, Stunden float, Multi float, Lohnkosten float, Kostenstelle varchar(50),
        Lohnart varchar(50), ZA bit, K bit, U bit, bez bit, Bemerkung nvarchar(max), Überstunden bit, ÜKat int, Tag float, A bit,
        AusloeseID int, Arbeitswerte float, PosLat float, PosLng float)
    INSERT INTO #ZFDaten
    SELECT Z.SatzID, Z.Art, Z.ProjektNr, Z.AdrNummer, A.Name1, Z.BuchungsDatum, Z.Von, Z.Bis, Z.Pause, ROUND(Z.Menge, 2), Z.Multi,
        Z.LohnkostenEinzel, Z.Kostenstelle, Z.Lohnart, Z.ZA, Z.Krank, Z.Urlaub, Z.ÜStdBezahlt, Z.Bemerkung, Z.Überstunden, Z.ÜKat, Z.Tag, 0,
        Z.AusloeseID, Z.Arbeitswerte, ISNULL(Z.PosLat, 0), ISNULL(Z.PosLng, 0)
    FROM ZF_Personal_Zeiten Z LEFT JOIN Adressen A ON A.Gruppe = Z.AdrGruppe AND A.Nummer = Z.AdrNummer
    INSERT INTO #ZFDaten
    SELECT P.ID, P.Art, P.ProjektNr, P.AdrNummer, A.Name1, P.BuchungsDatum, NULL, NULL, NULL, NULL, NULL, P.Ausloese, P.Kostenstelle, NULL,
        0, 0, 0, 0, P.Bemerkung, 0, 0, NULL, 1, P.AusloeseID, NULL, 0, 0
    FROM ZF_Personal_Ausloese P LEFT JOIN Adressen A ON A.Gruppe = P.AdrGruppe AND A.Nummer = P.AdrNummer
    DELETE FROM #ZFDaten WHERE (@LetztesDatum IS NOT NULL AND Datum < @LetztesDatum)
        OR (ISNULL(@MAEingrenzen, 0) <> 0 AND ISNULL(AdrNummer, -1) <> @MAEingrenzen)
        OR (@FilterBeginn IS NOT NULL AND Datum < @FilterBeginn) OR (@Ende IS NOT NULL AND Datum >= @Ende)
        OR (ISNULL(@Art, '') <> '' AND ISNULL(Art, '') <> @Art) OR (ISNULL(@ProjektNr, '') <> '' AND ISNULL(ProjektNr, '') <> @ProjektNr)
        OR (@Tag IS NOT NULL AND (Datum < @Tag OR Datum >= DATEADD(day, 1, @Tag)))
    IF @Top IS NOT NULL
        SELECT TOP (@Top) * FROM #ZFDaten ORDER BY Datum, [Zeit von], SatzID
    ELSE IF @Bottom IS NOT NULL
        SELECT * FROM (SELECT TOP (@Bottom) * FROM #ZFDaten ORDER BY Datum DESC, [Zeit von] DESC, SatzID DESC) L ORDER BY Datum, [Zeit von], SatzID
    ELSE
        SELECT * FROM #ZFDaten ORDER BY Datum, [Zeit von], SatzID
    DROP TABLE #ZFDaten
END
GO
-- ZeitErf_GetGebSamSonFeiertage (002 Monatsabschluss): the hours the employee booked on the month's holidays,
-- Saturdays and Sundays that the caller put into #TmpFeiertage, #TmpSamstage and #TmpSonntage (Tag, Stunden).
CREATE PROCEDURE [dbo].[ZeitErf_GetGebSamSonFeiertage] @Monteur int
AS
BEGIN
    SET NOCOUNT ON
    SELECT 'Feiertage' AS Tag, ISNULL(SUM(Menge), 0) AS Stunden FROM ZF_Personal_Zeiten WHERE AdrGruppe = 4 AND AdrNummer = @Monteur
        AND CONVERT(date, BuchungsDatum) IN (SELECT CONVERT(date, Datum) FROM #TmpFeiertage)
    UNION ALL
    SELECT 'Samstage', ISNULL(SUM(Menge), 0) FROM ZF_Personal_Zeiten WHERE AdrGruppe = 4 AND AdrNummer = @Monteur
        AND CONVERT(date, BuchungsDatum) IN (SELECT CONVERT(date, Datum) FROM #TmpSamstage)
    UNION ALL
    SELECT 'Sonntage', ISNULL(SUM(Menge), 0) FROM ZF_Personal_Zeiten WHERE AdrGruppe = 4 AND AdrNummer = @Monteur
        AND CONVERT(date, BuchungsDatum) IN (SELECT CONVERT(date, Datum) FROM #TmpSonntage)
END
GO
-- ZeitErf_LoadMonatsabschlussAusloese (002 Monatsabschluss): the employee's allowances from @Von to @Bis.
CREATE PROCEDURE [dbo].[ZeitErf_LoadMonatsabschlussAusloese] @Monteur int, @Von datetime, @Bis datetime
AS
BEGIN
    SET NOCOUNT ON
    SELECT P.BuchungsDatum AS Datum, P.Art, P.ProjektNr, ISNULL(A.Bezeichnung, '') AS Bezeichnung, P.Ausloese AS Betrag
    FROM ZF_Personal_Ausloese P LEFT JOIN ZeitErf_Ausloese A ON A.AusloeseID = P.AusloeseID
    WHERE P.AdrGruppe = 4 AND P.AdrNummer = @Monteur AND P.BuchungsDatum >= @Von AND P.BuchungsDatum < DATEADD(day, 1, @Bis)
    ORDER BY P.BuchungsDatum
END
GO
-- ZeitErf_AZModellHinzufuegen / ZeitErf_FlexAZModellHinzufuegen (002 ZeitErfArbeitszeiten): a new working-time model
-- (flexible or not) named @Name, its own number as its standard week model, with its row of times.
CREATE PROCEDURE [dbo].[ZeitErf_AZModellHinzufuegen] @Name nvarchar(100), @FlexModell bit = 0
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @ID int
    INSERT INTO ZF_Modelle_SollMonatsArbeitszeiten (Bezeichnung, FlexModell) VALUES (@Name, @FlexModell)
    SET @ID = SCOPE_IDENTITY()
    UPDATE ZF_Modelle_SollMonatsArbeitszeiten SET StandardWochenModellID = @ID WHERE ModellID = @ID
    INSERT INTO ZeitErf_Arbeitszeiten (FID_Modell) VALUES (@ID)
END
GO
CREATE PROCEDURE [dbo].[ZeitErf_FlexAZModellHinzufuegen] @Name nvarchar(100)
AS
BEGIN
    SET NOCOUNT ON
    EXEC ZeitErf_AZModellHinzufuegen @Name, 1
END
GO

-- 004 Artikel_DatenHandling.ArtikelLöschen: deletes the articles of a dealer's order number range
-- (an empty upper bound: the lower one), of the condition @Bedingung (a WHERE on Artikel, limited
-- to the dealer with @NurArtikelEinesHändlersLöschen), of the whole dealer, or all articles.
-- Without @PhysikalischLöschen they go to the recycle bin (Gelöscht, LöschDatum), their stock heads
-- too with @LagerLöschen; with it a range deletes what lies in the bin since @LöschenVorDatum or
-- before, the other selections delete at once, with their stock heads, movements and sub-article
-- lists. Articles with stock stay unless @LagerLöschen; sold articles and those used as
-- sub-articles stay with @VerwendeteNichtLöschen.
CREATE PROCEDURE [dbo].[Artikel_Löschen] @HKZ varchar(4), @VonBestellnr varchar(30), @BisBestellNr varchar(30), @LagerLöschen bit,
    @GanzenHändlerLöschen bit, @PhysikalischLöschen bit, @LöschenVorDatum datetime, @VerwendeteNichtLöschen bit,
    @Bedingung nvarchar(max) = N'', @AlleArtikelLöschen bit = 0, @NurArtikelEinesHändlersLöschen bit = 1
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @sql nvarchar(max), @Bereich bit = 0
    CREATE TABLE #ArtLoeschen (Nummer int NOT NULL, HKZ varchar(255) NULL, BestellNr varchar(255) NULL)
    IF @AlleArtikelLöschen = 1
        INSERT INTO #ArtLoeschen (Nummer, HKZ, BestellNr) SELECT Nummer, HKZ, BestellNr FROM Artikel
    ELSE IF ISNULL(@Bedingung, N'') <> N''
    BEGIN
        SET @sql = N'INSERT INTO #ArtLoeschen (Nummer, HKZ, BestellNr) SELECT Artikel.Nummer, Artikel.HKZ, Artikel.BestellNr FROM Artikel WHERE (' + @Bedingung + N') AND (@NurHKZ = 0 OR Artikel.HKZ = @H)'
        EXEC sp_executesql @sql, N'@NurHKZ bit, @H varchar(4)', @NurHKZ = @NurArtikelEinesHändlersLöschen, @H = @HKZ
    END
    ELSE IF @GanzenHändlerLöschen = 1
        INSERT INTO #ArtLoeschen (Nummer, HKZ, BestellNr) SELECT Nummer, HKZ, BestellNr FROM Artikel WHERE HKZ = @HKZ
    ELSE
    BEGIN
        SET @Bereich = 1
        IF ISNULL(@BisBestellNr, '') = '' SET @BisBestellNr = @VonBestellnr
        INSERT INTO #ArtLoeschen (Nummer, HKZ, BestellNr) SELECT Nummer, HKZ, BestellNr FROM Artikel
        WHERE HKZ = @HKZ AND BestellNr >= @VonBestellnr AND BestellNr <= @BisBestellNr
    END
    IF @LagerLöschen = 0
        DELETE FROM #ArtLoeschen WHERE Nummer IN (SELECT ArtikelIdent FROM LagerKopf WHERE ISNULL(Lagerbestand, 0) <> 0)
    IF @VerwendeteNichtLöschen = 1
        DELETE FROM #ArtLoeschen WHERE Nummer IN (SELECT Nummer FROM Artikel WHERE ISNULL(WurdeVerkauft, 0) = 1)
            OR EXISTS (SELECT 1 FROM Artikel_UnterArtikel u WHERE u.UnterHKZ = #ArtLoeschen.HKZ AND u.UnterBestellNr = #ArtLoeschen.BestellNr)
    IF @PhysikalischLöschen = 0
    BEGIN
        UPDATE Artikel SET Gelöscht = 1, LöschDatum = GETDATE() WHERE ISNULL(Gelöscht, 0) = 0 AND Nummer IN (SELECT Nummer FROM #ArtLoeschen)
        IF @LagerLöschen = 1
            UPDATE LagerKopf SET Gelöscht = 1, LöschDatum = GETDATE() WHERE ISNULL(Gelöscht, 0) = 0 AND ArtikelIdent IN (SELECT Nummer FROM #ArtLoeschen)
    END
    ELSE
    BEGIN
        IF @Bereich = 1
            DELETE FROM #ArtLoeschen WHERE Nummer IN (SELECT Nummer FROM Artikel WHERE ISNULL(Gelöscht, 0) = 0 OR LöschDatum > @LöschenVorDatum)
        DELETE FROM LagerBewegungsDaten WHERE LagerArtikelIdent IN (SELECT LagerArtikelIdent FROM LagerKopf WHERE ArtikelIdent IN (SELECT Nummer FROM #ArtLoeschen))
        DELETE FROM LagerKopf WHERE ArtikelIdent IN (SELECT Nummer FROM #ArtLoeschen)
        DELETE FROM Artikel_UnterArtikel WHERE EXISTS (SELECT 1 FROM #ArtLoeschen l WHERE l.HKZ = Artikel_UnterArtikel.HauptHKZ AND l.BestellNr = Artikel_UnterArtikel.HauptBestellNr)
        DELETE FROM Artikel WHERE Nummer IN (SELECT Nummer FROM #ArtLoeschen)
    END
    DROP TABLE #ArtLoeschen
END
GO
-- The emergency delete of every article of a dealer with its stock (Artikel_DBVoll_Löschen). The
-- search word file has no table in this schema: @SuchWortDateiAufbauen has nothing to rebuild.
CREATE PROCEDURE [dbo].[Artikel_Löschen_Notfall] @HKZ varchar(4), @SuchWortDateiAufbauen bit = 0
AS
BEGIN
    SET NOCOUNT ON
    DELETE FROM LagerBewegungsDaten WHERE LagerArtikelIdent IN (SELECT k.LagerArtikelIdent FROM LagerKopf k INNER JOIN Artikel a ON a.Nummer = k.ArtikelIdent WHERE a.HKZ = @HKZ)
    DELETE FROM LagerKopf WHERE ArtikelIdent IN (SELECT Nummer FROM Artikel WHERE HKZ = @HKZ)
    DELETE FROM Artikel_UnterArtikel WHERE HauptHKZ = @HKZ
    DELETE FROM Artikel WHERE HKZ = @HKZ
END
GO
-- Deletes the dealer's articles whose product group (main group, and the sub-group unless the
-- marked row has none) is marked "not to take over" (WarenGruppen.NichtÜbernehmen); articles in
-- stock stay (Artikel_RabWarPreisZusch, "Artikel bereinigen").
CREATE PROCEDURE [dbo].[ArtikelLöschen_Waregruppen_NichtÜbernehmen] @HKZ varchar(4)
AS
BEGIN
    SET NOCOUNT ON
    CREATE TABLE #WgLoeschen (Nummer int NOT NULL, HKZ varchar(255) NULL, BestellNr varchar(255) NULL)
    INSERT INTO #WgLoeschen (Nummer, HKZ, BestellNr)
    SELECT a.Nummer, a.HKZ, a.BestellNr FROM Artikel a
    WHERE a.HKZ = @HKZ
      AND EXISTS (SELECT 1 FROM WarenGruppen w WHERE w.HKZ = a.HKZ AND w.NichtÜbernehmen = 1 AND w.Haupt = ISNULL(a.HauptWarenGruppe, '')
                  AND (w.Unter = '' OR w.Unter = ISNULL(a.UnterWarenGruppe, '')))
      AND NOT EXISTS (SELECT 1 FROM LagerKopf k WHERE k.ArtikelIdent = a.Nummer AND ISNULL(k.Lagerbestand, 0) <> 0)
    DELETE FROM LagerBewegungsDaten WHERE LagerArtikelIdent IN (SELECT LagerArtikelIdent FROM LagerKopf WHERE ArtikelIdent IN (SELECT Nummer FROM #WgLoeschen))
    DELETE FROM LagerKopf WHERE ArtikelIdent IN (SELECT Nummer FROM #WgLoeschen)
    DELETE FROM Artikel_UnterArtikel WHERE EXISTS (SELECT 1 FROM #WgLoeschen l WHERE l.HKZ = Artikel_UnterArtikel.HauptHKZ AND l.BestellNr = Artikel_UnterArtikel.HauptBestellNr)
    DELETE FROM Artikel WHERE Nummer IN (SELECT Nummer FROM #WgLoeschen)
    DROP TABLE #WgLoeschen
END
GO

-- The article search of the search windows (087/004 ArtikelSuche): every search key (1..4) must
-- stand in one of the fields that the bits of @IN_SuchArt name (1 order no., 2 article no., 4
-- matchcode, 8/16/32 text 1-3, 64 alternative no., 128 EAN, 256 the article's Nummer; 0: all but
-- Nummer), at the start of the field for a "*" search, anywhere else; the dealer ("ALL"/"Alle": all),
-- the filters, deleted ones by @IN_AnzeigeArt (0 active, 1 also deleted, 2 only deleted), only
-- stock articles of a store (0: any), @IN_WhereBedingung (a condition on Artikel) and
-- @IN_FreieSuchAbfrage (a query giving article numbers); at most @IN_MaxAnzahlArtikel (<= 0: all),
-- sorted by @IN_Sortierung (a column, optionally " DESC"). With @IN_ArtikelUGS_Schreiben the hits
-- become the workstation's search result in ArtikelUGS (Uebernehmen 0, or 1 with
-- @IN_GefundeneZumUebernehmenMarkieren), which @IN_VorhandeneDatenFiltern searches again.
-- Returns the hits with their stock, ordered, planned and available quantities.
-- A macro search (@IN_MakroNummer) isn't done here: the macro's articles are not in this schema's search.
CREATE PROCEDURE [dbo].[GetArtikel_SuchenRs] @IN_Nummer int = 0, @IN_HKZ nvarchar(4) = N'ALL', @IN_Schlüssel_1 nvarchar(50) = N'',
    @IN_Schlüssel_2 nvarchar(50) = N'', @IN_Schlüssel_3 nvarchar(50) = N'', @IN_Schlüssel_4 nvarchar(50) = N'', @IN_SuchArt int = 255,
    @IN_MaxAnzahlArtikel int = 100, @IN_NurLikeSuche bit = 0, @IN_MakroNummer nvarchar(15) = N'', @IN_UnscharfeSuche bit = 0,
    @IN_NurLagerArtikel bit = 0, @IN_LagerNummer int = 0, @IN_SternchenSuche bit = 0, @IN_NeueSuche bit = 1,
    @IN_Sortierung nvarchar(100) = N'BestellNr', @IN_ProgID nvarchar(50) = N'', @IN_Zurück bit = 0, @IN_MitEinkaufspreis bit = 0,
    @IN_AnzeigeArt int = 0, @IN_LöschenDatum datetime = NULL, @IN_InEigenemHKZSuchen bit = 0, @IN_EigeneHKZ nvarchar(4) = N'',
    @IN_ArtikelUGS_Schreiben bit = 0, @IN_Filter_BestellNr nvarchar(15) = N'', @IN_Filter_ArtikelNr nvarchar(15) = N'',
    @IN_Filter_Kurztext nvarchar(40) = N'', @IN_Filter_Matchcode nvarchar(40) = N'', @IN_Filter_Warengruppe nvarchar(3) = N'',
    @IN_Filter_Rabattgruppe nvarchar(4) = N'', @IN_Filter_VonPreis float = 0, @IN_Filter_BisPreis float = 0,
    @IN_VorhandeneDatenFiltern bit = 0, @IN_FreieSuchAbfrage nvarchar(2000) = N'', @IN_MakroMengenMulti int = 1,
    @IN_Filter_HKZ nvarchar(4) = N'', @IN_GefundeneZumUebernehmenMarkieren bit = 0, @IN_Filter_Verkauft bit = 0,
    @IN_Filter_Bestand bit = 0, @IN_Filter_VonEK float = 0, @IN_Filter_BisEk float = 0, @IN_WhereBedingung nvarchar(500) = N'',
    @IN_VollTextSuche bit = 0, @IN_Lager_VerplantMitReferenzArtikel bit = 0, @IN_Lager_VerplantVonBestandAbziehen bit = 1
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @Art int = CASE WHEN ISNULL(@IN_SuchArt, 0) <= 0 THEN 255 ELSE @IN_SuchArt END
    DECLARE @HKZ nvarchar(4) = CASE WHEN ISNULL(@IN_HKZ, N'') IN (N'', N'ALL', N'Alle', N'*') THEN N'' ELSE @IN_HKZ END
    DECLARE @sql nvarchar(max), @Sort nvarchar(100) = LTRIM(RTRIM(ISNULL(@IN_Sortierung, N''))), @Desc nvarchar(5) = N''
    IF @Sort LIKE N'% DESC' BEGIN SET @Desc = N' DESC' SET @Sort = LEFT(@Sort, LEN(@Sort) - 5) END
    IF @Sort LIKE N'Artikel.%' SET @Sort = SUBSTRING(@Sort, 9, 100)
    IF @Sort NOT IN (N'HKZ', N'BestellNr', N'ArtikelNummer', N'Matchcode', N'EuroArtikelnr', N'AlternativeArtikelNr', N'HerstellerNr',
                     N'Text1', N'Text2', N'Brutto', N'Netto', N'Werks', N'EK', N'Nummer') SET @Sort = N'BestellNr'

    CREATE TABLE #SuchKeys (Muster nvarchar(60) NOT NULL, Wert nvarchar(50) NOT NULL)
    INSERT INTO #SuchKeys (Muster, Wert) SELECT CASE WHEN @IN_SternchenSuche = 1 THEN k.W + N'%' ELSE N'%' + k.W + N'%' END, k.W
    FROM (SELECT LTRIM(RTRIM(ISNULL(@IN_Schlüssel_1, N''))) AS W UNION ALL SELECT LTRIM(RTRIM(ISNULL(@IN_Schlüssel_2, N'')))
          UNION ALL SELECT LTRIM(RTRIM(ISNULL(@IN_Schlüssel_3, N''))) UNION ALL SELECT LTRIM(RTRIM(ISNULL(@IN_Schlüssel_4, N'')))) k
    WHERE k.W <> N''

    CREATE TABLE #SuchTreffer (Nummer int NOT NULL)
    INSERT INTO #SuchTreffer (Nummer)
    SELECT a.Nummer FROM Artikel a
    WHERE (@HKZ = N'' OR a.HKZ = @HKZ OR (@IN_InEigenemHKZSuchen = 1 AND a.HKZ = @IN_EigeneHKZ)) AND (ISNULL(@IN_Filter_HKZ, N'') = N'' OR a.HKZ = @IN_Filter_HKZ)
      AND (ISNULL(@IN_Nummer, 0) = 0 OR a.Nummer = @IN_Nummer)
      AND ((@IN_AnzeigeArt = 0 AND ISNULL(a.Gelöscht, 0) = 0) OR @IN_AnzeigeArt = 1 OR (@IN_AnzeigeArt = 2 AND ISNULL(a.Gelöscht, 0) = 1))
      AND NOT EXISTS (SELECT 1 FROM #SuchKeys k WHERE NOT (
              ((@Art & 1) <> 0 AND ISNULL(a.BestellNr, '') LIKE k.Muster) OR ((@Art & 2) <> 0 AND ISNULL(a.ArtikelNummer, '') LIKE k.Muster)
           OR ((@Art & 4) <> 0 AND ISNULL(a.MatchCode, '') LIKE k.Muster) OR ((@Art & 8) <> 0 AND ISNULL(a.Text1, '') LIKE k.Muster)
           OR ((@Art & 16) <> 0 AND ISNULL(a.Text2, '') LIKE k.Muster) OR ((@Art & 32) <> 0 AND ISNULL(a.Text3, '') LIKE k.Muster)
           OR ((@Art & 64) <> 0 AND ISNULL(a.AlternativeArtikelNr, '') LIKE k.Muster) OR ((@Art & 128) <> 0 AND ISNULL(a.EuroArtikelNr, '') LIKE k.Muster)
           OR ((@Art & 256) <> 0 AND CAST(a.Nummer AS nvarchar(20)) = k.Wert)))
      AND (ISNULL(@IN_Filter_BestellNr, N'') = N'' OR a.BestellNr LIKE @IN_Filter_BestellNr + N'%')
      AND (ISNULL(@IN_Filter_ArtikelNr, N'') = N'' OR a.ArtikelNummer LIKE @IN_Filter_ArtikelNr + N'%')
      AND (ISNULL(@IN_Filter_Kurztext, N'') = N'' OR ISNULL(a.Text1, '') + ' ' + ISNULL(a.Text2, '') LIKE N'%' + @IN_Filter_Kurztext + N'%')
      AND (ISNULL(@IN_Filter_Matchcode, N'') = N'' OR a.MatchCode LIKE @IN_Filter_Matchcode + N'%')
      AND (ISNULL(@IN_Filter_Warengruppe, N'') = N'' OR a.HauptWarenGruppe = @IN_Filter_Warengruppe)
      AND (ISNULL(@IN_Filter_Rabattgruppe, N'') = N'' OR a.RabattGr = @IN_Filter_Rabattgruppe)
      AND (ISNULL(@IN_Filter_VonPreis, 0) = 0 OR ISNULL(a.Brutto, 0) >= @IN_Filter_VonPreis)
      AND (ISNULL(@IN_Filter_BisPreis, 0) = 0 OR ISNULL(a.Brutto, 0) <= @IN_Filter_BisPreis)
      AND (ISNULL(@IN_Filter_VonEK, 0) = 0 OR ISNULL(a.EK, 0) >= @IN_Filter_VonEK)
      AND (ISNULL(@IN_Filter_BisEk, 0) = 0 OR ISNULL(a.EK, 0) <= @IN_Filter_BisEk)
      AND (@IN_Filter_Verkauft = 0 OR ISNULL(a.WurdeVerkauft, 0) = 1)
      AND ((@IN_NurLagerArtikel = 0 AND @IN_Filter_Bestand = 0) OR EXISTS (SELECT 1 FROM LagerKopf l WHERE l.ArtikelIdent = a.Nummer
              AND ISNULL(l.Gelöscht, 0) = 0 AND (ISNULL(@IN_LagerNummer, 0) <= 0 OR l.Lagernummer = @IN_LagerNummer) AND (@IN_Filter_Bestand = 0 OR l.Lagerbestand > 0)))
      AND (@IN_VorhandeneDatenFiltern = 0 OR a.Nummer IN (SELECT u.Nummer FROM ArtikelUGS u WHERE u.ProgID = @IN_ProgID AND ISNULL(u.Uebernehmen, 0) = 0))
    IF ISNULL(@IN_WhereBedingung, N'') <> N''
    BEGIN
        SET @sql = N'DELETE FROM #SuchTreffer WHERE Nummer NOT IN (SELECT Artikel.Nummer FROM Artikel WHERE ' + @IN_WhereBedingung + N')'
        EXEC (@sql)
    END
    IF ISNULL(@IN_FreieSuchAbfrage, N'') LIKE N'SELECT %'
    BEGIN
        SET @sql = N'DELETE FROM #SuchTreffer WHERE Nummer NOT IN (' + @IN_FreieSuchAbfrage + N')'
        EXEC (@sql)
    END

    CREATE TABLE #SuchErgebnis (Nummer int, HKZ varchar(255), BestellNr varchar(255), ArtikelNummer varchar(255), Matchcode varchar(255),
        EuroArtikelNr varchar(255), AlternativeArtikelNr varchar(255), HerstellerNr varchar(255), Kurztext varchar(800), Text1 varchar(255),
        Text2 varchar(255), Text3 varchar(255), Brutto float, Netto float, Werks float, EK float, ListenVK float, PreisArt varchar(10),
        MengenEinheit varchar(255), PreisPer int, Warengruppe varchar(255), Lagerbestand float, Bestellt float, Verplant float,
        Disponibel float, Gelöscht bit, Zeile int)
    SET @sql = N'INSERT INTO #SuchErgebnis (Nummer, HKZ, BestellNr, ArtikelNummer, Matchcode, EuroArtikelNr, AlternativeArtikelNr, HerstellerNr, Kurztext,'
        + N' Text1, Text2, Text3, Brutto, Netto, Werks, EK, ListenVK, PreisArt, MengenEinheit, PreisPer, Warengruppe, Gelöscht) SELECT'
        + CASE WHEN ISNULL(@IN_MaxAnzahlArtikel, 0) > 0 THEN N' TOP ' + CAST(@IN_MaxAnzahlArtikel AS nvarchar(20)) ELSE N'' END
        + N' a.Nummer, a.HKZ, a.BestellNr, a.ArtikelNummer, a.MatchCode, a.EuroArtikelNr, a.AlternativeArtikelNr, a.HerstellerNr,'
        + N' ISNULL(a.Text1, '''') + '' '' + ISNULL(a.Text2, ''''), a.Text1, a.Text2, a.Text3, a.Brutto, a.Netto, a.Werks, a.EK, a.VKListe, '''','
        + N' a.MengenEinheit, a.PreisPer, a.HauptWarenGruppe, ISNULL(a.Gelöscht, 0) FROM Artikel a WHERE a.Nummer IN (SELECT Nummer FROM #SuchTreffer)'
        + N' ORDER BY a.' + @Sort + @Desc + N', a.HKZ, a.BestellNr'
    EXEC (@sql)
    UPDATE #SuchErgebnis SET
        Lagerbestand = (SELECT ISNULL(SUM(l.Lagerbestand), 0) FROM LagerKopf l WHERE l.ArtikelIdent = #SuchErgebnis.Nummer AND ISNULL(l.Gelöscht, 0) = 0
                        AND (ISNULL(@IN_LagerNummer, 0) <= 0 OR l.Lagernummer = @IN_LagerNummer)),
        Bestellt = (SELECT ISNULL(SUM(ISNULL(e.Stueck, 0) - ISNULL(e.LieferMenge, 0)), 0) FROM BestellElemente e INNER JOIN BestellKopf k ON k.Nummer = e.KopfNummer
                    WHERE e.HKZ = #SuchErgebnis.HKZ AND e.BestellNummer = #SuchErgebnis.BestellNr AND e.Bestellt <> 0 AND e.Ware_Gekommen = 0 AND k.Abgeschlossen = 0),
        Verplant = (SELECT ISNULL(SUM(ISNULL(e.LagerMenge, 0)), 0) FROM BestellElemente e
                    WHERE e.HKZ = #SuchErgebnis.HKZ AND e.BestellNummer = #SuchErgebnis.BestellNr AND e.LagerGebucht = 0)
    UPDATE #SuchErgebnis SET Disponibel = Lagerbestand - CASE WHEN @IN_Lager_VerplantVonBestandAbziehen = 1 THEN Verplant ELSE 0 END

    IF @IN_ArtikelUGS_Schreiben = 1
    BEGIN
        IF @IN_NeueSuche = 1 OR @IN_VorhandeneDatenFiltern = 1
            DELETE FROM ArtikelUGS WHERE ProgID = @IN_ProgID AND ISNULL(Uebernehmen, 0) = 0
        INSERT INTO ArtikelUGS (ProgID, Uebernehmen, Nummer, HKZ, BestellNr, ArtikelNummer, AlternativeArtikelNr, EuroArtikelNr, HerstellerNr,
            RevNummer, Matchcode, Text1, Text2, Text3, LangTextImmerDrucken, Menge, MengenEinheit, PreisPer, EK, Brutto, Netto, ListenVk, Werkspreis,
            Mwst, LohnMinuten, LohnMinutenEigen, Para35Anteil, Warengruppe, Kennung, ZuschlagGruppe, Lager, LagerBestand, Menge_Bestellt,
            Menge_Disponibel, Menge_Verplant, Statistik_StueckVK, Gelöscht, Löschdatum, AnlageDatum, AenderungsDatum, PreisAenderungsDatum,
            BewegungsDatum, LetztEKDatum)
        SELECT @IN_ProgID, @IN_GefundeneZumUebernehmenMarkieren, a.Nummer, a.HKZ, a.BestellNr, a.ArtikelNummer, a.AlternativeArtikelNr, a.EuroArtikelNr,
            a.HerstellerNr, a.RevNummer, a.MatchCode, a.Text1, a.Text2, a.Text3, a.LangTextImmerDrucken, 1, a.MengenEinheit, a.PreisPer, a.EK, a.Brutto,
            a.Netto, a.VKListe, a.Werks, a.Mwst, a.LohnMinuten, a.EigeneLohnminuten, a.Para35Anteil, a.HauptWarenGruppe, a.Kennung, a.ZuschlGr,
            @IN_LagerNummer, s.Lagerbestand, s.Bestellt, s.Disponibel, s.Verplant, a.Verkauft, a.Gelöscht, a.LöschDatum, a.AnlageDatum,
            a.AenderungsDatum, a.PreisAenderungsDatum, a.BewegungsDatum, a.LetztEKDatum
        FROM #SuchErgebnis s INNER JOIN Artikel a ON a.Nummer = s.Nummer
        WHERE NOT EXISTS (SELECT 1 FROM ArtikelUGS u WHERE u.ProgID = @IN_ProgID AND u.Nummer = s.Nummer AND ISNULL(u.Uebernehmen, 0) = 0)
    END
    SET @sql = N'SELECT * FROM #SuchErgebnis ORDER BY ' + @Sort + @Desc + N', HKZ, BestellNr'
    EXEC (@sql)
    DROP TABLE #SuchErgebnis
    DROP TABLE #SuchTreffer
    DROP TABLE #SuchKeys
END
GO
-- The dealers in the workstation's search result (@IN_Tabelle 'ArtikelUGS') or all dealers
-- ('Händler'), with the number of their articles there.
CREATE PROCEDURE [dbo].[Artikel_GetHändlerInSuchErgebnis] @IN_Tabelle nvarchar(50), @IN_ProgId nvarchar(50)
AS
BEGIN
    SET NOCOUNT ON
    IF @IN_Tabelle = N'ArtikelUGS'
        SELECT u.HKZ AS Nummer, u.HKZ, MAX(h.Name) AS Name, COUNT(*) AS Anzahl
        FROM ArtikelUGS u LEFT JOIN Händler h ON h.Nummer = u.HKZ
        WHERE u.ProgID = @IN_ProgId AND ISNULL(u.Uebernehmen, 0) = 0
        GROUP BY u.HKZ ORDER BY u.HKZ
    ELSE
        SELECT h.Nummer, h.Nummer AS HKZ, h.Name, (SELECT COUNT(*) FROM Artikel a WHERE a.HKZ = h.Nummer AND ISNULL(a.Gelöscht, 0) = 0) AS Anzahl
        FROM Händler h ORDER BY h.Nummer
END
GO
-- The main product groups in the workstation's search result (@IN_Tabelle 'ArtikelUGS') or of the
-- dealer's product groups ('Warengruppen'; 'Alle': every dealer), with their article count when
-- @IN_AnzahlAusgeben. Gruppe is what the search filters on.
CREATE PROCEDURE [dbo].[Artikel_GetWarengruppenInSuchErgebnis] @IN_Tabelle nvarchar(50), @IN_ProgId nvarchar(50), @IN_AnzahlAusgeben bit = 1, @IN_HKZ nvarchar(10) = N'Alle'
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @HKZ nvarchar(10) = CASE WHEN ISNULL(@IN_HKZ, N'') IN (N'', N'Alle', N'ALL') THEN N'' ELSE @IN_HKZ END
    IF @IN_Tabelle = N'ArtikelUGS'
        SELECT ISNULL(u.Warengruppe, '') AS Gruppe,
               (SELECT MAX(w.Bezeichnung) FROM WarenGruppen w WHERE w.Haupt = ISNULL(u.Warengruppe, '') AND (w.Unter = '' OR w.Unter IS NULL) AND (@HKZ = N'' OR w.HKZ = @HKZ)) AS Bezeichnung,
               CASE WHEN @IN_AnzahlAusgeben = 1 THEN COUNT(*) ELSE 0 END AS Anzahl, ISNULL(u.Warengruppe, '') AS Sortierung
        FROM ArtikelUGS u
        WHERE u.ProgID = @IN_ProgId AND ISNULL(u.Uebernehmen, 0) = 0 AND (@HKZ = N'' OR u.HKZ = @HKZ)
        GROUP BY ISNULL(u.Warengruppe, '') ORDER BY ISNULL(u.Warengruppe, '')
    ELSE
        SELECT w.Haupt AS Gruppe, MAX(w.Bezeichnung) AS Bezeichnung,
               CASE WHEN @IN_AnzahlAusgeben = 1 THEN (SELECT COUNT(*) FROM Artikel a WHERE a.HauptWarenGruppe = w.Haupt AND ISNULL(a.Gelöscht, 0) = 0 AND (@HKZ = N'' OR a.HKZ = @HKZ)) ELSE 0 END AS Anzahl,
               w.Haupt AS Sortierung
        FROM WarenGruppen w WHERE (@HKZ = N'' OR w.HKZ = @HKZ)
        GROUP BY w.Haupt ORDER BY w.Haupt
END
GO
-- The prices of the workstation's search result (ArtikelUGS): the surcharges of each article's
-- discount group (RabattGruppen of its HKZ) for orders and small parts with their multipliers, the
-- copper surcharge (CU weight per 100 at @IN_Kupferpreis) with @IN_MitKupferZuschlag, the list price
-- per unit with @IN_PreisPerBeruecksichtigen, in the project currency (@IN_WährungsFaktor), rounded to cents with @IN_PreiseRunden.
CREATE PROCEDURE [dbo].[GetArtikel_SuchenRs_PreisBerechnung] @IN_ProgID nvarchar(50), @IN_ArtikelUGS_Schreiben bit = 1, @IN_AufrufVonModul int = 0,
    @IN_PreiseRunden bit = 1, @IN_MitRundungsTabelle bit = 0, @IN_MitKupferZuschlag bit = 0, @IN_Preisgruppe nvarchar(10) = N'',
    @IN_PreisPerBeruecksichtigen bit = 0, @IN_EkMitDreiNachkomma bit = 0, @IN_Kupferpreis float = 0, @IN_Hauswährung int = 1,
    @IN_Projektwährung int = 1, @IN_ZuschlagsMultiAuchFuerListe bit = 0, @IN_WährungsFaktor float = 1
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @Faktor float = CASE WHEN ISNULL(@IN_WährungsFaktor, 0) = 0 THEN 1 ELSE @IN_WährungsFaktor END
    DECLARE @Stellen int = CASE WHEN @IN_PreiseRunden = 1 THEN CASE WHEN @IN_EkMitDreiNachkomma = 1 THEN 3 ELSE 2 END ELSE 6 END
    UPDATE ArtikelUGS SET
        ZuschlagVk = ISNULL((SELECT r.Zuschlag FROM RabattGruppen r INNER JOIN Artikel a ON r.HKZ = a.HKZ AND r.Nummer = a.RabattGr WHERE a.Nummer = ArtikelUGS.Nummer), 0),
        ZuschlagVKKleinteile = ISNULL((SELECT r.ZuschlagKleinteile FROM RabattGruppen r INNER JOIN Artikel a ON r.HKZ = a.HKZ AND r.Nummer = a.RabattGr WHERE a.Nummer = ArtikelUGS.Nummer), 0),
        Rab_ZuschlagGruppeAuftrag = ISNULL((SELECT r.ZuschlagGruppe FROM RabattGruppen r INNER JOIN Artikel a ON r.HKZ = a.HKZ AND r.Nummer = a.RabattGr WHERE a.Nummer = ArtikelUGS.Nummer), ''),
        Rab_ZuschlagGruppeKleinteile = ISNULL((SELECT r.ZuschlagGruppeKleinteile FROM RabattGruppen r INNER JOIN Artikel a ON r.HKZ = a.HKZ AND r.Nummer = a.RabattGr WHERE a.Nummer = ArtikelUGS.Nummer), ''),
        EK = ROUND(ISNULL((SELECT a.EK FROM Artikel a WHERE a.Nummer = ArtikelUGS.Nummer), ISNULL(EK, 0)) * @Faktor
             / CASE WHEN @IN_PreisPerBeruecksichtigen = 1 AND ISNULL(CAST(PreisPer AS float), 0) > 0 THEN CAST(PreisPer AS float) ELSE 1 END, @Stellen),
        ListenVk = ROUND((ISNULL((SELECT CASE WHEN ISNULL(a.VKListe, 0) <> 0 THEN a.VKListe ELSE a.Brutto END FROM Artikel a WHERE a.Nummer = ArtikelUGS.Nummer), ISNULL(ListenVk, 0))
             + CASE WHEN @IN_MitKupferZuschlag = 1 THEN ISNULL((SELECT a.CU_Gewicht FROM Artikel a WHERE a.Nummer = ArtikelUGS.Nummer), 0) * ISNULL(@IN_Kupferpreis, 0) / 100 ELSE 0 END) * @Faktor
             / CASE WHEN @IN_PreisPerBeruecksichtigen = 1 AND ISNULL(CAST(PreisPer AS float), 0) > 0 THEN CAST(PreisPer AS float) ELSE 1 END, @Stellen)
    WHERE ProgID = @IN_ProgID
    UPDATE ArtikelUGS SET VKMulti = 1 + ISNULL(ZuschlagVk, 0) / 100, VKMultiKleinteile = 1 + ISNULL(ZuschlagVKKleinteile, 0) / 100
    WHERE ProgID = @IN_ProgID
END
GO

-- 102 Bestellungen_DatenCheck (DiverseFunktionen.TabellenDatenChecken): brings the order heads' state
-- flags in line with their lines: goods received once every line has come, delivery overdue while
-- goods are outstanding past the delivery date of an open order.
CREATE PROCEDURE [dbo].[Bestellungen_DatenCheck]
AS
BEGIN
    SET NOCOUNT ON
    UPDATE BestellKopf SET Ware_Eingegangen = CASE WHEN EXISTS (SELECT 1 FROM BestellElemente e WHERE e.KopfNummer = BestellKopf.Nummer)
        AND NOT EXISTS (SELECT 1 FROM BestellElemente e WHERE e.KopfNummer = BestellKopf.Nummer AND e.Ware_Gekommen = 0) THEN 1 ELSE 0 END
    UPDATE BestellKopf SET Lieferung_Ueberfaellig = CASE WHEN Ware_Eingegangen = 0 AND Abgeschlossen = 0 AND LieferDatum < GETDATE() THEN 1 ELSE 0 END
END
GO
GO
-- The till's receipts and lines as the customer information reads them (KISConnect in 050 and 103: a customer's
-- receipts, their amount Menge * VK, the article filter by HKZ and BestellNr); the till itself keeps them in the
-- LiBraS database (database/Belletra.sql), these are the columns KIS asks of them.
IF OBJECT_ID(N'dbo.KassenBelege') IS NULL
CREATE TABLE [dbo].[KassenBelege] (
    [KassenNr] INT NOT NULL, [BelegNr] INT NOT NULL, [Datum] DATETIME NULL, [AdrGruppe] TINYINT NULL, [AdrNummer] INT NULL,
    [ZahlungsBetrag] FLOAT NULL, [Geparkt] BIT NULL, [Storno] BIT NULL,
    CONSTRAINT [PK_KassenBelege] PRIMARY KEY ([KassenNr], [BelegNr]))
GO
IF OBJECT_ID(N'dbo.KassenVorgänge') IS NULL
CREATE TABLE [dbo].[KassenVorgänge] (
    [KassenNr] INT NOT NULL, [BelegNr] INT NOT NULL, [LfdNummer] INT NOT NULL, [VorgangsArt] INT NULL, [HKZ] NVARCHAR(4) NULL,
    [BestellNr] NVARCHAR(30) NULL, [Menge] FLOAT NULL, [VK] FLOAT NULL, [Gesamt] FLOAT NULL,
    CONSTRAINT [PK_KassenVorgänge] PRIMARY KEY ([KassenNr], [BelegNr], [LfdNummer]))
GO
-- IS_GetKasseJahresUmsatz (KISConnect.GetKasseJahresUmsatz in 050, the cash node of the KIS tree in 103): the cash
-- sales (Menge * VK of the lines, as KISConnect counts a receipt) of the customer's receipts that are neither parked
-- nor cancelled; with @IN_NurAktuellesJahr those of this year, with @IN_DatumVonBisEingrenzen those from @IN_DatumVon
-- to @IN_DatumBis.
CREATE PROCEDURE [dbo].[IS_GetKasseJahresUmsatz] @IN_Gruppe INT, @IN_KundenNummer INT, @IN_NurAktuellesJahr BIT = 0,
    @IN_DatumVonBisEingrenzen BIT = 0, @IN_DatumVon DATETIME = NULL, @IN_DatumBis DATETIME = NULL
AS
BEGIN
    SET NOCOUNT ON
    SELECT ISNULL(SUM(ISNULL(v.Menge, 0) * ISNULL(v.VK, 0)), 0)
    FROM KassenVorgänge v JOIN KassenBelege b ON b.KassenNr = v.KassenNr AND b.BelegNr = v.BelegNr
    WHERE b.AdrGruppe = @IN_Gruppe AND b.AdrNummer = @IN_KundenNummer AND ISNULL(b.Geparkt, 0) = 0 AND ISNULL(b.Storno, 0) = 0
      AND (@IN_NurAktuellesJahr = 0 OR YEAR(b.Datum) = YEAR(GETDATE()))
      AND (@IN_DatumVonBisEingrenzen = 0 OR (b.Datum >= @IN_DatumVon AND b.Datum <= @IN_DatumBis))
END
GO

-- A new line in an article bundle (clsDaten_ArtikelMakros.Insert): at @IN_ZeilenNummer (the lines
-- from there move down one), or after the last line when it is 0 or beyond; the line carries the
-- article's dealer (Haendler). @Out_ZeilenNummer: the new line's number.
CREATE PROCEDURE [dbo].[ArtikelMakro_ZeileEinfügen] @IN_HKZ varchar(4), @IN_MakroNummer varchar(15), @IN_ArtikelHKZ varchar(4) = '',
    @IN_ZeilenNummer int = 0, @Out_ZeilenNummer int OUTPUT
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @Letzte int
    SELECT @Letzte = ISNULL(MAX(ZeilenNummer), 0) FROM ArtikelMakros WHERE HKZ = @IN_HKZ AND MakroNummer = @IN_MakroNummer
    IF ISNULL(@IN_ZeilenNummer, 0) <= 0 OR @IN_ZeilenNummer > @Letzte
        SET @Out_ZeilenNummer = @Letzte + 1
    ELSE
    BEGIN
        SET @Out_ZeilenNummer = @IN_ZeilenNummer
        UPDATE ArtikelMakros SET ZeilenNummer = ZeilenNummer + 1
        WHERE HKZ = @IN_HKZ AND MakroNummer = @IN_MakroNummer AND ZeilenNummer >= @IN_ZeilenNummer
    END
    INSERT INTO ArtikelMakros (HKZ, MakroNummer, ZeilenNummer, Haendler, Menge)
    VALUES (@IN_HKZ, @IN_MakroNummer, @Out_ZeilenNummer, @IN_ArtikelHKZ, 1)
END
GO
-- Saves the dealer's article bundles (@IN_MakroNummer, '*': all) as articles with sub-articles
-- (Artikel_H_ndler, "Makros -> Unterartikel"): the bundle number becomes the order number of a main
-- article (made when missing, with the bundle's name), its article lines its sub-article list.
CREATE PROCEDURE [dbo].[Artikel_MakroAlsUnterArtikel] @IN_HKZ varchar(4), @IN_MakroNummer varchar(15) = '*'
AS
BEGIN
    SET NOCOUNT ON
    INSERT INTO Artikel (HKZ, BestellNr, Text1, AnlageDatum, Gelöscht)
    SELECT k.HKZ, k.MakroNummer, k.Bezeichnung, GETDATE(), 0 FROM ArtikelMakro_Kopf k
    WHERE k.HKZ = @IN_HKZ AND (@IN_MakroNummer = '*' OR k.MakroNummer = @IN_MakroNummer)
      AND NOT EXISTS (SELECT 1 FROM Artikel a WHERE a.HKZ = k.HKZ AND a.BestellNr = k.MakroNummer)
    DELETE FROM Artikel_UnterArtikel WHERE HauptHKZ = @IN_HKZ
      AND HauptBestellNr IN (SELECT MakroNummer FROM ArtikelMakro_Kopf WHERE HKZ = @IN_HKZ AND (@IN_MakroNummer = '*' OR MakroNummer = @IN_MakroNummer))
    INSERT INTO Artikel_UnterArtikel (HauptHKZ, HauptBestellNr, LfdNr, UnterHKZ, UnterBestellNr, Menge, Steuerung)
    SELECT m.HKZ, m.MakroNummer, m.ZeilenNummer, CASE WHEN ISNULL(m.Haendler, '') = '' THEN m.HKZ ELSE m.Haendler END, m.ArtikelNr, ISNULL(m.Menge, 1), 0
    FROM ArtikelMakros m INNER JOIN ArtikelMakro_Kopf k ON k.HKZ = m.HKZ AND k.MakroNummer = m.MakroNummer
    WHERE m.HKZ = @IN_HKZ AND (@IN_MakroNummer = '*' OR m.MakroNummer = @IN_MakroNummer) AND ISNULL(m.ArtikelNr, '') <> ''
END
GO
-- The customer's own sales prices for a small order's articles (054 UGS_Kalkulation_Adressen):
-- the workstation's article rows (ArtikelUGS) get the purchase price times the address's
-- calculation factor (Adressen.VKKalkulationsFaktor) as list price; without a factor they stay.
CREATE PROCEDURE [dbo].[Artikel_VK_NachWarengruppen] @AdrNummer int, @AdrGruppe int, @ProgID nvarchar(20)
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @Faktor float
    SELECT @Faktor = ISNULL(VKKalkulationsFaktor, 0) FROM Adressen WHERE Nummer = @AdrNummer AND Gruppe = @AdrGruppe
    IF ISNULL(@Faktor, 0) = 0 RETURN
    UPDATE ArtikelUGS SET ListenVk = ROUND(ISNULL(EK, 0) * @Faktor, 2)
    WHERE ProgID = @ProgID AND ISNULL(EK, 0) <> 0 AND ISNULL(Manueller_VK, 0) = 0 AND ISNULL(VomWarenkorb, 0) = 0
END
GO
-- The articles of the article lists (004 Artikel_Drucken_Listen): the dealer ('*': all), the field
-- @EingrenzenNach from @Von to @Bis ('*': open), the VAT rate ('*': all), only fixed-price ones, only
-- those whose purchase price isn't below the list price (@EKKontrolle), only those created / moved /
-- changed / repriced (@BewegungsArt 1-4) from @VonDatum to @BisDatum, with the stock data of store
-- @LagerNummer (-1: none), sorted by @SortierenNach. @MitEK, @MitBild and @UeberDruckstapel choose
-- what the form prints, not which articles.
CREATE PROCEDURE [dbo].[Artikel_Druckaufbereiten] @ProgID nvarchar(50), @HKZ nvarchar(10) = N'*', @Von nvarchar(50) = N'*', @Bis nvarchar(50) = N'*',
    @Mwst nvarchar(10) = N'*', @NurFestpreisArtikel bit = 0, @EingrenzenNach nvarchar(50) = N'Bestellnr', @SortierenNach nvarchar(50) = N'Bestellnr',
    @Absteigend bit = 0, @EKKontrolle bit = 0, @MitEK bit = 1, @MitBild bit = 1, @UeberDruckstapel bit = 0, @LagerNummer int = -1,
    @BewegungsArt int = 0, @VonDatum datetime = '19000101', @BisDatum datetime = '21001231'
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @Feld nvarchar(50) = REPLACE(REPLACE(LTRIM(RTRIM(ISNULL(@EingrenzenNach, N''))), N'[', N''), N']', N''),
            @Sort nvarchar(50) = REPLACE(REPLACE(LTRIM(RTRIM(ISNULL(@SortierenNach, N''))), N'[', N''), N']', N''), @sql nvarchar(max)
    IF @Feld NOT IN (N'Bestellnr', N'ArtikelNummer', N'Matchcode', N'Text1', N'HauptWarenGruppe', N'RabattGr', N'EuroArtikelNr', N'HerstellerNr', N'Lagerfach Nr')
        SET @Feld = N'Bestellnr'
    IF @Sort NOT IN (N'Bestellnr', N'ArtikelNummer', N'Matchcode', N'Text1', N'HauptWarenGruppe', N'RabattGr', N'EuroArtikelNr', N'HerstellerNr', N'Lagerfach Nr', N'HKZ')
        SET @Sort = N'Bestellnr'
    SET @Feld = CASE WHEN @Feld = N'Lagerfach Nr' THEN N'k.[Lagerfach Nr]' ELSE N'a.' + @Feld END
    SET @Sort = CASE WHEN @Sort = N'Lagerfach Nr' THEN N'k.[Lagerfach Nr]' ELSE N'a.' + @Sort END
    SET @sql = N'SELECT a.*, k.Lagernummer, k.[Lagerfach Nr], k.[Min Bestand], k.[Max Bestand], k.[Opt Bestand], k.Lagerbestand, k.Inventurbestand'
        + N' FROM Artikel a LEFT JOIN LagerKopf k ON k.ArtikelIdent = a.Nummer AND k.Lagernummer = @Lager AND ISNULL(k.Gelöscht, 0) = 0'
        + N' WHERE ISNULL(a.Gelöscht, 0) = 0 AND (@H = N''*'' OR a.HKZ = @H) AND (@V = N''*'' OR ' + @Feld + N' >= @V) AND (@B = N''*'' OR ' + @Feld + N' <= @B)'
        + N' AND (@M = N''*'' OR a.Mwst = @M) AND (@Fest = 0 OR ISNULL(a.VKListeFest, 0) = 1) AND (@Lager = -1 OR k.LagerArtikelIdent IS NOT NULL)'
        + N' AND (@EKK = 0 OR ISNULL(a.EK, 0) >= ISNULL(NULLIF(a.VKListe, 0), a.Brutto))'
        + N' AND (@Art NOT IN (1, 2, 3, 4) OR (CASE @Art WHEN 1 THEN a.AnlageDatum WHEN 2 THEN a.BewegungsDatum WHEN 3 THEN a.AenderungsDatum ELSE a.PreisAenderungsDatum END) BETWEEN @VD AND @BD)'
        + N' ORDER BY ' + @Sort + CASE WHEN @Absteigend = 1 THEN N' DESC' ELSE N'' END + N', a.HKZ, a.BestellNr'
    DECLARE @H nvarchar(10) = CASE WHEN LTRIM(RTRIM(ISNULL(@HKZ, N''))) IN (N'', N'*') THEN N'*' ELSE @HKZ END,
            @V nvarchar(50) = CASE WHEN LTRIM(RTRIM(ISNULL(@Von, N''))) IN (N'', N'*') THEN N'*' ELSE @Von END,
            @B nvarchar(50) = CASE WHEN LTRIM(RTRIM(ISNULL(@Bis, N''))) IN (N'', N'*') THEN N'*' ELSE @Bis END,
            @M nvarchar(10) = CASE WHEN LTRIM(RTRIM(ISNULL(@Mwst, N''))) IN (N'', N'*') THEN N'*' ELSE @Mwst END
    EXEC sp_executesql @sql, N'@H nvarchar(10), @V nvarchar(50), @B nvarchar(50), @M nvarchar(10), @Fest bit, @Lager int, @EKK bit, @Art int, @VD datetime, @BD datetime',
        @H = @H, @V = @V, @B = @B, @M = @M, @Fest = @NurFestpreisArtikel, @Lager = @LagerNummer, @EKK = @EKKontrolle, @Art = @BewegungsArt, @VD = @VonDatum, @BD = @BisDatum
END
GO
-- ZeitErf_Import (002 ZeitErfImport): one imported time of employee @AdrNr. Its result tells the import what was
-- wrong (1 Art not P/R/W, 2 unknown cost centre, 3 no hourly wage, 4 no hours) or 0 when the time was booked,
-- and handed to the cost control when @bitIsKostenUeberwachung is set. A Digi time brings hours and cost centre only.
CREATE PROCEDURE [dbo].[ZeitErf_Import] @DigiZeit bit = 0, @dblStunden float = 0, @strKST varchar(50) = '', @strArt varchar(1) = NULL,
    @dblPause float = 0, @strLohnart varchar(50) = NULL, @strErfasser nvarchar(50) = NULL, @dblAktRüstzeit float = 0,
    @strProjektNr varchar(50) = NULL, @AdrNr int, @AdrGr int = 4, @Datum datetime, @Von datetime = NULL, @Bis datetime = NULL,
    @strBemerkung nvarchar(max) = NULL, @strArbeitszeit nvarchar(50) = NULL, @strMulti float = 0, @bitIsKostenUeberwachung bit = 0
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @Lohn float = NULL, @SatzID int, @Multi float = CASE WHEN ISNULL(@strMulti, 0) > 0 THEN @strMulti ELSE 1 END
    IF @DigiZeit = 0 AND ISNULL(@strArt, '') NOT IN ('P', 'R', 'W') BEGIN SELECT 1 AS Ergebnis RETURN END
    IF NOT EXISTS (SELECT KostenStelle FROM Kostenstellen WHERE KostenStelle = @strKST) BEGIN SELECT 2 AS Ergebnis RETURN END
    SELECT @Lohn = LohnkostenProStunde FROM Adressen WHERE Gruppe = @AdrGr AND Nummer = @AdrNr
    IF ISNULL(@Lohn, 0) <= 0 BEGIN SELECT 3 AS Ergebnis RETURN END
    IF ISNULL(@dblStunden, 0) <= 0 BEGIN SELECT 4 AS Ergebnis RETURN END
    INSERT INTO ZF_Personal_Zeiten (AdrGruppe, AdrNummer, BuchungsDatum, Art, ProjektNr, Von, Bis, Pause, Menge, Multi, LohnkostenEinzel,
        Kostenstelle, Lohnart, Bemerkung, Erfasser, Typ, ZeitErfSonderTypen)
    VALUES (@AdrGr, @AdrNr, CONVERT(datetime, CONVERT(date, @Datum)), @strArt, @strProjektNr, @Von, @Bis, @dblPause, @dblStunden, @Multi, @Lohn,
        @strKST, @strLohnart, @strBemerkung, @strErfasser, 0, 0)
    SET @SatzID = SCOPE_IDENTITY()
    IF @bitIsKostenUeberwachung = 1 AND @strArt IN ('P', 'R')
    BEGIN
        DECLARE @Preis float = @Lohn * @Multi, @Tag datetime = CONVERT(datetime, CONVERT(date, @Datum))
        EXEC ZeitErf_KostenUeberwachungBuchen 0, @SatzID, @strArt, @strProjektNr, @strKST, @dblStunden, @strBemerkung, @AdrNr, @Tag, 0, @Preis, @Preis
    END
    SELECT 0 AS Ergebnis
END
GO
-- ZeitErf_Rüstzeit (002 ZeitErfImport): the set-up hours of an import day as a time of the employee, without a project.
CREATE PROCEDURE [dbo].[ZeitErf_Rüstzeit] @AdrNr int, @AdrGr int = 4, @RuestDatum datetime, @Stunden float, @Bermerkung nvarchar(max) = NULL,
    @KST varchar(50) = NULL, @LA int = 0
AS
BEGIN
    SET NOCOUNT ON
    INSERT INTO ZF_Personal_Zeiten (AdrGruppe, AdrNummer, BuchungsDatum, Menge, Multi, LohnkostenEinzel, Kostenstelle, Lohnart, Bemerkung, Typ, ZeitErfSonderTypen)
    SELECT @AdrGr, @AdrNr, CONVERT(datetime, CONVERT(date, @RuestDatum)), @Stunden, 1, LohnkostenProStunde, @KST, CAST(@LA AS varchar(50)), @Bermerkung, 0, 0
    FROM Adressen WHERE Gruppe = @AdrGr AND Nummer = @AdrNr
END
GO
-- Print lists of the time recording (002 ZFDruckProvider); the columns are those of the list samples there,
-- days as 'Di 10.03.2026', hours as '3,75 h'.
CREATE PROCEDURE [dbo].[ZeitErf_Druck_StundenListe_Kurz] @Nummer int, @Von datetime, @Bis datetime
AS
BEGIN
    SET NOCOUNT ON
    SELECT FORMAT(BuchungsDatum, 'ddd dd.MM.yyyy', 'de-DE') AS Datum, FORMAT(SUM(ISNULL(Menge, 0)), 'N2', 'de-DE') + ' h' AS Stunden,
        MAX(ISNULL(Bemerkung, '')) AS Bemerkung
    FROM ZF_Personal_Zeiten WHERE AdrGruppe = 4 AND AdrNummer = @Nummer AND BuchungsDatum >= @Von AND BuchungsDatum < DATEADD(day, 1, @Bis)
    GROUP BY BuchungsDatum ORDER BY BuchungsDatum
END
GO
CREATE PROCEDURE [dbo].[ZeitErf_Druck_KostenstellenListe] @Nummer int, @Von datetime, @Bis datetime
AS
BEGIN
    SET NOCOUNT ON
    SELECT Z.Kostenstelle + ISNULL(' - ' + K.Bezeichnung, '') AS KST, FORMAT(Z.BuchungsDatum, 'ddd dd.MM.yyyy', 'de-DE') AS Datum,
        ISNULL(FORMAT(Z.Von, 'HH:mm') + ' - ' + FORMAT(Z.Bis, 'HH:mm'), '') AS VonBis, FORMAT(ISNULL(Z.Menge, 0), 'N2', 'de-DE') + ' h' AS Stunden,
        ISNULL(Z.Bemerkung, '') AS Bemerkung
    FROM ZF_Personal_Zeiten Z LEFT JOIN Kostenstellen K ON K.KostenStelle = Z.Kostenstelle
    WHERE Z.AdrGruppe = 4 AND Z.AdrNummer = @Nummer AND Z.BuchungsDatum >= @Von AND Z.BuchungsDatum < DATEADD(day, 1, @Bis)
        AND Z.Kostenstelle IN (SELECT KostenStelle FROM #TmpKostenstellenlisteDruck)
    ORDER BY Z.Kostenstelle, Z.BuchungsDatum, Z.Von
END
GO
CREATE PROCEDURE [dbo].[ZeitErf_Druck_KostenstellenListeKST] @Von datetime, @Bis datetime
AS
BEGIN
    SET NOCOUNT ON
    SELECT Z.Kostenstelle + ISNULL(' - ' + K.Bezeichnung, '') AS KST, M.Name AS Monteur, FORMAT(Z.BuchungsDatum, 'ddd dd.MM.yyyy', 'de-DE') AS Datum,
        ISNULL(FORMAT(Z.Von, 'HH:mm') + ' - ' + FORMAT(Z.Bis, 'HH:mm'), '') AS VonBis, FORMAT(ISNULL(Z.Menge, 0), 'N2', 'de-DE') + ' h' AS Stunden
    FROM ZF_Personal_Zeiten Z JOIN #TmpMontListeDruck M ON M.Nummer = Z.AdrNummer LEFT JOIN Kostenstellen K ON K.KostenStelle = Z.Kostenstelle
    WHERE Z.AdrGruppe = 4 AND Z.BuchungsDatum >= @Von AND Z.BuchungsDatum < DATEADD(day, 1, @Bis)
        AND Z.Kostenstelle IN (SELECT KostenStelle FROM #TmpKSTListeDruck)
    ORDER BY Z.Kostenstelle, M.Name, Z.BuchungsDatum, Z.Von
END
GO
CREATE PROCEDURE [dbo].[ZeitErf_Druck_LohnartlListe] @Nummer int, @Von datetime, @Bis datetime
AS
BEGIN
    SET NOCOUNT ON
    SELECT Z.Lohnart + ISNULL(' - ' + L.Bezeichnung, '') AS LArt, FORMAT(Z.BuchungsDatum, 'ddd dd.MM.yyyy', 'de-DE') AS Datum,
        ISNULL(FORMAT(Z.Von, 'HH:mm') + ' - ' + FORMAT(Z.Bis, 'HH:mm'), '') AS VonBis, FORMAT(ISNULL(Z.Menge, 0), 'N2', 'de-DE') + ' h' AS Stunden
    FROM ZF_Personal_Zeiten Z LEFT JOIN ZF_Lohnarten L ON CAST(L.Lohnartnummer AS varchar(50)) = Z.Lohnart
    WHERE Z.AdrGruppe = 4 AND Z.AdrNummer = @Nummer AND Z.BuchungsDatum >= @Von AND Z.BuchungsDatum < DATEADD(day, 1, @Bis)
        AND Z.Lohnart IN (SELECT Lohnart FROM #TmpLohnartlisteDruck)
    ORDER BY Z.Lohnart, Z.BuchungsDatum, Z.Von
END
GO
-- The times booked on a project or order, sorted by name and day (@Sortierung 0) or day and name (1).
CREATE PROCEDURE [dbo].[ZeitErf_Druck_ProjektListe_Kurz] @ProjNr varchar(50), @Sortierung int = 0
AS
BEGIN
    SET NOCOUNT ON
    SELECT ISNULL(A.Name1, A.SuchName) AS Name, ISNULL(FORMAT(Z.Von, 'HH:mm') + ' - ' + FORMAT(Z.Bis, 'HH:mm'), '') AS VonBis,
        FORMAT(Z.BuchungsDatum, 'ddd dd.MM.yyyy', 'de-DE') AS Datum, FORMAT(ISNULL(Z.Menge, 0), 'N2', 'de-DE') + ' h' AS Stunden
    FROM ZF_Personal_Zeiten Z LEFT JOIN Adressen A ON A.Gruppe = Z.AdrGruppe AND A.Nummer = Z.AdrNummer
    WHERE Z.ProjektNr = @ProjNr
    ORDER BY CASE WHEN @Sortierung = 1 THEN '' ELSE ISNULL(A.Name1, A.SuchName) END, Z.BuchungsDatum, ISNULL(A.Name1, A.SuchName), Z.Von
END
GO
CREATE PROCEDURE [dbo].[ZeitErf_Druck_ProjektListe_Lang] @ProjNr varchar(50), @Sortierung int = 0
AS
BEGIN
    SET NOCOUNT ON
    SELECT ISNULL(A.Name1, A.SuchName) AS Name, FORMAT(Z.BuchungsDatum, 'ddd dd.MM.yyyy', 'de-DE') AS Datum,
        FORMAT(ISNULL(Z.Menge, 0), 'N2', 'de-DE') + ' h' AS Stunden, ISNULL(Z.Kostenstelle + ISNULL(' - ' + K.Bezeichnung, ''), '') AS KST,
        ISNULL(Z.Lohnart + ISNULL(' - ' + L.Bezeichnung, ''), '') AS LArt, ISNULL(Z.Bemerkung, '') AS Bemerkung
    FROM ZF_Personal_Zeiten Z LEFT JOIN Adressen A ON A.Gruppe = Z.AdrGruppe AND A.Nummer = Z.AdrNummer
        LEFT JOIN Kostenstellen K ON K.KostenStelle = Z.Kostenstelle LEFT JOIN ZF_Lohnarten L ON CAST(L.Lohnartnummer AS varchar(50)) = Z.Lohnart
    WHERE Z.ProjektNr = @ProjNr
    ORDER BY CASE WHEN @Sortierung = 1 THEN '' ELSE ISNULL(A.Name1, A.SuchName) END, Z.BuchungsDatum, ISNULL(A.Name1, A.SuchName), Z.Von
END
GO
CREATE PROCEDURE [dbo].[ZeitErf_Druck_Ausloeseliste_Details] @Nummer int, @Von datetime, @Bis datetime
AS
BEGIN
    SET NOCOUNT ON
    SELECT FORMAT(P.BuchungsDatum, 'dd.MM.yyyy') AS Tag, FORMAT(ISNULL(P.Ausloese, 0), 'N2', 'de-DE') AS Ausloese,
        ISNULL(P.Bemerkung, ISNULL(A.Bezeichnung, '')) AS Bemerkung
    FROM ZF_Personal_Ausloese P LEFT JOIN ZeitErf_Ausloese A ON A.AusloeseID = P.AusloeseID
    WHERE P.AdrGruppe = 4 AND P.AdrNummer = @Nummer AND P.BuchungsDatum >= @Von AND P.BuchungsDatum < DATEADD(day, 1, @Bis)
    ORDER BY P.BuchungsDatum
END
GO
-- The month closing @Monat ('MM/yyyy') of the employees in #TmpMonatsabschlussListeDruck, with the time off in lieu and
-- the paid overtime booked in the month from @Von on.
CREATE PROCEDURE [dbo].[ZeitErf_Druck_Monatsabschluss_Liste] @Monat varchar(7), @Von datetime
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @Ende datetime = DATEADD(month, 1, @Von)
    SELECT T.Name, FORMAT(ISNULL(M.UrlaubRest, 0), 'N2', 'de-DE') + ' h' AS RestUrlaub, FORMAT(ISNULL(M.KrankBisher, 0), 'N2', 'de-DE') + ' h' AS BishKrank,
        FORMAT(ISNULL(M.ÜStdRest, 0), 'N2', 'de-DE') + ' h' AS FehlzÜStd,
        FORMAT(ISNULL((SELECT SUM(Menge) FROM ZF_Personal_Zeiten Z WHERE Z.AdrGruppe = 4 AND Z.AdrNummer = T.AdrNr AND Z.ZA = 1
            AND Z.BuchungsDatum >= @Von AND Z.BuchungsDatum < @Ende), 0), 'N2', 'de-DE') AS genZA,
        FORMAT(ISNULL((SELECT SUM(Menge) FROM ZF_Personal_Zeiten Z WHERE Z.AdrGruppe = 4 AND Z.AdrNummer = T.AdrNr AND Z.ÜStdBezahlt = 1
            AND Z.BuchungsDatum >= @Von AND Z.BuchungsDatum < @Ende), 0), 'N2', 'de-DE') AS bezÜStd,
        FORMAT(0, 'N2', 'de-DE') AS manÜStd, FORMAT(ISNULL(M.UrlaubRest_Tag, 0), 'N1', 'de-DE') + ' T' AS RestUrlaubTage,
        FORMAT(ISNULL(M.KrankBisher_Tag, 0), 'N1', 'de-DE') + ' T' AS BishKrankTage
    FROM #TmpMonatsabschlussListeDruck T LEFT JOIN ZeitErf_Monatsabschluß M ON M.AdrNr = T.AdrNr AND M.AdrGrp = 4 AND M.Monat = @Monat
    ORDER BY T.Name
END
GO

-- The article prices of the price groups (read by 023/054 when an order has a price group; filled
-- by Artikel_PreisKalkulieren, copied by 004's import).
IF OBJECT_ID(N'dbo.ArtikelPreise') IS NULL
CREATE TABLE [dbo].[ArtikelPreise] (
    [ArtikelIdent] INT NOT NULL, [PreisGruppe] VARCHAR(255) NOT NULL, [Preis] FLOAT NULL, [BerechnetAm] DATETIME NULL,
    PRIMARY KEY ([ArtikelIdent], [PreisGruppe]))
GO
-- The price group's prices of a dealer's articles (Artikel_RabWarPreisZusch, "Preisgruppe
-- kalkulieren"): the group's base (KalkulationsArt 1 purchase price, 2 list price, 3 list price
-- with the article's small-order multiplier) plus its margin (KalkulationsSpanne, a fraction),
-- rounded to Rundung decimals (negative: tens, hundreds); a price that moves by no more than the
-- group's tolerance (Tolleranz) stays.
CREATE PROCEDURE [dbo].[Artikel_PreisKalkulieren] @HKZ varchar(4), @Preisgruppe varchar(255)
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @Art int, @Spanne float, @Rundung int, @Toleranz float
    SELECT @Art = ISNULL(KalkulationsArt, 1), @Spanne = ISNULL(KalkulationsSpanne, 0), @Rundung = ISNULL(Rundung, 2), @Toleranz = ISNULL(Tolleranz, 0)
    FROM PreisGruppen WHERE Nummer = @Preisgruppe
    IF @Art IS NULL RETURN
    CREATE TABLE #GrpPreis (ArtikelIdent int NOT NULL, Preis float NULL)
    INSERT INTO #GrpPreis (ArtikelIdent, Preis)
    SELECT a.Nummer, ROUND((CASE @Art WHEN 1 THEN ISNULL(a.EK, 0)
                                      WHEN 3 THEN ISNULL(NULLIF(a.VKListe, 0), ISNULL(a.Brutto, 0)) * ISNULL(NULLIF(a.RegieZuschlagsMultiFest, 0), 1)
                                      ELSE ISNULL(NULLIF(a.VKListe, 0), ISNULL(a.Brutto, 0)) END) * (1 + @Spanne), @Rundung)
    FROM Artikel a WHERE a.HKZ = @HKZ AND ISNULL(a.Gelöscht, 0) = 0
    DELETE FROM #GrpPreis WHERE ArtikelIdent IN (SELECT p.ArtikelIdent FROM ArtikelPreise p INNER JOIN #GrpPreis g ON g.ArtikelIdent = p.ArtikelIdent
        WHERE p.PreisGruppe = @Preisgruppe AND ABS(ISNULL(p.Preis, 0) - ISNULL(g.Preis, 0)) <= @Toleranz AND @Toleranz > 0)
    DELETE FROM ArtikelPreise WHERE PreisGruppe = @Preisgruppe AND ArtikelIdent IN (SELECT ArtikelIdent FROM #GrpPreis)
    INSERT INTO ArtikelPreise (ArtikelIdent, PreisGruppe, Preis, BerechnetAm) SELECT ArtikelIdent, @Preisgruppe, Preis, GETDATE() FROM #GrpPreis
    DROP TABLE #GrpPreis
END
GO
-- ZeitErf_TOMTOMBuchungen: the columns 002 MobileZeiten and 039 ZeitErfVelbefenImport read and write besides the first ones.
ALTER TABLE ZeitErf_TOMTOMBuchungen ADD Auswahl bit NOT NULL DEFAULT 1, Pause float NULL, Lohnart int NULL, Multi float NULL,
    MonteurName nvarchar(255) NULL, KundenNr int NULL, Kunden_Gruppe int NULL, KundenGr int NULL, FahrzeugNr nvarchar(50) NULL,
    AW float NULL, PosLat float NULL, PosLng float NULL, Typ int NULL, Tag float NULL, MobZeGUID nvarchar(100) NULL,
    AusloeseID int NULL, ZeitErfSonderTypen int NULL
GO
-- ZeitErf_GetTOMTOMBuchungen (002 MobileZeiten): the received mobile times waiting to be booked, with the name of
-- their project or order, the hours the employee has booked that day and whether his month is closed.
CREATE PROCEDURE [dbo].[ZeitErf_GetTOMTOMBuchungen]
AS
BEGIN
    SET NOCOUNT ON
    SELECT T.*, ISNULL(P.Bezeichnung, K.Bezeichnung) AS VorgangsName,
        ISNULL((SELECT SUM(Z.Menge) FROM ZF_Personal_Zeiten Z WHERE Z.AdrGruppe = 4 AND Z.AdrNummer = T.MonteurNr
            AND CONVERT(date, Z.BuchungsDatum) = CONVERT(date, T.Datum)), 0) AS TagesIstAZ,
        CAST(CASE WHEN EXISTS (SELECT M.ID FROM ZeitErf_Monatsabschluß M WHERE M.AdrGrp = 4 AND M.AdrNr = T.MonteurNr
            AND M.Monat = RIGHT('0' + CAST(MONTH(T.Datum) AS varchar(2)), 2) + '/' + CAST(YEAR(T.Datum) AS varchar(4))) THEN 1 ELSE 0 END AS bit) AS MonatsabschlussGebucht
    FROM ZeitErf_TOMTOMBuchungen T LEFT JOIN Projekte P ON T.Art = 'P' AND P.ProjektNr = T.VorgangsNr
        LEFT JOIN KleinteilKopf K ON T.Art <> 'P' AND K.Nummer = T.VorgangsNr
    ORDER BY T.Datum, T.MonteurNr, T.ZeitVon
END
GO
-- ZeitErf_ZeitenPrüfen (002 MobileZeiten): what stands against booking the received times (all, or only the selected
-- ones for @Auswahl 1), one line (Beschreibung) per time and fault: no working-time model, month closed, no cost
-- centre, overlap with a booked time.
CREATE PROCEDURE [dbo].[ZeitErf_ZeitenPrüfen] @RechnerID nvarchar(100) = NULL, @Auswahl bit = 0
AS
BEGIN
    SET NOCOUNT ON
    CREATE TABLE #ZFPruefung (Datum datetime, MonteurNr int, Beschreibung nvarchar(500))
    INSERT INTO #ZFPruefung SELECT T.Datum, T.MonteurNr, FORMAT(T.Datum, 'dd.MM.yyyy') + ' ' + ISNULL(T.MonteurName, CAST(T.MonteurNr AS varchar(10)))
        + ': kein Arbeitszeitmodell zugeordnet'
    FROM ZeitErf_TOMTOMBuchungen T WHERE (@Auswahl = 0 OR T.Auswahl = 1)
        AND NOT EXISTS (SELECT S.ModellID FROM ZF_Personal_SollArbeitszeiten S WHERE S.AdrGruppe = 4 AND S.AdrNummer = T.MonteurNr)
    INSERT INTO #ZFPruefung SELECT T.Datum, T.MonteurNr, FORMAT(T.Datum, 'dd.MM.yyyy') + ' ' + ISNULL(T.MonteurName, CAST(T.MonteurNr AS varchar(10)))
        + ': Monatsabschluss bereits gebucht'
    FROM ZeitErf_TOMTOMBuchungen T WHERE (@Auswahl = 0 OR T.Auswahl = 1)
        AND EXISTS (SELECT M.ID FROM ZeitErf_Monatsabschluß M WHERE M.AdrGrp = 4 AND M.AdrNr = T.MonteurNr
            AND M.Monat = RIGHT('0' + CAST(MONTH(T.Datum) AS varchar(2)), 2) + '/' + CAST(YEAR(T.Datum) AS varchar(4)))
    INSERT INTO #ZFPruefung SELECT T.Datum, T.MonteurNr, FORMAT(T.Datum, 'dd.MM.yyyy') + ' ' + ISNULL(T.MonteurName, CAST(T.MonteurNr AS varchar(10)))
        + ': keine Kostenstelle angegeben'
    FROM ZeitErf_TOMTOMBuchungen T WHERE (@Auswahl = 0 OR T.Auswahl = 1) AND ISNULL(T.Kostenstelle, '') = ''
    INSERT INTO #ZFPruefung SELECT T.Datum, T.MonteurNr, FORMAT(T.Datum, 'dd.MM.yyyy') + ' ' + ISNULL(T.MonteurName, CAST(T.MonteurNr AS varchar(10)))
        + ': ' + FORMAT(T.ZeitVon, 'HH:mm') + ' - ' + FORMAT(T.ZeitBis, 'HH:mm') + ' überschneidet sich mit einer gebuchten Zeit'
    FROM ZeitErf_TOMTOMBuchungen T WHERE (@Auswahl = 0 OR T.Auswahl = 1) AND T.ZeitVon IS NOT NULL AND T.ZeitBis IS NOT NULL
        AND EXISTS (SELECT Z.SatzID FROM ZF_Personal_Zeiten Z WHERE Z.AdrGruppe = 4 AND Z.AdrNummer = T.MonteurNr
            AND CONVERT(date, Z.BuchungsDatum) = CONVERT(date, T.Datum) AND Z.Von IS NOT NULL AND Z.Bis IS NOT NULL
            AND CONVERT(varchar(5), Z.Von, 108) < CONVERT(varchar(5), T.ZeitBis, 108) AND CONVERT(varchar(5), Z.Bis, 108) > CONVERT(varchar(5), T.ZeitVon, 108))
    SELECT Beschreibung FROM #ZFPruefung ORDER BY Datum, MonteurNr
    DROP TABLE #ZFPruefung
END
GO
-- ZeitErf_GetProjektadresse (039 Velbefen export): the building site of a project order, its object address
-- (group 2) or else the customer's (21), with the customer's address as RechAdr; shaped like the order rows the
-- export reads for Regie orders.
CREATE PROCEDURE [dbo].[ZeitErf_GetProjektadresse] @AuftragNr varchar(10)
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @Gruppe int = 21
    IF EXISTS (SELECT AuftragNr FROM Auftrag_Adr WHERE AuftragNr = @AuftragNr AND AuftragStatus = 0 AND Gruppe = 2) SET @Gruppe = 2
    SELECT 'P' AS Art, A.AuftragNr AS Nummer, (SELECT TOP 1 Datum FROM Auftrag WHERE AuftragNr = @AuftragNr) AS Datum, A.Name1, A.Straße, A.PLZ, A.Ort,
        ISNULL((SELECT TOP 1 K.Name1 + ', ' + K.Straße + ', ' + K.PLZ + ', ' + K.Ort FROM Auftrag_Adr K
            WHERE K.AuftragNr = @AuftragNr AND K.AuftragStatus = 0 AND K.Gruppe = 21), '') AS RechAdr, 0 AS Übertragen
    FROM Auftrag_Adr A WHERE A.AuftragNr = @AuftragNr AND A.AuftragStatus = 0 AND A.Gruppe = @Gruppe
END
GO

-- ZeitErf_Druck_StundenListe_Lang (002 ZFDruckProvider): every day of the month of @Von (@CountOfDays days) with the
-- employee's planned hours (his deviation of the day, else his week model; on a holiday that is not paid none, on a
-- regional holiday switched on its hours) and the hours booked that day, then each of its times and allowances.
CREATE PROCEDURE [dbo].[ZeitErf_Druck_StundenListe_Lang] @Nummer int, @Von datetime, @Bis datetime, @CountOfDays int,
    @Neujahr datetime = NULL, @Karfreitag datetime = NULL, @Ostermontag datetime = NULL, @Maifeiertag datetime = NULL, @ChristiHimmelfahrt datetime = NULL, @Pfingstmontag datetime = NULL, @TagdDtEinheit datetime = NULL, @1Weihnachtstag datetime = NULL, @2Weihnachtstag datetime = NULL,
    @HlDreiKoenigeIsFeiertag bit = 0, @HlDreiKoenige datetime = NULL, @HlDreiKoenigeStunden float = 0, @RosenmontagIsFeiertag bit = 0, @Rosenmontag datetime = NULL, @RosenmontagStunden float = 0, @FaschingsdienstagIsFeiertag bit = 0, @Faschingsdienstag datetime = NULL, @FaschingsdienstagStunden float = 0, @FronleichnamIsFeiertag bit = 0, @Fronleichnam datetime = NULL, @FronleichnamStunden float = 0, @MariaHimmelfahrtIsFeiertag bit = 0, @MariaHimmelfahrt datetime = NULL, @MariaHimmelfahrtStunden float = 0, @WeltkindertagIsFeiertag bit = 0, @Weltkindertag datetime = NULL, @WeltkindertagStunden float = 0, @ReformationstagIsFeiertag bit = 0, @Reformationstag datetime = NULL, @ReformationstagStunden float = 0, @AllerheiligenIsFeiertag bit = 0, @Allerheiligen datetime = NULL, @AllerheiligenStunden float = 0, @BußUndBettagIsFeiertag bit = 0, @BußUndBettag datetime = NULL, @BußUndBettagStunden float = 0, @HeiligabendIsFeiertag bit = 0, @Heiligabend datetime = NULL, @HeiligabendStunden float = 0, @SylvesterIsFeiertag bit = 0, @Sylvester datetime = NULL, @SylvesterStunden float = 0
AS
BEGIN
    SET NOCOUNT ON
    CREATE TABLE #ZFFeiertage (Datum datetime, Stunden float)
    INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @Neujahr)), 0)
    INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @Karfreitag)), 0)
    INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @Ostermontag)), 0)
    INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @Maifeiertag)), 0)
    INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @ChristiHimmelfahrt)), 0)
    INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @Pfingstmontag)), 0)
    INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @TagdDtEinheit)), 0)
    INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @1Weihnachtstag)), 0)
    INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @2Weihnachtstag)), 0)
    IF @HlDreiKoenigeIsFeiertag = 1 INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @HlDreiKoenige)), @HlDreiKoenigeStunden)
    IF @RosenmontagIsFeiertag = 1 INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @Rosenmontag)), @RosenmontagStunden)
    IF @FaschingsdienstagIsFeiertag = 1 INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @Faschingsdienstag)), @FaschingsdienstagStunden)
    IF @FronleichnamIsFeiertag = 1 INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @Fronleichnam)), @FronleichnamStunden)
    IF @MariaHimmelfahrtIsFeiertag = 1 INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @MariaHimmelfahrt)), @MariaHimmelfahrtStunden)
    IF @WeltkindertagIsFeiertag = 1 INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @Weltkindertag)), @WeltkindertagStunden)
    IF @ReformationstagIsFeiertag = 1 INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @Reformationstag)), @ReformationstagStunden)
    IF @AllerheiligenIsFeiertag = 1 INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @Allerheiligen)), @AllerheiligenStunden)
    IF @BußUndBettagIsFeiertag = 1 INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @BußUndBettag)), @BußUndBettagStunden)
    IF @HeiligabendIsFeiertag = 1 INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @Heiligabend)), @HeiligabendStunden)
    IF @SylvesterIsFeiertag = 1 INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @Sylvester)), @SylvesterStunden)
    CREATE TABLE #ZFListe (Tag datetime, Nr int, Datum nvarchar(20), SollAZ nvarchar(20), IstAZ nvarchar(20), VonBis nvarchar(20), Stunden nvarchar(20),
        Pause nvarchar(20), Auslöse nvarchar(20), Bemerkung nvarchar(max))
    DECLARE @Tag datetime = DATEADD(day, 1 - DAY(@Von), CONVERT(datetime, CONVERT(date, @Von))), @i int = 0, @Soll float, @Ist float, @Modell int = 0
    SELECT @Modell = ModellID FROM ZF_Personal_SollArbeitszeiten WHERE AdrGruppe = 4 AND AdrNummer = @Nummer
    WHILE @i < @CountOfDays
    BEGIN
        SET @Soll = NULL
        SELECT @Soll = Stunden FROM #ZFFeiertage WHERE Datum = @Tag
        IF @Soll IS NULL AND EXISTS (SELECT TagesAbweichungID FROM ZeitErf_TagesAbweichung WHERE ObjID = @Nummer AND CONVERT(date, Datum) = CONVERT(date, @Tag))
            SELECT @Soll = SUM(DATEDIFF(minute, Beginn, Ende) / 60.0 - ISNULL(Pause, 0)) FROM ZeitErf_TagesAbweichung
            WHERE ObjID = @Nummer AND CONVERT(date, Datum) = CONVERT(date, @Tag) AND KategorieID = 1
        ELSE IF @Soll IS NULL
            SELECT @Soll = SUM(DATEDIFF(minute, Beginn, Ende) / 60.0 - ISNULL(Pause, 0)) FROM ZeitErf_WochenModell
            WHERE WochenID = @Modell AND Wochentag = DATEDIFF(day, '19000101', @Tag) % 7 + 1 AND KategorieID = 1 AND ISNULL(Aktiviert, 1) = 1
        SELECT @Ist = ISNULL(SUM(Menge), 0) FROM ZF_Personal_Zeiten WHERE AdrGruppe = 4 AND AdrNummer = @Nummer AND CONVERT(date, BuchungsDatum) = CONVERT(date, @Tag)
        INSERT INTO #ZFListe SELECT @Tag, ROW_NUMBER() OVER (ORDER BY Von, SatzID), FORMAT(@Tag, 'ddd dd.MM.yyyy', 'de-DE'), FORMAT(ISNULL(@Soll, 0), 'N2', 'de-DE'),
            FORMAT(@Ist, 'N2', 'de-DE'), ISNULL(FORMAT(Von, 'HH:mm') + ' - ' + FORMAT(Bis, 'HH:mm'), ''), FORMAT(ISNULL(Menge, 0), 'N2', 'de-DE'),
            FORMAT(ISNULL(Pause, 0), 'N2', 'de-DE'), '', ISNULL(Bemerkung, '')
        FROM ZF_Personal_Zeiten WHERE AdrGruppe = 4 AND AdrNummer = @Nummer AND CONVERT(date, BuchungsDatum) = CONVERT(date, @Tag)
        INSERT INTO #ZFListe SELECT @Tag, 1000 + ID, FORMAT(@Tag, 'ddd dd.MM.yyyy', 'de-DE'), FORMAT(ISNULL(@Soll, 0), 'N2', 'de-DE'), FORMAT(@Ist, 'N2', 'de-DE'),
            '', '', '', FORMAT(ISNULL(Ausloese, 0), 'N2', 'de-DE'), ISNULL(Bemerkung, '')
        FROM ZF_Personal_Ausloese WHERE AdrGruppe = 4 AND AdrNummer = @Nummer AND CONVERT(date, BuchungsDatum) = CONVERT(date, @Tag)
        IF NOT EXISTS (SELECT Nr FROM #ZFListe WHERE Tag = @Tag)
            INSERT INTO #ZFListe VALUES (@Tag, 0, FORMAT(@Tag, 'ddd dd.MM.yyyy', 'de-DE'), FORMAT(ISNULL(@Soll, 0), 'N2', 'de-DE'), FORMAT(@Ist, 'N2', 'de-DE'), '', '', '', '', '')
        SET @Tag = DATEADD(day, 1, @Tag)
        SET @i = @i + 1
    END
    SELECT Datum, SollAZ, IstAZ, VonBis, Stunden, Pause, Auslöse, Bemerkung FROM #ZFListe ORDER BY Tag, Nr
    DROP TABLE #ZFListe
    DROP TABLE #ZFFeiertage
END
GO

-- ZeitErf_AZModellLikeVorbe (039 ZeitErfVelbefenAZModellCollection): the working times of model @WochenID
-- (ZeitErf_Arbeitszeiten) in the export's shape: per day begin, end ('HH:mm') and break, and its surcharge zones
-- 1 to 4 (the overtime windows Ü1 to Ü4, with their surcharge in percent); zones 5 and 6 stay empty.
CREATE PROCEDURE [dbo].[ZeitErf_AZModellLikeVorbe] @WochenID int
AS
BEGIN
    SET NOCOUNT ON
    SELECT TOP 1 FORMAT(Mo_Beginn, 'HH:mm') AS MoBeg, FORMAT(Mo_Ende, 'HH:mm') AS MoEnd, FORMAT(ISNULL(Mo_Pause, 0), 'N2', 'de-DE') AS MoPau,
        FORMAT(Ü1_Mo_Beginn, 'HH:mm') AS Mo1B, FORMAT(Ü1_Mo_Ende, 'HH:mm') AS Mo1E, CAST(ROUND((ISNULL(Ü1_Multi, 1) - 1) * 100, 0) AS int) AS Mo1P, FORMAT(Ü2_Mo_Beginn, 'HH:mm') AS Mo2B, FORMAT(Ü2_Mo_Ende, 'HH:mm') AS Mo2E, CAST(ROUND((ISNULL(Ü2_Multi, 1) - 1) * 100, 0) AS int) AS Mo2P, FORMAT(Ü3_Mo_Beginn, 'HH:mm') AS Mo3B, FORMAT(Ü3_Mo_Ende, 'HH:mm') AS Mo3E, CAST(ROUND((ISNULL(Ü3_Multi, 1) - 1) * 100, 0) AS int) AS Mo3P, FORMAT(Ü4_Mo_Beginn, 'HH:mm') AS Mo4B, FORMAT(Ü4_Mo_Ende, 'HH:mm') AS Mo4E, CAST(ROUND((ISNULL(Ü4_Multi, 1) - 1) * 100, 0) AS int) AS Mo4P, NULL AS Mo5B, NULL AS Mo5E, 0 AS Mo5P, NULL AS Mo6B, NULL AS Mo6E, 0 AS Mo6P,
        FORMAT(Di_Beginn, 'HH:mm') AS DiBeg, FORMAT(Di_Ende, 'HH:mm') AS DiEnd, FORMAT(ISNULL(Di_Pause, 0), 'N2', 'de-DE') AS DiPau,
        FORMAT(Ü1_Di_Beginn, 'HH:mm') AS Di1B, FORMAT(Ü1_Di_Ende, 'HH:mm') AS Di1E, CAST(ROUND((ISNULL(Ü1_Multi, 1) - 1) * 100, 0) AS int) AS Di1P, FORMAT(Ü2_Di_Beginn, 'HH:mm') AS Di2B, FORMAT(Ü2_Di_Ende, 'HH:mm') AS Di2E, CAST(ROUND((ISNULL(Ü2_Multi, 1) - 1) * 100, 0) AS int) AS Di2P, FORMAT(Ü3_Di_Beginn, 'HH:mm') AS Di3B, FORMAT(Ü3_Di_Ende, 'HH:mm') AS Di3E, CAST(ROUND((ISNULL(Ü3_Multi, 1) - 1) * 100, 0) AS int) AS Di3P, FORMAT(Ü4_Di_Beginn, 'HH:mm') AS Di4B, FORMAT(Ü4_Di_Ende, 'HH:mm') AS Di4E, CAST(ROUND((ISNULL(Ü4_Multi, 1) - 1) * 100, 0) AS int) AS Di4P, NULL AS Di5B, NULL AS Di5E, 0 AS Di5P, NULL AS Di6B, NULL AS Di6E, 0 AS Di6P,
        FORMAT(Mi_Beginn, 'HH:mm') AS MiBeg, FORMAT(Mi_Ende, 'HH:mm') AS MiEnd, FORMAT(ISNULL(Mi_Pause, 0), 'N2', 'de-DE') AS MiPau,
        FORMAT(Ü1_Mi_Beginn, 'HH:mm') AS Mi1B, FORMAT(Ü1_Mi_Ende, 'HH:mm') AS Mi1E, CAST(ROUND((ISNULL(Ü1_Multi, 1) - 1) * 100, 0) AS int) AS Mi1P, FORMAT(Ü2_Mi_Beginn, 'HH:mm') AS Mi2B, FORMAT(Ü2_Mi_Ende, 'HH:mm') AS Mi2E, CAST(ROUND((ISNULL(Ü2_Multi, 1) - 1) * 100, 0) AS int) AS Mi2P, FORMAT(Ü3_Mi_Beginn, 'HH:mm') AS Mi3B, FORMAT(Ü3_Mi_Ende, 'HH:mm') AS Mi3E, CAST(ROUND((ISNULL(Ü3_Multi, 1) - 1) * 100, 0) AS int) AS Mi3P, FORMAT(Ü4_Mi_Beginn, 'HH:mm') AS Mi4B, FORMAT(Ü4_Mi_Ende, 'HH:mm') AS Mi4E, CAST(ROUND((ISNULL(Ü4_Multi, 1) - 1) * 100, 0) AS int) AS Mi4P, NULL AS Mi5B, NULL AS Mi5E, 0 AS Mi5P, NULL AS Mi6B, NULL AS Mi6E, 0 AS Mi6P,
        FORMAT(Do_Beginn, 'HH:mm') AS DoBeg, FORMAT(Do_Ende, 'HH:mm') AS DoEnd, FORMAT(ISNULL(Do_Pause, 0), 'N2', 'de-DE') AS DoPau,
        FORMAT(Ü1_Do_Beginn, 'HH:mm') AS Do1B, FORMAT(Ü1_Do_Ende, 'HH:mm') AS Do1E, CAST(ROUND((ISNULL(Ü1_Multi, 1) - 1) * 100, 0) AS int) AS Do1P, FORMAT(Ü2_Do_Beginn, 'HH:mm') AS Do2B, FORMAT(Ü2_Do_Ende, 'HH:mm') AS Do2E, CAST(ROUND((ISNULL(Ü2_Multi, 1) - 1) * 100, 0) AS int) AS Do2P, FORMAT(Ü3_Do_Beginn, 'HH:mm') AS Do3B, FORMAT(Ü3_Do_Ende, 'HH:mm') AS Do3E, CAST(ROUND((ISNULL(Ü3_Multi, 1) - 1) * 100, 0) AS int) AS Do3P, FORMAT(Ü4_Do_Beginn, 'HH:mm') AS Do4B, FORMAT(Ü4_Do_Ende, 'HH:mm') AS Do4E, CAST(ROUND((ISNULL(Ü4_Multi, 1) - 1) * 100, 0) AS int) AS Do4P, NULL AS Do5B, NULL AS Do5E, 0 AS Do5P, NULL AS Do6B, NULL AS Do6E, 0 AS Do6P,
        FORMAT(Fr_Beginn, 'HH:mm') AS FrBeg, FORMAT(Fr_Ende, 'HH:mm') AS FrEnd, FORMAT(ISNULL(Fr_Pause, 0), 'N2', 'de-DE') AS FrPau,
        FORMAT(Ü1_Fr_Beginn, 'HH:mm') AS Fr1B, FORMAT(Ü1_Fr_Ende, 'HH:mm') AS Fr1E, CAST(ROUND((ISNULL(Ü1_Multi, 1) - 1) * 100, 0) AS int) AS Fr1P, FORMAT(Ü2_Fr_Beginn, 'HH:mm') AS Fr2B, FORMAT(Ü2_Fr_Ende, 'HH:mm') AS Fr2E, CAST(ROUND((ISNULL(Ü2_Multi, 1) - 1) * 100, 0) AS int) AS Fr2P, FORMAT(Ü3_Fr_Beginn, 'HH:mm') AS Fr3B, FORMAT(Ü3_Fr_Ende, 'HH:mm') AS Fr3E, CAST(ROUND((ISNULL(Ü3_Multi, 1) - 1) * 100, 0) AS int) AS Fr3P, FORMAT(Ü4_Fr_Beginn, 'HH:mm') AS Fr4B, FORMAT(Ü4_Fr_Ende, 'HH:mm') AS Fr4E, CAST(ROUND((ISNULL(Ü4_Multi, 1) - 1) * 100, 0) AS int) AS Fr4P, NULL AS Fr5B, NULL AS Fr5E, 0 AS Fr5P, NULL AS Fr6B, NULL AS Fr6E, 0 AS Fr6P,
        FORMAT(Sa_Beginn, 'HH:mm') AS SaBeg, FORMAT(Sa_Ende, 'HH:mm') AS SaEnd, FORMAT(ISNULL(Sa_Pause, 0), 'N2', 'de-DE') AS SaPau,
        FORMAT(Ü1_Sa_Beginn, 'HH:mm') AS Sa1B, FORMAT(Ü1_Sa_Ende, 'HH:mm') AS Sa1E, CAST(ROUND((ISNULL(Ü1_Multi, 1) - 1) * 100, 0) AS int) AS Sa1P, FORMAT(Ü2_Sa_Beginn, 'HH:mm') AS Sa2B, FORMAT(Ü2_Sa_Ende, 'HH:mm') AS Sa2E, CAST(ROUND((ISNULL(Ü2_Multi, 1) - 1) * 100, 0) AS int) AS Sa2P, FORMAT(Ü3_Sa_Beginn, 'HH:mm') AS Sa3B, FORMAT(Ü3_Sa_Ende, 'HH:mm') AS Sa3E, CAST(ROUND((ISNULL(Ü3_Multi, 1) - 1) * 100, 0) AS int) AS Sa3P, FORMAT(Ü4_Sa_Beginn, 'HH:mm') AS Sa4B, FORMAT(Ü4_Sa_Ende, 'HH:mm') AS Sa4E, CAST(ROUND((ISNULL(Ü4_Multi, 1) - 1) * 100, 0) AS int) AS Sa4P, NULL AS Sa5B, NULL AS Sa5E, 0 AS Sa5P, NULL AS Sa6B, NULL AS Sa6E, 0 AS Sa6P,
        FORMAT(So_Beginn, 'HH:mm') AS SoBeg, FORMAT(So_Ende, 'HH:mm') AS SoEnd, FORMAT(ISNULL(So_Pause, 0), 'N2', 'de-DE') AS SoPau,
        FORMAT(Ü1_So_Beginn, 'HH:mm') AS So1B, FORMAT(Ü1_So_Ende, 'HH:mm') AS So1E, CAST(ROUND((ISNULL(Ü1_Multi, 1) - 1) * 100, 0) AS int) AS So1P, FORMAT(Ü2_So_Beginn, 'HH:mm') AS So2B, FORMAT(Ü2_So_Ende, 'HH:mm') AS So2E, CAST(ROUND((ISNULL(Ü2_Multi, 1) - 1) * 100, 0) AS int) AS So2P, FORMAT(Ü3_So_Beginn, 'HH:mm') AS So3B, FORMAT(Ü3_So_Ende, 'HH:mm') AS So3E, CAST(ROUND((ISNULL(Ü3_Multi, 1) - 1) * 100, 0) AS int) AS So3P, FORMAT(Ü4_So_Beginn, 'HH:mm') AS So4B, FORMAT(Ü4_So_Ende, 'HH:mm') AS So4E, CAST(ROUND((ISNULL(Ü4_Multi, 1) - 1) * 100, 0) AS int) AS So4P, NULL AS So5B, NULL AS So5E, 0 AS So5P, NULL AS So6B, NULL AS So6E, 0 AS So6P
    FROM ZeitErf_Arbeitszeiten WHERE FID_Modell = @WochenID ORDER BY ID
END
GO

-- ZeitErf_Druck_Monatsabschluss_Detail (002 ZFDruckProvider): the head of the month closing print of employee
-- @Nummer for @Von-@Bis: planned hours (as in the long hour list), booked hours, leave, sickness, time off in lieu
-- and paid overtime, carried from the previous month's closing (else from the year's values), the overtime
-- categories 1-6 with their mean factor, and the allowances.
CREATE PROCEDURE [dbo].[ZeitErf_Druck_Monatsabschluss_Detail] @Nummer int, @Von datetime, @Bis datetime, @Monat varchar(7), @CountOfDays int,
    @Neujahr datetime = NULL, @Karfreitag datetime = NULL, @Ostermontag datetime = NULL, @Maifeiertag datetime = NULL, @ChristiHimmelfahrt datetime = NULL, @Pfingstmontag datetime = NULL, @TagdDtEinheit datetime = NULL, @1Weihnachtstag datetime = NULL, @2Weihnachtstag datetime = NULL,
    @HlDreiKoenigeIsFeiertag bit = 0, @HlDreiKoenige datetime = NULL, @HlDreiKoenigeStunden float = 0, @RosenmontagIsFeiertag bit = 0, @Rosenmontag datetime = NULL, @RosenmontagStunden float = 0, @FaschingsdienstagIsFeiertag bit = 0, @Faschingsdienstag datetime = NULL, @FaschingsdienstagStunden float = 0, @FronleichnamIsFeiertag bit = 0, @Fronleichnam datetime = NULL, @FronleichnamStunden float = 0, @MariaHimmelfahrtIsFeiertag bit = 0, @MariaHimmelfahrt datetime = NULL, @MariaHimmelfahrtStunden float = 0, @WeltkindertagIsFeiertag bit = 0, @Weltkindertag datetime = NULL, @WeltkindertagStunden float = 0, @ReformationstagIsFeiertag bit = 0, @Reformationstag datetime = NULL, @ReformationstagStunden float = 0, @AllerheiligenIsFeiertag bit = 0, @Allerheiligen datetime = NULL, @AllerheiligenStunden float = 0, @BußUndBettagIsFeiertag bit = 0, @BußUndBettag datetime = NULL, @BußUndBettagStunden float = 0, @HeiligabendIsFeiertag bit = 0, @Heiligabend datetime = NULL, @HeiligabendStunden float = 0, @SylvesterIsFeiertag bit = 0, @Sylvester datetime = NULL, @SylvesterStunden float = 0
AS
BEGIN
    SET NOCOUNT ON
    CREATE TABLE #ZFFeiertage (Datum datetime, Stunden float)
    INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @Neujahr)), 0)
    INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @Karfreitag)), 0)
    INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @Ostermontag)), 0)
    INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @Maifeiertag)), 0)
    INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @ChristiHimmelfahrt)), 0)
    INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @Pfingstmontag)), 0)
    INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @TagdDtEinheit)), 0)
    INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @1Weihnachtstag)), 0)
    INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @2Weihnachtstag)), 0)
    IF @HlDreiKoenigeIsFeiertag = 1 INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @HlDreiKoenige)), @HlDreiKoenigeStunden)
    IF @RosenmontagIsFeiertag = 1 INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @Rosenmontag)), @RosenmontagStunden)
    IF @FaschingsdienstagIsFeiertag = 1 INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @Faschingsdienstag)), @FaschingsdienstagStunden)
    IF @FronleichnamIsFeiertag = 1 INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @Fronleichnam)), @FronleichnamStunden)
    IF @MariaHimmelfahrtIsFeiertag = 1 INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @MariaHimmelfahrt)), @MariaHimmelfahrtStunden)
    IF @WeltkindertagIsFeiertag = 1 INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @Weltkindertag)), @WeltkindertagStunden)
    IF @ReformationstagIsFeiertag = 1 INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @Reformationstag)), @ReformationstagStunden)
    IF @AllerheiligenIsFeiertag = 1 INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @Allerheiligen)), @AllerheiligenStunden)
    IF @BußUndBettagIsFeiertag = 1 INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @BußUndBettag)), @BußUndBettagStunden)
    IF @HeiligabendIsFeiertag = 1 INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @Heiligabend)), @HeiligabendStunden)
    IF @SylvesterIsFeiertag = 1 INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @Sylvester)), @SylvesterStunden)
    DECLARE @Tag datetime = CONVERT(datetime, CONVERT(date, @Von)), @Ende datetime = DATEADD(day, 1, CONVERT(datetime, CONVERT(date, @Bis)))
    DECLARE @Modell int = 0, @Soll float = 0, @TagS float, @Tage int = 0, @TagSoll float = 0
    SELECT @Modell = ModellID FROM ZF_Personal_SollArbeitszeiten WHERE AdrGruppe = 4 AND AdrNummer = @Nummer
    WHILE @Tag < @Ende
    BEGIN
        SET @TagS = NULL
        SELECT @TagS = Stunden FROM #ZFFeiertage WHERE Datum = @Tag
        IF @TagS IS NULL AND EXISTS (SELECT TagesAbweichungID FROM ZeitErf_TagesAbweichung WHERE ObjID = @Nummer AND CONVERT(date, Datum) = CONVERT(date, @Tag))
            SELECT @TagS = SUM(DATEDIFF(minute, Beginn, Ende) / 60.0 - ISNULL(Pause, 0)) FROM ZeitErf_TagesAbweichung
            WHERE ObjID = @Nummer AND CONVERT(date, Datum) = CONVERT(date, @Tag) AND KategorieID = 1
        ELSE IF @TagS IS NULL
            SELECT @TagS = SUM(DATEDIFF(minute, Beginn, Ende) / 60.0 - ISNULL(Pause, 0)) FROM ZeitErf_WochenModell
            WHERE WochenID = @Modell AND Wochentag = DATEDIFF(day, '19000101', @Tag) % 7 + 1 AND KategorieID = 1 AND ISNULL(Aktiviert, 1) = 1
        IF ISNULL(@TagS, 0) > 0 SET @Tage = @Tage + 1
        SET @Soll = @Soll + ISNULL(@TagS, 0)
        SET @Tag = DATEADD(day, 1, @Tag)
    END
    IF @Tage > 0 SET @TagSoll = @Soll / @Tage
    SELECT * INTO #ZFMonat FROM ZF_Personal_Zeiten WHERE AdrGruppe = 4 AND AdrNummer = @Nummer AND BuchungsDatum >= CONVERT(datetime, CONVERT(date, @Von)) AND BuchungsDatum < @Ende
    DECLARE @Ist float, @Url float, @Krank float, @ZA float, @Bez float, @Ü1 float, @M1 float, @Ü2 float, @M2 float, @Ü3 float, @M3 float, @Ü4 float, @M4 float, @Ü5 float, @M5 float, @Ü6 float, @M6 float
    SELECT @Ist = ISNULL(SUM(Menge), 0), @Url = ISNULL(SUM(CASE WHEN Urlaub = 1 THEN Menge ELSE 0 END), 0),
        @Krank = ISNULL(SUM(CASE WHEN Krank = 1 THEN Menge ELSE 0 END), 0), @ZA = ISNULL(SUM(CASE WHEN ZA = 1 THEN Menge ELSE 0 END), 0),
        @Bez = ISNULL(SUM(CASE WHEN ÜStdBezahlt = 1 THEN Menge ELSE 0 END), 0) FROM #ZFMonat
    SELECT @Ü1 = ISNULL(SUM(Menge), 0), @M1 = ISNULL(AVG(Multi), 1) FROM #ZFMonat WHERE ÜKat = 1
    SELECT @Ü2 = ISNULL(SUM(Menge), 0), @M2 = ISNULL(AVG(Multi), 1) FROM #ZFMonat WHERE ÜKat = 2
    SELECT @Ü3 = ISNULL(SUM(Menge), 0), @M3 = ISNULL(AVG(Multi), 1) FROM #ZFMonat WHERE ÜKat = 3
    SELECT @Ü4 = ISNULL(SUM(Menge), 0), @M4 = ISNULL(AVG(Multi), 1) FROM #ZFMonat WHERE ÜKat = 4
    SELECT @Ü5 = ISNULL(SUM(Menge), 0), @M5 = ISNULL(AVG(Multi), 1) FROM #ZFMonat WHERE ÜKat = 5
    SELECT @Ü6 = ISNULL(SUM(Menge), 0), @M6 = ISNULL(AVG(Multi), 1) FROM #ZFMonat WHERE ÜKat = 6
    DECLARE @Vormonat varchar(7) = FORMAT(DATEADD(month, -1, @Von), 'MM') + '/' + CAST(YEAR(DATEADD(month, -1, @Von)) AS varchar(4))
    DECLARE @UrlVM float = NULL, @KrankVM float = NULL, @ÜVM float = NULL, @UrlNeu float = 0
    SELECT @UrlVM = UrlaubRest, @KrankVM = KrankBisher, @ÜVM = ÜStdRest FROM ZeitErf_Monatsabschluß WHERE AdrGrp = 4 AND AdrNr = @Nummer AND Monat = @Vormonat
    IF MONTH(@Von) = 1 SET @KrankVM = 0
    IF MONTH(@Von) = 1 SELECT @UrlNeu = ISNULL(SUM(UrlaubNeu), 0) FROM ZF_Personal_SollArbeitszeiten WHERE AdrGruppe = 4 AND AdrNummer = @Nummer AND Jahr = YEAR(@Von)
    IF @UrlVM IS NULL SELECT @UrlVM = ISNULL(SUM(uebertrag), 0), @ÜVM = ISNULL(SUM(ÜStdÜbertrag), 0) FROM ZF_Personal_SollArbeitszeiten
        WHERE AdrGruppe = 4 AND AdrNummer = @Nummer AND Jahr = YEAR(@Von)
    SET @KrankVM = ISNULL(@KrankVM, 0)
    DECLARE @Über float = @Ü1 * @M1 + @Ü2 * @M2 + @Ü3 * @M3 + @Ü4 * @M4 + @Ü5 * @M5 + @Ü6 * @M6, @Normal float = @Ist - (@Ü1 + @Ü2 + @Ü3 + @Ü4 + @Ü5 + @Ü6)
    DECLARE @UrlRest float = ISNULL(@UrlVM, 0) + @UrlNeu - @Url, @ÜRest float = ISNULL(@ÜVM, 0) + (@Ist - @Soll) - @ZA - @Bez
    SELECT @Nummer AS Nummer, (SELECT TOP 1 ISNULL(Name1, SuchName) FROM Adressen WHERE Gruppe = 4 AND Nummer = @Nummer) AS Name, @Monat AS Monat,
        FORMAT(@Soll, 'N2', 'de-DE') + ' h' AS SollAZ, FORMAT(@Ist, 'N2', 'de-DE') + ' h' AS IstAZ, FORMAT(@Url, 'N2', 'de-DE') + ' h' AS Url, FORMAT(@Krank, 'N2', 'de-DE') + ' h' AS Krank, FORMAT(@Ist - @Url - @Krank, 'N2', 'de-DE') + ' h' AS ArbZeit,
        FORMAT(@ZA, 'N2', 'de-DE') + ' h' AS ZA, FORMAT(@Bez, 'N2', 'de-DE') + ' h' AS BezÜStd, FORMAT(ISNULL(@UrlVM, 0), 'N2', 'de-DE') + ' h' AS Url_VM, FORMAT(@UrlNeu, 'N2', 'de-DE') + ' h' AS Url_Neu, FORMAT(-@Url, 'N2', 'de-DE') + ' h' AS Url_LM,
        FORMAT(@UrlRest, 'N2', 'de-DE') + ' h' AS Url_Rest, FORMAT(@KrankVM, 'N2', 'de-DE') + ' h' AS Krank_VM, FORMAT(@Krank, 'N2', 'de-DE') + ' h' AS Krank_LM, FORMAT(@KrankVM + @Krank, 'N2', 'de-DE') + ' h' AS Krank_Bisher,
        FORMAT(ISNULL(@ÜVM, 0), 'N2', 'de-DE') + ' h' AS ÜStd_VM, FORMAT(@Ist - @Soll, 'N2', 'de-DE') + ' h' AS ÜStd_LM, FORMAT(-@ZA, 'N2', 'de-DE') + ' h' AS ÜStd_ZA, FORMAT(-@Bez, 'N2', 'de-DE') + ' h' AS ÜStd_Bez, FORMAT(0, 'N2', 'de-DE') + ' h' AS ÜStd_Man,
        FORMAT(@ÜRest, 'N2', 'de-DE') + ' h' AS ÜStd_Rest, 'h' AS Druckausgabe, FORMAT(@TagSoll, 'N2', 'de-DE') AS DsTagesSollAZ, FORMAT(@Normal, 'N2', 'de-DE') + ' h' AS Normalstunden,
        FORMAT(@M1, 'N2', 'de-DE') AS Ü1Multi, FORMAT(@M2, 'N2', 'de-DE') AS Ü2Multi, FORMAT(@M3, 'N2', 'de-DE') AS Ü3Multi, FORMAT(@M4, 'N2', 'de-DE') AS Ü4Multi, FORMAT(@M5, 'N2', 'de-DE') AS Ü5Multi, FORMAT(@M6, 'N2', 'de-DE') AS Ü6Multi, FORMAT(@Ü1, 'N2', 'de-DE') + ' h' AS Ü1, FORMAT(@Ü2, 'N2', 'de-DE') + ' h' AS Ü2, FORMAT(@Ü3, 'N2', 'de-DE') + ' h' AS Ü3, FORMAT(@Ü4, 'N2', 'de-DE') + ' h' AS Ü4, FORMAT(@Ü5, 'N2', 'de-DE') + ' h' AS Ü5, FORMAT(@Ü6, 'N2', 'de-DE') + ' h' AS Ü6, FORMAT(@Über, 'N2', 'de-DE') + ' h' AS Überstunden, FORMAT(@Normal + @Über, 'N2', 'de-DE') + ' h' AS Leistungsstunden,
        FORMAT(CASE WHEN @TagSoll > 0 THEN ISNULL(@UrlVM, 0) / @TagSoll ELSE 0 END, 'N2', 'de-DE') AS UVM_Tag, FORMAT(CASE WHEN @TagSoll > 0 THEN @Url / @TagSoll ELSE 0 END, 'N2', 'de-DE') AS ULM_Tag, FORMAT(CASE WHEN @TagSoll > 0 THEN @UrlRest / @TagSoll ELSE 0 END, 'N2', 'de-DE') AS URest_Tag, FORMAT(CASE WHEN @TagSoll > 0 THEN @KrankVM / @TagSoll ELSE 0 END, 'N2', 'de-DE') AS KVM_Tag,
        FORMAT(CASE WHEN @TagSoll > 0 THEN @Krank / @TagSoll ELSE 0 END, 'N2', 'de-DE') AS KAM_Tag, FORMAT(CASE WHEN @TagSoll > 0 THEN @KrankVM + @Krank / @TagSoll ELSE 0 END, 'N2', 'de-DE') AS KBisher_Tag, CAST(CASE WHEN @ZA > 0 THEN 1 ELSE 0 END AS bit) AS ZaVisible,
        FORMAT(0, 'N2', 'de-DE') AS ÜStd_Man_Tag, FORMAT(0, 'N2', 'de-DE') + ' h' AS Url_Man, FORMAT(0, 'N2', 'de-DE') AS Url_Man_Tag,
        FORMAT(ISNULL((SELECT SUM(Ausloese) FROM ZF_Personal_Ausloese WHERE AdrGruppe = 4 AND AdrNummer = @Nummer
            AND BuchungsDatum >= CONVERT(datetime, CONVERT(date, @Von)) AND BuchungsDatum < @Ende), 0), 'N2', 'de-DE') AS Ausloese,
        CAST(CASE WHEN ISNULL((SELECT CAST(Wert AS nvarchar(10)) FROM Vorgaben WHERE Feldname = 'chkUrlaubTageweise'), '0') <> '0' THEN 1 ELSE 0 END AS bit) AS UrlaubTageweise,
        CAST(CASE WHEN ISNULL((SELECT CAST(Wert AS nvarchar(10)) FROM Vorgaben WHERE Feldname = 'chkKrankTageweise'), '0') <> '0' THEN 1 ELSE 0 END AS bit) AS KrankTageweise
    DROP TABLE #ZFMonat
    DROP TABLE #ZFFeiertage
END
GO

-- AdrGetKontaktTypBezeichnung (071 AdrDrucken, 103 AdrDSGVO and DsgvoExportProvider): the name of a
-- contact line's type (AdrKontaktTyp, 033), as 071's Outlook export names them.
CREATE FUNCTION dbo.AdrGetKontaktTypBezeichnung (@Typ int) RETURNS nvarchar(20) AS
BEGIN
    RETURN CASE @Typ WHEN 1 THEN N'Telefon' WHEN 2 THEN N'Handy' WHEN 3 THEN N'Fax' WHEN 4 THEN N'eMail' WHEN 5 THEN N'Hyperlink'
        WHEN 6 THEN N'News' ELSE N'' END
END
GO

-- Bestellwesen_OÜ_Link (typed DataSet Bestellwesen_OÜ_Link in 102): which order line books on which
-- cost-control line of a project or small order (KÜ_AddBuchungAusBestellwesen writes it, 103 reads it).
IF OBJECT_ID(N'dbo.Bestellwesen_OÜ_Link') IS NULL
CREATE TABLE [dbo].[Bestellwesen_OÜ_Link] ([SatzID] BIGINT IDENTITY(1,1) NOT NULL PRIMARY KEY, [KopfNummer] NVARCHAR(255) NULL,
    [LaufendeNummer] INT NULL, [Art] NVARCHAR(1) NULL, [ProjektNr] NVARCHAR(10) NULL, [LfdNr] INT NULL)
GO
-- 055 stack print of project documents (frmProjektauftragStapelDruck): the documents put on the
-- stack of a program instance, with their print options.
IF OBJECT_ID(N'dbo.TMPAuftrag_DruckStapel') IS NULL CREATE TABLE [dbo].[TMPAuftrag_DruckStapel] (
    [ProgID] VARCHAR(20) NOT NULL, [AuftragNr] VARCHAR(10) NOT NULL, [AuftragStatus] INT NOT NULL, [SonstKey] VARCHAR(20) NOT NULL,
    [DruckDatum] DATETIME NULL, [VonLfdNr] INT NULL, [BisLfdNr] INT NULL, [VonNACHTRKZ] VARCHAR(3) NULL, [BisNACHTRKZ] VARCHAR(3) NULL,
    [MengeLautAufmass] BIT NULL, [AuchOhneAufmassblatt] BIT NULL, [VonAufmassBlatt] VARCHAR(10) NULL, [BisAufmassBlatt] VARCHAR(10) NULL,
    [MengeLautLieferschein] BIT NULL, [VonLieferschein] VARCHAR(20) NULL, [BisLieferschein] VARCHAR(20) NULL, [MatBedarfPaketeAuflösen] BIT NULL,
    [PosBemerkungAusgeben] BIT NULL, [AnzahlKopien] SMALLINT NULL, [Vorlage] INT NULL, [EinfuegeDatum] DATETIME NULL, [Drucken] BIT NULL,
    [Gedruckt] BIT NULL, [MitUeberweisungstraeger] BIT NULL,
    PRIMARY KEY ([ProgID], [AuftragNr], [AuftragStatus], [SonstKey]))
GO
-- Fills the stack: the orders that the form's condition @SQLWHERE (on the columns of Auftrag)
-- selects, each with the document of its current status (number and print date from
-- Auftrag_Druckdatum); a document printed already only if the bit of its status (status / 10 - 1)
-- is set in @AuchGedruckteBitMaske. Documents on the stack already stay once.
CREATE PROCEDURE [dbo].[NETAuftrag_DruckstapelFuellen] @ProgID varchar(20), @SQLWHERE varchar(4000), @AuchGedruckteBitMaske int
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @sql nvarchar(max) = N'INSERT INTO TMPAuftrag_DruckStapel (ProgID, AuftragNr, AuftragStatus, SonstKey, DruckDatum, AnzahlKopien, Vorlage, EinfuegeDatum, Drucken, Gedruckt)
        SELECT @P, x.AuftragNr, x.Status, x.SonstKey, x.DruckDatum, x.AnzahlKopien, x.Vorlage, GETDATE(), 1, 0 FROM (
            SELECT Auftrag.AuftragNr, ISNULL(Auftrag.Status, 0) AS Status,
                ISNULL((SELECT MAX(d.Nummer) FROM Auftrag_Druckdatum d WHERE d.AuftragNr = Auftrag.AuftragNr AND d.Status = Auftrag.Status), '''') AS SonstKey,
                (SELECT MAX(d.DruckDatum) FROM Auftrag_Druckdatum d WHERE d.AuftragNr = Auftrag.AuftragNr AND d.Status = Auftrag.Status) AS DruckDatum,
                ISNULL(Auftrag.AnzahlKopien, 1) AS AnzahlKopien, Auftrag.DruckFormVorlage AS Vorlage
            FROM Auftrag WHERE ' + CASE WHEN LTRIM(ISNULL(@SQLWHERE, '')) = '' THEN N'1=1' ELSE CAST(@SQLWHERE AS nvarchar(4000)) END + N') x
        WHERE (x.DruckDatum IS NULL OR x.Status >= 10 AND (@M & POWER(2, x.Status / 10 - 1)) <> 0)
            AND NOT EXISTS (SELECT 1 FROM TMPAuftrag_DruckStapel s WHERE s.ProgID = @P AND s.AuftragNr = x.AuftragNr AND s.AuftragStatus = x.Status AND s.SonstKey = x.SonstKey)'
    EXEC sp_executesql @sql, N'@P varchar(20), @M int', @P = @ProgID, @M = @AuchGedruckteBitMaske
END
GO
-- 093_QuateroFiBu (LetzteBuchungen): the bookings of the last payment run of each workstation
-- (RechnerId), as the grid shows them: the booking row (ID = its ID in DebiVerw_Buchungen /
-- KrediVerw_Buchungen) and SqlTyp 'Insert' (booked) or 'Delete' (removed by the run). The payment
-- runs (Debitoren_/Kreditoren_ZahlungsausgangBuchen) write it; *_BuchungenRueckgaengig undo it.
IF OBJECT_ID(N'dbo.DebiVerw_Buchungslog') IS NULL
CREATE TABLE [dbo].[DebiVerw_Buchungslog] (
    [RechnerId] NVARCHAR(100) NOT NULL, [SqlTyp] NVARCHAR(10) NOT NULL,
    [ID] INT NOT NULL, [KdNr] INT NULL, [VorgNr] NVARCHAR(10) NULL, [RechNr] NVARCHAR(10) NULL, [Datum] DATETIME NULL,
    [Betrag] DECIMAL(18, 2) NULL, [KontoFiBu] NVARCHAR(MAX) NULL, [KontoEvrovan] NVARCHAR(MAX) NULL, [Bemerkung] NVARCHAR(MAX) NULL,
    [OPBerechnung] BIT NULL, [FiBuGebucht] BIT NULL, [KST] NVARCHAR(MAX) NULL)
GO
IF OBJECT_ID(N'dbo.KrediVerw_Buchungslog') IS NULL
CREATE TABLE [dbo].[KrediVerw_Buchungslog] (
    [RechnerId] NVARCHAR(100) NOT NULL, [SqlTyp] NVARCHAR(10) NOT NULL,
    [ID] BIGINT NOT NULL, [LiefNr] INT NULL, [VorgNr] NVARCHAR(MAX) NULL, [RechNr] NVARCHAR(MAX) NULL, [Datum] DATETIME NULL,
    [Betrag] DECIMAL(18, 2) NULL, [KontoFiBu] NVARCHAR(MAX) NULL, [KontoEvrovan] NVARCHAR(MAX) NULL, [Bemerkung] NVARCHAR(MAX) NULL,
    [OPBerechnung] BIT NULL, [FiBuGebucht] BIT NULL, [Tag] NVARCHAR(MAX) NULL, [KST] NVARCHAR(MAX) NULL)
GO
-- Debitoren_BuchungenRueckgaengig (LetzteBuchungen, "Zurücksetzen"): undoes the logged bookings of
-- the workstation: the booked rows are deleted, removed rows booked again; the log is emptied.
CREATE PROCEDURE [dbo].[Debitoren_BuchungenRueckgaengig] @RechnerId nvarchar(100)
AS
BEGIN
    SET NOCOUNT ON
    DELETE FROM DebiVerw_Buchungen WHERE ID IN (SELECT ID FROM DebiVerw_Buchungslog WHERE RechnerId = @RechnerId AND SqlTyp = 'Insert')
    INSERT INTO DebiVerw_Buchungen (RechNr, KdNr, VorgNr, Datum, Betrag, KontoFiBu, KontoEvrovan, Bemerkung, OPBerechnung, FiBuGebucht, KST)
    SELECT RechNr, KdNr, VorgNr, Datum, Betrag, KontoFiBu, KontoEvrovan, Bemerkung, OPBerechnung, FiBuGebucht, KST
    FROM DebiVerw_Buchungslog WHERE RechnerId = @RechnerId AND SqlTyp = 'Delete'
    DELETE FROM DebiVerw_Buchungslog WHERE RechnerId = @RechnerId
END
GO
-- Kreditoren_BuchungenRueckgaengig: the same for the creditors' bookings.
CREATE PROCEDURE [dbo].[Kreditoren_BuchungenRueckgaengig] @RechnerId nvarchar(100)
AS
BEGIN
    SET NOCOUNT ON
    DELETE FROM KrediVerw_Buchungen WHERE ID IN (SELECT ID FROM KrediVerw_Buchungslog WHERE RechnerId = @RechnerId AND SqlTyp = 'Insert')
    INSERT INTO KrediVerw_Buchungen (RechNr, LiefNr, VorgNr, Datum, Betrag, KontoFiBu, KontoEvrovan, Bemerkung, OPBerechnung, FiBuGebucht, Tag, KST)
    SELECT RechNr, LiefNr, VorgNr, Datum, Betrag, KontoFiBu, KontoEvrovan, Bemerkung, OPBerechnung, FiBuGebucht, Tag, KST
    FROM KrediVerw_Buchungslog WHERE RechnerId = @RechnerId AND SqlTyp = 'Delete'
    DELETE FROM KrediVerw_Buchungslog WHERE RechnerId = @RechnerId
END
GO

-- ArtikelPreis (087 Preise.ArtikelPreis): the prices of one article (@IN_Nummer) as the order,
-- small-order and stock-order screens take them. EK: with @IN_EKArt 2 the average purchase price
-- of the receipts since @IN_LetzteInventur (as Lager_DurchEKBerechnen) where there are any, else
-- the stored EK, else as ArtikelEkBerechen gets it: the net price, or the list price (Brutto,
-- else Werks) times the discount group's multiplier (1 - Rabatt / 100). PreisArt names the price
-- it rests on (Netto, Brutto, Werks). The list price: the customer's price group's price
-- (ArtikelPreise) where there is one, else the fixed list price (VKListeFest) or Brutto, plus the
-- copper surcharge (CU weight per 100 at @IN_Kupferpreis) with @IN_MitKupfer. Surcharges and
-- their groups: the article's discount group (RabattGruppen of its HKZ), its fixed multipliers
-- (AuftragZuschlagsMultiFest, RegieZuschlagsMultiFest) first. Per unit with
-- @IN_PreisPerBeruecksichtigen; times @IN_WährungsFaktor when the project's currency isn't the
-- house currency; with @IN_PreiseRunden to cents (EK to 3 places with @IN_EkMitDreiNachkomma,
-- small orders, @IN_AufrufVonModul 1, to 4).
CREATE PROCEDURE [dbo].[ArtikelPreis] @IN_Nummer int, @IN_HKZ varchar(4) = '', @IN_BestellNr varchar(30) = '', @IN_PreisGruppe varchar(255) = '',
    @IN_PreiseRunden bit = 1, @IN_MitRundungstabelle bit = 0, @IN_MitKupfer bit = 0, @IN_PreisPerBeruecksichtigen bit = 0,
    @IN_Kupferpreis float = 0, @IN_Hauswährung int = 0, @IN_Projektwährung int = 0, @IN_WährungsFaktor float = 1, @IN_EKArt int = 1,
    @IN_LetzteInventur datetime = NULL, @IN_GewünschterPreis int = 0, @IN_EkMitDreiNachkomma bit = 0,
    @IN_ZuschlagsMultiAuchFuerListe bit = 0, @IN_AufrufVonModul int = 0,
    @OUT_EK float OUTPUT, @OUT_EKMulti float OUTPUT, @OUT_VKListe float OUTPUT, @OUT_VKZuschlagAuftrag float OUTPUT,
    @OUT_VKZuschlagKleinteile float OUTPUT, @OUT_VKMultiAuftrag float OUTPUT, @OUT_VKMultiKleinteile float OUTPUT,
    @OUT_PreisArt varchar(15) OUTPUT, @OUT_Rab_ZuschlagGruppeAuftrag varchar(3) OUTPUT, @OUT_Rab_ZuschlagGruppeKleinteile varchar(3) OUTPUT,
    @OUT_ZuschlagGruppe varchar(3) OUTPUT
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @Brutto float, @Netto float, @Werks float, @EK float, @VKListe float, @Fest bit, @Per float, @CU float, @Rabatt float,
        @HKZ varchar(255), @Ident int, @Teiler float, @Faktor float = 1, @StellenEK int, @StellenVK int, @DurchEK float
    SELECT @Ident = a.Nummer, @HKZ = a.HKZ, @Brutto = ISNULL(a.Brutto, 0), @Netto = ISNULL(a.Netto, 0), @Werks = ISNULL(a.Werks, 0), @EK = ISNULL(a.EK, 0),
        @VKListe = ISNULL(a.VKListe, 0), @Fest = ISNULL(a.VKListeFest, 0), @Per = ISNULL(a.PreisPer, 0), @CU = ISNULL(a.CU_Gewicht, 0),
        @Rabatt = ISNULL(r.Rabatt, 0), @OUT_VKZuschlagAuftrag = ISNULL(r.Zuschlag, 0), @OUT_VKZuschlagKleinteile = ISNULL(r.ZuschlagKleinteile, 0),
        @OUT_VKMultiAuftrag = ISNULL(NULLIF(a.AuftragZuschlagsMultiFest, 0), 1 + ISNULL(r.Zuschlag, 0) / 100),
        @OUT_VKMultiKleinteile = ISNULL(NULLIF(a.RegieZuschlagsMultiFest, 0), 1 + ISNULL(r.ZuschlagKleinteile, 0) / 100),
        @OUT_Rab_ZuschlagGruppeAuftrag = ISNULL(r.ZuschlagGruppe, ''), @OUT_Rab_ZuschlagGruppeKleinteile = ISNULL(r.ZuschlagGruppeKleinteile, ''),
        @OUT_ZuschlagGruppe = ISNULL(a.ZuschlGr, '')
    FROM Artikel a LEFT JOIN RabattGruppen r ON r.HKZ = a.HKZ AND r.Nummer = a.RabattGr
    WHERE a.Nummer = @IN_Nummer
    IF @Ident IS NULL RETURN
    SET @OUT_PreisArt = CASE WHEN @Netto <> 0 THEN 'Netto' WHEN @Brutto <> 0 THEN 'Brutto' WHEN @Werks <> 0 THEN 'Werks' ELSE '' END
    IF @EK = 0 SET @EK = CASE WHEN @Netto <> 0 THEN @Netto WHEN @Brutto <> 0 THEN @Brutto ELSE @Werks END * CASE WHEN @Netto <> 0 THEN 1 ELSE 1 - @Rabatt / 100 END
    IF @IN_EKArt = 2
    BEGIN
        SELECT @DurchEK = SUM(b.Zugang * b.EK_PREIS) / NULLIF(SUM(b.Zugang), 0)
        FROM LagerBewegungsDaten b INNER JOIN LagerKopf k ON b.LagerArtikelIdent = k.LagerArtikelIdent
        WHERE k.ArtikelIdent = @Ident AND b.Zugang > 0 AND b.Eingangsdatum >= ISNULL(@IN_LetzteInventur, '19000101')
        IF ISNULL(@DurchEK, 0) <> 0 SET @EK = @DurchEK * CASE WHEN @Per > 0 THEN @Per ELSE 1 END
    END
    SET @VKListe = CASE WHEN @Fest = 1 THEN @VKListe ELSE @Brutto END
    IF ISNULL(@IN_PreisGruppe, '') <> '' AND EXISTS (SELECT 1 FROM ArtikelPreise WHERE ArtikelIdent = @Ident AND PreisGruppe = @IN_PreisGruppe)
        SELECT @VKListe = ISNULL(Preis, 0) FROM ArtikelPreise WHERE ArtikelIdent = @Ident AND PreisGruppe = @IN_PreisGruppe
    IF @IN_MitKupfer = 1 SET @VKListe = @VKListe + @CU * ISNULL(@IN_Kupferpreis, 0) / 100
    SET @OUT_EKMulti = CASE WHEN @VKListe <> 0 AND @EK <> 0 THEN @EK / @VKListe ELSE 1 END
    SET @Teiler = CASE WHEN @IN_PreisPerBeruecksichtigen = 1 AND @Per > 0 THEN @Per ELSE 1 END
    IF ISNULL(@IN_Hauswährung, 0) <> ISNULL(@IN_Projektwährung, 0) SET @Faktor = ISNULL(NULLIF(@IN_WährungsFaktor, 0), 1)
    SET @StellenVK = CASE WHEN @IN_PreiseRunden = 0 THEN 10 WHEN @IN_AufrufVonModul = 1 THEN 4 ELSE 2 END
    SET @StellenEK = CASE WHEN @StellenVK = 2 AND @IN_EkMitDreiNachkomma = 1 THEN 3 ELSE @StellenVK END
    SET @OUT_EK = ROUND(@EK * @Faktor / @Teiler, @StellenEK)
    SET @OUT_VKListe = ROUND(@VKListe * @Faktor / @Teiler, @StellenVK)
END
GO
-- Recalculates the stored purchase prices (Preise.Wartung.EkPreiseRechnen, and after a Datanorm
-- import): the articles of the dealer @IN_HKZ and discount group @IN_RabattGrp ('*': all) whose
-- prices changed on or after @IN_PreisAenderungDatum and whose EK isn't fixed (EKFest) get EK =
-- the net price, or else the list price (Brutto, else Werks) times EKMulti: @IN_EkMulti, or for
-- -1 the discount group's 1 - Rabatt / 100.
-- Articles without any date count as changed since @IN_PreisAenderungDatum.
CREATE PROCEDURE [dbo].[ArtikelEkBerechen] @IN_HKZ varchar(4) = '*', @IN_RabattGrp varchar(255) = '*', @IN_EkMulti float = -1,
    @IN_PreisAenderungDatum datetime = '19800101'
AS
BEGIN
    SET NOCOUNT ON
    UPDATE Artikel SET EKMulti = CASE WHEN @IN_EkMulti >= 0 THEN @IN_EkMulti
            ELSE 1 - ISNULL((SELECT r.Rabatt FROM RabattGruppen r WHERE r.HKZ = Artikel.HKZ AND r.Nummer = Artikel.RabattGr), 0) / 100 END
    WHERE (@IN_HKZ = '*' OR HKZ = @IN_HKZ) AND (@IN_RabattGrp = '*' OR RabattGr = @IN_RabattGrp) AND ISNULL(EKFest, 0) = 0
      AND ISNULL(PreisAenderungsDatum, ISNULL(AnlageDatum, @IN_PreisAenderungDatum)) >= @IN_PreisAenderungDatum
    UPDATE Artikel SET EK = CASE WHEN ISNULL(Netto, 0) <> 0 THEN Netto ELSE ISNULL(NULLIF(Brutto, 0), ISNULL(Werks, 0)) * EKMulti END
    WHERE (@IN_HKZ = '*' OR HKZ = @IN_HKZ) AND (@IN_RabattGrp = '*' OR RabattGr = @IN_RabattGrp) AND ISNULL(EKFest, 0) = 0
      AND ISNULL(PreisAenderungsDatum, ISNULL(AnlageDatum, @IN_PreisAenderungDatum)) >= @IN_PreisAenderungDatum
END
GO
-- The article text search table (Artikel_TextSucheAufbauen, 087 and the settings of 068): one row
-- per article that isn't deleted with its numbers and texts in capitals, built anew.
IF OBJECT_ID(N'dbo.Artikel_TextSuche') IS NULL
CREATE TABLE [dbo].[Artikel_TextSuche] ([ArtikelIdent] INT NOT NULL PRIMARY KEY, [HKZ] VARCHAR(255) NULL, [SuchText] NVARCHAR(MAX) NULL)
GO
CREATE PROCEDURE [dbo].[Artikel_TextSuche_Aufbauen]
AS
BEGIN
    SET NOCOUNT ON
    DELETE FROM Artikel_TextSuche
    INSERT INTO Artikel_TextSuche (ArtikelIdent, HKZ, SuchText)
    SELECT Nummer, HKZ, UPPER(ISNULL(BestellNr, '') + ' ' + ISNULL(ArtikelNummer, '') + ' ' + ISNULL(MatchCode, '') + ' ' + ISNULL(Text1, '') + ' '
        + ISNULL(Text2, '') + ' ' + ISNULL(Text3, '') + ' ' + ISNULL(AlternativeArtikelNr, '') + ' ' + ISNULL(EuroArtikelNr, '') + ' ' + ISNULL(HerstellerNr, ''))
    FROM Artikel WHERE ISNULL(Gelöscht, 0) = 0
END
GO
-- 055 project search on one thread (frmProjektauftragSuchen.Suchen): the head and address part
-- searches over all dates, kept to the fields of @AuftragFelder/@AdrFelder (bits as in the part
-- searches above; the four address slots share @AdrFelder), then merged into
-- TMPAuftragSucheErgebnis; @InitResults takes every order.
CREATE PROCEDURE [dbo].[NETAuftrag_ProjektauftragSuchenV3] @ProgID varchar(20), @Suchbegriff varchar(100), @ListeBearbeitungsstatus varchar(400),
    @AuftragStatus smallint, @EnthältHKZ varchar(10), @EnthältBestellNr varchar(50), @InitResults bit, @AdrFelder int, @AuftragFelder int
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @Von datetime = '1899-12-31', @Bis datetime = '2199-12-31', @Begriff varchar(100) = ISNULL(@Suchbegriff, '')
    IF @InitResults = 1 SET @Begriff = ''
    DELETE FROM TMPAuftragSucheTeil WHERE ProgID = @ProgID
    EXEC NETAuftrag_ProjektKopfdatenSuchen @ProgID, @Begriff, @ListeBearbeitungsstatus, @AuftragStatus, @EnthältHKZ, @EnthältBestellNr, @InitResults, 1, @Von, @Bis
    EXEC NETAuftrag_ProjektAdressdatenSuchen @ProgID, @Begriff, @ListeBearbeitungsstatus, @AuftragStatus, @EnthältHKZ, @EnthältBestellNr, @InitResults, 1, @Von, @Bis
    IF @InitResults = 0
    BEGIN
        UPDATE TMPAuftragSucheTeil SET AuftragFelder = AuftragFelder & @AuftragFelder, Adresse1Felder = Adresse1Felder & @AdrFelder,
            Adresse2Felder = Adresse2Felder & @AdrFelder, Adresse3Felder = Adresse3Felder & @AdrFelder, Adresse4Felder = Adresse4Felder & @AdrFelder
        WHERE ProgID = @ProgID
        DELETE FROM TMPAuftragSucheTeil WHERE ProgID = @ProgID AND AuftragFelder = 0 AND Adresse1Felder = 0 AND Adresse2Felder = 0
            AND Adresse3Felder = 0 AND Adresse4Felder = 0
    END
    EXEC NETAuftrag_EndeProjektSuche @ProgID, @Begriff
END
GO
-- 055 Regie search: the small orders (KleinteilKopf) of kind @AuftragStatus (-1 any, 1000 the
-- invoices 1, 3, 7) in which every word of @Suchbegriff stands, as Herkunft 'R' rows of
-- TMPAuftragSucheErgebnis, with the same field bits as the project search (customer = Adresse1,
-- site B_ = Adresse3, postal P_ = Adresse4); @InitResult takes all. Small orders have no
-- processing status, so @ListeBearbeitungsstatus does not apply.
CREATE PROCEDURE [dbo].[NETRegie_RegieauftragSuchen] @ProgID varchar(20), @Suchbegriff varchar(100), @ListeBearbeitungsstatus varchar(400),
    @AuftragStatus smallint, @InitResult bit
AS
BEGIN
    SET NOCOUNT ON
    DELETE FROM TMPAuftragSucheErgebnis WHERE ProgID = @ProgID AND Herkunft = 'R'
    CREATE TABLE #RTreffer (Nummer varchar(10), WortNr int, A1 int, A3 int, A4 int, K int)
    DECLARE @Rest varchar(100) = LTRIM(RTRIM(REPLACE(ISNULL(@Suchbegriff, ''), '*', '%'))), @Wort varchar(100), @M varchar(102), @Nr int = 0, @p int, @i int = 1
    IF @InitResult = 1 SET @Rest = ''
    WHILE @Nr = 0 OR @Rest <> ''
    BEGIN
        SET @p = CHARINDEX(' ', @Rest)
        IF @p = 0 BEGIN SET @Wort = @Rest SET @Rest = '' END
        ELSE BEGIN SET @Wort = LEFT(@Rest, @p - 1) SET @Rest = LTRIM(SUBSTRING(@Rest, @p + 1, 100)) END
        SET @Nr = @Nr + 1
        SET @M = '%' + @Wort + '%'
        INSERT INTO #RTreffer (Nummer, WortNr, A1, A3, A4, K)
        SELECT s.Nummer, @Nr, s.A1, s.A3, s.A4, s.K FROM (
            SELECT k.Nummer,
                CASE WHEN k.Suchname LIKE @M THEN 1 ELSE 0 END + CASE WHEN k.Anrede LIKE @M THEN 4 ELSE 0 END
                + CASE WHEN k.Name1 LIKE @M THEN 8 ELSE 0 END + CASE WHEN k.Name2 LIKE @M THEN 16 ELSE 0 END
                + CASE WHEN k.Telefon LIKE @M THEN 32 ELSE 0 END + CASE WHEN k.Strasse LIKE @M THEN 128 ELSE 0 END
                + CASE WHEN k.PLZ LIKE @M THEN 256 ELSE 0 END + CASE WHEN k.Ort LIKE @M THEN 512 ELSE 0 END
                + CASE WHEN CAST(k.KundenNummer AS varchar(20)) LIKE @M THEN 1024 ELSE 0 END + CASE WHEN k.Handy LIKE @M THEN 4096 ELSE 0 END AS A1,
                CASE WHEN k.B_Suchname LIKE @M THEN 1 ELSE 0 END + CASE WHEN k.B_Anrede LIKE @M THEN 4 ELSE 0 END
                + CASE WHEN k.B_Name1 LIKE @M THEN 8 ELSE 0 END + CASE WHEN k.B_Name2 LIKE @M THEN 16 ELSE 0 END
                + CASE WHEN k.B_Telefon LIKE @M THEN 32 ELSE 0 END + CASE WHEN k.B_Strasse LIKE @M THEN 128 ELSE 0 END
                + CASE WHEN k.B_PLZ LIKE @M THEN 256 ELSE 0 END + CASE WHEN k.B_Ort LIKE @M THEN 512 ELSE 0 END
                + CASE WHEN CAST(k.B_KundenNummer AS varchar(20)) LIKE @M THEN 1024 ELSE 0 END + CASE WHEN k.B_Handy LIKE @M THEN 4096 ELSE 0 END AS A3,
                CASE WHEN k.P_Suchname LIKE @M THEN 1 ELSE 0 END + CASE WHEN k.P_Anrede LIKE @M THEN 4 ELSE 0 END
                + CASE WHEN k.P_Name1 LIKE @M THEN 8 ELSE 0 END + CASE WHEN k.P_Name2 LIKE @M THEN 16 ELSE 0 END
                + CASE WHEN k.P_Telefon LIKE @M THEN 32 ELSE 0 END + CASE WHEN k.P_Strasse LIKE @M THEN 128 ELSE 0 END
                + CASE WHEN k.P_PLZ LIKE @M THEN 256 ELSE 0 END + CASE WHEN k.P_Ort LIKE @M THEN 512 ELSE 0 END
                + CASE WHEN CAST(k.P_KundenNummer AS varchar(20)) LIKE @M THEN 1024 ELSE 0 END AS A4,
                CASE WHEN k.Nummer LIKE @M THEN 2097153 ELSE 0 END + CASE WHEN k.Bezeichnung LIKE @M THEN 2 ELSE 0 END
                + CASE WHEN k.Sachbearbeiter LIKE @M THEN 4 ELSE 0 END + CASE WHEN k.AngebotsNummer LIKE @M THEN 64 ELSE 0 END
                + CASE WHEN k.RechnungNummer LIKE @M THEN 128 ELSE 0 END + CASE WHEN k.Gewerk LIKE @M THEN 512 ELSE 0 END AS K
            FROM KleinteilKopf k
            WHERE @AuftragStatus = -1 OR k.Art = @AuftragStatus OR (@AuftragStatus = 1000 AND k.Art IN (1, 3, 7))) s
        WHERE s.A1 + s.A3 + s.A4 + s.K <> 0
    END
    INSERT INTO TMPAuftragSucheErgebnis (ProgID, Herkunft, AuftragNr, Datum, AuftragStatus, StatusText, Bezeichnung, Gewerk,
        SuchnameAdr1, SuchnameAdr3, SuchnameAdr4, AngebotNr, RechnungNr, Sachbearbeiter, DruckDatumAngebot, DruckDatumRechnung,
        Adresse1Felder, Adresse2Felder, Adresse3Felder, Adresse4Felder, AuftragFelder, DatumFelder, SuchbegriffeGefunden)
    SELECT @ProgID, 'R', k.Nummer, k.ErfassungsDatum, k.Art,
        CASE k.Art WHEN 0 THEN 'Angebot' WHEN 1 THEN 'Rechnung' WHEN 2 THEN 'Lieferschein' WHEN 3 THEN 'Sammelrechnung' WHEN 4 THEN 'Gutschrift'
            WHEN 5 THEN 'Arbeitsauftrag' WHEN 6 THEN 'Wartungsauftrag' WHEN 7 THEN 'Wartungsrechnung' WHEN 8 THEN 'Auftrag' END,
        k.Bezeichnung, k.Gewerk, k.Suchname, k.B_Suchname, k.P_Suchname, k.AngebotsNummer, k.RechnungNummer, k.Sachbearbeiter,
        k.AG_GedrucktAm, k.RG_GedrucktAm, 0, 0, 0, 0, 0, 0, t.Anzahl
    FROM (SELECT Nummer, COUNT(DISTINCT WortNr) AS Anzahl FROM #RTreffer GROUP BY Nummer) t INNER JOIN KleinteilKopf k ON k.Nummer = t.Nummer
    WHERE t.Anzahl >= @Nr
    WHILE @i <= @Nr
    BEGIN
        UPDATE TMPAuftragSucheErgebnis SET
            Adresse1Felder = Adresse1Felder | ISNULL((SELECT t.A1 FROM #RTreffer t WHERE t.WortNr = @i AND t.Nummer = TMPAuftragSucheErgebnis.AuftragNr), 0),
            Adresse3Felder = Adresse3Felder | ISNULL((SELECT t.A3 FROM #RTreffer t WHERE t.WortNr = @i AND t.Nummer = TMPAuftragSucheErgebnis.AuftragNr), 0),
            Adresse4Felder = Adresse4Felder | ISNULL((SELECT t.A4 FROM #RTreffer t WHERE t.WortNr = @i AND t.Nummer = TMPAuftragSucheErgebnis.AuftragNr), 0),
            AuftragFelder = AuftragFelder | ISNULL((SELECT t.K FROM #RTreffer t WHERE t.WortNr = @i AND t.Nummer = TMPAuftragSucheErgebnis.AuftragNr), 0)
        WHERE ProgID = @ProgID AND Herkunft = 'R'
        SET @i = @i + 1
    END
    DROP TABLE #RTreffer
END
GO
-- 023 order tool (ABA_Kopf_Temp_Erzeugen for the order tool): the order list of this program
-- instance as KT_ABA_TempKopfDaten_Erzeugen fills it, without the cloud flag.
CREATE PROCEDURE [dbo].[KT_ABA_TempKopfDaten_Erzeugen_2] @IN_ProgID nvarchar(255), @IN_AllesMarkieren bit, @In_AnzTage int
AS
BEGIN
    SET NOCOUNT ON
    EXEC KT_ABA_TempKopfDaten_Erzeugen @IN_ProgID, @IN_AllesMarkieren, @In_AnzTage, 0
END
GO
-- 023/097 timesheet (RegieAuftrag.GetStundenZettelDt): the hours booked online (KT_ABA_Online_Stunden,
-- Dauer in minutes) that begin from @IN_VonDatum to @IN_BisDatum, of the fitter @IN_Monteur (an
-- employee address, Gruppe 4; -1 all), with the order's site and work texts.
CREATE PROCEDURE [dbo].[Regie_OnlineStunden] @IN_VonDatum datetime, @IN_BisDatum datetime, @IN_Monteur int
AS
BEGIN
    SET NOCOUNT ON
    SELECT s.KopfNummer AS Vorgang, m.Name1 AS MonteurName, s.Von, s.Bis, s.Dauer, s.Dauer / 60.0 AS Dauer_Stunden, s.Bemerkung,
        k.ArbeitsauftragBemerkung AS AuszuführendeArbeiten, k.DurchgeführteArbeiten, k.B_KundenNummer, k.B_Suchname, k.B_Strasse, k.B_Ort,
        m.eMail AS MitarbeiterEmail, s.Kostenstelle, s.Monteur, s.LfdNr_Termin
    FROM KT_ABA_Online_Stunden s LEFT JOIN KleinteilKopf k ON k.Nummer = s.KopfNummer
        LEFT JOIN Adressen m ON m.Nummer = s.Monteur AND m.Gruppe = 4
    WHERE s.Von >= @IN_VonDatum AND s.Von < DATEADD(day, 1, @IN_BisDatum) AND (@IN_Monteur = -1 OR s.Monteur = @IN_Monteur)
    ORDER BY m.Name1, s.Von
END
GO
-- 014_QuateroKundendienstAllgemein (KDAustauschJsonProvider): the customers of the service export of
-- each workstation (RechnerId) with their installations (KD_Baum: address > installation (type 2) >
-- measurement node (type 3)); an address without installation stands in it once, with no AnlageID.
-- AdrSelectExportAuswahl fills it; the export's later steps read it.
IF OBJECT_ID(N'dbo.KD_Temp_Export') IS NULL
CREATE TABLE [dbo].[KD_Temp_Export] (
    [ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [RechnerId] NVARCHAR(128) NOT NULL, [AdrNummer] INT NOT NULL,
    [AnlageID] INT NULL, [AnlageMakroID] INT NULL, [AnlageBezeichnung] NVARCHAR(50) NULL, [MesswerteBaumID] INT NULL)
GO
-- AdrSelectExportAuswahl (KDAustauschJsonProvider.GetFilteredAdressenAuswahl): fills KD_Temp_Export of
-- @RechnerId anew with the customers (Gruppe 1) whose sub-group is not switched off (AdrGruppe.Aktiv)
-- and returns four result sets: 0 the addresses with sub-group, user fields, credit rating and the
-- address above them in the service tree (its node's parent), 1 their contacts (Telefon), 2 the
-- addresses below them in the tree, 3 their installations. *Exportieren: the linked address is a
-- customer of the export itself.
CREATE PROCEDURE [dbo].[AdrSelectExportAuswahl] @RechnerId nvarchar(128)
AS
BEGIN
    SET NOCOUNT ON
    DELETE FROM KD_Temp_Export WHERE RechnerId = @RechnerId
    CREATE TABLE #Adr (Nummer int)
    INSERT INTO #Adr (Nummer) SELECT a.Nummer FROM Adressen a LEFT JOIN AdrGruppe g ON g.Nummer = a.UnterGruppe
        WHERE a.Gruppe = 1 AND ISNULL(g.Aktiv, 1) = 1
    INSERT INTO KD_Temp_Export (RechnerId, AdrNummer, AnlageID, AnlageMakroID, AnlageBezeichnung, MesswerteBaumID)
    SELECT @RechnerId, ba.ObjektID, an.AnlageID, an.MakroID, an.Bezeichnung, (SELECT MIN(m.BaumID) FROM KD_Baum m WHERE m.ParentID = bi.BaumID AND m.Typ = 3)
    FROM KD_Baum ba INNER JOIN #Adr x ON x.Nummer = ba.ObjektID
        INNER JOIN KD_Baum bi ON bi.ParentID = ba.BaumID AND bi.Typ = 2 INNER JOIN KD_Anlagen an ON an.AnlageID = bi.ObjektID
    WHERE ba.Typ = 1
    INSERT INTO KD_Temp_Export (RechnerId, AdrNummer) SELECT @RechnerId, x.Nummer FROM #Adr x
        WHERE NOT EXISTS (SELECT ID FROM KD_Temp_Export t WHERE t.RechnerId = @RechnerId AND t.AdrNummer = x.Nummer)
    CREATE TABLE #Link (ParentNummer int, ChildNummer int)
    INSERT INTO #Link (ParentNummer, ChildNummer) SELECT DISTINCT p.ObjektID, c.ObjektID FROM KD_Baum c INNER JOIN KD_Baum p ON p.BaumID = c.ParentID
        WHERE c.Typ = 1 AND p.Typ = 1
    SELECT a.Nummer, a.SuchName, a.Anrede, a.Name1, a.Name2, a.Name3, a.[zuHänden], a.[Straße], a.Land, a.PLZ, a.Ort, a.Telefon, a.Handy, a.eMail,
        a.VertretenDurch, CAST(a.Bemerkung AS nvarchar(max)) AS InterneBemerkung, CAST(a.SonderBemerkung AS nvarchar(max)) AS ExterneBemerkung, a.Meldung,
        a.UnterGruppe, g.Gruppe AS UnterGruppeBez, u.Userdef1, u.Userdef2, u.Userdef3, u.Userdef4, u.Userdef5, u.Userdef6, u.Userdef7, u.Userdef8,
        u.Userdef9, u.Userdef10, u.Userdef11, u.Userdef12, b.Stufe AS BonitätStufe, b.Ampelfarbe AS BonitätAmpelfarbe, b.Bezeichnung AS BonitätBezeichnung,
        p.Nummer AS ParentNummer, p.SuchName AS ParentSuchName, p.Name1 AS ParentName1, p.Ort AS ParentOrt, p.UnterGruppe AS ParentUnterGruppe,
        pg.Gruppe AS ParentUnterGruppeBez, CAST(CASE WHEN EXISTS (SELECT Nummer FROM #Adr WHERE Nummer = p.Nummer) THEN 1 ELSE 0 END AS bit) AS ParentUnterGruppeExportieren
    FROM #Adr x INNER JOIN Adressen a ON a.Gruppe = 1 AND a.Nummer = x.Nummer
        LEFT JOIN AdrGruppe g ON g.Nummer = a.UnterGruppe LEFT JOIN AdressenUserdef u ON u.AdrGruppe = 1 AND u.AdrNummer = a.Nummer
        LEFT JOIN Bonitätsgruppen b ON b.Stufe = a.[Bonität]
        LEFT JOIN Adressen p ON p.Gruppe = 1 AND p.Nummer = (SELECT MIN(l.ParentNummer) FROM #Link l WHERE l.ChildNummer = a.Nummer)
        LEFT JOIN AdrGruppe pg ON pg.Nummer = p.UnterGruppe
    ORDER BY a.Nummer
    SELECT t.AdrNummer AS Nummer, t.ZeilenNr AS KontaktZeilenNr, t.Typ AS KontaktTyp, t.Bezeichnung AS KontaktBezeichnung, t.Telefon AS KontaktWert
    FROM Telefon t INNER JOIN #Adr x ON x.Nummer = t.AdrNummer WHERE t.AdrGruppe = 1 ORDER BY t.AdrNummer, t.ZeilenNr
    SELECT l.ParentNummer AS Nummer, c.Nummer AS ChildNummer, c.SuchName AS ChildSuchName, c.Name1 AS ChildName1, c.Ort AS ChildOrt,
        c.UnterGruppe AS ChildUnterGruppe, cg.Gruppe AS ChildUnterGruppeBez,
        CAST(CASE WHEN EXISTS (SELECT Nummer FROM #Adr WHERE Nummer = c.Nummer) THEN 1 ELSE 0 END AS bit) AS ChildUnterGruppeExportieren
    FROM #Link l INNER JOIN Adressen c ON c.Gruppe = 1 AND c.Nummer = l.ChildNummer LEFT JOIN AdrGruppe cg ON cg.Nummer = c.UnterGruppe
    ORDER BY l.ParentNummer, c.Nummer
    SELECT AdrNummer AS Nummer, AnlageID, AnlageMakroID, AnlageBezeichnung FROM KD_Temp_Export
    WHERE RechnerId = @RechnerId AND AnlageID IS NOT NULL ORDER BY AdrNummer, AnlageID
    DROP TABLE #Link
    DROP TABLE #Adr
END
GO

-- 002 time recording: the values of a slot of a week model or day deviation (cost centre, wage type, factor),
-- as ZeitErfArbeitszeiten writes them and getZFWerte reads them.
IF OBJECT_ID(N'dbo.ZeitErf_ZeitenWerte') IS NULL CREATE TABLE ZeitErf_ZeitenWerte (
    ZeitenWerteID int IDENTITY(1,1) NOT NULL PRIMARY KEY, Kst varchar(50) NULL, Lohnart int NULL, Multi float NULL)
GO
-- 059 mobile time recording: the groups of fitters (frmMain, frmAddGruppe) and their members.
IF OBJECT_ID(N'dbo.MZeitGruppe') IS NULL CREATE TABLE MZeitGruppe (Nr int NOT NULL PRIMARY KEY, Name nvarchar(100) NULL)
GO
IF OBJECT_ID(N'dbo.MZeitMonteur') IS NULL CREATE TABLE MZeitMonteur (ID int IDENTITY(1,1) NOT NULL PRIMARY KEY, MZGruppe int NOT NULL, MonteurNr int NOT NULL)
GO
-- GetSollAZ (002 ZeitErfSollIstClass): one row per day of the month of @Datum with the employee's planned hours and
-- what he booked: on a holiday that is not paid none (the fixed holidays come only then), on a regional holiday
-- switched on its hours, else his deviation of the day, else the slot of category 1 of his week model (an interval
-- of calendar weeks replaces his model); IstAZ all hours booked, NormalStd those of no overtime category, and
-- whether he was sick or on leave that day. The month runs to its own end (@DaysOfMonth counts from the day given).
CREATE PROCEDURE [dbo].[GetSollAZ] @AdrNr int, @AdrGr int = 4, @Datum datetime, @DaysOfMonth int = NULL,
    @Neujahr datetime = NULL, @Karfreitag datetime = NULL, @Ostermontag datetime = NULL, @Maifeiertag datetime = NULL, @ChristiHimmelfahrt datetime = NULL, @Pfingstmontag datetime = NULL, @TagdDtEinheit datetime = NULL, @1Weihnachtstag datetime = NULL, @2Weihnachtstag datetime = NULL,
    @HlDreiKoenigeIsFeiertag bit = 0, @HlDreiKoenige datetime = NULL, @HlDreiKoenigeStunden float = 0, @RosenmontagIsFeiertag bit = 0, @Rosenmontag datetime = NULL, @RosenmontagStunden float = 0, @FaschingsdienstagIsFeiertag bit = 0, @Faschingsdienstag datetime = NULL, @FaschingsdienstagStunden float = 0, @FronleichnamIsFeiertag bit = 0, @Fronleichnam datetime = NULL, @FronleichnamStunden float = 0, @MariaHimmelfahrtIsFeiertag bit = 0, @MariaHimmelfahrt datetime = NULL, @MariaHimmelfahrtStunden float = 0, @WeltkindertagIsFeiertag bit = 0, @Weltkindertag datetime = NULL, @WeltkindertagStunden float = 0, @ReformationstagIsFeiertag bit = 0, @Reformationstag datetime = NULL, @ReformationstagStunden float = 0, @AllerheiligenIsFeiertag bit = 0, @Allerheiligen datetime = NULL, @AllerheiligenStunden float = 0, @BußUndBettagIsFeiertag bit = 0, @BußUndBettag datetime = NULL, @BußUndBettagStunden float = 0, @HeiligabendIsFeiertag bit = 0, @Heiligabend datetime = NULL, @HeiligabendStunden float = 0, @SylvesterIsFeiertag bit = 0, @Sylvester datetime = NULL, @SylvesterStunden float = 0
AS
BEGIN
    SET NOCOUNT ON
    CREATE TABLE #ZFFeiertage (Datum datetime, Stunden float)
    INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @Neujahr)), 0)
    INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @Karfreitag)), 0)
    INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @Ostermontag)), 0)
    INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @Maifeiertag)), 0)
    INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @ChristiHimmelfahrt)), 0)
    INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @Pfingstmontag)), 0)
    INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @TagdDtEinheit)), 0)
    INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @1Weihnachtstag)), 0)
    INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @2Weihnachtstag)), 0)
    IF @HlDreiKoenigeIsFeiertag = 1 INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @HlDreiKoenige)), @HlDreiKoenigeStunden)
    IF @RosenmontagIsFeiertag = 1 INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @Rosenmontag)), @RosenmontagStunden)
    IF @FaschingsdienstagIsFeiertag = 1 INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @Faschingsdienstag)), @FaschingsdienstagStunden)
    IF @FronleichnamIsFeiertag = 1 INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @Fronleichnam)), @FronleichnamStunden)
    IF @MariaHimmelfahrtIsFeiertag = 1 INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @MariaHimmelfahrt)), @MariaHimmelfahrtStunden)
    IF @WeltkindertagIsFeiertag = 1 INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @Weltkindertag)), @WeltkindertagStunden)
    IF @ReformationstagIsFeiertag = 1 INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @Reformationstag)), @ReformationstagStunden)
    IF @AllerheiligenIsFeiertag = 1 INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @Allerheiligen)), @AllerheiligenStunden)
    IF @BußUndBettagIsFeiertag = 1 INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @BußUndBettag)), @BußUndBettagStunden)
    IF @HeiligabendIsFeiertag = 1 INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @Heiligabend)), @HeiligabendStunden)
    IF @SylvesterIsFeiertag = 1 INSERT INTO #ZFFeiertage VALUES (CONVERT(datetime, CONVERT(date, @Sylvester)), @SylvesterStunden)
    CREATE TABLE #ZFSollIst (Datum datetime, SollAZ float, IstAZ float, NormalStd float, Krank bit, Urlaub bit)
    DECLARE @Tag datetime = DATEADD(day, 1 - DAY(@Datum), CONVERT(datetime, CONVERT(date, @Datum)))
    DECLARE @Ende datetime = DATEADD(month, 1, @Tag), @Modell int = 0, @Woche int, @Soll float
    SELECT @Modell = ModellID FROM ZF_Personal_SollArbeitszeiten WHERE AdrGruppe = @AdrGr AND AdrNummer = @AdrNr
    WHILE @Tag < @Ende
    BEGIN
        SET @Soll = NULL
        SELECT @Soll = Stunden FROM #ZFFeiertage WHERE Datum = @Tag
        IF @Soll IS NULL AND EXISTS (SELECT TagesAbweichungID FROM ZeitErf_TagesAbweichung WHERE ObjID = @AdrNr AND Datum >= @Tag AND Datum < DATEADD(day, 1, @Tag))
            SELECT @Soll = SUM(DATEDIFF(minute, Beginn, Ende) / 60.0 - ISNULL(Pause, 0)) FROM ZeitErf_TagesAbweichung
            WHERE ObjID = @AdrNr AND Datum >= @Tag AND Datum < DATEADD(day, 1, @Tag) AND KategorieID = 1
        ELSE IF @Soll IS NULL
        BEGIN
            SET @Woche = @Modell
            SELECT @Woche = WochenModellID FROM ZeitErf_WochenModellIntervall WHERE ObjID = @AdrNr AND (Jaehrlich = 1 OR Jahr = YEAR(@Tag))
                AND VonKW <= DATEPART(iso_week, @Tag) AND BisKW >= DATEPART(iso_week, @Tag)
            SELECT @Soll = SUM(DATEDIFF(minute, Beginn, Ende) / 60.0 - ISNULL(Pause, 0)) FROM ZeitErf_WochenModell
            WHERE WochenID = @Woche AND Wochentag = DATEDIFF(day, '19000101', @Tag) % 7 + 1 AND KategorieID = 1 AND ISNULL(Aktiviert, 1) = 1
        END
        INSERT INTO #ZFSollIst SELECT @Tag, ISNULL(@Soll, 0), ISNULL(SUM(Menge), 0), ISNULL(SUM(CASE WHEN ISNULL(ÜKat, 0) = 0 THEN Menge ELSE 0 END), 0),
            CAST(ISNULL(MAX(CAST(Krank AS int)), 0) AS bit), CAST(ISNULL(MAX(CAST(Urlaub AS int)), 0) AS bit)
        FROM ZF_Personal_Zeiten WHERE AdrGruppe = @AdrGr AND AdrNummer = @AdrNr AND BuchungsDatum >= @Tag AND BuchungsDatum < DATEADD(day, 1, @Tag)
        SET @Tag = DATEADD(day, 1, @Tag)
    END
    SELECT Datum, SollAZ, IstAZ, NormalStd, Krank, Urlaub FROM #ZFSollIst ORDER BY Datum
    DROP TABLE #ZFSollIst
    DROP TABLE #ZFFeiertage
END
GO
-- ZeitErf_MobilUestdEintragen (002 MobileZeiten, "Überstunden eintragen"): gives each received mobile time the
-- overtime category of the slot its start falls in (category 1 is normal time, 2 is Ü1 ...) and that slot's
-- factor: the slots of the employee's deviation of the day, else of his week model (or the model of an interval
-- of calendar weeks). A time outside every slot keeps its values.
CREATE PROCEDURE [dbo].[ZeitErf_MobilUestdEintragen]
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @ID int = -1, @Neu int, @MA int, @Tag datetime, @Von varchar(5), @Modell int, @Kat int, @ZW int
    WHILE 1 = 1
    BEGIN
        SET @Neu = NULL
        SELECT @Neu = MIN(ID) FROM ZeitErf_TOMTOMBuchungen WHERE ID > @ID AND ZeitVon IS NOT NULL
        IF @Neu IS NULL BREAK
        SET @ID = @Neu
        SELECT @MA = MonteurNr, @Tag = CONVERT(datetime, CONVERT(date, Datum)), @Von = CONVERT(varchar(5), ZeitVon, 108) FROM ZeitErf_TOMTOMBuchungen WHERE ID = @ID
        SET @Kat = NULL
        SET @ZW = NULL
        IF EXISTS (SELECT TagesAbweichungID FROM ZeitErf_TagesAbweichung WHERE ObjID = @MA AND Datum >= @Tag AND Datum < DATEADD(day, 1, @Tag))
            SELECT TOP 1 @Kat = KategorieID, @ZW = ZeitenWerteID FROM ZeitErf_TagesAbweichung
            WHERE ObjID = @MA AND Datum >= @Tag AND Datum < DATEADD(day, 1, @Tag) AND CONVERT(varchar(5), Beginn, 108) <= @Von
                AND (CONVERT(varchar(5), Ende, 108) > @Von OR CONVERT(varchar(5), Ende, 108) = '00:00') ORDER BY Beginn DESC
        ELSE
        BEGIN
            SET @Modell = 0
            SELECT @Modell = ModellID FROM ZF_Personal_SollArbeitszeiten WHERE AdrGruppe = 4 AND AdrNummer = @MA
            SELECT @Modell = WochenModellID FROM ZeitErf_WochenModellIntervall WHERE ObjID = @MA AND (Jaehrlich = 1 OR Jahr = YEAR(@Tag))
                AND VonKW <= DATEPART(iso_week, @Tag) AND BisKW >= DATEPART(iso_week, @Tag)
            SELECT TOP 1 @Kat = KategorieID, @ZW = ZeitenWerteID FROM ZeitErf_WochenModell
            WHERE WochenID = @Modell AND Wochentag = DATEDIFF(day, '19000101', @Tag) % 7 + 1 AND ISNULL(Aktiviert, 1) = 1
                AND CONVERT(varchar(5), Beginn, 108) <= @Von AND (CONVERT(varchar(5), Ende, 108) > @Von OR CONVERT(varchar(5), Ende, 108) = '00:00')
            ORDER BY Beginn DESC
        END
        IF @Kat IS NOT NULL
            UPDATE ZeitErf_TOMTOMBuchungen SET Typ = @Kat - 1, Multi = ISNULL((SELECT W.Multi FROM ZeitErf_ZeitenWerte W WHERE W.ZeitenWerteID = @ZW), Multi)
            WHERE ID = @ID
    END
END
GO
-- CheckAZModell (039 Arbeitszeitmodell.CheckModell): the number of switched-on slots of week model @ModellID that give
-- no working time (no begin or end, end not after begin, break as long as the time; an end of 00:00 is midnight);
-- 0 means the model is sound.
CREATE PROCEDURE [dbo].[CheckAZModell] @ModellID int
AS
BEGIN
    SET NOCOUNT ON
    SELECT COUNT(WochenModellID) AS ReturnValue FROM ZeitErf_WochenModell
    WHERE WochenID = @ModellID AND ISNULL(Aktiviert, 0) = 1 AND (Beginn IS NULL OR Ende IS NULL
        OR (DATEDIFF(minute, Beginn, Ende) + CASE WHEN CONVERT(varchar(5), Ende, 108) = '00:00' THEN 1440 ELSE 0 END) / 60.0 - ISNULL(Pause, 0) <= 0)
END
GO
-- MZeiterfMonteur (059 frmMain, frmHaupt: group 0): all fitters, the staff with a mobile number.
CREATE PROCEDURE [dbo].[MZeiterfMonteur]
AS
BEGIN
    SET NOCOUNT ON
    SELECT Nummer, Name1, Name2, SuchName, Handy FROM Adressen WHERE Gruppe = 4 AND ISNULL(Handy, '') <> '' ORDER BY SuchName, Nummer
END
GO
-- MZeitMonteurzuGruppe (059 frmMain, a fitter dropped on a group): fitter @MonteurNr joins group @MZGruppe once.
CREATE PROCEDURE [dbo].[MZeitMonteurzuGruppe] @MZGruppe int, @MonteurNr int
AS
BEGIN
    SET NOCOUNT ON
    IF NOT EXISTS (SELECT ID FROM MZeitMonteur WHERE MZGruppe = @MZGruppe AND MonteurNr = @MonteurNr)
        INSERT INTO MZeitMonteur (MZGruppe, MonteurNr) VALUES (@MZGruppe, @MonteurNr)
END
GO
-- TP_CheckProjektRessourcenBelegung (027 tpProjektObjektProvider): brings the bookings of a project's planner
-- resource (pm_Objekte of kind @ObjektTypID for @ProjektNr/@ProjektArt) in line with its appointments: those
-- with the project number (P) or linked to the order (V, pm_Termin_Regie_Verknüpfung) get it booked, the others lose it.
CREATE PROCEDURE [dbo].[TP_CheckProjektRessourcenBelegung] @ProjektNr nvarchar(50), @ObjektTypID int, @ProjektArt nvarchar(1)
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @RessID int = NULL
    SELECT @RessID = RessourceID FROM pm_Objekte WHERE TypID = @ObjektTypID AND ProjektNr = @ProjektNr AND ProjektArt = @ProjektArt
    IF @RessID IS NULL RETURN
    CREATE TABLE #TPProjektTermine (ProjektID int, LfdNr int)
    IF @ProjektArt = 'V'
        INSERT INTO #TPProjektTermine SELECT DISTINCT ProjektID, LfdNr FROM pm_Termin_Regie_Verknüpfung WHERE CAST(VorgangNr_Regie AS nvarchar(50)) = @ProjektNr
    ELSE
        INSERT INTO #TPProjektTermine SELECT ProjektID, LfdNr FROM pm_ProjektTeilaufgaben WHERE CAST(ProjektNr AS nvarchar(50)) = @ProjektNr
    DELETE FROM pm_RessourcenBelegung WHERE RessourceID = @RessID AND NOT EXISTS (SELECT ProjektID FROM #TPProjektTermine t
        WHERE t.ProjektID = pm_RessourcenBelegung.ProjektID AND t.LfdNr = pm_RessourcenBelegung.TeilaufgabeNr)
    INSERT INTO pm_RessourcenBelegung (RessourceID, ProjektID, TeilaufgabeNr, RessDADID)
    SELECT @RessID, t.ProjektID, t.LfdNr, -1 FROM #TPProjektTermine t WHERE NOT EXISTS (SELECT RessourceID FROM pm_RessourcenBelegung b
        WHERE b.RessourceID = @RessID AND b.ProjektID = t.ProjektID AND b.TeilaufgabeNr = t.LfdNr)
    DROP TABLE #TPProjektTermine
END
GO
-- Datanorm import (087 Datanorm, 004/099 screens): the files registered for loading, the archives
-- found beside them, the loading speed per workstation, the faults a check finds, and the lines
-- read from the files (Artikel_Datanorm_txt_Einlesen) until they are taken into the articles.
IF OBJECT_ID(N'dbo.DatanormDateienEingespielt') IS NULL
CREATE TABLE [dbo].[DatanormDateienEingespielt] ([ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [Datei] VARCHAR(MAX) NULL,
    [Dateiname] VARCHAR(255) NULL, [Datum_Datei] DATETIME NULL, [Beschreibung] VARCHAR(MAX) NULL, [Datum_Eingelesen] DATETIME NULL,
    [Einspielen] BIT NOT NULL DEFAULT (0), [Größe] BIGINT NULL, [Hkz] VARCHAR(4) NULL, [Lohnminuten] BIT NOT NULL DEFAULT (0),
    [Datum_Verarbeitet] DATETIME NULL)
GO
IF OBJECT_ID(N'dbo.DatanormDateien_ZipExe') IS NULL
CREATE TABLE [dbo].[DatanormDateien_ZipExe] ([ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [Datei] VARCHAR(MAX) NULL)
GO
IF OBJECT_ID(N'dbo.Artikel_Datanorm_ZeitTest') IS NULL
CREATE TABLE [dbo].[Artikel_Datanorm_ZeitTest] ([RechnerID] VARCHAR(100) NOT NULL PRIMARY KEY, [Rechner] VARCHAR(255) NULL,
    [Dateigröße] BIGINT NULL, [Zeit] INT NULL, [Durchschnittlich] FLOAT NULL, [Datum] DATETIME NULL)
GO
IF OBJECT_ID(N'dbo.DATANORM_Fehler') IS NULL
CREATE TABLE [dbo].[DATANORM_Fehler] ([ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [Datei] VARCHAR(250) NULL, [Satz] NVARCHAR(MAX) NULL,
    [Fehler] VARCHAR(255) NULL)
GO
IF OBJECT_ID(N'dbo.Artikel_Datanorm_Zeilen') IS NULL
CREATE TABLE [dbo].[Artikel_Datanorm_Zeilen] ([Satz] NVARCHAR(MAX) NULL, [Datei] VARCHAR(250) NULL, [ZeilenNr] INT IDENTITY(1,1) NOT NULL PRIMARY KEY)
GO
-- The long texts of a dealer's articles (Datanorm T records): the lines of text number TextNummer
-- (Artikel.LangTextSchluessel).
IF OBJECT_ID(N'dbo.ArtikelTexte') IS NULL
CREATE TABLE [dbo].[ArtikelTexte] ([HKZ] VARCHAR(4) NOT NULL, [TextNummer] VARCHAR(255) NOT NULL, [ZeilenNr] INT NOT NULL,
    [Text] VARCHAR(MAX) NULL, PRIMARY KEY ([HKZ], [TextNummer], [ZeilenNr]))
GO
-- The size of the database stays open on the stand-in (a SQLite file has no fixed size): -1, which
-- the import takes as enough room.
CREATE PROCEDURE [dbo].[sqlUtil_GetFreeSpace] @Frei int OUTPUT
AS
BEGIN
    SET @Frei = -1
END
GO
-- An article's long text (TabellenManagen.ArtikelText): the lines of its text number
-- (LangTextSchluessel) of its dealer, each ended by a line break, in pieces of 8000 characters.
CREATE PROCEDURE [dbo].[Artikel_Text] @Nummer int, @HKZ varchar(4) = '', @BestellNr varchar(30) = '', @ErsterAufruf bit = 0,
    @LangText1 varchar(8000) OUTPUT, @LangText2 varchar(8000) OUTPUT, @LangText3 varchar(8000) OUTPUT, @LangText4 varchar(8000) OUTPUT,
    @LangText5 varchar(8000) OUTPUT
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @H varchar(255), @Schluessel varchar(255), @Zeile int = -2147483648, @Text varchar(max) = ''
    SELECT @H = HKZ, @Schluessel = LangTextSchluessel FROM Artikel
    WHERE (ISNULL(@Nummer, 0) <> 0 AND Nummer = @Nummer) OR (ISNULL(@Nummer, 0) = 0 AND HKZ = @HKZ AND BestellNr = @BestellNr)
    WHILE ISNULL(@Schluessel, '') <> ''
    BEGIN
        SET @Zeile = (SELECT MIN(ZeilenNr) FROM ArtikelTexte WHERE HKZ = @H AND TextNummer = @Schluessel AND ZeilenNr > @Zeile)
        IF @Zeile IS NULL BREAK
        SET @Text = @Text + ISNULL((SELECT [Text] FROM ArtikelTexte WHERE HKZ = @H AND TextNummer = @Schluessel AND ZeilenNr = @Zeile), '') + CHAR(13) + CHAR(10)
    END
    SELECT @LangText1 = SUBSTRING(@Text, 1, 8000), @LangText2 = SUBSTRING(@Text, 8001, 8000), @LangText3 = SUBSTRING(@Text, 16001, 8000),
        @LangText4 = SUBSTRING(@Text, 24001, 8000), @LangText5 = SUBSTRING(@Text, 32001, 8000)
END
GO
-- Reads a Datanorm file (the path as the server sees it) line by line into Artikel_Datanorm_Zeilen,
-- emptied first with @VorherLöschen. With @CheckOnly the lines are only checked: the ones of no
-- Datanorm record type go into DATANORM_Fehler, and the lines are dropped again.
CREATE PROCEDURE [dbo].[Artikel_Datanorm_txt_Einlesen] @Dateiname varchar(250), @VorherLöschen bit = 0, @CheckOnly bit = 0
AS
BEGIN
    SET NOCOUNT ON
    IF @VorherLöschen = 1 AND @CheckOnly = 0 DELETE FROM Artikel_Datanorm_Zeilen
    DECLARE @sql nvarchar(max) = N'BULK INSERT Artikel_Datanorm_Zeilen FROM ''' + REPLACE(@Dateiname, '''', '''''') + N''' WITH (FIELDTERMINATOR = ''\0'', CODEPAGE = ''1252'')'
    EXEC (@sql)
    UPDATE Artikel_Datanorm_Zeilen SET Datei = @Dateiname WHERE Datei IS NULL
    DELETE FROM Artikel_Datanorm_Zeilen WHERE Datei = @Dateiname AND LTRIM(ISNULL(Satz, '')) = ''
    IF @CheckOnly = 1
    BEGIN
        INSERT INTO DATANORM_Fehler (Datei, Satz, Fehler) SELECT Datei, Satz, 'Unbekannte Satzart' FROM Artikel_Datanorm_Zeilen
        WHERE Datei = @Dateiname AND (SUBSTRING(Satz, 2, 1) <> ';' OR LEFT(Satz, 1) NOT IN ('V', 'K', 'A', 'B', 'P', 'T', 'R', 'D', 'E', 'Z', 'W', 'G', 'S'))
        DELETE FROM Artikel_Datanorm_Zeilen WHERE Datei = @Dateiname
    END
END
GO
-- Takes the lines read (Artikel_Datanorm_txt_Einlesen) into the dealer's (@HKZ) articles, then
-- empties them. Datanorm 4 records, fields split at ';': A the article (2 Vkz: L deletes into the
-- recycle bin, articles in stock only with @LagerLöschen; N/A new or changed; 3 order no., 5/6
-- short texts, 7 price kind 1 list price (Brutto) / 2 net price, 8 price unit 0-3 (1, 10, 100,
-- 1000), 9 unit, 10 price in cents, 11 discount group, 12 product group, 13 long text key); B
-- (4 matchcode, 5 alternative no., 6 catalogue page, 9 copper weight in 1/100, 10 EAN, 14 packing
-- quantity); P prices (from field 3 up to three groups: order no., price kind, price in cents); T
-- long text lines (3 text no., 5/8 line no., 7/10 text) into ArtikelTexte; R discount groups (3
-- group, 4 kind, 5 discount in 1/100 %, 6 name). An existing article keeps its short texts unless
-- @MitKurzText and its matchcode unless @MitMatchcode; with @GesperrteNichtÄndern an article with
-- a fixed purchase price keeps its prices; with @MitPreisabweichung a price that moves by more than
-- @ProzAbweichung percent stays and goes into DATANORM_Fehler. Nothing is taken without
-- @SätzeÜbernehmen.
-- Written in the forms the stand-in runs (no UPDATE ... FROM without its table).
CREATE PROCEDURE [dbo].[Artikel_Datanorm_Übernehmen] @HKZ varchar(4), @ProzAbweichung float = 0, @SätzeÜbernehmen bit = 1,
    @MitPreisabweichung bit = 0, @SätzeFüllen bit = 1, @MitMatchcode bit = 0, @MitKurzText bit = 0, @GesperrteNichtÄndern bit = 0,
    @LagerLöschen bit = 0, @RechnerName varchar(100) = '', @MitHistorie bit = 0, @LohnminutenFaktor bit = 0
AS
BEGIN
    SET NOCOUNT ON
    IF @SätzeÜbernehmen = 0 RETURN
    DECLARE @Nr int = 0, @Jetzt datetime = GETDATE()
    CREATE TABLE #DnRest (ZeilenNr int NOT NULL, Art varchar(1) NULL, Rest nvarchar(max) NULL)
    CREATE TABLE #DnFeld (ZeilenNr int NOT NULL, Nr int NOT NULL, Wert nvarchar(max) NULL)
    INSERT INTO #DnRest (ZeilenNr, Art, Rest) SELECT ZeilenNr, LEFT(Satz, 1), Satz + ';' FROM Artikel_Datanorm_Zeilen WHERE LEFT(Satz, 1) IN ('A', 'B', 'P', 'T', 'R')
    WHILE EXISTS (SELECT 1 FROM #DnRest WHERE CHARINDEX(';', Rest) > 0)
    BEGIN
        SET @Nr = @Nr + 1
        INSERT INTO #DnFeld (ZeilenNr, Nr, Wert) SELECT ZeilenNr, @Nr, LTRIM(RTRIM(LEFT(Rest, CHARINDEX(';', Rest) - 1))) FROM #DnRest WHERE CHARINDEX(';', Rest) > 0
        UPDATE #DnRest SET Rest = SUBSTRING(Rest, CHARINDEX(';', Rest) + 1, LEN(Rest) + 1) WHERE CHARINDEX(';', Rest) > 0
    END
    CREATE TABLE #DnArt (ZeilenNr int, Vkz varchar(1), BestellNr varchar(255), Text1 varchar(255), Text2 varchar(255), PreisKz varchar(1),
        PreisPer int, ME varchar(255), Preis float, RabattGr varchar(255), WG varchar(255), LangText varchar(255))
    INSERT INTO #DnArt SELECT r.ZeilenNr,
        (SELECT Wert FROM #DnFeld f WHERE f.ZeilenNr = r.ZeilenNr AND f.Nr = 2), (SELECT Wert FROM #DnFeld f WHERE f.ZeilenNr = r.ZeilenNr AND f.Nr = 3),
        (SELECT Wert FROM #DnFeld f WHERE f.ZeilenNr = r.ZeilenNr AND f.Nr = 5), (SELECT Wert FROM #DnFeld f WHERE f.ZeilenNr = r.ZeilenNr AND f.Nr = 6),
        (SELECT Wert FROM #DnFeld f WHERE f.ZeilenNr = r.ZeilenNr AND f.Nr = 7),
        CASE (SELECT Wert FROM #DnFeld f WHERE f.ZeilenNr = r.ZeilenNr AND f.Nr = 8) WHEN '1' THEN 10 WHEN '2' THEN 100 WHEN '3' THEN 1000 ELSE 1 END,
        (SELECT Wert FROM #DnFeld f WHERE f.ZeilenNr = r.ZeilenNr AND f.Nr = 9),
        CAST(NULLIF((SELECT Wert FROM #DnFeld f WHERE f.ZeilenNr = r.ZeilenNr AND f.Nr = 10), '') AS float) / 100,
        (SELECT Wert FROM #DnFeld f WHERE f.ZeilenNr = r.ZeilenNr AND f.Nr = 11), (SELECT Wert FROM #DnFeld f WHERE f.ZeilenNr = r.ZeilenNr AND f.Nr = 12),
        (SELECT Wert FROM #DnFeld f WHERE f.ZeilenNr = r.ZeilenNr AND f.Nr = 13)
    FROM #DnRest r WHERE r.Art = 'A'
    -- P records: up to three prices a line, each as if it were an A record's price.
    SET @Nr = 0
    WHILE @Nr < 3
    BEGIN
        INSERT INTO #DnArt (ZeilenNr, Vkz, BestellNr, PreisKz, Preis)
        SELECT r.ZeilenNr, 'P', n.Wert, (SELECT Wert FROM #DnFeld f WHERE f.ZeilenNr = r.ZeilenNr AND f.Nr = 4 + 9 * @Nr),
            CAST(NULLIF((SELECT Wert FROM #DnFeld f WHERE f.ZeilenNr = r.ZeilenNr AND f.Nr = 5 + 9 * @Nr), '') AS float) / 100
        FROM #DnRest r INNER JOIN #DnFeld n ON n.ZeilenNr = r.ZeilenNr AND n.Nr = 3 + 9 * @Nr
        WHERE r.Art = 'P' AND ISNULL(n.Wert, '') <> ''
        SET @Nr = @Nr + 1
    END
    DELETE FROM #DnArt WHERE ISNULL(BestellNr, '') = ''

    -- Deletions (into the recycle bin).
    UPDATE Artikel SET Gelöscht = 1, LöschDatum = @Jetzt
    WHERE HKZ = @HKZ AND BestellNr IN (SELECT BestellNr FROM #DnArt WHERE Vkz = 'L') AND ISNULL(Gelöscht, 0) = 0
      AND (@LagerLöschen = 1 OR NOT EXISTS (SELECT 1 FROM LagerKopf k WHERE k.ArtikelIdent = Artikel.Nummer AND ISNULL(k.Lagerbestand, 0) <> 0))
    IF @LagerLöschen = 1
        UPDATE LagerKopf SET Gelöscht = 1, LöschDatum = @Jetzt WHERE ISNULL(Gelöscht, 0) = 0
          AND ArtikelIdent IN (SELECT Nummer FROM Artikel WHERE HKZ = @HKZ AND BestellNr IN (SELECT BestellNr FROM #DnArt WHERE Vkz = 'L'))
    -- The last A record of each article; changed articles keep their short texts and matchcode
    -- unless asked, new ones are made from it.
    CREATE TABLE #DnA (BestellNr varchar(255), Text1 varchar(255), Text2 varchar(255), PreisPer int, ME varchar(255), RabattGr varchar(255),
        WG varchar(255), LangText varchar(255), Neu bit)
    INSERT INTO #DnA SELECT d.BestellNr, d.Text1, d.Text2, d.PreisPer, d.ME, d.RabattGr, d.WG, d.LangText,
        CASE WHEN EXISTS (SELECT 1 FROM Artikel a WHERE a.HKZ = @HKZ AND a.BestellNr = d.BestellNr) THEN 0 ELSE 1 END
    FROM #DnArt d WHERE d.Vkz IN ('N', 'A') AND d.ZeilenNr = (SELECT MAX(x.ZeilenNr) FROM #DnArt x WHERE x.BestellNr = d.BestellNr AND x.Vkz IN ('N', 'A'))
    UPDATE Artikel SET AenderungsDatum = @Jetzt, Gelöscht = 0, LöschDatum = NULL,
        Text1 = CASE WHEN @MitKurzText = 1 THEN (SELECT d.Text1 FROM #DnA d WHERE d.BestellNr = Artikel.BestellNr) ELSE Text1 END,
        Text2 = CASE WHEN @MitKurzText = 1 THEN (SELECT d.Text2 FROM #DnA d WHERE d.BestellNr = Artikel.BestellNr) ELSE Text2 END,
        MatchCode = CASE WHEN @MitMatchcode = 1 THEN (SELECT UPPER(LEFT(ISNULL(d.Text1, ''), 15)) FROM #DnA d WHERE d.BestellNr = Artikel.BestellNr) ELSE MatchCode END,
        PreisPer = (SELECT d.PreisPer FROM #DnA d WHERE d.BestellNr = Artikel.BestellNr), MengenEinheit = (SELECT d.ME FROM #DnA d WHERE d.BestellNr = Artikel.BestellNr),
        RabattGr = (SELECT d.RabattGr FROM #DnA d WHERE d.BestellNr = Artikel.BestellNr), HauptWarenGruppe = (SELECT d.WG FROM #DnA d WHERE d.BestellNr = Artikel.BestellNr),
        LangTextSchluessel = (SELECT d.LangText FROM #DnA d WHERE d.BestellNr = Artikel.BestellNr)
    WHERE HKZ = @HKZ AND BestellNr IN (SELECT BestellNr FROM #DnA)
    INSERT INTO Artikel (HKZ, BestellNr, Text1, Text2, MatchCode, PreisPer, MengenEinheit, RabattGr, HauptWarenGruppe, LangTextSchluessel,
        EKFest, VKListeFest, VKZuschlagFest, LohnMinutenManuell, Gelöscht, AnlageDatum)
    SELECT @HKZ, d.BestellNr, d.Text1, d.Text2, UPPER(LEFT(ISNULL(d.Text1, ''), 15)), d.PreisPer, d.ME, d.RabattGr, d.WG, d.LangText, 0, 0, 0, 0, 0, @Jetzt
    FROM #DnA d WHERE d.Neu = 1
    -- Prices of A and P records, the last one of an article counts.
    CREATE TABLE #DnPreis (BestellNr varchar(255), PreisKz varchar(1), Preis float)
    INSERT INTO #DnPreis SELECT d.BestellNr, d.PreisKz, d.Preis FROM #DnArt d
    WHERE d.Vkz <> 'L' AND d.Preis IS NOT NULL AND d.ZeilenNr = (SELECT MAX(x.ZeilenNr) FROM #DnArt x WHERE x.BestellNr = d.BestellNr AND x.Vkz <> 'L' AND x.Preis IS NOT NULL)
    IF @MitPreisabweichung = 1
    BEGIN
        INSERT INTO DATANORM_Fehler (Datei, Satz, Fehler)
        SELECT @HKZ, a.BestellNr, 'Preisabweichung über ' + CAST(@ProzAbweichung AS varchar(20)) + ' %: ' + CAST(ISNULL(CASE WHEN p.PreisKz = '2' THEN a.Netto ELSE a.Brutto END, 0) AS varchar(30)) + ' -> ' + CAST(p.Preis AS varchar(30))
        FROM Artikel a INNER JOIN #DnPreis p ON p.BestellNr = a.BestellNr
        WHERE a.HKZ = @HKZ AND ISNULL(CASE WHEN p.PreisKz = '2' THEN a.Netto ELSE a.Brutto END, 0) <> 0
          AND ABS(p.Preis - CASE WHEN p.PreisKz = '2' THEN a.Netto ELSE a.Brutto END) > ABS(CASE WHEN p.PreisKz = '2' THEN a.Netto ELSE a.Brutto END) * @ProzAbweichung / 100
        DELETE FROM #DnPreis WHERE BestellNr IN (SELECT Satz FROM DATANORM_Fehler WHERE Datei = @HKZ AND Fehler LIKE 'Preisabweichung%')
    END
    IF @GesperrteNichtÄndern = 1
        DELETE FROM #DnPreis WHERE BestellNr IN (SELECT BestellNr FROM Artikel WHERE HKZ = @HKZ AND ISNULL(EKFest, 0) = 1)
    UPDATE Artikel SET PreisAenderungsDatum = @Jetzt, LetzterBrutto = Brutto, LetzterNetto = Netto,
        Brutto = CASE WHEN (SELECT MAX(p.PreisKz) FROM #DnPreis p WHERE p.BestellNr = Artikel.BestellNr) = '2' THEN Brutto ELSE (SELECT MAX(p.Preis) FROM #DnPreis p WHERE p.BestellNr = Artikel.BestellNr) END,
        Netto = CASE WHEN (SELECT MAX(p.PreisKz) FROM #DnPreis p WHERE p.BestellNr = Artikel.BestellNr) = '2' THEN (SELECT MAX(p.Preis) FROM #DnPreis p WHERE p.BestellNr = Artikel.BestellNr) ELSE Netto END
    WHERE HKZ = @HKZ AND BestellNr IN (SELECT BestellNr FROM #DnPreis)
    -- B records: the matchcode of new articles, or with @MitMatchcode.
    CREATE TABLE #DnB (BestellNr varchar(255), MatchCode varchar(255), AltNr varchar(255), Seite varchar(255), CU varchar(50), EAN varchar(255), VPE varchar(50))
    INSERT INTO #DnB SELECT n.Wert, (SELECT Wert FROM #DnFeld f WHERE f.ZeilenNr = b.ZeilenNr AND f.Nr = 4), (SELECT Wert FROM #DnFeld f WHERE f.ZeilenNr = b.ZeilenNr AND f.Nr = 5),
        (SELECT Wert FROM #DnFeld f WHERE f.ZeilenNr = b.ZeilenNr AND f.Nr = 6), (SELECT Wert FROM #DnFeld f WHERE f.ZeilenNr = b.ZeilenNr AND f.Nr = 9),
        (SELECT Wert FROM #DnFeld f WHERE f.ZeilenNr = b.ZeilenNr AND f.Nr = 10), (SELECT Wert FROM #DnFeld f WHERE f.ZeilenNr = b.ZeilenNr AND f.Nr = 14)
    FROM #DnRest b INNER JOIN #DnFeld n ON n.ZeilenNr = b.ZeilenNr AND n.Nr = 3 WHERE b.Art = 'B' AND ISNULL(n.Wert, '') <> ''
    UPDATE Artikel SET
        MatchCode = CASE WHEN (@MitMatchcode = 1 OR BestellNr IN (SELECT BestellNr FROM #DnA WHERE Neu = 1)) AND ISNULL((SELECT MAX(b.MatchCode) FROM #DnB b WHERE b.BestellNr = Artikel.BestellNr), '') <> ''
            THEN (SELECT MAX(b.MatchCode) FROM #DnB b WHERE b.BestellNr = Artikel.BestellNr) ELSE MatchCode END,
        AlternativeArtikelNr = (SELECT MAX(b.AltNr) FROM #DnB b WHERE b.BestellNr = Artikel.BestellNr),
        KatalogSeite = (SELECT MAX(b.Seite) FROM #DnB b WHERE b.BestellNr = Artikel.BestellNr),
        CU_Gewicht = CAST(NULLIF((SELECT MAX(b.CU) FROM #DnB b WHERE b.BestellNr = Artikel.BestellNr), '') AS float) / 100,
        EuroArtikelNr = (SELECT MAX(b.EAN) FROM #DnB b WHERE b.BestellNr = Artikel.BestellNr),
        VerpackungsMenge = CAST(NULLIF((SELECT MAX(b.VPE) FROM #DnB b WHERE b.BestellNr = Artikel.BestellNr), '') AS int)
    WHERE HKZ = @HKZ AND BestellNr IN (SELECT BestellNr FROM #DnB)
    -- T records: the text numbers in the file replace their lines.
    CREATE TABLE #DnText (TextNummer varchar(255), ZeilenNr int, [Text] varchar(max))
    INSERT INTO #DnText SELECT n.Wert, CAST(z.Wert AS int), (SELECT Wert FROM #DnFeld f WHERE f.ZeilenNr = t.ZeilenNr AND f.Nr = 7)
    FROM #DnRest t INNER JOIN #DnFeld n ON n.ZeilenNr = t.ZeilenNr AND n.Nr = 3 INNER JOIN #DnFeld z ON z.ZeilenNr = t.ZeilenNr AND z.Nr = 5
    WHERE t.Art = 'T' AND ISNULL(z.Wert, '') <> ''
    INSERT INTO #DnText SELECT n.Wert, CAST(z.Wert AS int), (SELECT Wert FROM #DnFeld f WHERE f.ZeilenNr = t.ZeilenNr AND f.Nr = 10)
    FROM #DnRest t INNER JOIN #DnFeld n ON n.ZeilenNr = t.ZeilenNr AND n.Nr = 3 INNER JOIN #DnFeld z ON z.ZeilenNr = t.ZeilenNr AND z.Nr = 8
    WHERE t.Art = 'T' AND ISNULL(z.Wert, '') <> ''
    DELETE FROM ArtikelTexte WHERE HKZ = @HKZ AND TextNummer IN (SELECT TextNummer FROM #DnText)
    INSERT INTO ArtikelTexte (HKZ, TextNummer, ZeilenNr, [Text]) SELECT @HKZ, TextNummer, ZeilenNr, MAX([Text]) FROM #DnText GROUP BY TextNummer, ZeilenNr
    -- R records: the discount groups.
    CREATE TABLE #DnRabatt (Nummer varchar(255), RabattKz varchar(10), Rabatt float, Bezeichnung varchar(255))
    INSERT INTO #DnRabatt SELECT n.Wert, (SELECT Wert FROM #DnFeld f WHERE f.ZeilenNr = r.ZeilenNr AND f.Nr = 4),
        CAST(NULLIF((SELECT Wert FROM #DnFeld f WHERE f.ZeilenNr = r.ZeilenNr AND f.Nr = 5), '') AS float) / 100,
        (SELECT Wert FROM #DnFeld f WHERE f.ZeilenNr = r.ZeilenNr AND f.Nr = 6)
    FROM #DnRest r INNER JOIN #DnFeld n ON n.ZeilenNr = r.ZeilenNr AND n.Nr = 3 WHERE r.Art = 'R' AND ISNULL(n.Wert, '') <> ''
    UPDATE RabattGruppen SET RabattKz = (SELECT MAX(d.RabattKz) FROM #DnRabatt d WHERE d.Nummer = RabattGruppen.Nummer),
        Rabatt = (SELECT MAX(d.Rabatt) FROM #DnRabatt d WHERE d.Nummer = RabattGruppen.Nummer),
        Bezeichnung = ISNULL((SELECT MAX(d.Bezeichnung) FROM #DnRabatt d WHERE d.Nummer = RabattGruppen.Nummer), Bezeichnung)
    WHERE HKZ = @HKZ AND Nummer IN (SELECT Nummer FROM #DnRabatt)
    INSERT INTO RabattGruppen (HKZ, Nummer, Bezeichnung, RabattKz, Rabatt)
    SELECT @HKZ, d.Nummer, d.Bezeichnung, d.RabattKz, d.Rabatt FROM #DnRabatt d
    WHERE NOT EXISTS (SELECT 1 FROM RabattGruppen g WHERE g.HKZ = @HKZ AND g.Nummer = d.Nummer)
    DELETE FROM Artikel_Datanorm_Zeilen
    DROP TABLE #DnRabatt
    DROP TABLE #DnB
    DROP TABLE #DnA
    DROP TABLE #DnText
    DROP TABLE #DnPreis
    DROP TABLE #DnArt
    DROP TABLE #DnFeld
    DROP TABLE #DnRest
END
GO
-- After a Datanorm import: the purchase prices of the dealer's articles (ArtikelEkBerechen).
CREATE PROCEDURE [dbo].[Artikel_Datanorm_EkBerechnungNachEinlesen] @HKZ varchar(4)
AS
BEGIN
    SET NOCOUNT ON
    EXEC ArtikelEkBerechen @HKZ, '*', -1, '19800101'
END
GO

-- An article's own texts (TabellenManagen.EigenenTextHolen/EigenenTextSchreiben, 087): its name,
-- short texts and long text, in place of the dealer's.
IF OBJECT_ID(N'dbo.ArtikelEigeneTexte') IS NULL
CREATE TABLE [dbo].[ArtikelEigeneTexte] ([Nummer] INT NOT NULL PRIMARY KEY, [Bezeichnung] VARCHAR(255) NULL, [Bestellnummer] VARCHAR(255) NULL,
    [Text1] VARCHAR(255) NULL, [Text2] VARCHAR(255) NULL, [TextFeld] VARCHAR(MAX) NULL)
GO

-- ===== issue 20: tables, views and first rows that the Quatero jobs read and the schema lacked =====

-- The SEPA / DTAUS payment run of the creditors (104 KrediVerwZahlungsausgang.DatenAufbereiten writes
-- one row per transfer and computer; 093 BankDTAUS shows and edits them) and its twin of the debtors'
-- direct debits (047 DebiVerwStapelverarbeitung, DebiDruckProvider).
CREATE TABLE Auftrag_Kreditoren_VarDTDaten (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [RechnerId] nvarchar(100) NOT NULL,
    [EmpfBLZ] varchar(8) NULL, [EmpfKonto] varchar(10) NULL, [EmpfIBAN] varchar(34) NULL, [EmpfBIC] varchar(11) NULL,
    [AuftrBLZ] varchar(8) NULL, [AuftrKonto] varchar(10) NULL, [AuftrIBAN] varchar(34) NULL, [AuftrBIC] varchar(11) NULL,
    [GläubigerID] varchar(35) NULL, [AuftrKontoID] int NULL, [BetragEUR] varchar(20) NULL, [BetragEURCent] varchar(2) NULL,
    [ZahlBetrag] float NULL, [Empfänger] nvarchar(27) NULL, [Auftraggeber] nvarchar(27) NULL,
    [Verwendg1] nvarchar(255) NULL, [Verwendg2] nvarchar(255) NULL, [Verwendg3] nvarchar(255) NULL, [Währung] varchar(1) NULL,
    [RechNr] nvarchar(255) NULL, [LiefNummer] int NULL, [Gruppe] int NULL, [SkontoSatz] float NULL, [SkontoBetrag] float NULL,
    [RechBetrag] float NULL)
GO
CREATE TABLE DebiVerw_DTAUS (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [RechnerId] nvarchar(100) NOT NULL,
    [EmpfBLZ] varchar(8) NULL, [EmpfKonto] varchar(10) NULL, [EmpfIBAN] varchar(34) NULL, [EmpfBIC] varchar(11) NULL,
    [AuftrBLZ] varchar(8) NULL, [AuftrKonto] varchar(10) NULL, [AuftrIBAN] varchar(34) NULL, [AuftrBIC] varchar(11) NULL,
    [GläubigerID] varchar(35) NULL, [Mandatsnummer] varchar(35) NULL, [MandatsDatum] datetime NULL, [Lastschriftsequenz] varchar(4) NULL,
    [AuftrKontoID] int NULL, [BetragEUR] varchar(20) NULL, [BetragEURCent] varchar(2) NULL, [Betrag] float NULL,
    [Empfänger] nvarchar(27) NULL, [Auftraggeber] nvarchar(27) NULL,
    [Verwendg1] nvarchar(255) NULL, [Verwendg2] nvarchar(255) NULL, [Verwendg3] nvarchar(255) NULL, [Währung] varchar(1) NULL,
    [RechNr] nvarchar(255) NULL, [RechDatum] datetime NULL, [KundNummer] int NULL, [Gruppe] int NULL, [SkontoSatz] float NULL,
    [SkontoBetrag] float NULL, [RechBetrag] float NULL)
GO

-- The kinds of element of the customer-service tree (006 KDBaumProvider.BaumAddElements joins KD_Baum.Typ
-- to it and orders by Sortierung): one row per KDObjectTyp (014), in its order.
CREATE TABLE KD_Typen (
    [Typ] int NOT NULL PRIMARY KEY,
    [Sortierung] int NOT NULL)
GO
-- Adresse, Beschreibung (installation), Messwerte, Fälligkeiten, Vertrag, Positionen, Hyperlinks,
-- Checkliste, Bilder, IndividuelleCheckliste.
INSERT INTO KD_Typen (Typ, Sortierung) VALUES (1, 1), (2, 2), (3, 3), (4, 4), (5, 5), (6, 6), (7, 7), (8, 8), (9, 9), (10, 10)
GO

-- The field map of 071's Outlook export (AdrOutlookExport): one row per field of the address batch
-- (AdrAuswahlStapel; "SelektionN" stands for UserDefN), with the Outlook field it goes to (one of the
-- window's list). The window edits OutlookFeld only, so a fresh installation holds the rows.
CREATE TABLE AdrOutlookEvrovanFelder (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [FeldName] nvarchar(50) NOT NULL,
    [OutlookFeld] nvarchar(50) NULL)
GO
INSERT INTO AdrOutlookEvrovanFelder (FeldName, OutlookFeld) VALUES
    (N'Anrede', N'Anrede'), (N'Name1', N'Nachname'), (N'Name2', N'Vorname'), (N'Name3', N'Nicht zugewiesen'),
    (N'Straße', N'Adresse geschäftlich: Strasse'), (N'PLZ', N'Adresse geschäftlich: PLZ'), (N'Ort', N'Adresse geschäftlich: Ort'),
    (N'Land', N'Adresse geschäftlich: Land'), (N'Telefon', N'Telefon geschäftlich'), (N'Fax', N'Fax geschäftlich'),
    (N'mobil', N'Mobiltelefon'), (N'eMail', N'E-Mail'), (N'Bemerkung', N'Notizen'),
    (N'Selektion1', N'Nicht zugewiesen'), (N'Selektion2', N'Nicht zugewiesen'), (N'Selektion3', N'Nicht zugewiesen'),
    (N'Selektion4', N'Nicht zugewiesen'), (N'Selektion5', N'Nicht zugewiesen'), (N'Selektion6', N'Nicht zugewiesen'),
    (N'Selektion7', N'Nicht zugewiesen'), (N'Selektion8', N'Nicht zugewiesen'), (N'Selektion9', N'Nicht zugewiesen'),
    (N'Selektion10', N'Nicht zugewiesen'), (N'Selektion11', N'Nicht zugewiesen'), (N'Selektion12', N'Nicht zugewiesen')
GO

-- The RALDEREL catalogue of 042: chapters, assemblies, components and services, each level split into
-- subdivisions ("Teil"), the labour minutes of a service per subdivision, qualifications and their
-- prices, cycles and the export variants. A new chapter, assembly, component or service gets its
-- subdivision rows (the first one "Grundwerte") from the triggers below, as the callers expect
-- (clsRALDERELBaugruppe.Add, clsRALDERELBauelement.Add and the import read them right after the insert).
CREATE TABLE RALDEREL_tabKapitel (
    [KapitelID] int NOT NULL PRIMARY KEY, [KapitelName] varchar(250) NULL)
GO
CREATE TABLE RALDEREL_tabKapitelUnterteilung (
    [KapitelTeilID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [KapitelID] int NOT NULL, [Bezeichnung] varchar(250) NULL)
GO
CREATE TABLE RALDEREL_tabBaugruppe (
    [FID_KapitelID] int NOT NULL, [BaugruppeID] int NOT NULL, [BaugruppeName] varchar(250) NULL,
    PRIMARY KEY ([FID_KapitelID], [BaugruppeID]))
GO
CREATE TABLE RALDEREL_tabBaugruppeUnterteilung (
    [BaugruppeTeilID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [FID_KapitelID] int NOT NULL, [KapitelTeilID] int NOT NULL,
    [BaugruppeID] int NOT NULL, [Bezeichnung] varchar(250) NULL)
GO
CREATE TABLE RALDEREL_tabBauelement (
    [FID_KapitelID] int NOT NULL, [FID_BaugruppeID] int NOT NULL, [BauelementID] int NOT NULL, [BauelementName] varchar(250) NULL,
    PRIMARY KEY ([FID_KapitelID], [FID_BaugruppeID], [BauelementID]))
GO
CREATE TABLE RALDEREL_tabBauelementUnterteilung (
    [BauelementTeilID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [FID_KapitelID] int NOT NULL, [KapitelTeilID] int NOT NULL,
    [FID_BaugruppeID] int NOT NULL, [BaugruppeTeilID] int NOT NULL, [BauelementID] int NOT NULL, [Bezeichnung] varchar(250) NULL)
GO
CREATE TABLE RALDEREL_tabLeistung (
    [FID_KapitelID] int NOT NULL, [FID_BaugruppeID] int NOT NULL, [FID_BauelementID] int NOT NULL, [LeistungID] int NOT NULL,
    [LeistungText] varchar(250) NULL, [Ausführung] varchar(50) NULL, [Zyklus] int NULL, [Lohnminuten] float NULL,
    PRIMARY KEY ([FID_KapitelID], [FID_BaugruppeID], [FID_BauelementID], [LeistungID]))
GO
CREATE TABLE RALDEREL_tabLeistungLohnminuten (
    [KapitelTeilID] int NOT NULL, [BaugruppeTeilID] int NOT NULL, [BauelementTeilID] int NOT NULL, [LeistungID] int NOT NULL,
    [Ausführung] varchar(50) NULL, [Zyklus] int NULL, [LohnminutenAbsolut] bit NOT NULL DEFAULT (1), [Lohnminuten] float NULL,
    [FaktorGrundLohnminuten] float NOT NULL DEFAULT (1), [IstGrundWert] bit NOT NULL DEFAULT (0),
    PRIMARY KEY ([KapitelTeilID], [BaugruppeTeilID], [BauelementTeilID], [LeistungID]))
GO
CREATE TABLE RALDEREL_tabQualifikation (
    [QualiID] int NOT NULL PRIMARY KEY, [Bezeichnung] varchar(250) NULL, [Kuerzel] varchar(20) NULL)
GO
CREATE TABLE RALDEREL_tabBauelementQualifikation (
    [BauelementTeilID] int NOT NULL, [QualiID] int NOT NULL, [PreisProLohnMinute] float NULL, [PreisProLohnMinuteAbsolut] bit NULL,
    [PreisProLohnMinuteMulti] float NULL, [IstGrundWert] bit NULL,
    PRIMARY KEY ([BauelementTeilID], [QualiID]))
GO
CREATE TABLE RALDEREL_tabLeistungLohnminutenQualifikation (
    [KapitelTeilID] int NOT NULL, [BaugruppeTeilID] int NOT NULL, [BauelementTeilID] int NOT NULL, [LeistungID] int NOT NULL,
    [QualiID] int NOT NULL, [PreisProLohnMinute] float NULL, [PreisProLohnMinuteAbsolut] bit NULL, [PreisProLohnMinuteMulti] float NULL,
    [IstGrundWert] bit NULL,
    PRIMARY KEY ([KapitelTeilID], [BaugruppeTeilID], [BauelementTeilID], [LeistungID], [QualiID]))
GO
-- The cycles of a service (clsRALDERELDatenzugriff.TypZyklus; the import maps the catalogue's texts to them).
CREATE TABLE RALDEREL_tabZyklus (
    [ZyklusID] int NOT NULL PRIMARY KEY, [Bezeichnung] varchar(50) NULL)
GO
INSERT INTO RALDEREL_tabZyklus (ZyklusID, Bezeichnung) VALUES (0, ''), (101, '1 Woche'), (102, '2 Wochen'), (104, '4 Wochen'),
    (1001, '1 Monat'), (1002, '2 Monate'), (1003, '3 Monate'), (1006, '6 Monate'), (1009, '9 Monate'), (1012, '12 Monate'),
    (1018, '18 Monate'), (1024, '24 Monate')
GO
-- How a selection goes to an order (Export.TypExportMöglichkeiten per level); the first in SortID order is
-- the standard. A fresh installation holds the variant that the settings window offers for a new row.
CREATE TABLE RALDEREL_tabExportVariante (
    [ID] smallint IDENTITY(1,1) NOT NULL PRIMARY KEY, [SortID] int NULL, [Bezeichnung] varchar(250) NOT NULL DEFAULT (''),
    [KapitelExportArt] smallint NOT NULL DEFAULT (1), [BaugruppeExportArt] smallint NOT NULL DEFAULT (1),
    [BauelementLeistungExportArt] smallint NOT NULL DEFAULT (8), [Standard] bit NULL)
GO
INSERT INTO RALDEREL_tabExportVariante (SortID, Bezeichnung, KapitelExportArt, BaugruppeExportArt, BauelementLeistungExportArt)
    VALUES (1, 'Bauelemente als Pakete', 1, 1, 8)
GO
CREATE TRIGGER RALDEREL_tabKapitel_Unterteilungen ON RALDEREL_tabKapitel AFTER INSERT AS
    INSERT INTO RALDEREL_tabKapitelUnterteilung (KapitelID, Bezeichnung) SELECT KapitelID, 'Grundwerte' FROM inserted
GO
CREATE TRIGGER RALDEREL_tabBaugruppe_Unterteilungen ON RALDEREL_tabBaugruppe AFTER INSERT AS
    INSERT INTO RALDEREL_tabBaugruppeUnterteilung (FID_KapitelID, KapitelTeilID, BaugruppeID, Bezeichnung)
    SELECT i.FID_KapitelID, k.KapitelTeilID, i.BaugruppeID, 'Grundwerte'
    FROM inserted i INNER JOIN RALDEREL_tabKapitelUnterteilung k ON k.KapitelID = i.FID_KapitelID
GO
CREATE TRIGGER RALDEREL_tabBauelement_Unterteilungen ON RALDEREL_tabBauelement AFTER INSERT AS
    INSERT INTO RALDEREL_tabBauelementUnterteilung (FID_KapitelID, KapitelTeilID, FID_BaugruppeID, BaugruppeTeilID, BauelementID, Bezeichnung)
    SELECT i.FID_KapitelID, b.KapitelTeilID, i.FID_BaugruppeID, b.BaugruppeTeilID, i.BauelementID, 'Grundwerte'
    FROM inserted i INNER JOIN RALDEREL_tabBaugruppeUnterteilung b ON b.FID_KapitelID = i.FID_KapitelID AND b.BaugruppeID = i.FID_BaugruppeID
GO
-- A new service gets its labour minutes in every subdivision of its component; the one of the lowest
-- subdivision is the base value (IstGrundWert) that the others refer to.
CREATE TRIGGER RALDEREL_tabLeistung_Unterteilungen ON RALDEREL_tabLeistung AFTER INSERT AS
    INSERT INTO RALDEREL_tabLeistungLohnminuten (KapitelTeilID, BaugruppeTeilID, BauelementTeilID, LeistungID, Ausführung, Zyklus,
        LohnminutenAbsolut, Lohnminuten, FaktorGrundLohnminuten, IstGrundWert)
    SELECT u.KapitelTeilID, u.BaugruppeTeilID, u.BauelementTeilID, i.LeistungID, i.Ausführung, i.Zyklus, 1, i.Lohnminuten, 1,
        CASE WHEN u.BauelementTeilID = (SELECT MIN(m.BauelementTeilID) FROM RALDEREL_tabBauelementUnterteilung m
            WHERE m.FID_KapitelID = u.FID_KapitelID AND m.FID_BaugruppeID = u.FID_BaugruppeID AND m.BauelementID = u.BauelementID) THEN 1 ELSE 0 END
    FROM inserted i INNER JOIN RALDEREL_tabBauelementUnterteilung u
        ON u.FID_KapitelID = i.FID_KapitelID AND u.FID_BaugruppeID = i.FID_BaugruppeID AND u.BauelementID = i.FID_BauelementID
GO
-- Every component subdivision with the levels above it (the Excel export of frmWizzardP1).
CREATE VIEW RALDEREL_AuswahlBaum AS
    SELECT k.KapitelID, k.KapitelName, ku.KapitelTeilID, g.BaugruppeID, g.BaugruppeName, gu.BaugruppeTeilID,
        e.BauelementID, e.BauelementName, eu.BauelementTeilID, eu.Bezeichnung AS BezBauelementUnterteilung
    FROM RALDEREL_tabKapitel k
    INNER JOIN RALDEREL_tabKapitelUnterteilung ku ON ku.KapitelID = k.KapitelID
    INNER JOIN RALDEREL_tabBaugruppeUnterteilung gu ON gu.KapitelTeilID = ku.KapitelTeilID
    INNER JOIN RALDEREL_tabBaugruppe g ON g.FID_KapitelID = gu.FID_KapitelID AND g.BaugruppeID = gu.BaugruppeID
    INNER JOIN RALDEREL_tabBauelementUnterteilung eu ON eu.BaugruppeTeilID = gu.BaugruppeTeilID
    INNER JOIN RALDEREL_tabBauelement e ON e.FID_KapitelID = eu.FID_KapitelID AND e.FID_BaugruppeID = eu.FID_BaugruppeID AND e.BauelementID = eu.BauelementID
GO
-- Every qualification for every component subdivision, "benötigt" where the subdivision has it, with its
-- prices (frmBauelementBearbeiten.LoadQualifikationen); unassigned ones as the service window shows them.
CREATE VIEW SVDMA_BauelementQualifikation AS
    SELECT q.QualiID, u.BauelementTeilID, CASE WHEN b.QualiID IS NULL THEN 0 ELSE 1 END AS [benötigt], q.Bezeichnung,
        ISNULL(b.PreisProLohnMinute, 0) AS PreisProLohnMinute, ISNULL(b.PreisProLohnMinuteAbsolut, 1) AS PreisProLohnMinuteAbsolut,
        ISNULL(b.PreisProLohnMinuteMulti, 1) AS PreisProLohnMinuteMulti, ISNULL(b.IstGrundWert, 0) AS IstGrundWert
    FROM RALDEREL_tabBauelementUnterteilung u CROSS JOIN RALDEREL_tabQualifikation q
    LEFT JOIN RALDEREL_tabBauelementQualifikation b ON b.BauelementTeilID = u.BauelementTeilID AND b.QualiID = q.QualiID
GO

-- First rows of a fresh installation: the home currency (Vorgabe "Hauswaehrung", default 1: Waehrung.GetHauswaehrung,
-- 049) and the salutations (the address windows' lists; 069 EvalREBFormel computes its formula on a row of Anreden).
INSERT INTO [Währungen] (WKZID, WKZ, FaktorEUR, DINWKZ) VALUES (1, 'EUR', 1, 'EUR')
INSERT INTO Anreden (Anrede, Briefanrede) VALUES (N'Herr', N'Sehr geehrter Herr'), (N'Frau', N'Sehr geehrte Frau'),
    (N'Firma', N'Sehr geehrte Damen und Herren')
GO

-- Customer service (006, 014): checklists (templates, their objects and locations, base texts), the
-- individual checklists of a plant with their positions and locations, hyperlinks of a tree node, the
-- measurement head of a measurement node and the measurement columns per plant macro, fuels, and the
-- due-date intervals of the settings page (one row per interval code of KDFälligkeit).
CREATE TABLE KD_ChecklistenKopf ([CheckListenID] int NOT NULL PRIMARY KEY, [Bezeichnung] nvarchar(80) NULL)
GO
CREATE TABLE KD_CheckListenObjekte (
    [CheckListenObjektID] int NOT NULL PRIMARY KEY, [CheckListenID] int NOT NULL, [CheckListenBasisID] int NULL,
    [ZeilenNr] int NULL, [Bezeichnung] nvarchar(255) NULL)
GO
CREATE TABLE KD_CheckListenStandorte (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [ChecklistenObjektID] int NOT NULL, [ZeilenNr] int NULL, [Bezeichnung] nvarchar(50) NULL)
GO
CREATE TABLE KD_CheckListenBasis ([CheckListenID] int NOT NULL PRIMARY KEY, [Bezeichnung] nvarchar(255) NULL)
GO
CREATE TABLE KD_CheckListenBasisTexte (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [ChecklistenID] int NOT NULL, [ZeilenNr] int NULL, [Text] nvarchar(max) NULL)
GO
CREATE TABLE KD_IndiChecklistenKopf ([CheckListenID] int NOT NULL PRIMARY KEY, [Bezeichnung] nvarchar(80) NULL)
GO
CREATE TABLE KD_IndiChecklistenStandorte (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [KopfID] int NOT NULL, [ZeilenNr] int NULL, [Bezeichnung] nvarchar(50) NULL)
GO
CREATE TABLE KD_IndiChecklistenPositionen (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [KopfID] int NOT NULL, [ZeilenNr] int NULL, [ArtikelIdent] int NULL,
    [HKZ] nvarchar(4) NULL, [BestellNummer] nvarchar(15) NULL, [Menge] float NULL)
GO
CREATE TABLE KD_Hyperlinks (
    [LinkID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [BaumID] int NOT NULL, [Bezeichnung] nvarchar(30) NULL, [Hyperlink] nvarchar(160) NULL)
GO
CREATE TABLE KD_MeßwerteKopf (
    [MeßwerteKopfID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [BaumID] int NOT NULL, [Gesperrt] bit NOT NULL DEFAULT (0))
GO
-- The columns of KD_Meßwerte in the order that the measurement import numbers them (KDMesswerteProvider).
CREATE TABLE KD_MeßwerteSpalten (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [SpaltenNr] int NOT NULL, [SpaltenName] nvarchar(50) NOT NULL, [Bezeichnung] nvarchar(50) NULL)
GO
INSERT INTO KD_MeßwerteSpalten (SpaltenNr, SpaltenName, Bezeichnung) VALUES (1, N'Datum', N'Datum'), (2, N'Brennstoff', N'Brennstoff'),
    (3, N'Abgastemperatur', N'Abgastemperatur'), (4, N'Raumtemperatur', N'Raumtemperatur'), (5, N'Kohlendioxyd', N'Kohlendioxyd'),
    (6, N'Sauerstoff', N'Sauerstoff'), (7, N'Rußzahl', N'Rußzahl'), (8, N'Kohlenmonoxyd', N'Kohlenmonoxyd'),
    (9, N'Stickstoffmonoxyd', N'Stickstoffmonoxyd'), (10, N'Abgasverlust', N'Abgasverlust'), (11, N'Wirkungsgrad', N'Wirkungsgrad'),
    (12, N'Bemerkung', N'Bemerkung'), (13, N'Feld13', N'Feld13'), (14, N'Feld14', N'Feld14'), (15, N'Feld15', N'Feld15'),
    (16, N'Feld16', N'Feld16'), (17, N'Feld17', N'Feld17'), (18, N'Feld18', N'Feld18'), (19, N'Feld19', N'Feld19'),
    (20, N'Feld20', N'Feld20'), (21, N'Feld21', N'Feld21'), (22, N'Feld22', N'Feld22'), (23, N'Feld23', N'Feld23'), (24, N'Feld24', N'Feld24')
GO
CREATE TABLE KD_MeßwerteSpaltenMakros (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [MakroID] int NOT NULL, [SpaltenNr] int NOT NULL, [Visible] bit NOT NULL DEFAULT (1))
GO
CREATE TABLE Brennstoffe (
    [Nummer] int NOT NULL PRIMARY KEY, [Bezeichnung] nvarchar(50) NULL, [A1] float NULL, [A2] float NULL, [B] float NULL)
GO
CREATE TABLE KD_FälligkeitenIntervalle (
    [Nummer] int NOT NULL PRIMARY KEY, [Intervall] nvarchar(30) NOT NULL, [Sichtbar] bit NOT NULL DEFAULT (1), [SortID] int NULL)
GO
INSERT INTO KD_FälligkeitenIntervalle (Nummer, Intervall, SortID) VALUES (1, N'wöchentlich', 1), (2, N'monatlich', 2),
    (3, N'quartalsweise', 3), (4, N'halbjährlich', 4), (5, N'jährlich', 5), (6, N'unregelmäßig', 6), (7, N'5 jährlich', 7),
    (8, N'2 jährlich', 8), (9, N'3 jährlich', 9), (10, N'6 jährlich', 10), (11, N'6 wöchentlich', 11), (12, N'10 jährlich', 12),
    (13, N'2 wöchentlich', 13), (14, N'3 wöchentlich', 14), (15, N'5 wöchentlich', 15), (16, N'7 wöchentlich', 16),
    (17, N'9 wöchentlich', 17), (18, N'10 wöchentlich', 18), (19, N'11 wöchentlich', 19), (20, N'2 monatlich', 20),
    (21, N'4 monatlich', 21), (22, N'5 monatlich', 22), (23, N'7 monatlich', 23), (24, N'8 monatlich', 24), (25, N'9 monatlich', 25),
    (26, N'10 monatlich', 26), (27, N'11 monatlich', 27), (28, N'15 monatlich', 28), (29, N'18 monatlich', 29), (30, N'4 jährlich', 30),
    (31, N'7 jährlich', 31), (32, N'8 jährlich', 32), (33, N'9 jährlich', 33), (34, N'4 wöchentlich', 34), (35, N'8 wöchentlich', 35),
    (36, N'12 wöchentlich', 36)
GO

-- The cost centre of an order (clsProjektauftrag.Kostenstelle, the print engine's order data).
CREATE TABLE Auftrag_Kostenstellen ([AuftragNr] nvarchar(20) NOT NULL PRIMARY KEY, [Kostenstelle] nvarchar(50) NULL)
GO
-- 102 BestellungAnlegen.ArtikelZusammenFassen: the merged selection, staged as BestellElementeAuswahl is.
CREATE TABLE BestellElementeAuswahlTMP (
    [ProgID] nvarchar(255) NOT NULL, [Sort] nvarchar(255) NOT NULL, [MatchCode] nvarchar(255) NULL,
    [ArtikelNummer] nvarchar(255) NULL, [HKZ] nvarchar(255) NULL, [Bezeichnung] nvarchar(255) NULL,
    [BestellNummer] nvarchar(255) NULL, [Text1] nvarchar(255) NULL, [Text2] nvarchar(255) NULL,
    [Text3] nvarchar(255) NULL, [Langtext] nvarchar(max) NULL, [Ek] float NULL, [Vk1] float NULL,
    [Vk2] float NULL, [Multi] float NULL, [Rabatt] float NULL, [Stueck] float NULL, [LohnMinuten] float NULL,
    [Kennziffer] nvarchar(255) NULL, [VonPos] int NULL, [BisPos] int NULL, [Paket] nvarchar(255) NULL,
    [Kopieren] bit NOT NULL DEFAULT 0, [Gedruckt] bit NOT NULL DEFAULT 0, [Verarbeitet] bit NOT NULL DEFAULT 0,
    [Mwst] nvarchar(255) NULL, [Ware_Gekommen] bit NOT NULL DEFAULT 0, [MengenEinheit] nvarchar(255) NULL,
    [LieferMenge] float NULL, [LieferDatum] float NULL, [PreisPer] smallint NULL, [Stueck_Bestellt] float NULL,
    [Bestellen] bit NOT NULL DEFAULT 0, [ArtikelIdent] int NULL, [Geliefert] bit NULL,
    [AlternativeArtikelNr] nvarchar(255) NULL, [Bestellt] bit NOT NULL DEFAULT 0,
    [PosAusProjekt] nvarchar(255) NULL, [PositionsNummer] nvarchar(255) NULL, [OK] bit NOT NULL DEFAULT 0,
    [LagerMenge] float NULL, [ProjektEKVerwenden] bit NOT NULL DEFAULT 0, [UPosLfdZaehler] int NULL,
    PRIMARY KEY ([ProgID], [Sort]))
GO
-- Debtors' and creditors' invoice selections of a computer (047 GetDebitoren_OPListeLeer gives the empty
-- open-item list in this layout); with DebiVerw_Filter and Fibu_Export_AusgangskorbDetail, which only the
-- reset of 068's FiBuUmstellung empties, they hold no more than its callers name.
CREATE TABLE DebiVerw_Temp_RechnungAuswahl (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [RechnerId] nvarchar(100) NULL, [RechNr] nvarchar(255) NULL, [KdNr] int NULL,
    [KdName] nvarchar(255) NULL, [VorgNr] nvarchar(255) NULL, [RechBetrag] decimal(18, 2) NULL, [OPBetrag] decimal(18, 2) NULL)
GO
CREATE TABLE KrediVerw_Temp_RechnungAuswahl (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [RechnerId] nvarchar(100) NULL, [RechNr] nvarchar(255) NULL, [LiefNr] int NULL)
GO
CREATE TABLE DebiVerw_Filter ([ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [RechnerId] nvarchar(100) NULL)
GO
CREATE TABLE Fibu_Export_AusgangskorbDetail ([ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY)
GO

-- Crews of the time recording (002 ZeitErfKonfKolonnenAnlegen: KolonneArt 1; a crew's TomTom ID is its
-- negative number).
CREATE TABLE Kolonnen_Definition (
    [KolonneID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [KolonneName] nvarchar(255) NULL, [KolonneArt] int NULL, [TomTomID] int NULL)
GO
-- 023 StapelVerarbeitung: the customer order of a batch print per program instance.
CREATE TABLE KleinteilStapelDruck (
    [ProgId] nvarchar(255) NOT NULL, [Sort] int NOT NULL, [KundenNummer] int NULL, [Gruppe] int NULL, [SortOrg] int NULL,
    PRIMARY KEY ([ProgId], [Sort]))
GO
-- 059 mobile time recording: the projects released to a fitter, and the cost centres offered in real time.
CREATE TABLE MZeiterfVerProj ([ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [Nummer] nvarchar(50) NOT NULL, [MonteurNr] nvarchar(50) NOT NULL)
GO
CREATE TABLE MZeitKostenstellen ([KostenStelle] nvarchar(50) NOT NULL PRIMARY KEY, [Rang] int NULL)
GO
-- 068 AuAnStatus: the states of the order intake.
CREATE TABLE KT_AuftragsAnnahmeStatus ([StatusID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [Nummer] int NULL, [Bezeichnung] nvarchar(255) NULL)
GO
-- 023 PDA_LINK: what of the master data (Art: addresses, articles, staff, texts; intKey/strKey) goes to
-- which mobile device (PDA_Nummer).
CREATE TABLE PDA_Link (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [PDA_Nummer] int NOT NULL, [intKey] int NULL, [AdrGruppe] int NULL,
    [strKey] nvarchar(50) NULL, [Art] nvarchar(1) NULL, [DatenAufPDA] bit NOT NULL DEFAULT (0))
GO

-- Price comparisons (103's customer information tree: a customer's comparisons, their bidders and the
-- positions with a bidder's price; 022 writes the elements and bidder prices from an order's positions).
ALTER TABLE PreisSpiegelKopf ADD [Bezeichnung] nvarchar(255) NULL, [ErfassungsDatum] datetime NULL
GO
CREATE TABLE PreisSpiegelElemente (
    [KopfNummer] nvarchar(20) NOT NULL, [LaufendeNummer] int NOT NULL, [MatchCode] nvarchar(50) NULL, [ArtikelNummer] nvarchar(15) NULL,
    [HKZ] nvarchar(4) NULL, [Bezeichnung] nvarchar(max) NULL, [BestellNummer] nvarchar(15) NULL, [Text1] nvarchar(70) NULL,
    [Text2] nvarchar(70) NULL, [Text3] nvarchar(70) NULL, [Langtext] nvarchar(max) NULL, [Ek] float NULL, [Vk1] float NULL,
    [Vk2] float NULL, [Multi] float NULL, [Rabatt] float NULL, [Stueck] float NULL, [LohnMinuten] float NULL, [Kennziffer] nvarchar(2) NULL,
    [VonPos] int NULL, [BisPos] int NULL, [Mwst] nvarchar(1) NULL, [MengenEinheit] nvarchar(10) NULL, [PreisPer] smallint NULL,
    [RefNummer] int NULL, [ArtikelIdent] int NULL, [Sort] int NULL, [PosAusProjekt] nvarchar(10) NULL, [UnterPosAusProjekt] int NULL,
    [ZeilenTyp] smallint NULL, [PositionsNummer] nvarchar(15) NULL, [Kennung] smallint NULL,
    PRIMARY KEY ([KopfNummer], [LaufendeNummer]))
GO
CREATE TABLE PreisspiegelBieter (
    [KopfNummer] nvarchar(20) NOT NULL, [BieterNummer] int NOT NULL, [GesamtPreis] float NULL, PRIMARY KEY ([KopfNummer], [BieterNummer]))
GO
CREATE TABLE PreisSpiegelBieterPreise (
    [KopfNummer] nvarchar(20) NOT NULL, [BieterNummer] int NOT NULL, [LaufendeNummer] int NOT NULL, [Stueck] float NULL, [Preis] float NULL,
    PRIMARY KEY ([KopfNummer], [BieterNummer], [LaufendeNummer]))
GO
-- The Word templates of the scheduler's appointment confirmations (101 tpDruckenBestaetigung, 068/101 settings).
CREATE TABLE pm_TerminBestätigungsVorlagen (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [Bezeichnung] nvarchar(255) NULL, [WordVorlage] nvarchar(255) NULL)
GO

-- The post-calculation results per order, status and program instance that the print engine's cost
-- reports read (092 clsK_DatenProvider, clsAuftragGesamtDaten); what fills them is in no file, so a
-- report shows no target values.
CREATE TABLE SNK_Auftrag_Ergebnis_Projekt (
    [ProgID] nvarchar(255) NOT NULL, [AuftragNr] nvarchar(20) NOT NULL, [Status] int NOT NULL, [MengeAusAufmass] bit NULL,
    [SumNetto_Lohn] float NULL, [SumNetto_Material] float NULL, [SumNetto_Sonder] float NULL,
    [SumZuschlag_Lohn] float NULL, [SumZuschlag_Material] float NULL, [SumZuschlag_Sonder] float NULL,
    [SumAufschlag_Lohn] float NULL, [SumAufschlag_Material] float NULL, [SumAufschlag_Sonder] float NULL,
    [SumAbschlag_Lohn] float NULL, [SumAbschlag_Material] float NULL, [SumAbschlag_Sonder] float NULL,
    [SumAnzahlLohnMinuten] float NULL, [SumAnzahlLohnStd] float NULL, [SumLeih_Netto] float NULL, [SumLeih_Brutto] float NULL,
    [SumLeih_Zuschlag] float NULL, [SumLeih_Aufschlag] float NULL, [SumLeih_Abschlag] float NULL)
GO
CREATE TABLE SNK_Auftrag_Ergebnis_VK_Projekt (
    [ProgID] nvarchar(255) NOT NULL, [AuftragNr] nvarchar(20) NOT NULL, [Status] int NOT NULL, [MengeAusAufmass] bit NULL,
    [SumNetto_Lohn] float NULL, [SumNetto_Material] float NULL, [SumNetto_Sonder] float NULL,
    [SumZuschlag_Lohn] float NULL, [SumZuschlag_Material] float NULL, [SumZuschlag_Sonder] float NULL,
    [SumAufschlag_Lohn] float NULL, [SumAufschlag_Material] float NULL, [SumAufschlag_Sonder] float NULL,
    [SumAbschlag_Lohn] float NULL, [SumAbschlag_Material] float NULL, [SumAbschlag_Sonder] float NULL,
    [SumAnzahlLohnMinuten] float NULL, [SumAnzahlLohnStd] float NULL, [SumLeih_Netto] float NULL, [SumLeih_Brutto] float NULL,
    [SumLeih_Zuschlag] float NULL, [SumLeih_Aufschlag] float NULL, [SumLeih_Abschlag] float NULL)
GO
-- 022: the protocol of logged SQL commands (SQLCommandProtokolliert) and the parameters handed to a
-- program instance (cls_UEbergabeKlassen.ProgID).
CREATE TABLE TMPDruck_Debug ([ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [Beschreibung] nvarchar(max) NULL)
GO
CREATE TABLE TmpProgParameter (
    [ProgID] nvarchar(255) NOT NULL, [ParaName] nvarchar(255) NOT NULL, [ParaWert] nvarchar(max) NULL, PRIMARY KEY ([ProgID], [ParaName]))
GO
-- 093 ÜberweisungDruckerProvider: the transfer slips of a program instance for the print engine.
CREATE TABLE TMPUeberweisungstraeger (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [ProgID] nvarchar(255) NOT NULL, [Konto_Auftraggeber] nvarchar(255) NULL,
    [KontoNr_Auftraggeber] nvarchar(50) NULL, [Kreditinstitut_Auftraggeber] nvarchar(255) NULL, [IBAN_Auftraggeber] nvarchar(34) NULL,
    [BIC_Auftraggeber] nvarchar(11) NULL, [Verwendung1] nvarchar(255) NULL, [Verwendung2] nvarchar(255) NULL, [Betrag] float NULL,
    [Währung] nvarchar(10) NULL, [Empfänger] nvarchar(255) NULL, [BLZ_Empfänger] nvarchar(20) NULL, [Konto_Empfänger] nvarchar(50) NULL,
    [Bank_Empfänger] nvarchar(255) NULL, [IBAN_Empfänger] nvarchar(34) NULL, [BIC_Empfänger] nvarchar(11) NULL, [Herkunft] nvarchar(50) NULL,
    [AdrGruppe] int NULL, [AdrNummer] int NULL, [RechnungsBetrag] float NULL, [SkontoBetrag] float NULL, [RechNr] nvarchar(255) NULL,
    [UBSCodezeile] nvarchar(255) NULL, [UBSCodezeileLang] nvarchar(255) NULL)
GO
-- Word templates of the customer service's letters (068 KDWord, 006 quick print and Word batch).
CREATE TABLE WordApp_Dokumente (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [Bezeichnung] nvarchar(255) NULL, [WordVorlage] nvarchar(255) NULL, [ZeilenNr] int NULL)
GO
-- Time recording (002): the fitters active in the lists, and the wage types of the Lexware payroll export.
CREATE TABLE ZeitErf_MonteureAktiv ([AdrNummer] int NOT NULL PRIMARY KEY, [Aktiviert] bit NOT NULL DEFAULT (1))
GO
CREATE TABLE zf_lohnarten_lexware ([Lohnartnummer] int NOT NULL PRIMARY KEY, [Bezeichnung] nvarchar(255) NULL, [Zuschlag] float NULL)
GO

-- Order print (092 clsProjektauftragDatenProvider through LoadAuftragZusatzText): an order's GAEB
-- additional texts by kind (Zusatztext, RIB Vorspann/Nachspann); the dunning letters' texts per form and
-- dunning level (092 evrovanMahnungDatenprovider, ufrmMahnungVorSchlusstexte); the heights of a form's
-- line kinds (092 clsDruckRestplatz).
CREATE TABLE Auftrag_GAEB_ZusText (
    [AuftragNr] nvarchar(20) NOT NULL, [TextArt] int NOT NULL, [LfdNr] int NOT NULL, [ZusText] nvarchar(max) NULL,
    PRIMARY KEY ([AuftragNr], [TextArt], [LfdNr]))
GO
CREATE TABLE Auftrag_Formular_Mahnung (
    [FormNummer] int NOT NULL, [FormStatus] int NOT NULL, [Mahnstufe] int NOT NULL, [Überschrift] nvarchar(255) NULL,
    [Vortext] nvarchar(max) NULL, [Schlusstext] nvarchar(max) NULL, PRIMARY KEY ([FormNummer], [FormStatus], [Mahnstufe]))
GO
CREATE TABLE Druck_FormularZeilenarten (
    [Formatdatei] nvarchar(255) NOT NULL, [Zeilenart] int NOT NULL, [Hoehe] float NULL, PRIMARY KEY ([Formatdatei], [Zeilenart]))
GO
-- The RALDEREL sub-positions' adapter (022 Auftrag_Pos_RALDERELPos_UPos_2) reads a new row back under this name.
CREATE VIEW Auftrag_Pos_VDMAP AS SELECT * FROM Auftrag_Pos_RALDERELPos_UPos_2
GO
-- 047's open-item print: the credit notes booked on an invoice, summed.
CREATE VIEW DebiVerwVerbuchteGutschriftenView AS
    SELECT RechNr, SUM(Betrag) AS VerrechneteGutschriften FROM DebiVerw_VerbuchteGutschriften GROUP BY RechNr
GO
-- 068 Konto_berwBuchtexte: the standard booking texts.
CREATE TABLE BuchungsTexte (
    [Nummer] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [Text] nvarchar(255) NULL, [Ust_Satz] float NULL, [Gegenkonto] nvarchar(50) NULL)
GO
-- 071 AdrVorgabeKalkulationGruppen: the calculation groups of addresses.
CREATE TABLE AdrKalkulationsGruppenDefinition (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [Bezeichnung] nvarchar(255) NULL, [Faktor] float NULL, [Art] int NULL)
GO
-- Articles (004, 087, 023): picture types, the Excel import's field assignments, the export definitions,
-- synonyms of the search, article marks, the Datanorm reader's errors, the travel zones' articles, the
-- fitters' article macros, the print batch, the features chosen for the statistics, the search's kept
-- hits and sub-positions per program instance, and the tables an article copy takes along (its price
-- history and dimension texts).
IF OBJECT_ID(N'dbo.Artikel_BildTypen') IS NULL
CREATE TABLE Artikel_BildTypen ([Id] int NOT NULL PRIMARY KEY, [BildTyp] nvarchar(50) NULL)
GO
IF OBJECT_ID(N'dbo.Artikel_ExcelMitZuweisung') IS NULL
CREATE TABLE Artikel_ExcelMitZuweisung (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [ImportTyp] int NOT NULL, [Bezeichnung] nvarchar(255) NULL, [ExcelBez] nvarchar(255) NULL,
    [ExcelSpalte] int NULL, [ArtikelBez] nvarchar(255) NULL, [Typ] nvarchar(50) NULL, [Laenge] int NULL)
GO
IF OBJECT_ID(N'dbo.Artikel_ExportKopf') IS NULL
CREATE TABLE Artikel_ExportKopf (
    [Nummer] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [Bezeichnung] nvarchar(255) NULL, [Art] nvarchar(50) NULL, [Trennzeichen] nvarchar(5) NULL)
GO
IF OBJECT_ID(N'dbo.Artikel_ExportFelder') IS NULL
CREATE TABLE Artikel_ExportFelder (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [ExportNummer] int NOT NULL, [FeldName] nvarchar(255) NULL, [Exportieren] bit NOT NULL DEFAULT (1))
GO
IF OBJECT_ID(N'dbo.Artikel_Synonyme') IS NULL
CREATE TABLE Artikel_Synonyme ([ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [Orginal] nvarchar(255) NULL, [Synonym] nvarchar(255) NULL)
GO
IF OBJECT_ID(N'dbo.ArtikelKennung') IS NULL
CREATE TABLE ArtikelKennung ([Nummer] int NOT NULL PRIMARY KEY, [Bezeichnung] nvarchar(255) NULL)
GO
IF OBJECT_ID(N'dbo.EinleseFehler') IS NULL
CREATE TABLE EinleseFehler ([ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [Fehlerbeschreibung] nvarchar(max) NULL)
GO
IF OBJECT_ID(N'dbo.FahrtZone_Elemente') IS NULL
CREATE TABLE FahrtZone_Elemente (
    [KopfNummer] int NOT NULL, [LfdNr] int NOT NULL, [HKZ] nvarchar(4) NULL, [BestellNr] nvarchar(15) NULL, PRIMARY KEY ([KopfNummer], [LfdNr]))
GO
IF OBJECT_ID(N'dbo.Personal_Makros') IS NULL
CREATE TABLE Personal_Makros (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [PersonalNummer] int NOT NULL, [Bezeichnung] nvarchar(255) NULL, [Makronummer] int NULL)
GO
IF OBJECT_ID(N'dbo.Util_Druckstapel') IS NULL
CREATE TABLE Util_Druckstapel (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [ProgID] nvarchar(255) NOT NULL, [Progteil] int NOT NULL, [Schlüssel] int NOT NULL, [Menge] float NULL)
GO
IF OBJECT_ID(N'dbo.Artikel_Merkmale_Für_Auswertung') IS NULL
CREATE TABLE Artikel_Merkmale_Für_Auswertung ([ProgID] nvarchar(255) NOT NULL, [KopfID] int NOT NULL, PRIMARY KEY ([ProgID], [KopfID]))
GO
IF OBJECT_ID(N'dbo.Artikel_GefundenMerken') IS NULL
CREATE TABLE Artikel_GefundenMerken ([ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [ProgId] nvarchar(255) NOT NULL)
GO
IF OBJECT_ID(N'dbo.ArtikelUGS_UnterPOs') IS NULL
CREATE TABLE ArtikelUGS_UnterPOs ([ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [ProgId] nvarchar(255) NOT NULL)
GO
IF OBJECT_ID(N'dbo.ArtikelVkHistory') IS NULL
CREATE TABLE ArtikelVkHistory ([PK] int IDENTITY(1,1) NOT NULL PRIMARY KEY, [ArtikelIdent] int NOT NULL)
GO
IF OBJECT_ID(N'dbo.ArtikelDimensionstexte') IS NULL
CREATE TABLE ArtikelDimensionstexte (
    [HKZ] nvarchar(4) NOT NULL, [ArtikelNummer] nvarchar(15) NOT NULL, [LangTextNummer] int NULL, PRIMARY KEY ([HKZ], [ArtikelNummer]))
GO

-- What of the master data goes to a mobile device (023 shopping cart export, 097's cart windows): the rows
-- of PDA_Link per device with the data they name (K customers, P staff, A articles, T text blocks).
CREATE VIEW Adressen_Mobile_View AS
    SELECT l.ID, l.PDA_Nummer, l.DatenAufPDA, l.intKey, a.Nummer, a.Gruppe, a.SuchName AS Suchname, a.Anrede, a.Name1, a.Name2, a.zuHänden,
        a.Straße, a.Land, a.PLZ, a.Ort, a.Telefon, a.Fax, a.Handy, a.eMail, b.Ampelfarbe
    FROM PDA_Link l INNER JOIN Adressen a ON a.Nummer = l.intKey AND a.Gruppe = 1
    LEFT JOIN Bonitätsgruppen b ON b.Stufe = a.Bonität
    WHERE l.Art = 'K'
GO
CREATE VIEW Personal_Mobile_View AS
    SELECT l.ID, l.PDA_Nummer, l.DatenAufPDA, l.intKey, a.Nummer, a.Gruppe, a.Name1, a.Name2, a.zuHänden, a.Straße, a.PLZ, a.Ort
    FROM PDA_Link l INNER JOIN Adressen a ON a.Nummer = l.intKey AND a.Gruppe = 4
    WHERE l.Art = 'P'
GO
CREATE VIEW Artikel_Mobile_View AS
    SELECT l.ID, l.PDA_Nummer, l.DatenAufPDA, l.intKey, r.Nummer, r.HKZ, r.BestellNr, r.ArtikelNummer, r.Text1, r.Text2, r.Text3,
        r.Brutto, r.MengenEinheit AS Mengeneinheit, r.Kennung
    FROM PDA_Link l INNER JOIN Artikel r ON r.Nummer = l.intKey
    WHERE l.Art = 'A'
GO
CREATE VIEW Textbausteine_Mobile_View AS
    SELECT l.ID, l.PDA_Nummer, l.DatenAufPDA, l.intKey, t.Nummer, t.Kuerzel, t.Bezeichnung, t.Text
    FROM PDA_Link l INNER JOIN TextBausteine t ON t.Nummer = l.intKey
    WHERE l.Art = 'T'
GO
-- ===== issue 24 (creditors, dunning, ELO filing, print engine, orders, letters): begin =====
-- The order statuses' texts (Auftrag_Status), as 049's evrovanProjektauftrag.AB_GetStringFromStatus
-- names them: the search list (055) and the status choice read them from this table.
IF NOT EXISTS (SELECT 1 FROM Auftrag_Status)
INSERT INTO Auftrag_Status (StatusNr, StatusText) VALUES (10, N'Blankett'), (20, N'Angebot'), (30, N'Materialbedarf'),
    (40, N'Auftrag'), (50, N'Lieferschein'), (60, N'Abschlagrechnung'), (70, N'Schlussrechnung'), (80, N'Gutschrift'),
    (90, N'Bestellung'), (100, N'Regierechnung'), (110, N'Sammelrechnung'), (120, N'Wartungsrechnung')
GO
-- ===== issue 24: end =====
-- Issue 23 (048 ImportCloudData): the day's actual working time that 039's import of the cloud's times writes with
-- each received time (ZeitErf_GetTOMTOMBuchungen still answers the hours booked that day under the same name).
ALTER TABLE ZeitErf_TOMTOMBuchungen ADD TagesIstAZ float NULL
GO
-- issue 21 (H4): the tables of the stock window's mobile scanner (LagerMain_Load's list of scanners,
-- btnScannerLesenStart) and of the article search window's note lists.
-- Artikel_MobilScannerImport: one mobile scanner: its name (ImportArt) and the file it leaves its
-- readings in (Datei: one line per reading, "BestellNr;Menge" or "BestellNr;Menge;HKZ").
IF OBJECT_ID(N'dbo.Artikel_MobilScannerImport') IS NULL
CREATE TABLE [dbo].[Artikel_MobilScannerImport] ([ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [ImportArt] VARCHAR(255) NULL, [Datei] VARCHAR(255) NULL)
GO
-- Artikel_Suche_Notizen: a saved note list of the search window; its articles in _Elemente (KopfID).
IF OBJECT_ID(N'dbo.Artikel_Suche_Notizen') IS NULL
CREATE TABLE [dbo].[Artikel_Suche_Notizen] ([ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [Bezeichnung] VARCHAR(255) NULL, [Notiz] VARCHAR(MAX) NULL)
GO
IF OBJECT_ID(N'dbo.Artikel_Suche_Notizen_Elemente') IS NULL
CREATE TABLE [dbo].[Artikel_Suche_Notizen_Elemente] ([ID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY, [KopfID] INT NOT NULL, [ArtikelID] INT NULL,
    [HKZ] VARCHAR(255) NULL, [BestellNr] VARCHAR(255) NULL, [Kurztext] VARCHAR(255) NULL, [Notiz] VARCHAR(MAX) NULL)
GO

-- Scalar functions the Quatero jobs call: a value or its replacement when NULL (047's direct-debit print,
-- 014's equipment list), an amount rounded to places (047's open-item print), a point in time from its parts
-- (014's due dates up to the end of today), and the first child node of a kind below a customer-service
-- tree node (014 KDConnect.GetChildID).
CREATE FUNCTION dbo.sqlUtil_IntNZ (@Wert sql_variant, @Ersatz int) RETURNS int AS
BEGIN
    RETURN ISNULL(CAST(@Wert AS int), @Ersatz)
END
GO
CREATE FUNCTION dbo.sqlUtil_DatetimeNZ (@Wert datetime, @Ersatz datetime) RETURNS datetime AS
BEGIN
    RETURN ISNULL(@Wert, @Ersatz)
END
GO
CREATE FUNCTION dbo.SetNachKomma (@Wert float, @Stellen int) RETURNS float AS
BEGIN
    RETURN ROUND(@Wert, @Stellen)
END
GO
CREATE FUNCTION dbo.sqlUtil_DateTimeSerial (@Tag int, @Monat int, @Jahr int, @Stunde int, @Minute int, @Sekunde int) RETURNS datetime AS
BEGIN
    RETURN DATEADD(second, @Sekunde, DATEADD(minute, @Minute, DATEADD(hour, @Stunde, DATEADD(day, @Tag - 1,
        DATEADD(month, @Monat - 1, DATEADD(year, @Jahr - 1900, CONVERT(datetime, '19000101', 112)))))))
END
GO
CREATE FUNCTION dbo.KD_GetChildID (@BaumID int, @Typ int) RETURNS int AS
BEGIN
    RETURN (SELECT TOP 1 BaumID FROM KD_Baum WHERE ParentID = @BaumID AND Typ = @Typ ORDER BY BaumID)
END
GO
