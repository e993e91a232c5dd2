' Searches the addresses of one group and lets the user pick one or, if allowed, several. The
' constructor fills the subgroup and search-field lists, restores the last search-field choice and
' runs a first search. Suchen passes the search word, subgroup, search-field option, extended
' filter and fuzzy flag to AdrConnect.DatenSucheNeu and binds the resulting table to the grid.
' Confirming (OK button, double-click, Enter in the grid) sets m_OK and closes; FormClosed then
' turns the selected rows into reloaded Adresse objects. Creating a new address instead clears
' m_OK, minimizes the dialog and delivers the created address through AdresseAngelegtCallback.
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Registry
Imports Quatero.Controls

Public Class AdrSuche
    Inherits Quatero.Basis.Forms.EvrovanForm

    ''' <summary>
    ''' Signature used with Invoke so a created address is handled on the form's own thread.
    ''' </summary>
    Private Delegate Sub DelNeueAdresseAuswählen(ByVal nAdrNeu As Adresse)

    Private m_OK As Boolean                     ' Bei klick auf den OK Button immer true
    Private m_Gruppe As AdrGruppe               ' AdressGruppe Typ Kunde Lieferant etc..
    Private m_Adresse As Adresse = Nothing      ' Wird nur Gesetzt bei Einzel-Auswahl
    Private m_Adressen As AdresseCollection = Nothing      ' Wird nur Gesetzt bei Mehrfach-Auswahl
    ''' <summary>
    ''' Nothing means no extended filter; it is set from the AdrErweitertEingrenzung dialog and
    ''' cleared by btnDeleteFilter.
    ''' </summary>
    Private m_ErweitertFilter As AdrEingrenzFilterErweitert = Nothing
    Private m_MehrfachAuswahl As Boolean        ' Möglichkeit von Mehrfach-Auswahl
    ''' <summary>
    ''' Declared without a type, so it is an Object and its Visible and ShowAdresse members are
    ''' resolved at run time.
    ''' </summary>
    Private m_CurrentAnzeigeAdressForm          ' das später initialisierte Adress Formular enthält die Properties ErstelleRechnungAktiv, SplitterDistance
    ''' <summary>
    ''' Passed unchanged to every DatenSucheNeu call as the fuzzy-search flag.
    ''' </summary>
    Private m_UngenaueSuche As Boolean
    ''' <summary>
    ''' -1 means no subgroup restriction and matches the 'Alle' entry of cmbUnterGruppe.
    ''' </summary>
    Private m_UnterGruppe As Integer = -1
    Private m_IsAdressAnzeigeAktiv As Boolean   ' ist der Schalter um das Anzeigen der Adress einzuschränken

#Region "Kontruktoren"
    ''' <summary>
    ''' The shorter constructors all delegate to the full one with the defaults: empty search word,
    ''' single selection, subgroup -1.
    ''' </summary>
    Public Sub New(ByVal Gruppe As AdrGruppe)
        Me.New(Gruppe, "", False, -1)
    End Sub

    Public Sub New(ByVal Gruppe As AdrGruppe, ByVal SuchWort As String)
        Me.New(Gruppe, SuchWort, False, -1)
    End Sub

    Public Sub New(ByVal Gruppe As AdrGruppe, ByVal MehrfachAuswahl As Boolean)
        Me.New(Gruppe, "", MehrfachAuswahl, -1)
    End Sub

    Public Sub New(ByVal Gruppe As AdrGruppe, ByVal SuchWort As String, ByVal MehrfachAuswahl As Boolean)
        Me.New(Gruppe, SuchWort, MehrfachAuswahl, -1)
    End Sub

    Public Sub New(ByVal Gruppe As AdrGruppe, ByVal SuchWort As String, ByVal MehrfachAuswahl As Boolean, ByVal UnterGruppe As Integer)

        ' Dieser Aufruf ist für den Designer erforderlich
        Call InitializeComponent()

        m_Gruppe = Gruppe
        txtSuchwort.Text = SuchWort
        m_MehrfachAuswahl = MehrfachAuswahl
        m_UnterGruppe = UnterGruppe

        ' Einstellung für die ungenaue Suche je nach Gruppe lesen
        If m_Gruppe = AdrGruppe.Kunde Then
            ' The Kunde group reads the fuzzy-search flag from a different registry section than
            ' every other group; both default to True.
            m_UngenaueSuche = RegistryBool.GetSetting(RegistrySection.PopUpMenuPulldowns, "BaumUngenaueSuche", True)
        Else
            m_UngenaueSuche = RegistryBool.GetSetting(RegistrySection.AppDataFile, "BaumUngenaueSuche", True)
        End If

        ' Forumalar und andere Felder optimal laden
        Call LoadFormular()

        'Gruppe (Unter Gruppe ; z.B. eine bestimmte Lieferanten Gruppe)
        If Not m_UnterGruppe < 0 Then
            ' If the requested subgroup number is not among the list values, SelectedValue ends up
            ' Nothing and is reset to -1, so the search runs over all subgroups instead of
            ' failing.
            Try
                cmbUnterGruppe.SelectedValue = m_UnterGruppe
                If cmbUnterGruppe.SelectedValue Is Nothing Then cmbUnterGruppe.SelectedValue = -1
            Catch ex As Exception
                cmbUnterGruppe.SelectedValue = -1
            End Try
        End If

        'Suchen in
        cmbSuchFelder.SelectedValue = RegistryInt.GetSetting(RegistrySection.PopUpMenuPulldowns, "Suche_FelderOption", AdrConnect.AdrSuchFelderOption.NummerUndSuchname)

        ' Datenquelle laden
        Call Suchen()

        ' Wenn ein Text übergeben wurde 
        If Not UtilString.IsStringLeer(SuchWort) And grdSuche.RowCount > 0 Then
            ' With a given search word and at least one hit, the grid comes first in tab order so
            ' the user can confirm a row at once.
            grdSuche.TabIndex = 0
            txtSuchwort.TabIndex = 3
        End If

        ' Wenn Mulit-Selekt erlaubt
        If m_MehrfachAuswahl Then
            grdSuche.MultiSelect = True
        End If


    End Sub
#End Region

#Region "Eigenschaften"
    ''' <summary>
    ''' Filled only after the form closes with m_OK set, or when a new address was created;
    ''' otherwise Nothing.
    ''' </summary>
    ReadOnly Property AuswahlAdresse As Adresse
        Get
            Return m_Adresse
        End Get
    End Property

    ReadOnly Property AuswahlAdressen As AdresseCollection
        Get
            Return m_Adressen
        End Get
    End Property

    ReadOnly Property MehrfachAuswahl As Boolean
        Get
            Return m_MehrfachAuswahl
        End Get
    End Property

    ''' <summary>
    ''' The setter shows or hides all three create buttons together; the getter reports only
    ''' btnAnlegen.
    ''' </summary>
    Public Property AnlegenErlauben() As Boolean
        Get
            Return btnAnlegen.Visible
        End Get
        Set(ByVal Value As Boolean)
            btnAnlegen.Visible = Value
            btnAnlegenKey.Visible = Value
            btnAnlegenKlein.Visible = Value
        End Set
    End Property
#End Region

#Region "Events"

    ''' <summary>
    ''' Wird bei jedem Schliessen des Formulars aufgerufen. Wenn m_OK = true und eine Zeile selektiert ist,
    ''' werden die selektierten Adressen ermittelt und nachgelesen.
    ''' </summary>
    Private Sub AdrSuche_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        Dim i As Integer

        ' Runs on every close, but builds results only after a confirming action set m_OK; cancel
        ' and the create paths clear m_OK so they do not overwrite an address set elsewhere.
        If m_OK And grdSuche.SelectedRows.Count > 0 Then

            ' Mehrfach-Auswahl
            If m_MehrfachAuswahl Then

                ' Initialisieren der Adressen-Sammlung
                m_Adressen = New AdresseCollection

                ' Durchlaufe alle selektierten Adressen-Zeilen im Suchen-Ergebnis
                For i = grdSuche.SelectedRows.Count - 1 To 0 Step -1
                    ' Only Nummer and Gruppe are taken from the grid; Nachlesen then loads the
                    ' full record. After the loop m_Adresse holds the address of SelectedRows(0).
                    m_Adresse = New Adresse
                    ' lade die Objektvariable m_Adresse jeweils mit dem korrekten Kunden
                    m_Adresse.Nummer = CType(grdSuche.SelectedRows(i).Cells("Nummer").Value, Integer)
                    m_Adresse.Gruppe = CType(grdSuche.SelectedRows(i).Cells("Gruppe").Value, AdrGruppe)
                    m_Adresse.Nachlesen()
                    ' jede neue geladene Adresse wird in die Sammlung übertragen!
                    m_Adressen.Add(m_Adresse)
                Next

                ' Einfach-Auswahl
            Else
                ' Lade die zu übergebende Adress-Nummer
                m_Adresse = New Adresse
                m_Adresse.Nummer = CType(grdSuche.SelectedRows(0).Cells("Nummer").Value, Integer)
                m_Adresse.Gruppe = CType(grdSuche.SelectedRows(0).Cells("Gruppe").Value, AdrGruppe)
                m_Adresse.Nachlesen()
            End If

        End If

        ' speichern auswahl Formular Elemente
        Call RegistryInt.SaveSetting(RegistrySection.PopUpMenuPulldowns, "Suche_FelderOption", cmbSuchFelder.SelectedValue, AdrConnect.AdrSuchFelderOption.NummerUndSuchname)

    End Sub

    Private Sub btnSuchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSuchen.Click
        Call Suchen()
    End Sub

    Private Sub btnAnlegen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnlegen.Click, btnAnlegenKey.Click

        Dim nAdrNeu As String

        Me.Cursor = Cursors.WaitCursor
        m_OK = False
        ' The dialog is minimized while another window creates the address; DoEvents lets it
        ' repaint before the blocking call.
        Me.WindowState = FormWindowState.Minimized
        Application.DoEvents()

        If Not AdrConnect.IsNeueAdrAktiv AndAlso Not Quatero.Basis.App.IsTest AndAlso Quatero.Basis.App.ProgrammModus.ProgrammNetModus = ProgrammNetModusTyp.Lokal Then

            Me.Cursor = Cursors.Default
            ' Runs the procedure TpAdresseAnlegen through App.AccessApplication with the group; a
            ' non-zero result is treated as the new address number, loaded, and returned via
            ' AuswahlAdresse.
            nAdrNeu = CType(Quatero.Basis.App.AccessApplication.Run("TpAdresseAnlegen", m_Gruppe), String)
            If nAdrNeu <> 0 Then
                m_Adresse = New Adresse
                m_Adresse.Nummer = nAdrNeu
                m_Adresse.Gruppe = m_Gruppe
                m_Adresse.Nachlesen()
            End If
            Me.Close()

        Else
            ' Creation runs outside this dialog; the result comes back through
            ' AdresseAngelegtCallback, which closes or restores the form.
            AdrConnect.AdresseAnlegen(m_Gruppe, AddressOf AdresseAngelegtCallback)
        End If

    End Sub

    Private Sub btnAnlegenKlein_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAnlegenKlein.Click

        If Not AdrConnect.IsNeueAdrAktiv Then
            MsgBox("Diese Funktion steht nur in Verbindung mit der neuen Adressverwaltung zur Verfügung!", MsgBoxStyle.Exclamation, "Adresse Schnellanlage Hinweis")
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        m_OK = False
        Me.WindowState = FormWindowState.Minimized
        Application.DoEvents()

        ' Shown non-modally, so this handler returns immediately; the quick-entry form reports
        ' back through the same callback as the full creation path.
        Dim Neu As New AdrAnlegenKlein(m_Gruppe, AddressOf AdresseAngelegtCallback)

        Call Neu.Show()

    End Sub

    ''' <summary>
    ''' Wird aufgerufen, nachdem eine neue Adresse angelegt wurde.
    ''' </summary>
    ''' <param name="nAdrNeu">angelegte Adresse</param>
    ''' <remarks></remarks>
    Public Sub AdresseAngelegtCallback(ByVal nAdrNeu As Adresse)
        ' Invoke runs NeueAdresseAuswählen on the thread that owns the form and waits for it, so
        ' the callback may be raised from any thread.
        Me.Invoke(New DelNeueAdresseAuswählen(AddressOf NeueAdresseAuswählen), nAdrNeu)
    End Sub

    Private Sub NeueAdresseAuswählen(ByVal nAdrNeu As Adresse)
        ' 29.01.13: Änderung: Statt einer einmal geladenen Adresse
        'wird wieder die Adresse geladen. Die hat den Vorteil, dass sie automatisch mit aus dem Cache geladen wird.
        If Not nAdrNeu Is Nothing Then
            ' A non-Nothing address is reloaded and returned; Nothing means creation did not
            ' finish, so the minimized dialog is restored for further searching.
            m_Adresse = nAdrNeu
            m_Adresse.Nachlesen()
            Me.Close()

        Else
            Me.Cursor = Cursors.Default
            Me.WindowState = FormWindowState.Normal
        End If
    End Sub

    Private Sub cmbUnterGruppe_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs) Handles cmbUnterGruppe.SelectionChangeCommitted
        Call Suchen()
    End Sub

    Private Sub cmbSuchFelder_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs) Handles cmbSuchFelder.SelectionChangeCommitted
        ' With an empty search word the field choice is only stored, not searched.
        If UtilString.IsStringLeer(txtSuchwort.Text) = False Then
            Call Suchen()
        End If
    End Sub

    Private Sub txtSuchwort_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSuchwort.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                ' SuppressKeyPress keeps the Enter key from being passed on to the text box after
                ' the search starts.
                e.SuppressKeyPress = True
                Call Suchen()
        End Select
    End Sub

    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        m_OK = False
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        m_OK = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Aufruf des Dialogs zur erweiterten Suche.
    ''' </summary>
    Private Sub btnErweitert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnErweitert.Click

        ' Eingrenzungs-Fenster initialisieren, Filter-Button auf Suchen und starren
        Dim frm As New AdrErweitertEingrenzung(m_Gruppe, m_ErweitertFilter)
        ' The dialog's action button is relabelled so it starts a search from here.
        frm.btnFunktion.Text = "&Suchen"
        frm.ShowDialog()

        ' Wenn wirklich gesucht werden soll...
        If frm.DialogResult = Windows.Forms.DialogResult.OK Then
            ' Filter übernehmen und aktiv schalten
            m_ErweitertFilter = frm.ErweitertFilter
            ' The delete button doubles as the indicator that an extended filter is active.
            btnDeleteFilter.Visible = True
            Call Suchen()
        End If
    End Sub

    Private Sub btnDeleteFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteFilter.Click
        m_ErweitertFilter = Nothing
        btnDeleteFilter.Visible = False
        Call Suchen()
    End Sub

    ''' <summary>
    ''' Wird beim Doppelklick auf die Ergebniszeile ausgeführt.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub grdSuche_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdSuche.CellDoubleClick
        ' Closes as confirmed whenever the grid has rows; FormClosed still checks that a row is
        ' selected.
        If grdSuche.Rows.Count > 0 Then
            m_OK = True
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Wird beim drücken der Enter-Taste in der Ergebnis-Liste ausgeführt.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub grdSuche_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdSuche.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter only confirms when a row is selected; otherwise the key is passed on to
                ' the grid.
                If grdSuche.SelectedRows.Count > 0 Then
                    e.SuppressKeyPress = True
                    m_OK = True
                    Me.Close()
                End If
        End Select
    End Sub

    Private Sub grdSuche_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdSuche.CellMouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If e.RowIndex >= 0 Then
                ' The row under the cursor is selected first so the menu text and the display
                ' action refer to it. Only the Kunde and Personal groups get a menu entry.
                grdSuche.SelectRow(e.RowIndex)
                Dim p As New PopUp(grdSuche)

                If grdSuche.SelectedRows.Count > 0 Then
                    If m_Gruppe = AdrGruppe.Kunde Then
                        p.AddItem("Adresse " & grdSuche.SelectedRows.Item(0).Cells("Nummer").Value & " anzeigen", "Adressen", AddressOf popUp_AdresseAnzeigen_Click)
                    ElseIf m_Gruppe = AdrGruppe.Personal Then
                        p.AddItem("Personal " & grdSuche.SelectedRows.Item(0).Cells("Nummer").Value & " anzeigen", "Personal", AddressOf popUp_AdresseAnzeigen_Click)
                    End If
                End If
                p.Show()
            End If
        End If
    End Sub

    Private Sub grdSuche_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles grdSuche.SelectionChanged
        ' While a display window is open, every selection change shows the newly selected address
        ' in it.
        If m_CurrentAnzeigeAdressForm IsNot Nothing AndAlso m_CurrentAnzeigeAdressForm.Visible Then
            SelektierteAdresseAnzeigen()
        End If
    End Sub

#End Region

#Region "Methoden"
    Private Sub LoadFormular()
        ' Gruppen laden
        cmbUnterGruppe.DataSource = AdrConnect.SqlConnector.GetData("SELECT -1 As Nummer, 'Alle' As Gruppe UNION ALL SELECT Nummer, Gruppe FROM AdrGruppe ORDER BY Nummer")
        cmbUnterGruppe.DisplayMember = "Gruppe"
        cmbUnterGruppe.ValueMember = "Nummer"

        ' Suchfelder laden
        cmbSuchFelder.DataSource = ComboBoxWert.GetComboBoxDataTable("0;Suchname;1;Suchname und Name1")
        cmbSuchFelder.DisplayMember = "Display"
        cmbSuchFelder.ValueMember = "Value"
    End Sub

    Private Sub SelektierteAdresseAnzeigen()
        If grdSuche.SelectedRows.Count > 0 Then ' sollte nicht so sein
            Dim Nummer As Integer = UtilInt.NZ(grdSuche.SelectedRows(0).Cells("Nummer").Value)
            ' Opens a new display window when none exists or the previous one is hidden, otherwise
            ' reuses the open one.
            If m_CurrentAnzeigeAdressForm Is Nothing OrElse m_CurrentAnzeigeAdressForm.Visible = False Then
                m_CurrentAnzeigeAdressForm = AdrConnect.AdresseAnzeigenNeuÖffnen(Nummer, m_Gruppe)
            Else
                m_CurrentAnzeigeAdressForm.ShowAdresse(Nummer, m_Gruppe)
            End If
        End If
    End Sub

    ''' <summary>
    ''' begint die Suche über den angegebenen Kriterien
    ''' </summary>
    Private Sub Suchen()

        Dim SuchDatenTabelle As DataTable

        ' Daten laden
        Cursor = Cursors.WaitCursor
        ' cmbUnterGruppe.SelectedValue of -1 stands for all subgroups; m_ErweitertFilter may be
        ' Nothing when no extended filter is active.
        SuchDatenTabelle = AdrConnect.DatenSucheNeu(txtSuchwort.Text, _
                                                    cmbUnterGruppe.SelectedValue, _
                                                    m_Gruppe, _
                                                    m_ErweitertFilter, _
                                                    cmbSuchFelder.SelectedValue, _
                                                    m_UngenaueSuche)
        bs.DataSource = SuchDatenTabelle
        bNavErgebnis.BindingSource = bs
        ' Setting DataSource to Nothing first makes the grid rebuild its columns from the new
        ' table.
        grdSuche.DataSource = Nothing
        grdSuche.DataSource = bs
        ' The result table must contain Gruppe and UnterGruppe columns; Gruppe is hidden but still
        ' read by FormClosed to build each Adresse.
        grdSuche.Columns("Gruppe").Visible = False
        grdSuche.Columns("UnterGruppe").HeaderText = "Gruppe"

        ' Den Cursor setzen so das man sofort eine Zeile auswählen kann
        Call SetFokus()

        Cursor = Cursors.Default
    End Sub

    Private Sub SetFokus()

        ' With hits the first row is selected and focused so Enter confirms it at once; with none
        ' the focus returns to the search box.
        If grdSuche.Rows.Count > 0 Then
            grdSuche.Rows(0).Selected = True
            grdSuche.Focus()
        Else
            txtSuchwort.Focus()
        End If

    End Sub


    ''' <summary>
    ''' Handler for the context-menu entry; acts on the row selected when the menu was opened.
    ''' </summary>
    Protected Sub popUp_AdresseAnzeigen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        SelektierteAdresseAnzeigen()
    End Sub

#End Region

End Class
