' Loads per-order transaction statistics from the stored procedure AB_StatistikDaten and sorts
' each result row, by its Art code, into one of eight keyed collections, keeping a count and a sum
' for each. Callers first run DatenErmitteln, then walk each collection with its MoveFirst, EOF,
' GetCur and MoveNext methods and read the totals through the read-only properties. The
' collections, their cursor positions and the per-order status cache are shared between the loader
' and the readers, so every read reflects only the last DatenErmitteln run. Option Compare Text
' makes the code's string comparisons case-insensitive, including the Art codes and the "n.def."
' marker.
Option Compare Text
Imports Quatero.Basis.Datenbank.SqlConnect
Imports Quatero.Terminplaner.Allgemein.clsTermin
Imports Quatero.Basis.Datentypen
Imports System.Collections.ObjectModel
Imports Quatero.Basis.Datentypen.CTypeDB
Imports System.Data.SqlClient
Imports Quatero.Basis.Datenbank
Imports Quatero.Debitoren.Allgemein
Public Class clsAuftragStatistikDaten
    ''' <summary>
    ''' Holds an order number, status, sub key, print date and NACHTRKZ value with its use flag; the
    ''' constructor copies its six arguments into the properties in that order.
    ''' </summary>
    Public Class clsVorgang
        Public Property AuftragNr As String
        Public Property AuftragStatus As Integer
        Public Property SonstKey As String
        Public Property Druckdatum As DateTime
        Public Property NACHTRKZ As String = ""
        Public Property UseNACHTRKZ As Boolean

        Public Sub New(AAuftragNr As String, Status As Integer, ASonstKey As String, ADruckDatum As DateTime, _NACHTRKZ As String, _UseNACHTRKZ As Boolean)
            AuftragNr = AAuftragNr
            AuftragStatus = Status
            SonstKey = ASonstKey
            Druckdatum = ADruckDatum
            NACHTRKZ = _NACHTRKZ
            UseNACHTRKZ = _UseNACHTRKZ
        End Sub
    End Class

    ''' <summary>
    ''' Sums and counts per transaction type; DatenErmitteln sets them to 0 before reading and adds
    ''' to them only for rows that pass its status filter.
    ''' </summary>
    Private dblSumBlankett As Double
    Private dblSumAngebot As Double
    Private dblSumMaterialbedarf As Double
    Private dblSumAuftrag As Double
    Private dblSumABRech As Double
    Private dblSumSchlußrechnung As Double
    Private dblSumGutschrift As Double
    Private dblSumLieferscheine As Double
    Private lngAnzahlBlankett As Integer
    Private lngAnzahlAngebot As Integer
    Private lngAnzahlMaterialbedarf As Integer
    Private lngAnzahlAuftrag As Integer
    Private lngAnzahlABRech As Integer
    Private lngAnzahlSchlußrechnung As Integer
    Private lngAnzahlGutschrift As Integer
    Private lngAnzahlLieferscheine As Integer

    ''' <summary>
    ''' One-based cursor positions into the matching collections; a position of 0 means MoveFirst
    ''' has not yet been called for that type.
    ''' </summary>
    Private intPosBlankett As Integer
    Private intPosAngebot As Integer
    Private intPosMaterialbedarf As Integer
    Private intPosAuftrag As Integer
    Private intPosABRech As Integer
    Private intPosSchlußrechnung As Integer
    Private intPosGutschrift As Integer
    Private intPosLieferschein As Integer

    ''' <summary>
    ''' Each entry is itself a Collection of named fields for one transaction row, added under a
    ''' string key built from the order number and the transaction number.
    ''' </summary>
    Private objColBlankett As New Collection
    Private objColAngebot As New Collection
    Private objColMaterialbedarf As New Collection
    Private objColAuftrag As New Collection
    Private objColABRech As New Collection
    Private objColSchlußRech As New Collection
    Private objColGutschrift As New Collection
    Private objColLieferschein As New Collection

    ''' <summary>
    ''' Cache of transaction kinds per order under the key "K" &amp; AuftragNr; it is created on
    ''' first use and DatenErmitteln does not clear it.
    ''' </summary>
    Private objColAuftragVorgangArten As Collection
    ''' <summary>
    ''' Current order status per "K" &amp; AuftragNr, refilled by each DatenErmitteln run.
    ''' </summary>
    Private objColAuftragStatus As New Collection

    ''' <summary>
    ''' The Summe and Anzahl properties only return the fields filled by DatenErmitteln; some Anzahl
    ''' properties widen the Integer counter to Double or Long.
    ''' </summary>
    Public ReadOnly Property SummeBlankette As Double
        Get
            Return dblSumBlankett
        End Get
    End Property

    Public ReadOnly Property AnzahlBlankette As Integer
        Get
            Return lngAnzahlBlankett
        End Get
    End Property


    Public ReadOnly Property SummeAngebote As Double
        Get
            Return dblSumAngebot
        End Get
    End Property

    Public ReadOnly Property AnzahlAngebote As Integer
        Get
            Return lngAnzahlAngebot
        End Get
    End Property

    Public ReadOnly Property SummeMaterialbedarf As Double
        Get
            Return dblSumMaterialbedarf
        End Get
    End Property

    Public ReadOnly Property AnzahlMaterialbedarf As Double
        Get
            Return lngAnzahlMaterialbedarf
        End Get
    End Property

    Public ReadOnly Property SummeAufträge As Double
        Get
            Return dblSumAuftrag
        End Get
    End Property

    Public ReadOnly Property AnzahlAufträge As Double
        Get
            Return lngAnzahlAuftrag
        End Get
    End Property

    Public ReadOnly Property SummeLieferscheine As Double
        Get
            Return dblSumLieferscheine
        End Get
    End Property

    Public ReadOnly Property AnzahlLieferscheine As Long
        Get
            Return lngAnzahlLieferscheine
        End Get
    End Property

    Public ReadOnly Property SummeABRechnungen As Double
        Get
            Return dblSumABRech
        End Get
    End Property

    Public ReadOnly Property AnzahlABRechnungen As Double
        Get
            Return lngAnzahlABRech
        End Get
    End Property


    Public ReadOnly Property SummeSchlußrechnungen As Double
        Get
            Return dblSumSchlußrechnung
        End Get
    End Property

    Public ReadOnly Property AnzahlSchlußrechnungen As Double
        Get
            Return lngAnzahlSchlußrechnung
        End Get
    End Property

    Public ReadOnly Property SummeGutschriften As Double
        Get
            Return dblSumGutschrift
        End Get
    End Property

    Public ReadOnly Property AnzahlGutschriften As Double
        Get
            Return lngAnzahlGutschrift
        End Get
    End Property


    ''' <summary>
    ''' Returns False on an empty collection and leaves the position unchanged; otherwise it sets
    ''' the position to the first element, because the VB Collection is indexed from 1.
    ''' </summary>
    Public Function MoveFirstBlankett() As Boolean
        If objColBlankett.Count = 0 Then
            Return False
        Else
            intPosBlankett = 1
            Return True
        End If
    End Function

    ''' <summary>
    ''' Does not check bounds; callers test EOFBlankett after each step.
    ''' </summary>
    Public Sub MoveNextBlankett()
        intPosBlankett = intPosBlankett + 1
    End Sub

    ''' <summary>
    ''' True once the position has passed the last element; for example, with 3 entries it turns
    ''' True when the position reaches 4.
    ''' </summary>
    Public Function EOFBlankett() As Boolean
        EOFBlankett = intPosBlankett > objColBlankett.Count
    End Function

    ''' <summary>
    ''' Returns Nothing after the end. Before the first MoveFirstBlankett the position is 0, so
    ''' indexing the collection would fail; MoveFirstBlankett must come first after each
    ''' DatenErmitteln.
    ''' </summary>
    Public Function GetCurBlankettDetails() As Collection
        If EOFBlankett() Then
            GetCurBlankettDetails = Nothing
        Else
            GetCurBlankettDetails = objColBlankett(intPosBlankett)
        End If
    End Function

    ''' <summary>
    ''' Delegates to FindInCollection with the offer number as the sub key.
    ''' </summary>
    Public Function GetBlankettDetails(ByVal AuftragNr As String, AngebotNr As String, ByVal objCol As Collection) As Boolean
        Return FindInCollection(AuftragNr, AngebotNr, objColBlankett, objCol)
    End Function

    ''' <summary>
    ''' Same cursor pattern as the Blankett methods, over the offer collection.
    ''' </summary>
    Public Function MoveFirstAngebot() As Boolean
        If objColAngebot.Count = 0 Then
            Return False
        Else
            intPosAngebot = 1
            Return True
        End If
    End Function

    Public Sub MoveNextAngebot()
        intPosAngebot = intPosAngebot + 1
    End Sub

    Public Function EOFAngebot() As Boolean
        EOFAngebot = intPosAngebot > objColAngebot.Count
    End Function

    Public Function GetCurAngebotDetails() As Collection
        If EOFAngebot() Then
            GetCurAngebotDetails = Nothing
        Else
            GetCurAngebotDetails = objColAngebot(intPosAngebot)
        End If
    End Function

    Public Function GetAngebotDetails(ByVal AuftragNr As String, AngebotNr As String, ByVal objCol As Collection) As Boolean
        Return FindInCollection(AuftragNr, AngebotNr, objColAngebot, objCol)
    End Function

    Public Function MoveFirstMaterialbedarf() As Boolean
        If objColMaterialbedarf.Count = 0 Then
            Return False
        Else
            intPosMaterialbedarf = 1
            Return True
        End If
    End Function

    Public Sub MoveNextMaterialbedarf()
        intPosMaterialbedarf = intPosMaterialbedarf + 1
    End Sub

    Public Function EOFMaterialbedarf() As Boolean
        EOFMaterialbedarf = intPosMaterialbedarf > objColMaterialbedarf.Count
    End Function

    Public Function GetCurMaterialbedarfDetails() As Collection
        If EOFMaterialbedarf() Then
            GetCurMaterialbedarfDetails = Nothing
        Else
            GetCurMaterialbedarfDetails = objColMaterialbedarf(intPosMaterialbedarf)
        End If
    End Function

    ''' <summary>
    ''' Passes the order number as both key parts, so the lookup key becomes "A" &amp; AuftragNr
    ''' &amp; "-S" &amp; AuftragNr.
    ''' </summary>
    Public Function GetMaterialbedarfDetails(ByVal AuftragNr As String, ByVal objCol As Collection) As Boolean
        Return FindInCollection(AuftragNr, AuftragNr, objColMaterialbedarf, objCol)
    End Function

    Public Function MoveFirstAuftrag() As Boolean
        If objColAuftrag.Count = 0 Then
            Return False
        Else
            intPosAuftrag = 1
            Return True
        End If
    End Function

    Public Sub MoveNextAuftrag()
        intPosAuftrag = intPosAuftrag + 1
    End Sub

    Public Function EOFAuftrag() As Boolean
        EOFAuftrag = intPosAuftrag > objColAuftrag.Count
    End Function

    Public Function GetCurAuftragDetails() As Collection
        If EOFAuftrag() Then
            GetCurAuftragDetails = Nothing
        Else
            GetCurAuftragDetails = objColAuftrag(intPosAuftrag)
        End If
    End Function

    ''' <summary>
    ''' Like GetMaterialbedarfDetails, the order number fills both key parts.
    ''' </summary>
    Public Function GetAuftragDetails(ByVal AuftragNr As String, ByVal objCol As Collection) As Boolean
        Return FindInCollection(AuftragNr, AuftragNr, objColAuftrag, objCol)
    End Function

    Public Function MoveFirstSchlußrechnung() As Boolean
        If objColSchlußRech.Count = 0 Then
            Return False
        Else
            intPosSchlußrechnung = 1
            Return True
        End If
    End Function

    Public Sub MoveNextSchlußrechnung()
        intPosSchlußrechnung = intPosSchlußrechnung + 1
    End Sub

    Public Function EOFSchlußrechnung() As Boolean
        EOFSchlußrechnung = intPosSchlußrechnung > objColSchlußRech.Count
    End Function

    Public Function GetCurSchlußrechnungDetails() As Collection
        If EOFSchlußrechnung() Then
            GetCurSchlußrechnungDetails = Nothing
        Else
            GetCurSchlußrechnungDetails = objColSchlußRech(intPosSchlußrechnung)
        End If
    End Function

    ''' <summary>
    ''' The invoice number is the sub key; the same holds for the AB, delivery-note and credit-note
    ''' lookups below.
    ''' </summary>
    Public Function GetSchlußrechnungDetails(ByVal AuftragNr As String, ByVal RechnungNr As String, ByVal objCol As Collection) As Boolean
        Return FindInCollection(AuftragNr, RechnungNr, objColSchlußRech, objCol)
    End Function

    Public Function MoveFirstABRechnung() As Boolean
        If objColABRech.Count = 0 Then
            Return False
        Else
            intPosABRech = 1
            Return True
        End If
    End Function

    Public Sub MoveNextABRechnung()
        intPosABRech = intPosABRech + 1
    End Sub

    Public Function EOFABRechnung() As Boolean
        EOFABRechnung = intPosABRech > objColABRech.Count
    End Function

    Public Function GetCurABRechnungDetails() As Collection
        If EOFABRechnung() Then
            GetCurABRechnungDetails = Nothing
        Else
            GetCurABRechnungDetails = objColABRech(intPosABRech)
        End If
    End Function

    Public Function GetABRechnungDetails(ByVal AuftragNr As String, ByVal RechnungNr As String, ByVal objCol As Collection) As Boolean
        Return FindInCollection(AuftragNr, RechnungNr, objColABRech, objCol)
    End Function

    Public Function MoveFirstLieferschein() As Boolean
        If objColLieferschein.Count = 0 Then
            Return False
        Else
            intPosLieferschein = 1
            Return True
        End If
    End Function

    Public Sub MoveNextLieferschein()
        intPosLieferschein = intPosLieferschein + 1
    End Sub

    Public Function EOFLieferschein() As Boolean
        EOFLieferschein = intPosLieferschein > objColLieferschein.Count
    End Function

    Public Function GetCurLieferscheinDetails() As Collection
        If EOFLieferschein() Then
            GetCurLieferscheinDetails = Nothing
        Else
            GetCurLieferscheinDetails = objColLieferschein(intPosLieferschein)
        End If
    End Function

    Public Function GetLieferscheinDetails(ByVal AuftragNr As String, ByVal LieferscheinNr As String, ByVal objCol As Collection) As Boolean
        Return FindInCollection(AuftragNr, LieferscheinNr, objColLieferschein, objCol)
    End Function

    Public Function MoveFirstGutschrift() As Boolean
        If objColGutschrift.Count = 0 Then
            Return False
        Else
            intPosGutschrift = 1
            Return True
        End If
    End Function

    Public Sub MoveNextGutschrift()
        intPosGutschrift = intPosGutschrift + 1
    End Sub

    Public Function EOFGutschrift() As Boolean
        EOFGutschrift = intPosGutschrift > objColGutschrift.Count
    End Function

    Public Function GetCurGutschriftDetails() As Collection
        If EOFGutschrift() Then
            GetCurGutschriftDetails = Nothing
        Else
            GetCurGutschriftDetails = objColGutschrift(intPosGutschrift)
        End If
    End Function

    Public Function GetGutschriftDetails(ByVal AuftragNr As String, ByVal GutschriftNr As String, ByVal objCol As Collection) As Boolean
        Return FindInCollection(AuftragNr, GutschriftNr, objColGutschrift, objCol)
    End Function

    ''' <summary>
    ''' Returns the order's transaction kinds from the cache, or on a cache miss loads them once
    ''' through GetVorhandeneVorgangsarten, copies them into a typed collection and caches that
    ''' under "K" &amp; AuftragNr.
    ''' </summary>
    Public Function VorhandeneVorgangsarten(AuftragNr As String) As Collection(Of clsProjektauftragVorgangsart)
        Dim col As Collection(Of clsProjektauftragVorgangsart)
        Dim cmd As New System.Data.SqlClient.SqlCommand, colArt As Collection, i As clsProjektauftragVorgangsart

        If objColAuftragVorgangArten Is Nothing Then
            objColAuftragVorgangArten = New Collection()
        End If
        ' A missing key makes the indexer raise an error; Resume Next turns that into a nonzero
        ' Err.Number, which the next check treats as a cache miss.
        On Error Resume Next
        col = objColAuftragVorgangArten("K" & AuftragNr)
        If Err.Number Then
            colArt = evrovanProjektauftrag.GetVorhandeneVorgangsarten(SqlConnect.GetSqlCon(), AuftragNr, False)
            col = New Collection(Of clsProjektauftragVorgangsart)
            For Each i In colArt
                col.Add(i)
            Next
            objColAuftragVorgangArten.Add(col, "K" & AuftragNr)
        End If

        Return col
    End Function
    ''' <summary>
    ''' Returns the status recorded for the order during the last DatenErmitteln run, or -1 if that
    ''' run saw no row for the order. The status is stored before the type filter, so orders whose
    ''' rows were filtered out still have one.
    ''' </summary>
    Public Function Auftrag_AktuellerStatus(AuftragNr As String) As Integer
        If objColAuftragStatus.Contains("K" & AuftragNr) Then
            Return objColAuftragStatus("K" & AuftragNr)
        Else
            Return -1
        End If
    End Function
    ''' <summary>
    ''' Runs the statistics query and rebuilds all collections, counts, sums and the status cache.
    ''' When AlleStatusAnzeigen is False, a row is kept only when its order's current status equals
    ''' the code tied to its Art.
    ''' </summary>
    Public Sub DatenErmitteln(ByVal AuftragNr As String, ByVal VonDatum As Date, ByVal BisDatum As Date, KundenNummer As Integer, JoinMitKIS_TempTabelle As Boolean, Optional WarteFensterAnzeigen As Boolean = False, Optional ByVal AlleStatusAnzeigen As Boolean = True)
        Dim cmd As New SqlCommand(), rs As SqlDataReader, objMyVorgang As Collection
        Dim VonDatumTemp As Date, BisDatumTemp As Date, strSonstKey As String, AktStatus As Integer, sqlConn As New SqlConnector
        Dim objAngebot As clsAngebotModel = Nothing, objVirtlAGPos As clsPositionCollection
        Dim objFirty As clsProjektauftrag = Nothing
        ' Fresh collections discard the previous run's entries, but the cursor positions keep
        ' their old values, so callers must call MoveFirst again.
        objColBlankett = New Collection()
        objColAngebot = New Collection()
        objColMaterialbedarf = New Collection()
        objColAuftrag = New Collection()
        objColABRech = New Collection()
        objColSchlußRech = New Collection()
        objColGutschrift = New Collection()
        objColLieferschein = New Collection()


        VonDatumTemp = VonDatum
        ' Moves the end date to the last second of that day so the whole day is included; a
        ' BisDatum at midnight of day D becomes 23:59:59 on day D, and 10:00 on day D becomes
        ' 09:59:59 on day D+1.
        BisDatumTemp = DateAdd("s", -1, DateAdd("d", 1, BisDatum))

        cmd.Connection = GetSqlConNeu()

        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "AB_StatistikDaten"

        With cmd.Parameters
            .Add("@AuftragNr", SqlDbType.VarChar, 10)
            .Add("@KundenNummer", SqlDbType.Int)
            .Add("@VonDatum", SqlDbType.DateTime)
            .Add("@BisDatum", SqlDbType.DateTime)
            .Add("@NurGedruckte", SqlDbType.Bit)
            .Add("@JoinMitKISTempTabelle", SqlDbType.VarChar, 100)
            .Item("@AuftragNr").Value = AuftragNr
            .Item("@KundenNummer").Value = KundenNummer
            .Item("@VonDatum").Value = VonDatumTemp
            .Item("@BisDatum").Value = BisDatumTemp
            ' Printed and unprinted transactions are both requested here.
            .Item("@NurGedruckte").Value = 0
            ' When the join is requested, the computer id from SqlConnector is passed; otherwise
            ' the parameter is an empty string.
            If JoinMitKIS_TempTabelle Then
                .Item("@JoinMitKISTempTabelle").Value = sqlConn.GetSqlComputerId
            Else
                .Item("@JoinMitKISTempTabelle").Value = ""
            End If

        End With

        dblSumBlankett = 0
        dblSumAngebot = 0
        dblSumAuftrag = 0
        dblSumABRech = 0
        dblSumMaterialbedarf = 0
        dblSumSchlußrechnung = 0
        dblSumGutschrift = 0
        dblSumLieferscheine = 0
        lngAnzahlBlankett = 0
        lngAnzahlAngebot = 0
        lngAnzahlMaterialbedarf = 0
        lngAnzahlAuftrag = 0
        lngAnzahlABRech = 0
        lngAnzahlSchlußrechnung = 0
        lngAnzahlGutschrift = 0
        lngAnzahlLieferscheine = 0

        ' Any error inside the read loop jumps to L3, which resumes at L1, so a failing row is
        ' abandoned and reading continues with the next row.
        On Error GoTo L3
        objColAuftragStatus.Clear()
        rs = cmd.ExecuteReader()
        Do While rs.Read
            objMyVorgang = New Collection()


            ' Only offer rows with a defined NACHTRKZ take their amount from the project order.
            ' Every other row uses the query's Betrag, clears the sub key and drops the cached
            ' project order.
            If rs("NACHTRKZ") = "n.def." OrElse rs("Art") <> "AG" Then
                objMyVorgang.Add(False, "UseNACHTRKZ")
                strSonstKey = ""
                objFirty = Nothing
                objMyVorgang.Add(rs("Betrag").ToString, "Betrag")
            Else
                objMyVorgang.Add(True, "UseNACHTRKZ")
                strSonstKey = rs("NACHTRKZ")
                ' Reuses the loaded project order while consecutive offer rows belong to the same
                ' order number; a new order number, or an intervening non-offer row, causes a
                ' reload.
                If objFirty Is Nothing OrElse objFirty.AuftragNr <> rs("AuftragNr") Then
                    objFirty = New clsProjektauftrag(rs("Auftragnr"), False)
                    objFirty.MehrereAngeboteMöglich = True
                End If
                objAngebot = objFirty.GetAngebot(strSonstKey)

                ' Prefers the offer's stored net amount; if that is 0, it uses the grand total of
                ' the offer-status positions for that sub key instead.
                If objAngebot.Row.BetragNetto <> 0 Then
                    objMyVorgang.Add(objAngebot.Row.BetragNetto.ToString, "Betrag")
                Else
                    objVirtlAGPos = objFirty.PositionenZuStatus(evrovanProjektauftrag.TypAuftragStatus.StatusAngebot, strSonstKey, False)
                    objMyVorgang.Add(objVirtlAGPos.Gesamtkalkulation.GP, "Betrag")
                    Debug.Print(objVirtlAGPos.Gesamtkalkulation.GP)
                End If

                objAngebot = Nothing
            End If

            objMyVorgang.Add(rs("Nummer").ToString, "Nr")
            objMyVorgang.Add(rs("AuftragNr"), "AuftragNr")

            ' Looks up the order's current status with one query per row; single quotes in the
            ' order number are doubled so they stay inside the SQL string literal.
            AktStatus = UtilInt.NZ(SqlConnect.DLookUp("Status", "Auftrag", "AuftragNr='" & Replace(rs("AuftragNr").ToString, "'", "''") & "'"))

            ' Several rows can share one order, so only the first status seen is stored; without
            ' the Contains check the second Add would raise a duplicate-key error and abandon the
            ' row.
            If Not objColAuftragStatus.Contains("K" & rs("AuftragNr")) Then
                objColAuftragStatus.Add(AktStatus, "K" & rs("AuftragNr"))
            End If


            objMyVorgang.Add(UtilDouble.NZ(rs("ZahlBetrag")), "Zahlbetrag")
            objMyVorgang.Add(UtilDate.NZ(rs("ZahlDatum")), "Zahldatum")
            objMyVorgang.Add(UtilDate.NZ(rs("Datum")), "VorgangDatum")
            objMyVorgang.Add(CInt(rs("Gedruckt")), "Gedruckt")
            objMyVorgang.Add(CStr(rs("NACHTRKZ")), "NACHTRKZ")
            objMyVorgang.Add(rs("PROJEKTBEZ").ToString, "Bez")
            Select Case rs("Art")
                Case "BL"
                    ' IsAktStatus records whether the order currently has this type's status code
                    ' (10 here), even when all statuses are shown.
                    If AlleStatusAnzeigen Or AktStatus = 10 Then
                        objMyVorgang.Add(AktStatus = 10, "IsAktStatus")
                        objMyVorgang.Add(AktStatus, "AktStatus")

                        ' A duplicate key makes Add raise an error before the count and sum lines,
                        ' so the error handler skips that row entirely and the totals stay
                        ' unchanged.
                        objColBlankett.Add(objMyVorgang, "K" & rs("AuftragNr") & "-S" & rs("Nummer").ToString)
                        lngAnzahlBlankett += 1
                        dblSumBlankett += UtilDouble.NZ(rs("Betrag"))
                    End If
                Case "MB"
                    If AlleStatusAnzeigen Or AktStatus = 30 Then
                        objMyVorgang.Add(AktStatus = 30, "IsAktStatus")
                        objMyVorgang.Add(AktStatus, "AktStatus")
                        objColMaterialbedarf.Add(objMyVorgang, "K" & rs("AuftragNr") & "-S" & rs("Nummer").ToString)
                        lngAnzahlMaterialbedarf += 1
                        dblSumMaterialbedarf += UtilDouble.NZ(rs("Betrag"), 0)
                    End If
                Case "AG"
                    If AlleStatusAnzeigen Or AktStatus = 20 Then
                        objMyVorgang.Add(AktStatus = 20, "IsAktStatus")
                        objMyVorgang.Add(AktStatus, "AktStatus")
                        ' The key also ends with the sub key, so offers with the same number but
                        ' different NACHTRKZ values can coexist; offers without one get a key
                        ' ending in "-".
                        objColAngebot.Add(objMyVorgang, "K" & rs("AuftragNr") & "-S" & rs("Nummer").ToString & "-" & strSonstKey)
                        lngAnzahlAngebot += 1
                        ' objFirty is set only when this row took the NACHTRKZ branch, so the sum
                        ' then adds the offer's net amount. That amount is 0 for an offer whose
                        ' stored Betrag came from the position total; other offers add the query's
                        ' Betrag.
                        If objFirty IsNot Nothing Then
                            dblSumAngebot += UtilDouble.NZ(objFirty.GetAngebot(strSonstKey).Row.BetragNetto, 0)
                        Else
                            dblSumAngebot += UtilDouble.NZ(rs("Betrag"), 0)
                        End If

                    End If
                Case "GS"
                    If AlleStatusAnzeigen Or AktStatus = 80 Then
                        objMyVorgang.Add(AktStatus = 80, "IsAktStatus")
                        objMyVorgang.Add(AktStatus, "AktStatus")
                        ' Credit notes, AB invoices, final invoices and delivery notes use the "A"
                        ' prefix in their keys, while Blankett, material, offer and order entries
                        ' use "K".
                        objColGutschrift.Add(objMyVorgang, "A" & rs("AuftragNr") & "-S" & rs("Nummer"))
                        lngAnzahlGutschrift += 1
                        dblSumGutschrift += UtilDouble.NZ(rs("Betrag"), 0)
                    End If
                Case "AB"
                    If AlleStatusAnzeigen Or AktStatus = 60 Then
                        objMyVorgang.Add(AktStatus = 60, "IsAktStatus")
                        objMyVorgang.Add(AktStatus, "AktStatus")
                        objColABRech.Add(objMyVorgang, "A" & rs("AuftragNr") & "-S" & rs("Nummer"))
                        lngAnzahlABRech += 1
                        dblSumABRech += UtilDouble.NZ(rs("Betrag"), 0)
                    End If
                Case "AU"
                    If AlleStatusAnzeigen Or AktStatus = 40 Then
                        objMyVorgang.Add(AktStatus = 40, "IsAktStatus")
                        objMyVorgang.Add(AktStatus, "AktStatus")
                        objColAuftrag.Add(objMyVorgang, "K" & rs("AuftragNr") & "-S" & rs("Nummer"))
                        lngAnzahlAuftrag += 1
                        dblSumAuftrag += UtilDouble.NZ(rs("Betrag"), 0)
                    End If
                Case "SR"
                    If AlleStatusAnzeigen Or AktStatus = 70 Then
                        objMyVorgang.Add(AktStatus = 70, "IsAktStatus")
                        objMyVorgang.Add(AktStatus, "AktStatus")
                        objColSchlußRech.Add(objMyVorgang, "A" & rs("AuftragNr") & "-S" & rs("Nummer").ToString)
                        lngAnzahlSchlußrechnung += 1
                        dblSumSchlußrechnung += UtilDouble.NZ(rs("Betrag"), 0)
                    End If
                Case "LS"
                    If AlleStatusAnzeigen Or AktStatus = 50 Then
                        objMyVorgang.Add(AktStatus = 50, "IsAktStatus")
                        objMyVorgang.Add(AktStatus, "AktStatus")
                        objColLieferschein.Add(objMyVorgang, "A" & rs("AuftragNr") & "-S" & rs("Nummer").ToString)
                        lngAnzahlLieferscheine += 1
                        dblSumLieferscheine += UtilDouble.NZ(rs("Betrag"), 0)

                    End If
                ' A row with an unrecognised Art shows a message box and is neither stored nor
                ' counted.
                Case Else
                    MsgBox("Unbekannte Art")
            End Select
L1:
        Loop
        ' Leaves before the error label so a normal end of the reader does not run the handler.
        Exit Sub
L3:
        ' Resume clears the error state and continues at the Loop line, so the next Read follows.
        Resume L1


    End Sub
    ''' <summary>
    ''' Returns True when the search collection holds an entry under "A" &amp; AuftragNr &amp; "-S"
    ''' &amp; SubKey, the key form built for credit notes, AB invoices, final invoices and delivery
    ''' notes. A missing key raises an error, which the handler turns into False.
    ''' </summary>
    Private Function FindInCollection(AuftragNr As String, SubKey As String, ByVal objSearchInCol As Collection, ByVal objResultCol As Collection) As Boolean
        On Error GoTo L1
        objResultCol = objSearchInCol("A" & AuftragNr & "-S" & SubKey)
        FindInCollection = True
L0:
        Exit Function
L1:
        FindInCollection = False
        Resume L0
    End Function
End Class
