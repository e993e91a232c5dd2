' Registers and prints the receivables lists (outgoing invoices, detail bookings, dunning
' proposals, due dates, securities, statistics and direct-debit batches) and prints a batch of
' transfer forms. Most lists have two methods. A CreateFormulartyp_ method registers the form type
' from sample rows whose column aliases define the fields the layout can use. A Drucken_ method
' later runs the real queries with the same aliases and passes a header dataset and a detail
' dataset to the print engine. The print methods read only rows tagged with this workstation's SQL
' computer id, and in DebiVerw_TempAuswahl only those with Auswahl=1, so those rows must be in
' place before printing. Caller-supplied sort direction and grouping type go through two shared
' check helpers before they are spliced into ORDER BY clauses.
Imports Quatero.Basis.Datenbank.SqlConnect
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Debitoren.Allgemein
Imports quatero.Druckengine
Imports quatero.Druckengine.clsAllgemeinWasAlleBrauchen
Imports quatero.Druckengine.clsLLDruckDatenEmpfänger
Imports Quatero.Basis
Imports Quatero.Basis.IxmeTo
Imports System.Text.RegularExpressions

''' <summary>
''' Has no fields. Each method creates its own command through DebiConnect.SqlConnector and builds
''' its own datasets, so no state carries over from one call to the next.
''' </summary>
Public Class DebiDruckProvider

	''' <summary>
	''' Form type ids. A list's create method passes the same member to CreateFormularTyp that its
	''' print method passes to clsAllgemeinerLLDatenProvider, so the two must stay paired for each
	''' list.
	''' </summary>
	Enum FormularTyp
		''' <summary>
		''' The member name is used as spelled by both Mahnvorschlagsliste methods and by nothing
		''' else here.
		''' </summary>
		Manhvorschlagsliste = 6010
		Rechnungsausgangsliste = 6011
		Detailbuchungsliste = 6012
		Überweisungsträger = 6013
		Statistik = 6014
		Sicherheitenliste = 6015
		Fälligkeitsliste = 6016
		Bankeinzugsliste = 6017
	End Enum

#Region " Formulartyp anlegen "

#Region "Rechnungsausgangsliste"
	''' <summary>
	''' Legt die benötigten Listenstapeldateien und alle relevanten Datenbankeinträge an.
	''' </summary>
	''' <returns>True==OK.</returns>
	''' <remarks></remarks>
	Function CreateFormulartyp_Rechnungsausgangsliste() As Boolean

		'Leeren Datensatz mit allen benötigten Feldbezeichnungen generieren
		Dim cmd As SqlClient.SqlCommand = DebiConnect.SqlConnector.CreateSqlCommand()
		' The header sample carries the three header fields the layout may use. SELECT TOP 1
		' constants FROM Adressen yields the row only when Adressen holds at least one record;
		' otherwise the table has the columns but no row.
		cmd.CommandText =
		 "SELECT TOP 1 'alle Rechnungen' As Rechnungen, 'KdNr' As GruppiertNach, 'Sortierung nach RechNr, Eingrenzung: keine' As EingrenzText FROM Adressen "

		' GetData's table is wrapped in its own DataSet because CreateFormularTyp takes the header
		' and the detail data as two separate datasets.
		Dim leerTable As DataTable = DebiConnect.SqlConnector.GetData(cmd)
		Dim leerDs As New DataSet
		leerDs.Tables.Add(leerTable)

		' The detail sample's aliases must match those selected by Drucken_Rechnungsausgangsliste,
		' because the layout registered from this row is filled later from that query. The literal
		' values only serve as sample content for the designer.
		cmd.CommandText = _
		 "SELECT TOP 1 1005 As KdNr, 'Müller GmbH' As KdName, 'Müller' As KdSuchName, 'Musterstraße 1' As KdStrasse," & _
		 " '97076' As KdPLZ," & _
		 " 'Würzburg' As KdOrt, '0000 000000' As KdTelefon, " & _
		 " 'RE98980' As RechNr, 'V09/1890' As [VorgNr_ProjektNr], '05.01.2010' As RechDatum, '15.01.2010' As ZahlDatum, 123 As Brutto, 3 As Mahngebühr, 1 As Mahnstufe, '10.02.2010' As MahnDatum," & _
		 " 50 As ZahlungGesamt, 0 As Skonto, 0 As Minderung, 0 As [Sicherheit_Gew]," & _
		 " 0 As Gutschrift, 0 As Bürgschaft, 0 As Fremdleistung, 0 As Lohn, 0 As Material, 0 As Sonderwartung," & _
		 " 0 As Wartung, 73 As OPBetrag, '15.02.2010' As FälligAm, 19 As UST, '8020' As GegenKonto, '50400' As Konto, '001' As Kostenstelle, 15 As Zahlungsziel, 0 As Skontoziel, 0 As Bankeinzug, 'TestRech Bemerkungstext' As Bemerkung," & _
		 " 'Administrator' As Sachbearbeiter, 'Müller' As Gruppierung, 'Gruppierbemerkung' As GruppierungBemerkung," & _
		 " '1. Stock Heizkörper tauschen.' As ArbeitsauftragBemerkung," & _
		 " 'verrechnete Gutschrift(en): Gs10339 134.20' As VerrechneteGutschriften," & _
		 " 1 As Mahnen," & _
		 " 'Schlussrechnung' As KontoEvrovan, 'Externe Bemerkung Text' As ExtBemerkung, '002' As KostenstelleBuchung " & _
		 " FROM Adressen "

		' Same TOP 1 rule as the header: an empty Adressen table gives a column-only detail table.
		Dim MainTable As DataTable = DebiConnect.SqlConnector.GetData(cmd)
		Dim mainDs As New DataSet
		mainDs.Tables.Add(MainTable)

		' Formulartext bestimmen
		Dim frmTyp = New clsCreateFormulartyp

		' Formulartyp anlegen
		frmTyp.CreateFormularTyp(GetSqlCon(), _
		 FormularTyp.Rechnungsausgangsliste, 1, 2,
		 "$Daten$Formular\" & "Debi_Rechausg_L.LST",
		 "Debitoren.Rechnungsausgangsliste",
		 "Debitoren Rechnungsausgangsliste",
		 "1.Vorlage",
		 leerDs, mainDs)

		' Returns True without checking anything that CreateFormularTyp did.
		Return True

	End Function
#End Region

#Region "Rechnungsausgangsliste"
	''' <summary>
	''' Druckt die Rechnungsausgangsliste-Liste.
	''' </summary>
	''' <param name="Vorschau"></param>
	''' <param name="DruckVorlage"></param>
	''' <param name="Sortierrichtung"></param>
	''' <returns></returns>
	''' <remarks></remarks>
	Function Drucken_Rechnungsausgangsliste(
	 ByVal Vorschau As Boolean, ByVal DruckVorlage As Integer,
	 ByVal Sortierrichtung As String, ByVal GruppierungsTyp As String,
	 Optional ByVal FilterString1 As String = "", Optional ByVal FilterString2 As String = "") _
	  As Boolean

		' The computer id scopes both queries below to this workstation's rows, so several
		' machines can hold selections in the same table side by side.
		Dim ComputerID As String = DebiConnect.SqlConnector.GetSqlComputerId()

		Dim cmd As SqlClient.SqlCommand = DebiConnect.SqlConnector.CreateSqlCommand()
		' Rechnungen and GruppiertNach come from the first selected row, and EingrenzText comes
		' from the caller. When nothing is selected for this machine, the header table is empty.
		cmd.CommandText =
		 "SELECT TOP 1 Rechnungen, GruppiertNach, @EingrenzText As EingrenzText " & _
		 "FROM DebiVerw_TempAuswahl " & _
		 "WHERE RechnerId=@RechnerID AND Auswahl=1"
		' If() turns a Nothing filter into an empty string, so the parameter always carries a
		' value.
		cmd.Parameters.AddWithValue("@EingrenzText", If(FilterString2, ""))
		' This parameter stays on cmd and is reused by the detail query below. Clearing
		' cmd.Parameters between the two queries would leave @RechnerID undefined there.
		cmd.Parameters.AddWithValue("@RechnerID", ComputerID)

		Dim SubTable As DataTable = DebiConnect.SqlConnector.GetData(cmd)
		Dim subDs As New DataSet
		subDs.Tables.Add(SubTable)

		' CONVERT style 104 renders dates as dd.mm.yyyy text. The CASE maps 0 to 0 and every other
		' value, NULL included, to 1. An invoice appears once per matching row of each joined
		' table, and keeps NULL fields where a join finds nothing. Gruppierung is cast to the
		' checked type before sorting: as INT, '9' sorts before '10', while as VARCHAR '10' comes
		' first. Every selected Gruppierung must convert to that type, or SQL Server raises a
		' conversion error.
		cmd.CommandText = _
		 "SELECT d.KdNr, d.KdName, a.SuchName As KdSuchname, a.Straße As KdStrasse," & _
		 " a.PLZ As KdPLZ, a.Ort As KdOrt, a.Telefon As KdTelefon, d.RechNr, d.VorgNr As [VorgNr_ProjektNr], CONVERT(VARCHAR(10), d.RechDatum, 104) As RechDatum, CONVERT(VARCHAR(10), d.Zahldatum, 104) As Zahldatum, d.RechBetrag As Brutto, d.Mahngebühr, d.Mahnstufe, CONVERT(VARCHAR(10), d.MahnDatum, 104) As MahnDatum," & _
		 " d.ZahlungBisher As ZahlungGesamt, d.Skonto, d.Minderung, d.[Sicherheit/Gew] As [Sicherheit_Gew], d.Gutschrift, d.Bürgschaft, d.Fremdleistung, d.Lohn, d.Material, d.Sonderwartung," & _
		 " d.Wartung, d.OPBetrag, CONVERT(VARCHAR(10), d.FälligAm, 104) As FälligAm, d.UST, d.GegenKonto, d.Konto, d.Kostenstelle, d.Zahlungsziel, d.Skontoziel, d.Bankeinzug, d.Bemerkung, d.Sachbearbeiter, d.Gruppierung, d.GruppierungBemerkung," & _
		 " t.ArbeitsauftragBemerkung, vg.VerrechneteGutschriften," & _
		 " CASE d.Mahnen WHEN 0 THEN 0 ELSE 1 END As Mahnen," & _
		 " d.KontoEvrovan, d.ExtBemerkung, d.KST_Buchung As KostenstelleBuchung " & _
		 " FROM DebiVerw_TempAuswahl As d" & _
		 " LEFT OUTER JOIN Adressen a ON a.Nummer=d.KdNr AND (a.Gruppe=1 OR a.Gruppe IS NULL)" & _
		 " LEFT OUTER JOIN KT_ABA_Termin As t ON t.Nummer=d.VorgNr AND t.LfdNr='01'" & _
		 " LEFT OUTER JOIN DebiVerwVerbuchteGutschriftenView As vg ON vg.RechNr=d.RechNr" & _
		 " WHERE d.RechnerId=@RechnerID AND d.Auswahl=1" & _
		 " Order By CONVERT(" & PruefeDatentyp(GruppierungsTyp) & ", Gruppierung) " & PruefeSortierrichtung(Sortierrichtung) & ", d.RechDatum, d.RechNr"

		Dim MainTable As DataTable = DebiConnect.SqlConnector.GetData(cmd)
		Dim MainDs As New DataSet
		MainDs.Tables.Add(MainTable)

		' Vorschau chooses preview or direct print mode. DatenPfad and LokalerPfad are passed
		' through to the engine unchanged.
		Dim LLDruck As New clsDruckAllgemein(CInt( _
		 IIf(Vorschau, evrovanDruckAusgabeModus.Vorschau, evrovanDruckAusgabeModus.Drucken)),
		 Quatero.Basis.App.ProgPfad.DatenPfad, Quatero.Basis.App.ProgPfad.LokalerPfad)

		' subDs is the header and MainDs the detail. The display name is the same text used as
		' description when the form type was registered.
		LLDruck.AddDocument(New clsAllgemeinerLLDatenProvider(FormularTyp.Rechnungsausgangsliste, DruckVorlage, _
		 subDs, MainDs, "Debitoren Rechnungsausgangsliste"), "Debitoren Rechnungsausgangsliste")

	End Function


