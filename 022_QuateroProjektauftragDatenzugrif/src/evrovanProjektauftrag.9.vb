' Shared helpers that map an order status to the tables holding its positions, subpositions and
' info rows, build the SELECT text for those tables, and run queries through OpenDataset.
' GetStatusFürUnterpos folds the many statuses onto the few that subposition rows are stored
' under, and SonstKeyRelevant and GetSonstKeyWennRelevant decide whether the per-document key
' takes part. Further helpers compare hierarchy levels through ZeilentypAnpassen, test bit flags
' of a Kennung, strip <TA|…> and <TB|…> markers from text, update the Projekte row for a printed
' stage, and route every ReadFromArtikel overload into ReadFromArtikelObj. Option Compare Text
' makes every plain string = and <> here case-insensitive, including the marker matching in
' CutBetweenChar.
Option Compare Text

Imports System.Data.SqlClient
Imports System.Data
Imports Quatero.Basis.Datenbank
Imports Quatero.Debitoren.Allgemein
Imports Quatero.Projekt.Allgemein
Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis.Datentypen
Imports Quatero.Projektauftrag.Datenzugriff.Sätze
Imports Quatero.Basis
Imports Quatero.Projektauftrag.Datenzugriff.Txt
Imports Quatero.Basis.Registry
Imports Quatero.Projektauftrag.Datenzugriff.PositionenTabelle
Imports Quatero.Basis.Vorgaben
Imports evrovanWord.Interfaces
Imports Quatero.Projektauftrag.Datenzugriff.Planung
Imports Quatero.Projektauftrag.Datenzugriff.PositionenTabelleField

