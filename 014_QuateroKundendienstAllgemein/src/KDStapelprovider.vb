' Builds, reads and updates a per-computer batch of work orders held in the table
' KD_Temp_AdressenArbeitsaufträge. Every batch is keyed by a RechnerID, made from the connection's
' SQL computer id plus a suffix chosen by KDStapelErstellenOption, so one computer can keep
' several batches side by side. A stored procedure fills a batch from a KDEingrFilter, and the two
' read methods then return it either as editable data or as a display table. The update methods
' stamp regie flags and transfer status on the batch and copy new due dates back into
' KD_Fälligkeiten. Each call must use the same KDStapelErstellenOption as the one that created the
' batch, or it works on another RechnerID.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Adressen.Allgemein


''' <summary>
''' Stellt Funktionen zur Umsetzung einer Eingrenzung und Filterung für die Tabelle KD_Temp_AdressenArbeitsaufträge zur Verfügung
''' </summary>
Public Class KDStapelProvider

#Region " Enums "

    Public Enum KDStapelVerwendung
        Eingrenzung = 0
        OffeneFälligkeiten = 1
        StapelZurAdresse = 2
        RegieÜbergabe = 3
        SpezielleID = 4
    End Enum


    ''' <summary>
    ''' Picks the RechnerID suffix in KD_StapelGetRechnerID, which separates the batches of one
    ''' computer from each other; TabelleStapel gets no suffix.
    ''' </summary>
    Public Enum KDStapelErstellenOption
        TabelleAnzahl = 0
        TabelleStapel = 1
        TabelleÜbergabe = 2
        TabelleTerminContainer = 3
        TabelleChefKnopfContainer = 4
    End Enum


    ''' <summary>
    ''' Used only by KD_GetArbeitsaufträgeStapel; Egal (-1) adds no condition, while the other two
    ''' values filter on Übergeben=1 or Übergeben=0.
    ''' </summary>
    Public Enum KDStapelÜbergebenOption
        Egal = -1
        NichtÜbergeben = 0
        Übergeben = 1
    End Enum


    Public Enum KDStapelFilterTyp
        WartungsAufträgeNachFälligkeit = 1
        WartungsAufträgeNachSelektion = 2
        WartungsRechnungenNachFälligkeit = 3
        FilternNachAusstattung = 4
        FilternNachChecklisten = 5
        FilternNachVerträge = 6
    End Enum


    Public Enum KDStapelFilterFälligTyp
        KeineFälligkeiten = 0
        NurWartung = 1
        NurRechnung = 2
    End Enum


    Public Enum KDStapelRegieFeldTyp
        ArbeitsAuftrag = 1
        Wartungsauftrag = 2
        Wartungsrechnung = 3
    End Enum


    Public Enum KDStapelErweitertFilterTyp
        ArbeitsstellenAdresse = 0
        RechnungsAdresse = 1
        PostanschriftAdresse = 2
        WoBauAdresse = 3
    End Enum

#End Region

#Region " Definitionen "

    ''' <summary>
    ''' Carries every filter value for KD_Arbeitsaufträge_StapelErzeugen, and each property starts
    ''' with a default that is sent as is when the caller leaves it alone: "%" for text, -1 for ids,
    ''' 0 to Int32.MaxValue for numbers and 1900 to 2999 for dates.
    ''' </summary>
    Public Class KDEingrFilter
        Property FilterID As Integer = -1
        Property RegieFeldTyp As KDStapelRegieFeldTyp = KDStapelRegieFeldTyp.ArbeitsAuftrag

        Property FälligDatum As DateRange = New DateRange(#1/1/1900#, #12/31/2999#)
        Property FälligBezeichnung As String = "%"

        Property AusstattungsNr As Integer = -1
        Property AusstattungsBezeichnung As String = ""
        ''' <summary>
        ''' Row, column and compare option are sent as they are, while the three compare strings
        ''' below go through UtilString.NZLeft with a limit of 255 before they are sent.
        ''' </summary>
        Property AusstattungsZeile As Integer = -1
        Property AusstattungsSpalte As Integer = -1
        Property AusstattungsVergleichOption As VergleichOption = VergleichOption.Undefiniert
        Property AusstattungVergleichMit As String = "%"
        Property AusstattungVon As String = "%"
        Property AusstattungBis As String = "%"

        Property VertragBezeichnung As String = "%"
        Property VertragDatumAbschluss As DateRange = New DateRange(#1/1/1900#, #12/31/2999#)
        Property VertragDatumEnde As DateRange = New DateRange(#1/1/1900#, #12/31/2999#)

        Property RegieVorgangsNr As String = "%"

        ''' <summary>
        ''' Read only when ErweitertFilter is not Nothing; otherwise it is not sent at all.
        ''' </summary>
        Property ErweitertFilterTyp As KDStapelErweitertFilterTyp = KDStapelErweitertFilterTyp.ArbeitsstellenAdresse

#Region " Basis-Eingrenzung "

        ''' <summary>
        ''' Eingrenzung nach Suchnamen
        ''' </summary>
        Public Property SuchnameVon As String = "%"
        ''' <summary>
        ''' Eingrenzung nach Suchnamen
        ''' </summary>
        Public Property SuchnameBis As String = "%"


        ''' <summary>
        ''' Eingrenzung auf  Name
        ''' </summary>
        Public Property Name1Von As String = "%"
        ''' <summary>
        ''' Eingrenzung auf  Name
        ''' </summary>
        Public Property Name1Bis As String = "%"

        ''' <summary>
        ''' Eingrenzung auf KdNummer von
        ''' </summary>
        Public Property NummerVon As Integer = 0
        ''' <summary>
        ''' Eingrenzung auf Kundennummer bis
        ''' </summary>
        Public Property NummerBis As Integer = Int32.MaxValue

        ''' <summary>
        ''' Eingrenzung auf Straße von
        ''' </summary>
        Public Property StraßeVon As String = "%"
        ''' <summary>
        ''' Eingrenzung auf Straße bis
        ''' </summary>
        Public Property StraßeBis As String = "%"

        ''' <summary>
        ''' Eingrenzung auf  PLZ
        ''' </summary>
        Public Property PLZVon As String = "%"
        ''' <summary>
        ''' Eingrenzung auf  PLZ
        ''' </summary>
        Public Property PLZBis As String = "%"

        ''' <summary>
        ''' Eingrenzung auf Ort
        ''' </summary>
        Public Property Ort As String = "%"

        ''' <summary>
        ''' Eingrenzung auf FeldEingrenzung
        ''' </summary>
        Public Property Selektion As AdrEingrenzFilterFeldEingrenzung = Nothing

        ''' <summary>
        ''' Eingrenzung auf Bemerkung
        ''' </summary>
        Public Property Bemerkung As String = "%"

        ''' <summary>
        ''' Eingrenzung auf Markiert
        ''' </summary>
        Public Property Markiert As Boolean = False


        ''' <summary>
        ''' Eingrenzung auf Erweiterte Felder wie Interessen etc.
        ''' </summary>
        Public Property ErweitertFilter As AdrEingrenzFilterErweitert = Nothing

#End Region

        ''' <summary>
        ''' Mögliche Vergleichsoperatoren
        ''' </summary>
        Public Enum VergleichOption
            Undefiniert = -1
            Gleich = 0
            Ungleich = 1
            KleinerAls = 2
            GrößerAls = 3
            KleinerOderGleich = 4
            GrößerOderGleich = 5
            VonBis = 6
            Leer = 7
            NichtLeer = 8
            Enthält = 9
            Vorhanden = 20
            NichtVorhanden = 21
        End Enum


    End Class

#End Region


    ''' <summary>
    ''' Derives the batch key from the SQL computer id; for a computer id X, TabelleAnzahl gives
    ''' "X_Anz", TabelleÜbergabe "X_Ubg", TabelleTerminContainer "X_TCn", TabelleChefKnopfContainer
    ''' "X_CCn".
    ''' </summary>
    Public Function KD_StapelGetRechnerID(ByVal StapelErstellOption As KDStapelErstellenOption) As String
        If StapelErstellOption = KDStapelErstellenOption.TabelleAnzahl Then
            Return KDConnect.SqlConnector.GetSqlComputerId & "_Anz"
        ElseIf StapelErstellOption = KDStapelErstellenOption.TabelleÜbergabe Then
            Return KDConnect.SqlConnector.GetSqlComputerId & "_Ubg"
        ElseIf StapelErstellOption = KDStapelErstellenOption.TabelleTerminContainer Then
            Return KDConnect.SqlConnector.GetSqlComputerId & "_TCn"
        ElseIf StapelErstellOption = KDStapelErstellenOption.TabelleChefKnopfContainer Then
            Return KDConnect.SqlConnector.GetSqlComputerId & "_CCn"
        End If

        ' TabelleStapel, and any value not tested above, uses the bare computer id as RechnerID.
        Return KDConnect.SqlConnector.GetSqlComputerId
    End Function

    ''' <summary>
    ''' Erzeugt einen Stapel
    ''' </summary>
    Public Function KD_Arbeitsaufträge_StapelErzeugen(ByVal StapelVerwendung As KDStapelVerwendung _
                    , ByVal FilterTyp As KDStapelFilterTyp _
                    , ByVal FilterFälligTyp As KDStapelFilterFälligTyp _
                    , ByVal Filter As KDEingrFilter _
                    , ByVal Anhängen As Boolean _
                    , ByVal StapelErstellOption As KDStapelErstellenOption) As Boolean

        ' A missing filter returns False without touching the database, the same result the caller
        ' gets when the procedure fails.
        If Filter Is Nothing Then Return False

        Dim SelektionAktiv As Boolean = False
        Dim SelektionSQLKrit As String = ""

        Try
            ' Without a Selektion the procedure gets @SelektionAktiv False and an empty criterion
            ' string; with one, the complete SQL criterion built by the Selektion object is passed
            ' as text.
            If Not Filter.Selektion Is Nothing Then
                SelektionAktiv = True
                SelektionSQLKrit = Filter.Selektion.GetSqlKritKomplett
            End If

            ' The batch is built in the stored procedure; this method only maps the filter onto
            ' its parameters, so each parameter name here must match the procedure's.
            Dim Cmd As SqlClient.SqlCommand = KDConnect.SqlConnector.CreateSqlCommand()
            Cmd.CommandType = CommandType.StoredProcedure
            Cmd.CommandText = "KD_Arbeitsaufträge_StapelErzeugen"
            Cmd.Parameters.AddWithValue("@RechnerID", KD_StapelGetRechnerID(StapelErstellOption))
            Cmd.Parameters.AddWithValue("@StapelVerwendung", StapelVerwendung)
            Cmd.Parameters.AddWithValue("@Typ", FilterTyp)
            Cmd.Parameters.AddWithValue("@FällTyp", FilterFälligTyp)
            ' Anhängen is passed through; the procedure alone decides whether existing rows of
            ' this RechnerID are kept.
            Cmd.Parameters.AddWithValue("@Anhängen", Anhängen)

            Cmd.Parameters.AddWithValue("@FilterID", Filter.FilterID)
            Cmd.Parameters.AddWithValue("@RegieFeldTyp", Filter.RegieFeldTyp)

            Cmd.Parameters.AddWithValue("@FälligDatumVon", Filter.FälligDatum.Von)
            Cmd.Parameters.AddWithValue("@FälligDatumBis", Filter.FälligDatum.Bis)
            Cmd.Parameters.AddWithValue("@FälligBezeichnung", Filter.FälligBezeichnung)

            Cmd.Parameters.AddWithValue("@AusstattungsNr", Filter.AusstattungsNr)

            Cmd.Parameters.AddWithValue("@SuchnameVon", Filter.SuchnameVon)
            Cmd.Parameters.AddWithValue("@SuchnameBis", Filter.SuchnameBis)
            Cmd.Parameters.AddWithValue("@Name1Von", Filter.Name1Von)
            Cmd.Parameters.AddWithValue("@Name1Bis", Filter.Name1Bis)

            Cmd.Parameters.AddWithValue("@NummerVon", Filter.NummerVon)
            Cmd.Parameters.AddWithValue("@NummerBis", Filter.NummerBis)

            ' Parameter names are spelled "Strasse" while the properties use Straße; the names
            ' bind to the procedure, so renaming either side on its own breaks the call.
            Cmd.Parameters.AddWithValue("@StrasseVon", Filter.StraßeVon)
            Cmd.Parameters.AddWithValue("@StrasseBis", Filter.StraßeBis)

            Cmd.Parameters.AddWithValue("@PLZVon", Filter.PLZVon)
            Cmd.Parameters.AddWithValue("@PLZBis", Filter.PLZBis)

            Cmd.Parameters.AddWithValue("@Ort", Filter.Ort)

            Cmd.Parameters.AddWithValue("@SelektionAktiv", SelektionAktiv)
            Cmd.Parameters.AddWithValue("@SelektionSQLKrit", SelektionSQLKrit)

            Cmd.Parameters.AddWithValue("@Bemerkung", Filter.Bemerkung)
            Cmd.Parameters.AddWithValue("@Markiert", Filter.Markiert)

            Cmd.Parameters.AddWithValue("@AusstattungsZeile", Filter.AusstattungsZeile)
            Cmd.Parameters.AddWithValue("@AusstattungsSpalte", Filter.AusstattungsSpalte)
            Cmd.Parameters.AddWithValue("@AusstattungsVergleichOption", Filter.AusstattungsVergleichOption)
            ' The three compare strings are passed through UtilString.NZLeft with 255 before
            ' binding.
            Cmd.Parameters.AddWithValue("@AusstattungVergleichMit", UtilString.NZLeft(Filter.AusstattungVergleichMit, 255))
            Cmd.Parameters.AddWithValue("@AusstattungVon", UtilString.NZLeft(Filter.AusstattungVon, 255))
            Cmd.Parameters.AddWithValue("@AusstattungBis", UtilString.NZLeft(Filter.AusstattungBis, 255))

            Cmd.Parameters.AddWithValue("@VertragAbschlussVon", Filter.VertragDatumAbschluss.Von)
            Cmd.Parameters.AddWithValue("@VertragAbschlussBis", Filter.VertragDatumAbschluss.Bis)
            Cmd.Parameters.AddWithValue("@VertragEndeVon", Filter.VertragDatumEnde.Von)
            Cmd.Parameters.AddWithValue("@VertragEndeBis", Filter.VertragDatumEnde.Bis)
            Cmd.Parameters.AddWithValue("@VertragBezeichnung", Filter.VertragBezeichnung)

            ' The turnover, SQL fragment and sub-group parameters are added only with an extended
            ' filter; without one, the procedure gets just @ErweitertFilterAktiv False and none of
            ' those parameters.
            If Filter.ErweitertFilter IsNot Nothing Then
                Cmd.Parameters.AddWithValue("@UmsatzNettoVon", Filter.ErweitertFilter.UmsatzNettoVon)
                Cmd.Parameters.AddWithValue("@UmsatzNettoBis", Filter.ErweitertFilter.UmsatzNettoBis)
                Cmd.Parameters.AddWithValue("@UmsatzDatumVon", Filter.ErweitertFilter.UmsatzDatum.Von)
                Cmd.Parameters.AddWithValue("@UmsatzDatumBis", Filter.ErweitertFilter.UmsatzDatum.Bis)
                Cmd.Parameters.AddWithValue("@UmsatzInclFremd", Filter.ErweitertFilter.UmsatzInclFremd)

                Cmd.Parameters.AddWithValue("@SQLFelder", Filter.ErweitertFilter.GetSQLFelder())
                Cmd.Parameters.AddWithValue("@SQLFelderSelect", Filter.ErweitertFilter.GetSQLFelderSelect())
                Cmd.Parameters.AddWithValue("@SQLInteressen", Filter.ErweitertFilter.GetSQLInteressen())
                Cmd.Parameters.AddWithValue("@SQLSortierung", Filter.ErweitertFilter.GetSQLSortierung())
                Cmd.Parameters.AddWithValue("@ErweitertUnterGruppe", Filter.ErweitertFilter.FilterUnterGruppe)

                ' The type comes from KDEingrFilter itself, not from the extended filter object.
                Cmd.Parameters.AddWithValue("@ErweitertFilterTyp", Filter.ErweitertFilterTyp)
                Cmd.Parameters.AddWithValue("@ErweitertFilterAktiv", True)
            Else
                Cmd.Parameters.AddWithValue("@ErweitertFilterAktiv", False)
            End If

            ' Allows the procedure 600 seconds (ten minutes), far above the 30-second SqlCommand
            ' default.
            Cmd.CommandTimeout = 600



            Cmd.ExecuteNonQuery()

            Return True

        Catch ex As Exception
            ' Any exception, from building parameters or from the procedure, is shown with message
            ' and stack trace and turned into False; nothing is thrown to the caller.
            EvrovanErrorBox.Show("KDConnect", "KD_Arbeitsaufträge_StapelErzeugen", ex.Message & Chr(13) & Chr(10) & ex.StackTrace)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Liefert alle Arbeitsstellen des Stapels
    ''' </summary>
    ''' <param name="StapelErstellOption">Art des Stapels</param>
    ''' <param name="NurSelektiert">Eingrenzen auf Selektiert</param>
    ''' <param name="DruckSort">Sortierung</param>
    Public Function KD_GetArbeitsaufträgeStapel(ByVal StapelErstellOption As KDStapelErstellenOption _
                                                            , Optional ByVal NurSelektiert As Boolean = False _
                                                            , Optional ByVal DruckSort As KDDruckProviderBasis.DruckSortierung = Nothing _
                                                            , Optional ByVal ÜbergebenOpt As KDStapelÜbergebenOption = KDStapelÜbergebenOption.Egal _
                                                            ) As SqlConnectResult


        ' Reads all columns of the batch for one RechnerID; many columns are renamed here
        ' (Selektiert As Auswahl, AdrNummer As KdNr, Termin_Dauer As PlanDauer and so on), and
        ' callers see only those aliases.
        Dim Cmd As SqlClient.SqlCommand = KDConnect.SqlConnector.CreateSqlCommand()
        Cmd.CommandText = "SELECT Sort,  Selektiert As Auswahl, Übergeben, AdrGruppe,  AdrNummer As KdNr, AusstattungsNummer" _
            & ", BaumID, MakroID, FällID, PositionsID, CheckListenID, VertragsID, Fälligkeit, [neue Fälligkeit] As Neue_Fälligkeit,  [Fälligkeit hochzählen] As FälligkeitHochzählen" _
                  & ", FälligkeitsBezeichnung, Wartung, Rechnung, Arbeitsauftrag, Suchname, UnterGruppe, UnterGruppeText As Gruppe,  Anrede, Name1, Name2, Name3, Straße, Land, PLZ, Ort, Telefon, Fax, eMail, SMS, Website" _
                  & ", Briefanrede, zuHänden, BankName, IBAN, BIC,   BLZ, BankKontoNummer, KontoInhaber, BankeinzugText As Bankeinzug," & vbTab & "Userdef1, Userdef2, Userdef3, Userdef4, Userdef5" _
                  & ",  Userdef6, Userdef7, Userdef8, Userdef9, Userdef10, Userdef11, Userdef12, VertragsBezeichnung, VertragsAbschluss, VertragsEnde, [Wartungszeitraum von] As WartungszeitraumVon, [Wartungszeitraum bis] As WartungszeitraumBis" _
                  & ",   ABA_Status, Bemerkung, AusstattungsBezeichnung As Ausstattung, Rech_AdrGruppe, Rech_AdrNummer, Rech_Suchname, Rech_Anrede, Rech_Name1" _
                  & ",  Rech_Name2, Rech_Straße, Rech_Land, Rech_PLZ, Rech_Ort, Rech_Telefon, Rech_Fax, Rech_eMail, Rech_SMS, [Vorher anrufen Text] As [VorherAnrufen]" _
                  & ",  Intervall As IntervallNr, IntervallText As Intervall, KT_VorgangsNr As VorgangsNr, KT_AuftragsNr As AuftragsNr, Monteur, Sachbearbeiter, SonderBemerkung, Post_AdrNummer" _
                  & ",   Post_Suchname, Post_Anrede, Post_Name1, Post_Name2, Post_Straße, Post_Land, Post_PLZ, Post_Ort, Post_Telefon, Post_Fax" _
                  & ",   Post_eMail, Post_SMS, WoBau_AdrGruppe, WoBau_AdrNummer, WoBau_Suchname, WoBau_Anrede, WoBau_Name1, WoBau_Name2, WoBau_Straße" _
                  & ",   WoBau_Land, WoBau_PLZ, WoBau_Ort, WoBau_Telefon, WoBau_Fax, WoBau_eMail, WoBau_SMS, Vertreten, Termin_Dauer AS PlanDauer  FROM KD_Temp_AdressenArbeitsaufträge WHERE RechnerID=@RechnerID "


        ' Conditions are added to the WHERE clause before any ORDER BY is appended, since SQL
        ' needs them in that order.
        If NurSelektiert Then Cmd.CommandText += " AND Selektiert=1 "
        ' Übergeben adds "AND Übergeben=1", NichtÜbergeben adds "AND Übergeben=0", Egal adds
        ' nothing.
        If ÜbergebenOpt <> KDStapelÜbergebenOption.Egal Then Cmd.CommandText += " AND Übergeben=" & IIf(ÜbergebenOpt = KDStapelÜbergebenOption.Übergeben, "1", "0") & " "


        ' Sorts only when DruckSort is given, with an empty field name falling back to Sort; each
        ' "]" in the name is doubled so it stays inside the brackets, and SortRichtung is added as
        ' the name of its enum value, e.g. field "PLZ" gives "ORDER BY
        ' KD_Temp_AdressenArbeitsaufträge.[PLZ] " plus that name.
        If DruckSort IsNot Nothing Then Cmd.CommandText += " ORDER BY KD_Temp_AdressenArbeitsaufträge.[" & IIf(UtilString.IsStringLeer(DruckSort.SortFeldName), "Sort", Replace(DruckSort.SortFeldName, "]", "]]")) & "] " & DruckSort.SortRichtung.ToString

        Cmd.Parameters.AddWithValue("@RechnerID", KD_StapelGetRechnerID(StapelErstellOption))
        ' Uses GetDataEdit and returns its SqlConnectResult, unlike the view method, which uses
        ' GetData and returns a plain DataTable.
        Dim Daten As SqlConnectResult = KDConnect.SqlConnector.GetDataEdit(Cmd)

        Return Daten

    End Function

    ''' <summary>
    ''' Liefert alle Arbeitsstellen des Stapels als Format für Listenanzeige
    ''' </summary>
    ''' <param name="StapelErstellOption">Art des Stapels</param>
    Public Function KD_GetArbeitsaufträgeStapelView(ByVal StapelErstellOption As KDStapelErstellenOption) As DataTable

        ' Builds a display table for the whole batch with no selection, transfer or sort
        ' conditions, so the row order is left to the database.
        Dim Cmd As SqlClient.SqlCommand = KDConnect.SqlConnector.CreateSqlCommand()
        ' Arbeitsstelle joins number, Name1, street and PLZ with Ort, separated by
        ' CHAR(10)+CHAR(13); isnull keeps one missing text part from making the whole text NULL,
        ' but a NULL AdrNummer still does, e.g. 1005 with Name1 NULL gives "1005 " and then the
        ' street line.
        Cmd.CommandText = "SELECT Sort," _
            & "  CONVERT(varchar(11), AdrNummer) + ' ' + isnull(Name1, '') + CHAR(10) + CHAR(13) + " _
            & "  isnull(Straße, '') + CHAR(10) + CHAR(13) + " _
            & "  isnull(PLZ, '') + ' ' + isnull(Ort, '') As [Arbeitsstelle]," _
            & "  AusstattungsBezeichnung As Ausstattung, AusstattungsNummer, Bemerkung As Beschreibung" _
            & ",  BaumID, MakroID, FällID, PositionsID" _
            & ",  Fälligkeit, IntervallText As Intervall, [neue Fälligkeit] As Neue_Fälligkeit" _
            & ",  FälligkeitsBezeichnung, Wartung, Rechnung" _
            & ",  AdrNummer As KdNr, Suchname, UnterGruppeText As Gruppe," _
            & "  Anrede, Name1, Name2, Name3, Straße, Land, PLZ, Ort, Telefon, Fax, eMail" _
            & ", SMS As Mobil, Website, zuHänden, SonderBemerkung As ExtBemerkung" _
            & ",  Userdef1, Userdef2, Userdef3, Userdef4, Userdef5" _
            & ",  Userdef6, Userdef7, Userdef8, Userdef9, Userdef10, Userdef11, Userdef12" _
            & ",  CONVERT(varchar(11), Rech_AdrNummer) + ' ' + isnull(Rech_Name1, '') + CHAR(10) + CHAR(13) + " _
            & "  isnull(Rech_Straße, '') + CHAR(10) + CHAR(13) + " _
            & "  isnull(Rech_PLZ, '') + ' ' + isnull(Rech_Ort, '') As [Rech_Adresse]" _
            & ",  Rech_AdrNummer, Rech_Suchname, Rech_Anrede, Rech_Name1" _
            & ",  Rech_Name2, Rech_Straße, Rech_Land, Rech_PLZ, Rech_Ort, Rech_Telefon, Rech_Fax, Rech_eMail, Rech_SMS As Rech_Mobil" _
            & ",  KT_VorgangsNr As VorgangsNr, KT_AuftragsNr As AuftragsNr, Monteur, Sachbearbeiter" _
            & ",  Vertreten, Termin_Dauer AS PlanDauer  FROM KD_Temp_AdressenArbeitsaufträge WHERE RechnerID=@RechnerID "

        Cmd.Parameters.AddWithValue("@RechnerID", KD_StapelGetRechnerID(StapelErstellOption))
        Dim Daten As DataTable = KDConnect.SqlConnector.GetData(Cmd)

        Return Daten

    End Function


    ''' <summary>
    ''' Setzt Fälligkeit im Stapel hoch
    ''' </summary>
    ''' <param name="StapelErstellOption">Art des Stapels</param>
    Public Function KD_StapelFälligkeitenHochsetzen(ByVal StapelErstellOption As KDStapelErstellenOption) As Boolean
        ' -1 is not above 0, so this overload updates every eligible row of the batch.
        Return KD_StapelFälligkeitenHochsetzen(StapelErstellOption, -1)
    End Function

    ''' <summary>
    ''' Setzt Fälligkeit im Stapel hoch
    ''' </summary>
    ''' <param name="StapelErstellOption">Art des Stapels</param>
    ''' <param name="StapelSatzID">Sort des Stapels</param>
    Public Function KD_StapelFälligkeitenHochsetzen(ByVal StapelErstellOption As KDStapelErstellenOption, ByVal StapelSatzID As Int32) As Boolean
        ' Writes the batch's new due dates into KD_Fälligkeiten by joining FällID to FälligkeitsID
        ' within this RechnerID.
        Dim Cmd As SqlClient.SqlCommand = KDConnect.SqlConnector.CreateSqlCommand()

        ' Only rows that are selected, flagged with [Fälligkeit hochzählen]=1 and have a non-NULL
        ' [neue Fälligkeit] are copied; rows without a new date keep their old due date.
        Cmd.CommandText = "UPDATE KD_Fälligkeiten " _
        & " SET KD_Fälligkeiten.Fälligkeit = KD_Temp_AdressenArbeitsaufträge.[neue Fälligkeit] " _
        & " FROM KD_Fälligkeiten INNER JOIN KD_Temp_AdressenArbeitsaufträge " _
        & " ON KD_Temp_AdressenArbeitsaufträge.FällID=KD_Fälligkeiten.FälligkeitsID AND KD_Temp_AdressenArbeitsaufträge.RechnerID=@RechnerID " _
        & " WHERE KD_Temp_AdressenArbeitsaufträge.Selektiert=1 AND       " _
        & " KD_Temp_AdressenArbeitsaufträge.[Fälligkeit hochzählen]=1 AND [neue Fälligkeit] IS NOT NULL "

        ' A positive StapelSatzID limits the update to the row with that Sort value; the integer
        ' is appended to the SQL text, while 0 or a negative value leaves all rows.
        If StapelSatzID > 0 Then Cmd.CommandText += " AND KD_Temp_AdressenArbeitsaufträge.Sort=" & StapelSatzID

        Cmd.Parameters.AddWithValue("@RechnerID", KD_StapelGetRechnerID(StapelErstellOption))

        ' No exception handling here, unlike KD_Arbeitsaufträge_StapelErzeugen: failures reach the
        ' caller, and success always returns True whether or not any row changed.
        Cmd.ExecuteNonQuery()

        Return True
    End Function


    ''' <summary>
    ''' Stempelt den Stapel mit der Regie
    ''' </summary>
    ''' <param name="RegieArt">Regieart</param>
    ''' <param name="FälligkeitHochzählen">Fälligkeit hochzählen</param>
    ''' <param name="FälligkeitsDatumNeu">Neues FälligkeitsDatum</param>
    Public Function KD_StapelSetRegie(ByVal StapelErstellOption As KDStapelErstellenOption, ByVal RegieArt As KDRegieÜbergabeParameter.RegieArt, ByVal FälligkeitHochzählen As Boolean, Optional ByVal FälligkeitsDatumNeu As DateTime = #1/1/1900#) As Boolean

        ' Stamps every row of the batch, selected or not, with the regie flags and the count-up
        ' flag.
        Dim Cmd As SqlClient.SqlCommand = KDConnect.SqlConnector.CreateSqlCommand()

        Cmd.CommandText = "UPDATE KD_Temp_AdressenArbeitsaufträge SET Wartung=@Wartung, Rechnung=@Rechnung, Arbeitsauftrag=@Arbeitsauftrag" _
            & ",  [Fälligkeit hochzählen]=@FälligkeitHochzählen "

        ' 1/1/1900 is the default and means "keep the stored [neue Fälligkeit]"; passing exactly
        ' that date can therefore never set it.
        If FälligkeitsDatumNeu <> #1/1/1900# Then
            Cmd.CommandText += ", [neue Fälligkeit]=@FälligkeitsDatumNeu"
            Cmd.Parameters.AddWithValue("@FälligkeitsDatumNeu", FälligkeitsDatumNeu)
        End If

        Cmd.CommandText += " WHERE RechnerID=@RechnerID"

        Cmd.Parameters.AddWithValue("@RechnerID", KD_StapelGetRechnerID(StapelErstellOption))

        ' At most one of the three flags becomes True, the one matching RegieArt; any other
        ' RegieArt sets all three to False.
        Cmd.Parameters.AddWithValue("@Wartung", IIf(RegieArt = KDRegieÜbergabeParameter.RegieArt.WartungsAuftrag, True, False))
        Cmd.Parameters.AddWithValue("@Rechnung", IIf(RegieArt = KDRegieÜbergabeParameter.RegieArt.WartungsRechnung, True, False))
        Cmd.Parameters.AddWithValue("@Arbeitsauftrag", IIf(RegieArt = KDRegieÜbergabeParameter.RegieArt.Arbeitsauftrag, True, False))

        ' The value stored here is what KD_StapelFälligkeitenHochsetzen later checks through
        ' [Fälligkeit hochzählen]=1.
        Cmd.Parameters.AddWithValue("@FälligkeitHochzählen", FälligkeitHochzählen)

        ' Exceptions from the update are not caught and reach the caller.
        Cmd.ExecuteNonQuery()

        Return True
    End Function


    ''' <summary>
    ''' Stempelt den Stapel als übergeben/nicht übergeben
    ''' </summary>
    ''' <param name="StapelErstellOption">Art des Stapels</param>
    ''' <param name="Übergeben">Übergabestatus</param>
    ''' <param name="NurSelektiert">Eingrenzen auf Selektiert</param>
    Public Function KD_StapelSetÜbergeben(ByVal StapelErstellOption As KDStapelErstellenOption, ByVal Übergeben As Boolean, ByVal NurSelektiert As Boolean) As Boolean

        ' Sets the transfer status on the batch, either on all its rows or, with NurSelektiert,
        ' only on selected rows; KD_GetArbeitsaufträgeStapel can later filter on it through
        ' KDStapelÜbergebenOption.
        Dim Cmd As SqlClient.SqlCommand = KDConnect.SqlConnector.CreateSqlCommand()
        Cmd.CommandText = "UPDATE KD_Temp_AdressenArbeitsaufträge SET Übergeben=@Übergeben WHERE RechnerID=@RechnerID "


        If NurSelektiert Then Cmd.CommandText += " AND Selektiert=1 "
        Cmd.Parameters.AddWithValue("@RechnerID", KD_StapelGetRechnerID(StapelErstellOption))

        Cmd.Parameters.AddWithValue("@Übergeben", Übergeben)

        ' Like the other update methods, it returns True whenever no exception occurs, even if no
        ' row matched.
        Cmd.ExecuteNonQuery()

        Return True
    End Function


End Class
