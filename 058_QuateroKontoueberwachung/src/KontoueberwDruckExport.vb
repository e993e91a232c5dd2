' Shows the cash-book entries of one account's current booking month in a read-only grid and
' exports that list to Excel. The constructor loads the account list and the grid once; after that
' a committed account choice reloads the grid, and the Excel button exports whatever DataTable the
' grid holds.
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen

''' <summary>
''' Print/export of the account watch: the entries of an account's booking month as a list,
''' handed to Excel.
''' </summary>
Public Class KontoüberwDruckExport
    Inherits Quatero.Basis.Forms.EvrovanForm

    Private WithEvents cmbKonto As New ComboBox With {.Dock = DockStyle.Top, .DropDownStyle = ComboBoxStyle.DropDownList}
    Private WithEvents btnExcel As New Button With {.Dock = DockStyle.Bottom, .Text = "&Excel Export"}
    Private ReadOnly grdListe As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True}

    Public Sub New()
        ' Passing Nothing leaves the combo on the item it selects after binding.
        Me.New(Nothing)
    End Sub

    Public Sub New(ByVal Konto As Konto)
        Controls.Add(grdListe)
        Controls.Add(cmbKonto)
        Controls.Add(btnExcel)
        cmbKonto.DisplayMember = "Kontoname"
        cmbKonto.ValueMember = "ID"
        cmbKonto.DataSource = KontoüConnect.SqlConnector.GetData("SELECT ID, Kontoname FROM Auftrag_Kreditoren_KtoStammdaten WHERE InKassenbuchAktiv = 1 ORDER BY Kontoname")
        ' Set after DataSource, so the value has items to match.
        If Konto IsNot Nothing Then cmbKonto.SelectedValue = Konto.ID
        LoadListe()
    End Sub

    Private Sub LoadListe()
        Dim konto As New Konto(UtilInt.NZ(cmbKonto.SelectedValue))
        ' The month is read from the account's master data each time, so the list shows the
        ' current booking month, not an earlier choice.
        konto.BuchungsMonat = konto.GetAktBuchungsMonat()
        Dim cmd = KontoüConnect.SqlConnector.CreateSqlCommand()
        cmd.CommandText = "SELECT BelegNr, BelegDatum, Einzahlung, Auszahlung, Verwendungszweck, Gegenkonto, RechNr FROM KassenbuchVorgänge " &
            "WHERE KontoNr=@KontoNr AND BuchungsJahr=@Jahr AND BuchungsMonat=@Monat ORDER BY BelegNr"
        cmd.Parameters.AddWithValue("@KontoNr", konto.ID)
        cmd.Parameters.AddWithValue("@Jahr", konto.BuchungsMonat.Year)
        cmd.Parameters.AddWithValue("@Monat", konto.BuchungsMonat.Month)
        ' The grid holds the fetched DataTable itself, which btnExcel_Click casts back for the
        ' export.
        grdListe.DataSource = KontoüConnect.SqlConnector.GetData(cmd)
    End Sub

    Private Sub cmbKonto_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbKonto.SelectionChangeCommitted
        LoadListe()
    End Sub

    Private Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click
        Dim excel As New ExcelCon
        If excel.CheckExcel() Then
            excel.NewWorkbook(Nothing)
            excel.Export(CType(grdListe.DataSource, DataTable), True)
            excel.Show()
        End If
    End Sub

End Class
