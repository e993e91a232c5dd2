' Handles the user events of the article search form: clicks and context menus on the transfer
' grid and the note grid, the shopping basket and note sheets, saving or discarding the selection,
' and restarting the search when a filter changes. Most handlers create a fresh ArtikelSuche and,
' for notes, a NotizZettel around it, pass in ids kept in form fields such as m_UgsID,
' m_NotizKopfId and m_NotizElementeId, then redraw the basket grid and set
' GridsInSuchfensterAktualisieren on m_CurrentSuchErgebnisForm. Filter handlers set
' m_NeuerSuchVorgang before calling SucheStarten, while the back button clears it and sets
' m_ArtikelZurück instead. m_BeimLaden and m_BeimLaden2 make handlers skip saving or searching
' while set, and m_BeimLaden2 is cleared in Shown. With Option Compare Text, string comparisons
' here ignore case, so a column named "menge" would also match "Menge".
Option Compare Text

Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis
Imports Quatero.Basis.Vorgaben


Partial Public Class Artikel_Suchen
    Inherits Basis.Forms.EvrovanForm

#Region " Private variables & properties & constructors "


#End Region
#Region "Windows Form-Designer generierter Code"

#End Region
#Region " Ereignisroutinen "
    ''' <summary>
    ''' Selects the clicked row and reads its values through grdArtikel_WerteLesen before anything
    ''' else, so both the context menu and the quantity dialog work on that row. A right click opens
    ''' the menu, and any other button on the Menge column of a row with an ID opens MengeSetzen.
    ''' </summary>
    Private Sub grdArtikelÜbernehmen_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdArtikelÜbernehmen.MouseClick
        ' HitTest gives -1 for a part that is not a cell, e.g. a click on a column header has
        ' RowIndex -1 and is ignored by the check below.
        Dim Spalte As Integer = grdArtikelÜbernehmen.HitTest(e.X, e.Y).ColumnIndex
        Dim Zeile As Integer = grdArtikelÜbernehmen.HitTest(e.X, e.Y).RowIndex

        If Zeile >= 0 Then
            grdArtikelÜbernehmen.Rows(Zeile).Selected = True
            grdArtikel_WerteLesen()

            If e.Button = MouseButtons.Right Then
                Dim popUp As Basis.Forms.PopUp = New Basis.Forms.PopUp(Me)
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
            Else
                ' And evaluates both sides even when Spalte is -1, so the SelectedRows(0) read
                ' depends on the row selected above. Rows whose ID is empty do not react to clicks
                ' on Menge.
                If Spalte >= 0 And Not UtilInt.NumLeer(grdArtikelÜbernehmen.SelectedRows(0).Cells("ID").Value) Then
                    If grdArtikelÜbernehmen.Columns(Spalte).Name = "Menge" Then
                        MengeSetzen(True, False)
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Yes in the message box deletes only the position m_UgsID, and any other answer deletes the
    ''' whole selection. The sort is then reset before the basket grid is rebuilt, and the result
    ''' form is told to refresh its article grid.
    ''' </summary>
    Private Sub btnWarenKorbLöschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWarenKorbLöschen.Click
        Dim artikelUGS As New ArtikelSuche()

        If Basis.Forms.EvrovanMsgBox.Show("Warenkorb Löschen", Basis.Forms.EvrovanMsgBoxStyle.ButtonYesNo, "aktuelle Position löschen", "kompletten Warenkorb löschen", "Löschen") = MsgBoxResult.Yes Then
            artikelUGS.ArtikelUGSSelektionLöschen(m_UgsID)
        Else
            artikelUGS.ArtikelUGSSelektionLöschen()
        End If

        Call InitSortWarenkorb()

        Call Me.grdArtikelWarenkorbSetzen()

        m_CurrentSuchErgebnisForm.GridsInSuchfensterAktualisieren = ArtikelSuche.ArtikelSuchFenster_Evrovan.GridsInSuchFenster.Artikel
    End Sub
    ''' <summary>
    ''' Creates a new note sheet; the combo is reloaded and set to the new sheet's Bezeichnung only
    ''' when NotizZettelAnlegen returns True.
    ''' </summary>
    Private Sub btnNotizDazu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNotizDazu.Click
        Dim artikelUGS As New ArtikelSuche()
        Dim notizzettel As New ArtikelSuche.ArtikelSuchFenster_Evrovan.NotizZettel(artikelUGS)

        If notizzettel.NotizZettelAnlegen Then
            Dim controls As New Artikel_FormularControls
            Call controls.NotizZettelComboSetzen(cboNotizzettel)
            cboNotizzettel.SelectedValue = notizzettel.Bezeichnung
        End If
    End Sub
    ''' <summary>
    ''' The sheet to delete is identified by m_NotizKopfId and the text shown in the combo;
    ''' NotizBlockInit then rebuilds the note area.
    ''' </summary>
    Private Sub btnNotizWeg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNotizWeg.Click
        Dim artikelUGS As New ArtikelSuche()
        Dim notizzettel As New ArtikelSuche.ArtikelSuchFenster_Evrovan.NotizZettel(artikelUGS)

        notizzettel.KopfID = m_NotizKopfId
        notizzettel.Bezeichnung = cboNotizzettel.Text
        notizzettel.NotizZettelLöschen()
        Call NotizBlockInit()
    End Sub
    ''' <summary>
    ''' Saves the note sheet each time focus leaves its grid, except while m_BeimLaden is set.
    ''' </summary>
    Private Sub grdNotizZettel_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdNotizZettel.Leave
        If m_BeimLaden Then Exit Sub

        Call NotizblockSpeichern()
    End Sub
    ''' <summary>
    ''' Bound to two events, so one committed selection can run it twice. Column index 2 of the
    ''' selected combo entry becomes m_NotizKopfId, the sheet key that the other note handlers pass
    ''' as KopfID.
    ''' </summary>
    Private Sub cboNotizzettel_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboNotizzettel.SelectionChangeCommitted, cboNotizzettel.SelectedValueChanged
        Dim controls As New Artikel_FormularControls

        m_NotizKopfId = controls.Get_SpaltenWert_From_Combo(cboNotizzettel, 2)

        Call grdNotizZettelSetzen()
    End Sub
    ''' <summary>
    ''' Removes the element whose id was cached by the last click on grdNotizZettel; this handler
    ''' does not redraw any grid.
    ''' </summary>
    Protected Sub popUp_ArtikelAusNotizEntfernen_click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim artikelUGS As New ArtikelSuche()
        Dim notizzettel As New ArtikelSuche.ArtikelSuchFenster_Evrovan.NotizZettel(artikelUGS)

        notizzettel.KopfID = m_NotizKopfId
        notizzettel.ElementID = m_NotizElementeId
        notizzettel.NotizZettel_ElementLöschen()
    End Sub
    ''' <summary>
    ''' When only one article may be picked (m_NurEinArtikelWählbar) and the transfer grid already
    ''' holds a row, only a message is shown. Otherwise the selected note element is moved with flag
    ''' False, the basket is redrawn and SucheStarten runs with True.
    ''' </summary>
    Private Sub EinenArtikelAusNotizBlockÜbertragen()
        If m_NurEinArtikelWählbar AndAlso grdArtikelÜbernehmen.RowCount > 0 Then
            Basis.Forms.EvrovanMsgBox.Show("Bei der kleinen Suche können Sie nur einen Artikel Übernehmen", MsgBoxStyle.OkOnly)
        Else
            Dim artikelUGS As New ArtikelSuche()
            Dim notizzettel As New ArtikelSuche.ArtikelSuchFenster_Evrovan.NotizZettel(artikelUGS)

            If (grdNotizZettel.SelectedRows.Count > 0) Then
                ' With no selected row, m_NotizElementeId keeps the value from the last grid
                ' click.
                m_NotizElementeId = UtilInt.NZ(grdNotizZettel.SelectedRows(0).Cells("ID").Value)
            End If
            notizzettel.KopfID = m_NotizKopfId
            notizzettel.ElementID = m_NotizElementeId
            notizzettel.NotizZettelÜbetragen(Me.SortWarenkorb, False)

            Call Me.grdArtikelWarenkorbSetzen()

            m_CurrentSuchErgebnisForm.GridsInSuchfensterAktualisieren = ArtikelSuche.ArtikelSuchFenster_Evrovan.GridsInSuchFenster.Artikel

            Call SucheStarten("", True)
        End If
    End Sub
    Protected Sub popUp_EinenArtikelAusNotizÜbetragen_click(ByVal sender As Object, ByVal e As System.EventArgs)
        Call EinenArtikelAusNotizBlockÜbertragen()
    End Sub
    ''' <summary>
    ''' Moves the whole sheet with flag True and sets no ElementID; unlike the single transfer it
    ''' checks neither m_NurEinArtikelWählbar nor restarts the search.
    ''' </summary>
    Protected Sub popUp_ArtikelAusNotizÜbetragen_click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim artikelUGS As New ArtikelSuche()
        Dim notizzettel As New ArtikelSuche.ArtikelSuchFenster_Evrovan.NotizZettel(artikelUGS)

        notizzettel.KopfID = m_NotizKopfId
        notizzettel.NotizZettelÜbetragen(Me.SortWarenkorb, True)

        Call Me.grdArtikelWarenkorbSetzen()

        m_CurrentSuchErgebnisForm.GridsInSuchfensterAktualisieren = ArtikelSuche.ArtikelSuchFenster_Evrovan.GridsInSuchFenster.Artikel
    End Sub
    ''' <summary>
    ''' For any button, caches the clicked row's ID, Kurztext, Bestellnr and HKZ in form fields, so
    ''' later handlers can use the row without reading the grid; a right click then opens the note
    ''' menu.
    ''' </summary>
    Private Sub grdNotizZettel_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdNotizZettel.MouseClick
        Dim Spalte As Integer = grdNotizZettel.HitTest(e.X, e.Y).ColumnIndex
        Dim Zeile As Integer = grdNotizZettel.HitTest(e.X, e.Y).RowIndex

        If Zeile >= 0 And grdNotizZettel.RowCount > 0 Then
            grdNotizZettel.Rows(Zeile).Selected = True

            m_NotizElementeId = UtilInt.NZ(grdNotizZettel.SelectedRows(0).Cells("ID").Value)
            m_InternetSuchBegriff = UtilString.NZ(grdNotizZettel.SelectedRows(0).Cells("Kurztext").Value)

            m_SuchBestellnummer = UtilString.NZ(grdNotizZettel.SelectedRows(0).Cells("Bestellnr").Value)

            m_GridHKZ = UtilString.NZ(grdNotizZettel.SelectedRows(0).Cells("HKZ").Value)

            If e.Button = MouseButtons.Right Then
                Dim popUp As Basis.Forms.PopUp = New Basis.Forms.PopUp(Me)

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
    ''' <summary>
    ''' Disposes both split containers, then deletes the selection with True unless
    ''' btnSpeichern_Click has already set m_DatenAnAnwendungÜbergeben.
    ''' </summary>
    Private Sub Artikel_Suchen_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ContainerHorizontal.Dispose()
        ContainerVertikal.Dispose()

        If Not m_DatenAnAnwendungÜbergeben Then
            Dim artikelUGS As New ArtikelSuche()
            artikelUGS.ArtikelUGSLöschen(True)
        End If
    End Sub
    Private Sub btnSucheStoppen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSucheStoppen.Click
        m_CurrentSuchErgebnisForm.SuchenStop()
    End Sub
    ''' <summary>
    ''' Saves the grid data first, and sets m_DatenAnAnwendungÜbergeben before Close so that
    ''' FormClosing does not call ArtikelUGSLöschen(True). AufrufVonModul is assigned before long
    ''' texts are read and prices are calculated.
    ''' </summary>
    Private Sub btnSpeichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpeichern.Click
        Dim artikelUGS As New ArtikelSuche()
        Call ArtikelUGSDatenSpeichern()

        m_DatenAnAnwendungÜbergeben = True
        artikelUGS.ArtikelUGSLöschen(False)
        artikelUGS.AufrufVonModul = m_AufrufVonModul
        artikelUGS.ArtikelUGS_LangtexteLesen()
        artikelUGS.ArtikelUGS_PreiseBerechnen()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Clears all filter inputs; the price and EK fields get the integer 0, which is converted to
    ''' the text "0" rather than left empty.
    ''' </summary>
    Private Sub FilterInMaskeLöschen()

        Me.HKZ_Filter.Text = ""
        Me.Bestellnummer_Filter.Text = ""
        Me.ArtikelNummer_Filter.Text = ""
        Me.Kurztext_Filter.Text = ""
        Me.WarenGruppe_Filter.Text = ""
        Me.Matchcode_Filter.Text = ""
        Me.PreisVon_Filter.Text = 0
        Me.PreisBis_Filter.Text = 0
        Me.EKVon_Filter.Text = 0
        Me.EkBis_Filter.Text = 0
        Me.RabattGr_Filter.Text = ""
        Me.chkNurVerkaufte.Checked = False
        Me.chkNurBestand.Checked = False

    End Sub
    ''' <summary>
    ''' A new search starts only when Suchbegriff has text. If a check box was ticked, clearing it
    ''' raises its CheckedChanged handler during FilterInMaskeLöschen, so a search can start more
    ''' than once.
    ''' </summary>
    Private Sub btnFilterLöschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFilterLöschen.Click
        FilterInMaskeLöschen()
        m_NeuerSuchVorgang = True

        If Not UtilString.IsStringLeer(Suchbegriff.textInhalt) Then Call SucheStarten("", False)
    End Sub
    ''' <summary>
    ''' One left click arms dragging; a double click (Clicks 2) disarms it so it never starts a
    ''' drag.
    ''' </summary>
    Private Sub grdNotizZettel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdNotizZettel.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If e.Clicks = 1 Then
                m_MouseDown = True
                Dim index As Integer = UtilInt.NZ(grdNotizZettel.HitTest(e.X, e.Y).RowIndex)
                If index >= 0 Then
                    grdNotizZettel.Rows(index).Selected = True
                End If
            Else
                m_MouseDown = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' The first move after an armed press starts a copy drag carrying the string "NOTIZ". The flag
    ''' is cleared even when the pointer is not over a row, so a new drag needs a new press.
    ''' </summary>
    Private Sub grdNotizZettel_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdNotizZettel.MouseMove
        If m_MouseDown Then
            Dim Index As Windows.Forms.DataGridView.HitTestInfo = grdNotizZettel.HitTest(e.X, e.Y)
            If Index.RowIndex >= 0 Then
                Dim dragDropObject As String = "NOTIZ"
                grdNotizZettel.DoDragDrop(dragDropObject, Windows.Forms.DragDropEffects.Copy)
            End If
            m_MouseDown = False
        End If
    End Sub
