' Shows, in a window, the goods receipts booked against one invoice number, grouped per purchase
' order, delivery note and delivery date, with the summed purchase value. Right-clicking a row
' opens a menu whose entry passes that row's order number to the host Access application. The
' constructor loads the grid straight away, so the window is filled when it opens.
Imports Quatero.Controls.UtilEvrovanDataGridView
Imports Quatero.Kreditoren.KrediConnect
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms

Public Class KrediVerwLieferscheine
    Private m_RechNr As String
    Private m_LiefNr As Integer

    Public Sub New(ByVal RechNr As String, ByVal LiefNr As Integer)
        InitializeComponent()
        m_RechNr = RechNr
        m_LiefNr = LiefNr
        ' Runs after InitializeComponent because the grid control has to exist before it is given
        ' data.
        ShowLieferscheine(m_RechNr, m_LiefNr)
    End Sub


    Public Sub ShowLieferscheine(RechNr As String, LiefNr As Integer)

        grdLieferscheine.DataSource = SqlConnector.GetData("SELECT BestellWarenEin.KopfNummer As BestellungNr, BestellWarenEin.LieferscheinNummer, BestellWarenEin.LieferDatum, " & _
                                                " Sum(BestellWarenEin.Ek * BestellWarenEin.Stueck) AS [EK-Preis], BestellWarenEin.RechnungsNummer " & _
                                                " FROM BestellWarenEin WHERE RechnungsNummer='" & Replace(RechNr, "'", "''") & "' GROUP BY BestellWarenEin.KopfNummer, BestellWarenEin.LieferscheinNummer, " & _
                                                " BestellWarenEin.LieferDatum, BestellWarenEin.RechnungsNummer")
        ' The column names must match the aliases in the query above, or the formats have no
        ' column to apply to.
        grdLieferscheine.SetColumnFormat("EK-Preis", Quatero.Controls.EvrovanDataGridViewColumnFormat.Betrag)
        grdLieferscheine.SetColumnFormat("LieferDatum", Quatero.Controls.EvrovanDataGridViewColumnFormat.Datum)
    End Sub


    Private Sub grdLieferscheine_CellMouseDown(sender As System.Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdLieferscheine.CellMouseDown
        Dim popUpMenu As PopUp

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            ' A row index of -1 means the header row, which gets no menu.
            If e.RowIndex >= 0 Then
                ' Selecting the clicked row first lets the menu handler read it through
                ' SelectedRows(0).
                grdLieferscheine.SelectRow(e.RowIndex)
                popUpMenu = New PopUp(Me)
                popUpMenu.AddItem("Bestellung anzeigen", "Bestellwesen", AddressOf popUp_BestellungAnzeigen_Click)
                popUpMenu.Show()
            End If
        End If
    End Sub

    Protected Sub popUp_BestellungAnzeigen_Click(ByVal sender As Object, ByVal e As EventArgs)

        If grdLieferscheine.SelectedRows.Count < 0 Then
            Exit Sub
        End If
        ' Reads the BestellungNr alias defined in the grid query.
        Dim BestellungNr As String = UtilString.NZ(grdLieferscheine.SelectedRows(0).Cells("BestellungNr").Value)

        ' In test mode the order is not opened.
        If Not Basis.App.CheckIsTest() Then
            Basis.App.AccessApplication.Run("OpenBestellung", BestellungNr)
        End If

    End Sub
End Class
