' Looks up, deletes and books address records in a SQL Server database through one shared
' connector, and opens address forms from an assembly loaded at run time. Searching comes in two
' forms: DatenSuche builds its own parameterized SELECT and tries an exact number match before a
' LIKE search, while DatenSucheNeu splits the input with SplittSuchbegriff into three patterns and
' passes them to the AdrSuche stored procedure. Deletion runs guard checks in a fixed order
' (administrator, supplier references, a registration-dependent lock) before calling the
' AdrLöschen procedure and reading its output code. Further helpers keep one statistics row per
' document, work out a customer discount, cache a supplier-number check and check an admin
' password.
Imports System.Data.SqlClient

Public Class AdrConnect
    ''' <summary>
    ''' Every database call in this class goes through this one shared connector, for connections
    ''' (GetSqlCon), commands (CreateSqlCommand) and reads (GetData, GetDataEdit); replacing it
    ''' redirects all of them at once.
    ''' </summary>
    Public Shared Property SqlConnector As Quatero.Basis.Datenbank.SQLConnector = New Quatero.Basis.Datenbank.SQLConnector

#Region "Suche"
    ''' <summary>
    ''' Two-stage search: when SuchBegriff is numeric, an exact match on Nummer is tried first and
    ''' returned if it finds rows; otherwise, or if it finds nothing, a LIKE search over the name
    ''' fields runs. Example: "123" gives SQL_Suchwort "%123%" and SQL_SuchwortNr "123", so the
    ''' exact query runs with Nummer=123, and only if that is empty does the LIKE query run with
    ''' "%123%".
    ''' </summary>
    Public Shared Function DatenSuche(SuchBegriff As String, UnterGruppe As Integer, Gruppe As AdrGruppe, AlleFelderDurchsuchen As Boolean, Optional Eingrenzung As EingrenzungSuche = EingrenzungSuche.Keine, Optional LieferantArt As LieferantTypSuchFilter = LieferantTypSuchFilter.Alles) As DataTable
        Dim cmd As New System.Data.SqlClient.SqlCommand
        Dim dt As DataTable
        Dim SqlCommand As String
        Dim sqlFelderSuche As String = ""
        Dim sqlFelder As String = ""
        Dim UnterGruppeKorrektur As Byte = 0
        Dim GruppeEgal As Byte = 0
        Dim SQL_Suchwort, SQL_SuchwortNr As String
        'UnterGruppe=-1 bedeutet ALLE
        If UnterGruppe = -1 Then UnterGruppeKorrektur = 1
        ' GruppeEgal=1 makes the "(a.Gruppe=@Gruppe OR @GruppeEgal=1)" condition true for every
        ' row, so AdrGruppe.Alle searches all groups without a second query text.
        If Gruppe = AdrGruppe.Alle Then GruppeEgal = 1


        ' An empty term becomes a lone "%", so the LIKE search matches every row of the group.
        If Quatero.Basis.Datentypen.UtilString.IsStringLeer(SuchBegriff) Then
            SQL_Suchwort = "%"
        Else
            SQL_Suchwort = "%" & SuchBegriff & "%"
        End If
        ' Stripping the wildcards gives back the raw term for the number comparisons; an empty
        ' term yields "", which IsNumeric rejects, so the exact-number stage is skipped.
        SQL_SuchwortNr = SQL_Suchwort.Replace("%", "")

        cmd.Connection = AdrConnect.SqlConnector.GetSqlCon
        cmd.Parameters.AddWithValue("@Gruppe", Gruppe)
        cmd.Parameters.AddWithValue("@GruppeEgal", GruppeEgal)
        cmd.Parameters.AddWithValue("@SuchWort", SuchBegriff)
        cmd.Parameters.AddWithValue("@SuchWortNr", SQL_SuchwortNr)
        ' If() turns a Nothing term into "" so the parameter always has a value; the card number
        ' is compared by equality, never by pattern.
        cmd.Parameters.AddWithValue("@KundenKartenNr", If(SuchBegriff, ""))

        SqlCommand = "SELECT a.Gruppe, a.Nummer, a.SuchName, a.Name1, a.Name2, a.Strasse AS Straße, a.PLZ, a.Ort " &
