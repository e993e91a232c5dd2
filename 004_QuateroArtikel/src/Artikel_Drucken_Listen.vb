' Registers the article list and label print forms with the print engine, and prints article lists
' from data that a stored procedure prepares. Each CreateFormulartyp method runs a one-row sample
' query of literal values, so the engine receives the column layout of a form; CreateArtikelListen
' runs all of them in turn. To print, a caller sets the public filter fields and then calls one
' Druck method. That method first calls DruckDatenAufbereiten, which fills the shared
' DruckDaten_dt through GetDruckDaten and checks the row count, and only then builds the header
' and detail datasets for the print engine. Option Compare Text makes string comparisons with
' operators in this class ignore case.
Option Compare Text

Imports System.Data
Imports System.Data.SqlClient
Imports quatero.Druckengine
Imports Quatero.Artikel.Daten
Imports Quatero.Artikel.Utilities
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms

Public Class Artikel_Drucken_Listen
#Region "Formularnummern"
    ''' <summary>
    ''' Form type numbers that identify each print form. The CreateFormulartyp methods register
    ''' forms under the same numbers written as literals (1000, 1001, 2000, 3000, 4000, 5000, 5100,
    ''' 5200), while the Druck methods use these members. A changed value must be changed in both
    ''' places, or the two sides refer to different numbers.
    ''' </summary>
    Enum FormularTyp
        Artikel_kurz = 1000
        Artikel_Etiketten = 1001
        Makrol_kurz = 1003
        Artikel_lang = 2000
        Artikel_ausführlich = 3000
        Makro_ausführlich = 3001
        Artikel_Bewegungen = 4000
        Artikel_netto = 5000
        Artikel_Top = 5100
        Artikel_Warengruppenauswertung = 5200
    End Enum
#End Region
#Region "Konstanten"
    ''' <summary>
    ''' Sort keys numbered 1 to 4. The SortierenNach field that goes to the stored procedure is a
    ''' string, not this enum.
    ''' </summary>
    Enum DruckSortierung
        BestellNr = 1
        ArtikelNummer = 2
        Matchcode = 3
        Lagerfach_Nr = 4
    End Enum


    ''' <summary>
    ''' SELECT list of literal sample values, one per form field, in the same text the article
    ''' CreateFormulartyp methods write out inline. Those methods carry their own copy, so a column
    ''' added here does not reach them. Bracketed aliases such as [Artikel.Text3] keep the dot
    ''' inside one column name. The dates are string literals, so their sample columns have a
    ''' character type rather than a date type.
    ''' </summary>
    Private Const cnstKopf_Create As String = _
        "SELECT TOP 1 'C:\Bild.bmp' AS BildDatei, 1 as Nummer, 'B1' as BestellNr, '0001' as HKZ, 'A1' as ArtikelNummer, 'T1' as Text1,'T2' as Text2, 'T3' as [Artikel.Text3], 1 as PreisPer, 'M1' as MatchCode,1.00 as Brutto, 1.00 as Netto, 1.00 as Werks, 1.00 as LohnMinuten, 'RG' as RabattGr, 'HWG' as HauptWarenGruppe, 'UWG' as UnterWarenGruppe, 0 as [Artikel.EKFest],  0 as VKListeFest, 0 as VKZuschlagFest, '01.01.2000' as AnlageDatum, '01.01.2000' as  AenderungsDatum, '01.01.2000' as  PreisAenderungsDatum, '01.01.2000' as  BewegungsDatum, 1 as TextKz, '1' as LangTextSchluessel,  '1' as KatalogSeite, '1' AS EuroArtikelNr, 1 as KostenArt, 0 as EigenerTextVorhanden, 1.00 as Verkauft, 1.00 as DurchSchnittsPreis, '01.01.2000' as LetztEKDatum, '0' AS Mwst, '0002' AS Bestellen_BeiHkz, 0 as LohnMinutenManuell, 0 as LangTextDisabled, 1.00 as LetzterEk, 'H1' as HerstellerNr, 'ZGR' as ZuschlGr, 0 as LangTextImmerDrucken, 0 as [Artikel.WurdeVerkauft], 1.00 as EigeneLohnminuten, 1.00 AS LetzterBrutto, 1.00 as LetzterNetto, 1.00 as LetzterWerks, '01.01.2000' as LetztePreispflege , 1.00 as LetzterEKMulti, 'K1' as Kostenstelle, 'HKZ_Name' as Name, 1.00 as EKMulti, 1.00 as VKMulti , 1.00 as VKMultiKleinteile, 1.00 as VKZuschlag, 1.00 as VKListe, 1.00 as VkZuschlagKleinteile,  1.00 as VkMultiKleinteile ,  1.00 as EK , 1.00 as VK,  'Langtext' as LangText "


    ''' <summary>
    ''' Sample values for the storage columns. The label form's query appends the same list after
    ''' LangText, so that form also gets these fields.
    ''' </summary>
    Private Const cnstSelectFelder_Lager As String = _
        ", 1 as Lagernummer, 'F1' as [Lagerfach Nr], 1.00 as [Min Bestand],1.00 as [Max Bestand], 1.00 as [Opt Bestand],1.00 as Lagerbestand, 1.00 as Inventurbestand "

    ''' <summary>
    ''' Real column names for the same storage fields, in the order of the sample list above, with
    ''' Inventurbestand qualified by the Lagerkopf table. The leading comma lets the text be
    ''' appended to an existing select list.
    ''' </summary>
    Private Const cnst_LagerDaten As String = _
        ", Lagernummer, [Lagerfach Nr], [Min Bestand],[Max Bestand],  [Opt Bestand], Lagerbestand,  Lagerkopf.Inventurbestand "

