' Builds supplier orders from lists of articles and drives the order book window. createOrder
' sorts the articles by supplier and fills one open "AO" order per supplier. Each order is stored
' through objutil.saveOrder as a numbered ".ord" file and in objDB, and createOrder releases the
' order book lock before it returns. The grid handlers reload the selected order by its VorgangNr
' and show its positions. Several handlers share form state: blnKeyPressed, lngSelectedPosition
' (set on a mouse click in the positions grid), m_CurOrder, and the filter list used while
' blnFilterAktiv is on. Archiving moves a file into the "archived\" subfolder with status "XX",
' and grouping merges positions.
Imports LibrasFTPDLL
Imports WMPLib
Imports Microsoft.Office.Interop
Imports Microsoft.VisualBasic
Imports Quatero.Basis.Forms
Imports Quatero.Basis
Imports System.ServiceModel
Imports System.Runtime.InteropServices
Imports Quatero.Controls

Partial Public Class GALRIVIK_OrderV2
    Inherits System.Windows.Forms.Form

#Region "Erstellen neuer Bestellung aus dem Bestellkeller"

    ''' <summary>
    ''' The list is walked with one working order, objAOwork. When the supplier changes, the
    ''' finished order is saved and the open order for the next article is fetched. If none exists,
    ''' CreateNewVorgang creates one that already holds the article. Returns False if creation fails
    ''' or any exception occurs. nichtDrucken = True skips the print list. Passing
    ''' SofortBestDeaktivieren = False, with the setting on, sends the last working order at once.
    ''' </summary>
    Public Function createOrder(ByVal listArtikel As List(Of clsBaseArtikel), Optional nichtDrucken As Boolean = False, Optional SofortBestDeaktivieren As Boolean = True) As Boolean
        ' Es kommt eine Liste an Artikeln
        ' Auf Position testen; von allen Positionen die BestellenBei-Eigenschaft zu einem Array zusammenstellen
        ' Für alle unterschiedlichen BestellenBeis jeweils eine eigene Bestellung im Statut AO anlegen
        ' Eine Bestellung kann beim Anlegen noch mehrere Artikel haben, solange keine Bestellung initait wurde
        ' Sobald eine Bestellung initiated wurde, muss die verbleibende Liste wieder auf Null gesetzt werden und 
        ' von vorne durchlaufen
        initListOrder(False, True, False)

        Dim intKoe As Integer
        Dim objXML As New clsXML
        Dim objAO As clsBaseOrder
        Dim objAOwork As clsBaseOrder
        Dim i As Integer
        Dim j As Integer

        objAOwork = Nothing
        intKoe = 0
        objAO = Nothing
        ' Sorting puts all articles for one supplier next to each other, so each supplier's order
        ' is saved once at the switch. For example, suppliers A, B, A become A, A, B, and both A
        ' articles land in the same working order.
        listArtikel = listArtikel.OrderBy(Function(x) x.BestellenBei).ThenBy(Function(x) x.ISBN).ToList()
        Try
            For j = 0 To listArtikel.Count - 1
                If Not objAOwork Is Nothing Then
                    ' Compares the working order's supplier with the article's BestellenBei. Only
                    ' a change triggers a save and a new lookup.
                    If objAOwork.Barsortiment <> listArtikel(j).BestellenBei Then
                        ' aktuelle Auftragsoriginal in Datei schreiben und sperren
                        objutil.saveOrder(objAOwork, settingsOrder.PfadBestelldaten, objDB, True)
                        ' Neues Auftragsoriginal aufmachen
                        objAOwork = getOffenerAO(listArtikel(j))
                    End If
                Else
                    ' Reached only on the first article, when there is no working order yet.
                    objAOwork = getOffenerAO(listArtikel(j))
                End If

                ' Nothing here means getOffenerAO found no order for this article. The new Vorgang
                ' is created with the article as its only position. It is then fetched again, so
                ' the article is not added a second time, and later articles of the same supplier
                ' are appended to it.
                If objAOwork Is Nothing Then
                    ' Nein - Neuen Bestellvorgang zum Lieferanten erstellen
                    If CreateNewVorgang(listArtikel(j)) = False Then
                        ' The order book lock is released before this early return, just as it is
                        ' on success and in the Catch.
                        objDB.LockBestellbuch(False)
                        Return False
                    End If
                    objAOwork = getOffenerAO(listArtikel(j))
                Else
                    ' Position anfügen
                    If objAOwork.Positionen Is Nothing Then
                        ' An order loaded without a position list gets an empty one, so the Add
                        ' below works.
                        objAOwork.Positionen = New List(Of clsBaseArtikel)
                    End If
                    objAOwork.Positionen.Add(listArtikel(j))
                    ' Renumbers every position from 1 after each add. For example, a third article
                    ' added to two positions gives LfdNrIntern 1, 2, 3. These numbers are the key
                    ' used later to find the selected grid position.
                    For i = 0 To objAOwork.Positionen.Count - 1
                        objAOwork.Positionen(i).LfdNrIntern = i + 1
                    Next
                    ' Wenn es sich um eine Könemann-Bestellung handelt, müssen wir hochzählen, wieviele Positionen insgesamt geordert sind
                    If objAOwork.Barsortiment = BestellenBeiBarsortiment.Könemann Or objAOwork.Barsortiment = BestellenBeiBarsortiment.Könemann_Verlag Then
                        ' Holds the position count of the current Könemann order for the warning
                        ' at the end.
                        intKoe = objAOwork.Positionen.Count
                    End If
                    ' The total is recomputed from all positions rather than increased by the new
                    ' one.
                    objAOwork.GesmtPreis = getGesamtPreis(objAOwork.Positionen)
                End If
            Next

            ' The loop saves only on a supplier change, so the last supplier's order is saved
            ' here.
            objutil.saveOrder(objAOwork, settingsOrder.PfadBestelldaten, objDB, True)

            If nichtDrucken = False Then
                If settingsOrder.ActivatePrintList Then
                    If settingsOrder.AskToPrintList Then
                        ObjectHandler.WaitHandler.close()
                        If objutil.showMessageYesNo("Soll für die übertragenen Artikel eine Artikelliste gedruckt werden?", "Drucken", "Artikelliste drucken", "Nicht drucken", MessageBoxStyle.Standard) = MsgBoxResult.Yes Then
                            ' Only the last working order is passed, together with the full sorted
                            ' article list. Print options are shown only in this asked-for case.
                            printBestellliste(objAOwork, listArtikel, True)
                        End If
                    Else
                        printBestellliste(objAOwork, listArtikel)
                    End If
                End If
            End If
            ' Reloads the order grid so new and changed orders appear.
            LoadAllorders(True, True)
            ' Immediate sending needs both the setting and a caller that passed
            ' SofortBestDeaktivieren = False (the default is True). SofortBestLief is set before
            ' BestellungStarten runs, and only objAOwork is started.
            If ObjectHandler.Grunddaten.SettingsOrder.SofortBestAktiv And Not SofortBestDeaktivieren Then
                SofortBestLief = True
                BestellungStarten(objAOwork)
            End If
            objDB.LockBestellbuch(False)
            ' For example, 201 Könemann positions triggers the push warning and 200 does not. The
            ' warning is passed the value 20.
            If intKoe > 200 Then
                objutil.showPushInfo("ACHTUNG: Aktuell befinden sich " & intKoe.ToString & " Positionen im Bestellvorgang bei Könemann. " &
                   "Wir empfehlen aufgrund der Verarbeitungsstruktur bei Könemann den Vorgang baldmöglichst abzusenden.", 20)
            End If
            Return True
        Catch ex As Exception
            ' Orders already saved inside the loop stay saved. The failure is only logged, the
            ' lock is released and False is returned.
            LogDB.LogEintrag(LOGMODUL.ORDER, "Fehler beim Erstellen einer Bestellung - " & ex.Message)
            objDB.LockBestellbuch(False)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' A new printing service is created for each print request.
    ''' </summary>
    Private Sub printBestellliste(order As clsBaseOrder, Optional lst As List(Of clsBaseArtikel) = Nothing, Optional showPrintOptions As Boolean = False)

        Dim objPrintService As New clsPrintingService()
        objPrintService.printBestellListe(order, lst, showPrintOptions)
        objPrintService = Nothing
    End Sub

    ''' <summary>
    ''' Works in two steps: objDB.getAO looks up an order record for the article. That order is then
    ''' reloaded in full by its VorgangNr from its ".ord" file, with getOrderByVorgangnr falling
    ''' back to the database. Returns Nothing when objDB.getAO finds nothing.
    ''' </summary>
    Public Function getOffenerAO(ByVal artikel As clsBaseArtikel) As clsBaseOrder

        Dim objTmpOrder As clsBaseOrder
        'Suche in meinem Bestellbuch, ob es zu dieser ISBN schon eine Bestellung
        'gibt und deren Status noch ungleich BS ist

        objTmpOrder = objDB.getAO(artikel)
        If objTmpOrder Is Nothing = False Then
            getOffenerAO = getOrderByVorgangnr(objTmpOrder.VorgangNr, True)
        Else
            getOffenerAO = Nothing
        End If

    End Function

    ''' <summary>
    ''' Creates an open order with this single article (LfdNrIntern 1), status "AO", not closed, for
    ''' the article's supplier. The result of saveOrder is returned, and createOrder aborts on
    ''' False.
    ''' </summary>
    Private Function CreateNewVorgang(ByVal artikel As clsBaseArtikel) As Boolean

        Dim objAO As New clsBaseOrder
        Dim j As Integer

        objAO.Positionen = New List(Of clsBaseArtikel)
        objAO.Positionen.Add(artikel)
        For j = 0 To objAO.Positionen.Count - 1
            objAO.Positionen(j).LfdNrIntern = j + 1
        Next
        ' objDB supplies the next VorgangNr. A value of -1 switches to scanning the ".ord" files
        ' with getNewVorgangNr.
        objAO.VorgangNr = objDB.getNewVorgangNr
        If objAO.VorgangNr = -1 Then
            objAO.VorgangNr = getNewVorgangNr()
        End If
        objAO.BestellungGeschlossen = False
        objAO.Status = "AO"
        objAO.GesmtPreis = getGesamtPreis(objAO.Positionen)
        objAO.Barsortiment = artikel.BestellenBei
        Return objutil.saveOrder(objAO, settingsOrder.PfadBestelldaten, objDB, True)

    End Function

    Private Function getNewInterneNrForArtikel(ByVal objorder As clsBaseOrder) As Integer

        Dim lngTmpInterneNr As Integer
        Dim i As Integer

        lngTmpInterneNr = 1
        If objorder Is Nothing = False Then

            For i = 0 To objorder.Positionen.Count
                lngTmpInterneNr = lngTmpInterneNr + 1
            Next
        End If
        Return lngTmpInterneNr

    End Function

    ''' <summary>
    ''' Returns the highest numeric ".ord" file name in the order folder and its "archived\"
    ''' subfolder, plus one. For example, 10005.ord and archived\10012.ord give 10013. With no files
    ''' found the result is 10000. Any exception, such as a missing folder or a non-numeric name,
    ''' ends the scan and keeps the highest number found so far.
    ''' </summary>
    Private Function getNewVorgangNr() As Long

        Dim lngTmpOrderNr As Long
        Dim strTmpFile As String
        Dim strTmpArchivedFile As String
        Dim arrArchiv() As String
        Dim varTmpFile As Object
        lngTmpOrderNr = 0
        Try
            arrArchiv = System.IO.Directory.GetFiles(settingsOrder.PfadBestelldaten, "*.ord")
            For Each varTmpFile In arrArchiv
                strTmpFile = CStr(varTmpFile)
                ' The file name without ".ord" is converted with CLng and kept if it is larger
                ' than the current maximum.
                If CLng(Replace(objutil.getFileName(strTmpFile), ".ord", "")) > lngTmpOrderNr Then lngTmpOrderNr = CLng(Replace(objutil.getFileName(strTmpFile), ".ord", ""))
            Next
            ' Archived orders are scanned too, so a number is not reused after its order was
            ' archived.
            arrArchiv = System.IO.Directory.GetFiles(settingsOrder.PfadBestelldaten & "archived\", "*.ord")
            For Each varTmpFile In arrArchiv
                strTmpArchivedFile = CStr(varTmpFile)
                If CLng(Replace(objutil.getFileName(strTmpArchivedFile), ".ord", "")) > lngTmpOrderNr Then lngTmpOrderNr = CLng(Replace(objutil.getFileName(strTmpArchivedFile), ".ord", ""))
            Next
        Catch ex As Exception

        End Try

        If lngTmpOrderNr = 0 Then
            lngTmpOrderNr = 10000
        Else
            lngTmpOrderNr = lngTmpOrderNr + 1
        End If
        Return lngTmpOrderNr

    End Function

    ''' <summary>
    ''' Sums the first price's VKBrutto times MengeBestellen over all positions and rounds the sum
    ''' to two decimals. For example, 12.99 × 2 + 5.50 × 1 = 31.48. A position whose price cannot be
    ''' read adds nothing, and an empty list gives 0.
    ''' </summary>
    Private Function getGesamtPreis(ByVal listArtikel As List(Of clsBaseArtikel)) As Double

        Dim i As Integer
        Dim dblTmpPreis As Double
        dblTmpPreis = 0
        For i = 0 To listArtikel.Count - 1
            Try
                dblTmpPreis = dblTmpPreis + listArtikel(i).Preise(0).VKBrutto * listArtikel(i).MengeBestellen
            Catch ex As Exception
            End Try
        Next
        getGesamtPreis = Math.Round(dblTmpPreis, 2)

    End Function

#End Region

#Region "Eventsteuerung auf unserem Datagrid"

    ''' <summary>
    ''' While an arrow key is held down, KeyDown has set blnKeyPressed, so the positions are not
    ''' reloaded for each row passed. KeyUp then loads the positions once for the row finally
    ''' reached. Errors are ignored.
    ''' </summary>
    Private Sub grdOrders_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdOrders.SelectionChanged
        Try
            If blnKeyPressed = False Then
                loadPositions(getCurrentOrderFromFile)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Clears the flag and loads the positions of the order now selected, reading it from its file.
    ''' </summary>
    Private Sub grdOrders_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdOrders.KeyUp
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            blnKeyPressed = False
            loadPositions(getCurrentOrderFromFile)
        End If
    End Sub

    ''' <summary>
    ''' Blocks reloading in SelectionChanged until the arrow key is released.
    ''' </summary>
    Private Sub grdOrders_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdOrders.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            blnKeyPressed = True
        End If
    End Sub

#End Region

    Private Sub grdPositionen_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdPositionen.KeyDown
        If e.KeyCode = Keys.Delete Then
            ' The position deleted is the row stored in lngSelectedPosition.
            DeleteCurrentPosition()
        End If
    End Sub

    ''' <summary>
    ''' Only orders still in status "AO" can be changed. The position is found by the LfdNrIntern in
    ''' the first cell of the row at lngSelectedPosition. A cloned copy supplies the text for the
    ''' confirmation. After a Yes, the position is looked up again, removed and the order saved.
    ''' Returns True only when a position was removed.
    ''' </summary>
    Private Function DeletePositionFromOrder(ByVal order As clsBaseOrder) As Boolean

        If order.Status <> "AO" Then
            objutil.showMessageOK("Diese Position kann nicht gelöscht werden. Bestellung wurde bereits versendet.", "Nicht möglich")
            Return False
        End If

        Try
            Dim lngArtikelNr As Long
            Dim strSicherheitsAbfrageText As String
            strSicherheitsAbfrageText = "<<UNBEKANNTER ARTIKEL>>"
            lngArtikelNr = grdPositionen.Rows(lngSelectedPosition).Cells(0).Value
            Try
                Dim tmpArtikel As clsBaseArtikel
                ' A failed lookup returns False before the user is asked anything.
                tmpArtikel = CType(ArtikelHandler.getArtikelViaInterneNummer(getLfdNrInternFromCurrentPosition, order.Positionen, False).Clone, clsBaseArtikel)
                If tmpArtikel Is Nothing Then
                    Return False
                Else
                    strSicherheitsAbfrageText = objutil.getArtikelnummerString(tmpArtikel) & vbCrLf & tmpArtikel.Titel
                End If
            Catch ex As Exception
                Return False
            End Try


            If objutil.showMessageYesNo("Soll diese Position gelöscht werden?" & vbCrLf & strSicherheitsAbfrageText, "Löschen", "Position löschen", "Position nicht löschen", MessageBoxStyle.Standard) = MsgBoxResult.Yes Then
                LogDB.LogEintrag(LOGMODUL.ORDER, "Soll diese Position gelöscht werden?" & vbCrLf & strSicherheitsAbfrageText & " - Frage wurde mit Ja beantwortet, Position wird gelöscht")
                ' The position is looked up again in order.Positionen for the removal. The clone
                ' above was only used for the confirmation text.
                order.Positionen.Remove(ArtikelHandler.getArtikelViaInterneNummer(getLfdNrInternFromCurrentPosition, order.Positionen, True))
                ' The total, the saved file, the order row's price cell and the positions grid are
                ' all updated from the changed order.
                order.GesmtPreis = getGesamtPreis(order.Positionen)
                objutil.saveOrder(order, settingsOrder.PfadBestelldaten, objDB, True)
                ' Only the "Gesamtpreis" cell of the selected order row is changed, so the order
                ' grid is not reloaded.
                grdOrders.SelectedRows(0).Cells("Gesamtpreis").Value = Format(order.GesmtPreis, "0.00")
                loadPositions(order)
                Return True
            End If
        Catch ex As Exception

            Return False
        End Try

        Return False
    End Function

#Region "Bestellausgang mit grid startlit"


    ''' <summary>
    ''' An order still in "AO" needs one confirmation. Any other status needs a second, warning
    ''' confirmation. The grid is reloaded after the first Yes, even if the second answer is No.
    ''' </summary>
    Private Sub deleteOrder(ByVal objOrder As clsBaseOrder)

        If objutil.showMessageYesNo("Soll die Bestellung mit der VorgangNr " & objOrder.VorgangNr & " wirklich gelöscht werden? Alle darin gespeicherten Positionen gehen verloren!", "Wirklich löschen?", "Bestellung löschen", "Nicht löschen", MessageBoxStyle.Standard) = MsgBoxResult.Yes Then

            If objOrder.Status <> "AO" Then
                If objutil.showMessageYesNo("ACHTUNG: Wenn Sie diesen schon bestellten Vorgang löschen, haben Sie eine Lücke im Bestellsystem. Vorgang wirklich löschen?", "ACHTUNG", "Bestellvorgang löschen", "Bestellvorgang nicht löschen", MessageBoxStyle.Standard) = MsgBoxResult.Yes Then
                    killOrder(objOrder.VorgangNr.ToString)
                End If
            Else
                killOrder(objOrder.VorgangNr.ToString)
            End If

            LoadAllorders(False, False)
        End If

    End Sub

    ''' <summary>
    ''' The ".ord" file goes to the paper bin only when the database deletion returns True. Errors
    ''' are ignored.
    ''' </summary>
    Private Sub killOrder(ByVal VorgangNr As String)

        Try

            If objDB.deleteOrderByVorgangNr(VorgangNr) = True Then
                objutil.SendFileToPaperBin(settingsOrder.PfadBestelldaten & "\" & VorgangNr & ".ord")
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Reads the VorgangNr from the first cell of the first selected order row and loads the order
    ''' from the database only. The result is also kept in m_CurOrder. Any error, such as no
    ''' selected row, returns Nothing. DoEvents processes pending window messages before the row is
    ''' read.
    ''' </summary>
    Private Function getCurrentOrderFromDB() As clsBaseOrder
        Try
            System.Windows.Forms.Application.DoEvents()
            Dim varVorgangnummer As Long
            varVorgangnummer = grdOrders.SelectedRows(0).Cells(0).Value
            m_CurOrder = getOrderByVorgangnr(varVorgangnummer, False)
            getCurrentOrderFromDB = m_CurOrder
        Catch ex As Exception
            getCurrentOrderFromDB = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same as getCurrentOrderFromDB, but the order is read from its ".ord" file first and from the
    ''' database only as a fallback.
    ''' </summary>
    Private Function getCurrentOrderFromFile() As clsBaseOrder
        Try
            System.Windows.Forms.Application.DoEvents()
            Dim varVorgangnummer As Long
            varVorgangnummer = CLng(grdOrders.SelectedRows(0).Cells(0).Value)
            m_CurOrder = getOrderByVorgangnr(varVorgangnummer, True)
            getCurrentOrderFromFile = m_CurOrder
        Catch ex As Exception
            getCurrentOrderFromFile = Nothing
        End Try
    End Function

    ''' <summary>
    ''' While a filter is active, only the in-memory filter list is searched, and a miss returns
    ''' Nothing. Otherwise fromFile reads the active ".ord" file, then the one in "archived\", then
    ''' the database. For example, 10013 is read from archived\10013.ord once the active file is
    ''' gone. A VorgangNr of 0 counts as not found.
    ''' </summary>
    Private Function getOrderByVorgangnr(ByVal vorgangnr As Long, fromFile As Boolean) As clsBaseOrder

        Dim objTempOrder As New clsBaseOrder
        Dim i As Integer
        If blnFilterAktiv Then
            For i = 0 To objFilterListOrders.Count - 1
                If objFilterListOrders(i).VorgangNr = vorgangnr Then Return objFilterListOrders(i)
            Next
            objTempOrder = Nothing
        Else
            Try
                If fromFile = True Then
                    If System.IO.File.Exists(settingsOrder.PfadBestelldaten & vorgangnr & ".ord") Then
                        objTempOrder = CType(objXML.SoapDeserialize(settingsOrder.PfadBestelldaten & vorgangnr & ".ord", objTempOrder.GetType), clsBaseOrder)
                    Else
                        objTempOrder = CType(objXML.SoapDeserialize(settingsOrder.PfadBestelldaten & "archived\" & vorgangnr & ".ord", objTempOrder.GetType), clsBaseOrder)
                    End If

                    ' An order that could not be deserialized is looked up in the database
                    ' instead.
                    If objTempOrder Is Nothing Then
                        objTempOrder = objDB.getOrderByVorgangNr(vorgangnr)
                    End If

                Else
                    objTempOrder = objDB.getOrderByVorgangNr(vorgangnr)
                End If

                ' If the lookup returned Nothing, reading VorgangNr throws, and the Catch also
                ' returns Nothing.
                If objTempOrder.VorgangNr <> 0 Then
                    Return objTempOrder
                End If
                objTempOrder = Nothing
            Catch ex As Exception
                objTempOrder = Nothing
            End Try
        End If
        Return objTempOrder
    End Function

    ''' <summary>
    ''' Returns the first cell of the row at lngSelectedPosition as text. This cell holds the
    ''' LfdNrIntern used to find a position in the order's list.
    ''' </summary>
    Private Function getLfdNrInternFromCurrentPosition() As String
        Try
            Return grdPositionen.Rows(lngSelectedPosition).Cells(0).Value.ToString
        Catch ex As Exception
            Return 0
        End Try
    End Function

    Private Sub SwitchToArtikeldetail()
        Dim tmpArtikel As clsBaseArtikel

        ' The order is reloaded from its file, and the position is found by its LfdNrIntern before
        ' the main form switches to the single-article view.
        tmpArtikel = ArtikelHandler.getArtikelViaInterneNummer(getLfdNrInternFromCurrentPosition, getCurrentOrderFromFile.Positionen, True)
        If tmpArtikel Is Nothing = False Then
            ObjectHandler.MainForm.BringToFront()

            ObjectHandler.MainForm.setAnsicht_Einzel()
            ObjectHandler.showDetailArtikel(tmpArtikel, ObjectHandler.Grunddaten.Allgemein.RabattImmerAnzeigen, False, True)
        End If
    End Sub

    Private Sub cmd_BestellungLöschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_BestellungLöschen.Click
        Dim objOrder As clsBaseOrder
        ' Deletion works on the database version of the selected order.
        objOrder = getCurrentOrderFromDB()
        If objOrder Is Nothing = False Then
            Try
                deleteOrder(objOrder)
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub cmd_Archivieren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Archivieren.Click
        ' Archiving starts from the file version of the selected order.
        VorgangArchivieren(getCurrentOrderFromFile, True)
    End Sub

    ''' <summary>
    ''' With mitFrage the user confirms first. Both paths reload the grid after archiving.
    ''' </summary>
    Private Sub VorgangArchivieren(ByRef order As clsBaseOrder, ByVal mitFrage As Boolean)
        If Not order Is Nothing Then
            If mitFrage Then
                If objutil.showMessageYesNo("Soll der Vorgang jetzt archiviert werden?", "ACHTUNG", "Bestellvorgang archivieren", "Bestellvorgang nicht archivieren", MessageBoxStyle.Standard) = MsgBoxResult.Yes Then
                    archivieren(order, True)
                End If
            Else
                archivieren(order, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The order is reloaded by VorgangNr, and because it is passed ByRef, the caller's reference
    ''' is replaced. It is saved with status "XX" into "archived\". The active file is deleted only
    ''' once the archived file exists, so a failed save leaves the active file in place. After that,
    ''' getOrderByVorgangnr finds the order in the archive.
    ''' </summary>
    Private Sub archivieren(ByRef order As clsBaseOrder, ByVal mitReload As Boolean)
        order = getOrderByVorgangnr(order.VorgangNr, True)
        If Not order Is Nothing Then
            order.Status = "XX"
            objutil.saveOrder(order, settingsOrder.PfadBestelldaten & "archived\", objDB, True)
            If System.IO.File.Exists(settingsOrder.PfadBestelldaten & "archived\" & order.VorgangNr.ToString & ".ord") Then
                System.IO.File.Delete(settingsOrder.PfadBestelldaten & order.VorgangNr.ToString & ".ord")
            End If
        End If

        If mitReload Then
            LoadAllorders(False, False)
        End If

    End Sub

#End Region

#Region "Bedienbuttons"

    Private Sub cmd_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Exit.Click
        Me.Close()
    End Sub

    Private Sub cmd_Bestellen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Bestellen.Click
        ' The button stays disabled while sending runs. The lock is released afterwards, even when
        ' BestellungStarten throws.
        cmd_Bestellen.Enabled = False
        Try
            BestellungStarten(Nothing)
        Catch ex As Exception
        End Try
        objDB.LockBestellbuch(False)
        cmd_Bestellen.Enabled = True
    End Sub

#End Region

#Region "Positionen - Grid Eventsteuerung"

    Private Sub grdPositionen_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdPositionen.DoubleClick

        ' Positions are edited only in orders whose database status is still "AO".
        If getCurrentOrderFromDB().Status = "AO" Then
            positionAendern()
        End If

    End Sub

    ''' <summary>
    ''' Any mouse button records the row in lngSelectedPosition and selects it, which the other
    ''' position handlers rely on. A right click builds the context menu from the database version
    ''' of the order. Edit items appear only for "AO" orders, while "Position löschen" is always
    ''' added. Supplier switch items appear only for orders not placed with Buchfreund and only when
    ''' at least one of the four FTP accesses is active.
    ''' </summary>
    Private Sub grdPositionen_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdPositionen.CellMouseDown

        Dim objPopUp As PopUp
        Dim objPMI As PopUpMenuItem
        Dim objPMISub As PopUpMenuItem
        Dim objPositionVergleich As clsBaseArtikel
        Dim objOrder As clsBaseOrder
        Dim objPMIPrint As PopUpMenuItem

        If e.RowIndex >= 0 Then
            lngSelectedPosition = e.RowIndex
            grdPositionen.SelectRow(e.RowIndex)
            If e.Button = Windows.Forms.MouseButtons.Right Then

                objPopUp = New PopUp(Me)
                If e.ColumnIndex <> grdPositionen.ColumnCount - 1 Then
                    ' The clicked cell's text becomes the search term for the standard items added
                    ' further down. The last column is excluded from this, as it is from those
                    ' items.
                    ObjectHandler.InternetSuchbegriff = CStr(CType(sender, DataGridView).Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                End If

                objOrder = getCurrentOrderFromDB()

                objPMIPrint = New PopUpMenuItem("Drucken")

                objPMIPrint.AddItem("Artikdeldetails drucken", AddressOf printArtikelDetails)
                objPMIPrint.AddItem("Bestellliste drucken", AddressOf PrintBestelliste)
                objPopUp.AddItemMenue(objPMIPrint)

                objPMI = New PopUpMenuItem("Bearbeiten...")
                If objOrder.Status = "AO" Then
                    objPMI.AddItem("Position ändern", AddressOf positionAendern)
                    objPMI.AddItem("Positionen nach ISBN/EAN gruppieren", AddressOf groupPositions)
                    objPMI.AddItem("Vormerkkennzeichen für jede Position setzen", AddressOf setVormerkkennzeichenAll)
                    If (objOrder.Barsortiment = BestellenBeiBarsortiment.Könemann Or objOrder.Barsortiment = BestellenBeiBarsortiment.Könemann_Verlag) Then
                        ' The Könemann stock-order flag is offered only when a stock
                        ' Verkehrsnummer is configured.
                        If ObjectHandler.Grunddaten.KOEZugang.propVerkehrsnummerLager <> "" Then
                            objPMI.AddItem("Lagerbestellkennzeichen für jede Position setzen", AddressOf setLagerKennzeichenAll)
                        End If
                    End If
                End If
                objPMI.AddItem("Position löschen", AddressOf DeleteCurrentPosition)
                objPMI.AddItemSeperator()
                If ObjectHandler.Grunddaten.KOEZugang.FTPSendenAktiv Then objPMI.AddItem("Kopieren/Verschieben zu Könemann", AddressOf UmbestellenKOE)
                If ObjectHandler.Grunddaten.KNVZugang.FTPSendenAktiv Then objPMI.AddItem("Kopieren/Verschieben zu KNV", AddressOf UmbestellenKNV)
                If ObjectHandler.Grunddaten.UmbreitZugang.FTPSendenAktiv Then objPMI.AddItem("Kopieren/Verschieben zu Umbreit", AddressOf UmbestellenUmbreit)
                If ObjectHandler.Grunddaten.BratavanZugang.FTPSendenAktiv Then objPMI.AddItem("Kopieren/Verschieben zu Bratavan", AddressOf UmbestellenBratavan)
                objPopUp.AddItemMenue(objPMI)

                objPMISub = New PopUpMenuItem("Bestandsabfrage")
                objPositionVergleich = getCurPosition()
                If Not objPositionVergleich Is Nothing = True Then
                    ' A stock query for a single position is offered only when it has both ISBN
                    ' and EAN.
                    If nz(objPositionVergleich.ISBN, "") <> "" And nz(objPositionVergleich.EAN, "") <> "" Then objPMISub.AddItem("Bestandsabfrage starten", AddressOf checkBestaende)
                End If
                If objOrder.Barsortiment <> BestellenBeiBarsortiment.Buchfreund Then objPMISub.AddItem("Bestandsabfrage aller Artikel starten", AddressOf checkBestaendeAllPositions)
                objPopUp.AddItemMenue(objPMISub)
                If objOrder.Barsortiment <> BestellenBeiBarsortiment.Buchfreund Then
                    If ObjectHandler.Grunddaten.KOEZugang.FTPSendenAktiv Or
                        ObjectHandler.Grunddaten.KNVZugang.FTPSendenAktiv Or
                        ObjectHandler.Grunddaten.UmbreitZugang.FTPSendenAktiv Or
                        ObjectHandler.Grunddaten.BratavanZugang.FTPSendenAktiv Then
                        Dim objPMI2 As New PopUpMenuItem("Lieferantenwechsel")
                        If ObjectHandler.Grunddaten.KOEZugang.FTPSendenAktiv Then
                            objPMI2.AddItem("Lieferantenwechsel zu Könemann", AddressOf LieferantenWechelKOEPosition)
                            objPMI2.AddItem("Lieferantenwechsel zu Könemann (Verlagsbestellung)", AddressOf LieferantenWechelKOE_Verlag_Position)

                        End If
                        If ObjectHandler.Grunddaten.KNVZugang.FTPSendenAktiv Then objPMI2.AddItem("Lieferantenwechsel zu KNV", AddressOf LieferantenWechelKNVPosition)
                        If ObjectHandler.Grunddaten.UmbreitZugang.FTPSendenAktiv Then objPMI2.AddItem("Lieferantenwechsel zu Umbreit", AddressOf LieferantenWechelUmbreitPosition)
                        If ObjectHandler.Grunddaten.BratavanZugang.FTPSendenAktiv Then
                            objPMI2.AddItem("Lieferantenwechsel zu Bratavan", AddressOf LieferantenWechelBratavanPosition)
                            objPMI2.AddItem("Lieferantenwechsel zu Bratavan (Verlagsbestellung)", AddressOf LieferantenWechelBratavan_Verlag_Position)

                        End If

                        ' The IBU item sits inside the block above, so it is offered only when one
                        ' of the four other accesses is also active.
                        If ObjectHandler.Grunddaten.IBUZugang.FTPSendenAktiv Then objPMI2.AddItem("Lieferantenwechsel zu IBU", AddressOf LieferantenWechelIBUPosition)
                        objPopUp.AddItemMenue(objPMI2)
                    End If
                End If

                If e.ColumnIndex <> grdPositionen.ColumnCount - 1 Then objutil.addPopUpStandardItems(objPopUp)

                objPopUp.Show()

            End If
        End If
    End Sub

    ''' <summary>
    ''' Merges positions with the same ISBN, or else the same EAN, with hyphens removed before
    ''' comparing. Quantities are summed, and the merged entry's Abholername and Bestellkennzeichen
    ''' are cleared. For example, "3-12-345" × 2, "312345" × 1 and "999" × 4 become 312345 × 3 and
    ''' 999 × 4. Each group starts from a clone of its first occurrence.
    ''' </summary>
    Private Sub groupPositions()
        Dim lngTmp As Integer
        Dim blnFound As Boolean
        Dim listTmp As New List(Of clsBaseArtikel)
        Dim objOrder As clsBaseOrder = Nothing
        blnFound = False
        If objutil.showMessageYesNo("ACHTUNG: Wenn Sie die Positionen gruppieren lassen, gehen Bestellzeichen und Kundenzuordnung verloren", "Positionen Gruppieren", "Positionen Gruppieren", "Gruppieren abbrechen", MessageBoxStyle.PictureExclamation) = MsgBoxResult.Yes Then

            objOrder = getCurrentOrderFromFile()
            If objOrder Is Nothing = False Then
                Dim listPositonen As List(Of clsBaseArtikel) = objOrder.Positionen
                If listPositonen Is Nothing = False Then
                    If listPositonen.Count > 0 Then
                        listTmp.Add(CType(listPositonen(0).Clone, clsBaseArtikel))
                        Try
                            For i As Integer = 1 To listPositonen.Count - 1
                                lngTmp = listTmp.Count - 1
                                For j As Integer = 0 To lngTmp
                                    ' nz is given "+" on one side and "-" on the other, so a value
                                    ' nz replaces never matches the value replaced on the other
                                    ' side.
                                    If nz(listTmp(j).ISBN.Replace("-", ""), "+") = nz(listPositonen(i).ISBN.Replace("-", ""), "-") Then
                                        listTmp(j).MengeBestellen = listTmp(j).MengeBestellen + listPositonen(i).MengeBestellen
                                        listTmp(j).Abholername = ""
                                        listTmp(j).Bestellkennzeichen = ""
                                        blnFound = True
                                        Exit For
                                    ElseIf nz(listTmp(j).EAN.Replace("-", ""), "+") = nz(listPositonen(i).EAN.Replace("-", ""), "-") Then
                                        listTmp(j).MengeBestellen = listTmp(j).MengeBestellen + listPositonen(i).MengeBestellen
                                        listTmp(j).Abholername = ""
                                        listTmp(j).Bestellkennzeichen = ""
                                        blnFound = True
                                        Exit For
                                    End If
                                Next
                                If Not blnFound Then listTmp.Add(CType(listPositonen(i).Clone, clsBaseArtikel))
                                blnFound = False
                            Next
                        Catch ex As Exception
                            ' After an error the result list is emptied, so nothing is saved
                            ' below. The error is passed to FehlerSenden.
                            listTmp = New List(Of clsBaseArtikel)
                            Dim frmAWND As New FehlerSenden(Me, "Fehler beim Gruppieren der Positionen", "Bestellbuch", ex.Message)
                        End Try
                    End If
                End If
            End If
        End If
        ' The list is empty after a cancelled question, a missing order or an error, and in those
        ' cases the order is left unchanged.
        If listTmp.Count > 0 Then
            If objOrder Is Nothing = False Then
                Try
                    objOrder.Positionen = Nothing
                    objOrder.Positionen = listTmp
                    ' The grouped list replaces the positions, the order is saved to its file and
                    ' the database, and the grid is reloaded.
                    objutil.saveOrder(objOrder, settingsOrder.PfadBestelldaten, objDB, True)
                    LoadAllorders(False, False)
                Catch ex As Exception
                    objutil.showMessageOK("Es ist ein fehler beim Gruppieren der Positionen aufgetreten. Bitte informieren Sie den Hersteller-Support.", "Fehler beim Gruppieren")
                End Try
            End If
        End If

    End Sub

#End Region

End Class
