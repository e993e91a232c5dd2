' Drives article searches from user input and manages the side grids of the search form. Key
' presses in the search box, leaving a filter field, the settings button and the macro drop-downs
' all lead to SucheStarten, mostly through NachArtikelSuchen, after m_NeuerSuchVorgang is set to
' True so the run counts as a new search. NachSuchenImHauptFensterAusführen handles the end of a
' search: it resets the search flags, reports the timing in the info bar and re-enables the form.
' The transfer grid grdArtikelÜbernehmen mirrors rows of the ArtikelUGS table, so row edits are
' written back one by one and bulk or move actions update the table and then reload the grid. When
' m_DatenBeiEingabeAnzeigen is set, a timer delays the search while the user is still typing.
Imports Quatero.Artikel.Daten.Artikel_GlobalVar
Imports Quatero.Artikel.Daten
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Artikel.Utilities
Imports Quatero.Basis
Imports Quatero.Basis.Vorgaben
Imports Quatero.Artikel.Suchen.ArtikelSuchFenster_Evrovan

Partial Public Class Artikel_Suchen
    Inherits EvrovanForm

    ''' <summary>
    ''' Called when a search has finished. It clears the filter, macro and return flags and restores
    ''' the cursor. It then writes the elapsed seconds, measured from Startzeit, and the search mode
    ''' into the info bar. Finally it shows the hint dialog and re-enables the form. Startzeit must
    ''' already hold the moment the search began.
    ''' </summary>
    Public Sub NachSuchenImHauptFensterAusführen()

        m_ErgebnisFiltern = False
        m_MakroSucheAktiv = False
        Me.Cursor = Cursors.Default
        m_ArtikelZurück = False

        ' After a macro search, or when sales figures are shown, the grid limit is set back to the
        ' count remembered in MerkeAnzahlInGrid.
        If UtilString.IsStringLeer(m_MakroNummer) = False Or chkMitVkZahlen.Checked Then
            MaxArtikelInGrid = MerkeAnzahlInGrid
        End If
        ' The result form reports the search level it reached. The same value is also converted to
        ' an integer and stored as the full-text maximum, and the row-count comparison below tests
        ' against that stored maximum.
        Dim suchEbene As Object = m_CurrentSuchErgebnisForm.SuchEbeneAusGridlesen
        globalVorgaben().MaxArtikelBeiVollTextSuche = CInt(m_CurrentSuchErgebnisForm.SuchEbeneAusGridlesen)

        If globalVorgaben.ArtikelSuchenTextSuche Then
            'Und die textsuche  hat das Maximale Limit an datensätzen erreicht, dann darf weider gesucht werden
            If CDbl(m_CurrentSuchErgebnisForm.AnzahlArtikelAusGridlesen) = globalVorgaben.MaxArtikelBeiVollTextSuche Then
                ' When the row count equals the limit, more matches may exist, so the message
                ' points to the down-arrow button and is highlighted. Example: with a limit of 50,
                ' a result of 50 rows gives the yellow hint, while 37 rows give the plain message.
                InfoLeisteSetzen("Voll-Text-Suche beendet in " & DateDiff(DateInterval.Second, Startzeit, Now()).ToString & " Sekunden. Es werden " & globalVorgaben.MaxArtikelBeiVollTextSuche.ToString & " Artikel angezeigt - Weitersuchen mit der Schaltfläche 'Pfeil nach unten'", True)
            Else
                InfoLeisteSetzen("Voll-Text-Suche beendet in " & DateDiff(DateInterval.Second, Startzeit, Now()).ToString & " Sekunden.")


            End If
        Else

            ' In the level search, any level other than "0" is reported as "level n of 5". Level
            ' "0" shows only the timing.
            If suchEbene <> "0" Then

                InfoLeisteSetzen("Suche beendet in " & DateDiff(DateInterval.Second, Startzeit, Now()).ToString & " Sekunden.Suche in Ebene " & m_CurrentSuchErgebnisForm.SuchEbeneAusGridlesen & " von 5")

            Else

                InfoLeisteSetzen("Suche beendet in " & DateDiff(DateInterval.Second, Startzeit, Now()).ToString & " Sekunden.")
            End If

        End If

        ' Each call of this method shows the hint dialog, whichever branch above produced the info
        ' text.
        EvrovanMsgBox.Show("Sollte Ihr gesuchter Artikel nicht angezeigt worden sein, klicken Sie bitte einfach rechts neben dem Suchfeld auf den Schalter mit dem Pfeil nach unten", EvrovanMsgBoxStyle.Exclamation, "Heinweis zur Suche", "", "Artikel_Suchen", "SuchenHinweis")
        m_NeuerSuchVorgang = False 'New 2018-11-19
        Me.Enabled = True
        MakroNummerLeermachen() ''New 2021-04-27 Sonst kam für Sync Makromulti Flag nach Suche Immer eine Fehlermeldung vorher wurde der auch gelöscht.
    End Sub
    ''' <summary>
    ''' Die Suche soll starten.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub NachArtikelSuchen()

        ' Does nothing while m_BeimLaden is True. This keeps control changes raised during form
        ' setup from starting searches.
        If m_BeimLaden = False Then
            'Wenn der Anwender eine normale Suche startet
            m_MakroSucheAktiv = False

            'Damit wird eine neuer Suchvorgang gestartet
            m_NeuerSuchVorgang = True
            ' A normal search discards any macro number left over from an earlier macro search
            ' before the filters are read.
            m_MakroNummer = ""

            'Von der form in die global var übertragen
            HKZ = UtilString.NZ(HKZ_Filter.Text, "")
            MakroNummerLeermachen()
            ' Stopping the typing timer prevents a second, delayed search after this explicit one.
            TimerEingabe.Stop()

            'Die Suche wird in jedem Fall gestartet
            SucheStarten("", False, False)

        End If
    End Sub
    ''' <summary>
    ''' Zeit die InfoLeiste die Suche und die Art der Suche an.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub InfoLeisteSetzen(Optional ByVal Info As String = "", Optional ByVal Wichtig As Boolean = False)
        If UtilString.IsStringLeer(Info) Then
            'Wenn kein Suchtext angegeben wurde gibt es auch kein Suchergebnis
            InfoLeiste.Text = "Bitte geben Sie den Suchbegriff ein"
        Else
            'Text wird durch Text überschrieben
            InfoLeiste.Text = Info

        End If

        'Wenn Bedingungen aus den Vorgaben vorhanden sind werden sie in der Infoleiste Angezeigt
        If UtilString.IsStringLeer(m_WhereBedingung) = False Then
            ' The note about an external where-condition is appended to the text set above. It
            ' therefore appears on every info update as long as m_WhereBedingung is not empty.
            InfoLeiste.Text = InfoLeiste.Text & "  -   Es werden nicht alle Artikel durchsucht, da eine externe Bedingung (z.B. durch Mareon) angeben wurde"
        End If

        ' Important messages turn the bar yellow. Any other call resets it to the form background,
        ' so a highlight lasts only until the next update.
        If Wichtig Then
            InfoLeiste.BackColor = Color.Yellow
        Else
            InfoLeiste.BackColor = Me.BackColor
        End If

    End Sub

    ''' <summary>
    ''' Fires after the typing delay started in SuchBegriff_KeyDown. The search starts only if
    ''' typing search is still switched on.
    ''' </summary>
    Private Sub TimerEventProcessor(ByVal myObject As Object, ByVal myEventArgs As EventArgs) Handles TimerEingabe.Tick

        If m_DatenBeiEingabeAnzeigen Then

            VollTextSucheStarten()
        End If
    End Sub
    ''' <summary>
    ''' Marks a new asynchronous search, starts it and announces the configured result count in the
    ''' info bar. It then returns focus to the search box with the cursor after the text, so the
    ''' user can keep typing. If the form is still loading, NachArtikelSuchen does nothing, but the
    ''' info text is set anyway.
    ''' </summary>
    Public Sub VollTextSucheStarten()
        If m_DatenBeiEingabeAnzeigen Then TimerEingabe.Stop()

        m_NeuerSuchVorgang = True
        AsyncSuche = True
        NachArtikelSuchen()
        InfoLeisteSetzen("Artikel-Volltext-Suche gestartet. Es werden " & globalVorgaben.Artikel_SuchForm_AnzahlArtikel.ToString & " Artikel angezeigt" &
                         " - Weitersuchen mit der Schaltfläche 'Pfeil nach unten'", True)
        Suchbegriff.EvrovanOnFocusCursorOnTextEnd = True
        Suchbegriff.DeselectAll()
        Suchbegriff.Focus()
    End Sub
    Private Sub VollTextSuchbegriff_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles VollTextSuchbegriff.KeyDown

    End Sub
    ''' <summary>
    ''' Each key press in the search box switches to asynchronous search, empties the full-text box
    ''' and drops the macro number. Typing therefore always starts a plain term search.
    ''' </summary>
    Private Sub SuchBegriff_KeyDown(ByVal sender As Object, _
                                    ByVal e As System.Windows.Forms.KeyEventArgs) _
                                    Handles Suchbegriff.KeyDown

        AsyncSuche = True
        VollTextSuchbegriff.Text = ""
        MakroNummerLeermachen()

        ' Only key codes 48 to 90 (digits and letters) restart the delay timer, and only when
        ' typing search is on and text search is off. For example, pressing K (75) restarts the
        ' countdown, while Backspace (8) or the arrow keys only stop it.
        If m_DatenBeiEingabeAnzeigen = True _
            AndAlso e.KeyCode >= 48 AndAlso e.KeyCode <= 90 AndAlso globalVorgaben.ArtikelSuchenTextSuche = False Then

            TimerEingabe.Stop()
            ' The interval is read from the settings on each key press, so a changed wait time
            ' applies from the next key.
            TimerEingabe.Interval = globalVorgaben().EingabeWarteZeitFürSuche
            TimerEingabe.Start()
        Else
            'Sobald die Eingabe erfolgt den Timer zurücksetzen ,Er soll nicht sofort loslaufen
            TimerEingabe.Stop()
        End If

        ' Enter (13) and Tab (9) lie outside 48 to 90, so the timer was already stopped above and
        ' the search runs at once.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            'Argument: Sagen dass durch eine Eingabe(EnterTaste) gesucht wird.

            If m_DatenBeiEingabeAnzeigen = True Then

                TimerEingabe.Stop()
            End If
            m_NeuerSuchVorgang = True
            NachArtikelSuchen()

        ElseIf e.KeyCode = Keys.Escape Then

            ' Escape clears both search boxes without starting a search.
            If m_DatenBeiEingabeAnzeigen = True Then
                TimerEingabe.Stop()
            End If

            Suchbegriff.Text = ""
            VollTextSuchbegriff.Text = ""

        End If

    End Sub
    ''' <summary>
    ''' Opens the search settings page and then rereads the global settings, so later reads of
    ''' globalVorgaben in this form see the changed values.
    ''' </summary>
    Private Sub Einstellungen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Einstellungen.Click
        VorgabeApp.OpenVorgabewerte(VorgabeParentNode.ArtikelSuchen, "Finden")
        globalVorgabenNachlesen()
    End Sub

    ''' <summary>
    ''' Paints the cells of column index 1 silver in data rows. The header row has index -1 and is
    ''' skipped.
    ''' </summary>
    Private Sub grdArtikel_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs)
        If e.RowIndex >= 0 Then

            If e.ColumnIndex = 1 Then
                e.CellStyle.BackColor = System.Drawing.Color.Silver
            End If

        End If
    End Sub

    ''' <summary>
    ''' Leaving a filter field always marks a new search, but a search starts only when the main
    ''' search box holds text. Each filter field handler below follows this same pattern.
    ''' </summary>
    Private Sub PreisBis_Filter_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PreisBis_Filter.Leave
        m_NeuerSuchVorgang = True
        If UtilString.IsStringLeer(Suchbegriff.textInhalt) = False Then
            SucheStarten("", False, False)
        End If
    End Sub
    ''' <summary>
    ''' With an empty search box the changed filter is not applied until the next search runs.
    ''' </summary>
    Private Sub PreisVon_Filter_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PreisVon_Filter.Leave
        m_NeuerSuchVorgang = True
        If UtilString.IsStringLeer(Suchbegriff.textInhalt) = False Then
            SucheStarten("", False, False)
        End If
    End Sub 'PreisVon_Filter_Leave
    Private Sub Kurztext_Filter_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Kurztext_Filter.Leave
        m_NeuerSuchVorgang = True
        If UtilString.IsStringLeer(Suchbegriff.textInhalt) = False Then
            SucheStarten("", False, False)
        End If

    End Sub 'Kurztext_Filter_Leave

    Private Sub RabattGr_Filter_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles RabattGr_Filter.Leave
        m_NeuerSuchVorgang = True
        If UtilString.IsStringLeer(Suchbegriff.textInhalt) = False Then
            SucheStarten("", False, False)
        End If
    End Sub 'RabattGr_Filter_Leave

    Private Sub WarenGruppe_Filter_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles WarenGruppe_Filter.Leave
        m_NeuerSuchVorgang = True
        If UtilString.IsStringLeer(Suchbegriff.textInhalt) = False Then
            SucheStarten("", False, False)
        End If
    End Sub 'WarenGruppe_Filter_Leave
    Private Sub Matchcode_Filter_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Matchcode_Filter.Leave
        m_NeuerSuchVorgang = True
        If UtilString.IsStringLeer(Suchbegriff.textInhalt) = False Then
            SucheStarten("", False, False)
        End If
    End Sub 'Matchcode_Filter_Leave
    Private Sub Bestellnummer_Filter_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bestellnummer_Filter.Leave
        m_NeuerSuchVorgang = True
        If UtilString.IsStringLeer(Suchbegriff.textInhalt) = False Then
            SucheStarten("", False, False)
        End If
    End Sub 'Bestellnummer_Filter_Leave

    Private Sub ArtikelNummer_Filter_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ArtikelNummer_Filter.Leave
        m_NeuerSuchVorgang = True
        If UtilString.IsStringLeer(Suchbegriff.textInhalt) = False Then
            SucheStarten("", False, False)
        End If

    End Sub 'ArtikelNummer_Filter_Leave

    ''' <summary>
    ''' Unlike the other filters, the HKZ text is first copied into the shared HKZ field, so the
    ''' search started here uses it.
    ''' </summary>
    Private Sub Hkz_Filter_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles HKZ_Filter.Leave
        HKZ = HKZ_Filter.Text
        m_NeuerSuchVorgang = True

        If UtilString.IsStringLeer(Suchbegriff.textInhalt) = False Then
            SucheStarten("", False, False)
        End If
    End Sub 'Hkz_Filter_Leave
    ''' <summary>
    ''' Changes the quantity of the current transfer row, and only when MengeErhöhen is checked.
    ''' With MengePlus the row is ticked and its quantity goes up by one; with MengeMinus the
    ''' quantity goes down by one. With neither flag, the quantity and the OK tick are brought into
    ''' line: a ticked row with quantity 0 gets 1, and an unticked row with any other quantity gets
    ''' 0.
    ''' </summary>
    Private Sub MengeSetzen(Optional ByVal MengePlus As Boolean = False, Optional ByVal MengeMinus As Boolean = False)
        '************************************************************************************************************************
        '*  Hier wird die Zuzubestellende Menge geändert                                                                        *
        '************************************************************************************************************************
        If MengeErhöhen.Checked = False Then
            Exit Sub
        End If

        Dim iCurRow As Integer
        Dim bRowChanged As Boolean = False
        ' iCurRow is used only for this guard. The cell accesses below read CurrentRow.Index
        ' again.
        iCurRow = grdArtikelÜbernehmen.CurrentRow.Index
        If iCurRow < 0 Then Exit Sub

        If MengePlus = True Or MengeMinus = True Then
            If MengePlus = True Then
                ' An empty quantity cell counts as 0, so the first plus sets it to 1.
                grdArtikelÜbernehmen.Rows(grdArtikelÜbernehmen.CurrentRow.Index).Cells("OK").Value = True
                grdArtikelÜbernehmen.Rows(grdArtikelÜbernehmen.CurrentRow.Index).Cells("Menge").Value() = _
                    UtilDouble.NZ(grdArtikelÜbernehmen.Rows(grdArtikelÜbernehmen.CurrentRow.Index).Cells("Menge").Value, 0) + 1
            ElseIf MengeMinus = True Then

                ' Starting from 1, the quantity reaches 0 and the row is unticked below. Starting
                ' from 0, it becomes -1 and the tick is left as it was.
                grdArtikelÜbernehmen.Rows(grdArtikelÜbernehmen.CurrentRow.Index).Cells("Menge").Value() = _
                    UtilDouble.NZ(grdArtikelÜbernehmen.Rows(grdArtikelÜbernehmen.CurrentRow.Index).Cells("Menge").Value, 0) - 1

            End If
            bRowChanged = True
        Else
            If UtilDouble.NZ(grdArtikelÜbernehmen.Rows(grdArtikelÜbernehmen.CurrentRow.Index).Cells("Menge").Value) = 0 And
               UtilBool.NZ(grdArtikelÜbernehmen.Rows(grdArtikelÜbernehmen.CurrentRow.Index).Cells("OK").Value) = True Then
                grdArtikelÜbernehmen.Rows(grdArtikelÜbernehmen.CurrentRow.Index).Cells("Menge").Value() = 1
                bRowChanged = True
            End If
            If UtilDouble.NZ(grdArtikelÜbernehmen.Rows(grdArtikelÜbernehmen.CurrentRow.Index).Cells("Menge").Value) <> 0 And
               UtilBool.NZ(grdArtikelÜbernehmen.Rows(grdArtikelÜbernehmen.CurrentRow.Index).Cells("OK").Value) = False Then
                grdArtikelÜbernehmen.Rows(grdArtikelÜbernehmen.CurrentRow.Index).Cells("Menge").Value() = 0
                bRowChanged = True
            End If
        End If

        ' Any path that ends with quantity 0 clears the tick, for example Minus starting from 1.
        If grdArtikelÜbernehmen.Rows(grdArtikelÜbernehmen.CurrentRow.Index).Cells("Menge").Value = 0 Then
            grdArtikelÜbernehmen.Rows(grdArtikelÜbernehmen.CurrentRow.Index).Cells("OK").Value = False
        End If
        If bRowChanged = True Then
        End If


    End Sub
    ''' <summary>
    ''' Pending edits in the grid and its binding source are committed first, so a value still being
    ''' typed is included. The notes table is then handed to m_SqlRe_Notizen and its changes are
    ''' saved.
    ''' </summary>
    Private Sub NotizblockSpeichern()
        '************************************************************************************************************************
        '*  Hier wird der Notizblock gespeichert                                                                                *
        '************************************************************************************************************************
        grdNotizZettel.EndEdit()
        bsNotizen.EndEdit()
        m_SqlRe_Notizen.DataTable = m_dtNotizzettel
        m_SqlRe_Notizen.SaveChanges()
    End Sub

    Private Sub ArtikelUGSDatenSpeichern()
        '************************************************************************************************************************
        '*  Hier werden die Daten des Übernahmegrids gespeichert. Dies ist notwendig um die Daten festzuhalten, wenn ein Artikel*
        '*  selektiert wurde und NICHT ins Textfeld übernommen wurde.                                                           *
        '************************************************************************************************************************
        Me.grdArtikelÜbernehmen.Refresh()
        ' Ending the edits pushes values still held in the grid cells into m_dtArtikelUebernahme,
        ' so those rows show up as modified.
        Me.BS_ArtikelÜbernahme.EndEdit()
        Me.grdArtikelÜbernehmen.EndEdit()
        ' Only rows in the Modified state are written, each as its own update keyed by ProgID and
        ' ID. Menge is written from the Menge column and Uebernehmen from the OK column.
        For Each row As DataRow In m_dtArtikelUebernahme.Rows
            If row.RowState = DataRowState.Modified Then

                ' Single quotes in m_progId are doubled so the SQL string literal stays intact.
                Dim UpdArticelUGS As New SqlShortUpdate("ArtikelUGS", "ProgID='" & Replace(m_progId, "'", "''") & "' AND ID=" & row("ID"))
                Try
                    UpdArticelUGS.AddFeldWithValue("Menge", row("Menge"))
                    UpdArticelUGS.AddFeldWithValue("Uebernehmen", row("OK"))
                    UpdArticelUGS.Execute()
                Catch ex As Exception
                    ' If one row fails, its exception text is shown and the loop goes on with the
                    ' next row.
                    MsgBox(ex.ToString)

                End Try
            End If

        Next

    End Sub
    Private Sub grdArtikelÜbernehmen_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdArtikelÜbernehmen.CurrentCellDirtyStateChanged
        ' If the first selected row has OK equal to 0 (unticked), its quantity is set to 0 as
        ' well.
        If grdArtikelÜbernehmen.SelectedRows(0).Cells("OK").Value = 0 Then grdArtikelÜbernehmen.SelectedRows(0).Cells("Menge").Value = 0

    End Sub

    ''' <summary>
    ''' Builds the notes grid through a NotizZettel helper, passing the EK price setting and the
    ''' note header ID (0 when m_NotizKopfId is empty). The helper receives the grid, navigator,
    ''' binding source, table and m_SqlRe_Notizen that NotizblockSpeichern later uses to save.
    ''' </summary>
    Public Sub grdNotizZettelSetzen()
        Dim c As New ArtikelSuche
        c.EkPreiseAnzeigen = EkPreiseAnzeigen
        Dim obj = New NotizZettel(c) With {.KopfID = UtilInt.NZ(m_NotizKopfId, 0)}

        obj.grdNotizZettelSetzen(grdNotizZettel, bNavNotizzettel, bsNotizen, m_dtNotizzettel, m_SqlRe_Notizen)
    End Sub

    ''' <summary>
    ''' Reloads the transfer grid through a new search-window helper set up with the EK price
    ''' setting, handing over m_UgsID along with the grid and its bindings. The removal, move and
    ''' refresh actions below call it after changing ArtikelUGS.
    ''' </summary>
    Public Sub grdArtikelWarenkorbSetzen()
        Dim c As New ArtikelSuche
        c.EkPreiseAnzeigen = EkPreiseAnzeigen
        Dim Ucontrol As New ArtikelSuchFenster_Evrovan(c)

        Ucontrol.grdArtikelÜbernehmenSetzen(grdArtikelÜbernehmen, bNavArtikelÜbernahme, BS_ArtikelÜbernahme, m_dtArtikelUebernahme, m_UgsID)


    End Sub

    ''' <summary>
    ''' Runs a macro search. When ÜberBezeichnung is True, the macro comes from the selected value
    ''' of cboMakroNummer and its HKZ from a lookup in that combo's table. When it is False, the
    ''' macro is the text of cboMakroNummer_2 and the HKZ comes from its selected row. Either way,
    ''' the filters and search boxes are cleared and text search is switched off before SucheStarten
    ''' runs.
    ''' </summary>
    Private Sub NachMakrosSuchen(ByVal ÜberBezeichnung As Boolean)
        AsyncSuche = False
        ' The text search setting is saved here and restored after the Try block, so it is put
        ' back even when the search throws.
        Dim aTextSuche = globalVorgaben().ArtikelSuchenTextSuche
        Try
            If ÜberBezeichnung Then
                If UtilString.IsStringLeer(UtilString.NZ(cboMakroNummer.EvrovanJITSelectedValue)) = False Then
                    FilterInMaskeLöschen()
                    globalVorgaben().ArtikelSuchenTextSuche = False
                    VollTextSuchbegriff.Text = ""
                    Suchbegriff.Text = ""
                    m_MakroNummer = UtilString.NZ(cboMakroNummer.EvrovanJITSelectedValue)
                    ' Quotes in the macro number are doubled for the Select filter. If no row
                    ' matches, HKZ keeps its previous value.
                    Dim arr = cboMakroNummer.EvrovanJITDataTable.Select("Makronummer='" & Replace(UtilString.NZ(cboMakroNummer.EvrovanJITSelectedValue), "'", "''") & "'")
                    If arr IsNot Nothing AndAlso arr.Count > 0 Then
                        HKZ = UtilString.NZ(arr(0)("HKZ"))
                    End If
                    ' m_MakroSucheAktiv marks the run as a macro search.
                    ' NachSuchenImHauptFensterAusführen resets it afterwards.
                    m_MakroSucheAktiv = True
                    m_NeuerSuchVorgang = True
                    SucheStarten("", False, False)
                    MakroNummerLeermachen()
                End If

            Else
                If UtilString.IsStringLeer(UtilString.NZ(cboMakroNummer_2.Text)) = False Then

                    FilterInMaskeLöschen()
                    globalVorgaben().ArtikelSuchenTextSuche = False
                    VollTextSuchbegriff.Text = ""
                    Suchbegriff.Text = ""
                    m_MakroNummer = UtilString.NZ(cboMakroNummer_2.Text)
                    ' The HKZ is read from the row at SelectedIndex in SourceDataTable. Any
                    ' exception from this lookup or from the search goes to the message box below.
                    HKZ = UtilString.NZ(cboMakroNummer_2.SourceDataTable.Rows(cboMakroNummer_2.SelectedIndex)("HKZ"))
                    m_MakroSucheAktiv = True
                    m_NeuerSuchVorgang = True
                    SucheStarten("", False, False)
                    MakroNummerLeermachen()


                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        globalVorgaben().ArtikelSuchenTextSuche = aTextSuche
    End Sub
    ''' <summary>
    ''' Each view button stores its mask mode and asks for an empty form start, then SubFormSetzen
    ''' rebuilds the sub form.
    ''' </summary>
    Private Sub btnAnsicht_Spalten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnsicht_Spalten.Click
        m_Maskenmodus = Quatero.Artikel.Daten.Artikel_GlobalVar.MaskenModus.Spaltenansicht
        m_MitLeeremFormStart = True
        SubFormSetzen()

    End Sub
    Private Sub btnAnsicht_Liste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnsicht_Liste.Click

        m_Maskenmodus = Quatero.Artikel.Daten.Artikel_GlobalVar.MaskenModus.Listenansicht
        m_MitLeeremFormStart = True
        SubFormSetzen()

    End Sub
    Private Sub btnAnsicht_Einzel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnsicht_Einzel.Click

        m_Maskenmodus = Quatero.Artikel.Daten.Artikel_GlobalVar.MaskenModus.Einzelanzeige
        m_MitLeeremFormStart = True
        SubFormSetzen()

    End Sub

    ''' <summary>
    ''' Unticks the transfer row with ID m_UgsID in ArtikelUGS and reloads the grid. If no UGS ID is
    ''' set, nothing happens. m_UgsID is filled by grdArtikel_WerteLesen.
    ''' </summary>
    Private Sub ArtikelAusUgsEntfernen()
        If UtilInt.NumLeer(m_UgsID) = False Then

            SqlConnector.RunSql("Update ArtikelUGS SEt Uebernehmen=0 WHERE ID=" & m_UgsID)
            grdArtikelWarenkorbSetzen()

        End If
    End Sub
    Protected Sub popUp_ArtikelAusUGSEntfernen_click(ByVal sender As Object, ByVal e As EventArgs)

        ArtikelAusUgsEntfernen()


    End Sub
    Protected Sub popUp_ArtikelAnzeigen_Click(ByVal sender As Object, ByVal e As EventArgs)

    End Sub
    ''' <summary>
    ''' Ticks every ArtikelUGS row of the current program ID with quantity 1, then calls
    ''' SucheStarten with its second argument True.
    ''' </summary>
    Protected Sub popUp_AlleAuswählen_Click(ByVal sender As Object, ByVal e As EventArgs)

        Dim sqlstr As String
        Dim [Global] As New Globals
        sqlstr = "UPDATE ArtikelUGS SET Uebernehmen=1, Menge=1 " &
                 "WHERE ArtikelUGS.ProgID='" & Replace([Global].ProgID, "'", "''") & "'"
        SqlConnector.RunSql(sqlstr)
        SucheStarten("", True, False)
    End Sub
    ''' <summary>
    ''' Does the reverse of the previous handler: it unticks all rows of the program ID and sets
    ''' their quantity to 0.
    ''' </summary>
    Protected Sub popUp_KeinenAuswählen_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim sqlstr As String
        Dim [Global] As New Globals
        sqlstr = "UPDATE ArtikelUGS SET Uebernehmen=0, Menge=0 " &
                 "WHERE ArtikelUGS.ProgID='" & Replace([Global].ProgID, "'", "''") & "'"
        SqlConnector.RunSql(sqlstr)
        SucheStarten("", True, False)
    End Sub
    Protected Sub popUp_Übernehmen_Elemente_Hoch_Click(ByVal sender As Object, ByVal e As EventArgs)

        ZeilenVerschieben("Hoch")
    End Sub
    Protected Sub popUp_Übernehmen_Elemente_Runter_Click(ByVal sender As Object, ByVal e As EventArgs)

        ZeilenVerschieben("Runter")
    End Sub
    Protected Sub popUp_SuchenAnzeigeAkt_Click(ByVal sender As Object, ByVal e As EventArgs)

        grdArtikelWarenkorbSetzen()
    End Sub

    ''' <summary>
    ''' Moves the selected transfer row up ("Hoch") or down ("Runter") through the search-window
    ''' helper, which needs the current m_Sortierung. Afterwards the grid is reloaded and the values
    ''' of the selected row are read again into the shared fields.
    ''' </summary>
    Private Sub ZeilenVerschieben(ByVal Richtung As String, Optional ByVal EinfügenAuf As Integer = 0)
        'nur das zweite Grid verschiebbar

        If UtilInt.NumLeer(m_Sortierung) = False AndAlso grdArtikelÜbernehmen.RowCount > 0 AndAlso grdArtikelÜbernehmen.SelectedRows.Count <> 0 Then


            Dim Suche As New ArtikelSuche
            Dim obj = New ArtikelSuchFenster_Evrovan(Suche) With {.Sortierung = m_Sortierung}
            'Sortierung und Angezeigter Warenkorb sind aktuell
            obj.grdWarenkorb_Verschieben(Richtung, grdArtikelÜbernehmen, EinfügenAuf)
            grdArtikelWarenkorbSetzen()
            grdArtikel_WerteLesen()
        Else
            EvrovanMsgBox.Show("Es wurde keine Makro oder Zeile selektiert",
                         EvrovanMsgBoxStyle.Information)
        End If
    End Sub

    Private Sub nudMakroMulti_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudMakroMulti.ValueChanged
        ' Convert.ToInt32 rounds the spinner's decimal value to the nearest integer, with ties
        ' going to the even number; for example, 2.5 becomes 2.
        m_MakroMengenMulti = Convert.ToInt32(nudMakroMulti.Value)


    End Sub

    ''' <summary>
    ''' Typing in the HKZ filter updates the shared HKZ and rebuilds the drop-downs, but does not
    ''' start a search. The search runs when the field is left, in Hkz_Filter_Leave.
    ''' </summary>
    Private Sub HKZ_Filter_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles HKZ_Filter.TextWurdeGeaendert

        HKZ = HKZ_Filter.Text
        m_NeuerSuchVorgang = True
        DropDownsSetzen(True)

    End Sub

    Private Sub cboArtikelWebFirmen_TextWurdeGeaendert(ByVal sender As Object, ByVal e As EventArgs) Handles cboArtikelWebFirmen.TextWurdeGeaendert

        ' A changed web company selection recalculates the deep link ID.
        DeepLinkIdSetzen()

    End Sub

    ''' <summary>
    ''' Copies the first selected transfer row into the shared fields: Kurztext becomes the internet
    ''' search term, and Bestellnr, ID, HKZ and Sortierung are stored. The ID is used by
    ''' ArtikelAusUgsEntfernen and the sort value by ZeilenVerschieben. A row must be selected
    ''' before this is called.
    ''' </summary>
    Private Sub grdArtikel_WerteLesen()

        m_InternetSuchBegriff = grdArtikelÜbernehmen.SelectedRows(0).Cells("Kurztext").Value
        m_SuchBestellnummer = grdArtikelÜbernehmen.SelectedRows(0).Cells("Bestellnr").Value
        m_UgsID = CInt(grdArtikelÜbernehmen.SelectedRows(0).Cells("ID").Value)
        'New 2018-03-12
        m_GridHKZ = UtilString.NZ(grdArtikelÜbernehmen.SelectedRows(0).Cells("HKZ").Value)
        m_Sortierung = UtilInt.NZ(grdArtikelÜbernehmen.SelectedRows(0).Cells("Sortierung").Value)

    End Sub
End Class
