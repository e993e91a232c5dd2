Imports System.Data.SqlClient

Namespace Global.Quatero.Bestellwesen.[Interface]

    ''' <summary>
    ''' What has been ordered so far for the positions of one project or small order: read once from
    ''' the orders whose BestellInfo names it ("AB &lt;number&gt;", "RG &lt;number&gt;"), summed per
    ''' position (PosAusProjekt, UPosLfdZaehler).
    ''' </summary>
    Public Class StatusInfos

        Public Enum eDatenQuelle
            Leer = 1
            Projekt = 2
            Regie = 3
            Lager = 4
        End Enum

        ''' <summary>The quantities of one position over all its orders.</summary>
        Public Class InfoStru
            Public Property PosAusProjekt As String
            Public Property UPosLfdZaehler As Integer
            Public Property MengeBestellt As Double
            Public Property MengeGeliefert As Double
        End Class

        Private ReadOnly Infos As New List(Of InfoStru)

        Public Sub New(ByVal Nummer As String, ByVal Datenquelle As eDatenQuelle)
            Dim Prefix As String
            Select Case Datenquelle
                Case eDatenQuelle.Projekt : Prefix = "AB "
                Case eDatenQuelle.Regie : Prefix = "RG "
                Case Else : Return
            End Select
            Using con As New SqlConnection(Quatero.Basis.Datenbank.SqlConnect.ConnectionString),
                  cmd As New SqlCommand("SELECT e.PosAusProjekt, e.UPosLfdZaehler, SUM(e.Stueck) AS Bestellt, SUM(e.LieferMenge) AS Geliefert FROM BestellKopf k INNER JOIN BestellElemente e ON k.Nummer = e.KopfNummer WHERE k.BestellInfo = @Info AND e.Bestellt <> 0 GROUP BY e.PosAusProjekt, e.UPosLfdZaehler", con)
                cmd.Parameters.AddWithValue("@Info", Prefix & Nummer)
                con.Open()
                Using r = cmd.ExecuteReader()
                    While r.Read()
                        Infos.Add(New InfoStru With {.PosAusProjekt = Quatero.Basis.Datentypen.UtilString.NZ(r(0)), .UPosLfdZaehler = Quatero.Basis.Datentypen.UtilInt.NZ(r(1), 0),
                                                     .MengeBestellt = Quatero.Basis.Datentypen.UtilDouble.NZ(r(2), 0), .MengeGeliefert = Quatero.Basis.Datentypen.UtilDouble.NZ(r(3), 0)})
                    End While
                End Using
            End Using
        End Sub

        ''' <summary>The quantities of one position, Nothing when it was never ordered.</summary>
        Public Function GetMengenInfoFuerPos(ByVal PosAusProjekt As String, ByVal UPosLfdZaehler As Integer) As InfoStru
            Return Infos.FirstOrDefault(Function(i) i.PosAusProjekt = PosAusProjekt AndAlso i.UPosLfdZaehler = UPosLfdZaehler)
        End Function
    End Class

End Namespace
