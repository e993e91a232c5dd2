' Runs an interactive consistency check over the KD_Baum tree table and the tables that hang off
' it, one check after another in a fixed order. Each check builds a preview query and hands it to
' ShowCheckMessage, which shows any hits in a grid and asks the user. Only a Yes answer runs the
' matching repair statement; checks opened with the OK option only report. Cycles in the tree are
' handled separately by BaumSchleifenCheck through a stored procedure, and a session temp table
' created at the start and dropped at the end carries an ID set between statements. Repairs go
' from tree structure to tree nodes to the detail tables below them, so rows orphaned by an
' earlier repair are found by a later check.
Imports Quatero.Kundendienst.Allgemein
Imports Quatero.Kundendienst.Allgemein.KDConnect
Imports Quatero.Basis.Datentypen
Imports System.Data.SqlClient

''' <summary>
''' Holds no state of its own: every check reads and writes the database through SqlConnector, and
''' what is carried between steps lives in the temp table and in the local variables of
''' CheckStarten.
''' </summary>
Public Class KDBaumCheckProvider

	''' <summary>
	''' Nothing in this method catches exceptions, so a failing statement stops the remaining checks
	''' and leaves the temp table in place; when it reaches the end it returns True whatever was
	''' found, repaired or declined.
	''' </summary>
	Public Function CheckStarten() As Boolean

		' ********************************************************************************************************************
		' Tabelle für Testdaten erzeugen
		'
		CreateTempTabelle("KD_BaumKonsistenzTmp")


		' ********************************************************************************************************************
		' Nodes mit nicht vorhandenen Parents
		'
		Dim Titel As String = "Nodes mit nicht vorhandenen Parents:"
		Dim Meldung As String = "Nodes mit Links auf nicht vorhandene Parents wurden im Baum gefunden." & vbCrLf & vbCrLf & _
			"Sollen diese auf die oberste Ebene verschoben werden?"
		' Hits are rows whose non-null ParentID has no matching BaumID anywhere in KD_Baum; roots
		' with ParentID NULL are excluded by the first condition.
		Dim SqlVorschau As String = " SELECT * FROM KD_Baum AS Baum " & _
			" WHERE ParentID IS NOT NULL AND NOT EXISTS " & _
			" (SELECT BaumID FROM KD_Baum WHERE Baum.ParentID=KD_Baum.BaumID)"
		If ShowCheckMessage(Titel, Meldung, SqlVorschau) = True Then
			' Emptied before each fill so IDs from an earlier check cannot match the update that
			' follows.
			ClearTempTabelle("KD_BaumKonsistenzTmp")
			' The affected BaumIDs are captured first, and the update then matches only those IDs,
			' so it changes exactly the rows the condition found at this moment.
			SqlConnector.RunSql("INSERT INTO #KD_BaumKonsistenzTmp (ID) " & _
				" SELECT BaumID FROM KD_Baum AS Baum " & _
				" WHERE ParentID IS NOT NULL AND NOT EXISTS " & _
				" (SELECT BaumID FROM KD_Baum WHERE Baum.ParentID=KD_Baum.BaumID)")

			' Making these nodes roots is only half of their repair: the root check further down
			' moves every root that is not an address under the first address. Example: node 50 of
			' Typ 2 with missing parent 999 gets ParentID NULL here and later ParentID =
			' AdrBaumID.
			SqlConnector.RunSql("UPDATE KD_Baum SET ParentID=NULL WHERE EXISTS(SELECT ID FROM #KD_BaumKonsistenzTmp WHERE ID=KD_Baum.BaumID)")
		End If


		' Runs between the parent fix and the root checks, and its return value is ignored. If it
		' deletes a looping node, that node's children are left pointing at a missing parent and
		' are picked up by the 'Objekte ohne Parent' check below.
		BaumSchleifenCheck()


		' ********************************************************************************************************************
		' Doppelte Links im Baum
		'
		Titel = "Doppelte Links im Baum:"
		Meldung = "Doppelte Links im Baum gefunden."
		ClearTempTabelle("KD_BaumKonsistenzTmp")
		' Collects every ObjektID above zero that occurs more than once for the same Typ; rows
		' with ObjektID 0 or less are never counted.
		SqlConnector.RunSql(" INSERT INTO #KD_BaumKonsistenzTmp (ID) " & _
			" SELECT ObjektID FROM KD_Baum  " & _
			" GROUP BY Typ, ObjektID  " & _
			" HAVING ObjektID>0 AND Count(BaumID)>1 ")
		' Preview lists every KD_Baum row whose ObjektID is in the collected set, with the owning
		' address from KD_GetAdresseFromBaumID_FN and a readable label built from the Typ number.
		SqlVorschau = " SELECT dbo.KD_GetAdresseFromBaumID_FN(BaumID) As AdrNr,   " & _
			"	CASE Typ" & _
			" WHEN 1 THEN 'Adresse'" & _
			" WHEN 2 THEN 'Anlage'" & _
			"	WHEN 3 THEN 'Messwerte'" & _
			"	WHEN 4 THEN 'Fälligkeiten'  " & _
			"	WHEN 5 THEN 'Vertrag'" & _
			" WHEN 6 THEN 'Positionen'" & _
			" WHEN 7 THEN 'Hyperlinks'" & _
			"	WHEN 8 THEN 'Checkliste'  " & _
			"	WHEN 9 THEN 'Bilder'" & _
			" WHEN 10 THEN 'Individuelle Checkliste'" & _
			"	ELSE 'undefiniert' END As TypBez,  " & _
			"	BaumID, ParentID, Typ, ObjektID " & _
			"   FROM KD_Baum  " & _
			" WHERE EXISTS(SELECT * FROM #KD_BaumKonsistenzTmp WHERE KD_Baum.ObjektID = #KD_BaumKonsistenzTmp.ID) "
		' With the OK option ShowCheckMessage can never return True, because an OK-only box never
		' answers Yes; this check only reports and repairs nothing.
		If ShowCheckMessage(Titel, Meldung, SqlVorschau, MessageBoxOption.OK) = True Then
		End If


		' ********************************************************************************************************************
		' Root Nodes die keine Adresse sind:
		'
		Dim AdrBaumID As Integer, AdrNr As Integer
		' The target for re-homed nodes is the address node with the lowest ObjektID. If the tree
		' has no address rows, AdrBaumID and AdrNr stay 0 and the updates below write ParentID=0.
		Dim dtAdrBaumID As DataTable = SqlConnector.GetData("SELECT TOP 1 BaumID, ObjektID FROM KD_BAUM WHERE Typ=" & KDObjectTyp.Adresse & " ORDER BY ObjektID  ")
		If dtAdrBaumID.Rows.Count > 0 Then
			AdrBaumID = UtilInt.NZ(dtAdrBaumID.Rows(0)("BaumID"))
			AdrNr = UtilInt.NZ(dtAdrBaumID.Rows(0)("ObjektID"))
		End If

		Titel = "Root Nodes die keine Adresse sind:"
		Meldung = "Root Nodes müssen Adressen sein." & vbCrLf & vbCrLf & "Sollen die Nodes im Baum unter Adresse " & AdrNr & " verschoben werden?"
		' Roots are rows with ParentID NULL; any root whose Typ is not Adresse is a hit.
		SqlVorschau = "SELECT * FROM KD_Baum WHERE ParentID IS NULL AND Typ<>" & KDObjectTyp.Adresse
		If ShowCheckMessage(Titel, Meldung, SqlVorschau) = True Then
			' Moves all such roots at once under AdrBaumID, including nodes that the first check
			' turned into roots.
			SqlConnector.RunSql("UPDATE KD_Baum SET ParentID=" & AdrBaumID & " WHERE ParentID IS NULL AND Typ<>" & KDObjectTyp.Adresse)
		End If


		' ********************************************************************************************************************
		' Objekte ohne Parent
		'
		Titel = "Objekte ohne Parent:"
		Meldung = "Objekte ohne Parent im Baum gefunden. " & vbCrLf & vbCrLf & "Sollen die Objekte im Baum unter Adresse " & AdrNr & " verschoben werden?"
		' The LEFT JOIN with bParent.BaumID Is Null picks non-address nodes whose non-null
		' ParentID has no matching row; the update below expresses the same condition with NOT
		' EXISTS.
		SqlVorschau = "SELECT b.BaumID, b.ParentID, b.Typ, b.ObjektID " & _
			" FROM KD_Baum As b LEFT JOIN KD_Baum As bParent ON b.ParentID = bParent.BaumID" & _
			" WHERE (b.Typ<>" & KDObjectTyp.Adresse & ") AND (b.ParentID Is Not Null) AND (bParent.BaumID Is Null)"
		If ShowCheckMessage(Titel, Meldung, SqlVorschau) = True Then
			' Address nodes with a missing parent are left alone here; only the first check turns
			' them into roots.
			SqlConnector.RunSql("UPDATE KD_Baum SET ParentID=" & AdrBaumID & " " & _
				" WHERE (KD_Baum.Typ<>" & KDObjectTyp.Adresse & ") AND (KD_Baum.ParentID Is Not Null) " & _
				" AND NOT EXISTS(SELECT bParent.BaumID FROM KD_Baum As bParent WHERE bParent.BaumID=KD_Baum.ParentID) " & _
				" ")
		End If


		' ********************************************************************************************************************
		' Doppelte Adressen
		'
		Titel = "Doppelte Adressen:"
		Meldung = "Adressen dürfen nur einmal im Baum vorkommen." & vbCrLf & vbCrLf & _
			"Doppelte Adressen müssen manuell aus Tabelle 'KD_Baum' gelöscht werden. " & vbCrLf & _
			"Bitte melden Sie sich hierzu bei der Quatero Kundenhotline. "
		' Counts tree rows per address number and lists any address present more than once; the
		' message only asks for manual cleanup.
		SqlVorschau = "SELECT ObjektID As AdrNr, Count(BaumID) AS Anzahl FROM KD_Baum " & _
			"WHERE Typ=" & KDObjectTyp.Adresse & " " & _
			"GROUP BY ObjektID  HAVING Count(BaumID) > 1 "
		If ShowCheckMessage(Titel, Meldung, SqlVorschau, MessageBoxOption.OK) = True Then
		End If


		' ********************************************************************************************************************
		' Nicht existierende Adressen:
		'
		Titel = "Nicht existierende Adressen:"
		Meldung = "Es gibt Adressen im Baum, die nicht mehr existieren." & vbCrLf & vbCrLf & "Sollen die Adressen aus dem Baum gelöscht werden?"
		' An address counts as existing only if Adressen has a row with Gruppe=1 and a Nummer
		' equal to the node's ObjektID.
		SqlVorschau = "SELECT * " & _
			" FROM KD_Baum WHERE KD_Baum.Typ=" & KDObjectTyp.Adresse & " AND NOT EXISTS ( SELECT * FROM Adressen WHERE Adressen.Gruppe=1 AND Adressen.Nummer=KD_Baum.ObjektID )"
		If ShowCheckMessage(Titel, Meldung, SqlVorschau) = True Then
			' The preview query is run again after confirmation, so the deletion works on the
			' current rows, one node at a time.
			Dim dtObjectsNotExists As DataTable = SqlConnector.GetData(SqlVorschau)
			For Each drObjectNotExists As DataRow In dtObjectsNotExists.Rows
				Dim BaumID As Integer = UtilInt.NZ(drObjectNotExists("BaumID"))
				Dim ObjektID As Integer = UtilInt.NZ(drObjectNotExists("ObjektID"))
				' Rows whose BaumID reads as 0 through UtilInt.NZ are skipped, so no delete is
				' issued for a missing key.
				If BaumID > 0 Then
					' Deletion goes through KDBaumProviderBasis with BaumID, Typ and ObjektID
					' rather than a plain DELETE on KD_Baum.
					KDBaumProviderBasis.BaumElementMitDatenLöschen(BaumID, KDObjectTyp.Adresse, ObjektID)
				End If
			Next
		End If


		' ********************************************************************************************************************
		' Nicht existierende Anlagen:
		'
		Titel = "Nicht existierende Anlagen:"
		Meldung = "Es gibt Anlagen im Baum, die nicht mehr existieren." & vbCrLf & vbCrLf & "Sollen die Anlagen aus dem Baum gelöscht werden?"
		' Anlage nodes carry Typ Beschreibung; a node is a hit when its ObjektID has no AnlageID
		' in KD_Anlagen.
		SqlVorschau = "SELECT KD_Baum.* FROM KD_Baum LEFT JOIN KD_Anlagen ON KD_Baum.ObjektID = KD_Anlagen.AnlageID " & _
			" WHERE KD_Baum.Typ=" & KDObjectTyp.Beschreibung & " AND KD_Anlagen.AnlageID IS NULL "
		If ShowCheckMessage(Titel, Meldung, SqlVorschau) = True Then
			' Same per-row deletion as for addresses, passing Typ Beschreibung.
			Dim dtObjectsNotExists As DataTable = SqlConnector.GetData(SqlVorschau)
			For Each drObjectNotExists As DataRow In dtObjectsNotExists.Rows
				Dim BaumID As Integer = UtilInt.NZ(drObjectNotExists("BaumID"))
				Dim ObjektID As Integer = UtilInt.NZ(drObjectNotExists("ObjektID"))
				If BaumID > 0 Then
					KDBaumProviderBasis.BaumElementMitDatenLöschen(BaumID, KDObjectTyp.Beschreibung, ObjektID)
				End If
			Next
		End If


		' ********************************************************************************************************************
		' Nicht existierende Verträge:
		'
		Titel = "Nicht existierende Verträge:"
		Meldung = "Es gibt Verträge im Baum, die nicht mehr existieren." & vbCrLf & vbCrLf & "Sollen die Verträge aus dem Baum gelöscht werden?"
		' Contract nodes are checked against KD_Vertraege.VertragsID and removed row by row as
		' above.
		SqlVorschau = "SELECT KD_Baum.* FROM KD_Baum LEFT JOIN KD_Vertraege ON KD_Baum.ObjektID = KD_Vertraege.VertragsID " & _
			" WHERE KD_Baum.Typ=" & KDObjectTyp.Vertrag & " AND KD_Vertraege.VertragsID IS NULL "
		If ShowCheckMessage(Titel, Meldung, SqlVorschau) = True Then
			Dim dtObjectsNotExists As DataTable = SqlConnector.GetData(SqlVorschau)
			For Each drObjectNotExists As DataRow In dtObjectsNotExists.Rows
				Dim BaumID As Integer = UtilInt.NZ(drObjectNotExists("BaumID"))
				Dim ObjektID As Integer = UtilInt.NZ(drObjectNotExists("ObjektID"))
				If BaumID > 0 Then
					KDBaumProviderBasis.BaumElementMitDatenLöschen(BaumID, KDObjectTyp.Vertrag, ObjektID)
				End If
			Next
		End If


		' ********************************************************************************************************************
		' Nicht existierende Checklisten:
		'
		Titel = "Nicht existierende Checklisten:"
		Meldung = "Es gibt Checklisten im Baum, die nicht mehr existieren." & vbCrLf & vbCrLf & "Sollen die Checklisten aus dem Baum gelöscht werden?"
		' Checklist nodes are checked against KD_CheckListenKopf.CheckListenID.
		SqlVorschau = "SELECT KD_Baum.* FROM KD_Baum LEFT JOIN KD_CheckListenKopf ON KD_Baum.ObjektID = KD_CheckListenKopf.CheckListenID " & _
			" WHERE KD_Baum.Typ=" & KDObjectTyp.Checkliste & " AND KD_CheckListenKopf.CheckListenID IS NULL "
		If ShowCheckMessage(Titel, Meldung, SqlVorschau) = True Then
			Dim dtObjectsNotExists As DataTable = SqlConnector.GetData(SqlVorschau)
			For Each drObjectNotExists As DataRow In dtObjectsNotExists.Rows
				Dim BaumID As Integer = UtilInt.NZ(drObjectNotExists("BaumID"))
				Dim ObjektID As Integer = UtilInt.NZ(drObjectNotExists("ObjektID"))
				If BaumID > 0 Then
					KDBaumProviderBasis.BaumElementMitDatenLöschen(BaumID, KDObjectTyp.Checkliste, ObjektID)
				End If
			Next
		End If


		' ********************************************************************************************************************
		' Nicht existierende individuelle Checklisten:
		'
		Titel = "Nicht existierende individuelle Checklisten:"
		Meldung = "Es gibt individuelle Checklisten im Baum, die nicht mehr existieren." & vbCrLf & vbCrLf & "Sollen die individuelle Checklisten aus dem Baum gelöscht werden?"
		' Individual checklist nodes are checked against KD_IndiChecklistenKopf.CheckListenID.
		SqlVorschau = "SELECT KD_Baum.* FROM KD_Baum LEFT JOIN KD_IndiChecklistenKopf ON KD_Baum.ObjektID = KD_IndiChecklistenKopf.CheckListenID " & _
			" WHERE KD_Baum.Typ=" & KDObjectTyp.IndividuelleCheckliste & " AND KD_IndiChecklistenKopf.CheckListenID IS NULL "
		If ShowCheckMessage(Titel, Meldung, SqlVorschau) = True Then
			Dim dtObjectsNotExists As DataTable = SqlConnector.GetData(SqlVorschau)
			For Each drObjectNotExists As DataRow In dtObjectsNotExists.Rows
				Dim BaumID As Integer = UtilInt.NZ(drObjectNotExists("BaumID"))
				Dim ObjektID As Integer = UtilInt.NZ(drObjectNotExists("ObjektID"))
				If BaumID > 0 Then
					KDBaumProviderBasis.BaumElementMitDatenLöschen(BaumID, KDObjectTyp.IndividuelleCheckliste, ObjektID)
				End If
			Next
		End If


		' ********************************************************************************************************************
		' Nicht eindeutige Tabellen-Typen:
		'
		Titel = "Nicht eindeutige Tabellen-Typen:"
		Meldung = "Tabellen-Typen dürfen nur einmal pro Parent im Baum vorkommen." & vbCrLf & vbCrLf & _
			"Bitte die Adresse im Baum aufrufen und die doppelten Typen löschen."
		' Groups nodes per ParentID and Typ and reports groups of the four listed types that hold
		' more than one node; the HAVING filter on Typ works because Typ is a grouping column.
		' Example: two Hyperlinks nodes under parent 12 give one row with Anzahl 2.
		SqlVorschau = " SELECT dbo.KD_GetAdresseFromBaumID_FN(ParentID) As AdrNr,   " & _
			"	CASE Typ" & _
			" WHEN 1 THEN 'Adresse'" & _
			" WHEN 2 THEN 'Anlage'" & _
			"	WHEN 3 THEN 'Messwerte'" & _
			"	WHEN 4 THEN 'Fälligkeiten'  " & _
			"	WHEN 5 THEN 'Vertrag'" & _
			" WHEN 6 THEN 'Positionen'" & _
			" WHEN 7 THEN 'Hyperlinks'" & _
			"	WHEN 8 THEN 'Checkliste'  " & _
			"	WHEN 9 THEN 'Bilder'" & _
			" WHEN 10 THEN 'Individuelle Checkliste'" & _
			"	ELSE 'undefiniert' END As TypBez,  " & _
			"	ParentID, Count(BaumID) AS Anzahl  " & _
			"  FROM KD_Baum  " & _
			" GROUP BY ParentID, Typ " & _
			" HAVING Typ IN (" & KDObjectTyp.Messwerte & ", " & KDObjectTyp.Fälligkeiten & ", " & _
				KDObjectTyp.Positionen & ", " & KDObjectTyp.Hyperlinks & ") " & _
				" AND Count(BaumID) > 1 "
		' Report only; the user has to remove the duplicates in the tree.
		If ShowCheckMessage(Titel, Meldung, SqlVorschau, MessageBoxOption.OK) = True Then
		End If


		' ********************************************************************************************************************
		' Ausstattungen ohne Baumverknüpfung löschen
		'
		Titel = "Ausstattungen ohne Baumeintrag:"
		Meldung = "Es wurden Ausstattungen gefunden, die nicht im Baum eingetragen sind." & vbCrLf & vbCrLf & _
			"Sollen die Ausstattungen gelöscht werden?"
		' The reverse of the Anlagen node check: KD_Anlagen rows that no Beschreibung node points
		' to. It runs after nodes of missing Anlagen are removed, and its deletions feed the
		' per-macro check that follows.
		SqlVorschau = " SELECT * FROM KD_Anlagen" & _
			" WHERE NOT EXISTS " & _
			" (SELECT BaumID FROM KD_Baum WHERE KD_Baum.Typ=" & KDObjectTyp.Beschreibung & " AND KD_Anlagen.AnlageID=KD_Baum.ObjektID) "
		If ShowCheckMessage(Titel, Meldung, SqlVorschau) = True Then
			' Uses the same condition as the preview, so it deletes exactly the rows that were
			' shown.
			SqlConnector.RunSql("DELETE FROM KD_Anlagen" & _
					" WHERE NOT EXISTS " & _
					" (SELECT BaumID FROM KD_Baum WHERE KD_Baum.Typ=" & KDObjectTyp.Beschreibung & " AND KD_Anlagen.AnlageID=KD_Baum.ObjektID) ")
		End If


		' ********************************************************************************************************************
		' Ausstattungszeilen löschen, die zu keinem AnlagenKopf mehr verweisen.
		'
		Dim lMakroKopfCollection As KDMakroKopfCollection = KDMakroKopfProvider.GetMakrosKopfCollection()
		' Each macro header has its own Ausstattung table, whose name comes from
		' KDAusstattungProvider; each table is checked for existence, for orphan lines and for
		' column definitions.
		For Each lMakroKopf As KDMakroKopf In lMakroKopfCollection

			Dim AusstattungsTable As String = KDAusstattungProvider.GetAusstattungsTableName(lMakroKopf.MakroID)
			' The outer SELECT wraps a scalar subquery, so it returns one row even when no user
			' table has that name; the value is then empty, and the macro is reported and skipped.
			If IsStringLeer(SqlConnector.GetOneValue("SELECT (SELECT TOP 1 name FROM sysobjects WHERE name = '" & AusstattungsTable & "' AND type='U')")) = True Then
				Titel = "Ausstattungstabellen Verweis ohne zugehörige Tabelle:"
				Meldung = "Tabelle " & AusstattungsTable & " nicht gefunden." & vbCrLf & vbCrLf & _
					"Das Problem wird aktuell ignoriert!"
				SqlVorschau = "SELECT * FROM KD_Makroskopf WHERE MakroID=" & lMakroKopf.MakroID
				If ShowCheckMessage(Titel, Meldung, SqlVorschau, MessageBoxOption.OK) = True Then
				End If
				' Skips the orphan-line and column checks for this macro, since both would query a
				' table that does not exist.
				Continue For
			End If

			Titel = "Ausstattungszeilen ohne zugehörigen Anlagenkopf:"
			Meldung = "Tabelle " & AusstattungsTable & " hat Elemente ohne zugehörigen Anlagenkopf." & vbCrLf & vbCrLf & _
				"Sollen die Elemente gelöscht werden?"
			' Hits are lines with AnlageID above zero whose AnlageID no longer exists in
			' KD_Anlagen; lines with AnlageID 0 or less are never touched.
			SqlVorschau = "SELECT * FROM " & AusstattungsTable & _
				" WHERE AnlageID>0 AND NOT EXISTS  " & _
				" (SELECT AnlageID FROM KD_Anlagen WHERE " & AusstattungsTable & ".AnlageID=KD_Anlagen.AnlageID) "
			If ShowCheckMessage(Titel, Meldung, SqlVorschau) = True Then
				SqlConnector.RunSql("DELETE FROM " & AusstattungsTable & _
						" WHERE AnlageID>0 AND NOT EXISTS  " & _
						" (SELECT AnlageID FROM KD_Anlagen WHERE " & AusstattungsTable & ".AnlageID=KD_Anlagen.AnlageID) ")
			End If


			' Gültigkeit der FeldNr prüfen
			Dim dtFelderImMakro As DataTable = SqlConnector.GetData("SELECT sysobjects.name As TableName, syscolumns.name As ColumnName   " & _
				"FROM sysobjects   " & _
				"JOIN syscolumns ON sysobjects.id = syscolumns.id   " & _
				"JOIN systypes ON syscolumns.xtype=systypes.xtype   " & _
				"WHERE sysobjects.xtype='U' AND systypes.name<>'sysname'   " & _
				"AND sysobjects.name LIKE '" & AusstattungsTable & "'   " & _
				"ORDER BY sysobjects.name,syscolumns.colid  ")
			Dim lFeldCnter As Integer = 0
			' Walks the columns of the Ausstattung table, read from the sysobjects and syscolumns
			' catalog in column order, leaving out columns whose type row is sysname.
			For Each drFelderImMakro As DataRow In dtFelderImMakro.Rows
				' Kommen alle Felder in der Datenbank, z.B. 'Feld81' auch in der KDMakroSpalte Tabelle vor?
				'
				Dim FeldNameInDB As String = UtilString.NZ(drFelderImMakro("ColumnName"))
				If IsStringLeer(FeldNameInDB) = True Then
					Continue For
				End If

				' Only columns named Feld… are tracked in the macro column definitions; every
				' other column is skipped.
				If UtilString.Left(FeldNameInDB, 4) <> "Feld" Then
					Continue For
				End If

				' The field number comes from UtilString.Num1 on the column name; a result of zero
				' or less is skipped.
				Dim FeldNr As Integer = UtilInt.NZ(UtilString.Num1(FeldNameInDB))
				If FeldNr <= 0 Then
					Continue For
				End If

				' A column that already has a KDMakroSpalte entry for this MakroID and number
				' needs nothing.
				If KDMakroSpaltenProvider.ExistsMakroSpalte(lMakroKopf.MakroID, FeldNr) = True Then
					Continue For
				End If

				' Asked once per missing column, directly and without a preview grid, outside
				' ShowCheckMessage.
				If MsgBox("In Tabelle " & AusstattungsTable & " fehlt die Spalten-Definition für Spalte " & FeldNameInDB & _
					vbCrLf & vbCrLf & "Soll die Spalten-Definition automatisch hinzugefügt werden?", _
					MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.Question, _
					"Kundendienst Baum auf Konsistenz prüfen") = MsgBoxResult.Yes Then

					' The new definition takes the column name as its label, e.g. FeldNr 81 gives
					' Bezeichnung 'Feld81'; Anlegen writes it.
					Dim lMakroSpalte As New KDMakroSpalte
					lMakroSpalte.MakroID = lMakroKopf.MakroID
					lMakroSpalte.SpaltenNr = FeldNr
					lMakroSpalte.Bezeichnung = "Feld" & FeldNr
					lMakroSpalte.Anlegen()
				End If
			Next
		Next


		' ********************************************************************************************************************
		' Fälligkeiten ohne Baumverknüpfung löschen
		'
		Titel = "Fälligkeiten mit nicht vorhandenen BaumIDs:"
		Meldung = "Es wurden Fälligkeiten mit nicht vorhandenen BaumIDs gefunden." & vbCrLf & vbCrLf & _
			"Sollen die Fälligkeiten gelöscht werden?"
		' Fälligkeiten are tied to a tree node by BaumID, and that node must have Typ
		' Fälligkeiten; a row whose BaumID points to a node of another Typ also counts as a hit.
		SqlVorschau = " SELECT * FROM KD_Fälligkeiten" & _
			" WHERE NOT EXISTS " & _
			" (SELECT BaumID FROM KD_Baum WHERE KD_Baum.Typ=" & KDObjectTyp.Fälligkeiten & " AND KD_Fälligkeiten.BaumID=KD_Baum.BaumID) "
		If ShowCheckMessage(Titel, Meldung, SqlVorschau) = True Then
			SqlConnector.RunSql("DELETE FROM KD_Fälligkeiten" & _
					" WHERE NOT EXISTS " & _
					" (SELECT BaumID FROM KD_Baum WHERE KD_Baum.Typ=" & KDObjectTyp.Fälligkeiten & " AND KD_Fälligkeiten.BaumID=KD_Baum.BaumID) ")

		End If


		' ********************************************************************************************************************
		' Fälligkeiten Verweise im Baum ohne zugehörige Fälligkeit löschen
		'
		Titel = "Fälligkeiten Verweise im Baum ohne zugehörige Fälligkeit:"
		Meldung = "Es wurden Fälligkeiten Verweise im Baum gefunden die keine zugehörige Fälligkeit haben." & vbCrLf & vbCrLf & _
			"Sollen die Fälligkeiten Verweise aus dem Baum gelöscht werden?"
		' Reverse direction: Fälligkeiten nodes with no KD_Fälligkeiten row at all.
		SqlVorschau = " SELECT KD_Baum.* " & _
			" FROM KD_Baum LEFT JOIN KD_Fälligkeiten ON KD_Baum.BaumID = KD_Fälligkeiten.BaumID " & _
			" WHERE KD_Baum.Typ=" & KDObjectTyp.Fälligkeiten & " AND KD_Fälligkeiten.BaumID IS NULL "
		If ShowCheckMessage(Titel, Meldung, SqlVorschau) = True Then
			' The subquery is correlated to the outer row through b.BaumID=KD_Baum.BaumID, so only
			' the previewed nodes are removed.
			SqlConnector.RunSql("  DELETE FROM KD_Baum WHERE EXISTS" & _
					"(SELECT * FROM KD_Baum As b LEFT JOIN KD_Fälligkeiten ON b.BaumID = KD_Fälligkeiten.BaumID " & _
					" WHERE b.Typ=" & KDObjectTyp.Fälligkeiten & " AND KD_Fälligkeiten.BaumID IS NULL " & _
						"AND b.BaumID=KD_Baum.BaumID) ")
		End If


		' ********************************************************************************************************************
		' Messwerte ohne Baumverknüpfung löschen
		'
		Titel = "Messwerte mit nicht vorhandenen BaumIDs:"
		Meldung = "Es wurden Messwerte mit nicht vorhandenen BaumIDs gefunden." & vbCrLf & vbCrLf & _
			"Sollen die Messwerte gelöscht werden?"
		' Measured values are keyed by BaumID and must point at a node of Typ Messwerte, like
		' Fälligkeiten.
		SqlVorschau = " SELECT * FROM KD_Meßwerte" & _
			" WHERE NOT EXISTS " & _
			" (SELECT BaumID FROM KD_Baum WHERE KD_Baum.Typ=" & KDObjectTyp.Messwerte & " AND KD_Meßwerte.BaumID=KD_Baum.BaumID) "
		If ShowCheckMessage(Titel, Meldung, SqlVorschau) = True Then
			SqlConnector.RunSql("DELETE FROM KD_Meßwerte" & _
					" WHERE NOT EXISTS " & _
					" (SELECT BaumID FROM KD_Baum WHERE KD_Baum.Typ=" & KDObjectTyp.Messwerte & " AND KD_Meßwerte.BaumID=KD_Baum.BaumID) ")
		End If


		' ********************************************************************************************************************
		' Positionen Kopfsätze ohne Baumverknüpfung löschen
		'
		Titel = "Positionen Kopfsätze ohne zugehörige Baumverknüpfung:"
		Meldung = "Es wurden Positionen Kopfsätze gefunden auf die im Baum nicht mehr verwiesen wird." & vbCrLf & vbCrLf & _
			"Sollen die Positions-Kopfsätze gelöscht werden?"
		' Position headers are referenced through the node's ObjektID, not through BaumID.
		SqlVorschau = " SELECT * FROM KD_Positionen_Kopf" & _
			" WHERE NOT EXISTS " & _
			" (SELECT BaumID FROM KD_Baum WHERE KD_Baum.Typ=" & KDObjectTyp.Positionen & " AND KD_Positionen_Kopf.PositionsKopfID=KD_Baum.ObjektID) "
		If ShowCheckMessage(Titel, Meldung, SqlVorschau) = True Then
			SqlConnector.RunSql("DELETE FROM KD_Positionen_Kopf" & _
					" WHERE NOT EXISTS " & _
					" (SELECT BaumID FROM KD_Baum WHERE KD_Baum.Typ=" & KDObjectTyp.Positionen & " AND KD_Positionen_Kopf.PositionsKopfID=KD_Baum.ObjektID) ")
		End If


		' ********************************************************************************************************************
		' Positionen Elemente ohne zugehörige Kopftabelle löschen
		'
		Titel = "Positionen Elemente ohne zugehörige Kopftabelle:"
		Meldung = "Es wurden Positionen Elemente gefunden die keine zugehörige Kopftabelle haben." & vbCrLf & vbCrLf & _
			"Sollen die Positionen Elemente gelöscht werden?"
		' Runs after the header cleanup, so positions of headers just deleted are removed here as
		' well.
		SqlVorschau = " SELECT * FROM KD_Positionen" & _
			" WHERE NOT EXISTS  " & _
			" (SELECT PositionsKopfID FROM KD_Positionen_Kopf WHERE KD_Positionen.KopfID=KD_Positionen_Kopf.PositionsKopfID) "
		If ShowCheckMessage(Titel, Meldung, SqlVorschau) = True Then
			SqlConnector.RunSql("DELETE FROM KD_Positionen" & _
					" WHERE NOT EXISTS  " & _
					" (SELECT PositionsKopfID FROM KD_Positionen_Kopf WHERE KD_Positionen.KopfID=KD_Positionen_Kopf.PositionsKopfID) ")
		End If


		' ********************************************************************************************************************
		' Hyperlinks ohne Baumverknüpfung löschen
		'
		Titel = "Hyperlinks mit nicht vorhandenen BaumIDs:"
		Meldung = "Es wurden Hyperlinks gefunden die nicht im Baum vorhanden sind." & vbCrLf & vbCrLf & _
			"Sollen die Hyperlinks gelöscht werden?"
		' Hyperlinks are keyed by BaumID and need a node of Typ Hyperlinks.
		SqlVorschau = "SELECT * FROM KD_Hyperlinks" & _
			" WHERE NOT EXISTS  " & _
			" (SELECT BaumID FROM KD_Baum WHERE KD_Baum.Typ=" & KDObjectTyp.Hyperlinks & " AND KD_Hyperlinks.BaumID=KD_Baum.BaumID) "
		If ShowCheckMessage(Titel, Meldung, SqlVorschau) = True Then
			SqlConnector.RunSql("DELETE FROM KD_Hyperlinks" & _
					" WHERE NOT EXISTS  " & _
					" (SELECT BaumID FROM KD_Baum WHERE KD_Baum.Typ=" & KDObjectTyp.Hyperlinks & " AND KD_Hyperlinks.BaumID=KD_Baum.BaumID) ")
		End If


		' ********************************************************************************************************************
		' CheckListen die nicht mehr im Baum vorhanden sind löschen
		'
		Titel = "CheckListen die nicht mehr im Baum vorhanden sind:"
		Meldung = "Es wurden CheckListen gefunden die nicht im Baum vorhanden sind." & vbCrLf & vbCrLf & _
			"Sollen die CheckListen gelöscht werden?"
		' Checklist headers are referenced through the node's ObjektID.
		SqlVorschau = "SELECT * FROM KD_CheckListenKopf" & _
			" WHERE NOT EXISTS " & _
			" (SELECT BaumID FROM KD_Baum WHERE KD_Baum.Typ=" & KDObjectTyp.Checkliste & " AND KD_CheckListenKopf.CheckListenID=KD_Baum.ObjektID) "
		If ShowCheckMessage(Titel, Meldung, SqlVorschau) = True Then
			SqlConnector.RunSql("DELETE FROM KD_CheckListenKopf" & _
					" WHERE NOT EXISTS " & _
					" (SELECT BaumID FROM KD_Baum WHERE KD_Baum.Typ=" & KDObjectTyp.Checkliste & " AND KD_CheckListenKopf.CheckListenID=KD_Baum.ObjektID) ")
		End If


		' ********************************************************************************************************************
		' CheckListenObjekte ohne CheckListenKopf löschen
		'
		Titel = "CheckListenObjekte ohne CheckListenKopf:"
		Meldung = "Es wurden CheckListenObjekte ohne CheckListenKopf gefunden." & vbCrLf & vbCrLf & _
			"Sollen die CheckListenObjekte gelöscht werden?"
		' Kopf, Objekte and Standorte are cleaned in this order, so each step sees the deletions
		' made by the one before.
		SqlVorschau = "SELECT * FROM KD_CheckListenObjekte" & _
			" WHERE NOT EXISTS  " & _
			" (SELECT CheckListenID FROM KD_CheckListenKopf WHERE KD_CheckListenKopf.CheckListenID=KD_CheckListenObjekte.CheckListenID) "
		If ShowCheckMessage(Titel, Meldung, SqlVorschau) = True Then
			SqlConnector.RunSql("DELETE FROM KD_CheckListenObjekte" & _
					" WHERE NOT EXISTS  " & _
					" (SELECT CheckListenID FROM KD_CheckListenKopf WHERE KD_CheckListenKopf.CheckListenID=KD_CheckListenObjekte.CheckListenID) ")
		End If


		' ********************************************************************************************************************
		' CheckListenStandorte ohne CheckListenObjekte löschen
		'
		Titel = "CheckListenStandorte ohne CheckListenObjekte:"
		Meldung = "Es wurden CheckListenStandorte ohne CheckListenObjekte gefunden." & vbCrLf & vbCrLf & _
			"Sollen die CheckListenStandorte gelöscht werden?"
		' Standorte hang on Objekte through CheckListenObjektID.
		SqlVorschau = "SELECT * FROM KD_CheckListenStandorte" & _
			" WHERE NOT EXISTS " & _
			" (SELECT CheckListenID FROM KD_CheckListenObjekte WHERE KD_CheckListenStandorte.CheckListenObjektID=KD_CheckListenObjekte.CheckListenObjektID) "
		If ShowCheckMessage(Titel, Meldung, SqlVorschau) = True Then
			SqlConnector.RunSql("DELETE FROM KD_CheckListenStandorte" & _
					" WHERE NOT EXISTS " & _
					" (SELECT CheckListenID FROM KD_CheckListenObjekte WHERE KD_CheckListenStandorte.CheckListenObjektID=KD_CheckListenObjekte.CheckListenObjektID) ")
		End If


		' ********************************************************************************************************************
		' Individuelle CheckListen die nicht mehr im Baum vorhanden sind löschen
		'
		Titel = "Individuelle CheckListen die nicht mehr im Baum vorhanden sind:"
		Meldung = "Es wurden individuelle CheckListen gefunden die nicht im Baum vorhanden sind." & vbCrLf & vbCrLf & _
			"Sollen die individuellen CheckListen gelöscht werden?"
		' Individual checklist headers are referenced through the node's ObjektID, with Typ
		' IndividuelleCheckliste.
		SqlVorschau = "SELECT * FROM KD_IndiChecklistenKopf" & _
			" WHERE NOT EXISTS " & _
			" (SELECT BaumID FROM KD_Baum WHERE KD_Baum.Typ=" & KDObjectTyp.IndividuelleCheckliste & " AND KD_IndiChecklistenKopf.CheckListenID=KD_Baum.ObjektID) "
		If ShowCheckMessage(Titel, Meldung, SqlVorschau) = True Then
			SqlConnector.RunSql("DELETE FROM KD_IndiChecklistenKopf" & _
					" WHERE NOT EXISTS " & _
					" (SELECT BaumID FROM KD_Baum WHERE KD_Baum.Typ=" & KDObjectTyp.IndividuelleCheckliste & " AND KD_IndiChecklistenKopf.CheckListenID=KD_Baum.ObjektID) ")
		End If


		' ********************************************************************************************************************
		' Individuelle CheckListenPositionen ohne CheckListenKopf löschen
		'
		Titel = "Individuelle CheckListenPositionen ohne CheckListenKopf:"
		Meldung = "Es wurden individuelle CheckListenPositionen ohne CheckListenKopf gefunden." & vbCrLf & vbCrLf & _
			"Sollen die CheckListenPositionen gelöscht werden?"
		' Positions are linked to the header through KopfID and are checked after the header
		' cleanup.
		SqlVorschau = "SELECT * FROM KD_IndiChecklistenPositionen" & _
			" WHERE NOT EXISTS  " & _
			" (SELECT CheckListenID FROM KD_IndiChecklistenKopf WHERE KD_IndiChecklistenKopf.CheckListenID=KD_IndiChecklistenPositionen.KopfID) "
		If ShowCheckMessage(Titel, Meldung, SqlVorschau) = True Then
			SqlConnector.RunSql("DELETE FROM KD_IndiChecklistenPositionen" & _
					" WHERE NOT EXISTS  " & _
					" (SELECT CheckListenID FROM KD_IndiChecklistenKopf WHERE KD_IndiChecklistenKopf.CheckListenID=KD_IndiChecklistenPositionen.KopfID) ")
		End If


		' ********************************************************************************************************************
		' Individuelle CheckListenStandorte ohne CheckListenKopf löschen
		'
		Titel = "Individuelle CheckListenStandorte ohne CheckListenKopf:"
		Meldung = "Es wurden individuelle CheckListenStandorte ohne CheckListenKopf gefunden." & vbCrLf & vbCrLf & _
			"Sollen die CheckListenStandorte gelöscht werden?"
		' Standorte are linked to the header through KopfID as well, so they also depend on the
		' header cleanup above.
		SqlVorschau = "SELECT * FROM KD_IndiChecklistenStandorte" & _
			" WHERE NOT EXISTS  " & _
			" (SELECT CheckListenID FROM KD_IndiChecklistenKopf WHERE KD_IndiChecklistenKopf.CheckListenID=KD_IndiChecklistenStandorte.KopfID) "
		If ShowCheckMessage(Titel, Meldung, SqlVorschau) = True Then
			SqlConnector.RunSql("DELETE FROM KD_IndiChecklistenStandorte" & _
					" WHERE NOT EXISTS  " & _
					" (SELECT CheckListenID FROM KD_IndiChecklistenKopf WHERE KD_IndiChecklistenKopf.CheckListenID=KD_IndiChecklistenStandorte.KopfID) ")
		End If


		' ********************************************************************************************************************
		' Tabelle für Testdaten löschen
		'
		DropTempTabelle("KD_BaumKonsistenzTmp")

		' Shown regardless of how many checks found something or were declined.
		MsgBox("Kundendienst Baum auf Konsistenz prüfen beendet", vbInformation, "Kundendienst")

		Return True

	End Function


	''' <summary>
	''' Runs the preview query and returns False at once when it yields no rows, so a clean check
	''' shows nothing. Otherwise the rows appear in a modeless FormData grid of 900 by 600, centred
	''' on its parent, while a modal message box asks the question. The grid is closed on every
	''' path, and True comes back only for a Yes answer, which the OK option never produces.
	''' </summary>
	Private Function ShowCheckMessage(ByVal Titel As String, ByVal Meldung As String, ByVal SqlVorschau As String, _
		Optional ByVal MsgBoxOpt As MessageBoxOption = MessageBoxOption.JaNein) As Boolean

		Dim dtCheckErgebnis As DataTable = Allgemein.KDConnect.SqlConnector.GetData(SqlVorschau)
		If dtCheckErgebnis.Rows.Count <= 0 Then
			Return False
		End If

		Dim lFormData As New Basis.Forms.FormData(dtCheckErgebnis, False, Titel)
		lFormData.StartPosition = FormStartPosition.CenterParent
		lFormData.Width = 900
		lFormData.Height = 600
		lFormData.Show()

		Dim lMsgBoxStyle As MsgBoxStyle
		' JaNein, the default, gives a Yes/No box; any other option gives an OK-only box.
		If MsgBoxOpt = MessageBoxOption.JaNein Then
			lMsgBoxStyle = MsgBoxStyle.YesNo
		Else
			lMsgBoxStyle = MsgBoxStyle.OkOnly
		End If

		' Every answer other than Yes, including OK and No, counts as declined.
		If MsgBox(Meldung, MsgBoxStyle.Critical + lMsgBoxStyle + MsgBoxStyle.Question, "Kundendienst Baum auf Konsistenz prüfen") <> MsgBoxResult.Yes Then
			lFormData.Close()
			Return False
		End If

		lFormData.Close()
		Return True

	End Function


	' ************************************************************************************************************************
	' Check auf Baumschleifen
	'
	Private Function BaumSchleifenCheck() As Boolean

		' Asks the stored procedure KD_BaumCheckSchleifen for one loop in the tree and offers a
		' single repair for it. The three parameters go in as 0 and come back filled; BaumID 0
		' means no loop was reported. Returns True when nothing was found or the repair ran, and
		' False when the user cancels.
		Dim BaumID As Integer
		Dim AdrNr As Integer
		Dim AdrBaumID As Integer

		Dim lSqlCommand As SqlCommand = Allgemein.KDConnect.SqlConnector.CreateSqlCommand()
		lSqlCommand.CommandType = CommandType.StoredProcedure
		lSqlCommand.CommandText = "KD_BaumCheckSchleifen"

		lSqlCommand.Parameters.AddWithValue("@BaumID", 0)
		' Set to InputOutput so the values the procedure assigns can be read back after
		' ExecuteNonQuery.
		lSqlCommand.Parameters.Item("@BaumID").Direction = ParameterDirection.InputOutput
		lSqlCommand.Parameters.AddWithValue("@AdrNr", 0)
		lSqlCommand.Parameters.Item("@AdrNr").Direction = ParameterDirection.InputOutput
		lSqlCommand.Parameters.AddWithValue("@AdrBaumID", 0)
		lSqlCommand.Parameters.Item("@AdrBaumID").Direction = ParameterDirection.InputOutput

		lSqlCommand.ExecuteNonQuery()
		BaumID = UtilInt.NZ(lSqlCommand.Parameters.Item("@BaumID").Value)
		AdrNr = UtilInt.NZ(lSqlCommand.Parameters.Item("@AdrNr").Value)
		AdrBaumID = UtilInt.NZ(lSqlCommand.Parameters.Item("@AdrBaumID").Value)

		If BaumID = 0 Then
			Return True
		End If

		Dim Titel As String
		Dim Meldung As String = "Baum enthält Endlosschleife." & vbCrLf & vbCrLf
		Dim SqlUpdate As String

		' Without an address in the result, the reported node itself is deleted; otherwise the
		' address node AdrBaumID is made a root by setting its ParentID to NULL.
		If AdrNr = 0 Then
			Meldung &= "Es wird ein Datensatz im Baum gelöscht." & vbCrLf & vbCrLf & "BaumID=" & BaumID

			SqlUpdate = "DELETE FROM KD_Baum WHERE BaumID=" & BaumID

		Else
			Meldung &= "Adresse " & AdrNr & " wird im Baum nach Oben verschoben."

			SqlUpdate = "UPDATE KD_Baum SET ParentID=NULL WHERE BaumID=" & AdrBaumID

		End If

		' Only this one reported case is fixed per call.
		If MsgBox(Meldung, MsgBoxStyle.OkCancel, "Logik-Fehler in der Baum-Struktur") = MsgBoxResult.Ok Then
			SqlConnector.RunSql(SqlUpdate)
			Return True
		End If

		Return False
	End Function


	' ************************************************************************************************************************
	' Tempoären Pool erzeugen
	'
	Private Sub CreateTempTabelle(ByVal TableName As String)
		' Local temp tables are stored in tempdb under the given name plus a padded suffix, hence
		' the LIKE '#name%' test; the table is created only when nothing matches. Later statements
		' see it only when they run on the same database session.
		Dim lSqlCommand As SqlCommand = Allgemein.KDConnect.SqlConnector.CreateSqlCommand()
		lSqlCommand.CommandText = _
				" IF NOT EXISTS (SELECT * FROM tempdb.sys.objects WHERE name LIKE '#" & TableName & "%' AND type='U') " & _
				" BEGIN  " & _
				"	CREATE TABLE [#" & TableName & "](ID int)" & _
				"  END "
		lSqlCommand.ExecuteNonQuery()
	End Sub

	Private Sub DropTempTabelle(ByVal TableName As String)
		' Uses the same tempdb name test as CreateTempTabelle, so it drops the table only when one
		' is found.
		Dim lSqlCommand As SqlCommand = Allgemein.KDConnect.SqlConnector.CreateSqlCommand()
		lSqlCommand.CommandText = _
				" IF EXISTS (SELECT * FROM tempdb.sys.objects WHERE name LIKE '#" & TableName & "%' AND type='U') " & _
				" BEGIN  " & _
				"	DROP TABLE [#" & TableName & "]" & _
				"  END "
		lSqlCommand.ExecuteNonQuery()
	End Sub

	Private Sub ClearTempTabelle(ByVal TableName As String)
		Dim lSqlCommand As SqlCommand = Allgemein.KDConnect.SqlConnector.CreateSqlCommand()
		' TRUNCATE fails on a table that does not exist, so CreateTempTabelle must run first.
		lSqlCommand.CommandText = "TRUNCATE TABLE [#" & TableName & "]"
		lSqlCommand.ExecuteNonQuery()
	End Sub


	' ****************************************************************************************************************
	' MessageBox Option
	'
	Private Enum MessageBoxOption
		''' <summary>
		''' Default for ShowCheckMessage: a Yes/No box, so a repair is possible.
		''' </summary>
		JaNein
		''' <summary>
		''' OK-only box: the check only reports, and ShowCheckMessage returns False.
		''' </summary>
		OK
	End Enum
End Class
