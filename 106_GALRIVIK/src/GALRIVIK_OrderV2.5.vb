' Order actions for the order form: changing a transaction's status, copying a transaction,
' printing filtered article lists, switching a transaction's supplier, offering re-orders,
' searching positions, and opening, moving and closing the extended filter window. Most actions
' share one path: getCurrentOrderFromFile supplies the selected transaction, an objutil dialog
' asks for confirmation, the order is changed in memory, objutil.saveOrder writes it through
' settingsOrder.PfadBestelldaten and objDB, and LoadAllorders refreshes the grids. The form-level
' field objFilterErweitert holds the one open filter window; being Nothing means no filter is
' shown. When the form closes, the filter is hidden and the grid layouts are saved before the
' database lock and connection are released.
Imports Quatero.Basis.Forms

Partial Public Class GALRIVIK_OrderV2
    Inherits System.Windows.Forms.Form

#Region "Allgemeine Funktionen"
    ''' <summary>
    ''' Allows only these moves: AO to BE, BE to AO, and BE, LL or LT to XX. Any other pair of
    ''' current and target status leaves the order untouched. The grid is reloaded only after a
    ''' confirmed AO/BE change, which is what sets blnReload.
    ''' </summary>
    Private Sub statusAendern(ByVal zielStatus As String)
        Dim blnReload As Boolean = False
        ' Can be Nothing when no transaction is selected; the whole method then does nothing.
        Dim curOrder As clsBaseOrder = getCurrentOrderFromFile()

        If Not curOrder Is Nothing Then
            Select Case curOrder.Status
                Case "AO"
                    Select Case zielStatus
                        Case "BE"
                            ' The order date is stored as the text of Date.Now.ToString, so it
                            ' follows the current culture's format. The date filter in
                            ' checkOrderDateForListPrint compares exactly this text.
                            If (objutil.showMessageYesNo("Soll der Vorgang wirklich als bestellt markiert werden?", _
                                                          "Status ändern", _
                                                          "Status auf BE setzen", _
                                                          "Status nicht ändern", _
                                                          MessageBoxStyle.Standard) = Windows.Forms.DialogResult.Yes) Then

                                'Datum des Bestellvorgangs setzen
                                curOrder.Bestelldatum = Date.Now.ToString

                                'Den Status Umaendern
                                curOrder.Status = "BE"


                                objutil.saveOrder(curOrder, settingsOrder.PfadBestelldaten, objDB, True)
                                blnReload = True
                            End If

                    End Select
                Case "BE"
                    Select Case zielStatus
                        Case "AO"
                            ' Going back to AO clears the order date, the closed and re-ordered
                            ' flags, and each position's assigned and deliverable quantities. A
                            ' later ordering therefore starts from zero. Unlike copyVorgang,
                            ' Meldenummer is kept here.
                            If (objutil.showMessageYesNo("Der Vorgang wurde bereits bestell. Soll Status wirklich auf ""nicht bestellt"" geändert werden?", _
                                                              "Status ändern", _
                                                              "Status auf AO setzen", _
                                                              "Status nicht ändern", _
                                                              MessageBoxStyle.Standard) = Windows.Forms.DialogResult.Yes) Then

                                'Den Status Umaendern
                                curOrder.Status = "AO"
                                curOrder.Bestelldatum = ""
                                curOrder.BestellungGeschlossen = False
                                curOrder.isUmbestellt = False

                                For x As Integer = 0 To curOrder.Positionen.Count - 1
                                    curOrder.Positionen.Item(x).MengeZugeweiesen = 0
                                    curOrder.Positionen.Item(x).MengeLieferbar = 0
                                Next

                                objutil.saveOrder(curOrder, settingsOrder.PfadBestelldaten, objDB, True)
                                blnReload = True
                            End If
                        ' Archiving from BE needs no confirmation in this method and does not set
                        ' blnReload, so no reload is started here for it.
                        Case "XX"
                            VorgangArchivieren(curOrder, True)
                    End Select
                ' For LL and LT, archiving is the only target handled; any other requested status
                ' changes nothing.
                Case "LL", "LT"
                    Select Case zielStatus
                        Case "XX"
                            VorgangArchivieren(curOrder, True)

                    End Select
            End Select

            If blnReload Then
                LoadAllorders(False, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Turns the selected transaction into a new one by changing the object it loaded. Positions,
    ''' prices and supplier data stay, while the new number, the status and everything tied to
    ''' ordering, delivery and billing are reset before the order is saved.
    ''' </summary>
    Private Sub copyVorgang()

        Dim curOrder As clsBaseOrder = getCurrentOrderFromFile()

        If Not curOrder Is Nothing Then
            If (objutil.showMessageYesNo("Soll der Vorgang mit der Nr. " & curOrder.VorgangNr.ToString & " wirklich kopiert werden?", _
                                                              "Vorgang kopieren", _
                                                              "Vorgang kopieren", _
                                                              "Nicht kopieren", _
                                                              MessageBoxStyle.Standard) = Windows.Forms.DialogResult.Yes) Then

                ' Delivery state per position is cleared, including Meldenummer. Without this the
                ' copy would show quantities and report numbers from the source transaction.
                For x As Integer = 0 To curOrder.Positionen.Count - 1
                    curOrder.Positionen.Item(x).MengeZugeweiesen = 0
                    curOrder.Positionen.Item(x).MengeLieferbar = 0
                    curOrder.Positionen.Item(x).Meldenummer = ""
                Next

                ' The copy starts as not ordered (AO) under a number from getNewVorgangNr.
                ' GesmtPreis is recalculated from the positions, so it matches the copied position
                ' list and does not rely on the stored total.
                curOrder.VorgangNr = getNewVorgangNr()
                curOrder.Status = "AO"
                curOrder.Bestelldatum = ""
                curOrder.BestellungGeschlossen = False
                curOrder.isUmbestellt = False
                curOrder.isMeldeDateiVerarbeitet = False
                curOrder.isAllesLieferbar = False
                curOrder.Lieferscheinnummer = ""
                curOrder.Rechnungsnummer = ""
                curOrder.GesmtPreis = getGesamtPreis(curOrder.Positionen)

                ' The grid is reloaded right after saving so the new transaction appears.
                objutil.saveOrder(curOrder, settingsOrder.PfadBestelldaten, objDB, True)
                LoadAllorders(False, False)
            End If
        End If
    End Sub