#End Region

#Region "Detailbuchungsliste"


	''' <summary>
	''' Legt die benötigten Listenstapeldateien und alle relevanten Datenbankeinträge an.
	''' </summary>
	''' <returns>True==OK.</returns>
	''' <remarks></remarks>
	Function CreateFormulartyp_Detailbuchungsliste() As Boolean

		'Leeren Datensatz mit allen benötigten Feldbezeichnungen generieren
		Dim cmd As SqlClient.SqlCommand = DebiConnect.SqlConnector.CreateSqlCommand()
		' Same header sample as the outgoing invoice list, except that the grouping shown is
		' RechNr.
		cmd.CommandText = _
		 "SELECT TOP 1 'alle Rechnungen' As Rechnungen, 'RechNr' As GruppiertNach, 'Sortierung nach RechNr, Eingrenzung: keine' As EingrenzText FROM Adressen "

		Dim leerTable As DataTable = DebiConnect.SqlConnector.GetData(cmd)
		Dim leerDs As New DataSet
		leerDs.Tables.Add(leerTable)

		' The detail sample adds the SH column. Its aliases must match the detail query in
		' Drucken_Detailbuchungsliste.
		cmd.CommandText = _
		 "SELECT TOP 1 'Schlussrechnung' As KontoEvrovan, 1005 As KdNr, 'Müller GmbH' As KdName, 'Müller' As KdSuchName, " & _
		 " 'RE98980' As RechNr, 'V09/1890' As [VorgNr_ProjektNr], '05.01.2010' As RechDatum, '15.01.2010' As ZahlDatum, 123 As Brutto, 3 As Mahngebühr, 1 As Mahnstufe, '10.02.2010' As MahnDatum, " & _
		 " 50 As ZahlungGesamt, 0 As Skonto, 0 As Minderung, 0 As [Sicherheit_Gew]," & _
		 " 0 As Gutschrift, 0 As Bürgschaft, 0 As Fremdleistung, " & _
		 " 0 As Lohn, 0 As Material, 0 As Sonderwartung, " & _
		 " 0 As Wartung, 73 As OPBetrag, '15.02.2010' As FälligAm, 19 As UST, '8020' As GegenKonto, '50400' As Konto, " & _
		 " '001' As Kostenstelle, 30 As Zahlungsziel, 0 As Skontoziel, 0 As Bankeinzug, 'TestRech Bemerkungstext' As Bemerkung, " & _
		 " 'Administrator' As Sachbearbeiter, 'RE98980' As Gruppierung, 'Gruppierbemerkung' As GruppierungBemerkung, " & _
		 " 'S' As SH, '002' As KostenstelleBuchung " & _
		 " FROM Adressen "

		Dim MainTable As DataTable = DebiConnect.SqlConnector.GetData(cmd)
		Dim mainDs As New DataSet
		mainDs.Tables.Add(MainTable)

		' Formulartext bestimmen
		Dim frmTyp = New clsCreateFormulartyp

		' Formulartyp anlegen
		frmTyp.CreateFormularTyp(GetSqlCon(), _
		 FormularTyp.Detailbuchungsliste, 1, 2, _
		 "$Daten$Formular\" & "Debi_DetailBuch_L.LST", _
		 "Debitoren.Detailbuchungsliste", _
		 "Debitoren Detailbuchungsliste", _
		 "1.Vorlage", _
		 leerDs, mainDs)

		Return True

	End Function

	''' <summary>
	''' Uses the same header query as the outgoing invoice list. The detail rows have a fixed order,
	''' first by RechNr and then by RechDatum.
	''' </summary>
	Function Drucken_Detailbuchungsliste(
	 ByVal Vorschau As Boolean, ByVal DruckVorlage As Integer, _
	 ByVal Sortierrichtung As String, ByVal GruppierungsTyp As String,
	 Optional ByVal FilterString1 As String = "", Optional ByVal FilterString2 As String = "") _
	 As Boolean

		Dim ComputerID As String = DebiConnect.SqlConnector.GetSqlComputerId()

		Dim cmd As SqlClient.SqlCommand = DebiConnect.SqlConnector.CreateSqlCommand()
		cmd.CommandText = _
		 "SELECT TOP 1 Rechnungen, GruppiertNach, @EingrenzText As EingrenzText " & _
		 "FROM DebiVerw_TempAuswahl " & _
		 "WHERE RechnerId=@RechnerID AND Auswahl=1"
		' A Nothing filter becomes an empty string here as well.
		cmd.Parameters.AddWithValue("@EingrenzText", If(FilterString2, ""))
		' This parameter is still present when cmd runs the detail query, which needs it too.
		cmd.Parameters.AddWithValue("@RechnerID", ComputerID)
		Dim SubTable As DataTable = DebiConnect.SqlConnector.GetData(cmd)
		Dim subDs As New DataSet
		subDs.Tables.Add(SubTable)

		' d.RechDatum in the ORDER BY is qualified, so it sorts on the stored date and not on the
		' dd.mm.yyyy text alias of the same name. Addresses count only with Gruppe 1 or no Gruppe.
		cmd.CommandText = _
		 "SELECT d.KontoEvrovan, d.KdNr, d.KdName, a.SuchName As KdSuchname, d.RechNr, d.VorgNr As [VorgNr_ProjektNr], " & _
		 " CONVERT(VARCHAR(10), d.RechDatum, 104) As RechDatum, CONVERT(VARCHAR(10), d.Zahldatum, 104) As ZahlDatum, d.RechBetrag As Brutto, " & _
		 " d.Mahngebühr, d.Mahnstufe, CONVERT(VARCHAR(10), d.MahnDatum, 104) As MahnDatum, " & _
		 " d.ZahlungBisher As ZahlungGesamt, d.Skonto, d.Minderung, d.[Sicherheit/Gew] As [Sicherheit_Gew], d.Gutschrift, d.Bürgschaft, " & _
		 " d.Fremdleistung, d.Lohn, d.Material, d.Sonderwartung, " & _
		 " d.Wartung, d.OPBetrag, CONVERT(VARCHAR(10), d.FälligAm, 104) As FälligAm, d.UST, d.GegenKonto, d.Konto, d.Kostenstelle, " & _
		 " d.Zahlungsziel, d.Skontoziel, d.Bankeinzug, d.Bemerkung, d.Sachbearbeiter, d.Gruppierung, d.GruppierungBemerkung, " & _
		 " d.SH, d.KST_Buchung As KostenstelleBuchung " & _
		 " FROM DebiVerw_TempAuswahl As d " & _
		 " LEFT JOIN Adressen a ON a.Nummer=d.KdNr And (a.Gruppe=1 Or a.Gruppe Is NULL) " & _
		 " WHERE d.RechnerId=@RechnerID AND d.Auswahl=1" & _
		 " Order By d.RechNr, d.RechDatum "

		Dim MainTable As DataTable = DebiConnect.SqlConnector.GetData(cmd)
		Dim MainDs As New DataSet
		MainDs.Tables.Add(MainTable)

		' Vorschau again decides between preview and print.
		Dim LLDruck As New clsDruckAllgemein(CInt( _
		 IIf(Vorschau, evrovanDruckAusgabeModus.Vorschau, evrovanDruckAusgabeModus.Drucken)),
		 Quatero.Basis.App.ProgPfad.DatenPfad, Quatero.Basis.App.ProgPfad.LokalerPfad)

		' Template number, header and detail datasets go to the engine under the list's display
		' name.
		LLDruck.AddDocument(New clsAllgemeinerLLDatenProvider(FormularTyp.Detailbuchungsliste, DruckVorlage,
		  subDs, MainDs, "Debitoren Detailbuchungsliste"),
		 "Debitoren Detailbuchungsliste")
	End Function

#End Region

#Region "Mahnvorschlagsliste"

	''' <summary>
	''' Legt die benötigten Listenstapeldateien und alle relevanten Datenbankeinträge an.
	''' </summary>
	''' <returns>True==OK.</returns>
	''' <remarks></remarks>
	Function CreateFormulartyp_Mahnvorschlagsliste() As Boolean

		'Leeren Datensatz mit allen benötigten Feldbezeichnungen generieren
		Dim cmd As SqlClient.SqlCommand = DebiConnect.SqlConnector.CreateSqlCommand()
		' The dunning header has only a title and the restriction text. Both are filled from
		' caller arguments when printing.
		cmd.CommandText = _
		 "SELECT TOP 1 'alle Mahnstufen' As MahnstufenTitel, 'Sortierung nach RechNr, Eingrenzung: keine' As EingrenzText FROM Adressen "

		Dim leerTable As DataTable = DebiConnect.SqlConnector.GetData(cmd)
		Dim leerDs As New DataSet
		leerDs.Tables.Add(leerTable)

		' The detail sample adds Bonität, the overdue days UeberT and the full customer address.
		' These aliases must match Drucken_Mahnvorschlagsliste.
		cmd.CommandText = _
		 "SELECT TOP 1 1005 As KdNr, 'Müller GmbH' As KdName, 'Müller' As KdSuchName," & _
		 " 'RE98980' As RechNr, 'V09/1890' As [VorgNr_ProjektNr], '05.01.2010' As RechDatum, '15.01.2010' As ZahlDatum, 123 As Brutto, 3 As Mahngebühr, 1 As Mahnstufe, '05.02.2010' As MahnDatum," & _
		 " 50 As ZahlungGesamt, 0 As Skonto, 0 As Minderung, 0 As [Sicherheit_Gew]," & _
		 " 0 As Gutschrift, 0 As Bürgschaft, 0 As Fremdleistung, 0 As Lohn, 0 As Material, 0 As Sonderwartung," & _
		 " 0 As Wartung, 73 As OPBetrag, '15.02.2010' As FälligAm, 19 As UST, '8020' As GegenKonto, '50400' As Konto, '001' As Kostenstelle, 30 As Zahlungsziel, 0 As Skontoziel, 0 As Bankeinzug, 'TestRech Bemerkungstext' As Bemerkung," & _
		 " 'Administrator' As Sachbearbeiter, 'Müller' As Gruppierung, 'Gruppierbemerkung' As GruppierungBemerkung, 5 As Bonität, 45 As UeberT, 1 As Mahnen," & _
		 " 'Müllerstraße 105' As KdStrasse, '97076' AS KdPLZ, 'Würzburg' AS KdOrt, 'D' As KdLand, 'Müller und Meister' As KdName2, 'Meisterbetrieb' As KdName3, 'Firma' As KdAnrede, 'Herr Müller Junior' As KdzuHänden, " & _
		 " 'Externe Bemerkung Text' As ExtBemerkung " & _
		 " FROM Adressen "

		' Wrapped in a DataSet for CreateFormularTyp, like the header.
		Dim MainTable As DataTable = DebiConnect.SqlConnector.GetData(cmd)
		Dim MainDs As New DataSet
		MainDs.Tables.Add(MainTable)

		' Formulartext bestimmen
		Dim FormularTypErzeuger = New clsCreateFormulartyp

		' Formulartyp anlegen
		FormularTypErzeuger.CreateFormularTyp(GetSqlCon(), FormularTyp.Manhvorschlagsliste, 1, 2,
		  "$Daten$Formular\" & "Debi_Mahnvorschl_L.LST",
		 "Debitoren.Mahnvorschlagsliste",
		 "Debitoren Mahnvorschlagsliste",
		 "1.Vorlage",
		 leerDs, MainDs)

		' Returns True without checking the registration result.
		Return True

	End Function

	''' <summary>
	''' Druckt die Mahnvorschlagsliste.
	''' </summary>
	''' <param name="Vorschau"></param>
	''' <param name="DruckVorlage"></param>
	''' <param name="Sortierrichtung"></param>
	''' <param name="GruppierungsTyp"></param>
	''' <returns>True==OK.</returns>
	''' <remarks></remarks>
	Function Drucken_Mahnvorschlagsliste(
	 ByVal Vorschau As Boolean, ByVal DruckVorlage As Integer, _
	 ByVal Sortierrichtung As String, ByVal GruppierungsTyp As String,
	 Optional ByVal FilterString1 As String = "", Optional ByVal FilterString2 As String = "") _
	 As Boolean

		' Scopes both queries to this workstation's selection.
		Dim ComputerID As String = DebiConnect.SqlConnector.GetSqlComputerId()

		Dim cmd As SqlClient.SqlCommand = DebiConnect.SqlConnector.CreateSqlCommand()
		' Both header values come from the caller, with FilterString1 as the title. FROM and WHERE
		' only decide whether a row exists: with no selected invoice, the header table is empty.
		cmd.CommandText = _
		 "SELECT TOP 1 @MahnstufenTitel As MahnstufenTitel, @EingrenzText As EingrenzText" & _
		 " FROM DebiVerw_TempAuswahl" & _
		 " WHERE RechnerId=@RechnerID AND Auswahl=1"
		' A Nothing title becomes an empty string.
		cmd.Parameters.AddWithValue("@MahnstufenTitel", If(FilterString1, ""))
		cmd.Parameters.AddWithValue("@EingrenzText", If(FilterString2, ""))
		cmd.Parameters.AddWithValue("@RechnerID", ComputerID)

		Dim SubTable As DataTable = DebiConnect.SqlConnector.GetData(cmd)
		Dim subDs As New DataSet
		subDs.Tables.Add(SubTable)

		' UeberT counts the days from FälligAm to now: a due date ten days back gives 10, a future
		' one a negative number, and a NULL due date gives NULL. Address columns come from the
		' Adressen row with Gruppe 1 or no Gruppe, and stay NULL when none exists. The first sort
		' key is Gruppierung, cast to the checked type and ordered in the checked direction.
		cmd.CommandText = _
		 "SELECT d.KdNr, d.KdName, a.SuchName As KdSuchName, d.RechNr, d.VorgNr As [VorgNr_ProjektNr], CONVERT(VARCHAR(10), d.RechDatum, 104) As RechDatum, CONVERT(VARCHAR(10), d.Zahldatum, 104) As Zahldatum, d.RechBetrag As Brutto, d.Mahngebühr, d.Mahnstufe, CONVERT(VARCHAR(10), d.MahnDatum, 104) As MahnDatum," & _
		 " d.ZahlungBisher As ZahlungGesamt, d.Skonto, d.Minderung, d.[Sicherheit/Gew] As [Sicherheit_Gew], d.Gutschrift, d.Bürgschaft, d.Fremdleistung, d.Lohn, d.Material, d.Sonderwartung, " & _
		 " d.Wartung, d.OPBetrag, CONVERT(VARCHAR(10), d.FälligAm, 104) As FälligAm, d.UST, d.GegenKonto, d.Konto, d.Kostenstelle, d.Zahlungsziel, d.Skontoziel, d.Bankeinzug, d.Bemerkung, d.Sachbearbeiter, d.Gruppierung, d.GruppierungBemerkung, a.Bonität, " & _
		 " CONVERT(INTEGER, DATEDIFF(day, d.FälligAm, GETDATE())) As UeberT, CASE d.Mahnen WHEN 0 THEN 0 ELSE 1 END As Mahnen, " & _
		 " a.Straße As KdStrasse, a.PLZ AS KdPLZ, a.Ort AS KdOrt, a.Land As KdLand, a.Name2 As KdName2, a.Name3 As KdName3, a.Anrede As KdAnrede, a.zuHänden As KdzuHänden, " & _
		 " d.ExtBemerkung " & _
		 " FROM DebiVerw_TempAuswahl As d" & _
		 " LEFT JOIN Adressen a ON a.Nummer=d.KdNr AND (a.Gruppe=1 OR a.Gruppe IS NULL)" & _
		 " WHERE d.RechnerId=@RechnerID AND d.Auswahl=1" & _
		 " Order By CONVERT(" & PruefeDatentyp(GruppierungsTyp) & ", d.Gruppierung) " & PruefeSortierrichtung(Sortierrichtung) & ", RechDatum, d.RechNr"

		Dim MainTable As DataTable = DebiConnect.SqlConnector.GetData(cmd)
		Dim MainDs As New DataSet
		MainDs.Tables.Add(MainTable)

		' Print mode follows Vorschau.
		Dim LLDruck As New clsDruckAllgemein(CInt( _
		 IIf(Vorschau, evrovanDruckAusgabeModus.Vorschau, evrovanDruckAusgabeModus.Drucken)),
		 Quatero.Basis.App.ProgPfad.DatenPfad, Quatero.Basis.App.ProgPfad.LokalerPfad)

		' The enum member here must be the one used in CreateFormulartyp_Mahnvorschlagsliste.
		LLDruck.AddDocument(New clsAllgemeinerLLDatenProvider(FormularTyp.Manhvorschlagsliste, DruckVorlage,
		  subDs, MainDs, "Debitoren Mahnvorschlagsliste"),
		 "Debitoren Mahnvorschlagsliste")

	End Function


#End Region

#Region "Fälligkeitsliste"

	''' <summary>
	''' Legt die benötigten Listenstapeldateien und alle relevanten Datenbankeinträge an.
	''' </summary>
	''' <returns>True==OK.</returns>
	''' <remarks></remarks>
	Function CreateFormulartyp_Fälligkeitsliste() As Boolean

		'Leeren Datensatz mit allen benötigten Feldbezeichnungen generieren
		Dim cmd As SqlClient.SqlCommand = DebiConnect.SqlConnector.CreateSqlCommand()
		' Same header fields as the outgoing invoice list.
		cmd.CommandText = _
		 "SELECT TOP 1 'alle Rechnungen' As Rechnungen, 'KdNr' As GruppiertNach, 'Sortierung nach RechNr, Eingrenzung: keine' As EingrenzText FROM Adressen "

		Dim leerTable As DataTable = DebiConnect.SqlConnector.GetData(cmd)
		Dim leerDs As New DataSet
		leerDs.Tables.Add(leerTable)

		' Detail sample without address, credit or overdue fields. It mirrors the columns of
		' Drucken_Fälligkeitsliste.
		cmd.CommandText = "SELECT TOP 1 1005 As KdNr, 'Müller GmbH' As KdName, 'Müller' As KdSuchName," & _
		 " 'RE98980' As RechNr, 'V09/1890' As [VorgNr_ProjektNr], '05.01.2010' As RechDatum, '15.01.2010' As ZahlDatum, 123 As Brutto, 3 As Mahngebühr, 1 As Mahnstufe, '10.02.2010' As MahnDatum, " & _
		 " 50 As ZahlungGesamt, 0 As Skonto, 0 As Minderung, 0 As [Sicherheit_Gew], " & _
		 " 0 As Gutschrift, 0 As Bürgschaft, 0 As Fremdleistung, 0 As Lohn, 0 As Material, 0 As Sonderwartung, " & _
		 " 0 As Wartung, 73 As OPBetrag, '15.02.2010' As FälligAm, 19 As UST, '8020' As GegenKonto, '50400' As Konto, '001' As Kostenstelle, 15 As Zahlungsziel, 0 As Skontoziel, 0 As Bankeinzug, 'TestRech Bemerkungstext' As Bemerkung, 'Administrator' As Sachbearbeiter, 'Müller' As Gruppierung, 'Gruppierbemerkung' As GruppierungBemerkung " & _
		 " FROM Adressen "

		Dim MainTable As DataTable = DebiConnect.SqlConnector.GetData(cmd)
		Dim MainDs As New DataSet
		MainDs.Tables.Add(MainTable)

		' Formulartext bestimmen
		Dim frmTyp = New clsCreateFormulartyp

		' Formulartyp anlegen
		frmTyp.CreateFormularTyp(GetSqlCon(), _
		 FormularTyp.Fälligkeitsliste, 1, 2, _
		 "$Daten$Formular\" & "Debi_Faellig_L.LST", _
		 "Debitoren.Fälligkeitsliste", _
		 "Debitoren Fälligkeitsliste", _
		 "1.Vorlage", _
		 leerDs, MainDs)

		Return True

	End Function

	''' <summary>
	''' Same header query as the outgoing invoice list. The detail rows are grouped by the cast
	''' Gruppierung, then ordered by date and invoice number.
	''' </summary>
	Function Drucken_Fälligkeitsliste(
	 ByVal Vorschau As Boolean, ByVal DruckVorlage As Integer, _
	 ByVal Sortierrichtung As String, ByVal GruppierungsTyp As String,
	 Optional ByVal FilterString1 As String = "", Optional ByVal FilterString2 As String = "") _
	 As Boolean

		Dim ComputerID As String = DebiConnect.SqlConnector.GetSqlComputerId()

		Dim cmd As SqlClient.SqlCommand = DebiConnect.SqlConnector.CreateSqlCommand()
		' The header is empty when no invoice is selected for this machine.
		cmd.CommandText = _
		 "SELECT TOP 1 Rechnungen, GruppiertNach, @EingrenzText As EingrenzText " & _
		 "FROM DebiVerw_TempAuswahl " & _
		 "WHERE RechnerId=@RechnerID AND Auswahl=1"
		' Nothing becomes an empty string.
		cmd.Parameters.AddWithValue("@EingrenzText", If(FilterString2, ""))
		cmd.Parameters.AddWithValue("@RechnerID", ComputerID)
		Dim SubTable As DataTable = DebiConnect.SqlConnector.GetData(cmd)
		Dim subDs As New DataSet
		subDs.Tables.Add(SubTable)


		' Gruppierung is cast to the checked type, so every selected value must convert, as in the
		' other grouped lists. Ties are broken by the stored invoice date and then by the invoice
		' number.
		cmd.CommandText = _
		 "SELECT d.KdNr, d.KdName, a.SuchName As KdSuchname, d.RechNr, d.VorgNr As [VorgNr_ProjektNr], CONVERT(VARCHAR(10), d.RechDatum, 104) As RechDatum, CONVERT(VARCHAR(10), d.Zahldatum, 104) As Zahldatum, d.RechBetrag As Brutto, d.Mahngebühr, d.Mahnstufe, CONVERT(VARCHAR(10), d.MahnDatum, 104) As MahnDatum, " & _
		 " d.ZahlungBisher As ZahlungGesamt, d.Skonto, d.Minderung, d.[Sicherheit/Gew] As [Sicherheit_Gew], d.Gutschrift, d.Bürgschaft, d.Fremdleistung, d.Lohn, d.Material, d.Sonderwartung, " & _
		 " d.Wartung, d.OPBetrag, CONVERT(VARCHAR(10), d.FälligAm, 104) As FälligAm, d.UST, d.GegenKonto, d.Konto, d.Kostenstelle, d.Zahlungsziel, d.Skontoziel, d.Bankeinzug, d.Bemerkung, d.Sachbearbeiter, d.Gruppierung, d.GruppierungBemerkung" & _
		 " FROM DebiVerw_TempAuswahl As d " & _
		 " LEFT JOIN Adressen a ON a.Nummer=d.KdNr AND (a.Gruppe=1 OR a.Gruppe IS NULL) " & _
		 " WHERE d.RechnerId=@RechnerID AND d.Auswahl=1" & _
		 " Order By CONVERT(" & PruefeDatentyp(GruppierungsTyp) & ", Gruppierung) " & PruefeSortierrichtung(Sortierrichtung) & ", d.RechDatum, d.RechNr"

		Dim MainTable As DataTable = DebiConnect.SqlConnector.GetData(cmd)
		Dim MainDs As New DataSet
		MainDs.Tables.Add(MainTable)

		' Print mode follows Vorschau.
		Dim LLDruck As New clsDruckAllgemein(CInt( _
		 IIf(Vorschau, evrovanDruckAusgabeModus.Vorschau, evrovanDruckAusgabeModus.Drucken)),
		 Quatero.Basis.App.ProgPfad.DatenPfad, Quatero.Basis.App.ProgPfad.LokalerPfad)

		' Uses the Fälligkeitsliste id, as the matching create method does.
		LLDruck.AddDocument(New clsAllgemeinerLLDatenProvider(FormularTyp.Fälligkeitsliste, DruckVorlage,
		  subDs, MainDs, "Debitoren Fälligkeitsliste"),
		 "Debitoren Fälligkeitsliste")

	End Function

