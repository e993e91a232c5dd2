' Adds two shared string helpers to the inherited utility class: a timestamp from the current
' clock for file names, and a converter that spells out German umlauts and ß and escapes XML
' markup characters.
Imports Quatero.Basis


Public Class UtilString
    Inherits Quatero.Basis.Datentypen.UtilString

    Shared Function getDateStringForFilename(Optional ByVal mitTrennzeichen As Boolean = True, Optional ByVal mitTrennzeichenImmer As Boolean = False, Optional ByVal mitMillisekunden As Boolean = False) As String
        Dim datestr As String = ""
        ' Year, month and day are not zero-padded, so month 3 and day 7 both give a single digit
        ' each. mitTrennzeichenImmer puts "-" between the date parts and "." between the time
        ' parts.
        datestr = DateTime.Now.Year.ToString & IIf(mitTrennzeichenImmer, "-", "") & DateTime.Now.Month.ToString & IIf(mitTrennzeichenImmer, "-", "") & DateTime.Now.Day.ToString
        ' Only the "_" between date and time depends on mitTrennzeichen.
        If mitTrennzeichen Then datestr = datestr & "_"
        datestr = datestr & Format(DateTime.Now.TimeOfDay.Hours, "00").ToString & IIf(mitTrennzeichenImmer, ".", "") & Format(DateTime.Now.TimeOfDay.Minutes, "00").ToString & IIf(mitTrennzeichenImmer, ".", "") & Format(DateTime.Now.TimeOfDay.Seconds, "00").ToString
        If mitMillisekunden Then datestr = datestr & IIf(mitTrennzeichenImmer, ".", "") & Format(DateTime.Now.Millisecond, "000")
        Return datestr
    End Function

    Shared Function UmlauteErsetzenXML(ByVal str As String) As String
        Try
            'UMlaute ersetzen für XML
            str = Replace(str, "ä", "ae")
            str = Replace(str, "Ä", "Ae")
            str = Replace(str, "ö", "oe")
            str = Replace(str, "Ö", "Oe")
            str = Replace(str, "ü", "ue")
            str = Replace(str, "Ü", "Ue")
            str = Replace(str, "ß", "ss")

            ' & must be escaped before > and <, otherwise the "&" in "&gt;" and "&lt;" would be
            ' escaped again into "&amp;gt;".
            str = Replace(str, "&", "&amp;")
            str = Replace(str, ">", "&gt;")
            str = Replace(str, "<", "&lt;")
        Catch ex As Exception
        End Try

        ' A Nothing input comes back as an empty string.
        If str Is Nothing Then str = ""
        Return str
    End Function

End Class
