' Builds the print jobs for the time-recording reports and registers the report form types they
' print into. Each report follows one pattern. A Kopf function returns a one-table DataSet for the
' header. A Details function returns a one-table DataSet for the list, taken from a stored
' procedure, an inline query, or a procedure fed through temp tables. A Drucken function wraps
' both in a data provider and hands it to clsDruckAllgemein. The ZFFormularTypen value used at
' print time is the one the matching CreateFormulartyp function registers with sample data.
' Helpers report failures by message box and return Nothing, which the Drucken functions treat as
' "add no document".
Imports System.Data.SqlClient

Public Class ZFDruckProvider
    ''' <summary>
    ''' Form type ids. Each member is used twice: once by its CreateFormulartyp function to register
    ''' the template, and once by the matching Drucken function when it builds the data provider.
    ''' Changing a value on only one side breaks the link between a report and its registered form.
    ''' KostenstellenlisteKST uses 7010, outside the run 7000 to 7009; nothing in this class relies
    ''' on the values being contiguous, only on each being distinct.
    ''' </summary>
    Public Enum ZFFormularTypen
        StundenListeKurz = 7000
        StundenListeLang = 7001
        Kostenstellenliste = 7002
        KostenstellenlisteKST = 7010
        Lohnartliste = 7003
        ProjektListeKurz = 7004
        ProjektListeLang = 7005
        MonatsabschlussDetail = 7006
        MonatsabschlussListe = 7007
        AusloeselisteDetail = 7008
        AusloeselisteListe = 7009
    End Enum

#Region "Formulartypen anlegen"
    ''' <summary>
    ''' Registers form type StundenListeKurz. The two literal SELECTs return one-row sample tables
    ''' whose column names are the fields the template can bind to. The head names Nummer, Name and
    ''' Monat are the same ones Kopf_StundenListe builds at print time, so renaming a column on one
    ''' side only leaves the template without data for that field. Returns True whenever
    ''' CreateFormularTyp returns without throwing. An exception is not caught here and reaches the
    ''' caller.
    ''' </summary>
    Public Function CreateFormulartyp_StundenListeKurz() As Boolean
        'SQL Query für das "Leerformular" erstellen
        Dim dtKopf As DataTable = Quatero.Zeiterfassung.ZeitErfConnect.SqlConnector.GetData("SELECT TOP 1 10 As [Nummer], 'Max Mustermann' As [Name], '02/2016'As [Monat]")
        ' Head and list are wrapped in separate DataSets because CreateFormularTyp takes them as
        ' two arguments. This mirrors how the Drucken functions pass a header DataSet and a detail
        ' DataSet to clsAllgemeinerLLDatenProvider.
        Dim ds_Kopf As New DataSet
        ds_Kopf.Tables.Add(dtKopf)

        ' The list sample fixes the short list's row fields as Datum, Stunden and Bemerkung, all
        ' as text, so the template treats them as preformatted strings.
        Dim dtListe As DataTable = Quatero.Zeiterfassung.ZeitErfConnect.SqlConnector.GetData("SELECT 'Do 11.02.2016' As [Datum], '3,75 h' As [Stunden], 'Zeitausgleich' As [Bemerkung]")
        Dim ds_Liste As New DataSet
        ds_Liste.Tables.Add(dtListe)

        'Formulartyp erstellen
        Dim objCreateFormulart As New quatero.Druckengine.clsCreateFormulartyp

        ' Arguments in order: connection, form type id as Integer, two numeric arguments
        ' interpreted by the print engine, the template file path, two name strings, a template
        ' label, then the head and list sample DataSets.
        objCreateFormulart.CreateFormularTyp(
            Quatero.Basis.Datenbank.SqlConnect.GetSqlCon(),
            CInt(ZFFormularTypen.StundenListeKurz),
            1,
            2,
            "$Daten$FORMULAR\ZeitErf_StdL_K.LST",
            "Zeiterfassung.Stundenliste Kurz",
            "Zeiterfassung Stundenliste Kurz",
            "1.Vorlage",
            ds_Kopf,
            ds_Liste
        )
        ' The result does not reflect what CreateFormularTyp did. Only an exception distinguishes
        ' failure, and it propagates to the caller.
        Return True
    End Function

    ''' <summary>
    ''' Same registration as the short list. The list sample carries the wider set Datum, SollAZ,
    ''' IstAZ, VonBis, Stunden, Pause, Auslöse and Bemerkung. The head keeps the three columns
    ''' shared with the short list, because both hour lists print their header from
    ''' Kopf_StundenListe.
    ''' </summary>
    Public Function CreateFormulartyp_StundenListeLang() As Boolean
        'SQL Query für das "Leerformular" erstellen
        Dim dtKopf As DataTable = Quatero.Zeiterfassung.ZeitErfConnect.SqlConnector.GetData("SELECT TOP 1 10 As [Nummer], 'Max Mustermann' As [Name], '02/2016' As [Monat]")
        Dim ds_Kopf As New DataSet
        ds_Kopf.Tables.Add(dtKopf)

        ' SollAZ is aliased without AS. T-SQL accepts a bare alias, so the column is still named
        ' SollAZ in the returned table.
        Dim dtListe As DataTable = Quatero.Zeiterfassung.ZeitErfConnect.SqlConnector.GetData("SELECT 'Do 11.02.2016' As [Datum], '8,75' [SollAZ],'6,50' As [IstAZ], '08:00 - 11:45' As [VonBis], '3,75' As [Stunden], '0,25' As [Pause], '35,00' As [Auslöse], 'Zeitausgleich' As [Bemerkung]")
        Dim ds_Liste As New DataSet
        ds_Liste.Tables.Add(dtListe)

        'Formulartyp erstellen
        Dim objCreateFormulart As New quatero.Druckengine.clsCreateFormulartyp

        objCreateFormulart.CreateFormularTyp(
                            Quatero.Basis.Datenbank.SqlConnect.GetSqlCon(),
                            CInt(ZFFormularTypen.StundenListeLang),
                            1,
                            2,
                            "$Daten$FORMULAR\ZeitErf_StdL_L.LST",
                            "Zeiterfassung.Stundenliste Lang",
                            "Zeiterfassung Stundenliste Lang",
                            "1.Vorlage",
                            ds_Kopf,
                            ds_Liste
                        )
        Return True
    End Function

    ''' <summary>
    ''' Registers the per-employee cost centre list. It has the same head as the hour lists, because
    ''' Kopf_Kostenstellenliste also builds Nummer, Name and Monat. The list has one row per
    ''' booking, with the cost centre in front.
    ''' </summary>
    Public Function CreateFormulartyp_Kostenstellenliste() As Boolean
        'SQL Query für das "Leerformular" erstellen
        Dim dtKopf As DataTable = Quatero.Zeiterfassung.ZeitErfConnect.SqlConnector.GetData("SELECT TOP 1 10 As [Nummer], 'Max Mustermann' AS [Name], '02/2016' AS [Monat]")
        Dim ds_Kopf As New DataSet
        ds_Kopf.Tables.Add(dtKopf)

        ' The KST sample is one string holding number and text together, so the template treats
        ' the cost centre as a single text field rather than two.
        Dim dtListe As DataTable = Quatero.Zeiterfassung.ZeitErfConnect.SqlConnector.GetData("SELECT '014 - Krank' As [KST], 'Do 11.02.2016' As [Datum],'08:00 - 11:45' As [VonBis], '3,75 h' As [Stunden], 'Bemerkung zur Kostenstelle' As [Bemerkung]")
        Dim ds_Liste As New DataSet
        ds_Liste.Tables.Add(dtListe)

        'Formulartyp erstellen
        Dim objCreateFormulart As New quatero.Druckengine.clsCreateFormulartyp

        objCreateFormulart.CreateFormularTyp(
                            Quatero.Basis.Datenbank.SqlConnect.GetSqlCon(),
                            CInt(ZFFormularTypen.Kostenstellenliste),
                            1,
                            2,
                            "$Daten$FORMULAR\ZeitErf_KStL.LST",
                            "Zeiterfassung.Kostenstellenliste",
                            "Zeiterfassung Kostenstellenliste",
                            "1.Vorlage",
                            ds_Kopf,
                            ds_Liste
                        )
        Return True
    End Function
    ''' <summary>
    ''' Registers the cross-employee cost centre list. The head has only Monat, matching
    ''' Kopf_KostenstellenlisteKST. The employee moves into each list row as Monteur, because this
    ''' report is printed as one document for all selected employees.
    ''' </summary>
    Public Function CreateFormulartyp_KostenstellenlisteKST() As Boolean
        'SQL Query für das "Leerformular" erstellen
        Dim dtKopf As DataTable = Quatero.Zeiterfassung.ZeitErfConnect.SqlConnector.GetData("SELECT TOP 1 '08/2020' As [Monat]")
        Dim ds_Kopf As New DataSet
        ds_Kopf.Tables.Add(dtKopf)

        ' List fields are KST, Monteur, Datum, VonBis and Stunden. Keep them in step with what
        ' ZeitErf_Druck_KostenstellenListeKST returns, since that procedure fills this form.
        Dim dtListe As DataTable = Quatero.Zeiterfassung.ZeitErfConnect.SqlConnector.GetData("SELECT '014 - Krank' As [KST], 'Müller' As [Monteur], 'Mo 31.08.2020' As [Datum], '08:00 - 11:45' As [VonBis], '3.75 h' As [Stunden]")
        Dim ds_Liste As New DataSet
        ds_Liste.Tables.Add(dtListe)

        'Formulartyp erstellen
        Dim objCreateFormulart As New quatero.Druckengine.clsCreateFormulartyp

        objCreateFormulart.CreateFormularTyp(
                            Quatero.Basis.Datenbank.SqlConnect.GetSqlCon(),
                            CInt(ZFFormularTypen.KostenstellenlisteKST),
                            1,
                            2,
                            "$Daten$FORMULAR\ZeitErf_KstLKst.LST",
                            "Zeiterfassung.Kostenstellenliste Kostenstelle",
                            "Zeiterfassung Kostenstellenliste Kostenstelle",
                            "1.Vorlage",
                            ds_Kopf,
                            ds_Liste
                        )
        Return True
    End Function

    ''' <summary>
    ''' Registers the wage type list with the three-column head used by Kopf_Lohnartliste. The list
    ''' sample has the fields LArt, Datum, VonBis and Stunden.
    ''' </summary>
    Public Function CreateFormulartyp_Lohnartliste() As Boolean
        'SQL Query für das "Leerformular" erstellen
        Dim dtKopf As DataTable = Quatero.Zeiterfassung.ZeitErfConnect.SqlConnector.GetData("SELECT TOP 1 10 As [Nummer], 'Max Mustermann' AS [Name], '02/2016' AS [Monat]")
        Dim ds_Kopf As New DataSet
        ds_Kopf.Tables.Add(dtKopf)

        ' LArt holds the wage type number and its text in one string, in the same way KST does on
        ' the cost centre forms.
        Dim dtListe As DataTable = Quatero.Zeiterfassung.ZeitErfConnect.SqlConnector.GetData("SELECT '11330 - Überstunden 25%' As [LArt], 'Do 11.02.2016' As [Datum],'08:00 - 11:45' As [VonBis], '3,75 h' As [Stunden]")
        Dim ds_Liste As New DataSet
        ds_Liste.Tables.Add(dtListe)

        'Formulartyp erstellen
        Dim objCreateFormulart As New quatero.Druckengine.clsCreateFormulartyp

        objCreateFormulart.CreateFormularTyp(
                            Quatero.Basis.Datenbank.SqlConnect.GetSqlCon(),
                            CInt(ZFFormularTypen.Lohnartliste),
                            1,
                            2,
                            "$Daten$FORMULAR\ZeitErf_LAL.LST",
                            "Zeiterfassung.Lohnartliste",
                            "Zeiterfassung Lohnartliste",
                            "1.Vorlage",
                            ds_Kopf,
                            ds_Liste
                        )
        Return True
    End Function

    ''' <summary>
    ''' Registers the short project list. Its head columns ProjektNr, Projekt_AdrSuchName and
    ''' Projekt_Bezeichnung are the aliases Kopf_ProjektListe uses in both parts of its UNION and in
    ''' its fallback query, so an alias renamed there must be renamed here too.
    ''' </summary>
    Public Function CreateFormulartyp_ProjektListeKurz() As Boolean
        'SQL Query für das "Leerformular" erstellen
        Dim dtKopf As DataTable = Quatero.Zeiterfassung.ZeitErfConnect.SqlConnector.GetData("SELECT 'A-1615448/2005' AS [ProjektNr], 'Huber' As [Projekt_AdrSuchName], 'Neubau' As [Projekt_Bezeichnung]")
        Dim ds_Kopf As New DataSet
        ds_Kopf.Tables.Add(dtKopf)

        ' The list is per booking: employee name, time span, date and hours. No date range is part
        ' of the head, because the project lists are filtered only by project.
        Dim dtListe As DataTable = Quatero.Zeiterfassung.ZeitErfConnect.SqlConnector.GetData("SELECT 'Max Mustermann' As [Name], '08:00 - 11:45' As [VonBis], 'Do 11.02.2016' As [Datum],'3,75 h' As [Stunden]")
        Dim ds_Liste As New DataSet
        ds_Liste.Tables.Add(dtListe)

        'Formulartyp erstellen
        Dim objCreateFormulart As New quatero.Druckengine.clsCreateFormulartyp

        objCreateFormulart.CreateFormularTyp(
                            Quatero.Basis.Datenbank.SqlConnect.GetSqlCon(),
                            CInt(ZFFormularTypen.ProjektListeKurz),
                            1,
                            2,
                            "$Daten$FORMULAR\ZeitErf_ProjL_K.LST",
                            "Zeiterfassung.Projektliste Kurz",
                            "Zeiterfassung Projektliste Kurz",
                            "1.Vorlage",
                            ds_Kopf,
                            ds_Liste
                        )
        Return True
    End Function

    ''' <summary>
    ''' Registers the long project list. It shares the head with the short list and adds KST, LArt
    ''' and Bemerkung to the list sample.
    ''' </summary>
    Public Function CreateFormulartyp_ProjektListeLang() As Boolean
        'SQL Query für das "Leerformular" erstellen
        Dim dtKopf As DataTable = Quatero.Zeiterfassung.ZeitErfConnect.SqlConnector.GetData("SELECT 'A-1615448/2005' AS [ProjektNr], 'Huber' As [Projekt_AdrSuchName], 'Neubau' As [Projekt_Bezeichnung]")
        Dim ds_Kopf As New DataSet
        ds_Kopf.Tables.Add(dtKopf)

        Dim dtListe As DataTable = Quatero.Zeiterfassung.ZeitErfConnect.SqlConnector.GetData("SELECT 'Max Mustermann' As [Name], 'Do 11.02.2016' As [Datum],'3,75 h' As [Stunden], '014 - Krank' As [KST], '11330 - Überstunden 25%' As [LArt], 'Zeitausgleich' As [Bemerkung]")
        Dim ds_Liste As New DataSet
        ds_Liste.Tables.Add(dtListe)

        'Formulartyp erstellen
        Dim objCreateFormulart As New quatero.Druckengine.clsCreateFormulartyp

        objCreateFormulart.CreateFormularTyp(
                            Quatero.Basis.Datenbank.SqlConnect.GetSqlCon(),
                            CInt(ZFFormularTypen.ProjektListeLang),
                            1,
                            2,
                            "$Daten$FORMULAR\ZeitErf_ProjL_L.LST",
                            "Zeiterfassung.Projektliste Lang",
                            "Zeiterfassung Projektliste Lang",
                            "1.Vorlage",
                            ds_Kopf,
                            ds_Liste
                        )
        Return True
    End Function

    ''' <summary>
    ''' Registers the detailed monthly summary. Here the head sample defines the whole set of
    ''' summary fields. At print time those values come from ZeitErf_Druck_Monatsabschluss_Detail
    ''' through Kopf_MonatsabschlussDetail, so that procedure's result columns are what the template
    ''' actually receives. The list sample has the three columns that Details_MonatsabschlussDetail
    ''' later returns as empty strings.
    ''' </summary>
    Public Function CreateFormulartyp_MonatsabschlussDetail() As Boolean
        'SQL Query für das "Leerformular" erstellen
        Dim dtKopf As DataTable = ZeitErfConnect.SqlConnector.GetData("SELECT TOP 1 '10' As [Nummer], 'Max Mustermann' AS [Name], '02/2016' AS [Monat], '150,00 h' AS [SollAZ], '169,00 h' AS [IstAZ], '8,25 h' AS [Url], '16,25 h' AS [Krank], '27,5 h' AS [ArbZeit], '15,75 h' AS [ZA], '4,75 h' AS [BezÜStd], '0,00 h' AS [Url_VM], '225,00 h' AS [Url_Neu], '-8,25 h' AS [Url_LM], '216,75 h' AS [Url_Rest], '0,00 h' AS [Krank_VM], '16,25 h' AS [Krank_LM], '16,25 h' AS [Krank_Bisher], '0,00 h' AS [ÜStd_VM], '27,50 h' AS [ÜStd_LM], '-15,75 h' AS [ÜStd_ZA], '4,75 h' AS [ÜStd_Bez],'-7,50 h' AS [ÜStd_Man], '20,00 h' AS [ÜStd_Rest], 'h' As [Druckausgabe], '8,1' As [DsTagesSollAZ], '120,00 h' As [Normalstunden], '1,25' As [Ü1Multi], '1,25' As [Ü2Multi], '1,50' As [Ü3Multi], '2,00' As [Ü4Multi], '3,00' As [Ü5Multi], '4,00' As [Ü6Multi], '10,0 h' As [Ü1], '4,0 h' As [Ü2], '1,0 h' As [Ü3], '0,0 h' As [Ü4], '0,0 h' As [Ü5], '0,0 h' As [Ü6], '19,0 h' As [Überstunden], '193,50 h' As [Leistungsstunden], '0,0 T' As [UVM_Tag], '1,0 T' As [ULM_Tag], '26,8 T' As [URest_Tag], '0,0 T' As [KVM_Tag], '2,0 T' As [KAM_Tag], '2,0 T' As [KBisher_Tag], 1 As [ZaVisible], '1,00' As [ÜStd_Man_Tag], '8,00 h' As [Url_Man], '1,00 T' As [Url_Man_Tag], 35,00 As [Ausloese], 1 As [UrlaubTageweise], 0 As [KrankTageweise]")

        ' The head sample mixes text, such as hour values with a unit, and bare numbers, such as
        ' ZaVisible, UrlaubTageweise and KrankTageweise. The template sees these sample types when
        ' it is designed.
        Dim ds_Kopf As New DataSet
        ds_Kopf.Tables.Add(dtKopf)

        Dim dtListe As DataTable = ZeitErfConnect.SqlConnector.GetData("SELECT 'Do 11.02.2016' As [Datum],'3,75 h' As [Stunden], 'Zeitausgleich' As [Bemerkung]")
        Dim ds_Liste As New DataSet
        ds_Liste.Tables.Add(dtListe)

        'Formulartyp erstellen
        Dim objCreateFormulart As New quatero.Druckengine.clsCreateFormulartyp

        ' The form type id and template path registered here are the same ones used by
        ' Drucken_MonatsabschlussDetail and PDF_MonatsabschlussDetail, which both build providers
        ' for MonatsabschlussDetail.
        objCreateFormulart.CreateFormularTyp(Quatero.Basis.Datenbank.SqlConnect.GetSqlCon(),
                            CInt(ZFFormularTypen.MonatsabschlussDetail),
                            1,
                            2,
                            "$Daten$FORMULAR\ZeitErf_MAL_D.LST",
                            "Zeiterfassung.Monatsabschlußliste Detail",
                            "Zeiterfassung Monatsabschlußliste Detail",
                            "1.Vorlage",
                            ds_Kopf,
                            ds_Liste)

        Return True
    End Function

    ''' <summary>
    ''' Registers the monthly summary list. The head has only Monat, and the list has one row per
    ''' employee with remaining leave, sick time and overtime figures, in hours and in days.
    ''' </summary>
    Public Function CreateFormulartyp_MonatsabschlussListe() As Boolean
        'SQL Query für das "Leerformular" erstellen
        Dim dtKopf As DataTable = ZeitErfConnect.SqlConnector.GetData("SELECT '02/2016' AS [Monat]")

        Dim ds_Kopf As New DataSet
        ds_Kopf.Tables.Add(dtKopf)

        ' These column names are what ZeitErf_Druck_Monatsabschluss_Liste must deliver for the
        ' template fields to be filled at print time.
        Dim dtListe As DataTable = ZeitErfConnect.SqlConnector.GetData("SELECT 'Max Mustermann' As [Name],'14,26 h' As [RestUrlaub], '8,25 h' As [BishKrank],'-16,75 h' As [FehlzÜStd], '17,75' As [genZA],'12,00' As [bezÜStd], '7,75' As [manÜStd], '10 T' AS [RestUrlaubTage], '1 T' As [BishKrankTage]")
        Dim ds_Liste As New DataSet
        ds_Liste.Tables.Add(dtListe)

        'Formulartyp erstellen
        Dim objCreateFormulart As New quatero.Druckengine.clsCreateFormulartyp

        objCreateFormulart.CreateFormularTyp(Quatero.Basis.Datenbank.SqlConnect.GetSqlCon(),
                            CInt(ZFFormularTypen.MonatsabschlussListe),
                            1,
                            2,
                            "$Daten$FORMULAR\ZeitErf_MAL_L.LST",
                            "Zeiterfassung.Monatsabschlußliste Liste",
                            "Zeiterfassung Monatsabschlußliste Liste",
                            "1.Vorlage",
                            ds_Kopf,
                            ds_Liste)

        Return True
    End Function

    ''' <summary>
    ''' Registers the detailed allowance list for one employee. It has a three-column head like the
    ''' hour lists and one list row per day, with the allowance and a remark.
    ''' </summary>
    Public Function CreateFormulartyp_AusloeselisteDetail() As Boolean
        'SQL Query für das "Leerformular" erstellen
        Dim dtKopf As DataTable = ZeitErfConnect.SqlConnector.GetData("SELECT 'Max Mustermann' AS [Name], '12345' AS [Nummer], '02/2016' AS [Monat]")
        Dim ds_Kopf As New DataSet
        ds_Kopf.Tables.Add(dtKopf)

        ' Tag, Ausloese and Bemerkung are the fields the template binds to. The print-time rows
        ' come from ZeitErf_Druck_Ausloeseliste_Details.
        Dim dtListe As DataTable = ZeitErfConnect.SqlConnector.GetData("SELECT '11.02.2016' AS [Tag], '45,79' as [Ausloese], 'Bemerkung' AS [Bemerkung]")
        Dim ds_Liste As New DataSet
        ds_Liste.Tables.Add(dtListe)

        'Formulartyp erstellen
        Dim objCreateFormulart As New quatero.Druckengine.clsCreateFormulartyp

        objCreateFormulart.CreateFormularTyp(Quatero.Basis.Datenbank.SqlConnect.GetSqlCon(),
                            CInt(ZFFormularTypen.AusloeselisteDetail),
                            1,
                            2,
                            "$Daten$Formular\ZeitErf_Ausl_D.LST",
                            "Zeiterfassung.Auslöseliste Detail",
                            "Zeiterfassung Auslöseliste Detail",
                            "1.Vorlage",
                            ds_Kopf,
                            ds_Liste)

        Return True
    End Function

    ''' <summary>
    ''' Registers the allowance summary list. The head holds only Monat.
    ''' </summary>
    Public Function CreateFormulartyp_AusloeselisteListe() As Boolean
        'SQL Query für das "Leerformular" erstellen
        Dim dtKopf As DataTable = ZeitErfConnect.SqlConnector.GetData("SELECT '02/2016' AS [Monat]")
        Dim ds_Kopf As New DataSet
        ds_Kopf.Tables.Add(dtKopf)

        ' Name and Ausloese are exactly the aliases produced by the inline query in
        ' Details_AusloeseListeListe, so the two must stay in step.
        Dim dtListe As DataTable = ZeitErfConnect.SqlConnector.GetData("SELECT 'Max Mustermann' AS [Name], '45,79' as [Ausloese]")
        Dim ds_Liste As New DataSet
        ds_Liste.Tables.Add(dtListe)

        'Formulartyp erstellen
        Dim objCreateFormulart As New quatero.Druckengine.clsCreateFormulartyp

        objCreateFormulart.CreateFormularTyp(Quatero.Basis.Datenbank.SqlConnect.GetSqlCon(),
                            CInt(ZFFormularTypen.AusloeselisteListe),
                            1,
                            2,
                            "$Daten$Formular\ZeitErf_Ausl_L.LST",
                            "Zeiterfassung.Auslöseliste Liste",
                            "Zeiterfassung Auslöseliste Liste",
                            "1.Vorlage",
                            ds_Kopf,
                            ds_Liste)

        Return True
    End Function