" FROM Adressen a " &
" WHERE (a.Gruppe=@Gruppe OR @GruppeEgal=1)"

        If IsNumeric(SQL_SuchwortNr) Then
            Try
                ' The implicit conversion throws when the number does not fit an Integer, and in
                ' that case the Nummer condition is not added.
                Dim xx As Integer = SQL_SuchwortNr
                sqlFelderSuche = "  AND (a.Nummer=@SuchWortNr) "
            Catch ex As Exception

            End Try
        End If
        sqlFelderSuche &= "  ORDER BY a.Nummer, a.SuchName "
        sqlFelder = "  AND (a.SuchName LIKE @SuchWort  " &
          " OR  a.Name1 LIKE @SuchWort  " &
          " OR  a.Nummer LIKE @SuchWortNr  " &
          " OR  a.KundenKartenNr = @KundenKartenNr"

        If AlleFelderDurchsuchen Then
            sqlFelder &= "  OR  a.Name2 LIKE @SuchWort  " &
        " OR  a.Strasse LIKE @SuchWort  " &
        " OR  a.Ort LIKE @SuchWort  " &
        " OR  a.PLZ LIKE @SuchWort "
        End If

        sqlFelder &= "  )"

        ' Each restriction keeps only rows whose named column is neither NULL nor an empty string;
        ' Keine adds nothing.
        Select Case Eingrenzung
            Case EingrenzungSuche.Keine
            Case EingrenzungSuche.NurMitBankInfo
                sqlFelder &= " AND a.BankName <> '' AND a.Bankname is NOT NULL"
            Case EingrenzungSuche.NurMitEmail
                sqlFelder &= " AND a.eMail <> '' AND a.eMail IS NOT NULL"
            Case EingrenzungSuche.NurMitHandy
                sqlFelder &= " AND a.Handy <> '' AND a.Handy IS NOT NULL"
            Case EingrenzungSuche.NurMitTelefon
                sqlFelder &= " AND a.Telefon <> '' AND a.Telefon IS NOT NULL"
            Case EingrenzungSuche.NurMitFibuKonto
                sqlFelder &= " AND a.FibuKontoNummer <> '' AND a.FibuKontoNummer IS NOT NULL"
        End Select

        ' The supplier type filter is applied only when searching suppliers and only when a
        ' specific type is chosen; the enum value goes into the SQL as its byte number.
        If Gruppe = AdrGruppe.Lieferant And LieferantArt <> LieferantTypSuchFilter.Alles Then
            sqlFelder &= " AND a.TypID=" & CByte(LieferantArt).ToString
        End If

        sqlFelder &= " ORDER BY a.Nummer, a.SuchName "

        If IsNumeric(SuchBegriff) Then
            cmd.CommandText = SqlCommand & sqlFelderSuche
            dt = SqlConnector.GetData(cmd, False)
            If dt.Rows.Count > 0 Then
                Return dt
            End If
        End If

        cmd.Parameters("@SuchWort").Value = SQL_Suchwort
        cmd.CommandText = SqlCommand & sqlFelder
        dt = SqlConnector.GetData(cmd, False)
        Return dt
    End Function


    Public Enum AdrSuchFelderOption
        NummerUndSuchname = 0
        NummerSuchnameUndName1 = 1
        NummerSuchnameUndName1UndName2 = 2
    End Enum
    ''' <summary>
    ''' Short overload with no declared return type: it forwards with UngenaueSuche set to True, no
    ''' Eingrenzung and no reservation columns.
    ''' </summary>
    Public Shared Function DatenSucheNeu(SuchBegriff As String, UnterGruppe As Integer, Gruppe As AdrGruppe, ErweitertFilter As AdrEingrenzFilterErweitert, SuchFelderOption As AdrSuchFelderOption, AuchDeaktiveAnzeigen As Boolean, LieferantArt As LieferantTypSuchFilter)
        Return DatenSucheNeu(SuchBegriff, UnterGruppe, Gruppe, ErweitertFilter, SuchFelderOption, True, EingrenzungSuche.Keine, AuchDeaktiveAnzeigen, LieferantArt, False)
    End Function
    ''' <summary>
    ''' Search through the AdrSuche stored procedure. The input is split into three patterns; the
    ''' extra select columns and filter fragments go in as parameters, and the procedure builds and
    ''' runs the query.
    ''' </summary>
    Public Shared Function DatenSucheNeu(SuchBegriff As String, UnterGruppe As Integer, Gruppe As AdrGruppe, ErweitertFilter As AdrEingrenzFilterErweitert, SuchFelderOption As AdrSuchFelderOption, UngenaueSuche As Boolean, Optional Eingrenzung As EingrenzungSuche = EingrenzungSuche.Keine, Optional AuchDeaktiveAnzeigen As Boolean = False, Optional LieferantArt As LieferantTypSuchFilter = LieferantTypSuchFilter.Alles, Optional isNeueKundenReservierung As Boolean = False) As DataTable
        Dim cmd As SqlCommand = SqlConnector.CreateSqlCommand
        Dim result As DataTable
        Dim SuchBegriffe() As String = SplittSuchbegriff(SuchBegriff)
        ' Exact search drops the leading wildcard from the first term so it matches from the start
        ' only. Example: "Meier" comes back from SplittSuchbegriff as "%Meier%" and is sent as
        ' "Meier%". Terms starting with "@" and terms of two characters or fewer are left as they
        ' are.
        If UngenaueSuche = False AndAlso
            Quatero.Basis.Datentypen.UtilString.IsStringLeer(SuchBegriffe(0)) = False AndAlso
            Quatero.Basis.Datentypen.UtilString.Left(SuchBegriffe(0), 1) <> "@" AndAlso SuchBegriffe(0).Length > 2 AndAlso
            Left(SuchBegriffe(0), 1) = "%" Then
            SuchBegriffe(0) = Quatero.Basis.Datentypen.UtilString.Right(SuchBegriffe(0), SuchBegriffe(0).Length - 1)
        End If
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "AdrSuche"
        cmd.Parameters.AddWithValue("@SuchBegriff", SuchBegriffe(0))
        cmd.Parameters.AddWithValue("@SuchBegriff2", SuchBegriffe(1))
        cmd.Parameters.AddWithValue("@SuchBegriff3", SuchBegriffe(2))
        cmd.Parameters.AddWithValue("@UnterGruppe", UnterGruppe)
        cmd.Parameters.AddWithValue("@AuchDeaktive", AuchDeaktiveAnzeigen)

        Dim appendSql As String = ""
        ' appendSql adds a Typ column to the result: suppliers get a type description from a
        ' database function, every other group gets the constant 'Kunde'.
        If Gruppe = AdrGruppe.Lieferant Then
            appendSql = ",dbo.AdrGetLieferantTypBezeichnung(isnull(TypID,0)) as Typ  "
            cmd.Parameters.AddWithValue("@LieferantTyp", LieferantArt)
        Else
            appendSql = ",'Kunde' as Typ  "
            cmd.Parameters.AddWithValue("@LieferantTyp", LieferantTypSuchFilter.Alles)
        End If
        ' For a new customer reservation this list replaces appendSql entirely, so the Typ column
        ' set above is not selected in that case.
        If isNeueKundenReservierung Then
            appendSql = ",FakturaTyp, KeinAbholschein, BonAusgabe, Briefanrede, Anrede_Titel as Titel, KundenKartenNr,Auto_RechnungsErstellung,Büchergilde,Land, Anrede_Titel as Titel, Bonität,Nachricht_Bestelleingang_eMail, Nachricht_Fehlermeldung_eMail, Nachricht_Wareneingang_eMail, Nachricht_Wareneingang_SMS,Nachricht_Fehlermeldung_SMS,Nachricht_Bestelleingang_SMS, Nachricht_Wareneingang_WhatsApp,Nachricht_Fehlermeldung_WhatsApp,Nachricht_Bestelleingang_WhatsApp, Bonität,Anrufen,VersandArt,DSGVO_Vom,LeitwegID,EndpointID, Bearbeiter"
        End If

        ' With an extended filter, its group overrides the Gruppe argument unless it is empty, and
        ' its SQL fragments are passed on together with appendSql; without one, only the flag, the
        ' group and appendSql are sent, and the turnover and fragment parameters are left out.
        If ErweitertFilter IsNot Nothing Then
            If Quatero.Basis.Datentypen.UtilInt.NumLeer(ErweitertFilter.Gruppe) Then
                cmd.Parameters.AddWithValue("@Gruppe", Gruppe)
            Else
                cmd.Parameters.AddWithValue("@Gruppe", ErweitertFilter.Gruppe)
            End If

            cmd.Parameters.AddWithValue("@UmsatzNettoVon", ErweitertFilter.UmsatzNettoVon)
            cmd.Parameters.AddWithValue("@UmsatzNettoBis", ErweitertFilter.UmsatzNettoBis)
            cmd.Parameters.AddWithValue("@UmsatzDatumVon", ErweitertFilter.UmsatzDatum.Von)
            cmd.Parameters.AddWithValue("@UmsatzDatumBis", ErweitertFilter.UmsatzDatum.Bis)

            cmd.Parameters.AddWithValue("@SQLFelder", ErweitertFilter.GetSQLFelder)
            cmd.Parameters.AddWithValue("@SQLFelderSelect", appendSql & ErweitertFilter.GetSQLFelderSelect())
            cmd.Parameters.AddWithValue("@SQLInteressen", ErweitertFilter.GetSQLInteressen())
            cmd.Parameters.AddWithValue("@SQLSortierung", ErweitertFilter.GetSQLSortierung())

            cmd.Parameters.AddWithValue("@ErweitertFilterAktiv", True)
        Else
            cmd.Parameters.AddWithValue("@ErweitertFilterAktiv", False)
            cmd.Parameters.AddWithValue("@Gruppe", Gruppe)
            cmd.Parameters.AddWithValue("@SQLFelderSelect", appendSql)
        End If
        cmd.Parameters.AddWithValue("@SuchFelderOption", SuchFelderOption)
        cmd.Parameters.AddWithValue("@Eingrenzung", Eingrenzung)
        ' CommandTimeout is in seconds, so the procedure may run up to 30 minutes before the
        ' client gives up.
        cmd.CommandTimeout = 1800
        result = SqlConnector.GetData(cmd, False)
        Return result
    End Function

#End Region
    ''' <summary>
    ''' Splits the input at spaces into at most three parts and returns {number or first pattern,
    ''' name pattern 1, name pattern 2}; unused slots stay "%". Example: "Mei* Hans" gives {"Mei%",
    ''' "%Hans%", "%"}, while a single number such as "42" is returned unchanged as {"42", "%",
    ''' "%"}.
    ''' </summary>
    Public Shared Function SplittSuchbegriff(SuchBegriff As String) As String()
        Dim result(2) As String
        Dim SplittResult() As String
        Dim AdrNr As String = "%"
        Dim SuchName1 As String = "%"
        Dim SuchName2 As String = "%"

        If SuchBegriff Is Nothing Then SuchBegriff = ""
        ' The limit of 3 keeps any further spaces inside the third part, so "a b c d" yields "%c
        ' d%" as its third pattern.
        SplittResult = SuchBegriff.Split(New Char() {" "c}, 3)
        If IsNumeric(SplittResult(0)) And UBound(SplittResult, 1) = 0 Then
            AdrNr = SplittResult(0)
        ElseIf UBound(SplittResult, 1) = 1 AndAlso SplittResult(0) = "" Then
            'nix machen
        Else
            ' A part starting with "@" is passed through untouched; "*" is turned into the SQL
            ' wildcard; anything else is wrapped in "%" on both sides.
            If Left(SplittResult(0), 1) = "@" Then
                AdrNr = SplittResult(0)
            ElseIf SplittResult(0).IndexOf("*") >= 0 Then
                AdrNr = SplittResult(0).Replace("*", "%")
            Else
                AdrNr = "%" & SplittResult(0) & "%"
            End If

            If UBound(SplittResult, 1) > 0 Then
                ' An "@" part in second or third place overwrites the first slot rather than
                ' filling a name slot.
                If Left(SplittResult(1), 1) = "@" Then
                    AdrNr = SplittResult(1)
                ElseIf SplittResult(1).IndexOf("*") >= 0 Then
                    SuchName1 = SplittResult(1).Replace("*", "%")
                Else
                    SuchName1 = "%" & SplittResult(1) & "%"
                End If
            End If
            If UBound(SplittResult, 1) > 1 Then
                If Left(SplittResult(2), 1) = "@" Then
                    AdrNr = SplittResult(2)
                ElseIf SplittResult(2).IndexOf("*") >= 0 Then
                    SuchName2 = SplittResult(2).Replace("*", "%")
                Else
                    SuchName2 = "%" & SplittResult(2) & "%"
                End If
            End If
        End If
        result(0) = AdrNr
        result(1) = SuchName1
        result(2) = SuchName2
        Return result
    End Function
    ''' <summary>
    ''' Builds a multi-line postal address from the loaded record and skips empty parts. PLZ and Ort
    ''' share one line, and Land goes on its own last line. Example: Name1 "A", Strasse "S 1", PLZ
    ''' "12345", Ort "X" gives "A", "S 1", "12345 X" on three lines.
    ''' </summary>
    Public Shared Function GetAnschrift(Gruppe As AdrGruppe, Nummer As Integer) As String
        Dim Adr As New BelleTra.Adressen.Allgemein.Adresse(Nummer, Gruppe, EingrenzungSuche.Keine)
        Adr.Nachlesen()
        GetAnschrift = ""
        If Quatero.Basis.Datentypen.UtilString.IsStringLeer(Adr.Anrede) = False Then GetAnschrift &= Adr.Anrede & vbNewLine
        If Quatero.Basis.Datentypen.UtilString.IsStringLeer(Adr.Name1) = False Then GetAnschrift &= Adr.Name1 & vbNewLine
        If Quatero.Basis.Datentypen.UtilString.IsStringLeer(Adr.Name2) = False Then GetAnschrift &= Adr.Name2 & vbNewLine
        If Quatero.Basis.Datentypen.UtilString.IsStringLeer(Adr.Strasse) = False Then GetAnschrift &= Adr.Strasse & vbNewLine
        If Quatero.Basis.Datentypen.UtilString.IsStringLeer(Adr.PLZ) = False Then GetAnschrift &= Adr.PLZ & " "
        If Quatero.Basis.Datentypen.UtilString.IsStringLeer(Adr.Ort) = False Then GetAnschrift &= Adr.Ort
        If Quatero.Basis.Datentypen.UtilString.IsStringLeer(Adr.Land) = False Then GetAnschrift &= vbNewLine & Adr.Land
    End Function



    ''' <summary>
    ''' Outcome of a delete: Gelöscht tells whether the row is gone, and ReturnCode/ReturnText carry
    ''' the procedure's answer or the code 100 set by the checks in this class.
    ''' </summary>
    Public Structure AdrLöschenResult
        Public Property AdresseToDelete As Adresse
        Public Property Gelöscht As Boolean
        Public Property ReturnCode As Integer
        Public Property ReturnText As String
    End Structure
    ''' <summary>
    ''' Deletes through a command supplied by the caller, so the connection, and any transaction
    ''' bound to that command, belong to the caller. Unlike AdrLöschen it runs no supplier-reference
    ''' or registration checks.
    ''' </summary>
    Public Shared Function AdrLöschenEineFiliale(cmd As SqlCommand, Gruppe As AdrGruppe, Nummer As Integer, Optional MeldungAusgeben As Boolean = True) As AdrLöschenResult
        Dim result As AdrLöschenResult

        ' Personnel number 1 is always refused with code 100, and the message box is shown even
        ' when MeldungAusgeben is False.
        If Gruppe = AdrGruppe.Personal And Nummer = 1 Then
            Dim newResult As New AdrLöschenResult
            newResult.Gelöscht = False
            newResult.ReturnCode = 100
            newResult.ReturnText = "Der Administrator Benutzer kann nicht gelöscht werden!"
            MsgBox("Der Administrator-Benutzer kann nicht gelöscht werden!")
            Return newResult
        End If

        result = New AdrLöschenResult
        result.AdresseToDelete = New Adresse(Nummer, Gruppe, EingrenzungSuche.Keine)

        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "AdrLöschen"
        cmd.Parameters.AddWithValue("@Gruppe", Gruppe)
        cmd.Parameters.AddWithValue("@Nummer", Nummer)
        ' Both outputs are InputOutput parameters with initial values; ReturnText is nvarchar(max)
        ' (size -1) so the procedure's message is not cut off.
        cmd.Parameters.AddWithValue("@ReturnCode", 0)
        cmd.Parameters("@ReturnCode").Direction = ParameterDirection.InputOutput
        cmd.Parameters.Add("@ReturnText", SqlDbType.NVarChar, -1)
        cmd.Parameters("@ReturnText").Value = ""
        cmd.Parameters("@ReturnText").Direction = ParameterDirection.InputOutput
        cmd.ExecuteNonQuery()
        result.ReturnCode = Quatero.Basis.Datentypen.UtilInt.NZ(cmd.Parameters("@ReturnCode").Value)
        result.ReturnText = Quatero.Basis.Datentypen.UtilString.NZ(cmd.Parameters("@ReturnText").Value)
        ' Any positive code from the procedure means the row was kept; zero or less counts as
        ' deleted and is logged.
        If result.ReturnCode > 0 Then
            result.Gelöscht = False
            If MeldungAusgeben Then
                MsgBox(result.ReturnText & vbNewLine & IIf(Gruppe = AdrGruppe.Personal, "Personal", "Adresse") & " " & Nummer & " wurde nicht gelöscht!", MsgBoxStyle.Exclamation, "Hinweis")
            End If
        Else
            Quatero.Basis.ProgLog.Anlegen(Basis.Logging.LibrasModul.Adressverwaltung, IIf(Gruppe = AdrGruppe.Personal, "Personal", "Adresse") & " " & Nummer & " gelöscht", Belletra.Basis.Logging.Wichtigkeit.Normal)
            result.Gelöscht = True
        End If
        Return result
    End Function


    ''' <summary>
    ''' Reports whether a supplier is still referenced. It checks three places in order and returns
    ''' True at the first non-zero count: open orders whose status is not 'LO', KleinteilKopf rows
    ''' with group 3 for this number, and publisher assignments that name the number in any of the
    ''' three address columns.
    ''' </summary>
    Private Shared Function LieferantHatBestellungen(Nummer As Integer) As Boolean
        Dim AnzArtikelBestellungen As Integer = 0
        Dim AnzFaktura As Integer = 0
        Dim AnzVerlagszuweisung As Integer = 0
        Dim SQL As String

        SQL = "SELECT isnull(Count(al.VorgangNr),0) as AnzBestellungen " &
            "  FROM Artikel_LieferantBestellungen as al "
        SQL &= "WHERE al.LieferantNr=" & Nummer & " AND (al.Status <> 'LO')"
        Dim cmd As SqlCommand = SqlConnector.CreateSqlCommand
        cmd.CommandType = CommandType.Text
        cmd.CommandText = SQL
        Dim dat As DataTable = SqlConnector.GetData(cmd, False)
        If dat IsNot Nothing AndAlso dat.Rows.Count > 0 Then
            AnzArtikelBestellungen = Quatero.Basis.Datentypen.UtilInt.NZ(dat.Rows(0)("AnzBestellungen"))
        End If
        If AnzArtikelBestellungen > 0 Then Return True

        SQL = "SELECT isnull(Count(al.Nummer),0) as AnzFaktura " &
            "  FROM KleinteilKopf as al "
        SQL &= "WHERE al.Gruppe=" & 3 & " AND al.KundenNummer=" & Nummer
        ' The same command object is reused for all three queries, so CommandType and CommandText
        ' are reset before each one.
        cmd.CommandType = CommandType.Text
        cmd.CommandText = SQL
        dat = SqlConnector.GetData(cmd, False)
        If dat IsNot Nothing AndAlso dat.Rows.Count > 0 Then
            AnzFaktura = Quatero.Basis.Datentypen.UtilInt.NZ(dat.Rows(0)("AnzFaktura"))
        End If
        If AnzFaktura > 0 Then Return True

        SQL = "SELECT isnull(Count(avz.ID),0) as AnzVerlagszuweisung " &
            "  FROM Artikel_Verlagszuweisung as avz "
        SQL &= String.Format("WHERE avz.AdressNummer={0} OR Auslieferung_AdrNummer = {1} or Zusammenschluss_AdrNummer={2}", Nummer.ToString, Nummer.ToString, Nummer.ToString)
        cmd.CommandType = CommandType.Text
        cmd.CommandText = SQL
        dat = SqlConnector.GetData(cmd, False)
        If dat IsNot Nothing AndAlso dat.Rows.Count > 0 Then
            AnzVerlagszuweisung = Quatero.Basis.Datentypen.UtilInt.NZ(dat.Rows(0)("AnzVerlagszuweisung"))
        End If
        If AnzVerlagszuweisung > 0 Then Return True

        Return False
    End Function
    ''' <summary>
    ''' Delete entry point with guards run in this order: the administrator account, suppliers with
    ''' references (LieferantHatBestellungen), then, under the IsAlphaBuchBuchhandlung registration,
    ''' addresses listed in Adressen_Alpha_Daten. All three return code 100 without calling the
    ''' procedure.
    ''' </summary>
    Public Shared Function AdrLöschen(Gruppe As AdrGruppe, Nummer As Integer, Optional MeldungAusgeben As Boolean = True) As AdrLöschenResult
        Dim result As AdrLöschenResult

        If Gruppe = AdrGruppe.Personal And Nummer = 1 Then
            Dim newResult As New AdrLöschenResult
            newResult.Gelöscht = False
            newResult.ReturnCode = 100
            newResult.ReturnText = "Der Administrator Benutzer kann nicht gelöscht werden!"
            MsgBox("Der Administrator-Benutzer kann nicht gelöscht werden!")
            Return newResult
        End If
        If Gruppe = AdrGruppe.Lieferant Then
            If LieferantHatBestellungen(Nummer) Then
                Dim newResult As New AdrLöschenResult
                newResult.Gelöscht = False
                newResult.ReturnCode = 100
                newResult.ReturnText = "Der Lieferant hat noch Bestellvorgänge, Remissionsvorgänge oder Zuordnungen in der Verlagszuweisung im System gespeichert - Löschen nicht möglich"
                MsgBox("Der Lieferant hat noch Bestellvorgänge, Remissionsvorgänge oder Zuordnungen in der Verlagszuweisung im System gespeichert - Löschen nicht möglich")
                Return newResult
            End If
        End If


        'Alphabuch Löschsperre
        If Belletra.Basis.Variables.GlobalVar.LiBraSRegistierung.IsAlphaBuchBuchhandlung Then
            ' An address found here is not deleted; it is loaded, marked Kunde_deaktiv and saved
            ' instead, and the caller gets Gelöscht = False.
            Using da As New Basis.tblAdressen_Alpha_DatenTableAdapters.Adressen_Alpha_DatenTableAdapter
                Dim dr As Belletra.Basis.tblAdressen_Alpha_Daten.Adressen_Alpha_DatenRow = da.GetDataByGruppe_Nummer(CByte(Gruppe), Nummer).FirstOrDefault
                If dr IsNot Nothing Then
                    Dim Adr As New Adresse(Nummer, Gruppe, EingrenzungSuche.Keine)
                    Adr.Nachlesen()
                    Adr.Kunde_deaktiv = True
                    Adr.Speichern()
                    Quatero.Basis.Forms.EvrovanMsgBox.Show("Löschen nicht möglich! Adressen wurde auf deaktiv gesetzt da bereits eine Alphabuch Kundennummer vergeben worden ist.", Quatero.Basis.Forms.EvrovanMsgBoxStyle.ButtonOKOnly)
                    Return New AdrLöschenResult With {.Gelöscht = False, .ReturnCode = 100, .ReturnText = "AlphaBuch Kunde - Löschen nicht möglich! Adressen wurde auf deaktiv gesetzt."}
                End If
            End Using
        End If
        'Alphabuch Löschsperre --


        result = New AdrLöschenResult
        result.AdresseToDelete = New Adresse(Nummer, Gruppe, EingrenzungSuche.Keine)

        ' Unlike AdrLöschenEineFiliale, this path creates its own command from the shared
        ' connector.
        Dim cmd As System.Data.SqlClient.SqlCommand = SqlConnector.CreateSqlCommand

        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "AdrLöschen"
        cmd.Parameters.AddWithValue("@Gruppe", Gruppe)
        cmd.Parameters.AddWithValue("@Nummer", Nummer)
        cmd.Parameters.AddWithValue("@ReturnCode", 0)
        cmd.Parameters("@ReturnCode").Direction = ParameterDirection.InputOutput
        cmd.Parameters.Add("@ReturnText", SqlDbType.NVarChar, -1)
        cmd.Parameters("@ReturnText").Value = ""
        cmd.Parameters("@ReturnText").Direction = ParameterDirection.InputOutput
        cmd.ExecuteNonQuery()
        result.ReturnCode = Quatero.Basis.Datentypen.UtilInt.NZ(cmd.Parameters("@ReturnCode").Value)
        result.ReturnText = Quatero.Basis.Datentypen.UtilString.NZ(cmd.Parameters("@ReturnText").Value)
        If result.ReturnCode > 0 Then
            result.Gelöscht = False
            If MeldungAusgeben Then
                MsgBox(result.ReturnText & vbNewLine & IIf(Gruppe = AdrGruppe.Personal, "Personal", IIf(Gruppe = AdrGruppe.Lieferant, "Lieferant", "Adresse")) & " " & Nummer & " wurde nicht gelöscht!", MsgBoxStyle.Exclamation, "Hinweis")
            End If
        Else
            Quatero.Basis.ProgLog.Anlegen(Basis.Logging.LibrasModul.Adressverwaltung, IIf(Gruppe = AdrGruppe.Personal, "Personal", IIf(Gruppe = AdrGruppe.Lieferant, "Lieferant", "Adresse")) & " " & Nummer & " (Gruppe " & Gruppe & ") gelöscht", Belletra.Basis.Logging.Wichtigkeit.Normal)
            result.Gelöscht = True
        End If
        Return result
    End Function

    ''' <summary>
    ''' Loads the address module at run time and opens its creation dialog through a late-bound call
    ''' on Object, so the member names are checked only at run time. If the call fails, the callback
    ''' is invoked with Nothing so the caller still gets an answer.
    ''' </summary>
    Public Shared Sub AdresseAnlegen(Gruppe As AdrGruppe, AdresseAngelegtCallback As DelAdresseAngelegt)
        ' The assembly name, file path and type name must match the deployed module exactly, or
        ' GetInctance fails and the error message below is shown.
        Dim tmoClass As New Quatero.Basis.Datentypen.ClassLoader("BelleTra.Adressen, Version=1.0.0.0, Culture=neutral, PublicKeyToken=0dd7bcc04dae9d94", "C:\belletra.net\DLLs-Elrazo\BelleTra.Adressen.dll", "BelleTra.Adressen.AdrConnect")
        Dim tmo As Object = Nothing
        Try
            tmo = tmoClass.GetInctance()
        Catch ex As Exception
            MsgBox("Fehler beim Laden der Instanz" & vbNewLine &
                    "Fehler: " & ex.Message)
        End Try
        If tmo IsNot Nothing Then
            Try
                tmo.OpenAdressenAnlegen(Gruppe, AdresseAngelegtCallback)
            Catch ex As Exception
                MsgBox("Fehler beim Initialisieren. " & vbNewLine &
                       "Fehler: " & ex.Message & vbNewLine &
                       "InnerException: " & If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ""))

                Try
                    AdresseAngelegtCallback.Invoke(Nothing)
                Catch ex2 As Exception
                    MsgBox("Zurückspringen nicht möglich" & vbNewLine &
                           "Fehler: " & ex2.Message)
                End Try
            End Try
        End If

    End Sub

    Public Shared Sub AdresseAnlegenMitName(SuchName As String, Gruppe As AdrGruppe, AdresseAngelegtCallback As DelAdresseAngelegt)
        Dim tmoClass As New Quatero.Basis.Datentypen.ClassLoader("BelleTra.Adressen, Version=1.0.0.0, Culture=neutral, PublicKeyToken=0dd7bcc04dae9d94", "C:\belletra.net\DLLs-Elrazo\BelleTra.Adressen.dll", "BelleTra.Adressen.AdrConnect")
        Dim tmo As Object = Nothing
        Try
            tmo = tmoClass.GetInctance()
        Catch ex As Exception
            MsgBox("Fehler beim Laden der Instanz" & vbNewLine &
                    "Fehler: " & ex.Message)
        End Try
        If tmo IsNot Nothing Then
            Try
                ' The flag is set on the loaded instance before the dialog opens, so the dialog
                ' starts with it already in place.
                tmo.BeimAnlegenNeueMainform = True
                tmo.OpenAdressenAnlegenMitName(SuchName, Gruppe, AdresseAngelegtCallback)
            Catch ex As Exception
                MsgBox("Fehler beim Initialisieren. " & vbNewLine &
                       "Fehler: " & ex.Message & vbNewLine &
                       "InnerException: " & If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ""))

                Try
                    AdresseAngelegtCallback.Invoke(Nothing)
                Catch ex2 As Exception
                    MsgBox("Zurückspringen nicht möglich" & vbNewLine &
                           "Fehler: " & ex2.Message)
                End Try
            End Try
        End If
    End Sub

    ''' <summary>
    ''' No error handling here: a load or call failure raises an exception to the caller, unlike the
    ''' Anlegen methods.
    ''' </summary>
    Public Shared Sub AdresseAnzeigen(AdrNummer As Integer, AdrGruppe As AdrGruppe)
        Dim tmoClass As New Quatero.Basis.Datentypen.ClassLoader("BelleTra.Adressen, Version=1.0.0.0, Culture=neutral, PublicKeyToken=0dd7bcc04dae9d94", "C:\belletra.net\DLLs-Elrazo\BelleTra.Adressen.dll", "BelleTra.Adressen.AdrConnect")
        Dim tmo As Object = tmoClass.GetInctance()


        If tmo IsNot Nothing Then
            tmo.ShowAdresse(AdrNummer, AdrGruppe)
        End If
    End Sub

    ''' <summary>
    ''' Returns whatever the loaded instance's ShowAdresse returns, or Nothing when no instance was
    ''' created.
    ''' </summary>
    Public Shared Function AdresseAnzeigenNeuÖffnen(AdrNummer As Integer, AdrGruppe As AdrGruppe)
        Dim tmoClass As New Quatero.Basis.Datentypen.ClassLoader("BelleTra.Adressen, Version=1.0.0.0, Culture=neutral, PublicKeyToken=0dd7bcc04dae9d94", "C:\belletra.net\DLLs-Elrazo\BelleTra.Adressen.dll", "BelleTra.Adressen.AdrConnect")
        Dim tmo As Object = tmoClass.GetInctance()

        If tmo IsNot Nothing Then
            Return tmo.ShowAdresse(AdrNummer, AdrGruppe)
        End If
        Return Nothing
    End Function

