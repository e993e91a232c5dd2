' Validates and converts book and periodical numbers held in an EZString-derived value: EAN-13 by
' the 1-3 weighted mod-10 digit, ISBN-10 by the position-weighted mod-11 digit, and ISSN through
' Modulo_11_Algorithm. Each validator returns its verdict and, when the check digit does not
' match, writes the expected digit into a ByRef argument; the parameterless overloads run the same
' checks on Me.Value. GetEAN and GetISBN use that expected digit to convert between ISBN-10 and
' the 978-prefixed EAN-13, and WhichKey classifies a number by its length, prefix and these
' checks. Make_ISBN_Format hyphenates by looking up publisher prefixes in the VerlagsNummern
' table, and passes the group and publisher digits of an already hyphenated ISBN to
' VerlagsNummerEintragen.
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports System.Data.SqlClient
Public Class clsEAN
    'Prüfroutine EAN 
    Inherits EZString
    ''' <summary>
    ''' Sums digits at alternating positions into er (weight 3) and ungrade (weight 1), then derives
    ''' the check digit b as 10 minus the weighted sum mod 10, with 10 mapped to 0.
    ''' </summary>
    Public Overloads Function EAN_Ok(ByVal NR As String, ByRef SollCheck As String) As Boolean
        Dim i As Byte
        Dim b As Integer, ug As String, er As Integer, ungrade As Integer
        EAN_Ok = False

        ' Hyphens and outer spaces go before the length test, so 978-3-16-148410-0 is counted as
        ' 13 characters.
        NR = Trim(Replace(NR, "-", ""))

        If Trim(NR) <> "" Then
            If Len(NR) = 8 Then
                ' For eight characters, positions 1, 3, 5 and 7 carry weight 3 and positions 2, 4
                ' and 6 carry weight 1.
                For i = 1 To 7
                    ug = Mid(NR, i, 1)
                    If ug >= "0" And ug <= "9" Then
                        If i Mod 2 = 0 Then
                            ungrade = ungrade + Val(ug)
                        Else
                            er = er + Val(ug)
                        End If
                    Else
                        Exit Function
                    End If
                Next i
                b = 10 - (er * 3 + ungrade) Mod 10

            ElseIf Len(NR) = 13 Then
                ' Example 9783161484100: odd positions 9+8+1+1+8+1 = 28, even positions
                ' 7+3+6+4+4+0 = 24, so 24*3+28 = 100, 100 Mod 10 = 0, b = 10, which becomes 0 and
                ' matches the last digit.
                For i = 1 To 12
                    ug = Mid(NR, i, 1)
                    If ug >= "0" And ug <= "9" Then
                        If i Mod 2 = 1 Then
                            ungrade = ungrade + Val(Mid(NR, i, 1))
                        Else
                            er = er + Val(Mid(NR, i, 1))
                        End If
                    Else
                        ' A non-digit among the first twelve characters returns False and leaves
                        ' SollCheck unchanged.
                        Exit Function
                    End If
                Next i
            End If
            ' For a length other than 8 or 13 both sums stay 0, so b ends up as 0.
            b = 10 - (er * 3 + ungrade) Mod 10
            If b = 10 Then b = 0
            ' Only a 13-character number whose last character is a digit equal to b returns True;
            ' every other non-empty input gets the computed digit in SollCheck.
            If Len(NR) = 13 AndAlso Right(NR, 1) Like "#" AndAlso b = Val(Right(NR, 1)) Then
                EAN_Ok = True
            Else
                EAN_Ok = False
                ' Chr(48 + b) is the character "0" to "9" for b.
                SollCheck = Chr(48 + b)
            End If
        End If
    End Function

    Public Overloads Function EAN_Ok(ByRef SollPrüfziffer As String) As Boolean
        Return EAN_Ok(Me.Value, SollPrüfziffer)
    End Function

    Public Overloads Function ISBN_Ok(ByVal NR As String, ByRef sollPrüfziffer As String) As Boolean
        Dim support As String
        Dim i As Integer, ergebnis As Long, pz As Integer

        'Check ISBN 
        ISBN_Ok = False
        ' A blank number counts as a valid ISBN, so IsISBN is True for an empty value.
        If Trim(NR) = "" Then
            ISBN_Ok = True
            Exit Function
        End If
        support = NR
        support = Replace(support, "-", "")
        If Len(support) = 10 Then
            If IsNumeric(Mid(support, 1, 9)) Then
                ' Example 316148410X: 1*3+2*1+3*6+4*1+5*4+6*8+7*4+8*1+9*0 = 131, 131 Mod 11 = 10,
                ' which is the check character X.
                For i = 1 To 9
                    ergebnis = ergebnis + i * Val(Mid(support, i, 1))
                Next i
                ' Only an uppercase X counts as 10; a lowercase x passes through Val and gives 0.
                If Mid(support, 10, 1) = "X" Then
                    pz = 10
                Else
                    pz = Val(Mid(support, 10, 1))
                End If

                If ergebnis Mod 11 <> pz Then
                    ' Prüfziffer ist falsch
                    If ergebnis Mod 11 = 10 Then
                        sollPrüfziffer = "X"
                    Else
                        sollPrüfziffer = Chr(48 + ergebnis Mod 11)
                    End If
                Else
                    ISBN_Ok = True
                End If
                Exit Function
            Else
                Exit Function
            End If
        End If
        ' A 13-character number is checked with the EAN rule; any other length returns False
        ' without setting sollPrüfziffer.
        If Len(support) = 13 Then
            Return EAN_Ok(support, sollPrüfziffer)
        End If
    End Function

    Public Overloads Function ISBN_Ok(Optional ByRef SollPrüfziffer As String = "") As Boolean
        Return ISBN_Ok(Me.Value, SollPrüfziffer)
    End Function


    'Overloaded ISSN Check
    Public Overloads Function ISSN_Ok(ByVal NR As String, ByRef sollPrüfziffer As String) As Boolean
        Dim support As String
        Dim checknumber As String = ""

        If NR <> "" Then
            ' Only when Modulo_11_Algorithm returns True is the last hyphen-free character
            ' compared with the checknumber it produced; otherwise the result is False.
            If Modulo_11_Algorithm(NR, 8, 8, checknumber) Then
                support = NR
                support = Replace(support, "-", "")
                If Right(support, 1) = checknumber Then
                    Return True
                Else
                    ISSN_Ok = False
                    sollPrüfziffer = checknumber
                End If
            End If
        End If
    End Function

    Public Overloads Function ISSN_Ok(ByRef SollPrüfziffer As String) As Boolean
        Return ISSN_Ok(Me.Value, SollPrüfziffer)
    End Function

    Public Overloads Function Make_ISSN_Format() As String
        Return Make_ISSN_Format(Me.Value)
    End Function

    Public Overloads Function Make_ISSN_Format(ByVal NR As String, Optional ByVal result As String = "") As String
        Dim hilfsnummer As String, Iresult As String
        Make_ISSN_Format = ""
        Iresult = ""

        hilfsnummer = NR
        hilfsnummer = Replace(hilfsnummer, "-", "")

        If Len(hilfsnummer) = 8 Then
            ' Eight characters become two groups of four joined by a hyphen, uppercased so a
            ' trailing x shows as X.
            result = StrConv(Left(hilfsnummer, 4) & "-" & Right(hilfsnummer, 4), VbStrConv.Uppercase)
            Make_ISSN_Format = result
        ElseIf Len(hilfsnummer) = 13 Then
            '10-stelliger kern der EAN als ISBN 13
            hilfsnummer = Mid(hilfsnummer, 4, 10)
            'Prüfziffer prüfen
            If Not ISBN_Ok(hilfsnummer, Iresult) Then
                ' PZ nicht OK, entsprechend ersetzen
                hilfsnummer = Left(hilfsnummer, 9) & Iresult
            End If
            ' For 13 characters the ten-character core after the three-digit prefix is kept, and
            ' its tenth character is replaced by ISBN_Ok's expected digit when the check fails;
            ' the result is that core without hyphens.
            Make_ISBN_Format(hilfsnummer)
            Make_ISSN_Format = Replace(hilfsnummer, "-", "")
        Else
            ' Any other length is returned exactly as given.
            Make_ISSN_Format = NR
        End If
    End Function

    'Formatroutine ISBN
    <Obsolete("Diese Methode ist veraltet, use FormatISBN instead.")>
    Public Overloads Function Make_ISBN_Format(ByVal NR As String) As String
        Dim SQLCmd As New SqlCommand, Prüfnummer As Boolean, hilfsString As New EZString, mitUnterstrich As Boolean, ZST As Integer
        Dim dr As DataRow
        Dim ds As New DataSet, odad As New SqlDataAdapter

        Dim eanIsbn As New EZString

        ' Numbers classed by WhichKey as WhichKeyType.EAN are only stripped of hyphens.
        If WhichKey(NR, False) = WhichKeyType.EAN Then
            Make_ISBN_Format = Replace(NR, "-", "")
            Exit Function
        End If
        hilfsString.Value = NR

        'Erste Methode zur Erfassung der VerlagsNummer
        If hilfsString.AnzahlPatternFound("-") = 3 And Mid(hilfsString.Value, 12, 1) = "-" Then
            ' Applies to a hyphenated ISBN-10 whose twelfth character is a hyphen, such as
            ' 3-16-148410-X: ZST = 2, the second hyphen is at 5, so "316" and group length 1 go to
            ' VerlagsNummerEintragen and NR comes back unchanged.
            ZST = InStr(hilfsString.Value, "-")
            VerlagsNummerEintragen(Replace(Mid(hilfsString.Value, 1, InStr(ZST + 1, hilfsString.Value, "-")), "-", ""), ZST - 1)
            Make_ISBN_Format = NR
            Exit Function

        ElseIf (hilfsString.AnzahlPatternFound("-") = 4 And Mid(NR, 16, 1) = "-") Then
            ' A hyphenated 13-digit form such as 978-3-16-148410-0 loses its four-character
            ' prefix, is handled by the branch above, and gets the prefix back.
            hilfsString.Value = Mid(hilfsString.Value, 5, 20)
            hilfsString.Value = Make_ISBN_Format(hilfsString.Value)
            Make_ISBN_Format = Left(NR, 4) & hilfsString.Value
            Exit Function

            'Zweite Methode zur Erfassung der VerlagsNummer
        Else
            hilfsString.Value = Replace(hilfsString.Value, "-", "")
            If Len(hilfsString.Value) > 10 Then hilfsString.Value = Mid(hilfsString.Value, Len(hilfsString.Value) - 9, 10)

            ' Numbers shorter than ten characters skip the lookup and are returned unchanged.
            If Len(NR) >= 10 Then
                hilfsString.Value = NR
                Prüfnummer = False
                SQLCmd.Connection = SQLConnect.GetSqlCon
                SQLCmd.CommandType = CommandType.Text

                If (Len(NR) = 10) Then
                    mitUnterstrich = False
                Else
                    mitUnterstrich = True
                End If


                ' Each pass asks VerlagsNummern for a prefix of ZST characters, read after the
                ' three-digit prefix unless NR is exactly ten characters long, and shortens the
                ' prefix by one after each miss.
                Do While Not Prüfnummer
                    SQLCmd.CommandText = "SELECT * FROM VerlagsNummern WHERE VerlagsNr = @VerlagsNr"
                    SQLCmd.Parameters.Clear()
                    If mitUnterstrich Then
                        SQLCmd.Parameters.AddWithValue("@VerlagsNr", Mid(hilfsString.Value, 4, ZST))
                    Else
                        SQLCmd.Parameters.AddWithValue("@VerlagsNr", Mid(hilfsString.Value, 1, ZST))
                    End If
                    odad.SelectCommand = SQLCmd
                    Try
                        odad.Fill(ds)
                    Catch ex As Exception
                    End Try

                    If ds.Tables.Count > 0 Then
                        If ds.Tables(0).Rows.Count = 0 Then
                            ZST -= 1
                            If ZST < 3 Then
                                If GlobalVar.ISBN_mitStrichen() Then
                                    ' With no publisher found, fixed groups of 3-1-3-5-1 are used:
                                    ' 9783161484100 becomes 978-3-161-48410-0.
                                    Return (Mid(hilfsString.Value, 1, 3) & "-" & Mid(hilfsString.Value, 4, 1) & "-" & Mid(hilfsString.Value, 5, 3) & "-" & Mid(hilfsString.Value, 8, 5) & "-" & Mid(hilfsString.Value, 13, 1))
                                Else
                                    Return (hilfsString.ReplaceStrings("-", "", 1))
                                End If
                            End If
                        Else
                            dr = ds.Tables(0).Rows(0)

                            If GlobalVar.ISBN_mitStrichen() Then
                                ' Group lengths come from the found row: with LandKZLänge 1 and
                                ' VerlagsNr "316", 9783161484100 yields 978, 3, 16 and 148410 as
                                ' its first four groups.
                                NR = Left(hilfsString.Value, 3) & "-" & Mid(hilfsString.Value, 4, CInt(dr("LandKZLänge"))) & "-" & Mid(hilfsString.Value, CInt(dr("LandKZLänge") + 4), CInt(Len(dr("VerlagsNr")) - dr("LandKZLänge"))) & "-" & Mid(hilfsString.Value, Len(dr("VerlagsNr")) + 4, 9 - Len(dr("VerlagsNr"))) & "-" & Mid(hilfsString.Value, Len(hilfsString), 1)
                            Else
                                NR = hilfsString.ReplaceStrings("-", "", 1)
                            End If
                            Make_ISBN_Format = NR
                            Exit Function
                        End If
                    End If
                Loop
                ds = Nothing
                odad = Nothing
                SQLCmd = Nothing
            End If
            Make_ISBN_Format = NR
            Exit Function
        End If

    End Function
    Public Function IsISBN(
           ) As Boolean
        ' The expected check digit is collected only to satisfy the ByRef argument and is
        ' discarded.
        Dim STests As String = Me.Value
        Dim SPrüfziffer As String = ""
        IsISBN = ISBN_Ok(STests, SPrüfziffer)
    End Function

    Public Function IsEAN(
           ) As Boolean
        Dim STests As String = Me.Value
        Dim SPrüfziffer As String = ""
        IsEAN = EAN_Ok(STests, SPrüfziffer)
    End Function

    Public Function IsEANmitISBN(
           ) As Boolean
        ' Both checks run on Me.Value; for a 13-digit value ISBN_Ok delegates to EAN_Ok, so the
        ' two verdicts agree.
        IsEANmitISBN = IsEAN And IsISBN
    End Function

    Public Function GetEAN(
           ) As String
        Dim STests As String, SPrüfziffer As String
        ' A value that already passes the EAN check is returned as it stands, hyphens included.
        STests = Me.Value
        SPrüfziffer = ""
        If EAN_Ok(STests, SPrüfziffer) Then
            Return Me.Value
        End If
        ' Example: 316148410X becomes 978316148410X; the X fails the check, EAN_Ok supplies 0, and
        ' the result is 9783161484100.
        STests = "978" & Me.Value
        SPrüfziffer = ""
        EAN_Ok(STests, SPrüfziffer)
        ' No expected digit comes back when EAN_Ok passes or stops at a non-digit, so the
        ' thirteenth character is kept.
        If SPrüfziffer = "" Then SPrüfziffer = Mid(STests, 13, 1)
        STests = Left(STests, 12) & SPrüfziffer
        Return STests
    End Function

    Public Function GetISBN(
           ) As String
        Dim STests As String, SPrüfziffer As String
        SPrüfziffer = ""
        STests = Me.Value
        SPrüfziffer = ""
        If EAN_Ok(STests, SPrüfziffer) Then
            ' The ten characters after the EAN prefix are re-checked as ISBN-10: 9783161484100
            ' gives 3161484100, whose expected digit X yields 316148410X.
            STests = Mid(Replace(Me.Value, "-", ""), 4, 10)
            ISBN_Ok(STests, SPrüfziffer)
            ' A core whose own check digit already fits gets no expected digit, so its tenth
            ' character is kept.
            If SPrüfziffer = "" Then SPrüfziffer = Mid(STests, 10, 1)
            Return Left(STests, 9) & SPrüfziffer
        Else
            STests = Me.Value
            SPrüfziffer = ""
            ' A value that is neither a valid EAN-13 nor a valid ISBN gives an empty string.
            If ISBN_Ok(STests, SPrüfziffer) Then
                Return (Me.Value)
            Else
                Return ("")
            End If
        End If
    End Function


    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal S As String)
        MyBase.New(S)
    End Sub

    ' Kinds of number WhichKey returns; Serien_Nummer (10) and Warengruppe (13) are also the ISBN-10
    ' and EAN-13 lengths.
    Private Const Serien_Nummer As Integer = 10
    Private Const ISSN_Nummer As Integer = 11
    Private Const EAN_mit_ISSN_Nummer As Integer = 12
    Private Const Warengruppe As Integer = 13

    ''' <summary>
    ''' Tells which kind of number NR is: 1 ISBN, 2 EAN, 4 ISBN in EAN-13 (978/979), 11 ISSN,
    ''' 12 ISSN in EAN-13 (419/977), 0 unknown.
    ''' </summary>
    Public Function WhichKey(ByRef NR As Object, Optional ByVal Liefer0BeiUnbekannt As Boolean = False) As Integer
        ' Ermittlung anhand der Zeichenfolge, welche Nummer übergeben wurde
        Dim i As String

        WhichKey = 0
        If nz(NR, "") <> "" Then
            ' The hyphen-free copy decides by length, while the later branches test the raw NR for
            ' hyphen positions.
            i = CStr(NR)
            ' Einheitliches Entfernen des Mittelstriches
            i = Replace(i, "-", "")

            ' A ten-character number counts as ISBN only if its mod-11 check digit fits; otherwise
            ' the result stays 0.
            If Len(i) = Serien_Nummer Then
                ' Serien Nr
                If ISBN_Ok(i, "") Then WhichKey = 1  ' ISBN
            ElseIf Len(i) = 8 Or Len(i) = Warengruppe Then
                ' ISSN-Nummer
                If Mid(i, 1, 3) = "978" And Len(i) = 13 Then
                    ' The prefix tests come before the EAN check, so 978, 979, 419 and 977 numbers
                    ' are classed without checking their digit; eight-digit numbers fall through
                    ' to ISSN_Ok because EAN_Ok returns True only for 13 characters.
                    WhichKey = 4   ' ISBN in EAN 13
                ElseIf Mid(i, 1, 3) = "979" And Len(i) = 13 Then
                    WhichKey = 4   ' ISBN in EAN 13
                ElseIf Mid(i, 1, 3) = "419" And Len(i) = 13 Then
                    WhichKey = EAN_mit_ISSN_Nummer   ' 41923-50
                ElseIf Mid(i, 1, 3) = "977" And Len(i) = Warengruppe Then
                    WhichKey = EAN_mit_ISSN_Nummer
                ElseIf EAN_Ok(i, "") Then
                    ' EAN
                    WhichKey = 2
                ElseIf Len(i) = 8 Then
                    ' ISSN-Nummer
                    If ISSN_Ok(i, "") Then WhichKey = ISSN_Nummer
                End If
            ElseIf IsNumeric(Left(CStr(NR), 1)) And InStr(CStr(NR), "-") = 1 Or _
              (IsNumeric(Left(CStr(NR), 1)) And InStr(CStr(NR), "-") = 2) Then
                ' Serien Nummer Anbieter Ungleich Galrivik
                ' Ehemalse EAN_mit_WarengruppenEAN
                WhichKey = 1

            ElseIf Left(CStr(NR), 3) = "978" Then
                ' ISBN
                WhichKey = 2
            End If
        End If
    End Function

    ''' <summary>The ISBN or EAN with its usual hyphens (modArtikel.FormatISBN).</summary>
    Public Function FormatISBN(ByVal S As String) As String
        Return modArtikel.FormatISBN(S)
    End Function
End Class
