' Lets the user browse article macros in one grid and their element lines in a second grid, create
' a macro, edit per-line properties, batch-delete ranges and print macro lists. The constructor
' sets BeimLaden to True and fills the combos and print defaults. The Shown event clears
' BeimLaden, and only after that does entering a macro row reload the element grid. Each line's
' property checkboxes map to bits of one integer, which is written to ArtikelMakros together with
' its text form. Option Compare Text makes every string comparison here case-insensitive,
' including the macro-number check in grdMakro_RowEnter.
Option Compare Text

Imports System.Windows.Forms
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Controls
Imports Quatero.Basis.Forms
Imports quatero.Druckengine


Partial Public Class Artikel_MakroBearbeiten
    Inherits EvrovanForm

    ''' <summary>
    ''' Ansehen, Bearbeiten and Anlegen take the implicit values 0, 1 and 2, while Nichtdefiniert is
    ''' set apart at 99.
    ''' </summary>
    Public Enum MakroStatus
        Ansehen
        Bearbeiten
        Anlegen
        Nichtdefiniert = 99
    End Enum

    Dim ElementeBearbeitungsStatus As MakroStatus = MakroStatus.Ansehen
    ''' <summary>
    ''' Separate from ElementeBearbeitungsStatus: this one tracks the macro header. It goes from
    ''' Anlegen to Bearbeiten once the header is written, and Escape in the number box also sets it
    ''' to Bearbeiten.
    ''' </summary>
    Dim MakroBearbeitungsStatus As MakroStatus = MakroStatus.Ansehen
    Dim m_MakroFormCtrls As New Artikel_FormularControls.MakroControlls

    ''' <summary>
    ''' Set to True as soon as header creation is attempted, before it is known whether
    ''' MakroKopfSchreiben succeeded.
    ''' </summary>
    Dim NeuAngelegt As Boolean = False


    ''' <summary>
    ''' Number of the macro whose elements were last loaded. Because of Option Compare Text, "m1"
    ''' and "M1" count as the same macro and cause no reload.
    ''' </summary>
    Dim MerkeMarkroNummer As String = ""

    ''' <summary>
    ''' Without the Kalkulation_Prüfen right, purchase-price printing is unchecked and locked, so
    ''' ListenDrucken then passes False for it.
    ''' </summary>
    Private Sub EkBerechtigung_Makro()

        If Not ZugriffRecht.Berechtigt(ZugriffRecht.ZurgriffsRechtTyp.Kalkulation_Prüfen) Then
            chkEkDrucken.Checked = False
            grpEkPreise.Enabled = False
        Else
            grpEkPreise.Enabled = True
        End If
    End Sub


    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()


        ' Stays True until Shown, so RowEnter events raised while the grids fill do not reload the
        ' element grid.
        BeimLaden = True
        ControlsNichtSperren()

        Dim AF As New Artikel_FormularControls
        AF.HändlerComboSetzen(VonHKZ, True)
        MakroDropSetzen()
        FelderEinAusBlenden("Stapellöschen", False)
        Call MakroComboLaden()
        ' Print defaults are a multiplier of 1 and an hourly rate of 0.
        Me.tbxMulti.EvrovanText = 1
        Me.tbxStundenSatz.EvrovanText = 0
        grpVK.SetSelectedValue(1)

        FormVorlage.evrovanDatenpfad = App.ProgPfad.DatenPfad
        FormVorlage.evrovanLokalerPfad = App.ProgPfad.LokalerPfad
        ' Falls back to template 1 when the global default is null.
        FormVorlage.evrovanVorlageNr = UtilInt.NZ(VorgabenVerwalten.globalVorgaben.Artikel_MakroFormularVorlage, 1)
        grpAusgabeArt.SetSelectedValue(1)
        FormVorlageSetzen()

        ' Runs after the defaults are set, so a missing right overrides the checkbox state.
        EkBerechtigung_Makro()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
    End Sub


    ''' <summary>
    ''' Checks the template first, then picks the Access routine by output type: 1 is the detail
    ''' print and 2 the short print. Any other value prints nothing and shows no message. Both
    ''' receive the same arguments, with the macro range, multiplier and hourly rate passed as raw
    ''' text.
    ''' </summary>
    Private Sub ListenDrucken(ByVal Preview As Boolean)
        Dim Aktion As String = ""

        Try

            If UtilInt.NumLeer(FormVorlage.evrovanVorlageNr) Then
                EvrovanMsgBox.Show("Es wurde keine Vorlage gewählt - Druckausgabe nicht möglich")
                FormVorlage.Focus()
                Exit Sub
            End If
            Select Case grpAusgabeArt.GetSelectedValue

                Case 1

                    ' Vorschau calling
                    App.AccessApplication.Run("Artikel_MakroDetailDruck", Preview, UtilInt.NZ(FormVorlage.evrovanVorlageNr, 0), cboVonMakro.Text, cboBisMakro.Text, chkEkDrucken.Checked, tbxMulti.Text,
                    tbxStundenSatz.Text, grpVK.GetSelectedValue, False)
                Case 2

                    ' Vorschau calling
                    App.AccessApplication.Run("Artikel_MakroKurzDruck", Preview, UtilInt.NZ(FormVorlage.evrovanVorlageNr, 0), cboVonMakro.Text, cboBisMakro.Text, chkEkDrucken.Checked, tbxMulti.Text,
                    tbxStundenSatz.Text, grpVK.GetSelectedValue, False)

            End Select
        Catch ex As Exception
            ' Any exception is shown as its full text and not raised further.
            MsgBox(ex.ToString)
        End Try


    End Sub


#Region "Verwaltung der Makros und Drucken"


    ''' <summary>
    ''' Re-enables every option first so limits from an earlier position type do not persist, then
    ''' applies the limits for the checked type. Paket_Ende clears and locks all package options and
    ''' forces Normal.
    ''' </summary>
    Private Sub Steuerung_AnzeigeInit()

        Normal.Enabled = True
        Alternativ.Enabled = True
        Eventual.Enabled = True
        chk_pauschal.Enabled = True
        chk_OhneEinzelArtikel.Enabled = True
        chk_EinzelpreiseDrucken.Enabled = True
        grpPositionsArt.Enabled = True

        If Position.Checked Then
            chk_OhneEinzelArtikel.Checked = False
            chk_OhneEinzelArtikel.Enabled = False
            chk_EinzelpreiseDrucken.Enabled = False
        ElseIf Paket_Anfang.Checked Then
            chk_pauschal.Checked = False
            chk_pauschal.Enabled = False


        ElseIf Paket_Ende.Checked Then


            chk_OhneEinzelArtikel.Checked = False
            chk_OhneEinzelArtikel.Enabled = False
            chk_EinzelpreiseDrucken.Checked = False
            chk_EinzelpreiseDrucken.Enabled = False
            chk_pauschal.Checked = False
            chk_pauschal.Enabled = False
            Normal.Checked = True
            grpPositionsArt.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Runs on Leave rather than on a checked change, so the limits apply when focus leaves one of
    ''' the three position-type buttons.
    ''' </summary>
    Private Sub Position_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Paket_Anfang.Leave, Position.Leave, Paket_Ende.Leave
        Steuerung_AnzeigeInit()
    End Sub

    ''' <summary>
    ''' Hiding single articles unchecks and locks single-price printing, and turning it off only
    ''' unlocks it again without re-checking it.
    ''' </summary>
    Private Sub chk_OhneEinzelArtikel_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_OhneEinzelArtikel.CheckedChanged

        If chk_OhneEinzelArtikel.Checked Then
            chk_EinzelpreiseDrucken.Checked = False
            chk_EinzelpreiseDrucken.Enabled = False
        Else
            chk_EinzelpreiseDrucken.Enabled = True
        End If

    End Sub

