Public Class PhonetischeSuche
    ''' <summary>
    ''' Encodes each space-separated word and appends a space after each code, so non-empty input
    ''' always ends with a space. Consecutive spaces add an empty code.
    ''' </summary>
    Public Shared Function CreatePhoneticString(ByVal S As String) As String
        Dim i As String
        Dim Ausgabe As String = ""

        Do Until S = ""
            i = CutBeforeChar(S, " ")
            Ausgabe &= Koelner_Phonetic(i) & " "
        Loop
        Return Ausgabe
    End Function
    ''' <summary>
    ''' Returns the text before the first ch and removes that text plus the separator from s.
    ''' Without ch, all of s is returned and s becomes empty, which ends the caller's loop.
    ''' </summary>
    Private Shared Function CutBeforeChar(ByRef s As String, ByVal ch As String) As String
        Dim position As Integer
        Dim ret As String

        position = InStr(s, ch)
        If position = 0 Then
            ret = s
            s = ""
        Else
            ret = Mid(s, 1, position - 1)
            ' The remainder keeps at most 30000 characters.
            s = Mid(s, position + Len(ch), 30000)
        End If

        Return ret
    End Function
    Private Shared Function Koelner_Phonetic(ByVal Eingabe As String) As String
        Dim Ausgabe As String = ""
        Dim i As Integer    ' Hilfsvariable
        Dim Teil As String  ' Variable für Teilstrings
        Dim Ende As String  ' Ergebnis vom "Ersten"
        Dim Rest As String  ' Variable für "Rest"

        Eingabe = Trim(Eingabe)     ' Leerzeichen entfernen
        Eingabe = LCase(Eingabe)    ' Kleinschreibung
        ' Umwandlung von Buchstaben, die bei der Aussprache gleich sind
        Eingabe = Replace(Eingabe, "ph", "f")
        ' LCase runs first so that capitals like Ü are mapped too. Replacing "ph" before padding
        ' makes it encode as f, giving 3.
        Eingabe = Replace(Eingabe, "ü", "u")
        Eingabe = Replace(Eingabe, "ä", "a")
        Eingabe = Replace(Eingabe, "ö", "o")
        Eingabe = Replace(Eingabe, "ß", "ss")
        ' The padding gives every letter a neighbour on both sides, so the three-character window
        ' and Mid(...,2,2) are always complete.
        Eingabe = "#" & Eingabe & "#" ' Anfügen von '#' als Platzhalter

        ' Teilstrings aus jeweils drei(3) Zeichen werden gebildet.
        ' Jeder Teilstring wird an die Funktion "Conv_Rest" übergeben.
        For i = 1 To Len(Eingabe) - 2
            ' Window i holds the previous, current and next character, giving one code per
            ' original letter. Example: "#muller#" gives 6,0,5,5,0,7.
            Teil = Mid(Eingabe, i, 3) 'Teilstring bilden
            ' Der Teilstring wird an die Funktion "conv_Ersten" übergeben; dessen
            ' Ergebnis wird an die Funktion "Conv_Rest" weitergegeben.
            ' Dieses Verfahren erfüllt die Bedingung "7.3 Das ,Erste' eines Wortes"
            If i = 1 Then
                ' Only the first letter uses Conv_Ersten, which differs from Conv_Rest just for an
                ' initial c.
                Ende = Conv_Ersten(Teil)
            Else
                Ende = Conv_Rest(Teil)
            End If
            ' Rückgabewert an die eigentliche Funktion  (7.4 Folgeregel)
            Ausgabe = Ausgabe & Ende
        Next i

        ' Alle Bindestriche löschen (7.1 Löschregeln)
        Ausgabe = Replace(Ausgabe, "-", "")
        ' Punkt 3 bedeutet: Allen auf Null folgenden Nullen unterdrücken
        If Left(Ausgabe, 1) = "0" Then
            ' The h codes ("-") are already gone. A zero survives only as the first digit, i.e.
            ' for a word starting with a vowel: "anna" gives 0660, then 066.
            Ausgabe = "0" & Replace(Ausgabe, "0", "")
        Else
            Ausgabe = Replace(Ausgabe, "0", "")
        End If

        ' Punkt 4 bedeutet: Alle mehrfach vorkommenden Zahlen unterdrücken,
        ' es darf also keinen doppelten Zahlenkombinationen geben.
        Rest = Left(Ausgabe, 1) ' Zuerst den ersten Buchstaben übernehmen.
        ' Alle noch verbleibenden Zeichen von Links nach Rechts durchlaufen
        For i = 2 To Len(Ausgabe)
            ' Wenn das dem Buchstaben folgende Zeichen nicht gleich ist, übernehmen
            If Mid(Ausgabe, i, 1) <> Right(Rest, 1) Then
                ' Adjacent equal digits collapse: 6557 becomes 657. Zeros are already removed, so
                ' codes separated only by a vowel merge as well. "48" counts as two separate
                ' digits.
                Rest = Rest & Mid(Ausgabe, i, 1)
            End If
        Next i

        Return Rest
    End Function
    Private Shared Function Conv_Ersten(ByVal Kette As String) As String
        ' "Ersten" Ergebnis
        If InStr("aeijyou", Mid(Kette, 2, 1)) > 0 Then
            Conv_Ersten = "0"   ' a,e,i,y o oder u am Anfang ergibt Null
        ElseIf InStr("ca;ch;ck;cl;co;cq;cr;cu;cx;", Mid(Kette, 2, 2) & ";") > 0 Then
            Conv_Ersten = "4"   ' Ergebnis ist Vier
        ElseIf Mid(Kette, 2, 1) = "c" Then ' Wenn der zweite Buchstabe des "Erstenteils"
            ' The Integer 8 is converted implicitly to "8".
            Conv_Ersten = 8     ' immer noch "c" ist, ist das Ergebnis: 8
        Else
            Conv_Ersten = Conv_Rest(Kette)
        End If
    End Function
    Private Shared Function Conv_Rest(ByVal Kette As String) As String
        ' Auch hier wieder: Die Reihenfolge ist sehr wichtig!
        Dim Mitte As String  ' Hilfsvariable für den folgenden Buchstaben
        Dim Vorn As String
        Dim Marker As String

        ' Order matters: d or t before s, c or z yields 8, so this must be tested before the plain
        ' d/t rule.
        Mitte = Mid(Kette, 2, 2)
        If InStr("ds;dc;dz;ts;tc;tz;", Mitte & ";") > 0 Then
            Conv_Rest = "8"
        ElseIf Mid(Kette, 2, 1) = "d" Then
            Conv_Rest = "2"
        ElseIf Mid(Kette, 2, 1) = "t" Then
            Conv_Rest = "2"
        Else
            Vorn = Mid(Kette, 1, 2)
            ' Vorn is the previous plus the current letter: x after c, k or q is 8. Any other x
            ' yields the two digits 48.
            If InStr("cx;kx;qx;", Vorn & ";") > 0 Then
                Conv_Rest = "8"
            ElseIf Mid(Kette, 2, 1) = "x" Then
                Conv_Rest = "48"
            ElseIf (Vorn = "sc") Or (Vorn = "sz") Then
                Conv_Rest = "8"
            ElseIf InStr("ca;co;cu;ch;ck;cx;cq;", Mitte & ";") > 0 Then
                Conv_Rest = "4"
            ElseIf Mid(Kette, 2, 1) = "c" Then
                Conv_Rest = "8"
            Else
                Marker = Mid(Kette, 2, 1)
                If InStr("aeijyou", Marker) > 0 Then
                    Conv_Rest = "0"
                ElseIf Marker = "h" Then
                    ' h is marked with "-" and deleted afterwards.
                    Conv_Rest = "-"
                ElseIf Marker = "l" Then
                    Conv_Rest = "5"
                ElseIf Marker = "r" Then
                    Conv_Rest = "7"
                ElseIf Marker = "m" Then
                    Conv_Rest = "6"
                ElseIf Marker = "n" Then
                    Conv_Rest = "6"
                ElseIf Marker = "s" Then
                    Conv_Rest = "8"
                ElseIf Marker = "z" Then
                    Conv_Rest = "8"
                ElseIf Marker = "b" Then
                    Conv_Rest = "1"
                ElseIf Marker = "p" Then
                    Conv_Rest = "1"
                ElseIf Marker = "f" Then
                    Conv_Rest = "3"
                ElseIf Marker = "v" Then
                    Conv_Rest = "3"
                ElseIf Marker = "w" Then
                    Conv_Rest = "3"
                ElseIf Marker = "g" Then
                    Conv_Rest = "4"
                ElseIf Marker = "k" Then
                    Conv_Rest = "4"
                ElseIf Marker = "q" Then
                    Conv_Rest = "4"
                Else
                    ' Any other character, e.g. digits or accented letters other than ä, ö, ü,
                    ' stays as "?" in the result, since only "-" and "0" are removed.
                    Conv_Rest = "?"  ' Fehlermeldung. Es sollte ja eigentlich
                    ' alle Möglichkeiten abgedeckt sein...
                End If
            End If
        End If
    End Function
End Class
