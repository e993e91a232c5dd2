' Runs the article search window: it copies the search term, the filter fields and several session
' flags into the result form, starts the search, and reports the elapsed time and search level in
' the info bar. It also manages two grids. The takeover grid holds ArtikelUGS rows with a quantity
' and an OK flag; edits are written back per row, and whole-list updates trigger a grid refresh
' without a new search. The notepad grid is saved through its own SQL helper. Callers set flags
' such as m_NeuerSuchVorgang, m_MakroNummer and m_HKZ before calling SucheStarten, which reads
' them and then clears the one-shot ones. Because of Option Compare Text, string comparisons in
' this file, such as Ebene <> "0", ignore case.
Option Compare Text

Imports Quatero.Artikel.ArtikelSuche
Imports System.Data.SqlClient

Imports System
Imports System.Data
Imports System.Data.Common
Imports System.Drawing
Imports System.Windows.Forms

Imports Microsoft.VisualBasic
Imports Quatero.Basis
Imports Quatero.Controls
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.IxmeTo

Partial Public Class Artikel_Suchen
    Inherits EvrovanForm


    'Global für dieseKlasse (bzw. Artikelsuchfenster)


#Region "Suchen"
    ''' <summary>
    ''' Every input the result form needs is pushed as a property before StartSuche, so any new
    ''' filter field must be added here or the search will ignore it. FreierSqlCode is passed
    ''' through unchanged. ArtikelGridRefreshOhneSuche is True only for calls that want the grid
    ''' redisplayed without a new search.
    ''' </summary>
    Private Sub SucheStarten(Optional FreierSqlCode As String = "", Optional ArtikelGridRefreshOhneSuche As Boolean = False)
        Me.Cursor = Cursors.WaitCursor


        Dim dtSuchStart As Date = Now
        'Finden auf Maskenebene

        Dim MaxArtikelTemp As Integer
        ' DoEvents lets the status text and wait cursor repaint before the search blocks the UI
        ' thread.
        InfoLeisteSetzen("Suche läuft ... ")
        Application.DoEvents()


        'Makros beschleunigen 

        If Not IsStringLeer(m_MakroNummer) Then
            ' Macro searches raise the row cap to 1000 for this search only; the block after
            ' StartSuche writes MaxArtikelTemp back into MaxArtikelInGrid.
            MaxArtikelTemp = MaxArtikelInGrid
            MaxArtikelInGrid = 1000
        End If

        ' With sales figures on, the current cap is saved so the same restore step applies. If a
        ' macro is also active, the cap saved here is the raised one.
        If chkMitVkZahlen.Checked Then
            MaxArtikelTemp = MaxArtikelInGrid
        End If

        m_CurrentSuchErgebnisForm.SuchIndex = m_Suchindex
        m_CurrentSuchErgebnisForm.DatenAufEinmalBereitstellen = m_DatenAufEinmalBereitstellen
        m_CurrentSuchErgebnisForm.EkPreiseAnzeigen = EkPreiseAnzeigen
        ' The stock location falls back to 0 when no Lager entry is selected.
        m_CurrentSuchErgebnisForm.Lager = UtilInt.NZ(Lager.SelectedValue, 0)

        'Weil wir oben Selected Values nutzen

        m_CurrentSuchErgebnisForm.HKZ = UtilString.NZ(m_HKZ)
        m_CurrentSuchErgebnisForm.NeuerSuchvorgang = Me.m_NeuerSuchVorgang
        m_CurrentSuchErgebnisForm.SucheZurück = m_ArtikelZurück
        ' An empty m_HKZ means the search covers all dealers.
        m_CurrentSuchErgebnisForm.AlleHändler = IsStringLeer(m_HKZ)
        m_CurrentSuchErgebnisForm.Suchbegriff = Suchbegriff.textInhalt
        m_CurrentSuchErgebnisForm.MakroNummer = m_MakroNummer
        ' For a macro search this is the temporary value of 1000 set above.
        m_CurrentSuchErgebnisForm.MaxAnzahlArtikel = MaxArtikelInGrid       'Temporär,schnellere Abwicklung
        m_CurrentSuchErgebnisForm.ErgebnisFiltern = Me.m_ErgebnisFiltern
        m_CurrentSuchErgebnisForm.MakroMengenMulti = m_MakroMengenMulti         'Beim Übernehmen von Makros per Schalter
        m_CurrentSuchErgebnisForm.FreierSqlCode = FreierSqlCode
        m_CurrentSuchErgebnisForm.HKZ_Filter = UtilString.NZ(HKZ_Filter.Text)
        m_CurrentSuchErgebnisForm.ArtikelNummer_Filter = UtilString.NZ(ArtikelNummer_Filter.Text)
        m_CurrentSuchErgebnisForm.BestellNummer_Filter = UtilString.NZ(Bestellnummer_Filter.Text)
        m_CurrentSuchErgebnisForm.PreisBis_Filter = UtilDouble.NZ(PreisBis_Filter.Text)
        m_CurrentSuchErgebnisForm.Kurztext_Filter = UtilString.NZ(Kurztext_Filter.Text)
        m_CurrentSuchErgebnisForm.Matchcode_Filter = UtilString.NZ(Matchcode_Filter.Text)
        m_CurrentSuchErgebnisForm.RabattGr_Filter = UtilString.NZ(RabattGr_Filter.Text)
        m_CurrentSuchErgebnisForm.PreisVon_Filter = UtilDouble.NZ(PreisVon_Filter.Text)
        m_CurrentSuchErgebnisForm.WarenGruppe_Filter = UtilString.NZ(WarenGruppe_Filter.Text)
        m_CurrentSuchErgebnisForm.ArtikelGridRefreshOhneSuche = ArtikelGridRefreshOhneSuche
        m_CurrentSuchErgebnisForm.Verkauft_Filter = UtilBool.NZ(chkNurVerkaufte.Checked)
        m_CurrentSuchErgebnisForm.Bestand_Filter = UtilBool.NZ(chkNurBestand.Checked)
        m_CurrentSuchErgebnisForm.EkVon_Filter = UtilDouble.NZ(EKVon_Filter.Text)
        m_CurrentSuchErgebnisForm.EKBis_Filter = UtilDouble.NZ(EkBis_Filter.Text)
        m_CurrentSuchErgebnisForm.WhereBedingung = UtilString.NZ(m_WhereBedingung)
        m_CurrentSuchErgebnisForm.VkZahlenAnzeigen = UtilBool.NZ(chkMitVkZahlen.Checked)

        ' The sales date range is read from the Zeitraum control, once for the start and once for
        ' the end.
        m_CurrentSuchErgebnisForm.VonVkDatum = UtilDate.NZ(Zeitraum.GetEingrenzung.Von)
        m_CurrentSuchErgebnisForm.BisVkDatum = UtilDate.NZ(Zeitraum.GetEingrenzung.Bis)

        ' The flags cleared below apply only to the search started here; the next call starts from
        ' the cleared values unless a caller sets them again.
        m_CurrentSuchErgebnisForm.StartSuche()
        m_ErgebnisFiltern = False
        m_MakroSucheAktiv = False
        Me.Cursor = Cursors.Default
        m_ArtikelZurück = False

        If Not IsStringLeer(m_MakroNummer) Or chkMitVkZahlen.Checked Then   'Makroparameter wieder zurücksetzen
            MaxArtikelInGrid = MaxArtikelTemp
        End If

        ' Ebene is untyped, so the comparison with "0" is done as text. A nonzero level is shown
        ' as "Ebene n von 5".
        Dim Ebene
        Ebene = m_CurrentSuchErgebnisForm.SuchEbeneAusGridlesen
        If Ebene <> "0" Then
            InfoLeisteSetzen("Suche beendet in " & DateDiff(DateInterval.Second, dtSuchStart, Now) & " Sekunden." & "Suche in Ebene " & m_CurrentSuchErgebnisForm.SuchEbeneAusGridlesen & " von 5")
        Else
            InfoLeisteSetzen("Suche beendet in " & DateDiff(DateInterval.Second, dtSuchStart, Now) & " Sekunden.")
        End If
        ' The hint dialog comes after the status text is set, so the elapsed time shown does not
        ' include the time the user spends reading it.
        EvrovanMsgBox.Show("Sollte Ihr gesuchter Artikel nicht angezeigt worden sein, klicken Sie bitte einfach rechts neben dem Suchfeld auf den Schalter mit dem Pfeil nach unten", EvrovanMsgBoxStyle.PictureInformation, "Heinweis zur Suche", "", "Artikel_Suchen", "SuchenHinweis")
        ' Later filter changes that do not set this flag again are passed to the result form as
        ' continuations of the same search.
        m_NeuerSuchVorgang = False
    End Sub

    ''' <summary>
    ''' Skipped while m_BeimLaden is set, so filling the controls during loading cannot fire a
    ''' search. Clearing the macro number and the combo text makes a free-text search run without
    ''' macro restrictions. The dealer comes from the HKZ filter box.
    ''' </summary>
    Private Sub NachArtikelSuchen()
        'Artikel auf Maskenebene suchen
        If Not m_BeimLaden Then
            'Suchparameter erstellen


            m_MakroSucheAktiv = False
            m_NeuerSuchVorgang = True
            m_MakroNummer = ""

            m_HKZ = UtilString.NZ(HKZ_Filter.Text, "")
            cboMakroNummer.Text = ""
            SucheStarten()

        End If
    End Sub


    ''' <summary>
    ''' An empty Info shows the prompt for a search term. Whenever m_WhereBedingung is set, a note
    ''' is appended that not all articles are searched, regardless of which text came first.
    ''' </summary>
    Sub InfoLeisteSetzen(Optional ByVal Info As String = "")
        If IsStringLeer(Info) Then
            InfoLeiste.Text = "Bitte geben Sie den Suchbegriff ein"
        Else
            InfoLeiste.Text = Info
        End If

        If Not IsStringLeer(m_WhereBedingung) Then
            InfoLeiste.Text = InfoLeiste.Text & "  -   Es werden nicht alle Artikel durchsucht, da eine externe Bedingung (z.B. durch Mareon) angeben wurde"
        End If
    End Sub

#Region "AktivateControls"

    ''' <summary>
    ''' Enter and Tab both start a new search; Escape only clears the term and does not search.
    ''' </summary>
    Private Sub SuchBegriff_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Suchbegriff.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            m_NeuerSuchVorgang = True
            NachArtikelSuchen()
        ElseIf e.KeyCode = Keys.Escape Then
            Suchbegriff.Text = ""
        End If
    End Sub


    ''' <summary>
    ''' Global defaults are re-read right after the settings dialog, so changed search settings take
    ''' effect without reopening the window.
    ''' </summary>
    Private Sub Einstellungen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Einstellungen.Click
        VorgabeApp.OpenVorgabewerte(VorgabeParentNode.Artikel, "Finden", True, Nothing, VorgabeBaumConfigFile.VorgabeBaumConfigStandard)
        VorgabenVerwalten.globalVorgabenNachlesen()
    End Sub

    ''' <summary>
    ''' RowIndex is -1 for header cells, which are skipped, so only data cells in column index 1 are
    ''' painted silver.
    ''' </summary>
    Private Sub grdArtikel_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs)
        If e.RowIndex < 0 Then Exit Sub

        If e.ColumnIndex = 1 Then
            e.CellStyle.BackColor = Color.Silver
        End If
    End Sub

    ''' <summary>
    ''' Each filter box follows the same pattern on Leave: mark a new search, but re-run it only if
    ''' a search term is already entered, so tabbing through filters on an empty form does not
    ''' search.
    ''' </summary>
    Private Sub PreisBis_Filter_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PreisBis_Filter.Leave
        m_NeuerSuchVorgang = True
        If Not IsStringLeer(Suchbegriff.textInhalt) Then
            SucheStarten()
        End If
    End Sub

    Private Sub PreisVon_Filter_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PreisVon_Filter.Leave
        m_NeuerSuchVorgang = True
        If Not IsStringLeer(Suchbegriff.textInhalt) Then
            SucheStarten()
        End If
    End Sub

    Private Sub Kurztext_Filter_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Kurztext_Filter.Leave
        m_NeuerSuchVorgang = True
        If Not IsStringLeer(Suchbegriff.textInhalt) Then
            SucheStarten()
        End If
    End Sub

    Private Sub RabattGr_Filter_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles RabattGr_Filter.Leave
        m_NeuerSuchVorgang = True
        If Not IsStringLeer(Suchbegriff.textInhalt) Then
            SucheStarten()
        End If
    End Sub

    Private Sub WarenGruppe_Filter_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles WarenGruppe_Filter.Leave
        m_NeuerSuchVorgang = True
        If Not IsStringLeer(Suchbegriff.textInhalt) Then
            SucheStarten()
        End If
    End Sub

    Private Sub Matchcode_Filter_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Matchcode_Filter.Leave
        m_NeuerSuchVorgang = True
        If Not IsStringLeer(Suchbegriff.textInhalt) Then
            SucheStarten()
        End If
    End Sub

    Private Sub Bestellnummer_Filter_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bestellnummer_Filter.Leave
        m_NeuerSuchVorgang = True
        If Not IsStringLeer(Suchbegriff.textInhalt) Then
            SucheStarten()
        End If
    End Sub

    Private Sub ArtikelNummer_Filter_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ArtikelNummer_Filter.Leave
        m_NeuerSuchVorgang = True
        If Not IsStringLeer(Suchbegriff.textInhalt) Then
            SucheStarten()
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Unlike the other filters, the dealer text is first copied into m_HKZ, because SucheStarten
    ''' reads m_HKZ for both HKZ and AlleHändler.
    ''' </summary>
    Private Sub Hkz_Filter_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles HKZ_Filter.Leave
        m_HKZ = HKZ_Filter.Text
        m_NeuerSuchVorgang = True
        If Not IsStringLeer(Suchbegriff.textInhalt) Then
            SucheStarten()
        End If
    End Sub
#End Region

#Region "Grid Artikelübernahme"

    ''' <summary>
    ''' Does nothing unless MengeErhöhen is checked. With MengePlus or MengeMinus, the quantity of
    ''' the current row is changed by one. Otherwise, quantity and OK flag are brought into line.
    ''' The final check turns OK off whenever the quantity ends at 0.
    ''' </summary>
    Private Sub MengeSetzen(Optional ByVal MengePlus As Boolean = False, Optional ByVal MengeMinus As Boolean = False)
        Dim CurrentRowIndex As Integer
        Dim Veraendert As Boolean
        If MengeErhöhen.Checked = False Then Exit Sub
        Veraendert = False
        CurrentRowIndex = grdArtikelÜbernehmen.CurrentRow.Index
        If CurrentRowIndex < 0 Then Exit Sub

        If MengePlus Or MengeMinus Then 'Pfeiltasten, die den Sender als Parameter mit übergeben
            If MengePlus Then
                ' Incrementing also ticks OK, so a row that is counted up is marked for takeover.
                ' For example, Menge 0 with OK off becomes Menge 1 with OK on.
                grdArtikelÜbernehmen.Rows(grdArtikelÜbernehmen.CurrentRow.Index).Cells("OK").Value = True
                grdArtikelÜbernehmen.Rows(grdArtikelÜbernehmen.CurrentRow.Index).Cells("Menge").Value = grdArtikelÜbernehmen.Rows(grdArtikelÜbernehmen.CurrentRow.Index).Cells("Menge").Value + 1

            ElseIf MengeMinus Then
                ' There is no lower bound here. Menge 0 minus one gives -1, and the zero check
                ' below then leaves OK as it was.
                grdArtikelÜbernehmen.Rows(grdArtikelÜbernehmen.CurrentRow.Index).Cells("Menge").Value = grdArtikelÜbernehmen.Rows(grdArtikelÜbernehmen.CurrentRow.Index).Cells("Menge").Value - 1

            End If
            Veraendert = True
        Else            'Ok- Button oder Einstellungen übernehmen
            'Einstellungen  übernehmen 
            If UtilDouble.NZ(grdArtikelÜbernehmen.Rows(grdArtikelÜbernehmen.CurrentRow.Index).Cells("Menge").Value) = 0 And UtilBool.NZ(grdArtikelÜbernehmen.Rows(grdArtikelÜbernehmen.CurrentRow.Index).Cells("OK").Value) Then
                grdArtikelÜbernehmen.Rows(grdArtikelÜbernehmen.CurrentRow.Index).Cells("Menge").Value = 1
                Veraendert = True
            ElseIf UtilDouble.NZ(grdArtikelÜbernehmen.Rows(grdArtikelÜbernehmen.CurrentRow.Index).Cells("Menge").Value) <> 0 And Not UtilBool.NZ(grdArtikelÜbernehmen.Rows(grdArtikelÜbernehmen.CurrentRow.Index).Cells("OK").Value) Then
                grdArtikelÜbernehmen.Rows(grdArtikelÜbernehmen.CurrentRow.Index).Cells("Menge").Value = 0
                Veraendert = True
            End If
        End If


        ' Wenn die Menge auf 0 steht, die Checkbox von Uebernehmen ausschalten
        If grdArtikelÜbernehmen.Rows(grdArtikelÜbernehmen.CurrentRow.Index).Cells("Menge").Value = 0 Then
            grdArtikelÜbernehmen.Rows(grdArtikelÜbernehmen.CurrentRow.Index).Cells("OK").Value = False
        End If
    End Sub

