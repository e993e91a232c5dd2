''' <summary>
''' Turns the filled controls of the shared article filter form (propArtikel_Filter) into one search
''' string and writes it into MainForm.Suchbegriff. StichwortBasteln walks the controls in a fixed
''' order and appends a prefixed criterion for each filled one. When nothing is filled, it re-tags
''' the typed words instead; it then joins all parts with " UND " and stores a quoted plain-text
''' variant in MainForm.SuchstringVolltext. StichwortBasteln_V2 reads mostly the same controls into
''' a clsKritHolder and shows its getFinalKrit result. Neither method returns a value, and both
''' leave everything untouched when the box text is wrapped in double quotes.
''' </summary>
Public Class clsSuchString

#Region "Class Variables"

    ''' <summary>
    ''' Set once by the constructor from its util argument; it is the only instance state, so the
    ''' builder methods otherwise work on locals and on the shared MainForm and propArtikel_Filter
    ''' objects.
    ''' </summary>
    Private objutil As clsUtils

#End Region

#Region "Methods"

    ''' <summary>
    ''' Builds the search string from the filter form. Each filled control adds its krit prefix plus
    ''' value, and a value with spaces is split so every word carries its own prefix: Autor "Anna
    ''' Berg" becomes kritAutor+"Anna UND "+kritAutor+"Berg ". An empty control matters only when
    ''' the current box text already holds its prefix; then the old box tokens are carried over at
    ''' the end. Output goes to objartikel_filter.Suchbegriff, MainForm.Suchbegriff.Text and
    ''' MainForm.SuchstringVolltext.
    ''' </summary>
    Public Sub StichwortBasteln()
        ' Accumulates the prefixed fragments in control order; each fragment ends in a space, and
        ' the final normalisation turns those spaces into " UND " joins.
        Dim Suchbegriff As String = ""
        ' Gathers only the raw text of the free-text fields (general search, author variants,
        ' keywords, full text, subject terms, publisher, title, subtitle, ISBN, EAN), separated by
        ' spaces; codes, ranges and list choices never reach it.
        Dim SuchbegriffFuerLuceneQuery As String = ""

        ' True once any control contributed a criterion; together with the next flag it decides
        ' whether the typed box text is re-parsed from scratch at the end.
        Dim boolErstesKriteriumBelegt As Boolean = False
        ' Set when a control is empty but the box text already contains that control's prefix,
        ' i.e. a criterion typed by hand or left from an earlier run; it makes the method copy the
        ' box tokens into the result so they are not lost.
        Dim boolHinweisDialogAnzeigen As Boolean = False
        ' Local handle to the shared filter form; the ISBN and EAN fields are written back through
        ' it, so those edits appear on the form itself.
        Dim objartikel_filter As Artikel_Filter = propArtikel_Filter
        Dim objstring As clsString = New clsString
        Dim objPhoneticsKrit As New clsPhoneticKrit
        ' Replaced by a fresh instance for each ISBN or EAN check further down, so no state
        ' carries over between the two checks.
        Dim EAN As New clsEAN

        ' A box text that both starts and ends with a double quote is left alone: nothing is
        ' rebuilt and neither the box, objartikel_filter.Suchbegriff nor SuchstringVolltext
        ' changes. A lone quote character passes both tests as well, since it is both the first
        ' and last character.
        If Microsoft.VisualBasic.Left(MainForm.Suchbegriff.Text, 1) = """" And Microsoft.VisualBasic.Right(MainForm.Suchbegriff.Text, 1) = """" Then
            Exit Sub
        End If

        ' Blocks run in a fixed order, and that order decides the order of criteria in the
        ' finished string before duplicates are removed and the joins are normalised.
        If objartikel_filter.AllgemeineSuche_Filter.Text <> "" Then
            ' Replace runs over prefix and value together, so each space inside the value becomes
            ' " UND " plus the prefix again; "a b c" gives prefix+"a UND "+prefix+"b UND
            ' "+prefix+"c ". The trailing space keeps this fragment apart from the next one.
            Suchbegriff = Suchbegriff & Replace(kritAllgemeineSuche & objartikel_filter.AllgemeineSuche_Filter.Text, " ", " " & "UND" & " " & kritAllgemeineSuche) & " "
            ' The raw value with a trailing space goes into the full-text string, so all free-text
            ' values end up side by side as one phrase.
            SuchbegriffFuerLuceneQuery = SuchbegriffFuerLuceneQuery _
                & objartikel_filter.AllgemeineSuche_Filter.Text & " "
            ' Recording that something was added stops the fallback block at the end from running,
            ' since that block starts again from an empty Suchbegriff.
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritAllgemeineSuche) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.Autor_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & Replace(kritAutor & objartikel_filter.Autor_Filter.Text, " ", " " & "UND" & " " & kritAutor) & " "
            SuchbegriffFuerLuceneQuery = SuchbegriffFuerLuceneQuery _
                & objartikel_filter.Autor_Filter.Text & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritAutor) Then
            boolHinweisDialogAnzeigen = True
        End If

        ' The phonetic author search gets its own prefix and does not replace Autor_Filter; both
        ' may be filled and both end up in the result.
        If objartikel_filter.AutorPhonetisch_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & Replace(kritAutorPhonetisch & objartikel_filter.AutorPhonetisch_Filter.Text, " ", " " & "UND" & " " & kritAutorPhonetisch) & " "
            SuchbegriffFuerLuceneQuery = SuchbegriffFuerLuceneQuery _
                & objartikel_filter.AutorPhonetisch_Filter.Text & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritAutorPhonetisch) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.Autorteile_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & Replace(kritAutorteile & objartikel_filter.Autorteile_Filter.Text, " ", " " & "UND" & " " & kritAutorteile) & " "
            SuchbegriffFuerLuceneQuery = SuchbegriffFuerLuceneQuery _
                & objartikel_filter.Autorteile_Filter.Text & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritAutorteile) Then
            boolHinweisDialogAnzeigen = True
        End If

        ' Stichwort is the prefix the hint and fallback code strip from box tokens when it fills
        ' the full-text string, so typed keyword criteria reach that string as bare words.
        If objartikel_filter.Stichwort_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & Replace(kritStichwort & objartikel_filter.Stichwort_Filter.Text, " ", " " & "UND" & " " & kritStichwort) & " "
            SuchbegriffFuerLuceneQuery = SuchbegriffFuerLuceneQuery _
                & objartikel_filter.Stichwort_Filter.Text & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritStichwort) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.StichwortPhonetisch.Text <> "" Then
            Suchbegriff = Suchbegriff & Replace(kritStichwortPhonetisch & objartikel_filter.StichwortPhonetisch.Text, " ", " " & "UND" & " " & kritStichwortPhonetisch) & " "
            SuchbegriffFuerLuceneQuery = SuchbegriffFuerLuceneQuery _
                & objartikel_filter.StichwortPhonetisch.Text & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritStichwortPhonetisch) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.Volltext_filter.Text <> "" Then
            Suchbegriff = Suchbegriff & Replace(kritVolltext & objartikel_filter.Volltext_filter.Text, " ", " " & "UND" & " " & kritVolltext) & " "
            SuchbegriffFuerLuceneQuery = SuchbegriffFuerLuceneQuery _
                & objartikel_filter.Volltext_filter.Text & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritVolltext) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.Schlagwort_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & Replace(kritSchlagwort & objartikel_filter.Schlagwort_Filter.Text, " ", " " & "UND" & " " & kritSchlagwort) & " "
            SuchbegriffFuerLuceneQuery = SuchbegriffFuerLuceneQuery _
                 & objartikel_filter.Schlagwort_Filter.Text & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritSchlagwort) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.Teilschlagwort_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & Replace(kritTeilschlagwort & objartikel_filter.Teilschlagwort_Filter.Text, " ", " " & "UND" & " " & kritTeilschlagwort) & " "
            SuchbegriffFuerLuceneQuery = SuchbegriffFuerLuceneQuery _
                & objartikel_filter.Teilschlagwort_Filter.Text & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritTeilschlagwort) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.Schlagwortkette_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & Replace(KritSchlagwortkette & objartikel_filter.Schlagwortkette_Filter.Text, " ", " " & "UND" & " " & KritSchlagwortkette) & " "
            SuchbegriffFuerLuceneQuery = SuchbegriffFuerLuceneQuery _
                & objartikel_filter.Schlagwortkette_Filter.Text & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(KritSchlagwortkette) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.Verlag_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & Replace(kritVerlag & objartikel_filter.Verlag_Filter.Text, " ", " " & "UND" & " " & kritVerlag) & " "
            SuchbegriffFuerLuceneQuery = SuchbegriffFuerLuceneQuery _
                & objartikel_filter.Verlag_Filter.Text & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritVerlag) Then
            boolHinweisDialogAnzeigen = True
        End If

        ' From here, series, series code, title category, title type, language and most code
        ' fields add to Suchbegriff only; they never reach SuchbegriffFuerLuceneQuery.
        If objartikel_filter.Reihe_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & Replace(kritReihe & objartikel_filter.Reihe_Filter.Text, " ", " " & "UND" & " " & kritReihe) & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritReihe) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.Reihenkzl_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & Replace(kritReihenkzl & objartikel_filter.Reihenkzl_Filter.Text, " ", " " & "UND" & " " & kritReihenkzl) & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritReihenkzl) Then
            boolHinweisDialogAnzeigen = True
        End If

        ' kritReihenTitel has no filter control, so it can only come from the typed box; its
        ' presence alone asks for the box tokens to be carried over.
        If UCase(MainForm.Suchbegriff.Text).Contains(kritReihenTitel) Then
            boolHinweisDialogAnzeigen = True
        End If

        ' Title and subtitle are among the fields that also feed the full-text string.
        If objartikel_filter.Titel_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & Replace(kritTitel & objartikel_filter.Titel_Filter.Text, " ", " " & "UND" & " " & kritTitel) & " "
            SuchbegriffFuerLuceneQuery = SuchbegriffFuerLuceneQuery _
                & objartikel_filter.Titel_Filter.Text & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritTitel) Then
            boolHinweisDialogAnzeigen = True
        End If

        ' Only the first three characters of the selected entry are used, so entries are expected
        ' to start with a three-character code; SelectedIndex -1 means nothing is chosen.
        If objartikel_filter.Titelkategorisierung_Filter.SelectedIndex <> -1 Then
            Suchbegriff = Suchbegriff & Replace(kritTitelkategorisierung & Left(objartikel_filter.Titelkategorisierung_Filter.SelectedItem.ToString, 3), " ", " " & "UND" & " " & kritTitelkategorisierung) & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritTitelkategorisierung) Then
            boolHinweisDialogAnzeigen = True
        End If

        ' With an item selected, the value is the text before the first "-", trimmed: an entry
        ' like "AB - text" yields "AB". With no selection, or an empty Text, only the hint check
        ' runs.
        If Not objartikel_filter.Titelart_Filter2.SelectedIndex < 0 Then
            If objartikel_filter.Titelart_Filter2.Text <> "" Then
                Suchbegriff = Suchbegriff & Replace(kritTitelArt & Trim(objartikel_filter.Titelart_Filter2.Text.Split("-")(0)), " ", " " & "UND" & " " & kritTitelArt) & " "
                boolErstesKriteriumBelegt = True
            ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritTitelArt) Then
                boolHinweisDialogAnzeigen = True
            End If
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritTitelArt) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.Untertitel_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & Replace(kritUntertitel & objartikel_filter.Untertitel_Filter.Text, " ", " " & "UND" & " " & kritUntertitel) & " "
            SuchbegriffFuerLuceneQuery = SuchbegriffFuerLuceneQuery _
                & objartikel_filter.Untertitel_Filter.Text & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritUntertitel) Then
            boolHinweisDialogAnzeigen = True
        End If

        ' Sprache_Filter and Sprache_Filter_Bratavan below both write kritSprache criteria, so one
        ' run can produce two language criteria.
        If objartikel_filter.Sprache_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & Replace(kritSprache & objartikel_filter.Sprache_Filter.Text, " ", " " & "UND" & " " & kritSprache) & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritSprache) Then
            boolHinweisDialogAnzeigen = True
        End If

        ' The hint branch sits inside the Nothing test, so it runs when Text is blank or
        ' whitespace; only the first two characters of the entry become the value.
        If Not objartikel_filter.Sprache_Filter_Bratavan.Text Is Nothing Then
            If Trim(objartikel_filter.Sprache_Filter_Bratavan.Text) <> "" Then
                Suchbegriff = Suchbegriff & Replace(kritSprache & Left(objartikel_filter.Sprache_Filter_Bratavan.Text, 2), " ", " " & "UND" & " " & kritSprache) & " "
                boolErstesKriteriumBelegt = True
            ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritSprache) Then
                boolHinweisDialogAnzeigen = True
            End If
        End If

        ' Hyphens are stripped and the cleaned number is written back into the control, so the
        ' user sees it without dashes.
        If objartikel_filter.ISBN_Filter.Text <> "" Then
            objartikel_filter.ISBN_Filter.Text = Replace(objartikel_filter.ISBN_Filter.Text, "-", "")
            ' Assigning Text moves the caret to the start; while the user is typing in this box
            ' the caret is put back at the end so further keystrokes append.
            If objartikel_filter.ISBN_Filter.Focused Then
                objartikel_filter.ISBN_Filter.SelectionStart = Len(objartikel_filter.ISBN_Filter.Text)
            End If
            ' Only lengths 10 and 13 are checked through clsEAN; other lengths are searched
            ' without a warning. Example: "3-12-345678-9" loses its three hyphens, is 10
            ' characters long and is checked.
            If objartikel_filter.ISBN_Filter.Text.Length = 10 Or objartikel_filter.ISBN_Filter.Text.Length = 13 Then
                EAN = New clsEAN
                EAN.strW = objartikel_filter.ISBN_Filter.Text
                EAN.Value = objartikel_filter.ISBN_Filter.Text
                ' The warning only appears in the info bar; the number is still added as a
                ' criterion below, valid or not.
                If EAN.IsISBN = False And EAN.IsEAN = False Then
                    MainForm.SetInfoLeiste("ACHTUNG: Die eingetragene ISBN hat ein ungültiges Format", GALRIVIK.HinweisTyp.Bad)
                End If
            End If
            ' Hyphen-free numbers contain no spaces, so the Replace normally leaves a single
            ' kritISBN criterion.
            Suchbegriff = Suchbegriff & Replace(kritISBN & objartikel_filter.ISBN_Filter.Text, " ", " " & "UND" & " " & kritISBN) & " "
            SuchbegriffFuerLuceneQuery = SuchbegriffFuerLuceneQuery _
                & objartikel_filter.ISBN_Filter.Text & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritISBN) Then
            boolHinweisDialogAnzeigen = True
        End If

        ' Same cleaning, caret handling and clsEAN check as the ISBN field, with kritEAN as
        ' prefix; the info bar shows the same message text.
        If objartikel_filter.EAN_Filter.Text <> "" Then
            objartikel_filter.EAN_Filter.Text = Replace(objartikel_filter.EAN_Filter.Text, "-", "")

            If objartikel_filter.EAN_Filter.Focused Then
                objartikel_filter.EAN_Filter.SelectionStart = Len(objartikel_filter.EAN_Filter.Text)
            End If
            If objartikel_filter.EAN_Filter.Text.Length = 10 Or objartikel_filter.EAN_Filter.Text.Length = 13 Then
                EAN = New clsEAN
                EAN.strW = objartikel_filter.EAN_Filter.Text
                EAN.Value = objartikel_filter.EAN_Filter.Text
                If EAN.IsISBN = False And EAN.IsEAN = False Then
                    MainForm.SetInfoLeiste("ACHTUNG: Die eingetragene ISBN hat ein ungültiges Format", GALRIVIK.HinweisTyp.Bad)
                End If
            End If
            Suchbegriff = Suchbegriff & Replace(kritEAN & objartikel_filter.EAN_Filter.Text, " ", " " & "UND" & " " & kritEAN) & " "
            SuchbegriffFuerLuceneQuery = SuchbegriffFuerLuceneQuery _
                & objartikel_filter.EAN_Filter.Text & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritEAN) Then
            boolHinweisDialogAnzeigen = True
        End If

        ' Sachgruppe and DDCSachgruppe use separate prefixes and can both be set in one run.
        If objartikel_filter.Sachgruppe_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & Replace(kritSachgruppe & objartikel_filter.Sachgruppe_Filter.Text, " ", " " & "UND" & " " & kritSachgruppe) & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritSachgruppe) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.DDCSachgruppe_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & Replace(kritDDCSachgruppe & objartikel_filter.DDCSachgruppe_Filter.Text, " ", " " & "UND" & " " & kritDDCSachgruppe) & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritDDCSachgruppe) Then
            boolHinweisDialogAnzeigen = True
        End If

        ' The typed product group fields are used only when neither KOE combo box has a real
        ' choice; index 0 is treated like -1, so the first entry of each list acts as "none".
        If (objartikel_filter.cmb_KOE_Warengruppenindex.SelectedIndex = -1 Or objartikel_filter.cmb_KOE_Warengruppenindex.SelectedIndex = 0) And (objartikel_filter.cmb_KOE_Warengruppe.SelectedIndex = -1 Or objartikel_filter.cmb_KOE_Warengruppe.SelectedIndex = 0) Then
            If objartikel_filter.Warengruppe_Filter.Text <> "" Then
                Suchbegriff = Suchbegriff & Replace(kritWarengruppe & objartikel_filter.Warengruppe_Filter.Text, " ", " " & "UND" & " " & kritWarengruppe) & " "
                boolErstesKriteriumBelegt = True
            ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritWarengruppe) Then
                boolHinweisDialogAnzeigen = True
            End If

            If objartikel_filter.WarengruppeVon.Text <> "" And objartikel_filter.WarengruppeBis.Text <> "" Then
                ' Both bounds give Von^Bis: 100 and 200 give kritWarengruppeVonBis+"100^200 ".
                Suchbegriff = Suchbegriff & kritWarengruppeVonBis & objartikel_filter.WarengruppeVon.Text & "^" & objartikel_filter.WarengruppeBis.Text & " "
                boolErstesKriteriumBelegt = True
            ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritWarengruppe) Then
                boolHinweisDialogAnzeigen = True
            ElseIf objartikel_filter.WarengruppeBis.Text <> "" Then
                ' A lone upper bound is written as a single value with no ^.
                Suchbegriff = Suchbegriff & kritWarengruppeVonBis & objartikel_filter.WarengruppeBis.Text & " "
                boolErstesKriteriumBelegt = True
            ElseIf objartikel_filter.WarengruppeVon.Text <> "" Then
                ' A lone lower bound gets 99999 as its upper end: Von 150 gives "150^99999 ".
                Suchbegriff = Suchbegriff & kritWarengruppeVonBis & objartikel_filter.WarengruppeVon.Text & "^99999" & " "
                boolErstesKriteriumBelegt = True
            ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritWarengruppeVonBis) Then
                boolHinweisDialogAnzeigen = True
            End If

        ElseIf objartikel_filter.cmb_KOE_Warengruppenindex.SelectedIndex > 0 Then
            If objartikel_filter.cmb_KOE_Warengruppe.SelectedIndex > 0 Then
                ' An index entry starting with "3" and a group entry starting with "5" give
                ' kritWarengruppeVonBis+"35000^35999 UND ", a range over every five-digit code
                ' that starts with those two digits.
                Suchbegriff = Suchbegriff & kritWarengruppeVonBis &
                    Left(objartikel_filter.cmb_KOE_Warengruppenindex.SelectedItem.ToString, 1) _
                    & Left(objartikel_filter.cmb_KOE_Warengruppe.SelectedItem.ToString, 1) & "000" & "^" &
                    Left(objartikel_filter.cmb_KOE_Warengruppenindex.SelectedItem.ToString, 1) _
                     & Left(objartikel_filter.cmb_KOE_Warengruppe.SelectedItem.ToString, 1) & "999" & " " & "UND" & " "
                boolErstesKriteriumBelegt = True
            Else
                ' Without a group choice the range spans all codes of the index digit: "3" gives
                ' "30000^39999 UND ".
                Suchbegriff = Suchbegriff & kritWarengruppeVonBis &
                    Left(objartikel_filter.cmb_KOE_Warengruppenindex.SelectedItem.ToString, 1) _
                    & "0000" & "^" &
                    Left(objartikel_filter.cmb_KOE_Warengruppenindex.SelectedItem.ToString, 1) _
                     & "9999" & " " & "UND" & " "
                boolErstesKriteriumBelegt = True
            End If


        ElseIf objartikel_filter.cmb_KOE_Warengruppe.SelectedIndex > 0 Then
            ' Only a group choice: its first character goes out as a plain kritWarengruppe value,
            ' not as a range.
            Suchbegriff = Suchbegriff & kritWarengruppe & Left(objartikel_filter.cmb_KOE_Warengruppe.SelectedItem.ToString, 1)
            boolErstesKriteriumBelegt = True
        End If


        ' The typed product group index is read independently of the KOE combo boxes above, so
        ' both can add criteria.
        If objartikel_filter.Warengruppenindex_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & Replace(kritWarengruppenindex & objartikel_filter.Warengruppenindex_Filter.Text, " ", " " & "UND" & " " & kritWarengruppenindex) & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritWarengruppenindex) Then
            boolHinweisDialogAnzeigen = True
        End If

        ' Code-number fields like this one are passed as typed, without stripping or checks.
        If objartikel_filter.UmbreitNr_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & Replace(kritUmbreitnummer & objartikel_filter.UmbreitNr_Filter.Text, " ", " " & "UND" & " " & kritUmbreitnummer) & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritUmbreitnummer) Then
            boolHinweisDialogAnzeigen = True
        End If

        ' Price follows the range pattern: both bounds give Von^Bis, a lone upper bound a single
        ' value, and a lone lower bound Von^99999. Values are passed as typed, with no numeric
        ' check.
        If objartikel_filter.PreisVon_Filter.Text <> "" And objartikel_filter.PreisBis_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & kritPreis & objartikel_filter.PreisVon_Filter.Text & "^" & objartikel_filter.PreisBis_Filter.Text & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritWarengruppeVonBis) Then
            boolHinweisDialogAnzeigen = True
        ElseIf objartikel_filter.PreisBis_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & kritPreis & objartikel_filter.PreisBis_Filter.Text & " "
            boolErstesKriteriumBelegt = True
        ElseIf objartikel_filter.PreisVon_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & kritPreis & objartikel_filter.PreisVon_Filter.Text & "^99999" & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritPreis) Then
            boolHinweisDialogAnzeigen = True
        End If

        ' Missing bounds are filled in: Bis 2000 alone gives "0^2000 " and Von 1990 alone gives
        ' "1990^9999 ".
        If objartikel_filter.JahrVon_Filter.Text <> "" And objartikel_filter.JahrBis_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & kritErscheinungsjahr & objartikel_filter.JahrVon_Filter.Text & "^" & objartikel_filter.JahrBis_Filter.Text & " "
            boolErstesKriteriumBelegt = True
        ElseIf objartikel_filter.JahrVon_Filter.Text = "" And objartikel_filter.JahrBis_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & kritErscheinungsjahr & "0^" & objartikel_filter.JahrBis_Filter.Text & " "
            boolErstesKriteriumBelegt = True
        ElseIf objartikel_filter.JahrVon_Filter.Text <> "" And objartikel_filter.JahrBis_Filter.Text = "" Then
            Suchbegriff = Suchbegriff & kritErscheinungsjahr & objartikel_filter.JahrVon_Filter.Text & "^9999" & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritErscheinungsjahr) Then
            boolHinweisDialogAnzeigen = True
        End If

        ' A single publication year is added separately from the range above, so both may appear
        ' together in the result.
        If objartikel_filter.Erscheinungsjahr_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & kritErscheinungsjahr & objartikel_filter.Erscheinungsjahr_Filter.Text & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritErscheinungsjahr) Then
            boolHinweisDialogAnzeigen = True
        End If


        ' Unlike the year range, a lone lower bound goes out as a single value with no ^, while a
        ' lone upper bound becomes 0^Bis: Bis 12 gives "0^12 ".
        If objartikel_filter.AlterVon_Filter.Text <> "" And objartikel_filter.AlterBis_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & kritAltersempfehlung & objartikel_filter.AlterVon_Filter.Text & "^" & objartikel_filter.AlterBis_Filter.Text & " "
            boolErstesKriteriumBelegt = True
        ElseIf objartikel_filter.AlterBis_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & kritAltersempfehlung & "0^" & objartikel_filter.AlterBis_Filter.Text & " "
            boolErstesKriteriumBelegt = True
        ElseIf objartikel_filter.AlterVon_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & kritAltersempfehlung & objartikel_filter.AlterVon_Filter.Text & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritAltersempfehlung) Then
            boolHinweisDialogAnzeigen = True
        End If

        ' Change date: a lone upper bound goes out as a single value and a lone lower bound is
        ' closed with ^99; the dates are copied exactly as typed.
        If objartikel_filter.Aenderungsdatum_von_Filter.Text <> "" And objartikel_filter.Aenderungsdatum_bis_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & kritAenderungsdatumVonBis & objartikel_filter.Aenderungsdatum_von_Filter.Text & "^" & objartikel_filter.Aenderungsdatum_bis_Filter.Text & " "
            boolErstesKriteriumBelegt = True
        ElseIf objartikel_filter.Aenderungsdatum_bis_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & kritAenderungsdatumVonBis & objartikel_filter.Aenderungsdatum_bis_Filter.Text & " "
            boolErstesKriteriumBelegt = True
        ElseIf objartikel_filter.Aenderungsdatum_von_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & kritAenderungsdatumVonBis & objartikel_filter.Aenderungsdatum_von_Filter.Text & "^99" & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritAenderungsdatumVonBis) Then
            boolHinweisDialogAnzeigen = True
        End If

        ' Same three cases as the change date, but an open lower bound is closed with ^9999.
        If objartikel_filter.Zugangsdatum_von_Filter.Text <> "" And objartikel_filter.Zugangsdatum_Bis_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & KritZugangsdatumVonBis & objartikel_filter.Zugangsdatum_von_Filter.Text & "^" & objartikel_filter.Zugangsdatum_Bis_Filter.Text & " "
            boolErstesKriteriumBelegt = True
        ElseIf objartikel_filter.Zugangsdatum_Bis_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & KritZugangsdatumVonBis & objartikel_filter.Zugangsdatum_Bis_Filter.Text & " "
            boolErstesKriteriumBelegt = True
        ElseIf objartikel_filter.Zugangsdatum_von_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & KritZugangsdatumVonBis & objartikel_filter.Zugangsdatum_von_Filter.Text & "^9999" & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(KritZugangsdatumVonBis) Then
            boolHinweisDialogAnzeigen = True
        End If

        ' Scale uses the same pattern; a lone lower bound becomes Von^9999.
        If objartikel_filter.MassstabVon_Filter.Text <> "" And objartikel_filter.MassstabBis_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & kritMassstab & objartikel_filter.MassstabVon_Filter.Text & "^" & objartikel_filter.MassstabBis_Filter.Text & " "
            boolErstesKriteriumBelegt = True
        ElseIf objartikel_filter.MassstabBis_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & kritMassstab & objartikel_filter.MassstabBis_Filter.Text & " "
            boolErstesKriteriumBelegt = True
        ElseIf objartikel_filter.MassstabVon_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & kritMassstab & objartikel_filter.MassstabVon_Filter.Text & "^9999" & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritMassstab) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.Auslieferung_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & Replace(kritAuslieferung & objartikel_filter.Auslieferung_Filter.Text, " ", " " & "UND" & " " & kritAuslieferung) & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritAuslieferung) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.BSBestellNr_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & Replace(kritBSBestellNr & objartikel_filter.BSBestellNr_Filter.Text, " ", " " & "UND" & " " & kritBSBestellNr) & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritBSBestellNr) Then
            boolHinweisDialogAnzeigen = True
        End If

        ' Each checked product form adds its own criterion; For Each with As String casts every
        ' checked item to String.
        For Each strTMP1 As String In objartikel_filter.Produktform_Filter.CheckedItems
            Suchbegriff = Suchbegriff & Replace(kritProduktform & strTMP1, " ", " " & "UND" & " " & kritProduktform) & " "
            boolErstesKriteriumBelegt = True
        Next

        ' SelectedItem access and ToString run inside Try, so any exception falls back to the hint
        ' check in Catch; GoTo Weiter leaves the Try once a choice was used.
        Try
            If objartikel_filter.ProduktFormVLB_Filter.SelectedItem IsNot Nothing AndAlso objartikel_filter.ProduktFormVLB_Filter.SelectedItem.ToString <> "" Then
                ' Only the first two characters of the selected entry are used, as a
                ' kritProduktform value alongside any checked forms above.
                Suchbegriff = Suchbegriff & kritProduktform & Left(objartikel_filter.ProduktFormVLB_Filter.SelectedItem.ToString, 2) & " "
                boolErstesKriteriumBelegt = True
                GoTo Weiter
            ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritProduktform) Then
                boolHinweisDialogAnzeigen = True
            End If

        Catch ex As Exception
            If UCase(MainForm.Suchbegriff.Text).Contains(kritProduktform) Then
                boolHinweisDialogAnzeigen = True
            End If
        End Try
