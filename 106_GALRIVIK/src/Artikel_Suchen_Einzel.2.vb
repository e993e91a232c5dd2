' Shows article search results in a grid and, for the selected row, a detail area, as one sub-form
' of the article search window reached through IArtikel_Suchen_Unterform. The constructor loads
' saved grid layout and adjusts the detail panel, and column reordering saves that layout again.
' The interface properties only hold search and filter settings in backing fields.
' addArticleToGrid appends and colours one row per article, EinzelTitelAufrufen turns the selected
' row's first cell into an ID for DetailAnsichtOeffnen, and DetailBereichLeeren resets the detail
' labels and picks the bundle button's state from m_CurShownArtikel.
Option Strict Off
Option Explicit On

Imports System.Drawing.Color
Imports System.Web
Imports System.Xml.XPath
Imports Quatero.Artikel
Imports Quatero.Artikel.ArtikelSuche.ArtikelSuchFenster_Evrovan
Imports System.Threading.Thread


Partial Public Class Artikel_Suchen_Einzel

    Inherits Quatero.Basis.Forms.EvrovanForm
    Implements IArtikel_Suchen_Unterform

    ''' <summary>
    ''' The article currently held for the detail area; DetailBereichLeeren reads the same field to
    ''' decide whether the bundle tab is offered.
    ''' </summary>
    Public ReadOnly Property curShownArtikel() As clsBaseArtikel
        Get
            Return m_CurShownArtikel
        End Get
    End Property

    ''' <summary>
    ''' A plain flag; nothing in this class reads it, so setting it changes no behaviour here.
    ''' </summary>
    Public Property isInBackground() As Boolean
        Get
            Return blnIsInBackground
        End Get
        Set(ByVal value As Boolean)
            blnIsInBackground = value
        End Set
    End Property


    ''' <summary>
    ''' InitializeComponent must run before any step that touches grdArtikel or the detail panel,
    ''' because those controls only exist afterwards.
    ''' </summary>
    Public Sub New(ArtikelSucheHaupt As Artikel_Suchen, MitLeeremFormStarten As Boolean)
        MyBase.New()

        InitializeComponent()
        m_ArtikelSucheHaupt = ArtikelSucheHaupt

        m_BeimLaden = True
        m_MitLeeremFormStarten = MitLeeremFormStarten

        ' Registers the grid in the ControlsDoNotEnabledSetzen collection of
        ' EvrovanFormContorlsEnabledOption, by reference to the grid control itself.
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(CType(Me.grdArtikel, Control))

        ' Loads the stored grid layout with save option 0; grdArtikel_ColumnDisplayIndexChanged
        ' saves with the same value, so loading and saving stay on one stored layout.
        objUtil.LoadEvrovanDatagridOptions(Me.grdArtikel, CType(0, Quatero.Controls.EvrovanDataGridViewSaveOption))
        ' Columns("LagerBestand") returns Nothing when no column has that name, so the constructor
        ' would fail with a NullReferenceException if that column were missing.
        grdArtikel.Columns("LagerBestand").ToolTipText = "Lager/Bestellt"

        ' Without detail grouping, the switch bar's space is given to the panel: with a panel
        ' height of 300 and a bar of height 25 at Top 100, the panel becomes 325 high and starts
        ' at 100.
        If ObjectHandler.Grunddaten.Allgemein.DetailbereichGruppieren = False Then
            Me.FlowPanel_Detaill.Height = Me.FlowPanel_Detaill.Height + pic_Border_DetailSwitch.Height
            Me.FlowPanel_Detaill.Top = pic_Border_DetailSwitch.Top

        End If
        objUtil.initFont(Me.grdArtikel)
    End Sub


    ''' <summary>
    ''' Persists the column order each time a column's display index changes, but only while
    ''' fireColumnOrderEvent is True, so reorders made while that flag is off are not saved.
    ''' </summary>
    Private Sub grdArtikel_ColumnDisplayIndexChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles grdArtikel.ColumnDisplayIndexChanged
        If fireColumnOrderEvent Then
            objUtil.saveEvrovanDatagridOptions(Me.grdArtikel, CType(0, Quatero.Controls.EvrovanDataGridViewSaveOption))
        End If

    End Sub

    ''' <summary>
    ''' Like the other interface properties below, this only stores a value in a backing field;
    ''' setting it starts no search and refreshes nothing.
    ''' </summary>
    Public Property HKZ As String Implements IArtikel_Suchen_Unterform.HKZ
        Get
            Return m_HKZ
        End Get
        Set(ByVal value As String)
            m_HKZ = value
        End Set
    End Property

    Public Property NeuerSuchvorgang As Boolean Implements IArtikel_Suchen_Unterform.NeuerSuchvorgang
        Get
            Return m_NeuerSuchVorgang
        End Get
        Set(ByVal value As Boolean)
            m_NeuerSuchVorgang = value
        End Set
    End Property

    Public Property GridsInSuchfensterAktualisieren As GridsInSuchFenster Implements IArtikel_Suchen_Unterform.GridsInSuchfensterAktualisieren
        Get
            Return _GridsInSuchfensterAktualisieren
        End Get
        Set(ByVal value As GridsInSuchFenster)
            _GridsInSuchfensterAktualisieren = value
        End Set
    End Property

    Public Property Suchbegriff As String Implements IArtikel_Suchen_Unterform.Suchbegriff
        Get
            Return _Suchbegriff
        End Get
        Set(value As String)
            _Suchbegriff = value
        End Set
    End Property

    Public Property MakroNummer As String Implements IArtikel_Suchen_Unterform.MakroNummer
        Get
            Return _MakroNummer
        End Get
        Set(ByVal value As String)
            _MakroNummer = value
        End Set
    End Property

    Public Property FreierSqlCode As String Implements IArtikel_Suchen_Unterform.FreierSqlCode
        Get
            Return _FreierSqlCode
        End Get
        Set(ByVal Value As String)
            _FreierSqlCode = Value
        End Set
    End Property

    Public Property AnzahlArtikelInGrid As Integer Implements IArtikel_Suchen_Unterform.AnzahlArtikelInGrid
        Get
            Return _AnzahlArtikelInGrid
        End Get
        Set(value As Integer)
            _AnzahlArtikelInGrid = value
        End Set
    End Property

    Public Property ArtikelGridRefreshOhneSuche As Boolean Implements IArtikel_Suchen_Unterform.ArtikelGridRefreshOhneSuche
        Get
            Return _ArtikelGridRefreshOhneSuche
        End Get
        Set(ByVal value As Boolean)
            _ArtikelGridRefreshOhneSuche = value
        End Set
    End Property

    Public Property Lager As Integer Implements IArtikel_Suchen_Unterform.Lager
        Get
            Return _Lager
        End Get
        Set(ByVal value As Integer)
            _Lager = value
        End Set
    End Property

    Public Property AlleHändler As Boolean Implements IArtikel_Suchen_Unterform.AlleHändler
        Get
            Return _AlleHändler
        End Get
        Set(ByVal value As Boolean)
            _AlleHändler = value
        End Set
    End Property

    Public Property EkPreiseAnzeigen As Boolean Implements IArtikel_Suchen_Unterform.EkPreiseAnzeigen
        Get
            Return _EkPreiseAnzeigen
        End Get
        Set(ByVal value As Boolean)
            _EkPreiseAnzeigen = value
        End Set
    End Property
    Public Property ErgebnisFiltern As Boolean Implements IArtikel_Suchen_Unterform.ErgebnisFiltern
        Get
            Return _ErgebnisFiltern
        End Get
        Set(ByVal value As Boolean)
            _ErgebnisFiltern = value
        End Set
    End Property
    Public Property MakroMengenMulti As Integer Implements IArtikel_Suchen_Unterform.MakroMengenMulti
        Get
            Return _MakroMengenMulti
        End Get
        Set(ByVal value As Integer)
            _MakroMengenMulti = value
        End Set
    End Property

#Region "HKZ Filter"
    Public Property HKZ_Filter As String Implements IArtikel_Suchen_Unterform.HKZ_Filter
        Get
            Return _HKZ_Filter
        End Get
        Set(ByVal Value As String)
            _HKZ_Filter = Value
        End Set
    End Property
    Public Property ArtikelNummer_Filter As String Implements IArtikel_Suchen_Unterform.ArtikelNummer_Filter
        Get
            Return _ArtikelNummer_Filter
        End Get
        Set(ByVal value As String)
            _ArtikelNummer_Filter = value
        End Set
    End Property

    Public Property BestellNummer_Filter As String Implements IArtikel_Suchen_Unterform.BestellNummer_Filter
        Get
            Return _BestellNummer_Filter
        End Get
        Set(ByVal Value As String)
            _BestellNummer_Filter = Value
        End Set
    End Property

    ''' <summary>
    ''' PreisVon_Filter and PreisBis_Filter are stored independently; nothing here checks that the
    ''' lower bound is not above the upper bound.
    ''' </summary>
    Public Property PreisVon_Filter As Double Implements IArtikel_Suchen_Unterform.PreisVon_Filter
        Get
            Return _PreisVon_Filter
        End Get
        Set(ByVal Value As Double)
            _PreisVon_Filter = Value
        End Set
    End Property

    Public Property PreisBis_Filter As Double Implements IArtikel_Suchen_Unterform.PreisBis_Filter
        Get
            Return _PreisBis_Filter
        End Get
        Set(ByVal Value As Double)
            _PreisBis_Filter = Value
        End Set
    End Property

    Public Property Kurztext_Filter As String Implements IArtikel_Suchen_Unterform.Kurztext_Filter
        Get
            Return _Kurztext_Filter
        End Get
        Set(ByVal value As String)
            _Kurztext_Filter = value
        End Set
    End Property
    Public Property Matchcode_Filter As String Implements IArtikel_Suchen_Unterform.Matchcode_Filter
        Get
            Return _Matchcode_Filter
        End Get
        Set(ByVal Value As String)
            _Matchcode_Filter = Value
        End Set
    End Property

    Public Property RabattGr_Filter As String Implements IArtikel_Suchen_Unterform.RabattGr_Filter
        Get
            Return _RabattGr_Filter
        End Get
        Set(ByVal value As String)
            _RabattGr_Filter = value
        End Set
    End Property

    Public Property WarenGruppe_Filter As String Implements IArtikel_Suchen_Unterform.WarenGruppe_Filter
        Get
            Return _WarenGruppe_Filter
        End Get
        Set(ByVal value As String)
            _WarenGruppe_Filter = value
        End Set
    End Property

#End Region

    Public Property ID_ArtikelDeepLink As Long Implements IArtikel_Suchen_Unterform.ID_ArtikelDeepLink
        Get
            Return _ID_ArtikelDeepLink
        End Get
        Set(value As Long)
            _ID_ArtikelDeepLink = value
        End Set
    End Property

    Public Property OkBeiClick As Boolean Implements IArtikel_Suchen_Unterform.OkBeiClick
        Get
            Return _OkBeiClick
        End Get
        Set(value As Boolean)
            _OkBeiClick = value
        End Set
    End Property

    Public Property DatenAufEinmalBereitstellen As Boolean Implements IArtikel_Suchen_Unterform.DatenAufEinmalBereitstellen
        Get
            Return _DatenAufEinmalBereitstellen
        End Get
        Set(ByVal value As Boolean)
            _DatenAufEinmalBereitstellen = value
        End Set
    End Property

    Public Property SuchIndex As Integer Implements IArtikel_Suchen_Unterform.SuchIndex
        Get
            Return _Suchindex
        End Get
        Set(ByVal value As Integer)
            _Suchindex = value
        End Set
    End Property

    Public Property Verkauft_Filter As Boolean Implements IArtikel_Suchen_Unterform.Verkauft_Filter
        Get
            Return _Verkauft_Filter
        End Get
        Set(ByVal value As Boolean)
            _Verkauft_Filter = value
        End Set
    End Property
    Public Property Bestand_Filter As Boolean Implements IArtikel_Suchen_Unterform.Bestand_Filter
        Get
            Return _Bestand_Filter
        End Get
        Set(ByVal value As Boolean)
            _Bestand_Filter = value
        End Set
    End Property

    ''' <summary>
    ''' StartSuche and SuchenStop have empty bodies, so calls through the interface return at once
    ''' without effect.
    ''' </summary>
    Public Sub StartSuche() Implements IArtikel_Suchen_Unterform.StartSuche
    End Sub
    Public Sub SuchenStop() Implements IArtikel_Suchen_Unterform.SuchenStop
    End Sub

    ''' <summary>
    ''' Appends one row of 15 cells in column order: internal number, counter, availability image,
    ''' first author, title, price, publisher, code, stock, Meldenummer, source database, binding,
    ''' language, year and Band. Cell 0 holds LfdNrIntern, which EinzelTitelAufrufen later reads
    ''' back as the ID. Any exception inside is swallowed, so a failing article leaves either no row
    ''' or an uncoloured one.
    ''' </summary>
    Public Sub addArticleToGrid(ByVal artikel As clsBaseArtikel, ByVal counter As Integer)
        Try
            ' The three branches differ only in the eighth cell: EAN when it is non-empty,
            ' otherwise ISBN when that is non-empty, otherwise "n.v.". An article with an empty
            ' EAN and a non-empty ISBN therefore shows its ISBN.
            If artikel.EAN <> "" Then

                ' Autoren(0) and Preise(0) are indexed directly, and IIf evaluates both of its
                ' branches, so the first price is read even when the price is hidden. An article
                ' without an author or a price throws before Rows.Add and gets no row. The title
                ' gains a space and TitelBand when that is non-empty, so Titel "X" with TitelBand
                ' "2" shows "X 2".
                Me.grdArtikel.Rows.Add(New Object() {
                                    artikel.LfdNrIntern,
                                    counter,
                                    objUtil.getLieferbarkeitsImage(artikel),
                                    objStrings.nz(artikel.Autoren(0).Name, String.Empty),
                                    artikel.Titel & IIf(Not artikel.TitelBand = String.Empty, " " & artikel.TitelBand, ""),
                                    IIf(objUtil.checkPreisAnzeigen(artikel) = True, artikel.Preise(0).VKBrutto, "n.v."),
                                    artikel.Verlag, objStrings.nz(artikel.EAN, String.Empty),
                                    artikel.MengeAufLager,
                                    artikel.Meldenummer,
                                    artikel.DatenbankHerkunft,
                                    artikel.Einband,
                                    artikel.Sprache,
                                    artikel.ErscheinungsJahr,
                                    artikel.Band})
            ElseIf artikel.ISBN <> "" Then

                Me.grdArtikel.Rows.Add(New Object() {
                                    artikel.LfdNrIntern,
                                    counter,
                                    objUtil.getLieferbarkeitsImage(artikel),
                                    objStrings.nz(artikel.Autoren(0).Name, String.Empty),
                                    artikel.Titel & IIf(Not artikel.TitelBand = String.Empty, " " & artikel.TitelBand, ""),
                                    IIf(objUtil.checkPreisAnzeigen(artikel) = True, artikel.Preise(0).VKBrutto, "n.v."),
                                    artikel.Verlag, objStrings.nz(artikel.ISBN, String.Empty),
                                    artikel.MengeAufLager,
                                    artikel.Meldenummer,
                                    artikel.DatenbankHerkunft,
                                    artikel.Einband,
                                    artikel.Sprache,
                                    artikel.ErscheinungsJahr,
                                    artikel.Band})
            Else

                Me.grdArtikel.Rows.Add(New Object() {
                                    artikel.LfdNrIntern,
                                    counter,
                                    objUtil.getLieferbarkeitsImage(artikel),
                                    objStrings.nz(artikel.Autoren(0).Name, String.Empty),
                                    artikel.Titel & IIf(Not artikel.TitelBand = String.Empty, " " & artikel.TitelBand, ""),
                                    IIf(objUtil.checkPreisAnzeigen(artikel) = True, artikel.Preise(0).VKBrutto, "n.v."),
                                    artikel.Verlag, "n.v.",
                                    artikel.MengeAufLager,
                                    artikel.Meldenummer,
                                    artikel.DatenbankHerkunft,
                                    artikel.Einband,
                                    artikel.Sprache,
                                    artikel.ErscheinungsJahr,
                                    artikel.Band})
            End If

            ' Background colouring assumes the new row is the last row. The e-book colour takes
            ' precedence, and the CD/DVD colour applies only when that option is active and the
            ' article is not treated as an e-book.
            If objUtil.checkAndDisableEbook(artikel) Then
                grdArtikel.Rows(grdArtikel.Rows.Count - 1).DefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(ObjectHandler.Grunddaten.Allgemein.Color_Ebook)
            ElseIf ObjectHandler.Grunddaten.Allgemein.Color_Hervorheben_CD_DVD_Active = True AndAlso objUtil.isCDDVD(artikel) Then
                grdArtikel.Rows(grdArtikel.Rows.Count - 1).DefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(ObjectHandler.Grunddaten.Allgemein.Color_CD_DVD)
            End If

            ' Stock colouring is skipped for the placeholder "-/-/-" and applies only to that
            ' source database or when stock colouring is switched on. Only the first character is
            ' tested, so "3/0" and "12" are coloured while "0/5" is not. A non-numeric first
            ' character fails IsNumeric and leaves the row unchanged.
            If artikel.MengeAufLager <> "-/-/-" AndAlso (artikel.DatenbankHerkunft = SuchArt.DB_BELLETRA_GESUCHE Or ObjectHandler.Grunddaten.Allgemein.Color_LagerArtikel_Aktiv = True) Then
                Try
                    If IsNumeric(Strings.Left(artikel.MengeAufLager, 1)) Then
                        If CInt(Strings.Left(artikel.MengeAufLager, 1)) > 0 Then
                            grdArtikel.Rows(grdArtikel.Rows.Count - 1).DefaultCellStyle.ForeColor = System.Drawing.Color.FromArgb(ObjectHandler.Grunddaten.Allgemein.Color_GesucheAmLager)
                        End If
                    End If
                Catch ex As Exception

                End Try
            End If

            ' Runs after the stock check, so for an article in the basket this foreground colour
            ' overrides the stock colour.
            If artikel.inWarenkorb Then
                grdArtikel.Rows(grdArtikel.Rows.Count - 1).DefaultCellStyle.ForeColor = System.Drawing.Color.FromArgb(ObjectHandler.Grunddaten.Allgemein.Color_WarenkorbArtikel)
            End If

            ' Shows the passed counter as the record count, e.g. counter 42 gives "42 Sätze"; it
            ' is only updated if the row was added without an exception.
            Me.BindingNavigatorCountItem.Text = CStr(counter) & " Sätze"

            ' Only a sort on the "Preis" column is reapplied after each addition, so new rows land
            ' in price order. Under any other sorted column the new row stays at the end until the
            ' user sorts again.
            If Me.grdArtikel.SortedColumn IsNot Nothing _
                AndAlso Me.grdArtikel.SortedColumn.Equals(Me.grdArtikel.Columns("Preis")) Then
                Select Case Me.grdArtikel.SortOrder
                    Case SortOrder.Ascending
                        Me.grdArtikel.Sort(grdArtikel.SortedColumn, System.ComponentModel.ListSortDirection.Ascending)

                    Case SortOrder.Descending
                        Me.grdArtikel.Sort(grdArtikel.SortedColumn, System.ComponentModel.ListSortDirection.Descending)
                End Select

            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Takes the first selected row, stores its cell-0 value as a Long on the main form and
    ''' remembers the row index, then opens the detail view for that ID. With no selection, ID stays
    ''' "" and DetailAnsichtOeffnen is still called with the empty string. forceUpdate is passed
    ''' through unchanged.
    ''' </summary>
    Public Sub EinzelTitelAufrufen(Optional ByVal forceUpdate As Boolean = False)
        Try
            Dim ID As String = ""
            ' A cell value of Nothing or a non-numeric value makes ToString or CLng throw here,
            ' and the method then leaves without opening any detail view.
            Try
                If Not Me.grdArtikel.SelectedRows Is Nothing AndAlso grdArtikel.SelectedRows.Count > 0 Then
                    ID = Me.grdArtikel.SelectedRows(0).Cells(0).Value.ToString()
                    ObjectHandler.MainForm.lastSelectedArtikelEinzel = CLng(ID)
                    lastSelectedRowIndex = Me.grdArtikel.SelectedRows(0).Index
                End If
            Catch ex As Exception
                Exit Sub
            End Try
            DetailAnsichtOeffnen(ID, False, forceUpdate)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Resets every detail label to "- -" with black text, hides the extra-images button, empties
    ''' the detail panel and clears the cover, then re-enables the three fixed switch buttons.
    ''' </summary>
    Public Sub DetailBereichLeeren()
        ' Pending window messages are processed before the reset, so queued input or paint events
        ' are handled first.
        Application.DoEvents()
        Me.Detaill_PreisA.Text = "- -"
        Me.Detaill_PreisD.Text = "- -"
        Me.Detaill_PreisCH.Text = "- -"
        Me.Detaill_EAN.Text = "- -"
        Me.Detaill_ISBN.Text = "- -"
        Me.Detaill_BestNr.Text = "- -"
        Me.Detaill_verfuegbar.Text = "- -"
        Me.Detaill_MengeLieferbar.Text = "- -"
        Me.Detaill_AufLager.Text = "- -"
        Me.Detaill_Audio.Text = "- -"
        Me.Detaill_Video.Text = "- -"
        Me.Detaill_PDF.Text = "- -"
        Me.Detaill_Audio.ForeColor = Color.Black
        Me.Detaill_Video.ForeColor = Color.Black
        Me.Detaill_PDF.ForeColor = Color.Black
        Me.Detaill_MengeLieferbar.ForeColor = Color.Black
        Me.Detaill_ISBN.ForeColor = Color.Black
        Me.Detaill_EAN.ForeColor = Color.Black

        Me.cmd_weitereBilder.Visible = False

        Me.FlowPanel_Detaill.Controls.Clear()
        Me.setCover(Nothing, False)

        ' Update forces an immediate repaint of the cleared picture and panel instead of waiting
        ' for the next paint cycle.
        Me.Picture_main.Update()
        Me.FlowPanel_Detaill.Update()
        cmd_Switch_Artikeldaten.Enabled = True
        cmd_Switch_Verlagsdaten.Enabled = True
        cmd_Switch_Zusatzinfo.Enabled = True

        ' m_CurShownArtikel is not cleared here, so the bundle button follows the article that is
        ' still stored: it is shown and enabled only for a bundle article, and hidden otherwise,
        ' including when no article is stored.
        If m_CurShownArtikel IsNot Nothing AndAlso m_CurShownArtikel.isBundleArtikel Then
            cmd_Switch_BundleInfo.Enabled = True
            cmd_Switch_BundleInfo.Visible = True
        Else
            cmd_Switch_BundleInfo.Enabled = False
            cmd_Switch_BundleInfo.Visible = False
        End If
    End Sub

End Class
