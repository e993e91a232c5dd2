' Manages the form's note list and shopping basket, both held in ArtikelHandler. It moves articles
' between the two lists, exports them through objExport, refreshes their stock and price data, and
' shows the current grid row in the detail view. Most list operations follow the same order:
' change the ArtikelHandler lists, redraw the grids with RefreshNotizzettel/RefreshWarenkorb, then
' save with objXML.tempArtikelSpeichern(False). The file also holds the search box's context menu
' and clipboard insert, the support buttons, the splitter layout that shows or hides the note
' panel, and the choice of result list based on which source button is checked.
Imports Quatero.Controls
Imports System.Windows.Forms

Partial Public Class Artikel_Suchen
    Inherits Quatero.Basis.Forms.EvrovanForm

    ''' <summary>
    ''' Shows the note grid's current article in the detail view, only in single-mask mode. The
    ''' article is found by the internal number in the row's first cell and gets its stock reloaded
    ''' before display. Focus then returns to the grid so keyboard navigation continues there. Any
    ''' exception is swallowed, including the one raised when the grid has no current row.
    ''' </summary>
    Private Sub LoadArtikelNotizzettel()

        Dim artikel As clsBaseArtikel = Nothing
        Dim curIntNr As Long = -1

        Try

            If ObjectHandler.MainForm.Maskenmodus = MaskenModus.Einzel Then
                ' The cell value is converted implicitly to Long. An empty or non-numeric cell
                ' throws, which the Catch turns into a silent no-op.
                curIntNr = grdNotizZettel.CurrentRow.Cells.Item(0).Value
                If curIntNr > -1 Then
                    artikel = ArtikelHandler.getArtikelViaInterneNummer(curIntNr, ArtikelHandler.NotizzettelListe, True)
                    If artikel IsNot Nothing Then
                        reloadArtikelData(artikel)
                        ObjectHandler.showDetailArtikel(artikel, ObjectHandler.Grunddaten.Allgemein.RabattImmerAnzeigen, False, True)
                        grdNotizZettel.Focus()
                    End If
                End If
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Passes the article to objUtil.insertWWSBestand so its stock figures are filled in before
    ''' display.
    ''' </summary>
    Private Sub reloadArtikelData(ByRef artikel As clsBaseArtikel)

        objUtil.insertWWSBestand(artikel)

    End Sub

    ''' <summary>
    ''' Refreshes every note article from a freshly fetched copy (objUtil.getArtikelWithBestand,
    ''' using the article's own BestellenBei). Selected fields are copied onto the existing objects
    ''' instead of replacing them, so the list keeps the same instances. Afterwards stock is
    ''' reinserted, the list is saved and redrawn, the wait dialog opened first is closed, and a
    ''' push message is shown with the argument 5.
    ''' </summary>
    Private Sub ReloadNotizzettelArtikel()

        ObjectHandler.WaitHandler.show(Me)

        Dim artikel_i As clsBaseArtikel = Nothing
        Dim artikel_o As clsBaseArtikel = Nothing

        For Each artikel_i In ArtikelHandler.NotizzettelListe
            If artikel_i IsNot Nothing Then
                ' artikel_o serves only as a data source; artikel_i is the object that stays in
                ' NotizzettelListe.
                artikel_o = objUtil.getArtikelWithBestand(artikel_i, artikel_i.BestellenBei)

                'Lieferbarkeit fuer alle uebernehmen
                artikel_i.MengeLieferbar = artikel_o.MengeLieferbar

                Try
                    If artikel_o IsNot Nothing Then

                        ' Prices are overwritten only when the fresh copy has at least one price,
                        ' so an empty lookup result does not wipe existing prices. Preise and
                        ' PreiseOriginal are replaced together so they stay from the same source.
                        If artikel_o.Preise IsNot Nothing AndAlso artikel_o.Preise.Count > 0 Then
                            artikel_i.Preise = artikel_o.Preise
                            artikel_i.PreiseOriginal = artikel_o.PreiseOriginal
                        End If

                        ' An empty title from the lookup leaves the old title in place.
                        If artikel_o.Titel <> "" Then
                            artikel_i.Titel = artikel_o.Titel
                        End If

                        ' Change dates and bundle data are copied unconditionally, even when empty
                        ' in the fresh copy.
                        artikel_i.Aenderungsdatum = artikel_o.Aenderungsdatum
                        artikel_i.PreisAenderugsdatum = artikel_o.PreisAenderugsdatum
                        artikel_i.ContainedBundleArtikel = artikel_o.ContainedBundleArtikel
                        artikel_i.isBundleArtikel = artikel_o.isBundleArtikel
                    End If
                Catch ex As Exception
                End Try

                ' Stock is inserted after the field copy, so it applies to the updated article.
                objUtil.insertWWSBestand(artikel_i)
            End If
        Next

        ' Saving happens before the redraw, so the grid and the saved state reflect the same data.
        objXML.tempArtikelSpeichern(False)

        RefreshNotizzettel(True, -1)

        ObjectHandler.WaitHandler.close()

        objUtil.showPushInfo("Artikeldaten im Notizzettel wurden aktualisiert", 5)

    End Sub

    ''' <summary>
    ''' Basket counterpart of LoadArtikelNotizzettel. It runs only in single-mask mode and when
    ''' Warenkorb_LoadArtikelOnRefreshErlaubt is set, does no stock reload, and passes False as the
    ''' last showDetailArtikel argument where the note variant passes True.
    ''' </summary>
    Private Sub loadArtikelWarenkorb()

        Dim artikel As clsBaseArtikel

        Try
            If ObjectHandler.MainForm.Maskenmodus = MaskenModus.Einzel And Warenkorb_LoadArtikelOnRefreshErlaubt Then
                artikel = getCurArtikel(Me.grdWarenkorb, ArtikelHandler.Warenkorb)
                If artikel IsNot Nothing Then
                    ObjectHandler.showDetailArtikel(artikel, ObjectHandler.Grunddaten.Allgemein.RabattImmerAnzeigen, False, False)
                    grdWarenkorb.Focus()
                End If
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Copies every basket article into the note list with its MengeBestellen. On the first failed
    ''' add the method returns at once: articles already added stay in the note list, the basket is
    ''' not cleared, and nothing is redrawn or saved.
    ''' </summary>
    Private Sub WarenKorbGesamtInNotizzettel()

        Try

            For Each artikel As clsBaseArtikel In ArtikelHandler.Warenkorb
                If Not ArtikelHandler.addNotizzettelArtikel(artikel, artikel.MengeBestellen) Then
                    Exit Sub
                End If
            Next
            ' Clearing happens only after every add succeeded. The argument here is False; the
            ' marked-only variant below passes True.
            ArtikelHandler.ClearWarenkorb(False)

            RefreshNotizzettel(True, -1)
            RefreshWarenkorb(True, -1)

            objXML.tempArtikelSpeichern(False)

        Catch ex As Exception
            LogDB.LogEintrag(LOGMODUL.WARENKORB, "Warenkorb in Notizzettel - " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Same flow as WarenKorbGesamtInNotizzettel, but it considers only articles with
    ''' WarenkorbMarkiert set and calls ClearWarenkorb(True) afterwards. A failed add also returns
    ''' early without clearing, redrawing or saving.
    ''' </summary>
    Private Sub WarenkorbMarkiertInNotizzettel()
        Try
            For Each artikel As clsBaseArtikel In ArtikelHandler.Warenkorb
                If artikel.WarenkorbMarkiert Then
                    If Not ArtikelHandler.addNotizzettelArtikel(artikel, artikel.MengeBestellen) Then
                        Exit Sub
                    End If
                End If
            Next

            ArtikelHandler.ClearWarenkorb(True)

            RefreshNotizzettel(True, -1)
            RefreshWarenkorb(True, -1)

            objXML.tempArtikelSpeichern(False)

        Catch ex As Exception
            LogDB.LogEintrag(LOGMODUL.WARENKORB, "Warenkorb in Notizzettel - " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Sends the whole note list to the basket. The originals get WarenkorbMarkiert set, while
    ''' clones go into the basket list, so resetting order data touches only the clones. Cancel on
    ''' the order-data question returns with the basket unchanged, though the markings on the
    ''' originals are already set. After a successful add, the user is offered to clear the note
    ''' list unless it is protected. Redraw and save run whether or not the add succeeded.
    ''' </summary>
    Private Sub AlleNotizenInWarenkorb()

        Dim mitBestelldaten As Boolean = True
        Dim warenkorb As New List(Of clsBaseArtikel)


        For Each artikel In ArtikelHandler.NotizzettelListe
            artikel.WarenkorbMarkiert = True
            warenkorb.Add(artikel.Clone)
        Next

        For Each artikel As clsBaseArtikel In warenkorb
            ArtikelHandler.resetBestelldaten(artikel)
        Next

        ' With the external order program on, this block is skipped and mitBestelldaten keeps its
        ' initial True. Otherwise the question is asked only for the built-in program with more
        ' than one article. Example: 3 articles, answer No gives False; a single article gives
        ' False without asking.
        If Not ObjectHandler.Grunddaten.SettingsOrder.ExternesBestellprogrammbenutzen Then
            If ObjectHandler.Grunddaten.SettingsOrder.UseGalrivikBestellprogramm Then
                If warenkorb.Count > 1 Then
                    Select Case objUtil.showMessageYesNo("Sollen einheitliche Bestelldaten für alle Artikel eingetragen werden?", "Einheitliche Bestelldaten", "Einheitliche Bestelldaten", "Bestelldaten verschieden", MessageBoxStyle.Standard)
                        Case Windows.Forms.DialogResult.Yes
                            mitBestelldaten = True
                        Case Windows.Forms.DialogResult.No
                            mitBestelldaten = False
                        Case Windows.Forms.DialogResult.Cancel
                            Exit Sub
                    End Select
                Else
                    mitBestelldaten = False
                End If
            Else
                mitBestelldaten = False
            End If
        End If

        If ArtikelHandler.addWarenkorbArtikel(warenkorb, mitBestelldaten) Then
            If Not Me.isNotizzettelProtected AndAlso objUtil.showMessageYesNo("Soll der Notizzettel gelöscht werden?", "Löschen", "Notizzettel löschen", "Notizzettel nicht löschen", MessageBoxStyle.Standard) = DialogResult.Yes Then
                ArtikelHandler.clearNotizzettel(False)
            End If
        End If

        RefreshNotizzettel(True, -1)
        RefreshWarenkorb(True, -1)

        objXML.tempArtikelSpeichern(False)

    End Sub

    ''' <summary>
    ''' Marks every note article for the basket and exports the live list, not clones, in one call.
    ''' No redraw or save follows.
    ''' </summary>
    Private Sub AlleNotizenInWWS()

        For i As Integer = 0 To ArtikelHandler.NotizzettelListe.Count - 1
            ArtikelHandler.NotizzettelListe(i).WarenkorbMarkiert = True
        Next

        objExport.ExportListArtikel(ArtikelHandler.NotizzettelListe)

    End Sub

    ''' <summary>
    ''' Sends the marked note articles to the basket. The delete question comes first; for a
    ''' protected list delfromNotizzettel stays False without asking. Cancelling the later
    ''' order-data question returns after that answer, with nothing changed.
    ''' </summary>
    Private Sub MarkierteNotizenInWarenkorb()

        Dim mitBestelldaten As Boolean = True
        Dim notizzettelpos As Integer = ArtikelHandler.NotizzettelListe.Count - 1
        Dim delfromNotizzettel As Boolean = False
        Dim markierteArtikelListe As List(Of clsBaseArtikel)

        If Not Me.isNotizzettelProtected Then
            If objUtil.showMessageYesNo("Sollen die Artikel nach dem übertragen aus dem Notizzettel gelöscht werden?", "Artikel löschen", "Artikel löschen", "Artikel nicht löschen", MessageBoxStyle.Standard) = DialogResult.Yes Then
                delfromNotizzettel = True
            Else
                delfromNotizzettel = False
            End If
        End If

        ' ToList builds a new list that holds the same article objects. resetBestelldaten below
        ' therefore changes the note entries themselves, unlike AlleNotizenInWarenkorb, which
        ' works on clones.
        markierteArtikelListe = ArtikelHandler.NotizzettelListe.Where(Function(z) z.NotizzettelMarkiert = True).ToList

        If Not ObjectHandler.Grunddaten.SettingsOrder.ExternesBestellprogrammbenutzen Then
            If ObjectHandler.Grunddaten.SettingsOrder.UseGalrivikBestellprogramm Then
                If markierteArtikelListe.Count > 1 Then
                    Select Case objUtil.showMessageYesNo("Sollen einheitliche Bestelldaten für alle Artikel eingetragen werden?", "Einheitliche Bestelldaten", "Einheitliche Bestelldaten", "Bestelldaten verschieden", MessageBoxStyle.Standard)
                        Case Windows.Forms.DialogResult.Yes
                            mitBestelldaten = True
                        Case Windows.Forms.DialogResult.No
                            mitBestelldaten = False
                        Case Windows.Forms.DialogResult.Cancel
                            Exit Sub
                    End Select
                Else
                    mitBestelldaten = False
                End If
            Else
                mitBestelldaten = False
            End If
        End If

        For z As Integer = 0 To markierteArtikelListe.Count - 1
            ArtikelHandler.resetBestelldaten(markierteArtikelListe(z))
        Next

        If ArtikelHandler.addWarenkorbArtikel(markierteArtikelListe, mitBestelldaten) Then
            ' The loop walks the separate filtered list, so removing entries from NotizzettelListe
            ' does not shift its indices. Markings are cleared only when the add succeeded.
            For i As Integer = 0 To markierteArtikelListe.Count - 1
                markierteArtikelListe(i).NotizzettelMarkiert = False
                If delfromNotizzettel Then
                    ArtikelHandler.RemoveNotizzettelArtikel(markierteArtikelListe(i))
                End If
            Next
        End If

        RefreshNotizzettel(True, -1)
        RefreshWarenkorb(True, -1)

        objXML.tempArtikelSpeichern(False)

    End Sub

    ''' <summary>
    ''' Removes all marked note articles.
    ''' </summary>
    Private Sub removeMarkedNotizzettelArtikel()

        Dim notizzettelpos As Integer = ArtikelHandler.NotizzettelListe.Count - 1

        Try
            For z As Integer = 0 To notizzettelpos
                If ArtikelHandler.NotizzettelListe.Item(z).NotizzettelMarkiert Then
                    ArtikelHandler.RemoveNotizzettelArtikel(ArtikelHandler.NotizzettelListe.Item(z))
                    ' Setting z to -1 makes Next continue at 0, so the scan restarts after each
                    ' removal because indices have shifted. The For bound is fixed when the loop
                    ' starts, so the new notizzettelpos does not shorten it. Once removals have
                    ' happened, the scan reaches an index past the new end, and the Catch ends it
                    ' after every remaining item has been checked.
                    z = -1
                    notizzettelpos = ArtikelHandler.NotizzettelListe.Count - 1
                End If
            Next
        Catch ex As Exception
        End Try

        RefreshNotizzettel(True, -1)

        objXML.tempArtikelSpeichern(False)

    End Sub

    ''' <summary>
    ''' Returns clones of the marked note articles and leaves their markings untouched, so callers
    ''' can change the result without affecting the note list.
    ''' </summary>
    Private Function getMarkedNotizzettelArtikel() As List(Of clsBaseArtikel)

        Dim artikelListe As New List(Of clsBaseArtikel)

        For z As Integer = 0 To ArtikelHandler.NotizzettelListe.Count - 1
            If ArtikelHandler.NotizzettelListe.Item(z).NotizzettelMarkiert Then
                artikelListe.Add(ArtikelHandler.NotizzettelListe.Item(z).Clone)
            End If
        Next

        Return artikelListe

    End Function

    ''' <summary>
    ''' Exports clones of the marked note articles. Each found item is unmarked first, so the
    ''' restart at z = -1 cannot find it again. Example: 4 items with items 1 and 3 marked: find 1,
    ''' restart, find 3, restart, then scan 0 to 3 with no match and stop. The Try inside the loop
    ''' means an index past the end skips just that pass.
    ''' </summary>
    Private Sub MarkierteNotizenInWWS()

        Dim notizzettelpos As Integer = ArtikelHandler.NotizzettelListe.Count - 1
        Dim markierteArtikelListe As New List(Of clsBaseArtikel)

        For z As Integer = 0 To notizzettelpos
            Try
                If ArtikelHandler.NotizzettelListe.Item(z).NotizzettelMarkiert Then
                    ArtikelHandler.NotizzettelListe.Item(z).NotizzettelMarkiert = False
                    ArtikelHandler.NotizzettelListe.Item(z).WarenkorbMarkiert = True
                    markierteArtikelListe.Add(ArtikelHandler.NotizzettelListe.Item(z).Clone)
                    z = -1
                    notizzettelpos = ArtikelHandler.NotizzettelListe.Count - 1
                End If
            Catch ex As Exception
            End Try
        Next

        ' The export runs only when at least one article was marked.
        If markierteArtikelListe.Count > 0 Then
            objExport.ExportListArtikel(markierteArtikelListe)
        End If

        RefreshNotizzettel(True, -1)

        objXML.tempArtikelSpeichern(False)

    End Sub

    ''' <summary>
    ''' Moves the current basket row into the note list with its MengeBestellen. It leaves the
    ''' basket only when the add succeeded. The redraw runs only when a row article was found; the
    ''' save always runs.
    ''' </summary>
    Private Sub WarenkorbInNotiz()

        Try

            Dim artikel As clsBaseArtikel

            artikel = getCurArtikel(grdWarenkorb, ArtikelHandler.Warenkorb)
            If artikel IsNot Nothing Then
                If ArtikelHandler.addNotizzettelArtikel(artikel, artikel.MengeBestellen) Then
                    ArtikelHandler.Warenkorb.Remove(artikel)
                End If
                RefreshNotizzettel(True, -1)
                RefreshWarenkorb(True, -1)
            End If

            objXML.tempArtikelSpeichern(False)

        Catch ex As Exception
            LogDB.LogEintrag(LOGMODUL.WARENKORB, "Warenkorb in Notizzettel - " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Sends the current note row to the basket. The note entry itself is marked and has its order
    ''' data reset, while the basket receives a clone with the original's MengeBestellen. Removal
    ''' from the note list is offered only when the add succeeded and the list is not protected.
    ''' </summary>
    Private Sub NotizInWarenkorb()

        Try
            Dim artikel As clsBaseArtikel
            artikel = getCurArtikel(Me.grdNotizZettel, ArtikelHandler.NotizzettelListe)

            If Not artikel Is Nothing Then
                artikel.WarenkorbMarkiert = True

                ArtikelHandler.resetBestelldaten(artikel)

                Dim rueckgabewert As Boolean = ArtikelHandler.addWarenkorbArtikel(artikel.Clone, artikel.MengeBestellen)

                If Not Me.isNotizzettelProtected And rueckgabewert Then
                    If objUtil.showMessageYesNo("Soll der Artikel aus dem Notizzettel entfernt werden?", "Löschen", "Artikel entfernen", "Artikel nicht entfernen", MessageBoxStyle.Standard) = DialogResult.Yes Then
                        ArtikelHandler.RemoveNotizzettelArtikel(artikel)
                    End If
                End If

                'Zur Sicherheit wird Sortierung und Anzeige auch aktualisert, wenn Fehler auftraten
                RefreshNotizzettel(True, -1)
                RefreshWarenkorb(True, -1)

            End If

            objXML.tempArtikelSpeichern(False)

        Catch ex As Exception
            LogDB.LogEintrag(LOGMODUL.NOTIZZETTEL, "Notiz in Warenkorb - " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Marks the current note article and exports that live object on its own, with no redraw or
    ''' save.
    ''' </summary>
    Private Sub NotizInWWS()

        Dim artikel As clsBaseArtikel
        artikel = getCurArtikel(Me.grdNotizZettel, ArtikelHandler.NotizzettelListe)

        If Not artikel Is Nothing Then
            artikel.WarenkorbMarkiert = True
            objExport.exportSingleArtikel(artikel, True, False)
        End If

    End Sub

    ''' <summary>
    ''' Right-click handler for the search box. It only acts when the standard popup is active. It
    ''' sets the internet search term, then builds a menu with the standard items plus a clipboard
    ''' insert.
    ''' </summary>
    Private Sub Suchbegriff_Click(sender As Object, e As MouseEventArgs) Handles Suchbegriff.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then

            Dim popup As New Quatero.Basis.Forms.PopUp(Me)

            If objUtil.checkStandardPopUpAktiv Then
                If Suchbegriff.SelectionLength = 0 Then
                    Try
                        ' Without a selection, the whole text is upper-cased, " UND " is replaced
                        ' by a space, and the criteria prefixes are stripped via ReplaceMisc.
                        ' Example: "goethe und faust" becomes "GOETHE FAUST" before prefix
                        ' removal. If that fails, the raw text is used.
                        ObjectHandler.InternetSuchbegriff = objStrings.ReplaceMisc(UCase(Suchbegriff.Text).Replace(" UND ", " "), SuchArt.AlleKritPrefixe, "")
                    Catch ex As Exception
                        ObjectHandler.InternetSuchbegriff = Suchbegriff.Text
                    End Try
                Else
                    ObjectHandler.InternetSuchbegriff = Suchbegriff.SelectedText
                End If

                objUtil.addPopUpStandardItems(popup)

                popup.AddItem("Einfügen", "kopieren", AddressOf insertFromClipbord)

                popup.Show()
            End If
        End If
    End Sub

    Private Sub insertFromClipbord()
        ' Inserts the clipboard text at the current selection in the search box.
        objStrings.insertStringOnTextboxSelection(Suchbegriff, Clipboard.GetText)
    End Sub

    Private Sub cmd_Fernwartung_Click(sender As Object, e As EventArgs) Handles cmd_Fernwartung.Click
        openFernwartung()
    End Sub

    Private Sub openFernwartung()
        Dim fw As clsSupportTicket = New clsSupportTicket

        fw.FernwartungStarten(Me)
    End Sub

    Private Sub cmd_SupportTicket_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_SupportTicket.Click
        openSupportTicket()
    End Sub

    ''' <summary>
    ''' Positions the support dialog relative to this form, then shows it modally.
    ''' </summary>
    Private Sub openSupportTicket()
        Dim hlp As SupportTicket = New SupportTicket(objUtil)
        objUtil.setlocation(hlp, Me)
        hlp.ShowDialog()
    End Sub

    Private Sub cmd_NotizEinblenden_Click(sender As Object, e As EventArgs) Handles cmd_NotizEinblenden.Click

        NotizContainerEinblenden()

    End Sub

    Private Sub cmd_NotizAusblenden_Click(sender As Object, e As EventArgs) Handles cmd_NotizAusblenden.Click

        NotizContainerAusblenden()

    End Sub

    ''' <summary>
    ''' Collapses the note area; it does nothing for customer-mode users. The splitter is pushed to
    ''' the bottom, leaving room only for the show button. Example: panels of 400 and 200 px and a
    ''' 25 px button give 400 + 200 + 5 − 25 = 580. The buttons then swap visibility and the
    ''' vertical container is hidden. Exceptions are swallowed.
    ''' </summary>
    Public Sub NotizContainerAusblenden()
        Try
            If ObjectHandler.GlobaleVariablen.BenutzerModus <> Benutzergruppenmodus.Kunde Then
                ContainerHorizontal.SplitterDistance = ContainerHorizontal.Panel1.Height + ContainerHorizontal.Panel2.Height + 5 - cmd_NotizEinblenden.Height
                cmd_NotizEinblenden.Visible = True
                cmd_NotizAusblenden.Visible = False
                ContainerVertikal.Visible = False
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Reopens the note area, again skipped for customer-mode users. The splitter moves 149 px plus
    ''' the button height above Panel1's current bottom. Example: Panel1 575 px with a 25 px button
    ''' gives 401.
    ''' </summary>
    Private Sub NotizContainerEinblenden()
        Try
            If ObjectHandler.GlobaleVariablen.BenutzerModus <> Benutzergruppenmodus.Kunde Then
                ContainerHorizontal.SplitterDistance = ContainerHorizontal.Panel1.Height - 149 - cmd_NotizEinblenden.Height
                cmd_NotizEinblenden.Visible = False
                cmd_NotizAusblenden.Visible = True
                ContainerVertikal.Visible = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Each branch calls both layout methods in an order that ends in the current state, so the
    ''' splitter is recomputed for the present form size without changing visibility.
    ''' </summary>
    Private Sub formularAusrichten()

        If cmd_NotizAusblenden.Visible Then
            NotizContainerAusblenden()
            NotizContainerEinblenden()
        Else
            NotizContainerEinblenden()
            NotizContainerAusblenden()
        End If

        If Maskenmodus = MaskenModus.Einzel Then
            ObjectHandler.propArtikel_Suche_Einzel.EinzelTitelAufrufen(True)
        End If

        ' Width / 2 is a Double that is converted to Integer with banker's rounding. Example:
        ' width 801 gives 400.5, which becomes 400.
        ContainerVertikal.SplitterDistance = ContainerVertikal.Width / 2
    End Sub

    ''' <summary>
    ''' Only typing, where the box has focus, counts as a manual search. Text and caret position are
    ''' saved first and restored after FilterLeeren, so the typed text and cursor survive whatever
    ''' the filter reset does. Programmatic changes clear manuelleSuche.
    ''' </summary>
    Private Sub Suchbegriff_TextChanged(sender As Object, e As EventArgs) Handles Suchbegriff.TextChanged
        If DirectCast(sender, Control).Focused Then
            Dim textinhalt As String = Suchbegriff.Text
            Dim selpunkt As Integer = Suchbegriff.SelectionStart

            manuelleSuche = True

            ObjectHandler.propArtikel_Filter.FilterLeeren(Not check_Volltext.Checked)
            Suchbegriff.Text = textinhalt
            Suchbegriff.SelectionStart = selpunkt

        Else
            manuelleSuche = False
        End If
    End Sub

    Private Sub ThreadTimer_Tick(sender As Object, e As EventArgs) Handles ThreadTimer.Tick
        ' Polls ThreadHandler on each timer tick for whether all threads have stopped.
        ThreadHandler.checkAllThreadsStopped()
    End Sub

    ''' <summary>
    ''' Returns the result list for the first checked source button, tested in this order. "Alle"
    ''' yields a new list of fertigeArtikel without items whose colour is IstBuch. The other buttons
    ''' return ArtikelHandler's list instances directly, so changes to them affect the handler. If
    ''' no button is checked, the unfiltered fertigeArtikel is returned.
    ''' </summary>
    Public Function getCurArtikelListBySelectedDB() As List(Of clsBaseArtikel)

        If cmd_Alle.Checked Then
            Return ArtikelHandler.fertigeArtikel.Where(Function(z) z.FarbeArtikelErmitteln <> SuchErgebnisFarbe.IstBuch).ToList
        ElseIf cmd_KNV.Checked Then
            Return ArtikelHandler.GefundeneArtikel_KNV
        ElseIf cmd_KNVBG.Checked Then
            Return ArtikelHandler.GefundeneArtikel_KNVBG
        ElseIf cmd_KOE.Checked Then
            Return ArtikelHandler.GefundeneArtikel_KOE
        ElseIf cmd_Bratavan.Checked Then
            Return ArtikelHandler.GefundeneArtikel_Bratavan
        ElseIf cmd_VLB.Checked Then
            Return ArtikelHandler.GefundeneArtikel_VLB
        ElseIf cmd_VLB_Schulbuch.Checked Then
            Return ArtikelHandler.GefundeneArtikel_VLB_Schulbuch
        ElseIf cmd_Umbreit.Checked Then
            Return ArtikelHandler.GefundeneArtikel_Umbreit
        ElseIf cmd_Libras.Checked Then
            Return ArtikelHandler.GefundeneArtikel_Libras
        ElseIf cmd_AbeBooks.Checked Then
            Return ArtikelHandler.GefundeneArtikel_AbeBooks
        ElseIf cmd_Amazon.Checked Then
            Return ArtikelHandler.GefundeneArtikel_Amazon
        ElseIf cmd_Booklooker.Checked Then
            Return ArtikelHandler.GefundeneArtikel_Booklooker
        ElseIf cmd_Buchfreund.Checked Then
            Return ArtikelHandler.GefundeneArtikel_Buchfreund
        ElseIf cmd_BelletraWebserviceAngebote.Checked Then
            Return ArtikelHandler.GefundeneArtikel_BelletraAngebote
        ElseIf cmd_BelletraWebserviceGesuche.Checked Then
            Return ArtikelHandler.GefundeneArtikel_BelletraGesuche
        End If

        Return ArtikelHandler.fertigeArtikel

    End Function

End Class