Weiter:
        ' After the label the hint flag is set whenever the box holds kritProduktform, whether or
        ' not a product form was added above.
        If UCase(MainForm.Suchbegriff.Text).Contains(kritProduktform) Then
            boolHinweisDialogAnzeigen = True
        End If

        ' The number-type fields that follow share one pattern: the text as typed, split per word,
        ' each word with its own prefix.
        If objartikel_filter.KoeNr_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & Replace(kritKOENr & objartikel_filter.KoeNr_Filter.Text, " ", " " & "UND" & " " & kritKOENr) & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritKOENr) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.KNVNr_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & Replace(kritKNVNr & objartikel_filter.KNVNr_Filter.Text, " ", " " & "UND" & " " & kritKNVNr) & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritKNVNr) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.Schulbuchnummer_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & Replace(kritSchulbuchnummer & objartikel_filter.Schulbuchnummer_Filter.Text, " ", " " & "UND" & " " & kritSchulbuchnummer) & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritSchulbuchnummer) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.Meldeschluessel_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & Replace(kritMeldeschlüssel & objartikel_filter.Meldeschluessel_Filter.Text, " ", " " & "UND" & " " & kritMeldeschlüssel) & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritMeldeschlüssel) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.Band_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & Replace(kritBand & objartikel_filter.Band_Filter.Text, " ", " " & "UND" & " " & kritBand) & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritBand) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.Einband_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & Replace(kritEinband & objartikel_filter.Einband_Filter.Text, " ", " " & "UND" & " " & kritEinband) & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritEinband) Then
            boolHinweisDialogAnzeigen = True
        End If

        ' The first two characters become a kritSprachschluessel value. The hint check sits on the
        ' outer If, so it applies only when Text is Nothing; a blank Text adds nothing and sets no
        ' hint.
        If Not objartikel_filter.Sprache_Filter_KNV.Text Is Nothing Then
            If Trim(objartikel_filter.Sprache_Filter_KNV.Text.ToString) <> "" Then
                Suchbegriff = Suchbegriff & Replace(kritSprachschluessel & Left(objartikel_filter.Sprache_Filter_KNV.Text.ToString, 2), " ", " " & "UND" & " " & kritSprachschluessel) & " "
                boolErstesKriteriumBelegt = True
            End If
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritSprachschluessel) Then
            boolHinweisDialogAnzeigen = True
        End If


        ' Here the last three characters are taken with Right, and the value is joined with
        ' kritSprache, not kritSprachschluessel; the hint test still looks for
        ' kritSprachschluessel.
        If Not objartikel_filter.Sprache_Filter_VLB.Text Is Nothing Then
            If Trim(objartikel_filter.Sprache_Filter_VLB.Text.ToString) <> "" Then
                Suchbegriff = Suchbegriff & Replace(kritSprache & Right(objartikel_filter.Sprache_Filter_VLB.Text.ToString, 3), " ", " " & "UND" & " " & kritSprache) & " "
                boolErstesKriteriumBelegt = True
            End If
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritSprachschluessel) Then
            boolHinweisDialogAnzeigen = True
        End If

        ' The first three characters are taken, again as a kritSprache value, so up to five
        ' language criteria can appear in one result.
        If Not objartikel_filter.Sprache_Filter_Umbreit.Text Is Nothing Then
            If Trim(objartikel_filter.Sprache_Filter_Umbreit.Text.ToString) <> "" Then
                Suchbegriff = Suchbegriff & Replace(kritSprache & Left(objartikel_filter.Sprache_Filter_Umbreit.Text.ToString, 3), " ", " " & "UND" & " " & kritSprache) & " "
                boolErstesKriteriumBelegt = True
            End If
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritSprachschluessel) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.Laenderkennschluessel_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & Replace(kritLaenderkennschluessel & objartikel_filter.Laenderkennschluessel_Filter.Text, " ", " " & "UND" & " " & kritLaenderkennschluessel) & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritLaenderkennschluessel) Then
            boolHinweisDialogAnzeigen = True
        End If

        ' The whole selected item text becomes the value; Medium_BookLooker_Filter further down
        ' uses the same kritSuchIndex prefix, so two such criteria can appear.
        Try
            If objartikel_filter.SearchIndex_Filter.SelectedItem IsNot Nothing AndAlso objartikel_filter.SearchIndex_Filter.SelectedItem.ToString <> "" Then
                Suchbegriff = Suchbegriff & Replace(kritSuchIndex & objartikel_filter.SearchIndex_Filter.SelectedItem.ToString, " ", " " & "UND" & " " & kritSuchIndex) & " "
                boolErstesKriteriumBelegt = True
                ' Jumping to Weiter5 skips nothing else here; it only leaves the Try once the
                ' value is added.
                GoTo Weiter5
            ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritSuchIndex) Then
                boolHinweisDialogAnzeigen = True
            End If

        Catch ex As Exception
            If UCase(MainForm.Suchbegriff.Text).Contains(kritSuchIndex) Then
                boolHinweisDialogAnzeigen = True
            End If
        End Try
