' Maintains the editable list of order positions for one order header. It loads the header's rows
' through a table adapter and wraps each one in a display row object kept in an observable
' collection. It reacts to single adds and removes on that collection by creating or deleting the
' matching database rows. Bulk operations walk the collection to set flags, discounts, prices and
' numbering, mostly filtered by each row's OK, Bestellen or BearbeitenZugelassen flags; some save
' every row through Speichern, others only change values in memory. Article data from a search or
' from the ArtikelUGS table is copied into the selected row, and the totals are computed afresh on
' each read.
Imports System.Collections.ObjectModel
Imports System.Windows
Imports Quatero.Artikel.Daten
Imports Quatero.Artikel.Suchen
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.WPF

Partial Public Class clsDaten_BestellElemente_Anzeige
	Inherits clsDaten_BestellElemente
	Implements System.ComponentModel.INotifyPropertyChanged
	''' <summary>
	''' Holds the ID of the most recently added collection item, set by ItemsCollectionChanged just
	''' before PositionVorhanden reads it, so the two must run in that order.
	''' </summary>
	Public Property ID As Integer
	''' <summary>
	''' Zero-padded four-digit position number pattern used by NeuNummerieren, e.g. 7 becomes
	''' "0007".
	''' </summary>
	Private cstrPosNrFormat As String = "0000"

	'------------------------------------------------------------------------
	Public objclsUIPositionsBearbeitung As Object


	''' <summary>
	''' Created lazily on first use and then handed to every row wrapper, so all rows of this list
	''' share one adapter instance.
	''' </summary>
	Private m_objTableAdapter As BestellElementeTableAdapters.BestellElementeTableAdapter
	Private Property objTableAdapter() As BestellElementeTableAdapters.BestellElementeTableAdapter
		Get
			If m_objTableAdapter Is Nothing Then
				m_objTableAdapter = New BestellElementeTableAdapters.BestellElementeTableAdapter
			End If
			Return m_objTableAdapter
		End Get
		Set(ByVal value As BestellElementeTableAdapters.BestellElementeTableAdapter)
			m_objTableAdapter = value
		End Set
	End Property
	''' <summary>
	''' Filled by Get_Bestellungen_Elemente; CreatePosition and the insert path of
	''' ItemsCollectionChanged call NewBestellElementeRow on it, so a list built with the
	''' parameterless constructor must be loaded before those run.
	''' </summary>
	Private dt As BestellElemente.BestellElementeDataTable


	''' <summary>
	''' Guards HandlerSetzen so repeated loads attach the CollectionChanged handler only once.
	''' </summary>
	Private Property HandlerGesetzt As Boolean

	''' <summary>
	''' The single backing collection for Rows; adds and removes on it drive database inserts and
	''' deletes once the handler is attached.
	''' </summary>
	Private objCol As New ObservableCollection(Of clsDaten_BestellElemente_Anzeige_Row)

	Public Shadows ReadOnly Property Rows As ObservableCollection(Of clsDaten_BestellElemente_Anzeige_Row)
		Get
			Return objCol
		End Get
	End Property
	Private m_AktSchluesselAnzeigeFeld As String = "Bestellnummer"

	''' <summary>
	''' The setter also raises a notification for AnzeigeSchluessel, so bindings to that property
	''' re-read when the key field changes.
	''' </summary>
	Public Property AktSchluesselAnzeigeFeld As String
		Get
			Return m_AktSchluesselAnzeigeFeld
		End Get
		Set(ByVal value As String)
			m_AktSchluesselAnzeigeFeld = value
			PropertyChanged("AktSchluesselAnzeigeFeld")
			PropertyChanged("AnzeigeSchluessel")
		End Set
	End Property

	Private m_SelectedItemList As Object
	''' <summary>
	''' Late-bound list of selected items; a non-empty assignment triggers RowSelektieren, while
	''' Nothing or an empty list is only stored.
	''' </summary>
	Public Property SelectedItemList As Object
		Get
			Return m_SelectedItemList
		End Get
		Set(ByVal value As Object)
			m_SelectedItemList = value
			If value IsNot Nothing AndAlso value.count > 0 Then
				RowSelektieren()
			End If
		End Set
	End Property

	''' <summary>
	''' Returns True only if every row is Bestellt; an empty list yields True because the loop never
	''' runs.
	''' </summary>
	Public Function SindAllePositioneAufBestellt() As Boolean
		Dim bOK As Boolean = True
		For Each objBestell As clsDaten_BestellElemente_Anzeige_Row In Rows
			If Not objBestell.Bestellt Then
				bOK = False
				Exit For
			End If
		Next objBestell

		Return bOK
	End Function


	Private LöschenAktiv As Boolean = False

	Private Property m_ObjMengenInfo As [Interface].StatusInfos

	''' <summary>
	''' Built once and cached from the header's BestellInfo text: its two-character prefix picks the
	''' data source code (AB gives 2, RG gives 3, otherwise 1), and the text from index 3 on is
	''' passed as the key, e.g. "AB-123" gives source 2 and "123". If BestellInfo is empty nothing
	''' is built, Nothing is returned, and the next read tries again. objclsUIPositionsBearbeitung
	''' must be set before the first read.
	''' </summary>
	Public Property ObjMengenInfo As [Interface].StatusInfos
		Get
			If m_ObjMengenInfo Is Nothing Then
				Dim strDatenquellen As String = ""
				If UtilString.Left(objclsUIPositionsBearbeitung.m_HauptForm.objBestellKopf.AktZeile.BestellInfo, 2) = "AB" Then
					strDatenquellen = "2"
				ElseIf UtilString.Left(objclsUIPositionsBearbeitung.m_HauptForm.objBestellKopf.AktZeile.BestellInfo, 2) = "RG" Then
					strDatenquellen = "3"
				ElseIf UtilString.Left(objclsUIPositionsBearbeitung.m_HauptForm.objBestellKopf.AktZeile.BestellInfo, 2) = "Lager" Then
					strDatenquellen = "4"
				Else
					strDatenquellen = "1"
				End If

				If Not UtilString.IsStringLeer(objclsUIPositionsBearbeitung.m_HauptForm.objBestellKopf.AktZeile.BestellInfo) Then
					m_ObjMengenInfo = New [Interface].StatusInfos(objclsUIPositionsBearbeitung.m_HauptForm.objBestellKopf.AktZeile.BestellInfo.ToString.Substring(3), CType(strDatenquellen, [Interface].StatusInfos.eDatenQuelle))
				End If
			End If
			Return m_ObjMengenInfo
		End Get
		Set(ByVal value As [Interface].StatusInfos)
			m_ObjMengenInfo = value
		End Set
	End Property


	''' <summary>
	''' Copies each row's OK flag into Bestellt in memory only; nothing is saved here.
	''' </summary>
	Public Sub Bestelltsetzen()
		For Each objBestell As clsDaten_BestellElemente_Anzeige_Row In Rows
			objBestell.Bestellt = objBestell.OK
		Next objBestell
	End Sub

	''' <summary>
	''' Returns the zero-based index of the row with the given ID, e.g. IDs 5, 7, 9 and ID 7 give 1.
	''' With no match the loop runs to the end and the last index is returned, and an empty list
	''' gives -1.
	''' </summary>
	Public Function GET_RowID_FromID(ByVal ID As Integer) As Integer
		Dim intID As Integer = -1
		For Each objbestell As clsDaten_BestellElemente_Anzeige_Row In Rows
			intID += 1
			If (objbestell.ID = ID) Then
				Exit For
			End If
		Next
		Return intID
	End Function
	''' <summary>
	''' True as soon as any row is marked OK; an empty list gives False.
	''' </summary>
	Public Function PositionenWurdenAusgewählt() As Boolean
		Dim bOK As Boolean = False

		For Each objBestell As clsDaten_BestellElemente_Anzeige_Row In Rows
			If objBestell.OK Then
				bOK = True
				Exit For
			End If
		Next objBestell
		Return bOK
	End Function

	''' <summary>
	''' Clears ArtikelUGS, then inserts one record per OK row. Returns True only if at least one
	''' insert ran. On an exception the message is shown and False is returned, but records inserted
	''' before the failure stay in the table.
	''' </summary>
	Public Function PositionenInArtikelUGS() As Boolean
		' --------------------- 
		'- beim Drucken der Anforderung
		'- alle PositionenIn die Tabelle ArtikelUGS schieben
		' --------------------- 
		Try
			PositionenInArtikelUGS = False

			Dim objArtikelUGS As New Artikel.Daten.Sätze.ArtikelUGS_Verarbeiten
			' ------------------- 
			'- Löschen
			' -------------------
			objArtikelUGS.ArtikelUGSLöschen(False)

			For Each objBestell As clsDaten_BestellElemente_Anzeige_Row In Rows
				If objBestell.OK Then
					Dim objShortInsert As New Datenbank.SqlShortInsert("ArtikelUGS")
					objShortInsert.AddFeldWithValue("PROGID", VorgabenVerwalten.globalVorgaben.ProgID)
					objShortInsert.AddFeldWithValue("HKZ", objBestell.HKZ)
					objShortInsert.AddFeldWithValue("BestellNr", objBestell.BestellNummer)
					objShortInsert.AddFeldWithValue("Menge", objBestell.Stueck_Bestellt)
					objShortInsert.AddFeldWithValue("MengenEinheit", objBestell.MengenEinheit)
					' The manufacturer number is looked up per row in the Artikel table by the
					' row's ArtikelIdent and passed through UtilString.NZ before insertion.
					objShortInsert.AddFeldWithValue("HerstellerNr", UtilString.NZ(Vorgabewerte.SqlConnector.DLookUp("HerstellerNr", "Artikel", "Nummer=" & CStr(objBestell.ArtikelIdent))))
					objShortInsert.AddFeldWithValue("Text1", objBestell.Text1)
					objShortInsert.AddFeldWithValue("Text2", objBestell.Text2)
					objShortInsert.Execute()
					PositionenInArtikelUGS = True
				End If
			Next objBestell
		Catch ex As Exception
			MsgBox(ex.ToString)
			PositionenInArtikelUGS = False
		End Try
	End Function

	''' <summary>
	''' Sets the ordered quantity to the full needed quantity when Ok is True, or to 0 otherwise,
	''' sets the Bestellen flag to match, and saves every row.
	''' </summary>
	Public Sub PositionenZumBestellenMarkieren(ByVal Ok As Boolean)
		' --------------------- 
		' - Rows anhand der aktiven Kopfeigenschaft OK markieren zum Bestellen
		' ---------------------
		For Each objBestell As clsDaten_BestellElemente_Anzeige_Row In Rows
			If Ok Then
				objBestell.Stueck_Bestellt = objBestell.Stueck
			Else
				objBestell.Stueck_Bestellt = 0
			End If
			objBestell.Bestellen = Ok
			objBestell.Speichern()
		Next objBestell
	End Sub
	''' <summary>
	''' Sets only the in-memory OK selection flag on every row; no row is saved.
	''' </summary>
	Public Sub OKsetzen(ByVal Ok As Boolean)
		' --------------------- 
		' - Rows anhand der aktiven Kopfeigenschaft OK markieren zum Bestellen
		' ---------------------
		For Each objBestell As clsDaten_BestellElemente_Anzeige_Row In Rows
			objBestell.OK = Ok
		Next objBestell
	End Sub
	''' <summary>
	''' Reads the first entry of SelectedItemList as a display row; if the list is empty or that
	''' entry is another type, Nothing is returned. The setter writes into slot 0 and needs an
	''' existing, non-empty list.
	''' </summary>
	Public Property AktZeile As clsDaten_BestellElemente_Anzeige_Row
		Get
			If SelectedItemList IsNot Nothing AndAlso SelectedItemList.count > 0 Then
				Return TryCast(SelectedItemList(0), clsDaten_BestellElemente_Anzeige_Row)
			End If
			Return Nothing
		End Get
		Set(ByVal value As clsDaten_BestellElemente_Anzeige_Row)
			SelectedItemList(0) = value
		End Set
	End Property
	Private m_objclsDaten_Bestellelemente As clsDaten_BestellElemente
	''' <summary>
	''' Lazily created helper bound to this list's KopfNummer at creation; AddArtikel sets
	''' KopfNummer again before each use.
	''' </summary>
	Private Property objclsDaten_Bestellelemente As clsDaten_BestellElemente
		Get
			If m_objclsDaten_Bestellelemente Is Nothing Then
				m_objclsDaten_Bestellelemente = New clsDaten_BestellElemente(KopfNummer)
			End If
			Return m_objclsDaten_Bestellelemente
		End Get
		Set(ByVal value As clsDaten_BestellElemente)
			m_objclsDaten_Bestellelemente = value
		End Set
	End Property
	''' <summary>
	''' The total properties are not cached, so these notifications make bound controls call the Get
	''' functions again after rows change.
	''' </summary>
	Public Sub SummenAktualisieren()
		PropertyChanged("Summe_Menge_Bestellt")
		PropertyChanged("Summe_Menge_Benötigt")
		PropertyChanged("Summe_Menge_Geliefert")
		PropertyChanged("Summe_Betrag")
	End Sub
	''' <summary>
	''' Each total is recomputed on every read from the rows or, for the delivered quantity, from
	''' the database.
	''' </summary>
	Public ReadOnly Property Summe_Menge_Geliefert() As Double
		Get
			Return GetMengeGeliefert()
		End Get
	End Property
	Public ReadOnly Property Summe_Menge_Bestellt() As Double
		Get
			Return GetMengeBestellt()
		End Get
	End Property
	Public ReadOnly Property Summe_Menge_Benötigt() As Double
		Get
			Return GetMengeBenötigt()
		End Get
	End Property
	Public ReadOnly Property Summe_Betrag() As Double
		Get
			Return GetSummeBetrag()
		End Get
	End Property
	''' <summary>
	''' After a Yes from the dialog, the OK rows that allow editing are gathered first and then
	''' removed, because removing from an ObservableCollection while iterating it with For Each
	''' throws. Each Remove raises a single-item remove event, and ItemsCollectionChanged then
	''' deletes that row from the database.
	''' </summary>
	Public Sub StapelLöschen()
		Dim objListe As New Collection(Of clsDaten_BestellElemente_Anzeige_Row)
		Try
			Dim intRet As Integer = EvrovanWpfMsgBox.Show(Nothing, Nothing, "Achtung - alle von ihnen ausgewählten Positionen werden gelöscht", "Löschen Bestellpositionen", "Stapel löschen", "Abbrechen")
			If intRet = MessageBoxResult.Yes Then
				If objCol IsNot Nothing AndAlso objCol.Count > 0 Then
					LöschenAktiv = True

					For Each objBestell As clsDaten_BestellElemente_Anzeige_Row In objCol
						If objBestell.OK AndAlso objBestell.BearbeitenZugelassen Then
							objListe.Add(objBestell)
						End If
					Next
					For Each objLoeschObjekt In objListe
						objCol.Remove(objLoeschObjekt)
					Next objLoeschObjekt
				End If
			End If
		Catch ex As Exception
			MsgBox(ex.ToString)
		Finally

			' Reset in Finally so the flag is cleared whether deletion finishes, is cancelled or
			' fails.
			LöschenAktiv = False
		End Try
	End Sub
	''' <summary>
	''' Marks only rows flagged Bestellen as Bestellt and saves each one.
	''' </summary>
	Public Sub AufBestelltSetzen()
		If objCol IsNot Nothing AndAlso objCol.Count > 0 Then
			For Each objBestell As clsDaten_BestellElemente_Anzeige_Row In objCol
				If objBestell.Bestellen Then
					objBestell.Bestellt = True
					objBestell.Speichern()
				End If
			Next
		End If
	End Sub
	''' <summary>
	''' Reverses AufBestelltSetzen for rows flagged Bestellen, clearing Bestellt and saving each
	''' one.
	''' </summary>
	Public Sub BestellteAufErfasstZurückSetzen()
		If objCol IsNot Nothing AndAlso objCol.Count > 0 Then
			For Each objBestell As clsDaten_BestellElemente_Anzeige_Row In objCol
				If objBestell.Bestellen Then
					objBestell.Bestellt = False
					objBestell.Speichern()
				End If
			Next
		End If
	End Sub
	''' <summary>
	''' One price object is reused for every OK, editable row by resetting its lookup keys each
	''' pass. The EK is copied only when the lookup returned a non-empty value, so otherwise the
	''' row's current entry is kept. Rows are not saved here.
	''' </summary>
	Public Sub ArtikelEK_Aktualisieren()
		Dim objArtikelPreis As New Artikel.Daten.Preise
		If objCol IsNot Nothing AndAlso objCol.Count > 0 Then
			For Each objBestell As clsDaten_BestellElemente_Anzeige_Row In objCol
				If objBestell.OK AndAlso objBestell.BearbeitenZugelassen Then
					objArtikelPreis.Ident = objBestell.ArtikelIdent
					objArtikelPreis.Hkz = objBestell.HKZ
					objArtikelPreis.BestellNr = objBestell.BestellNummer
					objArtikelPreis.OhneKupferZuschlag = False
					objArtikelPreis.PreisPerBeruecksichtigen = True
					objArtikelPreis.ArtikelPreis()
					If Not UtilDouble.NumLeer(objArtikelPreis.EK) Then
						objBestell.Eingabe_Artikel_Ek = UtilDouble.NZ(objArtikelPreis.EK, 0)
					End If
				End If
			Next
		End If
	End Sub
	''' <summary>
	''' Writes the same surcharge into every OK row that allows editing.
	''' </summary>
	Public Sub TeuerungEintragen(ByVal Teuerung As Double)
		If objCol IsNot Nothing AndAlso objCol.Count > 0 Then
			For Each objBestell As clsDaten_BestellElemente_Anzeige_Row In objCol
				If objBestell.OK AndAlso objBestell.BearbeitenZugelassen Then
					objBestell.Eingabe_TeuerungsZuschlag = Teuerung
				End If
			Next
		End If
	End Sub
	''' <summary>
	''' RabattFeldNr selects which of the three discount fields receives the value; any other number
	''' changes nothing. AllePositionen lifts the OK requirement, but BearbeitenZugelassen is still
	''' needed.
	''' </summary>
	Public Sub RabattEintragen(ByVal Rabatt As Double, Optional ByVal RabattFeldNr As Integer = 1, Optional ByVal AllePositionen As Boolean = False)
		If objCol IsNot Nothing AndAlso objCol.Count > 0 Then
			For Each objBestell As clsDaten_BestellElemente_Anzeige_Row In objCol
				If (objBestell.OK OrElse AllePositionen) AndAlso objBestell.BearbeitenZugelassen Then
					If RabattFeldNr = 1 Then
						objBestell.EingabeRabatt = Rabatt
					End If
					If RabattFeldNr = 2 Then
						objBestell.EingabeRabatt_2 = Rabatt
					End If
					If RabattFeldNr = 3 Then
						objBestell.EingabeRabatt_3 = Rabatt
					End If

				End If
			Next
		End If
	End Sub

	''' <summary>
	''' Reused for each delivered-quantity query, with its KopfNummer set from the first row before
	''' each call.
	''' </summary>
	Private objWarenEin As New clsDaten_BestellWarenEin
	''' <summary>
	''' The delivered total comes from the database for the header of the first row rather than from
	''' the rows in memory; an empty list gives 0.
	''' </summary>
	Private Function GetMengeGeliefert() As Double
		Dim MengeGeliefert As Double = 0
		If objCol IsNot Nothing AndAlso objCol.Count > 0 Then
			objWarenEin.KopfNummer = objCol(0).KopfNummer
			MengeGeliefert = objWarenEin.Get_SummeGelieferteMenge()
		End If
		Return UtilDouble.NZ(MengeGeliefert, 0)
	End Function
	''' <summary>
	''' Sums the ordered quantity over rows flagged Bestellen only.
	''' </summary>
	Private Function GetMengeBestellt() As Double
		Dim MengeBestellt As Double = 0
		If objCol IsNot Nothing AndAlso objCol.Count > 0 Then
			For Each objBestell As clsDaten_BestellElemente_Anzeige_Row In objCol
				If (objBestell.Bestellen) Then
					MengeBestellt += UtilDouble.NZ(objBestell.Stueck_Bestellt)
				End If
			Next

		End If
		Return UtilDouble.NZ(MengeBestellt, 0)
	End Function
	''' <summary>
	''' Sums the needed quantity over all rows, whatever their flags.
	''' </summary>
	Private Function GetMengeBenötigt() As Double
		Dim MengeBenötigt As Double = 0
		If objCol IsNot Nothing AndAlso objCol.Count > 0 Then
			For Each objBestell As clsDaten_BestellElemente_Anzeige_Row In objCol
				MengeBenötigt += UtilDouble.NZ(objBestell.Stueck)
			Next
		End If
		Return UtilDouble.NZ(MengeBenötigt, 0)
	End Function
	''' <summary>
	''' Sums ordered quantity times purchase price over Bestellen rows, e.g. 3 × 2.50 plus 4 × 1.00
	''' gives 11.50.
	''' </summary>
	Private Function GetSummeBetrag() As Double
		Dim Betrag As Double = 0
		If objCol IsNot Nothing AndAlso objCol.Count > 0 Then
			For Each objBestell As clsDaten_BestellElemente_Anzeige_Row In objCol
				If (objBestell.Bestellen) Then
					Betrag += UtilDouble.NZ(objBestell.Stueck_Bestellt) * UtilDouble.NZ(objBestell.Ek)
				End If
			Next

		End If
		Return UtilDouble.NZ(Betrag, 0)
	End Function
	''' <summary>
	''' Builds a wrapper around a new, detached DataRow; the row is neither added to the table nor
	''' to the collection, so the caller must do that.
	''' </summary>
	Public Function CreatePosition() As clsDaten_BestellElemente_Anzeige_Row
		Dim row As BestellElemente.BestellElementeRow = dt.NewBestellElementeRow()
		Dim objClsBestellelementeRowPosition As New clsDaten_BestellElemente_Anzeige_Row(row, Me, objTableAdapter)

		Return objClsBestellelementeRowPosition
	End Function

	Public Property BeimEinfügen As Boolean = False
	''' <summary>
	''' Numbers the positions from 1 in their current collection order and saves each one, e.g. the
	''' third row gets 3 and "0003".
	''' </summary>
	Public Sub NeuNummerieren()
		' --------------------- 
		'-  alle Positionen nach den Kopien neu nummerieren
		' ---------------------
		Dim intLaufendeNummer As Integer = 1
		For Each objPosition As clsDaten_BestellElemente_Anzeige_Row In objCol
			Dim strPositionsNummer As String
			strPositionsNummer = Format(intLaufendeNummer, cstrPosNrFormat)
			objPosition.LaufendeNummer = intLaufendeNummer
			objPosition.PositionsNummer = strPositionsNummer
			objPosition.Speichern()
			intLaufendeNummer += 1

		Next
	End Sub

	''' <summary>
	''' Creates a new row through the helper, wraps it and adds it to the collection. That add goes
	''' through ItemsCollectionChanged unless BeimEinfügen is set. The row is then put into slot 0
	''' of the selection, with a new list created if none exists. LaufendeNummer is recorded for the
	''' caller, falling back to the last collection index when no row came back. On an exception the
	''' message is shown and False is returned.
	''' </summary>
	Public Function AddArtikel(Optional PositionsNummer_Besetzen As Boolean = True) As Boolean
		Try

			objclsDaten_Bestellelemente.KopfNummer = KopfNummer
			Dim row As BestellElemente.BestellElementeRow = objclsDaten_Bestellelemente.AddArtikel(True)
			Dim objClsBestellelementeRowPosition As New clsDaten_BestellElemente_Anzeige_Row(row, Me, objTableAdapter)
			objCol.Add(objClsBestellelementeRowPosition)

			If row IsNot Nothing Then
				If SelectedItemList IsNot Nothing Then
					If SelectedItemList.count = 0 Then
						SelectedItemList.Add(row)
					Else
						SelectedItemList(0) = row
					End If
				Else
					' Assigning through the property with an empty list skips RowSelektieren,
					' because the setter only reacts to a non-empty list.
					SelectedItemList = New List(Of Object)
					SelectedItemList.Add(row)
				End If
			End If

			If row IsNot Nothing Then
				LaufendeNummer = row.LaufendeNummer
			Else
				LaufendeNummer = objCol.Count - 1
			End If
			AddArtikel = True
		Catch ex As Exception
			EvrovanMsgBox.Show(ex.ToString, EvrovanMsgBoxStyle.ButtonOKOnly)
			AddArtikel = False
		End Try

	End Function
	''' <summary>
	''' Copies the found article's fields into the selected row and saves it; the quantity is left
	''' unchanged and the VAT code defaults to "1". Fields only on ArtikelSuchSatzDefinition need a
	''' cast, which throws for any other record type; the exception is shown and fields already set
	''' stay unsaved.
	''' </summary>
	Public Sub SatzBesetzen(ByVal objArtikelDaten As Artikel.Suchen.Suche)
		Try

			AktZeile.MatchCode = objArtikelDaten.ArtikelSatz.Matchcode
			AktZeile.HKZ = objArtikelDaten.ArtikelSatz.HKZ
			AktZeile.BestellNummer = objArtikelDaten.ArtikelSatz.BestellNr
			AktZeile.Text1 = objArtikelDaten.ArtikelSatz.Text1
			AktZeile.Text2 = objArtikelDaten.ArtikelSatz.Text2
			AktZeile.Text3 = objArtikelDaten.ArtikelSatz.Text3
			AktZeile.Langtext = CType(objArtikelDaten.ArtikelSatz, Quatero.Artikel.Daten.Sätze.ArtikelSuchSatzDefinition).Langtext
			AktZeile.Ek = UtilDouble.NZ(objArtikelDaten.ArtikelSatz.EK)
			AktZeile.Artikel_Ek = UtilDouble.NZ(objArtikelDaten.ArtikelSatz.EK)
			AktZeile.Vk1 = objArtikelDaten.ArtikelSatz.Brutto
			AktZeile.Vk2 = CType(objArtikelDaten.ArtikelSatz, Quatero.Artikel.Daten.Sätze.ArtikelSuchSatzDefinition).ZuschlagVKKleinteile
			AktZeile.Multi = objArtikelDaten.ArtikelSatz.EKMulti
			AktZeile.Rabatt = 0

			AktZeile.LohnMinuten = objArtikelDaten.ArtikelSatz.LohnMinuten
			AktZeile.Kennziffer = objArtikelDaten.ArtikelSatz.Regie_PositionsKennung
			AktZeile.VonPos = CType(objArtikelDaten.ArtikelSatz, Quatero.Artikel.Daten.Sätze.ArtikelSuchSatzDefinition).VonPos
			AktZeile.BisPos = CType(objArtikelDaten.ArtikelSatz, Quatero.Artikel.Daten.Sätze.ArtikelSuchSatzDefinition).BisPos
			AktZeile.Mwst = UtilString.NZ(objArtikelDaten.ArtikelSatz.Mwst, "1")
			AktZeile.MengenEinheit = objArtikelDaten.ArtikelSatz.MengenEinheit

			AktZeile.ArtikelIdent = objArtikelDaten.ArtikelSatz.ArtikelID
			AktZeile.AlternativeArtikelNr = objArtikelDaten.ArtikelSatz.AlternativeArtikelNr
			AktZeile.ArtikelNummer = objArtikelDaten.ArtikelSatz.ArtikelNummer
			AktZeile.Kennziffer = objArtikelDaten.ArtikelSatz.Regie_PositionsKennung
			AktZeile.Langtext_Drucken = UtilBool.NZ(objArtikelDaten.ArtikelSatz.LangTextImmerDrucken, 0)
			AktZeile.Speichern()
		Catch ex As Exception
			MsgBox(ex.ToString)
		End Try
	End Sub
	''' <summary>
	''' Like the search overload, but it also copies the quantity, using 1 when it is empty, sets
	''' the ordered quantity to the same value, and flags the row Bestellen before saving.
	''' </summary>
	Public Sub SatzBesetzen(ByVal objArtikelDaten As Artikel.Daten.Sätze.ArtikelUGS_Verarbeiten)
		Try

			AktZeile.MatchCode = objArtikelDaten.Matchcode
			AktZeile.HKZ = objArtikelDaten.HKZ
			AktZeile.BestellNummer = objArtikelDaten.BestellNr
			AktZeile.Text1 = objArtikelDaten.Text1
			AktZeile.Text2 = objArtikelDaten.Text2
			AktZeile.Text3 = objArtikelDaten.Text3
			AktZeile.Langtext = objArtikelDaten.Langtext
			AktZeile.Artikel_Ek = UtilDouble.NZ(objArtikelDaten.Ek)
			AktZeile.Ek = UtilDouble.NZ(objArtikelDaten.Ek)
			AktZeile.Vk1 = objArtikelDaten.Brutto
			AktZeile.Vk2 = objArtikelDaten.ZuschlagVKKleinteile
			AktZeile.Multi = objArtikelDaten.EkMulti
			AktZeile.Rabatt = 0
			AktZeile.Stueck = objArtikelDaten.Menge
			If UtilDouble.NumLeer(AktZeile.Stueck) Then AktZeile.Stueck = 1
			AktZeile.Stueck_Bestellt = AktZeile.Stueck
			AktZeile.LohnMinuten = objArtikelDaten.LohnMinuten
			AktZeile.Kennziffer = objArtikelDaten.Regie_PositionsKennung
			AktZeile.VonPos = objArtikelDaten.VonPos
			AktZeile.BisPos = objArtikelDaten.BisPos
			AktZeile.Mwst = objArtikelDaten.Mwst
			AktZeile.MengenEinheit = objArtikelDaten.MengenEinheit
			AktZeile.ArtikelIdent = objArtikelDaten.ArtikelID
			AktZeile.AlternativeArtikelNr = objArtikelDaten.AlternativeArtikelNr
			AktZeile.ArtikelNummer = objArtikelDaten.ArtikelNummer
			AktZeile.Kennziffer = objArtikelDaten.Regie_PositionsKennung
			AktZeile.Langtext_Drucken = UtilBool.NZ(objArtikelDaten.LangTextImmerDrucken, 0)
			AktZeile.Bestellen = True 'BestellenUGS  Aktiv
			AktZeile.Speichern()
		Catch ex As Exception
			MsgBox(ex.ToString)
		End Try
	End Sub
	''' <summary>
	''' Reads the first ArtikelUGS record and, for it and each following record, adds a position,
	''' jumps to it and fills it. The Do…Loop While form makes sure the first record is handled
	''' before Lesen moves on. BeimEinfügen is set during the loop so these adds skip the insert
	''' path of ItemsCollectionChanged.
	''' </summary>
	Public Sub AddArtikel_AusArtikelUGS()
		' -------------------- 
		'- in Anzeige einfächten per Addkommando aus Bestellexcel
		' --------------------
		Dim objArtikelDaten As Artikel.Daten.Sätze.ArtikelUGS_Verarbeiten

		objArtikelDaten = New Artikel.Daten.Sätze.ArtikelUGS_Verarbeiten

		' ---------------- 
		'- gibt es überhaupt Sätze in ArtikelUGS
		' ----------------
		If objArtikelDaten.SätzeVorhanden Then
			' ----------------- 
			' - Lesend positionieren BestellenUGS_Aktiv
			' ----------------
			objArtikelDaten.LeseArt = Artikel.Daten.Datenhandling_Tools.LeseArt.Erster
			If objArtikelDaten.Lesen("") Then
				' ---------------- 
				'- kompletten BestellUGS-Stapel durchlaufen und nur Satz auf satz an aufrufer abgeben
				' ----------------
				objArtikelDaten.LeseArt = Artikel.Daten.Datenhandling_Tools.LeseArt.Naechster


				BeimEinfügen = True
				Do
					AddArtikel()

					SpringezuPosition(LaufendeNummer, True)
					SatzBesetzen(objArtikelDaten)
				Loop While objArtikelDaten.Lesen("")
				BeimEinfügen = False
			End If
		End If

	End Sub

	''' <summary>
	''' Fills the selected row only when the list has at least one row.
	''' </summary>
	Public Sub ReadFromArtikelSuche(ByVal objArtikelDaten As Artikel.Suchen.Suche)
		If Rows IsNot Nothing AndAlso Rows.Count > 0 Then
			SatzBesetzen(objArtikelDaten)
		End If

	End Sub

	''' <summary>
	''' Attaches the collection handler once; called after loading so the initial fill does not fire
	''' it.
	''' </summary>
	Private Shadows Sub HandlerSetzen()
		If Not HandlerGesetzt Then
			AddHandler objCol.CollectionChanged, AddressOf ItemsCollectionChanged
			HandlerGesetzt = True
		End If
	End Sub

	''' <summary>
	''' Reloads the header's rows and rebuilds the collection. Clear raises a reset event with no
	''' old items, so the handler deletes nothing. On a reload the handler is already attached and
	''' checks each re-added row against the database.
	''' </summary>
	Public Sub Get_Bestellungen_Elemente()
		dt = Nothing
		dt = objTableAdapter.Get_Daten_BY_Nummer(KopfNummer)
		objCol.Clear()
		For Each row As BestellElemente.BestellElementeRow In dt.Rows
			objCol.Add(New clsDaten_BestellElemente_Anzeige_Row(row, Me, objTableAdapter))
		Next
		HandlerSetzen()
	End Sub
	''' <summary>
	''' Asks the database whether a position exists for the current value of ID; on an exception the
	''' message is shown and False is returned.
	''' </summary>
	Public Function PositionVorhanden() As Boolean
		Try
			Return objTableAdapter.IstPositionVorhanden(Me.ID) > 0
		Catch ex As Exception
			MsgBox(ex.ToString)
			Return False
		End Try
	End Function
	''' <summary>
	''' For one added item while not BeimEinfügen, an existing database position is left alone.
	''' Otherwise the item gets a fresh DataRow bound to this header, its numbering and defaults are
	''' filled in, the row is added to the table, and it is saved. For one removed item, its
	''' database row is deleted unless it is already deleted or flagged NichtAusDbLöschen.
	''' </summary>
	Private Sub ItemsCollectionChanged(sender As Object, e As Specialized.NotifyCollectionChangedEventArgs)
		System.Diagnostics.Debug.Print("ItemsCollectionChanged")
		If e.NewItems IsNot Nothing AndAlso e.NewItems.Count = 1 AndAlso Not BeimEinfügen Then
			Dim item As clsDaten_BestellElemente_Anzeige_Row = TryCast(e.NewItems(0), clsDaten_BestellElemente_Anzeige_Row)
			If item IsNot Nothing Then
				Me.ID = item.ID
				If Not UtilInt.NumLeer(Me.ID) AndAlso PositionVorhanden() Then
					' Update
				Else
					' Row neu anhängen

					Dim row As BestellElemente.BestellElementeRow = dt.NewBestellElementeRow()
					Dim objClsBestellelementeRowPosition As New clsDaten_BestellElemente_Anzeige_Row(row, Me, objTableAdapter)


					item.objclsDaten_BestellElemente_Anzeige = Me
					item.objElementeTableAdapter = objTableAdapter
					item.Row = objClsBestellelementeRowPosition.Row
					Dim objLeistungskopf As New clsDaten_BestellElemente(Me.KopfNummer)
					item.Row.KopfNummer = KopfNummer
					objLeistungskopf.LaufendeNummerBesetzen(item.Row.LaufendeNummer, item.Row.PositionsNummer)
					objLeistungskopf.NeuenSatzInit(item.Row)
					dt.AddBestellElementeRow(item.Row)

					item.Speichern()

				End If
			End If
		ElseIf e.OldItems IsNot Nothing AndAlso e.OldItems.Count = 1 Then
			Dim item As clsDaten_BestellElemente_Anzeige_Row = TryCast(e.OldItems(0), clsDaten_BestellElemente_Anzeige_Row)
			If item IsNot Nothing AndAlso item.Row IsNot Nothing AndAlso item.Row.RowState <> DataRowState.Deleted AndAlso Not item.NichtAusDbLöschen Then
				item.Löschen()
			End If
		End If

	End Sub
	Private Sub Init()
	End Sub
	Public Sub New()
		Init()
	End Sub
	''' <summary>
	''' Loading here also attaches the collection handler, unlike the parameterless constructor.
	''' </summary>
	Public Sub New(ByVal KopfNummer As String)
		Init()
		Me.KopfNummer = KopfNummer
		Get_Bestellungen_Elemente()
	End Sub
	Public Property objclsUIMain As Object
	''' <summary>
	''' The UI reference is stored only after the rows are loaded.
	''' </summary>
	Public Sub New(ByVal KopfNummer As String, ByVal objclsUIMain As Object)
		Init()
		Me.KopfNummer = KopfNummer
		Get_Bestellungen_Elemente()
		Me.objclsUIMain = objclsUIMain
	End Sub
	''' <summary>
	''' The interface event is declared privately under another name, so the public PropertyChanged
	''' method below is the way to raise it.
	''' </summary>
	Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	Public Sub PropertyChanged(ByVal Name As String)
		RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
	End Sub
End Class
