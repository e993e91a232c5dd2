' Provides shared database helpers for assembly groups in RALDEREL_tabBaugruppe, keyed by chapter
' and assembly group ID. Add picks the next free group ID when it is given none, inserts the group
' row and then reads back a subdivision ID for that group from RALDEREL_tabBaugruppeUnterteilung.
' That table must therefore hold a matching row once the insert has run. Exist checks the same
' subdivision table, while Update and Delete act on the group table only. Every method runs on the
' open connection the caller passes in.
Imports System.Data
Imports System.Data.SqlClient
Imports Quatero.Basis.Datenbank


Public Class clsRALDERELBaugruppe
    Inherits clsRALDERELTabelle
    ''' <summary>
    ''' Returns True when the chapter and assembly group have at least one subdivision row.
    ''' ErsteTeilID is written only in that case, with the ID of whichever row the query returns
    ''' first; otherwise it keeps the value the caller passed.
    ''' </summary>
    Public Shared Function Exist(ByVal objCon As SqlClient.SqlConnection,
                                 ByVal KapitelID As Integer,
                                 ByVal BaugruppeID As Integer,
                                 ByRef ErsteTeilID As Integer) As Boolean
        Dim BaugruppeTeilDS As DataSet = SqlConnect.OpenDataset(objCon, "SELECT BaugruppeTeilID FROM RALDEREL_tabBaugruppeUnterteilung" &
                                                                        " WHERE FID_KapitelID=" & KapitelID &
                                                                        " AND BaugruppeID=" & BaugruppeID)
        If BaugruppeTeilDS.Tables(0).Rows.Count > 0 Then
            ErsteTeilID = BaugruppeTeilDS.Tables(0).Rows(0).Item("BaugruppeTeilID")
        End If

        Return BaugruppeTeilDS.Tables(0).Rows.Count > 0
    End Function
    Public Shared Sub Add(ByVal objCon As SqlClient.SqlConnection,
                          ByVal AlleGrundUnterteilungenÜbernehmen As Boolean,
                          ByVal KapitelID As Integer,
                          ByVal BaugruppeID As Integer,
                          ByVal Bezeichnung As String,
                          ByRef ErzeugteBaugruppeID As Integer,
                          ByRef ErzeugteBaugruppeTeilID As Integer)
        Dim Com As New SqlCommand
        ' Zero means "choose an ID", which is the next one after the chapter's highest. For
        ' example, a highest ID of 4 gives 5.
        If BaugruppeID = 0 Then
            Dim BaugruppeDS As DataSet = OpenDataset(objCon, "SELECT MAX(BaugruppeID) AS MID FROM RALDEREL_tabBaugruppe " &
                                                             "WHERE FID_KapitelID=" & KapitelID)
            ' For a chapter without groups, MAX yields NULL and adding 1 to DBNull throws, so the
            ' catch starts numbering at 1.
            Try
                ErzeugteBaugruppeID = BaugruppeDS.Tables(0).Rows(0).Item("MID") + 1
            Catch ex As Exception
                ErzeugteBaugruppeID = 1
            End Try
        Else
            ErzeugteBaugruppeID = BaugruppeID
        End If

        Com.Connection = objCon
        Com.CommandType = CommandType.Text
        Com.CommandText = "INSERT INTO RALDEREL_tabBaugruppe(FID_KapitelID,BaugruppeID,BaugruppeName) VALUES(" & KapitelID & "," & ErzeugteBaugruppeID &
                         ",@Bez)"
        Com.Parameters.AddWithValue("@Bez", If(Bezeichnung, ""))
        Com.ExecuteNonQuery()
        ' Rows(0) is read without a count check, so the call throws if no subdivision row exists
        ' for the new group.
        Dim BaugruppeTeilDS As DataSet = OpenDataset(objCon, "SELECT BaugruppeTeilID FROM RALDEREL_tabBaugruppeUnterteilung" &
                                                             " WHERE FID_KapitelID=" & KapitelID &
                                                             " AND BaugruppeID=" & ErzeugteBaugruppeID)
        ErzeugteBaugruppeTeilID = BaugruppeTeilDS.Tables(0).Rows(0).Item("BaugruppeTeilID")

    End Sub
    ''' <summary>
    ''' Only the name changes. The key values go in as typed Int parameters and the name as a
    ''' VarChar parameter of size 250.
    ''' </summary>
    Public Shared Sub Update(ByVal objCon As SqlClient.SqlConnection,
                             ByVal KapitelID As Integer,
                             ByVal BaugruppeID As Integer,
                             ByVal BaugruppeName As String)
        Dim Com As New SqlCommand
        Com.Connection = objCon
        Com.CommandType = CommandType.Text
        Com.Parameters.Clear()
        Com.CommandText = "UPDATE RALDEREL_tabBaugruppe SET BaugruppeName=@Bez" &
                         " WHERE FID_KapitelID=@FID AND BaugruppeID=@ID"

        Com.Parameters.Add("@FID", SqlDbType.Int)
        Com.Parameters.Add("@ID", SqlDbType.Int)
        Com.Parameters.Add("@Bez", SqlDbType.VarChar, 250)

        Com.Parameters("@FID").Value = KapitelID
        Com.Parameters("@ID").Value = BaugruppeID
        Com.Parameters("@Bez").Value = BaugruppeName

        Com.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Deletes the group row only; rows in RALDEREL_tabBaugruppeUnterteilung are not touched here.
    ''' </summary>
    Public Shared Sub Delete(ByVal objCon As SqlClient.SqlConnection,
                             ByVal KapitelID As Integer,
                             ByVal BaugruppeID As Integer)
        Dim Com As New SqlCommand
        Com.Connection = objCon
        Com.CommandType = CommandType.Text
        Com.CommandText = "DELETE FROM RALDEREL_tabBaugruppe" &
                         " WHERE FID_KapitelID=" & KapitelID &
                         " AND BaugruppeID=" & BaugruppeID
        Com.ExecuteNonQuery()

    End Sub
End Class
