Imports Quatero.Basis.Datenbank
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The online orders (097) on the SQL Server stand-in: the order form as the main program opens
''' it (AuftragFuerWebService.Create) lists the work orders of this program instance.
''' </summary>
Public Class OnlineAuftragTests
    Implements IClassFixture(Of ServerFixture)

    Public Sub New(server As ServerFixture)
    End Sub

    Private Shared Sub Sql(text As String)
        Using cmd As New SqlClient.SqlCommand(text, SqlConnect.GetSqlCon)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    <Fact>
    Public Sub DieAuftragsmaskeListetDieArbeitsauftraege()
        Sql("INSERT INTO KleinteilKopf (Nummer, KundenNummer, Art, ErfassungsDatum, Beschreibung, Vor_ExterneBemerkungDrucken, Leerzeilen, MwstDruck, MWST, VorherAnrufen, ZuHändenDrucken, Name1, B_Name1, B_Ort, Gruppe, Mareon_Mieterschaden, Mareon_Versicherungsfall, ZurVerrechnungFreigegeben, VomMonteurFreigegeben, AktuelleTerminNr) VALUES ('W-97', 8, 5, '" & Date.Today.ToString("yyyy-MM-dd") & "', 'Heizung entlüften', 0, 0, 0, 0.19, 0, 0, 'Kunde Online', 'Haus am See', 'Bonn', 1, 0, 0, 0, 0, '01')")
        Sql("INSERT INTO KleinteilKopf (Nummer, KundenNummer, Art, ErfassungsDatum, Beschreibung, Vor_ExterneBemerkungDrucken, Leerzeilen, MwstDruck, MWST, VorherAnrufen, ZuHändenDrucken, Name1, Gruppe, Mareon_Mieterschaden, Mareon_Versicherungsfall, ZurVerrechnungFreigegeben, VomMonteurFreigegeben) VALUES ('R-97', 8, 1, '" & Date.Today.ToString("yyyy-MM-dd") & "', 'Rechnung', 0, 0, 0, 0.19, 0, 0, 'Kunde Online', 1, 0, 0, 0, 0)")

        Dim frm = Quatero.ABA_Online.AuftragFuerWebService.Create()
        frm.Show()
        Windows.Forms.Application.DoEvents()
        Dim grd = CType(frm.Controls.Find("grdAufträge", True)(0), Windows.Forms.DataGridView)
        Dim Vorgänge = (From r As Windows.Forms.DataGridViewRow In grd.Rows Where Not r.IsNewRow Select CStr(r.Cells("Vorgang").Value)).ToList()
        frm.Close()

        Assert.Equal({"W-97"}, Vorgänge)
    End Sub

End Class