Weiter5:

        Try
            ' The German display texts map to fixed English values: Alle to All, Benutzt to Used,
            ' Sammlerstück to Collectible, Restauriert to Refurbished. Any other non-empty item
            ' adds nothing but still marks a criterion as set.
            If objartikel_filter.Kondition_Filter.SelectedItem IsNot Nothing AndAlso objartikel_filter.Kondition_Filter.SelectedItem.ToString <> "" Then
                If objartikel_filter.Kondition_Filter.SelectedItem.ToString = "Alle" Then
                    Suchbegriff = Suchbegriff & Replace(kritKondition & "All", " ", " " & "UND" & " " & kritKondition) & " "
                ElseIf objartikel_filter.Kondition_Filter.SelectedItem.ToString = "Benutzt" Then
                    Suchbegriff = Suchbegriff & Replace(kritKondition & "Used", " ", " " & "UND" & " " & kritKondition) & " "
                ElseIf objartikel_filter.Kondition_Filter.SelectedItem.ToString = "Sammlerstück" Then
                    Suchbegriff = Suchbegriff & Replace(kritKondition & "Collectible", " ", " " & "UND" & " " & kritKondition) & " "
                ElseIf objartikel_filter.Kondition_Filter.SelectedItem.ToString = "Restauriert" Then
                    Suchbegriff = Suchbegriff & Replace(kritKondition & "Refurbished", " ", " " & "UND" & " " & kritKondition) & " "
                End If
                boolErstesKriteriumBelegt = True
                GoTo Weiter6
            ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritKondition) Then
                boolHinweisDialogAnzeigen = True
            End If

        Catch ex As Exception
            If UCase(MainForm.Suchbegriff.Text).Contains(kritKondition) Then
                boolHinweisDialogAnzeigen = True
            End If
        End Try
