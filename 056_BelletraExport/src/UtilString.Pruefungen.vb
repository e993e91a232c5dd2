Imports System.Text.RegularExpressions

Partial Public Class UtilString

    ''' <summary>Result of a format check: ok, or the reason it failed.</summary>
    Public Class PruefErgebnis
        Public Property ok As Boolean
        Public Property Message As String = ""
        Public Sub New(nOk As Boolean, Optional nMessage As String = "")
            ok = nOk
            Message = nMessage
        End Sub
    End Class

    ''' <summary>Every one of ReplaceString in BaseString becomes newString.</summary>
    Public Shared Function ReplaceMisc(ByVal BaseString As String, ByVal ReplaceString() As String, ByVal newString As String) As String
        For Each s In ReplaceString
            BaseString = BaseString.Replace(s, newString)
        Next
        Return BaseString
    End Function

    ''' <summary>
    ''' A Leitweg-ID of the German e-invoice: coarse address (2 to 12 digits), optional fine address
    ''' (up to 30 letters or digits), two check digits; the whole ID without hyphens, letters as
    ''' numbers (A=10 ... Z=35), must give 1 modulo 97 (ISO 7064 MOD 97-10).
    ''' </summary>
    Public Shared Function CheckLeitWegID(ByVal LeitwegID As String, ByVal MeldungAnzeigen As Boolean) As PruefErgebnis
        Dim Ergebnis As PruefErgebnis
        Dim m As Match = Regex.Match(UtilString.NZ(LeitwegID).Trim.ToUpperInvariant, "^(\d{2,12})(-[0-9A-Z]{1,30})?-(\d{2})$")
        If Not m.Success Then
            Ergebnis = New PruefErgebnis(False, "Aufbau: Grobadressierung (2-12 Ziffern), optional -Feinadressierung, -Prüfziffer (2 Ziffern).")
        Else
            Dim Rest As Integer = 0
            For Each c In m.Value.Replace("-", "")
                For Each Ziffer In If(Char.IsDigit(c), CStr(c), CStr(AscW(c) - 55))
                    Rest = (Rest * 10 + (AscW(Ziffer) - 48)) Mod 97
                Next
            Next
            Ergebnis = If(Rest = 1, New PruefErgebnis(True), New PruefErgebnis(False, "Die Prüfziffer stimmt nicht."))
        End If
        If MeldungAnzeigen AndAlso Not Ergebnis.ok Then MsgBox(Ergebnis.Message, MsgBoxStyle.Exclamation, "Leitweg-ID")
        Return Ergebnis
    End Function

    ''' <summary>The electronic address of an e-invoice recipient: an e-mail address or a Leitweg-ID.</summary>
    Public Shared Function CheckEndpointID(ByVal EndpointID As String, ByVal MeldungAnzeigen As Boolean) As PruefErgebnis
        Dim Wert As String = UtilString.NZ(EndpointID).Trim
        Dim Ergebnis As PruefErgebnis
        If Regex.IsMatch(Wert, "^[^@\s]+@[^@\s]+\.[^@\s]+$") Then
            Ergebnis = New PruefErgebnis(True)
        ElseIf CheckLeitWegID(Wert, False).ok Then
            Ergebnis = New PruefErgebnis(True)
        Else
            Ergebnis = New PruefErgebnis(False, "Erwartet wird eine E-Mail-Adresse oder eine Leitweg-ID.")
        End If
        If MeldungAnzeigen AndAlso Not Ergebnis.ok Then MsgBox(Ergebnis.Message, MsgBoxStyle.Exclamation, "Endpoint-ID")
        Return Ergebnis
    End Function

End Class
