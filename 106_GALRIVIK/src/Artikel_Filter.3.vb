' Builds the article filter form, whose criteria panel is rebuilt for each search source
' (FilterModus). The constructor fills the search-index combo from one region-specific list, and
' Load creates fresh criteria objects, picks the general mode and attaches the shared
' search-string object. SelectFilter runs a fixed sequence: it moves every panel control back onto
' the form, resets the tab counter, and calls a mode-specific setter that re-adds label/input
' pairs to FlowPanelKrit in tab order through getTabIndex. Text boxes left on the form are then
' cleared and the keyword is rebuilt, while the main form's search text is kept.
Imports System.Windows.Forms
Imports Quatero.Basis.Forms


Partial Public Class Artikel_Filter : Inherits EvrovanForm

    Private objUtil As New clsUtils
    ''' <summary>
    ''' Field initializers run in declaration order, so objUtil already exists here. Load replaces
    ''' this instance with ObjectHandler.propSuchString, so after Load the form works on that shared
    ''' object.
    ''' </summary>
    Private objSuchString As New clsSuchString(objUtil)
    ''' <summary>
    ''' Next tab index that getTabIndex hands out; ResetTabIndex sets it back to 0 before each
    ''' layout.
    ''' </summary>
    Private curTabIndex As Integer = 0
    Public SortierungAufsteigend As Boolean = True
    Private objStrings As New clsString
    Private objEAN As New clsEAN

    ''' <summary>
    ''' Each index list begins with an empty entry, so the combo box's first item is blank. The
    ''' constructor loads only the list for the configured region.
    ''' </summary>
    Private amazon_us_indizes() As String = {"", "All", "Apparel", "Appliances", "ArtsAndCrafts", "Automotive", "Baby", "Beauty", "Blended", "Books", "Classical", "DigitalMusic", "DVD", "Electronics", "Grocery", "HealthPersonalCare", "HomeGarden", "Industrial", "Jewelry", "KindleStore", "Kitchen", "Magazines", "Miscellaneous", "MobileApps", "MP3Downloads", "Music", "MusicalInstruments", "OfficeProducts", "OutdoorLiving", "PCHardware", "PetSupplies", "Photo", "Shoes", "Software", "SportingGoods", "Tools", "Toys", "UnboxVideo", "VHS", "Video", "VideoGames", "Watches", "Wireless", "WirelessAccessories"}
    Private amazon_uk_indizes() As String = {"", "All", "Apparel", "Automotive", "Baby", "Beauty", "Blended", "Books", "Classical", "DVD", "Electronics", "Grocery", "HealthPersonalCare", "HomeGarden", "Jewelry", "Kitchen", "Lighting", "MP3Downloads", "Music", "MusicalInstruments", "MusicTracks", "OfficeProducts", "OutdoorLiving", "Outlet", "Shoes", "Software", "SoftwareVideoGames", "Toys", "VHS", "Video", "VideoGames", "Watches"}
    Private amazon_fr_indizes() As String = {"", "All", "Apparel", "Baby", "Beauty", "Blended", "Books", "Classical", "DVD", "Electronics", "ForeignBooks", "HealthPersonalCare", "Jewelry", "Kitchen", "Lighting", "MP3Downloads", "Music", "MusicalInstruments", "MusicTracks", "OfficeProducts", "Outlet", "Shoes", "Software", "SoftwareVideoGames", "VHS", "Video", "VideoGames", "Watches"}
    Private amazon_de_indizes() As String = {"", "All", "Apparel", "Automotive", "Baby", "Blended", "Beauty", "Books", "Classical", "DVD", "Electronics", "ForeignBooks", "Grocery", "HealthPersonalCare", "HomeGarden", "Jewelry", "Kitchen", "Lighting", "Magazines", "MP3Downloads", "Music", "MusicalInstruments", "MusicTracks", "OfficeProducts", "OutdoorLiving", "Outlet", "PCHardware", "Photo", "Software", "SoftwareVideoGames", "SportingGoods", "Tools", "Toys", "VHS", "Video", "VideoGames", "Watches"}
    Private amazon_it_indizes() As String = {"", "All", "Books", "DVD", "Electronics", "ForeignBooks", "Garden", "Kitchen", "Music", "Shoes", "Software", "Toys", "VideoGames", "Watches"}

    Sub New()
        InitializeComponent()

        ' For a region without a Case below, the combo stays empty after this Clear.
        SearchIndex_Filter.Items.Clear()

        Select Case ObjectHandler.Grunddaten.AmazonZugang.Region
            Case AmazonRegion.USA
                For i = 0 To amazon_us_indizes.Length - 1
                    SearchIndex_Filter.Items.Add(amazon_us_indizes(i))
                Next
            Case AmazonRegion.UK
                For i = 0 To amazon_uk_indizes.Length - 1
                    SearchIndex_Filter.Items.Add(amazon_uk_indizes(i))
                Next
            Case AmazonRegion.Frankreich
                For i = 0 To amazon_fr_indizes.Length - 1
                    SearchIndex_Filter.Items.Add(amazon_fr_indizes(i))
                Next
            Case AmazonRegion.Deutschland
                For i = 0 To amazon_de_indizes.Length - 1
                    SearchIndex_Filter.Items.Add(amazon_de_indizes(i))
                Next
            Case AmazonRegion.Italien
                For i = 0 To amazon_it_indizes.Length - 1
                    SearchIndex_Filter.Items.Add(amazon_it_indizes(i))
                Next
        End Select

    End Sub
    Private Sub Artikel_Filter_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        objAmazonKrit = New clsAmazonKrit
        objBookLookerKrit = New clsBooklookerKrit

        ' Runs before objSuchString is replaced, so the clearing step inside SelectFilter still
        ' uses the instance created by the field initializer.
        SelectFilter(FilterModus.Allgemein)

        objSuchString = ObjectHandler.propSuchString

        initCheckedListBox()
    End Sub
    ''' <summary>
    ''' Rebuilds the panel only when the mode changes, unless forceSelection is True. Example: with
    ''' curFilterModus = VLB, SelectFilter(VLB) returns at once, and SelectFilter(VLB, True) lays
    ''' the panel out again.
    ''' </summary>
    Public Sub SelectFilter(ByVal Name As FilterModus, Optional ByVal forceSelection As Boolean = False)

        If curFilterModus = Name Then
            If Not forceSelection Then
                Exit Sub
            Else
                curFilterModus = Name
            End If
        Else
            curFilterModus = Name
        End If

        ' Puts every control back on the form first, so each setter chooses from the full set.
        ' Controls it does not re-add stay on the form, and clearControlsNotVisible empties them.
        moveControls()

        ResetTabIndex()

        Select Case Name
            Case FilterModus.VLB : setControlsVLB()
            Case FilterModus.Umbreit : setControlUmbreit()
            Case FilterModus.Bratavan : setControlsBratavan()
            Case FilterModus.KNV : setControlsKNV()
            ' KOE shares the Bratavan layout.
            Case FilterModus.KOE : setControlsBratavan()
            Case FilterModus.Libras : setControlsLibras()
            Case FilterModus.AbeBooks : setControlsAbeBooks()
            Case FilterModus.AMAZON : setControlsAmazonLeer()
            Case FilterModus.Booklooker : setControlsBookLooker()
            Case FilterModus.Buchfreund : setControlsBuchfreund()
            Case FilterModus.BelletraWebserviceBelletra : setControlsBelletraWebserviceAngebote(True)
            Case FilterModus.BelletraWebserviceAngebote : setControlsBelletraWebserviceAngebote(False)
            Case FilterModus.BelletraWebserviceGesuche : setControlsBelletraWebserviceGesuche()
            Case FilterModus.Allgemein : setControlsAllgemein()
            ' Modes without a setter end with an empty panel, because moveControls has already
            ' taken all of its controls out.
            Case Else : 'mach gar nix
        End Select

        clearControlsNotVisible()

    End Sub
    ''' <summary>
    ''' Public entry for callers outside the form that need the same clearing without a layout
    ''' change.
    ''' </summary>
    Public Sub clearHiddenControls()
        clearControlsNotVisible()
    End Sub
    ''' <summary>
    ''' Clears the text boxes that are not placed on the panel, then rebuilds the keyword through
    ''' objSuchString.StichwortBasteln.
    ''' </summary>
    Private Sub clearControlsNotVisible()

        ' The main form's search text is saved and blanked while the keyword is rebuilt, then
        ' restored at the end.
        Dim pSuchbegriff As String = ObjectHandler.MainForm.Suchbegriff.Text
        ObjectHandler.MainForm.Suchbegriff.Text = ""
        ObjectHandler.MainForm.SuchAnbieter.Update()

        ' Me.Controls holds only the form's direct children. Text boxes that sit inside
        ' FlowPanelKrit after the layout are not touched.
        For Each ctrl As Control In Me.Controls
            Try
                ' AndAlso binds tighter than Or, so every EvrovanTextBox is cleared, but a plain
                ' TextBox is cleared only when it holds text. The CType to TextBox assumes
                ' EvrovanTextBox derives from TextBox. If a cast fails, the empty Catch skips that
                ' control.
                If TypeName(ctrl) = "EvrovanTextBox" Or TypeName(ctrl) = "TextBox" AndAlso CType(ctrl, TextBox).Text <> "" Then
                    CType(ctrl, TextBox).Clear()
                    CType(ctrl, TextBox).Text = ""
                    CType(ctrl, TextBox).Update()
                End If
            Catch ex As Exception
            End Try
        Next

        ' Processes pending window messages before the keyword is rebuilt.
        Application.DoEvents()
        objSuchString.StichwortBasteln()

        ' The saved text comes back only if the field is still empty, so text written during the
        ' rebuild is kept.
        If ObjectHandler.MainForm.Suchbegriff.Text = "" Then ObjectHandler.MainForm.Suchbegriff.Text = pSuchbegriff

    End Sub
    ''' <summary>
    ''' Both lists are cleared first, so for any mode other than the three cases they stay empty.
    ''' Each case sets the list height to fit its entries.
    ''' </summary>
    Private Sub initCheckedListBox(ByVal DB As FilterModus)

        Produktform_Filter.Items.Clear()
        Einschraenkung_Filter.Items.Clear()

        Select Case DB
            Case FilterModus.Bratavan
                Einschraenkung_Filter.Items.AddRange(New Object() {SuchArt.kritBratavanBuecher, SuchArt.kritBratavanTaschenbuecher, SuchArt.kritBratavanHardcover, SuchArt.kritBratavanSchulbuecher, SuchArt.kritBratavanAudioVideo, SuchArt.kritBratavanSoftware, SuchArt.kritBratavanHoerbuecher, SuchArt.kritBratavanKalender, SuchArt.kritBratavanLandkarten, SuchArt.kritBratavanReisefuehrer, SuchArt.kritBratavanInaktiv, SuchArt.kritBratavanNovitäten})
                Einschraenkung_Filter.Height = 190
            Case FilterModus.KNV

                Einschraenkung_Filter.Items.AddRange(New Object() {SuchArt.kritHardcover, SuchArt.kritTaschenbuch, SuchArt.kritKNVBuch, SuchArt.kritKNVNovitaet, SuchArt.kritKNVLieferbare})
                Einschraenkung_Filter.Height = 80

            Case FilterModus.VLB

                Produktform_Filter.Items.AddRange(New Object() {SuchArt.kritVLBAudioCD, SuchArt.kritTaschenbuch, SuchArt.kritDVD, SuchArt.kritHoerbuch, SuchArt.kritVLBKalender, SuchArt.kritVLBKalender, SuchArt.kritVLBLandkarten, SuchArt.kritLosblatt, SuchArt.kritMicrofich, SuchArt.kritVLBNonbooks, SuchArt.kritVLBSoftware, SuchArt.kritToncasetten, SuchArt.kritVideocasetten, SuchArt.kritVLBZeitschriften, SuchArt.kritVLBDigital})
                Produktform_Filter.Height = 235

        End Select

    End Sub
    ''' <summary>
    ''' KOE selects the Bratavan list, VLB_Schulbuch the VLB list and KNVBG the KNV list. If none of
    ''' these buttons is checked, the overload is not called and both lists keep their current
    ''' entries.
    ''' </summary>
    Private Sub initCheckedListBox()
        With ObjectHandler.MainForm
            If .cmd_Bratavan.Checked = True Or .cmd_KOE.Checked = True Then
                initCheckedListBox(FilterModus.Bratavan)
            ElseIf .cmd_VLB.Checked = True Or .cmd_VLB_Schulbuch.Checked = True Then
                initCheckedListBox(FilterModus.VLB)
            ElseIf .cmd_KNV.Checked = True Or .cmd_KNVBG.Checked = True Then
                initCheckedListBox(FilterModus.KNV)
            End If

        End With
    End Sub
    ''' <summary>
    ''' groupFilter is hidden while the controls move and is shown again afterwards, also when the
    ''' empty Catch ends the loop early.
    ''' </summary>
    Private Sub moveControls()
        Dim i As Integer = 0
        groupFilter.Visible = False
        Try
            While i < 1000
                ' Adding a control to Me.Controls takes it out of FlowPanelKrit, so Count drops on
                ' each pass and index 0 is always the next control. Once the panel is empty, the
                ' later outer passes do nothing.
                While FlowPanelKrit.Controls.Count > 0
                    Me.Controls.Add(FlowPanelKrit.Controls(0))
                End While
                i += 1
            End While
        Catch ex As Exception
        End Try
        groupFilter.Visible = True
    End Sub
    ''' <summary>
    ''' Returns the current counter, then advances it. After ResetTabIndex, the first call returns 0
    ''' and the second returns 1. AutoInkrement is typed Object and compared with True, so passing
    ''' False reads the value without using it up.
    ''' </summary>
    Public Function getTabIndex(Optional ByVal AutoInkrement As Object = True) As Integer
        Dim pCurTabIndex As Integer = curTabIndex
        If AutoInkrement = True Then curTabIndex += 1
        Return pCurTabIndex
    End Function
    Private Sub ResetTabIndex()
        curTabIndex = 0
    End Sub