#End Region

    ''' <summary>
    ''' Filter fields read by GetDruckDaten and passed unchanged as stored-procedure parameters. Set
    ''' them before calling a Druck method. "*" is the default for the text filters.
    ''' </summary>
    Public HKZ As String = "*"

    ''' <summary>
    ''' Lower and upper bounds of the range filter. DruckDatenAufbereiten replaces an empty value
    ''' with "* ", with a trailing space, and that replacement stays in the field after the call.
    ''' </summary>
    Public Von As String = "*"
    Public Bis As String = "*"
    ''' <summary>
    ''' CDate parses these strings by the current culture's date format, and both are written
    ''' day.month.year. Together they span 1900 to 2100, so the date range covers everything unless
    ''' a caller narrows it.
    ''' </summary>
    Public VonDatum As Date = CDate("01.01.1900")
    Public BisDatum As Date = CDate("31.12.2100")
    Public BewegungsArt As ListenArt_Bewegung
    Public Enum ListenArt_Bewegung
        Anlage = 1
        Bewegung = 2
        Änderung = 3
        PreisÄnderung = 4
    End Enum
    Public MwstSatz As String = "*"
    Public NurFestpreisArtikel As Boolean = False

    Public EingrenzenNach As String = "Bestellnr"

    ''' <summary>
    ''' SortierenNach and Absteigend also go to the procedure, so the order of DruckDaten_dt comes
    ''' from the server. That order decides which row is first, and the first row supplies HKZ and
    ''' Name to the list headers built in the Druck methods.
    ''' </summary>
    Public SortierenNach As String = "Bestellnr"
    Public Absteigend As Boolean = False

    Public EKKontrolle As Boolean = False

    Public MitEK As Boolean = True
    Public MitBild As Boolean = True
    Public ÜberDruckStapel As Boolean = False

    Public LagerNummer As Integer = -1

