' Rebuilds the element and bidder-price rows of price-comparison heads linked to an order from
' that order's positions and subpositions, and sums subposition labour minutes.
' PositionenMitPreisspiegelAbgleichen first copies the old bidder prices into memory, then deletes
' and regenerates each head's elements through the two row-filling helpers on one shared insert
' command. It records each new running number under a "K{position};{subposition}" key so the saved
' bidder quantities and prices can be written back afterwards. FlattenString and CutBeforeChar
' wrap subposition short texts into three 70-character lines. Option Compare Text makes the string
' comparisons and InStr searches here case-insensitive.
Option Compare Text
Option Explicit On
Imports quatero.Basis
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports Quatero.Kostenueberwachung.Datenzugriff
Imports Quatero.Artikel.Suchen
Imports Quatero
Imports Quatero.Basis.DataSets
Imports Quatero.Regieauftrag.Basis
Imports klAuftragAllgemein
Imports Quatero.Basis.WPF

Imports Quatero.Allgemein

''' <summary>
''' Holds only Shared members and keeps no state between calls; every database method works on the
''' open connection passed in by the caller.
''' </summary>
Public Class evrovanProjektauftragDatenzugriff
    ''' <summary>
    ''' Maps an order status to the status that subposition rows are stored under: 10 and 20 give
    ''' 20, while 30, 40 and 70 give 40. Every other value, including 50, 60 and 80, is returned
    ''' unchanged, e.g. 30 gives 40 and 60 stays 60.
    ''' </summary>
    Public Shared Function GetStatusFürUnterpos(ByVal AuftragStatus As Integer) As Integer
        Select Case AuftragStatus
            Case 10, 20
                Return 20
            Case 30, 40, 70
                Return 40
            Case 50, 60, 80
                Return AuftragStatus
            Case Else
                Return AuftragStatus
        End Select
    End Function
    Public Shared Sub CalcRALDERELToUnterPos(ByVal objCon As SqlConnection, ByVal AuftragNr As String, ByVal AuftragStatus As Integer, ByVal SonstKey As String, ByVal LfdZaehler As Integer, ByVal UPosLfdNummer As Short)
        Dim objCmd As New SqlCommand


        objCmd.Connection = objCon
        objCmd.CommandType = CommandType.Text
        ' If() turns a Nothing order number or key into an empty string, so both parameters always
        ' carry a value.
        objCmd.Parameters.Add("@AuftragNr", SqlDbType.VarChar).Value = If(AuftragNr, "")
        objCmd.Parameters.Add("@SonstKey", SqlDbType.VarChar).Value = If(SonstKey, "")
        ' The branch depends on the mapped status. For example, status 30 maps to 40 and takes the
        ' _1 tables, while 60 takes the _2 tables.
        Select Case evrovanProjektauftragDatenzugriff.GetStatusFürUnterpos(AuftragStatus)
            Case 50, 60, 80
                ' With no RALDEREL rows, SUM yields NULL and Lohnminuten becomes NULL.
                objCmd.CommandText = "UPDATE Auftrag_Pos_UnterPos_2 SET Lohnminuten=(SELECT SUM(ErgebnisLohnminuten) AS L FROM Auftrag_Pos_RALDERELPos_UPos_2 WHERE AuftragNr=Auftrag_Pos_UnterPos_2.AuftragNr AND Status=Auftrag_Pos_UnterPos_2.Status AND SonstKey=Auftrag_Pos_UnterPos_2.SonstKey AND LfdZaehler=Auftrag_Pos_UnterPos_2.LfdZaehler AND UPosLfdNummer=Auftrag_Pos_UnterPos_2.UPosLfdNummer) WHERE AuftragNr=@AuftragNr AND Status=" & evrovanProjektauftragDatenzugriff.GetStatusFürUnterpos(AuftragStatus) & " AND SonstKey=@SonstKey AND LfdZaehler=" & LfdZaehler & " AND LfdNummer=" & UPosLfdNummer
                Case Else
                    ' The _1 tables are not filtered by SonstKey, so @SonstKey is unused here; it
                    ' is still needed by the procedure call below.
                    objCmd.CommandText = "UPDATE Auftrag_Pos_UnterPos_1 SET Lohnminuten=(SELECT SUM(ErgebnisLohnminuten) AS L FROM Auftrag_Pos_RALDERELPos_UPos_1 WHERE AuftragNr=Auftrag_Pos_UnterPos_1.AuftragNr AND Status=Auftrag_Pos_UnterPos_1.Status AND LfdZaehler=Auftrag_Pos_UnterPos_1.LfdZaehler AND UPosLfdNummer=Auftrag_Pos_UnterPos_1.UPosLfdNummer) WHERE AuftragNr=@AuftragNr AND Status=" & evrovanProjektauftragDatenzugriff.GetStatusFürUnterpos(AuftragStatus) & " AND LfdZaehler=" & LfdZaehler & " AND LfdNummer=" & UPosLfdNummer
        End Select
        objCmd.ExecuteNonQuery()

        ' The SQL text starts with the procedure name and has no EXEC. SQL Server accepts this
        ' because the call is the first statement of the batch. Status and LfdZaehler are inserted
        ' into the text as literals.
        objCmd.CommandText = "AB_CalcUPos2Position @AuftragNr,@SonstKey," & evrovanProjektauftragDatenzugriff.GetStatusFürUnterpos(AuftragStatus) & "," & LfdZaehler
        objCmd.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Matches the price-comparison heads to the order's current positions. An empty
    ''' PreisspiegelNummer makes the ''='' test true, so every head of the order and position table
    ''' is processed. For each head, the old rows are deleted and the flags decide which positions,
    ''' subpositions and packages become elements. A net total row is added, and each bidder gets a
    ''' zero-priced row per element. If BieterPreiseErhalten or BieterMengeErhalten is set, the
    ''' saved bidder values are written back.
    ''' </summary>
    Public Shared Sub PositionenMitPreisspiegelAbgleichen(ByVal objCon As SqlConnection, ByVal PreisspiegelNummer As String, ByVal AuftragNr As String, ByVal AuftragStatus As Integer, ByVal SonstKey As String, ByVal IgnorierteÜbernehmen As Boolean, ByVal PaketeAuflösen As Boolean, ByVal UnterPosÜbernehmen As Boolean, ByVal AlternativÜbernehmen As Boolean, ByVal EventualÜbernehmen As Boolean, ByVal BieterMengeErhalten As Boolean, ByVal BieterPreiseErhalten As Boolean, ByVal MehrereAngeboteMöglich As Boolean)

        Dim objCmdAdd As New SqlCommand
        Dim objCmdDelPP As New SqlCommand
        Dim objCmdDelE As New SqlCommand
        Dim objDSP As DataSet
        Dim objDSU As DataSet

        Dim objDRPos As DataRow
        Dim objDRUPos As DataRow
        ' Holds one Collection per old bidder-price row, keyed by column name, with every value
        ' stored as a string.
        Dim objCollColl As New Collection
        Dim objColl As Collection
        ' Maps "K{LfdZaehler};{subposition LfdNummer}" to the new LaufendeNummer, with 0 as the
        ' subposition of a plain position. It is rebuilt for each head and is the only link
        ' between old bidder prices and new elements.
        Dim objCollLfdNr As New Collection
        Dim objCmdUpdBP As New SqlCommand

        Dim j As Integer
        Dim checkMwst As Boolean = False
        Dim objAVIF As clsPositionCheck

        ' Quantity of the package currently being walked. It multiplies member quantities and is 1
        ' outside a package.
        Dim dblPaketMenge As Double = 1
        ' Gross factor for Vk2: a net 100 becomes 119.
        Dim dblMWSTFaktor As Double = 1.19

        ' The old bidder prices must be read before the deletes below, because those deletes
        ' remove exactly these rows.
        objDSP = evrovanProjektauftrag.OpenDataset(objCon, "SELECT PreisSpiegelBieterPreise.*, PreisspiegelElemente.PosAusProjekt," &
            "ISNULL(PreisspiegelElemente.UnterPosAusProjekt,0) AS UnterPosAusProjekt," &
            "PreisspiegelElemente.Zeilentyp " &
            "FROM PreisspiegelElemente " &
            "INNER JOIN PreisSpiegelBieterPreise ON PreisspiegelElemente.KopfNummer=PreisSpiegelBieterPreise.KopfNummer AND PreisspiegelElemente.LaufendeNummer=PreisSpiegelBieterPreise.LaufendeNummer " &
            " INNER JOIN PreisSpiegelKopf ON PreisSpiegelBieterPreise.KopfNummer=PreisSpiegelKopf.Nummer " &
            "WHERE (''='" & Replace(PreisspiegelNummer, "'", "''") & "' OR PreisspiegelElemente.KopfNummer='" & Replace(PreisspiegelNummer, "'", "''") & "') AND PreisspiegelKopf.PosAusProjekt='" & Replace(AuftragNr, "'", "''") & "' AND PreisspiegelKopf.AuftragTabelle='" & evrovanProjektauftrag.AB_GetPositionenSource(AuftragStatus) & "'")
        checkMwst = objDSP.Tables(0).Rows.Count > 0

        Dim i As Integer
        ' Copies the rows into plain collections so the values outlive the DataSet variable, which
        ' is reused for the positions.
        For Each dr As DataRow In objDSP.Tables(0).Rows
            objColl = New Collection
            For i = 0 To objDSP.Tables(0).Columns.Count - 1
                objColl.Add(dr(i).ToString, objDSP.Tables(0).Columns(i).ColumnName)
            Next i
            objCollColl.Add(objColl)
        Next dr

        objCmdAdd.Connection = objCon
        objCmdAdd.CommandType = CommandType.Text
        ' One insert command serves every element row. Its parameters are refilled row by row by
        ' the two helper methods, so any value a helper does not set keeps the previous row's
        ' value.
        objCmdAdd.CommandText = "INSERT INTO PreisSpiegelElemente(" &
            "Kopfnummer,LaufendeNummer,MatchCode,ArtikelNummer,HKZ,Bezeichnung,BestellNummer,Text1,Text2,Text3,Langtext," &
            "Ek,Vk1,Vk2,Multi,Rabatt,Stueck,LohnMinuten,Kennziffer,VonPos,BisPos,Mwst,MengenEinheit," &
            "PreisPer,RefNummer,ArtikelIdent,Sort," &
            "PosAusProjekt,UnterPosAusProjekt,ZeilenTyp,PositionsNummer,Kennung" &
            ") VALUES(" &
            "@Kopfnummer,@LaufendeNummer,@MatchCode,@ArtikelNummer,@HKZ,@Bezeichnung,@BestellNummer,@Text1,@Text2,@Text3,@Langtext," &
            "@Ek,@Vk1,@Vk2,@Multi,@Rabatt,@Stueck,@LohnMinuten,@Kennziffer,@VonPos,@BisPos,@Mwst,@MengenEinheit," &
            "@PreisPer,@RefNummer,@ArtikelIdent,@Sort," &
            "@PosAusProjekt,@UnterPosAusProjekt,@ZeilenTyp,@PositionsNummer,@Kennung" &
            ")"

        With objCmdAdd.Parameters
            .Add("@Kopfnummer", SqlDbType.VarChar, 10)
            .Add("@LaufendeNummer", SqlDbType.Int)
            .Add("@MatchCode", SqlDbType.VarChar, 50)
            .Add("@ArtikelNummer", SqlDbType.VarChar, 15)
            .Add("@HKZ", SqlDbType.VarChar, 4)
            .Add("@Bezeichnung", SqlDbType.Text)
            .Add("@BestellNummer", SqlDbType.VarChar, 15)
            .Add("@Text1", SqlDbType.VarChar, 70)
            .Add("@Text2", SqlDbType.VarChar, 70)
            .Add("@Text3", SqlDbType.VarChar, 70)
            .Add("@Langtext", SqlDbType.Text)
            .Add("@Ek", SqlDbType.Float)
            .Add("@Vk1", SqlDbType.Float)
            .Add("@Vk2", SqlDbType.Float)
            .Add("@Multi", SqlDbType.Float)
            .Add("@Rabatt", SqlDbType.Float)
            .Add("@Stueck", SqlDbType.Float)
            .Add("@LohnMinuten", SqlDbType.Float)
            .Add("@Kennziffer", SqlDbType.VarChar, 2)
            .Add("@VonPos", SqlDbType.Int)
            .Add("@BisPos", SqlDbType.Int)
            .Add("@Mwst", SqlDbType.VarChar, 1)
            .Add("@MengenEinheit", SqlDbType.VarChar, 10)
            .Add("@PreisPer", SqlDbType.SmallInt)
            .Add("@RefNummer", SqlDbType.Int)
            .Add("@ArtikelIdent", SqlDbType.Int)
            .Add("@Sort", SqlDbType.Int)
            .Add("@PosAusProjekt", SqlDbType.VarChar, 10)
            .Add("@UnterPosAusProjekt", SqlDbType.Int)
            .Add("@ZeilenTyp", SqlDbType.SmallInt)
            .Add("@PositionsNummer", SqlDbType.VarChar, 15)
            .Add("@Kennung", SqlDbType.SmallInt)

        End With
        objCmdUpdBP.Connection = objCon
        objCmdUpdBP.CommandType = CommandType.Text

        objCmdDelPP.Connection = objCon
        objCmdDelPP.CommandType = CommandType.Text
        ' Deleting the bidder prices before the elements means no bidder row is left pointing at a
        ' removed element.
        objCmdDelPP.CommandText = "DELETE FROM PreisSpiegelBieterPreise WHERE KopfNummer=@KopfNummer"
        objCmdDelPP.Parameters.Add("@KopfNummer", SqlDbType.VarChar, 10)

        objCmdDelE.Connection = objCon
        objCmdDelE.CommandType = CommandType.Text
        objCmdDelE.CommandText = "DELETE FROM PreisspiegelElemente WHERE KopfNummer=@KopfNummer"
        objCmdDelE.Parameters.Add("@KopfNummer", SqlDbType.VarChar, 10)

        objDSU = evrovanProjektauftrag.OpenDataset(objCon, "SELECT Nummer,AuftragTabelle FROM PreisSpiegelKopf WHERE (''='" & Replace(PreisspiegelNummer, "'", "''") & "' OR Nummer='" & Replace(PreisspiegelNummer, "'", "''") & "') AND PosAusProjekt='" & Replace(AuftragNr, "'", "''") & "' AND AuftragTabelle='" & evrovanProjektauftrag.AB_GetPositionenSource(AuftragStatus) & "'")
        If objDSU.Tables(0).Rows.Count > 0 Then
            ' The positions are loaded once and reused for every head.
            objDSP = evrovanProjektauftrag.OpenDataset(objCon, evrovanProjektauftrag.AB_GetPositionenSourceSQL(AuftragNr, AuftragStatus, SonstKey, MehrereAngeboteMöglich, "*"))
            ' For Each reads the heads' row collection once at the start, so reassigning objDSU to
            ' subpositions inside the loop does not change which heads are walked.
            For Each objDRU As DataRow In objDSU.Tables(0).Rows
                objCmdDelPP.Parameters("@KopfNummer").Value = objDRU.Item("Nummer")
                objCmdDelPP.ExecuteNonQuery()
                objCmdDelE.Parameters("@KopfNummer").Value = objDRU.Item("Nummer")
                objCmdDelE.ExecuteNonQuery()
                objCmdAdd.Parameters("@KopfNummer").Value = objDRU.Item("Nummer")

                ' The running number restarts at 1 per head and grows only when a row is actually
                ' inserted. Sort is this number times 1000.
                j = 1
                dblPaketMenge = 1
                objCollLfdNr = New Collection

                ' Holds the type and flags of the current position. SetKennung must run before any
                ' of its tests are read.
                objAVIF = New clsPositionCheck
                For Each objDRPos In objDSP.Tables(0).Rows
                    objAVIF.SetKennung(objDRPos.Item("Zeilentyp"), objDRPos.Item("Kennung"))
                    ' Alternative, eventual and ignored positions are skipped unless the matching
                    ' flag allows them. Skipped rows also leave the package quantity untouched.
                    If (AlternativÜbernehmen OrElse Not objAVIF.Alternativ()) _
                        AndAlso (EventualÜbernehmen OrElse Not objAVIF.Eventual()) _
                        AndAlso (IgnorierteÜbernehmen OrElse Not objAVIF.Ignorieren()) Then
                        ' With subpositions taken over, the position itself gets no element. Each
                        ' subposition gets its own element, keyed by the position's LfdZaehler and
                        ' the subposition's LfdNummer.
                        If objDRPos.Item("HatUnterPos") And UnterPosÜbernehmen Then
                            objDSU = evrovanProjektauftrag.OpenDataset(objCon, evrovanProjektauftrag.AB_GetUnterPositionenSourceSQL(AuftragNr, SonstKey, AuftragStatus, objDRPos.Item("LfdZaehler")))
                            'Alle UnterPos
                            For Each objDRUPos In objDSU.Tables(0).Rows
                                UnterPositionInPreisspiegelÜbernehmen(objCmdAdd, objDRPos, objDRUPos, dblPaketMenge, objAVIF, j, dblMWSTFaktor)
                                objCollLfdNr.Add(objCmdAdd.Parameters("@LaufendeNummer").Value, "K" & objDRPos.Item("LfdZaehler") & ";" & objDRUPos.Item("LfdNummer"))
                                objCmdAdd.ExecuteNonQuery()
                                j += 1
                            Next objDRUPos
                        Else
                            PositionInPreisspiegelÜbernehmen(objCmdAdd, objDRPos, dblPaketMenge, objAVIF, j, dblMWSTFaktor, PaketeAuflösen)

                            ' When packages are kept whole, the package start only records the
                            ' current running number under its own key and inserts nothing. Rows
                            ' inside the package are neither recorded nor inserted. The package
                            ' end inserts one row under that same number, using the values its own
                            ' helper call left, so old bidder prices for the start position land
                            ' on that row.
                            If (objAVIF.InPaket And (Not PaketeAuflösen)) Then
                                If objAVIF.PaketAnfang() Then
                                    objCollLfdNr.Add(objCmdAdd.Parameters("@LaufendeNummer").Value, "K" & objDRPos.Item("LfdZaehler") & ";0")
                                ElseIf objAVIF.PaketEnde Then
                                    objCmdAdd.ExecuteNonQuery()
                                    j += 1
                                End If
                            Else
                                ' Ordinary positions, and all positions when packages are
                                ' dissolved, get one row each under key "K{LfdZaehler};0".
                                objCollLfdNr.Add(objCmdAdd.Parameters("@LaufendeNummer").Value, "K" & objDRPos.Item("LfdZaehler") & ";0")
                                objCmdAdd.ExecuteNonQuery()
                                j += 1
                            End If
                        End If
                        ' This is set after the start row has been handled, so the start row
                        ' itself is not multiplied by its own quantity. For example, a package of
                        ' Menge 3 whose dissolved member has Menge 2 gives Stueck 6.
                        If objAVIF.PaketAnfang Then
                            dblPaketMenge = objDRPos.Item("Menge")
                        ElseIf objAVIF.PaketEnde Then
                            dblPaketMenge = 1
                        End If
                    End If
                Next objDRPos
                '* Gesamtsumme
                InitCommand(objCmdAdd)
                ' InitCommand has just cleared every parameter to an empty string or 0, so the
                ' total row carries none of the last position's values.
                objCmdAdd.Parameters("@KopfNummer").Value = objDRU.Item("Nummer")
                ' The total row takes running number 999999 and Sort 999999999 so it sorts after
                ' every position. It is not put in objCollLfdNr, so no old bidder value is
                ' restored onto it.
                objCmdAdd.Parameters("@LaufendeNummer").Value = 999999
                objCmdAdd.Parameters("@ZeilenTyp").Value = 110S
                objCmdAdd.Parameters("@Sort").Value = 999999999
                objCmdAdd.Parameters("@Stueck").Value = 1
                objCmdAdd.Parameters("@Vk1").Value = 0
                objCmdAdd.Parameters("@PositionsNummer").Value = "Gesamtsumme"
                objCmdAdd.Parameters("@Text1").Value = "Gesamtsumme netto"

                objCmdAdd.ExecuteNonQuery()


                ' The command is reused for every head, and the update below adds more parameters.
                ' Clearing first leaves only @KopfNummer and stops the names from being added
                ' twice on the next head.
                objCmdUpdBP.Parameters.Clear()
                objCmdUpdBP.Parameters.Add("@KopfNummer", SqlDbType.VarChar, 10).Value = objDRU.Item("Nummer")
                ' Creates a row with Preis 0 for every bidder of the head and every element,
                ' including the total row, and copies the element's Stueck.
                objCmdUpdBP.CommandText = "INSERT INTO PreisSpiegelBieterPreise(Kopfnummer,BieterNummer,LaufendeNummer,Stueck,Preis) " &
                    "SELECT PreisspiegelElemente.Kopfnummer, PreisspiegelBieter.BieterNummer,PreisspiegelElemente.LaufendeNummer,PreisspiegelElemente.Stueck,0 as Preis " &
                    "FROM PreisspiegelElemente INNER JOIN PreisspiegelBieter ON PreisspiegelElemente.KopfNummer=PreisspiegelBieter.KopfNummer WHERE PreisspiegelBieter.KopfNummer=@KopfNummer"
                objCmdUpdBP.ExecuteNonQuery()

                If BieterPreiseErhalten OrElse BieterMengeErhalten Then
                    objCmdUpdBP.CommandText = "UPDATE PreisSpiegelBieterPreise " &
                        "SET Stueck=CASE WHEN @MAkt=1 THEN @Stueck ELSE Stueck END, " &
                        "Preis=CASE WHEN @PAkt=1 THEN @Preis ELSE Preis END " &
                        "WHERE KopfNummer=@KopfNummer AND BieterNummer=@BieterNummer AND LaufendeNummer=@LaufendeNummer"
                    objCmdUpdBP.Parameters.Add("@MAkt", SqlDbType.Bit)
                    objCmdUpdBP.Parameters.Add("@PAkt", SqlDbType.Bit)
                    objCmdUpdBP.Parameters.Add("@Stueck", SqlDbType.Float)
                    objCmdUpdBP.Parameters.Add("@Preis", SqlDbType.Float)
                    objCmdUpdBP.Parameters.Add("@BieterNummer", SqlDbType.Int)
                    objCmdUpdBP.Parameters.Add("@LaufendeNummer", SqlDbType.Int)
                    objCmdUpdBP.Parameters("@MAkt").Value = BieterMengeErhalten
                    objCmdUpdBP.Parameters("@PAkt").Value = BieterPreiseErhalten
                    For Each objColl In objCollColl
                        Try

                        ' This replaces the @MAkt value set just above, for each row: the saved
                        ' quantity is written back only for rows whose Zeilentyp is 70. The string
                        ' "70" compares equal to 70S.
                        objCmdUpdBP.Parameters("@MAkt").Value = objColl.Item("Zeilentyp") = 70S
                        ' If a saved row's key was not recorded for this head, the Collection
                        ' lookup throws, and the Try passes that row over.
                        objCmdUpdBP.Parameters("@LaufendeNummer").Value = objCollLfdNr("K" & objColl.Item("PosAusProjekt") & ";" & objColl.Item("UnterPosAusProjekt"))
                        objCmdUpdBP.Parameters("@BieterNummer").Value = objColl.Item("BieterNummer")
                        objCmdUpdBP.Parameters("@Stueck").Value = objColl.Item("Stueck")
                        objCmdUpdBP.Parameters("@Preis").Value = objColl.Item("Preis")
                        objCmdUpdBP.ExecuteNonQuery()
                        Catch ex As Exception

                        End Try
                    Next objColl

                End If
            Next objDRU
        End If
    End Sub
    Public Shared Sub CopyPosition(ByVal objCon As SqlConnection, ByVal QuellAuftragNr As String, ByVal QuellSonstKey As String, ByVal QuellAuftragStatus As Integer, ByVal QuellLfdZaehler As Integer, ByVal ZielAuftragNr As String, ByVal ZielSonstKey As String, ByVal ZielAuftragStatus As Integer, ByVal EinfügenNachLfdNummer As String)

    End Sub


    ''' <summary>
    ''' Resets each parameter by type: VarChar and Text get an empty string, all others get 0.
    ''' </summary>
    Private Shared Sub InitCommand(ByVal objCmd As SqlCommand)


        Dim i As Short
        With objCmd
            For i = 0 To CShort(.Parameters.Count - 1)
                If .Parameters(i).SqlDbType = SqlDbType.VarChar OrElse .Parameters(i).SqlDbType = SqlDbType.Text Then

                    .Parameters(i).Value = ""
                Else
                    .Parameters(i).Value = 0
                End If
            Next i
        End With
    End Sub

    ''' <summary>
    ''' Fills the insert parameters for one position. Ek, Vk1, Vk2 and Stueck are decided by the row
    ''' type. The row number and Sort come from intLfdNr, and PreisPer and ArtikelIdent come from an
    ''' article lookup.
    ''' </summary>
    Private Shared Sub PositionInPreisspiegelÜbernehmen(ByVal objCmdAdd As SqlCommand, ByVal objPos As DataRow, ByVal dblPaketMenge As Double, ByVal objAVIF As clsPositionCheck, ByVal intLfdNr As Integer, ByVal dblMWSTFaktor As Double, ByVal PaketeAuflösen As Boolean)
        Dim objDS As DataSet
        Dim dblLohnpreis As Double
        Dim dblLohnbetrag As Double
        Dim dblEK As Double = 0
        Dim dblVK As Double = 0

        If (Not (objAVIF.InPaket AndAlso (Not PaketeAuflösen))) OrElse objAVIF.PaketAnfang Then
            objCmdAdd.Parameters("@Ek").Value = 0
            objCmdAdd.Parameters("@Vk1").Value = 0
            objCmdAdd.Parameters("@Vk2").Value = 0
            objCmdAdd.Parameters("@Stueck").Value = 0
        ElseIf objAVIF.InPaket Then
            ' dblPaketMenge is a ByVal copy, so this only makes rows inside a whole package use
            ' quantity 1; the caller's value does not change.
            If Not PaketeAuflösen Then dblPaketMenge = 1
        End If
        If Not objAVIF.ZeilenTyp_Stundenlohn Then
            ' The material part is EP × Multi passed through SetNachkomma, plus the surcharge
            ' percentage. For example, EP 10, Multi 1.5 and ProzentZuAbschlag 10 give 15, then
            ' 16.5 before the outer SetNachkomma. For hourly-wage rows this part stays 0.
            dblEK = evrovanProjektauftrag.SetNachkomma(evrovanProjektauftrag.SetNachkomma(objPos.Item("EP") * objPos.Item("Multi"), 2) * (1 + (NZ(objPos.Item("ProzentZuAbschlag"), 0) / 100)), 2)
        End If
        ' LohnMinuten and PreisProLohnMinute are not passed through NZ here, unlike StundenBetrag
        ' and the surcharge.
        dblLohnpreis = objPos.Item("LohnMinuten") * objPos.Item("PreisProLohnMinute")
        dblLohnbetrag = evrovanProjektauftrag.SetNachkomma((NZ(objPos.Item("StundenBetrag"), 0) + dblLohnpreis) * (1 + (NZ(objPos.Item("ProzentZuAbschlag"), 0) / 100)), 2)
        ' For row type 60, the material amount, surcharge included, is added a second time on the
        ' labour side.
        If (objPos.Item("ZeilenTyp") = 60S) Then
            dblLohnbetrag += evrovanProjektauftrag.SetNachkomma(evrovanProjektauftrag.SetNachkomma(objPos.Item("EP") * objPos.Item("Multi"), 2) * (1 + (NZ(objPos.Item("ProzentZuAbschlag"), 0) / 100)), 2)
        End If
        dblVK = dblLohnbetrag + dblEK
        ' The gross price is the net price times the factor, e.g. 42.9 × 1.19 = 51.051.
        Dim dblVKBrutto As Double = dblVK * dblMWSTFaktor

        objCmdAdd.Parameters("@PreisPer").Value = 1
        objCmdAdd.Parameters("@LaufendeNummer").Value = intLfdNr
        objCmdAdd.Parameters("@MatchCode").Value = objPos.Item("Matchcode").ToString
        objCmdAdd.Parameters("@ArtikelNummer").Value = objPos.Item("ArtikelNummer").ToString
        objCmdAdd.Parameters("@HKZ").Value = objPos.Item("HKZ").ToString
        ' Sort leaves a gap of 1000 between rows. VonPos and BisPos use the same × 1000 scale.
        objCmdAdd.Parameters("@Sort").Value = intLfdNr * 1000
        objCmdAdd.Parameters("@PosAusProjekt").Value = objPos.Item("LfdZaehler")
        objCmdAdd.Parameters("@UnterPosAusProjekt").Value = 0
        objCmdAdd.Parameters("@ZeilenTyp").Value = objPos.Item("Zeilentyp")
        objCmdAdd.Parameters("@PositionsNummer").Value = objPos.Item("OZ").ToString

        objCmdAdd.Parameters("@Kennung").Value = objPos.Item("Kennung")

        objCmdAdd.Parameters("@VonPos").Value = 0
        objCmdAdd.Parameters("@BisPos").Value = 0
        ' Priced row types get the computed net and gross prices. The quantity is the position's
        ' Menge times the package quantity.
        If objAVIF.ZeilenTyp_Position OrElse objAVIF.ZeilenTyp_Sonderleistung OrElse
            objAVIF.ZeilenTyp_Stundenlohn Then
            objCmdAdd.Parameters("@Ek").Value = objPos.Item("EP")
            objCmdAdd.Parameters("@Vk1").Value = dblVK
            objCmdAdd.Parameters("@Vk2").Value = dblVKBrutto
            objCmdAdd.Parameters("@Stueck").Value = (objPos.Item("Menge") * dblPaketMenge)
        ElseIf objAVIF.ZeilenTyp_Zuschlag OrElse
            objAVIF.ZeilenTyp_Zwischensumme Then
            ' Surcharge and subtotal rows take EP directly as the net price, and their
            ' VonLfdNr/BisLfdNr range is scaled by 1000.
            objCmdAdd.Parameters("@Ek").Value = objPos.Item("EP")
            objCmdAdd.Parameters("@Vk1").Value = objPos.Item("EP")
            objCmdAdd.Parameters("@Vk2").Value = (objPos.Item("EP") * dblMWSTFaktor)
            objCmdAdd.Parameters("@Stueck").Value = (objPos.Item("Menge") * dblPaketMenge)

            objCmdAdd.Parameters("@VonPos").Value = (objPos.Item("VonLfdNr") * 1000)
            objCmdAdd.Parameters("@BisPos").Value = (objPos.Item("BisLfdNr") * 1000)
        Else
            ' All other row types get zero prices and zero quantity.
            objCmdAdd.Parameters("@Ek").Value = 0
            objCmdAdd.Parameters("@Vk1").Value = 0
            objCmdAdd.Parameters("@Vk2").Value = 0
            objCmdAdd.Parameters("@Stueck").Value = 0
        End If

        objCmdAdd.Parameters("@Artikelident").Value = 0
        ' The article lookup runs only when both HKZ and BestellNummer are non-blank. The first
        ' matching article supplies PreisPer and ArtikelIdent; otherwise they stay 1 and 0.
        If (Trim(objPos.Item("HKZ").ToString) <> "") AndAlso (Trim(objPos.Item("BestellNummer").ToString) <> "") Then
            objDS = evrovanProjektauftrag.OpenDataset(objCmdAdd.Connection, "SELECT Nummer,PreisPer FROM Artikel WHERE HKZ='" & Replace(objPos.Item("HKZ").ToString, "'", "''") & "' AND BestellNr='" & Replace(objPos.Item("BestellNummer").ToString, "'", "''") & "'")
            If objDS.Tables(0).Rows.Count > 0 Then
                objCmdAdd.Parameters("@PreisPer").Value = objDS.Tables(0).Rows(0).Item("PreisPer")
                objCmdAdd.Parameters("@ArtikelIdent").Value = objDS.Tables(0).Rows(0).Item("Nummer")
            End If
        End If
        objCmdAdd.Parameters("@BestellNummer").Value = objPos.Item("BestellNummer").ToString

        objCmdAdd.Parameters("@Text1").Value = objPos.Item("Kurz1").ToString
        objCmdAdd.Parameters("@Text2").Value = objPos.Item("Kurz2").ToString
        objCmdAdd.Parameters("@Text3").Value = objPos.Item("Kurz3").ToString

        objCmdAdd.Parameters("@Langtext").Value = objPos.Item("Langtext").ToString

        objCmdAdd.Parameters("@MengenEinheit").Value = objPos.Item("Einheit").ToString

        objCmdAdd.Parameters("@Bezeichnung").Value = ""

        objCmdAdd.Parameters("@Multi").Value = objPos.Item("Multi")
        objCmdAdd.Parameters("@Rabatt").Value = 0
        objCmdAdd.Parameters("@LohnMinuten").Value = objPos.Item("Lohnminuten")
        objCmdAdd.Parameters("@Kennziffer").Value = ""
        objCmdAdd.Parameters("@Mwst").Value = ""

        objCmdAdd.Parameters("@RefNummer").Value = 0

    End Sub
    ''' <summary>
    ''' Returns DefaultWert for a database NULL, and otherwise the value converted with CDbl.
    ''' </summary>
    Private Shared Function NZ(ByVal W As Object, ByVal DefaultWert As Double) As Double
        If IsDBNull(W) Then
            Return DefaultWert
        Else
            Return CDbl(W)
        End If
    End Function
    ''' <summary>
    ''' Fills the insert parameters for one subposition of objPos. The type tests on objAVIF reflect
    ''' the parent position, because SetKennung was given the parent's values. The type-60 test and
    ''' the article data use the subposition itself.
    ''' </summary>
    Private Shared Sub UnterPositionInPreisspiegelÜbernehmen(ByVal objCmdAdd As SqlCommand, ByVal objPos As DataRow, ByVal objUPos As DataRow, ByVal dblPaketMenge As Double, ByVal objAVIF As clsPositionCheck, ByRef intLfdNr As Integer, ByVal dblMWSTFaktor As Double)
        Dim objDS As DataSet
        Dim dblLohnpreis As Double
        Dim dblLohnbetrag As Double
        Dim dblEK As Double = 0
        Dim dblVK As Double = 0

        objCmdAdd.Parameters("@LaufendeNummer").Value = intLfdNr
        objCmdAdd.Parameters("@PreisPer").Value = 1
        objCmdAdd.Parameters("@Sort").Value = intLfdNr * 1000

        objCmdAdd.Parameters("@PositionsNummer").Value = objPos.Item("OZ").ToString

        objCmdAdd.Parameters("@MatchCode").Value = objUPos.Item("Matchcode").ToString
        objCmdAdd.Parameters("@ArtikelNummer").Value = objUPos.Item("ArtikelNummer").ToString
        objCmdAdd.Parameters("@HKZ").Value = objUPos.Item("HKZ").ToString
        objCmdAdd.Parameters("@PosAusProjekt").Value = objPos.Item("LfdZaehler")
        objCmdAdd.Parameters("@UnterPosAusProjekt").Value = objUPos.Item("LfdNummer")
        objCmdAdd.Parameters("@ZeilenTyp").Value = objUPos.Item("Zeilentyp")

        ' Kennung, and further down Multi and LohnMinuten, are taken from the parent position, not
        ' from the subposition.
        objCmdAdd.Parameters("@Kennung").Value = objPos.Item("Kennung")

        objCmdAdd.Parameters("@VonPos").Value = 0
        objCmdAdd.Parameters("@BisPos").Value = 0
        ' Unlike positions, the subposition's EP × Multi gets no surcharge percentage.
        If Not objAVIF.ZeilenTyp_Stundenlohn Then
            dblEK = evrovanProjektauftrag.SetNachkomma(objUPos.Item("EP") * objUPos.Item("Multi"), 2)
        End If

        ' Ek, Vk1, Vk2 and Stueck are set only when the parent is a priced row type.
        If objAVIF.ZeilenTyp_Position OrElse objAVIF.ZeilenTyp_Sonderleistung OrElse
            objAVIF.ZeilenTyp_Stundenlohn Then
            ' NZ lets missing labour minutes or minute price count as 0.
            dblLohnpreis = NZ(objUPos.Item("LohnMinuten"), 0) * NZ(objUPos.Item("PreisProLohnMinute"), 0)
            dblLohnbetrag = evrovanProjektauftrag.SetNachkomma(dblLohnpreis, 2)
            If (objUPos.Item("ZeilenTyp") = 60S) Then
                dblLohnbetrag += evrovanProjektauftrag.SetNachkomma(objUPos.Item("EP") * objUPos.Item("Multi"), 2)
            End If
            objCmdAdd.Parameters("@Ek").Value = objUPos.Item("EP")
            objCmdAdd.Parameters("@Vk1").Value = (dblEK + evrovanProjektauftrag.SetNachkomma(dblLohnbetrag, 2))
            objCmdAdd.Parameters("@Vk2").Value = ((dblEK + evrovanProjektauftrag.SetNachkomma(dblLohnbetrag, 2)) * dblMWSTFaktor)

            ' Stueck multiplies three quantities, e.g. a parent Menge of 2, package quantity 1 and
            ' subposition Menge 3 give 6.
            objCmdAdd.Parameters("@Stueck").Value = objPos.Item("Menge") * dblPaketMenge * objUPos.Item("Menge")
        End If

        objCmdAdd.Parameters("@Artikelident").Value = 0
        If (Trim(objUPos.Item("HKZ").ToString) <> "") AndAlso (Trim(objUPos.Item("BestellNummer").ToString) <> "") Then
            objDS = evrovanProjektauftrag.OpenDataset(objCmdAdd.Connection, "SELECT Nummer,PreisPer FROM Artikel WHERE HKZ='" & Replace(objUPos.Item("HKZ").ToString, "'", "''") & "' AND BestellNr='" & Replace(objUPos.Item("BestellNummer").ToString, "'", "''") & "'")
            If objDS.Tables(0).Rows.Count > 0 Then
                objCmdAdd.Parameters("@PreisPer").Value = objDS.Tables(0).Rows(0).Item("PreisPer")
                objCmdAdd.Parameters("@ArtikelIdent").Value = objDS.Tables(0).Rows(0).Item("Nummer")
            End If
        End If
        objCmdAdd.Parameters("@BestellNummer").Value = objUPos.Item("BestellNummer").ToString

        Dim j As Short
        Dim l As String

        ' The one short text is wrapped to 70 characters, the size of the Text columns, and split
        ' into Text1 to Text3. Any fourth or later line is dropped, and missing lines become empty
        ' strings.
        l = objUPos.Item("Kurz").ToString
        l = FlattenString(l, 70)
        For j = 1 To 3
            objCmdAdd.Parameters("@Text" & j).Value = CutBeforeChar(l, vbCrLf)
        Next j

        objCmdAdd.Parameters("@Langtext").Value = objUPos.Item("Langtext").ToString

        objCmdAdd.Parameters("@MengenEinheit").Value = objUPos.Item("Einheit").ToString

        objCmdAdd.Parameters("@Bezeichnung").Value = ""

        objCmdAdd.Parameters("@Multi").Value = objPos.Item("Multi")
        objCmdAdd.Parameters("@Rabatt").Value = 0
        objCmdAdd.Parameters("@LohnMinuten").Value = objPos.Item("Lohnminuten")
        objCmdAdd.Parameters("@Kennziffer").Value = ""
        objCmdAdd.Parameters("@Mwst").Value = ""

        objCmdAdd.Parameters("@RefNummer").Value = 0

    End Sub

    ''' <summary>
    ''' Breaks text into lines of at most LineLen characters joined by Trennzeichen, and returns ""
    ''' for empty input. With LineLen 10, "abc defghijkl mn" becomes "abc", "defghijkl" and "mn".
    ''' </summary>
    Private Shared Function FlattenString(ByVal strLine As String, ByVal LineLen As Integer, Optional ByVal Trennzeichen As String = vbCrLf) As String
        Dim str As String
        Dim i As Integer
        Dim l As Long

        str = strLine
        FlattenString = ""

        l = LineLen + Len(Trennzeichen)
        Do While str <> ""
            If Len(str) > LineLen Then
                ' If a separator already starts within the first LineLen characters, the text up
                ' to and including it is kept as one line.
                If InStr(str, Trennzeichen) > 0 And InStr(str, Trennzeichen) <= LineLen Then
                    FlattenString = FlattenString & Left(str, InStr(str, Trennzeichen) + Len(Trennzeichen) - 1)
                    str = Mid(str, InStr(str, Trennzeichen) + Len(Trennzeichen), 99999999)
                Else
                    ' Searches backwards for a space from LineLen+1 down to 2. A space at
                    ' LineLen+1 still leaves a full-length line, and the break space itself is
                    ' dropped.
                    For i = LineLen + 1 To 2 Step -1
                        If Mid(str, i, 1) = " " Then
                            FlattenString = FlattenString & Left(str, i - 1) & Trennzeichen
                            str = Mid(str, i + 1, 99999999)
                            Exit For
                        End If
                    Next i
                    ' The loop ends with i = 1 only when no space was found, in which case the
                    ' line is cut hard at LineLen.
                    If i = 1 Then
                        FlattenString = FlattenString & Left(str, LineLen) & Trennzeichen
                        str = Mid(str, LineLen + 1, 99999999)
                    End If
                End If
            Else
                FlattenString = FlattenString & str & Trennzeichen
                str = ""
            End If
        Loop
        ' Removes the separator added after the last line.
        If FlattenString <> "" Then
            FlattenString = Left(FlattenString, Len(FlattenString) - Len(Trennzeichen))
        Else
            FlattenString = ""
        End If
    End Function
    ''' <summary>
    ''' Returns the text before the first ch and removes that text and ch from s, which is passed
    ''' ByRef. Repeated calls therefore yield the lines one after another. With no ch left, it
    ''' returns the rest and empties s, so later calls return "".
    ''' </summary>
    Private Shared Function CutBeforeChar(ByRef s As String, ByVal ch As String) As String
        Dim i As Integer
        i = InStr(s, ch)

        If i = 0 Then
            CutBeforeChar = s
            s = ""
        Else
            CutBeforeChar = Mid(s, 1, i - 1)
            ' The remainder is limited to 30000 characters by Mid's length argument.
            s = Mid(s, i + Len(ch), 30000)
        End If
    End Function
End Class
