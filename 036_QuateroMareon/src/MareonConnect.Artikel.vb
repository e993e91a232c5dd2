Imports Quatero.Basis.Vorgaben

Partial Public Class MareonConnect

    ''' <summary>
    ''' Takes the fixed prices of an agreement (all agreements when FPA is empty) of a company (all
    ''' when SubUNR is empty) into the articles of the Mareon dealer (setting Artikel_Mareon_HKZ):
    ''' the key as order and article number, the agreement as MatchCode, the company as
    ''' HerstellerNr. Articles already there are replaced. Runs in the background; Fertig gets the
    ''' command as its AsyncState.
    ''' </summary>
    Public Function MareonArtikelÜbernehmen(ByVal FPA As String, ByVal SubUNR As String, ByVal Fertig As AsyncCallback) As Boolean
        Dim cmd = SqlConnector.CreateSqlCommand()
        cmd.CommandText = "DELETE FROM Artikel WHERE HKZ=@HKZ AND MatchCode LIKE @FPA AND HerstellerNr LIKE @SubUNR AND BestellNr IN " &
            "(SELECT KeyNummer FROM Mareon_FestpreisListe WHERE RechnerID=@RechnerID AND Festpreisabkommen LIKE @FPA AND SubUNR LIKE @SubUNR); " &
            "INSERT INTO Artikel (BestellNr, HKZ, ArtikelNummer, Text1, MengenEinheit, MatchCode, Netto, HerstellerNr, AnlageDatum) " &
            "SELECT KeyNummer, @HKZ, KeyNummer, SUBSTRING(Kurztext, 1, 40), SUBSTRING(Einheit, 1, 4), Festpreisabkommen, Preis, SubUNR, GETDATE() " &
            "FROM Mareon_FestpreisListe WHERE RechnerID=@RechnerID AND Festpreisabkommen LIKE @FPA AND SubUNR LIKE @SubUNR"
        cmd.Parameters.AddWithValue("@HKZ", VorgabeStr.GetVorgabewert("Artikel_Mareon_HKZ", ""))
        cmd.Parameters.AddWithValue("@FPA", If(String.IsNullOrEmpty(FPA), "%", FPA))
        cmd.Parameters.AddWithValue("@SubUNR", If(String.IsNullOrEmpty(SubUNR), "%", SubUNR))
        cmd.Parameters.AddWithValue("@RechnerID", RechnerID())
        cmd.BeginExecuteNonQuery(Fertig, cmd)
        Return True
    End Function

End Class
