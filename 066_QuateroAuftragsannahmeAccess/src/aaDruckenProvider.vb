Imports Quatero.Auftragsannahme.Daten
Imports Quatero.Basis.Datenbank

''' <summary>
''' Print side of the order intake: registers its form type with the print engine
''' (quatero.Druckengine, reached through its COM class clsCreateFormulartyp as the Access front end
''' reaches it), so that the Access application knows the fields an intake hands over: the customer
''' (RechnungKunde) as header data and the parked intakes (AuftragsannahmePark) as detail data.
''' </summary>
Public Class aaDruckenProvider

    Public Const FormularTypAuftragsannahme As Integer = 6600

    ''' <param name="Con">Nothing takes the program's connection.</param>
    Public Function CreateFormulartyp_Auftragsannahme(ByVal Con As SqlClient.SqlConnection) As Boolean
        DBConnect.SetDBConnectString(SqlConnect.GetConnectionString)
        Dim Kopf As New RechnungKunde
        Dim Detail As New AuftragsannahmePark
        Call New AuftragsannahmeParkTableAdapters.KT_AuftragsAnnahme_ParkTableAdapter().Fill(Detail.KT_AuftragsAnnahme_Park)

        Dim FrmTyp As Object = CreateObject("quatero.Druckengine.clsCreateFormulartyp")
        FrmTyp.CreateFormularTyp(If(Con, SqlConnect.GetSqlCon()), FormularTypAuftragsannahme, 1, 2,
                                 "$Daten$Formular\Auftragsannahme.LST", "Auftragsannahme", "Auftragsannahme", "1.Vorlage",
                                 CType(Kopf, DataSet), CType(Detail, DataSet))
        Return True
    End Function

End Class