#Region "Helper"

    ''' <summary>
    ''' Builds a DataSet holding one table with one row: the list title and the filter description
    ''' text, as string columns Listenbezeichnung and EingrenzungAnzeige. The new table is owned by
    ''' this DataSet once added, so it cannot be added to a second DataSet.
    ''' </summary>
    Private Function CreateKopfDataSet_Listen(ByVal nListenBezeichnung As String, ByVal EingrenzungAnzeige As String) As DataSet

        Dim ds As New DataSet
        Dim ds_Kopf As New DataTable
        ds_Kopf.Columns.Add("Listenbezeichnung", GetType(String))
        ds_Kopf.Columns.Add("EingrenzungAnzeige", GetType(String))
        ds_Kopf.Rows.Add(nListenBezeichnung, EingrenzungAnzeige)
        ds.Tables.Add(ds_Kopf)
        Return ds
    End Function

#End Region
#Region "CreateFormular"


    ''' <summary>
    ''' Registers form 5100. The query selects literal values with TOP 1 from Adressen, so the
    ''' column names and types come from the literals and the table only supplies a row. If Adressen
    ''' is empty, the datasets have the columns but no row. strSQLKopf is a copy of strSQL, so
    ''' header and detail come from the same text. Any exception is shown in a message box and the
    ''' method returns False.
    ''' </summary>
    Private Function CreateFormulartyp_Artikel_TopListe() As Boolean

        Try
            Dim cmd As SqlClient.SqlCommand = Adressen.Allgemein.AdrConnect.SqlConnector.CreateSqlCommand
            Dim strSQL As String
            Dim strSQLKopf As String

            strSQL = "SELECT TOP 1 1 as Nummer, '0001' as Händler, '123445' AS BestellNummer, 'TestBez' AS Bezeichnung, 200 AS hVerkauf, 100 AS hEinkauf, 999 AS hStueck FROM Adressen;"

            strSQLKopf = strSQL
            Dim dsKopfdata As New DataSet
            dsKopfdata = Artikel_SqlConnector.SqlConnector.OpenDataset(strSQL)
            Dim dsDetaildata As New DataSet
            dsDetaildata = Artikel_SqlConnector.SqlConnector.OpenDataset(strSQLKopf)
            Dim CreateFTypeA5 As New quatero.Druckengine.clsCreateFormulartyp
            ' Arguments are the connection, the form number that matches FormularTyp.Artikel_Top,
            ' two numeric settings, the layout file path as written, two titles, the template name
            ' and the header and detail datasets.
            CreateFTypeA5.CreateFormularTyp(SqlConnect.GetSqlCon, 5100, 1, 2, "$Daten$Formular\Art_TopListe.LST", "Artikel Top Liste", "Artikel Top Liste", "1.Vorlage", dsKopfdata, dsDetaildata)
            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Registers form 5200, and here header and detail differ. The header query returns one row of
    ''' text labels: twelve month columns with suffix Akt, twelve with suffix Vergl and two sums.
    ''' The detail query returns HKZ, group and description, the same month numbers, a deviation per
    ''' month, an average deviation and both sums, all zero. The detail query has no TOP, so it
    ''' returns one row for each row in Adressen.
    ''' </summary>
    Private Function CreateFormulartyp_Artikel_Warengruppen() As Boolean

        Try
            Dim cmd As SqlClient.SqlCommand = Adressen.Allgemein.AdrConnect.SqlConnector.CreateSqlCommand
            Dim strSQL As String
            Dim strSQLKopf As String

            strSQL = "SELECT TOP 1 'Januar_Akt' as varJanuarAkt,'Februar_Akt' as varFebruarAkt,'März_Akt' as varMärzAkt,'April_Akt' as varAprilAkt,'April_Akt' as varMaiAkt,'Juni_Akt' as varJuniAkt,'Juli_Akt' as varJuliAkt,'August_Akt' as varAugustAkt,'September_Akt' as varSeptemberAkt,'Oktober_Akt' as varOktoberAkt,'November_Akt' as varNovemberAkt,'Dezember_Akt' as varDezemberAkt,'Januar_Vergl' as varJanuarVergl,'Februar_Vergl' as varFebruarVergl,'März_Vergl' as varMärzVergl,'April_Vergl' as varAprilVergl,'Mai_Vergl' as varMaiVergl,'Juni_Vergl' as varJuniVergl,'Juli_Akt' as varJuliVergl,'August_Akt' as varAugustVergl,'September_Akt' as varSeptemberVergl,'Oktober_Vergl' as varOktoberVergl,'November_Vergl' as varNovemberVergl,'Dezember_Vergl' as varDezemberVergl,'Summe_Akt' as varSummeAkt,'Summe_Vergl' as varSummeVergl FROM Adressen;"


            strSQLKopf = "SELECT '0001' as HKZ, 'WAR' AS Warengruppe,'Bezeichnung' as Bezeichnung, 0 as Januar_Akt,0 as Februar_Akt,0 as März_Akt,0 as April_Akt,0 as Mai_Akt,0 as Juni_Akt,0 as Juli_Akt,0 as August_Akt,0 as September_Akt,0 as Oktober_Akt,0 as November_Akt,0 as Dezember_Akt, 0 as Januar_Vergl,0 as Februar_Vergl,0 as März_Vergl,0 as April_Vergl,0 as Mai_Vergl,0 as Juni_Vergl,0 as Juli_Vergl,0 as August_Vergl,0 as September_Vergl,0 as Oktober_Vergl,0 as November_Vergl,0 as Dezember_Vergl,0 as Abweichung_Januar,0 as Abweichung_Februar,0 as Abweichung_März,0 as Abweichung_April,0 as Abweichung_Mai,0 as Abweichung_Juni,0 as Abweichung_Juli,0 as Abweichung_August,0 as Abweichung_September,0 as Abweichung_Oktober,0 as Abweichung_November,0 as Abweichung_Dezember,0 as Durchschnittliche_Abweichung,0 as Summe_Akt,0 as Summe_Vergl  FROM Adressen;"
            Dim dsKopfdata As New DataSet
            dsKopfdata = Artikel_SqlConnector.SqlConnector.OpenDataset(strSQL)
            Dim dsDetaildata As New DataSet
            dsDetaildata = Artikel_SqlConnector.SqlConnector.OpenDataset(strSQLKopf)
            Dim CreateFTypeA5 As New quatero.Druckengine.clsCreateFormulartyp
            CreateFTypeA5.CreateFormularTyp(SqlConnect.GetSqlCon, 5200, 1, 2, "$Daten$Formular\Art_WarenGruppenAuswertung.lst", "Artikel Warengruppenauswertung", "Artikel Warengruppenauswertung", "1.Vorlage", dsKopfdata, dsDetaildata)
            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Registers form 5000 with the article sample columns and the layout file Art_Kurz.lst, the
    ''' same file form 1000 uses. Both forms start from one layout file but are registered under
    ''' different numbers and titles. The query runs twice, so header and detail are two separate
    ''' DataSet instances with identical columns.
    ''' </summary>
    Private Function CreateFormulartyp_Artikel_Netto() As Boolean

        Try
            Dim strSQL As String
            strSQL = "SELECT TOP 1 'C:\Bild.bmp' AS BildDatei, 1 as Nummer, 'B1' as BestellNr, '0001' as HKZ, 'A1' as ArtikelNummer, 'T1' as Text1,'T2' as Text2, 'T3' as [Artikel.Text3], 1 as PreisPer, 'M1' as MatchCode,1.00 as Brutto, 1.00 as Netto, 1.00 as Werks, 1.00 as LohnMinuten, 'RG' as RabattGr, 'HWG' as HauptWarenGruppe, 'UWG' as UnterWarenGruppe, 0 as [Artikel.EKFest],  0 as VKListeFest, 0 as VKZuschlagFest, '01.01.2000' as AnlageDatum, '01.01.2000' as  AenderungsDatum, '01.01.2000' as  PreisAenderungsDatum, '01.01.2000' as  BewegungsDatum, 1 as TextKz, '1' as LangTextSchluessel,  '1' as KatalogSeite, '1' AS EuroArtikelNr, 1 as KostenArt, 0 as EigenerTextVorhanden, 1.00 as Verkauft, 1.00 as DurchSchnittsPreis, '01.01.2000' as LetztEKDatum, '0' AS Mwst, '0002' AS Bestellen_BeiHkz, 0 as LohnMinutenManuell, 0 as LangTextDisabled, 1.00 as LetzterEk, 'H1' as HerstellerNr, 'ZGR' as ZuschlGr, 0 as LangTextImmerDrucken, 0 as [Artikel.WurdeVerkauft], 1.00 as EigeneLohnminuten, 1.00 AS LetzterBrutto, 1.00 as LetzterNetto, 1.00 as LetzterWerks, '01.01.2000' as LetztePreispflege , 1.00 as LetzterEKMulti, 'K1' as Kostenstelle, 'HKZ_Name' as Name, 1.00 as EKMulti, 1.00 as VKMulti , 1.00 as VKMultiKleinteile, 1.00 as VKZuschlag, 1.00 as VKListe, 1.00 as VkZuschlagKleinteile,  1.00 as VkMultiKleinteile ,  1.00 as EK , 1.00 as VK,  'Langtext' as LangText  FROM Artikel"


            Dim dsData As DataSet = Artikel_SqlConnector.SqlConnector.OpenDataset(strSQL)


            Dim dsDetail As New DataSet
            dsDetail = Artikel_SqlConnector.SqlConnector.OpenDataset(strSQL)
            Dim cmd As SqlClient.SqlCommand = Adressen.Allgemein.AdrConnect.SqlConnector.CreateSqlCommand
            Dim CreateFTypeA5 As New quatero.Druckengine.clsCreateFormulartyp
            CreateFTypeA5.CreateFormularTyp(SqlConnect.GetSqlCon, 5000, 1, 2, "$Daten$Formular\Art_Kurz.lst", "Artikelliste netto", "Artikelliste netto", "1.Vorlage", dsData, dsDetail)

            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Registers form 1000, the short list, using the full article sample column list for both
    ''' header and detail. Errors go to a message box and the method returns False.
    ''' </summary>
    Private Function CreateFormulartyp_Artikel_kurz() As Boolean

        Try
            Dim cmd As SqlClient.SqlCommand = Adressen.Allgemein.AdrConnect.SqlConnector.CreateSqlCommand
            Dim strSQL As String

            strSQL = "SELECT TOP 1 'C:\Bild.bmp' AS BildDatei, 1 as Nummer, 'B1' as BestellNr, '0001' as HKZ, 'A1' as ArtikelNummer, 'T1' as Text1,'T2' as Text2, 'T3' as [Artikel.Text3], 1 as PreisPer, 'M1' as MatchCode,1.00 as Brutto, 1.00 as Netto, 1.00 as Werks, 1.00 as LohnMinuten, 'RG' as RabattGr, 'HWG' as HauptWarenGruppe, 'UWG' as UnterWarenGruppe, 0 as [Artikel.EKFest],  0 as VKListeFest, 0 as VKZuschlagFest, '01.01.2000' as AnlageDatum, '01.01.2000' as  AenderungsDatum, '01.01.2000' as  PreisAenderungsDatum, '01.01.2000' as  BewegungsDatum, 1 as TextKz, '1' as LangTextSchluessel,  '1' as KatalogSeite, '1' AS EuroArtikelNr, 1 as KostenArt, 0 as EigenerTextVorhanden, 1.00 as Verkauft, 1.00 as DurchSchnittsPreis, '01.01.2000' as LetztEKDatum, '0' AS Mwst, '0002' AS Bestellen_BeiHkz, 0 as LohnMinutenManuell, 0 as LangTextDisabled, 1.00 as LetzterEk, 'H1' as HerstellerNr, 'ZGR' as ZuschlGr, 0 as LangTextImmerDrucken, 0 as [Artikel.WurdeVerkauft], 1.00 as EigeneLohnminuten, 1.00 AS LetzterBrutto, 1.00 as LetzterNetto, 1.00 as LetzterWerks, '01.01.2000' as LetztePreispflege , 1.00 as LetzterEKMulti, 'K1' as Kostenstelle, 'HKZ_Name' as Name, 1.00 as EKMulti, 1.00 as VKMulti , 1.00 as VKMultiKleinteile, 1.00 as VKZuschlag, 1.00 as VKListe, 1.00 as VkZuschlagKleinteile,  1.00 as VkMultiKleinteile ,  1.00 as EK , 1.00 as VK,  'Langtext' as LangText  FROM Artikel"
            Dim dsKopfdata As DataSet = Artikel_SqlConnector.SqlConnector.OpenDataset(strSQL)
            Dim dsDetaildata As New DataSet
            dsDetaildata = Artikel_SqlConnector.SqlConnector.OpenDataset(strSQL)
            Dim CreateFTypeA5 As New quatero.Druckengine.clsCreateFormulartyp
            CreateFTypeA5.CreateFormularTyp(SqlConnect.GetSqlCon, 1000, 1, 2, "$Daten$Formular\Art_Kurz.lst", "Artikelliste kurz", "Artikelliste kurz", "1.Vorlage", dsKopfdata, dsDetaildata)
            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Registers form 2000 with the layout file Art_Lang.lst. It uses the same article sample
    ''' columns, run twice for header and detail.
    ''' </summary>
    Private Function CreateFormulartyp_Artikel_lang() As Boolean
        Try
            Dim strSQL As String
            strSQL = "SELECT TOP 1 'C:\Bild.bmp' AS BildDatei, 1 as Nummer, 'B1' as BestellNr, '0001' as HKZ, 'A1' as ArtikelNummer, 'T1' as Text1,'T2' as Text2, 'T3' as [Artikel.Text3], 1 as PreisPer, 'M1' as MatchCode,1.00 as Brutto, 1.00 as Netto, 1.00 as Werks, 1.00 as LohnMinuten, 'RG' as RabattGr, 'HWG' as HauptWarenGruppe, 'UWG' as UnterWarenGruppe, 0 as [Artikel.EKFest],  0 as VKListeFest, 0 as VKZuschlagFest, '01.01.2000' as AnlageDatum, '01.01.2000' as  AenderungsDatum, '01.01.2000' as  PreisAenderungsDatum, '01.01.2000' as  BewegungsDatum, 1 as TextKz, '1' as LangTextSchluessel,  '1' as KatalogSeite, '1' AS EuroArtikelNr, 1 as KostenArt, 0 as EigenerTextVorhanden, 1.00 as Verkauft, 1.00 as DurchSchnittsPreis, '01.01.2000' as LetztEKDatum, '0' AS Mwst, '0002' AS Bestellen_BeiHkz, 0 as LohnMinutenManuell, 0 as LangTextDisabled, 1.00 as LetzterEk, 'H1' as HerstellerNr, 'ZGR' as ZuschlGr, 0 as LangTextImmerDrucken, 0 as [Artikel.WurdeVerkauft], 1.00 as EigeneLohnminuten, 1.00 AS LetzterBrutto, 1.00 as LetzterNetto, 1.00 as LetzterWerks, '01.01.2000' as LetztePreispflege , 1.00 as LetzterEKMulti, 'K1' as Kostenstelle, 'HKZ_Name' as Name, 1.00 as EKMulti, 1.00 as VKMulti , 1.00 as VKMultiKleinteile, 1.00 as VKZuschlag, 1.00 as VKListe, 1.00 as VkZuschlagKleinteile,  1.00 as VkMultiKleinteile ,  1.00 as EK , 1.00 as VK,  'Langtext' as LangText  FROM Artikel"

            Dim dsData As DataSet = Artikel_SqlConnector.SqlConnector.OpenDataset(strSQL)

            Dim dsDetail As New DataSet
            dsDetail = Artikel_SqlConnector.SqlConnector.OpenDataset(strSQL)
            Dim cmd As SqlClient.SqlCommand = Adressen.Allgemein.AdrConnect.SqlConnector.CreateSqlCommand
            Dim CreateFTypeA5 As New quatero.Druckengine.clsCreateFormulartyp
            CreateFTypeA5.CreateFormularTyp(SqlConnect.GetSqlCon, 2000, 1, 2, "$Daten$Formular\Art_Lang.lst", "Artikelliste lang", "Artikelliste lang", "1.Vorlage", dsData, dsDetail)
            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)

            Return False
        End Try

    End Function
    ''' <summary>
    ''' Registers form 3000 with the layout file Art_ausf.lst and the template name "1.Vorlage". It
    ''' uses the same article sample columns as the other lists.
    ''' </summary>
    Private Function CreateFormulartyp_Artikel_ausführlich() As Boolean
        Try
            Dim strSQL As String
            strSQL = "SELECT TOP 1 'C:\Bild.bmp' AS BildDatei, 1 as Nummer, 'B1' as BestellNr, '0001' as HKZ, 'A1' as ArtikelNummer, 'T1' as Text1,'T2' as Text2, 'T3' as [Artikel.Text3], 1 as PreisPer, 'M1' as MatchCode,1.00 as Brutto, 1.00 as Netto, 1.00 as Werks, 1.00 as LohnMinuten, 'RG' as RabattGr, 'HWG' as HauptWarenGruppe, 'UWG' as UnterWarenGruppe, 0 as [Artikel.EKFest],  0 as VKListeFest, 0 as VKZuschlagFest, '01.01.2000' as AnlageDatum, '01.01.2000' as  AenderungsDatum, '01.01.2000' as  PreisAenderungsDatum, '01.01.2000' as  BewegungsDatum, 1 as TextKz, '1' as LangTextSchluessel,  '1' as KatalogSeite, '1' AS EuroArtikelNr, 1 as KostenArt, 0 as EigenerTextVorhanden, 1.00 as Verkauft, 1.00 as DurchSchnittsPreis, '01.01.2000' as LetztEKDatum, '0' AS Mwst, '0002' AS Bestellen_BeiHkz, 0 as LohnMinutenManuell, 0 as LangTextDisabled, 1.00 as LetzterEk, 'H1' as HerstellerNr, 'ZGR' as ZuschlGr, 0 as LangTextImmerDrucken, 0 as [Artikel.WurdeVerkauft], 1.00 as EigeneLohnminuten, 1.00 AS LetzterBrutto, 1.00 as LetzterNetto, 1.00 as LetzterWerks, '01.01.2000' as LetztePreispflege , 1.00 as LetzterEKMulti, 'K1' as Kostenstelle, 'HKZ_Name' as Name, 1.00 as EKMulti, 1.00 as VKMulti , 1.00 as VKMultiKleinteile, 1.00 as VKZuschlag, 1.00 as VKListe, 1.00 as VkZuschlagKleinteile,  1.00 as VkMultiKleinteile ,  1.00 as EK , 1.00 as VK,  'Langtext' as LangText  FROM Artikel"

            Dim dsData As DataSet = Artikel_SqlConnector.SqlConnector.OpenDataset(strSQL)

            Dim dsDetail As New DataSet
            dsDetail = Artikel_SqlConnector.SqlConnector.OpenDataset(strSQL)
            Dim cmd As SqlClient.SqlCommand = Adressen.Allgemein.AdrConnect.SqlConnector.CreateSqlCommand
            Dim CreateFTypeA5 As New quatero.Druckengine.clsCreateFormulartyp
            CreateFTypeA5.CreateFormularTyp(SqlConnect.GetSqlCon, 3000, 1, 2, "$Daten$Formular\Art_ausf.lst", "Artikelliste ausführlich", "Artikelliste lang", "1.Vorlage", dsData, dsDetail)
            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Registers form 4000 for the movement list. Its article sample columns include the four date
    ''' fields AnlageDatum, AenderungsDatum, PreisAenderungsDatum and BewegungsDatum, each sampled
    ''' as text.
    ''' </summary>
    Private Function CreateFormulartyp_Artikel_Bewegungen() As Boolean
        Try

            Dim strSQL As String

            strSQL = "SELECT TOP 1 'C:\Bild.bmp' AS BildDatei, 1 as Nummer, 'B1' as BestellNr, '0001' as HKZ, 'A1' as ArtikelNummer, 'T1' as Text1,'T2' as Text2, 'T3' as [Artikel.Text3], 1 as PreisPer, 'M1' as MatchCode,1.00 as Brutto, 1.00 as Netto, 1.00 as Werks, 1.00 as LohnMinuten, 'RG' as RabattGr, 'HWG' as HauptWarenGruppe, 'UWG' as UnterWarenGruppe, 0 as [Artikel.EKFest],  0 as VKListeFest, 0 as VKZuschlagFest, '01.01.2000' as AnlageDatum, '01.01.2000' as  AenderungsDatum, '01.01.2000' as  PreisAenderungsDatum, '01.01.2000' as  BewegungsDatum, 1 as TextKz, '1' as LangTextSchluessel,  '1' as KatalogSeite, '1' AS EuroArtikelNr, 1 as KostenArt, 0 as EigenerTextVorhanden, 1.00 as Verkauft, 1.00 as DurchSchnittsPreis, '01.01.2000' as LetztEKDatum, '0' AS Mwst, '0002' AS Bestellen_BeiHkz, 0 as LohnMinutenManuell, 0 as LangTextDisabled, 1.00 as LetzterEk, 'H1' as HerstellerNr, 'ZGR' as ZuschlGr, 0 as LangTextImmerDrucken, 0 as [Artikel.WurdeVerkauft], 1.00 as EigeneLohnminuten, 1.00 AS LetzterBrutto, 1.00 as LetzterNetto, 1.00 as LetzterWerks, '01.01.2000' as LetztePreispflege , 1.00 as LetzterEKMulti, 'K1' as Kostenstelle, 'HKZ_Name' as Name, 1.00 as EKMulti, 1.00 as VKMulti , 1.00 as VKMultiKleinteile, 1.00 as VKZuschlag, 1.00 as VKListe, 1.00 as VkZuschlagKleinteile,  1.00 as VkMultiKleinteile ,  1.00 as EK , 1.00 as VK,  'Langtext' as LangText  FROM Artikel"

            Dim dsKopfdata As DataSet = Artikel_SqlConnector.SqlConnector.OpenDataset(strSQL)
            Dim dsDetaildata As New DataSet
            dsDetaildata = Artikel_SqlConnector.SqlConnector.OpenDataset(strSQL)

            Dim cmd As SqlClient.SqlCommand = Adressen.Allgemein.AdrConnect.SqlConnector.CreateSqlCommand

            Dim CreateFTypeA5 As New quatero.Druckengine.clsCreateFormulartyp
            CreateFTypeA5.CreateFormularTyp(SqlConnect.GetSqlCon, 4000, 1, 2, "$Daten$Formular\Art_Bewe.lst", "Artikelliste Bewegungen", "Artikelliste Bewegungen", "1.Vorlage", dsKopfdata, dsDetaildata)

            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Registers form 1001 for article labels with the layout file Art_4_12.lbl. Its columns are
    ''' the article sample list plus the storage columns from cnstSelectFelder_Lager. It is the only
    ''' registration here whose fourth argument is 1 rather than 2.
    ''' </summary>
    Private Function CreateFormulartyp_Artikel_Artikeletiketten() As Boolean
        Try

            Dim strSQL As String
            strSQL = _
                "SELECT TOP 1 'C:\Bild.bmp' AS BildDatei, 1 as Nummer, 'B1' as BestellNr, '0001' as HKZ, 'A1' as ArtikelNummer, 'T1' as Text1,'T2' as Text2, 'T3' as [Artikel.Text3], 1 as PreisPer, 'M1' as MatchCode,1.00 as Brutto, 1.00 as Netto, 1.00 as Werks, 1.00 as LohnMinuten, 'RG' as RabattGr, 'HWG' as HauptWarenGruppe, 'UWG' as UnterWarenGruppe, 0 as [Artikel.EKFest],  0 as VKListeFest, 0 as VKZuschlagFest, '01.01.2000' as AnlageDatum, '01.01.2000' as  AenderungsDatum, '01.01.2000' as  PreisAenderungsDatum, '01.01.2000' as  BewegungsDatum, 1 as TextKz, '1' as LangTextSchluessel,  '1' as KatalogSeite, '1' AS EuroArtikelNr, 1 as KostenArt, 0 as EigenerTextVorhanden, 1.00 as Verkauft, 1.00 as DurchSchnittsPreis, '01.01.2000' as LetztEKDatum, '0' AS Mwst, '0002' AS Bestellen_BeiHkz, 0 as LohnMinutenManuell, 0 as LangTextDisabled, 1.00 as LetzterEk, 'H1' as HerstellerNr, 'ZGR' as ZuschlGr, 0 as LangTextImmerDrucken, 0 as [Artikel.WurdeVerkauft], 1.00 as EigeneLohnminuten, 1.00 AS LetzterBrutto, 1.00 as LetzterNetto, 1.00 as LetzterWerks, '01.01.2000' as LetztePreispflege , 1.00 as LetzterEKMulti, 'K1' as Kostenstelle, 'HKZ_Name' as Name, 1.00 as EKMulti, 1.00 as VKMulti , 1.00 as VKMultiKleinteile, 1.00 as VKZuschlag, 1.00 as VKListe, 1.00 as VkZuschlagKleinteile,  1.00 as VkMultiKleinteile ,  1.00 as EK , 1.00 as VK,  'Langtext' as LangText , 1 as Lagernummer, 'F1' as [Lagerfach Nr], 1.00 as [Min Bestand],1.00 as [Max Bestand], 1.00 as [Opt Bestand],1.00 as Lagerbestand, 1.00 as Inventurbestand  From Artikel"

            Dim dsData As DataSet = Artikel_SqlConnector.SqlConnector.OpenDataset(strSQL)

            Dim dsDetail As New DataSet
            dsDetail = Artikel_SqlConnector.SqlConnector.OpenDataset(strSQL)

            Dim CreateFTypeA5 As New quatero.Druckengine.clsCreateFormulartyp
            CreateFTypeA5.CreateFormularTyp(SqlConnect.GetSqlCon, 1001, 1, 1, "$Daten$Formular\Art_4_12.lbl", "Artikeletiketten", "Artikeletiketten", "1.Vorlage", dsData, dsDetail)

            Return True

        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try


    End Function

#Region "Public Aktion : Create diverse Listen"

    ''' <summary>
    ''' Registers all eight forms in a fixed order. The Boolean results are ignored: a failing
    ''' registration shows its own message box and the next one still runs, so one broken query does
    ''' not stop the rest. FormularTyp numbers 1003 and 3001 are not among them.
    ''' </summary>
    Public Sub CreateArtikelListen()
        CreateFormulartyp_Artikel_Artikeletiketten()
        CreateFormulartyp_Artikel_ausführlich()
        CreateFormulartyp_Artikel_Bewegungen()
        CreateFormulartyp_Artikel_kurz()
        CreateFormulartyp_Artikel_lang()
        CreateFormulartyp_Artikel_Netto()
        CreateFormulartyp_Artikel_TopListe()
        CreateFormulartyp_Artikel_Warengruppen()
    End Sub