Weiter6:

        If objartikel_filter.Brand_Filter.Text.ToString <> "" Then
            Suchbegriff = Suchbegriff & Replace(kritBrand & objartikel_filter.Brand_Filter.Text, " ", " " & "UND" & " " & kritBrand) & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritBrand) Then
            boolHinweisDialogAnzeigen = True
        End If

        ' City_Filter and Ort_Filter below use different prefixes (kritCity and kritOrt) and work
        ' independently.
        If objartikel_filter.City_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & Replace(kritCity & objartikel_filter.City_Filter.Text, " ", " " & "UND" & " " & kritCity) & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritCity) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.Ort_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & Replace(kritOrt & objartikel_filter.Ort_Filter.Text, " ", " " & "UND" & " " & kritOrt) & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritOrt) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.Composer_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & Replace(kritComposer & objartikel_filter.Composer_Filter.Text, " ", " " & "UND" & " " & kritComposer) & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritComposer) Then
            boolHinweisDialogAnzeigen = True
        End If

        ' The control is named Hersteller_Filter, but its prefix is kritManufacturer.
        If objartikel_filter.Hersteller_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & Replace(kritManufacturer & objartikel_filter.Hersteller_Filter.Text, " ", " " & "UND" & " " & kritManufacturer) & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritManufacturer) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.Conductor_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & Replace(kritConductor & objartikel_filter.Conductor_Filter.Text, " ", " " & "UND" & " " & kritConductor) & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritConductor) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.MusicLabel_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & Replace(kritMusicLabel & objartikel_filter.MusicLabel_Filter.Text, " ", " " & "UND" & " " & kritMusicLabel) & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritMusicLabel) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.AudienceRating_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & Replace(kritAudienceRating & objartikel_filter.AudienceRating_Filter.Text, " ", " " & "UND" & " " & kritAudienceRating) & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritAudienceRating) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.Director_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & Replace(kritDirector & objartikel_filter.Director_Filter.Text, " ", " " & "UND" & " " & kritDirector) & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritDirector) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.Artist_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & Replace(kritArtist & objartikel_filter.Artist_Filter.Text, " ", " " & "UND" & " " & kritArtist) & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritArtist) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.FilmFormat_Filter.Text.ToString <> "" Then
            Suchbegriff = Suchbegriff & Replace(kritFilmFormat & objartikel_filter.FilmFormat_Filter.Text, " ", " " & "UND" & " " & kritFilmFormat) & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritFilmFormat) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.MusicFormat_Filter.Text.ToString <> "" Then
            Suchbegriff = Suchbegriff & Replace(kritMusicFormat & objartikel_filter.MusicFormat_Filter.Text, " ", " " & "UND" & " " & kritMusicFormat) & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritMusicFormat) Then
            boolHinweisDialogAnzeigen = True
        End If

        Try
            ' Shares kritSuchIndex with SearchIndex_Filter above; each selection adds a separate
            ' criterion, and a failing SelectedItem is handled by the Catch hint check.
            If objartikel_filter.Medium_BookLooker_Filter.SelectedItem IsNot Nothing AndAlso objartikel_filter.Medium_BookLooker_Filter.SelectedItem.ToString <> "" Then
                Suchbegriff = Suchbegriff & Replace(kritSuchIndex & objartikel_filter.Medium_BookLooker_Filter.SelectedItem.ToString, " ", " " & "UND" & " " & kritSuchIndex) & " "
                boolErstesKriteriumBelegt = True
                GoTo Weiter8
            ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritSuchIndex) Then
                boolHinweisDialogAnzeigen = True
            End If

        Catch ex As Exception
            If UCase(MainForm.Suchbegriff.Text).Contains(kritSuchIndex) Then
                boolHinweisDialogAnzeigen = True
            End If
        End Try
