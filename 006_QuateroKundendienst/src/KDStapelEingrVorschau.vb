' Lets the user narrow down work orders into a batch ("Stapel"), preview it in a grid, tick rows
' and save the ticks back. The constructor hands a KDStapelOption to SetAnsicht, and LoadFormular
' may build a batch through KDConnect right away, depending on the option's usage value. After
' that, the radio buttons swap a filter sub-form into FormHolderEingrenzung. The two buttons run
' StapelErstellen, which fills either the count table or the batch table. ShowData reloads the
' grid from whichever table m_KDStapelErstellOption names. AuswahlSpeichern writes the ticked rows
' back through the SqlConnectResult that ShowData kept in SqlRe, so ShowData must have run first.
Imports Quatero.Adressen.Allgemein.AdrConnect
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Registrierung
Imports Quatero.Controls
Imports Quatero.Controls.UtilControls
Imports Quatero.Kundendienst.Allgemein
Imports Quatero.Kundendienst.Allgemein.KDStapelProvider
Imports Quatero.Kundendienst.KDConnect
Imports Quatero.Adressen.Allgemein

Public Class KDStapelEingrVorschau
    Inherits Quatero.Basis.Forms.EvrovanForm

    ' 
    Private m_IsInit As Boolean = True
    '
    ' Hält die KDStapelOption
    '
    Private m_KDStapelOption As KDStapelOption

    '
    ' Hält den Erweiterten Filter
    '
    Private m_ErweitertFilter As AdrEingrenzFilterErweitert = Nothing
    '
    ' Hält die aktuell angezeigte KD_Form
    '
    Private m_CurrentAnzeigeKDForm As KDMain
    '
    ' Hält die Option des zuletzt erstellten Stapels
    '
    Private m_KDStapelErstellOption As KDStapelErstellenOption = KDStapelErstellenOption.TabelleStapel
    ''' <summary>
    ''' Filled only by ShowData and reused by AuswahlSpeichern to save the grid's edits, so it stays
    ''' Nothing until ShowData has run.
    ''' </summary>
    Private SqlRe As SqlConnectResult

    ''' <summary>
    ''' SetAnsicht runs inside the constructor while m_IsInit is still True. Radio changes caused by
    ''' grpTyp.SetSelectedValue in LoadFormular are therefore ignored here, and LoadFormular calls
    ''' ShowEingrenzForm itself.
    ''' </summary>
    Public Sub New(ByVal nKDStapelOption As KDStapelOption)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        SetAnsicht(nKDStapelOption)

    End Sub

    ''' <summary>
    ''' From now on, every radio button change swaps the filter sub-form through ShowEingrenzForm.
    ''' </summary>
    Private Sub KDStapelEingrVorschau_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        '
        ' Jetzt wird protokolliert
        '
        m_IsInit = False
    End Sub
    '
    ' Setzt die Ansicht des Formulars auf die Option zurück.
    '
    Public Sub SetAnsicht(ByVal nKDStapelOption As KDStapelOption)
        m_KDStapelOption = nKDStapelOption
        ' Can be called again later with a new option. LoadFormular then also rebinds both sort
        ' combos and resets them to "Nummer" and "ASC".
        LoadFormular()
    End Sub
    '
    ' Initialisiert das Formular erneut inklusive der Daten.
    '
    Private Sub LoadFormular()
        '
        ' Aktuelle Anzahl Stapel
        '
        Dim AnzVorh As Integer
        ' Counts the rows already in the table named by m_KDStapelErstellOption (TabelleStapel on
        ' first load). This count is used in the overwrite warning and as the tab caption when no
        ' new batch is built.
        AnzVorh = KDConnect.KD_GetArbeitsaufträgeStapelAnzahl(m_KDStapelErstellOption, False, False)
        Dim NeuStapel As Boolean = False
        '
        ' Stapel erzeugen.
        '
        If Not (m_KDStapelOption Is Nothing) Then
            ' For these two usages, the filter first goes into the count table (TabelleAnzahl) to
            ' learn how many rows it yields, before the batch table is touched. The usage is then
            ' reset to Eingrenzung, so a later LoadFormular with the same option object does not
            ' rebuild the batch.
            If m_KDStapelOption.KDStapelVerwendungAuswahl = KDStapelVerwendung.OffeneFälligkeiten _
                OrElse m_KDStapelOption.KDStapelVerwendungAuswahl = KDStapelVerwendung.StapelZurAdresse Then
                '
                ' Die Werte speichern, aber kein Stapel ausgeben
                '
                KDConnect.KD_Arbeitsaufträge_StapelErzeugen(m_KDStapelOption.KDStapelVerwendungAuswahl _
                                                , m_KDStapelOption.KDStapelFilterTypAuswahl _
                                                , m_KDStapelOption.KDStapelFilterFälligTypAuswahl _
                                                , m_KDStapelOption.KDStapelFilter _
                                                , False _
                                                , KDStapelErstellenOption.TabelleAnzahl)
                '
                ' Anzahl ermitteln
                '
                Dim NeueAnzahl As Integer = KDConnect.KD_GetArbeitsaufträgeStapelAnzahl(KDStapelErstellenOption.TabelleAnzahl, False, False)

                '
                ' Message!...
                '
                m_KDStapelErstellOption = KDStapelErstellenOption.TabelleStapel
                ' Chooses the unit word for the message. For example, 12 rows under
                ' StapelZurAdresse give "12 Anlagen gefunden.".
                Dim EinheitStr As String
                Select Case m_KDStapelOption.KDStapelVerwendungAuswahl
                    Case KDStapelVerwendung.OffeneFälligkeiten
                        EinheitStr = "offene Fälligkeiten"
                    Case KDStapelVerwendung.StapelZurAdresse
                        EinheitStr = "Anlagen"
                    Case Else
                        EinheitStr = "Datensätze"
                End Select

                ' With the warning flag set, the user must confirm, and the default button is No.
                ' For example, with 12 found and 30 present, the message reads "12 … gefunden."
                ' then "30 Datensätze im Stapel werden überschrieben!". On No, the batch table,
                ' AnzVorh and NeuStapel stay as they were.
                If m_KDStapelOption.KDStapelÜberschreibenMeldung = True Then
                    If EvrovanMsgBox.Show(NeueAnzahl & " " & EinheitStr & " gefunden." _
                        & Chr(13) & Chr(10) _
                        & AnzVorh & " Datensätze im Stapel werden überschrieben!", _
                        CType(EvrovanMsgBoxStyle.ButtonYesNo _
                        Or EvrovanMsgBoxStyle.DefaultButtonNo _
                        Or EvrovanMsgBoxStyle.PictureExclamation, EvrovanMsgBoxStyle), _
                        "Stapel erstellen", "Abbrechen", _
                        "KDStapelErstellen", "FrageÜberschreiben", _
                        "Kundendienst Stapel") = EvrovanMsgBoxResult.EvrovanYes Then
                        '
                        ' Die Werte speichern, mit Stapel ausgeben
                        '
                        KDConnect.KD_Arbeitsaufträge_StapelErzeugen(m_KDStapelOption.KDStapelVerwendungAuswahl _
                                                                      , m_KDStapelOption.KDStapelFilterTypAuswahl _
                                                                      , m_KDStapelOption.KDStapelFilterFälligTypAuswahl _
                                                                      , m_KDStapelOption.KDStapelFilter _
                                                                      , False _
                                                                      , KDStapelErstellenOption.TabelleStapel)
                        ' Recounts the batch table after the rebuild, so the tab caption shows the
                        ' new size instead of the old one.
                        AnzVorh = KDConnect.KD_GetArbeitsaufträgeStapelAnzahl(KDStapelErstellenOption.TabelleStapel, False, False)
                        NeuStapel = True
                    End If
                Else
                    '
                    ' Die Werte speichern, mit Stapel ausgeben
                    '
                    KDConnect.KD_Arbeitsaufträge_StapelErzeugen(m_KDStapelOption.KDStapelVerwendungAuswahl _
                                                                  , m_KDStapelOption.KDStapelFilterTypAuswahl _
                                                                  , m_KDStapelOption.KDStapelFilterFälligTypAuswahl _
                                                                  , m_KDStapelOption.KDStapelFilter _
                                                                  , False _
                                                                  , KDStapelErstellenOption.TabelleStapel)
                    ' Same rebuild and recount as the confirmed path, without asking.
                    AnzVorh = KDConnect.KD_GetArbeitsaufträgeStapelAnzahl(KDStapelErstellenOption.TabelleStapel, False, False)
                    NeuStapel = True

                End If


                '
                ' Cleanup NeuStapel, weil für LoadFormular
                '
                m_KDStapelOption.KDStapelVerwendungAuswahl = KDStapelVerwendung.Eingrenzung

            ElseIf m_KDStapelOption.KDStapelVerwendungAuswahl = KDStapelVerwendung.RegieÜbergabe Then
                '
                ' Die Werte im Stapel aufnehmen
                '
                KDConnect.KD_Arbeitsaufträge_StapelErzeugenRegieÜbergabe(m_KDStapelOption.KDStapelFilter.RegieVorgangsNr)
                ' The handover usage fills its own table (TabelleÜbergabe).
                ' m_KDStapelErstellOption is switched to it so that ShowData and the
                ' StapelErstellOption property read that table from now on.
                AnzVorh = KDConnect.KD_GetArbeitsaufträgeStapelAnzahl(KDStapelErstellenOption.TabelleÜbergabe, False, False)
                m_KDStapelErstellOption = KDStapelErstellenOption.TabelleÜbergabe
                NeuStapel = True
                '
                ' Cleanup, NeuStapel wurde oben gesetzt
                '
                m_KDStapelOption.KDStapelVerwendungAuswahl = KDStapelVerwendung.Eingrenzung

            End If
            '
            ' Auf die Stapelansich wechseln
            '
            If m_KDStapelOption.KDStapelAnsichtAuswahl = KDStapelAnsichtOption.Stapel _
                AndAlso tabCtl.SelectedTab.Equals(TabEingrenzung) Then
                ' Setting SelectedTab fires tabCtl_SelectedIndexChanged, which loads data only
                ' when the grid is empty. NeuStapel forces a reload below even when old rows are
                ' still shown.
                tabCtl.SelectedTab = TabStapel
                NeuStapel = True
            ElseIf m_KDStapelOption.KDStapelAnsichtAuswahl = KDStapelAnsichtOption.Standard _
                AndAlso tabCtl.SelectedTab.Equals(TabStapel) Then
                tabCtl.SelectedTab = TabEingrenzung
            End If
            '
            ' Cleanup KDStapelAnsicht, NeuStapel muss oberhalb gesetzt werden
            '
            m_KDStapelOption.KDStapelAnsichtAuswahl = KDStapelAnsichtOption.Standard
            '
            ' Anzeige ggf. auffrischen
            ' ShowData wird indirekt durch tabCtl_SelectedIndexChanged aufgerufen
            '
            If NeuStapel Then
                ' Rebinds and reformats the grid and sets the caption from the fetched row count.
                ShowData(True)
            End If
            '
            ' Ggf. Informationen weitergeben
            '
            Me.grpTyp.SetSelectedValue(CInt(m_KDStapelOption.KDStapelFilterTypAuswahl))
            ' Called explicitly because, during construction, m_IsInit blocks the radio handler
            ' that SetSelectedValue would otherwise trigger. When the sub-form type already
            ' matches, the existing sub-form and its entries are kept.
            Me.ShowEingrenzForm(m_KDStapelOption.KDStapelFilterTypAuswahl)
        End If
        ' Runs whether or not an option was given and after any ShowData, so the caption ends with
        ' AnzVorh, the count taken from the batch-count call.
        SetStapelAnzahl(AnzVorh)
        '
        ' Sorier- Combobox laden
        ' 
        LoadFeldCombo(cmbSortiertNach)
        ' Default sort field. The combo's values are column names of the temp table.
        cmbSortiertNach.SelectedValue = "Nummer"
        ' The semicolon list is turned into a table with Value and Display columns, bound below.
        ' GetDruckSortierung reads only the Value ("ASC" or "DESC").
        cmbSortierrichtung.DataSource = ComboBoxWert.GetComboBoxDataTable("ASC;aufsteigend;DESC;absteigend")
        cmbSortierrichtung.DisplayMember = "Display"
        cmbSortierrichtung.ValueMember = "Value"
        cmbSortierrichtung.SelectedValue = "ASC"
        '
        ' Erweiterter Filter
        '
        cmbErweitertFilterTyp.SetWerteliste("0;Arbeitsstelle;1;Rechnungsadresse;2;Postanschrift;3;WoBauAdresse")
        ' 0 (Arbeitsstelle) is the default. StapelErstellen casts this value to
        ' KDStapelErweitertFilterTyp and falls back to 0 when it is empty.
        cmbErweitertFilterTyp.SelectedValue = 0

    End Sub
    '
    ' Lade die Feldnamen von..
    '
    Private Sub LoadFeldCombo(ByVal cmb As ComboBox)
        '
        ' LoadFeldCombo
        '
        cmb.DataSource = Allgemein.KDConnect.SqlConnector.GetData( _
            "SELECT COLUMN_NAME As Feldname FROM INFORMATION_SCHEMA.COLUMNS " _
            & "WHERE TABLE_NAME='KD_Temp_AdressenArbeitsaufträge' " _
            & "AND COLUMN_NAME<>'RechnerID' " _
            & "AND COLUMN_NAME<>'Auswahl'")
        '
        ' DisplayMember und Value
        '
        cmb.DisplayMember = "Feldname"
        ' The query lists the columns of KD_Temp_AdressenArbeitsaufträge except RechnerID and
        ' Auswahl. Display and value are the same raw column name, so GetDruckSortierung can pass
        ' it on as a sort field.
        cmb.ValueMember = "Feldname"
        '
        ' Etwas Höhe geben
        '
        cmb.DropDownHeight = 250

    End Sub
    '
    '
    '
    Private Sub btnErweitert_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnErweitert.Click
        ' Passes the current extended filter so the dialog opens with the previous settings. A
        ' Nothing filter means none has been chosen yet.
        Dim f As New AdrErweitertEingrenzung(AdrGruppe.Kunde, m_ErweitertFilter)
        f.ButtonFunktionText = "&OK"
        f.ShowDialog()
        If f.DialogResult = Windows.Forms.DialogResult.OK Then
            ' Taken only on OK. On cancel the earlier filter, or none, stays in effect.
            m_ErweitertFilter = f.ErweitertFilter

            ' The delete button is shown only while an extended filter is held.
            btnDeleteFilter.Visible = True
        End If
    End Sub

    Private Sub btnDeleteFilter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteFilter.Click
        ' After clearing, StapelErstellen passes Nothing as the extended filter.
        m_ErweitertFilter = Nothing
        btnDeleteFilter.Visible = False
    End Sub

    Private Sub tabCtl_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabCtl.SelectedIndexChanged
        If tabCtl.SelectedTab.Equals(TabStapel) Then
            ' Lazy load: the grid is queried only when it has no rows, so switching tabs back and
            ' forth does not re-query. After an empty result, each switch to this tab queries
            ' again.
            If grdAuswahl.RowCount <= 0 Then
                ShowData(True)
            End If
        End If
    End Sub
    '
    ' Die Daten erzeugen
    '
    Public Sub ShowData(ByVal GridViewLaden As Boolean)
        Try
            ' The cursor is reset on both the success and the error path.
            tabCtl.Cursor = Cursors.WaitCursor
            ' 
            ' die Daten ermitteln. Diese sind schon schon die Überschreibungen enthalten.
            '
            SqlRe = KDConnect.KD_GetArbeitsaufträgeStapel(m_KDStapelErstellOption, False, Nothing, KDStapelÜbergebenOption.Egal)
            ' Rebound even when GridViewLaden is False, so AuswahlSpeichern saves against freshly
            ' fetched rows.
            bs.DataSource = SqlRe.DataTable
            '
            ' GridviewOptionen setzen, intern setzt SetColumnFormat bereits den Style der Column.
            '
            If GridViewLaden Then
                bNavAuswahl.BindingSource = bs
                '
                ' Grid erneut laden
                '
                grdAuswahl.DataSource = Nothing
                ' Unbinding first makes the grid regenerate its columns, so the hiding and
                ' formatting below apply to the new table.
                grdAuswahl.DataSource = bs
                '
                ' Die nicht anzuzeigenden Spalten ausblenden
                '
                grdAuswahl.Columns("Sort").Visible = False
                grdAuswahl.Columns("AdrGruppe").Visible = False
                grdAuswahl.Columns("AusstattungsNummer").Visible = False
                grdAuswahl.Columns("BaumID").Visible = False
                grdAuswahl.Columns("MakroID").Visible = False
                grdAuswahl.Columns("FällID").Visible = False
                grdAuswahl.Columns("PositionsID").Visible = False
                grdAuswahl.Columns("CheckListenID").Visible = False
                grdAuswahl.Columns("VertragsID").Visible = False
                grdAuswahl.Columns("UnterGruppe").Visible = False
                grdAuswahl.Columns("IntervallNr").Visible = False
                grdAuswahl.Columns("Rech_AdrGruppe").Visible = False
                ' The same twelve names hidden just above. Keep both lists in step when a hidden
                ' column is added or removed.
                grdAuswahl.EvrovanDGVColsNotInvisible = New String() {"Sort", "AdrGruppe", "AusstattungsNummer" _
                                                                      , "BaumID", "MakroID", "FällID" _
                                                                      , "PositionsID", "CheckListenID" _
                                                                      , "VertragsID", "UnterGruppe", "IntervallNr" _
                                                                      , "Rech_AdrGruppe"}
                '
                ' Daten- und Ziffergeformatete Spalten setzen
                '
                grdAuswahl.SetColumnFormat("UserDef11", EvrovanDataGridViewColumnFormat.Datum)
                grdAuswahl.SetColumnFormat("UserDef12", EvrovanDataGridViewColumnFormat.Datum)
                ' Auswahl is the tick box that the popup and AuswahlSpeichern work with.
                grdAuswahl.SetColumnFormat("Auswahl", EvrovanDataGridViewColumnFormat.AuswahlFeld)
                '
                ' Ausrichtung und Sortierung der Spalten
                '
                grdAuswahl.Columns("PlanDauer").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                grdAuswahl.Columns("PlanDauer").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

                ' These four columns get automatic sorting when their header is clicked.
                grdAuswahl.Columns("Übergeben").SortMode = DataGridViewColumnSortMode.Automatic
                grdAuswahl.Columns("Wartung").SortMode = DataGridViewColumnSortMode.Automatic
                grdAuswahl.Columns("Rechnung").SortMode = DataGridViewColumnSortMode.Automatic
                grdAuswahl.Columns("Arbeitsauftrag").SortMode = DataGridViewColumnSortMode.Automatic

                '
                ' SetColumnsReadOnly Überträgt die Vorgaben aus dem DGVStyle; 
                ' wenn dieser schon formatiert wurde.
                '
                grdAuswahl.SetColumnsReadOnly()
                ' Must come after SetColumnsReadOnly. In the other order, the tick box column
                ' would be locked again.
                grdAuswahl.Columns("Auswahl").ReadOnly = False
                grdAuswahl.EvrovanDGVEditColumns = New String() {"Auswahl"}

            End If
            ' The caption follows the rows actually fetched, whichever table was read.
            SetStapelAnzahl(SqlRe.DataTable.Rows.Count)
            tabCtl.Cursor = Cursors.Default


        Catch ex As Exception
            tabCtl.Cursor = Cursors.Default
            ' Errors are shown, not thrown. SqlRe and the binding may still hold the previous
            ' result.
            EvrovanErrorBox.Show("KDStapelEingrVorschau", "ShowData", _
                             ex.Message & Chr(13) & Chr(10) & ex.StackTrace)
        End Try
    End Sub
    '
    ' Stapelanzahl ermitteln und anzeigen
    '
    Private Sub SetStapelAnzahl(ByVal Anzahl As Integer)
        '
        ' Gefundene Datensätze
        '
        TabStapel.Text = "Stapel (" & Anzahl & ")"
        ' Same count as in the tab caption, shown in the label.
        lblAnzDatensätzeStapel.Text = CStr(Anzahl)
    End Sub
    '
    ' Auswahl Speichern
    '
    Public Sub AuswahlSpeichern()
        '
        ' Basis: die ermittelten Daten. Bei Eingrenzungsanzeige ermitteln:
        '
        If tabCtl.SelectedTab.Equals(TabEingrenzung) Then
            ' On the filter tab the grid may never have been loaded. ShowData(False) fetches rows
            ' into bs and SqlRe without touching the grid's column setup.
            ShowData(False)
        End If
        '
        ' Die Daten sind schon schon die Überschreibungen enthalten.
        '
        grdAuswahl.EndEdit()
        ' Commits a pending tick box edit in the grid and then in the binding source, so
        ' SaveChanges sees it.
        bs.EndEdit()
        SqlRe.DataTable = CType(bs.DataSource, DataTable)
        ' Writes the bound table, with its ticks, back through the same SqlConnectResult that
        ' fetched it.
        SqlRe.SaveChanges()
    End Sub

    Private Sub grdAuswahl_EvrovanColumnsMenuClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdAuswahl.EvrovanColumnsMenuClosed
        Me.Refresh()
        ' After the column menu closes, the parent form (if any) is asked to refresh as well.
        If m_KDStapelOption IsNot Nothing AndAlso Not m_KDStapelOption.FormStapelParent Is Nothing Then
            m_KDStapelOption.FormStapelParent.RefreshFormSpeziell()
        End If
    End Sub
    '===================================================================
    '^ FormEvents
    '===================================================================

    Private Sub grdAuswahl_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdAuswahl.CellMouseDown
        ' Only right-clicks on data rows count, since RowIndex is -1 on the header row. The row is
        ' selected first so the popup's KdNr refers to the clicked row.
        If e.Button = Windows.Forms.MouseButtons.Right AndAlso Not (e.RowIndex < 0) Then
            grdAuswahl.SelectRow(e.RowIndex)
            ShowPopUp()
        End If
    End Sub

    Private Sub grdAuswahl_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdAuswahl.SelectionChanged
        ' The selection is followed only while an address window opened from here is still
        ' visible. Otherwise, moving the selection opens nothing.
        If Not (m_CurrentAnzeigeKDForm Is Nothing) Then
            If m_CurrentAnzeigeKDForm.Visible = True Then
                SelektierteAdresseAnzeigen()
            End If
        End If
    End Sub

    Private Sub btnAnzahlErmitteln_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAnzahlErmitteln.Click
        ' Fills only the count table, and the found count is shown in lblAnzDatensätzeGefunden.
        StapelErstellen(KDStapelErstellenOption.TabelleAnzahl)
    End Sub

    Private Sub btnStapelErstellen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStapelErstellen.Click
        ' Builds the batch table and shows it on the Stapel tab.
        StapelErstellen(KDStapelErstellenOption.TabelleStapel)
    End Sub

    '
    ' StapelErstellen
    ' wertet die Anzahl der Fälligkeiten entsprechend aus.
    '
    Private Sub StapelErstellen(ByVal StapelErstellOption As KDStapelErstellenOption)
        Try
            tabCtl.Cursor = Cursors.WaitCursor
            ' Needs ShowEingrenzForm to have placed a sub-form that implements IKDStapelEingrForm.
            ' If it has not, the cast or GetFilter fails and the Catch shows the error.
            Dim KDStpFilterForm As IKDStapelEingrForm = CType(FormHolderEingrenzung.SubForm, IKDStapelEingrForm)
            Dim KDFilter As KDEingrFilter = KDStpFilterForm.GetFilter()
            ' Default when no option object exists. Otherwise the option's filter type overrides
            ' it below.
            Dim FilterTyp As KDStapelFilterTyp = KDStapelFilterTyp.WartungsAufträgeNachFälligkeit

            ' A count run never passes the flag. A batch run passes radStapelAnhängen.Checked. For
            ' example, TabelleStapel with the radio checked gives True.
            Dim ProtokollierungOK As Boolean = CBool(IIf(StapelErstellOption = KDStapelErstellenOption.TabelleAnzahl, False, radStapelAnhängen.Checked))

            '
            ' Eventuell die erweiterter Eingrenzung setzen!
            '
            KDFilter.ErweitertFilter = m_ErweitertFilter
            '
            ' Erweiterter Filtertyp
            '
            KDFilter.ErweitertFilterTyp = CType(UtilInt.NZ(cmbErweitertFilterTyp.SelectedValue, 0), KDStapelErweitertFilterTyp)
            '
            ' Eventuell die FilterTyp überschreiben
            '
            If Not (m_KDStapelOption Is Nothing) Then
                ' StapelFilterTypSetzen keeps this value in step with the selected radio button.
                FilterTyp = m_KDStapelOption.KDStapelFilterTypAuswahl
            End If
            ' Always runs as Eingrenzung usage with due type NurWartung, whatever the radio
            ' selection. The extended filter and its type ride along on KDFilter.
            KDConnect.KD_Arbeitsaufträge_StapelErzeugen(KDStapelVerwendung.Eingrenzung _
                                                            , FilterTyp _
                                                            , Quatero.Kundendienst.Allgemein.KDStapelProvider.KDStapelFilterFälligTyp.NurWartung _
                                                            , KDFilter _
                                                            , ProtokollierungOK _
                                                            , StapelErstellOption)
            ' Remembered so that ShowData, and any later call to it, reads the table just filled.
            m_KDStapelErstellOption = StapelErstellOption
            '
            ' Ansicht anzeigen!
            '
            If StapelErstellOption = KDStapelErstellenOption.TabelleStapel Then
                ' The found count is cleared because it came from an earlier count run and no
                ' longer matches the batch.
                lblAnzDatensätzeGefunden.Text = "0"
                If tabCtl.SelectedTab.Equals(TabStapel) Then
                    ShowData(True)
                Else
                    ' Switching tabs may already call ShowData when the grid is empty. The
                    ' explicit call makes sure the new batch is shown either way.
                    tabCtl.SelectedTab = TabStapel
                    ShowData(True)
                End If
            ElseIf StapelErstellOption = KDStapelErstellenOption.TabelleAnzahl Then
                ' Reads the row count of the count table that was just filled.
                lblAnzDatensätzeGefunden.Text = UtilString.NZ(KDConnect.KD_GetArbeitsaufträgeStapelAnzahl(KDStapelErstellenOption.TabelleAnzahl, False, False))
            End If
        Catch ex As Exception
            ' Errors are reported under the name btnStapelErstellen_Click, whichever button
            ' started the run.
            EvrovanErrorBox.Show("KDStapelEingrVorschau", "btnStapelErstellen_Click", _
                               ex.Message & Chr(13) & Chr(10) & ex.StackTrace)
        Finally
            ' Resets the cursor on every exit path, including errors.
            tabCtl.Cursor = Cursors.Default
        End Try

    End Sub
    '
    ' ShowPopUp anziegen
    '
    Private Sub ShowPopUp()
        '
        ' Neu Popup
        '
        Dim p As New PopUp(Me.grdAuswahl)
        '
        ' popup
        '
        p.AddItem("alle Markieren", "Haeckchen", AddressOf Me.popUp_AlleAuswählen_Click)
        ' Ticks and unticks change only the bound rows. They reach the database only through
        ' AuswahlSpeichern.
        p.AddItem("alle Abwählen", AddressOf Me.popUp_AlleAbwählen_Click)
        p.AddItemSeperator()
        ' Relies on a selected row: grdAuswahl_CellMouseDown selects the row before opening the
        ' popup.
        p.AddItem("Adresse " & grdAuswahl.SelectedRows(0).Cells("KdNr").Value & " anzeigen", "KD", AddressOf popUp_AdresseAnzeigen_Click)
        '
        ' Show Popup
        '
        p.Show()

    End Sub
    '
    ' Selektierte Adresse Anzeigen
    '
    Private Sub SelektierteAdresseAnzeigen()
        ' Nothing is shown unless the module check passes.
        If Not (ModulFreigeschalten(Modul.Kundendienst, True)) Then
            Exit Sub
        End If
        If grdAuswahl.SelectedRows.Count > 0 Then
            ' A missing KdNr becomes 0.
            Dim ADRNr As Integer = UtilInt.NZ(grdAuswahl.SelectedRows(0).Cells("KdNr").Value)
            If (m_CurrentAnzeigeKDForm Is Nothing) OrElse (m_CurrentAnzeigeKDForm.Visible = False) Then
                ' Opens a new window when none exists or the last one was hidden. Otherwise the
                ' visible window is reused and switched to the address.
                m_CurrentAnzeigeKDForm = KDConnect.KundendienstNeuÖffnen(ADRNr)
            Else
                m_CurrentAnzeigeKDForm.ShowAdresse(New Adresse(ADRNr, AdrGruppe.Kunde))
            End If
        End If
    End Sub
    '
    ' Die aktuelle Druck Sortierung als DruckSortierung zurückliefern.
    ' sofern alles geklappt hat
    '
    Public Function GetDruckSortierung() As KDDruckProviderBasis.DruckSortierung
        '
        ' Feldname bestimmen
        '
        Dim srtView As New KDDruckProviderBasis.DruckSortierung
        ' An empty sort field falls back to "Sort", the hidden order column of the grid's data.
        srtView.SortFeldName = UtilString.NZ(cmbSortiertNach.SelectedValue)
        If UtilString.IsStringLeer(srtView.SortFeldName) Then
            srtView.SortFeldName = "Sort"
        End If
        ' Only the exact value "ASC" sorts ascending. An empty selection gives DESC.
        If UtilString.NZ(cmbSortierrichtung.SelectedValue) = "ASC" Then
            srtView.SortRichtung = KDDruckProviderBasis.DruckSortierung.SortRichtungOption.ASC
        Else
            srtView.SortRichtung = KDDruckProviderBasis.DruckSortierung.SortRichtungOption.DESC
        End If
        Return srtView
    End Function

