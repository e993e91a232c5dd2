' Holds the working state of one project order: cached data tables, per-order settings, addresses,
' commission text and the lists of invoices, delivery notes and credit notes. Most properties load
' their value on first read, from a table adapter or from the order's "sonstige Daten" store, and
' keep it in a field. Their setters change that field or row and then raise PropertyChanged so
' bound views refresh. Numeric settings use a sentinel such as -1 or -99 to mean "not loaded yet".
' Option Compare Text makes every string comparison here case-insensitive, including
' document-number lookups and the SonstKey filter.
Option Compare Text
Option Explicit On

Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Quatero.Adressen.Allgemein
Imports Quatero.Artikel.Daten
Imports Quatero.Artikel.Suchen
Imports Quatero.Basis
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.IxmeTo
Imports Quatero.CFG.Service
Imports Quatero.Debitoren.Allgemein
Imports Quatero.GOBD.Interfaces
Imports Quatero.Kostenueberwachung.Datenzugriff
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Regieauftrag.Datenzugriff
Imports Quatero.Terminplaner.Allgemein
Imports Quatero.Basis.Interfaces
Imports quatero.Druckengine.Interfaces

Partial Public Class clsProjektauftrag
    Inherits Quatero.ProjektRegieauftrag.Basis.clsBaseDatenhandling
    Implements IProjektRegieVorgang
    Implements IDisposable
    Implements IZUGFeRDErzeugung
    Implements IZUGFeRD_DateianhangVerarbeitung

    Private Const cGiroCode As String = "<GiroCode>"

    ''' <summary>
    ''' Cache for the device table. It is filled on the first read of DTWebserviceGeraete and then
    ''' reused for the lifetime of this object.
    ''' </summary>
    Private objDTWebserviceGeraete As tblWebservice_Geraete.Webservice_GeraeteDataTable

    Private objListeKommissionsVorschlaege As clsZeilentypCollection
    ''' <summary>
    ''' Cached sonstige-Daten row that stores the commission text. It is located by Status 0, an
    ''' empty SonstKey and WertID 66, and is created by the Kommission setter when none exists.
    ''' </summary>
    Private objKommissionRow As tblAuftrag_SonstDaten.Auftrag_SonstDatenRow

    Private objInterneBestellnummern As Quatero.ProjektRegieauftrag.Basis.clsInterneBestellnummern
    Private objDTRundung As tblAuftrag_RundungsTabelle.Auftrag_RundungsTabelleDataTable

    Private Const cXRechnung_LeitwegID_OK As String = "XRechnung_LeitwegID_OK"

    ''' <summary>
    ''' Cached rows and collections for ZUGFeRD/XRechnung documents, attachments and validation
    ''' messages of this order.
    ''' </summary>
    Private objRowZUGFeRD_Dokumente As tblAuftrag_SonstDaten.Auftrag_SonstDatenRow
    Private objZUGFeRD_DateianhangCollection As clsZUGFeRD_DateianhangCollection

    Private objLeitwegID_Fehler As clsPositionFehlerWarnung
    Private objXRechnungMeldungen As List(Of clsPositionFehlerWarnung)

#Region "Eigenschaften (selbstständig)"

#Region "Datenzugriff"

    Private objDTBemerkungen As tblAuftrag_Bemerkung.Auftrag_BemerkungDataTable

    Private objHeatinglabel As clsAuftrag_HeatinglabelEntity

    Private objDELNotierungen As ObjectModel.ObservableCollection(Of clsAuftrag_DEL_NotierungenZuStatusCollection)

#End Region

