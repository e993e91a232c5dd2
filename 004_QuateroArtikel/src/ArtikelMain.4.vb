' Handles part of the article form: the raw material grid, the feature (Merkmale) rows, refreshing
' the supplier list and the buttons that move sub-articles. RowEnter on the raw material grid
' stores the current row's ID in _aktRohstoffID. The delete button later reads that shared field.
' Adding a feature first saves the current feature rows. It then looks up the next feature header
' that this article number has no element for, inserts an element for it and reloads the grid.
Imports Quatero.Basis.Datentypen
Imports Quatero.Artikel.Utilities
Imports Quatero.Basis.Forms
Imports Quatero.Artikel.Daten
Imports Quatero.Artikel.Daten.Sätze
Imports Quatero.Basis.DataSets

Partial Public Class ArtikelMain
    Inherits Quatero.Basis.Forms.EvrovanForm

#Region "Rohstoff"

#Region "Rohstoff Loeschen"

    ''' <summary>
    ''' Löscht den Rohstoff der im grid selektiert ist
    ''' </summary>
    Private Sub btnRohstoffLoeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRohstoffLoeschen.Click

        Dim rohstoffe As New Artikel_Rohstoffe_Verarbeiten

        'Wenn kein Rohstoff selektiert dann Exit
        If UtilInt.NumLeer(_aktRohstoffID) Then
            ' Stop when UtilInt.NumLeer treats the remembered ID as empty, for example after
            ' RowEnter reset it to 0.
            Exit Sub
        End If

        'Fragemeldung vor löschen
        If EvrovanMsgBox.Show("Möchten Sie den selktierten Rohstoff ... ",
            EvrovanMsgBoxStyle.ButtonYesNo, "Löschen", "Abbrechen") <> EvrovanMsgBoxResult.EvrovanYes Then
            ' Any answer other than the first button cancels the delete.
            Exit Sub
        End If

        rohstoffe.Löschen(_aktRohstoffID)

    End Sub

#End Region

#Region "grdRohstoffe RowEnter"

    ''' <summary>
    ''' ID des Rohstoffes merken
    ''' </summary>
    Private Sub grdRohstoffe_RowEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles grdRohstoffe.RowEnter

        ' Reset first so that an early exit below leaves no stale ID from the previously entered
        ' row.
        _aktRohstoffID = 0

        If grdRohstoffe.DataSource Is Nothing Then

            'kein DataSource
            Exit Sub

        ElseIf e.RowIndex < 0 Then

            'keine gültige Zeile
            Exit Sub

        End If

        ' The ID column value is converted through UtilInt.NZ, so this value is what the delete
        ' button uses.
        _aktRohstoffID = UtilInt.NZ(grdRohstoffe.Rows(e.RowIndex).Cells("ID").Value)

    End Sub

#End Region

#Region "btnRohstoffDazu_Click"

    Private Sub btnRohstoffDazu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRohstoffDazu.Click

        ' The dialog receives the current texts of HKZ and BestellNr.
        Dim neuerRohstoff As New Artikel_RohstoffeAnlegen(HKZ.Text, BestellNr.Text)

        ' Modal, so the grid reload below runs only after the dialog is closed, whatever the user
        ' did.
        neuerRohstoff.ShowDialog()

        grdRohstoffeSetzen()

    End Sub

#End Region

#End Region

#Region "Merkmale"

    Private Sub MerkmaleAnlegenDurchführen()

        ' Any failure, including in the SQL calls, is shown as the full exception text and not
        ' passed on.
        Try

            'Merkmale speichern
            MerkmaleDatenSpeichern()

            'Artikelnummer prüfen
            Dim ArtikelNr As Long
            ' Saving has already happened above, so a non-numeric Nummer such as "12a" still saves
            ' the features but inserts nothing.
            If Not Long.TryParse(Nummer.Text, ArtikelNr) Then
                Exit Sub
            End If

            'Nach ID suchen, wo das Merkmal neu ist
            Dim KopfID As Integer = UtilInt.NZ(Artikel_GlobalVar.SqlConnector.DMin("ID", "Artikel_Merkmale_Kopf",
                                                                         "Not Exists(Select KopfID FROM Artikel_Merkmale_Elemente " &
                                                                         "WHERE Artikel_Merkmale_Kopf.ID=Artikel_Merkmale_Elemente.KopfID " &
                                                                         "AND Artikel_Merkmale_Elemente.ArtikelID=" & ArtikelNr & ")"), 0)

            'Abbruch wenn keine MerkmalID gefunden
            If UtilInt.NumLeer(KopfID) Then
                ' Example: headers 3, 5 and 8 exist and this article has elements for 3 and 5, so
                ' DMin returns 8. When every header is used, DMin finds nothing and NZ yields 0,
                ' which lands here.
                EvrovanMsgBox.Show("Bitte legen Sie zuerst in den neuen Vorgabwerten - Artikel - Merkmale an", EvrovanMsgBoxStyle.ButtonOKOnly)
                Exit Sub
            End If

            'Einfügen
            Artikel_SqlConnector.SqlConnector.RunSql _
                    ("Insert Into Artikel_Merkmale_Elemente (KopfID, ArtikelID, Wert_Boolean,Wert_Text) " _
                    & "Values (" & KopfID & "," & ArtikelNr & ", 1,'')")

            'Merkmal-Grid neu setzen
            grdMerkmaleSetzen()

        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try

    End Sub

    Private Sub DatenPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Merkmale_DatenPlus.Click

        ' The plus button only delegates to the add routine.
        MerkmaleAnlegenDurchführen()

    End Sub

    Private Sub Merkmale_DatenMinus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Merkmale_DatenMinus.Click
        ' Rows are removed only when the user confirms with the first button.
        If EvrovanMsgBox.Show("Merkmal löschen", EvrovanMsgBoxStyle.ButtonYesNo,
"Löschen", "Abbrechen", "Löschen") <> EvrovanMsgBoxResult.EvrovanYes Then Exit Sub
        For Each Zeile In Me.grdMerkmale.SelectedRows
            Me.grdMerkmale.Rows.Remove(Zeile)
        Next
        ' Saving runs after the selected rows have been taken out of the grid.
        MerkmaleDatenSpeichern()
    End Sub

    Private Sub btnLieferantenIDAkt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLieferantenIDAkt.Click

        Dim LieferantenID As New HeatingLabel_LiefernantenIDs

        ' Holds the current supplier selection so it can be restored after the list is rebuilt.
        Dim LFNr As String = ""

        'Zwischenspeichern der aktuellen LieferantenNr
        LFNr = UtilString.NZ(cbxHeating_LieferantID.SelectedValue)

        'Liste Aktualisieren
        LieferantenID.ListeAktualisieren()

        ' Neu Setzen
        Dim FC As New Artikel_FormularControls
        ' Refilling the combo box can change its selection, which is why the saved value is
        ' assigned back afterwards.
        FC.HeatingLabel_LieferantSetzen(cbxHeating_LieferantID)

        'Zurücksetzen
        cbxHeating_LieferantID.SelectedValue = UtilString.NZ(LFNr)

    End Sub

#End Region

#Region "UnterArtikelSchalter"

    Private Sub btnUnterArtRauf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnterArtRauf.Click
        ' The up and down buttons only delegate to the sub-article move routines.
        UnterArtikelRauf()
    End Sub

    Private Sub btnUnterArtRunter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnterArtRunter.Click
        UnterArtikelRunter()
    End Sub

#End Region

End Class
