' Shared data-access helpers for project orders: they check sheet and position numbering, test
' whether related documents exist, copy default tables into an order and copy a whole order to a
' new number. Most queries are SQL text with each embedded value passed through SqlTextWert inside
' quotes. AB_AuftragKopieren hands the bulk copy to CopyAuftrag, then clears print dates and
' status history and resets KNR9, lock flags and status on the target. IsManuellerSonstKey reads
' the lazily created ProjektVorgaben, and the Exists methods for delivery notes, credit notes and
' partial invoices call it per row. Option Compare Text makes the string comparisons in this code
' case-insensitive.
Option Compare Text
Imports System.Collections.ObjectModel
Imports Quatero.Artikel.Daten
Imports Quatero.Basis
Imports Quatero.Basis.App
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben
Imports Quatero.GOBD.Interfaces
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.ProjektRegieauftrag.Datenzugriff.RegieauftragDaten
Imports Quatero.evrovanDruckengine.Interfaces

Partial Public Class evrovanProjektauftrag

       ''' <summary>
       ''' Verdoppelt Hochkommas, damit ein Wert sicher in einem SQL-Textliteral steht
       ''' </summary>
       Private Shared Function SqlTextWert(ByVal Wert As String) As String
           ' Each single quote is doubled, e.g. a'b becomes a''b; callers still add the
           ' surrounding quotes themselves.
           Return Replace(Wert, "'", "''")
       End Function

       ''' <summary>
       ''' Kopiert den DataTable von der Source Tabelle in die Temp Tabelle
       ''' </summary>
       ''' <param name="objT">DataTable</param>
       Private Shared Sub CopyDataTable(ByVal Con As SqlClient.SqlConnection, ByVal objDTSrc As DataTable, ByVal objT As evrovanProjektauftragTabelle)
           ' Builds an empty temp copy of the real table, then inserts every source row into it
           ' through the insert command prepared by SetInsertCommand.
           Dim Cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
           Dim Ds As DataSet
           Dim DTDest As DataTable
           Dim SrcTab As String = objT.TabellenName

           Cmd.CommandType = CommandType.Text
           Cmd.Connection = Con

           'Temp Tabelle erzeugen
           Cmd.CommandText = "SELECT TOP 1 * INTO " & objT.GetTempName() & " FROM " & objT.TabellenName
           Cmd.ExecuteNonQuery()
           Cmd.CommandText = "DELETE FROM " & objT.GetTempName()
           Cmd.ExecuteNonQuery()
           ' With no source rows only the empty temp table is left behind.
           If objDTSrc.Rows.Count > 0 Then
               ' The empty temp table is read only for its schema; DTDest's column types decide
               ' below how each value is assigned.
               Ds = OpenDataset(Con, ("SELECT * FROM " & objT.GetTempName) & "")
               DTDest = Ds.Tables(0)
               ' The connection is assigned again after SetInsertCommand so the inserts run on
               ' Con.
               SetInsertCommand(Cmd, objT, True, objDTSrc, DTDest)
               Cmd.Connection = Con
               For Each objDR As DataRow In objDTSrc.Rows
                   'Felder kopieren
                   For Each objDC As DataColumn In objDTSrc.Columns
                       ' A column gets a value only if SpalteNichtKopieren does not exclude it for
                       ' this table, objT does not ignore it and a parameter named "@" plus
                       ' ReplacePar of the column exists; otherwise that parameter is left as it
                       ' was.
                       If Not SpalteNichtKopieren(objT.TabellenName, objDC.ColumnName) Then
                           If Not objT.IgnoreFeld(objDC.ColumnName) Then
                               If Cmd.Parameters.Contains("@" & ReplacePar(objDC.ColumnName)) Then
                                   ' Date columns never receive DBNull: a null becomes 1 Jan 1900,
                                   ' anything else is converted with CDate; other types pass
                                   ' through unchanged, DBNull included.
                                   If DTDest.Columns(objDC.ColumnName).DataType Is GetType(Date) Then
                                       If IsDBNull(objDR.Item(objDC.ColumnName)) Then
                                           Cmd.Parameters("@" & ReplacePar(objDC.ColumnName)).Value = #1/1/1900#
                                       Else
                                           Cmd.Parameters("@" & ReplacePar(objDC.ColumnName)).Value = CDate(objDR.Item(objDC.ColumnName))
                                       End If
                                   Else
                                       Cmd.Parameters("@" & ReplacePar(objDC.ColumnName)).Value = objDR.Item(objDC.ColumnName)
                                   End If
                               End If
                           End If
                       End If
                   Next
                   ' One INSERT runs per source row, after all its parameters are set.
                   Cmd.ExecuteNonQuery()
               Next
           End If
       End Sub
	''' <summary>
	''' Runs stored procedure AB_Pos_InitAVIF_Check for one order, document key and status on a
	''' connection from GetSqlConNeu, with the global ProgID and MitUnterPos always False.
	''' </summary>
	Public Shared Sub Init_Position_AVIF_Check(ByVal AuftragNr As String, ByVal SonstKey As String, ByVal AuftragStatus As Integer)
		Dim Cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
		Cmd.Connection = SqlConnect.GetSqlConNeu()
		Cmd.CommandText = "AB_Pos_InitAVIF_Check"
		Cmd.CommandType = CommandType.StoredProcedure
		Cmd.Parameters.Add(New SqlClient.SqlParameter("@ProgID", App.Globals.ProgID))
		Cmd.Parameters.Add(New SqlClient.SqlParameter("@AuftragNr", AuftragNr))
		Cmd.Parameters.Add(New SqlClient.SqlParameter("@SonstKey", SonstKey))
		Cmd.Parameters.Add(New SqlClient.SqlParameter("@AuftragStatus", AuftragStatus))
		Cmd.Parameters.Add(New SqlClient.SqlParameter("@MitUnterPos", False))
		Cmd.ExecuteNonQuery()
	End Sub

       ''' <summary>
       ''' Maps a position type and its flag set to the row kind code listed below; checks run in
       ''' order, so the package flags win over the type. E.g. StatusSchlußRechnung with PaketEnde
       ''' set gives 8, the same type without flags gives 6, and PaketEnde beats PaketAnfang when
       ''' both are set.
       ''' </summary>
       Public Shared Function FormatID(ByVal PosType As Global.Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten, Kennung As evrovanProjektauftrag.TypEvrovanPositionKennung) As Object
           '			Anfang,			Blankett/Regiebericht,					leistung/Material/Summe/Fremdleistung,	Lieferschein,		Abschlag,			Debitor Rechnungen,	Ende
           ': PositionsArt ->	KENNUNG für gewisse Bedeutung) -> clsBaseAuftragPosition.Kennung	'0=Buchungszeile,1=Paketanfang,2=Blankett,3=Leistung,4=Lieferschein,5=Abschlagrechnung,6=endrechnung,7=paketende,8=DebMahnung

           If (Kennung And TypEvrovanPositionKennung.PaketEnde) = TypEvrovanPositionKennung.PaketEnde Then
               ' Only final invoices and dunning lines end with 8; every other package end gives
               ' 7.
               If PosType = evrovanProjektauftrag.StatusSchlußRechnung Or PosType = DebitorenMahnung Then
                   Return 8
               Else
                   Return 7
               End If
           ElseIf (Kennung And TypEvrovanPositionKennung.PaketAnfang) = TypEvrovanPositionKennung.PaketAnfang Then
               Return 1
           ElseIf PosType = evrovanProjektauftrag.StatusBlankett Or PosType = Global.Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Regiebericht_Arbeit Then
               Return 2
           ElseIf PosType = Global.Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Regiebericht_Leistung Or PosType = Global.Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Regiebericht_Material Or _
                  PosType = Global.Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Regiebericht_Summe Or PosType = Global.Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Regiebericht_Fremdleistung Then
               Return 3
           ElseIf PosType = Global.Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.MaterialAnfordern_Stückliste Or PosType = evrovanProjektauftrag.StatusMaterialBedarf Or _
                  PosType = evrovanProjektauftrag.StatusAuftragBestätigung Then
               ' Material requisition, material demand and order confirmation share code 3 with
               ' the report line types above.
               Return 3
           ElseIf PosType = evrovanProjektauftrag.StatusLieferschein Then
               Return 4
           ElseIf PosType = evrovanProjektauftrag.StatusAbschlagRechnung Then
               Return 5
           ElseIf PosType = evrovanProjektauftrag.StatusSchlußRechnung Or PosType = DebitorenMahnung Then
               Return 6
           Else
               ' Any type not matched above, with no package flag, gives 0.
               Return 0
           End If
       End Function

       ''' <summary>
       ''' Prüft ob der Standard REB BlattNrn kompatibel ist
       ''' </summary>
       Public Shared Function AufmassBlattNrEntsprichtREBStandard(ByVal BlattNr As String) As Boolean
           ' BlattNr must not be Nothing. It passes with at most four characters, each a digit or
           ' a space: "12 3" passes, "12345" and "1A" fail, and an empty string passes.
           Dim T As Char
           If BlattNr.Length > 4 Then
               'nicht OK
               Return False
           Else
               For Each T In BlattNr
                   If (T < "0" OrElse T > "9") AndAlso T <> " " Then
                       'nicht OK
                       Return False
                   End If
               Next
               'OK
               Return True
           End If
       End Function
       ''' <summary>
       ''' Checks the sheets chosen in TMPAuftrag_AufmassBlattWahl for this ProgID and order; if
       ''' none are chosen it checks every sheet of the order with an empty KontrolleZuBlattNr.
       ''' Returns False at the first sheet number that fails the standard, and True when no sheets
       ''' are found.
       ''' </summary>
       Public Shared Function AufmassBlattNrEntsprechenREBStandard(ByVal Con As SqlClient.SqlConnection, ByVal ProgID As String, ByVal AuftragNr As String) As Boolean
           Dim Ds As DataSet
           Ds = OpenDataset(Con, "SELECT BlattNr FROM TMPAuftrag_AufmassBlattWahl WHERE ProgID='" & SqlTextWert(ProgID) & "' AND AuftragNr='" & SqlTextWert(AuftragNr) & "' AND gewählt<>0")
           If Ds.Tables(0).Rows.Count = 0 Then
               Ds = OpenDataset(Con, "SELECT BlattNr FROM Auftrag_Aufmaß WHERE Aufmass_AuftragNr='" & SqlTextWert(AuftragNr) & "' AND ISNULL(KontrolleZuBlattNr,'')='' ")
           End If
           For Each dr As DataRow In Ds.Tables(0).Rows
               If Not AufmassBlattNrEntsprichtREBStandard(dr("BlattNr")) Then
                   Return False
               End If
           Next
           Return True
       End Function
       ' Doppelte OZ bei Lieferschein
       Public Shared Function AB_OZEindeutig(ByVal Con As SqlClient.SqlConnection, ByVal AuftragNr As String, ByVal Key2 As String, ByVal AuftragStatus As Integer, ByRef objDoppeltePosCol As ObservableCollection(Of clsBaseProjektRegiePosition)) As Boolean
           Dim Ds As DataSet
           Select Case AuftragStatus
               Case 50 'Lieferschein
                   ' Only the delivery-note query excludes empty OZ in SQL; for the others blank
                   ' OZ values are dropped when the key list is built below.
                   Ds = OpenDataset(Con, "SELECT OZ, COUNT(OZ) AS Anzahl FROM " & AB_GetPositionenSource(AuftragStatus) & " WHERE AuftragNr='" & SqlTextWert(AuftragNr) & "' AND LieferscheinNummer='" & SqlTextWert(Key2) & "' AND OZ<>'' GROUP BY OZ HAVING COUNT(OZ)>1 ORDER BY OZ")
               Case 80 'Gutschrift
                   Ds = OpenDataset(Con, "SELECT OZ, COUNT(OZ) AS Anzahl FROM " & AB_GetPositionenSource(AuftragStatus) & " WHERE AuftragNr='" & SqlTextWert(AuftragNr) & "' AND GutschriftNummer='" & SqlTextWert(Key2) & "' GROUP BY OZ HAVING COUNT(OZ)>1 ORDER BY OZ")
               Case 60 'Rechnung
                   Ds = OpenDataset(Con, "SELECT OZ, COUNT(OZ) AS Anzahl FROM " & AB_GetPositionenSource(AuftragStatus) & " WHERE AuftragNr='" & SqlTextWert(AuftragNr) & "' AND RechnungNummer='" & SqlTextWert(Key2) & "' GROUP BY OZ HAVING COUNT(OZ)>1 ORDER BY OZ")
               Case Else
                   Ds = OpenDataset(Con, "SELECT OZ, COUNT(OZ) AS Anzahl FROM " & AB_GetPositionenSource(AuftragStatus) & " WHERE AuftragNr='" & SqlTextWert(AuftragNr) & "' GROUP BY OZ HAVING COUNT(OZ)>1 ORDER BY OZ")
           End Select
           If Ds.Tables(0).Rows.Count > 0 Then
               Dim VBCol As Collection
               Dim objAuftrag As clsProjektauftrag
               Dim objPosCol As clsPositionCollection
               VBCol = New Collection
               For Each dr As DataRow In Ds.Tables(0).Rows
                   If Trim(dr("OZ").ToString) <> "" Then
                       ' GROUP BY returns each OZ once, and the collection key is "K" plus the
                       ' right-trimmed OZ.
                       VBCol.Add(dr("OZ").ToString(), "K" & RTrim(dr("OZ").ToString))
                   End If
               Next
               objAuftrag = New clsProjektauftrag
               objAuftrag.SetAuftragDaten(AuftragNr, AuftragStatus, Key2)
               ' The order's positions for this status and key are loaded, and every position
               ' whose right-trimmed OZ equals a duplicate value is collected, so each duplicate
               ' lists all its positions.
               objPosCol = objAuftrag.PositionenZuStatus(AuftragStatus, Key2, True)
               objDoppeltePosCol = New ObservableCollection(Of clsBaseProjektRegiePosition)
               For Each OZ As String In VBCol
                   For Each objPos As clsBaseAuftragPosition In CType(objPosCol, clsBasePositionCollection).Items
                       If RTrim(objPos.OZ) = OZ Then
                           objDoppeltePosCol.Add(objPos)
                       End If
                   Next
               Next
               ' If SQL reported duplicates but no loaded position matches them, the result is
               ' still True.
               If objDoppeltePosCol.Count = 0 Then
                   Return True
               Else
                   Return False
               End If
           Else
               Return True
           End If
       End Function
	''' <summary>
	''' The default name starts with "Auftrag_", gets "Abschlag_" for partial invoices, then a
	''' suffix chosen by MwStArt; e.g. a partial invoice with MwStArt 4 reads
	''' "Auftrag_Abschlag_GegenKontoPara13b". MwStArt 1 or any value not listed returns "", as does
	''' a missing default.
	''' </summary>
	Public Shared Function AB_SetGegenkonto(ByVal AuftragStatus As TypAuftragStatus, ByVal MwStArt As Integer) As String
		Dim VorgName As String = "Auftrag_"
		If AuftragStatus = TypAuftragStatus.StatusAbschlagRechnung Then VorgName = VorgName & "Abschlag_"
		Select Case MwStArt
			Case 0 'Inland
				Return VorgabeStr.GetVorgabewert(VorgName & "GegenKontoMitMwst", "")
			Case 2 'EU-Lieferung
				Return VorgabeStr.GetVorgabewert(VorgName & "GegenKontoInclMWSt", "")
			Case 3 'Export
				Return VorgabeStr.GetVorgabewert(VorgName & "GegenKontoOhneMWSt", "")
			Case 4 'Para 13b
				Return VorgabeStr.GetVorgabewert(VorgName & "GegenKontoPara13b", "")
		End Select
		Return ""
	End Function
       ''' <summary>
       ''' Copies the general surcharge groups into the order except numbers 'zu' and 'zz', with a
       ''' null Zuschlag becoming 1 and a null DM/MIN becoming 0. Returns True whenever the insert
       ''' does not throw.
       ''' </summary>
       Public Shared Function ZuschlagGruppenÜbernehmen(ByVal AufNr As String) As Boolean
           Dim Cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
           Cmd.Connection = SqlConnect.GetSqlCon()
           Cmd.CommandType = CommandType.Text
           Cmd.CommandText = "INSERT INTO Auftrag_ZuschlagGruppen(AuftragNr,Nummer,Bezeichnung,Zuschlag,[DM/Min]) SELECT '" & SqlTextWert(AufNr) _
               & "' AS AuftragNr,Nummer,Bezeichnung,ISNULL(Zuschlag,1) AS Zuschlag,ISNULL([DM/MIN],0) AS DMMin FROM ZuschlagGruppen WHERE Nummer<>'zu' AND Nummer<>'zz'"
           Cmd.ExecuteNonQuery()
           Return True
       End Function
       ''' <summary>
       ''' Copies the rounding table into the order, skipping rows whose VonWert and AufWert are
       ''' both null or zero.
       ''' </summary>
       Public Shared Sub RundungsTabelleÜbernehmen(ByVal AuftragNr As String)
           Dim Cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
           Cmd.Connection = SqlConnect.GetSqlCon()
           Cmd.CommandType = CommandType.Text
           Cmd.CommandText = "INSERT INTO Auftrag_RundungsTabelle(AuftragNr,VonWert,AufWert,RundungAuf) SELECT '" & SqlTextWert(AuftragNr) & "' AS AuftragNr,VonWert,AufWert,RundungAuf FROM Rundungstabelle " _
               & "WHERE ISNULL(AufWert,0) <> 0 OR ISNULL(VonWert,0)<>0"
           Cmd.ExecuteNonQuery()
       End Sub
       ''' <summary>
       ''' Created on first read with the connection from GetSqlCon and cached in the shared field;
       ''' assigning Nothing makes the next read build a new instance.
       ''' </summary>
       Public Shared Property ProjektVorgaben() As clsVorgaben
           Get
               If objProjektVorgaben Is Nothing Then
                   objProjektVorgaben = New clsVorgaben(SqlConnect.GetSqlCon)
               End If
               Return objProjektVorgaben
           End Get
           Set(ByVal value As clsVorgaben)
               objProjektVorgaben = value
           End Set
       End Property
       ''' <summary>
       ''' The setting holds prefixes separated by semicolons, and Nr counts as manual when it
       ''' starts with any of them; e.g. setting "M;X" and Nr "m100" gives True, since the
       ''' comparison ignores case. Statuses other than these three leave Txt empty and return
       ''' False.
       ''' </summary>
       Public Shared Function IsManuellerSonstKey(ByVal AuftragStatus As evrovanProjektauftrag.TypAuftragStatus, ByVal Nr As String) As Boolean
           Dim Txt As String = ""
           Select Case AuftragStatus
               Case TypAuftragStatus.StatusAbschlagRechnung
                   Txt = ProjektVorgaben.GetAuftragSetting("ABRechNrManuell")
               Case TypAuftragStatus.StatusLieferschein
                   Txt = ProjektVorgaben.GetAuftragSetting("LSNrManuell")
               Case TypAuftragStatus.StatusGutschrift
                   Txt = ProjektVorgaben.GetAuftragSetting("GutschriftManuell")
           End Select
           Dim Key As String
           ' The loop ends only when CutBeforeChar has used up Txt or a prefix matches.
           Do Until Txt = ""
               Key = UtilString.CutBeforeChar(Txt, ";", "l")
               If Left(Nr, Len(Key)) = Key Then Return True
           Loop
           Return False
       End Function
       ''' <summary>
       ''' Returns whether the order has any delivery notes. NurManuelleNummern is only ever set to
       ''' False here, so a caller wanting to know whether all numbers are manual must pass True in.
       ''' </summary>
       Public Shared Function LieferscheinExists(ByVal AuftragNr As String, Optional ByRef NurManuelleNummern As Boolean = False) As Boolean
           Dim dt As DataTable
           Dim dr As DataRow
           dt = SqlConnect.OpenDataset("SELECT * FROM Auftrag_Lieferschein WHERE Lieferschein_AuftragNr='" & SqlTextWert(AuftragNr) & "'").Tables(0)
           For Each dr In dt.Rows
               If Not IsManuellerSonstKey(TypAuftragStatus.StatusLieferschein, dr("LieferscheinNr")) Then
                   NurManuelleNummern = False
               End If
           Next
           Return (dt.Rows.Count > 0)
       End Function
       ''' <summary>
       ''' An empty AuftragNr makes ''='' true, so the number is searched across all orders; the
       ''' order table is checked first, then the partial invoices.
       ''' </summary>
       Public Shared Function ExistsRechnungsNummer(ByVal AuftragNr As String, ByVal RechnungNr As String) As Boolean
           Dim dt As DataTable
           dt = SqlConnect.OpenDataset("SELECT * FROM Auftrag WHERE (AuftragNr='" & SqlTextWert(AuftragNr) & "' OR ''='" & SqlTextWert(AuftragNr) & "') AND RechnungNr='" & SqlTextWert(RechnungNr) & "'").Tables(0)
           If dt.Rows.Count > 0 Then Return True
           dt = SqlConnect.OpenDataset("SELECT * FROM Auftrag_Rechnungen WHERE (Rechnung_AuftragNr='" & SqlTextWert(AuftragNr) & "' OR ''='" & SqlTextWert(AuftragNr) & "') AND RechnungNr='" & SqlTextWert(RechnungNr) & "'").Tables(0)
           Return (dt.Rows.Count > 0)
       End Function
       Public Shared Function GetByRechnungsNummer(ByVal RechnungNr As String) As List(Of clsProjektauftrag)
           ' Returns every order whose own RechnungNr matches or which has a partial invoice with
           ' that number, each loaded as clsProjektauftrag with False as second argument.
           Dim dt As DataTable = SqlConnect.OpenDataset("SELECT AuftragNr FROM Auftrag WHERE RechnungNr='" & SqlTextWert(RechnungNr) & "' OR EXISTS(SELECT Rechnung_AuftragNr FROM Auftrag_Rechnungen WHERE (Rechnung_AuftragNr=Auftrag.AuftragNr) AND RechnungNr='" & SqlTextWert(RechnungNr) & "')").Tables(0)
           Dim L As New List(Of clsProjektauftrag)
           For Each dr As DataRow In dt.Rows
               L.Add(New clsProjektauftrag(dr("AuftragNr"), False))
           Next
           Return L
       End Function
       Public Shared Function ExistsGutschriftsNummer(ByVal AuftragNr As String, ByVal GutschriftNr As String) As Boolean
           ' As with invoice numbers, an empty AuftragNr searches the credit note number across
           ' all orders.
           Dim Ds As DataSet = SqlConnect.OpenDataset("SELECT * FROM Auftrag_Gutschriften WHERE (Gutschrift_AuftragNr='" & SqlTextWert(AuftragNr) & "' OR ''='" & SqlTextWert(AuftragNr) & "') AND GutschriftNr='" & SqlTextWert(GutschriftNr) & "'")
           Return (Ds.Tables(0).Rows.Count > 0)
       End Function
       Public Shared Function ExistsLieferscheinNummer(ByVal AuftragNr As String, ByVal LieferscheinNr As String) As Boolean
           ' An empty AuftragNr searches the delivery note number across all orders.
           Dim Ds As DataSet = SqlConnect.OpenDataset("SELECT * FROM Auftrag_Lieferschein WHERE (Lieferschein_AuftragNr='" & SqlTextWert(AuftragNr) & "' OR ''='" & SqlTextWert(AuftragNr) & "') AND LieferscheinNr='" & SqlTextWert(LieferscheinNr) & "'")
           Return (Ds.Tables(0).Rows.Count > 0)
       End Function
       ''' <summary>
       ''' Returns whether the order has any credit notes; like LieferscheinExists it can only clear
       ''' NurManuelleNummern, never set it.
       ''' </summary>
       Public Shared Function GutschriftExists(ByVal AuftragNr As String, Optional ByRef NurManuelleNummern As Boolean = False) As Boolean
           Dim dt As DataTable
           Dim dr As DataRow
           dt = SqlConnect.OpenDataset("SELECT * FROM Auftrag_Gutschriften WHERE Gutschrift_AuftragNr='" & SqlTextWert(AuftragNr) & "'").Tables(0)
           For Each dr In dt.Rows
               If Not IsManuellerSonstKey(TypAuftragStatus.StatusGutschrift, dr("GutschriftNr")) Then
                   NurManuelleNummern = False
               End If
           Next
           Return (dt.Rows.Count > 0)
       End Function
       Public Shared Function AbschlagRechnungExists(ByVal AuftragNr As String, Optional ByRef NurManuelleNummern As Boolean = False) As Boolean
           Dim dt As DataTable
           Dim dr As DataRow
           dt = SqlConnect.OpenDataset("SELECT * FROM Auftrag_Rechnungen WHERE Rechnung_AuftragNr='" & SqlTextWert(AuftragNr) & "'").Tables(0)
           ' Unlike the two methods above, this one starts NurManuelleNummern at True, so an order
           ' with no partial invoices reports True there.
           NurManuelleNummern = True
           For Each dr In dt.Rows
               If Not IsManuellerSonstKey(TypAuftragStatus.StatusAbschlagRechnung, dr("RechnungNr")) Then
                   NurManuelleNummern = False
               End If
           Next
           Return (dt.Rows.Count > 0)
       End Function
       Public Shared Function AufmassBlaetterExists(ByVal AuftragNr As String) As Boolean
           ' True when the order has at least one measurement sheet, control sheets included.
           Return (SqlConnect.OpenDataset("SELECT BlattNr FROM Auftrag_Aufmaß WHERE Aufmass_AuftragNr='" & SqlTextWert(AuftragNr) & "'").Tables(0).Rows.Count > 0)
       End Function
       Public Shared Function RALDERELPosExists(ByVal AuftragNr As String) As Boolean
           Return (SqlConnect.OpenDataset("SELECT * FROM SAuftraegeMitRALDERELPos WHERE AuftragNr='" & SqlTextWert(AuftragNr) & "'").Tables(0).Rows.Count > 0)
       End Function
       Public Shared Function RALDERELPosInStatusExists(ByVal AuftragNr As String, ByVal SonstKey As String, ByVal AuftragStatus As evrovanProjektauftrag.TypAuftragStatus) As Boolean
           'Hauptpositionen sehr schnell checken
           Dim dt As DataTable
           ' Main positions are checked first; sub-positions are queried only when no main
           ' position is found.
           dt = SqlConnect.OpenDataset(AB_GetPositionenRALDERELSourceSQL(AuftragNr, SonstKey, AuftragStatus, "*", "")).Tables(0)
           If dt.Rows.Count = 0 Then
               dt = SqlConnect.OpenDataset("SELECT * FROM " & AB_GetUnterPositionenRALDERELSourceSQL(AuftragNr, SonstKey, AuftragStatus, 0, 0)).Tables(0)
           End If
           Return (dt.Rows.Count > 0)
       End Function
       Private Shared Function PreisSpiegelExist(ByVal ProjektNummer As String) As Boolean
           ' True when any price comparison header was taken from this project.
           Return (SqlConnect.OpenDataset("SELECT Nummer FROM PreisSpiegelKopf WHERE PosAusProjekt='" & SqlTextWert(ProjektNummer) & "'").Tables(0).Rows.Count > 0)
       End Function
       Private Shared Function BestellwesenExist(ByVal ProjektNummer As String, Optional Art As String = "AB ") As Boolean
           ' BestellInfo is Art followed by the project number, e.g. "AB " plus "1234" gives "AB
           ' 1234".
           Return (SqlConnect.OpenDataset("SELECT Nummer FROM BestellKopf WHERE BestellInfo='" & SqlTextWert(Art & ProjektNummer) & "'").Tables(0).Rows.Count > 0)
       End Function

       '#### Aufträge kopieren ####

       Public Shared Function AB_AuftragKopieren(ByVal VonAuftragNr As String, ByVal NachAuftragNr As String, _
                           Optional ByVal AngebotKopieren As Boolean = True, _
                           Optional ByVal AuftragKopieren As Boolean = True, _
                           Optional ByVal ABRechKopieren As Integer = 1, _
                           Optional ByVal LieferscheinKopieren As Integer = 1, _
                           Optional ByVal GutschriftKopieren As Integer = 1, _
                           Optional ByVal AufmassKopieren As Boolean = True, _
                           Optional ByVal RALDERELKopieren As Boolean = False, _
                           Optional ByVal AdrEntfernen As Boolean = False, _
                           Optional ByVal Entsperren As Boolean = False _
                           ) As Boolean

           ' The order number length comes from the registry section Nummern, key Nummer1, default
           ' 1, and is passed on to CopyAuftrag.
           Dim AufNrLength As Integer = RegistryInt.GetSetting(RegistrySection.Nummern, "Nummer1", 1)

           ' AdrEntfernen decides all four address copy options at once: remove them or copy and
           ' overwrite.
           CopyAuftrag(SqlConnect.GetSqlCon(), VonAuftragNr, NachAuftragNr, AngebotKopieren, AuftragKopieren, ABRechKopieren, LieferscheinKopieren, GutschriftKopieren, AufmassKopieren, RALDERELKopieren, Entsperren,
                            IIf(AdrEntfernen, TypProjektAdrKopieroption.Entfernen, TypProjektAdrKopieroption.KopierenÜberschreiben),
                            IIf(AdrEntfernen, TypProjektAdrKopieroption.Entfernen, TypProjektAdrKopieroption.KopierenÜberschreiben),
                            IIf(AdrEntfernen, TypProjektAdrKopieroption.Entfernen, TypProjektAdrKopieroption.KopierenÜberschreiben),
                            IIf(AdrEntfernen, TypProjektAdrKopieroption.Entfernen, TypProjektAdrKopieroption.KopierenÜberschreiben),
                            AufNrLength, False)


           Dim Cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
           ' The target order starts without print dates or status change history.
           Cmd.CommandText = "DELETE FROM Auftrag_Druckdatum WHERE AuftragNr='" & SqlTextWert(NachAuftragNr) & "'"
           Cmd.Connection = SqlConnect.GetSqlCon()
           Cmd.CommandType = CommandType.Text
           Cmd.ExecuteNonQuery()
           Cmd.CommandText = "DELETE FROM Auftrag_Statuswechsel WHERE AuftragNr='" & SqlTextWert(NachAuftragNr) & "'"
           Cmd.ExecuteNonQuery()

           'StatusFeld Nachsetzen
           Dim StatusWechsel As String = ",Status="
           If AngebotKopieren Then
               StatusWechsel &= "20"
           ElseIf AuftragKopieren Then
               StatusWechsel &= "40"
           Else
               StatusWechsel = ""
           End If
           ' KNR9 is cleared in both position tables; without measurement copying, measured
           ' quantities and sheet references are reset to zero as well.
           Cmd.CommandText = "UPDATE Auftrag_Positionen Set KNR9=''" & IIf(AufmassKopieren = False, ", MengeAufmass=0, VonAufmassBlätter=0", "") _
                            & " WHERE AuftragNr='" & SqlTextWert(NachAuftragNr) & "'"
           Cmd.ExecuteNonQuery()
           Cmd.CommandText = "UPDATE Auftrag_Positionen_Rechnungen Set KNR9=''" & IIf(AufmassKopieren = False, ", MengeAufmass=0, VonAufmassBlätter=0", "") _
                            & " WHERE AuftragNr='" & SqlTextWert(NachAuftragNr) & "'"
           Cmd.ExecuteNonQuery()
           ' Unlocking also resets the print flags of the order, its invoices and credit notes and
           ' clears the offer lock, together with any status change.
           If Entsperren = True Then
               Cmd.CommandText = "UPDATE Auftrag Set RechnungGedruckt=0, AngebotGesperrt = 0" & StatusWechsel _
                                 & " WHERE AuftragNr='" & SqlTextWert(NachAuftragNr) & "'"
               Cmd.ExecuteNonQuery()
               Cmd.CommandText = "UPDATE Auftrag_Rechnungen Set RechnungGedruckt=0" _
                                 & " WHERE Rechnung_AuftragNr='" & SqlTextWert(NachAuftragNr) & "'"
               Cmd.ExecuteNonQuery()
               Cmd.CommandText = "UPDATE Auftrag_Gutschriften" _
                                 & " SET GutschriftGedruckt=0" _
                                 & " WHERE Gutschrift_AuftragNr='" & SqlTextWert(NachAuftragNr) & "'"
               Cmd.ExecuteNonQuery()
           Else
               If StatusWechsel <> "" Then
                   ' Mid drops the leading comma: ",Status=20" becomes "Status=20", which is nine
                   ' characters.
                   Cmd.CommandText = "UPDATE Auftrag Set " & Mid(StatusWechsel, 2, 9) _
                                   & " WHERE AuftragNr='" & SqlTextWert(NachAuftragNr) & "'"
                   Cmd.ExecuteNonQuery()
               End If
           End If

           ' Returns True whenever no step has thrown.
           Return True

       End Function
End Class
