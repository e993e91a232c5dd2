' Adds to the single-article search form the keyboard and focus handlers, the display of an
' article's conditions, a right-click popup menu, and the fetch actions that popup can start.
' Conditions are added to FlowPanel_Detaill in one of two forms. One is a collapsible TreeView of
' prices, tax rates and discount tiers, which treeNodeAction resizes as it opens and closes. The
' other is a single text field holding the discount tiers. The popup and every fetch action work
' on the shared m_CurShownArtikel. Each fetch shows the wait indicator first, and the
' publisher-address fetches then call LoadArtikelData to rebuild the view.
Imports GALRIVIK.ObjectHandler
Imports System.Windows.Forms
Imports System.Drawing
Imports Quatero.Basis.Forms.PopUp
Imports Microsoft.VisualBasic
Imports Quatero.Controls
Imports Quatero.Basis


Partial Public Class Artikel_Suchen_Einzel
    Inherits Quatero.Basis.Forms.EvrovanForm
    Implements IArtikel_Suchen_Unterform

#Region "Keyboard"
    Private Sub txtKeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Up or Down in a search text box moves the focus to the article grid, so the arrow keys
        ' step through the results instead of moving the caret.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            grdArtikel.Focus()
        End If
        ' Casting a sender that is not a TextBox throws, and the empty Catch ignores it, so this
        ' handler can also be attached to other controls.
        Try
            CType(sender, TextBox).ShortcutsEnabled = True
        Catch ex As Exception

        End Try

    End Sub
    Private Sub txtKeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Shortcuts are switched back on only when Control is the sole modifier held, so
        ' Ctrl-based text shortcuts work in the box.
        If e.Modifiers = Keys.Control Then
            Try
                CType(sender, TextBox).ShortcutsEnabled = True
            Catch ex As Exception

            End Try
        End If
    End Sub
#End Region

#Region "Scrolling"
    Private Sub txtScroll()
        ' The focus moves to the detail panel only when the panel does not already have it, so the
        ' panel rather than a text box takes the scroll input.
        If FlowPanel_Detaill.Focused = False Then FlowPanel_Detaill.Focus()
    End Sub
#End Region

