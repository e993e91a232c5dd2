''' <summary>
''' Reads and writes supplier orders kept in an SQLite database: order headers in Bestellungen_Kopf,
''' their line items in Bestellungen_Detail, and lock and reload flags stored as custom properties.
''' Header rows become clsBaseOrder objects through the private getListOrderSQL, which fetches each
''' order's positions through getListPositions and getListPositionen, so loading an order always
''' loads its lines too. Saving goes through saveOrder. It chooses insert or update by looking up
''' the VorgangNr, then replaces all positions by deleting them and inserting them again. Many
''' public methods call init(SQLITEDB.ORDER, True) first, and grid-ready DataTables with German
''' column aliases are offered beside the object lists.
''' </summary>
Public Class clsBestellungDB
    Inherits clsBaseDB

    ''' <summary>
    ''' Each query and command in this class passes this connection, and GlobaleVariablen gets it
    ''' too, so flags and orders live in the same database.
    ''' </summary>
    Public ReadOnly Property Connection()
        Get
            Return (CONNECTION_ORDER)
        End Get
    End Property

    ''' <summary>
    ''' A missing ORDER_LOCKED property falls back to "0", so an unset lock reads as unlocked; any
    ''' nonzero text, including the "-1" written by LockBestellbuch(True), counts as locked.
    ''' </summary>
    Public Function isOrdersLocked() As Boolean
        Return CInt(GlobaleVariablen.GetCustomPropertyDefault("ORDER_LOCKED", "0", Connection)) <> 0
    End Function

    ''' <summary>
    ''' init runs first so the property write has the order database ready. CInt(True) is -1 in
    ''' Visual Basic, so locking stores "-1" and unlocking stores "0".
    ''' </summary>
    Public Sub LockBestellbuch(ByVal Lock As Boolean)
        init(SQLITEDB.ORDER, True)
        GlobaleVariablen.SetCustomProperty("ORDER_LOCKED", CInt(Lock).ToString, Connection)
    End Sub

    ''' <summary>
    ''' Stores the flag the same way as the lock, with True as "-1" and False as "0"; unlike
    ''' LockBestellbuch, no init call is made here first.
    ''' </summary>
    Public Sub setClientReload(ByVal reload As Boolean)
        GlobaleVariablen.SetCustomProperty("ORDER_CLIENTREOLOAD", CInt(reload).ToString, Connection)
    End Sub

    ''' <summary>
    ''' Reads the flag written by setClientReload under the same key spelling; a missing key
    ''' defaults to "0" and gives False.
    ''' </summary>
    Public Function checkReloadOrders() As Boolean
        Return CInt(GlobaleVariablen.GetCustomPropertyDefault("ORDER_CLIENTREOLOAD", "0", Connection)) <> 0
    End Function

    ''' <summary>
    ''' Runs any query on the order connection and returns the table built by executeQueryDataTable
    ''' unchanged.
    ''' </summary>
    Private Function getDTListOrder(ByVal SQLQuery As String) As DataTable
        Dim dt As New DataTable
        Return (Me.executeQueryDataTable(SQLQuery, Me.Connection))
    End Function

    ''' <summary>
    ''' Turns each row of a Bestellungen_Kopf query into a clsBaseOrder and loads its positions with
    ''' one further query per order. A row that fails to convert is skipped after a message box, so
    ''' the list can be shorter than the row count. An empty result gives Nothing rather than an
    ''' empty list, and getAO and getOrderByVorgangNr test for that.
    ''' </summary>
    Private Function getListOrderSQL(ByVal SQLQuery As String) As List(Of clsBaseOrder)
        Dim lst As New List(Of clsBaseOrder)
        Dim dt As New DataTable
        ' The reader from executeQuery is loaded fully into a DataTable so that rows can be
        ' indexed by position.
        dt.Load(executeQuery(SQLQuery, Connection))
        If dt.Rows.Count > 0 Then
            For i As Integer = 0 To dt.Rows.Count - 1
                Dim curOrder As New clsBaseOrder
                Try
                    Dim dr As DataRow = dt.Rows(i)
                    curOrder.VorgangNr = dr.Item("VorgangNr")
                    ' The stored integer is cast straight to the enum; no range check is made.
                    curOrder.Barsortiment = CType(dr.Item("BarsortimentNr"), BestellenBeiBarsortiment)
                    curOrder.Bestelldatum = dr.Item("Bestelldatum")
                    curOrder.GesmtPreis = dr.Item("Gesamtpreis")
                    curOrder.Lieferscheinnummer = dr.Item("LieferscheinNr")
                    curOrder.Rechnungsnummer = dr.Item("RechnungsNr")
                    curOrder.BestellungGeschlossen = dr.Item("BestellungGeschlossen")
                    curOrder.Status = dr.Item("Status")
                    curOrder.Rabatt = dr.Item("Rabatt")
                    ' An empty column means no delivery date. Text that will not parse with the
                    ' given pattern also ends as Nothing, which is the default Date with Year 1,
                    ' instead of failing the whole row. The save methods look for that Year 1
                    ' value.
                    If dr.Item("Lieferdatum") = "" Then
                        curOrder.Lieferdatum = Nothing
                    Else
                        Try
                            curOrder.Lieferdatum = objConvert.StringToDatetime(dr.Item("Lieferdatum"), "yyyy-MM-dd hh:mm:ss")
                        Catch ex As Exception
                            curOrder.Lieferdatum = Nothing
                        End Try
                    End If

                    curOrder.isUmbestellt = dr.Item("Umbestellt")
                    curOrder.isMeldeDateiVerarbeitet = dr.Item("MeldedateiVerarbeitet")
                    curOrder.isAllesLieferbar = dr.Item("AllesLieferbar")
                    curOrder.Hinweis = dr.Item("Hinweis")
                    ' Each order runs its own positions query, so loading 30 orders costs 31
                    ' queries.
                    curOrder.Positionen = getListPositions(curOrder)

                    lst.Add(curOrder)
                Catch ex As Exception
                    ' VorgangNr is assigned first, so a failure in a later field can name the
                    ' order; if that first assignment fails, the number is still 0 and the generic
                    ' text is shown.
                    If curOrder.VorgangNr <> 0 Then
                        objutil.showMessageOK("Beim Laden des Bestellvorgangs " & curOrder.VorgangNr & " ist ein Fehler aufgetreten. Bitte informieren Sie den DORDEREL Support.")
                    Else
                        objutil.showMessageOK("Beim Laden eines Bestellvorgangs ist ein Fehler aufgetreten. Bitte informieren Sie den DORDEREL Support.")
                    End If

                End Try

            Next
            Return lst
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Feeds the order overview grid. The CASE turns each supplier number into a display label, and
    ''' a number not listed gives NULL. Rows sort by status, then newest VorgangNr first.
    ''' </summary>
    Public Function getBestellungenKopf(Optional ByVal ZielStatus As String = "") As DataTable
        Dim sql As String = "SELECT VorgangNr as Vorgang, Status, " & _
            "Case " & _
             "WHEN BarsortimentNr = 0 THEN 'Könemann' " & _
             "WHEN BarsortimentNr = 7 THEN 'Könemann Verlag' " & _
             "WHEN BarsortimentNr = 1 THEN 'Bratavan' " & _
              "WHEN BarsortimentNr = 8 THEN 'Bratavan Verlag' " & _
             "WHEN BarsortimentNr = 2 THEN 'Umbreit' " & _
             "WHEN BarsortimentNr = 3 THEN 'KNV' " & _
             "WHEN BarsortimentNr = 4 THEN 'IBU' " & _
             "WHEN BarsortimentNr = 5 THEN 'Buchfreund' " & _
             "END " & _
             "as Barsortiment, Gesamtpreis, Bestelldatum, LieferscheinNr, RechnungsNr, " & _
             "Umbestellt, BestellungGeschlossen as geschlossen FROM Bestellungen_Kopf"

        If ZielStatus <> "" Then
            ' An empty ZielStatus lists all statuses. Otherwise quotes are doubled so the value
            ' stays one SQL literal, e.g. O'K becomes Status = 'O''K'.
            sql &= " WHERE Status = '" & Replace(ZielStatus, "'", "''") & "'"
        End If
        sql &= " ORDER BY Status ASC, VorgangNr DESC"
        Return (Me.executeQueryDataTable(sql, Me.Connection))
    End Function

    ''' <summary>
    ''' VorgangNr passes through Val and CLng, so only a number reaches the SQL: "12ab" gives 12,
    ''' and non-numeric text gives 0. The first CASE shows EAN when present, else ISBN, else NULL;
    ''' the second turns the stored Mwst code 0 to 3 into a label.
    ''' </summary>
    Public Function getDTPositionsByVorgangNr(ByVal VorgangNr As String) As DataTable
        Return (Me.executeQueryDataTable("SELECT LaufendeNr as LfdNr, MengeBestellen as Menge, MengeZugewiesen as zugew, Vormerken as vorm, " & _
        "Lagerbestellung as Lagerbest, Verlagsbestellung as Verlagsbest, " & _
        "CASE " & _
             "WHEN EAN <> '' THEN EAN " & _
             "WHEN ISBN <> '' THEN ISBN " & _
             "END " & _
             "as ISBN, " & _
             "Titel as Bezeichnung, " & _
             "Case " & _
             "WHEN Mwst = 0 THEN 'n.d.' " & _
             "WHEN Mwst = 1 THEN '7%' " & _
             "WHEN Mwst = 2 THEN '19%' " & _
             "WHEN Mwst = 3 THEN '0%' " & _
             "END " & _
             "AS Mwst, " & _
             "Rabatt, " & _
             "Preis as Einzelpreis, Abholername as Kunde, " & _
             "Meldenummer as MS, Bestellkennzeichen as Bestellzeichen " & _
             "FROM Bestellungen_Detail WHERE VorgangNr = " & CLng(Val(VorgangNr)), Me.Connection))
    End Function

    ''' <summary>
    ''' Searches positions, then returns the headers of the orders those positions belong to, not
    ''' the positions themselves. Each non-empty filter adds a LIKE clause followed by the
    ''' &lt;&lt;AND&gt;&gt; marker. The marker later becomes AND for a narrowing search or OR when
    ''' isGeneralSearch is True.
    ''' </summary>
    Public Function getDTPositionenFilter(ByVal ISBN As String, ByVal Titel As String, ByVal Bestellkennzeichen As String, ByVal Abholername As String, Optional ByVal isGeneralSearch As Boolean = False) As DataTable

        Dim SearchConcat As String = IIf(isGeneralSearch = False, "AND", "OR")
        Dim dt As DataTable

        Dim sql As String = "SELECT VorgangNr, LaufendeNr as LfdNr, MengeBestellen as Menge, " & _
        "MengeZugewiesen as zugew, Vormerken as vorm, " & _
        "Lagerbestellung as Lagerbest, Verlagsbestellung as Verlagsbest, " & _
        "CASE " & _
             "WHEN EAN <> '' THEN EAN " & _
             "WHEN ISBN <> '' THEN ISBN " & _
             "END " & _
             "as ISBN, " & _
             "Titel as Bezeichnung, " & _
             "Case " & _
             "WHEN Mwst = 0 THEN 'n.d.' " & _
             "WHEN Mwst = 1 THEN '7%' " & _
             "WHEN Mwst = 2 THEN '19%' " & _
             "WHEN Mwst = 3 THEN '0%' " & _
             "END " & _
             "AS Mwst, " & _
             "Rabatt, " & _
             "Preis as Einzelpreis, Abholername as Kunde, " & _
             "Meldenummer as MS, Bestellkennzeichen as Bestellzeichen " & _
             "FROM Bestellungen_Detail WHERE"

        If ISBN <> "" Then
            ' The ISBN text is matched as a substring of either the ISBN or the EAN column.
            sql &= " (ISBN LIKE '%" & Replace(ISBN, "'", "''") & "%' OR EAN LIKE '%" & Replace(ISBN, "'", "''") & "%') <<AND>>"
        End If
        If Titel <> "" Then
            ' Title, Bestellkennzeichen and Abholername compare without regard to case, because
            ' both the column and the search text are upper-cased.
            sql &= " Upper(Titel) LIKE '%" & UCase(Replace(Titel, "'", "''")) & "%' <<AND>>"
        End If
        If Bestellkennzeichen <> "" Then
            sql &= " Upper(Bestellkennzeichen) LIKE '%" & UCase(Replace(Bestellkennzeichen, "'", "''")) & "%' <<AND>>"
        End If
        If Abholername <> "" Then
            sql &= " Upper(Abholername) LIKE '%" & UCase(Replace(Abholername, "'", "''")) & "%' <<AND>>"
        End If
        ' The trailing marker is cut off first so the last clause has no dangling connector. With
        ' only Titel "abc" set, the WHERE ends in LIKE '%ABC%' and no marker remains.
        If Right(sql, 7) = "<<AND>>" Then
            sql = Left(sql, sql.Length - 7)
        End If
        ' Any remaining markers sit between clauses. With ISBN and Titel both set and
        ' isGeneralSearch True, the two clauses are joined by OR.
        sql = sql.Replace("<<AND>>", SearchConcat)
        dt = Me.executeQueryDataTable(sql, Me.Connection)
        If Not dt Is Nothing Then

            Try
                ' Row 0 opens the condition and each further position adds an OR term. An order
                ' with several matching positions still comes back as one header row. If the first
                ' query returned no rows, dt.Rows(0) throws, the empty Catch takes it, and the
                ' method returns Nothing.
                Dim sql2 As String = "SELECT VorgangNr as Vorgang, Status, " & _
                      "Case " & _
                       "WHEN BarsortimentNr = 0 THEN 'Könemann' " & _
                       "WHEN BarsortimentNr = 1 THEN 'Bratavan' " & _
                       "WHEN BarsortimentNr = 2 THEN 'Umbreit' " & _
                       "WHEN BarsortimentNr = 3 THEN 'KNV' " & _
                       "WHEN BarsortimentNr = 4 THEN 'IBU' " & _
                       "WHEN BarsortimentNr = 5 THEN 'Buchfreund' " & _
                       "END " & _
                       "as Barsortiment, Gesamtpreis, Bestelldatum, LieferscheinNr, RechnungsNr, " & _
                       "Umbestellt, BestellungGeschlossen as geschlossen FROM Bestellungen_Kopf WHERE VorgangNr = " & dt.Rows(0).Item("VorgangNr").ToString
                ' Starts at 1 because row 0 already supplied the first condition.
                For i As Integer = 1 To dt.Rows.Count - 1
                    sql2 &= " OR VorgangNr = " & dt.Rows(i).Item("VorgangNr").ToString

                Next
                sql2 &= " ORDER BY Status ASC, VorgangNr DESC"
                Return (Me.executeQueryDataTable(sql2, Me.Connection))
            Catch ex As Exception

            End Try


        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' Finds an order with status AO for the supplier that the article is ordered from. If several
    ''' match, the first row loaded wins, since no ORDER BY is given. A null article, no match or a
    ''' load failure all give Nothing.
    ''' </summary>
    Public Function getAO(ByVal artikel As clsBaseArtikel) As clsBaseOrder

        If Not artikel Is Nothing Then
            Dim lstOrders As List(Of clsBaseOrder) = getListOrderSQL("SELECT * FROM Bestellungen_Kopf WHERE Status='AO' AND BarsortimentNr = " & CInt(artikel.BestellenBei))
            If Not lstOrders Is Nothing Then
                If lstOrders.Count > 0 Then
                    Return lstOrders.Item(0)
                Else
                    Return Nothing
                End If
            Else
                Return Nothing
            End If
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Lists every position flagged Vormerken across all orders. The join carries BarsortimentNr,
    ''' which getListPositionen needs for BestellenBei. The result is Nothing when no position is
    ''' flagged.
    ''' </summary>
    Public Function getListPositionenVormerkung()
        Dim sql As String = "SELECT Bestellungen_Detail.*, Bestellungen_Kopf.BarsortimentNr " & _
        "FROM Bestellungen_Detail INNER JOIN Bestellungen_Kopf ON Bestellungen_Detail.VorgangNr = Bestellungen_Kopf.VorgangNr " & _
        "WHERE Vormerken = true"
        Return getListPositionen(Me.executeQueryDataTable(sql, Me.Connection))
    End Function

    ''' <summary>
    ''' Returns the order only when exactly one header matches; no match, Nothing from the loader,
    ''' or duplicate numbers all give Nothing.
    ''' </summary>
    Public Function getOrderByVorgangNr(ByVal VorgangNr As String) As clsBaseOrder
        Dim lst As List(Of clsBaseOrder) = Me.getListOrderSQL("SELECT * FROM Bestellungen_Kopf WHERE VorgangNr = " & CLng(Val(VorgangNr)))
        If Not lst Is Nothing AndAlso lst.Count = 1 Then
            Return lst.Item(0)
        End If
        Return Nothing
    End Function



    ''' <summary>
    ''' Insert-or-update: the header decides the path, and positions are replaced only after the
    ''' header write reports success. Nothing happens for a null order or when init fails.
    ''' </summary>
    Public Sub saveOrder(ByRef order As clsBaseOrder)
        If Not order Is Nothing Then
            If init(SQLITEDB.ORDER, True) Then
                ' DLookup finds the number when a header exists; nz turns a null result into "",
                ' which selects the insert branch.
                Dim VorgangNr As String = objutil.nz(DLookup("VorgangNr", "Bestellungen_Kopf", "VorgangNr=" & order.VorgangNr, False, Connection), "")
                If VorgangNr = "" Then
                    If Me.saveNewOrder(order) = True Then
                        Me.SavePositions(order.Positionen, order.VorgangNr)
                    End If

                Else
                    If Me.UpdateOrder(order) = True Then
                        Me.SavePositions(order.Positionen, order.VorgangNr)
                    End If
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Inserts the header with bound parameters, so text fields need no quote escaping here.
    ''' Success means exactly one affected row.
    ''' </summary>
    Private Function saveNewOrder(ByRef order As clsBaseOrder) As Boolean
        Dim cmd As System.Data.SQLite.SQLiteCommand
        Dim strlfddatum As String = ""
        If order.Lieferdatum.Year = 1 Then
            strlfddatum = ""
        Else
            strlfddatum = objConvert.toDatumForSQL(order.Lieferdatum, True)
        End If

        Dim i As Integer
        Dim Command As String = "INSERT INTO Bestellungen_Kopf (VorgangNr , BarsortimentNr, " & _
        "Bestelldatum, Gesamtpreis, LieferscheinNr, RechnungsNr, " & _
        "BestellungGeschlossen, Status, Rabatt, Lieferdatum, Umbestellt, MeldedateiVerarbeitet, AllesLieferbar, Hinweis) " & _
        "Values (@VorgangNr, @BarsortimentNr, @Bestelldatum, @Gesamtpreis, @LieferscheinNr, " & _
        "@RechnungsNr, @BestellungGeschlossen, @Status, @Rabatt, @Lieferdatum, @Umbestellt, @MeldedateiVerarbeitet, @AllesLieferbar, @Hinweis)"
        cmd = New System.Data.SQLite.SQLiteCommand(Command, Connection)
        cmd.Parameters.Add("@VorgangNr", DbType.Int16).Value = order.VorgangNr
        cmd.Parameters.Add("@BarsortimentNr", DbType.Int16).Value = order.Barsortiment
        cmd.Parameters.Add("@Bestelldatum", DbType.String).Value = objutil.nz(order.Bestelldatum, "")
        cmd.Parameters.Add("@Gesamtpreis", DbType.Double).Value = order.GesmtPreis
        cmd.Parameters.Add("@LieferscheinNr", DbType.String).Value = objutil.nz(order.Lieferscheinnummer, "")
        cmd.Parameters.Add("@RechnungsNr", DbType.String).Value = objutil.nz(order.Rechnungsnummer, "")
        cmd.Parameters.Add("@BestellungGeschlossen", DbType.Boolean).Value = order.BestellungGeschlossen
        cmd.Parameters.Add("@Status", DbType.String).Value = order.Status
        cmd.Parameters.Add("@Rabatt", DbType.Double).Value = order.Rabatt
        cmd.Parameters.Add("@Lieferdatum", DbType.String).Value = objutil.nz(order.Lieferdatum, "")
        cmd.Parameters.Add("@Umbestellt", DbType.Boolean).Value = order.isUmbestellt
        cmd.Parameters.Add("@MeldedateiVerarbeitet", DbType.Boolean).Value = order.isMeldeDateiVerarbeitet
        cmd.Parameters.Add("@AllesLieferbar", DbType.Boolean).Value = order.isAllesLieferbar
        cmd.Parameters.Add("@Hinweis", DbType.String).Value = objutil.nz(order.Hinweis, "")

        ' ExecuteNonQuery returns the affected row count. Any count other than 1 reports False,
        ' and saveOrder then skips the positions.
        i = cmd.ExecuteNonQuery()
        Return (i = 1)
    End Function

    ''' <summary>
    ''' Hands the order's VorgangNr to deleteOrderByVorgangNr; a null order returns False without
    ''' touching the database.
    ''' </summary>
    Public Function deletOrder(ByRef order As clsBaseOrder) As Boolean
        If Not order Is Nothing Then
            Return (Me.deleteOrderByVorgangNr(order.VorgangNr.ToString))

        End If
        Return False
    End Function

    ''' <summary>
    ''' Deletes the header first and its positions only if that worked, so True means both
    ''' statements succeeded. Val and CLng keep the WHERE numeric.
    ''' </summary>
    Public Function deleteOrderByVorgangNr(ByVal Vorgangnr As String) As Boolean
        If ExecuteNonQuery("DELETE FROM Bestellungen_Kopf WHERE VorgangNr=" & CLng(Val(Vorgangnr)), Connection, , True) Then
            If ExecuteNonQuery("DELETE FROM Bestellungen_Detail WHERE VorgangNr=" & CLng(Val(Vorgangnr)), Connection, , True) Then
                Return (True)
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' Builds the UPDATE as literal SQL. Single quotes in text are doubled, and booleans go through
    ''' CInt, giving -1 for True and 0 for False. Gesamtpreis has a comma replaced by a dot, so a
    ''' value formatted as 12,5 is written as 12.5.
    ''' </summary>
    Private Function UpdateOrder(ByRef order As clsBaseOrder) As Boolean
        Dim strlfddatum As String = ""
        ' Year 1 is what a Date set to Nothing reports, as the loader does for a missing delivery
        ' date. That case is stored as an empty string instead of a formatted date.
        Select Case order.Lieferdatum.Year
            Case 1
                strlfddatum = ""
            Case Else
                strlfddatum = objConvert.toDatumForSQL(order.Lieferdatum, True)
        End Select

        ' The result is ExecuteNonQuery's success flag; saveOrder replaces positions only when it
        ' is True.
        Return (ExecuteNonQuery("UPDATE Bestellungen_Kopf set BarsortimentNr=" & CInt(order.Barsortiment) & ", Bestelldatum='" & Replace(order.Bestelldatum, "'", "''") & "', " & _
        "Gesamtpreis=" & Replace(order.GesmtPreis, ",", ".") & ", LieferscheinNr='" & Replace(order.Lieferscheinnummer, "'", "''") & "', " & _
        "RechnungsNr='" & Replace(order.Rechnungsnummer, "'", "''") & "', " & _
        "BestellungGeschlossen=" & CInt(order.BestellungGeschlossen) & ", " & _
        "Status='" & Replace(order.Status, "'", "''") & "', Rabatt=" & order.Rabatt & ", Lieferdatum='" & strlfddatum & "', " & _
        "Umbestellt= " & CInt(order.isUmbestellt) & ", MeldedateiVerarbeitet=" & CInt(order.isMeldeDateiVerarbeitet) & ", " & _
        "AllesLieferbar=" & CInt(order.isAllesLieferbar) & ", Hinweis='" & Replace(order.Hinweis, "'", "''") & "' " & _
        "WHERE VorgangNr=" & order.VorgangNr.ToString, Connection, , True))
    End Function

    ''' <summary>
    ''' Inserts one position row from the article's first price and discount entries. Each of these
    ''' has a fallback, so a missing entry does not stop the insert.
    ''' </summary>
    Private Function saveNewPosition(ByVal artikel As clsBaseArtikel, ByVal Vorgangnr As String) As Boolean
        Dim cmd As System.Data.SQLite.SQLiteCommand
        Dim preis As Double
        Dim Mwst As String
        Dim i As Integer
        Dim rabatt As String = ""
        Try
            ' When the article has no discount entry, the access throws and an empty discount is
            ' stored.
            rabatt = artikel.Rabatt(0)
        Catch ex As Exception
            rabatt = ""
        End Try
        Try
            ' With no first price, the tax code falls back to "0", which the listing queries show
            ' as n.d.
            Mwst = CInt(artikel.Preise(0).MWSTArt).ToString
        Catch ex As Exception
            Mwst = "0"
        End Try
        Dim wwkz As String
        Try
            preis = artikel.Preise(0).VKBrutto
            ' The currency text loses the "(umgerechnet)" marker and is trimmed; with no price at
            ' all, 0 and € are used.
            wwkz = Trim(Replace(artikel.Preise(0).WKZ, "(umgerechnet)", ""))

        Catch ex As Exception
            preis = 0
            wwkz = "€"
        End Try
        Dim Command As String = "INSERT INTO Bestellungen_Detail (VorgangNr, LaufendeNr, MengeBestellen, " & _
        "MengeZugewiesen, MengeLieferbar, Vormerken, Lagerbestellung, " & _
        "Verlagsbestellung, ISBN, EAN, Titel, Untertitel, Mwst, Rabatt, Preis, WKZ, Abholername, " & _
        "Meldenummer, Bestellkennzeichen, Abteilungskennzeichen, Warengruppe, KundenID, ZugefuegtAm) " & _
        "Values (@VorgangNr, @fdNrIntern, @MengeBestellen, " & _
        "@MengeZugeweiesen, @MengeLieferbar, @Vormerken, @LagerBestellung, @Verlagsbestellung, " & _
        "@ISBN, @EAN, @Titel, @Untertitel, @mwst, @Rabatt, @Preis, @wkz, @Abholername, @Meldenummer, " & _
        "@Bestellkennzeichen, @Abteilungskennzeichen, @Warengruppe, @KundenID, @ZugefuegtAm)"
        cmd = New System.Data.SQLite.SQLiteCommand(Command, Connection)
        cmd.Parameters.Add("@VorgangNr", DbType.Int32).Value = Vorgangnr
        cmd.Parameters.Add("@fdNrIntern", DbType.Int32).Value = artikel.LfdNrIntern
        cmd.Parameters.Add("@MengeBestellen", DbType.Int32).Value = artikel.MengeBestellen
        cmd.Parameters.Add("@MengeZugeweiesen", DbType.Int32).Value = artikel.MengeZugeweiesen

        ' MengeLieferbar may hold non-numeric text; anything IsNumeric rejects is stored as 0.
        If IsNumeric(artikel.MengeLieferbar) Then
            cmd.Parameters.Add("@MengeLieferbar", DbType.Int32).Value = artikel.MengeLieferbar
        Else
            cmd.Parameters.Add("@MengeLieferbar", DbType.Int32).Value = 0
        End If
        ' Flags are passed through CInt, so True is bound as -1 and False as 0.
        cmd.Parameters.Add("@Vormerken", DbType.Boolean).Value = CInt(artikel.Vormerken)
        cmd.Parameters.Add("@LagerBestellung", DbType.Boolean).Value = CInt(artikel.LagerBestellung)
        cmd.Parameters.Add("@Verlagsbestellung", DbType.Boolean).Value = CInt(artikel.Verlagsbestellung)
        ' Hyphens are removed from ISBN and EAN, e.g. 3-12-345678-9 is stored as 3123456789, which
        ' is the form the LIKE searches then match.
        cmd.Parameters.Add("@ISBN", DbType.String).Value = objutil.nz(Replace(artikel.ISBN, "-", ""), "")
        cmd.Parameters.Add("@EAN", DbType.String).Value = objutil.nz(Replace(artikel.EAN, "-", ""), "")
        ' Apostrophes are stripped from the title and the free-text fields below, even though the
        ' values are bound as parameters.
        cmd.Parameters.Add("@Titel", DbType.String).Value = objutil.nz(Replace(artikel.Titel, "'", ""), "")
        cmd.Parameters.Add("@Untertitel", DbType.String).Value = objutil.nz(Replace(artikel.Untertitel, "'", ""), "")

        cmd.Parameters.Add("@mwst", DbType.Int32).Value = Mwst
        cmd.Parameters.Add("@Rabatt", DbType.String).Value = rabatt
        cmd.Parameters.Add("@Preis", DbType.Double).Value = preis

        ' Text is cut with Left: 30 characters for the currency and 254 for the name and mark
        ' fields.
        cmd.Parameters.Add("@wkz", DbType.String).Value = Left(wwkz, 30)

        cmd.Parameters.Add("@Abholername", DbType.String).Value = Left(objutil.nz(Replace(artikel.Abholername, "'", ""), ""), 254)
        cmd.Parameters.Add("@Meldenummer", DbType.String).Value = Left(objutil.nz(artikel.Meldenummer, ""), 254)
        cmd.Parameters.Add("@Bestellkennzeichen", DbType.String).Value = Left(objutil.nz(Replace(artikel.Bestellkennzeichen, "'", ""), ""), 254)
        cmd.Parameters.Add("@Abteilungskennzeichen", DbType.String).Value = Left(objutil.nz(Replace(artikel.Abteilungskennzeichen, "'", ""), ""), 254)
        cmd.Parameters.Add("@Warengruppe", DbType.String).Value = objutil.nz(Replace(artikel.Warengruppe, "'", ""), "")
        cmd.Parameters.Add("@KundenID", DbType.String).Value = objutil.nz(artikel.KundenID, "")
        ' Stamps the insert time into ZugefuegtAm, the column UpdateDB adds for schemas at or
        ' below 1101.
        cmd.Parameters.Add("@ZugefuegtAm", DbType.DateTime).Value = Date.Now
        i = cmd.ExecuteNonQuery()
        Return (i = 1)
    End Function

    ''' <summary>
    ''' Converts position rows into clsBaseArtikel objects. The table needs the Bestellungen_Detail
    ''' columns plus BarsortimentNr from the header join. Preis, WKZ and Mwst are rebuilt as one
    ''' clsArtikelPreis. Rows that fail are skipped with a message, and an empty table returns
    ''' Nothing. No return type is declared, so callers receive an Object that holds a List(Of
    ''' clsBaseArtikel).
    ''' </summary>
    Public Function getListPositionen(ByVal objDT As DataTable)

        Dim lst As New List(Of clsBaseArtikel)
        If objDT.Rows.Count > 0 Then

            For i As Integer = 0 To objDT.Rows.Count - 1
                Dim newArtikel As New clsBaseArtikel
                Try


                    Dim dr As DataRow = objDT.Rows(i)
                    newArtikel.LfdNrIntern = dr.Item("LaufendeNr")
                    newArtikel.MengeBestellen = dr.Item("MengeBestellen")
                    newArtikel.MengeZugeweiesen = dr.Item("MengeZugewiesen")
                    newArtikel.MengeLieferbar = dr.Item("MengeLieferbar")
                    newArtikel.Vormerken = dr.Item("Vormerken")
                    newArtikel.Verlagsbestellung = dr.Item("Verlagsbestellung")
                    newArtikel.LagerBestellung = dr.Item("Lagerbestellung")
                    newArtikel.ISBN = dr.Item("ISBN")
                    newArtikel.EAN = dr.Item("EAN")
                    newArtikel.Titel = dr.Item("Titel")
                    Dim mwst As TypMWSTArt = CType(dr.Item("Mwst"), TypMWSTArt)
                    Dim preis As Double = dr.Item("Preis")
                    Dim wkz As String = dr.Item("WKZ")
                    newArtikel.Preise.AddArtikelPreis(New clsArtikelPreis(preis, wkz, mwst))
                    newArtikel.Abholername = dr.Item("Abholername")
                    newArtikel.Meldenummer = dr.Item("Meldenummer")
                    newArtikel.Bestellkennzeichen = dr.Item("Bestellkennzeichen")
                    newArtikel.Abteilungskennzeichen = dr.Item("Abteilungskennzeichen")
                    newArtikel.Warengruppe = dr.Item("Warengruppe")
                    newArtikel.KundenID = dr.Item("KundenID")
                    newArtikel.BestellenBei = CType(dr.Item("BarsortimentNr"), BestellenBeiBarsortiment)

                    ' The list receives the object returned by Clone, cast back to clsBaseArtikel,
                    ' rather than newArtikel itself.
                    lst.Add(DirectCast(newArtikel.Clone, clsBaseArtikel))
                Catch ex As Exception

                    ' LfdNrIntern is assigned first, so a later failure can name the position in
                    ' the message.
                    If newArtikel.LfdNrIntern <> "" Then
                        objutil.showMessageOK("Beim Laden der Position " & newArtikel.LfdNrIntern & " ist ein Fehler aufgetreten. Bitte informieren Sie den DORDEREL Support.")
                    Else
                        objutil.showMessageOK("Beim Laden einer Position ist ein Fehler aufgetreten. Bitte informieren Sie den DORDEREL Support.")
                    End If
                End Try
            Next

            Return lst
        Else
            Return Nothing
        End If


    End Function

    ''' <summary>
    ''' Loads one order's positions with the supplier number joined in; an ISBN argument narrows the
    ''' result to exact matches on the ISBN column. Any error, including a null order, gives
    ''' Nothing, as does a failed init.
    ''' </summary>
    Public Function getListPositions(ByVal objOrder As clsBaseOrder, Optional ByVal ISBN As String = "", Optional ByVal EAN As String = "", Optional ByVal Datum As String = "", Optional ByVal Titel As String = "", Optional ByVal Bestellkennzeichen As String = "", Optional ByVal Abholername As String = "") As List(Of clsBaseArtikel)
        Dim dt As New DataTable
        If init(SQLITEDB.ORDER, True) Then
            Try
                Dim command As String = "SELECT Bestellungen_Detail.*, Bestellungen_Kopf.BarsortimentNr " & _
               "FROM Bestellungen_Detail INNER JOIN Bestellungen_Kopf ON " & _
               "Bestellungen_Detail.VorgangNr = Bestellungen_Kopf.VorgangNr " & _
               "WHERE Bestellungen_Detail.VorgangNr=" & objOrder.VorgangNr
                If ISBN <> "" Then
                    command &= " AND ISBN='" & Replace(ISBN, "'", "''") & "' "
                End If
                dt.Load(Me.executeQuery(command, Me.Connection))
                Return getListPositionen(dt)

            Catch ex As Exception
                Return Nothing
            End Try
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Removes all of an order's positions. SavePositions calls it before inserting again, so
    ''' positions are always replaced as a whole.
    ''' </summary>
    Private Function DeletAllPositionByVorgangNr(ByVal VorgangNr As String) As Boolean
        Return (RunSQL("DELETE FROM Bestellungen_Detail WHERE VorgangNr=" & CLng(Val(VorgangNr)), Connection, , True))
    End Function

    Private Function SavePosition(ByVal artikel As clsBaseArtikel, ByVal Vorgangnr As String) As Boolean
        If Not artikel Is Nothing Then
            Return (Me.saveNewPosition(artikel, Vorgangnr))
        End If
    End Function

    ''' <summary>
    ''' Replaces an order's positions: all are deleted, then each non-null article is inserted. The
    ''' insert results are not collected, so True reports only that the delete and init succeeded.
    ''' </summary>
    Public Function SavePositions(ByVal lstArtikel As List(Of clsBaseArtikel), ByVal VorgangNr As String) As Boolean
        If init(SQLITEDB.ORDER, True) Then
            If Me.DeletAllPositionByVorgangNr(VorgangNr) = True Then
                For i As Integer = 0 To lstArtikel.Count - 1
                    If Not lstArtikel.Item(i) Is Nothing Then
                        SavePosition(lstArtikel.Item(i), VorgangNr)
                    End If
                Next
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Public overload that builds the header query for the private getListOrderSQL(String). nurAO
    ''' takes priority: when it is True only AO orders return, whatever mitArchivierte says.
    ''' Otherwise status XX is left out unless mitArchivierte is True. MengeBegrenzen caps the list
    ''' at 30 rows sorted by status first; without it, all rows come back newest first.
    ''' </summary>
    Public Function getListOrderSQL(ByVal mitArchivierte As Boolean, Optional ByVal nurAO As Boolean = False, Optional ByVal MengeBegrenzen As Boolean = False) As List(Of clsBaseOrder)
        Dim lst As New List(Of clsBaseOrder)
        If init(SQLITEDB.ORDER, True) Then
            Try


                Dim Command As String = "SELECT * FROM Bestellungen_Kopf"

                If nurAO = True Then
                    Command &= " WHERE Status='AO'"
                ElseIf mitArchivierte = False Then
                    Command &= " WHERE Status<>'XX'"
                End If
                If MengeBegrenzen Then
                    Command &= " order by Status ASC, VorgangNr DESC  LIMIT 30"
                Else
                    Command &= " order by VorgangNr DESC"
                End If
                lst = getListOrderSQL(Command)
                Return lst
            Catch ex As Exception
                Return Nothing
            End Try
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Proposes the current maximum plus one, e.g. 41 gives 42, and returns it only if no header
    ''' already uses it. Otherwise it returns -1, and it also returns -1 for any exception, such as
    ''' a lookup result that cannot become a Long.
    ''' </summary>
    Public Function getNewVorgangNr() As Long
        Try
            Dim vgnr As Long
            vgnr = DLookup("Max(VorgangNr)", "Bestellungen_Kopf", , False, Connection)
            vgnr += 1
            ' An empty lookup result means the candidate number is free.
            If DLookup("VorgangNr", "Bestellungen_Kopf", "VorgangNr = " & vgnr, False, Connection) = "" Then
                Return (vgnr)
            Else
                Return (-1)
            End If
        Catch ex As Exception
            Return (-1)
        End Try
    End Function

    ''' <summary>
    ''' Writes the version into Vorgaben under DBVERSION only after objCon is confirmed open; the
    ''' UPDATE itself runs on Connection.
    ''' </summary>
    Public Sub setDBVersion(ByVal Version As String, ByVal objCon As System.Data.SQLite.SQLiteConnection)
        If isConnectionOpen(objCon) Then
            ExecuteNonQuery("UPDATE Vorgaben set Values='" & Replace(Version, "'", "''") & "' WHERE Name='DBVERSION'", Connection, , True)
        End If
    End Sub

    ''' <summary>
    ''' Passes each order through saveOrder in list order, so known numbers are updated, new ones
    ''' inserted, and each order's positions replaced.
    ''' </summary>
    Public Sub initOrderDB(ByVal lstOrders As List(Of clsBaseOrder))
        If init(SQLITEDB.ORDER, True) Then

            For i As Integer = 0 To lstOrders.Count - 1
                saveOrder(lstOrders(i))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Makes sure the folder of DBPATH_ORDER exists before any database use, and binds
    ''' GlobaleVariablen to this instance for the flag and version properties.
    ''' </summary>
    Public Sub New()
        objutil.checkAndCreateFolder(System.IO.Path.GetDirectoryName(DBPATH_ORDER))
        GlobaleVariablen = New GlobaleVariablenSQL(Me)
    End Sub

    ''' <summary>
    ''' Applies schema steps in ascending order. Each step adds one column and records its version,
    ''' so a database at 1006 gets both columns and ends at 1101. The comparisons are inclusive, so
    ''' a database reporting exactly 1007 also runs both steps.
    ''' </summary>
    Public Overrides Sub UpdateDB(ByVal CurVersion As Integer)
        If CurVersion <= 1007 Then
            ExecuteNonQuery("ALTER TABLE Bestellungen_Detail ADD COLUMN KundenID varchar(10) NOT NULL DEFAULT ''", Connection)
            GlobaleVariablen.SetCustomProperty("DBVERSION", "1007", Connection)
        End If
        If CurVersion <= 1101 Then
            ExecuteNonQuery("ALTER TABLE Bestellungen_Detail ADD COLUMN ZugefuegtAm DATETIME DEFAULT NULL", Connection)
            GlobaleVariablen.SetCustomProperty("DBVERSION", "1101", Connection)
        End If
    End Sub
End Class