#End Region

#Region "Druckvorgänge"

    ''' <summary>
    ''' These four entry points only choose which category of position printListAllgemein collects.
    ''' </summary>
    Private Sub printVormerkungen()
        printListAllgemein(Listendruck.Vormerker)
    End Sub
    Private Sub printVerlagsbestellungen()
        printListAllgemein(Listendruck.Verlagsbestellungen)
    End Sub
    Private Sub printLagerbestellungen()
        printListAllgemein(Listendruck.Lagerbestellungen)
    End Sub
    Private Sub printKundenreservierungen()
        printListAllgemein(Listendruck.KundenreservierungenViaName)
    End Sub
    ''' <summary>
    ''' Asks three things in order: include archived transactions, limit by order date, and (for the
    ''' customer list only, inside getDefinedList) which name to filter by. It then collects the
    ''' matching positions and prints them as a simple A5 article list headed by Listentext, which
    ''' carries today's short date.
    ''' </summary>
    Private Sub printListAllgemein(ByVal printOption As Listendruck)
        Dim Listentext As String = ""
        Dim listarray As List(Of clsBaseArtikel) = New List(Of clsBaseArtikel)
        Dim ergebnis As EvrovanMsgBoxResult
        'blnArchiviert abfrage
        Dim BisDatum As String = ""
        Dim VonDatum As String = ""

        ergebnis = objutil.showMessageYesNo("Sollen auch bereits archivierte Vorgänge in die Vorschau mit einbezogen werden?", "Vormerker Drucken", "Mit archivierten Vorgänge", "Ohne archivierte Vorgänge", MessageBoxStyle.Standard)
        ' Cancel ends the method before any list is built. No and Yes differ only in the first
        ' argument passed to initListOrder and in the mitArchivierte value handed to
        ' getDefinedList.
        Select Case ergebnis
            Case EvrovanMsgBoxResult.EvrovanCancel
                objutil.showMessageOK("Druckvorgang vom Benutzer abgebrochen", "Drucken abgebrochen")
                Exit Sub
            Case EvrovanMsgBoxResult.EvrovanNo
                initListOrder(False, False, False)
            Case EvrovanMsgBoxResult.EvrovanYes
                initListOrder(True, False, False)
        End Select

        ' The date range is optional. When the user declines, VonDatum and BisDatum stay empty,
        ' and checkOrderDateForListPrint then lets every order through.
        If objutil.showMessageYesNo("Wollen Sie die Liste nach Bestelldatum eingrenzen?", "Eingrenzung", "Bestelldatum eingrenzen", "Nicht eingrenzen", MessageBoxStyle.Standard) = Windows.Forms.DialogResult.Yes Then
            Dim Datumsfilter As New frmDatumEingrenzen
            objutil.setlocation(Datumsfilter, Me)
            Datumsfilter.ShowDialog()
            VonDatum = Datumsfilter.DatumVon
            BisDatum = Datumsfilter.DatumBis
        End If

        Select Case printOption
            Case Listendruck.Verlagsbestellungen
                Listentext = "Liste der Verlagsbestellungen - " & Now.ToShortDateString
                ' mitArchivierte is True only when the archive question was answered with Yes.
                listarray = getDefinedList(printOption, ergebnis = EvrovanMsgBoxResult.EvrovanYes, VonDatum, BisDatum)
            Case Listendruck.Vormerker
                Listentext = "Liste der Vormerkungen - " & Now.ToShortDateString
                listarray = getDefinedList(printOption, ergebnis = EvrovanMsgBoxResult.EvrovanYes, VonDatum, BisDatum)
            Case Listendruck.Lagerbestellungen
                Listentext = "Liste der Lagerbestellungen - " & Now.ToShortDateString
                listarray = getDefinedList(printOption, ergebnis = EvrovanMsgBoxResult.EvrovanYes, VonDatum, BisDatum)
            Case Listendruck.KundenreservierungenViaName
                Listentext = "Liste der Kundenbestellungen - " & Now.ToShortDateString
                listarray = getDefinedList(printOption, ergebnis = EvrovanMsgBoxResult.EvrovanYes, VonDatum, BisDatum)


        End Select
        ' An empty result can mean no matching positions, no order inside the date range, or an
        ' empty customer name in getDefinedList. All three end in this same message.
        If listarray.Count > 0 Then
            Dim drucker As New clsPrintingService
            drucker.printArtikelList(ObjectHandler.Grunddaten.Allgemein.PfadEinfacheArtikelliste, listarray, Printformat.A5, True, Listentext, True, False)
        Else
            objutil.showMessageOK("Es wurden keine Vormerkungen gefunden, Druckvorgang wurde abgebrochen", "Keine Daten gefunden")
        End If
    End Sub

    ''' <summary>
    ''' Walks every order from getListOrderSQL and every position in it. It keeps the positions
    ''' flagged for the chosen category and rewrites their Abholername into the line of text that
    ''' the printed list shows for them.
    ''' </summary>
    Private Function getDefinedList(ByVal listOption As Listendruck, ByVal mitArchivierte As Boolean, Optional ByVal VonDatum As String = "", Optional ByVal BisDatum As String = "") As List(Of clsBaseArtikel)
        Dim artikelliste As New List(Of clsBaseArtikel)

        ' The order list is loaded here with fixed arguments, independent of the archive choice
        ' made by the caller.
        Dim orderList As List(Of clsBaseOrder) = objDB.getListOrderSQL(True, False, False)

        Dim BestellKennzeichen As String = ""

        ' Only the customer list needs a search term. An empty entry returns the still-empty list
        ' at once, so no orders are scanned.
        If listOption = Listendruck.KundenreservierungenViaName Then
            BestellKennzeichen = objutil.showInputBox("Nach welchem Kundennamen/Bestellzeichen soll gefiltet werden", "Kundenname eingeben", "", False, "")
            If BestellKennzeichen = "" Then
                objutil.showMessageOK("Es wurde kein Kundenname/Bestellzeichen eingetragen, Aktion wird abgebrochen", "Keine Eingabe gemacht")
                Return artikelliste
            End If
        End If

        For orderCount As Integer = 0 To orderList.Count - 1

            ' Orders outside the date range are skipped as a whole, together with all their
            ' positions.
            If checkOrderDateForListPrint(orderList(orderCount), VonDatum, BisDatum) = True Then

                ' Orders without a position list are skipped so the inner loop never reads
                ' Positionen.Count on Nothing.
                If Not orderList(orderCount).Positionen Is Nothing Then
                    Dim curArtikel As clsBaseArtikel
                    For posCount As Integer = 0 To orderList(orderCount).Positionen.Count - 1
                        Select Case listOption
                            Case Listendruck.Verlagsbestellungen
                                ' The publisher list replaces the pickup name completely, giving
                                ' for example "Vorgang: 42 - Bestellt am: " followed by the order
                                ' date.
                                If orderList(orderCount).Positionen(posCount).Verlagsbestellung Then
                                    curArtikel = orderList(orderCount).Positionen(posCount).Clone()
                                    curArtikel.Abholername = "Vorgang: " & orderList(orderCount).VorgangNr & " - Bestellt am: " & orderList(orderCount).Bestelldatum
                                    artikelliste.Add(curArtikel)
                                End If
                            Case Listendruck.Vormerker
                                ' The reservation list keeps the existing pickup name and appends
                                ' the transaction number and order date to it.
                                If orderList(orderCount).Positionen(posCount).Vormerken Then
                                    curArtikel = orderList(orderCount).Positionen(posCount).Clone()
                                    curArtikel.Abholername = curArtikel.Abholername & " - Vorgang: " & orderList(orderCount).VorgangNr & " - Bestellt am: " & orderList(orderCount).Bestelldatum
                                    artikelliste.Add(curArtikel)
                                End If
                            Case Listendruck.Lagerbestellungen
                                ' The stock list replaces the pickup name with text that starts
                                ' with the " - " separator, so each line begins with a dash.
                                If orderList(orderCount).Positionen(posCount).LagerBestellung Then
                                    curArtikel = orderList(orderCount).Positionen(posCount).Clone()
                                    curArtikel.Abholername = " - Vorgang: " & orderList(orderCount).VorgangNr & " - Bestellt am: " & orderList(orderCount).Bestelldatum
                                    artikelliste.Add(curArtikel)
                                End If

                            Case Listendruck.KundenreservierungenViaName
                                ' A position takes part only if it has a pickup name or an order
                                ' mark. Both are upper-cased before a substring test, so the
                                ' search term "abc" matches a pickup name of "Kunde ABC".
                                If orderList(orderCount).Positionen(posCount).Abholername <> "" Or orderList(orderCount).Positionen(posCount).Bestellkennzeichen <> "" Then
                                    If UCase(orderList(orderCount).Positionen(posCount).Abholername).Contains(UCase(BestellKennzeichen)) Or _
                                       UCase(orderList(orderCount).Positionen(posCount).Bestellkennzeichen).Contains(UCase(BestellKennzeichen)) Then
                                        curArtikel = orderList(orderCount).Positionen(posCount).Clone()
                                        ' VB's And evaluates both operands, so checkIsKundennummer
                                        ' runs even when customer management is inactive. Only
                                        ' when both are True is the pickup name treated as a
                                        ' customer number and resolved to an address.
                                        If ObjectHandler.Extensions.Kundenverwaltung.isKundenVerwaltungAktiv And ObjectHandler.Extensions.Kundenverwaltung.checkIsKundennummer(curArtikel.Abholername) Then

                                            Dim Adresse As clsKundenAdresse = ObjectHandler.Extensions.Kundenverwaltung.getKundenAdresse(curArtikel.Abholername, False)
                                            If Adresse.DatenVorhanden Then

                                                ' The search name is preferred. When it is empty,
                                                ' the line falls back to salutation, first name and
                                                ' last name joined by spaces. The phone and mobile
                                                ' numbers are added only when present.
                                                curArtikel.Abholername = "Abholername: " & IIf(Adresse.Suchname = "", Adresse.Anrede & " " & Adresse.Vorname & " " & Adresse.Nachname, Adresse.Suchname)
                                                If Adresse.Telefon <> "" Then
                                                    curArtikel.Abholername &= " - Telefon: " & Adresse.Telefon
                                                End If
                                                If Adresse.Handynummer <> "" Then
                                                    curArtikel.Abholername &= " - Handynummer: " & Adresse.Handynummer
                                                End If
                                                ' nz substitutes "n.v." when the position has no
                                                ' order mark, so the label part never ends up empty.
                                                curArtikel.Abholername &= " - Bestellzeichen: " & clsBaseFunctions.nz(curArtikel.Bestellkennzeichen, "n.v.")
                                                curArtikel.Abholername &= " - Vorgang: " & orderList(orderCount).VorgangNr
                                            Else
                                                curArtikel.Abholername = "Abholername: " & clsBaseFunctions.nz(curArtikel.Abholername, "n.v.") & " - Bestellzeichen: " & clsBaseFunctions.nz(curArtikel.Bestellkennzeichen, "n.v.") & " - Vorgang: " & orderList(orderCount).VorgangNr
                                            End If
                                        Else
                                            curArtikel.Abholername = "Abholername: " & clsBaseFunctions.nz(curArtikel.Abholername, "n.v.") & " - Bestellzeichen: " & clsBaseFunctions.nz(curArtikel.Bestellkennzeichen, "n.v.") & " - Vorgang: " & orderList(orderCount).VorgangNr
                                        End If

                                        artikelliste.Add(curArtikel)
                                    End If
                                End If

                        End Select
                        ' Clearing the variable keeps a position from the previous loop pass from
                        ' being reused when the current one does not match.
                        curArtikel = Nothing
                    Next
                End If

            End If
        Next
        Return artikelliste
    End Function
    ''' <summary>
    ''' Decides whether an order belongs to a date-limited list. The order date and both bounds are
    ''' compared as strings, not as parsed dates, so the result follows the character order of the
    ''' stored text.
    ''' </summary>
    Private Function checkOrderDateForListPrint(ByVal order As clsBaseOrder, ByVal VonDatum As String, BisDatum As String) As Boolean
        Dim isOk As Boolean = False
        ' An order that has not been ordered yet has no date. It is listed only when no range was
        ' given at all.
        If order.Bestelldatum = "" Then
            If VonDatum = "" And BisDatum = "" Then
                Return True
            Else
                Return False
            End If
        End If
        ' With both bounds empty, every dated order passes.
        If VonDatum <> "" Or BisDatum <> "" Then
            Try
                If VonDatum <> "" Then
                    ' The lower bound sets isOk. The upper bound below can only keep it or reset
                    ' it to False, never set it to True.
                    isOk = If(order.Bestelldatum >= VonDatum, True, False)
                End If
                If BisDatum <> "" Then
                    If order.Bestelldatum <= BisDatum Then
                        If isOk Then
                            isOk = True
                        End If
                    Else
                        isOk = False
                    End If
                End If

                Return isOk
            Catch ex As Exception
                Return False
            End Try
        Else
            Return True
        End If

    End Function

#End Region

#Region "Lieferantenwechsel"

    ''' <summary>
    ''' Each wrapper only passes one supplier value to LieferantWechseln.
    ''' </summary>
    Private Sub LieferantenWechelKOE()
        LieferantWechseln(BestellenBeiBarsortiment.Könemann)
    End Sub
    Private Sub LieferantenWechselKOE_Verlag()
        LieferantWechseln(BestellenBeiBarsortiment.Könemann_Verlag)
    End Sub
    Private Sub LieferantenWechelKNV()
        LieferantWechseln(BestellenBeiBarsortiment.KNV)
    End Sub
    Private Sub LieferantenWechelUmbreit()
        LieferantWechseln(BestellenBeiBarsortiment.Umbreit)
    End Sub
    Private Sub LieferantenWechelBratavan()
        LieferantWechseln(BestellenBeiBarsortiment.Bratavan)
    End Sub
    Private Sub LieferantenWechselBratavan_Verlag()
        LieferantWechseln(BestellenBeiBarsortiment.Bratavan_Verlag)
    End Sub
    Private Sub LieferantenWechelIBU()
        LieferantWechseln(BestellenBeiBarsortiment.IBU)
    End Sub
    ''' <summary>
    ''' Sets the supplier on the order and on each of its positions, adjusts the publisher flag as
    ''' described below, saves, and reloads the grid. The reload also runs when no order is
    ''' selected.
    ''' </summary>
    Private Sub LieferantWechseln(ByVal Lieferant As BestellenBeiBarsortiment)
        Dim curOrder As clsBaseOrder = getCurrentOrderFromFile()
        If Not curOrder Is Nothing Then
            curOrder.Barsortiment = Lieferant
            For x As Integer = 0 To curOrder.Positionen.Count - 1
                ' A failure on one position is ignored, so the remaining positions are still
                ' switched and the order is still saved.
                Try
                    curOrder.Positionen.Item(x).BestellenBei = Lieferant
                    ' The publisher variants of KOE and Bratavan set Verlagsbestellung on every item.
                    ' Plain KOE and Bratavan clear it. KNV, Umbreit and IBU leave the flag as it was.
                    If Lieferant = BestellenBeiBarsortiment.Könemann_Verlag Or Lieferant = BestellenBeiBarsortiment.Bratavan_Verlag Then
                        curOrder.Positionen.Item(x).Verlagsbestellung = True
                        Continue For
                    ElseIf Lieferant = BestellenBeiBarsortiment.Könemann Or Lieferant = BestellenBeiBarsortiment.Bratavan Then
                        curOrder.Positionen(x).Verlagsbestellung = False
                    End If
                Catch ex As Exception

                End Try
            Next
            objutil.saveOrder(curOrder, settingsOrder.PfadBestelldaten, objDB, True)

        End If
        LoadAllorders(False, False)
    End Sub

#End Region

#Region "Bestellen und Liefer erstellen"

    ''' <summary>
    ''' Builds an ELS file for the selected order through clsWareneingang, using the "*.els" pattern
    ''' and the order settings. No selection check is made here.
    ''' </summary>
    Private Sub elserstellen()
        Dim wa As New clsWareneingang("*.els", settingsOrder, objDB)
        wa.createELS(getCurrentOrderFromFile)

    End Sub
    ''' <summary>
    ''' The re-order menu lists only suppliers whose FTP sending is active. KOE and Bratavan each
    ''' get a second entry for ordering through the publisher. With no active supplier, the menu is
    ''' shown empty.
    ''' </summary>
    Private Sub cmd_NeuBestellen_Click(sender As System.Object, e As System.EventArgs) Handles cmd_NeuBestellen.Click
        Dim PMbestellung As New PopUp(VorgangMenue)
        If ObjectHandler.Grunddaten.KOEZugang.FTPSendenAktiv Then
            PMbestellung.AddItem("Umbestellen bei KOE", AddressOf UmbestellenKOE)
            PMbestellung.AddItem("Umbestellen bei KOE (Verlagsbestellung)", AddressOf UmbestellenKOE_Verlag)
        End If
        If ObjectHandler.Grunddaten.KNVZugang.FTPSendenAktiv Then
            PMbestellung.AddItem("Umbestellen bei KNV", AddressOf UmbestellenKNV)
        End If
        If ObjectHandler.Grunddaten.UmbreitZugang.FTPSendenAktiv Then
            PMbestellung.AddItem("Umbestellen bei Umbreit", AddressOf UmbestellenUmbreit)
        End If
        If ObjectHandler.Grunddaten.BratavanZugang.FTPSendenAktiv Then
            PMbestellung.AddItem("Umbestellen bei Bratavan", AddressOf UmbestellenBratavan)
            PMbestellung.AddItem("Umbestellen bei Bratavan (Verlagsbestellung)", AddressOf UmbestellenBratavan_Verlag)

        End If
        If ObjectHandler.Grunddaten.IBUZugang.FTPSendenAktiv Then
            PMbestellung.AddItem("Umbestellen bei IBU", AddressOf UmbestellenIBU)
        End If

        PMbestellung.Show()
    End Sub

    ''' <summary>
    ''' Each handler passes the currently selected order, the supplier and this form to
    ''' objBestellen.Umbestellen, which does the re-ordering.
    ''' </summary>
    Private Sub UmbestellenKOE()
        objBestellen.Umbestellen(getCurrentOrderFromFile(), BestellenBeiBarsortiment.Könemann, Me)
    End Sub
    Private Sub UmbestellenKOE_Verlag()
        objBestellen.Umbestellen(getCurrentOrderFromFile(), BestellenBeiBarsortiment.Könemann_Verlag, Me)
    End Sub
    Private Sub UmbestellenBratavan()
        objBestellen.Umbestellen(getCurrentOrderFromFile(), BestellenBeiBarsortiment.Bratavan, Me)
    End Sub
    Private Sub UmbestellenBratavan_Verlag()
        objBestellen.Umbestellen(getCurrentOrderFromFile(), BestellenBeiBarsortiment.Bratavan_Verlag, Me)
    End Sub
    Private Sub UmbestellenUmbreit()
        objBestellen.Umbestellen(getCurrentOrderFromFile(), BestellenBeiBarsortiment.Umbreit, Me)
    End Sub
    Private Sub UmbestellenKNV()
        objBestellen.Umbestellen(getCurrentOrderFromFile(), BestellenBeiBarsortiment.KNV, Me)
    End Sub
    Private Sub UmbestellenIBU()
        objBestellen.Umbestellen(getCurrentOrderFromFile(), BestellenBeiBarsortiment.IBU, Me)
    End Sub

