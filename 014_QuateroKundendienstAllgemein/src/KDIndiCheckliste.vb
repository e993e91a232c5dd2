''' <summary>
''' Stores and reads the location lines of an individual checklist in table
''' KD_IndiChecklistenStandorte, each row tied to a header by KopfID and ordered by ZeilenNr. The
''' provider reads all lines of one header in line-number order. It writes a whole collection under
''' a given header by setting each item's KopfID before its insert, and it deletes every line of a
''' header. An item without a positive ZeilenNr is numbered at insert time from the current highest
''' number of its header. Inserting a collection one item after another therefore lets each item see
''' the number just written.
''' </summary>
Public Class KDIndiChecklisteStandort

    Public Property KopfID As Integer
    Public Property ZeilenNr As Integer
    Public Property Bezeichnung As String

    Public Sub Anlegen()

        Dim sqlInsert As New Quatero.Basis.Datenbank.SqlShortInsert("KD_IndiChecklistenStandorte")
        ' A ZeilenNr set by the caller is kept as is; only zero or negative values are replaced,
        ' so a caller can pass duplicate numbers unchecked.
        If Me.ZeilenNr <= 0 Then
            Me.ZeilenNr = Me.GetNeueZeilenNr()
        End If
        sqlInsert.AddFeldWithValue("KopfID", Me.KopfID)
        sqlInsert.AddFeldWithValue("ZeilenNr", Me.ZeilenNr)
        sqlInsert.AddFeldWithValue("Bezeichnung", Quatero.Basis.Datentypen.UtilString.NZLeft(Me.Bezeichnung, 50))
        sqlInsert.Execute()


    End Sub
    Private Function GetNeueZeilenNr() As Integer
        Return Quatero.Basis.Datentypen.UtilInt.NZ(KDConnect.SqlConnector.DMax("ZeilenNr", "KD_IndiChecklistenStandorte", "KopfID=" & Me.KopfID)) + 10
    End Function
End Class

Public Class KDIndiChecklisteStandortCollection
    Inherits List(Of KDIndiChecklisteStandort)

End Class

Public Class KDIndiChecklisteStandortProvider

    Public Shared Function GetChecklisteStandorte(ByVal nKopfID As Integer) As KDIndiChecklisteStandortCollection
        Dim kdIndiChkListStandortColl As New KDIndiChecklisteStandortCollection
        Dim dT As DataTable = KDConnect.SqlConnector.GetData("SELECT * FROM [KD_IndiChecklistenStandorte] WHERE KopfID=" & nKopfID & " ORDER BY ZeilenNr")
        If dT Is Nothing = False Then
            For Each dR As DataRow In dT.Rows
                Dim kdIndiChkListStand As KDIndiChecklisteStandort
                kdIndiChkListStand = New KDIndiChecklisteStandort()
                kdIndiChkListStand.KopfID = Quatero.Basis.Datentypen.UtilInt.NZ(dR("KopfID"))
                kdIndiChkListStand.ZeilenNr = Quatero.Basis.Datentypen.UtilInt.NZ(dR("ZeilenNr"))
                kdIndiChkListStand.Bezeichnung = Quatero.Basis.Datentypen.UtilString.NZ(dR("Bezeichnung"))
                kdIndiChkListStandortColl.Add(kdIndiChkListStand)
            Next
        End If
        Return kdIndiChkListStandortColl
    End Function
    ''' <summary>
    ''' Returns True in every case.
    ''' </summary>
    Public Shared Function ChecklisteStandorteAnlegenFürKopfID(ByVal nKopfID As Integer, ByVal kdChkListStands As KDIndiChecklisteStandortCollection) As Boolean
        For Each ts As KDIndiChecklisteStandort In kdChkListStands
            ts.KopfID = nKopfID
            ts.Anlegen()
        Next
        Return True
    End Function

    Public Shared Sub ChecklistenStandorteLöschen(ByVal nKopfID As Integer)
        ' A non-positive header ID deletes nothing and returns silently.
        If nKopfID <= 0 Then
            Exit Sub
        End If

        Dim sqlCmd As SqlClient.SqlCommand = KDConnect.SqlConnector.CreateSqlCommand()
        sqlCmd.CommandText = "DELETE FROM KD_IndiChecklistenStandorte WHERE KopfID=@KopfID"
        sqlCmd.Parameters.AddWithValue("@KopfID", nKopfID)
        sqlCmd.ExecuteNonQuery()
    End Sub

End Class