#End Region

#Region "StundenLister"
    'KOPF: Parameter SQL-Abfrage mit Leerfeldern (/Vorlage)
    Private Function Kopf_StundenListe(ByVal Nummer As Integer, ByVal Name As String, ByVal Monat As String) As DataSet
        ' Builds the header for the short and long hour lists, including those printed along with
        ' the monthly summaries. The result is one table with one row and the columns Nummer
        ' (Long), Name and Monat. Monat is whatever label the caller passes, either a month string
        ' or a date range. On any exception the user sees a warning and the caller gets Nothing,
        ' which makes the calling loop skip this employee.
        Try
            Dim ds_Kopf As New DataSet
            Dim dt_Kopf As New DataTable

            dt_Kopf.Columns.Add("Nummer", GetType(Long))
            dt_Kopf.Columns.Add("Name", GetType(String))
            dt_Kopf.Columns.Add("Monat", GetType(String))
            ' Rows.Add assigns values by position, so the argument order must follow the
            ' Columns.Add order above.
            dt_Kopf.Rows.Add(Basis.Datentypen.UtilInt.NZ(Nummer), Basis.Datentypen.UtilString.NZ(Name), Basis.Datentypen.UtilString.NZ(Monat))

            ds_Kopf.Tables.Add(dt_Kopf)
            Return ds_Kopf
        Catch ex As Exception
            Windows.Forms.MessageBox.Show("Fehler StdListeLangKurz Kopf: " & vbCrLf & ex.Message, "Fehler beim Drucken!", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
            Return Nothing
        End Try

    End Function

    'DETAIL - KURZ: Sprozedur mit SQL-Abfrage 
    Private Function Details_StundenListeKurz(ByVal Nummer As Integer, ByVal Von As Date, ByVal Bis As Date) As DataSet
        ' Runs ZeitErf_Druck_StundenListe_Kurz for one employee and date range and wraps the
        ' result in a DataSet. A SqlException from the call is swallowed by the inner Try, leaving
        ' dt_Details as the empty table created above, so the employee still gets a document with
        ' no rows. Other exception types reach the outer handler, which warns and returns Nothing.
        Try
            Dim ds_Details As New DataSet
            Dim dt_Details As New DataTable

            Try
                Dim cmdDetail As New SqlClient.SqlCommand

                With cmdDetail
                    .Connection = Quatero.Zeiterfassung.ZeitErfConnect.SqlConnector.GetSqlCon
                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "ZeitErf_Druck_StundenListe_Kurz"
                    ' Raises the limit from SqlCommand's default of 30 seconds to 60.
                    .CommandTimeout = 60

                    ' AddWithValue infers the SQL type from the value. Integer gives Int and Date
                    ' gives DateTime, so Von and Bis reach the procedure with their time parts.
                    .Parameters.AddWithValue("@Nummer", Nummer)
                    .Parameters.AddWithValue("@Von", Von)
                    .Parameters.AddWithValue("@Bis", Bis)
                End With

                dt_Details = Quatero.Zeiterfassung.ZeitErfConnect.SqlConnector.GetData(cmdDetail)
            Catch ex As SqlClient.SqlException
            End Try

            ' If GetData returns Nothing, Tables.Add throws ArgumentNullException. The outer Catch
            ' then turns it into a warning and a Nothing result.
            ds_Details.Tables.Add(dt_Details)

            Return ds_Details


        Catch ex As Exception
            Windows.Forms.MessageBox.Show("Fehler StdListeKurz Detail: " & vbCrLf & ex.Message, "Fehler beim Drucken!", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
            Return Nothing
        End Try

    End Function
    ''' <summary>
    ''' Prints or previews the short hour list, one document per entry of DicMitarbeiter. The key is
    ''' the employee number; the value is the name used in the header and the document title.
    ''' Employees whose header or detail DataSet is Nothing are skipped without stopping the run.
    ''' True therefore means the loop completed, not that every employee was printed. An exception
    ''' inside the loop ends the whole job with an error message and False.
    ''' </summary>
    Public Function Drucken_StundenListeKurz(ByVal nVorschau As Boolean, ByVal Von As Date, ByVal Bis As Date, ByVal DicMitarbeiter As Dictionary(Of Long, String), Optional ByVal MonatsString As String = "") As Boolean
        Try
            ' The cursor is reset in Finally, so it is cleared on both the success and the error
            ' path.
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor

            Dim strDatumVonBis As String
            ' An empty MonatsString makes the header label the date range in the form dd.MM.yyyy -
            ' dd.MM.yyyy, built from the date parts of Von and Bis. A non-empty MonatsString is
            ' printed as given. MonatsString must not be Nothing: calling Equals on Nothing raises
            ' NullReferenceException, which lands in the Catch and returns False.
            If MonatsString.Equals("") Then
                strDatumVonBis = Von.Date.ToString("dd.MM.yyyy") & " - " & Bis.Date.ToString("dd.MM.yyyy")
            Else
                strDatumVonBis = MonatsString
            End If

            'Druckvorbereitung
            Dim objDruck As New quatero.Druckengine.clsDruckAllgemein(
                CType(IIf(nVorschau = True, quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Vorschau,
                    quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Drucken),
                    quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus), Basis.App.ProgPfad.DatenPfad, Basis.App.ProgPfad.LokalerPfad)

            ' The engine above was created in Vorschau or Drucken mode. IIf evaluates both
            ' branches and returns Object, hence the CType back to evrovanDruckAusgabeModus.
            ' StartDruckschleife opens the run that the AddDocument calls join and
            ' EndeDruckschleife closes, so documents are added between the two.
            objDruck.StartDruckschleife()


            'Daten für Druckvorlage abrufen
            For Each kvp In DicMitarbeiter
                ' The helpers take Integer, so the Long key goes through CInt. A key above
                ' Integer.MaxValue raises OverflowException and aborts the whole run through the
                ' outer Catch, not just this employee.
                Dim ds_Kopf As DataSet = Kopf_StundenListe(CInt(kvp.Key), kvp.Value, strDatumVonBis)
                Dim ds_details As DataSet = Details_StundenListeKurz(CInt(kvp.Key), Von, Bis)

                ' And evaluates both IsNothing checks. The document is added only when both
                ' DataSets exist; otherwise the helper's warning is the only trace of this
                ' employee.
                If Not IsNothing(ds_Kopf) And Not IsNothing(ds_details) Then
                    objDruck.AddDocument(
                    New quatero.Druckengine.clsAllgemeinerLLDatenProvider(CInt(ZFFormularTypen.StundenListeKurz), 1, ds_Kopf, ds_details, "Stundenliste Kurz"),
                    "Stundenliste Kurz: " & kvp.Value)
                End If
            Next

            ' Runs only when the loop finished without an exception. An exception jumps straight
            ' to the Catch.
            objDruck.EndeDruckschleife()
            Return True
        Catch ex As Exception

            Windows.Forms.MessageBox.Show("Fehler StdListeKurz: " & vbCrLf & ex.Message, "Fehler beim Drucken!", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            Return False

        Finally
            Windows.Forms.Cursor.Current = Nothing
        End Try
    End Function

    'DETAIL - LANG: Sprozedur mit SQL-Abfrage 
    Private Function Details_StundenListeLang(ByVal Nummer As Integer, ByVal Von As Date, ByVal Bis As Date) As DataSet
        ' Like the short variant, but the procedure also needs the month length and holiday
        ' information. The function first reads the employee's FeiertageBezahlen flag and builds a
        ' Feiertag object from Von. The inner Catch here takes every exception type, including
        ' failures of the flag lookup or of the Feiertag constructor. It leaves dt_Details as an
        ' empty table, so the long list then prints without rows instead of being skipped.
        Try
            Dim ds_Details As New DataSet
            Dim dt_Details As New DataTable

            Try
                ' Nummer is an Integer, so concatenating it yields a plain number in the SQL text.
                ' AdrGruppe 4 is the same address group this class uses for employees in its
                ' Adressen lookups.
                Dim blnFeiertage As Boolean = Basis.Datentypen.UtilBool.NZ(Quatero.Zeiterfassung.ZeitErfConnect.SqlConnector.GetOneValue("Select FeiertageBezahlen FROM ZF_Personal_SollArbeitszeiten WHERE AdrGruppe = 4 AND AdrNummer = " & Nummer))
                ' Feiertag receives only Von, so every holiday date passed below depends on Von
                ' alone. A range that reaches into another year still gets dates derived from Von.
                Dim objFeiertag As New Feiertag(Von)

                Dim cmdDetail As New SqlClient.SqlCommand
                With cmdDetail
                    .Connection = Quatero.Zeiterfassung.ZeitErfConnect.SqlConnector.GetSqlCon
                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "ZeitErf_Druck_StundenListe_Lang"
                    .CommandTimeout = 60

                    .Parameters.AddWithValue("@Nummer", Nummer)
                    .Parameters.AddWithValue("@Von", Von)
                    .Parameters.AddWithValue("@Bis", Bis)
                    ' CountOfDays is the length of Von's month: 30 for a 30-day month, 29 for a
                    ' February in a leap year. Bis is not considered, so a range spanning two
                    ' months reports the first month's length.
                    .Parameters.AddWithValue("@CountOfDays", DateTime.DaysInMonth(Von.Year, Von.Month))

                    ' When the flag is False, the nine fixed holiday dates are sent. When it is
                    ' True, these parameters are left out of the call entirely, so the procedure
                    ' has to run without them in that case.
                    If blnFeiertage = False Then
                        .Parameters.AddWithValue("@Neujahr", objFeiertag.dtmNeujahr)
                        .Parameters.AddWithValue("@Karfreitag", objFeiertag.dtmKarfreitag)
                        .Parameters.AddWithValue("@Ostermontag", objFeiertag.dtmOstermontag)
                        .Parameters.AddWithValue("@Maifeiertag", objFeiertag.dtmMaifeiertag)
                        .Parameters.AddWithValue("@ChristiHimmelfahrt", objFeiertag.dtmChrHimmelfahrt)
                        .Parameters.AddWithValue("@Pfingstmontag", objFeiertag.dtmPfingstmontag)
                        .Parameters.AddWithValue("@TagdDtEinheit", objFeiertag.dtmTagDtEinheit)
                        .Parameters.AddWithValue("@1Weihnachtstag", objFeiertag.dtm1Weihnachtstag)
                        .Parameters.AddWithValue("@2Weihnachtstag", objFeiertag.dtm2Weihnachtstag)
                    End If

                    ' Each optional holiday is sent as three values: whether the settings mark the
                    ' day as a holiday, its date from the Feiertag object, and the configured
                    ' hours. Flag and hours are read from Basis.Vorgaben by key name, with chk...
                    ' for the flag and txt... for the hours. A renamed settings key therefore
                    ' changes what reaches the matching parameter.
                    .Parameters.AddWithValue("@HlDreiKoenigeIsFeiertag", Basis.Vorgaben.VorgabeBool.GetVorgabewert("chkHl3Könige"))
                    .Parameters.AddWithValue("@HlDreiKoenige", objFeiertag.dtmHl3Könige)
                    .Parameters.AddWithValue("@HlDreiKoenigeStunden", Basis.Vorgaben.VorgabeDouble.GetVorgabewert("txtHl3Könige"))
                    .Parameters.AddWithValue("@RosenmontagIsFeiertag", Basis.Vorgaben.VorgabeBool.GetVorgabewert("chkRosenmontag"))
                    .Parameters.AddWithValue("@Rosenmontag", objFeiertag.dtmRosenmontag)
                    .Parameters.AddWithValue("@RosenmontagStunden", Basis.Vorgaben.VorgabeDouble.GetVorgabewert("txtRosenmontag"))
                    .Parameters.AddWithValue("@FaschingsdienstagIsFeiertag", Basis.Vorgaben.VorgabeBool.GetVorgabewert("chkFaschingsdienstag"))
                    .Parameters.AddWithValue("@Faschingsdienstag", objFeiertag.dtmFaschingsdienstag)
                    .Parameters.AddWithValue("@FaschingsdienstagStunden", Basis.Vorgaben.VorgabeDouble.GetVorgabewert("txtFaschingsdienstag"))
                    .Parameters.AddWithValue("@FronleichnamIsFeiertag", Basis.Vorgaben.VorgabeBool.GetVorgabewert("chkFronleichnam"))
                    .Parameters.AddWithValue("@Fronleichnam", objFeiertag.dtmFronleichnam)
                    .Parameters.AddWithValue("@FronleichnamStunden", Basis.Vorgaben.VorgabeDouble.GetVorgabewert("txtFronleichnam"))
                    .Parameters.AddWithValue("@MariaHimmelfahrtIsFeiertag", Basis.Vorgaben.VorgabeBool.GetVorgabewert("chkMariaHimmelfahrt"))
                    .Parameters.AddWithValue("@MariaHimmelfahrt", objFeiertag.dtmMariaHimmelfahrt)
                    .Parameters.AddWithValue("@MariaHimmelfahrtStunden", Basis.Vorgaben.VorgabeDouble.GetVorgabewert("txtMariaHimmelfahrt"))
                    .Parameters.AddWithValue("@WeltkindertagIsFeiertag", Basis.Vorgaben.VorgabeBool.GetVorgabewert("chkWeltkindertag"))
                    .Parameters.AddWithValue("@Weltkindertag", objFeiertag.dtmWeltkindertag)
                    .Parameters.AddWithValue("@WeltkindertagStunden", Basis.Vorgaben.VorgabeDouble.GetVorgabewert("txtWeltkindertag"))
                    .Parameters.AddWithValue("@ReformationstagIsFeiertag", Basis.Vorgaben.VorgabeBool.GetVorgabewert("chkReformationstag"))
                    .Parameters.AddWithValue("@Reformationstag", objFeiertag.dtmReformationstag)
                    .Parameters.AddWithValue("@ReformationstagStunden", Basis.Vorgaben.VorgabeDouble.GetVorgabewert("txtReformationstag"))
                    .Parameters.AddWithValue("@AllerheiligenIsFeiertag", Basis.Vorgaben.VorgabeBool.GetVorgabewert("chkAllerheiligen"))
                    .Parameters.AddWithValue("@Allerheiligen", objFeiertag.dtmAllerheiligen)
                    .Parameters.AddWithValue("@AllerheiligenStunden", Basis.Vorgaben.VorgabeDouble.GetVorgabewert("txtAllerheiligen"))
                    .Parameters.AddWithValue("@BußUndBettagIsFeiertag", Basis.Vorgaben.VorgabeBool.GetVorgabewert("chkBußUndBettag"))
                    .Parameters.AddWithValue("@BußUndBettag", objFeiertag.dtmBußUndBettag)
                    ' The reader chosen here decides the parameter type, because AddWithValue
                    ' infers it from the value. VorgabeInt produces an Int parameter and
                    ' VorgabeDouble a Float parameter.
                    .Parameters.AddWithValue("@BußUndBettagStunden", Basis.Vorgaben.VorgabeInt.GetVorgabewert("txtBußUndBettag"))
                    .Parameters.AddWithValue("@HeiligabendIsFeiertag", Basis.Vorgaben.VorgabeBool.GetVorgabewert("chkHeiligabend"))
                    .Parameters.AddWithValue("@Heiligabend", objFeiertag.dtmHeiligabend)
                    .Parameters.AddWithValue("@HeiligabendStunden", Basis.Vorgaben.VorgabeDouble.GetVorgabewert("txtHeiligabend"))
                    .Parameters.AddWithValue("@SylvesterIsFeiertag", Basis.Vorgaben.VorgabeBool.GetVorgabewert("chkSylvester"))
                    .Parameters.AddWithValue("@Sylvester", objFeiertag.dtmSylvester)
                    .Parameters.AddWithValue("@SylvesterStunden", Basis.Vorgaben.VorgabeDouble.GetVorgabewert("txtSylvester"))

                End With

                ' Any failure from here up to the holiday lookup ends in the empty inner Catch,
                ' and dt_Details keeps its empty initial table.
                dt_Details = Quatero.Zeiterfassung.ZeitErfConnect.SqlConnector.GetData(cmdDetail)
            Catch ex As Exception
            End Try

            ' The table is added whether the fetch succeeded or not. Only a failure outside the
            ' inner Try, such as a Nothing table here, produces the warning and a Nothing result.
            ds_Details.Tables.Add(dt_Details)

            Return ds_Details


        Catch ex As Exception
            Windows.Forms.MessageBox.Show("Fehler StdListeKurz Detail: " & vbCrLf & ex.Message, "Fehler beim Drucken!", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
            Return Nothing
        End Try

    End Function
    ''' <summary>
    ''' Same flow as Drucken_StundenListeKurz, with Details_StundenListeLang as data source and
    ''' StundenListeLang as form type. The header comes from the shared Kopf_StundenListe. Because
    ''' of the inner Catch in the detail helper, a failed query gives an empty document rather than
    ''' a skipped one.
    ''' </summary>
    Public Function Drucken_StundenListeLang(ByVal nVorschau As Boolean, ByVal Von As Date, ByVal Bis As Date, ByVal DicMitarbeiter As Dictionary(Of Long, String), Optional ByVal MonatsString As String = "") As Boolean
        Try
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor

            Dim strDatumVonBis As String
            If MonatsString.Equals("") Then
                strDatumVonBis = Von.Date.ToString("dd.MM.yyyy") & " - " & Bis.Date.ToString("dd.MM.yyyy")
            Else
                strDatumVonBis = MonatsString
            End If

            'Druckvorbereitung
            Dim objDruck As New quatero.Druckengine.clsDruckAllgemein(
                CType(IIf(nVorschau = True, quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Vorschau,
                    quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Drucken),
                    quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus), Basis.App.ProgPfad.DatenPfad, Basis.App.ProgPfad.LokalerPfad)

            objDruck.StartDruckschleife()


            'Daten für Druckvorlage abrufen
            For Each kvp In DicMitarbeiter
                Dim ds_Kopf As DataSet = Kopf_StundenListe(CInt(kvp.Key), kvp.Value, strDatumVonBis)
                ' Each call builds its own Feiertag object and reads the flag again, so N
                ' employees cause N flag lookups and N procedure calls.
                Dim ds_details As DataSet = Details_StundenListeLang(CInt(kvp.Key), Von, Bis)

                If Not IsNothing(ds_Kopf) And Not IsNothing(ds_details) Then
                    objDruck.AddDocument(
                    New quatero.Druckengine.clsAllgemeinerLLDatenProvider(CInt(ZFFormularTypen.StundenListeLang), 1, ds_Kopf, ds_details, "Stundenliste Lang"),
                    "Stundenliste Lang: " & kvp.Value)
                End If
            Next

            objDruck.EndeDruckschleife()
            Return True
        Catch ex As Exception

            Windows.Forms.MessageBox.Show("Fehler StdListeLang: " & vbCrLf & ex.Message, "Fehler beim Drucken!", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            Return False

        Finally
            Windows.Forms.Cursor.Current = Nothing
        End Try
    End Function

#End Region

#Region "Kostenstellenliste"
    'KOPF: Parameter SQL-Abfrage mit Leerfeldern (/Vorlage)
    Private Function Kopf_Kostenstellenliste(ByVal Nummer As Integer, ByVal Monat As String)
        ' Header for the per-employee cost centre list. Unlike Kopf_StundenListe, it does not use
        ' a name from the caller: it reads Name1 from Adressen (group 4) by employee number, so
        ' the printed name follows the address record. No return type is declared, so the function
        ' returns Object, and the caller's DataSet variable receives it by implicit conversion.
        Try
            Dim ds_Kopf As New DataSet
            Dim dt_Kopf As New DataTable

            dt_Kopf.Columns.Add("Nummer", GetType(Long))
            dt_Kopf.Columns.Add("Name", GetType(String))
            dt_Kopf.Columns.Add("Monat", GetType(String))
            dt_Kopf.Rows.Add(Basis.Datentypen.UtilInt.NZ(Nummer), Basis.Datentypen.UtilString.NZ(Quatero.Zeiterfassung.ZeitErfConnect.SqlConnector.GetOneValue("SELECT Name1 FROM Adressen WHERE Gruppe = 4 AND Nummer = " & Nummer)), Basis.Datentypen.UtilString.NZ(Monat))

            ds_Kopf.Tables.Add(dt_Kopf)
            Return ds_Kopf
        Catch ex As Exception
            Windows.Forms.MessageBox.Show("Fehler KSTListe Kopf: " & vbCrLf & ex.Message, "Fehler beim Drucken!", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
            Return Nothing
        End Try

    End Function

    'DETAIL:  
    Private Function Details_Kostenstellenliste(ByVal Nummer As Integer, ByVal Von As Date, ByVal Bis As Date, ByVal DicKST As Dictionary(Of String, String)) As DataSet
        ' Fetches one employee's bookings for the chosen cost centres. The cost centre filter is
        ' not a procedure parameter; it reaches ZeitErf_Druck_KostenstellenListe only through the
        ' temp table #TmpKostenstellenlisteDruck. The insert loop must therefore finish before
        ' GetData, and the drop must come after it. Any failure warns and returns Nothing, so that
        ' employee is skipped.
        Dim ds_ListeMitarbeiter As New DataSet
        Dim dt_ListMitarbeiter As New DataTable
        Try
            'TEMP-Kostenstellenliste erstellen
            Dim dicTmpKostenstellen As New Dictionary(Of String, String)
            ' The dictionary maps column name to SQL type. A cost centre key longer than 25
            ' characters exceeds this column's size.
            dicTmpKostenstellen.Add("KostenStelle", "nvarchar(25)")
            ZeitErfConnect.CreateTempTable("TmpKostenstellenlisteDruck", dicTmpKostenstellen)
            ' Clearing right after creating means the table holds only this call's cost centres,
            ' even if it already existed with rows, for example after an earlier call failed
            ' before reaching its drop.
            ZeitErfConnect.ClearTempTable("TmpKostenstellenlisteDruck")
            For Each kvp In DicKST
                ' Only the keys of DicKST are used; the values play no part here. Single quotes
                ' are doubled so the key stays one string literal: the key ab'c is sent as
                ' 'ab''c'. Each key costs one RunSql call.
                ZeitErfConnect.SqlConnector.RunSql("INSERT INTO #TmpKostenstellenlisteDruck (KostenStelle) VALUES ('" & Replace(kvp.Key, "'", "''") & "')")
            Next

            'KostenstellenListe abrufen
            Dim cmdDetails As New SqlClient.SqlCommand
            With cmdDetails
                .Connection = ZeitErfConnect.SqlConnector.GetSqlCon
                .CommandType = CommandType.StoredProcedure
                .CommandText = "ZeitErf_Druck_KostenstellenListe"
                .CommandTimeout = 60

                .Parameters.AddWithValue("@Nummer", Nummer)
                .Parameters.AddWithValue("@Von", Von)
                .Parameters.AddWithValue("@Bis", Bis)
            End With

            dt_ListMitarbeiter = ZeitErfConnect.SqlConnector.GetData(cmdDetails)

            ds_ListeMitarbeiter.Tables.Add(dt_ListMitarbeiter)

            ' The drop is reached only after a successful fetch. On an exception, control goes to
            ' the Catch and the table keeps its rows until the next Clear.
            ZeitErfConnect.DropTempTable("TmpKostenstellenlisteDruck")

            Return ds_ListeMitarbeiter


        Catch ex As Exception
            Windows.Forms.MessageBox.Show("Fehler KSTListe Detail: " & vbCrLf & ex.Message, "Fehler beim Drucken!", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Produces one Kostenstellenliste document per employee in DicMitarbeiter, each filtered by
    ''' the same DicKST. Details_Kostenstellenliste rebuilds the temp table on every call, so the
    ''' cost centre list is inserted again for each employee. For example, 5 employees and 10 cost
    ''' centres mean 50 INSERT statements.
    ''' </summary>
    Public Function Drucken_Kostenstellenliste(ByVal nVorschau As Boolean, ByVal Von As Date, ByVal Bis As Date, ByVal DicKST As Dictionary(Of String, String), ByVal DicMitarbeiter As Dictionary(Of Long, String), Optional ByVal MonatsString As String = "") As Boolean
        Try
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor


            Dim strDatumVonBis As String
            If MonatsString.Equals("") Then
                strDatumVonBis = Von.Date.ToString("dd.MM.yyyy") & " - " & Bis.Date.ToString("dd.MM.yyyy")
            Else
                strDatumVonBis = MonatsString
            End If

            'Druckvorbereitung
            Dim objDruck As New quatero.Druckengine.clsDruckAllgemein(
                CType(IIf(nVorschau = True, quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Vorschau,
                    quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Drucken),
                    quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus), Basis.App.ProgPfad.DatenPfad, Basis.App.ProgPfad.LokalerPfad)

            objDruck.StartDruckschleife()
            'Daten für Druckvorlage abrufen

            For Each kvp In DicMitarbeiter
                ' The name shown in the header is read from Adressen inside
                ' Kopf_Kostenstellenliste. kvp.Value is used only in the document title.
                Dim ds_kopf As DataSet = Kopf_Kostenstellenliste(CInt(kvp.Key), strDatumVonBis)
                Dim ds_details As DataSet = Details_Kostenstellenliste(CInt(kvp.Key), Von, Bis, DicKST)

                If Not IsNothing(ds_kopf) And Not IsNothing(ds_details) Then
                    objDruck.AddDocument(
                    New quatero.Druckengine.clsAllgemeinerLLDatenProvider(CInt(ZFFormularTypen.Kostenstellenliste), 1, ds_kopf, ds_details, "Kostenstellenliste"),
                    "Kostenstellenliste: " & kvp.Value)
                End If
            Next

            objDruck.EndeDruckschleife()
            Return True
        Catch ex As Exception

            Windows.Forms.MessageBox.Show("Fehler KSTListe: " & vbCrLf & ex.Message, "Fehler beim Drucken!", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            Return False

        Finally
            Windows.Forms.Cursor.Current = Nothing
        End Try
    End Function
    'KOPF: Parameter SQL-Abfrage mit Leerfeldern (/Vorlage)
    Private Function Kopf_KostenstellenlisteKST(ByVal Monat As String)
        ' Header with a single Monat column. The label is passed through UtilString.Convert, and
        ' the declared-less return gives an Object that holds the DataSet.
        Try
            Dim ds_Kopf As New DataSet
            Dim dt_Kopf As New DataTable
            dt_Kopf.Columns.Add("Monat", GetType(String))
            dt_Kopf.Rows.Add(Basis.Datentypen.UtilString.Convert(Monat))

            ds_Kopf.Tables.Add(dt_Kopf)
            Return ds_Kopf
        Catch ex As Exception
            Windows.Forms.MessageBox.Show("Fehler KSTKSTListe KST Kopf: " & vbCrLf & ex.Message, "Fehler beim Drucken!", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
            Return Nothing
        End Try

    End Function

    'DETAIL:  
    Private Function Details_KostenstellenlisteKST(ByVal von As Date, ByVal bis As Date, ByVal dicKST As Dictionary(Of String, String), ByVal dicMitarbeiter As Dictionary(Of Long, String))
        ' Fetches the cross-employee cost centre list in one call. Both filters travel through
        ' temp tables: #TmpKSTListeDruck gets the cost centre keys, and #TmpMontListeDruck gets
        ' the employee numbers and names. ZeitErf_Druck_KostenstellenListeKST itself receives only
        ' the date range. The temp table names differ from those of Details_Kostenstellenliste, so
        ' the two reports do not read each other's rows.
        Dim ds_ListeMitarbeiter As New DataSet
        Dim dt_ListMitarbeiter As New DataTable
        Try
            'TEMP-Kostenstellenliste erstellen
            Dim dicTmpKostenstellen As New Dictionary(Of String, String)
            Dim dicTmpMitarbeiter As New Dictionary(Of String, String)
            dicTmpKostenstellen.Add("KostenStelle", "nvarchar(25)")
            ' Nummer is int here although the dictionary key is Long. A key beyond the int range
            ' makes its INSERT fail, which ends the function in the Catch.
            dicTmpMitarbeiter.Add("Nummer", "int")
            dicTmpMitarbeiter.Add("Name", "nvarchar(250)")
            ZeitErfConnect.CreateTempTable("TmpKSTListeDruck", dicTmpKostenstellen)
            ZeitErfConnect.CreateTempTable("TmpMontListeDruck", dicTmpMitarbeiter)
            ZeitErfConnect.ClearTempTable("TmpKSTListeDruck")
            ZeitErfConnect.ClearTempTable("TmpMontListeDruck")

            For Each kvp In dicKST
                ZeitErfConnect.SqlConnector.RunSql("INSERT INTO #TmpKSTListeDruck (KostenStelle) VALUES ('" & Replace(kvp.Key, "'", "''") & "')")
            Next
            For Each kvp In dicMitarbeiter
                ' The numeric key is concatenated without quotes and the name with doubled single
                ' quotes. For example, key 7 and name ab'c give VALUES (7, 'ab''c').
                ZeitErfConnect.SqlConnector.RunSql("INSERT INTO #TmpMontListeDruck (Nummer, Name) VALUES (" & kvp.Key & ", '" & Replace(kvp.Value, "'", "''") & "')")
            Next

            'KostenstellenListe abrufen
            Dim cmdDetails As New SqlClient.SqlCommand
            cmdDetails.Connection = ZeitErfConnect.SqlConnector.GetSqlCon
            cmdDetails.CommandText = "ZeitErf_Druck_KostenstellenListeKST"
            cmdDetails.CommandType = CommandType.StoredProcedure
            cmdDetails.CommandTimeout = 60

            ' Von and Bis are sent as strings in the current culture's short date format, not as
            ' Date values. How they are read therefore depends on the client culture and the
            ' server's date settings, and the time part is dropped.
            cmdDetails.Parameters.AddWithValue("@Von", von.ToShortDateString)
            cmdDetails.Parameters.AddWithValue("@Bis", bis.ToShortDateString)

            dt_ListMitarbeiter = ZeitErfConnect.SqlConnector.GetData(cmdDetails)

            ds_ListeMitarbeiter.Tables.Add(dt_ListMitarbeiter)

            ZeitErfConnect.DropTempTable("TmpKSTListeDruck")
            ZeitErfConnect.DropTempTable("TmpMontListeDruck")

            Return ds_ListeMitarbeiter
        Catch ex As Exception
            Windows.Forms.MessageBox.Show("Fehler KSTListe KST Detail: " & vbCrLf & ex.Message, "Fehler beim Drucken!", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
            Return Nothing
        End Try

    End Function
    ''' <summary>
    ''' Builds one Kostenstellenliste KST document that covers all selected employees and cost
    ''' centres. Both sets reach the procedure through temp tables instead of a per-employee loop,
    ''' and the document is titled simply "Kostenstellenliste". Returns False with an error message
    ''' on any exception raised in this function.
    ''' </summary>
    Public Function Drucken_KostenstellenlisteKST(ByVal nVorschau As Boolean, ByVal von As Date, ByVal bis As Date, ByVal DicKST As Dictionary(Of String, String), ByVal DicMitarbeiter As Dictionary(Of Long, String), Optional ByVal MonatsString As String = "") As Boolean
        Try
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor

            Dim strDatumVonBis As String
            If MonatsString.Equals("") Then
                strDatumVonBis = von.Date.ToString("dd.MM.yyyy") & " - " & bis.Date.ToString("dd.MM.yyyy")
            Else
                strDatumVonBis = MonatsString
            End If

            'Druckvorbereitung
            Dim objDruck As New quatero.Druckengine.clsDruckAllgemein(
                CType(IIf(nVorschau = True, quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Vorschau,
                    quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Drucken),
                    quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus), Basis.App.ProgPfad.DatenPfad, Basis.App.ProgPfad.LokalerPfad)

            'Daten für Druckvorlage abrufen

            Dim ds_kopf As DataSet = Kopf_KostenstellenlisteKST(strDatumVonBis)
            Dim ds_details As DataSet = Details_KostenstellenlisteKST(von, bis, DicKST, DicMitarbeiter)

            ' AndAlso short-circuits, so the details check runs only when the header exists. The
            ' helpers have already both run by this point.
            If Not IsNothing(ds_kopf) AndAlso Not IsNothing(ds_details) Then
                objDruck.AddDocument(
                New quatero.Druckengine.clsAllgemeinerLLDatenProvider(CInt(ZFFormularTypen.KostenstellenlisteKST), 1, ds_kopf, ds_details, "Kostenstellenliste KST"),
                "Kostenstellenliste")
            End If

            Return True
        Catch ex As Exception

            Windows.Forms.MessageBox.Show("Fehler KSTListe: " & vbCrLf & ex.Message, "Fehler beim Drucken!", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            Return False
        End Try
    End Function
#End Region

#Region "Lohnartliste"
    'KOPF: Parameter SQL-Abfrage mit Leerfeldern (/Vorlage)
    Private Function Kopf_Lohnartliste(ByVal Nummer As Integer, ByVal Monat As String) As DataSet
        ' Same header layout as Kopf_Kostenstellenliste. The name is read from Adressen group 4 by
        ' number, but this function is typed As DataSet.
        Try
            Dim ds_Kopf As New DataSet
            Dim dt_Kopf As New DataTable

            dt_Kopf.Columns.Add("Nummer", GetType(Long))
            dt_Kopf.Columns.Add("Name", GetType(String))
            dt_Kopf.Columns.Add("Monat", GetType(String))
            dt_Kopf.Rows.Add(Basis.Datentypen.UtilInt.NZ(Nummer), Basis.Datentypen.UtilString.NZ(Quatero.Zeiterfassung.ZeitErfConnect.SqlConnector.GetOneValue("SELECT Name1 FROM Adressen WHERE Gruppe = 4 AND Nummer = " & Nummer)), Basis.Datentypen.UtilString.NZ(Monat))

            ds_Kopf.Tables.Add(dt_Kopf)
            Return ds_Kopf
        Catch ex As Exception
            Windows.Forms.MessageBox.Show("Fehler LAListe Kopf: " & vbCrLf & ex.Message, "Fehler beim Drucken!", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
            Return Nothing
        End Try

    End Function

    'DETAIL: Sprodedur mit SQL-Abfrage 
    Private Function Details_Lohnartliste(ByVal Nummer As Integer, ByVal Von As Date, ByVal Bis As Date, ByVal DicLA As Dictionary(Of String, String)) As DataSet
        ' Same temp-table pattern as Details_Kostenstellenliste, with wage types instead of cost
        ' centres. The keys of DicLA go into #TmpLohnartlisteDruck, an nvarchar(50) column.
        ' ZeitErf_Druck_LohnartlListe then runs for one employee and range. The temp table is
        ' cleared on entry and dropped only after a successful fetch.
        Dim ds_Details As New DataSet
        Dim dt_Details As New DataTable
        Try
            'TEMP-Lohnartenliste erstellen
            Dim dicTmpLohnarten As New Dictionary(Of String, String)
            dicTmpLohnarten.Add("Lohnart", "nvarchar(50)")
            ZeitErfConnect.CreateTempTable("TmpLohnartlisteDruck", dicTmpLohnarten)
            ZeitErfConnect.ClearTempTable("TmpLohnartlisteDruck")
            For Each kvp In DicLA
                ZeitErfConnect.SqlConnector.RunSql("INSERT INTO #TmpLohnartlisteDruck (Lohnart) VALUES ('" & Replace(kvp.Key, "'", "''") & "')")
            Next

            'Lohnartliste abrufen
            Dim cmdDetails As New SqlClient.SqlCommand
            With cmdDetails
                .Connection = ZeitErfConnect.SqlConnector.GetSqlCon
                .CommandType = CommandType.StoredProcedure
                .CommandText = "ZeitErf_Druck_LohnartlListe"
                .CommandTimeout = 60

                .Parameters.AddWithValue("@Nummer", Nummer)
                .Parameters.AddWithValue("@Von", Von)
                .Parameters.AddWithValue("@Bis", Bis)
            End With

            dt_Details = ZeitErfConnect.SqlConnector.GetData(cmdDetails)

            ds_Details.Tables.Add(dt_Details)

            ZeitErfConnect.DropTempTable("TmpLohnartlisteDruck")

            Return ds_Details

        Catch ex As Exception
            Windows.Forms.MessageBox.Show("Fehler LAListe Detail: " & vbCrLf & ex.Message, "Fehler beim Drucken!", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Produces one Lohnartliste document per employee, each filtered by the same DicLA. The wage
    ''' type list is reinserted for every employee, and employees whose helpers return Nothing are
    ''' skipped while the run continues.
    ''' </summary>
    Public Function Drucken_Lohnartliste(ByVal nVorschau As Boolean, ByVal Von As Date, ByVal Bis As Date, ByVal DicLA As Dictionary(Of String, String), ByVal DicMitarbeiter As Dictionary(Of Long, String), Optional ByVal MonatsString As String = "") As Boolean
        Try
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor

            Dim strDatumVonBis As String
            If MonatsString.Equals("") Then
                strDatumVonBis = Von.Date.ToString("dd.MM.yyyy") & " - " & Bis.Date.ToString("dd.MM.yyyy")
            Else
                strDatumVonBis = MonatsString
            End If

            'Druckvorbereitung
            Dim objDruck As New quatero.Druckengine.clsDruckAllgemein(
                CType(IIf(nVorschau = True, quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Vorschau,
                    quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Drucken),
                    quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus), Basis.App.ProgPfad.DatenPfad, Basis.App.ProgPfad.LokalerPfad)

            objDruck.StartDruckschleife()

            'Daten für Druckvorlage abrufen
            For Each kvp In DicMitarbeiter
                Dim ds_Kopf As DataSet = Kopf_Lohnartliste(CInt(kvp.Key), strDatumVonBis)
                Dim ds_details As DataSet = Details_Lohnartliste(CInt(kvp.Key), Von, Bis, DicLA)

                If Not IsNothing(ds_Kopf) And Not IsNothing(ds_details) Then
                    objDruck.AddDocument(
                    New quatero.Druckengine.clsAllgemeinerLLDatenProvider(CInt(ZFFormularTypen.Lohnartliste), 1, ds_Kopf, ds_details, "Lohnartliste"),
                    "Lohnartliste: " & kvp.Value)
                End If
            Next

            objDruck.EndeDruckschleife()
            Return True
        Catch ex As Exception

            Windows.Forms.MessageBox.Show("Fehler LAListe: " & vbCrLf & ex.Message, "Fehler beim Drucken!", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            Return False

        Finally
            Windows.Forms.Cursor.Current = Nothing
        End Try
    End Function
#End Region

#Region "ProjektListe"
    'KOPF: Parameter SQL-Abfrage mit Leerfeldern (/Vorlage)
    Private Function Kopf_ProjektListe(ByVal ProjektNr As String)
        ' Header for both project lists, looked up by project number in two tables. The UNION
        ' stacks the first KleinteilKopf match and the first Projekte match under the same three
        ' aliases. UNION removes only rows that are identical in all columns, so a number found in
        ' both tables with different texts yields two header rows.
        Try
            Dim ds_Kopf As New DataSet

            Dim dt_Kopf As DataTable = ZeitErfConnect.SqlConnector.GetData("SELECT TOP 1 KTK.Nummer As ProjektNr, KTK.Suchname As [Projekt_AdrSuchName], KTK.Bezeichnung As [Projekt_Bezeichnung] FROM KleinteilKopf As KTK WHERE KTK.Nummer = '" & Replace(ProjektNr, "'", "''") & "' UNION SELECT TOP 1 Pro.ProjektNr, Pro.KundenSuchName As [Projekt_AdrSuchName], Pro.Bezeichnung As [Projekt_Bezeichnung] FROM Projekte As Pro WHERE Pro.ProjektNr = '" & Replace(ProjektNr, "'", "''") & "'")

            ' The fallback runs only when GetData returns Nothing. It builds one row from the
            ' number itself, used as both ProjektNr and Bezeichnung, with an empty search name. An
            ' empty result table is not Nothing and is passed on unchanged.
            If IsNothing(dt_Kopf) Then
                dt_Kopf = ZeitErfConnect.SqlConnector.GetData("SELECT '" & Replace(ProjektNr, "'", "''") & "' As ProjektNr, '' As [Projekt_AdrSuchName], '" & Replace(ProjektNr, "'", "''") & "' AS [Projekt_Bezeichnung]")
            End If

            ds_Kopf.Tables.Add(dt_Kopf)
            Return ds_Kopf
        Catch ex As Exception
            Windows.Forms.MessageBox.Show("Fehler ProjListeLangKurz Kopf: " & vbCrLf & ex.Message, "Fehler beim Drucken!", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
            Return Nothing
        End Try

    End Function

    'DETAIL-KURZ: Sprodedur mit SQL-Abfrage 
    'NUR lasten des Parameters ProjektNr und Sortierung
    Private Function Details_ProjektListeKurz(ByVal ProjNr As String, ByVal Sortierung As Integer) As DataSet
        ' Unlike the employee-based lists, the project lists take no date range. The procedure
        ' receives only the project number and a sort selector whose values it interprets itself.
        ' Exceptions are not swallowed here: any failure gives a warning and Nothing, and the
        ' caller then adds no document.
        Try
            Dim ds_Details As New DataSet
            Dim dt_Details As New DataTable

            Dim cmdDetail As New SqlClient.SqlCommand

            With cmdDetail
                .Connection = Quatero.Zeiterfassung.ZeitErfConnect.SqlConnector.GetSqlCon
                .CommandType = CommandType.StoredProcedure
                .CommandText = "ZeitErf_Druck_ProjektListe_Kurz"
                .CommandTimeout = 60

                .Parameters.AddWithValue("@ProjNr", ProjNr)
                .Parameters.AddWithValue("@Sortierung", Sortierung)
            End With

            dt_Details = Quatero.Zeiterfassung.ZeitErfConnect.SqlConnector.GetData(cmdDetail)

            ds_Details.Tables.Add(dt_Details)

            Return ds_Details


        Catch ex As Exception
            Windows.Forms.MessageBox.Show("Fehler ProjektListe Kurz Detail: " & vbCrLf & ex.Message, "Fehler beim Drucken!", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
            Return Nothing
        End Try

    End Function
    ''' <summary>
    ''' Produces a single document for one project. Header and details are fetched independently, so
    ''' a failing header still runs the detail query before the document is dropped.
    ''' </summary>
    Public Function Drucken_ProjektListeKurz(ByVal nVorschau As Boolean, ByVal ProjNr As String, ByVal Sortierung As Integer) As Boolean
        Try
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor

            'Druckvorbereitung
            Dim objDruck As New quatero.Druckengine.clsDruckAllgemein(
                CType(IIf(nVorschau = True, quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Vorschau,
                    quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Drucken),
                    quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus), Basis.App.ProgPfad.DatenPfad, Basis.App.ProgPfad.LokalerPfad)


            'Daten für Druckvorlage abrufen
            Dim ds_Kopf As DataSet = Kopf_ProjektListe(ProjNr)
            Dim ds_details As DataSet = Details_ProjektListeKurz(ProjNr, Sortierung)

            ' Returns True even when no document was added because one DataSet was Nothing. The
            ' helper's warning is then the only sign of the failure.
            If Not IsNothing(ds_Kopf) And Not IsNothing(ds_details) Then
                objDruck.AddDocument(
                New quatero.Druckengine.clsAllgemeinerLLDatenProvider(CInt(ZFFormularTypen.ProjektListeKurz), 1, ds_Kopf, ds_details, "Projektliste Kurz"),
                "Projektliste Kurz")
            End If

            Return True
        Catch ex As Exception

            Windows.Forms.MessageBox.Show("Fehler ProjListeKurz: " & vbCrLf & ex.Message, "Fehler beim Drucken!", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            Return False

        Finally
            Windows.Forms.Cursor.Current = Nothing
        End Try
    End Function

    'DETAIL - LANG: Sprodedur mit SQL-Abfrage 
    Public Function Details_ProjektListeLang(ByVal ProjNr As String, ByVal Sortierung As Integer) As DataSet
        ' Public, unlike its short counterpart, so it can also be called from outside this class.
        ' Otherwise it has the same contract as Details_ProjektListeKurz, backed by
        ' ZeitErf_Druck_ProjektListe_Lang.
        Try
            Dim ds_Details As New DataSet
            Dim dt_Details As New DataTable

            Dim cmdDetail As New SqlClient.SqlCommand

            With cmdDetail
                .Connection = Quatero.Zeiterfassung.ZeitErfConnect.SqlConnector.GetSqlCon
                .CommandType = CommandType.StoredProcedure
                .CommandText = "ZeitErf_Druck_ProjektListe_Lang"
                .CommandTimeout = 60

                .Parameters.AddWithValue("@ProjNr", ProjNr)
                .Parameters.AddWithValue("@Sortierung", Sortierung)
            End With

            dt_Details = Quatero.Zeiterfassung.ZeitErfConnect.SqlConnector.GetData(cmdDetail)

            ds_Details.Tables.Add(dt_Details)

            Return ds_Details


        Catch ex As Exception
            Windows.Forms.MessageBox.Show("Fehler ProjektListe Lang Detail: " & vbCrLf & ex.Message, "Fehler beim Drucken!", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
            Return Nothing
        End Try

    End Function
    ''' <summary>
    ''' Same single-document flow as Drucken_ProjektListeKurz. It shares the Kopf_ProjektListe
    ''' header and uses the long detail query with form type ProjektListeLang.
    ''' </summary>
    Public Function Drucken_ProjektListeLang(ByVal nVorschau As Boolean, ByVal ProjNr As String, ByVal Sortierung As Integer) As Boolean
        Try
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor

            'Druckvorbereitung
            Dim objDruck As New quatero.Druckengine.clsDruckAllgemein(
                CType(IIf(nVorschau = True, quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Vorschau,
                    quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Drucken),
                    quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus), Basis.App.ProgPfad.DatenPfad, Basis.App.ProgPfad.LokalerPfad)


            'Daten für Druckvorlage abrufen
            Dim ds_Kopf As DataSet = Kopf_ProjektListe(ProjNr)
            Dim ds_details As DataSet = Details_ProjektListeLang(ProjNr, Sortierung)

            If Not IsNothing(ds_Kopf) And Not IsNothing(ds_details) Then
                objDruck.AddDocument(
                New quatero.Druckengine.clsAllgemeinerLLDatenProvider(CInt(ZFFormularTypen.ProjektListeLang), 1, ds_Kopf, ds_details, "Projektliste Lang"),
                "Projektliste Lang")
            End If

            Return True
        Catch ex As Exception

            Windows.Forms.MessageBox.Show("Fehler ProjListeLang: " & vbCrLf & ex.Message, "Fehler beim Drucken!", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            Return False

        Finally
            Windows.Forms.Cursor.Current = Nothing
        End Try
    End Function

#End Region

#Region "Monatsabschluss Firma"
    ''' <summary>
    ''' For the monthly summary, the header carries the data, not the list.
    ''' ZeitErf_Druck_Monatsabschluss_Detail returns the per-employee figures. It receives the same
    ''' holiday parameters as the long hour list plus the Monat label. As in
    ''' Details_StundenListeLang, any exception in the inner Try leaves dt_Kopf as an empty table,
    ''' so the summary prints with an empty header instead of being skipped. No return type is
    ''' declared, so the result is an Object.
    ''' </summary>
    Private Function Kopf_MonatsabschlussDetail(ByVal Nummer As Integer, ByVal Monat As String, ByVal Von As DateTime, ByVal Bis As DateTime)
        Try
            Dim ds_Kopf As New DataSet
            Dim dt_Kopf As New DataTable

            Try
                Dim blnFeiertage As Boolean = Basis.Datentypen.UtilBool.NZ(Quatero.Zeiterfassung.ZeitErfConnect.SqlConnector.GetOneValue("Select FeiertageBezahlen FROM ZF_Personal_SollArbeitszeiten WHERE AdrGruppe = 4 AND AdrNummer = " & Nummer))
                Dim objFeiertag As New Feiertag(Von)

                Dim cmdKopf As New SqlClient.SqlCommand

                With cmdKopf
                    .Connection = Quatero.Zeiterfassung.ZeitErfConnect.SqlConnector.GetSqlCon
                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "ZeitErf_Druck_Monatsabschluss_Detail"
                    .CommandTimeout = 60

                    .Parameters.AddWithValue("@Nummer", Nummer)
                    .Parameters.AddWithValue("@Von", Von)
                    .Parameters.AddWithValue("@Bis", Bis)
                    ' Monat is the caller's month label, passed as given. The procedure also gets
                    ' Von and Bis as DateTime values.
                    .Parameters.AddWithValue("@Monat", Monat)
                    ' Like the long hour list, this takes the month length from Von's month only.
                    .Parameters.AddWithValue("@CountOfDays", DateTime.DaysInMonth(Von.Year, Von.Month))

                    If blnFeiertage = False Then
                        .Parameters.AddWithValue("@Neujahr", objFeiertag.dtmNeujahr)
                        .Parameters.AddWithValue("@Karfreitag", objFeiertag.dtmKarfreitag)
                        .Parameters.AddWithValue("@Ostermontag", objFeiertag.dtmOstermontag)
                        .Parameters.AddWithValue("@Maifeiertag", objFeiertag.dtmMaifeiertag)
                        .Parameters.AddWithValue("@ChristiHimmelfahrt", objFeiertag.dtmChrHimmelfahrt)
                        .Parameters.AddWithValue("@Pfingstmontag", objFeiertag.dtmPfingstmontag)
                        .Parameters.AddWithValue("@TagdDtEinheit", objFeiertag.dtmTagDtEinheit)
                        .Parameters.AddWithValue("@1Weihnachtstag", objFeiertag.dtm1Weihnachtstag)
                        .Parameters.AddWithValue("@2Weihnachtstag", objFeiertag.dtm2Weihnachtstag)
                    End If

                    ' The Int or Double reader decides the type of each hours parameter, because
                    ' AddWithValue infers it from the value. Keep it consistent with the
                    ' procedure's parameter types when a setting's format changes.
                    .Parameters.AddWithValue("@HlDreiKoenigeIsFeiertag", Basis.Vorgaben.VorgabeBool.GetVorgabewert("chkHl3Könige"))
                    .Parameters.AddWithValue("@HlDreiKoenige", objFeiertag.dtmHl3Könige)
                    .Parameters.AddWithValue("@HlDreiKoenigeStunden", Basis.Vorgaben.VorgabeInt.GetVorgabewert("txtHl3Könige"))
                    .Parameters.AddWithValue("@RosenmontagIsFeiertag", Basis.Vorgaben.VorgabeBool.GetVorgabewert("chkRosenmontag"))
                    .Parameters.AddWithValue("@Rosenmontag", objFeiertag.dtmRosenmontag)
                    .Parameters.AddWithValue("@RosenmontagStunden", Basis.Vorgaben.VorgabeInt.GetVorgabewert("txtRosenmontag"))
                    .Parameters.AddWithValue("@FaschingsdienstagIsFeiertag", Basis.Vorgaben.VorgabeBool.GetVorgabewert("chkFaschingsdienstag"))
                    .Parameters.AddWithValue("@Faschingsdienstag", objFeiertag.dtmFaschingsdienstag)
                    .Parameters.AddWithValue("@FaschingsdienstagStunden", Basis.Vorgaben.VorgabeInt.GetVorgabewert("txtFaschingsdienstag"))
                    .Parameters.AddWithValue("@FronleichnamIsFeiertag", Basis.Vorgaben.VorgabeBool.GetVorgabewert("chkFronleichnam"))
                    .Parameters.AddWithValue("@Fronleichnam", objFeiertag.dtmFronleichnam)
                    .Parameters.AddWithValue("@FronleichnamStunden", Basis.Vorgaben.VorgabeInt.GetVorgabewert("txtFronleichnam"))
                    .Parameters.AddWithValue("@MariaHimmelfahrtIsFeiertag", Basis.Vorgaben.VorgabeBool.GetVorgabewert("chkMariaHimmelfahrt"))
                    .Parameters.AddWithValue("@MariaHimmelfahrt", objFeiertag.dtmMariaHimmelfahrt)
                    .Parameters.AddWithValue("@MariaHimmelfahrtStunden", Basis.Vorgaben.VorgabeInt.GetVorgabewert("txtMariaHimmelfahrt"))
                    .Parameters.AddWithValue("@WeltkindertagIsFeiertag", Basis.Vorgaben.VorgabeBool.GetVorgabewert("chkWeltkindertag"))
                    .Parameters.AddWithValue("@Weltkindertag", objFeiertag.dtmWeltkindertag)
                    .Parameters.AddWithValue("@WeltkindertagStunden", Basis.Vorgaben.VorgabeDouble.GetVorgabewert("txtWeltkindertag"))
                    .Parameters.AddWithValue("@ReformationstagIsFeiertag", Basis.Vorgaben.VorgabeBool.GetVorgabewert("chkReformationstag"))
                    .Parameters.AddWithValue("@Reformationstag", objFeiertag.dtmReformationstag)
                    .Parameters.AddWithValue("@ReformationstagStunden", Basis.Vorgaben.VorgabeInt.GetVorgabewert("txtReformationstag"))
                    .Parameters.AddWithValue("@AllerheiligenIsFeiertag", Basis.Vorgaben.VorgabeBool.GetVorgabewert("chkAllerheiligen"))
                    .Parameters.AddWithValue("@Allerheiligen", objFeiertag.dtmAllerheiligen)
                    .Parameters.AddWithValue("@AllerheiligenStunden", Basis.Vorgaben.VorgabeInt.GetVorgabewert("txtAllerheiligen"))
                    .Parameters.AddWithValue("@BußUndBettagIsFeiertag", Basis.Vorgaben.VorgabeBool.GetVorgabewert("chkBußUndBettag"))
                    .Parameters.AddWithValue("@BußUndBettag", objFeiertag.dtmBußUndBettag)
                    .Parameters.AddWithValue("@BußUndBettagStunden", Basis.Vorgaben.VorgabeInt.GetVorgabewert("txtBußUndBettag"))
                    .Parameters.AddWithValue("@HeiligabendIsFeiertag", Basis.Vorgaben.VorgabeBool.GetVorgabewert("chkHeiligabend"))
                    .Parameters.AddWithValue("@Heiligabend", objFeiertag.dtmHeiligabend)
                    .Parameters.AddWithValue("@HeiligabendStunden", Basis.Vorgaben.VorgabeInt.GetVorgabewert("txtHeiligabend"))
                    .Parameters.AddWithValue("@SylvesterIsFeiertag", Basis.Vorgaben.VorgabeBool.GetVorgabewert("chkSylvester"))
                    .Parameters.AddWithValue("@Sylvester", objFeiertag.dtmSylvester)
                    .Parameters.AddWithValue("@SylvesterStunden", Basis.Vorgaben.VorgabeInt.GetVorgabewert("txtSylvester"))
                End With

                ' Failures up to this point, including the flag lookup, end in the empty inner
                ' Catch.
                dt_Kopf = Quatero.Zeiterfassung.ZeitErfConnect.SqlConnector.GetData(cmdKopf)
            Catch ex As Exception
            End Try

            ds_Kopf.Tables.Add(dt_Kopf)
            Return ds_Kopf
        Catch ex As Exception
            Windows.Forms.MessageBox.Show("Fehler Monatsabschluss Detail: " & vbCrLf & ex.Message, "Fehler beim Drucken!", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Supplies the list part of the summary form as one row of empty strings named Datum, Stunden
    ''' and Bemerkung, the columns of the registered list sample. The template's list fields
    ''' therefore exist but print nothing. The query does not depend on the employee, yet it runs
    ''' once per printed employee.
    ''' </summary>
    Private Function Details_MonatsabschlussDetail()
        Try
            Dim dtDetail As New DataTable
            Dim dsDetail As New DataSet

            dtDetail = ZeitErfConnect.SqlConnector.GetData("SELECT '' AS Datum, '' As Stunden, '' As Bemerkung")

            dsDetail.Tables.Add(dtDetail)

            Return dsDetail

        Catch ex As Exception
            Windows.Forms.MessageBox.Show("Fehler Monatsabschluss Detail: " & vbCrLf & ex.Message, "Fehler beim Drucken!", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Prints one summary document per employee. When blnStdListeDrucken is set, it adds that
    ''' employee's hour list directly after the summary, so within one run the output alternates
    ''' summary and hour list per person. StdListArt 0 selects the short list and 1 the long list;
    ''' any other value adds no hour list. Unlike the other Drucken functions, MonatsString here is
    ''' required and is used as the label for both documents.
    ''' </summary>
    Public Function Drucken_MonatsabschlussDetail(ByVal blnVorschau As Boolean, ByVal Von As Date, ByVal Bis As Date, ByVal DicMitarbeiter As Dictionary(Of Long, String), ByVal MonatsString As String, ByVal blnStdListeDrucken As Boolean, ByVal StdListArt As Integer) As Boolean
        Try
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor

            Dim objDruck As New quatero.Druckengine.clsDruckAllgemein(
                CType(IIf(blnVorschau = True, quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Vorschau,
                    quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Drucken),
                    quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus), Basis.App.ProgPfad.DatenPfad, Basis.App.ProgPfad.LokalerPfad)

            ' Das Schleifenkennzeichen aktivieren 
            objDruck.StartDruckschleife()

            ' Everything from the first to the last employee is added within the single run opened
            ' above.
            For Each kvp In DicMitarbeiter
                'Monatsabschluss Detail drucken
                Dim ds_Kopf As DataSet = Kopf_MonatsabschlussDetail(CInt(kvp.Key), MonatsString, Von, Bis) ' DataSet Monatsabschluss Detail Kopf
                Dim ds_details As DataSet = Details_MonatsabschlussDetail() 'DataSet Monatsabschluss Detail Liste

                ' This check guards only the summary document. The hour list below is built and
                ' added on its own path.
                If Not IsNothing(ds_Kopf) And Not IsNothing(ds_details) Then
                    objDruck.AddDocument(
                    New quatero.Druckengine.clsAllgemeinerLLDatenProvider(CInt(ZFFormularTypen.MonatsabschlussDetail), 1, ds_Kopf, ds_details, "Monatsabschluss Detail"),
                    "Monatsabschluss Detail: " & kvp.Value)
                End If

                'StundenListe drucken
                If blnStdListeDrucken Then
                    ' Both variables are reused for the hour list. Clearing them first leaves
                    ' ds_details Nothing when StdListArt is neither 0 nor 1.
                    ds_Kopf = Nothing
                    ds_details = Nothing

                    ' The hour list header takes MonatsString as Monat instead of a date range,
                    ' and takes the name from the dictionary value.
                    ds_Kopf = Kopf_StundenListe(CInt(kvp.Key), kvp.Value, MonatsString)
                    If StdListArt = 0 Then  'Kurz
                        ds_details = Details_StundenListeKurz(CInt(kvp.Key), Von, Bis)
                        objDruck.AddDocument(
                            New quatero.Druckengine.clsAllgemeinerLLDatenProvider(CInt(ZFFormularTypen.StundenListeKurz), 1, ds_Kopf, ds_details, "Stundenliste Kurz"),
                            "Stundenliste Kurz: " & kvp.Value)
                    ElseIf StdListArt = 1 Then  'Lang
                        ds_details = Details_StundenListeLang(CInt(kvp.Key), Von, Bis)
                        objDruck.AddDocument(
                            New quatero.Druckengine.clsAllgemeinerLLDatenProvider(CInt(ZFFormularTypen.StundenListeLang), 1, ds_Kopf, ds_details, "Stundenliste Lang"),
                            "Stundenliste Lang: " & kvp.Value)
                    End If
                End If
            Next

            objDruck.EndeDruckschleife()
            Return True
        Catch ex As Exception

            Windows.Forms.MessageBox.Show("Fehler MonatsAbschlDetails: " & vbCrLf & ex.Message, "Fehler beim Drucken!", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            Return False

        Finally
            Windows.Forms.Cursor.Current = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Exports one employee's summary as a PDF instead of printing it, with no hour list. It uses
    ''' clsZeitErfMonatsabschlLLDatenprovider rather than the general provider. The document is
    ''' named from the employee number and the month label joined by a slash: employee 12 and label
    ''' M give 12/M. The title's name comes from ZeitErfAllgemein.GetMitarbeiterName, because no
    ''' name dictionary is passed in.
    ''' </summary>
    Public Function PDF_MonatsabschlussDetail(ByVal Von As Date, ByVal Bis As Date, ByVal Mitarbeiter As Integer, ByVal MonatsString As String) As Boolean
        Try
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor
            ' The output mode is fixed as PdfExport, so no IIf or CType is needed here.
            Dim objDruck As New quatero.Druckengine.clsDruckAllgemein(quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.PdfExport, Basis.App.ProgPfad.DatenPfad, Basis.App.ProgPfad.LokalerPfad)

            ' Das Schleifenkennzeichen aktivieren 
            objDruck.StartDruckschleife()
            Dim ds_Kopf As DataSet = Kopf_MonatsabschlussDetail(Mitarbeiter, MonatsString, Von, Bis) ' DataSet Monatsabschluss Detail Kopf
            Dim ds_details As DataSet = Details_MonatsabschlussDetail() 'DataSet Monatsabschluss Detail Liste

            If Not IsNothing(ds_Kopf) And Not IsNothing(ds_details) Then
                Dim objDruckProvider As New quatero.Druckengine.clsZeitErfMonatsabschlLLDatenprovider(CInt(ZFFormularTypen.MonatsabschlussDetail), 1, ds_Kopf, ds_details, Mitarbeiter & "/" & MonatsString)
                objDruck.AddDocument(objDruckProvider, "Monatsabschluss Details: " & ZeitErfAllgemein.GetMitarbeiterName(Mitarbeiter))
            End If
            ' The run closes whether or not a document was added. A Nothing DataSet only means the
            ' export contains nothing, while the result is still True.
            objDruck.EndeDruckschleife()
            Return True
        Catch ex As Exception
            Windows.Forms.MessageBox.Show("Fehler MonatsAbschlDetails (automatisch erstellt): " & vbCrLf & ex.Message, "Fehler beim erstellen der PDF!", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            Return False
        Finally
            Windows.Forms.Cursor.Current = Nothing
        End Try
    End Function

#End Region

#Region "Monatsabschluss Liste"
    ''' <summary>
    ''' Header with a single Monat column holding MonatsString as given, matching the registered
    ''' head sample of MonatsabschlussListe.
    ''' </summary>
    Private Function Kopf_MonatsabschlussListe(ByVal MonatsString As String)
        Try
            Dim ds_Kopf As New DataSet
            Dim dt_Kopf As New DataTable

            dt_Kopf.Columns.Add("Monat", GetType(String))
            dt_Kopf.Rows.Add(Basis.Datentypen.UtilString.NZ(MonatsString))

            ds_Kopf.Tables.Add(dt_Kopf)
            Return ds_Kopf
        Catch ex As Exception
            Windows.Forms.MessageBox.Show("Fehler MonatsabschlListe Kopf: " & vbCrLf & ex.Message, "Fehler beim Drucken!", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
            Return Nothing
        End Try
    End Function

    'Details: Stundensätze für alle Ma selektieren
    Private Function Details_MonatsabschlussListe(ByVal DicMitarbeiter As Dictionary(Of Long, String), ByVal MonatsString As String, ByVal Von As Date)
        ' Fetches one row per selected employee for the monthly summary list. The employees reach
        ' ZeitErf_Druck_Monatsabschluss_Liste through #TmpMonatsabschlussListeDruck, with AdrNr as
        ' int and Name as nvarchar(50). The procedure itself receives only the month label and
        ' Von; Bis is not passed. The whole body is one Try, so any failure warns and returns
        ' Nothing, and the summary list is then left out.
        Try
            Dim ds_MonatsabschlListe As New DataSet
            Dim dt_MonatsabschlListe As New DataTable

            'TEMP-Monatsabschlussliste erstellen
            Dim dicTmpMonabschlMitarbtiter As New Dictionary(Of String, String)
            dicTmpMonabschlMitarbtiter.Add("AdrNr", "int")
            dicTmpMonabschlMitarbtiter.Add("Name", "nvarchar(50)")
            ZeitErfConnect.CreateTempTable("TmpMonatsabschlussListeDruck", dicTmpMonabschlMitarbtiter)
            ZeitErfConnect.ClearTempTable("TmpMonatsabschlussListeDruck")
            For Each kvp In DicMitarbeiter
                ' The number is unquoted and the name has its single quotes doubled. Names longer
                ' than 50 characters exceed the Name column.
                ZeitErfConnect.SqlConnector.RunSql("INSERT INTO #TmpMonatsabschlussListeDruck (AdrNr,Name) VALUES (" & kvp.Key & ", '" & Replace(kvp.Value, "'", "''") & "')")
            Next

            'MonatsabschlussListe abrufen
            Dim cmdDetails As New SqlClient.SqlCommand
            cmdDetails.Connection = ZeitErfConnect.SqlConnector.GetSqlCon
            cmdDetails.CommandType = CommandType.StoredProcedure
            cmdDetails.CommandText = "ZeitErf_Druck_Monatsabschluss_Liste"
            cmdDetails.CommandTimeout = 60

            ' The procedure gets the label string and Von as a Date. The period it covers is
            ' therefore derived from these two values alone.
            cmdDetails.Parameters.AddWithValue("@Monat", MonatsString)
            cmdDetails.Parameters.AddWithValue("@Von", Von)

            dt_MonatsabschlListe = ZeitErfConnect.SqlConnector.GetData(cmdDetails)

            ds_MonatsabschlListe.Tables.Add(dt_MonatsabschlListe)

            ' As with the other temp tables, the drop happens only after a successful fetch.
            ZeitErfConnect.DropTempTable("TmpMonatsabschlussListeDruck")

            Return ds_MonatsabschlListe

        Catch ex As Exception
            Windows.Forms.MessageBox.Show("Fehler MonatsabschlListe Detail: " & vbCrLf & ex.Message, "Fehler beim Drucken!", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
            Return Nothing
        End Try

    End Function
    ''' <summary>
    ''' First adds one summary list for all employees, then optionally one hour list per employee.
    ''' The summary is added before StartDruckschleife, and only the hour lists sit between
    ''' StartDruckschleife and EndeDruckschleife. With blnStdListeDrucken False, no Druckschleife is
    ''' opened at all.
    ''' </summary>
    Public Function Drucken_MonatsabschlussListe(ByVal blnVorschau As Boolean, ByVal Von As Date, ByVal Bis As Date, ByVal DicMitarbeiter As Dictionary(Of Long, String), ByVal MonatsString As String, ByVal blnStdListeDrucken As Boolean, ByVal StdListArt As Integer) As Boolean
        Try
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor

            Dim objDruck As New quatero.Druckengine.clsDruckAllgemein(
                CType(IIf(blnVorschau = True, quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Vorschau,
                    quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Drucken),
                    quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus), Basis.App.ProgPfad.DatenPfad, Basis.App.ProgPfad.LokalerPfad)

            Dim ds_Kopf As DataSet = Kopf_MonatsabschlussListe(MonatsString)
            Dim ds_details As DataSet = Details_MonatsabschlussListe(DicMitarbeiter, MonatsString, Von)

            ' AndAlso skips the details check when the header is Nothing. Both helpers have
            ' already run at this point.
            If Not IsNothing(ds_Kopf) AndAlso Not IsNothing(ds_details) Then
                objDruck.AddDocument(New quatero.Druckengine.clsAllgemeinerLLDatenProvider(CInt(ZFFormularTypen.MonatsabschlussListe), 1, ds_Kopf, ds_details, "Monatsabschluss Liste"), "Monatsabschluss Liste")
            End If

            'ADRESSIERTEN Listen nach Mitarbeiter:
            If blnStdListeDrucken Then
                ' The hour-list run starts only after the summary document has been added, so the
                ' summary comes first in the output.
                objDruck.StartDruckschleife()
                For Each kvp In DicMitarbeiter
                    ds_Kopf = Nothing
                    ds_details = Nothing

                    ds_Kopf = Kopf_StundenListe(CInt(kvp.Key), kvp.Value, MonatsString)

                    ' StdListArt follows the same convention as in Drucken_MonatsabschlussDetail:
                    ' 0 for the short list, 1 for the long list, anything else adds nothing.
                    If StdListArt = 0 Then  'Kurz
                        ds_details = Details_StundenListeKurz(CInt(kvp.Key), Von, Bis)
                        ' Here both DataSets are checked before adding, so an employee whose
                        ' helper returned Nothing is skipped.
                        If Not IsNothing(ds_Kopf) AndAlso Not IsNothing(ds_details) Then objDruck.AddDocument(New quatero.Druckengine.clsAllgemeinerLLDatenProvider(CInt(ZFFormularTypen.StundenListeKurz), 1, ds_Kopf, ds_details, "Stundenliste Kurz"), "Stundenliste Kurz: " & kvp.Value)
                    ElseIf StdListArt = 1 Then  'Lang
                        ds_details = Details_StundenListeLang(CInt(kvp.Key), Von, Bis)
                        If Not IsNothing(ds_Kopf) AndAlso Not IsNothing(ds_details) Then objDruck.AddDocument(New quatero.Druckengine.clsAllgemeinerLLDatenProvider(CInt(ZFFormularTypen.StundenListeLang), 1, ds_Kopf, ds_details, "Stundenliste Lang"), "Stundenliste Lang: " & kvp.Value)
                    End If
                Next
                objDruck.EndeDruckschleife()
            End If

            Return True
        Catch ex As Exception

            Windows.Forms.MessageBox.Show("Fehler MonatsAbschlListe: " & vbCrLf & ex.Message, "Fehler beim Drucken!", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            Return False

        Finally
            Windows.Forms.Cursor.Current = Nothing
        End Try
    End Function

#End Region

#Region "AusloeschListe"
#Region "Liste Details"
    'KOPF: Parameter SQL-Abfrage mit Leerfeldern (/Vorlage)
    Private Function Kopf_AusloeseListeDetail(ByVal Nummer As Integer, ByVal Name As String, ByVal Monat As String) As DataSet
        ' Same layout as Kopf_StundenListe: one row with Nummer (Long), Name from the caller, and
        ' the Monat label. It is used for the per-employee allowance list.
        Try
            Dim ds_Kopf As New DataSet
            Dim dt_Kopf As New DataTable

            dt_Kopf.Columns.Add("Nummer", GetType(Long))
            dt_Kopf.Columns.Add("Name", GetType(String))
            dt_Kopf.Columns.Add("Monat", GetType(String))
            dt_Kopf.Rows.Add(Basis.Datentypen.UtilInt.NZ(Nummer), Basis.Datentypen.UtilString.NZ(Name), Basis.Datentypen.UtilString.NZ(Monat))

            ds_Kopf.Tables.Add(dt_Kopf)
            Return ds_Kopf
        Catch ex As Exception
            Windows.Forms.MessageBox.Show("Fehler AusloeseListeDetails Kopf: " & vbCrLf & ex.Message, "Fehler beim Drucken!", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
            Return Nothing
        End Try

    End Function

    'DETAIL: Sprodedur mit SQL-Abfrage 
    Private Function Details_AusloeseListeDetail(ByVal Nummer As Integer, ByVal Von As Date, ByVal Bis As Date)
        ' Runs ZeitErf_Druck_Ausloeseliste_Details for one employee and range. There is no inner
        ' Try, so any failure warns and returns Nothing, and that employee is skipped. No return
        ' type is declared, so the DataSet is returned as Object.
        Try
            Dim ds_Details As New DataSet
            Dim dt_Details As New DataTable

            'Data abrufen
            Dim cmdDetail As New SqlClient.SqlCommand
            With cmdDetail
                .Connection = Quatero.Zeiterfassung.ZeitErfConnect.SqlConnector.GetSqlCon
                .CommandType = CommandType.StoredProcedure
                .CommandText = "ZeitErf_Druck_Ausloeseliste_Details"
                .CommandTimeout = 60

                .Parameters.AddWithValue("@Nummer", Nummer)
                .Parameters.AddWithValue("@Von", Von)
                .Parameters.AddWithValue("@Bis", Bis)
            End With

            dt_Details = Quatero.Zeiterfassung.ZeitErfConnect.SqlConnector.GetData(cmdDetail)

            ds_Details.Tables.Add(dt_Details)

            Return ds_Details


        Catch ex As Exception
            Windows.Forms.MessageBox.Show("Fehler AusloeseListeDetails Detail: " & vbCrLf & ex.Message, "Fehler beim Drucken!", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Produces one allowance detail document per employee in the same loop pattern as the hour
    ''' lists. An empty Monatsstring gives a dd.MM.yyyy - dd.MM.yyyy header label, and Monatsstring
    ''' must not be Nothing.
    ''' </summary>
    Public Function Drucken_AusloeselisteDetail(ByVal blnVorschau As Boolean, ByVal Von As Date, ByVal Bis As Date, ByVal DicMitarbeiter As Dictionary(Of Long, String), Optional Monatsstring As String = "") As Boolean
        Try
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor

            'Datum - String
            Dim strDatumVonBis As String
            If Monatsstring.Equals("") Then
                strDatumVonBis = Von.Date.ToString("dd.MM.yyyy") & " - " & Bis.Date.ToString("dd.MM.yyyy")
            Else
                strDatumVonBis = Monatsstring
            End If

            'Druckvorbereitung
            Dim objDruck As New quatero.Druckengine.clsDruckAllgemein(
                CType(IIf(blnVorschau = True, quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Vorschau,
                    quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Drucken),
                    quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus), Basis.App.ProgPfad.DatenPfad, Basis.App.ProgPfad.LokalerPfad)

            ' Das Schleifenkennzeichen aktivieren 
            objDruck.StartDruckschleife()

            'Daten für Druckvorlage abrufen
            For Each kvp In DicMitarbeiter
                ' The header name comes from the dictionary value, not from Adressen.
                Dim ds_Kopf As DataSet = Kopf_AusloeseListeDetail(CInt(kvp.Key), kvp.Value, strDatumVonBis)
                Dim ds_details As DataSet = Details_AusloeseListeDetail(CInt(kvp.Key), Von, Bis)

                If Not IsNothing(ds_Kopf) And Not IsNothing(ds_details) Then
                    objDruck.AddDocument(
                    New quatero.Druckengine.clsAllgemeinerLLDatenProvider(CInt(ZFFormularTypen.AusloeselisteDetail), 1, ds_Kopf, ds_details, "Auslöseliste Details"),
                    "Auslöseliste Details: " & kvp.Value)
                End If
            Next

            objDruck.EndeDruckschleife()
            Return True

        Catch ex As Exception

            Windows.Forms.MessageBox.Show("Fehler StdListeLang: " & vbCrLf & ex.Message, "Fehler beim Drucken!", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            Return False

        Finally
            Windows.Forms.Cursor.Current = Nothing
        End Try
    End Function
#End Region

#Region "Liste Liste"
    'KOPF: Parameter SQL-Abfrage mit Leerfeldern (/Vorlage)
    Private Function Kopf_AusloeseListeListe(ByVal Monat As String) As DataSet
        ' Header with a single Monat column, built from the label passed in.
        Try
            Dim ds_Kopf As New DataSet
            Dim dt_Kopf As New DataTable

            dt_Kopf.Columns.Add("Monat", GetType(String))
            dt_Kopf.Rows.Add(Basis.Datentypen.UtilString.NZ(Monat))

            ds_Kopf.Tables.Add(dt_Kopf)
            Return ds_Kopf
        Catch ex As Exception
            Windows.Forms.MessageBox.Show("Fehler AusloeseListeListe Kopf: " & vbCrLf & ex.Message, "Fehler beim Drucken!", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
            Return Nothing
        End Try

    End Function

    'DETAIL: Sprodedur mit SQL-Abfrage 
    Private Function Details_AusloeseListeListe(ByVal Nummer As Integer, ByVal Von As Date, ByVal Bis As Date) As DataSet
        ' Builds its SQL inline, unlike the other detail helpers. It sums ZF_Personal_Ausloese for
        ' one employee of address group 4 between Von and Bis. It returns one row with the search
        ' name and the total as text, formatted by FORMAT with two decimals: bookings of 20.5 and
        ' 25.29 give 45.79. An employee with no bookings in range yields an empty table, not
        ' Nothing, so a document without a row is still added.
        Try
            Dim ds_Details As New DataSet
            Dim dt_Details As New DataTable

            'Data abrufen
            dt_Details = Quatero.Zeiterfassung.ZeitErfConnect.SqlConnector.GetData("SELECT tAdr.Suchname As [Name], FORMAT(Sum(tAusl.Ausloese), '0.00') As [Ausloese] FROM Adressen As tAdr Inner JOIN [ZF_Personal_Ausloese] As tAusl ON (tAdr.Nummer = tAusl.AdrNummer) AND (tAdr.Gruppe = tAusl.AdrGruppe) WHERE tAdr.Gruppe = 4 AND tAdr.Nummer = " & Nummer & " AND tAusl.Buchungsdatum >= '" & Von & "' AND tAusl.Buchungsdatum <= '" & Bis & "' GROUP BY tAdr.SuchName")

            ds_Details.Tables.Add(dt_Details)

            Return ds_Details
        Catch ex As Exception
            Windows.Forms.MessageBox.Show("Fehler AusloeseListeListe Detail: " & vbCrLf & ex.Message, "Fehler beim Drucken!", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Although the form lists employees, each employee gets a separate document. The loop fetches
    ''' one summed row per employee and adds it under the same Monat header, so N employees give N
    ''' one-row documents.
    ''' </summary>
    Public Function Drucken_AusloeselisteListe(ByVal blnVorschau As Boolean, ByVal Von As Date, ByVal Bis As Date, ByVal DicMitarbeiter As Dictionary(Of Long, String), Optional Monatsstring As String = "") As Boolean
        Try
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor

            'Datum - String
            Dim strDatumVonBis As String
            If Monatsstring.Equals("") Then
                strDatumVonBis = Von.Date.ToString("dd.MM.yyyy") & " - " & Bis.Date.ToString("dd.MM.yyyy")
            Else
                strDatumVonBis = Monatsstring
            End If

            'Druckvorbereitung
            Dim objDruck As New quatero.Druckengine.clsDruckAllgemein(
                CType(IIf(blnVorschau = True, quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Vorschau,
                    quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Drucken),
                    quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus), Basis.App.ProgPfad.DatenPfad, Basis.App.ProgPfad.LokalerPfad)

            ' Das Schleifenkennzeichen aktivieren 
            objDruck.StartDruckschleife()

            'Daten für Druckvorlage abrufen
            For Each kvp In DicMitarbeiter
                ' The header does not depend on the employee but is rebuilt in every iteration,
                ' giving each document its own DataSet.
                Dim ds_Kopf As DataSet = Kopf_AusloeseListeListe(strDatumVonBis)
                Dim ds_details As DataSet = Details_AusloeseListeListe(CInt(kvp.Key), Von, Bis)

                If Not IsNothing(ds_Kopf) And Not IsNothing(ds_details) Then
                    objDruck.AddDocument(
                    New quatero.Druckengine.clsAllgemeinerLLDatenProvider(CInt(ZFFormularTypen.AusloeselisteListe), 1, ds_Kopf, ds_details, "Auslöseliste Liste"),
                    "Auslöseliste Details: " & kvp.Value)
                End If
            Next

            objDruck.EndeDruckschleife()
            Return True

        Catch ex As Exception

            Windows.Forms.MessageBox.Show("Fehler StdListeLang: " & vbCrLf & ex.Message, "Fehler beim Drucken!", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            Return False

        Finally
            Windows.Forms.Cursor.Current = Nothing
        End Try
    End Function
#End Region
#End Region

#Region "private MEthoden"
    ''' <summary>
    ''' Resolves name, street, and postal code plus town for a project number, returning them
    ''' through the three ByRef strings. strArt selects the source: R or W read the first
    ''' KleinteilKopf row with that number, and P joins Projekte to the customer in Adressen. For W
    ''' with a numeric number that exists as AnlageID in KD_Anlagen, and for any other strArt, all
    ''' three outputs are set to empty strings.
    ''' </summary>
    Private Sub InfoProjekt(ByVal strProjNr As String, ByVal strArt As String, ByRef strP_Name As String, ByRef strP_Str As String, ByRef strP_Ort As String)
        Dim strBKSAbfrage As String = ""
        Dim blnAnlage As Boolean
        ' blnAnlage stays False unless strArt is W and the number is numeric. The IsNumeric check
        ' is what lets strProjNr go into the DCount criteria unquoted.
        If strArt = "W" And IsNumeric(strProjNr) Then
            blnAnlage = ZeitErfConnect.SqlConnector.DCount("AnlageID", "KD_Anlagen", "AnlageID = " & strProjNr) > 0
        End If
        If (strArt = "R" Or strArt = "W") And blnAnlage = False Then
            strBKSAbfrage = "SELECT TOP 1 Name1, Strasse, PLZ, Ort FROM KleinteilKopf WHERE Nummer = '" & Replace(strProjNr, "'", "''") & "'"
            Dim dtA As DataTable = ZeitErfConnect.SqlConnector.GetData(strBKSAbfrage)
            ' When the lookup finds no row, the ByRef values are left untouched and the caller
            ' keeps what it passed in. Only the final Else branch clears them.
            If (dtA.Rows.Count > 0) Then
                strP_Name = Basis.Datentypen.UtilString.NZ(dtA.Rows(0)("Name1"))
                strP_Str = Basis.Datentypen.UtilString.NZ(dtA.Rows(0)("Strasse"))
                ' The town line is PLZ, a space and Ort: 12345 and Town give 12345 Town.
                strP_Ort = Basis.Datentypen.UtilString.NZ(dtA.Rows(0)("PLZ")) & " " & Basis.Datentypen.UtilString.NZ(dtA.Rows(0)("Ort"))
            End If
        ElseIf strArt = "P" And blnAnlage = False Then
            ' Adr.Gruppe is filtered in WHERE, so rows where the LEFT JOIN found no address are
            ' dropped, and only projects whose customer is in address group 1 return a row. The
            ' street column is Straße here, while KleinteilKopf uses Strasse.
            strBKSAbfrage = "SELECT Adr.Name1, Adr.Straße, Adr.PLZ, Adr.Ort FROM Projekte As Pro Left JOIN Adressen As Adr On Pro.AdrKunde = Adr.Nummer WHERE Adr.Gruppe = 1 AND Pro.ProjektNr = '" & Replace(strProjNr, "'", "''") & "'"
            Dim dtP As DataTable = ZeitErfConnect.SqlConnector.GetData(strBKSAbfrage)
            If (dtP.Rows.Count > 0) Then
                strP_Name = Basis.Datentypen.UtilString.NZ(dtP.Rows(0)("Name1"))
                strP_Str = Basis.Datentypen.UtilString.NZ(dtP.Rows(0)("Straße"))
                strP_Ort = Basis.Datentypen.UtilString.NZ(dtP.Rows(0)("PLZ")) & " " & Basis.Datentypen.UtilString.NZ(dtP.Rows(0)("Ort"))
            End If
        Else
            strP_Name = ""
            strP_Ort = ""
            strP_Str = ""
        End If
    End Sub

#End Region

#Region "Generische Formulartypen Anlegen"
    ''' <summary>
    ''' Shared entry point that registers all eleven form types in turn on a fresh instance. The
    ''' result is False if any creator returns False. Each creator returns True unless it throws,
    ''' and an exception from one creator is not caught here. It propagates to the caller, and the
    ''' form types after it are not registered.
    ''' </summary>
    Public Shared Function CreateZeiterfassungsFormulartypen() As Boolean
        Dim objDruckProvider As New ZFDruckProvider
        Dim blnReturnvalue As Boolean = True

        'Type: 7000
        If objDruckProvider.CreateFormulartyp_StundenListeKurz() = False Then
            ' Once blnReturnvalue is False it stays False, while the remaining creators still run.
            blnReturnvalue = False
        End If

        'Type: 7001
        If objDruckProvider.CreateFormulartyp_StundenListeLang() = False Then
            blnReturnvalue = False
        End If

        'Type: 7002
        If objDruckProvider.CreateFormulartyp_Kostenstellenliste() = False Then
            blnReturnvalue = False
        End If

        'Type: 7010
        If objDruckProvider.CreateFormulartyp_KostenstellenlisteKST() = False Then
            ' The id comment refers to KostenstellenlisteKST, whose value 7010 is out of numeric
            ' order. Registration order follows this listing, not the numbers.
            blnReturnvalue = False
        End If

        'Type: 7003
        If objDruckProvider.CreateFormulartyp_Lohnartliste() = False Then
            blnReturnvalue = False
        End If

        'Type: 7004
        If objDruckProvider.CreateFormulartyp_ProjektListeKurz() = False Then
            blnReturnvalue = False
        End If

        'Type: 7005
        If objDruckProvider.CreateFormulartyp_ProjektListeLang() = False Then
            blnReturnvalue = False
        End If

        'Type: 7006
        If objDruckProvider.CreateFormulartyp_MonatsabschlussDetail() = False Then
            blnReturnvalue = False
        End If

        'Type: 7007
        If objDruckProvider.CreateFormulartyp_MonatsabschlussListe() = False Then
            blnReturnvalue = False
        End If

        'Type: 7008
        If objDruckProvider.CreateFormulartyp_AusloeselisteDetail() = False Then
            blnReturnvalue = False
        End If

        'Type: 7009
        If objDruckProvider.CreateFormulartyp_AusloeselisteListe() = False Then
            blnReturnvalue = False
        End If


        ' True only if every creator above returned True.
        Return blnReturnvalue

    End Function

#End Region
End Class
