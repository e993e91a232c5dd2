' Builds the data for seven address print forms and hands it to the print engine: statistics,
' phone list, data sheet, short list, note list, note sheet and revenue short list. Each form has
' a CreateFormulartyp_ method that defines the form type from constant sample rows. Each also has
' print methods that query real data, either for one address or for the addresses marked Auswahl=1
' in AdrAuswahlStapel under the current computer id. Every print path builds a header DataSet and
' a data DataSet, wraps them in clsAllgemeinerLLDatenProvider with the form type number and
' template number, and adds that to a clsDruckAllgemein object opened in preview or print mode.
' The sample columns of a definition must stay in step with the columns of the matching print
' query, and both must use the same form type number.
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports System.Data.SqlClient
Imports quatero.Druckengine
Imports Quatero.Adressen.Allgemein
Imports Quatero.Adressen.Allgemein.AdrConnect
Imports Quatero.Basis.Datentypen
Imports Quatero.Kundendienst.Allgemein
Partial Public Class AdrDrucken

#Region "Formulartypen-Definitionen"

    ''' <summary>
    ''' Form type numbers for the seven address forms. Each value equals the literal number that the
    ''' matching CreateFormulartyp_ method passes to CreateFormularTyp and that the matching print
    ''' method passes to clsAllgemeinerLLDatenProvider. For example, Datenblatt = 6320 appears in
    ''' both CreateFormulartyp_Datenblatt and DruckDatenblatt. Changing a value here does not change
    ''' those literals, so all places must be kept in step by hand.
    ''' </summary>
    Enum FormularTyp As Integer
        Statistik = 6300
        TelefonListe = 6310
        Datenblatt = 6320
        KurzListe = 6330
        NotizListe = 6340
        Notizblatt = 6350
        UmsatzKurzListe = 6360
    End Enum

#End Region

#Region "Formulartyp 'Statistik'"

    ''' <summary>
    ''' Defines the Statistik form type from invented values instead of stored data. A fixed address
    ''' and fixed sums go through the same header builder that real printing uses, and a constant
    ''' one-row query supplies the data columns. The data column names must match those
    ''' DruckStatistik selects from AdressenStatistikView, because the form is defined against this
    ''' sample shape and later filled with the real one. Returns True whenever CreateFormularTyp
    ''' completes without throwing.
    ''' </summary>
    Public Function CreateFormulartyp_Statistik() As Boolean

        'Die Schritte zum Festlegen eines Druck-Formulartypen:
        '1. Spalten-Definitionen (= KopfDatensatz) und Daten (= PositionsDatensatz) festlegen
        Dim Adresse As New Adresse(10889, AdrGruppe.Kunde)
        ' Only the fields that CreateKopfDataSet_Statistik reads are filled. The constructor
        ' receives number 10889 and the Kunde group, which end up in the AdrNummer and AdrGruppe
        ' header columns.
        Adresse.Anrede = "Herr"
        Adresse.SuchName = "Müller"
        Adresse.Name1 = "Müller, Thomas"
        Adresse.Name2 = "Thomas Müller"
        Adresse.Strasse = "Hauptstraße 12"
        Adresse.Land = "D"
        Adresse.PLZ = "97076"
        Adresse.Ort = "Würzburg"

        ' Sample sums for the header row; CreateKopfDataSet_Statistik copies these properties by
        ' position into its Decimal and Integer columns.
        Dim AdrStatistikSummen As New AdrStatistikSummen()
        AdrStatistikSummen.SummeNettoEigen = 1077.95
        AdrStatistikSummen.SummeNettoFremd = 130.22
        AdrStatistikSummen.SummeBruttoEigen = 1230.75
        AdrStatistikSummen.SummeBruttoFremd = 146.23
        AdrStatistikSummen.SummeOffenEigen = 230.46
        AdrStatistikSummen.SummeOffenFremd = 20.45
        AdrStatistikSummen.SummeFälligEigen = 150.32
        AdrStatistikSummen.SummeFälligFremd = 45.11
        AdrStatistikSummen.AnzahlEigen = 2
        AdrStatistikSummen.SummeFälligFremd = 1
        AdrStatistikSummen.DGV_JahresUmsatz = 345.78
        AdrStatistikSummen.UmsatzJahre = 3
        AdrStatistikSummen.DGV_Mahnstufe = 1.5

        '2. Ein Beispiel DataSet = Vorlage definieren und übergeben:

        '2.1 Dokument-KopfDatensatz
        Dim DsKopf As DataSet = CreateKopfDataSet_Statistik(Adresse, AdrStatistikSummen)

        '2.1 Daten-Daten
        Dim SqlCmd As SqlCommand = AdrConnect.SqlConnector.CreateSqlCommand()
        ' Constant sample row whose column names and order mirror the SELECT list in
        ' DruckStatistik, so a form built on this sample finds the same fields when real data is
        ' printed. The constants are selected with TOP 1 FROM Adressen, so the table has one row
        ' when Adressen has at least one record and no row when Adressen is empty.
        SqlCmd.CommandText = "SELECT TOP 1 " _
        & "1 As AdrGruppe, 10889 As AdrNummer, '11.05.2011' As Datum, 'RE2011890' As RechNr, " _
        & "124.89 As Brutto, 'Bemerkungstext' As Bemerkung, 102.30 As Netto, " _
        & " 88.50 As Offen, '18.05.2011' As Fällig, 1 As Mahnstufe, 'Regierechnung' AS Art, " _
        & " 'V20110078' As VorgangsNr, 10887 As FremdNr, 12 As Ziel, 0 As Überfällig, 1025 As StatistID, 1 As Quelle " _
        & " FROM Adressen"
        ' The query result becomes the only table of the data set that is passed as the position
        ' data.
        Dim DtData As DataTable = AdrConnect.SqlConnector.GetData(SqlCmd)
        Dim DsData As New DataSet()
        DsData.Tables.Add(DtData)

        Dim OC As clsCreateFormulartyp = New clsCreateFormulartyp()
        ' Passes the sample header and data sets to CreateFormularTyp together with form type
        ' 6300, the template file path, a dotted key, a display title and the label of the first
        ' template. DruckStatistik later uses the same 6300, so the two numbers must agree.
        OC.CreateFormularTyp(SqlConnect.GetSqlCon, 6300, 1, 2, _
        "$Daten$Formular\AdressenStatistik.lst", _
        "Adressen.Statistik", "Adressen Statistik", "1.Vorlage", DsKopf, DsData)

        Return True

    End Function

    ''' <summary>
    ''' Builds the one-row header table for the Statistik form from an address and its sums. Both
    ''' the sample definition and every real print go through here, so the header always has the
    ''' same 23 columns. Values are added by position through Rows.Add with an Object array, so the
    ''' array order must match the order of the Columns.Add calls. Inserting a column without
    ''' inserting its value at the same index shifts every later value into the wrong column or
    ''' fails the type conversion.
    ''' </summary>
    Private Function CreateKopfDataSet_Statistik(ByVal nAdr As Adresse, ByVal nAdrStatistikSummen As AdrStatistikSummen) As DataSet

        Dim DsKopf As New DataSet()

        Dim DtKopf As New DataTable()
        ' AdrGruppe is typed Byte, so the group value must lie between 0 and 255 or Rows.Add
        ' rejects the row.
        DtKopf.Columns.Add("AdrGruppe", GetType(Byte))
        DtKopf.Columns.Add("AdrNummer", GetType(Integer))
        'Adressdaten
        DtKopf.Columns.Add("AdrAnrede", GetType(String))
        DtKopf.Columns.Add("AdrSuchName", GetType(String))
        DtKopf.Columns.Add("AdrName1", GetType(String))
        DtKopf.Columns.Add("AdrName2", GetType(String))
        DtKopf.Columns.Add("AdrStraße", GetType(String))
        DtKopf.Columns.Add("AdrLand", GetType(String))
        DtKopf.Columns.Add("AdrPLZ", GetType(String))
        DtKopf.Columns.Add("AdrOrt", GetType(String))
        ' The eight sums are Decimal columns. The DataTable converts each supplied value to
        ' Decimal when the row is added, so a value that cannot be converted makes Rows.Add throw.
        DtKopf.Columns.Add("SummeNettoEigen", GetType(Decimal))
        DtKopf.Columns.Add("SummeNettoFremd", GetType(Decimal))
        DtKopf.Columns.Add("SummeBruttoEigen", GetType(Decimal))
        DtKopf.Columns.Add("SummeBruttoFremd", GetType(Decimal))
        DtKopf.Columns.Add("SummeOffenEigen", GetType(Decimal))
        DtKopf.Columns.Add("SummeOffenFremd", GetType(Decimal))
        DtKopf.Columns.Add("SummeFälligEigen", GetType(Decimal))
        DtKopf.Columns.Add("SummeFälligFremd", GetType(Decimal))
        DtKopf.Columns.Add("AnzahlEigen", GetType(Integer))
        DtKopf.Columns.Add("AnzahlFremd", GetType(Integer))
        'Zusatzdaten unten
        DtKopf.Columns.Add("DGV_JahresUmsatz", GetType(Decimal))
        ' UmsatzJahre is declared Decimal although the sample sets a whole count; a value of 3
        ' reaches the form as Decimal 3.
        DtKopf.Columns.Add("UmsatzJahre", GetType(Decimal))
        DtKopf.Columns.Add("DGV_Mahnstufe", GetType(Decimal))

        ' Exactly one row is added, so the header always holds a single record. With a Nothing
        ' address or sums object, the property reads throw before any row exists.
        DtKopf.Rows.Add(New Object() _
        {nAdr.Gruppe, nAdr.Nummer, _
         nAdr.Anrede, nAdr.SuchName, nAdr.Name1, nAdr.Name2, nAdr.Strasse, nAdr.Land, nAdr.PLZ, nAdr.Ort, _
         nAdrStatistikSummen.SummeNettoEigen, nAdrStatistikSummen.SummeNettoFremd, nAdrStatistikSummen.SummeBruttoEigen, nAdrStatistikSummen.SummeBruttoFremd, _
         nAdrStatistikSummen.SummeOffenEigen, nAdrStatistikSummen.SummeOffenFremd, nAdrStatistikSummen.SummeFälligEigen, nAdrStatistikSummen.SummeFälligFremd, _
         nAdrStatistikSummen.AnzahlEigen, nAdrStatistikSummen.SummeFälligFremd, _
         nAdrStatistikSummen.DGV_JahresUmsatz, nAdrStatistikSummen.UmsatzJahre, nAdrStatistikSummen.DGV_Mahnstufe _
        })

        DsKopf.Tables.Add(DtKopf)

        Return DsKopf

    End Function

#End Region

#Region "Druck der Statistik (eine Adresse)"

    ''' <summary>
    ''' Prints the statistics of one address for a date range. It opens a print object in preview or
    ''' print mode, then delegates to DruckStatistik, which queries the matching statistic rows and
    ''' adds them as one document. The sums are used exactly as the caller supplies them and are not
    ''' recomputed from the queried rows.
    ''' </summary>
    Public Function Drucken_Statistik(ByVal nVorschau As Boolean, _
    ByVal nAdr As Adresse, _
    ByVal nAdrStatistikSummen As AdrStatistikSummen, _
    ByVal nDatumEingrenzung As DateRange, _
    ByVal nVorlageNr As Integer) As Boolean

        ' IIf picks preview mode when nVorschau is True and print mode otherwise. The data path
        ' and the local path from App.ProgPfad go into the same constructor; every print method
        ' below opens its print object this way.
        Dim objD As New clsDruckAllgemein( _
        IIf(nVorschau, clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Vorschau, clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Drucken), _
        App.ProgPfad.DatenPfad, App.ProgPfad.LokalerPfad)

        DruckStatistik(objD, nVorschau, nAdr, nAdrStatistikSummen, nDatumEingrenzung, nVorlageNr)

    End Function

    ''' <summary>
    ''' Prints one statistics document per address in the batch selection, all added to one shared
    ''' print object. Addresses come from AdrAuswahlStapel rows with Auswahl=1 for this computer,
    ''' optionally ordered by one or two sort keys. For each address, GetAdrStatistikSummen computes
    ''' the sums over the same date range that DruckStatistik uses to filter rows. Returns False
    ''' without creating a print object when the selection query yields no table or no rows.
    ''' </summary>
    Public Function Drucken_StatistikStapel(ByVal nVorschau As Boolean, _
                                            ByVal nVorlageNr As Integer, _
                                            ByVal nDruckSortierung As DruckSortierung, _
                                            ByVal nDatumEingrenzung As DateRange) As Boolean

        ' Runs before the selection is read, so the query below sees AdrAuswahlStapel as
        ' LoadAdressenStatistikStapel leaves it.
        LoadAdressenStatistikStapel()

        Dim SqlCmd As SqlCommand = AdrConnect.SqlConnector.CreateSqlCommand()
        ' The address fields are read from the selection table itself, not from Adressen. The
        ' printed header therefore shows whatever AdrAuswahlStapel holds for each selected
        ' address.
        Dim SqlStr As String = "SELECT Nummer, Gruppe, Anrede, SuchName, Name1, Name2, Straße, Land, PLZ, Ort" _
        & " FROM AdrAuswahlStapel WHERE Auswahl=1 AND RechnerId=@RechnerId"
        ' Sorting is optional: with nDruckSortierung Nothing, no ORDER BY is added and the
        ' database chooses the row order. The field name is put in square brackets after every
        ' closing bracket is doubled, so a name like Ort]x becomes [Ort]]x] and stays one
        ' identifier. The direction is appended through the enum's ToString, which yields ASC or
        ' DESC.
        If (Not nDruckSortierung Is Nothing) Then
            SqlStr = SqlStr & " ORDER BY AdrAuswahlStapel.[" & Replace(nDruckSortierung.SortFeldName, "]", "]]") & "] " & nDruckSortierung.SortRichtung.ToString
            ' A second key is appended after a comma only when both second-key checks report a
            ' non-empty value; otherwise ordering uses the first key alone.
            If (Not UtilString.IsStringLeer(nDruckSortierung.SortFeldName2) _
               AndAlso Not UtilString.IsStringLeer(nDruckSortierung.SortRichtung2)) Then
                SqlStr = SqlStr & ", AdrAuswahlStapel.[" & Replace(nDruckSortierung.SortFeldName2, "]", "]]") & "] " & nDruckSortierung.SortRichtung2.ToString
            End If
        End If

        SqlCmd.CommandText = SqlStr
        ' @RechnerId limits the selection to rows stored under the id that GetSqlComputerId
        ' returns; rows filed under other computer ids are ignored.
        SqlCmd.Parameters.AddWithValue("@RechnerId", AdrConnect.SqlConnector.GetSqlComputerId)
        Dim DtAdr As DataTable = AdrConnect.SqlConnector.GetData(SqlCmd)

        ' A missing or empty result ends the method here, so no print object is opened and nothing
        ' is printed.
        If DtAdr Is Nothing OrElse DtAdr.Rows.Count <= 0 Then
            Return False
        Else
            Dim objD As New clsDruckAllgemein( _
            IIf(nVorschau, clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Vorschau, clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Drucken), _
            App.ProgPfad.DatenPfad, App.ProgPfad.LokalerPfad)

            'Daten Datensatz
            Dim Adr As Adresse
            ' The same range object goes to GetAdrStatistikSummen and to DruckStatistik. The
            ' header sums and the listed rows are therefore requested for one and the same period.
            Dim DatumEingrenzung As DateRange = nDatumEingrenzung
            ' Every selected address adds its own document to the single objD, in the order the
            ' query returned the rows.
            For Each DrAdr As DataRow In DtAdr.Rows
                If (Not DrAdr Is Nothing) Then
                    ' A fresh Adresse is filled from the row's ten columns; these are the fields
                    ' the header builder and the statistics query read.
                    Adr = New Adresse
                    Adr.Nummer = UtilInt.NZ(DrAdr("Nummer"))
                    Adr.Gruppe = UtilInt.NZ(DrAdr("Gruppe"))
                    Adr.Anrede = UtilString.NZ(DrAdr("Anrede"))
                    Adr.SuchName = UtilString.NZ(DrAdr("SuchName"))
                    Adr.Name1 = UtilString.NZ(DrAdr("Name1"))
                    Adr.Name2 = UtilString.NZ(DrAdr("Name2"))
                    Adr.Strasse = UtilString.NZ(DrAdr("Straße"))
                    Adr.Land = UtilString.NZ(DrAdr("Land"))
                    Adr.PLZ = UtilString.NZ(DrAdr("PLZ"))
                    Adr.Ort = UtilString.NZ(DrAdr("Ort"))
                    ' The sums are computed per address right before its document is built, which
                    ' costs one extra computation for each selected row.
                    DruckStatistik(objD, nVorschau, Adr, Adr.GetAdrStatistikSummen(DatumEingrenzung), DatumEingrenzung, nVorlageNr)
                End If
            Next
        End If

    End Function

    ''' <summary>
    ''' Queries the statistic entries of one address within the date range, newest first. It builds
    ''' the header from the given address and sums, and adds both as a Statistik document (6300) to
    ''' the supplied print object. Both date bounds are inclusive. The method opens no print object
    ''' of its own, which lets the batch method collect many addresses in one objD.
    ''' </summary>
    Private Function DruckStatistik(ByVal objD As clsDruckAllgemein, _
    ByVal nVorschau As Boolean, _
    ByVal nAdr As Adresse, _
    ByVal nAdrStatistikSummen As AdrStatistikSummen, _
    ByVal nDatumEingrenzung As DateRange, _
    ByVal nVorlageNr As Integer) As Boolean

        Dim SqlCmd As SqlCommand = AdrConnect.SqlConnector.CreateSqlCommand()
        ' Style 104 in Convert turns the date into dd.mm.yyyy text, for example 2011-05-11 becomes
        ' 11.05.2011, the same text form as the sample row's Datum. Aliases such as RechNr, Offen,
        ' FremdNr and Ziel rename view columns to the names the form type was defined with. Art
        ' comes from a database function applied to VorgangsTyp.
        SqlCmd.CommandText = _
        "SELECT AdrGruppe, AdrNummer, Convert(varchar(10), Datum, 104) As Datum, RechnungsNr As RechNr, " _
        & "Brutto, Bezeichnung As Bemerkung, Netto, " _
        & " Offen1 As Offen, Fällig, " _
        & " Mahnstufe, dbo.AB_GetStringFromStatus(VorgangsTyp) AS Art, " _
        & " VorgangsNr, VerrechnungMit_AdrNummer As FremdNr, Zahlziel As Ziel, Überfällig, StatistID, Quelle " _
        & " FROM AdressenStatistikView" _
        & " WHERE AdrGruppe=@Gruppe " _
        & " AND AdrNummer=@Nummer " _
        & " AND (Datum >= @VonDatum AND Datum <= @BisDatum) " _
        & " ORDER BY AdressenStatistikView.Datum DESC"
        ' The address and both range bounds are bound as parameters rather than written into the
        ' statement text.
        SqlCmd.Parameters.AddWithValue("@Gruppe", nAdr.Gruppe)
        SqlCmd.Parameters.AddWithValue("@Nummer", nAdr.Nummer)
        SqlCmd.Parameters.AddWithValue("@VonDatum", nDatumEingrenzung.Von)
        SqlCmd.Parameters.AddWithValue("@BisDatum", nDatumEingrenzung.Bis)
        Dim DTDocs As DataTable = AdrConnect.SqlConnector.GetData(SqlCmd)

        'Kopf Datensatz
        Dim DsKopf As DataSet = CreateKopfDataSet_Statistik(nAdr, nAdrStatistikSummen)

        'Daten Datensatz
        Dim DsDocs As New DataSet()
        DsDocs.Tables.Add(DTDocs)

        ' Form type 6300 must match CreateFormulartyp_Statistik. nVorlageNr is passed through
        ' unchanged, and the title string is given both to the provider and to AddDocument.
        objD.AddDocument(New clsAllgemeinerLLDatenProvider(6300, nVorlageNr, DsKopf, DsDocs, "Adressen Statistik"), "Adressen Statistik")

    End Function

