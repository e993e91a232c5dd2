' Shows the company entries stored for this computer in a grid and marks those whose main company
' number has no address in group 1. Loading the form and pressing the fetch button both end in
' ShowData, and the fetch button first reloads the list through a new MareonConnect. Selecting a
' row copies its main company number into txtUNR. The painting and selection handlers read the
' column aliases AdresseAngelegt and Hauptunternehmen from the query, so those names must stay in
' step.
Imports Quatero.Basis.Datentypen
Imports Quatero.Controls

Public Class MareonUnternehmen

#Region "Eigenschaften und Initialisation"


#End Region

#Region "Form Load"

    Private Sub MareonUnternehmen_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ShowData()
    End Sub

    Private Sub MareonUnternehmen_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub


#End Region

#Region "Ibbildunggen Steuerung"


    Private Sub ShowData()
        Dim SQL As System.Data.SqlClient.SqlCommand = MareonConnect.SqlConnector.CreateSqlCommand
        ' AdresseAngelegt is 1 when an address in group 1 has Nummer equal to the row's UNR,
        ' otherwise 0, and it is converted to bit so the grid gets a boolean.
        SQL.CommandText =
        "SELECT Convert(bit, CASE   WHEN EXISTS (SELECT Nummer FROM Adressen WHERE Adressen.Gruppe=1 AND " & vbTab &
        vbTab & "    Adressen.Nummer=Mareon_UnternehmensListe.UNR) " & vbTab &
        "THEN 1    ELSE 0  END) As AdresseAngelegt," & vbTab & " UNR As Hauptunternehmen, SubUNR As UnternehmensNr, " &
        "PN As HandwerkerNr,  Bezeichnung, FesteStornierungsgruende As FesteStornoGründe,  " &
        "AlleFPAKatalogeLesen As VerwendetAlleEPAs, ZahlungsZielDeaktiviert As ZahlzielDeaktiv,  " &
        "VorbehaltStatusAktiviert, AuftragParkenAktiviert, SignaturAktiviert, ArchivAktiviert,  " &
        "SkontoDeaktiviert, RabattDeaktiviert, FPAMitRabattAktiviert, RechnungOhneErledigt  " &
        "FROM Mareon_UnternehmensListe WHERE RechnerID=@RechnerID "

        ' Only rows whose RechnerID matches this computer's ID are returned.
        SQL.Parameters.AddWithValue("@RechnerID", MareonConnect.SqlConnector.GetSqlComputerId)

        ' The old binding is cleared before the new table is bound.
        grdUntern.DataSource = Nothing
        grdUntern.DataSource = MareonConnect.SqlConnector.GetData(SQL)

    End Sub

    Private Sub grdUntern_CellPainting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles grdUntern.CellPainting

        ' A RowIndex of -1 is the header row, which has no data to check.
        If e.RowIndex >= 0 Then
            ' The check uses the row rather than the column, so every cell of a row without an
            ' address turns pink.
            If Not UtilBool.NZ(grdUntern("AdresseAngelegt", e.RowIndex).Value) Then
                e.CellStyle.BackColor = Color.LightPink
                e.CellStyle.SelectionBackColor = Color.LightCoral
            End If
        End If

    End Sub


    Private Sub grdUntern_SelectionChanged(sender As Object, e As System.EventArgs) Handles grdUntern.SelectionChanged
        If grdUntern.SelectedRows.Count > 0 Then
            txtUNR.Text = UtilString.NZ(grdUntern.SelectedRows(0).Cells("Hauptunternehmen").Value)
        End If
    End Sub


    Private Sub btnSchließen_Click(sender As System.Object, e As System.EventArgs) Handles btnSchließen.Click
        Me.Close()
    End Sub

    Private Sub btnAbrufen_Click(sender As System.Object, e As System.EventArgs) Handles btnAbrufen.Click
        ' The fetch and reload run on the UI thread, so the wait cursor stays until the grid is
        ' filled again.
        Me.Cursor = Cursors.WaitCursor
        Dim Con As MareonConnect = MareonConnect.Create
        Con.LoadUnternehmensListe()
        ShowData()
        Me.Cursor = Cursors.Default
    End Sub

#End Region

End Class
