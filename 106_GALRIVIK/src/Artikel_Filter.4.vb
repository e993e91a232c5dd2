' Builds the search criteria panel FlowPanelKrit of the article filter form for each layout:
' Bratavan, KNV, KOE, a general layout, Libras and AbeBooks. Each method places caption label and
' input pairs into the panel in display order. It assigns tab indexes from getTabIndex(True) in
' the same order as the inputs are added. The input controls are form fields shared between
' layouts, so a layout switch puts the same instances back into the panel rather than creating new
' ones. Bratavan, KNV and Libras also refill the sort list Sortierung_Filter with their own
' entries, and Bratavan and KNV call initCheckedListBox with their FilterModus value.
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports combit.ListLabel25
Imports System.Data.SqlClient


Partial Public Class Artikel_Filter
    Inherits Quatero.Basis.Forms.EvrovanForm

#Region "Set Controls"

    ''' <summary>
    ''' Setzt die für den Filter bereitgestellten Controls in die richtige Position
    ''' </summary>
    Private Sub setControlsBratavan()

        ' Clearing first removes the controls of the previous layout. WinForms only takes them out
        ' of the panel without disposing them, so this or another layout can add them again.
        Me.FlowPanelKrit.Controls.Clear()

        ' Each AddRange adds a caption label followed by its input. Only the input is given a tab
        ' index here, so the labels take no values from getTabIndex(True).
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblVolltext, Me.Volltext_filter})
        Me.Volltext_filter.TabIndex = Me.getTabIndex(True)
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblStichwort, Me.Stichwort_Filter})
        Me.Stichwort_Filter.TabIndex = Me.getTabIndex(True)
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblAutor, Me.Autor_Filter})
        Me.Autor_Filter.TabIndex = Me.getTabIndex(True)
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblTitel, Me.Titel_Filter})
        Me.Titel_Filter.TabIndex = Me.getTabIndex(True)
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblVerlag, Me.Verlag_Filter})
        Me.Verlag_Filter.TabIndex = Me.getTabIndex(True)
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblISBN, Me.ISBN_Filter})
        Me.ISBN_Filter.TabIndex = Me.getTabIndex(True)
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblSchulbuchnr, Me.Schulbuchnummer_Filter})
        Me.Schulbuchnummer_Filter.TabIndex = Me.getTabIndex(True)
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblSchlagwort, Me.Schlagwort_Filter})
        Me.Schlagwort_Filter.TabIndex = Me.getTabIndex(True)
        ' The language field is a separate control for each source: Sprache_Filter_Bratavan here,
        ' Sprache_Filter_KNV for KNV and Sprache_Filter in the AbeBooks layout. The label
        ' lblSprache is shared by all of them.
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblSprache, Me.Sprache_Filter_Bratavan})
        Me.Sprache_Filter_Bratavan.TabIndex = Me.getTabIndex(True)
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblReihe, Me.Reihe_Filter})
        Me.Reihe_Filter.TabIndex = Me.getTabIndex(True)
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblBand, Me.Band_Filter})
        Me.Band_Filter.TabIndex = Me.getTabIndex(True)
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblWarengruppe, Me.Warengruppe_Filter})
        Me.Warengruppe_Filter.TabIndex = Me.getTabIndex(True)
        ' A range row adds three controls in one call: the label, the lower bound and the upper
        ' bound. The two bounds receive consecutive tab indexes in from/to order.
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblErscheinungsjahr, Me.JahrVon_Filter, Me.JahrBis_Filter})
        Me.JahrVon_Filter.TabIndex = Me.getTabIndex(True)
        Me.JahrBis_Filter.TabIndex = Me.getTabIndex(True)
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblPreis, Me.PreisVon_Filter, Me.PreisBis_Filter})
        Me.PreisVon_Filter.TabIndex = Me.getTabIndex(True)
        Me.PreisBis_Filter.TabIndex = Me.getTabIndex(True)

        ' In Bratavan mode the checked list box is set up here, after the price range and before
        ' the restriction field gets its tab index. The KNV layout makes the same call last.
        initCheckedListBox(FilterModus.Bratavan)


        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblEinschraenkung, Me.Einschraenkung_Filter})
        Me.Einschraenkung_Filter.TabIndex = Me.getTabIndex(True)

        ' The sort row follows all criteria. In this layout btnSort is added to the panel but is
        ' given no tab index.
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblSortierung, Me.Sortierung_Filter, Me.btnSort})
        Me.Sortierung_Filter.TabIndex = Me.getTabIndex(True)
        ' The list is cleared before refilling because another layout may have filled it with
        ' different entries, and clearing also drops any earlier selection. Here index 0 is Ohne
        ' and index 1 is Ranking, while in the KNV and Libras lists index 1 is Autor, so the same
        ' position means a different sort per layout.
        Me.Sortierung_Filter.Items.Clear()
        Me.Sortierung_Filter.Items.Add("Ohne")
        Me.Sortierung_Filter.Items.Add("Ranking")
        Me.Sortierung_Filter.Items.Add("Autor")
        Me.Sortierung_Filter.Items.Add("Preis")
        Me.Sortierung_Filter.Items.Add("Titel")

    End Sub

    ''' <summary>
    ''' Setzt die für den Filter bereitgestellten Controls in die richtige Position
    ''' </summary>
    Private Sub setControlsKNV()

        ' The same clearing step as in the Bratavan layout, so the KNV set replaces whatever was
        ' shown before.
        Me.FlowPanelKrit.Controls.Clear()

        ' For KNV the restriction field is placed first, ahead of the general search. In the Bratavan
        ' layout it sits after the checked list box setup.
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblEinschraenkung, Me.Einschraenkung_Filter})
        Me.Einschraenkung_Filter.TabIndex = Me.getTabIndex(True)

        ' AllgemeineSuche_Filter appears only in this layout, where it stands in the place that
        ' Volltext_filter holds at the top of the Bratavan layout.
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblAllgemein, Me.AllgemeineSuche_Filter})
        Me.AllgemeineSuche_Filter.TabIndex = Me.getTabIndex(True)
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblStichwort, Me.Stichwort_Filter})
        Me.Stichwort_Filter.TabIndex = Me.getTabIndex(True)
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblAutor, Me.Autor_Filter})
        Me.Autor_Filter.TabIndex = Me.getTabIndex(True)
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblTitel, Me.Titel_Filter})
        Me.Titel_Filter.TabIndex = Me.getTabIndex(True)
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblVerlag, Me.Verlag_Filter})
        Me.Verlag_Filter.TabIndex = Me.getTabIndex(True)
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblISBN, Me.ISBN_Filter})
        Me.ISBN_Filter.TabIndex = Me.getTabIndex(True)
        ' EAN and KNV number have separate inputs here, while KOE shows ISBN_Filter under the
        ' combined label lbl_ISBN_EAN.
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblEAN, Me.EAN_Filter})
        Me.EAN_Filter.TabIndex = Me.getTabIndex(True)
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblKNVNr, Me.KNVNr_Filter})
        Me.KNVNr_Filter.TabIndex = Me.getTabIndex(True)
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblSchlagwort, Me.Schlagwort_Filter})
        Me.Schlagwort_Filter.TabIndex = Me.getTabIndex(True)
        ' Titelart_Filter2, Titelkategorisierung_Filter, Einband_Filter and the age and Massstab
        ' ranges are placed by no other layout in this class.
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblTitelArt, Me.Titelart_Filter2})
        Me.Titelart_Filter2.TabIndex = Me.getTabIndex(True)
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblTitelkategorisierung, Me.Titelkategorisierung_Filter})
        Me.Titelkategorisierung_Filter.TabIndex = Me.getTabIndex(True)
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblSprache, Me.Sprache_Filter_KNV})
        Me.Sprache_Filter_KNV.TabIndex = Me.getTabIndex(True)
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblReihe, Me.Reihe_Filter})
        Me.Reihe_Filter.TabIndex = Me.getTabIndex(True)
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblBand, Me.Band_Filter})
        Me.Band_Filter.TabIndex = Me.getTabIndex(True)
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblEinband, Me.Einband_Filter})
        Me.Einband_Filter.TabIndex = Me.getTabIndex(True)
        ' KNV filters product groups with a from/to pair under its own label. It does not use the
        ' single Warengruppe_Filter that Bratavan and Libras use.
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblWarengruppeVonBis, Me.WarengruppeVon, Me.WarengruppeBis})
        Me.WarengruppeVon.TabIndex = Me.getTabIndex(True)
        Me.WarengruppeBis.TabIndex = Me.getTabIndex(True)
        ' The year range reuses JahrVon_Filter and JahrBis_Filter from the Bratavan and KOE
        ' layouts, but under lblJahr instead of lblErscheinungsjahr.
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblJahr, Me.JahrVon_Filter, Me.JahrBis_Filter})
        Me.JahrVon_Filter.TabIndex = Me.getTabIndex(True)
        Me.JahrBis_Filter.TabIndex = Me.getTabIndex(True)
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblAlter, Me.AlterVon_Filter, Me.AlterBis_Filter})
        Me.AlterVon_Filter.TabIndex = Me.getTabIndex(True)
        Me.AlterBis_Filter.TabIndex = Me.getTabIndex(True)
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblPreis, Me.PreisVon_Filter, Me.PreisBis_Filter})
        Me.PreisVon_Filter.TabIndex = Me.getTabIndex(True)
        Me.PreisBis_Filter.TabIndex = Me.getTabIndex(True)
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblMassstab, Me.MassstabVon_Filter, Me.MassstabBis_Filter})
        Me.MassstabVon_Filter.TabIndex = Me.getTabIndex(True)
        Me.MassstabBis_Filter.TabIndex = Me.getTabIndex(True)

        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblSortierung, Me.Sortierung_Filter, Me.btnSort})
        Me.Sortierung_Filter.TabIndex = Me.getTabIndex(True)
        Me.Sortierung_Filter.Items.Clear()
        ' The KNV sort list differs from the Bratavan list. It adds EAN, ISBN, Verlag, Meldenummer
        ' and Starrating and has no Ranking entry.
        Me.Sortierung_Filter.Items.Add("Ohne")
        Me.Sortierung_Filter.Items.Add("Autor")
        Me.Sortierung_Filter.Items.Add("EAN")
        Me.Sortierung_Filter.Items.Add("ISBN")
        Me.Sortierung_Filter.Items.Add("Preis")
        Me.Sortierung_Filter.Items.Add("Titel")
        Me.Sortierung_Filter.Items.Add("Verlag")
        Me.Sortierung_Filter.Items.Add("Meldenummer")
        Me.Sortierung_Filter.Items.Add("Starrating")

        ' This second assignment replaces the index the combo received when the sort row was
        ' added. As a result the combo and btnSort take two consecutive indexes after the Massstab
        ' range.
        Me.Sortierung_Filter.TabIndex = Me.getTabIndex(True)
        Me.btnSort.TabIndex = Me.getTabIndex(True)

        ' Unlike the Bratavan layout, the checked list box is set up in KNV mode only after every
        ' criterion and the sort row are in place.
        initCheckedListBox(FilterModus.KNV)

    End Sub

    ''' <summary>
    ''' Setzt die für den Filter bereitgestellten Controls in die richtige Position
    ''' </summary>
    Private Sub setControlsKOE()

        ' KOE adds no sort row and makes no checked list box call. Sortierung_Filter is therefore
        ' not in the panel and keeps whatever items an earlier layout put into it.
        Me.FlowPanelKrit.Controls.Clear()

        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblStichwort, Me.Stichwort_Filter})
        Me.Stichwort_Filter.TabIndex = Me.getTabIndex(True)
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblAutor, Me.Autor_Filter})
        Me.Autor_Filter.TabIndex = Me.getTabIndex(True)
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblTitel, Me.Titel_Filter})
        Me.Titel_Filter.TabIndex = Me.getTabIndex(True)
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblUntertitel, Me.Untertitel_Filter})
        Me.Untertitel_Filter.TabIndex = Me.getTabIndex(True)
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblVerlag, Me.Verlag_Filter})
        Me.Verlag_Filter.TabIndex = Me.getTabIndex(True)
        ' ISBN_Filter appears here under lbl_ISBN_EAN rather than lblISBN, and this layout has no
        ' separate EAN input.
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lbl_ISBN_EAN, Me.ISBN_Filter})
        Me.ISBN_Filter.TabIndex = Me.getTabIndex(True)
        ' KOE shows its own KoeNr_Filter and also KNVNr_Filter, the same control instance the KNV
        ' layout uses.
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblKOENr, Me.KoeNr_Filter})
        Me.KoeNr_Filter.TabIndex = Me.getTabIndex(True)
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblKNVNr, Me.KNVNr_Filter})
        Me.KNVNr_Filter.TabIndex = Me.getTabIndex(True)
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblSchulbuchnr, Me.Schulbuchnummer_Filter})
        Me.Schulbuchnummer_Filter.TabIndex = Me.getTabIndex(True)
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblSchlagwort, Me.Schlagwort_Filter})
        Me.Schlagwort_Filter.TabIndex = Me.getTabIndex(True)
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblReihe, Me.Reihe_Filter})
        Me.Reihe_Filter.TabIndex = Me.getTabIndex(True)
        ' Reihenkzl_Filter and Meldeschluessel_Filter appear only in this layout.
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblReihenkzl, Me.Reihenkzl_Filter})
        Me.Reihenkzl_Filter.TabIndex = Me.getTabIndex(True)
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblMeldeschlüssel, Me.Meldeschluessel_Filter})
        Me.Meldeschluessel_Filter.TabIndex = Me.getTabIndex(True)

        ' Product groups come from two KOE-specific combos, the index combo first and then
        ' cmb_KOE_Warengruppe. The shared caption lblWarengruppe therefore labels a different
        ' input here than in Bratavan and Libras.
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lbl_Warengruppenindex, Me.cmb_KOE_Warengruppenindex})
        Me.cmb_KOE_Warengruppenindex.TabIndex = Me.getTabIndex(True)
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblWarengruppe, Me.cmb_KOE_Warengruppe})
        Me.cmb_KOE_Warengruppe.TabIndex = Me.getTabIndex(True)

        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblErscheinungsjahr, Me.JahrVon_Filter, Me.JahrBis_Filter})
        Me.JahrVon_Filter.TabIndex = Me.getTabIndex(True)
        Me.JahrBis_Filter.TabIndex = Me.getTabIndex(True)
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblPreis, Me.PreisVon_Filter, Me.PreisBis_Filter})
        Me.PreisVon_Filter.TabIndex = Me.getTabIndex(True)
        Me.PreisBis_Filter.TabIndex = Me.getTabIndex(True)

    End Sub

    ''' <summary>
    ''' Setzt die für den Filter bereitgestellten Controls in die richtige Position
    ''' </summary>
    Private Sub setControlsAllgemein()

        ' The general layout is the shortest: Stichwort, Autor, Titel, Verlag, ISBN, Reihe and a
        ' price range. It has no sort row and no checked list box setup.
        Me.FlowPanelKrit.Controls.Clear()

        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblStichwort, Me.Stichwort_Filter})
        Me.Stichwort_Filter.TabIndex = Me.getTabIndex(True)
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblAutor, Me.Autor_Filter})
        Me.Autor_Filter.TabIndex = Me.getTabIndex(True)
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblTitel, Me.Titel_Filter})
        Me.Titel_Filter.TabIndex = Me.getTabIndex(True)
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblVerlag, Me.Verlag_Filter})
        Me.Verlag_Filter.TabIndex = Me.getTabIndex(True)
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblISBN, Me.ISBN_Filter})
        Me.ISBN_Filter.TabIndex = Me.getTabIndex(True)
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblReihe, Me.Reihe_Filter})
        Me.Reihe_Filter.TabIndex = Me.getTabIndex(True)
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblPreis, Me.PreisVon_Filter, Me.PreisBis_Filter})
        Me.PreisVon_Filter.TabIndex = Me.getTabIndex(True)
        Me.PreisBis_Filter.TabIndex = Me.getTabIndex(True)

    End Sub

    ''' <summary>
    ''' Setzt die für den Filter bereitgestellten Controls in die richtige Position
    ''' </summary>
    Private Sub setControlsLibras()

        ' Libras reuses the Bratavan product group field, together with the subtitle field that KOE
        ' also shows.
        Me.FlowPanelKrit.Controls.Clear()

        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblStichwort, Me.Stichwort_Filter})
        Me.Stichwort_Filter.TabIndex = Me.getTabIndex(True)
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblAutor, Me.Autor_Filter})
        Me.Autor_Filter.TabIndex = Me.getTabIndex(True)

        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblTitel, Me.Titel_Filter})
        Me.Titel_Filter.TabIndex = Me.getTabIndex(True)
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblUntertitel, Me.Untertitel_Filter})
        Me.Untertitel_Filter.TabIndex = Me.getTabIndex(True)


        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblVerlag, Me.Verlag_Filter})
        Me.Verlag_Filter.TabIndex = Me.getTabIndex(True)
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblISBN, Me.ISBN_Filter})
        Me.ISBN_Filter.TabIndex = Me.getTabIndex(True)
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblReihe, Me.Reihe_Filter})
        Me.Reihe_Filter.TabIndex = Me.getTabIndex(True)
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblWarengruppe, Me.Warengruppe_Filter})
        Me.Warengruppe_Filter.TabIndex = Me.getTabIndex(True)
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblPreis, Me.PreisVon_Filter, Me.PreisBis_Filter})
        Me.PreisVon_Filter.TabIndex = Me.getTabIndex(True)
        Me.PreisBis_Filter.TabIndex = Me.getTabIndex(True)

        ' Unlike Bratavan, btnSort gets its own tab index here, directly after the combo.
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblSortierung, Me.Sortierung_Filter, Me.btnSort})
        Me.Sortierung_Filter.TabIndex = Me.getTabIndex(True)
        Me.btnSort.TabIndex = Me.getTabIndex(True)

        ' The items are filled only after the combo and button have received their tab indexes.
        ' The list order here differs from Bratavan and KNV.
        Me.Sortierung_Filter.Items.Clear()
        ' In this list Ranking sits at index 3, compared with index 1 in the Bratavan list.
        Me.Sortierung_Filter.Items.Add("Ohne")
        Me.Sortierung_Filter.Items.Add("Autor")
        Me.Sortierung_Filter.Items.Add("Preis")
        Me.Sortierung_Filter.Items.Add("Ranking")
        Me.Sortierung_Filter.Items.Add("Titel")
        Me.Sortierung_Filter.Items.Add("Verlag")
        ' The combo receives another tab index after filling, which replaces the one from when the
        ' sort row was added. It now follows btnSort in the tab sequence instead of preceding it.
        Me.Sortierung_Filter.TabIndex = Me.getTabIndex(True)

    End Sub

    ''' <summary>
    ''' Unlike the other layouts, this method does not clear FlowPanelKrit first, so its six pairs
    ''' are appended after whatever the panel already contains. Their tab indexes still come from
    ''' getTabIndex(True) in call order.
    ''' </summary>
    Private Sub setControlsAbeBooks()

        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblStichwort, Me.Stichwort_Filter})
        Me.Stichwort_Filter.TabIndex = Me.getTabIndex(True)
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblAutor, Me.Autor_Filter})
        Me.Autor_Filter.TabIndex = Me.getTabIndex(True)
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblTitel, Me.Titel_Filter})
        Me.Titel_Filter.TabIndex = Me.getTabIndex(True)

        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblVerlag, Me.Verlag_Filter})
        Me.Verlag_Filter.TabIndex = Me.getTabIndex(True)
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblISBN, Me.ISBN_Filter})
        Me.ISBN_Filter.TabIndex = Me.getTabIndex(True)
        Me.FlowPanelKrit.Controls.AddRange(New Control() {Me.lblSprache, Me.Sprache_Filter})
        Me.Sprache_Filter.TabIndex = Me.getTabIndex(True)

    End Sub

#End Region

End Class
