' Part of the order class that holds the loaded order's data tables and cached lists, exposes
' customer reference fields, print-engine variables, billing-state flags and VAT-rate lookup.
' Customer fields are stored as text rows in the miscellaneous-data table, reached through
' GetSonstDatenRow and SetSonstDaten. Most other properties pass through to the RegieDaten entity
' and raise PropertyChanged for themselves and for derived properties. Option Compare Text makes
' "=" and "<>" on strings case-insensitive in this file, so status comparisons such as the one
' against cABAStatus_AufWeb ignore letter case.
Option Compare Text

Imports System.ComponentModel
Imports System.Windows.Media
Imports Quatero.Artikel.Daten
Imports Quatero.Artikel.Suchen
Imports Quatero.Basis
Imports Quatero.Basis.evrovanProjektauftrag
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Fehlerbehandlung
Imports Quatero.Basis.Interfaces
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.IxmeTo
Imports Quatero.Debitoren.Allgemein
Imports Quatero.GOBD.Interfaces
Imports Quatero.Kostenueberwachung.Datenzugriff
Imports Quatero.Kundendienst.Allgemein
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Terminplaner.Allgemein
Imports System.Collections.ObjectModel

Partial Public Class clsRegieauftrag
    Implements INotifyPropertyChanged, IProjektRegieVorgang, quatero.Druckengine.Interfaces.IZUGFeRDErzeugung, ICheckAufFremdUpdate, IZUGFeRD_DateianhangVerarbeitung

    ''' <summary>
    ''' Text values held in ABA_Status; because of Option Compare Text, a stored "AUF web" still
    ''' equals cABAStatus_AufWeb in AnWebserviceUebertragen.
    ''' </summary>
    Public Const cABAStatus_Erfasst As String = "erfasst"
    Public Const cABAStatus_AufWeb As String = "auf WEB"
    Public Const cABAStatus_Erledigt As String = "erledigt"
    Public Const cABAStatus_Teilerledigt As String = "teilerledigt"
    Public Const cABAStatus_Verrechnet As String = "berechnet"
    Public Const cABAStatus_Verrechnen As String = "verrechnen WEB"
    Public Const cABAStatus_ZuSendenWeb As String = "zu senden WEB"
    Public Const cABAStatus_LeistungErbracht As String = "Leistung erbracht"
    Public Const cABAStatus_NichtAusgefuehrt As String = "n. ausgeführt"
    Public Const cABAStatus_InBearbeitung As String = "in Bearbeitung"
    Public Const cABAStatus_Garantie As String = "Garantie"

    ''' <summary>
    ''' Declared to satisfy IProjektRegieVorgang; handlers receive the interface's delegate type.
    ''' </summary>
    Public Event ZUGFeRDDatenChanged As IProjektRegieVorgang.ZUGFeRDDatenChangedEventHandler Implements IProjektRegieVorgang.ZUGFeRDDatenChanged
    Private Const cSeitenvorschub As String = "<Seitenvorschub>"
    Private Const cGiroCode As String = "<GiroCode>"

#Region "Projektdaten"
    ''' <summary>
    ''' Cache for ListeMWSTSaetze; it stays Nothing until that property is first read, and later
    ''' reads reuse the same collection without calling GetMWSTSaetze again.
    ''' </summary>
    Private objListeMWSTSaetze As ObservableCollection(Of clsRegieMWSTSatz)
    Private objTableAuftragMWSTSaetze As tblKleinteil_MWSTSaetze.Kleinteil_MWSTSaetzeDataTable
    Private objInterneBestellnummern As Quatero.ProjektRegieauftrag.Basis.clsInterneBestellnummern

    Private objXRechnungMeldungen As List(Of clsPositionFehlerWarnung)
#Region "ZugFeRD Stuff"
#Region "XRechnung"
    Private Const cXRechnung_LeitwegID_OK As String = "XRechnung_LeitwegID_OK"
    Private Const cLeitwegID As String = "LeitwegID"
    Private objLeitwegID_Fehler As clsPositionFehlerWarnung
#End Region
#End Region
    ''' <summary>
    ''' Shared fields, so every instance of this class in the process sees the same defaults
    ''' objects.
    ''' </summary>
    Protected Shared objProjektRegieVorgaben As clsVorgaben
    Private Shared objGlobaleVorgaben As clsVorgaben
#Region "Funktionsvariablen"

    Private objDTBemerkungen As tblKleinteil_Bemerkung.Kleinteil_BemerkungDataTable



    ''' <summary>
    ''' Backing status for the order; KannVerrechnetWerden reads the status through the
    ''' AuftragStatus property.
    ''' </summary>
    Private intAuftragStatus As TypAuftragStatus
    Private objAuftragDT As tblKleinteilKopf.KleinteilKopfDataTable
    Private objTable_KleinteilVerrechnet As tblKleinteil_Projekt_Verrechnung.Kleinteil_Projekt_VerrechnungRow
    Private objTableKleinteil_SonstDaten As tblKleinteil_SonstDaten.Kleinteil_SonstDatenDataTable
    Private objTableKleinteil_Adr As tblKleinteil_Adr.Kleinteil_AdrDataTable
    Private objTableKleinteil_Rundungstabelle As tblKleinteil_Rundungstabelle.Kleinteil_RundungstabelleDataTable
    Private objTableKleinteil_OÜ_Link As tblKleinteil_OÜ_Link.Kleinteil_OÜ_LinkDataTable

    Private objTableABA_OnlineStunden As KT_ABA_Online_Stunden.KT_ABA_Online_StundenDataTable

    Private objTableABA_Attachments As tblKT_ABA_Attachments.KT_ABA_AttachmentsDataTable


    Private objRegieDaten As clsKleinteilKopfEntity

    ''' <summary>
    ''' Hier wird der SonstKey vorgehalten, um zu sehen, ob er sich ändert und um eine entsprechende Ansprechaktion auszulösen.
    ''' </summary>
    Private strSonstKey As String
    ''' <summary>
    ''' Adressen
    ''' </summary>
    Private objAdresse1 As clsRegieAdresse
    Private objAdresse2 As clsRegieAdresse
    Private objAdresse3 As clsRegieAdresse
    Private objAdresse4 As clsRegieAdresse

    Private objHeatinglabel As clsKleinteil_HeatinglabelEntity
    Private objAuswahlSachbearbeiter As tblAdressen.AdressenRow

    Private objGesamtkalkulation As clsKalkulationDetails
    Private objWährungen As tblWährungen.WährungenDataTable
    Private objDruckStandardtexte As ClsDruckStandardtexte

    Private objRowZUGFeRD_Dokumente As tblKleinteil_SonstDaten.Kleinteil_SonstDatenRow
    Private objZUGFeRD_DateianhangCollection2 As clsZUGFeRD_DateianhangCollection
    Private objSonstigeDaten As evrovanRegieauftragSonstigeDaten

    ''' <summary>
    ''' Parameter für die Rechnungserzeugung.
    ''' </summary>
    Private intMitZuschlägen As Integer

    Private intMitAbschlägen As Integer

    ''' <summary>
    ''' Collection of changed columns, kept as DataColumn objects rather than names.
    ''' </summary>
    Private objColColumnGeaendert As Collection(Of DataColumn)
    Private objZuschlagGruppen As clsBaseZuschlaggruppenCollection

#Region "Textbausteine"
    Private objListeTextbausteine As Basis.WPF.clsTextbausteine
    Private objListeKommissionsVorschlaege As ObservableCollection(Of clsZeilentyp)
    Private objABA_OnlineStunden As ObservableCollection(Of KT_ABA_Online_Stunden.KT_ABA_Online_StundenRow)
#End Region


    Private objPositionenTable As tblKleinteilElemente.KleinteilElementeDataTable
    ''' <summary>
    ''' Hier wir die Liste der aktuellen Positionen vorgehalten. 
    ''' </summary>
    Private objPositionen As clsKleinteilElementeCollection
    ''' <summary>
    ''' Wird zum Tracking von positionen verwendet.
    ''' </summary>
    Private objColPosZuTermin As Collection

    ''' <summary>
    ''' Hier wird eine Liste der originalen Werte vorgehalten, zum einen zwecks Rücksetzen der Daten.
    ''' </summary>
    Private objColOrigWerte As Collection

    Private objAuftraegePositionenPruefen As ObservableCollection(Of String)

    Private objTermine As clsKT_ABA_TerminCollection

    Private objListeAuftragStatus As tblAuftrag_Status.Auftrag_StatusDataTable


