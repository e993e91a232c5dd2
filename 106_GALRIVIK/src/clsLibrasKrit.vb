' Turns a free-text search keyword into one SQL SELECT statement on the Artikel table. getSuchKrit
' cleans and uppercases the caller's keyword, and checkStichwort does the parsing. It splits the
' keyword into segments joined by " UND " and maps each segment to a WHERE condition or an ORDER
' BY part, then assembles the final statement. Artikel_EAN is joined only when an ISBN or EAN
' criterion appears. Criterion markers and separators come from SuchArt.
Option Strict Off
Imports WebKomponenten.WebKomponenten
Imports System.Linq

Public Class clsLibrasKrit

    ''' <summary>
    ''' Returns the built SQL statement, or an empty string when the search object carries no
    ''' keyword. The argument must be convertible to clsLibrasAPI, otherwise the CType conversion
    ''' throws.
    ''' </summary>
    Public Function getSuchKrit(ByVal suchenin As Object, Optional ByVal nurStichwort As Boolean = False) As String
        Dim SuchKrit = ""

        Dim suchdaten As clsLibrasAPI = CType(suchenin, clsLibrasAPI)

        If suchdaten.SucheStichwort <> "" Then
            ' The cleaned keyword is written back to the passed object, so the caller afterwards
            ' sees it without "#" characters.
            suchdaten.SucheStichwort = suchdaten.SucheStichwort.Replace("#", "")
            ' Uppercasing happens before parsing, so the " UND " separator and the direction words
            ' AUF and AB are matched against uppercase text.
            SuchKrit = checkStichwort(UCase(suchdaten.SucheStichwort))
            Return SuchKrit
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Builds the statement in three pieces: WHERE conditions that each end in " AND ", an ORDER BY
    ''' suffix, and a SELECT prefix chosen after the loop according to blnISBN_EAN_tabelle.
    ''' </summary>
    Private Function checkStichwort(ByVal Stichwort As String) As String
        Dim blnISBN_EAN_tabelle As Boolean = False

        'Die Suche Stichwort kann aus folgenden Inhalten bestehen:

        'Schlüsselwort + Wildcard achtsein! 
        Stichwort = Stichwort.Replace("'", "''")
        ' Single quotes were doubled just before, so a value like O'NEIL becomes O''NEIL inside
        ' the literals. Here each * becomes the SQL wildcard % and the text is split on " UND ",
        ' e.g. "A UND B*" gives the two segments "A" and "B%".
        Dim Suchkriterium() As String = Split(Stichwort.Replace("*", "%"), " UND ")

        Dim SelectSQL As String = "SELECT * FROM Artikel"
        Dim innerjoin As String = " INNER JOIN Artikel_EAN ON Artikel.Artikelident = Artikel_EAN.Artikelident "
        Dim where As String = " WHERE "
        Dim ORDERBY As String = ""

        Dim blnMehrfach_ISBN_EAN As Boolean = False
        Dim conv As New clsConvert

        ' Each segment yields at most one filter, because the criterion checks form one ElseIf
        ' chain and the first marker found wins. Sorting is tested in a separate If, so the same
        ' segment can add both a filter and an ORDER BY part.
        For i As Integer = 0 To Suchkriterium.Length - 1
            Try
                'Stichwort
                If Suchkriterium(i).Contains(SuchArt.kritStichwort) Then
                    where += Replace("(Matchcode LIKE '%" & Replace(Suchkriterium(i), SuchArt.kritStichwort, "") & "%' OR ISBN LIKE '%" & Replace(Suchkriterium(i), SuchArt.kritStichwort, "") & "%') AND ", SuchArt.kritPhoneticTrennzeichen, "_")
                ElseIf Suchkriterium(i).Contains(SuchArt.kritAutor) Then
                    where += Replace("Autor LIKE '%" & Replace(Suchkriterium(i), SuchArt.kritAutor, "") & "%' AND ", SuchArt.kritPhoneticTrennzeichen, "_")
                ElseIf Suchkriterium(i).Contains(SuchArt.kritISBN) Or Suchkriterium(i).Contains(SuchArt.kritEAN) Then
                    ' Remembered so that the INNER JOIN with Artikel_EAN is put in front of the
                    ' conditions after the loop.
                    blnISBN_EAN_tabelle = True
                    'Bei Libras/obs kann nach EAN und auch nach ISBN gesucht werden.
                    where += Replace("Artikel.ISBN LIKE '%" & Replace(Suchkriterium(i), SuchArt.kritISBN, "").Replace(SuchArt.kritEAN, "") & "%' ", SuchArt.kritPhoneticTrennzeichen, "_")
                    where += " OR Artikel_EAN.EAN = '" & Replace(Suchkriterium(i), SuchArt.kritISBN, "").Replace(SuchArt.kritEAN, "") & "' AND "
                ElseIf Suchkriterium(i).Contains(SuchArt.kritVerlag) Then
                    where += Replace("Verlag LIKE '%" & Replace(Suchkriterium(i), SuchArt.kritVerlag, "") & "%' AND ", SuchArt.kritPhoneticTrennzeichen, "_")
                ElseIf Suchkriterium(i).Contains(SuchArt.kritWarengruppe) Then
                    where += Replace("Warengruppe LIKE '" & Replace(Suchkriterium(i), SuchArt.kritWarengruppe, "") & "' AND ", SuchArt.kritPhoneticTrennzeichen, "_")
                ElseIf Suchkriterium(i).Contains(SuchArt.kritReihe) Then
                    where += Replace("Reihe LIKE '%" & Replace(Suchkriterium(i), SuchArt.kritReihe, "") & "%' AND ", SuchArt.kritPhoneticTrennzeichen, "_")
                ElseIf Suchkriterium(i).Contains(SuchArt.kritTitel) Then
                    where += Replace("Bezeichnung LIKE '%" & Replace(Suchkriterium(i), SuchArt.kritTitel, "") & "%' AND ", SuchArt.kritPhoneticTrennzeichen, "_")

                ElseIf Suchkriterium(i).Contains(SuchArt.kritUntertitel) Then
                    where += Replace("Untertitel LIKE '%" & Replace(Suchkriterium(i), SuchArt.kritUntertitel, "") & "%' AND ", SuchArt.kritPhoneticTrennzeichen, "_")

                ElseIf Suchkriterium(i).Contains(SuchArt.kritPreis) And Suchkriterium(i).Contains(SuchArt.trennzeichen) Then 'nach Preis suchen von-bis
                    ' A range is split at the caret, e.g. "10^20" gives "VK > 10 AND VK < 20 AND
                    ' ". Both bounds are exclusive, and the condition is dropped when either side
                    ' is not numeric.
                    Dim Preisstring = Replace(Suchkriterium(i), SuchArt.kritPreis, "")
                    Dim PreisArray() As String = Preisstring.Split(New Char() {CChar("^")})
                    If IsNumeric(PreisArray(0)) AndAlso IsNumeric(PreisArray(1)) Then
                        where += "VK > " & PreisArray(0) & " AND VK < " & PreisArray(1) & " AND "
                    End If
                    PreisArray = Nothing
                ElseIf Suchkriterium(i).Contains(SuchArt.kritPreis) And Not Suchkriterium(i).Contains(SuchArt.trennzeichen) Then
                    ' Without a separator the value is only an upper bound, e.g. "15" gives "VK <
                    ' 15 AND ".
                    Dim Preis As String = Replace(Suchkriterium(i), SuchArt.kritPreis, "")
                    If IsNumeric(Preis) Then
                        where += "VK < " & Preis & " AND "
                    End If

                ElseIf Suchkriterium(i).Contains(SuchArt.kritAenderungsdatumVonBis) And Suchkriterium(i).Contains(SuchArt.trennzeichen) Then
                    ' Split the same way as prices; each date goes through
                    ' clsConvert.toDatumForSQL and its result is inserted as returned.
                    Dim Datumstring = Replace(Suchkriterium(i), SuchArt.kritAenderungsdatumVonBis, "")
                    Dim DatumArray() As String = Datumstring.Split(New Char() {CChar("^")})
                    where += "LastUpdate >  " & conv.toDatumForSQL(DatumArray(0), False) & " AND LastUpdate < " & conv.toDatumForSQL(DatumArray(1), False) & " AND "
                    DatumArray = Nothing
                ElseIf Suchkriterium(i).Contains(SuchArt.kritAenderungsdatumVonBis) And Not Suchkriterium(i).Contains(SuchArt.trennzeichen) Then
                    where += "LastUpdate < " & conv.toDatumForSQL(Replace(Suchkriterium(i), SuchArt.kritAenderungsdatumVonBis, ""), False) & " AND "
                End If

                ' Each sort segment appends to ORDERBY, and a direction segment appends ASC or
                ' DESC after the column added earlier.
                If Suchkriterium(i).Contains(SuchArt.kritSortierung) Then
                    If Suchkriterium(i).Contains("Preis") Then
                        ORDERBY += "ORDER BY VK "

                    ElseIf Suchkriterium(i).Contains("Verlag") Then
                        ORDERBY += "ORDER BY Verlag "

                    ElseIf Suchkriterium(i).Contains("Titel") Then
                        ORDERBY += "ORDER BY Bezeichnung "

                    ElseIf Suchkriterium(i).Contains("ISBN") Then
                        ORDERBY += "ORDER BY ISBN"
                    ElseIf Suchkriterium(i).Contains("Autor") Then
                        ORDERBY += "ORDER BY Autor "
                    End If

                ElseIf Suchkriterium(i).Contains(SuchArt.kritSortierRichtung) Then
                    If Suchkriterium(i).Contains("AUF") Then
                        ORDERBY += "ASC"
                    ElseIf Suchkriterium(i).Contains("AB") Then
                        ORDERBY += "DESC"
                    End If
                End If

            Catch ex As Exception
                where = "SELECT * FROM Artikel WHERE ISBN = 'ABCDEFGHIJKLMN'" 'Um leer Into Grid Fehler zu vermeiden
            End Try
        Next

        If blnISBN_EAN_tabelle = True Then
            where = SelectSQL + innerjoin + where
        Else
            where = SelectSQL + where
        End If

        'wer aus irgendinem grund eine Suche mit diesen Suchkriterium ausführt - entfernen
        If Microsoft.VisualBasic.Right(where, 5) = " AND " Then
            ' Strips the " AND " left by the last condition, e.g. "... WHERE Autor LIKE '%X%' AND
            ' " then ends at the closing quote.
            where = where.Remove(Len(where) - 5, 5)
        End If
        where += ORDERBY + ";"

        ' Collapses doubled wildcards, which arise when a value already starts or ends with *,
        ' e.g. the value *ABC produces LIKE '%%ABC%', which is returned as '%ABC%'.
        Return where.Replace("%%", "%")
    End Function

End Class
