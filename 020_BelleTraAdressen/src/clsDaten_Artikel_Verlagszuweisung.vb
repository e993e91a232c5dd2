Imports System.Data.SqlClient
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen

Namespace Global.BelleTra.Artikel.Daten
    ''' <summary>
    ''' The ISBN prefixes of the publishers (table Artikel_Verlagszuweisung): which publisher group
    ''' (Zusammenschluss) and distributor (Auslieferung) an ISBN prefix belongs to. A changed row is
    ''' marked Changed until its values have been handed on to the articles with that prefix.
    ''' </summary>
    Public Class clsDaten_Artikel_Verlagszuweisung

        Private Shared Function Ausfuehren(ByVal Sql As String, ByVal ParamArray Werte() As Object) As Integer
            Dim cmd As SqlCommand = SqlConnect.CreateSqlCommand()
            cmd.CommandText = Sql
            For i = 0 To Werte.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, If(Werte(i), DBNull.Value))
            Next
            Return cmd.ExecuteNonQuery()
        End Function

        Private Shared Function Suchname(ByVal Nummer As Integer) As String
            Return UtilString.NZ(SqlConnect.DLookUp("SuchName", "Adressen", "Gruppe=3 AND Nummer=" & Nummer))
        End Function

        ''' <summary>A new prefix of the publisher AdrNummer in group ZusammenschlussNr (-1 or 0: none) with its discount.</summary>
        Public Sub Tool_Praefix_Anlegen(ByVal Praefix As String, ByVal ZusammenschlussNr As Integer, ByVal AdrNummer As Integer, ByVal Rabatt As Double, ByVal AuslieferungNr As Integer)
            ZusammenschlussNr = Math.Max(ZusammenschlussNr, 0)
            AuslieferungNr = Math.Max(AuslieferungNr, 0)
            Ausfuehren("INSERT INTO Artikel_Verlagszuweisung (ISBNPräfix, AdressNummer, AdressGruppe, Rabatt, ZusammenSchluss_AdrNummer, Bezeichnung, " &
                       "Auslieferung_AdrNummer, VerlagzusammenschlussBezeichnung, Changed) VALUES (@p0, @p1, 3, @p2, @p3, @p4, @p5, @p6, 1)",
                       Praefix, AdrNummer, Rabatt, ZusammenschlussNr, Suchname(ZusammenschlussNr), AuslieferungNr, Suchname(AuslieferungNr))
        End Sub

        Public Sub Tool_Praefix_Löschen(ByVal Praefix As String)
            Ausfuehren("DELETE FROM Artikel_Verlagszuweisung WHERE ISBNPräfix=@p0", Praefix)
        End Sub

        ''' <summary>The prefix moves from publisher group Alt to Neu.</summary>
        Public Sub Tool_ZusammenSchlussUpdateBei_Praefix(ByVal Praefix As String, ByVal Neu As Integer, ByVal Alt As Integer)
            Ausfuehren("UPDATE Artikel_Verlagszuweisung SET ZusammenSchluss_AdrNummer=@p0, Bezeichnung=@p1, Changed=1 WHERE ISBNPräfix=@p2 AND ZusammenSchluss_AdrNummer=@p3",
                       Neu, Suchname(Neu), Praefix, Alt)
        End Sub

        ''' <summary>All prefixes of publisher group Zusammenschluss move from distributor Alt to Neu.</summary>
        Public Sub Tool_AuslieferungUpdateBei_ZusammenSchluss(ByVal Zusammenschluss As Integer, ByVal Neu As Integer, ByVal Alt As Integer)
            Ausfuehren("UPDATE Artikel_Verlagszuweisung SET Auslieferung_AdrNummer=@p0, VerlagzusammenschlussBezeichnung=@p1, Changed=1 WHERE ZusammenSchluss_AdrNummer=@p2 AND Auslieferung_AdrNummer=@p3",
                       Neu, Suchname(Neu), Zusammenschluss, Alt)
        End Sub

        ''' <summary>
        ''' Writes the distributor of each changed prefix (Alle: of every prefix) to the articles whose
        ''' ISBN, without hyphens, starts with it, and clears Changed. Returns the articles changed.
        ''' </summary>
        Public Function VerlagsDaten_denArtikelnZuweisen(ByVal Alle As Boolean) As Integer
            Dim Anzahl As Integer = 0
            Dim dt As DataTable = SqlConnect.GetData("SELECT ISBNPräfix, VerlagzusammenschlussBezeichnung FROM Artikel_Verlagszuweisung" & If(Alle, "", " WHERE Changed=1"))
            For Each r As DataRow In dt.Rows
                Dim Praefix As String = UtilString.NZ(r("ISBNPräfix")).Replace("-", "")
                If Praefix = "" Then Continue For
                Anzahl += Ausfuehren("UPDATE Artikel SET VerlagzusammenschlussBezeichnung=@p0 WHERE REPLACE(ISBN, '-', '') LIKE @p1", r("VerlagzusammenschlussBezeichnung"), Praefix & "%")
                Ausfuehren("UPDATE Artikel_Verlagszuweisung SET Changed=0 WHERE ISBNPräfix=@p0", r("ISBNPräfix"))
            Next
            Return Anzahl
        End Function

    End Class
End Namespace
