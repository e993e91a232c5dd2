Partial Public Class Kasse_AbschlussDaten
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Kasse_AbschlussDatenDataTable
        Inherits Global.System.Data.TypedTableBase(Of Kasse_AbschlussDatenRow)
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnKasse As Global.System.Data.DataColumn
        
        Private columnAbschlussNr As Global.System.Data.DataColumn
        
        Private columnAbschlussID As Global.System.Data.DataColumn
        
        Private columnBar As Global.System.Data.DataColumn
        
        Private columnLastschriften_Ist As Global.System.Data.DataColumn
        
        Private columnLastschriften_Soll As Global.System.Data.DataColumn
        
        Private columnBücherschecks_Ist As Global.System.Data.DataColumn
        
        Private columnBücherschecks_Soll As Global.System.Data.DataColumn
        
        Private columnKreditkarten_Ist As Global.System.Data.DataColumn
        
        Private columnKreditkarten_Soll As Global.System.Data.DataColumn
        
        Private columnTelecash_Ist As Global.System.Data.DataColumn
        
        Private columnTeleash_Soll As Global.System.Data.DataColumn
        
        Private columnAnfang As Global.System.Data.DataColumn
        
        Private columnIst As Global.System.Data.DataColumn
        
        Private columnSoll As Global.System.Data.DataColumn
        
        Private columnDifferenz As Global.System.Data.DataColumn
        
        Private columnAbschöpfung As Global.System.Data.DataColumn
        
        Private columnVortrag As Global.System.Data.DataColumn
        
        Private columnEinzahlungen As Global.System.Data.DataColumn
        
        Private columnAuszahlungen As Global.System.Data.DataColumn
        
        Private columnGutscheine As Global.System.Data.DataColumn
        
        Private columnGutschriften As Global.System.Data.DataColumn
        
        Private columnUmsatz_Voll As Global.System.Data.DataColumn
        
        Private columnUmsatz_Halb As Global.System.Data.DataColumn
        
        Private columnUmsatz_Ohne As Global.System.Data.DataColumn
        
        Private columnBezahlteRechnungen As Global.System.Data.DataColumn
        
        Private columnAnzahlKunden As Global.System.Data.DataColumn
        
        Private columnLadenUmsatz As Global.System.Data.DataColumn
        
        Private columnBesorgungsUmsatz As Global.System.Data.DataColumn
        
        Private columnGeändert As Global.System.Data.DataColumn
        
        Private columnLetzteÄnderung As Global.System.Data.DataColumn
        
        Private columnBemerkung As Global.System.Data.DataColumn
        
        Private columnZeitmarke As Global.System.Data.DataColumn
        
        Private columnVonDatum As Global.System.Data.DataColumn
        
        Private columnBisDatum As Global.System.Data.DataColumn
        
        Private columnKassierer As Global.System.Data.DataColumn
        
        Private columnTeleCash_soll As Global.System.Data.DataColumn
        
        Private columnGebucht As Global.System.Data.DataColumn
        
        Private columnAuszahlungen_Voll As Global.System.Data.DataColumn
        
        Private columnAuszahlungen_Halb As Global.System.Data.DataColumn
        
        Private columnAuszahlungen_Ohne As Global.System.Data.DataColumn
        
        Private columnCent_1Anz As Global.System.Data.DataColumn
        
        Private columnCent_2Anz As Global.System.Data.DataColumn
        
        Private columnCent_5Anz As Global.System.Data.DataColumn
        
        Private columnCent_10Anz As Global.System.Data.DataColumn
        
        Private columnCent_20Anz As Global.System.Data.DataColumn
        
        Private columnCent_50Anz As Global.System.Data.DataColumn
        
        Private columnEuro_1Anz As Global.System.Data.DataColumn
        
        Private columnEuro_2Anz As Global.System.Data.DataColumn
        
        Private columnEuro_5Anz As Global.System.Data.DataColumn
        
        Private columnEuro_10Anz As Global.System.Data.DataColumn
        
        Private columnEuro_20Anz As Global.System.Data.DataColumn
        
        Private columnEuro_50Anz As Global.System.Data.DataColumn
        
        Private columnEuro_100Anz As Global.System.Data.DataColumn
        
        Private columnEuro_200Anz As Global.System.Data.DataColumn
        
        Private columnEuro_500Anz As Global.System.Data.DataColumn
        
        Private columnCent_1Anz_Rolle As Global.System.Data.DataColumn
        
        Private columnCent_2Anz_Rolle As Global.System.Data.DataColumn
        
        Private columnCent_5Anz_Rolle As Global.System.Data.DataColumn
        
        Private columnCent_10Anz_Rolle As Global.System.Data.DataColumn
        
        Private columnCent_50Anz_Rolle As Global.System.Data.DataColumn
        
        Private columnEuro_1Anz_Rolle As Global.System.Data.DataColumn
        
        Private columnEuro_2Anz_Rolle As Global.System.Data.DataColumn
        
        Private columnLastschriften_Anz As Global.System.Data.DataColumn
        
        Private columnKreditkarten_Anz As Global.System.Data.DataColumn
        
        Private columnTelecash_Anz As Global.System.Data.DataColumn
        
        Private columnBücherschecks_Anz As Global.System.Data.DataColumn
        
        Private columnBelegDatum As Global.System.Data.DataColumn
        
        Private columnCent_20Anz_Rolle As Global.System.Data.DataColumn
        
        Private columnPruefProtokoll As Global.System.Data.DataColumn
        
        Private columnTelecash_Voll As Global.System.Data.DataColumn
        
        Private columnTelecash_Halb As Global.System.Data.DataColumn
        
        Private columnTelecash_Null As Global.System.Data.DataColumn
        
        Private columnKredit_Voll As Global.System.Data.DataColumn
        
        Private columnKredit_Halb As Global.System.Data.DataColumn
        
        Private columnKredit_Null As Global.System.Data.DataColumn
        
        Private columnBar_Gutschriften As Global.System.Data.DataColumn
        
        Private columnBar_Gutscheine As Global.System.Data.DataColumn
        
        Private columnBar_Null As Global.System.Data.DataColumn
        
        Private columnBar_Rechnungen As Global.System.Data.DataColumn
        
        Private columnBar_Halb As Global.System.Data.DataColumn
        
        Private columnBar_Voll As Global.System.Data.DataColumn
        
        Private columnKredit_Gutschriften As Global.System.Data.DataColumn
        
        Private columnKredit_Gutscheine As Global.System.Data.DataColumn
        
        Private columnKredit_Rechnungen As Global.System.Data.DataColumn
        
        Private columnTelecash_Gutschriften As Global.System.Data.DataColumn
        
        Private columnTelecash_Gutscheine As Global.System.Data.DataColumn
        
        Private columnTelecash_Rechnungen As Global.System.Data.DataColumn
        
        Private columnMaestro_Gutschriften As Global.System.Data.DataColumn
        
        Private columnMaestro_Gutscheine As Global.System.Data.DataColumn
        
        Private columnMaestro_Rechnungen As Global.System.Data.DataColumn
        
        Private columnMaestro_Null As Global.System.Data.DataColumn
        
        Private columnMaestro_Halb As Global.System.Data.DataColumn
        
        Private columnMaestro_Voll As Global.System.Data.DataColumn
        
        Private columnMaestro_Anz As Global.System.Data.DataColumn
        
        Private columnMaestro_Soll As Global.System.Data.DataColumn
        
        Private columnMaestro_Ist As Global.System.Data.DataColumn
        
        Private columnRabattBetrag_Voll As Global.System.Data.DataColumn
        
        Private columnRabattBetrag_Halb As Global.System.Data.DataColumn
        
        Private columnRabattBetrag_Ohne As Global.System.Data.DataColumn
        
        Private columnTarExportID As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddKasse_AbschlussDatenRow( _
                    ByVal Kasse As Integer,  _
                    ByVal AbschlussNr As Integer,  _
                    ByVal AbschlussID As String,  _
                    ByVal Bar As Double,  _
                    ByVal Lastschriften_Ist As Double,  _
                    ByVal Lastschriften_Soll As Double,  _
                    ByVal Bücherschecks_Ist As Double,  _
                    ByVal Bücherschecks_Soll As Double,  _
                    ByVal Kreditkarten_Ist As Double,  _
                    ByVal Kreditkarten_Soll As Double,  _
                    ByVal Telecash_Ist As Double,  _
                    ByVal Teleash_Soll As Double,  _
                    ByVal Anfang As Double,  _
                    ByVal Ist As Double,  _
                    ByVal Soll As Double,  _
                    ByVal Differenz As Double,  _
                    ByVal Abschöpfung As Double,  _
                    ByVal Vortrag As Double,  _
                    ByVal Einzahlungen As Double,  _
                    ByVal Auszahlungen As Double,  _
                    ByVal Gutscheine As Double,  _
                    ByVal Gutschriften As Double,  _
                    ByVal Umsatz_Voll As Double,  _
                    ByVal Umsatz_Halb As Double,  _
                    ByVal Umsatz_Ohne As Double,  _
                    ByVal BezahlteRechnungen As Double,  _
                    ByVal AnzahlKunden As Double,  _
                    ByVal LadenUmsatz As Double,  _
                    ByVal BesorgungsUmsatz As Double,  _
                    ByVal Geändert As Integer,  _
                    ByVal LetzteÄnderung As Date,  _
                    ByVal Bemerkung As String,  _
                    ByVal Zeitmarke() As Byte,  _
                    ByVal VonDatum As Date,  _
                    ByVal BisDatum As Date,  _
                    ByVal Kassierer As Integer,  _
                    ByVal TeleCash_soll As Double,  _
                    ByVal Gebucht As Boolean,  _
                    ByVal Auszahlungen_Voll As Double,  _
                    ByVal Auszahlungen_Halb As Double,  _
                    ByVal Auszahlungen_Ohne As Double,  _
                    ByVal Cent_1Anz As Integer,  _
                    ByVal Cent_2Anz As Integer,  _
                    ByVal Cent_5Anz As Integer,  _
                    ByVal Cent_10Anz As Integer,  _
                    ByVal Cent_20Anz As Integer,  _
                    ByVal Cent_50Anz As Integer,  _
                    ByVal Euro_1Anz As Integer,  _
                    ByVal Euro_2Anz As Integer,  _
                    ByVal Euro_5Anz As Integer,  _
                    ByVal Euro_10Anz As Integer,  _
                    ByVal Euro_20Anz As Integer,  _
                    ByVal Euro_50Anz As Integer,  _
                    ByVal Euro_100Anz As Integer,  _
                    ByVal Euro_200Anz As Integer,  _
                    ByVal Euro_500Anz As Integer,  _
                    ByVal Cent_1Anz_Rolle As Integer,  _
                    ByVal Cent_2Anz_Rolle As Integer,  _
                    ByVal Cent_5Anz_Rolle As Integer,  _
                    ByVal Cent_10Anz_Rolle As Integer,  _
                    ByVal Cent_50Anz_Rolle As Integer,  _
                    ByVal Euro_1Anz_Rolle As Integer,  _
                    ByVal Euro_2Anz_Rolle As Integer,  _
                    ByVal Lastschriften_Anz As Integer,  _
                    ByVal Kreditkarten_Anz As Integer,  _
                    ByVal Telecash_Anz As Integer,  _
                    ByVal Bücherschecks_Anz As Integer,  _
                    ByVal BelegDatum As Date,  _
                    ByVal Cent_20Anz_Rolle As Integer,  _
                    ByVal PruefProtokoll As String,  _
                    ByVal Telecash_Voll As Double,  _
                    ByVal Telecash_Halb As Double,  _
                    ByVal Telecash_Null As Double,  _
                    ByVal Kredit_Voll As Double,  _
                    ByVal Kredit_Halb As Double,  _
                    ByVal Kredit_Null As Double,  _
                    ByVal Bar_Gutschriften As Double,  _
                    ByVal Bar_Gutscheine As Double,  _
                    ByVal Bar_Null As Double,  _
                    ByVal Bar_Rechnungen As Double,  _
                    ByVal Bar_Halb As Double,  _
                    ByVal Bar_Voll As Double,  _
                    ByVal Kredit_Gutschriften As Double,  _
                    ByVal Kredit_Gutscheine As Double,  _
                    ByVal Kredit_Rechnungen As Double,  _
                    ByVal Telecash_Gutschriften As Double,  _
                    ByVal Telecash_Gutscheine As Double,  _
                    ByVal Telecash_Rechnungen As Double,  _
                    ByVal Maestro_Gutschriften As Double,  _
                    ByVal Maestro_Gutscheine As Double,  _
                    ByVal Maestro_Rechnungen As Double,  _
                    ByVal Maestro_Null As Double,  _
                    ByVal Maestro_Halb As Double,  _
                    ByVal Maestro_Voll As Double,  _
                    ByVal Maestro_Anz As Double,  _
                    ByVal Maestro_Soll As Double,  _
                    ByVal Maestro_Ist As Double,  _
                    ByVal RabattBetrag_Voll As Double,  _
                    ByVal RabattBetrag_Halb As Double,  _
                    ByVal RabattBetrag_Ohne As Double,  _
                    ByVal TarExportID As String) As Kasse_AbschlussDatenRow
            Dim rowKasse_AbschlussDatenRow As Kasse_AbschlussDatenRow = CType(Me.NewRow,Kasse_AbschlussDatenRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Kasse, AbschlussNr, AbschlussID, Bar, Lastschriften_Ist, Lastschriften_Soll, Bücherschecks_Ist, Bücherschecks_Soll, Kreditkarten_Ist, Kreditkarten_Soll, Telecash_Ist, Teleash_Soll, Anfang, Ist, Soll, Differenz, Abschöpfung, Vortrag, Einzahlungen, Auszahlungen, Gutscheine, Gutschriften, Umsatz_Voll, Umsatz_Halb, Umsatz_Ohne, BezahlteRechnungen, AnzahlKunden, LadenUmsatz, BesorgungsUmsatz, Geändert, LetzteÄnderung, Bemerkung, Zeitmarke, VonDatum, BisDatum, Kassierer, TeleCash_soll, Gebucht, Auszahlungen_Voll, Auszahlungen_Halb, Auszahlungen_Ohne, Cent_1Anz, Cent_2Anz, Cent_5Anz, Cent_10Anz, Cent_20Anz, Cent_50Anz, Euro_1Anz, Euro_2Anz, Euro_5Anz, Euro_10Anz, Euro_20Anz, Euro_50Anz, Euro_100Anz, Euro_200Anz, Euro_500Anz, Cent_1Anz_Rolle, Cent_2Anz_Rolle, Cent_5Anz_Rolle, Cent_10Anz_Rolle, Cent_50Anz_Rolle, Euro_1Anz_Rolle, Euro_2Anz_Rolle, Lastschriften_Anz, Kreditkarten_Anz, Telecash_Anz, Bücherschecks_Anz, BelegDatum, Cent_20Anz_Rolle, PruefProtokoll, Telecash_Voll, Telecash_Halb, Telecash_Null, Kredit_Voll, Kredit_Halb, Kredit_Null, Bar_Gutschriften, Bar_Gutscheine, Bar_Null, Bar_Rechnungen, Bar_Halb, Bar_Voll, Kredit_Gutschriften, Kredit_Gutscheine, Kredit_Rechnungen, Telecash_Gutschriften, Telecash_Gutscheine, Telecash_Rechnungen, Maestro_Gutschriften, Maestro_Gutscheine, Maestro_Rechnungen, Maestro_Null, Maestro_Halb, Maestro_Voll, Maestro_Anz, Maestro_Soll, Maestro_Ist, RabattBetrag_Voll, RabattBetrag_Halb, RabattBetrag_Ohne, TarExportID}
            rowKasse_AbschlussDatenRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowKasse_AbschlussDatenRow)
            Return rowKasse_AbschlussDatenRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function FindByID(ByVal ID As Integer) As Kasse_AbschlussDatenRow
            Return CType(Me.Rows.Find(New Object() {ID}),Kasse_AbschlussDatenRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Kasse_AbschlussDatenDataTable = CType(MyBase.Clone,Kasse_AbschlussDatenDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Kasse_AbschlussDatenDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnKasse = MyBase.Columns("Kasse")
            Me.columnAbschlussNr = MyBase.Columns("AbschlussNr")
            Me.columnAbschlussID = MyBase.Columns("AbschlussID")
            Me.columnBar = MyBase.Columns("Bar")
            Me.columnLastschriften_Ist = MyBase.Columns("Lastschriften_Ist")
            Me.columnLastschriften_Soll = MyBase.Columns("Lastschriften_Soll")
            Me.columnBücherschecks_Ist = MyBase.Columns("Bücherschecks_Ist")
            Me.columnBücherschecks_Soll = MyBase.Columns("Bücherschecks_Soll")
            Me.columnKreditkarten_Ist = MyBase.Columns("Kreditkarten_Ist")
            Me.columnKreditkarten_Soll = MyBase.Columns("Kreditkarten_Soll")
            Me.columnTelecash_Ist = MyBase.Columns("Telecash_Ist")
            Me.columnTeleash_Soll = MyBase.Columns("Teleash_Soll")
            Me.columnAnfang = MyBase.Columns("Anfang")
            Me.columnIst = MyBase.Columns("Ist")
            Me.columnSoll = MyBase.Columns("Soll")
            Me.columnDifferenz = MyBase.Columns("Differenz")
            Me.columnAbschöpfung = MyBase.Columns("Abschöpfung")
            Me.columnVortrag = MyBase.Columns("Vortrag")
            Me.columnEinzahlungen = MyBase.Columns("Einzahlungen")
            Me.columnAuszahlungen = MyBase.Columns("Auszahlungen")
            Me.columnGutscheine = MyBase.Columns("Gutscheine")
            Me.columnGutschriften = MyBase.Columns("Gutschriften")
            Me.columnUmsatz_Voll = MyBase.Columns("Umsatz_Voll")
            Me.columnUmsatz_Halb = MyBase.Columns("Umsatz_Halb")
            Me.columnUmsatz_Ohne = MyBase.Columns("Umsatz_Ohne")
            Me.columnBezahlteRechnungen = MyBase.Columns("BezahlteRechnungen")
            Me.columnAnzahlKunden = MyBase.Columns("AnzahlKunden")
            Me.columnLadenUmsatz = MyBase.Columns("LadenUmsatz")
            Me.columnBesorgungsUmsatz = MyBase.Columns("BesorgungsUmsatz")
            Me.columnGeändert = MyBase.Columns("Geändert")
            Me.columnLetzteÄnderung = MyBase.Columns("LetzteÄnderung")
            Me.columnBemerkung = MyBase.Columns("Bemerkung")
            Me.columnZeitmarke = MyBase.Columns("Zeitmarke")
            Me.columnVonDatum = MyBase.Columns("VonDatum")
            Me.columnBisDatum = MyBase.Columns("BisDatum")
            Me.columnKassierer = MyBase.Columns("Kassierer")
            Me.columnTeleCash_soll = MyBase.Columns("TeleCash_soll")
            Me.columnGebucht = MyBase.Columns("Gebucht")
            Me.columnAuszahlungen_Voll = MyBase.Columns("Auszahlungen_Voll")
            Me.columnAuszahlungen_Halb = MyBase.Columns("Auszahlungen_Halb")
            Me.columnAuszahlungen_Ohne = MyBase.Columns("Auszahlungen_Ohne")
            Me.columnCent_1Anz = MyBase.Columns("Cent_1Anz")
            Me.columnCent_2Anz = MyBase.Columns("Cent_2Anz")
            Me.columnCent_5Anz = MyBase.Columns("Cent_5Anz")
            Me.columnCent_10Anz = MyBase.Columns("Cent_10Anz")
            Me.columnCent_20Anz = MyBase.Columns("Cent_20Anz")
            Me.columnCent_50Anz = MyBase.Columns("Cent_50Anz")
            Me.columnEuro_1Anz = MyBase.Columns("Euro_1Anz")
            Me.columnEuro_2Anz = MyBase.Columns("Euro_2Anz")
            Me.columnEuro_5Anz = MyBase.Columns("Euro_5Anz")
            Me.columnEuro_10Anz = MyBase.Columns("Euro_10Anz")
            Me.columnEuro_20Anz = MyBase.Columns("Euro_20Anz")
            Me.columnEuro_50Anz = MyBase.Columns("Euro_50Anz")
            Me.columnEuro_100Anz = MyBase.Columns("Euro_100Anz")
            Me.columnEuro_200Anz = MyBase.Columns("Euro_200Anz")
            Me.columnEuro_500Anz = MyBase.Columns("Euro_500Anz")
            Me.columnCent_1Anz_Rolle = MyBase.Columns("Cent_1Anz_Rolle")
            Me.columnCent_2Anz_Rolle = MyBase.Columns("Cent_2Anz_Rolle")
            Me.columnCent_5Anz_Rolle = MyBase.Columns("Cent_5Anz_Rolle")
            Me.columnCent_10Anz_Rolle = MyBase.Columns("Cent_10Anz_Rolle")
            Me.columnCent_50Anz_Rolle = MyBase.Columns("Cent_50Anz_Rolle")
            Me.columnEuro_1Anz_Rolle = MyBase.Columns("Euro_1Anz_Rolle")
            Me.columnEuro_2Anz_Rolle = MyBase.Columns("Euro_2Anz_Rolle")
            Me.columnLastschriften_Anz = MyBase.Columns("Lastschriften_Anz")
            Me.columnKreditkarten_Anz = MyBase.Columns("Kreditkarten_Anz")
            Me.columnTelecash_Anz = MyBase.Columns("Telecash_Anz")
            Me.columnBücherschecks_Anz = MyBase.Columns("Bücherschecks_Anz")
            Me.columnBelegDatum = MyBase.Columns("BelegDatum")
            Me.columnCent_20Anz_Rolle = MyBase.Columns("Cent_20Anz_Rolle")
            Me.columnPruefProtokoll = MyBase.Columns("PruefProtokoll")
            Me.columnTelecash_Voll = MyBase.Columns("Telecash_Voll")
            Me.columnTelecash_Halb = MyBase.Columns("Telecash_Halb")
            Me.columnTelecash_Null = MyBase.Columns("Telecash_Null")
            Me.columnKredit_Voll = MyBase.Columns("Kredit_Voll")
            Me.columnKredit_Halb = MyBase.Columns("Kredit_Halb")
            Me.columnKredit_Null = MyBase.Columns("Kredit_Null")
            Me.columnBar_Gutschriften = MyBase.Columns("Bar_Gutschriften")
            Me.columnBar_Gutscheine = MyBase.Columns("Bar_Gutscheine")
            Me.columnBar_Null = MyBase.Columns("Bar_Null")
            Me.columnBar_Rechnungen = MyBase.Columns("Bar_Rechnungen")
            Me.columnBar_Halb = MyBase.Columns("Bar_Halb")
            Me.columnBar_Voll = MyBase.Columns("Bar_Voll")
            Me.columnKredit_Gutschriften = MyBase.Columns("Kredit_Gutschriften")
            Me.columnKredit_Gutscheine = MyBase.Columns("Kredit_Gutscheine")
            Me.columnKredit_Rechnungen = MyBase.Columns("Kredit_Rechnungen")
            Me.columnTelecash_Gutschriften = MyBase.Columns("Telecash_Gutschriften")
            Me.columnTelecash_Gutscheine = MyBase.Columns("Telecash_Gutscheine")
            Me.columnTelecash_Rechnungen = MyBase.Columns("Telecash_Rechnungen")
            Me.columnMaestro_Gutschriften = MyBase.Columns("Maestro_Gutschriften")
            Me.columnMaestro_Gutscheine = MyBase.Columns("Maestro_Gutscheine")
            Me.columnMaestro_Rechnungen = MyBase.Columns("Maestro_Rechnungen")
            Me.columnMaestro_Null = MyBase.Columns("Maestro_Null")
            Me.columnMaestro_Halb = MyBase.Columns("Maestro_Halb")
            Me.columnMaestro_Voll = MyBase.Columns("Maestro_Voll")
            Me.columnMaestro_Anz = MyBase.Columns("Maestro_Anz")
            Me.columnMaestro_Soll = MyBase.Columns("Maestro_Soll")
            Me.columnMaestro_Ist = MyBase.Columns("Maestro_Ist")
            Me.columnRabattBetrag_Voll = MyBase.Columns("RabattBetrag_Voll")
            Me.columnRabattBetrag_Halb = MyBase.Columns("RabattBetrag_Halb")
            Me.columnRabattBetrag_Ohne = MyBase.Columns("RabattBetrag_Ohne")
            Me.columnTarExportID = MyBase.Columns("TarExportID")
        End Sub
        
    End Class
    
End Class
