' Builds and runs the SQL behind an order's print texts, print dates and position lists, keyed by
' order number and a status code. Statuses with several documents per order (delivery notes,
' partial invoices, credit notes, and offers when several are allowed) also need a second key,
' passed as SonstKey or Key2. The status picks the table through AB_GetPositionenSource,
' AB_GetUnterPositionenSource or AB_GetPosBemerkungSource. Several builders first map the status
' through GetStatusFürUnterpos. The *SQL functions only return query text for callers to run,
' while the rest query or write through the caller's connection. Every string value is inlined
' through SqlText, and Option Compare Text makes the = and <> string tests in this file
' case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Imports Quatero.Basis
Imports System.Windows.Forms
Imports Quatero.Basis.Datentypen

Partial Public Class evrovanProjektauftrag

    ''' <summary>
    ''' Doubles each single quote so the value stays inside one '...' SQL literal, e.g. ab'c becomes
    ''' ab''c. All string values in this file's queries pass through here.
    ''' </summary>
    Private Shared Function SqlText(ByVal Wert As String) As String
        Return Replace(Wert, "'", "''")
    End Function

    ''' <summary>
    ''' Reads the intro (VText), closing (sText) and payment (ZText) texts from Auftrag_Texte into
    ''' the ByRef outputs. It returns True when a row was found. On a miss all three outputs are set
    ''' to empty strings, so they never keep the caller's old values.
    ''' </summary>
    Public Shared Function AB_GetDruckTexte(ByVal objCon As SqlConnection, ByRef VorText As String, ByRef SchlussText As String, _
   ByRef ZahlText As String, _
   ByVal AuftragNr As String, _
   ByVal Status As Integer, _
   Optional ByVal SonstKey As String = "", Optional ByVal MehrereAngeboteMöglich As Boolean = False) As Boolean
        Dim ToReturn As Boolean = False
        Dim objDs As DataSet

        Dim StatusMitEigenemText As Boolean
        ' These statuses hold one text per order and status. An offer does too, unless several
        ' offers are allowed; then each offer has its own row keyed by LfdNr.
        Select Case Status
            Case StatusBlankett, StatusMaterialBedarf, StatusAuftragBestätigung, StatusSchlußRechnung
                StatusMitEigenemText = True
            Case StatusAngebot
                StatusMitEigenemText = Not MehrereAngeboteMöglich
            Case Else
                StatusMitEigenemText = False
        End Select

        If StatusMitEigenemText Then
            objDs = OpenDataset(objCon, "SELECT * FROM Auftrag_Texte WHERE AuftragNr='" & SqlText(AuftragNr) & "' AND Status=" & Status)
        Else
            ' Keyed lookup. Both sides are right-trimmed, so trailing blanks stored in LfdNr or
            ' passed in SonstKey do not stop a match.
            If SonstKey <> "" OrElse (Status = evrovanProjektauftrag.StatusAngebot And MehrereAngeboteMöglich) Then
                objDs = OpenDataset(objCon, "SELECT * FROM Auftrag_Texte WHERE AuftragNr='" & SqlText(AuftragNr) & "' AND Status=" & Status & " AND (RTRIM(LfdNr)='" & SqlText(RTrim(SonstKey)) & "')")
                ' In multi-offer mode an empty key that found nothing falls back to the row whose
                ' LfdNr is NULL, which then acts as the text for the unnamed offer.
                If objDs.Tables(0).Rows.Count = 0 AndAlso RTrim(SonstKey) = "" AndAlso (Status = evrovanProjektauftrag.StatusAngebot And MehrereAngeboteMöglich) Then
                    objDs = OpenDataset(objCon, "SELECT * FROM Auftrag_Texte WHERE AuftragNr='" & SqlText(AuftragNr) & "' AND Status=" & Status & " AND (LfdNr IS NULL)")
                End If
            Else
                ' A status without its own text and without a key takes any row of that status;
                ' only the first one is read below.
                objDs = OpenDataset(objCon, "SELECT * FROM Auftrag_Texte WHERE AuftragNr='" & SqlText(AuftragNr) & "' AND Status=" & Status)
            End If
        End If

        ' Only the first returned row is used; any further matches are ignored.
        If objDs.Tables(0).Rows.Count > 0 Then
            With objDs.Tables(0).Rows(0)
                VorText = .Item("VText").ToString()
                SchlussText = .Item("sText").ToString()
                ZahlText = .Item("ZText").ToString()
                ' RTF texts ending in "\par }" plus CR LF (6 + 2 = 8 characters) lose that tail
                ' and get a bare "}". This drops the trailing empty paragraph but keeps the
                ' closing brace, e.g. "{\rtf1 abc\par }" & vbCrLf becomes "{\rtf1 abc}". Because
                ' of Option Compare Text, "\PAR }" matches as well.
                If UtilString.IsRTFText(VorText) Then
                    If Right(VorText, 8) = "\par }" & vbCrLf Then VorText = Left(VorText, Len(VorText) - 8) + "}"
                End If
                If UtilString.IsRTFText(SchlussText) Then
                    If Right(SchlussText, 8) = "\par }" & vbCrLf Then SchlussText = Left(SchlussText, Len(SchlussText) - 8) + "}"
                End If
                If UtilString.IsRTFText(ZahlText) Then
                    If Right(ZahlText, 8) = "\par }" & vbCrLf Then ZahlText = Left(ZahlText, Len(ZahlText) - 8) + "}"
                End If
            End With
            ToReturn = True
        Else
            VorText = ""
            SchlussText = ""
            ZahlText = ""
        End If
        Return ToReturn
    End Function

    ''' <summary>
    ''' Returns the stored print date for an order document, or today when no row exists. MengeAus
    ''' is also an output: it is read from the row, and NULL gives 1. Without a row it keeps the
    ''' value the caller passed in, and a 0 is always turned into 1 at the end.
    ''' </summary>
    Public Shared Function GetDruckDatum(ByVal objCon As SqlConnection, ByVal AuftragNr As String, ByVal Status As Integer, ByVal SonstKey As String, Optional ByRef MengeAus As Integer = 1) As Date
        Dim Druckdatum
        Dim Nummer As String
        Dim objDs As DataSet

        ' Single-document statuses, including offers whatever the multi-offer setting, are looked
        ' up by order and status only. All other statuses also match on the Nummer column.
        If (Status = StatusAngebot) Or (Status = StatusBlankett) Or (Status = StatusMaterialBedarf) Or (Status = StatusAuftragBestätigung) Or (Status = StatusSchlußRechnung) Then
            Nummer = ""
            objDs = OpenDataset(objCon, _
                            "SELECT * FROM Auftrag_DruckDatum WHERE [AuftragNr]='" & SqlText(AuftragNr) & "' AND Status=" & Status)
        Else
            Nummer = SonstKey
            ' An empty key becomes the first 8 characters of the status name. SetDruckDatum
            ' derives the same value, so a date written there without a key is found here.
            If Nummer = "" Then Nummer = Left(AB_GetStringFromStatus(Status), 8)
            objDs = OpenDataset(objCon, _
                            "SELECT * FROM Auftrag_DruckDatum WHERE [AuftragNr]='" & SqlText(AuftragNr) & "' AND Status=" & Status & " AND [Nummer]='" & SqlText(Nummer) & "'")
        End If
        ' Druckdatum is untyped, so the stored DruckDatum value is returned as it is and converted
        ' to Date on return.
        Druckdatum = Today

        If objDs.Tables(0).Rows.Count > 0 Then
            With objDs.Tables(0).Rows(0)
                Druckdatum = .Item("DruckDatum")
                If IsDBNull(.Item("MengeAus")) Then
                    MengeAus = 1
                Else
                    MengeAus = .Item("MengeAus")
                End If
            End With
        End If

        ' A stored or passed MengeAus of 0 is treated as 1; negative values pass through
        ' unchanged.
        If MengeAus = 0 Then MengeAus = 1

        Return Druckdatum
    End Function

    ''' <summary>
    ''' Writes a print date as an upsert. It first selects a matching row, then issues UPDATE when
    ''' one exists and INSERT otherwise. The date goes in as a parameter, while status, MengeAus and
    ''' the texts are inlined.
    ''' </summary>
    Public Shared Sub SetDruckDatum(ByVal objCon As SqlConnection, ByVal AuftragNr As String, ByVal Status As Integer, ByVal SonstKey As String, ByVal Druckdatum As Date, Optional ByVal MengeAus As Integer = 1)
        Dim SuchNummer As String
        Dim Nummer As String
        Dim objDs As DataSet

        ' When SonstKeyRelevant reports no key, the lookup and the UPDATE ignore Nummer. The
        ' UPDATE then sets Nummer to SonstKey on every row of this order and status.
        If SonstKeyRelevant(Status, False) = False Then 'Wenn kein sonstkey relevant
            SuchNummer = ""
            Nummer = "Nummer='" & SqlText(SonstKey) & "'"
            objDs = OpenDataset(objCon, _
                                "SELECT * FROM Auftrag_DruckDatum WHERE [AuftragNr]='" & SqlText(AuftragNr) & "' AND Status=" & Status)
        Else
            ' An empty key is replaced by the 8-character status name, the same rule GetDruckDatum
            ' uses. SuchNummer narrows both the lookup and the UPDATE to that Nummer.
            If SonstKey = "" Then
                SuchNummer = " AND Nummer='" & SqlText(Left(AB_GetStringFromStatus(Status), 8)) & "'"
                Nummer = "Nummer='" & SqlText(Left(AB_GetStringFromStatus(Status), 8)) & "'"
            Else
                SuchNummer = " AND Nummer='" & SqlText(SonstKey) & "'"
                Nummer = "Nummer='" & SqlText(SonstKey) & "'"
            End If
            objDs = OpenDataset(objCon, _
                                "SELECT * FROM Auftrag_DruckDatum WHERE [AuftragNr]='" & SqlText(AuftragNr) & "' AND Status=" & Status & SuchNummer)
        End If

        ' The command runs on the caller's connection, which must be open when ExecuteNonQuery
        ' runs.
        Dim objCmd As New SqlCommand()

        objCmd.Connection = objCon
        objCmd.CommandType = CommandType.Text
        ' Passing the date as a typed DateTime parameter keeps its value independent of how dates
        ' would be formatted as text.
        objCmd.Parameters.Add("@DruckDatum", SqlDbType.DateTime)
        objCmd.Parameters("@DruckDatum").Value = Druckdatum

        ' Any existing row means update. Its SET also rewrites Nummer from the clause built above.
        If objDs.Tables(0).Rows.Count > 0 Then
            objCmd.CommandText = "UPDATE Auftrag_Druckdatum SET DruckDatum=@DruckDatum,MengeAus=" & MengeAus & "," & Nummer & " WHERE AuftragNr='" & SqlText(AuftragNr) & "' AND Status=" & Status & SuchNummer
        Else
            objCmd.CommandText = "INSERT INTO Auftrag_Druckdatum(AuftragNr,Status,Nummer,DruckDatum,MengeAus) VALUES('" & SqlText(AuftragNr) & "'," & Status & ",'" & SqlText(SonstKey) & "',@DruckDatum," & MengeAus & ")"
        End If

        objCmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Works backwards from a price per minute to labour cost price. The hourly rate minus the
    ''' per-hour allowance is divided by 1 + (wage costs + overheads)/divisor to get the base wage,
    ''' multiplied by 1 + wage costs/divisor, and the allowance is added back. Example: 1.00 per
    ''' minute, overheads 50, wage costs 30, allowance 6, divisor 100 gives (60 - 6) / 1.8 = 30,
    ''' then 30 * 1.3 = 39, then 39 + 6 = 45.
    ''' </summary>
    Public Shared Function CalcLohnSelbstkosten(ByVal PreisProMinute As Double, ByVal Gemeinkosten As Double, ByVal LohnGebKosten As Double, ByVal AuslösungProStd As Double, Optional ByVal DivGemeinLohngeb As Double = 100) As Double
        Return ((PreisProMinute * 60 - AuslösungProStd) / _
        (1 + (LohnGebKosten + Gemeinkosten) / DivGemeinLohngeb)) * _
        (1 + LohnGebKosten / DivGemeinLohngeb) + AuslösungProStd
    End Function

    ''' <summary>
    ''' Loads every additional-text row of one kind for the order into ResultDS, ordered by LfdNr.
    ''' The enum value is inlined as its number.
    ''' </summary>
    Public Shared Sub LoadAuftragZusatzText(ByVal objCon As SqlConnection, ByVal AuftragNr As String, ByVal TextArt As TypGAEBZusatzTextArt, ByRef ResultDS As DataSet)
        ResultDS = OpenDataset(objCon, "SELECT * FROM Auftrag_GAEB_ZusText" & _
        " WHERE AuftragNr='" & SqlText(AuftragNr) & "' AND TextArt=" & TextArt & " ORDER BY LfdNr")
    End Sub

    ''' <summary>
    ''' Returns a SELECT on the sub-position table for the normalized status. The table is narrowed
    ''' by SonstKey for delivery notes, partial invoices and credit notes, and by LfdZaehler unless
    ''' it is 0.
    ''' </summary>
    Public Shared Function AB_GetUnterPositionenSourceSQL(ByVal AuftragNr As String, ByVal Key2 As String, ByVal AuftragStatus As TypAuftragStatus, Optional ByVal LfdZaehler As Long = 0) As String
        ' The status is mapped first, so both the table choice and the SonstKey switch below work
        ' on the mapped value.
        AuftragStatus = GetStatusFürUnterpos(AuftragStatus)

        Dim sSource As String = AB_GetUnterPositionenSource(AuftragStatus)

        Dim SonstKeyFeld As String
        Select Case AuftragStatus
            Case TypAuftragStatus.StatusLieferschein, TypAuftragStatus.StatusAbschlagRechnung, evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift
                SonstKeyFeld = "SonstKey='" & SqlText(Key2) & "'"
            Case Else
                SonstKeyFeld = ""
        End Select

        sSource = "SELECT * FROM [" & sSource & "] WHERE AuftragNr='" & SqlText(AuftragNr) & "' AND Status=" & GetStatusFürUnterpos(AuftragStatus)
        If SonstKeyFeld <> "" Then
            sSource = sSource & " AND " & SonstKeyFeld
        End If
        ' 0 means all positions; e.g. 17 appends " AND LfdZaehler=17".
        If LfdZaehler <> 0 Then sSource = sSource & " AND LfdZaehler=" & LfdZaehler

        Return sSource
    End Function

    ''' <summary>
    ''' Builds the print query for sub-positions. Each row is left-joined to the row with the next
    ''' LfdNummer in the same position (LfdZaehler), order and, for keyed statuses, SonstKey.
    ''' NächsteLfdNummer carries that successor's number, or -1 when there is none. For rows 1, 2, 3
    ''' of one position it yields 2, 3 and -1, which marks the last sub-position.
    ''' </summary>
    Public Shared Function AB_GetUnterPositionenDruckenSourceSQL(ByVal AuftragNr As String, ByVal Key2 As String, ByVal AuftragStatus As TypAuftragStatus) As String
        Dim Join As String
        Dim JoinNext As String
        Dim sSource As String
        Dim SonstKeyFeld As String
        Dim JoinWhere As String = " AND "

        AuftragStatus = GetStatusFürUnterpos(AuftragStatus)
        sSource = AB_GetUnterPositionenSource(AuftragStatus)

        ' The key filter is qualified with the table name because both join sides have a SonstKey
        ' column.
        SonstKeyFeld = sSource & "."

        Select Case AuftragStatus
            Case TypAuftragStatus.StatusLieferschein, TypAuftragStatus.StatusAbschlagRechnung, TypAuftragStatus.StatusGutschrift
                SonstKeyFeld = SonstKeyFeld & "SonstKey='" & SqlText(Key2) & "'"
                ' For keyed statuses the successor must also belong to the same document, so the
                ' join condition gains SonstKey equality.
                JoinWhere = JoinWhere & sSource & ".SonstKey=" & sSource & "_1.SonstKey"
            Case Else
                SonstKeyFeld = ""
                JoinWhere = ""
        End Select

        JoinNext = sSource & " AS " & sSource & "_1 ON (" & sSource & ".LfdZaehler= " & sSource & "_1.LfdZaehler)" & _
        " AND (" & sSource & ".LfdNummer+1= " & sSource & "_1.LfdNummer) AND (" & sSource & ".AuftragNr = " & sSource & "_1.AuftragNr " & JoinWhere & ")"
        Join = sSource & " LEFT JOIN " & JoinNext

        ' The _1.Status test accepts either a successor of the same status or a NULL from the left
        ' join, so rows without a successor stay in the result.
        Dim SQL As String = "SELECT " & sSource & ".*,ISNULL(" & sSource & "_1.LfdNummer,-1) AS NächsteLfdNummer" & _
        " FROM " & Join & " WHERE " & sSource & ".AuftragNr='" & SqlText(AuftragNr) & "' AND " & sSource & ".Status=" & AuftragStatus & " AND (" & sSource & "_1.Status=" & AuftragStatus & _
        " OR " & sSource & "_1.Status IS NULL)"


        If SonstKeyFeld <> "" Then
            SQL = SQL & " AND " & SonstKeyFeld
        End If
        Return SQL
    End Function

    ''' <summary>
    ''' Same pattern as the sub-position builder, but on the fixed file-link table. The SonstKey
    ''' switch uses the status as passed, while the Status filter uses the mapped value.
    ''' </summary>
    Public Shared Function AB_GetDateiLinksSQL(ByVal AuftragNr As String, ByVal Key2 As String, ByVal AuftragStatus As TypAuftragStatus, Optional ByVal LfdZaehler As Long = 0) As String
        Dim sSource As String = "Auftrag_Positionen_DateiLinks"

        Dim SonstKeyFeld As String
        Select Case AuftragStatus
            Case TypAuftragStatus.StatusLieferschein, TypAuftragStatus.StatusAbschlagRechnung, TypAuftragStatus.StatusGutschrift
                SonstKeyFeld = "SonstKey='" & SqlText(Key2) & "'"
            Case Else
                SonstKeyFeld = ""
        End Select

        sSource = "SELECT * FROM [" & sSource & "] WHERE AuftragNr='" & SqlText(AuftragNr) & "' AND Status=" & GetStatusFürUnterpos(AuftragStatus)
        If SonstKeyFeld <> "" Then
            sSource = sSource & " AND " & SonstKeyFeld
        End If
        ' As above, LfdZaehler 0 leaves the query unrestricted to a single position.
        If LfdZaehler <> 0 Then sSource = sSource & " AND LfdZaehler=" & LfdZaehler

        Return sSource
    End Function

    ''' <summary>
    ''' Builds the position-remark query on the table chosen from the unmapped status. Keyed
    ''' statuses are filtered by SonstKey, and there is no LfdZaehler filter.
    ''' </summary>
    Public Shared Function AB_GetPosBemerkungSourceSQL(ByVal AuftragNr As String, ByVal Key2 As String, ByVal AuftragStatus As TypAuftragStatus) As String
        Dim sSource As String = AB_GetPosBemerkungSource(AuftragStatus)


        Dim SonstKeyFeld As String
        Select Case AuftragStatus
            Case TypAuftragStatus.StatusLieferschein, TypAuftragStatus.StatusAbschlagRechnung, TypAuftragStatus.StatusGutschrift
                SonstKeyFeld = "SonstKey='" & SqlText(Key2) & "'"
            Case Else
                SonstKeyFeld = ""
        End Select

        sSource = "SELECT * FROM [" & sSource & "] WHERE AuftragNr='" & SqlText(AuftragNr) & "' AND Status=" & GetStatusFürUnterpos(AuftragStatus)
        If SonstKeyFeld <> "" Then
            sSource = sSource & " AND " & SonstKeyFeld
        End If

        Return sSource
    End Function

    ''' <summary>
    ''' Remarks of delivery notes, credit notes and partial invoices live in the second table; all
    ''' other statuses use the first.
    ''' </summary>
    Public Shared Function AB_GetPosBemerkungSource(ByVal AuftragStatus As TypAuftragStatus) As String
        If AuftragStatus = TypAuftragStatus.StatusLieferschein Or AuftragStatus = TypAuftragStatus.StatusGutschrift OrElse _
        AuftragStatus = TypAuftragStatus.StatusAbschlagRechnung Then
            Return "Auftrag_Pos_Bemerkung_2"
        Else
            Return "Auftrag_Pos_Bemerkung_1"
        End If
    End Function

    ''' <summary>
    ''' Maps a status to its position table. MinStatus shares the offer table, and material demand
    ''' and final invoice share the confirmation table. Any other status gives an empty string,
    ''' which leaves the FROM clause empty in the builders that use it.
    ''' </summary>
    Public Shared Function AB_GetPositionenSource(ByVal AuftragStatus As TypAuftragStatus) As String
        Select Case AuftragStatus
            Case TypAuftragStatus.MinStatus, TypAuftragStatus.StatusAngebot
                Return "Auftrag_Positionen_Angebot"
            Case TypAuftragStatus.StatusMaterialBedarf, TypAuftragStatus.StatusAuftragBestätigung, TypAuftragStatus.StatusSchlußRechnung
                Return "Auftrag_Positionen" 'Ist auch Material
            Case TypAuftragStatus.StatusLieferschein
                Return "Auftrag_Positionen_Lieferscheine"
            Case TypAuftragStatus.StatusAbschlagRechnung
                Return "Auftrag_Positionen_Rechnungen"
            Case TypAuftragStatus.StatusGutschrift
                Return "Auftrag_Positionen_Gutschriften"
        End Select
        Return ""
    End Function

    ''' <summary>
    ''' Left-joins positions to sub-positions by order number, LfdZaehler and, for keyed statuses,
    ''' document number = SonstKey. The result is sorted by position and then sub-position number.
    ''' The Status test in WHERE also keeps positions that have no sub-positions, since these show a
    ''' NULL status.
    ''' </summary>
    Public Shared Function AB_GetPositionenMitUPosSourceSQL(ByVal AuftragNr As String, ByVal AuftragStatus As TypAuftragStatus, ByVal SonstKey As String, Optional ByVal SelectFields As String = "*") As String
        Dim sPosSource As String = AB_GetPositionenSource(AuftragStatus)
        Dim sUPosSource As String = AB_GetUnterPositionenSource(AuftragStatus)
        Dim ToReturn As String = "SELECT " & SelectFields & " FROM " & sPosSource & " LEFT JOIN " & sUPosSource & " ON " & sPosSource & ".AuftragNr=" & sUPosSource & ".AuftragNr AND "
        ' SonstKeyFeld starts with " AND " so it can follow the order filter directly; statuses
        ' without a key reset it to empty.
        Dim SonstKeyFeld As String = " AND "
        ' At this point the string already contains SelectFields, so callers may write $POS. and
        ' $UPOS. there as table prefixes (case-insensitive). These become the real table names.
        ToReturn = Replace(ToReturn, "$POS.", sPosSource & ".", , , CompareMethod.Text)
        ToReturn = Replace(ToReturn, "$UPOS.", sUPosSource & ".", , , CompareMethod.Text)

        Select Case AuftragStatus
            Case TypAuftragStatus.StatusAbschlagRechnung
                ToReturn = ToReturn & sPosSource & ".RechnungNummer=" & sUPosSource & ".SonstKey AND "
                SonstKeyFeld = SonstKeyFeld & "RechnungNummer='" & SqlText(SonstKey) & "'"
            Case TypAuftragStatus.StatusGutschrift
                ToReturn = ToReturn & sPosSource & ".GutschriftNummer=" & sUPosSource & ".SonstKey AND "
                SonstKeyFeld = SonstKeyFeld & "GutschriftNummer='" & SqlText(SonstKey) & "'"
            Case TypAuftragStatus.StatusLieferschein
                ToReturn = ToReturn & sPosSource & ".LieferscheinNummer=" & sUPosSource & ".SonstKey AND "
                SonstKeyFeld = SonstKeyFeld & "LieferscheinNummer='" & SqlText(SonstKey) & "'"
            Case Else
                SonstKeyFeld = ""
        End Select

        ToReturn = ToReturn & sPosSource & ".LfdZaehler=" & sUPosSource & ".LfdZaehler "

        ToReturn = ToReturn & " WHERE " & sPosSource & ".AuftragNr='" & SqlText(AuftragNr) & "'" & SonstKeyFeld & " AND (" & sUPosSource & ".Status=" & GetStatusFürUnterpos(AuftragStatus) & " OR " & sUPosSource & ".Status IS NULL) ORDER BY " & sPosSource & ".LfdNummer," & sUPosSource & ".LfdNummer"

        Return ToReturn
    End Function

    ''' <summary>
    ''' Shortcut overload with no extra filter and no grouping, sorted by LfdNummer.
    ''' </summary>
    Public Shared Function AB_GetPositionenSourceSQL(ByVal AuftragNr As String, ByVal AuftragStatus As TypAuftragStatus, ByVal SonstKey As String, ByVal MehrereAngeboteMöglich As Boolean, Optional ByVal SelectFields As String = "*") As String
        Return AB_GetPositionenSourceSQL(AuftragNr, AuftragStatus, SonstKey, SelectFields, "", "", "LfdNummer", MehrereAngeboteMöglich)
    End Function

    ''' <summary>
    ''' General position query. AddWhere is appended after a space, so it must start with its own
    ''' AND. For example, order A1 as delivery note L5 with defaults gives "SELECT * FROM
    ''' Auftrag_Positionen_Lieferscheine WHERE AuftragNr='A1' AND LieferscheinNummer='L5'  ORDER BY
    ''' LfdNummer".
    ''' </summary>
    Public Shared Function AB_GetPositionenSourceSQL(ByVal AuftragNr As String, ByVal AuftragStatus As TypAuftragStatus,  _
                                                     ByVal SonstKey As String, ByVal SelectFields As String, ByVal AddWhere As String, ByVal GroupByFields As String, ByVal OrderBy As String, ByVal MehrereAngeboteMöglich As Boolean) As String
        Dim sSource As String = AB_GetPositionenSource(AuftragStatus)

        Dim WhereFilter As String = "AuftragNr='" & SqlText(AuftragNr) & "'"
        Select Case AuftragStatus
            Case TypAuftragStatus.StatusAngebot
                ' Offers are split by NACHTRKZ only in multi-offer mode; otherwise all offer
                ' positions of the order are returned.
                If MehrereAngeboteMöglich Then WhereFilter = WhereFilter & " AND NACHTRKZ='" & SqlText(SonstKey) & "'"
            Case TypAuftragStatus.StatusLieferschein
                WhereFilter = WhereFilter & " AND LieferscheinNummer='" & SqlText(SonstKey) & "'"
            Case TypAuftragStatus.StatusAbschlagRechnung
                WhereFilter = WhereFilter & " AND RechnungNummer='" & SqlText(SonstKey) & "'"
            Case TypAuftragStatus.StatusGutschrift
                WhereFilter = WhereFilter & " AND GutschriftNummer='" & SqlText(SonstKey) & "'"
        End Select

        Return "SELECT " & SelectFields & " FROM " & sSource & " WHERE " & WhereFilter & " " & AddWhere & _
        IIf(GroupByFields <> "", " GROUP BY " & GroupByFields, "") & IIf(OrderBy <> "", " ORDER BY " & OrderBy, "")
    End Function

    ''' <summary>
    ''' Returns a fresh typed table adapter for the mapped status, or Nothing for statuses not
    ''' listed.
    ''' </summary>
    Public Shared Function AB_GetPositionenSourceAdapter(ByVal AuftragNr As String, ByVal AuftragStatus As TypAuftragStatus, ByVal SonstKey As String, Optional ByVal MehrereAngeboteMöglich As Boolean = False) As Data.IDataAdapter
        AuftragStatus = GetStatusFürUnterpos(AuftragStatus)
        Select Case AuftragStatus
            Case TypAuftragStatus.StatusAngebot
                Return New tblAuftrag_Positionen_AngebotTableAdapters.Auftrag_Positionen_AngebotTableAdapter
            Case TypAuftragStatus.StatusAuftragBestätigung
                Return New tblAuftrag_PositionenTableAdapters.Auftrag_PositionenTableAdapter
            Case TypAuftragStatus.StatusLieferschein
                Return New tblAuftrag_Positionen_LieferscheineTableAdapters.Auftrag_Positionen_LieferscheineTableAdapter
            Case TypAuftragStatus.StatusAbschlagRechnung
                Return New tblAuftrag_Positionen_RechnungenTableAdapters.Auftrag_Positionen_RechnungenTableAdapter
            Case TypAuftragStatus.StatusGutschrift
                Return New tblAuftrag_Positionen_GutschriftenTableAdapters.Auftrag_Positionen_GutschriftenTableAdapter
        End Select
        Return Nothing
    End Function

    ''' <summary>
    ''' Loads the positions through the typed adapters. Offers outside multi-offer mode query with
    ''' an empty NACHTRKZ. Statuses not listed after mapping return Nothing.
    ''' </summary>
    Public Shared Function AB_GetPositionenSourceTable(ByVal AuftragNr As String, ByVal AuftragStatus As TypAuftragStatus, ByVal SonstKey As String, Optional ByVal MehrereAngeboteMöglich As Boolean = False) As DataTable
        AuftragStatus = GetStatusFürUnterpos(AuftragStatus)
        Select Case AuftragStatus
            Case TypAuftragStatus.StatusAngebot
                Dim TA As New tblAuftrag_Positionen_AngebotTableAdapters.Auftrag_Positionen_AngebotTableAdapter
                If MehrereAngeboteMöglich Then
                    Return TA.GetDataByAuftragNr_NACHTRKZ(AuftragNr, SonstKey)
                Else
                    Return TA.GetDataByAuftragNr_NACHTRKZ(AuftragNr, "")
                End If
            Case TypAuftragStatus.StatusAuftragBestätigung
                Dim TA As New tblAuftrag_PositionenTableAdapters.Auftrag_PositionenTableAdapter
                Return TA.GetDataByAuftragNr(AuftragNr)
            Case TypAuftragStatus.StatusLieferschein
                Dim TA As New tblAuftrag_Positionen_LieferscheineTableAdapters.Auftrag_Positionen_LieferscheineTableAdapter
                Return TA.GetDataBy11(AuftragNr, SonstKey)
            Case TypAuftragStatus.StatusAbschlagRechnung
                Dim TA As New tblAuftrag_Positionen_RechnungenTableAdapters.Auftrag_Positionen_RechnungenTableAdapter
                Return TA.GetDataBy11(AuftragNr, SonstKey)
            Case TypAuftragStatus.StatusGutschrift
                Dim TA As New tblAuftrag_Positionen_GutschriftenTableAdapters.Auftrag_Positionen_GutschriftenTableAdapter
                Return TA.GetDataBy11(AuftragNr, SonstKey)
        End Select
        Return Nothing
    End Function

    ''' <summary>
    ''' Builds a position query for a booking range. LfdNummer is limited by text literals, with an
    ''' empty upper bound replaced by '999999'. GewählteMenge is added from
    ''' AB_GetPositionenMengenSource.
    ''' </summary>
    Public Shared Function AB_GetPositionenSourceSQL(ByVal Eingrenzung As clsBuchungEingrenzung)
        Dim AddWhere As String = " AND LfdNummer BETWEEN '" & SqlText(Eingrenzung.VonLfdNummer) & "' AND '" & SqlText(IIf(Eingrenzung.BisLfdNummer <> "", Eingrenzung.BisLfdNummer, "999999")) & "'"
        ' The NACHTRKZ filter applies only when a selection string exists. It keeps positions
        ' whose NACHTRKZ appears in the temporary choice rows for this ProgID, order, status and
        ' key.
        If Not Eingrenzung.GewählteNACHTRKZ Is Nothing Then
            If Eingrenzung.GewählteNACHTRKZ.GetSelektierteNACHTRKZ <> "" Then
                AddWhere = AddWhere & " AND EXISTS (SELECT NACHTRKZ FROM TMPAuftrag_NACHTRKZ_Wahl" & _
                " WHERE ProgID='" & SqlText(Eingrenzung.ProgID) & "' AND AuftragNr='" & SqlText(Eingrenzung.AuftragNr) & "' AND AuftragStatus=" & Eingrenzung.AuftragStatus & _
                " AND SonstKey='" & SqlText(Eingrenzung.SonstKey) & "' AND " & AB_GetPositionenSource(Eingrenzung.AuftragStatus) & ".NACHTRKZ=NACHTRKZ)"
            End If
        End If
        ' Only for the confirmation status after mapping: a non-empty remark selection keeps
        ' positions that have selected measurement rows within the requested sheet range.
        If GetStatusFürUnterpos(Eingrenzung.AuftragStatus) = StatusAuftragBestätigung Then
            If Not Eingrenzung.AufmaßPosBemerkungen Is Nothing Then
                If Eingrenzung.AufmaßPosBemerkungen.GetSelAufmassPosBemerkungen() <> "" Then
                    AddWhere = AddWhere & " AND EXISTS (SELECT SortKey FROM TMPAuftrag_Aufmass_Pos_Bemerkungwahl AS T" & _
                    " INNER JOIN Auftrag_Aufmaß_Mengen AS A ON A.Aufmaß_Mengen_AuftragNr=T.AuftragNr " & _
                    "AND A.SortKey=T.SortKey And T.gewaehlt<>0" & _
                    " WHERE T.ProgID='" & SqlText(Eingrenzung.ProgID) & "' AND T.AuftragNr='" & SqlText(Eingrenzung.AuftragNr) & "' AND T.AuftragStatus=40 AND T.SonstKey='' AND " _
                    & AB_GetPositionenSource(Eingrenzung.AuftragStatus) & ".LfdZaehler=LfdZaehler AND " & AB_GetPositionenSource(Eingrenzung.AuftragStatus) & ".AuftragNr=T.AuftragNr)" & _
                    "  AND A.BlattNr BETWEEN '" & SqlText(Eingrenzung.VonAufmaßblatt) & "' AND '" & SqlText(Eingrenzung.BisAufmaßblatt) & "')"
                End If
            End If
        End If
        Dim AddFields As String = AB_GetPositionenMengenSource(Eingrenzung)

        Return AB_GetPositionenSourceSQL(Eingrenzung.AuftragNr, Eingrenzung.AuftragStatus, Eingrenzung.SonstKey, "*" & AddFields, AddWhere, "", "LfdNummer", Eingrenzung.MehrereAngeboteMöglich)
    End Function
    ''' <summary>
    ''' Returns extra select text that defines GewählteMenge according to MengeAus. 1 takes Menge, 2
    ''' sums delivery-note quantities in the note-number range, and 3 uses measured quantities. Any
    ''' other value, or 3 with a status other than confirmation or partial invoice, returns an empty
    ''' string, so no GewählteMenge column is produced.
    ''' </summary>
    Public Shared Function AB_GetPositionenMengenSource(ByVal Eingrenzung As clsBuchungEingrenzung) As String
        Dim AddFields As String = ""
        Select Case Eingrenzung.MengeAus
            Case 1 'Originalmenge
                AddFields = ",Menge AS GewählteMenge"
            Case 2 'Lieferscheinmenge
                ' The subquery is correlated to the confirmation position table by LfdZaehler. SUM
                ' yields NULL when no delivery note lies in the range.
                AddFields = ", (SELECT SUM(Menge) AS GewählteMenge FROM " & AB_GetPositionenSource(TypAuftragStatus.StatusLieferschein) & _
                " WHERE AuftragNr='" & SqlText(Eingrenzung.AuftragNr) & "' AND LfdZaehler=" & _
                AB_GetPositionenSource(TypAuftragStatus.StatusAuftragBestätigung) & ".LfdZaehler AND " & _
                "LieferscheinNummer BETWEEN '" & SqlText(Eingrenzung.VonLieferschein) & "' AND '" & SqlText(Eingrenzung.BisLieferschein) & "') AS GewählteMenge"
            Case 3 'Aufmaß
                If GetStatusFürUnterpos(Eingrenzung.AuftragStatus) = StatusAuftragBestätigung Then
                    Dim Source As String
                    ' With a remark selection only the chosen measurement rows are summed;
                    ' otherwise all measurement rows of the order within the sheet range are
                    ' summed.
                    If Not Eingrenzung.AufmaßPosBemerkungen Is Nothing AndAlso Eingrenzung.AufmaßPosBemerkungen.GetSelAufmassPosBemerkungen() <> "" Then
                        Source = "(SELECT SUM(Menge) AS GewählteMenge FROM TMPAuftrag_Aufmass_Pos_Bemerkungwahl AS T" & _
                                                       " INNER JOIN Auftrag_Aufmaß_Mengen AS A ON A.Aufmaß_Mengen_AuftragNr=T.AuftragNr " & _
                                                       "AND A.SortKey=T.SortKey And T.gewaehlt<>0" & _
                                                       " WHERE T.ProgID='" & SqlText(Eingrenzung.ProgID) & "' AND T.AuftragStatus=40 AND T.SonstKey='' AND A.Aufmaß_Mengen_AuftragNr='" & SqlText(Eingrenzung.AuftragNr) & "' AND " & AB_GetPositionenSource(Eingrenzung.AuftragStatus) & ".LfdZaehler=LfdZaehler AND " & AB_GetPositionenSource(Eingrenzung.AuftragStatus) & ".AuftragNr=T.AuftragNr)" & _
                                                       "  AND A.BlattNr BETWEEN '" & SqlText(Eingrenzung.VonAufmaßblatt) & "' AND '" & SqlText(Eingrenzung.BisAufmaßblatt) & "')"
                    Else
                        Source = "(SELECT SUM(Menge) AS GewählteMenge FROM Auftrag_Aufmaß_Mengen AS A WHERE A.Aufmaß_Mengen_AuftragNr='" & SqlText(Eingrenzung.AuftragNr) & "' " & _
                        "AND " & AB_GetPositionenSource(Eingrenzung.AuftragStatus) & ".LfdZaehler=LfdZaehler AND A.BlattNr BETWEEN '" & SqlText(Eingrenzung.VonAufmaßblatt) & "' AND '" & SqlText(Eingrenzung.BisAufmaßblatt) & "')"
                    End If
                    ' The $$ placeholder receives the subquery. Positions with VonAufmassBlätter
                    ' not 0 take the summed sheet quantities, and the rest keep their MengeAufmass
                    ' column.
                    AddFields = Replace(",CASE WHEN VonAufmassBlätter<>0 THEN $$ ELSE MengeAufmass END AS GewählteMenge", "$$", Source, , , CompareMethod.Text)
                    Return AddFields
                ElseIf Eingrenzung.AuftragStatus = TypAuftragStatus.StatusAbschlagRechnung Then
                    AddFields = ",MengeAufmass AS GewählteMenge"
                End If
        End Select

        Return AddFields
    End Function
End Class
