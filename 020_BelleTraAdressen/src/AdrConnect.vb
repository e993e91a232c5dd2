' Provides shared helpers for the address module on top of Allgemein.AdrConnect, in two groups.
' Database helpers run stored procedures and SQL through SqlConnector and tag batch work with
' SqlConnector.GetSqlComputerId; DatenSucheStapel fills and reads the per-computer table
' AdrAuswahlStapel, and InteresseStapelSetzen and FelderStapelZuweisen pass the same computer id.
' Window helpers choose an AdrMain factory by group or module number and show it through one
' shared FormManager field, which is cleared when its message loop ends. Follow-up work such as
' showing an address or starting a new entry is handed to FormManagerInvoke.RunInFormThread, so it
' runs on the form's own thread after the form is shown.
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry
Imports Microsoft.Office.Interop
Imports BelleTra.Adressen.Allgemein

Public Class AdrConnect
    Inherits Allgemein.AdrConnect

    ''' <summary>
    ''' Read only by OpenAdressenAnlegenMitName: when True, it takes the NeuÖffnen factories instead
    ''' of the normal ones.
    ''' </summary>
    Public Shared Property BeimAnlegenNeueMainform As Boolean

    Public Enum InteresseSetzenOption
        InteresseLöschen
        InteresseHinzufügen
    End Enum

    Public Shared Function DatenSucheStapel(ByVal filter As AdrEingrFilter, ByVal AuswahlNichtVorbesetzen As Boolean) As Datenbank.SqlConnectResult
        Dim IsSelektionAktiv As Boolean = False
        Dim strSqlKrit As String = ""
        Dim command As System.Data.SqlClient.SqlCommand = SqlConnector.CreateSqlCommand
        command.CommandType = CommandType.StoredProcedure
        command.CommandText = "AdrGetStapel"
        ' The whole criteria string of the selection goes to the procedure, and @SelektionAktiv
        ' tells it whether that string counts; without a selection the flag is False and the
        ' string stays empty.
        If filter.Selektion IsNot Nothing Then
            IsSelektionAktiv = True
            strSqlKrit = filter.Selektion.GetSqlKritKomplett
        End If
        command.Parameters.AddWithValue("@RechnerId", SqlConnector.GetSqlComputerId)
        command.Parameters.AddWithValue("@Gruppe", filter.Gruppe)
        command.Parameters.AddWithValue("@UnterGruppe", filter.UnterGruppe)
        command.Parameters.AddWithValue("@SuchnameVon", filter.SuchnameVon)
        command.Parameters.AddWithValue("@SuchnameBis", filter.SuchnameBis)
        command.Parameters.AddWithValue("@Name1Von", filter.Name1Von)
        command.Parameters.AddWithValue("@Name1Bis", filter.Name1Bis)
        command.Parameters.AddWithValue("@NummerVon", filter.NummerVon)
        command.Parameters.AddWithValue("@NummerBis", filter.NummerBis)
        command.Parameters.AddWithValue("@StraßeVon", filter.StraßeVon)
        command.Parameters.AddWithValue("@StraßeBis", filter.StraßeBis)
        command.Parameters.AddWithValue("@PLZVon", filter.PLZVon)
        command.Parameters.AddWithValue("@PLZBis", filter.PLZBis)
        command.Parameters.AddWithValue("@Ort", filter.Ort)
        command.Parameters.AddWithValue("@SelektionAktiv", IsSelektionAktiv)
        command.Parameters.AddWithValue("@SQLSelektionKrit", strSqlKrit)
        command.Parameters.AddWithValue("@Bemerkung", filter.Bemerkung)
        command.Parameters.AddWithValue("@Markiert", filter.Markiert)

        ' Without an extended filter only @ErweitertFilterAktiv = False is sent. The revenue,
        ' field, interest and sort parameters are then left out of the call entirely.
        If filter.ErweitertFilter IsNot Nothing Then
            command.Parameters.AddWithValue("@UmsatzNettoVon", filter.ErweitertFilter.UmsatzNettoVon)
            command.Parameters.AddWithValue("@UmsatzNettoBis", filter.ErweitertFilter.UmsatzNettoBis)
            command.Parameters.AddWithValue("@UmsatzDatumVon", filter.ErweitertFilter.UmsatzDatum.Von)
            command.Parameters.AddWithValue("@UmsatzDatumBis", filter.ErweitertFilter.UmsatzDatum.Bis)
            command.Parameters.AddWithValue("@Umsatz_MitKassenUmsatz", filter.ErweitertFilter.UmsatzMitKasse)
            command.Parameters.AddWithValue("@Umsatz_MitRechnungsumsatz", filter.ErweitertFilter.UmsatzMitRechnung)
            command.Parameters.AddWithValue("@Umsatz_MitLieferscheinUmsatz", filter.ErweitertFilter.UmsatzMitLieferschein)

            command.Parameters.AddWithValue("@SQLFelder", filter.ErweitertFilter.GetSQLFelder)
            command.Parameters.AddWithValue("@SQLFelderSelect", filter.ErweitertFilter.GetSQLFelderSelect)
            command.Parameters.AddWithValue("@SQLInteressen", filter.ErweitertFilter.GetSQLInteressen)
            command.Parameters.AddWithValue("@SQLSortierung", filter.ErweitertFilter.GetSQLSortierung)

            command.Parameters.AddWithValue("@ErweitertFilterAktiv", True)
        Else
            command.Parameters.AddWithValue("@ErweitertFilterAktiv", False)
        End If

        ' 30 * 60 gives 1800 seconds, so the fill procedure may run for up to 30 minutes before
        ' the client gives up.
        command.CommandTimeout = 30 * 60
        command.ExecuteNonQuery()

        ' The concatenated text is "UPDATE AdrAuswahlStapel SET Auswahl=0 WHERE
        ' RechnerID=@RechnerID". It binds to the @RechnerId parameter already on the command,
        ' because SQL Server does not match parameter names by case.
        If AuswahlNichtVorbesetzen = True Then
            command.CommandType = CommandType.Text
            command.CommandText = "UPDATE " & "AdrAuswahlStapel" & " SET " & "Auswahl" & "=0 WHERE " & "RechnerID" & "=@RechnerID"
            command.ExecuteNonQuery()
        End If

        ' The same command object is switched to plain text. Its parameter collection is kept, so
        ' the WHERE clause below can still use @RechnerId.
        command.CommandType = Data.CommandType.Text
        command.CommandText = _
               "SELECT " & _
               "ID, Auswahl, Markiert, " & _
               "Gruppe, Nummer, SuchName, Anrede, Name1, Name2, Straße, Land, PLZ, Ort, " & _
               " Telefon, Fax, eMail, mobil as Handy, Anlagedatum, " & _
               " BankName, BLZ, BankKontoNummer, IBAN, BIC, SEPAMandatsreferenz, KontoInhaber, Bankeinzug, Zahlungsfrist, " & _
               " Skontofrist, Skonto, Rabatt, Briefanrede, zuHänden, Bonität, FiBuKontonummer, Bemerkung, " & _
               " UserDef1, UserDef2, UserDef3, UserDef4, UserDef5, " & _
               " UserDef6, UserDef7, UserDef8, UserDef9, UserDef10, UserDef11, UserDef12, SumUmsatzNetto, AnzahlDebitoren " & _
               " FROM AdrAuswahlStapel WHERE RechnerID=@RechnerId "

        ' The ORDER BY is built only when a first criterion exists and its column name is not
        ' empty. A second criterion is appended after a comma only inside that branch, so a second
        ' criterion without a first one is ignored.
        If filter.ErweitertFilter IsNot Nothing Then
            If filter.ErweitertFilter.SortierenFirstSortCrit IsNot Nothing Then
                If filter.ErweitertFilter.SortierenFirstSortCrit.SortiertNach <> String.Empty Then
                    'Sortieren über mehere Kriterien
                    If filter.ErweitertFilter.SortierenFirstSortCrit.SortierRichtung = AdrEingrenzFilterSortierung.SortierRichtungOption.Aufsteigend Then
                        ' The column name is put in square brackets and every "]" is doubled, so
                        ' it stays a single quoted identifier; for example a]b becomes [a]]b].
                        command.CommandText &= " ORDER BY [" & filter.ErweitertFilter.SortierenFirstSortCrit.SortiertNach.Replace("]", "]]") & "] ASC"
                    Else
                        command.CommandText &= " ORDER BY [" & filter.ErweitertFilter.SortierenFirstSortCrit.SortiertNach.Replace("]", "]]") & "] DESC"
                    End If
                    'Zweit Sortierung
                    If filter.ErweitertFilter.SortierenSecondSortCrit IsNot Nothing Then
                        If filter.ErweitertFilter.SortierenSecondSortCrit.SortiertNach <> String.Empty Then
                            If filter.ErweitertFilter.SortierenSecondSortCrit.SortierRichtung = AdrEingrenzFilterSortierung.SortierRichtungOption.Aufsteigend Then
                                command.CommandText &= ", [" & filter.ErweitertFilter.SortierenSecondSortCrit.SortiertNach.Replace("]", "]]") & "] ASC"
                            Else
                                command.CommandText &= ", [" & filter.ErweitertFilter.SortierenSecondSortCrit.SortiertNach.Replace("]", "]]") & "] DESC"
                            End If
                        End If
                    End If
                End If
            End If
        End If


        ' The finished command, with its optional ORDER BY, goes to GetDataEdit, and its result is
        ' returned unchanged.
        Return SqlConnector.GetDataEdit(command)
    End Function

    ''' <summary>
    ''' Splits the search text and calls AdrSucheBaum with the first three parts. The indexes 0 to 2
    ''' are read, so SplittSuchbegriff must return at least three entries.
    ''' </summary>
    Public Shared Function DatenSucheBaum(ByVal SuchBegriff As String, ByVal Gruppe As AdrGruppe, ByVal SuchFelderOption As AdrSuchFelderOption) As DataTable
        Dim command As System.Data.SqlClient.SqlCommand = SqlConnector.CreateSqlCommand
        Dim DataTable As DataTable
        Dim Suchbegriffe() As String

        Suchbegriffe = SplittSuchbegriff(SuchBegriff)
        Dim Section As RegistrySection
        ' Picks the registry section for the group; the Select has a branch only for Kunde,
        ' Lieferant and Personal.
        Select Case Gruppe
            Case AdrGruppe.Kunde : Section = RegistrySection.KreditoreinstellungenSection
            Case AdrGruppe.Lieferant : Section = RegistrySection.LieferanteneinstellungenSection
            Case AdrGruppe.Personal : Section = RegistrySection.PersonaleinstellungenSection
        End Select
        ' The leading-% step below runs only when BaumUngenaueSuche is off; the setting defaults
        ' to True.
        If RegistryBool.GetSetting(Section, "BaumUngenaueSuche", True) = False Then
            If Datentypen.UtilString.IsStringLeer(Suchbegriffe(0)) = False Then
                ' A term starting with "@" is left as it is. Otherwise a leading "%" is removed
                ' only when the term has more than two characters, for example "%Mül" becomes
                ' "Mül", while "%M" stays unchanged.
                If Datentypen.UtilString.Left(Suchbegriffe(0), 1) <> "@" Then
                    If Suchbegriffe(0).Length > 2 AndAlso Datentypen.UtilString.Left(Suchbegriffe(0), 1) = "%" Then
                        Suchbegriffe(0) = Datentypen.UtilString.Right(Suchbegriffe(0), Suchbegriffe(0).Length - 1)
                    End If
                End If
            End If
        End If
        command.CommandType = CommandType.StoredProcedure
        command.CommandText = "AdrSucheBaum"
        command.Parameters.AddWithValue("@Gruppe", Gruppe)
        command.Parameters.AddWithValue("@SuchBegriff", Suchbegriffe(0))
        command.Parameters.AddWithValue("@SuchBegriff2", Suchbegriffe(1))
        command.Parameters.AddWithValue("@SuchBegriff3", Suchbegriffe(2))
        command.Parameters.AddWithValue("@SuchFelderOption", SuchFelderOption)

        ' Allows 300 seconds, which is five minutes, for the tree search.
        command.CommandTimeout = 300
        DataTable = SqlConnector.GetData(command, False)
        Return DataTable
    End Function

    ''' <summary>
    ''' Turns each row returned by DatenSucheBaum into an AdresseBaum. A table that is Nothing or
    ''' has no rows gives an empty collection, never Nothing.
    ''' </summary>
    Public Shared Function DatenSucheBaumResultAdressObjects(ByVal SuchBegriff As String, ByVal Gruppe As AdrGruppe, ByVal SuchFelderOption As AdrSuchFelderOption) As AdresseBaumCollection
        Dim AdrBaumCollection As New AdresseBaumCollection
        Dim AdrBaum As AdresseBaum
        Dim Table As DataTable


        Table = DatenSucheBaum(SuchBegriff, Gruppe, SuchFelderOption)

        If Table IsNot Nothing Then
            If Table.Rows.Count > 0 Then
                For Each Zeile As DataRow In Table.Rows
                    AdrBaum = New AdresseBaum
                    ' Each value is passed through the NZ helper for its type before it is
                    ' assigned.
                    AdrBaum.KontaktAktiv = UtilBool.NZ(Zeile("KontaktAktiv"))
                    AdrBaum.NotizenAktiv = UtilBool.NZ(Zeile("NotizenAktiv"))
                    AdrBaum.SelektionAktiv = UtilBool.NZ(Zeile("SelektionAktiv"))
                    AdrBaum.InteressenAktiv = UtilBool.NZ(Zeile("InteressenAktiv"))
                    AdrBaum.HyperlinksAktiv = UtilBool.NZ(Zeile("HyperlinksAktiv"))
                    ' Documents and texts are always switched on; no column is read for them.
                    AdrBaum.DokumenteAktiv = True
                    AdrBaum.TexteAktiv = True
                    AdrBaum.RechnungAktiv = UtilBool.NZ(Table.Rows(0)("RechnungAktiv"))
                    AdrBaum.AdressUnteradressenAktiv = UtilBool.NZ(Table.Rows(0)("AdressUnteradressenAktiv"))
                    AdrBaum.AdressGroßeAnschriftAktiv = UtilBool.NZ(Table.Rows(0)("AdressGroßeAnschriftAktiv"))
                    AdrBaum.ReservierungAktiv = UtilBool.NZ(Table.Rows(0)("ReservierungAktiv"))
                    AdrBaum.KasseAktiv = UtilBool.NZ(Table.Rows(0)("KasseAktiv"))
                    AdrBaum.AboAktiv = UtilBool.NZ(Table.Rows(0)("AbosAktiv"))
                    AdrBaum.BestellungAktiv = UtilBool.NZ(Table.Rows(0)("BestellungAktiv"))
                    AdrBaum.AnzahlNotizen = UtilInt.NZ(Zeile("AnzahlNotizen"))
                    AdrBaum.AnzahlKontakte = UtilInt.NZ(Zeile("AnzahlKontakte"))
                    AdrBaum.AnzahlHyperlinks = UtilInt.NZ(Zeile("AnzahlHyperlinks"))
                    AdrBaum.AnzahlRechnungen = UtilInt.NZ(Zeile("AnzahlRechnungen"))
                    AdrBaum.AnzahlUnteradressen = UtilInt.NZ(Zeile("AnzahlAdressUnteradressen"))
                    AdrBaum.AnzahlReservierungen = UtilInt.NZ(Zeile("AnzahlReservierungen"))
                    AdrBaum.AnzahlKassenBelege = UtilInt.NZ(Zeile("AnzahlKassenBelege"))
                    AdrBaum.AnzahlAbos = UtilInt.NZ(Zeile("AnzahlAbos"))
                    AdrBaum.AnzahlBestellungen = UtilInt.NZ(Zeile("AnzahlBestellungen"))
                    AdrBaum.Gruppe = UtilInt.NZ(Zeile("Gruppe"))
                    AdrBaum.Nummer = UtilString.NZ(Zeile("Nummer"))
                    AdrBaum.SuchName = UtilString.NZ(Zeile("SuchName"))
                    AdrBaum.Name1 = UtilString.NZ(Zeile("Name1"))
                    AdrBaum.Ort = UtilString.NZ(Zeile("Ort"))
                    AdrBaum.Meldung = UtilString.NZ(Zeile("Meldung"))

                    AdrBaumCollection.Add(AdrBaum)
                Next
            End If
        End If

        Return AdrBaumCollection
    End Function

    ''' <summary>
    ''' Calls AdrInteresseStapelSetzen for this computer's id with an interest id and the
    ''' add-or-remove option, and returns the row count the procedure writes back.
    ''' </summary>
    Public Shared Function InteresseStapelSetzen(ByVal nInteressenBezId As Integer, ByVal nInteresseSetzenOpt As InteresseSetzenOption) As Integer
        Dim command As System.Data.SqlClient.SqlCommand = SqlConnector.CreateSqlCommand
        command.CommandType = CommandType.StoredProcedure
        'Timeout auf 2 Minuten bemessen
        command.CommandTimeout = 120
        command.CommandText = "AdrInteresseStapelSetzen"
        command.Parameters.AddWithValue("@RechnerID", SqlConnector.GetSqlComputerId)
        command.Parameters.AddWithValue("@InteresseSetzen", nInteresseSetzenOpt)
        command.Parameters.AddWithValue("@InteressenBezID", nInteressenBezId)
        ' @CountZeilen is sent as 0 and marked InputOutput, so the procedure can overwrite it. It
        ' is read only after ExecuteNonQuery, once the procedure has set it.
        command.Parameters.AddWithValue("@CountZeilen", 0)
        command.Parameters("@CountZeilen").Direction = System.Data.ParameterDirection.InputOutput
        command.ExecuteNonQuery()
        Return Datentypen.UtilInt.NZ(command.Parameters("@CountZeilen").Value)
    End Function

    Public Shared Function FelderStapelZuweisen(ByVal nFeldName As String, ByVal nWertSQLConform As String, ByVal nUserDefNr As Integer) As Integer
        Dim command As System.Data.SqlClient.SqlCommand = SqlConnector.CreateSqlCommand
        command.CommandType = CommandType.StoredProcedure
        'Timeout auf 2 Minuten bemessen
        command.CommandTimeout = 120
        command.CommandText = "AdrFelderStapelZuweisen"
        command.Parameters.AddWithValue("@RechnerID", SqlConnector.GetSqlComputerId)
        command.Parameters.AddWithValue("@FeldName", nFeldName)
        command.Parameters.AddWithValue("@WertSQLConform", nWertSQLConform)
        command.Parameters.AddWithValue("@UserDefNr", nUserDefNr)
        command.Parameters.AddWithValue("@CountZeilen", 0)
        command.Parameters("@CountZeilen").Direction = System.Data.ParameterDirection.InputOutput
        command.ExecuteNonQuery()
        Return Datentypen.UtilInt.NZ(command.Parameters("@CountZeilen").Value)
    End Function

    ''' <summary>
    ''' Shows the follow-up list only when the global CheckErinnerungen setting is on, which
    ''' defaults to False, and only when AdrNotizenProvider reports that such notes exist.
    ''' </summary>
    Public Shared Sub CheckErinnerung()
        If RegistryBool.GetSetting(RegistrySection.GlobalSection, "CheckErinnerungen", False) = True Then
            If AdrNotizenProvider.ExistsWiedervorlageNotizen Then
                Dim Adressenerinnerung As AdrWiedervorlageListe = AdrWiedervorlageListe.Create
                Adressenerinnerung.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Calls AdrAdressenImportieren for this computer's id. It returns True whenever the call
    ''' finishes, so a failure shows up only as an exception from ExecuteNonQuery.
    ''' </summary>
    Public Shared Function AdressenImportieren() As Boolean
        Dim command As System.Data.SqlClient.SqlCommand = SqlConnector.CreateSqlCommand
        command.CommandType = CommandType.StoredProcedure
        command.CommandText = "AdrAdressenImportieren"
        command.Parameters.AddWithValue("@RechnerID", SqlConnector.GetSqlComputerId)
        command.ExecuteNonQuery()
        Return True
    End Function

    ''' <summary>
    ''' Runs Debitoren_LoadAdressenStatistik for one address number with a 180-second timeout. It
    ''' returns True in the same way: errors come only as exceptions.
    ''' </summary>
    Public Shared Function LoadAdressenStatistik(ByVal AdrNummer As Integer) As Boolean
        Dim command As System.Data.SqlClient.SqlCommand = SqlConnector.CreateSqlCommand
        'Timeout auf 3 Minuten bemessen
        command.CommandTimeout = 180
        command.CommandType = CommandType.StoredProcedure
        command.CommandText = "Debitoren_LoadAdressenStatistik"
        command.Parameters.AddWithValue("@KdNr", AdrNummer)
        command.ExecuteNonQuery()
        Return True
    End Function

    ''' <summary>
    ''' Passes -1 as the number; the overload shows an address only for numbers above 0, so this
    ''' opens an empty window.
    ''' </summary>
    Public Shared Function AdressenNeuÖffnen(ByVal Gruppe As AdrGruppe) As AdrMain
        Return AdressenNeuÖffnen(Gruppe, -1)
    End Function

    ''' <summary>
    ''' Creates a new window for Kunde or Personal and returns Nothing for any other group. Before
    ''' creating it, the stored Top and Left are each raised by 15, so windows opened one after
    ''' another are placed diagonally offset, for example from 100 to 115. The stored window state
    ''' is also reset to 0.
    ''' </summary>
    Public Shared Function AdressenNeuÖffnen(ByVal Gruppe As AdrGruppe, ByVal AdrNummer As Integer) As AdrMain
        Dim NewAdrMainForm As AdrMain

        If Gruppe = AdrGruppe.Kunde Then
            'Neues Adressmodul aufrufen
            RegistryInt.SaveSetting(RegistrySection.Adressmodul, "AdrMain_Top", RegistryInt.GetSetting(RegistrySection.Adressmodul, "AdrMain_Top") + 15)
            RegistryInt.SaveSetting(RegistrySection.Adressmodul, "AdrMain_Left", RegistryInt.GetSetting(RegistrySection.Adressmodul, "AdrMain_Left") + 15)
            RegistryInt.SaveSetting(RegistrySection.Adressmodul, "AdrMain_WindowState", 0)
            ' The settings are written before the factory runs, so the new form starts from the
            ' shifted position.
            NewAdrMainForm = AdrMain.CreateAdressenNeuÖffnen
            NewAdrMainForm.Show()
            If AdrNummer > 0 Then
                NewAdrMainForm.ShowAdresse(New Adresse(AdrNummer, Gruppe))
            End If
            Return NewAdrMainForm
        ElseIf Gruppe = AdrGruppe.Personal Then
            'Neues Adressmodul aufrufen
            RegistryInt.SaveSetting(RegistrySection.Adressmodul, "PersonalMain_Top", RegistryInt.GetSetting(RegistrySection.Adressmodul, "PersonalMain_Top") + 15)
            RegistryInt.SaveSetting(RegistrySection.Adressmodul, "PersonalMain_Left", RegistryInt.GetSetting(RegistrySection.Adressmodul, "PersonalMain_Left") + 15)
            RegistryInt.SaveSetting(RegistrySection.Adressmodul, "PersonalMain_WindowState", 0)
            NewAdrMainForm = AdrMain.CreatePersonalNeuÖffnen
            NewAdrMainForm.Show()
            If AdrNummer > 0 Then
                NewAdrMainForm.ShowAdresse(New Adresse(AdrNummer, Gruppe))
            End If
            Return NewAdrMainForm
        Else
            Return Nothing
        End If

    End Function


    ''' <summary>
    ''' Calls AdrKopieren. The group comes from the new address nAdrNeu, the source is found by
    ''' nAdrNummerCopy, and the five flags choose which related data is copied. It returns True once
    ''' the call finishes.
    ''' </summary>
    Public Shared Function AdresseKopieren(ByVal nAdrNummerCopy As Integer, ByVal nAdrNeu As Adresse, ByVal nKopierAuswahl As AdrKopieAuswahlOption) As Boolean
        Dim command As System.Data.SqlClient.SqlCommand = SqlConnector.CreateSqlCommand

        command.CommandType = CommandType.StoredProcedure
        command.CommandText = "AdrKopieren"
        command.Parameters.AddWithValue("@AdrToCopy_Nummer", nAdrNummerCopy)
        command.Parameters.AddWithValue("@AdrToCopy_Gruppe", nAdrNeu.Gruppe)
        command.Parameters.AddWithValue("@AdrNummerNeu", nAdrNeu.Nummer)
        command.Parameters.AddWithValue("@CopyKontakte", nKopierAuswahl.CopyAdrKontakte)
        command.Parameters.AddWithValue("@CopyNotizen", nKopierAuswahl.CopyAdrNotizen)
        command.Parameters.AddWithValue("@CopySelektion", nKopierAuswahl.CopyAdrSelektion)
        command.Parameters.AddWithValue("@CopyInteressen", nKopierAuswahl.CopyAdrInteressen)
        command.Parameters.AddWithValue("@CopyHyperlinks", nKopierAuswahl.CopyAdrHyperlinks)
        command.ExecuteNonQuery()
        Return True
    End Function

    Public Shared Sub AdressURLÖffnen(ByVal nURL As String)
        Try
            If Datentypen.UtilString.IsStringLeer(nURL) = False Then
                If Datentypen.UtilString.Left(nURL, 4).ToLower <> "www." Then
                    If Datentypen.UtilString.Left(nURL, 4).ToLower <> "http" Then
                        nURL = "http://" & nURL
                    End If
                End If
            End If
            Process.Start(nURL)

        Catch ex As Exception
            MsgBox("Sie haben eine ungültige Internetadresse eingegeben. " & vbCrLf & "Zum Beispiel: www.IhreWebsite.de", MsgBoxStyle.Exclamation, "Hinweis")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Uses the default text command type to call the database scalar function; UtilString.NZ turns
    ''' the result into the returned string.
    ''' </summary>
    Public Shared Function AdrGetVorNameFromSuchName(ByVal nSuchName As String) As String
        Dim command As System.Data.SqlClient.SqlCommand = SqlConnector.CreateSqlCommand
        command.CommandText = "SELECT dbo.AdrGetVorNameFromSuchName(@SuchName) As Vorname"
        command.Parameters.AddWithValue("@SuchName", nSuchName)
        Return Datentypen.UtilString.NZ(command.ExecuteScalar)
    End Function

    ''' <summary>
    ''' Calls the scalar function AdrGetNachNameFromSuchName the same way; the column alias does not
    ''' affect ExecuteScalar, which returns the first column.
    ''' </summary>
    Public Shared Function AdrGetNachNameFromSuchName(ByVal nSuchName As String) As String
        Dim command As System.Data.SqlClient.SqlCommand = SqlConnector.CreateSqlCommand
        command.CommandText = "SELECT dbo.AdrGetNachNameFromSuchName(@SuchName) As Vorname"
        command.Parameters.AddWithValue("@SuchName", nSuchName)
        Return Datentypen.UtilString.NZ(command.ExecuteScalar)
    End Function

    ''' <summary>
    ''' Shared by all AdrMain windows opened through OpenAdrMainForm; WithEvents is needed for the
    ''' Handles clause that resets it.
    ''' </summary>
    Private Shared WithEvents frmManagerAdrMain As Forms.FormManager

    ''' <summary>
    ''' The first call creates the manager with the form. Later calls, while the manager still
    ''' exists, hand the form to ShowForm instead of creating a second manager.
    ''' </summary>
    Private Shared Sub OpenAdrMainForm(ByVal frm As Form)
        If frmManagerAdrMain Is Nothing Then
            frmManagerAdrMain = New Forms.FormManager(frm)
        Else
            frmManagerAdrMain.ShowForm(frm)
        End If
    End Sub

    ''' <summary>
    ''' Clearing the field when the message loop ends makes the next OpenAdrMainForm call create a
    ''' fresh manager.
    ''' </summary>
    Private Shared Sub frmManagerAdrMain_MessageLoopExit() Handles frmManagerAdrMain.MessageLoopExit
        frmManagerAdrMain = Nothing
    End Sub

    ''' <summary>
    ''' Only the values 1, 3 and 4 open a window; any other value does nothing.
    ''' </summary>
    Public Shared Sub OpenAdressen(ByVal ModulOption As Byte)
        If ModulOption = 1 Then
            OpenAdrMainForm(AdrMain.CreateAdressen)
        ElseIf ModulOption = 3 Then
            OpenAdrMainForm(AdrMain.CreateLieferant)
        ElseIf ModulOption = 4 Then
            OpenAdrMainForm(AdrMain.CreatePersonal)
        End If
    End Sub

    Public Shared Sub OpenAdressenAnlegen(ByVal ModulOption As Byte, ByVal AdresseAngelegtCallback As DelAdresseAngelegt)
        OpenAdressenAnlegenMitName("", ModulOption, AdresseAngelegtCallback)
    End Sub

    ''' <summary>
    ''' Finds the right AdrMain, shows it, capitalizes the first letter of SuchName, and then, on
    ''' the form's thread, presses Anlegen and fills in the search name. Here 1 and 3 choose
    ''' customer and supplier; any other value, not only 4, chooses personnel.
    ''' </summary>
    Public Shared Sub OpenAdressenAnlegenMitName(ByVal SuchName As String, ByVal ModulOption As Byte, ByVal AdresseAngelegtCallback As DelAdresseAngelegt)
        'Es muss eine neue AdrMain Instanz angelegt werden
        Dim frmAdrMain As AdrMain
        If ModulOption = 1 Then
            If BeimAnlegenNeueMainform = True Then
                frmAdrMain = AdrMain.CreateAdressenNeuÖffnen
            Else
                frmAdrMain = AdrMain.CreateAdressen
            End If
        ElseIf ModulOption = 3 Then
            If BeimAnlegenNeueMainform = True Then
                frmAdrMain = AdrMain.CreateLieferantNeuÖffnen
            Else
                frmAdrMain = AdrMain.CreateLieferant
            End If
        Else
            If BeimAnlegenNeueMainform = True Then
                frmAdrMain = AdrMain.CreatePersonalNeuÖffnen
            Else
                frmAdrMain = AdrMain.CreatePersonal
            End If
        End If
        'Wenn das Main_Form schon geöffnet ist, wird es ausgeblendet und neugeöffnet 
        If frmAdrMain.Visible = True Then
            Form.CheckForIllegalCrossThreadCalls = False
            frmAdrMain.Close()
            Form.CheckForIllegalCrossThreadCalls = True
            If ModulOption = 1 Then
                frmAdrMain = AdrMain.CreateAdressen
            ElseIf ModulOption = 3 Then
                frmAdrMain = AdrMain.CreateLieferant
            Else
                frmAdrMain = AdrMain.CreatePersonal
            End If
        End If
        'Adressmodul anzeigen
        OpenAdrMainForm(frmAdrMain)

        If SuchName IsNot Nothing Then
            'Bei Adressanlage den ersten Buchstaben als Grossbuchstabe anlegen
            If SuchName <> "" Then
                ' Only the first character changes: if it differs from its upper-case form, it is
                ' replaced, so "müller" becomes "Müller". Names that are Nothing or empty are
                ' passed on as they are.
                If Not Asc(SuchName.Substring(0, 1)) = Asc(UCase(SuchName.Substring(0, 1))) Then
                    SuchName = UCase(SuchName.Substring(0, 1)) & SuchName.Substring(1, SuchName.Length - 1)
                End If
            End If
        End If

        Dim frmManager As New Forms.FormManagerInvoke(frmAdrMain)
        ' The creation steps must run on the thread that owns frmAdrMain. RunInFormThread calls
        ' AdresseAnlegen_MessageLoop there with the name, the form and the callback.
        frmManager.RunInFormThread(New DelAdrAdresseAnlegen(AddressOf AdresseAnlegen_MessageLoop), SuchName, frmAdrMain, AdresseAngelegtCallback)
    End Sub

    Private Delegate Sub DelAdrAdresseAnlegen(ByVal SuchName As String, ByVal frmAdrMain As AdrMain, ByVal AdresseAngelegtCallback As DelAdresseAngelegt)
    Private Shared Sub AdresseAnlegen_MessageLoop(ByVal SuchName As String, ByVal frmAdrMain As AdrMain, ByVal AdresseAngelegtCallback As DelAdresseAngelegt)
        Dim Count As Integer = 0
        'Warten bis Anlegen gedrückt werden kann
        Do Until frmAdrMain.AnlegenJetztMöglich Or Count >= 10
            Application.DoEvents()
            Count += 1
        Loop
        'Adresse anlegen
        frmAdrMain.AnlegenClick(AdresseAngelegtCallback)
        'Suchname in Anlagemaske einsetzen

        Try
            CType(frmAdrMain.SubFormHolderKopf.SubForm, AdrDetailsKopf).txtSuchName.Text = SuchName
            CType(frmAdrMain.SubFormHolderKopf.SubForm, AdrDetailsKopf).txtSuchName.Focus()
            CType(frmAdrMain.SubFormHolderKopf.SubForm, AdrDetailsKopf).txtSuchName.SelectionStart = CType(frmAdrMain.SubFormHolderKopf.SubForm, AdrDetailsKopf).txtSuchName.Text.Length
            ' In BlindenModus focus moves on to the salutation box in the main data sub form
            ' instead of staying on the search name.
            If Variables.GlobalVar.BlindenModus = True Then
                CType(frmAdrMain.SubFormHolderMain.SubForm, AdrDetailsHauptdaten).cmbAnrede.Focus()
            End If
        Catch ex As Exception
            Exit Sub
        End Try


    End Sub

    Private Delegate Sub Adr_ShowAdresseDelegate(ByVal frmAdrMain As AdrMain, ByVal AdrNummer As Integer, ByVal AdrGruppe As Byte, ByVal Sektion As AdrBaum.AdressDetail)
    ''' <summary>
    ''' The group numbers 1 and 3 pick customer and supplier, and every other value picks personnel.
    ''' The address, and the optional section, are then shown on the form's thread.
    ''' </summary>
    Public Shared Sub ShowAdresse(ByVal AdrNummer As Integer, ByVal AdrGruppe As Byte, Optional ByVal Sektion As AdrBaum.AdressDetail = AdrBaum.AdressDetail.NichtDefiniert)
        Dim frmAdrMain As AdrMain
        If AdrGruppe = 1 Then
            frmAdrMain = AdrMain.CreateAdressen
        ElseIf AdrGruppe = 3 Then
            frmAdrMain = AdrMain.CreateLieferant
        Else
            frmAdrMain = AdrMain.CreatePersonal
        End If
        'Adressmodul anzeigen
        OpenAdrMainForm(frmAdrMain)

        Dim frmManager As New Forms.FormManagerInvoke(frmAdrMain)
        frmManager.RunInFormThread(New Adr_ShowAdresseDelegate(AddressOf ShowAdresseOnAdr_MessageLoop), frmAdrMain, AdrNummer, AdrGruppe, Sektion)
    End Sub

    Private Shared Sub ShowAdresseOnAdr_MessageLoop(ByVal frmAdrMain As AdrMain, ByVal AdrNummer As Integer, ByVal AdrGruppe As Byte, ByVal Sektion As AdrBaum.AdressDetail)
        'Adresse anzeigen
        frmAdrMain.ShowAdresse(New Adresse(AdrNummer, AdrGruppe))

        ' A detail section is opened only when one was given; errors while opening it are ignored,
        ' and the address stays shown.
        If Sektion <> AdrBaum.AdressDetail.NichtDefiniert Then
            Try
                frmAdrMain.AdrBaum.ShowDetailForm(AdrNummer, Sektion, Nothing)
            Catch ex As Exception
            End Try
        End If
    End Sub


    Private Delegate Sub Adr_ShowAdresseDetailDelegate(ByVal frmAdrMain As AdrMain, ByVal nAdr As Adresse, ByVal nAdressDetailOpt As AdrBaum.AdressDetail, ByVal Params() As Object)
    ''' <summary>
    ''' Picks the window from the address's own group, with personnel for any group other than Kunde
    ''' and Lieferant. ShowAdresse then receives the detail option and Params on the form's thread.
    ''' </summary>
    Public Shared Sub ShowAdresseDetail(ByVal nAdr As Adresse, ByVal nAdressDetailOpt As AdrBaum.AdressDetail, Optional ByVal Params() As Object = Nothing)
        Dim frmAdrMain As AdrMain
        If nAdr.Gruppe = AdrGruppe.Kunde Then
            frmAdrMain = AdrMain.CreateAdressen
        ElseIf nAdr.Gruppe = AdrGruppe.Lieferant Then
            frmAdrMain = AdrMain.CreateLieferant
        Else
            frmAdrMain = AdrMain.CreatePersonal
        End If
        'Adressmodul anzeigen
        OpenAdrMainForm(frmAdrMain)
        'Adresse anzeigen
        Dim frmManager As New Forms.FormManagerInvoke(frmAdrMain)
        frmManager.RunInFormThread(New Adr_ShowAdresseDetailDelegate(AddressOf ShowAdresseDetailOnAdr_MessageLoop), frmAdrMain, nAdr, nAdressDetailOpt, Params)
    End Sub

    Private Shared Sub ShowAdresseDetailOnAdr_MessageLoop(ByVal frmAdrMain As AdrMain, ByVal nAdr As Adresse, ByVal nAdressDetailOpt As AdrBaum.AdressDetail, ByVal Params() As Object)
        frmAdrMain.ShowAdresse(nAdr, nAdressDetailOpt, Params)
    End Sub


    ''' <summary>
    ''' Works like frmManagerAdrMain, but holds a separate manager for the Outlook export window, so
    ''' that window does not share the address manager's message loop.
    ''' </summary>
    Private Shared WithEvents frmManagerAdrOutlookExport As Forms.FormManager
    Private Shared Sub OpenAdrOutlookExportForm(ByVal frm As Form)
        If frmManagerAdrOutlookExport Is Nothing Then
            frmManagerAdrOutlookExport = New Forms.FormManager(frm)
        Else
            frmManagerAdrOutlookExport.ShowForm(frm)
        End If
    End Sub

    Private Shared Sub frmManagerAdrOutlookExport_MessageLoopExit() Handles frmManagerAdrOutlookExport.MessageLoopExit
        frmManagerAdrOutlookExport = Nothing
    End Sub

    ''' <summary>
    ''' A new export form is created on every call; an existing manager receives it through
    ''' ShowForm.
    ''' </summary>
    Public Shared Sub OpenAdrOutlookExport()
        Dim frmAdrOutlookExport As New AdrOutlookExport
        OpenAdrOutlookExportForm(frmAdrOutlookExport)
    End Sub

    ''' <summary>
    ''' Returns whether App.AccessApplication is set. The push notice is shown only when a debugger
    ''' is attached; the result is False either way.
    ''' </summary>
    Public Shared Function isAccessAktiv() As Boolean
        If App.AccessApplication Is Nothing Then
            If Debugger.IsAttached Then
                clsPushNotification.showPushInfo("Access starten", 5)
            End If
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Runs the Access routine named ActivateAccess only when an Access application is present, and
    ''' ignores any exception it throws.
    ''' </summary>
    Public Shared Sub ActivateAccess()
        If isAccessAktiv() = True Then
            Try
                App.AccessApplication.Run("ActivateAccess")
            Catch ex As Exception
            End Try

        End If
    End Sub

End Class
