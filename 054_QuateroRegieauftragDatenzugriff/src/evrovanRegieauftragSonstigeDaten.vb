' Keeps the miscellaneous values of one order as text rows in a typed Kleinteil_SonstDaten table,
' each row keyed by AuftragNr, Status, SonstKey and a WertID from the enum below. An instance
' loads every row of its order in the constructor, exposes selected values as properties that find
' or create their row in that in-memory table and raise PropertyChanged, and writes everything
' back only when SaveChanges is called. The shared Load, Save and Delete methods go straight to
' the database by full key, while the shared SetSonstDaten, GetSonstDaten and DeleteSonstDaten
' work on a table the caller already holds. Numbers are stored via Str with a dot separator, dates
' as "yyyy;MM;dd". Option Compare Text makes every string "=" and "<>" here case-insensitive,
' including the SonstKey filters.
Option Compare Text

Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.ProjektRegieauftrag.Basis.ProjektRegieGlobals
Imports System.ComponentModel
Imports Quatero.Regieauftrag.Datenzugriff.tblKleinteil_SonstDaten
Imports Quatero.Regieauftrag.Datenzugriff.tblKleinteil_SonstDatenTableAdapters


Public Class evrovanRegieauftragSonstigeDaten
	Implements INotifyPropertyChanged

	Public Property Regieauftrag As clsRegieauftrag

	''' <summary>
	''' Filled only by the constructor; every instance property reads or appends rows here, and
	''' nothing reaches the database until SaveChanges.
	''' </summary>
	Private objDT As Kleinteil_SonstDatenDataTable

	''' <summary>
	''' These numbers are stored as WertID in each row, so changing one detaches it from existing
	''' data; the values are not contiguous and ZUGFeRDVariante sits out of numeric order.
	''' </summary>
	Public Enum TypSonstigeRegieDaten
		VorgabePreisProLohnminute = 1
		Druck_RTFAlsANSIDrucken = 2
		LfdZaehler = 3
		Sachbearbeiter = 4
		KalkDetails = 5
		HW_DW_Umrechnungskurs = 6
		RundungstabelleVerwenden = 7
		Warenkorb_PreispflegeOption = 8
		BisLeistungsdatum = 49
		PreisProArbeitswert = 58
		UseArbeitswerte = 59
		eMailAdresseRechnung = 63
		eMailAdresseCCRechnung = 64
		eMailAdresseBCCRechnung = 65
		Kommission = 66
		LeitwegID = 70
		ReferenznummerKunde = 72
		BestelldatumKunde = 73
		EigeneKundennummer = 74
		SachbearbeiterKunde = 75
		AdrNrSachbearbeiter = 76
		ZUGFeRDVariante = 71
		WeitereZUGFeRD_Dateien = 77
		ZUGFeRD_CrLfZeichen = 78
		BeschreibungLeistungszeitraum = 79
	End Enum

	Public Property VorgabePreisProLohnminute As Double
		Get
			' Returns the cached Double rather than re-reading the row, so the value changes only
			' through the constructor or this setter.
			Return dblPreisProLohnminute
		End Get
		Set(value As Double)
			dblPreisProLohnminute = value
			' The first assignment creates the row for this order with Status 0 and an empty
			' SonstKey; later assignments reuse it.
			If objRowPreisProLohnminute Is Nothing Then
				objRowPreisProLohnminute = objDT.NewKleinteil_SonstDatenRow
				With objRowPreisProLohnminute
					.AuftragNr = Regieauftrag.AuftragNr
					.Status = 0
					.SonstKey = ""
					.WertID = TypSonstigeRegieDaten.VorgabePreisProLohnminute
				End With
				objDT.AddKleinteil_SonstDatenRow(objRowPreisProLohnminute)
			End If
			' Str always writes a dot and a leading space for non-negative numbers, so 1.5 is
			' stored as " 1.5".
			objRowPreisProLohnminute.Wert = Replace(Str(value), ",", ".")
			PropertyChanged("VorgabePreisProLohnminute")
		End Set
	End Property

	Public Property RundungstabelleVerwenden As Boolean
		Get
			' A missing row reads as False; otherwise Wert must parse as an Int16, so "1" gives
			' True and "0" gives False.
			Return objRowRundungVerwenden IsNot Nothing AndAlso System.Convert.ToInt16(objRowRundungVerwenden.Wert) <> 0
		End Get
		Set(value As Boolean)
			' Setting False with no row creates nothing, since a missing row already reads as
			' False.
			If objRowRundungVerwenden Is Nothing AndAlso value Then
				objRowRundungVerwenden = objDT.NewKleinteil_SonstDatenRow
				With objRowRundungVerwenden
					.AuftragNr = Regieauftrag.AuftragNr
					.Status = 0
					.SonstKey = ""
					.WertID = TypSonstigeRegieDaten.RundungstabelleVerwenden
				End With
				objDT.AddKleinteil_SonstDatenRow(objRowRundungVerwenden)
				objRowRundungVerwenden.Wert = IIf(value, "1", "0")
			ElseIf objRowRundungVerwenden IsNot Nothing Then
				objRowRundungVerwenden.Wert = IIf(value, "1", "0")
			End If
			PropertyChanged("RundungstabelleVerwenden")
		End Set
	End Property

	Public Property Kommission As String
		Get
			If objKommissionRow Is Nothing Then
				' The lookup runs only while the cached row is Nothing; once found, the row is
				' reused, and if none exists the scan repeats on each read until the setter
				' creates one.
				Dim RowList = objDT.Where(Function(s) s.Status = 0 AndAlso s.SonstKey = "" AndAlso s.WertID = TypSonstigeRegieDaten.Kommission).Select(Function(s) s).ToList
				If RowList.Count > 0 Then
					objKommissionRow = RowList.First
				End If
			End If

			If objKommissionRow Is Nothing Then
				Return ""
			Else
				Return objKommissionRow.Wert
			End If
		End Get
		Set(value As String)
			' The setter checks only the cached field and does not scan objDT, so a row already in
			' the table is reused only if a previous read found it; an empty value with no row
			' adds nothing, but an existing row is overwritten even with "".
			If objKommissionRow Is Nothing AndAlso value <> "" Then
				objKommissionRow = objDT.AddKleinteil_SonstDatenRow(Regieauftrag.AuftragNr, 0, "", TypSonstigeRegieDaten.Kommission, value)
			ElseIf objKommissionRow IsNot Nothing Then
				objKommissionRow.Wert = value
			End If
			PropertyChanged("Kommission")
		End Set
	End Property

	Public Property BisLeistungsdatum As Date?
		Get
			If objBisLeistungsdatumRow Is Nothing Then
				Dim RowList = objDT.Where(Function(s) s.Status = 0 AndAlso s.SonstKey = "" AndAlso s.WertID = TypSonstigeRegieDaten.BisLeistungsdatum).Select(Function(s) s).ToList
				If RowList.Count > 0 Then
					objBisLeistungsdatumRow = RowList.First
				End If
			End If

			If objBisLeistungsdatumRow Is Nothing Then
				Return Nothing
			Else
				' The stored text is in the "yyyy;MM;dd" form written by the setter below.
				Return GetDateFromString(objBisLeistungsdatumRow.Wert)
			End If
		End Get
		Set(value As Date?)
			If objBisLeistungsdatumRow Is Nothing AndAlso value.HasValue Then
				' A new row is made only for a non-empty date; the date is written as four-digit
				' year, month and day separated by semicolons.
				objBisLeistungsdatumRow = objDT.AddKleinteil_SonstDatenRow(Regieauftrag.AuftragNr, 0, "", TypSonstigeRegieDaten.BisLeistungsdatum, Format(value, "yyyy;MM;dd"))
			ElseIf objBisLeistungsdatumRow IsNot Nothing Then
				objBisLeistungsdatumRow.Wert = Format(value, "yyyy;MM;dd")
			End If
			PropertyChanged("BisLeistungsdatum")
		End Set
	End Property

	Public Property BeschreibungLeistungszeitraum As String
		Get
			If objBeschreibungLeistungszeitraumRow Is Nothing Then
				Dim RowList = objDT.Where(Function(s) s.Status = 0 AndAlso s.SonstKey = "" AndAlso s.WertID = TypSonstigeRegieDaten.BeschreibungLeistungszeitraum).Select(Function(s) s).ToList
				If RowList.Count > 0 Then
					objBeschreibungLeistungszeitraumRow = RowList.First
				End If
			End If

			If objBeschreibungLeistungszeitraumRow Is Nothing Then
				Return ""
			Else
				Return objBeschreibungLeistungszeitraumRow.Wert
			End If
		End Get
		Set(value As String)
			If objBeschreibungLeistungszeitraumRow Is Nothing AndAlso value <> "" Then
				objBeschreibungLeistungszeitraumRow = objDT.AddKleinteil_SonstDatenRow(Regieauftrag.AuftragNr, 0, "", TypSonstigeRegieDaten.BeschreibungLeistungszeitraum, value)
			ElseIf objBeschreibungLeistungszeitraumRow IsNot Nothing Then
				objBeschreibungLeistungszeitraumRow.Wert = value
			End If
			PropertyChanged("BeschreibungLeistungszeitraum")
		End Set
	End Property

	''' <summary>
	''' The three invoice e-mail properties follow the Kommission pattern, with WertIDs 63, 64 and
	''' 65.
	''' </summary>
	Public Property Rechnung_eMailAdresse As String
		Get
			If objRechnung_eMailAdresseRow Is Nothing Then
				Dim RowList = objDT.Where(Function(s) s.Status = 0 AndAlso s.SonstKey = "" AndAlso s.WertID = TypSonstigeRegieDaten.eMailAdresseRechnung).Select(Function(s) s).ToList
				If RowList.Count > 0 Then
					objRechnung_eMailAdresseRow = RowList.First
				End If
			End If

			If objRechnung_eMailAdresseRow Is Nothing Then
				Return ""
			Else
				Return objRechnung_eMailAdresseRow.Wert
			End If
		End Get
		Set(value As String)
			If objRechnung_eMailAdresseRow Is Nothing AndAlso value <> "" Then
				objRechnung_eMailAdresseRow = objDT.AddKleinteil_SonstDatenRow(Regieauftrag.AuftragNr, 0, "", TypSonstigeRegieDaten.eMailAdresseRechnung, value)
			ElseIf objRechnung_eMailAdresseRow IsNot Nothing Then
				objRechnung_eMailAdresseRow.Wert = value
			End If
			PropertyChanged("Rechnung_eMailAdresse")
		End Set
	End Property

	Public Property Rechnung_eMailCCAdresse As String
		Get
			If objRechnung_eMailCCAdresseRow Is Nothing Then
				Dim RowList = objDT.Where(Function(s) s.Status = 0 AndAlso s.SonstKey = "" AndAlso s.WertID = TypSonstigeRegieDaten.eMailAdresseCCRechnung).Select(Function(s) s).ToList
				If RowList.Count > 0 Then
					objRechnung_eMailCCAdresseRow = RowList.First
				End If
			End If

			If objRechnung_eMailCCAdresseRow Is Nothing Then
				Return ""
			Else
				Return objRechnung_eMailCCAdresseRow.Wert
			End If
		End Get
		Set(value As String)
			If objRechnung_eMailCCAdresseRow Is Nothing AndAlso value <> "" Then
				objRechnung_eMailCCAdresseRow = objDT.AddKleinteil_SonstDatenRow(Regieauftrag.AuftragNr, 0, "", TypSonstigeRegieDaten.eMailAdresseCCRechnung, value)
			ElseIf objRechnung_eMailCCAdresseRow IsNot Nothing Then
				objRechnung_eMailCCAdresseRow.Wert = value
			End If
			PropertyChanged("Rechnung_eMailCCAdresse")
		End Set
	End Property

	Public Property Rechnung_eMailBCCAdresse As String
		Get
			If objRechnung_eMailBCCAdresseRow Is Nothing Then
				Dim RowList = objDT.Where(Function(s) s.Status = 0 AndAlso s.SonstKey = "" AndAlso s.WertID = TypSonstigeRegieDaten.eMailAdresseBCCRechnung).Select(Function(s) s).ToList
				If RowList.Count > 0 Then
					objRechnung_eMailBCCAdresseRow = RowList.First
				End If
			End If

			If objRechnung_eMailBCCAdresseRow Is Nothing Then
				Return ""
			Else
				Return objRechnung_eMailBCCAdresseRow.Wert
			End If
		End Get
		Set(value As String)
			If objRechnung_eMailBCCAdresseRow Is Nothing AndAlso value <> "" Then
				objRechnung_eMailBCCAdresseRow = objDT.AddKleinteil_SonstDatenRow(Regieauftrag.AuftragNr, 0, "", TypSonstigeRegieDaten.eMailAdresseBCCRechnung, value)
			ElseIf objRechnung_eMailBCCAdresseRow IsNot Nothing Then
				objRechnung_eMailBCCAdresseRow.Wert = value
			End If
			PropertyChanged("Rechnung_eMailBCCAdresse")
		End Set
	End Property

	Public Sub SaveChanges()
		Dim TA As New Kleinteil_SonstDatenTableAdapter
		' Update sends every added, modified or deleted row in objDT according to its RowState,
		' including rows added by the property setters.
		TA.Update(objDT)
		TA = Nothing
	End Sub

	''' <summary>
	''' Cache behind VorgabePreisProLohnminute; set from the stored row in the constructor or by the
	''' setter.
	''' </summary>
	Private dblPreisProLohnminute As Double
	''' <summary>
	''' Each cached row field below stays Nothing until its row is found or created, which is how
	''' the properties tell "no value stored" apart.
	''' </summary>
	Private objRowPreisProLohnminute As Kleinteil_SonstDatenRow
	Private objRowRundungVerwenden As Kleinteil_SonstDatenRow

	Private objKommissionRow As Kleinteil_SonstDatenRow
	Private objBisLeistungsdatumRow As Kleinteil_SonstDatenRow
	Private objBeschreibungLeistungszeitraumRow As Kleinteil_SonstDatenRow

	Private objRechnung_eMailAdresseRow As Kleinteil_SonstDatenRow
	Private objRechnung_eMailCCAdresseRow As Kleinteil_SonstDatenRow
	Private objRechnung_eMailBCCAdresseRow As Kleinteil_SonstDatenRow

	''' <summary>
	''' Only the price per labour minute and the rounding flag are picked up here; the other
	''' properties find their rows on first read.
	''' </summary>
	Public Sub New(R As clsRegieauftrag)
		Regieauftrag = R

		Dim TA As New Kleinteil_SonstDatenTableAdapter
		objDT = TA.GetDataByAuftragNr(R.AuftragNr)
		TA = Nothing
		' The loop does not filter on Status or SonstKey, so if several rows share a WertID the
		' last one in table order is cached.
		For Each row As Kleinteil_SonstDatenRow In objDT.Rows
			Select Case row.WertID
				Case TypSonstigeRegieDaten.VorgabePreisProLohnminute
					objRowPreisProLohnminute = row
					Try
						' Val ignores leading spaces and stops at the first non-numeric character,
						' so " 1.5" gives 1.5 and "1,5" gives 1; any exception while reading Wert
						' leaves the price at 0.
						dblPreisProLohnminute = Val(row.Wert)
					Catch ex As Exception
						dblPreisProLohnminute = 0
					End Try
				Case TypSonstigeRegieDaten.RundungstabelleVerwenden
					objRowRundungVerwenden = row

			End Select
		Next row
	End Sub

	''' <summary>
	''' Returns True only if a row exists. The default is turned into dot-formatted text, the string
	''' overload is used, and commas in the result become dots before Val, so a stored "2,75" yields
	''' 2.75.
	''' </summary>
	Public Shared Function Load(AuftragNr As String, Art As TypSonstigeRegieDaten, ByRef Wert As Double, Optional SonstKey As String = "",
								Optional AuftragStatus As Integer = 0, Optional ReturnDefault As Double = 0) As Boolean
		Dim sWert As String = ""
		Dim sReturnDefault As String = Str(ReturnDefault)
		sReturnDefault = Replace(sReturnDefault, ",", ".")
		Dim Ok As Boolean = Load(AuftragNr, Art, sWert, SonstKey, AuftragStatus, sReturnDefault)
		sWert = Replace(sWert, ",", ".")
		Wert = Val(sWert)
		Return Ok
	End Function

	Public Shared Function Load(AuftragNr As String, Art As TypSonstigeRegieDaten, ByRef Wert As String, Optional SonstKey As String = "",
								Optional AuftragStatus As Integer = 0, Optional ReturnDefault As String = "") As Boolean
		Dim TA As New Kleinteil_SonstDatenTableAdapter
		' Looks up the single row by the full key; when no row is found, Wert receives
		' ReturnDefault and the result is False.
		Dim DT = TA.GetDataByPK(AuftragNr, AuftragStatus, SonstKey, Art)
		If DT.Rows.Count > 0 Then
			Dim row As Kleinteil_SonstDatenRow = DT.Rows(0)
			Wert = row.Wert
			Return True
		Else
			Wert = ReturnDefault
			Return False
		End If
	End Function

	''' <summary>
	''' Formats with Str, so 12.5 is saved as " 12.5" and reads back through Val as 12.5.
	''' </summary>
	Public Shared Sub Save(AuftragNR As String, Art As TypSonstigeRegieDaten, Wert As Double, Optional SonstKey As String = "", Optional AuftragStatus As Integer = 0)
		Dim sWert As String = Str(Wert)
		sWert = Replace(sWert, ",", ".")
		Save(AuftragNR, Art, sWert, SonstKey, AuftragStatus)
	End Sub

	''' <summary>
	''' Inserts the row if the key is absent, otherwise updates it, in one Update call; instances
	''' already holding this row in their objDT keep the old value.
	''' </summary>
	Public Shared Sub Save(AuftragNR As String, Art As TypSonstigeRegieDaten, Wert As String, Optional SonstKey As String = "", Optional AuftragStatus As Integer = 0)
		Dim TA As New Kleinteil_SonstDatenTableAdapter
		Dim DT = TA.GetDataByPK(AuftragNR, AuftragStatus, SonstKey, Art)
		Dim row As Kleinteil_SonstDatenRow
		If DT.Rows.Count > 0 Then
			row = DT.Rows(0)
		Else
			row = DT.NewKleinteil_SonstDatenRow
			row.AuftragNr = AuftragNR
			row.Status = AuftragStatus
			row.SonstKey = SonstKey
			row.WertID = Art
			DT.AddKleinteil_SonstDatenRow(row)
		End If
		row.Wert = Wert
		TA.Update(DT)
	End Sub

	Public Shared Sub Delete(AuftragNR As String, Art As TypSonstigeRegieDaten, Optional SonstKey As String = "", Optional AuftragStatus As Integer = 0)
		Dim TA As New Kleinteil_SonstDatenTableAdapter
		' Deletes by full key directly in the database, independent of any instance's in-memory
		' table.
		TA.Delete(AuftragNR, AuftragStatus, SonstKey, Art)
		TA = Nothing
	End Sub

	''' <summary>
	''' Private, but it implements the interface event, so subscribers attached through
	''' INotifyPropertyChanged receive it; the different name leaves PropertyChanged free for the
	''' Sub below.
	''' </summary>
	Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

	''' <summary>
	''' Every property setter calls this after changing its row, even when no row was created.
	''' </summary>
	Protected Overridable Overloads Sub PropertyChanged(Name As String)
		RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
	End Sub


	''' <summary>
	''' Matching is by WertID alone; AuftragNr and AuftragStatus are used only for a new row, so
	''' with rows of several orders in DestTable the first row with that WertID is changed. An
	''' existing row gets Str text, while a new row receives the Double as passed to
	''' AddKleinteil_SonstDatenRow.
	''' </summary>
	Public Shared Sub SetSonstDaten(ByVal DestTable As Kleinteil_SonstDatenDataTable, ByVal AuftragNr As String, AuftragStatus As Integer, WertID As TypSonstigeRegieDaten, Wert As Double)
		Dim RowList = (DestTable.Rows _
			   .Cast(Of Kleinteil_SonstDatenRow) _
			   .Where(Function(s) s.WertID = WertID) _
			   .Select(Function(s) s)).ToList

		If RowList.Count > 0 Then
			RowList.First.Wert = Replace(Str(Wert), ",", ".")
		Else
			DestTable.AddKleinteil_SonstDatenRow(AuftragNr, AuftragStatus, "", WertID, Wert)
		End If

	End Sub

	''' <summary>
	''' Same matching as the Double overload; Wert is assigned to the text column as given.
	''' </summary>
	Public Shared Sub SetSonstDaten(ByVal DestTable As Kleinteil_SonstDatenDataTable, ByVal AuftragNr As String, AuftragStatus As Integer, WertID As TypSonstigeRegieDaten, Wert As Object)
		Dim RowList = (DestTable.Rows _
			   .Cast(Of Kleinteil_SonstDatenRow) _
			   .Where(Function(s) s.WertID = WertID) _
			   .Select(Function(s) s)).ToList

		If RowList.Count > 0 Then
			RowList.First.Wert = Wert
		Else
			DestTable.AddKleinteil_SonstDatenRow(AuftragNr, AuftragStatus, "", WertID, Wert)
		End If

	End Sub

	''' <summary>
	''' AuftragNr and AuftragStatus do not take part in the search; the first row with the WertID
	''' wins, and DefaultWert is returned when none exists.
	''' </summary>
	Public Shared Function GetSonstDaten(ByVal SrcTable As Kleinteil_SonstDatenDataTable, ByVal AuftragNr As String, AuftragStatus As Integer,
										 WertID As TypSonstigeRegieDaten, Optional DefaultWert As String = "") As String
		Dim RowList = (SrcTable.Rows _
			   .Cast(Of Kleinteil_SonstDatenRow) _
			   .Where(Function(s) s.WertID = WertID) _
			   .Select(Function(s) s)).ToList

		If RowList.Count > 0 Then
			Return RowList.First.Wert
		Else
			Return DefaultWert
		End If

	End Function

	''' <summary>
	''' SonstKey is written only into a new row; the search ignores it, so this keeps at most one
	''' row per WertID in the table.
	''' </summary>
	Public Shared Sub SetSonstDaten(ByVal SrcTable As Kleinteil_SonstDatenDataTable, ByVal AuftragNr As String, AuftragStatus As Integer, SonstKey As String, WertID As TypSonstigeRegieDaten, Wert As String)
		Dim RowList = (SrcTable.Rows _
			   .Cast(Of Kleinteil_SonstDatenRow) _
			   .Where(Function(s) s.WertID = WertID) _
			   .Select(Function(s) s)).ToList

		If RowList.Count > 0 Then
			RowList.First.Wert = Wert
		Else
			Dim row = SrcTable.NewKleinteil_SonstDatenRow
			row.AuftragNr = AuftragNr
			row.Status = AuftragStatus
			row.SonstKey = SonstKey
			row.Wert = Wert
			row.WertID = WertID
			SrcTable.AddKleinteil_SonstDatenRow(row)
		End If
	End Sub

	Public Shared Function DeleteSonstDaten(ByVal DestTable As Kleinteil_SonstDatenDataTable, ByVal AuftragNr As String, AuftragStatus As Integer, WertID As TypSonstigeRegieDaten) As Boolean
		Dim RowList = (DestTable.Rows _
							   .Cast(Of Kleinteil_SonstDatenRow) _
							   .Where(Function(s) s.WertID = WertID) _
							   .Select(Function(s) s)).ToList

		If RowList.Count > 0 Then
			' Delete marks the row as deleted, or removes it at once if it was only added, so the
			' database changes only when the table is later passed to an adapter Update; the
			' result tells whether a row was found.
			RowList.First.Delete()
			Return True
		Else
			Return False
		End If
	End Function


End Class