#End Region

#Region "Positionsbezogene Funktionen"

    ''' <summary>
    ''' These buttons only forward to the matching position actions on this form.
    ''' </summary>
    Private Sub cmd_Position_Bearbeiten_Click(sender As System.Object, e As System.EventArgs) Handles cmd_Position_Bearbeiten.Click
        positionAendern()
    End Sub
    Private Sub cmd_Position_DetaillsAnzeigen_Click(sender As System.Object, e As System.EventArgs) Handles cmd_Position_DetaillsAnzeigen.Click
        SwitchToArtikeldetail()
    End Sub

    Private Sub cmd_Position_BestandabfrageStarten_Click(sender As System.Object, e As System.EventArgs) Handles cmd_Position_BestandabfrageStarten.Click
        checkBestaende()
    End Sub

    Private Sub cmd_Position_ShowInfo_Click(sender As System.Object, e As System.EventArgs) Handles cmd_Position_ShowInfo.Click
        positionInfoAnzeigen()
    End Sub
    Private Sub cmd_Position_Loeschen_Click_1(sender As System.Object, e As System.EventArgs) Handles cmd_Position_Loeschen.Click
        DeleteCurrentPosition()
    End Sub

#End Region

#Region "Suchfunktionen"

    ''' <summary>
    ''' Enter starts the same search as the search button.
    ''' </summary>
    Private Sub txtSearch_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyUp
        If e.KeyCode = Keys.Enter Then
            checkfilter()
        End If
    End Sub
    ''' <summary>
    ''' Uses one pattern for ISBN, title, order mark and pickup name, with isGeneralSearch True. It
    ''' then closes the wait handler.
    ''' </summary>
    Private Sub searchForPosition(ByVal pattern As String)
        searchForPosition(pattern, pattern, pattern, pattern, True)
        ObjectHandler.WaitHandler.close()

    End Sub
    Private Sub searchForPosition(ByVal ISBN As String, ByVal Titel As String, ByVal Bestellkennzeichen As String, ByVal Abholername As String, Optional ByVal isGeneralSearch As Boolean = False)

        ' The old binding is removed before the new filtered table from getDTPositionenFilter is
        ' assigned to grdOrders.
        grdOrders.DataSource = Nothing
        grdOrders.DataSource = objDB.getDTPositionenFilter(ISBN, Titel, Bestellkennzeichen, Abholername, isGeneralSearch)
    End Sub
    ''' <summary>
    ''' Changes the passed order: its positions are replaced by the single found position before the
    ''' order is added to the list.
    ''' </summary>
    Private Sub addFromSearch(ByRef listOrder As List(Of clsBaseOrder), ByVal order As clsBaseOrder, ByVal position As clsBaseArtikel)
        order.Positionen.Clear()
        order.Positionen.Add(position)
        listOrder.Add(order)
    End Sub
    ''' <summary>
    ''' Adds an order only if no order with the same VorgangNr is in the list yet, so one
    ''' transaction appears once even when several positions match.
    ''' </summary>
    Private Sub addFromSearch(ByRef listOrder As List(Of clsBaseOrder), ByRef order As clsBaseOrder)
        For orderIndex As Integer = 0 To listOrder.Count - 1
            If listOrder(orderIndex).VorgangNr = order.VorgangNr Then
                Exit Sub
            End If
        Next
        listOrder.Add(order)
    End Sub
    Private Sub cmd_SearchForOrders_Click(sender As System.Object, e As System.EventArgs) Handles cmd_SearchForOrders.Click
        checkfilter()
    End Sub

    ''' <summary>
    ''' An empty search box shows all orders again; otherwise the text is used as a general search.
    ''' </summary>
    Private Sub checkfilter()
        If txtSearch.Text = "" Then
            LoadAllorders(False, False)
        Else
            searchForPosition(txtSearch.Text)
        End If
    End Sub

    ''' <summary>
    ''' A right click opens a small menu that explains which fields the search covers.
    ''' </summary>
    Private Sub txtSearch_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles txtSearch.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim searchMenu As New PopUp(PositionenMenue)
            searchMenu.AddItem("Welche Kriterien werden durchsucht?", "Suchen", AddressOf showSearchKriteria)
            searchMenu.Show()

        End If
    End Sub

    Private Sub showSearchKriteria()
        objutil.showMessageOK("Folgende Kriterien werden durchsucht: ISBN/EAN, Titel, Untertitel, Verlag, Meldenummer, Warengruppe, Klappentext, Abholername, Bestellkennzeichen, Abteilungskennzeichen", "Welche Kriterien werden durchsucht?")

    End Sub

