' Gathers shared helpers for the windows in one class: modal message and input dialogs centred
' over the main window, form placement and fading, grid colouring and context menus, lookup of the
' articles behind the current view's selection, file and folder utilities, HTTP and FTP probes,
' CSV export of grids, and order storage. Most members read shared state through ObjectHandler
' (main form, settings, view mode) and ArtikelHandler (the finished-article, cart and note lists),
' so they expect the main form and settings to be loaded already. Article lookups go through the
' internal number in cell 0 of a grid row. getViewGrid picks the grid, getInterneNr and
' getListInterneNr read the numbers from it, getArtikelListViaListInterneNr turns them into
' articles, and addToWarenkorb and addToNotizzettel pass those articles on. The dialog helpers all
' centre their windows through setlocation.
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Globalization

''' <summary>
''' The program's helpers that the windows and classes share: messages and input boxes, window
''' placement, grid options and colours, files and folders, downloads, the current article of the
''' shown view, cart and note list, offers and wanted items of the Belletra web service, exports.
''' </summary>
Public Class clsUtils

    ''' <summary>
    ''' Shared by every instance. RandomizeArtikelList and GetRandomInt both draw from this one
    ''' generator instead of creating a new one on each call.
    ''' </summary>
    Private Shared objRandom As New Random()

#Region "Meldungen"
    ''' <summary>
    ''' Shows a modal box with only an OK button. The caller's style flags are added to the OK-only
    ''' flag. Without an owner the main form is used, and the box is centred only when that owner is
    ''' visible; otherwise it keeps its own start position.
    ''' </summary>
    Public Sub showMessageOK(ByVal text As String, Optional ByVal titel As String = "Hinweis", Optional ByVal style As MessageBoxStyle = MessageBoxStyle.Standard, Optional ByVal owner As Form = Nothing)
        Dim msg As New Quatero.Basis.Forms.EvrovanMsgBox(text, CType(Quatero.Basis.Forms.EvrovanMsgBoxStyle.ButtonOKOnly + style, Quatero.Basis.Forms.EvrovanMsgBoxStyle), "OK", "", titel)
        If owner Is Nothing Then owner = ObjectHandler.MainForm
        If owner IsNot Nothing AndAlso owner.Visible Then setlocation(msg, owner)
        msg.ShowDialog()
    End Sub

    ''' <summary>Yes/No question with own button texts; Yes (6) or No (7) as MsgBoxResult.</summary>
    Public Function showMessageYesNo(ByVal text As String, ByVal titel As String, Optional ByVal textJa As String = "Ja", Optional ByVal textNein As String = "Nein", Optional ByVal style As MessageBoxStyle = MessageBoxStyle.Standard, Optional ByVal owner As Form = Nothing, Optional ByVal defaultNein As Boolean = False) As MsgBoxResult
        ' The box style is the sum of three flags: custom Yes/No buttons, the caller's picture
        ' style, and the default button. defaultNein=True makes No the default, so pressing Enter
        ' does not confirm the action.
        Dim boxStyle As Integer = Quatero.Basis.Forms.EvrovanMsgBoxStyle.ButtonYesNoCustum + style + If(defaultNein, Quatero.Basis.Forms.EvrovanMsgBoxStyle.DefaultButtonNo, Quatero.Basis.Forms.EvrovanMsgBoxStyle.DefaultButtonYes)
        Dim msg As New Quatero.Basis.Forms.EvrovanMsgBox(text, CType(boxStyle, Quatero.Basis.Forms.EvrovanMsgBoxStyle), textJa, textNein, titel)
        If owner Is Nothing Then owner = ObjectHandler.MainForm
        If owner IsNot Nothing AndAlso owner.Visible Then setlocation(msg, owner)
        msg.ShowDialog()
        ' Every result other than the Yes result maps to No, so callers can treat anything but Yes
        ' as a refusal.
        If msg.Result = Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanYes Then Return MsgBoxResult.Yes
        Return MsgBoxResult.No
    End Function

    ''' <summary>
    ''' Builds a three-line question: the number from getArtikelnummerString (EAN, else ISBN, else
    ''' order number), the title, and the question itself. No is the default button, and the buttons
    ''' read Löschen and Nicht löschen.
    ''' </summary>
    Public Function showMessageBoxDeleteArtikel(ByVal artikel As clsBaseArtikel) As MsgBoxResult
        Return showMessageYesNo("Soll der Artikel " & getArtikelnummerString(artikel) & vbCrLf & artikel.Titel & vbCrLf & "wirklich gelöscht werden?", "Artikel löschen", "Löschen", "Nicht löschen", MessageBoxStyle.PictureExclamation, Nothing, True)
    End Function

    ''' <summary>
    ''' Passes the call on to ObjectHandler, so forms and helpers share one push-info display.
    ''' </summary>
    Public Sub showPushInfo(ByVal text As String, ByVal anzeigeDauerSekunden As Integer)
        ObjectHandler.showPushInfo(text, anzeigeDauerSekunden)
    End Sub

    ''' <summary>Reads the message file of the program folder (push.txt) and shows its text once.</summary>
    Public Sub checkPushInfoExists(ByVal anzeigeDauerSekunden As Integer)
        ' The file is looked for in the program folder, not in the working directory.
        Dim datei As String = Path.Combine(Application.StartupPath, "push.txt")
        If File.Exists(datei) Then
            Dim text As String = FileToString(datei)
            ' Blank or whitespace-only text is not shown, but the file is deleted either way, so
            ' each file placed there is shown at most once.
            If text.Trim <> "" Then showPushInfo(text, anzeigeDauerSekunden)
            File.Delete(datei)
        End If
    End Sub

    ''' <summary>
    ''' Builds a plain modal input dialog at run time. OK or Enter (the AcceptButton) returns the
    ''' typed text. Cancel, Escape or closing the window returns wertBeiAbbruch, so a caller can
    ''' detect cancelling only by passing a value the user would not type.
    ''' </summary>
    Public Function showInputBox(ByVal text As String, ByVal titel As String, ByVal vorgabe As String, ByVal passwort As Boolean, Optional ByVal wertBeiAbbruch As String = "") As String
        Dim frm As New Form With {.Text = titel, .FormBorderStyle = FormBorderStyle.FixedDialog, .Width = 420, .Height = 150, .MinimizeBox = False, .MaximizeBox = False}
        Dim lbl As New Label With {.Text = text, .Left = 10, .Top = 10, .Width = 390, .Height = 36}
        ' passwort=True masks the input with the system password character.
        Dim txt As New TextBox With {.Text = vorgabe, .Left = 10, .Top = 50, .Width = 390, .UseSystemPasswordChar = passwort}
        Dim ok As New Button With {.Text = "OK", .Left = 240, .Top = 80, .DialogResult = DialogResult.OK}
        Dim abbr As New Button With {.Text = "Abbrechen", .Left = 325, .Top = 80, .DialogResult = DialogResult.Cancel}
        frm.Controls.AddRange(New Control() {lbl, txt, ok, abbr})
        frm.AcceptButton = ok : frm.CancelButton = abbr
        ' The dialog is centred over the main form only when that form exists and is visible;
        ' otherwise the default start position applies.
        If ObjectHandler.MainForm IsNot Nothing AndAlso ObjectHandler.MainForm.Visible Then setlocation(frm, ObjectHandler.MainForm)
        If frm.ShowDialog() = DialogResult.OK Then Return txt.Text
        Return wertBeiAbbruch
    End Function

    ''' <summary>Asks for the quantity of one article of an export; Menge gets the value entered.</summary>
    Public Function showInputBoxForExport(ByRef Menge As Integer, ByVal ArtikelNr As String, ByVal wertBeiAbbruch As Integer, ByVal startwert As Integer, ByVal bereitsUebertragen As Integer) As EingabeResult
        ' The box gets the cancel value, the start value and the quantity already transferred.
        ' Menge is set from box.Value whatever the result, so callers must check the returned
        ' EingabeResult before using it.
        Dim box As New ExportBox(ArtikelNr, wertBeiAbbruch, startwert, bereitsUebertragen)
        Dim result As EingabeResult = box.ShowDialog(ObjectHandler.MainForm)
        Menge = box.Value
        Return result
    End Function
