' Chooses the background brush for a project order row from two multi-binding values: the row's
' line type and a tag. Colors are read once per instance, from registry settings and from the
' table rows whose field name matches "Farbe%", into an array, and GetAnzeigeFarbe maps a line
' type onto it. Convert then builds brushes from that color and caches them in fields, so rows of
' the same kind share one brush object. Option Compare Text makes the Select Case on field names
' case-insensitive.
Option Compare Text

Imports Quatero.Basis.DataSets.tblVorgabenTableAdapters
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Registry
Imports System.Globalization
Imports System.Windows
Imports System.Windows.Data
Imports System.Windows.Media

Public Class ProjektRegieZeilentypToBrush
	Implements IMultiValueConverter

	''' <summary>
	''' Set after the first full color read; later changes to the settings or table are not picked
	''' up by this instance.
	''' </summary>
	Private blnFarbenGelesen As Boolean
	''' <summary>
	''' Indexes 1 to 9 are filled from table rows and 10 and 11 from the registry; any slot not
	''' filled stays the default Color, #00000000.
	''' </summary>
	Private objAnzeigeFarben(12) As Color
	''' <summary>
	''' Brush cache indexed by line type divided by 10, with slot 0 shared by every other row that
	''' gets a solid brush.
	''' </summary>
	Private objBrush(5) As Brush
	''' <summary>
	''' Built once, from the row color of the first call that needs it, and reused for every later
	''' package start or end.
	''' </summary>
	Private objBrushPaketAnfang As Brush
	Private objBrushPaketEnde As Brush

	Public Function GetAnzeigeFarbe(Zeilentyp As evrovanProjektauftrag.AuftragPositionsarten) As Color

		If Not blnFarbenGelesen Then
			' With the gradient setting on, both ends of the form background are read into slots
			' 10 and 11; otherwise only slot 10 is. All three reads share the same default
			' integer.
			If RegistryBool.GetSetting(RegistrySection.Einstellungen, "FormularHinergrundFarbverlauf", False) Then
				Dim lngColor As Integer = RegistryInt.GetSetting(RegistrySection.Einstellungen, "FormularFarbeVon", 15329769)
				objAnzeigeFarben(10) = VisualTools.GetWPFColor(lngColor)
				lngColor = RegistryInt.GetSetting(RegistrySection.Einstellungen, "FormularFarbeBis", 15329769)
				objAnzeigeFarben(11) = VisualTools.GetWPFColor(lngColor)
			Else
				Dim lngColor As Integer = RegistryInt.GetSetting(RegistrySection.Einstellungen, "Formularfarbe", 15329769)
				objAnzeigeFarben(10) = VisualTools.GetWPFColor(lngColor)
			End If

			Dim ta As New VorgabenTableAdapter
			Dim Vorgaben As tblVorgaben.VorgabenDataTable = ta.GetDataByFeldnameLike("Farbe%")
			Dim lngColor1 As Color
			For Each Vorgaben_Row As tblVorgaben.VorgabenRow In Vorgaben.Rows
				lngColor1 = VisualTools.GetWPFColor(Vorgaben_Row.Wert)
				' A row whose field name matches none of these cases is skipped, and its slot
				' keeps the default color.
				Select Case Vorgaben_Row("Feldname")
					Case "FarbePaket_VG"
						objAnzeigeFarben(1) = lngColor1
					Case "FarbeSonderleistung_VG"
						objAnzeigeFarben(2) = lngColor1
					Case "FarbeStundenlohn_VG"
						objAnzeigeFarben(3) = lngColor1
					Case "FarbeZuschlag_VG"
						objAnzeigeFarben(4) = lngColor1
					Case "FarbeHStufe1_VG"
						objAnzeigeFarben(5) = lngColor1
					Case "FarbeHStufe2_VG"
						objAnzeigeFarben(6) = lngColor1
					Case "FarbeHStufe3_VG"
						objAnzeigeFarben(7) = lngColor1
					Case "FarbeHStufe4_VG"
						objAnzeigeFarben(8) = lngColor1
					Case "FarbeHStufe5_VG"
						objAnzeigeFarben(9) = lngColor1
				End Select
			Next
			' Set only after the loop, so an exception during the read leaves it False and the
			' next call reads again.
			blnFarbenGelesen = True
		End If

		' Z_Zuschlag and Z_RegieTextposition share slot 4. Slots 1 and 9 are never returned here.
		Select Case Zeilentyp
			Case evrovanProjektauftrag.AuftragPositionsarten.Z_Titel
				Return objAnzeigeFarben(5)
			Case evrovanProjektauftrag.AuftragPositionsarten.Z_Los
				Return objAnzeigeFarben(6)
			Case evrovanProjektauftrag.AuftragPositionsarten.Z_Abschnitt
				Return objAnzeigeFarben(7)
			Case evrovanProjektauftrag.AuftragPositionsarten.Z_Hauptabschnitt
				Return objAnzeigeFarben(8)
			Case evrovanProjektauftrag.AuftragPositionsarten.Z_Fremdleistung
				Return objAnzeigeFarben(2)
			Case evrovanProjektauftrag.AuftragPositionsarten.Z_StundenLohn
				Return objAnzeigeFarben(3)
			Case evrovanProjektauftrag.AuftragPositionsarten.Z_Zuschlag
				Return objAnzeigeFarben(4)
			Case evrovanProjektauftrag.AuftragPositionsarten.Z_RegieTextposition
				Return objAnzeigeFarben(4)
			Case Else
				Return Colors.Transparent
		End Select
	End Function

	Public Function Convert(value() As Object,
							targetType As Type,
							parameter As Object,
							culture As CultureInfo) As Object Implements IMultiValueConverter.Convert
		Try
			' Both values are narrowed to Integer by late binding; one that cannot be converted
			' throws and ends in the Catch below.
			Dim Zeilentyp As Integer = value(0)
			Dim AgfaTag As Integer = value(1)

			Dim ZeilenFarbe As Color = GetAnzeigeFarbe(Zeilentyp)
			Dim PaketFarbe As Color = Colors.Yellow

			'Die Zeilen soweit färben wie der Formularhintergrund gewählt wird
			If ZeilenFarbe.ToString <> "#00000000" Then
				If evrovanProjektauftrag.AB_IsPaketAnfang(AgfaTag) Then
					If objBrushPaketAnfang Is Nothing Then
						' Vertical gradient: yellow at the top edge, fading to the row color at 70
						' percent of the height. The package-end brush swaps the start and end
						' points, putting yellow at the bottom.
						Dim myGradientBrush As New LinearGradientBrush()
						myGradientBrush.StartPoint = New Point(0.5, 0)
						myGradientBrush.EndPoint = New Point(0.5, 1)
						myGradientBrush.GradientStops.Add(New GradientStop(PaketFarbe, 0))
						myGradientBrush.GradientStops.Add(New GradientStop(ZeilenFarbe, 0.7))
						objBrushPaketAnfang = myGradientBrush
					End If
					Return objBrushPaketAnfang
				ElseIf evrovanProjektauftrag.AB_IsPaketEnde(AgfaTag) Then
					If objBrushPaketEnde Is Nothing Then
						Dim myGradientBrush As New LinearGradientBrush()
						myGradientBrush.StartPoint = New Point(0.5, 1)
						myGradientBrush.EndPoint = New Point(0.5, 0)
						myGradientBrush.GradientStops.Add(New GradientStop(PaketFarbe, 0))
						myGradientBrush.GradientStops.Add(New GradientStop(ZeilenFarbe, 0.7))
						objBrushPaketEnde = myGradientBrush
					End If
					Return objBrushPaketEnde
				Else
					Dim objBrushName As New SolidColorBrush
					If evrovanProjektauftrag.HierarchieHöher(Zeilentyp, 0) Then
						If Zeilentyp <> 110 Then
							' Zeilentyp / 10 is a Double that is rounded to an index, so 30 gives
							' slot 3 and 50 gives slot 5. Line type 110 is excluded because index
							' 11 lies outside objBrush.
							If objBrush(Zeilentyp / 10) Is Nothing Then
								objBrushName.Color = ZeilenFarbe
								objBrush(Zeilentyp / 10) = objBrushName
							End If
							Return objBrush(Zeilentyp / 10)
						End If
					End If

					' Fallback for rows without a higher hierarchy and for line type 110.
					If objBrush(0) Is Nothing Then
						objBrushName.Color = ZeilenFarbe
						objBrush(0) = objBrushName
					End If
					Return objBrush(0)
				End If

			Else
				Return Nothing
			End If
		Catch ex As Exception
			' Any failure, such as a short values array or an out-of-range brush index, gives
			' Nothing rather than breaking the binding.
			Return Nothing
		End Try
	End Function

	Public Function ConvertBack(value As Object,
								targetTypes() As Type,
								parameter As Object,
								culture As CultureInfo) As Object() Implements IMultiValueConverter.ConvertBack
		' Returning Nothing makes the multi-binding one-way.
		Return Nothing
	End Function
End Class
