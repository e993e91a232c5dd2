' Serves as the data context of the BelegeTools window, holding the filter, selection and mode
' state for browsing receipts and raising INotifyPropertyChanged notifications for the bound
' values. The call mode (AufrufArt) drives ctrlSichtbarsetzen, which hides all five tool panels
' and then shows only the one for that mode, along with its heading and the today-only and
' show-cancelled defaults. Selecting a receipt row feeds BelegNrExtrahieren, which copies the
' receipt and till numbers into their own properties. Init creates the print, cancel and
' payment-type helper objects with this instance, and Start opens the window bound to it and
' reapplies the mode.
Imports System.ComponentModel
Imports System.Windows
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.WPF
Imports BelleTra.Adressen.Allgemein
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis
Imports Quatero.Kasse.Daten
Imports BelleTra.POS


Public Class clsUiBelegeTools
    Implements INotifyPropertyChanged
    ''' <summary>
    ''' Backs AktKassenNr and starts at till 1 rather than 0.
    ''' </summary>
    Private intKassenNr As Integer = 1
    ''' <summary>
    ''' Backs VorgangsArt; every set of that property also triggers AnzeigeAkt.
    ''' </summary>
    Private m_VorgangsArt As Integer = 0
    Private m_KassenNrVomBeleg As Integer
    ''' <summary>
    ''' Starts at HEUTE; setting Zeitraum only raises notifications and does not itself change any
    ''' of the date or time fields.
    ''' </summary>
    Private m_Zeitraum As Quatero.Kasse.Daten.Vorgabewerte.eZeitraum = Quatero.Kasse.Daten.Vorgabewerte.eZeitraum.HEUTE
    Private m_DatumMitEingabe As Boolean
    Private m_NurHeute As Boolean
    Private m_AktBelegNr As Integer = 0
    Private m_KundenName As String
    ''' <summary>
    ''' Default time bounds of a day, combined with the chosen dates in VonDatumUndZeit and
    ''' BisDatumUndZeit; they must stay in a form CDate can parse.
    ''' </summary>
    Private m_VonUhrZeit As String = "00:01"
    Private m_BisUhrZeit As String = "23:59"
    Private m_VonDatum As Date = Date.Today
    ''' <summary>
    ''' Holds the current time when created, but BisDatumUndZeit keeps only its date part and takes
    ''' the time from m_BisUhrZeit.
    ''' </summary>
    Private m_BisDatum As Date = Date.Now
    Private m_AuswahlAktZeile_Positionen As DataRowView
    Private m_AuswahlAktZeile As DataRowView
    Private m_AdrGruppe As Integer
    Private m_AdrNummer As Integer
    Private m_SuchBelegNr As Integer
    Private m_AlleKassen As Boolean
    Private m_DatenAktualisieren As Boolean
    Private m_AuchStornierteAnzeigen As Boolean
    Private m_AuchGeparkteAnzeigen As Boolean
    ''' <summary>
    ''' Declared as a private auto-property, so it serves as backing storage for the public
    ''' ÜberschriftBelegeDrucken.
    ''' </summary>
    Private Property m_ÜberschriftBelegeDrucken As String

    ''' <summary>
    ''' Call modes handled by ctrlSichtbarsetzen; numbering starts at 1, so the default value 0 of
    ''' m_AufrufArt matches no case and leaves every panel hidden.
    ''' </summary>
    Enum eAufrufArt_Tools
        BonDrucken = 1
        ZahlartÄndern = 2
        Storno = 3
        ListeDrucken = 4
        BonRueckgabe = 5
    End Enum

