''' <summary>
''' Shows one article as a tile in the slide-show flow panel, with caption fields, price and VAT,
''' cover image, delivery icon and bundle button. The constructor fills the fields from the article,
''' starts a background cover download when no image is loaded, applies the unselected palette and
''' sizes the tile from the parent's flow panel width. Getting focus or a click recolors the tile as
''' selected and records its LfdNrIntern on MainForm, and leaving restores the unselected palette. A
''' right-click builds a popup whose entries depend on selection mode, cart mode and offer or
''' request ownership, and the actions are passed on to clsUtils, export, printing and web service
''' classes. Batch actions read the ticked tiles from the flow panel through getCheckedArtikelList,
''' which also unticks them.
''' </summary>
Public Class SlideShowArtikel

    Private objStrings As New clsString
    Private frmParent As Artikel_Suchen_SlideShow
    Private objutil As clsUtils
    Private thisArtikel As clsBaseArtikel
    ''' <summary>
    ''' Holds the zoom view most recently opened by a cover click; each click replaces it with a new
    ''' instance.
    ''' </summary>
    Private CoverLupe As CoverView
    ''' <summary>
    ''' Set to True by setSelectedColor and to False by setUnselectedColor, so isSelected reports
    ''' whichever palette was applied last.
    ''' </summary>
    Private m_isSelected As Boolean = False
    Private objXML As New clsXML

    ''' <summary>
    ''' In cart mode the popup leaves out the cart, export and note entries, AddWarenkorb does
    ''' nothing, and sorting and full-list printing use ArtikelHandler.Warenkorb instead of the
    ''' current search list.
    ''' </summary>
    Private blnWarenkorbModus As Boolean = False

