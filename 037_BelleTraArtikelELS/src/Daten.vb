' Matches delivery-note positions in Artikel_ELS_Detail to open purchase-order positions in
' SArtikelLieferantBestMitPos. It rates each match with an enumPositionStatus and rolls the
' weakest rating up to each delivery note in ELS_FINDER_Lieferscheine. BestellvorgängeZuordnen
' drives the matching and tries three lookups in order: the stored order reference, then that
' reference used as an AnfrageNr, then a search by article alone. Each successful lookup writes
' the chosen order position back to the detail row, and StatusSchreiben records the rating. Every
' query shares the pick-up window VonDatum..BisDatum, ProgID and the single shared SqlConnector.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports BelleTra.ArtikelELS.Funktionen

Public Class Daten
    ''' <summary>
    ''' Shared, so every Daten instance and every query in this class use the same connector.
    ''' </summary>
    Shared Property SqlConnector As New SQLConnector

    Private m_Filter_VerkehrsNr As String

    Protected Property ProgID As String
    ''' <summary>
    ''' An empty or blank filter is reported as "*", so the stored procedures always receive a
    ''' non-empty value.
    ''' </summary>
    Property Filter_VerkehrsNr As String
        Get
            If UtilString.IsStringLeer(m_Filter_VerkehrsNr) Then
                Return "*"
            Else
                Return m_Filter_VerkehrsNr
            End If
        End Get
        Set(value As String)
            m_Filter_VerkehrsNr = value
        End Set
    End Property
    Property VonDatum As Date
    Property BisDatum As Date
    ''' <summary>
    ''' Reads the program id from a new Globals object on each call. An empty id is reported in a
    ''' message box but still returned.
    ''' </summary>
    Public Shared Function GetProgId() As String
        Dim Vglo As New Quatero.Basis.Globals
        Dim strProgId As String = Vglo.ProgID
        If UtilString.IsStringLeer(strProgId) Then
            MsgBox("ProgID ist leer")
        End If
        Return strProgId
    End Function

    ''' <summary>
    ''' Runs the generating procedure for the current window, ProgID and filter with a 180-second
    ''' timeout. It then refreshes the rolled-up status of the finder rows it produced.
    ''' </summary>
    Public Sub ELS_Finder_LieferscheineErzeugen()
        Dim Cmd As New SqlClient.SqlCommand
        Cmd.Connection = SqlConnector.GetSqlCon
        Cmd.CommandTimeout = 180
        Cmd.CommandType = CommandType.StoredProcedure

        Cmd.CommandText = "ELS_Finder_LieferscheineErzeugen"
        Cmd.Parameters.AddWithValue("@ProgId", ProgID)
        Cmd.Parameters.AddWithValue("@VonDatum", VonDatum)
        Cmd.Parameters.AddWithValue("@BisDatum", BisDatum)
        Cmd.Parameters.AddWithValue("@Filter_VerkehrsNr", Filter_VerkehrsNr)
        Cmd.ExecuteNonQuery()
        PositionsStatusInLieferscheinSchreiben()
    End Sub

    ''' <summary>
    ''' Takes the same parameters and timeout as the delivery-note procedure, but does no status
    ''' roll-up afterwards.
    ''' </summary>
    Public Sub ELS_Finder_LieferantenErzeugen()
        Dim Cmd As New SqlClient.SqlCommand
        Cmd.Connection = SqlConnector.GetSqlCon
        Cmd.CommandTimeout = 180
        Cmd.CommandType = CommandType.StoredProcedure

        Cmd.CommandText = "ELS_Finder_LieferantenErzeugen"
        Cmd.Parameters.AddWithValue("@ProgId", ProgID)
        Cmd.Parameters.AddWithValue("@VonDatum", VonDatum)
        Cmd.Parameters.AddWithValue("@BisDatum", BisDatum)
        Cmd.Parameters.AddWithValue("@Filter_VerkehrsNr", Filter_VerkehrsNr)
        Cmd.ExecuteNonQuery()


    End Sub

    ''' <summary>
    ''' True only when an open ('BE') order position with exactly this VorgangNr, LfdNr and article
    ''' has a quantity equal to the delivered one. For example, 10 ordered and 8 delivered gives
    ''' False, and the caller moves on to the next lookup. Errors show a message and count as no
    ''' match.
    ''' </summary>
    Private Function BestellVorgangVorhanden(ByVal VorgangNr As Integer, ByVal LfdNr As Integer, ByVal ArtikelIdent As Long, ByVal BestellMenge As Double) As Boolean
        Try

            Dim VorgangVorhanden = (BestellMenge = (UtilInt.NZ(SqlConnector.DLookUp("Menge", "SArtikelLieferantBestMitPos", "Status='BE' AND VorgangNr=" & VorgangNr & " AND LfdNr=" & LfdNr & " AND ArtikelIdent=" & ArtikelIdent & " AND Menge>0"))))
            Return VorgangVorhanden
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Treats the delivery's order number as an AnfrageNr and rates only the first returned row. A
    ''' supplier match alone or a quantity match alone gives Unsicher, and both together give
    ''' Wahrscheinlich, never OK. Example: supplier 12 equals 12 gives Unsicher, and quantity 5
    ''' equals 5 then upgrades it to Wahrscheinlich.
    ''' </summary>
    Private Function BestellTeilVorgangVorhanden(ByVal ELSID As Integer, ByVal ElsLfdNr As Integer, VorgangNr As Integer, ByVal ArtikelIdent As Long, ByVal BestellMenge As Double, ByVal Lieferant As Integer, ByRef Status As enumPositionStatus) As Boolean
        Try
            Dim s As String = "SELECT Status,VorgangNr,LfdNr,Menge,LieferantNr FROM SArtikelLieferantBestMitPos WHERE ArtikelIdent=" & ArtikelIdent & " AND AnfrageNr=" & VorgangNr & " AND Menge>0"
            Dim Dat = SqlConnector.GetData(s, False)
            Status = enumPositionStatus.NichtGefunden

            If Not Dat Is Nothing And Dat.Rows.Count > 0 Then
                If UtilString.NZ(Dat.Rows(0).Item("Status")) = "BE" Then
                    If UtilInt.NZ(Dat.Rows(0).Item("LieferantNr")) = Lieferant Then Status = enumPositionStatus.Unsicher
                    If UtilDouble.NZ(Dat.Rows(0).Item("Menge")) = BestellMenge Then
                        If Status = enumPositionStatus.Unsicher Then Status = enumPositionStatus.Wahrscheinlich Else Status = enumPositionStatus.Unsicher
                    End If
                    If Not Status = enumPositionStatus.NichtGefunden Then
                        ArtikelELSDeitailSchreiben(ELSID, ElsLfdNr, UtilInt.NZ(Dat.Rows(0).Item("VorgangNr")), UtilInt.NZ(Dat.Rows(0).Item("LfdNr")))
                    End If
                    ' A first row whose status is not 'BE' leaves Status at NichtGefunden and
                    ' returns False.
                    Return Not Status = enumPositionStatus.NichtGefunden
                End If
                Return False
            End If
            Return False
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Searches every open order of the article, newest BestellDatum first, and reports the number
    ''' found through Anzbestellungen. With no rows that count is left as the caller had it.
    ''' </summary>
    Private Function BestellungOhneInfos(ByVal ELSID As Integer, ByVal ElsLfdNr As Integer, ByVal ArtikelIdent As Long, ByVal BestellMenge As Double, ByVal Lieferant As Integer, ByRef Status As enumPositionStatus, ByRef Anzbestellungen As Integer) As Boolean
        Try
            Dim vorgangNr, LfdNr As Integer
            Dim s As String = "SELECT VorgangNr,LfdNr,Menge,LieferantNr FROM SArtikelLieferantBestMitPos WHERE ArtikelIdent=" & ArtikelIdent & " AND STATUS='BE' AND Menge>0 Order BY BestellDatum DESC"
            Dim Dat = SqlConnector.GetData(s, False)
            Status = enumPositionStatus.NichtGefunden
            If Not Dat Is Nothing And Dat.Rows.Count > 0 Then
                Anzbestellungen = UtilInt.NZ(Dat.Rows.Count, 0)
                ' With exactly one order, a match on both supplier and quantity is OK. Otherwise
                ' the same single-criterion scoring gives Unsicher or Wahrscheinlich.
                If Dat.Rows.Count = 1 Then
                    If UtilInt.NZ(Dat.Rows(0).Item("LieferantNr")) = Lieferant And UtilDouble.NZ(Dat.Rows(0).Item("Menge")) = BestellMenge Then
                        Status = enumPositionStatus.OK
                    Else
                        If UtilDouble.NZ(Dat.Rows(0).Item("Menge")) = BestellMenge Then Status = enumPositionStatus.Unsicher
                        If UtilInt.NZ(Dat.Rows(0).Item("LieferantNr")) = Lieferant Then
                            If Status = enumPositionStatus.Unsicher Then Status = enumPositionStatus.Wahrscheinlich Else Status = enumPositionStatus.Unsicher
                        End If
                    End If
                    If Not Status = enumPositionStatus.NichtGefunden Then
                        ArtikelELSDeitailSchreiben(ELSID, ElsLfdNr, UtilInt.NZ(Dat.Rows(0).Item("VorgangNr")), UtilInt.NZ(Dat.Rows(0).Item("LfdNr")))
                    End If
                Else
                    ' The first row matching both supplier and quantity wins as OK. Status carries
                    ' across rows, so a supplier match upgrades an earlier Unsicher to
                    ' Wahrscheinlich and stops the loop. For example, row 1 matches only the
                    ' quantity and row 2 only the supplier, which gives Wahrscheinlich with row
                    ' 2's order.
                    For Each DatRow As DataRow In Dat.Rows
                        If UtilInt.NZ(DatRow.Item("LieferantNr")) = Lieferant And UtilDouble.NZ(DatRow.Item("Menge")) = BestellMenge Then
                            Status = enumPositionStatus.OK
                            vorgangNr = UtilInt.NZ(DatRow.Item("VorgangNr"))
                            LfdNr = UtilInt.NZ(DatRow.Item("LfdNr"))
                            Exit For
                        End If
                        If UtilDouble.NZ(DatRow.Item("Menge")) = BestellMenge Then
                            vorgangNr = UtilInt.NZ(DatRow.Item("VorgangNr"))
                            LfdNr = UtilInt.NZ(DatRow.Item("LfdNr"))
                            Status = enumPositionStatus.Unsicher
                        End If
                        If UtilInt.NZ(DatRow.Item("LieferantNr")) = Lieferant Then
                            If Status = enumPositionStatus.Unsicher Then
                                Status = enumPositionStatus.Wahrscheinlich
                                vorgangNr = UtilInt.NZ(DatRow.Item("VorgangNr"))
                                LfdNr = UtilInt.NZ(DatRow.Item("LfdNr"))
                                Exit For
                            End If
                            vorgangNr = UtilInt.NZ(DatRow.Item("VorgangNr"))
                            LfdNr = UtilInt.NZ(DatRow.Item("LfdNr"))
                            Status = enumPositionStatus.Unsicher
                        End If
                    Next
                    If Not Status = enumPositionStatus.NichtGefunden Then
                        ArtikelELSDeitailSchreiben(ELSID, ElsLfdNr, vorgangNr, LfdNr)
                    End If
                End If
                Return Not Status = enumPositionStatus.NichtGefunden
            End If
            Return False
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Groups the statuses of unprocessed delivery notes in the window and takes MAX(StatusNr).
    ''' Given the enum order, this is the weakest rating (OK=1, NichtGefunden=4). For example,
    ''' positions rated 1 and 3 give the delivery note 3.
    ''' </summary>
    Private Sub PositionsStatusInLieferscheinSchreiben()
        Dim Dat As DataTable
        Dim s As String
        Try
            s = "SELECT MAX(StatusNr) as StatusNr, Max(Artikel_ELS_Status.ELSID) AS ELSID FROM ArtIkel_ELS_Status Inner Join Artikel_ELS_KOPF ON(Artikel_ELS_Kopf.ELSID = ArtIkel_ELS_Status.ELSID) WHERE ArtIkel_ELS_Kopf.AbholDatum>='" & UtilDate.DateToSQLFormat(VonDatum) & "' AND ArtIkel_ELS_Kopf.AbholDatum<='" & UtilDate.DateToSQLFormat(BisDatum) & "'AND Artikel_ELS_Kopf.verarbeitet=0 GROUP BY Artikel_ELS_Status.ELSID"
            Dat = SqlConnector.GetData(s, False)
            If Not Dat Is Nothing Then
                If Dat.Rows.Count > 0 Then
                    For Each DatRow As DataRow In Dat.Rows
                        ' Only finder rows of the current program id are updated. Quotes are
                        ' doubled so the id stays a valid SQL literal.
                        Dim updt As New SqlShortUpdate("ELS_FINDER_Lieferscheine", "ELSID=" & UtilInt.NZ(DatRow.Item("ELSID")) & " AND ProgId='" & Replace(GetProgId(), "'", "''") & "'")
                        updt.AddFeldWithValue("StatusNr", UtilInt.NZ(DatRow.Item("StatusNr")))
                        updt.Execute()
                    Next
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Inserts or updates the row keyed by ELSID and LfdNummer, storing the status both as text and
    ''' as its enum number for the MAX roll-up.
    ''' </summary>
    Private Sub StatusSchreiben(ByVal Status As enumPositionStatus, ByVal AnzBestellungen As Integer, ByVal ELSID As Integer, ByVal LfdNummer As Integer)
        Try
            Dim bNichtVorhanden = UtilInt.NumLeer(SqlConnector.DLookUp("ELSID", "Artikel_ELS_Status", "ELSID=" & ELSID & " AND LfdNummer=" & LfdNummer))
            If Not bNichtVorhanden Then
                Dim updt As New SqlShortUpdate("Artikel_ELS_Status", "ELSID=" & ELSID & " AND LfdNummer=" & LfdNummer)
                updt.AddFeldWithValue("Status", Status.ToString)
                updt.AddFeldWithValue("StatusNr", Status)
                updt.AddFeldWithValue("AnzBestellungen", AnzBestellungen)
                updt.Execute()
            Else
                Dim INST As New SqlShortInsert("Artikel_ELS_Status")
                INST.AddFeldWithValue("ELSID", ELSID)
                INST.AddFeldWithValue("LfdNummer", LfdNummer)
                INST.AddFeldWithValue("Status", Status.ToString)
                INST.AddFeldWithValue("StatusNr", Status)
                INST.AddFeldWithValue("AnzBestellungen", AnzBestellungen)
                INST.Execute()
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Stores the chosen order position on the detail row. Nothing happens when either key counts
    ''' as empty to UtilInt.NumLeer.
    ''' </summary>
    Private Sub ArtikelELSDeitailSchreiben(ByVal ELSID As Integer, ByVal LfdNummer As Integer, ByVal BestVorgangNR As Integer, ByVal BestLfdNr As Integer)
        Try
            If UtilInt.NumLeer(ELSID) OrElse UtilInt.NumLeer(LfdNummer) Then Exit Sub
            Dim updt As New SqlShortUpdate("Artikel_ELS_Detail", "ELSID=" & ELSID & " AND LfdNummer=" & LfdNummer)
            updt.AddFeldWithValue("BestVorgangNr", BestVorgangNR)
            updt.AddFeldWithValue("BestLfdNr", BestLfdNr)
            updt.Execute()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Rates every unprocessed detail row in the window, writes a status for each row, even
    ''' NichtGefunden, and then rolls the results up per delivery note.
    ''' </summary>
    Sub BestellvorgängeZuordnen()

        Dim Dat As DataTable
        Dim s As String
        Dim AnzBestellungen As Integer
        ' Filter_VerkehrsNr is not applied here; only the pick-up date window and the detail's
        ' verarbeitet=0 flag restrict the rows.
        s = "SELECT Artikel_ELS_Detail.ELSID, Artikel_ELS_Detail.LfdNummer, Artikel_ELS_Kopf.AbholDatum, Artikel_ELS_Detail.EAN,Artikel_ELS_Detail.Menge, Artikel_ELS_Detail.VerkehrsNr_Absender, Artikel_ELS_Detail.ArtikelIdent,Artikel_ELS_Detail.BestVorgangNR,Artikel_ELS_Detail.BestLfdNr,Artikel_ELS_Detail.ReferenzNummer FROM Artikel_ELS_Kopf Inner Join Artikel_ELS_Detail ON(Artikel_ELS_Kopf.ELSID = Artikel_ELS_Detail.ELSID) WHERE AbholDatum>='" & UtilDate.DateToSQLFormat(VonDatum) & "' AND AbholDatum<='" & UtilDate.DateToSQLFormat(BisDatum) & "' AND Artikel_ELS_Detail.verarbeitet=0"
        Dat = SqlConnector.GetData(s, False)

        Dim ArtikelInBestellung As Boolean = False
        Dim Status As enumPositionStatus = enumPositionStatus.NichtGefunden
        For Each DatRow As DataRow In Dat.Rows
            ' Match flag and status are reset per row so one position's result cannot leak into
            ' the next.
            ArtikelInBestellung = False

            Status = enumPositionStatus.NichtGefunden

            '301125 Information in Kopf werden nicht mehr geprüft, da der Vorgang vorhanden und die Zuordnung somit als OK gilt
            '   Standardzuweisung korrigiert
            If UtilInt.NZ(UtilInt.NZ(DatRow.Item("BestVorgangNr"))) > 0 Then
                If BestellVorgangVorhanden(UtilInt.NZ(DatRow.Item("BestVorgangNr")), UtilInt.NZ(DatRow.Item("BestLfdNr")), UtilInt.NZ(DatRow.Item("ArtikelIdent")), UtilDouble.NZ(DatRow.Item("Menge"))) Then
                    AnzBestellungen = 1
                    Status = enumPositionStatus.OK
                    ArtikelInBestellung = True
                End If

                If Not ArtikelInBestellung Then
                    ' Supplier number comes from the Adressen entry whose VerkehrsNr equals the
                    ' sender's, with quotes doubled. It is 0 when none is found.
                    Dim Lieferant = UtilInt.NZ(SqlConnector.DLookUp("Nummer", "Adressen", "VerkehrsNr='" & Replace(Convert.ToString(DatRow.Item("VerkehrsNr_Absender")), "'", "''") & "'"), 0)
                    ArtikelInBestellung = BestellTeilVorgangVorhanden(UtilInt.NZ(DatRow.Item("ELSID")), UtilInt.NZ(DatRow.Item("LfdNummer")), DatRow.Item("BestVorgangNr"), DatRow.Item("ArtikelIdent"), DatRow.Item("Menge"), Lieferant, Status)
                    ' Set to 1 whether or not the partial lookup succeeded.
                    AnzBestellungen = 1
                End If
            End If

            ' Also reached when the row has no stored order number, so the article-wide search is
            ' always the last resort.
            If Not ArtikelInBestellung Then
                Dim Lieferant = UtilInt.NZ(SqlConnector.DLookUp("Nummer", "Adressen", "VerkehrsNr='" & Replace(Convert.ToString(DatRow.Item("VerkehrsNr_Absender")), "'", "''") & "'"), 0)
                ArtikelInBestellung = BestellungOhneInfos(UtilInt.NZ(DatRow.Item("ELSID")), UtilInt.NZ(DatRow.Item("LfdNummer")), UtilInt.NZ(DatRow.Item("ArtikelIdent")), UtilDouble.NZ(DatRow.Item("Menge")), UtilInt.NZ(Lieferant), Status, AnzBestellungen)
            End If
            ' Writes the status, so Artikel_ELS_Status gets a row for every processed position.
            StatusSchreiben(Status, AnzBestellungen, DatRow.Item("ELSID"), DatRow.Item("LfdNummer"))
        Next
        ' Runs after all rows so each delivery note's maximum reflects every position just rated.
        PositionsStatusInLieferscheinSchreiben()



    End Sub


    ''' <summary>
    ''' The default window covers the two days before the current moment up to now.
    ''' </summary>
    Sub New()
        ProgID = GetProgId()
        VonDatum = Now.AddDays(-2)
        BisDatum = Now
    End Sub
End Class
