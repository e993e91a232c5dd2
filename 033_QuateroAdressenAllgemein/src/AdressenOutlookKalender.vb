' Loads the calendar-folder settings stored for one address, identified by number and AdrGruppe,
' and exposes them through IOutlookConKalender. The constructor only sets the key. Call Nachlesen
' afterwards to fill OutlookKalenderOrdner and its store ID, which stay Nothing if no row matches.
Imports System.Data.SqlClient
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.OutlookCon

Public Class AdressenOutlookKalender
  Implements Quatero.Basis.OutlookCon.IOutlookConKalender

  Public Sub New(nNummer As Integer, nGruppe As AdrGruppe)
    Nummer = nNummer
    Gruppe = nGruppe
  End Sub

  Public Sub Nachlesen()
    Dim cmd = AdrConnect.SqlConnector.CreateSqlCommand
    cmd.CommandText = "SELECT Nummer, Gruppe, OutlookKalenderOrdner, OutlookKalenderOrdner_StoreID FROM AdressenOutlookKalender WHERE Nummer=@Nummer AND Gruppe=@Gruppe "
    cmd.Parameters.AddWithValue("@Nummer", Nummer)
    ' Gruppe is passed as the AdrGruppe value. On reading back, the stored integer is converted to
    ' the enum with CType.
    cmd.Parameters.AddWithValue("@Gruppe", Gruppe)
    Dim dTb = AdrConnect.SqlConnector.GetData(cmd)
    If Not dTb Is Nothing AndAlso dTb.Rows.Count > 0 Then
      ' Nummer and Gruppe are read again from the row, although the query already filtered on
      ' both.
      Nummer = UtilInt.NZ(dTb.Rows(0)("Nummer"))
      Gruppe = CType(UtilInt.NZ(dTb.Rows(0)("Gruppe")), AdrGruppe)
      OutlookKalenderOrdner = UtilString.NZ(dTb.Rows(0)("OutlookKalenderOrdner"))
      OutlookKalenderOrdner_StoreID = UtilString.NZ(dTb.Rows(0)("OutlookKalenderOrdner_StoreID"))
    End If
  End Sub

  Public Property Nummer As Integer
  Public Property Gruppe As AdrGruppe
  Public Property OutlookKalenderOrdner As String Implements IOutlookConKalender.OutlookKalenderOrdner
  Public Property OutlookKalenderOrdner_StoreID As String Implements IOutlookConKalender.OutlookKalenderOrdner_StoreID

End Class
