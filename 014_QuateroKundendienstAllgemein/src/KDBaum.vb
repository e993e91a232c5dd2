' Represents one row of the KD_Baum table, which hangs a typed object (Typ plus ObjektID) into a
' tree through ParentID, and inserts, updates, reads and deletes that row. Anlegen inserts the row
' and reads back its BaumID. Speichern, Löschen and Nachlesen then work on that id, and each of
' them does nothing while BaumID is 0 or negative. A ParentID or ObjektID of 0 is written as
' database NULL, so a node with parent 0 is stored as a root.
Imports Quatero.Basis.Datentypen

Public Class KDBaum
    Public Property BaumID As Integer
    Public Property ParentID As Integer
    Public Property Typ As KDObjectTyp
    Public Property ObjektID As Integer

    Public Sub New()
    End Sub

    Public Sub New(ByVal nBaumID As Integer)
        Me.BaumID = nBaumID
    End Sub

    ''' <summary>
    ''' Inserts without a BaumID, so the database assigns it. The id is then taken as the highest
    ''' BaumID of the same Typ, which relies on the new row being the most recent row of its type.
    ''' </summary>
    Public Function Anlegen() As Integer
        ' Anlegen ohne BaumID
        Dim Insert As New Basis.Datenbank.SqlShortInsert("KD_Baum")
        Insert.AddFeldWithValue("ParentID", IIf(Me.ParentID = 0, DBNull.Value, Me.ParentID))
        Insert.AddFeldWithValue("Typ", Me.Typ)
        Insert.AddFeldWithValue("ObjektID", IIf(Me.ObjektID = 0, DBNull.Value, Me.ObjektID))
        Insert.Execute()

        ' Zuletzt eingefügte BaumID nachlesen und lokale Eigenschaft setzen
        Dim SqlCmd As SqlClient.SqlCommand = KDConnect.SqlConnector.CreateSqlCommand
        SqlCmd.CommandText = "SELECT MAX(BaumID) FROM KD_Baum WHERE Typ=@Typ"
        SqlCmd.Parameters.AddWithValue("@Typ", Me.Typ)
        Me.BaumID = UtilInt.NZ(KDConnect.SqlConnector.GetOneValue(SqlCmd))
        Return Me.BaumID
    End Function

    Public Sub Speichern()
        If Me.BaumID <= 0 Then
            Exit Sub
        End If

        Dim Update As New Basis.Datenbank.SqlShortUpdate("KD_Baum", "BaumID=" & Me.BaumID)
        Update.AddFeldWithValue("ParentID", IIf(Me.ParentID = 0, DBNull.Value, Me.ParentID))
        Update.AddFeldWithValue("Typ", Me.Typ)
        Update.AddFeldWithValue("ObjektID", IIf(Me.ObjektID = 0, DBNull.Value, Me.ObjektID))
        Update.Execute()
    End Sub

    Public Sub Löschen()
        If Me.BaumID <= 0 Then
            Exit Sub
        End If

        Dim SqlCmd As SqlClient.SqlCommand = KDConnect.SqlConnector.CreateSqlCommand
        SqlCmd.CommandText = "DELETE FROM KD_Baum WHERE BaumID=@BaumID"
        SqlCmd.Parameters.AddWithValue("@BaumID", Me.BaumID)
        ' Removes only this row and leaves rows whose ParentID points here unchanged, which is why
        ' BaumElementLöschen moves the children before calling it.
        SqlCmd.ExecuteNonQuery()
    End Sub

    Public Sub Nachlesen()
        If Me.BaumID <= 0 Then
            Exit Sub
        End If

        Dim SqlCmd As SqlClient.SqlCommand = KDConnect.SqlConnector.CreateSqlCommand
        SqlCmd.CommandText = "SELECT BaumID, ParentID, Typ, ObjektID FROM KD_Baum WHERE BaumID=@BaumID "
        SqlCmd.Parameters.AddWithValue("@BaumID", Me.BaumID)

        Dim dt As DataTable = KDConnect.SqlConnector.GetData(SqlCmd)

        ' When no row matches, the properties keep their earlier values. A fresh KDBaum(id)
        ' therefore keeps ParentID 0, which ends the upward walks in KDBaumProviderBasis.
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            Me.ParentID = UtilInt.NZ(dt.Rows(0)("ParentID"))
            Me.Typ = DirectCast(UtilInt.NZ(dt.Rows(0)("Typ")), KDObjectTyp)
            Me.ObjektID = UtilInt.NZ(dt.Rows(0)("ObjektID"))

        End If
    End Sub


End Class
