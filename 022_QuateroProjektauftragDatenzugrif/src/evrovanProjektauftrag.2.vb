' Imports a project-order DataSet into the database under a target order number, replacing the
' rows that order already has. ImportXMLDataSet first adds missing addresses, then passes each
' matching DataSet table to CopyDataTable, stamps the staged rows with the target number and
' deletes the target's existing rows. Source running counters are gathered in the session table
' #tmpLfdZähler and given fresh numbers reserved from Auftrag_GrössterZähler.
' LfdZaehlerInTempTabellenAktualisieren then rewrites the staged rows with those numbers before
' everything is inserted into the real tables. All steps share one connection, because # temp
' tables exist only within that SQL Server session.
Option Compare Text

Imports System.Collections.ObjectModel
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.IxmeTo
Imports Quatero.Adressen.Allgemein
Imports Quatero.Artikel.Suchen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.WPF
Imports Quatero.Terminplaner.Allgemein
Imports Quatero.Debitoren.Allgemein
Imports Quatero.ProjektRegieauftrag.Basis
Imports System.Windows

Imports Quatero.GOBD.Interfaces
Imports Quatero.DruckEngine.Interfaces

Partial Public Class evrovanProjektauftrag

    ''' <summary>
    ''' Returns True whenever it runs to the end. Many steps swallow their exceptions, so True does
    ''' not mean every row was written, while errors in unguarded statements propagate to the
    ''' caller. strZielAuftragNr is the order number that all imported rows are moved to.
    ''' </summary>
    Public Shared Function ImportXMLDataSet(ByVal DS As DataSet, ByVal strZielAuftragNr As String) As Boolean

        Dim objTabellen As Collection(Of evrovanProjektauftragTabelle) = GetProjektauftragTabellen(True, True, True, True)
        Dim dt As DataTable
        Dim Con As SqlClient.SqlConnection = SqlConnect.GetSqlConNeu()
        Dim cmd As New SqlClient.SqlCommand
        Dim strFelderListe As String = ""
        Dim strFelderListeUpdate As String = ""
        Dim AdrsNeu As tblAdressen.AdressenDataTable = Nothing
        Dim AdrNeu As tblAdressen.AdressenRow
        Dim Vorgaben As clsVorgaben
        Dim LfdZaähler As Integer
        Dim DS2 As DataSet
        ' Single quotes are doubled so the number can be embedded in the literal SQL strings
        ' below; for example O'1 becomes O''1.
        Dim strZielAuftragNrSql As String = Replace(strZielAuftragNr, "'", "''")

        ' The mapping table holds each source counter once, keyed by QuellLfdZähler, together with
        ' its newly assigned value. Errors here, such as the table already existing in this
        ' session, are ignored.
        Try
            cmd.Connection = Con
            cmd.CommandText = "CREATE TABLE #tmpLfdZähler (QuellLfdZähler int NOT NULL, NeuerLfdZähler int) "
            cmd.ExecuteNonQuery()
            cmd.CommandText = "ALTER TABLE #tmpLfdZähler WITH NOCHECK ADD CONSTRAINT PK_tmpLfdZähler PRIMARY KEY  CLUSTERED " & vbTab & "([QuellLfdZähler])  ON [PRIMARY]"
            cmd.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        ' Addresses are only added, never overwritten: a row is inserted only when no address with
        ' the same Nummer and Gruppe exists. Every column except Zeitmarke is copied by name, and
        ' columns the target row lacks or rejects are skipped silently.
        dt = DS.Tables("AuftragAdressen")
        If Not dt Is Nothing Then
            For Each row As DataRow In dt.Rows
                Try
                    If (Adresse.Exists(row("Nummer"), row("Gruppe"))) = False Then
                        If AdrsNeu Is Nothing Then
                            AdrsNeu = New tblAdressen.AdressenDataTable
                        End If
                        AdrNeu = AdrsNeu.NewAdressenRow
                        For Each cl As DataColumn In row.Table.Columns
                            If cl.ColumnName <> "Zeitmarke" Then
                                Try
                                    AdrNeu(cl.ColumnName) = row(cl.ColumnName)
                                Catch ex As Exception

                                End Try
                            End If
                        Next
                        AdrsNeu.AddAdressenRow(AdrNeu)
                        ' AdrsNeu is created once and reused, so later new addresses are added to
                        ' the same table before each Update call; a failure for one address is
                        ' ignored and the loop continues.
                        Using tbl As tblAdressenTableAdapters.AdressenTableAdapter = New tblAdressenTableAdapters.AdressenTableAdapter()
                            tbl.Update(AdrsNeu)
                        End Using
                    End If
                Catch ex As Exception

                End Try
            Next
        End If

        ' Each table definition is matched to a DataSet table. dt ends up Nothing when the DataSet
        ' has no matching table, and that definition is then skipped.
        For Each tbl As evrovanProjektauftragTabelle In objTabellen
            If tbl.ReinerTabellenName = "Auftrag" Then
                dt = DS.Tables("Auftrag")
                ' A RechnungNr that already exists in Auftrag is cleared, so the import does not
                ' repeat that invoice number; only the first Auftrag row is checked. The Auftrag
                ' row gets the target order number later, through the UPDATE on its staging table.
                If dt.Columns.Contains("RechnungNr") Then
                    If UtilString.NZ(dt.Rows(0)("RechnungNr")) <> "" Then
                        If UtilString.NZ(SqlConnect.DLookUp("RechnungNr", "Auftrag", "RechnungNr='" & Replace(UtilString.NZ(dt.Rows(0)("RechnungNr")), "'", "''") & "'")) <> "" Then
                            dt.Rows(0)("RechnungNr") = ""
                        End If
                    End If
                End If
            Else
                If DS.Tables.Contains(tbl.ReinerTabellenName) Then
                    dt = DS.Tables(tbl.ReinerTabellenName)
                    If Not dt Is Nothing Then
                        For Each row As DataRow In dt.Rows
                            row(tbl.FeldAuftragNr) = strZielAuftragNr
                        Next
                    End If
                ElseIf tbl.ReinerTabellenName = "Projekt_Kostenstellen" Then
                    dt = DS.Tables("Kost_Details")
                    If Not dt Is Nothing Then
                        For Each row As DataRow In dt.Rows
                            row(tbl.FeldAuftragNr) = strZielAuftragNr
                        Next
                    End If
                ElseIf tbl.ReinerTabellenName = "Projekt_Kostenstellen_Kopf" Then
                    dt = DS.Tables("Kost_Kopf")
                    If Not dt Is Nothing Then
                        For Each row As DataRow In dt.Rows
                            row(tbl.FeldAuftragNr) = strZielAuftragNr
                        Next
                    End If
                Else
                    dt = Nothing
                End If
            End If

            If Not dt Is Nothing Then
                ' The statements that follow work on the staging table named by GetTempName, so it
                ' must exist once CopyDataTable returns. Aufmaß quantities also carry the order
                ' number of their position, so both columns are set.
                CopyDataTable(Con, dt, tbl)
                If tbl.TabellenName = "[Auftrag_Aufmaß_Mengen]" Then
                    cmd.CommandText = "UPDATE " & tbl.GetTempName & " SET " & tbl.FeldAuftragNr & "='" & strZielAuftragNrSql & "', Auftrag_Position_AuftragNr='" & strZielAuftragNrSql & "'"
                    cmd.ExecuteNonQuery()
                Else
                    cmd.CommandText = "UPDATE " & tbl.GetTempName & " SET " & tbl.FeldAuftragNr & "='" & strZielAuftragNrSql & "'"
                    cmd.ExecuteNonQuery()
                End If
                ' The target order's existing rows are removed before anything is inserted, so the
                ' import replaces that order's data in this table rather than merging with it.
                cmd.CommandText = "DELETE FROM " & tbl.TabellenName & " WHERE " & tbl.FeldAuftragNr & "='" & strZielAuftragNrSql & "'"
                cmd.ExecuteNonQuery()

                ' Only tables whose FeldLfdZaehler has exactly three entries contribute counters,
                ' and the first entry names the counter column. GROUP BY and the NOT EXISTS check
                ' keep each source value once, as the primary key would reject a duplicate, for
                ' example when the same counter appears in several position tables.
                If tbl.FeldLfdZaehler.Length = 3 Then
                    cmd.CommandText = "INSERT INTO #tmpLfdZähler(QuellLfdZähler) SELECT " & tbl.FeldLfdZaehler(0) & " FROM " & tbl.GetTempName & " WHERE " & tbl.FeldAuftragNr & "='" & strZielAuftragNrSql & "' AND NOT EXISTS (SELECT QuellLfdZähler FROM #tmpLfdZähler WHERE #tmpLfdZähler.QuellLfdZähler=" & tbl.GetTempName & "." & tbl.FeldLfdZaehler(0) & ") GROUP BY " & tbl.FeldLfdZaehler(0)
                    cmd.ExecuteNonQuery()
                End If
            End If
        Next

        Vorgaben = New clsVorgaben(Con)

        ' New counters start one above the stored maximum, and the maximum is raised by the number
        ' of mapped values to reserve the block. Example: GrössterZähler 100 and source counters
        ' 7, 9 and 12 give 101, 102 and 103 in the order the rows are read, and the stored maximum
        ' becomes 103.
        DS2 = OpenDataset(Con, "SELECT GrössterZähler FROM Auftrag_GrössterZähler")
        LfdZaähler = DS2.Tables(0).Rows(0)("GrössterZähler") + 1

        DS2 = OpenDataset(Con, "SELECT * FROM #tmpLfdZähler")
        cmd.CommandText = "UPDATE Auftrag_GrössterZähler SET GrössterZähler=GrößterZähler+" & DS2.Tables(0).Rows.Count
        cmd.ExecuteNonQuery()

        ' One parameterised command is reused for every mapping row, with only the two parameter
        ' values changing per row.
        cmd.CommandText = "UPDATE #tmpLfdZähler SET NeuerLfdZähler=@N WHERE QuellLfdZähler=@Q"
        cmd.Parameters.Add("@N", SqlDbType.Int)
        cmd.Parameters.Add("@Q", SqlDbType.Int)

        For Each row As DataRow In DS2.Tables(0).Rows
            cmd.Parameters("@N").Value = LfdZaähler
            cmd.Parameters("@Q").Value = row("QuellLfdZähler")
            cmd.ExecuteNonQuery()
            LfdZaähler = LfdZaähler + 1
        Next

        ' The Angebot and Auftrag positions are renumbered only if those tables came in the
        ' data set. Invoices, delivery notes, credit notes, Aufmaß and RALDEREL are always passed
        ' as enabled.
        LfdZaehlerInTempTabellenAktualisieren(Con, objTabellen, DS.Tables.Contains("Auftrag_Positionen_Angebot"), DS.Tables.Contains("Auftrag_Positionen"), 1, 1, 1, True, True)

        ' A fresh command is used from here on, so the @N and @Q parameters of the mapping loop do
        ' not travel with the later statements.
        cmd = New SqlClient.SqlCommand
        cmd.Connection = Con
        cmd.CommandType = CommandType.Text

        ' Every staged table is now copied into its real table. Some columns are left out of the
        ' field list: ID and rowguid for the three tables named here, and EchterZähler, Zeitmarke
        ' and rowguid for all others, so those source values are not inserted.
        For Each tbl As evrovanProjektauftragTabelle In objTabellen

            If tbl.TempTableExists(Con) Then

                If tbl.ReinerTabellenName = "Auftrag_Rundungstabelle" OrElse tbl.ReinerTabellenName = "Auftrag_GAEB-Mengenaufteilung" OrElse tbl.ReinerTabellenName = "Auftrag_Positionen_Dateilinks" Then
                    Call clsBaseProjektRegieCopyTabelle.GetFelderFürUpdateStatement(Con, tbl, {"ID", "rowguid"}, tbl.GetTempName, strFelderListe, strFelderListeUpdate, "")
                Else
                    Call clsBaseProjektRegieCopyTabelle.GetFelderFürUpdateStatement(Con, tbl, {"EchterZähler", "Zeitmarke", "rowguid"}, tbl.GetTempName, strFelderListe, strFelderListeUpdate, "")
                End If

                ' Statuswechsel rows for the target order are cleared right before their insert. A
                ' failed INSERT is ignored, and the loop moves on to the next table.
                If strFelderListe <> "" Then
                    If tbl.ReinerTabellenName = "Auftrag_Statuswechsel" Then
                        cmd.CommandText = "DELETE FROM " & tbl.TabellenName & " WHERE AuftragNr='" & strZielAuftragNrSql & "'"
                        cmd.ExecuteNonQuery()
                    End If
                    cmd.CommandText = "INSERT INTO " & tbl.TabellenName & "(" & strFelderListe & ") SELECT " & strFelderListe & " FROM " & tbl.GetTempName
                    Try
                        Debug.Print(cmd.ExecuteNonQuery)
                    Catch ex As Exception

                    End Try
                End If
            End If


        Next

        ' Dropping the mapping table ends the import. A failure here is ignored, and the temp
        ' table would disappear with the session in any case.
        Try
            cmd.Connection = Con
            cmd.CommandText = "DROP TABLE #tmpLfdZähler"
            cmd.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Return True
    End Function

    ''' <summary>
    ''' Rewrites the running counters in the staged tables from source values to new values using
    ''' #tmpLfdZähler, which must already hold NeuerLfdZähler before the call. It must run only once
    ''' per import, because after remapping the staged values are new numbers that no longer match
    ''' QuellLfdZähler. The Integer flags count as enabled when they are 1 or more.
    ''' </summary>
    Private Shared Sub LfdZaehlerInTempTabellenAktualisieren(ByVal Con As SqlClient.SqlConnection, ByVal objTabellen As Collection(Of evrovanProjektauftragTabelle),
                                                             ByVal AngebotKopieren As Boolean, ByVal AuftragKopieren As Boolean,
                                                             ByVal ABRechKopieren As Integer, ByVal LieferscheinKopieren As Integer,
                                                             ByVal GutschriftKopieren As Integer, ByVal AufmassKopieren As Boolean,
                                                             ByVal RALDERELKopieren As Boolean)
        Dim cmd As New SqlClient.SqlCommand
        Dim objTab As evrovanProjektauftragTabelle
        Dim Tab1 As evrovanProjektauftragTabelle
        Dim i As Integer

        cmd.Connection = Con
        cmd.CommandType = CommandType.Text

        If AngebotKopieren Then
            ' The main position tables are remapped by TempTabelle_UpdateLfdZaehler on the table
            ' object itself. The dependent RALDEREL, Aufmaß and detail tables are handled by the
            ' explicit SQL below.
            GetTabellenItem(objTabellen, "Auftrag_Positionen_Angebot").TempTabelle_UpdateLfdZaehler(Con)
            GetTabellenItem(objTabellen, "Auftrag_Positionen_Angebot_NT").TempTabelle_UpdateLfdZaehler(Con)
            If RALDERELKopieren Then
                objTab = GetTabellenItem(objTabellen, "Auftrag_Pos_RALDERELPos_Angebot")
                ' Rows whose counter has no entry in the mapping are deleted first. The DELETE
                ' must come before the UPDATE, which only touches rows that have a mapping. Errors
                ' in either statement are ignored.
                cmd.CommandText = "DELETE FROM " & objTab.GetTempName & "WHERE NOT EXISTS(SELECT NeuerLfdZähler FROM #tmpLfdZähler WHERE QuellLfdZähler=LfdZaehler)"
                Try
                    cmd.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                cmd.CommandText = "UPDATE " & objTab.GetTempName & " SET LfdZaehler=(SELECT NeuerLfdZähler FROM #tmpLfdZähler WHERE QuellLfdZähler=LfdZaehler) WHERE EXISTS(SELECT NeuerLfdZähler FROM #tmpLfdZähler WHERE QuellLfdZähler=LfdZaehler)"
                Try
                    cmd.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                objTab = Nothing
            End If
        End If
        ' Kleinteil_Projekt_Verrechnung is remapped regardless of any flag.
        GetTabellenItem(objTabellen, "Kleinteil_Projekt_Verrechnung").TempTabelle_UpdateLfdZaehler(Con)

        ' This table may be absent from the collection, so it is checked for Nothing first, and
        ' any error while remapping it is ignored.
        If Not GetTabellenItem(objTabellen, cAuftrag_Positionen_SonstDaten) Is Nothing Then
            Try
                GetTabellenItem(objTabellen, cAuftrag_Positionen_SonstDaten).TempTabelle_UpdateLfdZaehler(Con)
            Catch ex As Exception
            End Try
        End If
        If AuftragKopieren Then
            GetTabellenItem(objTabellen, "Auftrag_Positionen").TempTabelle_UpdateLfdZaehler(Con)
            If RALDERELKopieren Then
                Tab1 = GetTabellenItem(objTabellen, "Auftrag_Pos_RALDERELPos")
                cmd.CommandText = "DELETE FROM " & Tab1.GetTempName & "WHERE NOT EXISTS(SELECT NeuerLfdZähler FROM #tmpLfdZähler WHERE QuellLfdZähler=LfdZaehler)"
                Try
                    cmd.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                cmd.CommandText = "UPDATE " & Tab1.GetTempName & " SET LfdZaehler=(SELECT NeuerLfdZähler FROM #tmpLfdZähler WHERE QuellLfdZähler=LfdZaehler) WHERE EXISTS (SELECT NeuerLfdZähler FROM #tmpLfdZähler WHERE QuellLfdZähler=LfdZaehler)"
                Try
                    cmd.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                Tab1 = Nothing
            End If

            ' Aufmaß quantities link to their position through Position_LfdZaehler rather than
            ' LfdZaehler, so that column is the one remapped. Example: with the mapping 7 to 101,
            ' a row with Position_LfdZaehler 7 is kept and set to 101.
            If AufmassKopieren Then
                Tab1 = GetTabellenItem(objTabellen, "Auftrag_Aufmaß_Mengen")
                cmd.CommandText = "DELETE FROM " & Tab1.GetTempName & "WHERE NOT EXISTS(SELECT NeuerLfdZähler FROM #tmpLfdZähler WHERE QuellLfdZähler=LfdZaehler)"
                Try
                    cmd.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                cmd.CommandText = "UPDATE " & Tab1.GetTempName & " SET Position_LfdZaehler=(SELECT NeuerLfdZähler FROM #tmpLfdZähler WHERE QuellLfdZähler=Position_LfdZaehler) WHERE EXISTS(SELECT NeuerLfdZähler FROM #tmpLfdZähler WHERE QuellLfdZähler=Position_LfdZaehler)"
                Try
                    cmd.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                Tab1 = Nothing
            End If
        End If
        ' Invoices, credit notes and delivery notes follow the same pattern: remap the position
        ' table, then, if RALDEREL is enabled, delete the unmapped RALDEREL rows and remap the
        ' rest.
        If ABRechKopieren >= 1 Then
            GetTabellenItem(objTabellen, "Auftrag_Positionen_Rechnungen").TempTabelle_UpdateLfdZaehler(Con)
            If RALDERELKopieren Then
                Tab1 = GetTabellenItem(objTabellen, "Auftrag_Pos_RALDERELPos_Rechnungen")
                cmd.CommandText = "DELETE FROM " & Tab1.GetTempName & "WHERE NOT EXISTS(SELECT NeuerLfdZähler FROM #tmpLfdZähler WHERE QuellLfdZähler=LfdZaehler)"
                Try
                    cmd.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                cmd.CommandText = "UPDATE " & Tab1.GetTempName & " SET LfdZaehler=(SELECT NeuerLfdZähler FROM #tmpLfdZähler WHERE QuellLfdZähler=LfdZaehler) WHERE EXISTS(SELECT NeuerLfdZähler FROM #tmpLfdZähler WHERE QuellLfdZähler=LfdZaehler)"
                Try
                    cmd.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                Tab1 = Nothing
            End If
        End If
        If GutschriftKopieren >= 1 Then
            GetTabellenItem(objTabellen, "Auftrag_Positionen_Gutschriften").TempTabelle_UpdateLfdZaehler(Con)
            If RALDERELKopieren Then
                Tab1 = GetTabellenItem(objTabellen, "Auftrag_Pos_RALDERELPos_Gutschriften")
                cmd.CommandText = "DELETE FROM " & Tab1.GetTempName & "WHERE NOT EXISTS(SELECT NeuerLfdZähler FROM #tmpLfdZähler WHERE QuellLfdZähler=LfdZaehler)"
                Try
                    cmd.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                cmd.CommandText = "UPDATE " & Tab1.GetTempName & " SET LfdZaehler=(SELECT NeuerLfdZähler FROM #tmpLfdZähler WHERE QuellLfdZähler=LfdZaehler) WHERE EXISTS(SELECT NeuerLfdZähler FROM #tmpLfdZähler WHERE QuellLfdZähler=LfdZaehler)"
                Try
                    cmd.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                Tab1 = Nothing
            End If
        End If
        If LieferscheinKopieren >= 1 Then
            GetTabellenItem(objTabellen, "Auftrag_Positionen_Lieferscheine").TempTabelle_UpdateLfdZaehler(Con)
            If RALDERELKopieren Then
                Tab1 = GetTabellenItem(objTabellen, "Auftrag_Pos_RALDERELPos_Lieferscheine")
                cmd.CommandText = "DELETE FROM " & Tab1.GetTempName & "WHERE NOT EXISTS(SELECT NeuerLfdZähler FROM #tmpLfdZähler WHERE QuellLfdZähler=LfdZaehler)"
                Try
                    cmd.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                cmd.CommandText = "UPDATE " & Tab1.GetTempName & " SET LfdZaehler=(SELECT NeuerLfdZähler FROM #tmpLfdZähler WHERE QuellLfdZähler=LfdZaehler) WHERE EXISTS(SELECT NeuerLfdZähler FROM #tmpLfdZähler WHERE QuellLfdZähler=LfdZaehler)"
                Try
                    cmd.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                Tab1 = Nothing
            End If
        End If

        ' These detail, remark, sub-position, link and custom tables are remapped whatever the
        ' flags say. The same delete-then-update order applies, and a debug message marks any row
        ' deleted here.
        For Each strTab As String In {"Auftrag_STLBBau", "Auftrag_STLBBau_Details", "Auftrag_Pos_Bemerkung_1", "Auftrag_Pos_Bemerkung_2", "Auftrag_Pos_UnterPos_1", "Auftrag_Pos_UnterPos_2",
                                      "Auftrag_Positionen_Dateilinks", "Auftrag_Positionen_HL", "Auftrag_Positionen_UPos_HL",
                                      "Auftrag_Positionen_CU", "Auftrag_Positionen_UPos_CU", "Auftrag_Pos_RALDERELPos_UPos_1", "Auftrag_Pos_RALDERELPos_UPos_2"}
            cmd.CommandText = "DELETE FROM " & GetTabellenItem(objTabellen, strTab).GetTempName & "WHERE NOT EXISTS(SELECT NeuerLfdZähler FROM #tmpLfdZähler WHERE QuellLfdZähler=LfdZaehler)"
            Try
                i = cmd.ExecuteNonQuery()
                If i > 0 Then Debug.Print("Löschung beim kopieren!?")
            Catch ex As Exception

            End Try
            cmd.CommandText = "UPDATE " & GetTabellenItem(objTabellen, strTab).GetTempName & " SET LfdZaehler=(SELECT NeuerLfdZähler FROM #tmpLfdZähler WHERE QuellLfdZähler=LfdZaehler) WHERE EXISTS(SELECT NeuerLfdZähler FROM #tmpLfdZähler WHERE QuellLfdZähler=LfdZaehler)"
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception

            End Try
        Next

    End Sub

End Class
