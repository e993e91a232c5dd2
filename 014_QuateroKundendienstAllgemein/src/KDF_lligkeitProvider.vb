''' <summary>
''' Reads, copies, counts and deletes the due-date rows of KD_Fälligkeiten for a tree node, and
''' finds those that fall due soon. CheckFälligkeitAdresse and CheckFälligkeitAnlage first resolve
''' an address number or an installation ID to a BaumID. CheckFälligkeit then walks the child nodes
''' of that BaumID, loads each node's due rows through GetFälligkeiten with a date filter, and
''' merges them into one CheckFälligkeitenResult. GetFälligkeitsTageText supplies the wording for a
''' lead time given in days.
''' </summary>
Public Class KDFälligkeitProvider
    Public Shared Function GetFälligkeiten(ByVal nBaumID As Integer) As KDFälligkeitCollection
        Return GetFälligkeiten(nBaumID, Nothing)
    End Function
    ''' <summary>
    ''' nFilter is appended as raw SQL after the BaumID condition, so it must start with its own
    ''' connector, e.g. " AND Wartung=1"; Nothing adds nothing. When GetData returns Nothing the
    ''' result is an empty collection.
    ''' </summary>
    Public Shared Function GetFälligkeiten(ByVal nBaumID As Integer, ByVal nFilter As String) As KDFälligkeitCollection
        Dim nColl As New KDFälligkeitCollection
        Dim sSql As String
        sSql = "SELECT * FROM [KD_Fälligkeiten] WHERE BaumID=" & nBaumID
        If Not nFilter Is Nothing Then
            sSql = sSql & " " & nFilter
        End If
        Dim dtb As DataTable = KDConnect.SqlConnector.GetData(sSql)
        If Not dtb Is Nothing Then
            Dim nkdFaellig As KDFälligkeit
            Dim row As DataRow
            For Each row In dtb.Rows
                nkdFaellig = New KDFälligkeit
                nkdFaellig.FälligkeitsID = Quatero.Basis.Datentypen.UtilInt.NZ(row("FälligkeitsID"))
                nkdFaellig.BaumID = Quatero.Basis.Datentypen.UtilInt.NZ(row("BaumID"))
                nkdFaellig.VertragsID = Quatero.Basis.Datentypen.UtilInt.NZ(row("VertragsID"))
                nkdFaellig.ZeilenNr = Quatero.Basis.Datentypen.UtilInt.NZ(row("ZeilenNr"))
                nkdFaellig.Bezeichnung = Quatero.Basis.Datentypen.UtilString.NZ(row("Bezeichnung"))
                nkdFaellig.Fälligkeit = Quatero.Basis.Datentypen.UtilDate.NZ(row("Fälligkeit"), DateSerial(1900, 1, 1))
                nkdFaellig.Intervall = Quatero.Basis.Datentypen.UtilByte.NZ(row("Intervall"))
                nkdFaellig.Wartung = Quatero.Basis.Datentypen.UtilBool.NZ(row("Wartung"))
                nkdFaellig.Rechnung = Quatero.Basis.Datentypen.UtilBool.NZ(row("Rechnung"))
                nColl.Add(nkdFaellig)
            Next
        End If
        Return nColl
    End Function

    ''' <summary>
    ''' Sets BaumID on each passed object, which changes the caller's instances, and then inserts
    ''' it. Returns True whenever the loop finishes; an exception from one insert stops the loop,
    ''' and the rows inserted before it stay written.
    ''' </summary>
    Public Shared Function FälligkeitenAnlegenFürBaumID(ByVal nBaumID As Integer, ByVal nkdFlgkeiten As KDFälligkeitCollection) As Boolean
        Dim nkdFaellig As KDFälligkeit
        For Each nkdFaellig In nkdFlgkeiten
            nkdFaellig.BaumID = nBaumID
            nkdFaellig.Anlegen()
        Next
        Return True
    End Function

    Public Shared Function GetAnzahlFälligkeiten(ByVal nBaumID As Integer) As Integer
        Return KDConnect.SqlConnector.DCount("FälligkeitsID", "KD_Fälligkeiten", "BaumID=" & nBaumID)
    End Function

    ''' <summary>
    ''' Zero or negative IDs are ignored; otherwise every due-date row of that node is removed in
    ''' one parameterized statement.
    ''' </summary>
    Public Shared Sub FälligkeitenLöschen(ByVal nBaumID As Integer)
        If nBaumID <= 0 Then Exit Sub
        Dim sqlCmd As SqlClient.SqlCommand = KDConnect.SqlConnector.CreateSqlCommand
        sqlCmd.CommandText = "DELETE FROM KD_Fälligkeiten " & _
                            "WHERE BaumID=@BaumID"
        sqlCmd.Parameters.AddWithValue("@BaumID", nBaumID)
        sqlCmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Both properties start as an empty string and an empty collection, so a returned result never
    ''' holds Nothing in them.
    ''' </summary>
    Public Class CheckFälligkeitenResult
        Public Property FälligkeitInfoText As String = ""
        Public Property GefundeneFälligkeiten As KDFälligkeitCollection = New KDFälligkeitCollection

    End Class

    ''' <summary>
    ''' Selects which of the two wordings GetFälligkeitsTageText returns.
    ''' </summary>
    Enum FälligkeitsTageTextTyp As Integer
        BaumText = 0
        VorgabewerteText = 1
    End Enum

    Public Shared Function CheckFälligkeitAdresse(ByVal AdrNummer As Integer) As CheckFälligkeitenResult
        ' Returns Nothing for a non-positive number or when no tree node is found, which is the
        ' same value CheckFälligkeit returns when nothing is due.
        If AdrNummer <= 0 Then Return Nothing

        ' BaumID aus ObjectID ermitteln
        Dim nBaumID As Integer = KDBaumProviderBasis.GetBaumIDFromObjectID(KDObjectTyp.Adresse, AdrNummer)

        If nBaumID <= 0 Then Return Nothing

        Return CheckFälligkeit(nBaumID)

    End Function

    ''' <summary>
    ''' Works like CheckFälligkeitAdresse but resolves the ID with object type Beschreibung instead
    ''' of Adresse.
    ''' </summary>
    Public Shared Function CheckFälligkeitAnlage(ByVal AnlageID As Integer) As CheckFälligkeitenResult
        If AnlageID <= 0 Then Return Nothing

        ' BaumID aus ObjectID ermitteln
        Dim nBaumID As Integer = KDBaumProviderBasis.GetBaumIDFromObjectID(KDObjectTyp.Beschreibung, AnlageID)
        If nBaumID <= 0 Then Return Nothing

        Return CheckFälligkeit(nBaumID)
    End Function


    Public Shared Function CheckFälligkeit(ByVal BaumID As Integer) As CheckFälligkeitenResult
        If BaumID <= 0 Then Return Nothing

        ' The lead time is read from the setting KDAbTageVorherFällig, with 7 passed as the
        ' default. The filter built from it keeps rows whose due date minus the lead time is at or
        ' before today 23:59:59, which means rows due within the lead time plus all overdue ones.
        ' With 7 days, a date 7 days ahead shifts to today and passes, while 8 days ahead shifts
        ' to tomorrow and fails. The leading " AND" is required because GetFälligkeiten appends
        ' this text directly after its WHERE clause.
        Dim nAbTageVorherFällig As Integer = Quatero.Basis.Vorgaben.VorgabeInt.GetVorgabewert("KDAbTageVorherFällig", 7)

        'Jetzige Zeit:
        'SELECT dbo.sqlUtil_DateTimeSerial(DAY(GETDATE()), MONTH(GETDATE()), YEAR(GETDATE()), 23, 59, 59)

        'Vortag vor Fälligkeit:
        'SELECT DATEADD(day, -7, Fälligkeit) FROM KD_Fälligkeiten

        'Prüfung ob x Tage vor Fälligkeitstermin
        Dim sWhere As String = " AND DATEADD(day, " & nAbTageVorherFällig * -1 & ", Fälligkeit) <= dbo.sqlUtil_DateTimeSerial(DAY(GETDATE()), MONTH(GETDATE()), YEAR(GETDATE()), 23, 59, 59) "

        Dim nResult As New CheckFälligkeitenResult

        ' ChildIDs holen und mit den Fälligkeiten-Kollektionen zur result-Fälligkeitenkollektion
        ' zusammenfügen
        Dim AllBaumIDs As KDBaumCollection = KDConnect.GetChildIDsFromBaumID(BaumID, KDObjectTyp.Fälligkeiten)
        ' Each node returned by GetChildIDsFromBaumID for the Fälligkeiten type is queried with
        ' the same filter, and its rows are merged into one collection. Because that collection is
        ' keyed by FälligkeitsID, a row that turned up under two nodes would make Add throw.
        For Each BaumItem As KDBaum In AllBaumIDs
            Dim kdFaellige As KDFälligkeitCollection = GetFälligkeiten(BaumItem.BaumID, sWhere)

            For Each kdFaelligkeitItem As KDFälligkeit In kdFaellige
                nResult.GefundeneFälligkeiten.Add(kdFaelligkeitItem)
            Next

        Next


        ' When nothing is due the method returns Nothing rather than an empty result, so callers
        ' must test for Nothing. The info text ends with a space: 1 gives "Eine Fälligkeit " and 3
        ' gives "3 Fälligkeiten ".
        Dim nAnzFaellig As Integer = nResult.GefundeneFälligkeiten.Count
        If nAnzFaellig > 0 Then
            'FälligkeitInfoText formulieren...
            If nAnzFaellig = 1 Then
                nResult.FälligkeitInfoText = "Eine Fälligkeit "
            Else
                nResult.FälligkeitInfoText = nAnzFaellig & " Fälligkeiten "
            End If
            Return nResult

        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Only the listed day counts have a text; any other value, e.g. 8 or 45, returns an empty
    ''' string. BaumText has no case for 0, so 0 gives "" there but "0 Tage" with VorgabewerteText.
    ''' </summary>
    Public Shared Function GetFälligkeitsTageText(ByVal AbTageVorherFällig As Integer, ByVal TextTyp As FälligkeitsTageTextTyp) As String

        If TextTyp = FälligkeitsTageTextTyp.BaumText Then
            Select Case AbTageVorherFällig
                Case 1
                    Return "am nächsten Tag"
                Case 2
                    Return "nächste 2 Tage"
                Case 3
                    Return "nächste 3 Tage"
                Case 4
                    Return "nächste 4 Tage"
                Case 5
                    Return "nächste 5 Tage"
                Case 6
                    Return "nächste 6 Tage"
                Case 7
                    Return "nächste Woche"
                Case 10
                    Return "nächste 10 Tage"
                Case 14
                    Return "nächste 2 Wochen"
                Case 21
                    Return "nächste 3 Wochen"
                Case 30
                    Return "nächsten Monat"
                Case 60
                    Return "nächste 2 Monate"
                Case 90
                    Return "nächste 3 Monate"
            End Select

        ElseIf TextTyp = FälligkeitsTageTextTyp.VorgabewerteText Then
            Select Case AbTageVorherFällig
                Case 0
                    Return "0 Tage"
                Case 1
                    Return "1 Tag"
                Case 2
                    Return "2 Tage"
                Case 3
                    Return "3 Tage"
                Case 4
                    Return "4 Tage"
                Case 5
                    Return "5 Tage"
                Case 6
                    Return "6 Tage"
                Case 7
                    Return "eine Woche"
                Case 10
                    Return "10 Tage"
                Case 14
                    Return "2 Wochen"
                Case 21
                    Return "3 Wochen"
                Case 30
                    Return "einen Monat"
                Case 60
                    Return "2 Monate"
                Case 90
                    Return "3 Monate"
            End Select
        End If


        Return ""
    End Function

End Class
