' Picks a hyphenation mask for an identifier string from its leading characters and passes the
' string and that mask to FormatISBNAdvanced, returning the input unchanged when no rule applies.
' A value that WhichKey reports as ISBN13 has its first three characters split off; the rest runs
' through this same function again, and the prefix is put back with a hyphen only when that inner
' call changed something. Any other value whose length equals cLenEinheitText is matched first on
' a prefix of one to five characters, then on slices right after that prefix. Branch order
' matters: "10" and "11" are tested before the bare "1", and inside a prefix block the first range
' that accepts its slice wins. No branch falls through without a Return, so unmatched input always
' comes back as given.
Imports Quatero.Basis
Imports Quatero.Datenbank
Imports LiBraSBiblio.modKonstanten
Imports LiBraSBiblio.modString
Imports System.Data.SqlServerCe

Partial Public Module modArtikel

    ''' <summary>
    ''' Format ISBN
    ''' </summary>
    ''' <param name="S">String ISBN</param>
    ''' <returns>String</returns>
    ''' <remarks>16.01.2019 created</remarks>
    Private Function FormatISBN_GO(S As String) As String
        ' WhichKey is asked with False as its second argument. Only its ISBN13 result takes the
        ' prefix-splitting path, and any other result goes on to the length test below. The split
        ' path calls this function again, so the recursion is bounded by the shorter slice it
        ' passes in.
        If WhichKey(S, False) = WhichKeyType.ISBN13 Then
            Dim TempISBN As String
            ' Mid(S, 4, 13) takes the text from the fourth character on, at most thirteen
            ' characters. For a thirteen-character S such as "9783123456789" the inner call gets
            ' the ten characters "3123456789" and goes through this same function again.
            TempISBN = FormatISBN_GO(Mid(S, 4, 13))
            ' Comparing the inner result with the exact slice it was given tells whether any rule
            ' fired, because every unmatched path in this function returns its input unchanged.
            ' Without this check an unmatched remainder would still come back as prefix, hyphen
            ' and raw characters.
            If TempISBN <> Mid(S, 4, 13) Then 'nur wenn geändert
                ' Left(S, 3) restores the original first three characters in front of the
                ' formatted remainder. For S = "9783123456789" the result is "978-" followed by
                ' whatever the "3" rules made of "3123456789".
                Return Left(S, 3) & "-" & TempISBN
            Else
                ' S itself is returned, not the slice, so the caller gets back all of its original
                ' characters when the remainder matched nothing.
                Return S
            End If
        ElseIf Len(S.ToString) = cLenEinheitText Then
                ' Prefix "0" block. Slices start at position 2, right after the one-character
                ' prefix. Each test reads a slice as wide as the second group of the mask it
                ' selects: two characters for "#-##-######-#", three for "#-###-#####-#", and so
                ' on up to seven. Each test passes a lower bound, the slice and an upper bound to
                ' StringBetween. The traces in these comments assume a slice lying between its
                ' bounds, bounds included, is accepted.
                If Left(S, 1) = "0" Then
                    If modString.StringBetween("00", Mid(S, 2, 2), "19") Then
                        ' For S = "0123456789" the two-character slice Mid(S, 2, 2) is "12". It
                        ' lies within "00" to "19", so the mask with a two-character second group
                        ' is chosen and no wider test runs.
                        Return FormatISBNAdvanced(S, "#-##-######-#")
                    ElseIf modString.StringBetween("200", Mid(S, 2, 3), "699") Then
                        ' This is reached only after the two-character slice is above "19". For S
                        ' = "0456789012", Mid(S, 2, 3) = "456" lies within "200" to "699".
                        Return FormatISBNAdvanced(S, "#-###-#####-#")
                    ElseIf modString.StringBetween("7000", Mid(S, 2, 4), "8499") Then
                        ' For S = "0712345678" the slices "71" and "712" miss the narrower ranges,
                        ' and the four-character slice "7123" lies within "7000" to "8499".
                        Return FormatISBNAdvanced(S, "#-####-####-#")
                    ElseIf modString.StringBetween("85000", Mid(S, 2, 5), "89999") Then
                        ' For S = "0871234567" the four-character slice "8712" is just past
                        ' "8499", so the five-character slice "87123" is tested and lies within
                        ' "85000" to "89999".
                        Return FormatISBNAdvanced(S, "#-#####-###-#")
                    ElseIf modString.StringBetween("900000", Mid(S, 2, 6), "949999") Then
                        ' For S = "0912345678" all shorter slices miss, and the six-character
                        ' slice "912345" lies within "900000" to "949999", giving a six-character
                        ' second group.
                        Return FormatISBNAdvanced(S, "#-######-##-#")
                    ElseIf modString.StringBetween("9500000", Mid(S, 2, 7), "9999999") Then
                        ' The widest test reads seven characters, positions 2 to 8. For S =
                        ' "0961234567" the six-character slice "961234" is above "949999", and
                        ' "9612345" lies within "9500000" to "9999999".
                        Return FormatISBNAdvanced(S, "#-#######-#-#")
                    Else
                        ' The six ranges above together cover every all-digit slice that starts at
                        ' position 2. This branch can only be reached when one of characters 2 to
                        ' 8 is not a digit.
                        Return S
                    End If
                ElseIf Left(S, 2) = "10" Then
                    ' The "10" and "11" blocks come before the bare "1" block; otherwise every
                    ' "10…" string would be caught there and get a one-character first group.
                    ' Slices here start at position 3. For S = "1012345678", Mid(S, 3, 2) = "12"
                    ' lies within "00" to "19" and selects "##-##-#####-#".
                    If modString.StringBetween("00", Mid(S, 3, 2), "19") Then
                        Return FormatISBNAdvanced(S, "##-##-#####-#")
                    ElseIf modString.StringBetween("200", Mid(S, 3, 3), "699") Then
                        Return FormatISBNAdvanced(S, "##-###-####-#")
                    ElseIf modString.StringBetween("7000", Mid(S, 3, 4), "8999") Then
                        ' For S = "1078912345", "78" is above "19" and "789" above "699", so the
                        ' four-character slice "7891" lies within "7000" to "8999". This range
                        ' runs to "8999", wider than in the "0" block.
                        Return FormatISBNAdvanced(S, "##-####-###-#")
                    ElseIf modString.StringBetween("90000", Mid(S, 3, 5), "97599") Then
                        ' For S = "1097512345", the four-character slice "9751" is past "8999",
                        ' and the five-character slice "97512" lies within "90000" to "97599".
                        Return FormatISBNAdvanced(S, "##-#####-##-#")
                    ElseIf modString.StringBetween("976000", Mid(S, 3, 6), "999999") Then
                        ' Boundary case: for S = "1097600000" the five-character slice "97600" is
                        ' just past "97599", so the six-character slice "976000" is tested here
                        ' and matches.
                        Return FormatISBNAdvanced(S, "##-######-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 2) = "11" Then
                    ' Like "10", this block has to come before the bare "1" block. Its first range
                    ' stops at "24" rather than "19". For S = "1123456789", Mid(S, 3, 2) = "23"
                    ' selects "##-##-#####-#".
                    If modString.StringBetween("00", Mid(S, 3, 2), "24") Then
                        Return FormatISBNAdvanced(S, "##-##-#####-#")
                    ElseIf modString.StringBetween("250", Mid(S, 3, 3), "549") Then
                        ' For S = "1125012345", the two-character slice "25" is just above "24",
                        ' and the three-character slice "250" lies within "250" to "549".
                        Return FormatISBNAdvanced(S, "##-###-####-#")
                    ElseIf modString.StringBetween("5500", Mid(S, 3, 4), "8499") Then
                        Return FormatISBNAdvanced(S, "##-####-###-#")
                    ElseIf modString.StringBetween("85000", Mid(S, 3, 5), "94999") Then
                        Return FormatISBNAdvanced(S, "##-#####-##-#")
                    ElseIf modString.StringBetween("950000", Mid(S, 3, 6), "999999") Then
                        ' For S = "1195000000", every narrower slice misses ("95", "950", "9500",
                        ' "95000"), and the six-character slice "950000" lies within "950000" to
                        ' "999999".
                        Return FormatISBNAdvanced(S, "##-######-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 1) = "1" Then
                    ' Strings starting "10" or "11" never get here because those blocks come
                    ' first, so the second character is something other than "0" or "1". For S =
                    ' "1450012345", "45" is above "09", "450" is above "399", and "4500" lies
                    ' within "4000" to "5499", which selects "#-####-####-#".
                    If modString.StringBetween("00", Mid(S, 2, 2), "09") Then
                        Return FormatISBNAdvanced(S, "#-##-######-#")
                    ElseIf modString.StringBetween("100", Mid(S, 2, 3), "399") Then
                        Return FormatISBNAdvanced(S, "#-###-#####-#")
                    ElseIf modString.StringBetween("4000", Mid(S, 2, 4), "5499") Then
                        Return FormatISBNAdvanced(S, "#-####-####-#")
                    ElseIf modString.StringBetween("55000", Mid(S, 2, 5), "86979") Then
                        ' For S = "1612345678", "6123" is above "5499", so the five-character
                        ' slice "61234" lies within "55000" to "86979".
                        Return FormatISBNAdvanced(S, "#-#####-###-#")
                    ElseIf modString.StringBetween("869800", Mid(S, 2, 6), "998999") Then
                        ' Boundary case: for S = "1869800000" the five-character slice "86980" is
                        ' just past "86979", and the six-character slice "869800" opens the next
                        ' range.
                        Return FormatISBNAdvanced(S, "#-######-##-#")
                    ElseIf modString.StringBetween("9990000", Mid(S, 2, 7), "9999999") Then
                        ' For S = "1999123456", "999123" is above "998999", so only the
                        ' seven-character slice "9991234" matches. That gives a seven-character
                        ' second group and a one-character third group.
                        Return FormatISBNAdvanced(S, "#-#######-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 1) = "2" Then
                    ' Prefix "2" block. Its ranges are not in width order: a five-character test
                    ' for "35000" to "39999" sits between two three-character tests. For S =
                    ' "2361234567", "36" is above "19" and "361" above "349", and "36123" lies
                    ' within "35000" to "39999", giving "#-#####-###-#".
                    If modString.StringBetween("00", Mid(S, 2, 2), "19") Then
                        Return FormatISBNAdvanced(S, "#-##-######-#")
                    ElseIf modString.StringBetween("200", Mid(S, 2, 3), "349") Then
                        Return FormatISBNAdvanced(S, "#-###-#####-#")
                    ElseIf modString.StringBetween("35000", Mid(S, 2, 5), "39999") Then
                        Return FormatISBNAdvanced(S, "#-#####-###-#")
                    ElseIf modString.StringBetween("400", Mid(S, 2, 3), "699") Then
                        ' For S = "2412345678", "412" is above "349" and "41234" is above "39999",
                        ' so only this second three-character test, "400" to "699", accepts "412".
                        Return FormatISBNAdvanced(S, "#-###-#####-#")
                    ElseIf modString.StringBetween("7000", Mid(S, 2, 4), "8399") Then
                        ' For S = "2812345678", the three- and five-character slices miss, and
                        ' "8123" lies within "7000" to "8399". In this block the four-character
                        ' range ends at "8399", not at "8499".
                        Return FormatISBNAdvanced(S, "#-####-####-#")
                    ElseIf modString.StringBetween("84000", Mid(S, 2, 5), "89999") Then
                        ' For S = "2845000000", "8450" is just past "8399", so the five-character
                        ' slice "84500" is checked and lies within "84000" to "89999".
                        Return FormatISBNAdvanced(S, "#-#####-###-#")
                    ElseIf modString.StringBetween("900000", Mid(S, 2, 6), "949999") Then
                        ' For S = "2912345678", the six-character slice "912345" lies within
                        ' "900000" to "949999". Values from "9500000" on go to the seven-character
                        ' test that follows.
                        Return FormatISBNAdvanced(S, "#-######-##-#")
                    ElseIf modString.StringBetween("9500000", Mid(S, 2, 7), "9999999") Then
                        Return FormatISBNAdvanced(S, "#-#######-#-#")

                    Else
                        Return S
                    End If

                ElseIf Left(S, 1) = "3" Then
                    ' Prefix "3" block. The first two-character range stops at "02". Strings whose
                    ' second and third characters are "03" fall through to finer three-, four- and
                    ' five-character tests before "04" to "19" applies. For S = "3012345678" the
                    ' slice "01" selects the two-character second group.
                    If modString.StringBetween("00", Mid(S, 2, 2), "02") Then
                        Return FormatISBNAdvanced(S, "#-##-######-#")
                    ElseIf modString.StringBetween("030", Mid(S, 2, 3), "033") Then
                        ' For S = "3032123456", "03" is above "02", and the three-character slice
                        ' "032" lies within "030" to "033".
                        Return FormatISBNAdvanced(S, "#-###-#####-#")
                    ElseIf modString.StringBetween("0340", Mid(S, 2, 4), "0369") Then
                        ' For S = "3035123456", "035" is past "033", so the four-character slice
                        ' "0351" lies within "0340" to "0369".
                        Return FormatISBNAdvanced(S, "#-####-####-#")
                    ElseIf modString.StringBetween("03700", Mid(S, 2, 5), "03999") Then
                        ' For S = "3038123456", "0381" is past "0369", and the five-character
                        ' slice "03812" lies within "03700" to "03999".
                        Return FormatISBNAdvanced(S, "#-#####-###-#")
                    ElseIf modString.StringBetween("04", Mid(S, 2, 2), "19") Then
                        ' For S = "3151234567", the slice "15" misses "00" to "02". The wider
                        ' slices "151", "1512" and "15123" all lie above the "0…" ranges, so "15"
                        ' is accepted by "04" to "19".
                        Return FormatISBNAdvanced(S, "#-##-######-#")
                    ElseIf modString.StringBetween("200", Mid(S, 2, 3), "699") Then
                        ' For S = "3512345678", "51" fits neither two-character range, and "512"
                        ' lies within "200" to "699".
                        Return FormatISBNAdvanced(S, "#-###-#####-#")
                    ElseIf modString.StringBetween("7000", Mid(S, 2, 4), "8499") Then
                        ' For S = "3712345678", the four-character slice "7123" lies within "7000"
                        ' to "8499". It is checked only after every two- and three-character test
                        ' has rejected its shorter slices.
                        Return FormatISBNAdvanced(S, "#-####-####-#")
                    ElseIf modString.StringBetween("85000", Mid(S, 2, 5), "89999") Then
                        ' For S = "3871234567", "8712" is past "8499", so the five-character slice
                        ' "87123" lies within "85000" to "89999".
                        Return FormatISBNAdvanced(S, "#-#####-###-#")
                    ElseIf modString.StringBetween("900000", Mid(S, 2, 6), "949999") Then
                        ' For S = "3912345678", the six-character slice "912345" lies within
                        ' "900000" to "949999", giving "#-######-##-#".
                        Return FormatISBNAdvanced(S, "#-######-##-#")

                    ElseIf modString.StringBetween("400", Mid(S, 2, 3), "699") Then
                        Return FormatISBNAdvanced(S, "#-###-#####-#")
                    ElseIf modString.StringBetween("7000", Mid(S, 2, 4), "8399") Then
                        Return FormatISBNAdvanced(S, "#-####-####-#")
                    ElseIf modString.StringBetween("84000", Mid(S, 2, 5), "89999") Then
                        Return FormatISBNAdvanced(S, "#-#####-###-#")
                    ElseIf modString.StringBetween("900000", Mid(S, 2, 6), "949999") Then
                        Return FormatISBNAdvanced(S, "#-######-##-#")
                    ElseIf modString.StringBetween("9500000", Mid(S, 2, 7), "9539999") Then
                        ' For S = "3951234567", all earlier tests reject their slices, and the
                        ' seven-character slice "9512345" lies within "9500000" to "9539999".
                        Return FormatISBNAdvanced(S, "#-#######-#-#")
                    ElseIf modString.StringBetween("95400", Mid(S, 2, 5), "96999") Then
                        ' For S = "3955123456", the seven-character slice "9551234" is above
                        ' "9539999", so the five-character slice "95512" lies within "95400" to
                        ' "96999" and selects "#-#####-###-#".
                        Return FormatISBNAdvanced(S, "#-#####-###-#")
                    ElseIf modString.StringBetween("9700000", Mid(S, 2, 7), "9899999") Then
                        ' For S = "3971234567", the five-character slice "97123" is past "96999",
                        ' and the seven-character slice "9712345" lies within "9700000" to
                        ' "9899999".
                        Return FormatISBNAdvanced(S, "#-#######-#-#")
                    ElseIf modString.StringBetween("99000", Mid(S, 2, 5), "99999") Then
                        ' For S = "3991234567", "9912345" is past "9899999", and the
                        ' five-character slice "99123" lies within "99000" to "99999". This is the
                        ' last range of the block.
                        Return FormatISBNAdvanced(S, "#-#####-###-#")
                    Else
                        Return S
                    End If


                ElseIf Left(S, 1) = "4" Then
                    ' Prefix "4" block, with the same breakpoints as the "0" block. For S =
                    ' "4712345678", "71" is above "19" and "712" above "699", so "7123" lies
                    ' within "7000" to "8499" and selects "#-####-####-#".
                    If modString.StringBetween("00", Mid(S, 2, 2), "19") Then
                        Return FormatISBNAdvanced(S, "#-##-######-#")
                    ElseIf modString.StringBetween("200", Mid(S, 2, 3), "699") Then
                        Return FormatISBNAdvanced(S, "#-###-#####-#")
                    ElseIf modString.StringBetween("7000", Mid(S, 2, 4), "8499") Then
                        Return FormatISBNAdvanced(S, "#-####-####-#")
                    ElseIf modString.StringBetween("85000", Mid(S, 2, 5), "89999") Then
                        Return FormatISBNAdvanced(S, "#-#####-###-#")
                    ElseIf modString.StringBetween("900000", Mid(S, 2, 6), "949999") Then
                        Return FormatISBNAdvanced(S, "#-######-##-#")
                    ElseIf modString.StringBetween("9500000", Mid(S, 2, 7), "9999999") Then
                        ' For S = "4961234567", every slice up to six characters misses, and the
                        ' seven-character slice "9612345" selects "#-#######-#-#".
                        Return FormatISBNAdvanced(S, "#-#######-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 1) = "5" Then
                    ' Prefix "5" block. Its three-character test stops at "420", so values
                    ' beginning "421" go on to a four-character test. For S = "5421012345", "42"
                    ' is above "19", "421" is above "420", and "4210" lies within "4210" to
                    ' "4299", giving "#-####-####-#".
                    If modString.StringBetween("00", Mid(S, 2, 2), "19") Then
                        Return FormatISBNAdvanced(S, "#-##-######-#")
                    ElseIf modString.StringBetween("200", Mid(S, 2, 3), "420") Then
                        Return FormatISBNAdvanced(S, "#-###-#####-#")
                    ElseIf modString.StringBetween("4210", Mid(S, 2, 4), "4299") Then
                        Return FormatISBNAdvanced(S, "#-####-####-#")
                    ElseIf modString.StringBetween("430", Mid(S, 2, 3), "430") Then
                        ' A single-value range: only the three-character slice "430" matches. For
                        ' S = "5430123456", "4301" is above "4299", so this test gives
                        ' "#-###-#####-#".
                        Return FormatISBNAdvanced(S, "#-###-#####-#")
                    ElseIf modString.StringBetween("4310", Mid(S, 2, 4), "4399") Then
                        ' For S = "5432123456", "432" is neither "430" nor within "200" to "420",
                        ' and "4321" lies within "4310" to "4399".
                        Return FormatISBNAdvanced(S, "#-####-####-#")
                    ElseIf modString.StringBetween("440", Mid(S, 2, 3), "699") Then
                        ' For S = "5450123456", "4501" misses both four-character ranges, and the
                        ' three-character slice "450" lies within "440" to "699".
                        Return FormatISBNAdvanced(S, "#-###-#####-#")
                    ElseIf modString.StringBetween("7000", Mid(S, 2, 4), "8499") Then
                        Return FormatISBNAdvanced(S, "#-####-####-#")
                    ElseIf modString.StringBetween("85000", Mid(S, 2, 5), "89999") Then
                        Return FormatISBNAdvanced(S, "#-#####-###-#")
                    ElseIf modString.StringBetween("900000", Mid(S, 2, 6), "909999") Then
                        ' For S = "5905123456", "9051" is past "8499" and "90512" past "89999",
                        ' and the six-character slice "905123" lies within "900000" to "909999".
                        Return FormatISBNAdvanced(S, "#-######-##-#")
                    ElseIf modString.StringBetween("91000", Mid(S, 2, 5), "91999") Then
                        ' For S = "5915123456", "915123" is above "909999", and the five-character
                        ' slice "91512" lies within "91000" to "91999".
                        Return FormatISBNAdvanced(S, "#-#####-###-#")
                    ElseIf modString.StringBetween("9200", Mid(S, 2, 4), "9299") Then
                        ' For S = "5925123456", the five-character slice "92512" misses "91000" to
                        ' "91999", and the four-character slice "9251" lies within "9200" to
                        ' "9299".
                        Return FormatISBNAdvanced(S, "#-####-####-#")
                    ElseIf modString.StringBetween("93000", Mid(S, 2, 5), "94999") Then
                        ' For S = "5935123456", "9351" is above "9299", and "93512" lies within
                        ' "93000" to "94999".
                        Return FormatISBNAdvanced(S, "#-#####-###-#")
                    ElseIf modString.StringBetween("9500000", Mid(S, 2, 7), "9500999") Then
                        ' For S = "5950012345", the five-character "95001" misses every
                        ' five-character range, and the seven-character slice "9500123" lies
                        ' within "9500000" to "9500999".
                        Return FormatISBNAdvanced(S, "#-#######-#-#")
                    ElseIf modString.StringBetween("9501", Mid(S, 2, 4), "9799") Then
                        ' For S = "5951234567", "9512345" is above "9500999", so the
                        ' four-character slice "9512" lies within "9501" to "9799".
                        Return FormatISBNAdvanced(S, "#-####-####-#")
                    ElseIf modString.StringBetween("98000", Mid(S, 2, 5), "98999") Then
                        ' For S = "5981234567", "9812" is past "9799", and the five-character
                        ' slice "98123" lies within "98000" to "98999".
                        Return FormatISBNAdvanced(S, "#-#####-###-#")
                    ElseIf modString.StringBetween("9900000", Mid(S, 2, 7), "9909999") Then
                        ' For S = "5990512345", the seven-character slice "9905123" lies within
                        ' "9900000" to "9909999", giving "#-#######-#-#".
                        Return FormatISBNAdvanced(S, "#-#######-#-#")
                    ElseIf modString.StringBetween("9910", Mid(S, 2, 4), "9999") Then
                        ' For S = "5991234567", "9912345" is above "9909999", and the
                        ' four-character slice "9912" lies within "9910" to "9999". This range
                        ' closes the block.
                        Return FormatISBNAdvanced(S, "#-####-####-#")
                    Else
                        Return S
                    End If


                ElseIf Left(S, 1) = "7" Then
                    ' Prefix "7" block. For S = "7051234567", the two-character slice "05" lies
                    ' within "00" to "09" and selects "#-##-######-#".
                    If modString.StringBetween("00", Mid(S, 2, 2), "09") Then
                        Return FormatISBNAdvanced(S, "#-##-######-#")
                    ElseIf modString.StringBetween("10", Mid(S, 2, 3), "499") Then
                        Return FormatISBNAdvanced(S, "#-###-#####-#")
                    ElseIf modString.StringBetween("5000", Mid(S, 2, 4), "7999") Then
                        ' For S = "7612345678", the earlier tests reject their slices, and the
                        ' four-character slice "6123" lies within "5000" to "7999".
                        Return FormatISBNAdvanced(S, "#-####-####-#")
                    ElseIf modString.StringBetween("80000", Mid(S, 2, 5), "89999") Then
                        ' For S = "7851234567", "8512" is past "7999", and the five-character
                        ' slice "85123" lies within "80000" to "89999".
                        Return FormatISBNAdvanced(S, "#-#####-###-#")
                    ElseIf modString.StringBetween("900000", Mid(S, 2, 6), "999999") Then
                        ' For S = "7912345678", the six-character slice "912345" lies within
                        ' "900000" to "999999". No seven-character test exists in this block.
                        Return FormatISBNAdvanced(S, "#-######-##-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 2) = "80" Then
                    ' The two-character prefixes "80" to "94" each have their own block. Their
                    ' slices start at position 3 and their masks open with a two-character group.
                    ' For S = "8012345678", "12" lies within "00" to "19" and selects
                    ' "##-##-#####-#".
                    If modString.StringBetween("00", Mid(S, 3, 2), "19") Then
                        Return FormatISBNAdvanced(S, "##-##-#####-#")
                    ElseIf modString.StringBetween("200", Mid(S, 3, 3), "699") Then
                        Return FormatISBNAdvanced(S, "##-###-####-#")
                    ElseIf modString.StringBetween("7000", Mid(S, 3, 4), "8499") Then
                        Return FormatISBNAdvanced(S, "##-####-###-#")
                    ElseIf modString.StringBetween("85000", Mid(S, 3, 5), "89999") Then
                        Return FormatISBNAdvanced(S, "##-#####-##-#")
                    ElseIf modString.StringBetween("900000", Mid(S, 3, 6), "999999") Then
                        ' For S = "8095123456", the slices "95", "951", "9512" and "95123" all
                        ' miss, and "951234" lies within "900000" to "999999", giving
                        ' "##-######-#-#".
                        Return FormatISBNAdvanced(S, "##-######-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 2) = "81" Then
                    ' Prefix "81" block, with the same breakpoints as "80". For S = "8134512345",
                    ' "34" is above "19", and "345" lies within "200" to "699", giving
                    ' "##-###-####-#".
                    If modString.StringBetween("00", Mid(S, 3, 2), "19") Then
                        Return FormatISBNAdvanced(S, "##-##-#####-#")
                    ElseIf modString.StringBetween("200", Mid(S, 3, 3), "699") Then
                        Return FormatISBNAdvanced(S, "##-###-####-#")
                    ElseIf modString.StringBetween("7000", Mid(S, 3, 4), "8499") Then
                        Return FormatISBNAdvanced(S, "##-####-###-#")
                    ElseIf modString.StringBetween("85000", Mid(S, 3, 5), "89999") Then
                        Return FormatISBNAdvanced(S, "##-#####-##-#")
                    ElseIf modString.StringBetween("900000", Mid(S, 3, 6), "999999") Then
                        Return FormatISBNAdvanced(S, "##-######-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 2) = "82" Then
                    ' Prefix "82" block. Here the four-character range runs to "8999". For S =
                    ' "8287123456", "87" and "871" miss, and "8712" lies within "7000" to "8999".
                    If modString.StringBetween("00", Mid(S, 3, 2), "19") Then
                        Return FormatISBNAdvanced(S, "##-##-#####-#")
                    ElseIf modString.StringBetween("200", Mid(S, 3, 3), "699") Then
                        Return FormatISBNAdvanced(S, "##-###-####-#")
                    ElseIf modString.StringBetween("7000", Mid(S, 3, 4), "8999") Then
                        Return FormatISBNAdvanced(S, "##-####-###-#")
                    ElseIf modString.StringBetween("85000", Mid(S, 3, 5), "98999") Then
                        ' For S = "8295123456", "9512" is past "8999", and the five-character
                        ' slice "95123" lies within "85000" to "98999".
                        Return FormatISBNAdvanced(S, "##-#####-##-#")
                    ElseIf modString.StringBetween("900000", Mid(S, 3, 6), "999999") Then
                        ' For S = "8299123456", "99123" is above "98999", so the six-character
                        ' slice "991234" lies within "900000" to "999999".
                        Return FormatISBNAdvanced(S, "##-######-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 2) = "83" Then
                    ' Prefix "83" block. The three-character range stops at "599". For S =
                    ' "8345612345", "45" is above "19", and "456" lies within "200" to "599".
                    If modString.StringBetween("00", Mid(S, 3, 2), "19") Then
                        Return FormatISBNAdvanced(S, "##-##-#####-#")
                    ElseIf modString.StringBetween("200", Mid(S, 3, 3), "599") Then
                        Return FormatISBNAdvanced(S, "##-###-####-#")
                    ElseIf modString.StringBetween("7000", Mid(S, 3, 4), "8499") Then
                        ' For S = "8378123456", "7812" lies within "7000" to "8499", selecting
                        ' "##-####-###-#".
                        Return FormatISBNAdvanced(S, "##-####-###-#")
                    ElseIf modString.StringBetween("85000", Mid(S, 3, 5), "89999") Then
                        Return FormatISBNAdvanced(S, "##-#####-##-#")
                    ElseIf modString.StringBetween("900000", Mid(S, 3, 6), "999999") Then
                        Return FormatISBNAdvanced(S, "##-######-#-#")

                    ElseIf modString.StringBetween("60000", Mid(S, 3, 6), "69999") Then
                        Return FormatISBNAdvanced(S, "##-######-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 2) = "84" Then
                    ' Prefix "84" block. Its ranges are grouped by slice width, not by value, so a
                    ' value is checked against all narrower ranges before any wider one. For S =
                    ' "8412345678", "12" lies within "00" to "13".
                    If modString.StringBetween("00", Mid(S, 3, 2), "13") Then
                        Return FormatISBNAdvanced(S, "##-##-#####-#")
                    ElseIf modString.StringBetween("140", Mid(S, 3, 3), "149") Then
                        ' For S = "8414512345", "14" is just above "13", and the three-character
                        ' slice "145" lies within "140" to "149".
                        Return FormatISBNAdvanced(S, "##-###-####-#")
                    ElseIf modString.StringBetween("200", Mid(S, 3, 3), "699") Then
                        Return FormatISBNAdvanced(S, "##-###-####-#")
                    ElseIf modString.StringBetween("7000", Mid(S, 3, 4), "8499") Then
                        Return FormatISBNAdvanced(S, "##-####-###-#")
                    ElseIf modString.StringBetween("9000", Mid(S, 3, 4), "9199") Then
                        ' For S = "8491512345", the two- and three-character slices miss, and
                        ' "9151" lies within "9000" to "9199".
                        Return FormatISBNAdvanced(S, "##-####-###-#")
                    ElseIf modString.StringBetween("9700", Mid(S, 3, 4), "9999") Then
                        ' For S = "8498123456", "9812" misses "9000" to "9199" and lies within
                        ' "9700" to "9999".
                        Return FormatISBNAdvanced(S, "##-####-###-#")
                    ElseIf modString.StringBetween("15000", Mid(S, 3, 5), "19999") Then
                        ' For S = "8416512345", "16" is above "13", "165" is outside both
                        ' three-character ranges, and "1651" is outside all four-character ranges,
                        ' so "16512" lies within "15000" to "19999".
                        Return FormatISBNAdvanced(S, "##-#####-##-#")
                    ElseIf modString.StringBetween("85000", Mid(S, 3, 5), "89999") Then
                        ' For S = "8486123456", "8612" is just past "8499", and the five-character
                        ' slice "86123" lies within "85000" to "89999".
                        Return FormatISBNAdvanced(S, "##-#####-##-#")
                    ElseIf modString.StringBetween("92400", Mid(S, 3, 5), "92999") Then
                        ' For S = "8492512345", "9251" lies between the four-character ranges, and
                        ' "92512" lies within "92400" to "92999".
                        Return FormatISBNAdvanced(S, "##-#####-##-#")
                    ElseIf modString.StringBetween("9500", Mid(S, 3, 5), "96999") Then
                        Return FormatISBNAdvanced(S, "##-#####-##-#")
                    ElseIf modString.StringBetween("920000", Mid(S, 3, 6), "923999") Then
                        ' For S = "8492012345", "92012" is below "92400", and after the remaining
                        ' five-character test the six-character slice "920123" lies within
                        ' "920000" to "923999".
                        Return FormatISBNAdvanced(S, "##-######-#-#")
                    ElseIf modString.StringBetween("930000", Mid(S, 3, 6), "949999") Then
                        ' For S = "8493512345", no four- or five-character range accepts "9351" or
                        ' "93512", and the six-character slice "935123" lies within "930000" to
                        ' "949999".
                        Return FormatISBNAdvanced(S, "##-######-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 2) = "85" Then
                    ' Prefix "85" block. For S = "8512345678", "12" lies within "00" to "19".
                    ' Three-character values run only to "599".
                    If modString.StringBetween("00", Mid(S, 3, 2), "19") Then
                        Return FormatISBNAdvanced(S, "##-##-#####-#")
                    ElseIf modString.StringBetween("200", Mid(S, 3, 3), "599") Then
                        Return FormatISBNAdvanced(S, "##-###-####-#")
                    ElseIf modString.StringBetween("7000", Mid(S, 3, 4), "8499") Then
                        Return FormatISBNAdvanced(S, "##-####-###-#")
                    ElseIf modString.StringBetween("60000", Mid(S, 3, 5), "69999") Then
                        ' For S = "8565123456", "65" and "651" miss, "6512" is outside "7000" to
                        ' "8499", and "65123" lies within "60000" to "69999".
                        Return FormatISBNAdvanced(S, "##-#####-##-#")
                    ElseIf modString.StringBetween("85000", Mid(S, 3, 5), "89999") Then
                        ' For S = "8587123456", "8712" is past "8499", "87123" misses "60000" to
                        ' "69999", and it lies within "85000" to "89999".
                        Return FormatISBNAdvanced(S, "##-#####-##-#")
                    ElseIf modString.StringBetween("98000", Mid(S, 3, 5), "99999") Then
                        ' For S = "8598123456", "98123" misses the two lower five-character ranges
                        ' and lies within "98000" to "99999".
                        Return FormatISBNAdvanced(S, "##-#####-##-#")
                    ElseIf modString.StringBetween("900000", Mid(S, 3, 6), "979999") Then
                        ' For S = "8591234567", the five-character slice "91234" is in none of the
                        ' five-character ranges, so the six-character slice "912345" lies within
                        ' "900000" to "979999".
                        Return FormatISBNAdvanced(S, "##-######-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 2) = "86" Then
                    ' Prefix "86" block. The two-character range runs to "29". For S =
                    ' "8625123456", "25" lies within "00" to "29", giving "##-##-#####-#".
                    If modString.StringBetween("00", Mid(S, 3, 2), "29") Then
                        Return FormatISBNAdvanced(S, "##-##-#####-#")
                    ElseIf modString.StringBetween("300", Mid(S, 3, 3), "599") Then
                        Return FormatISBNAdvanced(S, "##-###-####-#")
                    ElseIf modString.StringBetween("6000", Mid(S, 3, 4), "7999") Then
                        ' For S = "8665123456", "65" and "651" miss, and "6512" lies within "6000"
                        ' to "7999".
                        Return FormatISBNAdvanced(S, "##-####-###-#")
                    ElseIf modString.StringBetween("80000", Mid(S, 3, 5), "89999") Then
                        Return FormatISBNAdvanced(S, "##-#####-##-#")
                    ElseIf modString.StringBetween("900000", Mid(S, 3, 6), "999999") Then
                        Return FormatISBNAdvanced(S, "##-######-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 2) = "87" Then
                    ' Prefix "87" block. Its ranges leave gaps. For S = "8735123456", "35" is
                    ' above "29", "351" below "400", "3512" below "7000", "35123" below "85000"
                    ' and "351234" below "970000", so this string reaches the block's Else and
                    ' comes back unchanged.
                    If modString.StringBetween("00", Mid(S, 3, 2), "29") Then
                        Return FormatISBNAdvanced(S, "##-##-#####-#")
                    ElseIf modString.StringBetween("400", Mid(S, 3, 3), "649") Then
                        Return FormatISBNAdvanced(S, "##-###-####-#")
                    ElseIf modString.StringBetween("7000", Mid(S, 3, 4), "7999") Then
                        Return FormatISBNAdvanced(S, "##-####-###-#")
                    ElseIf modString.StringBetween("85000", Mid(S, 3, 5), "94999") Then
                        ' For S = "8790123456", "9012" is above "7999", and the five-character
                        ' slice "90123" lies within "85000" to "94999".
                        Return FormatISBNAdvanced(S, "##-#####-##-#")
                    ElseIf modString.StringBetween("970000", Mid(S, 3, 6), "999999") Then
                        Return FormatISBNAdvanced(S, "##-######-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 2) = "88" Then
                    ' Prefix "88" block, with the same breakpoints as "80". For S = "8888123456",
                    ' "8812" is past "8499", and "88123" lies within "85000" to "89999", giving
                    ' "##-#####-##-#".
                    If modString.StringBetween("00", Mid(S, 3, 2), "19") Then
                        Return FormatISBNAdvanced(S, "##-##-#####-#")
                    ElseIf modString.StringBetween("200", Mid(S, 3, 3), "699") Then
                        Return FormatISBNAdvanced(S, "##-###-####-#")
                    ElseIf modString.StringBetween("7000", Mid(S, 3, 4), "8499") Then
                        Return FormatISBNAdvanced(S, "##-####-###-#")
                    ElseIf modString.StringBetween("85000", Mid(S, 3, 5), "89999") Then
                        Return FormatISBNAdvanced(S, "##-#####-##-#")
                    ElseIf modString.StringBetween("900000", Mid(S, 3, 6), "999999") Then
                        Return FormatISBNAdvanced(S, "##-######-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 2) = "89" Then
                    ' Prefix "89" block. The two-character range runs to "24". For S =
                    ' "8921123456", "21" selects "##-##-#####-#".
                    If modString.StringBetween("00", Mid(S, 3, 2), "24") Then
                        Return FormatISBNAdvanced(S, "##-##-#####-#")
                    ElseIf modString.StringBetween("250", Mid(S, 3, 3), "549") Then
                        Return FormatISBNAdvanced(S, "##-###-####-#")
                    ElseIf modString.StringBetween("990", Mid(S, 3, 3), "999") Then
                        ' For S = "8999012345", "99" is above "24", and "990" lies within "990" to
                        ' "999". This test comes before the four-character range, but no slice
                        ' starting "99" fits "5500" to "8499", so the order does not change the
                        ' result.
                        Return FormatISBNAdvanced(S, "##-###-####-#")
                    ElseIf modString.StringBetween("5500", Mid(S, 3, 4), "8499") Then
                        Return FormatISBNAdvanced(S, "##-####-###-#")
                    ElseIf modString.StringBetween("85000", Mid(S, 3, 5), "94999") Then
                        Return FormatISBNAdvanced(S, "##-#####-##-#")
                    ElseIf modString.StringBetween("97000", Mid(S, 3, 5), "98999") Then
                        ' For S = "8997512345", "975" is below "990", "9751" is above "8499", and
                        ' "97512" misses "85000" to "94999" but lies within "97000" to "98999".
                        Return FormatISBNAdvanced(S, "##-#####-##-#")
                    ElseIf modString.StringBetween("950000", Mid(S, 3, 6), "969999") Then
                        ' For S = "8995512345", "95512" lies between the two five-character
                        ' ranges, so the six-character slice "955123" lies within "950000" to
                        ' "969999".
                        Return FormatISBNAdvanced(S, "##-######-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 2) = "90" Then
                    ' Prefix "90" block. For S = "9012345678", "12" lies within "00" to "19".
                    If modString.StringBetween("00", Mid(S, 3, 2), "19") Then
                        Return FormatISBNAdvanced(S, "##-##-#####-#")
                    ElseIf modString.StringBetween("90", Mid(S, 3, 2), "90") Then
                        Return FormatISBNAdvanced(S, "##-##-#####-#")
                    ElseIf modString.StringBetween("94", Mid(S, 3, 2), "94") Then
                        Return FormatISBNAdvanced(S, "##-##-#####-#")
                    ElseIf modString.StringBetween("200", Mid(S, 3, 3), "499") Then
                        ' For S = "9023456789", "23" fits none of the two-character ranges, and
                        ' "234" lies within "200" to "499".
                        Return FormatISBNAdvanced(S, "##-###-####-#")
                    ElseIf modString.StringBetween("5000", Mid(S, 3, 4), "6999") Then
                        Return FormatISBNAdvanced(S, "##-####-###-#")
                    ElseIf modString.StringBetween("8500", Mid(S, 3, 4), "8999") Then
                        Return FormatISBNAdvanced(S, "##-####-###-#")
                    ElseIf modString.StringBetween("70000", Mid(S, 3, 5), "79999") Then
                        ' For S = "9075123456", "7512" misses both four-character ranges, and the
                        ' five-character slice "75123" lies within "70000" to "79999".
                        Return FormatISBNAdvanced(S, "##-#####-##-#")
                    ElseIf modString.StringBetween("800000", Mid(S, 3, 6), "849999") Then
                        ' For S = "9082123456", "8212" is below "8500", "82123" is outside "70000"
                        ' to "79999", and the six-character slice "821234" lies within "800000" to
                        ' "849999".
                        Return FormatISBNAdvanced(S, "##-######-#-#")
                    ElseIf modString.StringBetween("910000", Mid(S, 3, 6), "939999") Then
                        ' For S = "9092512345", "92" is neither "90" nor "94", every narrower
                        ' range misses, and "925123" lies within "910000" to "939999".
                        Return FormatISBNAdvanced(S, "##-######-#-#")
                    ElseIf modString.StringBetween("950000", Mid(S, 3, 6), "999999") Then
                        ' For S = "9096123456", "961234" lies within "950000" to "999999". It is
                        ' the last range in this block.
                        Return FormatISBNAdvanced(S, "##-######-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 2) = "91" Then
                    ' Prefix "91" block. The first test reads a one-character slice and selects
                    ' "##-#-######-#". For S = "9112345678", Mid(S, 3, 1) = "1" lies within "0" to
                    ' "1".
                    If modString.StringBetween("0", Mid(S, 3, 1), "1") Then
                        Return FormatISBNAdvanced(S, "##-#-######-#")
                    ElseIf modString.StringBetween("20", Mid(S, 3, 2), "49") Then
                        Return FormatISBNAdvanced(S, "##-##-#####-#")
                    ElseIf modString.StringBetween("500", Mid(S, 3, 3), "649") Then
                        Return FormatISBNAdvanced(S, "##-###-####-#")
                    ElseIf modString.StringBetween("7000", Mid(S, 3, 4), "7999") Then
                        Return FormatISBNAdvanced(S, "##-####-###-#")
                    ElseIf modString.StringBetween("85000", Mid(S, 3, 5), "94999") Then
                        ' For S = "9188123456", "8" is above "1", "88" above "49", "881" above
                        ' "649" and "8812" above "7999", so the five-character slice "88123" lies
                        ' within "85000" to "94999".
                        Return FormatISBNAdvanced(S, "##-#####-##-#")
                    ElseIf modString.StringBetween("970000", Mid(S, 3, 6), "999999") Then
                        Return FormatISBNAdvanced(S, "##-######-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 2) = "92" Then
                    ' Prefix "92" block. A single character from "0" to "5" at position 3 gives a
                    ' one-character second group. For S = "9231234567", "3" matches.
                    If modString.StringBetween("0", Mid(S, 3, 1), "5") Then
                        Return FormatISBNAdvanced(S, "##-#-######-#")
                    ElseIf modString.StringBetween("60", Mid(S, 3, 2), "79") Then
                        Return FormatISBNAdvanced(S, "##-##-#####-#")
                    ElseIf modString.StringBetween("800", Mid(S, 3, 3), "899") Then
                        ' For S = "9285123456", "8" is above "5" and "85" above "79", and "851"
                        ' lies within "800" to "899".
                        Return FormatISBNAdvanced(S, "##-###-####-#")
                    ElseIf modString.StringBetween("9000", Mid(S, 3, 4), "9499") Then
                        Return FormatISBNAdvanced(S, "##-####-###-#")
                    ElseIf modString.StringBetween("95000", Mid(S, 3, 5), "98999") Then
                        Return FormatISBNAdvanced(S, "##-#####-##-#")
                    ElseIf modString.StringBetween("990000", Mid(S, 3, 6), "999999") Then
                        Return FormatISBNAdvanced(S, "##-######-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 2) = "93" Then
                    ' Prefix "93" block. For S = "9361234567", "61" is above "09" and "612" above
                    ' "499", so "6123" lies within "5000" to "7999".
                    If modString.StringBetween("00", Mid(S, 3, 2), "09") Then
                        Return FormatISBNAdvanced(S, "##-##-#####-#")
                    ElseIf modString.StringBetween("100", Mid(S, 3, 3), "499") Then
                        Return FormatISBNAdvanced(S, "##-###-####-#")
                    ElseIf modString.StringBetween("5000", Mid(S, 3, 4), "7999") Then
                        Return FormatISBNAdvanced(S, "##-####-###-#")
                    ElseIf modString.StringBetween("80000", Mid(S, 3, 5), "94999") Then
                        Return FormatISBNAdvanced(S, "##-#####-##-#")
                    ElseIf modString.StringBetween("950000", Mid(S, 3, 6), "999999") Then
                        Return FormatISBNAdvanced(S, "##-######-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 2) = "94" Then
                    ' Prefix "94" block. The narrowest slice is three characters. For S =
                    ' "9412345678", Mid(S, 3, 3) = "123" lies within "000" to "599" and selects
                    ' "##-###-####-#".
                    If modString.StringBetween("000", Mid(S, 3, 3), "599") Then
                        Return FormatISBNAdvanced(S, "##-###-####-#")
                    ElseIf modString.StringBetween("6000", Mid(S, 3, 4), "8999") Then
                        Return FormatISBNAdvanced(S, "##-####-###-#")
                    ElseIf modString.StringBetween("90000", Mid(S, 3, 5), "99999") Then
                        ' For S = "9495123456", "951" is above "599" and "9512" above "8999", so
                        ' the five-character slice "95123" lies within "90000" to "99999".
                        Return FormatISBNAdvanced(S, "##-#####-##-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "600" Then
                    ' The three-character prefixes, "600" to "620" and "950" to "989", read slices
                    ' from position 4, and their masks open with a three-character group. No
                    ' branch exists for "610" or for "621" and above, so such strings reach the
                    ' final Else. For S = "6000512345", "05" lies within "00" to "09".
                    If modString.StringBetween("00", Mid(S, 4, 2), "09") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("100", Mid(S, 4, 3), "499") Then
                        ' For S = "6002512345", "25" is above "09", and the three-character slice
                        ' "251" lies within "100" to "499", giving "###-###-###-#".
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("5000", Mid(S, 4, 4), "8999") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("90000", Mid(S, 4, 5), "99999") Then
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "601" Then
                    If modString.StringBetween("00", Mid(S, 4, 2), "19") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("200", Mid(S, 4, 3), "699") Then
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("7000", Mid(S, 4, 4), "7999") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("80000", Mid(S, 4, 5), "84999") Then
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    ElseIf modString.StringBetween("85", Mid(S, 4, 2), "99") Then
                        ' Prefix "601": the two-character range "85" to "99" comes last. For S =
                        ' "6018712345", "87" misses "00" to "19", "871" is above "699", "8712"
                        ' above "7999" and "87123" above "84999", and then "87" lies within "85"
                        ' to "99".
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "602" Then
                    ' Prefix "602" block. For S = "6021512345", "15" lies within "00" to "17".
                    If modString.StringBetween("00", Mid(S, 4, 2), "17") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("18000", Mid(S, 4, 5), "19999") Then
                        ' For S = "6021812345", "18" is just above "17", and the five-character
                        ' slice "18123" lies within "18000" to "19999", selecting "###-#####-#-#".
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    ElseIf modString.StringBetween("200", Mid(S, 4, 3), "749") Then
                        ' For S = "6025512345", "55123" misses "18000" to "19999", and "551" lies
                        ' within "200" to "749".
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("7500", Mid(S, 4, 4), "9499") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("95000", Mid(S, 4, 5), "99999") Then
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "603" Then
                    ' Prefix "603" block. For S = "6038512345", "85" is above "49" and "851" above
                    ' "799", so "8512" lies within "8000" to "8999".
                    If modString.StringBetween("00", Mid(S, 4, 2), "49") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("500", Mid(S, 4, 3), "799") Then
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("8000", Mid(S, 4, 4), "8999") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("90000", Mid(S, 4, 5), "99999") Then
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "604" Then
                    ' Prefix "604" block. For S = "6042312345", "23" lies within "00" to "89",
                    ' giving "###-##-####-#".
                    If modString.StringBetween("00", Mid(S, 4, 2), "89") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("500", Mid(S, 4, 3), "979") Then
                        ' For S = "6049012345", "90" is above "89", and the three-character slice
                        ' "901" lies within "500" to "979".
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("90000", Mid(S, 4, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "605" Then
                    ' Prefix "605" block. There is no two-character test first. For S =
                    ' "6052341234", "234" lies within "100" to "399".
                    If modString.StringBetween("100", Mid(S, 4, 3), "399") Then
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("4000", Mid(S, 4, 4), "5999") Then
                        ' For S = "6054512345", "451" is above "399", and "4512" lies within
                        ' "4000" to "5999".
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("600000", Mid(S, 4, 5), "89999") Then
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    ElseIf modString.StringBetween("90", Mid(S, 4, 2), "99") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "606" Then
                    ' Prefix "606" block. For S = "6061512345", "15" lies within "10" to "49". A
                    ' slice starting "0" fits none of the ranges in this block.
                    If modString.StringBetween("10", Mid(S, 4, 2), "49") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("500", Mid(S, 4, 3), "799") Then
                        ' For S = "6066012345", "60" is above "49", and "601" lies within "500" to
                        ' "799".
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("80000", Mid(S, 4, 4), "9199") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("92000", Mid(S, 4, 5), "99999") Then
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "607" Then
                    ' Prefix "607" block. No test accepts a slice below "400", so strings such as
                    ' "6073…" come back unchanged. For S = "6075012345", "501" lies within "400"
                    ' to "749".
                    If modString.StringBetween("400", Mid(S, 4, 3), "749") Then
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("7500", Mid(S, 4, 4), "9499") Then
                        ' For S = "6078012345", "801" is above "749", and "8012" lies within
                        ' "7500" to "9499".
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("95000", Mid(S, 4, 5), "99999") Then
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "608" Then
                    ' Prefix "608" block. A single character from "7" to "9" at position 4 gives a
                    ' one-character second group. For S = "6088123456", "8" matches.
                    If modString.StringBetween("7", Mid(S, 4, 1), "9") Then
                        Return FormatISBNAdvanced(S, "###-#-#####-#")
                    ElseIf modString.StringBetween("010", Mid(S, 4, 2), "19") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("200", Mid(S, 4, 3), "449") Then
                        ' For S = "6083012345", the narrower tests reject "3" and "30", and the
                        ' three-character slice "301" lies within "200" to "449".
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("4500", Mid(S, 4, 4), "6499") Then
                        ' For S = "6085012345", "501" is above "449", and "5012" lies within
                        ' "4500" to "6499".
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("65000", Mid(S, 4, 5), "69999") Then
                        ' For S = "6086612345", "6612" is above "6499", and "66123" lies within
                        ' "65000" to "69999".
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "609" Then
                    ' Prefix "609" block. For S = "6094512345", "45" is above "39", and "451" lies
                    ' within "400" to "799".
                    If modString.StringBetween("00", Mid(S, 4, 2), "39") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("400", Mid(S, 4, 3), "799") Then
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("8000", Mid(S, 4, 4), "9499") Then
                        ' For S = "6098512345", "851" is above "799", and "8512" lies within
                        ' "8000" to "9499".
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("9500", Mid(S, 4, 5), "99999") Then
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "611" Then
                    If modString.StringBetween("0000000", Mid(S, 4, 5), "9999999") Then
                        Return FormatISBNAdvanced(S, "###-#######")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "612" Then
                    ' Prefix "612" block. The two-character test covers "50" to "99" and runs
                    ' first. For S = "6123512345", "35" is below "50", and "351" lies within "300"
                    ' to "399", giving "###-###-###-#".
                    If modString.StringBetween("50", Mid(S, 4, 2), "99") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("300", Mid(S, 4, 3), "399") Then
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("4000", Mid(S, 4, 4), "4499") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("45000", Mid(S, 4, 5), "49999") Then
                        ' For S = "6124612345", "46" is below "50", "461" above "399" and "4612"
                        ' above "4499", so "46123" lies within "45000" to "49999".
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "613" Then
                    ' Prefix "613": any single digit at position 4 selects "###-#-#####-#". For S
                    ' = "6135123456" that digit is "5".
                    If modString.StringBetween("0", Mid(S, 4, 1), "9") Then
                        Return FormatISBNAdvanced(S, "###-#-#####-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "614" Then
                    ' Prefix "614" block. For S = "6149712345", "97", "971" and "9712" miss, and
                    ' "97123" lies within "95000" to "99999".
                    If modString.StringBetween("00", Mid(S, 4, 2), "39") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("400", Mid(S, 4, 3), "799") Then
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("8000", Mid(S, 4, 4), "9499") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("95000", Mid(S, 4, 5), "99999") Then
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "615" Then
                    ' Prefix "615" block. Slices starting "9" match none of its ranges and come
                    ' back unchanged. For S = "6158512345", "85" is above "09", "851" above "499"
                    ' and "8512" above "7999", so "85123" lies within "80000" to "89999".
                    If modString.StringBetween("00", Mid(S, 4, 2), "09") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("100", Mid(S, 4, 3), "499") Then
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("5000", Mid(S, 4, 4), "7999") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("80000", Mid(S, 4, 5), "89999") Then
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "616" Then
                    ' Prefix "616" block. For S = "6163012345", "30" is above "19", and "301" lies
                    ' within "200" to "699".
                    If modString.StringBetween("00", Mid(S, 4, 2), "19") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("200", Mid(S, 4, 3), "699") Then
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("7000", Mid(S, 4, 4), "8999") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("90000", Mid(S, 4, 5), "99999") Then
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "617" Then
                    ' Prefix "617" block. For S = "6177712345", "77" is above "49" and "771" above
                    ' "699", so "7712" lies within "7000" to "8999".
                    If modString.StringBetween("00", Mid(S, 4, 2), "49") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("500", Mid(S, 4, 3), "699") Then
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("7000", Mid(S, 4, 4), "8999") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("90000", Mid(S, 4, 5), "99999") Then
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "618" Then
                    ' Prefix "618" block. For S = "6188812345", "8812" is above "7999", and
                    ' "88123" lies within "80000" to "99999".
                    If modString.StringBetween("00", Mid(S, 4, 2), "19") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("200", Mid(S, 4, 3), "499") Then
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("5000", Mid(S, 4, 4), "7999") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("80000", Mid(S, 4, 5), "99999") Then
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "619" Then
                    ' Prefix "619" block. Its two-character range stops at "14". For S =
                    ' "6191612345", "16" misses, and "161" lies within "150" to "699".
                    If modString.StringBetween("00", Mid(S, 4, 2), "14") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("150", Mid(S, 4, 3), "699") Then
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("7000", Mid(S, 4, 4), "8999") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("90000", Mid(S, 4, 5), "99999") Then
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "620" Then
                    ' Prefix "620": like "613", any single digit at position 4 selects
                    ' "###-#-#####-#". For S = "6207123456" that digit is "7".
                    If modString.StringBetween("0", Mid(S, 4, 1), "9") Then
                        Return FormatISBNAdvanced(S, "###-#-#####-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "950" Then
                    ' Prefix "950" block. For S = "9509912345", "99" is above "49", "991" above
                    ' "899" and "9912" above "9899", so "99123" lies within "99000" to "99999".
                    If modString.StringBetween("00", Mid(S, 4, 2), "49") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("500", Mid(S, 4, 3), "899") Then
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("9000", Mid(S, 4, 4), "9899") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("99000", Mid(S, 4, 5), "99999") Then
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "951" Then
                    ' Prefix "951" block. For S = "9518912345", "8" is above "1", "89" above "54"
                    ' and "891" just above "889", so "8912" lies within "8900" to "9499".
                    If modString.StringBetween("0", Mid(S, 4, 1), "1") Then
                        Return FormatISBNAdvanced(S, "###-#-#####-#")
                    ElseIf modString.StringBetween("20", Mid(S, 4, 2), "54") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("550", Mid(S, 4, 3), "889") Then
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("8900", Mid(S, 4, 4), "9499") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("95000", Mid(S, 4, 5), "99999") Then
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "952" Then
                    ' Prefix "952" block. Two-character ranges return after wider ones ("60" to
                    ' "65", "80" to "94"), but a value is still tried against every range listed
                    ' before them. For S = "9526312345", "63" misses "00" to "19", "631" misses
                    ' "200" to "499", "6312" misses "5000" to "5999", and then "63" lies within
                    ' "60" to "65".
                    If modString.StringBetween("00", Mid(S, 4, 2), "19") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("200", Mid(S, 4, 3), "499") Then
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("5000", Mid(S, 4, 4), "5999") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("60", Mid(S, 4, 2), "65") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("6600", Mid(S, 4, 4), "6699") Then
                        ' For S = "9526612345", "66" is just above "65", and "6612" lies within
                        ' "6600" to "6699".
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("67000", Mid(S, 4, 5), "69999") Then
                        ' For S = "9526812345", "6812" is above "6699", and "68123" lies within
                        ' "67000" to "69999".
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    ElseIf modString.StringBetween("7000", Mid(S, 4, 4), "7999") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("80", Mid(S, 4, 2), "94") Then
                        ' For S = "9528512345", "851", "8512" and "85123" miss every earlier
                        ' range, and "85" lies within "80" to "94".
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("9500", Mid(S, 4, 4), "9899") Then
                        ' For S = "9529612345", "96" is above "94", and "9612" lies within "9500"
                        ' to "9899".
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("99000", Mid(S, 4, 5), "99999") Then
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "953" Then
                    ' Prefix "953" block. A single-value one-character range: only "0" at position
                    ' 4 gives "###-#-#####-#".
                    If modString.StringBetween("0", Mid(S, 4, 1), "0") Then
                        Return FormatISBNAdvanced(S, "###-#-#####-#")
                    ElseIf modString.StringBetween("10", Mid(S, 4, 2), "14") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("150", Mid(S, 4, 3), "509") Then
                        ' For S = "9532012345", "2" is not "0" and "20" is above "14", so "201"
                        ' lies within "150" to "509".
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("51", Mid(S, 4, 2), "54") Then
                        ' For S = "9535212345", "521" is just above "509", and the two-character
                        ' slice "52" lies within "51" to "54".
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("55000", Mid(S, 4, 5), "59999") Then
                        ' For S = "9535612345", "56" is above "54", and "56123" lies within
                        ' "55000" to "59999".
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    ElseIf modString.StringBetween("6000", Mid(S, 4, 4), "9499") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("95000", Mid(S, 4, 5), "99999") Then
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "954" Then
                    ' Prefix "954" block. Its two-character range stops at "28", and "29…" slices
                    ' fit no range and come back unchanged. For S = "9549112345", "9112" lies
                    ' between the two four-character ranges, so "91123" lies within "90000" to
                    ' "92999".
                    If modString.StringBetween("00", Mid(S, 4, 2), "28") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("300", Mid(S, 4, 3), "799") Then
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("8000", Mid(S, 4, 4), "8999") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("9300", Mid(S, 4, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("90000", Mid(S, 4, 5), "92999") Then
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "955" Then
                    ' Prefix "955" block. For S = "9550512345", "05" is below "20" and "051" below
                    ' "550", so "0512" lies within "0000" to "1999".
                    If modString.StringBetween("20", Mid(S, 4, 2), "49") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("550", Mid(S, 4, 3), "799") Then
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("0000", Mid(S, 4, 4), "1999") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("8000", Mid(S, 4, 4), "9499") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("50000", Mid(S, 4, 5), "54999") Then
                        ' For S = "9555212345", "52" is above "49", "521" below "550" and "5212"
                        ' outside both four-character ranges, so "52123" lies within "50000" to
                        ' "54999".
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    ElseIf modString.StringBetween("95000", Mid(S, 4, 5), "99999") Then
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "956" Then
                    ' Prefix "956" block. For S = "9567512345", "75" and "751" miss, and "7512"
                    ' lies within "7000" to "9999".
                    If modString.StringBetween("00", Mid(S, 4, 2), "19") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("200", Mid(S, 4, 3), "699") Then
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("7000", Mid(S, 4, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "957" Then
                    ' Prefix "957" block. The two-character ranges have gaps ("03" to "04", "20",
                    ' "28" to "30"), and wider ranges fill them. For S = "9570312345", "03" is in
                    ' no two-character range, "031" is below "440", and "0312" lies within "0300"
                    ' to "0499".
                    If modString.StringBetween("00", Mid(S, 4, 2), "02") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("05", Mid(S, 4, 2), "19") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("21", Mid(S, 4, 2), "27") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("31", Mid(S, 4, 2), "43") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("440", Mid(S, 4, 3), "819") Then
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("0300", Mid(S, 4, 4), "0499") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("2000", Mid(S, 4, 4), "2099") Then
                        ' For S = "9572012345", "20" lies between "05" to "19" and "21" to "27",
                        ' "201" is below "440", and "2012" lies within "2000" to "2099".
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("8200", Mid(S, 4, 4), "9699") Then
                        ' For S = "9578512345", "85" is in no two-character range, "851" is above
                        ' "819", and "8512" lies within "8200" to "9699".
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("28000", Mid(S, 4, 5), "30999") Then
                        ' For S = "9572812345", "28" is in no two-character range, "2812" is in no
                        ' four-character range, and "28123" lies within "28000" to "30999".
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    ElseIf modString.StringBetween("97000", Mid(S, 4, 5), "99999") Then
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "958" Then
                    ' Prefix "958" block. For S = "9583412345", "34" lies within "00" to "56".
                    If modString.StringBetween("00", Mid(S, 4, 2), "56") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("600", Mid(S, 4, 3), "799") Then
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("8000", Mid(S, 4, 4), "9499") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("57000", Mid(S, 4, 5), "59999") Then
                        ' For S = "9585712345", "57" is above "56", "571" below "600" and "5712"
                        ' below "8000", so "57123" lies within "57000" to "59999".
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    ElseIf modString.StringBetween("95000", Mid(S, 4, 5), "99999") Then
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "959" Then
                    ' Prefix "959" block. For S = "9598712345", "87" and "871" miss and "8712" is
                    ' above "8499", so "87123" lies within "85000" to "99999".
                    If modString.StringBetween("00", Mid(S, 4, 2), "19") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("200", Mid(S, 4, 3), "699") Then
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("7000", Mid(S, 4, 4), "8499") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("85000", Mid(S, 4, 5), "99999") Then
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "960" Then
                    ' Prefix "960" block. For S = "9601512345", "15" lies within "00" to "19".
                    If modString.StringBetween("00", Mid(S, 4, 2), "19") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("93", Mid(S, 4, 2), "93") Then
                        ' A single-value range: for S = "9609312345" the slice "93" matches here
                        ' after missing "00" to "19".
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("200", Mid(S, 4, 3), "659") Then
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("690", Mid(S, 4, 3), "699") Then
                        ' For S = "9606912345", "691" is above "659" and lies within "690" to
                        ' "699".
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("6600", Mid(S, 4, 4), "6899") Then
                        ' For S = "9606712345", "671" falls between the two three-character
                        ' ranges, and "6712" lies within "6600" to "6899".
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("7000", Mid(S, 4, 4), "8499") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("9400", Mid(S, 4, 4), "9799") Then
                        ' For S = "9609512345", "951" is in no three-character range, and "9512"
                        ' misses "6600" to "8499" but lies within "9400" to "9799".
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("85000", Mid(S, 4, 5), "92999") Then
                        ' For S = "9608712345", "8712" lies between "8499" and "9400", so "87123"
                        ' lies within "85000" to "92999".
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    ElseIf modString.StringBetween("98000", Mid(S, 4, 5), "99999") Then
                        ' For S = "9609812345", "9812" is past "9799", and "98123" lies within
                        ' "98000" to "99999".
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "961" Then
                    ' Prefix "961" block. For S = "9619112345", "9112" is above "8999", and
                    ' "91123" lies within "90000" to "94999".
                    If modString.StringBetween("00", Mid(S, 4, 2), "19") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("200", Mid(S, 4, 3), "599") Then
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("6000", Mid(S, 4, 4), "8999") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("90000", Mid(S, 4, 5), "94999") Then
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    ElseIf modString.StringBetween("950000", Mid(S, 4, 7), "9999999") Then
                        Return FormatISBNAdvanced(S, "###-#######")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "962" Then
                    If modString.StringBetween("00", Mid(S, 4, 2), "19") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("200", Mid(S, 4, 3), "699") Then
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("900", Mid(S, 4, 3), "999") Then
                        ' Prefix "962": for S = "9629512345", "951" lies within "900" to "999".
                        ' Three-character ranges are all tried before any four-character one.
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("7000", Mid(S, 4, 4), "8499") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("8700", Mid(S, 4, 4), "8999") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("85000", Mid(S, 4, 5), "86999") Then
                        ' For S = "9628612345", "861" is in neither three-character range, and
                        ' "8612" lies between "8499" and "8700", so "86123" lies within "85000" to
                        ' "86999".
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "963" Then
                    ' Prefix "963" block. For S = "9638612345", "8612" is above "8499" and below
                    ' "9000", so "86123" lies within "85000" to "89999".
                    If modString.StringBetween("00", Mid(S, 4, 2), "19") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("200", Mid(S, 4, 3), "699") Then
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("7000", Mid(S, 4, 4), "8499") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("9000", Mid(S, 4, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("85000", Mid(S, 4, 5), "89999") Then
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "964" Then
                    ' Prefix "964" block. For S = "9642612345", "26" is above "14", "261" falls
                    ' between "249" and "300", and "2612" lies within "2500" to "2999".
                    If modString.StringBetween("00", Mid(S, 4, 2), "14") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("150", Mid(S, 4, 3), "249") Then
                        ' For S = "9641612345", "16" is just above "14", and "161" lies within
                        ' "150" to "249".
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("300", Mid(S, 4, 3), "549") Then
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("970", Mid(S, 4, 3), "989") Then
                        ' For S = "9649712345", "971" lies within "970" to "989", giving
                        ' "###-###-###-#".
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("2500", Mid(S, 4, 4), "2999") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("5500", Mid(S, 4, 4), "8999") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("9900", Mid(S, 4, 4), "9999") Then
                        ' For S = "9649912345", "991" is above "989", and "9912" lies within
                        ' "9900" to "9999".
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("99000", Mid(S, 4, 5), "96999") Then
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "965" Then
                    ' Prefix "965" block. For S = "9657212345", "72" and "721" miss, and "7212"
                    ' lies within "7000" to "7999".
                    If modString.StringBetween("00", Mid(S, 4, 2), "19") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("200", Mid(S, 4, 3), "599") Then
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("7000", Mid(S, 4, 4), "7999") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("90000", Mid(S, 4, 5), "99999") Then
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    ElseIf modString.StringBetween("6000000", Mid(S, 4, 5), "6999999") Then
                        Return FormatISBNAdvanced(S, "###-#######")
                    ElseIf modString.StringBetween("8000000", Mid(S, 4, 5), "8999999") Then
                        Return FormatISBNAdvanced(S, "###-#######")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "966" Then
                    ' Prefix "966" block. For S = "9660512345", "05" lies within "00" to "14".
                    If modString.StringBetween("00", Mid(S, 4, 2), "14") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("170", Mid(S, 4, 3), "199") Then
                        ' For S = "9661812345", "18" is above "14", and "181" lies within "170" to
                        ' "199".
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("300", Mid(S, 4, 3), "699") Then
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("1500", Mid(S, 4, 4), "1699") Then
                        ' For S = "9661512345", "15" is above "14" and "151" is in no
                        ' three-character range, so "1512" lies within "1500" to "1699".
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("2000", Mid(S, 4, 4), "2999") Then
                        ' For S = "9662512345", "251" falls between "199" and "300", and "2512"
                        ' lies within "2000" to "2999".
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("7000", Mid(S, 4, 4), "8999") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("90000", Mid(S, 4, 5), "99999") Then
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "967" Then
                    ' Prefix "967" block. Only the slice "00" passes the first test. For S =
                    ' "9670112345", "01" fits neither two-character range, "011" fits neither
                    ' three-character range, and "0112" lies within "0100" to "0999".
                    If modString.StringBetween("00", Mid(S, 4, 2), "00") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("60", Mid(S, 4, 2), "89") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("300", Mid(S, 4, 3), "499") Then
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("900", Mid(S, 4, 3), "989") Then
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("0100", Mid(S, 4, 4), "0999") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("5000", Mid(S, 4, 4), "5999") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("9900", Mid(S, 4, 4), "9989") Then
                        ' For S = "9679951234", "995" is above "989", and "9951" lies within
                        ' "9900" to "9989".
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("10000", Mid(S, 4, 5), "19999") Then
                        ' For S = "9671512345", "1512" is in none of the four-character ranges,
                        ' and "15123" lies within "10000" to "19999".
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    ElseIf modString.StringBetween("99900", Mid(S, 4, 5), "99999") Then
                        ' For S = "9679991234", "9991" is just above "9989", and "99912" lies
                        ' within "99900" to "99999".
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "968" Then
                    ' Prefix "968" block. Its first range starts at "01", and slices "8000" to
                    ' "8999" fit nothing. For S = "9689512345", "95" is above "39" and "951" above
                    ' "499", so "9512" lies within "9000" to "9999".
                    If modString.StringBetween("01", Mid(S, 4, 2), "39") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("400", Mid(S, 4, 3), "499") Then
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("5000", Mid(S, 4, 4), "7999") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("9000", Mid(S, 4, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "950" Then
                    If modString.StringBetween("0", Mid(S, 4, 1), "1") Then
                        Return FormatISBNAdvanced(S, "###-#-#####-#")
                    ElseIf modString.StringBetween("20", Mid(S, 4, 2), "39") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("400", Mid(S, 4, 3), "799") Then
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("8000", Mid(S, 4, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "970" Then
                    ' Prefix "970" block. For S = "9702512345", "25" lies within "01" to "59".
                    If modString.StringBetween("01", Mid(S, 4, 2), "59") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("600", Mid(S, 4, 3), "899") Then
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("9000", Mid(S, 4, 4), "9099") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("9700", Mid(S, 4, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("91000", Mid(S, 4, 5), "96999") Then
                        ' For S = "9709312345", "9312" falls between "9099" and "9700", so "93123"
                        ' lies within "91000" to "96999".
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "971" Then
                    ' Prefix "971" block. The two-character ranges are scattered, so many values
                    ' are decided by wider slices. For S = "9710212345", "02" matches the single
                    ' value "02".
                    If modString.StringBetween("02", Mid(S, 4, 2), "02") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("06", Mid(S, 4, 2), "09") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("10", Mid(S, 4, 2), "49") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("97", Mid(S, 4, 2), "98") Then
                        ' For S = "9719712345", "97" misses the lower two-character ranges and
                        ' lies within "97" to "98".
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("000", Mid(S, 4, 3), "015") Then
                        ' For S = "9710101234", "01" fits no two-character range, and "010" lies
                        ' within "000" to "015".
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("500", Mid(S, 4, 3), "849") Then
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("0160", Mid(S, 4, 4), "0199") Then
                        ' For S = "9710171234", "017" is above "015", and "0171" lies within
                        ' "0160" to "0199".
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("0300", Mid(S, 4, 4), "0599") Then
                        ' For S = "9710412345", "041" fits neither three-character range, and
                        ' "0412" lies within "0300" to "0599".
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("8500", Mid(S, 4, 4), "9099") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("9600", Mid(S, 4, 4), "9699") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("9900", Mid(S, 4, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("91000", Mid(S, 4, 5), "95999") Then
                        ' For S = "9719312345", "9312" is in none of the four-character ranges,
                        ' and "93123" lies within "91000" to "95999".
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "972" Then
                    ' Prefix "972" block. For S = "9726012345", "6" is above "1" and "60" above
                    ' "54", so "601" lies within "550" to "799".
                    If modString.StringBetween("0", Mid(S, 4, 1), "1") Then
                        Return FormatISBNAdvanced(S, "###-#-#####-#")
                    ElseIf modString.StringBetween("20", Mid(S, 4, 2), "54") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("550", Mid(S, 4, 3), "799") Then
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("8000", Mid(S, 4, 4), "9499") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("95000", Mid(S, 4, 5), "99999") Then
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "973" Then
                    ' Prefix "973" block. Only "0" passes the one-character test.
                    If modString.StringBetween("0", Mid(S, 4, 1), "0") Then
                        Return FormatISBNAdvanced(S, "###-#-#####-#")
                    ElseIf modString.StringBetween("20", Mid(S, 4, 2), "54") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("100", Mid(S, 4, 3), "169") Then
                        ' For S = "9731212345", "1" is not "0" and "12" is below "20", so "121"
                        ' lies within "100" to "169".
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("550", Mid(S, 4, 3), "759") Then
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("1700", Mid(S, 4, 4), "1999") Then
                        ' For S = "9731812345", "181" is above "169", and "1812" lies within
                        ' "1700" to "1999".
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("7600", Mid(S, 4, 4), "8499") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("8900", Mid(S, 4, 4), "9499") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("85000", Mid(S, 4, 5), "88999") Then
                        ' For S = "9738612345", "8612" lies between "8499" and "8900", so "86123"
                        ' lies within "85000" to "88999".
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    ElseIf modString.StringBetween("95000", Mid(S, 4, 5), "99999") Then
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "974" Then
                    ' Prefix "974" block. For S = "9749212345", "9212" fits neither four-character
                    ' range and "92123" misses "85000" to "89999", so the next five-character
                    ' range, "90000" to "94999", takes it.
                    If modString.StringBetween("00", Mid(S, 4, 2), "19") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("200", Mid(S, 4, 3), "699") Then
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("7000", Mid(S, 4, 4), "8499") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("9500", Mid(S, 4, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("85000", Mid(S, 4, 5), "89999") Then
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    ElseIf modString.StringBetween("90000", Mid(S, 4, 5), "94999") Then
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "975" Then
                    ' Prefix "975" block. Its two-character range starts at "02". For S =
                    ' "9751512345", "15" selects "###-##-####-#".
                    If modString.StringBetween("02", Mid(S, 4, 2), "24") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("250", Mid(S, 4, 3), "599") Then
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("990", Mid(S, 4, 3), "999") Then
                        ' For S = "9759912345", "991" lies within "990" to "999" before any
                        ' four-character test runs.
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("6000", Mid(S, 4, 4), "9199") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("00000", Mid(S, 4, 5), "01999") Then
                        ' For S = "9750012345", "00" is below "02", "001" and "0012" miss, and
                        ' "00123" lies within "00000" to "01999".
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    ElseIf modString.StringBetween("92000", Mid(S, 4, 5), "98999") Then
                        ' For S = "9759512345", "9512" is above "9199", and "95123" lies within
                        ' "92000" to "98999".
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "976" Then
                    ' Prefix "976" block. For S = "9762123456", "2" lies within "0" to "3", giving
                    ' "###-#-#####-#".
                    If modString.StringBetween("0", Mid(S, 4, 1), "3") Then
                        Return FormatISBNAdvanced(S, "###-#-#####-#")
                    ElseIf modString.StringBetween("40", Mid(S, 4, 2), "59") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("600", Mid(S, 4, 3), "799") Then
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("8000", Mid(S, 4, 4), "9499") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("95000", Mid(S, 4, 5), "99999") Then
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "977" Then
                    If modString.StringBetween("00", Mid(S, 4, 2), "19") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("200", Mid(S, 4, 3), "499") Then
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("700", Mid(S, 4, 3), "999") Then
                        ' Prefix "977": for S = "9777512345", "751" lies within "700" to "999". It
                        ' is accepted before the four-character test.
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("5000", Mid(S, 4, 4), "6999") Then
                        ' For S = "9775512345", "551" falls between "499" and "700", and "5512"
                        ' lies within "5000" to "6999".
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "978" Then
                    ' Prefix "978" block, applied to ten-character input. For S = "9783512345",
                    ' "351" and "3512" miss every narrower range, and "35123" lies within "30000"
                    ' to "79999".
                    If modString.StringBetween("000", Mid(S, 4, 3), "199") Then
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("900", Mid(S, 4, 3), "999") Then
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("2000", Mid(S, 4, 4), "2999") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("8000", Mid(S, 4, 4), "8999") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("30000", Mid(S, 4, 5), "79999") Then
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "979" Then
                    ' Prefix "979" block. For S = "9792512345", "25" lies within "20" to "29".
                    If modString.StringBetween("20", Mid(S, 4, 2), "29") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("000", Mid(S, 4, 3), "099") Then
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("400", Mid(S, 4, 3), "799") Then
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("1000", Mid(S, 4, 4), "1499") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("3000", Mid(S, 4, 4), "3999") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("8000", Mid(S, 4, 4), "9499") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("15000", Mid(S, 4, 5), "19999") Then
                        ' For S = "9791612345", "16" is below "20", "161" fits no three-character
                        ' range and "1612" fits no four-character range, so "16123" lies within
                        ' "15000" to "19999".
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    ElseIf modString.StringBetween("95000", Mid(S, 4, 5), "99999") Then
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "980" Then
                    ' Prefix "980" block. For S = "9806512345", "65" and "651" miss, and "6512"
                    ' lies within "6000" to "9999".
                    If modString.StringBetween("00", Mid(S, 4, 2), "19") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("200", Mid(S, 4, 3), "599") Then
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("6000", Mid(S, 4, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "981" Then
                    ' Prefix "981" block. For S = "9811512345", "15" is above "11" and "151" below
                    ' "200", so "1512" lies within "1200" to "1999".
                    If modString.StringBetween("00", Mid(S, 4, 2), "11") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("200", Mid(S, 4, 3), "289") Then
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("1200", Mid(S, 4, 4), "1999") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("2900", Mid(S, 4, 4), "9999") Then
                        ' For S = "9813512345", "351" is above "289", and "3512" lies within
                        ' "2900" to "9999".
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "982" Then
                    If modString.StringBetween("00", Mid(S, 4, 2), "09") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("70", Mid(S, 4, 2), "89") Then
                        ' Prefix "982": for S = "9827512345", "75" misses "00" to "09" and lies
                        ' within "70" to "89".
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("100", Mid(S, 4, 3), "699") Then
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("9000", Mid(S, 4, 4), "9799") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("98000", Mid(S, 4, 5), "99999") Then
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "983" Then
                    ' Prefix "983" block. For S = "9830012345", "00" lies within "00" to "01".
                    If modString.StringBetween("00", Mid(S, 4, 2), "01") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("45", Mid(S, 4, 2), "49") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("50", Mid(S, 4, 2), "79") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("020", Mid(S, 4, 3), "199") Then
                        ' For S = "9830512345", "05" fits no two-character range, and "051" lies
                        ' within "020" to "199".
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("800", Mid(S, 4, 3), "899") Then
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("2000", Mid(S, 4, 4), "3999") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("9000", Mid(S, 4, 4), "9899") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("40000", Mid(S, 4, 5), "44999") Then
                        ' For S = "9834112345", "41", "411" and "4112" fit no narrower range, and
                        ' "41123" lies within "40000" to "44999".
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    ElseIf modString.StringBetween("99000", Mid(S, 4, 5), "99999") Then
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "984" Then
                    ' Prefix "984" block. For S = "9845512345", "55" is above "39", and "551" lies
                    ' within "400" to "799".
                    If modString.StringBetween("00", Mid(S, 4, 2), "39") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("400", Mid(S, 4, 3), "799") Then
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("8000", Mid(S, 4, 4), "8999") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("90000", Mid(S, 4, 5), "99999") Then
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "985" Then
                    ' Prefix "985" block. For S = "9856512345", "65" and "651" miss, and "6512"
                    ' lies within "6000" to "8999".
                    If modString.StringBetween("00", Mid(S, 4, 2), "39") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("400", Mid(S, 4, 3), "599") Then
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("6000", Mid(S, 4, 4), "8999") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("90000", Mid(S, 4, 5), "99999") Then
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "986" Then
                    ' Prefix "986" block. For S = "9865612345", "56" is above "11" and "561" above
                    ' "559", so "5612" lies within "5600" to "7999".
                    If modString.StringBetween("00", Mid(S, 4, 2), "11") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("120", Mid(S, 4, 3), "559") Then
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("5600", Mid(S, 4, 4), "7999") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("80000", Mid(S, 4, 5), "99999") Then
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "986" Then
                    If modString.StringBetween("00", Mid(S, 4, 2), "11") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("120", Mid(S, 4, 3), "559") Then
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("5600", Mid(S, 4, 4), "7999") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("80000", Mid(S, 4, 5), "99999") Then
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "987" Then
                    ' Prefix "987" block. For S = "9873512345", "35" lies within "30" to "49".
                    ' Slices starting "2" fit neither two-character range.
                    If modString.StringBetween("00", Mid(S, 4, 2), "09") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("30", Mid(S, 4, 2), "49") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("500", Mid(S, 4, 3), "899") Then
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("1000", Mid(S, 4, 4), "1999") Then
                        ' For S = "9871512345", "15" fits no two-character range and "151" is
                        ' below "500", so "1512" lies within "1000" to "1999".
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("9000", Mid(S, 4, 4), "9499") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("20000", Mid(S, 4, 5), "29999") Then
                        ' For S = "9872512345", "2512" is in neither four-character range, and
                        ' "25123" lies within "20000" to "29999".
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    ElseIf modString.StringBetween("95000", Mid(S, 4, 5), "99999") Then
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "988" Then
                    ' Prefix "988" block. For S = "9881612345", "16" is above "14", "161" below
                    ' "200" and "1612" below "8000", so "16123" lies within "15000" to "19999".
                    If modString.StringBetween("00", Mid(S, 4, 2), "14") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("200", Mid(S, 4, 3), "799") Then
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("8000", Mid(S, 4, 4), "9699") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("15000", Mid(S, 4, 5), "19999") Then
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    ElseIf modString.StringBetween("97000", Mid(S, 4, 5), "99999") Then
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 3) = "989" Then
                    ' Prefix "989" block. For S = "9899612345", "9", "96", "961" and "9612" all
                    ' miss, and "96123" lies within "95000" to "99999".
                    If modString.StringBetween("0", Mid(S, 4, 1), "1") Then
                        Return FormatISBNAdvanced(S, "###-#-#####-#")
                    ElseIf modString.StringBetween("20", Mid(S, 4, 2), "54") Then
                        Return FormatISBNAdvanced(S, "###-##-####-#")
                    ElseIf modString.StringBetween("550", Mid(S, 4, 3), "799") Then
                        Return FormatISBNAdvanced(S, "###-###-###-#")
                    ElseIf modString.StringBetween("8000", Mid(S, 4, 4), "9499") Then
                        Return FormatISBNAdvanced(S, "###-####-##-#")
                    ElseIf modString.StringBetween("95000", Mid(S, 4, 5), "99999") Then
                        Return FormatISBNAdvanced(S, "###-#####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9927" Or Left(S, 4) = "9928" Then
                    ' One block serves two four-character prefixes through Or. Slices start at
                    ' position 5, and masks open with a four-character group. For S =
                    ' "9928212345", "21" is above "09", and "212" lies within "100" to "399".
                    ' Slices starting "5" to "9" fit nothing here.
                    If modString.StringBetween("00", Mid(S, 5, 2), "09") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("100", Mid(S, 5, 3), "399") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("4000", Mid(S, 5, 4), "4999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9929" Then
                    ' Prefix "9929" block. For S = "9929451234", "4" is above "3", and "45" lies
                    ' within "40" to "54", giving "####-##-###-#".
                    If modString.StringBetween("0", Mid(S, 5, 1), "3") Then
                        Return FormatISBNAdvanced(S, "####-#-####-#")
                    ElseIf modString.StringBetween("40", Mid(S, 5, 2), "54") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("550", Mid(S, 5, 3), "799") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("8000", Mid(S, 5, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9930" Then
                    ' Prefix "9930" block. For S = "9930941234", "94" is above "49" and "941"
                    ' above "939", so "9412" lies within "9400" to "9999".
                    If modString.StringBetween("00", Mid(S, 5, 2), "49") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("500", Mid(S, 5, 3), "939") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("9400", Mid(S, 5, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9931" Then
                    ' Prefix "9931" block. For S = "9931351234", "35" is above "29", and "351"
                    ' lies within "300" to "899".
                    If modString.StringBetween("00", Mid(S, 5, 2), "29") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("300", Mid(S, 5, 3), "899") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("9000", Mid(S, 5, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9932" Then
                    ' Prefix "9932" block. For S = "9932860123", "86" is above "39" and "860"
                    ' above "849", so "8601" lies within "8500" to "9999".
                    If modString.StringBetween("00", Mid(S, 5, 2), "39") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("400", Mid(S, 5, 3), "849") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("8500", Mid(S, 5, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9932" Then
                    If modString.StringBetween("00", Mid(S, 5, 2), "39") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("400", Mid(S, 5, 3), "849") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("8500", Mid(S, 5, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9933" Then
                    ' Prefix "9933" block. Slices starting "1" to "3" fit no range and come back
                    ' unchanged. For S = "9933601234", "60" is above "54", and "601" lies within
                    ' "550" to "799".
                    If modString.StringBetween("0", Mid(S, 5, 1), "0") Then
                        Return FormatISBNAdvanced(S, "####-#-####-#")
                    ElseIf modString.StringBetween("40", Mid(S, 5, 2), "54") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("550", Mid(S, 5, 3), "799") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("8000", Mid(S, 5, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9934" Then
                    ' Prefix "9934" block. For S = "9934251234", "2" is not "0", and "25" lies
                    ' within "10" to "49".
                    If modString.StringBetween("0", Mid(S, 5, 1), "0") Then
                        Return FormatISBNAdvanced(S, "####-#-####-#")
                    ElseIf modString.StringBetween("10", Mid(S, 5, 2), "49") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("500", Mid(S, 5, 3), "799") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("8000", Mid(S, 5, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9935" Then
                    ' Prefix "9935" block. For S = "9935921234", "92" and "921" miss, and "9212"
                    ' lies within "9000" to "9999".
                    If modString.StringBetween("0", Mid(S, 5, 1), "0") Then
                        Return FormatISBNAdvanced(S, "####-#-####-#")
                    ElseIf modString.StringBetween("10", Mid(S, 5, 2), "39") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("400", Mid(S, 5, 3), "899") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("9000", Mid(S, 5, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9936" Then
                    ' Prefix "9936" block. For S = "9936123456", "1" lies within "0" to "1",
                    ' giving "####-#-####-#".
                    If modString.StringBetween("0", Mid(S, 5, 1), "1") Then
                        Return FormatISBNAdvanced(S, "####-#-####-#")
                    ElseIf modString.StringBetween("20", Mid(S, 5, 2), "39") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("400", Mid(S, 5, 3), "799") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("8000", Mid(S, 5, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9937" Then
                    ' Prefix "9937" block. For S = "9937351234", "3" is above "2", and "35" lies
                    ' within "30" to "49".
                    If modString.StringBetween("0", Mid(S, 5, 1), "2") Then
                        Return FormatISBNAdvanced(S, "####-#-####-#")
                    ElseIf modString.StringBetween("30", Mid(S, 5, 2), "49") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("500", Mid(S, 5, 3), "799") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("8000", Mid(S, 5, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9938" Then
                    ' Prefix "9938" block. For S = "9938901234", "90" is above "79", and "901"
                    ' lies within "800" to "949".
                    If modString.StringBetween("00", Mid(S, 5, 2), "79") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("800", Mid(S, 5, 3), "949") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("9500", Mid(S, 5, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9939" Then
                    ' Prefix "9939" block. For S = "9939551234", "5" is above "4", and "55" lies
                    ' within "50" to "79".
                    If modString.StringBetween("0", Mid(S, 5, 1), "4") Then
                        Return FormatISBNAdvanced(S, "####-#-####-#")
                    ElseIf modString.StringBetween("50", Mid(S, 5, 2), "79") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("800", Mid(S, 5, 3), "899") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("9000", Mid(S, 5, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9940" Then
                    ' Prefix "9940" block. For S = "9940601234", "60" is above "49", and "601"
                    ' lies within "500" to "899".
                    If modString.StringBetween("0", Mid(S, 5, 1), "1") Then
                        Return FormatISBNAdvanced(S, "####-#-####-#")
                    ElseIf modString.StringBetween("20", Mid(S, 5, 2), "49") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("500", Mid(S, 5, 3), "899") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("9000", Mid(S, 5, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9941" Then
                    ' Prefix "9941" block. For S = "9941951234", "95" and "951" miss, and "9512"
                    ' lies within "9000" to "9999".
                    If modString.StringBetween("0", Mid(S, 5, 1), "0") Then
                        Return FormatISBNAdvanced(S, "####-#-####-#")
                    ElseIf modString.StringBetween("10", Mid(S, 5, 2), "39") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("400", Mid(S, 5, 3), "899") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("9000", Mid(S, 5, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9942" Then
                    ' Prefix "9942" block. For S = "9942986123", "98" is above "89" and "986"
                    ' above "984", so "9861" lies within "9850" to "9999".
                    If modString.StringBetween("00", Mid(S, 5, 2), "89") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("900", Mid(S, 5, 3), "984") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("9850", Mid(S, 5, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9943" Then
                    ' Prefix "9943" block. For S = "9943512345", "51" is above "29" and "512"
                    ' above "399", so "5123" lies within "4000" to "9999".
                    If modString.StringBetween("00", Mid(S, 5, 2), "29") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("300", Mid(S, 5, 3), "399") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("4000", Mid(S, 5, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9944" Then
                    ' Prefix "9944" block. Ranges of three widths interleave. For S =
                    ' "9944051234", "05" fits neither two-character range and "051" fits no
                    ' three-character range, so "0512" lies within "0000" to "0999". For S =
                    ' "9944212345", "212" lies within "100" to "499".
                    If modString.StringBetween("60", Mid(S, 5, 2), "69") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("80", Mid(S, 5, 2), "89") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("100", Mid(S, 5, 3), "499") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("700", Mid(S, 5, 3), "799") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("900", Mid(S, 5, 3), "999") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("0000", Mid(S, 5, 4), "0999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    ElseIf modString.StringBetween("5000", Mid(S, 5, 4), "5999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If
                ElseIf Left(S, 4) = "9945" Then
                    ' Prefix "9945" block. For S = "9945031234", "03" fits none of "00", "08" to
                    ' "39" or "57", and "031" lies within "010" to "079". For S = "9945561234",
                    ' "561" lies within "400" to "569".
                    If modString.StringBetween("00", Mid(S, 5, 2), "00") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("08", Mid(S, 5, 2), "39") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("57", Mid(S, 5, 2), "57") Then
                        ' A single-value range: for S = "9945571234" the slice "57" matches here,
                        ' after missing "00" and "08" to "39".
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("010", Mid(S, 5, 3), "079") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("400", Mid(S, 5, 3), "569") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("580", Mid(S, 5, 3), "849") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("8500", Mid(S, 5, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9946" Then
                    ' Prefix "9946" block. For S = "9946301234", "3" is above "1", and "30" lies
                    ' within "20" to "39".
                    If modString.StringBetween("0", Mid(S, 5, 1), "1") Then
                        Return FormatISBNAdvanced(S, "####-#-####-#")
                    ElseIf modString.StringBetween("20", Mid(S, 5, 2), "39") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("400", Mid(S, 5, 3), "899") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("9000", Mid(S, 5, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9947" Then
                    ' Prefix "9947" block. For S = "9947851234", "85" is above "79", and "851"
                    ' lies within "800" to "999". No four-character test exists here.
                    If modString.StringBetween("0", Mid(S, 5, 1), "1") Then
                        Return FormatISBNAdvanced(S, "####-#-####-#")
                    ElseIf modString.StringBetween("20", Mid(S, 5, 2), "79") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("800", Mid(S, 5, 3), "999") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9948" Then
                    ' Prefix "9948" block. For S = "9948501234", "50" is above "39", and "501"
                    ' lies within "400" to "849".
                    If modString.StringBetween("00", Mid(S, 5, 2), "39") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("400", Mid(S, 5, 3), "849") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("8500", Mid(S, 5, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9949" Then
                    ' Prefix "9949" block. For S = "9949051234", "0" matches the single-value
                    ' one-character range and gives "####-#-####-#".
                    If modString.StringBetween("0", Mid(S, 5, 1), "0") Then
                        Return FormatISBNAdvanced(S, "####-#-####-#")
                    ElseIf modString.StringBetween("10", Mid(S, 5, 2), "39") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("400", Mid(S, 5, 3), "899") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("9000", Mid(S, 5, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9950" Then
                    ' Prefix "9950" block. For S = "9950871234", "871" is above "849", and "8712"
                    ' lies within "8500" to "9999".
                    If modString.StringBetween("00", Mid(S, 5, 2), "29") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("300", Mid(S, 5, 3), "849") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("8500", Mid(S, 5, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9951" Then
                    ' Prefix "9951" block. For S = "9951451234", "45" is above "39", and "451"
                    ' lies within "400" to "849".
                    If modString.StringBetween("00", Mid(S, 5, 2), "39") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("400", Mid(S, 5, 3), "849") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("8500", Mid(S, 5, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9952" Then
                    ' Prefix "9952" block. For S = "9952851234", "85" and "851" miss, and "8512"
                    ' lies within "8000" to "9999".
                    If modString.StringBetween("0", Mid(S, 5, 1), "1") Then
                        Return FormatISBNAdvanced(S, "####-#-####-#")
                    ElseIf modString.StringBetween("20", Mid(S, 5, 2), "39") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("400", Mid(S, 5, 3), "799") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("8000", Mid(S, 5, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9953" Then
                    ' Prefix "9953" block. For S = "9953451234", "45" fits neither two-character
                    ' range, and "451" lies within "400" to "599".
                    If modString.StringBetween("0", Mid(S, 5, 1), "0") Then
                        Return FormatISBNAdvanced(S, "####-#-####-#")
                    ElseIf modString.StringBetween("10", Mid(S, 5, 2), "39") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("60", Mid(S, 5, 2), "89") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("400", Mid(S, 5, 3), "599") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("9000", Mid(S, 5, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9954" Then
                    ' Prefix "9954" block. For S = "9954701234", "70" lies within "60" to "89". It
                    ' is accepted before the three-character range "400" to "799" is tried.
                    If modString.StringBetween("0", Mid(S, 5, 1), "1") Then
                        Return FormatISBNAdvanced(S, "####-#-####-#")
                    ElseIf modString.StringBetween("20", Mid(S, 5, 2), "39") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("60", Mid(S, 5, 2), "89") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("400", Mid(S, 5, 3), "799") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("8000", Mid(S, 5, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9955" Then
                    ' Prefix "9955" block. For S = "9955651234", "65" lies within "60" to "89".
                    ' For S = "9955501234", "50" fits neither two-character range, and "501" lies
                    ' within "400" to "929".
                    If modString.StringBetween("00", Mid(S, 5, 2), "39") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("60", Mid(S, 5, 2), "89") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("400", Mid(S, 5, 3), "929") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("9300", Mid(S, 5, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9956" Then
                    ' Prefix "9956" block. For S = "9956151234", "1" is not "0", and "15" lies
                    ' within "10" to "39".
                    If modString.StringBetween("0", Mid(S, 5, 1), "0") Then
                        Return FormatISBNAdvanced(S, "####-#-####-#")
                    ElseIf modString.StringBetween("10", Mid(S, 5, 2), "39") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("400", Mid(S, 5, 3), "899") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("9000", Mid(S, 5, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9957" Then
                    ' Prefix "9957" block. For S = "9957901234", "90" lies within "88" to "99".
                    ' For S = "9957861234", "86" fits no two-character range, and "8612" lies
                    ' within "8500" to "8799".
                    If modString.StringBetween("00", Mid(S, 5, 2), "39") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("70", Mid(S, 5, 2), "84") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("88", Mid(S, 5, 2), "99") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("400", Mid(S, 5, 3), "699") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("8500", Mid(S, 5, 4), "8799") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9958" Then
                    ' Prefix "9958" block. For S = "9958051234", "05" misses all two-character
                    ' ranges, and "051" lies within "040" to "089".
                    If modString.StringBetween("00", Mid(S, 5, 2), "03") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("10", Mid(S, 5, 2), "18") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("20", Mid(S, 5, 2), "49") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("040", Mid(S, 5, 3), "089") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("500", Mid(S, 5, 3), "899") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("0900", Mid(S, 5, 4), "0999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    ElseIf modString.StringBetween("1900", Mid(S, 5, 4), "1999") Then
                        ' For S = "9958191234", "19" is above "18" and below "20", and "191" fits
                        ' neither three-character range, so "1912" lies within "1900" to "1999".
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    ElseIf modString.StringBetween("9000", Mid(S, 5, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9959" Then
                    ' Prefix "9959" block. For S = "9959971234", "9712" is above "9699", and the
                    ' second three-character test accepts "971" within "970" to "979".
                    If modString.StringBetween("0", Mid(S, 5, 1), "1") Then
                        Return FormatISBNAdvanced(S, "####-#-####-#")
                    ElseIf modString.StringBetween("20", Mid(S, 5, 2), "79") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("800", Mid(S, 5, 3), "949") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("9500", Mid(S, 5, 4), "9699") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    ElseIf modString.StringBetween("970", Mid(S, 5, 3), "979") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("98", Mid(S, 5, 2), "99") Then
                        ' For S = "9959981234", "981" misses "970" to "979", and the last test
                        ' takes "98" within "98" to "99".
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9960" Then
                    ' Prefix "9960" block. For S = "9960651234", "65" is above "59", and "651"
                    ' lies within "600" to "899".
                    If modString.StringBetween("00", Mid(S, 5, 2), "59") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("600", Mid(S, 5, 3), "899") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("9000", Mid(S, 5, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9961" Then
                    ' Prefix "9961" block. For S = "9961451234", "4" is above "2", and "45" lies
                    ' within "30" to "69".
                    If modString.StringBetween("0", Mid(S, 5, 1), "2") Then
                        Return FormatISBNAdvanced(S, "####-#-####-#")
                    ElseIf modString.StringBetween("30", Mid(S, 5, 2), "69") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("700", Mid(S, 5, 3), "949") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("9500", Mid(S, 5, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9962" Then
                    ' Prefix "9962" block. For S = "9962551234", "55" is above "54", and "5512"
                    ' lies within "5500" to "5599".
                    If modString.StringBetween("00", Mid(S, 5, 2), "54") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("5500", Mid(S, 5, 4), "5599") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    ElseIf modString.StringBetween("56", Mid(S, 5, 2), "59") Then
                        ' For S = "9962571234", "5712" is above "5599", and "57" lies within "56"
                        ' to "59".
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("600", Mid(S, 5, 3), "849") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("8500", Mid(S, 5, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9963" Then
                    ' Prefix "9963" block. For S = "9963261234", "2" is above "1" and "26" above
                    ' "24", so "261" lies within "250" to "279".
                    If modString.StringBetween("0", Mid(S, 5, 1), "1") Then
                        Return FormatISBNAdvanced(S, "####-#-####-#")
                    ElseIf modString.StringBetween("20", Mid(S, 5, 2), "24") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("250", Mid(S, 5, 3), "279") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("2800", Mid(S, 5, 4), "2999") Then
                        ' For S = "9963285123", "285" is above "279", and "2851" lies within
                        ' "2800" to "2999".
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    ElseIf modString.StringBetween("30", Mid(S, 5, 2), "54") Then
                        ' For S = "9963401234", "401" and "4012" miss the earlier ranges, and "40"
                        ' lies within "30" to "54".
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("550", Mid(S, 5, 3), "734") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("7350", Mid(S, 5, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9964" Then
                    ' Prefix "9964" block. For S = "9964961234", "9" is above "6" and "96" above
                    ' "94", so "961" lies within "950" to "999".
                    If modString.StringBetween("0", Mid(S, 5, 1), "6") Then
                        Return FormatISBNAdvanced(S, "####-#-####-#")
                    ElseIf modString.StringBetween("70", Mid(S, 5, 2), "94") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("950", Mid(S, 5, 3), "999") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9965" Then
                    ' Prefix "9965" block. For S = "9965451234", "45" is above "39", and "451"
                    ' lies within "400" to "899".
                    If modString.StringBetween("00", Mid(S, 5, 2), "39") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("400", Mid(S, 5, 3), "899") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("9000", Mid(S, 5, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9966" Then
                    If modString.StringBetween("000", Mid(S, 5, 3), "149") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("150", Mid(S, 5, 4), "1999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    ElseIf modString.StringBetween("20", Mid(S, 5, 2), "69") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("7000", Mid(S, 5, 4), "7499") Then
                        ' Prefix "9966": for S = "9966712345", "712" is above "149" and "71" above
                        ' "69", and after the earlier tests "7123" lies within "7000" to "7499".
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    ElseIf modString.StringBetween("750", Mid(S, 5, 3), "959") Then
                        ' For S = "9966801234", "80" is above "69" and "8012" is outside "7000" to
                        ' "7499", so "801" lies within "750" to "959".
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("9600", Mid(S, 5, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9967" Then
                    ' Prefix "9967" block. For S = "9967921234", "921" is above "899", and "9212"
                    ' lies within "9000" to "9999".
                    If modString.StringBetween("00", Mid(S, 5, 2), "39") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("400", Mid(S, 5, 3), "899") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("9000", Mid(S, 5, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9968" Then
                    ' Prefix "9968" block. For S = "9968951234", "951" is above "939", and "9512"
                    ' lies within "9400" to "9999".
                    If modString.StringBetween("00", Mid(S, 5, 2), "49") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("500", Mid(S, 5, 3), "939") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("9400", Mid(S, 5, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9970" Then
                    ' Prefix "9970" block. For S = "9970551234", "55" is above "39", and "551"
                    ' lies within "400" to "899".
                    If modString.StringBetween("00", Mid(S, 5, 2), "39") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("400", Mid(S, 5, 3), "899") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("9000", Mid(S, 5, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9971" Then
                    ' Prefix "9971" block. For S = "9971991234", "9" is above "5", "99" above "89"
                    ' and "991" above "989", so "9912" lies within "9900" to "9999".
                    If modString.StringBetween("0", Mid(S, 5, 1), "5") Then
                        Return FormatISBNAdvanced(S, "####-#-####-#")
                    ElseIf modString.StringBetween("60", Mid(S, 5, 2), "89") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("900", Mid(S, 5, 3), "989") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("9900", Mid(S, 5, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9972" Then
                    ' Prefix "9972" block. For S = "9972123456", "12" is above "09", and the
                    ' one-character test takes "1".
                    If modString.StringBetween("00", Mid(S, 5, 2), "09") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("1", Mid(S, 5, 1), "1") Then
                        Return FormatISBNAdvanced(S, "####-#-####-#")
                    ElseIf modString.StringBetween("200", Mid(S, 5, 3), "249") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("2500", Mid(S, 5, 4), "2999") Then
                        ' For S = "9972261234", "2" is not "1" and "261" is above "249", so "2612"
                        ' lies within "2500" to "2999".
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    ElseIf modString.StringBetween("30", Mid(S, 5, 2), "59") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("600", Mid(S, 5, 3), "899") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("9000", Mid(S, 5, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9973" Then
                    ' Prefix "9973" block. For S = "9973071234", "07" is above "05", and "071"
                    ' lies within "060" to "089".
                    If modString.StringBetween("00", Mid(S, 5, 2), "05") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("060", Mid(S, 5, 3), "089") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("0900", Mid(S, 5, 4), "0999") Then
                        ' For S = "9973091234", "091" is above "089", and "0912" lies within
                        ' "0900" to "0999".
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    ElseIf modString.StringBetween("10", Mid(S, 5, 2), "69") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("700", Mid(S, 5, 3), "969") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("9700", Mid(S, 5, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9974" Then
                    ' Prefix "9974" block. For S = "9974961234", "9612" is above "9499" after "96"
                    ' and "961" miss, and then "96" lies within "95" to "99".
                    If modString.StringBetween("0", Mid(S, 5, 1), "2") Then
                        Return FormatISBNAdvanced(S, "####-#-####-#")
                    ElseIf modString.StringBetween("30", Mid(S, 5, 2), "54") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("550", Mid(S, 5, 3), "749") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("7500", Mid(S, 5, 4), "9499") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    ElseIf modString.StringBetween("95", Mid(S, 5, 2), "99") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9975" Then
                    ' Prefix "9975" block. For S = "9975421234", "421" is above "399", and "4212"
                    ' lies within "4000" to "4499".
                    If modString.StringBetween("0", Mid(S, 5, 1), "0") Then
                        Return FormatISBNAdvanced(S, "####-#-####-#")
                    ElseIf modString.StringBetween("100", Mid(S, 5, 3), "399") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("4000", Mid(S, 5, 4), "4499") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    ElseIf modString.StringBetween("45", Mid(S, 5, 2), "89") Then
                        ' For S = "9975501234", "501" and "5012" miss, and "50" lies within "45"
                        ' to "89".
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("900", Mid(S, 5, 3), "949") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("9500", Mid(S, 5, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9976" Then
                    ' Prefix "9976" block. For S = "9976751234", "7" is above "5", and "75" lies
                    ' within "60" to "89".
                    If modString.StringBetween("0", Mid(S, 5, 1), "5") Then
                        Return FormatISBNAdvanced(S, "####-#-####-#")
                    ElseIf modString.StringBetween("60", Mid(S, 5, 2), "89") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("900", Mid(S, 5, 3), "989") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("9900", Mid(S, 5, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9977" Then
                    ' Prefix "9977" block. For S = "9977951234", "95" is above "89", and "951"
                    ' lies within "900" to "989".
                    If modString.StringBetween("00", Mid(S, 5, 2), "89") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("900", Mid(S, 5, 3), "989") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("9900", Mid(S, 5, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9978" Then
                    ' Prefix "9978" block. For S = "9978351234", "35" is above "29", and "351"
                    ' lies within "300" to "399".
                    If modString.StringBetween("00", Mid(S, 5, 2), "29") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("300", Mid(S, 5, 3), "399") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("40", Mid(S, 5, 2), "94") Then
                        ' For S = "9978451234", "451" is above "399", and the second two-character
                        ' test takes "45" within "40" to "94".
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("950", Mid(S, 5, 3), "989") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("9900", Mid(S, 5, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9979" Then
                    ' Prefix "9979" block. For S = "9979651234", "6" is above "4" and "65" above
                    ' "64", so "651" lies within "650" to "659".
                    If modString.StringBetween("0", Mid(S, 5, 1), "4") Then
                        Return FormatISBNAdvanced(S, "####-#-####-#")
                    ElseIf modString.StringBetween("50", Mid(S, 5, 2), "64") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("650", Mid(S, 5, 3), "659") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("66", Mid(S, 5, 2), "75") Then
                        ' For S = "9979701234", "701" is outside "650" to "659", and "70" lies
                        ' within "66" to "75".
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("760", Mid(S, 5, 3), "899") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("9000", Mid(S, 5, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9980" Then
                    ' Prefix "9980" block. For S = "9980551234", "5" is above "3", and "55" lies
                    ' within "40" to "89".
                    If modString.StringBetween("0", Mid(S, 5, 1), "3") Then
                        Return FormatISBNAdvanced(S, "####-#-####-#")
                    ElseIf modString.StringBetween("40", Mid(S, 5, 2), "89") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("900", Mid(S, 5, 3), "989") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("9900", Mid(S, 5, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9981" Then
                    ' Prefix "9981" block. For S = "9981171234", "17" is above "09" and "171"
                    ' above "159", so "1712" lies within "1600" to "1999".
                    If modString.StringBetween("00", Mid(S, 5, 2), "09") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("100", Mid(S, 5, 3), "159") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("1600", Mid(S, 5, 4), "1999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    ElseIf modString.StringBetween("20", Mid(S, 5, 2), "79") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("800", Mid(S, 5, 3), "949") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("9500", Mid(S, 5, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9982" Then
                    ' Prefix "9982" block. For S = "9982851234", "85" is above "79", and "851"
                    ' lies within "800" to "989".
                    If modString.StringBetween("00", Mid(S, 5, 2), "79") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("800", Mid(S, 5, 3), "989") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("9900", Mid(S, 5, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9983" Then
                    ' Prefix "9983" block. Slices starting "0" to "7" fit no range here and come
                    ' back unchanged. For S = "9983991234", "99" and "991" miss, and "9912" lies
                    ' within "9900" to "9999".
                    If modString.StringBetween("80", Mid(S, 5, 2), "94") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("950", Mid(S, 5, 3), "989") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("9900", Mid(S, 5, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9984" Then
                    ' Prefix "9984" block. For S = "9984551234", "55" is above "49", and "551"
                    ' lies within "500" to "899".
                    If modString.StringBetween("00", Mid(S, 5, 2), "49") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("500", Mid(S, 5, 3), "899") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("9000", Mid(S, 5, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9985" Then
                    ' Prefix "9985" block. For S = "9985851234", "85" is above "79", and "851"
                    ' lies within "800" to "899".
                    If modString.StringBetween("0", Mid(S, 5, 1), "4") Then
                        Return FormatISBNAdvanced(S, "####-#-####-#")
                    ElseIf modString.StringBetween("50", Mid(S, 5, 2), "79") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("800", Mid(S, 5, 3), "899") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("9000", Mid(S, 5, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9986" Then
                    ' Prefix "9986" block. For S = "9986951234", "9512" is above "9399", so "951"
                    ' lies within "940" to "969".
                    If modString.StringBetween("00", Mid(S, 5, 2), "39") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("400", Mid(S, 5, 3), "899") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("9000", Mid(S, 5, 4), "9399") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    ElseIf modString.StringBetween("940", Mid(S, 5, 3), "969") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("97", Mid(S, 5, 2), "99") Then
                        ' For S = "9986981234", "981" misses "940" to "969", and "98" lies within
                        ' "97" to "99".
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9987" Then
                    ' Prefix "9987" block. For S = "9987891234", "891" is above "879", and "8912"
                    ' lies within "8800" to "9999".
                    If modString.StringBetween("00", Mid(S, 5, 2), "39") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("400", Mid(S, 5, 3), "879") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("8800", Mid(S, 5, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9988" Then
                    ' Prefix "9988" block. For S = "9988601234", "60" is above "54", and "601"
                    ' lies within "550" to "749".
                    If modString.StringBetween("0", Mid(S, 5, 1), "2") Then
                        Return FormatISBNAdvanced(S, "####-#-####-#")
                    ElseIf modString.StringBetween("30", Mid(S, 5, 2), "54") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("550", Mid(S, 5, 3), "749") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("7500", Mid(S, 5, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 4) = "9989" Then
                    ' Prefix "9989" block. For S = "9989251234", "251" is above "199", and "2512"
                    ' lies within "2000" to "2999".
                    If modString.StringBetween("0", Mid(S, 5, 1), "0") Then
                        Return FormatISBNAdvanced(S, "####-#-####-#")
                    ElseIf modString.StringBetween("100", Mid(S, 5, 3), "199") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("2000", Mid(S, 5, 4), "2999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    ElseIf modString.StringBetween("30", Mid(S, 5, 2), "59") Then
                        Return FormatISBNAdvanced(S, "####-##-###-#")
                    ElseIf modString.StringBetween("600", Mid(S, 5, 3), "949") Then
                        Return FormatISBNAdvanced(S, "####-###-##-#")
                    ElseIf modString.StringBetween("9500", Mid(S, 5, 4), "9999") Then
                        Return FormatISBNAdvanced(S, "####-####-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99901" Then
                    ' The five-character prefixes "99901" to "99971" read slices from position 6,
                    ' and their masks leave only three characters between the prefix and the final
                    ' single character. For S = "9990185123", "85" is above "49" and "851" above
                    ' "799", so "85" lies within "80" to "99".
                    If modString.StringBetween("00", Mid(S, 6, 2), "49") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("500", Mid(S, 6, 3), "799") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    ElseIf modString.StringBetween("80", Mid(S, 6, 2), "99") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99903" Then
                    ' Prefix "99903" block. For S = "9990345123", "4" is above "1", and "45" lies
                    ' within "20" to "89".
                    If modString.StringBetween("0", Mid(S, 6, 1), "1") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("20", Mid(S, 6, 2), "89") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("900", Mid(S, 6, 3), "999") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99904" Then
                    ' Prefix "99904" block. For S = "9990475123", "7" is above "5", and "75" lies
                    ' within "60" to "89".
                    If modString.StringBetween("0", Mid(S, 6, 1), "5") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("60", Mid(S, 6, 2), "89") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("900", Mid(S, 6, 3), "999") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99905" Then
                    ' Prefix "99905" block. For S = "9990585123", "85" is above "79", and "851"
                    ' lies within "800" to "999".
                    If modString.StringBetween("0", Mid(S, 6, 1), "3") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("40", Mid(S, 6, 2), "79") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("800", Mid(S, 6, 3), "999") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99906" Then
                    ' Prefix "99906" block. For S = "9990675123", "75" and "751" miss, and "75"
                    ' lies within "70" to "89".
                    If modString.StringBetween("0", Mid(S, 6, 1), "2") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("30", Mid(S, 6, 2), "59") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("600", Mid(S, 6, 3), "699") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    ElseIf modString.StringBetween("70", Mid(S, 6, 2), "89") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("90", Mid(S, 6, 2), "94") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("950", Mid(S, 6, 3), "999") Then
                        ' For S = "9990696123", "96" fits none of the two-character ranges, and
                        ' "961" lies within "950" to "999".
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99908" Then
                    ' Prefix "99908" block. For S = "9990855123", "5" is not "0", and "55" lies
                    ' within "10" to "89".
                    If modString.StringBetween("0", Mid(S, 6, 1), "0") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("10", Mid(S, 6, 2), "89") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("900", Mid(S, 6, 3), "999") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99909" Then
                    ' Prefix "99909" block. For S = "9990996123", "96" is above "94", and "961"
                    ' lies within "950" to "999".
                    If modString.StringBetween("0", Mid(S, 6, 1), "3") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("40", Mid(S, 6, 2), "94") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("950", Mid(S, 6, 3), "999") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99910" Then
                    ' Prefix "99910" block. Slices starting "6" to "8" fit no range and come back
                    ' unchanged. For S = "9991045123", "4" is above "2", and "45" lies within "30"
                    ' to "59".
                    If modString.StringBetween("0", Mid(S, 6, 1), "2") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("30", Mid(S, 6, 2), "59") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("900", Mid(S, 6, 3), "999") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99911" Then
                    ' Prefix "99911" block. For S = "9991165123", "65" is above "59", and "651"
                    ' lies within "600" to "999".
                    If modString.StringBetween("00", Mid(S, 6, 2), "59") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("600", Mid(S, 6, 3), "999") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99912" Then
                    ' Prefix "99912" block. For S = "9991245123", "4" is above "3", and "451" lies
                    ' within "400" to "599" before any two-character test runs.
                    If modString.StringBetween("0", Mid(S, 6, 1), "3") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("400", Mid(S, 6, 3), "599") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    ElseIf modString.StringBetween("60", Mid(S, 6, 2), "89") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("900", Mid(S, 6, 3), "999") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99913" Then
                    ' Prefix "99913" block. Its ranges leave wide gaps that come back unchanged.
                    ' For S = "9991360212", "60" is above "35", and "602" lies within "600" to
                    ' "604".
                    If modString.StringBetween("0", Mid(S, 6, 1), "2") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("30", Mid(S, 6, 2), "35") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("600", Mid(S, 6, 3), "604") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99914" Then
                    ' Prefix "99914" block. For S = "9991465123", "6" is above "4", and "65" lies
                    ' within "50" to "89".
                    If modString.StringBetween("0", Mid(S, 6, 1), "4") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("50", Mid(S, 6, 2), "89") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("900", Mid(S, 6, 3), "999") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99915" Then
                    ' Prefix "99915" block. Slices starting "9" fit no range here. For S =
                    ' "9991585123", "85" is above "79", and "851" lies within "800" to "899".
                    If modString.StringBetween("0", Mid(S, 6, 1), "4") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("50", Mid(S, 6, 2), "79") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("800", Mid(S, 6, 3), "899") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99916" Then
                    ' Prefix "99916" block. For S = "9991675123", "75" is above "69", and "751"
                    ' lies within "700" to "999".
                    If modString.StringBetween("0", Mid(S, 6, 1), "2") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("30", Mid(S, 6, 2), "69") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("700", Mid(S, 6, 3), "999") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99917" Then
                    ' Prefix "99917" block. For S = "9991745123", "4" is above "2", and "45" lies
                    ' within "30" to "89".
                    If modString.StringBetween("0", Mid(S, 6, 1), "2") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("30", Mid(S, 6, 2), "89") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("900", Mid(S, 6, 3), "999") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99918" Then
                    ' Prefix "99918" block. For S = "9991865123", "6" is above "3", and "65" lies
                    ' within "40" to "79".
                    If modString.StringBetween("0", Mid(S, 6, 1), "3") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("40", Mid(S, 6, 2), "79") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("800", Mid(S, 6, 3), "999") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99919" Then
                    If modString.StringBetween("0", Mid(S, 6, 1), "2") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("300", Mid(S, 6, 3), "399") Then
                        ' Prefix "99919": for S = "9991935123", "3" is above "2", and "351" lies
                        ' within "300" to "399" before the two-character tests.
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    ElseIf modString.StringBetween("40", Mid(S, 6, 2), "69") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("70", Mid(S, 6, 2), "79") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("800", Mid(S, 6, 3), "849") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    ElseIf modString.StringBetween("850", Mid(S, 6, 3), "899") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    ElseIf modString.StringBetween("900", Mid(S, 6, 3), "999") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99920" Then
                    ' Prefix "99920" block. For S = "9992095123", "95" is above "89", and "951"
                    ' lies within "900" to "999".
                    If modString.StringBetween("0", Mid(S, 6, 1), "4") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("50", Mid(S, 6, 2), "89") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("900", Mid(S, 6, 3), "999") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99921" Then
                    If modString.StringBetween("0", Mid(S, 6, 1), "1") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("20", Mid(S, 6, 2), "69") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("700", Mid(S, 6, 3), "799") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    ElseIf modString.StringBetween("8", Mid(S, 6, 1), "8") Then
                        ' Prefix "99921": for S = "9992185123", "85" is above "69" and "851" is
                        ' outside "700" to "799", so the single-value test takes "8".
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("90", Mid(S, 6, 2), "99") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99922" Then
                    ' Prefix "99922" block. For S = "9992255123", "5" is above "3", and "55" lies
                    ' within "40" to "69".
                    If modString.StringBetween("0", Mid(S, 6, 1), "3") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("40", Mid(S, 6, 2), "69") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("700", Mid(S, 6, 3), "999") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99923" Then
                    ' Prefix "99923" block. For S = "9992385123", "85" is above "79", and "851"
                    ' lies within "800" to "999".
                    If modString.StringBetween("0", Mid(S, 6, 1), "1") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("20", Mid(S, 6, 2), "79") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("800", Mid(S, 6, 3), "999") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99924" Then
                    ' Prefix "99924" block. For S = "9992425123", "2" is above "1", and "25" lies
                    ' within "20" to "79".
                    If modString.StringBetween("0", Mid(S, 6, 1), "1") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("20", Mid(S, 6, 2), "79") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("800", Mid(S, 6, 3), "999") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99925" Then
                    ' Prefix "99925" block. For S = "9992595123", "95" is above "79", and "951"
                    ' lies within "800" to "999".
                    If modString.StringBetween("0", Mid(S, 6, 1), "3") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("40", Mid(S, 6, 2), "79") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("800", Mid(S, 6, 3), "999") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99926" Then
                    If modString.StringBetween("0", Mid(S, 6, 1), "0") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("10", Mid(S, 6, 2), "59") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("600", Mid(S, 6, 3), "899") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    ElseIf modString.StringBetween("90", Mid(S, 6, 2), "99") Then
                        ' Prefix "99926": for S = "9992695123", "95" is above "59" and "951" above
                        ' "899", so "95" lies within "90" to "99".
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99927" Then
                    ' Prefix "99927" block. For S = "9992765123", "65" is above "59", and "651"
                    ' lies within "600" to "999".
                    If modString.StringBetween("0", Mid(S, 6, 1), "2") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("30", Mid(S, 6, 2), "59") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("600", Mid(S, 6, 3), "999") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99928" Then
                    ' Prefix "99928" block. For S = "9992835123", "3" is not "0", and "35" lies
                    ' within "10" to "79".
                    If modString.StringBetween("0", Mid(S, 6, 1), "0") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("10", Mid(S, 6, 2), "79") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("800", Mid(S, 6, 3), "999") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99929" Then
                    ' Prefix "99929" block. For S = "9992965123", "6" is above "4", and "65" lies
                    ' within "50" to "79".
                    If modString.StringBetween("0", Mid(S, 6, 1), "4") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("50", Mid(S, 6, 2), "79") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("800", Mid(S, 6, 3), "999") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99930" Then
                    ' Prefix "99930" block. For S = "9993085123", "85" is above "79", and "851"
                    ' lies within "800" to "999".
                    If modString.StringBetween("0", Mid(S, 6, 1), "4") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("50", Mid(S, 6, 2), "79") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("800", Mid(S, 6, 3), "999") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99931" Then
                    ' Prefix "99931" block. For S = "9993135123", "3" lies within "0" to "4",
                    ' giving "#####-#-###-#".
                    If modString.StringBetween("0", Mid(S, 6, 1), "4") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("50", Mid(S, 6, 2), "79") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("800", Mid(S, 6, 3), "999") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99932" Then
                    If modString.StringBetween("0", Mid(S, 6, 1), "0") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("10", Mid(S, 6, 2), "59") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("600", Mid(S, 6, 3), "699") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    ElseIf modString.StringBetween("7", Mid(S, 6, 1), "7") Then
                        ' Prefix "99932": for S = "9993275123", "75" is above "59" and "751" is
                        ' outside "600" to "699", so "7" matches the single-value range.
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("80", Mid(S, 6, 2), "99") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99933" Then
                    ' Prefix "99933" block. For S = "9993345123", "4" is above "2", and "45" lies
                    ' within "30" to "59".
                    If modString.StringBetween("0", Mid(S, 6, 1), "2") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("30", Mid(S, 6, 2), "59") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("600", Mid(S, 6, 3), "999") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99934" Then
                    ' Prefix "99934" block. For S = "9993485123", "85" is above "79", and "851"
                    ' lies within "800" to "999".
                    If modString.StringBetween("0", Mid(S, 6, 1), "1") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("20", Mid(S, 6, 2), "79") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("800", Mid(S, 6, 3), "999") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99935" Then
                    If modString.StringBetween("0", Mid(S, 6, 1), "2") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("30", Mid(S, 6, 2), "59") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("600", Mid(S, 6, 3), "699") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    ElseIf modString.StringBetween("7", Mid(S, 6, 1), "8") Then
                        ' Prefix "99935": for S = "9993585123", "85" fits neither two-character
                        ' range and "851" is outside "600" to "699", so "8" lies within "7" to
                        ' "8".
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("90", Mid(S, 6, 2), "99") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99936" Then
                    ' Prefix "99936" block. For S = "9993665123", "65" is above "59", and "651"
                    ' lies within "600" to "999".
                    If modString.StringBetween("0", Mid(S, 6, 1), "0") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("10", Mid(S, 6, 2), "59") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("600", Mid(S, 6, 3), "999") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99937" Then
                    ' Prefix "99937" block. For S = "9993725123", "2" is above "1", and "25" lies
                    ' within "20" to "59".
                    If modString.StringBetween("0", Mid(S, 6, 1), "1") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("20", Mid(S, 6, 2), "59") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("600", Mid(S, 6, 3), "999") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99938" Then
                    ' Prefix "99938" block. For S = "9993895123", "951" is above "899", so "95"
                    ' lies within "90" to "99".
                    If modString.StringBetween("0", Mid(S, 6, 1), "1") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("20", Mid(S, 6, 2), "59") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("600", Mid(S, 6, 3), "899") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    ElseIf modString.StringBetween("90", Mid(S, 6, 2), "99") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99939" Then
                    ' Prefix "99939" block. For S = "9993975123", "7" is above "5", and "75" lies
                    ' within "60" to "89".
                    If modString.StringBetween("0", Mid(S, 6, 1), "5") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("60", Mid(S, 6, 2), "89") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("900", Mid(S, 6, 3), "999") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99940" Then
                    ' Prefix "99940" block. For S = "9994075123", "75" is above "69", and "751"
                    ' lies within "700" to "999".
                    If modString.StringBetween("0", Mid(S, 6, 1), "0") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("10", Mid(S, 6, 2), "69") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("700", Mid(S, 6, 3), "999") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99941" Then
                    ' Prefix "99941" block. For S = "9994155123", "5" is above "2", and "55" lies
                    ' within "30" to "79".
                    If modString.StringBetween("0", Mid(S, 6, 1), "2") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("30", Mid(S, 6, 2), "79") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("800", Mid(S, 6, 3), "999") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99942" Then
                    ' Prefix "99942" block. For S = "9994235123", "3" lies within "0" to "4".
                    If modString.StringBetween("0", Mid(S, 6, 1), "4") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("50", Mid(S, 6, 2), "79") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("800", Mid(S, 6, 3), "999") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99943" Then
                    ' Prefix "99943" block. For S = "9994365123", "65" is above "59", and "651"
                    ' lies within "600" to "999".
                    If modString.StringBetween("0", Mid(S, 6, 1), "2") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("30", Mid(S, 6, 2), "59") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("600", Mid(S, 6, 3), "999") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99944" Then
                    ' Prefix "99944" block. For S = "9994455123", "5" is above "4", and "55" lies
                    ' within "50" to "79".
                    If modString.StringBetween("0", Mid(S, 6, 1), "4") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("50", Mid(S, 6, 2), "79") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("800", Mid(S, 6, 3), "999") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99945" Then
                    ' Prefix "99945" block. For S = "9994595123", "95" is above "89", and "951"
                    ' lies within "900" to "999".
                    If modString.StringBetween("0", Mid(S, 6, 1), "5") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("60", Mid(S, 6, 2), "89") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("900", Mid(S, 6, 3), "999") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99946" Then
                    ' Prefix "99946" block. For S = "9994645123", "4" is above "2", and "45" lies
                    ' within "30" to "59".
                    If modString.StringBetween("0", Mid(S, 6, 1), "2") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("30", Mid(S, 6, 2), "59") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("600", Mid(S, 6, 3), "999") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99947" Then
                    If modString.StringBetween("0", Mid(S, 6, 1), "2") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("30", Mid(S, 6, 2), "69") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("700", Mid(S, 6, 3), "959") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    ElseIf modString.StringBetween("96", Mid(S, 6, 2), "99") Then
                        ' Prefix "99947": for S = "9994797123", "97" is above "69" and "971" above
                        ' "959", so "97" lies within "96" to "99".
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99948" Then
                    ' Prefix "99948" block. For S = "9994885123", "85" is above "79", and "851"
                    ' lies within "800" to "999".
                    If modString.StringBetween("0", Mid(S, 6, 1), "4") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("50", Mid(S, 6, 2), "79") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("800", Mid(S, 6, 3), "999") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99949" Then
                    ' Prefix "99949" block. For S = "9994955123", "5" is above "1", and "55" lies
                    ' within "20" to "89".
                    If modString.StringBetween("0", Mid(S, 6, 1), "1") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("20", Mid(S, 6, 2), "89") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("900", Mid(S, 6, 3), "999") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99950" Then
                    ' Prefix "99950" block. For S = "9995065123", "6" is above "4", and "65" lies
                    ' within "50" to "79". No "99951" block exists, so that prefix reaches the
                    ' final Else.
                    If modString.StringBetween("0", Mid(S, 6, 1), "4") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("50", Mid(S, 6, 2), "79") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("800", Mid(S, 6, 3), "999") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99952" Then
                    ' Prefix "99952" block, with the same breakpoints as "99950". For S =
                    ' "9995285123", "851" lies within "800" to "999".
                    If modString.StringBetween("0", Mid(S, 6, 1), "4") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("50", Mid(S, 6, 2), "79") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("800", Mid(S, 6, 3), "999") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99953" Then
                    If modString.StringBetween("0", Mid(S, 6, 1), "2") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("30", Mid(S, 6, 2), "79") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("800", Mid(S, 6, 3), "939") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    ElseIf modString.StringBetween("94", Mid(S, 6, 2), "99") Then
                        ' Prefix "99953": for S = "9995395123", "95" is above "79" and "951" above
                        ' "939", so "95" lies within "94" to "99".
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99954" Then
                    If modString.StringBetween("0", Mid(S, 6, 1), "2") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("30", Mid(S, 6, 2), "69") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("700", Mid(S, 6, 3), "879") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    ElseIf modString.StringBetween("88", Mid(S, 6, 2), "99") Then
                        ' Prefix "99954": for S = "9995490123", "90" is above "69" and "901" above
                        ' "879", so "90" lies within "88" to "99".
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99955" Then
                    ' Prefix "99955" block. For S = "9995585123", "85" is above "59" and "851"
                    ' above "799", so "85" lies within "80" to "89".
                    If modString.StringBetween("0", Mid(S, 6, 1), "1") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("20", Mid(S, 6, 2), "59") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("600", Mid(S, 6, 3), "799") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    ElseIf modString.StringBetween("80", Mid(S, 6, 2), "89") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("90", Mid(S, 6, 2), "99") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99956" Then
                    If modString.StringBetween("00", Mid(S, 6, 2), "59") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("600", Mid(S, 6, 3), "859") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    ElseIf modString.StringBetween("86", Mid(S, 6, 2), "99") Then
                        ' Prefix "99956": for S = "9995690123", "90" is above "59" and "901" above
                        ' "859", so "90" lies within "86" to "99".
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99957" Then
                    ' Prefix "99957" block. For S = "9995745123", "4" is above "1", and "45" lies
                    ' within "20" to "79".
                    If modString.StringBetween("0", Mid(S, 6, 1), "1") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("20", Mid(S, 6, 2), "79") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("800", Mid(S, 6, 3), "999") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99958" Then
                    ' Prefix "99958" block. For S = "9995855123", "5" is above "4", and "55" lies
                    ' within "50" to "94".
                    If modString.StringBetween("0", Mid(S, 6, 1), "4") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("50", Mid(S, 6, 2), "94") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("950", Mid(S, 6, 3), "199") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99959" Then
                    ' Prefix "99959" block. For S = "9995975123", "75" is above "59", and "751"
                    ' lies within "600" to "999".
                    If modString.StringBetween("0", Mid(S, 6, 1), "2") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("30", Mid(S, 6, 2), "59") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("600", Mid(S, 6, 3), "999") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99960" Then
                    ' Prefix "99960" block. For S = "9996096123", "96" is above "94", and "961"
                    ' lies within "950" to "999".
                    If modString.StringBetween("0", Mid(S, 6, 1), "0") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("10", Mid(S, 6, 2), "94") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("950", Mid(S, 6, 3), "999") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99961" Then
                    ' Prefix "99961" block. For S = "9996155123", "5" is above "3", and "55" lies
                    ' within "40" to "89".
                    If modString.StringBetween("0", Mid(S, 6, 1), "3") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("40", Mid(S, 6, 2), "89") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("900", Mid(S, 6, 3), "999") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99962" Then
                    ' Prefix "99962" block. For S = "9996285123", "85" is above "79", and "851"
                    ' lies within "800" to "999".
                    If modString.StringBetween("0", Mid(S, 6, 1), "4") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("50", Mid(S, 6, 2), "79") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("800", Mid(S, 6, 3), "999") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99963" Then
                    ' Prefix "99963" block. No one-character test exists here. For S =
                    ' "9996365123", "65" is above "49", and "651" lies within "500" to "999".
                    If modString.StringBetween("00", Mid(S, 6, 2), "49") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("500", Mid(S, 6, 3), "999") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99964" Then
                    ' Prefix "99964" block. For S = "9996435123", "3" is above "1", and "35" lies
                    ' within "20" to "79".
                    If modString.StringBetween("0", Mid(S, 6, 1), "1") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("20", Mid(S, 6, 2), "79") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("800", Mid(S, 6, 3), "999") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99965" Then
                    ' Prefix "99965" block. For S = "9996585123", "85" is above "79", and "851"
                    ' lies within "800" to "999".
                    If modString.StringBetween("0", Mid(S, 6, 1), "3") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("40", Mid(S, 6, 2), "79") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("800", Mid(S, 6, 3), "999") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99966" Then
                    ' Prefix "99966" block. Slices starting "8" or "9" fit no range here and come
                    ' back unchanged. For S = "9996675123", "75" is above "69", and "751" lies
                    ' within "700" to "799".
                    If modString.StringBetween("0", Mid(S, 6, 1), "2") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("30", Mid(S, 6, 2), "69") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("700", Mid(S, 6, 3), "799") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99967" Then
                    ' Prefix "99967" block. Slices starting "9" fit no range here. For S =
                    ' "9996765123", "65" is above "59", and "651" lies within "600" to "899".
                    If modString.StringBetween("0", Mid(S, 6, 1), "1") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("20", Mid(S, 6, 2), "59") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("600", Mid(S, 6, 3), "899") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99968" Then
                    ' Prefix "99968" block. For S = "9996845123", "4" is above "3", and "451" lies
                    ' within "400" to "599". For S = "9996865123", "651" fits that range's
                    ' neighbours no better than "65", which lies within "60" to "89".
                    If modString.StringBetween("0", Mid(S, 6, 1), "3") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("400", Mid(S, 6, 3), "599") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    ElseIf modString.StringBetween("60", Mid(S, 6, 2), "89") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("900", Mid(S, 6, 3), "999") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99969" Then
                    ' Prefix "99969" block. For S = "9996955123", "5" is above "4", and "55" lies
                    ' within "50" to "79".
                    If modString.StringBetween("0", Mid(S, 6, 1), "4") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("50", Mid(S, 6, 2), "79") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("800", Mid(S, 6, 3), "999") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99970" Then
                    ' Prefix "99970" block. For S = "9997095123", "95" is above "89", and "951"
                    ' lies within "900" to "999".
                    If modString.StringBetween("0", Mid(S, 6, 1), "4") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("50", Mid(S, 6, 2), "89") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("900", Mid(S, 6, 3), "999") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If

                ElseIf Left(S, 5) = "99971" Then
                    ' Prefix "99971" block. For S = "9997185123", "85" is above "84", and "851"
                    ' lies within "850" to "999".
                    If modString.StringBetween("0", Mid(S, 6, 1), "5") Then
                        Return FormatISBNAdvanced(S, "#####-#-###-#")
                    ElseIf modString.StringBetween("60", Mid(S, 6, 2), "84") Then
                        Return FormatISBNAdvanced(S, "#####-##-##-#")
                    ElseIf modString.StringBetween("850", Mid(S, 6, 3), "999") Then
                        Return FormatISBNAdvanced(S, "#####-###-#-#")
                    Else
                        Return S
                    End If
                Else
                    ' Prefixes with no block above come back unchanged. Examples are strings
                    ' starting "610", "621" to "699", "969", "9900" to "9926", "99902", "99907",
                    ' "99951" or "99972" onward, and strings whose first character is not a digit.
                    Return S
                End If
            Else
                ' Any length other than cLenEinheitText ends here with S unchanged. When this
                ' happens inside the recursive call from the ISBN13 path, the caller sees an
                ' unchanged remainder and returns its own input as given.
                Return S
            End If
    End Function


End Module
