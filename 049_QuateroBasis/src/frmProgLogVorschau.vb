' Shows the rows of the System_ProgLog table in a grid and lets the user narrow them by module,
' user, priority and description text. On load, LoadFormular fills the three combo boxes from
' values found in the log, and then ShowData runs the query. Each combo selection, the search
' button and Enter in the description box call ShowData again. ShowData asks GetDataFilter to turn
' the current control state into a DataFilter and binds the result through bsVorschau to the grid
' and navigator. One open instance is kept in a shared field that Create hands out and FormClosing
' clears.
Imports Quatero.Basis.Datentypen

Public Class frmProgLogVorschau


    ''' ----------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Variable , um das Formular als Singelton zu deklarieren
    ''' </summary>
    ''' ----------------------------------------------------------------------------------------------------
    Private Shared _CurrentForm As frmProgLogVorschau

    ''' ----------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Singelton Konstrukt, es wird nur einmal Form erstellt; etweiter Aufruf holt einfach ein 
    ''' Referenz der Form
    ''' </summary>
    ''' ----------------------------------------------------------------------------------------------------
    Public Shared Function Create() As frmProgLogVorschau
        ' Builds the form lazily. Later calls return the same instance until FormClosing sets the
        ' field back to Nothing.
        If _CurrentForm Is Nothing Then
            _CurrentForm = New frmProgLogVorschau
        End If

        Return _CurrentForm

    End Function

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

    End Sub


    Private Sub frmProgLogVorschau_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' LoadFormular must run first, because GetDataFilter reads SelectedValue from the combos,
        ' and they only hold rows once their DataSource is set.
        LoadFormular()
        ShowData()
    End Sub

    Private Sub frmProgLogVorschau_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Clearing the field makes the next Create build a new form instead of returning the
        ' closed one.
        _CurrentForm = Nothing
    End Sub

#Region "Variables"

    ''' <summary>
    ''' Carries the parameter values for the ShowData query. The defaults, '%' for the LIKE columns
    ''' and the full Integer range for the Von/Bis pairs, place no restriction on the rows.
    ''' </summary>
    Private Class DataFilter
        Public Property Modul As String = "%"
        Public Property BenutzerVon As Integer = Integer.MinValue
        Public Property BenutzerBis As Integer = Integer.MaxValue
        Public Property Beschreibung As String = "%"
        Public Property PrioritätVon As Integer = Integer.MinValue
        Public Property PrioritätBis As Integer = Integer.MaxValue
    End Class

#End Region

#Region "Methods"

    ''' ----------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Initiale Beladung der Controls mit Values
    ''' </summary>
    ''' ----------------------------------------------------------------------------------------------------
    Private Sub LoadFormular()
        'Vorbelegung der Combo Auswahlfelder
        'Modul
        cmbModulAuswahl.DataSource = DbConnect.SqlConnector.GetData(" SELECT '' As Modul, '%' As ModulValue UNION ALL " & _
                                                                    " SELECT DISTINCT Modul, Modul As ModulValue FROM [System_ProgLog] ")
        ' The leading row shows empty text but carries '%' as its value, so choosing it makes the
        ' LIKE in ShowData match every module.
        cmbModulAuswahl.DisplayMember = "Modul"
        cmbModulAuswahl.ValueMember = "ModulValue"
        'Benutzer
        cmbBenutzerAuswahl.DataSource = DbConnect.SqlConnector.GetData(" SELECT -999 As BenutzerID, '' As BenutzerName UNION ALL " & _
                                                                       " SELECT DISTINCT [System_ProgLog].Benutzer As BenutzerID, pm_Ressourcen.Bezeichnung As BenutzerName  " & _
                                                                       " FROM [System_ProgLog] LEFT JOIN pm_Ressourcen ON pm_Ressourcen.RessourceID=[System_ProgLog].Benutzer  " & _
                                                                       "  AND pm_Ressourcen.IstProgBenutzer=1 AND pm_Ressourcen.RessourceID > 0 ")
        ' -999 marks the blank "all users" row, which GetDataFilter turns into the full Integer
        ' range. The pm_Ressourcen conditions sit in the ON clause, so users who are not program
        ' users still appear, with an empty name.
        cmbBenutzerAuswahl.DisplayMember = "BenutzerName"
        cmbBenutzerAuswahl.ValueMember = "BenutzerID"
        'Priorität
        Dim data As DataTable = DbConnect.SqlConnector.GetData(" SELECT -999 As PrioritätValue, '' As Priorität UNION ALL " & _
                                                               " SELECT DISTINCT Wichtigkeit As PrioritätValue, '' As Priorität FROM [System_ProgLog] ")
        ' Fills the empty Priorität column with the name of the matching ProgLog.Wichtigkeit
        ' member. For example, a stored value of 2 shows the name of the member whose value is 2.
        ' The -999 "all" row keeps its blank text.
        For Each dRow As DataRow In data.Rows
            If dRow Is Nothing Then Continue For
            If UtilInt.NZ(dRow("PrioritätValue")) = -999 Then Continue For

            Dim strPrio As String = [Enum].GetName(GetType(ProgLog.Wichtigkeit), UtilInt.NZ(dRow("PrioritätValue")))
            dRow("Priorität") = UtilString.NZ(strPrio)
        Next

        cmbPrioritätAuswahl.DataSource = data
        cmbPrioritätAuswahl.DisplayMember = "Priorität"
        cmbPrioritätAuswahl.ValueMember = "PrioritätValue"

    End Sub

