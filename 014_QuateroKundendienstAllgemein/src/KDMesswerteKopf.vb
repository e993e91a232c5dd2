' Reads, creates and updates the measurement header row in KD_MeßwerteKopf, which is keyed by
' BaumID. The constructor sets the key, and Nachlesen fills the ID and the lock flag from the
' first matching row. Anlegen inserts a row and then re-reads it to obtain the ID generated by the
' database. Speichern writes only the Gesperrt flag.
Imports System.Data.SqlClient
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Public Class KDMesswerteKopf
    Public Property MesswerteKopfID As Integer
    Public Property BaumID As Integer
    Public Property Gesperrt As Boolean
    Sub New(ByVal BaumID As Integer)
        Me.BaumID = BaumID
    End Sub
    Public Sub Nachlesen()
        ' With a BaumID of zero or less there is nothing to read, and the properties keep their
        ' current values.
        If BaumID <= 0 Then Exit Sub
        Dim dt As DataTable = KDConnect.SqlConnector.GetData("SELECT * FROM KD_MeßwerteKopf WHERE BaumID=" & BaumID)
        If (Not dt Is Nothing) AndAlso dt.Rows.Count > 0 Then
            Me.MesswerteKopfID = UtilInt.NZ(dt.Rows(0)("MeßwerteKopfID"))
            Me.Gesperrt = UtilBool.NZ(dt.Rows(0)("Gesperrt"))
        End If
    End Sub
    Public Function Anlegen() As Integer
        Dim iSql As New SqlShortInsert("KD_MeßwerteKopf")
        iSql.AddFeldWithValue("BaumID", BaumID)
        iSql.AddFeldWithValue("Gesperrt", Gesperrt)
        iSql.Execute()
        ' Re-reading after the insert is how the new MesswerteKopfID becomes known; if no row
        ' matches, the earlier value is returned.
        Nachlesen()
        Return Me.MesswerteKopfID
    End Function
    Public Sub Speichern()
        Speichern(True)
    End Sub
    ''' <summary>
    ''' When GesperrtSpeichern is False, nothing is written.
    ''' </summary>
    Public Sub Speichern(ByVal GesperrtSpeichern As Boolean)
        If BaumID <= 0 Then Exit Sub
        If GesperrtSpeichern Then
            Dim uSql As New SqlShortUpdate("KD_MeßwerteKopf", "BaumID=" & BaumID)
            uSql.AddFeldWithValue("Gesperrt", Gesperrt)
            uSql.Execute()
        End If
    End Sub
End Class
