' Builds and decodes position marks (bit sums and their letter codes) and maps document statuses
' to status names. It also maps statuses to the position, sub-position, remark, file-link and
' RALDEREL tables, and assembles the SQL strings that read those tables. Several builders first
' fold the status with GetStatusFürUnterpos and pick the table with the matching Source function.
' Only delivery notes, instalment invoices and credit notes (50, 60, 80) add a per-document key,
' either SonstKey or a number column. Queries run through OpenDataset on the caller's connection,
' with text values quoted by SqlText. The file also holds print-text and print-date lookups,
' labour-cost arithmetic, hierarchy-level comparisons and price checks on a position row.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports System.Math

Partial Public Class evrovanProjektauftrag

    ''' <summary>
    ''' Returns a fresh array on each call. The one-letter entries are the single bits: E 1, O 2, B
    ''' 4, V 8, A 16, P 32, L 64, I 128, D 256, F 512, K 1024, W 4096, X 8192, G 16384. Longer
    ''' entries carry the sum of their letters, e.g. BV is 4+8=12. Lookups match an exact number and
    ''' take the first hit in array order, so only combinations listed here can be named. The order
    ''' of the one-letter entries fixes the letter order that KennungStringAufbauenGeerbte produces.
    ''' </summary>
    Public Shared Function PositionsKennungen() As Array
        Dim retAry() As clsPositionsKennung = { _
        New clsPositionsKennung(0, ""), _
        New clsPositionsKennung(1, "E", "Paket Ende"), _
        New clsPositionsKennung(4, "B", "Paket Anfang"), _
        New clsPositionsKennung(16, "A", "Alternativ"), _
        New clsPositionsKennung(8, "V", "Eventual"), _
        New clsPositionsKennung(128, "I", "Ignorieren"), _
        New clsPositionsKennung(32, "P", "Pauschal"), _
        New clsPositionsKennung(64, "L", "Langtext"), _
        New clsPositionsKennung(1024, "K", "Ohne Berechnung", True), _
        New clsPositionsKennung(4096, "W", "Kulanz", True), _
        New clsPositionsKennung(8192, "X", "Garantie", True), _
        New clsPositionsKennung(16384, "G", "Gewährleistung", True), _
        New clsPositionsKennung(256, "D", "Einzelpreise"), _
        New clsPositionsKennung(512, "F", "Fixpreis", True), _
        New clsPositionsKennung(2, "O", "ohne Einzelartikel"), _
        New clsPositionsKennung(6, "BO"), _
        New clsPositionsKennung(12, "BV"), _
        New clsPositionsKennung(14, "BVO"), _
        New clsPositionsKennung(20, "BA"), _
        New clsPositionsKennung(22, "BAO"), _
        New clsPositionsKennung(40, "VP"), _
        New clsPositionsKennung(48, "AP"), _
        New clsPositionsKennung(65, "EL"), _
        New clsPositionsKennung(68, "BL"), _
        New clsPositionsKennung(70, "BOL"), _
        New clsPositionsKennung(72, "VL"), _
        New clsPositionsKennung(76, "BVL"), _
        New clsPositionsKennung(78, "BOVL"), _
        New clsPositionsKennung(80, "AL"), _
        New clsPositionsKennung(84, "BAL"), _
        New clsPositionsKennung(86, "BOAL"), _
        New clsPositionsKennung(104, "VLP"), _
        New clsPositionsKennung(112, "ALP"), _
        New clsPositionsKennung(129, "IE"), _
        New clsPositionsKennung(132, "BI"), _
        New clsPositionsKennung(134, "IBO"), _
        New clsPositionsKennung(136, "IV"), _
        New clsPositionsKennung(140, "IBV"), _
        New clsPositionsKennung(144, "IA"), _
        New clsPositionsKennung(148, "IBA"), _
        New clsPositionsKennung(150, "IBOA"), _
        New clsPositionsKennung(160, "IP"), _
        New clsPositionsKennung(168, "IVP"), _
        New clsPositionsKennung(176, "IAP"), _
        New clsPositionsKennung(192, "IL"), _
        New clsPositionsKennung(193, "IEL"), _
        New clsPositionsKennung(196, "IBL"), _
        New clsPositionsKennung(198, "IBLO"), _
        New clsPositionsKennung(200, "IVL"), _
        New clsPositionsKennung(204, "IBVL"), _
        New clsPositionsKennung(206, "IBOVL"), _
        New clsPositionsKennung(208, "IAL"), _
        New clsPositionsKennung(212, "IBAL"), _
        New clsPositionsKennung(214, "IBOAL"), _
        New clsPositionsKennung(224, "ILP"), _
        New clsPositionsKennung(232, "IVLP"), _
        New clsPositionsKennung(240, "IALP"), _
        New clsPositionsKennung(260, "BD"), _
        New clsPositionsKennung(268, "BVD"), _
        New clsPositionsKennung(332, "BVLD"), _
        New clsPositionsKennung(276, "BAD"), _
        New clsPositionsKennung(388, "BID"), _
        New clsPositionsKennung(324, "BLD"), _
        New clsPositionsKennung(340, "BALD"), _
        New clsPositionsKennung(388, "BID"), _
        New clsPositionsKennung(396, "BIVD"), _
        New clsPositionsKennung(404, "BIAD"), _
        New clsPositionsKennung(452, "BILD"), _
        New clsPositionsKennung(460, "BIVLD"), _
        New clsPositionsKennung(468, "BAILD"), _
        New clsPositionsKennung(96, "PL"), _
        New clsPositionsKennung(608, "PLF"), _
        New clsPositionsKennung(672, "IPF"), _
        New clsPositionsKennung(648, "IVF"), _
        New clsPositionsKennung(544, "PF"), _
        New clsPositionsKennung(640, "IF"), _
        New clsPositionsKennung(520, "VF"), _
        New clsPositionsKennung(528, "AF"), _
        New clsPositionsKennung(704, "ILF"), _
        New clsPositionsKennung(584, "VLF"), _
        New clsPositionsKennung(592, "ALF"), _
        New clsPositionsKennung(616, "VPLF"), _
        New clsPositionsKennung(736, "ILPF"), _
        New clsPositionsKennung(624, "ALPF"), _
        New clsPositionsKennung(516, "BF"), _
        New clsPositionsKennung(772, "BDF"), _
        New clsPositionsKennung(518, "BOF"), _
        New clsPositionsKennung(526, "BVOF"), _
        New clsPositionsKennung(534, "BAOF"), _
        New clsPositionsKennung(524, "BVF"), _
        New clsPositionsKennung(532, "BAF"), _
        New clsPositionsKennung(580, "BLF"), _
        New clsPositionsKennung(836, "BLDF"), _
        New clsPositionsKennung(582, "BOLF"), _
        New clsPositionsKennung(590, "BVOLF"), _
        New clsPositionsKennung(598, "BAOLF"), _
        New clsPositionsKennung(588, "BVLF"), _
        New clsPositionsKennung(596, "BALF"), _
        New clsPositionsKennung(708, "BILF"), _
        New clsPositionsKennung(964, "BILDF"), _
        New clsPositionsKennung(710, "BIOLF"), _
        New clsPositionsKennung(718, "BIVOLF"), _
        New clsPositionsKennung(726, "BIAOLF"), _
        New clsPositionsKennung(716, "BIVLF"), _
        New clsPositionsKennung(724, "BIALF"), _
        New clsPositionsKennung(513, "EF"), _
        New clsPositionsKennung(521, "EVF"), _
        New clsPositionsKennung(529, "EAF"), _
        New clsPositionsKennung(577, "ELF"), _
        New clsPositionsKennung(585, "EVLF"), _
        New clsPositionsKennung(593, "EALF"), _
        New clsPositionsKennung(705, "EILF"), _
        New clsPositionsKennung(713, "EIVLF"), _
        New clsPositionsKennung(721, "EIALF"), _
        New clsPositionsKennung(1028, "BK"), _
        New clsPositionsKennung(1284, "BKD"), _
        New clsPositionsKennung(1030, "BKO"), _
        New clsPositionsKennung(1092, "BKL"), _
        New clsPositionsKennung(1348, "BKDL"), _
        New clsPositionsKennung(1094, "BKOL"), _
        New clsPositionsKennung(1025, "EK"), _
        New clsPositionsKennung(1089, "EKL"), _
        New clsPositionsKennung(1088, "KL"), _
        New clsPositionsKennung(1056, "KP"), _
        New clsPositionsKennung(1540, "BKF"), _
        New clsPositionsKennung(1796, "BKDF"), _
        New clsPositionsKennung(1030, "BKO"), _
        New clsPositionsKennung(1604, "BKLF"), _
        New clsPositionsKennung(1606, "BKOLF"), _
        New clsPositionsKennung(1537, "EKF"), _
        New clsPositionsKennung(1601, "EKLF"), _
        New clsPositionsKennung(1600, "KLF"), _
        New clsPositionsKennung(1568, "KPF"), _
        New clsPositionsKennung(576, "LF"), _
        New clsPositionsKennung(1632, "KPFL"), _
        New clsPositionsKennung(1760, "KPFLI"), _
        New clsPositionsKennung(1032, "VK"), _
        New clsPositionsKennung(1040, "AK")}
        Return retAry
    End Function

    ''' <summary>
    ''' Builds a letter code from any bit sum by testing each one-letter entry's bit in array order.
    ''' Because of this it can also name combinations that are absent from the table. Example: 4108
    ''' contains B (4), V (8) and W (4096) and gives "BVW". Bit 2048 has no one-letter entry and is
    ''' dropped.
    ''' </summary>
    Public Shared Function KennungStringAufbauenGeerbte(ByVal Kennung As Integer) As String
        Dim retAry As Array = PositionsKennungen()

        Dim retstr As String = ""
        For Each Elem As clsPositionsKennung In retAry
            ' The entry with Kennung 0 has an empty code and is skipped here. Without this length
            ' check its 0 would match every input, since x And 0 equals 0.
            If Elem.KennungString.Length = 1 Then
                If (Elem.Kennung And Kennung) = Elem.Kennung Then
                    retstr = retstr & Elem.KennungString
                End If
            End If
        Next
        Return retstr
    End Function

    ''' <summary>
    ''' Looks up the exact table entry for the mark and writes the warranty-type bits as two-letter
    ''' suffixes instead of letters. First one of Garantie (8192), Kulanz (4096) or Gewährleistung
    ''' (16384) is removed, in that priority. The rest must equal a table number. Example: 4108
    ''' drops 4096 to 12, finds "BV" and returns "BVKu". With no exact match the result is "".
    ''' </summary>
    Public Shared Function KennungStringAufbauen(ByVal Kennung As Integer) As String
        Dim retAry As Array = PositionsKennungen()

        Dim t As clsPositionsKennung
        Dim lKennung As Integer = Kennung
        If AB_Garantie(lKennung) Then
            lKennung = lKennung - 8192
        ElseIf AB_Kulanz(Kennung) Then
            lKennung = lKennung - 4096
        ElseIf AB_Gewaehrleistung(lKennung) Then
            lKennung = lKennung - 16384
        End If
        For Each t In retAry
            If t.Kennung = lKennung Then
                If AB_Garantie(Kennung) Then
                    Return t.KennungString & "Ga"
                ElseIf AB_Kulanz(Kennung) Then
                    Return t.KennungString & "Ku"
                ElseIf AB_Gewaehrleistung(Kennung) Then
                    Return t.KennungString & "Ge"
                Else
                    Return t.KennungString
                End If
            End If
        Next
        Return ""
    End Function

    Public Shared Function AB_KennungStringCheck(ByRef KennungSt As String, ByRef Kennung As Integer) As Boolean
        ' Checks against the full table from PositionsKennungen.
        Return AB_KennungStringCheck(evrovanProjektauftrag.PositionsKennungen(), KennungSt, Kennung)
    End Function

    ''' <summary>
    ''' Validates a mark given as letters or, when the string is blank, as a number. On success it
    ''' rewrites both ByRef arguments into canonical form; on failure it sets them to "" and 0 and
    ''' returns False. Letters are summed bit by bit after the Ku/Ga/Ge suffixes have become W/X/G.
    ''' Example: "bvku" turns into "bvW", because the replacement ignores case, and so does the
    ''' Collection key lookup. That sums to 4+8+4096=4108. The 4096 is set aside, 12 matches "BV",
    ''' and the results are "BVKu" and 4108.
    ''' </summary>
    Public Shared Function AB_KennungStringCheck(ByVal objKennungen As Array, ByRef KennungSt As String, ByRef Kennung As Integer) As Boolean
        Dim KennungStringWerte As String = ""

        Dim TempKennung As Integer
        Dim i As Integer
        Dim colKennungsWert As New Collection
        Dim ArtKennung As clsPositionsKennung
        Dim Schlechtwetter As Integer
        ' With a blank string the incoming number is taken as it is and only checked and named
        ' against the table.
        If Trim(KennungSt) = "" Then
            TempKennung = Kennung
        Else
            ' Keys are single letters. U (2048) is accepted here, but no table entry contains
            ' 2048, so any code with U ends in False.
            colKennungsWert.Add(1, "E")
            colKennungsWert.Add(2, "O")
            colKennungsWert.Add(4, "B")
            colKennungsWert.Add(8, "V")
            colKennungsWert.Add(16, "A")
            colKennungsWert.Add(32, "P")
            colKennungsWert.Add(64, "L")
            colKennungsWert.Add(128, "I")
            colKennungsWert.Add(256, "D")
            colKennungsWert.Add(CShort(512), "F")
            colKennungsWert.Add(CShort(1024), "K")
            colKennungsWert.Add(CShort(2048), "U")
            colKennungsWert.Add(CShort(4096), "W")
            colKennungsWert.Add(CShort(8192), "X")
            colKennungsWert.Add(CShort(16384), "G")
            KennungStringWerte = Trim(KennungSt)
            KennungStringWerte = Replace(KennungStringWerte, "Ku", "W", 1, -1, CompareMethod.Text)
            KennungStringWerte = Replace(KennungStringWerte, "Ga", "X", 1, -1, CompareMethod.Text)
            KennungStringWerte = Replace(KennungStringWerte, "Ge", "G", 1, -1, CompareMethod.Text)

            ' Each character adds its bit, so a repeated letter counts twice: "BB" sums to 8 and
            ' comes back as "V". An unknown character makes Collection.Item throw, which is caught
            ' and reported as failure.
            For i = 1 To Len(KennungStringWerte)
                Try
                    TempKennung = TempKennung + colKennungsWert.Item(Mid(KennungStringWerte, i, 1))
                Catch Ex As Exception
                    Kennung = 0
                    KennungSt = ""
                    Return False
                End Try
            Next

        End If

        ' Only one of Kulanz, Garantie and Gewährleistung is set aside, Kulanz first. If two are
        ' set, the other one stays in the remaining sum that has to match an entry.
        Schlechtwetter = 0
        If AB_Kulanz(TempKennung) Then
            Schlechtwetter = TypEvrovanPositionKennung.Kulanz
        ElseIf AB_Garantie(TempKennung) Then
            Schlechtwetter = TypEvrovanPositionKennung.Garantie
        ElseIf AB_Gewaehrleistung(TempKennung) Then
            Schlechtwetter = TypEvrovanPositionKennung.Gewaehrleistung
        End If
        TempKennung = TempKennung - Schlechtwetter

        ' The set-aside bit is added back below, so the stored number equals the checked sum and
        ' the suffix shows which of the three bits it was.
        For Each ArtKennung In objKennungen
            If ArtKennung.Kennung = TempKennung Then
                If AB_Kulanz(Schlechtwetter) Then
                    KennungSt = ArtKennung.KennungString & "Ku"
                ElseIf AB_Garantie(Schlechtwetter) Then
                    KennungSt = ArtKennung.KennungString & "Ga"
                ElseIf AB_Gewaehrleistung(Schlechtwetter) Then
                    KennungSt = ArtKennung.KennungString & "Ge"
                Else
                    KennungSt = ArtKennung.KennungString
                End If
                'Kennung in der richtigen Reihenfolge, nicht in der durch die Parameterübergabe vorgegebenen
                Kennung = TempKennung + Schlechtwetter
                Return True
            End If
        Next

        KennungSt = ""
        Kennung = 0
        Return False
    End Function

    ''' <summary>
    ''' Maps both numbering schemes. Values 10 to 120 in steps of ten are project document kinds; 0
    ''' to 11 are Regie kinds. The shared value 10 is read as the project value "Blankett". Values
    ''' outside both give "Ausserhalb des Bereichs".
    ''' </summary>
    Public Shared Function AB_GetStringFromStatus(ByVal Konst As Integer) As String
        Select Case Konst
            Case 10
                Return "Blankett"
            Case 20
                Return "Angebot"
            Case 30
                Return "Materialbedarf"
            Case 40
                Return "Auftrag"
            Case 50
                Return "Lieferschein"
            Case 60
                Return "Abschlagrechnung"
            Case 70
                Return "Schlussrechnung"
            Case 80
                Return "Gutschrift"
            Case 90
                Return "Bestellung"
            Case 100
                Return "Regierechnung"
            Case 110
                Return "Sammelrechnung"
            Case 120
                Return "Wartungsrechnung"
            Case 0
                Return "Angebot"
            Case 1
                Return "Regierechnung"
            Case 2
                Return "Lieferschein"
            Case 3
                Return "Sammelrechnung"
            Case 4
                Return "Gutschrift"
            Case 5
                Return "Arbeitsauftrag"
            Case 6
                Return "Wartungsauftrag"
            Case 7
                Return "Wartungsrechnung"
            Case 8
                Return "Auftrag"
            Case 9
                Return "Kulanz"
            Case 11
                Return "Storno"
            Case Else
                Return "Ausserhalb des Bereichs"
        End Select
    End Function

    ''' <summary>
    ''' Adds every item of every collection, in array order, to one new Collection without keys, so
    ''' duplicate items are kept.
    ''' </summary>
    Public Shared Function VereinigeCollections(ByVal C() As Collection) As Collection
        Dim coll As Collection = New Collection
        For Each Item As Collection In C
            For Each Element As Object In Item
                coll.Add(Element, Nothing, Nothing, Nothing)
            Next
        Next
        Return coll
    End Function

    Public Shared Function GetVorhandeneVorgangsarten(ByVal objCon As SqlClient.SqlConnection,
                                                      ByVal AuftragNr As String) As Collection
        ' Gathers the document kinds found for one order in a fixed order: offer, order
        ' confirmation and final invoice, credit notes, delivery notes, instalment invoices. Each
        ' part runs its own query on objCon.
        Return VereinigeCollections(New Collection() _
            {GetVorhandeneAngebote(objCon, AuftragNr),
            GetVorhandeneAuftragUndSchlußrech(objCon, AuftragNr),
            GetVorhandeneGutschriften(objCon, AuftragNr),
            GetVorhandeneLieferscheine(objCon, AuftragNr),
            GetVorhandeneRechnungen(objCon, AuftragNr)})

    End Function

    Public Shared Function GetVorhandeneAngebote(ByVal objCon As SqlClient.SqlConnection,
                ByVal AuftragNr As String) As Collection

        Dim colVorhandeneVorgangsarten As New Collection
        Dim ds As DataSet

        ' The join with the offer position table keeps only orders that have offer positions.
        ds = OpenDataset(objCon,
                "SELECT AngebotNr " &
                "FROM Auftrag " &
                    "INNER JOIN Auftrag_Positionen_Angebot " &
                        "ON Auftrag.AuftragNr=Auftrag_Positionen_Angebot.AuftragNr " &
                "WHERE Auftrag.AuftragNr='" & SqlText(AuftragNr) & "' " &
                "GROUP BY AngebotNr")
        ' Although the query groups by AngebotNr, only the first row's number is used, so at most
        ' one offer entry is returned.
        With ds.Tables(0)
            If .Rows.Count > 0 Then
                colVorhandeneVorgangsarten.Add(New clsProjektauftragVorgangsart(
                    objCon, AuftragNr, TypAuftragStatus.StatusAngebot,
                    .Rows(0).Item("AngebotNr").ToString))
            End If
        End With
        Return colVorhandeneVorgangsarten
    End Function

    Public Shared Function GetVorhandeneAngeboteNachträgeAktiv(ByVal objCon As SqlClient.SqlConnection,
                        ByVal AuftragNr As String) As Collection

        Dim colVorhandeneVorgangsarten As New Collection
        Dim ds As DataSet

        ' The join repeats each supplement once per position, and the GROUP BY folds these rows
        ' back to one per NACHTRKZ/LfdNr pair. The result is one entry per pair, ordered by LfdNr.
        ds = OpenDataset(objCon,
                "SELECT Auftrag_Angebote.NACHTRKZ,Auftrag_Angebote.LfdNr" &
                " FROM Auftrag_Angebote" &
                        " INNER JOIN Auftrag_Positionen_Angebot" &
                            " ON Auftrag_Angebote.AuftragNr=Auftrag_Positionen_Angebot.AuftragNr" &
                " WHERE Auftrag_Angebote.AuftragNr='" & SqlText(AuftragNr) & "'" &
                " GROUP BY Auftrag_Angebote.NACHTRKZ,Auftrag_Angebote.LfdNr" &
                " ORDER BY Auftrag_Angebote.LfdNr")
        With ds.Tables(0)
            For Each Row As DataRow In .Rows
                colVorhandeneVorgangsarten.Add(New clsProjektauftragVorgangsart(objCon,
                        AuftragNr, TypAuftragStatus.StatusAngebot, Row.Item("NACHTRKZ").ToString))
            Next
        End With
        Return colVorhandeneVorgangsarten
    End Function

    Public Shared Function GetVorhandeneAuftragUndSchlußrech(ByVal objCon As SqlClient.SqlConnection,
                ByVal AuftragNr As String) As Collection

        Dim colVorhandeneVorgangsarten As New Collection
        Dim Row As DataRow
        Dim ds As DataSet

        ' The join with Auftrag_Positionen means an order without positions yields no entries
        ' here.
        ds = OpenDataset(objCon,
                "SELECT Auftrag.Anzeige_AuftragNr, Auftrag.RechnungNr" &
                " FROM Auftrag" &
                        " INNER JOIN Auftrag_Positionen" &
                            " ON Auftrag.AuftragNr=Auftrag_Positionen.AuftragNr" &
                " WHERE Auftrag.AuftragNr='" & SqlText(AuftragNr) & "'" &
                " GROUP BY Auftrag.Anzeige_AuftragNr, Auftrag.RechnungNr")
        With ds.Tables(0)
            If .Rows.Count > 0 Then
                Row = .Rows(0)
                ' The order confirmation is reported with Anzeige_AuftragNr as its number.
                colVorhandeneVorgangsarten.Add(New clsProjektauftragVorgangsart(objCon,
                        AuftragNr, TypAuftragStatus.StatusAuftragBestätigung,
                        Row.Item("Anzeige_AuftragNr").ToString))

                ' A NULL RechnungNr leaves out the final-invoice entry, so the result holds one or
                ' two entries.
                If IsDBNull(Row.Item("RechnungNr")) = False Then
                    colVorhandeneVorgangsarten.Add(New clsProjektauftragVorgangsart(objCon,
                            AuftragNr, TypAuftragStatus.StatusSchlußRechnung,
                            Row.Item("RechnungNr").ToString))
                End If
                Row = Nothing
            End If
        End With
        Return colVorhandeneVorgangsarten
    End Function

    Public Shared Function GetVorhandeneLieferscheine(ByVal objCon As SqlClient.SqlConnection,
                ByVal AuftragNr As String) As Collection

        Dim colVorhandeneVorgangsarten As New Collection
        Dim ds As DataSet
        Dim Row As DataRow

        ' One entry per delivery-note row of the order, each with StatusLieferschein.
        ds = OpenDataset(objCon,
                "SELECT LieferscheinNr" &
                " FROM Auftrag_Lieferschein" &
                " WHERE Lieferschein_AuftragNr='" & SqlText(AuftragNr) & "'")
        With ds.Tables(0)
            For Each Row In .Rows
                colVorhandeneVorgangsarten.Add(New clsProjektauftragVorgangsart(objCon,
                        AuftragNr, TypAuftragStatus.StatusLieferschein,
                        Row.Item("LieferscheinNr").ToString))
            Next
        End With
        Return colVorhandeneVorgangsarten
    End Function

    Public Shared Function GetVorhandeneRechnungen(ByVal objCon As SqlClient.SqlConnection,
                ByVal AuftragNr As String) As Collection

        Dim colVorhandeneVorgangsarten As New Collection
        Dim Row As DataRow
        Dim ds As DataSet

        ' Each row of Auftrag_Rechnungen is reported as an instalment invoice. The final invoice
        ' comes from GetVorhandeneAuftragUndSchlußrech instead.
        ds = OpenDataset(objCon,
                "SELECT RechnungNr" &
                " FROM Auftrag_Rechnungen" &
                " WHERE Rechnung_AuftragNr='" & SqlText(AuftragNr) & "'")
        With ds.Tables(0)
            For Each Row In .Rows
                colVorhandeneVorgangsarten.Add(New clsProjektauftragVorgangsart(objCon,
                        AuftragNr, TypAuftragStatus.StatusAbschlagRechnung,
                        Row.Item("RechnungNr").ToString))
            Next
        End With
        Return colVorhandeneVorgangsarten
    End Function

    Public Shared Function GetVorhandeneGutschriften(ByVal objCon As SqlClient.SqlConnection,
                ByVal AuftragNr As String) As Collection

        Dim colVorhandeneVorgangsarten As New Collection
        Dim Row As DataRow
        Dim ds As DataSet

        ' One entry per credit-note row of the order, each with StatusGutschrift.
        ds = OpenDataset(objCon,
                "SELECT GutschriftNr" &
                " FROM Auftrag_Gutschriften" &
                " WHERE Gutschrift_AuftragNr='" & SqlText(AuftragNr) & "'")
        With ds.Tables(0)
            For Each Row In .Rows
                colVorhandeneVorgangsarten.Add(New clsProjektauftragVorgangsart(objCon,
                        AuftragNr, TypAuftragStatus.StatusGutschrift,
                        Row.Item("GutschriftNr").ToString))
            Next
        End With
        Return colVorhandeneVorgangsarten
    End Function

    ''' <summary>
    ''' Ermittelt Vor- und Schlusstext sowie Zahlungstext.
    ''' Liefert True, falls eine Zeile für den Status gefunden wurde.
    ''' </summary>
    ''' <param name="SonstKey">ist für Lieferscheinnummer, Rechnungsnummer bzw. Gutschriftsnummer mitzugeben</param>
    ''' <param name="MehrereAngeboteMöglich">Angebotsnachträge</param>
    ''' <returns>Hinweis ob Text vorhanden</returns>
    Public Shared Function AB_GetDruckTexte(ByVal objCon As SqlClient.SqlConnection, _
                        ByRef VorText As String, ByRef SchlussText As String, _
                        ByRef ZahlText As String, _
                        ByVal AuftragNr As String, ByVal Status As Integer, _
                        Optional ByVal SonstKey As String = "", Optional ByVal MehrereAngeboteMöglich As Boolean = False) As Boolean
        Dim ds As DataSet
        Dim ret As Boolean = False

        ' Statuses 10, 30, 40, 70, and 20 without multiple offers, are read by order and status
        ' only. All other statuses also filter LfdNr by SonstKey when one is given. With several
        ' matching rows only the first is used. When no row is found, the ByRef texts keep their
        ' incoming values and False is returned.
        If Status = 10 Or _
            (Status = 20 AndAlso MehrereAngeboteMöglich = False) Or _
            Status = 30 _
            Or Status = 40 Or Status = 70 _
            Then
            ds = OpenDataset(objCon, _
                      "SELECT * FROM Auftrag_Texte WHERE AuftragNr='" & SqlText(AuftragNr) & "' AND Status=" & Status)
        Else
            'SonstKey: Nummer ist zum Beispiel bei der Rechnungsnr. zu finden. 
            'Bei ProjektTexte kann ein fixer String übergeben werden.
            If SonstKey <> "" Then
                ds = OpenDataset(objCon, _
                      "SELECT * FROM Auftrag_Texte WHERE AuftragNr='" & SqlText(AuftragNr) & "' AND Status=" & Status & " AND (LfdNr='" & SqlText(SonstKey) & "')")
            Else
                ds = OpenDataset(objCon, _
                      "SELECT * FROM Auftrag_Texte WHERE AuftragNr='" & SqlText(AuftragNr) & "' AND Status=" & Status)
            End If
        End If
        With ds.Tables(0)
            If .Rows.Count > 0 Then
                Dim dr As DataRow = .Rows(0)
                VorText = dr("VText").ToString()
                SchlussText = dr("sText").ToString
                ZahlText = dr("ZText").ToString
                dr = Nothing
                ret = True
            End If
        End With
        Return ret
    End Function

#Region "Datum und Summen mit projekte synchronisieren"
    ''' <summary>
    ''' Achtung SonstKey ist die Rechnungsnummer, wenn SonstKey inclusive Datum verwendet wird.
    ''' </summary>
    Public Shared Function GetDruckDatum(ByVal objCon As SqlConnection, ByVal AuftragNr As String, _
              ByVal Status As Integer, ByVal SonstKey As String, Optional ByRef MengeAus As Integer = 1) As Date
        Dim Datum As Object
        Dim ds As DataSet
        Dim Key As String
        ' For 10, 20, 30, 40 and 70 there is one row per order and status. Other statuses are
        ' keyed by Nummer, which is SonstKey or, when that is empty, the first eight letters of
        ' the status name. Example: status 50 gives "Liefersc".
        If (Status = 20 Or Status = 10 Or Status = 30 Or Status = 40 Or Status = 70) Then
            Key = ""
            ds = OpenDataset(objCon, _
              "SELECT * FROM Auftrag_DruckDatum WHERE [AuftragNr]='" & SqlText(AuftragNr) & "' AND Status=" & Status)
        Else
            'SonstKey: Nummer ist zum Beispiel bei der Rechnungsnr. zu finden. 
            'Bei ProjektTexte kann ein fixer String übergeben werden.
            Key = SonstKey
            If Key = "" Then
                Key = Left(AB_GetStringFromStatus(Status), 8)
            End If
            ds = OpenDataset(objCon, _
                  "SELECT * FROM Auftrag_DruckDatum WHERE [AuftragNr]='" & SqlText(AuftragNr) & "' AND Status=" & Status & " AND [Nummer]='" & SqlText(Key) & "'")
        End If
        ' Without a row the date defaults to today, and MengeAus keeps the caller's value except
        ' that 0 is lifted to 1.
        Datum = System.DateTime.Today
        With ds.Tables(0)
            If .Rows.Count > 0 Then
                Dim dr As DataRow = .Rows(0)
                Datum = dr("DruckDatum")
                If IsDBNull(dr("MengeAus")) Then
                    MengeAus = 1
                Else
                    MengeAus = dr("MengeAus")
                End If
                dr = Nothing
            End If
        End With
        ' MengeAus is never handed back as 0: NULL and 0 both become 1.
        If MengeAus = 0 Then MengeAus = 1
        Return Datum
    End Function

    ''' <summary>
    ''' Achtung SonstKey ist die Rechnungsnummer, wenn SonstKey inclusive Datum verwendet wird.
    ''' </summary>
    Public Shared Sub SetDruckDatum(ByVal objCon As SqlConnection, ByVal AuftragNr As String, _
              ByVal Status As Integer, ByVal SonstKey As String, ByVal Druckdatum As Date, Optional ByVal MengeAus As Integer = 1)

        Dim whereUPDATE As String
        Dim whereSELECT As String
        Dim ds As DataSet
        ' SonstKeyRelevant is False for the same statuses that GetDruckDatum reads without a key
        ' (10, 20, 30, 40, 70, which GetStatusFürUnterpos folds to 20 and 40). Reads and writes
        ' therefore address the same row. In this case the row is found without Nummer, and the
        ' UPDATE writes SonstKey into Nummer.
        If Not SonstKeyRelevant(Status) Then
            whereSELECT = ""
            whereUPDATE = "Nummer='" & SqlText(SonstKey) & "'"
            ds = OpenDataset(objCon, _
                  "SELECT * FROM Auftrag_DruckDatum WHERE [AuftragNr]='" & SqlText(AuftragNr) & "' AND Status=" & Status)
        Else
            ' An empty SonstKey falls back to the first eight letters of the status name, the same
            ' key GetDruckDatum builds.
            If SonstKey = "" Then
                whereSELECT = " AND Nummer='" & Left(AB_GetStringFromStatus(Status), 8) & "'"
                whereUPDATE = "Nummer='" & Left(AB_GetStringFromStatus(Status), 8) & "'"
            Else
                whereSELECT = " AND Nummer='" & SqlText(SonstKey) & "'"
                whereUPDATE = "Nummer='" & SqlText(SonstKey) & "'"
            End If
            ds = OpenDataset(objCon, _
                  "SELECT * FROM Auftrag_DruckDatum WHERE [AuftragNr]='" & SqlText(AuftragNr) & "' AND Status=" & Status & whereSELECT)
        End If
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = objCon
        cmd.CommandType = CommandType.Text
        cmd.Parameters.Add("@DruckDatum", SqlDbType.DateTime)
        cmd.Parameters("@DruckDatum").Value = Druckdatum
        ' An existing row is updated; otherwise a row is inserted, with Nummer taken from SonstKey
        ' as passed. Only the date is sent as a parameter. MengeAus, Status and the quoted keys
        ' are written into the SQL text. ExecuteNonQuery needs objCon to be open.
        If ds.Tables(0).Rows.Count > 0 Then
            cmd.CommandText = "UPDATE Auftrag_Druckdatum" _
                & " SET DruckDatum=@DruckDatum,MengeAus=" & MengeAus & "," & whereUPDATE _
                & " WHERE AuftragNr='" & SqlText(AuftragNr) & "' AND Status=" & Status & whereSELECT
        Else
            cmd.CommandText = "INSERT INTO Auftrag_Druckdatum(AuftragNr,Status,Nummer,DruckDatum,MengeAus)" _
                & " VALUES('" & SqlText(AuftragNr) & "'," & Status & ",'" & SqlText(SonstKey) _
                & "',@DruckDatum," & MengeAus & ")"
        End If
        cmd.ExecuteNonQuery()
    End Sub

#End Region

#Region "Lohn-Berechnungen"
    ''' <summary>
    ''' Berechnet den Lohnselbstkostenpreis auf Basis der angegeben Parameter.
    ''' </summary>
    ''' <param name="PreisProMinute">Lohnverrechnungssatz am Arbeitsplatz.</param>
    ''' <param name="Gemeinkosten">Gemeinkosten, die den Lohn treffen</param>
    ''' <param name="LohnGebKosten">Lohngemeinkosten, die drauf passen</param>
    ''' <param name="AuslösungProStd">Zuschläge, die nicht Lohnabhängig sind (ohne Gemeinkosten)</param>
    ''' <param name="DivGemeinLohngeb">Umrechnungsfaktor der Lohngemeinkosten und der Gemeinkosten</param>
    ''' <returns>Lohnselbstkosten errechnet</returns>
    Public Shared Function CalcLohnSelbstkosten(ByVal PreisProMinute As Double, ByVal Gemeinkosten As Double, _
        ByVal LohnGebKosten As Double, ByVal AuslösungProStd As Double, _
        Optional ByVal DivGemeinLohngeb As Double = 100) As Double

        ' The hourly rate (PreisProMinute*60) minus the non-wage allowance is divided by both
        ' surcharge factors together. Then only the wage surcharge is applied again and the
        ' allowance added back. Example: 1.00 per minute, allowance 10, LohnGebKosten 20,
        ' Gemeinkosten 30 and divisor 100 give (60-10)/1.5=33.33, times 1.2 = 40, plus 10 = 50.
        Return ((PreisProMinute * 60) - AuslösungProStd) / (1 + ((LohnGebKosten + Gemeinkosten) / DivGemeinLohngeb)) * (1 + LohnGebKosten / DivGemeinLohngeb) + AuslösungProStd
    End Function