#Region "Elemente des FilterPaneles setzen"

    ''' <summary>
    ''' Traced from 0, Stichwort_Filter gets 0, ISBN_Filter 4, PreisVon_Filter 10, PreisBis_Filter
    ''' 11, ProduktFormVLB_Filter 12, Sortierung_Filter 13 and btnSort 14. Labels are added but get
    ''' no tab index here.
    ''' </summary>
    Private Sub setControlsVLB()
        ' After moveControls the panel is already empty; the Clear also covers a direct call.
        FlowPanelKrit.Controls.Clear()

        FlowPanelKrit.Controls.AddRange(New Control() {lblStichwort, Stichwort_Filter})
        Stichwort_Filter.TabIndex = getTabIndex()

        FlowPanelKrit.Controls.AddRange(New Control() {lblAutor, Autor_Filter})
        Autor_Filter.TabIndex = getTabIndex()

        FlowPanelKrit.Controls.AddRange(New Control() {lblTitel, Titel_Filter})
        Titel_Filter.TabIndex = getTabIndex()

        FlowPanelKrit.Controls.AddRange(New Control() {lblVerlag, Verlag_Filter})
        Verlag_Filter.TabIndex = getTabIndex()

        FlowPanelKrit.Controls.AddRange(New Control() {lblISBN, ISBN_Filter})
        ISBN_Filter.TabIndex = getTabIndex()

        FlowPanelKrit.Controls.AddRange(New Control() {lblBSBestellNr, BSBestellNr_Filter})
        BSBestellNr_Filter.TabIndex = getTabIndex()

        FlowPanelKrit.Controls.AddRange(New Control() {lblSchlagwort, Schlagwort_Filter})
        Schlagwort_Filter.TabIndex = getTabIndex()

        FlowPanelKrit.Controls.AddRange(New Control() {lblSprache, Sprache_Filter_VLB})
        Sprache_Filter_VLB.TabIndex = getTabIndex()

        FlowPanelKrit.Controls.AddRange(New Control() {lblReihe, Reihe_Filter})
        Reihe_Filter.TabIndex = getTabIndex()

        FlowPanelKrit.Controls.AddRange(New Control() {lblErscheinungsjahr, Erscheinungsjahr_Filter})
        Erscheinungsjahr_Filter.TabIndex = getTabIndex()

        ' One label with two inputs; both inputs take consecutive tab indexes (10 and 11 in this
        ' layout).
        FlowPanelKrit.Controls.AddRange(New Control() {lblPreis, PreisVon_Filter, PreisBis_Filter})
        PreisVon_Filter.TabIndex = getTabIndex()
        PreisBis_Filter.TabIndex = getTabIndex()

        FlowPanelKrit.Controls.AddRange(New Control() {lblProduktform, ProduktFormVLB_Filter})
        ProduktFormVLB_Filter.TabIndex = getTabIndex()

        FlowPanelKrit.Controls.AddRange(New Control() {lblSortierung, Sortierung_Filter, btnSort})
        Sortierung_Filter.TabIndex = getTabIndex()
        btnSort.TabIndex = getTabIndex()

        ' The sort choices are rebuilt on every layout, so a selection made under the previous
        ' mode is lost. Index 0 is always "Ohne".
        Sortierung_Filter.Items.Clear()
        Sortierung_Filter.Items.Add("Ohne")
        Sortierung_Filter.Items.Add("Autor")
        Sortierung_Filter.Items.Add("Erscheinungsdatum")
        Sortierung_Filter.Items.Add("ISBN")
        Sortierung_Filter.Items.Add("Preis")
        Sortierung_Filter.Items.Add("Ranking")
        Sortierung_Filter.Items.Add("Titel")
        Sortierung_Filter.Items.Add("Verlag")
        Sortierung_Filter.Items.Add("Produkttyp")
        Sortierung_Filter.Items.Add("Hierarchie")

        ' Only the VLB layout refills the checked lists here, putting the VLB product forms into
        ' Produktform_Filter and leaving Einschraenkung_Filter empty.
        initCheckedListBox(FilterModus.VLB)
    End Sub

    ''' <summary>
    ''' The Umbreit layout starts with cmb_UmbreitEinschraenkung at tab index 0 and ends with
    ''' btnSort at 19. Unlike the VLB layout, it does not refill the checked lists, so they keep
    ''' their earlier entries.
    ''' </summary>
    Private Sub setControlUmbreit()
        FlowPanelKrit.Controls.Clear()

        FlowPanelKrit.Controls.AddRange(New Control() {lblEinschraenkung, cmb_UmbreitEinschraenkung})
        cmb_UmbreitEinschraenkung.TabIndex = getTabIndex()

        FlowPanelKrit.Controls.AddRange(New Control() {lblStichwort, Stichwort_Filter})
        Stichwort_Filter.TabIndex = getTabIndex()

        FlowPanelKrit.Controls.AddRange(New Control() {lblAutor, Autor_Filter})
        Autor_Filter.TabIndex = getTabIndex()

        FlowPanelKrit.Controls.AddRange(New Control() {lblTitel, Titel_Filter})
        Titel_Filter.TabIndex = getTabIndex()

        FlowPanelKrit.Controls.AddRange(New Control() {lblVerlag, Verlag_Filter})
        Verlag_Filter.TabIndex = getTabIndex()

        FlowPanelKrit.Controls.AddRange(New Control() {lblISBN, ISBN_Filter})
        ISBN_Filter.TabIndex = getTabIndex()

        FlowPanelKrit.Controls.AddRange(New Control() {lbl_UmbreitNr, UmbreitNr_Filter})
        UmbreitNr_Filter.TabIndex = getTabIndex()


        FlowPanelKrit.Controls.AddRange(New Control() {lblReihe, Reihe_Filter})
        Reihe_Filter.TabIndex = getTabIndex()

        FlowPanelKrit.Controls.AddRange(New Control() {lblWarengruppe, Warengruppe_Filter})
        Warengruppe_Filter.TabIndex = getTabIndex()

        FlowPanelKrit.Controls.AddRange(New Control() {lbl_Warengruppenindex, Warengruppenindex_Filter})
        Warengruppenindex_Filter.TabIndex = getTabIndex()

        FlowPanelKrit.Controls.AddRange(New Control() {lblPreis, PreisVon_Filter, PreisBis_Filter})
        PreisVon_Filter.TabIndex = getTabIndex()
        PreisBis_Filter.TabIndex = getTabIndex()

        ' Year range pair, tab indexes 12 and 13 in this layout.
        FlowPanelKrit.Controls.AddRange(New Control() {lblJahr, JahrVon_Filter, JahrBis_Filter})
        JahrVon_Filter.TabIndex = getTabIndex()
        JahrBis_Filter.TabIndex = getTabIndex()


        FlowPanelKrit.Controls.AddRange(New Control() {lblSprache, Sprache_Filter_Umbreit})
        Sprache_Filter_Umbreit.TabIndex = getTabIndex()

        FlowPanelKrit.Controls.AddRange(New Control() {lbl_EbookFormat, EbookFormat_Filter})
        EbookFormat_Filter.TabIndex = getTabIndex()

        FlowPanelKrit.Controls.AddRange(New Control() {lbl_EbookKopierschutz, EbookKopierschutz_Filter})
        EbookKopierschutz_Filter.TabIndex = getTabIndex()

        FlowPanelKrit.Controls.AddRange(New Control() {lbl_EbookVerkaufsrecht, EbookVerkaufsrecht_Filter})
        EbookVerkaufsrecht_Filter.TabIndex = getTabIndex()

        FlowPanelKrit.Controls.AddRange(New Control() {lblSortierung, Sortierung_Filter, btnSort})
        Sortierung_Filter.TabIndex = getTabIndex()
        btnSort.TabIndex = getTabIndex()

        ' The Umbreit sort choices differ from the VLB ones. A given index can therefore mean a
        ' different field depending on the current mode.
        Sortierung_Filter.Items.Clear()
        Sortierung_Filter.Items.Add("Ohne")
        Sortierung_Filter.Items.Add("Autor")
        Sortierung_Filter.Items.Add("Lieferbarkeit")
        Sortierung_Filter.Items.Add("Preis")
        Sortierung_Filter.Items.Add("Ranking")
        Sortierung_Filter.Items.Add("Titel")
        Sortierung_Filter.Items.Add("Verlag")

    End Sub

#End Region


End Class
