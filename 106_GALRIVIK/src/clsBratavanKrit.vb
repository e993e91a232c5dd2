' Turns the search fields of a clsBratavanApi into a single criteria string made of field codes
' such as ST:, AU:, VL: and VT:, with an inactive-title marker (TK:AK) and a sort clause (SF:),
' all wrapped in parentheses. getSuchKrit is the public entry point. It chooses one of two
' builders, checkStichwort or checkStichwortErweitert. Each builder splits the keyword on " UND ",
' routes each part by the SuchArt marker it contains, and merges repeated fields through
' inserCriteria. The sort clause comes from getSortierung. As a side effect, both builders rewrite
' SucheVolltext on the stored object.
Imports System.Collections.ObjectModel
Imports System.ServiceModel
Imports GALRIVIK.Quatero.Controls
Imports System.Xml.Serialization
Imports System.ServiceModel.Description
Imports GALRIVIK.ObjectHandler.Grunddaten
Imports System.Text.RegularExpressions


''' <summary>
''' Builds the catalogue query string from the search fields of a clsBratavanApi. Each call stores that
''' object in objBratavan, a field shared by all calls on the instance.
''' </summary>
Public Class clsBratavanKrit

    Private Feldnummer As Integer
    Private col As Collection
    Private objBratavan As clsBratavanApi

    ' Die Suchkriterien eines Benutzers zu einem String zusammensetzen
    Function getSuchKrit(ByRef suchenin As Object, Optional ByVal nurStichwort As Boolean = False,
     Optional ByVal normalesuche As Boolean = False) As String
        ' Returns "" when the cleaned keyword is empty, and neither builder runs in that case. The
        ' builders receive an upper-cased copy of the keyword, while SucheStichwort itself keeps
        ' its case apart from the two replacements below.
        Dim sKrit As String = ""

        ' suchenin must hold a clsBratavanApi. The private methods read objBratavan, so they depend on
        ' this assignment. SucheStichwort and SucheVolltext are rewritten in place on the caller's
        ' object.
        objBratavan = suchenin
        ' Question marks are removed and the character with code 229 becomes "a" before the
        ' keyword is tested for emptiness. A keyword made only of question marks therefore yields
        ' "".
        objBratavan.SucheStichwort = objBratavan.SucheStichwort.Replace("?", "")
        objBratavan.SucheStichwort = objBratavan.SucheStichwort.Replace(Chr(229), "a")
        If objBratavan.SucheStichwort <> "" Then

            ' Only an explicit normalesuche = True selects the plain builder; the default False
            ' selects the extended one.
            If normalesuche = True Then
                sKrit = checkStichwort(UCase(objBratavan.SucheStichwort))
            Else
                sKrit = checkStichwortErweitert(UCase(objBratavan.SucheStichwort))
            End If
            If sKrit = "" Then
                sKrit = sKrit & " (ST: " & objBratavan.SucheStichwort & ")"
                Return sKrit
            Else
                Return sKrit
            End If

        End If
        Return ""
    End Function

    ' Das SuchKriterium ist ein Stichwort, da kann ein UND enthalten sein
    Private Function checkStichwort(ByVal Stichwort As String) As String

        ' The plain builder merges repeated title, publisher, keyword, author, series and
        ' full-text terms into one group each. It also splits a fully quoted keyword into single
        ' words. It returns the assembled string wrapped in parentheses.
        Dim a() As String

        Dim autoBlank As Boolean = False

        Dim converter As clsConvert
        Dim strUML As clsString
        Dim KriStrg As String = ""

        strUML = New clsString
        converter = New clsConvert

        Dim gefundenAutor As String = ""

        Dim kritAutor As String = ""
        Dim kritWarengruppe As String = ""
        Dim kritVerlag As String = ""
        Dim kritTitel As String = ""
        Dim kritReihe As String = ""
        Dim kritSchlagwort As String = ""

        Dim sortierRichtung As String = ""

        kritTitel = ""
        kritVerlag = ""
        kritReihe = ""

        kritAutor = ""
        kritWarengruppe = ""
        kritSchlagwort = ""
        sortierRichtung = ""

        Stichwort = strUML.UmlauteBratavanKritErsetzen(Stichwort)

        ' The cleaned full text is stored back on the caller's object and never enters the
        ' returned string. Hashes, criterion prefixes, commas and quotes are removed, and the text
        ' is split on spaces.
        objBratavan.SucheVolltext = strUML.UmlauteErsetzenXML(objBratavan.SucheVolltext).Replace("#", "")
        objBratavan.SucheVolltext = strUML.ReplaceMisc(objBratavan.SucheVolltext, SuchArt.AlleKritPrefixe, "")
        objBratavan.SucheVolltext = Replace(objBratavan.SucheVolltext, ",", "")
        Dim ArrSplit() As String = Split(objBratavan.SucheVolltext.Replace("""", ""))

        objBratavan.SucheVolltext = ""
        ' Empty tokens from repeated spaces are dropped. A token holding "=" keeps only what
        ' follows its first "=", so "x=abc" becomes "abc".
        For i As Integer = 0 To ArrSplit.Count - 1

            If ArrSplit(i) <> "" Then
                If ArrSplit(i).Contains("=") Then
                    ArrSplit(i) = Mid(ArrSplit(i), InStr(ArrSplit(i), "=") + 1)
                End If
                objBratavan.SucheVolltext += ArrSplit(i) & " "
            End If
        Next
        objBratavan.SucheVolltext = """" & Trim(objBratavan.SucheVolltext) & """"
        ' This test always holds because the text was wrapped in quotes just above. Every
        ' remaining word therefore becomes its own VT group: "rote rose" ends as "VT:(rote)
        ' VT:(rose)". Empty full text ends as "".
        If Left(objBratavan.SucheVolltext, 1) = """" And Right(objBratavan.SucheVolltext, 1) = """" Then

            Dim strArraySpl() As String = Split(Replace(objBratavan.SucheVolltext, """", ""))
            For i As Integer = 0 To strArraySpl.Count - 1
                If Trim(strArraySpl(i)) <> "" Then
                    gefundenAutor = gefundenAutor & "VT:" & "(" & strArraySpl(i) & ") "
                End If
            Next
            objBratavan.SucheVolltext = Trim(gefundenAutor)
        End If
        ' gefundenAutor was only scratch space for the full text. From here on it collects VT
        ' terms for the returned string.
        gefundenAutor = ""
        Stichwort = strUML.UmlauteErsetzenXML(Stichwort)


        ' A keyword in quotes is broken into single words. `"ROTE ROSE"` yields " VT:(ROTE)
        ' VT:(ROSE)".
        If Left(Stichwort, 1) = """" And Right(Stichwort, 1) = """" Then
            Dim Str1 As String
            Str1 = Stichwort.Replace(" ", " UND ")
            a = Regex.Split(Str1, " UND ")
            For i As Integer = 0 To a.Length - 1
                gefundenAutor = gefundenAutor & " VT:" & "(" & a(i).Replace("""", "") & ")"
            Next
        End If

        ' Each part is routed to the first branch whose marker it contains. The order of the
        ' ElseIf chain therefore decides the field when a part contains several markers.
        a = Regex.Split(Stichwort, " UND ")

        For n As Integer = 0 To a.Length - 1
            ' A keyword-marked part whose value starts with "#" counts as a Schlagwort (SK).
            ' Otherwise it is a title term (ST).
            If a(n).Contains(SuchArt.kritStichwort) Then
                If Left(a(n).Replace(SuchArt.kritStichwort, ""), 1) = "#" Then
                    kritSchlagwort = inserCriteria("SK:", Replace(Replace(a(n), "#", ""), SuchArt.kritStichwort, ""), kritSchlagwort)
                Else
                    kritTitel = inserCriteria("ST:", Replace(a(n), SuchArt.kritStichwort, ""), kritTitel)
                End If

            ElseIf a(n).Contains(SuchArt.kritTitel) Then

                kritTitel = inserCriteria("ST:", Replace(a(n), SuchArt.kritTitel, ""), kritTitel)

            ElseIf a(n).Contains(SuchArt.kritSchlagwort) Then

                kritSchlagwort = inserCriteria("SK:", Replace(a(n), SuchArt.kritSchlagwort, ""), kritSchlagwort)

            ElseIf a(n).Contains(SuchArt.kritAutor) Then
                ' Authors are joined with a comma. The first author "MUELLER" is stored as "
                ' AU:(MUELLER,)". A second author "SCHMIDT" sees the trailing ",)" and is inserted
                ' to give " AU:(MUELLER, SCHMIDT)". Later authors take the "gruppe" branch without
                ' a further comma. If the incoming part itself contains a comma, the existing
                ' commas are dropped first.
                If Right(kritAutor, 2) = ",)" Then
                    If a(n).Contains(",") Then
                        kritAutor = kritAutor.Replace(",", "")
                    End If
                    kritAutor = inserCriteria("AU:", Replace(a(n), SuchArt.kritAutor, ""), kritAutor)
                Else
                    If kritAutor.Contains(",") Then 'gruppe
                        kritAutor = inserCriteria("AU:", Replace(a(n), SuchArt.kritAutor, ""), kritAutor)
                    Else 'einzeln
                        kritAutor = inserCriteria("AU:", Replace(a(n), SuchArt.kritAutor, "") & ",", kritAutor).Replace(",,", ",")
                    End If
                End If
            ElseIf a(n).Contains(SuchArt.kritISBN) Or a(n).Contains(SuchArt.kritEAN) Then
                ' ISBN/EAN, language, band and Warengruppe values are appended straight to
                ' KriStrg, so repeated ones produce repeated codes rather than one merged group.
                KriStrg &= " NR:" & " (" & Replace(a(n), SuchArt.kritISBN, "").Replace(SuchArt.kritEAN, "") & ")"
            ElseIf a(n).Contains(SuchArt.kritVerlag) Then
                kritVerlag = inserCriteria("VL:", Replace(a(n), SuchArt.kritVerlag, ""), kritVerlag)
            ElseIf a(n).Contains(SuchArt.kritWarengruppe) Then
                ' Unlike the other codes, the Warengruppe value is not put in parentheses.
                KriStrg &= " WG: " & Replace(a(n), SuchArt.kritWarengruppe, "")

            ElseIf a(n).Contains(SuchArt.kritVolltext) Then
                ' inserCriteria inserts before the last character of the whole string. When
                ' gefundenAutor already holds " VT:(ROTE) VT:(ROSE)", adding X gives " VT:(ROTE)
                ' VT:(ROSE X)".
                gefundenAutor = inserCriteria("VT:", Replace(a(n), SuchArt.kritVolltext, ""), gefundenAutor)

            ElseIf a(n).Contains(SuchArt.kritSprache) Then
                KriStrg &= " SP:" & " (" & Replace(a(n), SuchArt.kritSprache, "") & ")"

            ElseIf a(n).Contains(SuchArt.kritBand) Then
                KriStrg &= " BA:" & " " & Replace(a(n), SuchArt.kritBand, "")

            ElseIf a(n).Contains(SuchArt.kritReihe) Then
                kritReihe = inserCriteria("RE:", Replace(a(n), SuchArt.kritReihe, ""), kritReihe)
            ElseIf a(n).Contains(SuchArt.kritSchulbuchnummer) Then
                kritTitel = inserCriteria("ST:", Replace(a(n), SuchArt.kritSchulbuchnummer, ""), kritTitel)
            ElseIf a(n).Contains(SuchArt.kritPreis) And a(n).Contains(SuchArt.trennzeichen) Then
                ' The separator is known to be present, so splitarr has at least two parts. Only
                ' parts 0 and 1 are used, as the lower and upper bound.
                Dim strtmp As String = Replace(a(n), SuchArt.kritPreis, "")
                Dim splitter() As Char = {SuchArt.trennzeichen}
                Dim splitarr() As String
                splitarr = strtmp.Split(splitter)
                KriStrg = KriStrg & " PR: (" & converter.toDecimalStringWithoutPoint(splitarr(0)) & "-" & converter.toDecimalStringWithoutPoint(splitarr(1)) & ")"
                splitarr = Nothing
            ElseIf a(n).Contains(SuchArt.kritPreis) And Not a(n).Contains(SuchArt.trennzeichen) Then
                KriStrg = KriStrg & " PR: (" & converter.toDecimalStringWithoutPoint(Replace(a(n), SuchArt.kritPreis, "")) & ")"

            ElseIf a(n).Contains(SuchArt.kritErscheinungsjahr) And a(n).Contains(SuchArt.trennzeichen) Then
                Dim strtmp As String = Replace(a(n), SuchArt.kritErscheinungsjahr, "")
                Dim splitter() As Char = {SuchArt.trennzeichen}
                Dim splitarr() As String
                splitarr = strtmp.Split(splitter)
                ' An upper year bound of 9999 is rewritten, so "1990" to "9999" becomes "EJ:
                ' (1990-2050)".
                KriStrg &= " EJ: (" & splitarr(0) & "-" & Replace(splitarr(1), "9999", "2050") & ")"
            ElseIf a(n).Contains(SuchArt.kritErscheinungsjahr) And Not a(n).Contains(SuchArt.trennzeichen) Then
                ' A single year is sent as a range with equal bounds, for example "EJ:
                ' (2001-2001)".
                KriStrg = KriStrg & " EJ: (" & Replace(a(n), SuchArt.kritErscheinungsjahr, "") & "-" & Replace(a(n), SuchArt.kritErscheinungsjahr, "") & ")"

                'Einschraenkungen
            ElseIf a(n).Contains(SuchArt.kritEinschraenkung) Then

                ' Umlaut constants are compared after UmlauteErsetzenXML because the keyword went
                ' through the same conversion. A value that matches no case appends nothing.
                Dim Einschr As String = UCase(Replace(a(n), SuchArt.kritEinschraenkung, ""))

                Select Case Einschr
                    Case UCase(SuchArt.kritBratavanAudioVideo)
                        KriStrg &= " TH:AV"
                    Case UCase(strUML.UmlauteErsetzenXML(SuchArt.kritBratavanBuecher))
                        KriStrg &= " TH:BK"
                    Case UCase(SuchArt.kritBratavanHardcover)
                        KriStrg &= " TH:HC"
                    Case UCase(strUML.UmlauteErsetzenXML(SuchArt.kritBratavanHoerbuecher))
                        KriStrg &= " TH:HB"
                    Case UCase(SuchArt.kritBratavanKalender)
                        KriStrg &= " TH:KL"
                    Case UCase(SuchArt.kritBratavanLandkarten)
                        KriStrg &= " TH:LK"
                    Case UCase(strUML.UmlauteErsetzenXML(SuchArt.kritBratavanNovitäten))
                        KriStrg &= " TH:NZ"
                    Case UCase(SuchArt.kritBratavanInaktiv)
                        ' This marker is not a filter in the final string. Its presence is what
                        ' cancels the inactive-title filter further down.
                        KriStrg &= " (TK:AK)"
                    Case UCase(strUML.UmlauteErsetzenXML(SuchArt.kritBratavanReisefuehrer))
                        KriStrg &= " TH:RF"
                    Case UCase(strUML.UmlauteErsetzenXML(SuchArt.kritBratavanSchulbuecher))
                        KriStrg &= " TH:SB"
                    Case UCase(SuchArt.kritBratavanSoftware)
                        KriStrg &= " TH:NM"
                    Case UCase(strUML.UmlauteErsetzenXML(SuchArt.kritBratavanTaschenbuecher))
                        KriStrg &= " TH:TB"
                End Select

            ElseIf Not (Left(a(n), 1) = """") And Not (Right(a(n), 1) = """") AndAlso (Not a(n).Contains(SuchArt.kritSortierung) Or a(n).Contains(SuchArt.kritSortierRichtung)) Then
                ' Plain parts without quotes become title terms. A part carrying the sort marker
                ' is skipped here unless it also carries the sort-direction marker.
                kritTitel = inserCriteria("ST:", Replace(a(n), SuchArt.kritStichwort, ""), kritTitel)
            End If
        Next

        ' A user restriction to inactive titles removes every TK:AK. Otherwise TK:AK is added only
        ' when the setting for the current mode does not ask for inactive titles to be fetched
        ' always.
        If KriStrg.Contains(" (TK:AK)") Then
            KriStrg = KriStrg.Replace(" (TK:AK)", "")

        Else
            ' And binds tighter than Or here, so this reads (KOE mode and KOE setting off) or (not
            ' KOE mode and Bratavan setting off).
            If objBratavan.isKOEMODE = True And ObjectHandler.Grunddaten.KOEZugang.INaktiveTitelImmerAbrufen = False Or
                    (objBratavan.isKOEMODE = False And ObjectHandler.Grunddaten.BratavanZugang.INaktiveTitelImmerAbrufen = False) Then
                KriStrg = KriStrg & " (TK:AK)"
            End If
        End If

        ' An explicit sort wins. With none, relevance sorting ("Rel") is the default, except for
        ' ISBN, EAN, band or series searches, which get no SF clause.
        Dim kritSort As String = getSortierung(Stichwort)

        If kritSort <> "" Then
            kritSort = " SF: " & kritSort & " und "
        Else
            If Stichwort.Contains(SuchArt.kritISBN) = False And Stichwort.Contains(SuchArt.kritEAN) = False _
            And Stichwort.Contains(SuchArt.kritBand) = False And Stichwort.Contains(SuchArt.kritReihe) = False Then
                kritSort = " SF: Rel und "
            End If
        End If

        ' A lone author still ends in ",)" from the "einzeln" branch, and the comma is removed
        ' here.
        If Right(kritAutor, 2) = ",)" Then
            kritAutor = kritAutor.Replace(",)", ")")
        End If
        ' The order of the fields is fixed. With only "ROSE" and the inactive filter added, the
        ' result is "( ST:(ROSE) (TK:AK) SF: Rel)". When a series follows, the " und " after the
        ' sort clause links it to RE:.
        KriStrg = kritTitel & kritVerlag & kritSchlagwort & kritAutor & KriStrg & gefundenAutor & kritSort & kritReihe
        ' Only one trailing " und " is removed. This happens when the sort clause ends the string
        ' because no series term follows.
        If Right(KriStrg, 5) = " und " Then
            KriStrg = Left(KriStrg, Len(KriStrg) - 5)
        End If

        KriStrg = "(" & KriStrg & ")"
        Return KriStrg
    End Function

    ' Das Suchkriterium wird erweitert, alles zwischen Anführungszeichen wird als ein Suchbegriff gesehen
    Private Function checkStichwortErweitert(ByVal Stichwort As String) As String

        ' The extended builder keeps a quoted keyword or full text as one phrase. Most fields are
        ' appended directly to KriStrg, one code per part, instead of being merged. Unmarked parts
        ' are used only when a global setting allows it.
        Dim a() As String

        Dim autoBlank As Boolean = False

        Dim converter As clsConvert
        Dim strUML As clsString
        Dim KriStrg As String = ""

        strUML = New clsString
        converter = New clsConvert

        Dim gefundenAutor As String = ""

        Dim kritAutor As String = ""
        Dim kritWarengruppe As String = ""
        Dim kritVerlag As String = ""
        Dim kritTitel As String = ""
        Dim kritReihe As String = ""
        Dim kritSchlagwort As String = ""

        Dim sortierRichtung As String = ""

        ' Bearbeitung des Volltextes
        objBratavan.SucheVolltext = strUML.UmlauteErsetzenXML(objBratavan.SucheVolltext)
        objBratavan.SucheVolltext = strUML.ReplaceMisc(objBratavan.SucheVolltext, SuchArt.AlleKritPrefixe, "")
        objBratavan.SucheVolltext = Replace(objBratavan.SucheVolltext, ",", "")

        ' Only a fully quoted full text is converted, into one VT group holding the whole phrase.
        ' Unquoted full text is stored back merely cleaned.
        If Left(objBratavan.SucheVolltext, 1) = """" And Right(objBratavan.SucheVolltext, 1) = """" Then
            gefundenAutor = inserCriteria("VT:", Replace(objBratavan.SucheVolltext, """", ""), gefundenAutor)
            objBratavan.SucheVolltext = Trim(gefundenAutor)
        End If


        gefundenAutor = ""

        Stichwort = strUML.UmlauteErsetzenXML(Stichwort)

        ' The quoted keyword stays a single phrase: `"ROTE ROSE"` yields " VT:(ROTE ROSE)".
        If Left(Stichwort, 1) = """" And Right(Stichwort, 1) = """" Then
            gefundenAutor = inserCriteria("VT:", Replace(Stichwort, """", ""), gefundenAutor)
        End If

        a = Regex.Split(Stichwort, " UND ")

        For n As Integer = 0 To a.Length - 1
            If a(n).Contains(SuchArt.kritStichwort) Then
                If Left(a(n).Replace(SuchArt.kritStichwort, ""), 1) = "#" Then
                    ' Here each keyword or title part adds its own ST: or SK: group to KriStrg
                    ' rather than joining a merged group.
                    KriStrg &= " SK: (" & Replace(a(n).Replace("#", ""), SuchArt.kritStichwort, "") & ")"
                Else
                    KriStrg &= " ST: (" & Replace(a(n), SuchArt.kritStichwort, "") & ")"
                End If

            ElseIf a(n).Contains(SuchArt.kritTitel) Then
                KriStrg &= " ST: (" & Replace(a(n), SuchArt.kritTitel, "") & ")"

            ElseIf a(n).Contains(SuchArt.kritSchlagwort) Then
                ' The Schlagwort goes into both kritSchlagwort and KriStrg, so the assembled
                ' string carries it in both places.
                kritSchlagwort = inserCriteria("SK:", Replace(a(n), SuchArt.kritSchlagwort, ""), kritSchlagwort)
                KriStrg &= " SK: (" & Replace(a(n), SuchArt.kritSchlagwort, "") & ")"
            ElseIf a(n).Contains(SuchArt.kritAutor) Then
                If Right(kritAutor, 2) = ",)" Then
                    If a(n).Contains(",") Then
                        kritAutor = kritAutor.Replace(",", "")
                    End If
                    kritAutor = inserCriteria("AU:", Replace(a(n), SuchArt.kritAutor, ""), kritAutor)
                Else
                    If kritAutor.Contains(",") Then 'gruppe
                        kritAutor = inserCriteria("AU:", Replace(a(n), SuchArt.kritAutor, ""), kritAutor)
                    Else 'einzeln
                        kritAutor = inserCriteria("AU:", Replace(a(n), SuchArt.kritAutor, "") & ",", kritAutor).Replace(",,", ",")
                    End If
                End If
            ElseIf a(n).Contains(SuchArt.kritISBN) Or a(n).Contains(SuchArt.kritEAN) Then
                KriStrg &= " NR:" & " (" & Replace(a(n), SuchArt.kritISBN, "").Replace(SuchArt.kritEAN, "") & ")"
            ElseIf a(n).Contains(SuchArt.kritVerlag) Then
                KriStrg &= " VL:" & " (" & Replace(a(n), SuchArt.kritVerlag, "") & ")"
            ElseIf a(n).Contains(SuchArt.kritWarengruppe) Then
                ' Warengruppe and band append " und " after their value, while the other codes
                ' here do not.
                KriStrg &= " WG: " & Replace(a(n), SuchArt.kritWarengruppe, "") & " und "

            ElseIf a(n).Contains(SuchArt.kritVolltext) Then
                KriStrg &= " VT:" & " (" & Replace(a(n), SuchArt.kritVolltext, "") & ")"

            ElseIf a(n).Contains(SuchArt.kritSprache) Then
                KriStrg &= " SP:" & " (" & Replace(a(n), SuchArt.kritSprache, "") & ")"

            ElseIf a(n).Contains(SuchArt.kritBand) Then
                KriStrg &= " BA:" & " " & Replace(a(n), SuchArt.kritBand, "") & " und "

            ElseIf a(n).Contains(SuchArt.kritReihe) Then
                kritReihe = inserCriteria("RE:", Replace(a(n), SuchArt.kritReihe, ""), kritReihe)
            ElseIf a(n).Contains(SuchArt.kritSchulbuchnummer) Then
                KriStrg &= " ST:" & " (" & Replace(a(n), SuchArt.kritSchulbuchnummer, "") & ")"
            ElseIf a(n).Contains(SuchArt.kritPreis) And a(n).Contains(SuchArt.trennzeichen) Then
                Dim strtmp As String = Replace(a(n), SuchArt.kritPreis, "")
                Dim splitter() As Char = {SuchArt.trennzeichen} : Dim splitarr() As String
                splitarr = strtmp.Split(splitter)
                KriStrg = KriStrg & " PR: (" & converter.toDecimalStringWithoutPoint(splitarr(0)) & "-" & converter.toDecimalStringWithoutPoint(splitarr(1)) & ")"
                splitarr = Nothing
            ElseIf a(n).Contains(SuchArt.kritPreis) And Not a(n).Contains(SuchArt.trennzeichen) Then
                KriStrg = KriStrg & " PR: (" & converter.toDecimalStringWithoutPoint(Replace(a(n), SuchArt.kritPreis, "")) & ")"

            ElseIf a(n).Contains(SuchArt.kritErscheinungsjahr) And a(n).Contains(SuchArt.trennzeichen) Then
                Dim strtmp As String = Replace(a(n), SuchArt.kritErscheinungsjahr, "")
                Dim splitter() As Char = {SuchArt.trennzeichen} : Dim splitarr() As String
                splitarr = strtmp.Split(splitter)
                ' Unlike the plain builder, the upper year bound is passed on unchanged, including
                ' 9999.
                KriStrg = KriStrg & " EJ: (" & splitarr(0) & "-" & splitarr(1) & ")"
            ElseIf a(n).Contains(SuchArt.kritErscheinungsjahr) And Not a(n).Contains(SuchArt.trennzeichen) Then
                KriStrg = KriStrg & " EJ: (" & Replace(a(n), SuchArt.kritErscheinungsjahr, "") & "-" & Replace(a(n), SuchArt.kritErscheinungsjahr, "") & ")"

                'Einschraenkungen
            ElseIf a(n).Contains(SuchArt.kritEinschraenkung) Then

                Dim Einschr As String = UCase(Replace(a(n), SuchArt.kritEinschraenkung, ""))

                Select Case Einschr
                    Case UCase(SuchArt.kritBratavanAudioVideo)
                        KriStrg &= " TH:AV"
                    Case UCase(strUML.UmlauteErsetzenXML(SuchArt.kritBratavanBuecher))
                        KriStrg &= " TH:BK"
                    Case UCase(SuchArt.kritBratavanHardcover)
                        KriStrg &= " TH:HC"
                    Case UCase(strUML.UmlauteErsetzenXML(SuchArt.kritBratavanHoerbuecher))
                        KriStrg &= " TH:HB"
                    Case UCase(SuchArt.kritBratavanKalender)
                        KriStrg &= " TH:KL"
                    Case UCase(SuchArt.kritBratavanLandkarten)
                        KriStrg &= " TH:LK"
                    Case UCase(strUML.UmlauteErsetzenXML(SuchArt.kritBratavanNovitäten))
                        KriStrg &= " TH:NZ"
                    Case UCase(SuchArt.kritBratavanInaktiv)
                        KriStrg &= " (TK:AK)"
                    Case UCase(strUML.UmlauteErsetzenXML(SuchArt.kritBratavanReisefuehrer))
                        KriStrg &= " TH:RF"
                    Case UCase(strUML.UmlauteErsetzenXML(SuchArt.kritBratavanSchulbuecher))
                        KriStrg &= " TH:SB"
                    Case UCase(SuchArt.kritBratavanSoftware)
                        KriStrg &= " TH:NM"
                    Case UCase(strUML.UmlauteErsetzenXML(SuchArt.kritBratavanTaschenbuecher))
                        KriStrg &= " TH:TB"
                End Select
            Else
                ' Without the quote test of the plain builder, a quoted part also reaches this
                ' branch. Unmarked parts are kept as title terms only when AngehangenAlsStichwort
                ' is set; otherwise they are dropped.
                If ObjectHandler.Grunddaten.Allgemein.AngehangenAlsStichwort Then
                    kritTitel = inserCriteria("ST:", Replace(a(n), SuchArt.kritStichwort, ""), kritTitel)
                End If
            End If
        Next

        If KriStrg.Contains(" (TK:AK)") Then
            KriStrg = KriStrg.Replace(" (TK:AK)", "")

        Else
            If objBratavan.isKOEMODE = True And ObjectHandler.Grunddaten.KOEZugang.INaktiveTitelImmerAbrufen = False Or
                    (objBratavan.isKOEMODE = False And ObjectHandler.Grunddaten.BratavanZugang.INaktiveTitelImmerAbrufen = False) Then
                KriStrg = KriStrg & " (TK:AK)"
            End If
        End If

        Dim kritSort As String = getSortierung(Stichwort)

        If kritSort <> "" Then
            kritSort = " SF: " & kritSort & " und "
        Else
            ' Only ISBN, band and series markers suppress the default relevance sort here; an EAN
            ' search still receives " SF: Rel".
            If Stichwort.Contains(SuchArt.kritISBN) = False And Stichwort.Contains(SuchArt.kritBand) = False _
            And Stichwort.Contains(SuchArt.kritReihe) = False Then
                kritSort = " SF: Rel und "
            End If
        End If

        If Right(kritAutor, 2) = ",)" Then
            kritAutor = kritAutor.Replace(",)", ")")
        End If
        KriStrg = kritTitel & kritVerlag & kritSchlagwort & kritAutor & KriStrg & gefundenAutor & kritSort & kritReihe
        If Right(KriStrg, 5) = " und " Then
            KriStrg = Left(KriStrg, Len(KriStrg) - 5)
        End If

        KriStrg = "(" & KriStrg & ")"
        Return KriStrg
    End Function

    Private Function inserCriteria(ByVal KritName As String, ByVal kritToInsert As String, ByVal kritGesamt As String) As String
        ' Merges a term into an existing group for KritName, or starts a new group. Starting from
        ' "", inserting ROSE under "ST:" gives " ST:(ROSE)". Inserting ROT next gives " ST:(ROSE
        ' ROT)". The string is rejoined without the "|" separators it was split on.
        Dim splt() As String = Split(kritGesamt, "|")
        Dim gefunden As Boolean = False

        For i As Integer = 0 To splt.Count - 1
            If splt(i).Contains(KritName) Then
                gefunden = True
                ' The term goes in front of the last character, which must be the closing
                ' parenthesis of the group.
                splt(i) = splt(i).Insert(Len(splt(i)) - 1, " " & kritToInsert)
            End If
        Next
        If gefunden = False Then
            kritGesamt &= " " & KritName & "(" & kritToInsert & ")"
            Return kritGesamt
        Else
            kritGesamt = ""
            For j As Integer = 0 To splt.Count - 1
                kritGesamt &= splt(j)
            Next
            Return kritGesamt
        End If

    End Function

    ' Sortierung aus dem Stichwort ermitteln
    Private Function getSortierung(ByVal Stichwort As String) As String
        Dim str As New clsString
        Dim Sortierung As String = ""
        Dim SortRichtung As String = ""

        ' A known field given without AUF or AB keeps this default and sorts by title.
        Dim resultSort As String = "sortlt"

        ' The appended space gives a value at the very end the same " " terminator that is passed
        ' to ParseOnix.
        Stichwort = Stichwort & " "

        'Sortierung erkennen, SortRichtung erkennen
        Sortierung = str.ParseOnix(Stichwort, SuchArt.kritSortierung, " ", False)
        SortRichtung = str.ParseOnix(Stichwort, SuchArt.kritSortierRichtung, " ", False)

        ' Any keyword containing "IS=" gets no explicit sort, whatever the sort markers say.
        If Stichwort.Contains("IS=") Then
            Return ""
        End If

        ' Fields and directions are compared case-sensitively in upper case. RANKING ignores the
        ' direction. PREIS maps AUF/AB to "Pr"/"Pa"; the other fields use their sort key, with a
        ' leading "-" for AB.
        Select Case Sortierung
            Case "RANKING"
                Return "Rel"
            Case "PREIS"
                If SortRichtung = "AUF" Then
                    resultSort = "Pr"
                ElseIf SortRichtung = "AB" Then
                    resultSort = "Pa"
                End If
            Case "AUTOR"
                If SortRichtung = "AUF" Then
                    resultSort = "sortau"
                ElseIf SortRichtung = "AB" Then
                    resultSort = "-sortau"
                End If
            Case "TITEL"
                If SortRichtung = "AUF" Then
                    resultSort = "sortlt"
                ElseIf SortRichtung = "AB" Then
                    resultSort = "-sortlt"
                End If
            Case "ERSCHEINUNGSDATUM"
                If SortRichtung = "AUF" Then
                    resultSort = "ErschJahr"
                ElseIf SortRichtung = "AB" Then
                    resultSort = "-ErschJahr"
                End If
            ' An unknown or missing sort field returns "". The builders then fall back to their
            ' default relevance rule.
            Case Else
                resultSort = ""
        End Select

        Return resultSort
    End Function


End Class
