' Turns a keyword-search string of marked criteria joined by " UND " into a query string of coded
' groups such as (AU=...) and (TI=...) joined by " und ", and can also set sort field and
' direction. getSuchKrit stores the search object in objVLB, uppercases the keyword and hands it
' to checkStichwort. checkStichwort gathers each criterion into its own accumulator, using
' insertCriteria to merge repeats of one code into a single group. It then joins the accumulators
' in a fixed order. checkStichwort reads objVLB, so it depends on getSuchKrit having set it first.
Option Explicit On
Option Strict On

Public Class clsVLBKrit

    ''' <summary>
    ''' Set by getSuchKrit on every call and read by checkStichwort for the full-text value.
    ''' </summary>
    Private objVLB As clsVLBAPI

    ''' <summary>
    ''' Returns "" for an empty keyword and then leaves sort and direction as the caller passed
    ''' them. Uppercasing the keyword first lets the " UND " split and the sort words below match
    ''' input typed in any case.
    ''' </summary>
    Function getSuchKrit(ByRef suchenin As Object, ByRef sort As String, ByRef direction As String, ByVal withWildcard As Boolean) As String

        Dim Suchkrit As String = ""

        ' CType throws when the argument is not a clsVLBAPI, and the caller gets that exception.
        objVLB = CType(suchenin, clsVLBAPI)
        If objVLB.SucheStichwort <> "" Then
            ' With the wildcard on, "*" is appended to keyword, publisher and title values only,
            ' e.g. ROSE becomes ST=ROSE*.
            If withWildcard Then
                Suchkrit = checkStichwort(UCase(objVLB.SucheStichwort), sort, direction, "*")
            Else
                Suchkrit = checkStichwort(UCase(objVLB.SucheStichwort), sort, direction, "")
            End If


            Return Suchkrit
        End If

        Return Suchkrit

    End Function
    ''' <summary>
    ''' Returns the finished query string. It writes sort and direction back through ByRef only when
    ''' a sort or direction criterion is present, so the caller's defaults survive otherwise.
    ''' </summary>
    Private Function checkStichwort(ByVal Stichwort As String, ByRef sort As String, ByRef direction As String, ByVal wildcard As String) As String
        Dim Gefunden As Boolean = False

        Dim SplitCrit() As String

        Dim Suchkrit As String = ""
        Dim Stichwort_bearbeitet As String = ""
        Dim teilkrit As String

        Dim kritAutor As String = ""
        Dim kritTitel As String = ""
        Dim SplitUSK() As String
        Dim Stopp As Integer
        Dim kritErJah As String = ""
        Dim kritPreis As String = ""
        Dim kritISBN As String = ""
        Dim kritVerlag As String = ""
        Dim kritSprache As String = ""
        Dim kritSchlagwort As String = ""
        Dim kritProduktform As String = ""

        Dim kritReihe As String = ""
        Dim KritAenderungsdatum As String = ""
        Dim kritWarengruppe As String = ""
        Dim KritZugangsdatum As String = ""


        ' The full-text field on the shared object loses every quote and "#" when it is wrapped in
        ' quotes. This side effect happens even when the keyword itself is not quoted.
        If Microsoft.VisualBasic.Left(objVLB.SucheVolltext, 1) = Chr(34) And Microsoft.VisualBasic.Right(objVLB.SucheVolltext, 1) = Chr(34) Then
            objVLB.SucheVolltext = Replace(objVLB.SucheVolltext.Replace("#", ""), Chr(34), "")
        End If

        ' A keyword wrapped in double quotes skips all criterion parsing and comes back with every
        ' quote and "#" removed. Sort and direction are left unchanged in that case.
        If Microsoft.VisualBasic.Left(Stichwort, 1) = Chr(34) And Microsoft.VisualBasic.Right(Stichwort, 1) = Chr(34) Then
            Return Replace(Stichwort, Chr(34), "").Replace("#", "")
        End If


        ' Jetzt die Kriterien zusammenstellen
        SplitCrit = Split(Stichwort, " UND ")
        ' Each part is tested against the markers in the order of this ElseIf chain, so the first
        ' marker found decides its handling. An exception in one part, such as a range with no "^"
        ' making SplitUSK(1) fail, drops only that part.
        For Stopp = 0 To SplitCrit.Length - 1
            Try

                If SplitCrit(Stopp).Contains(SuchArt.kritStichwort) Then
                    ' A "#" right after the keyword marker makes the value a SW= criterion with no
                    ' wildcard. Without it, the value becomes ST= with the wildcard.
                    If Left(SplitCrit(Stopp).Replace(SuchArt.kritStichwort, ""), 1) = "#" Then
                        Stichwort_bearbeitet = insertCriteria("SW=", Replace(SplitCrit(Stopp).Replace("#", ""), SuchArt.kritStichwort, ""), Stichwort_bearbeitet)
                    Else
                        Stichwort_bearbeitet = insertCriteria("ST=", Replace(SplitCrit(Stopp), SuchArt.kritStichwort, "") + wildcard, Stichwort_bearbeitet)
                    End If
                ElseIf SplitCrit(Stopp).Contains(SuchArt.kritAutor) Then

                    ' Author values are gathered with spaces and wrapped only once at the end.
                    ' Parts X and Y give (AU=X Y), not two groups.
                    If kritAutor = "" Then
                        kritAutor = kritAutor & Replace(SplitCrit(Stopp), SuchArt.kritAutor, "")
                    Else
                        kritAutor = kritAutor & " " & Replace(SplitCrit(Stopp), SuchArt.kritAutor, "")
                    End If
                ElseIf SplitCrit(Stopp).Contains(SuchArt.kritISBN) Or SplitCrit(Stopp).Contains(SuchArt.kritEAN) Then
                    ' Both the ISBN and the EAN marker are stripped, so either form lands in the
                    ' same IS= group.
                    kritISBN = insertCriteria("IS=", Replace(SplitCrit(Stopp), SuchArt.kritISBN, "").Replace(SuchArt.kritEAN, ""), kritISBN)
                ElseIf SplitCrit(Stopp).Contains(SuchArt.kritVerlag) Then
                    kritVerlag = insertCriteria("VL=", Replace(SplitCrit(Stopp), SuchArt.kritVerlag, "") + wildcard, kritVerlag)

                ElseIf SplitCrit(Stopp).Contains(SuchArt.kritWarengruppe) Then
                    kritWarengruppe = insertCriteria("WG=", Replace(SplitCrit(Stopp), SuchArt.kritWarengruppe, ""), kritWarengruppe)
                ElseIf SplitCrit(Stopp).Contains(SuchArt.kritReihe) Then
                    kritReihe = insertCriteria("RH=", Replace(SplitCrit(Stopp), SuchArt.kritReihe, ""), kritReihe)
                ElseIf SplitCrit(Stopp).Contains(SuchArt.kritSchlagwort) Then
                    kritSchlagwort = insertCriteria("SW=", Replace(SplitCrit(Stopp), SuchArt.kritSchlagwort, ""), kritSchlagwort)
                ElseIf SplitCrit(Stopp).Contains(SuchArt.kritTitel) Then
                    kritTitel = insertCriteria("TI=", Replace(SplitCrit(Stopp), SuchArt.kritTitel, "") + wildcard, kritTitel)
                ElseIf SplitCrit(Stopp).Contains(SuchArt.kritSprache) Then
                    ' The value is lowercased again because getSuchKrit uppercased the whole
                    ' keyword.
                    kritSprache = insertCriteria("SP=", LCase(Replace(SplitCrit(Stopp), SuchArt.kritSprache, "")), kritSprache)
                ElseIf SplitCrit(Stopp).Contains(SuchArt.kritPreis) And SplitCrit(Stopp).Contains(SuchArt.trennzeichen) Then
                    teilkrit = Replace(SplitCrit(Stopp), SuchArt.kritPreis, "")
                    SplitUSK = teilkrit.Split(Chr(94))
                    kritPreis = kritPreis & "(" & SuchArt.kritPreis & SplitUSK(0) & Chr(94) & SplitUSK(1) & ")"
                    SplitUSK = Nothing
                ElseIf SplitCrit(Stopp).Contains(SuchArt.kritPreis) And Not SplitCrit(Stopp).Contains(SuchArt.trennzeichen) Then
                    ' A single price keeps the same marker prefix, e.g. (marker 20) with the value
                    ' placed straight after the marker.
                    kritPreis = kritPreis & "(" & SuchArt.kritPreis & Replace(SplitCrit(Stopp), SuchArt.kritPreis, "") & ")"
                ElseIf SplitCrit(Stopp).Contains(SuchArt.kritErscheinungsjahr) And SplitCrit(Stopp).Contains(SuchArt.trennzeichen) Then
                    ' Year, change-date and access-date ranges follow the price pattern but use
                    ' the fixed codes EJ=, AD= and ZD=.
                    teilkrit = Replace(SplitCrit(Stopp), SuchArt.kritErscheinungsjahr, "")
                    SplitUSK = teilkrit.Split(Chr(94))
                    kritErJah = kritErJah & "(EJ=" & SplitUSK(0) & Chr(94) & SplitUSK(1) & ")"
                    SplitUSK = Nothing
                ElseIf SplitCrit(Stopp).Contains(SuchArt.kritErscheinungsjahr) And Not SplitCrit(Stopp).Contains(SuchArt.trennzeichen) Then
                    kritErJah = kritErJah & "(EJ=" & Replace(SplitCrit(Stopp), SuchArt.kritErscheinungsjahr, "") & ")"
                ElseIf SplitCrit(Stopp).Contains(SuchArt.kritAenderungsdatumVonBis) And SplitCrit(Stopp).Contains(SuchArt.trennzeichen) Then
                    teilkrit = Replace(SplitCrit(Stopp), SuchArt.kritAenderungsdatumVonBis, "")
                    SplitUSK = teilkrit.Split(Chr(94))
                    KritAenderungsdatum = KritAenderungsdatum & "(AD=" & SplitUSK(0) & Chr(94) & SplitUSK(1) & ")"
                    SplitUSK = Nothing
                ElseIf SplitCrit(Stopp).Contains(SuchArt.kritAenderungsdatumVonBis) And Not SplitCrit(Stopp).Contains(SuchArt.trennzeichen) Then
                    KritAenderungsdatum = KritAenderungsdatum & "(AD=" & Replace(SplitCrit(Stopp), SuchArt.kritAenderungsdatumVonBis, "") & ")"
                ElseIf SplitCrit(Stopp).Contains(SuchArt.KritZugangsdatumVonBis) And SplitCrit(Stopp).Contains(SuchArt.trennzeichen) Then
                    teilkrit = Replace(SplitCrit(Stopp), SuchArt.KritZugangsdatumVonBis, "")
                    SplitUSK = teilkrit.Split(Chr(94))
                    KritZugangsdatum = KritZugangsdatum & "(ZD=" & SplitUSK(0) & Chr(94) & SplitUSK(1) & ")"
                    SplitUSK = Nothing
                ElseIf SplitCrit(Stopp).Contains(SuchArt.KritZugangsdatumVonBis) And Not SplitCrit(Stopp).Contains(SuchArt.trennzeichen) Then
                    KritZugangsdatum = KritZugangsdatum & "(ZD=" & Replace(SplitCrit(Stopp), SuchArt.KritZugangsdatumVonBis, "") & ")"
                ElseIf SplitCrit(Stopp).Contains(SuchArt.kritProduktform) Then
                    kritProduktform = insertCriteria("PF=", Replace(SplitCrit(Stopp), SuchArt.kritProduktform, ""), kritProduktform)
                ElseIf SplitCrit(Stopp).Contains(SuchArt.kritSortierung) Then
                    ' The search runs on the whole part, marker included, and the first word that
                    ' matches wins. If no word matches, sort keeps its previous value.
                    If SplitCrit(Stopp).Contains("PREIS") Then
                        sort = "price"
                    ElseIf SplitCrit(Stopp).Contains("VERLAG") Then
                        sort = "publisher"
                    ElseIf SplitCrit(Stopp).Contains("ERSCHEINUNGSDATUM") Then
                        sort = "publicatationDate"
                    ElseIf SplitCrit(Stopp).Contains("TITEL") Then
                        sort = "titleAndSubtitle"
                    ElseIf SplitCrit(Stopp).Contains("ISBN") Then
                        sort = "identifier"
                    ElseIf SplitCrit(Stopp).Contains("AUTOR") Then
                        sort = "author"
                    ElseIf SplitCrit(Stopp).Contains("PRODUKTTYP") Then
                        sort = "productType"
                    ElseIf SplitCrit(Stopp).Contains("HIERARCHIE") Then
                        sort = "collectionAndHierarchy"

                    End If
                ElseIf SplitCrit(Stopp).Contains(SuchArt.kritSortierRichtung) Then
                    ' "AUF" is tested before "AB".
                    If SplitCrit(Stopp).Contains("AUF") Then
                        direction = "asc"
                    ElseIf SplitCrit(Stopp).Contains("AB") Then
                        direction = "desc"
                    End If
                Else
                    ' Parts with no known marker are kept only when this setting is on, as ST=
                    ' values with the wildcard. Otherwise they are dropped without notice.
                    If ObjectHandler.Grunddaten.Allgemein.AngehangenAlsStichwort Then
                        Stichwort_bearbeitet = insertCriteria("ST=", Replace(SplitCrit(Stopp), SuchArt.kritStichwort, "") + wildcard, Stichwort_bearbeitet)
                    End If
                End If
            Catch ex As Exception
            End Try
        Next

        ' Groups are joined in this fixed order whatever order the input had. Each one is prefixed
        ' with " und ", and the prefix on the first group is stripped below.
        If kritAutor <> "" Then
            Suchkrit = Suchkrit & " und (AU=" & kritAutor & ")"
        End If
        If Stichwort_bearbeitet <> "" Then
            Suchkrit = Suchkrit & " und " & Stichwort_bearbeitet
        End If
        If kritTitel <> "" Then
            Suchkrit = Suchkrit & " und " & kritTitel
        End If
        If kritReihe <> "" Then
            Suchkrit = Suchkrit & " und " & kritReihe
        End If
        If kritVerlag <> "" Then
            Suchkrit = Suchkrit & " und " & kritVerlag
        End If
        If kritISBN <> "" Then
            Suchkrit = Suchkrit & " und " & kritISBN
        End If
        If kritPreis <> "" Then
            Suchkrit = Suchkrit & " und " & kritPreis
        End If
        If kritErJah <> "" Then
            Suchkrit = Suchkrit & " und " & kritErJah
        End If
        If kritWarengruppe <> "" Then
            Suchkrit = Suchkrit & " und " & kritWarengruppe
        End If
        If kritSprache <> "" Then
            Suchkrit = Suchkrit & " und " & kritSprache
        End If
        If kritSchlagwort <> "" Then
            Suchkrit = Suchkrit & " und " & kritSchlagwort
        End If
        If KritAenderungsdatum <> "" Then
            Suchkrit = Suchkrit & " und " & KritAenderungsdatum
        End If
        If KritZugangsdatum <> "" Then
            Suchkrit = Suchkrit & " und " & KritZugangsdatum
        End If
        If kritProduktform <> "" Then
            Suchkrit = Suchkrit & " und " & kritProduktform
        End If
        ' Mid is 1-based, so starting at 6 drops exactly the five characters of the leading " und
        ' ".
        If Microsoft.VisualBasic.Left(Suchkrit, 5) = " und " Then
            Suchkrit = Mid(Suchkrit, 6)
        End If

        ' Every comma in every value becomes a period, e.g. (marker 9,99) turns into (marker
        ' 9.99).
        Return Replace(Suchkrit, ",", ".")

    End Function

    ''' <summary>
    ''' Merges a value into the group for KritName. It finds the first occurrence of the code and
    ''' inserts the new value plus " und " plus the code right after it. Example: "(TI=FOO)" with
    ''' TI= and BAR gives InStr 2 + 3 - 1 = 4, so the result is "(TI=BAR und TI=FOO)". When the code
    ''' is absent, the value is appended as a new "(code value)" group.
    ''' </summary>
    Private Function insertCriteria(ByVal KritName As String, ByVal kritToInsert As String, ByVal kritGesamt As String) As String
        Dim Newposfirstand As Integer

        If kritGesamt.Contains(KritName) Then
            Newposfirstand = InStr(kritGesamt, KritName) + Len(KritName) - 1
            kritGesamt = kritGesamt.Insert(Newposfirstand, kritToInsert & " und " & KritName)
        Else
            If kritToInsert.Contains("*") Then
                kritGesamt = kritGesamt & "(" & KritName & kritToInsert & ")"
            Else
                kritGesamt = kritGesamt & "(" & KritName & kritToInsert & ")"
            End If

        End If
        Return kritGesamt
    End Function


End Class
