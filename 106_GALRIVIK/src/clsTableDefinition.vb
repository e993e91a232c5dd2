' Creates the table layout for a newly created database file of one kind. createTableDefinitions
' stores the clsBaseDB, takes the stored connection for the kind from it, and runs each CREATE
' statement through RunSQL, so failures are logged and never thrown. The order, address and cash
' databases also get the Vorgaben name-value table with a starting DBVERSION row, while the log
' database gets only its LOG table.
Imports System.Data.SQLite


Public Class clsTableDefinition

    ''' <summary>
    ''' Both fields are set by createTableDefinitions and used by every create method, so the
    ''' private builders work only after that call has set them.
    ''' </summary>
    Private objDB As clsBaseDB

    Private Connection As SQLiteConnection

    ''' <summary>
    ''' An unsupported kind creates nothing; the connection must already be stored in DB, or the
    ''' statements run against Nothing and fail inside RunSQL.
    ''' </summary>
    Public Sub createTableDefinitions(DB As clsBaseDB, DBType As SQLITEDB)
        objDB = DB


        Select Case DBType
            Case SQLITEDB.ORDER
                Connection = DB.CONNECTION_ORDER
                CreateBestellungenKopf()
                CreateBestellungenDetail()
                createVorgaben()

            Case SQLITEDB.ADRESSEN
                Connection = DB.CONNECTION_ADRESSEN
                createAdressen()
                createVorgaben()
            Case SQLITEDB.KASSE
                Connection = DB.CONNECTION_KASSE
                createKasseBelege()
                createKassePositionen()
                createVorgaben()
            Case SQLITEDB.LOG
                Connection = DB.CONNECTION_LOG
                createLOGTABLE()
        End Select
    End Sub

    ''' <summary>
    ''' Datum is NOT NULL without a default, so every insert into LOG must supply it.
    ''' </summary>
    Private Sub createLOGTABLE()

        Dim strsql As String = ""
        strsql &= "create table if not exists LOG ("
        strsql &= "ID integer not null primary key autoincrement DEFAULT 1, "
        strsql &= "Datum DATETIME not null, "
        strsql &= "Modul varchar(100) DEFAULT '', "
        strsql &= "Info text DEFAULT '' )"
        objDB.RunSQL(strsql, Connection)

    End Sub

    ''' <summary>
    ''' Order header keyed by VorgangNr; Status is NOT NULL without a default, so inserts must
    ''' supply it, and the BOOLEAN columns hold SQLite integers 0 or 1.
    ''' </summary>
    Private Sub CreateBestellungenKopf()

        Dim strSQL As String = ""
        strSQL &= "create table if not exists Bestellungen_Kopf ("
        strSQL &= "VorgangNr integer not null primary key, "
        strSQL &= "BarsortimentNr integer not null, "
        strSQL &= "Bestelldatum varchar(100) DEFAULT '', "
        strSQL &= "Gesamtpreis REAL, "
        strSQL &= "LieferscheinNr varchar(50) DEFAULT '', "
        strSQL &= "RechnungsNr varchar(50) DEFAULT '', "
        strSQL &= "BestellungGeschlossen BOOLEAN DEFAULT 0 not null, "
        strSQL &= "Status varchar(2) NOT NULL, "
        strSQL &= "Rabatt REAL, "
        strSQL &= "Lieferdatum varchar(20) DEFAULT '', "
        strSQL &= "Umbestellt BOOLEAN DEFAULT 0 not null, "
        strSQL &= "MeldedateiVerarbeitet BOOLEAN DEFAULT 0 not null, "
        strSQL &= "AllesLieferbar BOOLEAN DEFAULT 0 not null, "
        strSQL &= "Hinweis TEXT DEFAULT '')"
        objDB.RunSQL(strSQL, Connection)

    End Sub

    ''' <summary>
    ''' Order lines reference their header only through VorgangNr, with LaufendeNr numbering lines
    ''' inside it; no foreign key is declared, and Rabatt is stored as text here but as REAL in the
    ''' header.
    ''' </summary>
    Private Sub CreateBestellungenDetail()

        objDB.RunSQL("create table if not exists Bestellungen_Detail (" _
            & "ID integer not null primary key autoincrement, " _
            & "VorgangNr INTEGER not null, " _
            & "LaufendeNr INTEGER not null, " _
            & "MengeBestellen INTEGER DEFAULT 0 not null, " _
            & "MengeZugewiesen INTEGER DEFAULT 0 not null, " _
            & "MengeLieferbar INTEGER DEFAULT 0 not null, " _
            & "Vormerken BOOLEAN DEFAULT 0 not null, " _
            & "Lagerbestellung BOOLEAN DEFAULT 0 not null, " _
            & "Verlagsbestellung BOOLEAN DEFAULT 0 not null, " _
            & "ISBN varchar(20) DEFAULT '', " _
            & "EAN varchar(20) DEFAULT '', " _
            & "Titel TEXT DEFAULT '', " _
            & "Untertitel TEXT DEFAULT '', " _
            & "Mwst INTEGER DEFAULT 0, " _
            & "Rabatt varchar(20) DEFAULT '0', " _
            & "Preis REAL DEFAULT 0, " _
            & "WKZ varchar(30) DEFAULT '', " _
            & "Abholername varchar(255) DEFAULT '', " _
            & "Meldenummer varchar(255) DEFAULT '', " _
            & "Bestellkennzeichen varchar(255) DEFAULT '', " _
            & "Abteilungskennzeichen varchar(255) DEFAULT '', " _
            & "Warengruppe varchar(255) DEFAULT '')", Connection)

    End Sub

    Private Sub createVorgaben()
        objDB.RunSQL("create table Vorgaben (Name varchar(100) not null primary key, Value varchar(100) not null)", Connection)

        objDB.RunSQL("Insert into Vorgaben(name, Value) Values('DBVERSION', '1000')", Connection)
    End Sub

    Private Sub SQLUPDATE()

    End Sub

    ''' <summary>
    ''' Address table whose Nummer uses AUTOINCREMENT; Gruppe and Suchname are required, and
    ''' Bonitaet defaults to OK.
    ''' </summary>
    Private Sub createAdressen()

        Dim strsql As String = ""
        strsql &= "create table if not exists Adressen ("
        strsql &= "Nummer integer not null primary key autoincrement DEFAULT 10000, "
        strsql &= "Gruppe integer not null, "
        strsql &= "Suchname varchar(255) not null, "
        strsql &= "Vorname varchar(100) DEFAULT '', "
        strsql &= "Nachname varchar(100) DEFAULT '', "
        strsql &= "Strasse varchar(255) DEFAULT '', "
        strsql &= "Ort varchar(100) DEFAULT '', "
        strsql &= "PLZ varchar(10) DEFAULT '', "
        strsql &= "Land varchar(50) DEFAULT '', "
        strsql &= "Anrede varchar(50) DEFAULT '', "
        strsql &= "Telefon varchar(50) DEFAULT '', "
        strsql &= "Telefon2 varchar(50) DEFAULT '', "
        strsql &= "Fax varchar(50) DEFAULT '', "
        strsql &= "Mobil varchar(50) DEFAULT '', "
        strsql &= "Email varchar(100) DEFAULT '', "
        strsql &= "Notiz varchar(255) DEFAULT '', "
        strsql &= "Geloescht BOOLEAN DEFAULT 0 not null, "
        strsql &= "Bonitaet varchar(50) DEFAULT 'OK', "
        strsql &= "Interessen varchar(255) DEFAULT '' )"
        objDB.RunSQL(strsql, Connection)

        ' Inserting number 10000 and deleting it makes SQLite's AUTOINCREMENT sequence remember
        ' 10000, so the first real address receives 10001 instead of 1.
        objDB.RunSQL("INSERT INTO Adressen (Nummer, Gruppe, Suchname) Values (10000,1,'1')", Connection)
        objDB.RunSQL("DELETE FROM Adressen", Connection)
    End Sub

    ''' <summary>
    ''' Cash receipt header with customer, payment, discount, cancellation, posting and bank
    ''' transfer fields; RunSQL only logs it if the statement fails.
    ''' </summary>
    Private Sub createKasseBelege()
        Dim strsql As String = ""
        strsql &= "create table if not exists KassenBelege ("
        strsql &= "KassenNr integer not null primary key, "
        strsql &= "VorgangNr integer not null primary key, "
        strsql &= "KassiererNummer integer, "
        strsql &= "Bemerkung varchar(30) DEFAULT '', "
        strsql &= "RechnungNr varchar(15) DEFAULT '', "
        strsql &= "AdrGruppe integer, "
        strsql &= "AdrNummer integer, "
        strsql &= "Kundensuchname varchar(40) DEFAULT '', "
        strsql &= "ZahlungsZeit datetime, "
        strsql &= "Datum datetime, "
        strsql &= "Geparkt boolean DEFAULT 0 not null, "
        strsql &= "Storniert boolean DEFAULT 0 not null, "
        strsql &= "Storno boolean DEFAULT 0 not null, "
        strsql &= "Nachlass_Proz REAL DEFAULT 0 not null, "
        strsql &= "Nachlass_EUR REAL DEFAULT 0 not null, "
        strsql &= "StornoBemerkung varchar(50) DEFAULT '', "
        strsql &= "Initialien varchar(50) DEFAULT '', "
        strsql &= "LetzterAbgleich datetime, "
        strsql &= "Gebucht BOOLEAN DEFAULT 0 not null, "
        strsql &= "BuchungsDatum datetime, "
        strsql &= "ZahlungsBetrag REAL, "
        strsql &= "ÜbergabeBetrag REAL, "
        strsql &= "RückgabeBetrag REAL, "
        strsql &= "Skonto REAL, "
        strsql &= "Zahlungsart INTEGER, "
        strsql &= "GiroKontoNr varchar(15), "
        strsql &= "BLZ varchar(10), "
        strsql &= "BelegArt INTEGER, "
        strsql &= "Konto_Inhaber varchar(30), "
        strsql &= "Gesellschaft varchar(15), "
        strsql &= "IBAN varchar(30), "
        strsql &= "BIC varchar(11), "
        strsql &= ")"
        objDB.RunSQL(strsql, Connection)

    End Sub

    ''' <summary>
    ''' Receipt line columns: register, receipt and running number, article identity and texts,
    ''' quantity, unit and total price, VAT, discount and posting flag.
    ''' </summary>
    Private Sub createKassePositionen()
        Dim strsql As String = ""
        strsql &= "create table if not exists KassenBelege ("
        strsql &= "KassenNr INTEGER NOT NULL primary key, "
        strsql &= "BelegNr INTEGER NOT NULL primary key, "
        strsql &= "LfdNr INTEGER NOT NULL primary key, "
        strsql &= "ArtikelIdent INTEGER, "
        strsql &= "ISBN VARCHAR(20), "
        strsql &= "ArtikelNr VARCHAR(30), "
        strsql &= "Matchcode VARCHAR(70), "
        strsql &= "Bezeichnung VARCHAR(MAX), "
        strsql &= "Beschreibung VARCHAR(MAX), "
        strsql &= "Menge INTEGER, "
        strsql &= "VK REAL DEFAULT 0, "
        strsql &= "Gesamt REAL DEFAULT 0, "
        strsql &= "Datum DATETIME, "
        strsql &= "MWST INTEGER, "
        strsql &= "VorgangsArt VARCHAR(1), "
        strsql &= "Rabatt REAL, "
        strsql &= "Reservierungsnummer VARCHAR(12), "
        strsql &= "GutscheinVonKasse INTEGER, "
        strsql &= "Gebucht BOOLEAN NOT NULL DEFAULT 0, "
        strsql &= ")"
        objDB.RunSQL(strsql, Connection)

    End Sub

End Class