#End Region
#Region "Private Aktion : Druckdaten aufbereiten"


    ''' <summary>
    ''' Result of the last GetDruckDaten call, shared by DruckDatenAufbereiten and the Druck
    ''' methods. Each Druck method refills it first, so it holds the rows for the filter fields as
    ''' they stood at that call.
    ''' </summary>
    Private DruckDaten_dt As Data.DataTable

    ''' <summary>
    ''' Fills DruckDaten_dt from the current filters and decides whether printing may go on. It
    ''' returns False with a message when the procedure yields Nothing or no rows; otherwise it
    ''' returns AnzahlPrüfen's answer. A True result therefore means DruckDaten_dt has at least one
    ''' row.
    ''' </summary>
    Private Function DruckDatenAufbereiten() As Boolean
        ' A Von or Bis that UtilString.IsStringLeer reports as empty becomes "* " before the
        ' parameters are built.
        If UtilString.IsStringLeer(Von) Then Von = "* "
        If UtilString.IsStringLeer(Bis) Then Bis = "* "

        DruckDaten_dt = GetDruckDaten()

        If Not DruckDaten_dt Is Nothing AndAlso DruckDaten_dt.Rows.Count > 0 Then
            Return AnzahlPrüfen(DruckDaten_dt.Rows.Count)
        Else
            EvrovanMsgBox.Show("Zu Ihrer Eingrenzung wurden keine Artikel gefunden")
            Return False
        End If
    End Function

    ''' <summary>
    ''' Runs the stored procedure Artikel_Druckaufbereiten with the program id and each public
    ''' filter field as a parameter. It returns the table read by the connector. Parameters are
    ''' bound by name, so each name here must match a parameter declared by the procedure.
    ''' </summary>
    Public Function GetDruckDaten(Optional ByVal FürVorschau As Boolean = True) As Data.DataTable
        Dim Befehl As New SqlClient.SqlCommand
        ' CommandTimeout is in seconds: 9000 allows the procedure up to 150 minutes.
        Befehl.CommandTimeout = 9000
        Befehl.Connection = Artikel_GlobalVar.SqlConnector.GetSqlCon
        Befehl.CommandType = CommandType.StoredProcedure
        Befehl.CommandText = "Artikel_Druckaufbereiten"
        ' AddWithValue infers each SQL type from the .NET value: strings become nvarchar, Booleans
        ' bit and Date values datetime.
        With Befehl
            .Parameters.AddWithValue("@ProgID", SharedFunktionen.GetProgId)
            .Parameters.AddWithValue("@HKZ", HKZ)
            .Parameters.AddWithValue("@Von", Von)
            .Parameters.AddWithValue("@Bis", Bis)
            .Parameters.AddWithValue("@Mwst", MwstSatz)
            .Parameters.AddWithValue("@NurFestpreisArtikel", NurFestpreisArtikel)
            .Parameters.AddWithValue("@EingrenzenNach", EingrenzenNach)
            .Parameters.AddWithValue("@SortierenNach", SortierenNach)
            .Parameters.AddWithValue("@Absteigend", Absteigend)
            .Parameters.AddWithValue("@EKKontrolle", EKKontrolle)
            .Parameters.AddWithValue("@MitEK", MitEK)
            .Parameters.AddWithValue("@MitBild", MitBild)
            .Parameters.AddWithValue("@UeberDruckstapel", ÜberDruckStapel)
            .Parameters.AddWithValue("@LagerNummer", LagerNummer)
            .Parameters.AddWithValue("@BewegungsArt", BewegungsArt)
            .Parameters.AddWithValue("@VonDatum", VonDatum)
            .Parameters.AddWithValue("@BisDatum", BisDatum)
        End With
        Return Artikel_GlobalVar.SqlConnector.GetData(Befehl)
    End Function

    ''' <summary>
    ''' Takes the count as Object, so the comparisons are late-bound. Zero returns False without a
    ''' message, and counts up to and including 500 return True. Above 500 the user is asked: 750
    ''' rows, for example, shows a yes/no box whose text includes 750, and only Yes returns True.
    ''' </summary>
    Private Function AnzahlPrüfen(ByVal AnzahlSätze As Object) As Boolean
        If AnzahlSätze = 0 Then Return False
        If AnzahlSätze > 500 Then
            Return EvrovanMsgBox.Show("Es wurden mehr als " & AnzahlSätze & " Artikel gefunden", _
                 EvrovanMsgBoxStyle.PictureInformation + EvrovanMsgBoxStyle.ButtonYesNo, _
                 "Drucken", "Nicht drucken", _
                 "ArtikelListenDrucken", "zuViel") = EvrovanMsgBoxResult.EvrovanYes

        End If

        Return True
    End Function

#End Region

#Region "Public Aktion: Listen drucken"


    Public Function Druck_ArtikelBarcode(ByVal nVorschau As Boolean, _
                                         ByVal nVorlageNr As Integer) As Boolean


        ' Every Druck method starts here. A False result (no rows, or the user declined a large
        ' list) returns before DruckDaten_dt is read.
        If Not DruckDatenAufbereiten() Then Return False
        ' The label form gets the data table as its only dataset and Nothing as the second. No HKZ
        ' and Name header table is built here, unlike in the list methods below.
        Dim ErsterDruckDS As New DataSet

        Dim dtKopf As DataTable
            dtKopf = DruckDaten_dt
            Dim dtDetail As DataTable = DruckDaten_dt
            Dim ds As New DataSet
            ' A DataTable can belong to only one DataSet, so this Add requires that DruckDaten_dt
            ' is not already in another DataSet. Each call works on the table from its own
            ' GetDruckDaten run.
            ds.Tables.Add(dtDetail)
            ErsterDruckDS = ds

        ' IIf returns Object, so the chosen mode (preview when nVorschau is True, otherwise print)
        ' is passed boxed and converted to the constructor's parameter type. The data path and
        ' local path go along to the print class.
        Dim clsDruck As New clsDruckAllgemein(IIf(nVorschau, clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Vorschau, clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Drucken), _
                                                          Quatero.Basis.App.ProgPfad.DatenPfad, Quatero.Basis.App.ProgPfad.LokalerPfad)
        ' The document is added under form type 1001 and the template number chosen by the caller,
        ' and the method then returns True.
        clsDruck.AddDocument(New clsAllgemeinerLLDatenProvider(FormularTyp.Artikel_Etiketten, nVorlageNr, ErsterDruckDS, Nothing, "Artikel Barcode"), "Artikel Barcode")

        Return True
    End Function

    ''' <summary>
    ''' Same steps as the other list methods: refresh the data, build a one-row header table from
    ''' the first detail row, wrap the detail table in its own DataSet and add the document under
    ''' form 4000. BewegungsArt, VonDatum and BisDatum are among the parameters the data is read
    ''' with.
    ''' </summary>
    Public Function Druck_ArtikelBewegungListe(ByVal nVorschau As Boolean, _
                                                ByVal nVorlageNr As Integer) As Boolean

        If Not DruckDatenAufbereiten() Then Return False

        Dim ErsterDruckDS As New DataSet
        Dim dtKopf As New DataTable
        dtKopf.Columns.Add("HKZ", GetType(String))
        dtKopf.Columns.Add("Name", GetType(String))

        Dim dtDetail As DataTable = DruckDaten_dt
        Dim ds As New DataSet
        ds.Tables.Add(dtDetail)

        ' Rows(0) exists because DruckDatenAufbereiten returns True only for a non-empty table.
        ' The header carries only the first row's values: with rows for HKZ 0001 and 0002 sorted
        ' so that 0002 comes first, the header shows 0002. The procedure's result must contain
        ' columns named HKZ and Name, or Item throws.
        dtKopf.Rows.Add(dtDetail.Rows(0).Item("HKZ"), dtDetail.Rows(0).Item("Name"))
        ErsterDruckDS.Tables.Add(dtKopf)

        Dim clsDruck As New clsDruckAllgemein(IIf(nVorschau, clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Vorschau, clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Drucken), _
                                                          Quatero.Basis.App.ProgPfad.DatenPfad, Quatero.Basis.App.ProgPfad.LokalerPfad)
        clsDruck.AddDocument(New clsAllgemeinerLLDatenProvider(FormularTyp.Artikel_Bewegungen, nVorlageNr, ErsterDruckDS, ds, "Artikel Bewegung"), "Artikel Bewegung")

        Return True
    End Function

    ''' <summary>
    ''' Prints the net list under form 5000 with the same header and detail layout as the movement
    ''' list. The header table goes as the first dataset and the detail DataSet as the second.
    ''' </summary>
    Public Function Druck_ArtikelNettoListe(ByVal nVorschau As Boolean, _
                                             ByVal nVorlageNr As Integer) As Boolean

        If Not DruckDatenAufbereiten() Then Return False

        Dim ErsterDruckDS As New DataSet
        Dim dtKopf As New DataTable
        dtKopf.Columns.Add("HKZ", GetType(String))
        dtKopf.Columns.Add("Name", GetType(String))

        Dim dtDetail As DataTable = DruckDaten_dt
        Dim ds As New DataSet
        ds.Tables.Add(dtDetail)

        ' Header values come from the first row in server order, as in the movement list.
        dtKopf.Rows.Add(dtDetail.Rows(0).Item("HKZ"), dtDetail.Rows(0).Item("Name"))
        ErsterDruckDS.Tables.Add(dtKopf)

        Dim clsDruck As New clsDruckAllgemein(IIf(nVorschau, clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Vorschau, clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Drucken), _
                                                          Quatero.Basis.App.ProgPfad.DatenPfad, Quatero.Basis.App.ProgPfad.LokalerPfad)
        clsDruck.AddDocument(New clsAllgemeinerLLDatenProvider(FormularTyp.Artikel_netto, nVorlageNr, ErsterDruckDS, ds, "Artikel Nettoliste"), "Artikel Nettoliste")

        Return True
    End Function


    ''' <summary>
    ''' Prints under form 1000, the layout registered by CreateFormulartyp_Artikel_kurz. The detail
    ''' table and the one-row header are built the same way as for the other lists.
    ''' </summary>
    Public Function Druck_ArtikelKurzListe(ByVal nVorschau As Boolean, _
                                           ByVal nVorlageNr As Integer) As Boolean


        If Not DruckDatenAufbereiten() Then Return False

        Dim ErsterDruckDS As New DataSet
        Dim dtKopf As New DataTable
        dtKopf.Columns.Add("HKZ", GetType(String))
        dtKopf.Columns.Add("Name", GetType(String))

        Dim dtDetail As DataTable = DruckDaten_dt
        Dim ds As New DataSet
        ds.Tables.Add(dtDetail)

        ' A detail table with a Name column that is DBNull puts DBNull into the header row. The
        ' string column accepts it.
        dtKopf.Rows.Add(dtDetail.Rows(0).Item("HKZ"), dtDetail.Rows(0).Item("Name"))
        ErsterDruckDS.Tables.Add(dtKopf)

        Dim clsDruck As New clsDruckAllgemein(IIf(nVorschau, clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Vorschau, clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Drucken), _
                                                          Quatero.Basis.App.ProgPfad.DatenPfad, Quatero.Basis.App.ProgPfad.LokalerPfad)
        clsDruck.AddDocument(New clsAllgemeinerLLDatenProvider(FormularTyp.Artikel_kurz, nVorlageNr, ErsterDruckDS, ds, "Artikel Kurzliste"), "Artikel Kurzliste")

        Return True

    End Function
    ''' <summary>
    ''' Prints under form 2000, the layout registered by CreateFormulartyp_Artikel_lang. The data
    ''' comes from the same stored procedure call as every other list here.
    ''' </summary>
    Public Function Druck_ArtikelLangTextListe(ByVal nVorschau As Boolean, _
                                               ByVal nVorlageNr As Integer) As Boolean

        If Not DruckDatenAufbereiten() Then Return False

        Dim ErsterDruckDS As New DataSet
        Dim dtKopf As New DataTable
        dtKopf.Columns.Add("HKZ", GetType(String))
        dtKopf.Columns.Add("Name", GetType(String))

        Dim dtDetail As DataTable = DruckDaten_dt
        Dim ds As New DataSet
        ds.Tables.Add(dtDetail)

        ' Depends on the earlier row-count check for Rows(0), like the other list methods.
        dtKopf.Rows.Add(dtDetail.Rows(0).Item("HKZ"), dtDetail.Rows(0).Item("Name"))
        ErsterDruckDS.Tables.Add(dtKopf)

        Dim clsDruck As New clsDruckAllgemein(IIf(nVorschau, clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Vorschau, clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Drucken), _
                                                          Quatero.Basis.App.ProgPfad.DatenPfad, Quatero.Basis.App.ProgPfad.LokalerPfad)
        clsDruck.AddDocument(New clsAllgemeinerLLDatenProvider(FormularTyp.Artikel_lang, nVorlageNr, ErsterDruckDS, ds, "Artikel Langtexte"), "Artikel Langtexte")

        Return True

    End Function
    ''' <summary>
    ''' Prints under form 3000, the layout registered by CreateFormulartyp_Artikel_ausführlich, with
    ''' the same header and detail datasets as the other lists.
    ''' </summary>
    Public Function Druck_ArtikelDetailListe(ByVal nVorschau As Boolean, _
                                             ByVal nVorlageNr As Integer) As Boolean


        If Not DruckDatenAufbereiten() Then Return False

        Dim ErsterDruckDS As New DataSet
        Dim dtKopf As New DataTable
        dtKopf.Columns.Add("HKZ", GetType(String))
        dtKopf.Columns.Add("Name", GetType(String))

        Dim dtDetail As DataTable = DruckDaten_dt
        Dim ds As New DataSet
        ds.Tables.Add(dtDetail)

        dtKopf.Rows.Add(dtDetail.Rows(0).Item("HKZ"), dtDetail.Rows(0).Item("Name"))
        ErsterDruckDS.Tables.Add(dtKopf)

        ' A preview or print mode is chosen per call from nVorschau; the print class and its
        ' document exist only within this call.
        Dim clsDruck As New clsDruckAllgemein(IIf(nVorschau, clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Vorschau, clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Drucken), _
                                                          Quatero.Basis.App.ProgPfad.DatenPfad, Quatero.Basis.App.ProgPfad.LokalerPfad)
        clsDruck.AddDocument(New clsAllgemeinerLLDatenProvider(FormularTyp.Artikel_ausführlich, nVorlageNr, ErsterDruckDS, ds, "Artikel ausfühlich"), "Artikel ausführlich")

        Return True

    End Function
#End Region

End Class
