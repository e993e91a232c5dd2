' A stock maintenance form loads a consistency-check result into grdArtikel through
' Lager_Funktionen and keeps that table in m_dt. The reorg and delete buttons both loop over m_dt,
' so they act on whatever rows the grid last loaded. The constructor loads the consistency check.
' The duplicates button replaces m_dt with the duplicate list and disables delete, while reorg
' stays enabled and would then walk the duplicate rows.
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen.UtilString
Imports Quatero.Basis.Datentypen.UtilInt
Imports Quatero.Artikel.Utilities.Artikel_GlobalVar

Public Class Lager_Konsistenz

    ''' <summary>
    ''' Rows currently bound to the grid. Reloading it changes which records btnReorg_Click and
    ''' btnLöschen_Click touch.
    ''' </summary>
    Dim m_dt As DataTable


    Private Sub GrdSetzen()
        Dim LagerFunktionen As Lager_Funktionen
        LagerFunktionen = New Lager_Funktionen()
        LagerFunktionen.LagerNummer = -1
        m_dt = LagerFunktionen.Get_Lager_KonsistenzCheck_DT()
        Me.grdArtikel.DataSource = m_dt
    End Sub

    Private Sub GrdSetzenDoppelte()
        Dim LagerFunktionen As Lager_Funktionen
        LagerFunktionen = New Lager_Funktionen()
        LagerFunktionen.LagerNummer = -1
        m_dt = LagerFunktionen.Get_LagerDoppelte_DT
        Me.grdArtikel.DataSource = m_dt
    End Sub

    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        GrdSetzen()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    Private Sub btnReorg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReorg.Click

        Dim ID As Long
        Dim Answer As EvrovanMsgBoxResult
        Answer = EvrovanMsgBox.Show("Der Reorg versucht für die in der Liste befindlichen Lagerartikel die aktuellen Artikel aus dem Stamm zu ermitteln. Bitte führen Sie diesen Reorg nur nach einer Datensicherung aus und auch nur dann, wenn sich die Händlerbereiche nicht geändert haben", EvrovanMsgBoxStyle.ButtonYesNo, "Reorg starten", "Abbrechen", "Lager Daten Reorg")
        If Answer = EvrovanMsgBoxResult.EvrovanYes Then

            For Each row As DataRow In m_dt.Rows
                ' Finds the article master Nummer matching the row's Hkz and BestellNr. Single
                ' quotes are doubled so a value can't end the SQL string literal early. A null
                ' lookup becomes 0, which means no match, and the row is skipped.
                ID = Basis.Datentypen.UtilInt.NZ(SqlConnector.DLookUp("Nummer", "Artikel", "HKZ='" & Replace(Basis.Datentypen.UtilString.NZ(row("Hkz")), "'", "''") & "' AND Bestellnr='" & Replace(Basis.Datentypen.UtilString.NZ(row("BestellNr")), "'", "''") & "'"), 0)
                If ID <> 0 Then
                    ' Movement data and stock head get the same new ArtikelIdent, so both stay
                    ' linked to one article.
                    SqlConnector.RunSql("Update LAGERBewegungsdaten SET ArtikelIdent=" & ID & _
                        " WHERE LagerArtikelIdent=" & Basis.Datentypen.UtilInt.NZ(row("LagerArtikelIdent"), 0))
                    SqlConnector.RunSql("Update LAGERKOPF SET ArtikelIdent=" & ID & _
                        " WHERE LagerArtikelIdent=" & Basis.Datentypen.UtilInt.NZ(row("LagerArtikelIdent"), 0))
                End If
            Next
        End If
        ' Runs whether the user answered yes or no. The form then closes without reloading, so
        ' re-running the check is the only way to see which rows remain.
        EvrovanMsgBox.Show("Bitte starten Sie den Vorgang Konsistenz checken erneut. Alle Artikel die noch in der Liste verblieben sind, konnten nicht wiederhergestellt werden", EvrovanMsgBoxStyle.ButtonOKOnly)
        Me.Close()

    End Sub

    Private Sub btnLöschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLöschen.Click

        Dim Answer As EvrovanMsgBoxResult
        Answer = EvrovanMsgBox.Show("Achtung - die angezeigten Lagerartikel werden samt den zugehörigen Lagerbewegungsdaten gelöscht.", EvrovanMsgBoxStyle.ButtonYesNo, "Lagerartikel löschen", "Abbrechen", "Lager Daten löschen")
        If Answer = EvrovanMsgBoxResult.EvrovanYes Then
            For Each row As DataRow In m_dt.Rows
                ' Deletes the movement rows before the head row for the same LagerArtikelIdent. A
                ' null ident becomes 0. The grid isn't reloaded afterwards.
                SqlConnector.RunSql("DELETE FROM LAGERBewegungsdaten WHERE LagerArtikelIdent=" & Basis.Datentypen.UtilInt.NZ(row("LagerArtikelIdent"), 0))
                SqlConnector.RunSql("DELETE FROM LAGERKOPF WHERE LagerArtikelIdent=" & Basis.Datentypen.UtilInt.NZ(row("LagerArtikelIdent"), 0))
            Next
        End If

    End Sub

    Private Sub btnDoppelteAnzeigen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDoppelteAnzeigen.Click

        Dim Answer As EvrovanMsgBoxResult
        Answer = EvrovanMsgBox.Show("Doppelte Artikel suchen zeigt Ihnen die Artikel an, die doppelt im Lager vorhanden sind. ", EvrovanMsgBoxStyle.ButtonYesNo, "Doppelte anzeigen", "Abbrechen", "Doppelte Artikel suchen")
        If Answer = EvrovanMsgBoxResult.EvrovanYes Then
            GrdSetzenDoppelte()
            ' Keeps the delete handler from running against the duplicate rows now held in m_dt.
            btnLöschen.Enabled = False

        End If

    End Sub
End Class