Partial Public Class evrovanProjektauftrag

    '===================================================================================================================
    '
    '   statische Hilfsfunktionen, die kein Objekt benötigen

    '=============================================================================================
    '   Funktion: Tabellen und SQL-Abfragen je nach Auftragsstatus
    '=============================================================================================

    Public Shared Function AB_GetPositionenRALDERELSource(AuftragStatus As Integer) As String
        ' Angebot and Blankett read the same table; any status not matched below falls through to
        ' the base table.
        If AuftragStatus = StatusAngebot Or AuftragStatus = StatusBlankett Then
            Return "Auftrag_Pos_RALDERELPos_Angebot"
        ElseIf AuftragStatus = StatusLieferschein Then
            Return "Auftrag_Pos_RALDERELPos_Lieferscheine"
        ElseIf AuftragStatus = StatusAbschlagRechnung Then
            Return "Auftrag_Pos_RALDERELPos_Rechnungen"
        ElseIf AuftragStatus = StatusGutschrift Then
            Return "Auftrag_Pos_RALDERELPos_Gutschriften"
        Else
            Return "Auftrag_Pos_RALDERELPos"
        End If
    End Function

    ''' <summary>
    ''' Builds a SELECT on the table chosen by AB_GetPositionenRALDERELSource. Quotes in AuftragNr
    ''' and Key2 are doubled so they stay inside the string literals. AddWhere is appended directly
    ''' with no " AND " in front, so the caller must begin it with its own connector.
    ''' </summary>
    Public Shared Function AB_GetPositionenRALDERELSourceSQL(AuftragNr As String, Key2 As String, AuftragStatus As Integer,
                                                      Optional SelectFields As String = "*", Optional AddWhere As String = "") As String
        Dim tbl As String
        Dim where As String

        tbl = AB_GetPositionenRALDERELSource(AuftragStatus)
        Select Case AuftragStatus
            Case StatusLieferschein
                ' Only the three document stages filter on Key2, each against its own number
                ' column; these are the same columns GetPositionenSonstKeyFeld returns.
                where = "LieferscheinNummer='" & Replace(Key2, "'", "''") & "'"
            Case StatusAbschlagRechnung
                where = "RechnungNummer='" & Replace(Key2, "'", "''") & "'"
            Case StatusGutschrift
                where = "GutschriftNummer='" & Replace(Key2, "'", "''") & "'"
            Case Else
                where = ""
        End Select
        ' Example: status Lieferschein, AuftragNr "A'1", Key2 "L5" gives SELECT * FROM
        ' [Auftrag_Pos_RALDERELPos_Lieferscheine] WHERE AuftragNr='A''1'  AND
        ' LieferscheinNummer='L5'.
        AB_GetPositionenRALDERELSourceSQL = "SELECT " & SelectFields & " FROM [" & tbl & "] WHERE AuftragNr='" & Replace(AuftragNr, "'", "''") & "' "
        If AddWhere <> "" Then AB_GetPositionenRALDERELSourceSQL = AB_GetPositionenRALDERELSourceSQL & AddWhere
        ' The status filter always comes after AddWhere, so AddWhere is never the last clause when
        ' a document number is present.
        If where <> "" Then AB_GetPositionenRALDERELSourceSQL = AB_GetPositionenRALDERELSourceSQL & " AND " & where

    End Function

    ''' <summary>
    ''' Takes the enum. Statuses outside both lists return an empty name.
    ''' </summary>
    Public Shared Function AB_GetUnterPositionenRALDERELSource(ByVal AuftragStatus As evrovanProjektauftrag.TypAuftragStatus) As String
        If AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAngebot Or AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.MinStatus Or
           AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusMaterialBedarf Or _
           AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung Or _
           AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung Then
            ' The offer and order stages, plus MinStatus, material demand and final invoice, share
            ' table _1. These are the same statuses GetStatusFürUnterpos folds onto Angebot or
            ' AuftragBestätigung.
            Return "Auftrag_Pos_RALDERELPos_UPos_1"
        ElseIf AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusLieferschein Or
            AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift Or
            AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung Then
            Return "Auftrag_Pos_RALDERELPos_UPos_2"
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' The Status column is filtered with the folded value from GetStatusFürUnterpos rather than
    ''' the raw status. A material-demand request therefore matches rows stored under
    ''' AuftragBestätigung.
    ''' </summary>
    Public Shared Function AB_GetUnterPositionenRALDERELSourceSQL(AuftragNr As String, Key2 As String, AuftragStatus As Integer, Optional LfdZaehler As Integer = 0, Optional UPosLfdNummer As Integer = 0) As String
        Dim tbl As String
        Dim where As String

        tbl = AB_GetUnterPositionenRALDERELSource(AuftragStatus)
        Select Case AuftragStatus
            Case StatusLieferschein, StatusAbschlagRechnung, StatusGutschrift
                ' Here the document number is compared with SonstKey, not with the stage-specific
                ' number column used for positions.
                where = "SonstKey='" & Replace(Key2, "'", "''") & "'"
            Case Else
                where = ""
        End Select
        AB_GetUnterPositionenRALDERELSourceSQL = "SELECT * FROM [" & tbl & "] WHERE AuftragNr='" & Replace(AuftragNr, "'", "''") & "' AND Status=" & evrovanProjektauftrag.GetStatusFürUnterpos(AuftragStatus)
        If where <> "" Then AB_GetUnterPositionenRALDERELSourceSQL = AB_GetUnterPositionenRALDERELSourceSQL & " AND " & where
        If LfdZaehler <> 0 Then AB_GetUnterPositionenRALDERELSourceSQL = AB_GetUnterPositionenRALDERELSourceSQL & " AND LfdZaehler=" & LfdZaehler
        If UPosLfdNummer <> 0 Then AB_GetUnterPositionenRALDERELSourceSQL = AB_GetUnterPositionenRALDERELSourceSQL & " AND UPosLfdNummer=" & UPosLfdNummer

    End Function

    ''' <summary>
    ''' Chooses the info table from the folded status. Unlike the other builders, the SonstKey
    ''' condition is always added, even for offer and order stages, and the table name is not
    ''' bracketed.
    ''' </summary>
    Public Shared Function AB_GetPositionenRALDERELInfoSourceSQL(AuftragNr As String, SonstKey As String, AuftragStatus As Integer, LfdZaehler As Integer) As String
        Dim tbl As String = ""
        Dim where As String = ""

        ' A folded status not listed here leaves tbl empty.
        Select Case evrovanProjektauftrag.GetStatusFürUnterpos(AuftragStatus)
            Case StatusAngebot
                tbl = "SAuftragPosAngebot_RALDERELInfo"
            Case StatusAuftragBestätigung
                tbl = "SAuftragPos_RALDERELInfo"
            Case StatusGutschrift
                tbl = "SAuftragPosGutschriften_RALDERELInfo"
                where = SonstKey
            Case StatusLieferschein
                tbl = "SAuftragPosLieferscheine_RALDERELInfo"
                where = SonstKey
            Case StatusAbschlagRechnung
                tbl = "SAuftragPosRechnungen_RALDERELInfo"
                where = SonstKey
        End Select
        AB_GetPositionenRALDERELInfoSourceSQL = "SELECT * FROM " & tbl & " WHERE AuftragNr='" & Replace(AuftragNr, "'", "''") & "' AND SonstKey='" & Replace(SonstKey, "'", "''") & "' AND LfdZaehler=" & LfdZaehler

    End Function

    Public Shared Function AB_GetUnterPositionenSource(AuftragStatus As Integer) As String
        ' Same split as AB_GetUnterPositionenRALDERELSource, but every status other than the three
        ' document stages goes to _1.
        If AuftragStatus = StatusLieferschein Or AuftragStatus = StatusGutschrift Or AuftragStatus = StatusAbschlagRechnung Then
            Return "Auftrag_Pos_UnterPos_2"
        Else
            Return "Auftrag_Pos_UnterPos_1"
        End If
    End Function

    ''' <summary>
    ''' Returns the highest LfdNummer of the order's positions as a string. The query text comes
    ''' from AB_GetPositionenSourceSQL with a MAX aggregate as the select list.
    ''' </summary>
    Public Shared Function AB_GetMaxLfdNummer(Con As SqlConnection, AuftragNr As String, AuftragStatus As evrovanProjektauftrag.TypAuftragStatus, SonstKey As String, MehrereAngeboteMöglich As Boolean) As String
        Dim ds As DataSet = OpenDataset(Con, evrovanProjektauftrag.AB_GetPositionenSourceSQL(AuftragNr, AuftragStatus, SonstKey, "MAX(LfdNummer) AS MLfdNr", "", "", "", MehrereAngeboteMöglich))
        If ds.Tables(0).Rows.Count > 0 Then
            ' With no matching positions, the MAX aggregate returns its row with a NULL value.
            ' Emptiness therefore shows up as DBNull, which becomes "", and not as a zero row
            ' count.
            If IsDBNull(ds.Tables(0).Rows(0)("MLfdNr")) Then 'Prüfung ob kein Eintrag vorhanden ist
                Return ""
            Else
                Return ds.Tables(0).Rows(0)("MLfdNr")
            End If
        Else
            ' The Integer 1 is converted implicitly to "1" for the String return type.
            Return 1
        End If
    End Function

    Public Shared Function SonstKeyRelevant(AuftragStatus As TypAuftragStatus, Optional MehrereAngeboteMöglich As Boolean = False) As Boolean
        ' AndAlso binds tighter than OrElse, so this reads (not multiple offers AndAlso offer
        ' stage) OrElse order stage. The order stage is never SonstKey-relevant, while the offer
        ' stage becomes relevant once MehrereAngeboteMöglich is True.
        If Not MehrereAngeboteMöglich AndAlso evrovanProjektauftrag.GetStatusFürUnterpos(AuftragStatus) = StatusAngebot OrElse evrovanProjektauftrag.GetStatusFürUnterpos(AuftragStatus) = StatusAuftragBestätigung Then
            Return False
        Else
            Return True
        End If
    End Function

    Public Shared Function GetSonstKeyWennRelevant(AuftragStatus As TypAuftragStatus, SonstKey As String) As String
        ' Unlike SonstKeyRelevant, this takes no MehrereAngeboteMöglich flag, so the offer stage
        ' always gets an empty key.
        If evrovanProjektauftrag.GetStatusFürUnterpos(AuftragStatus) = StatusAngebot OrElse evrovanProjektauftrag.GetStatusFürUnterpos(AuftragStatus) = StatusAuftragBestätigung Then
            Return ""
        Else
            Return SonstKey
        End If
    End Function

    ''' <summary>
    ''' These are the same document-number columns used in AB_GetPositionenRALDERELSourceSQL. Other
    ''' stages return an empty string.
    ''' </summary>
    Public Shared Function GetPositionenSonstKeyFeld(AuftragStatus As TypAuftragStatus) As String
        Select Case AuftragStatus
            Case TypAuftragStatus.StatusAbschlagRechnung
                Return "RechnungNummer"
            Case TypAuftragStatus.StatusGutschrift
                Return "GutschriftNummer"
            Case TypAuftragStatus.StatusLieferschein
                Return "LieferscheinNummer"
        End Select
        Return ""
    End Function

    ''' <summary>
    ''' Maps every status to the stage its subposition and info rows are stored under. MinStatus
    ''' joins Angebot, and material demand and final invoice join AuftragBestätigung.
    ''' </summary>
    Public Shared Function GetStatusFürUnterpos(AuftragStatus As TypAuftragStatus) As Integer
        Select Case AuftragStatus
            Case TypAuftragStatus.MinStatus, TypAuftragStatus.StatusAngebot
                Return StatusAngebot
            Case TypAuftragStatus.StatusMaterialBedarf, TypAuftragStatus.StatusAuftragBestätigung, TypAuftragStatus.StatusSchlußRechnung
                Return StatusAuftragBestätigung
            Case TypAuftragStatus.StatusLieferschein, TypAuftragStatus.StatusAbschlagRechnung, TypAuftragStatus.StatusGutschrift
                ' Delivery note, partial invoice and credit note keep their own values, as does
                ' any other status through Case Else.
                Return CType(AuftragStatus, Integer)
            Case Else
                Return CType(AuftragStatus, Integer)
        End Select
    End Function

    ''' <summary>
    ''' Runs a SELECT and returns the filled DataSet; callers read Tables(0). A Nothing connection
    ''' is replaced with SqlConnect.GetSqlCon().
    ''' </summary>
    Public Shared Function OpenDataset(objCon As SqlConnection, SelectCommand As String) As DataSet

        Dim MyCommand As New SqlCommand
        Dim myDataSet As New DataSet
        Dim myDataAdapter As New SqlDataAdapter

        If objCon Is Nothing Then objCon = SqlConnect.GetSqlCon()
        MyCommand.Connection = objCon
        MyCommand.CommandType = CommandType.Text
        MyCommand.CommandText = SelectCommand
        myDataAdapter.SelectCommand = MyCommand
        Try
            ' DataAdapter.Fill opens a closed connection itself and closes it again afterwards, so
            ' the caller's connection may be passed closed or open.
            myDataAdapter.Fill(myDataSet)
        Catch ex As Exception
            ' On any failure the query is retried once on a fresh connection from the connection
            ' string. That connection is opened and closed here. If the retry also fails, its
            ' exception reaches the caller.
            MyCommand.Connection = New SqlConnection(SqlConnect.GetConnectionString())
            MyCommand.Connection.Open()
            myDataAdapter.Fill(myDataSet)
            MyCommand.Connection.Close()
        End Try
        Return myDataSet

    End Function

    ''' <summary>
    ''' Returns the text between the first ChLinks and its matching ChRechts, with nesting counted
    ''' in j. Example with "&lt;" and "&gt;": "&lt;TA|12&gt; x" gives p1=1, and j drops to 0 at
    ''' p2=7, so the result is Mid(S, 2, 5) = "TA|12". For "&lt;a&lt;b&gt;c&gt;" the result is
    ''' "a&lt;b&gt;c".
    ''' </summary>
    Private Shared Function CutBetweenChar(S As String, ChLinks As String, ChRechts As String) As String

        ' sucht nach zwei Char-Strings und kappt dazwischen
        Dim anz As Long, n As Long, j As Long, p1 As Long, p2 As Long
        p1 = InStr(S, ChLinks, vbTextCompare)
        ' No opening marker means an empty result.
        If p1 = 0 Then
            CutBetweenChar = ""
            Exit Function
        End If
        j = 1
        n = Len(ChLinks)
        anz = Len(ChRechts)
        For p2 = p1 + 1 To Len(S)
            ' When both markers are equal there is no nesting, and the first later occurrence ends
            ' the scan. If none is found, the loop leaves p2 at Len(S)+1 and the rest of the
            ' string is returned.
            If ChLinks = ChRechts Then
                If Mid(S, p2, n) = ChLinks Then Exit For
            Else
                ' The opening marker is tested first, so a position matching both counts as an
                ' opening.
                If Mid(S, p2, n) = ChLinks Then j = j + 1 Else If Mid(S, p2, anz) = ChRechts Then j = j - 1
                If j = 0 Then Exit For
            End If
        Next p2
        ' For distinct markers, an unbalanced string leaves j above 0 and yields "".
        If j = 0 Or ChLinks = ChRechts Then CutBetweenChar = Mid(S, p1 + Len(ChLinks), p2 - p1 - Len(ChLinks)) _
        Else CutBetweenChar = "" ' R-Char nicht gefunden

    End Function

    ''' <summary>
    ''' Removes every &lt;TA|x&gt; and &lt;TB|x&gt; marker with one or two characters after the bar,
    ''' together with one following space. Example: "Text &lt;TA|12&gt; more" gives v=6 and u=12, so
    ''' u-v=6 and the result is "Text more".
    ''' </summary>
    Public Shared Function TextergänzungenDemontieren(strT As String) As String
        Dim P2L As Integer, strRet As String, sW2 As String, v As Integer, u As Integer
        'Demontiert die in ProjektPos und Vorschau festgelegten Textergänzungen
        strRet = strT
        Dim StartPos = 1
        P2L = 1
        Do ' <TA| ... > sowie <TB| ... >..
            ' Choose picks "<TA|" while P2L is 1 and "<TB|" while it is 2. StartPos is not reset
            ' when switching, so the <TB| search starts where the last skipped <TA| left off.
            v = InStr(StartPos, strRet, Choose(P2L, "<TA|", "<TB|"), vbTextCompare)
            If v > 0 Then
                u = InStr(v + 4, strRet, ">", vbTextCompare)
                ' A distance of 5 or 6 means one or two characters between the bar and ">". If no
                ' ">" follows, u is 0 and the difference is negative, so this branch is skipped.
                If u - v >= 5 And u - v <= 6 Then
                    ' Twenty characters from v cover the longest accepted marker. CutBetweenChar
                    ' returns it without the angle brackets, for example "TA|12".
                    sW2 = CutBetweenChar(Mid(strRet, v, 20), "<", ">")
                    ' All occurrences of this exact marker go, first with a trailing space and
                    ' then without, so no double space remains where a marker sat between words.
                    strRet = Replace(strRet, "<" & sW2 & "> ", "", 1, -1, vbTextCompare)
                    strRet = Replace(strRet, "<" & sW2 & ">", "", 1, -1, vbTextCompare)
                Else
                    ' A marker of the wrong length is stepped over so the next search does not
                    ' find it again, which keeps the loop ending.
                    StartPos = v + 4
                End If
            End If
            If v = 0 Then
                P2L = P2L + 1
                If P2L > 2 Then Exit Do
            End If
        Loop
        TextergänzungenDemontieren = strRet
    End Function

    '=========================================================================================================
    '   Hilfsfunktionen für den Vergleich von zwei Hierarchiestufen

    Public Function HierarchieDistanz(Stufe1 As Integer, Stufe2 As Integer) As Integer
        Dim v1, v2 As Integer

        If HierarchieKleiner(Stufe1, 1) Then v1 = 0 Else v1 = ZeilentypAnpassen(Stufe1)
        If HierarchieKleiner(Stufe2, 1) Then v2 = 0 Else v2 = ZeilentypAnpassen(Stufe2)
        Return v1 - v2
    End Function

    ''' <summary>
    ''' Every comparison below goes through ZeilentypAnpassen, so raw values that adjust to the same
    ''' number compare as equal.
    ''' </summary>
    Public Shared Function HierarchieGleich(Stufe1 As Integer, Stufe2 As Integer) As Boolean
        HierarchieGleich = (ZeilentypAnpassen(Stufe1) = ZeilentypAnpassen(Stufe2))
    End Function

    Public Shared Function HierarchieKleiner(Stufe1 As Integer, Stufe2 As Integer) As Boolean
        ' Implemented by swapping the arguments of HierarchieHöher.
        HierarchieKleiner = HierarchieHöher(Stufe2, Stufe1)
    End Function

    Public Shared Function HierarchieKleinerGleich(Stufe1 As Integer, Stufe2 As Integer) As Boolean
        HierarchieKleinerGleich = (HierarchieKleiner(Stufe1, Stufe2) Or HierarchieGleich(Stufe1, Stufe2))
    End Function

    Public Shared Function HierarchieHöherGleich(Stufe1 As Integer, Stufe2 As Integer) As Boolean
        HierarchieHöherGleich = (HierarchieHöher(Stufe1, Stufe2) Or HierarchieGleich(Stufe1, Stufe2))
    End Function

    Public Shared Function HierarchieHöher(Stufe1 As Integer, Stufe2 As Integer) As Boolean
        '   bedeutet Stufe1 höher als Stufe2
        HierarchieHöher = (ZeilentypAnpassen(Stufe1) > ZeilentypAnpassen(Stufe2))
    End Function

    Public Shared Function IsHierarchieStufe(ZeilenTyp As Integer) As Boolean
        ' True for the plain levels 1 to 8, or for any value in the inclusive range from
        ' StatusBlankett to StatusAuftragBestätigung.
        IsHierarchieStufe = ((ZeilenTyp >= 1) And (ZeilenTyp <= 8)) Or ((ZeilenTyp >= StatusBlankett) And (ZeilenTyp <= StatusAuftragBestätigung))
    End Function

    '================================================================================================

    Public Shared Function ZeilentypAnpassen(Stufe As Integer) As Integer
        ' KleinteileSammelRechnung is checked first, so it is divided by 10 whatever the range
        ' tests below would say.
        If Stufe = KleinteileSammelRechnung Then
            ' Stufe / 10 is a Double, and CType rounds it to the nearest integer, with halves
            ' going to the even number: 30 gives 3, and 45 gives 4.
            Return CType(Stufe / 10, Integer)
        ElseIf Stufe > StatusAuftragBestätigung Then
            Return 0
        ElseIf (Stufe <= StatusAuftragBestätigung) And (Stufe >= StatusBlankett) Then
            Return CType(Stufe / 10, Integer)
        ElseIf Stufe = -1 Then
            Return 0
        Else
            Return Stufe
        End If
    End Function

    ''' <summary>
    ''' Integer division by StatusBlankett for line types below StatusLieferschein; all others give
    ''' 0.
    ''' </summary>
    Public Shared Function GetLevel(ZeilenTyp As Integer) As Integer
        Dim A As Boolean
        A = False
        If ZeilenTyp < StatusLieferschein Then
            Return ZeilenTyp \ StatusBlankett
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Copies the source line type only when it is one of the listed multiples of ten, leaving
    ''' ZielKennung untouched. Otherwise both targets are cleared. Example: 50 gives ZielZeilenTyp
    ''' 50, while 55 gives 0 and 0. The return value is always True.
    ''' </summary>
    Public Shared Function SetKennungAusArtikelUGS(QuellZeilenTyp As Integer, ByRef ZielZeilenTyp As Integer, ByRef ZielKennung As Integer) As Boolean
        Select Case QuellZeilenTyp
            Case 0, 10, 20, 30, 40, 50, 60, 70, 80, 90, 100, 140
                ZielZeilenTyp = QuellZeilenTyp
            Case Else
                ZielZeilenTyp = 0
                ZielKennung = 0
        End Select
        Return True
    End Function

    '=================================================================================================
    '   Funktion: Zugriff aus Kennung oder Infostufe

    ' Kennungsbits (letztendlich in Infostufe untergebracht)

    Public Shared Function AB_Pos_A(Kennung As Integer) As Boolean
        ' Tests the bits of cAuftragAdrGruppe_Lieferant; any shared bit is enough.
        AB_Pos_A = (cAuftragAdrGruppe_Lieferant And Kennung) <> 0
    End Function

    Public Shared Function AB_Pos_V(Kennung As Integer) As Boolean
        AB_Pos_V = (Kennung And 8) <> 0
    End Function

    Public Shared Function AB_Pos_I(Kennung As Integer) As Boolean
        ' For a single bit, "= bit" and "<> 0" give the same result, so the two styles below are
        ' interchangeable.
        AB_Pos_I = (Kennung And 128) = 128
    End Function

    Public Shared Function AB_Pos_F(Kennung As Integer) As Boolean
        AB_Pos_F = (Kennung And 512) = 512
    End Function

    Public Shared Function AB_Pos_LangtextDrucken(Kennung As Integer) As Boolean
        ' Same bit 64 as AB_EinzelArtikelMitLangtext.
        AB_Pos_LangtextDrucken = (Kennung And 64) = 64
    End Function

    Public Shared Function AB_PaketEinzelpreiseDrucken(Kennung As Integer) As Boolean
        ' Needs bit 4, the package-start bit tested by AB_IsPaketAnfang, and bit 256 together.
        ' Example: 260 gives True, while 4 or 256 alone gives False.
        AB_PaketEinzelpreiseDrucken = ((Kennung And 4) <> 0) And ((Kennung And 256) <> 0)
    End Function

    Public Shared Function AB_IsPaketAnfang(Kennung As Integer) As Boolean
        AB_IsPaketAnfang = ((Kennung And 4) <> 0)
    End Function

    Public Shared Function AB_IsPaketEnde(Kennung As Integer) As Boolean
        AB_IsPaketEnde = ((Kennung And 1) <> 0)
    End Function

    Public Shared Function AB_PaketOhneEinzelArtikel(Kennung As Integer) As Boolean
        ' Also requires the package-start bit 4, here combined with bit 2. Example: 6 gives True.
        AB_PaketOhneEinzelArtikel = ((Kennung And 4) <> 0) And ((Kennung And 2) <> 0)
    End Function

    Public Shared Function AB_EinzelArtikelMitLangtext(Kennung As Integer) As Boolean
        AB_EinzelArtikelMitLangtext = ((Kennung And 64) <> 0)
    End Function

    Public Shared Function AB_IsPauschalArtikel(Kennung As Integer) As Boolean
        AB_IsPauschalArtikel = ((Kennung And 32) = 32)
    End Function

    Public Shared Function AB_IsFixpreisArtikel(Kennung As Integer) As Boolean
        ' Same bit 512 as AB_Pos_F.
        AB_IsFixpreisArtikel = ((Kennung And 512) = 512)
    End Function

    Public Shared Function AB_OhneBerechnung(Kennung As Integer) As Boolean
        AB_OhneBerechnung = ((Kennung And 1024) = 1024)
    End Function

    ''' <summary>
    ''' Marks a printed stage on the Projekte row whose ProjektNr equals AuftragNr. Flag stages set
    ''' a column to 1, while offer, order confirmation and final invoice store date and amount, the
    ''' final invoice also storing its number. Unlisted statuses return False without touching the
    ''' database.
    ''' </summary>
    Public Shared Function SetProjekteTabelle(objCon As SqlConnection, AuftragNr As String, Status As Integer, Betrag As Double, Nr As String, DruckDatum As Date) As Boolean
        Dim MyCommand As New SqlCommand
        Dim MyCommandText As String = "" ' SQL Command Text

        ' With this handler, a failing statement resumes at the next one. A failed UPDATE
        ' therefore still reaches Return True, and errors are not reported to the caller.
        On Error GoTo L0

        If Status = StatusLieferschein Then
            MyCommandText = "Lieferschein=1"
        ElseIf Status = StatusAbschlagRechnung Then
            MyCommandText = "Abschlagrechnungen=1"
        ElseIf Status = StatusGutschrift Then
            MyCommandText = "Gutschriften=1"
        ElseIf Status = StatusSchlußRechnung Then
            MyCommandText = "SchlußrechnungDatum=@SRD,SchlußrechnungBetrag=@SRB,SchlußrechnungRechnNr=@SRN"
            MyCommand.Parameters.Add("@SRD", SqlDbType.DateTime)
            MyCommand.Parameters.Add("@SRB", SqlDbType.Float)
            MyCommand.Parameters.Add("@SRN", SqlDbType.VarChar, StatusBlankett)
            MyCommand.Parameters("@SRD").Value = DruckDatum
            MyCommand.Parameters("@SRB").Value = Betrag
            MyCommand.Parameters("@SRN").Value = Nr
        ElseIf Status = StatusAngebot Then
            MyCommandText = "AngebotDatum=@AD,AngebotBetrag=@AB"
            MyCommand.Parameters.Add("@AD", SqlDbType.DateTime)
            MyCommand.Parameters.Add("@AB", SqlDbType.Float)
            MyCommand.Parameters("@AD").Value = DruckDatum
            MyCommand.Parameters("@AB").Value = Betrag
        ElseIf Status = StatusBlankett Then
            MyCommandText = "Blankett=1"
        ElseIf Status = StatusMaterialBedarf Then
            MyCommandText = "Materialbedarf=1"
        ElseIf Status = StatusAuftragBestätigung Then
            MyCommandText = "AuftragDatum=@AD,AuftragBetrag=@AB"
            MyCommand.Parameters.Add("@AD", SqlDbType.DateTime)
            MyCommand.Parameters.Add("@AB", SqlDbType.Float)
            MyCommand.Parameters("@AD").Value = DruckDatum
            MyCommand.Parameters("@AB").Value = Betrag
        Else : Return False
        End If
        MyCommand.Connection = objCon
        MyCommand.CommandType = CommandType.Text
        ' Only the SET list varies. Its values travel as parameters, so Betrag and Nr need no
        ' quoting.
        MyCommand.CommandText = "UPDATE Projekte SET " & MyCommandText & " WHERE ProjektNr=@PNr"
        ' A Nothing AuftragNr becomes "", which matches only a row with an empty ProjektNr.
        MyCommand.Parameters.AddWithValue("@PNr", If(AuftragNr, ""))

        MyCommand.ExecuteNonQuery()

        Return True
