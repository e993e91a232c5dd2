' Wraps one article-number string (Me.Value from EZString) and validates or converts it as
' EAN-8/EAN-13, ISBN-10 or ISSN. Each validator takes the number plus a ByRef slot that receives
' the expected check character when the check fails. The parameterless overloads and the IsXxx
' helpers run the validators on Me.Value. GetEAN and GetISBN convert between ISBN-10 and a
' 978-prefixed EAN-13, using those validators only to compute check digits. PrettyISBN, FormatISBN
' and FormatISBNAdvanced insert hyphens for display.
Imports GeneralTools.clsRessources
Imports GeneralTools.Models

<Serializable>
Partial Public Class clsEAN
    Inherits EZString

    ''' <summary>
    ''' Category codes compared with the result of WhichKey in FormatISBN; Unbekannt also serves as
    ''' the zero check digit in EAN_Ok.
    ''' </summary>
    Private Const Unbekannt = 0
    Private Const ISBN_Nummer = 1
    Private Const EAN_Nummer = 2
    Private Const Artikel_Nummer = 3
    Private Const EAN_mit_ISBN_Nummer = 4
    Private Const Bestell_Nummer = 5
    Private Const Titel_Nummer = 6
    Private Const Reservierung_Nummer = 7
    Private Const Matchcode_Suche = 8
    Private Const Eigene_Artikel_Nummer = 9
    Private Const LagerReservierung_Nummer = 14

    ''' <summary>
    ''' Returns True only when the hyphen-free number has length Warengruppe and its last digit
    ''' equals the digit computed from the weighted sum; otherwise the expected digit goes into
    ''' SollCheck. Blank input, or a non-digit among the leading digits, returns False and leaves
    ''' SollCheck untouched.
    ''' </summary>
    Public Function EAN_Ok(ByVal NR As String, ByRef SollCheck As String) As Boolean
        Dim Stelle As Byte
        Dim Prüfziffer As Integer
        Dim CorrectCheck As Boolean
        Dim u, v As Integer
        Dim neu As String

        EAN_Ok = False
        NR = Trim(Replace(NR, "-", ""))
        If Trim(NR) <> "" Then
            ' For 8 digits the odd positions carry weight 3 (summed in v) and the even ones weight
            ' 1 (summed in u); the 13-digit branch reverses this.
            If Len(NR) = 8 Then
                For Stelle = 1 To 7
                    neu = Mid(NR, Stelle, 1)
                    If Not (neu >= "0" And neu <= "9") Then
                        Exit Function
                    Else
                        If Stelle Mod 2 = 0 Then
                            u = CInt(u + Val(neu))
                        Else
                            v = CInt(v + Val(neu))
                        End If
                    End If
                Next
                Prüfziffer = Serien_Nummer - ((v * 3 + u) Mod Serien_Nummer)
            ElseIf Len(NR) = 13 Then
                For Stelle = 1 To 12
                    neu = Mid(NR, Stelle, 1)
                    If Not (neu >= "0" And neu <= "9") Then
                        Exit Function
                    Else
                        ' Example: for 400638133393 the odd positions give u = 4+0+3+1+3+9 = 20
                        ' and the even ones give v = 0+6+8+3+3+3 = 23, so v*3+u = 89.
                        If Stelle Mod 2 = 1 Then
                            u = CInt(u + Val(Mid(NR, Stelle, 1)))
                        Else
                            v = CInt(v + Val((Mid(NR, Stelle, 1))))
                        End If
                    End If
                Next
            End If
            Prüfziffer = Serien_Nummer - ((v * 3 + u) Mod Serien_Nummer)
            ' A remainder of zero would yield Serien_Nummer itself, so it is folded back to digit
            ' 0 to fit one character.
            If Prüfziffer = Serien_Nummer Then Prüfziffer = Unbekannt
            If Len(NR) = Warengruppe And Prüfziffer = Val(Microsoft.VisualBasic.Right(NR, 1)) Then
                CorrectCheck = True
            Else
                CorrectCheck = False
                ' Chr(48 + n) turns the digit value into its character, so 7 becomes "7".
                SollCheck = Chr(48 + Prüfziffer)
            End If
        End If
        EAN_Ok = CorrectCheck
    End Function
    Public Function EAN_Ok(ByRef SollPrüfziffer As String) As Boolean
        EAN_Ok = EAN_Ok(Me.Value, SollPrüfziffer)
    End Function
    ''' <summary>
    ''' Hyphens are removed first. A number of length Warengruppe is passed on to EAN_Ok, and any
    ''' other length returns False without touching sollPrüfziffer.
    ''' </summary>
    Public Function ISBN_Ok(ByVal NR As String, ByRef sollPrüfziffer As String) As Boolean
        Dim i As Integer
        Dim sum As Long
        Dim isbn As String
        Dim WPZ As Integer

        ISBN_Ok = False
        If Trim(NR) = "" Then
            Exit Function
        End If
        isbn = NR
        isbn = Replace(isbn, "-", "")

        If Len(isbn) = Serien_Nummer Then
            If IsNumeric(Mid(isbn, 1, 9)) Then
                sum = 0
                For i = 1 To 9
                    ' Example: 030640615x gives 1*0+2*3+3*0+4*6+5*4+6*0+7*6+8*1+9*5 = 145, and 145
                    ' Mod 11 = 2, so the check character must be "2".
                    sum = CLng(sum + i * Val(Mid(isbn, i, 1)))
                Next i
                If Mid(isbn, Serien_Nummer, 1) = "X" Then
                    WPZ = Serien_Nummer
                Else
                    WPZ = CInt(Val(Mid(isbn, Serien_Nummer, 1)))
                End If
                If sum Mod 11 <> WPZ Then
                    ' A remainder of 10 cannot be written as one digit, so the expected check
                    ' character is reported as "X".
                    If sum Mod 11 = 10 Then
                        sollPrüfziffer = "X"
                    Else
                        sollPrüfziffer = Chr(CInt(48 + sum Mod 11))
                    End If
                Else
                    ISBN_Ok = True
                End If
            Else
                ISBN_Ok = False
            End If
        ElseIf Len(isbn) = Warengruppe Then
            ISBN_Ok = EAN_Ok(isbn, sollPrüfziffer)
        End If
    End Function
    Public Function ISBN_Ok(Optional ByRef SollPrüfziffer As String = "") As Boolean
        ISBN_Ok = ISBN_Ok(Me.Value, SollPrüfziffer)
    End Function
    Public Function ISSN_Ok(ByVal NR As String, ByRef sollPrüfziffer As String) As Boolean
        Dim Prüfziffer As String
        Dim isbn As String
        Dim HelpData As clsArtikelFunctions
        Prüfziffer = ""
        ISSN_Ok = False
        HelpData = New clsArtikelFunctions()
        If NR <> "" Then
            ' The helper fills Prüfziffer; the last character of the hyphen-free number is
            ' compared with it only when the helper returns True.
            If HelpData.Modulo_11_Algorithm(NR, 8, 8, Prüfziffer) Then

                isbn = NR
                isbn = Replace(isbn, "-", "")
                If Microsoft.VisualBasic.Right(isbn, 1) = Prüfziffer Then
                    ISSN_Ok = True
                Else
                    ISSN_Ok = False
                    ' The expected character is written back only if the caller passed a string
                    ' that is not Nothing.
                    If sollPrüfziffer IsNot Nothing Then
                        sollPrüfziffer = Prüfziffer
                    End If
                End If
            End If
        End If
        ISSN_Ok = True
    End Function
    Public Function ISSN_Ok(ByRef SollPrüfziffer As String) As Boolean
        ISSN_Ok = ISSN_Ok(Me.Value, SollPrüfziffer)
    End Function
    Public Function Make_ISSN_Format() As String
        Return CStr(Make_ISSN_Format()(CInt(Me.Value)))
    End Function
    Public Function IsISBN() As Boolean
        ' Passing the literal "" to a ByRef parameter creates a temporary, so any expected check
        ' character is discarded.
        IsISBN = ISBN_Ok(Me.Value, "")
    End Function
    Public Function IsEAN() As Boolean
        IsEAN = EAN_Ok(Me.Value, "")
    End Function
    Public Function IsEANmitISBN() As Boolean
        ' And evaluates both checks; it does not short-circuit.
        Return IsEAN() And IsISBN()
    End Function
    Public Function GetEAN() As String
        Dim EANBuffer As String = ""
        ' A value that is already a valid EAN is returned as is. Otherwise "978" is prefixed,
        ' EAN_Ok writes the correct check digit into EANBuffer, and that digit replaces the
        ' thirteenth character.
        If EAN_Ok(Me.Value, "") Then
            Return Me.Value
        Else
            Dim EANKey As String = "978" & Me.Value
            EAN_Ok(EANKey, EANBuffer)
            EANKey = Left(EANKey, 12) & EANBuffer
            Return EANKey
        End If

    End Function
    Public Function GetISBN() As String
        Dim ISBNBuffer As String = ""
        If EAN_Ok(Me.Value, "") Then
            ' Drops the three-digit prefix and takes positions 4 to 13 as the ISBN body, whose
            ' last digit is still the EAN check and gets replaced. Example: 9780306406157 gives
            ' 0306406157, ISBN_Ok reports "2", and the result is 0306406152.
            Dim ISBNKey As String = Mid(Replace(Me.Value, "-", ""), 4, 10)
            ISBN_Ok(ISBNKey, ISBNBuffer)
            Return Left(ISBNKey, 9) & ISBNBuffer
        Else
            ' A value that is not an EAN is returned unchanged if it passes as an ISBN; otherwise
            ' the result is an empty string.
            If ISBN_Ok(Me.Value, "") Then
                Return Me.Value
            Else
                Return ""
            End If
        End If
    End Function
    Public Sub New()

    End Sub
    Public Sub New(ByVal S As String)
        MyBase.New(S)
    End Sub
    Public Function PrettyISBN(ByVal isbn As String) As String
        Dim nn As Boolean
        Dim group_long As String = ""
        Dim Buchstabe As String
        Dim retisb As String = ""

        nn = False
        Buchstabe = isbn
        ' Only plain 10-character ISBNs are hyphenated; empty input, input already containing a
        ' hyphen, and any other length are returned unchanged.
        If isbn = "" Then
            Return isbn
        End If
        If isbn.Contains("-") Then
            Return isbn
        End If
        If Not isbn.Length = 10 Then
            Return isbn
        End If

        retisb = isbn
        'zweistellig?
        If isbn.Chars(1).ToString = "1" Then
            group_long = Microsoft.VisualBasic.Mid(isbn, 2, 4)
            If group_long < "5500" Then
                retisb = retisb.Insert(4, "-")
            ElseIf group_long < "8698" Then
                retisb = retisb.Insert(6, "-")
            ElseIf group_long < "9990" Then
                retisb = retisb.Insert(7, "-")
            Else
                retisb = retisb.Insert(8, "-")
            End If

        Else
            group_long = Microsoft.VisualBasic.Mid(isbn, 2, 2)
            ' Example: 0306406152 has "30", which is below "70", so a hyphen goes at index 4, and
            ' the fixed inserts then give 0-306-40615-2.
            If group_long < "70" Then
                retisb = retisb.Insert(4, "-")
            ElseIf group_long < "85" Then
                retisb = retisb.Insert(5, "-")
            ElseIf group_long < "90" Then
                retisb = retisb.Insert(6, "-")
            ElseIf group_long < "95" Then
                retisb = retisb.Insert(7, "-")
            Else
                retisb = retisb.Insert(8, "-")
            End If

        End If
        ' The insert at 1 shifts the string first, so index 11 in the resulting twelve characters
        ' lands just before the check digit.
        retisb = retisb.Insert(1, "-")
        retisb = retisb.Insert(11, "-")

        If Microsoft.VisualBasic.Right(retisb, 1) = "-" Then
            retisb = Microsoft.VisualBasic.Left(retisb, retisb.Length - 1)
        End If
        Return retisb

    End Function
    Public Function FormatISBN(ByVal S As String) As String
        Dim Key As Long
        Dim Buffer As String
        Try
            ' After hyphens are stripped, WhichKey classifies the number. For EAN_mit_ISBN_Nummer
            ' the part after the three-digit prefix is formatted recursively and re-prefixed with
            ' its first three digits and a hyphen, but only if formatting changed it. Every other
            ' case goes to FormatISBN_GO. Any exception returns S as it stood at that moment.
            If clsBaseFunctions.nz(S, "") = "" Then
                Return ""
            End If
            S = Replace(S, "-", "")

            Key = WhichKey(S, False)
            Select Case Key
                Case EAN_mit_ISBN_Nummer
                    Buffer = FormatISBN(Mid(S, 4, 13))
                    If Buffer <> Mid(S, 4, 13) Then
                        Return Microsoft.VisualBasic.Left(S, 3) & "-" & Buffer
                    End If
                    Return S
            End Select
            Buffer = S
            Buffer = FormatISBN_GO(Buffer)
            Return Buffer
        Catch ex As Exception
            Return S
        End Try

    End Function
    ''' <summary>
    ''' This function creates a ISBN from a String given a specific format string.
    ''' </summary>
    ''' <param name="ISBN">The numeric ISBN. Must be the right length or errors will occur.</param>
    ''' <param name="format">The format that you want the ISBN in. An example: ###-##-###-####-#</param>
    ''' <returns>A formated ISBN string.</returns>
    ''' <remarks>The length of ISBN and format must be the same.</remarks>
    Private Function FormatISBNAdvanced(ByVal ISBN As String, ByVal format As String) As String
        ' Hyphens are inserted left to right at their index in format; earlier inserts have
        ' already shifted the string, so each index lines up with format. Example: 0306406152 with
        ' #-###-#####-# becomes 0-306-40615-2.
        Dim newIsbn As String = ISBN
        For x As Integer = 0 To format.Length - 1
            If CStr(format(x)) = "-" Then
                newIsbn = newIsbn.Insert(x, CStr(format(x)))
            End If
        Next
        Return newIsbn
    End Function

End Class
