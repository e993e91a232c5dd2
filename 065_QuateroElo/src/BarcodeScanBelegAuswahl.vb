''' <summary>
''' Lets the user pick one document from a grid after a barcode scan and hands it back to the
''' caller. The constructor that takes a list stores it, and Load turns it into a four-column
''' DataTable bound to the grid. A double-click or OK copies the selected row into a new Auswahl and
''' closes with OK. Any other close ends as Cancel.
''' </summary>
Public Class BarcodeScanBelegAuswahl

    Public Property Auswahl As BelegAuswahlDokument
    Private _Belege As List(Of BelegAuswahlDokument)

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub New(Belege As List(Of BelegAuswahlDokument))
        Me.New()
        ' With the parameterless constructor this stays Nothing, and ShowData then leaves the grid
        ' unbound.
        _Belege = Belege
    End Sub

    Private Sub BarcodeScanBelegAuswahl_Load(sender As Object, e As EventArgs) Handles Me.Load
        ShowData()
    End Sub

    Private Sub BarcodeScanBelegAuswahl_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Forcing every non-OK close to Cancel means closing by the window button also reads as
        ' Cancel.
        If Me.DialogResult = DialogResult.OK Then
            Return
        Else
            Me.DialogResult = DialogResult.Cancel
        End If

    End Sub
    Private Sub ShowData()
        If _Belege IsNot Nothing Then

            ' These column names must match the Cells lookups in SetDokument.
            Dim dt As New DataTable()
            dt.Columns.Add("ProjektNr")
            dt.Columns.Add("LieferscheinNr")
            dt.Columns.Add("AbschlRechNr")
            dt.Columns.Add("GutschriftNr")
            For Each _dok As BelegAuswahlDokument In _Belege
                Dim row As DataRow = dt.NewRow()
                row("ProjektNr") = _dok.ProjektNr
                row("LieferscheinNr") = _dok.LieferscheinNr
                row("AbschlRechNr") = _dok.AbschlRechNr
                row("GutschriftNr") = _dok.GutschriftNr
                dt.Rows.Add(row)
            Next

            Me.grdDokumente.DataSource = dt
        End If
    End Sub

    Private Sub grdDokumente_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdDokumente.CellDoubleClick
        SetDokument()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        SetDokument()
    End Sub

    Private Sub btnAbbrechen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
        Me.Close()
    End Sub

    Private Sub SetDokument()
        ' A new object is filled from the first selected row, so Auswahl is not the same instance
        ' as any item in the list passed in.
        Auswahl = New BelegAuswahlDokument
        Auswahl.ProjektNr = grdDokumente.SelectedRows(0).Cells("ProjektNr").Value
        Auswahl.LieferscheinNr = grdDokumente.SelectedRows(0).Cells("LieferscheinNr").Value
        Auswahl.AbschlRechNr = grdDokumente.SelectedRows(0).Cells("AbschlRechNr").Value
        Auswahl.GutschriftNr = grdDokumente.SelectedRows(0).Cells("GutschriftNr").Value

        ' DialogResult is set before Close so FormClosing sees OK and keeps it.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class

Public Class BelegAuswahlDokument
    Public Property ProjektNr As String
    Public Property LieferscheinNr As String
    Public Property AbschlRechNr As String
    Public Property GutschriftNr As String
End Class
