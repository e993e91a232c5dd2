' Customizes an order's position collection by overriding the base collection's insert and append
' hooks: they assign the running numbers (LfdNummer), save the table, reload it and refresh
' structure data. The Before hooks park the CheckFremdupdates flag in bytCheckFremdUpdatesMerker
' and switch it off, and the matching After hooks write it back, with 10 meaning nothing is
' parked, so the external-update check stays idle while positions are renumbered and saved.
' Further members copy selected positions into the Heizungslabel header and detail tables, import
' positions delivered as XML by the Aufmaß-App while recording app-to-position links, and insert
' the positions of an article read through ArtikelUGS_Verarbeiten. A System.Timers timer runs
' CheckAufFremdupdate, which snapshots each row's Zeitmarke off the UI thread and compares the
' snapshot after CheckAufFremdupdatezweiterTeil has run on the WPF dispatcher.
Option Compare Text

#Region "Imports"

Imports Quatero.Artikel.Daten
Imports Quatero.Artikel.Daten.Datenhandling_Tools
Imports Quatero.Artikel.Daten.Sätze
Imports Quatero.Artikel.Suchen
Imports Quatero.Basis.App
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.DataSets.tblHeizungslabel_Details
Imports Quatero.Basis.DataSets.tblHeizungslabel_DetailsTableAdapters
Imports Quatero.Basis.DataSets.tblHeizungslabel_Kopf
Imports Quatero.Basis.DataSets.tblHeizungslabel_KopfTableAdapters
Imports Quatero.Basis.DataSets.tblHeizungslabel_RelevanteArtikel
Imports Quatero.Basis.DataSets.tblHeizungslabel_RelevanteArtikelTableAdapters
Imports Quatero.Basis.DataSets.tblMaschinenStaÜblisteFehler
Imports Quatero.Basis.DataSets.tblMaschinenStaÜblisteFehlerTableAdapters
Imports Quatero.Basis.DataSets.tblMaschinenStaÜbersichtsliste
Imports Quatero.Basis.DataSets.tblMaschinenStaÜbersichtslisteTableAdapters
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datentypen.UtilByte
Imports Quatero.Basis.WPF
Imports Quatero.Debitoren.Allgemein
Imports Quatero.Kostenueberwachung.Datenzugriff
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Projektauftrag.Datenzugriff.tblAuftrag_Pos_AufmassApp_Link
Imports System.Data.SqlClient
Imports System.Timers
Imports System.Xml

#End Region ' Imports