#Region "Eigenschaften (Regie)"

    Private objDELNotierungenVorgaben As clsVorgabeDELNotierungenCollection

    Public Event DetailVorgangAngelegt As DetailVorgangAngelegtEventHandler
    Public Event DetailVorgangGelöscht As DetailVorgangGelöschtEventHandler
    Public Event AuftragStatusGewechselt As AuftragStatusGewechseltEventHandler
    Public Event AktPositionenChanged As AktPositionenChangedEventHandler
    Public Event AllowAddDeleteChanged As AllowAddDeleteChangedEventHandler
    Public Event ZUGFeRDDatenChanged As IProjektRegieVorgang.ZUGFeRDDatenChangedEventHandler Implements IProjektRegieVorgang.ZUGFeRDDatenChanged
    Public Event SonstKeyChanged As SonstKeyChangedEventHandler

    Private objMWSTSaetze As ObjectModel.ObservableCollection(Of clsProjektMWSTSatz)

    Private objAnzeigeView As ICollectionView

    Private objTableAuftragMWSTSaetze As tblAuftrag_MWSTSaetze.Auftrag_MWSTSaetzeDataTable

#End Region

#End Region

    'Kostenüberwachung
    Public objKostenueberwachung As Quatero.Kostenueberwachung.Datenzugriff.clsProjekt_KostenstellenCollection

    Private objConnection As SqlConnection

    Private strAuftragNr As String

    ''' <summary>
    ''' Current status of the order, used as a key for status-dependent data such as print options.
    ''' </summary>
    Private intAuftragStatus As evrovanProjektauftrag.TypAuftragStatus

    'Angebote
    Private objAktAngebot As clsAngebotModel
    Private objAktABRechnung As clsABRechnungModel
    Private objAktLieferschein As clsLieferscheinModel
    Private objAktGutschrift As clsGutschriftModel

    Protected objAuftragStatus As tblAuftrag_Status.Auftrag_StatusDataTable

    Private objDTAngebote As tblAuftrag_Angebote.Auftrag_AngeboteDataTable
    Private objDTDruckdatum As tblAuftrag_Druckdatum.Auftrag_DruckdatumDataTable
    Private objAngebote As Object
    Private objNachtragPositionenLinks As tblAuftrag_Positionen_Angebot_NT.Auftrag_Positionen_Angebot_NTDataTable

    Private objDTAuftragSonstDaten As tblAuftrag_SonstDaten.Auftrag_SonstDatenDataTable

    'Rechnungen
    Private objDTABRechnungen As tblAuftrag_Rechnungen.Auftrag_RechnungenDataTable
    Friend objABRechnungen As Object

    Protected objListeRegievorgaenge As ObjectModel.ObservableCollection(Of clsRegieauftrag)

    'Lieferscheine
    Private objDTLieferscheine As tblAuftrag_Lieferschein.Auftrag_LieferscheinDataTable
    Friend objLieferscheine As Object

    'Gutschriften
    Private objDTGutschriften As tblAuftrag_Gutschriften.Auftrag_GutschriftenDataTable
    Friend objGutschriften As Object

    Private objAuftragDA As tblAuftragTableAdapters.AuftragTableAdapter
    Private objAuftragDT As tblAuftrag.AuftragDataTable

    Private objProjekteDT As tblProjekte.ProjekteDataTable

    Private objRowBeschreibung_Leistungszeitraum As tblAuftrag_SonstDaten.Auftrag_SonstDatenRow

    Private objAktPositionen As clsPositionCollection

    Protected Shared objVorgaben As clsProjektauftragVorgaben
    Public Shared objProjektRegieVorgaben As clsVorgaben

    Private objLeiharbeiter As tblAuftrag_Leiharbeiter.Auftrag_LeiharbeiterDataTable
    Private objDALeiharbeiter As tblAuftrag_LeiharbeiterTableAdapters.Auftrag_LeiharbeiterTableAdapter

    ''' <summary>
    ''' The four order addresses. Adresse1 is the reference for the commission suggestions, where
    ''' addresses 2 to 4 are compared with it by number.
    ''' </summary>
    Private objAdresse1 As clsAuftragAdresse
    Private objAdresse2 As clsAuftragAdresse
    Private objAdresse3 As clsAuftragAdresse
    Private objAdresse4 As clsAuftragAdresse
    Private intAdrKunde As Integer
    Private intAdrBaustelle As Integer
    Private intAdrBetreiber As Integer
    Private intAdrAnschrift As Integer

    Private objDruckStandardtexte As clsDruckStandardtexte
    Private objWährungsUmrechnung As clsWährungen

    Private objAufmassBlaetter As clsAufmassBlaetterCollection

    ''' <summary>
    ''' Collections keyed by order status, holding the positions and texts that belong to each
    ''' status.
    ''' </summary>
    Protected objPosZuStatusParentChild As Collection
    Private objTexteZuStatus As Collection

    Private objMengeneinheiten As DataView

    Private objWeitereAuftragdaten As evrovanProjektauftragSonstigeDaten

#Region "Tabellen für GAEB-Datendatei"

    Private objDTGAEB_ListeAusfuehrungsbeschreibungenDetails As tblAuftrag_GaebAusführung42er._Auftrag_Gaeb_Ausführung42erDataTable

    Private objGAEB_AdresseAG As clsGAEBAdresseAG

    Private objGAEB_AdresseAN As clsGAEBAdresseAN

    Private objGAEB_AdresseAusfOrt As clsGAEBAdresseAusfOrt

    Private objGAEB_AdresseBedarfTraeger As clsGAEBAdresseBedarfTraeger

#End Region

    Protected datAnlageDatum As Date

    Private blnArtikelOhneLohnMinutenÜbernehmen As Boolean

    Private objAuswahlSachbearbeiterAB As tblAdressen.AdressenRow
    Private objAuswahlSachbearbeiterSR As tblAdressen.AdressenRow

    Private intMitZuschlägen As Integer
    Private intMitAbschlägen As Integer

    Friend objTableAuftragAdr As tblAuftrag_Adr.Auftrag_AdrDataTable

    Private objZuschlagGruppen As clsProjektauftragZuschlaggruppeCollection
    Private objMinuten As clsProjektauftragMinutenpreisCollection

    Friend objGAEBAusfuehrungsbeschreibungen As clsGAEBAusfuehrungsbeschCol

    Protected objAuftraegePositionenPruefen As ObjectModel.ObservableCollection(Of String)
    Private objDTAuftragStatuswechsel As tblAuftrag_Statuswechsel.Auftrag_StatuswechselDataTable

    ''' <summary>
    ''' Standard IDisposable guard so that cleanup runs only once.
    ''' </summary>
    Private disposedValue As Boolean

    Private objColHintergrundDaten As Collection

    Private objDTAuftragTexte As DataView

