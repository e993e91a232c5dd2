' Inserts a RALDEREL_tabQualifikation row under the next free QualiID.
Imports System.Data.SqlClient

Public Class clsRALDERELQualifikation
    Inherits clsRALDERELTabelle

    Public Overloads Shared Sub Add(ByVal objCon As SqlConnection, ByVal AlleGrundUnterteilungenÜbernehmen As Boolean, ByVal KapitelID As Integer, ByVal BaugruppeID As Integer, ByVal WunschBauelementID As Integer, ByVal Bezeichnung As String)
        Dim UnterlCmd As New SqlCommand

        Dim ds As DataSet = OpenDataset(objCon, "SELECT MAX(QualiID) as MID FROM RALDEREL_tabQualifikation")
        Dim iMaxID As Integer = 1
        ' An empty table makes MAX return DBNull, so iMaxID stays 1; otherwise a highest ID of 4
        ' gives 5.
        If ds.Tables(0).Rows.Count > 0 AndAlso Not IsDBNull(ds.Tables(0).Rows(0).Item("MID")) Then
            iMaxID = ds.Tables(0).Rows(0).Item("MID") + 1
        End If

        '-------------Qualifikation------------
        With UnterlCmd
            .Connection = objCon
            .CommandType = CommandType.Text
            .CommandText = "INSERT INTO RALDEREL_tabQualifikation(QualiID,Bezeichnung) VALUES (" + CStr(iMaxID) + ",'" + Replace(Bezeichnung, "'", "''") + "')"
			.ExecuteNonQuery()
		End With


	End Sub


End Class
