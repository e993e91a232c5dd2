' Copies order-position values into and out of a temporary position, gives typed access to the
' owning collection and neighbouring positions, and validates a position by filling the Fehler and
' Warnungen collections. PositionPrüfen clears both collections, then brackets its checks with
' StartPositionPrüfen and EndePositionPrüfen so that collection change handlers are attached only
' while checks run. The validation walks the NextPosition and PrevPosition chain to match package
' starts with package ends. Option Compare Text makes every string comparison in this file
' case-insensitive, for example PreisInfoArt = "Preis".
Option Compare Text
Imports System.Collections.ObjectModel
Imports System.Data.SqlClient
Imports Quatero.Basis
Imports Quatero.Basis.evrovanProjektauftrag
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Regieauftrag.Datenzugriff
Imports System.Collections.Specialized
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.clsGlobalData
Imports System.Windows.Forms.Control
Imports Quatero.Basis.IxmeTo
Imports Quatero.GOBD.Interfaces
Imports Quatero.Druckengine.Interfaces
Imports Quatero.Terminplaner.Allgemein


Partial Public MustInherit Class clsBaseAuftragPosition
	Inherits clsBaseProjektRegiePosition

#Region "Properties"

	''' <summary>
	''' Dispatches on the runtime type of P. Another order position gets the full copy with the
	''' given copy options, a Kleinteil element entity goes through the Regie copy, and anything
	''' else falls back to the base copy. TryCast is tried first, so an order position never reaches
	''' the TypeOf test.
	''' </summary>
	Public Overridable Overloads Sub CopyFrom(P As clsBasePosition, CheckGAEB As Boolean, Kopieroptionen As ProjektRegieGlobals.TypPositionKopieroptionen)
		Dim objAuftragPosition As clsBaseAuftragPosition
		objAuftragPosition = TryCast(P, clsBaseAuftragPosition)
		If objAuftragPosition IsNot Nothing Then
			CopyFromBaseAuftragPosition(objAuftragPosition, Kopieroptionen, False)

		ElseIf TypeOf P Is clsKleinteilElementeEntity Then
			CopyFromRegiePosition(CType(P, clsKleinteilElementeEntity), True, True)
		Else
			MyBase.CopyFrom(P)
		End If
	End Sub

	''' <summary>
	''' Fills the target's backing fields directly from the source's public properties, so no setter
	''' of the target runs. This is the half that captures a temporary snapshot;
	''' WerteUebertragenVonTemp writes it back through the setters.
	''' </summary>
	Public Shared Shadows Sub WerteUebertragenAlsTemp(Ziel As clsBaseAuftragPosition, Quell As clsBaseAuftragPosition)
		With Ziel
			.strAuftragNr = Quell.AuftragNr
			.strLfdNummer = Quell.LfdNummer
			.intLfdZaehler = Quell.LfdZaehler
			.intArtikelAuswahl = Quell.ArtikelAuswahl
			.intZuschlagAufLohnMatBeides = Quell.ZuschlagAufLohnMatBeides
			.intZuschlagNormAltEvtlKennung = Quell.ZuschlagNormAltEvtlKennung
			.intZeilentyp = Quell.Zeilentyp
			.intKennung = Quell.Kennung
			.strKennungString = Quell.KennungString
			.strOZ = Quell.OZ
			.strOZ28 = Quell.OZ28
			.dblPreisPro = Quell.PreisPro
			.dblMenge = Quell.Menge
			' EP and Multi are read through EPDirekt and MultiDirekt, not through the EP and Multi
			' properties.
			.dblEP = Quell.EPDirekt
			.dblMulti = Quell.MultiDirekt
			.bytMWSTID = Quell.MWSTID
			.dblProzentZuAbschlag = Quell.ProzentZuAbschlag
			.strPreisInfoArt = Quell.PreisInfoArt
			.dblPreisInfoPreis = Quell.PreisInfoPreis
			.dblPreisProLohnMinute = Quell.PreisProLohnMinute
			.dblPara35Anteil = Quell.Para35Anteil
			.dblAuslösungProStd = Quell.AuslösungProStd
			.dblZu_Material = Quell.Zu_Material
			.dblZu_Lohn = Quell.Zu_Lohn
			.dblZu_Fremd = Quell.Zu_Fremd
			.dblZu_Material_EK = Quell.Zu_Material_EK
			.dblZu_Lohn_EK = Quell.Zu_Lohn_EK
			.dblZu_Fremd_EK = Quell.Zu_Fremd_EK
			.dblGaebEP = Quell.GaebEP
			.dblGaebGB = Quell.GaebGP
			.blnEPAUFGL = Quell.EPAUFGL
			.blnMA = Quell.MA
			.blnIn_Auftrag_Positionen_gemovt = Quell.In_Auftrag_Positionen_gemovt
			.blnGAEB_FrMenge = Quell.GAEB_FrMenge
			.blnHatUnterPos = Quell.HatUnterPos
			.strUB = Quell.UB
			.strAUSNR = Quell.AUSNR
			.strZZ3 = Quell.ZZ3
			.strZZ4 = Quell.ZZ4
			.strEinheit = Quell.Einheit
			.strPOSART1 = Quell.POSART1
			.strPOSART2 = Quell.POSART2
			.strSTLNR = Quell.STLNR
			.strPOSSTAT = Quell.POSSTAT
			.strPOSTYP = Quell.POSTYP
			.strZUSCHLAG = Quell.ZUSCHLAG
			.strWIEVOR = Quell.WIEVOR
			.strKZFRMENG = Quell.KZFRMENG
			.strNACHTRKZ = Quell.NACHTRKZ
			.strTA = Quell.TA
			.strTB = Quell.TB
			.strTEXTSYST = Quell.TEXTSYST
			.strDataNorm = Quell.DataNorm
			.intVonLfdZaehler = Quell.VonLfdZaehler
			.intBisLfdZaehler = Quell.BisLfdZaehler
			.strVonLfdNr = Quell.VonLfdNr
			.strBisLfdNr = Quell.BisLfdNr
			.strKURZAN = Quell.KURZAN
			.strZuschlagGruppe = Quell.ZuschlagGruppe
			.strLieferMontierenText = Quell.LieferMontierenText
			.strHKZ = Quell.HKZ
			.strBestellNummer = Quell.BestellNummer
			.strMATCHCODE = Quell.MATCHCODE
			.strSuchwort = Quell.Suchwort
			.dblStundenBetrag = Quell.StundenBetrag
			.dblStundenAnzahl = Quell.StundenAnzahl
			.dblGemeinkosten = Quell.Gemeinkosten
			.dblLohngebKosten = Quell.LohngebKosten
			.dblPreisProLohnMinute = Quell.PreisProLohnMinute
			.strMinutenWahl = Quell.MinutenWahl
			.dblLohnminuten = Quell.Lohnminuten
			.dblLohnMinutenEigen = Quell.LohnMinutenEigen
			.dblLohnMinutenFremd = Quell.LohnMinutenFremd
			.dblMengeLieferschein = Quell.MengeLieferschein

			' The KNR, EPANTEL and Kurz arrays are copied from index 1 upward (nine, five and nine
			' entries); index 0 is not touched.
			For bytCounter As Byte = 1 To 9
				.strKNR(bytCounter) = Quell.KNR(bytCounter)
			Next

			For bytCounter As Byte = 1 To 5
				.dblEPANTEL(bytCounter) = Quell.EPANTEL(bytCounter)
			Next

			For bytCounter As Byte = 1 To 9
				.strKurz(bytCounter) = Quell.Kurz(bytCounter)
			Next

			.strLangtext = Quell.Langtext
			.blnVonLieferschein = Quell.VonLieferschein
			.blnVonAufmassBlätter = Quell.VonAufmassBlätter
			.dblMengeAufmass = Quell.MengeAufmass
			.intTmpFormatZahl = Quell.TmpFormatZahl
			' KalkDetails is cloned so target and source do not share one details object
			' afterwards.
			.KalkDetails = Quell.KalkDetails.Clone()
		End With
	End Sub

	''' <summary>
	''' Reverse of WerteUebertragenAlsTemp: reads the source's backing fields and assigns them
	''' through the target's public properties, so the target's setter logic runs for each value.
	''' AuftragNr, LfdNummer and LfdZaehler are not written, so the target keeps its own key values.
	''' </summary>
	Public Shared Sub WerteUebertragenVonTemp(Ziel As clsBaseAuftragPosition, Quell As clsBaseAuftragPosition)
		With Ziel
			.ArtikelAuswahl = Quell.intArtikelAuswahl
			.ArtikelAuswahl = Quell.intArtikelAuswahl
			.ZuschlagAufLohnMatBeides = Quell.intZuschlagAufLohnMatBeides
			.ZuschlagNormAltEvtlKennung = Quell.intZuschlagNormAltEvtlKennung
			.Zeilentyp = Quell.intZeilentyp
			.Kennung = Quell.intKennung
			.KennungString = Quell.strKennungString
			.OZ = Quell.strOZ
			.OZ28 = Quell.strOZ28
			.PreisPro = Quell.dblPreisPro
			.Menge = Quell.dblMenge
			.EP = Quell.dblEP
			.MultiDirekt = Quell.dblMulti
			.MWSTID = Quell.bytMWSTID
			.ProzentZuAbschlag = Quell.dblProzentZuAbschlag
			.PreisInfoArt = Quell.strPreisInfoArt
			.PreisInfoPreis = Quell.dblPreisInfoPreis
			.PreisProLohnMinute = Quell.dblPreisProLohnMinute
			.Para35Anteil = Quell.dblPara35Anteil
			.AuslösungProStd = Quell.dblAuslösungProStd
			.Zu_Material = Quell.dblZu_Material
			.Zu_Lohn = Quell.dblZu_Lohn
			.Zu_Fremd = Quell.dblZu_Fremd
			.Zu_Material_EK = Quell.dblZu_Material_EK
			.Zu_Lohn_EK = Quell.dblZu_Lohn_EK
			.Zu_Fremd_EK = Quell.dblZu_Fremd_EK
			.GaebEP = Quell.dblGaebEP
			.GaebGP = Quell.dblGaebGB
			.EPAUFGL = Quell.blnEPAUFGL
			.MA = Quell.blnMA
			.In_Auftrag_Positionen_gemovt = Quell.blnIn_Auftrag_Positionen_gemovt
			.GAEB_FrMenge = Quell.blnGAEB_FrMenge
			.HatUnterPos = Quell.blnHatUnterPos
			.UB = Quell.strUB
			.AUSNR = Quell.strAUSNR
			.ZZ3 = Quell.strZZ3
			.ZZ4 = Quell.strZZ4
			.Einheit = Quell.strEinheit
			.POSART1 = Quell.strPOSART1
			.POSART2 = Quell.strPOSART2
			.STLNR = Quell.strSTLNR
			.POSSTAT = Quell.strPOSSTAT
			.POSTYP = Quell.strPOSTYP
			.ZUSCHLAG = Quell.strZUSCHLAG
			.WIEVOR = Quell.strWIEVOR
			.KZFRMENG = Quell.strKZFRMENG
			.NACHTRKZ = Quell.strNACHTRKZ
			.TA = Quell.strTA
			.TB = Quell.strTB
			.TEXTSYST = Quell.strTEXTSYST
			.DataNorm = Quell.strDataNorm
			.VonLfdZaehler = Quell.intVonLfdZaehler
			.BisLfdZaehler = Quell.intBisLfdZaehler
			.VonLfdNr = Quell.strVonLfdNr
			.BisLfdNr = Quell.strBisLfdNr
			.KURZAN = Quell.strKURZAN
			' Written through ZuschlagGruppeDirekt rather than ZuschlagGruppe.
			.ZuschlagGruppeDirekt = Quell.strZuschlagGruppe
			.LieferMontierenText = Quell.strLieferMontierenText
			.HKZ = Quell.strHKZ
			.BestellNummer = Quell.strBestellNummer
			.MATCHCODE = Quell.strMATCHCODE
			.Suchwort = Quell.strSuchwort
			.StundenBetrag = Quell.dblStundenBetrag
			.StundenAnzahl = Quell.dblStundenAnzahl
			.Gemeinkosten = Quell.dblGemeinkosten
			.LohngebKosten = Quell.dblLohngebKosten
			.PreisProLohnMinute = Quell.dblPreisProLohnMinute
			.MinutenWahl = Quell.strMinutenWahl
			.Lohnminuten = Quell.dblLohnminuten
			.LohnMinutenEigen = Quell.dblLohnMinutenEigen
			.LohnMinutenFremd = Quell.dblLohnMinutenFremd
			.MengeLieferschein = Quell.dblMengeLieferschein

			' Same 1-based ranges as in the capture: nine KNR, five EPANTEL and nine Kurz entries.
			For bytCounter As Byte = 1 To 9
				.KNR(bytCounter) = Quell.strKNR(bytCounter)
			Next

			For bytCounter As Byte = 1 To 5
				.EPANTEL(bytCounter) = Quell.dblEPANTEL(bytCounter)
			Next

			For bytCounter As Byte = 1 To 9
				.Kurz(bytCounter) = Quell.strKurz(bytCounter)
			Next

			.Langtext = Quell.strLangtext
			.VonLieferschein = Quell.blnVonLieferschein
			.VonAufmassBlätter = Quell.blnVonAufmassBlätter
			.MengeAufmass = Quell.dblMengeAufmass
			.TmpFormatZahl = Quell.intTmpFormatZahl
			.KalkDetails = Quell.KalkDetails.Clone()
		End With
	End Sub

	''' <summary>
	''' CType throws InvalidCastException when Quell is not an order position, so only order
	''' positions can be captured here.
	''' </summary>
	Public Overrides Sub CopyToTemp(Quell As clsBaseProjektRegiePosition)
		WerteUebertragenAlsTemp(Me, CType(Quell, clsBaseAuftragPosition))
	End Sub

	''' <summary>
	''' Typed view of the base collection property; the getter's CType throws if the base holds a
	''' collection of another type.
	''' </summary>
	Public Overloads Property ParentPositionCollection As clsBaseAuftragPositionCollection
		Get
			Return CType(MyBase.ParentPositionCollection, clsBaseAuftragPositionCollection)
		End Get
		Set(value As clsBaseAuftragPositionCollection)
			MyBase.ParentPositionCollection = value
		End Set
	End Property

	''' <summary>
	''' Typed view of the base NextPosition; PositionPrüfen walks this chain forward until it
	''' returns Nothing.
	''' </summary>
	Public Shadows Property NextPosition As clsBaseAuftragPosition
		Get
			Return CType(MyBase.NextPosition, clsBaseAuftragPosition)
		End Get
		Set(value As clsBaseAuftragPosition)
			MyBase.NextPosition = value
		End Set
	End Property

	''' <summary>
	''' Builds a readable purchase-price formula, only when PreisInfoPreis is nonzero because the
	''' Double is tested as a Boolean. Example: PreisInfoArt "Liste", PreisInfoPreis 12.5 and
	''' Einkaufmulti 0.85 give "Einkauf = (Listepreis * Rabatt) 12.50 * 0.850000", with separators
	''' depending on the current culture.
	''' </summary>
	Public ReadOnly Property TextEKBerechnung As String
		Get
			Dim strEKBerechnung As String = ""

			If PreisInfoPreis Then
				If PreisInfoArt.ToString = "" Then
					strEKBerechnung = "Einkauf = (Preis * Rabatt) "
				Else
					' Option Compare Text makes this match "preis" or "PREIS" too; the word is
					' then used as it stands instead of getting a "preis" suffix.
					If PreisInfoArt = "Preis" Then
						strEKBerechnung = "Einkauf = (" & PreisInfoArt & " * Rabatt) "
					Else
						strEKBerechnung = "Einkauf = (" & PreisInfoArt & "preis * Rabatt) "
					End If
				End If

				strEKBerechnung += Format(PreisInfoPreis, "standard") & " * " & Format(Einkaufmulti, "#,######0.000000")
			End If
			TextEKBerechnung = strEKBerechnung
		End Get
	End Property

	''' <summary>
	''' Joins all warning texts, one per line.
	''' </summary>
	Public ReadOnly Property WarnungenToolTip As String
		Get
			Dim strTmp As String = ""

			If objWarnungen IsNot Nothing Then
				' If enumerating the warnings throws, a change notification for this property is
				' raised and an empty string is returned instead of passing the exception on.
				Try
					For Each objWarnung As clsPositionFehlerWarnung In Warnungen
						strTmp = strTmp & objWarnung.Meldungstext & vbCrLf
					Next
				Catch ex As Exception
					PropertyChanged("WarnungenToolTip", False)
					Return ""
				End Try
			End If

			If strTmp <> "" Then
				' Drops the trailing vbCrLf, which is two characters. Example: warnings "A" and
				' "B" build "A" CrLf "B" CrLf, six characters, and Left keeps the first four.
				Return Microsoft.VisualBasic.Left(strTmp, Len(strTmp) - 2)
			Else
				Return ""
			End If
		End Get
	End Property

	''' <summary>
	''' Same joining as WarnungenToolTip, applied to the error texts and without the exception
	''' guard.
	''' </summary>
	Public ReadOnly Property FehlerToolTip As String
		Get
			Dim strTmp As String = ""

			If objFehler IsNot Nothing Then

				For Each objFehler As clsPositionFehlerWarnung In Fehler
					strTmp = strTmp & objFehler.Meldungstext & vbCrLf
				Next
			End If

			If strTmp <> "" Then
				Return Microsoft.VisualBasic.Left(strTmp, Len(strTmp) - 2)
			Else
				Return ""
			End If
		End Get
	End Property


	''' <summary>
	''' Nesting counter: handlers are attached only when the count goes from 0 to 1, so nested calls
	''' do not attach them twice. Reading Fehler and Warnungen here also creates the collections if
	''' needed, which EndePositionPrüfen relies on when it uses the fields directly.
	''' </summary>
	Protected Sub StartPositionPrüfen()
		If intPositionPrüfenCount = 0 Then
			AddHandler Fehler.CollectionChanged, AddressOf FehlerCollectionChanged
			AddHandler Warnungen.CollectionChanged, AddressOf WarnungenCollectionChanged
		End If

		intPositionPrüfenCount += 1S
	End Sub

	''' <summary>
	''' Must be paired with each StartPositionPrüfen; the handlers are detached only when the count
	''' returns to 0.
	''' </summary>
	Protected Sub EndePositionPrüfen()
		intPositionPrüfenCount -= 1S
		If intPositionPrüfenCount = 0 Then
			RemoveHandler objFehler.CollectionChanged, AddressOf FehlerCollectionChanged
			RemoveHandler objWarnungen.CollectionChanged, AddressOf WarnungenCollectionChanged
		End If
	End Sub

	''' <summary>
	''' Rebuilds Fehler and Warnungen from scratch for this position. Clearing happens before
	''' StartPositionPrüfen, so in a non-nested call the clearing does not reach the change
	''' handlers; every message added by the checks below does.
	''' </summary>
	Public Overrides Sub PositionPrüfen()
		Dim strPopArt As String

		If Fehler.Count > 0 Then
			Fehler.Clear()
		Else

		End If

		If Warnungen.Count > 0 Then
			Warnungen.Clear()
		Else

		End If

		StartPositionPrüfen()

		' Ignored positions and description positions skip all checks and keep the emptied
		' collections.
		If Not Ignorieren And Not IsBeschreibungsPos Then

			If IsPaketAnfang Then

				' Forward walk from the position after this package start, looking for the
				' matching package end.
				Dim objTmpPos As clsBaseAuftragPosition = NextPosition
				Dim blnHatDruckAufmaß As Boolean = False

				If AktAnzeigeMenge = 0 Then
					Warnungen.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Warnung, clsPositionFehlerWarnung.Fehlernummern.PaketAnfangOhneMenge, "Paketanfang ohne Menge"))
				Else

				End If

				If AB_PaketEinzelpreiseDrucken(Kennung) Then
					If Projektauftrag IsNot Nothing Then
						If Projektauftrag.AuftragDaten.OhneEPGP Then
							Warnungen.Add(New clsPositionFehlerWarnung("Einzelpreise werden nicht gedruckt, da Druckoption 'Nur Titelsummen drucken' aktiviert ist", Me))
						End If
					End If
				End If

				Do Until objTmpPos Is Nothing
					' Or-ed in before the end test, so the package end's own Aufmaß quantity
					' counts too.
					blnHatDruckAufmaß = blnHatDruckAufmaß Or (objTmpPos.MengeAufmass <> 0)

					If objTmpPos.IsPaketEnde Then
						Exit Do
					Else

					End If

					' A second package start before any end means this package is not closed. The
					' walk stops with objTmpPos still set, so the test after the loop does not add
					' the same message again.
					If objTmpPos.IsPaketAnfang Then
						Fehler.Add(New clsPositionFehlerWarnung("Paketanfang ohne Paketende", Me))
						Exit Do
					Else

					End If

					objTmpPos = objTmpPos.NextPosition

				Loop

				If blnHatDruckAufmaß Then
					If MengeAufmass = 0 Then
						Warnungen.Add(New clsPositionFehlerWarnung("Aufgemessene Paketpositionen gefunden; Paketanfang ohne Aufmaßmenge", Me))
					End If
				End If

				' Nothing here means the walk ran off the end of the list without finding a
				' package end.
				If objTmpPos Is Nothing Then
					Fehler.Add(New clsPositionFehlerWarnung("Paketanfang ohne Paketende", Me))
				Else

				End If

				' Backward walk: a package end reached before any start means the previous package
				' is closed and this start is valid. Reaching another start first means this one
				' sits inside an open package. Reaching the list start is not an error.
				objTmpPos = PrevPosition
				Do Until objTmpPos Is Nothing
					If objTmpPos.IsPaketEnde Then
						Exit Do
					Else

					End If

					If objTmpPos.IsPaketAnfang Then
						Fehler.Add(New clsPositionFehlerWarnung("Paketanfang innerhalb eines Pakets", Me))
						Exit Do
					Else

					End If

					objTmpPos = objTmpPos.PrevPosition
				Loop

			Else If IsPaketEnde Then
				' Walks back to find the matching start; meeting another package end first, or
				' reaching the list start, reports an unmatched end.
				Dim objTmpPos As clsBaseAuftragPosition = PrevPosition
				Do Until objTmpPos Is Nothing
					If objTmpPos.IsPaketAnfang Then
						Exit Do
					Else

					End If

					If objTmpPos.IsPaketEnde Then
						Fehler.Add(New clsPositionFehlerWarnung("Paketende ohne Paketanfang", Me))
						objTmpPos = Nothing
						Exit Do
					Else

					End If

					objTmpPos = objTmpPos.PrevPosition
				Loop

				If objTmpPos Is Nothing Then
					Fehler.Add(New clsPositionFehlerWarnung("Paketende ohne Paketanfang", Me))
				Else

				End If

			Else

			End If

			If Not KalkIstOK Then
				'Nur Positionen mit Preis MUSS kalkuliert sein

				If IsPositionMitPreis() Then
					' Row type 70 is excluded from the missing-price check. A package start counts
					' as priced if either EP or PaketEP is nonzero; other positions look only at
					' DruckEP.
					If Zeilentyp <> 70 Then
						If DruckEP = 0 And Not IsPaketAnfang Then
							Warnungen.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Warnung, clsPositionFehlerWarnung.Fehlernummern.PositionOhnePreis, "Position ohne Preis"))
						Else If IsPaketAnfang Then
							If EP = 0 And PaketEP = 0 Then
								Warnungen.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Warnung, clsPositionFehlerWarnung.Fehlernummern.PositionOhnePreis, "Position ohne Preis"))
							End If

						End If

					Else

					End If

				Else

				End If

				If AktAnzeigeMenge = 0 And DruckEP <> 0 Then
					Warnungen.Add(New clsPositionFehlerWarnung("Position mit Einzelpreis aber Menge=0", Me))
				Else

				End If

				If IsPositionMitPreis() Then
					If Lohnminuten <> 0 Then
						If PreisProLohnMinute = 0 Then
							Warnungen.Add(New clsPositionFehlerWarnung("Position mit Lohnminuten aber ohne Preis pro Lohnminute", Me))
						Else

						End If

					Else

					End If

				Else

				End If

				' Print-option warnings apply only when the status used for sub-positions is order
				' confirmation. Alternative and eventual positions get a warning when the print
				' flags for the current AuftragStatus are off. For a final invoice both its own
				' flag and the confirmation flag must be off, for an offer only the confirmation
				' flag, and for order confirmation only the ABRech flag.
				If AuftragStatusFürUnterpos = TypAuftragStatus.StatusAuftragBestätigung Then
					If Projektauftrag IsNot Nothing Then
						If Alternativ Then

							If (AuftragStatus = TypAuftragStatus.StatusSchlußRechnung AndAlso Projektauftrag.AuftragDaten.SchlussRech_AD = False AndAlso Projektauftrag.AuftragDaten.AuftBest_AD = False) OrElse (AuftragStatus = TypAuftragStatus.StatusAngebot AndAlso Projektauftrag.AuftragDaten.AuftBest_AD = False) OrElse (AuftragStatus = TypAuftragStatus.StatusAuftragBestätigung AndAlso Projektauftrag.AuftragDaten.ABRech_AD = False) Then
								Warnungen.Add(New clsPositionFehlerWarnung("Alternative Position wird nicht gedruckt (Druckoptionen prüfen)", Me))
							Else

							End If

						Else

						End If

						If Eventual Then

							If (AuftragStatus = TypAuftragStatus.StatusSchlußRechnung AndAlso Projektauftrag.AuftragDaten.SchlussRech_ED = False AndAlso Projektauftrag.AuftragDaten.AuftBest_ED = False) OrElse (AuftragStatus = TypAuftragStatus.StatusAngebot AndAlso Projektauftrag.AuftragDaten.AuftBest_ED = False) OrElse (AuftragStatus = TypAuftragStatus.StatusAuftragBestätigung AndAlso Projektauftrag.AuftragDaten.ABRech_ED = False) Then
								Warnungen.Add(New clsPositionFehlerWarnung("Eventuale Position wird nicht gedruckt (Druckoptionen prüfen)", Me))
							Else

							End If

						Else

						End If

					Else

					End If

				Else

				End If

			Else

			End If

			' Row types 70 and 80 refer to a range given by VonLfdZaehler and BisLfdZaehler. The
			' start must exist and lie at or before this position; the end must exist, lie at or
			' before this position and not lie before the start. Example: start at index 3, end at
			' 5 and this position at 7 passes, while this position at 4 reports that the end lies
			' behind it.
			If Zeilentyp = 70 OrElse Zeilentyp = 80 Then
				If ParentPositionCollection.Item_LfdZaehler(VonLfdZaehler) Is Nothing Then
					Fehler.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Fehler, clsPositionFehlerWarnung.Fehlernummern.EingrenzungFalsch, "Ungültige Positionseingrenzung - Startposition nicht gefunden"))
				Else If CType(ParentPositionCollection, clsBasePositionCollection).IndexOf(Me) < CType(ParentPositionCollection, clsBasePositionCollection).IndexOf(ParentPositionCollection.Item_LfdZaehler(VonLfdZaehler)) Then
					Fehler.Add(New clsPositionFehlerWarnung("Ungültige Positionseingrenzung - Startposition liegt hinter Position", Me))
				Else

				End If

				If ParentPositionCollection.Item_LfdZaehler(BisLfdZaehler) Is Nothing Then
					Fehler.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Fehler, clsPositionFehlerWarnung.Fehlernummern.EingrenzungFalsch, "Ungültige Positionseingrenzung - Endeposition nicht gefunden"))
				Else If CType(ParentPositionCollection, clsBasePositionCollection).IndexOf(Me) < CType(ParentPositionCollection, clsBasePositionCollection).IndexOf(ParentPositionCollection.Item_LfdZaehler(BisLfdZaehler)) Then
					Fehler.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Fehler, clsPositionFehlerWarnung.Fehlernummern.EingrenzungFalsch, "Ungültige Positionseingrenzung - Endeposition liegt hinter Position"))
				Else If CType(ParentPositionCollection, clsBasePositionCollection).IndexOf(ParentPositionCollection.Item_LfdZaehler(BisLfdZaehler)) < CType(ParentPositionCollection, clsBasePositionCollection).IndexOf(ParentPositionCollection.Item_LfdZaehler(VonLfdZaehler)) Then
					Fehler.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Fehler, clsPositionFehlerWarnung.Fehlernummern.EingrenzungFalsch, "Ungültige Positionseingrenzung - Endeposition liegt vor Startposition"))
				Else

				End If

				' Inside a package, both range bounds must also lie between the package start and
				' this position. The backward walk sets the two flags and stops at the package
				' start, which is itself still tested as a bound first.
				If IsPaketPos Then
					Dim blnAnfangPosinPaket As Boolean = False
					Dim blnEndePosinPaket As Boolean = False
					Dim objTmpPos As clsBaseAuftragPosition = PrevPosition

					Do Until objTmpPos Is Nothing
						If objTmpPos.LfdZaehler = VonLfdZaehler Then
							blnAnfangPosinPaket = True
						Else

						End If

						If objTmpPos.LfdZaehler = BisLfdZaehler Then
							blnEndePosinPaket = True
						Else If objTmpPos.IsPaketAnfang Then
							objTmpPos = Nothing
							Exit Do
						Else

						End If

						objTmpPos = objTmpPos.PrevPosition
					Loop

					If objTmpPos Is Nothing Then
						If blnAnfangPosinPaket = False Then
							Fehler.Add(New clsPositionFehlerWarnung("Ungültige Positionseingrenzung - Startposition liegt nicht innerhalb des Paketes", Me))
						Else

						End If

						If blnEndePosinPaket = False Then
							Fehler.Add(New clsPositionFehlerWarnung("Ungültige Positionseingrenzung - Endeposition liegt nicht innerhalb des Paketes", Me))
						Else

						End If

					Else

					End If

				Else

				End If

			Else

			End If

			' strPopArt is a template whose {0} is replaced by the kind of enclosing package or
			' level. A text that still contains {0} means no kind applied, and no error is added.
			strPopArt = ""

			Try
				If IsRegieverrechnungsPosition Then

					If IsPaketPos Then
						' Only packages whose quantity is not exactly 1 are checked. Within the
						' branch, an alternative start takes precedence over eventual and eventual
						' over ignored; an inherited alternative flag clears the text so nothing
						' is reported.
						If PaketAnfang.AktAnzeigeMenge <> 1 Then
							strPopArt = "in einem {0} Paket enthalten"
							Dim posPaket As clsBaseAuftragPosition = PaketAnfang

							If posPaket IsNot Nothing Then
								If posPaket.Alternativ Then
									strPopArt = strPopArt.Replace("{0}", "alternativen")
								Else If posPaket.Eventual Then
									strPopArt = strPopArt.Replace("{0}", "eventual")
								Else If posPaket.Ignorieren Then
									strPopArt = strPopArt.Replace("{0}", "ignorierten")
								Else If posPaket.AlternativAuchGeerbt Then
									strPopArt = ""
								End If
							End If
						End If

					Else
						' The three replacements run in turn, but the first match consumes {0} and
						' the later ones find nothing to replace, so alternative wins over
						' eventual and eventual over ignored. Example: with both alternative and
						' eventual inherited, the text becomes "in einer alternativen
						' Hierarchiestufe enthalten".
						strPopArt = "in einer {0} Hierarchiestufe enthalten"

						If AlternativAuchGeerbt() Then
							strPopArt = strPopArt.Replace("{0}", "alternativen")
						End If

						If EventualAuchGeerbt() Then
							strPopArt = strPopArt.Replace("{0}", "eventual")
						End If

						If IgnorierenAuchGeerbt() Then
							strPopArt = strPopArt.Replace("{0}", "ignorierten")
						End If

					End If

					If strPopArt <> "" Then
						If InStr(strPopArt, "{0}", CompareMethod.Text) = 0 Then
							Fehler.Add(New clsPositionFehlerWarnung(strPopArt))
						Else

						End If

					Else

					End If

				Else

				End If

			Catch ex As Exception
				' Any exception in this block, for example PaketAnfang being Nothing, becomes an
				' error entry instead of ending the check.
				Fehler.Add(New clsPositionFehlerWarnung("Fehler PositionPrüfen:" & ex.Message))
			End Try

			' With the XRechnung check enabled, the refreshed XRechnung messages are sorted into
			' Fehler or Warnungen by their Art. Otherwise the same-OZ and range marker flags are
			' reset, each one written only when it is set.
			If ParentPositionCollection.XRechnungBedingungenPruefen = True Then

				If XRechnungMeldungen IsNot Nothing Then
					RefreshXRechnungMeldungen()

					For Each objMeldung As clsPositionFehlerWarnung In XRechnungMeldungen
						If objMeldung.Art = clsPositionFehlerWarnung.TypArt.Fehler Then
							Fehler.Add(objMeldung)
						Else
							Warnungen.Add(objMeldung)
						End If
					Next
				Else
				End If

			Else
				If IsGleicheOZPosition Then
					IsGleicheOZPosition = False
				End If

				If IsEingrenzungPosition Then
					IsEingrenzungPosition = False
				End If

			End If

		Else

		End If

		' Reached after both the checked and the skipped branch, balancing the StartPositionPrüfen
		' call above.
		EndePositionPrüfen()
	End Sub

	''' <summary>
	''' True for the position's own warnings or for those reported by the base class.
	''' </summary>
	Public Overrides ReadOnly Property HatWarnungen As Boolean
		Get
			Return Warnungen.Count > 0 OrElse MyBase.HatWarnungen
		End Get
	End Property

	Public Overrides ReadOnly Property HatFehler As Boolean
		Get
			Return Fehler.Count > 0 OrElse MyBase.HatFehler
		End Get
	End Property

	''' <summary>
	''' Created on first read, so this property never returns Nothing; code that uses objFehler
	''' directly must read this property first.
	''' </summary>
	Public ReadOnly Property Fehler As ObservableCollection(Of clsPositionFehlerWarnung)
		Get
			If objFehler Is Nothing Then
				objFehler = New ObservableCollection(Of clsPositionFehlerWarnung)
			Else

			End If

			Return objFehler
		End Get
	End Property

	''' <summary>
	''' Dirty is read before the notification and written back after it, so reporting new errors
	''' leaves the position's saved state unchanged.
	''' </summary>
	Private Sub FehlerCollectionChanged(sender As Object, e As NotifyCollectionChangedEventArgs)
		Dim blnDirty As Boolean = Dirty
		PropertyChanged("HatFehler", "FehlerToolTip") 'DgComponent wird NICHT dirty, also temporär speichern....
		Dirty = blnDirty
	End Sub
#End Region

End Class
