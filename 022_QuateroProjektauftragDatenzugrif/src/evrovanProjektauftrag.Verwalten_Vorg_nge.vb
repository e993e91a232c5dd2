' Shared helpers of the project order class: they format sequence numbers, convert position flags
' between bit values and letter codes, turn status codes into names, collect the documents an
' order already has, and lock or unlock those documents. PositionsKennungen is the reference table
' that the flag converters scan. AB_KennungStringCheck also keeps its own letter-to-bit list for
' reading strings. Each GetVorhandene* function runs one query for one document kind and wraps
' every row in a clsProjektauftragVorgangsart, and VereinigeCollections joins their results.
' Locking goes through AB_RechnungÄndern, except for credit notes, which use a typed table
' adapter. Option Compare Text makes string comparisons in this file ignore case.
Option Compare Text
Imports System.Windows
Imports Quatero.Artikel.Daten
Imports Quatero.Artikel.Suchen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.IxmeTo

Partial Public Class evrovanProjektauftrag


    'bitte nicht ändern, wird in Artikelpreis und -planung als Markierung verwendet

    ' individuelle Sachbearbeiter in Auftragsadressgruppe


#Region "Aus Auftragsdatenzugriff"

    'Dient zum Auslesen einer eindeutigen Lfd-Nummer für ein Projekt
    Public Shared Function FormatLfdNummer(ByVal LfdNr As Integer, ByVal Index As Integer) As String
        ' Both parts use the same cstrLfdNrFormat and are joined with no separator, so the key is
        ' the formatted LfdNr followed directly by the formatted Index.
        Return Format(LfdNr, cstrLfdNrFormat) & Format(Index, cstrLfdNrFormat)
    End Function

    Public Shared Function FormatLfdNummer(ByVal LfdNr As String, ByVal Index As Integer) As String
        ' Val reads only the leading numeric part of the string, so "12abc" formats like 12, and
        ' an empty or non-numeric string formats like 0 instead of throwing.
        Return Format(Val(LfdNr), cstrLfdNrFormat) & Format(Index, cstrLfdNrFormat)
    End Function

    Public Shared Function FormatLfdNummer(ByVal LfdNr As Integer) As String
        ' Single-part form; its output is identical to the first half of the two-part key for the
        ' same LfdNr.
        Return Format(LfdNr, cstrLfdNrFormat)
    End Function

    Public Shared Function FormatLfdNummer(ByVal LfdNr As String) As String
        ' String variant of the single-part form. It uses the same Val rule, so an unreadable
        ' input becomes the formatted 0.
        Return Format(Val(LfdNr), cstrLfdNrFormat)
    End Function


#End Region

