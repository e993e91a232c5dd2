Imports System.Globalization

''' <summary>
''' Conversions of values between the forms that the suppliers' files, the search criteria and
''' the databases use.
''' </summary>
Public Class clsConvert

    ''' <summary>Drops the leading zeros ("00123" -> "123"); an empty result gives ersatz.</summary>
    Public Function removeLeadingNullFromString(ByVal wert As String, ByVal ersatz As String) As String
        Dim ergebnis As String = If(wert, "").TrimStart("0"c)
        If ergebnis = "" Then Return ersatz
        Return ergebnis
    End Function

    ''' <summary>A price for the search criteria without decimal point: "12,50" -> "1250".</summary>
    Public Function toDecimalStringWithoutPoint(ByVal wert As String) As String
        Dim betrag As Decimal
        If Not Decimal.TryParse(Trim(wert), NumberStyles.Number, CultureInfo.GetCultureInfo("de-DE"), betrag) Then Return ""
        Return Math.Round(betrag * 100).ToString("0", CultureInfo.InvariantCulture)
    End Function

    ''' <summary>A date for SQL text (yyyy-MM-dd HH:mm:ss), in single quotes unless ohneHochkomma.</summary>
    Public Function toDatumForSQL(ByVal datum As Object, ByVal ohneHochkomma As Boolean) As String
        Dim d As Date = CDate(datum)
        Dim text As String = d.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
        If ohneHochkomma Then Return text
        Return "'" & text & "'"
    End Function

    ''' <summary>The date of the text in the given format; an unreadable text gives Date.MinValue.</summary>
    Public Function StringToDatetime(ByVal text As String, ByVal format As String) As Date
        Dim d As Date
        If Date.TryParseExact(Trim(text), format, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return d
        Return Date.MinValue
    End Function

End Class