#End Region
#Region " Eingrenzungsparameter für Suche "
    ''' <summary>
    ''' Like the other filter handlers, marks the next search as new and searches at once only if
    ''' Suchbegriff is not empty.
    ''' </summary>
    Private Sub chkNurVerkaufte_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNurVerkaufte.CheckedChanged
        m_NeuerSuchVorgang = True
        If Not UtilString.IsStringLeer(Suchbegriff.textInhalt) Then SucheStarten("", False)
    End Sub
    Private Sub chkNurBestand_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNurBestand.CheckedChanged
        m_NeuerSuchVorgang = True
        If Not UtilString.IsStringLeer(Suchbegriff.textInhalt) Then SucheStarten("", False)
    End Sub
#End Region
#Region " Suchbutton "
    ''' <summary>
    ''' Enables the back button and searches without changing m_NeuerSuchVorgang, so the previous
    ''' setting of that flag still applies.
    ''' </summary>
    Private Sub btnSuchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSuchen.Click
        ZurückSchalterEnable(True)


        Call SucheStarten("", False)
    End Sub
#End Region
#Region "btnSuchenZurück_Click"
    ''' <summary>
    ''' Clears m_NeuerSuchVorgang and sets m_ArtikelZurück, so SucheStarten receives the same
    ''' arguments as a normal search but in the back state.
    ''' </summary>
    Private Sub btnSuchenZurück_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSuchenZurück.Click
        m_NeuerSuchVorgang = False
        m_ArtikelZurück = True

        Call SucheStarten("", False)
    End Sub
