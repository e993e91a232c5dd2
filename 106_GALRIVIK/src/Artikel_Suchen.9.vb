' Handles mouse, keyboard and edit events for two article grids: the basket grid grdWarenkorb,
' backed by the list Warenkorb, and the notepad grid grdNotizZettel, backed by NotizzettelListe.
' Each grid row holds the article's internal number in cell 0, and getArtikelViaInterneNummer maps
' that number back to the article object in the matching list. Changes to quantities, marks or
' write protection are written to those objects and then persisted with
' objXML.tempArtikelSpeichern. Right-click menus are built on each click and pass their actions on
' to the export, print, batch, stock and notepad helpers. The notepad's write protection is a
' per-article flag, and it decides which menu entries are offered.
Partial Public Class Artikel_Suchen
    Inherits Quatero.Basis.Forms.EvrovanForm

    ''' <summary>
    ''' Right-click selects the row under the pointer and builds a fresh context menu. Left-click on
    ''' column 3 starts editing. Left-click on column 2 toggles the article's basket mark. The outer
    ''' Try swallows every exception, so a failed lookup or a header click simply does nothing.
    ''' </summary>
    Private Sub grdWarenkorb_CellMouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdWarenkorb.CellMouseDown
        Try
            If e.Button = Windows.Forms.MouseButtons.Right Then
                Try
                    ' A click on the column header arrives with RowIndex -1, so selection is
                    ' skipped for it.
                    If e.RowIndex > -1 Then
                        grdWarenkorb.SelectRow(e.RowIndex)
                        grdWarenkorb.Rows(e.RowIndex).Selected = True
                    End If
                Catch ex As Exception

                End Try
                ' The menu is built only while the basket has rows. An empty basket gets no
                ' context menu.
                If grdWarenkorb.RowCount > 0 Then
                    Try
                        Dim popup = New Quatero.Basis.Forms.PopUp(Me)
                        ' The clicked cell's text becomes the search term for the standard popup
                        ' items. If the click was on a header (index -1) or the cell is empty,
                        ' this line throws, the inner Catch swallows it, and no menu appears.
                        InternetSuchbegriff = grdWarenkorb.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString
                        popup.AddItem("Alle Artikel in Notizzettel verschieben", "PfeilLinks", New System.EventHandler(AddressOf WarenKorbGesamtInNotizzettel))
                        popup.AddItem("Markierte Artikel in Notizzettel verschieben", "PfeilLink", New System.EventHandler(AddressOf WarenkorbMarkiertInNotizzettel))
                        popup.AddItem("Artikel in Notizzettel verschieben", "PfeilLinks", New System.EventHandler(AddressOf WarenkorbInNotiz))
                        popup.AddItemSeperator()
                        popup.AddItem("Artikel entfernen", "loeschen", New System.EventHandler(AddressOf btnWarenkorbPosWeg_Click))
                        popup.AddItem("Warenkorb leeren", "loeschen", New System.EventHandler(AddressOf btnWarenkorbClear_Click))
                        popup.AddItem("Bestandsabfrage starten", New System.EventHandler(AddressOf checkBestaendeWarenkorb))
                        popup.AddItemSeperator()

                        Dim pmiExport = New Quatero.Basis.Forms.PopUpMenuItem("Exportfunktionen")
                        popup.AddItemMenue(pmiExport)
                        pmiExport.AddItem("Export (Standard)", "Datentransfer", New System.EventHandler(AddressOf objExport.ExportWarenkorb))
                        pmiExport.AddItem("Export (TXT-Format)", "Datentransfer", New System.EventHandler(AddressOf objExport.ExportTXT))
                        pmiExport.AddItem("Export (XML-Format)", "Datentransfer", New System.EventHandler(AddressOf objExport.ExportXML))

                        ' Order entries appear only when orders are activated. The bulk "enter
                        ' order data" entry also requires the internal order program setting.
                        If Grunddaten.SettingsOrder.ActivateOrders Then
                            If (Grunddaten.SettingsOrder.UseGalrivikBestellprogramm) Then
                                popup.AddItem("Bestelldaten für alle Artikel Eintragen", New System.EventHandler(AddressOf objExport.BestelldatenFuerAlleUebernehmenWarenkorb))
                            End If
                            popup.AddItem("Bestellen (externes Bestellprogramm, F7)", New System.EventHandler(AddressOf BestellenViaF7))
                        End If
                        Dim pmiDruck = New Quatero.Basis.Forms.PopUpMenuItem("Druckfunktionen")
                        popup.AddItemMenue(pmiDruck)
                        pmiDruck.AddItem("Schnelldruck", "Drucken", New System.EventHandler(AddressOf printQuickWarenkorb))
                        pmiDruck.AddItem("Gesamte Warenkorbliste ausdrucken", "Drucken", New System.EventHandler(AddressOf printWarenkorbListe))
                        pmiDruck.AddItem("Artikeldetails ausdrucken", "Drucken", New System.EventHandler(AddressOf printWarenkorbArtikeldetails))
                        Dim funktion = New Quatero.Basis.Forms.PopUpMenuItem("Sonderfunktionen")
                        popup.AddItemMenue(funktion)
                        funktion.AddItem("Artikel aus ISBN Stapel eintragen", "Datentransfer", New System.EventHandler(AddressOf showISBNStapel))
                        funktion.AddItem("Warenkorb als Stapeldatei exportieren", New System.EventHandler(AddressOf exportISBNListWarenkorb))
                        funktion.AddItem("Notizzettelliste als Excel-Datei exportieren", New System.EventHandler(AddressOf exportWarenkorbToExcel))
                        ' The LiBraS sales entry needs one of the two LiBraS settings and a live
                        ' connection. Both conditions are checked again on every right-click.
                        If Grunddaten.LibrasZugang.LiBrasBenutzen Or Grunddaten.Allgemein.propUseLibrasLagerserver Then
                            If LiBraSSQL.ConnectOK Then
                                funktion.AddItem("Artikelumsätze aus LiBraS anzeigen", New System.EventHandler(AddressOf ArtikelUmsatzAnzeigenWarenkorb))
                            End If
                        End If
                        ' Standard items are appended after the grid-specific entries, so they
                        ' appear at the end of the menu.
                        If objUtil.checkStandardPopUpAktiv Then
                            objUtil.addPopUpStandardItems(popup)
                        End If
                        popup.Show()
                    Catch ex As Exception
                    End Try
                End If
            ElseIf e.Button = Windows.Forms.MouseButtons.Left And e.ColumnIndex = 3 Then
                ' Passing False means the existing cell text is not selected when editing starts.
                grdWarenkorb.BeginEdit(False)
            ElseIf e.Button = Windows.Forms.MouseButtons.Left And e.ColumnIndex = 2 Then
                ' The article is looked up by the internal number in cell 0. The toggled value is
                ' then written back into the clicked cell, so the checkbox shows the object's
                ' state.
                Dim objArtikel As clsBaseArtikel = getArtikelViaInterneNummer(CLng(grdWarenkorb.Rows(e.RowIndex).Cells(0).Value), Warenkorb, True)
                objArtikel.WarenkorbMarkiert = Not objArtikel.WarenkorbMarkiert
                Try
                    grdWarenkorb.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = objArtikel.WarenkorbMarkiert
                Catch ex As Exception

                End Try
            End If

        Catch ex As Exception
        End Try

    End Sub
    Private Sub BestellenViaF7()
        ' Hands the basket to the external order program in basket-transfer mode.
        objExport.BestellenF7(Bestellmodus.WarenkorbUebertragen, False)

    End Sub
    Private Sub checkBestaendeWarenkorb()
        Try
            ' Uses the grid's current row, not the clicked one. With no current row the conversion
            ' throws, and nothing is shown.
            objUtil.ShowArtikelBestaende(getArtikelViaInterneNummer(CLng(grdWarenkorb.CurrentRow.Cells(0).Value), Warenkorb, True), MainForm)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub checkBestaendeNotizzettel()
        Try
            ' Same as the basket version, but resolves the article against NotizzettelListe.
            objUtil.ShowArtikelBestaende(getArtikelViaInterneNummer(CLng(grdNotizZettel.CurrentRow.Cells(0).Value), NotizzettelListe, True), MainForm)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Mirrors the basket handler for the notepad. Unlike the basket handler, only the selection,
    ''' the menu build and BeginEdit have their own Try blocks; the column-2 branch has none.
    ''' </summary>
    Private Sub grdNotizZettel_CellMouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdNotizZettel.CellMouseDown
        'Notizzettelliste und Warenkorb werden gekoppelt
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Try
                If e.RowIndex > -1 Then
                    grdNotizZettel.SelectRow(e.RowIndex)
                    grdNotizZettel.Rows(e.RowIndex).Selected = True
                End If
            Catch ex As Exception

            End Try
            If grdNotizZettel.RowCount > 0 Then
                Try
                    Dim popup = New Quatero.Basis.Forms.PopUp(Me)
                    InternetSuchbegriff = grdNotizZettel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString
                    popup.AddItem("Alle Artikel in Warenkorb verschieben", "PfeilRechts", New System.EventHandler(AddressOf AlleNotizenInWarenkorb))
                    popup.AddItem("Artikel in Warenkorb verschieben", "PfeilRechts", New System.EventHandler(AddressOf NotizInWarenkorb))
                    popup.AddItem("Markierte Artikel in Warenkorb verschieben", "PfeilRechts", New System.EventHandler(AddressOf MarkierteNotizenInWarenkorb))
                    popup.AddItem("Bestandsabfrage starten", New System.EventHandler(AddressOf checkBestaendeNotizzettel))
                    popup.AddItemSeperator()
                    ' Delete and clear entries are offered only while no article in the notepad
                    ' carries the write-protection flag.
                    If Not isNotizzettelProtected() Then
                        popup.AddItem("Artikel entfernen", "loeschen", New System.EventHandler(AddressOf btnNotizWeg_Click))
                        popup.AddItem("Notizzettel leeren", "loeschen", New System.EventHandler(AddressOf btnNotizClear_Click))
                    End If
                    Dim pmiExport = New Quatero.Basis.Forms.PopUpMenuItem("Exportfunktionen")
                    popup.AddItemMenue(pmiExport)
                    pmiExport.AddItem("Artikel direkt in die Warenwirtschaft exportieren", "Datentransfer", New System.EventHandler(AddressOf NotizInWWS))
                    pmiExport.AddItem("Markierte Artikel direkt in die Warenwirtschaft exportieren", "Datentransfer", New System.EventHandler(AddressOf MarkierteNotizenInWWS))
                    pmiExport.AddItem("Alle Artikel direkt in die Warenwirtschaft exportieren", "Datentransfer", New System.EventHandler(AddressOf AlleNotizenInWWS))
                    Dim pmiDruck = New Quatero.Basis.Forms.PopUpMenuItem("Druckfunktionen")
                    popup.AddItemMenue(pmiDruck)
                    pmiDruck.AddItem("Schnelldruck", "Drucken", New System.EventHandler(AddressOf printQuickNotizliste))
                    pmiDruck.AddItem("Gesamte Notizzettelliste ausdrucken", "Drucken", New System.EventHandler(AddressOf printNotizliste))
                    pmiDruck.AddItem("Markierte Artikel als Notizzettelliste drucken", "Drucken", New System.EventHandler(AddressOf printMarkedNotizliste))
                    pmiDruck.AddItemSeperator()
                    pmiDruck.AddItem("Artikeldetails ausdrucken", "Drucken", New System.EventHandler(AddressOf printNotizzettelArtikeldetails))
                    pmiDruck.AddItem("Markierte Artikel als Artikeldetailseiten drucken", "Drucken", New System.EventHandler(AddressOf printMarkedNotizArtikel))
                    Dim funktion = New Quatero.Basis.Forms.PopUpMenuItem("Sonderfunktionen")
                    popup.AddItemMenue(funktion)
                    ' The same handler, NotizzettelSchutz, either sets or removes protection; only
                    ' the label depends on the current state. Renaming is offered only when the
                    ' notepad is unprotected.
                    If isNotizzettelProtected() Then
                        funktion.AddItem("Schreibschutz für diesen Notizzettel aufheben", "Blitz", New System.EventHandler(AddressOf NotizzettelSchutz))
                    Else
                        funktion.AddItem("Schreibschutz für diesen Notizzettel aktivieren", "Blitz", New System.EventHandler(AddressOf NotizzettelSchutz))
                        funktion.AddItem("Notizzettel umbenennen", New System.EventHandler(AddressOf NotizzettelUmbenennen))
                    End If
                    ' Whether the "make global" entry appears follows the visibility of the button
                    ' that loads global notepads.
                    If cmd_GlobaleNotizzettelLaden.Visible Then
                        funktion.AddItem("Notizzettel Global verfügbar machen", New System.EventHandler(AddressOf NotizzettelMakeGlobal))
                    End If
                    funktion.AddItem("Artikelinformationen aller Artikel aktualisieren", New System.EventHandler(AddressOf ReloadNotizzettelArtikel))
                    funktion.AddItemSeperator()
                    funktion.AddItem("Notizzettelliste als Stapeldatei exportieren", New System.EventHandler(AddressOf exportISBNListNotizzettel))
                    funktion.AddItem("Artikel in den ISBN Stapel übertragen", "Datentransfer", New System.EventHandler(AddressOf NotizInStapel))
                    funktion.AddItem("Markierte Artikel in den ISBN Stapel übertragen", "Datentransfer", New System.EventHandler(AddressOf MarkierteNotizenInStapel))
                    funktion.AddItem("Alle Artikel in den ISBN Stapel übertragen", "Datentransfer", New System.EventHandler(AddressOf AlleNotizenInStapel))
                    funktion.AddItemSeperator()
                    funktion.AddItem("Notizzettelliste als Excel-Datei exportieren", New System.EventHandler(AddressOf exportNotizzettelToExcel))
                    funktion.AddItemSeperator()
                    If Grunddaten.LibrasZugang.LiBrasBenutzen Or Grunddaten.Allgemein.propUseLibrasLagerserver Then
                        If LiBraSSQL.ConnectOK Then
                            funktion.AddItem("Artikelumsätze aus LiBraS anzeigen", New System.EventHandler(AddressOf ArtikelUmsatzAnzeigenNotizzettel))
                        End If
                    End If
                    If objUtil.checkStandardPopUpAktiv Then
                        objUtil.addPopUpStandardItems(popup)
                    End If
                    popup.Show()
                Catch ex As Exception
                End Try
            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.Left And e.ColumnIndex = 3 Then
            Try
                grdNotizZettel.BeginEdit(False)
            Catch ex As Exception

            End Try
        ElseIf e.Button = Windows.Forms.MouseButtons.Left And e.ColumnIndex = 2 Then
            Dim objArtikel As clsBaseArtikel = getArtikelViaInterneNummer(CLng(grdNotizZettel.Rows(e.RowIndex).Cells(0).Value), NotizzettelListe, True)
            ' Toggling the notepad mark also sets the basket mark to the same value, so both flags
            ' stay equal for this article.
            objArtikel.NotizzettelMarkiert = Not objArtikel.NotizzettelMarkiert
            objArtikel.WarenkorbMarkiert = objArtikel.NotizzettelMarkiert
            Try
                grdNotizZettel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = objArtikel.NotizzettelMarkiert
            Catch ex As Exception

            End Try
        End If

    End Sub

    Private Sub ArtikelUmsatzAnzeigenNotizzettel()
        Dim statistik As Artikel_Umsätze
        Try
            ' Reads the ISBN from the first selected row's "ISBN" column. If no row is selected,
            ' SelectedRows(0) throws and the dialog is not opened.
            statistik = New Artikel_Umsätze(grdNotizZettel.SelectedRows(0).Cells("ISBN").Value)
            objUtil.setlocation(statistik, MainForm)
            statistik.ShowDialog()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ArtikelUmsatzAnzeigenWarenkorb()
        Dim statistik As Artikel_Umsätze
        Try
            ' The basket grid names its ISBN column "ISBN2", unlike the notepad grid.
            statistik = New Artikel_Umsätze(grdWarenkorb.SelectedRows(0).Cells("ISBN2").Value)
            objUtil.setlocation(statistik, MainForm)
            statistik.ShowDialog()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub NotizInStapel()
        Dim lstNotiz As List(Of clsBaseArtikel) = New List(Of clsBaseArtikel)
        Dim myArtikel As clsBaseArtikel = New clsBaseArtikel
        ' The freshly created article is replaced at once by the current notepad article.
        myArtikel = getCurArtikelNotizzettel()
        ' When there is no current article, an empty list is still handed to the batch window.
        If Not IsNothing(myArtikel) Then
            lstNotiz.Add(myArtikel)
        End If
        startStapelverarbeitungNotizzettel(lstNotiz)
    End Sub
    Private Sub MarkierteNotizenInStapel()
        startStapelverarbeitungNotizzettel(getMarkedNotizzettelArtikel())
    End Sub
    Private Sub AlleNotizenInStapel()
        startStapelverarbeitungNotizzettel(NotizzettelListe)
    End Sub

    ''' <summary>
    ''' All three notepad-to-batch actions end here. Only the article list differs: the current one,
    ''' the marked ones, or the whole notepad. The batch window is positioned relative to this form
    ''' and loaded with a fixed title.
    ''' </summary>
    Private Sub startStapelverarbeitungNotizzettel(ByVal lst As List(Of clsBaseArtikel))
        Dim myISBNStapel As ISBNStapel = New ISBNStapel(Me, objUtil)
        objUtil.setlocation(myISBNStapel, Me)
        myISBNStapel.loadList(lst, "Eintragungen aus Notizzettel übernehmen")

    End Sub
    Private Sub exportISBNListNotizzettel()
        objUtil.ExportISBNList(NotizzettelListe)
    End Sub
    Private Sub exportNotizzettelToExcel()
        objUtil.dgvToExcel(grdNotizZettel)
    End Sub
    Private Sub exportWarenkorbToExcel()
        objUtil.dgvToExcel(grdWarenkorb)
    End Sub
    Private Sub exportISBNListWarenkorb()
        objUtil.ExportISBNList(Warenkorb)
    End Sub
    Private Sub NotizzettelMakeGlobal()
        Dim lstNotiz As List(Of clsBaseArtikel) = New List(Of clsBaseArtikel)
        Dim NotizzettelName As String = ""
        ' Builds the list to save from Clone results of every notepad entry.
        For x As Integer = 0 To NotizzettelListe.Count - 1
            lstNotiz.Add(NotizzettelListe(x).Clone)
        Next
        ' An empty notepad ends the action silently, without asking for a name.
        If lstNotiz.Count > 0 Then
            NotizzettelName = InputBox("Bitte geben Sie den Namen ein unter dem der Notizzettel global verfüggbar gemacht werden soll.", "Notizzettel Global")
            ' InputBox returns an empty string when the user cancels, so a cancel is treated the
            ' same as a blank name and aborts.
            If NotizzettelName = "" Then
                objUtil.showMessageOK("Sie haben keinen Namen für den Notizzettel angegeben. Aktion wird abgebrochen.", "Notizzettel speichern")
            Else
                ' GetDirectoryName drops the last segment of the configured global path, and a
                ' backslash is re-added. For example, a setting of C:\Daten\Global\liste gives the
                ' target folder C:\Daten\Global\.
                objNotizzettel.SaveNotizzettel(lstNotiz, NotizzettelName, System.IO.Path.GetDirectoryName(Grunddaten.Allgemein.SpeicherpfadGlobalerNotizzettel) & "\")
                ' The local copy is offered for deletion only when it is not write-protected.
                If Not isNotizzettelProtected() Then
                    objNotizzettel.deleteNotizzettel(combo_Notizzettel, grdNotizZettel, True, "Soll der lokale Notizzettel jetzt gelöscht werden?")
                End If
            End If
        End If
    End Sub

    Private Sub printNotizliste()
        Dim myPrintingService As New clsPrintingService
        ' Prints the whole notepad as an A4 article list using the normal list template.
        myPrintingService.printArtikelList(Grunddaten.Allgemein.PfadArtikelliste, ArtikelHandler.NotizzettelListe, Printformat.A4, False, "", True)
        myPrintingService = Nothing
    End Sub

    Private Sub printQuickNotizliste()
        Dim myPrintingService As New clsPrintingService
        ' The quick print differs from the normal list print only in its template path and the
        ' extra trailing True argument.
        myPrintingService.printArtikelList(Grunddaten.Allgemein.PfadSchnellDruck, ArtikelHandler.NotizzettelListe, Printformat.A4, False, "", True, True)
        myPrintingService = Nothing
    End Sub

    Private Sub printMarkedNotizliste()
        Dim myPrintingService As New clsPrintingService
        ' Prints only the marked notepad articles as an A4 article list.
        myPrintingService.printArtikelList(Grunddaten.Allgemein.PfadArtikelliste, getMarkedNotizzettelArtikel, Printformat.A4, False, "", True)
    End Sub

    Private Sub printWarenkorbListe()
        Dim myPrintingService As New clsPrintingService
        myPrintingService.printArtikelList(Grunddaten.Allgemein.PfadArtikelliste, ArtikelHandler.Warenkorb, Printformat.A4, False, "", True)
        myPrintingService = Nothing
    End Sub
    Private Sub printQuickWarenkorb()
        Dim myPrintingService As New clsPrintingService
        myPrintingService.printArtikelList(Grunddaten.Allgemein.PfadSchnellDruck, ArtikelHandler.Warenkorb, Printformat.A4, False, "", True, True)
        myPrintingService = Nothing
    End Sub
    Private Sub printNotizzettelArtikeldetails()
        ' Prints details only when a current notepad article can be resolved; otherwise nothing
        ' happens.
        Dim art = getCurArtikelNotizzettel()
        If Not IsNothing(art) Then
            printArtikelDetails(art)
        End If
    End Sub

    Private Sub printMarkedNotizArtikel()
        Dim myPrintingService As New clsPrintingService
        ' Prints one detail page per marked notepad article, using the detail template.
        myPrintingService.printArtikelDetails(Grunddaten.Allgemein.PfadArtikelDetails, getMarkedNotizzettelArtikel)
    End Sub

    Private Sub NotizzettelSchutz()
        ' Removing protection needs a Yes in the confirmation dialog. Setting protection happens
        ' without asking.
        If isNotizzettelProtected() Then
            If objUtil.showMessageYesNo("Soll der Schreibschutz dieses Notizzettels wirklich aufgehoben werden?", "ACHTUNG", "Schreibschutz entfernen", "Schreibschutz beibehalten") = Windows.Forms.DialogResult.Yes Then
                setNotizzettelSchreibschutz(False)
            End If
        Else
            setNotizzettelSchreibschutz(True)
        End If
    End Sub
    Private Sub NotizzettelUmbenennen()
        objNotizzettel.NotizzettelUmbenennen(combo_Notizzettel, grdNotizZettel)
    End Sub
    Private Sub setNotizzettelSchreibschutz(ByVal Scheibschutzaktiv As Boolean)
        ' Protection is stored on every article, not on the notepad itself. With an empty notepad
        ' nothing is flagged, so isNotizzettelProtected still returns False afterwards.
        For x As Integer = 0 To NotizzettelListe.Count - 1
            NotizzettelListe(x).SchreibschutzNotizzettelAktiv = Scheibschutzaktiv
        Next
        objXML.tempArtikelSpeichern(False)
    End Sub
    ''' <summary>
    ''' Returns True as soon as any one article is flagged, and False for an empty notepad.
    ''' </summary>
    Public Function isNotizzettelProtected() As Boolean
        For x As Integer = 0 To NotizzettelListe.Count - 1
            If NotizzettelListe(x).SchreibschutzNotizzettelAktiv Then
                Return True
            End If
        Next
        Return False
    End Function

    Private Sub printWarenkorbArtikeldetails()
        Dim art = getCurArtikelWarenkorb()
        If Not IsNothing(art) Then
            printArtikelDetails(art)
        End If
    End Sub

    Private Function getCurArtikelWarenkorb() As clsBaseArtikel
        Dim retValue As clsBaseArtikel = Nothing
        Try
            ' The Long from CLng is narrowed to Integer. A number outside Integer range, a missing
            ' current row or a non-numeric cell throws, and the function returns Nothing.
            Dim CurArtikelNr As Integer = CLng(grdWarenkorb.CurrentRow.Cells(0).Value)
            ' Negative numbers are treated as "no article", and Nothing is returned.
            If CurArtikelNr > -1 Then
                retValue = getArtikelViaInterneNummer(CurArtikelNr, Warenkorb, True)

            End If
        Catch ex As Exception

        End Try
        ' Callers must check for Nothing, as both article-detail print handlers do.
        Return retValue


    End Function
    Private Function getCurArtikelNotizzettel() As clsBaseArtikel
        Dim retValue As clsBaseArtikel = Nothing
        Try
            Dim CurArtikelNr As Integer = CLng(grdNotizZettel.CurrentRow.Cells(0).Value)
            If CurArtikelNr > -1 Then
                retValue = getArtikelViaInterneNummer(CurArtikelNr, NotizzettelListe, True)
            End If
        Catch ex As Exception

        End Try
        Return retValue
    End Function
    ''' <summary>
    ''' Shared by the basket and notepad detail prints; it prints the given article with the detail
    ''' template.
    ''' </summary>
    Private Sub printArtikelDetails(ByVal artikel As clsBaseArtikel)
        Dim myPrintingService As New clsPrintingService
        myPrintingService.printArtikelDetails(Grunddaten.Allgemein.PfadArtikelDetails, artikel)
        myPrintingService = Nothing
    End Sub

    Private Sub grdWarenkorb_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdWarenkorb.CellEndEdit
        ' Every row is re-read after any edit, not just the edited cell. Numeric values in cell 2
        ' become MengeBestellen, and non-numeric values leave the quantity unchanged.
        For x As Integer = 0 To grdWarenkorb.Rows.Count - 1
            Dim artikel As clsBaseArtikel = getArtikelViaInterneNummer(CLng(grdWarenkorb.Rows(x).Cells(0).Value), Warenkorb, True)
            If IsNumeric(grdWarenkorb.Rows(x).Cells(2).Value) Then
                artikel.MengeBestellen = grdWarenkorb.Rows(x).Cells(2).Value
            End If
        Next
        ' The total is recalculated from the grid and list after the quantities are copied, so it
        ' reflects the edit. The changes are then saved.
        Warenkorb_Gesamtbetrag.Text = "Gesamtbetrag: " & calculateGesamtbetrag(grdWarenkorb, Warenkorb)
        objXML.tempArtikelSpeichern(False)
    End Sub

    Private Sub grdNotizZettel_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdNotizZettel.CellEndEdit
        ' Same row-by-row quantity sync as for the basket, resolved against NotizzettelListe,
        ' followed by the notepad total and a save.
        For x As Integer = 0 To grdNotizZettel.Rows.Count - 1
            Dim artikel As clsBaseArtikel = getArtikelViaInterneNummer(CLng(grdNotizZettel.Rows(x).Cells(0).Value), NotizzettelListe, True)
            If IsNumeric(grdNotizZettel.Rows(x).Cells(2).Value) Then
                artikel.MengeBestellen = grdNotizZettel.Rows(x).Cells(2).Value
            End If
        Next
        Notizzettel_Gesamtbetrag.Text = "Gesamtbetrag: " & calculateGesamtbetrag(grdNotizZettel, NotizzettelListe)
        objXML.tempArtikelSpeichern(False)

    End Sub

    ''' <summary>
    ''' One handler serves both grids; the sender's Name decides which list the keys act on.
    ''' Keys.Add and Keys.Subtract are the numeric keypad plus and minus keys.
    ''' </summary>
    Private Sub grdWarenkorb_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdNotizZettel.KeyDown, grdWarenkorb.KeyDown
        Dim artikel As clsBaseArtikel
        Dim origin As DataGridView = CType(sender, DataGridView)
        Dim datalist As List(Of clsBaseArtikel)
        If origin.Name = grdWarenkorb.Name Then
            datalist = Warenkorb
        Else
            datalist = NotizzettelListe
        End If

        ' Plus or minus changes the current article's quantity by exactly one. For example, a
        ' quantity of 2 becomes 3 with plus and 1 with minus. The change is saved before the grid
        ' is refreshed.
        If e.KeyCode = Keys.Add Or e.KeyCode = Keys.Subtract Then
            artikel = getCurArtikel(origin, datalist)
            If Not artikel Is Nothing Then
                If e.KeyCode = Keys.Add Then
                    artikel.MengeBestellen = artikel.MengeBestellen + 1
                ElseIf e.KeyCode = Keys.Subtract Then
                    artikel.MengeBestellen = artikel.MengeBestellen - 1
                End If
                objXML.tempArtikelSpeichern(False)
                ' The refresh receives the current row index, so the same row stays selected after
                ' the grid is rebuilt.
                If CType(sender, DataGridView).Name = grdWarenkorb.Name Then
                    RefreshWarenkorb(True, CType(sender, DataGridView).CurrentCell.RowIndex)
                ElseIf CType(sender, DataGridView).Name = grdNotizZettel.Name Then
                    RefreshNotizzettel(True, CType(sender, DataGridView).CurrentCell.RowIndex)
                End If
            End If
        ElseIf e.KeyCode = Keys.Delete And e.Shift Then
            If origin.Name = grdWarenkorb.Name Then
                btnWarenkorbClear_Click(grdWarenkorb, New EventArgs)
            Else
                objNotizzettel.deleteNotizzettel(combo_Notizzettel, grdNotizZettel, True, "Soll der Notizzettel wirklich gelöscht werden? Alle darin gespeicherten Artikel gehen verloren!")
            End If
        ElseIf e.KeyCode = Keys.Delete Then
            If origin.Name = grdWarenkorb.Name Then
                removeWarenkorbArtikel()
            Else
                RemoveNotizzettelArtikel()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generic form of the two getCurArtikel helpers, taking the grid and its list as parameters.
    ''' With no current row the number stays -1 and Nothing is returned.
    ''' </summary>
    Private Function getCurArtikel(ByVal grd As DataGridView, ByVal list As List(Of clsBaseArtikel)) As clsBaseArtikel

        Dim retValue As clsBaseArtikel = Nothing
        Dim CurArtikelNr As Long = -1
        Try
            If grd.CurrentRow IsNot Nothing Then
                ' The cell value is converted implicitly to Long. A value that cannot be converted
                ' throws, and the Catch turns that into Nothing.
                CurArtikelNr = grd.CurrentRow.Cells(0).Value
            Else
                CurArtikelNr = -1
            End If
            If CurArtikelNr > -1 Then
                retValue = getArtikelViaInterneNummer(CurArtikelNr, list, True)
                If Not retValue Is Nothing Then
                    Return retValue

                End If
            End If
        Catch ex As Exception
            retValue = Nothing
        End Try
        Return retValue

    End Function

    Private Sub GALRIVIKBeendenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        closeApplication(True)
    End Sub

End Class
