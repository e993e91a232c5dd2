Imports System.Data.SqlClient

Namespace Global.BelleTra.Artikel.Allgemein
    ''' <summary>
    ''' Books stock of an article: the stock (Bestand) changes by Zugang less Abgang, a receipt sets
    ''' the purchase price and date, an issue the sales date; with Protokollieren the booking is
    ''' written to Artikel_BestandBuchungen with the text given.
    ''' </summary>
    Public NotInheritable Class Buchung
        Private Sub New()
        End Sub

        Public Shared Function LagerBuchenV2(ByVal ArtikelIdent As Integer, ByVal ZugangMenge As Double, ByVal AbgangMenge As Double,
                                             Optional ByVal Ek As Double = 0, Optional ByVal EKDatumSetzen As Boolean = True,
                                             Optional ByVal VKDatumSetzen As Boolean = True, Optional ByVal EKDatumAbweichend As Date = Nothing,
                                             Optional ByVal VKDatumAbweichend As Date = Nothing, Optional ByVal Protokollieren As Boolean = False,
                                             Optional ByVal ProtokollText As String = "", Optional ByVal FilialNr As Long = Nothing,
                                             Optional ByVal Mitarbeiter As String = "", Optional ByVal VE_EAN As String = "") As Boolean
            Return LagerBuchen(ArtikelIdent, ZugangMenge, AbgangMenge, Ek, 0, "", 0, EKDatumSetzen, VKDatumSetzen, EKDatumAbweichend,
                               VKDatumAbweichend, Protokollieren, ProtokollText, FilialNr, Mitarbeiter, VE_EAN)
        End Function

        ''' <summary>False when the article does not exist. A date left empty (Nothing or MinValue) means now.</summary>
        Public Shared Function LagerBuchen(ByVal ArtikelIdent As Integer, ByVal ZugangMenge As Double, ByVal AbgangMenge As Double,
                                           ByVal Ek As Double, ByVal LagerNr As Long, ByVal ZugangsOrt As String, ByVal LieferantNR As Long,
                                           ByVal EKDatumSetzen As Boolean, ByVal VKDatumSetzen As Boolean, ByVal EKDatumAbweichend As Date,
                                           ByVal VKDatumAbweichend As Date, ByVal Protokollieren As Boolean, ByVal ProtokollText As String,
                                           ByVal FilialNr As Long, ByVal Mitarbeiter As String, Optional ByVal VE_EAN As String = "") As Boolean
            Dim Con As SqlConnection = Quatero.Basis.Datenbank.SqlConnect.GetSqlCon
            Dim Cmd As New SqlCommand("SELECT Bestand FROM Artikel WHERE Artikelident = @Ident", Con)
            Cmd.Parameters.AddWithValue("@Ident", ArtikelIdent)
            Dim Alt As Object = Cmd.ExecuteScalar()
            If Alt Is Nothing Then Return False
            Dim BestandAlt As Double = If(IsDBNull(Alt), 0, CDbl(Alt))
            Dim BestandNeu As Double = BestandAlt + ZugangMenge - AbgangMenge

            Cmd.CommandText = "UPDATE Artikel SET Bestand = @Neu" &
                If(ZugangMenge > 0 AndAlso Ek <> 0, ", EK = @Ek", "") &
                If(ZugangMenge > 0 AndAlso EKDatumSetzen, ", LetztEKDatum = @EKDatum", "") &
                If(AbgangMenge > 0 AndAlso VKDatumSetzen, ", LetztVKDatum = @VKDatum", "") &
                " WHERE Artikelident = @Ident"
            Cmd.Parameters.AddWithValue("@Neu", BestandNeu)
            Cmd.Parameters.AddWithValue("@Ek", Ek)
            Cmd.Parameters.AddWithValue("@EKDatum", If(EKDatumAbweichend = Date.MinValue, Now, EKDatumAbweichend))
            Cmd.Parameters.AddWithValue("@VKDatum", If(VKDatumAbweichend = Date.MinValue, Now, VKDatumAbweichend))
            Cmd.ExecuteNonQuery()

            If Protokollieren Then
                Cmd.CommandText = "INSERT INTO Artikel_BestandBuchungen (ArtikelIdent, ID, Datum, Menge, BestandAlt, BestandNeu, Bemerkung) " &
                    "SELECT @Ident, ISNULL(MAX(ID), 0) + 1, @Datum, @Menge, @Alt, @Neu, @Text FROM Artikel_BestandBuchungen WHERE ArtikelIdent = @Ident"
                Cmd.Parameters.AddWithValue("@Datum", Now)
                Cmd.Parameters.AddWithValue("@Menge", ZugangMenge - AbgangMenge)
                Cmd.Parameters.AddWithValue("@Alt", BestandAlt)
                Cmd.Parameters.AddWithValue("@Text", If(ProtokollText, ""))
                Cmd.ExecuteNonQuery()
            End If
            Return True
        End Function

        ''' <summary>
        ''' Takes Menge off the quantity assigned to a reservation position (the number with its "R"
        ''' prefix): handed to the customer, or put back into stock. MengeUrsprünglichBestelltÄndern
        ''' lowers the quantity first ordered as well; VKDatumSetzen sets the article's last sales date
        ''' (the position's article when Artikelident is 0); a Buchungsbemerkung is added to the
        ''' position's remark. False when the position does not exist.
        ''' </summary>
        Public Shared Function ReservierungAbbuchen(ByVal ReservierungsNummer As String, ByVal Menge As Double, Optional ByVal VKDatumSetzen As Boolean = True,
                                                    Optional ByVal Artikelident As Long = 0, Optional ByVal MengeUrsprünglichBestelltÄndern As Boolean = False,
                                                    Optional ByVal Buchungsbemerkung As String = "") As Boolean
            Dim Cmd As SqlCommand = ReservierungCommand(ReservierungsNummer, Menge, Buchungsbemerkung)
            Cmd.CommandText = "UPDATE Artikel_KundenReservierung_Details SET MengeZugewiesen = CASE WHEN ISNULL(MengeZugewiesen,0) > @Menge THEN MengeZugewiesen - @Menge ELSE 0 END" &
                If(MengeUrsprünglichBestelltÄndern, ", MengeUrsprünglichBestellt = MengeUrsprünglichBestellt - @Menge", "") & BemerkungSql(Buchungsbemerkung) &
                " WHERE VorgangNr = @VorgangNr AND LfdNr = @LfdNr"
            If Cmd.ExecuteNonQuery() = 0 Then Return False
            If VKDatumSetzen Then
                Cmd.Parameters.AddWithValue("@Ident", Artikelident)
                Cmd.CommandText = "UPDATE Artikel SET LetztVKDatum = GETDATE() WHERE Artikelident = CASE WHEN @Ident > 0 THEN @Ident ELSE " &
                    "(SELECT ArtikelIdent FROM Artikel_KundenReservierung_Details WHERE VorgangNr = @VorgangNr AND LfdNr = @LfdNr) END"
                Cmd.ExecuteNonQuery()
            End If
            Return True
        End Function

        ''' <summary>
        ''' Assigns Menge that arrived to a reservation position: the assigned quantity grows, the
        ''' quantity still on order shrinks (not below 0) and the assignment date is set; a supplier
        ''' order position (Best_VorgangNr, Best_LfdNr) it came with is noted in
        ''' Artikel_KundenReservierung_WE. False when the position does not exist.
        ''' </summary>
        Public Shared Function ReservierungZubuchen(ByVal ReservierungsNummer As String, ByVal Menge As Double, Optional ByVal Artikelident As Long = 0,
                                                    Optional ByVal Buchungsbemerkung As String = "", Optional ByVal Best_VorgangNr As Long = 0,
                                                    Optional ByVal Best_LfdNr As Integer = 0) As Boolean
            Dim Cmd As SqlCommand = ReservierungCommand(ReservierungsNummer, Menge, Buchungsbemerkung)
            Cmd.CommandText = "UPDATE Artikel_KundenReservierung_Details SET MengeZugewiesen = ISNULL(MengeZugewiesen,0) + @Menge, " &
                "MengeBestellt = CASE WHEN ISNULL(MengeBestellt,0) > @Menge THEN MengeBestellt - @Menge ELSE 0 END, ZugewiesenDatum = GETDATE()" &
                BemerkungSql(Buchungsbemerkung) & " WHERE VorgangNr = @VorgangNr AND LfdNr = @LfdNr"
            If Cmd.ExecuteNonQuery() = 0 Then Return False
            If Best_VorgangNr > 0 Then
                Cmd.Parameters.AddWithValue("@Best_VorgangNr", Best_VorgangNr)
                Cmd.Parameters.AddWithValue("@Best_LfdNr", Best_LfdNr)
                Cmd.CommandText = "INSERT INTO Artikel_KundenReservierung_WE (VorgangNr, LfdNr, Best_VorgangNr, Best_LfdNr) VALUES (@VorgangNr, @LfdNr, @Best_VorgangNr, @Best_LfdNr)"
                Cmd.ExecuteNonQuery()
            End If
            Return True
        End Function

        Private Shared Function ReservierungCommand(ReservierungsNummer As String, Menge As Double, Bemerkung As String) As SqlCommand
            Dim Key As New Belletra.Basis.ReservierungsKey(ReservierungsNummer)
            Dim Cmd As New SqlCommand("", Quatero.Basis.Datenbank.SqlConnect.GetSqlCon)
            Cmd.Parameters.AddWithValue("@VorgangNr", Key.VorgangNr)
            Cmd.Parameters.AddWithValue("@LfdNr", Key.LfdNr)
            Cmd.Parameters.AddWithValue("@Menge", Menge)
            Cmd.Parameters.AddWithValue("@Bemerkung", If(Bemerkung, ""))
            Return Cmd
        End Function

        Private Shared Function BemerkungSql(Bemerkung As String) As String
            Return If(String.IsNullOrEmpty(Bemerkung), "", ", Bemerkung = CASE WHEN ISNULL(Bemerkung,'') = '' THEN @Bemerkung ELSE Bemerkung + CHAR(13) + CHAR(10) + @Bemerkung END")
        End Function
    End Class
End Namespace