#End Region
#End Region

#Region "Kundendaten"
    ''' <summary>
    ''' Stored as a miscellaneous-data row keyed by StatusNichtFestgelegt, an empty key and the
    ''' ReferenznummerKunde type; a missing row reads as an empty string rather than Nothing.
    ''' </summary>
    Public Property ReferenznummerKunde As String
        Get
            Dim objRow As tblKleinteil_SonstDaten.Kleinteil_SonstDatenRow = GetSonstDatenRow(TypAuftragStatus.StatusNichtFestgelegt, "", evrovanRegieauftragSonstigeDaten.TypSonstigeRegieDaten.ReferenznummerKunde)
            If objRow IsNot Nothing Then
                Return objRow.Wert
            Else
                Return ""
            End If
        End Get
        Set(value As String)
            ' SetSonstDaten runs before the notification, so bound views re-read the new value
            ' through the getter.
            SetSonstDaten(TypAuftragStatus.StatusNichtFestgelegt, "", evrovanRegieauftragSonstigeDaten.TypSonstigeRegieDaten.ReferenznummerKunde, value)
            PropertyChanged("ReferenznummerKunde")
        End Set
    End Property

    ''' <summary>
    ''' Same storage scheme as ReferenznummerKunde, but Overridable so derived classes can replace
    ''' how the contact is read or written.
    ''' </summary>
    Public Overridable Property SachbearbeiterKunde As String
        Get
            Dim objRow As tblKleinteil_SonstDaten.Kleinteil_SonstDatenRow = GetSonstDatenRow(TypAuftragStatus.StatusNichtFestgelegt, "", evrovanRegieauftragSonstigeDaten.TypSonstigeRegieDaten.SachbearbeiterKunde)
            If objRow IsNot Nothing Then
                Return objRow.Wert
            Else
                Return ""
            End If
        End Get
        Set(value As String)
            SetSonstDaten(TypAuftragStatus.StatusNichtFestgelegt, "", evrovanRegieauftragSonstigeDaten.TypSonstigeRegieDaten.SachbearbeiterKunde, value)
            PropertyChanged("SachbearbeiterKunde")
        End Set
    End Property

    ''' <summary>
    ''' The date is kept as text; the getter returns Nothing when the row is missing, holds an empty
    ''' string, or does not parse with Date.TryParse under the current culture.
    ''' </summary>
    Public Property BestelldatumKunde As Date?
        Get
            Dim objRow As tblKleinteil_SonstDaten.Kleinteil_SonstDatenRow = GetSonstDatenRow(TypAuftragStatus.StatusNichtFestgelegt, "", evrovanRegieauftragSonstigeDaten.TypSonstigeRegieDaten.BestelldatumKunde)
            If objRow IsNot Nothing AndAlso objRow.Wert <> "" Then
                Dim datWert As Date
                If Date.TryParse(objRow.Wert, datWert) Then
                    Return datWert
                End If
            End If
            Return Nothing
        End Get
        Set(value As Date?)
            If Not value.HasValue Then
                ' Clearing the date writes an empty string instead of removing the row, which the
                ' getter then reports as Nothing.
                SetSonstDaten(TypAuftragStatus.StatusNichtFestgelegt, "", evrovanRegieauftragSonstigeDaten.TypSonstigeRegieDaten.BestelldatumKunde, "")
            Else
                ' The "s" format gives a sortable, culture-independent yyyy-MM-ddTHH:mm:ss text,
                ' which Date.TryParse reads back regardless of regional settings.
                SetSonstDaten(TypAuftragStatus.StatusNichtFestgelegt, "", evrovanRegieauftragSonstigeDaten.TypSonstigeRegieDaten.BestelldatumKunde, value.Value.ToString("s"))
            End If
            PropertyChanged("BestelldatumKunde")
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Docking manager handed in from the UI; it is only stored here.
    ''' </summary>
    Public Property AvalonDockManager As Xceed.Wpf.AvalonDock.DockingManager

#Region "Druckvariablen"
    ''' <summary>
    ''' Passes through to RegieDaten; the setter also notifies KannVerrechnetWerden, because that
    ''' property depends on this flag.
    ''' </summary>
    Public Property ZurVerrechnungFreigegeben As Boolean
        Get
            Return RegieDaten.ZurVerrechnungFreigegeben
        End Get
        Set(value As Boolean)
            RegieDaten.ZurVerrechnungFreigegeben = value
            PropertyChanged("ZurVerrechnungFreigegeben")
            PropertyChanged("KannVerrechnetWerden")
        End Set
    End Property
    Public Property ABA_Status As String
        Get
            Return RegieDaten.ABA_Status
        End Get
        Set(value As String)
            ' Changing the status also notifies BearbeitungErlaubt and BearbeitungGesperrt, since
            ' those depend on it.
            RegieDaten.ABA_Status = value
            PropertyChanged("ABA_Status")
            PropertyChanged("BearbeitungErlaubt")
            PropertyChanged("BearbeitungGesperrt")
        End Set
    End Property
    ''' <summary>
    ''' True only when the stored status equals cABAStatus_AufWeb, compared without regard to case.
    ''' </summary>
    Public ReadOnly Property AnWebserviceUebertragen As Boolean
        Get
            Return RegieDaten.ABA_Status = cABAStatus_AufWeb
        End Get
    End Property

    ''' <summary>
    ''' True only if all three conditions hold: the status is AGegegangen, Fertig, Abgabe or
    ''' Abgabe_Gesendet; the order is released for billing; and it is not already billed with a
    ''' project order. For example, Fertig plus released plus not billed gives True, and the same
    ''' order with AbgerechnetMitProjektauftrag set gives False.
    ''' </summary>
    Public ReadOnly Property KannVerrechnetWerden As Boolean
        Get
            If (AuftragStatus = TypAuftragStatus.AGegegangen OrElse AuftragStatus = TypAuftragStatus.Fertig OrElse AuftragStatus = TypAuftragStatus.Abgabe OrElse AuftragStatus = TypAuftragStatus.Abgabe_Gesendet) AndAlso ZurVerrechnungFreigegeben AndAlso Not AbgerechnetMitProjektauftrag Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property
    ''' <summary>
    ''' Registers every print variable with sample values so the report designer can list them
    ''' without a loaded order. The prefix gains a dot only when it is non-empty, so "Kopf" yields
    ''' "Kopf.AuftragNr" and an empty prefix yields "AuftragNr".
    ''' </summary>
    Public Shared Sub DruckVariablenDefinierenDesign(ByVal Prefix As String, ByVal DatenEmpfänger As quatero.Druckengine.Interfaces.IVariablenÜbergabe)
        Dim strPrefix As String = Prefix & IIf(Prefix <> "", ".", "")
        DatenEmpfänger.SetVariable(strPrefix & "AuftragNr", "", "", True, True)
        DatenEmpfänger.SetVariable(strPrefix & "AuftragStatus", TypAuftragStatus.StatusNichtFestgelegt, "", False, True)
        DatenEmpfänger.SetVariable(strPrefix & "AuftragStatusBezeichnung", "", "", False, False)

        DatenEmpfänger.SetVariable(strPrefix & "Gewerk", "", "", True, True)
        DatenEmpfänger.SetVariable(strPrefix & "Konto", "", "", True, False)
        DatenEmpfänger.SetVariable(strPrefix & "Gegenkonto", "", "", True, False)
        DatenEmpfänger.SetVariable(strPrefix & "Kostenstelle", "", "", True, False)
        DatenEmpfänger.SetVariable(strPrefix & "Sachbearbeiter", "", "", True, False)
        DatenEmpfänger.SetVariable(strPrefix & "Bauleiter", "", "", True, False)
        DatenEmpfänger.SetVariable(strPrefix & "Verkäufer", "", "", True, False)
        DatenEmpfänger.SetVariable(strPrefix & "SachbearbeiterTelefon", "", "", True, False)
        DatenEmpfänger.SetVariable(strPrefix & "BauleiterTelefon", "", "", True, False)
        DatenEmpfänger.SetVariable(strPrefix & "VerkäuferTelefon", "", "", True, False)
        DatenEmpfänger.SetVariable(strPrefix & "Anlagedatum", Date.Today, "", False, False)
        DatenEmpfänger.SetVariable(strPrefix & "Projektbezeichnung", "quatero - Projektauftragausdruck", "", False, False)
        DatenEmpfänger.SetVariable(strPrefix & "BearbeitungsStatusBezeichnung", "aktiv", "", False, False)
    End Sub
    ''' <summary>
    ''' In design mode this hands off to the shared sample definitions. Otherwise it sets the same
    ''' names from the loaded order, so templates built in the designer resolve at print time.
    ''' </summary>
    Public Overridable Overloads Sub DruckVariablenDefinieren(DatenEmpfänger As quatero.Druckengine.Interfaces.IVariablenÜbergabe, DesignModus As Boolean)
        ' Built the same way as in DruckVariablenDefinierenDesign, from this instance's Prefix, so
        ' variable names match between design and runtime.
        Dim strPrefix As String = Prefix & IIf(Prefix <> "", ".", "")
        If DesignModus Then
            DruckVariablenDefinierenDesign(Prefix, DatenEmpfänger)
        Else
            DatenEmpfänger.SetVariable(strPrefix + "AuftragNr", AuftragNr, "", True)

            DatenEmpfänger.SetVariable(strPrefix + "Gewerk", Gewerk.ToString, "")
            DatenEmpfänger.SetVariable(strPrefix + "Konto", Kontonummer.ToString, "")
            DatenEmpfänger.SetVariable(strPrefix + "Gegenkonto", Gegenkonto.ToString, "")
            DatenEmpfänger.SetVariable(strPrefix + "Kostenstelle", Kostenstelle.ToString, "")
            DatenEmpfänger.SetVariable(strPrefix + "Sachbearbeiter", Sachbearbeiter.ToString, "")
            DatenEmpfänger.SetVariable(strPrefix + "Bauleiter", Bauleiter.ToString, "")
            DatenEmpfänger.SetVariable(strPrefix + "Verkäufer", Verkaeufer.ToString, "")
            ' Finds the phone number by matching the person's Suchname in Adressen group 4. Single
            ' quotes are doubled so a name containing an apostrophe stays one SQL string literal.
            ' Only the first matching row is used, and no match yields an empty string.
            Dim ds As DataSet = SqlConnect.OpenDataset("SELECT Telefon FROM Adressen WHERE Gruppe=4 And Suchname='" & Replace(Sachbearbeiter.ToString, "'", "''") & "'")
            If ds.Tables(0).Rows.Count > 0 Then
                DatenEmpfänger.SetVariable(strPrefix + "SachbearbeiterTelefon", ds.Tables(0).Rows(0)("Telefon").ToString, "")
            Else
                DatenEmpfänger.SetVariable(strPrefix + "SachbearbeiterTelefon", "", "")
            End If
            ' Same lookup pattern as for the Sachbearbeiter, run as a separate query for the
            ' Bauleiter.
            ds = SqlConnect.OpenDataset("SELECT Telefon FROM Adressen WHERE Gruppe=4 AND Suchname='" & Replace(Bauleiter.ToString, "'", "''") & "'")
            If ds.Tables(0).Rows.Count > 0 Then
                DatenEmpfänger.SetVariable(strPrefix + "BauleiterTelefon", ds.Tables(0).Rows(0)("Telefon").ToString, "")
            Else
                DatenEmpfänger.SetVariable(strPrefix + "BauleiterTelefon", "", "")
            End If
            ' Same lookup again for the Verkäufer; the dataset variable is reused, so only the
            ' latest result is held.
            ds = SqlConnect.OpenDataset("SELECT Telefon FROM Adressen WHERE Gruppe=4 AND Suchname='" & Replace(Verkaeufer.ToString, "'", "''") & "'")
            If ds.Tables(0).Rows.Count > 0 Then
                DatenEmpfänger.SetVariable(strPrefix + "VerkäuferTelefon", ds.Tables(0).Rows(0)("Telefon").ToString, "")
            Else
                DatenEmpfänger.SetVariable(strPrefix + "VerkäuferTelefon", "", "")
            End If
            DatenEmpfänger.SetVariable(strPrefix + "Anlagedatum", AnlageDatum, "")
            DatenEmpfänger.SetVariable(strPrefix + "Projektbezeichnung", Projektbezeichnung, "")
            ' Set to an empty string at print time, whereas the designer sample shows "aktiv".
            DatenEmpfänger.SetVariable(strPrefix + "BearbeitungsStatusBezeichnung", "", "")

            ' The status text comes from evrovanRegieauftrag.GetStatusText, so printouts use the
            ' same wording as that shared mapping.
            DatenEmpfänger.SetVariable(strPrefix + "AuftragStatusBezeichnung", evrovanRegieauftrag.GetStatusText(AuftragStatus), "")
        End If

        ' Runs after both branches, so the sum variables are registered in design mode and at
        ' print time alike.
        SummenDruckVariablenDefinieren(DatenEmpfänger, DesignModus)
    End Sub
    Private Sub SummenDruckVariablenDefinieren(DatenEmpfänger As quatero.Druckengine.Interfaces.IVariablenÜbergabe, DesignModus As Boolean)

    End Sub
#End Region

#Region "Ereignisse"
    ''' <summary>
    ''' Events for status changes and detail changes; their delegate types come from the referenced
    ''' libraries.
    ''' </summary>
    Public Event AuftragStatusGewechselt As AuftragStatusGewechseltEventHandler
    Public Event VorgangDetailsChanged As VorgangDetailsChangedEventHandler
#End Region

    ''' <summary>
    ''' Searches the cached rate list linearly and returns the decimal rate of the first entry whose
    ''' ID equals MWSTArt. Reading ListeMWSTSaetze here triggers the lazy load on first use.
    ''' </summary>
    Public Function GetMWSTSatz(ByVal MWSTArt As Integer) As Double Implements IProjektRegieVorgang.GetMWSTSatz
        For Each satz As clsRegieMWSTSatz In ListeMWSTSaetze
            If satz.ID = MWSTArt Then
                Return satz.MWSTSatzDezimal
            End If
        Next
        ' With no matching ID it falls back to the order's general rate, converted from percent,
        ' so UST = 19 gives 0.19.
        Return UST / 100.0
    End Function
    ''' <summary>
    ''' Loads the rates through GetMWSTSaetze on first access only. Any change made to the rates
    ''' after that is not seen until the cached field is cleared.
    ''' </summary>
    Public ReadOnly Property ListeMWSTSaetze As ObservableCollection(Of clsRegieMWSTSatz)
        Get
            If objListeMWSTSaetze Is Nothing Then
                objListeMWSTSaetze = GetMWSTSaetze()
            End If
            Return objListeMWSTSaetze
        End Get
    End Property

End Class
