' Lets the user maintain several lookup tables from one tabbed form: quantity units, a rounding
' table, price groups, discount groups, synonyms, product groups and surcharge groups.
' TabAuswerten maps the selected tab to m_BearbeitungsArt and calls DatenGridSetzen, which loads
' that table through SqlConnector.GetDataEdit into the shared m_grdDataSQLRe. It binds the result
' to its grid through the single shared BSource. Adding rows goes through SQL inserts followed by
' a reload, while deleting and saving write the bound DataTable back through
' m_grdDataSQLRe.SaveChanges. Every write therefore depends on m_grdDataSQLRe and BSource still
' belonging to the active tab's grid. Option Compare Text makes the tab-name Select Case in
' TabAuswerten case-insensitive.
Option Compare Text
Imports Quatero.Controls
Imports Quatero.Basis
Imports Quatero.Artikel.Daten
Imports Quatero.Artikel.Daten.Artikel_SqlConnector
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen

Partial Public Class Artikel_RabWarPreisZusch
    Inherits VorgabeForm

    ''' <summary>
    ''' Reloads the grid of the current m_BearbeitungsArt and rebinds the shared BSource and that
    ''' tab's navigator to it. It selects row 0 unless ErstenSatzNichtMarkieren is True, which
    ''' callers that select a particular row afterwards pass.
    ''' </summary>
    Private Sub DatenGridSetzen(Optional ByVal ErstenSatzNichtMarkieren As Boolean = False)
        ' Raised for the whole reload and cleared at the end, so it marks that binding events
        ' fired in between come from loading rather than from user edits.
        m_BeimStart = True
        ' Drops the previous tab's data object, so the later save and delete code cannot write
        ' into the wrong table while the new query runs.
        m_grdDataSQLRe = Nothing
        Select Case m_BearbeitungsArt
            Case BearbeitungsArt.Mengeneinheiten
                Einklappen()
                GrdEndEdit(grdMengeneinheiten)
                grdMengeneinheiten.DataSource = Nothing
                m_grdDataSQLRe = SqlConnector.GetDataEdit("SELECT Nummer, Bezeichnung FROM Mengeneinheiten Order By Bezeichnung")
                If Not m_grdDataSQLRe.DataTable Is Nothing Then
                    BSource.DataSource = m_grdDataSQLRe.DataTable
                    grdMengeneinheiten.DataSource = BSource.DataSource
                    bNavMengeneinheiten.BindingSource = BSource

                    ' Nummer is only a key; it is filled on insert and by
                    ' grdMengeneinheiten_CurrentCellDirtyStateChanged, so it is kept out of the
                    ' user's view.
                    grdMengeneinheiten.Columns("Nummer").Visible = False
                    ' When the result is empty (RowCount 0), nothing is selected and no error
                    ' arises.
                    If ErstenSatzNichtMarkieren = False Then
                        If grdMengeneinheiten.RowCount > 0 Then
                            grdMengeneinheiten.Rows(0).Selected = True
                        End If
                    End If
                End If
            Case BearbeitungsArt.Rundungstabelle
                Einklappen()
                GrdEndEdit(grdRundungstabelle)
                grdRundungstabelle.DataSource = Nothing
                m_grdDataSQLRe = SqlConnector.GetDataEdit("SELECT ID, VonWert,Aufwert,RundungAuf FROM Rundungstabelle Order By VonWert")
                If Not m_grdDataSQLRe.DataTable Is Nothing Then
                    BSource.DataSource = m_grdDataSQLRe.DataTable
                    grdRundungstabelle.DataSource = BSource.DataSource
                    bNavRundung.BindingSource = BSource

                    grdRundungstabelle.Columns("ID").Visible = False
                    If ErstenSatzNichtMarkieren = False Then
                        If grdRundungstabelle.RowCount > 0 Then
                            grdRundungstabelle.Rows(0).Selected = True
                        End If
                    End If
                End If
            Case BearbeitungsArt.Preisgruppen
                GrdEndEdit(grdPreisgruppen)
                Ausklappen()
                grdPreisgruppen.DataSource = Nothing
                m_grdDataSQLRe = SqlConnector.GetDataEdit("SELECT * FROM Preisgruppen Order By Bezeichnung")
                If Not m_grdDataSQLRe.DataTable Is Nothing Then
                    BSource.DataSource = m_grdDataSQLRe.DataTable
                    ' With auto-generation off, the grid keeps its predefined columns and binds
                    ' them to data by their properties. The column names used below must therefore
                    ' exist in that layout.
                    grdPreisgruppen.AutoGenerateColumns = False
                    grdPreisgruppen.DataSource = BSource.DataSource

                    bNavPreisgruppen.BindingSource = BSource
                    ' The "P" format multiplies by 100 for display, so a stored 0.15 shows as
                    ' fifteen percent while the table keeps the fraction.
                    grdPreisgruppen.Columns("KalkulationsSpanne").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    grdPreisgruppen.Columns("KalkulationsSpanne").DefaultCellStyle.Format = "P"

                    grdPreisgruppen.Columns("Rundung").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    ' The "###0.00" format always shows two decimals, for example 2 shows as 2.00
                    ' and 1234.5 as 1234.50, with the separator taken from the current culture.
                    grdPreisgruppen.Columns("Rundung").DefaultCellStyle.Format = "###0.00"
                    grdPreisgruppen.Columns("Tolleranz").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    grdPreisgruppen.Columns("Tolleranz").DefaultCellStyle.Format = "###0.00"
                    If ErstenSatzNichtMarkieren = False Then
                        If grdPreisgruppen.RowCount > 0 Then
                            grdPreisgruppen.Rows(0).Selected = True
                        End If
                    End If
                End If

            Case BearbeitungsArt.Rabattgruppen
                Ausklappen()
                GrdEndEdit(grdRabattGruppen)
                grdRabattGruppen.DataSource = Nothing
                grdRabattGruppen.AutoGenerateColumns = False
                Dim SQL As String
                ' Discount groups are scoped to the current dealer code m_HKZ. Doubling single
                ' quotes keeps a quote in the value inside the SQL string literal.
                SQL = "SELECT * FROM Rabattgruppen WHERE HKZ='" & Replace(m_HKZ, "'", "''") & "'"
                ' A non-empty search box narrows the list to numbers containing the text anywhere.
                ' For example, "12" matches 0012 and 1203.
                If UtilString.IsStringLeer(tbxRabGrpSuchen.Text) = False Then
                    SQL = SQL & " AND Nummer LIKE '%" & Replace(tbxRabGrpSuchen.Text, "'", "''") & "%'"
                End If
                Dim xx As String = " Order By Nummer "
                m_grdDataSQLRe = SqlConnector.GetDataEdit(SQL)
                If Not m_grdDataSQLRe.DataTable Is Nothing Then
                    BSource.DataSource = m_grdDataSQLRe.DataTable
                    grdRabattGruppen.AutoGenerateColumns = False
                    grdRabattGruppen.DataSource = BSource.DataSource

                    bNavRabattGruppen.BindingSource = BSource
                    grdRabattGruppen.Columns("HKZ").Visible = False
                    grdRabattGruppen.Columns("Rabatt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    ' The "###0.000" format shows three decimals, so 2.5 appears as 2.500.
                    grdRabattGruppen.Columns("Rabatt").DefaultCellStyle.Format = "###0.000"
                    grdRabattGruppen.Columns("Prozent").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    grdRabattGruppen.Columns("Prozent").DefaultCellStyle.Format = "###0.000"

                    grdRabattGruppen.Columns("Zuschlag").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    grdRabattGruppen.Columns("Zuschlag").DefaultCellStyle.Format = "###0.000"
                    grdRabattGruppen.Columns("ZuschlagKleinteile").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    grdRabattGruppen.Columns("ZuschlagKleinteile").DefaultCellStyle.Format = "###0.000"

                    If ErstenSatzNichtMarkieren = False Then
                        If grdRabattGruppen.RowCount > 0 Then
                            grdRabattGruppen.Rows(0).Selected = True
                        End If
                    End If
                End If
            Case BearbeitungsArt.Synonyme
                Einklappen()
                GrdEndEdit(grdSynonyme)
                m_grdDataSQLRe = SqlConnector.GetDataEdit("SELECT * FROM Artikel_Synonyme")
                If Not m_grdDataSQLRe.DataTable Is Nothing Then
                    grdSynonyme.DataSource = Nothing
                    BSource.DataSource = m_grdDataSQLRe.DataTable

                    grdSynonyme.DataSource = BSource.DataSource
                    bNavSynonyme.BindingSource = BSource
                    grdSynonyme.Columns("ID").Visible = False
                    If ErstenSatzNichtMarkieren = False Then
                        If grdSynonyme.RowCount > 0 Then
                            grdSynonyme.Rows(0).Selected = True
                        End If
                    End If
                End If

            Case BearbeitungsArt.Warengruppen
                Ausklappen()
                GrdEndEdit(grdWarengruppen)
                m_grdDataSQLRe = Nothing
                grdWarengruppen.DataSource = Nothing
                BSource.DataSource = Nothing
                ' Product groups are filtered by the current dealer code in the same way as
                ' discount groups; a changed m_HKZ only takes effect on the next reload.
                m_grdDataSQLRe = SqlConnector.GetDataEdit("SELECT * FROM Warengruppen Where HKZ='" & Replace(m_HKZ, "'", "''") & "'")
                If Not m_grdDataSQLRe.DataTable Is Nothing Then

                    grdWarengruppen.DataSource = Nothing

                    BSource.DataSource = m_grdDataSQLRe.DataTable

                    grdWarengruppen.DataSource = BSource.DataSource
                    bNavWarengruppen.BindingSource = BSource

                    ' PK and HKZ are bookkeeping columns: HKZ equals m_HKZ for every loaded row,
                    ' so showing it would add nothing.
                    grdWarengruppen.Columns("PK").Visible = False
                    grdWarengruppen.Columns("HKZ").Visible = False
                    grdWarengruppen.Columns("NichtÜbernehmen").HeaderText = "Datanorm nicht übernehmen"
                    If ErstenSatzNichtMarkieren = False Then
                        If grdWarengruppen.RowCount > 0 Then
                            grdWarengruppen.Rows( _
                                0 _
                                ).Selected = True
                        End If
                    End If
                End If
            Case BearbeitungsArt.Zuschlagsgruppen
                Einklappen()
                GrdEndEdit(grdZuschlagsgruppen)
                grdZuschlagsgruppen.DataSource = Nothing
                ' The data query renames [DM/Min] to PreisMinute, and the grid's own Zu_ columns
                ' carry the display layout.
                grdZuschlagsgruppen.AutoGenerateColumns = False
                m_grdDataSQLRe = SqlConnector.GetDataEdit("SELECT Nummer, Bezeichnung, Zuschlag, KleinZuschlag,[DM/Min] AS PreisMinute FROM ZuschlagGruppen")
                If Not m_grdDataSQLRe.DataTable Is Nothing Then
                    BSource.DataSource = m_grdDataSQLRe.DataTable
                    grdZuschlagsgruppen.DataSource = BSource.DataSource
                    bNavZuschlagsGruppen.BindingSource = BSource
                    ' Column formatting and first-row selection happen only when at least one row
                    ' was loaded; an empty table leaves the grid unformatted.
                    If grdZuschlagsgruppen.RowCount > 0 Then
                        ' The formatting is guarded by a check that the Zu_AuftragZuschlag column
                        ' exists in the grid layout; if it is absent, the three format settings
                        ' are skipped together.
                        If Not grdZuschlagsgruppen.Columns("Zu_AuftragZuschlag") Is Nothing Then
                            grdZuschlagsgruppen.Columns("Zu_AuftragZuschlag").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                            grdZuschlagsgruppen.Columns("Zu_AuftragZuschlag").DefaultCellStyle.Format = "###0.000"
                            grdZuschlagsgruppen.Columns("Zu_Regie").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                            grdZuschlagsgruppen.Columns("Zu_Regie").DefaultCellStyle.Format = "###0.000"
                            grdZuschlagsgruppen.Columns("Zu_Lohn").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                            grdZuschlagsgruppen.Columns("Zu_Lohn").DefaultCellStyle.Format = "###0.000"
                        End If
                        If ErstenSatzNichtMarkieren = False Then
                            If grdZuschlagsgruppen.RowCount > 0 Then
                                grdZuschlagsgruppen.Rows( _
                                    0 _
                                    ).Selected = True
                            End If
                        End If
                    End If
                End If
            Case Else
                EvrovanMsgBox.Show("Bearbeitungsart noch nicht definiert", EvrovanMsgBoxStyle.ButtonOKOnly)
        End Select
        ' Cleared on every path, including the Case Else message, so a failed lookup does not
        ' leave the form in loading mode.
        m_BeimStart = False
    End Sub

    ''' <summary>
    ''' Inserts a placeholder row for the current table, reloads without selecting row 0, and then
    ''' selects the new row by a known value. Nothing is inserted without the Artikel_Bearbeiten
    ''' right.
    ''' </summary>
    Private Sub AnlegenDurchführen()
        Dim Z As Integer
        Dim Txt As String
        If ZugriffRecht.Berechtigt(ZugriffRecht.ZurgriffsRechtTyp.Artikel_Bearbeiten) = False Then
            EvrovanMsgBox.Show("Sie haben nicht die Berechtigung um Artikeldaten zu bearbeiten", EvrovanMsgBoxStyle.ButtonOKOnly)
        Else
            Dim Ctls As Artikel_FormularControls = New Artikel_FormularControls
            ' Reads the dealer code from the first selected row of the dealer grid, so a row there
            ' must be selected. The code is used by the discount and product group inserts and by
            ' later reloads.
            m_HKZ = ctlHändlerGrid.grdHändler.SelectedRows(0).Cells("HKZ").Value
            Select Case m_BearbeitungsArt
                Case BearbeitungsArt.Mengeneinheiten
                    GrdEndEdit(grdMengeneinheiten)

                    ' The next unit number is the highest existing number plus one, or 1 for an
                    ' empty table (NZ turns the missing maximum into 0).
                    Z = UtilInt.NZ(SqlConnector.DMax("Nummer", "Mengeneinheiten", ""), 0) + 1

                    ' Nummer is numeric here, so it is concatenated without quotes.
                    SqlConnector.RunSql("Insert Into Mengeneinheiten (Nummer,Bezeichnung) Values (" & Z & ",'Neu')")
                    ' Reloading is what makes the inserted row visible, because the insert
                    ' bypasses the bound DataTable.
                    DatenGridSetzen(True)
                    Txt = "Neu"
                    SharedFunktionen.ZeileInGridMarkieren(grdMengeneinheiten, "Bezeichnung", Txt)
                Case BearbeitungsArt.Preisgruppen
                    GrdEndEdit(grdPreisgruppen)
                    ' Price group numbers are text. The highest one, or "00" if there is none, is
                    ' passed through IncString to get the new number.
                    Txt = UtilString.NZ(SqlConnector.DMax("Nummer", "Preisgruppen", ""), "00")
                    Txt = UtilString.IncString(Txt)
                    SqlConnector.RunSql("Insert Into Preisgruppen (Nummer,Bezeichnung,KalkulationsSpanne,KalkulationsArt,Rundung,Tolleranz) Values ('" & Replace(Txt, "'", "''") & "','Neue Bezeichnung',0,1,2,0)")
                    DatenGridSetzen(True)
                    SharedFunktionen.ZeileInGridMarkieren(grdPreisgruppen, "Nummer", Txt)
                Case BearbeitungsArt.Rabattgruppen
                    ' Changing discount groups flags purchase prices for recalculation.
                    m_EkPreiseNeuberechnen = True
                    GrdEndEdit(grdRabattGruppen)
                    ' The maximum is taken per dealer code only, so each dealer has its own number
                    ' sequence, starting from "0000" when the dealer has none.
                    Txt = UtilString.NZ(SqlConnector.DMax("Nummer", "RabattGruppen", "HKZ='" & Replace(m_HKZ, "'", "''") & "'"), "0000")
                    Txt = UtilString.IncString(Txt)
                    SqlConnector.RunSql("Insert Into RabattGruppen (HKZ,Nummer,Bezeichnung) Values ('" & Replace(m_HKZ, "'", "''") & "','" & Replace(Txt, "'", "''") & "','Neu')")
                    DatenGridSetzen(True)
                    ' Rab_Nummer is the grid's column name for Nummer, because this grid uses
                    ' predefined columns.
                    SharedFunktionen.ZeileInGridMarkieren(grdRabattGruppen, "Rab_Nummer", Txt)
                Case BearbeitungsArt.Synonyme
                    GrdEndEdit(grdSynonyme)
                    ' Inserts fixed placeholder values; the row is found afterwards by the text
                    ' "Original" in column Orginal.
                    SqlConnector.RunSql("Insert Into Artikel_Synonyme (Orginal,Synonym) Values ('Original','Synonym')")
                    DatenGridSetzen(True)
                    Txt = "Original"
                    SharedFunktionen.ZeileInGridMarkieren(grdSynonyme, "Orginal", Txt)
                Case BearbeitungsArt.Warengruppen
                    GrdEndEdit(grdWarengruppen)
                    ' New product groups start with Haupt 'Neu' and Unter '000' under the current
                    ' dealer code.
                    SqlConnector.RunSql("Insert Into Warengruppen (HkZ,Haupt,Unter) Values ('" & Replace(m_HKZ, "'", "''") & "','Neu','000')")
                    DatenGridSetzen(True)
                    Txt = "Neu"
                    SharedFunktionen.ZeileInGridMarkieren(grdWarengruppen, "Haupt", Txt)

                Case BearbeitungsArt.Zuschlagsgruppen
                    GrdEndEdit(grdZuschlagsgruppen)
                    Txt = UtilString.NZ(SqlConnector.DMax("Nummer", "Zuschlaggruppen", ""), "00")
                    Txt = UtilString.IncString(Txt)
                    SqlConnector.RunSql("Insert Into ZuschlagGruppen (Nummer,Bezeichnung,Zuschlag,KleinZuschlag,[DM/MIN]) Values ('" & Replace(Txt, "'", "''") & "','Neue Bezeichnung',1,1,0)")
                    DatenGridSetzen(True)
                    ' Zu_Nummer is the grid column bound to Nummer in the predefined layout.
                    SharedFunktionen.ZeileInGridMarkieren(grdZuschlagsgruppen, "Zu_Nummer", Txt)
                Case BearbeitungsArt.Rundungstabelle
                    GrdEndEdit(grdRundungstabelle)
                    ' The rounding table gets no placeholder insert; rows are added directly in
                    ' the grid.
                    EvrovanMsgBox.Show("Bitte geben Sie die Daten direkt in der Tabelle ein", EvrovanMsgBoxStyle.ButtonOKOnly)

                Case Else
                    EvrovanMsgBox.Show("Bearbeitungsart noch nicht definiert", EvrovanMsgBoxStyle.ButtonOKOnly)
            End Select
        End If


    End Sub

    Private Sub DatenPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DatenPlus.Click
        AnlegenDurchführen()
        ' The notice follows AnlegenDurchführen in every case, including when it inserted nothing.
        EvrovanMsgBox.Show("Es wurde ein neuer Eintrag in der Tabelle erzeugt. Bitte bearbeiten Sie diesen direkt in der Tabelle", EvrovanMsgBoxStyle.PictureInformation, "", "", "RabWarPreis", "ErklärungAnlage", "Anlegen")
    End Sub

    ''' <summary>
    ''' Deletes the selected grid rows after confirmation and persists the change through
    ''' m_grdDataSQLRe. This works only while m_grdDataSQLRe holds the table that grd shows, which
    ''' DatenGridSetzen sets up for the active tab.
    ''' </summary>
    Private Sub Datenlöschen(ByVal grd As EvrovanDataGridView, ByVal Tabelle As String)
        If EvrovanMsgBox.Show("Eintrag löschen", EvrovanMsgBoxStyle.ButtonYesNo, "Löschen", "Abbrechen", "Löschen") = EvrovanMsgBoxResult.EvrovanYes Then
            ' Removing a bound row deletes its DataRow, so SaveChanges sees it as a deletion
            ' rather than a missing row.
            For Each xrow As DataGridViewRow In grd.SelectedRows
                grd.Rows.Remove(xrow)
            Next
            grd.EndEdit()
            ' Hands the grid's bound table back to the data object before saving, so SaveChanges
            ' writes exactly the rows the grid shows as deleted.
            m_grdDataSQLRe.DataTable = grd.DataSource
            m_grdDataSQLRe.SaveChanges()
            ' Set after any confirmed deletion, whichever table is active.
            m_EkPreiseNeuberechnen = True
        End If
    End Sub

    ''' <summary>
    ''' Dispatches deletion to the grid of the current m_BearbeitungsArt after the permission check.
    ''' The rounding table has no branch and falls through to the "not defined" message.
    ''' </summary>
    Private Sub LöschungDurchführen()
        If ZugriffRecht.Berechtigt(ZugriffRecht.ZurgriffsRechtTyp.Artikel_Bearbeiten) = False Then
            EvrovanMsgBox.Show("Sie haben nicht die Berechtigung um Artikel zu bearbeiten", EvrovanMsgBoxStyle.ButtonOKOnly)
        Else
            Select Case m_BearbeitungsArt
                Case BearbeitungsArt.Mengeneinheiten
                    Datenlöschen(grdMengeneinheiten, "Mengeneinheiten")
                Case BearbeitungsArt.Preisgruppen
                    Datenlöschen(grdPreisgruppen, "Preisgruppen")
                Case BearbeitungsArt.Rabattgruppen
                    Datenlöschen(grdRabattGruppen, "Rabattgruppen")
                    m_EkPreiseNeuberechnen = True
                Case BearbeitungsArt.Synonyme
                    Datenlöschen(grdSynonyme, "Synonyme")
                Case BearbeitungsArt.Warengruppen

                    Datenlöschen(grdWarengruppen, "Warengruppen")
                Case BearbeitungsArt.Zuschlagsgruppen
                    Datenlöschen(grdZuschlagsgruppen, "Zuschlaggruppen")
                Case Else
                    EvrovanMsgBox.Show("Bearbeitungsart noch nicht definiert", EvrovanMsgBoxStyle.ButtonOKOnly)
            End Select
        End If


    End Sub

    Private Sub DatenMinus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DatenMinus.Click
        LöschungDurchführen()
    End Sub

    ''' <summary>
    ''' Maps the selected tab's name to m_BearbeitungsArt, adjusts the button visibility and reloads
    ''' the grid. An unknown tab name leaves the previous mode in place and reloads that mode's
    ''' grid.
    ''' </summary>
    Private Sub TabAuswerten()
        ' Sets the default visibility first so each Case only needs to change what differs for its
        ' tab.
        btnExcel.Visible = True
        btnArtikelBereinigen.Visible = False
        btnArtikelBereinigen.Visible = False

        Select Case tabDaten.SelectedTab.Name
            Case "tabWarengruppen"
                m_BearbeitungsArt = BearbeitungsArt.Warengruppen
                btnArtikelBereinigen.Visible = True
                btnArtikelBereinigen.Visible = True
            Case "tabRabattgruppen"
                m_BearbeitungsArt = BearbeitungsArt.Rabattgruppen
            Case "tabZuschlagsgruppen"
                m_BearbeitungsArt = BearbeitungsArt.Zuschlagsgruppen
            Case "tabPreisgruppen"
                m_BearbeitungsArt = BearbeitungsArt.Preisgruppen
            Case "tabMengeneinheiten"
                m_BearbeitungsArt = BearbeitungsArt.Mengeneinheiten
                btnExcel.Visible = False
            Case "tabSynonyme"
                m_BearbeitungsArt = BearbeitungsArt.Synonyme
                btnExcel.Visible = False
            Case "tabRundungstabelle"
                m_BearbeitungsArt = BearbeitungsArt.Rundungstabelle
                btnExcel.Visible = False

        End Select
        ' Called without an argument, so the first row of the new tab is selected.
        DatenGridSetzen()
    End Sub


    Private Sub tabDaten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabDaten.Click

    End Sub

    Private Sub grdWarengruppen_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdWarengruppen.CurrentCellDirtyStateChanged

    End Sub

    ''' <summary>
    ''' Commits the pending cell edit and then the pending row in BSource. Callers do this before
    ''' the grid is unbound and reloaded, so typed but uncommitted values reach the DataTable first.
    ''' </summary>
    Private Sub GrdEndEdit(ByVal grd As EvrovanDataGridView)
        grd.EndEdit()
        BSource.EndEdit()
    End Sub

    ''' <summary>
    ''' Writes the grid's data back to the database. It does nothing when the grid is unbound or no
    ''' data object is loaded.
    ''' </summary>
    Private Sub DatenSpeichern(ByVal grd As EvrovanDataGridView)
        If grd.DataSource Is Nothing Then Exit Sub
        If m_grdDataSQLRe Is Nothing Then Exit Sub
        grd.EndEdit()
        ' Rebinds BSource to this grid's source so that BSource.EndEdit and the saved table refer
        ' to the grid being saved, even if BSource pointed elsewhere.
        BSource.DataSource = grd.DataSource
        BSource.EndEdit()
        ' SaveChanges persists whatever rows in this table are marked added, changed or deleted.
        m_grdDataSQLRe.DataTable = BSource.DataSource
        m_grdDataSQLRe.SaveChanges()
    End Sub
    Private Sub grdPreisgruppenSpeichern()
        DatenSpeichern(grdPreisgruppen)
    End Sub
    Private Sub grdWarengruppenSpeichern()
        DatenSpeichern(grdWarengruppen)
    End Sub
    Private Sub grdRabattGruppenSpeichern()
        DatenSpeichern(grdRabattGruppen)
    End Sub

    ''' <summary>
    ''' When the user starts editing a row whose Nummer is empty, typically the new row, it gives
    ''' that row the next free number and saves at once. For example, with the highest stored number
    ''' 7, the row gets 8.
    ''' </summary>
    Private Sub grdMengeneinheiten_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMengeneinheiten.CurrentCellDirtyStateChanged
        Dim i As Integer = grdMengeneinheiten.CurrentRow.Index
        If UtilString.IsStringLeer(grdMengeneinheiten.Rows(grdMengeneinheiten.CurrentRow.Index).Cells("Nummer").Value) Then
            ' The maximum comes from the database, not the grid, so unsaved rows are not counted;
            ' saving immediately afterwards keeps the next lookup in step.
            Dim Neu As Integer = UtilInt.NZ(SqlConnector.DMax("Nummer", "Mengeneinheiten", ""), 0) + 1
            grdMengeneinheiten.Rows(grdMengeneinheiten.CurrentRow.Index).Cells("Nummer").Value = Neu
            grdMengeneinheitenSpeichern()
        End If
    End Sub


    Private Sub grdMengeneinheitenSpeichern()
        DatenSpeichern(grdMengeneinheiten)
    End Sub

    Private Sub grdMengeneinheiten_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles grdMengeneinheiten.CellValidating
    End Sub
    Private Sub grdSynonymeSpeichern()
        DatenSpeichern(grdSynonyme)
    End Sub


    ''' <summary>
    ''' Any edit in the surcharge grid flags purchase prices for recalculation. A row without a
    ''' number gets the next text number, but unlike the units grid it is not saved here.
    ''' </summary>
    Private Sub grdZuschlagsgruppen_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdZuschlagsgruppen.CurrentCellDirtyStateChanged
        m_EkPreiseNeuberechnen = True
        Dim Txt As String
        Dim xxx As Integer = UtilInt.NZ(grdZuschlagsgruppen.CurrentRow.Index, 0)
        If UtilString.IsStringLeer(grdZuschlagsgruppen.Rows(grdZuschlagsgruppen.CurrentRow.Index).Cells("Zu_Nummer").Value) Then
            ' Uses the same numbering rule as AnlegenDurchführen: the highest Nummer, or "00" when
            ' none exists, passed through IncString.
            Txt = UtilString.NZ(SqlConnector.DMax("Nummer", "Zuschlaggruppen", ""), "00")
            Txt = UtilString.IncString(Txt)
            grdZuschlagsgruppen.Rows(grdZuschlagsgruppen.CurrentRow.Index).Cells("Zu_Nummer").Value = Txt
        End If
    End Sub

    Private Sub grdZuschlagsgruppenSpeichern()
        DatenSpeichern(grdZuschlagsgruppen)
    End Sub

    Private Sub grdZuschlagsgruppen_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles grdZuschlagsgruppen.CellValidating

    End Sub
End Class
