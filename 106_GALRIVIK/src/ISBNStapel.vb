''' <summary>
''' Collects a stack of ISBNs that are typed in, imported from text or CSV files, or handed over as
''' a list. Each one is looked up in the source chosen in cmb_Datenbank, and the outcome is shown as
''' a row in grdArtikel. Each grid row is paired by index with a clsStapelArtikel in listArtikel.
''' That list is SOAP-serialized to a configured path after most changes and read back by loadList
''' when the form loads. Most lookups run through BeginInvoke and report back through Eintragen, and
''' isAllesVerarbeitet treats the stack as finished once no row still shows the fetching text.
''' Finished stacks can be moved to the cart, the note list or an export, and an optional order-data
''' panel supplies values that are copied onto each newly found article.
''' </summary>
Public Class ISBNStapel

    ''' <summary>
    ''' The grid handlers read this list by e.RowIndex, so entry i is expected to describe grid row
    ''' i. loadList replaces the whole list with the deserialized file content.
    ''' </summary>
    Private listArtikel As New List(Of clsStapelArtikel)
    Private mainform As Artikel_Suchen
    Private objUtil As clsUtils
    Private objxml As New clsXML
    Private colEAN As New clsArtikelEANCollection
    Private objEAN As New clsEAN
    Private calcRowCount As New DEL_SetAnzahl(AddressOf ShowRowCount)
    ''' <summary>
    ''' These three texts also act as status markers. Eintragen only fills rows whose status
    ''' contains neither the not-found nor the loaded text, and isAllesVerarbeitet searches for the
    ''' fetching text to detect pending lookups, so editing these strings changes that matching.
    ''' </summary>
    Private strNichtGefundenText As String = "nicht gefunden bei "
    Private strWurdeGeladenText As String = "geladen von "
    Private strWirdAbgerufenText As String = "wird abgerufen"
    ''' <summary>
    ''' True while the order-data panel is animating open or shut; cmd_Bestelldaten_Click ignores
    ''' clicks during that time.
    ''' </summary>
    Private blnBeimBlenden As Boolean = False
    ''' <summary>
    ''' Cell value captured in CellBeginEdit, or "FAIL" if it could not be read. CellValueChanged
    ''' compares the edited ISBN against it to tell a real change from none.
    ''' </summary>
    Private strTMPISBN As String = ""
    ''' <summary>
    ''' Articles handed to the public loadList overload; cmd_SaveFromList_Click enters them one by
    ''' one.
    ''' </summary>
    Private lstTempArtikel As List(Of clsBaseArtikel)
    ''' <summary>
    ''' Raised while one of the customer and order-mark TextChanged handlers writes into the other
    ''' box, so the second handler does not copy the text straight back.
    ''' </summary>
    Private blnLockKOEBestellzeichen As Boolean = False
    ''' <summary>
    ''' Set by ArtikelEintragen for every entry. When True, download reloads the stack from file
    ''' once no row is pending.
    ''' </summary>
    Private blnMitListLOad As Boolean = False
    ''' <summary>
    ''' Set only around grdArtikel.Rows.Clear in loadList, so the RowsRemoved handler leaves the
    ''' just-deserialized list alone.
    ''' </summary>
    Private blnDontKillOnReload As Boolean
    ''' <summary>
    ''' False until the Load handler has finished; CellValueChanged does nothing before that.
    ''' </summary>
    Private werteGeladen As Boolean = False
    Private objKundenAdresse As clsKundenAdresse
    ''' <summary>
    ''' True while loadList refills the grid, so RowsAdded neither recounts nor saves once per
    ''' restored row.
    ''' </summary>
    Private blnIsInitialising As Boolean = False

    ''' <summary>
    ''' mainform is needed later. initDB offers only the sources whose buttons are visible there,
    ''' and the cart and note-list transfers refresh its views.
    ''' </summary>
    Public Sub New(ByRef mainform As Artikel_Suchen, objutil As clsUtils)
        InitializeComponent()
        Me.mainform = mainform
        Me.objUtil = objutil


    End Sub

    Private Sub cmdEintragen_Click(sender As Object, e As EventArgs) Handles cmdEintragen.Click
        ArtikelEintragen()
    End Sub

    ''' <summary>
    ''' Adds a row with the fetching status for the text in txtISBN, then starts the lookup. The two
    ''' cases named below run on the calling thread; every other source goes through BeginInvoke, so
    ''' the row stays in the fetching state until download reports back. Empty input, after
    ''' trimming, adds nothing.
    ''' </summary>
    Private Sub ArtikelEintragen()
        ' Hyphens and CR/LF pairs are removed and the rest trimmed, so an entry such as "12-34"
        ' becomes "1234".
        txtISBN.Text = Trim(txtISBN.Text.Replace("-", "").Replace(vbCrLf, ""))
        If txtISBN.Text <> "" Then
            grdArtikel.Rows.Add(txtISBN.Text, strWirdAbgerufenText, "", My.Resources.book)
            ' Scrolls so the row just added at the bottom is visible.
            grdArtikel.FirstDisplayedScrollingRowIndex = grdArtikel.Rows.Count - 1
            SetInfo("Daten werden abgerufen")
            ' UCase makes the source name match regardless of case. The synchronous branch calls
            ' Me.Update so the finished row is painted before the handler returns.
            Select Case UCase(cmb_Datenbank.SelectedItem.ToString)

                Case "AMAZON", "IBU DIREKTEINGABE"
                    blnMitListLOad = False
                    download(txtISBN.Text, cmb_Datenbank.SelectedItem.ToString)
                    Me.Update()
                Case Else
                    blnMitListLOad = True
                    Dim DEL_art_download As DEL_ArtikelDownloader
                    DEL_art_download = New DEL_ArtikelDownloader(AddressOf download)
                    ' The current ISBN text is passed as an argument, so clearing or refilling
                    ' txtISBN further down does not change the lookup already started.
                    DEL_art_download.BeginInvoke(txtISBN.Text, cmb_Datenbank.SelectedItem.ToString, Nothing, Nothing)
            End Select

            ' With "keep publisher" checked, the box is refilled with the leading groups of the
            ' formatted ISBN so the next entry only needs the remaining digits. For a 13-character
            ' entry formatted as AAA-B-CC-DDDDDD-E the box keeps "AAABCC"; for a 10-character
            ' entry it keeps the first two groups. Any other length, a result without hyphens, or
            ' too few groups clears the box and shows a note.
            If Me.check_VerlagStehenLassen.Checked Then
                Dim strISBNFormatiert As String = objEAN.FormatISBN(txtISBN.Text)
                If strISBNFormatiert.Contains("-") Then
                    Dim ary() As String = Split(strISBNFormatiert, "-")
                    Try
                        If txtISBN.Text.Length = 13 Then
                            txtISBN.Text = ary(0) & ary(1) & ary(2)
                        ElseIf txtISBN.Text.Length = 10 Then
                            txtISBN.Text = ary(0) & ary(1)
                        Else
                            txtISBN.Text = ""
                        End If
                    Catch ex As Exception
                        objUtil.showPushInfo("Kein Verlagsteil gefunden, ISBN Feld wird geleert.", 5)
                        txtISBN.Text = ""
                    End Try

                Else
                    objUtil.showPushInfo("Kein Verlagsteil gefunden, ISBN Feld wird geleert.", 5)
                    txtISBN.Text = ""
                End If
            Else
                txtISBN.Text = ""
            End If
            ' With the order panel open, focus goes to the quantity. Otherwise it goes back to the
            ' ISBN box, with the caret after any kept publisher prefix so typing appends to it.
            If cmd_Bestelldaten.Tag = BestelldatenSichtbar.eingeblendet Then
                txt_Menge.Focus()
            Else
                txtISBN.Focus()
                If check_VerlagStehenLassen.Checked Then
                    txtISBN.SelectionStart = txtISBN.Text.Length
                End If
            End If
        End If

    End Sub

    ''' <summary>The article found as a one-element array; Nothing when none was found.</summary>
    Private Shared Function alsFeld(ByVal artikel As clsBaseArtikel) As clsBaseArtikel()
        If artikel Is Nothing Then Return Nothing
        Return {artikel}
    End Function

    ''' <summary>
    ''' Looks the ISBN up in the source named by DB and stamps a found article with the entered
    ''' quantity and, if the panel is open, the order data. It appends a clsStapelArtikel to
    ''' listArtikel, updates the matching grid row through Eintragen, and then saves the stack.
    ''' </summary>
    Private Sub download(ISBN As String, DB As String)

        Dim art As clsBaseArtikel()
        ' Stays Keine for the direct-entry branch and the fallback branch. It is passed into the
        ' stack entry, and the tooltip handler later chooses its message table per source from
        ' GefundenBei.
        Dim zugang As RegisterDB = RegisterDB.Keine
        ' With DB Nothing, nothing is looked up, added or saved, and the grid row keeps the
        ' fetching status.
        If Not DB Is Nothing Then
            Dim DEL_art_eintragen As DEL_ArtikelEintragen
            DEL_art_eintragen = New DEL_ArtikelEintragen(AddressOf Eintragen)

            Select Case UCase(DB)
                ' The two clsBratavanApi branches differ only in the constructor flag and the
                ' BestellenBei pair they set; the result's Verlagsbestellung flag selects the
                ' publisher-order variant.
                Case UCase(SuchArt.DB_KOE)
                    Dim bratavan As New clsBratavanApi(True)
                    art = alsFeld(bratavan.getArtikelViaISBN(New clsBaseArtikel(ISBN, ISBN)))
                    If Not art Is Nothing Then
                        If art(0).Verlagsbestellung = True Then
                            art(0).BestellenBei = BestellenBeiBarsortiment.Könemann_Verlag
                        Else
                            art(0).BestellenBei = BestellenBeiBarsortiment.Könemann
                        End If

                    End If
                    zugang = RegisterDB.KOE
                    bratavan = Nothing

                Case UCase(SuchArt.DB_Bratavan)
                    Dim bratavan As New clsBratavanApi(False)
                    art = alsFeld(bratavan.getArtikelViaISBN(New clsBaseArtikel(ISBN, ISBN)))
                    If Not art Is Nothing Then
                        If art(0).Verlagsbestellung = True Then
                            art(0).BestellenBei = BestellenBeiBarsortiment.Bratavan_Verlag
                        Else
                            art(0).BestellenBei = BestellenBeiBarsortiment.Bratavan
                        End If

                    End If
                    zugang = RegisterDB.Bratavan
                    bratavan = Nothing

                Case UCase(SuchArt.DB_KNV)
                    Dim KNV As New clsKNVAPI
                    art = alsFeld(KNV.getArtikelViaISBN(New clsBaseArtikel(ISBN, ISBN)))
                    If Not art Is Nothing Then
                        art(0).BestellenBei = BestellenBeiBarsortiment.KNV
                    End If
                    zugang = RegisterDB.KNV
                    KNV = Nothing

                Case UCase(SuchArt.DB_UMBREIT)
                    Dim umbreit As New clsUmbreitAPI
                    art = alsFeld(umbreit.getArtikelViaISBN(New clsBaseArtikel(ISBN, ISBN)))
                    If Not art Is Nothing Then
                        art(0).BestellenBei = BestellenBeiBarsortiment.Umbreit
                    End If
                    zugang = RegisterDB.Umbreit
                    umbreit = Nothing

                Case UCase(SuchArt.DB_VLB)
                    Dim vlb As New clsVLBAPI
                    art = alsFeld(vlb.getArtikelViaISBN(New clsBaseArtikel(ISBN, ISBN)))
                    zugang = RegisterDB.VLB
                    vlb = Nothing

                Case UCase(SuchArt.DB_Amazon)
                    Dim amazon As New clsAmazonAPI(ObjectHandler.Grunddaten.AmazonZugang.Region)
                    art = alsFeld(amazon.getArtikelViaISBN(New clsBaseArtikel(ISBN, ISBN)))
                    amazon = Nothing

                ' Direct entry performs no lookup. An article is built locally when clsEAN accepts
                ' the value as an EAN, an EAN with ISBN, or an ISBN, with a placeholder title.
                ' Otherwise art stays Nothing and the entry counts as not found.
                Case "IBU DIREKTEINGABE"
                    Dim ean As New clsEAN
                    ean.Value = ISBN
                    If ean.IsEAN Or ean.IsEANmitISBN Or ean.IsISBN Then
                        art = {New clsBaseArtikel(ISBN, ISBN)}
                        art(0).Titel = "Direkteingabe"
                        art(0).BestellenBei = BestellenBeiBarsortiment.IBU
                    End If

            End Select
            ' Covers all three failure shapes from the branches: no array, an empty array, or a
            ' Nothing element.
            If Not art Is Nothing AndAlso art.Count > 0 AndAlso Not art(0) Is Nothing Then
                art(0).MengeBestellen = txt_Menge.Text
                ' Panel fields are copied only while the panel is shown; Vormerken is copied in
                ' every case.
                If cmd_Bestelldaten.Tag = BestelldatenSichtbar.eingeblendet Then
                    art(0).Bestellkennzeichen = txt_Bestellzeichen.Text
                    art(0).Abholername = txt_Kunde.Text
                    art(0).Abteilungskennzeichen = txt_Abteilungskennzeichen.Text
                    art(0).Notiz = txt_Notiz.Text
                    art(0).BestelldatenEingetragen = True
                    art(0).LagerBestellung = check_Lagerbestellung.Checked
                    art(0).Verlagsbestellung = check_Verlagsbest.Checked
                    art(0).KundenID = txt_KundenID.Text
                End If
                art(0).Vormerken = Me.check_Vormerken.Checked
                ' The stack keeps a Clone of the article, paired with the status text, the info
                ' icon, the source and the Meldenummer that the grid row will show.
                listArtikel.Add(New clsStapelArtikel(art(0).Clone, ISBN, strWurdeGeladenText & DB, My.Resources.info,
                                                     zugang, art(0).Meldenummer))
                ' Eintragen is run through the delegate's own Invoke, on whichever thread download
                ' is running.
                DEL_art_eintragen.Invoke(ISBN, strWurdeGeladenText & DB, art(0).Meldenummer, My.Resources.info)
            Else
                ' A not-found entry carries no article. Its Loeschen icon makes ShowRowCount count
                ' it as not found and lets a click on the icon remove the row.
                listArtikel.Add(New clsStapelArtikel(ISBN, strNichtGefundenText, My.Resources.Loeschen))
                DEL_art_eintragen.Invoke(ISBN, strNichtGefundenText & DB, "", My.Resources.Loeschen)
            End If

            ' Saving after every lookup means the file reflects each finished row even if later
            ' lookups are still running.
            DatenSpeichern()
            ' Only for asynchronous lookups, and only when this was the last pending row.
            ' Me.Invoke runs loadList on the form's thread, and loadList rebuilds every grid row
            ' from the saved entries. Any error is ignored.
            If isAllesVerarbeitet And blnMitListLOad = True Then
                Try
                    Dim DEL_List_Load As DEL_LoadList
                    DEL_List_Load = New DEL_LoadList(AddressOf loadList)
                    Me.Invoke(DEL_List_Load)
                Catch ex As Exception

                End Try

            End If

        End If

    End Sub

    ''' <summary>
    ''' Fills the first row with this ISBN whose status still shows neither marker. If the same ISBN
    ''' was entered twice and both rows are pending, the first call fills row 0 and the second fills
    ''' the next matching row.
    ''' </summary>
    Private Sub Eintragen(ISBN As String, StatusText As String, Meldenummer As String, ByRef img As Image)

        For i = 0 To grdArtikel.Rows.Count - 1
            If grdArtikel.Rows(i).Cells("ISBN").Value = ISBN Then
                If Not grdArtikel.Rows(i).Cells("Status").Value.ToString.Contains(strNichtGefundenText) And Not grdArtikel.Rows(i).Cells("Status").Value.ToString.Contains(strWurdeGeladenText) Then

                    grdArtikel.Rows(i).Cells("Status").Value = StatusText
                    grdArtikel.Rows(i).Cells("Meldenummer").Value = Meldenummer
                    grdArtikel.Rows(i).Cells("Info").Value = img
                    Exit For
                End If

            End If
        Next


    End Sub

    ''' <summary>
    ''' initDB fills the source list and restores the saved stack. The form starts at a fixed height
    ''' with the order panel collapsed to 22 pixels and its fields out of the tab order, and
    ''' werteGeladen then enables CellValueChanged.
    ''' </summary>
    Private Sub ISBNStapel_Load(sender As Object, e As EventArgs) Handles Me.Load
        initDB()
        Me.Height = 487
        Me.grp_Bestelldaten.Height = 22
        Me.setTabstopActivity(False)
        werteGeladen = True
    End Sub

    ''' <summary>
    ''' The offered sources follow which source buttons are visible on mainform; direct entry is
    ''' added only when FTPSendenAktiv is set. Setting SelectedIndex to 0 raises
    ''' SelectedIndexChanged, which adjusts focus and checkbox visibility for the first source.
    ''' </summary>
    Private Sub initDB()
        If mainform.cmd_KOE.Visible Then cmb_Datenbank.Items.Add(SuchArt.DB_KOE)
        If mainform.cmd_Bratavan.Visible Then cmb_Datenbank.Items.Add(SuchArt.DB_Bratavan)
        If mainform.cmd_KNV.Visible Then cmb_Datenbank.Items.Add(SuchArt.DB_KNV)
        If mainform.cmd_Umbreit.Visible Then cmb_Datenbank.Items.Add(SuchArt.DB_UMBREIT)
        If mainform.cmd_VLB.Visible Then cmb_Datenbank.Items.Add(SuchArt.DB_VLB)
        If ObjectHandler.Grunddaten.IBUZugang.FTPSendenAktiv Then
            cmb_Datenbank.Items.Add("IBU Direkteingabe")
        End If
        cmb_Datenbank.SelectedIndex = 0
        txtISBN.Focus()
        txtISBN.Select()
        ' Restores the stack written by DatenSpeichern on earlier use.
        loadList(False)
    End Sub

    ''' <summary>
    ''' Does nothing when the save file is missing. Otherwise it replaces listArtikel with the file
    ''' content, or with an empty list if deserializing yields Nothing, and rebuilds the grid row by
    ''' row in list order. The two flags keep the row events from removing list entries or saving
    ''' during the rebuild.
    ''' </summary>
    Private Sub loadList(vorherSpeichern As Boolean)

        If IO.File.Exists(ObjectHandler.Grunddaten.Allgemein.SpeicherpfadISBNStapel) Then

            listArtikel = objxml.SoapDeserialize(ObjectHandler.Grunddaten.Allgemein.SpeicherpfadISBNStapel, listArtikel.GetType())
            If listArtikel Is Nothing Then listArtikel = New List(Of clsStapelArtikel)
            blnDontKillOnReload = True
            grdArtikel.Rows.Clear()
            blnDontKillOnReload = False
            blnIsInitialising = True
            For i = 0 To listArtikel.Count - 1
                grdArtikel.Rows.Add(listArtikel(i).ISBN, listArtikel(i).Status, listArtikel(i).Meldenummer, listArtikel(i).img)
            Next
            blnIsInitialising = False
            ShowRowCount()

        End If

    End Sub


    ''' <summary>
    ''' Runs only when no lookup is pending. Articles are handed to the cart, their order data are
    ''' cleared, the temporary articles are saved, and the main form's cart view is refreshed.
    ''' </summary>
    Private Sub cmd_InWarenkorb_Click(sender As System.Object, e As System.EventArgs) Handles cmd_InWarenkorb.Click
        If checkAllesVerarbeitet() Then
            Dim objpdb As New clsXML
            If ObjectHandler.Grunddaten.SettingsOrder.ActivateOrders And ObjectHandler.Grunddaten.SettingsOrder.UseGalrivikBestellprogramm Then
                ArtikelInWarenkorbBestelldatenVerschieden()

            Else
                ArtikelInWarenkorbBestelldatenVerschieden()

            End If
            BestelldatenZuruecksetzen()
            objpdb.tempArtikelSpeichern(False)

            mainform.RefreshWarenkorb(True, -1L)
            objUtil.showMessageOK("Die Artikel wurden in den Warenkorb übertragen", "Artikel übertragen")
        End If
    End Sub

    ''' <summary>
    ''' Shows the abort message when lookups are still pending, so callers only need to test the
    ''' result.
    ''' </summary>
    Private Function checkAllesVerarbeitet() As Boolean
        If Not isAllesVerarbeitet Then
            objUtil.showMessageOK("Es wurden noch nicht alle Titel geladen. Aktion wird abgebrochen", "Fehler")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Blanks the order fields on every stored article that exists and saves the stack once per
    ''' entry.
    ''' </summary>
    Private Sub BestelldatenZuruecksetzen()
        For i = 0 To listArtikel.Count - 1

            If Not listArtikel(i).artikel Is Nothing Then

                listArtikel(i).artikel.Notiz = ""
                listArtikel(i).artikel.Abteilungskennzeichen = ""
                listArtikel(i).artikel.Bestellkennzeichen = ""
                listArtikel(i).artikel.Abholername = ""
                listArtikel(i).artikel.BestelldatenEingetragen = False

            End If
            DatenSpeichern()
        Next
    End Sub
    ''' <summary>
    ''' The first article with an ISBN or EAN opens the order-data dialog. If the dialog is
    ''' confirmed, that article becomes the template whose customer, marks and note are copied to
    ''' every later article. If it is declined, the next article opens the dialog again.
    ''' </summary>
    Private Sub ArtikelInWarenkorbBestelldatenGleich()
        Dim baseArt As clsBaseArtikel = Nothing
        For i = 0 To listArtikel.Count - 1
            If listArtikel(i).artikel.ISBN <> "" Or listArtikel(i).artikel.EAN <> "" Then
                If baseArt Is Nothing Then
                    If ArtikelHandler.showFormbestelldaten(listArtikel(i).artikel, True, listArtikel.Count) Then
                        baseArt = listArtikel(i).artikel
                        ArtikelHandler.Warenkorb.Add(listArtikel(i).artikel.Clone())
                        ' Cells(3) is the icon column. Switching it to Loeschen marks the row as
                        ' moved, so a left click on the icon now removes the row instead of
                        ' opening details.
                        grdArtikel.Rows(i).Cells(3).Value = My.Resources.Loeschen
                        listArtikel(i).img = My.Resources.Loeschen
                    End If


                Else
                    listArtikel(i).artikel.Abholername = baseArt.Abholername
                    listArtikel(i).artikel.Bestellkennzeichen = baseArt.Bestellkennzeichen
                    listArtikel(i).artikel.Abteilungskennzeichen = baseArt.Abteilungskennzeichen
                    listArtikel(i).artikel.Notiz = baseArt.Notiz

                    ArtikelHandler.Warenkorb.Add(listArtikel(i).artikel.Clone())
                    listArtikel(i).img = My.Resources.Loeschen
                    grdArtikel.Rows(i).Cells(3).Value = My.Resources.Loeschen
                    listArtikel(i).img = My.Resources.Loeschen
                End If
            End If
        Next
        objxml.tempArtikelSpeichern(False)
        DatenSpeichern()
    End Sub

    ''' <summary>
    ''' Each article with an ISBN or EAN is added with its own quantity. Only rows whose add
    ''' succeeds get the Loeschen icon, and the stack is saved once at the end.
    ''' </summary>
    Private Sub ArtikelInWarenkorbBestelldatenVerschieden()

        For i = 0 To listArtikel.Count - 1

            If listArtikel(i).artikel.ISBN <> "" Or listArtikel(i).artikel.EAN <> "" Then
                If ArtikelHandler.addWarenkorbArtikel(listArtikel(i).artikel, listArtikel(i).artikel.MengeBestellen) Then

                    grdArtikel.Rows(i).Cells(3).Value = My.Resources.Loeschen
                    listArtikel(i).img = My.Resources.Loeschen
                End If
            End If

        Next
        DatenSpeichern()

    End Sub

    ''' <summary>
    ''' Stops at the first article the note list rejects. Later rows keep their icon, and the
    ''' refresh, save and confirmation are skipped. Rows without a number still get the Loeschen
    ''' icon.
    ''' </summary>
    Private Sub cmd_InNotizzettel_Click(sender As System.Object, e As System.EventArgs) Handles cmd_InNotizzettel.Click
        If checkAllesVerarbeitet() Then
            For i = 0 To listArtikel.Count - 1
                If listArtikel(i).artikel.ISBN <> "" Or listArtikel(i).artikel.EAN <> "" Then
                    If Not ArtikelHandler.addNotizzettelArtikel(listArtikel(i).artikel, listArtikel(i).artikel.MengeBestellen) Then Exit Sub
                End If
                grdArtikel.Rows(i).Cells(3).Value = My.Resources.Loeschen
                listArtikel(i).img = My.Resources.Loeschen
            Next
            mainform.RefreshNotizzettel(True, -1L)
            DatenSpeichern()
            objxml.tempArtikelSpeichern(False)

            objUtil.showMessageOK("Alle Artikel wurden in den Notizzettel übertragen", "Artikel übertragen")
        End If

    End Sub

    ''' <summary>
    ''' Selects the row and pumps messages first, so the selection is in place before the click is
    ''' handled and before checkBestaende reads SelectedRows.
    ''' </summary>
    Private Sub grdArtikel_CellMouseDown(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdArtikel.CellMouseDown
        If e.RowIndex >= 0 Then

            grdArtikel.Rows(e.RowIndex).Selected = True
            Application.DoEvents()
            If e.Button = Windows.Forms.MouseButtons.Left Then
                If e.ColumnIndex = 3 Then

                    ' The icon kind is recognised by comparing image sizes with the resources. If
                    ' the two resources had the same size, every icon would take the first branch.
                    ' Removing a row fires RowsRemoved, which drops the list entry and saves.
                    If grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.size.Equals(My.Resources.info.Size) Then
                        Dim detail As ArtikelDetailNeu = New ArtikelDetailNeu(listArtikel(e.RowIndex).artikel, New clsString, New clsUtils, mainform)
                        detail.Einblenden()
                    ElseIf grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.size.Equals(My.Resources.Loeschen.Size) Then
                        grdArtikel.Rows.RemoveAt(e.RowIndex)
                    End If

                End If
            ElseIf e.Button = Windows.Forms.MouseButtons.Right Then

                If e.RowIndex >= 0 Then
                    Try
                        ' The stock-query menu is offered only for rows whose status does not
                        ' contain "nicht gefunden"; errors while reading the status are ignored.
                        If Not grdArtikel.Rows(e.RowIndex).Cells("Status").Value.ToString.Contains("nicht gefunden") Then
                            Dim Menu As New Quatero.Basis.Forms.PopUp(Me)
                            Menu.AddItem("Bestandsabfrage starten", AddressOf checkBestaende)
                            Menu.Show()
                        End If
                    Catch ex As Exception

                    End Try
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uses the first selected row, which CellMouseDown selected just before opening the menu.
    ''' </summary>
    Private Sub checkBestaende()
        objUtil.ShowArtikelBestaende(listArtikel(grdArtikel.SelectedRows(0).Index).artikel, ObjectHandler.MainForm)
    End Sub

    Private Sub grdArtikel_RowsRemoved(sender As Object, e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles grdArtikel.RowsRemoved
        If Not blnDontKillOnReload AndAlso Not Disposing Then
            ' Removes by index only, assuming one row per event. It is skipped while loadList
            ' clears the grid, and while the window is disposed (Mono's grid removes its rows
            ' then, which would empty the saved stack).
            listArtikel.RemoveAt(e.RowIndex)
            ShowRowCount()
            SetInfo("Eintrag wurde entfernt.")
            DatenSpeichern()
        End If
    End Sub

    ''' <summary>
    ''' Outside loadList, each added row triggers a recount and a save. ArtikelEintragen adds its
    ''' row before download appends the list entry, so this save happens before that entry exists
    ''' and download saves again afterwards.
    ''' </summary>
    Private Sub grdArtikel_RowsAdded(sender As Object, e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles grdArtikel.RowsAdded
        If Not blnIsInitialising Then
            ShowRowCount()
            DatenSpeichern()
        End If
    End Sub

    Private Sub SetInfo(Info As String)
        lbl_Info.Text = Info

    End Sub

    ''' <summary>
    ''' Counts rows by the size of their icon in column 3: the info size counts as found, the
    ''' Loeschen size as not found, and anything else counts as neither. A row whose cell cannot be
    ''' read is skipped by the empty Catch. It also runs on every grid repaint, so the labels follow
    ''' changes without explicit calls.
    ''' </summary>
    Private Sub ShowRowCount()

        Dim intGefunden As Integer
        Dim intNichtGefunden As Integer = 0
        intGefunden = 0
        For i As Integer = 0 To grdArtikel.Rows.Count - 1
            Try
                If grdArtikel.Rows(i).Cells(3).Value.size.Equals(My.Resources.info.Size) Then
                    intGefunden += 1

                ElseIf grdArtikel.Rows(i).Cells(3).Value.size.Equals(My.Resources.Loeschen.Size) Then
                    intNichtGefunden += 1

                End If
            Catch ex As Exception
            End Try
        Next
        Try
            lbl_RowCountGefunden.Text = intGefunden
            lbl_RowCountNichtGefunden.Text = intNichtGefunden

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Enter in the ISBN box works like the add button, which lets a scanner that sends Enter fill
    ''' the stack.
    ''' </summary>
    Private Sub txtISBN_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtISBN.KeyUp
        If e.KeyCode = Keys.Return Then
            ArtikelEintragen()
        End If
    End Sub

    Private Sub grdArtikel_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles grdArtikel.Paint
        ShowRowCount()
    End Sub

    ''' <summary>
    ''' Empties both the grid and the list and saves, so the file then holds an empty stack.
    ''' </summary>
    Private Sub cmd_StapelLoeschen_Click(sender As System.Object, e As System.EventArgs) Handles cmd_StapelLoeschen.Click
        grdArtikel.Rows.Clear()
        listArtikel.Clear()
        DatenSpeichern()


    End Sub

    ''' <summary>
    ''' Writes the whole list over the save file, but only when its folder exists. Otherwise it
    ''' shows an error message, and because saving happens after most changes, that message can
    ''' appear repeatedly.
    ''' </summary>
    Private Sub DatenSpeichern()
        If IO.Directory.Exists(IO.Path.GetDirectoryName(ObjectHandler.Grunddaten.Allgemein.SpeicherpfadISBNStapel)) Then
            objxml.SoapSerialize(listArtikel, ObjectHandler.Grunddaten.Allgemein.SpeicherpfadISBNStapel, False)
        Else
            objUtil.showMessageOK("Beim Speichern des ISBN Stapels ist ein Fehler aufgetreten. Der Pfad ist nicht zugreifbar. Bitte kontrollieren Sie die Einstellungen", "Fehler beim Speichern")
        End If

    End Sub

    ''' <summary>
    ''' The button's Tag holds the panel state and decides which way to animate. Focus goes to the
    ''' quantity box whichever way it goes.
    ''' </summary>
    Private Sub cmd_Bestelldaten_Click(sender As System.Object, e As System.EventArgs) Handles cmd_Bestelldaten.Click

        If Not blnBeimBlenden Then

            If cmd_Bestelldaten.Tag = BestelldatenSichtbar.ausgeblendet Then
                bestelldatenEinblenden()
            ElseIf cmd_Bestelldaten.Tag = BestelldatenSichtbar.eingeblendet Then
                bestelldatenAusblenden()
            End If
        End If
        txt_Menge.Focus()

    End Sub

    ''' <summary>
    ''' Grows the form and the panel by one pixel per step, 121 steps for i = 0 to 120. DoEvents
    ''' paints each step. Afterwards Vormerken is pre-checked if configured and the panel fields
    ''' join the tab order.
    ''' </summary>
    Private Sub bestelldatenEinblenden()
        Me.blnBeimBlenden = True


        cmd_Bestelldaten.Tag = BestelldatenSichtbar.eingeblendet
        cmd_Bestelldaten.Image = My.Resources.minus
        Dim ausgangshoehe As Integer = Height
        For i = 0 To 120
            Me.Height += 1
            grp_Bestelldaten.Height += 1
            Application.DoEvents()
        Next

        Me.Refresh()
        If ObjectHandler.Grunddaten.SettingsOrder.ImmerVormerken Then Me.check_Vormerken.Checked = True
        Me.blnBeimBlenden = False
        setTabstopActivity(True)
    End Sub
    ''' <summary>
    ''' Keeps the panel's text boxes out of the tab order while the panel is collapsed, so Tab
    ''' cannot land on hidden fields.
    ''' </summary>
    Private Sub setTabstopActivity(value As Boolean)
        Me.txt_Menge.TabStop = value
        Me.txt_Bestellzeichen.TabStop = value
        Me.txt_Abteilungskennzeichen.TabStop = value
        Me.txt_Notiz.TabStop = value
        Me.txt_Kunde.TabStop = value
    End Sub
    ''' <summary>
    ''' Shrinks by the same 121 pixels that bestelldatenEinblenden added, then resets the panel
    ''' fields so no order data is applied to later entries.
    ''' </summary>
    Private Sub bestelldatenAusblenden()
        blnBeimBlenden = True


        cmd_Bestelldaten.Tag = BestelldatenSichtbar.ausgeblendet
        cmd_Bestelldaten.Image = My.Resources.plus
        For i = 120 To 0 Step -1
            Me.Height -= 1
            grp_Bestelldaten.Height -= 1
            Application.DoEvents()
        Next

        Me.Refresh()
        BestelldatenLoeschen()
        Me.blnBeimBlenden = False
        Me.setTabstopActivity(False)
    End Sub

    ''' <summary>
    ''' Restores the defaults: quantity "1", empty texts and cleared flags. Vormerken stays checked
    ''' when ImmerVormerken is set.
    ''' </summary>
    Private Sub BestelldatenLoeschen()
        Me.txt_Menge.Text = "1"
        Me.txt_Abteilungskennzeichen.Text = ""
        Me.txt_Bestellzeichen.Text = ""
        Me.txt_Kunde.Text = ""
        Me.txt_Notiz.Text = ""
        If Not ObjectHandler.Grunddaten.SettingsOrder.ImmerVormerken Then Me.check_Vormerken.Checked = False
        Me.check_Verlagsbest.Checked = False
        Me.check_Lagerbestellung.Checked = False

    End Sub

    ''' <summary>
    ''' Any text IsNumeric rejects, including an emptied box, shows a message and is undone. Decimal
    ''' separators are stripped instead, so "1,5" becomes "15" with the caret at the end.
    ''' </summary>
    Private Sub txt_Menge_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_Menge.TextChanged
        If IsNumeric(CType(sender, TextBox).Text) = False Then
            objUtil.showMessageOK("Es wurde ein falsches Zeichen eingetragen", "Fehler")
            CType(sender, TextBox).Undo()
        ElseIf Me.txt_Menge.Text.Contains(",") Or Me.txt_Menge.Text.Contains(".") Then
            Me.txt_Menge.Text = Me.txt_Menge.Text.ToString.Replace(",", "").Replace(".", "")
            Me.txt_Menge.SelectionStart = Me.txt_Menge.Text.Length
        End If
    End Sub

    ''' <summary>
    ''' An empty or "0" quantity becomes "1" when the box loses focus.
    ''' </summary>
    Private Sub txt_Menge_Leave(sender As Object, e As System.EventArgs) Handles txt_Menge.Leave
        If txt_Menge.Text = "" Or txt_Menge.Text = "0" Then
            txt_Menge.Text = "1"
        End If
    End Sub

    ''' <summary>
    ''' Enter in any of these panel boxes returns focus to the ISBN box for the next entry.
    ''' </summary>
    Private Sub txt_Menge_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txt_Kunde.KeyUp, txt_Menge.KeyUp, txt_Notiz.KeyUp, txt_Bestellzeichen.KeyUp
        If e.KeyCode = Keys.Return Then
            txtISBN.Focus()
        ElseIf e.KeyCode = Keys.Tab And CType(sender, TextBox).Name = txt_Abteilungskennzeichen.Name Then
            txtISBN.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Handles KeyDown, so Tab is caught before the default focus move; Return or Tab jumps to the
    ''' ISBN box with the caret at its end.
    ''' </summary>
    Private Sub txt_Abteilungskennzeichen_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txt_Abteilungskennzeichen.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            txtISBN.Focus()
            txtISBN.SelectionStart = txtISBN.Text.Length
        End If
    End Sub

    ''' <summary>
    ''' Hovering over a non-empty Meldenummer cell (column 2) sets its tooltip from
    ''' ObjectHandler.Meldenummern, chosen by the source that found the article and keyed by the
    ''' code in the cell. Lookup errors are ignored.
    ''' </summary>
    Private Sub grdArtikel_CellMouseEnter(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdArtikel.CellMouseEnter
        If e.RowIndex >= 0 Then
            If e.ColumnIndex = 2 Then
                Try
                    If grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value <> "" Then
                        Try
                            Select Case listArtikel(e.RowIndex).GefundenBei


                                Case RegisterDB.KNV
                                    grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = ObjectHandler.Meldenummern.KNV(grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                                Case RegisterDB.KOE
                                    grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = ObjectHandler.Meldenummern.KOE(grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)

                                Case RegisterDB.Umbreit
                                    grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = ObjectHandler.Meldenummern.Umbreit(grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                                Case RegisterDB.Bratavan


                                    If listArtikel(e.RowIndex).artikel.MeldeText = "" Then
                                        grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = ObjectHandler.Meldenummern.Bratavan(grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                                    Else
                                        grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = listArtikel(e.RowIndex).artikel.MeldeText
                                    End If


                                    grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = listArtikel(e.RowIndex).artikel.MeldeText


                            End Select
                        Catch ex As Exception

                        End Try
                    End If
                Catch ex As Exception

                End Try

            End If
        End If
    End Sub

    ''' <summary>
    ''' After a source change, focus returns to the box the next input goes to, and the order
    ''' checkboxes are adjusted for the new source.
    ''' </summary>
    Private Sub cmb_Datenbank_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmb_Datenbank.SelectedIndexChanged
        If cmd_Bestelldaten.Tag = BestelldatenSichtbar.eingeblendet Then
            txt_Menge.Focus()
            txt_Menge.SelectionStart = txt_Menge.Text.Length
        Else
            txtISBN.Focus()
            txtISBN.SelectionStart = txtISBN.Text.Length
        End If
        check_LagerBestellungVisible()


    End Sub

    ''' <summary>
    ''' Remembers the value before editing for CellValueChanged; "FAIL" marks a value that could not
    ''' be read.
    ''' </summary>
    Private Sub grdArtikel_CellBeginEdit(sender As System.Object, e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles grdArtikel.CellBeginEdit

        Try
            strTMPISBN = grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
        Catch ex As Exception
            strTMPISBN = "FAIL"
        End Try

    End Sub

    Private Sub cmd_TextDatei_Click(sender As Object, e As EventArgs) Handles cmd_TextDatei.Click

        Select Case objUtil.showMessageYesNo("Textimport (nur ISBN) oder CSV-Import (ISBN, Menge, ...) ?", "Welcher Importtyp", "Textimport starten", "CSV-Import starten", MessageBoxStyle.Standard)
            Case Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanYes
                importTXT()

            Case Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanNo
                importCSV()

        End Select
    End Sub

    Private Sub importTXT()
        Dim strdatei As String = ""
        Dim strisbn As String = ""
        OpenFileDialog1.ShowDialog()
        If OpenFileDialog1.FileName <> "" Then
            If IO.File.Exists(OpenFileDialog1.FileName) Then
                Try
                    strdatei = objUtil.FileToString(OpenFileDialog1.FileName)
                    If Trim(strdatei) <> "" Then
                        Dim ary() As String = strdatei.Split(vbCr)
                        For i = 0 To ary.Count - 1
                            Try
                                strisbn = ary(i).Replace("-", "").Replace(vbCr, "").Replace(vbCrLf, "").Replace(vbLf, "")
                                Me.txtISBN.Text = strisbn
                                ArtikelEintragen()
                                If i Mod 10 = 0 Then
                                    Dim f As Integer = 0
                                    Do While f <= 1000

                                        If f Mod 1000 = 0 Then
                                            If isAllesVerarbeitet Then
                                                f = 1001
                                            Else
                                                f = 1
                                            End If
                                        End If
                                        f += 1
                                        Application.DoEvents()
                                    Loop
                                End If
                                strisbn = ""
                            Catch ex As Exception
                                strisbn = ""
                            End Try

                        Next
                    End If
                Catch ex As Exception

                End Try

            End If

        End If
        ' Resetting FileName means a cancelled dialog next time leaves it empty, so no file is
        ' read.
        OpenFileDialog1.FileName = ""
    End Sub

    ''' <summary>
    ''' Each CSV row supplies column 0 as the ISBN, column 1 as the quantity and column 2 as the
    ''' customer. Rows with a non-numeric quantity are collected and reported at the end instead of
    ''' being entered. The three boxes are reset after every row so values do not carry over.
    ''' </summary>
    Private Sub importCSV()
        Dim csv As New ImportCSV(objUtil, "")
        csv.ShowDialog()
        Dim lstimport As List(Of List(Of String)) = csv.Result
        Dim lstFehler As New List(Of String)
        If Not lstimport Is Nothing Then
            For i = 0 To lstimport.Count - 1

                If Not lstimport(i) Is Nothing Then
                    If IsNumeric(lstimport(i)(1)) Then
                        Me.txtISBN.Text = lstimport(i)(0).Replace("-", "").Replace(vbCr, "").Replace(vbCrLf, "").Replace(vbLf, "")
                        Me.txt_Menge.Text = lstimport(i)(1)
                        Me.txt_Kunde.Text = lstimport(i)(2)
                        ArtikelEintragen()
                    Else
                        lstFehler.Add(lstimport(i)(0).Replace("-", "").Replace(vbCr, "").Replace(vbCrLf, "").Replace(vbLf, ""))
                    End If
                    Me.txtISBN.Text = ""
                    Me.txt_Menge.Text = "1"
                    Me.txt_Kunde.Text = ""

                End If


            Next
        End If
        If lstFehler.Count > 0 Then
            Dim strerr As String = "Folgende Titel konnten aufgrund falsche Mengenangaben nicht übernommen werden:"
            For i = 0 To lstFehler.Count - 1
                strerr &= vbCrLf & "- " & lstFehler(i)
            Next
            MsgBox(strerr)
        End If

    End Sub

    ''' <summary>
    ''' Escape closes the form, and FormClosing saves the stack.
    ''' </summary>
    Private Sub ISBNStapel_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    ''' <summary>
    ''' Ctrl+C copies the current row's trimmed ISBN to the clipboard; an empty ISBN or a read error
    ''' leaves the clipboard unchanged.
    ''' </summary>
    Private Sub grdArtikel_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles grdArtikel.KeyUp
        If e.KeyCode = Keys.C And e.Modifiers = Keys.Control Then
            Try
                Dim ISBN As String = Trim(grdArtikel.CurrentRow.Cells("ISBN").Value.ToString)
                If ISBN <> "" Then
                    Clipboard.SetText(ISBN)
                End If
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' The stock-order checkbox is shown only when the selected source has a VerkehrsnummerLager
    ''' configured; otherwise it is hidden and unchecked. The publisher-order checkbox is hidden
    ''' first and re-shown only for the cases that enable it. Sources without a case keep their
    ''' previous stock-checkbox visibility. This match compares names with case, unlike the UCase
    ''' matches elsewhere.
    ''' </summary>
    Private Sub check_LagerBestellungVisible()
        check_Vormerken.Visible = True
        Me.check_Verlagsbest.Visible = False
        Select Case cmb_Datenbank.SelectedItem.ToString
            Case SuchArt.DB_KOE
                If ObjectHandler.Grunddaten.KOEZugang.propVerkehrsnummerLager <> "" Then
                    check_Lagerbestellung.Visible = True
                Else
                    check_Lagerbestellung.Visible = False
                    check_Lagerbestellung.Checked = False
                End If
            Case SuchArt.DB_KNV
                If ObjectHandler.Grunddaten.KNVZugang.propVerkehrsnummerLager <> "" Then
                    check_Lagerbestellung.Visible = True
                    If ObjectHandler.Grunddaten.KNVZugang.VKN_KNV_Bestellanstalt <> "" Then
                        Me.check_Verlagsbest.Visible = True
                    End If
                Else
                    check_Lagerbestellung.Visible = False
                    check_Lagerbestellung.Checked = False
                End If
            Case SuchArt.DB_Bratavan
                check_Verlagsbest.Visible = True
                If ObjectHandler.Grunddaten.BratavanZugang.propVerkehrsnummerLager <> "" Then
                    check_Lagerbestellung.Visible = True
                Else
                    check_Lagerbestellung.Visible = False
                    check_Lagerbestellung.Checked = False
                End If
            Case SuchArt.DB_UMBREIT
                If ObjectHandler.Grunddaten.UmbreitZugang.propVerkehrsnummerLager <> "" Then
                    check_Lagerbestellung.Visible = True
                Else
                    check_Lagerbestellung.Visible = False
                    check_Lagerbestellung.Checked = False
                End If
            Case "IBU Direkteingabe"
                check_Lagerbestellung.Visible = False
                check_Lagerbestellung.Checked = False
                check_Vormerken.Visible = False
                check_Vormerken.Checked = False

        End Select
    End Sub
    ''' <summary>
    ''' Shows the form modally with the extra button, so the caller waits until it is closed. The
    ''' hint text quotes ButtonText even when it is left empty and the button keeps its old caption.
    ''' </summary>
    Public Sub loadList(ByVal lst As List(Of clsBaseArtikel), Optional ByVal ButtonText As String = "")

        If ButtonText <> "" Then
            cmd_SaveFromList.Text = ButtonText
        End If
        cmd_SaveFromList.Visible = True
        lstTempArtikel = lst
        objUtil.showPushInfo("Bitte bei Bedarf einheitliche Kundendaten eintragen und auf den Knopf '" & ButtonText & "' klicken, damit die Eintragungen übernommen werden.", 10)
        Me.ShowDialog()
    End Sub

    ''' <summary>
    ''' For each handed-over article, its EAN is used if set, otherwise its ISBN, and it is entered
    ''' like a typed number so the current panel data apply. Articles with neither are counted and
    ''' reported, and the button is hidden afterwards.
    ''' </summary>
    Private Sub cmd_SaveFromList_Click(sender As Object, e As EventArgs) Handles cmd_SaveFromList.Click
        If lstTempArtikel Is Nothing Then Exit Sub
        Dim notGefunden As Integer = 0
        For i = 0 To lstTempArtikel.Count - 1
            If Trim(lstTempArtikel(i).EAN) <> "" Then
                txtISBN.Text = Trim(lstTempArtikel(i).EAN)
                Me.ArtikelEintragen()
            ElseIf Trim(lstTempArtikel(i).ISBN) <> "" Then
                txtISBN.Text = Trim(lstTempArtikel(i).ISBN)
                Me.ArtikelEintragen()
            Else
                notGefunden += 1
            End If
        Next
        If notGefunden > 0 Then
            objUtil.showMessageOK(notGefunden.ToString & " Artikel konnten aufgrund fehlender ISBN/EAN nicht übertragen werden.", "Keine Nummer vorhanden")
        End If

        cmd_SaveFromList.Visible = False
    End Sub

    ''' <summary>
    ''' For the source that getBestellenBeiEnum maps to Könemann, the customer name is mirrored into
    ''' the order mark while the mark is empty or contained in the name. For example, mark "Ab" with
    ''' name "Abc" gives mark "Abc". The lock keeps the mark's own handler from copying it back.
    ''' </summary>
    Private Sub txt_Kundenname_TextChanged(sender As Object, e As EventArgs) Handles txt_Kunde.TextChanged

        If getBestellenBeiEnum(cmb_Datenbank.SelectedItem.ToString) = BestellenBeiBarsortiment.Könemann Or getBestellenBeiEnum(cmb_Datenbank.SelectedItem.ToString) = BestellenBeiBarsortiment.Könemann_Verlag Then
            If blnLockKOEBestellzeichen = False Then
                If txt_Bestellzeichen.Text = "" Or txt_Kunde.Text.Contains(txt_Bestellzeichen.Text) Then
                    blnLockKOEBestellzeichen = True
                    txt_Bestellzeichen.Text = txt_Kunde.Text

                    blnLockKOEBestellzeichen = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the customer handler in the other direction: the customer box follows the order
    ''' mark while it is empty or contained in the mark.
    ''' </summary>
    Private Sub txt_Bestellzeichen_TextChanged(sender As Object, e As EventArgs) Handles txt_Bestellzeichen.TextChanged

        If getBestellenBeiEnum(cmb_Datenbank.SelectedItem.ToString) = BestellenBeiBarsortiment.Könemann Or getBestellenBeiEnum(cmb_Datenbank.SelectedItem.ToString) = BestellenBeiBarsortiment.Könemann_Verlag Then
            If blnLockKOEBestellzeichen = False Then
                If txt_Kunde.Text = "" Or txt_Bestellzeichen.Text.Contains(txt_Kunde.Text) Then
                    blnLockKOEBestellzeichen = True
                    txt_Kunde.Text = txt_Bestellzeichen.Text
                    blnLockKOEBestellzeichen = False
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Maps a source name case-insensitively to its BestellenBei value; any other name, including
    ''' direct entry, yields -1.
    ''' </summary>
    Private Function getBestellenBeiEnum(ByVal name As String) As BestellenBeiBarsortiment
        Select Case UCase(name)
            Case UCase(SuchArt.DB_KOE)
                Return BestellenBeiBarsortiment.Könemann
            Case UCase(SuchArt.DB_KNV)
                Return BestellenBeiBarsortiment.KNV
            Case UCase(SuchArt.DB_Bratavan)
                Return BestellenBeiBarsortiment.Bratavan
            Case UCase(SuchArt.DB_UMBREIT)
                Return BestellenBeiBarsortiment.Umbreit
            Case Else
                Return CType(-1, BestellenBeiBarsortiment)
        End Select
    End Function

    ''' <summary>
    ''' Exports clones of all articles with an ISBN or EAN once no lookup is pending.
    ''' </summary>
    Private Sub cmd_InWWS_Click(sender As Object, e As EventArgs) Handles cmd_InWWS.Click
        If checkAllesVerarbeitet() Then


            Dim exp As New clsExport
            exp.ExportListArtikel(getListBaseArtikel)
            objUtil.showPushInfo("Alle Artikel wurden in die Warenwirtschaft übertragen.", 5)

        End If
    End Sub
    ''' <summary>
    ''' WarenkorbMarkiert is set on the stored article before it is cloned, so the flag is also in
    ''' the stack that is saved later.
    ''' </summary>
    Private Function getListBaseArtikel() As List(Of clsBaseArtikel)
        Dim lst As New List(Of clsBaseArtikel)

        For i = 0 To listArtikel.Count - 1
            If Not listArtikel(i).artikel Is Nothing Then
                If listArtikel(i).artikel.ISBN <> "" Or listArtikel(i).artikel.EAN <> "" Then
                    listArtikel(i).artikel.WarenkorbMarkiert = True
                    lst.Add(listArtikel(i).artikel.Clone)
                End If
            End If
        Next
        Return lst
    End Function

    ''' <summary>
    ''' Errors while saving are swallowed so the form still closes.
    ''' </summary>
    Private Sub ISBNStapel_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            DatenSpeichern()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The boxes are filled from the search result even when DatenVorhanden is false; only
    ''' objKundenAdresse depends on it. txt_Kunde is set before txt_Bestellzeichen, so the explicit
    ''' order mark below overrides whatever the mirroring handler copied. The note joins note, phone
    ''' and mobile with " | ": with no note it becomes "Telefon: x | Mobil: y".
    ''' </summary>
    Private Sub cmd_KundeSuchen_Click(sender As Object, e As EventArgs) Handles cmd_KundeSuchen.Click
        Dim objKunde As clsKundenAdresse = ObjectHandler.Extensions.Kundenverwaltung.KundeSuchen(txt_Kunde.Text, False)
        If objKunde.DatenVorhanden Then
            Me.objKundenAdresse = objKunde

        End If
        txt_Kunde.Text = objKunde.KundennummerMitPräfix
        txt_KundenID.Text = objKunde.Kundennummer


        If objKunde.Suchname = "" Then
            txt_Bestellzeichen.Text = Trim(Strings.Left(objKunde.Vorname & " " & objKunde.Nachname, txt_Bestellzeichen.MaxLength))
        Else
            txt_Bestellzeichen.Text = Strings.Left(objKunde.Suchname, txt_Bestellzeichen.MaxLength)
        End If


        Dim strnotiz As String = ""
        If objKunde.Notiz <> "" Then strnotiz = objKunde.Notiz
        If objKunde.Telefon <> "" Then
            strnotiz &= IIf(strnotiz = "", "", " | ") & "Telefon: " & objKunde.Telefon
        End If
        If objKunde.Handynummer <> "" Then
            strnotiz &= IIf(strnotiz = "", "", " | ") & "Mobil: " & objKunde.Handynummer
        End If
        txt_Notiz.Text = strnotiz
        txt_Notiz.Focus()

    End Sub

    ''' <summary>
    ''' Asks for confirmation only when a customer ID is linked, then clears the ID, name, note and
    ''' order mark.
    ''' </summary>
    Private Sub cmd_KundeWeg_Click(sender As Object, e As EventArgs) Handles cmd_KundeWeg.Click
        If txt_KundenID.Text <> "" Then
            If objUtil.showMessageYesNo("Achtung, wenn Sie die Adressverknüfung entfernen, wird der Umsatz nicht dem Kunden zugewiesen.", "Kundenverknüpfung entfernen", "Kundenverknüpfung entfernen", "Kundenverknüpfung beibehalten", MessageBoxStyle.Standard) = Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanYes Then

                txt_KundenID.Text = ""
                txt_Kunde.Text = ""
                txt_Notiz.Text = ""
                txt_Bestellzeichen.Text = ""

            End If
        End If
    End Sub

    ''' <summary>
    ''' Closes only when no lookup is pending.
    ''' </summary>
    Private Sub btn_close_Click(sender As Object, e As EventArgs)
        If isAllesVerarbeitet Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' After loading, an edited ISBN cell whose old value was readable, non-empty and different is
    ''' treated as a new entry. The row is removed, which also drops its list entry and saves, and
    ''' the new ISBN is entered as a fresh row at the bottom. Clearing the cell just removes the
    ''' row.
    ''' </summary>
    Private Sub grdArtikel_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles grdArtikel.CellValueChanged
        If werteGeladen Then
            Dim strNewISBN As String = ""
            If e.ColumnIndex = grdArtikel.Columns("ISBN").Index Then
                If grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value IsNot Nothing Then
                    strNewISBN = grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
                    If strTMPISBN = "FAIL" Or strTMPISBN = "" Then
                        Exit Sub
                    ElseIf strTMPISBN = strNewISBN Then
                        Exit Sub
                    Else
                        Application.DoEvents()
                        grdArtikel.Rows.RemoveAt(e.RowIndex)
                        If strNewISBN <> "" Then
                            txtISBN.Text = strNewISBN
                            ArtikelEintragen()
                        End If


                    End If
                End If

            End If
        End If
    End Sub


    ''' <summary>
    ''' False while any row's status contains the fetching text. It is also False if a status cannot
    ''' be read, so such a row blocks every transfer that checks it.
    ''' </summary>
    Private ReadOnly Property isAllesVerarbeitet As Boolean
        Get
            Try
                For i = 0 To grdArtikel.Rows.Count - 1
                    If grdArtikel.Rows(i).Cells("Status").Value.ToString.Contains(strWirdAbgerufenText) Then Return False
                Next
                Return True
            Catch ex As Exception
                Return False
            End Try

        End Get
    End Property


    ''' <summary>
    ''' Signatures for Eintragen, download, ShowRowCount and loadList, so they can be called through
    ''' Invoke and BeginInvoke.
    ''' </summary>
    Private Delegate Sub DEL_ArtikelEintragen(ISBN As String, Statustext As String, Meldenummer As String, ByRef img As Image)
    Private Delegate Sub DEL_ArtikelDownloader(isbn As String, db As String)
    Private Delegate Sub DEL_SetAnzahl()
    Private Delegate Sub DEL_LoadList(vorherSpeichern As Boolean)

End Class
