' Handles the events of the article search form, covering the hand-over grid
' (grdArtikelÜbernehmen), the note pad grid with its combo, the two macro-number combos, the
' filter fields and the buttons. Most filter handlers set m_NeuerSuchVorgang and call
' SucheStarten, usually only when Suchbegriff holds text. The flags m_BeimLaden and m_BeimLaden2
' stop saving and searching while the form loads; m_BeimLaden2 turns False in the Shown event.
' Grid clicks store the selected note head and element IDs in fields, and the popup handlers later
' read them. MakroWirdgeelert and EigenCheckBoxGeändert keep the macro combos from starting a
' search while code changes them. Saving sets m_DatenAnAnwendungÜbergeben, so closing the form
' afterwards does not clear the hand-over data.
Imports System.Runtime.InteropServices
Imports System.Windows.Forms.DataGridView
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Artikel.Utilities
Imports Quatero.Artikel.Daten
Imports S = Quatero.Artikel.Daten.Sätze
Imports Evrovan.Vorgaben
Imports F = Quatero.Controls
Imports Microsoft.Office.Interop
Imports Quatero.Artikel.Daten.Sätze

Partial Public Class Artikel_Suchen

    Inherits Forms.EvrovanForm


    ''' <summary>
    ''' HitTest returns -1 for the row or column when the click lands on a header or empty space, so
    ''' only clicks on data rows do anything. The row is selected before grdArtikel_WerteLesen runs
    ''' and before the menu or the quantity check, because those read SelectedRows(0).
    ''' </summary>
    Private Sub grdArtikelÜbernehmen_MouseClick(sender As Object, e As MouseEventArgs) Handles grdArtikelÜbernehmen.MouseClick
        Dim clickedRowIndex As Integer
        Dim clickedColIndex As Integer

        clickedColIndex = Me.grdArtikelÜbernehmen.HitTest(e.X, e.Y).ColumnIndex

        clickedRowIndex = Me.grdArtikelÜbernehmen.HitTest(e.X, e.Y).RowIndex

        If clickedRowIndex >= 0 Then
            Me.grdArtikelÜbernehmen.Rows(clickedRowIndex).Selected = True
            Call grdArtikel_WerteLesen()
            ' A right click only builds the context menu and then returns, so it never starts the
            ' quantity edit below.
            If e.Button = MouseButtons.Right Then
                ' ==> Popupmenu aufbauen
                Dim popUp As New Forms.PopUp(Me)
                popUp.AddItem("Artikel entfernen", "löschen", AddressOf popUp_ArtikelAusUGSEntfernen_click)
                popUp.AddItemSeperator()
                popUp.AddItem("Online (Artikel Deeplink)", "suchen", AddressOf popUp_SuchenDeepLink_Click)
                popUp.AddItemSeperator()
                popUp.AddItem("Position hoch", AddressOf popUp_Übernehmen_Elemente_Hoch_Click)
                popUp.AddItem("Position runter", AddressOf popUp_Übernehmen_Elemente_Runter_Click)
                popUp.AddItemSeperator()
                popUp.AddItem("Google", "", AddressOf popUp_SuchenGoogle_Click)
                popUp.AddItem("Amazon", "", AddressOf popUp_SuchenAmazon_Click)
                popUp.AddItem("Ebay", "", AddressOf popUp_SuchenEbay_Click)
                popUp.AddItem("Wiki", "", AddressOf popUp_SuchenWiki_Click)
                popUp.AddItemSeperator()
                popUp.AddItem("Anzeige aktualisieren", "", AddressOf popUp_SuchenAnzeigeAkt_Click)
                popUp.Show()
                Return
            End If
            ' The quantity edit needs a real column, the Menge column, and a non-empty ID in the
            ' row. `And` evaluates both operands, so the ID cell is read even when the column
            ' index is -1. For example, a click on the row header gives column -1 and starts no
            ' edit.
            If (clickedColIndex >= 0 And Not UtilInt.NumLeer(Me.grdArtikelÜbernehmen.SelectedRows(0).Cells("ID").Value)) Then
                If Me.grdArtikelÜbernehmen.Columns(clickedColIndex).Name = "Menge" Then
                    MengeSetzen(True, False)
                End If
            End If
        End If
    End Sub

    Private Sub btnWarenKorbLöschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWarenKorbLöschen.Click
        Dim artikelUGS As New S.ArtikelUGS_Verarbeiten
        ' Only the Yes result deletes the selection for m_UgsID alone; every other result runs the
        ' parameterless overload.
        If Quatero.Basis.Forms.EvrovanMsgBox.Show("Warenkorb Löschen" _
                                         , Forms.EvrovanMsgBoxStyle.YesNoCancel, "aktuelle Position löschen", "kompletten Warenkorb löschen", "Löschen") = Forms.EvrovanMsgBoxResult.Yes Then
            artikelUGS.ArtikelUGSSelektionLöschen(m_UgsID)
        Else
            artikelUGS.ArtikelUGSSelektionLöschen()
        End If
        ' After the delete, the sort is reset and the basket grid is reloaded. The search result
        ' form is also told to refresh its Artikel grid so it matches.
        InitSortWarenkorb()
        grdArtikelWarenkorbSetzen()
        m_CurrentSuchErgebnisForm.GridsInSuchfensterAktualisieren = ArtikelSuchFenster_Evrovan.GridsInSuchFenster.Artikel

    End Sub

    Private Sub btnNotizDazu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNotizDazu.Click
        Dim suche As New Quatero.Artikel.Daten.ArtikelSuche
        Dim notiz As New ArtikelSuchFenster_Evrovan.NotizZettel(suche)
        If notiz.NotizZettelAnlegen() Then
            ' damit die neue Zeile angezeigt wird
            Dim artikelFormularControls As New Artikel_FormularControls
            ' The combo is refilled so that the new note appears in it. The new note is then
            ' selected by setting SelectedValue to its Bezeichnung.
            artikelFormularControls.NotizZettelComboSetzen(cboNotizzettel)
            cboNotizzettel.SelectedValue = notiz.Bezeichnung
        End If

    End Sub

    Private Sub btnNotizWeg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNotizWeg.Click
        Dim ArtikelSuchTbl As New Quatero.Artikel.Daten.ArtikelSuche
        Dim notiz As New ArtikelSuchFenster_Evrovan.NotizZettel(ArtikelSuchTbl)
        ' The note to delete is identified by the stored head ID together with the text currently
        ' shown in the combo. NotizBlockInit then rebuilds the note pad.
        notiz.KopfID = m_NotizKopfId
        notiz.Bezeichnung = cboNotizzettel.Text
        notiz.NotizZettelLöschen()
        NotizBlockInit()
    End Sub

    Private Sub grdNotizZettel_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdNotizZettel.Leave
        ' Skipped during loading, so filling the grid does not write the note pad back.
        If Not m_BeimLaden Then
            NotizblockSpeichern()
        End If
    End Sub

    ''' <summary>
    ''' This handler is bound to both SelectedValueChanged and SelectionChangeCommitted, so one user
    ''' choice can run it twice. Each run reads the head ID from column index 2 of the combo and
    ''' reloads the note grid.
    ''' </summary>
    Private Sub cboNotizzettel_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboNotizzettel.SelectedValueChanged, cboNotizzettel.SelectionChangeCommitted
        Dim artikelFormularControls As New Artikel_FormularControls
        m_NotizKopfId = artikelFormularControls.Get_SpaltenWert_From_Combo(cboNotizzettel, 2)
        grdNotizZettelSetzen()
    End Sub

    Protected Sub popUp_ArtikelAusNotizEntfernen_click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim suche As New Quatero.Artikel.Daten.ArtikelSuche
        Dim notiz As New ArtikelSuchFenster_Evrovan.NotizZettel(suche)
        ' Both IDs come from the last click in grdNotizZettel_MouseClick or from the
        ' single-article transfer. This handler does not reload the grid itself.
        notiz.KopfID = m_NotizKopfId
        notiz.ElementID = m_NotizElementeId

        notiz.NotizZettel_ElementLöschen()
    End Sub

    ''' <summary>
    ''' MakroWirdgeelert stays True only while a combo text is cleared, so that the macro combos'
    ''' change handlers return without starting a search. Each combo is touched only when it holds
    ''' text.
    ''' </summary>
    Private Sub MakroNummerLeermachen()
        If Not UtilString.IsStringLeer(cboMakroNummer.Text) Then
            MakroWirdgeelert = True
            cboMakroNummer.Text = ""
            m_MakroNummer = ""
            m_MakroSucheAktiv = False
            MakroWirdgeelert = False
        End If

        If Not UtilString.IsStringLeer(cboMakroNummer_2.Text) Then
            MakroWirdgeelert = True
            cboMakroNummer_2.Text = ""
            m_MakroNummer = ""
            m_MakroSucheAktiv = False
            MakroWirdgeelert = False
        End If
    End Sub

    Private Sub EinenArtikelAusNotizBlockÜbertragen()
        MakroNummerLeermachen()
        ' In the small search (m_NurEinArtikelWählbar) only one article may be handed over. The
        ' transfer is therefore refused as soon as the hand-over grid has any row.
        If m_NurEinArtikelWählbar AndAlso grdArtikelÜbernehmen.RowCount > 0 Then
            Quatero.Basis.Forms.EvrovanMsgBox.Show("Bei der kleinen Suche können Sie nur einen Artikel Übernehmen", Forms.EvrovanMsgBoxStyle.OKOnly)
            Return
        End If
        Dim suche As New Quatero.Artikel.Daten.ArtikelSuche
        Dim notiz As New ArtikelSuchFenster_Evrovan.NotizZettel(suche)
        ' When no row is selected, m_NotizElementeId keeps the value from the last note grid
        ' click.
        If grdNotizZettel.SelectedRows.Count > 0 Then
            ' ID des zuletzt ausgewählten Notizzettels
            m_NotizElementeId = UtilInt.NZ(grdNotizZettel.SelectedRows(0).Cells("ID").Value)
        End If
        notiz.KopfID = m_NotizKopfId
        notiz.ElementID = m_NotizElementeId
        ' False is passed here. The all-articles transfer passes True and sets no ElementID.
        notiz.NotizZettelÜbetragen(SortWarenkorb, False)
        grdArtikelWarenkorbSetzen()
        m_CurrentSuchErgebnisForm.GridsInSuchfensterAktualisieren = ArtikelSuchFenster_Evrovan.GridsInSuchFenster.Artikel
        ' nach dem Übertragen die Suche starten
        SucheStarten("", True, False)
    End Sub
    Protected Sub popUp_EinenArtikelAusNotizÜbetragen_click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        EinenArtikelAusNotizBlockÜbertragen()
    End Sub
    ''' <summary>
    ''' Transfers the whole note with the head ID only. Unlike the single-article path, it starts no
    ''' search afterwards.
    ''' </summary>
    Protected Sub popUp_ArtikelAusNotizÜbetragen_click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MakroNummerLeermachen()
        Dim suche As New Quatero.Artikel.Daten.ArtikelSuche
        Dim notiz As New ArtikelSuchFenster_Evrovan.NotizZettel(suche)
        notiz.KopfID = m_NotizKopfId
        notiz.NotizZettelÜbetragen(SortWarenkorb, True)
        grdArtikelWarenkorbSetzen()
        m_CurrentSuchErgebnisForm.GridsInSuchfensterAktualisieren = ArtikelSuchFenster_Evrovan.GridsInSuchFenster.Artikel
    End Sub
    Private Sub grdNotizZettel_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdNotizZettel.MouseClick
        Dim clickedRowIndex As Integer
        Dim clickedColIndex As Integer
        clickedColIndex = Me.grdNotizZettel.HitTest(e.X, e.Y).ColumnIndex
        clickedRowIndex = Me.grdNotizZettel.HitTest(e.X, e.Y).RowIndex
        ' The clicked row's ID, Kurztext, Bestellnr and HKZ are kept in form fields for the menu
        ' actions. m_NotizElementeId is the value the delete and single-transfer handlers use.
        If clickedRowIndex >= 0 And grdNotizZettel.RowCount > 0 Then
            Me.grdNotizZettel.Rows(clickedRowIndex).Selected = True
            m_NotizElementeId = UtilInt.NZ(grdNotizZettel.SelectedRows(0).Cells("ID").Value)
            m_InternetSuchBegriff = UtilString.NZ(grdNotizZettel.SelectedRows(0).Cells("Kurztext").Value)
            m_SuchBestellnummer = UtilString.NZ(grdNotizZettel.SelectedRows(0).Cells("Bestellnr").Value)
            m_GridHKZ = UtilString.NZ(grdNotizZettel.SelectedRows(0).Cells("HKZ").Value)
            ' Any button selects the row and stores its values; only the right button opens the
            ' menu.
            If e.Button = MouseButtons.Right Then
                ' ==> Popupmenu aufbauen
                Dim popUp As New Forms.PopUp(Me)
                popUp.AddItem("Artikel entfernen", "löschen", AddressOf popUp_ArtikelAusNotizEntfernen_click)
                popUp.AddItem("aktuellen Artikel in die Übergabeliste", "", AddressOf popUp_EinenArtikelAusNotizÜbetragen_click)
                popUp.AddItem("alle Artikel in die Übergabeliste", "", AddressOf popUp_ArtikelAusNotizÜbetragen_click)
                popUp.AddItemSeperator()
                popUp.AddItem("Online (Artikel Deeplink)", "suchen", AddressOf popUp_SuchenDeepLink_Click)
                popUp.AddItemSeperator()
                popUp.AddItem("Google", "", AddressOf popUp_SuchenGoogle_Click)
                popUp.AddItem("Amazon", "", AddressOf popUp_SuchenAmazon_Click)
                popUp.AddItem("Ebay", "", AddressOf popUp_SuchenEbay_Click)
                popUp.AddItem("Wiki", "", AddressOf popUp_SuchenWiki_Click)
                popUp.AddItemSeperator()
                popUp.Show()
            End If
        End If
    End Sub

    Private Sub Artikel_Suchen_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ContainerHorizontal.Dispose()
        ContainerVertikal.Dispose()
        ' Wenn Form geschlossen wird (X-Kreuz oben rechts) Warenkorb wieder leeren damit dabei keine Artikel übernommen werden
        If Not m_DatenAnAnwendungÜbergeben Then
            Dim ArtikelUgs As S.ArtikelUGS_Verarbeiten
            ArtikelUgs = New S.ArtikelUGS_Verarbeiten
            ArtikelUgs.ArtikelUGSLöschen(True)
        End If
    End Sub

    Private Sub btnSucheStoppen_Click(sender As Object, e As EventArgs) Handles btnSucheStoppen.Click
        m_CurrentSuchErgebnisForm.SuchenStop()
    End Sub

    ''' <summary>
    ''' Commits pending cell edits to the grid and its binding source, so that
    ''' ArtikelUGSDatenSpeichern sees the last typed value.
    ''' </summary>
    Private Sub grdArtikelÜbernehmen_Speichern()
        grdArtikelÜbernehmen.Refresh()
        Me.BS_ArtikelÜbernahme.EndEdit()
        grdArtikelÜbernehmen.EndEdit()
    End Sub

    Private Sub btnSpeichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpeichern.Click
        Me.Cursor = Cursors.WaitCursor
        Dim ArtikelUgs As New S.ArtikelUGS_Verarbeiten
        grdArtikelÜbernehmen_Speichern()

        ' wenn Grid leer ==> UgsID übernehmen wenn Satz nicht leer
        ' wenn nicht leer ==> Artikel schon übernommen

        If grdArtikelÜbernehmen.RowCount = 0 Then
            ' When the hand-over grid is empty but the search result form still holds a UGSID,
            ' that article is taken over first, so saving never hands over nothing when a hit is
            ' selected.
            If Not UtilInt.NumLeer(m_CurrentSuchErgebnisForm.UGSID) Then
                ArtikelÜbernahme(m_CurrentSuchErgebnisForm.UGSID)
            End If
        End If

        ' The order matters: the data is stored and the flag set, then cleared with False, then
        ' long texts are read and prices computed, and only then is the form closed. The flag
        ' makes FormClosing skip its own clearing.
        ArtikelUGSDatenSpeichern()
        m_DatenAnAnwendungÜbergeben = True
        ' Schließen Daten an Vectoren übergeben. Beim Entladen Selectstatements verarbeitet daher vorher
        ArtikelUgs.ArtikelUGSLöschen(False)
        ' ArtikelUGSLöschen NUR vor dem Laden neuer Daten ohne Konsistenz prüfung aufrufen.
        ArtikelUgs.AufrufVonModul = m_AufrufVonModul
        ' Langtext lesen Bereitstellen ArtikelUGS_VorgangsLangtext
        ArtikelUgs.ArtikelUGS_LangtexteLesen()
        ' The cursor is reset only when every step before it returns normally.
        ArtikelUgs.ArtikelUGS_PreiseBerechnen(MitKupfer)
        Me.Cursor = Cursors.Default
        Me.Close()
    End Sub

    Private Sub FilterInMaskeLöschen()
        HKZ_Filter.Text = ""
        Bestellnummer_Filter.Text = ""
        ArtikelNummer_Filter.Text = ""
        Kurztext_Filter.Text = ""
        WarenGruppe_Filter.Text = ""
        Matchcode_Filter.Text = ""
        ' Assigning the Integer 0 to Text makes VB convert it to "0", so the price fields show
        ' zero instead of blank.
        PreisVon_Filter.Text = 0
        PreisBis_Filter.Text = 0
        EKVon_Filter.Text = 0
        EkBis_Filter.Text = 0

        RabattGr_Filter.Text = ""
        chkNurVerkaufte.Checked = False
        chkNurBestand.Checked = False
    End Sub
    Private Sub btnFilterLöschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFilterLöschen.Click
        FilterInMaskeLöschen()

        ' Clearing the filter always marks a new search, but the search reruns only when a search
        ' term is present.
        m_NeuerSuchVorgang = True

        If Not UtilString.IsStringLeer(Suchbegriff.textInhalt) Then
            SucheStarten("", False, False)
        End If
    End Sub

    Private Sub grdNotizZettel_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles grdNotizZettel.MouseDown
        ' A single left press arms the drag in m_MouseDown and selects the row under the pointer.
        ' A double click (Clicks 2) disarms it, so double clicks never start a drag.
        If e.Button = MouseButtons.Left Then
            If e.Clicks = 1 Then
                m_MouseDown = True
                Dim clickedRowIndex As Integer
                clickedRowIndex = UtilInt.NZ(Me.grdNotizZettel.HitTest(e.X, e.Y).RowIndex)
                If clickedRowIndex >= 0 Then
                    Me.grdNotizZettel.Rows(clickedRowIndex).Selected = True
                End If
            Else
                m_MouseDown = False
            End If
        End If
    End Sub

    Private Sub grdNotizZettel_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles grdNotizZettel.MouseMove
        'Drag
        If m_MouseDown Then
            Dim hit As System.Windows.Forms.DataGridView.HitTestInfo
            hit = Me.grdNotizZettel.HitTest(e.X, e.Y)
            If hit.RowIndex >= 0 Then
                Dim strText As String = "NOTIZ"
                Me.grdNotizZettel.DoDragDrop(strText, DragDropEffects.Copy)
            End If
            m_MouseDown = False
        End If
    End Sub
    Private Sub chkNurVerkaufte_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNurVerkaufte.CheckedChanged
        ' A new search starts only when Suchbegriff has text; otherwise the flag waits for the
        ' next search.
        m_NeuerSuchVorgang = True
        If Not UtilString.IsStringLeer(Suchbegriff.textInhalt) Then
            SucheStarten("", False, False)
        End If
    End Sub

    Private Sub chkNurBestand_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNurBestand.CheckedChanged
        ' Same pattern as chkNurVerkaufte_CheckedChanged: mark a new search, then search only when
        ' a term exists.
        m_NeuerSuchVorgang = True
        If Not UtilString.IsStringLeer(Suchbegriff.textInhalt) Then
            SucheStarten("", False, False)
        End If
    End Sub

    Private Sub btnSuchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSuchen.Click
        ' This is the only SucheStarten call in this file that passes True as the third argument.
        ZurückSchalterEnable(True)
        SucheStarten("", False, True)
    End Sub

    Private Sub btnSuchenZurück_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSuchenZurück.Click
        ' Going back runs the search as a continuation instead of a new search, with
        ' m_ArtikelZurück set.
        m_NeuerSuchVorgang = False
        m_ArtikelZurück = True 'läuft nun unter m_ArtikelZurück
        SucheStarten("", False, False)
    End Sub


    Private Sub EKVon_Filter_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles EKVon_Filter.Leave
        ' Leaving the field reruns the search even when the value is unchanged, provided a term
        ' exists.
        m_NeuerSuchVorgang = True
        If Not UtilString.IsStringLeer(Suchbegriff.textInhalt) Then
            SucheStarten("", False, False)
        End If
    End Sub

    Private Sub EkBis_Filter_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles EkBis_Filter.Leave
        ' Same as EKVon_Filter_Leave, for the upper purchase-price bound.
        m_NeuerSuchVorgang = True
        If Not UtilString.IsStringLeer(Suchbegriff.textInhalt) Then
            SucheStarten("", False, False)
        End If
    End Sub

    Private Sub grdArtikelÜbernehmen_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdArtikelÜbernehmen.Leave

        ' Saved on every leave except during loading, so edits persist before the user switches
        ' panels.
        If Not m_BeimLaden Then
            ArtikelUGSDatenSpeichern()
        End If
    End Sub

    Private Sub cboMakroNummer_KeyDown(sender As Object, e As KeyEventArgs) Handles cboMakroNummer.KeyDown

        ' Keys pressed during loading are ignored; Enter searches using the first combo (True).
        If m_BeimLaden Then
            Return
        End If
        If e.KeyCode = Keys.Enter Then
            NachMakrosSuchen(True)
        End If
    End Sub


    Private Sub btnZeileHoch_Click(sender As Object, e As EventArgs) Handles btnZeileHoch.Click
        ' The direction is given as the text "Hoch" or "Runter", together with 0 as the second
        ' argument.
        ZeilenVerschieben("Hoch", 0)
    End Sub

    Private Sub btnZeileRunter_Click(sender As Object, e As EventArgs) Handles btnZeileRunter.Click
        ZeilenVerschieben("Runter", 0)
    End Sub

    Private Sub btnWarenkorbsenden_Click(sender As Object, e As EventArgs) Handles btnWarenkorbsenden.Click
        ' Needs a dealer ID from the search result form. In test mode nothing is sent; otherwise
        ' the named procedure runs through App.AccessApplication.Run.
        If Not UtilInt.NumLeer(m_CurrentSuchErgebnisForm.ID_ArtikelDeepLink) Then
            If Not App.CheckIsTest() Then
                Dim ergebnis As Boolean
                ergebnis = CBool(App.AccessApplication.Run("Artikel_EvrovanWarenkorbErzeugen", m_CurrentSuchErgebnisForm.ID_ArtikelDeepLink))
            End If
        Else
            Quatero.Basis.Forms.EvrovanMsgBox.Show("Bitte wählen Sie zuerst einen Händler", Forms.EvrovanMsgBoxStyle.OKOnly, "IDS Händler wählen")
        End If


    End Sub

    Private Sub btnWarenKorbAktualisieren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        grdArtikelWarenkorbSetzen()
    End Sub

    Private Sub OnTimedEvent()

    End Sub

    Private Sub btnAnsicht_Händler_Click(sender As Object, e As EventArgs) Handles btnAnsicht_Händler.Click
        ' Switches the mask to Einkauf, asks for an empty form start, and rebuilds the sub form
        ' through SubFormSetzen.
        m_Maskenmodus = Artikel_GlobalVar.MaskenModus.Einkauf
        m_MitLeeremFormStart = True
        SubFormSetzen()
    End Sub

    Private Sub Suchbegriff_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles Suchbegriff.MouseDoubleClick

    End Sub

    Private Sub Suchbegriff_MouseClick(sender As Object, e As MouseEventArgs) Handles Suchbegriff.MouseClick
        ' Each click toggles between selecting all text and clearing the selection, tracked in
        ' m_SuchBegriffSelected.
        If Not m_SuchBegriffSelected Then
            Suchbegriff.SelectAll()
            m_SuchBegriffSelected = True
        Else
            m_SuchBegriffSelected = False
            Suchbegriff.DeselectAll()
        End If
    End Sub

    Private Sub chkIDS_CheckedChanged(sender As Object, e As EventArgs) Handles chkIDS.CheckedChanged
        ' The dealer combo and the send button are shown only while chkIDS is checked.
        cboArtikelWebFirmen.Visible = chkIDS.Checked
        btnWarenkorbsenden.Visible = chkIDS.Checked
    End Sub

    Private Sub DatumEingrenzungVisibleSetzen()
        ' Setting chkNurVerkaufte here fires its CheckedChanged handler, which can start a search.
        ' The date range controls are visible only with sales figures.
        chkNurVerkaufte.Checked = chkMitVkZahlen.Checked
        VonVkDatum.Visible = chkMitVkZahlen.Checked
        BisVKDatum.Visible = chkMitVkZahlen.Checked
        lblDatumStrich.Visible = chkMitVkZahlen.Checked
        Zeitraum.Visible = chkMitVkZahlen.Checked
    End Sub

    Private Sub chkMitVkZahlen_CheckedChanged(sender As Object, e As EventArgs) Handles chkMitVkZahlen.CheckedChanged
        DatumEingrenzungVisibleSetzen()
    End Sub

    Private Sub Zeitraum_SelectedValueChanged(sender As Object, e As EventArgs) Handles Zeitraum.SelectedValueChanged
        ' Because m_BeimLaden2 turns False in the Shown event, filling the combo during load does
        ' not search. Unlike the text filters, this one searches even without a term.
        If Not m_BeimLaden2 Then
            m_NeuerSuchVorgang = True
            SucheStarten("", False, False)
        End If
    End Sub

    Private Sub Zeitraum_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles Zeitraum.SelectionChangeCommitted

    End Sub

    Private Sub VonVkDatum_ValueChanged(sender As Object, e As EventArgs) Handles VonVkDatum.ValueChanged, BisVKDatum.ValueChanged
        ' A date change only marks a new search; the next search uses the new range.
        m_NeuerSuchVorgang = True
    End Sub

    Private Sub chkNurEigenMakros_CheckedChanged(sender As Object, e As EventArgs) Handles chkNurEigenMakros.CheckedChanged
        ' nach vorgangsarten filtern
        If m_BeimLaden2 = False Then
            HKZ = ""
            HKZ_Filter.Text = ""
            LoadcboMakroNummer()
            Dim artikelFormularControls As New Artikel_FormularControls
            artikelFormularControls.MakroComboSetzen(cboMakroNummer_2, chkNurEigenMakros.Checked, Nothing, -1)
            MakroNummerLeermachen()
            EigenCheckBoxGeändert = True
        End If
    End Sub

    Private Sub cboMakroNummer_EvrovanJITSelectedTextChanged(sender As Object, EvrovanJITSelectedText As String) Handles cboMakroNummer.EvrovanJITSelectedTextChanged
        ' The first event after the own-macros switch only resets the flag. Changes made by
        ' MakroNummerLeermachen are ignored as well.
        If EigenCheckBoxGeändert Then
            EigenCheckBoxGeändert = False
            Return
        End If
        If MakroWirdgeelert Then
            Return
        End If
        NachMakrosSuchen(True)
    End Sub

    Private Sub cboMakroNummer_2_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cboMakroNummer_2.SelectionChangeCommitted
        If EigenCheckBoxGeändert Then
            EigenCheckBoxGeändert = False
            Return
        End If
        If MakroWirdgeelert Then
            Return
        End If
        ' The second combo searches with False, the first with True.
        NachMakrosSuchen(False)
    End Sub
    Private Sub cboMakroNummer_2_KeyDown(sender As Object, e As KeyEventArgs) Handles cboMakroNummer_2.KeyDown
        If m_BeimLaden Then
            Return
        End If
        If e.KeyCode = Keys.Enter Then
            NachMakrosSuchen(False)
        End If
    End Sub

    Private Sub cbxMakroGruppe_TextWurdeGeaendert(ByVal sender As Object, ByVal e As EventArgs) Handles cbxMakroGruppe.TextWurdeGeaendert

    End Sub

    ''' <summary>
    ''' Bound to SelectionChangeCommitted, so only a user choice of group refreshes the macro
    ''' combos.
    ''' </summary>
    Private Sub cbxMakroGruppe_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxMakroGruppe.SelectionChangeCommitted
        MakroCboAkt()
    End Sub
    Private Sub MakroCboAkt()
        ' The macro numbers are cleared before and after the reload, and m_MakroDataTable is reset
        ' before LoadcboMakroNummer runs. The second combo is filtered by GetMakroGruppe here, not
        ' by -1.
        MakroNummerLeermachen()
        m_MakroDataTable = Nothing
        LoadcboMakroNummer()
        Dim artikelFormularControls As New Artikel_FormularControls
        artikelFormularControls.MakroComboSetzen(cboMakroNummer_2, chkNurEigenMakros.Checked, Nothing, GetMakroGruppe)
        MakroNummerLeermachen()
    End Sub

    Private Sub Artikel_Suchen_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' From this point on, Zeitraum and chkNurEigenMakros react to changes.
        m_BeimLaden2 = False
    End Sub

    Private Sub chkMakroSofortInWK_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMakroSofortInWK.CheckedChanged
        ' Writes the checkbox state straight into the global defaults on each change.
        VorgabenVerwalten.globalVorgaben().SuchFenster_MakroArtikelInWK = chkMakroSofortInWK.Checked
    End Sub
End Class