#End Region

#Region "Fenster"
    ''' <summary>Centres subform over mainform.</summary>
    Public Shared Sub setlocation(ByVal subform As Form, ByVal mainform As Form)
        ' Manual is set first so that the Location assigned below takes effect when the form is
        ' shown.
        subform.StartPosition = FormStartPosition.Manual
        If mainform Is Nothing Then
            subform.StartPosition = FormStartPosition.CenterScreen
            Return
        End If
        ' Integer division centres both axes. For example, a main form at Left 100 and Width 800
        ' with a subform 400 wide gives X = 100 + (800 - 400) \ 2 = 300. A subform wider than the
        ' main form ends up left of the main form's edge.
        subform.Location = New Point(mainform.Left + (mainform.Width - subform.Width) \ 2, mainform.Top + (mainform.Height - subform.Height) \ 2)
    End Sub

    ''' <summary>The place right under the control (a filter field) for a window that opens there.</summary>
    Public Function getLocationUnderFilter(ByVal mainform As Form, ByVal ctl As Control, ByVal frm As Form) As Point
        ' The control's bottom-left corner, converted to screen coordinates.
        Dim p As Point = ctl.PointToScreen(New Point(0, ctl.Height))
        ' If the window would reach past the main form's right edge, it is moved left until the
        ' two right edges meet, but never left of the main form's left edge. For example, with the
        ' main form at Left 0 and Right 1000, a window 300 wide and a control at X 900, X becomes
        ' Max(0, 700) = 700.
        If mainform IsNot Nothing AndAlso p.X + frm.Width > mainform.Right Then p.X = Math.Max(mainform.Left, mainform.Right - frm.Width)
        Return p
    End Function

    ''' <summary>Fades a form in or out.</summary>
    Public Sub initVisibility(ByVal frm As Form, ByVal richtung As BlendDirection, ByVal speed As BlendSpeed, ByVal schliessen As Boolean)
        ' The step grows with the integer value of the speed enum. Value 0 gives 0.05 per tick
        ' (about 20 ticks); value 3 gives 0.2 (5 ticks). Each tick sleeps 10 ms on the calling
        ' thread, so the UI thread is busy for the whole fade.
        Dim schritt As Double = 0.05 * (CInt(speed) + 1)
        If richtung = BlendDirection.Einblenden Then
            ' Opacity is set to 0 before Show so the form does not appear fully opaque for a
            ' moment.
            frm.Opacity = 0
            If Not frm.Visible Then frm.Show()
            Do While frm.Opacity < 1
                ' Math.Min clamps the last step, so Opacity ends at exactly 1 and the loop stops.
                frm.Opacity = Math.Min(1, frm.Opacity + schritt)
                frm.Refresh() : Threading.Thread.Sleep(10)
            Loop
        Else
            ' Fades out from the current opacity. A form already at 0 goes straight to hiding or
            ' closing.
            Do While frm.Opacity > 0
                frm.Opacity = Math.Max(0, frm.Opacity - schritt)
                frm.Refresh() : Threading.Thread.Sleep(10)
            Loop
            ' schliessen chooses Close over Hide; Hide keeps the instance so it can be shown
            ' again.
            If schliessen Then frm.Close() Else frm.Hide()
        End If
    End Sub

    ''' <summary>Brings the window with this title to the front.</summary>
    Public Sub setFrontWindows(ByVal titel As String)
        Try
            ' AppActivate throws when no window has this title. The exception is swallowed, so a
            ' missing window goes unreported.
            AppActivate(titel)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>Brings the merchandise management (LiBraS) to the front.</summary>
    Public Sub setBaseWWSFrontWindow()
        setFrontWindows("LiBraS")
    End Sub

    Public Sub initFont(ByVal grd As DataGridView)
        ' The font comes from the general settings, so every grid passed here uses the same
        ' configured font.
        grd.DefaultCellStyle.Font = ObjectHandler.Grunddaten.Allgemein.getFont
    End Sub

    Public Sub saveEvrovanDatagridOptions(ByVal grd As Quatero.Controls.EvrovanDataGridView, Optional ByVal option_ As Quatero.Controls.EvrovanDataGridViewSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll)
        grd.SaveOptions()
    End Sub

    Public Sub LoadEvrovanDatagridOptions(ByVal grd As Quatero.Controls.EvrovanDataGridView, Optional ByVal option_ As Quatero.Controls.EvrovanDataGridViewSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll)
        grd.LoadOptions()
    End Sub

    ''' <summary>Marks the rows of cart and note grids: marked articles in the colour of the settings.</summary>
    Public Sub setColorGrid(ByVal grd As DataGridView)
        ' Rows whose article cannot be resolved keep their current colour. Cart or note marking
        ' takes priority over the CD/DVD highlight. Rows matching neither are reset to
        ' Color.Empty, so colours from an earlier pass do not remain.
        For Each row As DataGridViewRow In grd.Rows
            Dim artikel As clsBaseArtikel = getArtikelOfRow(row)
            If artikel Is Nothing Then Continue For
            If artikel.WarenkorbMarkiert OrElse artikel.NotizzettelMarkiert Then
                row.DefaultCellStyle.BackColor = Color.LightYellow
            ElseIf ObjectHandler.Grunddaten.Allgemein.Color_Hervorheben_CD_DVD_Active AndAlso isCDDVD(artikel) Then
                row.DefaultCellStyle.BackColor = Color.LightBlue
            Else
                row.DefaultCellStyle.BackColor = Color.Empty
            End If
        Next
    End Sub

    ''' <summary>Colours the cart row of this article.</summary>
    Public Sub UpdateWarenkorbColor(ByVal artikel As clsBaseArtikel, ByVal vordergrund As Color, ByVal hintergrund As Color)
        ' Does nothing before the main form exists.
        If ObjectHandler.MainForm Is Nothing Then Return
        For Each row As DataGridViewRow In ObjectHandler.MainForm.grdWarenkorb.Rows
            ' Compares cell 0 as text with the article's internal number. Every matching row is
            ' coloured, not only the first.
            If CStr(row.Cells(0).Value) = CStr(artikel.LfdNrIntern) Then
                row.DefaultCellStyle.ForeColor = vordergrund
                row.DefaultCellStyle.BackColor = hintergrund
            End If
        Next
    End Sub

    ''' <summary>Adds the web searches for the clicked term (ObjectHandler.InternetSuchbegriff) that the
    ''' settings switch on, and the user's own pages.</summary>
    Public Sub addPopUpStandardItems(ByVal popup As Quatero.Basis.Forms.PopUp)
        Dim a As clsAllgemein = ObjectHandler.Grunddaten.Allgemein
        ' Each read of the PopUp property creates a new handler object, so one instance is taken
        ' here and shared by all entries.
        Dim items As clsPopUpItems = Me.PopUp
        popup.AddItem("Kopieren", AddressOf items.popup_Kopieren)
        If a.popUpShowGoogle Then popup.AddItem("Bei Google suchen", AddressOf items.popUp_SuchenGoogle)
        If a.popUpShowAmazon Then popup.AddItem("Bei Amazon suchen", AddressOf items.popUp_SuchenAmazon)
        If a.popUpShowEbay Then popup.AddItem("Bei Ebay suchen", AddressOf items.popUp_SuchenEbay)
        If a.popUpShowWikipedia Then popup.AddItem("Bei Wikipedia suchen", AddressOf items.popUp_SuchenWiki)
        If a.popUpShowPerlentaucher Then popup.AddItem("Bei Perlentaucher suchen", AddressOf items.popUp_SuchenPerlentaucher)
        If a.PopUpShowBelletristikcouch Then popup.AddItem("Bei Belletristikcouch suchen", AddressOf items.popUp_BelletristikCouch)
        If a.PopUpShowKrimiCouch Then popup.AddItem("Bei Krimicouch suchen", AddressOf items.popUp_KrimiCouch)
        If a.PopUpShowHistocouch Then popup.AddItem("Bei Histocouch suchen", AddressOf items.popUp_HistoCouch)
        If a.PopUpShowJugendbuchcouch Then popup.AddItem("Bei Jugendbuchcouch suchen", AddressOf items.popUp_JugendbuchCouch)
        If a.PopUpShowKinderbuchcouch Then popup.AddItem("Bei Kinderbuchcouch suchen", AddressOf items.popUp_KinderbuchCouch)
        If a.PopUpShowKochbuchcouch Then popup.AddItem("Bei Kochbuchcouch suchen", AddressOf items.popUp_KochbuchCouch)
        If a.PopUpShowPhantastikcouch Then popup.AddItem("Bei Phantastikcouch suchen", AddressOf items.popUp_PhantastikCouch)
        ' Each of the user's own pages gets an entry, and all of them use the same handler,
        ' popUp_CustomPage.
        For Each bezeichnung As String In ObjectHandler.GlobaleVariablen.CustomPages.Bezeichnungen
            popup.AddItem(bezeichnung, AddressOf items.popUp_CustomPage)
        Next
    End Sub

    ''' <summary>True when the settings switch on at least one web search or there are own pages.</summary>
    Public Function checkStandardPopUpAktiv() As Boolean
        Dim a As clsAllgemein = ObjectHandler.Grunddaten.Allgemein
        ' Or evaluates every term. The result is True when any search flag is set or at least one
        ' own page exists.
        Return a.popUpShowGoogle Or a.popUpShowAmazon Or a.popUpShowEbay Or a.popUpShowWikipedia Or a.popUpShowPerlentaucher _
            Or a.PopUpShowBelletristikcouch Or a.PopUpShowKrimiCouch Or a.PopUpShowHistocouch Or a.PopUpShowJugendbuchcouch _
            Or a.PopUpShowKinderbuchcouch Or a.PopUpShowKochbuchcouch Or a.PopUpShowPhantastikcouch _
            Or ObjectHandler.GlobaleVariablen.CustomPages.Bezeichnungen.Count > 0
    End Function

    ''' <summary>The handlers of the web search entries.</summary>
    Public ReadOnly Property PopUp As clsPopUpItems
        Get
            ' Not cached: each read returns a new clsPopUpItems bound to this instance.
            Return New clsPopUpItems(Me)
        End Get
    End Property

    Public Sub AmazonRegionAuswahlAnzeigen(ByVal sender As Control)
        Dim popup As New Quatero.Basis.Forms.PopUp(sender)
        ' One entry per enum value, labelled with the value's name.
        For Each region As AmazonRegion In [Enum].GetValues(GetType(AmazonRegion))
            ' Copied into a local inside the loop so that each lambda captures its own region
            ' value.
            Dim r As AmazonRegion = region
            ' Clicking an entry writes the region straight into the shared access settings;
            ' nothing is saved here.
            popup.AddItem(region.ToString, Sub(s, e) ObjectHandler.Grunddaten.AmazonZugang.Region = r)
        Next
        popup.Show()
    End Sub

    Public Sub AbebooksRegionAuswahlAnzeigen(ByVal sender As Control)
        Dim popup As New Quatero.Basis.Forms.PopUp(sender)
        For Each region As AbeBooksRegion In [Enum].GetValues(GetType(AbeBooksRegion))
            Dim r As AbeBooksRegion = region
            ' Same pattern as above, for the region of the second access setting.
            popup.AddItem(region.ToString, Sub(s, e) ObjectHandler.Grunddaten.ZVABZugang.Region = r)
        Next
        popup.Show()
    End Sub