#Region "Typ-Wahl"

    Private Sub radTypFilternAusstattung_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radTypFilternAusstattung.CheckedChanged
        ' CheckedChanged fires for both the radio being cleared and the one being set, so
        ' ShowEingrenzForm runs twice per switch. The sub-form type check keeps the second run
        ' from replacing the form.
        If m_IsInit = False Then
            ShowEingrenzForm(KDStapelFilterTyp.FilternNachAusstattung)
        End If
    End Sub

    Private Sub radTypFilternNachVerträge_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radTypFilternNachVerträge.CheckedChanged
        If m_IsInit = False Then
            ShowEingrenzForm(KDStapelFilterTyp.FilternNachVerträge)
        End If
    End Sub

    Private Sub radTypWartungsaufträgeFälligkeit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radTypWartungsaufträgeFälligkeit.CheckedChanged
        If m_IsInit = False Then
            ShowEingrenzForm(KDStapelFilterTyp.WartungsAufträgeNachFälligkeit)
        End If
    End Sub

    Private Sub radTypWartungsAufträgeSelektion_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radTypWartungsAufträgeSelektion.CheckedChanged
        If m_IsInit = False Then
            ShowEingrenzForm(KDStapelFilterTyp.WartungsAufträgeNachSelektion)
        End If
    End Sub

    Private Sub radTypWartungsRechnungenFälligkeit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radTypWartungsRechnungenFälligkeit.CheckedChanged
        If m_IsInit = False Then
            ShowEingrenzForm(KDStapelFilterTyp.WartungsRechnungenNachFälligkeit)
        End If
    End Sub

    '
    ' Zeige die richtige Eingrenzform und übernehme die Eingrezungen.
    '
    Private Sub ShowEingrenzForm(ByVal FilterTyp As KDStapelFilterTyp)
        '
        ' Textbox aktivieren, wenn Form lädt
        '
        Dim KDFilter As IKDStapelEingrForm = Nothing
        '
        ' Filterform ermitteln
        '
        Select Case FilterTyp
            ' Each case builds a new sub-form only when none is hosted or the hosted one has a
            ' different type. A matching form keeps the criteria already entered.
            Case KDStapelFilterTyp.FilternNachAusstattung
                If FormHolderEingrenzung.SubForm Is Nothing OrElse Not (TypeOf (FormHolderEingrenzung.SubForm) Is KDStapelEingrenzungAusstattung) Then
                    KDFilter = New KDStapelEingrenzungAusstattung()
                End If
            Case KDStapelFilterTyp.WartungsAufträgeNachSelektion
                If FormHolderEingrenzung.SubForm Is Nothing OrElse Not (TypeOf (FormHolderEingrenzung.SubForm) Is KDStapelEingrenzung) Then
                    Dim KDFilterX As New KDStapelEingrenzung
                    If Not (m_KDStapelOption Is Nothing) Then
                        If Not (m_KDStapelOption.Adr Is Nothing) Then
                            ' When the option carries an address, both number bounds are set to
                            ' its number, limiting the selection to that address.
                            KDFilterX.cmbNummerVon.Text = CStr(m_KDStapelOption.Adr.Nummer)
                            KDFilterX.cmbNummerBis.Text = CStr(m_KDStapelOption.Adr.Nummer)
                        End If
                    End If
                    KDFilter = KDFilterX
                End If
            ' Both due-date filter types share the Fälligkeit sub-form, so switching between them
            ' keeps the sub-form.
            Case KDStapelFilterTyp.WartungsAufträgeNachFälligkeit, KDStapelFilterTyp.WartungsRechnungenNachFälligkeit
                If FormHolderEingrenzung.SubForm Is Nothing OrElse Not (TypeOf (FormHolderEingrenzung.SubForm) Is KDStapelEingrenzungFälligkeit) Then
                    KDFilter = New KDStapelEingrenzungFälligkeit()
                End If
            Case KDStapelFilterTyp.FilternNachVerträge
                If FormHolderEingrenzung.SubForm Is Nothing OrElse Not (TypeOf (FormHolderEingrenzung.SubForm) Is KDStapelEingrenzungVerträge) Then
                    KDFilter = New KDStapelEingrenzungVerträge()
                End If
        End Select
        '
        ' Wenns Klappt übernehmen 
        '
        If Not (KDFilter Is Nothing) Then
            ' Colors are set before hosting, so the sub-form matches the filter tab's background.
            KDFilter.SetBackColor(TabEingrenzung.BackColor, Color.White)
            FormHolderEingrenzung.SubForm = CType(KDFilter, Form)
        End If
        '
        ' Filter setzen
        '
        StapelFilterTypSetzen()

    End Sub
    Private Sub StapelFilterTypSetzen()
        ' Without an option object the selected type is not stored anywhere. StapelErstellen then
        ' uses WartungsAufträgeNachFälligkeit.
        If Not (m_KDStapelOption Is Nothing) Then
            ' The radio buttons' EvrovanRadionButtonValue numbers (1, 2, 3, 4, 6) are cast
            ' straight to KDStapelFilterTyp here, so they must match that enum's values.
            m_KDStapelOption.KDStapelFilterTypAuswahl = CType(Me.grpTyp.GetSelectedValue(), KDStapelFilterTyp)
        End If
    End Sub

