' Turns the keyword string of a clsKNVAPI search object into web-service query parts, and reads
' the sort field and sort direction from the same string. getSuchKrit stores the object in objKNV
' and resets col. checkStichwort then splits the keyword on " UND ", chooses a search field for
' each part and calls addSuchKrit, which merges or appends SimpleTermType entries in col.
' createFinalKrit wraps those entries in QueryPartType in the order they were added. Restriction
' words go into the einschraenkung array, which is then copied back onto the search object.
Imports System.Text.RegularExpressions

Public Class clsKNVKrit
    ''' <summary>
    ''' Working list of SimpleTermType entries filled by addSuchKrit and read by createFinalKrit;
    ''' getSuchKrit replaces it on each call, and so does the full-text block in checkStichwort.
    ''' </summary>
    Private col As Collection
    Private objStrings As New clsString
    ''' <summary>
    ''' Declared with upper bound -1, so it starts as an empty array that addEinschraenkung grows
    ''' one slot at a time.
    ''' </summary>
    Private einschraenkung(-1) As String
    ''' <summary>
    ''' Set by getSuchKrit; checkStichwort reads the full-text and keyword properties through it, so
    ''' it must be set before checkStichwort runs.
    ''' </summary>
    Private objKNV As clsKNVAPI

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Get all Search criteria from the search object and returns the criteria as an array
    ''' </summary>
    ''' <param name="suchenin">reference to the object where the search criteria can be found</param>
    Public Function getSuchKrit(ByRef suchenin As Object, Optional ByVal nurStichwort As Boolean = False) As KNVWebserviceV2.QueryPartType()
        Dim wo As String = ""
        ' CType throws if the passed object is not a clsKNVAPI.
        objKNV = CType(suchenin, clsKNVAPI)

        col = New Collection
        ' With an empty keyword col stays empty, and createFinalKrit returns a zero-length array.
        If objKNV.SucheStichwort <> "" Then
            'stichwortsuche
            checkStichwort(UCase(objKNV.SucheStichwort))
            ' Hands the restriction codes collected during parsing back to the search object
            ' before the query parts are built.
            objKNV.Einschraenkungen = einschraenkung
            Return createFinalKrit()
        Else
            Return createFinalKrit()
        End If
    End Function

    Private Sub checkStichwort(ByVal Stichwort As String)
        Dim verfeinerungKlappen As Boolean = False
        Dim krit() As String = Regex.Split(Stichwort, " UND ")
        Dim oniXCommand As String = ""

        ' Full-text handling runs only when SucheVolltext both starts and ends with a double
        ' quote; its result is built separately from the keyword criteria.
        If (Left(objKNV.SucheVolltext, 1) = Chr(34) And Right(objKNV.SucheVolltext, 1) = Chr(34)) Then

            ' Quotes are removed and the text split on single spaces, so repeated spaces yield
            ' empty pieces, which are skipped below.
            Dim Satzteile() As String = Split(objKNV.SucheVolltext.Replace(Chr(34), ""), " ")
            objKNV.SucheVolltext = ""
            For i As Integer = 0 To Satzteile.Count - 1
                If Satzteile(i) = "" Then
                Else
                    ' A piece containing "=" keeps only the text after its first "=", e.g. "a=x"
                    ' becomes "x"; so "\"a=x  y\"" ends up as "\"x y\"".
                    If Satzteile(i).Contains("=") Then
                        Satzteile(i) = Mid(Satzteile(i), InStr(Satzteile(i), "=") + 1)
                    End If
                    objKNV.SucheVolltext = objKNV.SucheVolltext & Satzteile(i) & " "
                End If
            Next
            objKNV.SucheVolltext = """" & Trim(objKNV.SucheVolltext) & """"
            ' The stored full text keeps its quotes, but the term is added without quotes and
            ' without "#" as a general search.
            addSuchKrit(Replace(objKNV.SucheVolltext.Replace("#", ""), Chr(34), ""), "AllgemeineSuche", "", "RechtsUngenau")
            ' Builds the full-text query parts from col, then replaces col so that this term does
            ' not end up among the keyword criteria.
            objKNV.SuchTermFeldVolltext = createFinalKrit()
            col = New Collection
        End If

        ' A keyword wrapped entirely in quotes becomes one general-search term, and no part is
        ' checked for criteria.
        If Left(Stichwort, 1) = Chr(34) And Right(Stichwort, 1) = Chr(34) Then
            addSuchKrit(Replace(Stichwort.Replace("#", ""), Chr(34), ""), "AllgemeineSuche", "", "RechtsUngenau")
            Exit Sub
        End If

        ' Each part runs through an ElseIf chain using Contains; the first branch that matches
        ' wins, so the order of the tests decides which field a part goes to.
        For i As Integer = 0 To krit.Length - 1
            If krit(i).Contains(SuchArt.kritStichwort) Then
                ' A "?" in the part selects phonetic search; the question marks are removed, along
                ' with the first three characters.
                If krit(i).Contains("?") Then
                    addSuchKrit(Replace(Mid(krit(i), 4), "?", ""), "StichwortPhonetisch", "", "RechtsUngenau")
                Else
                    ' A "#" directly after the keyword marker sends the part to the Schlagwort
                    ' field instead, with every "#" removed.
                    If Left(krit(i).Replace(SuchArt.kritStichwort, ""), 1) = "#" Then
                        addSuchKrit(Replace(krit(i).Replace("#", ""), SuchArt.kritStichwort, ""), "Schlagwort", "", "RechtsUngenau")
                    Else

                        If Grunddaten.KNVZugang.UseGeneralSearch Then
                            addSuchKrit(Mid(krit(i), 4), "AllgemeineSuche", "", "RechtsUngenau")
                        Else
                            addSuchKrit(Mid(krit(i), 4), "Stichwort", "", "RechtsUngenau")
                        End If
                    End If
                End If
            ElseIf krit(i).Contains(SuchArt.kritAutor) Then
                If krit(i).Contains("?") Then
                    addSuchKrit(Replace(Mid(krit(i), 4), "?", ""), "AutorPhonetisch", "", "RechtsUngenau")
                Else
                    addSuchKrit(Mid(krit(i), 4), "Autor", "", "RechtsUngenau")
                End If
            ElseIf krit(i).Contains(SuchArt.kritAllgemeineSuche) Then
                addSuchKrit(Replace(krit(i), SuchArt.kritAllgemeineSuche, ""), "AllgemeineSuche", "", "RechtsUngenau")
            ElseIf krit(i).Contains(SuchArt.kritSchlagwort) Then
                addSuchKrit(Replace(krit(i), SuchArt.kritSchlagwort, ""), "Schlagwort", "", "RechtsUngenau")
            ElseIf krit(i).Contains(SuchArt.kritISBN) Then
                addSuchKrit(Mid(krit(i), 4), "ISBN", "", "RechtsUngenau")
            ElseIf krit(i).Contains(SuchArt.kritEAN) Then
                addSuchKrit(Mid(krit(i), 4), "EAN", "", "RechtsUngenau")
            ElseIf krit(i).Contains(SuchArt.kritKNVNr) Then
                ' Drops the first four characters instead of three and searches with "Genau"
                ' precision.
                addSuchKrit(Mid(krit(i), 5), "Titelnr", "", "Genau")
            ElseIf krit(i).Contains(SuchArt.kritTitel) Then
                addSuchKrit(Mid(krit(i), 4), "Titel", "", "RechtsUngenau")
            ElseIf krit(i).Contains(SuchArt.kritVerlag) Then
                addSuchKrit(Mid(krit(i), 4), "Verlag", "", "RechtsUngenau")
            ElseIf krit(i).Contains(SuchArt.kritReihe) Then
                addSuchKrit(Mid(krit(i), 4), "Reihe", "", "RechtsUngenau")
            ElseIf krit(i).Contains(SuchArt.kritReihenTitel) Then
                addSuchKrit(Mid(krit(i), 4), "Reihentitel", "", "Genau")
            ElseIf krit(i).Contains(SuchArt.kritTitelArt) Then
                addSuchKrit(Mid(krit(i), 4), "Titelart", "", "RechtsUngenau")
            ElseIf krit(i).Contains(SuchArt.kritTitelkategorisierung) Then
                Dim tempString As String = Mid(krit(i), 4)
                addSuchKrit(Mid(krit(i), 4), "Titelkategorisierung", "", "Genau")
            ElseIf krit(i).Contains(SuchArt.kritBand) Then
                Dim s() As String
                ' For a part containing "-", the text before the first dash is the order number
                ' and the text after it is the second value; any further dash-separated pieces are
                ' ignored.
                If krit(i).Contains("-") Then
                    s = Split(Replace(krit(i), SuchArt.kritBand, ""), "-")
                    addSuchKrit(Trim(s(0)), "BandBestellNummer", Trim(s(1)), "Genau")
                Else
                    addSuchKrit(Replace(krit(i), SuchArt.kritBand, ""), "BandBestellNummer", "", "Genau")
                End If
            ElseIf krit(i).Contains(SuchArt.kritEinband) Then
                addSuchKrit(Mid(krit(i), 4), "Einband", "", "RechtsUngenau")
            ElseIf krit(i).Contains(SuchArt.kritSprachschluessel) Then
                addSuchKrit(Mid(krit(i), 4), "Sprachschl", "", "RechtsUngenau")
            ElseIf krit(i).Contains(SuchArt.kritLaenderkennschluessel) Then
                addSuchKrit(Mid(krit(i), 4), "Laenderschl", "", "RechtsUngenau")
            ElseIf krit(i).Contains(SuchArt.kritErscheinungsjahr) And krit(i).Contains(SuchArt.trennzeichen) Then
                Dim s() As String = Replace(krit(i), SuchArt.kritErscheinungsjahr, "").Split(SuchArt.trennzeichen)
                addSuchKrit(s(0), "Erschjahr", s(1), "RechtsUngenau")
                s = Nothing
            ElseIf krit(i).Contains(SuchArt.kritErscheinungsjahr) And Not krit(i).Contains(SuchArt.trennzeichen) Then
                ' Without a separator, the same value is sent as both from and to value.
                addSuchKrit(Replace(krit(i), SuchArt.kritErscheinungsjahr, ""), "Erschjahr", Replace(krit(i), SuchArt.kritErscheinungsjahr, ""), "RechtsUngenau")
            ElseIf krit(i).Contains(SuchArt.kritPreis) And krit(i).Contains(SuchArt.trennzeichen) Then
                Dim s() As String = Replace(krit(i), SuchArt.kritPreis, "").Split(SuchArt.trennzeichen)
                ' Decimal commas become dots, e.g. "9,99" is sent as "9.99".
                addSuchKrit(Replace(s(0), ",", "."), "Preis", Replace(s(1), ",", "."), "RechtsUngenau")
                s = Nothing
            ElseIf krit(i).Contains(SuchArt.kritPreis) And Not krit(i).Contains(SuchArt.trennzeichen) Then
                addSuchKrit(Replace(Replace(krit(i), SuchArt.kritPreis, ""), ",", "."), "Preis", Replace(Replace(krit(i), SuchArt.kritPreis, ""), ",", "."), "RechtsUngenau")
            ElseIf krit(i).Contains(SuchArt.kritWarengruppeVonBis) And krit(i).Contains(SuchArt.trennzeichen) Then
                Dim s() As String = Replace(krit(i), SuchArt.kritWarengruppeVonBis, "").Split(SuchArt.trennzeichen)
                ' The Grunddaten setting decides whether the goods group range is sent to the "WG"
                ' or the "WGNeu" field.
                If Grunddaten.KNVZugang.AlteWarengruppensystematikAbrufen Then
                    addSuchKrit(Replace(s(0), ",", "."), "WG", Replace(s(1), ",", "."), "RechtsUngenau")
                Else
                    addSuchKrit(Replace(s(0), ",", "."), "WGNeu", Replace(s(1), ",", "."), "RechtsUngenau")
                End If
                s = Nothing
            ElseIf krit(i).Contains(SuchArt.kritWarengruppeVonBis) And Not krit(i).Contains(SuchArt.trennzeichen) Then
                If Grunddaten.KNVZugang.AlteWarengruppensystematikAbrufen Then
                    addSuchKrit(Replace(Replace(krit(i), SuchArt.kritWarengruppeVonBis, ""), ",", "."), "WG", Replace(Replace(krit(i), SuchArt.kritWarengruppeVonBis, ""), ",", "."), "RechtsUngenau")
                Else
                    addSuchKrit(Replace(Replace(krit(i), SuchArt.kritWarengruppeVonBis, ""), ",", "."), "WGNeu", Replace(Replace(krit(i), SuchArt.kritWarengruppeVonBis, ""), ",", "."), "RechtsUngenau")
                End If
            ElseIf krit(i).Contains(SuchArt.kritMassstab) And krit(i).Contains(SuchArt.trennzeichen) Then
                Dim s() As String = Replace(krit(i), SuchArt.kritMassstab, "").Split(SuchArt.trennzeichen)
                addSuchKrit(Replace(s(0), ",", "."), "Massstab", Replace(s(1), ",", "."), "RechtsUngenau")
                s = Nothing
            ElseIf krit(i).Contains(SuchArt.kritMassstab) And Not krit(i).Contains(SuchArt.trennzeichen) Then
                ' Unlike price, year and age, a single scale value is sent with an empty second
                ' value rather than repeated.
                addSuchKrit(Replace(Replace(krit(i), SuchArt.kritMassstab, ""), ",", "."), "Massstab", "", "RechtsUngenau")
            ElseIf krit(i).Contains(SuchArt.kritAltersempfehlung) And krit(i).Contains(SuchArt.trennzeichen) Then
                Dim s() As String = Replace(krit(i), SuchArt.kritAltersempfehlung, "").Split(SuchArt.trennzeichen)
                addSuchKrit(Replace(s(0), ",", "."), "Alter", Replace(s(1), ",", "."), "RechtsUngenau")
                s = Nothing
            ElseIf krit(i).Contains(SuchArt.kritAltersempfehlung) And Not krit(i).Contains(SuchArt.trennzeichen) Then
                addSuchKrit(Replace(Replace(krit(i), SuchArt.kritAltersempfehlung, ""), ",", "."), "Alter", Replace(Replace(krit(i), SuchArt.kritAltersempfehlung, ""), ",", "."), "RechtsUngenau")
            ElseIf krit(i).Contains(SuchArt.kritEinschraenkung) Then
                ' Maps a known restriction word to its code; any other word is dropped without a
                ' message.
                Dim s As String = Replace(krit(i), SuchArt.kritEinschraenkung, "")
                If s = "LIEFERBARE" Then
                    addEinschraenkung("NurLieferbar")
                ElseIf s = "NOVITÄT" Then
                    addEinschraenkung("Novitaet")
                ElseIf s = "BUCH" Then
                    addEinschraenkung("NurBuch")
                ElseIf s = "TASCHENBUCH" Then
                    addEinschraenkung("TB")
                ElseIf s = "HARDCOVER" Then
                    addEinschraenkung("HC")
                End If

            ElseIf Grunddaten.Allgemein.AngehangenAlsStichwort Then
                'wenn kein kritStichwort voran (Suchkriterium) bzw. keine klare Angabe erkennt
                'wird alles als Stichwortsuchkriteriue betrachtet
                If Grunddaten.KNVZugang.UseGeneralSearch Then
                    ' When the setting is on, a part that matched no criterion becomes a keyword
                    ' or general search; otherwise it is dropped.
                    addSuchKrit(krit(i), "AllgemeineSuche", "", "RechtsUngenau")
                Else
                    addSuchKrit(krit(i), "Stichwort", "", "RechtsUngenau")
                End If
            End If
        Next
    End Sub

    Private Sub addEinschraenkung(ByVal Typ As String)
        Try
            ' Grows the array by one slot, keeping its contents, and writes the code into the new
            ' last slot; any exception is caught and ignored.
            ReDim Preserve einschraenkung(einschraenkung.Length)
            einschraenkung.SetValue(Typ, einschraenkung.Length - 1)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Either merges the term into an entry for the same field already in col, or appends a new
    ''' entry.
    ''' </summary>
    Private Sub addSuchKrit(ByVal SuchBegriff As String, ByVal SuchArt As String, Optional ByVal Suchbegriff2 As String = "", Optional ByVal SuchGenauigkeit As String = "RechtsUngenau")
        Dim verfeinerungKlappen As Boolean = False
        ' A quote anywhere in the term forces "Genau" precision for a new entry and is stripped
        ' from the value.
        If SuchBegriff.Contains(Chr(34)) Then
            verfeinerungKlappen = True
            SuchBegriff = SuchBegriff.Replace(Chr(34), "")
        End If

        Dim suchterm As KNVWebserviceV2.SimpleTermType
        For Each suchterm In col

            'checken ob suchfeld schon enthalten
            If suchterm.Suchfeld = SuchArt Then
                ' Only these text fields are merged; for any other field, such as ISBN or Preis, a
                ' repeated field adds a second entry.
                If (suchterm.Suchfeld = "Autor" Or suchterm.Suchfeld = "Titel" Or suchterm.Suchfeld = "Verlag" Or suchterm.Suchfeld = "AllgemeineSuche" Or _
                    suchterm.Suchfeld = "Schlagwort" Or suchterm.Suchfeld = "Reihe" Or suchterm.Suchfeld = "Reihentitel") Then
                    If suchterm.Suchfeld = "Autor" Then
                        ' Author merging, traced: "MEIER" plus "HANS" gives "MEIER, HANS", since
                        ' the value had no comma; adding "K" then gives "MEIER, HANS K"; a value
                        ' ending in "," such as "MEIER," gets " HANS" appended.
                        If Right(suchterm.Suchwert, 1) = "," Then
                            suchterm.Suchwert = (suchterm.Suchwert & " " & SuchBegriff)
                            Exit Sub
                        Else
                            If suchterm.Suchwert.Contains(",") Then

                                suchterm.Suchwert = suchterm.Suchwert & " " & SuchBegriff
                            Else
                                suchterm.Suchwert = suchterm.Suchwert & ", " & SuchBegriff
                            End If

                            Exit Sub
                        End If
                    Else
                        ' Other merged text fields join the terms with a single space and keep
                        ' their first entry's precision.
                        suchterm.Suchwert = (suchterm.Suchwert & " " & SuchBegriff)
                        Exit Sub
                    End If
                End If
            End If
        Next

        ' Reached only when no entry was merged; the new entry gets the field, both values and the
        ' chosen precision.
        suchterm = New KNVWebserviceV2.SimpleTermType

        If verfeinerungKlappen Then
            suchterm.Suchart = "Genau"
        Else
            suchterm.Suchart = SuchGenauigkeit
        End If
        suchterm.Suchfeld = SuchArt
        suchterm.Suchwert = SuchBegriff
        suchterm.Suchwert2 = Suchbegriff2

        col.Add(suchterm)
    End Sub

    ''' <summary>
    ''' return the final object, created by the collection instance
    ''' </summary>
    Private Function createFinalKrit() As KNVWebserviceV2.QueryPartType()
        ' An upper bound of Count - 1 gives a zero-length array when col is empty.
        Dim finalKrit(col.Count - 1) As KNVWebserviceV2.QueryPartType
        Dim i As Integer = 0
        Dim suchterm As KNVWebserviceV2.SimpleTermType
        ' Each SimpleTermType is wrapped in its own QueryPartType, keeping the order in which
        ' terms were added.
        For Each suchterm In col

            finalKrit(i) = New KNVWebserviceV2.QueryPartType
            finalKrit(i).SimpleTerm = suchterm
            i += 1
        Next

        Return finalKrit
    End Function

    ''' <summary>
    ''' look if a sorting order is added
    ''' </summary>
    Public Function getSortierung() As String
        Dim sortCrit As String

        ' Reads the keyword from ObjectHandler.Searchhandler.KNV rather than from objKNV, so it
        ' does not depend on an earlier getSuchKrit call.
        With ObjectHandler.Searchhandler.KNV
            Try
                If .SucheStichwort.Contains(SuchArt.kritSortierung) Then
                    ' Upper-cases the value that ParseOnix returns for the sort marker and maps it
                    ' to a sort field name.
                    sortCrit = objStrings.ParseOnix(.SucheStichwort, SuchArt.kritSortierung, " ", False)
                    Select Case UCase(sortCrit)
                        Case "Ohne"
                            Return "Starrating"
                        Case "AUTOR"
                            Return "Autor"
                        Case "PREIS"
                            Return "Preis"
                        Case "VERLAG"
                            Return "Verlag"
                        Case "TITEL"
                            Return "Titel"
                        Case "EAN"
                            Return "EAN"
                        Case "ISBN"
                            Return "ISBN"
                        Case "STARRATING"
                            Return "Starrating"
                        Case "MELDENUMMER"
                            Return "MELDENUMMER"
                        Case Else
                            ' An unknown value, a missing marker or any exception falls back to
                            ' "Starrating".
                            Return "Starrating"
                    End Select
                Else
                    Return "Starrating"
                End If
            Catch ex As Exception
                Return "Starrating"
            End Try

        End With
    End Function
    Public Function getSortierrichtung() As String
        With ObjectHandler.Searchhandler.KNV
            Try
                If .SucheStichwort.Contains(SuchArt.kritSortierRichtung) Then
                    'nach sortierrichtung suchen
                    If Right(.SucheStichwort, 2) = "AB" Then
                        Return "Absteigend"
                    ElseIf Right(.SucheStichwort, 3) = "AUF" Then
                        Return "Aufsteigend"
                    Else
                        Return "Absteigend"
                    End If
                Else
                    Return "Absteigend"
                End If
            Catch ex As Exception
                Return "Absteigend"
            End Try
        End With
    End Function
End Class
