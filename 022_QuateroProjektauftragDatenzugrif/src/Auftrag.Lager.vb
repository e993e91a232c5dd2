' Checks whether the stock-relevant lines of an order can still be booked out of stock.
' LagermengenPrüfen clears the order's rows in TMPAuftrag_LagerMengePruefen and walks the order
' positions, opening subpositions where a position has them. For each article line it subtracts
' the outflow already booked, which AB_LagerBuchungen sums, and inserts any remainder into that
' table. It then runs AB_LagerMengenPruefen and reads back rows with a negative stock or
' minimum-stock difference. LagerbuchungVermerken links one stock booking ID to an order position
' so that later AB_LagerBuchungen sums include it.
Option Compare Text

Imports Quatero.Basis.Datenbank

Public Class evrovanProjektauftragLager
    ''' <summary>
    ''' Caller-supplied lookup for an article by HKZ and order number. It may be Nothing, which
    ''' gives the same result as the lookup returning False.
    ''' </summary>
    Public Delegate Function LagerPrüfen_ArtikelSuchaufruf(ByVal HKZ As String, ByVal BestellNummer As String) As Boolean
    ''' <summary>
    ''' Returns True only when at least one line still needs an outflow, no stock would go negative
    ''' and no set minimum would be undercut. The three ByRef flags report each condition
    ''' separately.
    ''' </summary>
    Public Shared Function LagermengenPrüfen(ByVal Con As SqlClient.SqlConnection, _
                                              ByVal BuchEingrenzung As clsBuchungEingrenzung, _
                                              ByRef KeineBuchbarenPosGefunden As Boolean, _
                                             ByRef MinBestWirdUnterschritten As Boolean, _
                                             ByRef NegativerLagerbestandErreicht As Boolean, _
                                             ByVal ArtikelSuchAufruf As LagerPrüfen_ArtikelSuchaufruf) As Boolean
        Dim Cmd As New SqlClient.SqlCommand
        Dim Ds As DataSet
        Dim PaketMenge As Double
        Dim ZwStr As String
        Dim SonstKey As String


        ' This key scopes the DELETE and is built into the INSERT text below. SonstKey is
        ' reassigned after the INSERT text is built, so later changes do not reach the inserted
        ' rows.
        SonstKey = evrovanProjektauftrag.GetSonstKeyWennRelevant(BuchEingrenzung.AuftragStatus, BuchEingrenzung.SonstKey)

        ' Starts True and is cleared by the first row inserted. An order with no remaining outflow
        ' therefore makes the check fail.
        KeineBuchbarenPosGefunden = True

        Cmd.Connection = Con
        Cmd.CommandType = CommandType.Text

        ' Removes results of an earlier check for the same ProgID, order, status and key, so old
        ' rows are not counted again by the final queries.
        Cmd.CommandText = "DELETE FROM TMPAuftrag_LagerMengePruefen " & _
                          "WHERE ProgID='" & Replace(BuchEingrenzung.ProgID, "'", "''") & "' AND AuftragNr='" & Replace(BuchEingrenzung.AuftragNr, "'", "''") & "' " & _
                          "AND AuftragStatus=" & BuchEingrenzung.AuftragStatus & " " & _
                          "AND SonstKey='" & Replace(SonstKey, "'", "''") & "'"
        Cmd.ExecuteNonQuery()


        Cmd.CommandText = "INSERT INTO TMPAuftrag_LagerMengePruefen(" & _
                          "ProgID,AuftragNr,AuftragStatus,Sonstkey,HKZ,BestellNr,LfdZaehler,LfdNummer,UPos_LfdNr,Lager,Text1,Text2,Menge,PaketMenge,HauptPosMenge,EK" & _
                          ") VALUES('" & Replace(BuchEingrenzung.ProgID, "'", "''") & "','" & Replace(BuchEingrenzung.AuftragNr, "'", "''") & "'," & BuchEingrenzung.AuftragStatus & ",'" & Replace(SonstKey, "'", "''") & "'" & _
                          ",@HKZ,@BestellNr,@LfdZaehler,@LfdNummer,@UPos_LfdNr,@Lager,@Text1,@Text2,@Menge,@PaketMenge,@HauptPosMenge,@EK" & _
                          ")"
        ' The parameters are declared once, and each inserted row only overwrites their values.
        With Cmd.Parameters
            .Add("@LfdNummer", SqlDbType.VarChar, 12)
            .Add("@HKZ", SqlDbType.VarChar, 5)
            .Add("@BestellNr", SqlDbType.VarChar, 20)
            .Add("@LfdZaehler", SqlDbType.Int)
            .Add("@UPos_LfdNr", SqlDbType.Int)
            .Add("@Lager", SqlDbType.Int)
            .Add("@Text1", SqlDbType.VarChar, 40)
            .Add("@Text2", SqlDbType.VarChar, 40)
            .Add("@Menge", SqlDbType.Float)
            .Add("@PaketMenge", SqlDbType.Float)
            .Add("@HauptPosMenge", SqlDbType.Float)
            .Add("@EK", SqlDbType.Float)
        End With

        ' Multiplier for rows inside a package. It is 1 outside packages. A package start row sets
        ' it to that row's chosen quantity, and a package end row resets it to 1.
        PaketMenge = 1

        ' Only delivery note, credit note and partial-invoice statuses keep the caller's SonstKey.
        ' All others use an empty key for the subposition query, the stored procedure and the
        ' final selects.
        If BuchEingrenzung.AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusLieferschein Or _
            BuchEingrenzung.AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift Or _
            BuchEingrenzung.AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung Then
            SonstKey = BuchEingrenzung.SonstKey
        Else
            SonstKey = ""
        End If

        ZwStr = evrovanProjektauftrag.AB_GetPositionenSourceSQL(BuchEingrenzung)
        Dim clsCheck As New clsPositionCheck
        Ds = evrovanProjektauftrag.OpenDataset(Con, ZwStr)
        For Each row As DataRow In Ds.Tables(0).Rows
            Dim EinzelMenge As Double

            clsCheck.SetKennung(row("ZeilenTyp"), row("Kennung"))
            ' Alternative, optional and ignored positions need no stock. The package handling
            ' below still runs for them.
            If Not (clsCheck.Alternativ() Or clsCheck.Eventual() Or clsCheck.Ignorieren()) Then
                ' A missing chosen quantity counts as 0, and quantity 0 skips the row.
                If IsDBNull(row("GewählteMenge")) Then
                    EinzelMenge = 0
                Else
                    EinzelMenge = row("GewählteMenge")
                End If
                If EinzelMenge <> 0 Then
                    ' For a position with subpositions, the stock articles are its subpositions.
                    ' Each needs EinzelMenge × PaketMenge × its own Menge. Example: 2 × 1 × 4 = 8
                    ' needed, with 5 already booked out, so 3 is inserted.
                    If row("HatUnterpos") Then
                        Dim Dsx As DataSet
                        Dsx = evrovanProjektauftrag.OpenDataset(Con, evrovanProjektauftrag.AB_GetUnterPositionenSourceSQL(BuchEingrenzung.AuftragNr, SonstKey, BuchEingrenzung.AuftragStatus, row("LfdZaehler")))
                        For Each rowx In Dsx.Tables(0).Rows
                            Dim GesMenge As Double
                            Dim dummy As Double
                            Dim SaveBuchbar As Boolean
                            ' Subpositions without both HKZ and BestellNummer are not stock
                            ' articles and are skipped.
                            If Trim(rowx("HKZ").ToString) <> "" AndAlso Trim(rowx("BestellNummer").ToString) <> "" Then
                                If Not ArtikelSuchAufruf Is Nothing AndAlso ArtikelSuchAufruf(rowx("HKZ"), rowx("BestellNummer")) Then
                                    SaveBuchbar = True
                                Else
                                    SaveBuchbar = False
                                End If
                                ' GesMenge receives the summed outflow for this subposition. The
                                ' summed inflow goes to dummy and is not used.
                                AB_LagerBuchungen(Con, BuchEingrenzung.AuftragNr, SonstKey, BuchEingrenzung.AuftragStatus, row("LfdZaehler"), rowx("LfdNummer"), dummy, GesMenge)
                                ' A row is written only while the booked outflow is below the
                                ' need. Fully or over-booked lines produce no row.
                                If EinzelMenge * PaketMenge * rowx("Menge") - GesMenge > 0 Then
                                    '--> Noch Abgang möglich
                                    With Cmd.Parameters
                                        .Item("@LfdNummer").Value = row("LfdNummer")
                                        .Item("@HKZ").Value = rowx("HKZ")
                                        .Item("@BestellNr").Value = rowx("BestellNummer")
                                        .Item("@LfdZaehler").Value = row("LfdZaehler")
                                        .Item("@UPos_LfdNr").Value = rowx("LfdNummer")
                                        .Item("@Lager").Value = BuchEingrenzung.LagerFürAbgang

                                        ZwStr = rowx("kurz").ToString
                                        ' The short text is flattened with width 40 and vbNewLine
                                        ' as separator, to fit the two 40-character text
                                        ' parameters.
                                        ZwStr = Quatero.Strings.UtilStrings.FlattenString(ZwStr, 40, vbNewLine)
                                        .Item("@Text1").Value = Quatero.Strings.UtilStrings.CutBeforeChar(ZwStr, vbNewLine)
                                        .Item("@Text2").Value = Quatero.Strings.UtilStrings.CutBeforeChar(ZwStr, vbNewLine)

                                        .Item("@Menge").Value = Math.Max((EinzelMenge * PaketMenge * rowx("Menge")) - GesMenge, 0)
                                        .Item("@PaketMenge").Value = PaketMenge
                                        ' For subpositions the parent's chosen quantity is stored
                                        ' alongside, while plain positions store 1.
                                        .Item("@HauptPosMenge").Value = EinzelMenge
                                        .Item("@EK").Value = rowx("EP")
                                    End With
                                    Cmd.ExecuteNonQuery()
                                    KeineBuchbarenPosGefunden = False
                                End If
                            End If
                        Next rowx
                    ElseIf Trim(row("HKZ").ToString) <> "" AndAlso Trim(row("BestellNummer").ToString) <> "" Then
                        Dim GesMenge As Double
                        Dim dummy As Double
                        Dim SaveBuchbar As Boolean
                        If Not ArtikelSuchAufruf Is Nothing AndAlso ArtikelSuchAufruf(row("HKZ"), row("BestellNummer")) Then
                            SaveBuchbar = True
                        Else
                            SaveBuchbar = False
                        End If
                        ' Subposition number 0 selects the bookings of the main position itself.
                        AB_LagerBuchungen(Con, BuchEingrenzung.AuftragNr, SonstKey, BuchEingrenzung.AuftragStatus, row("LfdZaehler"), 0, dummy, GesMenge)
                        If EinzelMenge * PaketMenge - GesMenge > 0 Then
                            '--> Noch Abgang möglich
                            With Cmd.Parameters
                                .Item("@LfdNummer").Value = row("LfdNummer")
                                .Item("@LfdZaehler").Value = row("LfdZaehler")
                                .Item("@HKZ").Value = row("HKZ")
                                .Item("@BestellNr").Value = row("BestellNummer")
                                .Item("@Lager").Value = BuchEingrenzung.LagerFürAbgang
                                .Item("@Text1").Value = Left(row("Kurz1").ToString, 40)
                                .Item("@Text2").Value = Left(row("Kurz2").ToString, 40)
                                .Item("@Menge").Value = Math.Max((EinzelMenge * PaketMenge) - GesMenge, 0)
                                .Item("@PaketMenge").Value = PaketMenge
                                .Item("@HauptPosMenge").Value = 1
                                .Item("@LfdZaehler").Value = row("LfdZaehler")
                                .Item("@UPos_LfdNr").Value = 0
                                .Item("@EK").Value = row("EP")
                            End With
                            Cmd.ExecuteNonQuery()
                            KeineBuchbarenPosGefunden = False
                        End If
                    End If
                End If
            End If
            ' Evaluated after the row is processed, so the package start row itself still uses the
            ' previous multiplier. Only the rows that follow are scaled.
            If clsCheck.PaketAnfang Then
                PaketMenge = EinzelMenge
            ElseIf clsCheck.PaketEnde Then
                PaketMenge = 1
            End If

        Next row

        '#############################

        Cmd.CommandType = CommandType.StoredProcedure
        ' The INSERT never sets DiffBestand, DiffMinBestand or LagerMinBestand, which the queries
        ' below filter on. The procedure runs on the same ProgID, order, status and key.
        Cmd.CommandText = "AB_LagerMengenPruefen"
        ' Without clearing, the INSERT parameters would also be sent to the procedure.
        Cmd.Parameters.Clear()
        With Cmd.Parameters

            .Add("@ProgID", SqlDbType.VarChar, 20)
            .Add("@AuftragNr", SqlDbType.VarChar, 10)
            .Add("@AuftragStatus", SqlDbType.Int)
            .Add("@SonstKey", SqlDbType.VarChar, 10)

            .Item("@ProgID").Value = BuchEingrenzung.ProgID
            .Item("@AuftragNr").Value = BuchEingrenzung.AuftragNr
            .Item("@AuftragStatus").Value = BuchEingrenzung.AuftragStatus
            .Item("@SonstKey").Value = SonstKey
        End With
        Cmd.ExecuteNonQuery()

        Ds = evrovanProjektauftrag.OpenDataset(Con, "SELECT * FROM TMPAuftrag_LagerMengePruefen " & _
                          "WHERE ProgID='" & Replace(BuchEingrenzung.ProgID, "'", "''") & "' AND AuftragNr='" & Replace(BuchEingrenzung.AuftragNr, "'", "''") & "' " & _
                          "AND AuftragStatus=" & BuchEingrenzung.AuftragStatus & " " & _
                          "AND SonstKey='" & Replace(SonstKey, "'", "''") & "' " & _
                          "AND (DiffBestand < 0)")
        ' One row with a negative stock difference is enough to set the flag.
        NegativerLagerbestandErreicht = Ds.Tables(0).Rows.Count > 0

        Ds = evrovanProjektauftrag.OpenDataset(Con, "SELECT * FROM TMPAuftrag_LagerMengePruefen " & _
                          "WHERE ProgID='" & Replace(BuchEingrenzung.ProgID, "'", "''") & "' AND AuftragNr='" & Replace(BuchEingrenzung.AuftragNr, "'", "''") & "' " & _
                          "AND AuftragStatus=" & BuchEingrenzung.AuftragStatus & " " & _
                          "AND SonstKey='" & Replace(SonstKey, "'", "''") & "' " & _
                          "AND (DiffMinBestand < 0 AND LagerMinBestand>0)")
        ' Only articles with a minimum stock above 0 count, so articles without a minimum never
        ' raise this flag.
        MinBestWirdUnterschritten = Ds.Tables(0).Rows.Count > 0

        ' All three conditions must be clear for the booking to pass.
        Return Not NegativerLagerbestandErreicht AndAlso Not MinBestWirdUnterschritten AndAlso Not KeineBuchbarenPosGefunden

    End Function
    ''' <summary>
    ''' Sums inflow and outflow of all stock movements linked to one order position.
    ''' UnterPosLfdNummer is 0 for the main position. Both sums are 0 when nothing is booked.
    ''' </summary>
    Public Shared Sub AB_LagerBuchungen(ByVal Con As SqlClient.SqlConnection, ByVal AuftragNr As String, ByVal SonstKey As String, ByVal AuftragStatus As Integer, ByVal LfdZaehler As Integer, ByVal UnterPosLfdNummer As Integer, ByRef GesZugang As Double, ByRef GesAbgang As Double)

        Dim Ds As DataSet
        Dim LokSonstKey As String


        If evrovanProjektauftrag.GetStatusFürUnterpos(AuftragStatus) = evrovanProjektauftrag.TypAuftragStatus.StatusÜberlassungAsUnterpos OrElse _
            evrovanProjektauftrag.GetStatusFürUnterpos(AuftragStatus) = evrovanProjektauftrag.TypAuftragStatus.StatusVerkaufAsUnterpos Then
            LokSonstKey = ""
        Else
            LokSonstKey = SonstKey
        End If

        ' The join goes through the booking key PK. Filtering on one LfdZaehler and one UPos_LfdNr
        ' and grouping by both yields at most one row.
        Ds = evrovanProjektauftrag.OpenDataset(Con, _
                                            "SELECT Sum(Lagerbewegungsdaten.Zugang) AS GesZugang, " & _
                                            "Sum(Lagerbewegungsdaten.Abgang) AS GesAbgang, " & _
                                            "Auftrag_Lagerbuchung.LfdZaehler, Auftrag_Lagerbuchung.UPos_LfdNr " & _
                                            "FROM Auftrag_Lagerbuchung INNER JOIN Lagerbewegungsdaten ON Auftrag_Lagerbuchung.PK = Lagerbewegungsdaten.PK WHERE " & _
                                            "AuftragNr='" & Replace(AuftragNr, "'", "''") & "' " & _
                                            "AND Auftrag_Lagerbuchung.LfdZaehler=" & LfdZaehler & " " & _
                                            "AND UPos_LfdNr=" & UnterPosLfdNummer & " " & _
                                             "GROUP BY Auftrag_Lagerbuchung.LfdZaehler, Auftrag_Lagerbuchung.UPos_LfdNr")
        If Ds.Tables(0).Rows.Count = 0 Then
            GesZugang = 0
            GesAbgang = 0
        Else
            GesAbgang = Ds.Tables(0).Rows(0)("GesAbgang")
            GesZugang = Ds.Tables(0).Rows(0)("GesZugang")
        End If

    End Sub

    ''' <summary>
    ''' Creates or overwrites the link between stock booking intLagerBuchID and an order position.
    ''' The link is what AB_LagerBuchungen later joins on. The status is stored after conversion by
    ''' GetStatusFürUnterpos.
    ''' </summary>
    Public Shared Sub LagerbuchungVermerken(ByVal Con As SqlClient.SqlConnection, ByVal AuftragNr As String, ByVal SonstKey As String, ByVal AuftragStatus As Integer, ByVal intLagerBuchID As Integer, ByVal LfdZaehler As Integer, Optional ByVal UPosLfdNummer As Integer = 0)
        Dim lAdpt As New tblAuftrag_LagerBuchungTableAdapters.Auftrag_LagerbuchungTableAdapter(Con)
        Dim tbl As tblAuftrag_LagerBuchung.Auftrag_LagerbuchungDataTable

        tbl = lAdpt.GetDataBy(intLagerBuchID)

        ' No row for this booking ID means a new link. Otherwise the existing row is repointed to
        ' the given position.
        If tbl.Rows.Count = 0 Then
            tbl.AddAuftrag_LagerbuchungRow(intLagerBuchID, AuftragNr, SonstKey, evrovanProjektauftrag.GetStatusFürUnterpos(AuftragStatus), LfdZaehler, UPosLfdNummer, intLagerBuchID)
        Else
            With DirectCast(tbl.Rows(0), tblAuftrag_LagerBuchung.Auftrag_LagerbuchungRow)
                .AuftragNr = AuftragNr
                .Key2 = SonstKey
                .Status = evrovanProjektauftrag.GetStatusFürUnterpos(AuftragStatus)
                .LfdZaehler = LfdZaehler
                .UPos_LfdNr = UPosLfdNummer
            End With
        End If

        ' Update writes either the added row or the changed one back through the adapter's
        ' connection.
        lAdpt.Update(tbl)


    End Sub

End Class