#End Region

#Region "PrintingFormat"

    Private Sub cmd_AbholscheinDrucken_Click(sender As System.Object, e As System.EventArgs) Handles cmd_AbholscheinDrucken.Click
        PrintBestelliste()
    End Sub

#End Region

#Region "Filter Management"

    ''' <summary>
    ''' Whether objFilterErweitert is Nothing decides if this click opens or closes the filter
    ''' window.
    ''' </summary>
    Private Sub cmd_FilterErweitert_Click(sender As System.Object, e As System.EventArgs) Handles cmd_FilterErweitert.Click
        If objFilterErweitert Is Nothing Then
            FilterEinblenden()
        Else
            FilterAusblenden(True)
        End If
    End Sub
    ''' <summary>
    ''' Creates the filter window, places it, and fades it in from full transparency while this form
    ''' keeps focus. The button image is then switched to the hide icon.
    ''' </summary>
    Public Sub FilterEinblenden()
        objFilterErweitert = New frmFilterErweitert(Me)
        objFilterErweitert.StartPosition = FormStartPosition.Manual

        Dim x As Integer = Me.Left + Me.Width - objFilterErweitert.Width
        Dim y As Integer = Me.Left + Me.Width
        ' The window sits flush with the right edge of this form, 10 pixels below the top panel,
        ' the split container offset and the menu bar. setFilterLocation uses the same formula, so
        ' both must change together.
        Dim z As Integer = Me.Top + SplitContainer1.Panel1.Height + SplitContainer1.Top + VorgangMenue.Height + 10
        objFilterErweitert.Location = New Point(x, z)
        objFilterErweitert.TopMost = True
        ' Starting at opacity 0 lets initVisibility fade the window in instead of having it appear
        ' at once.
        objFilterErweitert.Opacity = 0
        objFilterErweitert.Visible = True
        Me.Focus()

        ' Errors during the fade or docking are ignored, and the window stays open as it is.
        Try
            objutil.initVisibility(objFilterErweitert, BlendDirection.Einblenden, BlendSpeed.veryFast, True)
            objFilterErweitert.Dock = DockStyle.Left
        Catch ex As Exception
        End Try

        cmd_FilterErweitert.Image = My.Resources.Resources.ausblenden

    End Sub

    ''' <summary>
    ''' Fades out and closes the filter window, then sets the field to Nothing so the toggle button
    ''' and setFilterLocation treat it as closed. The caller decides whether all orders are
    ''' reloaded.
    ''' </summary>
    Public Sub FilterAusblenden(ByVal blnLoadAllOrders As Boolean)
        If Not objFilterErweitert Is Nothing Then

            Try
                Dim x As Integer = Me.Left + Me.Width - objFilterErweitert.Width
                Dim y As Integer = Me.Left + Me.Width
                Dim z As Integer = Me.Top + SplitContainer1.Panel1.Height + SplitContainer1.Top + VorgangMenue.Height + 10
                Me.Focus()
                objutil.initVisibility(objFilterErweitert, BlendDirection.Ausblenden, BlendSpeed.veryFast, True)
            Catch ex As Exception
            End Try
            ' Close runs even if the fade-out failed, and its own errors are ignored as well, so
            ' the field is always cleared.
            Try
                objFilterErweitert.Close()
            Catch ex As Exception
            End Try

            objFilterErweitert = Nothing
        End If
        If blnLoadAllOrders Then LoadAllorders(False, False)

        cmd_FilterErweitert.Image = My.Resources.Resources.einblenden
    End Sub

    ''' <summary>
    ''' Runs a field-specific search (isGeneralSearch False). The Datum argument is not part of it.
    ''' </summary>
    Public Sub FilterSetzen(ByVal ISBN As String, ByVal Datum As String, ByVal Titel As String, ByVal Bestellkennzeichen As String, ByVal Abholername As String)

        searchForPosition(ISBN, Titel, Bestellkennzeichen, Abholername, False)
    End Sub

