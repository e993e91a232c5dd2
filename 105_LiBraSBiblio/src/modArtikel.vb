' Provides article lookup and helper routines over the SqlClient database: it reads and writes
' DataSets through text commands, sorts a typed search key into a key type (article, serial, lot
' or reservation number, ISBN, EAN, ISSN and others), and runs the matching article query.
' ArtikelSucheSQL drives the flow. It calls WhichKey to choose a key type, builds a SELECT for the
' fitting table and runs it through OpenRecordset. When the hit is missing or not taken as unique,
' it queries again more broadly and picks one row by master flag or by latest date. WhichKey
' relies on the clsEAN checks, on NurInterneArtNrZeichen and, for unprefixed reservation numbers,
' on a database lookup. InitListSuchApis must run before RegisterSuchApi, because the collection
' is only created there.
Imports System.Data.SqlClient
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis

Partial Public Module modArtikel
    Private _NurBildDownload As Boolean
    Public Property NurBildDownload() As Boolean
        Get
            Return _NurBildDownload
        End Get
        Set(ByVal value As Boolean)
            _NurBildDownload = value
        End Set
    End Property
    ''' <summary>
    ''' Runs any SELECT text on the connection from SQLConnect.GetSqlCon and returns the filled
    ''' DataSet, with the first result set in Tables(0). Callers such as ArtikelSucheSQL read
    ''' Tables(0).Rows and escape quotes themselves. The connection is closed after the fill, so
    ''' each call leaves it closed.
    ''' </summary>
    Public Function OpenRecordset(ByVal SelectCommand As String) As DataSet
        Dim DSReturn As New DataSet
        Dim SQLCommand As New SqlClient.SqlCommand
        Dim SqlAdpt As New SqlClient.SqlDataAdapter

        SQLCommand.Connection = Datenbank.SQLConnect.GetSqlCon

        SQLCommand.CommandType = CommandType.Text
        SQLCommand.CommandText = SelectCommand

        SqlAdpt.SelectCommand = SQLCommand
        SqlAdpt.Fill(DSReturn)
        SQLCommand.Connection.Close()

        SQLCommand = Nothing

        Return DSReturn
    End Function
    ''' <summary>
    ''' Writes changed rows of DS back with an UPDATE command that SqlCommandBuilder derives from
    ''' strSELECT. The select must therefore name a single table and return its key columns. Any
    ''' exception, including a failed update, is caught and discarded here.
    ''' </summary>
    Public Function UpdateRecordset(ByVal strSELECT As String, ByVal DS As DataSet) As Boolean
        Dim SqlAdpt As New SqlClient.SqlDataAdapter
        Dim SQLCommand As New SqlClient.SqlCommand
        Dim Builder As New SqlClient.SqlCommandBuilder(SqlAdpt)
        Try
            SQLCommand.Connection = Datenbank.SQLConnect.GetSqlCon

            SQLCommand.CommandType = CommandType.Text
            SQLCommand.CommandText = strSELECT

            SqlAdpt.SelectCommand = SQLCommand

            SqlAdpt.UpdateCommand = Builder.GetUpdateCommand

            SqlAdpt.Update(DS)
            SQLCommand.Connection.Close()

            SQLCommand = Nothing
        Catch ex As Exception

        End Try
    End Function


#Region "Artikelsuche Api"

    Private objColRegisteredSuchApi As Collection

    ''' <summary>
    ''' Must be called before RegisterSuchApi, which adds to this collection without creating it;
    ''' calling it again discards every object registered so far.
    ''' </summary>
    Public Sub InitListSuchApis()
        objColRegisteredSuchApi = New Collection
    End Sub
    Public Sub RegisterSuchApi(ByVal objAPI As Object)
        objColRegisteredSuchApi.Add(objAPI)
    End Sub
#End Region


    ''' <summary>
    ''' The letters A, R, S and L are the same leading characters that WhichKey tests to recognise
    ''' article, reservation, serial and lot reservation numbers.
    ''' </summary>
    Public Const ArtikelNrSuffix = "A"
    Public Const ReservierungSuffix = "R"
    Public Const SerienNrSuffix = "S"
    Public Const SofortAnfrageSuffix = "X"
    Public Const LagerReservierungSuffix = "L"

    Private Const cLenAutor As Integer = 60
    Private Const cLenErschJahr As Integer = 30
    Private Const cLenVerlag As Integer = 50
    Private Const cLenBandNr As Integer = 25
    Private Const cLenBarsortiment As Integer = 20
    Private Const cLenPreisinfo As Integer = 50
    Private Const cLenAuflage As Integer = 50
    Private Const cLenEinband As Integer = 5
    Private Const cLenEinheitText As Integer = 10
    Private Const cLenMatchcode As Integer = 50
    Private Const cLenReihe As Integer = 50
    Private Const cLenWarengruppe As Integer = 6
    Private Const cLenWarGrIndex As Integer = 1
    Private Const cLenTitelNr As Integer = 50

    Private intLastLfdImportNr As Integer = 0

    Public Function ArrayToCollection(ByVal ParamArray Werte() As Object) As Collection
        Dim i As Short
        Dim ColObjects As New Collection

        For i = 1 To UBound(Werte)
            ColObjects.Add(Werte(i))
        Next i

        ArrayToCollection = ColObjects
    End Function

    ''' <summary>
    ''' Sorts an entered number into a WhichKeyType by prefix, length and check digits. Hyphens are
    ''' removed first, but the A and L tests use the length and characters of the raw input, so a
    ''' hyphenated "A-123456" is not an article number. When no rule matches, the result is eIsName,
    ''' or eIsUnknown when Liefer0BeiUnbekannt is set. ArtikelSucheSQL uses the result to choose the
    ''' table and column to search.
    ''' </summary>
    Public Function WhichKey(ByVal NR As String, Optional ByVal Liefer0BeiUnbekannt As Boolean = False) As WhichKeyType
        Dim EANObj As New clsEAN
        If Liefer0BeiUnbekannt Then
            WhichKey = WhichKeyType.eIsUnknown
        Else
            WhichKey = WhichKeyType.eIsName
        End If

        If Not StringLeer(NR) Then

            Dim NRbereinigt As String = NR
            ' EANObj keeps the raw input, hyphens included, for the ISBN, EAN and ISSN checks that
            ' follow.
            EANObj.Value = NR

            Dim NROrig As String = NR
            NRbereinigt = Replace(NRbereinigt, "-", "")

            ' Serial numbers need S plus 7 or 8 characters in total after hyphen removal, only
            ' digits and capitals, and serial processing switched on globally; e.g. "S123456"
            ' passes, while "S12345" (6 characters) falls through.
            If Mid(NRbereinigt, 1, 1) = "S" And Len(NRbereinigt) <= 8 AndAlso Len(NRbereinigt) > 6 _
            AndAlso NurInterneArtNrZeichen(NRbereinigt) AndAlso Variables.GlobalVar.SerienNrVerarbeitung Then
                'SerienNr Eingabe
                WhichKey = WhichKeyType.eIsSeriennummer
            ElseIf Mid(NRbereinigt, 1, 1) = "A" AndAlso Len(NR) = 8 AndAlso NurInterneArtNrZeichen(NROrig) Then
                'ArtikelNr Eingabe
                WhichKey = WhichKeyType.eIsArtikelnummer
            ElseIf Mid(NRbereinigt, 1, 1).ToUpper = "L" AndAlso Len(NR) = 8 AndAlso NurInterneArtNrZeichen(NROrig) Then
                'Lagerreservierungsnummer Eingabe
                WhichKey = WhichKeyType.eIsLagerreservierungsnummer
            ElseIf Mid(NRbereinigt, 1, 1).ToUpper = "R" AndAlso Len(NRbereinigt) = 12 AndAlso Val(Mid(NRbereinigt, 2, 12)) > 0 Then
                'Reservierungsnummer
                WhichKey = WhichKeyType.eIsReservierungsnummer

            Else
                ' A 10-character key is an ISBN only if ISBN_Ok accepts it. Otherwise, with the
                ' global switch on, a numeric key starting with 0 is looked up as a reservation
                ' number; e.g. "0123456001" becomes "R00123456001". When that reservation exists,
                ' the result is eIsUnknown; otherwise the default set above stays.
                If Len(NRbereinigt) = 10 Then
                    If EANObj.ISBN_Ok(NRbereinigt) Then
                        WhichKey = WhichKeyType.eIsISBN
                    Else
                        If IsNumeric(NRbereinigt) And Len(NRbereinigt) = 10 AndAlso Left(NRbereinigt, 1) = "0" _
                        AndAlso Variables.GlobalVar.Artikel_ReservierungOhnePräfix Then
                            'Reservierungsnummer ohne Präfix R (erst R0x, dann wieder R100000030 oder A10000020)
                            If ReservierungsnummerExists("R0" & NRbereinigt) Then
                                WhichKey = WhichKeyType.eIsUnknown
                            End If
                        End If
                    End If
                ElseIf Len(NRbereinigt) = 8 Or Len(NRbereinigt) = 13 Then
                    ' The order of tests decides 13-digit keys: 978 and 979 give eIsISSN10, 419
                    ' depends on ArtikelSuche_ISSNSucheDeaktiviert, and 977 gives eIsGESIAT. Only
                    ' then is the EAN check tried. An 8-digit key that passes EAN_Ok is an EAN
                    ' before the ISSN test is reached.
                    If Mid(NRbereinigt, 1, 3) = "978" And Len(NRbereinigt) = 13 Then
                        WhichKey = WhichKeyType.eIsISSN10
                    ElseIf Mid(NRbereinigt, 1, 3) = "979" And Len(NRbereinigt) = 13 Then
                        WhichKey = WhichKeyType.eIsISSN10
                    ElseIf Mid(NRbereinigt, 1, 3) = "419" And Len(NRbereinigt) = 13 Then
                        If Variables.GlobalVar.ArtikelSuche_ISSNSucheDeaktiviert Then
                            WhichKey = WhichKeyType.eIsISSN10
                        Else
                            WhichKey = WhichKeyType.eIsGESIAT
                        End If

                    ElseIf Mid(NRbereinigt, 1, 3) = "977" And Len(NRbereinigt) = 13 Then
                        WhichKey = WhichKeyType.eIsGESIAT
                    ElseIf EANObj.EAN_Ok(NRbereinigt) Then
                        WhichKey = WhichKeyType.eIsEAN
                    ElseIf Len(NRbereinigt) = 8 Then
                        ' ISSN recognition of 8-character keys only applies when the registration
                        ' marks a book program.
                        If Variables.GlobalVar.LiBraSRegistierung.isBuchProg Then
                            If EANObj.ISSN_Ok(NRbereinigt) Then
                                WhichKey = WhichKeyType.eIsISSN
                            End If
                        End If
                    Else
                        ' This branch is reached only for 13-character keys that failed EAN_Ok
                        ' after hyphen removal, so it retries with the raw input.
                        If EANObj.EAN_Ok(NR) Then
                            WhichKey = WhichKeyType.eIsEAN
                        End If
                    End If

                ElseIf ((IsNumeric(Left(NR, 1)) And InStr(NR, "-") = 1) Or (IsNumeric(Left(NR, 1)) And InStr(NR, "-") = 2)) And Variables.GlobalVar.LiBraSRegistierung.isBuchProg Then
                    'Verlagsnummer angegeben
                    WhichKey = WhichKeyType.eIsISBN
                ElseIf Left(NR, 3) = "978" Then
                    'und immer noch eine EAN
                    WhichKey = WhichKeyType.eIsEAN

                ElseIf Not IsNumeric(NRbereinigt) And Len(NRbereinigt) > 1 Then
                    'VK_Zielpreiszeichen??
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Checks a reservation number by stripping every R, splitting the rest into order number and
    ''' line number and looking it up in Artikel_KundenReservierung_Details. For "R00123456001", the
    ''' digits "00123456001" give VorgangNr = 123456 (first 8) and LfdNr = 1 (last 3). Non-numeric
    ''' input, a missing row or any exception yields False.
    ''' </summary>
    Private Function ReservierungsnummerExists(ByVal ReservierungsNummer As String) As Boolean
        Try
            ReservierungsNummer = Replace(ReservierungsNummer, "R", "")
            If IsNumeric(ReservierungsNummer) Then
                Dim VorgangNr As Integer = CType(Microsoft.VisualBasic.Left(ReservierungsNummer, 8), Integer)
                Dim LfdNr As Integer = CType(Microsoft.VisualBasic.Right(ReservierungsNummer, 3), Integer)
                Dim isExisting As Boolean = (nz(SqlConnect.DLookUp("VorgangNr", "Artikel_KundenReservierung_Details", "VorgangNr='" & VorgangNr & "' AND LfdNr=" & LfdNr), "") <> "")
                Return isExisting
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' True when every character is a digit or an uppercase letter A to Z; lowercase letters,
    ''' hyphens and spaces fail, and an empty string passes because the loop never runs.
    ''' </summary>
    Private Function NurInterneArtNrZeichen(ByVal St As String) As Boolean
        Dim intPos As Integer
        Dim intLen As Integer

        intLen = Len(St)

        For intPos = 1 To intLen
            If InStr("0123456789ABCDEFGHIJKLMNOPQRSTUVWXYZ", Mid(St, intPos, 1)) > 0 Then
            Else
                Return False
            End If
        Next intPos

        Return True
    End Function

    ''' <summary>
    ''' Computes a modulo-11 check character over the first StrLen - 1 digits, with weights falling
    ''' from StartGewicht by one per position. With StrLen 10, StartGewicht 10 and "123456789X", the
    ''' weights 10 to 2 give a sum of 210. Since 210 Mod 11 = 1, the value becomes 220 - 210 = 10,
    ''' so the character is "X". The return value only reports whether the length and digits allowed
    ''' the computation, not whether any check digit matched.
    ''' </summary>
    Public Function Modulo_11_Algorithm(ByVal NR As String, ByVal StrLen As Integer, ByVal StartGewicht As Integer, ByVal CalcPrüfziffer As String) As Boolean
        Dim ModuloWert As Integer
        Dim Wert As Integer
        Dim strForCalc As String

        Modulo_11_Algorithm = False

        strForCalc = NR
        strForCalc = Replace(strForCalc, "-", "")

        If Len(strForCalc) = StrLen Then
            If Nummerisch(Mid(strForCalc, 1, StrLen - 1)) Then
                ModuloWert = 0
                For Wert = 1 To StrLen - 1
                    ModuloWert = ModuloWert + (StartGewicht + 1 - Wert) * CInt(Val(Mid(strForCalc, Wert, 1)))
                Next Wert

                If ModuloWert Mod 11 <> 0 Then
                    ' Rounds the sum up to the next multiple of 11 and keeps the distance, so a
                    ' remainder r becomes 11 - r; a sum already divisible by 11 stays a multiple
                    ' of 11 and yields "0".
                    ModuloWert = (1 + (ModuloWert \ 11)) * 11 - ModuloWert
                End If

                If ModuloWert Mod 11 = 10 Then
                    CalcPrüfziffer = "X"
                Else
                    CalcPrüfziffer = Chr(48 + (ModuloWert Mod 11))
                End If

                Modulo_11_Algorithm = True
            End If
        End If
    End Function
    ''' <summary>
    ''' Trims and then accepts only the characters 0 to 9, so signs, decimal points and inner spaces
    ''' fail; an empty or all-blank string returns True.
    ''' </summary>
    Public Function Nummerisch(ByVal S As String) As Boolean
        Dim Lang As Integer
        Dim I As Integer

        S = Trim(S)
        Lang = Len(S)
        For I = 1 To Lang
            If (Mid(S, I, 1) < "0" Or Mid(S, I, 1) > "9") Then
                Return False    'Non numeric character in ISBN
            End If
        Next I
        Return True
    End Function
    ''' <summary>
    ''' Stores a publisher number with its country code length. An empty input does nothing, and
    ''' numbers longer than 8 characters after trimming are skipped. The INSERT is tried first; when
    ''' it throws, for example on a duplicate VerlagsNr, the same command is reused as an UPDATE. An
    ''' exception from the UPDATE reaches the caller.
    ''' </summary>
    Public Sub VerlagsNummerEintragen(ByVal NR As String, Optional ByVal LandKZLänge As Integer = 1)
        Dim cmd As New SqlClient.SqlCommand
        If NR <> "" Then
            NR = Trim(NR)
            If Not Len(NR) > 8 Then
                cmd.Connection = Datenbank.SQLConnect.GetSqlCon
                cmd.Parameters.AddWithValue("@VerlagsNr", NR)
                Try
                    cmd.CommandType = CommandType.Text
                    cmd.CommandText = "INSERT INTO VerlagsNummern(VerlagsNr,LandKZLänge) " & _
                    "VALUES(@VerlagsNr," & LandKZLänge & ")"
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    cmd.CommandType = CommandType.Text
                    cmd.CommandText = "UPDATE VerlagsNummern SET LandKZLänge=" & LandKZLänge & _
                    " WHERE VerlagsNr=@VerlagsNr"
                    cmd.ExecuteNonQuery()
                End Try
            End If
        End If
        cmd = Nothing
    End Sub
    ''' <summary>
    ''' Finds one article for SuchKey and returns True with its ident in ResultIdent, together with
    ''' blocking flags from the row. The key type comes from AKeyArt when it is positive, otherwise
    ''' from WhichKey. A first exact query runs. When it finds nothing, or the field is not taken as
    ''' unique, a broader query runs, and several hits are narrowed to one row. On a miss
    ''' ResultIdent is set to 0, except on the ISBN path when the caller already passed a nonzero
    ''' ident.
    ''' </summary>
    Function ArtikelSucheSQL(ByVal ProgID As String, _
        ByVal SuchKey As String, _
        ByRef ResultIdent As Long, _
        ByVal ISBNEindeutig As Boolean, _
        Optional ByRef AKeyArt As Integer = 0, _
        Optional ByVal AuchAufReservierungPrüfen As Boolean = False, _
        Optional ByVal NurAboArtikelAnzeigen As Boolean = False, _
        Optional ByVal ReservierungenPrüfen As Boolean = False, _
        Optional ByRef ArtikelIstBlockiert As Boolean = False, _
        Optional ByRef VKIstBlockiert As Boolean = False, _
        Optional ByRef WarengruppeIstBlockiert As Boolean = False, _
        Optional ByRef MatchcodeIstBlockiert As Boolean = False, _
        Optional ByVal EigeneArtikelNrIgnorieren As Boolean = False, _
        Optional ByVal DeaktiveAusschließen As Boolean = True) As Boolean


        Dim IsErfolglos As Boolean
        Dim IsEANSuchkey As Boolean
        Dim Artikelsätze As DataRow = Nothing
        Dim Search As DataSet
        Dim SQLCommand As New SqlClient.SqlCommand
        Dim KeyArt As WhichKeyType
        Dim EANObj As New clsEAN
        Dim sql As String = ""
        Dim T As String
        Dim ISBN As String = ""
        Dim Suchfeld As String = ""
        Dim IsISBNFeld As Boolean
        Dim SearchString As String
        Dim SArtikelSuffix As String = ""
        Dim ArtikelSuffix As String = ""

        ' Both prefixes end in AND, so they can be placed directly before the real condition; with
        ' DeaktiveAusschließen off they are empty and deactivated articles are included.
        If DeaktiveAusschließen Then
            SArtikelSuffix = "SArtikel_Suche.Artikel_deaktiv=0 AND "
            ArtikelSuffix = "Artikel.Artikel_deaktiv=0 AND "
        End If

        ArtikelSucheSQL = False
        SearchString = SuchKey

        EANObj.Value = SuchKey
        ' A positive AKeyArt skips classification entirely; the recursive call in the eIsName case
        ' uses this by passing 9. That is also the only way to reach key types that WhichKey never
        ' returns, such as eIsBarsortiment, eIsWarengruppe and eIsEigeneArtikelnummer.
        If AKeyArt > 0 Then
            KeyArt = CType(AKeyArt, WhichKeyType)
        Else
            IsEANSuchkey = False
            ' Marks 12-digit numbers and 13-character keys starting with 978 or 979. Such keys are
            ' also matched later against ISBN with a leading 0 added.
            IsEANSuchkey = CBool((Len(SuchKey) = 12 AndAlso IsNumeric(SuchKey)) OrElse _
                    ((Mid(SuchKey, 1, 3) = "978" Or Mid(SuchKey, 1, 3) = "979") AndAlso (Len(SuchKey) = 13)))

            ' A 16-character key with a slash at position 15 is taken as an EAN at once; any other
            ' 16-character key is classified after hyphen removal.
            If Len(SuchKey) = 16 Then
                T = SuchKey
                T = Replace(T, "-", "")
                If Len(SuchKey) = 16 And Mid(SuchKey, 15, 1) = "/" Then
                    KeyArt = WhichKeyType.eIsEAN
                Else
                    KeyArt = WhichKey(T)
                End If
            Else
                ' A 13-character key is first classified without hyphens; e.g. "3-12-345678-9"
                ' shrinks to 10 digits and, if ISBN_Ok accepts it, searches as that ISBN.
                ' Otherwise the raw key is classified again, and a GESIAT key is replaced by the
                ' EAN that clsEAN derives from it.
                If Len(SuchKey) = 13 Then
                    T = SuchKey
                    T = Replace(T, "-", "")
                    KeyArt = WhichKey(T)
                    If KeyArt = WhichKeyType.eIsISBN Then
                        SuchKey = T
                    Else
                        KeyArt = WhichKey(SuchKey)
                        If KeyArt = WhichKeyType.eIsGESIAT Then
                            EANObj = New clsEAN
                            EANObj.Value = SuchKey
                            SuchKey = EANObj.GetEAN
                        End If
                    End If
                Else
                    KeyArt = WhichKey(SuchKey)
                End If
            End If
        End If

        ' Searches the supplier purchase table by TitelNr. Here and in every query below, single
        ' quotes in the key are doubled inside the literal.
        If KeyArt = WhichKeyType.eIsBarsortiment Then
            sql = "SELECT Artikel.* FROM Artikel INNER JOIN [Artikel Einkauf] " & _
            "ON Artikel.Artikelident=[Artikel Einkauf].Artikelident " & _
            "WHERE " & ArtikelSuffix & " [Artikel Einkauf].TitelNr='" & Replace(SuchKey, "'", "''") & "' "


        ElseIf KeyArt = WhichKeyType.eIsSeriennummer Then
            Suchfeld = "Seriennummer"
            sql = "SELECT Artikel.* FROM Artikel_SerienNr " & _
                    "INNER JOIN Artikel ON Artikel_SerienNr.Artikelident=Artikel.Artikelident " & _
                        "WHERE " & ArtikelSuffix & " Artikel_SerienNr.ArtikelKey='" & Replace(SuchKey, "'", "''") & "'"

        Else
            ' For all number types the key and its converted counterpart in ISBN are both compared
            ' with the EAN column of SArtikel_Suche. EANObj still holds the key as it was before
            ' hyphen removal, so conversions start from that.
            Select Case KeyArt
                Case WhichKeyType.eIsEAN, WhichKeyType.eIsISBN, WhichKeyType.eIsGESIAT, _
                        WhichKeyType.eIsISSN, WhichKeyType.eIsISSN10
                    Suchfeld = "ISBN"
                    Select Case KeyArt
                        Case WhichKeyType.eIsISSN10
                            ISBN = EANObj.GetISBN

                        Case WhichKeyType.eIsGESIAT
                            SuchKey = EANObj.Make_ISSN_Format

                        Case WhichKeyType.eIsISSN
                            ISBN = SuchKey

                        Case WhichKeyType.eIsISBN
                            ISBN = EANObj.GetEAN

                        Case WhichKeyType.eIsEAN
                            ISBN = EANObj.GetISBN
                    End Select

                    SuchKey = Replace(SuchKey, "-", "")
                    ISBN = Replace(ISBN, "-", "")

                    'für Katalogisate Ausschluss der deaktiven Artikel
                    'und nur EAN und ISBN prüfen
                    SQL = "SELECT * FROM SArtikel_Suche WHERE " & _
                            "" & SArtikelSuffix & " (EAN='" & Replace(SuchKey, "'", "''") & "' OR EAN='" & Replace(ISBN, "'", "''") & "')"


                Case WhichKeyType.eIsArtikelnummer
                    Suchfeld = "Artikelnummer"
                    If IsEANSuchkey Then
                        SQL = "SELECT * FROM Artikel WHERE " & ArtikelSuffix & " " & _
                        "Artikelnummer='" & Replace(SuchKey, "'", "''") & "' OR " & _
                                "ISBN='0" & Replace(SuchKey, "'", "''") & "'"
                    Else
                        SQL = "SELECT * FROM Artikel WHERE " & ArtikelSuffix & " Artikelnummer='" & Replace(SuchKey, "'", "''") & "'"
                    End If


                ' Before searching by matchcode, the same key is tried as key type 9 through a
                ' recursive call; a hit there ends the search. A key that contains an apostrophe,
                ' or a call with EigeneArtikelNrIgnorieren, skips both the recursion and the
                ' matchcode query.
                Case WhichKeyType.eIsName
                    If Not EigeneArtikelNrIgnorieren And InStr(SuchKey, "'") = 0 Then
                        'bei der Eingabe von einfachen Hochkommata ignorieren
                        If Not ArtikelSucheSQL(ProgID, SuchKey, ResultIdent, ISBNEindeutig, 9, DeaktiveAusschließen:=DeaktiveAusschließen) Then
                            'PRÜFT NOCH DIE EIGENE ARTIKELNUMMER
                            Suchfeld = "Matchcode"
                            If IsEANSuchkey Then
                                SQL = "SELECT * FROM Artikel WHERE " & ArtikelSuffix & " Matchcode Like '0" & Replace(SuchKey, "'", "''") & "*' OR ISBN='" & Replace(SuchKey, "'", "''") & "' OR ISBN='0" & Replace(SuchKey, "'", "''") & "'"
                            Else
                                SQL = "SELECT * FROM Artikel WHERE " & ArtikelSuffix & " Matchcode Like '" & Replace(SuchKey, "'", "''") & "*'"
                            End If

                        Else
                            Return True
                        End If
                    End If

                Case WhichKeyType.eIsWarengruppe
                    Suchfeld = "Warengruppe"
                    SQL = "SELECT * FROM Artikel WHERE " & ArtikelSuffix & " " & _
                                    "Warengruppe='" & Replace(SuchKey, "'", "''") & "'"

                Case WhichKeyType.eIsEigeneArtikelnummer
                    Suchfeld = "EigeneArtikelNummer"
                    If IsEANSuchkey Then
                        SQL = "SELECT * FROM Artikel WHERE " & ArtikelSuffix & " " & _
                                    "EigeneArtikelNummer='" & Replace(SuchKey, "'", "''") & "' OR " & _
                                    "ISBN='0" & Replace(SuchKey, "'", "''") & "'"
                    Else
                        SQL = "SELECT * FROM Artikel WHERE " & ArtikelSuffix & " " & _
                                    "EigeneArtikelNummer='" & Replace(SuchKey, "'", "''") & "'"
                    End If

                ' Reached by the reservation, lot reservation and unknown key types, which are all
                ' searched as an own article number.
                Case Else
                    Suchfeld = "EigeneArtikelNummer"
                    SQL = "SELECT * FROM Artikel WHERE " & ArtikelSuffix & " EigeneArtikelNummer='" & Replace(SuchKey, "'", "''") & "'"

            End Select
            ' Only the first returned row is kept; whether that hit is final depends on IsISBNFeld
            ' below.
            Search = OpenRecordset(SQL)
            If Search.Tables(0).Rows.Count > 0 Then
                Artikelsätze = Search.Tables(0).Rows(0)
                IsErfolglos = False
            Else
                IsErfolglos = True
            End If

            If KeyArt = WhichKeyType.eIsWarengruppe Then
                Suchfeld = "Warengruppe"
            ElseIf GlobalVar.EigeneArtikelNrAnzeigen() Then
                ' eigene Artikelnummer wenn nichts gefunden bemühen
                If KeyArt <> WhichKeyType.eIsEigeneArtikelnummer Then
                    ' When own article numbers are shown and nothing was found, the key is tried
                    ' once more as an own article number in SArtikel_Suche; a hit switches
                    ' Suchfeld so the result counts as unique.
                    If IsErfolglos And Len(SuchKey) > 0 Then
                        Search = OpenRecordset("SELECT * FROM SArtikel_Suche WHERE " & SArtikelSuffix & " EigeneArtikelNummer='" & Replace(SuchKey, "'", "''") & "'")
                        If Search.Tables(0).Rows.Count > 0 Then
                            Suchfeld = "EigeneArtikelNummer"
                            IsErfolglos = False
                        End If
                    End If

                End If
            End If
        End If

        ' Decides whether a single exact hit is accepted as final: ISBN hits only when the caller
        ' says ISBN is unique, and article, own and serial numbers always. Matchcode, Warengruppe
        ' and the supplier title search always go on to the broader query.
        If Suchfeld = "ISBN" Then
            IsISBNFeld = ISBNEindeutig
        ElseIf Suchfeld = "Artikelnummer" Then
            IsISBNFeld = True
        ElseIf Suchfeld = "PrimaryKey" Then
            IsISBNFeld = True
        ElseIf Suchfeld = "EigeneArtikelNummer" Then
            IsISBNFeld = True
        ElseIf Suchfeld = "Seriennummer" Then
            IsISBNFeld = True
        Else
            IsISBNFeld = False
        End If

        ' On the ISBN path a nonzero ResultIdent passed in by the caller is returned unchanged as
        ' success, before any further query runs.
        If IsErfolglos Or (Not IsISBNFeld) Then
            If Suchfeld = "ISBN" Then
                If ResultIdent <> 0 Then
                    Return True
                End If
            End If

            ' The broader query needs both a field name and a key; the supplier title search has
            ' no Suchfeld, so a miss there returns False. Numeric matchcode keys also match ISBN
            ' with and without a leading 0.
            If Len(Suchfeld) > 0 And Len(SuchKey) > 0 Then
                If IsNumeric(SuchKey) And Suchfeld = "Matchcode" Then
                    SQL = "SELECT * FROM Artikel WHERE " & ArtikelSuffix & " (" & Suchfeld & " like '" & Replace(SuchKey, "'", "''") & "*' OR ISBN='" & SuchKey & "' OR ISBN='0" & SuchKey & "')"
                Else
                    If Suchfeld = "ISBN" Then
                        SQL = "SELECT * FROM SArtikel_Suche WHERE " & SArtikelSuffix & " (EAN = '" & Replace(SuchKey, "'", "''") & "' OR EAN='" & Replace(ISBN, "'", "''") & "')"
                    Else
                        SQL = "SELECT * FROM Artikel WHERE " & ArtikelSuffix & " (" & Suchfeld & " like '" & Replace(SuchKey, "'", "''") & "*')"
                    End If
                End If

                Search = OpenRecordset(SQL)
                ' Reset so that the caller receives 0 whenever the broader query finds nothing.
                ResultIdent = 0

                If Search.Tables(0).Rows.Count > 0 Then

                    If Search.Tables(0).Rows.Count = 1 Then
                        Artikelsätze = Search.Tables(0).Rows(0)
                        ResultIdent = Artikelsätze("ArtikelIdent")

                        ArtikelIstBlockiert = Artikelsätze("VK_blockieren")
                        VKIstBlockiert = Artikelsätze("Artikel_blockieren")
                        WarengruppeIstBlockiert = Artikelsätze("Warengruppe_Blockieren")
                        MatchcodeIstBlockiert = Artikelsätze("Matchcode_blockieren")

                        Return True
                    Else
                        Dim arrRows(0 To Search.Tables(0).Rows.Count - 1) As DataRow
                        Dim i As Integer
                        For i = 0 To Search.Tables(0).Rows.Count - 1
                            arrRows(i) = Search.Tables(0).Rows(i)
                        Next

                        Dim listsearch As New List(Of DataRow)
                        listsearch.AddRange(arrRows)

                        Dim itemLast As DataRow = Nothing

                        ' With two rows, masterSort moves rows whose Verlagsreihe_Master is True
                        ' to the front and the row at index 1 is taken; when exactly one row is
                        ' master, the other one is chosen.
                        Select Case Search.Tables(0).Rows.Count
                            Case 2
                                'nach master sortieren
                                listsearch.Sort(AddressOf masterSort)
                                itemLast = listsearch.Item(1)
                            Case Else

                                ' Each row is ranked by the latest of lastChange, DatumBestellt
                                ' and the two angebot_ keys, with nulls replaced by
                                ' datMindestdatum. The row with the newest such value comes first;
                                ' a row with an old lastChange but a newer DatumBestellt ranks by
                                ' DatumBestellt.
                                listsearch = listsearch.OrderByDescending(Function(x) If(nz(x("lastChange"), modGlobals.datMindestdatum) > nz(x("DatumBestellt"), datMindestdatum) AndAlso nz(x("lastChange"), modGlobals.datMindestdatum) > nz(x("angebot_ErsterLieferantEsArtkey"), datMindestdatum) AndAlso nz(x("lastChange"), modGlobals.datMindestdatum) > nz(x("angebot_TitelErsterlieferantKey"), datMindestdatum), nz(x("lastChange"), modGlobals.datMindestdatum), If(nz(x("DatumBestellt"), datMindestdatum) > nz(x("angebot_ErsterLieferantEsArtkey"), datMindestdatum) AndAlso nz(x("DatumBestellt"), datMindestdatum) > nz(x("angebot_TitelErsterlieferantKey"), datMindestdatum), nz(x("DatumBestellt"), datMindestdatum), If(nz(x("angebot_ErsterLieferantEsArtkey"), datMindestdatum) > nz(x("angebot_TitelErsterlieferantKey"), datMindestdatum), nz(x("angebot_ErsterLieferantEsArtkey"), datMindestdatum), nz(x("angebot_TitelErsterlieferantKey"), datMindestdatum))))).ToList
                                itemLast = listsearch.Item(0)
                        End Select

                        If Not itemLast Is Nothing Then
                            Artikelsätze = itemLast
                            ResultIdent = Artikelsätze("ArtikelIdent")

                            ArtikelIstBlockiert = Artikelsätze("VK_blockieren")
                            VKIstBlockiert = Artikelsätze("Artikel_blockieren")
                            WarengruppeIstBlockiert = Artikelsätze("Warengruppe_Blockieren")
                            MatchcodeIstBlockiert = Artikelsätze("Matchcode_blockieren")

                            Return True
                        Else
                            Return False
                        End If
                    End If
                End If
            End If
        Else
            ' Exact unique hit: the ident comes from the first row of the first query.
            ArtikelSucheSQL = True
            ResultIdent = Artikelsätze("ArtikelIdent")
            If WhichKey(SearchString) = WhichKeyType.eIsGESIAT Then
                'bei GESIAT Suchkey wird Preis berücksichtigt, d.h., wenn unterschiedlich,
                'dann muß AUch bei noch nicht bestelltem Artikel Preis aktualisiert werden
                'sofern nicht VK gespeert ist. Ansonsten ist der Artikel normal anzulegen.
                On Error Resume Next
                ' For a key that was GESIAT when first classified, characters 9 to 12 are read as
                ' a price; e.g. "0299" gives Val("02.99") = 2.99. When that differs from VK, the
                ' article's VK is updated. On Error Resume Next makes any failure in this
                ' comparison or update pass silently.
                If Artikelsätze("VK") <> Val(Mid(SearchString, 9, 2) & "." & Mid(SearchString, 11, 2)) Then
                    With SQLCommand
                        .CommandType = CommandType.Text
                        .Connection = Datenbank.SQLConnect.GetSqlCon
                        .CommandText = "UPDATE Artikel SET VK=@VK WHERE Artikelident=" & ResultIdent
                        .Parameters.AddWithValue("@VK", Val(Mid(SearchString, 9, 2) & "." & Mid(SearchString, 11, 2)))
                        .ExecuteNonQuery()
                    End With
                End If
            End If

            ' Only two of the four blocking flags are set on this path; the Warengruppe and
            ' matchcode flags keep whatever the caller passed in.
            ArtikelIstBlockiert = Artikelsätze("VK_blockieren")
            VKIstBlockiert = Artikelsätze("Artikel_blockieren")

            Artikelsätze = Nothing
        End If

        SQLCommand = Nothing
    End Function

    ''' <summary>
    ''' Comparison for List.Sort: it compares row2's master flag with row1's, and because False
    ''' sorts before True, rows with Verlagsreihe_Master True are placed before the others.
    ''' </summary>
    Function masterSort(ByVal row1 As DataRow, ByVal row2 As DataRow) As Integer
        Return (row2("Verlagsreihe_Master") = True).CompareTo(row1("Verlagsreihe_Master") = True)
    End Function


End Module
