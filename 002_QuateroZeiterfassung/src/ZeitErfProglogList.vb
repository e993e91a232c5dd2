' Shows the program log entries of the 'ZeitErf' module in a grid, filtered by three combo boxes
' for area, user and priority. On load the user combo is filled, the first area is selected and
' the grid is loaded. Each change in any of the combos rebuilds the filter with GetDataFilter and
' reruns the query into BSDaten, which feeds both the grid and the navigator. Double-clicking a
' row opens a modal detail dialog for that row.
Imports Quatero.Basis.Datentypen

Public Class ZeitErfProglogList
    Private objTooltip As New ToolTip
    ''' <summary>
    ''' The defaults leave everything in: "%" matches any description under LIKE, and the full
    ''' Integer ranges let every user and priority through the range checks.
    ''' </summary>
    Private Class DataFilter
        Property Bereich As String = "%"
        Property BenutzerVon As Integer = Integer.MinValue
        Property BenutzerBis As Integer = Integer.MaxValue
        Property PrioritätVon As Integer = Integer.MinValue
        Property PrioritätBis As Integer = Integer.MaxValue
    End Class

    Private Sub ZeitErfProglogList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Combo user (Benutzer)
        LoadUser()
        cmbBereich.SelectedIndex = 0
        LoadVorschau()
        objTooltip.SetToolTip(grdVorschau, "Mehr Details durch Doppelklick auf einen Eintrag")
    End Sub

    ''' <summary>
    ''' The -999 row comes first and stands for all users with an empty name. Because of the LEFT
    ''' JOIN, a log user without a matching program resource still appears, with no name.
    ''' </summary>
    Private Sub LoadUser()
        '-999 ist Indikator für "Alle Benutzer"  
        cmbUser.DataSource = ZeitErfConnect.SqlConnector.GetData( _
         " SELECT -999 As BenutzerID, '' As BenutzerName " & _
         "UNION ALL " & _
         " SELECT DISTINCT [System_ProgLog].Benutzer As BenutzerID, pm_Ressourcen.Bezeichnung As BenutzerName " & _
         "  FROM [System_ProgLog] LEFT JOIN pm_Ressourcen ON pm_Ressourcen.RessourceID=[System_ProgLog].Benutzer " & _
         "  AND pm_Ressourcen.IstProgBenutzer=1 AND pm_Ressourcen.RessourceID > 0 " _
         )
    
        cmbUser.DisplayMember = "BenutzerName"
        cmbUser.ValueMember = "BenutzerID"
    End Sub

    Private Sub LoadVorschau()
        Me.Cursor = Cursors.WaitCursor
        Try

            Dim df As DataFilter = GetDataFilter()

            Dim sqlLoad As SqlClient.SqlCommand = ZeitErfConnect.SqlConnector.CreateSqlCommand()
            'Bereich,Benutzer,Priorität
            sqlLoad.CommandText = _
             " SELECT ID, Modul, Datum, pm_Ressourcen.Bezeichnung as Benutzer, Beschreibung, Wichtigkeit As Priorität " & _
             " FROM [System_Proglog] LEFT JOIN pm_Ressourcen ON pm_Ressourcen.RessourceID=[System_ProgLog].Benutzer " & _
             " AND pm_Ressourcen.IstProgBenutzer=1 AND pm_Ressourcen.RessourceID > 0 " & _
             " WHERE Beschreibung LIKE @Bereich AND (Benutzer >= @BenutzerVon AND Benutzer <= @BenutzerBis)  AND (Wichtigkeit >= @PrioritätVon AND Wichtigkeit <= @PrioritätBis)" & _
             " AND Modul LIKE 'ZeitErf' ORDER BY ID "
            ' A single user is sent as an equal lower and upper bound, so the same range condition
            ' in the SQL serves both all users and one user.
            sqlLoad.Parameters.AddWithValue("@Bereich", df.Bereich)
            sqlLoad.Parameters.AddWithValue("@BenutzerVon", df.BenutzerVon)
            sqlLoad.Parameters.AddWithValue("@BenutzerBis", df.BenutzerBis)
            sqlLoad.Parameters.AddWithValue("PrioritätVon", df.PrioritätVon)
            sqlLoad.Parameters.AddWithValue("PrioritätBis", df.PrioritätBis)

            BSDaten.DataSource = ZeitErfConnect.SqlConnector.GetData(sqlLoad)
            EvrovanBindingNavigator1.BindingSource = BSDaten
            ' Clearing the source first makes the grid rebuild its columns from the new table
            ' before the column settings below are applied.
            grdVorschau.DataSource = Nothing
            grdVorschau.DataSource = BSDaten
            ' The columns are looked up by the aliases in the SELECT, so renaming an alias there
            ' breaks these lines.
            grdVorschau.Columns("ID").Visible = False
            grdVorschau.Columns("Beschreibung").Width = 300
            grdVorschau.Columns("Datum").Width = 120

            ' The grid shows the newest entries first, even though the query orders by ID.
            grdVorschau.Sort(grdVorschau.Columns("Datum"), System.ComponentModel.ListSortDirection.Descending)

            grdVorschau.Focus()

        Catch ex As Exception

        Finally
            ' The cursor is reset in Finally so that it is restored even when loading throws.
            Me.Cursor = Nothing
        End Try

    End Sub

    Private Function GetDataFilter() As DataFilter
        Dim df As New DataFilter

        'cmbBereich
        Select Case cmbBereich.SelectedItem
            ' Only this item narrows the area. Any other selection keeps the "%" default.
            Case "Monatsabschluss"
                df.Bereich = "%Monatsabschluss neu geladen:%"
        End Select
        'cmbUser
        If UtilInt.NZ(cmbUser.SelectedValue) = -999 Then
            'Alle Benutzer: keine Filterung!
            df.BenutzerVon = Int32.MinValue
            df.BenutzerBis = Int32.MaxValue
        Else
            ' A specific user, e.g. ID 7, gives Benutzer >= 7 AND Benutzer <= 7.
            df.BenutzerVon = UtilInt.NZ(cmbUser.SelectedValue)
            df.BenutzerBis = UtilInt.NZ(cmbUser.SelectedValue)
        End If
        'cmbPrio:
        Select Case UtilString.NZ(cmbPrio.SelectedItem)
            ' Each priority label maps to one Wichtigkeit value from 0 to 3. An empty or unknown
            ' selection falls to Case Else and keeps the full range.
            Case "nicht zugewiesen"
                df.PrioritätVon = 0
                df.PrioritätBis = 0
            Case "unkritisch"
                df.PrioritätVon = 1
                df.PrioritätBis = 1
            Case "kritisch"
                df.PrioritätVon = 2
                df.PrioritätBis = 2
            Case "sehr kritisch"
                df.PrioritätVon = 3
                df.PrioritätBis = 3
            Case Else
                df.PrioritätVon = Int32.MinValue
                df.PrioritätBis = Int32.MaxValue
        End Select

        Return df
    End Function

    ''' <summary>
    ''' One handler serves all three combos, so every selection change reruns the whole query.
    ''' </summary>
    Private Sub cmb_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbBereich.SelectedValueChanged, cmbPrio.SelectedValueChanged, cmbUser.SelectedValueChanged
        LoadVorschau()
    End Sub


    Private Sub grdVorschau_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdVorschau.CellDoubleClick
        ' A RowIndex of -1 is the header row and is ignored.
        If e.RowIndex > -1 Then
            'Neue ZeitErfProglogMonAbschlDetails Maske mit der gewählten Zeile aufrufen
            Dim objDetails As New ZeitErfProglogMonAbschlDetails(grdVorschau.Rows(e.RowIndex))
            objDetails.ShowDialog()
        End If
    End Sub


End Class
