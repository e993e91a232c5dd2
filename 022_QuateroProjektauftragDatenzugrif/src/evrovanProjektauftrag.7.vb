' Copies one project order and its dependent tables from a source database into a target database
' under a new order number. CopyAuftragFromDBToDB stages each selected table as a temporary table
' on the target connection and rewrites its order number. It then deletes the target's existing
' rows, collects the source running counters in #tmpLfdZähler, and maps them to fresh numbers
' taken from Auftrag_GrössterZähler. After that it handles the four project addresses, prunes rows
' belonging to document types that are not copied, and inserts the staged rows into the real
' tables. Because the # tables belong to the ZielCon session, these steps only work in this order
' on one open connection. Option Compare Text makes the = and Select Case comparisons on table
' names below case-insensitive.
Option Compare Text

Imports System.Data.SqlClient
Imports Quatero.Basis.DataSets.Kopfdaten
Imports Quatero.Basis.DataSets.Positionsdaten
Imports Quatero.Regieauftrag.Datenzugriff
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.IxmeTo
Imports System.Collections.ObjectModel
Imports Quatero.GOBD.Interfaces
Imports Quatero.Basis.Interfaces
Imports Quatero.Debitoren.Allgemein
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.CFG.Service

Partial Public Class evrovanProjektauftrag

#Region "   Kopieren "

#Region "       Original "

