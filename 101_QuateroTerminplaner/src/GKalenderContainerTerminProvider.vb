' Keeps a per-machine staging table, pm_GKalenderContainerTemp, in which planner appointments and
' Google Calendar entries are gathered before they are compared. Callers empty the table for one
' sync kind and fill it, either from the planner tables (LoadTpTermineToContainer) or through
' tpGKalenderServiceProvider. Stored procedures then correct and diff the rows, which are read
' back as DataTables or GKalenderContainerTermin lists. Each SQL command built here except the
' status update by ID passes RechnerIDContainer, a shared computer ID fetched once from the SQL
' connector, so several workstations can use the same table. Text keys of the form
' LfdNr_ProjektID_RessourceID link tree or tag entries back to appointments.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Kundendienst.Allgemein
Imports System.Data.SqlClient

Public Class GKalenderContainerTerminProvider

    ''' <summary>
    ''' Separator between the three parts of the key built by GenerateGKalenderTerminKey and split
    ''' again by the two FromKey methods, so both sides change together if it is changed.
    ''' </summary>
    Private Const GKALENDER_KEY_TRENNZEICHEN As String = "_"
    ''' <summary>
    ''' Inserted verbatim into the SQL of LoadTpTermineToContainer between appointment type and
    ''' description when the type goes into the title; it sits inside a quoted SQL literal there, so
    ''' it must not contain a single quote.
    ''' </summary>
    Public Const GKALENDER_TERMINART_TITEL_TRENNZEICHEN As String = " - "

    ''' <summary>
    ''' Backing field for RechnerIDContainer; it stays Nothing until the first read, which fetches
    ''' the value once for the whole process.
    ''' </summary>
    Private Shared s_RechnerID As String

    Public Enum MeldungOption
        Ausgewählt = 0
        GleichzeitigeÄnderung = 101
        GoogleKalenderGelöscht = 201
        TerminplanerGelöscht = 202
    End Enum

    ''' <summary>
    ''' Generiert den Key zu einem GKalenderContainerTermin, um es z.B. als Treeview-Key oder Tag-Key zu verwenden
    ''' </summary>
    ''' <param name="nGKalTermin"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GenerateGKalenderTerminKey(ByVal nGKalTermin As GKalenderContainerTermin) As String
        ' A missing appointment yields an empty key rather than an exception.
        If nGKalTermin Is Nothing Then Return ""
        ' Example: LfdNr 12, ProjektID 7 and RessourceID 3 give the key "12_7_3".
        Return nGKalTermin.LfdNr & GKALENDER_KEY_TRENNZEICHEN & _
               nGKalTermin.ProjektID & GKALENDER_KEY_TRENNZEICHEN & _
               nGKalTermin.RessourceID
    End Function

    ''' <summary>
    ''' Generiert die Parameter zu einem TerminPlaner-Termin aus dem Key, der einem Tag-Key zu entnehmen ist.
    '''  Diese Funktion ist das Gegenstück zur GenerateGKalenderTerminKey-Funktion
    ''' </summary>
    ''' <param name="nGKalTerminKey"></param>
    ''' <param name="nGKalTermin"></param>
    ''' <remarks></remarks>
    Public Shared Sub GenerateGKalenderTerminFromKey(ByVal nGKalTerminKey As String, ByRef nGKalTermin As GKalenderContainerTermin)
        ' Both a target object and a non-empty key are required; otherwise the target is left
        ' unchanged.
        If nGKalTermin Is Nothing Then Exit Sub
        If UtilString.IsStringLeer(nGKalTerminKey) Then Exit Sub
        ' "12_7_3" splits into three parts, which are assigned in the order the key was built; any
        ' other part count, e.g. "12_7", leaves all three properties untouched.
        Dim Parameters() As String = nGKalTerminKey.Split(GKALENDER_KEY_TRENNZEICHEN)
        If Parameters.Count = 3 Then
            nGKalTermin.LfdNr = Parameters(0)
            nGKalTermin.ProjektID = Parameters(1)
            nGKalTermin.RessourceID = Parameters(2)
        End If
    End Sub

    ''' <summary>
    ''' Generiert die Parameter zu einem TerminPlaner-Termin aus dem Key, der einem Tag-Key zu entnehmen ist.
    '''  Diese Funktion ist das Gegenstück zur GenerateGKalenderTerminKey-Funktion
    ''' </summary>
    ''' <param name="nGKalTerminKey"></param>
    ''' <param name="nTmTermin"></param>
    ''' <remarks></remarks>
    Public Shared Sub GenerateTpTerminFromKey(ByVal nGKalTerminKey As String, ByRef nTmTermin As tpTermin)
        ' Same parsing as GenerateGKalenderTerminFromKey, but it fills a tpTermin, so one tag key
        ' can be resolved to either object type.
        If nTmTermin Is Nothing Then Exit Sub
        If UtilString.IsStringLeer(nGKalTerminKey) Then Exit Sub
        Dim Parameters() As String = nGKalTerminKey.Split(GKALENDER_KEY_TRENNZEICHEN)
        If Parameters.Count = 3 Then
            nTmTermin.LfdNr = Parameters(0)
            nTmTermin.ProjektId = Parameters(1)
            nTmTermin.RessourceId = Parameters(2)
        End If
    End Sub

    ''' <summary>
    ''' Removes only this machine's rows of one sync kind, while rows of the other kind and of other
    ''' machines stay. The loader calls it before inserting so that a repeated load does not
    ''' duplicate rows.
    ''' </summary>
    Public Shared Sub ContainerLeeren(ByVal nTerminArt As tpGKalenderAbgleichProvider.TerminAbleichArt)
        Dim Cmd As SqlCommand = tpConnect.SqlConnector.CreateSqlCommand
        Cmd.CommandText = "DELETE FROM pm_GKalenderContainerTemp WHERE RechnerID=@RechnerID AND AbgleichArt=@AbgleichArt"
        Cmd.Parameters.AddWithValue("@RechnerID", RechnerIDContainer)
        Cmd.Parameters.AddWithValue("@AbgleichArt", nTerminArt)
        Cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Counts rows of both sync kinds for this machine and turns the yes/no result into an Integer;
    ''' VB converts True to -1, so callers should test for non-zero rather than for 1.
    ''' </summary>
    Public Shared Function ExistsDataInContainer() As Integer
        Dim Cmd As SqlCommand = tpConnect.SqlConnector.CreateSqlCommand
        Cmd.CommandText = "SELECT COUNT(*) As Anzahl FROM [pm_GKalenderContainerTemp] WHERE RechnerID=@RechnerID"
        Cmd.Parameters.AddWithValue("@RechnerID", RechnerIDContainer)
        Dim Result As Integer = UtilInt.NZ(tpConnect.SqlConnector.GetOneValue(Cmd))
        Return CInt(UtilBool.NZ(Result > 0))
    End Function

    ''' <summary>
    ''' Looks up a Google entry by calendar and event ID within this machine's rows, regardless of
    ''' sync kind.
    ''' </summary>
    Public Shared Function ExistsTerminInContainer(ByVal KalenderID As String, ByVal EventID As String) As Boolean
        Dim Cmd As SqlCommand = tpConnect.SqlConnector.CreateSqlCommand
        Cmd.CommandText = "SELECT COUNT(*) As Anzahl FROM [pm_GKalenderContainerTemp] WHERE RechnerID=@RechnerID " & _
                          " AND KalenderID=@KalenderID AND EventID=@EventID "
        Cmd.Parameters.AddWithValue("@RechnerID", RechnerIDContainer)
        Cmd.Parameters.AddWithValue("@KalenderID", KalenderID)
        Cmd.Parameters.AddWithValue("@EventID", EventID)
        Dim Result As Integer = UtilInt.NZ(tpConnect.SqlConnector.GetOneValue(Cmd))
        Return UtilBool.NZ(Result > 0)
    End Function

    ''' <summary>
    ''' Lookup by the planner's three-part key, again across both sync kinds; the order in which the
    ''' parameters are added is irrelevant because SqlClient binds them by name.
    ''' </summary>
    Public Shared Function ExistsTerminInContainer(ByVal LfdNr As Integer, ByVal ProjektID As Integer, ByVal RessourceID As Integer) As Boolean
        Dim Cmd As SqlCommand = tpConnect.SqlConnector.CreateSqlCommand
        Cmd.CommandText = "SELECT COUNT(*) As Anzahl FROM [pm_GKalenderContainerTemp] WHERE RechnerID=@RechnerID " & _
                          " AND LfdNr=@LfdNr AND ProjektID=@ProjektID AND RessourceID=@RessourceID "
        Cmd.Parameters.AddWithValue("@RechnerID", RechnerIDContainer)
        Cmd.Parameters.AddWithValue("@ProjektID", ProjektID)
        Cmd.Parameters.AddWithValue("@LfdNr", LfdNr)
        Cmd.Parameters.AddWithValue("@RessourceID", RessourceID)
        Dim Result As Integer = UtilInt.NZ(tpConnect.SqlConnector.GetOneValue(Cmd))
        Return UtilBool.NZ(Result > 0)
    End Function

    ''' <summary>
    ''' Display-oriented variant: status codes 0, 1 and 2 become the texts Neu, Bearbeitet and
    ''' Gelöscht, any other code gives NULL, and columns get user-facing aliases. Unlike
    ''' GetContainerData it has no ORDER BY, so row order is up to the server.
    ''' </summary>
    Public Shared Function GetContainerDataView(ByVal nTerminArt As tpGKalenderAbgleichProvider.TerminAbleichArt) As DataTable
        Dim Cmd As SqlCommand = tpConnect.SqlConnector.CreateSqlCommand
        Cmd.CommandText = "SELECT [ID], " & _
                          " CASE [AbgleichStatus] WHEN 0 THEN 'Neu' WHEN 1 THEN 'Bearbeitet' WHEN 2 THEN 'Gelöscht' END As [Status], " & _
                          " [Personal_Arbeitsmittel] As [Kalender], [Beschreibung], [Anfang], [Ende], " & _
                          "[Name] As [Kunde], [Geändert] " & _
                          "FROM [pm_GKalenderContainerTemp] WHERE RechnerID=@RechnerID AND AbgleichArt=@AbgleichArt "
        Cmd.Parameters.AddWithValue("@RechnerID", RechnerIDContainer)
        Cmd.Parameters.AddWithValue("@AbgleichArt", nTerminArt)
        Return tpConnect.SqlConnector.GetData(Cmd)
    End Function

    ''' <summary>
    ''' Full column set ordered by ID and the input for GetContainerDataStruct; a column added here
    ''' only reaches the returned objects if it is also mapped there.
    ''' </summary>
    Public Shared Function GetContainerData(ByVal nTerminArt As tpGKalenderAbgleichProvider.TerminAbleichArt) As DataTable
        Dim Cmd As SqlCommand = tpConnect.SqlConnector.CreateSqlCommand
        Cmd.CommandText = "SELECT [ID], [Auswahl], [EventID], [KalenderID], [LfdNr], [ProjektID], [RessourceID], " & _
                          " [Personal_Arbeitsmittel], [Name], [Beschreibung], [Anfang], [Ende], [Ort], [TelefonNr], " & _
                          " [Geändert], [AbgleichStatus], [AbgleichArt], [ErinnerungAktiv], [ErinnerungMinutenVorher] " & _
                          " FROM [pm_GKalenderContainerTemp] " & _
                          "WHERE RechnerID=@RechnerID AND AbgleichArt=@AbgleichArt ORDER BY ID"
        Cmd.Parameters.AddWithValue("@RechnerID", RechnerIDContainer)
        Cmd.Parameters.AddWithValue("@AbgleichArt", nTerminArt)
        Return tpConnect.SqlConnector.GetData(Cmd)
    End Function

    ''' <summary>
    ''' Same filter narrowed to one LfdNr, returned through GetDataEdit as SqlConnectResult instead
    ''' of a plain table; the two reminder columns are not selected here.
    ''' </summary>
    Public Shared Function GetContainerDataByLfdNr(ByVal nTerminArt As tpGKalenderAbgleichProvider.TerminAbleichArt, ByVal nLfdNr As Integer) As SqlConnectResult
        Dim Cmd As SqlCommand = tpConnect.SqlConnector.CreateSqlCommand
        Cmd.CommandText = "SELECT [ID], [Auswahl], [EventID], [KalenderID], [LfdNr], [ProjektID], [RessourceID], " & _
                          " [Personal_Arbeitsmittel], [Name], [Beschreibung], [Anfang], [Ende], [Ort], [TelefonNr], " & _
                          " [Geändert], [AbgleichStatus], [AbgleichArt] " & _
                          " FROM [pm_GKalenderContainerTemp] " & _
                          "WHERE RechnerID=@RechnerID AND AbgleichArt=@AbgleichArt AND LfdNr=@LfdNr ORDER BY ID"
        Cmd.Parameters.AddWithValue("@RechnerID", RechnerIDContainer)
        Cmd.Parameters.AddWithValue("@AbgleichArt", nTerminArt)
        Cmd.Parameters.AddWithValue("@LfdNr", nLfdNr)
        Return tpConnect.SqlConnector.GetDataEdit(Cmd)
    End Function

    ''' <summary>
    ''' Never returns Nothing, because a missing or empty table gives an empty list. Each row is
    ''' copied field by field through the NZ helpers. As a result, NULL columns such as Name, Ort or
    ''' the reminder fields on rows of deleted appointments end up as the helpers' defaults rather
    ''' than DBNull.
    ''' </summary>
    Public Shared Function GetContainerDataStruct(ByVal nTerminArt As tpGKalenderAbgleichProvider.TerminAbleichArt) As List(Of GKalenderContainerTermin)
        Dim Result As New List(Of GKalenderContainerTermin)
        Dim TableAbgleich As DataTable = GetContainerData(nTerminArt)
        If (TableAbgleich IsNot Nothing) AndAlso (TableAbgleich.Rows.Count > 0) Then
            For Each RowA As DataRow In TableAbgleich.Rows
                Dim ResultGKalenderContainerTermin As New GKalenderContainerTermin
                ' Bereite den Termin-Daten-Container zur Rückgabe vor  
                ResultGKalenderContainerTermin.ID = UtilInt.NZ(RowA("ID"))
                ResultGKalenderContainerTermin.Auswahl = UtilBool.NZ(RowA("Auswahl"))
                ResultGKalenderContainerTermin.EventID = UtilString.NZ(RowA("EventID"))
                ResultGKalenderContainerTermin.KalenderID = UtilString.NZ(RowA("KalenderID"))
                ResultGKalenderContainerTermin.LfdNr = UtilInt.NZ(RowA("LfdNr"))
                ResultGKalenderContainerTermin.ProjektID = UtilInt.NZ(RowA("ProjektID"))
                ResultGKalenderContainerTermin.RessourceID = UtilInt.NZ(RowA("RessourceID"))
                ResultGKalenderContainerTermin.Name = UtilString.NZ(RowA("Name"))
                ResultGKalenderContainerTermin.Beschreibung = UtilString.NZ(RowA("Beschreibung"))
                ResultGKalenderContainerTermin.Anfang = UtilDate.NZ(RowA("Anfang"))
                ResultGKalenderContainerTermin.Ende = UtilDate.NZ(RowA("Ende"))
                ResultGKalenderContainerTermin.Ort = UtilString.NZ(RowA("Ort"))
                ResultGKalenderContainerTermin.TelefonNr = UtilString.NZ(RowA("TelefonNr"))
                ResultGKalenderContainerTermin.Geändert = UtilDate.NZ(RowA("Geändert"))
                ResultGKalenderContainerTermin.AbgleichStatus = UtilInt.NZ(RowA("AbgleichStatus"))
                ResultGKalenderContainerTermin.AbgleichArt = UtilInt.NZ(RowA("AbgleichArt"))
                ResultGKalenderContainerTermin.ErinnerungAktiv = UtilBool.NZ(RowA("ErinnerungAktiv"))
                ResultGKalenderContainerTermin.ErinnerungMinutenVorher = UtilInt.NZ(RowA("ErinnerungMinutenVorher"))
                Result.Add(ResultGKalenderContainerTermin)
            Next
        End If
        Return Result
    End Function

    ''' <summary>
    ''' Uses the configured start date and its on/off switch from tpGKalenderAbgleichProvider, with
    ''' -1 meaning all resources.
    ''' </summary>
    Public Shared Sub LoadTpTermineToContainer()
        LoadTpTermineToContainer(tpGKalenderAbgleichProvider.Abgleich_TpTermineVonAktiv, tpGKalenderAbgleichProvider.Abgleich_TpTermineVon, -1)
    End Sub

    Public Shared Sub LoadTpTermineToContainer(ByVal nTpTermineVonAktiv As Boolean, ByVal nTpTermineVon As Date, Optional ByVal nRessourceID As Integer = -1)
        ' The previous sync timestamp is read first and kept in Abgleich_TpLastChangedBackup. Only
        ' then is it replaced by the SQL Server's current time, so the old value still drives the
        ' change filter below while the next incremental run starts from this moment.
        Dim TermineGeändertVon As Date = tpGKalenderAbgleichProvider.Abgleich_TpLastChanged
        tpGKalenderAbgleichProvider.Abgleich_TpLastChangedBackup = TermineGeändertVon
        tpGKalenderAbgleichProvider.Abgleich_TpLastChanged = DbFunktionen.GetSQLServerDate()
        ' Only planner-kind rows of this machine are cleared; rows of the other sync kind are
        ' kept.
        ContainerLeeren(tpGKalenderAbgleichProvider.TerminAbleichArt.TerminplanerTermin)

        Dim TerminBeschreibung As String
        ' With the type in the title, type "Wartung" and description "Filter prüfen" give "Wartung
        ' - Filter prüfen", while an empty description gives just "Wartung"; a NULL type counts as
        ' empty. The description is converted to nvarchar(max) before LEN and concatenation.
        If tpGKalenderAbgleichProvider.Abgleich_TerminartInTitel Then
            TerminBeschreibung = " isnull(tv.Termin_Terminart, '') + " & _
                                 "CASE WHEN LEN(Convert(nvarchar(max), isnull(tv.Termin_Beschreibung, ''))) > 0 " & _
                                 "THEN '" & GKALENDER_TERMINART_TITEL_TRENNZEICHEN & "' + Convert(nvarchar(max), tv.Termin_Beschreibung) ELSE '' END  "
        Else
            TerminBeschreibung = " tv.Termin_Beschreibung "
        End If

        Dim CmdInsert As SqlCommand = tpConnect.SqlConnector.CreateSqlCommand
        ' One set-based INSERT … SELECT copies the matching allocations with their view data, and
        ' only resources whose pm_Objekte row has a non-empty GKalenderID are taken.
        ' AbgleichStatus is 0 when the allocation has no EventID yet and 1 otherwise, and the
        ' literal 0 is stored as AbgleichArt. The reminder offset is negated and scaled, so a
        ' Zeitabstand of -2 becomes 120 ErinnerungMinutenVorher. Without a
        ' pm_TeilaufgabenMeldungen row both reminder fields are 0. The WHERE clause ends with AND
        ' and is completed below.
        CmdInsert.CommandText = " INSERT INTO [pm_GKalenderContainerTemp] " & _
                          "  (RechnerID, EventID, KalenderID, LfdNr, ProjektID, RessourceID, Personal_Arbeitsmittel, " & _
                          "   Name, Beschreibung, Anfang, Ende, Ort, TelefonNr, Geändert, AbgleichStatus, AbgleichArt, " & _
                          "  ErinnerungAktiv, ErinnerungMinutenVorher) " & _
                          " SELECT @RechnerID, b.EventID, o.GKalenderID, tv.Termin_LfdNr, tv.Termin_ProjektId, tv.Termin_RessourceID, tv.Termin_PersonalArbeitsmittel, " & _
                          " (CONVERT(varchar(15), ISNULL(tv.AbStelle_KdNr, 0)) + ', ' +  tv.AbStelle_KdName1) As [Name], " & _
                          " " & TerminBeschreibung & ", tv.Termin_Anfang, tv.Termin_Ende,  " & _
                          " (tv.AbStelle_KdPLZ + ' ' + tv.AbStelle_KdOrt + ', ' + tv.AbStelle_KdStrasse) As Ort, tv.AbStelle_KdTelefon, b.Geändert, " & _
                          " CASE WHEN LEN(isnull(b.EventID, '')) <= 0 THEN 0 ELSE 1 END AS [AbgleichStatus], 0 AS [AblgeichArt], " & _
                          " isnull(m.MeldungZeigen, 0) As ErinnerungAktiv, isnull(m.Zeitabstand, 0) * (-60) As ErinnerungMinutenVorher " & _
                          " FROM pm_RessourcenBelegung As b " & _
                          " INNER JOIN TpTerminView As tv ON (tv.Termin_RessourceID=b.RessourceID AND tv.Termin_LfdNr=b.TeilaufgabeNr AND tv.Termin_ProjektId=b.ProjektID)  " & _
                          " INNER JOIN pm_Objekte As o ON (o.RessourceID=b.RessourceID) " & _
                          " LEFT JOIN pm_TeilaufgabenMeldungen As m ON m.ProjektID=b.ProjektID AND m.LfdNr=b.TeilaufgabeNr " & _
                          " WHERE (LEN(isnull(o.GKalenderID, '')) > 0) AND "

        ' Date mode: every appointment starting on or after the given date, optionally for one
        ' resource (-1 means all), no matter when it was changed.
        If nTpTermineVonAktiv Then
            ' Termine von diesem Datum an auslesen 
            CmdInsert.CommandText &= " tv.Termin_Anfang >= @TermineVon AND (@RessourceID=-1 OR b.RessourceID=@RessourceID)"
            CmdInsert.Parameters.AddWithValue("@TermineVon", nTpTermineVon)
            CmdInsert.Parameters.AddWithValue("@RessourceID", nRessourceID)
        Else
            ' Nur Termine, die NACH dem letzten Abgleich geändert wurden 
            CmdInsert.CommandText &= " b.Geändert >= @GeändertVon AND b.Geändert > isnull(b.GeändertGoogle, dbo.sqlUtil_DateSerial(31,12,1990)) "
            CmdInsert.Parameters.AddWithValue("@GeändertVon", TermineGeändertVon)
        End If

        CmdInsert.Parameters.AddWithValue("@RechnerID", RechnerIDContainer)
        CmdInsert.ExecuteNonQuery()

        ' Ergänzend die gelöschten Sätze aus der TpGelöscht dazu holen !

        CmdInsert.CommandText = " INSERT INTO [pm_GKalenderContainerTemp] " & _
                          "  (RechnerID, EventID, KalenderID, LfdNr, ProjektID, RessourceID, Personal_Arbeitsmittel, " & _
                          "   Beschreibung, Anfang, Ende, Geändert, AbgleichStatus, AbgleichArt) " & _
                          " SELECT @RechnerID, tg.[EventID], tg.[KalenderID], tg.[LfdNr], tg.[ProjektID], tg.[RessourceID], tg.[Personal_Arbeitsmittel], " & _
                          " tg.[Beschreibung], tg.[Anfang], tg.[Ende], tg.[Gelöscht], " & _
                          "2 As AbgleichStatus, 0 As AbgleichArt " & _
                          " FROM [pm_GKalenderTermineGelöscht] As tg " & _
                          " WHERE "
        ' The second statement adds deleted appointments from pm_GKalenderTermineGelöscht with
        ' AbgleichStatus 2 and their deletion time as Geändert, leaving Name, Ort, TelefonNr and
        ' the reminder columns unset. The command object is reused, so the first statement's
        ' parameters are cleared before the same names are added again.
        CmdInsert.Parameters.Clear()
        ' Same two modes as above: the date mode filters deleted entries by their stored start
        ' time, and the incremental mode only by deletion time, without any resource filter.
        If nTpTermineVonAktiv Then
            ' Termine von diesem Datum an auslesen 
            CmdInsert.CommandText &= " tg.[Anfang] >= @TermineVon " & _
                                     " AND (@RessourceID=-1 OR tg.RessourceID=@RessourceID) "
            CmdInsert.Parameters.AddWithValue("@TermineVon", nTpTermineVon)
            CmdInsert.Parameters.AddWithValue("@RessourceID", nRessourceID)
        Else
            ' Nur Termine, die NACH dem letzten Abgleich geändert wurden 
            CmdInsert.CommandText &= " tg.Gelöscht >= @GeändertVon"
            CmdInsert.Parameters.AddWithValue("@GeändertVon", TermineGeändertVon)
        End If

        CmdInsert.Parameters.AddWithValue("@RechnerID", RechnerIDContainer)
        CmdInsert.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Delegates the Google side to a new tpGKalenderServiceProvider and passes its success flag
    ''' through unchanged.
    ''' </summary>
    Public Shared Function LoadGoogleTermineToContainer() As Boolean
        Dim GkalenderServiceProvider As New tpGKalenderServiceProvider
        Return GkalenderServiceProvider.GKal_LoadTerminListe()
    End Function

    ''' <summary>
    ''' Without a sync kind, the flag is set on rows of both kinds with this LfdNr; the overload
    ''' below restricts it to one kind.
    ''' </summary>
    Public Shared Sub SetContainerAuswahlByLfdNr(ByVal nAuswahl As Boolean, ByVal nLfdNr As Integer)
        Dim CmdUpdate As SqlCommand = tpConnect.SqlConnector.CreateSqlCommand
        CmdUpdate.CommandText = "UPDATE [pm_GKalenderContainerTemp] SET Auswahl=@Auswahl WHERE RechnerID=@RechnerID AND LfdNr=@LfdNr"
        CmdUpdate.Parameters.AddWithValue("@RechnerID", RechnerIDContainer)
        CmdUpdate.Parameters.AddWithValue("@Auswahl", nAuswahl)
        CmdUpdate.Parameters.AddWithValue("@LfdNr", nLfdNr)
        CmdUpdate.ExecuteNonQuery()
    End Sub

    Public Shared Sub SetContainerAuswahlByLfdNr(ByVal nAuswahl As Boolean, ByVal nLfdNr As Integer, ByVal nTerminArt As tpGKalenderAbgleichProvider.TerminAbleichArt)
        Dim CmdUpdate As SqlCommand = tpConnect.SqlConnector.CreateSqlCommand
        CmdUpdate.CommandText = "UPDATE [pm_GKalenderContainerTemp] SET Auswahl=@Auswahl WHERE RechnerID=@RechnerID AND AbgleichArt=@AbgleichArt AND LfdNr=@LfdNr"
        CmdUpdate.Parameters.AddWithValue("@RechnerID", RechnerIDContainer)
        CmdUpdate.Parameters.AddWithValue("@Auswahl", nAuswahl)
        CmdUpdate.Parameters.AddWithValue("@AbgleichArt", nTerminArt)
        CmdUpdate.Parameters.AddWithValue("@LfdNr", nLfdNr)
        CmdUpdate.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Sets or clears the selection on every row of this machine, across both sync kinds.
    ''' </summary>
    Public Shared Sub SetContainerAuswahl(ByVal nAuswahl As Boolean)
        Dim CmdUpdate As SqlCommand = tpConnect.SqlConnector.CreateSqlCommand
        CmdUpdate.CommandText = "UPDATE [pm_GKalenderContainerTemp] SET Auswahl=@Auswahl WHERE RechnerID=@RechnerID "
        CmdUpdate.Parameters.AddWithValue("@RechnerID", RechnerIDContainer)
        CmdUpdate.Parameters.AddWithValue("@Auswahl", nAuswahl)
        CmdUpdate.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Addresses the row only by its ID, with no RechnerID filter, so the ID should be one read
    ''' from this machine's container data, e.g. via GetContainerData.
    ''' </summary>
    Public Shared Sub SetContainerAbgleichStatus(ByVal nSatzID As Integer, ByVal nAbgleichStatus As tpGKalenderAbgleichProvider.TerminAbgleichStatus)
        Dim CmdUpdate As SqlCommand = tpConnect.SqlConnector.CreateSqlCommand
        CmdUpdate.CommandText = "UPDATE [pm_GKalenderContainerTemp] SET AbgleichStatus=@AbgleichStatus WHERE ID=@ID "
        CmdUpdate.Parameters.AddWithValue("@ID", nSatzID)
        CmdUpdate.Parameters.AddWithValue("@AbgleichStatus", nAbgleichStatus)
        CmdUpdate.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' All work is done by the stored procedure TP_GKalContainer_Korrektur; only this machine's ID
    ''' is passed.
    ''' </summary>
    Public Shared Sub Container_ImportKorrektur()
        Dim CmdUpdate As SqlCommand = tpConnect.SqlConnector.CreateSqlCommand
        CmdUpdate.CommandType = CommandType.StoredProcedure
        CmdUpdate.CommandText = "TP_GKalContainer_Korrektur"
        CmdUpdate.Parameters.AddWithValue("@RechnerID", RechnerIDContainer)
        CmdUpdate.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' The six counters are declared InputOutput with a start value of 0 so the procedure can write
    ''' them back. They are read only after GetData has returned, since SQL Server sends output
    ''' values after the result rows, and unset outputs come back as 0 through UtilInt.NZ. The two
    ''' option values from tpGKalenderAbgleichProvider are passed through to the procedure
    ''' unchanged.
    ''' </summary>
    Public Shared Function Container_GetDifferenzen() As ResultGetDifferenzen
        Dim CmdUpdate As SqlCommand = tpConnect.SqlConnector.CreateSqlCommand
        CmdUpdate.CommandType = CommandType.StoredProcedure
        CmdUpdate.CommandText = "TP_GKalContainer_GetDifferenzen"
        CmdUpdate.Parameters.AddWithValue("@RechnerID", RechnerIDContainer)
        CmdUpdate.Parameters.AddWithValue("@GelöschteTermineAuflistenOption", tpGKalenderAbgleichProvider.Abgleich_LöschSätzeOption)
        CmdUpdate.Parameters.AddWithValue("@BeidseitigeÄnderungOption", tpGKalenderAbgleichProvider.Abgleich_BeidseitigeÄnderungOption)
        CmdUpdate.Parameters.AddWithValue("@TP_AnzahlNeu", 0)
        CmdUpdate.Parameters("@TP_AnzahlNeu").Direction = ParameterDirection.InputOutput
        CmdUpdate.Parameters.AddWithValue("@TP_AnzahlBearb", 0)
        CmdUpdate.Parameters("@TP_AnzahlBearb").Direction = ParameterDirection.InputOutput
        CmdUpdate.Parameters.AddWithValue("@TP_AnzahlGelöscht", 0)
        CmdUpdate.Parameters("@TP_AnzahlGelöscht").Direction = ParameterDirection.InputOutput
        CmdUpdate.Parameters.AddWithValue("@GK_AnzahlNeu", 0)
        CmdUpdate.Parameters("@GK_AnzahlNeu").Direction = ParameterDirection.InputOutput
        CmdUpdate.Parameters.AddWithValue("@GK_AnzahlBearb", 0)
        CmdUpdate.Parameters("@GK_AnzahlBearb").Direction = ParameterDirection.InputOutput
        CmdUpdate.Parameters.AddWithValue("@GK_AnzahlGelöscht", 0)
        CmdUpdate.Parameters("@GK_AnzahlGelöscht").Direction = ParameterDirection.InputOutput
        Dim SqlResult As New ResultGetDifferenzen
        SqlResult.TableDiffSätze = tpConnect.SqlConnector.GetData(CmdUpdate)
        SqlResult.TP_AnzahlNeu = UtilInt.NZ(CmdUpdate.Parameters("@TP_AnzahlNeu").Value)
        SqlResult.TP_AnzahlBearbeitet = UtilInt.NZ(CmdUpdate.Parameters("@TP_AnzahlBearb").Value)
        SqlResult.TP_AnzahlGelöscht = UtilInt.NZ(CmdUpdate.Parameters("@TP_AnzahlGelöscht").Value)
        SqlResult.GK_AnzahlNeu = UtilInt.NZ(CmdUpdate.Parameters("@GK_AnzahlNeu").Value)
        SqlResult.GK_AnzahlBearbeitet = UtilInt.NZ(CmdUpdate.Parameters("@GK_AnzahlBearb").Value)
        SqlResult.GK_AnzahlGelöscht = UtilInt.NZ(CmdUpdate.Parameters("@GK_AnzahlGelöscht").Value)
        Return SqlResult
    End Function

    ''' <summary>
    ''' Shared by all callers: the first read fetches the computer ID from the SQL connector and
    ''' caches it. The setter overrides it, and assigning Nothing makes the next read fetch it
    ''' again. Container rows are written and filtered with this value, so changing it mid-sync
    ''' hides rows loaded under the old ID.
    ''' </summary>
    Public Shared Property RechnerIDContainer() As String
        Get
            If s_RechnerID Is Nothing Then
                s_RechnerID = tpConnect.SqlConnector.GetSqlComputerId
            End If
            Return s_RechnerID
        End Get
        Set(ByVal value As String)
            s_RechnerID = value
        End Set
    End Property

    ''' <summary>
    ''' Result holder for Container_GetDifferenzen: the rows returned by the procedure plus six
    ''' counters taken from its output parameters of matching names.
    ''' </summary>
    Public Class ResultGetDifferenzen

        Property TableDiffSätze As DataTable
        Property TP_AnzahlNeu As Integer
        Property TP_AnzahlBearbeitet As Integer
        Property TP_AnzahlGelöscht As Integer
        Property GK_AnzahlNeu As Integer
        Property GK_AnzahlBearbeitet As Integer
        Property GK_AnzahlGelöscht As Integer

    End Class

End Class
