' Shows the results of an article search in a grid and the details of one chosen article, and lets
' the user take articles into the basket of the owning search form. The parent sets the interface
' properties and calls StartSuche, which loads the shared ArtikelSuche object and has
' ArtikelSuchFenster_Evrovan fill grdArtikel. Clicking a row stores its HKZ, Bestellnr and
' Kurztext in fields, and DatenInFormAnzeigen, PreiseAnzeigen and TabsBesetzen then read those
' fields. Taking articles over marks rows of the ArtikelUGS table for this ProgID, and the owner
' then redraws its basket grid. Option Compare Text makes every string comparison here, such as
' Select Case on PreisArt and the tab names, ignore case.
Option Compare Text

Imports DatenHandling_Tools
Imports DatenDefs.ctlArtikel
Imports System.Web

Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Registry
Imports Quatero.Basis.IxmeTo
Imports Quatero.Controls

Imports Quatero.Basis.Vorgaben
Imports Quatero.Adressen.Allgemein
Imports Quatero.DatenHandling
Imports Quatero.Bo
Public Class Artikel_Suchen_Einzel
    Inherits EvrovanForm
    Implements IArtikel_Suchen_Unterform

#Region "Variablendeklaration"

    ''' <summary>
    ''' Reads and writes m_HKZ, the same field that a grid click overwrites, so after a click the
    ''' property returns the clicked row's HKZ, and StartSuche passes this value on to the search.
    ''' </summary>
    Public Property HKZ As String Implements IArtikel_Suchen_Unterform.HKZ
        Get
            Return m_HKZ
        End Get
        Set(ByVal value As String)
            m_HKZ = value
        End Set
    End Property

    ''' <summary>
    ''' Backed by m_NeuerSuchVorgang, which StartSuche copies into m_clsSuchen.NeuerSuchVorgang.
    ''' </summary>
    Public Property NeuerSuchvorgang As Boolean Implements IArtikel_Suchen_Unterform.NeuerSuchvorgang
        Get
            Return m_NeuerSuchVorgang
        End Get
        Set(ByVal value As Boolean)
            m_NeuerSuchVorgang = value
        End Set
    End Property

    Private WithEvents m_grdHändler As EvrovanHändlerGridView
    ''' <summary>
    ''' m_HKZ, together with m_SuchBestellnummer, identifies the current article for the record,
    ''' price, statistics, picture and sub-article lookups, so it must be set before any of those
    ''' run.
    ''' </summary>
    Dim m_HKZ, m_Warengruppe As String
#Region "Bindings der Datenbank"
    Private m_SqlRe_Artikel As SqlConnectResult
    ''' <summary>
    ''' Passed with the grid, navigator and binding source to ArtikelSuchFensterBesetzen by both
    ''' StartSuche and FensterInit.
    ''' </summary>
    Private m_dtArtikel As DataTable
    Private m_Anzeigeart As ArtikelSuche.AnzeigeArtArtikel

    Private m_NeuerSuchVorgang As Boolean
    ''' <summary>
    ''' True from the constructor until the end of Load, and NachArtikelSuchen does nothing while it
    ''' is set.
    ''' </summary>
    Private m_BeimLaden As Boolean
    Private m_SuchOptionen(7) As String
    Private m_MakroSucheAktiv As Boolean
    ''' <summary>
    ''' Set once in Load, and it limits the ArtikelUGS update in ArtikelInWarenkorbSchreiben to this
    ''' program's rows. The other basket updates read Globals.ProgID instead.
    ''' </summary>
    Private m_progId As String
    ''' <summary>
    ''' Kurztext of the last selected row, used as the query text for the Google/Amazon/Ebay/Wiki
    ''' searches.
    ''' </summary>
    Private m_InternetSuchBegriff As String
    Private m_SuchBestellnummer As String
    ''' <summary>
    ''' Filled only when DatenInFormAnzeigen finds a record, so it keeps the previous article's ID
    ''' if the lookup finds nothing.
    ''' </summary>
    Private m_ArtikelIdent As Long
