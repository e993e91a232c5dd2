' Loads the objects of a checklist from KD_CheckListenObjekte, copies them to another checklist
' and deletes them by checklist. GetChecklisteObjekte turns rows into a
' KDChecklisteObjektCollection in ZeilenNr order. ChecklistenObjekteKopieren takes such a
' collection and inserts each object again, together with its Standorte, under another checklist.
Imports Quatero.Basis.Datenbank
Imports System.Data.SqlClient
Imports Quatero.Basis.Datentypen

Public Class KDChecklisteObjektProvider
    ''' <summary>
    ''' Returns an empty collection when the query yields no table. The collection is keyed by
    ''' CheckListenObjektID, so two rows with the same ID would make Add throw.
    ''' </summary>
    Public Shared Function GetChecklisteObjekte(nCheckListenID As Integer) As KDChecklisteObjektCollection
        Dim kdChkListObs As New KDChecklisteObjektCollection
            Dim dTbL As DataTable
            Dim dRow As DataRow
            Dim kdChkListStand As KDChecklisteObjekt

            dTbL = KDConnect.SqlConnector.GetData("SELECT * FROM [KD_CheckListenObjekte] WHERE CheckListenID=" &
                                        nCheckListenID & " ORDER BY ZeilenNr")
            If dTbL IsNot Nothing Then
                For Each dRow In dTbL.Rows
                    kdChkListStand = New KDChecklisteObjekt()
                    kdChkListStand.CheckListenObjektID = UtilInt.NZ(dRow("CheckListenObjektID"))
                    kdChkListStand.CheckListenID = UtilInt.NZ(dRow("CheckListenID"))
                    kdChkListStand.ZeilenNr = UtilInt.NZ(dRow("ZeilenNr"))
                    kdChkListStand.CheckListenBasisID = UtilInt.NZ(dRow("CheckListenBasisID"))
                    kdChkListStand.Bezeichnung = UtilString.NZ(dRow("Bezeichnung"))

                    kdChkListObs.Add(kdChkListStand)
                Next
            End If

        Return kdChkListObs
    End Function

    ''' <summary>
    ''' Each object passed in is changed in place and ends with the target checklist ID and its
    ''' newly assigned object ID. Its ZeilenNr is kept, so the order of the source list carries
    ''' over. The result is True whenever the loop completes.
    ''' </summary>
    Public Shared Function ChecklistenObjekteKopieren(nCheckListenID As Integer, kdChkListObs As KDChecklisteObjektCollection) As Boolean
        Dim OldChkListObjID As Integer
        Dim NewChkListObjID As Integer
        Dim kdChkListObj As KDChecklisteObjekt
        Dim kdChkListStands As KDChecklisteStandortCollection

        For Each kdChkListObj In kdChkListObs
            ' The old ID must be saved before it is reset, because it is needed afterwards to read
            ' the source object's Standorte.
            OldChkListObjID = kdChkListObj.CheckListenObjektID

            ' Zero makes Anlegen draw a fresh ID instead of inserting the source ID again.
            kdChkListObj.CheckListenObjektID = 0
            kdChkListObj.CheckListenID = nCheckListenID
            NewChkListObjID = kdChkListObj.Anlegen()

            ' The Standorte are read from the source object and inserted again, pointing at the
            ' new object ID.
            kdChkListStands = KDChecklisteStandortProvider.GetChecklisteStandorte(OldChkListObjID)
            For Each kdChkListStand As KDChecklisteStandort In kdChkListStands
                kdChkListStand.ChecklistenObjektID = 0
                kdChkListStand.ChecklistenObjektID = NewChkListObjID
                kdChkListStand.Anlegen()
            Next
        Next

        Return True
    End Function


    ''' <summary>
    ''' Does nothing for IDs of zero or less. Standorte rows are not removed here.
    ''' </summary>
    Public Shared Sub ChecklistenObjekteLöschen(nCheckListenID As Integer)
        If nCheckListenID > 0 Then
            Dim SqlCmd As SqlCommand
            SqlCmd = KDConnect.SqlConnector.CreateSqlCommand()

            SqlCmd.CommandText = "DELETE FROM KD_CheckListenObjekte WHERE CheckListenID=@CheckListenID"
            SqlCmd.Parameters.AddWithValue("@CheckListenID", nCheckListenID)

            SqlCmd.ExecuteNonQuery()
        End If
    End Sub
End Class