#Region "Statistik"
    ''' <summary>
    ''' Deletes every statistics row with this document type and invoice number, whatever address it
    ''' belongs to.
    ''' </summary>
    Public Shared Sub AdrStatistikLöschen(VorgangsTyp As Integer, RechnungsNr As String)
        Dim cmd As System.Data.SqlClient.SqlCommand = SqlConnector.CreateSqlCommand


        cmd.Parameters.AddWithValue("@VorgangsTyp", VorgangsTyp)
        cmd.Parameters.AddWithValue("@RechnungsNr", RechnungsNr)
        cmd.CommandText = "DELETE FROM Adressenstatistik WHERE VorgangsTyp=@VorgangsTyp AND RechnungsNr=@RechnungsNr"
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Upsert of one statistics row per document: it looks the row up, creates it when missing,
    ''' then overwrites the values on the first row found and saves through the editable result.
    ''' </summary>
    Public Shared Sub AdrStatistikBuchen(AdrNummer As Int64, Datum As Date, Quelle As Integer, VorgangsTyp As Integer, VorgangsNr As String, RechnungsNr As String, Netto As Double, Brutto As Double, Optional Bezeichnung As String = "", Optional AdrGruppe As AdrGruppe = AdrGruppe.Kunde, Optional VerrechnungMit_AdrGruppe As AdrGruppe = AdrGruppe.Kunde, Optional VerrechnungMit_AdrNummer As Integer = 0)
        Dim cmd As System.Data.SqlClient.SqlCommand = SqlConnector.CreateSqlCommand
        Dim connResult As Quatero.Basis.Datenbank.SqlConnectResult
        Dim dr As DataRow

        cmd.Parameters.AddWithValue("@VorgangsTyp", VorgangsTyp)
        cmd.Parameters.AddWithValue("@RechnungsNr", RechnungsNr)
        cmd.Parameters.AddWithValue("@AdrGruppe", AdrGruppe)
        cmd.Parameters.AddWithValue("@AdrNummer", AdrNummer)
        cmd.Parameters.AddWithValue("@VorgangsNr", VorgangsNr)
        ' With the setting on (default True), types 100, 110 and 120 are matched by VorgangsNr
        ' instead of VorgangsTyp, so they have one row per document number and invoice number.
        If Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("RegieRechEindeutigInStatistik", True) AndAlso (VorgangsTyp = 100 Or VorgangsTyp = 110 Or VorgangsTyp = 120) Then
            cmd.CommandText = "SELECT * FROM Adressenstatistik WHERE AdrGruppe=@AdrGruppe AND AdrNummer=@AdrNummer AND VorgangsNr=@VorgangsNr AND RechnungsNr=@RechnungsNr"
        Else
            cmd.CommandText = "SELECT * FROM Adressenstatistik WHERE AdrGruppe=@AdrGruppe AND AdrNummer=@AdrNummer AND VorgangsTyp=@VorgangsTyp AND RechnungsNr=@RechnungsNr"
        End If
        connResult = SqlConnector.GetDataEdit(cmd)
        ' If the editable query returns no table, nothing is written and the caller is not told.
        If connResult.DataTable IsNot Nothing Then
            If connResult.DataTable.Rows.Count <= 0 Then
                dr = connResult.DataTable.NewRow
                dr("AdrGruppe") = AdrGruppe
                dr("AdrNummer") = AdrNummer
                dr("VorgangsTyp") = VorgangsTyp
                dr("RechnungsNr") = RechnungsNr
                connResult.DataTable.Rows.Add(dr)
            End If
            ' Writes always go to Rows(0): if the key matches several rows, only the first one is
            ' updated.
            connResult.DataTable.Rows(0)("Datum") = Datum
            connResult.DataTable.Rows(0)("Quelle") = Quelle
            connResult.DataTable.Rows(0)("VorgangsTyp") = VorgangsTyp
            connResult.DataTable.Rows(0)("VorgangsNr") = VorgangsNr
            connResult.DataTable.Rows(0)("Netto") = Netto
            connResult.DataTable.Rows(0)("Brutto") = Brutto
            ' A blank description is stored as a single space and longer text is cut to 100
            ' characters.
            If Trim(Bezeichnung) = "" Then Bezeichnung = " "
            connResult.DataTable.Rows(0)("Bezeichnung") = Quatero.Basis.Datentypen.UtilString.Left(Bezeichnung, 100)

            ' The offset address is written only when both the group and the number are non-zero;
            ' otherwise any values already on the row are kept.
            If VerrechnungMit_AdrGruppe <> 0 AndAlso VerrechnungMit_AdrNummer <> 0 Then
                connResult.DataTable.Rows(0)("VerrechnungMit_AdrGruppe") = VerrechnungMit_AdrGruppe
                connResult.DataTable.Rows(0)("VerrechnungMit_AdrNummer") = VerrechnungMit_AdrNummer
            End If

            connResult.SaveChanges()
        End If
    End Sub

    ''' <summary>
    ''' Reads the first row for this type and invoice number into the ByRef arguments and returns
    ''' True; when there is no row, the arguments keep their incoming values and False is returned.
    ''' </summary>
    Public Shared Function AdrStatistikVorhanden(VorgangsTyp As Integer, RechnungsNr As String, ByRef Datum As Date, ByRef Netto As Double, ByRef Brutto As Double, ByRef Bezeichnung As String) As Boolean
        Dim cmd As System.Data.SqlClient.SqlCommand = SqlConnector.CreateSqlCommand
        Dim Data As DataTable

        cmd.Parameters.AddWithValue("@VorgangsTyp", VorgangsTyp)
        cmd.Parameters.AddWithValue("@RechnungsNr", RechnungsNr)
        cmd.CommandText = "SELECT * FROM Adressenstatistik WHERE VorgangsTyp=@VorgangsTyp AND RechnungsNr=@RechnungsNr"
        Data = SqlConnector.GetData(cmd, False)
        If Data IsNot Nothing AndAlso Data.Rows.Count > 0 Then
            Datum = Quatero.Basis.Datentypen.UtilDate.NZ(Data.Rows(0)("Datum"))
            Netto = Quatero.Basis.Datentypen.UtilDouble.NZ(Data.Rows(0)("Netto"))
            Brutto = Quatero.Basis.Datentypen.UtilDouble.NZ(Data.Rows(0)("Brutto"))
            Bezeichnung = Quatero.Basis.Datentypen.UtilString.NZ(Data.Rows(0)("Bezeichnung"))
            Return True
        Else
            Return False
        End If
    End Function