#Region "Rabatt"
    ''' <summary>
    ''' Builds a separate TreeView whose only root node is titled with Titel, with price lines first
    ''' and discount lines after them. The view starts one 20-pixel row high, so only the root
    ''' shows. treeNodeAction later grows or shrinks it when the root is opened or closed.
    ''' </summary>
    Private Function getRabattTreeNode(ByVal Titel As String, ByVal artikel As clsBaseArtikel) As Windows.Forms.TreeView
        Dim Wert As String = ""
        Dim myTreeView As New TreeView, i, intCounter As Integer, strMWSTText As String
        intCounter = 0
        myTreeView.BackColor = Drawing.Color.FromArgb(237, 240, 224)
        myTreeView.BorderStyle = BorderStyle.None
        myTreeView.Nodes.Add(Titel)
        myTreeView.Margin = New Padding(0)

        ' When AmazonPreise is Nothing, the article's own prices from PreiseOriginal are listed.
        ' Otherwise only the external price kinds whose is…Set flag is true are listed.
        If (artikel.AmazonPreise Is Nothing) Then
            'Normale Preise anzeigen
            For i = 0 To artikel.PreiseOriginal.Count - 1
                'Anzeige berechnen   
                Try
                    ' For a bundle, every price adds a "Bundlepreis" child. Each contained article
                    ' that is not Nothing adds a line labelled with the tax kind of its first
                    ' price, and all these lines go under the root's first child.
                    If artikel.isBundleArtikel Then
                        myTreeView.Nodes(0).Nodes.Add("Bundlepreis: " & Format(artikel.PreiseOriginal(i).VKBrutto, "0.00") & " " & artikel.PreiseOriginal(i).WKZ & " - MWST: Bundle")
                        For k = 0 To artikel.ContainedBundleArtikel.Count - 1
                            If Not artikel.ContainedBundleArtikel(k) Is Nothing Then
                                Select Case artikel.ContainedBundleArtikel(k).Preise.Item(0).MWSTArt
                                    Case TypMWSTArt.Halb
                                        myTreeView.Nodes(0).Nodes(0).Nodes.Add(k.ToString() & ". Artikel - 7% Anteil: " & Format(artikel.ContainedBundleArtikel(k).Preise.Item(0).VKBrutto, "0.00") & " " & artikel.ContainedBundleArtikel(k).Preise.Item(0).WKZ & " - MWST: 7%")
                                    Case TypMWSTArt.Voll
                                        myTreeView.Nodes(0).Nodes(0).Nodes.Add(k.ToString() & ". Artikel - 19% Anteil: " & Format(artikel.ContainedBundleArtikel(k).Preise.Item(0).VKBrutto, "0.00") & " " & artikel.ContainedBundleArtikel(k).Preise.Item(0).WKZ & " - MWST: 19%")
                                    Case TypMWSTArt.Ohne
                                        myTreeView.Nodes(0).Nodes(0).Nodes.Add(k.ToString() & ". Artikel - 0% Anteil: " & Format(artikel.ContainedBundleArtikel(k).Preise.Item(0).VKBrutto, "0.00") & " " & artikel.ContainedBundleArtikel(k).Preise.Item(0).WKZ & " - MWST: %")
                                    Case TypMWSTArt.NichtDefiniert
                                        myTreeView.Nodes(0).Nodes(0).Nodes.Add(k.ToString() & ". Artikel - Anteil undefiniert: " & Format(artikel.ContainedBundleArtikel(k).Preise.Item(0).VKBrutto, "0.00") & " " & artikel.ContainedBundleArtikel(k).Preise.Item(0).WKZ & " - MWST: 7%")
                                End Select
                            End If
                        Next
                    Else
                        ' For a plain article, each price becomes one child line whose tax text
                        ' follows its MWSTArt. For example, Voll with 12.5 EUR gives "Preis: 12.50
                        ' EUR - MWST: 19%", assuming the local decimal separator is a point.
                        Select Case artikel.PreiseOriginal(i).MWSTArt
                            Case TypMWSTArt.Halb
                                myTreeView.Nodes(0).Nodes.Add("Preis: " & Format(artikel.PreiseOriginal(i).VKBrutto, "0.00") & " " & artikel.PreiseOriginal(i).WKZ & " - MWST: 7%")
                            Case TypMWSTArt.Voll
                                myTreeView.Nodes(0).Nodes.Add("Preis: " & Format(artikel.PreiseOriginal(i).VKBrutto, "0.00") & " " & artikel.PreiseOriginal(i).WKZ & " - MWST: 19%")
                            Case TypMWSTArt.Ohne
                                myTreeView.Nodes(0).Nodes.Add("Preis: " & Format(artikel.PreiseOriginal(i).VKBrutto, "0.00") & " " & artikel.PreiseOriginal(i).WKZ & " - MWST: 0%")
                            Case TypMWSTArt.NichtDefiniert
                                myTreeView.Nodes(0).Nodes.Add("Preis: " & Format(artikel.PreiseOriginal(i).VKBrutto, "0.00") & " " & artikel.PreiseOriginal(i).WKZ & " - MWST: n.d.")
                        End Select
                    End If
                Catch ex As Exception

                End Try
            Next
            ' The price-binding flag comes from the first original price only. When there is no
            ' price, the exception is swallowed and no line is added.
            Try
                myTreeView.Nodes(0).Nodes.Add("Preisbindung: " & IIf(artikel.PreiseOriginal(0).Preisbindung, "Ja", "Nein"))
            Catch ex As Exception

            End Try
        Else
            Try

                If artikel.AmazonPreise.isListPriceSet Then
                    ' The list-price line is prefixed with the display name of the configured
                    ' AmazonZugang.
                    myTreeView.Nodes(0).Nodes.Add(ObjectHandler.Grunddaten.AmazonZugang.Anzeigename & " Listenpreis: " & Format(artikel.AmazonPreise.ListPriceWithWKZ, ""))
                End If
                If artikel.AmazonPreise.isLowestNewPriceSet Then
                    myTreeView.Nodes(0).Nodes.Add("Günstigster Neupreis: " & Format(artikel.AmazonPreise.LowestNewPriceWithWKZ, ""))
                End If
                If artikel.AmazonPreise.isLowestUsedPriceSet Then
                    myTreeView.Nodes(0).Nodes.Add("Günstigster Gebrauchtpreis: " & Format(artikel.AmazonPreise.LowestUsedPriceWithWKZ, ""))
                End If
                If artikel.AmazonPreise.isLowestCollectiblePriceSet Then
                    myTreeView.Nodes(0).Nodes.Add("Günstigstes Sammlerstück: " & Format(artikel.AmazonPreise.LowestCollectiblePriceWithWKZ, ""))
                End If
            Catch ex As Exception

            End Try
        End If

        ' Tiers and discounts share one index. With RabattStaffel(i) = "10" and Rabatt(i) = "5",
        ' the line reads "ab 10 Stück: 5 Prozent". With no tier, it reads just "5 Prozent".
        For i = 0 To artikel.Rabatt.Count - 1
            Try
                If artikel.RabattStaffel(i) <> "" Then
                    Wert = Wert & "ab " & artikel.RabattStaffel(i) & " Stück: "
                End If
            Catch ex As Exception

            End Try

            If artikel.Rabatt(i) Is Nothing = False Then
                ' Empty or "0" discounts add no line, and Wert is cleared afterwards either way,
                ' so a tier prefix never carries over into the next entry.
                If (objStrings.nz(artikel.Rabatt(i), "") = String.Empty) = False And (objStrings.nz(artikel.Rabatt(i), "") = "0") = False Then
                    Wert = Wert & artikel.Rabatt(i) & " Prozent"
                    myTreeView.Nodes(0).Nodes.Add(Wert)
                End If
            End If
            Wert = ""
        Next i
        ' The width leaves 165 pixels of the panel free, and the height of 20 shows only the
        ' collapsed root. treeNodeAction uses the same width.
        myTreeView.Size = New System.Drawing.Size(New System.Drawing.Point((FlowPanel_Detaill.Width - 165), 20))
        ' A single click and a double click both go to treeNodeAction, which reads the root's
        ' expanded state to decide how to size the view.
        AddHandler myTreeView.NodeMouseClick, AddressOf treeNodeAction
        AddHandler myTreeView.MouseDoubleClick, AddressOf treeNodeAction
        getRabattTreeNode = myTreeView
    End Function
    Private Sub insertRabattTree(ByVal aartikel As clsBaseArtikel, ByVal anzeigen As Boolean)
        ' Conditions are never shown in Kunde mode. PopUpFromObject repeats this condition to
        ' decide whether to offer "Konditionen anzeigen".
        If ObjectHandler.GlobaleVariablen.BenutzerModus <> Benutzergruppenmodus.Kunde Then
            If Not aartikel.Rabatt Is Nothing AndAlso ((aartikel.Rabatt.Count > 0 And Not aartikel.Rabatt(0) Is Nothing) Or (aartikel.Preise.Count > 0 And Not aartikel.Preise(0) Is Nothing)) Then
                ' When anzeigen is False, nothing is added even if there is data to show.
                If anzeigen = True Then
                    ' The heading label is added before the tree, because the flow panel lays out
                    ' controls in the order they are added.
                    FlowPanel_Detaill.Controls.Add(getDetaillLable("Konditionen", 120, System.Drawing.ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben, False))
                    FlowPanel_Detaill.Controls.Add(getRabattTreeNode("Konditionen anzeigen", aartikel))
                End If
            End If
        End If
    End Sub

    'Rabattfeld anstatt TreeView sehr umständlich
    'Rabattwerte aus dem Artikelobjekt formatiert anzeigen
    Private Sub insertRabattFeld(ByVal artikel As clsBaseArtikel)
        Dim Wert As String = "", Rabatt As String
        Dim RabattStaffel As String
        For i = 0 To artikel.Rabatt.Count - 1
            RabattStaffel = ""
            Rabatt = ""

            Try
                If artikel.RabattStaffel(i) <> "" Then
                    RabattStaffel = artikel.RabattStaffel(i) & ":"
                End If
            Catch ex As Exception

            End Try

            If artikel.Rabatt(i) Is Nothing = False Then
                If (objStrings.nz(artikel.Rabatt(i), "") = String.Empty) = False And (objStrings.nz(artikel.Rabatt(i), "") = "0") = False Then
                    Try
                        ' A single-digit discount gets a leading zero, separators are removed, and
                        ' the result is padded to four digits. For example, "5" becomes "05" and
                        ' then "0500", while "12,5" becomes "125" and then "1250".
                        Rabatt = IIf(artikel.Rabatt(i).Length = 1, "0" & artikel.Rabatt(i), artikel.Rabatt(i)).Replace(",", "").Replace(".", "").PadRight(4, "0").ToString()
                    Catch ex As Exception
                        ' The fallback only removes the separators, with no zero prefix and no
                        ' padding.
                        Rabatt = artikel.Rabatt(i).Replace(".", "").Replace(",", "")
                    End Try
                End If
            End If
            ' A tier is listed only when both its quantity and its discount are non-empty, each
            ' entry followed by " - ". For example, tiers 10 and 50 with 5 and 12,5 give "10:0500
            ' - 50:1250 - ".
            If RabattStaffel <> "" And Rabatt <> "" Then Wert = Wert & RabattStaffel & Rabatt & " - "

        Next i

        ' Removes the trailing " - " from the last entry.
        If Strings.Right(Wert, 3) = " - " Then
            Try
                Wert = Mid(Wert, 1, Wert.Length - 3)
            Catch ex As Exception

            End Try
        End If

        ' Nothing is added, not even the heading, when no tier qualified.
        If Wert <> "" Then
            FlowPanel_Detaill.Controls.Add(getDetaillLable("Relevanzverhalten", 120, System.Drawing.ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben, False))
            FlowPanel_Detaill.Controls.Add(getDetaillTextBox(Wert, False, "", False, System.Drawing.FontStyle.Regular, True, False, False))
        End If
    End Sub
#End Region
#Region "Treenodes"
    Private Sub treeNodeAction(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The click has already changed the root's state when this runs. A closed root shrinks the
        ' view back to one 20-pixel row and restores the "anzeigen" title.
        If CType(sender, TreeView).Nodes(0).IsExpanded = False Then
            CType(sender, TreeView).Size = New System.Drawing.Size(New System.Drawing.Point((FlowPanel_Detaill.Width - 165), 20))
            CType(sender, TreeView).Nodes(0).Text = "Konditionen anzeigen"
        Else
            Try
                ' The first child is opened only when it has more than one grandchild, as with a
                ' bundle price holding several contained articles.
                If (CType(sender, TreeView).Nodes(0).Nodes(0).Nodes.Count > 1) Then
                    CType(sender, TreeView).Nodes(0).Nodes(0).Expand()
                End If
                ' The height is 20 pixels per row: the root, its children and the first child's
                ' grandchildren. For example, 3 children and 2 grandchildren give (3 + 1) × 20 + 2
                ' × 20 = 120.
                CType(sender, TreeView).Size = New System.Drawing.Size(New System.Drawing.Point((FlowPanel_Detaill.Width - 165), (((CType(sender, TreeView).Nodes(0).Nodes.Count + 1) * 20) + (CType(sender, TreeView).Nodes(0).Nodes(0).Nodes.Count * 20))))
            Catch ex As Exception
                ' When the root has no children, reading Nodes(0) throws, and the height then
                ' counts only the root and its direct children.
                CType(sender, TreeView).Size = New System.Drawing.Size(New System.Drawing.Point((FlowPanel_Detaill.Width - 165), ((CType(sender, TreeView).Nodes(0).Nodes.Count + 1) * 20)))
            End Try
            CType(sender, TreeView).Nodes(0).Text = "Konditionen ausblenden"
        End If
        CType(sender, TreeView).Update()
        FlowPanel_Detaill.Update()
        ' Lets pending messages run so the resized tree and the flow panel are redrawn at once.
        System.Windows.Forms.Application.DoEvents()
    End Sub
#End Region

#Region "POPUPS"
    Private Sub PopUpFromObject(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        If ObjectHandler.GlobaleVariablen.BenutzerModus <> Benutzergruppenmodus.Kunde Then
            ' The menu opens only on a right-click over a control with non-empty text.
            If e.Button = Windows.Forms.MouseButtons.Right AndAlso CType(sender, Control).Text <> String.Empty Then
                CType(sender, Control).Focus()
                ' Giving the control an empty ContextMenu stops the standard text-box menu from
                ' appearing in place of this popup.
                CType(sender, Control).ContextMenu = New ContextMenu()
                Dim myPopup As New Quatero.Basis.Forms.PopUp(Me)

                ' The search term is the selected text when a TextBox has a selection, otherwise
                ' the control's whole text. For a sender that is not a TextBox, the cast fails and
                ' the Catch uses the text.
                Try
                    If CType(sender, TextBox).SelectionLength > 0 Then
                        ObjectHandler.InternetSuchbegriff = objStrings.nz(CType(sender, TextBox).SelectedText, "")
                    Else
                        ObjectHandler.InternetSuchbegriff = objStrings.nz(CType(sender, Control).Text, "")
                    End If
                Catch ex As Exception
                    ObjectHandler.InternetSuchbegriff = objStrings.nz(CType(sender, Control).Text, "")
                End Try

                If ObjectHandler.GlobaleVariablen.BenutzerModus <> Benutzergruppenmodus.Kunde Then
                    If Not m_CurShownArtikel.Rabatt Is Nothing AndAlso ((m_CurShownArtikel.Rabatt.Count > 0 And Not m_CurShownArtikel.Rabatt(0) Is Nothing) Or (m_CurShownArtikel.Preise.Count > 0 And Not m_CurShownArtikel.Preise(0) Is Nothing)) Then
                        ' "Konditionen anzeigen" is left out when the conditions are set to always
                        ' show.
                        If ObjectHandler.Grunddaten.Allgemein.RabattImmerAnzeigen = False Then
                            myPopup.AddItem("Konditionen anzeigen", AddressOf RabatteAnzeigen)
                        End If
                    End If
                End If

                ' Publisher-address sources are offered only while the address has neither been
                ' fetched nor is present. The fetch methods below set DatenGeholt when a source
                ' returns no address, and after that these items are no longer offered.
                If m_CurShownArtikel.AdresseVerlag.DatenGeholt = False And m_CurShownArtikel.AdresseVerlag.DatenVorhanden = False Then
                    ' A separator is added only when at least one source button on the main form
                    ' is visible, and each source is offered only if its button is visible.
                    If ObjectHandler.MainForm.cmd_Bratavan.Visible = True Or ObjectHandler.MainForm.cmd_VLB.Visible = True Or ObjectHandler.MainForm.cmd_KOE.Visible = True Then myPopup.AddItemSeperator()
                    If ObjectHandler.MainForm.cmd_KOE.Visible = True Then myPopup.AddItem("Verlagsadresse von Könemann abrufen", AddressOf getVerlagsdatenBratavanKOE)
                    If ObjectHandler.MainForm.cmd_Bratavan.Visible = True Then myPopup.AddItem("Verlagsadresse von Bratavan abrufen", AddressOf getVerlagsdatenBratavan)
                    If ObjectHandler.MainForm.cmd_VLB.Visible = True Then myPopup.AddItem("Verlagsadresse von VLB abrufen", AddressOf getVerlagsdatenVLB)
                End If

                myPopup.AddItemSeperator()
                ' The blurb fetch is offered only when both Klappentext and Zusatztext are blank
                ' after trimming.
                If Trim(m_CurShownArtikel.Klappentext) = "" And Trim(m_CurShownArtikel.Zusatztext) = "" Then myPopup.AddItem("Klappentext extern abrufen", AddressOf getKlappentextSingleArtikel)
                If objUtil.checkStandardPopUpAktiv() Then
                    objUtil.addPopUpStandardItems(myPopup)
                End If
                myPopup.Show()
            End If
        End If
    End Sub
#End Region

#Region "Klappentexte"
    Private Sub getKlappentextSingleArtikel()
        ' The wait indicator is shown on the main form before the threaded blurb fetch starts for
        ' the current article.
        ObjectHandler.WaitHandler.show(ObjectHandler.MainForm)
        Dim myKT As New clsKlappentext(m_CurShownArtikel, ObjectHandler.MainForm, Me)
        myKT.getKlappenTextThreaded(m_CurShownArtikel, True)
    End Sub

#End Region

#Region "Bratavan KOE"
    Private Sub getVerlagsdatenBratavanKOE()
        ' Both entry points share one routine and differ only in the KOEMODE flag given to
        ' clsBratavanApi.
        getVerlagsdatenBratavanOrKOE(True)
    End Sub
    Private Sub getVerlagsdatenBratavan()
        getVerlagsdatenBratavanOrKOE(False)
    End Sub
    'Ruft verlagsdaten über Bratavan-Katalog ab
    Private Sub getVerlagsdatenBratavanOrKOE(ByVal KOEMODE As Boolean)
        ObjectHandler.WaitHandler.show(ObjectHandler.MainForm)
        Dim myArtikel As clsBaseArtikel
        Dim myBratavan As New clsBratavanApi(KOEMODE)
        myArtikel = myBratavan.getArtikelViaISBN(m_CurShownArtikel)

        ' If the lookup returns an article with address data, its AdresseVerlag replaces the
        ' current one. If it returns one without data, the address is marked as fetched but
        ' absent. If it returns Nothing, the flags stay as they were and the popup keeps offering
        ' the fetch.
        If Not myArtikel Is Nothing Then
            If myArtikel.AdresseVerlag.DatenVorhanden Then
                m_CurShownArtikel.AdresseVerlag = myArtikel.AdresseVerlag
            Else
                m_CurShownArtikel.AdresseVerlag.DatenGeholt = True
                m_CurShownArtikel.AdresseVerlag.DatenVorhanden = False
            End If
        End If
        ' LoadArtikelData is called again for the same article with the current
        ' RabattImmerAnzeigen setting, and only then is the wait indicator closed.
        LoadArtikelData(m_CurShownArtikel, ObjectHandler.Grunddaten.Allgemein.RabattImmerAnzeigen, True)
        ObjectHandler.WaitHandler.close()
    End Sub
#End Region

#Region "VLB"
    Private Sub getVerlagsdatenVLB()

        ObjectHandler.WaitHandler.show(ObjectHandler.MainForm)
        Dim myArtikel As clsBaseArtikel
        Dim myVLB As New clsVLBAPI()
        ' Publisher data is always downloaded for this lookup, as ForceDownloadPublisherData is
        ' set before the call.
        myVLB.ForceDownloadPublisherData = True
        myArtikel = myVLB.getArtikelViaISBN(m_CurShownArtikel)

        If Not myArtikel Is Nothing Then
            If myArtikel.AdresseVerlag.DatenVorhanden Then
                m_CurShownArtikel.AdresseVerlag = myArtikel.AdresseVerlag
            Else
                m_CurShownArtikel.AdresseVerlag.DatenGeholt = True
                m_CurShownArtikel.AdresseVerlag.DatenVorhanden = False
            End If
        End If

        ' Called after the address is stored and before the detail view is loaded again.
        ThreadHandler.checkAllThreadsStoppedBool()
        LoadArtikelData(m_CurShownArtikel, ObjectHandler.Grunddaten.Allgemein.RabattImmerAnzeigen, True)
        ObjectHandler.WaitHandler.close()
    End Sub
#End Region

    Private Sub RabatteAnzeigen()
        ' Target of the popup's "Konditionen anzeigen" item. It calls showArtikel again for the
        ' current article.
        showArtikel(m_CurShownArtikel, True, True, True)
    End Sub
    Private Function calculateHeight(ByVal txt As TextBox, ByVal isLongText As Boolean) As Integer
        ' The first line counts as 20 pixels, and each further line adds the font height, plus 2
        ' for long text. For example, 3 lines with font height 13 and isLongText give 20 + 2 × 15
        ' = 50. An empty box, whose Lines has no entries, gives 20.
        Dim tmpHeight As Integer = 20
        For i = 1 To txt.Lines.Length - 1
            tmpHeight += IIf(isLongText = True, txt.Font.Height + 2, txt.Font.Height)
        Next
        Return tmpHeight
    End Function

End Class
