' Implements a search dialog that lists addresses and their KDAnlage entries from
' KDConnect.DatenSuche, filtered by search word, address subgroup and search-field option. It
' turns the confirmed grid selection into one KDAnlage or a KDAnlageCollection. Every constructor
' funnels into the three-argument one, which fills the combo boxes, applies the subgroup, restores
' the field option from the registry and runs a first search. OK, double-click or Enter set m_OK,
' and FormClosed converts the selection only when it is set; callers then read AuswahlKDAnlage or
' AuswahlKDAnlagen. The create buttons can instead produce a new address of group AdrGruppe.Kunde
' as the result.
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Datentypen.UtilString
Imports Quatero.Controls
Imports Quatero.Adressen.Allgemein
Imports System.ComponentModel
Imports System.Data.SqlClient

Public Class KDSuche
    ''' <summary>
    ''' Set to True only by OK, a grid double-click or Enter in the grid, and reset by cancel and
    ''' create, so FormClosed knows whether to read the grid.
    ''' </summary>
    Private m_OK As Boolean
    Private m_KDAnlage As KDAnlage = Nothing
    Private m_KDAnlagen As KDAnlageCollection = Nothing
    Private m_MehrfachAuswahl As Boolean
    Private m_NurAnlageAdressen As Boolean

    ''' <summary>
    ''' -1 means no subgroup filter and matches the 'Alle' row that LoadFormular puts first in the
    ''' combo.
    ''' </summary>
    Private m_UnterGruppe As Integer = -1

    Sub New()
        Me.New("")
    End Sub

    ''' <summary>
    ''' Me.New("") has already run the first search before MultiSelect is switched on, so that
    ''' search happens with single selection.
    ''' </summary>
    Sub New(ByVal MehrfachAuswahl As Boolean)
        Me.New("")
        m_MehrfachAuswahl = MehrfachAuswahl
        If m_MehrfachAuswahl Then
            grdSuche.MultiSelect = True
        End If
    End Sub

    Sub New(ByVal SuchWort As String)
        Me.New(SuchWort, False)
    End Sub

    Sub New(ByVal SuchWort As String, ByVal NurAnlageAdressen As Boolean)
        Me.New(SuchWort, NurAnlageAdressen, -1)
    End Sub

    Sub New(ByVal SuchWort As String, ByVal NurAnlageAdressen As Boolean, ByVal UnterGruppe As Integer)
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        txtSuchwort.Text = SuchWort
        m_NurAnlageAdressen = NurAnlageAdressen
        m_UnterGruppe = UnterGruppe

        ' The combo boxes need their DataSource before SelectedValue can be set below.
        LoadFormular()

        If m_UnterGruppe >= 0 Then
            Try
                cmbUnterGruppe.SelectedValue = m_UnterGruppe
                ' An unknown subgroup number leaves SelectedValue as Nothing, so it falls back to
                ' -1 ('Alle'), the same as when setting it throws.
                If cmbUnterGruppe.SelectedValue Is Nothing Then
                    cmbUnterGruppe.SelectedValue = -1
                End If
            Catch ex As Exception
                cmbUnterGruppe.SelectedValue = -1
            End Try
        End If
        ' Restores the option saved in FormClosed, defaulting to 0.
        cmbSuchFelder.SelectedValue = RegistryInt.GetSetting(RegistrySection.AppSettings, "Suche_FelderOption", 0)

        Suchen()

        ' When a given search word found rows, the grid comes first in tab order, so the keyboard
        ' starts on the results.
        If Not IsStringLeer(SuchWort) And grdSuche.RowCount > 0 Then
            grdSuche.TabIndex = 0
            txtSuchwort.TabIndex = 3

        End If
    End Sub

    ''' <summary>
    ''' Runs on every close, including cancel and create, but builds results only when m_OK is True.
    ''' </summary>
    Private Sub KDSuche_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        If m_OK Then
            If grdSuche.SelectedRows.Count > 0 Then
                If m_MehrfachAuswahl Then
                    'Mehrfachauswahl
                    m_KDAnlagen = New KDAnlageCollection
                    Dim AnlageID As Integer

                    ' Walks SelectedRows from the last index to the first, so the collection holds
                    ' them in reverse order and m_KDAnlage ends as SelectedRows(0).
                    For i As Integer = grdSuche.SelectedRows.Count - 1 To 0 Step -1
                        AnlageID = UtilInt.NZ(grdSuche.SelectedRows(i).Cells("AnlageID").Value)
                        m_KDAnlage = New KDAnlage
                        ' A positive AnlageID loads the stored KDAnlage and its address; 0 or an
                        ' empty cell (via NZ) gives a KDAnlage with AnlageID 0 that wraps only the
                        ' Kunde address from AdrNummer.
                        If AnlageID > 0 Then
                            m_KDAnlage.AnlageID = AnlageID
                            m_KDAnlage.Nachlesen()
                            m_KDAnlage.LoadAnlageAdresse()
                        Else
                            m_KDAnlage.AnlageID = 0
                            m_KDAnlage.AnlageAdresse = New Adresse(UtilInt.NZ(grdSuche.SelectedRows(i).Cells("AdrNummer").Value), AdrGruppe.Kunde)
                            m_KDAnlage.AnlageAdresse.Nachlesen()
                        End If
                        m_KDAnlagen.Add(m_KDAnlage)
                    Next
                Else
                    'Einzelauswahl
                    Dim AnlageID As Integer = UtilInt.NZ(grdSuche.SelectedRows(0).Cells("AnlageID").Value)
                    m_KDAnlage = New KDAnlage

                    If AnlageID > 0 Then
                        m_KDAnlage.AnlageID = AnlageID
                        m_KDAnlage.Nachlesen()
                        m_KDAnlage.LoadAnlageAdresse()
                    Else
                        m_KDAnlage.AnlageID = 0
                        m_KDAnlage.AnlageAdresse = New Adresse(UtilInt.NZ(grdSuche.SelectedRows(0).Cells("AdrNummer").Value), AdrGruppe.Kunde)
                        m_KDAnlage.AnlageAdresse.Nachlesen()
                    End If
                End If
            End If
        End If

        ' Saved on every close so the next dialog reopens with the same field option.
        RegistryInt.SaveSetting(RegistrySection.AppSettings, "Suche_FelderOption", CInt(cmbSuchFelder.SelectedValue), 0)
    End Sub

    Private Sub LoadFormular()
        ' The UNION prepends a synthetic -1/'Alle' row, which ORDER BY Nummer keeps at the top.
        cmbUnterGruppe.DataSource = KDConnect.SqlConnector.GetData("SELECT -1 As Nummer, 'Alle' As Gruppe UNION ALL SELECT Nummer, Gruppe FROM AdrGruppe ORDER BY Nummer")
        cmbUnterGruppe.DisplayMember = "Gruppe"
        cmbUnterGruppe.ValueMember = "Nummer"

        cmbSuchFelder.DataSource = ComboBoxWert.GetComboBoxDataTable("0;SuchName;1;Suchname und Name1")
        cmbSuchFelder.DisplayMember = "Display"
        cmbSuchFelder.ValueMember = "Value"
    End Sub


    Private Sub btnSuchen_Click(sender As System.Object, e As System.EventArgs) Handles btnSuchen.Click
        Suchen()
    End Sub

    Private Sub btnAnlegen_Click(sender As System.Object, e As System.EventArgs) Handles btnAnlegen.Click, btnAnlegenKey.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' Keeps FormClosed from replacing the newly created address with a grid selection.
        m_OK = False
        Me.WindowState = FormWindowState.Minimized
        ' Minimizing and pumping messages lets the form repaint before the external create dialog
        ' takes over.
        Application.DoEvents()

        If Not AdrConnect.IsNeueAdrAktiv AndAlso Not App.IsTest AndAlso App.ProgrammModus.ProgrammNetModus = ProgrammNetModusTyp.NetNorm Then
            Me.Cursor = Cursors.Default

            ' Synchronous path: 0 means no address was created, and the form closes either way
            ' with m_KDAnlage unchanged.
            Dim AdrNummer As Integer = CInt(App.AccessApplication.Run("TpAdresseAnlegen", AdrGruppe.Kunde))

            If AdrNummer <> 0 Then
                Dim KDAdresse As New Adresse(AdrNummer, AdrGruppe.Kunde)
                KDAdresse.Nachlesen()

                m_KDAnlage = New KDAnlage
                m_KDAnlage.AnlageAdresse = KDAdresse
            End If

            Me.Close()
        Else
            ' Asynchronous path: the form stays open and the result arrives through
            ' AdresseAngelegtCallback.
            AdrConnect.AdresseAnlegen(AdrGruppe.Kunde, AddressOf AdresseAngelegtCallback)
        End If


    End Sub

    Public Sub AdresseAngelegtCallback(ByVal nAdrNeu As Adresse)
        ' Invoke runs NeueAdresseAuswählen on the thread that owns the form, whatever thread the
        ' callback comes from.
        Me.Invoke(New DelNeueAdresseAuswählen(AddressOf NeueAdresseAuswählen), nAdrNeu)
    End Sub

    Private Delegate Sub DelNeueAdresseAuswählen(ByVal nAdrNeu As Adresse)

    Private Sub NeueAdresseAuswählen(ByVal nAdrNeu As Adresse)

        ' Nothing means creation was abandoned, so the window is restored and the search stays
        ' open.
        If nAdrNeu IsNot Nothing Then
            Dim KDAdresse As New Adresse(nAdrNeu.Nummer, AdrGruppe.Kunde)
            KDAdresse.Nachlesen()

            m_KDAnlage = New KDAnlage
            m_KDAnlage.AnlageAdresse = KDAdresse


            Me.Close()
        Else
            Me.Cursor = Cursors.Default
            Me.WindowState = FormWindowState.Normal
        End If
    End Sub

    Private Sub cmbUnterGruppe_SelectionChangeCommitted(sender As Object, e As System.EventArgs) Handles cmbUnterGruppe.SelectionChangeCommitted
        Suchen()
    End Sub

    Private Sub cmbSuchFelder_SelectionChangeCommitted(sender As Object, e As System.EventArgs) Handles cmbSuchFelder.SelectionChangeCommitted
        ' Unlike a subgroup change, a field-option change searches again only when there is a
        ' search word.
        If Not IsStringLeer(txtSuchwort.Text) Then
            Suchen()
        End If
    End Sub

    Private Sub txtSuchwort_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtSuchwort.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Stops the Enter key from reaching the text box after it has started the search.
            e.SuppressKeyPress = True
            Suchen()
        End If
    End Sub

    Private Sub btnAbbrechen_Click(sender As System.Object, e As System.EventArgs) Handles btnAbbrechen.Click
        m_OK = False
        Me.Close()
    End Sub


    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        m_OK = True
        Me.Close()
    End Sub

    Private Sub grdSuche_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdSuche.CellDoubleClick
        ' Checks only that rows exist; FormClosed still builds nothing when no row is selected.
        If grdSuche.Rows.Count > 0 Then
            m_OK = True
            Me.Close()
        End If
    End Sub

    Private Sub grdSuche_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdSuche.KeyDown
        If e.KeyCode = Keys.Enter Then
            If grdSuche.SelectedRows.Count > 0 Then
                e.SuppressKeyPress = True
                m_OK = True
                Me.Close()
            End If
        End If
    End Sub

    Private Sub Suchen()
        Me.Cursor = Cursors.WaitCursor
        ' The combo values are cast directly, relying on the constructor having filled both boxes.
        Dim dtSuche As DataTable = KDConnect.DatenSuche(txtSuchwort.Text, CInt(cmbUnterGruppe.SelectedValue), CType(cmbSuchFelder.SelectedValue, AdrConnect.AdrSuchFelderOption), m_NurAnlageAdressen)
        bs.DataSource = dtSuche

        bNavErgebnis.BindingSource = bs


        ' Clearing the DataSource first makes the grid rebuild its columns for the new table.
        grdSuche.DataSource = Nothing
        grdSuche.DataSource = bs

        ' DatenSuche must return the Gruppe, AnlageID and UnterGruppe columns, and FormClosed also
        ' reads AdrNummer.
        grdSuche.Columns("Gruppe").Visible = False
        grdSuche.Columns("AnlageID").Visible = False

        grdSuche.Columns("UnterGruppe").HeaderText = "Gruppe"

        SetFokus()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub SetFokus()

        If grdSuche.Rows.Count > 0 Then
            ' Preselecting the first row lets Enter or OK confirm it straight away.
            grdSuche.Rows(0).Selected = True
            grdSuche.Focus()
        Else
            txtSuchwort.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Meaningful after the form has closed; Nothing if nothing was chosen or created.
    ''' </summary>
    Public ReadOnly Property AuswahlKDAnlage() As KDAnlage
        Get
            Return m_KDAnlage
        End Get
    End Property
    ''' <summary>
    ''' Typed as Object; holds a KDAnlageCollection only after a confirmed multi-selection,
    ''' otherwise Nothing.
    ''' </summary>
    Public ReadOnly Property AuswahlKDAnlagen() As Object
        Get
            Return m_KDAnlagen
        End Get
    End Property

    Public ReadOnly Property MehrfachAuswahl() As Boolean
        Get
            Return m_MehrfachAuswahl
        End Get
    End Property

    Public ReadOnly Property NurAnlageAdressen() As Boolean
        Get
            Return m_NurAnlageAdressen
        End Get
    End Property
End Class