#End Region

    ''' <summary>
    ''' Discount result; a Nothing instance has all fields zero and RabattTyp None, which is what
    ''' the caller gets when no discount applies.
    ''' </summary>
    Public Structure KundeRabatt_Result
        Public Rabatt As Double
        Public RundungAuf As Integer
        Public RabattTyp As eKundeRabattTyp
        Enum eKundeRabattTyp
            None = 0
            StandardKundeRabatt = 1
            GlobalerStaffelrabatt = 2
        End Enum

    End Structure
    ''' <summary>
    ''' A discount is looked up only for a positive customer number and a positive quantity. A
    ''' customer with StaffelRabatt_Aktiv gets the global tier with the largest AbMenge not above
    ''' the quantity; any other customer gets their own non-zero Rabatt, with RundungAuf 0.
    ''' </summary>
    Public Shared Function GetRabatt_Kunde(FürKundeNr As Integer, RabattFürAnzahlArtikel As Double) As KundeRabatt_Result
        Dim dt, dt2 As DataTable
        Dim result As KundeRabatt_Result = Nothing
        If FürKundeNr > 0 And RabattFürAnzahlArtikel > 0 Then
            dt = SqlConnector.GetData("SELECT Rabatt, StaffelRabatt_Aktiv" &
                                                                  " FROM Adressen" &
                                                                  " WHERE Gruppe=" & AdrGruppe.Kunde & " AND Nummer=" & FürKundeNr, False)
            If dt.Rows.Count > 0 Then
                If Quatero.Basis.Datentypen.UtilBool.NZ(dt.Rows(0)("staffelRabatt_Aktiv"), False) = True Then
                    Dim cmd As SqlCommand = Quatero.Basis.Datenbank.SQLConnect.CreateSqlCommand
                    ' Sorting AbMenge in descending order puts the matching tier in row 0.
                    ' Example: tiers at 1 and 10 with a quantity of 12 pick the tier at 10.
                    cmd.CommandText = "SELECT * FROM Artikel_Staffelrabatte_Global WHERE AbMenge<=@RabattFürAnzahlArtikel ORDER BY AbMenge DESC"
                    cmd.Parameters.Add("@RabattFürAnzahlArtikel", SqlDbType.Float).Value = RabattFürAnzahlArtikel
                    dt2 = Quatero.Basis.Datenbank.SQLConnect.GetData(cmd, False)
                    If dt2.Rows.Count > 0 Then
                        result.Rabatt = Quatero.Basis.Datentypen.UtilDouble.NZ(dt2.Rows(0)("Rabatt"), 0)
                        result.RundungAuf = Quatero.Basis.Datentypen.UtilDouble.NZ(dt2.Rows(0)("RundungAuf"), 0)
                        result.RabattTyp = KundeRabatt_Result.eKundeRabattTyp.GlobalerStaffelrabatt
                    End If
                Else
                    If Quatero.Basis.Datentypen.UtilDouble.NZ(dt.Rows(0)("Rabatt"), 0) <> 0 Then
                        result.Rabatt = Quatero.Basis.Datentypen.UtilDouble.NZ(dt.Rows(0)("Rabatt"), 0)
                        result.RundungAuf = 0
                        result.RabattTyp = KundeRabatt_Result.eKundeRabattTyp.StandardKundeRabatt
                    End If
                End If
            End If
        End If
        ' Values above 1 are read as percentages and turned into fractions, so 15 becomes 0.15
        ' while 0.15 stays unchanged.
        If result.Rabatt > 1 Then result.Rabatt = result.Rabatt / 100
        dt2 = Nothing
        dt = Nothing
        Return result
    End Function

    ''' <summary>
    ''' Per-address cache of the supplier check, created on first use and kept for the life of the
    ''' process.
    ''' </summary>
    Private Shared objAlphaLiefCache As SortedList(Of Integer, Belletra.Basis.clsTimeCheckedData(Of Boolean))
    Public Shared Function IsAlphaBuchLieferant(AdrNummer As Integer) As Boolean
        Dim objCache As Belletra.Basis.clsTimeCheckedData(Of Boolean) = Nothing
        If objAlphaLiefCache Is Nothing Then objAlphaLiefCache = New SortedList(Of Integer, Belletra.Basis.clsTimeCheckedData(Of Boolean))
        If objAlphaLiefCache.TryGetValue(AdrNummer, objCache) = False Then
            ' The lambda compares the configured supplier number (default 0) with AdrNummer. When
            ' it is evaluated again is up to the cached object, and the result is read through its
            ' Data property.
            objCache = New Belletra.Basis.clsTimeCheckedData(Of Boolean)(Function() Quatero.Basis.Vorgaben.VorgabeInt.GetVorgabewert("AlphaBuch_LieferantNr", 0) = AdrNummer)
            objAlphaLiefCache.Add(AdrNummer, objCache)
        End If
        Return objCache.Data
    End Function

    ''' <summary>
    ''' Compares the password typed in with the value stored for number 1 in group 4, after passing
    ''' that value through Adr_Verschluesseln. When no value is stored, it returns True without
    ''' asking.
    ''' </summary>
    Public Shared Function AdminPasswortOK() As Boolean
        Dim AdminPasswort, eingabe As String

        AdminPasswort = Quatero.Basis.Datentypen.UtilString.NZ(Adr_Verschluesseln(SqlConnector.DLookUp("SozialversicherungsNr", "Adressen", "Nummer=1 ANd Gruppe=4")), "")

        If Quatero.Basis.Datentypen.UtilString.IsStringLeer(AdminPasswort) Then Return True

        eingabe = Quatero.Basis.Forms.EvrovanEingabeBox.ShowPasswordEingabe("Passwort", "Admin Passwort erforderlich", "")
        If AdminPasswort = eingabe Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Turns each character code into its XOR with 255, so applying the function twice gives back
    ''' the input. Example: "A" (65) becomes Chr(190). Empty or Nothing input returns "".
    ''' </summary>
    Public Shared Function Adr_Verschluesseln(Passwort As String) As String
        Dim Laenge As Integer
        Dim Wert As Integer

        If Quatero.Basis.Datentypen.UtilString.IsStringLeer(Passwort) Then Return ""

        Adr_Verschluesseln = ""
        Laenge = Len(Passwort)

        For Wert = 1 To Laenge
            Adr_Verschluesseln = Adr_Verschluesseln & Chr(Asc(Mid(Passwort, Wert, 1)) Xor 255)
        Next Wert
    End Function
End Class
