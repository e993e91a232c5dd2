' Supplies a work order's running number, lookup lists, row display colours, tax-dependent price
' conversions and discount due date, and copies a whole order into this one. Several members cache
' their result in a field on first access (customer order numbers, appointments, status list,
' colour array guarded by blnFarbenGelesen), so later changes in the database or registry are not
' picked up by that instance. CopyFrom writes each related table through its own table adapter
' using CopyRegieDataTable, which re-keys every copied row to this order's AuftragNr, so AuftragNr
' must already be set. CheckAufFremdUpdate refreshes the header row from the database and, when
' values differ, raises change notifications through NotifyAllPropertiesChanged. With Option
' Compare Text, string comparisons made with =, <> and Select Case in this file ignore case.
Option Compare Text

Imports System.ComponentModel
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Datentypen
Imports System.Data.SqlClient
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis
Imports Quatero.Basis.evrovanProjektauftrag
Imports Quatero.Basis.Vorgaben
Imports Quatero.Adressen.Allgemein
Imports System.Windows.Media
Imports System.Collections.ObjectModel
Imports Quatero.GOBD.Interfaces
Imports Quatero.Debitoren.Allgemein
Imports quatero.Druckengine.Interfaces
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Kundendienst.Allgemein
Imports Quatero.Basis.Interfaces
Imports Quatero.CFG.Service

Partial Public Class clsRegieauftrag
    Implements INotifyPropertyChanged
    Implements IProjektRegieVorgang
    Implements IZUGFeRDErzeugung
    Implements ICheckAufFremdUpdate
    Implements IZUGFeRD_DateianhangVerarbeitung

