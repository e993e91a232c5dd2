' Builds one bundle of master data for export: addresses with contacts, child addresses and
' equipment, equipment structures and rows, fuels, measurement structures and values, and the
' recent job histories per equipment and per address. GetStammdaten is the only public entry. It
' runs the private loaders in a fixed order, checks the cancel callback between steps and returns
' whatever was filled so far. The address, equipment, measurement and history loaders select their
' rows by the computer id from SqlConnect, either through KD_Temp_Export or by passing it to a
' stored procedure. All timed loaders share one Stopwatch and write their timings into the
' WorkDuration of the result being built.
Imports Quatero.WebService.TelbeNia

Namespace Json
''' <summary>
''' Run at most one GetStammdaten call per instance at a time, because the stopwatch and the
''' WorkDuration target are instance fields shared by all loaders.
''' </summary>
Public Class KDAustauschJsonProvider
	''' <summary>
	''' Called between loading steps; returning True makes GetStammdaten stop and hand back the
	''' partly filled result.
	''' </summary>
	Public Delegate Function DelCheckCanceled() As Boolean
	''' <summary>
	''' Receives each progress message together with its level.
	''' </summary>
	Public Delegate Sub DelLog(Meldung As String, Level As Basis.ProgLog.Wichtigkeit)

	''' <summary>
	''' May stay Nothing, in which case loading is never cancelled.
	''' </summary>
	Public Property CheckCanceledCallback As DelCheckCanceled

	Private _logCallback As DelLog
	''' <summary>
	''' Shared by all loaders and never reset here. Start resumes from the previous Elapsed, so each
	''' stored duration is a running total. For example, 2 s for addresses followed by 5 s for
	''' equipment structures records 2 s and then 7 s. On a second GetStammdaten call the count
	''' continues from the first call's total.
	''' </summary>
	Private _stopWatch As Stopwatch
	''' <summary>
	''' Points to the WorkDuration of the result under construction. GetStammdaten sets it before
	''' any loader runs, and every timed loader writes into it, so calling such a loader first would
	''' hit Nothing.
	''' </summary>
	Private _workDuration As WorkDuration

	''' <summary>
	''' Without a log callback, progress messages go to Debug.Print.
	''' </summary>
	Sub New()
		Me.New(Nothing)
	End Sub
	Sub New(logCallback As DelLog)
		Me._logCallback = logCallback
		Me._stopWatch = New Stopwatch()
	End Sub


	''' <summary>
	''' Runs the eight loading steps in this order, logging before each one and storing each list on
	''' the result as soon as it is loaded. The result and its WorkDuration are created first so the
	''' loaders can record their timings into it.
	''' </summary>
	Public Function GetStammdaten() As StammdatenResult
		Dim result As New StammdatenResult
		result.WorkDuration = New WorkDuration
		Me._workDuration = result.WorkDuration
		'-------------------
		Log("Lade Adressen...")
		result.Adressen = Me.GetFilteredAdressenAuswahl()
		' A cancel after any step returns the result with the remaining list properties still
		' Nothing. No check follows the last step, so the address histories always finish once
		' started.
		If CheckCanceled() = True Then Return result
		'-------------------------
		Log("Lade Ausstattungs-Strukturen...")
		result.AusstattungenMakros = GetAusstattungMakros()
		If CheckCanceled() = True Then Return result
		'-------------------------
		Log("Lade Ausstattungen...")
		result.Ausstattungen = GetAusstattungen()
		If CheckCanceled() = True Then Return result
		'-------------------------
		Log("Lade Brennstoffe...")
		result.Brennstoffe = GetBrennstoffe()
		If CheckCanceled() = True Then Return result
		'-------------------------
		Log("Lade Messwerte-Strukturen...")
		result.MesswerteMakros = GetMesswerteMakros()
		If CheckCanceled() = True Then Return result
		'-------------------------
		Log("Lade Messwerte...")
		result.Messwerte = GetMesswerte()
		If CheckCanceled() = True Then Return result
		'-------------------------
		Log("Lade Ausstattungs-Historien...")
		result.AusstattungenHistorien = GetAusstattungenHistorien(result.Ausstattungen)
		If CheckCanceled() = True Then Return result
		'--------------------------------------------------------------------------------------
		Log("Lade Adressen-Historien...")
		result.AdressenHistorien = GetAdressenHistorien()
		Return result

	End Function

	''' <summary>
	''' A missing callback counts as not cancelled.
	''' </summary>
	Private Function CheckCanceled() As Boolean
		If CheckCanceledCallback IsNot Nothing Then
			Return _CheckCanceledCallback.Invoke
		End If
		Return False
	End Function

	''' <summary>
	''' Reads the address selection from the stored procedure, which must return at least four
	''' result sets in a fixed order. Set 0 holds one row per address, and sets 1 to 3 hold
	''' contacts, child addresses and equipment. The rows of sets 1 to 3 are attached to their
	''' address by number.
	''' </summary>
	Private Function GetFilteredAdressenAuswahl() As List(Of KDAdresse)
		Me._stopWatch.Start()
		Using cn As New SqlClient.SqlConnection(Basis.Datenbank.SqlConnect.GetConnectionString)
			cn.Open()
			' Labels for the user-defined selection fields, looked up per address subgroup further
			' down.
			Dim userdefBez = Adressen.Allgemein.AdrSelektionProvider.GetUserDefBezeichnungen(cn)

			Dim sqlComm As New SqlClient.SqlCommand
			sqlComm.Connection = cn
			' Allows the procedure up to 600 seconds instead of the SqlClient default of 30.
			sqlComm.CommandTimeout = 600
			sqlComm.CommandType = CommandType.StoredProcedure
			sqlComm.CommandText = "AdrSelectExportAuswahl"
			' Passes this computer's id, the same key the other loaders use to pick their rows
			' from KD_Temp_Export.
			sqlComm.Parameters.AddWithValue("@RechnerId", Basis.Datenbank.SqlConnect.GetSqlComputerId())

			' Keyed by address number, as the Contains and indexer calls with Nummer below show,
			' so later result sets find their address with one lookup.
			Dim res As New KDAdresseKeyedCollection()
			Dim ds As New DataSet
			Using da As New SqlClient.SqlDataAdapter(sqlComm)
				da.Fill(ds)
				For Each r As DataRow In ds.Tables(0).Rows
					Dim UnterGruppe = Basis.Datentypen.UtilInt.NZ(r("UnterGruppe"))
					' A subgroup without its own labels keeps this default object, so its UserDef
					' label properties come from AdrSelektionBez's defaults.
					Dim dfb As New Quatero.Adressen.Allgemein.AdrSelektionBez
					If userdefBez.Contains(UnterGruppe) Then
						dfb = userdefBez(UnterGruppe)
					End If
					'------------------------------------------------------
					Dim adr As New KDAdresse() With {
									.Nummer = Basis.Datentypen.UtilInt.NZ(r("Nummer")),
									.SuchName = Basis.Datentypen.UtilString.NZ(r("SuchName")),
									.Anrede = Basis.Datentypen.UtilString.NZ(r("Anrede")),
									.Name1 = Basis.Datentypen.UtilString.NZ(r("Name1")),
									.Name2 = Basis.Datentypen.UtilString.NZ(r("Name2")),
									.Name3 = Basis.Datentypen.UtilString.NZ(r("Name3")),
									.ZuHaenden = Basis.Datentypen.UtilString.NZ(r("zuHänden")),
									.Strasse = Basis.Datentypen.UtilString.NZ(r("Straße")),
									.Land = Basis.Datentypen.UtilString.NZ(r("Land")),
									.PLZ = Basis.Datentypen.UtilString.NZ(r("PLZ")),
									.Ort = Basis.Datentypen.UtilString.NZ(r("Ort")),
									.Telefon = Basis.Datentypen.UtilString.NZ(r("Telefon")),
									.Mobil = Basis.Datentypen.UtilString.NZ(r("Handy")),
									.EMail = Basis.Datentypen.UtilString.NZ(r("eMail")),
									.VertretenDurch = Basis.Datentypen.UtilString.NZ(r("VertretenDurch")),
									.InterneBemerkung = Basis.Datentypen.UtilString.NZ(r("InterneBemerkung")),
									.ExterneBemerkung = Basis.Datentypen.UtilString.NZ(r("ExterneBemerkung")),
									.Meldung = Basis.Datentypen.UtilString.NZ(r("Meldung")),
									.Untergruppe = New KDAdressGruppe() With {
										.GruppenNr = Basis.Datentypen.UtilInt.NZ(r("UnterGruppe")),
										.Bezeichnung = Basis.Datentypen.UtilString.NZ(r("UnterGruppeBez")),
										.Exportieren = True
									},
									.Selektion = New KDAdressSelektion() With {
										.UserDef1 = Basis.Datentypen.UtilString.NZ(r("Userdef1")),
										.UserDef2 = Basis.Datentypen.UtilString.NZ(r("Userdef2")),
										.UserDef3 = Basis.Datentypen.UtilString.NZ(r("UserDef3")),
										.UserDef4 = Basis.Datentypen.UtilString.NZ(r("UserDef4")),
										.UserDef5 = Basis.Datentypen.UtilString.NZ(r("UserDef5")),
										.UserDef6 = Basis.Datentypen.UtilString.NZ(r("UserDef6")),
										.UserDef7 = Basis.Datentypen.UtilString.NZ(r("UserDef7")),
										.UserDef8 = Basis.Datentypen.UtilString.NZ(r("UserDef8")),
										.UserDef9 = Basis.Datentypen.UtilString.NZ(r("UserDef9")),
										.UserDef10 = Basis.Datentypen.UtilString.NZ(r("Userdef10")),
										.UserDef11DateType = Basis.Datentypen.UtilDate.NZ(r("Userdef11"), #1/1/1900#),
										.UserDef12DateType = Basis.Datentypen.UtilDate.NZ(r("Userdef12"), #1/1/1900#),
										.UserDef1Bez = dfb.Bezeichnung1,
										.UserDef2Bez = dfb.Bezeichnung2,
										.UserDef3Bez = dfb.Bezeichnung3,
										.UserDef4Bez = dfb.Bezeichnung4,
										.UserDef5Bez = dfb.Bezeichnung5,
										.UserDef6Bez = dfb.Bezeichnung6,
										.UserDef7Bez = dfb.Bezeichnung7,
										.UserDef8Bez = dfb.Bezeichnung8,
										.UserDef9Bez = dfb.Bezeichnung9,
										.UserDef10Bez = dfb.Bezeichnung10,
										.UserDef11Bez = dfb.Bezeichnung11,
										.UserDef12Bez = dfb.Bezeichnung12
									}
					}
					'------------------------------------------------------
					If adr.Selektion.UserDef11DateType = #1/1/1900# Then
						' The date fields are read with 1 Jan 1900 as the NZ fallback, so that
						' value ends up as Nothing, whether it came from a NULL or was stored as
						' such.
						adr.Selektion.UserDef11DateType = Nothing
					End If
					If adr.Selektion.UserDef12DateType = #1/1/1900# Then
						adr.Selektion.UserDef12DateType = Nothing
					End If
					'------------------------------------------------------
					Dim Bonitaet = Basis.Datentypen.UtilInt.NZ(r("BonitätStufe"))
					' The credit rating is attached only when Stufe is positive; otherwise
					' Bonitaet stays unset.
					If Bonitaet > 0 Then
						adr.Bonitaet = New KDAdressBonitaet() With {
							.Stufe = Bonitaet,
							.Ampelfarbe = Basis.Datentypen.UtilInt.NZ(r("BonitätAmpelfarbe")),
							.Bezeichnung = Basis.Datentypen.UtilString.NZ(r("BonitätBezeichnung"))
						}
					End If
					'------------------------------------------------------
					Dim ParentNummer = Basis.Datentypen.UtilInt.NZ(r("ParentNummer"))
					' A ParentNummer of 0 or NULL leaves ParentAdresse unset. The parent's
					' Exportieren flag is read from the row, whereas the address's own subgroup
					' above is always marked Exportieren = True.
					If ParentNummer > 0 Then
						adr.ParentAdresse = New KDAdressChild() With {
							.Nummer = ParentNummer,
							.SuchName = Basis.Datentypen.UtilString.NZ(r("ParentSuchName")),
							.Name1 = Basis.Datentypen.UtilString.NZ(r("ParentName1")),
							.Ort = Basis.Datentypen.UtilString.NZ(r("ParentOrt")),
							.Untergruppe = New KDAdressGruppe() With {
								.GruppenNr = Basis.Datentypen.UtilInt.NZ(r("ParentUnterGruppe")),
								.Bezeichnung = Basis.Datentypen.UtilString.NZ(r("ParentUnterGruppeBez")),
								.Exportieren = Basis.Datentypen.UtilBool.NZ(r("ParentUnterGruppeExportieren"))
						   }
						}
					End If
					' Appended in the row order of result set 0, which is also the order of the
					' returned list.
					res.Add(adr)
				Next

				'--------------------------------------
				' 1. Kontakte
				'--------------------------------------
				For Each r As DataRow In ds.Tables(1).Rows
					Dim Nummer = Basis.Datentypen.UtilInt.NZ(r("Nummer"))
					' Rows without an address number, or whose number is not among the addresses
					' of set 0, are dropped silently.
					If Nummer > 0 Then
						If res.Contains(Nummer) Then
							Dim adr = res(Nummer)
							' The list is created only for the first matching row, so an address
							' without contacts keeps Kontakte as Nothing rather than an empty
							' list. ChildAdressen and Anlagen below follow the same rule.
							If adr.Kontakte Is Nothing Then adr.Kontakte = New List(Of KDAdressKontakt)
							adr.Kontakte.Add(New KDAdressKontakt With {
								.ZeilenNr = Basis.Datentypen.UtilInt.NZ(r("KontaktZeilenNr")),
								.Typ = Basis.Datentypen.UtilInt.NZ(r("KontaktTyp")),
								.Bezeichnung = Basis.Datentypen.UtilString.NZ(r("KontaktBezeichnung")),
								.Wert = Basis.Datentypen.UtilString.NZ(r("KontaktWert"))
							})
						End If
					End If
				Next
				'--------------------------------------
				' 2. ChildAdressen
				'--------------------------------------
				For Each r As DataRow In ds.Tables(2).Rows
					' Nummer is the parent address here, and the child's own data comes from the
					' Child columns.
					Dim Nummer = Basis.Datentypen.UtilInt.NZ(r("Nummer"))
					If Nummer > 0 Then
						If res.Contains(Nummer) Then
							Dim adr = res(Nummer)
							If adr.ChildAdressen Is Nothing Then adr.ChildAdressen = New List(Of KDAdressChild)
							adr.ChildAdressen.Add(New KDAdressChild() With {
								.Nummer = Basis.Datentypen.UtilInt.NZ(r("ChildNummer")),
								.SuchName = Basis.Datentypen.UtilString.NZ(r("ChildSuchName")),
								.Name1 = Basis.Datentypen.UtilString.NZ(r("ChildName1")),
								.Ort = Basis.Datentypen.UtilString.NZ(r("ChildOrt")),
								.Untergruppe = New KDAdressGruppe() With {
									.GruppenNr = Basis.Datentypen.UtilInt.NZ(r("ChildUnterGruppe")),
									.Bezeichnung = Basis.Datentypen.UtilString.NZ(r("ChildUnterGruppeBez")),
									.Exportieren = Basis.Datentypen.UtilBool.NZ(r("ChildUnterGruppeExportieren"))
								}
							})
						End If
					End If
				Next
				'--------------------------------------
				' 3. Anlagen
				'--------------------------------------
				For Each r As DataRow In ds.Tables(3).Rows
					Dim Nummer = Basis.Datentypen.UtilInt.NZ(r("Nummer"))
					If Nummer > 0 Then
						If res.Contains(Nummer) Then
							Dim adr = res(Nummer)
							If adr.Anlagen Is Nothing Then adr.Anlagen = New List(Of KDAdressAnlage)
							' Only the equipment id, structure id and name are attached here. The
							' equipment rows and measurements are loaded by separate steps and
							' carry the same AnlageID.
							adr.Anlagen.Add(New KDAdressAnlage() With {
								.AnlageID = Basis.Datentypen.UtilInt.NZ(r("AnlageID")),
								.MakroID = Basis.Datentypen.UtilInt.NZ(r("AnlageMakroID")),
								.Bezeichnung = Basis.Datentypen.UtilString.NZ(r("AnlageBezeichnung"))
							})
						End If
					End If
				Next
			End Using
			'-------------------------
			cn.Close()
			Me._stopWatch.Stop()
			' The elapsed time covers the label lookup, the procedure and all four result sets,
			' added to any earlier total of the stopwatch.
			Me._workDuration.Adressen = Me._stopWatch.Elapsed
			Return res.ToList
		End Using
	End Function


	''' <summary>
	''' Loads the equipment rows for all equipment in KD_Temp_Export for this computer, one pass per
	''' structure table. Each pass reads the table's rows grouped into one KDAusstattung per
	''' AnlageID. It then adds the equipment of that structure that has no rows in the table, with
	''' an empty Zeilen list.
	''' </summary>
	Private Function GetAusstattungen() As List(Of KDAusstattung)
		Me._stopWatch.Start()
		Dim res As New List(Of KDAusstattung)
		Using cn As New SqlClient.SqlConnection(Basis.Datenbank.SqlConnect.GetConnectionString)
			cn.Open()
			Dim sqlcomm As New SqlClient.SqlCommand
			sqlcomm.Connection = cn
			sqlcomm.CommandTimeout = 600
			' Derives the table name from the structure id by padding it to three digits. For
			' example, AnlageMakroID 7 gives 1007, then '007', then KD_Ausstattung007, and 42
			' gives KD_Ausstattung042. Ids of 0 or NULL are excluded.
			sqlcomm.CommandText = " SELECT DISTINCT ('KD_Ausstattung' + RIGHT(CONVERT(varchar(4), tmp.AnlageMakroID+1000), 3)) As AustTab,  " &
					" tmp.AnlageMakroID  " &
					"FROM [KD_Temp_Export] AS tmp  " &
					"WHERE isnull(tmp.AnlageMakroID,0) > 0 AND tmp.RechnerId=@RechnerId  " &
					"ORDER BY AustTab "
			' The command object is reused for every query below, so this parameter keeps
			' filtering all of them by the same computer.
			sqlcomm.Parameters.AddWithValue("@RechnerId", Basis.Datenbank.SqlConnect.GetSqlComputerId())
			'-------------------
			Dim ds As New DataSet
			Using da As New SqlClient.SqlDataAdapter(sqlcomm)
				da.Fill(ds)
			End Using
			Dim dta As DataTable = ds.Tables(0)
			For Each r As DataRow In dta.Rows
				Dim TableName = Basis.Datentypen.UtilString.NZ(r("AustTab"))
				Dim MakroID = Basis.Datentypen.UtilInt.NZ(r("AnlageMakroID"))
				'---------------
				If Not String.IsNullOrWhiteSpace(TableName) Then
					' The generated table name is bracket-quoted with any closing bracket doubled.
					' Rows come sorted by AnlageID and then ZeilenNr, which the grouping loop
					' below relies on.
					sqlcomm.CommandText = " SELECT tmp.AnlageBezeichnung, au.* FROM [" & TableName.Replace("]", "]]") & "] As au " &
										" INNER JOIN [KD_Temp_Export] As tmp ON tmp.AnlageID=au.AnlageID " &
										" WHERE tmp.RechnerId=@RechnerId AND isnull(tmp.AnlageMakroID,0)=@MakroID " &
										" ORDER BY au.AnlageID, au.ZeilenNr "
					' Because the command is reused for each table, @MakroID is added on the first
					' pass and only updated afterwards.
					If sqlcomm.Parameters.Contains("@MakroID") Then
						sqlcomm.Parameters("@MakroID").Value = MakroID
					Else
						sqlcomm.Parameters.AddWithValue("@MakroID", MakroID)
					End If
					Dim dsa As New DataSet
					Using da As New SqlClient.SqlDataAdapter(sqlcomm)
						da.Fill(dsa)
					End Using
					'-----------------------------------
					Dim CurrNummer = 0
					' CurrNummer starts at 0, and a new KDAusstattung is opened whenever a row's
					' AnlageID differs from the previous row's. Later rows of the same equipment
					' are appended to the open one.
					Dim aus As KDAusstattung = Nothing
					Dim dta2 As DataTable = dsa.Tables(0)
					For Each r2 As DataRow In dta2.Rows
						Dim zeiLe As New KDZeile
						Dim Nummer = Basis.Datentypen.UtilInt.NZ(r2("AnlageID"))
						'--------------
						zeiLe.ZeilenNr = Basis.Datentypen.UtilInt.NZ(r2("ZeilenNr"))
						zeiLe.Werte = New List(Of String)
						' The first value of every row is the table's Bezeichnung column, and the
						' Feld columns follow in the order the result set lists them.
						zeiLe.Werte.Add(Basis.Datentypen.UtilString.NZ(r2("Bezeichnung")))
						zeiLe.Status = 0
						'--------------
						If Nummer <> CurrNummer Then
							aus = New KDAusstattung
							aus.AnlageID = Nummer
							aus.Bezeichnung = Basis.Datentypen.UtilString.NZ(r2("AnlageBezeichnung"))
							aus.MakroID = MakroID
							aus.Status = 0
							aus.Zeilen = New List(Of KDZeile)
							'--------------
							res.Add(aus)
							CurrNummer = Nummer
						End If
						For Each c As DataColumn In dta2.Columns
							' Only columns whose names start with Feld are exported; AnlageID,
							' ZeilenNr, AnlageBezeichnung and any other column are skipped.
							If Basis.Datentypen.UtilString.Left(c.ColumnName, 4) = "Feld" Then
								zeiLe.Werte.Add(Basis.Datentypen.UtilString.NZ(r2(c.ColumnName)))
							End If
						Next
						aus.Zeilen.Add(zeiLe)
					Next
					'--
					sqlcomm.CommandText = " SELECT tmp.AnlageBezeichnung, tmp.AnlageID FROM [" & TableName.Replace("]", "]]") & "] As au " &
										" RIGHT OUTER JOIN [KD_Temp_Export] As tmp ON tmp.AnlageID=au.AnlageID " &
										" WHERE tmp.RechnerId=@RechnerId AND isnull(tmp.AnlageMakroID,0)=@MakroID " &
										"   AND au.AnlageID IS NULL " &
										" ORDER BY au.AnlageID, au.ZeilenNr "
					Dim dsaa As New DataSet
					Using da As New SqlClient.SqlDataAdapter(sqlcomm)
						da.Fill(dsaa)
					End Using
					Dim dt2 As DataTable = dsaa.Tables(0)
					For Each r3 As DataRow In dt2.Rows
						aus = New KDAusstattung
						aus.AnlageID = Basis.Datentypen.UtilInt.NZ(r3("AnlageID"))
						aus.Bezeichnung = Basis.Datentypen.UtilString.NZ(r3("AnlageBezeichnung"))
						aus.MakroID = MakroID
						aus.Status = 0
						aus.Zeilen = New List(Of KDZeile)
						'--------------
						res.Add(aus)
					Next
					'----------
					Debug.Print(String.Format("Tabname {0} Count {1}", TableName, res.Count))
				End If
				'-----------------------
			Next
			cn.Close()
		End Using
		'----------------------------
		Me._stopWatch.Stop()
		Me._workDuration.Ausstattungen = Me._stopWatch.Elapsed
		'---
		Return res
	End Function

	''' <summary>
	''' Reads every equipment structure with its column definitions, keeping only columns that also
	''' exist physically in a KD_Ausstattung table. Type and maximum length are taken from the
	''' system catalog.
	''' </summary>
	Private Function GetAusstattungMakros() As List(Of KDAusstattungMakro)
		Me._stopWatch.Start()
		Dim res As New List(Of KDAusstattungMakro)
		Using cn As New SqlClient.SqlConnection(Basis.Datenbank.SqlConnect.GetConnectionString)
			cn.Open()
			Dim sqlcomm As New SqlClient.SqlCommand
			sqlcomm.Connection = cn
			' The catalog subquery parses the structure id from the digits of the table name and
			' the column number from the digits of the Feld column name, with Bezeichnung counted
			' as column 0. For example, table KD_Ausstattung007 with column Feld12 nvarchar(40)
			' gives MakroID 7, SpaltenNr 12, and Length 80 bytes / 2 = 40. varchar keeps its byte
			' length, and other types get -1.
			sqlcomm.CommandText = " SELECT m.MakroID, m.Bezeichnung As MakroBez,    " &
								"ms.SpaltenNr, ms.Bezeichnung, tmpK.DataType, tmpK.Length  " &
								"FROM KD_MakrosKopf As m  " &
								"INNER JOIN KD_MakrosSpalten As ms ON ms.MakroID=m.MakroID  " &
								"INNER JOIN   " &
								"(SELECT    " &
								"CONVERT(smallint, SUBSTRING(sysobjects.name, PATINDEX('%[0-9]%', sysobjects.name), LEN(sysobjects.name))) As MakroID,   " &
								"(CASE      " &
								"WHEN LOWER(syscolumns.name)='bezeichnung' THEN 0     " &
								"ELSE CONVERT(smallint, SUBSTRING(syscolumns.name, PATINDEX('%[0-9]%', syscolumns.name), LEN(syscolumns.name)))     " &
								"END) AS SpaltenNr,   " &
								"sysobjects.name As TableName, syscolumns.name As ColumnName,     " &
								"UPPER(systypes.name) AS DataType,   " &
								"(CASE      " &
								"WHEN LOWER(systypes.name)='nvarchar' THEN (syscolumns.length / 2)     " &
								"WHEN LOWER(systypes.name)='varchar' THEN (syscolumns.length)    " &
								"ELSE (-1)    " &
								"END)As Length    " &
								"FROM sysobjects     " &
								"JOIN syscolumns ON sysobjects.id = syscolumns.id     " &
								"JOIN systypes ON syscolumns.xtype=systypes.xtype     " &
								"WHERE sysobjects.xtype='U' AND systypes.name<>'sysname'     " &
								"AND sysobjects.name LIKE 'KD_Ausstattung%'   " &
								"AND (LOWER(syscolumns.name)='bezeichnung' OR syscolumns.name LIKE 'Feld%')   " &
								") AS tmpK ON tmpK.MakroID=ms.MakroID AND tmpK.SpaltenNr=ms.SpaltenNr  " &
								"ORDER BY m.MakroID, ms.SpaltenNr "
			Dim ds As New DataSet
			Using da As New SqlClient.SqlDataAdapter(sqlcomm)
				da.Fill(ds)
			End Using
			Dim dt As DataTable = ds.Tables(0)
			' The placeholder with MakroID 0 makes the first real row start a new structure; rows
			' are ordered by MakroID, so each change of id starts the next one.
			Dim aum As New KDAusstattungMakro With {.MakroID = 0}
			For Each r As DataRow In dt.Rows
				Dim MakroID = Basis.Datentypen.UtilInt.NZ(r("MakroID"))
				Dim SpaltenNr = Basis.Datentypen.UtilInt.NZ(r("SpaltenNr"))
				If aum.MakroID <> MakroID Then
					aum = New KDAusstattungMakro With {
						.MakroID = MakroID,
						.MakroBezeichnung = Basis.Datentypen.UtilString.NZ(r("MakroBez")),
						.Spalten = New List(Of KDSpalte)
					}
					' When a structure's first column is not 0, a Bezeichnung column 0 of VARCHAR
					' with 30 characters is inserted. Every structure then starts with the value
					' that GetAusstattungen puts first in each row.
					If SpaltenNr <> 0 Then
						aum.Spalten.Add(New KDSpalte With {
							.SpaltenNr = 0,
							.Bezeichnung = "Bezeichnung",
							.MaxZeichen = 30,
							.Typ = "VARCHAR"
						})
					End If
					res.Add(aum)
				End If
				'----------------
				aum.Spalten.Add(New KDSpalte With {
					.SpaltenNr = SpaltenNr,
					.Bezeichnung = Basis.Datentypen.UtilString.NZ(r("Bezeichnung")),
					.MaxZeichen = Basis.Datentypen.UtilInt.NZ(r("Length")),
					.Typ = Basis.Datentypen.UtilString.NZ(r("DataType"))
				})

			Next
			cn.Close()
		End Using
		Me._stopWatch.Stop()
		Me._workDuration.AusstattungenMakros = Me._stopWatch.Elapsed
		'---
		Return res
	End Function

	''' <summary>
	''' Takes the fuels from KDMWWarenkorbProvider instead of querying the database and copies them
	''' into KDBrennstoff. Only ID passes through NZ, and the other values are copied unchanged.
	''' </summary>
	Private Function GetBrennstoffe() As List(Of KDBrennstoff)
		Me._stopWatch.Start()
		Dim drb = KDMWWarenkorbProvider.GetBrennstoffe
		Dim res = (From b In drb Select New KDBrennstoff() With {
			   .ID = Basis.Datentypen.UtilInt.NZ(b.ID),
			   .Bezeichnung = b.Bezeichnung,
			   .A1 = b.A1,
			   .A2 = b.A2,
			   .B = b.B
			}).ToList
		Me._stopWatch.Stop()
		Me._workDuration.Brennstoffe = Me._stopWatch.Elapsed
		Return res
	End Function

	Private Function GetMesswerteMakros() As List(Of KDMesswerteMakro)
		Me._stopWatch.Start()
		Dim res As New List(Of KDMesswerteMakro)
		Using cn As New SqlClient.SqlConnection(Basis.Datenbank.SqlConnect.GetConnectionString)
			cn.Open()
			Dim sqlcomm As New SqlClient.SqlCommand
			sqlcomm.Connection = cn
			' KD_MeßwerteSpalten is joined without any structure condition, so every structure
			' receives every measurement column with SpaltenNr above 0. KD_MeßwerteSpaltenMakros
			' only overrides visibility, and a missing override counts as visible through
			' ISNULL(…, 1). Columns without a physical counterpart in KD_Meßwerte drop out through
			' the inner join on the catalog.
			sqlcomm.CommandText = " SELECT m.MakroID, m.Bezeichnung As MakroBez,   " &
								"ms.SpaltenNr, ms.SpaltenName, ms.Bezeichnung,    " &
								"ISNULL(msm.Visible, 1) As Visible, tmpTyp.DataType  " &
								"FROM KD_MakrosKopf As m  " &
								"INNER JOIN KD_MeßwerteSpalten As ms ON ms.SpaltenNr>0  " &
								"LEFT JOIN KD_MeßwerteSpaltenMakros As msm ON msm.MakroID=m.MakroID AND msm.SpaltenNr=ms.SpaltenNr  " &
								"INNER JOIN   " &
								"(SELECT    " &
								"syscolumns.name As ColumnName,     " &
								"UPPER(systypes.name) AS DataType   " &
								"FROM sysobjects     " &
								"JOIN syscolumns ON sysobjects.id = syscolumns.id     " &
								"JOIN systypes ON syscolumns.xtype=systypes.xtype     " &
								"WHERE sysobjects.xtype='U' AND systypes.name<>'sysname'     " &
								"AND sysobjects.name = 'KD_Meßwerte') As tmpTyp ON tmpTyp.ColumnName=ms.SpaltenName  " &
								"ORDER BY m.MakroID, ms.SpaltenNr "
			'-----------------------
			Dim ds As New DataSet
			Using da As New SqlClient.SqlDataAdapter(sqlcomm)
				da.Fill(ds)
			End Using
			Dim dt As DataTable = ds.Tables(0)
			' Same grouping scheme as the equipment structures: the placeholder with id 0 is
			' replaced on the first row, and each change of MakroID in the ordered rows starts a
			' new entry.
			Dim mwm As New KDMesswerteMakro With {.MakroID = 0}
			For Each r As DataRow In dt.Rows
				Dim MakroID = Basis.Datentypen.UtilInt.NZ(r("MakroID"))
				If mwm.MakroID <> MakroID Then
					mwm = New KDMesswerteMakro With {
						.MakroID = MakroID,
						.MakroBezeichnung = Basis.Datentypen.UtilString.NZ(r("MakroBez")),
						.Spalten = New List(Of MWSpalte)
					}
					res.Add(mwm)
				End If
				'---------------------------
				mwm.Spalten.Add(New MWSpalte() With {
					  .SpaltenNr = Basis.Datentypen.UtilInt.NZ(r("SpaltenNr")),
					  .SpaltenName = Basis.Datentypen.UtilString.NZ(r("SpaltenName")),
					  .Bezeichnung = Basis.Datentypen.UtilString.NZ(r("Bezeichnung")),
					  .Typ = Basis.Datentypen.UtilString.NZ(r("DataType")),
					  .Visible = Basis.Datentypen.UtilBool.NZ(r("Visible"))
					})
			Next
			cn.Close()
		End Using
		Me._stopWatch.Stop()
		Me._workDuration.MesswerteMakros = Me._stopWatch.Elapsed
		Return res
	End Function

	''' <summary>
	''' Loads the measurements of every equipment in KD_Temp_Export for this computer that has a
	''' measurement tree. It produces one KDMesswerte per AnlageID, each holding its measurements
	''' newest first.
	''' </summary>
	Private Function GetMesswerte() As List(Of KDMesswerte)
		Me._stopWatch.Start()
		Dim res As New List(Of KDMesswerte)
		Using cn As New SqlClient.SqlConnection(Basis.Datenbank.SqlConnect.GetConnectionString)
			cn.Open()
			Dim sqlcomm As New SqlClient.SqlCommand
			sqlcomm.Connection = cn
			sqlcomm.CommandTimeout = 600
			' The LEFT JOIN keeps equipment whose tree holds no measurements; such equipment
			' yields one row with a NULL MeßwerteID.
			sqlcomm.CommandText = " SELECT tmp.AnlageID, tmp.AnlageMakroID, tmp.AnlageBezeichnung,  " &
									"tmp.MesswerteBaumID, " &
									"mw.MeßwerteID,  " &
									"mw.[Datum], mw.[Brennstoff], mw.[Abgastemperatur], mw.[Raumtemperatur],  " &
									"mw.[Kohlendioxyd], mw.[Sauerstoff], mw.[Rußzahl], mw.[Kohlenmonoxyd],  " &
									"mw.[Stickstoffmonoxyd], mw.[Abgasverlust], mw.[Wirkungsgrad], mw.[Bemerkung],  " &
									"mw.[Feld13], mw.[Feld14], mw.[Feld15], mw.[Feld16], mw.[Feld17], mw.[Feld18],  " &
									"mw.[Feld19], mw.[Feld20], mw.[Feld21], mw.[Feld22], mw.[Feld23], mw.[Feld24]  " &
									"FROM [KD_Temp_Export] AS tmp  " &
									"LEFT JOIN KD_Meßwerte As mw ON mw.BaumID=tmp.MesswerteBaumID  " &
									"WHERE tmp.RechnerId=@RechnerId   " &
									"AND tmp.MesswerteBaumID IS NOT NULL  " &
									"ORDER BY tmp.AnlageID, tmp.MesswerteBaumID, mw.[Datum] DESC "
			sqlcomm.Parameters.AddWithValue("@RechnerId", Basis.Datenbank.SqlConnect.GetSqlComputerId())
			'-----------------------
			Dim ds As New DataSet
			Using da As New SqlClient.SqlDataAdapter(sqlcomm)
				da.Fill(ds)
			End Using
			Dim dt As DataTable = ds.Tables(0)
			Dim msw As New KDMesswerte With {.AnlageID = 0}
			Dim ndx As Integer
			For Each r As DataRow In dt.Rows
				Dim AnlageID = Basis.Datentypen.UtilInt.NZ(r("AnlageID"))
				If AnlageID <> msw.AnlageID Then
					' Rows are grouped by consecutive AnlageID. MakroID, name and BaumID come from
					' the group's first row.
					msw = New KDMesswerte With {
					  .AnlageID = AnlageID,
					  .MakroID = Basis.Datentypen.UtilInt.NZ(r("AnlageMakroID")),
					  .Bezeichnung = Basis.Datentypen.UtilString.NZ(r("AnlageBezeichnung")),
					  .BaumID = Basis.Datentypen.UtilInt.NZ(r("MesswerteBaumID")),
					  .Zeilen = New List(Of MWZeile)
					}
					' Row numbers restart at 1 for each equipment and follow the date-descending
					' order, so the newest measurement gets ZeilenNr 1.
					ndx = 1
					res.Add(msw)
				End If
				'---------------------------
				Dim mwID = Basis.Datentypen.UtilInt.NZ(r("MeßwerteID"))
				' Skips the NULL row of equipment without measurements, since NZ turns it into 0.
				' That equipment stays in the result with an empty Zeilen list, and ndx is not
				' advanced.
				If mwID > 0 Then
					' Werte holds 24 strings in fixed 1-based positions: the date at 1, the fuel
					' id at 2, Abgastemperatur through Bemerkung at 3 to 12, and Feld13 to Feld24
					' at 13 to 24. Numbers become strings by implicit conversion and the date by
					' ToShortDateString, both using the current culture.
					Dim zeiLe As New MWZeile() With {
					 .MesswertID = Basis.Datentypen.UtilInt.NZ(r("MeßwerteID")),
					 .Status = 0,
					 .ZeilenNr = ndx,
					 .Werte = New List(Of String)From {
						Basis.Datentypen.UtilDate.NZ(r("Datum")).ToShortDateString(),
						Basis.Datentypen.UtilInt.NZ(r("Brennstoff")),
						Basis.Datentypen.UtilDouble.NZ(r("Abgastemperatur")),
						Basis.Datentypen.UtilDouble.NZ(r("Raumtemperatur")),
						Basis.Datentypen.UtilDouble.NZ(r("Kohlendioxyd")),
						Basis.Datentypen.UtilDouble.NZ(r("Sauerstoff")),
						Basis.Datentypen.UtilInt.NZ(r("Rußzahl")),
						Basis.Datentypen.UtilDouble.NZ(r("Kohlenmonoxyd")),
						Basis.Datentypen.UtilDouble.NZ(r("Stickstoffmonoxyd")),
						Basis.Datentypen.UtilDouble.NZ(r("Abgasverlust")),
						Basis.Datentypen.UtilDouble.NZ(r("Wirkungsgrad")),
						Basis.Datentypen.UtilString.NZ(r("Bemerkung")),
						Basis.Datentypen.UtilDouble.NZ(r("Feld13")),
						Basis.Datentypen.UtilDouble.NZ(r("Feld14")),
						Basis.Datentypen.UtilDouble.NZ(r("Feld15")),
						Basis.Datentypen.UtilDouble.NZ(r("Feld16")),
						Basis.Datentypen.UtilDouble.NZ(r("Feld17")),
						Basis.Datentypen.UtilDouble.NZ(r("Feld18")),
						Basis.Datentypen.UtilDouble.NZ(r("Feld19")),
						Basis.Datentypen.UtilDouble.NZ(r("Feld20")),
						Basis.Datentypen.UtilDouble.NZ(r("Feld21")),
						Basis.Datentypen.UtilDouble.NZ(r("Feld22")),
						Basis.Datentypen.UtilDouble.NZ(r("Feld23")),
						Basis.Datentypen.UtilDouble.NZ(r("Feld24"))
					  }
					}
					ndx = ndx + 1
					msw.Zeilen.Add(zeiLe)
				End If
			Next
			cn.Close()
		End Using
		Me._stopWatch.Stop()
		Me._workDuration.Messwerte = Me._stopWatch.Elapsed
		Return res
	End Function

	''' <summary>
	''' Returns one structure's measurement columns from KDMWWarenkorbProvider, copied field by
	''' field into MWSpalte.
	''' </summary>
	Private Function GetMesswerteSpalten(MakroID As Integer) As List(Of MWSpalte)
		Dim drb = KDMWWarenkorbProvider.GetHeader(MakroID)
		Dim res = (From b In drb Select New MWSpalte() With {
			   .SpaltenNr = b.SpaltenNr,
			   .SpaltenName = b.SpaltenName,
			   .Bezeichnung = b.Bezeichnung,
			   .Typ = b.Typ,
			   .Visible = b.Visible
			}).ToList
		Return res
	End Function

	Private Function GetMesswerteZeilen(MesswerteBaumID As Integer) As List(Of MWZeile)
		' Tree ids of 0 or below return an empty list without calling the provider.
		If MesswerteBaumID <= 0 Then Return New List(Of MWZeile)
		'--------------------------------------
		Dim drb = KDMWWarenkorbProvider.GetMesswerte(MesswerteBaumID)
		' Keeps only the Wert text of each value, in the provider's order, and sets Status to 0.
		Dim res = (From b In drb Select New MWZeile() With {
					 .MesswertID = b.MesswertID,
					 .ZeilenNr = b.ZeilenNr,
					 .Werte = (From w In b.Werte Select w.Wert).ToList,
					 .Status = 0
					   }).ToList
		Return res
	End Function

	''' <summary>
	''' Builds one history text per equipment from the job headers in KleinteilKopf that are linked
	''' through AusstattungsNummer. Only equipment listed in KD_Temp_Export for this computer is
	''' included.
	''' </summary>
	Private Function GetAusstattungenHistorien(Ausstattungen As List(Of KDAusstattung)) As List(Of KDHistorieAnlage)
		Me._stopWatch.Start()
		Dim res As New List(Of KDHistorieAnlage)
		Using cn As New SqlClient.SqlConnection(Basis.Datenbank.SqlConnect.GetConnectionString)
			cn.Open()
			Dim sqlcomm As New SqlClient.SqlCommand
			sqlcomm.Connection = cn
			sqlcomm.CommandTimeout = 600
			' ROW_NUMBER restarts for each AnlageID in newest-first order, using ErfassungsDatum
			' with Nummer as tie-break. The outer filter keeps Row# 1 to 20, so at most the 20
			' latest jobs per equipment are read.
			sqlcomm.CommandText = " SELECT tmpVorg.*  " &
								"FROM   " &
								"(SELECT ROW_NUMBER() OVER(PARTITION BY tmpA.AnlageID ORDER BY tmpA.AnlageID, kt.ErfassungsDatum DESC, kt.Nummer DESC) AS [Row#],    " &
								"tmpA.AnlageID,   " &
								"kt.ErfassungsDatum, kt.Nummer, kt.Termin, kt.Monteur, kt.ArbeitsauftragBemerkung,   " &
								"kt.Beschreibung, kt.DurchgeführteArbeiten    " &
								"FROM KleinteilKopf As kt    " &
								"INNER JOIN  [KD_Temp_Export] AS tmpA ON tmpA.AnlageID=kt.AusstattungsNummer   " &
								"WHERE tmpA.RechnerId=@RechnerId) As tmpVorg  " &
								"WHERE tmpVorg.[Row#] <= 20  " &
								"ORDER BY tmpVorg.AnlageID, tmpVorg.ErfassungsDatum DESC, tmpVorg.Nummer DESC "
			sqlcomm.Parameters.AddWithValue("@RechnerId", Basis.Datenbank.SqlConnect.GetSqlComputerId())
			'-----------------------
			Dim ds As New DataSet
			Using da As New SqlClient.SqlDataAdapter(sqlcomm)
				da.Fill(ds)
			End Using
			Dim dt As DataTable = ds.Tables(0)
			Dim ha As New KDHistorieAnlage With {.AnlageID = 0}
			For Each r As DataRow In dt.Rows
				Dim AnlageID = Basis.Datentypen.UtilInt.NZ(r("AnlageID"))
				' Rows arrive grouped by AnlageID, so a change of id starts a new history. Each
				' row's text block is then appended to Inhalt, which & treats as empty while it is
				' still Nothing.
				If AnlageID <> ha.AnlageID Then
					ha = New KDHistorieAnlage With {
					  .AnlageID = AnlageID
					}
					res.Add(ha)
				End If
				'-------------------
				ha.Inhalt &= GetHistorieText(r)
			Next
			cn.Close()
		End Using
		Me._stopWatch.Stop()
		Me._workDuration.AusstattungenHistorien = Me._stopWatch.Elapsed
		Return res
	End Function

	Private Function GetAdressenHistorien() As List(Of KDHistorieAdresse)
		Me._stopWatch.Start()
		Dim res As New List(Of KDHistorieAdresse)
		Using cn As New SqlClient.SqlConnection(Basis.Datenbank.SqlConnect.GetConnectionString)
			cn.Open()
			Dim sqlcomm As New SqlClient.SqlCommand
			sqlcomm.Connection = cn
			sqlcomm.CommandTimeout = 600
			' The DISTINCT subquery reduces KD_Temp_Export to one row per address. If the table
			' holds several rows for one address, each job would otherwise appear once per such
			' row. Jobs match on KundenNummer, and again only the 20 newest per address are kept.
			sqlcomm.CommandText = " SELECT tmpVorg.*  " &
								"FROM   " &
								"(SELECT ROW_NUMBER() OVER(PARTITION BY tmp.AdrNummer ORDER BY tmp.AdrNummer, " &
								"kt.ErfassungsDatum DESC, kt.Nummer DESC) AS [Row#],    " &
								"tmp.AdrNummer,   " &
								"kt.ErfassungsDatum, kt.Nummer, kt.Termin, kt.Monteur, kt.ArbeitsauftragBemerkung,   " &
								"kt.Beschreibung, kt.DurchgeführteArbeiten    " &
								"FROM KleinteilKopf As kt    " &
								"INNER JOIN (    " &
								"SELECT DISTINCT tmpA.AdrNummer     " &
								"FROM [KD_Temp_Export] AS tmpA     " &
								"WHERE RechnerId=@RechnerId) As tmp ON    " &
								"(tmp.AdrNummer=kt.KundenNummer)) As tmpVorg  " &
								"WHERE tmpVorg.[Row#] <= 20  " &
								"ORDER BY tmpVorg.AdrNummer, tmpVorg.ErfassungsDatum DESC, tmpVorg.Nummer DESC "
			sqlcomm.Parameters.AddWithValue("@RechnerId", Basis.Datenbank.SqlConnect.GetSqlComputerId())
			'-----------------------
			Dim ds As New DataSet
			Using da As New SqlClient.SqlDataAdapter(sqlcomm)
				da.Fill(ds)
			End Using
			Dim dt As DataTable = ds.Tables(0)
			Dim ha As New KDHistorieAdresse With {.AdrNummer = 0}
			For Each r As DataRow In dt.Rows
				Dim AdrNummer = Basis.Datentypen.UtilInt.NZ(r("AdrNummer"))
				' Same grouping and appending as for equipment, keyed by AdrNummer instead of
				' AnlageID.
				If AdrNummer <> ha.AdrNummer Then
					ha = New KDHistorieAdresse With {
					  .AdrNummer = AdrNummer
					}
					res.Add(ha)
				End If
				'-------------------
				ha.Inhalt &= GetHistorieText(r)
			Next
			cn.Close()
		End Using
		Me._stopWatch.Stop()
		Me._workDuration.AdressenHistorien = Me._stopWatch.Elapsed
		Return res
	End Function

	''' <summary>
	''' Formats one job as a text block. Vorgang and Termin are always written, with "nicht
	''' angegeben" as the NZ fallback. Monteur and the planned work are written only when filled.
	''' The completed work comes from DurchgeführteArbeiten, falls back to Beschreibung, and is left
	''' out when both are empty. For example, job 1234 with no Termin, no Monteur, an empty
	''' DurchgeführteArbeiten and the Beschreibung "Filter getauscht" yields three lines: "Vorgang:
	''' 1234", "Termin: nicht angegeben", "Durchgeführte Arbeiten: Filter getauscht".
	''' </summary>
	Private Function GetHistorieText(r As DataRow) As String
		Dim sb As New Text.StringBuilder
		sb.AppendLine("Vorgang: " + Basis.Datentypen.UtilString.NZ(r("Nummer"), "nicht angegeben"))
		sb.AppendLine("Termin: " + Basis.Datentypen.UtilString.NZ(r("Termin"), "nicht angegeben"))
		If Not Basis.Datentypen.UtilString.IsStringLeer(r("Monteur")) Then
			sb.AppendLine("Monteur: " + Basis.Datentypen.UtilString.NZ(r("Monteur"), "nicht angegeben"))
		End If
		If Not Basis.Datentypen.UtilString.IsStringLeer(r("ArbeitsauftragBemerkung")) Then
			sb.AppendLine("Durchzuführende Arbeiten: " + Basis.Datentypen.UtilString.NZ(r("ArbeitsauftragBemerkung"), "nicht angegeben"))
		End If
		If Not Basis.Datentypen.UtilString.IsStringLeer(r("DurchgeführteArbeiten")) Then
			sb.AppendLine("Durchgeführte Arbeiten: " + Basis.Datentypen.UtilString.NZ(r("DurchgeführteArbeiten"), "nicht angegeben"))
		ElseIf Not Basis.Datentypen.UtilString.IsStringLeer(r("Beschreibung")) Then
			sb.AppendLine("Durchgeführte Arbeiten: " + Basis.Datentypen.UtilString.NZ(r("Beschreibung"), "nicht angegeben"))
		Else
			'--
		End If
		' The trailing empty line separates the blocks once the histories concatenate them.
		sb.AppendLine()
		Return sb.ToString
	End Function

	Private Sub Log(Meldung As String)
		' Progress messages are logged at level unkritisch.
		Me.Log(Meldung, Basis.ProgLog.Wichtigkeit.unkritisch)
	End Sub

	Private Sub Log(Meldung As String, Level As Basis.ProgLog.Wichtigkeit)
		If Me._logCallback IsNot Nothing Then
			Me._logCallback.Invoke(Meldung, Level)
		Else
			' Without a callback, the level is dropped and only the message text is printed.
			Debug.Print(Meldung)
		End If
	End Sub

	''' <summary>
	''' Filled step by step by GetStammdaten. WorkDuration is always set, while the list properties
	''' of steps not reached before a cancel stay Nothing.
	''' </summary>
	Public Class StammdatenResult
		Public Property Adressen As List(Of KDAdresse)
		Public Property AusstattungenMakros As List(Of KDAusstattungMakro)
		Public Property Ausstattungen As List(Of KDAusstattung)
		Public Property Brennstoffe As List(Of KDBrennstoff)
		Public Property MesswerteMakros As List(Of KDMesswerteMakro)
		Public Property Messwerte As List(Of KDMesswerte)
		Public Property AusstattungenHistorien As List(Of KDHistorieAnlage)
		Public Property AdressenHistorien As List(Of KDHistorieAdresse)
		Public Property WorkDuration As WorkDuration
	End Class

	''' <summary>
	''' One entry per loading step, each holding the shared stopwatch's cumulative Elapsed at the
	''' end of that step rather than the step's own duration.
	''' </summary>
	Public Class WorkDuration
		Public Property Adressen As TimeSpan
		Public Property AusstattungenMakros As TimeSpan
		Public Property Ausstattungen As TimeSpan
		Public Property Brennstoffe As TimeSpan
		Public Property MesswerteMakros As TimeSpan
		Public Property Messwerte As TimeSpan
		Public Property AusstattungenHistorien As TimeSpan
		Public Property AdressenHistorien As TimeSpan
	End Class
End Class
End Namespace
