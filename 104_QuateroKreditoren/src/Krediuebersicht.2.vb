' This code builds and drives a form for browsing invoices from suppliers. The constructor picks
' the grid filter from its arguments, from a shared field or from the registry, and the Load
' handler then fills the grid through ShowData. Selecting a grid row loads that invoice's details,
' but only after CheckDatensatzLeave allows leaving the current record. Closing the form stores
' the active filter in the shared field and in the registry, so a later instance opened without
' arguments starts from the same view. While a new record is being created (Anlegen), the date and
' voucher number inputs are checked as they are entered.
Imports Quatero.Basis.Datenbank
Imports quatero.Basis.Vorgaben
Imports Quatero.Basis.Datentypen
Imports Quatero.Kreditoren.Allgemein
Imports Quatero.Basis.Forms

Partial Public Class Krediuebersicht
    Inherits Quatero.Basis.Forms.EvrovanForm

    Public Sub New()
        ' Passing Nothing for both numbers sends the constructor down the path that restores the
        ' last used filter.
        MyClass.New(Nothing, Nothing)
    End Sub

    Public Sub New(ByVal RechNr As String, ByVal LiefNr As String)
        InitializeComponent()

        m_RechNr = RechNr
        m_LiefNr = LiefNr
        ' The fuzzy-search flag defaults to True and is used both when building a filter from the
        ' search text and when building the menu entry.
        m_UngenaueSuche = Basis.Registry.RegistryBool.GetSetting(Basis.Registry.RegistrySection.KrediVerwaltung, "KrediUebersicht_UngenaueSuche", True)

        Me.EvrovanFormMouseDownOption.MouseDownEvent = AddressOf Me.Control_MouseDown
        ' The search box is excluded from Enter-tabbing, so Enter in txtSuchBegriff is left to
        ' txtSuchBegriff_KeyDown, which starts the search.
        Me.EvrovanFormTabWithEnterExcludeControls.Add(txtSuchBegriff)

        'Alles was im ReadOnly Modus nicht enabled wird hier lassen!
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(txtSuchBegriff)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(FormHolderDetails)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(btnMenue)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(btnSuchMakros)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(btnAnlegen)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(btnAnlegenKey)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(btnFunktionen)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(btnFunktionen2)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(btnKostenBuchen)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(txtName1)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(txtName2)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(txtStraße)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(txtOrt)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(txtBank)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(txtBankKontoNr)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(txtBLZ)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(txtIBAN)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(txtBIC)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(grpBetraege)

        ' The form is loaded before m_Filter is chosen; the filter is applied only later, when the
        ' Load event calls ShowData.
        LoadFormular()

        ' With no invoice or supplier given, a filter already held by s_Filter takes precedence;
        ' otherwise the stored view option decides: 1 means open invoices, 2 means the filter
        ' saved at the last close, and any other value means Nothing, which stands for all
        ' invoices.
        If RechNr Is Nothing And LiefNr Is Nothing Then
            If s_Filter Is Nothing Then
                Dim Setting As Integer
                Setting = Basis.Registry.RegistryInt.GetSetting(Basis.Registry.RegistrySection.KrediVerwaltung, "KrediVerw_UebersichtAnsichtOption", 1)
                If Setting = 1 Then
                    'offene Rechnungen
                    m_Filter = New KrediGetOPFilter(KrediRechArt.offen)
                ElseIf Setting = 2 Then
                    ' This reads back the object written in Krediuebersicht_FormClosed under the
                    ' same key; the default is Nothing, which falls back to all invoices.
                    m_Filter = Basis.Registry.RegistryObject.GetSetting(Basis.Registry.RegistrySection.KrediVerwaltung, "KrediGetOPFilterNeu", GetType(KrediGetOPFilter), Nothing)
                Else
                    'alle Rechnungen
                    m_Filter = Nothing
                End If
            Else
                ' s_Filter is assigned when a form closes, so it carries the last view to the next
                ' instance.
                m_Filter = s_Filter
            End If
        Else
            ' With either number given, the filter targets the single invoice RechNr, and the
            ' supplier row for LiefNr is preselected.
            m_Filter = New KrediGetOPFilter()
            m_Filter.CreateSuchBegriffSpezRech(RechNr)

            SelectSpezLiefNrInGrid(LiefNr)
        End If
    End Sub

    ''' <summary>
    ''' The form starts in view mode; the date and voucher number checks below act only in Anlegen
    ''' mode.
    ''' </summary>
    Private m_Status As KrediuebersichtStatus = KrediuebersichtStatus.Ansehen
    Private m_LastRechDatum As Date = Date.Today
    Private m_LastValutaDatum As Date = Date.Today
    Private m_LastLiefNr As String = ""

    Private Init As Boolean = True