#End Region

#Region "Grid Notizzettel"


    ''' <summary>
    ''' Pending edits are committed first in the grid and then in the binding source, so the cell
    ''' being edited reaches m_dtNotizzettel before SaveChanges writes it.
    ''' </summary>
    Private Sub NotizblockSpeichern()
        grdNotizZettel.EndEdit()
        bsNotizen.EndEdit()
        m_SqlRe_Notizen.DataTable = Me.m_dtNotizzettel
        m_SqlRe_Notizen.SaveChanges()

    End Sub
    ''' <summary>
    ''' Edits are committed before the loop so the last changed cell has RowState Modified. Only
    ''' modified rows are written, one UPDATE each, keyed by ProgID and row ID, with single quotes
    ''' in ProgID doubled. An error shows a message box, and the loop carries on with the next row.
    ''' </summary>
    Private Sub ArtikelUGSDatenSpeichern()
        'Beim Anklicken des ToolStripButtons bNavArtikelÜbernahme.real = Austragen von Artikeln in der Datenbank

        grdArtikelÜbernehmen.Refresh()
        BS_ArtikelÜbernahme.EndEdit()
        grdArtikelÜbernehmen.EndEdit()

        For Each Zeile As DataRow In m_dtArtikelUebernahme.Rows
            If Zeile.RowState = DataRowState.Modified Then
                Dim up As New SqlShortUpdate("ArtikelUGS", "ProgID='" & Replace(Me.m_progId, "'", "''") & "' AND ID=" & Zeile("ID"))

                Try
                    up.AddFeldWithValue("Menge", Zeile("Menge"))
                    up.AddFeldWithValue("Uebernehmen", Zeile("OK"))
                    up.Execute()
                Catch ex As Exception
                    MsgBox(ex.ToString)

                End Try
            End If
        Next

    End Sub

    ''' <summary>
    ''' When OK on the first selected row compares equal to 0 (unticked), its quantity is reset to 0
    ''' to match MengeSetzen's rule.
    ''' </summary>
    Private Sub grdArtikelÜbernehmen_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdArtikelÜbernehmen.CurrentCellDirtyStateChanged

        If grdArtikelÜbernehmen.SelectedRows(0).Cells("OK").Value = 0 Then
            grdArtikelÜbernehmen.SelectedRows(0).Cells("Menge").Value = 0
        End If

    End Sub

    ''' <summary>
    ''' The notepad helper is built around an ArtikelSuche carrying the EK price setting, and it
    ''' binds the grid, navigator, binding source, table and SQL helper together. KopfID falls back
    ''' to 0 when m_NotizKopfId is empty.
    ''' </summary>
    Sub grdNotizZettelSetzen()
        Dim BasisGrid As New Artikel.ArtikelSuche
        BasisGrid.EkPreiseAnzeigen = Me.EkPreiseAnzeigen
        Dim Notizzettel As New ArtikelSuchFenster_Evrovan.NotizZettel(BasisGrid)
        Notizzettel.KopfID = UtilInt.NZ(m_NotizKopfId, 0)

        Notizzettel.grdNotizZettelSetzen(grdNotizZettel, bNavNotizzettel, bsNotizen, m_dtNotizzettel, m_SqlRe_Notizen)

    End Sub

    ''' <summary>
    ''' Rebinds the takeover grid from scratch. It is called again after rows are removed or
    ''' reordered so the grid reflects the database.
    ''' </summary>
    Sub grdArtikelWarenkorbSetzen()
        Dim BasisGrid As New Artikel.ArtikelSuche
        BasisGrid.EkPreiseAnzeigen = Me.EkPreiseAnzeigen
        Dim ArtikelSuchFenster As New ArtikelSuchFenster_Evrovan(BasisGrid)

        ArtikelSuchFenster.grdArtikelÜbernehmenSetzen(grdArtikelÜbernehmen, bNavArtikelÜbernahme, BS_ArtikelÜbernahme, m_dtArtikelUebernahme, m_UgsID)

    End Sub