#End Region

#Region "Artikel der Ansicht"
    ''' <summary>
    ''' Resolves a row's article from the internal number in cell 0. It searches the finished
    ''' articles, then the cart, then the note list, and the first hit wins. Any conversion error,
    ''' such as an empty cell, gives Nothing.
    ''' </summary>
    Private Function getArtikelOfRow(ByVal row As DataGridViewRow) As clsBaseArtikel
        Try
            Dim nr As Long = CLng(row.Cells(0).Value)
            Dim artikel As clsBaseArtikel = ArtikelHandler.getArtikelViaInterneNummer(nr, ArtikelHandler.fertigeArtikel, False)
            If artikel Is Nothing Then artikel = ArtikelHandler.getArtikelViaInterneNummer(nr, ArtikelHandler.Warenkorb, False)
            If artikel Is Nothing Then artikel = ArtikelHandler.getArtikelViaInterneNummer(nr, ArtikelHandler.NotizzettelListe, False)
            Return artikel
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>The article grid of the view that the search window shows (Nothing for the cover view).</summary>
    Private Function getViewGrid() As DataGridView
        ' Reads the main form's view mode, so the main form must exist. Cover mode, and any other
        ' mode not listed, falls through to Nothing.
        Select Case ObjectHandler.MainForm.Maskenmodus
            Case MaskenModus.Einzel : Return ObjectHandler.propArtikel_Suche_Einzel.grdArtikel
            Case MaskenModus.Liste : Return ObjectHandler.propArtikel_Suche_Liste.grdArtikel
            Case MaskenModus.Spalten : Return ObjectHandler.propArtikel_Suche_Spalte.grdArtikel
        End Select
        Return Nothing
    End Function

    ''' <summary>Internal number of the current article of the view, -1 when there is none.</summary>
    Public Function getInterneNr() As Long
        ' The cover view has no grid, so the slide show supplies its selected number itself.
        If ObjectHandler.MainForm.Maskenmodus = MaskenModus.Cover Then Return ObjectHandler.propArtikel_Suche_SlideShow.getSelectedInterneNr()
        Dim grd As DataGridView = getViewGrid()
        ' -1 means there is no current row; getCurArtikelFromView passes it to the lookup
        ' unchanged.
        If grd Is Nothing OrElse grd.CurrentRow Is Nothing Then Return -1
        Return CLng(grd.CurrentRow.Cells(0).Value)
    End Function

    ''' <summary>Internal numbers of the selected articles of the view (the current one when none is selected).</summary>
    Public Function getListInterneNr() As List(Of Long)
        If ObjectHandler.MainForm.Maskenmodus = MaskenModus.Cover Then Return ObjectHandler.propArtikel_Suche_SlideShow.getListInterneNr()
        Dim lst As New List(Of Long)
        Dim grd As DataGridView = getViewGrid()
        If grd Is Nothing Then Return lst
        ' Only whole selected rows count. When none are selected, the current row is used, which
        ' gives at most one number.
        For Each row As DataGridViewRow In grd.SelectedRows
            lst.Add(CLng(row.Cells(0).Value))
        Next
        If lst.Count = 0 AndAlso grd.CurrentRow IsNot Nothing Then lst.Add(CLng(grd.CurrentRow.Cells(0).Value))
        Return lst
    End Function

    ''' <summary>
    ''' Numbers with no match in quelle are dropped silently, so the result can be shorter than
    ''' nummern. The order follows nummern, and a repeated number yields the same article twice.
    ''' </summary>
    Public Function getArtikelListViaListInterneNr(ByVal nummern As List(Of Long), ByVal quelle As List(Of clsBaseArtikel)) As List(Of clsBaseArtikel)
        Dim lst As New List(Of clsBaseArtikel)
        For Each nr As Long In nummern
            Dim artikel As clsBaseArtikel = ArtikelHandler.getArtikelViaInterneNummer(nr, quelle, False)
            If artikel IsNot Nothing Then lst.Add(artikel)
        Next
        Return lst
    End Function

    Public Function getCurArtikelFromView() As clsBaseArtikel
        Return ArtikelHandler.getArtikelViaInterneNummer(getInterneNr(), ArtikelHandler.fertigeArtikel, True)
    End Function

    ''' <summary>Puts the selected articles of the view into the cart (with the order data dialog when asked).</summary>
    Public Sub addToWarenkorb(ByVal mitBestelldaten As Boolean)
        ' Only the finished-article list is searched, so selected numbers missing from it are
        ' skipped. An empty result shows a five-second push message and adds nothing.
        Dim lst As List(Of clsBaseArtikel) = getArtikelListViaListInterneNr(getListInterneNr(), ArtikelHandler.fertigeArtikel)
        If lst.Count = 0 Then
            showPushInfo("Es wurde kein Artikel ausgewählt.", 5)
            Return
        End If
        ' With order data, the whole list goes in one call with the flag set; without it, each
        ' article is added on its own.
        If mitBestelldaten Then
            ArtikelHandler.addWarenkorbArtikel(lst, True)
        Else
            For Each artikel As clsBaseArtikel In lst
                ArtikelHandler.addWarenkorbArtikel(artikel)
            Next
        End If
    End Sub

    Public Sub addToNotizzettel(ByVal mitBestelldaten As Boolean)
        ' Same lookup as for the cart, but every article is added to the note list one at a time,
        ' and mitBestelldaten makes no difference here.
        Dim lst As List(Of clsBaseArtikel) = getArtikelListViaListInterneNr(getListInterneNr(), ArtikelHandler.fertigeArtikel)
        If lst.Count = 0 Then
            showPushInfo("Es wurde kein Artikel ausgewählt.", 5)
            Return
        End If
        For Each artikel As clsBaseArtikel In lst
            ArtikelHandler.addNotizzettelArtikel(artikel)
        Next
    End Sub

    ''' <summary>True when the article may go into the cart: it has an EAN or ISBN and is not an eBook that the settings keep out.</summary>
    Public Function checkAddWarenkorb(ByVal artikel As clsBaseArtikel) As Boolean
        ' Nothing, and articles with neither EAN nor ISBN, are refused; after that the eBook rule
        ' of checkAndDisableEbook decides.
        If artikel Is Nothing Then Return False
        If artikel.EAN = "" AndAlso artikel.ISBN = "" Then Return False
        Return Not checkAndDisableEbook(artikel)
    End Function

    Public Function checkPreisAnzeigen(ByVal artikel As clsBaseArtikel) As Boolean
        ' Prices are shown only when the article has a price list with at least one entry; Nothing
        ' at any level gives False.
        Return artikel IsNot Nothing AndAlso artikel.Preise IsNot Nothing AndAlso artikel.Preise.Count > 0
    End Function

    Public Function isEbook(ByVal artikel As clsBaseArtikel) As Boolean
        ' An article counts as an eBook when an eBook format is set, or when the binding text
        ' contains EBOOK or E-BOOK in any letter case, since UCase is applied before the check.
        Return artikel.EbookFormat <> "" OrElse UCase(artikel.Einband).Contains("EBOOK") OrElse UCase(artikel.Einband).Contains("E-BOOK")
    End Function

    Public Function isCDDVD(ByVal artikel As clsBaseArtikel) As Boolean
        ' Binding and product type are joined and upper-cased, so CD or DVD anywhere in either
        ' field matches, even as part of a longer word.
        Dim einband As String = UCase(artikel.Einband & " " & artikel.Produkttyp)
        Return einband.Contains("CD") OrElse einband.Contains("DVD")
    End Function

    ''' <summary>True when the article is an eBook of Umbreit and the settings keep such eBooks out.</summary>
    Public Function checkAndDisableEbook(ByVal artikel As clsBaseArtikel) As Boolean
        ' All three conditions must hold: the article is an eBook, it comes from the database
        ' source checked here, and that source's access settings switch eBook export off.
        Return isEbook(artikel) AndAlso artikel.DatenbankHerkunft = SuchArt.DB_Umbreit AndAlso ObjectHandler.Grunddaten.UmbreitZugang.DisableEbookExport
    End Function

    Public Function getArtikelnummerString(ByVal artikel As clsBaseArtikel) As String
        ' The first non-empty number wins: EAN, then ISBN, then the order number. The prefix shows
        ' which kind it is.
        If artikel.EAN <> "" Then Return "EAN " & artikel.EAN
        If artikel.ISBN <> "" Then Return "ISBN " & artikel.ISBN
        Return "Nr. " & artikel.Bestellnummer
    End Function

    ''' <summary>The availability picture: green when available, red when not.</summary>
    Public Function getLieferbarkeitsImage(ByVal artikel As clsBaseArtikel) As Image
        ' Creates a new 16x16 bitmap on each call, with a 12-pixel circle inset by 2 pixels; the
        ' caller receives the new bitmap.
        Dim bmp As New Bitmap(16, 16)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.FillEllipse(If(artikel.Lieferbar, Brushes.Green, Brushes.Red), 2, 2, 12, 12)
        End Using
        Return bmp
    End Function

    Public Sub ShowArtikelBestaende(ByVal artikel As clsBaseArtikel, ByVal owner As Form)
        If artikel Is Nothing Then Return
        ' The EAN is preferred, and the ISBN is used when the EAN is empty. The window is shown
        ' modeless with owner as its owner.
        Dim frm As New Artikel_Umsätze(IIf(artikel.EAN <> "", artikel.EAN, artikel.ISBN).ToString)
        setlocation(frm, owner)
        frm.Show(owner)
    End Sub

    ''' <summary>Opens the search of the site for the clicked term (ObjectHandler.InternetSuchbegriff) in the browser.</summary>
    Public Sub InternetSucheAufbauen(ByVal anbieter As String)
        ' The term is URL-encoded first; an empty term opens nothing.
        Dim begriff As String = Uri.EscapeDataString(ObjectHandler.InternetSuchbegriff)
        If begriff = "" Then Return
        Dim url As String
        Select Case anbieter
            Case "Amazon" : url = "https://www.amazon.de/s?k=" & begriff
            Case "Ebay" : url = "https://www.ebay.de/sch/i.html?_nkw=" & begriff
            Case "Wiki" : url = "https://de.wikipedia.org/w/index.php?search=" & begriff
            Case "Perlentaucher" : url = "https://www.perlentaucher.de/suche?q=" & begriff
            Case "Google" : url = "https://www.google.de/search?q=" & begriff
            ' Unknown provider names fall back to a web search for the provider name followed by
            ' the term. For example, anbieter "Lexikon" and the term "Harry Potter" give
            ' ...search?q=Lexikon+Harry%20Potter.
            Case Else : url = "https://www.google.de/search?q=" & Uri.EscapeDataString(anbieter) & "+" & begriff
        End Select
        ' Process.Start with a URL opens it in the default browser on the .NET Framework.
        Process.Start(url)
    End Sub

    Public Sub donwloadAmazonPDF(ByVal artikel As clsBaseArtikel)
        ' Opens the PDF link only when one is set.
        If artikel.PDFURL <> "" Then Process.Start(artikel.PDFURL)
    End Sub

    Public Function RandomizeArtikelList(ByVal lst As List(Of clsBaseArtikel)) As List(Of clsBaseArtikel)
        ' Shuffles by sorting on a random key drawn for each element. A new list is returned and
        ' lst itself stays in its order.
        Return lst.OrderBy(Function(a) objRandom.Next()).ToList()
    End Function

    ''' <summary>A number from untergrenze up to wert (both included).</summary>
    Public Function GetRandomInt(ByVal wert As Integer, ByVal untergrenze As Integer) As Integer
        ' When wert is below untergrenze, wert is returned as it is. Next's upper bound is
        ' exclusive, hence wert + 1: GetRandomInt(5, 1) returns a value from 1 to 5.
        If wert < untergrenze Then Return wert
        Return objRandom.Next(untergrenze, wert + 1)
    End Function

    Public Function getLieferantnameViaEnum(ByVal barsortiment As BestellenBeiBarsortiment) As String
        ' Returns the enum name with underscores turned into spaces; for example, a value named
        ' Foo_Bar gives "Foo Bar".
        Return barsortiment.ToString.Replace("_", " ")
    End Function
#End Region

#Region "Angebote und Gesuche (Belletra Webservice)"
    ''' <summary>
    ''' Each call builds a new API object. The search type selects the database source: offers for
    ''' Angebote, wanted items for any other value.
    ''' </summary>
    Private Function BelletraAPI(ByVal typ As BelletraWebserviceSuchtyp) As clsBelletraWebserviceAPI
        If typ = BelletraWebserviceSuchtyp.Angebote Then Return New clsBelletraWebserviceAPI(typ, SuchArt.DB_BELLETRA_ANGEBOTE)
        Return New clsBelletraWebserviceAPI(typ, SuchArt.DB_BELLETRA_GESUCHE)
    End Function

    Public Sub addAngebot(ByVal artikel As clsBaseArtikel)
        ' Adding an offer goes through a dialog centred on the main form, whereas changing and
        ' deleting call the API directly.
        Dim frm As New frmAddAngebot(artikel)
        setlocation(frm, ObjectHandler.MainForm)
        frm.ShowDialog()
    End Sub

    Public Sub alterAngebot(ByVal artikel As clsBaseArtikel)
        BelletraAPI(BelletraWebserviceSuchtyp.Angebote).AngebotAendern(artikel)
    End Sub

    Public Sub deleteAngebot(ByVal artikel As clsBaseArtikel)
        BelletraAPI(BelletraWebserviceSuchtyp.Angebote).AngebotLoeschen(artikel)
    End Sub

    Public Sub alterGesuch(ByVal artikel As clsBaseArtikel)
        BelletraAPI(BelletraWebserviceSuchtyp.Gesuche).gesuchAendern(artikel)
    End Sub

    Public Sub deleteGesuch(ByVal artikel As clsBaseArtikel)
        BelletraAPI(BelletraWebserviceSuchtyp.Gesuche).GesuchLoeschen(artikel)
    End Sub
#End Region

#Region "Dateien"
    ''' <summary>
    ''' Returns False instead of throwing when the folder cannot be created, for example for an
    ''' invalid path or missing rights.
    ''' </summary>
    Public Function checkAndCreateFolder(ByVal pfad As String) As Boolean
        Try
            If Not Directory.Exists(pfad) Then Directory.CreateDirectory(pfad)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>Ends a folder name with the path separator.</summary>
    Public Function MakeValidDirName(ByVal pfad As String) As String
        ' Nothing becomes an empty string, and an empty path stays empty. Any other path gets a
        ' backslash unless it already ends in \ or /; for example, C:\Daten gives C:\Daten\.
        If pfad Is Nothing Then Return ""
        If pfad <> "" AndAlso Not pfad.EndsWith("\") AndAlso Not pfad.EndsWith("/") Then pfad &= "\"
        Return pfad
    End Function

    Public Function getFileName(ByVal pfad As String) As String
        ' Backslashes are first replaced with the platform separator, so the name is also found
        ' where \ is not a separator.
        Return Path.GetFileName(pfad.Replace("\", Path.DirectorySeparatorChar))
    End Function

    Public Function checkIsValidFilename(ByVal name As String, ByVal meldung As Boolean) As Boolean
        ' Rejects blank names, names containing characters the platform forbids in file names, and
        ' backslashes. With meldung=True, the rejected name is shown in a message box.
        Dim ok As Boolean = name.Trim <> "" AndAlso name.IndexOfAny(Path.GetInvalidFileNameChars()) < 0 AndAlso Not name.Contains("\")
        If Not ok AndAlso meldung Then showMessageOK("Der Name """ & name & """ ist als Dateiname nicht zulässig.", "Ungültiger Name")
        Return ok
    End Function

    Public Function FileToString(ByVal datei As String, Optional ByVal encoding As Encoding = Nothing) As String
        ' Without an encoding, the system's default code page is used.
        Return File.ReadAllText(datei, If(encoding, Encoding.Default))
    End Function

    Public Sub FileWriteLine(ByVal verzeichnis As String, ByVal dateiname As String, ByVal text As String, ByVal modus As FileMode)
        ' The result of creating the folder is not checked, so a folder that could not be made
        ' shows up as an exception when the stream opens.
        checkAndCreateFolder(verzeichnis)
        ' modus decides whether the file is appended to or overwritten; for example,
        ' FileMode.Append adds the line at the end. The text is written in the default code page,
        ' followed by a line break.
        Using fs As New FileStream(Path.Combine(verzeichnis, dateiname), modus), sw As New StreamWriter(fs, Encoding.Default)
            sw.WriteLine(text)
        End Using
    End Sub

    ''' <summary>Moves the file to the recycle bin (Windows); where there is none, the file is deleted.</summary>
    Public Sub SendFileToPaperBin(ByVal datei As String)
        If Not File.Exists(datei) Then Return
        ' On Windows NT platforms the file goes to the recycle bin, and only error dialogs are
        ' shown.
        If Environment.OSVersion.Platform = PlatformID.Win32NT Then
            My.Computer.FileSystem.DeleteFile(datei, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
        Else
            File.Delete(datei)
        End If
    End Sub

    ''' <summary>A date (and time) string for file names, e.g. 2024-05-31_14-03-59_123.</summary>
    Public Function getDateStringForFilename(ByVal mitDatum As Boolean, ByVal mitZeit As Boolean, ByVal mitMillisekunden As Boolean) As String
        ' Now is read once so that all parts come from the same instant.
        Dim jetzt As DateTime = Now
        Dim teile As New List(Of String)
        If mitDatum Then teile.Add(jetzt.ToString("yyyy-MM-dd"))
        If mitZeit Then teile.Add(jetzt.ToString("HH-mm-ss"))
        If mitMillisekunden Then teile.Add(jetzt.ToString("fff"))
        ' The parts are joined with underscores; with all flags False the result is empty.
        Return String.Join("_", teile)
    End Function

    ''' <summary>Sets the folder of the settings shared by all work places.</summary>
    Public Sub LoadGlobalPath(ByVal pfad As String)
        ' The path is normalised to end in a separator before init reads it.
        ObjectHandler.GlobalPath.GlobalPath = MakeValidDirName(pfad)
        ObjectHandler.GlobalPath.init()
    End Sub
#End Region

#Region "Text und Werte"
    Public Function nz(ByVal wert As Object, ByVal ersatz As Object) As Object
        ' Both Nothing and DBNull count as missing and return ersatz.
        If wert Is Nothing OrElse IsDBNull(wert) Then Return ersatz
        Return wert
    End Function

    Public Function getStringAfterString(ByVal text As String, ByVal trenner As String) As String
        ' Only the first occurrence counts, and a missing separator gives an empty string. For
        ' example, "a=b=c" with "=" gives "b=c". An empty separator is found at position 0, so the
        ' whole text comes back.
        Dim pos As Integer = text.IndexOf(trenner)
        If pos < 0 Then Return ""
        Return text.Substring(pos + trenner.Length)
    End Function

    ''' <summary>The calendar week of the date (ISO 8601), two digits.</summary>
    Public Function getCalenderWeekBestseller(ByVal datum As Date) As String
        ' Weeks start on Monday, and week 1 is the first week with at least four days in the new
        ' year. The number is formatted with two digits, so week 5 becomes "05".
        Dim kw As Integer = CultureInfo.GetCultureInfo("de-DE").Calendar.GetWeekOfYear(datum, CalendarWeekRule.FirstFourDayWeek, DayOfWeek.Monday)
        Return kw.ToString("00")
    End Function
#End Region

#Region "Web"
    Public Function downloadContentHTTP(ByVal url As String, Optional ByVal encoding As Encoding = Nothing, Optional ByVal timeout As Integer = 10000) As String
        ' The request is synchronous and blocks the caller for up to timeout milliseconds. Errors
        ' such as timeouts or HTTP error statuses reach the caller as a WebException.
        Dim req As HttpWebRequest = CType(WebRequest.Create(url), HttpWebRequest)
        req.Timeout = timeout
        ' Without an encoding, the body is read as UTF-8 whatever the response header says.
        Using resp As WebResponse = req.GetResponse(), reader As New StreamReader(resp.GetResponseStream(), If(encoding, Encoding.UTF8))
            Return reader.ReadToEnd()
        End Using
    End Function

    Public Function downloadContentHTTPWebRequest(ByVal url As String, ByVal timeout As Integer, ByVal encodingName As String) As String
        ' encodingName is resolved by name, for example iso-8859-1; an unknown name throws before
        ' any request is sent.
        Return downloadContentHTTP(url, Encoding.GetEncoding(encodingName), timeout)
    End Function

    ''' <summary>Tries the FTP folder (creates it when asked); True when the server answers.</summary>
    Public Function testFTP(ByVal url As String, ByVal benutzer As String, ByVal passwort As String, ByVal ordnerAnlegen As Boolean) As Boolean
        Try
            ' With ordnerAnlegen the request creates the folder, otherwise it lists it. Any
            ' successful response counts as reachable, and the response is closed at once.
            Dim req As FtpWebRequest = CType(WebRequest.Create(url), FtpWebRequest)
            req.Credentials = New NetworkCredential(benutzer, passwort)
            req.Method = If(ordnerAnlegen, WebRequestMethods.Ftp.MakeDirectory, WebRequestMethods.Ftp.ListDirectory)
            req.Timeout = 10000
            Using resp As FtpWebResponse = CType(req.GetResponse(), FtpWebResponse)
            End Using
            Return True
        Catch ex As WebException
            ' When creating the folder, the file-unavailable status is also accepted as success.
            ' Only WebException is caught; other errors, such as a URL that is not FTP, reach the
            ' caller.
            If ordnerAnlegen AndAlso TypeOf ex.Response Is FtpWebResponse AndAlso CType(ex.Response, FtpWebResponse).StatusCode = FtpStatusCode.ActionNotTakenFileUnavailable Then Return True
            Return False
        End Try
    End Function

    ''' <summary>Calls the service description of the URL; True when it answers.</summary>
    Public Function TestViaWSDL(ByVal url As String, ByVal meldung As Boolean) As Boolean
        Try
            ' "?wsdl" is appended only when the URL has no query yet. Any response within 5
            ' seconds counts as success, and its content is not checked.
            downloadContentHTTP(url & If(url.Contains("?"), "", "?wsdl"), Encoding.UTF8, 5000)
            If meldung Then showMessageOK("Der Webservice ist erreichbar.", "Verbindungstest")
            Return True
        Catch ex As Exception
            If meldung Then showMessageOK("Der Webservice ist nicht erreichbar: " & ex.Message, "Verbindungstest")
            Return False
        End Try
    End Function

    Public Sub sendMail(ByVal adresse As String)
        ' Opens the default mail program through a mailto link.
        Process.Start("mailto:" & adresse)
    End Sub

    Public Function IsAdmin() As Boolean
        ' True only when the current process's identity is in the Administrators role; under UAC,
        ' a process that is not elevated gets False.
        Dim id As Global.System.Security.Principal.WindowsIdentity = Global.System.Security.Principal.WindowsIdentity.GetCurrent()
        Return New Global.System.Security.Principal.WindowsPrincipal(id).IsInRole(Global.System.Security.Principal.WindowsBuiltInRole.Administrator)
    End Function
#End Region

#Region "Export"
    Public Sub ExportISBNList(ByVal lst As List(Of clsBaseArtikel))
        ' Hands the list to a new clsExport.
        Dim export As New clsExport
        export.ExportISBNList(lst)
    End Sub

    ''' <summary>Writes the grid (visible columns) to a CSV file that Excel opens.</summary>
    Public Sub dgvToExcel(ByVal grd As DataGridView)
        ' The suggested file name carries the date and time, without milliseconds.
        Dim dlg As New SaveFileDialog With {.Filter = "CSV (Excel)|*.csv", .FileName = "Export_" & getDateStringForFilename(True, True, False) & ".csv"}
        If dlg.ShowDialog() <> DialogResult.OK Then Return
        Dim sb As New StringBuilder
        ' Takes only the visible columns, in the order they are shown on screen rather than by
        ' column index.
        Dim spalten = grd.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).ToList()
        sb.AppendLine(String.Join(";", spalten.Select(Function(c) c.HeaderText)))
        For Each row As DataGridViewRow In grd.Rows
            If row.IsNewRow Then Continue For
            ' Cells are written as displayed (FormattedValue). Semicolons inside a value become
            ' commas so they do not split the field, and the placeholder row for new entries is
            ' skipped.
            sb.AppendLine(String.Join(";", spalten.Select(Function(c) Convert.ToString(row.Cells(c.Index).FormattedValue).Replace(";", ","))))
        Next
        ' The whole file is written at once in the default code page, replacing any existing file.
        File.WriteAllText(dlg.FileName, sb.ToString, Encoding.Default)
    End Sub

    Public Sub exportToExcel(ByVal sender As Object, ByVal e As EventArgs)
        Dim grd As DataGridView = getViewGrid()
        ' The grid last selected on the main form takes precedence over the view's grid.
        If ObjectHandler.MainForm.lastSelectedDataGrid IsNot Nothing Then grd = ObjectHandler.MainForm.lastSelectedDataGrid
        If grd IsNot Nothing Then dgvToExcel(grd)
    End Sub

    Public Sub ExportArtikelToExcel(ByVal sender As Object, ByVal e As EventArgs)
        Dim grd As DataGridView = getViewGrid()
        If grd IsNot Nothing Then dgvToExcel(grd)
    End Sub