#End Region

#Region "Formulartyp 'TelefonListe'"

    ''' <summary>
    ''' Defines the Telefonliste form type (6310). Its header holds only a list title, and its
    ''' constant one-row sample has columns that mirror those DruckTelefonListe selects from
    ''' Adressen. Returns True whenever CreateFormularTyp completes without throwing.
    ''' </summary>
    Public Function CreateFormulartyp_TelefonListe() As Boolean

        'Die Schritte zum Festlegen eines Druck-Formulartypen:
        '1. Spalten-Definitionen (= KopfDatensatz) und Daten (= PositionsDatensatz) festlegen

        '2. Ein Beispiel DataSet = Vorlage definieren und übergeben:

        '2.1 Dokument-KopfDatensatz
        Dim DsKopf As DataSet = CreateKopfDataSet_TelefonListe("Telefonliste")

        '2.2 Daten-Daten
        Dim SqlCmd As SqlCommand = AdrConnect.SqlConnector.CreateSqlCommand()
        ' Sample column names follow DruckTelefonListe's aliases, for example Mobil, which the
        ' real query produces from Adressen.Handy. With an empty Adressen table the sample has no
        ' row.
        SqlCmd.CommandText = "SELECT TOP 1 " _
        & "10889 As AdrNummer, 1 As AdrGruppe, 'Müller' As SuchName, 'Müller, Thomas' As Name1, 'Thomas Müller' As Name2, " _
        & " '97076' As PLZ, 'Würzburg' As Ort, 'Hauptstraße 12' As Straße, 'D' As Land, '0000 100100' As Telefon, '0000 1001030' As Fax, " _
        & " '0000 20020030' As Mobil" _
        & " FROM Adressen "
        Dim DtData As DataTable = AdrConnect.SqlConnector.GetData(SqlCmd)
        Dim DsData As New DataSet()
        DsData.Tables.Add(DtData)

        Dim OC As clsCreateFormulartyp = New clsCreateFormulartyp()
        OC.CreateFormularTyp(SqlConnect.GetSqlCon, 6310, 1, 2, "$Daten$Formular\AdressenTelefonliste.lst", "Adressen.Telefonliste", _
        "Adressen Telefonliste", "1.Vorlage", DsKopf, DsData)

        Return True

    End Function

    ''' <summary>
    ''' Builds a header table with one string column, Listenbezeichnung, and one row holding the
    ''' given title. DruckKurzListe also calls it, passing its own title.
    ''' </summary>
    Private Function CreateKopfDataSet_TelefonListe(ByVal nListenBezeichnung As String) As DataSet

        Dim DsKopf As New DataSet()

        Dim DtKopf As New DataTable()

        DtKopf.Columns.Add("Listenbezeichnung", GetType(String))

        DtKopf.Rows.Add(New Object() _
        {nListenBezeichnung})

        DsKopf.Tables.Add(DtKopf)

        Return DsKopf

    End Function

#End Region

#Region "Druck der Telefonliste (Stapel/eine Adresse)"

    ''' <summary>
    ''' Batch entry: passing Nothing as the address makes DruckTelefonListe read the whole selection
    ''' of this computer, sorted by nDruckSortierung when that is set.
    ''' </summary>
    Public Function Drucken_TelefonListeStapel(ByVal nVorschau As Boolean, _
    ByVal nVorlageNr As Integer, _
    ByVal nDruckSortierung As DruckSortierung) As Boolean

        Return DruckTelefonListe(Nothing, nVorschau, nVorlageNr, nDruckSortierung)

    End Function

    ''' <summary>
    ''' Single-address entry: no sort order is passed, and the query filters on the number and group
    ''' of nAdr.
    ''' </summary>
    Public Function Drucken_TelefonListe(ByVal nAdr As Adresse, ByVal nVorschau As Boolean, ByVal nVorlageNr As Integer) As Boolean

        Return DruckTelefonListe(nAdr, nVorschau, nVorlageNr)

    End Function

    ''' <summary>
    ''' Builds the phone-list query either for the batch selection or for one address, then prints
    ''' one Telefonliste document (6310) under a fixed Telefonliste header. Unlike the statistics
    ''' batch, all returned addresses land in a single document rather than one document per
    ''' address. Returns True in every completed case, including when the query returns no rows.
    ''' </summary>
    Private Function DruckTelefonListe(ByVal nAdr As Adresse, _
    ByVal nVorschau As Boolean, _
    ByVal nVorlageNr As Integer, _
    Optional ByVal nDruckSortierung As DruckSortierung = Nothing) As Boolean

        Dim SqlCmd As SqlCommand = AdrConnect.SqlConnector.CreateSqlCommand()

        SqlCmd.CommandText = " SELECT Adressen.Nummer As AdrNummer, Adressen.Gruppe As AdrGruppe, Adressen.Suchname, Adressen.Name1, Adressen.Name2, " _
        & "  Adressen.PLZ, Adressen.Ort, Adressen.Straße, Adressen.Land, Adressen.Telefon, Adressen.Fax, Adressen.Handy As Mobil " _
        & "  FROM Adressen " _
        & " "
        ' Nothing selects batch mode. The inner join keeps only Adressen rows that have a matching
        ' AdrAuswahlStapel row with Auswahl=1 for this computer. The sort fields are looked up in
        ' AdrAuswahlStapel, not in Adressen.
        If (nAdr Is Nothing) Then
            SqlCmd.CommandText = SqlCmd.CommandText & " INNER JOIN AdrAuswahlStapel ON AdrAuswahlStapel.Nummer=Adressen.Nummer AND AdrAuswahlStapel.Gruppe=Adressen.Gruppe " _
            & "  WHERE AdrAuswahlStapel.RechnerId=@RechnerId AND AdrAuswahlStapel.Auswahl=1 "
            ' Same ORDER BY construction as in Drucken_StatistikStapel: the bracketed field name
            ' with doubled closing brackets, then ASC or DESC, and an optional second key.
            If (Not nDruckSortierung Is Nothing) Then
                SqlCmd.CommandText = SqlCmd.CommandText & " ORDER BY AdrAuswahlStapel.[" & Replace(nDruckSortierung.SortFeldName, "]", "]]") & "] " & nDruckSortierung.SortRichtung.ToString
                If (Not UtilString.IsStringLeer(nDruckSortierung.SortFeldName2) _
                   AndAlso Not UtilString.IsStringLeer(nDruckSortierung.SortRichtung2)) Then
                    SqlCmd.CommandText = SqlCmd.CommandText & ", AdrAuswahlStapel.[" & Replace(nDruckSortierung.SortFeldName2, "]", "]]") & "] " & nDruckSortierung.SortRichtung2.ToString
                End If
            End If
        Else
            ' Single-address mode filters by number and group; nDruckSortierung has no effect in
            ' this branch.
            SqlCmd.CommandText = SqlCmd.CommandText & " WHERE Adressen.Nummer=@Nummer AND Adressen.Gruppe=@Gruppe " _
             & " "
            SqlCmd.Parameters.AddWithValue("@Nummer", nAdr.Nummer)
            SqlCmd.Parameters.AddWithValue("@Gruppe", nAdr.Gruppe)
        End If
        ' Added in both branches; only the batch statement refers to @RechnerId.
        SqlCmd.Parameters.AddWithValue("@RechnerId", AdrConnect.SqlConnector.GetSqlComputerId)

        Dim DTDocs As DataTable = AdrConnect.SqlConnector.GetData(SqlCmd)

        'Kopf Datensatz
        Dim DsKopf As DataSet = CreateKopfDataSet_TelefonListe("Telefonliste")

        'Daten Datensatz
        Dim DsDocs As New DataSet()
        DsDocs.Tables.Add(DTDocs)

        ' The print object is created here for each call rather than passed in, so every call
        ' prints or previews on its own.
        Dim objD As New clsDruckAllgemein( _
        IIf(nVorschau, clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Vorschau, clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Drucken), _
        App.ProgPfad.DatenPfad, App.ProgPfad.LokalerPfad)

        objD.AddDocument(New clsAllgemeinerLLDatenProvider(6310, nVorlageNr, DsKopf, DsDocs, "Adressen Telefonliste"), "Adressen Telefonliste")

        Return True

    End Function

#End Region

#Region "Formulartyp 'Datenblatt'"

    ''' <summary>
    ''' Builds a fixed sample text shaped like a bordered table, with a header row and two value
    ''' rows, one line per vbNewLine. CreateFormulartyp_Datenblatt uses it as the sample content of
    ''' the Ausstattungen column. The text contains no single quote, which keeps it intact when it
    ''' is concatenated into an SQL string literal.
    ''' </summary>
    Private Function GetAusstattungenText() As String
        Dim Text As String = ""
        Text = Text & " ______________________________________________________________________________ " & vbNewLine
        Text = Text & "|Feld1     |Feld2              |Feld3                 |Feld4                   |" & vbNewLine
        Text = Text & " ¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯" & vbNewLine
        Text = Text & "|Wert1     |Wert2              |Wert3                 |Wert4                   |" & vbNewLine
        Text = Text & "|Wert1     |Wert2              |Wert3                 |Wert4                   |" & vbNewLine
        Text = Text & " ¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯¯ " & vbNewLine
        Return Text
    End Function

    ''' <summary>
    ''' Defines the Datenblatt form type (6320). Unlike Statistik, the header is not built by
    ''' CreateKopfDataSet_Datenblatt but taken directly from a one-row constant query. Its column
    ''' aliases must therefore stay identical to the columns CreateKopfDataSet_Datenblatt declares.
    ''' The data part is a sample contact row with the same aliases DruckDatenblatt selects. Returns
    ''' True whenever CreateFormularTyp completes without throwing.
    ''' </summary>
    Public Function CreateFormulartyp_Datenblatt() As Boolean

        Dim AusstattungText As String = GetAusstattungenText()

        'Die Schritte zum Festlegen eines Druck-Formulartypen:
        '1. Spalten-Definitionen (= KopfDatensatz) und Daten (= PositionsDatensatz) festlegen

        '2. Ein Beispiel DataSet = Vorlage definieren und übergeben:

        '2.1 Dokument-KopfDatensatz
        Dim DtDocs As DataTable = AdrConnect.SqlConnector.GetData( _
        "SELECT TOP 1 " _
        & "10889 As AdrNummer, 1 As AdrGruppe, 3 As Untergruppe, 'Kunde' As UntergruppeText, 'Müller' As Suchname, 'Müller, Thomas' As Name1, 'Thomas Müller' As Name2, " _
        & "  '97076' As PLZ, 'Würzburg' As Ort, 'Hauptstraße 12' As Straße, 'D' As Land, '0000 100100' As Telefon, '0000 1001030' As Fax, '0000 20020030' As Mobil, " _
        & " 'Familie Müller' As Name3, 'mueller@mail.example' As eMail, 'www.firma.example' As Website, 'Herr' As Anrede, 'Müller Verwalter' As zuHänden, 'Sparkasse' As [Konto.Bankname], '432267890' As [Konto.BankKontoNummer], " _
        & " '79050000' As [Konto.BLZ], 'SPAKDE55001' As [Konto.BIC], 'DE0179050000432267890' As [Konto.IBAN], 'Thomas Müller' As [Konto.KontoInhaber], " _
        & "  1 As [Konto.Bankeinzug], 'Bearbeiter1' As Bearbeiter, '07.10.2011' As Anlagedatum, " _
        & "  'Sehr geehrte Damen und Herren, ' As Briefanrede, 1 As Fahrtzone, 'Neukunde im System' As InterneBemerkung, 'Bitte Daten nachprüfen.' As ExterneBemerkung, " _
        & "  '10845' As FibuKontonummer, '8010' As GegenKonto, 1 As Markiert, 1 As MwSt, 19 As MwStSatz, " _
        & "  '01' As SchlussTextNummer, 1 As [Zahlung.Mahnen], " _
        & "  35 As [Zahlung.Projekt_Zahlungsziel], 10 As [Zahlung.Projekt_Skontoziel], " _
        & " 2 As [Zahlung.Projekt_Skontosatz], 30 As [Zahlung.Regie_Zahlungsziel], " _
        & " 8 As [Zahlung.Regie_Skontoziel], 3 As [Zahlung.Regie_Skontosatz], " _
        & " 1 As [Bonität.Stufe], 'Zahlt immer pünktlich' As [Bonität.Bezeichnung], 1 As [Bonität.Ampelfarbe], " _
        & "  'FreiesFeld1' As [Userdef.Bezeichnung1], 'FreiesFeld2' As [Userdef.Bezeichnung2], 'FreiesFeld3' As [Userdef.Bezeichnung3], " _
        & " 'FreiesFeld4' As [Userdef.Bezeichnung4], 'FreiesFeld5' As [Userdef.Bezeichnung5], 'FreiesFeld6' As [Userdef.Bezeichnung6], " _
        & " 'FreiesFeld7' As [Userdef.Bezeichnung7], 'FreiesFeld8' As [Userdef.Bezeichnung8], 'FreiesFeld9' As [Userdef.Bezeichnung9], " _
        & " 'FreiesFeld10' As [Userdef.Bezeichnung10], 'FreiesFeld11' As [Userdef.Bezeichnung11], 'FreiesFeld12' As [Userdef.Bezeichnung12], " _
        & " 'FreierText1' As [Userdef.Wert1], 'FreierText2' As [Userdef.Wert2], 'FreierText3' As [Userdef.Wert3], " _
        & " 'FreierText4' As [Userdef.Wert4], 'FreierText5' As [Userdef.Wert5], 'FreierText6' As [Userdef.Wert6], " _
        & " 'FreierText7' As [Userdef.Wert7], 'FreierText8' As [Userdef.Wert8], 'FreierText9' As [Userdef.Wert9], " _
        & " 'FreierText10' As [Userdef.Wert10], 'FreierDatumText11' As [Userdef.Wert11], 'FreierDatumText12' As [Userdef.Wert12], " _
        & " '" & AusstattungText & "' As Ausstattungen " _
        & " FROM Adressen ")
        ' The sample header table comes straight from the GetData call above. That includes an
        ' Ausstattungen column whose value is the GetAusstattungenText sample, spliced into the
        ' statement between single quotes.
        Dim DsKopf As New DataSet()
        DsKopf.Tables.Add(DtDocs)

        '2.2 Daten-Daten
        Dim SqlCmd As SqlCommand = AdrConnect.SqlConnector.CreateSqlCommand()
        ' Sample contact row. Kontakt.Kontakte_LetzteZeile = 1 matches the value DruckDatenblatt
        ' puts on the closing row it appends after the real contacts.
        SqlCmd.CommandText = " SELECT TOP 1 " _
        & " 4 As [Kontakt.Kontakte_TypID], 'E-Mail' As [Kontakt.Kontakte_Typ], " _
        & "  'Herr Müller' As [Kontakt.Kontakte_Bezeichnung], 'mueller@mail.example' As [Kontakt.Kontakte_Wert], 1 As [Kontakt.Kontakte_LetzteZeile]" _
        & " FROM Adressen "
        Dim DtData As DataTable = AdrConnect.SqlConnector.GetData(SqlCmd)
        Dim DsData As New DataSet()
        DsData.Tables.Add(DtData)

        Dim OC As clsCreateFormulartyp = New clsCreateFormulartyp()
        OC.CreateFormularTyp(SqlConnect.GetSqlCon, 6320, 1, 2, "$Daten$Formular\AdressenDatenblatt.lst", "Adressen.Datenblatt", "Adressen Datenblatt", "1.Vorlage", DsKopf, DsData)

        Return True

    End Function

    ''' <summary>
    ''' Copies one address row, as returned by GetDatenblattKopfdaten, into a freshly typed one-row
    ''' header table. Every value is read from drAdr by column name, so the query's aliases must
    ''' include each name used here; a missing column makes the DataRow indexer throw an
    ''' ArgumentException. Values are added by position, so the array must follow the order of the
    ''' Columns.Add calls exactly.
    ''' </summary>
    Private Function CreateKopfDataSet_Datenblatt(ByVal drAdr As DataRow) As DataSet

        Dim DsKopf As New DataSet()

        Dim DtKopf As New DataTable()
        ' These column types decide how the form sees each field: flags and counts are Integer,
        ' rates are Double, and dates such as Anlagedatum arrive as text already formatted as
        ' dd.mm.yyyy by the query.
        DtKopf.Columns.Add("AdrGruppe", GetType(Byte))
        DtKopf.Columns.Add("AdrNummer", GetType(Integer))
        DtKopf.Columns.Add("Untergruppe", GetType(Integer))
        DtKopf.Columns.Add("UntergruppeText", GetType(String))
        DtKopf.Columns.Add("Anrede", GetType(String))
        DtKopf.Columns.Add("SuchName", GetType(String))
        DtKopf.Columns.Add("Name1", GetType(String))
        DtKopf.Columns.Add("Name2", GetType(String))
        DtKopf.Columns.Add("Straße", GetType(String))
        DtKopf.Columns.Add("Land", GetType(String))
        DtKopf.Columns.Add("PLZ", GetType(String))
        DtKopf.Columns.Add("Ort", GetType(String))
        DtKopf.Columns.Add("Telefon", GetType(String))
        DtKopf.Columns.Add("Fax", GetType(String))
        DtKopf.Columns.Add("Mobil", GetType(String))
        DtKopf.Columns.Add("Name3", GetType(String))
        DtKopf.Columns.Add("eMail", GetType(String))
        DtKopf.Columns.Add("Website", GetType(String))
        DtKopf.Columns.Add("zuHänden", GetType(String))
        DtKopf.Columns.Add("Konto.Bankname", GetType(String))
        DtKopf.Columns.Add("Konto.BankKontoNummer", GetType(String))
        DtKopf.Columns.Add("Konto.BLZ", GetType(String))
        DtKopf.Columns.Add("Konto.BIC", GetType(String))
        DtKopf.Columns.Add("Konto.IBAN", GetType(String))
        DtKopf.Columns.Add("Konto.KontoInhaber", GetType(String))
        DtKopf.Columns.Add("Konto.Bankeinzug", GetType(Integer))
        DtKopf.Columns.Add("Bearbeiter", GetType(String))
        DtKopf.Columns.Add("Anlagedatum", GetType(String))
        DtKopf.Columns.Add("Briefanrede", GetType(String))
        DtKopf.Columns.Add("Fahrtzone", GetType(Integer))
        DtKopf.Columns.Add("InterneBemerkung", GetType(String))
        DtKopf.Columns.Add("ExterneBemerkung", GetType(String))
        DtKopf.Columns.Add("FibuKontonummer", GetType(String))
        DtKopf.Columns.Add("GegenKonto", GetType(String))
        DtKopf.Columns.Add("Markiert", GetType(Integer))
        DtKopf.Columns.Add("MwSt", GetType(Integer))
        DtKopf.Columns.Add("MwStSatz", GetType(Double))
        DtKopf.Columns.Add("SchlussTextNummer", GetType(String))
        DtKopf.Columns.Add("Zahlung.Mahnen", GetType(Integer))
        DtKopf.Columns.Add("Zahlung.Projekt_Zahlungsziel", GetType(Integer))
        DtKopf.Columns.Add("Zahlung.Projekt_Skontoziel", GetType(Integer))
        DtKopf.Columns.Add("Zahlung.Projekt_Skontosatz", GetType(Double))
        DtKopf.Columns.Add("Zahlung.Regie_Zahlungsziel", GetType(Integer))
        DtKopf.Columns.Add("Zahlung.Regie_Skontoziel", GetType(Integer))
        DtKopf.Columns.Add("Zahlung.Regie_Skontosatz", GetType(Double))
        DtKopf.Columns.Add("Bonität.Stufe", GetType(Integer))
        DtKopf.Columns.Add("Bonität.Bezeichnung", GetType(String))
        DtKopf.Columns.Add("Bonität.Ampelfarbe", GetType(Integer))
        DtKopf.Columns.Add("Userdef.Bezeichnung1", GetType(String))
        DtKopf.Columns.Add("Userdef.Bezeichnung2", GetType(String))
        DtKopf.Columns.Add("Userdef.Bezeichnung3", GetType(String))
        DtKopf.Columns.Add("Userdef.Bezeichnung4", GetType(String))
        DtKopf.Columns.Add("Userdef.Bezeichnung5", GetType(String))
        DtKopf.Columns.Add("Userdef.Bezeichnung6", GetType(String))
        DtKopf.Columns.Add("Userdef.Bezeichnung7", GetType(String))
        DtKopf.Columns.Add("Userdef.Bezeichnung8", GetType(String))
        DtKopf.Columns.Add("Userdef.Bezeichnung9", GetType(String))
        DtKopf.Columns.Add("Userdef.Bezeichnung10", GetType(String))
        DtKopf.Columns.Add("Userdef.Bezeichnung11", GetType(String))
        DtKopf.Columns.Add("Userdef.Bezeichnung12", GetType(String))
        DtKopf.Columns.Add("Userdef.Wert1", GetType(String))
        DtKopf.Columns.Add("Userdef.Wert2", GetType(String))
        DtKopf.Columns.Add("Userdef.Wert3", GetType(String))
        DtKopf.Columns.Add("Userdef.Wert4", GetType(String))
        DtKopf.Columns.Add("Userdef.Wert5", GetType(String))
        DtKopf.Columns.Add("Userdef.Wert6", GetType(String))
        DtKopf.Columns.Add("Userdef.Wert7", GetType(String))
        DtKopf.Columns.Add("Userdef.Wert8", GetType(String))
        DtKopf.Columns.Add("Userdef.Wert9", GetType(String))
        DtKopf.Columns.Add("Userdef.Wert10", GetType(String))
        DtKopf.Columns.Add("Userdef.Wert11", GetType(String))
        DtKopf.Columns.Add("Userdef.Wert12", GetType(String))
        DtKopf.Columns.Add("Ausstattungen", GetType(String))

        ' The flag columns Konto.Bankeinzug, Markiert and Zahlung.Mahnen go through Math.Abs, so a
        ' stored -1 becomes 1 and the header never shows a negative flag. All other integers are
        ' passed on as read.
        DtKopf.Rows.Add(New Object() _
        {UtilInt.NZ(drAdr("AdrGruppe")), UtilInt.NZ(drAdr("AdrNummer")), UtilInt.NZ(drAdr("Untergruppe")), UtilString.NZ(drAdr("UntergruppeText")), _
         UtilString.NZ(drAdr("Anrede")), UtilString.NZ(drAdr("SuchName")), UtilString.NZ(drAdr("Name1")), UtilString.NZ(drAdr("Name2")), UtilString.NZ(drAdr("Straße")), UtilString.NZ(drAdr("Land")), UtilString.NZ(drAdr("PLZ")), UtilString.NZ(drAdr("Ort")), UtilString.NZ(drAdr("Telefon")), UtilString.NZ(drAdr("Fax")), UtilString.NZ(drAdr("Mobil")), UtilString.NZ(drAdr("Name3")), UtilString.NZ(drAdr("eMail")), UtilString.NZ(drAdr("Website")), UtilString.NZ(drAdr("zuHänden")), _
         UtilString.NZ(drAdr("Konto.Bankname")), UtilString.NZ(drAdr("Konto.BankKontoNummer")), UtilString.NZ(drAdr("Konto.BLZ")), UtilString.NZ(drAdr("Konto.BIC")), UtilString.NZ(drAdr("Konto.IBAN")), UtilString.NZ(drAdr("Konto.KontoInhaber")), _
         Math.Abs(UtilInt.NZ(drAdr("Konto.Bankeinzug"))), UtilString.NZ(drAdr("Bearbeiter")), UtilString.NZ(drAdr("Anlagedatum")), UtilString.NZ(drAdr("Briefanrede")), UtilInt.NZ(drAdr("Fahrtzone")), UtilString.NZ(drAdr("InterneBemerkung")), UtilString.NZ(drAdr("ExterneBemerkung")), UtilString.NZ(drAdr("FibuKontonummer")), UtilString.NZ(drAdr("GegenKonto")), Math.Abs(UtilInt.NZ(drAdr("Markiert"))), UtilInt.NZ(drAdr("MwSt")), UtilDouble.NZ(drAdr("MwStSatz")), _
         UtilString.NZ(drAdr("SchlussTextNummer")), Math.Abs(UtilInt.NZ(drAdr("Zahlung.Mahnen"))), UtilInt.NZ(drAdr("Zahlung.Projekt_Zahlungsziel")), UtilInt.NZ(drAdr("Zahlung.Projekt_Skontoziel")), UtilDouble.NZ(drAdr("Zahlung.Projekt_Skontosatz")), UtilInt.NZ(drAdr("Zahlung.Regie_Zahlungsziel")), UtilInt.NZ(drAdr("Zahlung.Regie_Skontoziel")), UtilDouble.NZ(drAdr("Zahlung.Regie_Skontosatz")), _
         UtilInt.NZ(drAdr("Bonität.Stufe")), UtilString.NZ(drAdr("Bonität.Bezeichnung")), UtilInt.NZ(drAdr("Bonität.Ampelfarbe")), _
         UtilString.NZ(drAdr("Userdef.Bezeichnung1")), UtilString.NZ(drAdr("Userdef.Bezeichnung2")), UtilString.NZ(drAdr("Userdef.Bezeichnung3")), UtilString.NZ(drAdr("Userdef.Bezeichnung4")), UtilString.NZ(drAdr("Userdef.Bezeichnung5")), UtilString.NZ(drAdr("Userdef.Bezeichnung6")), UtilString.NZ(drAdr("Userdef.Bezeichnung7")), UtilString.NZ(drAdr("Userdef.Bezeichnung8")), UtilString.NZ(drAdr("Userdef.Bezeichnung9")), UtilString.NZ(drAdr("Userdef.Bezeichnung10")), UtilString.NZ(drAdr("Userdef.Bezeichnung11")), UtilString.NZ(drAdr("Userdef.Bezeichnung12")), _
         UtilString.NZ(drAdr("Userdef.Wert1")), UtilString.NZ(drAdr("Userdef.Wert2")), UtilString.NZ(drAdr("Userdef.Wert3")), UtilString.NZ(drAdr("Userdef.Wert4")), UtilString.NZ(drAdr("Userdef.Wert5")), UtilString.NZ(drAdr("Userdef.Wert6")), UtilString.NZ(drAdr("Userdef.Wert7")), UtilString.NZ(drAdr("Userdef.Wert8")), UtilString.NZ(drAdr("Userdef.Wert9")), UtilString.NZ(drAdr("Userdef.Wert10")), UtilString.NZ(drAdr("Userdef.Wert11")), UtilString.NZ(drAdr("Userdef.Wert12")), _
         UtilString.NZ(drAdr("Ausstattungen")) _
        })

        DsKopf.Tables.Add(DtKopf)

        Return DsKopf

    End Function

#End Region

#Region "Druck der Datenblatt (Stapel/eine Adresse)"

    ''' <summary>
    ''' Prints one Datenblatt document per selected address, all in one print object bracketed by
    ''' StartDruckschleife and EndeDruckschleife. The address rows are loaded once with an empty
    ''' Ausstattungen column. When nAusstattDrucken is set, the equipment text is fetched per
    ''' address and written into that row before the row is copied into the header. Returns False
    ''' without printing when the selection is empty, and True after the loop otherwise.
    ''' </summary>
    Public Function Drucken_DatenblattStapel(ByVal nVorschau As Boolean, _
                                             ByVal nVorlageNr As Integer, _
                                             ByVal nDruckSortierung As DruckSortierung, _
                                             ByVal nAusstattDrucken As Boolean) As Boolean

        ' False is passed for nAusstattDrucken because a Nothing address gives no single address
        ' to fetch text for; the per-row step in the loop fills the column instead.
        Dim DtAdr As DataTable = GetDatenblattKopfdaten(Nothing, nDruckSortierung, False)
        If DtAdr Is Nothing OrElse DtAdr.Rows.Count <= 0 Then
            Return False
        Else
            Dim objD As New clsDruckAllgemein( _
            IIf(nVorschau, clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Vorschau, clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Drucken), _
            App.ProgPfad.DatenPfad, App.ProgPfad.LokalerPfad)

            'Daten Datensatz
            Dim Adr As Adresse
            Dim DatumEingrenzung As New DateRange(#12/31/1899#, #12/31/2999#)
            ' StartDruckschleife comes before the first AddDocument and EndeDruckschleife after
            ' the last. This is the only method here that brackets its documents that way, so any
            ' change to the loop must keep that order.
            objD.StartDruckschleife()
            ' One text provider in landscape format serves every address of the run.
            Dim AusstattungenDruckProvider As New KDAusstattungTextDruckProvider(KDAusstattungTextDruckProvider.DruckPapierFormatOption.Querformat)
            For Each DrAdr As DataRow In DtAdr.Rows
                If (Not DrAdr Is Nothing) Then
                    Adr = New Adresse
                    ' Only number and group are set on the Adresse; they are the two values
                    ' DruckDatenblatt's contact query binds.
                    Adr.Nummer = UtilInt.NZ(DrAdr("AdrNummer"))
                    Adr.Gruppe = UtilInt.NZ(DrAdr("AdrGruppe"))
                    If (nAusstattDrucken) Then
                        ' Overwrites the Ausstattungen value inside the loaded DataTable. This
                        ' must happen before CreateKopfDataSet_Datenblatt reads the row, otherwise
                        ' the header keeps the empty text.
                        DrAdr("Ausstattungen") = AusstattungenDruckProvider.GetAusstattungenDruckText(Adr)
                    End If
                    Dim DsKopf As DataSet = CreateKopfDataSet_Datenblatt(DrAdr)
                    DruckDatenblatt(objD, nVorschau, Adr, DsKopf, nVorlageNr)
                End If
            Next
            objD.EndeDruckschleife()
            Return True
        End If

    End Function

    ''' <summary>
    ''' Prints the Datenblatt of a single address. Here the equipment text is fetched inside
    ''' GetDatenblattKopfdaten, because the address is known up front. Only the first returned row
    ''' is used, and no print-loop calls surround the single document. Returns False when no row is
    ''' found.
    ''' </summary>
    Public Function Drucken_Datenblatt(ByVal nAdr As Adresse, ByVal nVorschau As Boolean, ByVal nVorlageNr As Integer, ByVal nAusstattDrucken As Boolean) As Boolean

        Dim DtAdr As DataTable = GetDatenblattKopfdaten(nAdr, Nothing, nAusstattDrucken)
        If DtAdr Is Nothing OrElse DtAdr.Rows.Count <= 0 Then
            Return False
        Else
            Dim objD As New clsDruckAllgemein( _
            IIf(nVorschau, clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Vorschau, clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Drucken), _
            App.ProgPfad.DatenPfad, App.ProgPfad.LokalerPfad)

            'Daten Datensatz
            Dim Adr As Adresse
            Dim DatumEingrenzung As New DateRange(#12/31/1899#, #12/31/2999#)
            Dim DrAdr As DataRow = DtAdr.Rows(0)
            If (Not DrAdr Is Nothing) Then
                Adr = New Adresse
                Adr.Nummer = UtilInt.NZ(DrAdr("AdrNummer"))
                Adr.Gruppe = UtilInt.NZ(DrAdr("AdrGruppe"))
                Dim DsKopf As DataSet = CreateKopfDataSet_Datenblatt(DrAdr)
                DruckDatenblatt(objD, nVorschau, Adr, DsKopf, nVorlageNr)
            End If
            Return True
        End If

    End Function

    ''' <summary>
    ''' Reads the Datenblatt header data for one address or for this computer's whole selection. It
    ''' joins the subgroup name and the user-defined values, and uses subqueries for the credit
    ''' rating texts and the twelve user-defined labels. The Ausstattungen column is always present:
    ''' it carries the fetched text when nAusstattDrucken is True and an empty string otherwise.
    ''' Returns the GetData result unchanged, and callers test it for Nothing and zero rows.
    ''' </summary>
    Private Function GetDatenblattKopfdaten(ByVal nAdr As Adresse, ByVal nDruckSortierung As DruckSortierung, ByVal nAusstattDrucken As Boolean) As DataTable

        Dim SqlCmd As SqlCommand = AdrConnect.SqlConnector.CreateSqlCommand()

        Dim AusstattungText As String = ""
        ' With nAusstattDrucken True, nAdr is handed to the text provider. The batch caller passes
        ' False together with its Nothing address, so the provider is not called from that path.
        If (nAusstattDrucken) Then
            Dim AusstattungenDruckProvider As New KDAusstattungTextDruckProvider(KDAusstattungTextDruckProvider.DruckPapierFormatOption.Querformat)
            AusstattungText = AusstattungenDruckProvider.GetAusstattungenDruckText(nAdr)
        End If
        ' Each TOP 1 subquery picks one label even if several rows match. Labels are chosen by the
        ' address's UnterGruppe and slot numbers 1 to 12, so a slot without a label yields NULL.
        ' The LEFT OUTER JOINs keep addresses that lack a subgroup or user-defined row. Userdef11
        ' and Userdef12 are shown as dd.mm.yyyy, and isnull turns a missing value into 01.01.1900.
        SqlCmd.CommandText = " SELECT Adressen.Gruppe As AdrGruppe, Adressen.Nummer As AdrNummer, Adressen.UnterGruppe, AdrGruppe.Gruppe As UnterGruppeText, " _
        & " Adressen.Anrede, Adressen.SuchName, Adressen.Name1, Adressen.Name2, Adressen.Straße, Adressen.Land, " _
        & " Adressen.PLZ, Adressen.Ort, Adressen.Telefon, Adressen.Fax, Adressen.Handy As Mobil, " _
        & "  Adressen.Name3, Adressen.eMail, Adressen.Website, Adressen.Anrede, Adressen.zuHänden, Adressen.BankName As [Konto.Bankname], Adressen.BankKontoNummer As [Konto.BankKontoNummer], " _
        & "  Adressen.BLZ As [Konto.BLZ], Adressen.BIC As [Konto.BIC], Adressen.IBAN As [Konto.IBAN], Adressen.KontoInhaber As [Konto.KontoInhaber], " _
        & "   Convert(int, Adressen.Bankeinzung) As [Konto.Bankeinzug], Adressen.Bearbeiter, CONVERT(varchar(10), Adressen.Anlagedatum, 104) As Anlagedatum, " _
        & "   Adressen.Briefanrede, Adressen.Fahrtzone, " _
        & " Adressen.Bemerkung As InterneBemerkung, Adressen.SonderBemerkung As ExterneBemerkung, " _
        & "  Adressen.FibuKontonummer, Adressen.GegenKonto, Convert(int, Adressen.Markiert) As [Markiert], Adressen.MwSt, Adressen.MwStSatz, " _
        & "  Adressen.SchlussTextNummer, Convert(int, Adressen.Mahnen) As [Zahlung.Mahnen], " _
        & "  Adressen.Zahlungsfrist As [Zahlung.Projekt_Zahlungsziel], Adressen.Skontofrist As [Zahlung.Projekt_Skontoziel], " _
        & " Adressen.Skonto As [Zahlung.Projekt_Skontosatz], Adressen.Regie_Zahlungsfrist As [Zahlung.Regie_Zahlungsziel], " _
        & " Adressen.Regie_Skontofrist As [Zahlung.Regie_Skontoziel], Adressen.Regie_Skonto As [Zahlung.Regie_Skontosatz], " _
        & " Adressen.Bonität As [Bonität.Stufe],  " _
        & " (SELECT TOP 1 Bezeichnung FROM Bonitätsgruppen WHERE Bonitätsgruppen.Stufe=Adressen.Bonität) As [Bonität.Bezeichnung], " _
        & " (SELECT TOP 1 Ampelfarbe FROM Bonitätsgruppen WHERE Bonitätsgruppen.Stufe=Adressen.Bonität) As [Bonität.Ampelfarbe], " _
        & " (SELECT TOP 1 ud.Bezeichnung FROM AdressenUserdefBezeichnung As ud WHERE ud.Gruppe=Adressen.UnterGruppe AND ud.Nummer=1) As [Userdef.Bezeichnung1], " _
        & "  (SELECT TOP 1 ud.Bezeichnung FROM AdressenUserdefBezeichnung As ud WHERE ud.Gruppe=Adressen.UnterGruppe AND ud.Nummer=2) As [Userdef.Bezeichnung2], " _
        & "  (SELECT TOP 1 ud.Bezeichnung FROM AdressenUserdefBezeichnung As ud WHERE ud.Gruppe=Adressen.UnterGruppe AND ud.Nummer=3) As [Userdef.Bezeichnung3], " _
        & "  (SELECT TOP 1 ud.Bezeichnung FROM AdressenUserdefBezeichnung As ud WHERE ud.Gruppe=Adressen.UnterGruppe AND ud.Nummer=4) As [Userdef.Bezeichnung4], " _
        & "  (SELECT TOP 1 ud.Bezeichnung FROM AdressenUserdefBezeichnung As ud WHERE ud.Gruppe=Adressen.UnterGruppe AND ud.Nummer=5) As [Userdef.Bezeichnung5], " _
        & "  (SELECT TOP 1 ud.Bezeichnung FROM AdressenUserdefBezeichnung As ud WHERE ud.Gruppe=Adressen.UnterGruppe AND ud.Nummer=6) As [Userdef.Bezeichnung6], " _
        & "  (SELECT TOP 1 ud.Bezeichnung FROM AdressenUserdefBezeichnung As ud WHERE ud.Gruppe=Adressen.UnterGruppe AND ud.Nummer=7) As [Userdef.Bezeichnung7], " _
        & "  (SELECT TOP 1 ud.Bezeichnung FROM AdressenUserdefBezeichnung As ud WHERE ud.Gruppe=Adressen.UnterGruppe AND ud.Nummer=8) As [Userdef.Bezeichnung8], " _
        & "  (SELECT TOP 1 ud.Bezeichnung FROM AdressenUserdefBezeichnung As ud WHERE ud.Gruppe=Adressen.UnterGruppe AND ud.Nummer=9) As [Userdef.Bezeichnung9], " _
        & "  (SELECT TOP 1 ud.Bezeichnung FROM AdressenUserdefBezeichnung As ud WHERE ud.Gruppe=Adressen.UnterGruppe AND ud.Nummer=10) As [Userdef.Bezeichnung10], " _
        & "  (SELECT TOP 1 ud.Bezeichnung FROM AdressenUserdefBezeichnung As ud WHERE ud.Gruppe=Adressen.UnterGruppe AND ud.Nummer=11) As [Userdef.Bezeichnung11], " _
        & "  (SELECT TOP 1 ud.Bezeichnung FROM AdressenUserdefBezeichnung As ud WHERE ud.Gruppe=Adressen.UnterGruppe AND ud.Nummer=12) As [Userdef.Bezeichnung12], " _
        & "  AdressenUserdef.Userdef1 As [Userdef.Wert1], AdressenUserdef.Userdef2 As [Userdef.Wert2], AdressenUserdef.Userdef3 As [Userdef.Wert3], " _
        & " AdressenUserdef.Userdef4 As [Userdef.Wert4], AdressenUserdef.Userdef5 As [Userdef.Wert5], AdressenUserdef.Userdef6 As [Userdef.Wert6], " _
        & " AdressenUserdef.Userdef7 As [Userdef.Wert7], AdressenUserdef.Userdef8 As [Userdef.Wert8], AdressenUserdef.Userdef9 As [Userdef.Wert9], " _
        & " AdressenUserdef.Userdef10 As [Userdef.Wert10], " _
        & "  CONVERT(varchar(10), isnull(AdressenUserdef.Userdef11, '1900-01-01T00:00:00'), 104) As [Userdef.Wert11], " _
        & "  CONVERT(varchar(10), isnull(AdressenUserdef.Userdef12, '1900-01-01T00:00:00'), 104) As [Userdef.Wert12], " _
        & "  @Ausstattungen As Ausstattungen " _
        & " FROM Adressen " _
        & " LEFT OUTER JOIN AdrGruppe ON AdrGruppe.Nummer=Adressen.UnterGruppe" _
        & " LEFT OUTER JOIN AdressenUserdef ON AdressenUserdef.AdrNummer=Adressen.Nummer AND AdressenUserdef.AdrGruppe=Adressen.Gruppe" _
        & " "
        ' The equipment text is bound as a parameter and selected back as the Ausstattungen
        ' column, so every returned row carries the same text.
        SqlCmd.Parameters.AddWithValue("@Ausstattungen", AusstattungText)
        ' Batch mode appends the inner join after the LEFT OUTER JOINs, which narrows the result
        ' to addresses selected on this computer; single-address mode filters by number and group
        ' instead.
        If (nAdr Is Nothing) Then
            SqlCmd.CommandText = SqlCmd.CommandText & " INNER JOIN AdrAuswahlStapel ON AdrAuswahlStapel.Nummer=Adressen.Nummer AND AdrAuswahlStapel.Gruppe=Adressen.Gruppe" _
            & "  WHERE AdrAuswahlStapel.Auswahl=1 AND AdrAuswahlStapel.RechnerId=@RechnerId" _
            & " "
            ' Same ORDER BY construction as in the other batch queries, always on AdrAuswahlStapel
            ' columns.
            If (Not nDruckSortierung Is Nothing) Then
                SqlCmd.CommandText = SqlCmd.CommandText & " ORDER BY AdrAuswahlStapel.[" & Replace(nDruckSortierung.SortFeldName, "]", "]]") & "] " & nDruckSortierung.SortRichtung.ToString
                If (Not UtilString.IsStringLeer(nDruckSortierung.SortFeldName2) _
                   AndAlso Not UtilString.IsStringLeer(nDruckSortierung.SortRichtung2)) Then
                    SqlCmd.CommandText = SqlCmd.CommandText & ", AdrAuswahlStapel.[" & Replace(nDruckSortierung.SortFeldName2, "]", "]]") & "] " & nDruckSortierung.SortRichtung2.ToString
                End If
            End If
        Else
            SqlCmd.CommandText = SqlCmd.CommandText & " WHERE Adressen.Nummer=@Nummer AND Adressen.Gruppe=@Gruppe" _
            & " "
            SqlCmd.Parameters.AddWithValue("@Nummer", nAdr.Nummer)
            SqlCmd.Parameters.AddWithValue("@Gruppe", nAdr.Gruppe)
        End If
        SqlCmd.Parameters.AddWithValue("@RechnerId", AdrConnect.SqlConnector.GetSqlComputerId)
        Dim DTDocs As DataTable = AdrConnect.SqlConnector.GetData(SqlCmd)

        Return DTDocs

    End Function

    ''' <summary>
    ''' Loads the contact entries of one address in ZeilenNr order, appends a closing row, and adds
    ''' a Datenblatt document (6320) with the given header to the supplied print object. Real
    ''' contact rows carry Kontakte_LetzteZeile 0, while the appended row carries 1 with empty texts
    ''' and type id 0. Example: two stored contacts give three rows flagged 0, 0, 1, and no contacts
    ''' give one row flagged 1.
    ''' </summary>
    Private Function DruckDatenblatt(ByVal objD As clsDruckAllgemein, ByVal nVorschau As Boolean, ByVal nAdr As Adresse, ByVal nDsKopf As DataSet, ByVal nVorlageNr As Integer) As Boolean

        Dim SqlCmd As SqlCommand = AdrConnect.SqlConnector.CreateSqlCommand()

        ' The contact type text comes from a database function applied to the type id; the
        ' contacts are read from table Telefon under the alias AdrKontakt.
        SqlCmd.CommandText = " SELECT AdrKontakt.Typ As [Kontakt.Kontakte_TypID], dbo.AdrGetKontaktTypBezeichnung(AdrKontakt.Typ) As [Kontakt.Kontakte_Typ], " _
        & "  AdrKontakt.Bezeichnung As [Kontakt.Kontakte_Bezeichnung], AdrKontakt.Telefon As [Kontakt.Kontakte_Wert], 0 As [Kontakt.Kontakte_LetzteZeile]" _
        & " FROM Telefon As AdrKontakt " _
        & " WHERE AdrKontakt.AdrNummer=@Nummer AND AdrKontakt.AdrGruppe=@Gruppe " _
        & " ORDER BY AdrKontakt.ZeilenNr "
        SqlCmd.Parameters.AddWithValue("@RechnerId", AdrConnect.SqlConnector.GetSqlComputerId)
        SqlCmd.Parameters.AddWithValue("@Nummer", nAdr.Nummer)
        SqlCmd.Parameters.AddWithValue("@Gruppe", nAdr.Gruppe)
        Dim DTDocs As DataTable = AdrConnect.SqlConnector.GetData(SqlCmd)
        If (Not DTDocs Is Nothing) Then
            ' NewRow takes its schema from the query result, so the five column names assigned
            ' here must exist in that result.
            Dim drKontakt As DataRow = DTDocs.NewRow()
            drKontakt("Kontakt.Kontakte_TypID") = 0
            drKontakt("Kontakt.Kontakte_Typ") = ""
            drKontakt("Kontakt.Kontakte_Bezeichnung") = ""
            drKontakt("Kontakt.Kontakte_Wert") = ""
            drKontakt("Kontakt.Kontakte_LetzteZeile") = 1
            DTDocs.Rows.Add(drKontakt)
        End If

        'Daten Datensatz
        Dim DsDocs As New DataSet()
        DsDocs.Tables.Add(DTDocs)

        objD.AddDocument(New clsAllgemeinerLLDatenProvider(6320, nVorlageNr, nDsKopf, DsDocs, "Adressen Datenblatt"), "Adressen Datenblatt")

    End Function

#End Region

#Region "Formulartyp 'KurzListe'"

    ''' <summary>
    ''' Defines the Kurzliste form type (6330). The header holds only a title, and the constant
    ''' sample row carries the full address record plus three contact columns. In the sample, each
    ''' contact column holds three lines joined by char(13)+char(10), and the n-th line of each
    ''' column belongs to the same contact. DruckKurzListe fills these columns from
    ''' dbo.AdrGetKontakte. Returns True whenever CreateFormularTyp completes without throwing.
    ''' </summary>
    Public Function CreateFormulartyp_KurzListe() As Boolean

        'Die Schritte zum Festlegen eines Druck-Formulartypen:
        '1. Spalten-Definitionen (= KopfDatensatz) und Daten (= PositionsDatensatz) festlegen

        '2. Ein Beispiel DataSet = Vorlage definieren und übergeben:

        '2.1 Dokument-KopfDatensatz
        Dim DsKopf As DataSet = CreateKopfDataSet_KurzListe("Adressen Kurzliste")

        '2.2 Daten-Daten
        Dim SqlCmd As SqlCommand = AdrConnect.SqlConnector.CreateSqlCommand()
        SqlCmd.CommandText = " SELECT TOP 1 " _
        & " 10889 As AdrNummer, 1 As AdrGruppe, 'Müller' As Suchname, 'Müller, Thomas' As Name1, 'Thomas Müller' As Name2, " _
        & "  '97076' As PLZ, 'Würzburg' As Ort, 'Hauptstraße 12' As Straße, 'D' As Land, '0000 100100' As Telefon, '0000 1001030' As Fax, '0000 20020030' As Mobil, " _
        & "  'Familie Müller' As Name3, 'mueller@mail.example' As eMail, 'www.firma.example' As Website, 'Herr' As Anrede, 'Müller Verwalter' As zuHänden, 'Sparkasse' As [Konto.Bankname], '432267890' As [Konto.BankKontoNummer], " _
        & "  '79050000' As [Konto.BLZ], 'SPAKDE55001' As [Konto.BIC], 'DE0179050000432267890' As [Konto.IBAN], 'Thomas Müller' As [Konto.KontoInhaber], " _
        & "  1 As [Konto.Bankeinzug], '500678' As [Konto.MandatsNr], '19.11.2013' As [Konto.MandatsDatum], 'FRST' As [Konto.Lastschriftsequenz], '898001' As GläubigerIDLieferant, " _
        & " 'Bearbeiter1' As Bearbeiter, '07.10.2011' As Anlagedatum, " _
        & "  'Sehr geehrte Damen und Herren, ' As Briefanrede, 1 As Fahrtzone, 'Neukunde im System' As InterneBemerkung, 'Bitte Daten nachprüfen.' As ExterneBemerkung, " _
        & "  '10845' As FibuKontonummer, '8010' As GegenKonto, 1 As Markiert, 1 As MwSt, 19 As MwStSatz, " _
        & " '01' AS SchlussTextNummer, " _
        & " 1 As [Zahlung.Mahnen], " _
        & "  35 As [Zahlung.Projekt_Zahlungsziel], 10 As [Zahlung.Projekt_Skontoziel], " _
        & " 2 As [Zahlung.Projekt_Skontosatz], 30 As [Zahlung.Regie_Zahlungsziel], " _
        & " 8 As [Zahlung.Regie_Skontoziel], 3 As [Zahlung.Regie_Skontosatz], " _
        & "  1 As [Bonität.Stufe], 'Zahlt immer pünktlich' As [Bonität.Bezeichnung], 1 As [Bonität.Ampelfarbe], " _
        & "  'FreiesFeld1' As [Userdef.Bezeichnung1], 'FreiesFeld2' As [Userdef.Bezeichnung2], 'FreiesFeld3' As [Userdef.Bezeichnung3], " _
        & " 'FreiesFeld4' As [Userdef.Bezeichnung4], 'FreiesFeld5' As [Userdef.Bezeichnung5], 'FreiesFeld6' As [Userdef.Bezeichnung6], " _
        & " 'FreiesFeld7' As [Userdef.Bezeichnung7], 'FreiesFeld8' As [Userdef.Bezeichnung8], 'FreiesFeld9' As [Userdef.Bezeichnung9], " _
        & " 'FreiesFeld10' As [Userdef.Bezeichnung10], 'FreiesFeld11' As [Userdef.Bezeichnung11], 'FreiesFeld12' As [Userdef.Bezeichnung12], " _
        & " 'FreierText1' As [Userdef.Wert1], 'FreierText2' As [Userdef.Wert2], 'FreierText3' As [Userdef.Wert3], " _
        & " 'FreierText4' As [Userdef.Wert4], 'FreierText5' As [Userdef.Wert5], 'FreierText6' As [Userdef.Wert6], " _
        & " 'FreierText7' As [Userdef.Wert7], 'FreierText8' As [Userdef.Wert8], 'FreierText9' As [Userdef.Wert9], " _
        & " 'FreierText10' As [Userdef.Wert10], 'FreierDatumText11' As [Userdef.Wert11], 'FreierDatumText12' As [Userdef.Wert12], " _
        & " 'Telefon' + char(13) + char(10) + 'E-Mail' + char(13) + char(10) + 'Mobil' + char(13) + char(10) As [Kontakt.Kontakte_Typ], " _
        & " 'Müller, Sabine' + char(13) + char(10) + 'Müller, Sabine' + char(13) + char(10) + 'Müller, Sabine' + char(13) + char(10) As [Kontakt.Kontakte_Bezeichnung], " _
        & " '0000 1001050' + char(13) + char(10) + 'Müller, Sabine' + char(13) + char(10) + '0000 3003040' + char(13) + char(10) As [Kontakt.Kontakte_Wert] " _
        & " FROM Adressen "
        Dim DtData As DataTable = AdrConnect.SqlConnector.GetData(SqlCmd)
        Dim DsData As New DataSet()
        DsData.Tables.Add(DtData)

        Dim OC As clsCreateFormulartyp = New clsCreateFormulartyp()
        OC.CreateFormularTyp(SqlConnect.GetSqlCon, 6330, 1, 2, "$Daten$Formular\AdressenKurzliste.lst", "Adressen.Kurzliste", _
        "Adressen Kurzliste", "1.Vorlage", DsKopf, DsData)

        Return True

    End Function

    ''' <summary>
    ''' Builds a one-row header whose only column, Listenbezeichnung, holds the given title; the
    ''' result has the same shape as CreateKopfDataSet_TelefonListe's.
    ''' </summary>
    Private Function CreateKopfDataSet_KurzListe(ByVal nListenBezeichnung As String) As DataSet

        Dim DsKopf As New DataSet()

        Dim DtKopf As New DataTable()

        DtKopf.Columns.Add("Listenbezeichnung", GetType(String))

        DtKopf.Rows.Add(New Object() _
        {nListenBezeichnung})

        DsKopf.Tables.Add(DtKopf)

        Return DsKopf

    End Function

#End Region

#Region "Druck der KurzListe (Stapel/eine Adresse)"

    ''' <summary>
    ''' Batch entry: a Nothing address makes DruckKurzListe read this computer's selection, ordered
    ''' by nDruckSortierung when given.
    ''' </summary>
    Public Function Drucken_KurzListeStapel(ByVal nVorschau As Boolean, _
    ByVal nVorlageNr As Integer, _
    ByVal nDruckSortierung As DruckSortierung) As Boolean

        Return DruckKurzListe(Nothing, nVorschau, nVorlageNr, nDruckSortierung)

    End Function

    ''' <summary>
    ''' Single-address entry: no sort order is passed, and the query filters on the number and group
    ''' of nAdr.
    ''' </summary>
    Public Function Drucken_KurzListe(ByVal nAdr As Adresse, ByVal nVorschau As Boolean, ByVal nVorlageNr As Integer) As Boolean

        Return DruckKurzListe(nAdr, nVorschau, nVorlageNr)

    End Function

    ''' <summary>
    ''' Prints the short list for one address or for the batch selection as a single Kurzliste
    ''' document (6330). The query returns the full address record, the user-defined labels and
    ''' values, and three contact columns built per address by dbo.AdrGetKontakte with selector 1, 2
    ''' or 3. Returns True in every completed case, even for an empty result.
    ''' </summary>
    Private Function DruckKurzListe(ByVal nAdr As Adresse, _
    ByVal nVorschau As Boolean, _
    ByVal nVorlageNr As Integer, _
    Optional ByVal nDruckSortierung As DruckSortierung = Nothing) As Boolean

        Dim SqlCmd As SqlCommand = AdrConnect.SqlConnector.CreateSqlCommand()
        SqlCmd.CommandText = " SELECT Adressen.Nummer As AdrNummer, Adressen.Gruppe As AdrGruppe, Adressen.Suchname, Adressen.Name1, Adressen.Name2, " _
        & "  Adressen.PLZ, Adressen.Ort, Adressen.Straße, Adressen.Land, Adressen.Telefon, Adressen.Fax, Adressen.Handy As Mobil, " _
        & " Adressen.Name3, Adressen.eMail, Adressen.Website, Adressen.Anrede, Adressen.zuHänden, Adressen.BankName As [Konto.Bankname], Adressen.BankKontoNummer As [Konto.BankKontoNummer], " _
        & "  Adressen.BLZ As [Konto.BLZ], Adressen.BIC As [Konto.BIC], Adressen.IBAN As [Konto.IBAN], Adressen.KontoInhaber As [Konto.KontoInhaber], " _
        & "  Convert(int, Adressen.Bankeinzung) As [Konto.Bankeinzug], Adressen.Mandatsnummer As [Konto.MandatsNr], Adressen.MandatsDatum As [Konto.MandatsDatum], " _
        & " Adressen.Lastschriftsequenz As [Konto.Lastschriftsequenz], Adressen.GläubigerIDLieferant, " _
        & " Adressen.Bearbeiter, CONVERT(varchar(10), Adressen.Anlagedatum, 104) As Anlagedatum, " _
        & "  Adressen.Briefanrede, Adressen.Fahrtzone, " _
        & " Adressen.Bemerkung As InterneBemerkung, Adressen.SonderBemerkung As ExterneBemerkung, " _
        & "  Adressen.FibuKontonummer, Adressen.GegenKonto, Convert(int, Adressen.Markiert) As [Markiert], Adressen.MwSt, Adressen.MwStSatz, " _
        & "  Adressen.SchlussTextNummer, Convert(int, Adressen.Mahnen) As [Zahlung.Mahnen], " _
        & "  Adressen.Zahlungsfrist As [Zahlung.Projekt_Zahlungsziel], Adressen.Skontofrist As [Zahlung.Projekt_Skontoziel], " _
        & " Adressen.Skonto As [Zahlung.Projekt_Skontosatz], Adressen.Regie_Zahlungsfrist As [Zahlung.Regie_Zahlungsziel], " _
        & " Adressen.Regie_Skontofrist As [Zahlung.Regie_Skontoziel], Adressen.Regie_Skonto As [Zahlung.Regie_Skontosatz], " _
        & " Adressen.Bonität As [Bonität.Stufe], " _
        & "  (SELECT TOP 1 Bezeichnung FROM Bonitätsgruppen WHERE Bonitätsgruppen.Stufe=Adressen.Bonität) As [Bonität.Bezeichnung], " _
        & "   (SELECT TOP 1 Ampelfarbe FROM Bonitätsgruppen WHERE Bonitätsgruppen.Stufe=Adressen.Bonität) As [Bonität.Ampelfarbe], " _
        & "   (SELECT TOP 1 ud.Bezeichnung FROM AdressenUserdefBezeichnung As ud WHERE ud.Gruppe=Adressen.UnterGruppe AND ud.Nummer=1) As [Userdef.Bezeichnung1], " _
        & "   (SELECT TOP 1 ud.Bezeichnung FROM AdressenUserdefBezeichnung As ud WHERE ud.Gruppe=Adressen.UnterGruppe AND ud.Nummer=2) As [Userdef.Bezeichnung2], " _
        & "  (SELECT TOP 1 ud.Bezeichnung FROM AdressenUserdefBezeichnung As ud WHERE ud.Gruppe=Adressen.UnterGruppe AND ud.Nummer=3) As [Userdef.Bezeichnung3], " _
        & "  (SELECT TOP 1 ud.Bezeichnung FROM AdressenUserdefBezeichnung As ud WHERE ud.Gruppe=Adressen.UnterGruppe AND ud.Nummer=4) As [Userdef.Bezeichnung4], " _
        & "  (SELECT TOP 1 ud.Bezeichnung FROM AdressenUserdefBezeichnung As ud WHERE ud.Gruppe=Adressen.UnterGruppe AND ud.Nummer=5) As [Userdef.Bezeichnung5], " _
        & "  (SELECT TOP 1 ud.Bezeichnung FROM AdressenUserdefBezeichnung As ud WHERE ud.Gruppe=Adressen.UnterGruppe AND ud.Nummer=6) As [Userdef.Bezeichnung6], " _
        & "  (SELECT TOP 1 ud.Bezeichnung FROM AdressenUserdefBezeichnung As ud WHERE ud.Gruppe=Adressen.UnterGruppe AND ud.Nummer=7) As [Userdef.Bezeichnung7], " _
        & "  (SELECT TOP 1 ud.Bezeichnung FROM AdressenUserdefBezeichnung As ud WHERE ud.Gruppe=Adressen.UnterGruppe AND ud.Nummer=8) As [Userdef.Bezeichnung8], " _
        & "  (SELECT TOP 1 ud.Bezeichnung FROM AdressenUserdefBezeichnung As ud WHERE ud.Gruppe=Adressen.UnterGruppe AND ud.Nummer=9) As [Userdef.Bezeichnung9], " _
        & "  (SELECT TOP 1 ud.Bezeichnung FROM AdressenUserdefBezeichnung As ud WHERE ud.Gruppe=Adressen.UnterGruppe AND ud.Nummer=10) As [Userdef.Bezeichnung10], " _
        & "  (SELECT TOP 1 ud.Bezeichnung FROM AdressenUserdefBezeichnung As ud WHERE ud.Gruppe=Adressen.UnterGruppe AND ud.Nummer=11) As [Userdef.Bezeichnung11], " _
        & "  (SELECT TOP 1 ud.Bezeichnung FROM AdressenUserdefBezeichnung As ud WHERE ud.Gruppe=Adressen.UnterGruppe AND ud.Nummer=12) As [Userdef.Bezeichnung12], " _
        & "  AdressenUserdef.Userdef1 As [Userdef.Wert1], AdressenUserdef.Userdef2 As [Userdef.Wert2], AdressenUserdef.Userdef3 As [Userdef.Wert3], " _
        & " AdressenUserdef.Userdef4 As [Userdef.Wert4], AdressenUserdef.Userdef5 As [Userdef.Wert5], AdressenUserdef.Userdef6 As [Userdef.Wert6], " _
        & " AdressenUserdef.Userdef7 As [Userdef.Wert7], AdressenUserdef.Userdef8 As [Userdef.Wert8], AdressenUserdef.Userdef9 As [Userdef.Wert9], " _
        & " AdressenUserdef.Userdef10 As [Userdef.Wert10], " _
        & "  CONVERT(varchar(10), isnull(AdressenUserdef.Userdef11, '1900-01-01T00:00:00'), 104) As [Userdef.Wert11], " _
        & "  CONVERT(varchar(10), isnull(AdressenUserdef.Userdef12, '1900-01-01T00:00:00'), 104) As [Userdef.Wert12], " _
        & "  dbo.AdrGetKontakte(Adressen.Nummer, Adressen.Gruppe, 1) As [Kontakt.Kontakte_Typ], " _
        & " dbo.AdrGetKontakte(Adressen.Nummer, Adressen.Gruppe, 2) As [Kontakt.Kontakte_Bezeichnung], " _
        & " dbo.AdrGetKontakte(Adressen.Nummer, Adressen.Gruppe, 3) As [Kontakt.Kontakte_Wert] " _
        & " FROM Adressen " _
        & " LEFT OUTER JOIN AdressenUserdef ON AdressenUserdef.AdrNummer=Adressen.Nummer AND AdressenUserdef.AdrGruppe=Adressen.Gruppe" _
        & " "
        ' Batch mode joins AdrAuswahlStapel after the LEFT OUTER JOIN on AdressenUserdef, keeping
        ' only rows with Auswahl=1 for this computer.
        If (nAdr Is Nothing) Then
            SqlCmd.CommandText = SqlCmd.CommandText & " INNER JOIN AdrAuswahlStapel ON AdrAuswahlStapel.Nummer=Adressen.Nummer AND AdrAuswahlStapel.Gruppe=Adressen.Gruppe" _
            & "  WHERE AdrAuswahlStapel.RechnerId=@RechnerId AND AdrAuswahlStapel.Auswahl=1" _
            & " "
            ' Same ORDER BY construction as in Drucken_StatistikStapel, with the optional second
            ' key appended after a comma.
            If (Not nDruckSortierung Is Nothing) Then
                SqlCmd.CommandText = SqlCmd.CommandText & " ORDER BY AdrAuswahlStapel.[" & Replace(nDruckSortierung.SortFeldName, "]", "]]") & "] " & nDruckSortierung.SortRichtung.ToString
                If (Not UtilString.IsStringLeer(nDruckSortierung.SortFeldName2) _
                   AndAlso Not UtilString.IsStringLeer(nDruckSortierung.SortRichtung2)) Then
                    SqlCmd.CommandText = SqlCmd.CommandText & ", AdrAuswahlStapel.[" & Replace(nDruckSortierung.SortFeldName2, "]", "]]") & "] " & nDruckSortierung.SortRichtung2.ToString
                End If
            End If
        Else
            ' Single-address mode; any sort order passed in is ignored here.
            SqlCmd.CommandText = SqlCmd.CommandText & " WHERE Adressen.Nummer=@Nummer AND Adressen.Gruppe=@Gruppe" _
            & " "
            SqlCmd.Parameters.AddWithValue("@Nummer", nAdr.Nummer)
            SqlCmd.Parameters.AddWithValue("@Gruppe", nAdr.Gruppe)
        End If
        SqlCmd.Parameters.AddWithValue("@RechnerId", AdrConnect.SqlConnector.GetSqlComputerId)

        Dim DTDocs As DataTable = AdrConnect.SqlConnector.GetData(SqlCmd)

        'Kopf Datensatz
        Dim DsKopf As DataSet = CreateKopfDataSet_TelefonListe("Adressen Kurzliste")

        'Daten Datensatz
        Dim DsDocs As New DataSet()
        DsDocs.Tables.Add(DTDocs)

        Dim objD As New clsDruckAllgemein( _
        IIf(nVorschau, clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Vorschau, clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Drucken), _
        App.ProgPfad.DatenPfad, App.ProgPfad.LokalerPfad)

        ' Form type 6330 must match CreateFormulartyp_KurzListe.
        objD.AddDocument(New clsAllgemeinerLLDatenProvider(6330, nVorlageNr, DsKopf, DsDocs, "Adressen Kurzliste"), "Adressen Kurzliste")

        Return True

    End Function

#End Region

#Region "Formulartyp 'NotizListe'"

    ''' <summary>
    ''' Defines the Notizliste form type (6340). The header is a sample address built with
    ''' nWiedervorlage False, so its title is Notizliste. The data part is a constant sample note
    ''' row whose columns mirror the logbook query of the print methods. Returns True whenever
    ''' CreateFormularTyp completes without throwing.
    ''' </summary>
    Public Function CreateFormulartyp_NotizListe() As Boolean

        'Die Schritte zum Festlegen eines Druck-Formulartypen:
        '1. Spalten-Definitionen (= KopfDatensatz) und Daten (= PositionsDatensatz) festlegen
        Dim Adr As New Adresse(10889, AdrGruppe.Kunde)
        Adr.Anrede = "Herr"
        Adr.SuchName = "Müller"
        Adr.Name1 = "Müller, Thomas"
        Adr.Name2 = "Thomas Müller"
        Adr.Strasse = "Hauptstraße 12"
        Adr.Land = "D"
        Adr.PLZ = "97076"
        Adr.Ort = "Würzburg"

        '2. Ein Beispiel DataSet = Vorlage definieren und übergeben:

        '2.1 Dokument-KopfDatensatz
        Dim DsKopf As DataSet = CreateKopfDataSet_NotizListe(Adr, False)

        '2.1 Daten-Daten
        Dim SqlCmd As SqlCommand = AdrConnect.SqlConnector.CreateSqlCommand()
        ' Sample note columns in the order and naming of the logbook SELECT used by
        ' Drucken_NotizListe, including the address columns joined from Adressen.
        SqlCmd.CommandText = "SELECT TOP 1 " _
        & "1 As LogID, 1 As AdrGruppe, 10889 As AdrNummer, " _
        & " '05.10.2011' As Datum, 'Bearbeiter1' As Bearbeiter, 'Kunden anrufen wegen Angebot.' As Bemerkung, 1 As Wiedervorlage, '07.10.2011' As WiedervorlageDatum, 'Bearbeiter2' As Erfasser, " _
        & " 'Müller' As SuchName, " _
        & "'Müller, Thomas' As Name1, " _
        & "'Thomas Müller' As Name2," _
        & "'97076' As PLZ, " _
        & "'Würzburg' As Ort, " _
        & "'Hauptstraße 12' As Straße, " _
        & "'D' As Land, " _
        & "'0000 100100' As Telefon, " _
        & "'0000 1001030' As Fax, " _
        & "'0000 20020030' As Mobil " _
        & "FROM Adressen"
        Dim DtData As DataTable = AdrConnect.SqlConnector.GetData(SqlCmd)
        Dim DsData As New DataSet()
        DsData.Tables.Add(DtData)

        Dim OC As clsCreateFormulartyp = New clsCreateFormulartyp()
        OC.CreateFormularTyp(SqlConnect.GetSqlCon, 6340, 1, 2, "$Daten$Formular\AdressenNotizliste.lst", "Adressen.Notizliste", "Adressen Notizliste", "1.Vorlage", DsKopf, DsData)

        Return True

    End Function

    ''' <summary>
    ''' Builds the one-row header for note lists: the address fields, a list title and the follow-up
    ''' flag. A Nothing address is replaced by a blank customer address with number 0, which gives
    ''' the batch print a header tied to no single address. The title is Wiedervorlageliste when
    ''' nWiedervorlage is True and Notizliste otherwise.
    ''' </summary>
    Private Function CreateKopfDataSet_NotizListe(ByVal nAdr As Adresse, ByVal nWiedervorlage As Boolean) As DataSet

        Dim DsKopf As New DataSet()

        Dim DtKopf As New DataTable()

        ' The replacement only changes the local parameter; the parameter is ByVal, so the
        ' caller's variable stays Nothing.
        If (IsNothing(nAdr)) Then
            nAdr = New Adresse
            nAdr.Gruppe = AdrGruppe.Kunde
            nAdr.Nummer = 0
            nAdr.Anrede = ""
            nAdr.SuchName = ""
            nAdr.Name1 = ""
            nAdr.Name2 = ""
            nAdr.Strasse = ""
            nAdr.Land = ""
            nAdr.PLZ = ""
            nAdr.Ort = ""
        End If

        Dim Listenbez As String
        If (nWiedervorlage) Then
            Listenbez = "Wiedervorlageliste"
        Else
            Listenbez = "Notizliste"
        End If

        ' The column order here must match the order of the values in the Rows.Add array below,
        ' twelve in all.
        DtKopf.Columns.Add("AdrGruppe", GetType(Byte))
        DtKopf.Columns.Add("AdrNummer", GetType(Integer))
        DtKopf.Columns.Add("AdrAnrede", GetType(String))
        DtKopf.Columns.Add("AdrSuchName", GetType(String))
        DtKopf.Columns.Add("AdrName1", GetType(String))
        DtKopf.Columns.Add("AdrName2", GetType(String))
        DtKopf.Columns.Add("AdrStraße", GetType(String))
        DtKopf.Columns.Add("AdrLand", GetType(String))
        DtKopf.Columns.Add("AdrPLZ", GetType(String))
        DtKopf.Columns.Add("AdrOrt", GetType(String))
        DtKopf.Columns.Add("Listenbezeichnung", GetType(String))
        DtKopf.Columns.Add("WiedervorlageListe", GetType(Boolean))

        DtKopf.Rows.Add(New Object() _
        {nAdr.Gruppe, nAdr.Nummer, _
         nAdr.Anrede, nAdr.SuchName, nAdr.Name1, nAdr.Name2, nAdr.Strasse, nAdr.Land, nAdr.PLZ, nAdr.Ort, _
         Listenbez, nWiedervorlage _
        })

        DsKopf.Tables.Add(DtKopf)

        Return DsKopf

    End Function

#End Region

#Region "Druck der Notizen zu einer Adresse (Adr und Stapel)  Formulartyp 'NotizListe'"

    ''' <summary>
    ''' Prints the logbook notes of one address as a Notizliste document (6340), optionally limited
    ''' to one note by nLogId. The default -1 means no note filter. The header is always built with
    ''' nWiedervorlage False, so its title stays Notizliste and WiedervorlageListe stays False
    ''' whatever value nWiedervorlage has.
    ''' </summary>
    Public Function Drucken_NotizListe(ByVal nAdr As Adresse, _
                                       ByVal nVorschau As Boolean, _
                                       ByVal nVorlageNr As Integer, _
                                       Optional ByVal nLogId As Integer = -1, _
                                       Optional ByVal nWiedervorlage As Boolean = False) As Boolean
        Dim LogIdFilter As String = ""
        ' The LogId is appended to the statement as a number; with the default -1 no clause is
        ' added and every matching note of the address is listed. Example: nLogId 17 adds AND
        ' AdressenLogbuch.LogId=17.
        If nLogId <> -1 Then LogIdFilter = " AND AdressenLogbuch.LogId=" & nLogId & " "
        ' The follow-up condition works by flag. @WiedervorlageEntweder is 0 when nWiedervorlage
        ' is False, so notes flagged 0 or 1 pass. It is 1 when nWiedervorlage is True, so only
        ' notes flagged 1 pass. The follow-up date is shown as dd.mm.yyyy hh:mm, for example
        ' 07.10.2011 14:30, by joining style 104 with the first five characters of style 108.
        Dim Sql As String = "SELECT AdressenLogbuch.LogID, AdressenLogbuch.AdrGruppe, AdressenLogbuch.AdrNummer, " _
        & "  Convert(varchar(10), AdressenLogbuch.Datum, 104) As Datum, AdressenLogbuch.Bearbeiter, AdressenLogbuch.Bemerkung, CONVERT(smallint, AdressenLogbuch.Wiedervorlage) As Wiedervorlage, " _
        & " Convert(varchar(10), AdressenLogbuch.WiedervorlageDatum, 104) + ' ' + Convert(varchar(5), AdressenLogbuch.WiedervorlageDatum, 108) As " _
        & " WiedervorlageDatum, AdressenLogbuch.Erfasser, Adressen.SuchName, Adressen.Name1, Adressen.Name2, Adressen.PLZ, Adressen.Ort, Adressen.Straße, Adressen.Land, Adressen.Telefon, Adressen.Handy As Mobil, Adressen.Fax " _
        & " FROM AdressenLogbuch INNER JOIN Adressen ON Adressen.Nummer=AdressenLogbuch.AdrNummer AND Adressen.Gruppe=AdressenLogbuch.AdrGruppe " _
        & " WHERE AdrGruppe=@Gruppe AND AdrNummer=@Nummer " _
        & " AND (AdressenLogbuch.Wiedervorlage=@WiedervorlageEntweder OR AdressenLogbuch.Wiedervorlage=1)" _
        & LogIdFilter & " ORDER BY AdressenLogbuch.LogID "
        Dim SqlCmd As SqlCommand = AdrConnect.SqlConnector.CreateSqlCommand()
        SqlCmd.CommandText = Sql
        SqlCmd.Parameters.AddWithValue("@Gruppe", nAdr.Gruppe)
        SqlCmd.Parameters.AddWithValue("@Nummer", nAdr.Nummer)
        SqlCmd.Parameters.AddWithValue("@WiedervorlageEntweder", IIf(nWiedervorlage, 1, 0))

        Dim DTDocs As DataTable = AdrConnect.SqlConnector.GetData(SqlCmd)

        ' Nachlesen runs after the notes query and before the header is built, so the header uses
        ' the address fields as they stand after that call.
        If (Not IsNothing(nAdr)) Then
            nAdr.Nachlesen()
        End If

        'Kopf Datensatz
        Dim DsKopf As DataSet = CreateKopfDataSet_NotizListe(nAdr, False)

        'Daten Datensatz
        Dim DsDocs As New DataSet()
        DsDocs.Tables.Add(DTDocs)

        Dim objD As New clsDruckAllgemein( _
        IIf(nVorschau, clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Vorschau, clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Drucken), _
        App.ProgPfad.DatenPfad, App.ProgPfad.LokalerPfad)

        ' Form type 6340 must match CreateFormulartyp_NotizListe; the batch method uses the same
        ' number.
        objD.AddDocument(New clsAllgemeinerLLDatenProvider(6340, nVorlageNr, DsKopf, DsDocs, "Adressen Notizliste"), "Adressen Notizliste")

    End Function

    ''' <summary>
    ''' Drucken der filterbaren wiedervorlage- oder Notizliste einer Gruppe der Adressen im Stapel.
    ''' </summary>
    ''' <param name="nVorschau"></param>
    ''' <param name="nVorlageNr"></param>
    ''' <param name="nFilter"></param>
    ''' <returns></returns>
    Public Function Drucken_NotizListeStapel(ByVal nVorschau As Boolean, _
                                       ByVal nVorlageNr As Integer, _
                                       ByVal nFilter As NotizDruckFilter) As Boolean

        ' Builds the notes query from the filter. The base WHERE 1=1 lets each optional condition
        ' be appended with AND, whether or not earlier ones were added. Conditions for selection
        ' membership, clerk, recorder and the two date ranges appear only when the filter asks for
        ' them. The follow-up flag condition always comes last, followed by ordering by follow-up
        ' date and then entry date, newest first.
        Dim SqlCmd As SqlCommand = AdrConnect.SqlConnector.CreateSqlCommand()
        SqlCmd.CommandText = "SELECT AdressenLogbuch.LogID, AdressenLogbuch.AdrGruppe, AdressenLogbuch.AdrNummer, " _
        & "  Convert(varchar(10), AdressenLogbuch.Datum, 104) As Datum, AdressenLogbuch.Bearbeiter, AdressenLogbuch.Bemerkung, CONVERT(smallint, AdressenLogbuch.Wiedervorlage) As Wiedervorlage, " _
        & " Convert(varchar(10), AdressenLogbuch.WiedervorlageDatum, 104) + ' ' + Convert(varchar(5), AdressenLogbuch.WiedervorlageDatum, 108) As " _
        & " WiedervorlageDatum, AdressenLogbuch.Erfasser, Adressen.SuchName, Adressen.Name1, Adressen.Name2, Adressen.PLZ, Adressen.Ort, Adressen.Straße, Adressen.Land, Adressen.Telefon, Adressen.Handy As Mobil, Adressen.Fax " _
        & " FROM AdressenLogbuch INNER JOIN Adressen ON Adressen.Nummer=AdressenLogbuch.AdrNummer AND Adressen.Gruppe=AdressenLogbuch.AdrGruppe " _
        & " WHERE 1=1 "

        ' With StapelAuswahl True, only notes of addresses selected on this computer pass. With
        ' False, the notes of all addresses are considered.
        If (nFilter.StapelAuswahl) Then
            SqlCmd.CommandText = SqlCmd.CommandText & " AND EXISTS(SELECT * FROM AdrAuswahlStapel WHERE Auswahl=1 AND RechnerId=@RechnerID " _
            & " AND AdrAuswahlStapel.Nummer=AdressenLogbuch.AdrNummer AND AdrAuswahlStapel.Gruppe=AdressenLogbuch.AdrGruppe) " _
            & " "
        End If
        ' A Nothing clerk means no clerk filter. Any other value, even an empty string, keeps
        ' notes whose Bearbeiter equals it, is 'Alle', or is NULL. With an empty string, only
        ' notes with an empty clerk, 'Alle' or NULL remain.
        If (Not IsNothing(nFilter.Sachbearbeiter)) Then
            SqlCmd.CommandText = SqlCmd.CommandText & " AND (AdressenLogbuch.Bearbeiter=@Sachbearbeiter OR AdressenLogbuch.Bearbeiter='Alle' OR AdressenLogbuch.Bearbeiter IS NULL) " _
            & " "
            SqlCmd.Parameters.AddWithValue("@Sachbearbeiter", nFilter.Sachbearbeiter)
        End If
        ' Erfasser follows the same rule on the recorder column: Nothing skips the clause, any
        ' other value also admits 'Alle' and NULL.
        If (Not IsNothing(nFilter.Erfasser)) Then
            SqlCmd.CommandText = SqlCmd.CommandText & " AND (AdressenLogbuch.Erfasser=@Erfasser OR AdressenLogbuch.Erfasser='Alle' OR AdressenLogbuch.Erfasser IS NULL) " _
            & " "
            SqlCmd.Parameters.AddWithValue("@Erfasser", nFilter.Erfasser)
        End If
        ' The range clause is added only when either bound differs from the NotizDruckFilter
        ' defaults 12/31/1899 and 12/31/2999 (month/day/year literals). Both bounds are then
        ' written into the statement as formatted date text and apply inclusively. Example: Von
        ' set to 10/1/2011 with Bis left at its default adds a range from that day to 12/31/2999.
        If (nFilter.WiedervorlageDatumVon <> #12/31/1899# OrElse nFilter.WiedervorlageDatumBis <> #12/31/2999#) Then
            SqlCmd.CommandText = SqlCmd.CommandText & " AND (AdressenLogbuch.WiedervorlageDatum>='" & UtilDate.DateToSQLFormat(nFilter.WiedervorlageDatumVon) & "' AND AdressenLogbuch.WiedervorlageDatum<='" & UtilDate.DateToSQLFormat(nFilter.WiedervorlageDatumBis) & "') " _
            & " "
        End If
        ' The entry date range follows the same rule on AdressenLogbuch.Datum.
        If (nFilter.ErfassungsDatumVon <> #12/31/1899# OrElse nFilter.ErfassungsDatumBis <> #12/31/2999#) Then
            SqlCmd.CommandText = SqlCmd.CommandText & " AND (AdressenLogbuch.Datum>='" & UtilDate.DateToSQLFormat(nFilter.ErfassungsDatumVon) & "' AND AdressenLogbuch.Datum<='" & UtilDate.DateToSQLFormat(nFilter.ErfassungsDatumBis) & "') " _
            & " "
        End If
        ' Same flag rule as in Drucken_NotizListe: a filter with Wiedervorlage False lists notes
        ' flagged 0 or 1, and True lists only those flagged 1.
        SqlCmd.CommandText = SqlCmd.CommandText & " AND (AdressenLogbuch.Wiedervorlage=@WiedervorlageEntweder OR AdressenLogbuch.Wiedervorlage=1) " _
        & " ORDER BY AdressenLogbuch.WiedervorlageDatum DESC, AdressenLogbuch.Datum DESC "
        ' @RechnerID is bound even when StapelAuswahl is False and the statement does not refer to
        ' it.
        SqlCmd.Parameters.AddWithValue("@RechnerID", AdrConnect.SqlConnector.GetSqlComputerId)
        SqlCmd.Parameters.AddWithValue("@WiedervorlageEntweder", IIf(nFilter.Wiedervorlage, 1, 0))

        ' All matching notes, from any number of addresses, go into one document. Its header is
        ' the blank address from CreateKopfDataSet_NotizListe(Nothing, ...), titled by the
        ' filter's Wiedervorlage flag.
        Dim DTDocs As DataTable = AdrConnect.SqlConnector.GetData(SqlCmd)

        'Kopf Datensatz
        Dim DsKopf As DataSet = CreateKopfDataSet_NotizListe(Nothing, nFilter.Wiedervorlage)

        'Daten Datensatz
        Dim DsDocs As New DataSet()
        DsDocs.Tables.Add(DTDocs)

        Dim objD As New clsDruckAllgemein( _
        IIf(nVorschau, clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Vorschau, clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Drucken), _
        App.ProgPfad.DatenPfad, App.ProgPfad.LokalerPfad)

        objD.AddDocument(New clsAllgemeinerLLDatenProvider(6340, nVorlageNr, DsKopf, DsDocs, "Adressen NotizListe"), "Adressen NotizListe")

        Return True

    End Function

#End Region

#Region "ExtraKlasse für Notiz-Druckfilter"

    ''' <summary>
    ''' Holds the criteria for Drucken_NotizListeStapel. The defaults select only the batch
    ''' selection, set no clerk or recorder filter, add no date clause, and admit notes with either
    ''' follow-up flag. The date defaults double as the no-filter markers, so an open range must
    ''' keep exactly these values.
    ''' </summary>
    Public Class NotizDruckFilter

        Public Sub New()

        End Sub

        ''' <summary>
        ''' Sets only the selection and follow-up choices; every other criterion keeps its
        ''' initializer value.
        ''' </summary>
        Public Sub New(ByVal nStapelAuswahl As Boolean, _
                       ByVal nWiedervorlage As Boolean)
            Me.StapelAuswahl = nStapelAuswahl
            Me.Wiedervorlage = nWiedervorlage
        End Sub


        ''' <summary>
        ''' True by default, so a filter built with the parameterless constructor restricts notes to
        ''' the batch selection of this computer.
        ''' </summary>
        Public Property StapelAuswahl As Boolean = True

        ''' <summary>
        ''' Nothing means no filter, and any string, including an empty one, turns the clause on;
        ''' the same holds for Erfasser.
        ''' </summary>
        Public Property Sachbearbeiter As String = Nothing

        Public Property Erfasser As String = Nothing

        ''' <summary>
        ''' The four date defaults are the exact values Drucken_NotizListeStapel compares against
        ''' when deciding whether to add a date clause.
        ''' </summary>
        Public Property ErfassungsDatumVon As Date = #12/31/1899#

        Public Property ErfassungsDatumBis As Date = #12/31/2999#

        Public Property WiedervorlageDatumVon As Date = #12/31/1899#

        Public Property WiedervorlageDatumBis As Date = #12/31/2999#

        ''' <summary>
        ''' False admits notes with flag 0 or 1; True admits only flag 1 and also switches the
        ''' header title to Wiedervorlageliste.
        ''' </summary>
        Public Property Wiedervorlage As Boolean = False

    End Class

#End Region

#Region "Formulartyp 'Notizblatt'"

    ''' <summary>
    ''' Defines the Notizblatt form type (6350). The header sample combines the full address record
    ''' with one note's fields under Notiz.* names, and the data sample is a single BemerkungsText
    ''' column. The same SqlCommand serves both samples by replacing its CommandText. Returns True
    ''' whenever CreateFormularTyp completes without throwing.
    ''' </summary>
    Public Function CreateFormulartyp_Notizblatt() As Boolean

        'Die Schritte zum Festlegen eines Druck-Formulartypen:
        '1. Spalten-Definitionen (= KopfDatensatz) und Daten (= PositionsDatensatz) festlegen

        '2. Ein Beispiel DataSet = Vorlage definieren und übergeben:

        '2.1 Dokument-KopfDatensatz
        Dim SqlCmd As SqlCommand = AdrConnect.SqlConnector.CreateSqlCommand()
        SqlCmd.CommandText = " SELECT TOP 1 " _
        & "10889 As AdrNummer, 1 As AdrGruppe, 3 As Untergruppe, 'Kunde' As UntergruppeText, 'Müller' As Suchname, 'Müller, Thomas' As Name1, 'Thomas Müller' As Name2, " _
        & "  '97076' As PLZ, 'Würzburg' As Ort, 'Hauptstraße 12' As Straße, 'D' As Land, '0000 100100' As Telefon, '0000 1001030' As Fax, '0000 20020030' As Mobil, " _
        & " 'Familie Müller' As Name3, 'mueller@mail.example' As eMail, 'www.firma.example' As Website, 'Herr' As Anrede, 'Müller Verwalter' As zuHänden, 'Sparkasse' As [Konto.Bankname], '432267890' As [Konto.BankKontoNummer], " _
        & " '79050000' As [Konto.BLZ], 'SPAKDE55001' As [Konto.BIC], 'DE0179050000432267890' As [Konto.IBAN], 'Thomas Müller' As [Konto.KontoInhaber], " _
        & "  1 As [Konto.Bankeinzug], 'Bearbeiter1' As Bearbeiter, '07.10.2011' As Anlagedatum, " _
        & "  'Sehr geehrte Damen und Herren, ' As Briefanrede, 1 As Fahrtzone, 'Neukunde im System' As InterneBemerkung, 'Bitte Daten nachprüfen.' As ExterneBemerkung, " _
        & "  '10845' As FibuKontonummer, '8010' As GegenKonto, 1 As Markiert, 1 As MwSt, 19 As MwStSatz, " _
        & "  '01' As SchlussTextNummer, 1 As [Zahlung.Mahnen], " _
        & "  35 As [Zahlung.Projekt_Zahlungsziel], 10 As [Zahlung.Projekt_Skontoziel], " _
        & " 2 As [Zahlung.Projekt_Skontosatz], 30 As [Zahlung.Regie_Zahlungsziel], " _
        & " 8 As [Zahlung.Regie_Skontoziel], 3 As [Zahlung.Regie_Skontosatz], " _
        & " 1 As [Bonität.Stufe], 'Zahlt immer pünktlich' As [Bonität.Bezeichnung], 1 As [Bonität.Ampelfarbe], " _
        & "  'FreiesFeld1' As [Userdef.Bezeichnung1], 'FreiesFeld2' As [Userdef.Bezeichnung2], 'FreiesFeld3' As [Userdef.Bezeichnung3], " _
        & " 'FreiesFeld4' As [Userdef.Bezeichnung4], 'FreiesFeld5' As [Userdef.Bezeichnung5], 'FreiesFeld6' As [Userdef.Bezeichnung6], " _
        & " 'FreiesFeld7' As [Userdef.Bezeichnung7], 'FreiesFeld8' As [Userdef.Bezeichnung8], 'FreiesFeld9' As [Userdef.Bezeichnung9], " _
        & " 'FreiesFeld10' As [Userdef.Bezeichnung10], 'FreiesFeld11' As [Userdef.Bezeichnung11], 'FreiesFeld12' As [Userdef.Bezeichnung12], " _
        & " 'FreierText1' As [Userdef.Wert1], 'FreierText2' As [Userdef.Wert2], 'FreierText3' As [Userdef.Wert3], " _
        & " 'FreierText4' As [Userdef.Wert4], 'FreierText5' As [Userdef.Wert5], 'FreierText6' As [Userdef.Wert6], " _
        & " 'FreierText7' As [Userdef.Wert7], 'FreierText8' As [Userdef.Wert8], 'FreierText9' As [Userdef.Wert9], " _
        & " 'FreierText10' As [Userdef.Wert10], 'FreierDatumText11' As [Userdef.Wert11], 'FreierDatumText12' As [Userdef.Wert12], " _
        & " " _
        & " 1 As [Notiz.LogID], " _
        & " '05.10.2011' As [Notiz.Datum], 'Bearbeiter1' As [Notiz.Bearbeiter], 'Kunden anrufen wegen Angebot.' As [Notiz.Bemerkung], 1 As [Notiz.Wiedervorlage], " _
        & " '07.10.2011' As [Notiz.WiedervorlageDatum], 'Bearbeiter2' As [Notiz.Erfasser] " _
        & " FROM Adressen "
        ' The one-row constant result serves directly as the header table, as in the Datenblatt
        ' definition.
        Dim DtDocs As DataTable = AdrConnect.SqlConnector.GetData(SqlCmd)
        Dim DsKopf As New DataSet()
        DsKopf.Tables.Add(DtDocs)

        '2.2 Daten-Daten
        SqlCmd.CommandText = " SELECT TOP 1 " _
        & " 'Kunden anrufen wegen Angebot.' As BemerkungsText FROM Adressen"
        ' The second sample reuses the command with new text; it yields the single BemerkungsText
        ' column that Drucken_Notizblatt also produces.
        Dim DtData As DataTable = AdrConnect.SqlConnector.GetData(SqlCmd)
        Dim DsData As New DataSet()
        DsData.Tables.Add(DtData)

        Dim OC As clsCreateFormulartyp = New clsCreateFormulartyp()
        OC.CreateFormularTyp(SqlConnect.GetSqlCon, 6350, 1, 2, "$Daten$Formular\AdressenNotizblatt.lst", "Adressen.Notizblatt", "Adressen Notizblatt", "1.Vorlage", DsKopf, DsData)

        Return True

    End Function

#End Region

#Region "Druck des Notizblatts einer Adresse (Adr und Stapel)"

    ''' <summary>
    ''' Prints one note of one address as a Notizblatt document (6350). The header is the query row
    ''' itself, combining the address record, its user-defined fields and the note identified by
    ''' nLogId; the data part repeats the note text as BemerkungsText. If the LogID does not belong
    ''' to the address, the header table is empty, while the data query, which filters only by
    ''' LogID, can still return the text.
    ''' </summary>
    Public Function Drucken_Notizblatt(ByVal nAdr As Adresse, _
    ByVal nVorschau As Boolean, _
    ByVal nVorlageNr As Integer, _
    ByVal nLogId As Integer) As Boolean

        Dim SqlCmd As SqlCommand = AdrConnect.SqlConnector.CreateSqlCommand()
        ' TOP 1 together with the LogID filter leaves at most one row. Because AdressenLogbuch is
        ' inner-joined, an address without that note yields no header row.
        SqlCmd.CommandText = " SELECT TOP 1" _
        & "  Adressen.Nummer As AdrNummer, Adressen.Gruppe As AdrGruppe, Adressen.[UnterGruppe], AdrGruppe.Gruppe As UntergruppeText, Adressen.[SuchName], Adressen.[Name1], " _
        & " Adressen.[Name2], " _
        & "  Adressen.PLZ, Adressen.Ort, Adressen.Straße, Adressen.Land, Adressen.Telefon, Adressen.Fax, Adressen.Handy As Mobil, " _
        & " Adressen.Name3, Adressen.eMail, Adressen.Website, Adressen.Anrede, Adressen.zuHänden, Adressen.[BankName] As [Konto.Bankname], Adressen.[BankKontoNummer] As [Konto.BankKontoNummer], " _
        & "  Adressen.BLZ As [Konto.BLZ], Adressen.BIC As [Konto.BIC], Adressen.IBAN As [Konto.IBAN], Adressen.KontoInhaber As [Konto.KontoInhaber], " _
        & "  Convert(int, Adressen.Bankeinzung) As [Konto.Bankeinzug], Adressen.[Bearbeiter], Adressen.Anlagedatum, " _
        & "  Adressen.Briefanrede, Adressen.Fahrtzone, Adressen.[Bemerkung] As InterneBemerkung, Adressen.[SonderBemerkung] As ExterneBemerkung, " _
        & "  Adressen.FibuKontonummer, Adressen.GegenKonto, " _
        & " Convert(int,Adressen.Markiert) As [Markiert], Adressen.MwSt, Adressen.MwStSatz, " _
        & "  Adressen.SchlussTextNummer, Convert(int, Adressen.[Mahnen]) As [Zahlung.Mahnen], " _
        & "  Adressen.[Zahlungsfrist] As [Zahlung.Projekt_Zahlungsziel], Adressen.[Skontofrist] As [Zahlung.Projekt_Skontoziel], " _
        & " Adressen.[Skonto] As [Zahlung.Projekt_Skontosatz], Adressen.[Regie_Zahlungsfrist] As [Zahlung.Regie_Zahlungsziel], " _
        & " Adressen.[Regie_Skontofrist] As [Zahlung.Regie_Skontoziel], Adressen.[Regie_Skonto] As [Zahlung.Regie_Skontosatz], " _
        & " Adressen.[Bonität] As [Bonität.Stufe], " _
        & " (SELECT TOP 1 Bezeichnung FROM Bonitätsgruppen WHERE Bonitätsgruppen.Stufe=Adressen.Bonität) As [Bonität.Bezeichnung], " _
        & " (SELECT TOP 1 Ampelfarbe FROM Bonitätsgruppen WHERE Bonitätsgruppen.Stufe=Adressen.Bonität) As [Bonität.Ampelfarbe], " _
        & "  (SELECT TOP 1 ud.Bezeichnung FROM AdressenUserdefBezeichnung As ud WHERE ud.Gruppe=Adressen.UnterGruppe AND ud.Nummer=1) As [Userdef.Bezeichnung1], " _
        & "  (SELECT TOP 1 ud.Bezeichnung FROM AdressenUserdefBezeichnung As ud WHERE ud.Gruppe=Adressen.UnterGruppe AND ud.Nummer=2) As [Userdef.Bezeichnung2], " _
        & "  (SELECT TOP 1 ud.Bezeichnung FROM AdressenUserdefBezeichnung As ud WHERE ud.Gruppe=Adressen.UnterGruppe AND ud.Nummer=3) As [Userdef.Bezeichnung3], " _
        & "  (SELECT TOP 1 ud.Bezeichnung FROM AdressenUserdefBezeichnung As ud WHERE ud.Gruppe=Adressen.UnterGruppe AND ud.Nummer=4) As [Userdef.Bezeichnung4], " _
        & "  (SELECT TOP 1 ud.Bezeichnung FROM AdressenUserdefBezeichnung As ud WHERE ud.Gruppe=Adressen.UnterGruppe AND ud.Nummer=5) As [Userdef.Bezeichnung5], " _
        & "  (SELECT TOP 1 ud.Bezeichnung FROM AdressenUserdefBezeichnung As ud WHERE ud.Gruppe=Adressen.UnterGruppe AND ud.Nummer=6) As [Userdef.Bezeichnung6], " _
        & "  (SELECT TOP 1 ud.Bezeichnung FROM AdressenUserdefBezeichnung As ud WHERE ud.Gruppe=Adressen.UnterGruppe AND ud.Nummer=7) As [Userdef.Bezeichnung7], " _
        & "  (SELECT TOP 1 ud.Bezeichnung FROM AdressenUserdefBezeichnung As ud WHERE ud.Gruppe=Adressen.UnterGruppe AND ud.Nummer=8) As [Userdef.Bezeichnung8], " _
        & "  (SELECT TOP 1 ud.Bezeichnung FROM AdressenUserdefBezeichnung As ud WHERE ud.Gruppe=Adressen.UnterGruppe AND ud.Nummer=9) As [Userdef.Bezeichnung9], " _
        & "  (SELECT TOP 1 ud.Bezeichnung FROM AdressenUserdefBezeichnung As ud WHERE ud.Gruppe=Adressen.UnterGruppe AND ud.Nummer=10) As [Userdef.Bezeichnung10], " _
        & "  (SELECT TOP 1 ud.Bezeichnung FROM AdressenUserdefBezeichnung As ud WHERE ud.Gruppe=Adressen.UnterGruppe AND ud.Nummer=11) As [Userdef.Bezeichnung11], " _
        & "  (SELECT TOP 1 ud.Bezeichnung FROM AdressenUserdefBezeichnung As ud WHERE ud.Gruppe=Adressen.UnterGruppe AND ud.Nummer=12) As [Userdef.Bezeichnung12], " _
        & "  AdressenUserdef.Userdef1 As [Userdef.Wert1], AdressenUserdef.Userdef2 As [Userdef.Wert2], AdressenUserdef.Userdef3 As [Userdef.Wert3], " _
        & " AdressenUserdef.Userdef4 As [Userdef.Wert4], AdressenUserdef.Userdef5 As [Userdef.Wert5], AdressenUserdef.Userdef6 As [Userdef.Wert6], " _
        & " AdressenUserdef.Userdef7 As [Userdef.Wert7], AdressenUserdef.Userdef8 As [Userdef.Wert8], AdressenUserdef.Userdef9 As [Userdef.Wert9], " _
        & " AdressenUserdef.Userdef10 As [Userdef.Wert10], " _
        & "  CONVERT(varchar(10), isnull(AdressenUserdef.Userdef11, '1900-01-01T00:00:00'), 104) As [Userdef.Wert11], " _
        & "  CONVERT(varchar(10), isnull(AdressenUserdef.Userdef12, '1900-01-01T00:00:00'), 104) As [Userdef.Wert12], " _
        & "  " _
        & "  AdressenLogbuch.LogID As [Notiz.LogID], " _
        & "  Convert(varchar(10), AdressenLogbuch.Datum, 104) As [Notiz.Datum], AdressenLogbuch.Bearbeiter As [Notiz.Bearbeiter], AdressenLogbuch.Bemerkung As [Notiz.Bemerkung], CONVERT(smallint, AdressenLogbuch.Wiedervorlage) As [Notiz.Wiedervorlage], " _
        & "  Convert(varchar(10), AdressenLogbuch.WiedervorlageDatum, 104) + ' ' + Convert(varchar(5), AdressenLogbuch.WiedervorlageDatum, 108) As [Notiz.WiedervorlageDatum], AdressenLogbuch.Erfasser As [Notiz.Erfasser] " _
        & " FROM AdressenLogbuch INNER JOIN Adressen ON Adressen.Nummer=AdressenLogbuch.AdrNummer AND Adressen.Gruppe=AdressenLogbuch.AdrGruppe " _
        & " LEFT OUTER JOIN AdrGruppe ON AdrGruppe.Nummer=Adressen.UnterGruppe" _
        & " LEFT OUTER JOIN AdressenUserdef ON AdressenUserdef.AdrNummer=Adressen.Nummer AND AdressenUserdef.AdrGruppe=Adressen.Gruppe" _
        & " " _
        & " WHERE Adressen.Gruppe=@Gruppe AND Adressen.Nummer=@Nummer " _
        & " AND AdressenLogbuch.LogId=@LogID "
        ' With TOP 1 and a single LogID, this ordering only fixes which row wins if several match.
        SqlCmd.CommandText = SqlCmd.CommandText & " ORDER BY AdressenLogbuch.LogID "
        SqlCmd.Parameters.AddWithValue("@Gruppe", nAdr.Gruppe)
        SqlCmd.Parameters.AddWithValue("@Nummer", nAdr.Nummer)
        SqlCmd.Parameters.AddWithValue("@LogID", nLogId)

        Dim DTDocs As DataTable = AdrConnect.SqlConnector.GetData(SqlCmd)

        'Kopf Datensatz
        Dim DsKopf As New DataSet()
        DsKopf.Tables.Add(DTDocs)

        'Daten Datensatz (die Notiz)
        SqlCmd.CommandText = " SELECT TOP 1" & " AdressenLogbuch.Bemerkung As BemerkungsText FROM AdressenLogbuch WHERE AdressenLogbuch.LogID=@LogID"
        ' The command is reused with new text. Its already bound @LogID supplies the note id,
        ' while @Gruppe and @Nummer stay bound but unused by this statement.
        Dim DtData As DataTable = AdrConnect.SqlConnector.GetData(SqlCmd)
        Dim DsDocs As New DataSet()
        DsDocs.Tables.Add(DtData)

        Dim objD As New clsDruckAllgemein( _
        IIf(nVorschau, clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Vorschau, clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Drucken), _
        App.ProgPfad.DatenPfad, App.ProgPfad.LokalerPfad)

        ' Form type 6350 must match CreateFormulartyp_Notizblatt.
        objD.AddDocument(New clsAllgemeinerLLDatenProvider(6350, nVorlageNr, DsKopf, DsDocs, "Adressen Notizblatt"), "Adressen Notizblatt")

    End Function

#End Region

#Region "Formulartyp 'UmsatzKurzListe'"

    ''' <summary>
    ''' Defines the Umsatzkurzliste form type (6360). It uses a title header and a constant row
    ''' whose SumUmsatzNetto and SumUmsatzBrutto columns mirror those the print method reads from
    ''' AdrAuswahlStapel. Returns True whenever CreateFormularTyp completes without throwing.
    ''' </summary>
    Public Function CreateFormulartyp_UmsatzKurzListe() As Boolean

        'Die Schritte zum Festlegen eines Druck-Formulartypen:
        '1. Spalten-Definitionen (= KopfDatensatz) und Daten (= PositionsDatensatz) festlegen

        '2. Ein Beispiel DataSet = Vorlage definieren und übergeben:

        '2.1 Dokument-KopfDatensatz
        Dim DsKopf As DataSet = CreateKopfDataSet_UmsatzKurzListe("Umsatzkurzliste")

        '2.2 Daten-Daten
        Dim SqlCmd As SqlCommand = AdrConnect.SqlConnector.CreateSqlCommand()
        SqlCmd.CommandText = "SELECT TOP 1 " _
        & "10889 As AdrNummer, 1 As AdrGruppe, 'Müller' As SuchName, 'Müller, Thomas' As Name1, 'Thomas Müller' As Name2, " _
        & " '97076' As PLZ, 'Würzburg' As Ort, 'Hauptstraße 12' As Straße, 'D' As Land, '0000 100100' As Telefon, '0000 1001030' As Fax, " _
        & " '0000 20020030' As Mobil, 20981 As SumUmsatzNetto, 24967 As SumUmsatzBrutto" _
        & " FROM Adressen "
        Dim DtData As DataTable = AdrConnect.SqlConnector.GetData(SqlCmd)
        Dim DsData As New DataSet()
        DsData.Tables.Add(DtData)

        Dim OC As clsCreateFormulartyp = New clsCreateFormulartyp()
        OC.CreateFormularTyp(SqlConnect.GetSqlCon, 6360, 1, 2, "$Daten$Formular\AdressenUmsatzkurzliste.lst", "Adressen.Umsatzkurzliste", "Adressen Umsatzkurzliste", "1.Vorlage", DsKopf, DsData)

        Return True

    End Function

    ''' <summary>
    ''' Same one-column title header as the other list forms, kept as its own builder for this form
    ''' type.
    ''' </summary>
    Private Function CreateKopfDataSet_UmsatzKurzListe(ByVal nListenBezeichnung As String) As DataSet

        Dim DsKopf As New DataSet()

        Dim DtKopf As New DataTable()

        DtKopf.Columns.Add("Listenbezeichnung", GetType(String))

        DtKopf.Rows.Add(New Object() _
        {nListenBezeichnung})

        DsKopf.Tables.Add(DtKopf)

        Return DsKopf

    End Function

#End Region

#Region "Druck der UmsatzKurzListe (Stapel/eine Adresse)"

    ''' <summary>
    ''' Prints the revenue short list for the batch selection only; there is no single-address
    ''' variant. The revenue totals are read from each address's AdrAuswahlStapel row rather than
    ''' computed here, so they show whatever that table holds at print time. All rows go into one
    ''' document, and the method returns True even for an empty selection.
    ''' </summary>
    Public Function Drucken_UmsatzKurzListeStapel(ByVal nVorschau As Boolean, _
    ByVal nVorlageNr As Integer, _
    ByVal nDruckSortierung As DruckSortierung) As Boolean

        Dim SqlCmd As SqlCommand = AdrConnect.SqlConnector.CreateSqlCommand()
        SqlCmd.CommandText = " SELECT Adressen.Nummer As AdrNummer, Adressen.Gruppe As AdrGruppe, Adressen.Suchname, Adressen.Name1, Adressen.Name2, " _
        & "  Adressen.PLZ, Adressen.Ort, Adressen.Straße, Adressen.Land, Adressen.Telefon, Adressen.Fax, Adressen.Handy As Mobil, " _
        & " AdrAuswahlStapel.SumUmsatzNetto, AdrAuswahlStapel.SumUmsatzBrutto " _
        & " FROM Adressen  " _
        & " INNER JOIN AdrAuswahlStapel ON AdrAuswahlStapel.Nummer=Adressen.Nummer AND AdrAuswahlStapel.Gruppe=Adressen.Gruppe" _
        & "  WHERE AdrAuswahlStapel.RechnerId=@RechnerId AND AdrAuswahlStapel.Auswahl=1" _
        & " "
        ' Because the sums live in AdrAuswahlStapel, a DruckSortierung naming SumUmsatzNetto or
        ' SumUmsatzBrutto orders the list by revenue; the name is bracketed with doubled closing
        ' brackets as in the other batch queries.
        If (Not nDruckSortierung Is Nothing) Then
            SqlCmd.CommandText = SqlCmd.CommandText & " ORDER BY AdrAuswahlStapel.[" & Replace(nDruckSortierung.SortFeldName, "]", "]]") & "] " & nDruckSortierung.SortRichtung.ToString
            If (Not UtilString.IsStringLeer(nDruckSortierung.SortFeldName2) _
               AndAlso Not UtilString.IsStringLeer(nDruckSortierung.SortRichtung2)) Then
                SqlCmd.CommandText = SqlCmd.CommandText & ", AdrAuswahlStapel.[" & Replace(nDruckSortierung.SortFeldName2, "]", "]]") & "] " & nDruckSortierung.SortRichtung2.ToString
            End If
        End If
        SqlCmd.Parameters.AddWithValue("@RechnerId", AdrConnect.SqlConnector.GetSqlComputerId)

        Dim DTDocs As DataTable = AdrConnect.SqlConnector.GetData(SqlCmd)

        'Kopf Datensatz
        Dim DsKopf As DataSet = CreateKopfDataSet_UmsatzKurzListe("Umsatzkurzliste")

        'Daten Datensatz
        Dim DsDocs As New DataSet()
        DsDocs.Tables.Add(DTDocs)

        Dim objD As New clsDruckAllgemein( _
        IIf(nVorschau, clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Vorschau, clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Drucken), _
        App.ProgPfad.DatenPfad, App.ProgPfad.LokalerPfad)

        ' Form type 6360 must match CreateFormulartyp_UmsatzKurzListe.
        objD.AddDocument(New clsAllgemeinerLLDatenProvider(6360, nVorlageNr, DsKopf, DsDocs, "Adressen Umsatzkurzliste"), "Adressen Umsatzkurzliste")

        Return True

    End Function

#End Region

#Region "CreateFormulartypen"

    ''' <summary>
    ''' Shared entry that defines all seven address form types on a fresh AdrDrucken instance, in
    ''' the order of the FormularTyp values 6300 to 6360. The individual results are ignored and the
    ''' method returns True. An exception in one definition stops the ones after it.
    ''' </summary>
    Public Shared Function CreateAdressenFormulartypen() As Boolean

        Dim oAdrD As AdrDrucken = New AdrDrucken
        oAdrD.CreateFormulartyp_Statistik()
        oAdrD.CreateFormulartyp_TelefonListe()
        oAdrD.CreateFormulartyp_Datenblatt()
        oAdrD.CreateFormulartyp_KurzListe()
        oAdrD.CreateFormulartyp_NotizListe()
        oAdrD.CreateFormulartyp_Notizblatt()
        oAdrD.CreateFormulartyp_UmsatzKurzListe()

        Return True

    End Function

#End Region

#Region "ExtraKlasse Druck-Reihenfolge"

    ''' <summary>
    ''' Describes up to two ORDER BY keys on AdrAuswahlStapel columns for the batch print methods.
    ''' When an instance is passed, the first key is always used; the second is used only when its
    ''' name and direction both pass the non-empty checks.
    ''' </summary>
    Public Class DruckSortierung

        Public Sub New()

        End Sub

        ''' <summary>
        ''' Sets the first key only; SortFeldName2 stays Nothing, so no second key is appended.
        ''' </summary>
        Public Sub New(ByVal nSortFeldName As String, _
                       ByVal nSortRichtung As SortRichtungOption)
            Me.SortFeldName = nSortFeldName
            Me.SortRichtung = nSortRichtung
        End Sub

        ''' <summary>
        ''' The member names go into SQL through ToString, so they must stay exactly ASC and DESC;
        ''' any other name would produce an invalid ORDER BY.
        ''' </summary>
        Enum SortRichtungOption
            ASC
            DESC
        End Enum

        ''' <summary>
        ''' Bare column name in AdrAuswahlStapel. The print methods add the brackets and the table
        ''' prefix themselves, so neither may be included here.
        ''' </summary>
        Property SortFeldName As String

        Property SortRichtung As SortRichtungOption

        Property SortFeldName2 As String

        Property SortRichtung2 As SortRichtungOption

    End Class

#End Region

End Class
