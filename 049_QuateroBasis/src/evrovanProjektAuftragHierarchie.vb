' Turns outline-number masks into "#"-group patterns and reformats entered numbers with them,
' rounds doubles to a given number of decimals, asks two stored procedures for the highest
' counter, and pads running numbers to six digits. FormatiereOZ depends on OZMaskeWPFFormat: the
' mask is first turned into a pattern such as "##.##", and the typed number is then walked against
' that pattern. The two counter functions use the connection passed in. Both return 0 when one of
' the two listed error numbers is raised.
Option Strict Off
Option Explicit On

Imports System.Text

Partial Public Class evrovanProjektauftrag

    ''' <summary>
    ''' Each run of equal characters in the mask becomes one "#" per character, and a change of
    ''' character starts a new group behind a ".". Example: mask "112233" gives "##.##.##". The
    ''' free-choice mask OZ_WahlFrei gives "". An empty mask also gives "", because the loop never
    ''' runs.
    ''' </summary>
    Public Shared Function OZMaskeWPFFormat(ByVal OZMaske As String) As String
        'Formatstring für WPF umbrechen, liefert #.##
        Dim FelderStr As String
        Dim ch As String
        Dim i As Integer
        Dim ret As String
        If OZMaske = evrovanProjektauftrag.OZ_WahlFrei Then
            ret = ""
        Else
            Dim str As New System.Text.StringBuilder(30)
            'Zeichen, welches den Abstand begrenzt
            ch = Left(OZMaske, 1)
            For i = 1 To Len(OZMaske)
                If Mid(OZMaske, i, 1) <> ch And Mid(OZMaske, i, 1) <> "" Then
                    ' das letzte Feld ist abgeschlossen und wird mit einem Punkt 
                    ' bei der nächsten Ziffer beendet.
                    str.Append(".")
                    ch = Mid(OZMaske, i, 1)
                End If
                ' Ziffernfolge eintragen
                str.Append("#")
            Next
            ret = str.ToString
        End If

        Return ret
    End Function

    ''' <summary>
    ''' Copies the entered number character by character and writes a "." wherever the pattern from
    ''' OZMaskeWPFFormat has one. Example: OZ "0102" with mask "1122" gives the pattern "##.##". At
    ''' pattern position 3 there is a ".", so ".0" is appended and the pattern index moves one extra
    ''' place, which yields "01.02".
    ''' </summary>
    Public Shared Function FormatiereOZ(ByVal OZ As String, ByVal OZMaske As String) As String
        'rekonvertiert die eingegebene OZ
        'Trennziffer aus der OZMaske entnehmen
        Dim Trenn As String = Left(OZMaske, 1)
        Dim LastZeichen As String = ""
        Dim i As Integer = 1
        Dim ret As String

        Dim s As Integer
        Dim str As New System.Text.StringBuilder(30)
        Dim FormatStr As String = OZMaskeWPFFormat(OZMaske) 'OZ formatieren mit "##.#" als Parameter.
        s = 1
        ' The loop stops as soon as either the number or the pattern is used up.
        Do While s <= OZ.Length AndAlso i <= FormatStr.Length
            If Mid(FormatStr, i, 1) = "." Then
                ' eine Ziffer einsetzen
                If Mid(OZ, s, 1) <> "." Then
                    str.Append(".")
                    str.Append(Mid(OZ, s, 1))
                    i += 1
                End If
            Else
                str.Append(Mid(OZ, s, 1))
            End If
            i += 1
            s += 1
        Loop
        ' Characters beyond the pattern's length are appended unchanged, at most 20 of them, so a
        ' number longer than its mask is not cut.
        If s <= OZ.Length Then
            str.Append(Mid(OZ, s, 20))
        End If
        Return str.ToString
    End Function

    ''' <summary>
    ''' For N above 0, the value is pushed half a unit away from zero at decimal N+1. It is then
    ''' printed with N+5 decimals and cut after N decimals. Example: d=2.345 and N=2 give 2.35,
    ''' printed "2.3500000", cut to "2.35", read back as 2.35. For N of 0 or less, the result is
    ''' rounded to a multiple of 10^(-N) and held in an Integer. Example: N=-1 and d=1234 give
    ''' Int(123.4+0.5)/0.1 = 1230.
    ''' </summary>
    Public Shared Function SetNachkomma(ByVal d As Double, ByVal N As Integer) As Double
        ' Setzt die Nachkommastellen der Rückgabe auf N Nachkommastellen
        ' N<=0 wird durch Rückgabe eines Integer behandelt

        Dim dn As Double, i As Integer, k As Integer

        Dim ZahlLinks As String
        Dim ZahlRechts As String

        ' Initialisierung der Zuweisungsvariablen
        dn = d
        k = N
        If k > 0 Then
            If dn < 0 Then
                dn = dn - 5 * (10.0 ^ (-(k + 1)))
            Else
                dn = dn + 5 * (10.0 ^ (-(k + 1)))
            End If

            ' A fixed culture with "." as decimal separator and no grouping keeps the printed text
            ' readable by Val, which reads only "." as a decimal point and stops at a ",".
            Dim DecSepSy = New System.Globalization.CultureInfo("de-DE")
            Dim nfi = DecSepSy.NumberFormat
            nfi.NumberDecimalSeparator = "."
            nfi.NumberGroupSeparator = ""
            nfi.NumberDecimalDigits = k + 5
            ZahlLinks = String.Format(DecSepSy, "{0:N}", dn)
            If InStr(ZahlLinks, ".") > 0 Then
                ' InStr is 1-based, so Left up to the "." position plus k keeps exactly k
                ' decimals. A text without "." is used as it is.
                ZahlRechts = Left(ZahlLinks, InStr(ZahlLinks, ".") + k)
            Else
                ZahlRechts = ZahlLinks
            End If
            dn = Val(ZahlRechts)

            Return dn
        Else
            Dim pot As Double
            Dim Aufrunden As Double
            dn = d
            'Setzen des Potenzwertes
            pot = (10 ^ N)
            'Aufrunden, um Rundungsfehler abzufangen. 
            Aufrunden = 1 / 2
            If dn < 0 Then
                i = Int((dn * pot) - Aufrunden) / pot
            Else
                i = Int((dn * pot) + Aufrunden) / pot
            End If
            Return i
        End If


    End Function

#Region "Lieferschein"

    Public Shared Function AB_GetGrösstenZählerVonAllen_WPF(ByVal objCon As SqlClient.SqlConnection, _
                  ByVal AuftragNr As String) As Integer


        Dim cmd As New SqlClient.SqlCommand()

        Debug.Print("AB_GetGrösstenZählerVonAllen_WPF")

        ' On the two listed error numbers, control jumps to ende and the function returns the
        ' Integer default 0. On any other error, execution resumes with the statement after the
        ' failing one.
        On Error GoTo fehler

        cmd.Connection = objCon
        cmd.CommandText = "AB_GetGroesstenZaehler_WPF"
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.Add("@AuftragNr", SqlDbType.VarChar, 10)
        cmd.Parameters("@AuftragNr").Value = AuftragNr
        cmd.Parameters.Add("@Zaehler", SqlDbType.Int)
        cmd.Parameters("@Zaehler").Value = 0
        cmd.Parameters.Add("@ResultZaehler", SqlDbType.Int)
        cmd.Parameters("@ResultZaehler").Direction = ParameterDirection.InputOutput
        cmd.Parameters("@ResultZaehler").Value = 0
        cmd.ExecuteNonQuery()
        Return cmd.Parameters("@ResultZaehler").Value
ende:
        cmd = Nothing
        Exit Function
fehler:
        If Err.Number = -2147217900 Or Err.Number = 3265 Then
            Resume ende
        End If
        Resume Next
        Resume

    End Function


    ''' <summary>
    ''' Same call pattern as AB_GetGrösstenZählerVonAllen_WPF, but against the procedure that takes
    ''' no order number, so there is no order filter.
    ''' </summary>
    Public Shared Function AB_GetGrösstenZählerVonAllen(ByVal objCon As SqlClient.SqlConnection) As Integer

        Dim cmd As New SqlClient.SqlCommand()

        Debug.Print("AB_GetGrösstenZählerVonAllen")

        On Error GoTo fehler

        cmd.Connection = objCon
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "AB_GetGroesstenZaehler"
        cmd.Parameters.Add("@Zaehler", SqlDbType.Int)
        cmd.Parameters("@Zaehler").Value = 0
        cmd.Parameters.Add("@ResultZaehler", SqlDbType.Int)
        cmd.Parameters("@ResultZaehler").Direction = ParameterDirection.InputOutput
        cmd.Parameters("@ResultZaehler").Value = 0
        cmd.ExecuteNonQuery()
        Return cmd.Parameters("@ResultZaehler").Value
ende:
        cmd = Nothing
        Exit Function
fehler:
        If Err.Number = -2147217900 Or Err.Number = 3265 Then
            Resume ende
        End If
        Resume Next
        Resume
    End Function

    ''' <summary>
    ''' Both parts are padded to six digits by cstrLfdNrFormat and joined. Example: LfdNr 12 and
    ''' Index 3 give "000012000003".
    ''' </summary>
    Public Shared Function FormatLfdNummer(ByVal LfdNr As Integer, ByVal Index As Integer) As String
        Return Format(LfdNr, cstrLfdNrFormat) & Format(Index, cstrLfdNrFormat)
    End Function

    ''' <summary>
    ''' Val reads the leading digits of the string, so "12" counts as 12 and text without leading
    ''' digits counts as 0.
    ''' </summary>
    Public Shared Function FormatLfdNummer(ByVal LfdNr As String, ByVal Index As Integer) As String
        Return Format(Val(LfdNr), cstrLfdNrFormat) & Format(Index, cstrLfdNrFormat)
    End Function

    Public Shared Function FormatLfdNummer(ByVal LfdNr As Integer) As String
        Return Format(LfdNr, cstrLfdNrFormat)
    End Function

    Public Shared Function FormatLfdNummer(ByVal LfdNr As String) As String
        Return Format(Val(LfdNr), cstrLfdNrFormat)
    End Function

#End Region

End Class