#Region "Porperties: Ctrls sichtbar"

    ''' <summary>
    ''' Each visibility property raises its own change notification so the bound tool panel updates;
    ''' in this class only ctrls_AlleAusblenden and ctrlSichtbarsetzen assign them.
    ''' </summary>
    Private m_ctrlTools_Drucken_Sichtbar As Visibility
    Public Property ctrlTools_Drucken_Sichtbar As Visibility
        Get
            Return Me.m_ctrlTools_Drucken_Sichtbar
        End Get
        Set(value As Visibility)
            Me.m_ctrlTools_Drucken_Sichtbar = value
            PropertyChanged("ctrlTools_Drucken_Sichtbar")
        End Set
    End Property

    Private m_ctrlTools_ListeDrucken_Sichtbar As Visibility
    Public Property ctrlTools_ListeDrucken_Sichtbar As Visibility
        Get
            Return Me.m_ctrlTools_ListeDrucken_Sichtbar
        End Get
        Set(value As Visibility)
            Me.m_ctrlTools_ListeDrucken_Sichtbar = value
            PropertyChanged("ctrlTools_ListeDrucken_Sichtbar")
        End Set
    End Property


    Private m_ctrlTools_ZahlArt_Sichtbar As Visibility
    Public Property ctrlTools_ZahlArt_Sichtbar As Visibility
        Get
            Return Me.m_ctrlTools_ZahlArt_Sichtbar
        End Get
        Set(value As Visibility)
            Me.m_ctrlTools_ZahlArt_Sichtbar = value
            PropertyChanged("ctrlTools_ZahlArt_Sichtbar")
        End Set
    End Property


    Private m_ctrlTools_Storno_Sichtbar As Visibility
    Public Property ctrlTools_Storno_Sichtbar As Visibility
        Get
            Return Me.m_ctrlTools_Storno_Sichtbar
        End Get
        Set(value As Visibility)
            Me.m_ctrlTools_Storno_Sichtbar = value
            PropertyChanged("ctrlTools_Storno_Sichtbar")
        End Set
    End Property

    Private m_ctrlTools_BonRueckgabe_Sichtbar As Visibility
    Public Property ctrlTools_BonRueckgabe_Sichtbar As Visibility
        Get
            Return Me.m_ctrlTools_BonRueckgabe_Sichtbar
        End Get
        Set(value As Visibility)
            Me.m_ctrlTools_BonRueckgabe_Sichtbar = value
            PropertyChanged("ctrlTools_BonRueckgabe_Sichtbar")
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Backs AufrufArt and stays 0 until a constructor assigns a mode.
    ''' </summary>
    Private m_AufrufArt As eAufrufArt_Tools
    Public Property AufrufArt As eAufrufArt_Tools
        Get
            Return Me.m_AufrufArt
        End Get
        Set(value As eAufrufArt_Tools)
            ' The setter raises no notification for AufrufArt itself; the visible effect comes
            ' from ctrlSichtbarsetzen, which resets all panels and the mode-dependent filter
            ' defaults.
            Me.m_AufrufArt = value
            ctrlSichtbarsetzen()
        End Set
    End Property

    ''' <summary>
    ''' Flips DatenAktualisieren so that every call produces a change notification whatever its
    ''' current value, then refreshes AktBelegNr and KassenNrVomBeleg from the selected row.
    ''' </summary>
    Public Sub AnzeigeAkt()
        DatenAktualisieren = Not (DatenAktualisieren)
        BelegNrExtrahieren()
    End Sub


    Public Property VorgangsArt As Integer
        Get
            Return Me.m_VorgangsArt
        End Get
        Set(value As Integer)
            Me.m_VorgangsArt = value
            PropertyChanged("VorgangsArt")
            ' Changing the process type thus sends the refresh toggle and re-reads the selected
            ' receipt numbers.
            AnzeigeAkt()
        End Set
    End Property

    Public Property KassenNrVomBeleg As Integer
        Get
            Return Me.m_KassenNrVomBeleg
        End Get
        Set(value As Integer)
            Me.m_KassenNrVomBeleg = value
            PropertyChanged("KassenNrVomBeleg")
        End Set
    End Property

    Public Property AktKassenNr As Integer
        Get
            Return Me.intKassenNr
        End Get
        Set(value As Integer)
            Me.intKassenNr = value
            PropertyChanged("AktKassenNr")
        End Set
    End Property

    Public Property Zeitraum As Quatero.Kasse.Daten.Vorgabewerte.eZeitraum
        Get
            Return Me.m_Zeitraum
        End Get
        Set(value As Quatero.Kasse.Daten.Vorgabewerte.eZeitraum)
            Me.m_Zeitraum = value
            PropertyChanged("Zeitraum")
            ' The combined values VonDatumUndZeit and BisDatumUndZeit are announced too, so bound
            ' controls re-read them.
            PropertyChanged("VonDatumUndZeit")
            PropertyChanged("BisDatumUndZeit")

        End Set
    End Property

    Public Property DatumMitEingabe As Boolean
        Get
            Return Me.m_DatumMitEingabe
        End Get
        Set(value As Boolean)
            Me.m_DatumMitEingabe = value
            PropertyChanged("DatumMitEingabe")
        End Set
    End Property

    Public Property NurHeute As Boolean
        Get
            Return Me.m_NurHeute
        End Get
        Set(value As Boolean)
            Me.m_NurHeute = value
            PropertyChanged("NurHeute")
            ' Keeps the two flags opposite: today-only switches free date entry off, and clearing
            ' it switches date entry on.
            DatumMitEingabe = Not (value)
        End Set
    End Property


    Public Property AktBelegNr As Integer
        Get
            Return Me.m_AktBelegNr
        End Get
        Set(value As Integer)
            Me.m_AktBelegNr = value
            PropertyChanged("AktBelegNr")
        End Set
    End Property

    Public Property KundenName As String
        Get
            Return Me.m_KundenName
        End Get
        Set(value As String)
            Me.m_KundenName = value
            PropertyChanged("KundenName")
        End Set
    End Property

    Private cmdAdresseSuchen As UiDelegateCommand

    ''' <summary>
    ''' Created on first access and cached, so bindings receive the same command instance on every
    ''' read.
    ''' </summary>
    Public ReadOnly Property doAdresseSuchen As System.Windows.Input.ICommand
        Get
            If cmdAdresseSuchen Is Nothing Then
                cmdAdresseSuchen = New UiDelegateCommand(AddressOf ExecDoAdresseSuchen)
            End If

            Return cmdAdresseSuchen
        End Get
    End Property

    Public Property AuswahlVonUhrZeit As String
        Get
            Return Me.m_VonUhrZeit
        End Get
        Set(value As String)
            Me.m_VonUhrZeit = value
            ' The combined value is announced along with the raw time text because VonDatumUndZeit
            ' is computed from it.
            PropertyChanged("VonDatumUndZeit")
            PropertyChanged("AuswahlVonUhrZeit")
        End Set
    End Property

    Public Property AuswahlBisUhrZeit As String
        Get
            Return Me.m_BisUhrZeit
        End Get
        Set(value As String)
            Me.m_BisUhrZeit = value
            PropertyChanged("BisDatumUndZeit")
            PropertyChanged("AuswahlBisUhrZeit")
        End Set
    End Property

    Public Property AuswahlVonDatum As Date

        Get
            Return Me.m_VonDatum
        End Get
        Set(value As Date)
            Me.m_VonDatum = value
            PropertyChanged("AuswahlVonDatum")
            PropertyChanged("VonDatumUndZeit")
        End Set
    End Property

    Public Property AuswahlBisDatum As Date
        Get
            Return Me.m_BisDatum
        End Get
        Set(value As Date)
            Me.m_BisDatum = value
            PropertyChanged("AuswahlBisDatum")
            PropertyChanged("BisDatumUndZeit")
        End Set
    End Property

    ''' <summary>
    ''' Datum des Vondatums und als Zeit die Uhrzeit des VonUhrZeit, wenn angegeben
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property VonDatumUndZeit As Date
        Get
            ' Renders the date as short date text, appends a space and the time text, and parses
            ' the result with CDate under the current culture; with the default time this yields
            ' the chosen day at 00:01. Any time part of AuswahlVonDatum is discarded, and time
            ' text that CDate cannot read makes the getter throw InvalidCastException.
            Debug.Print(CStr(CDate(AuswahlVonDatum.ToShortDateString & " " & AuswahlVonUhrZeit)))
            Return CDate(AuswahlVonDatum.ToShortDateString & " " & AuswahlVonUhrZeit)
        End Get
    End Property

    ''' <summary>
    ''' Datum des Vondatums und als Zeit die Uhrzeit des BisUhrZeit, wenn angegeben
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property BisDatumUndZeit As Date
        Get
            ' Built the same way as VonDatumUndZeit from AuswahlBisDatum and AuswahlBisUhrZeit;
            ' with the default 23:59 the range ends one minute before midnight of the chosen day.
            Debug.Print(CStr(CDate(AuswahlBisDatum.ToShortDateString & " " & AuswahlBisUhrZeit)))
            Return CDate(AuswahlBisDatum.ToShortDateString & " " & AuswahlBisUhrZeit)
        End Get
    End Property

    Public Property AuswahlAktZeile_Positionen As DataRowView
        Get
            Return Me.m_AuswahlAktZeile_Positionen
        End Get
        Set(value As DataRowView)
            Me.m_AuswahlAktZeile_Positionen = value
            PropertyChanged("AuswahlAktZeile_Positionen")
        End Set
    End Property

    Public Property AuswahlAktZeile As DataRowView
        Get
            Return Me.m_AuswahlAktZeile
        End Get
        Set(value As DataRowView)
            Me.m_AuswahlAktZeile = value
            ' The receipt and till numbers are extracted before the row change is announced, so
            ' handlers of the AuswahlAktZeile notification already see the matching AktBelegNr and
            ' KassenNrVomBeleg.
            Me.BelegNrExtrahieren()
            PropertyChanged("AuswahlAktZeile")
        End Set
    End Property

    Public Property AdrGruppe As Integer
        Get
            Return Me.m_AdrGruppe
        End Get
        Set(value As Integer)
            Me.m_AdrGruppe = value
            PropertyChanged("AdrGruppe")
        End Set
    End Property

    Public Property AdrNummer As Integer
        Get
            Return Me.m_AdrNummer
        End Get
        Set(value As Integer)
            Me.m_AdrNummer = value
            PropertyChanged("AdrNummer")
        End Set
    End Property

    Public Property SuchBelegNr As Integer
        Get
            Return Me.m_SuchBelegNr
        End Get
        Set(value As Integer)
            Me.m_SuchBelegNr = UtilInt.NZ(value, 0)
            PropertyChanged("SuchBelegNr")
        End Set
    End Property

    Public Property AlleKassen As Boolean
        Get
            Return Me.m_AlleKassen
        End Get
        Set(value As Boolean)
            Me.m_AlleKassen = value
            PropertyChanged("AlleKassen")
        End Set
    End Property

    ''' <summary>
    ''' AnzeigeAkt toggles this flag on each call, so only the change, not the stored value, carries
    ''' meaning.
    ''' </summary>
    Public Property DatenAktualisieren As Boolean
        Get
            Return Me.m_DatenAktualisieren
        End Get
        Set(value As Boolean)
            Me.m_DatenAktualisieren = value
            PropertyChanged("DatenAktualisieren")
        End Set
    End Property

    Public Property AuchStornierteAnzeigen As Boolean
        Get
            Return Me.m_AuchStornierteAnzeigen
        End Get
        Set(value As Boolean)
            Me.m_AuchStornierteAnzeigen = value
            PropertyChanged("AuchStornierteAnzeigen")
        End Set
    End Property

    Public Property AuchGeparkteAnzeigen As Boolean
        Get
            Return Me.m_AuchGeparkteAnzeigen
        End Get
        Set(value As Boolean)
            Me.m_AuchGeparkteAnzeigen = value
            PropertyChanged("AuchGeparkteAnzeigen")
        End Set
    End Property

    Public Property ÜberschriftBelegeDrucken As String
        Get
            Return Me.m_ÜberschriftBelegeDrucken
        End Get
        Set(value As String)
            Me.m_ÜberschriftBelegeDrucken = value
            PropertyChanged("ÜberschriftBelegeDrucken")
        End Set
    End Property

    ''' <summary>
    ''' Copies the selected position's order number to the clipboard. Does nothing when no position
    ''' row is selected or when UtilString.IsStringLeer reports the Bestellnr column as empty;
    ''' otherwise the clipboard is cleared first and then set to the column value.
    ''' </summary>
    Sub ExecCopyBestellnr()
        If AuswahlAktZeile_Positionen IsNot Nothing AndAlso Not (UtilString.IsStringLeer(AuswahlAktZeile_Positionen.Item("Bestellnr"))) Then
            Debug.Print("ExecCopyBestellnr" & AuswahlAktZeile_Positionen.Item("Bestellnr"))
            Clipboard.Clear()
            Clipboard.SetText(AuswahlAktZeile_Positionen.Item("Bestellnr"))
        End If

    End Sub

    ''' <summary>
    ''' Same pattern as ExecCopyBestellnr, applied to the ISBN column of the selected position row.
    ''' </summary>
    Sub ExecCopyISBN()
        If AuswahlAktZeile_Positionen IsNot Nothing AndAlso Not (UtilString.IsStringLeer(AuswahlAktZeile_Positionen.Item("ISBN"))) Then
            Debug.Print("ExecCopyISBN:" & AuswahlAktZeile_Positionen.Item("ISBN"))
            Clipboard.Clear()
            Clipboard.SetText(AuswahlAktZeile_Positionen.Item("ISBN"))
        End If
    End Sub

    Private cmdCopyISBN As UiDelegateCommand
    Private cmdCopyBestellnr As UiDelegateCommand

    ''' <summary>
    ''' Built lazily like doAdresseSuchen; the guard against an empty selection lives inside the
    ''' Exec methods.
    ''' </summary>
    Public ReadOnly Property CopyISBN As System.Windows.Input.ICommand
        Get
            If cmdCopyISBN Is Nothing Then
                cmdCopyISBN = New UiDelegateCommand(AddressOf ExecCopyISBN)
            End If

            Return cmdCopyISBN
        End Get
    End Property

    Public ReadOnly Property CopyBestellnr As System.Windows.Input.ICommand
        Get
            If cmdCopyBestellnr Is Nothing Then
                cmdCopyBestellnr = New UiDelegateCommand(AddressOf ExecCopyBestellnr)
            End If

            Return cmdCopyBestellnr
        End Get
    End Property

#Region "Dropbox"
    Private m_ZahlungsArten_Struct As ZahlungsArten_Struct
    Public Property ZahlungsArtTyp() As ZahlungsArten_Struct
        Get
            Return m_ZahlungsArten_Struct
        End Get
        Set(ByVal value As ZahlungsArten_Struct)
            m_ZahlungsArten_Struct = value
            Me.PropertyChanged("ZahlungsArtTyp")
        End Set
    End Property

    Private m_colZahlungsArt As Collection
    ''' <summary>
    ''' Filled by Init from the payment-type table of the global defaults; a later set replaces the
    ''' whole collection and notifies bindings.
    ''' </summary>
    Public Property colZahlungsArt() As Collection
        Get
            Return m_colZahlungsArt
        End Get
        Set(ByVal value As Collection)
            m_colZahlungsArt = value
            Me.PropertyChanged("colZahlungsArt")
        End Set
    End Property
#End Region
    ''' <summary>
    ''' Holds the address returned by the most recent customer search.
    ''' </summary>
    Dim adr As Adresse

    ''' <summary>
    ''' Opens the address search restricted to the customer group. On a hit, number, group and
    ''' search name are copied into the bound properties; when the search returns Nothing, number
    ''' and group become -1 and the name empty, which clears any earlier customer choice.
    ''' </summary>
    Private Sub ExecDoAdresseSuchen()
        adr = New Adresse
        adr = Adresse.Suchen(BelleTra.Adressen.Allgemein.AdrGruppe.Kunde)
        If adr IsNot Nothing Then
            AdrNummer = adr.Nummer
            AdrGruppe = adr.Gruppe
            KundenName = adr.SuchName
        Else
            AdrNummer = -1
            AdrGruppe = -1
            KundenName = ""
        End If
    End Sub

#Region "Initialisierung"

    ''' <summary>
    ''' Ermittelt Belegnummer und Kassennummer der ausgewählten Zeile
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub BelegNrExtrahieren()
        ' Reads BelegNr and KassenNr from the selected row through UtilInt.NZ. With no selected
        ' row both are reset to 0, so 0 in either property means no receipt is chosen.
        If AuswahlAktZeile IsNot Nothing Then
            AktBelegNr = UtilInt.NZ(AuswahlAktZeile("BelegNr"))
            KassenNrVomBeleg = UtilInt.NZ(AuswahlAktZeile("KassenNr"))
        Else
            KassenNrVomBeleg = 0
            AktBelegNr = 0
        End If
    End Sub


    ''' <summary>
    ''' Blendet alle Controls aus der Sicht-Bar aus.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ctrls_AlleAusblenden()
        ' Uses Hidden rather than Collapsed, so the panels keep their layout space while
        ' invisible.
        Me.ctrlTools_Drucken_Sichtbar = Visibility.Hidden
        Me.ctrlTools_Storno_Sichtbar = Visibility.Hidden
        Me.ctrlTools_ZahlArt_Sichtbar = Visibility.Hidden
        Me.ctrlTools_ListeDrucken_Sichtbar = Visibility.Hidden
        Me.ctrlTools_BonRueckgabe_Sichtbar = Visibility.Hidden
    End Sub

    ''' <summary>
    ''' Ermittelt welche Vorgangs-Change ist und setzt dementsprechend die Kontrolle sichtbar
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ctrlSichtbarsetzen()
        ' Starting from all panels hidden leaves exactly one panel visible for a known mode and
        ' none for any other value.
        ctrls_AlleAusblenden()
        ' Each mode sets its panel, its heading and two filters. Receipt printing, returns and
        ' list printing allow date entry (NurHeute False), while cancelling and changing the
        ' payment type are limited to today. Only receipt printing also lists cancelled receipts.
        Select Case Me.AufrufArt
            Case eAufrufArt_Tools.BonDrucken
                ctrlTools_Drucken_Sichtbar = Visibility.Visible
                ÜberschriftBelegeDrucken = "Belege drucken"
                NurHeute = False
                AuchStornierteAnzeigen = True
            Case eAufrufArt_Tools.BonRueckgabe
                ctrlTools_BonRueckgabe_Sichtbar = Visibility.Visible
                ÜberschriftBelegeDrucken = "Belege Rückgabe"
                NurHeute = False
                AuchStornierteAnzeigen = False
            Case eAufrufArt_Tools.Storno
                ctrlTools_Storno_Sichtbar = Visibility.Visible
                ÜberschriftBelegeDrucken = "Belege storno"
                NurHeute = True
                AuchStornierteAnzeigen = False
            Case eAufrufArt_Tools.ZahlartÄndern
                ctrlTools_ZahlArt_Sichtbar = Visibility.Visible
                ÜberschriftBelegeDrucken = "Belege Zahlart ändern"
                NurHeute = True
                AuchStornierteAnzeigen = False
            Case eAufrufArt_Tools.ListeDrucken
                ctrlTools_ListeDrucken_Sichtbar = Visibility.Visible
                ÜberschriftBelegeDrucken = "Liste Belege drucken"
                NurHeute = False
                AuchStornierteAnzeigen = False
        End Select
    End Sub

    ''' <summary>
    ''' Declared under a private name so the class can use PropertyChanged as the name of its helper
    ''' sub; the event still implements INotifyPropertyChanged.PropertyChanged.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Raises the interface event for the given property name. It is Friend, so other code in the
    ''' same assembly can raise notifications on this instance as well.
    ''' </summary>
    Friend Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

    ''' <summary>
    ''' Creates a new BelegeTools window bound to this instance and shows it without waiting for it
    ''' to close. ctrlSichtbarsetzen runs after Show and reapplies the current mode's panel, heading
    ''' and filters over whatever Init set.
    ''' </summary>
    Public Sub Start()
        Dim f As New BelegeTools
        f.DataContext = Me
        f.Show()
        ctrlSichtbarsetzen()
    End Sub

#Region "Subs / Function"
    Private Sub Init()
        objDrucken = New clsUIBelegeTools_Drucken(Me)
        objStorno = New clsUIBelegeTools_Storno(Me)
        objZahlArt = New clsUIBelegeTools_Zahlart(Me)
        ÜberschriftBelegeDrucken = "Bon xx"
        AlleKassen = False
        ' Loads the payment types once per instance from the global defaults.
        colZahlungsArt = VorgabenVerwalten.globalVorgaben.GetZahlungsArtCollection_Tabelle
    End Sub

#End Region

    Public Property objDrucken As clsUIBelegeTools_Drucken
    Public Property objStorno As clsUIBelegeTools_Storno
    Public Property objZahlArt As clsUIBelegeTools_Zahlart

    ''' <summary>
    ''' Applies the mode before Init, so ctrlSichtbarsetzen runs while objDrucken, objStorno,
    ''' objZahlArt and colZahlungsArt are still Nothing.
    ''' </summary>
    Public Sub New(Aufruf As eAufrufArt_Tools)
        AufrufArt = Aufruf
        Init()
    End Sub

    ''' <summary>
    ''' Runs Init first and then defaults to receipt printing, so in this constructor the mode
    ''' heading replaces the placeholder from Init.
    ''' </summary>
    Public Sub New()
        Init()
        AufrufArt = eAufrufArt_Tools.BonDrucken
    End Sub

#End Region

    ''' <summary>
    ''' Returns a new array on each read, naming the single column Bestellnummer.
    ''' </summary>
    Public ReadOnly Property SpaltenAusblenden As String()
        Get
            Dim LocalKonfLesen As Boolean = False
            Return New String() {"Bestellnummer"}
        End Get
    End Property

    'SichtBar_Belletra
    Public ReadOnly Property SichtBar_Belletra As System.Windows.Visibility
        Get
            Dim LocalKonfLesen As Boolean = True
            ' These flags are fixed: the Belletra part is always visible and the Evrovan part
            ' always hidden.
            Return Visibility.Visible
        End Get
    End Property

    Public ReadOnly Property SichtBar_Evrovan As System.Windows.Visibility
        Get
            Dim LocalKonfLesen As Boolean = False
            Return System.Windows.Visibility.Hidden
        End Get
    End Property

End Class
