' Holds one Regieauftrag's Kleinteil element positions as an observable collection and serves them
' to the GOBD export, the progress window and position copy and move operations. The constructor
' or SetAuftragDaten loads the hierarchy and file-link tables and fills the collection through
' TableToCol. MoveFirst, MoveNext and CurrentRecord walk the items as a GOBD data source, skipping
' index 0, alternative, eventual and ignored positions and package contents. CopyPositionen shifts
' LaufendeNummer of later rows in the database to open a gap, then inserts copies linked to their
' sources through Tag. MovePositionen reorders or imports positions and renumbers once at the end.
Imports Quatero.ProjektRegieauftrag.basis
Imports Quatero.Regieauftrag.Datenzugriff.Basis.Datentypen.Positionen
Imports Quatero.Regieauftrag.Basis
Imports Quatero.Regieauftrag.Allgemein
Imports System.Runtime.InteropServices.Marshal
Imports system.collections.objectmodel
Imports Quatero.Basis.datentypen
Imports Quatero.GOBD.Interfaces
Imports Quatero.Basis.Datentypen.Datum
Imports Quatero.Basis
Imports Quatero.Basis.WPF


Partial Public Class clsKleinteilElementeCollection
	Inherits ObservableCollection(Of clsKleinteilElementeEntity)
	Implements IGOBDDatenquelle
	Implements IEvrovanProgressBar
	Implements IPosZusammenstellen
	Implements IEvrovanDataCollection
	Implements IProjektRegiePositionCollection
	Implements System.ComponentModel.INotifyPropertyChanged
	Private blnEKAnzeigen As Boolean = True

	Public CheckBeforeAutoSelect_Selected1 As CanAutoSelectSelected1 = Nothing

	'öffnen mit alle Positionen oder mit start-und Ende-Lfd.Nr.
	Public Function SetAuftragDaten(ByVal AAuftragNr As String) _
	 As Boolean
		' The adapter created here is not used by this overload.
		Dim cmdAdapter As New tblKleinteilElementeTableAdapters.KleinteilElementeTableAdapter
		Try
			Dim objAdapter As New tblKleinteil_Positionen_HLTableAdapters.Kleinteil_Positionen_HLTableAdapter
			' The hierarchy table is loaded by the passed number, while the file-link table on the
			' next line is loaded by Regieauftrag.AuftragNr.
			objPosHLDataTable = objAdapter.GetDataByKopfNummer(AAuftragNr)
			objPosDateilinksDataTable = New tblKT_Positionen_DateiLinksTableAdapters.KT_Positionen_DateiLinksTableAdapter().GetDataByKopfNummer(Regieauftrag.AuftragNr)
			' The range -1 to 999999 takes every running number, so the whole positions table is
			' turned into items.
			TableToCol(Regieauftrag.PositionenTable, -1, 999999)
			AddRemoveHandler(True)
			' AuftragNr is assigned only after loading and handler registration succeed; on any
			' exception the method returns False and AuftragNr keeps its old value.
			AuftragNr = AAuftragNr
			Return True
		Catch ex As Exception
			Return False
		End Try
	End Function
	Public Function SetAuftragDaten(ByVal AAuftragNr As String, ByVal VonLfdNr As Integer, ByVal BisLfdNr As Integer) _
	 As Boolean
		Dim cmdAdapter As New tblKleinteilElementeTableAdapters.KleinteilElementeTableAdapter
		Try
			Dim objAdapter As New tblKleinteil_Positionen_HLTableAdapters.Kleinteil_Positionen_HLTableAdapter
			objPosHLDataTable = objAdapter.GetDataByKopfNummer(AAuftragNr)
			objPosDateilinksDataTable = New tblKT_Positionen_DateiLinksTableAdapters.KT_Positionen_DateiLinksTableAdapter().GetDataByKopfNummer(Regieauftrag.AuftragNr)
			' Same sequence as the single-argument overload, but TableToCol only takes positions
			' whose running number lies between VonLfdNr and BisLfdNr.
			TableToCol(Regieauftrag.PositionenTable, VonLfdNr, BisLfdNr)
			AddRemoveHandler(True)
			AuftragNr = AAuftragNr
			Return True
		Catch ex As Exception
			Return False
		End Try
	End Function
	'Function, die das objekt an der Position i zurückgibt. liegt aus irgendeinem grund noch nicht in der predefinierten collection, 
	'stand aber bei der Probe in VB6 in der Hilfeanleitung. geht aber eben nur an der Konkreten Instanz , drumm ueberladen. 
	Public Overloads Function ElementAt(ByVal I As Integer) As clsKleinteilElementeEntity
		' Forwards to the base implementation, so an index outside 0 to Count-1 fails there.
		Return MyBase.ElementAt(I)
	End Function

	Sub New(ByVal ARegieauftrag As clsRegieauftrag)
		Me.New(ARegieauftrag, True, Nothing, Nothing)
	End Sub
	''' <summary>
	''' The two tables passed in are kept only when LoadPositionen is False; otherwise
	''' SetAuftragDaten replaces both with freshly loaded tables.
	''' </summary>
	Sub New(ByVal ARegieauftrag As clsRegieauftrag, ByVal LoadPositionen As Boolean, APosHLDataTable As tblKleinteil_Positionen_HL.Kleinteil_Positionen_HLDataTable, APosDateilinksDataTable As tblKT_Positionen_DateiLinks.KT_Positionen_DateiLinksDataTable)
		Regieauftrag = ARegieauftrag
		AuftragNr = Regieauftrag.AuftragNr
		objPosHLDataTable = APosHLDataTable
		objPosDateilinksDataTable = APosDateilinksDataTable
		If LoadPositionen = True Then
			' The Boolean result is discarded, so the constructor completes even when loading
			' returns False.
			SetAuftragDaten(ARegieauftrag.AuftragNr)
		End If
	End Sub


	Function Name() As String Implements IGOBDDatenquelle.Name
		Return "Kleinteil_Elemente"
	End Function

	Function Beschreibung() As String Implements IGOBDDatenquelle.Beschreibung
		Return "Positionen Regievorgänge"
	End Function

	Function GOBD_ExportFields() As clsGOBDExportField() Implements IGOBDDatenquelle.GOBD_ExportFields
		' Regieauftrag is Nothing when the instance was built with the GOBD-only constructor, so
		' no sum field can be attached to the last column.
		If Regieauftrag Is Nothing Then
			Return {New clsGOBDExportField("KopfNummer"),
			New clsGOBDExportField("GoBDRechnungNr", "RechnungsNummer"),
			New clsGOBDExportField("LaufendeNummer"),
			New clsGOBDExportField("HKZ"),
			New clsGOBDExportField("BestellNummer"),
			New clsGOBDExportField("Stueck", "Menge", 3),
			New clsGOBDExportField("MengenEinheit", "Mengeneinheit"),
			New clsGOBDExportField("Text1", "Kurz1"),
			New clsGOBDExportField("Text2", "Kurz2"),
			New clsGOBDExportField("Text3", "Kurz3"),
			New clsGOBDExportField("GoBDDruckEP", "DruckEP", 2),
			New clsGOBDExportField("GoBDDruckGP", "DruckGP", 2)}
		Else
			' Identical to the list above except for the last field, which gets a sum field whose
			' name depends on RegieDaten.Art: "SumRegieGS" when Art is 4, "SumRegieGP" for any
			' other value.
			Return {New clsGOBDExportField("KopfNummer"),
			New clsGOBDExportField("GoBDRechnungNr", "RechnungsNummer"),
			New clsGOBDExportField("LaufendeNummer"),
			New clsGOBDExportField("HKZ"),
			New clsGOBDExportField("BestellNummer"),
			New clsGOBDExportField("Stueck", "Menge", 3),
			New clsGOBDExportField("MengenEinheit", "Mengeneinheit"),
			New clsGOBDExportField("Text1", "Kurz1"),
			New clsGOBDExportField("Text2", "Kurz2"),
			New clsGOBDExportField("Text3", "Kurz3"),
			New clsGOBDExportField("GoBDDruckEP", "DruckEP", 2),
			New clsGOBDExportField("GoBDDruckGP", "DruckGP", 2, "", IIf(Regieauftrag.RegieDaten.Art = 4, "SumRegieGS", "SumRegieGP"))}
		End If
	End Function

	Function PrimaryKey() As String() Implements IGOBDDatenquelle.PrimaryKey
		' A record is identified by the pair of head number and running number; ForeignKeys below
		' links it to the parent source named by ParentName.
		Return {"KopfNummer", "LaufendeNummer"}
	End Function

	Function ForeignKeys() As String() Implements IGOBDDatenquelle.ForeignKeys
		Return {"Nummer"}
	End Function