#Region "Geräteverwaltung"

    ''' <summary>
    ''' Loads the whole device table once through a short-lived adapter. Later reads return the same
    ''' DataTable, so database changes made after the first read are not seen.
    ''' </summary>
    Public ReadOnly Property DTWebserviceGeraete As tblWebservice_Geraete.Webservice_GeraeteDataTable
        Get
            If objDTWebserviceGeraete Is Nothing Then
                Using objDA As New tblWebservice_GeraeteTableAdapters.Webservice_GeraeteTableAdapter
                    objDTWebserviceGeraete = objDA.GetData()
                End Using
            End If
            Return objDTWebserviceGeraete
        End Get
    End Property

    ''' <summary>
    ''' Linear search through the cached device table. Returns the Bezeichnung of the first device
    ''' whose Nummer equals ID, or an empty string when no device matches.
    ''' </summary>
    Public Function GetGeraeteName(ID As Integer)

        For Each Gerät In DTWebserviceGeraete
            If Gerät.Nummer = ID Then
                Return Gerät.Bezeichnung
            End If
        Next

        Return ""

    End Function
#End Region

    '
    ' Kalkulationsmodul
    '

    Public Function GetMWSTSatz(MWSTArt As Integer) As Double Implements IProjektRegieVorgang.GetMWSTSatz
        ' The MWSTArt argument is not used: every rate comes from the order's UST percentage. For
        ' example, UST 19 gives 0.19.
        Return Me.UST / 100.0
    End Function

    ''' <summary>
    ''' sbytPaketPosGPDrucken = -1 means the value has not been read yet. The first get reads the
    ''' stored string, so any non-zero number means True. The setter only updates the cached value
    ''' and notifies; it does not write to the store here.
    ''' </summary>
    Public Property PaketPosGPDrucken As Boolean
        Get
            If sbytPaketPosGPDrucken = -1 Then
                Dim strCheck As String = ""
                If evrovanProjektauftragSonstigeDaten.AuftragLoadSonstigeDaten(Me.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.PaketPosGPAusgeben, strCheck) Then
                    ' Val parses the leading number of the string. A non-numeric or empty stored
                    ' value therefore yields 0, which reads as False.
                    sbytPaketPosGPDrucken = Val(strCheck)
                Else
                    sbytPaketPosGPDrucken = 0
                End If
            End If
            Return sbytPaketPosGPDrucken <> 0
        End Get
        Set(ByVal value As Boolean)
            If value = False Then
                sbytPaketPosGPDrucken = 0
            Else
                sbytPaketPosGPDrucken = 1
            End If
            PropertyChanged("PaketPosGPDrucken")
        End Set
    End Property

    'Kommission ==========================================================

    Public ReadOnly Property ListeKommissionsVorschlaege As clsZeilentypCollection
        Get
            If objListeKommissionsVorschlaege Is Nothing Then
                objListeKommissionsVorschlaege = New clsZeilentypCollection
                objListeKommissionsVorschlaege.Add(New clsZeilentyp(0, "keine"))
                objListeKommissionsVorschlaege.Add(New clsZeilentyp(1, Me.Adresse1.Nummer & ", " & Me.Adresse1.Suchname))
            End If

            ' Address 2 is offered only if it has a number other than 0 and differs from address
            ' 1; otherwise any earlier entry 2 is removed.
            If Me.Adresse2.Nummer <> Me.Adresse1.Nummer AndAlso Me.Adresse2.Nummer <> 0 Then
                objListeKommissionsVorschlaege.AddZeilentyp(2, Me.Adresse2.Nummer & ", " & Me.Adresse2.Suchname)
            Else
                objListeKommissionsVorschlaege.RemoveNr(2)
            End If

            If Me.Adresse3.Nummer <> Me.Adresse1.Nummer AndAlso Me.Adresse3.Nummer <> 0 Then
                objListeKommissionsVorschlaege.AddZeilentyp(3, Me.Adresse3.Nummer & ", " & Me.Adresse3.Suchname)
            Else
                objListeKommissionsVorschlaege.RemoveNr(3)
            End If

            ' Address 4 is added whenever its number differs from address 1. Unlike addresses 2
            ' and 3, it is not checked for 0.
            If Not Me.Adresse4.Nummer = Me.Adresse1.Nummer Then
                objListeKommissionsVorschlaege.AddZeilentyp(4, Me.Adresse4.Nummer & ", " & Me.Adresse4.Suchname)
            Else
                objListeKommissionsVorschlaege.RemoveNr(4)
            End If

            Return objListeKommissionsVorschlaege
        End Get
    End Property

    ''' <summary>
    ''' Hook asked before a non-empty commission is overwritten. Here it always refuses; a derived
    ''' class can override it, for example to ask the user.
    ''' </summary>
    Protected Overridable Function KommissionTextAendern(NeuerWert As String) As Boolean
        Return False
    End Function

    ''' <summary>
    ''' When the default AUFTR_VorgabeKommission is greater than 0, the suggestion with that
    ''' Zeilentyp becomes the commission text. Example: with default 2 and address 2 numbered 4711,
    ''' the text becomes "4711, " followed by that address's Suchname. If no suggestion matches,
    ''' strText stays "".
    ''' </summary>
    Public Sub KommissionTextAufbauen()
        Dim strText As String

        If ProjektRegieVorgaben.AUFTR_VorgabeKommission > 0 Then
            strText = ""
            For Each Vorschlag As clsZeilentyp In Me.ListeKommissionsVorschlaege
                If Vorschlag.Zeilentyp = ProjektRegieVorgaben.AUFTR_VorgabeKommission Then
                    strText = Vorschlag.Bezeichnung
                    Exit For
                End If
            Next

            ' The text is replaced only if it differs. An empty commission is filled without
            ' asking, but a non-empty one changes only when KommissionTextAendern agrees. This
            ' protects manual entries.
            If strText <> Me.Kommission AndAlso (Me.Kommission = "" OrElse KommissionTextAendern(strText)) Then
                Me.Kommission = strText
            End If
        End If
    End Sub

    Public Property Kommission As String
        Get
            ' The cached row is searched again when it is missing or has been detached, for
            ' example after the table was reloaded. Any exception during the query is swallowed,
            ' so the getter then returns "".
            If objKommissionRow Is Nothing OrElse objKommissionRow.RowState = DataRowState.Detached Then
                Try
                    Dim lstZeilen = (From s In Me.DTAuftragSonstDaten
                                     Where s.Status = 0 AndAlso s.SonstKey = "" AndAlso s.WertID = 66
                                     Select s).ToList
                    If lstZeilen.Count > 0 Then
                        objKommissionRow = lstZeilen.First
                    End If
                Catch ex As Exception
                End Try
            End If

            If objKommissionRow Is Nothing Then
                ' Assigning to the property name inside Get sets the return value in VB; it does
                ' not call the setter.
                Kommission = ""
            Else
                Kommission = objKommissionRow.Wert
            End If
        End Get
        Set(value As String)
            ' A row is created only for a non-empty value, so clearing a commission that was never
            ' stored adds nothing. An existing row is updated even with "", which keeps the row.
            If objKommissionRow Is Nothing AndAlso value <> "" Then
                objKommissionRow = Me.DTAuftragSonstDaten.AddAuftrag_SonstDatenRow(Me.AuftragNr, 0, "", 66, value)
            ElseIf objKommissionRow IsNot Nothing Then
                objKommissionRow.Wert = value
            End If
            PropertyChanged("Kommission")
        End Set
    End Property

    Public Property UseArbeitswerte As Boolean Implements IProjektRegieVorgang.UseArbeitswerte
        Get
            ' intUseArbeitswerte = -1 marks "not loaded". Commas are turned into dots because Val
            ' only accepts a dot as the decimal separator. For example, "1,0" becomes 1.0, which
            ' reads as True.
            If intUseArbeitswerte = -1 Then
                Dim strCheck As String = ""
                If evrovanProjektauftragSonstigeDaten.AuftragLoadSonstigeDaten(Me.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.UseArbeitswerte, strCheck) Then
                    intUseArbeitswerte = Val(strCheck.Replace(",", "."))
                Else
                    intUseArbeitswerte = 0
                End If
            End If
            Return intUseArbeitswerte <> 0
        End Get
        Set(ByVal value As Boolean)
            If value = False Then
                intUseArbeitswerte = 0
            Else
                intUseArbeitswerte = 1
            End If
            PropertyChanged("UseArbeitswerte")
        End Set
    End Property

    Public Property MinutenProArbeitswert As Double Implements IProjektRegieVorgang.MinutenProArbeitswert
        Get
            ' -99 marks "not loaded". For example, a stored "7,5" becomes 7.5 minutes per work
            ' value, and a missing entry becomes 0.0. The setter changes only the cached value.
            If dblMinutenProArbeitswert = -99 Then
                Dim strCheck As String = ""
                If evrovanProjektauftragSonstigeDaten.AuftragLoadSonstigeDaten(Me.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.EinheitArbeitswerte, strCheck) Then
                    dblMinutenProArbeitswert = Val(strCheck.Replace(",", "."))
                Else
                    dblMinutenProArbeitswert = 0.0
                End If
            End If
            Return dblMinutenProArbeitswert
        End Get
        Set(ByVal value As Double)
            dblMinutenProArbeitswert = value
            PropertyChanged("MinutenProArbeitswert")
        End Set
    End Property

    Public Property PreisProArbeitswert As Double Implements IProjektRegieVorgang.PreisProArbeitswert
        Get
            ' Same lazy pattern and -99 sentinel as MinutenProArbeitswert. For example, "12,40" is
            ' read as 12.4.
            If dblPreisProArbeitswert = -99 Then
                Dim strCheck As String = ""
                If evrovanProjektauftragSonstigeDaten.AuftragLoadSonstigeDaten(Me.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.PreisProArbeitswert, strCheck) Then
                    dblPreisProArbeitswert = Val(strCheck.Replace(",", "."))
                Else
                    dblPreisProArbeitswert = 0.0
                End If
            End If
            Return dblPreisProArbeitswert
        End Get
        Set(ByVal value As Double)
            dblPreisProArbeitswert = value
            PropertyChanged("PreisProArbeitswert")
        End Set
    End Property

    ''' <summary>
    ''' Empty overridable hook with nothing done here; derived classes can act after a file has been
    ''' processed or archived.
    ''' </summary>
    Public Overridable Sub AfterDateiVerarbeitungArchivierung(Dateiname As String, Meldungstext As String, FrageFormCaption As String, Optional ArchivierungFrageUnterdrücken As Boolean = False)

    End Sub

    ''' <summary>
    ''' The value is not cached: each read asks the scheduler provider whether this order (kind P)
    ''' is shown. The setter shows or hides the order there immediately.
    ''' </summary>
    Public Property InTerminplanerAnzeigen As Boolean
        Get
            Return tpProjektObjektProvider.IsProjektInTerminplaner(Me.AuftragNr, tpProjektObjektProvider.ProjektArt.P)
        End Get
        Set(ByVal value As Boolean)
            If value = True Then
                tpProjektObjektProvider.ProjektInTerminplanerEinblenden(Me.AuftragNr, tpProjektObjektProvider.ProjektArt.P)
            Else
                tpProjektObjektProvider.ProjektInTerminplanerAusblenden(Me.AuftragNr, tpProjektObjektProvider.ProjektArt.P)
            End If
            PropertyChanged("InTerminplanerAnzeigen")
        End Set
    End Property

#Region "Bemerkung"
    ''' <summary>
    ''' Stored in the order row. While GoDBGesperrt is set, the row is written to the database right
    ''' away; otherwise only the in-memory row changes.
    ''' </summary>
    Public Property Bemerkung As String
        Get
            Return Me.AuftragDaten.Bemerkung
        End Get
        Set(value As String)
            Me.AuftragDaten.Bemerkung = value

            If Me.GoDBGesperrt Then
                If Me.objAuftragDA IsNot Nothing Then
                    Me.objAuftragDA.Update(Me.AuftragDaten)
                Else
                    ' Without a cached adapter, a temporary one is created just for this single
                    ' update.
                    Dim da As New tblAuftragTableAdapters.AuftragTableAdapter
                    da.Update(Me.AuftragDaten)
                    da = Nothing
                End If
            End If
            PropertyChanged("Bemerkung")
        End Set
    End Property
#End Region

    Public Overridable Sub ProjektAuswahllisteReload()
    End Sub

#Region "Druckausgaben in Abhängigkeit von aktuellem Auftragstatus"
    ''' <summary>
    ''' Default indexed property that reads the print-text choice for one status and SonstKey. The
    ''' string "7" is the starting value and is also passed as the fallback, so without a stored
    ''' entry the result is 7. The string is converted to SByte on return.
    ''' </summary>
    Default Public Property DruckausgabeZusatztexte(AuftragStatus As evrovanProjektauftrag.TypAuftragStatus, SonstKey As String) As SByte
        Get
            Dim strCheck As String = "7"
            evrovanProjektauftragSonstigeDaten.AuftragLoadSonstigeDaten(Me.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.AuswahlDruckZusatztexte, strCheck, SonstKey, AuftragStatus, "7", MehrereAngeboteMöglich)
            Return strCheck
        End Get
        Set(ByVal value As SByte)

            ' After saving, every position collection is told that its three print-text properties
            ' changed, so views bound to any status show the new choice.
            evrovanProjektauftragSonstigeDaten.AuftragSaveSonstigeDaten(Nothing, Me.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.AuswahlDruckZusatztexte, value, SonstKey, AuftragStatus, MehrereAngeboteMöglich)
            If Not Me.PositionenZuStatusCollection Is Nothing Then
                For Each Pos As clsPositionCollection In Me.PositionenZuStatusCollection
                    Pos.MyPropertyChanged("Druck_GAEBZusatzvortext")
                    Pos.MyPropertyChanged("Druck_RIBVorspann")
                    Pos.MyPropertyChanged("Druck_Zusatzschlusstext")
                Next
            End If
        End Set
    End Property