#Region "         CopyAuftragFromDBToDB "

    ''' <summary>
    ''' The Boolean flags switch whole document groups on or off. The Integer options for delivery
    ''' notes, credit notes and invoices mean: 0 skip the group and later delete its status rows, 1
    ''' or more copy it, and 2 or more also pass the header table to TempTabellenSonstKeyAnpassen.
    ''' Each address option is a TypProjektAdrKopieroption that decides whether the address is
    ''' copied, overwritten or cleared.
    ''' </summary>
    Public Shared Sub CopyAuftragFromDBToDB(ByVal QuellCon As SqlClient.SqlConnection, _
    ByVal ZielCon As SqlClient.SqlConnection, _
    ByVal QuellDB As String, _
    ByVal QuellAuftragNr As String, _
    ByVal ZielDB As String, _
    ByVal ZielAuftragNr As String, _
    ByVal AngebotKopieren As Boolean, _
    ByVal AuftragKopieren As Boolean, _
    ByVal ABRechKopieren As Integer, _
    ByVal LieferscheinKopieren As Integer, _
    ByVal GutschriftKopieren As Integer, _
    ByVal AufmassKopieren As Boolean, _
    ByVal RALDERELKopieren As Boolean, _
    ByVal Entsperren As Boolean, _
    ByVal KostenüberwachungKopieren As Boolean, _
    ByVal AdrKundeKopieren As TypProjektAdrKopieroption, _
    ByVal AdrProjektKopieren As TypProjektAdrKopieroption, _
    ByVal AdrBauherrKopieren As TypProjektAdrKopieroption, _
    ByVal AdrPostanschriftKopieren As TypProjektAdrKopieroption, _
    ByVal LetztEingegebeneAdrNummer As Integer, _
    ByVal ROWGUIDsErhalten As Boolean)

        Dim cmd As New SqlCommand
        Dim dr As DataRow
        Dim Inhalt As DataSet
        Dim t As evrovanProjektauftragTabelle


        '   1.  Kopfdaten der gewünschten Tabellen in PostDB in temporäre Tabelle einlesen, und alte EchteZähler und QuellAuftragNr durch neue ersetzen
        Dim ProjektTabellen As Collection(Of evrovanProjektauftragTabelle) = GetProjektauftragTabellen(AuftragKopieren, AufmassKopieren, True, True)
        ' Set per table by the Select Case in both loops; True when the table belongs to a
        ' document group that is being copied, or to no group at all.
        Dim BaseTab As Boolean
        ' A table descriptor whose field arrays each hold one empty string; it is used only to
        ' fetch the Adressen field list and is handed to CopyAdressdaten.
        Dim AdressenTab As New evrovanProjektauftragTabelle("Adressen", "", New String() {""}, New String() {""})
        ' Reset for every table; it becomes True only when staging by SELECT INTO throws, and then
        ' the rewrite, delete and counter collection are skipped for that table.
        Dim Kopiert As Boolean = False

        ' Every text command runs on ZielCon, so the # tables created here stay visible to all
        ' later commands on that connection.
        cmd.Connection = ZielCon
        cmd.CommandType = CommandType.Text
        ' Table erzeugen und als Clustered Index indizieren
        Try
            ' The error is swallowed, so if the table already exists in this session it is simply
            ' reused. The clustered primary key on QuellLfdZähler rejects duplicate source
            ' counters.
            cmd.CommandText = "CREATE TABLE #tmpLfdZähler (QuellLfdZähler int NOT NULL, NeuerLfdZähler int) "
            cmd.ExecuteNonQuery()
            cmd.CommandText = "ALTER TABLE #tmpLfdZähler WITH NOCHECK ADD CONSTRAINT PK_tmpLfdZähler PRIMARY KEY  CLUSTERED " & _
                              " 	([QuellLfdZähler])  ON [PRIMARY]"
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        ' First pass: stage every selected table in a temporary table and prepare it for the final
        ' insert.
        For Each t In ProjektTabellen
            Select Case t.ReinerTabellenName
                Case "Auftrag_Angebote", "Auftrag_Positionen_Angebot", "Auftrag_Positionen_Angebot_NT", "Auftrag_Pos_RALDERELPos_Angebot"
                    BaseTab = AngebotKopieren
                Case "Auftrag_Positionen", "Auftrag_Pos_RALDERELPos"
                    BaseTab = AuftragKopieren
                Case "Auftrag_Lieferschein", "Auftrag_Positionen_Lieferscheine", "Auftrag_Pos_RALDERELPos_Lieferscheine"
                    ' Integer options count as copied from 1 upward, so 1 and 2 both stage the
                    ' tables here.
                    BaseTab = (LieferscheinKopieren >= 1)
                Case "Auftrag_Gutschriften", "Auftrag_Positionen_Gutschriften", "Auftrag_Pos_RALDERELPos_Gutschriften"
                    BaseTab = (GutschriftKopieren >= 1)
                Case "Auftrag_Rechnungen", "Auftrag_Positionen_Rechnungen", "Auftrag_Pos_RALDERELPos_Rechnungen"
                    BaseTab = (ABRechKopieren >= 1)
                Case Else
                    BaseTab = True
            End Select

            If BaseTab Then
                Kopiert = False
                ' When both connections point to the same server, a single SELECT INTO with
                ' three-part database names copies the rows; otherwise CopyAuftragDatasets moves
                ' them across the two connections.
                If QuellCon.DataSource = ZielCon.DataSource Then
                    Try
                        ' Removes a leftover staging table from an earlier run; when none exists,
                        ' the error is ignored.
                        cmd.CommandText = "DROP TABLE " & ZielCon.Database & ".dbo." & t.GetTempName()
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try
                    Try
                        ' Cost-centre tables also hold rows of other kinds, so only rows with
                        ' Art='P' are taken for a project.
                        If t.ReinerTabellenName = "Projekt_Kostenstellen" OrElse t.ReinerTabellenName = "Projekt_Kostenstellen_Kopf" Then
                            cmd.CommandText = "SELECT * INTO " & ZielCon.Database & ".dbo." & t.GetTempName() & " FROM " & QuellCon.Database & ".dbo." & t.TabellenName & " WHERE Art='P' AND " & t.FeldAuftragNr & "=" & SqlZeichenkette(QuellAuftragNr)
                        Else
                            cmd.CommandText = "SELECT * INTO " & ZielCon.Database & ".dbo." & t.GetTempName() & " FROM " & QuellCon.Database & ".dbo." & t.TabellenName & " WHERE " & t.FeldAuftragNr & "=" & SqlZeichenkette(QuellAuftragNr)
                        End If
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                        ' A failed staging marks the table, so the update and delete steps below
                        ' do not run against a missing temp table.
                        Kopiert = True
                    End Try
                Else
                    CopyAuftragDatasets(t, QuellCon, ZielCon, QuellAuftragNr)
                End If

                If Not Kopiert Then
                    ' Compared with the bracketed full name; quantity rows carry a second
                    ' order-number column that must point at the new order as well.
                    If t.TabellenName = "[Auftrag_Aufmaß_Mengen]" Then
                        ' Damit die Massen hinterher auch wieder sich selbst zugeordnet werden können, KOPFNR ändern!!!!
                        cmd.CommandText = "UPDATE " & t.GetTempName() & " SET " & t.FeldAuftragNr & "=" & SqlZeichenkette(ZielAuftragNr) & ", Auftrag_Position_AuftragNr=" & SqlZeichenkette(ZielAuftragNr)
                    ElseIf t.ReinerTabellenName = "Projekte" Then
                        ' Besides the new number, the project row gets the current server time as
                        ' its creation date.
                        cmd.CommandText = "UPDATE " & t.GetTempName() & " SET " & t.FeldAuftragNr & "=" & SqlZeichenkette(ZielAuftragNr) & ",AnlageDatum=GetDate()"
                    Else
                        cmd.CommandText = "UPDATE " & t.GetTempName() & " SET " & t.FeldAuftragNr & "=" & SqlZeichenkette(ZielAuftragNr)
                    End If
                    ' From here on, every staged row carries ZielAuftragNr, which the counter
                    ' collection below filters on.
                    cmd.ExecuteNonQuery()

                    ' Existing target rows of the same order are deleted before anything is
                    ' inserted, so the final pass does not duplicate them; the same Art='P'
                    ' restriction applies as when staging.
                    If t.ReinerTabellenName = "Projekt_Kostenstellen" OrElse t.ReinerTabellenName = "Projekt_Kostenstellen_Kopf" Then
                        cmd.CommandText = "DELETE FROM " & t.TabellenName & " WHERE Art='P' AND " & t.FeldAuftragNr & "=" & SqlZeichenkette(ZielAuftragNr)
                    Else
                        cmd.CommandText = "DELETE FROM " & t.TabellenName & " WHERE " & t.FeldAuftragNr & "=" & SqlZeichenkette(ZielAuftragNr)
                    End If
                    cmd.ExecuteNonQuery()

                    ' Only tables with three counter fields contribute. Index 0 is the source
                    ' counter that gets collected; NOT EXISTS and GROUP BY keep each value once
                    ' across all tables. Example: counter 17 appearing in two tables yields one
                    ' row 17.
                    If t.FeldLfdZaehler.Length = 3 Then 'Merkzähler in temporärer Tabelle eintragen. 3 Lfd.Zählerfelder bedeutet, das der dritte der neue ist
                        cmd.CommandText = "INSERT INTO #tmpLfdZähler(QuellLfdZähler) SELECT " & t.FeldLfdZaehler(0) & " FROM " & t.GetTempName() & " WHERE " & _
                                            t.FeldAuftragNr & "=" & SqlZeichenkette(ZielAuftragNr) & " AND NOT EXISTS (SELECT QuellLfdZähler FROM #tmpLfdZähler WHERE #tmpLfdZähler.QuellLfdZähler=" & t.GetTempName() & "." & t.FeldLfdZaehler(0) & ") GROUP BY " & t.FeldLfdZaehler(0)
                        cmd.ExecuteNonQuery()
                    End If
                End If
            End If
        Next
        ' Target defaults, passed to the key adjustment for the header tables.
        Dim Vorgabe As New clsVorgaben(ZielCon)

        ' Option value 2 or higher triggers the extra key adjustment for the delivery-note header
        ' table and its related tables.
        If LieferscheinKopieren >= 2 Then
            TempTabellenSonstKeyAnpassen(ZielCon, GetTabellenItem(ProjektTabellen, "Auftrag_Lieferschein"), ZielAuftragNr, LieferscheinKopieren, Vorgabe, ProjektTabellen, RALDERELKopieren)
        End If

        If GutschriftKopieren >= 2 Then
            TempTabellenSonstKeyAnpassen(ZielCon, GetTabellenItem(ProjektTabellen, "Auftrag_Gutschriften"), ZielAuftragNr, GutschriftKopieren, Vorgabe, ProjektTabellen, RALDERELKopieren)
        End If

        If ABRechKopieren >= 2 Then
            TempTabellenSonstKeyAnpassen(ZielCon, GetTabellenItem(ProjektTabellen, "Auftrag_Rechnungen"), ZielAuftragNr, ABRechKopieren, Vorgabe, ProjektTabellen, RALDERELKopieren)
        End If

        ' Reads the highest counter currently issued in the target; the first row is assumed to
        ' exist.
        Inhalt = OpenDataset(ZielCon, "SELECT GrössterZähler FROM Auftrag_GrössterZähler")
        '   2.  Neue Lfd.Zähler setzen
        Dim neuerLfdZähler As Integer = Inhalt.Tables(0).Rows(0)("GrössterZähler") + 1
        ' The collected source counters; their count is the size of the block reserved next.
        Inhalt = OpenDataset(ZielCon, "SELECT * FROM #tmpLfdZähler")
        ' Raises the stored maximum by the number of collected counters before they are handed
        ' out, reserving a contiguous block.
        cmd.CommandText = "UPDATE Auftrag_GrössterZähler SET GrössterZähler=GrößterZähler+" & CStr(Inhalt.Tables(0).Rows.Count)
        cmd.ExecuteNonQuery()
        ' Parameters are added once and refilled per row. Example: maximum 500 and collected rows
        ' 17, 42, 99 give 501, 502, 503 in the order the rows are returned, and the maximum
        ' becomes 503.
        cmd.CommandText = "UPDATE #tmpLfdZähler SET NeuerLfdZähler=@N WHERE QuellLfdZähler=@Q"
        cmd.Parameters.Add("@N", SqlDbType.Int)
        cmd.Parameters.Add("@Q", SqlDbType.Int)
        For Each dr In Inhalt.Tables(0).Rows
            cmd.Parameters("@N").Value = neuerLfdZähler
            cmd.Parameters("@Q").Value = dr("QuellLfdZähler")
            cmd.ExecuteNonQuery()
            neuerLfdZähler += 1
        Next

        ' Called only after every NeuerLfdZähler has been filled in, with the same copy flags the
        ' staging loop used.
        LfdZaehlerInTempTabellenAktualisieren(ZielCon, ProjektTabellen, _
            AngebotKopieren, AuftragKopieren, ABRechKopieren, _
            LieferscheinKopieren, GutschriftKopieren, AufmassKopieren, RALDERELKopieren)

        '   5.  Adressen einlesen, anlegen und Adressnummer in #Projekte anpassen
        Dim cmdAdr As New SqlClient.SqlCommand
        ' Uses ZielCon so that its updates reach the session's #Projekte table.
        cmdAdr.Connection = ZielCon
        cmdAdr.CommandType = CommandType.Text

        ' Adressen löschen
        Dim cmdAdrLösch As SqlClient.SqlCommand = Nothing
        ' The delete command is built only if some address uses KopierenÜberschreiben. Each use
        ' below is guarded by that same option, so cmdAdrLösch is never Nothing where it is
        ' executed.
        If AdrKundeKopieren = TypProjektAdrKopieroption.KopierenÜberschreiben OrElse _
            AdrBauherrKopieren = TypProjektAdrKopieroption.KopierenÜberschreiben OrElse _
            AdrPostanschriftKopieren = TypProjektAdrKopieroption.KopierenÜberschreiben OrElse _
            AdrProjektKopieren = TypProjektAdrKopieroption.KopierenÜberschreiben Then

            cmdAdrLösch = New SqlClient.SqlCommand
            cmdAdrLösch.CommandType = CommandType.StoredProcedure
            cmdAdrLösch.CommandText = "AdrLöschen"
            cmdAdrLösch.Connection = ZielCon
            With cmdAdrLösch.Parameters
                .Add("@Gruppe", SqlDbType.TinyInt)
                .Add("@Nummer", SqlDbType.Int)
                .Add("@ReturnCode", SqlDbType.SmallInt)
                .Add("@ReturnText", SqlDbType.NVarChar, KleinteileWartungsAuftrag)

                ' Group 1 stays fixed for every deletion; only @Nummer changes per address.
                .Item("@Gruppe").Value = 1
                .Item("@ReturnCode").Value = 0
                .Item("@ReturnText").Value = ""
            End With
        End If

        '   Datenbank-Strukturdaten beischaffen, um die Adress- und #Projekte-Tabelle einzulesen
        Dim AdressFelder As String = "", Feldliste As String = "", UpdateFeldliste As String = ""

        ' The Adressen field list, without AdressID and Zeitmarke, is read from the source
        ' structure; Feldliste is what CopyAdressdaten receives for every address.
        clsBaseProjektRegieCopyTabelle.GetFelderFürUpdateStatement(QuellCon, AdressenTab, New String() {"AdressID", "Zeitmarke"}, "Adressen.", AdressFelder, Feldliste, UpdateFeldliste)

        ' The staged project row supplies the four address numbers; Rows(0) raises if the source
        ' order had no project row.
        Inhalt = OpenDataset(ZielCon, "SELECT * FROM " & GetTabellenItem(ProjektTabellen, "Projekte").GetTempName)
        dr = Inhalt.Tables(0).Rows(0)
        ' Any option ranked above NichtKopieren, including Entfernen, enters this block.
        If AdrKundeKopieren > TypProjektAdrKopieroption.NichtKopieren Then
            If AdrKundeKopieren = TypProjektAdrKopieroption.KopierenÜberschreiben Then
                cmdAdrLösch.Parameters("@Nummer").Value = dr("AdrKunde")
                cmdAdrLösch.ExecuteNonQuery()
            End If
            ' Entfernen only zeroes the reference in #Projekte; every other option copies the
            ' address with the customer group constant.
            If AdrKundeKopieren = TypProjektAdrKopieroption.Entfernen Then
                cmdAdr.CommandText = "UPDATE #Projekte SET AdrKunde=0 WHERE ProjektNr=" & SqlZeichenkette(ZielAuftragNr)
                cmdAdr.ExecuteNonQuery()
            Else
                CopyAdressdaten(AdrKundeKopieren, QuellCon, ZielCon, dr("AdrKunde"), QuellAuftragNr, ZielAuftragNr, LetztEingegebeneAdrNummer, Feldliste, cAuftragAdrGruppe_Adresse1Orginal, AdressenTab)
            End If
        End If
        ' Unlike the customer address, the site address is handled only when it is set and greater
        ' than zero.
        If AdrProjektKopieren > TypProjektAdrKopieroption.NichtKopieren AndAlso _
           Not IsDBNull(dr("AdrBaustelle")) AndAlso dr("AdrBaustelle") > 0 Then

            If AdrProjektKopieren = TypProjektAdrKopieroption.KopierenÜberschreiben Then
                cmdAdrLösch.Parameters("@Nummer").Value = dr("AdrBaustelle")
                cmdAdrLösch.ExecuteNonQuery()
            End If
            If AdrProjektKopieren = TypProjektAdrKopieroption.Entfernen Then
                cmdAdr.CommandText = "UPDATE #Projekte SET AdrBaustelle=0 WHERE ProjektNr=" & SqlZeichenkette(ZielAuftragNr)
                cmdAdr.ExecuteNonQuery()
            Else
                CopyAdressdaten(AdrProjektKopieren, QuellCon, ZielCon, dr("AdrBaustelle"), QuellAuftragNr, ZielAuftragNr, LetztEingegebeneAdrNummer, Feldliste, cAuftragAdrGruppe_Adresse2Orginal, AdressenTab)
            End If
        End If
        If AdrBauherrKopieren > TypProjektAdrKopieroption.NichtKopieren AndAlso _
           Not IsDBNull(dr("AdrBetreiber")) AndAlso dr("AdrBetreiber") > 0 Then
            If AdrBauherrKopieren = TypProjektAdrKopieroption.KopierenÜberschreiben Then
                cmdAdrLösch.Parameters("@Nummer").Value = dr("AdrBetreiber")
                cmdAdrLösch.ExecuteNonQuery()
            End If
            If AdrBauherrKopieren = TypProjektAdrKopieroption.Entfernen Then
                cmdAdr.CommandText = "UPDATE #Projekte SET AdrBetreiber=0 WHERE ProjektNr=" & SqlZeichenkette(ZielAuftragNr)
                cmdAdr.ExecuteNonQuery()
            Else
                CopyAdressdaten(AdrBauherrKopieren, QuellCon, ZielCon, dr("AdrBetreiber"), QuellAuftragNr, ZielAuftragNr, LetztEingegebeneAdrNummer, Feldliste, cAuftragAdrGruppe_Adresse3Orginal, AdressenTab)
            End If
        End If
        If AdrPostanschriftKopieren > TypProjektAdrKopieroption.NichtKopieren Then

            If AdrPostanschriftKopieren = TypProjektAdrKopieroption.KopierenÜberschreiben Then
                cmdAdrLösch.Parameters("@Nummer").Value = dr("AdrAuftragAnschrift")
                cmdAdrLösch.ExecuteNonQuery()
            End If
            If AdrPostanschriftKopieren = TypProjektAdrKopieroption.Entfernen Then
                cmdAdr.CommandText = "UPDATE #Projekte SET AdrAuftragAnschrift=0 WHERE ProjektNr=" & SqlZeichenkette(ZielAuftragNr)
                cmdAdr.ExecuteNonQuery()
            Else
                ' The postal address is copied with group number 20.
                CopyAdressdaten(AdrPostanschriftKopieren, QuellCon, ZielCon, dr("AdrAuftragAnschrift"), QuellAuftragNr, ZielAuftragNr, LetztEingegebeneAdrNummer, Feldliste, 20, AdressenTab)
            End If
        End If

        ' Collects one "[Status]=n OR " fragment per document type that is not copied: 20 offer,
        ' 40 order, 50 delivery note, 80 credit note, 60 invoice.
        Dim Where As String
        If Not AngebotKopieren Or Not AuftragKopieren OrElse LieferscheinKopieren = 0 OrElse _
            GutschriftKopieren = 0 OrElse ABRechKopieren = 0 Then

            ' Example: no offer and no credit notes give "[Status]=20 OR [Status]=80 OR ".
            ' Left(Where, Len(Where) - 3) later strips the trailing "OR ".
            If Not AngebotKopieren Then Where = Where & IIf(AngebotKopieren, "", "[Status]=20 OR ")
            If Not AuftragKopieren Then Where = Where & IIf(AuftragKopieren, "", "[Status]=40 OR ")
            If LieferscheinKopieren = 0 Then Where = Where & IIf(LieferscheinKopieren, "", "[Status]=50 OR ")
            If GutschriftKopieren = 0 Then Where = Where & IIf(GutschriftKopieren, "", "[Status]=80 OR ")
            If ABRechKopieren = 0 Then Where = Where & IIf(ABRechKopieren, "", "[Status]=60 OR ")

            ' Staged tables that hold a [Status] column; their rows for skipped document types are
            ' deleted before the insert.
            Dim Tälles() As String = {"Auftrag_Pos_UnterPos_1", "Auftrag_Pos_UnterPos_2", _
                                    "Auftrag_Pos_Bemerkung_1", "Auftrag_Pos_Bemerkung_2", _
                                    "Auftrag_Positionen_Dateilinks", _
                                    "Auftrag_SonstDaten", _
                                    "Auftrag_STLBBau", _
                                    "Auftrag_STLBBau_Details", _
                                    "Auftrag_StatusWechsel"}
            Dim Tälle As Integer
            For Tälle = 0 To Tälles.Length - 1
                cmd.CommandText = "DELETE FROM " & GetTabellenItem(ProjektTabellen, Tälles(Tälle)).GetTempName & " WHERE " & Left(Where, Len(Where) - 3)
                cmd.ExecuteNonQuery()
            Next
            Try
                ' This table names the column [AuftragStatus]; a failing delete is ignored so
                ' pruning continues.
                cmd.CommandText = "DELETE FROM " & GetTabellenItem(ProjektTabellen, cAuftrag_Positionen_SonstDaten).GetTempName & " WHERE " & Replace(Left(Where, Len(Where) - 3), "[Status]", "[AuftragStatus]")
                cmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
            Where = Replace(Where, "Status=", "AuftragStatus=")
            ' Turns each fragment into "AuftragStatus=n OR " for the HL and CU position tables,
            ' which use that column name.
            Where = Replace(Where, "[Status]=", "AuftragStatus=")

            Tälles = {"Auftrag_Positionen_HL", "Auftrag_Positionen_CU", _
                      "Auftrag_Positionen_UPos_HL", "Auftrag_Positionen_UPos_CU"}
            For Tälle = 0 To Tälles.Length - 1
                cmd.CommandText = "DELETE FROM " & GetTabellenItem(ProjektTabellen, Tälles(Tälle)).GetTempName & " WHERE " & Left(Where, Len(Where) - 3)
                cmd.ExecuteNonQuery()
            Next
        End If

        ' Second pass: insert the prepared staged rows into the real target tables, using the same
        ' group mapping as the first pass.
        For Each t In ProjektTabellen
            Select Case t.ReinerTabellenName
                Case "Auftrag_Angebote", "Auftrag_Angebote_NT", "Auftrag_Positionen_Angebot", "Auftrag_Pos_RALDERELPos_Angebot"
                    BaseTab = AngebotKopieren
                Case "Auftrag_Positionen", "Auftrag_Pos_RALDERELPos"
                    BaseTab = AuftragKopieren
                Case "Auftrag_Lieferschein", "Auftrag_Positionen_Lieferscheine", "Auftrag_Pos_RALDERELPos_Lieferscheine"
                    BaseTab = (LieferscheinKopieren >= 1)
                Case "Auftrag_Gutschriften", "Auftrag_Positionen_Gutschriften", "Auftrag_Pos_RALDERELPos_Gutschriften"
                    BaseTab = (GutschriftKopieren >= 1)
                Case "Auftrag_Rechnungen", "Auftrag_Positionen_Rechnungen", "Auftrag_Pos_RALDERELPos_Rechnungen"
                    BaseTab = (ABRechKopieren >= 1)
                Case Else
                    BaseTab = True
            End Select

            If BaseTab Then
                Select Case t.ReinerTabellenName
                    ' These tables are read from the target structure without ID, and without
                    ' rowguid unless ROWGUIDsErhalten is set, so the target assigns new
                    ' identities.
                    Case "Auftrag_Rundungstabelle", "Auftrag_GAEB-Mengenaufteilung", "Auftrag_Positionen_Dateilinks" ' dürfen abgekürzt werden, keine Systemtabellen
                        clsBaseProjektRegieCopyTabelle.GetFelderFürUpdateStatement(ZielCon, t, IIf(ROWGUIDsErhalten, New String() {"ID"}, New String() {"ID", "rowguid"}), t.GetTempName, AdressFelder, Feldliste, UpdateFeldliste)
                    Case Else
                        ' With no order copied, offer positions must not stay marked as moved into
                        ' order positions.
                        If t.ReinerTabellenName = "Auftrag_Positionen_Angebot" Then
                            If Not AuftragKopieren Then
                                cmd.CommandText = "UPDATE " & t.GetTempName & " SET In_Auftrag_Positionen_gemovt=0 WHERE AuftragNr=" & SqlZeichenkette(ZielAuftragNr)
                                cmd.ExecuteNonQuery()
                            End If
                        End If
                        ' The field list comes from the source structure without EchterZähler and
                        ' Zeitmarke, and without rowguid unless ROWGUIDsErhalten is set; a failure
                        ' is only printed.
                        Try
                            '   fehlende Merkfelder Tabellenabhängig umspeichern, Da evtl. *-Felder
                            clsBaseProjektRegieCopyTabelle.GetFelderFürUpdateStatement(QuellCon, t, IIf(ROWGUIDsErhalten, New String() {"EchterZähler", "Zeitmarke"}, New String() {"EchterZähler", "Zeitmarke", "rowguid"}), t.GetTempName, AdressFelder, Feldliste, UpdateFeldliste)
                        Catch ex As Exception
                            Debug.Print(ex.Message)
                        End Try
                End Select

                ' An empty field list skips the insert for this table.
                If AdressFelder <> "" Then
                    Debug.Print("Kopiere Tabelle " & t.TabellenName)
                    ' These two tables are cleared again for the target order right before their
                    ' insert.
                    If t.ReinerTabellenName = "Auftrag_Statuswechsel" OrElse _
                        t.ReinerTabellenName = "Auftrag_Adr" Then
                        cmd.CommandText = "DELETE FROM " & t.TabellenName & " WHERE AuftragNr=" & SqlZeichenkette(ZielAuftragNr)
                        cmd.ExecuteNonQuery()
                    End If
                    ' Rows of groups 21 and 22 are kept only when their address is not removed.
                    ' Example: customer Entfernen and postal address copied give "(Gruppe<>21 AND
                    ' Gruppe<>22) OR Gruppe=22 ".
                    If t.ReinerTabellenName = "Auftrag_Adr" Then
                        ' In dieser Tabelle werden die Adressnummern, die auf Adressen zeigen, von der Prüfung, ob sie vorhanden sind, ausgeschlossen
                        Where = "(Gruppe<>21 AND Gruppe<>22) OR "
                        If AdrKundeKopieren <> TypProjektAdrKopieroption.Entfernen Then Where = Where & "Gruppe=21 OR "
                        If AdrPostanschriftKopieren <> TypProjektAdrKopieroption.Entfernen Then Where = Where & "Gruppe=22 OR "

                        cmd.CommandText = "INSERT INTO " & t.TabellenName & "(" & AdressFelder & ") SELECT " & AdressFelder & " FROM " & t.GetTempName & " WHERE " & Left(Where, Where.Length - 3)
                        cmd.ExecuteNonQuery()
                    Else
                        ' Insert errors on other tables are ignored, so the copy continues with
                        ' the next table.
                        Try
                            cmd.CommandText = "INSERT INTO " & t.TabellenName & "(" & AdressFelder & ") SELECT " & AdressFelder & " FROM " & t.GetTempName
                            cmd.ExecuteNonQuery()
                        Catch ex As Exception
                        End Try
                    End If
                End If
            End If
        Next

        ' Drops the counter mapping so a later call on the same connection starts with an empty
        ' #tmpLfdZähler.
        Try
            cmd.CommandText = "DROP TABLE #tmpLfdZähler"
            cmd.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        ' The reset done earlier on the staged offer positions is repeated on the real table after
        ' the insert; errors are ignored.
        If Not AuftragKopieren Then
            Try
                cmd.CommandText = "UPDATE Auftrag_Positionen_Angebot SET In_Auftrag_Positionen_gemovt=0 WHERE AuftragNr=" & SqlZeichenkette(ZielAuftragNr)
                cmd.ExecuteNonQuery()

            Catch ex As Exception
            End Try
        End If
    End Sub

    ' Temporäre Tabellen entstehen per SELECT INTO und müssen im äußeren Batch bleiben, daher als Literal
    Private Shared Function SqlZeichenkette(ByVal Wert As String) As String
        ' Doubles each single quote, so "A'B" becomes 'A''B'.
        Return "'" & Replace(Wert, "'", "''") & "'"
    End Function

#End Region


#End Region


#End Region

End Class