#Region " Steuerung "
    Private Sub Krediuebersicht_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ShowData()
    End Sub

    ''' <summary>
    ''' The pending record is checked first, and the filter is then saved both in memory and in the
    ''' registry for the constructor to restore.
    ''' </summary>
    Private Sub Krediuebersicht_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        CheckDatensatzLeave()
        s_Filter = m_Filter

        Basis.Registry.RegistryObject.SaveSetting(Basis.Registry.RegistrySection.KrediVerwaltung, "KrediGetOPFilterNeu", m_Filter)
    End Sub

    Private Sub btnMenue_Click(sender As Object, e As System.EventArgs) Handles btnMenue.Click
        Dim popUp As New Basis.Forms.PopUp(Me)
        popUp.AddItem("Offene Rechnungen", AddressOf popUp_MenueOffeneRech_Click)
        popUp.AddItem("Bezahlte Rechnungen", AddressOf popUp_MenueBezahlteRech_Click)
        popUp.AddItem("Alle Rechnungen", AddressOf popUp_MenueAlleRech_Click)
        popUp.AddItemSeperator()
        ' The fuzzy-search entry gets the extra "Auswahl" argument only while m_UngenaueSuche is
        ' True.
        If m_UngenaueSuche Then
            popUp.AddItem("Ungenaue Suche", "Auswahl", AddressOf popUp_UngenaueSuche_Click)
        Else
            popUp.AddItem("Ungenaue Suche", AddressOf popUp_UngenaueSuche_Click)
        End If
        popUp.Show()
    End Sub

    Private Sub btnSuchMakros_Click(sender As Object, e As System.EventArgs) Handles btnSuchMakros.Click
        ' ShowData is handed to the dialog as a callback, so the grid can be refreshed from inside
        ' it.
        Dim Suchmakros As New FiBu.Suchmakros(FiBu.Suchmakros.SuchmakrosAnsicht.Kreditoren, AddressOf ShowData)
        Suchmakros.ShowDialog()
    End Sub

    Private Sub txtSuchBegriff_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtSuchBegriff.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter replaces whatever filter was active, including one chosen from the menu, with
            ' a search for the typed text.
            m_Filter = New KrediGetOPFilter(Me.txtSuchBegriff.Text, m_UngenaueSuche)
            ShowData()
        End If
    End Sub

    Private Sub grdOPs_SelectionChanged(sender As Object, e As System.EventArgs) Handles grdOPs.SelectionChanged
        If grdOPs.SelectedRows Is Nothing Then Exit Sub
        If grdOPs.SelectedRows.Count <= 0 Then Exit Sub
        ' If the current record may not be left, the details stay as they are, even though the
        ' grid selection has already moved.
        If CheckDatensatzLeave() = False Then Exit Sub
        ' Only the first selected row is used; its RechNr and LiefNr are kept in m_SelRechNr and
        ' m_SelLiefNr.
        m_SelRechNr = grdOPs.SelectedRows(0).Cells("RechNr").Value
        m_SelLiefNr = grdOPs.SelectedRows(0).Cells("LiefNr").Value
        ShowDetails(m_SelRechNr, m_SelLiefNr, False)
    End Sub

    Private Sub grdBuchungen_CellPainting(sender As Object, e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles grdBuchungen.CellPainting
        If ((e.ColumnIndex = grdBuchungen.Columns("Betrag").Index) OrElse e.ColumnIndex = grdBuchungen.Columns("S/H").Index) Then
            ' When the cell is empty, NZ returns "H", so such rows keep their normal color; only
            ' "S" rows turn red.
            If e.RowIndex >= 0 Then 'Column-Header nicht färben
                If (UtilString.NZ(grdBuchungen.Item("S/H", e.RowIndex).Value, "H") = "S") Then
                    e.CellStyle.ForeColor = Color.Red
                    e.CellStyle.SelectionForeColor = Color.Red
                End If
            End If
        End If

        ' A cell holding the NOKONTO placeholder is cleared, which changes the cell's value and
        ' not just how it is drawn.
        If e.ColumnIndex = grdBuchungen.Columns("FiBu Konto").Index And e.RowIndex >= 0 Then
            If (UtilString.NZ(grdBuchungen.Item("FiBu Konto", e.RowIndex).Value) = FiBu.FiBuKonten.NOKONTO) Then
                grdBuchungen.Item("FiBu Konto", e.RowIndex).Value = ""
            End If
        End If
    End Sub

#End Region

#Region " LiedeferantNr "
    Private Sub txtLiefNr_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtLiefNr.KeyDown
        If e.KeyCode = Keys.F5 Then
            LieferantSuchen()
        End If
    End Sub

    Private Sub txtLiefNr_TextDurchEingabeGeaendert(sender As Object, e As System.EventArgs) Handles txtLiefNr.TextDurchEingabeGeaendert
        ' The flag blocks re-entry in case SetLieferant changes txtLiefNr and raises this event
        ' again.
        If _LiefNrGeändertRunning Then Exit Sub
        _LiefNrGeändertRunning = True
        SetLieferant(True)
        _LiefNrGeändertRunning = False
    End Sub
#End Region

#Region " Datum prüfen "

    Private Function DatumPrüfen(ByVal EingabeDatum As Date) As Date
        ' Example: an entered date of 15.03.3012 becomes 15.03 of the current year, and a message
        ' tells the user about the change.
        If EingabeDatum.Year >= 2999 Then
            Dim NewDate As Date = New Date(Date.Today.Year, EingabeDatum.Month, EingabeDatum.Day)
            MsgBox(String.Format("Sie haben einen zu hohen Datumswert '{0}' eingegeben!" & vbCrLf & "Der Datumswert wird automatisch auf '{1}' geändert.", EingabeDatum.ToShortDateString, NewDate.ToShortDateString), MsgBoxStyle.Exclamation, "Achtung")
            Return NewDate
        Else
            Return EingabeDatum
        End If
    End Function

    Private Sub txtRechDatum_TextDurchEingabeGeaendert(sender As Object, e As System.EventArgs) Handles txtRechDatum.TextDurchEingabeGeaendert
        ' Outside Anlegen mode, edits to the invoice date trigger no checks or follow-up changes.
        If m_Status = KrediuebersichtStatus.Anlegen Then
            Dim CheckDate As Date = DatumPrüfen(UtilDate.NZ(txtRechDatum.Text))

            If txtRechDatum.Text <> CheckDate.ToShortDateString Then
                txtRechDatum.Text = CheckDate.ToShortDateString
            End If
            ' This parses as (txtValutaDatum.Text = date) = False, so the value date and the due
            ' dates are reset only when the value date differs from the checked invoice date.
            If txtValutaDatum.Text = CheckDate.ToShortDateString = False Then
                txtValutaDatum.Text = CheckDate.ToShortDateString
                ' The payment and discount deadlines are recalculated only when they are set to
                ' fall at month end.
                If m_ZahlzielZuMonatsende Then txtZahlziel.Text = GetBerechnetesZahlZiel()
                If m_SkontozielZuMonatsende Then txtSkontoziel.Text = GetBerechnetesSkontoZiel()
            End If
        End If
    End Sub

#End Region

#Region " Mehrfache RechNr "
    Private Sub txtBelegNr_Leave(sender As Object, e As System.EventArgs) Handles txtBelegNr.Leave
        If m_Status = KrediuebersichtStatus.Anlegen Then
            ' A duplicate voucher number is reported and focus returns to the field, but the text
            ' is kept unchanged.
            If Kreditor.ExistsBelegNrInDb(txtBelegNr.Text) Then
                MsgBox("Die BelegNr ist bereits vergeben!", MsgBoxStyle.Exclamation, "!!! Hinweis !!!")
                txtBelegNr.Focus()
            End If
        End If
    End Sub

#End Region

End Class
