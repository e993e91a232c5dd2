' Shows the calendar sync settings held by tpGKalenderAbgleichProvider and lets the user edit
' them. The constructor fills the combo boxes before Load runs. Load then copies the provider's
' current values into the controls, and FormClosing writes them back only when
' VorgabeFormSaveValues is true. A 100 ms timer polls the Shift key to show or hide the button
' that removes the account links. The text sub-form on one tab is created only when that tab is
' selected.
Imports System.Windows.Forms
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.IxmeTo
Imports Quatero.Controls
Imports Quatero.Terminplaner.Allgemein

Public Class tpGKalenderKonfiguration
    Inherits VorgabeForm

    ''' <summary>
    ''' LoadFormular must run here, before Load, because Load sets SelectedValue on combo boxes
    ''' whose DataSource and ValueMember must already be bound.
    ''' </summary>
    Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        'Form Daten Synchronisieren
        LoadFormular()
    End Sub


    Private Sub tpGKalenderKonfiguration_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        EvrovanFormAutoBackColorEnabled = True

        'Radiofelder Setzen
        grpGleichZeitTerminänderung.SetSelectedValue(CInt(tpGKalenderAbgleichProvider.Abgleich_BeidseitigeÄnderungOption))

        grpGelöschteTermine.SetSelectedValue(CInt(tpGKalenderAbgleichProvider.Abgleich_LöschSätzeOption))

        'Abgleich Vorgaben
        cmbStandardTerminart.SelectedValue = tpGKalenderAbgleichProvider.Abgleich_StandardTerminart
        chkTerminartInTitel.Checked = tpGKalenderAbgleichProvider.Abgleich_TerminartInTitel
        chkErinnerungAktiv.Checked = tpGKalenderAbgleichProvider.Abgleich_ErinnerungenÜbertragen
        cmbHistorieTage.SelectedValue = tpGKalenderAbgleichProvider.Abgleich_HistorieTageSpeichern

        ' The same call runs in chkAutoSyncAktivierbar_CheckedChanged, so the controls grouped
        ' under "LokalAutoSync" start out matching the checkbox and follow later changes.
        FelderEnabledSetzen("LokalAutoSync", chkAutoSyncAktivierbar.Checked)

        IntervallFelderVisibleSetzen()
        AddHandler _Timer.Tick, AddressOf Timer_Tick
        _Timer.Interval = 100
        _Timer.Start()
    End Sub

    Private Sub tpGKalenderKonfiguration_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If VorgabeFormSaveValues Then
            'Datensatz Speichern
            tpGKalenderAbgleichProvider.Abgleich_BeidseitigeÄnderungOption = CType(grpGleichZeitTerminänderung.GetSelectedValue(), tpGKalenderAbgleichProvider.BeidseitigeÄnderungOption)
            tpGKalenderAbgleichProvider.Abgleich_LöschSätzeOption = CType(grpGelöschteTermine.GetSelectedValue(), tpGKalenderAbgleichProvider.LöschSätzeOption)
            tpGKalenderAbgleichProvider.Abgleich_StandardTerminart = UtilInt.NZ(cmbStandardTerminart.SelectedValue)
            tpGKalenderAbgleichProvider.Abgleich_TerminartInTitel = chkTerminartInTitel.Checked
            tpGKalenderAbgleichProvider.Abgleich_ErinnerungenÜbertragen = chkErinnerungAktiv.Checked
            tpGKalenderAbgleichProvider.Abgleich_HistorieTageSpeichern = CInt(cmbHistorieTage.SelectedValue)

            ' The sub-form exists only if its tab was opened, so the reference is cleared only in
            ' that case.
            If Not SubFormTermintext.SubForm Is Nothing Then SubFormTermintext.SubForm = Nothing
        End If

        ' The timer is stopped whether or not values were saved. Any exception is only printed to
        ' debug output, so closing still goes ahead.
        Try
            _Timer.Stop()
        Catch ex As Exception
            Debug.Print("tpGKalenderKonfiguration_FormClosing: " & ex.Message)
        End Try
    End Sub

    Private Sub LoadFormular()
        'Terminarten Combobox Fühllen
        cmbStandardTerminart.DataSource = tpConnect.SqlConnector.GetData("SELECT pm_Projekte.ProjektID, pm_Projekte.Bezeichnung FROM pm_Projekte WHERE (((pm_Projekte.Bezeichnung)<>'Alle')) ORDER BY pm_Projekte.Bezeichnung")
        cmbStandardTerminart.DisplayMember = "Bezeichnung"
        cmbStandardTerminart.ValueMember = "ProjektID"
        cmbStandardTerminart.DropDownWidth = 200

        'Historie Tage Füllen
        cmbHistorieTage.DataSource = ComboBoxWert.GetComboBoxDataTable("1;1 Tag;2;2 Tage;3;3 Tage;4;4 Tage;5;5 Tage;6;6 Tage;7;7 Tage;10;10 Tage")
        cmbHistorieTage.DisplayMember = "Display"
        cmbHistorieTage.ValueMember = "Value"

        'Intervall
        Dim dtIntervall As DataTable = ComboBoxWert.GetComboBoxDataTable("1;1 Minuten;2;2 Minuten;5;5 Minuten;10;10 Minuten;15;15 Minuten;30;30 Minuten;60;60 Minuten;120;2 Stunden;240;4 Stunden;360;6 Stunden")
        Dim iVorgabeInRegistry = tpGKalenderAbgleichProvider.Abgleich_AutoSyncIntervallMinuten
        Dim bFound As Boolean
        ' The first column holds the interval value, which is compared with the stored minutes.
        For Each dr As DataRow In dtIntervall.Rows
            If UtilInt.NZ(dr(0)) = iVorgabeInRegistry Then
                bFound = True
                Exit For
            End If
        Next
        If bFound = False Then
            ' A stored interval of 45 matches no row, so a row (45, "45 Minuten") is appended and
            ' the combo box can still show it.
            dtIntervall.Rows.Add(iVorgabeInRegistry, iVorgabeInRegistry & " Minuten")
        End If
        cmbKalGoogleIntervall.DataSource = dtIntervall
        cmbKalGoogleIntervall.DisplayMember = "Display"
        cmbKalGoogleIntervall.ValueMember = "Value"
    End Sub

    Private Sub chkKalenderAkt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkKalenderAkt.CheckedChanged
        IntervallFelderVisibleSetzen()
    End Sub

    ''' <summary>
    ''' Called from Load and from chkKalenderAkt_CheckedChanged, so the info labels and the interval
    ''' combo are visible only while the checkbox is checked.
    ''' </summary>
    Private Sub IntervallFelderVisibleSetzen()
        lblIntervallInfo1.Visible = chkKalenderAkt.Checked
        lblIntervallInfo2.Visible = chkKalenderAkt.Checked
        cmbKalenderAktInterval.Visible = chkKalenderAkt.Checked
    End Sub

    Private Sub chkAutoSyncAktivierbar_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAutoSyncAktivierbar.CheckedChanged
        FelderEnabledSetzen("LokalAutoSync", chkAutoSyncAktivierbar.Checked)
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        If TabControl1.SelectedTab.Name = TabIndividuellerText.Name Then
            ' The sub-form is created once, on the first visit to the tab. Later visits reuse it
            ' until closing clears it.
            If SubFormTermintext.SubForm Is Nothing Then
                SubFormTermintext.SubForm = New tpVorgabeGoogleText()
            End If
        End If
    End Sub

    Private _Timer As New Timer
    ''' <summary>
    ''' Runs every 100 ms, so the removal button appears only while Shift is held and hides again on
    ''' release.
    ''' </summary>
    Private Sub Timer_Tick()
        If UtilDienst.IsShiftPressed() = True Then
            btnGoogleKontoEntfernen.Visible = True
        Else
            btnGoogleKontoEntfernen.Visible = False
        End If
    End Sub

    Private Sub btnGoogleKontoEntfernen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGoogleKontoEntfernen.Click

        Dim res As EvrovanMsgBoxResult = EvrovanMsgBox.Show("Sind Sie sicher das Sie alle Verknüpfungen zu den Google Terminen und Kalendern entfernen möchten?", EvrovanMsgBoxStyle.ButtonYesNo, "Entfernen", "Abbrechen", "Google Konto Verknüpfung entfernen")
        ' The links are removed only on Yes. Cancelling leaves everything unchanged.
        If res = EvrovanMsgBoxResult.EvrovanYes Then
            tpGKalenderAbgleichProvider.GoogleKontoVerknüpfungEntfernen()

        End If
    End Sub
End Class
