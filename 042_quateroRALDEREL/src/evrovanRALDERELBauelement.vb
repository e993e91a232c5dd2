' Holds shared database helpers for components and their subdivisions. clsRALDERELBauelement picks
' a component ID, inserts the component and reads back its subdivision ID from
' RALDEREL_tabBauelementUnterteilung, so a subdivision row must exist once the insert has run.
' clsRALDERELBauelementUnterteilung looks up subdivisions by name and adds new ones. It fills each
' new subdivision with copies of the service rows from the component's lowest-numbered
' subdivision, so the new one starts with the same labour minutes. Names are passed either as a
' parameter or with single quotes doubled inside the SQL text.
Option Compare Text
Imports System.data.sqlclient
Imports Quatero.Basis.Datenbank

''' <summary>
''' Shared database helpers for components (RALDEREL_tabBauelement), keyed by chapter, assembly group
''' and component ID.
''' </summary>
Public Class clsRALDERELBauelement
    Inherits clsRALDERELTabelle
    ''' <summary>
    ''' Returns True when at least one component row exists for the three IDs; only the row count is
    ''' used.
    ''' </summary>
    Public Shared Function Exist(ByVal objCon As SqlClient.SqlConnection,
                                 ByVal KapitelID As Integer,
                                 ByVal BaugruppeID As Integer,
                                 ByVal BauelementID As Integer) As Boolean
        Dim BauelementDS As DataSet = SqlConnect.OpenDataset(objCon, "SELECT FID_KapitelID FROM RALDEREL_tabBauelement " &
                                                                      "WHERE FID_KapitelID=" & KapitelID &
                                                                      " AND FID_BaugruppeID=" & BaugruppeID &
                                                                      " AND BauelementID=" & BauelementID)
        If BauelementDS.Tables(0).Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Shared Sub AddBauelemente(ByVal objCon As SqlClient.SqlConnection,
                                     ByVal KapitelID As Integer,
                                     ByVal BaugruppeID As Integer)

    End Sub
    ''' <summary>
    ''' Opens the edit form modally for the given component and subdivision; this method takes no
    ''' connection.
    ''' </summary>
    Public Shared Sub Edit(ByVal KapitelID As Integer,
                           ByVal BaugruppeID As Integer,
                           ByVal BauelementID As Integer,
                           ByVal BauelementTeilID As Integer)
        Dim FrmBE As New frmBauelementBearbeiten
        FrmBE.SetBauelement(KapitelID, BaugruppeID, BauelementID, BauelementTeilID)
        FrmBE.ShowDialog()
    End Sub
    Public Shared Sub Add(ByVal objCon As SqlClient.SqlConnection,
                          ByVal KapitelID As Integer,
                          ByVal BaugruppeID As Integer,
                          ByVal WunschBauelementID As Integer,
                          ByVal Bezeichnung As String,
                          ByRef ErzeugteBauelementTeilID As Integer)
        Dim Com As New SqlCommand
        Dim NewBauelementID As Integer
        ' Zero asks for the next ID within this chapter and group, so a highest ID of 7 gives 8.
        ' With no components yet, MAX returns NULL, the addition throws, and numbering starts at
        ' 1.
        If WunschBauelementID = 0 Then
            Dim BauelementDS As DataSet = OpenDataset(objCon, "SELECT MAX(BauelementID) AS MID FROM RALDEREL_tabBauelement " &
                                                              "WHERE FID_KapitelID=" & KapitelID & " AND FID_BaugruppeID=" & BaugruppeID)
            Try
                NewBauelementID = BauelementDS.Tables(0).Rows(0).Item("MID") + 1
            Catch ex As Exception
                NewBauelementID = 1
            End Try
        Else
            NewBauelementID = WunschBauelementID
        End If


        Com.Connection = objCon
        Com.CommandType = CommandType.Text
        Com.CommandText = "INSERT INTO RALDEREL_tabBauelement(FID_KapitelID,FID_BaugruppeID,BauelementID,BauelementName) VALUES(" &
                           KapitelID & "," & BaugruppeID & "," & NewBauelementID & ",@Bez)"
        ' A Nothing name becomes an empty string, so the parameter always carries a value.
        Com.Parameters.AddWithValue("@Bez", If(Bezeichnung, ""))
        Com.ExecuteNonQuery()
        ' Rows(0) is read without a count check, so the call throws if no subdivision row matches
        ' the new component.
        Dim BauelementTeilDS As DataSet = OpenDataset(objCon, "SELECT BauelementTeilID FROM RALDEREL_tabBauelementUnterteilung" &
                                                              " WHERE FID_KapitelID=" & KapitelID &
                                                              " AND FID_BaugruppeID=" & BaugruppeID &
                                                              " AND BauelementID=" & NewBauelementID)
        ErzeugteBauelementTeilID = BauelementTeilDS.Tables(0).Rows(0).Item("BauelementTeilID")
    End Sub
    ''' <summary>
    ''' Renames one component. The three IDs are sent as Int parameters and the name as a VarChar
    ''' parameter of size 250.
    ''' </summary>
    Public Shared Sub Update(ByVal objCon As SqlClient.SqlConnection,
                             ByVal KapitelID As Integer,
                             ByVal BaugruppeID As Integer,
                             ByVal BauelementID As Integer,
                             ByVal BauelementName As String)
        Dim Com As New SqlCommand
        Com.Connection = objCon
        Com.CommandType = CommandType.Text
        Com.Parameters.Clear()
        Com.CommandText = "UPDATE RALDEREL_tabBauelement SET BauelementName=@Bez" &
                          " WHERE FID_KapitelID=@FID1 AND FID_BaugruppeID=@FID2 AND BauelementID=@ID"

        Com.Parameters.Add("@FID1", SqlDbType.Int)
        Com.Parameters.Add("@FID2", SqlDbType.Int)
        Com.Parameters.Add("@ID", SqlDbType.Int)
        Com.Parameters.Add("@Bez", SqlDbType.VarChar, 250)

        Com.Parameters("@FID1").Value = KapitelID
        Com.Parameters("@FID2").Value = BaugruppeID
        Com.Parameters("@ID").Value = BauelementID
        Com.Parameters("@Bez").Value = BauelementName

        Com.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Removes only the component row; subdivisions are not touched here.
    ''' </summary>
    Public Shared Sub Delete(ByVal objCon As SqlClient.SqlConnection,
                             ByVal KapitelID As Integer,
                             ByVal BaugruppeID As Integer,
                             ByVal BauelementID As Integer)
        Dim Com As New SqlCommand
        Com.Connection = objCon
        Com.CommandType = CommandType.Text
        Com.CommandText = "DELETE FROM RALDEREL_tabBauelement" &
                          " WHERE FID_KapitelID=" & KapitelID &
                          " AND FID_BaugruppeID=" & BaugruppeID &
                          " AND BauelementID=" & BauelementID
        Com.ExecuteNonQuery()
    End Sub
End Class

Public Class clsRALDERELBauelementUnterteilung
    Inherits clsRALDERELTabelle
    ''' <summary>
    ''' Looks up a subdivision by its exact name within one component. Quotes in the name are
    ''' doubled, so Tür 'A' is sent as 'Tür ''A'''. BauelementTeilID is set only on a match, from
    ''' the first row returned.
    ''' </summary>
    Public Shared Function Exist(ByVal objCon As SqlClient.SqlConnection,
                                 ByVal KapitelID As Integer,
                                 ByVal BaugruppeID As Integer,
                                 ByVal BauelementID As Integer,
                                 ByVal BezUnterteilung As String,
                                 ByRef BauelementTeilID As Integer) As Boolean

        Dim RetBau As Boolean
        Dim BauelementTeilDS As DataSet = OpenDataset(objCon, "SELECT * FROM RALDEREL_tabBauelementUnterteilung" &
                                                              " WHERE FID_KapitelID=" & KapitelID &
                                                              " AND FID_BaugruppeID=" & BaugruppeID &
                                                              " AND BauelementID=" & BauelementID &
                                                              " AND Bezeichnung='" & Replace(BezUnterteilung, "'", "''") & "'")
        If BauelementTeilDS.Tables(0).Rows.Count > 0 Then
            'Teil aus der Teilliste
            BauelementTeilID = BauelementTeilDS.Tables(0).Rows(0).Item("BauelementTeilID")
            RetBau = True
        Else
            RetBau = False
        End If
        Return RetBau

    End Function
    ''' <summary>
    ''' Inserts the subdivision with its chapter and group part IDs, reads the new identity value,
    ''' and then copies service rows into it from the template subdivision.
    ''' </summary>
    Public Shared Sub Add(ByVal objCon As SqlClient.SqlConnection,
                          ByVal KapitelID As Integer,
                          ByVal KapitelTeilID As Integer,
                          ByVal BaugruppeID As Integer,
                          ByVal BaugruppeTeilID As Integer,
                          ByVal BauelementID As Integer,
                          ByVal BezUnterteilung As String,
                          ByRef ErzeugteBauelementTeilID As Integer)

        ExecuteSQL(objCon, "INSERT INTO RALDEREL_tabBauelementUnterteilung" & "(FID_KapitelID,KapitelTeilID,FID_BaugruppeID,BaugruppeTeilID,BauelementID,Bezeichnung) VALUES(" &
                           KapitelID & "," &
                           KapitelTeilID & "," &
                           BaugruppeID & "," &
                           BaugruppeTeilID & "," &
                           BauelementID & ",'" &
                           Replace(BezUnterteilung, "'", "''") & "')")

        ' The SELECT repeats SCOPE_IDENTITY once per table row, each with the same value, so
        ' Rows(0) is taken. The insert above ensures the table is not empty.
        Dim BAUDS As DataSet = OpenDataset(objCon, "SELECT SCOPE_IDENTITY() AS ID FROM RALDEREL_tabBauelementUnterteilung")
        ErzeugteBauelementTeilID = BAUDS.Tables(0).Rows(0).Item("ID")

        'füge automatisch die Leistungen des letzten Bauelementes der Grundunterteilung ein
        BAUDS = OpenDataset(objCon, "SELECT MIN(BauelementTeilID) AS MinID FROM RALDEREL_tabBauelementUnterteilung WHERE " &
                        "FID_KapitelID=" & KapitelID & " AND " &
                        "FID_BaugruppeID=" & BaugruppeID & " AND " &
                        "BauelementID=" & BauelementID)
        ' The component's lowest BauelementTeilID serves as the template subdivision. When the new
        ' row is the component's only subdivision, that lowest ID is its own, so source and target
        ' are the same subdivision.
        Dim LetzteGrundBauelementTeilID As Integer = BAUDS.Tables(0).Rows(0).Item("MinID")

        ' The join selects the template's service rows, matched on KapitelTeilID and
        ' BauelementTeilID, and writes them under the new subdivision's part IDs taken from alias
        ' _1. Ausführung, Zyklus, minutes and factor are kept, but IstGrundWert is set to 0. For
        ' example, template 7 holding services 1 and 2 with new subdivision 12 gives two rows with
        ' BauelementTeilID 12.
        ExecuteSQL(objCon, "INSERT INTO RALDEREL_tabLeistunglohnminuten" &
                   "(KapitelTeilID,BaugruppeTeilID,BauelementTeilID,LeistungID,Ausführung,Zyklus,LohnminutenAbsolut,Lohnminuten,FaktorGrundLohnminuten,IstGrundWert) " &
                   "SELECT RALDEREL_tabBauelementUnterteilung_1.KapitelTeilID, RALDEREL_tabBauelementUnterteilung_1.BaugruppeTeilID, " &
                   "RALDEREL_tabBauelementUnterteilung_1.BauelementTeilID, RALDEREL_tabLeistungLohnminuten.LeistungID, " &
                   "RALDEREL_tabLeistungLohnminuten.Ausführung, RALDEREL_tabLeistungLohnminuten.Zyklus," &
                   "RALDEREL_tabLeistungLohnminuten.LohnminutenAbsolut, RALDEREL_tabLeistungLohnminuten.Lohnminuten," &
                   "RALDEREL_tabLeistungLohnminuten.FaktorGrundLohnminuten, 0 AS IstGrundWert " &
                   "FROM RALDEREL_tabLeistungLohnminuten INNER JOIN " &
                   "RALDEREL_tabBauelementUnterteilung ON RALDEREL_tabLeistungLohnminuten.KapitelTeilID = RALDEREL_tabBauelementUnterteilung.KapitelTeilID AND " &
                   "RALDEREL_tabLeistungLohnminuten.BauelementTeilID = RALDEREL_tabBauelementUnterteilung.BauelementTeilID INNER JOIN " &
                   "RALDEREL_tabBauelementUnterteilung AS RALDEREL_tabBauelementUnterteilung_1 ON " &
                   "RALDEREL_tabBauelementUnterteilung.FID_KapitelID = RALDEREL_tabBauelementUnterteilung_1.FID_KapitelID And " &
                   "RALDEREL_tabBauelementUnterteilung.FID_BaugruppeID = RALDEREL_tabBauelementUnterteilung_1.FID_BaugruppeID And " &
                   "RALDEREL_tabBauelementUnterteilung.BauelementID = RALDEREL_tabBauelementUnterteilung_1.BauelementID " &
                   "WHERE (RALDEREL_tabBauelementUnterteilung.BauelementTeilID = " & LetzteGrundBauelementTeilID & ") " &
                   "AND (RALDEREL_tabBauelementUnterteilung_1.BauelementTeilID = " & ErzeugteBauelementTeilID & ")")

    End Sub
    ''' <summary>
    ''' A null or empty name leaves the row unchanged. Otherwise quotes are doubled before the name
    ''' goes into the SQL text.
    ''' </summary>
    Public Shared Sub Update(ByVal objCon As SqlClient.SqlConnection,
                             ByVal BauelementTeilID As Integer,
                             ByVal BezUnterteilung As String)
        If Not IsNothing(BezUnterteilung) Then
            If BezUnterteilung <> "" Then
                ExecuteSQL(objCon, "UPDATE RALDEREL_tabBauelementUnterteilung SET Bezeichnung='" & BezUnterteilung.Replace("'", "''") &
                       "' WHERE BauelementTeilID=" & BauelementTeilID)
            End If
        End If
    End Sub

End Class