#End Region

#Region "Interne Bestellnummern"

    ''' <summary>
    ''' Created on the first call and then reused, so all callers share one instance for this order.
    ''' </summary>
    Public Function GetInterneBestellnummern() As Quatero.ProjektRegieauftrag.Basis.clsInterneBestellnummern
        If objInterneBestellnummern Is Nothing Then
            objInterneBestellnummern = New Quatero.ProjektRegieauftrag.Basis.clsInterneBestellnummern
        End If
        Return objInterneBestellnummern
    End Function
#End Region

#Region "Rundungstabelle"
    Public Overridable Function RundungstabelleVerwenden() As Boolean Implements IProjektRegieVorgang.RundungstabelleVerwenden
        Return Me.AuftragDaten.RundungVerwenden
    End Function

    ''' <summary>
    ''' Loaded once for the current AuftragNr and kept. The DefaultView is returned, so all callers
    ''' share its sort and filter settings.
    ''' </summary>
    Public ReadOnly Property Rundungstabelle As DataView
        Get
            If Me.objDTRundung Is Nothing Then
                Using daDTRundung As New tblAuftrag_RundungsTabelleTableAdapters.Auftrag_RundungsTabelleTableAdapter
                    Me.objDTRundung = daDTRundung.GetDataByAuftragNr(Me.AuftragNr)
                End Using
            End If
            Return Me.objDTRundung.DefaultView
        End Get
    End Property

#End Region

#Region "ABRechnungen"
    ''' <summary>
    ''' Linear search through ListeABRechnungen that returns the first invoice whose number matches.
    ''' The match ignores case because of Option Compare Text. Returns Nothing when there is no
    ''' match.
    ''' </summary>
    Public Function GetABRechnung(RechnungNr As String) As clsABRechnungModel
        For Each Rechnung As clsABRechnungModel In Me.ListeABRechnungen
            If Rechnung.RechnungNr = RechnungNr Then
                Return Rechnung
            End If
        Next
        Return Nothing
    End Function

#End Region

#Region "Gutschriften"
    ''' <summary>
    ''' Same lookup pattern as GetABRechnung, applied to credit notes by GutschriftNr. Returns
    ''' Nothing when there is no match.
    ''' </summary>
    Public Function GetGutschrift(GutschriftNr As String) As clsGutschriftModel
        For Each Gutschrift As clsGutschriftModel In Me.ListeGutschriften
            If Gutschrift.GutschriftNr = GutschriftNr Then
                Return Gutschrift
            End If
        Next
        Return Nothing
    End Function
#End Region

#Region "Lieferscheine"
    ''' <summary>
    ''' Same lookup pattern as GetABRechnung, applied to delivery notes by LieferscheinNr. Returns
    ''' Nothing when there is no match.
    ''' </summary>
    Public Function GetLieferschein(LieferscheinNr As String) As clsLieferscheinModel
        For Each Lieferschein As clsLieferscheinModel In Me.ListeLieferscheine
            If Lieferschein.LieferscheinNr = LieferscheinNr Then
                Return Lieferschein
            End If
        Next
        Return Nothing
    End Function

#End Region

End Class
