' Loads, totals, creates and prints cash-register closings ("Abschluss" rows) for one register and
' date range, and raises property-change notifications for the totals. The Get_ functions fill a
' typed DataTable through a lazily created table adapter, wrap each row in an ObservableCollection
' and recompute the totals. Once a load has happened, changes to that collection write through to
' the database: a single added item is stored and a single removed item is deleted. Neu inserts a
' new closing, reloads it and fills its target ("Soll") amounts. The print functions export a PDF
' and then preview or print it.
Imports System.Collections.ObjectModel
Imports System.Windows
Imports lorreZo
Imports Quatero.Basis
Imports Quatero.Basis.App
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.WPF
Imports Belletra.POS
Imports Belletra.Basis.Variables

''' <summary>
''' Holds the selection (KassenNr, AbschlussNr, date range, Filter) that every query reads, so set
''' these properties before calling the Get_ functions, Neu or the print functions.
''' </summary>
Public Class clsDaten_AbschlussDaten
    Implements ComponentModel.INotifyPropertyChanged
    'Aktuelle Kassensituation

    Public Property KassenNr As Integer
    ''' <summary>
    ''' Upper register number for AbschlussDetailsDrucken; if it is left empty, that method sets it
    ''' to KassenNr.
    ''' </summary>
    Public Property BisKassenNr As Integer
    Public Property VonDatum As Date
        Get
            Return m_VonDatum
        End Get
        Set(value As Date)
            ' The incoming value is passed through UtilDate.NZ with a fixed fallback date before
            ' it is stored.
            m_VonDatum = UtilDate.NZ(value, "01.01.1900")
        End Set
    End Property
    Public Property BisDatum As Date
        Get
            Return m_BisDatum
        End Get
        Set(value As Date)
            m_BisDatum = UtilDate.NZ(value, "01.01.1900")
        End Set
    End Property

    Public Property AbschlussNr As Integer
    Public Property Kassierer As Integer

    '###########################################################################################################
    'Für Gesamtabschluss
    Public Property Filter As String

    '###########################################################################################################
    '####Für DayEnd und Cockpit
    Private m_VonDatum As Date
    ''' <summary>
    ''' Backing fields for the dates and the aggregated totals; the totals are rebuilt from scratch
    ''' by SummenAktualisieren after each load.
    ''' </summary>
    Private m_BisDatum As Date
    Private m_SummeUmsatz As Double
    Private m_SummeAbschöpfung As Double
    Private m_SummeLadenUmsatz As Double
    Private m_SummeBesorgungUmsatz As Double
    Private m_SummeKunden As Double

    Public Property SummeUmsatz As Double
        Get
            Return UtilDouble.NZ(m_SummeUmsatz)
        End Get
        Set(value As Double)
            ' Each assignment raises a notification, so SummenAktualisieren raises one per row per
            ' total while it accumulates.
            m_SummeUmsatz = value
            PropertyChanged("SummeUmsatz")
        End Set
    End Property

    Public Property SummeAbschöpfung As Double
        Get
            Return UtilDouble.NZ(m_SummeAbschöpfung, 0)
        End Get
        Set(value As Double)
            m_SummeAbschöpfung = value
            PropertyChanged("SummeAbschöpfung")
        End Set
    End Property

    Public Property SummeLadenUmsatz As Double
        Get
            Return UtilDouble.NZ(m_SummeLadenUmsatz, 0)
        End Get
        Set(value As Double)
            m_SummeLadenUmsatz = value
            PropertyChanged("SummeLadenUmsatz")
        End Set
    End Property

    Public Property SummeBesorgungUmsatz As Double
        Get
            Return UtilDouble.NZ(m_SummeBesorgungUmsatz, 0)
        End Get
        Set(value As Double)
            m_SummeBesorgungUmsatz = value
            PropertyChanged("SummeBesorgungUmsatz")
        End Set
    End Property

    Public Property SummeKunden As Double
        Get
            Return UtilDouble.NZ(m_SummeKunden, 0)
        End Get
        Set(value As Double)
            m_SummeKunden = value
            PropertyChanged("SummeKunden")
        End Set
    End Property


    '###########################################################################################################

    Public Event CollectionChanged As Specialized.NotifyCollectionChangedEventHandler
    ''' <summary>
    ''' Wraps the rows of dtAbschluss; after the first load its CollectionChanged event persists
    ''' single adds and removes.
    ''' </summary>
    Private objColAbschluss As New ObservableCollection(Of clsDaten_AbschlussDaten_Row)
    ''' <summary>
    ''' Replaced on every load, so row wrappers from an earlier load refer to a table that is no
    ''' longer used here.
    ''' </summary>
    Private dtAbschluss As Kasse_AbschlussDaten.Kasse_AbschlussDatenDataTable
    ''' <summary>
    ''' Created on first use by TableAdapterSetzen_Abschluss and passed to every row wrapper built
    ''' in ColSetzen.
    ''' </summary>
    Public objAbschlussTableAdapter As Kasse_AbschlussDatenTableAdapters.Kasse_AbschlussDatenTableAdapter
    Public ReadOnly Property Rows As ObservableCollection(Of clsDaten_AbschlussDaten_Row)
        Get
            Return objColAbschluss
        End Get
    End Property

    ''' <summary>
    ''' Keeps ColSetzen from attaching ItemsCollectionChanged more than once across repeated loads.
    ''' </summary>
    Private Property AbschlussHandlerGesetzt As Boolean
    Private BeimSpeichern As Boolean

    ''' <summary>
    ''' Asks the database whether a closing exists for the current KassenNr and AbschlussNr; a null
    ''' count becomes 0, which means not present.
    ''' </summary>
    Public Function AbschlussVorhanden()
        TableAdapterSetzen_Abschluss()
        Return UtilInt.NZ(objAbschlussTableAdapter.IsAbschlussVorhanden(KassenNr, AbschlussNr), 0) > 0

    End Function

    ''' <summary>
    ''' Same check keyed on KassenNr and VonDatum instead of the closing number.
    ''' </summary>
    Public Function AbschlussVorhanden_Datum()
        TableAdapterSetzen_Abschluss()
        Return UtilInt.NZ(objAbschlussTableAdapter.IsAbschlussVorhanden_Datum(KassenNr, VonDatum), 0) > 0

    End Function

    ''' <summary>
    ''' Reacts only to events carrying exactly one new or one old item; Reset events from Clear and
    ''' multi-item changes are ignored.
    ''' </summary>
    Private Sub ItemsCollectionChanged(ByVal sender As Object, ByVal e As Specialized.NotifyCollectionChangedEventArgs)
        Dim neuAbschluss As clsDaten_AbschlussDaten_Row
        Dim altAbschluss As clsDaten_AbschlussDaten_Row

        If e.NewItems IsNot Nothing AndAlso e.NewItems.Count = 1 Then
            neuAbschluss = TryCast(e.NewItems(0), clsDaten_AbschlussDaten_Row)
            If neuAbschluss Is Nothing Then Exit Sub

            ' Copies the added row's keys into this object's KassenNr and AbschlussNr, so adding
            ' an item also changes the current selection.
            KassenNr = neuAbschluss.KassenNr
            AbschlussNr = neuAbschluss.AbschlussNr

            ' Rows that already exist in the database are not inserted again. This matters on
            ' reloads: ColSetzen re-adds every loaded row, each of which reaches this point,
            ' updates the keys, and stops here after one database query.
            If AbschlussVorhanden() Then Exit Sub

            ' Requires dtAbschluss to be loaded, which holds because the handler is attached only
            ' inside ColSetzen after a load.
            dtAbschluss.AddKasse_AbschlussDatenRow(neuAbschluss.Row)
            neuAbschluss.Speichern()
        ElseIf e.OldItems IsNot Nothing AndAlso e.OldItems.Count = 1 Then
            altAbschluss = TryCast(e.OldItems(0), clsDaten_AbschlussDaten_Row)
            If altAbschluss Is Nothing Then Exit Sub

            ' Wrappers without a row, or whose row is already marked deleted, are skipped so that
            ' a removal does not delete twice.
            If altAbschluss.Row Is Nothing Then Exit Sub
            If altAbschluss.Row.RowState = DataRowState.Deleted Then Exit Sub
            altAbschluss.Löschen()

        End If
    End Sub

    Private Sub TableAdapterSetzen_Abschluss()
        If objAbschlussTableAdapter Is Nothing Then objAbschlussTableAdapter = New Kasse_AbschlussDatenTableAdapters.Kasse_AbschlussDatenTableAdapter()
    End Sub

    ''' <summary>
    ''' Rebuilds the collection from dtAbschluss, then the totals, then attaches the change handler
    ''' once; because the handler is attached last, the first load's Clear and Adds do not reach it.
    ''' </summary>
    Private Sub ColSetzen()
        objColAbschluss.Clear()
        For Each dr As Kasse_AbschlussDaten.Kasse_AbschlussDatenRow In dtAbschluss.Rows
            objColAbschluss.Add(New clsDaten_AbschlussDaten_Row(dr, objAbschlussTableAdapter))
        Next
        SummenAktualisieren()
        If AbschlussHandlerGesetzt = False Then
            AddHandler objColAbschluss.CollectionChanged, AddressOf ItemsCollectionChanged
            AbschlussHandlerGesetzt = True
        End If
    End Sub

    ''' <summary>
    ''' Each total is reset to zero and then summed over all rows; an empty collection leaves all
    ''' five at zero.
    ''' </summary>
    Private Sub SummenAktualisieren()
        SummeAbschöpfung = 0
        SummeBesorgungUmsatz = 0
        SummeKunden = 0
        SummeLadenUmsatz = 0
        SummeUmsatz = 0


        For Each Tag As clsDaten_AbschlussDaten_Row In Rows
            With Tag
                ' Turnover is the sum of the three tax-band amounts; for example, a row with
                ' Umsatz_Halb 10, Umsatz_Voll 20 and Umsatz_Ohne 5 adds 35.
                SummeUmsatz = SummeUmsatz + Tag.Umsatz_Halb + Tag.Umsatz_Voll + Tag.Umsatz_Ohne
                SummeBesorgungUmsatz = SummeBesorgungUmsatz + Tag.BesorgungsUmsatz
                SummeLadenUmsatz = SummeLadenUmsatz + Tag.LadenUmsatz
                SummeAbschöpfung = SummeAbschöpfung + Tag.Abschöpfung
                SummeKunden = SummeKunden + Tag.AnzahlKunden
            End With
        Next
    End Sub
    ''' <summary>
    ''' Loads the closings that match the Filter string, with an empty second argument, and returns
    ''' whether any rows came back.
    ''' </summary>
    Public Function GetAbschlüsseByFilter()
        TableAdapterSetzen_Abschluss()
        dtAbschluss = Nothing

        dtAbschluss = objAbschlussTableAdapter.Get_ByFilter(Filter, "")
        ColSetzen()

        Return objColAbschluss.Count > 0
    End Function

    ''' <summary>
    ''' Loads by KassenNr and the VonDatum to BisDatum range; the result is True when at least one
    ''' closing is found.
    ''' </summary>
    Public Function Get_Abschluss_Datum() As Boolean
        TableAdapterSetzen_Abschluss()
        dtAbschluss = Nothing
        dtAbschluss = objAbschlussTableAdapter.GetData_KasseNrUndDatum(KassenNr, VonDatum, BisDatum)

        ColSetzen()
        Return objColAbschluss.Count > 0
    End Function

    ''' <summary>
    ''' Loads the single closing identified by KassenNr and AbschlussNr, as used by the constructor
    ''' and Neu.
    ''' </summary>
    Public Function Get_Abschluss() As Boolean
        TableAdapterSetzen_Abschluss()
        dtAbschluss = Nothing
        dtAbschluss = objAbschlussTableAdapter.GetData_KassenNrUndAbschlussNr(KassenNr, AbschlussNr)
        ColSetzen()
        Return objColAbschluss.Count > 0
    End Function


    ''' <summary>
    ''' Finds the closing number for KassenNr on VonDatum, or 0 if there is none, stores it in
    ''' AbschlussNr and prints it. The local preview flag is still False at that point, so
    ''' AbschlussDrucken prints rather than previews.
    ''' </summary>
    Public Function LetztenAbschlussDrucken() As Boolean
        Dim VorschauWurdeGeklickt As Boolean

        Try
            TableAdapterSetzen_Abschluss()
            AbschlussNr = UtilInt.NZ(objAbschlussTableAdapter.GetAbschlussNr_FromDatum(KassenNr, VonDatum), 0)
            LetztenAbschlussDrucken = AbschlussDrucken(VorschauWurdeGeklickt)
        Catch ex As Exception
            ' Errors are shown to the user and reported as False instead of being rethrown.
            MsgBox(ex.ToString())
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Builds the PDF path for a closing from the number passed in, which shadows the AbschlussNr
    ''' property. KassenNr still decides the name: register 1 with closing 42 gives 42.pdf and
    ''' 42_Sonderbelege.pdf, while register 3 gives 42_Kasse_3.pdf and 42_Sonderbelege_Kasse_3.pdf.
    ''' The second-page name is returned through the ByRef argument.
    ''' </summary>
    Public Function GetAbschlussPDFDateiName(ByVal AbschlussNr As Integer, ByRef DateiFuerSeite2 As String, Optional ByVal DateienWennDaLöschen As Boolean = False) As String
        Dim strPDFPfad As String

        ' DatenPfad is joined without adding a separator, and the folder is created if it is
        ' missing.
        strPDFPfad = App.ProgPfad.DatenPfad & "Kasse\Abschluss"
        Debug.Print(strPDFPfad)
        If System.IO.Directory.Exists(strPDFPfad) = False Then System.IO.Directory.CreateDirectory(strPDFPfad)


        'Kassenabschluss
        If KassenNr = 1 Then
            DateiFuerSeite2 = strPDFPfad & "\" & AbschlussNr.ToString & "_Sonderbelege.pdf"
            strPDFPfad = strPDFPfad & "\" & AbschlussNr.ToString & ".pdf"
        Else
            DateiFuerSeite2 = strPDFPfad & "\" & AbschlussNr.ToString & "_Sonderbelege_Kasse_" & KassenNr & ".pdf"
            strPDFPfad = strPDFPfad & "\" & AbschlussNr.ToString & "_Kasse_" & KassenNr & ".pdf"
        End If
        ' When asked, both target files are deleted first so that a new export does not meet an
        ' old file.
        If DateienWennDaLöschen Then
            If IO.File.Exists(strPDFPfad) Then IO.File.Delete(strPDFPfad)
            If IO.File.Exists(DateiFuerSeite2) Then IO.File.Delete(DateiFuerSeite2)
        End If
        Return strPDFPfad

    End Function


    ''' <summary>
    ''' Always exports the closing to PDF first, then, unless the register is flagged
    ''' Is_Dalberel_Kasse, previews or prints it. VorschauWurdeGeklickt selects the preview on input
    ''' and reports which path was taken. Returns False only if an exception occurred.
    ''' </summary>
    Public Function AbschlussDrucken(ByRef VorschauWurdeGeklickt As Boolean) As Boolean
        Dim frmAusdrucke As FormAusdrucke
        Dim clsAbschluss As clsKassenAbschlussDruck


        Try

            'Kassenabschluss
            frmAusdrucke = New FormAusdrucke(Vorgabewerte.SqlConnector.ConnectionString, False)

            frmAusdrucke.LokalerPfad = App.ProgPfad.LokalerPfad
            frmAusdrucke.Datenpfad = App.ProgPfad.DatenPfad

            If VorgabenVerwalten.globalVorgaben.ProtokollAn Then ProgLog.Anlegen(ProgLog.EvrovanModul.Kasse, "AbschlussDrucken: Lpfad01: " & frmAusdrucke.LokalerPfad, ProgLog.Wichtigkeit.unkritisch)
            If VorgabenVerwalten.globalVorgaben.ProtokollAn Then ProgLog.Anlegen(ProgLog.EvrovanModul.Kasse, "AbschlussDrucken: Dpfad01: " & frmAusdrucke.Datenpfad, ProgLog.Wichtigkeit.unkritisch)


            ' The print object is built from the current AbschlussNr and KassenNr, so these must
            ' be set before the call.
            clsAbschluss = New clsKassenAbschlussDruck(AbschlussNr, KassenNr, "", VorgabenVerwalten.globalVorgaben.Abschluss_ZweiteSeiteDrucken)
            clsAbschluss.Druckername = GlobalVar.KassenAbschlussDrucker

            If VorgabenVerwalten.globalVorgaben.ProtokollAn Then ProgLog.Anlegen(ProgLog.EvrovanModul.Kasse, "Kasse: " & KassenNr.ToString, ProgLog.Wichtigkeit.unkritisch)
            If VorgabenVerwalten.globalVorgaben.ProtokollAn Then ProgLog.Anlegen(ProgLog.EvrovanModul.Kasse, "AbschlussNr: " & AbschlussNr.ToString, ProgLog.Wichtigkeit.unkritisch)

            ' Passing a literal to the ByRef parameter hands over a temporary, so the second-page
            ' file name is computed and old files are deleted, but the name is discarded here.
            ' True makes any existing PDFs for this closing be deleted before the export.
            frmAusdrucke.PDFExportAutoSave(clsAbschluss, GetAbschlussPDFDateiName(AbschlussNr, "", True))


            'Neue Parameter
            frmAusdrucke = New FormAusdrucke(Vorgabewerte.SqlConnector.ConnectionString, False)

            frmAusdrucke.LokalerPfad = App.ProgPfad.LokalerPfad
            frmAusdrucke.Datenpfad = App.ProgPfad.DatenPfad

            If VorgabenVerwalten.globalVorgaben.ProtokollAn Then ProgLog.Anlegen(ProgLog.EvrovanModul.Kasse, "NachExport:", ProgLog.Wichtigkeit.unkritisch)
            ' Registers with Is_Dalberel_Kasse only get the PDF; nothing is previewed or printed.
            If Not VorgabenVerwalten.globalVorgaben.Is_Dalberel_Kasse Then
                If VorschauWurdeGeklickt Then
                    frmAusdrucke.Preview(clsAbschluss)
                    VorschauWurdeGeklickt = True
                Else
                    frmAusdrucke.Print(clsAbschluss)
                    VorschauWurdeGeklickt = False
                End If
                If VorgabenVerwalten.globalVorgaben.ProtokollAn Then ProgLog.Anlegen(ProgLog.EvrovanModul.Kasse, "NachDruck", ProgLog.Wichtigkeit.unkritisch)
            End If
            Return True
        Catch ex As Exception
            MsgBox(ex.ToString())
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Prints the list of register transactions for a range of registers and dates. Payment-type
    ''' selections and the deposit and withdrawal options are copied from Parameter, and Not
    ''' Parameter.Alle is passed on to the list parameters. The user picks preview or printer in a
    ''' dialog.
    ''' </summary>
    Public Function AbschlussDetailsDrucken(ByVal Parameter As clsDaten_AbschlussDetailParameter) As Boolean
        Dim frmAusdrucke As FormAusdrucke
        Dim clsAbschluss As clsKasseVorgangsListeDruck
        Dim clsKVL_Abschluss As clsKasseVorgangsListeParameter


        Try

            'Kassenabschluss
            frmAusdrucke = New FormAusdrucke()
            frmAusdrucke.ConnectString = Vorgabewerte.SqlConnector.ConnectionString
            frmAusdrucke.LokalerPfad = App.ProgPfad.LokalerPfad
            frmAusdrucke.Datenpfad = App.ProgPfad.DatenPfad

            ' An empty upper register number is replaced by KassenNr and stays stored in the
            ' property, so the range becomes a single register.
            If UtilInt.NumLeer(BisKassenNr) Then BisKassenNr = KassenNr

            clsKVL_Abschluss = New clsKasseVorgangsListeParameter(VonDatum, BisDatum, KassenNr, BisKassenNr, Not Parameter.Alle)
            clsKVL_Abschluss.SELECT_Barzahlung = Parameter.Barzahlung
            clsKVL_Abschluss.SELECT_Bücherscheck = Parameter.Bücherscheck
            clsKVL_Abschluss.SELECT_Geldkarte = Parameter.Geldkarte
            clsKVL_Abschluss.SELECT_Kreditkarte = Parameter.Kreditkarte
            clsKVL_Abschluss.SELECT_Lastschrift = Parameter.Lastschrift
            clsKVL_Abschluss.SELECT_Telecash = Parameter.Telecash
            clsKVL_Abschluss.SELECT_Maestro = Parameter.Maestro
            clsKVL_Abschluss.EinUndAuszahlungNichtAusgeben = Parameter.EinAuszahlungNichtAusgeben
            clsKVL_Abschluss.NurEinUndAuszahlungenAusgeben = Parameter.NurEinAuszahlungAusgeben

            clsAbschluss = New clsKasseVorgangsListeDruck(clsKVL_Abschluss)

            ' Yes means preview; any other answer, including closing the dialog, sends the list to
            ' the printer.
            If EvrovanWpfMsgBox.Show("Kasse_Abschluss", "Drucken", "Kassenvorgänge ausgeben", "Drucken Abschluss", "Vorschau", "Drucker") = MessageBoxResult.Yes Then
                frmAusdrucke.Preview(clsAbschluss)
            Else
                frmAusdrucke.Print(clsAbschluss)
            End If
            Return True
        Catch ex As Exception
            MsgBox(ex.ToString())
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Computes the expected cash on hand for KassenNr over VonDatum to BisDatum. It takes the
    ''' register's total target amount, subtracts the Telecash, credit card, direct debit and
    ''' book-voucher targets, and adds the register's opening balance. Example: 1000 − 200 − 100 −
    ''' 50 − 0 + 150 = 800. On any error it shows the exception and returns 0.
    ''' </summary>
    Public Function KassenBestand_Bar() As Double
        Dim clsAbschluss As AbschlussDaten
        Dim AnfangsBestand_Kasse As Double
        Dim clsKasse As clsDaten_Kassen

        Try
            KassenBestand_Bar = 0

            clsAbschluss = New AbschlussDaten()

            clsAbschluss.KassenNr = KassenNr
            clsAbschluss.Von_Datum = VonDatum
            clsAbschluss.Bis_Datum = BisDatum
            clsAbschluss.ZahlungsArt = Vorgabewerte.eZahlungsArten.Alle
            clsKasse = New clsDaten_Kassen(KassenNr)
            clsKasse.Get_Kasse()
            ' Reads the first row of the register record, so a register that cannot be found
            ' raises an exception and the result is 0.
            AnfangsBestand_Kasse = UtilDouble.NZ(clsKasse.Rows(0).AnfangsBestand, 0)
            KassenBestand_Bar = UtilDouble.NZ(clsAbschluss.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.KasseSoll) - clsAbschluss.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.Telecash_Soll) - clsAbschluss.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.KreditKarten_Soll) - clsAbschluss.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.Lastschriften_Soll) - clsAbschluss.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.BücherSchecks_Soll)) + AnfangsBestand_Kasse

        Catch ex As Exception
            MsgBox(ex.ToString())
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Fills the target amounts and counts of the first loaded closing from the booking data for
    ''' KassenNr and the date range. At least one row must be loaded, or Rows(0) throws.
    ''' </summary>
    Public Sub SollWerteBerechnen()
        Dim clsAbschluss As AbschlussDaten

        clsAbschluss = New AbschlussDaten
        clsAbschluss.KassenNr = KassenNr
        clsAbschluss.Von_Datum = VonDatum
        clsAbschluss.Bis_Datum = BisDatum
        clsAbschluss.ZahlungsArt = Vorgabewerte.eZahlungsArten.Alle
        Rows(0).Telecash_Soll = clsAbschluss.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.Telecash_Soll)
        Rows(0).Telecash_Anz = clsAbschluss.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.Telecash_Anzahl)
        Rows(0).Kreditkarten_Soll = clsAbschluss.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.KreditKarten_Soll)
        Rows(0).Kreditkarten_Anz = clsAbschluss.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.KreditKarten_Anzahl)
        Rows(0).Maestro_Soll = clsAbschluss.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.Maestro_Soll)
        Rows(0).Maestro_Anz = clsAbschluss.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.Maestro_Anzahl)
        Rows(0).Lastschriften_Soll = clsAbschluss.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.Lastschriften_Soll)
        Rows(0).Lastschriften_Anz = clsAbschluss.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.Lastschriften_Anzahl)
        Rows(0).Bücherschecks_Soll = clsAbschluss.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.BücherSchecks_Soll)
        Rows(0).Bücherschecks_Anz = clsAbschluss.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.BücherSchecks_Anzahl)
        Rows(0).Soll = clsAbschluss.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.KasseSoll)

        ' When this setting is on, each electronic payment type and cash also gets a breakdown by
        ' tax band, invoices, vouchers and credit notes. To do this, the same query object is
        ' switched to each payment type in turn.
        If VorgabenVerwalten.globalVorgaben.ElektronischeUmsätzeNachMWST Then
            ' Wenn Geldumsatz vorhanden, mit MWST aufblocken
            clsAbschluss.ZahlungsArt = Vorgabewerte.eZahlungsArten.EC
            Rows(0).Telecash_Voll = clsAbschluss.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.Artikel)
            Rows(0).Telecash_Halb = clsAbschluss.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.Bücher)
            Rows(0).Telecash_Null = clsAbschluss.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.OhneMwst)
            Rows(0).Telecash_Rechnungen = clsAbschluss.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.Rechnungen)
            Rows(0).Telecash_Gutscheine = clsAbschluss.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.Gutschein)
            Rows(0).Telecash_Gutschriften = clsAbschluss.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.Gutschrift)
            clsAbschluss.ZahlungsArt = Vorgabewerte.eZahlungsArten.Kreditkarte
            Rows(0).Kredit_Voll = clsAbschluss.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.Artikel)
            Rows(0).Kredit_Halb = clsAbschluss.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.Bücher)
            Rows(0).Kredit_Null = clsAbschluss.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.OhneMwst)
            Rows(0).Kredit_Rechnungen = clsAbschluss.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.Rechnungen)
            Rows(0).Kredit_Gutscheine = clsAbschluss.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.Gutschein)
            Rows(0).Kredit_Gutschriften = clsAbschluss.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.Gutschrift)
            clsAbschluss.ZahlungsArt = Vorgabewerte.eZahlungsArten.Maestro
            Rows(0).Maestro_Voll = clsAbschluss.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.Artikel)
            Rows(0).Maestro_Halb = clsAbschluss.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.Bücher)
            Rows(0).Maestro_Null = clsAbschluss.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.OhneMwst)
            Rows(0).Maestro_Rechnungen = clsAbschluss.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.Rechnungen)
            Rows(0).Maestro_Gutscheine = clsAbschluss.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.Gutschein)
            Rows(0).Maestro_Gutschriften = clsAbschluss.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.Gutschrift)
            clsAbschluss.ZahlungsArt = Vorgabewerte.eZahlungsArten.Bar
            Rows(0).Bar_Voll = clsAbschluss.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.Artikel)
            Rows(0).Bar_Halb = clsAbschluss.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.Bücher)
            Rows(0).Bar_Null = clsAbschluss.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.OhneMwst)
            Rows(0).Bar_Rechnungen = clsAbschluss.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.Rechnungen)
            Rows(0).Bar_Gutscheine = clsAbschluss.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.Gutschein)
            Rows(0).Bar_Gutschriften = clsAbschluss.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.Gutschrift)
        End If
        ' Restores the payment type to all types after the breakdown.
        clsAbschluss.ZahlungsArt = Vorgabewerte.eZahlungsArten.Alle
    End Sub

    ''' <summary>
    ''' Inserts a new closing for KassenNr with the next closing number from the database and stores
    ''' that number in AbschlussNr. It uses its own table and adapter, not dtAbschluss. It then
    ''' reloads the closing, fills its target amounts and returns the new number.
    ''' </summary>
    Public Function Neu(ByVal AnfangsBestand As Double, Optional ByVal BelegDatum As Date = Nothing) As Integer
        Dim Row As Kasse_AbschlussDaten.Kasse_AbschlussDatenRow
        Dim daTable As Kasse_AbschlussDaten.Kasse_AbschlussDatenDataTable
        Dim objTableAdapter As Kasse_AbschlussDatenTableAdapters.Kasse_AbschlussDatenTableAdapter

        daTable = New Kasse_AbschlussDaten.Kasse_AbschlussDatenDataTable
        objTableAdapter = New Kasse_AbschlussDatenTableAdapters.Kasse_AbschlussDatenTableAdapter
        Row = daTable.NewRow

        With Row
            AbschlussNr = objTableAdapter.Get_NeueAbschlussNr(KassenNr)

            .Kasse = KassenNr
            .Kassierer = Kassierer
            .AbschlussNr = AbschlussNr
            .VonDatum = VonDatum
            .BisDatum = BisDatum
            .Geändert = 0
            .BelegDatum = Now
            .Anfang = AnfangsBestand

            ' An omitted BelegDatum arrives as the default Date, so the receipt date keeps the
            ' current time set just above.
            If BelegDatum <> Nothing Then .BelegDatum = BelegDatum

            ' Wann wurde der Abschluss zuletzt geändert... hier als bestimmtes Format. Ermöglicht, wenn geändert, einfach immer die Y-M-D-Angaben neu zu schreiben.
            .LetzteÄnderung = .BelegDatum
            ' Built from the four-digit year and the two-digit month and day of BelegDatum, giving
            ' an eight-character key.
            .AbschlussID = Format(.BelegDatum.Year, "00") & Format(.BelegDatum.Month, "00") & Format(.BelegDatum.Day, "00")
        End With
        daTable.AddKasse_AbschlussDatenRow(Row)
        objTableAdapter.Update(daTable)

        ' Reloading through Get_Abschluss makes the new row Rows(0), which SollWerteBerechnen
        ' requires.
        If Get_Abschluss() Then
            SollWerteBerechnen()
        End If

        Return AbschlussNr

    End Function

    '###########################################################################################################
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Reports whether the register has receipts not yet assigned to a closing. It does this by
    ''' checking that the latest such receipt date is later than the fixed cutoff in the code.
    ''' </summary>
    Public Shared Function BelegeOhneAbschlussVorhanden_Max(ByVal Kasse As Integer) As Boolean
        Dim clsBelege As clsDaten_Belege
        Dim Datum As Date
        clsBelege = New clsDaten_Belege()
        clsBelege.KassenNr = Kasse
        Datum = clsBelege.Get_BelegDatumOhneAbschluss_Max()
        Return Datum > CDate("01.01.2000")
    End Function

    '###########################################################################################################
    Public Sub New(ByVal KassenNr As Integer, ByVal AbschlussNr As Integer, ByVal Kassierer As Integer, ByVal VonDatum As Date, BisDatum As Date)
        ' The properties are assigned before Get_Abschluss because that query reads KassenNr and
        ' AbschlussNr.
        Me.KassenNr = KassenNr
        Me.AbschlussNr = AbschlussNr
        Me.Kassierer = Kassierer
        Me.VonDatum = VonDatum
        Me.BisDatum = BisDatum

        Get_Abschluss()
    End Sub

    ''' <summary>
    ''' Private event that implements INotifyPropertyChanged.PropertyChanged under a different name,
    ''' because the public Sub below already uses that name.
    ''' </summary>
    Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Raises the interface event with this instance as sender; the total setters call it, and
    ''' outside code can call it too.
    ''' </summary>
    Public Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New ComponentModel.PropertyChangedEventArgs(Name))
    End Sub
End Class
