' Fills three tabs of the shown article and reorders its sub-articles, and also defines a small
' holder for the heating label's supplier IDs. The characteristics are read into an editable
' result, sqlRe_Merkmale, which the grid and the navigator share through BS_Merkmale.
' MerkmaleDatenSpeichern writes that result back, so it has something to save only after
' grdMerkmaleSetzen has run. The raw materials are read-only and are looked up by the dealer and
' order number in the fields, not by the article number. Moving a sub-article swaps its LfdNr in
' the table at once and then reloads the grid.
Imports System.Data.SqlClient
Imports Quatero.Controls
Imports Quatero.Artikel.Daten
Imports Quatero.Basis.Datentypen

''' <summary>
''' The characteristics, raw materials and sub-article order of the shown article.
''' </summary>
Partial Public Class ArtikelMain

    ''' <summary>The characteristics (Artikel_Merkmale_Elemente) of the article, editable.</summary>
    Private Sub grdMerkmaleSetzen()
        Dim ArtikelNr As Long
        ' TryParse leaves ArtikelNr at 0 when Nummer is empty or not a number, as for an article
        ' not yet saved, so the query then asks for ArtikelID 0.
        Long.TryParse(Nummer.Text, ArtikelNr)
        Dim cmd As New SqlCommand("SELECT * FROM Artikel_Merkmale_Elemente WHERE ArtikelID = @ArtikelID", Artikel_SqlConnector.SqlConnector.GetSqlCon)
        cmd.Parameters.AddWithValue("@ArtikelID", ArtikelNr)
        sqlRe_Merkmale = Artikel_SqlConnector.SqlConnector.GetDataEdit(cmd)
        Dim FC As New Artikel_FormularControls
        FC.grdMerkmaleCmbSetzen(grdMerkmale, "colMerkmale_Bezeichnung")
        ' The grid and the navigator share one BindingSource, so rows added or deleted with the
        ' navigator are the same rows that MerkmaleDatenSpeichern writes back.
        BS_Merkmale.DataSource = sqlRe_Merkmale.DataTable
        grdMerkmale.DataSource = BS_Merkmale
        bNavMerkmale.BindingSource = BS_Merkmale
    End Sub

    ''' <summary>Writes the edited, added and removed characteristics back.</summary>
    Private Sub MerkmaleDatenSpeichern()
        ' Stays Nothing until the characteristics tab has been filled once; there is then nothing
        ' to write.
        If sqlRe_Merkmale Is Nothing Then Exit Sub
        ' The grid and then the BindingSource are ended first, so the cell still being typed in
        ' and the current row reach the DataTable before SaveChanges; without this the last edit
        ' would not be written.
        grdMerkmale.EndEdit()
        BS_Merkmale.EndEdit()
        sqlRe_Merkmale.SaveChanges()
    End Sub

    ''' <summary>The raw materials (Artikel_Rohstoffe) of the article.</summary>
    Private Sub grdRohstoffeSetzen()
        ' Uses the texts of the HKZ and BestellNr fields as the key, so it reflects what is on
        ' screen even before a save; GetData gives a plain table, so edits in this grid are not
        ' written back.
        Dim cmd As New SqlCommand("SELECT ID, InterneID, VerarbeitungsKennzeichen, Gewicht, PreisBasis, Merker FROM Artikel_Rohstoffe WHERE HKZ = @HKZ AND Bestellnr = @BestellNr", Artikel_SqlConnector.SqlConnector.GetSqlCon)
        cmd.Parameters.AddWithValue("@HKZ", UtilString.NZ(HKZ.Text, ""))
        cmd.Parameters.AddWithValue("@BestellNr", UtilString.NZ(BestellNr.Text, ""))
        grdRohstoffe.DataSource = Artikel_SqlConnector.SqlConnector.GetData(cmd)
    End Sub

    Private Sub UnterArtikelRauf()
        UnterArtikelVerschieben(-1)
    End Sub

    Private Sub UnterArtikelRunter()
        UnterArtikelVerschieben(1)
    End Sub

    ''' <summary>
    ''' Swaps the chosen sub-article with its neighbour above (Richtung -1) or below (+1) and keeps
    ''' it chosen.
    ''' </summary>
    Private Sub UnterArtikelVerschieben(ByVal Richtung As Integer)
        If grdUnterArtikel.CurrentRow Is Nothing Then Exit Sub
        Dim Zeile As Integer = grdUnterArtikel.CurrentRow.Index
        Dim Ziel As Integer = Zeile + Richtung
        ' A move past either end does nothing: with four rows, the first row moving up gives Ziel
        ' -1 and the last moving down gives Ziel 4.
        If Ziel < 0 OrElse Ziel >= grdUnterArtikel.Rows.Count Then Exit Sub
        ' The stored LfdNr values are swapped, not the row indices: rows holding LfdNr 2 and 5 end
        ' up with 5 and 2, so gaps in the numbering stay as they are.
        Dim LfdNr As Integer = UtilInt.NZ(grdUnterArtikel.Rows(Zeile).Cells("Lfdnr").Value, 0)
        Dim ZielLfdNr As Integer = UtilInt.NZ(grdUnterArtikel.Rows(Ziel).Cells("Lfdnr").Value, 0)
        ' Through -1, since (HKZ, BestellNr, LfdNr) is the key.
        Dim cmd As New SqlCommand("UPDATE Artikel_UnterArtikel SET LfdNr = -1 WHERE HauptHKZ = @HKZ AND HauptBestellNr = @BestellNr AND LfdNr = @Von; " &
                                  "UPDATE Artikel_UnterArtikel SET LfdNr = @Von WHERE HauptHKZ = @HKZ AND HauptBestellNr = @BestellNr AND LfdNr = @Nach; " &
                                  "UPDATE Artikel_UnterArtikel SET LfdNr = @Nach WHERE HauptHKZ = @HKZ AND HauptBestellNr = @BestellNr AND LfdNr = -1", Artikel_SqlConnector.SqlConnector.GetSqlCon)
        cmd.Parameters.AddWithValue("@HKZ", UtilString.NZ(HKZ.Text, ""))
        cmd.Parameters.AddWithValue("@BestellNr", UtilString.NZ(BestellNr.Text, ""))
        cmd.Parameters.AddWithValue("@Von", LfdNr)
        cmd.Parameters.AddWithValue("@Nach", ZielLfdNr)
        cmd.ExecuteNonQuery()
        Dim Ctrls As New Artikel_FormularControls.ArtikelControls
        Ctrls.HKZ = UtilString.NZ(HKZ.Text, "")
        Ctrls.BestellNummer = UtilString.NZ(BestellNr.Text, "")
        Ctrls.grdUnterArtikelSetzen(grdUnterArtikel)
        ' The grid is reloaded from the table, so the moved row is chosen again by its new index;
        ' the guard covers a reload that returns fewer rows.
        If Ziel < grdUnterArtikel.Rows.Count Then grdUnterArtikel.CurrentCell = grdUnterArtikel.Rows(Ziel).Cells("Lfdnr")
    End Sub

End Class

''' <summary>
''' The supplier IDs of the heating label (table Heizungslabel_LieferantenID: LieferantenID,
''' Bezeichnung).
''' </summary>
Public Class HeatingLabel_LiefernantenIDs

    ''' <summary>
    ''' Nothing until ListeAktualisieren has run once.
    ''' </summary>
    Public Property Liste As DataTable

    ''' <summary>Reads the supplier IDs afresh.</summary>
    Public Sub ListeAktualisieren()
        Liste = Artikel_SqlConnector.SqlConnector.GetData("SELECT LieferantenID, Bezeichnung FROM Heizungslabel_LieferantenID ORDER BY Bezeichnung")
    End Sub

End Class