L0:
        Resume Next

    End Function

    ''' <summary>
    ''' Every ReadFromArtikel overload forwards to ReadFromArtikelObj. Overloads without a
    ''' Dateilinks parameter pass Nothing in its place.
    ''' </summary>
    Public Shared Sub ReadFromArtikel(objSource As Artikel.Daten.Sätze.ArtikelSuchSatz, Unterartikel As Collection, Rohstoffe As Collection, objDest As clsAuftragPosition, KurzTextÜbernehmen As Boolean, LohnminutenÜbernehmen As Boolean, MaterialÜbernehmen As Boolean, VorhandeneUPosErhalten As Boolean, VorhandeneDateilinksErhalten As Boolean, VorhandeneUPosWerteErhalten As Boolean)
        ReadFromArtikelObj(objSource, Unterartikel, Nothing, Rohstoffe, objDest, KurzTextÜbernehmen, LohnminutenÜbernehmen, MaterialÜbernehmen, VorhandeneUPosErhalten, VorhandeneDateilinksErhalten, VorhandeneUPosWerteErhalten)
    End Sub

    Public Shared Sub ReadFromArtikel(objSource As Artikel.Daten.Sätze.ArtikelSuchSatz, Unterartikel As Collection, Rohstoffe As Collection, objDest As clsUnterposition, KurzTextÜbernehmen As Boolean, LohnminutenÜbernehmen As Boolean, MaterialÜbernehmen As Boolean, VorhandeneUPosErhalten As Boolean, VorhandeneDateilinksErhalten As Boolean, VorhandeneUPosWerteErhalten As Boolean)
        ReadFromArtikelObj(objSource, Unterartikel, Nothing, Rohstoffe, objDest, KurzTextÜbernehmen, LohnminutenÜbernehmen, MaterialÜbernehmen, VorhandeneUPosErhalten, VorhandeneDateilinksErhalten, VorhandeneUPosWerteErhalten)
    End Sub

    Public Shared Sub ReadFromArtikel(objSource As Artikel.Daten.Sätze.ArtikelSuchSatz, Unterartikel As Collection, Dateilinks As Collection, Rohstoffe As Collection, objDest As clsAuftragPosition, KurzTextÜbernehmen As Boolean, LohnminutenÜbernehmen As Boolean, MaterialÜbernehmen As Boolean, VorhandeneUPosErhalten As Boolean, VorhandeneDateilinksErhalten As Boolean, VorhandeneUPosWerteErhalten As Boolean)
        ReadFromArtikelObj(objSource, Unterartikel, Dateilinks, Rohstoffe, objDest, KurzTextÜbernehmen, LohnminutenÜbernehmen, MaterialÜbernehmen, VorhandeneUPosErhalten, VorhandeneDateilinksErhalten, VorhandeneUPosWerteErhalten)
    End Sub

    Public Shared Sub ReadFromArtikel(objSource As Artikel.Daten.Sätze.ArtikelSuchSatz, Unterartikel As Collection, Dateilinks As Collection, Rohstoffe As Collection, objDest As clsUnterposition, KurzTextÜbernehmen As Boolean, LohnminutenÜbernehmen As Boolean, MaterialÜbernehmen As Boolean, VorhandeneUPosErhalten As Boolean, VorhandeneDateilinksErhalten As Boolean, VorhandeneUPosWerteErhalten As Boolean)
        ReadFromArtikelObj(objSource, Unterartikel, Dateilinks, Rohstoffe, objDest, KurzTextÜbernehmen, LohnminutenÜbernehmen, MaterialÜbernehmen, VorhandeneUPosErhalten, VorhandeneDateilinksErhalten, VorhandeneUPosWerteErhalten)
    End Sub

    ''' <summary>
    ''' The short overloads fix the three keep flags. Without Dateilinks they pass False, False,
    ''' True, so values of existing subpositions are kept.
    ''' </summary>
    Public Shared Sub ReadFromArtikel(objSource As Artikel.Daten.Sätze.ArtikelSuchSatz, Unterartikel As Collection, Rohstoffe As Collection, objDest As clsAuftragPosition, KurzTextÜbernehmen As Boolean, LohnminutenÜbernehmen As Boolean, MaterialÜbernehmen As Boolean)
        ReadFromArtikelObj(objSource, Unterartikel, Nothing, Rohstoffe, objDest, KurzTextÜbernehmen, LohnminutenÜbernehmen, MaterialÜbernehmen, False, False, True)
    End Sub

    ''' <summary>
    ''' Only Rohstoffe are supplied here, so both Unterartikel and Dateilinks are passed as Nothing.
    ''' </summary>
    Public Shared Sub ReadFromArtikel(objSource As Artikel.Daten.Sätze.ArtikelSuchSatz, Rohstoffe As Collection, objDest As clsUnterposition, KurzTextÜbernehmen As Boolean, LohnminutenÜbernehmen As Boolean, MaterialÜbernehmen As Boolean)
        ReadFromArtikelObj(objSource, Nothing, Nothing, Rohstoffe, objDest, KurzTextÜbernehmen, LohnminutenÜbernehmen, MaterialÜbernehmen, False, False, True)
    End Sub

    ''' <summary>
    ''' With Dateilinks, the short overloads pass False for all three keep flags, so existing
    ''' subposition values are not kept. This differs from the overloads without Dateilinks.
    ''' </summary>
    Public Shared Sub ReadFromArtikel(objSource As Artikel.Daten.Sätze.ArtikelSuchSatz, Unterartikel As Collection, Dateilinks As Collection, Rohstoffe As Collection, objDest As clsAuftragPosition, KurzTextÜbernehmen As Boolean, LohnminutenÜbernehmen As Boolean, MaterialÜbernehmen As Boolean)
        ReadFromArtikelObj(objSource, Unterartikel, Dateilinks, Rohstoffe, objDest, KurzTextÜbernehmen, LohnminutenÜbernehmen, MaterialÜbernehmen, False, False, False)
    End Sub

    Public Shared Sub ReadFromArtikel(objSource As Artikel.Daten.Sätze.ArtikelSuchSatz, Unterartikel As Collection, Dateilinks As Collection, Rohstoffe As Collection, objDest As clsUnterposition, KurzTextÜbernehmen As Boolean, LohnminutenÜbernehmen As Boolean, MaterialÜbernehmen As Boolean)
        ReadFromArtikelObj(objSource, Unterartikel, Dateilinks, Rohstoffe, objDest, KurzTextÜbernehmen, LohnminutenÜbernehmen, MaterialÜbernehmen, False, False, False)
    End Sub

End Class