#Region "Verwaltung der Makros Detail schreiben"

    Private Sub EigenschaftenSetzen()
        ' Uses the same argument that btnSteuerung_Click passes when the element grid is not
        ' collapsed.
        grdMakroElemente.Height = grdHöheBerechnen_Elemente(True)

    End Sub


    Private Sub Eigenschaften_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        EigenschaftenSetzen()


    End Sub

    ''' <summary>
    ''' Decodes the bit flags in m_VKZ into checkboxes: 1 Paket_Ende, 2 OhneEinzelArtikel, 4
    ''' Paket_Anfang, 8 Eventual, 16 Alternativ, 32 pauschal, 64 LangText, 128 Ignorieren, 256
    ''' EinzelpreiseDrucken, 512 Fix, 1024 OhneBerechnung. An empty value becomes 0, which leaves
    ''' all of them unchecked.
    ''' </summary>
    Private Sub EigenschaftenInFormAnzeigen()
        ' Wert übernehmen und im Form anzeigen
        If UtilInt.NumLeer(m_VKZ) Then m_VKZ = 0

        ' Example: m_VKZ = 261 = 256 + 4 + 1 checks Paket_Anfang, Paket_Ende and
        ' EinzelpreiseDrucken.
        Paket_Anfang.Checked = (m_VKZ And 4) <> 0
        Paket_Ende.Checked = (m_VKZ And 1) <> 0
        chk_EinzelpreiseDrucken.Checked = (m_VKZ And 256) <> 0
        chk_Fix.Checked = (m_VKZ And 512) <> 0
        chk_OhneBerechnung.Checked = (m_VKZ And 1024) <> 0
        chk_OhneEinzelArtikel.Checked = (m_VKZ And 2) <> 0
        Alternativ.Checked = (m_VKZ And 16) <> 0
        Eventual.Checked = (m_VKZ And 8) <> 0
        chk_pauschal.Checked = (m_VKZ And 32) <> 0
        chk_LangText.Checked = (m_VKZ And 64) <> 0
        chk_Ignorieren.Checked = (m_VKZ And 128) <> 0

    End Sub

    Private Sub EigenschaftenInGridSchreiben()
        'Eigenschaften in den Werten speichern
        Dim VKZ As Integer


        ' CInt(True) is -1 in VB, so Math.Abs turns each checked box into 1 before it is weighted.
        ' Example: Paket_Anfang plus Alternativ gives 4 + 16 = 20, and EigenschaftenInFormAnzeigen
        ' reads the same bits back.
        VKZ = Math.Abs(CInt(Paket_Anfang.Checked)) * 4 + Math.Abs(CInt(Paket_Ende.Checked)) * 1 +
         Math.Abs(CInt(chk_EinzelpreiseDrucken.Checked)) * 256 + Math.Abs(CInt(chk_Fix.Checked)) * 512 +
          Math.Abs(CInt(chk_OhneBerechnung.Checked)) * 1024 + Math.Abs(CInt(chk_OhneEinzelArtikel.Checked)) * 2 +
         Math.Abs(CInt(Alternativ.Checked)) * 16 + Math.Abs(CInt(Eventual.Checked)) * 8 +
          Math.Abs(CInt(chk_pauschal.Checked)) * 32 + Math.Abs(CInt(chk_LangText.Checked)) * 64 +
          Math.Abs(CInt(chk_Ignorieren.Checked)) * 128
        Dim EigenschaftenText As String = evrovanProjektauftrag.KennungStringAufbauen(VKZ)

        ' Saves only when a line number is set. Otherwise nothing is written and no message
        ' appears.
        If Not UtilInt.NumLeer(m_ZeilenNummer) Then

            ' The row is identified by HKZ, MakroNummer and ZeilenNummer. Single quotes in the
            ' text values are doubled for SQL literals, while the line number is appended unquoted
            ' as a number.
            Call Artikel.Daten.Artikel_SqlConnector.SqlConnector.RunSql("Update ArtikelMakros SET " & _
                                                                        " VKZ_String='" & Replace(EigenschaftenText, "'", "''") & "', " & _
                                                                        "VKZ=" & VKZ & " WHERE " & _
                                                                        "HKZ='" & Replace(m_MakroHKZ, "'", "''") & "' AND MakroNummer='" & _
                                                                        Replace(m_MakroNummer, "'", "''") & "' AND ZeilenNummer=" & m_ZeilenNummer)
            ' Reloads the macro grid so the new flags are shown.
            grdMakroSetzen()
        End If

    End Sub

    Private Sub EigenschaftenSpeichern_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EigenschaftenSpeichern.Click
        EigenschaftenInGridSchreiben()
        grdMakroElemente.Height = grdHöheBerechnen_Elemente(False)


    End Sub

