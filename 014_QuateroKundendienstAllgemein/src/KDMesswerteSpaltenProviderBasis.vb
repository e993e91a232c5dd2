' Lists the measurement columns for a macro, or every column when no macro is given. For a
' positive MakroID, it first makes sure the macro has column assignments, creating them from the
' master table when the count is zero. It then joins the assignments with the master columns to
' get each column's visibility for that macro. MesswerteSpaltenTemplateAnlegen copies master
' columns into the assignments table with Visible set to 1.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports System.Data.SqlClient
Public Class KDMesswerteSpaltenProviderBasis
    Public Shared Function GetMesswerteSpalten(ByVal MakroID As Integer) As KDMesswerteSpalteCollection
        Dim messSpList As New KDMesswerteSpalteCollection()
        Dim openData As DataTable
        If MakroID > 0 Then
            Dim itemCount As Integer = KDConnect.SqlConnector.DCount("SpaltenNr", "KD_MeßwerteSpaltenMakros", "MakroID=" & MakroID)
            ' When a macro has no assignments yet, the template is created before the query, so
            ' the join below returns the full set of master columns.
            If itemCount <= 0 Then MesswerteSpaltenTemplateAnlegen(MakroID)
            openData = KDConnect.SqlConnector.GetData(" SELECT msm.[SpaltenNr], ms.SpaltenName, " & _
                                                " ms.Bezeichnung, msm.[Visible]  " & _
                                                " FROM [KD_MeßwerteSpaltenMakros] As msm " & _
                                                " INNER JOIN [KD_MeßwerteSpalten] As ms ON ms.SpaltenNr=msm.SpaltenNr " & _
                                                " WHERE [MakroID]=" & MakroID)
        Else
            ' Without a macro there are no assignment rows, so every master column is returned as
            ' visible and MakroID keeps the passed value.
            openData = KDConnect.SqlConnector.GetData(" SELECT ms.[SpaltenNr], ms.SpaltenName,  " & _
                                                " ms.Bezeichnung, 1 AS [Visible] " & _
                                                " FROM [KD_MeßwerteSpalten] As ms " & _
                                                " ")
        End If
        For Each messSpRow As DataRow In openData.Rows
            Dim messSpalte As New KDMesswerteSpalte()
            messSpalte.MakroID = MakroID
            messSpalte.SpaltenNr = UtilInt.NZ(messSpRow("SpaltenNr"))
            messSpalte.SpaltenName = UtilString.NZ(messSpRow("SpaltenName"))
            messSpalte.Bezeichnung = UtilString.NZ(messSpRow("Bezeichnung"))
            messSpalte.Visible = UtilBool.NZ(messSpRow("Visible"))
            messSpList.Add(messSpalte)
        Next
        Return messSpList
    End Function
    Public Shared Sub MesswerteSpaltenTemplateAnlegen(ByVal MakroID As Integer)
        If MakroID <= 0 Then Exit Sub
        Dim SqlComm As SqlCommand = SqlConnect.CreateSqlCommand()
        ' NOT EXISTS inserts only the columns the macro lacks, so repeated calls add no
        ' duplicates.
        SqlComm.CommandText = " INSERT INTO KD_MeßwerteSpaltenMakros (MakroID, SpaltenNr, Visible) " & _
                                " SELECT @MakroID, ms.SpaltenNr, 1 FROM KD_MeßwerteSpalten AS ms " & _
                                " WHERE NOT EXISTS(SELECT msm.ID FROM KD_MeßwerteSpaltenMakros As msm WHERE msm.SpaltenNr=ms.SpaltenNr AND msm.MakroID=@MakroID) "
        SqlComm.Parameters.AddWithValue("@MakroID", MakroID)
        SqlComm.ExecuteNonQuery()
    End Sub
End Class
