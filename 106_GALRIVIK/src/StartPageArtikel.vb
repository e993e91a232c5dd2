' Shows one article as a clickable tile (title, author, price, cover) inside the parent search
' form's slideshow flow panel, and offers that article's actions. The constructor fills the
' labels, loads the cover (downloading it in the background when only a URL is known), applies the
' unselected colors and sizes the tile from the parent panel's width. Focus changes switch between
' setSelectedColor and setUnselectedColor, and both paint through setColor. Clicks open a cover
' zoom, a detail view or a right-click menu whose entries call the private handlers below. The
' handlers act on the article reference or on all marked tiles, and report back to MainForm.
Imports Quatero.Basis.Forms

Public Class StartPageArtikel


    Private objStrings As New clsString
    Private frmParent As Artikel_Suchen_SlideShow
    Private objutil As clsUtils
    ''' <summary>
    ''' Holds the article object passed to the constructor; the tile never replaces it, so
    ''' download() writes the fetched cover onto that object.
    ''' </summary>
    Private thisArtikel As clsBaseArtikel 'ref 
    Private CoverLupe As CoverView
    ''' <summary>
    ''' Set by setSelectedColor and cleared by setUnselectedColor, so it reflects which of the two
    ''' ran last.
    ''' </summary>
    Private m_isSelected As Boolean = False
    Private objXML As New clsXML

    Public ReadOnly Property isSelected() As Boolean
        Get
            Return m_isSelected
        End Get
    End Property


    Public ReadOnly Property artikel() As clsBaseArtikel
        Get
            Return thisArtikel
        End Get
    End Property

    Private Sub SlideShowArtikel_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
        setUnselectedColor()
    End Sub

    ''' <summary>
    ''' Picks the unselected colors in priority order: cart article first, then e-book, then CD/DVD
    ''' when that highlight is switched on, then a fixed default. After that, a search-request
    ''' article with stock can override the color.
    ''' </summary>
    Public Sub setUnselectedColor()

        m_isSelected = False

        ' Cart articles skip every other check, including the stock override below.
        If thisArtikel.inWarenkorb = True Then

            setColor(Color.White, Color.FromArgb(Grunddaten.Allgemein.Color_WarenkorbArtikel), False)
        Else
            If objutil.checkAndDisableEbook(thisArtikel) = True Then

                setColor(Color.Black, Color.FromArgb(Grunddaten.Allgemein.Color_Ebook), False)

            ElseIf Grunddaten.Allgemein.Color_Hervorheben_CD_DVD_Active = True AndAlso objutil.isCDDVD(thisArtikel) Then

                setColor(Color.Black, Color.FromArgb(Grunddaten.Allgemein.Color_CD_DVD), False)

            Else

                setColor(Color.Black, Color.FromArgb(237, 240, 224), False)
            End If

            ' Any stock text other than the literal "-/-/-" is examined, and only for articles
            ' from the search-request database.
            If artikel.MengeAufLager <> "-/-/-" Then
                If artikel.DatenbankHerkunft = SuchArt.DB_BELLETRA_GESUCHE Then
                    Try
                        ' Only the first character counts: stock "3 Stk" gives "3", which is
                        ' numeric and greater than 0, so the in-stock color replaces the earlier
                        ' choice. "0" or an empty string leaves the color unchanged, and any
                        ' conversion error is swallowed.
                        If IsNumeric(Strings.Left(artikel.MengeAufLager, 1)) = True Then
                            If CInt(Strings.Left(artikel.MengeAufLager, 1)) > 0 Then
                                setColor(Color.Black, Color.FromArgb(Grunddaten.Allgemein.Color_GesucheAmLager), False)
                            End If
                        End If
                    Catch ex As Exception

                    End Try
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Marks the tile selected, takes focus and applies the selected colors. Cart beats e-book, and
    ''' everything else gets one fixed highlight, so CD/DVD and stock colors do not apply here.
    ''' </summary>
    Public Sub setSelectedColor()
        m_isSelected = True
        Me.Focus()
        If artikel.inWarenkorb = True Then
            ' The font color comes from subtracting 1000 from the stored cart ARGB integer and
            ' treating the result as a new ARGB value.
            setColor(Color.FromArgb(Grunddaten.Allgemein.Color_WarenkorbArtikel - 1000), Color.LightSeaGreen, True)
        Else
            If objutil.checkAndDisableEbook(thisArtikel) = True Then
                setColor(Color.White, Color.FromArgb(Grunddaten.Allgemein.Color_Ebook), True)
            Else

                setColor(Color.Black, Color.FromArgb(200, 230, 208), True)

            End If
        End If
        ' Stores the article's internal running number on MainForm so the main form knows which
        ' cover was selected last.
        MainForm.lastSelectedArtikelCover = thisArtikel.LfdNrIntern
    End Sub

    ''' <summary>
    ''' GotFocus selects and Leave unselects, so moving focus between tiles moves the highlight with
    ''' it.
    ''' </summary>
    Private Sub SlideShowArtikel_Enter_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        setSelectedColor()
    End Sub

    ''' <summary>
    ''' Paints the tile and its three labels. The info button's text takes the background color, and
    ''' the border style shows the selection state: Fixed3D when selected, FixedSingle otherwise.
    ''' </summary>
    Public Sub setColor(ByVal fontColor As Color, ByVal backcolor As Color, ByVal selected As Boolean)

        Me.BackColor = backcolor
        cmd_info.ForeColor = backcolor
        txtPreis.ForeColor = fontColor
        txtTitel.ForeColor = fontColor
        txtAutor.ForeColor = fontColor
        txtPreis.BackColor = backcolor
        txtTitel.BackColor = backcolor
        txtAutor.BackColor = backcolor

        If selected = True Then
            BorderStyle = BorderStyle.Fixed3D
        Else
            BorderStyle = BorderStyle.FixedSingle
        End If

        ' Inner controls always lose their borders, so only the tile's own border signals
        ' selection.
        txtPreis.BorderStyle = BorderStyle.None
        txtTitel.BorderStyle = BorderStyle.None
        txtAutor.BorderStyle = BorderStyle.None
        Cover.BorderStyle = BorderStyle.None

    End Sub

    ''' <summary>
    ''' The parent form and utility object must be set before setUnselectedColor and
    ''' fitToSizeStartpage run, since both use them.
    ''' </summary>
    Public Sub New(ByRef artikel As clsBaseArtikel, ByRef parent As Artikel_Suchen_SlideShow, ByRef util As clsUtils)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        frmParent = parent
        objutil = util

        thisArtikel = artikel
        txtTitel.Text = artikel.Titel

        ' An article without authors makes Autoren(0) throw, and the exception leaves the author
        ' label empty.
        Try
            txtAutor.Text = artikel.Autoren(0).Name
        Catch ex As Exception

        End Try

        ' The first price is shown with two decimals plus its currency code, for example 12.5 and
        ' "EUR" become "12.50 EUR" (the decimal separator follows the current culture). Otherwise
        ' the label shows "n.v.".
        If objutil.checkPreisAnzeigen(artikel) = True Then
            txtPreis.Text = Format(artikel.Preise(0).VKBrutto, "0.00").ToString & " " & artikel.Preise(0).WKZ
        Else
            txtPreis.Text = "n.v."
        End If

        If artikel.Image Is Nothing Then
            If artikel.ImageURL <> String.Empty Then
                ' download runs on a background thread through the delegate's BeginInvoke, and
                ' setPicture is passed as the completion callback. The image assigned on the next
                ' line is whatever the article holds at this moment.
                Dim mCoverDownloader As New CoverDownloader(AddressOf download)
                mCoverDownloader.BeginInvoke(AddressOf setPicture, Nothing)
                Cover.Image = artikel.Image
            Else
                ' Articles with neither an image nor a URL show the built-in book resource, and
                ' the cover box is narrowed to that image's width.
                Cover.Image = My.Resources.Buch
                Cover.Width = Cover.Image.PhysicalDimension.Width
            End If
        Else
            Cover.Image = artikel.Image
            Cover.Width = Cover.Image.PhysicalDimension.Width
        End If

        setUnselectedColor()

        fitToSizeStartpage()

    End Sub

    Private Delegate Sub CoverDownloader()

    ''' <summary>
    ''' Prefers the large image URL and falls back to the normal one. The second argument tells
    ''' DownloadPicture whether the article's database origin contains the VLB marker. With both
    ''' URLs empty, the image stays unchanged.
    ''' </summary>
    Private Sub download()
        If artikel.ImageURlBIG <> "" Then
            artikel.Image = objStrings.DownloadPicture(artikel.ImageURlBIG, artikel.DatenbankHerkunft.Contains(SuchArt.DB_VLB))
        ElseIf artikel.ImageURL <> "" Then
            artikel.Image = objStrings.DownloadPicture(artikel.ImageURL, artikel.DatenbankHerkunft.Contains(SuchArt.DB_VLB))
        End If

    End Sub
    ''' <summary>
    ''' Completion callback for the background download. If the image is still Nothing or the
    ''' control cannot be updated, the exception is swallowed and the previous cover stays.
    ''' </summary>
    Private Sub setPicture()
        Try
            Cover.Image = artikel.Image
            Cover.Width = Cover.Image.PhysicalDimension.Width

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Chooses how many tiles fit per row from the panel width in steps of about 170 pixels, sets
    ''' this tile's width to a share of the panel, and records that count in the parent's ratio.
    ''' Example: a panel width of 1100 falls into the 1020–1190 band, so Width = 1100/7 − 1 ≈ 156.1,
    ''' stored as 156, and ratio = 7.
    ''' </summary>
    Public Sub fitToSizeStartpage()
        If frmParent.Flow_SlideShow.Width > 1190 And frmParent.Flow_SlideShow.Width < 1360 Then
            Width = frmParent.Flow_SlideShow.Width / 8 - 1
            frmParent.ratio = 8

        ElseIf frmParent.Flow_SlideShow.Width > 1020 And frmParent.Flow_SlideShow.Width <= 1190 Then
            Width = frmParent.Flow_SlideShow.Width / 7 - 1
            frmParent.ratio = 7

        ElseIf frmParent.Flow_SlideShow.Width > 850 And frmParent.Flow_SlideShow.Width <= 1020 Then
            Width = frmParent.Flow_SlideShow.Width / 6 - 1
            frmParent.ratio = 6

        ElseIf frmParent.Flow_SlideShow.Width > 680 And frmParent.Flow_SlideShow.Width <= 850 Then
            Width = frmParent.Flow_SlideShow.Width / 5 - 2
            frmParent.ratio = 5

        ElseIf frmParent.Flow_SlideShow.Width > 510 And frmParent.Flow_SlideShow.Width <= 680 Then
            Width = frmParent.Flow_SlideShow.Width / 4 - 4
            frmParent.ratio = 4

        ElseIf frmParent.Flow_SlideShow.Width > 340 And frmParent.Flow_SlideShow.Width <= 510 Then
            Width = frmParent.Flow_SlideShow.Width / 3 - 6
            frmParent.ratio = 3

        ElseIf frmParent.Flow_SlideShow.Width > 170 And frmParent.Flow_SlideShow.Width <= 340 Then
            Width = frmParent.Flow_SlideShow.Width / 2 - 8
            frmParent.ratio = 2

        ElseIf frmParent.Flow_SlideShow.Width <= 170 Then
            ' A panel of 170 pixels or less gets one tile per row, and the tile spans the full
            ' panel width.
            Width = frmParent.Flow_SlideShow.Width
            frmParent.ratio = 1

        ElseIf frmParent.Width >= 1360 Then
            Width = frmParent.Flow_SlideShow.Width / 9 - 1
            frmParent.ratio = 9

        End If


    End Sub

    ''' <summary>
    ''' Left and right clicks both select the tile, then open an enlarged CoverView for any loaded
    ''' image that is not the placeholder book resource; any exception is swallowed.
    ''' </summary>
    Private Sub Cover_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Cover.MouseClick

        Me.Focus()

        setSelectedColor()

        ' Lets the selection repaint before the possibly slow cover view opens.
        Application.DoEvents()

        If e.Button = Windows.Forms.MouseButtons.Right Or e.Button = Windows.Forms.MouseButtons.Left Then
            Try
                If Not thisArtikel Is Nothing Then
                    If Not thisArtikel.Image Is Nothing Then
                        If thisArtikel.Image.Equals(My.Resources.Buch) = False Then
                            CoverLupe = New CoverView
                            CoverLupe.ShowBig(MainForm, objutil, thisArtikel.Image)
                        End If
                    End If

                End If

            Catch ex As Exception

            End Try
        End If

    End Sub

    ''' <summary>
    ''' Shared click handler for the tile and its three labels. Only a right click by a user who is
    ''' not in customer mode builds and shows a context menu.
    ''' </summary>
    Private Sub SlideShowArtikel_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick, txtAutor.MouseClick, txtTitel.MouseClick, txtPreis.MouseClick

        Me.Focus()
        setSelectedColor()
        Application.DoEvents()

        If e.Button = Windows.Forms.MouseButtons.Right And GlobaleVariablen.BenutzerModus <> Benutzergruppenmodus.Kunde Then
            Dim popup As New PopUp(Me)

            ' When the click came from a label, that label's text becomes the internet search
            ' term. A sender that is not a Label fails the cast silently.
            If sender.name <> Me.Name Then
                Try
                    InternetSuchbegriff = CType(sender, Label).Text
                Catch ex As Exception

                End Try
            End If


            ' With multi-selection active the menu offers only bulk actions on the marked tiles.
            ' Otherwise it offers single-article actions plus sorting, ordering, printing and
            ' stock queries.
            If propArtikel_Suche_SlideShow.SelektionAktiv = True Then
                popup.AddItem("Markierte Artikel in den Warenkorb übertragen", "BuchenAuf", AddressOf ArtikelToWarenkorb)
                popup.AddItem("Markierte Artikel direkt in die Warenwirtschaft exportieren", "BuchenAuf", AddressOf directExport)
                popup.AddItem("Markierte Artikel zu Notizzettel hinzufügen", "Notizen", AddressOf ArtikelToNotizzettel)
                popup.AddItemSeperator()
                popup.AddItem("Schnelldruck", "Drucken", AddressOf printQuickDefinedArtikelList)
                popup.AddItem("Markierte Artikel als Artikeldetailseite drucken", "Drucken", AddressOf printDefinedArtikelDetails)
                popup.AddItem("Markierte Artikel als Artikelliste drucken", "Drucken", AddressOf printDefinedArtikelList)
            Else
                popup.AddItem("Artikel in den Warenkorb legen", "BuchenAuf", AddressOf ArtikelToWarenkorb)
                popup.AddItem("Artikel direkt in die Warenwirtschaft exportieren", "BuchenAuf", AddressOf directExport)
                popup.AddItem("Artikel zu Notizzettel hinzufügen", "Notizen", AddressOf ArtikelToNotizzettel)

                ' Offering an article is allowed only when the offers database is enabled, online
                ' buy/offer is on, and the article does not already come from one of the three
                ' offer or search-request sources.
                If Grunddaten.BelletraZugang.propUseDB_AngeboteAllgemein <> UseDBArt.Deaktiviert And _
                    GlobaleVariablen.online_AddAndBuyAngebot = True And _
                    artikel.DatenbankHerkunft <> SuchArt.DB_BELLETRA_LIBRASANGEBOTE And _
                    artikel.DatenbankHerkunft <> SuchArt.DB_BELLETRA_GESUCHE And _
                    artikel.DatenbankHerkunft <> SuchArt.DB_BELLETRA_ANGEBOTE Then

                    popup.AddItem("Angebot einstellen", AddressOf addAngebot)

                End If

                ' Changing and deleting an offer or search request are shown only for the current
                ' online customer's own entries in customer group 2.
                If artikel.BELLETRA_AngebotsGUID <> "" AndAlso artikel.BELLETRA_KundenNr = GlobaleVariablen.Online_KundenID AndAlso artikel.BELLETRA_KundenGruppe = 2 Then
                    popup.AddItem("Angebot ändern", AddressOf alterAngebot)
                End If

                If artikel.BELLETRA_AngebotsGUID <> "" AndAlso artikel.BELLETRA_KundenNr = GlobaleVariablen.Online_KundenID AndAlso artikel.BELLETRA_KundenGruppe = 2 Then
                    popup.AddItem("Angebot löschen", AddressOf DeleteAngebot)
                End If

                If artikel.BELLETRA_GesuchsGUID <> "" AndAlso artikel.BELLETRA_KundenNr = GlobaleVariablen.Online_KundenID AndAlso artikel.BELLETRA_KundenGruppe = 2 Then
                    popup.AddItem("Gesuch ändern", AddressOf alterGesuch)
                End If

                If artikel.BELLETRA_GesuchsGUID <> "" AndAlso artikel.BELLETRA_KundenNr = GlobaleVariablen.Online_KundenID AndAlso artikel.BELLETRA_KundenGruppe = 2 Then
                    popup.AddItem("Gesuch Löschen", AddressOf DeleteGesuch)
                End If

                Dim mSort As New PopUpMenuItem("Sortieren nach...")
                mSort.AddItem("Abrufzeitpunkt (Standard)", AddressOf SortArtikelIdent)
                mSort.AddItem("Autor", AddressOf SortAutor)
                mSort.AddItem("Titel", AddressOf SortTitel)
                mSort.AddItem("Verlag", AddressOf SortVerlag)
                mSort.AddItem("ISBN", AddressOf SortISBN)
                mSort.AddItem("Preis", AddressOf SortPreis)
                popup.AddItemMenue(mSort)

                Dim PopUpBestellen As New PopUpMenuItem("Bestellfunktionen")

                ' Only the first matching case adds the order submenu, so an Umbreit e-book or
                ' audiobook download wins over offer and search-request purchases. When no case
                ' matches, the submenu is never added.
                If artikel.DatenbankHerkunft.Contains("Umbreit") And (artikel.Produkttyp = "EBOOK" Or artikel.Produkttyp = "HÖRBUCH-DOWNLOAD") Then
                    PopUpBestellen.AddItem("Diesen Artikel bei Umbreit als " & objStrings.CapitalizeString(artikel.Produkttyp) & " bestellen", AddressOf UmbreitOrderEbook)
                    popup.AddItemMenue(PopUpBestellen)

                ElseIf artikel.BELLETRA_AngebotsGUID <> "" AndAlso GlobaleVariablen.online_AddAndBuyAngebot Then
                    PopUpBestellen.AddItem("Diesen Artikel beim Anbieter kaufen", AddressOf WebserviceAngebotKaufen)
                    popup.AddItemMenue(PopUpBestellen)

                ElseIf artikel.BELLETRA_GesuchsGUID <> "" AndAlso GlobaleVariablen.online_AddAndBuyAngebot Then

                    PopUpBestellen.AddItem("Diesen Artikel an den Suchenden verkaufen", AddressOf WebserviceGesuchVerkaufen)
                    popup.AddItemMenue(PopUpBestellen)

                End If


                popup.AddItemSeperator()


                popup.AddItem("Schnelldruck", "Drucken", AddressOf printQuickArtikelList)
                popup.AddItem("Artikeldetaills ausdrucken", "Drucken", AddressOf printArtikelDetaills)
                popup.AddItem("Gesamte Artikelliste ausdrucken", "Drucken", AddressOf printArtikelList)

                popup.AddItemSeperator()

                popup.AddItem("Bestandsabfrage starten", AddressOf checkBestaende)

                ' Appends the shared standard entries when the utility object reports them as
                ' active.
                If objutil.checkStandardPopUpAktiv = True Then
                    objutil.addPopUpStandardItems(popup)
                End If

            End If

            popup.Show()

        ElseIf e.Button = Windows.Forms.MouseButtons.Left Then

        End If

    End Sub


    Private Sub SortArtikelIdent(ByVal sender As Object, ByVal e As System.EventArgs)
        Sort(CoverSortDirection.ArtikelIdent)
    End Sub

    Private Sub SortVerlag(ByVal sender As Object, ByVal e As System.EventArgs)
        Sort(CoverSortDirection.Verlag)
    End Sub

    Private Sub SortISBN(ByVal sender As Object, ByVal e As System.EventArgs)
        Sort(CoverSortDirection.ISBN)
    End Sub

    Private Sub SortPreis(ByVal sender As Object, ByVal e As System.EventArgs)
        Sort(CoverSortDirection.Preis)
    End Sub


    Private Sub SortTitel(ByVal sender As Object, ByVal e As System.EventArgs)
        Sort(CoverSortDirection.Titel)
    End Sub


    Private Sub SortAutor(ByVal sender As Object, ByVal e As System.EventArgs)
        Sort(CoverSortDirection.Autor)
    End Sub


    ''' <summary>
    ''' Sorts the list currently shown by MainForm by the chosen key and reloads it through
    ''' fertigeArtikelLaden. A Nothing list does nothing, and an empty list is reloaded as empty.
    ''' </summary>
    Private Sub Sort(ByVal SortDirection As CoverSortDirection)
        Dim curartikel As List(Of clsBaseArtikel) = MainForm.getCurArtikelListBySelectedDB
        Dim Liste As List(Of clsBaseArtikel) = Nothing

        If Not curartikel Is Nothing Then

            Select Case SortDirection
                Case CoverSortDirection.ArtikelIdent
                    Liste = (From n As clsBaseArtikel In curartikel Order By n.ArtikelID).ToList
                Case CoverSortDirection.ISBN
                    Liste = (From n As clsBaseArtikel In curartikel Order By n.ISBN).ToList
                Case CoverSortDirection.Preis
                    ' Price and author sorting read the first price and first author of every
                    ' article, so each article needs at least one entry in those lists.
                    Liste = (From n As clsBaseArtikel In curartikel Order By n.Preise(0).VKBrutto).ToList
                Case CoverSortDirection.Titel
                    Liste = (From n As clsBaseArtikel In curartikel Order By n.Titel).ToList
                Case CoverSortDirection.Verlag
                    Liste = (From n As clsBaseArtikel In curartikel Order By n.Verlag).ToList
                Case CoverSortDirection.Autor
                    Liste = (From n As clsBaseArtikel In curartikel Order By n.Autoren(0).Name).ToList
            End Select

            If Not Liste Is Nothing Then
                MainForm.fertigeArtikelLaden(Liste)
            End If


        End If
    End Sub

    Private Sub addAngebot(ByVal sender As Object, ByVal e As System.EventArgs)
        objutil.addAngebot(artikel)
    End Sub
    Private Sub alterAngebot(ByVal sender As Object, ByVal e As System.EventArgs)
        objutil.alterAngebot(artikel)
    End Sub
    Private Sub alterGesuch(ByVal sender As Object, ByVal e As System.EventArgs)
        objutil.alterGesuch(artikel)
    End Sub
    Private Sub DeleteAngebot(ByVal sender As Object, ByVal e As System.EventArgs)
        objutil.deleteAngebot(artikel)
    End Sub
    ''' <summary>
    ''' Looks the search request up in the finished-article list by the internal number from the
    ''' utility object, instead of using this tile's article directly.
    ''' </summary>
    Private Sub DeleteGesuch(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim gesuchArtikel As clsBaseArtikel = ArtikelHandler.getArtikelViaInterneNummer(objutil.getInterneNr, ArtikelHandler.fertigeArtikel, True)

        objutil.deleteGesuch(gesuchArtikel)
    End Sub

    ''' <summary>
    ''' Buys the offer through the web service under the current online customer ID and the Galrivik
    ''' customer group; the search-request variant below sells the same way.
    ''' </summary>
    Private Sub WebserviceAngebotKaufen()
        Dim WS As New clsBelletraWebserviceAPI(BelletraWebserviceSuchtyp.Angebote, "", False, False)
        WS.buyAngebot(artikel, GlobaleVariablen.Online_KundenID, BelleTra.WebService.WebService.KundenGruppe.Galrivik)
    End Sub

    Private Sub WebserviceGesuchVerkaufen()
        Dim WS As New clsBelletraWebserviceAPI(BelletraWebserviceSuchtyp.Gesuche, "", False, False)
        WS.sellGesuch(artikel, GlobaleVariablen.Online_KundenID, BelleTra.WebService.WebService.KundenGruppe.Galrivik)
    End Sub

    Private Sub UmbreitOrderEbook()
        Dim frmOrder As New frmOrderEbook(artikel, MainForm)
        frmOrder.initOrderUmbreit(New GALRIVIK.clsUmbreitAPI)

    End Sub

    ''' <summary>
    ''' In selection mode the cart receives all marked articles, otherwise just the current one; the
    ''' utility object decides which articles that means.
    ''' </summary>
    Private Sub ArtikelToWarenkorb()
        If propArtikel_Suche_SlideShow.SelektionAktiv = True Then
            objutil.addToWarenkorb(True)
        Else
            objutil.addToWarenkorb(False)
        End If

    End Sub

    ''' <summary>
    ''' In selection mode, exports clones of the marked articles, each flagged WarenkorbMarkiert
    ''' first; otherwise exports this tile's article alone.
    ''' </summary>
    Private Sub directExport()
        Dim objexport As New clsExport

        If propArtikel_Suche_SlideShow.SelektionAktiv = True Then


            Dim ausgewaehlteArtikel As List(Of clsBaseArtikel) = getCheckedArtikelList()


            For i As Integer = 0 To ausgewaehlteArtikel.Count - 1
                ausgewaehlteArtikel(i).WarenkorbMarkiert = True
            Next

            objexport.ExportListArtikel(ausgewaehlteArtikel)
        Else
            objexport.exportSingleArtikel(thisArtikel, True, False)
        End If

        objexport = Nothing
    End Sub

    ''' <summary>
    ''' Walks every control in the slideshow panel and collects a clone of each marked tile's
    ''' article. It also unchecks that tile's checkbox, so a second call right after returns an
    ''' empty list. An exception, such as a control that is not a SlideShowArtikel, stops the walk
    ''' and returns what was collected so far.
    ''' </summary>
    Private Function getCheckedArtikelList() As List(Of clsBaseArtikel)
        Dim ausgewaehlteArtikel As New List(Of clsBaseArtikel)
        Try
            For Each artikelCover As SlideShowArtikel In propArtikel_Suche_SlideShow.Flow_SlideShow.Controls
                If artikelCover.zurWeiterverarbeitungMarkiert Then
                    ausgewaehlteArtikel.Add(artikelCover.artikel.Clone)
                    artikelCover.check_InWarenkorb.Checked = False
                End If
            Next
        Catch ex As Exception

        End Try

        Return ausgewaehlteArtikel
    End Function

    Private Sub ArtikelToNotizzettel()

        If propArtikel_Suche_SlideShow.SelektionAktiv = True Then
            objutil.addToNotizzettel(True)
        Else
            objutil.addToNotizzettel(False)
        End If

    End Sub

    ''' <summary>
    ''' Prints this article with the detail template path; any printing error is swallowed.
    ''' </summary>
    Private Sub printArtikelDetaills()

        Try
            Dim objPrinting As New clsPrintingService
            objPrinting.printArtikelDetails(Grunddaten.Allgemein.PfadArtikelDetails, thisArtikel)
            objPrinting = Nothing
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' The three Defined printers act only when at least one tile is marked. The list and quick
    ''' variants differ only in the last argument passed to printArtikelList.
    ''' </summary>
    Private Sub printDefinedArtikelList()
        Dim ausgewaehlteArtikel As List(Of clsBaseArtikel) = getCheckedArtikelList()
        If ausgewaehlteArtikel.Count > 0 Then
            Dim objPrinting As New clsPrintingService
            objPrinting.printArtikelList(Grunddaten.Allgemein.PfadArtikelliste, ausgewaehlteArtikel, Printformat.A4, False, "", True, False)

            objPrinting = Nothing
        End If
    End Sub


    Private Sub printQuickDefinedArtikelList()
        Dim ausgewaehlteArtikel As List(Of clsBaseArtikel) = getCheckedArtikelList()
        If ausgewaehlteArtikel.Count > 0 Then
            Dim objPrinting As New clsPrintingService
            objPrinting.printArtikelList(Grunddaten.Allgemein.PfadArtikelliste, ausgewaehlteArtikel, Printformat.A4, False, "", True, True)
            objPrinting = Nothing
        End If
    End Sub


    Private Sub printDefinedArtikelDetails()
        Dim ausgewaehlteArtikel As List(Of clsBaseArtikel) = getCheckedArtikelList()
        If ausgewaehlteArtikel.Count > 0 Then
            Dim objPrinting As New clsPrintingService
            objPrinting.printArtikelDetails(Grunddaten.Allgemein.PfadArtikelDetails, ausgewaehlteArtikel)
            objPrinting = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Prints the whole list currently shown by MainForm, not only marked tiles.
    ''' </summary>
    Private Sub printArtikelList()
        Dim objPrinting As New clsPrintingService
        objPrinting.printArtikelList(Grunddaten.Allgemein.PfadArtikelliste, MainForm.getCurArtikelListBySelectedDB, Printformat.A4, False, "", True, False)
        objPrinting = Nothing

    End Sub

    Private Sub printQuickArtikelList()
        Dim objPrinting As New clsPrintingService
        objPrinting.printArtikelList(Grunddaten.Allgemein.PfadSchnellDruck, MainForm.getCurArtikelListBySelectedDB, Printformat.A4, False, "", True, True)
        objPrinting = Nothing
    End Sub

    Private Sub checkBestaende()
        objutil.ShowArtikelBestaende(thisArtikel, MainForm)
    End Sub


    ''' <summary>
    ''' Opens the detail view for this article, then moves focus to the add-to-cart button.
    ''' </summary>
    Private Sub cmd_info_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_info.Click
        Dim objDetaills As New ArtikelDetailNeu(thisArtikel, objStrings, objutil, MainForm)
        objDetaills.Einblenden()
        AddWarenkorb.Focus()
    End Sub

    ''' <summary>
    ''' A double click on the tile or any label switches MainForm to single view, opens this article
    ''' there and records its running number as the last single-view selection.
    ''' </summary>
    Private Sub txtTitel_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDoubleClick, txtTitel.MouseDoubleClick, txtAutor.MouseDoubleClick, txtPreis.MouseDoubleClick
        MainForm.setAnsicht_Einzel()
        propArtikel_Suche_Einzel.OpenAndSelectArtikel(thisArtikel)

        MainForm.lastSelectedArtikelEinzel = thisArtikel.LfdNrIntern


    End Sub


    Private Sub AddWarenkorb_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddWarenkorb.Click
        objutil.addToWarenkorb(False)
    End Sub

    ''' <summary>
    ''' Holding the left button while moving starts a copy drag carrying the article's internal
    ''' running number.
    ''' </summary>
    Private Sub SlideShowArtikel_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove

        If e.Button = Windows.Forms.MouseButtons.Left Then

            Me.DoDragDrop(artikel.LfdNrIntern, DragDropEffects.Copy)

        End If

    End Sub
End Class