Weiter8:

        If objartikel_filter.ArtikelNr_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & Replace(kritArtikelNr & objartikel_filter.ArtikelNr_Filter.Text, " ", " " & "UND" & " " & kritArtikelNr) & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritArtikelNr) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.Besonderheiten_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & Replace(kritBesonderheiten & objartikel_filter.Besonderheiten_Filter.Text, " ", " " & "UND" & " " & kritBesonderheiten) & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritBesonderheiten) Then
            boolHinweisDialogAnzeigen = True
        End If


        If objartikel_filter.KundenNr_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & Replace(kritKundenNr & objartikel_filter.KundenNr_Filter.Text, " ", " " & "UND" & " " & kritKundenNr) & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritKundenNr) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.Kundengruppe_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & Replace(kritKundengruppe & objartikel_filter.Kundengruppe_Filter.Text, " ", " " & "UND" & " " & kritKundengruppe) & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritKundengruppe) Then
            boolHinweisDialogAnzeigen = True
        End If

        ' Checked restrictions are read by index and turned into text with ToString; each adds its
        ' own criterion, and the hint test after the loop runs regardless of how many were
        ' checked.
        For i As Integer = 0 To objartikel_filter.Einschraenkung_Filter.CheckedItems.Count - 1
            Suchbegriff = Suchbegriff & Replace(kritEinschraenkung & objartikel_filter.Einschraenkung_Filter.CheckedItems.Item(i).ToString, " ", " " & "UND" & " " & kritEinschraenkung) & " "
            boolErstesKriteriumBelegt = True
        Next
        If UCase(MainForm.Suchbegriff.Text).Contains(kritEinschraenkung) Then
            boolHinweisDialogAnzeigen = True
        End If
        ' The first two characters are trimmed, so a one-character code followed by a space still
        ' gives a clean value.
        If objartikel_filter.cmb_UmbreitEinschraenkung.Text <> "" Then
            Suchbegriff = Suchbegriff & Replace(kritEinschraenkung & Trim(Left(objartikel_filter.cmb_UmbreitEinschraenkung.Text, 2)), " ", " " & "UND" & " " & kritEinschraenkung) & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritEinschraenkung) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.EbookFormat_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & Replace(kritEbookFormat & Trim(objartikel_filter.EbookFormat_Filter.Text), " ", " " & "UND" & " " & kritEbookFormat) & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritEbookFormat) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.EbookKopierschutz_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & Replace(kritEbookKopierschutz & Trim(objartikel_filter.EbookKopierschutz_Filter.Text), " ", " " & "UND" & " " & kritEbookKopierschutz) & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritEbookKopierschutz) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.EbookVerkaufsrecht_Filter.Text <> "" Then
            ' Only the first character of the sales-permission entry is used as the value.
            Suchbegriff = Suchbegriff & Replace(kritEbookSalesPermission & Trim(Left(objartikel_filter.EbookVerkaufsrecht_Filter.Text, 1)), " ", " " & "UND" & " " & kritEbookSalesPermission) & " "
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritEbookSalesPermission) Then
            boolHinweisDialogAnzeigen = True
        End If

        ' "Ohne" and empty both mean no sorting. The direction is added right after the sort
        ' field, AUF when SortierungAufsteigend is True and AB otherwise; the hint is raised only
        ' when the box holds both sort prefixes.
        If objartikel_filter.Sortierung_Filter.Text <> "Ohne" And objartikel_filter.Sortierung_Filter.Text <> "" Then
            Suchbegriff = Suchbegriff & kritSortierung & objartikel_filter.Sortierung_Filter.Text & " "
            If objartikel_filter.SortierungAufsteigend = True Then
                Suchbegriff = Suchbegriff & kritSortierRichtung & "AUF"
            Else
                Suchbegriff = Suchbegriff & kritSortierRichtung & "AB"
            End If
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritSortierung) And UCase(MainForm.Suchbegriff.Text).Contains(kritSortierRichtung) Then
            boolHinweisDialogAnzeigen = True
        End If

        ' Fallback when no control contributed and no prefix was found in the box: the typed text
        ' is treated as plain words and re-tagged from scratch.
        If boolErstesKriteriumBelegt = False And _
            boolHinweisDialogAnzeigen = False Then


            If MainForm.Suchbegriff.Text <> "" Then
                ' The untouched box text becomes the whole full-text string; nothing has been
                ' gathered into it yet, because no control was filled.
                SuchbegriffFuerLuceneQuery = MainForm.Suchbegriff.Text

                ' Existing ST= and IS= markers and UND joins are removed regardless of case
                ' (CompareMethod.Text). The cleaned text is written back into the box before
                ' splitting, so the words are re-tagged without doubled markers.
                MainForm.Suchbegriff.Text = Replace(MainForm.Suchbegriff.Text, "ST=", "", 1, -1, CompareMethod.Text)
                MainForm.Suchbegriff.Text = Replace(MainForm.Suchbegriff.Text, "IS=", "", 1, -1, CompareMethod.Text)
                MainForm.Suchbegriff.Text = Replace(MainForm.Suchbegriff.Text, " UND ", " ", 1, -1, CompareMethod.Text)
                Suchbegriff = ""


                ' Each non-blank word is tagged. A word that objstring.IsISBN accepts becomes "
                ' IS=" plus the word without kritISBN and hyphens; any other word becomes " ST="
                ' plus the word without kritStichwort. "Goethe 3-12-345678-9" gives "ST=Goethe
                ' IS=3123456789" if the second word passes IsISBN.
                Dim strSearchtext() As String = MainForm.Suchbegriff.Text.Split(" ")
                For i As Integer = 0 To strSearchtext.Length - 1
                    If Trim(strSearchtext(i)) <> "" Then
                        If objstring.IsISBN(strSearchtext(i)) = True Then
                            Suchbegriff = Suchbegriff & " IS=" & Replace(Replace(strSearchtext(i), kritISBN, ""), "-", "")
                        Else
                            Suchbegriff = Suchbegriff & " ST=" & Replace(strSearchtext(i), kritStichwort, "")
                        End If
                    End If
                Next
                ' Removes the leading space in front of the first tag.
                Suchbegriff = Trim(Suchbegriff)
            End If
        End If

        ' Carries the box tokens into the result when an empty control's prefix was found there.
        ' "UND" and the empty pieces left by double spaces are skipped, and each token is also
        ' added to the full-text string with kritStichwort removed. Tokens the controls just
        ' produced can therefore appear twice before the next step.
        If boolHinweisDialogAnzeigen = True Then
            Dim strSearchtext() As String = MainForm.Suchbegriff.Text.Split(" ")
            Dim intCount As Integer = strSearchtext.Count
            For i As Integer = 0 To intCount - 1
                If strSearchtext(i) <> " " And strSearchtext(i) <> "UND" And strSearchtext(i) <> "" Then
                    Suchbegriff = Suchbegriff & " " & strSearchtext(i)
                    SuchbegriffFuerLuceneQuery = SuchbegriffFuerLuceneQuery _
                        & Replace(strSearchtext(i), kritStichwort, "") & " "
                End If
            Next
        End If

        ' The whole string passes through objstring.DoppelteStringsEntfernen before the joins are
        ' normalised.
        Suchbegriff = objstring.DoppelteStringsEntfernen(Suchbegriff)
        ' Collapses double spaces, such as those where a fragment ending in a space meets a token
        ' that starts with one.
        Suchbegriff = Replace(Suchbegriff, "  ", " ")
        ' Existing " UND " joins become the marker ¿, then every remaining space after Trim
        ' becomes ¿ too, and finally each ¿ is turned back into " UND ". "A UND B C " gives "A¿B C
        ' ", then "A¿B¿C", then "A UND B UND C".
        Suchbegriff = Replace(Suchbegriff, " UND ", "¿")
        Suchbegriff = Replace(Trim(Suchbegriff), " ", "¿")
        Suchbegriff = Replace(Suchbegriff, "¿", " UND ")

        ' The result is stored on the filter form and shown in the box; Update repaints the box at
        ' once rather than waiting for the message loop.
        objartikel_filter.Suchbegriff = Suchbegriff
        MainForm.Suchbegriff.Text = objartikel_filter.Suchbegriff
        MainForm.Suchbegriff.Update()

        ' Left and Right of one character are both non-empty whenever the string is not empty, so
        ' any non-empty full-text string is wrapped in double quotes: Anna Berg followed by a
        ' space gets a quote added at each end.
        If Microsoft.VisualBasic.Left(SuchbegriffFuerLuceneQuery, 1) <> "" And Microsoft.VisualBasic.Right(SuchbegriffFuerLuceneQuery, 1) <> "" Then
            SuchbegriffFuerLuceneQuery = """" & SuchbegriffFuerLuceneQuery & """"
        End If
        ' MainForm.SuchstringVolltext receives the quoted text, or stays empty when no free-text
        ' field or token contributed.
        MainForm.SuchstringVolltext = SuchbegriffFuerLuceneQuery

    End Sub

    ''' <summary>
    ''' Reads almost the same controls as StichwortBasteln but stores each value unchanged in a
    ''' clsKritHolder property instead of building prefixed fragments, then replaces the box text
    ''' with objKritHolder.getFinalKrit. It does not check ISBN or EAN, build a full-text string,
    ''' re-tag typed words or set objartikel_filter.Suchbegriff.
    ''' </summary>
    Public Sub StichwortBasteln_V2()
        Dim Suchbegriff As String = ""

        Dim boolErstesKriteriumBelegt As Boolean = False
        Dim boolHinweisDialogAnzeigen As Boolean = False
        Dim objartikel_filter As Artikel_Filter = propArtikel_Filter
        Dim objstring As clsString = New clsString
        Dim objPhoneticsKrit As New clsPhoneticKrit
        ' All criteria of this run are gathered on the holder returned by getNewKritHolder.
        Dim objKritHolder As clsKritHolder = getNewKritHolder()

        ' Same quote rule as StichwortBasteln: a quoted box text leaves the box and the holder
        ' untouched.
        If Microsoft.VisualBasic.Left(MainForm.Suchbegriff.Text, 1) = """" And Microsoft.VisualBasic.Right(MainForm.Suchbegriff.Text, 1) = """" Then
            Exit Sub
        End If


        ' Values are stored as typed, spaces included; unlike StichwortBasteln, no per-word
        ' prefixing is done in this method.
        If objartikel_filter.AllgemeineSuche_Filter.Text <> "" Then
            objKritHolder.AllgemeineSuche = objartikel_filter.AllgemeineSuche_Filter.Text
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritAllgemeineSuche) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.Autor_Filter.Text <> "" Then
            objKritHolder.Autor = objartikel_filter.Autor_Filter.Text
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritAutor) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.AutorPhonetisch_Filter.Text <> "" Then
            objKritHolder.AutorPhonetisch = objartikel_filter.AutorPhonetisch_Filter.Text
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritAutorPhonetisch) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.Autorteile_Filter.Text <> "" Then
            objKritHolder.Autorteile = objartikel_filter.Autorteile_Filter.Text
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritAutorteile) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.Stichwort_Filter.Text <> "" Then
            objKritHolder.Stichwort = objartikel_filter.Stichwort_Filter.Text
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritStichwort) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.StichwortPhonetisch.Text <> "" Then
            objKritHolder.StichwortPhonetisch = objartikel_filter.StichwortPhonetisch.Text
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritStichwortPhonetisch) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.Volltext_filter.Text <> "" Then
            objKritHolder.Volltext = objartikel_filter.Volltext_filter.Text
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritVolltext) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.Schlagwort_Filter.Text <> "" Then
            objKritHolder.Schlagwort = objartikel_filter.Schlagwort_Filter.Text
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritSchlagwort) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.Teilschlagwort_Filter.Text <> "" Then
            objKritHolder.Teilschlagwort = objartikel_filter.Teilschlagwort_Filter.Text
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritTeilschlagwort) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.Schlagwortkette_Filter.Text <> "" Then
            objKritHolder.Schlagwortkette = objartikel_filter.Schlagwortkette_Filter.Text
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(KritSchlagwortkette) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.Verlag_Filter.Text <> "" Then
            objKritHolder.Verlag = objartikel_filter.Verlag_Filter.Text
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritVerlag) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.Reihe_Filter.Text <> "" Then
            objKritHolder.Reihe = objartikel_filter.Reihe_Filter.Text
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritReihe) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.Reihenkzl_Filter.Text <> "" Then
            objKritHolder.ReihenKZL = objartikel_filter.Reihenkzl_Filter.Text
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritReihenkzl) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.Titel_Filter.Text <> "" Then
            objKritHolder.Titel = objartikel_filter.Titel_Filter.Text
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritTitel) Then
            boolHinweisDialogAnzeigen = True
        End If

        ' Reads the text box Titelkategorisierung_Filter_text and the plain Titelart_Filter rather
        ' than the combo boxes used by StichwortBasteln, and stores their full text.
        If objartikel_filter.Titelkategorisierung_Filter_text.Text <> "" Then
            objKritHolder.Titelkategorisierung = objartikel_filter.Titelkategorisierung_Filter_text.Text
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritTitelkategorisierung) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.Titelart_Filter.Text <> "" Then
            objKritHolder.Titelart = objartikel_filter.Titelart_Filter.Text
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritTitelArt) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.Untertitel_Filter.Text <> "" Then
            objKritHolder.Untertitel = objartikel_filter.Untertitel_Filter.Text
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritUntertitel) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.Sprache_Filter.Text <> "" Then
            objKritHolder.Sprache = objartikel_filter.Sprache_Filter.Text
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritSprache) Then
            boolHinweisDialogAnzeigen = True
        End If

        ' Hyphens are stripped and the caret is restored as in StichwortBasteln, but no length or
        ' clsEAN check follows.
        If objartikel_filter.ISBN_Filter.Text <> "" Then
            objartikel_filter.ISBN_Filter.Text = Replace(objartikel_filter.ISBN_Filter.Text, "-", "")
            If objartikel_filter.ISBN_Filter.Focused Then
                objartikel_filter.ISBN_Filter.SelectionStart = Len(objartikel_filter.ISBN_Filter.Text)
            End If
            objKritHolder.ISBN = objartikel_filter.ISBN_Filter.Text
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritISBN) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.EAN_Filter.Text <> "" Then
            objartikel_filter.EAN_Filter.Text = Replace(objartikel_filter.EAN_Filter.Text, "-", "")
            If objartikel_filter.EAN_Filter.Focused Then
                objartikel_filter.EAN_Filter.SelectionStart = Len(objartikel_filter.EAN_Filter.Text)
            End If
            objKritHolder.EAN = objartikel_filter.EAN_Filter.Text
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritEAN) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.Sachgruppe_Filter.Text <> "" Then
            objKritHolder.Sachgruppe = objartikel_filter.Sachgruppe_Filter.Text
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritSachgruppe) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.DDCSachgruppe_Filter.Text <> "" Then
            objKritHolder.DDCSachgruppe = objartikel_filter.DDCSachgruppe_Filter.Text
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritDDCSachgruppe) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.Warengruppe_Filter.Text <> "" Then
            objKritHolder.Warengruppe = objartikel_filter.Warengruppe_Filter.Text
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritWarengruppe) Then
            boolHinweisDialogAnzeigen = True
        End If

        ' Range pairs set both holder properties, or only the filled one; no default bounds such
        ' as 0, 99 or 99999 are added here, so an open range reaches the holder with one side
        ' empty.
        If objartikel_filter.WarengruppeBis.Text <> "" And objartikel_filter.WarengruppeVon.Text <> "" Then
            objKritHolder.WarengruppeBis = objartikel_filter.WarengruppeBis.Text
            objKritHolder.WarengruppeVon = objartikel_filter.WarengruppeVon.Text
        ElseIf objartikel_filter.WarengruppeBis.Text <> "" Then
            objKritHolder.WarengruppeBis = objartikel_filter.WarengruppeBis.Text
        ElseIf objartikel_filter.WarengruppeVon.Text <> "" Then
            objKritHolder.WarengruppeVon = objartikel_filter.WarengruppeVon.Text
            boolErstesKriteriumBelegt = True
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritWarengruppeVonBis) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.PreisBis_Filter.Text <> "" And objartikel_filter.PreisVon_Filter.Text <> "" Then
            objKritHolder.PreisBis = objartikel_filter.PreisBis_Filter.Text
            objKritHolder.PreisVon = objartikel_filter.PreisVon_Filter.Text
        ElseIf objartikel_filter.PreisBis_Filter.Text <> "" Then
            objKritHolder.PreisBis = objartikel_filter.PreisBis_Filter.Text
        ElseIf objartikel_filter.PreisVon_Filter.Text <> "" Then
            objKritHolder.PreisVon = objartikel_filter.PreisVon_Filter.Text
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritPreis) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.JahrBis_Filter.Text <> "" And objartikel_filter.JahrVon_Filter.Text <> "" Then
            objKritHolder.JahrBis = objartikel_filter.JahrBis_Filter.Text
            objKritHolder.JahrVon = objartikel_filter.JahrVon_Filter.Text
        ElseIf objartikel_filter.JahrBis_Filter.Text <> "" Then
            objKritHolder.JahrBis = objartikel_filter.JahrBis_Filter.Text
        ElseIf objartikel_filter.JahrVon_Filter.Text <> "" Then
            objKritHolder.JahrVon = objartikel_filter.JahrVon_Filter.Text
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritErscheinungsjahr) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.Erscheinungsjahr_Filter.Text <> "" Then
            objKritHolder.Erscheinungsjahr = objartikel_filter.Erscheinungsjahr_Filter.Text
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritErscheinungsjahr) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.AlterBis_Filter.Text <> "" And objartikel_filter.AlterVon_Filter.Text <> "" Then
            objKritHolder.AlterBis = objartikel_filter.AlterBis_Filter.Text
            objKritHolder.AlterVon = objartikel_filter.AlterVon_Filter.Text
        ElseIf objartikel_filter.AlterBis_Filter.Text <> "" Then
            objKritHolder.AlterBis = objartikel_filter.AlterBis_Filter.Text
        ElseIf objartikel_filter.AlterVon_Filter.Text <> "" Then
            objKritHolder.AlterVon = objartikel_filter.AlterVon_Filter.Text
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritErscheinungsjahr) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.Aenderungsdatum_bis_Filter.Text <> "" And objartikel_filter.Aenderungsdatum_von_Filter.Text <> "" Then
            objKritHolder.AenderungsdatumBis = objartikel_filter.Aenderungsdatum_bis_Filter.Text
            objKritHolder.AenderungsdatumVon = objartikel_filter.Aenderungsdatum_von_Filter.Text
        ElseIf objartikel_filter.Aenderungsdatum_bis_Filter.Text <> "" Then
            objKritHolder.AenderungsdatumBis = objartikel_filter.Aenderungsdatum_bis_Filter.Text
        ElseIf objartikel_filter.Aenderungsdatum_von_Filter.Text <> "" Then
            objKritHolder.AenderungsdatumVon = objartikel_filter.Aenderungsdatum_von_Filter.Text
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritAenderungsdatumVonBis) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.Zugangsdatum_Bis_Filter.Text <> "" And objartikel_filter.Zugangsdatum_von_Filter.Text <> "" Then
            objKritHolder.ZugangsdatumBis = objartikel_filter.Zugangsdatum_Bis_Filter.Text
            objKritHolder.ZugangsdatumVon = objartikel_filter.Zugangsdatum_von_Filter.Text
        ElseIf objartikel_filter.Zugangsdatum_Bis_Filter.Text <> "" Then
            objKritHolder.ZugangsdatumBis = objartikel_filter.Zugangsdatum_Bis_Filter.Text
        ElseIf objartikel_filter.Zugangsdatum_von_Filter.Text <> "" Then
            objKritHolder.ZugangsdatumVon = objartikel_filter.Zugangsdatum_von_Filter.Text
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(KritZugangsdatumVonBis) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.MassstabBis_Filter.Text <> "" And objartikel_filter.MassstabVon_Filter.Text <> "" Then
            objKritHolder.MassstabBis = objartikel_filter.MassstabBis_Filter.Text
            objKritHolder.MassstabVon = objartikel_filter.MassstabVon_Filter.Text
        ElseIf objartikel_filter.MassstabBis_Filter.Text <> "" Then
            objKritHolder.MassstabBis = objartikel_filter.MassstabBis_Filter.Text
        ElseIf objartikel_filter.MassstabVon_Filter.Text <> "" Then
            objKritHolder.MassstabVon = objartikel_filter.MassstabVon_Filter.Text
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritMassstab) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.Auslieferung_Filter.Text <> "" Then
            objKritHolder.Auslieferung = objartikel_filter.Auslieferung_Filter.Text
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritAuslieferung) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.BSBestellNr_Filter.Text <> "" Then
            objKritHolder.BestellNr = objartikel_filter.BSBestellNr_Filter.Text
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritBSBestellNr) Then
            boolHinweisDialogAnzeigen = True
        End If

        ' Product forms are still written as prefixed fragments into the local Suchbegriff, as in
        ' StichwortBasteln, rather than onto objKritHolder.
        For Each strTMP1 As String In objartikel_filter.Produktform_Filter.CheckedItems
            Suchbegriff = Suchbegriff & Replace(kritProduktform & strTMP1, " ", " " & "UND" & " " & kritProduktform) & " "
            boolErstesKriteriumBelegt = True
        Next

        If UCase(MainForm.Suchbegriff.Text).Contains(kritProduktform) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.KoeNr_Filter.Text <> "" Then
            objKritHolder.KOENr = objartikel_filter.KoeNr_Filter.Text
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritKOENr) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.KNVNr_Filter.Text <> "" Then
            objKritHolder.KNVNr = objartikel_filter.KNVNr_Filter.Text
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritKNVNr) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.Schulbuchnummer_Filter.Text <> "" Then
            objKritHolder.Schulbuchnummer = objartikel_filter.Schulbuchnummer_Filter.Text
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritSchulbuchnummer) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.Meldeschluessel_Filter.Text <> "" Then
            objKritHolder.Meldeschluessel = objartikel_filter.Meldeschluessel_Filter.Text
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritMeldeschlüssel) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.Band_Filter.Text <> "" Then
            objKritHolder.Band = objartikel_filter.Band_Filter.Text
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritBand) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.Einband_Filter.Text <> "" Then
            objKritHolder.Einband = objartikel_filter.Einband_Filter.Text
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritEinband) Then
            boolHinweisDialogAnzeigen = True
        End If

        ' Uses a single Sprachschluessel_Filter in place of the several per-source language boxes
        ' read by StichwortBasteln.
        If objartikel_filter.Sprachschluessel_Filter.Text <> "" Then
            objKritHolder.Sprachschluessel = objartikel_filter.Sprachschluessel_Filter.Text
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritSprachschluessel) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.Laenderkennschluessel_Filter.Text <> "" Then
            objKritHolder.Laenderkennschluessel = objartikel_filter.Laenderkennschluessel_Filter.Text
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritLaenderkennschluessel) Then
            boolHinweisDialogAnzeigen = True
        End If

        ' SelectedItem is read without a Nothing test; with no selection ToString throws and the
        ' Catch runs the hint check instead.
        Try
            If objartikel_filter.SearchIndex_Filter.SelectedItem.ToString <> "" Then
                objKritHolder.Suchindex = objartikel_filter.SearchIndex_Filter.SelectedItem.ToString
            ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritSuchIndex) Then
                boolHinweisDialogAnzeigen = True
            End If

        Catch ex As Exception
            If UCase(MainForm.Suchbegriff.Text).Contains(kritSuchIndex) Then
                boolHinweisDialogAnzeigen = True
            End If
        End Try

        Try
            ' Same German-to-English mapping as in StichwortBasteln; an unlisted non-empty item
            ' leaves Kondition unset. A missing selection again ends in the Catch.
            If objartikel_filter.Kondition_Filter.SelectedItem.ToString <> "" Then
                If objartikel_filter.Kondition_Filter.SelectedItem.ToString = "Alle" Then
                    objKritHolder.Kondition = "All"
                ElseIf objartikel_filter.Kondition_Filter.SelectedItem.ToString = "Benutzt" Then
                    objKritHolder.Kondition = "Used"
                ElseIf objartikel_filter.Kondition_Filter.SelectedItem.ToString = "Sammlerstück" Then
                    objKritHolder.Kondition = "Collectible"
                ElseIf objartikel_filter.Kondition_Filter.SelectedItem.ToString = "Restauriert" Then
                    objKritHolder.Kondition = "Refurbished"
                End If
            ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritKondition) Then
                boolHinweisDialogAnzeigen = True
            End If

        Catch ex As Exception
            If UCase(MainForm.Suchbegriff.Text).Contains(kritKondition) Then
                boolHinweisDialogAnzeigen = True
            End If
        End Try


        If objartikel_filter.Brand_Filter.Text.ToString <> "" Then
            objKritHolder.Marke = objartikel_filter.Brand_Filter.Text
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritBrand) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.City_Filter.Text <> "" Then
            objKritHolder.Stadt = objartikel_filter.City_Filter.Text
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritCity) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.Composer_Filter.Text <> "" Then
            objKritHolder.Komponist = objartikel_filter.Composer_Filter.Text
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritComposer) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.Hersteller_Filter.Text <> "" Then
            objKritHolder.Hersteller = objartikel_filter.Hersteller_Filter.Text
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritManufacturer) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.Conductor_Filter.Text <> "" Then
            objKritHolder.Konduktor = objartikel_filter.Conductor_Filter.Text
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritConductor) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.MusicLabel_Filter.Text <> "" Then
            objKritHolder.Musiklabel = objartikel_filter.MusicLabel_Filter.Text
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritMusicLabel) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.AudienceRating_Filter.Text <> "" Then
            objKritHolder.Nutzerwertung = objartikel_filter.AudienceRating_Filter.Text
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritAudienceRating) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.Director_Filter.Text <> "" Then
            objKritHolder.Regisseur = objartikel_filter.Director_Filter.Text
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritDirector) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.Artist_Filter.Text <> "" Then
            objKritHolder.Kuenstler = objartikel_filter.Artist_Filter.Text
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritArtist) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.FilmFormat_Filter.Text.ToString <> "" Then
            objKritHolder.FilmFormat = objartikel_filter.FilmFormat_Filter.Text
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritFilmFormat) Then
            boolHinweisDialogAnzeigen = True
        End If

        If objartikel_filter.MusicFormat_Filter.Text.ToString <> "" Then
            objKritHolder.MusikFormat = objartikel_filter.MusicFormat_Filter.Text
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritMusicFormat) Then
            boolHinweisDialogAnzeigen = True
        End If

        ' Writes the same Suchindex property as SearchIndex_Filter above, so a selection here
        ' replaces that value.
        Try
            If objartikel_filter.Medium_BookLooker_Filter.SelectedItem.ToString <> "" Then
                objKritHolder.Suchindex = objartikel_filter.Medium_BookLooker_Filter.SelectedItem.ToString
            ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritSuchIndex) Then
                boolHinweisDialogAnzeigen = True
            End If

        Catch ex As Exception
            If UCase(MainForm.Suchbegriff.Text).Contains(kritSuchIndex) Then
                boolHinweisDialogAnzeigen = True
            End If
        End Try

        ' Each checked restriction's Text is added to the holder's Einschränkung collection in
        ' list order.
        For i As Integer = 0 To objartikel_filter.Einschraenkung_Filter.CheckedItems.Count - 1
            objKritHolder.Einschränkung.Add(objartikel_filter.Einschraenkung_Filter.CheckedItems.Item(i).Text)
        Next
        If UCase(MainForm.Suchbegriff.Text).Contains(kritEinschraenkung) Then
            boolHinweisDialogAnzeigen = True
        End If

        ' "Ohne" and empty mean no sorting; otherwise field and direction (AUF or AB) are stored
        ' separately on the holder.
        If objartikel_filter.Sortierung_Filter.Text <> "Ohne" And objartikel_filter.Sortierung_Filter.Text <> "" Then
            objKritHolder.Sortierung = objartikel_filter.Sortierung_Filter.Text
            If objartikel_filter.SortierungAufsteigend = True Then
                objKritHolder.Sortierrichtung = "AUF"
            Else
                objKritHolder.Sortierrichtung = "AB"
            End If
        ElseIf UCase(MainForm.Suchbegriff.Text).Contains(kritSortierung) And UCase(MainForm.Suchbegriff.Text).Contains(kritSortierRichtung) Then
            boolHinweisDialogAnzeigen = True
        End If


        ' Box tokens are gathered into the local Suchbegriff in the same way as in
        ' StichwortBasteln, skipping "UND" and empty pieces.
        If boolHinweisDialogAnzeigen = True Then
            Dim strSearchtext() As String = MainForm.Suchbegriff.Text.Split(" ")
            Dim intCount As Integer = strSearchtext.Count
            For i As Integer = 0 To intCount - 1
                If strSearchtext(i) <> " " And strSearchtext(i) <> "UND" And strSearchtext(i) <> "" Then
                    Suchbegriff = Suchbegriff & " " & strSearchtext(i)
                End If
            Next
        End If

        ' The box shows exactly what getFinalKrit returns; Update repaints it at once.
        MainForm.Suchbegriff.Text = objKritHolder.getFinalKrit
        MainForm.Suchbegriff.Update()

    End Sub

    'Constructor
    Sub New(ByVal util As clsUtils)
        ' Keeps the clsUtils passed in, for the lifetime of this instance.
        objutil = util
    End Sub

#End Region

End Class
