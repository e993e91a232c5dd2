' Manages the online tab of the dealer form: it tests and stores Datanorm access data for the firm
' selected in grdWebFirmen, copies that data into the IDS fields, and adds web firms by typed firm
' number. The selected grid row is the shared state: m_HändlerFirmenID is reloaded from its colID
' cell before web data is shown or tested. Entering the customer-number boxes selects the first
' row if none is selected, so later reads of SelectedRows(0) find a row. Two maintenance buttons
' convert stored long texts from RTF to ANSI and run a stored procedure for the dealer in m_Hkz.
' Option Compare Text makes string comparisons case-insensitive, so the "tabOnline" check also
' matches other casings.
Option Compare Text

Imports System.Data.SqlClient

Imports quatero.Druckengine
Imports Quatero.Controls
Imports Quatero.Basis.Forms
Imports Quatero.Basis.DataSets
imports Quatero.Basis.Datenbank
imports Quatero.Basis.FormsCore
Imports Quatero.Basis.Datentypen
Imports Quatero.Artikel.Daten
Imports Quatero.Artikel.Suchen
imports Quatero.Artikel.Makrobearbeitung
Imports Quatero.Artikel.Utilities
imports Quatero.Basis
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.IxmeTo

Partial Public Class Artikel_Händler
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

    ''' <summary>
    ''' Checks run in order: a selected row, matching passwords, a non-empty firm ID, then firm
    ''' number, customer number and user name. The first failed check returns False, and the online
    ''' service is not contacted.
    ''' </summary>
    Private Function DatanormZugangTest()
        Dim dsFiliale As New EvrovanDatanormDateienGridView
        If grdWebFirmen.SelectedRows.Count > 0 = True Then
        Else
            EvrovanMsgBox.Show("Bitte wählen Sie durch anklicken die Firma aus, für die Sie Zugangsdaten eingeben möchten")
            Return False
        End If

        ' The ID is taken from the selection before the password check, so m_HändlerFirmenID
        ' already points at the chosen firm even when a later check fails.
        m_HändlerFirmenID = grdWebFirmen.SelectedRows(0).Cells("colID").Value

        If PassWortCheck(tbxPasswort, tbxPasswortWieder) = False Then
            Return False
        End If
        If Basis.Datentypen.UtilInt.NumLeer(m_HändlerFirmenID) Then Return False
        If IsStringLeer(grdWebFirmen.SelectedRows(0).Cells("colFirmenNummer").Value) Then
            EvrovanMsgBox.Show("Daten unvollständig - Firmennummer wurde nicht angegeben")
            Return False
        End If

        If IsStringLeer(tbxDatanormKdNr.Text) Then
            EvrovanMsgBox.Show("Daten unvollständig - Kundennummer wurde nicht angegeben")
            Return False
        End If

        If IsStringLeer(tbxDatanormKdName.Text) Then
            EvrovanMsgBox.Show("Daten unvollständig - Benutzer wurde nicht angegeben")
            Return False
        End If

        Dim pw As String
        pw = UtilString.NZ(tbxPasswort.Text)

        Dim rst As Boolean
        ' The firm number comes from the grid row and the customer number, user and password come
        ' from the text boxes. The result only decides which message is shown and what the
        ' function returns.
        If Datanorm.OnlineZugangTesten(grdWebFirmen.SelectedRows(0).Cells("colFirmenNummer").Value, tbxDatanormKdNr.Text, tbxDatanormKdName.Text, pw, _
                                       Datanorm.OnlineZungangsArt.Datanorm) = False Then
            EvrovanMsgBox.Show("Test fehlgeschlagen - Es konnten keine Daten empfangen werden", Basis.Forms.EvrovanMsgBoxStyle.PictureCritical)
            rst = False
        Else
            EvrovanMsgBox.Show("Test erfolgreich - Datanormdateien können jetzt online abgerufen werden. Einstellungen werden gespeichert")
            rst = True
        End If
        ' The access data is saved after both a passed and a failed test, so entered values are
        ' kept either way.
        DatanormZugangSpeichern()
        Return rst
    End Function

    Private Sub btnTestDatanorm_Click(sender As System.Object, e As System.EventArgs) Handles btnTestDatanorm.Click
        If DatanormZugangTest() Then
            ' The Datanorm credentials are copied into the IDS fields and saved only when both the
            ' IDS name and the IDS number are empty. Existing IDS data is never overwritten here.
            If IsStringLeer(tbxIDSKdName.Text) And IsStringLeer(tbxIDSKdNr.Text) Then
                tbxIDSKdName.Text = UtilString.NZ(tbxDatanormKdName.Text)
                tbxIDSKdNr.Text = UtilString.NZ(tbxDatanormKdNr.Text)
                tbxPasswort_IDS.Text = UtilString.NZ(tbxPasswort.Text)
                tbxPasswort_IDSWieder.Text = UtilString.NZ(tbxPasswortWieder.Text)
                IDSZugangSpeichern()
            End If
        End If

    End Sub

    Private Sub ctrlTab_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ctrlTab.SelectedIndexChanged
        If ctrlTab.SelectedTab.Name = "tabOnline" Then
            If grdWebFirmen.SelectedRows.Count > 0 Then
                ' A missing ID becomes 0 through NZ rather than failing.
                m_HändlerFirmenID = UtilInt.NZ(grdWebFirmen.SelectedRows(0).Cells("colID").Value, 0)
                WebDatenInFormAnzeigen()
            End If


        End If
    End Sub

    Private Sub WebFirmenManuellAnlegen()
        Dim FirmenNummer As String
        FirmenNummer = tbxFirmennummer.Text

        Dim online As New Artikel_WebService
        Dim dn_on As New Artikel_WebService.DatanormOnline(online)
        Dim neueFIrma As Boolean
        firmenListe = New Datanorm_FirmenListe
        ' The number captured at the start is written back here and later used to find the new row
        ' in the rebuilt grid.
        tbxFirmennummer.Text = FirmenNummer

        ' On success the firm is created, the grid is rebuilt, the row with this firm number is
        ' marked and read, and its data is shown. Focus then moves to the customer number. On
        ' failure, focus returns to the firm-number box so the number can be corrected.
        If dn_on.Get_FirmenInfosFromListe(tbxFirmennummer.Text, tbxBezeichnung.Text, neueFIrma) Then
            Online_FirmaAnlegen(True, neueFIrma)

            GrdWebFirmenSetzen()
            SharedFunktionen.ZeileInGridMarkieren(grdWebFirmen, "colFirmenNummer", FirmenNummer)
            GridDatenLesen()
            WebDatenInFormAnzeigen()
            tbxDatanormKdNr.Focus()
        Else
            tbxFirmennummer.Focus()
        End If
    End Sub

    Private Sub tbxFirmennummer_TextDurchEingabeGeaendert(sender As Object, e As EventArgs) Handles tbxFirmennummer.TextDurchEingabeGeaendert
        If IsStringLeer(tbxFirmennummer.Text) = False Then
            ' This runs only for user edits with non-empty text. Answering "Abbrechen" leaves the
            ' typed number in place and creates nothing.
            If EvrovanMsgBox.Show("Möchten Sie eine neue WEB Firma hinzufügen", Basis.Forms.EvrovanMsgBoxStyle.ButtonYesNoCustum, "Neue Firma dazu", "Abbrechen", "Neue Web Firma konfigurieren") = Basis.Forms.EvrovanMsgBoxResult.EvrovanYes Then
                WebDatenAnzeigeLöschen(False)
                WebFirmenManuellAnlegen()
            Else
                Exit Sub
            End If
        End If
    End Sub

    Private Sub btnManuelleFirma_Click(sender As System.Object, e As System.EventArgs) Handles btnManuelleFirma.Click
        EvrovanMsgBox.Show("Bitte geben Sie die Firmennummer ein, welche Sie mit Ihren Zugangsdaten erhalten haben")
        ' Clearing the display and focusing the number box prepares the user's typing, which then
        ' triggers the TextDurchEingabeGeaendert handler.
        WebDatenAnzeigeLöschen(True)
        tbxFirmennummer.Focus()
    End Sub

    Private Sub ErstenwebFirmenGridSelektieren()
        ' A first row is selected only when rows exist and none is selected yet, so an existing
        ' selection is kept.
        If UtilInt.NZ(grdWebFirmen.RowCount) > 0 Then
            If UtilInt.NZ(grdWebFirmen.SelectedRows.Count) = 0 Then
                grdWebFirmen.Rows(0).Selected = True

            End If
        End If
    End Sub

    Private Sub tbxDatanormKdNr_Enter(sender As Object, e As System.EventArgs) Handles tbxDatanormKdNr.Enter
        ErstenwebFirmenGridSelektieren()
    End Sub

    Private Sub tbxIDSKdNr_Enter(sender As Object, e As System.EventArgs) Handles tbxIDSKdNr.Enter
        ErstenwebFirmenGridSelektieren()
    End Sub

    Private Sub btnrtfWandeln_Click(sender As System.Object, e As System.EventArgs) Handles btnrtfWandeln.Click
        If EvrovanMsgBox.Show("Alle eigenen Langtexte werden von RTF in das ANSI Format gewandelt (alle Händler)", Basis.Forms.EvrovanMsgBoxStyle.ButtonYesNoCustum, "RTF->ANSI", "Abbrechen") = Basis.Forms.EvrovanMsgBoxResult.EvrovanYes Then
            Dim anz As Integer
            Dim rst As SqlConnectResult
            Dim changed As Boolean
            anz = 0
            changed = False


            ' Because there is no filter, texts of every dealer are loaded, as the prompt says.
            rst = Artikel_SqlConnector.SqlConnector.GetDataEdit("SELECT Nummer,textfeld from ArtikelEigeneTexte")
            For Each line As DataRow In rst.DataTable.Rows
                ' Only RTF rows are rewritten and counted. For example, 3 RTF texts among 10 give
                ' anz = 3, a saved table, a log entry and the message "Es wurden 3 Texte…".
                If IsRTFText(line("TextFeld")) Then
                    line("TextFeld") = RTF2ASCII(line("TextFeld"))
                    changed = True
                    anz += 1
                End If
            Next
            ' The save and log happen only when at least one text changed. Otherwise the user is
            ' told that every text was already ANSI.
            If changed Then
                rst.SaveChanges()
                ProgLog.Anlegen(Basis.ProgLog.EvrovanModul.Artikel, "RTF->ANSI: " & anz.ToString & " Texte", Basis.ProgLog.Wichtigkeit.unkritisch)

                MsgBox("Es wurden " & anz.ToString & " Texte in ANSI Texte gewandelt", MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, "Änderung erfolgreich")
            Else
                MsgBox("Es waren bereits alle Langtexte im ANSI Format gespeichert - keine Änderungen notwendig", MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, "Alles OK")
            End If

            rst = Nothing
        End If
    End Sub

    Private Sub btnMakros_Click(sender As System.Object, e As System.EventArgs) Handles btnMakros.Click
        If EvrovanMsgBox.Show("Achtung - diese Funktion speichert Ihre Makros (Händler:" & m_Hkz & ") als Unterartikel. Datensicherung empfohlen", Basis.Forms.EvrovanMsgBoxStyle.ButtonYesNoCustum, "Unterpositionen erstellen", "Abbrechen", "Makros -> Unterartikel") = Basis.Forms.EvrovanMsgBoxResult.EvrovanYes Then
            Dim sqlcmd As New SqlCommand
            ' 60 * 60 * 3 gives 10800 seconds, a three-hour limit for the stored procedure.
            sqlcmd.CommandTimeout = 60 * 60 * 3
            sqlcmd.Connection = Artikel_GlobalVar.SqlConnector.GetSqlCon()
            sqlcmd.CommandType = CommandType.StoredProcedure
            sqlcmd.CommandText = "Artikel_MakroAlsUnterArtikel"

            sqlcmd.Parameters.AddWithValue("@IN_HKZ", m_Hkz)
            ' The fixed value "*" is passed as the macro number instead of a single number.
            sqlcmd.Parameters.AddWithValue("@IN_MakroNummer", "*")
            sqlcmd.ExecuteNonQuery()
            EvrovanMsgBox.Show("Fertig")
        End If

    End Sub

End Class
