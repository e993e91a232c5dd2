' Builds plain text blocks for one plant: an equipment text from the plant's macro columns and a
' measurement text from the Messwerte node under the plant's tree entry. Both methods return an
' empty string when AnlageID is not positive.
Imports Quatero.Basis.Datentypen
Imports Quatero.Adressen.Allgemein

Public Class KDTextDatenGenerator

	Public Property AnlageID As Integer
#Region "Konstruktor"
	Public Sub New(ByVal AnlageID As Integer)
		Me.AnlageID = AnlageID
	End Sub
#End Region
#Region "Public Functions"
	Public Function GetAusstattungsText() As String

		If Me.AnlageID <= 0 Then
			Return ""
		End If

		Dim strText As String = ""
		'Anlage lesen
		'********************************************************
		Dim anlage As New KDAnlage(Me.AnlageID)
		' Nachlesen has to run first, because Bezeichnung and MakroID are only filled after it.
		anlage.Nachlesen()

		' Trim runs on the whole label, so an empty Bezeichnung still gives "Anlage:" followed by
		' a line break.
		strText = Trim("Anlage: " & anlage.Bezeichnung) & vbNewLine

		Dim KDAusstattungCol As KDAusstattungCollection = KDAusstattungProvider.GetAusstattungen(anlage.MakroID, anlage.AnlageID)
		If Not KDAusstattungCol Is Nothing Then
			For Each kdAusstattung As KDAusstattung In KDAusstattungCol
				If kdAusstattung Is Nothing OrElse kdAusstattung.Felder Is Nothing Then Continue For
				' The column list is fetched again for each equipment item, even though MakroID
				' stays the same.
				Dim kdMakroSpalten As KDMakroSpalteBaseCollection = KDMakroSpaltenProvider.GetMakroSpalten(anlage.MakroID)
				If kdMakroSpalten IsNot Nothing Then
					For Each spalte As KDMakroSpalteBase In kdMakroSpalten
						' A column is used only if its SpaltenNr is positive and not larger than
						' the number of fields. With 3 fields, a column with SpaltenNr 4 is
						' skipped.
						If spalte.SpaltenNr > 0 Then
							If kdAusstattung.Felder.Count >= spalte.SpaltenNr Then
								Dim strWert As String = UtilString.NZ(kdAusstattung.Felder.Item(spalte.SpaltenNr).Wert)
								If Not UtilString.IsStringLeer(strWert) Then
									' Each line is written as "<equipment> <column>: <value>" and
									' starts with a newline, so empty values produce no line and
									' the text has no trailing newline.
									strText &= vbNewLine & Trim(kdAusstattung.Bezeichnung & " " & spalte.Bezeichnung & ": " & strWert)
								End If
							End If
						End If
					Next
				End If
			Next

		End If
		Return strText
	End Function
	Public Function GetMesswerteText() As String
		If Me.AnlageID <= 0 Then
			Return ""
		End If
		'Messwerte zur Anlage holen
		'************************************************************
		Dim baumID As Integer = KDBaumProviderBasis.GetBaumIDFromObjectID(KDObjectTyp.Beschreibung, Me.AnlageID)
		' The plant's tree node and its Messwerte child are looked up in turn, and a missing node
		' at either step returns an empty string.
		If baumID <= 0 Then
			Return ""
		End If
		Dim messwerteBaumID As Integer = KDBaumProviderBasis.GetChildBaumID(baumID, KDObjectTyp.Messwerte)
		If messwerteBaumID <= 0 Then
			Return ""
		End If
		Dim messwerteText As String = ""
		Dim kdMessWerteCol As KDMesswerteCollection = KDMesswerteProvider.GetMesswerte(messwerteBaumID)
		If kdMessWerteCol IsNot Nothing Then
			For Each kdMesswerte As KDMesswerte In kdMessWerteCol

				' 1 January 1900 counts as no date, so that line is left out.
				If kdMesswerte.Datum <> DateSerial(1900, 1, 1) Then messwerteText &= Trim("Datum: " & kdMesswerte.Datum.ToShortDateString()) & vbNewLine
				' Values of exactly 0 are treated as not measured, so a real reading of 0 is never
				' printed.
				If kdMesswerte.Abgastemperatur <> 0 Then messwerteText &= Trim("Abgastemp: " & kdMesswerte.Abgastemperatur & " °C") & vbNewLine
				If kdMesswerte.Raumtemperatur <> 0 Then messwerteText &= Trim("Raumtemp: " & kdMesswerte.Raumtemperatur & " °C") & vbNewLine
				' Percentages and ppm values are rounded to two decimals, while Rußzahl is printed
				' without rounding.
				If kdMesswerte.Kohlendioxyd <> 0 Then messwerteText &= Trim("Kohlendioxyd: " & Math.Round(kdMesswerte.Kohlendioxyd, 2) & " %") & vbNewLine
				If kdMesswerte.Sauerstoff <> 0 Then messwerteText &= Trim("Sauerstoff: " & Math.Round(kdMesswerte.Sauerstoff, 2) & " %") & vbNewLine
				If kdMesswerte.Kohlenmonoxyd <> 0 Then messwerteText &= Trim("Kohlenmonoxyd: " & Math.Round(kdMesswerte.Kohlenmonoxyd, 2) & " ppm") & vbNewLine
				If kdMesswerte.Stickstoffmonoxyd <> 0 Then messwerteText &= Trim("Stickstoffmonoxyd: " & Math.Round(kdMesswerte.Stickstoffmonoxyd, 2) & " ppm") & vbNewLine
				If kdMesswerte.Rußzahl <> 0 Then messwerteText &= Trim("Rußzahl: " & kdMesswerte.Rußzahl) & vbNewLine
				If kdMesswerte.Abgasverlust <> 0 Then messwerteText &= Trim("Abgasverlust: " & Math.Round(kdMesswerte.Abgasverlust, 2)) & vbNewLine
				If kdMesswerte.Wirkungsgrad <> 0 Then messwerteText &= Trim("Wirkungsgrad: " & Math.Round(kdMesswerte.Wirkungsgrad, 2)) & vbNewLine
				If Not UtilString.IsStringLeer(kdMesswerte.Bemerkung) Then messwerteText &= Trim("Bemerkung: " & kdMesswerte.Bemerkung) & vbNewLine

				' A blank line follows each measurement set, so the text ends with an empty line.
				messwerteText &= vbNewLine

			Next
		End If
		Return messwerteText
	End Function
#End Region

End Class
