' Builds a batch of book orders from scanned ISBNs and hands it on to the shopping cart or the
' notepad. ArtikelEintragen adds a placeholder grid row and starts download for the chosen source.
' Download runs synchronously for Amazon and direct entry and asynchronously for the others. It
' appends the result to listArtikel, fills the matching row through Eintragen and saves the batch.
' loadList rebuilds the grid from the saved file. The transfer handlers rely on grid rows and
' listArtikel entries sharing the same index, and they refuse to run until werteGeladen is set and
' isAllesVerarbeitet reports every title loaded.
Imports System.Threading
Imports GALRIVIK.ObjectHandler

Partial Public Class ISBNStapel2
    Inherits GALRIVIK.LightForm



    Private Sub ArtikelEintragen()
        Dim verlag As String

        ' Hyphens and line breaks are stripped first, so the length checks further down count
        ' digits only, for example 13 for an EAN-style ISBN.
        txtISBN.Text = Trim(txtISBN.Text.Replace("-", "").Replace(vbNewLine, ""))

        If txtISBN.Text <> "" Then

            Dim row As System.Windows.Forms.DataGridViewRowCollection = grdArtikel.Rows
            ' The placeholder row shows strWirdAbgerufenText as its status. Eintragen later looks
            ' for this still-pending status to find the row to fill, so the status text must
            ' differ from strNichtGefundenText and strWurdeGeladenText.
            row.Add(txt_Menge.Text, txtISBN.Text, "", "", "", txt_Bestellzeichen.Text, strWirdAbgerufenText, "", check_Vormerken.CheckState, check_Lagerbestellung.CheckState, check_Verlagsbest.CheckState, My.Resources.book)

            ' The order-type checkboxes of the new row are locked while its data is being fetched;
            ' loadList decides again per source which of them stay editable.
            grdArtikel.Rows.Item(grdArtikel.Rows.Count - 1).Cells.Item("Lagerbestellung").ReadOnly = True
            grdArtikel.Rows.Item(grdArtikel.Rows.Count - 1).Cells.Item("VerlagsBestellung").ReadOnly = True
            grdArtikel.Rows.Item(grdArtikel.Rows.Count - 1).Cells.Item("Vormerken").ReadOnly = True
            grdArtikel.FirstDisplayedScrollingRowIndex = grdArtikel.Rows.Count - 1
            SetInfo("Daten werden abgerufen")


            'Einheitsverlag die Checkbox checked, also mit dem Auswahlfeld einheitsverlag und Einheitsverlag Checkbox

            If cbEinheitsverlag.Checked = True Then
                ' With the uniform-source option the Einheitsverlag combo decides the source;
                ' otherwise the database combo does. Either combo needs a selected item, which
                ' initDB sets to index 0.
                verlag = cmb_EinheitsVerlag.SelectedItem.ToString

                'Wenn es kein Einheitsverlag ist:
            Else
                verlag = cmb_Datenbank.SelectedItem.ToString

            End If

            Select Case UCase(verlag)
                ' Amazon and direct entry run on the calling thread, and blnMitListLOad is cleared
                ' so download does not reload the list afterwards. Every other source goes through
                ' BeginInvoke on a worker, and download reloads the grid once isAllesVerarbeitet
                ' holds.
                Case UCase("Amazon"), UCase("IBU Direkteingabe")
                    blnMitListLOad = False

                    If cbEinheitsverlag.Checked = False Then

                        download(txtISBN.Text, cmb_Datenbank.SelectedItem.ToString)
                        Me.Update()
                    ElseIf cbEinheitsverlag.Checked = True Then
                        download(txtISBN.Text, cmb_EinheitsVerlag.SelectedItem.ToString)
                    End If

                Case Else
                    blnMitListLOad = True
                    Dim Thread As DEL_ArtikelDownloader = AddressOf download
                    If cbEinheitsverlag.Checked = False Then

                        Thread.BeginInvoke(txtISBN.Text, cmb_Datenbank.SelectedItem.ToString, Nothing, Nothing)
                    ElseIf cbEinheitsverlag.Checked = True Then
                        Thread.BeginInvoke(txtISBN.Text, cmb_EinheitsVerlag.SelectedItem.ToString, Nothing, Nothing)
                    End If

            End Select


            ' ChangeAufrufen is false only while the three header checkboxes are updated and is
            ' set back to true afterwards. A header box stays ticked if the new entry's option is
            ' ticked or AllChecked reports the whole column ticked.
            If einheitsVerlag = False Then
                ChangeAufrufen = False
                If Not AllChecked("Vormerken") And Not check_Vormerken.Checked Then
                    cbVorm.Checked = False
                Else
                    cbVorm.Checked = True
                End If


                If Not AllChecked("Lagerbestellung") And Not check_Lagerbestellung.Checked Then
                    cbLager.Checked = False
                Else
                    cbLager.Checked = True
                End If


                If Not AllChecked("Verlagsbestellung") And Not check_Verlagsbest.Checked Then
                    cbVerl.Checked = False
                Else
                    cbVerl.Checked = True
                End If
                ChangeAufrufen = True


            End If

            ' Keeps the publisher prefix of the ISBN for the next scan. If FormatISBN returns
            ' 978-3-16-148410-0 for a 13-digit input, the field becomes 978316. A 10-digit input
            ' keeps only the first two groups. Any other length, or too few groups, clears the
            ' field.
            If check_VerlagStehenLassen.Checked = True Then
                Dim ISBNalt As String = objEAN.FormatISBN(txtISBN.Text)

                If ISBNalt.Contains("-") Then


                    Dim arrISBN As String() = Split(ISBNalt, "-")
                    Try
                        If txtISBN.Text.Length = 13 Then

                            txtISBN.Text = arrISBN(0) + arrISBN(1) + arrISBN(2)

                        ElseIf txtISBN.Text.Length = 10 Then
                            txtISBN.Text = arrISBN(0) + arrISBN(1)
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

            txtISBN.Focus()

            If check_VerlagStehenLassen.Checked = True Then
                ' The cursor is placed after the kept prefix so the next digits can be typed
                ' straight on.
                txtISBN.SelectionStart = txtISBN.Text.Length
            End If


        End If

    End Sub

    ''' <summary>
    ''' Looks up one ISBN in the named source and records the outcome in both listArtikel and the
    ''' grid, whether or not it was found. When started through BeginInvoke it runs on a worker
    ''' thread, which is why the final reload is marshalled back with Me.Invoke.
    ''' </summary>
    Private Sub download(ByVal ISBN As String, ByVal DB As String)

        Dim Artikel As clsBaseArtikel = Nothing
        Dim ziel As RegisterDB = RegisterDB.Keine

        Dim method As New DEL_ArtikelEintragen(AddressOf Eintragen)


        Select Case UCase(DB)
            ' For Könemann and Bratavan the supplier is chosen from the Verlagsbestellung flag the
            ' API returned. The flag is overwritten later by the form checkbox, but BestellenBei
            ' keeps the API-based choice.
            Case UCase("Könemann")


                Dim apiKoemi As New clsBratavanApi(True)
                Artikel = apiKoemi.getArtikelViaISBN(New clsBaseArtikel(ISBN, ISBN))

                If Not Artikel Is Nothing Then
                    If Artikel.Verlagsbestellung = True Then
                        Artikel.BestellenBei = BestellenBeiBarsortiment.Könemann_Verlag


                    Else
                        Artikel.BestellenBei = BestellenBeiBarsortiment.Könemann

                    End If
                End If
                ziel = RegisterDB.KOE
                apiKoemi = Nothing


            Case UCase("Bratavan")

                Dim api As New clsBratavanApi(False)
                Artikel = api.getArtikelViaISBN(New clsBaseArtikel(ISBN, ISBN))

                If Not Artikel Is Nothing Then
                    If Artikel.Verlagsbestellung = True Then
                        Artikel.BestellenBei = BestellenBeiBarsortiment.Bratavan_Verlag
                    Else
                        Artikel.BestellenBei = BestellenBeiBarsortiment.Bratavan
                    End If
                End If
                ziel = RegisterDB.Bratavan
                api = Nothing


            Case UCase("KNV")
                Dim api As New clsKNVAPI
                Artikel = api.getArtikelViaISBN(New clsBaseArtikel(ISBN, ISBN))
                If Not Artikel Is Nothing Then
                    Artikel.BestellenBei = BestellenBeiBarsortiment.KNV

                End If
                ziel = RegisterDB.KNV
                api = Nothing


            Case UCase("Umbreit")
                Dim api As New clsUmbreitAPI
                Artikel = api.getArtikelViaISBN(New clsBaseArtikel(ISBN, ISBN))
                If Not Artikel Is Nothing Then
                    Artikel.BestellenBei = BestellenBeiBarsortiment.Umbreit
                End If
                ziel = RegisterDB.Umbreit
                api = Nothing


            Case UCase("VLB")
                Dim api As New clsVLBAPI
                Artikel = api.getArtikelViaISBN(New clsBaseArtikel(ISBN, ISBN))
                'kein BestellenBei nötig, ist Verlagsbestellung
                ziel = RegisterDB.VLB
                api = Nothing


            ' Amazon and direct entry leave ziel at RegisterDB.Keine.
            Case UCase("Amazon")

                Dim api As New clsAmazonAPI(Grunddaten.AmazonZugang.Region)

                Artikel = api.getArtikelViaISBN(New clsBaseArtikel(ISBN, ISBN))
                ' kein BestellenBei nötig, ist Verlagsbestellung

                api = Nothing

            Case UCase("IBU Direkteingabe")
                Dim ean As New clsEAN
                ean.Value = ISBN
                ' Direct entry makes no lookup: a minimal article titled Direkteingabe is created
                ' only when the value passes one of the EAN or ISBN checks, otherwise it is
                ' treated as not found.
                If ean.IsEAN Or ean.IsEANmitISBN Or ean.IsISBN Then
                    Artikel = New clsBaseArtikel(ISBN, ISBN)
                    Artikel.Titel = "Direkteingabe"
                    Artikel.BestellenBei = BestellenBeiBarsortiment.IBU
                End If
        End Select


        ' The order data typed into the form is copied onto the fetched article, and these values
        ' replace whatever the source delivered for quantity, order mark and order-type flags.
        If Not Artikel Is Nothing Then
            Artikel.MengeBestellen = txt_Menge.Text
            Artikel.Bestellkennzeichen = txt_Bestellzeichen.Text
            Artikel.Abholername = txt_Kunde.Text
            Artikel.Abteilungskennzeichen = txt_Abteilungskennzeichen.Text
            Artikel.Notiz = txt_Notiz.Text
            Artikel.BestelldatenEingetragen = True
            Artikel.LagerBestellung = check_Lagerbestellung.Checked
            Artikel.Verlagsbestellung = check_Verlagsbest.Checked
            Artikel.KundenID = txt_KundenID.Text
            Artikel.Vormerken = check_Vormerken.Checked
            Artikel.Bestellkennzeichen = txt_Bestellzeichen.Text
            Artikel.Vormerken = check_Vormerken.Checked
            Artikel.LagerBestellung = check_Lagerbestellung.Checked
            Artikel.Verlagsbestellung = check_Verlagsbest.Checked

            ' The stack entry holds a clone of the article and a status made of
            ' strWurdeGeladenText plus the source name. loadList later passes that status to
            ' bestellenbei to decide which checkboxes stay editable.
            listArtikel.Add(New clsStapelArtikel(CType(Artikel.Clone, clsBaseArtikel), ISBN, strWurdeGeladenText & DB, My.Resources.info, ziel, Artikel.Meldenummer))

            Eintragen(CInt(Artikel.MengeBestellen), ISBN, Artikel.Autoren(0).Name, Artikel.Titel, Artikel.Preise, Artikel.Bestellkennzeichen, strWurdeGeladenText & DB, Artikel.Meldenummer, Artikel.Vormerken, Artikel.LagerBestellung, Artikel.Verlagsbestellung, My.Resources.info)

        Else
            listArtikel.Add(New clsStapelArtikel(ISBN, strNichtGefundenText, My.Resources.Loeschen))
            ' A not-found entry still fills its placeholder row, using the form quantity and a
            ' status built from strNichtGefundenText, so Eintragen will not pick that row again.
            Eintragen(Convert.ToInt32(txt_Menge.Text), ISBN, Nothing, "", Nothing, txt_Bestellzeichen.Text, strNichtGefundenText & DB, "", False, False, False, My.Resources.Loeschen)
        End If

        ' The batch is saved after every lookup, so the file loadList reads is always current.
        DatenSpeichern()


        ' The grid is rebuilt from the saved file only for asynchronous lookups and only once
        ' isAllesVerarbeitet holds. werteGeladen is set again so the transfer buttons accept
        ' clicks. Errors from the reload are ignored.
        If isAllesVerarbeitet And blnMitListLOad = True Then
            noValueChanged = False
            werteGeladen = True
            Try
                Dim del As New DEL_LoadList(AddressOf loadList)
                Me.Invoke(del)
            Catch ex As Exception
                ' Keine Prozedur benötigt!
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Fills the first row whose ISBN matches and whose status is still neither not-found nor
    ''' loaded, and returns its index. When the same ISBN was scanned twice, the pending rows are
    ''' filled in scan order. A quantity of zero or less, or no pending match, returns 0.
    ''' </summary>
    Private Function Eintragen(Menge As Integer, ISBN As String, Autoren As String, Titel As String, Preise As clsArtikelPreisCollection, Bestellzeichen As String, StatusText As String, Meldenummer As String, Vormerken As Boolean, Lagerbest As Boolean, VerlBest As Boolean, ByRef img As Image) As Integer

        If Menge > 0 Then
            For index As Integer = 0 To grdArtikel.Rows.Count - 1
                If grdArtikel.Rows(index).Cells("ISBN").Value = ISBN Then
                    If Not grdArtikel.Rows(index).Cells("Status").Value.ToString.Contains(strNichtGefundenText) And
                            Not grdArtikel.Rows(index).Cells("Status").Value.ToString.Contains(strWurdeGeladenText) Then

                        grdArtikel.Rows(index).Cells("Menge").Value = Menge
                        grdArtikel.Rows(index).Cells("Autor").Value = Autoren
                        grdArtikel.Rows(index).Cells("Titel").Value = Titel
                        If Preise Is Nothing Then
                            grdArtikel.Rows(index).Cells("Preis").Value = ""
                        Else
                            ' Only the first price is shown: its VKBrutto with two decimals and a
                            ' euro sign, so 12.5 shows as 12.50 € with the current culture's
                            ' decimal separator.
                            grdArtikel.Rows(index).Cells("Preis").Value = Preise(0).VKBrutto.ToString("0.00") & " €"
                        End If

                        grdArtikel.Rows(index).Cells("Bestellzeichen").Value = Bestellzeichen
                        grdArtikel.Rows(index).Cells("Status").Value = StatusText
                        grdArtikel.Rows(index).Cells("Meldenummer").Value = Meldenummer
                        grdArtikel.Rows(index).Cells("Vormerken").Value = Vormerken
                        grdArtikel.Rows(index).Cells("Lagerbestellung").Value = Lagerbest
                        grdArtikel.Rows(index).Cells("VerlagsBestellung").Value = VerlBest
                        grdArtikel.Rows(index).Cells("Info").Value = img

                        Return index
                    End If

                End If
            Next
        End If
        Return 0

    End Function

    Private Sub ISBNStapel_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' werteGeladen stays false while the combos and the saved list are set up, so the transfer
        ' buttons ignore clicks until loading is done.
        werteGeladen = False

        initDB()
        setTabstopActivity(False)

        werteGeladen = True

    End Sub

    ''' <summary>
    ''' The combos list only the sources whose buttons are visible on the main form. VLB is offered
    ''' as a single source but not for the uniform-source combo, and direct entry only when IBU FTP
    ''' sending is active.
    ''' </summary>
    Private Sub initDB()

        If mainform.cmd_KOE.Visible = True Then
            cmb_Datenbank.Items.Add(SuchArt.DB_KOE)
            cmb_EinheitsVerlag.Items.Add(SuchArt.DB_KOE)
        End If


        If mainform.cmd_Bratavan.Visible = True Then
            cmb_Datenbank.Items.Add(SuchArt.DB_Bratavan)
            cmb_EinheitsVerlag.Items.Add(SuchArt.DB_Bratavan)
        End If


        If mainform.cmd_KNV.Visible = True Then
            cmb_Datenbank.Items.Add(SuchArt.DB_KNV)
            cmb_EinheitsVerlag.Items.Add(SuchArt.DB_KNV)
        End If

        If mainform.cmd_Umbreit.Visible = True Then
            cmb_Datenbank.Items.Add(SuchArt.DB_UMBREIT)
            cmb_EinheitsVerlag.Items.Add(SuchArt.DB_UMBREIT)
        End If

        If mainform.cmd_VLB.Visible = True Then
            cmb_Datenbank.Items.Add(SuchArt.DB_VLB)
        End If

        If Grunddaten.IBUZugang.FTPSendenAktiv Then
            cmb_Datenbank.Items.Add("IBU Direkteingabe")
            cmb_EinheitsVerlag.Items.Add("IBU Direkteingabe")
        End If

        cmb_Datenbank.SelectedIndex = 0

        cmb_EinheitsVerlag.SelectedIndex = 0
        txtISBN.Focus()
        txtISBN.Select()


        loadList(False)

    End Sub


    ''' <summary>
    ''' Replaces listArtikel with the deserialised file and redraws every row from it in list order.
    ''' This keeps row index and list index aligned, which the transfer methods depend on. A file
    ''' that yields Nothing leaves an empty list and an empty grid.
    ''' </summary>
    Private Sub loadList(vorherSpeichern As Boolean)
        Dim i As Integer

        If System.IO.File.Exists(Grunddaten.Allgemein.SpeicherpfadISBNStapel) Then

            listArtikel = CType(objxml.SoapDeserialize(Grunddaten.Allgemein.SpeicherpfadISBNStapel, listArtikel.GetType), List(Of clsStapelArtikel))
            If listArtikel Is Nothing Then
                listArtikel = New List(Of clsStapelArtikel)
            End If


            ' blnDontKillOnReload is true only during Rows.Clear, so code reacting to row removal
            ' can tell a reload from the user deleting rows.
            blnDontKillOnReload = True
            grdArtikel.Rows.Clear()
            blnDontKillOnReload = False

            For i = 0 To listArtikel.Count - 1
                grdArtikel.Rows.Add(listArtikel(i).artikel.MengeBestellen, listArtikel(i).ISBN, listArtikel(i).artikel.Autoren(0).Name, listArtikel(i).artikel.Titel, listArtikel(i).artikel.Preise(0).VKBrutto.ToString("0.00") & " €", listArtikel(i).artikel.Bestellkennzeichen, listArtikel(i).Status, listArtikel(i).Meldenummer, listArtikel(i).artikel.Vormerken, listArtikel(i).artikel.LagerBestellung, listArtikel(i).artikel.Verlagsbestellung, listArtikel(i).img)
                ' Editability follows the source found in the status text. KNV rows keep all three
                ' checkboxes editable, IBU rows lock all three, and every other source locks only
                ' Verlagsbestellung.
                Select Case bestellenbei(listArtikel(i).Status)
                    Case "KNV"

                    Case "IBU"

                        grdArtikel.Rows(grdArtikel.Rows.Count - 1).Cells("Vormerken").ReadOnly = True
                        grdArtikel.Rows(grdArtikel.Rows.Count - 1).Cells("Lagerbestellung").ReadOnly = True
                        grdArtikel.Rows(grdArtikel.Rows.Count - 1).Cells("VerlagsBestellung").ReadOnly = True

                    Case Else
                        grdArtikel.Rows(grdArtikel.Rows.Count - 1).Cells("VerlagsBestellung").ReadOnly = True

                End Select


            Next

        End If

    End Sub

    Private Sub cmd_InWarenkorb_Click(sender As Object, e As EventArgs) Handles cmd_InWarenkorb.Click

        ' AndAlso makes sure the not-loaded message from checkAllesVerarbeitet appears only once
        ' the form has finished loading.
        If werteGeladen = True AndAlso checkAllesVerarbeitet() = True Then
            Dim objxml As New clsXML

            If Grunddaten.SettingsOrder.ActivateOrders And Grunddaten.SettingsOrder.UseGalrivikBestellprogramm Then

                ArtikelInWarenkorbBestelldatenVerschieden()
            Else
                ArtikelInWarenkorbBestelldatenVerschieden()

            End If


            ' After the transfer, the per-order fields are cleared for the whole batch, the
            ' temporary articles are saved and the main form's cart is refreshed.
            BestelldatenZuruecksetzen()
            objxml.tempArtikelSpeichern(False)
            mainform.RefreshWarenkorb(True, -1)
            objUtil.showMessageOK("Die Artikel wurden in den Warenkorb übertragen", "Artikel übertragen")

        End If
    End Sub

    Private Function checkAllesVerarbeitet() As Boolean


        If isAllesVerarbeitet = False Then
            objUtil.showMessageOK("Es wurden noch nicht alle Titel geladen. Aktion wird abgebrochen", "Fehler")
            Return False
        End If

        Return True
    End Function

    Private Sub BestelldatenZuruecksetzen()
        ' DatenSpeichern runs inside the loop, so the file is rewritten after each article;
        ' entries without an article are skipped but still trigger a save.
        For i As Integer = 0 To listArtikel.Count - 1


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
    ''' Asks for order data once and reuses it for the rest. Only the first article with an ISBN or
    ''' EAN opens the dialog; if it is cancelled, art stays Nothing and the next article opens the
    ''' dialog again. Later articles take pickup name, order mark, department and note from the
    ''' confirmed one. Each goes to the cart as a clone.
    ''' </summary>
    Private Sub ArtikelInWarenkorbBestelldatenGleich()
        Dim art As clsBaseArtikel = Nothing

        For index As Integer = 0 To listArtikel.Count - 1
            If Not (listArtikel(index).artikel.ISBN = "") Or Not (listArtikel(index).artikel.EAN = "") Then
                If art Is Nothing Then
                    If ArtikelHandler.showFormbestelldaten(listArtikel(index).artikel, True, listArtikel.Count) Then
                        art = listArtikel(index).artikel
                        ArtikelHandler.Warenkorb.Add(CType(listArtikel(index).artikel.Clone, clsBaseArtikel))
                        grdArtikel.Rows(index).Cells("Info").Value = My.Resources.Loeschen

                        listArtikel(index).img = My.Resources.Loeschen

                    End If

                Else
                    listArtikel(index).artikel.Abholername = art.Abholername
                    listArtikel(index).artikel.Bestellkennzeichen = art.Bestellkennzeichen
                    listArtikel(index).artikel.Abteilungskennzeichen = art.Abteilungskennzeichen
                    listArtikel(index).artikel.Notiz = art.Notiz

                    ArtikelHandler.Warenkorb.Add(CType(listArtikel(index).artikel.Clone, clsBaseArtikel))

                    listArtikel(index).img = My.Resources.Loeschen


                    grdArtikel.Rows(index).Cells("Info").Value = My.Resources.Loeschen

                    listArtikel(index).img = My.Resources.Loeschen


                End If
            End If
        Next
        objxml.tempArtikelSpeichern(False)
        DatenSpeichern()
    End Sub

    ''' <summary>
    ''' Each article with an ISBN or EAN goes to the cart with its own quantity and order data, and
    ''' only those that addWarenkorbArtikel accepts get the delete icon in both grid and list.
    ''' </summary>
    Private Sub ArtikelInWarenkorbBestelldatenVerschieden()

        For index As Integer = 0 To listArtikel.Count - 1
            If Not (listArtikel(index).artikel.ISBN = "") Or Not (listArtikel(index).artikel.EAN = "") Then

                If ArtikelHandler.addWarenkorbArtikel(listArtikel(index).artikel, listArtikel(index).artikel.MengeBestellen) Then

                    grdArtikel.Rows(index).Cells("Info").Value = My.Resources.Loeschen
                    listArtikel(index).img = My.Resources.Loeschen

                End If
            End If
        Next
        DatenSpeichern()
    End Sub

    Private Sub cmd_InNotizzettel_Click(sender As Object, e As EventArgs) Handles cmd_InNotizzettel.Click

        If werteGeladen = True AndAlso checkAllesVerarbeitet() = True Then

            ' The loop stops at the first article the notepad rejects. Articles moved before that
            ' keep their icons, but the notepad refresh, the save and the confirmation are
            ' skipped. Rows without ISBN or EAN are still marked as transferred.
            For index As Integer = 0 To listArtikel.Count - 1
                If Not (listArtikel(index).artikel.ISBN = "") Or Not (listArtikel(index).artikel.EAN = "") Then

                    If Not ArtikelHandler.addNotizzettelArtikel(listArtikel(index).artikel, listArtikel(index).artikel.MengeBestellen) Then
                        ' Endet, falls keine neuen Artikel angelegt wurden. Wurde der Datensatz jedoch schon vorher geändert, so bleiben 
                        ' die Änderungen durch die Abfrage des Nutzers, ob neu angelegt werden soll o.a.
                        Exit Sub
                    End If
                End If
                grdArtikel.Rows(index).Cells("Info").Value = My.Resources.Loeschen
                listArtikel(index).img = My.Resources.Loeschen
            Next
            mainform.RefreshNotizzettel(True, -1)
            DatenSpeichern()
            objxml.tempArtikelSpeichern(False)
            objUtil.showMessageOK("Alle Artikel wurden in den Notizzettel übertragen", "Artikel übertragen")
        End If
    End Sub

End Class
