''' <summary>
''' A Windows Forms dialog for choosing a postal code and place from the AdressenPLZ table. Load
''' runs a filtered query into grdPLZ. Enter in any search box, or the search button, runs the query
''' again. Double-click, Enter in the grid or OK copies the selected row's PLZ, Ort and Vorwahl into
''' AuswahlOrtschaft and closes with OK. Any other way of closing is turned into Cancel. Right-click
''' edit and delete act only on rows whose Ergänzt flag is true, and both refresh the grid
''' afterwards.
''' </summary>
Public Class AdrPLZOrt
    Private _AuswahlOrtschaft As AdressePLZ

    Public Sub New()
        Me.New(Nothing)
    End Sub

    ''' <summary>
    ''' When a PLZ is given, it seeds AuswahlOrtschaft and txtPLZ, so the first ShowData on Load
    ''' already filters by that prefix, e.g. "80" becomes LIKE '80%'. That seeded value stays in
    ''' AuswahlOrtschaft if the dialog is later cancelled.
    ''' </summary>
    Public Sub New(ByVal nPLZ As String)


        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        If nPLZ IsNot Nothing Then
            AuswahlOrtschaft = New AdressePLZ(nPLZ)
            If nPLZ IsNot Nothing Then
                txtPLZ.Text = nPLZ
            End If
        End If
    End Sub

    Private Sub AdrPLZOrt_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ShowData()
    End Sub

    ''' <summary>
    ''' Focus moves to the grid only when the query returned rows; otherwise the cursor stays in the
    ''' search fields.
    ''' </summary>
    Private Sub AdrPLZOrt_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        If grdPLZ.RowCount > 0 Then
            grdPLZ.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Only AdresseÜbernehmen sets OK, so closing through Abbrechen or the window's close box
    ''' always reports Cancel to the caller.
    ''' </summary>
    Private Sub AdrPLZOrt_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If Me.DialogResult <> Windows.Forms.DialogResult.OK Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        AdresseÜbernehmen()
    End Sub

    Private Sub btnAbbrechen_Click(sender As System.Object, e As System.EventArgs) Handles btnAbbrechen.Click
        Me.Close()
    End Sub

    Private Sub btnSuchen_Click(sender As Object, e As EventArgs) Handles btnSuchen.Click
        Suchen()
        grdPLZ.Focus()
    End Sub

    Private Sub txtSuchfelder_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtPLZ.KeyDown, txtOrt.KeyDown, txtVorwahl.KeyDown

        If e.KeyCode = Keys.Enter Then
            Suchen()
        End If

    End Sub

    Private Sub grdPLZ_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdPLZ.CellDoubleClick
        AdresseÜbernehmen()
    End Sub

    Private Sub grdPLZ_CellMouseDown(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdPLZ.CellMouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            If e.RowIndex >= 0 Then
                grdPLZ.SelectRow(e.RowIndex)
                If grdPLZ.SelectedRows.Count > 0 Then
                    Dim pop As New Basis.Forms.PopUp(grdPLZ)
                    ' Each menu entry receives the row's Ergänzt value as its last argument, and
                    ' both click handlers check that same flag again before acting.
                    pop.AddItem("Bearbeiten", "Bearbeiten", AddressOf popUp_PLZOrtBearbeiten_Click, Basis.Datentypen.UtilBool.NZ(grdPLZ.SelectedRows.Item(0).Cells("Ergänzt").Value))
                    pop.AddItem("Löschen", "Minus", AddressOf popUp_PLZOrtLöschen_Click, Basis.Datentypen.UtilBool.NZ(grdPLZ.SelectedRows.Item(0).Cells("Ergänzt").Value))
                    pop.Show()
                End If
            End If
        End If
    End Sub

    Private Sub grdPLZ_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles grdPLZ.KeyDown
        If e.KeyCode = Keys.Enter Then
            AdresseÜbernehmen()
        End If

    End Sub

    ''' <summary>
    ''' Does nothing when no row is selected, so the dialog stays open. Otherwise it builds a new
    ''' AdressePLZ, replacing any value set by the constructor, and passes each cell through
    ''' UtilString.NZ.
    ''' </summary>
    Private Sub AdresseÜbernehmen()
        If grdPLZ.SelectedRows.Count > 0 Then
            AuswahlOrtschaft = New AdressePLZ
            AuswahlOrtschaft.PLZ = Basis.Datentypen.UtilString.NZ(grdPLZ.SelectedRows.Item(0).Cells("PLZ").Value)
            AuswahlOrtschaft.Ort = Basis.Datentypen.UtilString.NZ(grdPLZ.SelectedRows.Item(0).Cells("Ort").Value)
            AuswahlOrtschaft.Vorwahl = Basis.Datentypen.UtilString.NZ(grdPLZ.SelectedRows.Item(0).Cells("Vorwahl").Value)
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If

    End Sub

    Private Sub ShowData()
        Dim cmd As System.Data.SqlClient.SqlCommand = AdrConnect.SqlConnector.CreateSqlCommand
        ' Eigen is aliased to Ergänzt because the popup and its handlers read the flag under that
        ' column name.
        cmd.CommandText = " SELECT ID, PLZ, Ort, Vorwahl, Eigen As Ergänzt" & _
            " FROM AdressenPLZ " & _
            " WHERE PLZ LIKE @PLZ AND Ort LIKE @Ort AND Vorwahl LIKE @Vorwahl" & _
            " ORDER BY PLZ, Ort "

        ' The filters travel as parameters rather than being concatenated into the SQL. An empty
        ' box yields "%", so that condition matches every non-null value.
        cmd.Parameters.AddWithValue("@PLZ", GetPLZFilter)
        cmd.Parameters.AddWithValue("@Ort", GetOrtFilter)
        cmd.Parameters.AddWithValue("@Vorwahl", GetVorwahlFilter)

        grdPLZ.DataSource = AdrConnect.SqlConnector.GetData(cmd)
        ' ID stays in the data source but is hidden, because edit and delete read it from the
        ' selected row.
        grdPLZ.Columns("ID").Visible = False
        grdPLZ.Columns("Ergänzt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

    End Sub

    Private Function GetPLZFilter() As String
        If Basis.Datentypen.UtilString.IsStringLeer(txtPLZ.Text) Then
            Return "%"
        Else
            ' PLZ and Vorwahl are prefix matches ("80" gives "80%"), whereas Ort below is a
            ' substring match ("berg" gives "%berg%").
            Return txtPLZ.Text & "%"
        End If
    End Function

    Private Function GetOrtFilter() As String
        If Basis.Datentypen.UtilString.IsStringLeer(txtOrt.Text) Then
            Return "%"
        Else
            Return "%" & txtOrt.Text & "%"
        End If
    End Function

    Private Function GetVorwahlFilter() As String
        If Basis.Datentypen.UtilString.IsStringLeer(txtVorwahl.Text) Then
            Return "%"
        Else
            Return txtVorwahl.Text & "%"
        End If
    End Function

    ''' <summary>
    ''' Used after every change of filter or data so that the grid reflects the current table
    ''' contents.
    ''' </summary>
    Private Sub Suchen()
        ShowData()
        If grdPLZ.Rows.Count > 0 Then
            grdPLZ.Focus()
        End If
    End Sub

    Public Property AuswahlOrtschaft As AdressePLZ
        Set(value As AdressePLZ)
            _AuswahlOrtschaft = value
        End Set
        Get
            Return _AuswahlOrtschaft
        End Get
    End Property

    Protected Sub popUp_PLZOrtBearbeiten_Click(sender As Object, e As EventArgs)
        If grdPLZ.SelectedRows.Count > 0 AndAlso Basis.Datentypen.UtilBool.NZ(grdPLZ.SelectedRows.Item(0).Cells("Ergänzt").Value) Then
            ' The editor is opened with the row's ID, and the grid is re-queried only when the
            ' editor returns OK.
            Dim ortschaft As New AdrPLZOrtBearbeiten(Basis.Datentypen.UtilInt.NZ(grdPLZ.SelectedRows.Item(0).Cells("ID").Value))
            If ortschaft.ShowDialog = Windows.Forms.DialogResult.OK Then
                Suchen()
            End If
        End If
    End Sub

    Protected Sub popUp_PLZOrtLöschen_Click(sender As Object, e As EventArgs)
        If grdPLZ.SelectedRows.Count > 0 AndAlso Basis.Datentypen.UtilBool.NZ(grdPLZ.SelectedRows.Item(0).Cells("Ergänzt").Value) Then
            ' An AdressePLZ is constructed from the row's ID and deleted, and the grid is then
            ' re-queried so that the removed row disappears.
            Dim ortschaft As New AdressePLZ(Basis.Datentypen.UtilInt.NZ(grdPLZ.SelectedRows.Item(0).Cells("ID").Value))
            ortschaft.Löschen()
            Suchen()
        End If
    End Sub

End Class
