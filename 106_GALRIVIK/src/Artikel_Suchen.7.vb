' Holds part of the article search form: it rebuilds the shopping-cart and note grids from the
' lists in ArtikelHandler, totals them, and removes or clears their entries. The totals routine
' also writes edited quantities back into those lists, so the grids and the lists share the
' quantity state. A form-wide key handler maps shortcuts to exports, orders, filter focus and grid
' focus, and blocks most of them in customer mode. Arrow-key routing, the supplier hit counts for
' the column view, stopping a search and the minimize-to-tray closing behaviour are handled here
' too.
Imports Quatero.Controls

Partial Public Class Artikel_Suchen
    Inherits Quatero.Basis.Forms.EvrovanForm

#Region "Allgemeine Funktionen"

    ''' <summary>
    ''' Rebuilds the note grid from ArtikelHandler.NotizzettelListe, then updates the total and
    ''' row-count labels. If curRow is zero or more, it restores the selection to that row. Any
    ''' error while filling the grid is swallowed, so the grid and labels keep whatever had been
    ''' written before the failure.
    ''' </summary>
    Public Sub RefreshNotizzettel(Optional ByVal withCalc As Boolean = True, Optional ByVal curRow As Long = -1)
        ' Running position shown in the second column, starting at 1 for the first article.
        Dim x As Integer = 1

        Try

            clsBaseFunctions.clearDataGrid(grdNotizZettel)

            For Each Artikel In ArtikelHandler.NotizzettelListe
                ' Column order matters to calculateGesamtbetrag: 0 is the internal number, 3 the
                ' quantity and 6 the formatted gross price of the first price entry. The volume is
                ' appended to the title with a space only when it is non-empty.
                Me.grdNotizZettel.Rows.Add(Artikel.LfdNrIntern, x, Artikel.NotizzettelMarkiert, Artikel.MengeBestellen, Artikel.Titel & IIf(Artikel.TitelBand <> String.Empty, " " & Artikel.TitelBand, ""), Artikel.EAN, Format(Artikel.Preise.Item(0).VKBrutto, "0.00 €"), Artikel.Autoren.Item(0).Name, Artikel.Verlag, Artikel.DatenbankHerkunft)
                x += 1
            Next

            ' The total is computed from the grid cells just added, not from the article objects
            ' directly.
            Notizzettel_Gesamtbetrag.Text = "Gesamtbetrag: " & calculateGesamtbetrag(grdNotizZettel, ArtikelHandler.NotizzettelListe)

            NotizzettelSaetze.Text = Me.grdNotizZettel.Rows.Count & " Sätze"

        Catch ex As Exception

        End Try

        If curRow > -1 Then

            Try
                Me.grdNotizZettel.SelectRow(curRow)

                ' Every visible column in turn becomes CurrentCell, so the row ends with its last
                ' visible column as the current cell, and the grid scrolls to that row.
                For spalte = 0 To Me.grdNotizZettel.Columns.Count - 1
                    If Me.grdNotizZettel.Columns(spalte).Visible Then
                        Me.grdNotizZettel.CurrentCell = Me.grdNotizZettel()(spalte, CInt(curRow))
                    Else
                        Continue For
                    End If
                Next
            Catch ex As Exception

            End Try
        End If
        ' Switching the scroll bars off and on again makes the grid lay them out anew for the
        ' changed row count.
        Me.grdNotizZettel.ScrollBars = ScrollBars.None
        Me.grdNotizZettel.ScrollBars = ScrollBars.Both
    End Sub

    ''' <summary>
    ''' Same rebuild as RefreshNotizzettel but from ArtikelHandler.Warenkorb, with the order mark in
    ''' column 7 and the first author in column 8. When withCalc is False the total and count labels
    ''' are left unchanged.
    ''' </summary>
    Public Sub RefreshWarenkorb(Optional ByVal withCalc As Boolean = True, Optional ByVal curRow As Long = -1)
        Dim x As Integer = 1

        Try

            clsBaseFunctions.clearDataGrid(grdWarenkorb)

            For Each Artikel In ArtikelHandler.Warenkorb
                Me.grdWarenkorb.Rows.Add(Artikel.LfdNrIntern, x, Artikel.WarenkorbMarkiert, Artikel.MengeBestellen, Artikel.Titel & IIf(Artikel.TitelBand <> String.Empty, " " & Artikel.TitelBand, ""), Artikel.EAN, Format(Artikel.Preise.Item(0).VKBrutto, "0.00 €"), Artikel.Bestellkennzeichen, Artikel.getFirstAutor, Artikel.Verlag)
                x += 1
            Next

        Catch ex As Exception

        End Try
        If withCalc Then
            Warenkorb_Gesamtbetrag.Text = "Gesamtbetrag: " & calculateGesamtbetrag(grdWarenkorb, ArtikelHandler.Warenkorb)
            ' One row reads "1 Satz" and three rows read "3 Sätze".
            Warenkorb_Saetze.Text = CStr(Me.grdWarenkorb.Rows.Count & IIf(Me.grdWarenkorb.Rows.Count > 1, " Sätze", " Satz"))
        End If

        If curRow > -1 Then

            Try
                Me.grdWarenkorb.SelectRow(curRow)
                ' Besides SelectRow, the row's own Selected flag is set so it is highlighted.
                Me.grdWarenkorb.Rows.Item(curRow).Selected = True

                For spalte = 0 To Me.grdWarenkorb.Columns.Count - 1
                    If Me.grdWarenkorb.Columns(spalte).Visible Then
                        Me.grdWarenkorb.CurrentCell = Me.grdWarenkorb()(spalte, CInt(curRow))
                    Else
                        Continue For
                    End If

                Next
            Catch ex As Exception

            End Try
        End If
        Me.grdWarenkorb.ScrollBars = ScrollBars.None
        Me.grdWarenkorb.ScrollBars = ScrollBars.Both
    End Sub

    ''' <summary>
    ''' Sums price times quantity over all grid rows and returns the sum formatted with two decimals
    ''' and a euro sign. For each valid row it also copies the grid quantity into the matching
    ''' article of list, found by the internal number in column 0, so quantities edited in the grid
    ''' reach the model. Example: one row priced 12.50 with quantity 2 plus one row priced 5.00 with
    ''' quantity 1 gives 30.00.
    ''' </summary>
    Private Function calculateGesamtbetrag(ByVal grd As EvrovanDataGridView, ByVal list As List(Of clsBaseArtikel)) As String
        Dim Gesamtbetrag As Double = 0

        For index = 0 To grd.Rows.Count - 1
            If grd.Rows.Item(index).Cells(6).Value IsNot "" Then
                ' A non-numeric, zero or negative quantity shows a message and resets the cell to
                ' "1". That row adds nothing to the current total and its article keeps its old
                ' quantity until the next call.
                If Not IsNumeric(grd.Rows.Item(index).Cells(3).Value) Then
                    objUtil.showMessageOK("Mengenangaben dürfen nur aus Zahlen bestehen. Menge wird auf 1 zurückgesetzt.", "Fehler")
                    grd.Rows.Item(index).Cells(3).Value = "1"
                ElseIf grd.Rows.Item(index).Cells(3).Value > 0 Then
                    Gesamtbetrag += grd.Rows.Item(index).Cells(6).Value * grd.Rows.Item(index).Cells(3).Value
                    ArtikelHandler.getArtikelViaInterneNummer(grd.Rows(index).Cells(0).Value,
                        list, True).MengeBestellen = grd.Rows.Item(index).Cells(3).Value
                ElseIf grd.Rows.Item(index).Cells(3).Value = 0 Then
                    objUtil.showMessageOK("Nullmengen sind nicht zulässig. Menge wird auf 1 zurückgesetzt.", "Fehler")
                    grd.Rows.Item(index).Cells(3).Value = "1"
                ElseIf grd.Rows.Item(index).Cells(3).Value < 0 Then
                    objUtil.showMessageOK("Negative Mengen sind nicht zulässig. Menge wird auf 1 zurückgesetzt.", "Fehler")
                    grd.Rows.Item(index).Cells(3).Value = "1"
                End If
            End If
        Next

        Return Format(Gesamtbetrag, "0.00 €")
    End Function

    ''' <summary>
    ''' Keeps the cart total and count labels current whenever rows leave the cart grid. Because the
    ''' total is recalculated here, quantities are also re-synced to the cart list. The label always
    ''' uses the plural form.
    ''' </summary>
    Private Sub grdArtikelÜbernehmen_RowsRemoved(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles grdWarenkorb.RowsRemoved
        Warenkorb_Gesamtbetrag.Text = "Gesamtbetrag: " & calculateGesamtbetrag(grdWarenkorb, ArtikelHandler.Warenkorb)
        Warenkorb_Saetze.Text = Me.grdWarenkorb.Rows.Count.ToString & " Sätze"
    End Sub

    ''' <summary>
    ''' Counterpart for the note grid, recalculating against the note list.
    ''' </summary>
    Private Sub grdNotizZettel_RowsRemoved(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles grdNotizZettel.RowsRemoved
        Notizzettel_Gesamtbetrag.Text = "Gesamtbetrag: " & calculateGesamtbetrag(grdNotizZettel, ArtikelHandler.NotizzettelListe)
        NotizzettelSaetze.Text = Me.grdNotizZettel.Rows.Count.ToString & " Sätze"
    End Sub


    ''' <summary>
    ''' Acts only while a search thread is still running. Whether the found results are cleared
    ''' follows the ClearResultsOnStop setting.
    ''' </summary>
    Private Sub btn_SucheAnhalten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SucheAnhalten.Click
        If Not ThreadHandler.checkAllThreadsStoppedBool() Then
            sucheZurücksetzen(Grunddaten.Allgemein.ClearResultsOnStop, False)
            InfoLeisteSetzen("Die Suche wurde angehalten.", HinweisTyp.Ok)
        End If
    End Sub

    ''' <summary>
    ''' Form-level shortcuts, with the branches checked in order so the first match wins. Most
    ''' export, print, stock and order keys are blocked when the user is in customer mode. F7
    ''' ordering is open to admins, and to customers only when AllowOrdersForRestrictedUsers is set.
    ''' Keys that match no branch go to checkkeyDownOrUp for arrow handling.
    ''' </summary>
    Private Sub Artikel_Suchen_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F4 And GlobaleVariablen.BenutzerModus <> Benutzergruppenmodus.Kunde Then
            objExport.ExportWarenkorb()
        ElseIf e.KeyCode = Keys.S And e.Modifiers = Keys.Alt Then
            Suchbegriff.Focus()
        ElseIf e.KeyCode = Keys.F And e.Modifiers = Keys.Alt Then
            propArtikel_Filter.getFirstFilterControl.Focus()
        ElseIf e.KeyCode = Keys.A And e.Modifiers = Keys.Alt Then
            propArtikel_Filter.Autor_Filter.Focus()
        ElseIf e.KeyCode = Keys.V And e.Modifiers = Keys.Alt Then
            propArtikel_Filter.Verlag_Filter.Focus()
        ElseIf e.KeyCode = Keys.T And e.Modifiers = Keys.Alt Then
            propArtikel_Filter.Titel_Filter.Focus()
        ElseIf e.KeyCode = Keys.R And e.Modifiers = Keys.Alt Then
            propArtikel_Filter.Reihe_Filter.Focus()
        ElseIf e.KeyCode = Keys.I And e.Modifiers = Keys.Alt Then
            propArtikel_Filter.ISBN_Filter.Focus()
        ElseIf e.KeyCode = Keys.N And e.Modifiers = Keys.Alt Then
            propArtikel_Filter.EAN_Filter.Focus()
        ElseIf e.KeyCode = Keys.P And e.Modifiers = Keys.Alt And GlobaleVariablen.BenutzerModus <> Benutzergruppenmodus.Kunde Then
            printArtikelDetails(objUtil.getCurArtikelFromView())


        ElseIf e.KeyCode = Keys.O And e.Modifiers = Keys.Alt And GlobaleVariablen.BenutzerModus <> Benutzergruppenmodus.Kunde Then
            objUtil.ShowArtikelBestaende(objUtil.getCurArtikelFromView(), Me)

        ElseIf e.KeyCode = Keys.E And e.Modifiers = Keys.Control And GlobaleVariablen.BenutzerModus <> Benutzergruppenmodus.Kunde Then
            ' Ctrl+E and Alt+E differ only in the last argument passed to exportSingleArtikel; F5
            ' repeats the Alt+E call.
            objExport.exportSingleArtikel(objUtil.getCurArtikelFromView(), True, False)
        ElseIf e.KeyCode = Keys.E And e.Modifiers = Keys.Alt And GlobaleVariablen.BenutzerModus <> Benutzergruppenmodus.Kunde Then
            objExport.exportSingleArtikel(objUtil.getCurArtikelFromView(), True, True)
            '//F5
        ElseIf e.KeyCode = Keys.F5 And GlobaleVariablen.BenutzerModus <> Benutzergruppenmodus.Kunde Then
            objExport.exportSingleArtikel(objUtil.getCurArtikelFromView(), True, True)
        ElseIf e.KeyCode = Keys.Escape Then
            Escape()

        ElseIf e.KeyCode = Keys.F7 And (GlobaleVariablen.BenutzerModus = Benutzergruppenmodus.Admin Or (GlobaleVariablen.BenutzerModus = Benutzergruppenmodus.Kunde And Grunddaten.Benutzergruppenmodus.AllowOrdersForRestrictedUsers)) Then
            objExport.BestellenF7(Bestellmodus.MitFrage, True)
            ''F10 bestellmodul
        ElseIf e.KeyCode = Keys.F10 And GlobaleVariablen.BenutzerModus <> Benutzergruppenmodus.Kunde Then
            showBestellmodul()
        ElseIf e.KeyCode = Keys.F1 Then
            showShortcuts()
        ElseIf e.KeyCode = Keys.Enter And GlobaleVariablen.BenutzerModus <> Benutzergruppenmodus.Kunde Then
            ' Enter in the search history takes the chosen entry into the search and returns focus
            ' to the search box.
            If list_SearchHistory.ContainsFocus Then
                SearchHistoryBegriffEintragen()
                Suchbegriff.Focus()
            ElseIf Not Suchbegriff.Focused And Not sfh_ArtikelFilter.ContainsFocus And Not propArtikel_Suche_Einzel.grdArtikel.Focused And Not propArtikel_Suche_Liste.grdArtikel.Focused And Not propArtikel_Suche_Spalte.grdArtikel.Focused Then
                objUtil.addToWarenkorb(False)
                checkkeyDownOrUp(Me, New KeyEventArgs(Keys.Down))
            End If
        ElseIf e.KeyCode = Keys.N And e.Modifiers = Keys.Alt And GlobaleVariablen.BenutzerModus <> Benutzergruppenmodus.Kunde Then
            ' The note container counts as hidden when its hide button is invisible, so it is
            ' shown before the grid gets focus.
            If Me.cmd_NotizAusblenden.Visible = False Then
                NotizContainerEinblenden()
            End If
            Me.grdNotizZettel.Focus()
        ElseIf e.KeyCode = Keys.W And e.Modifiers = Keys.Alt And GlobaleVariablen.BenutzerModus <> Benutzergruppenmodus.Kunde Then
            If Me.cmd_NotizAusblenden.Visible = False Then
                NotizContainerEinblenden()
            End If
            Me.grdWarenkorb.Focus()
        Else
            checkkeyDownOrUp(sender, e)
        End If

        ' Runs after every key, whichever branch above handled it.
        Ansichtwechseln(e)

    End Sub

    ''' <summary>
    ''' Handles only Up and Down, and decides whether focus should move to the result control of the
    ''' current view mode. In cover mode that control is the slideshow panel rather than a grid.
    ''' </summary>
    Private Sub checkkeyDownOrUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then

            Dim curView As Object = Nothing


            Try
                Dim curControl As Control = Nothing
                Select Case m_Maskenmodus
                    Case MaskenModus.Einzel
                        curControl = propArtikel_Suche_Einzel.grdArtikel
                        curView = propArtikel_Suche_Einzel
                    Case MaskenModus.Liste
                        curControl = propArtikel_Suche_Liste.grdArtikel
                        curView = propArtikel_Suche_Liste
                    Case MaskenModus.Spalten
                        curControl = propArtikel_Suche_Spalte.grdArtikel
                        curView = propArtikel_Suche_Spalte
                    Case MaskenModus.Cover
                        curControl = propArtikel_Suche_SlideShow.Flow_SlideShow
                        curView = propArtikel_Suche_SlideShow
                End Select

                If curControl Is Nothing = False Then
                    With curControl
                        If Not .Focused Then
                            ' An empty cart loses focus to the result view. A cart with rows keeps
                            ' focus so the arrows move within it. Whenever the note grid holds
                            ' focus, it is left alone.
                            If grdWarenkorb.ContainsFocus And grdWarenkorb.Rows.Count <= 0 Then
                                .Focus()
                            ElseIf grdWarenkorb.ContainsFocus And grdWarenkorb.Rows.Count >= 0 Then
                            ElseIf grdNotizZettel.ContainsFocus And grdNotizZettel.Rows.Count >= 0 Then
                            ElseIf grdNotizZettel.ContainsFocus And grdNotizZettel.Rows.Count <= 0 Then
                                .Focus()
                            ElseIf TypeOf (curView) Is Artikel_Suchen_Einzel Then
                                If Not DirectCast(curView, Artikel_Suchen_Einzel).grdArtikel.Focused Then
                                    .Focus()
                                End If
                            End If
                        End If
                    End With
                End If
            Catch ex As Exception

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Refills the supplier list of the column view with one row per search source and its hit
    ''' count. It starts from a cleared grid, so repeated calls do not pile up rows.
    ''' </summary>
    Private Sub addLieferanten()
        clsBaseFunctions.clearDataGrid(propArtikel_Suche_Spalte.grdLieferanten)

        Try

            ' And binds tighter than Or: a source is listed if its own button is checked, or if
            ' the all-sources button is checked and its own button is visible.
            If MainForm.cmd_KNV.Checked Or MainForm.cmd_Alle.Checked And MainForm.cmd_KNV.Visible = True Then
                propArtikel_Suche_Spalte.AddLieferant("KNV", ArtikelHandler.GefundeneArtikel_KNV.Count)
            End If

            If MainForm.cmd_KNVBG.Checked Or MainForm.cmd_Alle.Checked And MainForm.cmd_KNVBG.Visible = True Then
                propArtikel_Suche_Spalte.AddLieferant("KNVBG", ArtikelHandler.GefundeneArtikel_KNVBG.Count)
            End If

            If MainForm.cmd_KOE.Checked Or MainForm.cmd_Alle.Checked And MainForm.cmd_KOE.Visible = True Then
                propArtikel_Suche_Spalte.AddLieferant(SuchArt.DB_KOE, ArtikelHandler.GefundeneArtikel_KOE.Count)
            End If

            If MainForm.cmd_Bratavan.Checked Or MainForm.cmd_Alle.Checked And MainForm.cmd_Bratavan.Visible = True Then
                propArtikel_Suche_Spalte.AddLieferant(SuchArt.DB_Bratavan, ArtikelHandler.GefundeneArtikel_Bratavan.Count)
            End If

            If MainForm.cmd_VLB.Checked Or MainForm.cmd_Alle.Checked And MainForm.cmd_VLB.Visible = True Then
                propArtikel_Suche_Spalte.AddLieferant(SuchArt.DB_VLB, ArtikelHandler.GefundeneArtikel_VLB.Count)
            End If

            If MainForm.cmd_VLB_Schulbuch.Checked Or MainForm.cmd_Alle.Checked And MainForm.cmd_VLB_Schulbuch.Visible = True Then
                propArtikel_Suche_Spalte.AddLieferant("VLB: OSB", ArtikelHandler.GefundeneArtikel_VLB_Schulbuch.Count)
            End If

            If MainForm.cmd_Umbreit.Checked Or MainForm.cmd_Alle.Checked And MainForm.cmd_Umbreit.Visible = True Then
                propArtikel_Suche_Spalte.AddLieferant("Umbreit", ArtikelHandler.GefundeneArtikel_Umbreit.Count)
            End If

            If MainForm.cmd_Libras.Checked Or MainForm.cmd_Alle.Checked And MainForm.cmd_Libras.Visible = True Then
                propArtikel_Suche_Spalte.AddLieferant("LiBraS:", ArtikelHandler.GefundeneArtikel_Libras.Count)
            End If

            If MainForm.cmd_AbeBooks.Checked Or MainForm.cmd_Alle.Checked And MainForm.cmd_AbeBooks.Visible = True Then
                propArtikel_Suche_Spalte.AddLieferant("AbeBooks:", ArtikelHandler.GefundeneArtikel_AbeBooks.Count)
            End If

            If MainForm.cmd_Amazon.Checked Or MainForm.cmd_Alle.Checked And MainForm.cmd_Amazon.Visible = True Then
                ' The label for this source comes from its configured display name, with a colon
                ' appended.
                propArtikel_Suche_Spalte.AddLieferant(Grunddaten.AmazonZugang.Anzeigename & ":", ArtikelHandler.GefundeneArtikel_Amazon.Count)
            End If

            If MainForm.cmd_Booklooker.Checked Or MainForm.cmd_Alle.Checked And MainForm.cmd_Booklooker.Visible = True Then
                propArtikel_Suche_Spalte.AddLieferant("Booklooker:", ArtikelHandler.GefundeneArtikel_Booklooker.Count)
            End If

            If MainForm.cmd_BelletraWebserviceAngebote.Checked Or MainForm.cmd_Alle.Checked And MainForm.cmd_BelletraWebserviceAngebote.Visible = True Then
                propArtikel_Suche_Spalte.AddLieferant("Angebote:", ArtikelHandler.GefundeneArtikel_BelletraAngebote.Count)
            End If

            If MainForm.cmd_BelletraWebserviceGesuche.Checked Or MainForm.cmd_Alle.Checked And MainForm.cmd_BelletraWebserviceGesuche.Visible = True Then
                propArtikel_Suche_Spalte.AddLieferant("Gesuche:", ArtikelHandler.GefundeneArtikel_BelletraGesuche.Count)
            End If
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' When MinimizeOnClose is set and the user closes the window, the close is cancelled. The form
    ''' is then hidden from the taskbar, leaving only the tray icon to restore it. Any other close
    ''' reason, or the setting being off, shuts the application down.
    ''' </summary>
    Private Sub Artikel_Suchen_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        If Grunddaten.Allgemein.MinimizeOnClose And e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.WindowState = FormWindowState.Minimized
            Me.ShowInTaskbar = False
            Me.Visible = False
            TrayIcon.Visible = True
        Else
            closeApplication(True, False)
        End If

    End Sub


#End Region


#Region "Warenkorb"


    ''' <summary>
    ''' Does nothing on an empty cart. After confirmation it logs the action, then clears the grid
    ''' before the cart list.
    ''' </summary>
    Private Sub btnWarenkorbClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWarenkorbClear.Click
        If Me.grdWarenkorb.Rows.Count > 0 Then
            If objUtil.showMessageYesNo("Soll der Warenkorb wirklich gelöscht werden?", "Löschen?", "Warenkorb löschen", "Warenkorb nicht löschen", MessageBoxStyle.Standard) = MsgBoxResult.Yes Then
                LogDB.LogEintrag(LOGMODUL.WARENKORB, "Warenkorb löschen angestoßen")
                clsBaseFunctions.clearDataGrid(grdWarenkorb)
                ArtikelHandler.ClearWarenkorb(False)
                InfoLeisteSetzen("Der Warenkorb wurde gelöscht.", HinweisTyp.Ok)
            Else
                ' Declining the confirmation leaves the cart untouched.
                Exit Sub
            End If

        End If

    End Sub

#End Region

#Region "Notizzettel"

    Private Sub btnNotizClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNotizClear.Click
        ' Deleting the selected note is delegated with the confirmation text; the True argument is
        ' passed along with it.
        objNotizzettel.deleteNotizzettel(combo_Notizzettel, grdNotizZettel, True, "Soll der Notizzettel wirklich gelöscht werden? Alle darin gespeicherten Artikel gehen verloren!")
    End Sub

    Private Sub clearNotizzettel()
        objNotizzettel.clearCurrentNote(combo_Notizzettel, grdNotizZettel)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim hin As New Hinweise
        hin.ShowDialog()
    End Sub

    ''' <summary>
    ''' Protected so the remove action can also be reached from derived forms; the work is done in
    ''' removeWarenkorbArtikel.
    ''' </summary>
    Protected Sub btnWarenkorbPosWeg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWarenkorbPosWeg.Click
        removeWarenkorbArtikel()
    End Sub

    ''' <summary>
    ''' The button stays disabled while the current cart article is removed, so repeated clicks
    ''' cannot start a second removal. A failed removal is ignored, but the temporary articles are
    ''' saved and the grid is rebuilt anyway. Since no row is passed to RefreshWarenkorb, no
    ''' selection is restored.
    ''' </summary>
    Private Sub removeWarenkorbArtikel()
        btnWarenkorbPosWeg.Enabled = False

        Try
            ArtikelHandler.RemoveWarenkorbArtikel(getCurArtikel(grdWarenkorb, ArtikelHandler.Warenkorb))
        Catch ex As Exception
        End Try
        objXML.tempArtikelSpeichern(False)

        RefreshWarenkorb()
        btnWarenkorbPosWeg.Enabled = True
    End Sub

    ''' <summary>
    ''' With several marked articles, the user chooses between removing all marked ones (Yes) or
    ''' only the current one. A single marked article is removed without asking. With none marked,
    ''' the current row is removed. The write-protection check here covers the marked cases;
    ''' RemoveNotizzettelArtikel checks it again itself.
    ''' </summary>
    Private Sub btnNotizWeg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNotizWeg.Click
        btnNotizWeg.Enabled = False
        If getMarkedNotizzettelArtikel.Count > 0 Then
            If isNotizzettelProtected() = False Then

                If getMarkedNotizzettelArtikel.Count > 1 Then
                    If objUtil.showMessageYesNo("Soll nur der aktuelle Artikel oder alle markierten Titel aus dem Notizzettel entfernt werden?", "Löschen", "Alle markierten löschen", "Aktuellen Titel löschen", MessageBoxStyle.Standard) = MsgBoxResult.Yes Then
                        removeMarkedNotizzettelArtikel()
                    Else
                        RemoveNotizzettelArtikel()
                    End If
                Else
                    removeMarkedNotizzettelArtikel()
                End If

            Else
                objUtil.showMessageOK("Dieser Notizzettel ist schreibgeschützt. Löschvorgang kann nicht fortgesetzt werden.", "Löschen nicht möglich")
            End If

        Else
            RemoveNotizzettelArtikel()
        End If

        btnNotizWeg.Enabled = True
    End Sub

    ''' <summary>
    ''' Removes the current note article and saves the note unless the note is write-protected. The
    ''' grid is rebuilt afterwards even if the removal failed.
    ''' </summary>
    Private Sub RemoveNotizzettelArtikel()

        Try
            If isNotizzettelProtected() = False Then
                ArtikelHandler.RemoveNotizzettelArtikel(getCurArtikel(grdNotizZettel, ArtikelHandler.NotizzettelListe))
                objNotizzettel.SaveNotizzettel(combo_Notizzettel, grdNotizZettel)
            Else
                objUtil.showMessageOK("Dieser Notizzettel ist schreibgeschützt. Löschvorgang kann nicht fortgesetzt werden.", "Löschen nicht möglich")
            End If


        Catch ex As Exception

        End Try

        RefreshNotizzettel()
    End Sub

    ''' <summary>
    ''' Bound to MouseDown, so the article loads as soon as the button is pressed in the cart grid,
    ''' before any click completes.
    ''' </summary>
    Private Sub grdWarenkorb_Click(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdWarenkorb.MouseDown
        loadArtikelWarenkorb()
    End Sub
#End Region


End Class
