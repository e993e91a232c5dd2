' Gives shared, static access to address data. It offers free-text searches over the Adressen
' table, either with inline SQL or through the AdrSuche stored procedure, plus lookups by tax or
' bank identifiers, a free-number lookup, a guarded delete, and upkeep of per-invoice rows in
' Adressenstatistik. All database work goes through the one shared SqlConnector, so replacing it
' redirects every method. SplittSuchbegriff turns user input into up to three LIKE patterns,
' DatenSucheNeu hands them to the procedure, and DatenSucheNeuResultAdressObjects turns the
' resulting rows into Adresse objects. The window-related methods load a class from a separate
' assembly at run time and call it late-bound.
Imports System.Data.SqlClient
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Vorgaben

''' <summary>
''' Every member is Shared, so the class carries no per-instance state and is used without creating
''' an object.
''' </summary>
Public Class AdrConnect

    ''' <summary>
    ''' Outcome of AdrLöschen: the address as it was loaded before the delete, whether it was
    ''' removed, and the code and text sent back by the stored procedure.
    ''' </summary>
    Public Structure AdrLöschenResult
        Public Property AdresseToDelete As Adresse
        Public Property Gelöscht As Boolean
        Public Property ReturnCode As Integer
        Public Property ReturnText As String
    End Structure

    Public Enum AdrSuchFelderOption As Integer
        NummerUndSuchname = 0
        NummerSuchnameUndName1 = 1
    End Enum

    ''' <summary>
    ''' One connector for the whole process; assigning a new one through the property changes the
    ''' target of every later call from any caller.
    ''' </summary>
    Private Shared _SqlConnector As New SqlConnector
    Public Shared Property SqlConnector() As SqlConnector
        Get
            Return _SqlConnector
        End Get
        Set(ByVal value As SqlConnector)
            _SqlConnector = value
        End Set
    End Property

    ''' <summary>
    ''' Builds the query inline. An UnterGruppe of -1 or a Gruppe of Alle turns the matching filter
    ''' off through the *Egal flags. A numeric term first tries an exact number match and only falls
    ''' back to the LIKE search when that finds nothing.
    ''' </summary>
    Public Shared Function DatenSuche(ByVal SuchBegriff As String, ByVal UnterGruppe As Integer, ByVal Gruppe As AdrGruppe, AlleFelderDurchsuchen As Boolean) As DataTable
        Dim Befehl As New SqlClient.SqlCommand
        Dim dt As DataTable
        Dim strSQL As String
        Dim strSuchSql1 As String
        Dim strSuchSql2 As String
        Dim UnterGruppeEgal As Byte = 0
        Dim GruppeEgal As Byte = 0
        Dim strSuchBegriff As String

        ' The flags let one fixed WHERE clause serve both cases: with the flag at 1, the "OR
        ' @...Egal=1" half is true and the column test no longer narrows the rows.
        If UnterGruppe = -1 Then UnterGruppeEgal = 1
        If Gruppe = AdrGruppe.Alle Then GruppeEgal = 1

        ' An empty term becomes the single pattern "%", which lets every row through the LIKE
        ' conditions. Any other term is wrapped so it matches anywhere in the field, for example
        ' "berg" becomes "%berg%".
        If UtilString.IsStringLeer(SuchBegriff) Then
            strSuchBegriff = "%"
        Else
            strSuchBegriff = "%" & SuchBegriff & "%"
        End If

        Befehl.Connection = SqlConnector.GetSqlCon
        Befehl.Parameters.AddWithValue("@Gruppe", Gruppe)
        Befehl.Parameters.AddWithValue("GruppeEgal", GruppeEgal)
        Befehl.Parameters.AddWithValue("@UnterGruppe", UnterGruppe)
        Befehl.Parameters.AddWithValue("@UnterGruppeEgal", UnterGruppeEgal)
        ' @SuchWort first carries the raw term for the exact number comparison; the wildcard form
        ' is only put into it before the LIKE query runs.
        Befehl.Parameters.AddWithValue("@SuchWort", SuchBegriff)
        ' The left join keeps addresses whose subgroup has no AdrGruppe row. isnull(ag.Aktiv,1)
        ' counts those as active, and inactive subgroups are only left out when all subgroups are
        ' searched (UnterGruppe = -1).
        strSQL = "SELECT a.UnterGruppe As Gr, a.Gruppe, a.Nummer, a.SuchName, a.Name1, a.Name2, a.Straße, a.PLZ, a.Ort " & _
                 " FROM Adressen a " & _
                 " LEFT JOIN AdrGruppe As ag ON ag.Nummer=a.UnterGruppe " & _
                 " WHERE (a.UnterGruppe=@UnterGruppe OR @UnterGruppeEgal=1) " & _
                 " AND   (a.Gruppe=@Gruppe OR @GruppeEgal=1)" & _
                 " AND   (isnull(ag.Aktiv,1)=1 OR @UnterGruppe<>-1)" & _
                 " "
        strSuchSql1 = "  AND (a.Nummer=@SuchWort)  " & _
                      " ORDER BY a.Nummer, a.SuchName "

        ' The parenthesis opened here is closed only after the optional extra columns are
        ' appended, so those ORs stay inside the same AND group.
        strSuchSql2 = "  AND (a.SuchName LIKE @SuchWort  " & _
                      " OR  a.Name1 LIKE @SuchWort  " & _
                      " OR  a.Nummer LIKE @SuchWort "

        ' With AlleFelderDurchsuchen the term also matches Name2, street, city and postcode, not
        ' only search name, Name1 and number.
        If AlleFelderDurchsuchen Then strSuchSql2 = strSuchSql2 & " " & _
                      " OR  a.Name2 LIKE @SuchWort  " & _
                      " OR  a.Straße LIKE @SuchWort  " & _
                      " OR  a.Ort LIKE @SuchWort  " & _
                      " OR  a.PLZ LIKE @SuchWort "

        strSuchSql2 = strSuchSql2 & _
            "  ) ORDER BY a.Nummer, a.SuchName "


        ' Example: "4711" is first compared as a whole against a.Nummer. If no row has that
        ' number, the search runs again with "%4711%" across the text fields.
        If IsNumeric(SuchBegriff) Then
            'Durchsuchen nach Nummer-Exakte-Suche
            Befehl.CommandText = strSQL & strSuchSql1
            dt = SqlConnector.GetData(Befehl)
            If dt.Rows.Count > 0 Then Return dt
        End If

        'Durchsuchen nach Mehrere-FelderDurchsuchen
        Befehl.Parameters("@SuchWort").Value = strSuchBegriff
        Befehl.CommandText = strSQL & strSuchSql2
        dt = SqlConnector.GetData(Befehl)
        Return dt
    End Function

    ''' <summary>
    ''' Convenience overload that always asks for the imprecise search (UngenaueSuche = True).
    ''' </summary>
    Public Shared Function DatenSucheNeu(ByVal SuchBegriff As String,
                                         ByVal UnterGruppe As Integer,
                                         ByVal Gruppe As AdrGruppe,
                                         ByVal ErweitertFilter As AdrEingrenzFilterErweitert,
                                         ByVal SuchFelderOption As AdrSuchFelderOption)
        Return DatenSucheNeu(SuchBegriff, UnterGruppe, Gruppe, ErweitertFilter, SuchFelderOption, True)
    End Function

    Public Shared Function DatenSucheNeu(ByVal SuchBegriff As String,
                                         ByVal UnterGruppe As Integer,
                                         ByVal Gruppe As AdrGruppe,
                                         ByVal ErweitertFilter As AdrEingrenzFilterErweitert,
                                         ByVal SuchFelderOption As AdrSuchFelderOption,
                                         ByVal UngenaueSuche As Boolean) As DataTable
        Dim Befehl As SqlClient.SqlCommand = SqlConnector.CreateSqlCommand
        Dim SuchBegriffeSplitted As String() = SplittSuchbegriff(SuchBegriff)
        ' For a precise search, the leading "%" of the first pattern is removed, so the term must
        ' match at the start of the field. Example: "Meier" arrives as "%Meier%" and is sent as
        ' "Meier%". Terms starting with "@" are left alone because they already carry their own
        ' wildcards.
        If (UngenaueSuche = False) AndAlso
            Not UtilString.IsStringLeer(SuchBegriffeSplitted(0)) AndAlso
            UtilString.Left(SuchBegriffeSplitted(0), 1) <> "@" Then
            ' The length check keeps "%%", the pattern produced for an empty term, unchanged, so
            ' an empty precise search still returns all rows.
            If SuchBegriffeSplitted(0).Length > 2 AndAlso UtilString.Left(SuchBegriffeSplitted(0), 1) = "%" Then
                SuchBegriffeSplitted(0) = UtilString.Right(SuchBegriffeSplitted(0), SuchBegriffeSplitted(0).Length - 1)
            End If
        End If
        Befehl.CommandType = CommandType.StoredProcedure
        Befehl.CommandText = "AdrSuche"
        Befehl.Parameters.AddWithValue("@Gruppe", Gruppe)
        ' SplittSuchbegriff always returns exactly three entries, so these indexes exist; unused
        ' entries hold "%".
        Befehl.Parameters.AddWithValue("@SuchBegriff", SuchBegriffeSplitted(0))
        Befehl.Parameters.AddWithValue("@SuchBegriff2", SuchBegriffeSplitted(1))
        Befehl.Parameters.AddWithValue("@SuchBegriff3", SuchBegriffeSplitted(2))
        Befehl.Parameters.AddWithValue("@UnterGruppe", UnterGruppe)
        If Not ErweitertFilter Is Nothing Then
            Befehl.Parameters.AddWithValue("@UmsatzNettoVon", ErweitertFilter.UmsatzNettoVon)
            Befehl.Parameters.AddWithValue("@UmsatzNettoBis", ErweitertFilter.UmsatzNettoBis)
            Befehl.Parameters.AddWithValue("@UmsatzDatumVon", ErweitertFilter.UmsatzDatum.Von)
            Befehl.Parameters.AddWithValue("@UmsatzDatumBis", ErweitertFilter.UmsatzDatum.Bis)
            Befehl.Parameters.AddWithValue("@UmsatzInclFremd", ErweitertFilter.UmsatzInclFremd)
            Befehl.Parameters.AddWithValue("@SQLFelder", ErweitertFilter.GetSQLFelder())
            Befehl.Parameters.AddWithValue("@SQLFelderSelect", ErweitertFilter.GetSQLFelderSelect())
            Befehl.Parameters.AddWithValue("@SQLInteressen", ErweitertFilter.GetSQLInteressen())
            Befehl.Parameters.AddWithValue("@SQLSortierung", ErweitertFilter.GetSQLSortierung())
            Befehl.Parameters.AddWithValue("@ErweitertFilterAktiv", True)
        Else
            ' Die Prozedur muss auch dann wissen, ob gefiltert wird, wenn es nichts zu filtern gibt.
            ' Dafür gibt es @ErweitertFilterAktiv, der ist dann False
            Befehl.Parameters.AddWithValue("@ErweitertFilterAktiv", False)

        End If
        Befehl.Parameters.AddWithValue("@SuchFelderOption", SuchFelderOption)

        ' Timeout auf 5 Minuten setzen, weil bei Eingrenzung mit Umsatz oder auch mal bei leerem Suchbegriff (alle) in Kundenverwaltung
        ' das Timeout nach 30 Sekunden abbricht! Die Suchergebnis Liste geht dann auch nicht mehr auf....
        Befehl.CommandTimeout = 300
        Return SqlConnector.GetData(Befehl)
    End Function


    Public Shared Function DatenSucheNeuResultAdressObjects(ByVal SuchBegriff As String,
                                                            ByVal UnterGruppe As Integer,
                                                            ByVal Gruppe As AdrGruppe,
                                                            ByVal ErweitertFilter As AdrEingrenzFilterErweitert,
                                                            ByVal SuchFelderOption As AdrSuchFelderOption,
                                                            ByVal UngenaueSuche As Boolean) As AdresseCollection
        Dim lstAdressResult As New AdresseCollection

        ' Only Gruppe and Nummer are taken from each result row; the rest of every Adresse comes
        ' from its own Nachlesen call, one per hit.
        Dim dtSQLResult As DataTable = DatenSucheNeu(SuchBegriff, UnterGruppe, Gruppe, ErweitertFilter, SuchFelderOption, UngenaueSuche)

        ' A Nothing table or no rows yields an empty collection rather than Nothing, so callers
        ' can loop over it directly.
        If (Not dtSQLResult Is Nothing) AndAlso dtSQLResult.Rows.Count > 0 Then

            Dim AdrTemp As Adresse

            For Each rowTemp As DataRow In dtSQLResult.Rows
                AdrTemp = New Adresse
                AdrTemp.Gruppe = UtilInt.NZ(rowTemp.Item("Gruppe"))
                AdrTemp.Nummer = UtilString.NZ(rowTemp.Item("Nummer"))
                AdrTemp.Nachlesen()
                lstAdressResult.Add(AdrTemp)
            Next
        End If

        Return lstAdressResult
    End Function

    Public Shared Function DatenSucheNeuResultAdressObjects(ByVal SuchBegriff As String,
                                                            ByVal Gruppe As AdrGruppe,
                                                            ByVal SuchFelderOption As AdrSuchFelderOption,
                                                            ByVal UngenaueSuche As Boolean) As AdresseCollection

        ' Passes -1 for UnterGruppe, the value DatenSuche treats as any subgroup, and no extended
        ' filter, so @ErweitertFilterAktiv is sent as False.
        Return DatenSucheNeuResultAdressObjects(SuchBegriff, -1, Gruppe, Nothing, SuchFelderOption, UngenaueSuche)
    End Function

    ''' <summary>
    ''' Always returns three LIKE patterns, and unused positions stay "%". Text in double quotes
    ''' counts as one term even if it holds spaces. "*" becomes "%". A term starting with "@" is
    ''' taken as written without added wildcards, and a single numeric term is returned bare so it
    ''' can be matched exactly.
    ''' </summary>
    Public Shared Function SplittSuchbegriff(ByVal SuchBegriff As String, Optional ByVal SuchBegriff1SpezielleNummer As Boolean = True) As String()
        'Er soll folgendes machen:
        '- String in drei Teile zerlegen
        '  - dort wo leerzeichen dazwischen sind
        '  - oder anführungszeichen und innhalt so lange ununterbrochen zusammen behandeln, bis wieder innerhalb anführungszeichen leerzeichen kommt
        '- und das ganze in "ganzen String" (Nur kein Leerzeicen dazwischen) oder das was es sonst ist teile aufdröseln und
        '  in array reinstopfen und zurückgeben
        Dim arr() As String
        Dim Suchbegr1, Suchbegr2, Suchbegr3 As String 'ACHTUNG! bereits mit prozentzeichen vorbelegen, und bei anführungszeichen ohne prozentzeichen übernehmen
        Dim minZeichIndex As Integer

        Dim bolWildcardAufOriginalSuchbegrVorhanden As Boolean

        Suchbegr1 = "%"
        Suchbegr2 = "%"
        Suchbegr3 = "%"
        ' The quote branch runs only if a second quote follows the first one; a lone quote falls
        ' through to the plain split on spaces.
        minZeichIndex = SuchBegriff.IndexOf("""")

        If (minZeichIndex >= 0) AndAlso (SuchBegriff.Length > 2) AndAlso
            Not (SuchBegriff.Substring(minZeichIndex + 1).IndexOf("""") < 0) Then
            'Fall mit Anführungszeichen behandeln -> SuchBegriff1 in Anführungszeichen: "XY Ltd."
            Dim InAnf As Boolean
            Dim SuchIndex As Integer

            ReDim arr(0)
            InAnf = False
            SuchIndex = 1
            Dim bolDieAktChrAnhängen As Boolean
            ' Only a closing quote moves on to the next term. Spaces and "+" outside quotes are
            ' dropped, not used as separators, so unquoted words are appended to the current term.
            ' Example: "XY Ltd." Berlin gives "XY Ltd." and "Berlin".
            For Each chrZeichen As Char In SuchBegriff.ToCharArray
                If chrZeichen = """" Then
                    'Klammer erkennen, nach außen hin überspringen
                    If InAnf = False Then
                        InAnf = True
                    Else
                        InAnf = False
                        ' From the third term on, all further characters go into arr(2), so a
                        ' fourth quoted group is added to the third term.
                        SuchIndex += 1
                    End If
                    bolDieAktChrAnhängen = False
                ElseIf chrZeichen = " " OrElse chrZeichen = "+" Then
                    If InAnf = True Then
                        'wenn anf dann auch ein leerzeichen mit anhängen
                        bolDieAktChrAnhängen = True
                    Else
                        bolDieAktChrAnhängen = False
                    End If
                Else
                    bolDieAktChrAnhängen = True
                End If

                If bolDieAktChrAnhängen = True Then
                    'Sychar an akt bearbeiteten string anhängen
                    If SuchIndex = 1 Then
                        arr(0) += chrZeichen
                    ElseIf SuchIndex = 2 Then
                        ' The array grows only when a character actually lands in the next slot,
                        ' so UBound(arr) below tells how many terms really got content.
                        If Not arr.Count > 1 Then
                            ReDim Preserve arr(1)
                        End If

                        arr(1) += chrZeichen
                    Else
                        If Not arr.Count > 2 Then
                            ReDim Preserve arr(2)
                        End If

                        arr(2) += chrZeichen
                    End If
                End If
            Next
        Else
            'keine anführungszeichen auf 3 Suchbegriffe
            arr = SuchBegriff.Split(" ", 3, StringSplitOptions.None)
        End If

        ' Example: "4711" alone with the flag set is returned as "4711" without wildcards. "4711
        ' Berlin" has two terms, so it becomes "%4711%" and "%Berlin%".
        If (IsNumeric(arr(0)) AndAlso (UBound(arr) = 0)) AndAlso (SuchBegriff1SpezielleNummer) Then
            Suchbegr1 = CStr(arr(0))
        Else
            ' A leading "@" on the first term switches all three terms to the wildcard path, so
            ' none of them is wrapped in "%...%", even if it has no "*".
            If UtilString.Left(arr(0), 1) = "@" Then bolWildcardAufOriginalSuchbegrVorhanden = True 'Spezielle suchbegriff-kennung die normal so nicht generiert werden kann
            ' Example: "Mei*" becomes "Mei%" and matches only at the start; "Mei" becomes "%Mei%"
            ' and matches anywhere.
            If arr(0).IndexOf("*") >= 0 OrElse bolWildcardAufOriginalSuchbegrVorhanden Then
                'wildcard-suchabfrage
                Suchbegr1 = arr(0).Replace("*", "%")
            Else
                'suchbegriff enthält kein wildcard, durchsucht also ganz von vorne bis hinten
                Suchbegr1 = "%" & arr(0) & "%"
            End If

            If UBound(arr) > 0 Then
                If arr(1).IndexOf("*") >= 0 OrElse bolWildcardAufOriginalSuchbegrVorhanden Then
                    'wildcard-suchabfrage
                    Suchbegr2 = arr(1).Replace("*", "%")
                Else
                    'suchbegriff enthält kein wildcard, durchsucht also ganz von vorne bis hinten
                    Suchbegr2 = "%" & arr(1) & "%"
                End If
            End If

            If UBound(arr) > 1 Then
                If arr(2).IndexOf("*") >= 0 OrElse bolWildcardAufOriginalSuchbegrVorhanden Then
                    'wildcard-suchabfrage
                    Suchbegr3 = arr(2).Replace("*", "%")
                Else
                    'suchbegriff enthält kein wildcard, durchsucht also ganz von vorne bis hinten
                    Suchbegr3 = "%" & arr(2) & "%"
                End If
            End If
        End If

        Dim strReturn(2) As String
        strReturn(0) = Suchbegr1
        strReturn(1) = Suchbegr2
        strReturn(2) = Suchbegr3
        Return strReturn
    End Function

    ''' <summary>
    ''' Builds a multi-line postal address from a freshly loaded Adresse. Empty parts are skipped
    ''' with their line breaks, postcode and city share one line, and the country gets a line of its
    ''' own. Example: name "Beispiel GmbH", street "Hauptstr. 1", postcode "12345", city "Stadt"
    ''' gives three lines, the last one "12345 Stadt".
    ''' </summary>
    Public Shared Function GetAnschrift(ByVal Gruppe As AdrGruppe, ByVal Nummer As Integer) As String
        ' This constructor takes the number first and the group second, the reverse of this
        ' method's parameter order.
        Dim Adr As New Adresse(Nummer, Gruppe)
        Dim Anschrift As String
        Adr.Nachlesen()
        Anschrift = ""
        If Not UtilString.IsStringLeer(Adr.Anrede) Then Anschrift = Anschrift & Adr.Anrede & vbCrLf
        If Not UtilString.IsStringLeer(Adr.Name1) Then Anschrift = Anschrift & Adr.Name1 & vbCrLf
        If Not UtilString.IsStringLeer(Adr.Name2) Then Anschrift = Anschrift & Adr.Name2 & vbCrLf
        If Not UtilString.IsStringLeer(Adr.Strasse) Then Anschrift = Anschrift & Adr.Strasse & vbCrLf
        If Not UtilString.IsStringLeer(Adr.PLZ) Then Anschrift = Anschrift & Adr.PLZ & " "
        If Not UtilString.IsStringLeer(Adr.Ort) Then Anschrift = Anschrift & Adr.Ort
        If Not UtilString.IsStringLeer(Adr.Land) Then Anschrift = Anschrift & vbCrLf & Adr.Land
        Return Anschrift
    End Function
    ''' <summary>
    ''' Asks the Adr_FreieNummerSuchen procedure for a free number, starting from the given group
    ''' and number. Kunde and 1 are the fallbacks handed to UtilInt.NZ for the inputs, and -1 is the
    ''' fallback for the result.
    ''' </summary>
    Public Shared Function AdrFreieNummerSuchen(ByVal Gruppe As AdrGruppe, ByVal Nummer As Integer) As Integer
        Dim Befehl As SqlClient.SqlCommand = SqlConnector.CreateSqlCommand

        Befehl.CommandType = CommandType.StoredProcedure
        Befehl.CommandText = "Adr_FreieNummerSuchen"
        Befehl.Parameters.AddWithValue("SuchGruppe", UtilInt.NZ(Gruppe, AdrGruppe.Kunde))
        Befehl.Parameters.AddWithValue("SuchNummer", UtilInt.NZ(Nummer, 1))
        Return UtilInt.NZ(SqlConnector.GetOneValue(Befehl), -1)
    End Function

    Public Shared Function AdrLöschen(ByVal Gruppe As AdrGruppe, ByVal Nummer As Integer, Optional ByVal MeldungAusgeben As Boolean = True, Optional ByVal MitAbhängigkeiten10JahresFrist As Boolean = False) As AdrLöschenResult
        '1. bei jeder Lösch-Möglichkeit sollte ausgegeben werden, erfolgreiche bzw. nicht erfolgreiche Löschung
        '2. das Löschen der Adresse erfolgt in diesem Modul (Adressen), bevor noch die Daten je nach Modul da evnt. gelöscht werden
        '3. und wichtig: Das Löschen der Adressen besser zentralisieren in Adressen, bedingten das sie nicht einfach gelöscht werden kann, 
        '   sondern nur dann, wenn nicht abhängig

        Dim AdrLöschenResult As New AdrLöschenResult
        AdrLöschenResult.AdresseToDelete = New Adresse(Nummer, Gruppe)
        ' The address is loaded before the procedure runs, so its SuchName is still there for the
        ' success log entry after the row is gone.
        AdrLöschenResult.AdresseToDelete.Nachlesen()

        Dim Befehl As SqlClient.SqlCommand = SqlConnector.CreateSqlCommand
        Befehl.CommandType = CommandType.StoredProcedure
        Befehl.CommandText = "AdrLöschen"
        Befehl.Parameters.AddWithValue("@Gruppe", Gruppe)
        Befehl.Parameters.AddWithValue("@Nummer", Nummer)
        ' Both output parameters are InputOutput and start with 0 and an empty text, so they hold
        ' defined values if the procedure does not set them.
        Befehl.Parameters.AddWithValue("@ReturnCode", 0)
        Befehl.Parameters("@ReturnCode").Direction = ParameterDirection.InputOutput
        ' A size of -1 makes @ReturnText an NVARCHAR(MAX) parameter, so the procedure's message is
        ' not cut off.
        Befehl.Parameters.Add("@ReturnText", SqlDbType.NVarChar, -1)
        Befehl.Parameters("@ReturnText").Value = ""
        Befehl.Parameters("@ReturnText").Direction = ParameterDirection.InputOutput

        Befehl.ExecuteNonQuery()

        AdrLöschenResult.ReturnCode = UtilInt.NZ(Befehl.Parameters("@ReturnCode").Value)
        AdrLöschenResult.ReturnText = UtilString.NZ(Befehl.Parameters("@ReturnText").Value)

        ' Zero and negative codes both count as a successful delete.
        If AdrLöschenResult.ReturnCode > 0 Then
            ProgLog.Anlegen(ProgLog.EvrovanModul.Adressen, IIf(Gruppe = AdrGruppe.Personal, "Personal", "Adresse") & " " & Nummer & " versucht zu löschen. Fehler:" & AdrLöschenResult.ReturnText, ProgLog.Wichtigkeit.unkritisch)
            AdrLöschenResult.Gelöscht = False
            If MeldungAusgeben Then
                MsgBox(AdrLöschenResult.ReturnText & vbCrLf & IIf(Gruppe = AdrGruppe.Personal, "Personal", "Adresse") & " " & CStr(Nummer) & " wurde nicht gelöscht!", MsgBoxStyle.Exclamation, "Hinweis")
            End If

        Else
            ProgLog.Anlegen(ProgLog.EvrovanModul.Adressen, IIf(Gruppe = AdrGruppe.Personal, "Personal", "Adresse") & " " & Nummer & " gelöscht. Suchname:" & AdrLöschenResult.AdresseToDelete.SuchName, ProgLog.Wichtigkeit.unkritisch)
            AdrLöschenResult.Gelöscht = True
        End If
        Return AdrLöschenResult
    End Function

   
    ''' <summary>
    ''' Empty input returns an empty collection without touching the database. The same holds for
    ''' the Steuernummer and IBAN lookups below.
    ''' </summary>
    Public Shared Function GetAdressenByUStIdNr(ByVal Gruppe As AdrGruppe, ByVal UStIdNr As String) As AdresseCollection
        If UtilString.IsStringLeer(UStIdNr) Then Return New AdresseCollection
        Return GetAdressenByKriterium(Gruppe, "UStIdNr=@Wert", UStIdNr)
    End Function

    Public Shared Function GetAdressenBySteuernummer(ByVal Gruppe As AdrGruppe, ByVal Steuernummer As String) As AdresseCollection
        If UtilString.IsStringLeer(Steuernummer) Then Return New AdresseCollection
        Return GetAdressenByKriterium(Gruppe, "Steuernummer=@Wert", Steuernummer)
    End Function

    Public Shared Function GetAdressenByIBAN(ByVal Gruppe As AdrGruppe, ByVal IBAN As String) As AdresseCollection
        If UtilString.IsStringLeer(IBAN) Then Return New AdresseCollection
        ' Spaces are removed on both sides of the comparison, so "DE12 3456" entered here matches
        ' a stored "DE123456" and the other way round.
        IBAN = IBAN.Replace(" ", "")
        Return GetAdressenByKriterium(Gruppe, "REPLACE(isnull(IBAN, ''), ' ', '')=@Wert", IBAN)
    End Function

    Private Shared Function GetAdressenByKriterium(ByVal Gruppe As AdrGruppe, ByVal Kriterium As String, ByVal Wert As String) As AdresseCollection
        Dim lstAdress As New AdresseCollection
        If UtilString.IsStringLeer(Kriterium) Then Return lstAdress

        Dim Befehl As SqlCommand = SqlConnector.CreateSqlCommand
        Befehl.CommandText = "SELECT Nummer FROM Adressen WHERE Gruppe=@Gruppe AND " & Kriterium & " ORDER BY Nummer"
        Befehl.Parameters.AddWithValue("@Gruppe", Gruppe)
        Befehl.Parameters.AddWithValue("@Wert", Wert)
        Dim dt As DataTable = SqlConnector.GetData(Befehl)
        If Not dt Is Nothing Then
            For Each row As DataRow In dt.Rows
                Dim Adr As New Adresse
                Adr.Nummer = UtilInt.NZ(row.Item("Nummer"))
                Adr.Gruppe = Gruppe
                lstAdress.Add(Adr)
            Next
        End If
        Return lstAdress
    End Function


    ''' <summary>
    ''' Öffnet ein Fenster "Adresse anlegen"
    ''' </summary>
    ''' <param name="Gruppe"></param>
    ''' <param name="AdresseAngelegtCallback">Kann Nothing/null/nicht angegeben werden.</param>
    Public Shared Sub AdresseAnlegen(ByVal Gruppe As AdrGruppe, ByVal AdresseAngelegtCallback As DelAdresseAngelegt)
        'Ich muss das über ClassLoader dort laden, weil die Klasse physisch in der Quatero.Adressen liegt und aufs Design ist.
        'Da bin ich evtl zu faul, statt von designer nach Forms zu ziehen
        Dim AdrCon As New ClassLoader("Quatero.Adressen, Version=1.0.0.0, Culture=neutral, PublicKeyToken=e56e5e938370b636", "C:\quatero.net\DLLs\Quatero.Adressen.dll", "Quatero.Adressen.AdrConnect")
        Dim o As Object = AdrCon.GetInctance
        If (Not o Is Nothing) Then o.OpenAdressenAnlegen(Gruppe, AdresseAngelegtCallback)
    End Sub
    ''' <summary>
    ''' Zeigt die Adresse im Browse View
    ''' </summary>
    ''' <param name="AdrNummer"></param>
    ''' <param name="AdrGruppe"></param>
    ''' <remarks></remarks>
    Public Shared Sub AdresseAnzeigen(ByVal AdrNummer As Integer, ByVal AdrGruppe As AdrGruppe)
        'Ich muss das über ClassLoader dort laden, weil die Klasse physisch in der Quatero.Adressen liegt und aufs Design ist.
        'Da bin ich evtl zu faul, statt von designer nach Forms zu ziehen
        Dim AdrCon As New ClassLoader("Quatero.Adressen, Version=1.0.0.0, Culture=neutral, PublicKeyToken=e56e5e938370b636", "C:\quatero.net\DLLs\Quatero.Adressen.dll", "Quatero.Adressen.AdrConnect")
        Dim o As Object = AdrCon.GetInctance
        If (Not o Is Nothing) Then o.ShowAdresse(AdrNummer, AdrGruppe)
    End Sub

    ''' <summary>
    ''' Diese Funktion soll später auch die neue Loslöse-Adressen Funktion versorgen.
    ''' </summary>
    ''' <param name="AdrNummer"></param>
    ''' <param name="AdrGruppe"></param>
    ''' <returns>So, dass es kein AdressFile io.file Objekt gibt, unterteile ich in quatero.basis.Regsitry und dort ist das io.dll bereits drin.
    ''' Daher um nciht erneut in Basis.Registry zu zeigen und oder in Basis.Forms-Ticker, habe ich das als obeject nach oben befördert. </returns>
    Public Shared Function AdresseAnzeigenNeuÖffnen(ByVal AdrNummer As Integer, ByVal AdrGruppe As AdrGruppe) As Object
        'Ich muss das über ClassLoader dort laden, weil die Klasse physisch in der Quatero.Adressen liegt und aufs Design ist.
        'Da bin ich evtl zu faul, statt von designer nach Forms zu ziehen
        Dim AdrCon As New ClassLoader("Quatero.Adressen, Version=1.0.0.0, Culture=neutral, PublicKeyToken=e56e5e938370b636", "C:\quatero.net\DLLs\Quatero.Adressen.dll", "Quatero.Adressen.AdrConnect")
        Dim o As Object = AdrCon.GetInctance
        If (Not o Is Nothing) Then Return o.ShowAdresseNeuÖffnen(AdrNummer, AdrGruppe)
        Return Nothing
    End Function

    ''' <summary>
    ''' Removes every statistics row for this transaction type and invoice number, whatever address
    ''' it belongs to.
    ''' </summary>
    Public Shared Sub AdrStatistikLöschen(ByVal VorgangsTyp As Integer, ByVal RechnungsNr As String)
        Dim Befehl As SqlClient.SqlCommand = SqlConnector.CreateSqlCommand
        Befehl.Parameters.AddWithValue("@VorgangsTyp", VorgangsTyp)
        Befehl.Parameters.AddWithValue("@RechnungsNr", RechnungsNr)
        Befehl.CommandText = "DELETE FROM Adressenstatistik WHERE VorgangsTyp=@VorgangsTyp AND RechnungsNr=@RechnungsNr"
        Befehl.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Inserts or updates exactly one Adressenstatistik row per address and invoice. If a matching
    ''' row exists, the first one is overwritten; if not, a new one with the key columns is added.
    ''' The settlement columns are written only when a real group and a non-zero number are given.
    ''' </summary>
    Public Shared Sub AdrStatistikBuchen(ByVal AdrNummer As Long, ByVal Datum As Date, ByVal Quelle As Integer, ByVal VorgangsTyp As Integer, ByVal VorgangsNr As String, ByVal RechnungsNr As String, ByVal Netto As Double, ByVal Brutto As Double, Optional ByVal Bezeichnung As String = "", _
                            Optional ByVal AdrGruppe As AdrGruppe = Allgemein.AdrGruppe.Kunde, _
                            Optional ByVal VerrechnungMit_AdrGruppe As AdrGruppe = Allgemein.AdrGruppe.Kunde, Optional ByVal VerrechnungMit_AdrNummer As Integer = 0)
        Dim Befehl As SqlClient.SqlCommand = SqlConnector.CreateSqlCommand
        Dim ScRes As SqlConnectResult
        Dim Row As DataRow
        Befehl.Parameters.AddWithValue("@VorgangsTyp", VorgangsTyp)
        Befehl.Parameters.AddWithValue("@RechnungsNr", RechnungsNr)
        Befehl.Parameters.AddWithValue("@AdrGruppe", AdrGruppe)
        Befehl.Parameters.AddWithValue("@AdrNummer", AdrNummer)
        Befehl.Parameters.AddWithValue("@VorgangsNr", VorgangsNr)
        ' For the three type values listed here, and with the setting on (its default is True),
        ' the row is found by transaction number instead of type. The type is then overwritten
        ' below, so a row booked earlier under another type is reused instead of duplicated.
        If VorgabeBool.GetVorgabewert("RegieRechEindeutigInStatistik", True) AndAlso _
            (VorgangsTyp = 100 Or VorgangsTyp = 110 Or VorgangsTyp = 120) Then
            Befehl.CommandText = "SELECT * FROM Adressenstatistik WHERE AdrGruppe=@AdrGruppe AND AdrNummer=@AdrNummer AND VorgangsNr=@VorgangsNr AND RechnungsNr=@RechnungsNr"
        Else
            Befehl.CommandText = "SELECT * FROM Adressenstatistik WHERE AdrGruppe=@AdrGruppe AND AdrNummer=@AdrNummer AND VorgangsTyp=@VorgangsTyp AND RechnungsNr=@RechnungsNr"
        End If

        ScRes = SqlConnector.GetDataEdit(Befehl)
        With ScRes
            If Not .DataTable Is Nothing Then
                ' After the new row is added it is the only row, so Rows(0) below always refers to
                ' the row that is written.
                If .DataTable.Rows.Count <= 0 Then
                    Row = .DataTable.NewRow
                    Row("AdrGruppe") = AdrGruppe
                    Row("AdrNummer") = AdrNummer
                    Row("VorgangsTyp") = VorgangsTyp
                    Row("RechnungsNr") = RechnungsNr
                    .DataTable.Rows.Add(Row)
                End If
                .DataTable.Rows(0)("Datum") = Datum
                .DataTable.Rows(0)("Quelle") = Quelle
                .DataTable.Rows(0)("VorgangsTyp") = VorgangsTyp
                .DataTable.Rows(0)("VorgangsNr") = VorgangsNr
                .DataTable.Rows(0)("Netto") = Netto
                .DataTable.Rows(0)("Brutto") = Brutto
                ' An empty or blank description is stored as a single space, and longer ones are
                ' cut to 100 characters.
                If Trim(Bezeichnung) = "" Then Bezeichnung = " "
                .DataTable.Rows(0)("Bezeichnung") = UtilString.Left(Bezeichnung, 100)
                'Verrechnung!
                If VerrechnungMit_AdrGruppe <> Allgemein.AdrGruppe.NichtVorhanden AndAlso VerrechnungMit_AdrNummer <> 0 Then
                    .DataTable.Rows(0)("VerrechnungMit_AdrGruppe") = VerrechnungMit_AdrGruppe
                    .DataTable.Rows(0)("VerrechnungMit_AdrNummer") = VerrechnungMit_AdrNummer
                End If
                ' Nothing is saved when GetDataEdit gives back no table; the method returns
                ' without an error.
                .SaveChanges()
            End If
        End With

    End Sub

    ''' <summary>
    ''' Copies date, amounts and description of the first matching row into the ByRef arguments and
    ''' returns True. If no row matches it returns False and leaves the arguments as the caller
    ''' passed them.
    ''' </summary>
    Public Shared Function AdrStatistikVorhanden(ByVal VorgangsTyp As Integer, ByVal RechnungsNr As String, ByRef Datum As Date, ByRef Netto As Double, ByRef Brutto As Double, ByRef Bezeichnung As String) As Boolean
        Dim Befehl As SqlClient.SqlCommand = SqlConnector.CreateSqlCommand
        Dim DataTable As DataTable
        Befehl.Parameters.AddWithValue("@VorgangsTyp", VorgangsTyp)
        Befehl.Parameters.AddWithValue("@RechnungsNr", RechnungsNr)
        Befehl.CommandText = "SELECT * FROM Adressenstatistik WHERE VorgangsTyp=@VorgangsTyp AND RechnungsNr=@RechnungsNr"
        DataTable = SqlConnector.GetData(Befehl)
        If Not DataTable Is Nothing AndAlso DataTable.Rows.Count > 0 Then
            Datum = UtilDate.NZ(DataTable.Rows(0)("Datum"))
            Netto = UtilDouble.NZ(DataTable.Rows(0)("Netto"))
            Brutto = UtilDouble.NZ(DataTable.Rows(0)("Brutto"))
            Bezeichnung = UtilString.NZ(DataTable.Rows(0)("Bezeichnung"))
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' True only when the stored setting equals 12. A missing setting gives the default -1 and
    ''' therefore False.
    ''' </summary>
    Public Shared ReadOnly Property IsNeueAdrAktiv As Boolean
        Get
            Return VorgabeDouble.GetVorgabewert("EvrovanModul_Adressen", -1) = 12
        End Get
    End Property
End Class