#Region " Kennzeichen "

    'kûnftig herausheben, damit auch won anderen Modulen auf diese Werte mittels Bitmask zugegriffen werden kann
    Public Shared Function PositionsKennungen() As Array
        ' Each entry pairs a bit value with its letter code. The single-letter entries are the
        ' base flags, and the longer codes are their sums, e.g. BVL = 4+8+64 = 76 and KPFLI =
        ' 1024+32+512+64+128 = 1760. Array order matters: KennungStringAufbauenGeerbte emits
        ' letters in the order the single-letter entries appear here, and the exact lookups return
        ' the first entry whose value matches. The entry with value 0 and a blank string stands
        ' for "no flag". A fresh array is built on every call.
        Dim Kennzeichen() As clsPositionsKennung = {New clsPositionsKennung(0, " "),
                                                        New clsPositionsKennung(1, "E", "Paket Ende"),
                                                        New clsPositionsKennung(4, "B", "Paket Anfang"),
                                                        New clsPositionsKennung(evrovanProjektauftrag.cAuftragAdrGruppe_Lieferant, "A", "Alternativ"),
                                                        New clsPositionsKennung(8, "V", "Eventual"),
                                                        New clsPositionsKennung(128, "I", "Ignorieren"),
                                                        New clsPositionsKennung(32, "P", "Pauschal"),
                                                        New clsPositionsKennung(64, "L", "Langtext"),
                                                        New clsPositionsKennung(1024, "K", "Ohne Berechnung", True),
                                                        New clsPositionsKennung(256, "D", "Einzelpreise"),
                                                        New clsPositionsKennung(512, "F", "Fixpreis", True),
                                                        New clsPositionsKennung(2, "O", "ohne Einzelartikel"),
                                                        New clsPositionsKennung(6, "BO"),
                                                        New clsPositionsKennung(12, "BV"),
                                                        New clsPositionsKennung(14, "BVO"),
                                                        New clsPositionsKennung(20, "BA"),
                                                        New clsPositionsKennung(22, "BAO"),
                                                        New clsPositionsKennung(40, "VP"),
                                                        New clsPositionsKennung(48, "AP"),
                                                        New clsPositionsKennung(65, "EL"),
                                                        New clsPositionsKennung(68, "BL"),
                                                        New clsPositionsKennung(70, "BOL"),
                                                        New clsPositionsKennung(72, "VL"),
                                                        New clsPositionsKennung(76, "BVL"),
                                                        New clsPositionsKennung(78, "BOVL"),
                                                        New clsPositionsKennung(80, "AL"),
                                                        New clsPositionsKennung(84, "BAL"),
                                                        New clsPositionsKennung(86, "BOAL"),
                                                        New clsPositionsKennung(104, "VLP"),
                                                        New clsPositionsKennung(112, "ALP"),
                                                        New clsPositionsKennung(129, "IE"),
                                                        New clsPositionsKennung(132, "BI"),
                                                        New clsPositionsKennung(134, "IBO"),
                                                        New clsPositionsKennung(136, "IV"),
                                                        New clsPositionsKennung(140, "IBV"),
                                                        New clsPositionsKennung(144, "IA"),
                                                        New clsPositionsKennung(148, "IBA"),
                                                        New clsPositionsKennung(150, "IBOA"),
                                                        New clsPositionsKennung(160, "IP"),
                                                        New clsPositionsKennung(168, "IVP"),
                                                        New clsPositionsKennung(176, "IAP"),
                                                        New clsPositionsKennung(192, "IL"),
                                                        New clsPositionsKennung(193, "IEL"),
                                                        New clsPositionsKennung(196, "IBL"),
                                                        New clsPositionsKennung(198, "IBLO"),
                                                        New clsPositionsKennung(200, "IVL"),
                                                        New clsPositionsKennung(204, "IBVL"),
                                                        New clsPositionsKennung(206, "IBOVL"),
                                                        New clsPositionsKennung(208, "IAL"),
                                                        New clsPositionsKennung(212, "IBAL"),
                                                        New clsPositionsKennung(214, "IBOAL"),
                                                        New clsPositionsKennung(224, "ILP"),
                                                        New clsPositionsKennung(232, "IVLP"),
                                                        New clsPositionsKennung(240, "IALP"),
                                                        New clsPositionsKennung(260, "BD"),
                                                        New clsPositionsKennung(268, "BVD"),
                                                        New clsPositionsKennung(332, "BVLD"),
                                                        New clsPositionsKennung(276, "BAD"),
                                                        New clsPositionsKennung(388, "BID"),
                                                        New clsPositionsKennung(324, "BLD"),
                                                        New clsPositionsKennung(340, "BALD"),
                                                        New clsPositionsKennung(388, "BID"),
                                                        New clsPositionsKennung(396, "BIVD"),
                                                        New clsPositionsKennung(404, "BIAD"),
                                                        New clsPositionsKennung(452, "BILD"),
                                                        New clsPositionsKennung(460, "BIVLD"),
                                                        New clsPositionsKennung(468, "BAILD"),
                                                        New clsPositionsKennung(852, "BALDF"),
                                                        New clsPositionsKennung(844, "BVLDF"),
                                                        New clsPositionsKennung(980, "BAILDF"),
                                                        New clsPositionsKennung(972, "BVILDF"),
                                                        New clsPositionsKennung(964, "BILDF"),
                                                        New clsPositionsKennung(1876, "BAKLDF"),
                                                        New clsPositionsKennung(1868, "BVKLDF"),
                                                        New clsPositionsKennung(1988, "BIKLDF"),
                                                        New clsPositionsKennung(96, "PL"),
                                                        New clsPositionsKennung(608, "PLF"),
                                                        New clsPositionsKennung(672, "IPF"),
                                                        New clsPositionsKennung(648, "IVF"),
                                                        New clsPositionsKennung(544, "PF"),
                                                        New clsPositionsKennung(640, "IF"),
                                                        New clsPositionsKennung(520, "VF"),
                                                        New clsPositionsKennung(528, "AF"),
                                                        New clsPositionsKennung(704, "ILF"),
                                                        New clsPositionsKennung(584, "VLF"),
                                                        New clsPositionsKennung(592, "ALF"),
                                                        New clsPositionsKennung(616, "VPLF"),
                                                        New clsPositionsKennung(736, "ILPF"),
                                                        New clsPositionsKennung(624, "ALPF"),
                                                        New clsPositionsKennung(516, "BF"),
                                                        New clsPositionsKennung(772, "BDF"),
                                                        New clsPositionsKennung(518, "BOF"),
                                                        New clsPositionsKennung(526, "BVOF"),
                                                        New clsPositionsKennung(534, "BAOF"),
                                                        New clsPositionsKennung(524, "BVF"),
                                                        New clsPositionsKennung(532, "BAF"),
                                                        New clsPositionsKennung(580, "BLF"),
                                                        New clsPositionsKennung(836, "BLDF"),
                                                        New clsPositionsKennung(582, "BOLF"),
                                                        New clsPositionsKennung(590, "BVOLF"),
                                                        New clsPositionsKennung(598, "BAOLF"),
                                                        New clsPositionsKennung(588, "BVLF"),
                                                        New clsPositionsKennung(596, "BALF"),
                                                        New clsPositionsKennung(708, "BILF"),
                                                        New clsPositionsKennung(964, "BILDF"),
                                                        New clsPositionsKennung(710, "BIOLF"),
                                                        New clsPositionsKennung(718, "BIVOLF"),
                                                        New clsPositionsKennung(726, "BIAOLF"),
                                                        New clsPositionsKennung(716, "BIVLF"),
                                                        New clsPositionsKennung(724, "BIALF"),
                                                        New clsPositionsKennung(513, "EF"),
                                                        New clsPositionsKennung(521, "EVF"),
                                                        New clsPositionsKennung(529, "EAF"),
                                                        New clsPositionsKennung(577, "ELF"),
                                                        New clsPositionsKennung(585, "EVLF"),
                                                        New clsPositionsKennung(593, "EALF"),
                                                        New clsPositionsKennung(705, "EILF"),
                                                        New clsPositionsKennung(713, "EIVLF"),
                                                        New clsPositionsKennung(721, "EIALF"),
                                                        New clsPositionsKennung(1028, "BK"),
                                                        New clsPositionsKennung(1284, "BKD"),
                                                        New clsPositionsKennung(1030, "BKO"),
                                                        New clsPositionsKennung(1092, "BKL"),
                                                        New clsPositionsKennung(1348, "BKDL"),
                                                        New clsPositionsKennung(1094, "BKOL"),
                                                        New clsPositionsKennung(1025, "EK"),
                                                        New clsPositionsKennung(1089, "EKL"),
                                                        New clsPositionsKennung(1088, "KL"),
                                                        New clsPositionsKennung(1056, "KP"),
                                                        New clsPositionsKennung(1536, "FK"),
                                                        New clsPositionsKennung(1540, "BKF"),
                                                        New clsPositionsKennung(1796, "BKDF"),
                                                        New clsPositionsKennung(1030, "BKO"),
                                                        New clsPositionsKennung(1604, "BKLF"),
                                                        New clsPositionsKennung(1606, "BKOLF"),
                                                        New clsPositionsKennung(1537, "EKF"),
                                                        New clsPositionsKennung(1601, "EKLF"),
                                                        New clsPositionsKennung(1600, "KLF"),
                                                        New clsPositionsKennung(1568, "KPF"),
                                                        New clsPositionsKennung(576, "LF"),
                                                        New clsPositionsKennung(1632, "KPFL"),
                                                        New clsPositionsKennung(1760, "KPFLI"),
                                                        New clsPositionsKennung(1032, "VK"),
                                                        New clsPositionsKennung(1040, "AK"),
                                                        New clsPositionsKennung(264, "VD"),
                                                        New clsPositionsKennung(272, "AD")}
        ' Returned as an untyped Array. Callers iterate it with For Each and treat each element as
        ' a clsPositionsKennung.
        Return Kennzeichen
    End Function

    'Liefert einen String mit den in 'Kennung' codierten Kennzeichen zurück.
    '   Kennung: Ganzzahl, die den Code repräsentiert
    'Entscheidend für Reihenfolge(!): Bedeutung. Pos 1. Pos zw. 8 und 33
    Public Shared Function KennungStringAufbauenGeerbte(ByVal Kennung As Integer) As String

        Dim Kennzeichen As Array = PositionsKennungen()
        Dim o As clsPositionsKennung
        Dim strKnz As String = ""

        ' Only one-letter entries take part. The 0/" " entry also has length 1, and 0 And Kennung
        ' is always 0, so the result always starts with a space. Example for 68: the space is
        ' added, then B (4) and L (64) pass while E (1), V (8), P (32) and I (128) fail, giving "
        ' BL". An "A" is also added if every bit of cAuftragAdrGruppe_Lieferant is set in 68.
        For Each o In Kennzeichen
            ' Subset test: a flag counts only when all of its bits are present in Kennung, so
            ' combined values are split back into their base letters.
            If o.KennungString.Length = 1 AndAlso ((o.Kennung And Kennung) = o.Kennung) Then
                strKnz &= o.KennungString
            End If
        Next

        Return strKnz
    End Function

    ''' <summary>
    ''' Looks up an exact value only, e.g. 76 gives "BVL". A value with no table entry, such as 3
    ''' (E+O), returns " ", which is the same result as the zero entry, so a caller cannot tell the
    ''' two apart.
    ''' </summary>
    Public Shared Function KennungStringAufbauen(ByVal Kennung As Integer) As String
        Dim Kennzeichen As Array = PositionsKennungen()
        Dim o As clsPositionsKennung

        For Each o In Kennzeichen
            If o.Kennung = Kennung Then
                Return o.KennungString
            End If
        Next

        Return " "
    End Function


    'Überprüft einen übergebenen Kennungs-String
    '   KennungSt: Codierung der Kennzeichen als mehrbuchstabiger String
    'Liefert als Ergebnis des Funktionsprozesses 'True',
    'bei Vergleichung mit existierenden Kombinatzionen(Variable;'Buchstabe' es existiert)
    Public Shared Function AB_KennungStringCheck(ByRef KennungSt As String, ByRef Kennung As Integer) As Boolean

        ' Convenience overload that checks against the full table from PositionsKennungen.
        Return AB_KennungStringCheck(PositionsKennungen(), KennungSt, Kennung)

    End Function

    ''' <summary>
    ''' Works in two directions. With a letter string, it sums the letter values and looks up the
    ''' matching table entry. With a blank string, it checks the incoming numeric Kennung instead.
    ''' Both ByRef arguments are overwritten with the table's values on success and reset on
    ''' failure.
    ''' </summary>
    Public Shared Function AB_KennungStringCheck(ByVal objKennungen As Array, ByRef KennungSt As String, ByRef Kennung As Integer) As Boolean

        Dim strKennung As String = ""
        Dim intI As Integer
        Dim lngKennungAddiert As Integer
        Dim colREFKennung As New Collection

        ' Trim makes the " " written by a failure count as blank. A second call after a failure
        ' therefore takes the numeric path with Kennung 0, matches the zero entry and returns True
        ' with " ".
        If Trim$(KennungSt) <> "" Then
            'Generierung der Kennzeichen-Referenzdaten
            colREFKennung.Add(Key:="E", Item:=1)
            colREFKennung.Add(Key:="O", Item:=2)
            colREFKennung.Add(Key:="B", Item:=4)
            colREFKennung.Add(Key:="V", Item:=8)
            colREFKennung.Add(Key:="A", Item:=cAuftragAdrGruppe_Lieferant)
            colREFKennung.Add(Key:="P", Item:=32)
            colREFKennung.Add(Key:="L", Item:=64)
            colREFKennung.Add(Key:="I", Item:=128)
            colREFKennung.Add(Key:="D", Item:=256)
            colREFKennung.Add(Key:="F", Item:=512S)
            colREFKennung.Add(Key:="K", Item:=1024S)
            colREFKennung.Add(Key:="U", Item:=2048S)
            ' Collection keys compare without regard to case, so "bl" sums like "BL". Letter
            ' values are added, not OR-ed, so a repeated letter counts twice; "BB" gives 8 and
            ' then matches "V".
            strKennung = Trim$(KennungSt)
            'Kennungsberechnung
            For intI = 1 To Len(strKennung)
                Try
                    ' A letter with no key, or a space inside the string such as "B L", makes the
                    ' keyed lookup throw. The catch resets Kennung to 0 and KennungSt to " " and
                    ' returns False at once.
                    lngKennungAddiert += colREFKennung(Mid$(strKennung, intI, 1))
                Catch ex As Exception
                    Kennung = 0
                    KennungSt = " "
                    Return False
                End Try
            Next
        Else
            ' Numeric path: the caller's Kennung is checked as it is, and its letter string is
            ' filled in from the table.
            lngKennungAddiert = Kennung
        End If
        ' *** Aufbereitung der Kennung
        For Each oKennung As clsPositionsKennung In objKennungen
            ' Takes the first entry with exactly this value. On a match KennungSt is replaced by
            ' the table's spelling, so input "LB" sums to 68 and comes back as "BL" with Kennung
            ' 68.
            If oKennung.Kennung = lngKennungAddiert Then
                KennungSt = oKennung.KennungString
                Kennung = lngKennungAddiert
                Return True
            End If
        Next

        ' Reached when no entry carries the sum, e.g. "EO" = 3. Both outputs are reset and the
        ' result is False.
        KennungSt = 0
        Kennung = 0
        Return False

    End Function
#End Region

#Region " Konstanten-Übersetzer "
    'Übersetzt die Konstanten für 'Stati'
    Public Shared Function AB_GetStringFromStatus(ByVal Konst As Integer) As String
        ' Two code families share names here. Multiples of 10 from 10 to 120 map one to one. The
        ' small codes 0, 8, 2 and 4 reuse the names of 20, 40, 50 and 80, and 6 maps only to
        ' Wartungsauftrag. Any other value, including odd numbers, returns the out-of-range text
        ' instead of throwing.
        Select Case Konst
            Case 10 : Return "Blankett" 'Blankett   'Evtl. nutzlos!
            Case 0, 20 : Return "Angebot"
            Case 30 : Return "Materialbedarf" 'Nur Strukturauftrag
            Case 8, 40 : Return "Auftrag"
            Case 2, 50 : Return "Lieferschein"
            Case 60 : Return "Abschlagrechnung"
            Case 70 : Return "Schlussrechnung"
            Case 4, 80 : Return "Gutschrift"
            Case 90 : Return "Bestellung"
            Case 100 : Return "Regierechnung"
            Case 110 : Return "Sammelrechnung"
            Case 120 : Return "Wartungsrechnung"
            Case 6 : Return "Wartungsauftrag"

            Case Else : Return "Ausserhalb des Bereichs"
        End Select

    End Function

#End Region

#Region " Vorgänge "

#Region " Vorgänge verwalten "  'ab 03.07.2014
    ''' <summary>
    ''' Appends elements without keys, in array order, skipping Nothing. Duplicates are kept, and an
    ''' empty inner collection adds nothing. Every getter below returns a collection even when its
    ''' query fails, so no inner collection is Nothing here.
    ''' </summary>
    Public Shared Function VereinigeCollections(C() As Collection) As Collection
        Dim Vereint As New Collection
        For Each OneC In C
            For Each Element In OneC
                If Element IsNot Nothing Then
                    Vereint.Add(Element)
                End If
            Next
        Next
        Return Vereint
    End Function

    'Liefert alle Akten eines Auftrags zurück.
    Public Shared Function GetVorhandeneVorgangsarten(ByVal objCon As SqlClient.SqlConnection, ByVal AuftragNr As String, Optional ByVal IgnoriereAngebote As Boolean = False) As Collection
        ' Both branches keep the same order: offers, order confirmation and final invoice, credit
        ' notes, delivery notes, then invoices. IgnoriereAngebote only drops the offers. Each
        ' getter swallows its own errors, so a failed query shows up as missing entries, not as an
        ' exception.
        If IgnoriereAngebote Then
            Return VereinigeCollections({GetVorhandeneAuftragUndSchlußrech(objCon, AuftragNr),
                                         GetVorhandeneGutschriften(objCon, AuftragNr),
                                         GetVorhandeneLieferscheine(objCon, AuftragNr),
                                         GetVorhandeneRechnungen(objCon, AuftragNr)})
        Else
            Return VereinigeCollections({GetVorhandeneAngebote(objCon, AuftragNr, False),
                                         GetVorhandeneAuftragUndSchlußrech(objCon, AuftragNr),
                                         GetVorhandeneGutschriften(objCon, AuftragNr),
                                         GetVorhandeneLieferscheine(objCon, AuftragNr),
                                         GetVorhandeneRechnungen(objCon, AuftragNr)})
        End If
    End Function

    Public Shared Function GetVorhandeneAngebote(ByVal objCon As SqlClient.SqlConnection, ByVal AuftragNr As String, Optional ByVal LiefereAngeboteNACHTRKZ As Boolean = False) As Collection
        Dim VorhandeneAngebote As New Collection
        Try
            ' The inner join keeps only offers that have position rows with the same NACHTRKZ.
            ' GROUP BY yields one row per AngebotNr/NACHTRKZ pair. The order number is placed in
            ' the SQL text as a literal, with apostrophes doubled so the quoted string stays
            ' closed.
            Dim ds As DataSet = OpenDataset(objCon, "SELECT Auftrag_Angebote.AngebotNr, Auftrag_Angebote.NACHTRKZ FROM Auftrag_Angebote" &
                                                    " INNER JOIN Auftrag_Positionen_Angebot ON Auftrag_Angebote.AuftragNr=Auftrag_Positionen_Angebot.AuftragNr AND Auftrag_Angebote.NACHTRKZ=Auftrag_Positionen_Angebot.NACHTRKZ" &
                                                    " WHERE Auftrag_Angebote.AuftragNr='" & Replace(AuftragNr, "'", "''") & "' GROUP BY AngebotNr, Auftrag_Angebote.NACHTRKZ")
            If ds.Tables(0).Rows.Count > 0 Then
                For Each dr As DataRow In ds.Tables(0).Rows
                    ' One entry per offer and supplement pair. The last constructor argument is
                    ' True here and False in the fallback branch below.
                    VorhandeneAngebote.Add(New clsProjektauftragVorgangsart(objCon, AuftragNr, evrovanProjektauftrag.TypAuftragStatus.StatusAngebot, dr("AngebotNr").ToString, dr("NACHTRKZ").ToString, True))
                Next
            Else 'Realität alter Daten.
                ' Runs only when the first query finds no rows. It reads offer numbers from
                ' Auftrag joined with the offer positions, without any NACHTRKZ.
                ds = OpenDataset(objCon, "SELECT AngebotNr FROM Auftrag" &
                                         " INNER JOIN Auftrag_Positionen_Angebot ON Auftrag.AuftragNr=Auftrag_Positionen_Angebot.AuftragNr" &
                                         " WHERE Auftrag.AuftragNr='" & Replace(AuftragNr, "'", "''") & "' GROUP BY AngebotNr")
                If ds.Tables(0).Rows.Count > 0 Then
                    ' Only the first grouped row is used even if several AngebotNr exist, and the
                    ' supplement code is passed as an empty string.
                    VorhandeneAngebote.Add(New clsProjektauftragVorgangsart(objCon, AuftragNr, evrovanProjektauftrag.TypAuftragStatus.StatusAngebot, ds.Tables(0).Rows(0)("AngebotNr").ToString, "", False))
                End If
            End If
        Catch ex As Exception

        End Try
        ' If a query or constructor throws midway, the entries added so far are still returned, so
        ' the list can be partial.
        Return VorhandeneAngebote
    End Function

    'Liefert ein für die Vorgänge zuständiges Nachtragskennzeichen aller nicht gesperrten Angebote zurück.
    Public Shared Function GetVorhandeneAngeboteNachträgeAktiv(ByVal objCon As SqlClient.SqlConnection, ByVal AuftragNr As String) As Collection
        Dim VorhandeneNACHTRKZs As New Collection
        Try
            ' The join matches on AuftragNr only, so every NACHTRKZ of the order is returned once
            ' the order has any offer position. Grouping by NACHTRKZ and LfdNr with ORDER BY LfdNr
            ' gives one entry per sequence number, in ascending order.
            Dim ds As DataSet = OpenDataset(objCon, "SELECT Auftrag_Angebote.NACHTRKZ,Auftrag_Angebote.LfdNr FROM Auftrag_Angebote" &
                                                    " INNER JOIN Auftrag_Positionen_Angebot ON Auftrag_Angebote.AuftragNr=Auftrag_Positionen_Angebot.AuftragNr" &
                                                    " WHERE Auftrag_Angebote.AuftragNr='" & Replace(AuftragNr, "'", "''") & "' GROUP BY Auftrag_Angebote.NACHTRKZ,Auftrag_Angebote.LfdNr" &
                                                    " ORDER BY Auftrag_Angebote.LfdNr")
            For Each dr As DataRow In ds.Tables(0).Rows
                ' Uses the four-argument constructor, which receives only the supplement code and
                ' no AngebotNr.
                VorhandeneNACHTRKZs.Add(New clsProjektauftragVorgangsart(objCon, AuftragNr, evrovanProjektauftrag.TypAuftragStatus.StatusAngebot, dr("NACHTRKZ").ToString))
            Next
        Catch ex As Exception

        End Try
        Return VorhandeneNACHTRKZs
    End Function

    Public Shared Function GetVorhandeneAuftragUndSchlußrech(ByVal objCon As SqlClient.SqlConnection, ByVal AuftragNr As String) As Collection
        Dim vorhandeneAuftragUndSchlußrechnung As New Collection
        Try
            ' The join with Auftrag_Positionen means an order without positions gives an empty
            ' collection.
            Dim ds As DataSet = OpenDataset(objCon, "SELECT Auftrag.Anzeige_AuftragNr, Auftrag.RechnungNr FROM Auftrag" &
                                                    " INNER JOIN Auftrag_Positionen ON Auftrag.AuftragNr=Auftrag_Positionen.AuftragNr" &
                                                    " WHERE Auftrag.AuftragNr='" & Replace(AuftragNr, "'", "''") & "' GROUP BY Auftrag.Anzeige_AuftragNr, Auftrag.RechnungNr")
            If ds.Tables(0).Rows.Count > 0 Then
                With ds.Tables(0).Rows(0)
                    ' Only the first grouped row is read. The confirmation entry is always added
                    ' before any final invoice entry, using the display number Anzeige_AuftragNr.
                    vorhandeneAuftragUndSchlußrechnung.Add(New clsProjektauftragVorgangsart(objCon, AuftragNr, evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung, .Item("Anzeige_AuftragNr").ToString))
                    ' The final invoice is listed only when Auftrag.RechnungNr is set; for DBNull
                    ' only the confirmation is returned.
                    If Not IsDBNull(.Item("RechnungNr")) Then
                        vorhandeneAuftragUndSchlußrechnung.Add(New clsProjektauftragVorgangsart(objCon, AuftragNr, evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung, .Item("RechnungNr").ToString))
                    End If
                End With
            End If
        Catch ex As Exception

        End Try

        Return vorhandeneAuftragUndSchlußrechnung
    End Function

    Public Shared Function GetVorhandeneLieferscheine(ByVal objCon As SqlClient.SqlConnection, ByVal AuftragNr As String) As Collection
        Dim vorhandeneLieferscheine As New Collection
        Dim ds As DataSet
        Try
            ' No join and no ORDER BY, so there is one entry per delivery note row, in whatever
            ' order the database returns them.
            ds = OpenDataset(objCon, "SELECT LieferscheinNr FROM Auftrag_Lieferschein WHERE Lieferschein_AuftragNr='" & Replace(AuftragNr, "'", "''") & "'")
            For Each dr As DataRow In ds.Tables(0).Rows
                vorhandeneLieferscheine.Add(New clsProjektauftragVorgangsart(objCon, AuftragNr, evrovanProjektauftrag.TypAuftragStatus.StatusLieferschein, dr("LieferscheinNr").ToString))
            Next
        Catch ex As Exception

        End Try
        Return vorhandeneLieferscheine
    End Function

    Public Shared Function GetVorhandeneRechnungen(ByVal objCon As SqlClient.SqlConnection, ByVal AuftragNr As String) As Collection
        Dim vorhandeneRechnungen As New Collection
        Dim ds As DataSet
        Try
            ds = OpenDataset(objCon, "SELECT RechnungNr FROM Auftrag_Rechnungen WHERE Rechnung_AuftragNr='" & Replace(AuftragNr, "'", "''") & "'")
            For Each dr As DataRow In ds.Tables(0).Rows
                ' Every row of Auftrag_Rechnungen becomes a StatusAbschlagRechnung entry. Final
                ' invoices come from Auftrag.RechnungNr in GetVorhandeneAuftragUndSchlußrech
                ' instead.
                vorhandeneRechnungen.Add(New clsProjektauftragVorgangsart(objCon, AuftragNr, evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung, dr("RechnungNr").ToString))
            Next
        Catch ex As Exception

        End Try
        Return vorhandeneRechnungen
    End Function

    Public Shared Function GetVorhandeneGutschriften(ByVal objCon As SqlClient.SqlConnection, ByVal AuftragNr As String) As Collection
        Dim vorhandeneGutschriften As New Collection
        Dim ds As DataSet
        Try
            ' Same single-table pattern as the delivery notes: one entry per credit note row, and
            ' a partial list on error.
            ds = OpenDataset(objCon, "SELECT GutschriftNr FROM Auftrag_Gutschriften WHERE Gutschrift_AuftragNr='" & Replace(AuftragNr, "'", "''") & "'")
            For Each dr As DataRow In ds.Tables(0).Rows
                vorhandeneGutschriften.Add(New clsProjektauftragVorgangsart(objCon, AuftragNr, evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift, dr("GutschriftNr").ToString))
            Next
        Catch ex As Exception

        End Try
        Return vorhandeneGutschriften
    End Function

