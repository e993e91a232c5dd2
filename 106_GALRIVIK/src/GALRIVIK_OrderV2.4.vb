' Carries out user actions on the selected order and its positions. These actions bulk-set
' position flags, move a position to another supplier, edit or display a position, and colour rows
' by stock. They also send an order and start goods receipt. Most routines follow one pattern:
' read the order fresh with getCurrentOrderFromFile or getCurrentOrderFromDB, change it in memory,
' persist it with objutil.saveOrder, then refresh the grids with loadOrders, loadPositions or
' LoadAllorders. The selected position is always resolved by getCurPosition, from the internal
' number in column 0 of grdPositionen at row lngSelectedPosition. Concurrent work is guarded in
' two ways: a database lock (objDB.LockBestellbuch) around sending, and a locked.lck file in the
' order data folder around ELS goods receipt. The right-click menu built in
' grdOrders_CellMouseDown wires most of these routines up, offering only those that the current
' status and the enabled supplier accesses allow.
Partial Public Class GALRIVIK_OrderV2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Asks once whether to set or clear the Vormerken flag on every position of the current order,
    ''' then saves and reloads. Cancel leaves everything untouched and skips the reload. Any other
    ''' unexpected result leaves blnVormerken at its default False, which clears the flags.
    ''' </summary>
    Private Sub setVormerkkennzeichenAll()
        Dim blnVormerken As Boolean
        ' The order is read before the dialog is shown, so it reflects the file state at the
        ' moment of the click.
        Dim AktOrder As clsBaseOrder = getCurrentOrderFromFile()
        Dim meldung As Quatero.Basis.Forms.EvrovanMsgBoxResult = objutil.showMessageYesNo("Soll das Vormerkkennzeichen für alle Positionen gesetzt oder entfernt werden?", "Vormerkung bearbeiten", "Vormerkkennzeichen einfügen", "Vormerkkennzeichen entfernen", MessageBoxStyle.Standard)
        If meldung = Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanCancel Then
            Exit Sub

        ElseIf meldung = Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanYes Then
            blnVormerken = True
        ElseIf meldung = Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanNo Then
            blnVormerken = False
        End If
        ' Without a readable order nothing is saved, but the order list is still reloaded.
        If AktOrder IsNot Nothing Then
            For i As Integer = 0 To AktOrder.Positionen.Count - 1
                AktOrder.Positionen(i).Vormerken = blnVormerken
            Next
            ' One save after the loop writes all changed flags in a single call instead of once
            ' per position.
            objutil.saveOrder(AktOrder, settingsOrder.PfadBestelldaten, objDB, True)
        End If
        loadOrders()
    End Sub

    ''' <summary>
    ''' Same flow as setVormerkkennzeichenAll, applied to the LagerBestellung flag: Yes sets it on
    ''' all positions, No clears it, Cancel does nothing.
    ''' </summary>
    Private Sub setLagerKennzeichenAll()
        Dim blnLager As Boolean
        Dim AktOrder As clsBaseOrder = getCurrentOrderFromFile()
        Dim meldung As Quatero.Basis.Forms.EvrovanMsgBoxResult = objutil.showMessageYesNo("Soll das Lagerbestellkennzeichen für alle Positionen gesetzt oder entfernt werden?", "Lagerbestellungen bearbeiten", "Lagerkennzeichen einfügen", "Lagerkennzeichen entfernen", MessageBoxStyle.Standard)
        If meldung = Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanCancel Then
            Exit Sub

        ElseIf meldung = Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanYes Then
            blnLager = True
        ElseIf meldung = Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanNo Then
            blnLager = False
        End If
        If AktOrder IsNot Nothing Then
            For i As Integer = 0 To AktOrder.Positionen.Count - 1
                AktOrder.Positionen(i).LagerBestellung = blnLager
            Next
            objutil.saveOrder(AktOrder, settingsOrder.PfadBestelldaten, objDB, True)
        End If
        loadOrders()
    End Sub

    ''' <summary>
    ''' Each LieferantenWechel wrapper takes no parameters, so it can be registered as a popup menu
    ''' callback in grdOrders_CellMouseDown. Each one passes a single supplier enum value on.
    ''' </summary>
    Private Sub LieferantenWechelBratavanPosition()
        LieferantenWechselPosition(BestellenBeiBarsortiment.Bratavan)
    End Sub
    Private Sub LieferantenWechelBratavan_Verlag_Position()
        LieferantenWechselPosition(BestellenBeiBarsortiment.Bratavan_Verlag)
    End Sub

    Private Sub LieferantenWechelUmbreitPosition()
        LieferantenWechselPosition(BestellenBeiBarsortiment.Umbreit)
    End Sub

    Private Sub LieferantenWechelKNVPosition()
        LieferantenWechselPosition(BestellenBeiBarsortiment.KNV)
    End Sub

    Private Sub LieferantenWechelKOEPosition()
        LieferantenWechselPosition(BestellenBeiBarsortiment.Könemann)
    End Sub
    Private Sub LieferantenWechelKOE_Verlag_Position()
        LieferantenWechselPosition(BestellenBeiBarsortiment.Könemann_Verlag)
    End Sub
    Private Sub LieferantenWechelIBUPosition()
        LieferantenWechselPosition(BestellenBeiBarsortiment.IBU)
    End Sub

    ''' <summary>
    ''' Moves the selected position to a new order for the given supplier. The position is cloned
    ''' and the original is removed only while its order has status AO. The order is saved, and the
    ''' user is offered to delete it once empty. The clone then gets the new supplier and a matching
    ''' Verlagsbestellung flag and is handed to createOrder. Unless both the position and the order
    ''' are found, nothing happens at all.
    ''' </summary>
    Private Sub LieferantenWechselPosition(ByVal Barsortiment As BestellenBeiBarsortiment)
        ' getCurPosition returns Nothing on any failure, which makes the whole method a no-op.
        Dim zuEndernderArtikel As clsBaseArtikel = getCurPosition()

        Dim DBOrder As clsBaseOrder = getCurrentOrderFromFile()

        ' And evaluates both sides, which is harmless here because both are plain Nothing
        ' comparisons.
        If (zuEndernderArtikel IsNot Nothing) And (DBOrder IsNot Nothing) Then

            ' Create and add the new position
            Dim neuerArtikel As clsBaseArtikel = zuEndernderArtikel.Clone()

            'Create a poslist
            Dim LagerOrPosListe As Generic.List(Of clsBaseArtikel)


            Dim lfdNrInternSource As String = CStr(grdPositionen.Rows(lngSelectedPosition).Cells(0).Value)

            'only remove the old position if the bestellung not already committed (Or else we lose positions on the bestellung)
            If DBOrder.Status = "AO" Then
                ' The original position is found by the internal running number of the currently
                ' selected grid row within the order's own position list.
                DBOrder.Positionen.Remove(ArtikelHandler.getArtikelViaInterneNummer(CLng(getLfdNrInternFromCurrentPosition()), DBOrder.Positionen, True))
            End If
            ' The order is saved on both paths; when the status is not AO, it is written back
            ' without removing anything.
            objutil.saveOrder(DBOrder, settingsOrder.PfadBestelldaten, objDB, True)

            ' The count reaches zero only if the removal above took out the last position.
            If DBOrder.Positionen.Count = 0 Then
                'delete Order if Positioncount is 0
                If objutil.showMessageYesNo("Der Bestellvorgang mit der VorgangNr. " & DBOrder.VorgangNr & " enthält keine Positionen mehr. Soll er gelöscht werden?", "Löschen", "Bestellvorgang löschen", "Nicht löschen", MessageBoxStyle.Standard) = Windows.Forms.DialogResult.Yes Then
                    ' killOrder receives the VorgangNr converted to a string.
                    killOrder(DBOrder.VorgangNr.ToString)
                End If
            End If

            'after setting the new lieferant, we have to determine if verlagsbestellung is true or false
            neuerArtikel.BestellenBei = Barsortiment

            ' Only Könemann and Bratavan have a Verlag variant. For KNV, Umbreit and IBU the clone
            ' keeps its Verlagsbestellung flag unchanged.
            If neuerArtikel.BestellenBei = BestellenBeiBarsortiment.Könemann_Verlag Or neuerArtikel.BestellenBei = BestellenBeiBarsortiment.Bratavan_Verlag Then

                neuerArtikel.Verlagsbestellung = True
            ElseIf neuerArtikel.BestellenBei = BestellenBeiBarsortiment.Könemann Or neuerArtikel.BestellenBei = BestellenBeiBarsortiment.Bratavan Then
                neuerArtikel.Verlagsbestellung = False
            End If
            ' The clone goes to createOrder as a one-element list, with the same two True flags
            ' that positionAendern uses when it moves an edited position.
            LagerOrPosListe = New Generic.List(Of clsBaseArtikel)
            LagerOrPosListe.Add(neuerArtikel)
            createOrder(LagerOrPosListe, True, True)
        End If

    End Sub

    ''' <summary>
    ''' Hands the order as read from the database, not from the file, to DeletePositionFromOrder.
    ''' </summary>
    Private Sub DeleteCurrentPosition()
        DeletePositionFromOrder(getCurrentOrderFromDB())
    End Sub

    Private Sub checkBestaende()
        objutil.ShowArtikelBestaende(getCurPosition(), Me)
    End Sub

    ''' <summary>
    ''' Queries stock for every grid row against the supplier of the current order and colours each
    ''' row through SetColorViaBestand. The form is disabled and a wait window is shown for the
    ''' duration, so the selection cannot change mid-loop.
    ''' </summary>
    Private Sub checkBestaendeAllPositions()
        ' The supplier is captured once, so every row is checked against the same supplier.
        Dim aktBarsortiment As BestellenBeiBarsortiment = getCurrentOrderFromDB().Barsortiment
        ObjectHandler.WaitHandler.show(Me)

        'disable the whole Form
        Me.Enabled = False

        For i As Integer = 0 To grdPositionen.Rows.Count - 1
            Dim oldArtikel As clsBaseArtikel = Nothing
            Dim newArtikel As clsBaseArtikel = Nothing
            ' The order is re-read from the database on each iteration, and the row's column 0
            ' supplies the internal number used to find the position.
            oldArtikel = ArtikelHandler.getArtikelViaInterneNummer(CLng(grdPositionen.Rows(i).Cells(0).Value), getCurrentOrderFromDB().Positionen, True)

            newArtikel = objutil.getArtikelWithBestand(oldArtikel, aktBarsortiment)

            'Set color of Position if lieferbar
            SetColorViaBestand(oldArtikel, newArtikel, i)

        Next
        ' The form is re-enabled and the wait window closed only after all rows are processed.
        Me.Enabled = True
        ObjectHandler.WaitHandler.close()
    End Sub

    ''' <summary>
    ''' Colours a row by comparing the ordered quantity with the available quantity text. The row
    ''' turns red when more is ordered than is available and dark green otherwise. It turns dark
    ''' gray when the text cannot be parsed, and red when no stock data came back at all.
    ''' </summary>
    Private Sub SetColorViaBestand(ByVal oldArtikel As clsBaseArtikel, ByVal newArtikel As clsBaseArtikel, ByVal rowIndex As Integer)
        If newArtikel IsNot Nothing Then
            Try
                'wenn der Mengenstring "-" enthält, ist die Menge als Bereich angegeben
                If newArtikel.MengeLieferbar.Contains("-") Then


                    'if number of Art in Order is higher than number of Art available, set RED
                    If oldArtikel.MengeBestellen > CInt(newArtikel.MengeLieferbar.Split("-"c)(1)) Then
                        grdPositionen.Rows(rowIndex).DefaultCellStyle.ForeColor = Color.Red
                    Else
                        grdPositionen.Rows(rowIndex).DefaultCellStyle.ForeColor = Color.DarkGreen
                    End If

                Else
                    'if number of art in order is higher than number available, set RED
                    If oldArtikel.MengeBestellen > CInt(newArtikel.MengeLieferbar.Replace(">", "").Replace("<", "")) Then
                        grdPositionen.Rows(rowIndex).DefaultCellStyle.ForeColor = Color.Red
                    Else
                        grdPositionen.Rows(rowIndex).DefaultCellStyle.ForeColor = Color.DarkGreen
                    End If

                End If
            Catch ex As Exception
                'this is the case if the data was not parsable to int

                'Set col to darkgray to indicate that order qty can not be evaluated due to unparsable bestand
                grdPositionen.Rows(rowIndex).DefaultCellStyle.ForeColor = Color.DarkGray

            End Try
        Else
            'if article has no bestand at all. Probably has other book status. This color overrides all other colors
            grdPositionen.Rows(rowIndex).DefaultCellStyle.ForeColor = Color.Red


        End If
    End Sub

    ''' <summary>
    ''' Edits the selected position of an order in status AO; orders with any other status are left
    ''' untouched. The edited position is written back by LfdNrIntern, and its supplier variant is
    ''' fixed from the Verlagsbestellung flag. If the supplier changed, the position moves to a new
    ''' order. Then the total is recalculated, the order saved and the grid refreshed.
    ''' </summary>
    Private Sub positionAendern()
        ' SETUP UNSORTING for not to irritate user on BE
        Dim blnUnsort As Boolean = blnFilterAktiv
        Dim ZuEdierenderArt As clsBaseArtikel
        Dim OrigArt As clsBaseArtikel
        Dim frmBestelldaten As Bestelldaten
        Dim aktOrder As clsBaseOrder
        Dim strLfdNrInternSelected As String = ""

        'deactivate the filter as activated to also see the recently changed position in order.
        blnFilterAktiv = False
        aktOrder = getCurrentOrderFromFile()
        If aktOrder.Status = "AO" Then
            ZuEdierenderArt = getCurPosition()
            If ZuEdierenderArt IsNot Nothing Then 'dann wurde auch schon mal eine Bestellung durchgeführt
                strLfdNrInternSelected = ZuEdierenderArt.LfdNrIntern
                ' A copy taken before editing keeps the original supplier for the comparison after
                ' the dialog.
                OrigArt = CType(ZuEdierenderArt.Clone(), clsBaseArtikel)
                frmBestelldaten = New Bestelldaten(ZuEdierenderArt, BestellPosEditMode.Edit, objutil, 1)
                objutil.setlocation(frmBestelldaten, Me)
                ' Everything below reads the edits from ZuEdierenderArt itself, the object passed
                ' to editArtikel.
                frmBestelldaten.editArtikel(ZuEdierenderArt)


                'do not add but replace original position in order

                For i As Integer = 0 To aktOrder.Positionen.Count - 1
                    ' Only the first position with a matching internal number is replaced, then
                    ' the loop stops.
                    If aktOrder.Positionen(i).LfdNrIntern = ZuEdierenderArt.LfdNrIntern Then
                        'save the changed Position into order

                        aktOrder.Positionen(i) = ZuEdierenderArt
                        Exit For
                    End If
                Next

                'Change Bestimmung
                If ZuEdierenderArt.BestellenBei = BestellenBeiBarsortiment.Könemann Or ZuEdierenderArt.BestellenBei = BestellenBeiBarsortiment.Könemann_Verlag Then
                    ' The Verlagsbestellung flag from the dialog picks the plain or the Verlag
                    ' variant of Könemann and Bratavan. For example, a Bratavan position with the flag
                    ' set becomes Bratavan_Verlag.
                    If ZuEdierenderArt.Verlagsbestellung Then
                        ZuEdierenderArt.BestellenBei = BestellenBeiBarsortiment.Könemann_Verlag
                    Else
                        ZuEdierenderArt.BestellenBei = BestellenBeiBarsortiment.Könemann
                    End If
                ElseIf ZuEdierenderArt.BestellenBei = BestellenBeiBarsortiment.Bratavan Or ZuEdierenderArt.BestellenBei = BestellenBeiBarsortiment.Bratavan_Verlag Then
                    If ZuEdierenderArt.Verlagsbestellung Then
                        ZuEdierenderArt.BestellenBei = BestellenBeiBarsortiment.Bratavan_Verlag
                    Else
                        ZuEdierenderArt.BestellenBei = BestellenBeiBarsortiment.Bratavan
                    End If
                End If

                ' Any supplier change, including a switch between a plain and a Verlag variant,
                ' sends the position to createOrder and takes it off this order.
                If OrigArt.BestellenBei <> ZuEdierenderArt.BestellenBei Then
                    'Change Barsortiment of ORIGINAL Order
                    createOrder(ZuEdierenderArt.toList(), True, True)

                    'remove the position from the original order
                    aktOrder.Positionen.Remove(ZuEdierenderArt)
                End If


                'Calculate new overall price
                aktOrder.GesmtPreis = getGesamtPreis(aktOrder.Positionen)
                ' The label shows the total with two decimal places.
                lbl_Gesamtpreis.Text = aktOrder.GesmtPreis.ToString("0.00")

                objutil.saveOrder(aktOrder, settingsOrder.PfadBestelldaten, objDB, True)

                'Re-sort again
                If blnUnsort Then
                    ' With the filter active, the order list is rebuilt and the filter reapplied
                    ' instead of reselecting the edited row.
                    initListOrder(False, False, False)
                    checkfilter()
                Else
                    ' Without the filter, positions are reloaded from file, and the edited row is
                    ' reselected and scrolled into view by its internal number.
                    loadPositions(getCurrentOrderFromFile())

                    For i As Integer = 0 To grdPositionen.Rows.Count - 1
                        If grdPositionen.Rows(i).Cells(0).Value = strLfdNrInternSelected Then
                            grdPositionen.SelectRow(i)
                            grdPositionen.FirstDisplayedScrollingRowIndex = i
                            Exit For
                        End If
                    Next

                End If

            End If
        End If
        'SetBackBlnUnsort after changing the order (Here if bearbeiten is clicked)
        If blnUnsort Then blnFilterAktiv = True

    End Sub

    ''' <summary>
    ''' Shows the selected position in the same dialog used for editing, opened in Standard mode and
    ''' non-modally. All inputs are then locked, so the dialog only displays data.
    ''' </summary>
    Private Sub positionInfoAnzeigen()
        Dim ShowArt As clsBaseArtikel

        ShowArt = getCurPosition()
        If ShowArt IsNot Nothing Then 'dann wurde auch schon mal eine Bestellung durchgeführt
            Dim frmBestelldaten As Bestelldaten
            frmBestelldaten = New Bestelldaten(ShowArt, BestellPosEditMode.Standard, objutil, 1)
            objutil.setlocation(frmBestelldaten, Me)
            frmBestelldaten.Show()

            ' LockEverything runs after Show, on the already visible form.
            frmBestelldaten.LockEverything()
        End If
    End Sub


    ''' <summary>
    ''' Sends an order to its supplier: it waits for another workstation's lock, takes the lock and
    ''' asks for confirmation. The order gets status BE before sending, and a failed send reverts
    ''' it. Afterwards unavailable titles are handled, the order may be archived and the
    ''' SofortBestOK flag set. All grids are reloaded and the lock released at the end. When
    ''' SpecificOrder is given, that order is sent instead of the current one.
    ''' </summary>
    Private Sub BestellungStarten(Optional ByVal SpecificOrder As clsBaseOrder = Nothing)

        Dim myResult As New BestellungSendenResult
        Dim myBestellen As clsBestellen
        Dim aktOrder As clsBaseOrder
        Dim OldStatus As String
        myBestellen = New clsBestellen(Me, settingsOrder, objDB)

        'Check if another PC is currently doing Bestellvorgang
        If objDB.isOrdersLocked() Then
            Dim time As Integer = 0
            ObjectHandler.WaitHandler.show(Me)
            objutil.showPushInfo("GALRIVIK wartet darauf, dass ein anderer PC den Bestellvorgang abschließt. Einen Moment bitte...", 10)
            LogDB.LogEintrag(LOGMODUL.ORDER, "Bestellbuch Locked, waiting...")
            ' DoEvents lets the push info and the wait window paint before the blocking sleeps
            ' start.
            Application.DoEvents()

            Do While objDB.isOrdersLocked()
                If time = 10 Then

                    'nach 50 Sekunden immer noch locked - fragen, ob wir abbrechen oder warten wollen
                    If objutil.showMessageYesNo("Der andere PC braucht ungewöhnlich lange um die Bestellung abzuschließen. Soll der Bestellvorgang nun trotzdem gestartet werden?", "Bestellen", "Bestellung starten", "Warten", MessageBoxStyle.Standard) = Windows.Forms.DialogResult.Yes Then
                        LogDB.LogEintrag(LOGMODUL.ORDER, "Bestellbuch weiterhin locked, Bestellung wird gestartet.")
                        Exit Do
                    Else
                        objutil.showPushInfo("GALRIVIK wartet darauf, dass ein anderer PC den Bestellvorgang abschließt. Einen Moment bitte...", 10)
                        Application.DoEvents()
                        time = 5
                    End If
                End If
                System.Threading.Thread.Sleep(5000)
                time += 1
            Loop
            ObjectHandler.WaitHandler.close()
        End If

        ' The lock is taken here and released at the end of the method.
        objDB.LockBestellbuch(True)

        If SpecificOrder Is Nothing Then
            aktOrder = getCurrentOrderFromFile()
        Else
            aktOrder = SpecificOrder
            ' With a SpecificOrder, the lock just taken is released right away, so that send runs
            ' without holding it.
            objDB.LockBestellbuch(False)
        End If

        Try
            LogDB.LogEintrag(LOGMODUL.ORDER, "Bestellen wird gestartet - Anzahl Positionen: " & aktOrder.Positionen.Count)

            ' A non-AO order needs two confirmations. Its old status is kept and restored if
            ' sending fails; on success it gets status BE and the current time as Bestelldatum.
            If Not (aktOrder.Status = "AO") Then
                ' ist schon abgesendet

                If objutil.showMessageYesNo("Der ausgewählte Bestellvorgang mit der VorgangNr " & aktOrder.VorgangNr.ToString & " wurde bereits versendet. Soll er nochmal abgesendet werden?", "Bestellung schon versendet", "Bestellung senden", "Bestellung abbrechen", MessageBoxStyle.PictureExclamation) = Windows.Forms.DialogResult.Yes Then
                    If objutil.showMessageYesNo("Soll die Bestellung wirklich nochmal versendet werden? Daraus kann eine Mehrfachlieferung erfolgen", "Wirklich Bestellen", "Bestellung nochmal senden", "Bestellung abbrechen", MessageBoxStyle.PictureExclamation) = Windows.Forms.DialogResult.Yes Then
                        LogDB.LogEintrag(LOGMODUL.ORDER, "Der Hinweis, dass die Bestellung bereits versendet wurde, wurde mit JA übersprungen. Bestellung wurde erneut ausgelöst.")
                        OldStatus = aktOrder.Status
                        ' The status is saved as BE before CreateAndSendBestellung runs, so the
                        ' stored order already shows BE during the send.
                        aktOrder.Status = "BE"
                        objutil.saveOrder(aktOrder, settingsOrder.PfadBestelldaten, objDB, True)
                        myResult = myBestellen.CreateAndSendBestellung(aktOrder)
                        ' NichtAllesLieferbar counts as sent; only the other results restore the
                        ' previous status.
                        If myResult = BestellungSendenResult.BestellungOK Or myResult = BestellungSendenResult.NichtAllesLieferbar Then
                            aktOrder.Status = "BE"
                            aktOrder.Bestelldatum = Date.Now().ToString
                            objutil.saveOrder(aktOrder, settingsOrder.PfadBestelldaten, objDB, True)
                        Else
                            aktOrder.Status = OldStatus
                            objutil.saveOrder(aktOrder, settingsOrder.PfadBestelldaten, objDB, True)
                        End If

                    Else
                        myResult = BestellungSendenResult.BestellungAbgebrochen
                    End If
                Else
                    myResult = BestellungSendenResult.BestellungAbgebrochen

                End If
            Else 'es ist nicht abgesendet, nicht freigegeben, darf egal welchen Lieferanten weg
                If aktOrder.Status = "AO" Then
                    If objutil.showMessageYesNo("Soll der Bestellvorgang mit der VorgangNr " & aktOrder.VorgangNr.ToString & " jetzt an " & objutil.getLieferantnameViaEnum(aktOrder.Barsortiment) & " versendet werden?", "Bestellen", "Bestellung starten", "Bestellen nicht starten", MessageBoxStyle.Standard) = Windows.Forms.DialogResult.Yes Then
                        aktOrder.Status = "BE"
                        objutil.saveOrder(aktOrder, settingsOrder.PfadBestelldaten, objDB, True)
                        myResult = myBestellen.CreateAndSendBestellung(aktOrder)
                        If myResult = BestellungSendenResult.BestellungOK Or myResult = BestellungSendenResult.NichtAllesLieferbar Then
                            aktOrder.Status = "BE"
                            aktOrder.Bestelldatum = Date.Now().ToString
                            objutil.saveOrder(aktOrder, settingsOrder.PfadBestelldaten, objDB, True)
                        Else 'we have to reset Status to AO
                            ' Falling back to AO after a failed send keeps the order editable and
                            ' sendable again.
                            aktOrder.Status = "AO"
                            objutil.saveOrder(aktOrder, settingsOrder.PfadBestelldaten, objDB, True)
                        End If
                    Else
                        myResult = BestellungSendenResult.BestellungAbgebrochen
                    End If
                End If
            End If
        Catch ex As Exception
            'Panic and abort
            myResult = BestellungSendenResult.BestellungAbgebrochen
            ' Any exception while sending is logged and treated like a cancel, which skips the
            ' follow-up steps below.
            LogDB.LogEintrag(LOGMODUL.ORDER, "Fehler bei der Bestellübermittlung - Grund: " & ex.Message)
        End Try

        'UMBESTELLEN aller NICHT gefundenen Artikel
        If myResult = BestellungSendenResult.NichtAllesLieferbar Then


            If ObjectHandler.Grunddaten.SettingsOrder.AutomatischUmbestellen Then

                ' Both the automatic path and the confirmed question call Umbestellen with the
                ' same fixed supplier value.
                myBestellen.Umbestellen(aktOrder, BestellenBeiBarsortiment.Könemann, Me)
                LogDB.LogEintrag(LOGMODUL.ORDER, "Nach dem Bestellen (Vorgang " & aktOrder.VorgangNr & ") - Umbestellen/Verschieben automatisch durch Programmvorgabe mit ""umbestellen/verschieben"" beantwortet")

            ElseIf ObjectHandler.Grunddaten.SettingsOrder.NichtAutomatischUmbestellen Then

                'Do not ask anything, just hold Back.
                LogDB.LogEintrag(LOGMODUL.ORDER, "Nach dem Bestellen (Vorgang " & aktOrder.VorgangNr & ") - Umbestellen/Verschieben automatisch durch Programmvorgab mit ""nicht umbestellen/nicht verschieben"" beantwortet")

            Else
                'Keine Programmvorgabe in den globalen Einstellungen gesetzt - nachfragen

                If objutil.showMessageYesNo("Nicht alle bestellten Titel sind Lieferbar. Sollen alle nicht lieferbaren Titel in einen neuen, offenen Vorgang verschoben werden?", "Nicht lieferbare Titel verschieben", "Titel verschieben", "Nicht verschieben", MessageBoxStyle.Standard) = Windows.Forms.DialogResult.Yes Then

                    myBestellen.Umbestellen(aktOrder, BestellenBeiBarsortiment.Könemann, Me)
                Else
                    LogDB.LogEintrag(LOGMODUL.ORDER, "Nach dem Bestellen (Vorgang " & aktOrder.VorgangNr & ") - Umbestellen/Verschieben Frage wurde mit ""nicht umbestellen/nicht verschieben"" beantwortet")

                End If

            End If
        End If

        'ARCHIVIEREN aller VOLLSTÄNDIG bestellten VORGÄNGE

        If Not myResult = BestellungSendenResult.BestellungAbgebrochen Then  'do not ask about 2nd bestellung on bestellungabbruch

            If settingsOrder.AutoArchivieren Then

                ' The second argument makes VorgangArchivieren ask first, unless the setting to
                ' skip that question is on.
                VorgangArchivieren(aktOrder, Not ObjectHandler.Grunddaten.SettingsOrder.AutoArchivierenFrageNichtStellen)
            End If


            If SofortBestLief And Not SpecificOrder Is Nothing Then
                SofortBestOK = True
            End If

        ElseIf SofortBestLief And Not SpecificOrder Is Nothing Then
            SofortBestOK = False

        End If

        'refresh grids
        LoadAllorders(False, False)

        ' The lock is released only after the grids have been reloaded.
        objDB.LockBestellbuch(False)

    End Sub


    ''' <summary>
    ''' Resolves the selected grid row to its position object in the current order. The internal
    ''' number in column 0 of row lngSelectedPosition is looked up in the order's positions. Any
    ''' failure, such as no order, no selected row or a non-numeric cell, returns Nothing, which
    ''' callers treat as no selection.
    ''' </summary>
    Private Function getCurPosition() As clsBaseArtikel
        Dim ArtikelGefunden As clsBaseArtikel

        Dim aktOrder As clsBaseOrder
        Dim InternerSchluessel As Long
        Try
            aktOrder = getCurrentOrderFromFile()

            InternerSchluessel = CLng(grdPositionen.Rows(CInt(lngSelectedPosition)).Cells(0).Value)
            ArtikelGefunden = ArtikelHandler.getArtikelViaInterneNummer(InternerSchluessel, aktOrder.Positionen, True)


            Return ArtikelGefunden
        Catch ex As Exception
            Return Nothing
        End Try

    End Function
    ''' <summary>
    ''' Offers the three goods-receipt variants in a popup anchored to VorgangMenue; each entry
    ''' starts startWareneingang in full mode, not number-only mode.
    ''' </summary>
    Private Sub cmd_WareneingangLieferschein_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Wareneingang.Click


        'only started via button!
        Dim MyPopup As New Quatero.Basis.Forms.PopUp(VorgangMenue)

        'Register items which are clickable
        MyPopup.AddItem("Wareneingang über Lieferschein", AddressOf WELieferschein)
        MyPopup.AddItem("Wareneingang über Rechnung", AddressOf WERechnung)
        MyPopup.AddItem("Wareneingang über ELS", AddressOf WEELS)

        'Display PopupMenu
        MyPopup.Show()

    End Sub

    Private Sub WELieferschein()
        startWareneingang(WareneingangTyp.Lieferschein, False)
    End Sub

    Private Sub WERechnung()
        startWareneingang(WareneingangTyp.Rechnung, False)
    End Sub

    Private Sub WEELS()
        startWareneingang(WareneingangTyp.ELS, False)
    End Sub

    ''' <summary>
    ''' Lets the user change only the invoice number or the delivery note number. Yes opens invoice
    ''' mode; any other answer opens delivery note mode.
    ''' </summary>
    Private Sub WENummerAendern()
        Dim aktOrder As clsBaseOrder = getCurrentOrderFromFile()

        If objutil.showMessageYesNo("Soll die Rechnungsnummer oder die Lieferscheinnummer angepasst werden?", "Nummer ändern", "Rechnungsnummer anpassen", "Lieferscheinnummer anpassen", MessageBoxStyle.Standard) = Windows.Forms.DialogResult.Yes Then
            startWareneingang(WareneingangTyp.Rechnung, True)
        Else
            startWareneingang(WareneingangTyp.Lieferschein, True)
        End If

    End Sub

    ''' <summary>
    ''' Starts goods receipt for the current order and does nothing without one. ELS works on the
    ''' whole order list from the database and is guarded by the lock file. The other types open a
    ''' single-order dialog, then save that order and reload.
    ''' </summary>
    Private Sub startWareneingang(ByVal viewType As WareneingangTyp, ByVal nurNummerAendern As Boolean)
        Dim aktOrderList As List(Of clsBaseOrder) = objDB.getListOrderSQL(False, False, False)
        Dim aktOrderCurrent As clsBaseOrder = getCurrentOrderFromFile()
        Dim frmWA As frmWareneingang = Nothing

        If aktOrderCurrent IsNot Nothing Then
            If viewType = WareneingangTyp.ELS Then

                'check if orderfile is locked
                If Not checkOrdersLocked() Then

                    Dim myWE As New frmWareneingangELS(ObjectHandler.Grunddaten, aktOrderList, objutil, objDB)
                    objutil.setlocation(myWE, Me)
                    myWE.ShowDialog()

                    UnlockOrders()
                    LoadAllorders(False, False)
                End If

            Else
                'WARENEINGANG EINZELN
                frmWA = New frmWareneingang(aktOrderCurrent, viewType, objutil, nurNummerAendern)
                objutil.setlocation(frmWA, Me)
                frmWA.ShowDialog()
                ' The save runs after the modal dialog closes, so any changes the dialog made to
                ' aktOrderCurrent are persisted.
                objutil.saveOrder(aktOrderCurrent, settingsOrder.PfadBestelldaten, objDB, True)
                LoadAllorders(False, False)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns True to block the caller and False after taking the lock. If the lock file exists,
    ''' the user can abort (True) or override, which deletes the file. The file is then created with
    ''' CreateNew, which throws if it already exists, for example when another workstation created
    ''' it in between; that case also returns True.
    ''' </summary>
    Private Function checkOrdersLocked() As Boolean
        If IO.File.Exists(settingsOrder.PfadBestelldaten & "\" & "locked.lck") Then
            If objutil.showMessageYesNo("Diese Funktion wird bereits von einem anderem Rechner aus benutzt. Soll der Vorgang dennoch fortgesetzt werden?", "ACHTUNG", "Wareneingang fortsetzen", "Wareneingang abbrechen", MessageBoxStyle.Standard) = Windows.Forms.DialogResult.No Then
                Return True
            Else
                UnlockOrders()
            End If
        End If
        'Lock Bestellungen mit einer TextDatei
        Try
            objutil.FileWriteLine(settingsOrder.PfadBestelldaten, "locked.lck", "x", IO.FileMode.CreateNew)
            Return False
        Catch ex As Exception
            Return True
        End Try
    End Function

    ''' <summary>
    ''' Exceptions from the delete are ignored, so a missing lock file is not an error.
    ''' </summary>
    Private Sub UnlockOrders()
        Try
            IO.File.Delete(settingsOrder.PfadBestelldaten & "\" & "locked.lck")
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Selects the clicked order row and, on a right click, builds the context menu. The menu holds
    ''' print functions, supplier change, status change, copy and number change, each shown only
    ''' when the current order allows it.
    ''' </summary>
    Private Sub grdOrders_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdOrders.CellMouseDown
        ' DoEvents lets pending messages run before the row is selected.
        Application.DoEvents()
        Try
            If e.RowIndex >= 0 Then
                grdOrders.Rows(e.RowIndex).Selected = True
            End If
        Catch ex As Exception

        End Try
        If e.RowIndex > -1 Then
            If e.Button = Windows.Forms.MouseButtons.Right Then
                'Create Filters in MainMenu
                Dim PopUpMenu As New Quatero.Basis.Forms.PopUp(sender)

                ' The ELS creation entry appears only while a debugger is attached.
                If Debugger.IsAttached Then
                    PopUpMenu.AddItem("ELS erstellen", AddressOf elserstellen)
                End If

                'First Submenue Druckfunktionen
                Dim newPopUpMenuItemPrint As New Quatero.Basis.Forms.PopUpMenuItem("Druckfunktionen")

                newPopUpMenuItemPrint.AddItem("Liste der Verlagsbestellungen drucken", AddressOf printVerlagsbestellungen)
                newPopUpMenuItemPrint.AddItem("Liste aller Vormerkungen drucken", AddressOf printVormerkungen)
                newPopUpMenuItemPrint.AddItem("Liste aller Lagerbestellungen drucken", AddressOf printLagerbestellungen)
                newPopUpMenuItemPrint.AddItem("Liste aller Kundenreservierungen drucken", AddressOf printKundenReservierungen)

                'print single bestellung only if bestellung > 0
                Try
                    ' Printing the single order list is offered only when the order has positions;
                    ' an error while reading the order just leaves the entry out.
                    If getCurrentOrderFromDB().Positionen.Count > 0 Then
                        newPopUpMenuItemPrint.AddItem("Bestellliste drucken", AddressOf PrintBestelliste)
                    End If
                Catch ex As Exception

                End Try

                PopUpMenu.AddItemMenue(newPopUpMenuItemPrint)

                'Second Submenu Lieferantenwechsel

                Try
                    ' Supplier change is offered only for orders in status AO and only when one of
                    ' the four checked accesses has FTP sending enabled. Each supplier's entries
                    ' then depend on that supplier's own flag.
                    If getCurrentOrderFromDB().Status = "AO" Then
                        If (ObjectHandler.Grunddaten.KOEZugang.FTPSendenAktiv) Or (ObjectHandler.Grunddaten.KNVZugang.FTPSendenAktiv) Or (ObjectHandler.Grunddaten.UmbreitZugang.FTPSendenAktiv) Or (ObjectHandler.Grunddaten.BratavanZugang.FTPSendenAktiv) Then

                            Dim newPopupMenuItemLieferant As New Quatero.Basis.Forms.PopUpMenuItem("Lieferantenwechsel")

                            If ObjectHandler.Grunddaten.KOEZugang.FTPSendenAktiv Then
                                newPopupMenuItemLieferant.AddItem("Lieferantenwechsel zu KOE", AddressOf LieferantenWechelKOEPosition)
                                newPopupMenuItemLieferant.AddItem("Lieferantenwechsel zu KOE (Verlagsbestellung)", AddressOf LieferantenWechelKOE_Verlag_Position)
                            End If
                            If ObjectHandler.Grunddaten.KNVZugang.FTPSendenAktiv Then
                                newPopupMenuItemLieferant.AddItem("Lieferantenwechsel zu KNV", AddressOf LieferantenWechelKNVPosition)
                            End If
                            If ObjectHandler.Grunddaten.UmbreitZugang.FTPSendenAktiv Then
                                newPopupMenuItemLieferant.AddItem("Lieferantenwechsel zu Umbreit", AddressOf LieferantenWechelUmbreitPosition)
                            End If

                            If ObjectHandler.Grunddaten.BratavanZugang.FTPSendenAktiv Then
                                newPopupMenuItemLieferant.AddItem("Lieferantenwechsel zu Bratavan", AddressOf LieferantenWechelBratavanPosition)
                                newPopupMenuItemLieferant.AddItem("Lieferantenwechsel zu Bratavan (Verlagsbestellung)", AddressOf LieferantenWechelBratavan_Verlag_Position)
                            End If
                            If ObjectHandler.Grunddaten.IBUZugang.FTPSendenAktiv Then
                                newPopupMenuItemLieferant.AddItem("Lieferantenwechsel zu IBU", AddressOf LieferantenWechelIBUPosition)
                            End If
                            PopUpMenu.AddItemMenue(newPopupMenuItemLieferant)

                        End If
                    End If
                Catch ex As Exception

                End Try


                'Third Submenu "Bearbeiten"
                Dim newPopupMenuItemDB As New Quatero.Basis.Forms.PopUpMenuItem("Bearbeiten")

                'Submenu BSB Status ändern
                Dim newPopUpMenuStatusAendern As New Quatero.Basis.Forms.PopUpMenuItem("Vorgangstatus ändern in ...")
                ' Allowed transitions: AO to BE; BE to AO or XX; LL and LT to XX only. Any other
                ' status gets an empty submenu.
                Select Case getCurrentOrderFromDB().Status

                    Case "AO"
                        ' Status kann nur nach BE geändert werden
                        newPopUpMenuStatusAendern.AddItem("BE", AddressOf StatusAendernBE)
                    Case "BE"
                        'Status kann entweder nach AO oder XX geändert werden
                        newPopUpMenuStatusAendern.AddItem("AO", AddressOf StatusAendernAO)
                        newPopUpMenuStatusAendern.AddItem("XX", AddressOf statusAendernXX)
                    Case "LL", "LT"
                        'nur nach XX
                        newPopUpMenuStatusAendern.AddItem("XX", AddressOf statusAendernXX)
                End Select

                newPopupMenuItemDB.AddItemMenue(newPopUpMenuStatusAendern)

                newPopupMenuItemDB.AddItem("In neuen offenen Vorgang kopieren", AddressOf copyVorgang)


                ' Changing the receipt numbers is offered only for LL, LT and XX.
                Select Case getCurrentOrderFromDB().Status

                    Case "LL", "LT", "XX"
                        newPopupMenuItemDB.AddItem("Lieferscheinnummer/Rechnungsnnummer ändern", AddressOf WENummerAendern)
                End Select

                PopUpMenu.AddItemMenue(newPopupMenuItemDB)
                PopUpMenu.Show()

            End If
        End If


    End Sub
    ''' <summary>
    ''' Parameterless wrappers, so each target status can be registered as a popup callback for
    ''' statusAendern.
    ''' </summary>
    Private Sub StatusAendernAO()
        statusAendern("AO")
    End Sub
    Private Sub StatusAendernBE()
        statusAendern("BE")
    End Sub
    Private Sub statusAendernXX()

        statusAendern("XX")
    End Sub

End Class