#Region "Property"

    ''' <summary>
    ''' Returns the next running number for this order, kept as text in the Kleinteil_SonstDaten row
    ''' with WertID 3. Example: with no such row and a highest element number of 7, the row is
    ''' created with Wert "7", incremented to "8", saved, and 8 is returned; the next call finds "8"
    ''' and returns 9.
    ''' </summary>
    Public Function GetNeuenLfdZähler() As Integer Implements IProjektRegieVorgang.GetNeuenLfdZähler
        Dim Tabelle As tblKleinteil_SonstDaten.Kleinteil_SonstDatenDataTable
        Dim Row As tblKleinteil_SonstDaten.Kleinteil_SonstDatenRow
        Dim MaxNummer As Nullable(Of Integer)
        Dim TableAdapter As New tblKleinteil_SonstDatenTableAdapters.Kleinteil_SonstDatenTableAdapter
        ' Only the first row is used if the query returns several.
        Tabelle = TableAdapter.GetDataByAuftragNrWertID(AuftragNr, 3)
        If Tabelle.Rows.Count > 0 Then
            Row = Tabelle.Rows(0)
        Else
            ' First call for this order: the counter row is created and seeded from the highest
            ' running number already used by the order's elements.
            Row = Tabelle.NewKleinteil_SonstDatenRow
            Row.AuftragNr = AuftragNr
            Row.SonstKey = ""
            Row.Status = 0
            Row.WertID = 3
            Dim ElementeAdapter As New tblKleinteilElementeTableAdapters.KleinteilElementeTableAdapter
            MaxNummer = ElementeAdapter.MaxVorgangLaufendeNummer(AuftragNr)
            ' With no elements yet the seed is "0", so the first number handed out is 1.
            If Not MaxNummer.HasValue OrElse IsDBNull(MaxNummer) Then
                Row.Wert = "0"
            Else
                Row.Wert = MaxNummer.ToString
            End If
            ElementeAdapter = Nothing
            Tabelle.AddKleinteil_SonstDatenRow(Row)
        End If
        ' The increment applies to both an existing and a freshly created row; Convert.ToInt32
        ' throws if Wert does not hold numeric text.
        Row.Wert = CStr(System.Convert.ToInt32(Row.Wert) + 1)
        ' The new or changed counter row is written before the number is returned, so the issued
        ' number is stored in the database.
        TableAdapter.Update(Tabelle)
        TableAdapter = Nothing
        Return System.Convert.ToInt32(Row.Wert)
    End Function

    ''' <summary>
    ''' On the first Get, loads the Nummer of every KleinteilKopf row with the same customer number
    ''' as this order and caches the list; the setter replaces the cache and raises a change
    ''' notification, the initial load does not.
    ''' </summary>
    Public Property AuftraegePositionenPruefen As ObservableCollection(Of String)
        Get
            If objAuftraegePositionenPruefen Is Nothing Then
                objAuftraegePositionenPruefen = New ObservableCollection(Of String)
                Dim Q As DataTable = SqlConnect.OpenDataset("SELECT Nummer FROM KleinteilKopf WHERE KundenNummer=" & RegieDaten.KundenNummer).Tables(0)
                For Each Row In Q.Rows
                    objAuftraegePositionenPruefen.Add(Row("Nummer").ToString)
                Next
            End If
            Return objAuftraegePositionenPruefen
        End Get
        Set(value As ObservableCollection(Of String))
            objAuftraegePositionenPruefen = value
            Call PropertyChanged("AuftraegePositionenPruefen")
        End Set
    End Property

    ''' <summary>
    ''' Every access runs a new query and returns a new table; nothing is cached.
    ''' </summary>
    Public ReadOnly Property ListeKonten() As DataSets.tblKonto.KontoDataTable
        Get
            Dim Tabelle As New DataSets.tblKonto.KontoDataTable
            Dim TableAdapter As New DataSets.tblKontoTableAdapters.KontoTableAdapter
            TableAdapter.Fill(Tabelle)
            Return Tabelle
        End Get
    End Property

    ''' <summary>
    ''' Like ListeKonten, each access queries the database again and returns a new table.
    ''' </summary>
    Public ReadOnly Property ListeKostenstellen() As DataSets.tblKostenstellen.KostenstellenDataTable
        Get
            Dim Tabelle As New DataSets.tblKostenstellen.KostenstellenDataTable
            Dim TableAdapter As New DataSets.tblKostenstellenTableAdapters.KostenstellenTableAdapter
            TableAdapter.Fill(Tabelle)
            Return Tabelle
        End Get
    End Property

    ''' <summary>
    ''' Always reports False; assigned values are discarded.
    ''' </summary>
    Public Property IstGaeb As Boolean Implements IProjektRegieVorgang.IstGaeb
        Get
            Return False
        End Get
        Set(value As Boolean)

        End Set
    End Property

    ''' <summary>
    ''' Always reports False; assigned values are discarded.
    ''' </summary>
    Public Property GAEB_Modus_Bieter_Bearbeitung As Boolean Implements IProjektRegieVorgang.GAEB_Modus_Bieter_Bearbeitung
        Get
            Return False
        End Get
        Set(value As Boolean)

        End Set
    End Property

    Public Property RohstoffeKalkulieren As Boolean Implements IProjektRegieVorgang.RohstoffeKalkulieren

    ''' <summary>
    ''' Created on first access with this order as owner and reused afterwards; CopyFrom reads it
    ''' both on the source and on this order.
    ''' </summary>
    Public Overridable ReadOnly Property Termine As clsKT_ABA_TerminCollection
        Get
            If objTermine Is Nothing Then objTermine = New clsKT_ABA_TerminCollection(Me)
            Return objTermine
        End Get
    End Property

    Public Function MehrerePositionquellenMöglich() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Built in memory once per instance with codes 0 to 11; the text for code 10 comes from the
    ''' constant cABAStatus_Garantie.
    ''' </summary>
    ReadOnly Property ListeAuftragStatus As DataSets.tblAuftrag_Status.Auftrag_StatusDataTable
        Get
            If objListeAuftragStatus Is Nothing Then
                objListeAuftragStatus = New DataSets.tblAuftrag_Status.Auftrag_StatusDataTable
                objListeAuftragStatus.AddAuftrag_StatusRow(0, "Angebot")
                objListeAuftragStatus.AddAuftrag_StatusRow(1, "Rechnung")
                objListeAuftragStatus.AddAuftrag_StatusRow(2, "Lieferschein")
                objListeAuftragStatus.AddAuftrag_StatusRow(3, "Sammelrechnung")
                objListeAuftragStatus.AddAuftrag_StatusRow(4, "Gutschrift")
                objListeAuftragStatus.AddAuftrag_StatusRow(5, "Arbeitsauftrag")
                objListeAuftragStatus.AddAuftrag_StatusRow(6, "Wartungsauftrag")
                objListeAuftragStatus.AddAuftrag_StatusRow(7, "Wartungsrechnung")
                objListeAuftragStatus.AddAuftrag_StatusRow(8, "Auftrag")
                objListeAuftragStatus.AddAuftrag_StatusRow(9, "Kulanz")
                objListeAuftragStatus.AddAuftrag_StatusRow(10, cABAStatus_Garantie)
                objListeAuftragStatus.AddAuftrag_StatusRow(11, "Storno")
            End If
            Return objListeAuftragStatus
        End Get
    End Property

    ''' <summary>
    ''' On the first call, fills objAnzeigeFarben from the registry (form background slots 10 and
    ''' 11) and from the Vorgaben table (slots 1 to 9 and 12), then maps the row type to a slot;
    ''' later calls only do the mapping.
    ''' </summary>
    Function GetAnzeigeFarbe(Zeilentyp As Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten) As System.Windows.Media.Color
        If Not blnFarbenGelesen Then
            Dim iDefaultColor As Integer
            ' With a gradient enabled, a start colour and an end colour are read into slots 10 and
            ' 11; otherwise only slot 10 is set and slot 11 keeps its previous value. The numeric
            ' argument is the default used when the registry holds no value.
            If RegistryBool.GetSetting(RegistrySection.EvrovanRegie, "FormularHinergrundFarbverlauf", False) Then
                iDefaultColor = RegistryInt.GetSetting(RegistrySection.EvrovanRegie, "FormularFarbeVon", 15329769)
                objAnzeigeFarben(10) = WPF.VisualTools.GetWPFColor(iDefaultColor)
                iDefaultColor = RegistryInt.GetSetting(RegistrySection.EvrovanRegie, "FormularFarbeBis", 15329769)
                objAnzeigeFarben(11) = WPF.VisualTools.GetWPFColor(iDefaultColor)
            Else
                iDefaultColor = RegistryInt.GetSetting(RegistrySection.EvrovanRegie, "Formularfarbe", 15329769)
                objAnzeigeFarben(10) = WPF.VisualTools.GetWPFColor(iDefaultColor)
            End If

            Dim TableAdapter As New DataSets.tblVorgabenTableAdapters.VorgabenTableAdapter

            Dim Q As DataSets.tblVorgaben.VorgabenDataTable
            Dim rdq As DataSets.tblVorgaben.VorgabenRow
            Dim wc As Color
            ' Reads every Vorgaben row whose Feldname starts with "Farbe"; CInt throws if a Wert
            ' is not numeric, and names not listed below are ignored.
            Q = TableAdapter.GetDataByFeldnameLike("Farbe%")
            For Each rdq In Q.Rows
                wc = WPF.VisualTools.GetWPFColor(CInt(rdq.Wert))
                Select Case rdq("Feldname")
                    Case "FarbePaket_VG"
                        objAnzeigeFarben(1) = wc
                    Case "FarbeSonderleistung_VG"
                        objAnzeigeFarben(2) = wc
                    Case "FarbeStundenlohn_VG"
                        objAnzeigeFarben(3) = wc
                    Case "FarbeZuschlag_VG"
                        objAnzeigeFarben(4) = wc
                    Case "FarbeHStufe1_VG"
                        objAnzeigeFarben(5) = wc
                    Case "FarbeHStufe2_VG"
                        objAnzeigeFarben(6) = wc
                    Case "FarbeHStufe3_VG"
                        objAnzeigeFarben(7) = wc
                    Case "FarbeHStufe4_VG"
                        objAnzeigeFarben(8) = wc
                    Case "FarbeHStufe5_VG"
                        objAnzeigeFarben(9) = wc
                    Case "FarbeArbeitswert_VG"
                        objAnzeigeFarben(12) = wc
                End Select
            Next
            ' The flag is set only after all colours were read, so an exception during loading
            ' leaves it False and the next call tries again.
            blnFarbenGelesen = True
        End If

        ' Z_Zuschlag and Rabatt share slot 4, text blocks get a fixed light gray, and any type
        ' without a case here is drawn transparent.
        Select Case Zeilentyp
            Case Quatero.ProjektRegieauftrag.Basis.AuftragPositionsarten.Z_HStufe1
                Return objAnzeigeFarben(5)
            Case Quatero.ProjektRegieauftrag.Basis.AuftragPositionsarten.Z_HStufe2
                Return objAnzeigeFarben(6)
            Case Quatero.ProjektRegieauftrag.Basis.AuftragPositionsarten.Z_HStufe3
                Return objAnzeigeFarben(7)
            Case Quatero.ProjektRegieauftrag.Basis.AuftragPositionsarten.Z_HStufe4
                Return objAnzeigeFarben(8)
            Case Quatero.ProjektRegieauftrag.Basis.AuftragPositionsarten.Sonderleistung
                Return objAnzeigeFarben(2)
            Case Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_StundenLohn
                Return objAnzeigeFarben(3)
            Case Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Zuschlag, Quatero.ProjektRegieauftrag.Basis.AuftragPositionsarten.Rabatt
                Return objAnzeigeFarben(4)
            Case Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Textbaustein
                Return Colors.LightGray
            Case Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Arbeitswert
                Return objAnzeigeFarben(12)
            Case Else
                Return Colors.Transparent
        End Select

    End Function

    ''' <summary>
    ''' Stored directly in the header data, so the value is saved with the header row.
    ''' </summary>
    Public Property LagerBuchen As Boolean
        Get
            Return RegieDaten.LagerBuchen
        End Get
        Set(value As Boolean)
            RegieDaten.LagerBuchen = value
            PropertyChanged("LagerBuchen")
        End Set
    End Property

    Public Property VorgabeGemeinkostenProzent As Double
        Get
            Return dblVorgabeGemeinkostenProzent
        End Get
        Set(value As Double)
            dblVorgabeGemeinkostenProzent = value
            PropertyChanged("VorgabeGemeinkostenProzent")
        End Set
    End Property

    Public Property VorgabeLohnGebKostenProzent As Double
        Get
            Return dblVorgabeLohnGebKostenProzent
        End Get
        Set(value As Double)
            dblVorgabeLohnGebKostenProzent = value
            PropertyChanged("VorgabeLohnGebKostenProzent")
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes the print flag on the header data via objRegieDaten.
    ''' </summary>
    Public Property RechnungGedruckt As Boolean
        Get
            Return objRegieDaten.RG_Gedruckt
        End Get
        Set(value As Boolean)
            objRegieDaten.RG_Gedruckt = value
            PropertyChanged("RechnungGedruckt")
        End Set
    End Property

    ''' <summary>
    ''' The three tax flags below are views of the single MWST value, so at most one of them is True
    ''' at a time; their setters raise no change notification.
    ''' </summary>
    Public Property RechnungMitMehrwertsteuer As Boolean
        Get
            Return MWST = Quatero.Basis.evrovanProjektauftrag.TypMWSTArt.RechnungMitMehrwertsteuer
        End Get
        Set(value As Boolean)
            MWST = Quatero.Basis.evrovanProjektauftrag.TypMWSTArt.RechnungMitMehrwertsteuer
        End Set
    End Property


    Public Property RechnungOhneMehrwertsteuer As Boolean
        Get
            Return MWST = Quatero.Basis.evrovanProjektauftrag.TypMWSTArt.RechnungOhneMehrwertsteuer
        End Get
        Set(value As Boolean)
            MWST = Quatero.Basis.evrovanProjektauftrag.TypMWSTArt.RechnungOhneMehrwertsteuer
        End Set
    End Property

    Public Property RechnungInclMehrwertsteuer As Boolean
        Get
            Return MWST = Quatero.Basis.evrovanProjektauftrag.TypMWSTArt.RechnungInclMehrwertsteuer
        End Get
        Set(value As Boolean)
            MWST = Quatero.Basis.evrovanProjektauftrag.TypMWSTArt.RechnungInclMehrwertsteuer
        End Set
    End Property

    ''' <summary>
    ''' Converts a net price to gross for the order's tax kind. Example with UST 19: for tax added
    ''' on top, 100 gives 119.00; for prices already including tax, without tax, or the Paragraph 13
    ''' case the price is returned unchanged; any other combination throws.
    ''' </summary>
    Public Function BerechneBruttopreis(APreis As Double) As Double
        If RechnungInclMehrwertsteuer Then
            Return APreis
        ElseIf RechnungMitMehrwertsteuer Then
            Return UtilDouble.SetNachkomma(APreis * (1 + UST / 100), 2)
        ElseIf RechnungOhneMehrwertsteuer OrElse RechnungParagraph13() Then
            Return APreis
        Else
            Throw New Exception("hm")
        End If
    End Function

    ''' <summary>
    ''' Reverse of BerechneBruttopreis. Example with UST 19 and prices including tax: 100 / 1.19 =
    ''' 84.0336, set to two decimals as 84.03; for the other accepted kinds the price is returned as
    ''' it is.
    ''' </summary>
    Public Function BerechneNettopreis(APreis As Double) As Double
        If RechnungInclMehrwertsteuer Then
            Return UtilDouble.SetNachkomma(APreis / (1 + UST / 100), 2)
        ElseIf RechnungMitMehrwertsteuer Then
            Return APreis
        ElseIf RechnungOhneMehrwertsteuer OrElse RechnungParagraph13() Then
            Return APreis
        Else
            Throw New Exception("hm")
        End If
    End Function

    ''' <summary>
    ''' Adds Skontoziel days either to the print date or to the date UtilDate.GetMonatsende returns
    ''' for it. Example: print date 10 March and Skontoziel 14 without the month-end option gives 24
    ''' March.
    ''' </summary>
    Public Function SkontoZielDatum(Druckdatum As Date) As Date
        If SkontozielZuMonatsende Then
            Return DateAdd(DateInterval.Day, Skontoziel, UtilDate.GetMonatsende(Druckdatum))
        Else
            Return DateAdd(DateInterval.Day, Skontoziel, Druckdatum)
        End If
    End Function

    ''' <summary>
    ''' Default indexed property required by IProjektRegieVorgang; the status, key and background
    ''' flag arguments are not used, and it always gets or sets Positionen.
    ''' </summary>
    Default Property PositionenZuStatus(AuftragStatus As Integer, SonstKey As String, ImHintergrundKalkulieren As Boolean) Implements IProjektRegieVorgang.PositionenZuStatus
        Get
            Return Positionen
        End Get
        Set(value)
            Positionen = value
        End Set
    End Property

    ''' <summary>
    ''' Copies another order into this one: header columns present in both rows are taken over
    ''' except the identity, number, booking, status, print and date columns listed in Ignore, and
    ''' source values that are DBNull leave the target value untouched. The header row is only
    ''' changed in memory here, while every related table is appended to and saved immediately
    ''' through its adapter.
    ''' </summary>
    Public Sub CopyFrom(Q As clsRegieauftrag, CopyFiles As Collection(Of String))
        Dim drq As DataRow = Q.RegieDaten.Row
        Dim dr As DataRow = RegieDaten.Row
        Dim QTab As DataTable = drq.Table
        Dim Tab As DataTable = dr.Table

        Dim Ignore As String() = {"ID", "Nummer", "Zeitmarke" _
                        , "RechnungNummer", "AngebotsNummer", "LieferscheinNummer", "GutschriftsNummer", "ArbeitsAuftragsNummer", "WartungsAuftragsNummer" _
                        , "Gebucht", "BuchungsDatum", "BearbeitungSperren" _
                        , "ABA_Status", "ArbeitenAbgeschlossen", "ArbeitenNochOffen", "MobilErfasst", "VomMonteurFreigegeben", "ZurVerrechnungFreigegeben", "Abgeschlossen", "ErfassungsDatum" _
                        , "RechnungsDatum", "RG_GedrucktAm", "AG_GedrucktAm", "LS_GedrucktAm", "RG_Gedruckt", "AB_Gedruckt"}

        ' Only columns that exist in both header tables are copied.
        For Each Column As DataColumn In Tab.Columns
            If Not Ignore.Contains(Column.ColumnName) AndAlso
                    QTab.Columns.Contains(Column.ColumnName) AndAlso
                    Not IsDBNull(drq(Column.ColumnName)) Then
                dr(Column.ColumnName) = drq(Column.ColumnName)
            End If
        Next

        ' Rows are added to whatever the target tables already hold; each call of
        ' CopyRegieDataTable is followed by an Update so the new rows are inserted right away.
        CopyRegieDataTable(Q.TableKleinteil_Adr, TableKleinteil_Adr, {"KopfNummer"}, "KopfNummer")
        Using Adapter As New tblKleinteil_AdrTableAdapters.Kleinteil_AdrTableAdapter
            Adapter.Update(TableKleinteil_Adr)
        End Using
        CopyRegieDataTable(Q.TableBemerkungen, TableBemerkungen, {"KopfNummer"}, "KopfNummer")
        Using Adapter As New tblKleinteil_BemerkungTableAdapters.Kleinteil_BemerkungTableAdapter
            Adapter.Update(TableBemerkungen)
        End Using
        ' ID is left out so the database assigns new keys, and the stock, print and processing
        ' flags are left out so copied positions start with the target table's defaults.
        CopyRegieDataTable(Q.PositionenTable, PositionenTable, {"ID", "KopfNummer", "LagerGebucht", "Kopieren", "Gedruckt", "Verarbeitet"}, "KopfNummer")
        Using Adapter As New tblKleinteilElementeTableAdapters.KleinteilElementeTableAdapter
            Adapter.Update(PositionenTable)
        End Using
        objPositionen = Nothing 'noch mal neu laden
        ' Position links and position detail tables are reached through Positions, which is read
        ' again after objPositionen was cleared.
        CopyRegieDataTable(Q.Positionen.PosDateilinksDataTable, Positionen.PosDateilinksDataTable, {"ID", "KopfNummer"}, "KopfNummer")
        Using Adapter As New tblKT_Positionen_DateiLinksTableAdapters.KT_Positionen_DateiLinksTableAdapter
            Adapter.Update(Positionen.PosDateilinksDataTable)
        End Using
        CopyRegieDataTable(Q.Positionen.PosCUDataTable, Positionen.PosCUDataTable, {"ID", "KopfNummer"}, "KopfNummer")
        Using Adapter As New tblKleinteil_Positionen_CUTableAdapters.Kleinteil_Positionen_CUTableAdapter
            Adapter.Update(Positionen.PosCUDataTable)
        End Using
        CopyRegieDataTable(Q.TableABA_OnlineStunden, TableABA_OnlineStunden, {"ID", "KopfNummer"}, "KopfNummer")
        Using Adapter As New KT_ABA_Online_StundenTableAdapters.KT_ABA_Online_StundenTableAdapter
            Adapter.Update(TableABA_OnlineStunden)
        End Using
        CopyRegieDataTable(Q.TableKleinteil_SonstDaten, TableKleinteil_SonstDaten, {"AuftragNr"}, "AuftragNr")
        Using Adapter As New tblKleinteil_SonstDatenTableAdapters.Kleinteil_SonstDatenTableAdapter
            Adapter.Update(TableKleinteil_SonstDaten)
        End Using
        CopyRegieDataTable(Q.Positionen.PosHLDataTable, Positionen.PosHLDataTable, {"AuftragNr"}, "KopfNummer")
        Using Adapter As New tblKleinteil_Positionen_HLTableAdapters.Kleinteil_Positionen_HLTableAdapter
            Adapter.Update(Positionen.PosHLDataTable)
        End Using
        CopyRegieDataTable(Q.TableKleinteil_OÜ_Link, TableKleinteil_OÜ_Link, {"RegieNummer"}, "RegieNummer")
        Using Adapter As New DataSets.tblKleinteil_OÜ_LinkTableAdapters.Kleinteil_OÜ_LinkTableAdapter
            Adapter.Update(TableKleinteil_OÜ_Link)
        End Using
        ' Appointments are copied only when the source order has any.
        If Q.Termine.Count > 0 Then
            CopyRegieDataTable(Q.Termine.Table, Termine.Table, {"Nummer"}, "Nummer")
            Using Adapter As New tblKT_ABA_TerminTableAdapters.KT_ABA_TerminTableAdapter
                Adapter.Update(Termine.Table)
            End Using
        End If
        ' The rounding table is saved only when the target holds rows after copying.
        CopyRegieDataTable(Q.TableKleinteil_Rundungstabelle, TableKleinteil_Rundungstabelle, {"AuftragNr"}, "AuftragNr")
        If TableKleinteil_Rundungstabelle.Rows.Count > 0 Then
            Using Adapter As New tblKleinteil_RundungstabelleTableAdapters.Kleinteil_RundungstabelleTableAdapter
                Adapter.Update(TableKleinteil_Rundungstabelle)
            End Using
        End If
        If Not CopyFiles Is Nothing Then
            Dim PfadZiel = evrovanRegieauftrag.GetAuftragPfad(AuftragNr, True)
            For Each FileName In CopyFiles
            Next
        End If
    End Sub

    ''' <summary>
    ''' Appends one new row to Ziel for each row in Quelle, copying every column both tables share
    ''' except Zeitmarke, IgnoreFields and DBNull values, then sets the key column to this order's
    ''' AuftragNr. Example: a source row with KopfNummer 500 copied into order 612 becomes a new row
    ''' with KopfNummer 612. Skipped columns keep Ziel's default values.
    ''' </summary>
    Private Sub CopyRegieDataTable(Quelle As DataTable, Ziel As DataTable, IgnoreFields As String(), Optional FeldNameKopfNummer As String = "KopfNummer")
        For Each drq As DataRow In Quelle.Rows
            Dim dr As DataRow = Ziel.NewRow
            For Each Column As DataColumn In Ziel.Columns
                If Column.ColumnName <> "Zeitmarke" AndAlso
                Not IgnoreFields.Contains(Column.ColumnName) AndAlso
                        Quelle.Columns.Contains(Column.ColumnName) AndAlso
                        Not IsDBNull(drq(Column.ColumnName)) Then
                    dr(Column.ColumnName) = drq(Column.ColumnName)
                End If
            Next
            ' The key column is set even if it was copied above, so every new row belongs to this
            ' order.
            dr(FeldNameKopfNummer) = AuftragNr

            ' Rows.Add gives the row the Added state, which makes the following adapter Update
            ' insert it.
            Ziel.Rows.Add(dr)
        Next
    End Sub

    ''' <summary>
    ''' When the header row has no unsaved changes, takes a text snapshot of its values, reloads the
    ''' row from the database and compares; if any column changed, all simple properties and
    ''' RegieDaten are reported as changed. Errors during the check are caught and dropped, and the
    ''' billing data is reloaded whenever strAbgerechnetMitAuftragNr is set, whatever the row state.
    ''' </summary>
    Public Sub CheckAufFremdUpdate() Implements ICheckAufFremdUpdate.CheckAufFremdUpdate
        Dim i As Integer
        If RegieDaten.Row.RowState = DataRowState.Unchanged Then
            Try
                Dim Originalwerte As New Collection
                Using Adapter As New tblKleinteilKopfTableAdapters.KleinteilKopfTableAdapter
                    ' With ClearBeforeFill False the table is not emptied before Fill, so the
                    ' reload can update the existing row instead of replacing the table's
                    ' contents.
                    Adapter.ClearBeforeFill = False
                    For Each Column As DataColumn In objRegieDaten.Row.Table.Columns
                        Try
                            Originalwerte.Add(objRegieDaten.Row(Column).ToString)
                        Catch ex As Exception
                        End Try
                    Next
                    Adapter.FillByAuftragNr(objRegieDaten.Row.Table, AuftragNr)
                    Dim Unterschiede As Integer = 0
                    ' Collection indexes start at 1, so the comparison walks the columns in the
                    ' same order as the snapshot was taken.
                    i = 1
                    For Each Column As DataColumn In objRegieDaten.Row.Table.Columns
                        ' Under Option Compare Text, a change that only differs in letter case is
                        ' not counted.
                        If objRegieDaten.Row(Column).ToString <> Originalwerte(i) Then Unterschiede += 1
                        i += 1
                    Next
                    If Unterschiede > 0 Then
                        NotifyAllPropertiesChanged()
                        PropertyChanged("RegieDaten")
                    End If
                End Using
            Catch ex As Exception
            End Try
        End If
        If strAbgerechnetMitAuftragNr <> "" Then Call LoadAbrechnungsdaten()
    End Sub

    ''' <summary>
    ''' Uses reflection over the public properties of the runtime type, including derived classes,
    ''' and raises PropertyChanged only for Double, String, Byte, Int32 and Boolean properties;
    ''' properties of other types, such as dates, decimals, nullable values or collections, get no
    ''' notification.
    ''' </summary>
    Public Overridable Sub NotifyAllPropertiesChanged()
        Dim type As Type = Me.GetType()
        Dim props() As System.Reflection.PropertyInfo = type.GetProperties()
        For Each prop As Reflection.PropertyInfo In props
            Select Case prop.PropertyType
                Case GetType(Double),
                    GetType(String),
                    GetType(Byte),
                    GetType(Int32),
                    GetType(Boolean)
                    PropertyChanged(prop.Name)
            End Select
        Next
    End Sub
#End Region

End Class
