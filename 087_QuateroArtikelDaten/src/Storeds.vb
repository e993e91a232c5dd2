' Calls article-related stored procedures. Each method builds a SqlCommand on the connection from
' Artikel_GlobalVar.SqlConnector and fills the procedure's parameters. The queries return their
' result as a DataTable through GetData, and the price calculation runs without a result set. The
' three article queries read HKZ and BestellNummer, so those properties must be set first. The
' dealer lookup and the price calculation pass the id from SharedFunktionen.GetProgId instead.
Imports System.Data.SqlClient
Imports Quatero.Artikel.Utilities
Imports Quatero.Basis.Datentypen
Public Class Storeds
    ''' <summary>
    ''' Together with BestellNummer, identifies the article for the stock, planned and order
    ''' queries, and both pass through UtilString.NZ before they are sent.
    ''' </summary>
    Public Property HKZ As String
    Public Property BestellNummer As String

    ''' <summary>
    ''' Member names are sent as text to Artikel_GetHändlerInSuchErgebnis through Enum.GetName, so
    ''' renaming a member changes the value the procedure receives.
    ''' </summary>
    Public Enum EvrovanHändlerGridView_SourceFestlegen
        Händler
        ArtikelUGS
    End Enum

    Public Function GetBestandInLagerFromArtikel() As DataTable
        Dim insertCommand As New SqlCommand

        insertCommand.Connection = Artikel_GlobalVar.SqlConnector.GetSqlCon
        insertCommand.CommandType = CommandType.StoredProcedure
        insertCommand.CommandText = "Lager_GetBestandInLagerFromArtikel"

        insertCommand.Parameters.AddWithValue("@IN_HKZ", UtilString.NZ(HKZ))
        insertCommand.Parameters.AddWithValue("@IN_Bestellnummer", UtilString.NZ(BestellNummer))

        Return Artikel_GlobalVar.SqlConnector.GetData(insertCommand)
    End Function

    Public Function GetVerplantFromArtikel(Optional MitReferenzenChecken As Boolean = False) As DataTable
        Dim insertCommand As New SqlCommand

        insertCommand.Connection = Artikel_GlobalVar.SqlConnector.GetSqlCon
        insertCommand.CommandType = CommandType.StoredProcedure
        insertCommand.CommandText = "Bestellung_GetVerplantFromArtikel"

        insertCommand.Parameters.AddWithValue("@IN_HKZ", UtilString.NZ(HKZ))
        insertCommand.Parameters.AddWithValue("@IN_Bestellnummer", UtilString.NZ(BestellNummer))
        ' Defaults to False, so callers must ask explicitly for reference quantities to be
        ' included.
        insertCommand.Parameters.AddWithValue("@IN_VerplantMitRefrenzMengen", MitReferenzenChecken)
        Return Artikel_GlobalVar.SqlConnector.GetData(insertCommand)
    End Function

    Public Function GetBestellungenFromArtikel() As DataTable
        Dim insertCommand As New SqlCommand

        insertCommand.Connection = Artikel_GlobalVar.SqlConnector.GetSqlCon
        insertCommand.CommandType = CommandType.StoredProcedure
        insertCommand.CommandText = "Bestellung_GetBestellungFromArtikel"

        insertCommand.Parameters.AddWithValue("@IN_HKZ", UtilString.NZ(HKZ))
        insertCommand.Parameters.AddWithValue("@IN_Bestellnummer", UtilString.NZ(BestellNummer))

        Return Artikel_GlobalVar.SqlConnector.GetData(insertCommand)
    End Function

    Public Function GetHändlerSourceAusSuche(DatenSource As EvrovanHändlerGridView_SourceFestlegen) As DataTable
        Dim cmd As New SqlCommand

        cmd.Connection = Artikel_GlobalVar.SqlConnector.GetSqlCon
        ' Allows 300 seconds instead of the ADO.NET default of 30 for this search.
        cmd.CommandTimeout = 300
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "Artikel_GetHändlerInSuchErgebnis"

        cmd.Parameters.AddWithValue("@IN_Tabelle", [Enum].GetName(GetType(EvrovanHändlerGridView_SourceFestlegen), DatenSource))
        cmd.Parameters.AddWithValue("@IN_ProgId", SharedFunktionen.GetProgId)

        Return Artikel_GlobalVar.SqlConnector.GetData(cmd)
    End Function

    Public Sub ArtikelUGS_PreiseBerechnen(AufrufVonModul As Integer, Optional MitKupfer As Boolean = False)
        Dim pCmd As New SqlCommand
        pCmd.Connection = Artikel_GlobalVar.SqlConnector.GetSqlCon
        pCmd.CommandType = CommandType.StoredProcedure

        pCmd.CommandText = "GetArtikel_SuchenRs_PreisBerechnung"
        ' Allows ten minutes for the price run.
        pCmd.CommandTimeout = 600
        pCmd.Parameters.AddWithValue("@IN_ProgID", SharedFunktionen.GetProgId)
        ' Fixed switches for every call: write to ArtikelUGS, round prices, no rounding table,
        ' empty price group and no three-decimal purchase price. Only the module number and the
        ' copper flag come from the caller.
        pCmd.Parameters.AddWithValue("@IN_ArtikelUGS_Schreiben", 1)
        pCmd.Parameters.AddWithValue("@IN_AufrufVonModul", AufrufVonModul)
        pCmd.Parameters.AddWithValue("@IN_PreiseRunden", 1)
        pCmd.Parameters.AddWithValue("@IN_MitRundungsTabelle", 0)
        pCmd.Parameters.AddWithValue("@IN_MitKupferZuschlag", MitKupfer)
        pCmd.Parameters.AddWithValue("@IN_Preisgruppe", "")
        pCmd.Parameters.AddWithValue("@IN_PreisPerBeruecksichtigen", 1)
        pCmd.Parameters.AddWithValue("@IN_EkMitDreiNachkomma", 0)
        ' Missing settings fall back to a copper price of 0 and currency 1, and both currency
        ' parameters take the home currency setting.
        pCmd.Parameters.AddWithValue("@IN_Kupferpreis", UtilDouble.NZ(VorgabenVerwalten.globalVorgaben.Artikel_Kupferpreis, 0))
        pCmd.Parameters.AddWithValue("@IN_Hauswährung", UtilInt.NZ(VorgabenVerwalten.globalVorgaben.Hauswährung, 1))
        pCmd.Parameters.AddWithValue("@IN_Projektwährung", UtilInt.NZ(VorgabenVerwalten.globalVorgaben.Hauswährung, 1))
        pCmd.Parameters.AddWithValue("@IN_ZuschlagsMultiAuchFuerListe", UtilBool.NZ(VorgabenVerwalten.globalVorgaben.ZuschlagsMultiAuchFuerListe, 0))
        ' Fixed at 1 regardless of the currency settings above.
        pCmd.Parameters.AddWithValue("@IN_WährungsFaktor", 1)
        ' Runs as a non-query, so any rows the procedure returns are discarded and the caller gets
        ' nothing back. Failures surface as exceptions from ExecuteNonQuery.
        pCmd.ExecuteNonQuery()
    End Sub

End Class