#End Region

#Region "Event Handlers"

    ''' <summary>
    ''' Each filter combo re-runs the query at once. SelectionChangeCommitted is raised only by user
    ''' choices, not when LoadFormular assigns the DataSource.
    ''' </summary>
    Private Sub cmbModulAuswahl_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbModulAuswahl.SelectionChangeCommitted
        ShowData()
    End Sub

    Private Sub cmbSachbearbeiterAuswahl_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBenutzerAuswahl.SelectionChangeCommitted
        ShowData()
    End Sub

    Private Sub cmbPrioritätAuswahl_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPrioritätAuswahl.SelectionChangeCommitted
        ShowData()
    End Sub

    Private Sub txtBeschreibung_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBeschreibung.KeyDown
        ' Pressing Enter in the description box starts the same search as btnSuche.
        If e.KeyCode = Keys.Enter Then ShowData()
    End Sub

    Private Sub btnSuche_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSuche.Click
        ShowData()
    End Sub

#End Region

#Region "Data Selections and Filler"

    Private Function GetDataFilter() As DataFilter
        Dim result As New DataFilter
        'Modul
        result.Modul = UtilString.NZ(cmbModulAuswahl.SelectedValue)
        'Benutzer
        If UtilInt.NZ(cmbBenutzerAuswahl.SelectedValue) = -999 Then
            result.BenutzerVon = Integer.MinValue
            result.BenutzerBis = Integer.MaxValue
        Else
            result.BenutzerVon = UtilInt.NZ(cmbBenutzerAuswahl.SelectedValue)
            result.BenutzerBis = UtilInt.NZ(cmbBenutzerAuswahl.SelectedValue)
        End If
        'Priorität
        If UtilInt.NZ(cmbPrioritätAuswahl.SelectedValue) = -999 Then
            result.PrioritätVon = Integer.MinValue
            result.PrioritätBis = Integer.MaxValue
        Else
            result.PrioritätVon = UtilInt.NZ(cmbPrioritätAuswahl.SelectedValue)
            result.PrioritätBis = UtilInt.NZ(cmbPrioritätAuswahl.SelectedValue)
        End If
        'Beschreibung
        If UtilString.IsStringLeer(result.Beschreibung) = True Then
            result.Beschreibung = "%"
        Else
            ' Wraps the entered text in % so LIKE finds it anywhere in the description; for
            ' example, "Timeout" becomes "%Timeout%".
            result.Beschreibung = "%" & UtilString.NZ(txtBeschreibung.Text) & "%"
        End If

        Return result

    End Function

    Private Sub ShowData()

        Me.Cursor = Cursors.WaitCursor

        Dim df As DataFilter = GetDataFilter()

        Dim sql As SqlClient.SqlCommand = DbConnect.SqlConnector.CreateSqlCommand()
        ' All filters run in SQL as parameters. Rows whose Modul, Beschreibung, Benutzer or
        ' Wichtigkeit is NULL fail these comparisons, even with '%' and the open Integer bounds.
        sql.CommandText = " SELECT ID, Modul, Datum, pm_Ressourcen.Bezeichnung As Benutzer, Beschreibung, Wichtigkeit As Priorität " & _
                          " FROM [System_ProgLog] LEFT JOIN pm_Ressourcen ON pm_Ressourcen.RessourceID=[System_ProgLog].Benutzer " & _
                          " AND pm_Ressourcen.IstProgBenutzer=1 AND pm_Ressourcen.RessourceID > 0 " & _
                          " WHERE Modul LIKE @Modul AND Beschreibung LIKE @Beschreibung " & _
                          " AND (Benutzer >= @BenutzerVon AND Benutzer <= @BenutzerBis) " & _
                          " AND (Wichtigkeit >= @PrioritätVon AND Wichtigkeit <= @PrioritätBis) " & _
                          " ORDER BY ID "
        sql.Parameters.AddWithValue("@Modul", df.Modul)
        sql.Parameters.AddWithValue("@Beschreibung", df.Beschreibung)
        sql.Parameters.AddWithValue("@BenutzerVon", df.BenutzerVon)
        sql.Parameters.AddWithValue("@BenutzerBis", df.BenutzerBis)
        sql.Parameters.AddWithValue("@PrioritätVon", df.PrioritätVon)
        sql.Parameters.AddWithValue("@PrioritätBis", df.PrioritätBis)
        bsVorschau.DataSource = DbConnect.SqlConnector.GetData(sql)

        bNavVorschau.BindingSource = bsVorschau
        ' Setting DataSource to Nothing first forces the grid to rebind, even though bsVorschau is
        ' the same object. The column lookups below rely on the aliases from the query (ID,
        ' Beschreibung, Datum).
        grdVorschau.DataSource = Nothing
        grdVorschau.DataSource = bsVorschau
        grdVorschau.Columns("ID").Visible = False
        grdVorschau.Columns("Beschreibung").Width = 300
        grdVorschau.Columns("Datum").Width = 120
        ' For display, this grid sort by Datum descending replaces the query's ORDER BY ID.
        grdVorschau.Sort(grdVorschau.Columns("Datum"), ComponentModel.ListSortDirection.Descending)
        grdVorschau.Focus()

        Me.Cursor = Cursors.Default

    End Sub

#End Region

End Class