#End Region

    '
    ' Feldvariable Eigenschaften
    '
    Public Property AdrStapelOption() As KDStapelOption
        Get
            Return m_KDStapelOption
        End Get
        Set(ByVal Value As KDStapelOption)
            ' Setting the option only stores it. SetAnsicht is what rebuilds the form from it.
            m_KDStapelOption = Value
        End Set
    End Property

    Public ReadOnly Property StapelErstellOption() As KDStapelErstellenOption
        Get
            ' Names the table that ShowData reads: batch, count or handover.
            Return m_KDStapelErstellOption
        End Get
    End Property

    Public ReadOnly Property ErweitertFilter() As AdrEingrenzFilterErweitert
        Get
            ' Nothing while no extended filter is set, or after btnDeleteFilter cleared it.
            Return m_ErweitertFilter
        End Get
    End Property

    '==================================================================================
    '==  POPUP
    '==================================================================================
    '
    ' alle auswählen
    '
    Protected Sub popUp_AlleAuswählen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor
        ' Passes True for every row of the grid to UtilControls.SetDatenAuswahl. The wait cursor
        ' covers large grids.
        UtilControls.SetDatenAuswahl(grdAuswahl, True)
        Me.Cursor = Cursors.Default
    End Sub
    '
    ' alle Abwählen
    '
    Protected Sub popUp_AlleAbwählen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor
        ' The same as selecting all, with False.
        UtilControls.SetDatenAuswahl(grdAuswahl, False)
        Me.Cursor = Cursors.Default
    End Sub
    Protected Sub popUp_AdresseAnzeigen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Shows the address of the row that the right-click selected.
        SelektierteAdresseAnzeigen()
    End Sub

End Class
