' Adds an assembly-group subdivision and seeds it from the oldest existing subdivision of the same
' chapter and group. The new RALDEREL_tabBaugruppeUnterteilung row is inserted first, and its
' identity is read back. The lowest BaugruppeTeilID for that chapter and group then serves as the
' template. Bauelement rows are created for the new subdivision, and then the template's base
' labour-minute rows are copied onto them. The steps must run in this order, because each one
' reads what the previous one wrote.
Imports System.Data.SqlClient

Public Class clsRALDERELBaugruppeUnterteilung
    Inherits clsRALDERELTabelle

    Public Overloads Shared Sub Add(ByVal objCon As SqlClient.SqlConnection, ByVal KapitelID As Integer, ByVal KapitelTeilID As Integer, ByVal BaugruppeID As Integer, ByVal BezUnterteilung As String, ByRef ErzeugteBaugruppeTeilID As Integer)
        ' Used only by the two SELECTs below; the INSERT spells the table name out.
        Const sTabelle = "RALDEREL_tabBaugruppeUnterteilung"

        Dim dsMIDkapitCnt As DataSet
        ExecuteSQL(objCon, _
            "INSERT INTO RALDEREL_tabBaugruppeUnterteilung(FID_KapitelID,KapitelTeilID,BaugruppeID,Bezeichnung) VALUES(" + CStr(KapitelID) + "," + CStr(KapitelTeilID) + "," + CStr(BaugruppeID) + ",'" + Replace(BezUnterteilung, "'", "''") + "')")

        'ermitteln der zuletzt erzeugten ID
        dsMIDkapitCnt = OpenDataset(objCon, "SELECT SCOPE_IDENTITY() AS ID FROM " + sTabelle)
        ' SCOPE_IDENTITY returns a decimal, hence CInt. The FROM clause yields one identical value
        ' per table row, so Rows(0) is enough; the row just inserted guarantees at least one.
        ErzeugteBaugruppeTeilID = CInt(dsMIDkapitCnt.Tables(0).Rows(0).Item("ID"))
        dsMIDkapitCnt = OpenDataset(objCon, "SELECT MIN(BaugruppeTeilID) AS MinID FROM " + sTabelle + " WHERE FID_KapitelID=" + CStr(KapitelID) + " AND BaugruppeID=" + CStr(BaugruppeID))
        ' The row inserted above always matches this filter, so MIN is never NULL. For the first
        ' subdivision of a group, iMinGrundUnterl equals the new ID.
        Dim iMinGrundUnterl As Integer = CInt(dsMIDkapitCnt.Tables(0).Rows(0).Item("MinID"))
        ' Creates one 'Grundwerte' row per RALDEREL_tabBauelement entry of this chapter and group,
        ' all pointing at the new BaugruppeTeilID. The chapter and KapitelTeilID columns come from
        ' the chapter subdivision joined to the template row, not from the KapitelTeilID argument.
        ExecuteSQL(objCon, _
            "INSERT INTO RALDEREL_tabBauelementUnterteilung(FID_KapitelID,KapitelTeilID,FID_BaugruppeID,BaugruppeTeilID,BauelementID,Bezeichnung) SELECT RALDEREL_tabKapitelUnterteilung.KapitelID, RALDEREL_tabKapitelUnterteilung.KapitelTeilID, RALDEREL_tabBaugruppeUnterteilung.BaugruppeID," + CStr(ErzeugteBaugruppeTeilID) + " AS BaugruppeTeilID,RALDEREL_tabBauelement.BauelementID,'Grundwerte' AS Bezeichnung FROM RALDEREL_tabBaugruppeUnterteilung INNER JOIN RALDEREL_tabKapitelUnterteilung ON RALDEREL_tabBaugruppeUnterteilung.KapitelTeilID = RALDEREL_tabKapitelUnterteilung.KapitelTeilID INNER JOIN RALDEREL_tabBauelement ON RALDEREL_tabBaugruppeUnterteilung.FID_KapitelID = RALDEREL_tabBauelement.FID_KapitelID AND RALDEREL_tabBaugruppeUnterteilung.BaugruppeID = RALDEREL_tabBauelement.FID_BaugruppeID WHERE (RALDEREL_tabKapitelUnterteilung.KapitelID = " + CStr(KapitelID) + ") AND (RALDEREL_tabBaugruppeUnterteilung.BaugruppeTeilID = " + CStr(iMinGrundUnterl) + ")")
        ' Copies only the template's rows with IstGrundWert<>0 and stores them with IstGrundWert
        ' 0. Template and new Bauelement rows are matched on chapter, group and BauelementID. For
        ' example, with template 10 and new subdivision 14, each base row of Bauelement 3 under 10
        ' is written again under the row for Bauelement 3 in 14.
        ExecuteSQL(objCon, "INSERT INTO RALDEREL_tabLeistunglohnminuten(KapitelTeilID,BaugruppeTeilID,BauelementTeilID,LeistungID,Ausführung,Zyklus,LohnminutenAbsolut,Lohnminuten,FaktorGrundLohnminuten,IstGrundWert) SELECT RALDEREL_tabBauelementUnterteilung_1.KapitelTeilID, RALDEREL_tabBauelementUnterteilung_1.BaugruppeTeilID, RALDEREL_tabBauelementUnterteilung_1.BauelementTeilID, RALDEREL_tabLeistungLohnminuten.LeistungID, RALDEREL_tabLeistungLohnminuten.Ausführung, RALDEREL_tabLeistungLohnminuten.Zyklus,RALDEREL_tabLeistungLohnminuten.LohnminutenAbsolut, RALDEREL_tabLeistungLohnminuten.Lohnminuten,RALDEREL_tabLeistungLohnminuten.FaktorGrundLohnminuten, 0 AS IstGrundWert FROM RALDEREL_tabLeistungLohnminuten INNER JOIN RALDEREL_tabBauelementUnterteilung ON RALDEREL_tabLeistungLohnminuten.KapitelTeilID = RALDEREL_tabBauelementUnterteilung.KapitelTeilID AND RALDEREL_tabLeistungLohnminuten.BauelementTeilID = RALDEREL_tabBauelementUnterteilung.BauelementTeilID INNER JOIN RALDEREL_tabBauelementUnterteilung AS RALDEREL_tabBauelementUnterteilung_1 ON RALDEREL_tabBauelementUnterteilung.FID_KapitelID = RALDEREL_tabBauelementUnterteilung_1.FID_KapitelID And RALDEREL_tabBauelementUnterteilung.FID_BaugruppeID = RALDEREL_tabBauelementUnterteilung_1.FID_BaugruppeID And RALDEREL_tabBauelementUnterteilung.BauelementID = RALDEREL_tabBauelementUnterteilung_1.BauelementID WHERE (RALDEREL_tabLeistungLohnminuten.IstGrundWert<>0) AND (RALDEREL_tabBauelementUnterteilung.BaugruppeTeilID = " + CStr(iMinGrundUnterl) + ") AND (RALDEREL_tabBauelementUnterteilung_1.BaugruppeTeilID = " + CStr(ErzeugteBaugruppeTeilID) + ")")
    End Sub

End Class
