' Event handlers for the single-article search form, linking the article detail fields and the
' result grid to the rest of the application. A left click on a detail field does one of three
' things: it opens a popup of follow-up actions, opens a web page, or copies the field text into
' the matching control of the shared filter bar. Grid key and mouse events keep
' lastSelectedRowIndex and the main form's lastSelectedArtikelEinzel pointing at the current row.
' The same grid events add rows to the cart or note pad, start drag and drop, and build the
' right-click menu. Most menu items depend on m_CurShownArtikel, the article shown in the details,
' and on global settings in ObjectHandler.
Imports Quatero.Basis.Forms

Partial Public Class Artikel_Suchen_Einzel
    Inherits Quatero.Basis.Forms.EvrovanForm
    Implements IArtikel_Suchen_Unterform

#Region "Handler"

    ''' <summary>
    ''' Reacts only to left clicks and dispatches on the clicked control's Name. The Contains checks
    ''' are tested in order and the first match wins, so a name containing both "Serientitel" and
    ''' "URL" only gets the series popup.
    ''' </summary>
    Private Sub setFilterFromObject(ByVal sender As Object, ByVal e As Windows.Forms.MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Try
                ' If the user has selected text in a TextBox, the handler stops so the text can be
                ' copied without starting an action. For controls that are not TextBoxes the cast
                ' throws, the exception is ignored and processing continues.
                If CType(sender, TextBox).SelectionLength > 0 Then Exit Sub
            Catch ex As Exception
            End Try

#Region "Spezialfunktionen"

            If CType(sender, Control).Name.Contains("Serientitel") Then
                If m_CurShownArtikel.SeriesIdentifier <> "" Then
                    Dim curPopUp As New PopUp(CType(sender, Control))
                    Dim Titelreihen As String()
                    ' Several series are separated by "|" and each non-empty part gets its own
                    ' item. The tag keeps the part's original index, so "A||B" splits into "A", ""
                    ' and "B" and yields items tagged Reihe0 and Reihe2.
                    If m_CurShownArtikel.SeriesIdentifier.Contains("|") Then
                        Titelreihen = Split(m_CurShownArtikel.SeriesIdentifier, "|")
                        Dim i As Integer
                        For i = 0 To Titelreihen.Count - 1
                            If Titelreihen(i) <> "" And Titelreihen(i) <> "|" Then
                                curPopUp.AddItem("Verwiesene Reihe: " & Titelreihen(i), "", AddressOf getSeries, True, "Reihe" & i.ToString)
                            End If
                        Next
                        curPopUp.Show()
                    Else
                        ' A single series gets the fixed tag "ReiheSingle", which lets getSeries
                        ' tell it apart from the indexed entries.
                        curPopUp.AddItem("Reihe dieses Artikels abrufen", "", AddressOf getSeries, True, "ReiheSingle")

                        curPopUp.Show()

                    End If
                End If
            ElseIf CType(sender, Control).Name.Contains("Hierarchie") Then
                ' The hierarchy and publisher-series popups appear only when the shown article has
                ' a value. Otherwise the click does nothing, and the filter-bar message at the end
                ' is not shown either.
                If m_CurShownArtikel.HierarchyIdentifier <> "" Then
                    Dim curPopUp As New PopUp(CType(sender, Control))
                    curPopUp.AddItem("Hierarchie dieses Artikels abrufen", AddressOf getHierarchie)
                    curPopUp.Show()
                End If
            ElseIf CType(sender, Control).Name.Contains("Verlagsreihe") Then
                If m_CurShownArtikel.Verlagsreihe <> "" Then
                    Dim curPopUp As New PopUp(CType(sender, Control))
                    curPopUp.AddItem("Verlagsreihe abrufen", AddressOf getVerlagsreihe)
                    curPopUp.Show()
                End If
            ElseIf CType(sender, Control).Name.Contains("URL") Then
                ' "Nutzermeinung" is checked before "Artikel", so a name containing both opens the
                ' customer reviews URL.
                If CType(sender, Control).Name.Contains("Nutzermeinung") Then
                    openWebUrl(m_CurShownArtikel.CustomerReviewsURL)
                ElseIf CType(sender, Control).Name.Contains("Artikel") Then
                    openWebUrl(m_CurShownArtikel.PageURL)
                End If
            ElseIf CType(sender, Control).Name = "UMBREIT_ORDER_EBOOK" Then
                Dim curPopUp As New PopUp(CType(sender, Control))
                ' The label text only chooses the wording of the item; both wordings call
                ' UmbreitOrderEbook.
                If sender.text.contains("Hörbuch") = True Then
                    curPopUp.AddItem("Ich möchte dieses Hörbuch kaufen...", AddressOf UmbreitOrderEbook)
                Else
                    curPopUp.AddItem("Ich möchte dieses Ebook kaufen...", AddressOf UmbreitOrderEbook)
                End If

                curPopUp.Show()
            ElseIf CType(sender, Control).Name.Contains("ASIN") Then
                ' The ASIN is stored in the shared InternetSuchbegriff before popUp_SuchenAmazon
                ' is called. Nothing and empty values are skipped.
                If m_CurShownArtikel.ASIN IsNot Nothing Then
                    If m_CurShownArtikel.ASIN <> "" Then
                        ObjectHandler.InternetSuchbegriff = m_CurShownArtikel.ASIN
                        objUtil.PopUp.popUp_SuchenAmazon()
                    End If
                End If
            ElseIf CType(sender, Control).Name = "StichwortAllgemein" Then
                Dim curPopUp As New PopUp(CType(sender, Control))
                curPopUp.AddItem("Allgemeine Titelsuche starten", AddressOf getTitelViaAllgemeinesStichwort)
                curPopUp.Show()

#End Region

            Else
                ' Every other control name lands here. After the Select the info message is shown
                ' for every name, including names with no matching case and the EMAIL case.
                Select Case CType(sender, Control).Name
                    Case "Detaill_Verlag"
                        ' With VolltextsucheWennKeineTreffer set, commas are removed from the
                        ' publisher, so "Verlag, Berlin" becomes "Verlag Berlin" in the filter.
                        If ObjectHandler.Grunddaten.Allgemein.VolltextsucheWennKeineTreffer Then
                            CType(ObjectHandler.propArtikel_Filter.Verlag_Filter, TextBox).Text = Replace(CType(sender, Control).Text, ",", "")
                        Else
                            CType(ObjectHandler.propArtikel_Filter.Verlag_Filter, TextBox).Text = CType(sender, Control).Text

                        End If
                        CType(ObjectHandler.propArtikel_Filter.Verlag_Filter, Control).Focus()
                    Case "Detaill_Autor"
                        ' Bratavan and KOE authors keep their commas, while other sources have them
                        ' stripped. Only the text before the first line break goes into the
                        ' filter.
                        If m_CurShownArtikel.DatenbankHerkunft = SuchArt.DB_Bratavan Or m_CurShownArtikel.DatenbankHerkunft = SuchArt.DB_KOE Then
                            CType(ObjectHandler.propArtikel_Filter.Autor_Filter, TextBox).Text = CType(sender, Control).Text.Split(vbCrLf)(0)
                        Else
                            CType(ObjectHandler.propArtikel_Filter.Autor_Filter, TextBox).Text = Replace(CType(sender, Control).Text.Split(vbCrLf)(0), ",", "")
                        End If
                        CType(ObjectHandler.propArtikel_Filter.Autor_Filter, Control).Focus()
                    Case "Detaill_Titel"
                        CType(ObjectHandler.propArtikel_Filter.Titel_Filter, TextBox).Text = CType(sender, Control).Text
                        CType(ObjectHandler.propArtikel_Filter.Titel_Filter, Control).Focus()
                    Case "Detaill_Bandnummer"
                        CType(ObjectHandler.propArtikel_Filter.Band_Filter, TextBox).Text = CType(sender, Control).Text
                        CType(ObjectHandler.propArtikel_Filter.Band_Filter, Control).Focus()
                    Case "Detaill_Schlagwort"
                        CType(ObjectHandler.propArtikel_Filter.Schlagwort_Filter, TextBox).Text = CType(sender, Control).Text
                        CType(ObjectHandler.propArtikel_Filter.Schlagwort_Filter, Control).Focus()
                    ' A Bratavan number goes into the ISBN filter, the same as an EAN/ISBN.
                    Case "Filter_BratavanNr"
                        CType(ObjectHandler.propArtikel_Filter.ISBN_Filter, TextBox).Text = CType(sender, Control).Text
                        CType(ObjectHandler.propArtikel_Filter.ISBN_Filter, Control).Focus()
                    Case "Filter_UmbreitNr"
                        ' Unlike the other filters, UmbreitNr_Filter is used directly without a
                        ' cast to TextBox or Control.
                        ObjectHandler.propArtikel_Filter.UmbreitNr_Filter.Text = CType(sender, Control).Text
                        ObjectHandler.propArtikel_Filter.UmbreitNr_Filter.Focus()
                    Case "Filter_KNVNr"
                        ' The main form's search is toggled through cmd_KNV first, so the KNV
                        ' number is written into the filter only after the toggle has run.
                        ObjectHandler.MainForm.ToogleSuche(ObjectHandler.MainForm.cmd_KNV, New System.EventArgs, False, False)
                        CType(ObjectHandler.propArtikel_Filter.KNVNr_Filter, TextBox).Text = CType(sender, Control).Text
                        CType(ObjectHandler.propArtikel_Filter.KNVNr_Filter, Control).Focus()
                    Case "Filter_EANISBN"
                        CType(ObjectHandler.propArtikel_Filter.ISBN_Filter, TextBox).Text = CType(sender, Control).Text
                        CType(ObjectHandler.propArtikel_Filter.ISBN_Filter, Control).Focus()
                    ' This case is empty, so reaching it only shows the info message.
                    Case "Verlagsreihe"
                    Case "EMAIL"
                        ' The control's text is passed to sendMail as the address.
                        objUtil.sendMail(CType(sender, Control).Text)
                End Select
                ObjectHandler.MainForm.SetInfoLeiste.Invoke("Das Kriterium wurde in die Filterleiste übertragen", HinweisTyp.Ok)

            End If
        End If


    End Sub

    ''' <summary>
    ''' Only absolute http or https URIs are handed to the shell to open. Nothing, empty strings,
    ''' relative paths and other schemes such as file: are ignored without any message.
    ''' </summary>
    Private Sub openWebUrl(ByVal url As String)
        Dim target As Uri = Nothing
        If Uri.TryCreate(url, UriKind.Absolute, target) _
        AndAlso (target.Scheme = Uri.UriSchemeHttp OrElse target.Scheme = Uri.UriSchemeHttps) Then
            System.Diagnostics.Process.Start(target.AbsoluteUri)
        End If
    End Sub

    ''' <summary>
    ''' Up and Down set blnKeyDown, and KeyUp clears it again. Enter adds the selected rows to the
    ''' cart, and Ctrl+N or Insert adds them to the note pad. Customer-mode users get neither
    ''' action.
    ''' </summary>
    Private Sub grdArtikel_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles grdArtikel.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            blnKeyDown = True
        ElseIf e.KeyCode = Keys.Enter And ObjectHandler.GlobaleVariablen.BenutzerModus <> Benutzergruppenmodus.Kunde Then
            Try
                lastSelectedRowIndex = CType(sender, DataGridView).CurrentRow.Index
                If CType(grdArtikel, DataGridView).SelectedRows IsNot Nothing Then
                    ' The cart grid stays disabled while addToWarenkorb runs. The boolean argument
                    ' tells that method whether more than one row is selected.
                    CType(ObjectHandler.MainForm.grdWarenkorb, Control).Enabled = False
                    If CType(grdArtikel, DataGridView).SelectedRows.Count > 1 Then
                        objUtil.addToWarenkorb(True)
                    ElseIf CType(grdArtikel, DataGridView).SelectedRows.Count = 1 Then
                        objUtil.addToWarenkorb(False)
                    End If
                    CType(ObjectHandler.MainForm.grdWarenkorb, Control).Enabled = True
                End If
                ' After adding, the stored index moves to the next row if there is one. With 5
                ' rows and the current index 2, 4 >= 3 holds and the index becomes 3. At index 4,
                ' 4 >= 5 fails and the index stays 4.
                If CType(sender, DataGridView).Rows.Count - 1 >= CType(sender, DataGridView).CurrentRow.Index + 1 Then
                    lastSelectedRowIndex = CType(sender, DataGridView).CurrentRow.Index + 1
                Else
                    lastSelectedRowIndex = CType(sender, DataGridView).CurrentRow.Index

                End If
                CType(grdArtikel, Control).Focus()
            Catch ex As Exception

            End Try

        ElseIf (e.KeyCode = Keys.N And e.Modifiers = Keys.Control Or e.KeyCode = Keys.Insert) _
        AndAlso ObjectHandler.GlobaleVariablen.BenutzerModus <> Benutzergruppenmodus.Kunde Then
            ' "And" binds tighter than "Or", so this branch fires for Ctrl+N or for Insert with
            ' any modifier. The catch re-enables the note-pad grid if adding fails.
            Try
                CType(ObjectHandler.MainForm.grdNotizZettel, Control).Enabled = False
                If CType(grdArtikel, DataGridView).SelectedRows.Count = 1 Then
                    objUtil.addToNotizzettel(False)
                ElseIf CType(grdArtikel, DataGridView).SelectedRows.Count > 1 Then
                    objUtil.addToNotizzettel(True)
                End If
                CType(ObjectHandler.MainForm.grdNotizZettel, Control).Enabled = True
            Catch ex As Exception
                CType(ObjectHandler.MainForm.grdNotizZettel, Control).Enabled = True
            End Try
        End If
        ' This runs after every key. It copies the first cell of the row at lastSelectedRowIndex
        ' to the main form, so after Enter it already points to the next row. An index out of
        ' range is ignored.
        Try
            ObjectHandler.MainForm.lastSelectedArtikelEinzel = CType(grdArtikel, DataGridView).Rows(lastSelectedRowIndex).Cells(0).Value
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The detail view is refreshed only when an arrow key is released. EinzelTitelAufrufen is
    ''' called before the main form's selected-article value is updated.
    ''' </summary>
    Private Sub grdArtikel_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles grdArtikel.KeyUp
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            blnKeyDown = False
            Try
                lastSelectedRowIndex = CType(sender, DataGridView).CurrentRow.Index
                EinzelTitelAufrufen(False)
                ObjectHandler.MainForm.lastSelectedArtikelEinzel = CType(grdArtikel, DataGridView).Rows(lastSelectedRowIndex).Cells(0).Value
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Moving the mouse with the left button down over a data row starts a copy drag. The drag
    ''' carries the value CellMouseDown stored, which is the first cell of the pressed row. The
    ''' header row (index -1) is excluded.
    ''' </summary>
    Private Sub grdArtikel_CellMouseMove(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles grdArtikel.CellMouseMove
        Try
            If e.Button = Windows.Forms.MouseButtons.Left And e.RowIndex > -1 Then
                CType(grdArtikel, Control).DoDragDrop(CStr(ObjectHandler.MainForm.lastSelectedArtikelEinzel), DragDropEffects.Copy)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Records the released row's first cell and index so that keyboard and mouse use the same
    ''' current row.
    ''' </summary>
    Private Sub grdArtikel_CellMouseUp(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles grdArtikel.CellMouseUp
        Try
            If e.RowIndex > -1 Then
                ObjectHandler.MainForm.lastSelectedArtikelEinzel = CType(grdArtikel, DataGridView).Rows(e.RowIndex).Cells(0).Value
                lastSelectedRowIndex = e.RowIndex
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Every press on a data row stores its first cell. A right press also selects that row, so the
    ''' context menu below works on the clicked row.
    ''' </summary>
    Private Sub grdArtikel_MouseDown(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles grdArtikel.CellMouseDown
        Try
            If e.RowIndex > -1 Then
                ObjectHandler.MainForm.lastSelectedArtikelEinzel = CType(grdArtikel, DataGridView).Rows(e.RowIndex).Cells(0).Value
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    Me.grdArtikel.SelectRow(e.RowIndex)
                    CType(grdArtikel, DataGridView).Rows(e.RowIndex).Selected = True
                    lastSelectedRowIndex = e.RowIndex
                End If
            End If
        Catch ex As Exception


        End Try

        ' The context menu is built only for right clicks on a data row in a non-empty grid, and
        ' only when the user is not in customer mode.
        If ObjectHandler.GlobaleVariablen.BenutzerModus <> Benutzergruppenmodus.Kunde _
        AndAlso e.Button = Windows.Forms.MouseButtons.Right _
        AndAlso ObjectHandler.GlobaleVariablen.BenutzerModus <> Benutzergruppenmodus.Kunde _
        AndAlso e.RowIndex > -1 AndAlso CType(sender, DataGridView).RowCount > 0 _
        Then

            Dim curPopUp As New PopUp(CType(Me, Control))
            ' For the "Autor" column the name is turned around for the web search. "Müller,Hans"
            ' becomes "Hans Müller", while "Müller, Hans" becomes " Hans Müller" with a leading
            ' space. If splitting fails, the whole cell text is used.
            If e.ColumnIndex = CType(grdArtikel, DataGridView).Rows(e.RowIndex).Cells("Autor").ColumnIndex Then
                If CType(grdArtikel, DataGridView).Rows(e.RowIndex).Cells("Autor").Value.Contains(",") = True Then
                    Try
                        Dim strAutor As String() = CType(grdArtikel, DataGridView).Rows(e.RowIndex).Cells("Autor").Value.ToString.Split(",")
                        ObjectHandler.InternetSuchbegriff = strAutor(1) & " " & strAutor(0)
                    Catch ex As Exception
                        ObjectHandler.InternetSuchbegriff = CType(grdArtikel, DataGridView).Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString
                    End Try
                Else
                    ObjectHandler.InternetSuchbegriff = CType(grdArtikel, DataGridView).Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString
                End If
            Else
                ' For other columns the cell text becomes the search term. An empty cell (ToString
                ' on Nothing throws) gives an empty term.
                Try
                    ObjectHandler.InternetSuchbegriff = CType(grdArtikel, DataGridView).Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString
                Catch ex As Exception
                    ObjectHandler.InternetSuchbegriff = ""
                End Try
            End If

            ' One selected row gets the full menu and several rows get a shorter bulk menu. With
            ' no selected rows the popup is shown with no items.
            If CType(grdArtikel, DataGridView).SelectedRows.Count = 1 Then

                curPopUp.AddItem("Artikel in den Warenkorb legen", "BuchenAuf", AddressOf ArtikelToWarenkorb)

                curPopUp.AddItem("Artikel direkt in die Warenwirtschaft exportieren", "BuchenAuf", AddressOf directExport)

                curPopUp.AddItem("Artikel zu Notizzettel hinzufügen", "Notizen", AddressOf ArtikelToNotizzettel)

                curPopUp.AddItem("Bestandsabfrage starten", AddressOf LagerbestandHolen)

                ' "Angebot einstellen" is offered only when the general offers database is not
                ' disabled and AddAndBuy is allowed. The shown article must also not come from any
                ' of the three Belletra offer or request sources.
                If ObjectHandler.Grunddaten.BelletraZugang.propUseDB_AngeboteAllgemein _
                    <> UseDBArt.Deaktiviert _
                    And ObjectHandler.GlobaleVariablen.online_AddAndBuyAngebot _
                    And m_CurShownArtikel.DatenbankHerkunft <> SuchArt.DB_BELLETRA_LIBRASANGEBOTE _
                    And m_CurShownArtikel.DatenbankHerkunft <> SuchArt.DB_BELLETRA_GESUCHE _
                    And m_CurShownArtikel.DatenbankHerkunft <> SuchArt.DB_BELLETRA_ANGEBOTE Then
                    curPopUp.AddItem("Angebot einstellen", AddressOf addAngebot)

                End If

                ' Changing or deleting an offer or request needs three things: the matching GUID,
                ' the article's customer number equal to the online customer ID, and customer
                ' group 2.
                If m_CurShownArtikel.BELLETRA_AngebotsGUID <> "" _
                AndAlso m_CurShownArtikel.BELLETRA_KundenNr = ObjectHandler.GlobaleVariablen.Online_KundenID _
                AndAlso m_CurShownArtikel.BELLETRA_KundenGruppe = 2 _
                        Then
                    curPopUp.AddItem("Angebot ändern", AddressOf alterAngebot)
                End If

                If m_CurShownArtikel.BELLETRA_AngebotsGUID <> "" _
                AndAlso m_CurShownArtikel.BELLETRA_KundenNr = ObjectHandler.GlobaleVariablen.Online_KundenID _
                AndAlso m_CurShownArtikel.BELLETRA_KundenGruppe = 2 _
                        Then
                    curPopUp.AddItem("Angebot löschen", AddressOf DeleteAngebot)
                End If

                If m_CurShownArtikel.BELLETRA_GesuchsGUID <> "" _
                AndAlso m_CurShownArtikel.BELLETRA_KundenNr = ObjectHandler.GlobaleVariablen.Online_KundenID _
                AndAlso m_CurShownArtikel.BELLETRA_KundenGruppe = 2 _
                        Then
                    curPopUp.AddItem("Gesuch ändern", AddressOf alterGesuch)
                End If

                If m_CurShownArtikel.BELLETRA_GesuchsGUID <> "" _
                AndAlso m_CurShownArtikel.BELLETRA_KundenNr = ObjectHandler.GlobaleVariablen.Online_KundenID _
                AndAlso m_CurShownArtikel.BELLETRA_KundenGruppe = 2 _
                        Then
                    curPopUp.AddItem("Gesuch Löschen", AddressOf DeleteGesuch)
                End If
                ' The print submenu is always added for a single selection.
                Dim menu_Print As New Quatero.Basis.Forms.PopUpMenuItem("Druckfunktionen")
                curPopUp.AddItemMenue(menu_Print)

                menu_Print.AddItem("Schnelldruck", "Drucken", AddressOf printQuickArtikelList)
                menu_Print.AddItem("Artikeldetails ausdrucken", "Drucken", AddressOf printArtikelDetaills)
                menu_Print.AddItem("Gesamte Artikelliste ausdrucken", "Drucken", AddressOf printArtikelList)

                ' The order submenu is added only when one of the branches below matches, and the
                ' first match wins. The order is Umbreit ebook or audiobook download, then KNV
                ' ebook, then Belletra offer, then Belletra request.
                Dim menu_Order As New Quatero.Basis.Forms.PopUpMenuItem("Bestellfunktionen")


                If m_CurShownArtikel.DatenbankHerkunft.Contains("Umbreit") And (m_CurShownArtikel.Produkttyp = "EBOOK" Or m_CurShownArtikel.Produkttyp = "HÖRBUCH-DOWNLOAD") Then
                    ' The label includes the product type passed through CapitalizeString, for
                    ' example for "EBOOK" or "HÖRBUCH-DOWNLOAD".
                    menu_Order.AddItem("Diesen Artikel bei Umbreit als " & objStrings.CapitalizeString(m_CurShownArtikel.Produkttyp) & " bestellen", AddressOf UmbreitOrderEbook)
                    curPopUp.AddItemMenue(menu_Order)
                ElseIf m_CurShownArtikel.DatenbankHerkunft.Contains("KNV") And m_CurShownArtikel.Produkttyp = "EBOOK" Then
                    menu_Order.AddItem("Diesen Artikel bei KNV als Ebook bestellen", AddressOf KNVOrderEbook)

                    curPopUp.AddItemMenue(menu_Order)
                ElseIf m_CurShownArtikel.BELLETRA_AngebotsGUID <> "" AndAlso ObjectHandler.GlobaleVariablen.online_AddAndBuyAngebot Then
                    menu_Order.AddItem("Diesen Artikel beim Anbieter kaufen", AddressOf WebserviceAngebotKaufen)

                    curPopUp.AddItemMenue(menu_Order)
                ElseIf m_CurShownArtikel.BELLETRA_GesuchsGUID <> "" AndAlso ObjectHandler.GlobaleVariablen.online_AddAndBuyAngebot Then
                    menu_Order.AddItem("Diesen Artikel an den Suchenden verkaufen", AddressOf WebserviceGesuchVerkaufen)
                    curPopUp.AddItemMenue(menu_Order)
                End If

                Dim menu_Special As New Quatero.Basis.Forms.PopUpMenuItem("Sonderfunktionen")
                curPopUp.AddItemMenue(menu_Special)

                menu_Special.AddItem("Artikelliste als Stapeldatei exportieren", AddressOf exportISBNList)

                menu_Special.AddItem("Aktuelle Tabelle in eine Exceldatei exportieren", AddressOf objUtil.ExportArtikelToExcel)
                ' The LiBraS sales item needs LiBraS or the LiBraS stock server to be enabled, and
                ' an open connection as reported by ConnectOK.
                If ObjectHandler.Grunddaten.LibrasZugang.LiBrasBenutzen Or ObjectHandler.Grunddaten.Allgemein.propUseLibrasLagerserver Then
                    If ObjectHandler.LiBraSSQL.ConnectOK Then menu_Special.AddItem("Artikelumsätze aus LiBraS anzeigen", AddressOf ArtikelUmsatzAnzeigen)
                End If
                ' Standard popup items from objUtil are appended only when checkStandardPopUpAktiv
                ' is true. A separator ends the single-row menu.
                If objUtil.checkStandardPopUpAktiv Then
                    objUtil.addPopUpStandardItems(curPopUp)
                End If
                curPopUp.AddItemSeperator()

            ElseIf CType(grdArtikel, DataGridView).SelectedRows.Count > 1 Then
                curPopUp.AddItem("Markierte Artikel in den Warenkorb legen", "BuchenAuf", AddressOf ArtikelToWarenkorb)
                curPopUp.AddItem("Markierte Artikel direkt in die Warenwirtschaft exportieren", "BuchenAuf", AddressOf directExport)
                curPopUp.AddItem("Markierte Artikel zu Notizzettel hinzufügen", "Notizen", AddressOf ArtikelToNotizzettel)
                curPopUp.AddItem("Markierte Artikel als Detailseiten ausdrucken", "Drucken", AddressOf printArtikelDetaills)
                curPopUp.AddItem("Artikelliste von markierten Artikeln ausdrucken", "Drucken", AddressOf printArtikelList)

            End If
            curPopUp.Show()
        End If
    End Sub

    ''' <summary>
    ''' Opens the sales dialog for the ISBN of the first selected row. Errors are ignored, including
    ''' the case where no row is selected.
    ''' </summary>
    Private Sub ArtikelUmsatzAnzeigen()

        Try
            Dim frmArtKpl As New Artikel_Umsätze(CType(grdArtikel, DataGridView).SelectedRows.Item(0).Cells("ISBN").Value)
            objUtil.setlocation(frmArtKpl, ObjectHandler.MainForm)
            frmArtKpl.ShowDialog()
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Exports the ISBNs of the current article list for the selected database as a batch file.
    ''' </summary>
    Private Sub exportISBNList()
        objUtil.ExportISBNList(ObjectHandler.MainForm.getCurArtikelListBySelectedDB)
    End Sub

    ''' <summary>
    ''' Context-menu version of the Ctrl+N/Insert action. The note-pad grid is disabled during the
    ''' add, and a flag says whether more than one row is selected.
    ''' </summary>
    Private Sub ArtikelToNotizzettel()
        If CType(grdArtikel, DataGridView).SelectedRows IsNot Nothing Then
            CType(ObjectHandler.MainForm.grdNotizZettel, Control).Enabled = False
            If CType(grdArtikel, DataGridView).SelectedRows.Count > 1 Then
                objUtil.addToNotizzettel(True)
            ElseIf CType(grdArtikel, DataGridView).SelectedRows.Count = 1 Then
                objUtil.addToNotizzettel(False)
            End If
            CType(ObjectHandler.MainForm.grdNotizZettel, Control).Enabled = True
        End If
    End Sub
#End Region


End Class