#End Region

#Region "Bestellungen und Bestand"
    ''' <summary>Stores the order: in the order database when it is used, else as order file (VorgangNr.ord) in the order folder.</summary>
    Public Function saveOrder(ByVal order As clsBaseOrder, ByVal pfad As String, ByVal db As clsBestellungDB, ByVal inDatenbank As Boolean) As Boolean
        Try
            ' The database is used only when inDatenbank is set and the order database exists.
            ' Otherwise the order is serialised to the file VorgangNr.ord in pfad, and the
            ' serialiser's result is returned.
            If inDatenbank AndAlso db.isDBCreated(db.DBPATH_ORDER) Then
                db.saveOrder(order)
                Return True
            End If
            Dim xml As New clsXML
            Return xml.SoapSerialize(order, MakeValidDirName(pfad) & order.VorgangNr.ToString & ".ord", False)
        Catch ex As Exception
            ' Any error is logged with the order number and returned as False instead of being
            ' thrown.
            LogDB.LogEintrag(LOGMODUL.ORDER, "Fehler beim Speichern der Bestellung " & order.VorgangNr & " - " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>Adds the stock of the merchandise management (stock server) to the article.</summary>
    Public Sub insertWWSBestand(ByVal artikel As clsBaseArtikel)
        ' Does nothing when no stock server is connected; otherwise the article is filled in
        ' place.
        If ObjectHandler.ComLagerServer IsNot Nothing Then ObjectHandler.ComLagerServer.getLagerdatenFromComServer(artikel)
    End Sub

    ''' <summary>The article with the availability that the supplier reports (KNV: quick availability
    ''' query); the other suppliers have no such query here, so their article comes back as it is.</summary>
    Public Function getArtikelWithBestand(ByVal artikel As clsBaseArtikel, ByVal barsortiment As BestellenBeiBarsortiment) As clsBaseArtikel
        ' Only the supplier checked here has a query, and it runs only when its search object
        ' exists. The quantity asked for is at least 1.
        If barsortiment = BestellenBeiBarsortiment.KNV AndAlso ObjectHandler.Searchhandler.KNV IsNot Nothing Then
            ObjectHandler.Searchhandler.KNV.StartQuickOla(artikel, Math.Max(1, artikel.MengeBestellen), "Anfrage")
        End If
        ' The query changes the article in place, and the same object is returned.
        Return artikel
    End Function
#End Region

End Class
