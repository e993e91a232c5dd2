' Identifies base chapter subdivisions and creates new ones as copies of a template. Add inserts
' the RALDEREL_tabKapitelUnterteilung row and reads its identity. It then takes the chapter's
' lowest KapitelTeilID as the template and copies three levels in sequence: assembly-group
' subdivisions, Bauelement subdivisions, and labour minutes. Each copy step joins against rows
' written by the step before it, so the statements cannot be reordered.
Imports System.Data.SqlClient

Public Class clsRALDERELKapitelUnterteilung
    Inherits clsRALDERELTabelle

    ''' <summary>
    ''' A chapter subdivision counts as base when at least one of its labour-minute rows has
    ''' IstGrundWert set; TOP 1 stops at the first hit.
    ''' </summary>
    Public Overloads Shared Function IsGrundUnterteilung(ByVal objCon As SqlConnection, ByVal KapitelTeilID As Integer) As Boolean
        Dim ds As DataSet = OpenDataset(objCon, "SELECT TOP 1 IstGrundWert FROM RALDEREL_tabLeistungLohnminuten WHERE KapitelTeilID=" + CStr(KapitelTeilID) + " AND IstGrundWert<>0")

        Return ds.Tables(0).Rows.Count > 0
    End Function

    Public Overloads Shared Sub Add(ByVal objCon As SqlClient.SqlConnection, ByVal KapitelID As Integer, ByVal BezUnterteilung As String, ByRef ErzeugteKapitelTeilID As Integer)

        Dim UnterlCmd As New SqlCommand
        With UnterlCmd
            .Connection = objCon
            .CommandType = CommandType.Text
            .CommandText = "INSERT INTO RALDEREL_tabKapitelUnterteilung(KapitelID,Bezeichnung) VALUES(" + CStr(KapitelID) + ",'" + Replace(BezUnterteilung, "'", "''") + "')"
            .ExecuteNonQuery()
        End With

        'ermitteln der zuletzt erzeugten ID
        Dim ds As DataSet = OpenDataset(objCon, "SELECT SCOPE_IDENTITY() AS ID FROM RALDEREL_tabKapitelUnterteilung")
        ' SCOPE_IDENTITY is returned once per table row; the freshly inserted row ensures Rows(0)
        ' exists.
        ErzeugteKapitelTeilID = CInt(ds.Tables(0).Rows(0).Item("ID"))
        ds = OpenDataset(objCon, "SELECT MIN(KapitelTeilID) AS MinID FROM RALDEREL_tabKapitelUnterteilung WHERE KapitelID=" + CStr(KapitelID))
        ' When this is the chapter's first subdivision, iMinID equals the new ID. The copy
        ' statements below then find no source rows, and the subdivision starts empty.
        Dim iMinID As Integer = CInt(ds.Tables(0).Rows(0).Item("MinID"))

        ' BaugruppeTeilID is not listed, so each copied assembly-group row receives a new key from
        ' the database.
        ExecuteSQL(objCon, "INSERT INTO RALDEREL_tabBaugruppeUnterteilung(FID_KapitelID,KapitelTeilID,BaugruppeID,Bezeichnung) SELECT FID_KapitelID," + CStr(ErzeugteKapitelTeilID) + " AS KapitelTeilID,BaugruppeID,Bezeichnung FROM RALDEREL_tabBaugruppeUnterteilung WHERE KapitelTeilID=" + CStr(iMinID))
        ' The join matches on chapter and group only, not on BaugruppeTeilID, so each new group
        ' subdivision meets every template Bauelement row of its group. GROUP BY collapses the
        ' repeats. For example, template subdivisions 10 and 11 both holding elements A and B give
        ' each new copy A and B once.
        ExecuteSQL(objCon, "INSERT INTO RALDEREL_tabBauelementUnterteilung(FID_KapitelID,KapitelTeilID,FID_BaugruppeID,BaugruppeTeilID,BauelementID,Bezeichnung) SELECT RALDEREL_tabBauelementUnterteilung.FID_KapitelID, " + CStr(ErzeugteKapitelTeilID) + " AS KapitelTeilID, RALDEREL_tabBaugruppeUnterteilung.BaugruppeID,RALDEREL_tabBaugruppeUnterteilung.BaugruppeTeilID, RALDEREL_tabBauelementUnterteilung.BauelementID, RALDEREL_tabBauelementUnterteilung.Bezeichnung FROM RALDEREL_tabBauelementUnterteilung INNER JOIN RALDEREL_tabBaugruppeUnterteilung ON RALDEREL_tabBauelementUnterteilung.FID_KapitelID = RALDEREL_tabBaugruppeUnterteilung.FID_KapitelID AND RALDEREL_tabBauelementUnterteilung.FID_BaugruppeID = RALDEREL_tabBaugruppeUnterteilung.BaugruppeID WHERE (RALDEREL_tabBauelementUnterteilung.KapitelTeilID = " + CStr(iMinID) + ") AND (RALDEREL_tabBaugruppeUnterteilung.KapitelTeilID=" + CStr(ErzeugteKapitelTeilID) + ") GROUP BY RALDEREL_tabBauelementUnterteilung.FID_KapitelID, RALDEREL_tabBaugruppeUnterteilung.BaugruppeID, RALDEREL_tabBaugruppeUnterteilung.BaugruppeTeilID,RALDEREL_tabBauelementUnterteilung.BauelementID, RALDEREL_tabBauelementUnterteilung.Bezeichnung")
        ' Copies every template labour-minute row, not only base ones. LohnminutenAbsolut and
        ' IstGrundWert are reset to 0, and Lohnminuten and FaktorGrundLohnminuten are kept.
        ' Template and target are matched by chapter, group and BauelementID, and GROUP BY removes
        ' duplicates the multi-row join produces.
        ExecuteSQL(objCon, "INSERT INTO RALDEREL_tabLeistunglohnminuten(KapitelTeilID,BaugruppeTeilID,BauelementTeilID,LeistungID,Ausführung,Zyklus,LohnminutenAbsolut,Lohnminuten,FaktorGrundLohnminuten,IstGrundWert) SELECT " + CStr(ErzeugteKapitelTeilID) + " AS KapitelTeilID, RALDEREL_tabBauelementUnterteilung_1.BaugruppeTeilID, RALDEREL_tabBauelementUnterteilung_1.BauelementTeilID,RALDEREL_tabLeistungLohnminuten.LeistungID,RALDEREL_tabLeistungLohnminuten.Ausführung,RALDEREL_tabLeistungLohnminuten.Zyklus,0 AS LohnminutenAbsolut,RALDEREL_tabLeistungLohnminuten.Lohnminuten,RALDEREL_tabLeistungLohnminuten.FaktorGrundLohnminuten,0 AS IstGrundWert FROM RALDEREL_tabLeistungLohnminuten INNER JOIN RALDEREL_tabBauelementUnterteilung ON RALDEREL_tabLeistungLohnminuten.KapitelTeilID = RALDEREL_tabBauelementUnterteilung.KapitelTeilID AND RALDEREL_tabLeistungLohnminuten.BauelementTeilID = RALDEREL_tabBauelementUnterteilung.BauelementTeilID AND RALDEREL_tabLeistungLohnminuten.BaugruppeTeilID = RALDEREL_tabBauelementUnterteilung.BaugruppeTeilID INNER JOIN RALDEREL_tabBauelementUnterteilung AS RALDEREL_tabBauelementUnterteilung_1 ON RALDEREL_tabBauelementUnterteilung.FID_KapitelID = RALDEREL_tabBauelementUnterteilung_1.FID_KapitelID And RALDEREL_tabBauelementUnterteilung.FID_BaugruppeID = RALDEREL_tabBauelementUnterteilung_1.FID_BaugruppeID And RALDEREL_tabBauelementUnterteilung.BauelementID = RALDEREL_tabBauelementUnterteilung_1.BauelementID WHERE (RALDEREL_tabBauelementUnterteilung.KapitelTeilID = " + CStr(iMinID) + ") AND (RALDEREL_tabBauelementUnterteilung_1.KapitelTeilID = " + CStr(ErzeugteKapitelTeilID) + ") GROUP BY RALDEREL_tabBauelementUnterteilung_1.BaugruppeTeilID,RALDEREL_tabBauelementUnterteilung_1.BauelementTeilID,RALDEREL_tabLeistungLohnminuten.LeistungID,RALDEREL_tabLeistungLohnminuten.Ausführung,RALDEREL_tabLeistungLohnminuten.Zyklus,RALDEREL_tabLeistungLohnminuten.Lohnminuten,RALDEREL_tabLeistungLohnminuten.FaktorGrundLohnminuten,RALDEREL_tabLeistungLohnminuten.LohnminutenAbsolut")


    End Sub

End Class
