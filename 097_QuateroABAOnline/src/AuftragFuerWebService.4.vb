' Handles the events of the order form used with the web service: printing and exporting the
' current order, looking up site and billing addresses, adding and deleting positions, attaching
' documents, sending the outbox, and editing the equipment and measurement grids. Most actions
' depend on m_Vorgang, the current order number, and skip their work or warn when it is empty. The
' grid click handlers store the selected row in m_AktPosID, m_AktAusstattungIndex and
' m_AktMesswertZeile, and the delete and calculation methods read those fields later, so a row
' must be clicked before those actions. With Option Compare Text, string comparisons with = in
' this file ignore case.
Option Compare Text

Imports System.IO
Imports Quatero.Adressen.Allgemein
Imports Quatero.Artikel.Daten.ArtikelSuche
Imports Quatero.Artikel.Suchen
Imports Quatero.Basis
Imports Quatero.Basis.App
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.IxmeTo
Imports Quatero.Controls
Imports Quatero.Dokumente
Imports Quatero.Dokumente.Daten
Imports Quatero.RegieDaten
Imports Quatero.RegieDaten.RegieAuftrag
Imports Quatero.WebService.TelbeNia.NotebookAbgleich
Imports DGV = Quatero.Basis.Forms
Imports DGVK = Quatero.Basis.FormsCore

