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
    End Class
End Namespace