#End Region

#Region "ArtikelUbernehmenTabRegister"
    ''' <summary>
    ''' Filters in the mask are cleared first so the macro result is not narrowed by leftover filter
    ''' text. The dealer for the macro is read from the combo's source row at SelectedIndex, so the
    ''' selection must correspond to the entered text.
    ''' </summary>
    Private Sub NachMakrosSuchen()
        If Not IsStringLeer(UtilString.NZ(cboMakroNummer.Text)) Then
            'Parameter setzen

            FilterInMaskeLöschen()
            m_MakroNummer = UtilString.NZ(cboMakroNummer.Text)
            m_HKZ = UtilString.NZ(cboMakroNummer.SourceDataTable.Rows(cboMakroNummer.SelectedIndex)("HKZ"))
            m_MakroSucheAktiv = True
            m_NeuerSuchVorgang = True
            SucheStarten()
        End If

    End Sub

    Private Sub cboMakroNummer_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMakroNummer.SelectionChangeCommitted
        NachMakrosSuchen()
    End Sub

#Region "Ansicht wechseln"
    ''' <summary>
    ''' Each view button sets the mask mode, asks for an empty form start, and lets SubFormSetzen
    ''' rebuild the result sub-form in that mode.
    ''' </summary>
    Private Sub btnAnsicht_Spalten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnsicht_Spalten.Click
        m_Maskenmodus = Artikel_GlobalVar.MaskenModus.Spalten
        m_MitLeeremFormStart = True
        SubFormSetzen()

    End Sub

    Private Sub btnAnsicht_Liste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnsicht_Liste.Click
        m_Maskenmodus = Artikel_GlobalVar.MaskenModus.Liste
        m_MitLeeremFormStart = True
        SubFormSetzen()
    End Sub

#End Region

#Region "Ans Projekt senden"

    Private Sub btnAnsicht_Einzel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnsicht_Einzel.Click
        m_Maskenmodus = Artikel_GlobalVar.MaskenModus.Einzel
        m_MitLeeremFormStart = True
        SubFormSetzen()

    End Sub
    ''' <summary>
    ''' Needs the ID taken from the selected takeover row. Only Uebernehmen is cleared and Menge is
    ''' left as is; the grid is then reloaded.
    ''' </summary>
    Private Sub ArtikelAusUgsEntfernen()
        If Not UtilInt.NumLeer(m_UgsID) Then
            ' rausnehmen
            DatenHandling_Tools.SqlConnector.RunSql("Update ArtikelUGS SEt Uebernehmen=0 WHERE ID=" & m_UgsID)
            grdArtikelWarenkorbSetzen()
        End If
    End Sub

#End Region

#Region "UserControls"
#Region "GridMenu im grdUebernehmen"


    Protected Sub popUp_ArtikelAusUGSEntfernen_click(ByVal sender As Object, ByVal e As System.EventArgs)
        ArtikelAusUgsEntfernen()

    End Sub

    Protected Sub popUp_ArtikelAnzeigen_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub


    ''' <summary>
    ''' Marks every ArtikelUGS row of the program ID from Basis.Globals with quantity 1. The search
    ''' is then re-run with ArtikelGridRefreshOhneSuche so the grid only redisplays.
    ''' </summary>
    Protected Sub popUp_AlleAuswählen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim g As New Basis.Globals
        Dim u As String = "UPDATE ArtikelUGS SET Uebernehmen=1, Menge=1 WHERE ArtikelUGS.ProgID='" & Replace(g.ProgID, "'", "''") & "'"
        DatenHandling_Tools.SqlConnector.RunSql(u)
        SucheStarten(, True)

    End Sub

    ''' <summary>
    ''' Counterpart of select all: quantity and takeover flag are both set to 0 for the same program
    ''' ID.
    ''' </summary>
    Protected Sub popUp_KeinenAuswählen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim g As New Basis.Globals
        Dim u As String = "UPDATE ArtikelUGS SET Uebernehmen=0, Menge=0 WHERE ArtikelUGS.ProgID='" & Replace(g.ProgID, "'", "''") & "'"
        DatenHandling_Tools.SqlConnector.RunSql(u)
        SucheStarten(, True)

    End Sub

    Protected Sub popUp_Übernehmen_Elemente_Hoch_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ZeilenVerschieben("Hoch")
    End Sub

    Protected Sub popUp_Übernehmen_Elemente_Runter_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ZeilenVerschieben("Runter")

    End Sub

    Protected Sub popUp_SuchenAnzeigeAkt_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        grdArtikelWarenkorbSetzen()
    End Sub

#End Region

    ''' <summary>
    ''' A move needs a sort position, which is read from the selected row by grdArtikel_WerteLesen,
    ''' plus at least one row and a selection. After the helper moves the row, the grid is rebound
    ''' and the selected row is re-read so m_Sortierung matches the new position for the next move.
    ''' </summary>
    Private Sub ZeilenVerschieben(ByVal Richtung As String, Optional ByVal EinfügenAuf As Integer = 0)
        Dim EignungKriterien As Boolean
        If UtilInt.NumLeer(m_Sortierung) OrElse grdArtikelÜbernehmen.RowCount <= 0 OrElse _
                grdArtikelÜbernehmen.SelectedRows.Count = 0 Then
            'Keine Artikel im Grid
            EignungKriterien = False
        Else
            EignungKriterien = True
        End If

        If EignungKriterien Then
            Dim BasisGrid As New Artikel.ArtikelSuche
            Dim ArtikelSuchFenster As New ArtikelSuchFenster_Evrovan(BasisGrid)
            ArtikelSuchFenster.Sortierung = m_Sortierung
            ArtikelSuchFenster.grdWarenkorb_Verschieben(Richtung, grdArtikelÜbernehmen, EinfügenAuf)
            grdArtikelWarenkorbSetzen()
            grdArtikel_WerteLesen()

        Else
            EvrovanMsgBox.Show("Es wurde keine Makro oder Zeile selektiert", EvrovanMsgBoxStyle.ButtonOKOnly)

        End If

    End Sub

    ''' <summary>
    ''' Convert.ToInt32 on a Decimal rounds to the nearest even integer, so 2.5 becomes 2 and 3.5
    ''' becomes 4.
    ''' </summary>
    Private Sub nudMakroMulti_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudMakroMulti.ValueChanged
        m_MakroMengenMulti = Convert.ToInt32(nudMakroMulti.Value)

    End Sub
