''' <summary>
''' Carries one row of data with no logic: two Boolean flags, a number, group and name and address
''' strings, and eighteen Integer counters, sixteen of them paired as In and Out, plus a final
''' Boolean flag. Every property starts at its type default (False, 0 or Nothing) until it is set.
''' </summary>
Public Class DSGVOObj
    Public Property Loeschen As Boolean
    Public Property Bereinigen As Boolean
    Public Property Nummer As Integer
    Public Property Gruppe As String
    Public Property Name1 As String
    Public Property Name2 As String
    Public Property Strasse As String
    Public Property Ort As String
    Public Property anzRegieIn As Integer
    Public Property anzRegieOut As Integer
    Public Property anzKasseIn As Integer
    Public Property anzKasseOut As Integer
    Public Property anzBestellungenIn As Integer
    Public Property anzBestellungenOut As Integer
    Public Property anzProjektIn As Integer
    Public Property anzProjektOut As Integer
    Public Property anzDebIn As Integer
    Public Property anzDebOut As Integer
    Public Property anzKredIn As Integer
    Public Property AnzKredOut As Integer
    Public Property anzKost As Integer
    Public Property anzAaIn As Integer
    Public Property anzAaOut As Integer
    Public Property anzTermIn As Integer
    Public Property anzTermOut As Integer
    Public Property anzPreis As Integer
    Public Property vorKund As Boolean
End Class