Partial Public Class clsPositionCollection
	Inherits clsBaseAuftragPositionCollection
	Implements Quatero.GOBD.Interfaces.IGOBDDatenquelle, IProjektRegiePositionCollection

	''' <summary>
	''' Vor dem Einfügen
	''' </summary>
	''' <param name="Pos">Einzufügende Position</param>
	''' <param name="EinfügenVor">Position vor der eingefügt werden soll</param>
	Public Overrides Sub BeforePositionenInsert(ByVal Pos() As clsBasePosition, ByVal EinfügenVor As clsBasePosition)


		Dim lngFortlaufendeNr As Integer
		lngFortlaufendeNr = 1

		' A page-end carry-over row (SeitenendsummeÜbertrag) is skipped, so the new positions are
		' inserted before the row that follows it and land behind the carry-over line. If that row
		' is the last one, EinfügenVor becomes Nothing and numbering starts at 1.
		If Not EinfügenVor Is Nothing Then

			If DirectCast(EinfügenVor, clsAuftragPosition).Zeilentyp = Basis.evrovanProjektauftrag.AuftragPositionsarten.SeitenendsummeÜbertrag Then
				EinfügenVor = EinfügenVor.NextPosition
			End If

		End If


		' The external-update flag is parked only if nothing is parked yet (marker 10). True
		' converts to a nonzero byte and False to 0, so neither value collides with the marker.
		' AfterPositionenInsert writes the flag back.
		If bytCheckFremdUpdatesMerker = 10 Then
			bytCheckFremdUpdatesMerker = CheckFremdupdates
			CheckFremdupdates = False
		End If

		If Not EinfügenVor Is Nothing Then

			' Numbering starts at the target's own number. The database is renumbered with that
			' start and the count of new positions, and PosDataTable is reloaded so the collection
			' sees the result before the new positions are numbered.
			If IsNumeric(EinfügenVor.LfdNummer) Then

				lngFortlaufendeNr = EinfügenVor.LfdNummer

				RenumberDB(EinfügenVor.LfdNummer, Pos.Length)
         LoadPositionen("", "", False, PosDataTable)

       End If

		End If

		' Example: inserting two positions before number 5 gives them 5 and 6, formatted by
		' FormatLfdNummer. With no usable target they get 1 and 2.
		For Each P As clsBasePosition In Pos

       P.LfdNummer = evrovanProjektauftrag.FormatLfdNummer(lngFortlaufendeNr)


			lngFortlaufendeNr = lngFortlaufendeNr + 1


		Next

	End Sub


	Public Overrides Sub BeforePositionenAppend(ByVal Pos() As clsBasePosition)

		MyBase.BeforePositionenAppend(Pos)


		' CheckFremdupdates is parked the same way as in BeforePositionenInsert and is restored in
		' AfterPositionenAppend.
		If bytCheckFremdUpdatesMerker = 10 Then
			bytCheckFremdUpdatesMerker = CType(CheckFremdupdates, Byte)
			CheckFremdupdates = False
		End If

		Dim lngFortlaufendeNr As Integer
		' Numbering continues from the current count: with three positions in the collection, two
		' appended ones get 3 and 4.
		lngFortlaufendeNr = Me.Count()

		For Each P As clsBasePosition In Pos

       P.LfdNummer = evrovanProjektauftrag.FormatLfdNummer(lngFortlaufendeNr)


			lngFortlaufendeNr = lngFortlaufendeNr + 1

		Next

	End Sub


	''' <summary>
	''' Vor IinsertBefore
	''' </summary>
	''' <param name="Pos"></param>
	''' <param name="EinfügenVor"></param>
	Public Overrides Sub BeforePositionInsert(ByVal Pos As clsBasePosition, ByVal EinfügenVor As clsBasePosition)

		MyBase.BeforePositionInsert(Pos, EinfügenVor)

		With DirectCast(Pos, clsAuftragPosition)

			' New positions take over the order's current status and are flagged as new records.
			.AuftragStatus = Projektauftrag.AuftragStatus

			.NeuerDatensatz = True

		End With

	End Sub

	''' <summary>
	''' Nach Insert
	''' </summary>
	''' <param name="Pos"></param>
	Public Overrides Sub AfterPositionInsert(ByVal Pos As clsBasePosition)

		MyBase.AfterPositionInsert(Pos)


		With DirectCast(Pos, clsAuftragPosition)

			' The number comes from the predecessor: a predecessor numbered 7 gives 8, and a
			' position without a predecessor gets 1. The predecessor's LfdNummer must convert to
			' Integer.
			If Pos.PrevPosition Is Nothing Then
         .LfdNummer = evrovanProjektauftrag.FormatLfdNummer(1)
       Else
         .LfdNummer = evrovanProjektauftrag.FormatLfdNummer(CType(Pos.PrevPosition.LfdNummer, Integer) + 1)


       End If


		End With

	End Sub


	''' <summary>
	''' Nach insert append
	''' </summary>
	''' <param name="Pos"></param>
	Public Overrides Sub AfterPositionenInsert(ByVal Pos() As clsBasePosition)

		' The table is saved first, then reloaded, and the structure data is rebuilt, so the OZ
		' correction below works on the reloaded state.
		Me.SaveDataTableToDB()


		Me.LoadPositionen("", "", False, PosDataTable, 0)

		Me.StrukturdatenAktualisieren()


		For Each P As clsAuftragPosition In Pos

       ' OZ values are recalculated only when the order asks for repositioning and no data reload
       ' is running.
       If DatenReloadAktiv = False AndAlso Projektauftrag.NeuPositionieren Then

         SetRichtigeOZ(P)

       End If

			' For a Regie billing position, the owning Regievorgang (looked up by its header
			' number) re-raises KannVerrechnetWerden so bound views re-evaluate it. An unknown
			' header number is skipped.
			If P.IsRegieverrechnungsPosition Then

				'... dann muss die Bearbeitung des Regievorgangs neu berechnet werden!
         Dim rv = Projektauftrag.GetRegievorgang(P.Regieverrechnung.KopfNummer)
				If rv IsNot Nothing Then

					rv.PropertyChanged("KannVerrechnetWerden")
				End If
			End If
		Next

		' Every position raises a change of LfdNummer, because the insert may have shifted the
		' numbers of positions that were not inserted.
		For Each PosItem As clsAuftragPosition In Me
			PosItem.PropertyChanged("LfdNummer")
		Next


		' CheckFremdupdates gets back its parked value and the marker is reset to 10, ending the
		' pause started in BeforePositionenInsert.
		If bytCheckFremdUpdatesMerker <> 10 Then
			CheckFremdupdates = bytCheckFremdUpdatesMerker
			bytCheckFremdUpdatesMerker = 10
		End If
	End Sub

	''' <summary>
	''' Nach Append
	''' </summary>
	''' <param name="Pos"></param>
	Public Overrides Sub AfterPositionenAppend(ByVal Pos() As clsBasePosition)

		MyBase.AfterPositionenAppend(Pos)

     ' Repositioning happens only for an editable order object that requests it and only outside a
     ' data reload. Structure data and the calculation are refreshed before SetRichtigeOZ runs on
     ' each appended position.
     If DatenReloadAktiv = False AndAlso AllowEdit AndAlso Projektauftrag IsNot Nothing AndAlso Projektauftrag.NeuPositionieren = True Then ' Wenn die Positionen neu sortiert werden müssen
       StrukturdatenAktualisieren()
			AuftragNeuKalkulieren()

			For Each P As clsAuftragPosition In Pos

				SetRichtigeOZ(P)

			Next

		End If
     ' The table is saved in every case, after any OZ correction, so corrected OZ values reach the
     ' database.
     SaveDataTableToDB()

     For Each P As clsAuftragPosition In Pos

       If P.IsRegieverrechnungsPosition Then

         Dim rv = Projektauftrag.GetRegievorgang(P.Regieverrechnung.KopfNummer)
         If rv IsNot Nothing Then

           rv.PropertyChanged("KannVerrechnetWerden")


         End If

       End If

     Next

     ' Ends the pause begun in BeforePositionenAppend.
     If bytCheckFremdUpdatesMerker <> 10 Then
			CheckFremdupdates = bytCheckFremdUpdatesMerker
			bytCheckFremdUpdatesMerker = 10
		End If
	End Sub

	''' <summary>
	''' Nach Löschen
	''' </summary>
	Public Overrides Sub AfterPositionDelete()

		' Deleting only triggers the background check of the remaining positions.
		PositionenImHintergrundPruefen()
	End Sub


	''' <summary>
	''' Selektierte Postionen in die Heizungslabel-Datenbank übertragen
	''' </summary>
	''' <returns>Die ID des Heizungslabels</returns>
	Public Function GewaehltePositionenInHeatinglabelUebertragen() As Integer

		Dim datPos As clsAuftragPosition

     Dim clsHeatinglabel_Kopf As Quatero.Basis.DataSets.tblHeizungslabel_KopfTableAdapters.Heizungslabel_KopfTableAdapter = Nothing
     Dim clsHeatinglabel_Details As New Quatero.Basis.DataSets.tblHeizungslabel_DetailsTableAdapters.Heizungslabel_DetailsTableAdapter

     Dim datHeatinglabel_Kopf As Quatero.Basis.DataSets.tblHeizungslabel_Kopf.Heizungslabel_KopfDataTable

     Dim datHeatinglabel_Details As Quatero.Basis.DataSets.tblHeizungslabel_Details.Heizungslabel_DetailsDataTable = clsHeatinglabel_Details.GetDataByHeizungslabelID_Richtung(-1, "")

     Dim datHeizungslabel_rowKopf As Quatero.Basis.DataSets.tblHeizungslabel_Kopf.Heizungslabel_KopfRow = Nothing

     Dim intUPosCount As Integer = 0

     ' Only positions with Selected1 set are transferred. The header adapter is created, and one
     ' header row (origin "P", order number, status and the order's Heatinglabel settings) is
     ' added and saved, only on the first selected position, so all detail rows share one
     ' HeizungslabelID.
     For Each datPos In Me

       If datPos.Selected1 = True Then

         If clsHeatinglabel_Kopf Is Nothing Then

           clsHeatinglabel_Kopf = New Quatero.Basis.DataSets.tblHeizungslabel_KopfTableAdapters.Heizungslabel_KopfTableAdapter


           datHeatinglabel_Kopf = clsHeatinglabel_Kopf.GetDataByHerkunft_VorgangNr("P", "&/§öäü")

           datHeatinglabel_Kopf.AddHeizungslabel_KopfRow(Globals.ProgID, "", "P", datPos.AuftragNr, datPos.AuftragStatus, datPos.SonstKey,
                                                         Projektauftrag.Heatinglabel.Anlagenfunktion,
                                                         Projektauftrag.Heatinglabel.Anlagentyp,
                                                         Projektauftrag.Heatinglabel.Lastprofil,
                                                         Projektauftrag.Heatinglabel.Einbausituation,
                                                         Projektauftrag.Heatinglabel.Solarverwendung,
                                                         Projektauftrag.Heatinglabel.LieferantVerbundanlage,
                                                         New Date(1900, 1, 1), New Date(1900, 1, 1), False)


           clsHeatinglabel_Kopf.Update(datHeatinglabel_Kopf)


           ' Rows(0) of the header table serves as the header whose HeizungslabelID the detail
           ' rows reference.
           datHeizungslabel_rowKopf = DirectCast(datHeatinglabel_Kopf.Rows(0), tblHeizungslabel_Kopf.Heizungslabel_KopfRow)

         End If




         ' A relevant position yields one detail row; otherwise each of its relevant sub-positions
         ' yields its own. intUPosCount numbers the detail rows across all positions: for example,
         ' a relevant position followed by two relevant sub-positions of the next position gives
         ' 1, 2, 3.
         If datPos.Heatinglabel.HeizungslabelRelevant Then

           intUPosCount += 1

           ' The quantity column holds the position's Menge when FreieMengeMoeglich is set,
           ' otherwise 1. Menge is also passed in the following column, and both short texts are
           ' joined by a line break.
           datHeatinglabel_Details.AddHeizungslabel_DetailsRow(datHeizungslabel_rowKopf.HeizungslabelID, "S", intUPosCount, datPos.LfdNummer,
                                                               CShort(0), CShort(0), CStr(datPos.LfdZaehler), "",
                                                               datPos.HKZ, datPos.BestellNummer, datPos.OZ, datPos.Einheit,
                                                               CDbl(IIf(datPos.Heatinglabel.FreieMengeMoeglich = True, datPos.Menge, 1)),
                                                               datPos.Menge, datPos.Langtext,
                                                               datPos.Kurz1 & vbCrLf & datPos.Kurz2, "",
                                                               "",
                                                               datPos.Heatinglabel.Produkttyp, 0, datPos.Heatinglabel.LieferantenID, datPos.Heatinglabel.GTIN,
                                                               datPos.Heatinglabel.Produktnummer, 0, "", True, True, False, False, False)

         Else
           For Each UPos As clsUnterposition In datPos.Unterpositionen

             If UPos.Heatinglabel.HeizungslabelRelevant Then

               intUPosCount += 1

               ' The sub-position's number is the parent's LfdNummer followed by its own formatted
               ' UPos_LfdNummer, and its quantity column is fixed at 1.0.
               datHeatinglabel_Details.AddHeizungslabel_DetailsRow(datHeizungslabel_rowKopf.HeizungslabelID, "S", intUPosCount, datPos.LfdNummer & evrovanProjektauftrag.FormatLfdNummer(UPos.UPos_LfdNummer),
                                                                   CShort(0), CShort(0), CStr(UPos.LfdZaehler), UPos.UPos_LfdNummer,
                                                                   UPos.HKZ, UPos.BestellNummer, "", UPos.Einheit,
                                                                   1.0, CStr(UPos.Menge), UPos.Langtext, UPos.Kurztext, "",
                                                                   "",
                                                               UPos.Heatinglabel.Produkttyp, 0, UPos.Heatinglabel.LieferantenID, UPos.Heatinglabel.GTIN,
                                                               UPos.Heatinglabel.Produktnummer, 0, "", True, True, False, False, False)
             End If

           Next
         End If
			End If

		Next
		' Details are written once, after the loop. The header's ID is returned, and -1 only when
		' there is no details table.
		If datHeatinglabel_Details IsNot Nothing Then

			clsHeatinglabel_Details.Update(datHeatinglabel_Details)

       Return datHeizungslabel_rowKopf.HeizungslabelID
     Else
       Return -1
     End If

	End Function

	''' <summary>
	''' Importiert alle über die Aufmaß-App angelegten Positionen
	''' </summary>
	''' <param name="AbsenderID">AbsenderID</param>
	''' <returns>True nach der Verarbeitung</returns>
	Public Function ImportAngelegteFromAufmaßApp(ByVal AbsenderID As Integer, ByVal XMLNode As XmlNode) As Boolean


     ' Without an XML node nothing is imported, but True is still returned.
     If XMLNode IsNot Nothing Then


       Dim datPos As clsAuftragPosition = Nothing

       Dim lngLfdZaehler As Integer
       Dim datLinks As tblAuftrag_Pos_AufmassApp_Link.Auftrag_Pos_AufmassApp_LinkDataTable
       Dim blnIstNeuAngelegt As Boolean

       Dim LinkAdapter As New Quatero.Projektauftrag.Datenzugriff.tblAuftrag_Pos_AufmassApp_LinkTableAdapters.Auftrag_Pos_AufmassApp_LinkTableAdapter

       ' The existing links for this sender and order show which app positions were already
       ' imported. New links are added to this table and written back after the loop.
       datLinks = LinkAdapter.GetDataBySenderID_AuftragNr(AbsenderID, AuftragNr)

       LinkAdapter = Nothing

       ' datPos is the insertion cursor: it starts at the first position and follows each position
       ' named or created in the XML, so new positions land after the last one seen.
       If Count() > 0 Then
         datPos = DirectCast(Item(0), clsAuftragPosition)
       End If

       For Each xpos As XmlNode In XMLNode.ChildNodes

         If xpos.Name = "Position" Then

           ' A non-numeric LfdZaehler marks a position created in the app: its first character is
           ' dropped and the rest is the app's counter, so a value like X15 gives 15. A numeric
           ' value is the LfdZaehler of an existing position.
           If IsNumeric(clsXMLObjectPropertyConnector.GetInnerText(xpos.Item("LfdZaehler"), "abc")) = False Then

             lngLfdZaehler = CInt(Mid(CStr(clsXMLObjectPropertyConnector.GetInnerText(xpos.Item("LfdZaehler"), "abc")), 2, 20))

             Dim AppLink = datLinks.FindBySenderIDAuftragNrAppLfdZaehler(AbsenderID, AuftragNr, lngLfdZaehler)

             ' Only unlinked app positions are created, so an app position that already has a link
             ' is not added twice. Linked positions leave the cursor unchanged.
             If AppLink Is Nothing Then


               'NEU EINFÜGEN IN DIE POSITION
               Dim newPos As clsAuftragPosition = DirectCast(CreatePosition(), clsAuftragPosition)


               ' The new position is appended at the end when there is no cursor or the cursor is
               ' the last position; otherwise it is inserted directly behind the cursor.
               If datPos Is Nothing OrElse datPos.NextPosition Is Nothing Then

                 Append(newPos)

               Else
                 Insert({newPos}, datPos.NextPosition)
               End If


               ' Fields come from the XML node. The position is saved and the table written, and
               ' only then is the remark with the current date and time set and saved again.
               newPos.CopyFrom(xpos)

               newPos.SaveChanges()


               Me.SaveDataTableToDB()

               newPos.PosBemerkung = "Anlage über Aufmaß-App " & DateTime.Now.ToShortDateString & " " & DateTime.Now.ToShortTimeString

               newPos.SaveChanges()



               ' The app counter is linked to the new position's LfdZaehler, and lngLfdZaehler is
               ' then reused to move the cursor onto the new position.
               datLinks.AddAuftrag_Pos_AufmassApp_LinkRow(AbsenderID, AuftragNr, lngLfdZaehler, newPos.LfdZaehler)


               lngLfdZaehler = newPos.LfdZaehler


               datPos = DirectCast(Item_LfdZaehler(lngLfdZaehler), clsAuftragPosition)

               blnIstNeuAngelegt = True

             End If
           Else

             ' An existing position only moves the cursor. The value 0 is the default passed to
             ' GetInnerText.
             lngLfdZaehler = CInt(clsXMLObjectPropertyConnector.GetInnerText(xpos.Item("LfdZaehler"), 0))

             datPos = DirectCast(Item_LfdZaehler(lngLfdZaehler), clsAuftragPosition)


           End If
         End If
       Next

       ' Aufmaßlinks updaten
       Dim clsAufmassAppLinksAdapter As New Quatero.Projektauftrag.Datenzugriff.tblAuftrag_Pos_AufmassApp_LinkTableAdapters.Auftrag_Pos_AufmassApp_LinkTableAdapter

       clsAufmassAppLinksAdapter.Update(datLinks)

       clsAufmassAppLinksAdapter = Nothing

       ' Renumbering and the structure refresh happen once for the whole import, and only if at
       ' least one position was created.
       If blnIstNeuAngelegt Then
         RenumberDB()

         StrukturdatenAktualisieren()


       End If

     End If
     Return True
	End Function


	''' <summary>
	''' ArtikelUGS einfügen
	''' </summary>
	''' <param name="LetztAngelegtePos">Letzte angelegte Position</param>
	''' <returns>True, wenn nicht abgebrochen</returns>
	Public Function ArtikelUGS_Einfuegen(ByVal AktPosition As clsAuftragPosition, ByVal LetztAngelegtePos As clsAuftragPosition) As Boolean


     ' The first article row is read ordered by Sortierung, including sub-articles. Later rows are
     ' read with LeseArt.Naechster in the loop condition, so the first iteration handles the row
     ' read here.
     Dim UGS As New ArtikelUGS_Verarbeiten


     UGS.LeseArt = LeseArt.Erster
     UGS.opt_Sortierung = "Sortierung"
     UGS.UnterArtikelLesen = True


     Dim lngAktAnzeigeNr As Integer

     ' Nothing is inserted when the first read fails, and True is still returned.
     If UGS.Lesen() Then

       Dim colPos As New Collection

       Dim blnIstErstePosition As Boolean = False


       Dim sPrevLfdNummer As String = ""

       Dim NextPos As clsBasePosition = Nothing
       Dim intZähler As Integer = 0


       ' For a current position with a predecessor, its successor NextPos becomes the target
       ' passed to CopyPositionen, numbers continue from AktPosition's number, and a current
       ' position without an order number is reused as the first target. Otherwise
       ' blnIstErstePosition numbers new positions from the collection's count.
       If AktPosition IsNot Nothing AndAlso AktPosition.PrevPosition IsNot Nothing Then

         sPrevLfdNummer = AktPosition.PrevPosition.LfdNummer

         NextPos = AktPosition.NextPosition

         If AktPosition.BestellNummer = "" Then

           LetztAngelegtePos = AktPosition

         End If

         lngAktAnzeigeNr = AktPosition.LfdNummer

       Else


         blnIstErstePosition = True


       End If

       UGS.LeseArt = LeseArt.Naechster


       Do


         intZähler = intZähler + 1


         ' In offer status with GAEB bidder editing, a current position is required (otherwise
         ' False is returned), and it becomes the target on the first article.
         If AuftragStatusFürUnterpos = evrovanProjektauftrag.TypAuftragStatus.StatusAngebot AndAlso Me.Projektauftrag.GAEB_Modus_Bieter_Bearbeitung Then

           If AktPosition Is Nothing Then Return False

           If intZähler = 1 Then

             LetztAngelegtePos = AktPosition


           End If
         End If

         ' A known target position is queued as it is. A new position is created only when
         ' LetztAngelegtePos is Nothing and AllowPosAppend permits it.
         If LetztAngelegtePos IsNot Nothing Then

           colPos.Add(LetztAngelegtePos, , Nothing, Nothing)


         Else


           If AllowPosAppend() Then


             Dim NeuePos As clsAuftragPosition = DirectCast(CreatePosition(), clsAuftragPosition)


             ' Each new position gets a fresh LfdZaehler from the order before it reads the
             ' article data, sub-articles, images and raw materials. The third flag is True only
             ' outside GAEB bidder editing.
             NeuePos.LfdZaehler = NeuePos.ParentPositionCollection.Projektauftrag.GetNeuenLfdZähler()


             NeuePos.ReadFromArtikel(UGS, UGS.UnterArtikel.colUnterArtikel, UGS.DateiLinks.colArtikel_Bilder, UGS.Rohstoffe.colArtikel_Rohstoffe, Projektauftrag.GAEB_Modus_Bieter_Bearbeitung = False, True, True)


             colPos.Add(NeuePos, , Nothing, Nothing)


             ' Numbering example: as first position with Count 4, the second article gets 6.
             ' Otherwise, with a predecessor numbered 3 and AktPosition numbered 4, the second
             ' article gets LfdNummer 5 and an LfdNummer_Row of 3 followed by a formatted 2.
             If blnIstErstePosition Then

               NeuePos.LfdNummer = evrovanProjektauftrag.FormatLfdNummer(Me.Count + intZähler)

             Else

               NeuePos.LfdNummer = evrovanProjektauftrag.FormatLfdNummer(lngAktAnzeigeNr)

               NeuePos.LfdNummer_Row = sPrevLfdNummer & evrovanProjektauftrag.FormatLfdNummer(intZähler)

             End If

             lngAktAnzeigeNr = lngAktAnzeigeNr + 1


           End If
         End If

         ' The image collection is cleared after every article, so images read for one article are
         ' not carried into the next.
         UGS.DateiLinks.colArtikel_Bilder.Clear()

       Loop Until UGS.Lesen() = False


       ' All queued positions are handed to CopyPositionen with NextPos as the target. Structure
       ' renumbering, saving, structure data and the calculation then follow, in that order.
       Me.CopyPositionen(colPos, NextPos)

       Me.RenumberStructureViaNextPosition()


       Me.SaveDataTableToDB()


       Me.StrukturdatenAktualisieren()

       Me.AuftragNeuKalkulieren()

     End If

     Return True

   End Function

   ''' <summary>
   ''' Konvertiert die Collection in einer Collection von Pos, um auf die Ugs zugreifen zu können
   ''' </summary>
   ''' <param name="PCol">Die positions Collection</param>
   ''' <param name="ArtikelUGS_LangtextVonArtikelLesen"></param>
   ''' <returns>Die Collection</returns>
   Public Shared Shadows Function ArtikelUGS_ToCollection(PCol As clsBaseAuftragPositionCollection, Optional ArtikelUGS_LangtextVonArtikelLesen As Boolean = True, Optional ArtikelUGSID As List(Of Integer) = Nothing) As Collection

     ' Delegates to the base collection's shared version, fixing the calling module to Projekt.
     Return Global.Quatero.ProjektRegieauftrag.Basis.clsBasePositionCollection.ArtikelUGS_ToCollection(ArtikelSuche.AufrufModul.Projekt, PCol, ArtikelUGS_LangtextVonArtikelLesen, ArtikelUGSID)

   End Function


#Region "BackgroundWoorker"


   Private Sub BWDoCheck(sender As Object, e As ElapsedEventArgs) Handles objBWUpdateCheck.Elapsed

     ' The Elapsed event of a System.Timers timer runs on a thread-pool thread. blnTimerTick
     ' marks, for the duration of the check, that the timer started it.
     blnTimerTick = True
     CheckAufFremdupdate()
     blnTimerTick = False
   End Sub


   Public Sub CheckAufFremdupdate()
     ' blnCheckAufFremdupdateLäuft prevents overlapping runs and is reset on every exit path. Both
     ' early Exit Sub paths reset it themselves, because they skip the reset at the end.
     If blnCheckAufFremdupdateLäuft = False Then

       Try

         Dim lngAnzahlMehrPositionen As Integer

         Dim blnStrukturdatenAktualisieren As Boolean = False

         Dim colPtr As Collection

         colPtr = New Collection
         blnCheckAufFremdupdateLäuft = True


         ' The check is skipped while CheckFremdupdates is off (for example, parked by the insert
         ' and append hooks) or while NoRenumber is set.
         If CheckFremdupdates AndAlso NoRenumber = False Then


           Try


             '  Sollte CheckFremdUpdates abgeschaltet worden sein, darf der Fremdupdate nicht ausgeführt würden
             For Each P As clsAuftragPosition In Me


               If P.DataRow IsNot Nothing Then


                 ' For each row, the Zeitmarke bytes and the LfdNummer are stored under K plus the
                 ' LfdZaehler (for example K42), to be compared after the second part has run.
                 If Not IsDBNull(P.DataRow.Item("Zeitmarke")) Then


                   ' Byte-Array in bytSichZeitmarke kopieren
                   Dim bytSichZeitmarke() As Byte = DirectCast(P.DataRow.Item("Zeitmarke"), Byte())

                   ' Zeitmarke merken

                   colPtr.Add(New Object() {bytSichZeitmarke, P.LfdNummer}, "K" & CStr(P.LfdZaehler), Nothing, Nothing)


                   ' Pending edits of Z_Pos or Z_Textbaustein rows are saved when editing is
                   ' allowed. Any other modified or added row aborts the whole check.
                   If P.DataRow.RowState = DataRowState.Modified AndAlso (P.Zeilentyp = Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Pos OrElse P.Zeilentyp = Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Textbaustein) AndAlso AllowEdit Then

                     P.SaveChanges()

                   ElseIf P.DataRow.RowState = DataRowState.Modified OrElse P.DataRow.RowState = DataRowState.Added Then

                     'Wenn die Zeile gerade bearbeitet wird (und geändert ist), dann den automatischen Refresh der Positionen überspringen
                     'Wir lassen den Timer dann weiterlaufen.

                     Debug.Print("Nix Update da Zeile in Bearbeitung " & P.LfdNummer)

                     blnCheckAufFremdupdateLäuft = False

                     Exit Sub


                   End If
                 End If

               End If

             Next


           Catch ex As Exception
             ' Wenn dieser Fehler auftaucht ... wurmts irgendwo
             blnCheckAufFremdupdateLäuft = False

             Exit Sub
           End Try

           ' The timer is stopped while CheckAufFremdupdatezweiterTeil runs on the WPF dispatcher
           ' at Send priority. Dispatcher.Invoke blocks this thread until that call returns.
           If objBWUpdateCheck IsNot Nothing Then
             objBWUpdateCheck.Stop()
           End If
           System.Windows.Application.Current.Dispatcher.Invoke(New NoParameterDelegate(AddressOf CheckAufFremdupdatezweiterTeil), System.Windows.Threading.DispatcherPriority.Send)


           If Me.Count - 1 = lngAnzahlMehrPositionen Then

             ' Nur die Zeitmarken wurden aktualisiert
             For P As Integer = 1 To Count - 1

               Dim datPos = Me(P)


               ' The index P and the LfdNummer are compared directly, so position P is expected to
               ' carry number P. A mismatch, or a deleted or detached row, raises the coarse
               ' external-update event once and stops the scan.
               If datPos.LfdNummer <> P Then

                 ' Die fortlaufende Nummer ist nicht mehr stimmig, die Tabelle hat sich anderweitig verändert

                 RaiseEvent_GrobesFremdupdateAufgetreten()

                 Exit For


               Else

                 If Not datPos.DataRow Is Nothing Then


                   If datPos.DataRow.RowState = DataRowState.Deleted OrElse datPos.DataRow.RowState = DataRowState.Detached Then

                     ' Die Tabelle hat sich verändert

                     RaiseEvent_GrobesFremdupdateAufgetreten()

                     Exit For

                   End If

                 End If


                 ' Prüfen ob Zeitmarke identisch

                 If colPtr.Contains("K" & CStr(datPos.LfdZaehler)) AndAlso UtilByte.Compare(DirectCast(colPtr.Item("K" & CStr(datPos.LfdZaehler))(0), Byte()), DirectCast(datPos.DataRow.Item("Zeitmarke"), Byte())) <> 0 Then

                   ' Zeitmarke verschieden -> Positionszeile aktualisieren

                   datPos.NotifyAllPropertiesChanged()

                   ' Only positions that have a snapshot and whose Zeitmarke bytes differ
                   ' (UtilByte.Compare is nonzero) are notified and stamped with the refresh time.
                   ' Structure data is then rebuilt once, after the scan.
                   datPos.ImHintergrundAktualisiert = DateTime.Now


                   blnStrukturdatenAktualisieren = True

                 End If
               End If
             Next

           Else

             ' Es wurden neue Positonen hinzugefügt oder gelöscht

             RaiseEvent_GrobesFremdupdateAufgetreten()

           End If


           If blnStrukturdatenAktualisieren Then
             StrukturdatenAktualisieren()


           End If

           ' Restarts the timer that was stopped before the dispatcher call.
           If objBWUpdateCheck IsNot Nothing Then objBWUpdateCheck.Start()

         End If


       Catch ex As Exception
       End Try


         ' Releases the guard so the next tick can run.
         blnCheckAufFremdupdateLäuft = False

       End If

   End Sub


   ''' <summary>
   ''' Neu lesen der Positionen
   ''' </summary>
   ''' <remarks>Alle nicht mehr sichtbaren Zeilen löschen</remarks>
   Public Sub ReloadPositionen()

     ' Uses the same reload call, with empty filters and PosDataTable, as AfterPositionenInsert.
     LoadPositionen("", "", False, PosDataTable, 0)

   End Sub

#End Region


 End Class