#End Region
#End Region

#Region "Events der Suchmaske"
    ''' <summary>
    ''' The dealer is stored from the text right away, and the dependent dropdowns are refilled.
    ''' </summary>
    Private Sub HKZ_Filter_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles HKZ_Filter.TextWurdeGeaendert
        'Bei ComboBoxen, wo das SelectedItem als Inhalt genutzt wird wie im Fall HKZ, den Wert hier setzen
        m_HKZ = HKZ_Filter.Text
        DropDownsSetzen(True)

    End Sub

    ''' <summary>
    ''' A change of web company recomputes the deep link ID.
    ''' </summary>
    Private Sub cboArtikelWebFirmen_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboArtikelWebFirmen.TextWurdeGeaendert
        DeepLinkIdSetzen()
    End Sub
#End Region

#Region "AuslesenDerGridWerteInProperties"

    ''' <summary>
    ''' Reads the first selected takeover row into fields used for internet search, removal by ID
    ''' and row moves. Sortierung falls back to 0 and HKZ to an empty value when the cell is null.
    ''' </summary>
    Private Sub grdArtikel_WerteLesen()
        m_InternetSuchBegriff = grdArtikelÜbernehmen.SelectedRows(0).Cells("Kurztext").Value
        m_SuchBestellnummer = grdArtikelÜbernehmen.SelectedRows(0).Cells("Bestellnr").Value

        m_UgsID = grdArtikelÜbernehmen.SelectedRows(0).Cells("ID").Value
        m_GridHKZ = UtilString.NZ(grdArtikelÜbernehmen.SelectedRows(0).Cells("HKZ").Value)
        m_Sortierung = UtilInt.NZ(grdArtikelÜbernehmen.SelectedRows(0).Cells("Sortierung").Value)

    End Sub
#End Region

End Class
