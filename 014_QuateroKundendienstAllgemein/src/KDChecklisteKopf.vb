' Represents one checklist header row in KD_ChecklistenKopf, identified by CheckListenID, and
' reads, inserts, deletes and checks it through KDConnect.SqlConnector. To load a header,
' construct it with an ID and call Nachlesen to fill Bezeichnung; to store one, set Bezeichnung
' and call Anlegen.
Imports System.Data.SqlClient
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen

Public Class KDChecklisteKopf
    Public Property CheckListenID() As Integer
    Public Property Bezeichnung() As String

    Public Sub New()

    End Sub

    Public Sub New(nCheckListenID As Integer)
        Me.CheckListenID = nCheckListenID
    End Sub

    ''' <summary>
    ''' Leaves Bezeichnung unchanged when no row matches or the query yields no table.
    ''' </summary>
    Public Sub Nachlesen()
        Dim dTbl As DataTable

        dTbl = KDConnect.SqlConnector.GetData("SELECT * FROM KD_ChecklistenKopf WHERE CheckListenID=" & Me.CheckListenID)
        If dTbl IsNot Nothing Then
            If dTbl.Rows.Count > 0 Then
                Me.Bezeichnung = UtilString.NZ(dTbl.Rows(0)("Bezeichnung"))
            End If
        End If
    End Sub

    ''' <summary>
    ''' An ID of zero or less is replaced by a new one before the insert. The ID actually written is
    ''' returned so callers can link child rows to it.
    ''' </summary>
    Public Function Anlegen() As Integer
        Dim Ins As New SqlShortInsert("KD_ChecklistenKopf")

        If Me.CheckListenID <= 0 Then
            Me.CheckListenID = GetNeueCheckListenID()
        End If

        Ins.AddFeldWithValue("CheckListenID", Me.CheckListenID)
        Ins.AddFeldWithValue("Bezeichnung", UtilString.NZLeft(Me.Bezeichnung, 80))

        Ins.Execute()

        Return Me.CheckListenID
    End Function

    ''' <summary>
    ''' The next ID is the stored maximum plus one: if the highest CheckListenID is 41, the new
    ''' header gets 42.
    ''' </summary>
    Private Function GetNeueCheckListenID() As Integer
        Return UtilInt.NZ(KDConnect.SqlConnector.DMax("CheckListenID", "KD_ChecklistenKopf", "")) + 1
    End Function


    ''' <summary>
    ''' Does nothing for IDs of zero or less. It removes only the header row, so ChecklisteLöschen
    ''' deletes the dependent rows first.
    ''' </summary>
    Public Sub Löschen()
        If Me.CheckListenID > 0 Then
            Dim SqlCmd As SqlCommand

            SqlCmd = KDConnect.SqlConnector.CreateSqlCommand()

            SqlCmd.CommandText = "DELETE FROM KD_CheckListenKopf WHERE CheckListenID=@CheckListenID"
            SqlCmd.Parameters.AddWithValue("@CheckListenID", Me.CheckListenID)

            SqlCmd.ExecuteNonQuery()
        End If
    End Sub


    Public Shared Function GetBezeichnungToID(nCheckListenID As Integer)
        Return UtilString.NZ(KDConnect.SqlConnector.DLookUp("Bezeichnung", "KD_ChecklistenKopf", "CheckListenID=" & nCheckListenID))
    End Function

    ''' <summary>
    ''' IDs of zero or less return False without querying the database.
    ''' </summary>
    Public Function Exists() As Boolean
        If Me.CheckListenID > 0 Then
            Return KDConnect.SqlConnector.DCount("CheckListenID", "KD_CheckListenKopf", "CheckListenID=" & Me.CheckListenID) > 0
        Else
            Return False
        End If
    End Function

    Public Shared Function Exists(nCheckListenID As Integer) As Boolean
        Dim kdChkListKopf As New KDChecklisteKopf(nCheckListenID)
        Return kdChkListKopf.Exists()
    End Function

End Class