#End Region
#Region "Übergabe von Parameter"
    ''' <summary>
    ''' Parent-supplied search settings. FreierSqlCode, ArtikelGridRefreshOhneSuche and
    ''' ErgebnisFiltern are reset at the end of every StartSuche, so they apply to one search only.
    ''' </summary>
    Property SucheZurück() As Boolean Implements IArtikel_Suchen_Unterform.SucheZurück
    Property GridsInSuchfensterAktualisieren() As ArtikelSuche.ArtikelSuchFenster_Evrovan.GridsInSuchFenster Implements IArtikel_Suchen_Unterform.GridsInSuchfensterAktualisieren
    Property Suchbegriff() As String Implements IArtikel_Suchen_Unterform.Suchbegriff
    Property MakroNummer() As String Implements IArtikel_Suchen_Unterform.MakroNummer
    Property FreierSqlCode() As String Implements IArtikel_Suchen_Unterform.FreierSqlCode
    Property MaxAnzahlArtikel() As Integer Implements IArtikel_Suchen_Unterform.MaxAnzahlArtikel
    Property ArtikelGridRefreshOhneSuche() As Boolean Implements IArtikel_Suchen_Unterform.ArtikelGridRefreshOhneSuche
    Property Lager() As Integer Implements IArtikel_Suchen_Unterform.Lager
    Property AlleHändler() As Boolean Implements IArtikel_Suchen_Unterform.AlleHändler

    Property EkPreiseAnzeigen() As Boolean Implements IArtikel_Suchen_Unterform.EkPreiseAnzeigen
    Property ErgebnisFiltern() As Boolean Implements IArtikel_Suchen_Unterform.ErgebnisFiltern
    Property MakroMengenMulti() As Integer Implements IArtikel_Suchen_Unterform.MakroMengenMulti
    Property HKZ_Filter() As String Implements IArtikel_Suchen_Unterform.HKZ_Filter
    Property ArtikelNummer_Filter() As String Implements IArtikel_Suchen_Unterform.ArtikelNummer_Filter
    Property BestellNummer_Filter() As String Implements IArtikel_Suchen_Unterform.BestellNummer_Filter
    Property PreisVon_Filter() As Double Implements IArtikel_Suchen_Unterform.PreisVon_Filter
    Property PreisBis_Filter() As Double Implements IArtikel_Suchen_Unterform.PreisBis_Filter
    Property EkVon_Filter() As Double Implements IArtikel_Suchen_Unterform.EkVon_Filter
    Property EKBis_Filter() As Double Implements IArtikel_Suchen_Unterform.EKBis_Filter
    Property Kurztext_Filter() As String Implements IArtikel_Suchen_Unterform.Kurztext_Filter
    Property Matchcode_Filter() As String Implements IArtikel_Suchen_Unterform.Matchcode_Filter
    Property RabattGr_Filter() As String Implements IArtikel_Suchen_Unterform.RabattGr_Filter
    Property WarenGruppe_Filter() As String Implements IArtikel_Suchen_Unterform.WarenGruppe_Filter
    Property ID_ArtikelDeepLink() As Long Implements IArtikel_Suchen_Unterform.ID_ArtikelDeepLink
    Property OkBeiClick() As Boolean Implements IArtikel_Suchen_Unterform.OkBeiClick
    Property DatenAufEinmalBereitstellen() As Boolean Implements IArtikel_Suchen_Unterform.DatenAufEinmalBereitstellen
    Property SuchIndex() As Integer Implements IArtikel_Suchen_Unterform.SuchIndex
    Property Verkauft_Filter() As Boolean Implements IArtikel_Suchen_Unterform.Verkauft_Filter
    Property Bestand_Filter() As Boolean Implements IArtikel_Suchen_Unterform.Bestand_Filter
    Property WhereBedingung() As String Implements IArtikel_Suchen_Unterform.WhereBedingung
    Property NurEinArtikelWählbar() As Boolean Implements IArtikel_Suchen_Unterform.NurEinArtikelWählbar

    Property VkZahlenAnzeigen() As Boolean Implements IArtikel_Suchen_Unterform.VkZahlenAnzeigen
    Property VonVkDatum() As Date Implements IArtikel_Suchen_Unterform.VonVkDatum
    Property BisVkDatum() As Date Implements IArtikel_Suchen_Unterform.BisVkDatum
