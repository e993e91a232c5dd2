' Reads, clears, creates, loads, saves and deletes named extended address filters, with the
' current one held in m_ErweitertFilter. Row controls are found by a name prefix plus the row
' number, so every filter and interest row must keep that naming. Choosing an entry in cmbAuswahl
' loads that filter by ID and copies it into the controls. Saving goes the other way: it copies
' the controls into the filter, asks for a name if it has none, stores it and reloads the
' selection list. ResetFelder puts the filter rows, sort, turnover, date and interest controls
' back to their empty state.
Imports Belletra.Basis.Common
Imports Quatero.Basis.Datentypen
Imports Belletra.Basis.BCL
Imports Belletra.Basis.Enums
Imports Belletra.Basis.DB
Imports Quatero.Basis.Forms
Imports BelleTra.Basis.UI

Partial Public Class AdrErweitertEingrenzung
    Inherits EvrovanForm

    ''' <summary>
    ''' Builds a filter object from the controls of one row, for example row 3 reads cmbFeld3,
    ''' cmbVergleich3, txtVergleichMit3 and chkMarkiert3. A row counts as complete when its link
    ''' combo is not at Nix, a field is named, and either a comparison is chosen or the checkbox is
    ''' visible. Otherwise Nothing is returned.
    ''' </summary>
    Private Function GetFilterFeldZuZeile(ByVal zeile As Integer) As AdrEingrenzFilterFeldEingrenzung
        Dim retval As AdrEingrenzFilterFeldEingrenzung

        Dim cmbFilterVerknüpfung As ComboBox = TabFiltern.Controls("cmbVerknüpf" & zeile)
        Dim cmbFilterFeld As ComboBox = TabFiltern.Controls("cmbFeld" & zeile)
        Dim cmbFilterVergleich As ComboBox = TabFiltern.Controls("cmbVergleich" & zeile)
        Dim txtFilterVergleichWert As TextBox = TabFiltern.Controls("txtVergleichMit" & zeile)
        Dim txtFilterVergleichVon As TextBox = TabFiltern.Controls("txtVergleichVon" & zeile)
        Dim txtFilterVergleichBis As TextBox = TabFiltern.Controls("txtVergleichBis" & zeile)
        Dim chkFilterVergleichGleich As CheckBox = TabFiltern.Controls("chkMarkiert" & zeile)


        'wenn alle werte im filter gefüllt sind, zurückgeben als filter, damit gespeichert werden kann
        If cmbFilterVerknüpfung.SelectedValue <> AdrEingrenzFilterVergleichOption.Nix AndAlso _
           Not UtilString.IsStringLeer(cmbFilterFeld.Text) AndAlso _
           (Not UtilString.IsStringLeer(cmbFilterVergleich.Text) OrElse chkFilterVergleichGleich.Visible) Then

            retval = New AdrEingrenzFilterFeldEingrenzung
            retval.FilterFeldName = cmbFilterFeld.Text
            ' The user-defined number is read from the second column of the selected DataRowView,
            ' so the field combo must be bound to rows with at least two columns and have an item
            ' selected.
            retval.FilterFeldUserDefNummer = CType(cmbFilterFeld.SelectedItem, Data.DataRowView).Row.Item(1)
            retval.FilterVergleich = CType(cmbFilterVergleich.SelectedValue, AdrEingrenzFilterVergleichOption)
            ' A visible checkbox replaces the text box: checked gives 1 and unchecked gives 0, and
            ' the typed text is then ignored.
            retval.FilterVergleichMit = IIf(chkFilterVergleichGleich.Visible, IIf(chkFilterVergleichGleich.Checked, 1, 0), txtFilterVergleichWert.Text)
            retval.FilterVergleichVon = txtFilterVergleichVon.Text
            retval.FilterVergleichBis = txtFilterVergleichBis.Text
            retval.FilterVerknüpfung = CType(cmbFilterVerknüpfung.SelectedValue, AdrEingrenzFilterVerknüpfungOption)
        Else
            'ansonsten leeren dummy-filter zurückgeben, damit keine konfrontation zwischen index der filter-objekt-liste und
            'der filerzeile möglich ist!
            retval = Nothing
        End If
        Return retval
    End Function

    Private Sub btnZurücksetzen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZurücksetzen.Click
        ResetFelder()
    End Sub

    ''' <summary>
    ''' Uses "-" as the empty interest value, the same value ResetFelder sets for interest row 1.
    ''' </summary>
    Private Sub InteressenZeileZurücksetzen(ByVal zeile As Integer)
        Dim cmbInteressenVerknpf As ComboBox = grpInteressen.Controls("cmbInteresseVerknpf" & zeile)
        Dim cmbInteresse As ComboBox = grpInteressen.Controls("cmbInteresse" & zeile)

        cmbInteressenVerknpf.SelectedValue = AdrEingrenzFilterVerknüpfungOption.Nix
        cmbInteressenVerknpf.Enabled = False
        cmbInteresse.SelectedValue = "-"
        cmbInteresse.Enabled = False
    End Sub

    ''' <summary>
    ''' Clears and disables every control of one filter row, including its link combo, which
    ''' ResetFelder does not touch for row 1.
    ''' </summary>
    Private Sub FilterZieleZurücksetzen(ByVal zeile As Integer)
        Dim cmbFilterVerknüpfung As ComboBox = TabFiltern.Controls("cmbVerknüpf" & zeile)
        Dim cmbFilterFeld As ComboBox = TabFiltern.Controls("cmbFeld" & zeile)
        Dim cmbFilterVergleich As ComboBox = TabFiltern.Controls("cmbVergleich" & zeile)
        Dim txtFilterVergleichWert As TextBox = TabFiltern.Controls("txtVergleichMit" & zeile)
        Dim txtFilterVergleichVon As TextBox = TabFiltern.Controls("txtVergleichVon" & zeile)
        Dim txtFilterVergleichBis As TextBox = TabFiltern.Controls("txtVergleichBis" & zeile)

        cmbFilterVerknüpfung.SelectedValue = AdrEingrenzFilterVerknüpfungOption.Nix
        cmbFilterVerknüpfung.Enabled = False

        cmbFilterFeld.SelectedValue = ""
        cmbFilterFeld.Enabled = False

        cmbFilterVergleich.SelectedValue = AdrEingrenzFilterVergleichOption.Nix
        cmbFilterVergleich.Enabled = False

        txtFilterVergleichWert.Text = ""
        txtFilterVergleichWert.Enabled = False

        txtFilterVergleichVon.Text = ""
        txtFilterVergleichVon.Enabled = False

        txtFilterVergleichBis.Text = ""
        txtFilterVergleichBis.Enabled = False
    End Sub

    Private Sub btnNeu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNeu.Click
        ' A new filter is created only when a non-empty name is entered. It takes the current
        ' group and is saved at once, then the fields are cleared and the list is reloaded so the
        ' new entry shows up.
        Dim txt As String = EvrovanEingabeBox.Show("Bezeichnung", "Eingabefenster", "")
        If Not UtilString.IsStringLeer(txt) Then
            m_ErweitertFilter = New AdrEingrenzFilterErweitert
            m_ErweitertFilter.Bezeichnung = txt
            m_ErweitertFilter.Gruppe = m_AdrGrp
            m_ErweitertFilter.SaveFilter()
            ResetFelder()
            LoadEingrenzungenAuswahlCombo()
        End If
    End Sub

    Private Sub btnLoeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoeschen.Click
        If Not m_ErweitertFilter Is Nothing Then
            ' Deletion needs confirmation, and No is the default button.
            If EvrovanMsgBox.Show("Eingrenzung wirklich löschen?", _
                                  EvrovanMsgBoxStyle.ButtonYesNo + EvrovanMsgBoxStyle.PictureExclamation + EvrovanMsgBoxStyle.DefaultButtonNo, _
                                  "Löschen", _
                                  "Nicht löschen", _
                                  "AdressSuchErweitert", _
                                  "EingrenzLöschen", _
                                  "Hinweis") = EvrovanMsgBoxResult.EvrovanYes Then
                m_ErweitertFilter.Löschen()
                LoadEingrenzungenAuswahlCombo()
                ' -1 is the value the selection handler treats as no filter.
                ' SelectionChangeCommitted fires only on user changes, so this programmatic change
                ' leaves the fields as they are.
                cmbAuswahl.SelectedValue = -1
            End If
        End If
    End Sub

    Private Sub btnSpeichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpeichern.Click
        ' Copies the screen into the filter before naming and saving, so the stored filter matches
        ' what is shown. This step needs m_ErweitertFilter to be set.
        ControlsToFilter()
        If UtilString.IsStringLeer(m_ErweitertFilter.Bezeichnung) Then
            Dim txt As String = EvrovanEingabeBox.Show("Bezeichnung", "Eingabefenster", "")
            If Not UtilString.IsStringLeer(txt) Then
                m_ErweitertFilter.Bezeichnung = txt
            Else
                MsgBox("Datensatz wurde nicht gespeichert!", MsgBoxStyle.Exclamation, "Hinweis")
                Exit Sub
            End If
        End If
        m_ErweitertFilter.SaveFilter()
        LoadEingrenzungenAuswahlCombo()
        ' The save button stays disabled until cmbAuswahl loses focus again, which turns it back
        ' on.
        btnSpeichern.Enabled = False
        cmbAuswahl.Focus()
    End Sub

    Private Sub cmbAuswahl_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAuswahl.LostFocus
        btnSpeichern.Enabled = True
    End Sub

    Private Sub cmbAuswahl_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAuswahl.SelectionChangeCommitted
        ' Values above 0 are stored filter IDs and -1 means no filter. A value of 0 or any other
        ' negative leaves the form unchanged.
        Dim cmbIndex As Integer = cmbAuswahl.SelectedValue

        If cmbIndex > 0 Then
            ' The fields are cleared before loading so that rows the loaded filter does not use do
            ' not keep old values.
            ResetFelder()
            m_ErweitertFilter = New AdrEingrenzFilterErweitert
            m_ErweitertFilter.ID = cmbIndex
            m_ErweitertFilter.LoadFilter()
            FilterToControls()
        ElseIf cmbIndex = -1 Then
            ResetFelder()
        End If
    End Sub

    ''' <summary>
    ''' Row 1 is reset one control at a time and stays usable except for its comparison and value
    ''' boxes. Rows 2 to 6 and interest rows 2 to 4 are cleared and disabled.
    ''' </summary>
    Private Sub ResetFelder()
        chkGlobal.Checked = False
        cmbGruppe.SelectedValue = -1

        ' The field combos are reloaded first, then the text of row 1 is blanked so no field stays
        ' preselected.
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

        ' Both sort option groups go back to value 0, and their field combos are emptied.
        grpSortierenNach.SetSelectedValue(0)
        grpSortierenDannNach.SetSelectedValue(0)

        cmbSortierenNachFeld.SelectedValue = ""
        cmbSortierenDannNach.SelectedValue = ""

        txtUmsatzNettoVon.EvrovanText = 0
        txtUmsatzNettoBis.EvrovanText = 0

        ' The date range is cleared, and both pickers are set to today and disabled until a range
        ' option is chosen again.
        ctlEingRechDatum.SelectedItem = Nothing
        ctlEingRechDatum.CtlEingrenzDtpVon.Value = Date.Today
        ctlEingRechDatum.CtlEingrenzDtpBis.Value = Date.Today
        ctlEingRechDatum.CtlEingrenzDtpVon.Enabled = False
        ctlEingRechDatum.CtlEingrenzDtpBis.Enabled = False

        cmbInteresse1.SelectedValue = "-"

        InteressenZeileZurücksetzen(2)
        InteressenZeileZurücksetzen(3)
        InteressenZeileZurücksetzen(4)

        ' Hides the from/to inputs and shows the standard single-value comparison, the layout that
        ' matches the reset comparison state.
        FelderEinAusBlenden("VergleichVonBis", False)
        FelderEinAusBlenden("VergleichStandard", True)
    End Sub

    ''' <summary>
    ''' Gives the caller the filter being edited, or lets it hand in a filter to work on.
    ''' </summary>
    Public Property ErweitertFilter() As AdrEingrenzFilterErweitert
        Get
            Return m_ErweitertFilter
        End Get
        Set(ByVal value As AdrEingrenzFilterErweitert)
            m_ErweitertFilter = value
        End Set
    End Property

    ''' <summary>
    ''' Lets the caller set and read the caption of the action button, btnFunktion.
    ''' </summary>
    Public Property ButtonFunktionText() As String
        Get
            Return btnFunktion.Text
        End Get
        Set(ByVal value As String)
            btnFunktion.Text = value
        End Set
    End Property
End Class