Partial Public Class AuftragFuerWebService
    Inherits Quatero.Basis.Forms.EvrovanForm

    ''' <summary>
    ''' Prints only when an order is selected. The Drucken instance gets the price visibility, the
    ''' billing address flag and the location type before KleinteileDrucken is called, so those
    ''' settings must be assigned before the print call.
    ''' </summary>
    Private Sub btnDrucken_Click(sender As Object, e As EventArgs) Handles btnDrucken.Click

        If UtilString.IsStringLeer(m_Vorgang) = False Then

            Dim clsDrucken As New Drucken(m_Vorgang)
            clsDrucken.PreiseAnzeigen = PreiseAnzeigen
            clsDrucken.RechnungsAdresseDrucken = m_RechnungsAdresseAnzeigen
            clsDrucken.Standort = m_Standort

            clsDrucken.KleinteileDrucken()
        Else

            EvrovanMsgBox.Show("Es wurde kein Vorgang zum Drucken ausgewählt", EvrovanMsgBoxStyle.ButtonOKOnly)
        End If
    End Sub

    Private Sub tbxMenge_TextDurchEingabeGeaendert(sender As Object, e As EventArgs) Handles tbxMenge.TextDurchEingabeGeaendert

        ' When NumLeer is true for the typed text, the user is warned and focus goes back to the
        ' quantity box. The text itself is left unchanged.
        If UtilDouble.NumLeer(tbxMenge.Text) Then

            EvrovanMsgBox.Show("Im Mengenfeld sind nur Zahlen zugelassen", EvrovanMsgBoxStyle.ButtonOKOnly)
            tbxMenge.Focus()
        End If
    End Sub

    Private Sub tbxBestellNr_TextDurchEingabeGeaendert(sender As Object, e As EventArgs) Handles tbxBestellNr.TextDurchEingabeGeaendert

        ' This only warns; the text is not shortened. For example, 16 characters show the message
        ' and 15 do not.
        If tbxBestellNr.Text.Length > 15 Then

            EvrovanMsgBox.Show("Bestellnummer maximal 15 Zeichen", EvrovanMsgBoxStyle.PictureExclamation)
        End If
    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click

        ' Unsaved changes are written first so the export reads the current state of the order.
        If MussSpeichern Then AuftragSpeichern(False, False, False)

        If UtilString.IsStringLeer(m_Vorgang) = False Then

            clsAllgemein.Vorgang = m_Vorgang
            clsAllgemein.VorgangExportieren()
        Else

            EvrovanMsgBox.Show("Es wurde kein aktuelle Vorgang gewählt", EvrovanMsgBoxStyle.ButtonOKOnly)
        End If

        ' The question is asked even when no order was selected and nothing was exported. CBool
        ' turns any nonzero dialog result into True, which then runs popUp_AuftragErledigt.
        If CBool(EvrovanMsgBox.Show("Soll der Auftrag als erledigt markiert werden", EvrovanMsgBoxStyle.ButtonYesNo + EvrovanMsgBoxStyle.PictureExclamation,
                                 "Auf erledigt setzen", "In Liste behalten", "Aus Liste entfernen")) Then popUp_AuftragErledigt()
    End Sub

    ''' <summary>
    ''' Both the committed selection and any change of value, including one made in code, rerun
    ''' SendenEnabledCheck so the send controls follow the chosen device.
    ''' </summary>
    Private Sub cbxMobilesGerät_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cbxMobilesGerät.SelectionChangeCommitted

        SendenEnabledCheck(False)
    End Sub

    Private Sub cbxMobilesGerät_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbxMobilesGerät.SelectedValueChanged
        SendenEnabledCheck(False)
    End Sub

    Private Sub btnAgbs_Click(sender As Object, e As EventArgs) Handles btnAgbs.Click

        ' The terms file path comes from the global defaults. An empty setting and a missing file
        ' each get their own message, and only an existing file is opened with the shell verb
        ' "Open", which uses the application registered for its file type.
        If UtilString.IsStringLeer(VorgabenVerwalten.globalVorgaben.Warenkorb_AGBDatei) = True Then

            EvrovanMsgBox.Show("Es wurde noch keine AGB Datei in den Vorgaben hinterlegt", EvrovanMsgBoxStyle.ButtonOKOnly)
        Else

            If FileIO.FileSystem.FileExists(VorgabenVerwalten.globalVorgaben.Warenkorb_AGBDatei) = False Then

                EvrovanMsgBox.Show("Die AGB Datei:" & VorgabenVerwalten.globalVorgaben.Warenkorb_AGBDatei & " ist nicht vorhanden", EvrovanMsgBoxStyle.ButtonOKOnly)
            Else

                Try
                    Dim p As New Process
                    p.StartInfo.FileName = UtilString.NZ(VorgabenVerwalten.globalVorgaben.Warenkorb_AGBDatei)
                    p.StartInfo.Verb = "Open"
                    p.StartInfo.WindowStyle = ProcessWindowStyle.Normal
                    p.Start()
                Catch ex As Exception
                    ' Any failure to start the viewer is shown as the full exception text.
                    MsgBox(ex.ToString)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the new text for the work-done box. When the box is empty, no question is asked and
    ''' the new text replaces it. Otherwise Yes appends the new text after a line break and No
    ''' replaces the old text. Example: existing "A", new "B", answer Yes gives "A" &amp; vbCrLf
    ''' &amp; "B".
    ''' </summary>
    Private Function AusgeführtBasteln(NeuerText As String) As String

        Dim Anfügen = False

        If UtilString.IsStringLeer(tbxAusgeführteArbeiten.Text) = False Then Anfügen = EvrovanMsgBox.Show("Ausgeführte Arbeiten sind schon ausgefüllt möchten Sie ...",
                                EvrovanMsgBoxStyle.ButtonYesNo, "Text anhängen", "als neuen Text einsetzen", "Ausgeführte Arbeiten bestimmen") = EvrovanMsgBoxResult.EvrovanYes

        If Anfügen = False Then

            Return UtilString.NZ(NeuerText)
        Else

            Return tbxAusgeführteArbeiten.Text & vbCrLf & UtilString.NZ(NeuerText)
        End If
    End Function

    Private Sub cboAusgeführteArbeiten_TextWurdeGeaendert(sender As Object, e As EventArgs) Handles cboAusgeführteArbeiten.TextWurdeGeaendert
    End Sub

    Private Sub cboAusgeführteArbeiten_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cboAusgeführteArbeiten.SelectionChangeCommitted

        ' The chosen template entry goes through AusgeführtBasteln, so existing text is only
        ' overwritten after the user agrees.
        tbxAusgeführteArbeiten.Text = AusgeführtBasteln(UtilString.NZ(cboAusgeführteArbeiten.Text))
    End Sub

    ''' <summary>
    ''' A cancelled search returns Nothing and leaves every field unchanged. Otherwise the site
    ''' fields are cleared before the new address is read. For assembly orders whose billing address
    ''' is hidden, the billing data is copied from the site.
    ''' </summary>
    Private Sub btnAdresseSuchen_B_Click(sender As Object, e As EventArgs)

        Dim adr As Adresse = Adresse.Suchen(AdrGruppe.Kunde)

        If adr IsNot Nothing Then

            FelderInitBaustelle()
            BaustelleAdressFelderLesen(adr)

            If m_RechnungsAdresseAnzeigen = False AndAlso m_Standort = AuftragsTyp.Montage Then RechnungGleichBaustelle()
        End If
    End Sub

    ''' <summary>
    ''' Clears the billing fields before filling them from the chosen customer, so no values from
    ''' the previous address remain.
    ''' </summary>
    Private Sub btnAdresseSuchen_R_Click(sender As Object, e As EventArgs)
        Dim adr As Adresse = Adresse.Suchen(AdrGruppe.Kunde)

        If adr IsNot Nothing Then

            FelderInitRechnung()
            Vorgang_RechnungsAdressDatenAnzeigen(adr)
        End If
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs)

        ' Works only when the outbox holds orders. The user may first open the outbox folder in
        ' Explorer, and is then asked to confirm sending.
        If EvrovanWarenKorb.AuftragsDaten.AnzahlAufträgeImPostausgang > 0 Then

            If EvrovanMsgBox.Show("Lokales Postausgangsverzeichnis vor dem Senden öffnen (hier sehen Sie alle geparkten Aufträge)", EvrovanMsgBoxStyle.ButtonYesNo + EvrovanMsgBoxStyle.PictureExclamation + EvrovanMsgBoxStyle.ButtonYesNo,
                "Verzeichnis öffnen", "nicht öffnen", "ABA_AUFTRAG_Webservice", "Postausgang", "Geparkte Vorgänge prüfen") = EvrovanMsgBoxResult.EvrovanYes Then

                Diagnostics.Process.Start("explorer.exe", AllgemeineFunktionen.GetPostausgangVerzeichnis)
            End If

            Dim Antwort As EvrovanMsgBoxResult

            Antwort = EvrovanMsgBox.Show("Möchten Sie die Aufträge aus dem Postausgang jetzt an den quatero Webservice übertragen", EvrovanMsgBoxStyle.ButtonYesNo,
                                      "Postausgang senden", "Abbrechen", "Postausgang senden")

            If Antwort = EvrovanMsgBoxResult.EvrovanYes Then

                clsAllgemein.PostausgangSendenSarten()
                ' After sending, the button caption shows the count read again from the outbox,
                ' for example "Postausgang(0)" when every order was sent.
                btnPostAusgang.Text = "Postausgang(" & UtilInt.NZ(EvrovanWarenKorb.AuftragsDaten.AnzahlAufträgeImPostausgang) & ")"
            End If


        Else

            EvrovanMsgBox.Show("Es befinden sich zur Zeit keine Aufträge im Postausgang", EvrovanMsgBoxStyle.ButtonOKOnly)
        End If
    End Sub

    ''' <summary>
    ''' Clears the position fields and opens the article search as a modal dialog. The search marks
    ''' the chosen articles in table ArtikelUGS under this program's ID, and those rows are read
    ''' back once the dialog closes.
    ''' </summary>
    Private Sub ArtikelSuchen()

        PositionsInit(Nothing, False)

        Dim frmSuche As New Artikel.Artikel_Suchen(True, AufrufModul.Regie, "", "", False, False)
        frmSuche.TopMost = True
        frmSuche.ShowDialog()

        Dim dtArtikel As DataTable
        dtArtikel = SqlConnector.GetData("Select * FROM ArtikelUGS WHERE ProgID='" & AllgemeineFunktionen.GetProgId() & "' AND Uebernehmen<>0")

        ' Exactly one chosen article is loaded into the position fields for editing. With none,
        ' several, or a failed query, PositionFelderBesetzen receives the table, the fields are
        ' reset and the positions grid is reloaded.
        If dtArtikel IsNot Nothing AndAlso dtArtikel.Rows.Count = 1 Then

            PositionsInit(dtArtikel, False)
        Else

            PositionFelderBesetzen(dtArtikel)
            PositionsInit(Nothing, False)
            PositionenGridSetzen()
        End If
    End Sub

    Private Sub btnArtikelSuchen_Click(sender As Object, e As EventArgs) Handles btnArtikelSuchen.Click

        ArtikelSuchen()
    End Sub

    Private Sub tbxSuchBegriff_KeyDown(sender As Object, e As KeyEventArgs) Handles tbxSuchBegriff.KeyDown

        ' The search term is set only for this one grid refresh and cleared afterwards, so later
        ' refreshes triggered elsewhere show the unfiltered list.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then

            m_Suchbegriff = tbxSuchBegriff.Text
            grdAufträgeSetzen("", False)
            m_Suchbegriff = ""
        End If
    End Sub

    ''' <summary>
    ''' Clears both the stored term and the textbox before reloading, so the grid shows every order
    ''' again.
    ''' </summary>
    Private Sub btnSucheLöschen_Click(sender As Object, e As EventArgs) Handles btnSucheLöschen.Click

        m_Suchbegriff = ""
        tbxSuchBegriff.Text = ""
        grdAufträgeSetzen("", False)
    End Sub

    ''' <summary>
    ''' Returns the full path of the selected file, or "" when the dialog is cancelled. FilterIndex
    ''' is one-based, so 2 preselects the PNG filter.
    ''' </summary>
    Private Function DateiWählen(Art As DateiArt, ByRef NurDateiName As String) As String

        Dim dlg As New OpenFileDialog
        dlg.Filter = "PDF Dateien (*.pdf)|*.pdf|PNG Dateien (*.png)|*.png|JPG Dateien (*.jpg)|*.jpg|Word Dateien (*.doc)|*.doc"
        dlg.FilterIndex = 2
        dlg.RestoreDirectory = True
        dlg.InitialDirectory = "Pictures"
        dlg.Multiselect = False

        If dlg.ShowDialog = DialogResult.OK Then

            Return dlg.FileName
        End If

        Return ""
    End Function

    ''' <summary>
    ''' Shows in the button caption how many files are in the order's document send folder. A count
    ''' of zero clears the caption, and Enabled is left as it was.
    ''' </summary>
    Private Sub btnDoksAnzeigen()

        Dim Anz As Int32 = UtilInt.NZ(AllgemeineFunktionen.GetAnzDateienImVerzeichnis(AllgemeineFunktionen.GetDocSendeVerzeichnis(m_Vorgang)))

        If Anz > 0 Then

            btnDokumente.Text = Anz
            btnDokumente.Enabled = True
        Else

            btnDokumente.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Copies a chosen file into the send folder of the current order under its original file name,
    ''' then updates the document count on the button.
    ''' </summary>
    Private Sub btnDoks_Click(sender As Object, e As EventArgs)

        Dim FilNam As String
        Dim Ficken As String = ""

        FilNam = DateiWählen(DateiArt.PNG, Ficken)

        If UtilString.IsStringLeer(FilNam) = False Then

            Dim NewFilNam As String
            ' The file name is appended directly to the returned folder string, so that string
            ' must end with a path separator.
            NewFilNam = AllgemeineFunktionen.GetDocSendeVerzeichnis(m_Vorgang) & UtilDienst.GetFileName(FilNam)

            If IO.File.Exists(NewFilNam) Then

                If EvrovanMsgBox.Show("Die Datei: " & NewFilNam & " ist schon vorhanden", EvrovanMsgBoxStyle.ButtonYesNo,
                                  "Überschreiben", "Abbrechen", "Datei vorhanden") = EvrovanMsgBoxResult.EvrovanYes Then

                    ' The existing file is deleted first because FileSystem.CopyFile without an
                    ' overwrite flag throws when the target already exists. Answering No leaves
                    ' the old file and copies nothing.
                    Kill(NewFilNam)
                Else

                    Exit Sub
                End If
            End If

            FileIO.FileSystem.CopyFile(FilNam, NewFilNam)
            btnDoksAnzeigen()
        End If
    End Sub

    Private Sub SetAdrnameBaustelle()

        ' Searches only for non-empty input that is either non-numeric or a number other than
        ' zero. For example, "0" does nothing, while "123" or "Meier" start the lookup.
        If UtilString.IsStringLeer(tbx_BaustelleNr.Text) = False And (IsNumeric(tbx_BaustelleNr.Text) = False OrElse UtilInt.NZ(tbx_BaustelleNr.Text) <> 0) Then

            TopMost = False 'SearchForm kommt sonst nicht nach vorne
            Dim adr As Adresse = Adresse.Suchen(AdrGruppe.Kunde, tbx_BaustelleNr.Text)
            TopMost = True

            If adr IsNot Nothing Then

                FelderInitBaustelle()
                BaustelleAdressFelderLesen(adr)

                ' Same rule as the button search: assembly orders without a visible billing
                ' address take the site address as the billing address.
                If m_RechnungsAdresseAnzeigen = False AndAlso m_Standort = AuftragsTyp.Montage Then RechnungGleichBaustelle()

            End If
        End If
    End Sub

    Private Sub SetAdrnameRechnung()

        ' Same filter as the site lookup: empty input and "0" are ignored.
        If UtilString.IsStringLeer(tbx_RechnungNr.Text) = False And (IsNumeric(tbx_RechnungNr.Text) = False OrElse UtilInt.NZ(tbx_RechnungNr.Text) <> 0) Then

            TopMost = False 'SearchForm kommt sonst nicht nach vorne
            Dim adr As Adresse = Adresse.Suchen(AdrGruppe.Kunde, tbx_RechnungNr.Text)
            TopMost = True

            If adr IsNot Nothing Then

                FelderInitRechnung()
                Vorgang_RechnungsAdressDatenAnzeigen(adr)
            End If
        End If
    End Sub

    Private Sub tbx_BaustelleNr_KeyDown(sender As Object, e As KeyEventArgs)

        ' Tab, Enter and F5 all start the address lookup for the typed number.
        If e.KeyCode = Keys.Tab Or e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F5 Then

            SetAdrnameBaustelle()
        End If
    End Sub

    Private Sub tbx_RechnungNr_KeyDown(sender As Object, e As KeyEventArgs)

        If e.KeyCode = Keys.Tab Or e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F5 Then

            SetAdrnameRechnung()
        End If
    End Sub

    ''' <summary>
    ''' Ignored while m_BeimLaden is set, so filling the grid does not reload the position fields
    ''' for each row. Otherwise the entered row is selected and its data is loaded into the position
    ''' fields.
    ''' </summary>
    Private Sub grdPositionen_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles grdPositionen.RowEnter

        Try

            If m_BeimLaden = False Then

                If grdPositionen IsNot Nothing AndAlso grdPositionen.RowCount > 0 AndAlso e.RowIndex >= 0 Then

                    grdPositionen.Rows(e.RowIndex).Selected = True
                    PositionsInit(Nothing, True)
                End If
            End If
        Catch ex As Exception

            ' Errors are shown only in debug builds and are otherwise swallowed.
            If IsDebug() Then MsgBox(ex.ToString())
        End Try
    End Sub

    Private Sub btnSendenDokumente_Click(sender As Object, e As EventArgs) Handles btnSendenDokumente.Click

        If EvrovanMsgBox.Show("Möchten Sie jetzt die gespeicherten Dokumente an den Quatero Webservice übertragen", EvrovanMsgBoxStyle.ButtonYesNo, "Dokumente übertragen", "später", "Daten senden") = EvrovanMsgBoxResult.EvrovanYes Then

            ' The shopping-cart object is created for the current technician number. Its document
            ' handler then sends the stored documents.
            Dim clsWK As New EvrovanWarenKorb(m_MonteurNummer, 0)
            Dim Dokumente As New EvrovanWarenKorb.Dokumente(clsWK)
            Dokumente.DokumenteSendenVomNote()

            EvrovanMsgBox.Show("Übertragung beendet", EvrovanMsgBoxStyle.ButtonOKOnly)
        End If
    End Sub

    Private Sub AllePositionenLöschen()

        ' The default button is No, so pressing Enter does not delete everything. The order number
        ' has its quotes doubled so it fits inside the SQL string literal.
        If EvrovanMsgBox.Show("Achtung - Sie beabsichtigen alle Positionen des Auftrags zu löschen", EvrovanMsgBoxStyle.ButtonYesNo + EvrovanMsgBoxStyle.DefaultButtonNo + EvrovanMsgBoxStyle.PictureExclamation,
                           "Alles löschen", "Abbrechen", "Position löschen") = EvrovanMsgBoxResult.EvrovanYes Then

            SqlConnector.RunSql("DELETE FROM KleinteilElemente WHERE KopfNummer='" & UtilString.NZ(m_Vorgang).Replace("'", "''") & "'")
            PositionenGridSetzen()
        End If
    End Sub

    Private Sub PositionLöschen()

        ' Deletes only when a current position ID is set, which grdPositionen_MemVarSetzen
        ' provides when a row is clicked.
        If UtilInt.NumLeer(m_AktPosID) = False Then

            If EvrovanMsgBox.Show("Möchten Sie die aktuelle Position löschen", EvrovanMsgBoxStyle.ButtonYesNo, "Löschen", "Abbrechen", "Position löschen") = EvrovanMsgBoxResult.EvrovanYes Then

                SqlConnector.RunSql("DELETE FROM KleinteilElemente WHERE KopfNummer='" & UtilString.NZ(m_Vorgang).Replace("'", "''") & "' AND ID=" & m_AktPosID)
                PositionenGridSetzen()
            End If
        End If
    End Sub

    Private Sub grdPositionen_MouseClick(sender As Object, e As MouseEventArgs) Handles grdPositionen.MouseClick

        If grdPositionen.DataSource Is Nothing Then Exit Sub
        ' Any click on a row, left or right, selects that row and stores its values before the
        ' context menu is built. The menu actions therefore work on the clicked row.
        Dim hti As DataGridView.HitTestInfo = grdPositionen.HitTest(e.X, e.Y)

        If grdPositionen.RowCount > 0 AndAlso hti.RowIndex >= 0 Then

            grdPositionen.Rows(hti.RowIndex).Selected = True
            grdPositionen_MemVarSetzen()
        End If

        ' The menu also opens when the right click misses every row, and then acts on the
        ' previously stored position.
        If e.Button = MouseButtons.Right Then

            Dim popUp As New DGV.PopUp(Me)
            popUp.AddItem("Artikel dazu", "Plus", AddressOf ArtikelSuchen)
            popUp.AddItem("Aktuellen Artikel löschen", "Minus", AddressOf PositionLöschen)
            popUp.AddItem("Alle Artikel löschen", "Minus", AddressOf AllePositionenLöschen)
            popUp.Show()
        End If
    End Sub

    Private Sub btnUGLDateiAuswählen_Click(sender As Object, e As EventArgs) Handles btnUGLDateiAuswählen.Click

        ' Creating the processing object with the current order number is the only processing step
        ' here. The positions grid is reloaded afterwards to show what it produced.
        Dim DatenVon As New UGLDatenVerarbeiten_NoteBook(m_Vorgang)
        PositionenGridSetzen()
    End Sub

    Private Sub btnAusstattungPlus_Click(sender As Object, e As EventArgs) Handles btnAusstattungPlus.Click

        If grdAusstattung.Visible = False Then Exit Sub
        ' EndEdit commits the cell being edited so the scan below sees its line number.
        grdAusstattung.EndEdit()

        Dim dt As New DataTable
        dt = grdAusstattung.DataSource

        Dim hZeile As Int32 = 1

        For Each eineZeile As DataRow In dt.Rows

            If UtilInt.NZ(eineZeile("ZeilenNr"), 0) > hZeile Then

                hZeile = UtilInt.NZ(eineZeile("ZeilenNr"), 0)
            End If
        Next

        Dim dr As DataRow = dt.NewRow
        dr("ZeilenNr") = hZeile + 1
        ' Status Neu marks the row so that saving treats it as newly added.
        dr("Status") = KT_ABA_Notebook.eStatus.Neu

        dt.Rows.Add(dr)

        grdAusstattung.DataSource = dt
        grdAusstattung.Refresh()
    End Sub

    ''' <summary>
    ''' Finds the coefficients A1, A2 and B of the fuel selected in the first measurement row by
    ''' matching the combo column's data table on Nummer. When the grid has no data source, the
    ''' ByRef values are not touched. When the fuel is 0 or not found, they stay 0.
    ''' </summary>
    Private Sub GetBrennstoffDaten(ByRef A1 As Single, ByRef A2 As Single, ByRef B As Single)

        If grdMesswerte.DataSource Is Nothing Then Exit Sub

        A1 = 0
        A2 = 0
        B = 0

        Dim index As Integer

        ' Only the first row's fuel is read, and it is used for whichever row is calculated.
        If grdMesswerte.RowCount > 0 Then index = grdMesswerte.Rows(0).Cells("clmBrennstoff").Value

        If index <> 0 Then

            Dim DTDazu As New DataTable

            Dim cbs As DataGridViewComboBoxColumn
            cbs = grdMesswerte.Columns("clmBrennstoff")

            If Not cbs Is Nothing Then
                DTDazu = cbs.DataSource

                Dim einRow As DataRow

                For Each einRow In DTDazu.Rows

                    If einRow("Nummer") = index Then

                        A1 = einRow("A1")
                        A2 = einRow("A2")
                        B = einRow("B")

                        Exit For
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Calculates only when exactly one measurement row is selected. That row's index is stored in
    ''' m_AktMesswertZeile and passed with the fuel coefficients to the shared calculation.
    ''' </summary>
    Private Sub MesswerteBerechnen()

        Dim A1, A2, B As Single

        GetBrennstoffDaten(A1, A2, B)

        Dim elemente As New AusstattungUndMesswerte

        If grdMesswerte IsNot Nothing AndAlso grdMesswerte.SelectedRows.Count = 1 Then

            m_AktMesswertZeile = grdMesswerte.SelectedRows(0).Index
            elemente.MesswerteBerechnen(m_AktMesswertZeile, grdMesswerte, A1, A2, B)

        End If
    End Sub

    Private Sub btnMesswerteDazu_Click(sender As Object, e As EventArgs) Handles btnMesswerteDazu.Click

        If grdMesswerte.Visible = False Then Exit Sub
        grdMesswerte.EndEdit()

        Dim dt As New DataTable
        dt = grdMesswerte.DataSource

        ' Without a data source there is no table to extend, so the user is told and nothing is
        ' added.
        If dt Is Nothing Then

            EvrovanMsgBox.Show("Es wurden keine Messwert-Infos übergeben - Anlegen nicht möglich", EvrovanMsgBoxStyle.ButtonOKOnly)
            Exit Sub
        End If

        Dim dr As DataRow = dt.NewRow
        MaxMesswertID += 1
        ' The new ID is the current row count plus one, for example 4 when three rows exist. The
        ' date is today's short date as text, and status Neu marks the row for saving.
        dr("MesswertID") = dt.Rows.Count + 1
        dr("Datum") = Now.ToShortDateString
        dr("Status") = KT_ABA_Notebook.eStatus.Neu

        dt.Rows.Add(dr)

        grdMesswerte.DataSource = dt
        grdMesswerte.Refresh()
    End Sub

    Private Sub btnAusstattungMinus_Click(sender As Object, e As EventArgs) Handles btnAusstattungMinus.Click

        If grdAusstattung.Visible = False Then Exit Sub

        ' Works on the row stored by grdAusstattung_MouseClick. The row is not removed but marked
        ' Gelöscht, saved, and then the grid is rebuilt from the saved data.
        If EvrovanMsgBox.Show("Zeile: " & grdAusstattung.Rows(m_AktAusstattungIndex).Cells("ZeilenNr").Value & " wiklich aus der Ausstattung löschen", EvrovanMsgBoxStyle.ButtonYesNo,
                           " Ausstattungsmerkmal löschen", "Abbrechen", "Löschen") = EvrovanMsgBoxResult.EvrovanYes Then

            grdAusstattung.Rows(m_AktAusstattungIndex).Cells("Status").Value = KT_ABA_Notebook.eStatus.Gelöscht
            grdAusstattungSpeichern()
            grdAusstattungSetzen()
        End If

    End Sub


    Private Sub grdMesswerte_MouseClick(sender As Object, e As MouseEventArgs) Handles grdMesswerte.MouseClick

        If grdMesswerte.DataSource Is Nothing Then Exit Sub

        Dim hti As DataGridView.HitTestInfo = grdMesswerte.HitTest(e.X, e.Y)

        ' Stores the clicked row both as the current measurement row and as the current index.
        ' Clicks outside any row leave both values unchanged.
        If grdMesswerte.RowCount > 0 AndAlso hti.RowIndex >= 0 Then

            grdMesswerte.Rows(hti.RowIndex).Selected = True
            m_AktMesswertZeile = hti.RowIndex

            If grdMesswerte IsNot Nothing AndAlso grdMesswerte.SelectedRows.Count <> 0 Then

                m_AktMesswertIndex = UtilInt.NZ(grdMesswerte.SelectedRows(0).Index)
            Else

                m_AktMesswertIndex = 0
            End If
        End If
    End Sub


    Private Sub grdAusstattung_MouseClick(sender As Object, e As MouseEventArgs) Handles grdAusstattung.MouseClick

        ' Returns early on an empty grid. Otherwise the clicked row becomes the one that the
        ' equipment minus button deletes.
        If grdAusstattung.DataSource Is Nothing OrElse grdAusstattung.Rows.Count = 0 Then Exit Sub

        Dim hti As DataGridView.HitTestInfo = grdAusstattung.HitTest(e.X, e.Y)

        If grdAusstattung.RowCount > 0 AndAlso hti.RowIndex >= 0 Then

            grdAusstattung.Rows(hti.RowIndex).Selected = True

            If grdAusstattung IsNot Nothing AndAlso grdAusstattung.SelectedRows.Count <> 0 Then

                m_AktAusstattungIndex = UtilInt.NZ(grdAusstattung.SelectedRows(0).Index)
            Else

                m_AktAusstattungIndex = 0
            End If
        End If
    End Sub

End Class