#Region "Properties"

    ''' <summary>
    ''' Mirrors the tile's checkbox; getCheckedArtikelList reads it on every tile in the flow panel
    ''' to build batch lists.
    ''' </summary>
    Public ReadOnly Property zurWeiterverarbeitungMarkiert() As Boolean
        Get
            Return check_InWarenkorb.Checked
        End Get

    End Property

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

    Public Property WarenkorbModusAktiv() As Boolean
        Get
            Return blnWarenkorbModus
        End Get
        Set(ByVal value As Boolean)
            blnWarenkorbModus = value
        End Set
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' Losing focus always returns the tile to the unselected palette, whatever it showed before.
    ''' </summary>
    Private Sub SlideShowArtikel_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave

        setUnselectedColor()

    End Sub

    ''' <summary>
    ''' Picks the background by precedence: the cart color wins outright; otherwise e-book, then
    ''' CD/DVD (only while that highlight is switched on), then a fixed default. A request article
    ''' with stock can then override that choice.
    ''' </summary>
    Public Sub setUnselectedColor()

        m_isSelected = False
        If thisArtikel.inWarenkorb Then
            setColor(Color.White, Color.FromArgb(Grunddaten.Allgemein.Color_WarenkorbArtikel), False)
        Else
            ' The e-book check is made before the CD/DVD check, so an article that passes both
            ' gets the e-book color.
            If objutil.checkAndDisableEbook(thisArtikel) Then
                setColor(Color.Black, Color.FromArgb(Grunddaten.Allgemein.Color_Ebook), False)
            ElseIf Grunddaten.Allgemein.Color_Hervorheben_CD_DVD_Active AndAlso objutil.isCDDVD(thisArtikel) Then
                setColor(Color.Black, Color.FromArgb(Grunddaten.Allgemein.Color_CD_DVD), False)
            Else
                setColor(Color.Black, Color.FromArgb(237, 240, 224), False)
            End If

            ' Runs after the base color is set, so for request-database articles a positive stock
            ' replaces even the e-book or CD/DVD color. "-/-/-" marks no stock figure and skips
            ' the test.
            If Not artikel.MengeAufLager = "-/-/-" Then
                If artikel.DatenbankHerkunft = SuchArt.DB_BELLETRA_GESUCHE Then
                    Try
                        ' Only the first character is tested. For example, "3 Stk" gives "3",
                        ' which is numeric and greater than 0, so the stock color is applied; "0"
                        ' or a leading letter keeps the earlier color. Any conversion error is
                        ' swallowed and the earlier color stays.
                        If IsNumeric(Strings.Left(artikel.MengeAufLager, 1)) Then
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
    ''' Focuses the tile before coloring and then records the article's LfdNrIntern in
    ''' MainForm.lastSelectedArtikelCover. Unlike the unselected palette, it has no CD/DVD or stock
    ''' variants.
    ''' </summary>
    Public Sub setSelectedColor()

        m_isSelected = True
        Me.Focus()
        If artikel.inWarenkorb Then
            setColor(Color.FromArgb(Grunddaten.Allgemein.Color_WarenkorbArtikel - 1000), Color.LightSeaGreen, True)
        Else
            If objutil.checkAndDisableEbook(thisArtikel) Then
                setColor(Color.White, Color.FromArgb(Grunddaten.Allgemein.Color_Ebook), True)
            Else
                setColor(Color.Black, Color.FromArgb(200, 230, 208), True)
            End If
        End If
        MainForm.lastSelectedArtikelCover = thisArtikel.LfdNrIntern

    End Sub

    ''' <summary>
    ''' Named Enter but bound to GotFocus, so any way the tile gains focus, including the Focus
    ''' calls in the click handlers, applies the selected palette.
    ''' </summary>
    Private Sub SlideShowArtikel_Enter_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus

        Me.setSelectedColor()

    End Sub

    ''' <summary>
    ''' Applies one font color and one background color to every caption field, so the fields read
    ''' as part of the panel. The three buttons get the background color as their fore color.
    ''' </summary>
    Public Sub setColor(ByVal fontColor As Color, ByVal backcolor As Color, ByVal selected As Boolean)

        Me.BackColor = backcolor
        cmd_info.ForeColor = backcolor
        cmd_LieferInfo.ForeColor = backcolor
        cmd_IsBundle.ForeColor = backcolor

        txtEAN.ForeColor = fontColor
        txtDB.ForeColor = fontColor
        txtMwst.ForeColor = fontColor
        txtPreis.ForeColor = fontColor
        txtProdukttyp.ForeColor = fontColor
        txtTitel.ForeColor = fontColor
        txtAutor.ForeColor = fontColor
        lblWWS.ForeColor = fontColor
        txtMeldenummer.ForeColor = fontColor
        txtVerlag.ForeColor = fontColor

        txtEAN.BackColor = backcolor
        txtDB.BackColor = backcolor
        txtMwst.BackColor = backcolor
        txtPreis.BackColor = backcolor
        txtProdukttyp.BackColor = backcolor
        txtTitel.BackColor = backcolor
        txtAutor.BackColor = backcolor
        lblWWS.BackColor = backcolor
        txtMeldenummer.BackColor = backcolor
        txtVerlag.BackColor = backcolor

        ' The panel border is the only visual difference passed in by the selected flag: 3D when
        ' selected, single line otherwise.
        If selected Then
            Me.BorderStyle = BorderStyle.Fixed3D
        Else
            Me.BorderStyle = BorderStyle.FixedSingle
        End If

        ' Field borders are cleared on every call, so the fields keep looking like plain labels
        ' whichever palette is applied.
        txtEAN.BorderStyle = BorderStyle.None
        txtDB.BorderStyle = BorderStyle.None
        txtMwst.BorderStyle = BorderStyle.None
        txtPreis.BorderStyle = BorderStyle.None
        txtProdukttyp.BorderStyle = BorderStyle.None
        txtTitel.BorderStyle = BorderStyle.None
        txtAutor.BorderStyle = BorderStyle.None
        lblWWS.BorderStyle = BorderStyle.None
        txtMeldenummer.BorderStyle = BorderStyle.None
        txtVerlag.BorderStyle = BorderStyle.None

    End Sub

