' Chooses a hyphenated # pattern for a code string from a hard-coded table of prefixes and digit
' ranges, and returns what FormatISBNAdvanced makes of the string and that pattern. FormatISBN_GO
' is the only member here. When WhichKey puts the input in key 4, it formats the characters after
' the first three through a call to itself and then puts those three back in front with a hyphen.
' Every other key first passes a length check against Serien_Nummer and then runs through a long
' prefix chain where the first match wins, so the order of prefixes and ranges decides the output.
' Whenever nothing matches, the input comes back exactly as it was passed in.
Partial Public Class clsEAN
    Inherits EZString

    ''' <summary>
    ''' Private, so only other members of clsEAN, including other parts of this partial class, can
    ''' call it. The result is one of three things: S unchanged, the output of FormatISBNAdvanced,
    ''' or the first three characters plus a hyphen plus a recursively formatted slice. An unmatched
    ''' string is simply returned and raises nothing here. On the length path S.ToString is called,
    ''' so a Nothing argument that got past WhichKey would raise a NullReferenceException there.
    ''' </summary>
    Private Function FormatISBN_GO(ByVal S As String) As String
        ' With Me makes the dotted names .WhichKey, .Warengruppe and .Serien_Nummer read members
        ' of this instance. The output therefore depends on instance state: the same S can format
        ' differently on two objects whose Warengruppe or Serien_Nummer differ.
        With Me
            ' WhichKey classifies S, always with False as its second argument. Only the value 4
            ' gets its own path; any other value, whatever it is, takes the table path in Case
            ' Else.
            Select Case .WhichKey(S, False)
                ' Key 4 does not go through the prefix table directly. Instead an inner slice is
                ' cut out and sent back through this same method, and the first three characters
                ' are handled separately.
                Case 4  ' EAN
                    ' Holds the result of the inner call so it can be compared with the
                    ' unformatted slice before the return value is chosen.
                    Dim tempisbn As String
                    ' Mid(S, 4, Warengruppe) skips the first three characters and takes up to
                    ' Warengruppe characters after them. If S is shorter it takes fewer, and if S
                    ' has three characters or fewer it yields an empty string. WhichKey classifies
                    ' the slice afresh inside the recursive call, and the slice reaches the table
                    ' only if its length equals Serien_Nummer.
                    tempisbn = FormatISBN_GO(Strings.Mid(S, 4, .Warengruppe))
                    ' The slice is rebuilt here with the same arguments instead of being kept in a
                    ' variable. Both sides are therefore the same text exactly when the inner call
                    ' matched no pattern and handed its input straight back.
                    If tempisbn = Strings.Mid(S, 4, .Warengruppe) Then
                        ' When the inner call matched nothing, S is returned whole rather than as
                        ' a three-character prefix and hyphen in front of an unformatted body.
                        Return S
                    Else
                        ' Example: S = '9781234567897' with Warengruppe and Serien_Nummer both 10
                        ' gives the slice '1234567897'. The inner call uses prefix '1' with '234'
                        ' in the range '100'..'399', so if it returns '1-234-56789-7', the result
                        ' here is '978-1-234-56789-7'. Characters of S beyond the slice are not
                        ' part of this result.
                        Return Strings.Left(S, 3) & "-" & tempisbn
                    End If
                ' Every WhichKey value other than 4 lands here, and the prefix table is applied to
                ' S itself with no slicing.
                Case Else
                    ' Only strings whose length equals Serien_Nummer are formatted; any other
                    ' length skips the whole table and reaches the outermost Else, which returns S
                    ' unchanged. Each # pattern below has ten # places. Len is taken of
                    ' S.ToString, which for a String is the string itself.
                    If Len(S.ToString) = .Serien_Nummer Then
                        ' Prefixes are tested in a single ElseIf chain and the first match wins. A
                        ' one-character prefix must come after every longer prefix that starts
                        ' with the same character. That is why '10' and '11' are tested before
                        ' '1'; moving '1' up would send those strings to the one-character
                        ' patterns.
                        If Left(S, 1) = "0" Then
                            ' Inside each prefix block, the slice right after the prefix is
                            ' compared with bounds of growing length. The number of characters
                            ' compared becomes the length of the second hyphen group in the chosen
                            ' pattern. For prefix '0' the slices start at the second character: S
                            ' = '0123456789' gives '12', which lies in '00'..'19', so the pattern
                            ' with a two-character second group is used.
                            If StringBetween("00", Strings.Mid(S, 2, 2), "19") Then
                                ' The groups here are 1, 2, 6 and 1 characters. The pattern always
                                ' totals ten places, so a longer second group makes the third one
                                ' shorter.
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-##-######-#")
                            ElseIf StringBetween("200", Strings.Mid(S, 2, 3), "699") Then
                                ' S = '0345678901': '34' is past '19', then the three-character
                                ' slice '345' lies in '200'..'699', giving a three-character
                                ' second group.
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-###-#####-#")
                            ElseIf StringBetween("7000", Strings.Mid(S, 2, 4), "8499") Then
                                ' S = '0765432109': '76' and '765' miss the earlier bounds, and
                                ' the four-character slice '7654' lies in '7000'..'8499'.
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-####-####-#")
                            ElseIf StringBetween("85000", Strings.Mid(S, 2, 5), "89999") Then
                                ' S = '0871234567': the four-character slice '8712' is past
                                ' '8499', so the five-character slice '87123' is tried and lies in
                                ' '85000'..'89999'.
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-#####-###-#")
                            ElseIf StringBetween("900000", Strings.Mid(S, 2, 6), "949999") Then
                                ' S = '0912345678': the slices '91', '912', '9123' and '91234' all
                                ' miss, and '912345' lies in '900000'..'949999'. That gives a
                                ' six-character second group and a two-character third group.
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-######-##-#")
                            ElseIf StringBetween("9500000", Strings.Mid(S, 2, 7), "9999999") Then
                                ' S = '0961234567': '9612345' lies in '9500000'..'9999999'. With a
                                ' seven-character second group, the pattern leaves a one-character
                                ' third group before the last character.
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-#######-#-#")
                            Else
                                ' For prefix '0' the six ranges, taken by leading digit of the
                                ' slice, cover 0 through 9 together. This fallback is reached only
                                ' when every range test rejects the slices, and S is then returned
                                ' without formatting.
                                FormatISBN_GO = S
                            End If

                        ElseIf Left(S, 2) = "10" Then
                            ' Tested before '1' so that the two-character prefix wins. Slices
                            ' start at the third character. S = '1023456789': '23' is outside
                            ' '00'..'19', then '234' lies in '200'..'699', so '##-###-####-#' is
                            ' used.
                            If StringBetween("00", Strings.Mid(S, 3, 2), "19") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-##-#####-#")
                            ElseIf StringBetween("200", Strings.Mid(S, 3, 3), "699") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-###-####-#")
                            ElseIf StringBetween("7000", Strings.Mid(S, 3, 4), "8999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-####-###-#")
                            ElseIf StringBetween("90000", Strings.Mid(S, 3, 5), "97599") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-#####-##-#")
                            ElseIf StringBetween("976000", Strings.Mid(S, 3, 6), "999999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-######-#-#")
                            Else
                                ' S is returned as it came in when the slice after '10' fits none
                                ' of the five ranges.
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 2) = "11" Then
                            ' Has the same slice lengths as the '10' block but different bounds,
                            ' such as '00'..'24' and '250'..'549', so the two blocks cannot be
                            ' merged. S = '1126012345': '26' is past '24', and '260' lies in
                            ' '250'..'549', so the second group has three characters.
                            If StringBetween("00", Strings.Mid(S, 3, 2), "24") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-##-#####-#")
                            ElseIf StringBetween("250", Strings.Mid(S, 3, 3), "549") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-###-####-#")
                            ElseIf StringBetween("5500", Strings.Mid(S, 3, 4), "8499") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-####-###-#")
                            ElseIf StringBetween("85000", Strings.Mid(S, 3, 5), "94999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-#####-##-#")
                            ElseIf StringBetween("950000", Strings.Mid(S, 3, 6), "999999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-######-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 1) = "1" Then
                            ' Reached only by strings starting with '1' whose second character is
                            ' neither '0' nor '1', because '10' and '11' were taken above. S =
                            ' '1869812345': '86', '869', '8698' and '86981' all miss (the last one
                            ' is just past '86979'), and '869812' lies in '869800'..'998999',
                            ' giving '#-######-##-#'.
                            If StringBetween("00", Strings.Mid(S, 2, 2), "09") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-##-######-#")
                            ElseIf StringBetween("100", Strings.Mid(S, 2, 3), "399") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-###-#####-#")
                            ElseIf StringBetween("4000", Strings.Mid(S, 2, 4), "5499") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-####-####-#")
                            ElseIf StringBetween("55000", Strings.Mid(S, 2, 5), "86979") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-#####-###-#")
                            ElseIf StringBetween("869800", Strings.Mid(S, 2, 6), "998999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-######-##-#")
                            ElseIf StringBetween("9990000", Strings.Mid(S, 2, 7), "9999999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-#######-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 1) = "2" Then
                            ' The ranges are not sorted by slice length: the five-character test
                            ' '35000'..'39999' sits between the three-character tests. S =
                            ' '2351234567': '35' is past '19', '351' is past '349', and '35123'
                            ' then matches, giving a five-character second group. Slices from
                            ' '400' to '699' still reach the second three-character test, because
                            ' none of the earlier tests accepts them.
                            If StringBetween("00", Strings.Mid(S, 2, 2), "19") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-##-######-#")
                            ElseIf StringBetween("200", Strings.Mid(S, 2, 3), "349") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-###-#####-#")
                            ElseIf StringBetween("35000", Strings.Mid(S, 2, 5), "39999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-#####-###-#")
                            ElseIf StringBetween("400", Strings.Mid(S, 2, 3), "699") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-###-#####-#")
                            ElseIf StringBetween("7000", Strings.Mid(S, 2, 4), "8399") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-####-####-#")
                            ElseIf StringBetween("84000", Strings.Mid(S, 2, 5), "89999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-#####-###-#")
                            ElseIf StringBetween("900000", Strings.Mid(S, 2, 6), "949999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-######-##-#")
                            ElseIf StringBetween("9500000", Strings.Mid(S, 2, 7), "9999999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-#######-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 1) = "3" Then
                            ' The first four tests split slices beginning with '0' finely. S =
                            ' '3034123456': '03' is past '02', '034' is past '033', and '0341'
                            ' lies in '0340'..'0369', so '#-####-####-#' is used. Slices beginning
                            ' with 1, 2, and 7 through 8 are handled by the general ranges that
                            ' follow.
                            If StringBetween("00", Strings.Mid(S, 2, 2), "02") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-##-######-#")
                            ElseIf StringBetween("030", Strings.Mid(S, 2, 3), "033") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-###-#####-#")
                            ElseIf StringBetween("0340", Strings.Mid(S, 2, 4), "0369") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-####-####-#")
                            ElseIf StringBetween("03700", Strings.Mid(S, 2, 5), "03999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-#####-###-#")
                            ElseIf StringBetween("04", Strings.Mid(S, 2, 2), "19") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-##-######-#")
                            ElseIf StringBetween("200", Strings.Mid(S, 2, 3), "699") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-###-#####-#")
                            ElseIf StringBetween("7000", Strings.Mid(S, 2, 4), "8499") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-####-####-#")
                            ElseIf StringBetween("85000", Strings.Mid(S, 2, 5), "89999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-#####-###-#")
                            ElseIf StringBetween("900000", Strings.Mid(S, 2, 6), "949999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-######-##-#")
                            ElseIf StringBetween("400", Strings.Mid(S, 2, 3), "699") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-###-#####-#")
                            ElseIf StringBetween("7000", Strings.Mid(S, 2, 4), "8399") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-####-####-#")
                            ElseIf StringBetween("84000", Strings.Mid(S, 2, 5), "89999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-#####-###-#")
                            ElseIf StringBetween("900000", Strings.Mid(S, 2, 6), "949999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-######-##-#")
                            ElseIf StringBetween("9500000", Strings.Mid(S, 2, 7), "9539999") Then
                                ' S = '3953000123': the seven-character slice '9530001' lies in
                                ' '9500000'..'9539999' and gets a seven-character second group.
                                ' None of the earlier, shorter tests accepts a slice starting with
                                ' '95'.
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-#######-#-#")
                            ElseIf StringBetween("95400", Strings.Mid(S, 2, 5), "96999") Then
                                ' S = '3955123456': the seven-character slice '9551234' is past
                                ' '9539999', so the five-character slice '95512' is checked and
                                ' lies in '95400'..'96999'.
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-#####-###-#")
                            ElseIf StringBetween("9700000", Strings.Mid(S, 2, 7), "9899999") Then
                                ' S = '3980000000': '9800000' lies in '9700000'..'9899999'. None
                                ' of the shorter tests above accepts slices starting with '98'.
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-#######-#-#")
                            ElseIf StringBetween("99000", Strings.Mid(S, 2, 5), "99999") Then
                                ' S = '3990123456': '99012' lies in '99000'..'99999', after the
                                ' seven-character slice '9901234' missed the previous range.
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-#####-###-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 1) = "4" Then
                            ' Uses the same six ranges as the '0' block. S = '4700012345': '70'
                            ' and '700' miss, and '7000' lies in '7000'..'8499', so
                            ' '#-####-####-#' is used.
                            If StringBetween("00", Strings.Mid(S, 2, 2), "19") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-##-######-#")
                            ElseIf StringBetween("200", Strings.Mid(S, 2, 3), "699") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-###-#####-#")
                            ElseIf StringBetween("7000", Strings.Mid(S, 2, 4), "8499") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-####-####-#")
                            ElseIf StringBetween("85000", Strings.Mid(S, 2, 5), "89999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-#####-###-#")
                            ElseIf StringBetween("900000", Strings.Mid(S, 2, 6), "949999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-######-##-#")
                            ElseIf StringBetween("9500000", Strings.Mid(S, 2, 7), "9999999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-#######-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 1) = "5" Then
                            ' This block interleaves three- and four-character ranges. S =
                            ' '5421012345': '42' is past '19', '421' is just past '420', and
                            ' '4210' lies in '4210'..'4299', giving a four-character second group.
                            If StringBetween("00", Strings.Mid(S, 2, 2), "19") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-##-######-#")
                            ElseIf StringBetween("200", Strings.Mid(S, 2, 3), "420") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-###-#####-#")
                            ElseIf StringBetween("4210", Strings.Mid(S, 2, 4), "4299") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-####-####-#")
                            ElseIf StringBetween("430", Strings.Mid(S, 2, 3), "430") Then
                                ' The bounds '430'..'430' accept exactly one three-character
                                ' slice, which carves a single value out between two
                                ' four-character ranges. S = '5430123456' therefore gets
                                ' '#-###-#####-#'.
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-###-#####-#")
                            ElseIf StringBetween("4310", Strings.Mid(S, 2, 4), "4399") Then
                                ' S = '5431012345': '431' misses the single-value test above, and
                                ' '4310' lies in '4310'..'4399'.
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-####-####-#")
                            ElseIf StringBetween("440", Strings.Mid(S, 2, 3), "699") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-###-#####-#")
                            ElseIf StringBetween("7000", Strings.Mid(S, 2, 4), "8499") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-####-####-#")
                            ElseIf StringBetween("85000", Strings.Mid(S, 2, 5), "89999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-#####-###-#")
                            ElseIf StringBetween("900000", Strings.Mid(S, 2, 6), "909999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-######-##-#")
                            ElseIf StringBetween("91000", Strings.Mid(S, 2, 5), "91999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-#####-###-#")
                            ElseIf StringBetween("9200", Strings.Mid(S, 2, 4), "9299") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-####-####-#")
                            ElseIf StringBetween("93000", Strings.Mid(S, 2, 5), "94999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-#####-###-#")
                            ElseIf StringBetween("9500000", Strings.Mid(S, 2, 7), "9500999") Then
                                ' S = '5950012345': the shorter slices '95', '950', '9500',
                                ' '95001' and '950012' fit none of the earlier bounds, and the
                                ' seven-character slice '9500123' lies in '9500000'..'9500999'.
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-#######-#-#")
                            ElseIf StringBetween("9501", Strings.Mid(S, 2, 4), "9799") Then
                                ' S = '5950212345': '9502123' is past '9500999', so the
                                ' four-character slice '9502' is tested here against
                                ' '9501'..'9799'.
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-####-####-#")
                            ElseIf StringBetween("98000", Strings.Mid(S, 2, 5), "98999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-#####-###-#")
                            ElseIf StringBetween("9900000", Strings.Mid(S, 2, 7), "9909999") Then
                                ' S = '5990012345': '9900123' lies in '9900000'..'9909999'; the
                                ' four-character range below it then handles '9910' to '9999'.
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-#######-#-#")
                            ElseIf StringBetween("9910", Strings.Mid(S, 2, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-####-####-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 1) = "7" Then
                            ' Slices start at the second character. S = '7051234567': '05' lies in
                            ' '00'..'09', so '#-##-######-#' is used.
                            If StringBetween("00", Strings.Mid(S, 2, 2), "09") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-##-######-#")
                            ElseIf StringBetween("10", Strings.Mid(S, 2, 3), "499") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-###-#####-#")
                            ElseIf StringBetween("5000", Strings.Mid(S, 2, 4), "7999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-####-####-#")
                            ElseIf StringBetween("80000", Strings.Mid(S, 2, 5), "89999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-#####-###-#")
                            ElseIf StringBetween("900000", Strings.Mid(S, 2, 6), "999999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#-######-##-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 2) = "80" Then
                            ' S = '8085123456': '85', '851' and '8512' miss, and '85123' lies in
                            ' '85000'..'89999', giving '##-#####-##-#'. A leading '8' alone has no
                            ' block, so the second character decides whether one of these
                            ' two-character blocks applies.
                            If StringBetween("00", Strings.Mid(S, 3, 2), "19") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-##-#####-#")
                            ElseIf StringBetween("200", Strings.Mid(S, 3, 3), "699") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-###-####-#")
                            ElseIf StringBetween("7000", Strings.Mid(S, 3, 4), "8499") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-####-###-#")
                            ElseIf StringBetween("85000", Strings.Mid(S, 3, 5), "89999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-#####-##-#")
                            ElseIf StringBetween("900000", Strings.Mid(S, 3, 6), "999999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-######-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 2) = "81" Then
                            ' Has the same five ranges as the '80' block. S = '8120012345': '20'
                            ' is past '19' and '200' lies in '200'..'699', so the second group has
                            ' three characters.
                            If StringBetween("00", Strings.Mid(S, 3, 2), "19") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-##-#####-#")
                            ElseIf StringBetween("200", Strings.Mid(S, 3, 3), "699") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-###-####-#")
                            ElseIf StringBetween("7000", Strings.Mid(S, 3, 4), "8499") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-####-###-#")
                            ElseIf StringBetween("85000", Strings.Mid(S, 3, 5), "89999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-#####-##-#")
                            ElseIf StringBetween("900000", Strings.Mid(S, 3, 6), "999999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-######-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 2) = "82" Then
                            ' The four-character test '7000'..'8999' already takes every slice
                            ' starting with 7 or 8. As a result the five-character range only
                            ' picks up slices from '90000' to '98999', and the six-character range
                            ' only those from '990000'. S = '8271234567' matches at '7123'.
                            If StringBetween("00", Strings.Mid(S, 3, 2), "19") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-##-#####-#")
                            ElseIf StringBetween("200", Strings.Mid(S, 3, 3), "699") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-###-####-#")
                            ElseIf StringBetween("7000", Strings.Mid(S, 3, 4), "8999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-####-###-#")
                            ElseIf StringBetween("85000", Strings.Mid(S, 3, 5), "98999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-#####-##-#")
                            ElseIf StringBetween("900000", Strings.Mid(S, 3, 6), "999999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-######-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 2) = "83" Then
                            ' S = '8320012345': '20' is past '19' and '200' lies in '200'..'599',
                            ' giving '##-###-####-#'.
                            If StringBetween("00", Strings.Mid(S, 3, 2), "19") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-##-#####-#")
                            ElseIf StringBetween("200", Strings.Mid(S, 3, 3), "599") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-###-####-#")
                            ElseIf StringBetween("7000", Strings.Mid(S, 3, 4), "8499") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-####-###-#")
                            ElseIf StringBetween("85000", Strings.Mid(S, 3, 5), "89999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-#####-##-#")
                            ElseIf StringBetween("900000", Strings.Mid(S, 3, 6), "999999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-######-#-#")
                            ElseIf StringBetween("60000", Strings.Mid(S, 3, 6), "69999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-######-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 2) = "84" Then
                            ' The ranges are ordered by slice length rather than by value; none
                            ' overlap, so this order does not change the results. S =
                            ' '8415123456': '15' is past '13', '151' fits neither '140'..'149' nor
                            ' '200'..'699', '1512' misses the four-character ranges, and '15123'
                            ' lies in '15000'..'19999'.
                            If StringBetween("00", Strings.Mid(S, 3, 2), "13") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-##-#####-#")
                            ElseIf StringBetween("140", Strings.Mid(S, 3, 3), "149") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-###-####-#")
                            ElseIf StringBetween("200", Strings.Mid(S, 3, 3), "699") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-###-####-#")
                            ElseIf StringBetween("7000", Strings.Mid(S, 3, 4), "8499") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-####-###-#")
                            ElseIf StringBetween("9000", Strings.Mid(S, 3, 4), "9199") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-####-###-#")
                            ElseIf StringBetween("9700", Strings.Mid(S, 3, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-####-###-#")
                            ElseIf StringBetween("15000", Strings.Mid(S, 3, 5), "19999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-#####-##-#")
                            ElseIf StringBetween("85000", Strings.Mid(S, 3, 5), "89999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-#####-##-#")
                            ElseIf StringBetween("92400", Strings.Mid(S, 3, 5), "92999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-#####-##-#")
                            ElseIf StringBetween("9500", Strings.Mid(S, 3, 5), "96999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-#####-##-#")
                            ElseIf StringBetween("920000", Strings.Mid(S, 3, 6), "923999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-######-#-#")
                            ElseIf StringBetween("930000", Strings.Mid(S, 3, 6), "949999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-######-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 2) = "85" Then
                            ' The five-character range '60000'..'69999' comes after the
                            ' four-character '7000'..'8499', but no earlier test accepts slices
                            ' starting with 6, so it still applies. S = '8560123456' matches at
                            ' '60123' and gets '##-#####-##-#'.
                            If StringBetween("00", Strings.Mid(S, 3, 2), "19") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-##-#####-#")
                            ElseIf StringBetween("200", Strings.Mid(S, 3, 3), "599") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-###-####-#")
                            ElseIf StringBetween("7000", Strings.Mid(S, 3, 4), "8499") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-####-###-#")
                            ElseIf StringBetween("60000", Strings.Mid(S, 3, 5), "69999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-#####-##-#")
                            ElseIf StringBetween("85000", Strings.Mid(S, 3, 5), "89999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-#####-##-#")
                            ElseIf StringBetween("98000", Strings.Mid(S, 3, 5), "99999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-#####-##-#")
                            ElseIf StringBetween("900000", Strings.Mid(S, 3, 6), "979999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-######-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 2) = "86" Then
                            ' The five ranges split slices by leading digit: 0–2, 3–5, 6–7, 8, and
                            ' 9. S = '8625123456': '25' lies in '00'..'29', so a two-character
                            ' second group is used.
                            If StringBetween("00", Strings.Mid(S, 3, 2), "29") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-##-#####-#")
                            ElseIf StringBetween("300", Strings.Mid(S, 3, 3), "599") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-###-####-#")
                            ElseIf StringBetween("6000", Strings.Mid(S, 3, 4), "7999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-####-###-#")
                            ElseIf StringBetween("80000", Strings.Mid(S, 3, 5), "89999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-#####-##-#")
                            ElseIf StringBetween("900000", Strings.Mid(S, 3, 6), "999999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-######-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 2) = "87" Then
                            ' Slices starting with 3, 65–69, 80–84 or 95–96 fit none of these
                            ' ranges, and the block returns S unchanged. S = '8735123456' is one
                            ' such string. S = '8745012345' matches at '450'.
                            If StringBetween("00", Strings.Mid(S, 3, 2), "29") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-##-#####-#")
                            ElseIf StringBetween("400", Strings.Mid(S, 3, 3), "649") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-###-####-#")
                            ElseIf StringBetween("7000", Strings.Mid(S, 3, 4), "7999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-####-###-#")
                            ElseIf StringBetween("85000", Strings.Mid(S, 3, 5), "94999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-#####-##-#")
                            ElseIf StringBetween("970000", Strings.Mid(S, 3, 6), "999999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-######-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 2) = "88" Then
                            ' Has the same bounds as the '80' and '81' blocks. S = '8890012345':
                            ' '90', '900', '9001' and '90012' miss, and '900123' lies in
                            ' '900000'..'999999'.
                            If StringBetween("00", Strings.Mid(S, 3, 2), "19") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-##-#####-#")
                            ElseIf StringBetween("200", Strings.Mid(S, 3, 3), "699") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-###-####-#")
                            ElseIf StringBetween("7000", Strings.Mid(S, 3, 4), "8499") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-####-###-#")
                            ElseIf StringBetween("85000", Strings.Mid(S, 3, 5), "89999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-#####-##-#")
                            ElseIf StringBetween("900000", Strings.Mid(S, 3, 6), "999999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-######-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 2) = "89" Then
                            ' The three-character test '990'..'999' sits before the four-character
                            ' ones; it overlaps none of them, so its place does not change which
                            ' strings it catches. S = '8999012345': '99' is past '24' and '990'
                            ' matches, giving '##-###-####-#'.
                            If StringBetween("00", Strings.Mid(S, 3, 2), "24") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-##-#####-#")
                            ElseIf StringBetween("250", Strings.Mid(S, 3, 3), "549") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-###-####-#")
                            ElseIf StringBetween("990", Strings.Mid(S, 3, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-###-####-#")
                            ElseIf StringBetween("5500", Strings.Mid(S, 3, 4), "8499") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-####-###-#")
                            ElseIf StringBetween("85000", Strings.Mid(S, 3, 5), "94999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-#####-##-#")
                            ElseIf StringBetween("97000", Strings.Mid(S, 3, 5), "98999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-#####-##-#")
                            ElseIf StringBetween("950000", Strings.Mid(S, 3, 6), "969999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-######-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 2) = "90" Then
                            ' Two single-value two-character tests, '90'..'90' and '94'..'94',
                            ' catch those exact slices before the longer ranges run. S =
                            ' '9090123456' gets '##-##-#####-#'. S = '9092123456' goes on until
                            ' '921234' lies in '910000'..'939999'.
                            If StringBetween("00", Strings.Mid(S, 3, 2), "19") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-##-#####-#")
                            ElseIf StringBetween("90", Strings.Mid(S, 3, 2), "90") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-##-#####-#")
                            ElseIf StringBetween("94", Strings.Mid(S, 3, 2), "94") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-##-#####-#")
                            ElseIf StringBetween("200", Strings.Mid(S, 3, 3), "499") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-###-####-#")
                            ElseIf StringBetween("5000", Strings.Mid(S, 3, 4), "6999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-####-###-#")
                            ElseIf StringBetween("8500", Strings.Mid(S, 3, 4), "8999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-####-###-#")
                            ElseIf StringBetween("70000", Strings.Mid(S, 3, 5), "79999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-#####-##-#")
                            ElseIf StringBetween("800000", Strings.Mid(S, 3, 6), "849999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-######-#-#")
                            ElseIf StringBetween("910000", Strings.Mid(S, 3, 6), "939999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-######-#-#")
                            ElseIf StringBetween("950000", Strings.Mid(S, 3, 6), "999999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-######-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 2) = "91" Then
                            ' This is the first block whose first test uses a one-character slice.
                            ' S = '9110123456': the third character '1' lies in '0'..'1', so
                            ' '##-#-######-#' is used. Slices starting 65–69, 80–84 or 95–96 fit
                            ' no range.
                            If StringBetween("0", Strings.Mid(S, 3, 1), "1") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-#-######-#")
                            ElseIf StringBetween("20", Strings.Mid(S, 3, 2), "49") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-##-#####-#")
                            ElseIf StringBetween("500", Strings.Mid(S, 3, 3), "649") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-###-####-#")
                            ElseIf StringBetween("7000", Strings.Mid(S, 3, 4), "7999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-####-###-#")
                            ElseIf StringBetween("85000", Strings.Mid(S, 3, 5), "94999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-#####-##-#")
                            ElseIf StringBetween("970000", Strings.Mid(S, 3, 6), "999999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-######-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 2) = "92" Then
                            ' The six ranges partition slices by their leading characters. S =
                            ' '9261234567': '6' is past '5', and '61' lies in '60'..'79', giving
                            ' '##-##-#####-#'.
                            If StringBetween("0", Strings.Mid(S, 3, 1), "5") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-#-######-#")
                            ElseIf StringBetween("60", Strings.Mid(S, 3, 2), "79") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-##-#####-#")
                            ElseIf StringBetween("800", Strings.Mid(S, 3, 3), "899") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-###-####-#")
                            ElseIf StringBetween("9000", Strings.Mid(S, 3, 4), "9499") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-####-###-#")
                            ElseIf StringBetween("95000", Strings.Mid(S, 3, 5), "98999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-#####-##-#")
                            ElseIf StringBetween("990000", Strings.Mid(S, 3, 6), "999999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-######-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 2) = "93" Then
                            ' S = '9380012345': '80', '800' and '8001' miss, and '80012' lies in
                            ' '80000'..'94999', giving a five-character second group.
                            If StringBetween("00", Strings.Mid(S, 3, 2), "09") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-##-#####-#")
                            ElseIf StringBetween("100", Strings.Mid(S, 3, 3), "499") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-###-####-#")
                            ElseIf StringBetween("5000", Strings.Mid(S, 3, 4), "7999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-####-###-#")
                            ElseIf StringBetween("80000", Strings.Mid(S, 3, 5), "94999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-#####-##-#")
                            ElseIf StringBetween("950000", Strings.Mid(S, 3, 6), "999999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-######-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 2) = "94" Then
                            ' There is no one- or two-character range here, so the second group is
                            ' at least three characters long. S = '9412345678': '123' lies in
                            ' '000'..'599', giving '##-###-####-#'.
                            If StringBetween("000", Strings.Mid(S, 3, 3), "599") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-###-####-#")
                            ElseIf StringBetween("6000", Strings.Mid(S, 3, 4), "8999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-####-###-#")
                            ElseIf StringBetween("90000", Strings.Mid(S, 3, 5), "99999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "##-#####-##-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "600" Then
                            ' Three-character prefixes start here; their slices begin at the
                            ' fourth character and the first group has three places. There is no
                            ' '610' block, so strings starting '610' skip to the outermost prefix
                            ' Else. S = '6000512345': '05' lies in '00'..'09', giving
                            ' '###-##-####-#'.
                            If StringBetween("00", Strings.Mid(S, 4, 2), "09") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("100", Strings.Mid(S, 4, 3), "499") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("5000", Strings.Mid(S, 4, 4), "8999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("90000", Strings.Mid(S, 4, 5), "99999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "601" Then
                            ' The two-character range '85'..'99' is tested last, after the longer
                            ' slices missed. S = '6018512345': '85', '851', '8512' and '85123'
                            ' fail the earlier bounds, and '85' then matches, giving
                            ' '###-##-####-#'.
                            If StringBetween("00", Strings.Mid(S, 4, 2), "19") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("200", Strings.Mid(S, 4, 3), "699") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("7000", Strings.Mid(S, 4, 4), "7999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("80000", Strings.Mid(S, 4, 5), "84999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            ElseIf StringBetween("85", Strings.Mid(S, 4, 2), "99") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "602" Then
                            ' The five-character range '18000'..'19999' is tested second, right
                            ' after the two-character range ending at '17'. S = '6021812345': '18'
                            ' is past '17', and '18123' then matches, giving a five-character
                            ' second group.
                            If StringBetween("00", Strings.Mid(S, 4, 2), "17") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("18000", Strings.Mid(S, 4, 5), "19999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            ElseIf StringBetween("200", Strings.Mid(S, 4, 3), "749") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("7500", Strings.Mid(S, 4, 4), "9499") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("95000", Strings.Mid(S, 4, 5), "99999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "603" Then
                            ' S = '6035001234': '50' is past '49', and '500' lies in '500'..'799',
                            ' giving '###-###-###-#'.
                            If StringBetween("00", Strings.Mid(S, 4, 2), "49") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("500", Strings.Mid(S, 4, 3), "799") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("8000", Strings.Mid(S, 4, 4), "8999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("90000", Strings.Mid(S, 4, 5), "99999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "604" Then
                            ' The first test accepts every two-character slice from '00' to '89'.
                            ' As a result, the three-character range '500'..'979' only picks up
                            ' slices from '900' to '979'. S = '6040912345' matches at '09'.
                            If StringBetween("00", Strings.Mid(S, 4, 2), "89") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("500", Strings.Mid(S, 4, 3), "979") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("90000", Strings.Mid(S, 4, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "605" Then
                            ' The first test uses a three-character slice; slices starting with 0
                            ' fit no range in this block. S = '6051501234': '150' lies in
                            ' '100'..'399', giving '###-###-###-#'.
                            If StringBetween("100", Strings.Mid(S, 4, 3), "399") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("4000", Strings.Mid(S, 4, 4), "5999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("600000", Strings.Mid(S, 4, 5), "89999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            ElseIf StringBetween("90", Strings.Mid(S, 4, 2), "99") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            Else
                                FormatISBN_GO = S
                            End If

                        ElseIf Left(S, 3) = "606" Then
                            ' Slices starting with 0 fit no range here. S = '6061012345': '10'
                            ' lies in '10'..'49', giving '###-##-####-#'.
                            If StringBetween("10", Strings.Mid(S, 4, 2), "49") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("500", Strings.Mid(S, 4, 3), "799") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("80000", Strings.Mid(S, 4, 4), "9199") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("92000", Strings.Mid(S, 4, 5), "99999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "607" Then
                            ' Slices below '400' have no range here and return S unchanged. S =
                            ' '6074001234': '400' matches, giving '###-###-###-#'.
                            If StringBetween("400", Strings.Mid(S, 4, 3), "749") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("7500", Strings.Mid(S, 4, 4), "9499") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("95000", Strings.Mid(S, 4, 5), "99999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "608" Then
                            ' The first test is a one-character slice covering '7' to '9'. S =
                            ' '6087123456': '7' matches, giving '###-#-#####-#'.
                            If StringBetween("7", Strings.Mid(S, 4, 1), "9") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#-#####-#")
                            ElseIf StringBetween("010", Strings.Mid(S, 4, 2), "19") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("200", Strings.Mid(S, 4, 3), "449") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("4500", Strings.Mid(S, 4, 4), "6499") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("65000", Strings.Mid(S, 4, 5), "69999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "609" Then
                            ' S = '6094001234': '40' is past '39', and '400' lies in '400'..'799',
                            ' giving '###-###-###-#'.
                            If StringBetween("00", Strings.Mid(S, 4, 2), "39") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("400", Strings.Mid(S, 4, 3), "799") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("8000", Strings.Mid(S, 4, 4), "9499") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("9500", Strings.Mid(S, 4, 5), "99999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "611" Then
                            If StringBetween("0000000", Strings.Mid(S, 4, 5), "9999999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#######")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "612" Then
                            ' Slices starting with 0, 1 or 2 fit no range. S = '6123001234': '30'
                            ' is below '50', and '300' lies in '300'..'399', giving a
                            ' three-character second group.
                            If StringBetween("50", Strings.Mid(S, 4, 2), "99") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("300", Strings.Mid(S, 4, 3), "399") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("4000", Strings.Mid(S, 4, 4), "4499") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("45000", Strings.Mid(S, 4, 5), "49999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "613" Then
                            ' The single range '0'..'9' accepts any digit in the fourth position,
                            ' so every such string gets '###-#-#####-#'. The Else below is reached
                            ' only when StringBetween rejects that character.
                            If StringBetween("0", Strings.Mid(S, 4, 1), "9") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#-#####-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "614" Then
                            ' S = '6149512345': '95', '951' and '9512' miss, and '95123' lies in
                            ' '95000'..'99999', giving '###-#####-#-#'.
                            If StringBetween("00", Strings.Mid(S, 4, 2), "39") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("400", Strings.Mid(S, 4, 3), "799") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("8000", Strings.Mid(S, 4, 4), "9499") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("95000", Strings.Mid(S, 4, 5), "99999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "615" Then
                            ' Slices from '90000' upward have no range here. S = '6155012345':
                            ' '50' and '501' miss, and '5012' lies in '5000'..'7999'.
                            If StringBetween("00", Strings.Mid(S, 4, 2), "09") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("100", Strings.Mid(S, 4, 3), "499") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("5000", Strings.Mid(S, 4, 4), "7999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("80000", Strings.Mid(S, 4, 5), "89999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "616" Then
                            ' S = '6162012345': '20' is past '19', and '201' lies in '200'..'699',
                            ' giving '###-###-###-#'.
                            If StringBetween("00", Strings.Mid(S, 4, 2), "19") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("200", Strings.Mid(S, 4, 3), "699") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("7000", Strings.Mid(S, 4, 4), "8999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("90000", Strings.Mid(S, 4, 5), "99999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "617" Then
                            ' S = '6174912345': '49' lies in '00'..'49', which is the upper edge
                            ' of the two-character range, so '###-##-####-#' is used.
                            If StringBetween("00", Strings.Mid(S, 4, 2), "49") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("500", Strings.Mid(S, 4, 3), "699") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("7000", Strings.Mid(S, 4, 4), "8999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("90000", Strings.Mid(S, 4, 5), "99999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "618" Then
                            ' S = '6188012345': '80', '801' and '8012' miss, and '80123' lies in
                            ' '80000'..'99999'.
                            If StringBetween("00", Strings.Mid(S, 4, 2), "19") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("200", Strings.Mid(S, 4, 3), "499") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("5000", Strings.Mid(S, 4, 4), "7999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("80000", Strings.Mid(S, 4, 5), "99999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "619" Then
                            ' S = '6191501234': '15' is past '14', and '150' lies in '150'..'699',
                            ' giving '###-###-###-#'.
                            If StringBetween("00", Strings.Mid(S, 4, 2), "14") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("150", Strings.Mid(S, 4, 3), "699") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("7000", Strings.Mid(S, 4, 4), "8999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("90000", Strings.Mid(S, 4, 5), "99999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "620" Then
                            ' Like the '613' block, the one-character range '0'..'9' accepts any
                            ' digit, so every such string gets a one-character second group.
                            If StringBetween("0", Strings.Mid(S, 4, 1), "9") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#-#####-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "950" Then
                            ' This first '950' block catches every string with that prefix,
                            ' because the chain stops at the first match. S = '9509912345': '99',
                            ' '991' and '9912' miss, and '99123' lies in '99000'..'99999'.
                            If StringBetween("00", Strings.Mid(S, 4, 2), "49") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("500", Strings.Mid(S, 4, 3), "899") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("9000", Strings.Mid(S, 4, 4), "9899") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("99000", Strings.Mid(S, 4, 5), "99999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "951" Then
                            ' S = '9518901234': '8', '89' and '890' miss (the last is just past
                            ' '889'), and '8901' lies in '8900'..'9499', giving '###-####-##-#'.
                            If StringBetween("0", Strings.Mid(S, 4, 1), "1") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#-#####-#")
                            ElseIf StringBetween("20", Strings.Mid(S, 4, 2), "54") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("550", Strings.Mid(S, 4, 3), "889") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("8900", Strings.Mid(S, 4, 4), "9499") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("95000", Strings.Mid(S, 4, 5), "99999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "952" Then
                            ' Two-, four- and five-character ranges alternate across slice values.
                            ' S = '9526600123': '66' misses the first range, '660' misses
                            ' '200'..'499', '6600' misses '5000'..'5999', '66' misses '60'..'65',
                            ' and '6600' then lies in '6600'..'6699'.
                            If StringBetween("00", Strings.Mid(S, 4, 2), "19") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("200", Strings.Mid(S, 4, 3), "499") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("5000", Strings.Mid(S, 4, 4), "5999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("60", Strings.Mid(S, 4, 2), "65") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("6600", Strings.Mid(S, 4, 4), "6699") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("67000", Strings.Mid(S, 4, 5), "69999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            ElseIf StringBetween("7000", Strings.Mid(S, 4, 4), "7999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("80", Strings.Mid(S, 4, 2), "94") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("9500", Strings.Mid(S, 4, 4), "9899") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("99000", Strings.Mid(S, 4, 5), "99999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "953" Then
                            ' S = '9535112345': '5' is not '0', '51' is past '14', '511' is just
                            ' past '509', and the later test '51'..'54' then matches, giving a
                            ' two-character second group.
                            If StringBetween("0", Strings.Mid(S, 4, 1), "0") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#-#####-#")
                            ElseIf StringBetween("10", Strings.Mid(S, 4, 2), "14") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("150", Strings.Mid(S, 4, 3), "509") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("51", Strings.Mid(S, 4, 2), "54") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("55000", Strings.Mid(S, 4, 5), "59999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            ElseIf StringBetween("6000", Strings.Mid(S, 4, 4), "9499") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("95000", Strings.Mid(S, 4, 5), "99999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "954" Then
                            ' Slices starting with '29' fit no range. S = '9549000012': '90',
                            ' '900' and '9000' miss, and '90000' lies in '90000'..'92999', giving
                            ' '###-#####-#-#'.
                            If StringBetween("00", Strings.Mid(S, 4, 2), "28") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("300", Strings.Mid(S, 4, 3), "799") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("8000", Strings.Mid(S, 4, 4), "8999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("9300", Strings.Mid(S, 4, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("90000", Strings.Mid(S, 4, 5), "92999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "955" Then
                            ' The four-character range '0000'..'1999' comes after the
                            ' three-character test. S = '9550123456': '01' is below '20', '012' is
                            ' below '550', and '0123' then matches.
                            If StringBetween("20", Strings.Mid(S, 4, 2), "49") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("550", Strings.Mid(S, 4, 3), "799") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("0000", Strings.Mid(S, 4, 4), "1999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("8000", Strings.Mid(S, 4, 4), "9499") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("50000", Strings.Mid(S, 4, 5), "54999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            ElseIf StringBetween("95000", Strings.Mid(S, 4, 5), "99999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "956" Then
                            ' There are three ranges covering slices 00–19, 200–699 and 7000–9999.
                            ' S = '9567123456': '71' and '712' miss, and '7123' matches, giving
                            ' '###-####-##-#'.
                            If StringBetween("00", Strings.Mid(S, 4, 2), "19") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("200", Strings.Mid(S, 4, 3), "699") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("7000", Strings.Mid(S, 4, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "957" Then
                            ' Ten interleaved ranges split this prefix finely. S = '9572012345':
                            ' '20' fits none of the two-character ranges, '201' is below '440',
                            ' and '2012' lies in '2000'..'2099'.
                            If StringBetween("00", Strings.Mid(S, 4, 2), "02") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("05", Strings.Mid(S, 4, 2), "19") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("21", Strings.Mid(S, 4, 2), "27") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("31", Strings.Mid(S, 4, 2), "43") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("440", Strings.Mid(S, 4, 3), "819") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("0300", Strings.Mid(S, 4, 4), "0499") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("2000", Strings.Mid(S, 4, 4), "2099") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("8200", Strings.Mid(S, 4, 4), "9699") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("28000", Strings.Mid(S, 4, 5), "30999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            ElseIf StringBetween("97000", Strings.Mid(S, 4, 5), "99999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "958" Then
                            ' S = '9585712345': '57' is past '56', '571' is below '600', '5712' is
                            ' below '8000', and '57123' lies in '57000'..'59999'.
                            If StringBetween("00", Strings.Mid(S, 4, 2), "56") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("600", Strings.Mid(S, 4, 3), "799") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("8000", Strings.Mid(S, 4, 4), "9499") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("57000", Strings.Mid(S, 4, 5), "59999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            ElseIf StringBetween("95000", Strings.Mid(S, 4, 5), "99999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "959" Then
                            ' S = '9598512345': '85', '851' and '8512' miss, and '85123' lies in
                            ' '85000'..'99999'.
                            If StringBetween("00", Strings.Mid(S, 4, 2), "19") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("200", Strings.Mid(S, 4, 3), "699") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("7000", Strings.Mid(S, 4, 4), "8499") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("85000", Strings.Mid(S, 4, 5), "99999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "960" Then
                            ' The single value '93' is tested before the longer ranges. S =
                            ' '9609300123' gets '###-##-####-#'. S = '9609412345' misses '93' and
                            ' then matches at '9412' in '9400'..'9799'.
                            If StringBetween("00", Strings.Mid(S, 4, 2), "19") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("93", Strings.Mid(S, 4, 2), "93") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("200", Strings.Mid(S, 4, 3), "659") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("690", Strings.Mid(S, 4, 3), "699") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("6600", Strings.Mid(S, 4, 4), "6899") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("7000", Strings.Mid(S, 4, 4), "8499") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("9400", Strings.Mid(S, 4, 4), "9799") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("85000", Strings.Mid(S, 4, 5), "92999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            ElseIf StringBetween("98000", Strings.Mid(S, 4, 5), "99999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "961" Then
                            ' S = '9619012345': '90', '901' and '9012' miss, and '90123' lies in
                            ' '90000'..'94999'.
                            If StringBetween("00", Strings.Mid(S, 4, 2), "19") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("200", Strings.Mid(S, 4, 3), "599") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("6000", Strings.Mid(S, 4, 4), "8999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("90000", Strings.Mid(S, 4, 5), "94999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            ElseIf StringBetween("950000", Strings.Mid(S, 4, 7), "9999999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#######")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "962" Then
                            ' The three-character range '900'..'999' is tested before the
                            ' four-character ones. S = '9628512345': '85', '851' and '8512' miss,
                            ' and '85123' lies in '85000'..'86999'.
                            If StringBetween("00", Strings.Mid(S, 4, 2), "19") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("200", Strings.Mid(S, 4, 3), "699") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("900", Strings.Mid(S, 4, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("7000", Strings.Mid(S, 4, 4), "8499") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("8700", Strings.Mid(S, 4, 4), "8999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("85000", Strings.Mid(S, 4, 5), "86999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "963" Then
                            ' S = '9639000123': '90' and '900' miss, and '9000' lies in
                            ' '9000'..'9999', giving '###-####-##-#'.
                            If StringBetween("00", Strings.Mid(S, 4, 2), "19") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("200", Strings.Mid(S, 4, 3), "699") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("7000", Strings.Mid(S, 4, 4), "8499") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("9000", Strings.Mid(S, 4, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("85000", Strings.Mid(S, 4, 5), "89999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "964" Then
                            ' S = '9642500123': '25' is past '14', '250' falls between '249' and
                            ' '300', and '2500' lies in '2500'..'2999'.
                            If StringBetween("00", Strings.Mid(S, 4, 2), "14") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("150", Strings.Mid(S, 4, 3), "249") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("300", Strings.Mid(S, 4, 3), "549") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("970", Strings.Mid(S, 4, 3), "989") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("2500", Strings.Mid(S, 4, 4), "2999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("5500", Strings.Mid(S, 4, 4), "8999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("9900", Strings.Mid(S, 4, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("99000", Strings.Mid(S, 4, 5), "96999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "965" Then
                            ' S = '9657012345': '70' and '701' miss, and '7012' lies in
                            ' '7000'..'7999', giving a four-character second group.
                            If StringBetween("00", Strings.Mid(S, 4, 2), "19") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("200", Strings.Mid(S, 4, 3), "599") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("7000", Strings.Mid(S, 4, 4), "7999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("90000", Strings.Mid(S, 4, 5), "99999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            ElseIf StringBetween("6000000", Strings.Mid(S, 4, 5), "6999999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#######")
                            ElseIf StringBetween("8000000", Strings.Mid(S, 4, 5), "8999999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#######")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "966" Then
                            ' S = '9661512345': '15' is past '14', '151' is below '170', and
                            ' '1512' lies in '1500'..'1699'.
                            If StringBetween("00", Strings.Mid(S, 4, 2), "14") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("170", Strings.Mid(S, 4, 3), "199") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("300", Strings.Mid(S, 4, 3), "699") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("1500", Strings.Mid(S, 4, 4), "1699") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("2000", Strings.Mid(S, 4, 4), "2999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("7000", Strings.Mid(S, 4, 4), "8999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("90000", Strings.Mid(S, 4, 5), "99999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "967" Then
                            ' Slices starting with 2 fit no range. S = '9670112345': '01' is not
                            ' '00', '011' is below '300', and '0112' lies in '0100'..'0999'.
                            If StringBetween("00", Strings.Mid(S, 4, 2), "00") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("60", Strings.Mid(S, 4, 2), "89") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("300", Strings.Mid(S, 4, 3), "499") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("900", Strings.Mid(S, 4, 3), "989") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("0100", Strings.Mid(S, 4, 4), "0999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("5000", Strings.Mid(S, 4, 4), "5999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("9900", Strings.Mid(S, 4, 4), "9989") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("10000", Strings.Mid(S, 4, 5), "19999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            ElseIf StringBetween("99900", Strings.Mid(S, 4, 5), "99999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "968" Then
                            ' Slices starting '00' or 8 fit no range. S = '9684012345': '40' is
                            ' past '39', and '401' lies in '400'..'499'.
                            If StringBetween("01", Strings.Mid(S, 4, 2), "39") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("400", Strings.Mid(S, 4, 3), "499") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("5000", Strings.Mid(S, 4, 4), "7999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("9000", Strings.Mid(S, 4, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "950" Then
                            If StringBetween("0", Strings.Mid(S, 4, 1), "1") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#-#####-#")
                            ElseIf StringBetween("20", Strings.Mid(S, 4, 2), "39") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("400", Strings.Mid(S, 4, 3), "799") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("8000", Strings.Mid(S, 4, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "970" Then
                            ' S = '9709100012': '91', '910' and '9100' miss, and '91000' lies in
                            ' '91000'..'96999', giving '###-#####-#-#'.
                            If StringBetween("01", Strings.Mid(S, 4, 2), "59") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("600", Strings.Mid(S, 4, 3), "899") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("9000", Strings.Mid(S, 4, 4), "9099") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("9700", Strings.Mid(S, 4, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("91000", Strings.Mid(S, 4, 5), "96999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "971" Then
                            ' The two-character tests come first, so a slice like '02' never
                            ' reaches the three-character range '000'..'015'. S = '9710161234':
                            ' '01' fits no two-character range, '016' is past '015', and '0161'
                            ' lies in '0160'..'0199'.
                            If StringBetween("02", Strings.Mid(S, 4, 2), "02") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("06", Strings.Mid(S, 4, 2), "09") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("10", Strings.Mid(S, 4, 2), "49") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("97", Strings.Mid(S, 4, 2), "98") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("000", Strings.Mid(S, 4, 3), "015") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("500", Strings.Mid(S, 4, 3), "849") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("0160", Strings.Mid(S, 4, 4), "0199") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("0300", Strings.Mid(S, 4, 4), "0599") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("8500", Strings.Mid(S, 4, 4), "9099") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("9600", Strings.Mid(S, 4, 4), "9699") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("9900", Strings.Mid(S, 4, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("91000", Strings.Mid(S, 4, 5), "95999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "972" Then
                            ' S = '9725512345': '5' is past '1', '55' is past '54', and '551' lies
                            ' in '550'..'799'.
                            If StringBetween("0", Strings.Mid(S, 4, 1), "1") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#-#####-#")
                            ElseIf StringBetween("20", Strings.Mid(S, 4, 2), "54") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("550", Strings.Mid(S, 4, 3), "799") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("8000", Strings.Mid(S, 4, 4), "9499") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("95000", Strings.Mid(S, 4, 5), "99999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "973" Then
                            ' S = '9731700123': '1' is not '0', '17' is below '20', '170' is past
                            ' '169', and '1700' lies in '1700'..'1999'.
                            If StringBetween("0", Strings.Mid(S, 4, 1), "0") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#-#####-#")
                            ElseIf StringBetween("20", Strings.Mid(S, 4, 2), "54") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("100", Strings.Mid(S, 4, 3), "169") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("550", Strings.Mid(S, 4, 3), "759") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("1700", Strings.Mid(S, 4, 4), "1999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("7600", Strings.Mid(S, 4, 4), "8499") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("8900", Strings.Mid(S, 4, 4), "9499") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("85000", Strings.Mid(S, 4, 5), "88999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            ElseIf StringBetween("95000", Strings.Mid(S, 4, 5), "99999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "974" Then
                            ' S = '9749012345': '9012' is below '9500', so the five-character
                            ' slice '90123' is tested and lies in '90000'..'94999'.
                            If StringBetween("00", Strings.Mid(S, 4, 2), "19") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("200", Strings.Mid(S, 4, 3), "699") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("7000", Strings.Mid(S, 4, 4), "8499") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("9500", Strings.Mid(S, 4, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("85000", Strings.Mid(S, 4, 5), "89999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            ElseIf StringBetween("90000", Strings.Mid(S, 4, 5), "94999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "975" Then
                            ' The five-character range '00000'..'01999' handles slices that
                            ' '02'..'24' leaves out. S = '9750012345': '00', '001' and '0012'
                            ' miss, and '00123' matches.
                            If StringBetween("02", Strings.Mid(S, 4, 2), "24") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("250", Strings.Mid(S, 4, 3), "599") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("990", Strings.Mid(S, 4, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("6000", Strings.Mid(S, 4, 4), "9199") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("00000", Strings.Mid(S, 4, 5), "01999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            ElseIf StringBetween("92000", Strings.Mid(S, 4, 5), "98999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "976" Then
                            ' S = '9764512345': '4' is past '3', and '45' lies in '40'..'59',
                            ' giving '###-##-####-#'.
                            If StringBetween("0", Strings.Mid(S, 4, 1), "3") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#-#####-#")
                            ElseIf StringBetween("40", Strings.Mid(S, 4, 2), "59") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("600", Strings.Mid(S, 4, 3), "799") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("8000", Strings.Mid(S, 4, 4), "9499") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("95000", Strings.Mid(S, 4, 5), "99999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "977" Then
                            ' S = '9775012345': '50' misses, '501' falls between '499' and '700',
                            ' and '5012' lies in '5000'..'6999'.
                            If StringBetween("00", Strings.Mid(S, 4, 2), "19") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("200", Strings.Mid(S, 4, 3), "499") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("700", Strings.Mid(S, 4, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("5000", Strings.Mid(S, 4, 4), "6999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "978" Then
                            ' There is no two-character range, so the second group is three, four
                            ' or five characters. S = '9783012345': '301' and '3012' miss, and
                            ' '30123' lies in '30000'..'79999'.
                            If StringBetween("000", Strings.Mid(S, 4, 3), "199") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("900", Strings.Mid(S, 4, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("2000", Strings.Mid(S, 4, 4), "2999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("8000", Strings.Mid(S, 4, 4), "8999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("30000", Strings.Mid(S, 4, 5), "79999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "979" Then
                            ' S = '9791500123': '15', '150' and '1500' miss (the last is just past
                            ' '1499'), and '15001' lies in '15000'..'19999'.
                            If StringBetween("20", Strings.Mid(S, 4, 2), "29") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("000", Strings.Mid(S, 4, 3), "099") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("400", Strings.Mid(S, 4, 3), "799") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("1000", Strings.Mid(S, 4, 4), "1499") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("3000", Strings.Mid(S, 4, 4), "3999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("8000", Strings.Mid(S, 4, 4), "9499") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("15000", Strings.Mid(S, 4, 5), "19999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            ElseIf StringBetween("95000", Strings.Mid(S, 4, 5), "99999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "980" Then
                            ' S = '9806012345': '60' and '601' miss, and '6012' lies in
                            ' '6000'..'9999'.
                            If StringBetween("00", Strings.Mid(S, 4, 2), "19") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("200", Strings.Mid(S, 4, 3), "599") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("6000", Strings.Mid(S, 4, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "981" Then
                            ' S = '9812900123': '29' is past '11', '290' is just past '289', and
                            ' '2900' lies in '2900'..'9999'.
                            If StringBetween("00", Strings.Mid(S, 4, 2), "11") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("200", Strings.Mid(S, 4, 3), "289") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("1200", Strings.Mid(S, 4, 4), "1999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("2900", Strings.Mid(S, 4, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "982" Then
                            ' S = '9827012345': '70' lies in '70'..'89', giving a two-character
                            ' second group.
                            If StringBetween("00", Strings.Mid(S, 4, 2), "09") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("70", Strings.Mid(S, 4, 2), "89") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("100", Strings.Mid(S, 4, 3), "699") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("9000", Strings.Mid(S, 4, 4), "9799") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("98000", Strings.Mid(S, 4, 5), "99999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "983" Then
                            ' S = '9834012345': '40', '401' and '4012' miss, and '40123' lies in
                            ' '40000'..'44999'.
                            If StringBetween("00", Strings.Mid(S, 4, 2), "01") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("45", Strings.Mid(S, 4, 2), "49") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("50", Strings.Mid(S, 4, 2), "79") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("020", Strings.Mid(S, 4, 3), "199") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("800", Strings.Mid(S, 4, 3), "899") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("2000", Strings.Mid(S, 4, 4), "3999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("9000", Strings.Mid(S, 4, 4), "9899") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("40000", Strings.Mid(S, 4, 5), "44999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            ElseIf StringBetween("99000", Strings.Mid(S, 4, 5), "99999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "984" Then
                            ' S = '9848012345': '80' and '801' miss, and '8012' lies in
                            ' '8000'..'8999'.
                            If StringBetween("00", Strings.Mid(S, 4, 2), "39") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("400", Strings.Mid(S, 4, 3), "799") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("8000", Strings.Mid(S, 4, 4), "8999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("90000", Strings.Mid(S, 4, 5), "99999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "985" Then
                            ' S = '9856012345': '60' and '601' miss, and '6012' lies in
                            ' '6000'..'8999'.
                            If StringBetween("00", Strings.Mid(S, 4, 2), "39") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("400", Strings.Mid(S, 4, 3), "599") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("6000", Strings.Mid(S, 4, 4), "8999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("90000", Strings.Mid(S, 4, 5), "99999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "986" Then
                            ' This first '986' block catches every string with that prefix. S =
                            ' '9861201234': '12' is past '11', and '120' lies in '120'..'559'.
                            If StringBetween("00", Strings.Mid(S, 4, 2), "11") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("120", Strings.Mid(S, 4, 3), "559") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("5600", Strings.Mid(S, 4, 4), "7999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("80000", Strings.Mid(S, 4, 5), "99999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "986" Then
                            If StringBetween("00", Strings.Mid(S, 4, 2), "11") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("120", Strings.Mid(S, 4, 3), "559") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("5600", Strings.Mid(S, 4, 4), "7999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("80000", Strings.Mid(S, 4, 5), "99999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "987" Then
                            ' S = '9872012345': '20', '201' and '2012' miss, and '20123' lies in
                            ' '20000'..'29999'.
                            If StringBetween("00", Strings.Mid(S, 4, 2), "09") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("30", Strings.Mid(S, 4, 2), "49") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("500", Strings.Mid(S, 4, 3), "899") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("1000", Strings.Mid(S, 4, 4), "1999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("9000", Strings.Mid(S, 4, 4), "9499") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("20000", Strings.Mid(S, 4, 5), "29999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            ElseIf StringBetween("95000", Strings.Mid(S, 4, 5), "99999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "988" Then
                            ' S = '9881512345': '15', '151' and '1512' miss, and '15123' lies in
                            ' '15000'..'19999'.
                            If StringBetween("00", Strings.Mid(S, 4, 2), "14") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("200", Strings.Mid(S, 4, 3), "799") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("8000", Strings.Mid(S, 4, 4), "9699") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("15000", Strings.Mid(S, 4, 5), "19999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            ElseIf StringBetween("97000", Strings.Mid(S, 4, 5), "99999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 3) = "989" Then
                            ' S = '9898012345': '8', '80' and '801' miss, and '8012' lies in
                            ' '8000'..'9499'.
                            If StringBetween("0", Strings.Mid(S, 4, 1), "1") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#-#####-#")
                            ElseIf StringBetween("20", Strings.Mid(S, 4, 2), "54") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-##-####-#")
                            ElseIf StringBetween("550", Strings.Mid(S, 4, 3), "799") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-###-###-#")
                            ElseIf StringBetween("8000", Strings.Mid(S, 4, 4), "9499") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-####-##-#")
                            ElseIf StringBetween("95000", Strings.Mid(S, 4, 5), "99999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "###-#####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9927" Or Left(S, 4) = "9928" Then
                            ' Four-character prefixes start here, with slices from the fifth
                            ' character. Two prefixes share this block through Or. Four-character
                            ' prefixes starting '99' below '9927' have no block. S = '9927050123':
                            ' '05' lies in '00'..'09', giving '####-##-###-#'.
                            If StringBetween("00", Strings.Mid(S, 5, 2), "09") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("100", Strings.Mid(S, 5, 3), "399") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("4000", Strings.Mid(S, 5, 4), "4999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9929" Then
                            ' S = '9929401234': '4' is past '3', and '40' lies in '40'..'54',
                            ' giving a two-character second group.
                            If StringBetween("0", Strings.Mid(S, 5, 1), "3") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-#-####-#")
                            ElseIf StringBetween("40", Strings.Mid(S, 5, 2), "54") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("550", Strings.Mid(S, 5, 3), "799") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("8000", Strings.Mid(S, 5, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9930" Then
                            ' S = '9930940012': '94' is past '49', '940' is past '939', and '9400'
                            ' lies in '9400'..'9999'.
                            If StringBetween("00", Strings.Mid(S, 5, 2), "49") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("500", Strings.Mid(S, 5, 3), "939") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("9400", Strings.Mid(S, 5, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9931" Then
                            ' S = '9931300123': '30' is past '29', and '300' lies in '300'..'899'.
                            If StringBetween("00", Strings.Mid(S, 5, 2), "29") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("300", Strings.Mid(S, 5, 3), "899") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("9000", Strings.Mid(S, 5, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9932" Then
                            ' This first '9932' block catches every string with that prefix. S =
                            ' '9932850012': '85' and '850' miss, and '8500' lies in
                            ' '8500'..'9999'.
                            If StringBetween("00", Strings.Mid(S, 5, 2), "39") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("400", Strings.Mid(S, 5, 3), "849") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("8500", Strings.Mid(S, 5, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9932" Then
                            If StringBetween("00", Strings.Mid(S, 5, 2), "39") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("400", Strings.Mid(S, 5, 3), "849") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("8500", Strings.Mid(S, 5, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9933" Then
                            ' Slices starting with 1, 2 or 3 fit no range. S = '9933012345': '0'
                            ' lies in '0'..'0', giving '####-#-####-#'.
                            If StringBetween("0", Strings.Mid(S, 5, 1), "0") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-#-####-#")
                            ElseIf StringBetween("40", Strings.Mid(S, 5, 2), "54") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("550", Strings.Mid(S, 5, 3), "799") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("8000", Strings.Mid(S, 5, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9934" Then
                            ' S = '9934101234': '1' is not '0', and '10' lies in '10'..'49'.
                            If StringBetween("0", Strings.Mid(S, 5, 1), "0") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-#-####-#")
                            ElseIf StringBetween("10", Strings.Mid(S, 5, 2), "49") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("500", Strings.Mid(S, 5, 3), "799") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("8000", Strings.Mid(S, 5, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9935" Then
                            ' S = '9935401234': '4' and '40' miss, and '401' lies in '400'..'899'.
                            If StringBetween("0", Strings.Mid(S, 5, 1), "0") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-#-####-#")
                            ElseIf StringBetween("10", Strings.Mid(S, 5, 2), "39") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("400", Strings.Mid(S, 5, 3), "899") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("9000", Strings.Mid(S, 5, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9936" Then
                            ' S = '9936101234': '1' lies in '0'..'1', giving a one-character
                            ' second group.
                            If StringBetween("0", Strings.Mid(S, 5, 1), "1") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-#-####-#")
                            ElseIf StringBetween("20", Strings.Mid(S, 5, 2), "39") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("400", Strings.Mid(S, 5, 3), "799") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("8000", Strings.Mid(S, 5, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9937" Then
                            ' S = '9937301234': '3' is past '2', and '30' lies in '30'..'49'.
                            If StringBetween("0", Strings.Mid(S, 5, 1), "2") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-#-####-#")
                            ElseIf StringBetween("30", Strings.Mid(S, 5, 2), "49") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("500", Strings.Mid(S, 5, 3), "799") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("8000", Strings.Mid(S, 5, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9938" Then
                            ' S = '9938950012': '95' and '950' miss, and '9500' lies in
                            ' '9500'..'9999'.
                            If StringBetween("00", Strings.Mid(S, 5, 2), "79") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("800", Strings.Mid(S, 5, 3), "949") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("9500", Strings.Mid(S, 5, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9939" Then
                            ' S = '9939501234': '5' is past '4', and '50' lies in '50'..'79'.
                            If StringBetween("0", Strings.Mid(S, 5, 1), "4") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-#-####-#")
                            ElseIf StringBetween("50", Strings.Mid(S, 5, 2), "79") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("800", Strings.Mid(S, 5, 3), "899") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("9000", Strings.Mid(S, 5, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9940" Then
                            ' S = '9940500123': '5' and '50' miss, and '500' lies in '500'..'899'.
                            If StringBetween("0", Strings.Mid(S, 5, 1), "1") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-#-####-#")
                            ElseIf StringBetween("20", Strings.Mid(S, 5, 2), "49") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("500", Strings.Mid(S, 5, 3), "899") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("9000", Strings.Mid(S, 5, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9941" Then
                            ' S = '9941900012': '9', '90' and '900' miss, and '9000' lies in
                            ' '9000'..'9999'.
                            If StringBetween("0", Strings.Mid(S, 5, 1), "0") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-#-####-#")
                            ElseIf StringBetween("10", Strings.Mid(S, 5, 2), "39") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("400", Strings.Mid(S, 5, 3), "899") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("9000", Strings.Mid(S, 5, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9942" Then
                            ' S = '9942985012': '98' and '985' miss (the latter is just past
                            ' '984'), and '9850' lies in '9850'..'9999'.
                            If StringBetween("00", Strings.Mid(S, 5, 2), "89") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("900", Strings.Mid(S, 5, 3), "984") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("9850", Strings.Mid(S, 5, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9943" Then
                            ' The four-character range '4000'..'9999' takes every slice from 4
                            ' upward. S = '9943400012' matches at '4000'.
                            If StringBetween("00", Strings.Mid(S, 5, 2), "29") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("300", Strings.Mid(S, 5, 3), "399") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("4000", Strings.Mid(S, 5, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9944" Then
                            ' No range starts with a one-character test. S = '9944050012': '05'
                            ' and '050' miss, and '0500' lies in '0000'..'0999'.
                            If StringBetween("60", Strings.Mid(S, 5, 2), "69") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("80", Strings.Mid(S, 5, 2), "89") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("100", Strings.Mid(S, 5, 3), "499") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("700", Strings.Mid(S, 5, 3), "799") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("900", Strings.Mid(S, 5, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("0000", Strings.Mid(S, 5, 4), "0999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            ElseIf StringBetween("5000", Strings.Mid(S, 5, 4), "5999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9945" Then
                            ' Single values '00' and '57' are split off as two-character groups. S
                            ' = '9945570123' gets '####-##-###-#'. S = '9945010123' fits no
                            ' two-character test and matches at '010'.
                            If StringBetween("00", Strings.Mid(S, 5, 2), "00") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("08", Strings.Mid(S, 5, 2), "39") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("57", Strings.Mid(S, 5, 2), "57") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("010", Strings.Mid(S, 5, 3), "079") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("400", Strings.Mid(S, 5, 3), "569") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("580", Strings.Mid(S, 5, 3), "849") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("8500", Strings.Mid(S, 5, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9946" Then
                            ' S = '9946201234': '2' is past '1', and '20' lies in '20'..'39'.
                            If StringBetween("0", Strings.Mid(S, 5, 1), "1") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-#-####-#")
                            ElseIf StringBetween("20", Strings.Mid(S, 5, 2), "39") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("400", Strings.Mid(S, 5, 3), "899") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("9000", Strings.Mid(S, 5, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9947" Then
                            ' There is no four-character range, so the second group is at most
                            ' three characters. S = '9947800123': '8' and '80' miss, and '800'
                            ' lies in '800'..'999'.
                            If StringBetween("0", Strings.Mid(S, 5, 1), "1") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-#-####-#")
                            ElseIf StringBetween("20", Strings.Mid(S, 5, 2), "79") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("800", Strings.Mid(S, 5, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9948" Then
                            ' S = '9948400123': '40' is past '39', and '400' lies in '400'..'849'.
                            If StringBetween("00", Strings.Mid(S, 5, 2), "39") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("400", Strings.Mid(S, 5, 3), "849") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("8500", Strings.Mid(S, 5, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9949" Then
                            ' S = '9949012345': '0' lies in '0'..'0', giving '####-#-####-#'.
                            If StringBetween("0", Strings.Mid(S, 5, 1), "0") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-#-####-#")
                            ElseIf StringBetween("10", Strings.Mid(S, 5, 2), "39") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("400", Strings.Mid(S, 5, 3), "899") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("9000", Strings.Mid(S, 5, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9950" Then
                            ' S = '9950290123': '29' lies in '00'..'29', giving a two-character
                            ' second group.
                            If StringBetween("00", Strings.Mid(S, 5, 2), "29") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("300", Strings.Mid(S, 5, 3), "849") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("8500", Strings.Mid(S, 5, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9951" Then
                            ' S = '9951849012': '84' is past '39', and '849' lies at the top of
                            ' '400'..'849'.
                            If StringBetween("00", Strings.Mid(S, 5, 2), "39") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("400", Strings.Mid(S, 5, 3), "849") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("8500", Strings.Mid(S, 5, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9952" Then
                            ' S = '9952800012': '8', '80' and '800' miss, and '8000' lies in
                            ' '8000'..'9999'.
                            If StringBetween("0", Strings.Mid(S, 5, 1), "1") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-#-####-#")
                            ElseIf StringBetween("20", Strings.Mid(S, 5, 2), "39") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("400", Strings.Mid(S, 5, 3), "799") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("8000", Strings.Mid(S, 5, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9953" Then
                            ' Slices starting 4–5 are tested only after the second two-character
                            ' range. S = '9953600123': '6' is not '0', '60' misses '10'..'39', and
                            ' then lies in '60'..'89'.
                            If StringBetween("0", Strings.Mid(S, 5, 1), "0") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-#-####-#")
                            ElseIf StringBetween("10", Strings.Mid(S, 5, 2), "39") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("60", Strings.Mid(S, 5, 2), "89") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("400", Strings.Mid(S, 5, 3), "599") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("9000", Strings.Mid(S, 5, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9954" Then
                            ' The two-character range '60'..'89' runs before '400'..'799' and
                            ' '8000'..'9999'. As a result the three-character test only picks up
                            ' slices from '400' to '599', and the four-character one only those
                            ' from '9000'.
                            If StringBetween("0", Strings.Mid(S, 5, 1), "1") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-#-####-#")
                            ElseIf StringBetween("20", Strings.Mid(S, 5, 2), "39") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("60", Strings.Mid(S, 5, 2), "89") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("400", Strings.Mid(S, 5, 3), "799") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("8000", Strings.Mid(S, 5, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9955" Then
                            ' The two-character range '60'..'89' runs first, so '400'..'929' in
                            ' effect only handles slices from '400' to '599' and from '900' to
                            ' '929'. S = '9955900123' matches at '900'.
                            If StringBetween("00", Strings.Mid(S, 5, 2), "39") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("60", Strings.Mid(S, 5, 2), "89") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("400", Strings.Mid(S, 5, 3), "929") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("9300", Strings.Mid(S, 5, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9956" Then
                            ' S = '9956390123': '3' is not '0', and '39' lies in '10'..'39'.
                            If StringBetween("0", Strings.Mid(S, 5, 1), "0") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-#-####-#")
                            ElseIf StringBetween("10", Strings.Mid(S, 5, 2), "39") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("400", Strings.Mid(S, 5, 3), "899") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("9000", Strings.Mid(S, 5, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9957" Then
                            ' Slices starting 85–87 reach the four-character range. S =
                            ' '9957860123': '86' fits neither two-character range, '860' is past
                            ' '699', and '8601' lies in '8500'..'8799'.
                            If StringBetween("00", Strings.Mid(S, 5, 2), "39") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("70", Strings.Mid(S, 5, 2), "84") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("88", Strings.Mid(S, 5, 2), "99") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("400", Strings.Mid(S, 5, 3), "699") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("8500", Strings.Mid(S, 5, 4), "8799") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9958" Then

                            ' S = '9958190123': '19' fits none of the three two-character ranges,
                            ' '190' misses both three-character ranges, and '1901' lies in
                            ' '1900'..'1999'.
                            If StringBetween("00", Strings.Mid(S, 5, 2), "03") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("10", Strings.Mid(S, 5, 2), "18") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("20", Strings.Mid(S, 5, 2), "49") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("040", Strings.Mid(S, 5, 3), "089") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("500", Strings.Mid(S, 5, 3), "899") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("0900", Strings.Mid(S, 5, 4), "0999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            ElseIf StringBetween("1900", Strings.Mid(S, 5, 4), "1999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            ElseIf StringBetween("9000", Strings.Mid(S, 5, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If

                        ElseIf Left(S, 4) = "9959" Then
                            ' A shorter test after a longer one can still match. S = '9959970123':
                            ' '9', '97', '970' and '9701' miss, then '970' lies in '970'..'979',
                            ' giving '####-###-##-#'.
                            If StringBetween("0", Strings.Mid(S, 5, 1), "1") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-#-####-#")
                            ElseIf StringBetween("20", Strings.Mid(S, 5, 2), "79") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("800", Strings.Mid(S, 5, 3), "949") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("9500", Strings.Mid(S, 5, 4), "9699") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            ElseIf StringBetween("970", Strings.Mid(S, 5, 3), "979") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("98", Strings.Mid(S, 5, 2), "99") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9960" Then
                            ' S = '9960600123': '60' is past '59', and '600' lies in '600'..'899'.
                            If StringBetween("00", Strings.Mid(S, 5, 2), "59") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("600", Strings.Mid(S, 5, 3), "899") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("9000", Strings.Mid(S, 5, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9961" Then
                            ' S = '9961950012': '9', '95' and '950' miss, and '9500' lies in
                            ' '9500'..'9999'.
                            If StringBetween("0", Strings.Mid(S, 5, 1), "2") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-#-####-#")
                            ElseIf StringBetween("30", Strings.Mid(S, 5, 2), "69") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("700", Strings.Mid(S, 5, 3), "949") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("9500", Strings.Mid(S, 5, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9962" Then
                            ' The four-character range '5500'..'5599' is tested before the
                            ' two-character '56'..'59'. S = '9962550012': '55' is past '54', and
                            ' '5500' then matches.
                            If StringBetween("00", Strings.Mid(S, 5, 2), "54") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("5500", Strings.Mid(S, 5, 4), "5599") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            ElseIf StringBetween("56", Strings.Mid(S, 5, 2), "59") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("600", Strings.Mid(S, 5, 3), "849") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("8500", Strings.Mid(S, 5, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9963" Then
                            ' S = '9963735012': '7', '73' and '735' miss (the last is just past
                            ' '734'), and '7350' lies in '7350'..'9999'.
                            If StringBetween("0", Strings.Mid(S, 5, 1), "1") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-#-####-#")
                            ElseIf StringBetween("20", Strings.Mid(S, 5, 2), "24") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("250", Strings.Mid(S, 5, 3), "279") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("2800", Strings.Mid(S, 5, 4), "2999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            ElseIf StringBetween("30", Strings.Mid(S, 5, 2), "54") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("550", Strings.Mid(S, 5, 3), "734") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("7350", Strings.Mid(S, 5, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9964" Then
                            ' There is no four-character range. S = '9964712345': '7' is past '6',
                            ' and '71' lies in '70'..'94'.
                            If StringBetween("0", Strings.Mid(S, 5, 1), "6") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-#-####-#")
                            ElseIf StringBetween("70", Strings.Mid(S, 5, 2), "94") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("950", Strings.Mid(S, 5, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9965" Then
                            ' S = '9965390123': '39' lies in '00'..'39', giving '####-##-###-#'.
                            If StringBetween("00", Strings.Mid(S, 5, 2), "39") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("400", Strings.Mid(S, 5, 3), "899") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("9000", Strings.Mid(S, 5, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9966" Then
                            ' The first test already uses a three-character slice. S =
                            ' '9966100123': '100' lies in '000'..'149', giving '####-###-##-#'.
                            If StringBetween("000", Strings.Mid(S, 5, 3), "149") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("150", Strings.Mid(S, 5, 4), "1999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            ElseIf StringBetween("20", Strings.Mid(S, 5, 2), "69") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("7000", Strings.Mid(S, 5, 4), "7499") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            ElseIf StringBetween("750", Strings.Mid(S, 5, 3), "959") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("9600", Strings.Mid(S, 5, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9967" Then
                            ' S = '9967900012': '90' and '900' miss, and '9000' lies in
                            ' '9000'..'9999'.
                            If StringBetween("00", Strings.Mid(S, 5, 2), "39") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("400", Strings.Mid(S, 5, 3), "899") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("9000", Strings.Mid(S, 5, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9968" Then
                            ' S = '9968500123': '50' is past '49', and '500' lies in '500'..'939'.
                            If StringBetween("00", Strings.Mid(S, 5, 2), "49") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("500", Strings.Mid(S, 5, 3), "939") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("9400", Strings.Mid(S, 5, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9970" Then
                            ' There is no '9969' block, so strings with that prefix return
                            ' unchanged. S = '9970400123': '40' misses, and '400' lies in
                            ' '400'..'899'.
                            If StringBetween("00", Strings.Mid(S, 5, 2), "39") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("400", Strings.Mid(S, 5, 3), "899") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("9000", Strings.Mid(S, 5, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9971" Then
                            ' S = '9971601234': '6' is past '5', and '60' lies in '60'..'89'.
                            If StringBetween("0", Strings.Mid(S, 5, 1), "5") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-#-####-#")
                            ElseIf StringBetween("60", Strings.Mid(S, 5, 2), "89") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("900", Strings.Mid(S, 5, 3), "989") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("9900", Strings.Mid(S, 5, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9972" Then
                            ' A one-character test follows a two-character one. S = '9972123456':
                            ' '12' is past '09', and '1' then lies in '1'..'1', giving
                            ' '####-#-####-#'.
                            If StringBetween("00", Strings.Mid(S, 5, 2), "09") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("1", Strings.Mid(S, 5, 1), "1") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-#-####-#")
                            ElseIf StringBetween("200", Strings.Mid(S, 5, 3), "249") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("2500", Strings.Mid(S, 5, 4), "2999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            ElseIf StringBetween("30", Strings.Mid(S, 5, 2), "59") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("600", Strings.Mid(S, 5, 3), "899") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("9000", Strings.Mid(S, 5, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9973" Then
                            ' S = '9973070123': '07' is past '05', and '070' lies in '060'..'089'.
                            If StringBetween("00", Strings.Mid(S, 5, 2), "05") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("060", Strings.Mid(S, 5, 3), "089") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("0900", Strings.Mid(S, 5, 4), "0999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            ElseIf StringBetween("10", Strings.Mid(S, 5, 2), "69") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("700", Strings.Mid(S, 5, 3), "969") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("9700", Strings.Mid(S, 5, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9974" Then
                            ' The last range is two characters. S = '9974951234': '9', '95', '951'
                            ' and '9512' miss, and '95' then lies in '95'..'99'.
                            If StringBetween("0", Strings.Mid(S, 5, 1), "2") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-#-####-#")
                            ElseIf StringBetween("30", Strings.Mid(S, 5, 2), "54") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("550", Strings.Mid(S, 5, 3), "749") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("7500", Strings.Mid(S, 5, 4), "9499") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            ElseIf StringBetween("95", Strings.Mid(S, 5, 2), "99") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9975" Then
                            ' S = '9975450123': '4', '450' and '4501' miss, and '45' lies in
                            ' '45'..'89'.
                            If StringBetween("0", Strings.Mid(S, 5, 1), "0") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-#-####-#")
                            ElseIf StringBetween("100", Strings.Mid(S, 5, 3), "399") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("4000", Strings.Mid(S, 5, 4), "4499") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            ElseIf StringBetween("45", Strings.Mid(S, 5, 2), "89") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("900", Strings.Mid(S, 5, 3), "949") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("9500", Strings.Mid(S, 5, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9976" Then
                            ' S = '9976990012': '9', '99' and '990' miss (the last is past '989'),
                            ' and '9900' lies in '9900'..'9999'.
                            If StringBetween("0", Strings.Mid(S, 5, 1), "5") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-#-####-#")
                            ElseIf StringBetween("60", Strings.Mid(S, 5, 2), "89") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("900", Strings.Mid(S, 5, 3), "989") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("9900", Strings.Mid(S, 5, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9977" Then
                            ' S = '9977950123': '95' is past '89', and '950' lies in '900'..'989'.
                            If StringBetween("00", Strings.Mid(S, 5, 2), "89") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("900", Strings.Mid(S, 5, 3), "989") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("9900", Strings.Mid(S, 5, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9978" Then
                            ' S = '9978300123': '30' is past '29', and '300' lies in '300'..'399'.
                            ' Slices from '40' go on to the next, two-character test.
                            If StringBetween("00", Strings.Mid(S, 5, 2), "29") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("300", Strings.Mid(S, 5, 3), "399") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("40", Strings.Mid(S, 5, 2), "94") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("950", Strings.Mid(S, 5, 3), "989") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("9900", Strings.Mid(S, 5, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9979" Then
                            ' S = '9979650123': '6' and '65' miss, and '650' lies in '650'..'659'.
                            If StringBetween("0", Strings.Mid(S, 5, 1), "4") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-#-####-#")
                            ElseIf StringBetween("50", Strings.Mid(S, 5, 2), "64") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("650", Strings.Mid(S, 5, 3), "659") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("66", Strings.Mid(S, 5, 2), "75") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("760", Strings.Mid(S, 5, 3), "899") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("9000", Strings.Mid(S, 5, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9980" Then
                            ' S = '9980401234': '4' is past '3', and '40' lies in '40'..'89'.
                            If StringBetween("0", Strings.Mid(S, 5, 1), "3") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-#-####-#")
                            ElseIf StringBetween("40", Strings.Mid(S, 5, 2), "89") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("900", Strings.Mid(S, 5, 3), "989") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("9900", Strings.Mid(S, 5, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9981" Then
                            ' S = '9981160012': '16' and '160' miss, and '1600' lies in
                            ' '1600'..'1999'.
                            If StringBetween("00", Strings.Mid(S, 5, 2), "09") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("100", Strings.Mid(S, 5, 3), "159") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("1600", Strings.Mid(S, 5, 4), "1999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            ElseIf StringBetween("20", Strings.Mid(S, 5, 2), "79") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("800", Strings.Mid(S, 5, 3), "949") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("9500", Strings.Mid(S, 5, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9982" Then
                            ' S = '9982800123': '80' is past '79', and '800' lies in '800'..'989'.
                            If StringBetween("00", Strings.Mid(S, 5, 2), "79") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("800", Strings.Mid(S, 5, 3), "989") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("9900", Strings.Mid(S, 5, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9983" Then
                            ' Slices below '80' fit no range and return S unchanged. S =
                            ' '9983801234' matches at '80'.
                            If StringBetween("80", Strings.Mid(S, 5, 2), "94") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("950", Strings.Mid(S, 5, 3), "989") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("9900", Strings.Mid(S, 5, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9984" Then
                            ' S = '9984500123': '50' misses, and '500' lies in '500'..'899'.
                            If StringBetween("00", Strings.Mid(S, 5, 2), "49") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("500", Strings.Mid(S, 5, 3), "899") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("9000", Strings.Mid(S, 5, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9985" Then
                            ' S = '9985501234': '5' is past '4', and '50' lies in '50'..'79'.
                            If StringBetween("0", Strings.Mid(S, 5, 1), "4") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-#-####-#")
                            ElseIf StringBetween("50", Strings.Mid(S, 5, 2), "79") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("800", Strings.Mid(S, 5, 3), "899") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("9000", Strings.Mid(S, 5, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9986" Then
                            ' The last two ranges grow shorter again. S = '9986970123': '97',
                            ' '970' and '9701' miss, and '97' then lies in '97'..'99'.
                            If StringBetween("00", Strings.Mid(S, 5, 2), "39") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("400", Strings.Mid(S, 5, 3), "899") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("9000", Strings.Mid(S, 5, 4), "9399") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            ElseIf StringBetween("940", Strings.Mid(S, 5, 3), "969") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("97", Strings.Mid(S, 5, 2), "99") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9987" Then
                            ' S = '9987880012': '88' and '880' miss (the last is past '879'), and
                            ' '8800' lies in '8800'..'9999'.
                            If StringBetween("00", Strings.Mid(S, 5, 2), "39") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("400", Strings.Mid(S, 5, 3), "879") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("8800", Strings.Mid(S, 5, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9988" Then
                            ' S = '9988550123': '5' and '55' miss, and '550' lies in '550'..'749'.
                            If StringBetween("0", Strings.Mid(S, 5, 1), "2") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-#-####-#")
                            ElseIf StringBetween("30", Strings.Mid(S, 5, 2), "54") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("550", Strings.Mid(S, 5, 3), "749") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("7500", Strings.Mid(S, 5, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 4) = "9989" Then
                            ' S = '9989200012': '2', '200' and '20' do not match before the
                            ' four-character test, and '2000' lies in '2000'..'2999'.
                            If StringBetween("0", Strings.Mid(S, 5, 1), "0") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-#-####-#")
                            ElseIf StringBetween("100", Strings.Mid(S, 5, 3), "199") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("2000", Strings.Mid(S, 5, 4), "2999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            ElseIf StringBetween("30", Strings.Mid(S, 5, 2), "59") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-##-###-#")
                            ElseIf StringBetween("600", Strings.Mid(S, 5, 3), "949") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-###-##-#")
                            ElseIf StringBetween("9500", Strings.Mid(S, 5, 4), "9999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "####-####-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99901" Then
                            ' Five-character prefixes start here, with slices from the sixth
                            ' character and room for at most three characters in the second group.
                            ' S = '9990180123': '80' and '801' miss, and '80' lies in '80'..'99'.
                            If StringBetween("00", Strings.Mid(S, 6, 2), "49") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("500", Strings.Mid(S, 6, 3), "799") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            ElseIf StringBetween("80", Strings.Mid(S, 6, 2), "99") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99903" Then
                            ' There is no '99902' block, so those strings return unchanged. S =
                            ' '9990345678': '4' is past '1', and '45' lies in '20'..'89', giving
                            ' '#####-##-##-#'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "1") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("20", Strings.Mid(S, 6, 2), "89") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("900", Strings.Mid(S, 6, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99904" Then
                            ' S = '9990461234': '6' is past '5', and '61' lies in '60'..'89'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "5") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("60", Strings.Mid(S, 6, 2), "89") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("900", Strings.Mid(S, 6, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99905" Then
                            ' S = '9990580012': '8' and '80' miss, and '800' lies in '800'..'999',
                            ' giving '#####-###-#-#'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "3") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("40", Strings.Mid(S, 6, 2), "79") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("800", Strings.Mid(S, 6, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99906" Then
                            ' Single-digit, two-digit and three-digit groups alternate across
                            ' slice values. S = '9990665012': '6' and '65' miss, and '650' lies in
                            ' '600'..'699'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "2") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("30", Strings.Mid(S, 6, 2), "59") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("600", Strings.Mid(S, 6, 3), "699") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            ElseIf StringBetween("70", Strings.Mid(S, 6, 2), "89") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("90", Strings.Mid(S, 6, 2), "94") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("950", Strings.Mid(S, 6, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99908" Then
                            ' There is no '99907' block. S = '9990801234': '0' matches, giving
                            ' '#####-#-###-#'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "0") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("10", Strings.Mid(S, 6, 2), "89") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("900", Strings.Mid(S, 6, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99909" Then
                            ' S = '9990995012': '9', '95' miss, and '950' lies in '950'..'999'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "3") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("40", Strings.Mid(S, 6, 2), "94") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("950", Strings.Mid(S, 6, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99910" Then
                            ' Slices starting 6 to 8 fit no range. S = '9991030123': '3' is past
                            ' '2', and '30' lies in '30'..'59'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "2") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("30", Strings.Mid(S, 6, 2), "59") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("900", Strings.Mid(S, 6, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99911" Then
                            ' There is no one-character range here. S = '9991160012': '60' is past
                            ' '59', and '600' lies in '600'..'999'.
                            If StringBetween("00", Strings.Mid(S, 6, 2), "59") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("600", Strings.Mid(S, 6, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99912" Then
                            ' The three-character range '400'..'599' comes before the
                            ' two-character '60'..'89'. S = '9991240012': '4' is past '3', and
                            ' '400' matches.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "3") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("400", Strings.Mid(S, 6, 3), "599") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            ElseIf StringBetween("60", Strings.Mid(S, 6, 2), "89") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("900", Strings.Mid(S, 6, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99913" Then
                            ' Only slices starting 0–2, '30'–'35' or '600'–'604' match; anything
                            ' else returns S unchanged. S = '9991331012' matches at '31'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "2") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("30", Strings.Mid(S, 6, 2), "35") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("600", Strings.Mid(S, 6, 3), "604") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99914" Then
                            ' S = '9991450123': '5' is past '4', and '50' lies in '50'..'89'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "4") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("50", Strings.Mid(S, 6, 2), "89") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("900", Strings.Mid(S, 6, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99915" Then
                            ' Slices starting with 9 fit no range. S = '9991580012': '8' and '80'
                            ' miss, and '800' lies in '800'..'899'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "4") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("50", Strings.Mid(S, 6, 2), "79") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("800", Strings.Mid(S, 6, 3), "899") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99916" Then
                            ' S = '9991630123': '3' is past '2', and '30' lies in '30'..'69'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "2") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("30", Strings.Mid(S, 6, 2), "69") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("700", Strings.Mid(S, 6, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99917" Then
                            ' S = '9991790012': '9' and '90' miss, and '900' lies in '900'..'999'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "2") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("30", Strings.Mid(S, 6, 2), "89") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("900", Strings.Mid(S, 6, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99918" Then
                            ' S = '9991840123': '4' is past '3', and '40' lies in '40'..'79'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "3") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("40", Strings.Mid(S, 6, 2), "79") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("800", Strings.Mid(S, 6, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99919" Then
                            ' The three-character range '300'..'399' comes before '40'..'69'. S =
                            ' '9991930012' matches at '300', giving '#####-###-#-#'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "2") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("300", Strings.Mid(S, 6, 3), "399") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            ElseIf StringBetween("40", Strings.Mid(S, 6, 2), "69") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("70", Strings.Mid(S, 6, 2), "79") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("800", Strings.Mid(S, 6, 3), "849") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            ElseIf StringBetween("850", Strings.Mid(S, 6, 3), "899") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            ElseIf StringBetween("900", Strings.Mid(S, 6, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99920" Then
                            ' S = '9992050123': '5' is past '4', and '50' lies in '50'..'89'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "4") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("50", Strings.Mid(S, 6, 2), "89") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("900", Strings.Mid(S, 6, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99921" Then
                            ' The single digit '8' comes after a three-character range. S =
                            ' '9992180123': '8' misses '0'..'1', '80' misses '20'..'69', '800'
                            ' misses '700'..'799', and '8' then matches.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "1") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("20", Strings.Mid(S, 6, 2), "69") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("700", Strings.Mid(S, 6, 3), "799") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            ElseIf StringBetween("8", Strings.Mid(S, 6, 1), "8") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("90", Strings.Mid(S, 6, 2), "99") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99922" Then
                            ' S = '9992270012': '7' and '70' miss, and '700' lies in '700'..'999'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "3") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("40", Strings.Mid(S, 6, 2), "69") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("700", Strings.Mid(S, 6, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99923" Then
                            ' S = '9992320123': '2' is past '1', and '20' lies in '20'..'79'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "1") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("20", Strings.Mid(S, 6, 2), "79") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("800", Strings.Mid(S, 6, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99924" Then
                            ' Has the same bounds as the '99923' block. S = '9992480012': '8' and
                            ' '80' miss, and '800' lies in '800'..'999'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "1") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("20", Strings.Mid(S, 6, 2), "79") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("800", Strings.Mid(S, 6, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99925" Then
                            ' S = '9992540123': '4' is past '3', and '40' lies in '40'..'79'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "3") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("40", Strings.Mid(S, 6, 2), "79") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("800", Strings.Mid(S, 6, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99926" Then
                            ' The two-character range '90'..'99' follows a three-character one. S
                            ' = '9992690123': '9' is not '0', '90' misses '10'..'59', '901' misses
                            ' '600'..'899', and '90' then matches.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "0") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("10", Strings.Mid(S, 6, 2), "59") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("600", Strings.Mid(S, 6, 3), "899") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            ElseIf StringBetween("90", Strings.Mid(S, 6, 2), "99") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99927" Then
                            ' S = '9992760012': '6' and '60' miss, and '600' lies in '600'..'999'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "2") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("30", Strings.Mid(S, 6, 2), "59") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("600", Strings.Mid(S, 6, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99928" Then
                            ' S = '9992810123': '1' is not '0', and '10' lies in '10'..'79'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "0") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("10", Strings.Mid(S, 6, 2), "79") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("800", Strings.Mid(S, 6, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99929" Then
                            ' S = '9992950123': '5' is past '4', and '50' lies in '50'..'79'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "4") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("50", Strings.Mid(S, 6, 2), "79") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("800", Strings.Mid(S, 6, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99930" Then
                            ' Has the same ranges as the '99929' block. S = '9993080012': '8' and
                            ' '80' miss, and '800' lies in '800'..'999'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "4") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("50", Strings.Mid(S, 6, 2), "79") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("800", Strings.Mid(S, 6, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99931" Then
                            ' Has the same ranges again. S = '9993130123': '3' lies in '0'..'4',
                            ' giving '#####-#-###-#'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "4") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("50", Strings.Mid(S, 6, 2), "79") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("800", Strings.Mid(S, 6, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99932" Then
                            ' The single digit '7' is split off between a three-character and a
                            ' two-character range. S = '9993271234': '7' misses '0', '71' misses
                            ' '10'..'59', '712' misses '600'..'699', and '7' then matches.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "0") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("10", Strings.Mid(S, 6, 2), "59") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("600", Strings.Mid(S, 6, 3), "699") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            ElseIf StringBetween("7", Strings.Mid(S, 6, 1), "7") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("80", Strings.Mid(S, 6, 2), "99") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99933" Then
                            ' S = '9993330123': '3' is past '2', and '30' lies in '30'..'59'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "2") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("30", Strings.Mid(S, 6, 2), "59") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("600", Strings.Mid(S, 6, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99934" Then
                            ' S = '9993420123': '2' is past '1', and '20' lies in '20'..'79'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "1") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("20", Strings.Mid(S, 6, 2), "79") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("800", Strings.Mid(S, 6, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99935" Then
                            ' A one-character test for '7'..'8' follows a three-character range. S
                            ' = '9993580123': the earlier tests miss, and '8' then lies in
                            ' '7'..'8'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "2") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("30", Strings.Mid(S, 6, 2), "59") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("600", Strings.Mid(S, 6, 3), "699") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            ElseIf StringBetween("7", Strings.Mid(S, 6, 1), "8") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("90", Strings.Mid(S, 6, 2), "99") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99936" Then
                            ' S = '9993610123': '1' is not '0', and '10' lies in '10'..'59'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "0") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("10", Strings.Mid(S, 6, 2), "59") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("600", Strings.Mid(S, 6, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99937" Then
                            ' S = '9993760012': '6' and '60' miss, and '600' lies in '600'..'999'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "1") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("20", Strings.Mid(S, 6, 2), "59") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("600", Strings.Mid(S, 6, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99938" Then
                            ' The last range is two characters. S = '9993890123': '9', '90' and
                            ' '901' miss, and '90' then lies in '90'..'99'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "1") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("20", Strings.Mid(S, 6, 2), "59") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("600", Strings.Mid(S, 6, 3), "899") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            ElseIf StringBetween("90", Strings.Mid(S, 6, 2), "99") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99939" Then
                            ' S = '9993960123': '6' is past '5', and '60' lies in '60'..'89'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "5") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("60", Strings.Mid(S, 6, 2), "89") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("900", Strings.Mid(S, 6, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99940" Then
                            ' S = '9994070012': '7' and '70' miss, and '700' lies in '700'..'999'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "0") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("10", Strings.Mid(S, 6, 2), "69") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("700", Strings.Mid(S, 6, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99941" Then
                            ' S = '9994130123': '3' is past '2', and '30' lies in '30'..'79'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "2") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("30", Strings.Mid(S, 6, 2), "79") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("800", Strings.Mid(S, 6, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99942" Then
                            ' S = '9994250123': '5' is past '4', and '50' lies in '50'..'79'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "4") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("50", Strings.Mid(S, 6, 2), "79") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("800", Strings.Mid(S, 6, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99943" Then
                            ' S = '9994360012': '6' and '60' miss, and '600' lies in '600'..'999'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "2") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("30", Strings.Mid(S, 6, 2), "59") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("600", Strings.Mid(S, 6, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99944" Then
                            ' S = '9994440123': '4' lies in '0'..'4', giving a one-character
                            ' second group.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "4") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("50", Strings.Mid(S, 6, 2), "79") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("800", Strings.Mid(S, 6, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99945" Then
                            ' S = '9994560123': '6' is past '5', and '60' lies in '60'..'89'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "5") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("60", Strings.Mid(S, 6, 2), "89") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("900", Strings.Mid(S, 6, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99946" Then
                            ' S = '9994630123': '3' is past '2', and '30' lies in '30'..'59'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "2") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("30", Strings.Mid(S, 6, 2), "59") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("600", Strings.Mid(S, 6, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99947" Then
                            ' The last range is two characters. S = '9994796012': '9', '96' and
                            ' '960' miss, and '96' then lies in '96'..'99'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "2") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("30", Strings.Mid(S, 6, 2), "69") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("700", Strings.Mid(S, 6, 3), "959") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            ElseIf StringBetween("96", Strings.Mid(S, 6, 2), "99") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99948" Then
                            ' S = '9994880012': '8' and '80' miss, and '800' lies in '800'..'999'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "4") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("50", Strings.Mid(S, 6, 2), "79") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("800", Strings.Mid(S, 6, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99949" Then
                            ' S = '9994920123': '2' is past '1', and '20' lies in '20'..'89'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "1") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("20", Strings.Mid(S, 6, 2), "89") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("900", Strings.Mid(S, 6, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99950" Then
                            ' There is no '99951' block, so strings with that prefix return
                            ' unchanged. S = '9995050123': '5' is past '4', and '50' lies in
                            ' '50'..'79'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "4") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("50", Strings.Mid(S, 6, 2), "79") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("800", Strings.Mid(S, 6, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99952" Then
                            ' Has the same ranges as the '99950' block. S = '9995280012': '8' and
                            ' '80' miss, and '800' lies in '800'..'999'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "4") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("50", Strings.Mid(S, 6, 2), "79") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("800", Strings.Mid(S, 6, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99953" Then
                            ' S = '9995394012': '9', '94' and '940' miss (the last is past '939'),
                            ' and '94' then lies in '94'..'99'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "2") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("30", Strings.Mid(S, 6, 2), "79") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("800", Strings.Mid(S, 6, 3), "939") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            ElseIf StringBetween("94", Strings.Mid(S, 6, 2), "99") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99954" Then
                            ' S = '9995488012': '8', '88' and '880' miss, and '88' then lies in
                            ' '88'..'99'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "2") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("30", Strings.Mid(S, 6, 2), "69") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("700", Strings.Mid(S, 6, 3), "879") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            ElseIf StringBetween("88", Strings.Mid(S, 6, 2), "99") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99955" Then
                            ' The two two-character ranges '80'..'89' and '90'..'99' give the same
                            ' pattern. S = '9995585012' matches at '85'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "1") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("20", Strings.Mid(S, 6, 2), "59") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("600", Strings.Mid(S, 6, 3), "799") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            ElseIf StringBetween("80", Strings.Mid(S, 6, 2), "89") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("90", Strings.Mid(S, 6, 2), "99") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99956" Then
                            ' There is no one-character range. S = '9995686012': '86' and '860'
                            ' miss, and '86' then lies in '86'..'99'.
                            If StringBetween("00", Strings.Mid(S, 6, 2), "59") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("600", Strings.Mid(S, 6, 3), "859") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            ElseIf StringBetween("86", Strings.Mid(S, 6, 2), "99") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99957" Then
                            ' S = '9995720123': '2' is past '1', and '20' lies in '20'..'79'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "1") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("20", Strings.Mid(S, 6, 2), "79") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("800", Strings.Mid(S, 6, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99958" Then
                            ' S = '9995850123': '5' is past '4', and '50' lies in '50'..'94',
                            ' giving '#####-##-##-#'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "4") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("50", Strings.Mid(S, 6, 2), "94") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("950", Strings.Mid(S, 6, 3), "199") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99959" Then
                            ' S = '9995960012': '6' and '60' miss, and '600' lies in '600'..'999'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "2") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("30", Strings.Mid(S, 6, 2), "59") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("600", Strings.Mid(S, 6, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99960" Then
                            ' S = '9996010123': '1' is not '0', and '10' lies in '10'..'94'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "0") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("10", Strings.Mid(S, 6, 2), "94") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("950", Strings.Mid(S, 6, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99961" Then
                            ' S = '9996140123': '4' is past '3', and '40' lies in '40'..'89'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "3") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("40", Strings.Mid(S, 6, 2), "89") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("900", Strings.Mid(S, 6, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99962" Then
                            ' S = '9996280012': '8' and '80' miss, and '800' lies in '800'..'999'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "4") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("50", Strings.Mid(S, 6, 2), "79") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("800", Strings.Mid(S, 6, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99963" Then
                            ' There is no one-character range. S = '9996350012': '50' is past
                            ' '49', and '500' lies in '500'..'999'.
                            If StringBetween("00", Strings.Mid(S, 6, 2), "49") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("500", Strings.Mid(S, 6, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99964" Then
                            ' S = '9996420123': '2' is past '1', and '20' lies in '20'..'79'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "1") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("20", Strings.Mid(S, 6, 2), "79") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("800", Strings.Mid(S, 6, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99965" Then
                            ' S = '9996540123': '4' is past '3', and '40' lies in '40'..'79'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "3") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("40", Strings.Mid(S, 6, 2), "79") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("800", Strings.Mid(S, 6, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99966" Then
                            ' Slices starting with 8 or 9 fit no range. S = '9996670012': '7' and
                            ' '70' miss, and '700' lies in '700'..'799'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "2") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("30", Strings.Mid(S, 6, 2), "69") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("700", Strings.Mid(S, 6, 3), "799") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99967" Then
                            ' Slices starting with 9 fit no range. S = '9996760012': '6' and '60'
                            ' miss, and '600' lies in '600'..'899'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "1") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("20", Strings.Mid(S, 6, 2), "59") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("600", Strings.Mid(S, 6, 3), "899") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99968" Then
                            ' The three-character range '400'..'599' comes before '60'..'89'. S =
                            ' '9996840012': '4' is past '3', and '400' matches.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "3") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("400", Strings.Mid(S, 6, 3), "599") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            ElseIf StringBetween("60", Strings.Mid(S, 6, 2), "89") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("900", Strings.Mid(S, 6, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99969" Then
                            ' S = '9996950123': '5' is past '4', and '50' lies in '50'..'79'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "4") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("50", Strings.Mid(S, 6, 2), "79") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("800", Strings.Mid(S, 6, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99970" Then
                            ' S = '9997090012': '9' and '90' miss, and '900' lies in '900'..'999'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "4") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("50", Strings.Mid(S, 6, 2), "89") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("900", Strings.Mid(S, 6, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        ElseIf Left(S, 5) = "99971" Then
                            ' S = '9997185012': '8' and '85' miss (the latter is past '84'), and
                            ' '850' lies in '850'..'999'.
                            If StringBetween("0", Strings.Mid(S, 6, 1), "5") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-#-###-#")
                            ElseIf StringBetween("60", Strings.Mid(S, 6, 2), "84") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-##-##-#")
                            ElseIf StringBetween("850", Strings.Mid(S, 6, 3), "999") Then
                                FormatISBN_GO = FormatISBNAdvanced(S, "#####-###-#-#")
                            Else
                                FormatISBN_GO = S
                            End If
                        Else
                            ' No prefix in the table matched, for example prefixes '610', '9969',
                            ' '99902', '99907' or '99951', or strings starting '9' followed by
                            ' digits that begin no block. S is returned without formatting, the
                            ' same outcome as an unmatched range inside a block.
                            FormatISBN_GO = S
                        End If
                    Else
                        ' Reached when the length of S differs from Serien_Nummer; no prefix or
                        ' range is examined, and S is returned as it came in.
                        FormatISBN_GO = S
                    End If
            End Select

        End With
    End Function


End Class
