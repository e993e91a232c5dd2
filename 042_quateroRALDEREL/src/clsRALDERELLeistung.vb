' Manages service definitions in RALDEREL_tabLeistung, keyed by chapter, group, Bauelement and
' LeistungID, where Exist, Add and Delete operate. The two Update overloads write instead to
' RALDEREL_tabLeistungLohnminuten, keyed by the TeilID of each subdivision level. A change made
' through one set therefore does not reach the other table. Edit opens frmBauelementBearbeiten
' modally for a single Bauelement subdivision.
Option Explicit On

Imports System.Data.SqlClient

Public Class clsRALDERELLeistung
    Inherits clsRALDERELTabelle

    ''' <summary>
    ''' True when a definition row matches all four keys; the caller's Add does not check this
    ''' itself.
    ''' </summary>
    Public Overloads Shared Function Exist(ByVal objCon As SqlConnection, ByVal KapitelID As Integer, ByVal BaugruppeID As Integer, ByVal BauelementID As Integer, ByVal LeistungID As Integer) As Boolean
        Return Basis.Datenbank.SqlConnect.OpenDataset(objCon, "SELECT FID_KapitelID FROM RALDEREL_tabLeistung WHERE FID_KapitelID=" + CStr(KapitelID) + " AND FID_BaugruppeID=" + CStr(BaugruppeID) + " AND FID_BauelementID=" + CStr(BauelementID) + " AND LeistungID=" + CStr(LeistungID)).Tables(0).Rows.Count > 0
    End Function

    Public Overloads Shared Sub AddBauelemente(ByVal objCon As SqlConnection, ByVal KapitelID As Integer, ByVal BaugruppeID As Integer)

    End Sub

    ''' <summary>
    ''' Passes the four IDs to the form and blocks until the dialog closes; no connection is used
    ''' here.
    ''' </summary>
    Public Overloads Shared Sub Edit(ByVal KapitelID As Integer, ByVal BaugruppeID As Integer, ByVal BauelementID As Integer, ByVal BauelementTeilID As Integer)
        Dim frmLoh As New frmBauelementBearbeiten
        frmLoh.SetBauelement(KapitelID, BaugruppeID, BauelementID, BauelementTeilID)
        frmLoh.ShowDialog()
	End Sub

	Public Overloads Shared Sub Add(ByVal objCon As SqlConnection, ByVal KapitelID As Integer, ByVal BaugruppeID As Integer, ByVal BauelementID As Integer, ByVal WunschLeistungID As Integer, ByVal LeistungText As String, ByVal Ausführung As String, ByVal Zyklus As clsRALDERELDatenzugriff.TypZyklus, ByVal Lohnminuten As Double, ByRef ErzeugteLeistungID As Integer)
        Dim ds As DataSet
        Dim LeistungCommand As New SqlCommand
        ' LeistungIDs are numbered per chapter, group and Bauelement: with existing IDs 1, 2 and 5
        ' for that triple, the next is 6. A nonzero WunschLeistungID is used as given.
        If WunschLeistungID = 0 Then
            ds = OpenDataset(objCon, "SELECT MAX(LeistungID) AS MID FROM RALDEREL_tabLeistung WHERE FID_KapitelID=" + CStr(KapitelID) + " AND FID_BaugruppeID=" + CStr(BaugruppeID) + " AND FID_BauelementID=" + CStr(BauelementID))
            Try
                ErzeugteLeistungID = ds.Tables(0).Rows(0).Item("MID") + 1
            Catch Ex As Exception
                ' No rows for the triple makes MAX DBNull; adding 1 then fails, and the first
                ' service gets 1.
                ErzeugteLeistungID = 1
            End Try
        Else
            ErzeugteLeistungID = WunschLeistungID
        End If

        With LeistungCommand
            .Connection = objCon
            .Parameters.Clear()
            ' Writes the service definition row only. The per-subdivision minutes live in
            ' RALDEREL_tabLeistungLohnminuten and are not created here.
            .CommandText = "INSERT INTO RALDEREL_tabLeistung(FID_KapitelID,FID_BaugruppeID,FID_BauelementID,LeistungID,LeistungText,Ausführung,Zyklus,Lohnminuten) VALUES(@FID1,@FID2,@FID3,@ID,@Bez,@Ausf,@Zyk,@LM)"

            .Parameters.Add("@FID1", SqlDbType.Int)
            .Parameters.Add("@FID2", SqlDbType.Int)
            .Parameters.Add("@FID3", SqlDbType.Int)

            .Parameters.Add("@ID", SqlDbType.Int)
            .Parameters.Add("@Bez", SqlDbType.VarChar, 250)
            .Parameters.Add("@Ausf", SqlDbType.VarChar, 50)
            .Parameters.Add("@Zyk", SqlDbType.Int)
            .Parameters.Add("@LM", SqlDbType.Float)

            .Parameters("@FID1").Value = KapitelID
            .Parameters("@FID2").Value = BaugruppeID
            .Parameters("@FID3").Value = BauelementID

            .Parameters("@ID").Value = ErzeugteLeistungID
            .Parameters("@Bez").Value = LeistungText
            .Parameters("@Ausf").Value = Ausführung
            ' The enum's underlying integer is what gets stored in Zyklus.
            .Parameters("@Zyk").Value = Zyklus
            .Parameters("@LM").Value = Lohnminuten
            .ExecuteNonQuery()
        End With

    End Sub

    ''' <summary>
    ''' Removes only the definition row; matching rows in RALDEREL_tabLeistungLohnminuten are left
    ''' in place.
    ''' </summary>
    Public Overloads Shared Sub Delete(ByVal objCon As SqlConnection, ByVal KapitelID As Integer, ByVal BaugruppeID As Integer, ByVal BauelementID As Integer, ByVal LeistungID As Integer)
        Dim UpdtCmd As New SqlCommand
        With UpdtCmd
            .Connection = objCon
            .CommandType = CommandType.Text
            .CommandText = "DELETE FROM RALDEREL_tabLeistung WHERE FID_KapitelID=" + CStr(KapitelID) + " AND FID_BaugruppeID=" + CStr(BaugruppeID) + " AND FID_BauelementID=" + CStr(BauelementID) + " AND LeistungID=" + CStr(LeistungID)
            .ExecuteNonQuery()
        End With
    End Sub

    ''' <summary>
    ''' Changes Ausführung, Zyklus and Lohnminuten of one service within one subdivision triple.
    ''' LohnminutenAbsolut, FaktorGrundLohnminuten and IstGrundWert stay as they are, and no row is
    ''' affected when the keys do not match.
    ''' </summary>
    Public Overloads Shared Sub Update(ByVal objCon As SqlConnection, ByVal KapitelTeilID As Integer, ByVal BaugruppeTeilID As Integer, ByVal BauelementTeilID As Integer, ByVal LeistungID As Integer, ByVal Ausführung As String, ByVal Zyklus As clsRALDERELDatenzugriff.TypZyklus, ByVal Lohnminuten As Double)
        Dim UpdtCmd As New SqlCommand
        With UpdtCmd
            .Connection = objCon
            .Parameters.Clear()
            .CommandText = "UPDATE RALDEREL_tabLeistungLohnminuten SET Ausführung=@A,Zyklus=@Z,Lohnminuten=@L WHERE KapitelTeilID=" + CStr(KapitelTeilID) + " AND BaugruppeTeilID=" + CStr(BaugruppeTeilID) + " AND BauelementTeilID=" + CStr(BauelementTeilID) + " AND LeistungID=" + CStr(LeistungID)
            .Parameters.Add("@A", SqlDbType.VarChar, 50)
            .Parameters.Add("@Z", SqlDbType.Int)
            .Parameters.Add("@L", SqlDbType.Float)

            .Parameters("@A").Value = Ausführung
            .Parameters("@Z").Value = Zyklus
            .Parameters("@L").Value = Lohnminuten
            .ExecuteNonQuery()
        End With
    End Sub

    ''' <summary>
    ''' Changes Lohnminuten alone for the same key set as the overload above.
    ''' </summary>
    Public Overloads Shared Sub Update(ByVal objCon As SqlConnection, ByVal KapitelTeilID As Integer, ByVal BaugruppeTeilID As Integer, ByVal BauelementTeilID As Integer, ByVal LeistungID As Integer, ByVal Lohnminuten As Double)
        Dim UpdtCmd As New SqlCommand
        With UpdtCmd
            .Connection = objCon
            .Parameters.Clear()
            .CommandText = "UPDATE RALDEREL_tabLeistungLohnminuten SET Lohnminuten=@L WHERE KapitelTeilID=" + CStr(KapitelTeilID) + " AND BaugruppeTeilID=" + CStr(BaugruppeTeilID) + " AND BauelementTeilID=" + CStr(BauelementTeilID) + " AND LeistungID=" + CStr(LeistungID)
            .Parameters.Add("@L", SqlDbType.Float)
            .Parameters("@L").Value = Lohnminuten
            .ExecuteNonQuery()
        End With
    End Sub
End Class