#Region "Constructors"

    ''' <summary>
    ''' Order matters: controls must exist before initFont and the field assignments. frmParent must
    ''' be set before fitToSize, which reads the parent's flow panel. setUnselectedColor needs
    ''' thisArtikel and objutil already assigned.
    ''' </summary>
    Public Sub New(ByRef artikel As clsBaseArtikel, ByRef parent As Artikel_Suchen_SlideShow, ByRef util As clsUtils)

        InitializeComponent()
        initFont()

        frmParent = parent
        objutil = util
        thisArtikel = artikel

        txtDB.Text = artikel.DatenbankHerkunft
        txtEAN.Text = artikel.EAN
        txtProdukttyp.Text = artikel.Produkttyp
        txtTitel.Text = artikel.Titel
        txtVerlag.Text = artikel.Verlag

        ' The "MNr:" prefix is added only when the reporting number is not blank after trimming;
        ' otherwise the field keeps its designer text.
        If Trim(artikel.Meldenummer) <> "" Then txtMeldenummer.Text = "MNr:" & artikel.Meldenummer

        ' An article with no authors makes Autoren(0) throw; the exception is swallowed and the
        ' author field stays as designed.
        Try
            txtAutor.Text = artikel.Autoren(0).Name
        Catch ex As Exception

        End Try

        ' The raw stock string is shown after the "WWS: " prefix, including the "-/-/-" marker.
        lblWWS.Text = "WWS: " & artikel.MengeAufLager

        ' clsUtils decides whether the price may be shown; if not, "n.v." is shown instead. Shown
        ' prices use two decimals followed by the currency code, e.g. 12.5 with EUR becomes "12.50
        ' EUR" (decimal separator per current culture).
        If objutil.checkPreisAnzeigen(artikel) Then
            txtPreis.Text = Format(artikel.Preise(0).VKBrutto, "0.00").ToString & " " & artikel.Preise(0).WKZ
        Else
            txtPreis.Text = "n.v."
        End If

        ' Only the first price entry sets the VAT label; a VAT kind outside the three mapped
        ' values hides the label entirely.
        Select Case artikel.Preise(0).MWSTArt
            Case TypMWSTArt.Halb
                txtMwst.Text = "7%"
            Case TypMWSTArt.Voll
                txtMwst.Text = "19%"
            Case TypMWSTArt.Ohne
                txtMwst.Text = "0%"
            Case Else
                txtMwst.Visible = False
        End Select

        ' Both downloads run through delegate BeginInvoke, so the download happens on a pool
        ' thread and setPicture is passed as the completion callback that refreshes the cover.
        If artikel.Image Is Nothing Then
            ' A KNV article without an image URL takes the KNV path even though download itself
            ' only fetches from the article's URLs.
            If artikel.ImageURL = "" And artikel.DatenbankHerkunft.Contains("KNV") Then
                Dim task As New getCoverKNV(AddressOf Me.downloadKNV)
                task.BeginInvoke(AddressOf setPicture, Nothing)
            ElseIf artikel.ImageURL <> String.Empty Then
                Dim task As New CoverDownloader(AddressOf Me.download)
                task.BeginInvoke(AddressOf setPicture, Nothing)
                ' Shows whatever artikel.Image holds at this instant; the completion callback
                ' assigns the cover again once the download has returned.
                Cover.Image = artikel.Image
            Else
                Cover.Image = My.Resources.Buch
            End If
        Else
            Cover.Image = artikel.Image
        End If

        ' Without the bundle button, the author field is widened by the button's width so it fills
        ' the freed space.
        If artikel.isBundleArtikel Then
            cmd_IsBundle.Visible = True
        Else
            cmd_IsBundle.Visible = False
            txtAutor.Width += cmd_IsBundle.Width
        End If

        cmd_LieferInfo.Image = objutil.getLieferbarkeitsImage(artikel)

        Me.Cover.SizeMode = PictureBoxSizeMode.Zoom
        setUnselectedColor()

        ' Sizing is done last so the width reflects the parent's flow panel at creation time; the
        ' parent can call fitToSize again later because it is public.
        fitToSize()
    End Sub

    Private Sub initFont()

        Dim controlFont As Font
        controlFont = Grunddaten.Allgemein.getFont

        ' Only direct children whose type name is TextBox, EvrovanTextBox or Label get the configured
        ' font; buttons, the checkbox and the picture box keep the designer font. The comparison
        ' is uppercase, so "Label" matches.
        For Each ctl As Control In Me.Controls
            ' Each control is handled in its own Try, so a failure on one control does not stop
            ' the font being applied to the rest.
            Try
                Select Case UCase(ctl.GetType.Name)
                    Case "TEXTBOX", "SYKATEXTBOX", "LABEL"
                        ctl.Font = controlFont
                End Select
            Catch ex As Exception

            End Try
        Next

    End Sub

    ''' <summary>
    ''' Parameterless delegate used only to run download asynchronously through BeginInvoke.
    ''' </summary>
    Private Delegate Sub CoverDownloader()

    ''' <summary>
    ''' Prefers the large image URL and falls back to the normal one; with neither, artikel.Image is
    ''' left unchanged. The second argument passes whether the source name contains the VLB database
    ''' identifier.
    ''' </summary>
    Private Sub download()

        If artikel.ImageURlBIG <> "" Then
            artikel.Image = objStrings.DownloadPicture(artikel.ImageURlBIG, artikel.DatenbankHerkunft.Contains(SuchArt.DB_VLB))
        ElseIf artikel.ImageURL <> "" Then
            artikel.Image = objStrings.DownloadPicture(artikel.ImageURL, artikel.DatenbankHerkunft.Contains(SuchArt.DB_VLB))
        End If

    End Sub

    Private Delegate Sub getCoverKNV()

    ''' <summary>
    ''' Runs on the pool thread started by the constructor. Because setPicture is also the
    ''' completion callback, the cover is assigned twice for KNV articles.
    ''' </summary>
    Private Sub downloadKNV()

        Dim objKNVApi As New clsKNVAPI

        download()
        setPicture()

        objKNVApi = Nothing

    End Sub

    ''' <summary>
    ''' Any exception from assigning the image, including one raised by calling from the pool
    ''' thread, is swallowed and the cover keeps its previous image.
    ''' </summary>
    Private Sub setPicture()

        Try
            Cover.Image = artikel.Image
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Chooses a column count from the flow panel width and subtracts a small margin per layout.
    ''' For example, 800 px gives CInt((800-38)/3) = 254 with ratio 3; 600 px gives CInt(282.5) =
    ''' 282 (banker's rounding) with ratio 2; 400 px gives 370 with ratio 1.
    ''' </summary>
    Public Sub fitToSize()

        If frmParent.Flow_SlideShow.Width > 750 And frmParent.Flow_SlideShow.Width < 1000 Then
            Me.Width = CInt((frmParent.Flow_SlideShow.Width - 38) / 3)
            frmParent.ratio = 3
        ElseIf frmParent.Flow_SlideShow.Width > 500 And frmParent.Flow_SlideShow.Width <= 750 Then
            Me.Width = CInt((frmParent.Flow_SlideShow.Width - 35) / 2)
            frmParent.ratio = 2
        ElseIf frmParent.Flow_SlideShow.Width <= 500 Then
            Me.Width = frmParent.Flow_SlideShow.Width - 30
            frmParent.ratio = 1
        ElseIf frmParent.Width >= 1000 Then
            Me.Width = CInt((frmParent.Flow_SlideShow.Width - 45) / 4)
            frmParent.ratio = 4
        End If

    End Sub

    ''' <summary>
    ''' Selects the tile and lets pending paint messages run before opening the zoom view, so the
    ''' highlight shows first.
    ''' </summary>
    Private Sub Cover_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Cover.MouseClick

        Me.Focus()
        setSelectedColor()
        Application.DoEvents()

        ' Either mouse button opens the zoom view; errors while opening it are swallowed.
        If e.Button = Windows.Forms.MouseButtons.Right Or e.Button = Windows.Forms.MouseButtons.Left Then

            Try
                If Not thisArtikel Is Nothing Then
                    If Not thisArtikel.Image Is Nothing Then
                        ' The placeholder book image set by the constructor is not enlarged.
                        If Not thisArtikel.Image.Equals(My.Resources.Buch) Then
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
    ''' Shared by the panel and all caption fields, so a right-click anywhere on the tile opens the
    ''' same menu. The Kunde user mode never gets a menu.
    ''' </summary>
    Private Sub SlideShowArtikel_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick, txtEAN.MouseClick, txtDB.MouseClick, txtMwst.MouseClick, txtPreis.MouseClick, txtTitel.MouseClick, txtAutor.MouseClick, txtProdukttyp.MouseClick, txtMeldenummer.MouseClick, txtVerlag.MouseClick

        Me.Focus()
        setSelectedColor()
        Application.DoEvents()

        If e.Button = Windows.Forms.MouseButtons.Right And GlobaleVariablen.BenutzerModus <> Benutzergruppenmodus.Kunde Then
            Dim PopUp As New Quatero.Basis.Forms.PopUp(Me)

            ' When a field was clicked, its text becomes the internet search term. If the sender
            ' is not a Label the cast throws, the exception is swallowed and the previous search
            ' term stays.
            If sender.name <> Me.Name Then
                Try
                    InternetSuchbegriff = CType(sender, Label).Text
                Catch ex As Exception

                End Try

            End If
            ' In selection mode the entries act on all ticked tiles and the single-article menu
            ' below is not built.
            If propArtikel_Suche_SlideShow.SelektionAktiv Then

                ' The cart, export and note entries are left out in cart mode in both menu
                ' branches; the print entries stay.
                If Not blnWarenkorbModus Then
                    PopUp.AddItem("Markierte Artikel in den Warenkorb übertragen", "BuchenAuf", AddressOf Me.ArtikelToWarenkorb)
                    PopUp.AddItem("Markierte Artikel direkt in die Warenwirtschaft exportieren", "BuchenAuf", AddressOf Me.directExport)
                    PopUp.AddItem("Markierte Artikel zu Notizzettel hinzufügen", "Notizen", AddressOf Me.ArtikelToNotizzettel)
                    PopUp.AddItemSeperator()
                End If

                PopUp.AddItem("Schnelldruck", "Drucken", AddressOf Me.printQuickDefinedArtikelList)
                PopUp.AddItem("Markierte Artikel als Artikeldetailseite drucken", "Drucken", AddressOf Me.printDefinedArtikelDetails)
                PopUp.AddItem("Markierte Artikel als Artikelliste drucken", "Drucken", AddressOf Me.printDefinedArtikelList)
            Else
                If Not blnWarenkorbModus Then
                    PopUp.AddItem("Artikel in den Warenkorb legen", "BuchenAuf", AddressOf Me.ArtikelToWarenkorb)
                    PopUp.AddItem("Artikel direkt in die Warenwirtschaft exportieren", "BuchenAuf", AddressOf Me.directExport)
                    PopUp.AddItem("Artikel zu Notizzettel hinzufügen", "Notizen", AddressOf Me.ArtikelToNotizzettel)
                End If

                ' Creating an offer needs the offers database enabled and online buying allowed,
                ' and is refused for articles from the three Belletra offer and request sources.
                If Not Grunddaten.BelletraZugang.propUseDB_AngeboteAllgemein = UseDBArt.Deaktiviert And ObjectHandler.GlobaleVariablen.online_AddAndBuyAngebot And Not artikel.DatenbankHerkunft = SuchArt.DB_BELLETRA_LIBRASANGEBOTE And Not artikel.DatenbankHerkunft = SuchArt.DB_BELLETRA_GESUCHE And Not artikel.DatenbankHerkunft = SuchArt.DB_BELLETRA_ANGEBOTE Then
                    PopUp.AddItem("Angebot einstellen", AddressOf Me.addAngebot)
                End If
                ' Changing or deleting an offer or request requires three things together: the
                ' matching GUID is set, the owning customer number equals the online customer ID,
                ' and the customer group is 2.
                If artikel.BELLETRA_AngebotsGUID <> "" Then
                    If artikel.BELLETRA_KundenNr = ObjectHandler.GlobaleVariablen.Online_KundenID Then
                        If artikel.BELLETRA_KundenGruppe = 2 Then

                            PopUp.AddItem("Angebot ändern", AddressOf Me.alterAngebot)

                        End If
                    End If
                End If

                If artikel.BELLETRA_AngebotsGUID <> "" Then
                    If artikel.BELLETRA_KundenNr = ObjectHandler.GlobaleVariablen.Online_KundenID Then
                        If artikel.BELLETRA_KundenGruppe = 2 Then

                            PopUp.AddItem("Angebot löschen", AddressOf Me.DeleteAngebot)

                        End If
                    End If
                End If

                If artikel.BELLETRA_GesuchsGUID <> "" Then
                    If artikel.BELLETRA_KundenNr = ObjectHandler.GlobaleVariablen.Online_KundenID Then
                        If artikel.BELLETRA_KundenGruppe = 2 Then

                            PopUp.AddItem("Gesuch ändern", AddressOf Me.alterGesuch)

                        End If
                    End If
                End If

                If artikel.BELLETRA_GesuchsGUID <> "" Then
                    If artikel.BELLETRA_KundenNr = ObjectHandler.GlobaleVariablen.Online_KundenID Then
                        If artikel.BELLETRA_KundenGruppe = 2 Then
                            PopUp.AddItem("Gesuch Löschen", AddressOf Me.DeleteGesuch)
                        End If
                    End If
                End If
                ' The sort submenu is offered in every non-selection menu; each entry calls Sort
                ' with its own CoverSortDirection.
                Dim mnu_Sort As New Quatero.Basis.Forms.PopUpMenuItem("Sortieren nach...")
                mnu_Sort.AddItem("Abrufzeitpunkt (Standard)", AddressOf Me.SortArtikelIdent)
                mnu_Sort.AddItem("Autor", AddressOf Me.SortAutor)
                mnu_Sort.AddItem("Titel", AddressOf Me.SortTitel)
                mnu_Sort.AddItem("Verlag", AddressOf Me.SortVerlag)
                mnu_Sort.AddItem("ISBN", AddressOf Me.SortISBN)
                mnu_Sort.AddItem("Preis", AddressOf Me.SortPreis)
                PopUp.AddItemMenue(mnu_Sort)
                Dim mnu_Bestellfunktonen As New Quatero.Basis.Forms.PopUpMenuItem("Bestellfunktionen")

                ' Only the first matching ordering case is offered, and the order-functions
                ' submenu is added only when one of the three cases matches.
                If artikel.DatenbankHerkunft.Contains("Umbreit") And (artikel.Produkttyp = "EBOOK" Or artikel.Produkttyp = "HÖRBUCH-DOWNLOAD") Then
                    mnu_Bestellfunktonen.AddItem("Diesen Artikel bei Umbreit als " & objStrings.CapitalizeString(artikel.Produkttyp) & " bestellen", AddressOf Me.UmbreitOrderEbook)
                    PopUp.AddItemMenue(mnu_Bestellfunktonen)
                ElseIf artikel.BELLETRA_AngebotsGUID <> "" AndAlso ObjectHandler.GlobaleVariablen.online_AddAndBuyAngebot Then
                    mnu_Bestellfunktonen.AddItem("Diesen Artikel beim Anbieter kaufen", AddressOf Me.WebserviceAngebotKaufen)
                    PopUp.AddItemMenue(mnu_Bestellfunktonen)
                ElseIf artikel.BELLETRA_GesuchsGUID <> "" AndAlso ObjectHandler.GlobaleVariablen.online_AddAndBuyAngebot Then
                    mnu_Bestellfunktonen.AddItem("Diesen Artikel an den Suchenden verkaufen", AddressOf Me.WebserviceGesuchVerkaufen)
                    PopUp.AddItemMenue(mnu_Bestellfunktonen)
                End If


                PopUp.AddItemSeperator()


                PopUp.AddItem("Schnelldruck", "Drucken", AddressOf Me.printQuickArtikelList)
                PopUp.AddItem("Artikeldetaills ausdrucken", "Drucken", AddressOf Me.printArtikelDetaills)
                PopUp.AddItem("Gesamte Artikelliste ausdrucken", "Drucken", AddressOf Me.printArtikelList)

                PopUp.AddItemSeperator()
                PopUp.AddItem("Bestandsabfrage starten", AddressOf Me.checkBestaende)

                ' Standard entries from clsUtils are appended last, only when clsUtils reports
                ' them active.
                If objutil.checkStandardPopUpAktiv Then objutil.addPopUpStandardItems(PopUp)

            End If

            PopUp.Show()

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
    ''' Sorts the list currently on screen, the cart in cart mode or the selected database's list
    ''' otherwise, ascending by the chosen key, and hands the result to
    ''' MainForm.fertigeArtikelLaden. A Nothing source list leaves the display untouched.
    ''' </summary>
    Private Sub Sort(ByVal SortDirection As CoverSortDirection)

        Dim objList As List(Of clsBaseArtikel)
        Dim objSortedList As List(Of clsBaseArtikel)

        If blnWarenkorbModus Then
            objList = ArtikelHandler.Warenkorb
        Else
            objList = ObjectHandler.MainForm.getCurArtikelListBySelectedDB
        End If

        objSortedList = Nothing

        If Not objList Is Nothing Then
            Select Case SortDirection
                Case CoverSortDirection.ArtikelIdent
                    objSortedList = (From n In objList Order By n.ArtikelID).ToList
                Case CoverSortDirection.ISBN
                    objSortedList = (From n In objList Order By n.ISBN).ToList
                Case CoverSortDirection.Preis
                    objSortedList = (From n In objList Order By n.Preise(0).VKBrutto).ToList
                Case CoverSortDirection.Titel
                    objSortedList = (From n In objList Order By n.Titel).ToList
                Case CoverSortDirection.Verlag
                    objSortedList = (From n In objList Order By n.Verlag).ToList
                Case CoverSortDirection.Autor
                    ' Author sorting uses only the first listed author, and price sorting uses
                    ' only the first price entry.
                    objSortedList = (From n In objList Order By n.Autoren(0).Name).ToList
            End Select
        End If

        If Not objSortedList Is Nothing Then
            ObjectHandler.MainForm.fertigeArtikelLaden(objSortedList)
            ' In cart mode, ActivateWarenkorbModus is called again after the sorted list has been
            ' handed over.
            If blnWarenkorbModus Then
                propArtikel_Suche_SlideShow.ActivateWarenkorbModus()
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
    ''' Does not use this tile's article: it looks up the target by clsUtils' current internal
    ''' number in ArtikelHandler.fertigeArtikel and passes that to deleteGesuch.
    ''' </summary>
    Private Sub DeleteGesuch(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As clsBaseArtikel = ArtikelHandler.getArtikelViaInterneNummer(objutil.getInterneNr, ArtikelHandler.fertigeArtikel, True)

        objutil.deleteGesuch(target)

    End Sub
    ''' <summary>
    ''' Buys the offer shown on this tile under the online customer ID, using the Galrivik customer
    ''' group; the web service client is set up for offers.
    ''' </summary>
    Private Sub WebserviceAngebotKaufen()

        Dim API As New clsBelletraWebserviceAPI(BelletraWebserviceSuchtyp.Angebote, "", False, False)
        API.buyAngebot(artikel, ObjectHandler.GlobaleVariablen.Online_KundenID, BelleTra.WebService.WebService.KundenGruppe.Galrivik)

    End Sub
    ''' <summary>
    ''' Same pattern as WebserviceAngebotKaufen, but sells against the request using a client set up
    ''' for requests.
    ''' </summary>
    Private Sub WebserviceGesuchVerkaufen()

        Dim API As New clsBelletraWebserviceAPI(BelletraWebserviceSuchtyp.Gesuche, "", False, False)
        API.sellGesuch(artikel, ObjectHandler.GlobaleVariablen.Online_KundenID, BelleTra.WebService.WebService.KundenGruppe.Galrivik)

    End Sub

    Private Sub UmbreitOrderEbook()

        Dim ebookFO As New frmOrderEbook(artikel, MainForm)
        ebookFO.initOrderUmbreit(New clsUmbreitAPI)

    End Sub

    ''' <summary>
    ''' Does nothing in cart mode; otherwise tells clsUtils whether to take the ticked tiles
    ''' (selection mode) or a single article.
    ''' </summary>
    Private Sub ArtikelToWarenkorb()

        If Not blnWarenkorbModus Then
            If propArtikel_Suche_SlideShow.SelektionAktiv = True Then
                objutil.addToWarenkorb(True)
            Else
                objutil.addToWarenkorb(False)
            End If
        End If

    End Sub

    ''' <summary>
    ''' In selection mode exports the ticked articles as a list, otherwise only this tile's article.
    ''' </summary>
    Private Sub directExport()

        Dim objExport As New clsExport

        If propArtikel_Suche_SlideShow.SelektionAktiv = True Then

            Dim checkedArtikel As List(Of clsBaseArtikel) = getCheckedArtikelList()

            ' The export flag is set on the returned list entries, which are the results of Clone,
            ' not the objects shown in the tiles.
            For i As Integer = 0 To checkedArtikel.Count - 1
                checkedArtikel(i).WarenkorbMarkiert = True
            Next

            objExport.ExportListArtikel(checkedArtikel)

        Else

            objExport.exportSingleArtikel(thisArtikel, True, False)

        End If

        objExport = Nothing

    End Sub

    ''' <summary>
    ''' Collects Clone results of every ticked tile and unticks each one as it goes, so a second
    ''' call right after returns an empty list. If the flow panel holds a control that is not a
    ''' SlideShowArtikel, the cast throws and the entries gathered up to that point are returned.
    ''' </summary>
    Private Function getCheckedArtikelList() As List(Of clsBaseArtikel)

        Dim tmpArtList As New List(Of clsBaseArtikel)

        Try
            For Each sldArt As SlideShowArtikel In propArtikel_Suche_SlideShow.Flow_SlideShow.Controls
                If sldArt.zurWeiterverarbeitungMarkiert = True Then
                    tmpArtList.Add(sldArt.artikel.Clone)
                    sldArt.check_InWarenkorb.Checked = False
                End If
            Next
        Catch ex As Exception

        End Try

        Return tmpArtList

    End Function

    Private Sub ArtikelToNotizzettel()

        If propArtikel_Suche_SlideShow.SelektionAktiv = True Then
            objutil.addToNotizzettel(True)
        Else
            objutil.addToNotizzettel(False)
        End If

    End Sub

    Private Sub printArtikelDetaills()

        Try
            Dim objPrint As New clsPrintingService

            objPrint.printArtikelDetails(ObjectHandler.Grunddaten.Allgemein.PfadArtikelDetails, thisArtikel)

            objPrint = Nothing

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Prints nothing when no tile is ticked. Because collecting unticks the tiles, the marks are
    ''' gone after printing.
    ''' </summary>
    Private Sub printDefinedArtikelList()

        Dim tmpList As List(Of clsBaseArtikel)

        tmpList = getCheckedArtikelList()

        If tmpList.Count > 0 Then
            Dim objPrint As New clsPrintingService
            objPrint.printArtikelList(ObjectHandler.Grunddaten.Allgemein.PfadArtikelliste, tmpList, Printformat.A4, False, "", True, False)
            objPrint = Nothing
        End If

    End Sub

    Private Sub printQuickDefinedArtikelList()

        Dim tmpList As List(Of clsBaseArtikel)

        tmpList = getCheckedArtikelList()

        If tmpList.Count > 0 Then
            Dim objPrint As New clsPrintingService
            ' Identical to printDefinedArtikelList except for the last argument, True, which
            ' distinguishes the quick print.
            objPrint.printArtikelList(ObjectHandler.Grunddaten.Allgemein.PfadArtikelliste, tmpList, Printformat.A4, False, "", True, True)
            objPrint = Nothing
        End If

    End Sub

    Private Sub printDefinedArtikelDetails()

        Dim tmpList As List(Of clsBaseArtikel)

        tmpList = getCheckedArtikelList()

        If tmpList.Count > 0 Then
            Dim objPrint As New clsPrintingService
            objPrint.printArtikelDetails(ObjectHandler.Grunddaten.Allgemein.PfadArtikelDetails, tmpList)
            objPrint = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Prints the whole current list, not the ticks: the cart in cart mode, otherwise the selected
    ''' database's list.
    ''' </summary>
    Private Sub printArtikelList()

        Dim objPrint As New clsPrintingService

        If blnWarenkorbModus Then
            objPrint.printArtikelList(ObjectHandler.Grunddaten.Allgemein.PfadArtikelliste, ArtikelHandler.Warenkorb, Printformat.A4, False, "", True, False)
        Else
            objPrint.printArtikelList(ObjectHandler.Grunddaten.Allgemein.PfadArtikelliste, ObjectHandler.MainForm.getCurArtikelListBySelectedDB, Printformat.A4, False, "", True, False)
        End If

        objPrint = Nothing

    End Sub

    ''' <summary>
    ''' Same source choice as printArtikelList, but uses the quick-print path and passes True as the
    ''' last argument.
    ''' </summary>
    Private Sub printQuickArtikelList()

        Dim objPrint As New clsPrintingService

        If blnWarenkorbModus Then
            objPrint.printArtikelList(ObjectHandler.Grunddaten.Allgemein.PfadSchnellDruck, ArtikelHandler.Warenkorb, Printformat.A4, False, "", True, True)
        Else
            objPrint.printArtikelList(ObjectHandler.Grunddaten.Allgemein.PfadSchnellDruck, ObjectHandler.MainForm.getCurArtikelListBySelectedDB, Printformat.A4, False, "", True, True)
        End If

        objPrint = Nothing

    End Sub

    Private Sub checkBestaende()

        objutil.ShowArtikelBestaende(thisArtikel, ObjectHandler.MainForm)

    End Sub

    ''' <summary>
    ''' Opens the detail view for this article, then moves focus to the AddWarenkorb button on the
    ''' tile.
    ''' </summary>
    Private Sub cmd_info_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_info.Click

        Dim frmDetail As ArtikelDetailNeu

        frmDetail = New ArtikelDetailNeu(thisArtikel, objStrings, objutil, ObjectHandler.MainForm)
        frmDetail.Einblenden()
        AddWarenkorb.Focus()

    End Sub

    ''' <summary>
    ''' Switches the main window to single view, opens this article there and records its
    ''' LfdNrIntern as the last single-view selection.
    ''' </summary>
    Private Sub txtTitel_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDoubleClick, txtEAN.MouseDoubleClick, txtDB.MouseDoubleClick, txtMwst.MouseDoubleClick, txtPreis.MouseDoubleClick, txtTitel.MouseDoubleClick, txtAutor.MouseDoubleClick, txtProdukttyp.MouseDoubleClick, txtMeldenummer.MouseDoubleClick, txtVerlag.MouseDoubleClick

        ObjectHandler.MainForm.setAnsicht_Einzel()
        ObjectHandler.propArtikel_Suche_Einzel.OpenAndSelectArtikel(thisArtikel)
        ObjectHandler.MainForm.lastSelectedArtikelEinzel = thisArtikel.LfdNrIntern

    End Sub

    Private Sub AddWarenkorb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddWarenkorb.Click

        If Not blnWarenkorbModus Then
            objutil.addToWarenkorb(False)
        End If

    End Sub

#End Region

#Region "Drag and Drop"

    ''' <summary>
    ''' Any move with the left button down starts a drag, and DoDragDrop blocks until the drop ends.
    ''' </summary>
    Private Sub SlideShowArtikel_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove

        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Drop targets receive the article's LfdNrIntern as the drag data, not the article
            ' object, and only a copy effect is offered.
            DoDragDrop(artikel.LfdNrIntern, DragDropEffects.Copy)
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Shows a notice with the number of contained articles, passing 5 as the second argument to
    ''' showPushInfo.
    ''' </summary>
    Private Sub cmd_IsBundle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_IsBundle.Click

        objutil.showPushInfo("Dieser Artikel ist ein Bundle-Artikel und enthält " & artikel.ContainedBundleArtikel.Count & " weitere Artikel", 5)

    End Sub

#End Region

End Class