#End Region

    Public Shared Function AB_GetUnterPositionenSourceSQL(ByVal AuftragNr As String, ByVal Key2 As String,
            ByVal AuftragStatus As TypAuftragStatus, Optional ByVal LfdZaehler As Long = 0) As String
        Dim strSql As String
        Dim strWhere As String
        Dim strFeldname As String
        Dim retStr As String

        ' The status is folded first, so 10 and 20 read the offer rows and 30, 40 and 70 the order
        ' rows, from Auftrag_Pos_UnterPos_1.
        AuftragStatus = GetStatusFürUnterpos(AuftragStatus)

        'Key2 ist nötig, weil sonst beim LS die falschen Unterpositionen geladen werden können.
        strSql = evrovanProjektauftrag.AB_GetUnterPositionenSource(AuftragStatus)
        ' Delivery notes, instalment invoices and credit notes share Auftrag_Pos_UnterPos_2, so
        ' Key2, the document number stored as SonstKey, separates them.
        Select Case AuftragStatus
            Case _
                TypAuftragStatus.StatusLieferschein, _
                TypAuftragStatus.StatusAbschlagRechnung, _
                TypAuftragStatus.StatusGutschrift
                strWhere = "SonstKey='" & SqlText(Key2) & "'"
            Case Else
                strWhere = ""
        End Select
        ' Calling GetStatusFürUnterpos again changes nothing, because a folded status maps to
        ' itself. Example: order "A1", status 50, Key2 "L7" and LfdZaehler 3 give "SELECT * FROM
        ' [Auftrag_Pos_UnterPos_2] WHERE AuftragNr='A1' AND Status=50 AND SonstKey='L7' AND
        ' LfdZaehler=3".
        retStr = "SELECT * FROM [" & strSql & "] WHERE AuftragNr='" & SqlText(AuftragNr) & "' AND Status=" & GetStatusFürUnterpos(AuftragStatus)
        If strWhere <> "" Then
            retStr = retStr & " AND " & strWhere
        End If
        ' An LfdZaehler of 0 means sub positions of all positions.
        If LfdZaehler <> 0 Then
            retStr = retStr & " AND LfdZaehler=" & LfdZaehler
        End If
        Return retStr
    End Function

    ''' <summary>
    ''' Selectstring der Unterpositionen für den Druck
    ''' </summary>
    Public Shared Function AB_GetUnterPositionenDruckenSourceSQL(ByVal AuftragNr As String, ByVal Key2 As String, ByVal AuftragStatus As TypAuftragStatus) As String
        Dim strWherePos As String
        Dim strFeldname As String
        Dim strFrom As String
        Dim strTabelle As String
        Dim strWhereKey As String
        Dim strWhereLfdZaehler As String
        Dim retStr As String
        Dim strLfdZaehler As String = "LfdZaehler"
        Dim strWhereAnd As String = " AND "

        AuftragStatus = GetStatusFürUnterpos(AuftragStatus)

        strTabelle = evrovanProjektauftrag.AB_GetUnterPositionenSource(AuftragStatus)

        strWhereLfdZaehler = strTabelle & "." & strLfdZaehler
        Select Case AuftragStatus
            Case _
                 TypAuftragStatus.StatusLieferschein, _
                 TypAuftragStatus.StatusAbschlagRechnung, _
                 TypAuftragStatus.StatusGutschrift
                ' strWhereKey and strWherePos start as Nothing, which VB string concatenation
                ' treats as "".
                strWhereKey = strWhereKey & strTabelle & ".SonstKey" & "='" & SqlText(Key2) & "'"
                strWherePos = strWherePos & strWhereAnd & strTabelle & ".SonstKey" & "=" & strTabelle & "_1" & ".SonstKey"
            Case Else
                strWhereKey = ""
                strWherePos = ""
        End Select

        ' Each sub position is left-joined to the one with the next LfdNummer under the same
        ' position (LfdZaehler) and order, and for 50, 60 and 80 also the same SonstKey. This
        ' tells the print whether another sub position follows. Example: numbers 1, 2, 3 give
        ' NächsteLfdNummer 2, 3 and -1.
        strFrom = strTabelle & " LEFT JOIN " & strTabelle & " AS " & strTabelle & "_1" _
                & " ON (" & strTabelle & "." & strLfdZaehler & "= " & strTabelle & "_1" & "." & strLfdZaehler & ")" _
                & " AND (" & strTabelle & ".LfdNummer+1= " & strTabelle & "_1" & ".LfdNummer)" _
                & " AND (" & strTabelle & ".AuftragNr = " & strTabelle & "_1" & ".AuftragNr " _
                    & strWherePos _
                & ")"

        ' The status test on the joined copy accepts NULL, which is what an unmatched LEFT JOIN
        ' delivers for the last sub position. ISNULL then turns its missing number into -1.
        retStr = "SELECT " & strTabelle & ".*" _
                & ",ISNULL(" & strTabelle & "_1" & ".LfdNummer,-1) AS NächsteLfdNummer" _
            & " FROM " & strFrom _
            & " WHERE " & strTabelle & ".AuftragNr='" & SqlText(AuftragNr) & "' AND " & strTabelle & ".Status=" & CInt(AuftragStatus) _
                 & " AND (" & strTabelle & "_1" & ".Status=" & CInt(AuftragStatus) & " OR " & strTabelle & "_1" & ".Status" & " IS NULL)"

        If strWhereKey <> "" Then
            retStr = retStr & " AND " & strWhereKey
        End If
        AB_GetUnterPositionenDruckenSourceSQL = retStr
    End Function

    Public Shared Function AB_GetDateiLinksSQL(ByVal AuftragNr As String, ByVal Key2 As String, ByVal AuftragStatus As TypAuftragStatus, Optional ByVal LfdZaehler As Long = 0) As String
        Dim strSql As String 'Bei Umstellung muss der Selectstring einspielbar sein.
        Dim strWhere As String
        Dim strFeldname As String
        Dim retStr As String

        'Key2: Rechnungsnummer, Gutschriftsnummer, Lieferscheinnummer
        strSql = "Auftrag_Positionen_DateiLinks"
        ' The SonstKey filter is chosen on the unfolded status (50, 60 or 80), while the Status
        ' column is compared with the folded one. An LfdZaehler of 0 means all positions.
        Select Case AuftragStatus
            Case _
                evrovanProjektauftrag.StatusLieferschein, _
                evrovanProjektauftrag.StatusAbschlagRechnung, _
                evrovanProjektauftrag.StatusGutschrift
                strWhere = "SonstKey='" & SqlText(Key2) & "'"
            Case Else
                strWhere = ""
        End Select

        retStr = "SELECT * FROM [" & strSql & "] WHERE AuftragNr='" & SqlText(AuftragNr) & "' AND Status=" & evrovanProjektauftrag.GetStatusFürUnterpos(AuftragStatus)
        If strWhere <> "" Then
            retStr = retStr & " AND " & strWhere
        End If
        If LfdZaehler <> 0 Then
            retStr = retStr & " AND LfdZaehler=" & LfdZaehler
        End If
        AB_GetDateiLinksSQL = retStr
    End Function

    Public Shared Function AB_GetPosBemerkungSourceSQL(ByVal AuftragNr As String, ByVal Key2 As String, ByVal AuftragStatus As TypAuftragStatus) As String
        Dim strSql As String 'Bei Umstellung muss der Selectstring einspielbar sein.
        Dim strWhere As String
        Dim strFeldname As String
        Dim retStr As String

        ' Same pattern as AB_GetDateiLinksSQL, on the remark table from AB_GetPosBemerkungSource
        ' and without a position filter.
        strSql = evrovanProjektauftrag.AB_GetPosBemerkungSource(AuftragStatus)
        Select Case AuftragStatus
            Case _
                evrovanProjektauftrag.StatusLieferschein, _
                evrovanProjektauftrag.StatusAbschlagRechnung, _
                evrovanProjektauftrag.StatusGutschrift
                strWhere = "SonstKey='" & SqlText(Key2) & "'"
            Case Else
                strWhere = ""
        End Select

        retStr = "SELECT * FROM [" & strSql & "] WHERE AuftragNr='" & SqlText(AuftragNr) & "' AND Status=" & evrovanProjektauftrag.GetStatusFürUnterpos(AuftragStatus)
        If strWhere <> "" Then
            retStr = retStr & " AND " & strWhere
        End If
        AB_GetPosBemerkungSourceSQL = retStr
    End Function

    ''' <summary>
    ''' Für Bemerkungen der einzelnen Artikel also der Unterposition
    ''' </summary>
    Public Shared Function AB_GetPosBemerkungSource(ByVal AuftragStatus As TypAuftragStatus) As String

        ' Same split as AB_GetUnterPositionenSource: the three per-document kinds go to table _2,
        ' every other status to _1.
        If AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusLieferschein Or _
        AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift Or _
        AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung _
        Then
            AB_GetPosBemerkungSource = "Auftrag_Pos_Bemerkung_2"
        Else
            AB_GetPosBemerkungSource = "Auftrag_Pos_Bemerkung_1"
        End If
    End Function

    ''' <summary>
    ''' Liefert die Tabelle je nach Auftragsstatus
    ''' </summary>
    Public Shared Function AB_GetPositionenSource(ByVal AuftragStatus As TypAuftragStatus) As String
        ' MinStatus and StatusBlankett are both 10, so blank forms read the offer table. Material
        ' demand, order confirmation and final invoice share Auftrag_Positionen. Any other value,
        ' Regie codes included, gives "".
        Select Case AuftragStatus
            Case _
            TypAuftragStatus.MinStatus, _
            TypAuftragStatus.StatusAngebot
                AB_GetPositionenSource = "Auftrag_Positionen_Angebot"
            Case _
            TypAuftragStatus.StatusMaterialBedarf, _
            TypAuftragStatus.StatusAuftragBestätigung, _
            TypAuftragStatus.StatusSchlußRechnung
                AB_GetPositionenSource = "Auftrag_Positionen"
            Case TypAuftragStatus.StatusLieferschein
                AB_GetPositionenSource = "Auftrag_Positionen_Lieferscheine"
            Case TypAuftragStatus.StatusAbschlagRechnung
                AB_GetPositionenSource = "Auftrag_Positionen_Rechnungen"
            Case TypAuftragStatus.StatusGutschrift
                AB_GetPositionenSource = "Auftrag_Positionen_Gutschriften"
            Case Else
                AB_GetPositionenSource = ""
        End Select
    End Function

    ''' <summary>
    ''' Ermittelt den Selectstring für den aktuell eingestellten Positions- und Unterpositionslayer.
    ''' </summary>
    Public Shared Function AB_GetPositionenMitUPosSourceSQL(ByVal AuftragNr As String, _
                    ByVal AuftragStatus As TypAuftragStatus, ByVal SonstKey As String, Optional ByVal SelectFields As String = "*") As String

        Dim PosTable As String 'Positionentabelle
        Dim UPosTable As String 'Unterpositionentabelle
        Dim base1SQL As String 'Select-Statement bis und mit Where AuftragNr bis zum einstellen des individ. Status
        Dim base2SQL As String 'Erweiterung Status
        Dim retStr As String 'Resultat

        ' Joins each position to its sub positions by order, by position counter LfdZaehler and,
        ' for 50, 60 and 80, by the document-number column equal to the sub position's SonstKey.
        ' SelectFields may name columns as $POS. or $UPOS.; these prefixes are replaced by the
        ' real table names below.
        PosTable = AB_GetPositionenSource(AuftragStatus)
        UPosTable = AB_GetUnterPositionenSource(AuftragStatus)
        base1SQL = "SELECT " & SelectFields & " FROM " _
            & PosTable & " LEFT JOIN " & UPosTable _
            & " ON " & PosTable & ".AuftragNr" _
            & "=" & UPosTable & ".AuftragNr AND "
        base2SQL = " AND "
        base1SQL = Replace(base1SQL, "$POS.", PosTable & ".", 1, -1, CompareMethod.Text)
        base1SQL = Replace(base1SQL, "$UPOS.", UPosTable & ".", 1, -1, CompareMethod.Text)
        Select Case AuftragStatus
            Case evrovanProjektauftrag.StatusAbschlagRechnung
                base1SQL = base1SQL & PosTable & ".RechnungNummer=" & UPosTable & ".SonstKey AND "
                base2SQL = base2SQL & "RechnungNummer='" & SqlText(SonstKey) & "'"
            Case evrovanProjektauftrag.StatusGutschrift
                base1SQL = base1SQL & PosTable & ".GutschriftNummer=" _
                    & UPosTable & ".SonstKey AND "
                base2SQL = base2SQL & "GutschriftNummer='" & SqlText(SonstKey) & "'"
            Case evrovanProjektauftrag.StatusLieferschein
                base1SQL = base1SQL & PosTable & ".LieferscheinNummer=" _
                    & UPosTable & ".SonstKey AND "
                base2SQL = base2SQL & "LieferscheinNummer='" & SqlText(SonstKey) & "'"
            Case Else
                ' For kinds without a document number no extra WHERE part is added, so all
                ' positions of the order are read.
                base2SQL = ""
        End Select
        base1SQL = base1SQL & PosTable & ".LfdZaehler=" _
            & UPosTable & ".LfdZaehler "
        ' The status test allows NULL, so positions without sub positions still appear once, with
        ' empty sub-position columns. Rows are ordered by position number and then by sub-position
        ' number. The document-number column in the WHERE part is written without a table name.
        retStr = base1SQL & " WHERE " & PosTable & ".AuftragNr='" & SqlText(AuftragNr) & "'" & base2SQL _
            & " AND (" & UPosTable & ".Status=" & CInt(evrovanProjektauftrag.GetStatusFürUnterpos(AuftragStatus)) _
            & " OR " & UPosTable & ".Status IS NULL)" _
            & " ORDER BY " & PosTable & ".LfdNummer," & UPosTable & ".LfdNummer"
        AB_GetPositionenMitUPosSourceSQL = retStr
    End Function

    Public Shared Function AB_GetPositionenSourceSQL(ByVal AuftragNr As String, ByVal AuftragStatus As TypAuftragStatus, ByVal SonstKey As String, ByVal MehrereAngeboteMöglich As Boolean, Optional ByVal SelectFields As String = "*") As String
        ' Orders by LfdNummer and adds no extra filter or grouping.
        Return evrovanProjektauftrag.AB_GetPositionenSourceSQL(AuftragNr, AuftragStatus, SonstKey, SelectFields, "", "", "LfdNummer", MehrereAngeboteMöglich)
    End Function

    Public Shared Function AB_GetPositionenSourceSQL(ByVal AuftragNr As String, ByVal AuftragStatus As TypAuftragStatus, ByVal SonstKey As String, ByVal SelectFields As String, ByVal AddWhere As String, ByVal GroupByFields As String, ByVal OrderBy As String, ByVal MehrereAngeboteMöglich As Boolean) As String
        Dim PosTable As String 'Positionentabelle
        Dim Where As String

        ' The status picks the table and the number column that selects one document. Offers add
        ' NACHTRKZ only when several offers per order are possible.
        PosTable = AB_GetPositionenSource(AuftragStatus)
        Where = "AuftragNr='" & SqlText(AuftragNr) & "'"

        Select Case AuftragStatus
            Case evrovanProjektauftrag.StatusAngebot
                If MehrereAngeboteMöglich Then
                    Where = Where & " AND NACHTRKZ='" & SqlText(SonstKey) & "'"
                End If
            Case evrovanProjektauftrag.StatusLieferschein
                Where = Where & " AND LieferscheinNummer='" & SqlText(SonstKey) & "'"
            Case evrovanProjektauftrag.StatusAbschlagRechnung
                Where = Where & " AND RechnungNummer='" & SqlText(SonstKey) & "'"
            Case evrovanProjektauftrag.StatusGutschrift
                Where = Where & " AND GutschriftNummer='" & SqlText(SonstKey) & "'"
        End Select
        ' AddWhere follows the WHERE clause after one space, so it must bring its own AND.
        ' Example: status 80, SonstKey "G2" and OrderBy "LfdNummer" give "SELECT * FROM
        ' Auftrag_Positionen_Gutschriften WHERE AuftragNr='A1' AND GutschriftNummer='G2' ORDER BY
        ' LfdNummer".
        Return "SELECT " & SelectFields & " FROM " & PosTable _
            & " WHERE " & Where & " " & AddWhere _
            & IIf(GroupByFields <> "", " GROUP BY " & GroupByFields, "") _
            & IIf(OrderBy <> "", " ORDER BY " & OrderBy, "")
    End Function

    Public Shared Function AB_GetPositionenRALDERELSource(ByVal AuftragStatus As Integer) As String
        ' Same kind-to-table mapping as AB_GetPositionenSource, except that material demand, order
        ' confirmation, final invoice and every unmatched value fall back to
        ' Auftrag_Pos_RALDERELPos.
        If AuftragStatus = evrovanProjektauftrag.StatusAngebot Or _
                        AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.MinStatus Then
            Return "Auftrag_Pos_RALDERELPos_Angebot"
        ElseIf AuftragStatus = evrovanProjektauftrag.StatusLieferschein Then
            Return "Auftrag_Pos_RALDERELPos_Lieferscheine"
        ElseIf AuftragStatus = evrovanProjektauftrag.StatusAbschlagRechnung Then
            Return "Auftrag_Pos_RALDERELPos_Rechnungen"
        ElseIf AuftragStatus = evrovanProjektauftrag.StatusGutschrift Then
            Return "Auftrag_Pos_RALDERELPos_Gutschriften"
        Else
            Return "Auftrag_Pos_RALDERELPos"
        End If
    End Function

    ''' <summary>
    ''' Der Selectstring für das Laden von RALDEREL-Positionsdaten
    ''' </summary>
    Public Shared Function AB_GetPositionenRALDERELSourceSQL(ByVal AuftragNr As String, ByVal Key2 As String, ByVal AuftragStatus As Integer, Optional ByVal SelectFields As String = "*", Optional ByVal AddWhere As String = "") As String
        Dim PosTable As String 'Positionentabelle
        Dim Where As String

        PosTable = evrovanProjektauftrag.AB_GetPositionenRALDERELSource(AuftragStatus)

        Select Case AuftragStatus
            Case evrovanProjektauftrag.StatusLieferschein
                Where = "LieferscheinNummer='" & SqlText(Key2) & "'"
            Case evrovanProjektauftrag.StatusAbschlagRechnung
                Where = "RechnungNummer='" & SqlText(Key2) & "'"
            Case evrovanProjektauftrag.StatusGutschrift
                Where = "GutschriftNummer='" & SqlText(Key2) & "'"
            Case Else
                Where = ""
        End Select
        ' AddWhere is inserted directly after the order filter and before the document-number
        ' filter, so it must bring its leading AND.
        PosTable = "SELECT " & SelectFields & " FROM [" & PosTable & "] WHERE AuftragNr='" & SqlText(AuftragNr) & "' "
        If AddWhere <> "" Then
            PosTable = PosTable & AddWhere
        End If

        If Where <> "" Then
            PosTable = PosTable & " AND " & Where
        End If
        AB_GetPositionenRALDERELSourceSQL = PosTable
    End Function

    Public Shared Function AB_GetUnterPositionenRALDERELSource(ByVal AuftragStatus As TypAuftragStatus) As String
        ' Returns "" for Regie codes and other values outside the listed project statuses.
        If AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAngebot Or _
                            AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.MinStatus Or _
                            AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusMaterialBedarf Or _
                            AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung Or _
                            AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung Then
            Return "Auftrag_Pos_RALDERELPos_UPos_1"
        ElseIf AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusLieferschein Or _
                            AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift Or _
                            AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung Then
            Return "Auftrag_Pos_RALDERELPos_UPos_2"
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Der Selectstring für das Laden von RALDEREL-Unterpositionsdaten
    ''' </summary>
    Public Shared Function AB_GetUnterPositionenRALDERELSourceSQL(ByVal AuftragNr As String, ByVal Key2 As String, ByVal AuftragStatus As Integer, Optional ByVal LfdZaehler As Integer = 0, Optional ByVal UPosLfdNummer As Integer = 0) As String
        Dim strSql As String 'Bei Umstellung muss der Selectstring einspielbar sein.
        Dim strWhere As String
        Dim strFeldname As String
        Dim retStr As String

        'Key2: Rechnungsnummer, Gutschriftsnummer, Lieferscheinnummer
        strSql = evrovanProjektauftrag.AB_GetUnterPositionenRALDERELSource(AuftragStatus)
        Select Case AuftragStatus
            Case _
                evrovanProjektauftrag.StatusLieferschein, _
                evrovanProjektauftrag.StatusAbschlagRechnung, _
                evrovanProjektauftrag.StatusGutschrift
                strWhere = "SonstKey='" & SqlText(Key2) & "'"
            Case Else
                strWhere = ""
        End Select

        ' Like AB_GetUnterPositionenSourceSQL, but on the RALDEREL sub-position table. A nonzero
        ' LfdZaehler and a nonzero UPosLfdNummer each narrow the result, to one position and one
        ' sub position.
        retStr = "SELECT * FROM [" & strSql & "] WHERE AuftragNr='" & SqlText(AuftragNr) & "' AND Status=" & evrovanProjektauftrag.GetStatusFürUnterpos(AuftragStatus)
        If strWhere <> "" Then
            retStr = retStr & " AND " & strWhere
        End If
        If LfdZaehler <> 0 Then
            retStr = retStr & " AND LfdZaehler=" & LfdZaehler
        End If
        If UPosLfdNummer <> 0 Then
            retStr = retStr & " AND UPosLfdNummer=" & UPosLfdNummer
        End If
        AB_GetUnterPositionenRALDERELSourceSQL = retStr
    End Function

    ''' <summary>
    ''' Ermittelt den Selectstring f. die Positionstabelle RALDERELInfo
    ''' </summary>
    Public Shared Function AB_GetPositionenRALDERELInfoSourceSQL(ByVal AuftragNr As String, ByVal SonstKey As String, ByVal AuftragStatus As Integer, ByVal LfdZaehler As Integer) As String
        Dim strRALDERELSource As String
        Dim strSonstKey As String

        strRALDERELSource = ""
        strSonstKey = ""

        ' The view is chosen by the folded status, so 10 reads the offer view and 30 and 70 the
        ' order view. The WHERE clause filters on the SonstKey argument for every status.
        Select Case GetStatusFürUnterpos(AuftragStatus)
            Case TypAuftragStatus.StatusAngebot
                strRALDERELSource = "SAuftragPosAngebot_RALDERELInfo"
            Case TypAuftragStatus.StatusAuftragBestätigung
                strRALDERELSource = "SAuftragPos_RALDERELInfo"
            Case TypAuftragStatus.StatusGutschrift
                strRALDERELSource = "SAuftragPosGutschriften_RALDERELInfo"
                strSonstKey = SonstKey
            Case TypAuftragStatus.StatusLieferschein
                strRALDERELSource = "SAuftragPosLieferscheine_RALDERELInfo"
                strSonstKey = SonstKey
            Case TypAuftragStatus.StatusAbschlagRechnung
                strRALDERELSource = "SAuftragPosRechnungen_RALDERELInfo"
                strSonstKey = SonstKey
        End Select

        Return "SELECT * FROM " & strRALDERELSource _
            & " WHERE AuftragNr='" & SqlText(AuftragNr) & "' AND SonstKey='" & SqlText(SonstKey) & "' AND LfdZaehler=" & LfdZaehler
    End Function

    Public Shared Function AB_GetUnterPositionenSource(ByVal AuftragStatus As TypAuftragStatus) As String
        ' Same three-kind split as AB_GetPosBemerkungSource; all other values, Regie codes
        ' included, give table _1.
        If AuftragStatus = evrovanProjektauftrag.StatusLieferschein Or _
            AuftragStatus = evrovanProjektauftrag.StatusGutschrift Or _
            AuftragStatus = evrovanProjektauftrag.StatusAbschlagRechnung _
        Then
            AB_GetUnterPositionenSource = "Auftrag_Pos_UnterPos_2"
        Else
            AB_GetUnterPositionenSource = "Auftrag_Pos_UnterPos_1"
        End If
    End Function

    ''' <summary>
    ''' Liefert den maximalen LfdNummernwert
    ''' </summary>
    Public Shared Function AB_GetMaxLfdNummer(ByVal Con As SqlClient.SqlConnection, ByVal AuftragNr As String, ByVal AuftragStatus As TypAuftragStatus, ByVal SonstKey As String, ByVal MehrereAngeboteMöglich As Boolean) As String
        Dim ds As Data.DataSet
        ' The query carries no ORDER BY, since only the aggregate is read.
        ds = OpenDataset(Con, evrovanProjektauftrag.AB_GetPositionenSourceSQL(AuftragNr, AuftragStatus, SonstKey, "MAX(LfdNummer) AS MLfdNr", "", "", "", MehrereAngeboteMöglich))
        If ds.Tables(0).Rows.Count > 0 Then
            ' An aggregate without GROUP BY returns one row, so an order without positions gives
            ' NULL and the result "". Otherwise the highest LfdNummer is returned as text.
            If IsDBNull(ds.Tables(0).Rows(0).Item("MLfdNr")) Then
                AB_GetMaxLfdNummer = ""
            Else
                AB_GetMaxLfdNummer = ds.Tables(0).Rows(0).Item("MLfdNr")
            End If
        Else
            AB_GetMaxLfdNummer = 1
        End If
    End Function

    Public Shared Function SonstKeyRelevant(ByVal AuftragStatus As TypAuftragStatus, Optional ByVal MehrereAngeboteMöglich As Boolean = False) As Boolean
        ' True when a document of this kind is identified by its own number. Offers share one set
        ' per order unless several offers are allowed. Blank (10→20), material demand, order
        ' confirmation and final invoice (→40) are never identified that way. Delivery notes,
        ' instalment invoices, credit notes and any other value are. Example: status 70 gives
        ' False, status 50 True.
        If MehrereAngeboteMöglich = False And _
           GetStatusFürUnterpos(AuftragStatus) = evrovanProjektauftrag.StatusAngebot Then
            Return False
        End If

        If GetStatusFürUnterpos(AuftragStatus) = evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung Then
            Return False
        Else
            Return True
        End If
    End Function

    Public Shared Function GetSonstKeyWennRelevant(ByVal AuftragStatus As TypAuftragStatus, ByVal SonstKey As String) As String
        ' Unlike SonstKeyRelevant, offers give "" here even when several offers per order are
        ' allowed.
        If GetStatusFürUnterpos(AuftragStatus) = evrovanProjektauftrag.TypAuftragStatus.StatusAngebot OrElse _
            GetStatusFürUnterpos(AuftragStatus) = evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung Then
            Return ""
        End If
        Return SonstKey
    End Function

    Public Shared Function GetPositionenSonstKeyFeld(ByVal AuftragStatus As TypAuftragStatus) As String
        ' Names the position-table column that holds the document number, the same names
        ' AB_GetPositionenSourceSQL filters on. Kinds without such a column give "".
        Select Case AuftragStatus
            Case evrovanProjektauftrag.StatusAbschlagRechnung
                Return "RechnungNummer"
            Case evrovanProjektauftrag.StatusGutschrift
                Return "GutschriftNummer"
            Case evrovanProjektauftrag.StatusLieferschein
                Return "LieferscheinNummer"
            Case Else
                Return ""
        End Select
    End Function

    Public Shared Function GetStatusFürUnterpos(ByVal AuftragStatus As TypAuftragStatus) As Integer
        ' Folds statuses that share a table to one representative: 10 and 20 to 20; 30, 40 and 70
        ' to 40. All other values pass unchanged. Regie codes with the same numbers follow the
        ' same rule, so RegieGarantie (10) becomes 20.
        Select Case AuftragStatus
            Case _
                TypAuftragStatus.MinStatus, _
                TypAuftragStatus.StatusAngebot
                Return evrovanProjektauftrag.StatusAngebot
            Case _
                TypAuftragStatus.StatusMaterialBedarf, _
                TypAuftragStatus.StatusAuftragBestätigung, _
                TypAuftragStatus.StatusSchlußRechnung
                Return evrovanProjektauftrag.StatusAuftragBestätigung
            Case _
                TypAuftragStatus.StatusLieferschein, _
                TypAuftragStatus.StatusAbschlagRechnung, _
                TypAuftragStatus.StatusGutschrift
                Return AuftragStatus
            Case Else
                Return AuftragStatus
        End Select
    End Function

    ''' <summary>
    ''' Wendet einen beliebigen Selectstring an, um ein DataSet zu füllen.
    ''' </summary>
    ''' <param name="objCon">Geöffnete Verbindung zur Datenbank.</param>
    ''' <param name="SelectCommand">Der Text für das Command-Objekt.</param>
    ''' <returns>Eine gefüllte DataSet-Instanz.</returns>
    Public Shared Function OpenDataset(ByVal objCon As SqlConnection, ByVal SelectCommand As String) As DataSet
        ' Fills a new DataSet from a text command on the caller's connection. SqlDataAdapter.Fill
        ' opens a closed connection for the call and closes it again; an open one stays open.
        ' Query errors reach the caller.
        Dim cmd As New SqlClient.SqlCommand
        Dim ds As New DataSet()
        Dim da As New SqlClient.SqlDataAdapter
        Debug.Print(objCon.State)
        cmd.Connection = objCon
        cmd.CommandType = CommandType.Text
        cmd.CommandText = SelectCommand

        da.SelectCommand = cmd
        da.Fill(ds)
        Return ds
    End Function

    Private Shared Function CutBetweenChar(ByVal S As String, ByVal ChLinks As String, ByVal ChRechts As String) As String
        ' Returns the text between the first ChLinks and its matching ChRechts, counting nested
        ' pairs. With equal delimiters it stops at the next occurrence, or returns the rest of S
        ' when there is none. Example: "a<b<c>d>e" with "<" and ">" gives "b<c>d", and
        ' "<DP>84</DP>" with "<DP>" and "</DP>" gives "84". No opener, or no matching closer,
        ' gives "".
        Dim k As Long, i As Long 'Index
        Dim lenL As Long, lenR As Long
        Dim anzo As Long ' Anzahl Klammern
        k = InStr(S, ChLinks)
        If k = 0 Then
            Return ""
        End If
        anzo = 1
        lenL = CLng(Len(ChLinks))
        lenR = CLng(Len(ChRechts))
        ' The search starts one character after the opener, so the opener itself is not counted a
        ' second time.
        For i = k + 1 To Len(S)
            If ChLinks = ChRechts Then
                If Mid(S, i, lenL) = ChLinks Then
                    Exit For
                End If
            Else
                If Mid(S, i, lenL) = ChLinks Then
                    anzo = anzo + 1

                ElseIf Mid(S, i, lenR) = ChRechts Then
                    anzo = anzo - 1
                End If
                If anzo = 0 Then
                    Exit For
                End If
            End If
        Next
        If anzo = 0 Or ChLinks = ChRechts Then
            Return Mid(S, (k + Len(ChLinks)), (i - k - Len(ChLinks)))
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Entfernt die Textergänzungen der Form &lt;TA|...&gt; und &lt;TB|...&gt;.
    ''' </summary>
    Public Shared Function TextergänzungenDemontieren(ByVal strT As String) As String
        'demontieren
        Dim i As Integer
        Dim sk1 As Integer
        Dim sk2 As Integer
        Dim StartPos As Integer
        Dim ergKey As String
        Dim RString As String
        RString = strT
        ' Each tag kind is searched from StartPos. A tag is removed only when its ">" lies five or
        ' six characters after "<", that is, one or two characters follow the "|": "<TA|3>" and
        ' "<TA|12>" qualify. Longer ones are stepped over by moving StartPos past them.
        StartPos = 1 'Erster Durchgang, <TA und <TB abarbeiten
        i = 1
        While i <= 2
            sk1 = InStr(StartPos, RString, Choose(i, "<TA|", "<TB|"))
            If sk1 > 0 Then
                sk2 = InStr(sk1 + 4, RString, ">")
                If sk2 - sk1 >= 5 And sk2 - sk1 <= 6 Then
                    'entfernen
                    ergKey = CutBetweenChar(Mid(RString, sk1, 20), "<", ">")
                    ' Every copy of that exact tag is removed, with the trailing space first, so
                    ' "a <TA|3> b" becomes "a b".
                    RString = Replace(RString, "<" & ergKey & "> ", "")
                    RString = Replace(RString, "<" & ergKey & ">", "")
                Else
                    'Übergehen
                    StartPos = sk1 + 4
                End If
            End If
            ' i moves on to the next tag kind only once InStr finds no further tag of the current
            ' kind.
            If sk1 = 0 Then
                i = i + 1 'Kein weiteres <TA aufsuchen
            End If
        End While

        Return RString
    End Function

#Region "Hierarchieimplementierung"
    ''' <summary>
    ''' Bildet die Differenz der Hierarchiestufen zweier Positionstypen.
    ''' </summary>
    Public Function HierarchieDistanz(ByVal Stufe1 As Integer, ByVal Stufe2 As Integer) As Integer
        Dim Stwert1 As Integer
        Dim Stwert2 As Integer
        ' Levels are ranked by ZeilentypAnpassen. Anything ranking below 1, such as plain
        ' positions, surcharges, negatives, and sums other than 110, counts as 0. Example:
        ' Abschnitt 30 against Titel 10 gives 3-1=2; Zuschlag 70 against Titel gives 0-1=-1.
        If HierarchieKleiner(Stufe1, 1) Then 'Nicht als Hierachiestufe behandeln
            Stwert1 = 0
        Else
            Stwert1 = ZeilentypAnpassen(Stufe1)
        End If
        If HierarchieKleiner(Stufe2, 1) Then 'Nicht als Hierachiestufe behandeln
            Stwert2 = 0
        Else
            Stwert2 = ZeilentypAnpassen(Stufe2)
        End If
        HierarchieDistanz = Stwert1 - Stwert2
    End Function

    ''' <summary>
    ''' Wahr, wenn die Hierarchiestufen gleich sind.
    ''' </summary>
    Public Shared Function HierarchieGleich(ByVal Stufe1 As Integer, ByVal Stufe2 As Integer) As Boolean
        ' Compares ranks, so Titel 10 and HStufe1 are equal, as are all kinds that rank 0.
        HierarchieGleich = evrovanProjektauftrag.ZeilentypAnpassen(Stufe1) = evrovanProjektauftrag.ZeilentypAnpassen(Stufe2)
    End Function

    ''' <summary>
    ''' Wahr, wenn Stufe1 niedriger als Stufe2 ist.
    ''' </summary>
    Public Shared Function HierarchieKleiner(ByVal Stufe1 As Integer, ByVal Stufe2 As Integer) As Boolean
        ' Defined through HierarchieHöher with the arguments swapped, so both use the same ranks.
        Return HierarchieHöher(Stufe2, Stufe1)
    End Function

    Public Shared Function HierarchieKleinerGleich(ByVal Stufe1 As Integer, ByVal Stufe2 As Integer) As Boolean
        Return HierarchieKleiner(Stufe1, Stufe2) Or HierarchieGleich(Stufe1, Stufe2)
    End Function

    Public Shared Function HierarchieHöherGleich(ByVal Stufe1 As Integer, ByVal Stufe2 As Integer) As Boolean
        Return HierarchieHöher(Stufe1, Stufe2) Or HierarchieGleich(Stufe1, Stufe2)
    End Function

    ''' <summary>
    ''' Wahr, wenn Stufe1 höher als Stufe2 ist.
    ''' </summary>
    Public Shared Function HierarchieHöher(ByVal Stufe1 As Integer, ByVal Stufe2 As Integer) As Boolean
        ' GesamtSumme (110) ranks 11 and so above every level.
        Return evrovanProjektauftrag.ZeilentypAnpassen(Stufe1) > evrovanProjektauftrag.ZeilentypAnpassen(Stufe2)
    End Function

    ''' <summary>
    ''' Prüft, ob ein gegebener Zeilentyp eine Hierarchiestufe darstellt.
    ''' </summary>
    Public Shared Function IsHierarchieStufe(ByVal ZeilenTyp As Integer) As Boolean
        ' Accepts the direct levels 1 to 8 and every value from 10 to 40, not only the multiples
        ' of ten.
        Return (ZeilenTyp >= 1 And ZeilenTyp <= 8) Or (ZeilenTyp >= 10 And ZeilenTyp <= 40)
    End Function

    ''' <summary>
    ''' Konvertiert den gegebenen Hierarchiestufenwert in die Stufe als Integer.
    ''' </summary>
    Public Shared Function ZeilentypAnpassen(ByVal Stufe As Integer) As Integer

        ' Maps line kinds to a rank. Values 10 to 40 become 1 to 4; CInt rounds halves to even, so
        ' 15 and 25 both give 2. 110 becomes 11. Other values above 40, and -1, become 0. Values 0
        ' to 9 and other negatives pass unchanged.
        If Stufe = 110 Then 'Endsumme
            Return CInt(Stufe / 10)
        ElseIf Stufe > 40 Then
            Return 0
        ElseIf Stufe <= 40 And Stufe >= 10 Then
            Return CInt(Stufe / 10)
        ElseIf Stufe = -1 Then
            Return 0
        Else
            Return Stufe
        End If
    End Function

    Public Shared Function GetLevel(ByVal ZeilenTyp As Integer) As Integer
        Dim blnRS As Boolean
        blnRS = False
        ' Integer division by ten: 10 to 19 give 1, 40 to 49 give 4, 0 to 9 give 0, and 50 and
        ' above give 0. Unlike ZeilentypAnpassen, it does not treat 1 to 8 as levels.
        If ZeilenTyp < 50 Then
            Return ZeilenTyp \ 10
        Else
            Return 0 'Endsummen, Zwischensummen Seitenvorschübe
        End If
    End Function

    Public Shared Function SetKennungAusArtikelUGS( _
                                    ByVal QuellZeilenTyp As Integer, ByRef ZielZeilenTyp As Integer, ByRef ZielKennung As Integer) As Boolean
        ' The listed kinds are copied to ZielZeilenTyp, and ZielKennung keeps the caller's value.
        ' Any other kind becomes line kind 0 with mark 0. The result is True in every case.
        Select Case QuellZeilenTyp
            Case _
                 evrovanProjektauftrag.Z_Pos, _
                 evrovanProjektauftrag.Z_Tit, _
                 evrovanProjektauftrag.Z_Los, _
                 evrovanProjektauftrag.Z_Abschnitt, _
                 evrovanProjektauftrag.Z_HauptAbschnitt, _
                 evrovanProjektauftrag.Z_Fremdleistung, _
                 evrovanProjektauftrag.Z_StundenLohn, _
                 evrovanProjektauftrag.Z_Zuschlag, _
                 evrovanProjektauftrag.Z_ZwischenSumme, _
                 evrovanProjektauftrag.Z_Seitenvorschub, _
                 evrovanProjektauftrag.Z_Leerzeilen
                ZielZeilenTyp = QuellZeilenTyp
            Case Else ' Übrige Typen werden umgewandelt in Kommentar 
                ZielZeilenTyp = 0
                ZielKennung = 0
        End Select
        Return True
    End Function

#End Region

    ''' <summary>
    ''' Price helpers on one position DataRow. DBNull fields count as 0, and prices are rounded to
    ''' two decimals by SetNachkomma.
    ''' </summary>
    Public Class evrovanProjektauftragPosition

        Public Shared Function LohnEinzelpreis(ByVal DS As DataRow) As Double
            Dim LohnEP As Double = 0
            ' EP counts as labour only on hourly-wage lines (60).
            If Z_StundenLohn = DS.Item("Zeilentyp") Then
                LohnEP = IIf(IsDBNull(DS.Item("EP")), 0, DS.Item("EP"))
            End If
            ' Minutes times price per minute plus StundenBetrag are added to that EP, then
            ' ProzentZuAbschlag is applied. Example: a non-hourly line with 30 minutes at 1.20,
            ' StundenBetrag 4 and 10 % gives (36+4)*1.1 = 44.00.
            Return evrovanProjektauftrag.SetNachkomma(LohnEP + ((IIf(IsDBNull(DS.Item("LohnMinuten")), 0, DS.Item("LohnMinuten")) * IIf(IsDBNull(DS.Item("PreisProLohnMinute")), 0, DS.Item("PreisProLohnMinute"))) + IIf(IsDBNull(DS.Item("StundenBetrag")), 0, DS.Item("StundenBetrag"))) * (1 + IIf(IsDBNull(DS.Item("ProzentZuAbschlag")), 0, DS.Item("ProzentZuAbschlag")) / 100), 2)
        End Function

        Public Shared Function MaterialEinzelpreis(ByVal DS As DataRow) As Double
            ' Hourly-wage lines carry no material price.
            If Z_StundenLohn = DS.Item("Zeilentyp") Then
                Return 0
            End If
            ' EP*Multi is rounded to two decimals before the surcharge, and the result is rounded
            ' again. Example: EP 10, Multi 1.5 and 10 % give 15.00*1.1 = 16.50. A NULL Multi gives
            ' 0.
            Return evrovanProjektauftrag.SetNachkomma(evrovanProjektauftrag.SetNachkomma(IIf(IsDBNull(DS.Item("EP")), 0, DS.Item("EP")) * IIf(IsDBNull(DS.Item("Multi")), 0, DS.Item("Multi")), 2) * (1 + IIf(IsDBNull(DS.Item("ProzentZuAbschlag")), 0, DS.Item("ProzentZuAbschlag")) / 100), 2)
        End Function

        Public Shared Function EPAnteileKorrekt(ByVal DS As DataRow) As Boolean
            ' When EPAUFGL is set, the shares EPANTEL1 to EPANTEL6 (NULLs skipped) must add up to
            ' labour plus material price within 0.01. Otherwise the row passes.
            If DS.Item("EPAUFGL") Then
                Dim EPGesamt As Double = 0
                Dim i As Short
                For i = 1 To 6
                    If Not IsDBNull(DS.Item("EPANTEL" & i)) Then
                        EPGesamt = EPGesamt + DS.Item("EPANTEL" & i)
                    End If
                Next
                Return (Abs(LohnEinzelpreis(DS) + MaterialEinzelpreis(DS) - EPGesamt) < 0.01)
            Else
                Return True
            End If
        End Function

    End Class

End Class
