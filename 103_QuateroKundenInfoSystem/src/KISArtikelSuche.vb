' A dialog for finding articles by order number, dealer code and short text, optionally limited to
' one customer address, that hands the chosen rows back through KISConnect. The address
' constructor stores the address and fills the dealer combo before the form loads, and Load then
' writes that address into the radio button label. Enter in either text box or the search button
' runs Suchen, which rebinds the grid. Closing with OK joins the selected rows' TempID values into
' one filter for KISConnect, and GetAuswahlAdressen returns KISConnect's selection.
Imports Quatero.Adressen.Allgemein
Imports Quatero.Controls
Imports Quatero.Basis.Datentypen

Public Class KISArtikelSuche


    Public Sub New()

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub
    ''' <summary>
    ''' Only this constructor fills the dealer combo, so the parameterless one leaves it without a
    ''' data source.
    ''' </summary>
    Public Sub New(ByVal AuswahlAdresse As Adresse)

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        Me.New()
        ' Stored before Load runs, so LoadAdresseSuchen can put the address number into the radio
        ' button text.
        _AuswahlAdresse = AuswahlAdresse
        LoadFormular()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub


#Region "Variablen Declaration"
    Private _AuswahlAdresse As Adresse
    ''' <summary>
    ''' {0} takes the address number, so number 4711 gives "Nur in Adresse 4711 suchen".
    ''' </summary>
    Const _SpezielleAdresseFormatText As String = "Nur in Adresse {0} suchen"
#End Region

#Region "Formular Handling"
    Private Sub KISArtikelSuche_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadAdresseSuchen()
    End Sub

    Private Sub KISArtikelSuche_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Cursor = Cursors.WaitCursor
        ' The filter is built only when the dialog ends with OK and at least one row is selected.
        If Me.DialogResult = Windows.Forms.DialogResult.OK AndAlso grdArtikel.SelectedRows.Count > 0 Then
            Dim ID As String = Nothing
            ' The first row turns ID from Nothing into "" so no leading OR appears. Rows with
            ' TempID 3 and 7 give " ID=3 OR  ID=7".
            For Each row As DataGridViewRow In grdArtikel.SelectedRows
                If ID Is Nothing Then
                    ID = ""
                Else
                    ID += " OR "
                End If
                ID += " ID=" & UtilInt.NZ(row.Cells("TempID").Value)
            Next
            If ID IsNot Nothing Then
                KISConnect.KISArtikelSuche_Auswählen(ID)
            End If
        End If
        Cursor = Cursors.Default
        ' Any result other than OK is reported as Cancel, so callers see only OK or Cancel.
        If Me.DialogResult <> Windows.Forms.DialogResult.OK Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub
#End Region

#Region "Loading Form Data"
    Private Sub LoadFormular()
        ' The leading blank row lets the user pick no dealer, and its Nummer "" is then passed to
        ' the search.
        cmbHKZ.DataSource = KISConnect.SqlConnector.GetData("SELECT '' AS [Nummer], '' AS [AnzeigeText] " & _
                                                 " UNION ALL " & _
                                                 " SELECT [Nummer], isnull([Nummer], '') + ' ' + isnull([Name], '') AS [AnzeigeText] " & _
                                                 "FROM [Händler] ORDER BY [Nummer] ")
        cmbHKZ.DisplayMember = "AnzeigeText"
        cmbHKZ.ValueMember = "Nummer"
    End Sub

    Private Sub btnArtikelSuchen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnArtikelSuchen.Click
        Dim arti As KISConnect.KISArtikel = KISConnect.ArtikelSuchenDialog
        If arti IsNot Nothing Then
            txtBestellNr.Text = arti.BestellNr
            ' Selects the combo entry whose Nummer equals the article's HKZ.
            cmbHKZ.SelectedValue = arti.HKZ
            ' The short text is cleared so the next search relies on order number and dealer.
            txtKurztext1.Text = ""
        End If
    End Sub

    Private Sub btnAdrSuchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdrSuchen.Click
        Dim adrSuchDialog As New Adressen.Allgemein.AdrSuche(AdrGruppe.Kunde, "")
        Dim temp As Adresse
        adrSuchDialog.ShowDialog()
        temp = adrSuchDialog.AuswahlAdresse
        ' A cancelled address search returns Nothing, and the previous address is kept.
        If temp IsNot Nothing Then
            _AuswahlAdresse = temp
            LoadAdresseSuchen()
        End If
    End Sub

    Private Sub radAdressenNurAdresseX_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radAdressenNurAdresseX.CheckedChanged
        ' The address button is usable only while the search is restricted to one address.
        If radAdressenNurAdresseX.Checked Then
            btnAdrSuchen.Enabled = True
        Else
            btnAdrSuchen.Enabled = False

        End If
    End Sub
    Private Sub LoadAdresseSuchen()
        If _AuswahlAdresse IsNot Nothing Then
            radAdressenNurAdresseX.Text = String.Format(_SpezielleAdresseFormatText, _AuswahlAdresse.Nummer)
        End If
        ' Keeps the button 5 pixels right of the radio button, following its current width after
        ' the text changes.
        btnAdrSuchen.Location = New Point(radAdressenNurAdresseX.Location.X + radAdressenNurAdresseX.Width + 5, btnAdrSuchen.Location.Y)
    End Sub

#End Region


#Region "Suchen"
    Private Sub Suchen()
        Dim AuswahlAdresse As Adresse
        Cursor = Cursors.WaitCursor
        AuswahlAdresse = Nothing
        ' If the radio button is not checked, Nothing is passed and the search is not limited to
        ' an address.
        If radAdressenNurAdresseX.Checked Then
            AuswahlAdresse = _AuswahlAdresse
        End If
        bsArtikel.DataSource = KISConnect.KISArtikelSuchen(txtBestellNr.Text, CStr(cmbHKZ.SelectedValue), txtKurztext1.Text, AuswahlAdresse)
        bNavArtikel.BindingSource = bsArtikel
        ' Clearing DataSource first makes the grid rebind even though the same binding source is
        ' assigned again.
        grdArtikel.DataSource = Nothing
        grdArtikel.DataSource = bsArtikel
        ' Selecting the first row triggers SelectionChanged, which enables the OK button.
        If grdArtikel.RowCount > 0 Then
            grdArtikel.SelectRow(0)
        End If
        Cursor = Cursors.Default
    End Sub

    Private Sub txtBestellNr_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBestellNr.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Stops the Enter key from being handled further by the text box or form.
            e.SuppressKeyPress = True
            Suchen()
        End If
    End Sub

    Private Sub txtKurztext1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKurztext1.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Suchen()
        End If
    End Sub
    Private Sub btnSuchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSuchen.Click
        Suchen()
    End Sub


#End Region

#Region "Grid Handling"
    Private Sub grdArtikel_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdArtikel.CellMouseDown
        ' RowIndex >= 0 leaves out right-clicks on the column header.
        If e.Button = Windows.Forms.MouseButtons.Right AndAlso e.RowIndex >= 0 Then
            grdArtikel.SelectRow(e.RowIndex)
            Dim popUpMenu As New Basis.Forms.PopUp(grdArtikel)
            popUpMenu.AddItem("Alle Markieren", "Haeckchen", New EventHandler(AddressOf popUp_AlleAuswählen_Click))
            popUpMenu.Show()
        End If
    End Sub

    Private Sub grdArtikel_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdArtikel.CellDoubleClick
        ' A double-click closes with OK, and FormClosing then uses the selected rows.
        If grdArtikel.Rows.Count > 0 Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Enter closes with OK only when rows are selected, and the keypress is then suppressed.
    ''' </summary>
    Private Sub grdArtikel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdArtikel.KeyDown
        If e.KeyCode = Keys.Enter Then
            If grdArtikel.SelectedRows.Count > 0 Then
                e.SuppressKeyPress = True
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        End If
    End Sub

    Private Sub grdArtikel_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdArtikel.SelectionChanged
        btnOK.Enabled = grdArtikel.SelectedRows.Count > 0
    End Sub


#End Region


#Region "Form Function"
    ''' <summary>
    ''' Meaningful after the dialog closed with OK, once FormClosing has passed the filter to
    ''' KISConnect.
    ''' </summary>
    Public Function GetAuswahlAdressen() As AdresseCollection
        Return KISConnect.KISArtikelSuche_GetAuswahl()
    End Function

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Sub btnAbbrechen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        ' DialogResult is left as it is, and FormClosing turns it into Cancel.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Hooked to the "Alle Markieren" entry of the popup built in grdArtikel_CellMouseDown.
    ''' </summary>
    Protected Sub popUp_AlleAuswählen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Cursor = Cursors.WaitCursor
        grdArtikel.SelectAll()
        Cursor = Cursors.Default
    End Sub
#End Region

End Class