#End Region

    ''' <summary>
    ''' Owning search form. It supplies the basket sort counter and the basket grid that is redrawn
    ''' after articles are taken over.
    ''' </summary>
    Private m_ArtikelSucheHaupt As Artikel_Suchen
    Private m_UGSID As Integer
    Private m_MouseDown As Boolean
    ''' <summary>
    ''' When True, Load skips FensterInit and the grid stays empty until the first StartSuche.
    ''' </summary>
    Private m_MitLeeremFormStarten As Boolean
    ''' <summary>
    ''' Kept for the life of the form so that SuchenStop can set the stop flag on the search
    ''' StartSuche is running. FensterInit builds its own separate instance.
    ''' </summary>
    Private m_clsSuchen As ArtikelSuche = New ArtikelSuche


#End Region

#Region "Subs"

    ''' <summary>
    ''' With NurHKZAbhängige True only the discount-group combo is refilled, and it uses the current
    ''' m_HKZ, so callers set m_HKZ first.
    ''' </summary>
    Private Sub DropDownsSetzen(ByVal NurHKZAbhängige As Boolean)
        'Es werden Daten für die Combos im Artikelbereich benötigt
        Dim clsFormControls As New Artikel_FormularControls
        If Not NurHKZAbhängige Then
            clsFormControls.HändlerComboSetzen(cboHKZ)
        End If
        clsFormControls.RabattGruppeComboSetzen(RabattGr, m_HKZ)
    End Sub

    ''' <summary>
    ''' Computes the prices for m_ArtikelIdent/m_HKZ/m_SuchBestellnummer. It colours labels from the
    ''' Brutto, Netto and Werks text boxes, so those must already hold the current article.
    ''' </summary>
    Private Sub PreiseAnzeigen()
        'Berechnung der Preise 
        Dim clsPreisBerechnung As New Daten.Preise

        clsPreisBerechnung.Ident = m_ArtikelIdent
        clsPreisBerechnung.Hkz = m_HKZ
        clsPreisBerechnung.BestellNr = m_SuchBestellnummer
        clsPreisBerechnung.ZuschlagsMultiAuchFuerListe = False
        clsPreisBerechnung.ArtikelPreis()


        'Anzeige
        EKMulti.Text = UtilDouble.NZ(clsPreisBerechnung.EkMulti, 1)
        ' If NumLeer judges the multiplier text empty, 1 is shown instead.
        If (UtilInt.NumLeer(EKMulti.Text)) Then EKMulti.Text = 1
        lblEK.Text = "Ek über " + UtilString.NZ(clsPreisBerechnung.PreisArt)
        EK.EvrovanText = UtilDouble.NZ(clsPreisBerechnung.EK, 0)
        ListenVk.EvrovanText = UtilDouble.NZ(clsPreisBerechnung.VK_Liste, 0)

        'Abhängig vom Preisfest die Anzeige:
        lblBrutto.BackColor = Color.Transparent
        lblNetto.BackColor = Color.Transparent
        lblWerks.BackColor = Color.Transparent
        lblEK.BackColor = Color.Transparent
        lblVkListe.BackColor = Color.Transparent
        ' Yellow marks the price basis and EK. Light blue marks the field the list price comes
        ' from when that field differs from the basis, checked in the order Brutto, Werks, Netto.
        ' Example: PreisArt "Netto", Brutto 0, Werks 12.5 gives a yellow lblNetto and lblEK and a
        ' light blue lblWerks and lblVkListe.
        Select Case clsPreisBerechnung.PreisArt
            Case "Brutto"
                lblBrutto.BackColor = Color.Yellow
                lblEK.BackColor = Color.Yellow
                If UtilDouble.NZ(Brutto.Text) <> 0 Then
                    lblVkListe.BackColor = Color.Yellow
                ElseIf UtilDouble.NZ(Werks.Text) <> 0 Then    'Wenn Brutto leer ist, dann nimmt man den Netto
                    lblWerks.BackColor = Color.LightBlue
                    lblVkListe.BackColor = Color.LightBlue
                ElseIf UtilDouble.NZ(Netto.Text) <> 0 Then
                    lblNetto.BackColor = Color.LightBlue
                    lblVkListe.BackColor = Color.LightBlue
                End If

            Case "Netto"
                lblNetto.BackColor = Color.Yellow
                lblEK.BackColor = Color.Yellow
                If UtilDouble.NZ(Brutto.Text) <> 0 Then
                    lblVkListe.BackColor = Color.LightBlue
                    lblBrutto.BackColor = Color.LightBlue
                ElseIf UtilDouble.NZ(Werks.Text) <> 0 Then
                    lblWerks.BackColor = Color.LightBlue
                    lblVkListe.BackColor = Color.LightBlue
                ElseIf UtilDouble.NZ(Netto.Text) <> 0 Then
                    lblVkListe.BackColor = Color.Yellow
                End If

            Case "Werks"
                lblWerks.BackColor = Color.Yellow
                lblEK.BackColor = Color.Yellow
                If UtilDouble.NZ(Brutto.Text) <> 0 Then
                    lblVkListe.BackColor = Color.LightBlue
                    lblBrutto.BackColor = Color.LightBlue
                ElseIf UtilDouble.NZ(Werks.Text) <> 0 Then
                    lblVkListe.BackColor = Color.Yellow
                ElseIf UtilDouble.NZ(Netto.Text) <> 0 Then
                    lblNetto.BackColor = Color.LightBlue
                    lblVkListe.BackColor = Color.LightBlue
                End If
        End Select

        ' The EK fields are hidden or shown on every price refresh, following the EkPreiseAnzeigen
        ' property.
        EkFelderSichtbarSetzen(EkPreiseAnzeigen)
    End Sub

    ''' <summary>
    ''' A True request is lowered to False when the global defaults forbid EK prices, so the global
    ''' setting always wins over the caller.
    ''' </summary>
    Private Sub EkFelderSichtbarSetzen(ByVal Sichtbar As Boolean)
        If Sichtbar And VorgabenVerwalten.globalVorgaben.EKPreiseAnzeigen = False Then
            Sichtbar = False
        End If
        lblEkMulti.Visible = Sichtbar
        lblEK.Visible = Sichtbar
        EK.Visible = Sichtbar
        EKMulti.Visible = Sichtbar
        ekfest.Visible = Sichtbar
        lblRabattGruppe.Visible = Sichtbar
        RabattGr.Visible = Sichtbar
        bezRabattGruppenBezeichnung.Visible = Sichtbar
        bezRabatt.Visible = Sichtbar
        EKMulti.Visible = Sichtbar
        lblEkfest.Visible = Sichtbar
        Netto.Visible = Sichtbar
        Werks.Visible = Sichtbar
        lblNetto.Visible = Sichtbar
        lblWerks.Visible = Sichtbar
    End Sub

    ''' <summary>
    ''' Looks up the current HKZ/Bestellnummer with an equality search on the global UGS data and
    ''' fills the input fields from the first match. With no match the fields keep the previous
    ''' article's values.
    ''' </summary>
    Private Sub DatenInFormAnzeigen()

        Dim clsSatzSVA As New ArtikelSatzVerarbeiten
        clsSatzSVA.HKZ = m_HKZ
        clsSatzSVA.BestellNr = m_SuchBestellnummer
        'Langtext lesen
        clsSatzSVA.LangTextLesen = True
        'Einkauf berechnen
        clsSatzSVA.EinkaufBerechnen = False
        'DatenSource ist die globale UGS
        clsSatzSVA.DatenSourceFürOpenFestlegen = Sätze.DatenSourceBeimLesen.Artikel_UGS
        'Alle Artikel mit der Bestellnummer holen
        If clsSatzSVA.OpenTabelleForBestellNummerSuche("=") > 0 Then
            ' Only the first matching record is shown, even if several share the Bestellnummer.
            clsSatzSVA.ReadFirst()
            m_ArtikelIdent = clsSatzSVA.m_ArtikelSatz.ArtikelID
            cboHKZ.Text = clsSatzSVA.m_ArtikelSatz.HKZ
            BestellNr.Text = clsSatzSVA.m_ArtikelSatz.BestellNr
            Artikelnummer.Text = clsSatzSVA.m_ArtikelSatz.ArtikelNummer
            MatchCode.Text = clsSatzSVA.m_ArtikelSatz.Matchcode
            Text1.Text = clsSatzSVA.m_ArtikelSatz.Text1
            Text2.Text = clsSatzSVA.m_ArtikelSatz.Text2
            Text3.Text = clsSatzSVA.m_ArtikelSatz.Text3
            Brutto.EvrovanText = UtilDouble.NZ(clsSatzSVA.m_ArtikelSatz.Brutto, 0)
            Netto.EvrovanText = UtilDouble.NZ(clsSatzSVA.m_ArtikelSatz.Netto, 0)
            Werks.EvrovanText = UtilDouble.NZ(clsSatzSVA.m_ArtikelSatz.Werkspreis, 0)

            'Funktioniert nicht immer ... also 2x Anwenden
            RabattGr.Text = Nothing
            RabattGr.Text = UtilString.NZ(clsSatzSVA.m_ArtikelSatz.RabattGr, "")
            RevNummer.Text = UtilString.NZ(clsSatzSVA.m_ArtikelSatz.ReferenzNummer, "")

            Langtext.Text = UtilString.NZ(clsSatzSVA.m_ArtikelSatz.Langtext)
            ' Runs after Brutto/Netto/Werks are filled, because the price colouring reads those
            ' text boxes.
            PreiseAnzeigen()
            ' The visible tab is refreshed for the new article. The other tabs load when they are
            ' clicked.
            TabsBesetzen()

        End If
        clsSatzSVA = Nothing
    End Sub

    ''' <summary>
    ''' Load overwrites any EkPreiseAnzeigen value assigned earlier with the global default, and it
    ''' resets ErgebnisFiltern.
    ''' </summary>
    Private Sub Artikel_Suchen_Einzel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        m_progId = SharedFunktionen.GetProgId()

        'Defaults
        ErgebnisFiltern = False
        EkPreiseAnzeigen = VorgabenVerwalten.globalVorgaben.EKPreiseAnzeigen

        ' Fills the grid with the default listing unless the form was created to start empty.
        If m_MitLeeremFormStarten = False Then
            FensterInit()
        End If


        m_BeimLaden = False

    End Sub

    Private Sub ArtikelUGSDatenSpeichern()

    End Sub

    ''' <summary>
    ''' Only sets the flag on the shared search object. StartSuche clears the flag again at its
    ''' start, so a stop cannot carry over to the next search.
    ''' </summary>
    Public Sub SuchenStop() Implements IArtikel_Suchen_Unterform.SuchenStop
        'Stoppt die aktuell laufende Suche
        m_clsSuchen.ArtikelSuchenStoppen = True
    End Sub

    ''' <summary>
    ''' True only when the HKZ filter is empty and neither the stock filter nor the sold filter is
    ''' set.
    ''' </summary>
    Private Function KeinWichtigerFilterGesetzt() As Boolean
        KeinWichtigerFilterGesetzt = (UtilString.IsStringLeer(HKZ_Filter) AndAlso UtilBool.NZ(Bestand_Filter, False) = False AndAlso UtilBool.NZ(Verkauft_Filter, False) = False)
    End Function

    ''' <summary>
    ''' Without filters, search term, macro number, free SQL or a refresh request, it falls back to
    ''' the default listing of FensterInit instead of searching.
    ''' </summary>
    Public Sub StartSuche() Implements IArtikel_Suchen_Unterform.StartSuche
        'Je nachdem, ob es eine Anzeige ohne Suche gibt 
        If KeinWichtigerFilterGesetzt() AndAlso UtilString.IsStringLeer(Suchbegriff) AndAlso UtilString.IsStringLeer(MakroNummer) AndAlso UtilString.IsStringLeer(FreierSqlCode) AndAlso ArtikelGridRefreshOhneSuche = False Then
            FensterInit()
            Exit Sub
        End If

        Dim clsArtFenster As ArtikelSuche.ArtikelSuchFenster_Evrovan = New ArtikelSuche.ArtikelSuchFenster_Evrovan(m_clsSuchen)
        ' DoEvents lets the wait cursor appear before the search blocks the UI thread.
        Cursor = Cursors.WaitCursor
        Application.DoEvents()

        'Für die Suche relevanten Felder belegen
        m_clsSuchen.SuchIndex = CType(SuchIndex, ArtikelSuche.SuchIndexe)
        m_clsSuchen.DatenAufEinmalBereitstellen = DatenAufEinmalBereitstellen
        m_clsSuchen.ArtikelSuchenStoppen = False 'Loopdurchgang verhindern
        m_clsSuchen.LagerNummer = UtilInt.NZ(Lager, 0)
        m_clsSuchen.EkPreiseAnzeigen = EkPreiseAnzeigen
        m_clsSuchen.HKZ = UtilString.NZ(m_HKZ)
        m_clsSuchen.NeuerSuchVorgang = m_NeuerSuchVorgang
        m_clsSuchen.ZurückBlättern = SucheZurück
        m_clsSuchen.AnzeigeArt = 0

        'Alle Händler / Nicht alle Händler
        m_clsSuchen.AlleHändler = AlleHändler

        ' The search term and the macro number both go to the search object, and MaxAnzahlArtikel
        ' sets the row limit the search class checks.
        m_clsSuchen.SuchBegriff = Suchbegriff

        m_clsSuchen.MakroNummer = MakroNummer
        m_clsSuchen.AbAktuelledieNaechsten100 = False

        'Erweiterte Suche alle anzeigen
        clsArtFenster.AlleAnzeigen = False

        'Anzahl der Suchanzeige wird in der Klasse geprüft
        m_clsSuchen.MaxAnzahlArtikel = MaxAnzahlArtikel

        'Ergebnis Filtern
        m_clsSuchen.SuchErgebnisFiltern = CStr(ErgebnisFiltern)

        'Multiselektion
        m_clsSuchen.MakroMengenMulti = MakroMengenMulti


        m_clsSuchen.ArtikelSuchenBeiEingabe = False

        'Die Suchbedingungen für die Suchklasse setzen
        FilterUndBedinungenSetzen(m_clsSuchen)

        'Anzeige für Vkzahlen
        clsArtFenster.VKZahlenAnzeigen = VkZahlenAnzeigen
        'VK Datum lassen
        clsArtFenster.VonVkDatum = VonVkDatum
        clsArtFenster.BisVkDatum = BisVkDatum
        'Übergabe des Suchergebnisses an das Form zurückgeben
        clsArtFenster.ArtikelSuchFensterBesetzen(grdArtikel, bNavArtikel, BS_Artikel, m_dtArtikel)

        'Neue Suchvorgaben erst nach Aufruf sichern
        ErgebnisFiltern = False
        m_MakroSucheAktiv = False
        Refresh()
        Cursor = Cursors.Default

        'Einmaliges aufbauen setzen
        FreierSqlCode = ""
        ArtikelGridRefreshOhneSuche = False

    End Sub

    ''' <summary>
    ''' An empty grid gives "0". Otherwise the level is taken from the first row only, whatever row
    ''' is selected.
    ''' </summary>
    Public Function SuchEbeneAusGridlesen() As String Implements IArtikel_Suchen_Unterform.SuchEbeneAusGridlesen


        If grdArtikel.Rows.Count > 0 Then
            Return UtilString.NZ(grdArtikel.Rows(0).Cells("Ebene").Value, "5")
        Else
            Return "0"
        End If
    End Function

    ''' <summary>
    ''' Reads BestellNr.Text from the form, so it shows sub-articles of whatever DatenInFormAnzeigen
    ''' last displayed.
    ''' </summary>
    Private Sub grdUnterArtikelSetzen()
        Dim clsArtCtrls As New Artikel_FormularControls.ArtikelControls
        clsArtCtrls.HKZ = m_HKZ
        clsArtCtrls.BestellNummer = BestellNr.Text
        clsArtCtrls.grdUnterArtikelSetzen(grdUnterArtikel)
    End Sub
    ''' <summary>
    ''' Uses RevNummer.Text, which DatenInFormAnzeigen fills from the record's ReferenzNummer.
    ''' </summary>
    Private Sub grdReferenzenSetzen()
        Dim clsArtCtrls As New Artikel_FormularControls.ArtikelControls
        clsArtCtrls.HKZ = m_HKZ
        clsArtCtrls.ReferenzNummer = RevNummer.Text
        clsArtCtrls.grdReferenzenSetzen(grdReferenzen)
    End Sub
    ''' <summary>
    ''' Sales history for the current article over the last 360*3 = 1080 days up to now. Address
    ''' group and customer number are passed as -1.
    ''' </summary>
    Private Sub grdVkHistorySetzen()

        Dim clsKlasse = New Daten.Statisik
        'Defaults
        clsKlasse.VonAdrGruppe = -1
        clsKlasse.KundenNummer = -1
        clsKlasse.VonDatum = DateAdd(DateInterval.Day, -360 * 3, Now)
        clsKlasse.BisDatum = Now
        clsKlasse.Ident = m_ArtikelIdent
        clsKlasse.Hkz = m_HKZ
        clsKlasse.BestellNr = m_SuchBestellnummer

        clsKlasse.StatistikGridSetzen_Finder(grdVkHistory, TopSummen)
    End Sub
    ''' <summary>
    ''' Uses the pictures subform the constructor creates.
    ''' </summary>
    Private Sub BilderAnzeigen(ByVal strHKZ As String, ByVal strBestellNr As String)
        Dim frmBilder As Artikel_Bilder = hldArtikel_Bilder.SubForm
        frmBilder.grdBilderSetzen(strHKZ, strBestellNr)
    End Sub

    ''' <summary>
    ''' Only the selected tab is loaded, which keeps clicks cheap. Errors show as a message box
    ''' instead of reaching the caller.
    ''' </summary>
    Private Sub TabsBesetzen()
        'Hier werden die Tabs einzeln besetzt
        Try
            If Tabs.SelectedTab.Name = "TabPreise" Then PreiseAnzeigen()

            If Tabs.SelectedTab.Name = "TabStatistik" Then grdVkHistorySetzen()
            If Tabs.SelectedTab.Name = "TabReferenzen" Then grdReferenzenSetzen()
            If Tabs.SelectedTab.Name = "TabUnterartikel" Then grdUnterArtikelSetzen()
            If Tabs.SelectedTab.Name = "TabBilder" Then BilderAnzeigen(m_HKZ, m_SuchBestellnummer)
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try


    End Sub
    ''' <summary>
    ''' Copies every filter property onto the given search object. StartSuche and FensterInit share
    ''' it, so both searches filter the same way.
    ''' </summary>
    Private Sub FilterUndBedinungenSetzen(ByRef clsArtSuchFenster As ArtikelSuche)
        'Suchparameter setzen
        clsArtSuchFenster.FreieSuchAbfrage = FreierSqlCode
        clsArtSuchFenster.Filter_HKZ = UtilString.NZ(HKZ_Filter)
        clsArtSuchFenster.Filter_ArtikelNr = UtilString.NZ(ArtikelNummer_Filter)
        clsArtSuchFenster.Filter_BestellNr = UtilString.NZ(BestellNummer_Filter)
        clsArtSuchFenster.Filter_VonPreis = UtilDouble.NZ(PreisVon_Filter)
        clsArtSuchFenster.Filter_BisPreis = UtilDouble.NZ(PreisBis_Filter)
        clsArtSuchFenster.Filter_VonEk = UtilDouble.NZ(EkVon_Filter)
        clsArtSuchFenster.Filter_BisEk = UtilDouble.NZ(EKBis_Filter)
        clsArtSuchFenster.Filter_Kurztext = UtilString.NZ(Kurztext_Filter)
        clsArtSuchFenster.Filter_Matchcode = UtilString.NZ(Matchcode_Filter)
        clsArtSuchFenster.Filter_Rabattgruppe = UtilString.NZ(RabattGr_Filter)
        clsArtSuchFenster.Filter_Warengruppe = UtilString.NZ(WarenGruppe_Filter)
        clsArtSuchFenster.Filter_Verkauft = UtilBool.NZ(Verkauft_Filter)
        clsArtSuchFenster.Filter_Bestand = UtilBool.NZ(Bestand_Filter)
        clsArtSuchFenster.WhereBedingung = UtilString.NZ(WhereBedingung)

    End Sub

    ''' <summary>
    ''' Default listing: the global default dealer, all dealers, an empty search term and
    ''' AbAktuelledieNaechsten100 on. It then selects the first row and shows its details, as a
    ''' click would.
    ''' </summary>
    Private Sub FensterInit()
        Dim clsArtikelSuchen As New ArtikelSuche
        Dim clsSuchfenser As ArtikelSuche.ArtikelSuchFenster_Evrovan = New ArtikelSuche.ArtikelSuchFenster_Evrovan(clsArtikelSuchen)
        'Defaultkeinstring bei Startup
        clsArtikelSuchen.HKZ = VorgabenVerwalten.globalVorgaben.SuchHändler
        clsArtikelSuchen.AlleHändler = True
        clsArtikelSuchen.AbAktuelledieNaechsten100 = True
        clsArtikelSuchen.SuchBegriff = ""
        clsArtikelSuchen.EkPreiseAnzeigen = EkPreiseAnzeigen
        clsSuchfenser.VKZahlenAnzeigen = VkZahlenAnzeigen
        clsSuchfenser.VonVkDatum = VonVkDatum
        clsSuchfenser.BisVkDatum = BisVkDatum
        FilterUndBedinungenSetzen(clsArtikelSuchen)
        clsSuchfenser.ArtikelSuchFensterBesetzen(grdArtikel, bNavArtikel, BS_Artikel, m_dtArtikel)
        ' Sets the same fields in the same order as grdArtikel_MouseDown: HKZ first, because
        ' DropDownsSetzen and DatenInFormAnzeigen depend on it.
        If grdArtikel.RowCount > 0 Then
            grdArtikel.Rows.Item(0).Selected = True
            m_HKZ = grdArtikel.SelectedRows(0).Cells("HKZ").Value
            DropDownsSetzen(True)
            m_InternetSuchBegriff = grdArtikel.SelectedRows(0).Cells("Kurztext").Value
            m_SuchBestellnummer = grdArtikel.SelectedRows(0).Cells("Bestellnr").Value
            DatenInFormAnzeigen()
        End If
    End Sub

    Public Sub New(ByVal ArtikelSucheHaupt As Artikel_Suchen, ByVal MitLeeremFormStarten As Boolean)

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_ArtikelSucheHaupt = ArtikelSucheHaupt
        ' Blocks NachArtikelSuchen until Load has finished.
        m_BeimLaden = True
        m_MitLeeremFormStarten = MitLeeremFormStarten

        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(grdArtikel)

        ' Created here so that BilderAnzeigen always finds a subform.
        hldArtikel_Bilder.SubForm = New Artikel_Bilder
    End Sub

#End Region

#Region "Suchfunktionen"

    ''' <summary>
    ''' Takes the HKZ from the first selected grid row and picks an access record whose user,
    ''' password and customer number are all non-empty. It then opens the deep link for the current
    ''' Bestellnummer. A row must be selected.
    ''' </summary>
    Protected Sub popUp_SuchenDeepLink_Click(ByVal sender As Object, ByVal e As EventArgs)
        'Wenn ein Eintrag sowohl Internet als auch sonst ist, dann ist ohne Händler keine Suche möglich:
        Dim clsFormControls As New Artikel_FormularControls

        Dim clsArtDeepLink As New Artikel_WebService
        Dim clsArtDeepLinkDaten As New Artikel_WebService.ArtikelDeepLink(clsArtDeepLink)
        clsArtDeepLink.HKZ = grdArtikel.SelectedRows(0).Cells("HKZ").Value
        ID_ArtikelDeepLink = clsArtDeepLink.GetDeepLink_ID("Benutzer<>'' AND Passwort<>'' AND Kundennummer<>''", False)
        clsArtDeepLink.ZugangsDatenLesen(ID_ArtikelDeepLink)
        clsArtDeepLinkDaten.BestellNummer = m_SuchBestellnummer
        clsArtDeepLinkDaten.EvrovanService_ArtikelDeepLink()

    End Sub

    ''' <summary>
    ''' Starts a search with the given provider name and the Kurztext of the last selected row.
    ''' </summary>
    Private Sub InternetSucheAufbauen(ByVal SuchAnbieter As String)
        Dim clsInternet As New Quatero.Basis.Internet
        clsInternet.SuchAnbieter = SuchAnbieter
        clsInternet.InternetSuchBegriff = m_InternetSuchBegriff
        clsInternet.InternetSucheStart()
    End Sub

    Protected Sub popUp_SuchenGoogle_Click(ByVal sender As Object, ByVal e As EventArgs)
        InternetSucheAufbauen("Google")
    End Sub

    Protected Sub popUp_SuchenAmazon_Click(ByVal sender As Object, ByVal e As EventArgs)
        InternetSucheAufbauen("Amazon")
    End Sub
    Protected Sub popUp_SuchenEbay_Click(ByVal sender As Object, ByVal e As EventArgs)
        InternetSucheAufbauen("Ebay")
    End Sub

    Protected Sub popUp_SuchenWiki_Click(ByVal sender As Object, ByVal e As EventArgs)
        InternetSucheAufbauen("Wiki")
    End Sub

    ''' <summary>
    ''' Searches again across all dealers without a macro. m_NeuerSuchVorgang stays True only for
    ''' the duration of this one StartSuche call.
    ''' </summary>
    Private Sub NachArtikelSuchen()
        If Not m_BeimLaden Then
            m_MakroSucheAktiv = False
            AlleHändler = True
            m_NeuerSuchVorgang = True
            MakroNummer = ""
            StartSuche()
            m_NeuerSuchVorgang = False
        End If

    End Sub

#End Region

#Region "GridActions"

    ''' <summary>
    ''' Data rows only (RowIndex -1 is the header), and the second column gets a silver background.
    ''' </summary>
    Private Sub grdArtikel_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles grdArtikel.CellPainting
        If e.RowIndex >= 0 Then
            If e.ColumnIndex = 1 Then
                e.CellStyle.BackColor = Color.Silver
            End If
        End If
    End Sub


    Protected Sub popUp_ArtikelAnzeigen_Click(ByVal sender As Object, ByVal e As EventArgs)

    End Sub
    ''' <summary>
    ''' Rows with a null ID are skipped. Each written row takes the next basket counter value as
    ''' Sortierung, so the basket keeps the order of takeover. A failing row shows its error and the
    ''' loop goes on.
    ''' </summary>
    Private Sub ArtikelInWarenkorbSchreiben(ByVal row As System.Windows.Forms.DataGridViewRow)
        If row.Cells("ID").Value IsNot Nothing Then
            Dim sqlRu As New SqlShortUpdate("ArtikelUGS", "ProgID='" + Replace(m_progId, "'", "''") + "' AND ID=" & UtilInt.NZ(row.Cells("ID").Value))
            Try
                m_ArtikelSucheHaupt.IncSortWarenkorb()
                sqlRu.AddFeldWithValue("Uebernehmen", 1)
                sqlRu.AddFeldWithValue("Sortierung", m_ArtikelSucheHaupt.SortWarenkorb)
                sqlRu.Execute()
            Catch ex As Exception
                MsgBox(ex.ToString())
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Marks all rows or only the selected ones, then redraws the owner's basket grid once at the
    ''' end.
    ''' </summary>
    Private Sub ArtikelInDenWarenkorb(Optional ByVal NurSelektierte As Boolean = False)

        If Not NurSelektierte Then
            For Each row As DataGridViewRow In grdArtikel.Rows
                ArtikelInWarenkorbSchreiben(row)
            Next
        Else
            For Each row As DataGridViewRow In grdArtikel.Rows
                If row.Selected Then ArtikelInWarenkorbSchreiben(row)
            Next
        End If

        m_ArtikelSucheHaupt.grdArtikelWarenkorbSetzen()

    End Sub


    Protected Sub popUp_SelektierteAuswählen_Click(ByVal sender As Object, ByVal e As EventArgs)
        ArtikelInDenWarenkorb(True)
    End Sub

    Protected Sub popUp_AlleAuswählen_Click(ByVal sender As Object, ByVal e As EventArgs)
        ArtikelInDenWarenkorb(False)
    End Sub

    Protected Sub popUp_EinenAuswählen_Click(ByVal sender As Object, ByVal e As EventArgs)
        AktuellenArtikelÜbernehmen()
    End Sub

    ''' <summary>
    ''' Clears Uebernehmen and Menge for all rows of this ProgID. It sets
    ''' ArtikelGridRefreshOhneSuche so that StartSuche rebuilds the grid even without search
    ''' criteria instead of falling back to FensterInit.
    ''' </summary>
    Protected Sub popUp_KeinenAuswählen_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim gClsBasiKlasse As New Quatero.Basis.Globals
        Dim Sql = "UPDATE ArtikelUGS SET Uebernehmen=0, Menge=0 WHERE ArtikelUGS.ProgID='" + Replace(gClsBasiKlasse.ProgID, "'", "''") + "'"
        DatenHandling_Tools.SqlConnector.RunSql(Sql)
        ArtikelGridRefreshOhneSuche = True
        StartSuche()
    End Sub


    ''' <summary>
    ''' Any mouse button first selects the row under the pointer and loads its details, and only
    ''' then runs the button-specific action.
    ''' </summary>
    Private Sub grdArtikel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdArtikel.MouseDown
        Dim intSpalte As Integer = grdArtikel.HitTest(e.X, e.Y).ColumnIndex
        Dim intZeile As Integer = grdArtikel.HitTest(e.X, e.Y).RowIndex

        If intZeile >= 0 Then
            grdArtikel.Rows(intZeile).Selected = True
            m_HKZ = grdArtikel.SelectedRows(0).Cells("HKZ").Value
            DropDownsSetzen(True)
            m_InternetSuchBegriff = grdArtikel.SelectedRows(0).Cells("Kurztext").Value
            m_SuchBestellnummer = grdArtikel.SelectedRows(0).Cells("Bestellnr").Value
            m_UGSID = grdArtikel.SelectedRows(0).Cells("ID").Value

            DatenInFormAnzeigen()  'Im Einzel- Modus immer die Daten in die Eingabefelder setzen

            If e.Button = Windows.Forms.MouseButtons.Left Then
                'Drag 'n Drop
                If e.Clicks = 2 Then
                    Exit Sub
                End If
                Dim hti As DataGridView.HitTestInfo = grdArtikel.HitTest(e.X, e.Y)
                If hti.RowIndex >= 0 AndAlso grdArtikel.SelectedRows.Count > 0 Then
                    Dim strArtikelID As String
                    strArtikelID = UtilInt.NZ(grdArtikel.SelectedRows(0).Cells("ID").Value)
                    ' The drag data is the row ID as a string, copied to the drop target.
                    grdArtikel.DoDragDrop(strArtikelID, Windows.Forms.DragDropEffects.Copy)
                End If
            ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
                'PopUp
                Dim objPopUp As New Quatero.Basis.Forms.PopUp(Me)
                ' The "alle" and "selektierte" items receive Not NurEinArtikelWählbar as an extra
                ' argument, which ties them to the multi-selection mode.
                objPopUp.AddItem("Artikel anzeigen", "suchen", AddressOf popUp_ArtikelAnzeigen_Click)
                objPopUp.AddItem("alle Artikel übernehmen", "", AddressOf popUp_AlleAuswählen_Click, Not NurEinArtikelWählbar)
                objPopUp.AddItem("aktuellen Artikel übernehmen", "", AddressOf popUp_EinenAuswählen_Click)
                objPopUp.AddItem("selektierte Artikel übernehmen", "", AddressOf popUp_SelektierteAuswählen_Click, Not NurEinArtikelWählbar)
                objPopUp.AddItemSeperator()
                objPopUp.AddItem("Online (Artikel Deeplink)", "suchen", AddressOf popUp_SuchenDeepLink_Click)

                objPopUp.AddItemSeperator()
                objPopUp.AddItem("Google", "", AddressOf popUp_SuchenGoogle_Click)
                objPopUp.AddItem("Amazon", "", AddressOf popUp_SuchenAmazon_Click)
                objPopUp.AddItem("Ebay", "", AddressOf popUp_SuchenEbay_Click)
                objPopUp.AddItem("Wiki", "", AddressOf popUp_SuchenWiki_Click)
                objPopUp.AddItemSeperator()
                objPopUp.Show()

            End If
        End If


    End Sub

    Private Sub grdArtikel_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdArtikel.Leave

    End Sub