#End Region

    Private Sub grdMakro_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdMakro.RowEnter
        ' Member values are refreshed on every row entry, but the element grid reloads only after
        ' loading has finished and the macro number has changed.
        MakroMeberVarSetzen()

        If Not BeimLaden Then
            If Not MerkeMarkroNummer = m_MakroNummer Then
                grdMakroElementeSetzen(False)
                MerkeMarkroNummer = m_MakroNummer
            End If

        End If
        Debug.Print("grdMakro_RowEnter")
    End Sub


    Private Sub EigeneAnzeigen_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles EigeneAnzeigen.CheckedChanged, AlleAnzeigen.CheckedChanged
        ' Both radio buttons share this handler, and the grid is reloaded with whichever filter is
        ' checked.
        If AlleAnzeigen.Checked Then MakroDatenAnzeigen = Artikel_FormularControls.MakroControlls.enumAnzeige.Alle
        If EigeneAnzeigen.Checked Then MakroDatenAnzeigen = Artikel_FormularControls.MakroControlls.enumAnzeige.Eigene
        Call grdMakroSetzen()
    End Sub

    Private Sub grdMakro_CellLeave(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles grdMakro.CellLeave
        ' To fill the Text Boxes in case of progamatically edit  problem, otherwise no effect
        If grdMakro.Columns(e.ColumnIndex).Name = "Bezeichnung01" Then
            ' EndEdit commits a pending cell edit so that Value holds the typed text before it is
            ' copied, and NZ turns a null cell into an empty string.
            grdMakro.EndEdit()
            Neu_Bez01.Text = UtilString.NZ(grdMakro.Rows(e.RowIndex).Cells("Bezeichnung01").Value)
        End If
        If grdMakro.Columns(e.ColumnIndex).Name = "Bezeichnung02" Then
            grdMakro.EndEdit()
            Neu_Bez02.Text = UtilString.NZ(grdMakro.Rows(e.RowIndex).Cells("Bezeichnung02").Value)
        End If

    End Sub
    Private Sub Artikel_MakroBearbeiten_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Debug.Print("Shown")
        ' From here on, RowEnter may reload the element grid.
        BeimLaden = False
    End Sub
#End Region
    Private Sub btnRauf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRauf.Click
        ' ZeilenVerschieben gets the direction as the literal "Hoch" or "Runter".
        Call ZeilenVerschieben("Hoch")
    End Sub

    Private Sub btnRunter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRunter.Click
        Call ZeilenVerschieben("Runter")
    End Sub

#Region "Eigenschaft Makro"

    ''' <summary>
    ''' Toggles the element grid height, and when it is not collapsed it also applies the properties
    ''' layout.
    ''' </summary>
    Private Sub btnSteuerung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSteuerung.Click

        If grdIsEingeklappt() Then
            grdMakroElemente.Height = grdHöheBerechnen_Elemente(False)
        Else
            grdMakroElemente.Height = grdHöheBerechnen_Elemente(True)
            EigenschaftenSetzen()
        End If

    End Sub

    Private Sub VonHKZ_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VonHKZ.SelectedIndexChanged
        Call MakroDropSetzen()
    End Sub


    Private Sub btnLöschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLöschen.Click
        ' Deletes the from/to number range for the selected HKZ, then refreshes the drop-downs so
        ' deleted numbers disappear.
        Call MakroLöschen(VonHKZ.Text, cboVonMakroNummer.Text, cboBisMakroNummer.Text)
        Call MakroDropSetzen()
    End Sub

    Private Sub btnLöschenAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLöschenAbbrechen.Click
        ' Restores the macro grid height and hides the batch-delete fields without deleting
        ' anything.
        grdMakro.Height = grdHöheBerechnen(False)
        FelderEinAusBlenden("Stapellöschen", False)
    End Sub

    Private Sub Neu_MakroNummer_TextDurchEingabeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles Neu_MakroNummer.TextDurchEingabeGeaendert


        ' In Anlegen mode, the first non-empty typed number writes the header. On success the
        ' state becomes Bearbeiten so later keystrokes do not write again. On failure it stays
        ' Anlegen, so the next change tries again.
        If MakroBearbeitungsStatus = MakroStatus.Anlegen Then
            If Not UtilString.IsStringLeer(Neu_MakroNummer.Text) Then
                NeuAngelegt = True
                If MakroKopfSchreiben() Then
                    MakroBearbeitungsStatus = MakroStatus.Bearbeiten
                Else
                    Call EvrovanMsgBox.Show("Das Makro konnte nicht angelegt werden")
                End If

            End If
        End If
    End Sub

    Private Sub Neu_MakroNummer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Neu_MakroNummer.KeyUp
        ' Escape discards the new number and both descriptions, leaves create mode and returns
        ' focus to the macro grid.
        If e.KeyCode = Keys.Escape Or e.KeyCode = Keys.Escape Then
            Neu_MakroNummer.Text = ""
            Neu_Bez01.Text = ""
            Neu_Bez02.Text = ""

            MakroBearbeitungsStatus = MakroStatus.Bearbeiten
            MakroBearbeitungsStatusSetzen(False)
            grdMakro.Focus()

        End If
    End Sub

#End Region

#Region "Drucken"

    Private Sub chkDatail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDatail.CheckedChanged
        ' Both list-type checkboxes reselect the print template.
        FormVorlageSetzen()
    End Sub

    Private Sub chk_Kurzliste_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Kurzliste.CheckedChanged
        FormVorlageSetzen()
    End Sub

    Private Sub btnVorschau_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVorschau.Click
        ListenDrucken(True)
    End Sub

    Private Sub btnDrucken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDrucken.Click
        ListenDrucken(False)
    End Sub

    Private Sub Tab_Drucken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tab.Click
        ' Reloads the macro combos on each tab click, so the print range reflects macros that were
        ' created or deleted.
        Call MakroComboLaden()

    End Sub


#End Region



End Class
