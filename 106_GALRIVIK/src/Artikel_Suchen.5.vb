' Fills the article search form's current view (single, list, column or cover mode, as set in
' m_Maskenmodus) with found articles, and labels the supplier toolbar buttons with hit counts.
' InsertArtikelIntoForm handles one incoming article: it drops blacklisted EANs, may set the
' default supplier number, appends the article to ArtikelHandler.fertigeArtikel and shows it in
' the current view. fertigeArtikelLaden and its filter variant instead clear all grids and rebuild
' the view from a whole list. Both loaders end by refreshing suppliers and restoring the
' remembered selection through setLastSelectedArtikel. highlightAnzahlGefunden sums the
' per-supplier result lists and uses highlightSpecified to bold and count-label each button, with
' the total on cmd_Alle.
Partial Public Class Artikel_Suchen
    Inherits Quatero.Basis.Forms.EvrovanForm

#Region "Attribute"
#End Region


#Region "Funktionen"
    ''' <summary>
    ''' Called once per incoming article. The number handed to the view is the Count of the list
    ''' from getCurArtikelListBySelectedDB, read before the article is appended to fertigeArtikel.
    ''' </summary>
    Private Sub InsertArtikelIntoForm(ByVal artikel As clsBaseArtikel)

        Dim boolBlackListing As Boolean = False
        Dim searchCounter As Integer = 0

        Dim CurArtikelListBySelectedDB As List(Of clsBaseArtikel) = getCurArtikelListBySelectedDB()
        ' The wait dialog is closed before any exit, so the blacklist return below cannot leave it
        ' open.
        ObjectHandler.WaitHandler.close()

        Try

            ' If the EAN contains any blacklist entry as a substring, the method returns before
            ' the article is stored or shown, and DoEvents is skipped as well. An empty EAN skips
            ' this check.
            If ObjectHandler.Grunddaten.Allgemein.BlackListingActive Then
                If artikel.EAN <> "" Then
                    For i As Integer = 0 To ObjectHandler.GlobaleVariablen.BlackList.Blacklist.Count - 1
                        If artikel.EAN.Contains(ObjectHandler.GlobaleVariablen.BlackList.Blacklist(i)) Then
                            Exit Sub
                        End If
                    Next
                End If
            End If

            ' The article's LibrasLieferantNr is overwritten only when the default supplier number
            ' is non-empty.
            If Grunddaten.LibrasZugang.ImmerBeiStandardLieferantBestellen Then
                If Grunddaten.LibrasZugang.LieferatNr_StandardLieferant <> "" Then
                    artikel.LibrasLieferantNr = Grunddaten.LibrasZugang.LieferatNr_StandardLieferant
                End If
            End If

            ' The article is stored before the database and duplicate checks below. An article
            ' rejected by those checks therefore stays in fertigeArtikel and can reappear when
            ' fertigeArtikelLaden rebuilds the view from that list.
            ArtikelHandler.fertigeArtikel.Add(artikel)

            If (m_Maskenmodus = MaskenModus.Einzel) And (boolBlackListing = False) Then
                ' Exit Try jumps past all remaining branches straight to DoEvents.
                If (checkCurArtikelMatchesCurDB(artikel) = False) Then
                    Exit Try
                End If

                ' In single mode, duplicate hiding applies only while cmd_Alle is checked. In list
                ' and cover mode, the setting alone decides.
                If Grunddaten.Allgemein.DoppelteISBNAusblenden = True And cmd_Alle.Checked = True Then

                    If (checkDoubleISBN(artikel, ObjectHandler.propArtikel_Suche_Einzel.grdArtikel) = False) Then
                        ObjectHandler.propArtikel_Suche_Einzel.addArticleToGrid(artikel, CurArtikelListBySelectedDB.Count)
                        ' counter grows only for articles actually added to a view.
                        counter = counter + 1

                    End If
                Else

                    ObjectHandler.propArtikel_Suche_Einzel.addArticleToGrid(artikel, CurArtikelListBySelectedDB.Count)
                    counter = counter + 1

                End If

            ElseIf (m_Maskenmodus = MaskenModus.Liste) And (boolBlackListing = False) Then

                If (checkCurArtikelMatchesCurDB(artikel) = False) Then
                    Exit Try
                End If

                If (Grunddaten.Allgemein.DoppelteISBNAusblenden = True) Then
                    If (checkDoubleISBN(artikel, ObjectHandler.propArtikel_Suche_Liste.grdArtikel) = False) Then
                        ObjectHandler.propArtikel_Suche_Liste.addArticleToGrid(artikel, CurArtikelListBySelectedDB.Count)
                        counter = counter + 1
                    End If
                Else
                    ObjectHandler.propArtikel_Suche_Liste.addArticleToGrid(artikel, CurArtikelListBySelectedDB.Count)
                    counter = counter + 1
                End If

            ElseIf (m_Maskenmodus = MaskenModus.Spalten) Then

                ' Column mode runs no database or duplicate check. It refreshes the supplier grid,
                ' reselects its last row and updates the rows that depend on this article.
                addLieferanten()

                ObjectHandler.propArtikel_Suche_Spalte.setLastSelectedRow(ObjectHandler.propArtikel_Suche_Spalte.grdLieferanten)
                ObjectHandler.propArtikel_Suche_Spalte.checkRowDependencies(artikel)

            ElseIf (m_Maskenmodus = MaskenModus.Cover) And (boolBlackListing = False) Then

                If (checkCurArtikelMatchesCurDB(artikel) = True) Then
                    If (Grunddaten.Allgemein.DoppelteISBNAusblenden = True) Then

                        ' In cover mode, duplicates are looked up in the list view's grid, not in
                        ' the slideshow.
                        If (checkDoubleISBN(artikel, ObjectHandler.propArtikel_Suche_Liste.grdArtikel) = False) Then
                            ObjectHandler.propArtikel_Suche_SlideShow.addArticle(artikel, CurArtikelListBySelectedDB.Count)
                            counter = counter + 1
                        End If
                    Else
                        ObjectHandler.propArtikel_Suche_SlideShow.addArticle(artikel, CurArtikelListBySelectedDB.Count)
                        counter = counter + 1
                    End If
                End If
            End If
        Catch ex As Exception

        End Try

        ' Lets the form repaint between articles. Exceptions raised above are discarded by the
        ' empty Catch, so this line still runs after them.
        Application.DoEvents()

    End Sub


    ''' <summary>
    ''' Rebuilds the current view from ListArtikel, or from fertigeArtikel when no list is given.
    ''' </summary>
    Public Sub fertigeArtikelLaden(Optional ByVal ListArtikel As List(Of clsBaseArtikel) = Nothing)

        Dim laufendeNr As Integer = 1
        Dim RequestSource As List(Of clsBaseArtikel)
        Dim boolBlackListing As Boolean = False

        If (ListArtikel Is Nothing) Then
            RequestSource = ArtikelHandler.fertigeArtikel
        Else
            RequestSource = ListArtikel
        End If

        ' Clearing first means the rebuild does not append to old rows, and the duplicate checks
        ' compare only against rows added in this pass.
        clsBaseFunctions.ClearAllDataGrids()

        Try

            For Each Artikel As clsBaseArtikel In RequestSource

                ' Duplicate hiding applies only when the source is the same list object as
                ' fertigeArtikel or one of the four named supplier lists. List Equals compares
                ' references, so a copy with identical contents is loaded without duplicate
                ' checks.
                If Grunddaten.Allgemein.DoppelteISBNAusblenden And (RequestSource.Equals(ArtikelHandler.fertigeArtikel) Or RequestSource.Equals(ArtikelHandler.GefundeneArtikel_Bratavan) Or RequestSource.Equals(ArtikelHandler.GefundeneArtikel_KOE) Or RequestSource.Equals(ArtikelHandler.GefundeneArtikel_KNV) Or RequestSource.Equals(ArtikelHandler.GefundeneArtikel_KNVBG)) Then

                    If (m_Maskenmodus = MaskenModus.Einzel) Then

                        If (checkDoubleISBN(Artikel, ObjectHandler.propArtikel_Suche_Einzel.grdArtikel)) = False Then
                            ObjectHandler.propArtikel_Suche_Einzel.addArticleToGrid(Artikel, laufendeNr)
                        End If
                    ElseIf (m_Maskenmodus = MaskenModus.Liste) Then
                        If (checkDoubleISBN(Artikel, ObjectHandler.propArtikel_Suche_Liste.grdArtikel)) = False Then
                            ObjectHandler.propArtikel_Suche_Liste.addArticleToGrid(Artikel, laufendeNr)
                        End If
                    ElseIf (m_Maskenmodus = MaskenModus.Spalten) Then
                        ' Column mode loads the suppliers' articles on its own, so the loop stops
                        ' after the first element. With an empty source this never runs, and only
                        ' the calls after the Try take effect.
                        addLieferanten()
                        ObjectHandler.propArtikel_Suche_Spalte.FertigeArtikelVonLieferantLaden()
                        Exit For
                    ElseIf (m_Maskenmodus = MaskenModus.Cover) Then
                        If (checkDoubleISBN(Artikel, ObjectHandler.propArtikel_Suche_Liste.grdArtikel)) = False Then
                            ObjectHandler.propArtikel_Suche_SlideShow.addArticle(Artikel, laufendeNr)
                        End If
                    End If
                Else
                    If (m_Maskenmodus = MaskenModus.Einzel) Then
                        ObjectHandler.propArtikel_Suche_Einzel.addArticleToGrid(Artikel, laufendeNr)
                    ElseIf (m_Maskenmodus = MaskenModus.Liste) Then
                        ObjectHandler.propArtikel_Suche_Liste.addArticleToGrid(Artikel, laufendeNr)
                    ElseIf (m_Maskenmodus = MaskenModus.Spalten) Then
                        addLieferanten()
                        ObjectHandler.propArtikel_Suche_Spalte.FertigeArtikelVonLieferantLaden()
                        Exit For
                    ElseIf (m_Maskenmodus = MaskenModus.Cover) Then
                        ObjectHandler.propArtikel_Suche_SlideShow.addArticle(Artikel, laufendeNr)
                    End If
                End If

                ' Every visited article is counted, including hidden duplicates, so numbers can
                ' skip. For example, with A, a duplicate of A, then C, the shown rows get 1 and 3.
                laufendeNr += 1
            Next

        Catch ex As Exception

            ' Rows added before the failure remain, and addLieferanten and setLastSelectedArtikel
            ' still run afterwards.
            InfoLeisteSetzen("Beim Laden der Artikel ist ein Fehler aufgetreten. Bitte informieren sie den dordeRel Support", HinweisTyp.Bad)

        End Try

        addLieferanten()
        setLastSelectedArtikel()

    End Sub


    ''' <summary>
    ''' Performs the same rebuild as fertigeArtikelLaden, except that duplicate hiding is limited to
    ''' the fertigeArtikel list itself.
    ''' </summary>
    Private Sub fertigeArtikelLadenMitFilter(ByVal FilterText As String, ByVal FilterOption As ArtikelFilterOption, Optional ByVal ListArtikel As List(Of clsBaseArtikel) = Nothing)

        Dim laufendeNr As Integer = 1
        Dim RequestSource As List(Of clsBaseArtikel)
        Dim boolBlackListing As Boolean = False

        If (ListArtikel Is Nothing) Then
            RequestSource = ArtikelHandler.fertigeArtikel
        Else
            RequestSource = ListArtikel
        End If

        clsBaseFunctions.ClearAllDataGrids()

        Try

            For Each Artikel As clsBaseArtikel In RequestSource

                ' Only the fertigeArtikel object itself triggers duplicate checks here. The
                ' supplier lists accepted by fertigeArtikelLaden are loaded unchecked.
                If Grunddaten.Allgemein.DoppelteISBNAusblenden And RequestSource.Equals(ArtikelHandler.fertigeArtikel) Then
                    If (m_Maskenmodus = MaskenModus.Einzel) Then
                        If (checkDoubleISBN(Artikel, ObjectHandler.propArtikel_Suche_Einzel.grdArtikel)) = False Then
                            ObjectHandler.propArtikel_Suche_Einzel.addArticleToGrid(Artikel, laufendeNr)
                        End If
                    ElseIf (m_Maskenmodus = MaskenModus.Liste) Then
                        If (checkDoubleISBN(Artikel, ObjectHandler.propArtikel_Suche_Liste.grdArtikel)) = False Then
                            ObjectHandler.propArtikel_Suche_Liste.addArticleToGrid(Artikel, laufendeNr)
                        End If
                    ElseIf (m_Maskenmodus = MaskenModus.Spalten) Then
                        addLieferanten()
                        ObjectHandler.propArtikel_Suche_Spalte.FertigeArtikelVonLieferantLaden()
                        Exit For
                    ElseIf (m_Maskenmodus = MaskenModus.Cover) Then
                        If (checkDoubleISBN(Artikel, ObjectHandler.propArtikel_Suche_Liste.grdArtikel)) = False Then
                            ObjectHandler.propArtikel_Suche_SlideShow.addArticle(Artikel, laufendeNr)
                        End If
                    End If
                Else
                    If (m_Maskenmodus = MaskenModus.Einzel) Then
                        ObjectHandler.propArtikel_Suche_Einzel.addArticleToGrid(Artikel, laufendeNr)
                    ElseIf (m_Maskenmodus = MaskenModus.Liste) Then
                        ObjectHandler.propArtikel_Suche_Liste.addArticleToGrid(Artikel, laufendeNr)
                    ElseIf (m_Maskenmodus = MaskenModus.Spalten) Then
                        addLieferanten()
                        ObjectHandler.propArtikel_Suche_Spalte.FertigeArtikelVonLieferantLaden()
                        Exit For
                    ElseIf (m_Maskenmodus = MaskenModus.Cover) Then
                        ObjectHandler.propArtikel_Suche_SlideShow.addArticle(Artikel, laufendeNr)
                    End If
                End If

                laufendeNr += 1
            Next

        Catch ex As Exception

            InfoLeisteSetzen("Beim Laden der Artikel ist ein Fehler aufgetreten. Bitte informieren sie den dordeRel Support", HinweisTyp.Bad)

        End Try

        addLieferanten()
        setLastSelectedArtikel()

    End Sub

    ''' <summary>
    ''' Reselects the remembered position in the current view. A negative index means nothing is
    ''' remembered, and column mode has no case, so nothing is restored there.
    ''' </summary>
    Private Sub setLastSelectedArtikel()
        Select Case m_Maskenmodus

            Case MaskenModus.Cover
                If lastSelectedArtikelCover >= 0 Then
                    ObjectHandler.propArtikel_Suche_SlideShow.setActiveControl(lastSelectedArtikelCover)
                End If

            Case MaskenModus.Einzel
                If lastSelectedArtikelEinzel >= 0 Then
                    ObjectHandler.propArtikel_Suche_Einzel.setActiveRow(lastSelectedArtikelEinzel)
                End If


            Case MaskenModus.Liste
                If lastSelectedArtikelListe >= 0 Then
                    ObjectHandler.propArtikel_Suche_Liste.setActiveRow(lastSelectedArtikelListe)
                End If

        End Select
    End Sub

    ''' <summary>
    ''' With completeReset, every supplier button is relabelled and the counts are summed. Without
    ''' it, the counts are only summed and the supplier buttons are left untouched. In both cases
    ''' cmd_Alle then shows the total.
    ''' </summary>
    Public Sub highlightAnzahlGefunden(ByVal completeReset As Boolean, Optional ByVal mitGesucheReset As Boolean = False)

        Dim AnzahlGefunden As Integer = 0

        If completeReset Then
            AnzahlGefunden += highlightSpecified(cmd_KNV, GefundeneArtikel_KNV.Count)
            AnzahlGefunden += highlightSpecified(cmd_KNVBG, GefundeneArtikel_KNVBG.Count)
            AnzahlGefunden += highlightSpecified(cmd_VLB, GefundeneArtikel_VLB.Count)
            AnzahlGefunden += highlightSpecified(cmd_VLB_Schulbuch, GefundeneArtikel_VLB_Schulbuch.Count)
            AnzahlGefunden += highlightSpecified(cmd_Umbreit, GefundeneArtikel_Umbreit.Count)
            AnzahlGefunden += highlightSpecified(cmd_Bratavan, GefundeneArtikel_Bratavan.Count)
            AnzahlGefunden += highlightSpecified(cmd_KOE, GefundeneArtikel_KOE.Count)
            AnzahlGefunden += highlightSpecified(cmd_Libras, GefundeneArtikel_Libras.Count)
            AnzahlGefunden += highlightSpecified(cmd_AbeBooks, GefundeneArtikel_AbeBooks.Count)
            AnzahlGefunden += highlightSpecified(cmd_Amazon, GefundeneArtikel_Amazon.Count)
            AnzahlGefunden += highlightSpecified(cmd_Booklooker, GefundeneArtikel_Booklooker.Count)
            AnzahlGefunden += highlightSpecified(cmd_Buchfreund, GefundeneArtikel_Buchfreund.Count)
            AnzahlGefunden += highlightSpecified(cmd_BelletraWebserviceAngebote, GefundeneArtikel_BelletraAngebote.Count)
            If mitGesucheReset Then
                ' The search-request button is relabelled only on request. Its count never enters
                ' the total, because the returned value is dropped.
                highlightSpecified(cmd_BelletraWebserviceGesuche, GefundeneArtikel_BelletraGesuche.Count)
            End If
        Else
            AnzahlGefunden += GefundeneArtikel_KNV.Count
            AnzahlGefunden += GefundeneArtikel_KNVBG.Count
            AnzahlGefunden += GefundeneArtikel_VLB.Count
            AnzahlGefunden += GefundeneArtikel_VLB_Schulbuch.Count
            AnzahlGefunden += GefundeneArtikel_Umbreit.Count
            AnzahlGefunden += GefundeneArtikel_Bratavan.Count
            AnzahlGefunden += GefundeneArtikel_KOE.Count
            AnzahlGefunden += GefundeneArtikel_Libras.Count
            AnzahlGefunden += GefundeneArtikel_AbeBooks.Count
            AnzahlGefunden += GefundeneArtikel_Amazon.Count
            AnzahlGefunden += GefundeneArtikel_Booklooker.Count
            AnzahlGefunden += GefundeneArtikel_Buchfreund.Count
            AnzahlGefunden += GefundeneArtikel_BelletraAngebote.Count
            ' This sum includes GefundeneArtikel_BelletraLibras, which the reset branch neither
            ' shows on a button nor adds. The two branches can therefore give different totals for
            ' the same lists.
            AnzahlGefunden += GefundeneArtikel_BelletraLibras.Count
        End If

        highlightSpecified(cmd_Alle, AnzahlGefunden)

        ' Asks SuchAnbieter to repaint at once, so the new labels become visible.
        SuchAnbieter.Update()
    End Sub

    ''' <summary>
    ''' The form that the search threads call through setHighlight: one supplier button shows its
    ''' count, and the total on cmd_Alle is recomputed.
    ''' </summary>
    Public Sub highlightAnzahlGefunden(ByRef cmd As System.Windows.Forms.ToolStripButton, ByVal Anzahl As Integer)
        highlightSpecified(cmd, Anzahl)
        ' Passing False sums the lists without relabelling the other buttons, then writes the
        ' total to cmd_Alle.
        highlightAnzahlGefunden(False)
    End Sub

    Private Sub CountNichtDoppelteISBN()

    End Sub

    ''' <summary>
    ''' A positive count gives bold text with " (n)" appended; zero or less gives regular text with
    ''' no count. Only the label before the first space is kept: "X (3)" with Anzahl 5 becomes "X
    ''' (5)", and with 0 becomes "X". A base label containing a space is cut to its first word.
    ''' Anzahl is returned so that callers can sum it.
    ''' </summary>
    Private Function highlightSpecified(ByRef cmd As System.Windows.Forms.ToolStripButton, ByVal Anzahl As Integer) As Integer
        If Anzahl > 0 Then
            cmd.Font = New System.Drawing.Font("Segoe UI", 9, Drawing.FontStyle.Bold)
            cmd.Text = cmd.Text.Split(" ")(0) & " (" & Anzahl & ")"
        Else
            cmd.Font = New System.Drawing.Font("Segoe UI", 9, Drawing.FontStyle.Regular)
            cmd.Text = cmd.Text.Split(" ")(0)
        End If

        Return Anzahl
    End Function




#End Region


End Class
