Imports System.Globalization

''' <summary>
''' Helferklasse für Double-Funktionen
''' </summary>
Public Class UtilDouble

    ''' <summary>
    ''' Wandelt sicher in Double; Nothing, DBNull und Text ohne Zahl ergeben 0. Text wird in
    ''' der aktuellen Kultur gelesen, unter de-DE ergibt "1,5" also 1.5.
    ''' </summary>
    Public Shared Function NZ(ByVal value As Object) As Double
        Return NZ(value, 0)
    End Function

    Public Shared Function NZ(ByVal value As Object, ByVal DefaultValue As Object) As Double
        Try
            If value Is Nothing OrElse IsDBNull(value) OrElse Not IsNumeric(value) Then Return CDbl(DefaultValue)
            Return CDbl(value)
        Catch ex As Exception
            Return CDbl(DefaultValue)
        End Try
    End Function

    Public Shared Function Convert(ByVal value As Object) As Double
        Return NZ(value)
    End Function

    Public Shared Function Convert(ByVal value As Object, ByVal DefaultValue As Double) As Double
        Return NZ(value, DefaultValue)
    End Function

    ''' <summary>True für Nothing, DBNull, Text ohne Zahl und 0</summary>
    Public Shared Function NumLeer(ByVal value As Object) As Boolean
        Return NZ(value) = 0
    End Function

    ''' <summary>True, wenn der Wert eine Zahl ist (Text in der aktuellen Kultur)</summary>
    Public Shared Function IsDouble(ByVal value As Object) As Boolean
        Return value IsNot Nothing AndAlso Not IsDBNull(value) AndAlso IsNumeric(value)
    End Function

    ''' <summary>
    ''' Rundet auf N Nachkommastellen, Hälften weg von der Null: 2.345 ergibt bei N = 2 2.35.
    ''' N &lt;= 0 rundet auf Zehner, Hunderter...: 1234 ergibt bei N = -1 1230. Die Rechnung läuft
    ''' über den Text der Zahl (15 Nachkommastellen), so dass Gleitkommareste wie bei 1.005
    ''' nicht abrunden.
    ''' </summary>
    Public Shared Function SetNachkomma(ByVal d As Double, ByVal N As Integer) As Double
        If N > 0 Then
            Dim dn As Double = d + Math.Sign(d) * 5 * 10.0 ^ (-(N + 1))
            Dim s As String = dn.ToString("0.0##############", CultureInfo.InvariantCulture)
            Return Double.Parse(Left(s, s.IndexOf(".") + 1 + N), CultureInfo.InvariantCulture)
        End If
        Dim fs As Double = 10.0 ^ N
        If d < 0 Then Return Math.Round(Fix(d * fs - 0.5) / fs)
        Return Math.Round(Int(d * fs + 0.5) / fs)
    End Function

    ''' <summary>Nachkommaanteil mit Vorzeichen: 12.5 ergibt 0.5, -1.25 ergibt -0.25.</summary>
    Public Shared Function GetNachkomma(ByVal value As Object) As Double
        Dim w As Decimal = CDec(NZ(value))
        Return CDbl(w - Decimal.Truncate(w))
    End Function

    ''' <summary>
    ''' Division ohne Fehler: bei Nenner 0 kommt WertBeiNennerNull zurück, bei einem Ergebnis,
    ''' das keine Zahl ist, WertBeiFehler.
    ''' </summary>
    Public Shared Function SaveDiv(ByVal Zaehler As Double, ByVal Nenner As Double, ByVal WertBeiNennerNull As Double, ByVal WertBeiFehler As Double) As Double
        If Nenner = 0 Then Return WertBeiNennerNull
        Dim ergebnis As Double = Zaehler / Nenner
        If Double.IsNaN(ergebnis) OrElse Double.IsInfinity(ergebnis) Then Return WertBeiFehler
        Return ergebnis
    End Function

    ''' <summary>
    ''' Rundet nach einer Stufe der Rundungstabelle (Spalte RundungAuf, siehe clsRundung.Runde):
    ''' 1 = Cent, 2 = 0,1, 3 = 1, 4 = 10, 5 = 100, 6 = 1000. Andere Stufen lassen den Wert.
    ''' </summary>
    Public Shared Function RundeLautTabelle(ByVal Wert As Double, ByVal RundungID As Integer) As Double
        If RundungID < 1 OrElse RundungID > 6 Then Return Wert
        Dim faktor As Double = 10.0 ^ (RundungID - 1)
        Return SetNachkomma(SetNachkomma(Wert / faktor, 2) * faktor, 2)
    End Function
End Class
