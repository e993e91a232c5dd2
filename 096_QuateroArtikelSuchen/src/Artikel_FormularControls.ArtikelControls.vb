Imports System.Data.SqlClient
Imports Quatero.Controls
Imports Quatero.Artikel.Daten

Partial Public Class Artikel_FormularControls

    ''' <summary>
    ''' Fills the grids of one article (HKZ and BestellNummer, or the reference number): its
    ''' sub-articles, its references, its stock per store, what is planned and what is ordered.
    ''' </summary>
    Public Class ArtikelControls

        Public Property HKZ As String = ""
        Public Property BestellNummer As String = ""
        Public Property ReferenzNummer As String = ""

        Private Function Lesen(ByVal Sql As String, Optional ByVal Lager As Integer = 0, Optional ByVal Prozedur As Boolean = False) As DataTable
            Using cmd As New SqlCommand(Sql)
                If Prozedur Then
                    cmd.CommandType = CommandType.StoredProcedure
                    cmd.Parameters.AddWithValue("@IN_HKZ", If(HKZ, ""))
                    cmd.Parameters.AddWithValue("@IN_BestellNr", If(BestellNummer, ""))
                    cmd.Parameters.AddWithValue("@IN_VerplantMitRefrenzMengen", False)
                Else
                    cmd.Parameters.AddWithValue("@HKZ", If(HKZ, ""))
                    cmd.Parameters.AddWithValue("@BestellNr", If(BestellNummer, ""))
                    cmd.Parameters.AddWithValue("@Ref", If(ReferenzNummer, ""))
                    cmd.Parameters.AddWithValue("@Lager", Lager)
                End If
                cmd.Connection = Artikel_SqlConnector.SqlConnector.GetSqlCon
                Return Artikel_SqlConnector.SqlConnector.GetData(cmd)
            End Using
        End Function

        Private Const UnterArtikelSql As String = "SELECT u.LfdNr, u.UnterHKZ, u.UnterBestellNr, a.Text1 AS Kurztext, u.Menge, u.Steuerung, a.Brutto"

        ''' <summary>The sub-articles of the article, in their order (LfdNr).</summary>
        Public Sub grdUnterArtikelSetzen(ByVal grd As DataGridView)
            grd.DataSource = Lesen(UnterArtikelSql & " FROM Artikel_UnterArtikel u LEFT JOIN Artikel a ON a.HKZ = u.UnterHKZ AND a.BestellNr = u.UnterBestellNr " &
                                   "WHERE u.HauptHKZ = @HKZ AND u.HauptBestellNr = @BestellNr ORDER BY u.LfdNr")
        End Sub

        ''' <summary>The sub-articles with their stock in store Lager.</summary>
        Public Sub grdUnterArtikelSetzen_Lager(ByVal grd As DataGridView, ByVal Lager As Integer)
            grd.DataSource = Lesen(UnterArtikelSql & ", k.Lagerbestand FROM Artikel_UnterArtikel u LEFT JOIN Artikel a ON a.HKZ = u.UnterHKZ AND a.BestellNr = u.UnterBestellNr " &
                                   "LEFT JOIN LagerKopf k ON k.HKZ = u.UnterHKZ AND k.BestellNr = u.UnterBestellNr AND k.Lagernummer = @Lager " &
                                   "WHERE u.HauptHKZ = @HKZ AND u.HauptBestellNr = @BestellNr ORDER BY u.LfdNr", Lager)
        End Sub

        ''' <summary>The articles that carry the same reference number (RevNummer).</summary>
        Public Sub grdReferenzenSetzen(ByVal grd As DataGridView)
            grd.DataSource = Lesen("SELECT HKZ, BestellNr, Text1, Text2, Brutto FROM Artikel WHERE RevNummer = @Ref AND ISNULL(Gelöscht, 0) = 0 ORDER BY HKZ, BestellNr")
        End Sub

        ''' <summary>The stock of the article in each store, summed in the footer.</summary>
        Public Sub grdLagerBestandDatenSetzen(ByVal grd As DataGridView, ByVal Summen As DataGridViewFooter)
            grd.DataSource = Lesen("SELECT k.Lagernummer, l.Bezeichnung, k.[Lagerfach Nr], k.Lagerbestand, k.[Min Bestand] FROM LagerKopf k " &
                                   "LEFT JOIN Lager l ON l.Nummer = k.Lagernummer WHERE k.HKZ = @HKZ AND k.BestellNr = @BestellNr AND ISNULL(k.Gelöscht, 0) = 0 ORDER BY k.Lagernummer")
            If Summen IsNot Nothing Then Summen.RefreshSummen()
        End Sub

        ''' <summary>The transactions that planned the article (Lager_Funktionen's planned-quantity procedure).</summary>
        Public Sub grdVerplantDatenSetzen(ByVal grd As DataGridView, ByVal Summen As DataGridViewFooter)
            grd.DataSource = Lesen("Bestellung_GetVorgängeFuer_VerplanteMengeFuerArtikel", 0, True)
            If Summen IsNot Nothing Then Summen.RefreshSummen()
        End Sub

        ''' <summary>The orders of the article (Lager_Funktionen's ordered-quantity procedure).</summary>
        Public Sub grdBestellDatenSetzen(ByVal grd As DataGridView, ByVal Summen As DataGridViewFooter)
            grd.DataSource = Lesen("Bestellung_GetVorgängeFuer_BestellteMengeFuerArtikel", 0, True)
            If Summen IsNot Nothing Then Summen.RefreshSummen()
        End Sub

    End Class

End Class
