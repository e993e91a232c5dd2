' Manages saved extended address filters in a partial form. Each filter row on TabFiltern and each
' interest row in grpInteressen is found by a name prefix plus the row number. Rows are read into
' filter entries or cleared back to a disabled state. cmbAuswahl drives loading: a positive ID
' creates a fresh AdrEingrenzFilterErweitert, loads it and pushes it to the controls, while -1
' clears the controls. The new, save and delete buttons persist or remove the object held in
' m_ErweitertFilter and then reload the selection combo, and the save button is disabled after
' saving until focus leaves cmbAuswahl.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Controls

Partial Public Class AdrErweitertEingrenzung
    Inherits EvrovanForm

    ''' <summary>
    ''' Builds one filter entry from the controls of the given row, or returns Nothing when the row
    ''' is not filled in far enough, so callers never get a partial entry.
    ''' </summary>
    Private Function GetFilterFeldZuZeile(zeile As Integer) As AdrEingrenzFilterFeldEingrenzung
        ' Controls are looked up by prefix plus row number, e.g. row 3 reads "cmbFeld3", so each
        ' row needs all seven controls under these names on TabFiltern.
        Dim cmbVer As ComboBox = CType(TabFiltern.Controls("cmbVerknüpf" & CStr(zeile)), ComboBox)
        Dim cmbFeld As ComboBox = CType(TabFiltern.Controls("cmbFeld" & CStr(zeile)), ComboBox)
        Dim cmbVerg As ComboBox = CType(TabFiltern.Controls("cmbVergleich" & CStr(zeile)), ComboBox)
        Dim txtVergl As TextBox = CType(TabFiltern.Controls("txtVergleichMit" & CStr(zeile)), TextBox)
        Dim txtVgrlVon As TextBox = CType(TabFiltern.Controls("txtVergleichVon" & CStr(zeile)), TextBox)
        Dim txtVgrlBis As TextBox = CType(TabFiltern.Controls("txtVergleichBis" & CStr(zeile)), TextBox)
        Dim chkMarkiert As CheckBox = CType(TabFiltern.Controls("chkMarkiert" & CStr(zeile)), CheckBox)
        ' Wenn Feldname nicht leer UND zusätzliches Feld ausgewählt UND 
        ' (Vergleich Auswahl oder gesehen werden (Ja / Nein leer))
        If cmbVer.SelectedValue <> AdrEingrenzFilterVergleichOption.Nix _
                AndAlso Not UtilString.IsStringLeer(cmbFeld.Text) _
                AndAlso (Not UtilString.IsStringLeer(cmbVerg.Text) _
                OrElse chkMarkiert.Visible = True) Then
            ' A visible chkMarkiert lets a row through even with an empty comparison combo, since
            ' the checkbox then supplies the value to compare with.
            Dim neueFilterEintrag As New AdrEingrenzFilterFeldEingrenzung
            neueFilterEintrag.FilterFeldName = cmbFeld.Text
            ' The user-defined number is taken from the second column of the DataRowView behind
            ' the chosen item, so cmbFeld must be bound to rows with at least two columns.
            neueFilterEintrag.FilterFeldUserDefNummer = _
                CInt(DirectCast(cmbFeld.SelectedItem, DataRowView).Row(1))
            neueFilterEintrag.FilterVergleich = CInt(cmbVerg.SelectedValue)
            ' With the checkbox visible the value is "1" when checked and "0" when not, and
            ' txtVergl is ignored; otherwise the text box content is used as is. IIf evaluates
            ' both branches either way.
            neueFilterEintrag.FilterVergleichMit = CStr(IIf(chkMarkiert.Visible = True, _
                                                               IIf(chkMarkiert.Checked, 1, 0), _
                                                               txtVergl.Text))
            ' Von and Bis are copied whatever their content, so an empty range is stored as empty
            ' strings.
            neueFilterEintrag.FilterVergleichVon = txtVgrlVon.Text
            neueFilterEintrag.FilterVergleichBis = txtVgrlBis.Text
            neueFilterEintrag.FilterVerknüpfung = CInt(cmbVer.SelectedValue)
            Return (neueFilterEintrag)
        Else
            Return (Nothing)
        End If
    End Function

    Private Sub btnZurücksetzen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnZurücksetzen.Click
        ResetFelder()
    End Sub

    ''' <summary>
    ''' Returns one interest row to its empty state, using the same "-" value that ResetFelder sets
    ''' for row 1, and disables both of its combos.
    ''' </summary>
    Private Sub InteressenZeileZurücksetzen(zeile As Integer)
        Dim cmbVer As ComboBox = CType(grpInteressen.Controls("cmbInteresseVerknpf" & CStr(zeile)), ComboBox)
        Dim cmbFeld As ComboBox = CType(grpInteressen.Controls("cmbInteresse" & CStr(zeile)), ComboBox)

        cmbVer.SelectedValue = AdrEingrenzFilterVerknüpfungOption.Nix
        cmbVer.Enabled = False
        cmbFeld.SelectedValue = "-"
        cmbFeld.Enabled = False
    End Sub

    ''' <summary>
    ''' Clears one filter row and disables all six of its controls; unlike row 1 in ResetFelder, the
    ''' link and field combos are disabled too.
    ''' </summary>
    Private Sub FilterZieleZurücksetzen(zeile As Integer)
        Dim cmbVer As ComboBox = CType(TabFiltern.Controls("cmbVerknüpf" & CStr(zeile)), ComboBox)
        Dim cmbFeld As ComboBox = CType(TabFiltern.Controls("cmbFeld" & CStr(zeile)), ComboBox)
        Dim cmbVerg As ComboBox = CType(TabFiltern.Controls("cmbVergleich" & CStr(zeile)), ComboBox)
        Dim txtVergl As TextBox = CType(TabFiltern.Controls("txtVergleichMit" & CStr(zeile)), TextBox)
        Dim txtVgrlVon As TextBox = CType(TabFiltern.Controls("txtVergleichVon" & CStr(zeile)), TextBox)
        Dim txtVgrlBis As TextBox = CType(TabFiltern.Controls("txtVergleichBis" & CStr(zeile)), TextBox)


        cmbVer.SelectedValue = AdrEingrenzFilterVerknüpfungOption.Nix
        cmbVer.Enabled = False

        cmbFeld.SelectedValue = ""
        cmbFeld.Enabled = False
        cmbVerg.SelectedValue = AdrEingrenzFilterVergleichOption.Nix
        cmbVerg.Enabled = False
        txtVergl.Text = ""
        txtVergl.Enabled = False
        txtVgrlVon.Text = ""
        txtVgrlVon.Enabled = False
        txtVgrlBis.Text = ""
        txtVgrlBis.Enabled = False
    End Sub

    Private Sub btnNeu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNeu.Click
        ' A name is required: empty input leaves the current filter and the controls untouched.
        Dim bezeichnung As String = CStr(EvrovanEingabeBox.Show("Bezeichnung", "Eingabefenster", ""))
        If UtilString.IsStringLeer(bezeichnung) = False Then
            ' The new filter is saved right away with only its name and group, before any criteria
            ' are set, so the reload below already lists it.
            m_ErweitertFilter = New AdrEingrenzFilterErweitert
            m_ErweitertFilter.Bezeichnung = bezeichnung
            m_ErweitertFilter.Gruppe = m_AdrGrp
            m_ErweitertFilter.SaveFilter()

            ResetFelder()
            LoadEingrenzungenAuswahlCombo()

        End If
    End Sub

    Private Sub btnLoeschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLoeschen.Click
        If m_ErweitertFilter Is Nothing Then Return
        Dim Antwort As EvrovanMsgBoxResult
        ' No is the default button, so confirming the dialog without choosing does not delete.
        Antwort = EvrovanMsgBox.Show("Eingrenzung wirklich löschen?", _
                         EvrovanMsgBoxStyle.ButtonYesNo _
                         + EvrovanMsgBoxStyle.DefaultButtonNo, _
                         "Löschen", "Nicht löschen", _
                         "AdressSuchErweitert", "EingrenzLöschen", "Hinweis")

        If Antwort = EvrovanMsgBoxResult.EvrovanYes Then
            m_ErweitertFilter.Löschen()
            LoadEingrenzungenAuswahlCombo()
            ' Setting SelectedValue in code does not raise SelectionChangeCommitted, so this only
            ' changes the displayed selection and does not call ResetFelder.
            cmbAuswahl.SelectedValue = -1
        End If
    End Sub

    Private Sub btnSpeichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpeichern.Click
        Speichern()
    End Sub

    Private Sub Speichern()
        ' ControlsToFilter runs first so that what is saved reflects the current controls; the
        ' name check then works on that result.
        ControlsToFilter()
        ' A filter without a name gets one before saving; empty input shows a message and returns,
        ' leaving the filter unsaved and the save button as it was.
        If UtilString.IsStringLeer(m_ErweitertFilter.Bezeichnung) Then
            Dim bez As String = CStr(EvrovanEingabeBox.Show("Bezeichnung", "Eingabefenster", ""))
            If UtilString.IsStringLeer(bez) = False Then
                m_ErweitertFilter.Bezeichnung = bez
            Else
                MsgBox("Datensatz wurde nicht gespeichert!", MsgBoxStyle.Exclamation, "Hinweis")
                Exit Sub
            End If
        End If
        m_ErweitertFilter.SaveFilter()
        LoadEingrenzungenAuswahlCombo()
        ' Focus goes back to cmbAuswahl, so the button stays disabled until that combo loses focus
        ' again, see cmbAuswahl_LostFocus.
        btnSpeichern.Enabled = False
        cmbAuswahl.Focus()
    End Sub

    Private Sub cmbAuswahl_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAuswahl.LostFocus
        ' Moving from the combo to btnFunktion keeps the save button in its current state; any
        ' other focus change enables it.
        If btnFunktion.Focused = False Then
            btnSpeichern.Enabled = True
        End If
    End Sub

    Private Sub cmbAuswahl_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAuswahl.SelectionChangeCommitted
        ' Positive values are stored filter IDs and -1 means no selection; 0 and other negative
        ' values change nothing.
        Dim Wert As Integer = CInt(cmbAuswahl.SelectedValue)
        If Wert > 0 Then
            'ComboBoxWertGefunden der Auswahl-Combobox, daher laden
            ResetFelder()
            ' The controls were cleared first, so fields the loaded filter leaves empty do not
            ' keep values from the previously shown filter.
            m_ErweitertFilter = New AdrEingrenzFilterErweitert
            m_ErweitertFilter.ID = Wert
            m_ErweitertFilter.LoadFilter()
            FilterToControls()
        ElseIf Wert = -1 Then
            ResetFelder()
        End If
    End Sub

    ''' <summary>
    ''' Returns the form's controls to their defaults; for row 1 of the filter grid only the
    ''' comparison and value controls are disabled, while rows 2 to 6 are disabled completely.
    ''' </summary>
    Private Sub ResetFelder()
        chkGlobal.Checked = False
        cmbGruppe.SelectedValue = -1

        ' The field combos are reloaded before they are blanked, so the empty text below is set on
        ' the fresh lists.
        LoadFilterSortierFeldCombos()

        cmbFeld1.Text = ""
        cmbVergleich1.SelectedValue = AdrEingrenzFilterVergleichOption.Nix
        cmbVergleich1.Enabled = False
        txtVergleichMit1.Text = ""
        txtVergleichMit1.Enabled = False
        txtVergleichVon1.Text = ""
        txtVergleichVon1.Enabled = False
        txtVergleichBis1.Text = ""
        txtVergleichBis1.Enabled = False
        FilterZieleZurücksetzen(2)
        FilterZieleZurücksetzen(3)
        FilterZieleZurücksetzen(4)
        FilterZieleZurücksetzen(5)
        FilterZieleZurücksetzen(6)

        grpSortierenNach.SetSelectedValue(0)
        grpSortierenDannNach.SetSelectedValue(0)
        cmbSortierenNachFeld.SelectedValue = ""
        cmbSortierenDannNach.SelectedValue = ""

        ' The net turnover range is reset to 0 to 0.
        txtUmsatzNettoVon.EvrovanText = CStr(0)
        txtUmsatzNettoBis.EvrovanText = CStr(0)

        ctlEingRechDatum.SelectedItem = Nothing
        ' Both date pickers are set to today and disabled while no date option is selected.
        ctlEingRechDatum.CtlEingrenzDtpVon.Value = DateTime.Today
        ctlEingRechDatum.CtlEingrenzDtpBis.Value = DateTime.Today
        ctlEingRechDatum.CtlEingrenzDtpVon.Enabled = False
        ctlEingRechDatum.CtlEingrenzDtpBis.Enabled = False


        cmbInteresse1.SelectedValue = "-"

        InteressenZeileZurücksetzen(2)
        InteressenZeileZurücksetzen(3)
        InteressenZeileZurücksetzen(4)

        ' The Von/Bis fields are hidden and the standard comparison fields shown, matching the
        ' cleared comparison combos.
        MyBase.FelderEinAusBlenden("VergleichVonBis", False)
        MyBase.FelderEinAusBlenden("VergleichStandard", True)
    End Sub

    ''' <summary>
    ''' Replacing the filter through this property does not update the controls.
    ''' </summary>
    Public Property ErweitertFilter() As AdrEingrenzFilterErweitert
        Get
            Return m_ErweitertFilter
        End Get
        Set(ByVal Value As AdrEingrenzFilterErweitert)
            m_ErweitertFilter = Value
        End Set
    End Property

    ''' <summary>
    ''' Passes straight through to the caption of btnFunktion.
    ''' </summary>
    Public Property ButtonFunktionText() As String
        Get
            Return (btnFunktion.Text)
        End Get
        Set(ByVal Value As String)
            btnFunktion.Text = Value
        End Set
    End Property

End Class
