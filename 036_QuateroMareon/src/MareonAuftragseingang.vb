' Fills a grid with the stored order rows of this computer, read from the local table only. The
' portal is contacted only through the button, which first refreshes the company list and then the
' order list through the shared MareonConnect instance. A double click turns the row's ID into a
' MareonAuftrag, reads it and opens the details form. That form receives this form as its
' IAuftragDetailsCallForm, which exposes ShowAufträge and IsVisible.
Imports Quatero.Basis.Datentypen

''' <summary>
''' The incoming portal orders of this computer (Mareon_AuftragsListe), shown in MareonMain.
''' "Abrufen" fetches the list from the portal anew, a double click opens the order's details.
''' </summary>
Public Class MareonAuftragseingang
    Inherits Quatero.Basis.Forms.EvrovanForm
    Implements IAuftragDetailsCallForm

    Private ReadOnly grdAufträge As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
        .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False}
    Private WithEvents btnAbrufen As New Button With {.Text = "Abrufen", .Dock = DockStyle.Top}

    Public Sub New()
        Text = "Auftragseingang"
        Controls.Add(grdAufträge)
        ' WinForms docks the last-added control first, so the button takes the top edge and the
        ' Fill grid gets the space below it. Swapping the two Add calls would let the grid run
        ' under the button.
        Controls.Add(btnAbrufen)
        AddHandler grdAufträge.CellDoubleClick, AddressOf grdAufträge_CellDoubleClick
    End Sub

    Private Sub MareonAuftragseingang_Load(sender As Object, e As EventArgs) Handles Me.Load
        ShowAufträge(False)
    End Sub

    Public Sub ShowAufträge(ByVal NeuLaden As Boolean) Implements IAuftragDetailsCallForm.ShowAufträge
        Me.Cursor = Cursors.WaitCursor
        Try
            If NeuLaden Then
                ' The company list goes first because LoadAuftragsListe looks up each order's PN
                ' in Mareon_UnternehmensListe by SubUNR.
                MareonConnect.Create.LoadUnternehmensListe()
                MareonConnect.Create.LoadAuftragsListe()
            End If
            grdAufträge.DataSource = MareonConnect.SqlConnector.GetData("SELECT ID, AnzeigeAuftragsNr As [Auftrag], AuftragsStatus As [Status], AuftragsTyp As [Typ], " &
                " ErteiltAm As [Erteilt am], Schaetzkosten As [Schätzkosten], VorgangsNr As [Regieauftrag], SubUNR As [Unternehmen] " &
                " FROM Mareon_AuftragsListe WHERE RechnerID='" & MareonConnect.SqlConnector.GetSqlComputerId & "' ORDER BY ErteiltAm DESC")
        Finally
            ' Runs even when a portal call or the query throws, so the wait cursor never stays
            ' behind.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Public ReadOnly Property IsVisible As Boolean Implements IAuftragDetailsCallForm.IsVisible
        Get
            ' A closed and disposed form reports False through IsDisposed before Visible is read.
            Return Not IsDisposed AndAlso Visible
        End Get
    End Property

    Private Sub btnAbrufen_Click(sender As Object, e As EventArgs) Handles btnAbrufen.Click
        ShowAufträge(True)
    End Sub

    Private Sub grdAufträge_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs)
        ' Row index -1 is the column header, so double clicks on it are ignored.
        If e.RowIndex < 0 Then Exit Sub
        Dim ma As New MareonAuftrag(UtilInt.NZ(grdAufträge.Rows(e.RowIndex).Cells("ID").Value))
        ' Loads the order's stored data before the details form opens on it.
        ma.Nachlesen()
        Call New MareonAuftragDetails(ma, Me).Show()
    End Sub
End Class
