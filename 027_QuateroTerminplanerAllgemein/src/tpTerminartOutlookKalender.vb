' Holds the Outlook calendar folder and its store ID for one project, satisfying
' IOutlookConKalender. The constructor only sets the project ID, so Nachlesen must be called
' afterwards to load both values from that project's pm_Projekte row.
Imports Quatero.Basis.OutlookCon

Public Class tpTerminartOutlookKalender
    Implements IOutlookConKalender


    Public Property ProjektID As Integer

    Public Property OutlookKalenderOrdner As String Implements IOutlookConKalender.OutlookKalenderOrdner

    Public Property OutlookKalenderOrdner_StoreID As String Implements IOutlookConKalender.OutlookKalenderOrdner_StoreID

    Sub New(ByVal nProjektID As Integer)
        ProjektID = nProjektID
    End Sub

    Sub Nachlesen()
        Dim objCmd As SqlClient.SqlCommand = tpConnect.SqlConnector.CreateSqlCommand
        objCmd.CommandText = "SELECT OutlookKalenderOrdner, OutlookKalenderOrdner_StoreID FROM pm_Projekte WHERE ProjektID=@ProjektID"
        objCmd.Parameters.AddWithValue("@ProjektID", ProjektID)
        Dim dt As DataTable = tpConnect.SqlConnector.GetData(objCmd)
        ' When no row matches, both properties keep their previous values instead of being
        ' cleared.
        If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
            OutlookKalenderOrdner = Basis.Datentypen.UtilString.NZ(dt.Rows(0).Item("OutlookKalenderOrdner"))
            OutlookKalenderOrdner_StoreID = Basis.Datentypen.UtilString.NZ(dt.Rows(0).Item("OutlookKalenderOrdner_StoreID"))
        End If
    End Sub

End Class