#End Region

#Region "Diverses"

    Private Sub GALRIVIK_Order_Move(sender As Object, e As System.EventArgs) Handles Me.Move
        setFilterLocation()
    End Sub
    ''' <summary>
    ''' Runs on every move of this form, so an open filter window follows the form at the same
    ''' offset that FilterEinblenden uses.
    ''' </summary>
    Private Sub setFilterLocation()
        If Not objFilterErweitert Is Nothing Then
            Try
                objFilterErweitert.Location = New Point((Me.Left + Me.Width) - objFilterErweitert.Width, (Me.Top + SplitContainer1.Panel1.Height + SplitContainer1.Top + VorgangMenue.Height + 10))

            Catch ex As Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' The filter is closed without reloading orders, because the form is closing. Both grid
    ''' layouts are saved with option value 0.
    ''' </summary>
    Private Sub GALRIVIK_Order_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        FilterAusblenden(False)
        objutil.saveEvrovanDatagridOptions(grdPositionen, CType(0, Quatero.Controls.EvrovanDataGridViewSaveOption))
        objutil.saveEvrovanDatagridOptions(grdOrders, CType(0, Quatero.Controls.EvrovanDataGridViewSaveOption))

        ' The Bestellbuch lock is released only when isLocked reports it as set, before the order
        ' connection is closed.
        If isLocked() Then
            objDB.LockBestellbuch(False)
        End If
        objDB.closeConnection(objDB.CONNECTION_ORDER)

    End Sub

    ''' <summary>
    ''' Prints the order list for the selected transaction. A failure while printing shows an error
    ''' message instead of reaching the caller.
    ''' </summary>
    Private Sub PrintBestelliste()
        Dim drucker As New clsPrintingService
        Dim curOrder As clsBaseOrder = getCurrentOrderFromFile()
        If Not curOrder Is Nothing Then
            Try
                drucker.printBestellListe(curOrder, Nothing, False)
            Catch ex As Exception
                objutil.showMessageOK("Beim abrufen der Daten ist ein Fehler aufgetreten. Drucken wird abgebrochen", "Fehler")
            End Try
        End If
        drucker = Nothing
    End Sub

    Private Sub PrintArtikelDetails()
        Dim drucker As New clsPrintingService
        Dim curArtikel As clsBaseArtikel = getCurPosition()
        ' Lets pending window messages be handled before the print starts.
        Application.DoEvents()
        If Not curArtikel Is Nothing Then
            Try
                drucker.printArtikelDetails(ObjectHandler.Grunddaten.Allgemein.PfadArtikelDetails, curArtikel)
            Catch ex As Exception
                objutil.showMessageOK("Beim abrufen der Daten ist ein Fehler aufgetreten. Drucken wird abgebrochen", "Fehler")
            End Try
        End If
        drucker = Nothing
    End Sub
    ''' <summary>
    ''' Empties the search box and shows all orders again, like an empty search.
    ''' </summary>
    Private Sub cmd_ClearFilter_Click(sender As System.Object, e As System.EventArgs) Handles cmd_ClearFilter.Click
        txtSearch.Clear()
        LoadAllorders(False, False)
    End Sub

#End Region

    ''' <summary>
    ''' A form-level KeyDown only receives keys that reach the form itself, for example when
    ''' KeyPreview is enabled; Escape then closes the form.
    ''' </summary>
    Private Sub GALRIVIK_Order_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
End Class