#End Region

#Region "Sicherheitenliste"

	''' <summary>
	''' Legt die benötigten Listenstapeldateien und alle relevanten Datenbankeinträge an.
	''' </summary>
	''' <returns>True==OK.</returns>
	''' <remarks></remarks>
	Function CreateFormulartyp_Sicherheitenliste() As Boolean

		'Leeren Datensatz mit allen benötigten Feldbezeichnungen generieren
		Dim cmd As SqlClient.SqlCommand = DebiConnect.SqlConnector.CreateSqlCommand()
		' The securities header adds the Sicherheit field, which is filled from FilterString1 when
		' printing.
		cmd.CommandText = _
		 "SELECT TOP 1 'alle Rechnungen' As Rechnungen, 'KdNr' As GruppiertNach, 'Bürgschaften' As Sicherheit, 'Sortierung nach RechNr, Eingrenzung: keine' As EingrenzText FROM Adressen "

		Dim leerTable As DataTable = DebiConnect.SqlConnector.GetData(cmd)
		Dim leerDs As New DataSet
		leerDs.Tables.Add(leerTable)

		' The detail sample combines invoice data with contract dates, contract amount and remark.
		' Its aliases must match Drucken_Sicherheitenliste.
		cmd.CommandText = _
		 "SELECT TOP 1 1005 As KdNr, 'Müller GmbH' As KdName, 'Müller' As KdSuchName," & _
		 " '50400' As Konto, 'V09/1033' As [VorgNr_ProjektNr], " & _
		 " 'RE10384' As RechNr, '05.01.2010' As RechDatum, 12300 As Brutto, 10000 As OPBetrag, 19 As UST, '05.01.2010' As VertragBeginn, " & _
		 " '05.01.2012' As VertragEnde, '8050' As GegenKonto, 10000 As VertragBetrag, '70% für 2 Jahre' As VertragBemerkung, 'Bürgschaft' As KontoEvrovan, " & _
		 " 'Müller' As Gruppierung, 'Gruppierbemerkung' As GruppierungBemerkung " & _
		 " FROM Adressen "

		Dim MainTable As DataTable = DebiConnect.SqlConnector.GetData(cmd)
		Dim MainDs As New DataSet
		MainDs.Tables.Add(MainTable)

		' Formulartext bestimmen
		Dim frmTyp = New clsCreateFormulartyp

		' Formulartyp anlegen
		frmTyp.CreateFormularTyp(GetSqlCon(), FormularTyp.Sicherheitenliste, 1, 2, _
		 "$Daten$Formular\" & "Debi_Sich_L.LST", _
		 "Debitoren.Sicherheitenliste", _
		 "Debitoren Sicherheitenliste", _
		 "1.Vorlage", _
		 leerDs, MainDs)

		Return True
	End Function


	''' <summary>
	''' Prints one line per security booking on each selected invoice. The header also carries the
	''' caller's security label.
	''' </summary>
	Function Drucken_Sicherheitenliste(
	 ByVal Vorschau As Boolean, ByVal DruckVorlage As Integer,
	 ByVal Sortierrichtung As String, ByVal GruppierungsTyp As String,
	 Optional ByVal FilterString1 As String = "", Optional ByVal FilterString2 As String = "") _
	 As Boolean

		Dim ComputerID As String = DebiConnect.SqlConnector.GetSqlComputerId()

		Dim cmd As SqlClient.SqlCommand = DebiConnect.SqlConnector.CreateSqlCommand()
		' @Sicherheit and @EingrenzText are caller values. The row exists only when at least one
		' invoice is selected.
		cmd.CommandText = _
		 "SELECT TOP 1 Rechnungen, GruppiertNach, @Sicherheit As Sicherheit, @EingrenzText As EingrenzText " & _
		 "FROM DebiVerw_TempAuswahl " & _
		 "WHERE RechnerId=@RechnerID AND Auswahl=1"
		' A Nothing label becomes an empty string.
		cmd.Parameters.AddWithValue("@Sicherheit", If(FilterString1, ""))
		cmd.Parameters.AddWithValue("@EingrenzText", If(FilterString2, ""))
		cmd.Parameters.AddWithValue("@RechnerID", ComputerID)
		Dim SubTable As DataTable = DebiConnect.SqlConnector.GetData(cmd)
		Dim subDs As New DataSet
		subDs.Tables.Add(SubTable)

		' The INNER JOIN on DebiVerw_Buchungen plus the WHERE keeps only bookings on the three
		' security accounts with a positive amount. An invoice therefore appears once per such
		' booking, and not at all without one. The LEFT JOIN on DebiVerw_Sicherheiten leaves
		' VertragBeginn and VertragEnde NULL when no contract row exists. b.Betrag is cast to
		' float for VertragBetrag, and the order depends only on the cast Gruppierung.
		cmd.CommandText =
		"SELECT a.KdNr, a.KdName, adr.SuchName As KdSuchName, a.Konto, a.VorgNr As [VorgNr_ProjektNr], a.RechNr, " &
		" CONVERT(VARCHAR(10), a.RechDatum, 104) As RechDatum, " &
		" a.RechBetrag As Brutto, a.OPBetrag, a.UST, CONVERT(VARCHAR(10), s.BeginnDatum, 104) As VertragBeginn, CONVERT(VARCHAR(10), s.EndeDatum, 104) As VertragEnde, b.KontoFiBu As GegenKonto, " & _
		 " b.KontoEvrovan As KontoEvrovan, Convert(float, b.Betrag) As VertragBetrag, b.Bemerkung As VertragBemerkung, a.Gruppierung, a.GruppierungBemerkung " & _
		 " FROM DebiVerw_TempAuswahl As a" & _
		 " LEFT OUTER JOIN DebiVerw_Sicherheiten As s ON A.RechNr = s.RechNr " & _
		 " INNER JOIN DebiVerw_Buchungen As b ON A.RechNr = B.RechNr " & _
		 " LEFT JOIN Adressen As adr ON adr.Nummer=a.KdNr AND (adr.Gruppe=1 OR adr.Gruppe IS NULL)" & _
		 " WHERE (b.KontoEvrovan = 'Gewährleistung' Or b.KontoEvrovan ='Bürgschaft' Or b.KontoEvrovan ='Sicherheit')" & _
		 " AND b.Betrag > 0 " & _
		 " AND RechnerId=@RechnerID AND Auswahl=1" & _
		 " Order By CONVERT(" & PruefeDatentyp(GruppierungsTyp) & ", Gruppierung) " & PruefeSortierrichtung(Sortierrichtung)


		Dim MainTable As DataTable = DebiConnect.SqlConnector.GetData(cmd)
		Dim MainDs As New DataSet
		MainDs.Tables.Add(MainTable)

		' Print mode follows Vorschau.
		Dim LLDruck As New clsDruckAllgemein(CInt( _
		 IIf(Vorschau, evrovanDruckAusgabeModus.Vorschau, evrovanDruckAusgabeModus.Drucken)),
		 Quatero.Basis.App.ProgPfad.DatenPfad, Quatero.Basis.App.ProgPfad.LokalerPfad)

		' Header and detail go to the engine under the Sicherheitenliste id.
		LLDruck.AddDocument(New clsAllgemeinerLLDatenProvider(FormularTyp.Sicherheitenliste, DruckVorlage,
		  subDs, MainDs, "Debitoren Sicherheitenliste"),
		 "Debitoren Sicherheitenliste")

	End Function

#End Region

#Region "Statistik"

	''' <summary>
	''' Legt die benötigten Listenstapeldateien und alle relevanten Datenbankeinträge an.
	''' </summary>
	''' <returns>True==OK.</returns>
	''' <remarks></remarks>
	Function CreateFormulartyp_Statistik() As Boolean

		'Leeren Datensatz mit allen benötigten Feldbezeichnungen generieren
		Dim cmd As SqlClient.SqlCommand = DebiConnect.SqlConnector.CreateSqlCommand()
		' The statistics header sample holds every summary field, because the statistics form
		' reads its figures from the header dataset.
		cmd.CommandText = _
		 "SELECT TOP 1 'alle Rechnungen' As Titel, 'Eingrenzung: RechDatum 01.01.2010 - 31.12.2010' As EingrenzText, 14046 As SummeBrutto, 11850 As SummeNetto, 2196 As SummeUST," & _
		 " 9 As SummeMahngebühr, 1545 As SummeZahlung, 100 As SummeSkonto, 0 As SummeMinderung,  1000 As SummeSicherheitGew, 100 As SummeGutschrift, 0 As SummeBürgschaft," & _
		 " 5000 As SummeFremdleistungNetto, 1500 As SummeLohnNetto, 800 As SummeMaterialNetto, 550 As SummeSonderwartungNetto, " & _
		 " 4500 As SummeWartungNetto, 12010 As SummeOPBetrag " & _
		 " FROM Adressen "

		Dim leerTable As DataTable = DebiConnect.SqlConnector.GetData(cmd)
		Dim leerDs As New DataSet
		leerDs.Tables.Add(leerTable)

		' The detail dataset here has a single placeholder column, so CreateFormularTyp still
		' receives both datasets.
		cmd.CommandText = _
		"SELECT TOP 1 'leer' As KeineDetails FROM Adressen"

		Dim MainTable As DataTable = DebiConnect.SqlConnector.GetData(cmd)
		Dim MainDs As New DataSet
		MainDs.Tables.Add(MainTable)

		' Formulartext bestimmen
		Dim frmTyp = New clsCreateFormulartyp

		' Formulartyp anlegen
		frmTyp.CreateFormularTyp(GetSqlCon(),
		  FormularTyp.Statistik, 1, 2,
		  "$Daten$Formular\" & "Debi_Statistik.LST",
		 "Debitoren.Statistik",
		 "Debitoren Statistik",
		 "1.Vorlage",
		 leerDs, MainDs)

		Return True

	End Function

	''' <summary>
	''' Druckt die Statistik.
	''' </summary>
	''' <param name="Vorschau"></param>
	''' <param name="DruckVorlage"></param>
	''' <param name="Sortierrichtung"></param>
	''' <param name="GruppierungsTyp"></param>
	''' <param name="FilterString1"></param>
	''' <param name="FilterString2"></param>
	''' <returns>True==OK.</returns>
	''' <remarks></remarks>
	Function Drucken_Statistik(
	 ByVal Vorschau As Boolean, ByVal DruckVorlage As Integer,
	 ByVal Sortierrichtung As String, ByVal GruppierungsTyp As String,
	 Optional ByVal FilterString1 As String = "", Optional ByVal FilterString2 As String = "") _
	 As Boolean

		' Only this workstation's selected rows enter the sums.
		Dim ComputerID As String = DebiConnect.SqlConnector.GetSqlComputerId()

		Dim cmd As SqlClient.SqlCommand = DebiConnect.SqlConnector.CreateSqlCommand()
		' An aggregate without GROUP BY returns exactly one row even when nothing is selected, and
		' its sums are then NULL. Net and tax are split from the gross amount per invoice before
		' summing: gross 119 with UST 19 gives 119*100/119 = 100 net and 119*19/119 = 19 tax. Both
		' sums are passed to dbo.SetNachKomma with 2.
		cmd.CommandText = "SELECT @Titel As Titel, @EingrenzText As EingrenzText, SUM(a.RechBetrag) As SummeBrutto, " & _
		 "dbo.SetNachKomma(SUM((a.RechBetrag * 100) / (100 + a.UST )),2) As SummeNetto,      " & _
		 "dbo.SetNachKomma(SUM((a.RechBetrag * a.UST) / (100 + a.UST)), 2) As SummeUST,      " & _
		 "SUM(a.Mahngebühr) As SummeMahngebühr, SUM(a.ZahlungBisher) As SummeZahlung,     " & _
		 "SUM(a.Skonto ) As SummeSkonto, SUM(a.Minderung) As SummeMinderung,    " & _
		 "SUM(a.[Sicherheit/Gew]) As SummeSicherheitGew, SUM(a.[Gutschrift]) As SummeGutschrift,     " & _
		 "SUM(a.[Bürgschaft]) As SummeBürgschaft, SUM(a.Fremdleistung) As SummeFremdleistungNetto,     " & _
		 "SUM(a.Lohn) As SummeLohnNetto, SUM(a.Material) As SummeMaterialNetto, " & _
		 "SUM(a.Sonderwartung) As SummeSonderwartungNetto,     " & _
		 "SUM(a.Wartung) As SummeWartungNetto, SUM(a.OPBetrag) As SummeOPBetrag    " & _
		 "FROM DebiVerw_TempAuswahl As a    " & _
		 "WHERE RechnerID=@RechnerID AND a.Auswahl=1 "
		' FilterString1 becomes the title, and Nothing becomes an empty string.
		cmd.Parameters.AddWithValue("@Titel", If(FilterString1, ""))
		cmd.Parameters.AddWithValue("@EingrenzText", If(FilterString2, ""))
		cmd.Parameters.AddWithValue("@RechnerID", ComputerID)

		Dim SubTable As DataTable = DebiConnect.SqlConnector.GetData(cmd)
		Dim subDs As New DataSet
		subDs.Tables.Add(SubTable)


		' The same placeholder detail row as in CreateFormulartyp_Statistik.
		cmd.CommandText = _
		"SELECT TOP 1 'leer' As KeineDetails FROM Adressen"

		Dim MainTable As DataTable = DebiConnect.SqlConnector.GetData(cmd)
		Dim MainDs As New DataSet
		MainDs.Tables.Add(MainTable)

		' Print mode follows Vorschau.
		Dim LLDruck As New clsDruckAllgemein(CInt( _
		 IIf(Vorschau, evrovanDruckAusgabeModus.Vorschau, evrovanDruckAusgabeModus.Drucken)),
		 Quatero.Basis.App.ProgPfad.DatenPfad, Quatero.Basis.App.ProgPfad.LokalerPfad)

		' The statistics form gets the summary row as its header dataset.
		LLDruck.AddDocument(New clsAllgemeinerLLDatenProvider(FormularTyp.Statistik, DruckVorlage,
		  subDs, MainDs, "Debitoren Statistik"),
		 "Debitoren Statistik")

	End Function

#End Region



#Region "Überweisungsträger"

	''' <summary>
	''' Druckt ein einzelnes Vordruckformular zu DebiverwPo.
	''' </summary>
	''' <param name="Vorschau"></param>
	''' <param name="BankID"></param>
	''' <param name="BetragAnsicht">0=OP_Betrag; 1=OP_BetragAbzMahnGebühr; 2=Druckwährung (noch nicht</param>
	''' <remarks></remarks>
	Public Sub Drucken_Überweisung(ByVal Vorschau As Boolean, ByVal BankID As Integer, _
	 ByVal BetragAnsicht As Integer, ByVal Vorlage As Integer)

		' Account fields of the paying bank account. If BankID matches no row, they stay empty
		' strings and the transfers are still built with them.
		Dim KoInhaber As String = ""
		Dim KoNummer As String = ""
		Dim BLZ As String = ""
		Dim Bank As String = ""
		Dim Währung As String = ""
		' Assigning Nothing to a Double gives 0.0.
		Dim Betrag As Double = Nothing
		Dim Zweck1 As String = ""
		Dim Zweck2 As String = ""
		Dim Zweck3 As String = ""
		Dim Zweck4 As String = ""
		Dim Zweck5 As String = ""
		Dim Zweck6 As String = ""
		Dim Zweck7 As String = ""
		Dim IBAN As String = ""
		Dim BIC As String = ""

		Dim cmd As SqlClient.SqlCommand = DebiConnect.SqlConnector.CreateSqlCommand()
		Dim SqlTable As DataTable

		' The transfer provider holds the batch. It is initialised once, receives one
		' AddÜberweisung per qualifying invoice, and is printed once after the loop.
		Dim uSwDp As New Quatero.FiBu.ÜberweisungDruckProvider

		' Only the first matching row of the account master is read below.
		cmd.CommandText = "SELECT * FROM Auftrag_Kreditoren_KtoStammdaten WHERE ID = " & BankID
		'Adressierung überprüfen
		SqlTable = DebiConnect.SqlConnector.GetData(cmd)
		' Currency, amount and purpose lines are reset here. Zweck3, Zweck4 and Zweck7 keep their
		' empty values for every transfer in the batch.
		If SqlTable IsNot Nothing AndAlso SqlTable.Rows.Count > 0 Then

			KoInhaber = UtilString.NZ(SqlTable.Rows(0)("KontoInhaber"))
			KoNummer = UtilString.NZ(SqlTable.Rows(0)("KontoNummer"))
			BLZ = UtilString.NZ(SqlTable.Rows(0)("BLZ"))
			Bank = UtilString.NZ(SqlTable.Rows(0)("Kreditinstitut"))
			IBAN = UtilString.NZ(SqlTable.Rows(0)("IBAN"))
			BIC = UtilString.NZ(SqlTable.Rows(0)("BIC"))

			Währung = ""
			Betrag = 0.0
			Zweck1 = ""
			Zweck2 = ""
			Zweck3 = ""
			Zweck4 = ""
			Zweck7 = ""

		End If

		' Stapel initialisieren
		uSwDp.InitDruckStapel()

		' Daten holen
		cmd.CommandText = _
		  "SELECT DebiVerw_TempAuswahl.*, DebiVerw_Rechnungen.*, Adressen.IBAN As KundeIBAN, Adressen.BIC As KundeBIC " & _
		  " FROM DebiVerw_TempAuswahl " & _
		  " INNER JOIN DebiVerw_Rechnungen ON DebiVerw_TempAuswahl.RechNr=DebiVerw_Rechnungen.RechNr " & _
		  " LEFT JOIN Adressen ON Adressen.Gruppe=1 AND Adressen.Nummer=DebiVerw_TempAuswahl.KdNr " & _
		  " WHERE Auswahl=1 AND RechnerId=@RechnerID"
		' The INNER JOIN drops selected invoices without a DebiVerw_Rechnungen row. The address
		' join requires Gruppe=1 exactly, so KundeIBAN and KundeBIC are NULL when no such address
		' exists.
		cmd.Parameters.AddWithValue("@RechnerID", DebiConnect.SqlConnector.GetSqlComputerId())
		Dim SqlTableRechnung As DataTable = _
		 DebiConnect.SqlConnector.GetData(cmd)

		' Each selected invoice is handled separately. Amount and purpose lines are recomputed on
		' every pass.
		For Each sqlrow As DataRow In SqlTableRechnung.Rows

			' Invoices flagged as split bookings get no transfer at all.
			Dim SplitBuchung As Boolean = UtilBool.NZ(sqlrow("SplitBuchung"))

			If Not SplitBuchung Then
				' BetragAnsicht picks the amount. 0 takes OPBetrag. 1 takes OPBetrag minus
				' Mahngebühr, so OPBetrag 73 with Mahngebühr 3 gives 70. Any other value gives
				' 0.0.
				If BetragAnsicht = 0 Then
					Betrag = UtilDouble.NZ(sqlrow("OPBetrag"))
				ElseIf BetragAnsicht = 1 Then
					Betrag = UtilDouble.NZ(sqlrow("OPBetrag")) - UtilDouble.NZ(sqlrow("Mahngebühr"))
				Else
					Betrag = 0.0
				End If

				' A fresh Debitor per invoice has only RechNr and KdNr set before its amount,
				' purpose and reference methods are called.
				Dim deb As New Debitor
				' Betrag in Druckwährung umrechnen
				deb.RechNr = UtilString.NZ(sqlrow("RechNr"))
				deb.KdNr = UtilInt.NZ(sqlrow("KdNr"))

				' The currency label comes from the row's Druckwährung column. The amount is then
				' passed through GetDruckwährungBetrag.
				Währung = UtilString.NZ(sqlrow("Druckwährung"))
				Betrag = deb.GetDruckwährungBetrag(Betrag)

				' Reset on each pass, so no value carries over into the next invoice's transfer.
				Zweck5 = ""
				Zweck6 = ""

				' Verwendungszweck	
				Zweck1 = UtilString.NZ(deb.GetVerwendungszweck( _
				Debitor.DebiVerwendungszweck.Verwendungszweck1, Debitor.DebiVerwendungszweck.Verwendungszweck2))
				Zweck2 = UtilString.NZ(deb.GetVerwendungszweck( _
				Debitor.DebiVerwendungszweck.Verwendungszweck2, Debitor.DebiVerwendungszweck.Verwendungszweck2))

				' Überweisung eintragen
				Dim UBSReferenznummer As String = deb.GetUBSReferenznummer(uSwDp)
				' The reference number is fetched before the code line because GetUBSCodeZeileLang
				' takes it together with the converted amount. Format writes the amount with two
				' decimals and the current culture's separator, so 70 becomes "70,00" under a
				' German culture.
				uSwDp.AddÜberweisung(KoInhaber, KoNummer, BLZ, Bank, Währung, Format(Betrag, "0.00"), Zweck1, Zweck2, Zweck3, Zweck4, "Debitoren", _
				 1, deb.KdNr, "", "", deb.RechNr, UBSReferenznummer, deb.GetUBSCodeZeileLang(uSwDp, Betrag, UBSReferenznummer), Zweck5, Zweck6, _
				 IBAN, BIC, Zweck7)

			End If

		Next sqlrow

		' Überweisungsstapel drucken
		uSwDp.DruckeÜberweisungsStapel(Vorschau, Vorlage)

	End Sub