#End Region


#End Region
    Public Shared Sub AngebotSperrenChecken(ByVal Con As SqlClient.SqlConnection, ByVal AuftragNr As String, ByVal WurdeGeradeGedruckt As Boolean, ByVal WechselInStatusAuftrag As Boolean)
        ' Locks the offer either right after printing or when it changes to order status, each
        ' only if its setting is on; a missing setting counts as False. Because And evaluates both
        ' sides, the setting is read even when the flag argument is False. Both branches make the
        ' same call, and this sub only ever sets the lock.
        If VorgabeBool.GetVorgabewert(AuftragVorgabenKeys.AngebotNachDruckSperren, False) And WurdeGeradeGedruckt Then
            AB_RechnungÄndern(Con, AuftragNr, "", "AngebotGesperrt", True, False)
        ElseIf VorgabeBool.GetVorgabewert(AuftragVorgabenKeys.AngebotNachWechselnInAuftragSperren, False) And WechselInStatusAuftrag Then
            AB_RechnungÄndern(Con, AuftragNr, "", "AngebotGesperrt", True, False)
        End If
    End Sub


    'Gesperrte Vorgänge können ent- bzw. ge-sperrt werden
    Public Shared Sub VorgangEntSperren(ByVal Con As SqlClient.SqlConnection, ByVal AuftragNr As String,
                                 ByVal AuftragStatus As TypAuftragStatus, ByVal SonstKey As String, ByVal Sperren As Boolean)
        ' Partial invoices are handled first: SonstKey identifies the invoice, the field name is
        ' empty and the last flag is True. The other kinds pass an empty key, a named field and
        ' False.
        If AuftragStatus = TypAuftragStatus.StatusAbschlagRechnung Then
            AB_RechnungÄndern(Con, AuftragNr, SonstKey, "", Sperren, True)
        Else
            ' Status values not listed below fall through without any change.
            Select Case AuftragStatus
                ' MinStatus is treated the same as an offer and toggles AngebotGesperrt.
                Case TypAuftragStatus.MinStatus, TypAuftragStatus.StatusAngebot
                    AB_RechnungÄndern(Con, AuftragNr, "", "AngebotGesperrt", Sperren, False)
                Case TypAuftragStatus.StatusGutschrift
                    ' Credit notes skip AB_RechnungÄndern. The typed adapter loads the row by
                    ' order and credit note number, and the GutschriftGedruckt flag serves as the
                    ' lock. Only the first row is changed, and nothing happens if no row is found.
                    With New tblAuftrag_GutschriftenTableAdapters.Auftrag_GutschriftenTableAdapter
                        Dim ds As tblAuftrag_Gutschriften.Auftrag_GutschriftenDataTable = .GetGutschrift(AuftragNr, SonstKey)
                        If ds.Rows.Count > 0 Then
                            DirectCast(ds.Rows(0), tblAuftrag_Gutschriften.Auftrag_GutschriftenRow).GutschriftGedruckt = Sperren
                            .Update(ds)
                        End If
                    End With
                Case TypAuftragStatus.StatusSchlußRechnung
                    ' A final invoice's lock is its RechnungGedruckt field, set or cleared
                    ' according to Sperren.
                    AB_RechnungÄndern(Con, AuftragNr, "", "RechnungGedruckt", Sperren, False)

            End Select

        End If
    End Sub

End Class
