' Converts a free-text search string held on a clsUmbreitAPI object into a query-string fragment
' made of "&Such_...=" parameters. getSuchKrit strips "#" from the caller's SucheStichwort and
' writes it back, upper-cases it and passes it to checkStichwort. checkStichwort splits the string
' on " UND " and routes each word by its marker, either into a per-parameter accumulator or
' straight into the result; it then appends each non-empty accumulator in a fixed order.
' getSortierungsflag maps a sort word to a numeric flag. When no parameter results, getSuchKrit
' falls back to a single keyword parameter.
Imports Quatero.Artikel
Public Class clsUmbreitKrit
    Private objStrings As New clsString
    Public Function getSuchKrit(suchenin As Object, Optional ByVal nurStichwort As Boolean = False) As String
        Dim SuchKrit As String = ""
        Dim objUmbreit As clsUmbreitAPI = suchenin
        ' An empty SucheStichwort returns "" at once, without calling checkStichwort.
        If Not objUmbreit.SucheStichwort = "" Then
            objUmbreit.SucheStichwort = objUmbreit.SucheStichwort.Replace("#", "")
            SuchKrit = checkStichwort(UCase(objUmbreit.SucheStichwort))
            ' checkStichwort returns "" when no word matched a marker and unmarked words are not
            ' appended. The whole keyword is then sent as one parameter, in its original case with
            ' only "#" removed, and without the leading "&" that checkStichwort's fragments carry.
            If SuchKrit = "" Then

                SuchKrit = "Such_Stichwort=" + objUmbreit.SucheStichwort
            End If
            Return SuchKrit
        Else
            Return ""
        End If

    End Function
    ''' <summary>
    ''' Each accumulator starts as its bare parameter prefix, and matching words are appended with a
    ''' trailing space. For example, author words X and Y give "&amp;Such_autor=X Y ", which Trim
    ''' turns into "&amp;Such_autor=X Y". An accumulator still equal to its prefix is left out.
    ''' </summary>
    Private Function checkStichwort(Stichwort As String) As String
        Dim mitSchlagwortErweiterung As Boolean = False
        Dim SuchKritStichwort As String = "&Such_stichwort="
        Dim SuchKritSchlagwort As String = "&Such_schlagwort="
        Dim SuchKritAutor As String = "&Such_autor="
        Dim SuchKritIsbn As String = "&Such_isbn="
        Dim SuchKritVerlag As String = "&Such_verlag="
        Dim SuchKritWarengruppe As String = "&Such_wg="
        Dim SuchKritWarengruppenindex As String = "&Such_wg_index="
        Dim SuchKritReihe As String = "&Such_reihe="
        Dim SuchKritUmbreitnummer As String = "&Such_umbreitnummer="
        Dim SuchKritEinschraenkung As String = "&such_filter="
        Dim SuchKritEbookKopierschutz As String = "&Such_ebookkopierschutz="
        Dim SuchKritEbookSalesPermission As String = "&Such_salespermission="
        Dim SuchKritEbookFormat As String = "&Such_ebookformat="
        Dim SuchKritSprache As String = "&Such_sprache="
        Dim wortliste() As String
        Dim Kriterien As String = ""

        wortliste = Split(Stichwort, " UND ")


        ' A fully quoted input returns at once as one keyword parameter, with no other criteria
        ' parsed: quoted harry potter becomes &Such_Stichwort=HARRY POTTER.
        If Left(Stichwort, 1) = """" And Right(Stichwort, 1) = """" Then
            Return "&Such_Stichwort=" + Replace(Stichwort, """", "")
        End If
        For i = 0 To wortliste.Length - 1
            ' Branches are tested in order and the first marker found wins; title words go into
            ' the keyword parameter, since there is no separate title parameter.
            If wortliste(i).Contains(SuchArt.kritStichwort) Then
                SuchKritStichwort += Replace(wortliste(i), SuchArt.kritStichwort, "") + " "
            ElseIf wortliste(i).Contains(SuchArt.kritTitel) Then
                SuchKritStichwort += Replace(wortliste(i), SuchArt.kritTitel, "") + " "
            ElseIf wortliste(i).Contains(SuchArt.kritSchlagwort) Then
                SuchKritSchlagwort += Replace(wortliste(i), SuchArt.kritSchlagwort, "") + " "
            ElseIf wortliste(i).Contains(SuchArt.kritAutor) Then
                SuchKritAutor += Replace(wortliste(i), SuchArt.kritAutor, "") + " "
            ElseIf wortliste(i).Contains(SuchArt.kritISBN) Or wortliste(i).Contains(SuchArt.kritEAN) Then
                SuchKritIsbn += Replace(wortliste(i), SuchArt.kritISBN, "").Replace(SuchArt.kritEAN, "") + " "
            ElseIf wortliste(i).Contains(SuchArt.kritVerlag) Then
                SuchKritVerlag += Replace(wortliste(i), SuchArt.kritVerlag, "") + " "
            ElseIf wortliste(i).Contains(SuchArt.kritWarengruppe) Then
                SuchKritWarengruppe += Replace(wortliste(i), SuchArt.kritWarengruppe, "") + " "
            ElseIf wortliste(i).Contains(SuchArt.kritWarengruppenindex) Then
                SuchKritWarengruppenindex += Replace(wortliste(i), SuchArt.kritWarengruppenindex, "") + " "
            ElseIf wortliste(i).Contains(SuchArt.kritReihe) Then
                SuchKritReihe += Replace(wortliste(i), SuchArt.kritReihe, "") + " "
            ElseIf wortliste(i).Contains(SuchArt.kritWarengruppenindex) Then
                SuchKritWarengruppenindex += Replace(wortliste(i), SuchArt.kritWarengruppenindex, "") + " "
            ElseIf wortliste(i).Contains(SuchArt.kritEbookFormat) Then
                SuchKritEbookFormat += Replace(wortliste(i), SuchArt.kritEbookFormat, "") + " "
            ElseIf wortliste(i).Contains(SuchArt.kritEbookKopierschutz) Then
                ' The text is upper-case at this point, so "ADOBE-DRM" is rewritten to the "Adobe
                ' DRM" spelling before it is sent.
                SuchKritEbookKopierschutz += Replace(wortliste(i), SuchArt.kritEbookKopierschutz, "").Replace("ADOBE-DRM", "Adobe DRM") + " "
            ElseIf wortliste(i).Contains(SuchArt.kritEbookSalesPermission) Then
                SuchKritEbookSalesPermission += Replace(wortliste(i), SuchArt.kritEbookSalesPermission, "") + " "
            ElseIf wortliste(i).Contains(SuchArt.kritUmbreitnummer) Then
                SuchKritUmbreitnummer += Replace(wortliste(i), SuchArt.kritUmbreitnummer, "") + " "
            ElseIf wortliste(i).Contains(SuchArt.kritSprache) Then
                SuchKritSprache += UCase(Replace(wortliste(i), SuchArt.kritSprache, "")) + " "
            ElseIf wortliste(i).Contains(SuchArt.kritEinschraenkung) Then
                SuchKritEinschraenkung += Replace(wortliste(i), SuchArt.kritEinschraenkung, "") + " "
            ElseIf wortliste(i).Contains(SuchArt.kritPreis) And wortliste(i).Contains(SuchArt.trennzeichen) Then
                Dim preise() As String = Replace(wortliste(i), SuchArt.kritPreis, "").Split(SuchArt.trennzeichen)
                Kriterien += "&Such_preis_von=" + preise(0)
                Kriterien += "&Such_preis_bis=" + preise(1)
            ElseIf wortliste(i).Contains(SuchArt.kritPreis) And Not wortliste(i).Contains(SuchArt.trennzeichen) Then
                Kriterien += "&Such_preis_bis=" + Replace(wortliste(i), SuchArt.kritPreis, "")
            ElseIf wortliste(i).Contains(SuchArt.kritErscheinungsjahr) And wortliste(i).Contains(SuchArt.trennzeichen) Then
                Dim jahre() As String = Replace(wortliste(i), SuchArt.kritErscheinungsjahr, "").Split(SuchArt.trennzeichen)
                Kriterien += "&Such_jahr_von=" + jahre(0)
                Kriterien += "&Such_jahr_bis=" + jahre(1)
            ElseIf wortliste(i).Contains(SuchArt.kritErscheinungsjahr) And Not wortliste(i).Contains(SuchArt.trennzeichen) Then
                Kriterien += "&Such_jahr_bis=" + Replace(wortliste(i), SuchArt.kritErscheinungsjahr, "")
            ElseIf wortliste(i).Contains(SuchArt.kritSortierung) Then
                Kriterien += getSortierungsflag(wortliste(i))
            Else
                ' Unmarked words join the keyword parameter only when AngehangenAlsStichwort is
                ' set; otherwise they are dropped.
                If ObjectHandler.Grunddaten.Allgemein.AngehangenAlsStichwort Then
                    SuchKritStichwort += Replace(wortliste(i), SuchArt.kritStichwort, "") + " "
                End If
            End If

        Next
        ' Accumulators are appended in this fixed order regardless of word order in the input, so
        ' the keyword parameter comes after the series and number parameters and before the
        ' filter, e-book and language ones.
        If Not SuchKritSchlagwort = "&Such_schlagwort=" Then
            Kriterien += Trim(SuchKritSchlagwort)

        End If
        If Not SuchKritAutor = "&Such_autor=" Then
            Kriterien += Trim(SuchKritAutor)

        End If
        If Not SuchKritIsbn = "&Such_isbn=" Then
            Kriterien += Trim(SuchKritIsbn)

        End If
        If Not SuchKritVerlag = "&Such_verlag=" Then
            Kriterien += Trim(SuchKritVerlag)

        End If
        If Not SuchKritWarengruppe = "&Such_wg=" Then
            Kriterien += Trim(SuchKritWarengruppe)

        End If
        If Not SuchKritWarengruppenindex = "&Such_wg_index=" Then
            Kriterien += Trim(SuchKritWarengruppenindex)

        End If
        If Not SuchKritReihe = "&Such_reihe=" Then
            Kriterien += Trim(SuchKritReihe)

        End If
        If Not SuchKritUmbreitnummer = "&Such_umbreitnummer=" Then
            Kriterien += Trim(SuchKritUmbreitnummer)

        End If
        If Not SuchKritStichwort = "&Such_stichwort=" Then
            Kriterien += Trim(SuchKritStichwort)

        End If
        If Not SuchKritEinschraenkung = "&such_filter=" Then
            Kriterien += Trim(SuchKritEinschraenkung)

        End If
        If Not SuchKritEbookFormat = "&Such_ebookformat=" Then
            Kriterien += Trim(SuchKritEbookFormat)

        End If
        If Not SuchKritEbookKopierschutz = "&Such_ebookkopierschutz=" Then
            Kriterien += Trim(SuchKritEbookKopierschutz)

        End If

        If Not SuchKritEbookSalesPermission = "&Such_salespermission=" Then
            Kriterien += Trim(SuchKritEbookSalesPermission)

        End If
        If Not SuchKritSprache = "&Such_sprache=" Then
            Kriterien += Trim(SuchKritSprache)

        End If

        Return Kriterien

    End Function
    ''' <summary>
    ''' Each check overwrites the one before, so the last matching name wins. A word containing both
    ''' AUTOR and TITEL gives 5, and a word with none of the names gives "&amp;Sortierung=0", the
    ''' same as OHNE.
    ''' </summary>
    Private Function getSortierungsflag(sort As String) As String
        Dim curKrit As Integer = 0

        If sort.Contains("OHNE") Then
            curKrit = 0
        End If
        If sort.Contains("LIEFERBARKEIT") Then
            curKrit = 1
        End If
        If sort.Contains("AUTOR") Then
            curKrit = 2
        End If
        If sort.Contains("PREIS") Then
            curKrit = 3
        End If
        If sort.Contains("VERLAG") Then
            curKrit = 4
        End If
        If sort.Contains("TITEL") Then
            curKrit = 5
        End If
        If sort.Contains("RANKING") Then
            curKrit = 6
        End If
        Return "&Sortierung=" + curKrit.ToString
    End Function
End Class