#End Region


#Region "Bankeinzugsliste"

	''' <summary>
	''' Legt die benötigten Listenstapeldateien und alle relevanten Datenbankeinträge an.
	''' </summary>
	''' <returns>True==OK.</returns>
	''' <remarks></remarks>
	Function CreateFormulartyp_Bankeinzugsliste() As Boolean

		'Leeren Datensatz mit allen benötigten Feldbezeichnungen generieren
		Dim cmd As SqlClient.SqlCommand = DebiConnect.SqlConnector.CreateSqlCommand()
		' The header sample for one direct-debit document: creditor account, creditor id, sequence
		' code with its description, and the export file name. The alias spelling
		' LastschritSequenz must stay as the print query uses it.
		cmd.CommandText = _
		 "SELECT TOP 1 'Quatero GmbH & Co KG' As Auftraggeber, '79050000' As AuftrBLZ, '12345678' As AuftrKonto, 'BYLADEM1SWU' As AuftrBIC, " & _
		 " 'DE00790500000012345678' As AuftrIBAN, 'DE-999 01 25551' As AuftrGläubigerID, 'Sparkasse Mainfranken Würzburg' As AuftrBankName, " & _
		 " 'Hauptkonto' As AuftrKontoName, 'RCUR' As LastschritSequenz, 'Folgeeinzug einer WIEDERKEHRENDEN Lastschrift' As LastschritSequenzBez, " & _
		 " 'Lastschriften_RCUR_081013 150018.dta' As LastschriftDateiName " & _
		 " FROM Adressen "

		' Wrapped in a DataSet for CreateFormularTyp.
		Dim leerTable As DataTable = DebiConnect.SqlConnector.GetData(cmd)
		Dim leerDs As New DataSet
		leerDs.Tables.Add(leerTable)

           ' The detail sample's aliases, including LastschritSequenzBez, match the detail query
           ' in Drucken_Bankeinzugsliste one to one.
           cmd.CommandText = " " & _
            "SELECT TOP 1 '87096214' As [EmpfBLZ], '56781234' As [EmpfKonto], 'GENODEF1CH1' As [EmpfBIC], 'DE57870962140056781234' As [EmpfIBAN], " & _
               " 'BYLADEM1SWU' As [AuftrBIC], 'DE00790500000012345678' As [AuftrIBAN], '79050000' As [AuftrBLZ], '12345678' As [AuftrKonto], " & _
               " '14280' As [BetragEUR], '00' As [BetragEURCent], 14280 As [Betrag], 'Otto Hansen' As [Empfänger], 'Quatero GmbH & Co KG' As [Auftraggeber], " & _
               " 'Rech. R100128 vom 26.11.13' As [Verwendg1], 'Kundennr. 400' As [Verwendg2], 'EUR' As [Währung], 'R100128' As [RechNr], " & _
               " 400 As [KundNummer], 3 As [SkontoSatz], 285 As [SkontoBetrag], 14280 As [RechBetrag], '26.11.2013' As [RechDatum], " & _
               " 'DE-999 01 25551' As [AuftrGläubigerID], '5550055' As [EmpfMandatsnummer], '06.10.2013' As [EmpfMandatsDatum], " & _
               " 'RCUR' As [LastschriftSequenz], 'Folgeeinzug einer WIEDERKEHRENDEN Lastschrift' As [LastschritSequenzBez], " & _
               " '-GS 1234, G55556666, G444444, G3333333 (Skonto%)' As [Verwendg3] " & _
               " FROM Adressen "

           ' Wrapped the same way as the header.
           Dim MainTable As DataTable = DebiConnect.SqlConnector.GetData(cmd)
		Dim MainDs As New DataSet
		MainDs.Tables.Add(MainTable)

		' Formulartext bestimmen
		Dim frmTyp = New clsCreateFormulartyp

		' Formulartyp anlegen
		frmTyp.CreateFormularTyp(GetSqlCon(), _
		 FormularTyp.Bankeinzugsliste, 1, 2, "$Daten$Formular\" & "Debi_Bankeinzug_L.LST", _
		 "Debitoren.Bankeinzugsliste", _
		 "Debitoren Bankeinzugsliste", _
		 "1.Vorlage", _
		 leerDs, MainDs)

		Return True

	End Function

       ''' <summary>
       ''' Druckt die Bankeinzugsliste.
       ''' </summary>
       ''' <returns>True==OK.</returns>
       ''' <remarks></remarks>
       Function Drucken_Bankeinzugsliste(ByVal Vorschau As Boolean) As Boolean

           'Erstaufruf als Parameter erlaubt Druck von "Ersteinzüge einer Lastschrift" und "Folgeeinzüge einer Lastschrift" und Einmaleinzug in einem Batch.
           Dim Erstaufruf As Boolean = True

           Dim Zaehler As Integer = 1

           ' These four values are set anew for each sequence inside the loop.
           Dim strLastschriftsequenz As String
           Dim strLastschriftsequenzBez As String
           Dim strLastschriftsequenzBez_kurz As String
           Dim strLastschriftDateiname As String

           ' Scopes every DebiVerw_DTAUS query to this workstation.
           Dim ComputerID As String = DebiConnect.SqlConnector.GetSqlComputerId()

           ' SqlCommand
           Dim cmd As SqlClient.SqlCommand = DebiConnect.SqlConnector.CreateSqlCommand()

           ' Lastschriftsequenzen sortieren und Schleife über einzelnen Lastschriftsequenzen starten
           Dim druckJob As New clsDruckAllgemein(CInt( _
	   IIf(Vorschau, evrovanDruckAusgabeModus.Vorschau, evrovanDruckAusgabeModus.Drucken)),
	   Quatero.Basis.App.ProgPfad.DatenPfad, Quatero.Basis.App.ProgPfad.LokalerPfad)
           ' One print job spans all sequences. StartDruckschleife opens it, each sequence adds
           ' one document, and EndeDruckschleife closes it after the loop, even when no sequence
           ' exists.
           druckJob.StartDruckschleife()


           ' DISTINCT gives one row per sequence code, and each row becomes one document.
           cmd.CommandText = _
            "SELECT DISTINCT Lastschriftsequenz FROM DebiVerw_DTAUS " & _
            "WHERE RechnerId=@RechnerID"
           cmd.Parameters.AddWithValue("@RechnerID", ComputerID)

           ' SqlDataSource
           Dim SqlTable As DataTable = DebiConnect.SqlConnector.GetData(cmd)

           ' Für die aktuelle Lastschriftsequenz
           For Each sqlrow As DataRow In SqlTable.Rows

               '######################
               'Eine Schleifendurchlauf entspricht einem Dokument für die jeweilige Lastschriftsequenz
               '######################

               strLastschriftsequenz = UtilString.NZ(sqlrow("Lastschriftsequenz"))

               ' The four known codes are matched case-insensitively through ToUpper. An unknown
               ' code gets empty descriptions but is still printed as its own document.
               Select Case strLastschriftsequenz.ToUpper
                   Case "FRST"
                       strLastschriftsequenzBez = "Ersteinzug einer WIEDERKEHRENDEN Lastschrift"
                       strLastschriftsequenzBez_kurz = "Ersteinzug"

                   Case "RCUR"
                       strLastschriftsequenzBez = "Folgeeinzug einer WIEDERKEHRENDEN Lastschrift"
                       strLastschriftsequenzBez_kurz = "Folgeeinzug"

                   Case "FNAL"
                       strLastschriftsequenzBez = "Letzter Einzug einer WIEDERKEHRENDEN Lastschrift"
                       strLastschriftsequenzBez_kurz = "Letzter Einzug"

                   Case "OOFF"
                       strLastschriftsequenzBez = "EINMALIGER Einzug"
                       strLastschriftsequenzBez_kurz = "Einmaliger Einzug"

                   Case Else
                       strLastschriftsequenzBez = ""
                       strLastschriftsequenzBez_kurz = ""

               End Select

               ' The setting is read from the Geldinstitute registry section under a key per
               ' sequence, for example LastschriftDateiname_RCUR, and passed through
               ' UtilDienst.GetFileName.
               strLastschriftDateiname = _
                UtilDienst.GetFileName(Quatero.Basis.Registry.RegistryStr.GetSetting(Quatero.Basis.Registry.RegistrySection.Geldinstitute, _
                "LastschriftDateiname_" & strLastschriftsequenz.ToUpper))


               ' Daten abrufen nur für die aktuelle Lastschriftsequenz

               ' DataSet Kopfdaten
               cmd.CommandText = _
                " SELECT TOP 1 ak.Kontoinhaber As Auftraggeber, d.AuftrBLZ, d.AuftrKonto, d.AuftrBIC, " & _
                "  d.AuftrIBAN, d.GläubigerID As AuftrGläubigerID, ak.Kreditinstitut As AuftrBankName, " & _
                "  ak.Kontoname As AuftrKontoName, d.Lastschriftsequenz As LastschritSequenz, " & _
                " @LastschriftSequenzBez As LastschritSequenzBez, @LastschriftDateiName As LastschriftDateiName " & _
                " FROM DebiVerw_DTAUS As d  " & _
                " 	LEFT JOIN Auftrag_Kreditoren_KtoStammdaten As ak ON ak.ID=d.AuftrKontoID" & _
                " WHERE d.RechnerId=@RechnerID AND d.Lastschriftsequenz=@LastschriftSequenz"
               ' cmd still holds the previous query's parameters, so they are cleared before this
               ' header query's set is added. The header is the first debit row of this sequence
               ' joined to the creditor account master through AuftrKontoID.
               cmd.Parameters.Clear()
               cmd.Parameters.AddWithValue("@RechnerID", ComputerID)
               cmd.Parameters.AddWithValue("@LastschriftSequenz", strLastschriftsequenz)
               cmd.Parameters.AddWithValue("@LastschriftSequenzBez", strLastschriftsequenzBez)
               cmd.Parameters.AddWithValue("@LastschriftDateiName", strLastschriftDateiname)

               Dim KopfTable As DataTable = DebiConnect.SqlConnector.GetData(cmd)
               Dim kopfDs As New DataSet
               kopfDs.Tables.Add(KopfTable)

               Dim strKontoName As String = ""
               ' The account name falls back to the bank name when it is empty. With no header
               ' row, it stays an empty string.
               If KopfTable.Rows.Count > 0 Then
                   strKontoName = UtilString.NZ(KopfTable.Rows(0)("AuftrKontoName"))
                   If UtilString.IsStringLeer(strKontoName) Then
                       strKontoName = UtilString.NZ(KopfTable.Rows(0)("AuftrBankName"))
                   End If
               End If


               ' DataSet Detaildaten
               'EmpfMandatsnummer und EmpfMandatsDatum wurden von DebiverwDtaus DialogPo in DebiVerw_DTAUS geholt.
               cmd.CommandText = _
                " SELECT d.[EmpfBLZ], d.[EmpfKonto], d.[EmpfBIC], d.[EmpfIBAN], d.[AuftrBIC], d.[AuftrIBAN], d.[AuftrBLZ], d.[AuftrKonto], " & _
                "  d.[BetragEUR], d.[BetragEURCent], d.[Betrag], d.[Empfänger], d.[Auftraggeber], d.[Verwendg1], d.[Verwendg2], " & _
                " w.WKZ As [Währung], d.[RechNr], d.[KundNummer], d.[SkontoSatz], d.[SkontoBetrag], d.[RechBetrag], " & _
                "  CONVERT(VARCHAR(10), d.[RechDatum], 104) As [RechDatum], d.GläubigerID As [AuftrGläubigerID], " & _
                " d.Mandatsnummer As [EmpfMandatsnummer], CONVERT(VARCHAR(10), d.[MandatsDatum], 104) As [EmpfMandatsDatum], " & _
                "  d.[LastschriftSequenz], @LastschriftSequenzBez As [LastschritSequenzBez], d.[Verwendg3] " & _
                "  FROM DebiVerw_DTAUS As d " & _
                " LEFT JOIN Währungen As w ON w.WKZID=dbo.sqlUtil_IntNZ(d.Währung, 1)" & _
                " WHERE d.RechnerId=@RechnerID AND d.Lastschriftsequenz=@LastschriftSequenz" & _
                " ORDER BY d.[KundNummer], d.[RechNr]"
               ' Cleared again for the detail query. It returns all debit rows of this sequence
               ' ordered by customer number and then invoice number, with the currency code looked
               ' up in Währungen through dbo.sqlUtil_IntNZ(d.Währung, 1).
               cmd.Parameters.Clear()
               cmd.Parameters.AddWithValue("@RechnerID", ComputerID)
               cmd.Parameters.AddWithValue("@LastschriftSequenz", strLastschriftsequenz)
               cmd.Parameters.AddWithValue("@LastschriftSequenzBez", strLastschriftsequenzBez)


               ' The detail table for this sequence only.
               Dim MainTable As DataTable = DebiConnect.SqlConnector.GetData(cmd)
               Dim MainDs As New DataSet
               MainDs.Tables.Add(MainTable)

               ' Druck je Dokument aufrufen
               Dim LLDruckObjekt As New clsDebiEinzugListeDatenProvider(kopfDs, MainDs, strLastschriftsequenzBez_kurz, strKontoName, strLastschriftDateiname)
               ' Only the first document of the batch gets EloFrageBereitsgestellt = False. Later
               ' documents keep the value the provider was constructed with.
               If Erstaufruf = True Then
                   LLDruckObjekt.EloFrageBereitsgestellt = False
                   Erstaufruf = False
               End If

               'LL-Druckobjekt als Dokument übergeben
               druckJob.AddDocument(LLDruckObjekt, LLDruckObjekt.Ausgabebezeichnung)


           Next

           'Schleifenende
           druckJob.EndeDruckschleife()

           ' Returns True whatever was added to the job.
           Return True
       End Function