#Region "aktuelle position nach ID suchen und übergaben"

#Region "objekt variable für addressieren der aktuellen position"
	''' <summary>
	''' Cursor for the GOBD iteration; Nothing means iteration has not started or has run past the
	''' end.
	''' </summary>
	Private objAktGOBDPosition As clsKleinteilElementeEntity
#End Region

	Function MoveFirst() As Boolean Implements IGOBDDatenquelle.MoveFirst

		' Index 0 is never exported, so a collection with one or no items yields no record and
		' MoveFirst returns False.
		If Me.Items.Count > 1 Then
#Region "öffnet den ersten record nach dem kopfRecord "
			objAktGOBDPosition = Me.Items(1)

			If (objAktGOBDPosition.Alternativ = True OrElse objAktGOBDPosition.Eventual = True) OrElse
			   objAktGOBDPosition.Ignorieren = True Then
				' When the first candidate is alternative, eventual or ignored, MoveNext applies
				' its skipping rules starting from it.
				Return MoveNext()
			End If

#End Region
		Else
			objAktGOBDPosition = Nothing
		End If
		Return Not objAktGOBDPosition Is Nothing

	End Function


	Function MoveNext() As Boolean Implements IGOBDDatenquelle.MoveNext

		If Not objAktGOBDPosition Is Nothing Then
			' The current item must not be the last one; otherwise there is nothing to move to and
			' the result is False.
			If Me.Items.IndexOf(objAktGOBDPosition) + 1 < Me.Count Then
				' On a package start the cursor runs forward to the package end and then one item
				' beyond it, so the start itself is returned but its inner items and end marker
				' never are.
				If objAktGOBDPosition.IsPaketAnfang = True Then
					While Not objAktGOBDPosition Is Nothing AndAlso Me.Items.IndexOf(objAktGOBDPosition) + 1 < Me.Count AndAlso
						  objAktGOBDPosition.IsPaketEnde = False
						objAktGOBDPosition = Me.Items(Me.Items.IndexOf(objAktGOBDPosition) + 1)
					End While
					If Not objAktGOBDPosition Is Nothing AndAlso Me.Items.IndexOf(objAktGOBDPosition) + 1 < Me.Count AndAlso
							 objAktGOBDPosition.IsPaketEnde = True Then
						objAktGOBDPosition = Me.Items(Me.Items.IndexOf(objAktGOBDPosition) + 1)
					Else
						' Reaching the end of the list before a package end, or a package end that
						' is the last item, ends the iteration.
						objAktGOBDPosition = Nothing
					End If
				Else
					' A skipped hierarchy level also skips everything below it, as the existing
					' comment says.
					If objAktGOBDPosition.IsHierarchiestufe = True AndAlso
					   ((objAktGOBDPosition.Alternativ = True OrElse objAktGOBDPosition.Eventual = True) OrElse
					   objAktGOBDPosition.Ignorieren = True) Then 'bei alternativen elementaren positionen , die ignoriert werden die hierachie auch ignorieren.
						' The line type of the skipped level is kept as the comparison level for
						' HierarchieKleiner and HierarchieHöherGleich.
						Dim HKZ_Level As Integer = objAktGOBDPosition.Zeilentyp
						' The first pass always advances, because the starting item itself is
						' alternative, eventual or ignored; it keeps going past lower levels and
						' further skipped items.
						While Not objAktGOBDPosition Is Nothing AndAlso Me.Items.IndexOf(objAktGOBDPosition) + 1 < Me.Count AndAlso
							(CType(objAktGOBDPosition, clsBaseProjektRegiePosition).HierarchieKleiner(HKZ_Level) OrElse
														(objAktGOBDPosition.Alternativ = True OrElse objAktGOBDPosition.Eventual = True) OrElse
														objAktGOBDPosition.Ignorieren = True)
							objAktGOBDPosition = Me.Items(Me.Items.IndexOf(objAktGOBDPosition) + 1)
						End While
						' Iteration resumes only on an item at the same or a higher level that is
						' not the last item; a qualifying item in last place also ends the
						' iteration.
						If Not objAktGOBDPosition Is Nothing AndAlso
							CType(objAktGOBDPosition, clsBaseProjektRegiePosition).HierarchieHöherGleich(HKZ_Level) AndAlso
							Me.Items.IndexOf(objAktGOBDPosition) + 1 < Me.Count Then
							'hat die selbe hierarchiestufe
						Else
							objAktGOBDPosition = Nothing
						End If
					Else
						objAktGOBDPosition = Me.Items(Me.Items.IndexOf(objAktGOBDPosition) + 1)

					End If
				End If

				' A Nothing cursor falls through to the end of the function, which returns the
				' Boolean default False.
				If objAktGOBDPosition Is Nothing Then
				ElseIf (objAktGOBDPosition.Alternativ = True OrElse objAktGOBDPosition.Eventual = True) OrElse
					   objAktGOBDPosition.Ignorieren = True Then
					' Recursion repeats the skip rules for the landed item; its depth grows with
					' the number of consecutive skipped items.
					Return MoveNext()
				Else
					Return True
				End If
			Else
				Return False
			End If
		Else
			Return False
		End If

	End Function
