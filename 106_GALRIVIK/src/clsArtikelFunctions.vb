' Groups helpers for article numbers. WhichKey classifies a typed number into one of the numeric
' codes held in the public fields, passing check-digit tests to clsEAN and character tests to the
' private helper. OpenRecordset and VerlagsNummerEintragen run SQL, the latter through
' objActiveConnection, which the caller must assign and open first. The search API list must be
' created with InitListSuchApis before RegisterSuchApi adds to it.
Imports System.Data
Imports System.Data.SqlClient

Public Class clsArtikelFunctions

    ''' <summary>
    ''' Result codes of WhichKey. They are plain public fields, so each instance carries its own
    ''' copy.
    ''' </summary>
    Public Unbekannt As Integer = 0
    Public ISBN_Nummer As Integer = 1
    Public EAN_Nummer As Integer = 2
    Public Artikel_Nummer As Integer = 3
    Public EAN_mit_ISBN_Nummer As Integer = 4
    Public Bestell_Nummer As Integer = 5
    Public Titel_Nummer As Integer = 6
    Public Reservierung_Nummer As Integer = 7
    Public Matchcode_Suche As Integer = 8
    Public Eigene_Artikel_Nummer As Integer = 9
    Public Serien_Nummer As Integer = 10
    Public ISSN_Nummer As Integer = 11
    Public EAN_mit_ISSN_Nummer As Integer = 12
    Public Warengruppe As Integer = 13
    Public LagerReservierung_Nummer As Integer = 14

    ''' <summary>
    ''' Leading characters WhichKey uses to recognise internal article and reservation numbers.
    ''' </summary>
    Public ArtikelNrSuffix As String = "A"
    Public ReservierungSuffix As String = "R"
    Public SerienNrSuffix As String = "S"
    Public SofortAnfrageSuffix As String = "X"
    Public LagerReservierungSuffix As String = "L"

    Private objColRegisteredSuchApi As Collection
    Public objActiveConnection As SqlConnection

    ''' <summary>
    ''' Fills a new DataSet from a text command. The adapter opens a closed connection for the fill
    ''' and closes it again, and SQL errors propagate to the caller.
    ''' </summary>
    Public Function OpenRecordset(ByVal SelectCommand As String, ByVal objCon As SqlConnection) As DataSet
        Dim objCommand As New SqlCommand
        Dim TestDS As New DataSet
        Dim objDataAdapter As New SqlDataAdapter

        objCommand.Connection = objCon
        objCommand.CommandType = CommandType.Text
        objCommand.CommandText = SelectCommand

        objDataAdapter.SelectCommand = objCommand
        objDataAdapter.Fill(TestDS)

        OpenRecordset = TestDS
    End Function

    Public Sub InitListSuchApis()
        objColRegisteredSuchApi = New Collection
    End Sub

    ''' <summary>
    ''' Fails with a null reference unless InitListSuchApis ran first.
    ''' </summary>
    Public Sub RegisterSuchApi(ByVal objAPI)
        objColRegisteredSuchApi.Add(objAPI)
    End Sub

    ''' <summary>
    ''' Copies the elements from index 1 through the upper bound into a 1-based Collection.
    ''' </summary>
    Public Function ArrayToCollection(ByVal Werte() As Array) As Collection
        Dim col As New Collection
        For i As Integer = 1 To UBound(Werte, 1)
            col.Add(Werte(i))
        Next
        Return col
    End Function

    ''' <summary>
    ''' Strips dashes and tests the number in a fixed order, so the first matching rule wins, and
    ''' empty or unmatched input returns Matchcode_Suche. Example: "978-3-16-148410-0" becomes 13
    ''' digits starting with 978 and returns EAN_mit_ISBN_Nummer, while "A12B45C7" returns
    ''' Artikel_Nummer.
    ''' </summary>
    Public Function WhichKey(ByVal NR As String, Optional ByVal SerienNrVerarbeitung As Boolean = False) As Integer
        Dim TempNr1 As String
        Dim TempNr2 As String
        Dim objClsEAN As New clsEAN
        Dim iRet As Integer = Matchcode_Suche

        If NR <> "" Then
            TempNr1 = NR
            TempNr2 = NR

            TempNr1 = Replace(TempNr1, "-", "")
            objClsEAN.Value = TempNr1

            ' Serial numbers count only when the caller asks for them: S plus 6 or 7 further
            ' characters, all digits or capital letters. For the A and L cases below, Len(NR) and
            ' TempNr2 keep any dashes, which the character test rejects, so such numbers must be
            ' typed without dashes.
            If Left(TempNr1, 1) = "S" And Len(TempNr1) <= 8 And Len(TempNr1) > 6 And NurInterneArtNrZeichen(TempNr1) And SerienNrVerarbeitung Then
                iRet = Serien_Nummer
            ElseIf Mid(TempNr1, 1, 1) = ArtikelNrSuffix And Len(NR) = 8 And NurInterneArtNrZeichen(TempNr2) Then
                ' Eigenen Artikel übergeben (A + 7 Alphanumerische Zeichen)
                iRet = Artikel_Nummer
            ElseIf Mid(TempNr1, 1, 1) = LagerReservierungSuffix And Len(NR) = 8 And NurInterneArtNrZeichen(TempNr2) Then
                iRet = LagerReservierung_Nummer
            ElseIf Mid(TempNr1, 1, 1) = ReservierungSuffix And Len(TempNr1) = 12 And Val(Mid(TempNr1, 2, 12)) > 0 Then
                ' Reservierungsnummer übergeben
                iRet = Reservierung_Nummer 'Hier wird 7 zurückgegeben
            ElseIf Len(TempNr1) = 10 Then
                ' Ten characters after stripping count as ISBN only if clsEAN confirms them;
                ' otherwise the default stays.
                If objClsEAN.ISBN_Ok(TempNr2) Then
                    iRet = ISBN_Nummer '1 
                End If
            ElseIf Len(TempNr1) = 8 Or Len(TempNr1) = 13 Then
                ' Thirteen-digit prefixes are tested before any check digit: 978 and 979 map to
                ' ISBN-based EAN, and 419 and 977 map to ISSN-based EAN. Other 8- or 13-character
                ' values go to EAN_Ok, and 8-character ones that fail it fall back to the ISSN
                ' check.
                If Mid(TempNr1, 1, 3) = "978" And Len(TempNr1) = 13 Then
                    iRet = EAN_mit_ISBN_Nummer
                ElseIf Mid(TempNr1, 1, 3) = "979" And Len(TempNr1) = 13 Then
                    iRet = EAN_mit_ISBN_Nummer
                ElseIf Mid(TempNr1, 1, 3) = "419" And Len(TempNr1) = 13 Then
                    iRet = EAN_mit_ISSN_Nummer
                ElseIf Mid(TempNr1, 1, 3) = "977" And Len(TempNr1) = 13 Then
                    iRet = EAN_mit_ISSN_Nummer
                ElseIf objClsEAN.EAN_Ok(TempNr2) Then
                    iRet = EAN_Nummer
                ElseIf Len(TempNr1) = 8 Then
                    ' ISSN Nummer
                    If objClsEAN.ISSN_Ok(TempNr2) Then
                        iRet = ISSN_Nummer
                    End If
                End If
            ElseIf InStr(NR, "-") = 1 Or InStr(NR, "-") = 2 Then
                ' Reached only when the stripped length is not 8, 10 or 13. A dash in the first or
                ' second position marks an ISBN, and a 978 or 979 start marks an EAN.
                iRet = ISBN_Nummer '1 
            ElseIf Left(NR, 3) = "978" Or Left(NR, 3) = "979" Then
                iRet = EAN_Nummer '2 
            End If
        End If
        WhichKey = iRet
    End Function

    ''' <summary>
    ''' Allows only digits and capital letters, so lowercase input or a dash fails, and an empty
    ''' string passes.
    ''' </summary>
    Private Function NurInterneArtNrZeichen(ByVal St As String) As Boolean
        Dim I As Integer

        For I = 1 To Len(St)
            If InStr("0123456789ABCDEFGHIJKLMNOPQRSTUVWXYZ", Mid(St, I, 1)) > 0 Then
            Else
                NurInterneArtNrZeichen = False
                Exit Function
            End If
        Next
        NurInterneArtNrZeichen = True
    End Function

    ''' <summary>
    ''' Weights run down from StartGewicht, one per digit. Example: "3-16-148410-X" with StrLen 10
    ''' and weight 10 sums 3*10+1*9+6*8+1*7+4*6+8*5+4*4+1*3+0*2 = 177. Since 177 Mod 11 = 1, Sum
    ''' becomes 17*11 - 177 = 10, which maps to X.
    ''' </summary>
    Public Function Modulo_11_Algorithm(ByVal NR As String, ByVal StrLen As Integer, ByVal StartGewicht As Integer, ByVal CalcPrüfziffer As String) As Boolean
        Dim Sum As Integer
        Dim I As Integer
        Dim Temp As String
        Dim Korrektur As Boolean

        Temp = NR
        Temp = Replace(Temp, "-", "")
        If Len(Temp) = StrLen Then
            If Nummerisch(Mid(Temp, 1, StrLen - 1)) Then
                Sum = 0
                For I = 1 To StrLen - 1
                    Sum = Sum + (StartGewicht + 1 - I) * CInt(Val(Mid(Temp, I, 1)))
                Next
                ' A nonzero remainder turns Sum into 11 minus that remainder. A zero remainder
                ' leaves a multiple of 11, giving check digit 0.
                If Sum Mod 11 Then
                    Sum = (1 + Sum \ 11) * 11 - Sum
                End If
                If Sum Mod 11 = 10 Then
                    CalcPrüfziffer = "X"
                Else
                    CalcPrüfziffer = Chr(48 + (Sum Mod 11))
                End If
                ' The Boolean result reports only that the stripped length equals StrLen and the
                ' leading characters are digits.
                Modulo_11_Algorithm = True
            Else
                Modulo_11_Algorithm = False
            End If
        Else
            Modulo_11_Algorithm = False
        End If
    End Function

    Public Function Nummerisch(ByVal S As String) As Boolean
        Dim I As Integer
        Dim LocS As String

        ' Trims first, so surrounding blanks are allowed and an empty or blank string counts as
        ' numeric.
        LocS = Trim(S)
        For I = 1 To Len(LocS)
            If Mid(LocS, I, 1) < "0" Or Mid(LocS, I, 1) > "9" Then
                Nummerisch = False
                Exit Function
            End If
        Next I
        Nummerisch = True
    End Function

    Public Sub VerlagsNummerEintragen(ByVal NR As String, Optional ByVal LandKZLänge As Integer = 1)
        Dim objCommand As New SqlCommand

        ' Empty input, or input longer than eight characters after trimming, is ignored.
        If NR <> "" Then
            NR = Trim(NR)
            If Len(NR) <= 8 Then
                objCommand.Connection = objActiveConnection
                objCommand.Parameters.AddWithValue("@VerlagsNr", NR)
                objCommand.Parameters.AddWithValue("@LandKZLaenge", LandKZLänge)
                ' Any failure of the insert, such as an existing VerlagsNr, leads to an update of
                ' the length for that number. Both statements share the same parameters, and an
                ' error from the update is not caught.
                Try
                    objCommand.CommandType = CommandType.Text
                    objCommand.CommandText = "INSERT INTO VerlagsNummern(VerlagsNr,LandKZLänge) VALUES(@VerlagsNr,@LandKZLaenge)"
                    objCommand.ExecuteNonQuery()
                Catch ex As Exception
                    objCommand.CommandType = CommandType.Text
                    objCommand.CommandText = "UPDATE VerlagsNummern SET LandKZLänge=@LandKZLaenge WHERE VerlagsNr=@VerlagsNr"
                    objCommand.ExecuteNonQuery()
                End Try
            End If
        End If
    End Sub

End Class