#End Region


	''' <summary>
	''' Umbrella method aller Formulartypdefinitionen (enthalten auch alle Stapelbezeichnervorlagen).
	''' </summary>
	''' <returns>True==OK.</returns>
	''' <remarks></remarks>
	Public Shared Function CreateDebitorenFormulartypen() As Boolean
		' Calls the seven list registrations in order and ignores their results. The transfer form
		' is then registered through ÜberweisungDruckProvider.
		Dim FormularTypen As New DebiDruckProvider


		FormularTypen.CreateFormulartyp_Rechnungsausgangsliste()
		FormularTypen.CreateFormulartyp_Detailbuchungsliste()
		FormularTypen.CreateFormulartyp_Mahnvorschlagsliste()
		FormularTypen.CreateFormulartyp_Fälligkeitsliste()
		FormularTypen.CreateFormulartyp_Sicherheitenliste()
		FormularTypen.CreateFormulartyp_Statistik()
		FormularTypen.CreateFormulartyp_Bankeinzugsliste()


		Dim ÜbFoTy As New Quatero.FiBu.ÜberweisungDruckProvider
		ÜbFoTy.CreateFormulartyp()

		Return True

	End Function

	''' <summary>
	''' Prüft, ob der Text ein SQL-Datentyp (z.B. INT, VARCHAR(50), DECIMAL(18,2)) ist.
	''' </summary>
	Private Shared Function PruefeDatentyp(ByVal Typ As String) As String
		' Accepts a type name, optionally followed by a length, by MAX, or by precision and scale.
		' INT, varchar(50), VARCHAR(MAX) and DECIMAL(18,2) pass. "INT, x" and "INT) --" fail
		' because of the characters after the name. This limits the text spliced into ORDER BY to
		' that shape.
		If Typ Is Nothing OrElse Not Regex.IsMatch(Typ,
		 "^\s*[A-Za-z_][A-Za-z0-9_]*(\s*\(\s*(\d+|MAX)\s*(,\s*\d+\s*)?\))?\s*$", RegexOptions.IgnoreCase) Then
			' Nothing throws as well, so every grouped print call needs a type.
			Throw New ArgumentException("Ungültiger Datentyp für die Gruppierung.", "GruppierungsTyp")
		End If
		Return Typ
	End Function

	''' <summary>
	''' Prüft, ob der Text eine SQL-Sortierrichtung (ASC, DESC oder leer) ist.
	''' </summary>
	Private Shared Function PruefeSortierrichtung(ByVal Richtung As String) As String
		' Nothing or blank yields no direction keyword, which leaves SQL Server's default
		' ascending order.
		If Richtung Is Nothing OrElse Richtung.Trim().Length = 0 Then
			Return ""
		End If
		' " desc " becomes "DESC". Anything other than ASC or DESC after trimming, such as "DESC,
		' x", throws ArgumentException.
		Dim r As String = Richtung.Trim().ToUpperInvariant()
		If r <> "ASC" AndAlso r <> "DESC" Then
			Throw New ArgumentException("Ungültige Sortierrichtung.", "Sortierrichtung")
		End If
		Return r
	End Function

	''' <summary>
	''' Reads the DebiListen_NetDrke setting through Vorgaben.VorgabeBool, with False passed as the
	''' fallback value.
	''' </summary>
	Public Shared ReadOnly Property NetDrkeAktiv() As Boolean
		Get
			Return Vorgaben.VorgabeBool.GetVorgabewert("DebiListen_NetDrke", False)
		End Get
	End Property
#End Region

End Class