#End Region

#Region "TubControlActions"
    Private Sub Tabs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tabs.Click
        TabsBesetzen()
    End Sub

#End Region

#Region "AktuellenArtikelübernehmen"
    ''' <summary>
    ''' In single-choice mode the takeover is refused once the owner's basket grid holds any row.
    ''' Otherwise each selected row gets its own increasing Sortierung.
    ''' </summary>
    Private Sub AktuellenArtikelÜbernehmen()
        If NurEinArtikelWählbar AndAlso m_ArtikelSucheHaupt.grdArtikelÜbernehmen.RowCount > 0 Then
            EvrovanMsgBox.Show("Bei der kleinen Suche können Sie nur einen Artikel Übernehmen", EvrovanMsgBoxStyle.ButtonOKOnly)
            Exit Sub
        End If


        Dim gClsBasiKlasse As New Quatero.Basis.Globals
        For Each row As DataGridViewRow In grdArtikel.SelectedRows

            m_ArtikelSucheHaupt.IncSortWarenkorb()
            ' The ProgID's quotes are doubled before it is placed in the SQL text, and the ID goes
            ' through UtilInt.NZ before CStr.
            Dim str As String = "UPDATE ArtikelUGS SET Uebernehmen=1, Sortierung=" + CStr(m_ArtikelSucheHaupt.SortWarenkorb) + " WHERE ArtikelUGS.ProgID='" + Replace(gClsBasiKlasse.ProgID, "'", "''") + "' AND ID=" + CStr(UtilInt.NZ(row.Cells("ID").Value))
            DatenHandling_Tools.SqlConnector.RunSql(str)
        Next


        m_ArtikelSucheHaupt.grdArtikelWarenkorbSetzen()
    End Sub

#End Region


    ''' <summary>
    ''' Selects the double-clicked row and takes it over. The row's details were already loaded by
    ''' the preceding MouseDown.
    ''' </summary>
    Private Sub grdArtikel_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdArtikel.CellDoubleClick
        Dim i As Int32 = e.RowIndex
        If i >= 0 Then
            grdArtikel.Rows(i).Selected = True
            m_UGSID = UtilInt.NZ(grdArtikel.SelectedRows(0).Cells("ID").Value)
            AktuellenArtikelÜbernehmen()
        End If

    End Sub
End Class