#End Region
#Region "Filterelemente"
#Region " Filter Zeroing "
    ''' <summary>
    ''' Leaving an EK bound field counts as a filter change and starts a new search when a term is
    ''' entered.
    ''' </summary>
    Private Sub EKVon_Filter_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EKVon_Filter.Leave
        m_NeuerSuchVorgang = True
        If Not UtilString.IsStringLeer(Suchbegriff.textInhalt) Then SucheStarten("", False)
    End Sub
    Private Sub EkBis_Filter_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EkBis_Filter.Leave
        m_NeuerSuchVorgang = True
        If Not UtilString.IsStringLeer(Suchbegriff.textInhalt) Then SucheStarten("", False)
    End Sub
    ''' <summary>
    ''' Saves the selection each time focus leaves the transfer grid, except while m_BeimLaden is
    ''' set.
    ''' </summary>
    Private Sub grdArtikelÜbernehmen_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdArtikelÜbernehmen.Leave
        If m_BeimLaden Then Exit Sub
        Call ArtikelUGSDatenSpeichern()
    End Sub
#End Region
#End Region
    Private Sub OnTimedEvent()

    End Sub
    ''' <summary>
    ''' Enter starts the macro search, but not while m_BeimLaden is set.
    ''' </summary>
    Private Sub cboMakroNummer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboMakroNummer.KeyDown
        If Not m_BeimLaden AndAlso e.KeyCode = Keys.Enter Then
            Call NachMakrosSuchen()
        End If
    End Sub
    ''' <summary>
    ''' Direction is passed as the text "Hoch" or "Runter", together with 0.
    ''' </summary>
    Private Sub btnZeileHoch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZeileHoch.Click
        ZeilenVerschieben("Hoch", 0)
    End Sub
    Private Sub btnZeileRunter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZeileRunter.Click
        ZeilenVerschieben("Runter", 0)
    End Sub
    ''' <summary>
    ''' Needs a deep link id on the result form, else only a hint is shown. In test mode nothing is
    ''' called; otherwise the named procedure runs in the Access application with that id.
    ''' </summary>
    Private Sub btnWarenkorbsenden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWarenkorbsenden.Click
        If Not UtilInt.NumLeer(m_CurrentSuchErgebnisForm.ID_ArtikelDeepLink) Then
            If Not Basis.App.CheckIsTest() Then
                Dim ergebnis As Boolean = Basis.App.AccessApplication.Run("Artikel_EvrovanWarenkorbErzeugen", m_CurrentSuchErgebnisForm.ID_ArtikelDeepLink)
            End If
        Else
            Call Basis.Forms.EvrovanMsgBox.Show("Bitte wählen Sie zuerst einen Händler", Basis.Forms.EvrovanMsgBoxStyle.ButtonOKOnly, "IDS Händler wählen")
        End If
    End Sub
    Private Sub btnWarenKorbAktualisieren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        grdArtikelWarenkorbSetzen()
    End Sub
    ''' <summary>
    ''' Switches to the Händler mask mode with an empty start; SubFormSetzen applies both fields.
    ''' </summary>
    Private Sub btnAnsicht_Händler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnsicht_Händler.Click
        m_Maskenmodus = Artikel_GlobalVar.MaskenModus.Händler
        m_MitLeeremFormStart = True
        Me.SubFormSetzen()
    End Sub
    Private Sub Suchbegriff_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Suchbegriff.MouseDoubleClick

    End Sub
    ''' <summary>
    ''' Alternates on each click: the first selects all text, the next leaves normal caret placement
    ''' and resets the toggle.
    ''' </summary>
    Private Sub Suchbegriff_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Suchbegriff.MouseClick
        If Not m_SuchBegriffSelected Then
            Me.Suchbegriff.SelectAll()
            m_SuchBegriffSelected = True
        Else
            m_SuchBegriffSelected = False
        End If

    End Sub

    ''' <summary>
    ''' The web company combo and the send button are shown only while chkIDS is checked.
    ''' </summary>
    Private Sub chkIDS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIDS.CheckedChanged
        cboArtikelWebFirmen.Visible = chkIDS.Checked
        btnWarenkorbsenden.Visible = chkIDS.Checked
    End Sub

    ''' <summary>
    ''' Ties chkNurVerkaufte to chkMitVkZahlen; changing it raises chkNurVerkaufte_CheckedChanged,
    ''' which may start a search. The date range and period controls are shown only with sales
    ''' figures.
    ''' </summary>
    Private Sub DatumEingrenzungVisibleSetzen()

        Me.chkNurVerkaufte.Checked = Me.chkMitVkZahlen.Checked

        Me.VonVkDatum.Visible = Me.chkMitVkZahlen.Checked
        Me.BisVKDatum.Visible = Me.chkMitVkZahlen.Checked
        Me.lblDatumStrich.Visible = Me.chkMitVkZahlen.Checked
        Me.Zeitraum.Visible = Me.chkMitVkZahlen.Checked
    End Sub
    Private Sub chkMitVkZahlen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMitVkZahlen.CheckedChanged
        DatumEingrenzungVisibleSetzen()
    End Sub

    ''' <summary>
    ''' Ignored until Shown clears m_BeimLaden2; afterwards it starts a new search even when
    ''' Suchbegriff is empty, unlike the other filter handlers.
    ''' </summary>
    Private Sub Zeitraum_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Zeitraum.SelectedValueChanged
        If Not m_BeimLaden2 Then
            m_NeuerSuchVorgang = True
            SucheStarten("", False)
        End If
    End Sub
    Private Sub Zeitraum_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Zeitraum.SelectionChangeCommitted

    End Sub
    ''' <summary>
    ''' Date changes only mark the next search as new and start none themselves.
    ''' </summary>
    Private Sub VonVkDatum_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VonVkDatum.ValueChanged, BisVKDatum.ValueChanged
        m_NeuerSuchVorgang = True
    End Sub
    ''' <summary>
    ''' Clears m_BeimLaden2 once the form is first displayed, which enables the Zeitraum handler.
    ''' </summary>
    Private Sub Artikel_Suchen_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        m_BeimLaden2 = False
    End Sub

End Class

#Region "Suchausweitung"

#End Region