#End Region
	'gibt den Mainrecord aktuell zurücks
	Function CurrentRecord() As Object Implements IGOBDDatenquelle.CurrentRecord
		' Returns the entity itself, Nothing before MoveFirst or after the iteration ended.
		Return objAktGOBDPosition
	End Function
	Function ParentName() As String Implements IGOBDDatenquelle.ParentName
		Return "Kleinteil_Kopf"
	End Function

	Function Children() As IGOBDDatenquelle() Implements IGOBDDatenquelle.Children
		' Nothing signals that this source has no nested child sources.
		Return Nothing
	End Function

	'öffnen mit none , für GOBD-export
	Sub New(FürGOBD As Boolean)
	End Sub

#Region "Kalkulieren aller Elemente"

	''' <summary>
	''' Calculation is delegated to the item at index 0; an empty collection calculates nothing.
	''' </summary>
	Sub PositionenKalkulieren()
		If Me.Count > 0 Then
			Me(0).PositionKalkulieren()
		End If
	End Sub

	Property StundenlohnKalkulationArt As evrovanRegieauftrag.TypStundenLohnKalkart

	''' <summary>
	''' Reads and writes KalkDetails of item 0; on an empty collection the getter returns Nothing
	''' and the setter does nothing.
	''' </summary>
	Property Gesamtkalkulation As clsKalkulationDetails
		Get
			If Me.Count > 0 Then
				Return Me(0).KalkDetails
			End If
			Return Nothing
		End Get
		Set(value As clsKalkulationDetails)
			If Me.Count > 0 Then
				Me(0).KalkDetails = value
			End If
		End Set
	End Property

#End Region
	'hier werden die methoden des IEvrovanProgressBar fertig gemacht

	Private objProgressBar As VerarbeitungLaeuftFenster
	Sub OpenProgressBar()
		' The collection itself is passed, and it supplies Title, Infotext and TotalRecords
		' through IEvrovanProgressBar; the returned window is then shown explicitly.
		objProgressBar = VerarbeitungLaeuftFenster.Show(Me)
		CType(objProgressBar, System.Windows.Window).Show()
	End Sub

	Sub CloseProgressBar()
		If Not objProgressBar Is Nothing Then objProgressBar.Close()
		' The field is cleared so CopyMovePosition stops updating a closed window.
		objProgressBar = Nothing

	End Sub

	Function Infotext() As String Implements IEvrovanProgressBar.Infotext
		Return "Verarbeitung läuft..."
	End Function

	Function Title() As String Implements IEvrovanProgressBar.Title
		Return "Positionen Stapelverarbeitung"
	End Function

	''' <summary>
	''' Shared by TotalRecords and CopyPositionen, which sets it to the number of positions to copy
	''' and also uses it as the shift for running numbers.
	''' </summary>
	Private intAktCountCopyMovePos As Integer = 0
	Public Property TotalRecords As Integer Implements IEvrovanProgressBar.TotalRecords
		Get
			Return intAktCountCopyMovePos
		End Get
		Set(value As Integer)
			intAktCountCopyMovePos = value
		End Set
	End Property

	''' <summary>
	''' Advances the progress by one per processed position when a window is open; the position
	''' itself is not used.
	''' </summary>
	Protected Sub CopyMovePosition(ByVal P As clsBasePosition)
		If Not objProgressBar Is Nothing Then
			objProgressBar.UpdateProgress(1)
		End If
	End Sub

	'kopieren der position , aus dem DropEFekt
	Property SetToPos As clsKleinteilElementeEntity

	Protected Sub AfterCopyPositionen(ByVal C As ICollection, ByVal EinfügenVor As clsBasePosition)
		' After a batch copy the whole order is recalculated once; both parameters are unused.
		AuftragKalkulieren()
	End Sub
	Sub CopyPositionen(ByVal PosToCopyCol As Microsoft.VisualBasic.Collection, ByVal EinfügenVor As clsBaseProjektRegiePosition) Implements IProjektRegiePositionCollection.CopyPositionen
		' The interface entry point always uses the VonProjekt_Rechnung_nach_Gutschrift copy
		' option.
		CopyPositionen(PosToCopyCol, EinfügenVor, ProjektRegieGlobals.TypPositionKopieroptionen.VonProjekt_Rechnung_nach_Gutschrift)
	End Sub

	''' <summary>
	''' The Kopieroptionen argument is not evaluated in this implementation.
	''' </summary>
	Overridable Sub CopyPositionen(ByVal PosToCopyCol As ICollection, ByVal EinfügenVor As clsBasePosition, ByVal Kopieroptionen As ProjektRegieGlobals.TypPositionKopieroptionen)
		'Optionen festlegen ob sub-Pos auch mit kopiert werden...
		'kopieroptionen erstmal nicht proberen!
		Dim PosToCopy As clsBasePosition
		Dim NewPos As clsKleinteilElementeEntity = Nothing
		'aus irgendeinem Grunde wird der erste neuen position nicht verwendet. , dass ignorieren hier die erste position
		'pro Lücke!
		intAktCountCopyMovePos = PosToCopyCol.Count
		' Inserting before a normal position first opens a gap in the database: from the last
		' position backwards, each row gets LaufendeNummer raised by the copy count and is saved
		' immediately, down to and including EinfügenVor or until a total-calculation position.
		' Example: copying 3 before number 5 of 1 to 8 turns 8 through 5 into 11 through 8,
		' freeing 5, 6 and 7.
		If Not EinfügenVor Is Nothing AndAlso CType(EinfügenVor, clsKleinteilElementeEntity).Zeilentyp <> Quatero.ProjektRegieauftrag.Basis.AuftragPositionsarten.Kopfposition Then
			Dim objAdapter As New tblKleinteilElementeTableAdapters.KleinteilElementeTableAdapter
			Dim Pos As clsKleinteilElementeEntity = Regieauftrag.Positionen.Last
			While Not Pos Is Nothing AndAlso
			 Not Pos.IsGesamtkalkulation
				Pos.Row.LaufendeNummer += intAktCountCopyMovePos
				objAdapter.Update(Pos.Row)
				If Pos.Row.Equals(CType(EinfügenVor, clsKleinteilElementeEntity).Row) Then
					Exit While
				End If
				Pos = Pos.PrevPosition
			End While
			objAdapter = Nothing
		ElseIf Not EinfügenVor Is Nothing Then
			'der erste Kopfposition einfach ausgelassen.
			EinfügenVor = EinfügenVor.NextPosition
			Dim objAdapter As New tblKleinteilElementeTableAdapters.KleinteilElementeTableAdapter
			Dim Pos As clsKleinteilElementeEntity = Regieauftrag.Positionen.Last
			While Not Pos Is Nothing AndAlso
			 Not Pos.IsGesamtkalkulation
				Pos.Row.LaufendeNummer += intAktCountCopyMovePos
				objAdapter.Update(Pos.Row)
				If Pos.Row.Equals(CType(EinfügenVor, clsKleinteilElementeEntity).Row) Then
					Exit While
				End If
				Pos = Pos.PrevPosition
			End While
			objAdapter = Nothing
		End If

		' The progress window is opened only for more than five positions.
		If PosToCopyCol.Count > 5 Then
			OpenProgressBar()
		End If
		For Each PosToCopy In PosToCopyCol
			CopyMovePosition(PosToCopy)
			'Positionstyp abfragen und anlegen.
			Dim Pos As clsBaseProjektRegiePosition = TryCast(PosToCopy, clsBaseProjektRegiePosition)
			' A new, empty entity is created for each source position and filled by CopyFrom or
			' CopyTo, whichever side accepts the pair.
			NewPos = New clsKleinteilElementeEntity(Me, 0, False)
			Try
				' Copy errors are swallowed only in the else branch; here they reach the outer
				' Catch and are shown in a message box.
				If Not Pos Is Nothing AndAlso Pos.MaterialEP <> 0 AndAlso Pos.LohnEP <> 0 Then
					If NewPos.CanCopyFrom(PosToCopy) Then
						NewPos.CopyFrom(PosToCopy)
					ElseIf PosToCopy.CanCopyTo(NewPos) Then
						PosToCopy.CopyTo(NewPos)
					End If
				Else
					If NewPos.CanCopyFrom(PosToCopy) Then
						Try
							NewPos.CopyFrom(PosToCopy)
						Catch ex As Exception
						End Try
					ElseIf PosToCopy.CanCopyTo(NewPos) Then
						Try
							PosToCopy.CopyTo(NewPos)
						Catch ex As Exception
						End Try
					Else
						' This exception is caught by the outer Catch, so a message is shown and
						' the loop continues with the uncopied NewPos.
						Throw New Exception(PosToCopy.GetType.ToString & " kann nicht in " & NewPos.GetType.ToString & " kopiert werden")
					End If
				End If
				If AnzeigeFürTermin IsNot Nothing Then
					NewPos.TerminLfdNr = AnzeigeFürTermin.LfdNr
				Else
					NewPos.TerminLfdNr = ""
				End If
				' A position without a store gets the main store from the order's defaults.
				If NewPos.Lagernummer = 0 Then
					NewPos.Lagernummer = Regieauftrag.ProjektRegieVorgaben.HauptLager
				End If
			Catch ex As Exception
				MsgBox("Fehler CanCopyCheck:" & ex.Message)
			End Try

			'der TargetPositionsliste hinzufügen

			'Der ID Position anpassen oder bei den Hierachie-Positionen die kopierten Gültigbereichs-Positionen..

			If Not ParentPositionenModel Is Nothing Then
				ParentPositionenModel.BeforeInsertPosition(NewPos)
			End If
			' Appending numbers the new item one past the item before it; for example a previous
			' LfdNummer of 7 gives 8, and a lone item gets 1.
			If EinfügenVor Is Nothing Then
				MyBase.Add(NewPos)
				If Me.Count > 1 Then
					NewPos.LfdNummer = CDbl(Me(Me.Count - 2).LfdNummer) + 1
				Else
					NewPos.LfdNummer = 1
				End If
			Else
				' NoRenumber is raised only around this insert and is reset afterwards even on
				' failure, because the Catch swallows every exception.
				NoRenumber = True
				Try
					' In the appointment view the row goes into the order's main position list
					' before the element found by EinfügenVor's LfdZaehler, and a second entity
					' sharing the same row is placed in this collection.
					If Not AnzeigeFürTermin Is Nothing Then
						Dim KleinteilElement As clsKleinteilElementeEntity = Regieauftrag.Positionen.Item(CType(EinfügenVor, clsKleinteilElementeEntity).LfdZaehler)
						Try
							Regieauftrag.Positionen.NoRenumber = True
							Regieauftrag.Positionen.Insert(Regieauftrag.Positionen.IndexOf(KleinteilElement), NewPos)
							Regieauftrag.Positionen.NoRenumber = False
						Catch ex As Exception
							If Diagnostics.Debugger.IsAttached Then
								MsgBox(ex.Message)
							End If
						End Try
						Dim KleinteilElementTerminAnzeige As New clsKleinteilElementeEntity(Me, NewPos.Row)
						Try
							' If EinfügenVor is not part of this collection, the view entity is
							' appended instead.
							If MyBase.IndexOf(CType(EinfügenVor, clsKleinteilElementeEntity)) = -1 Then
								Debug.Print("Add")
								MyBase.Add(KleinteilElementTerminAnzeige)
							Else
								Debug.Print("Insert")
								MyBase.Insert(MyBase.IndexOf(CType(EinfügenVor, clsKleinteilElementeEntity)), KleinteilElementTerminAnzeige)
							End If
						Catch ex As Exception
							If Diagnostics.Debugger.IsAttached Then
								MsgBox("In Termin einfügen Fehler: " & ex.Message)
							End If
						End Try
					Else
						' Errors in this insert are only shown when a debugger is attached.
						MyBase.Insert(MyBase.IndexOf(CType(EinfügenVor, clsKleinteilElementeEntity)), NewPos)
					End If
				Catch ex As Exception
					If Diagnostics.Debugger.IsAttached Then
						MsgBox(ex.Message)
					End If
				End Try
				NoRenumber = False

			End If
			' A copied surcharge or subtotal gets its range bounds re-pointed to the copies of its
			' bound positions, found through the Tag link; those bounds must appear earlier in the
			' batch so their Tag already holds the copy.
			If NewPos.Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Zuschlag OrElse
			   NewPos.Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_ZwischenSumme Then
				For Each p As clsBaseProjektRegiePosition In PosToCopyCol
					If TypeOf PosToCopy Is clsBaseProjektRegiePosition Then
						If p.LfdZaehler = CType(PosToCopy, clsBaseProjektRegiePosition).VonLfdZaehler Then
							NewPos.VonPos = p.Tag.LfdZaehler
						ElseIf p.LfdZaehler = CType(PosToCopy, clsBaseProjektRegiePosition).BisLfdZaehler Then
							NewPos.BisPos = p.Tag.LfdZaehler
						End If
					End If
				Next
			End If

			'NewPos.Tag à PosToCopy
			NewPos.Tag = PosToCopy

			'PosToCopy.Tag à NewPos
			PosToCopy.Tag = NewPos

		Next
		' The window closes and recalculation and StrukturChanged run once after the whole batch.
		CloseProgressBar()
		AfterCopyPositionen(PosToCopyCol, EinfügenVor)
		RaiseEvent StrukturChanged()

	End Sub
	Sub MovePositionen(ByVal PosToMoveCol As Microsoft.VisualBasic.Collection, ByVal EinfügenVor As clsKleinteilElementeEntity)
		Dim PosToMove As clsBasePosition
		Dim NewPos As clsKleinteilElementeEntity
		Dim SortedPosToMoveCol As New Microsoft.VisualBasic.Collection
		' Positions are processed in the order returned by SortPosToMoveCol.
		SortedPosToMoveCol = SortPosToMoveCol(PosToMoveCol)
		' Unlike copying, the progress window is opened for every move, whatever the count.
		OpenProgressBar()
		SetToPos = Nothing
		Dim KleinteilElement As clsKleinteilElementeEntity
		Dim tempPosMove As New Collection(Of clsBasePosition)

		For Each PosToMove In SortedPosToMoveCol
			CopyMovePosition(PosToMove)
			KleinteilElement = TryCast(PosToMove, clsKleinteilElementeEntity)
			' A position already owned by this collection is only moved: removed, then added or
			' inserted, with TempDelete set during the change.
			If Not KleinteilElement Is Nothing AndAlso
			 Not KleinteilElement.ParentPositionCollection Is Nothing AndAlso
			 KleinteilElement.ParentPositionCollection.Equals(Me) Then
				PosToMove.TempDelete = True
				MyBase.Remove(CType(PosToMove, clsKleinteilElementeEntity))
				If EinfügenVor Is Nothing Then
					'der Collection hinzufügen
					MyBase.Add(CType(PosToMove, clsKleinteilElementeEntity))
				Else
					' The index is taken after the removal, so the position lands directly before
					' EinfügenVor.
					MyBase.Insert(Items.IndexOf(EinfügenVor), CType(PosToMove, clsKleinteilElementeEntity))
				End If

				PosToMove.TempDelete = False
				'die einfügende Position einfügen
				'!!!!!!! NÖTIG für die gültigkeitsbereichsbeausigung 
				For Each KleinteilElementeEntity As clsKleinteilElementeEntity In Me
					' Surcharge and subtotal positions bounded by the moved position rebuild their
					' range collections, since its place in the list has changed.
					If KleinteilElementeEntity.Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Zuschlag OrElse
					  KleinteilElementeEntity.Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_ZwischenSumme Then
						If KleinteilElementeEntity.VonPosition.Equals(PosToMove) OrElse
					  KleinteilElementeEntity.BisPosition.Equals(PosToMove) Then
							KleinteilElementeEntity.InitEingrenzungsCollections()
						End If
					End If
				Next
			Else
				' A position from another collection is copied into a new entity instead; if no
				' copy direction is possible the exception propagates to the caller.
				NewPos = New clsKleinteilElementeEntity(Me, 0, True)
				If NewPos.CanCopyFrom(PosToMove) Then
					NewPos.CopyFrom(PosToMove)
				ElseIf PosToMove.CanCopyTo(NewPos) Then
					PosToMove.CopyTo(NewPos)
				Else
					Throw New Exception("Kopieren nicht möglich.")
				End If
				' SetToPos remembers the first copy created in this call; moved own positions do
				' not set it.
				If SetToPos Is Nothing Then
					SetToPos = NewPos
				End If

				' When EinfügenVor has no next position, the copy is appended after it rather than
				' inserted before it.
				If EinfügenVor Is Nothing OrElse EinfügenVor.NextPosition Is Nothing Then
					'der Collection hinzufügen
					MyBase.Add(NewPos)
				ElseIf EinfügenVor.Zeilentyp = Quatero.ProjektRegieauftrag.Basis.AuftragPositionsarten.Kopfposition Then
					' Before a head position means directly after it. These inserts go through
					' Items, the inner list, so no CollectionChanged notification is raised for
					' them.
					Me.Items.Insert(Me.Items.IndexOf(CType(EinfügenVor.NextPosition, clsKleinteilElementeEntity)), NewPos)
				Else
					Me.Items.Insert(Me.Items.IndexOf(EinfügenVor), NewPos)
				End If
			End If


		Next

		CloseProgressBar()
		' Renumbering happens once after all positions are placed, followed by StrukturChanged.
		Me.NeuNummerieren()
		RaiseEvent StrukturChanged()

	End Sub

End Class
