''' <summary>
''' Represents the head row of an individual checklist in KD_IndiChecklistenKopf, identified by
''' CheckListenID. It can reload the row's name, insert or delete the row, and test whether it
''' exists. Anlegen hands back the ID it used so the caller can attach positions to that head.
''' </summary>
Public Class KDIndiChecklisteKopf
    Public Property CheckListenID As Integer
    Public Property Bezeichnung As String

    Public Sub New()

    End Sub

    Public Sub New(ByVal nCheckListenID As Integer)
        Me.CheckListenID = nCheckListenID
    End Sub


    ''' <summary>
    ''' Leaves Bezeichnung unchanged when no row matches the ID.
    ''' </summary>
    Public Sub Nachlesen()
        Dim dtb As DataTable = KDConnect.SqlConnector.GetData("SELECT * FROM KD_IndiChecklistenKopf WHERE CheckListenID=" & CheckListenID)
        If Not dtb Is Nothing Then
            If dtb.Rows.Count > 0 Then
                Me.Bezeichnung = Quatero.Basis.Datentypen.UtilString.NZ(dtb.Rows(0).Item("Bezeichnung"))
            End If
        End If
    End Sub

    Public Function Anlegen() As Integer
        Dim objInsert As New Quatero.Basis.Datenbank.SqlShortInsert("KD_IndiChecklistenKopf")
        ' With no positive ID set, the next ID is the highest stored CheckListenID plus 1, e.g. 41
        ' becomes 42; the chosen ID is also stored on the object.
        If Not CheckListenID > 0 Then
            CheckListenID = GetNeueCheckListenID()
        End If

        objInsert.AddFeldWithValue("CheckListenID", CheckListenID)

        objInsert.AddFeldWithValue("Bezeichnung", Quatero.Basis.Datentypen.UtilString.NZLeft(Bezeichnung, 80))
        objInsert.Execute()
        Return CheckListenID
    End Function

    Private Function GetNeueCheckListenID() As Integer
        Return Quatero.Basis.Datentypen.UtilInt.NZ(KDConnect.SqlConnector.DMax("CheckListenID", "KD_IndiChecklistenKopf", "")) + 1
    End Function

    ''' <summary>
    ''' Deletes only the head row; IndiChecklisteLöschen removes the positions and locations before
    ''' calling this.
    ''' </summary>
    Public Sub Löschen()
        If Not CheckListenID > 0 Then Exit Sub
        Dim sqlCmd As SqlClient.SqlCommand = KDConnect.SqlConnector.CreateSqlCommand
        sqlCmd.CommandText = "DELETE FROM KD_IndiChecklistenKopf " & _
                            "WHERE CheckListenID=@CheckListenID"
        sqlCmd.Parameters.AddWithValue("@CheckListenID", CheckListenID)
        sqlCmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' A non-positive ID returns False without querying the table.
    ''' </summary>
    Public Function Exists() As Boolean
        If Not CheckListenID > 0 Then Return False
        Return KDConnect.SqlConnector.DCount("CheckListenID", "KD_IndiChecklistenKopf", "CheckListenID=" & CheckListenID) > 0
    End Function

    Public Shared Function Exists(ByVal nCheckListenID As Integer) As Boolean
        Dim nChecklisteKopf As New KDIndiChecklisteKopf(nCheckListenID)
        Return nChecklisteKopf.Exists
    End Function
    ''' <summary>
    ''' Declared without a return type, so callers receive the name typed as Object.
    ''' </summary>
    Public Shared Function GetBezeichnungToID(ByVal nCheckListenID As Integer)
        Dim strBez = Quatero.Basis.Datentypen.UtilString.NZ(KDConnect.SqlConnector.DLookUp("Bezeichnung", "KD_IndiChecklistenKopf", "CheckListenID=" & nCheckListenID))
        Return strBez
    End Function
End Class
