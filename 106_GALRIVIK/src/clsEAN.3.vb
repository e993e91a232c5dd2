' Classifies an identifier by its hyphen-free length and leading digits, returning a code for
' ISBN, ISBN in EAN-13, EAN, ISSN or EAN with ISSN, else 0. Prefix tests run before the validators
' ISBN_Ok, EAN_Ok and ISSN_Ok, so a matching prefix decides the code without validation.
Imports Quatero.Basis

Partial Public Class clsEAN
     Inherits EZString

     Private Const Serien_Nummer As Integer = 10
     Private Const ISSN_Nummer As Integer = 11
     Private Const EAN_mit_ISSN_Nummer As Integer = 12
     Private Const Warengruppe As Integer = 13

     ''' <summary>
     ''' Compares as strings with inclusive bounds: ("100","9","200") is False because "9" sorts
     ''' after "200".
     ''' </summary>
     Private Function StringBetween(ByVal Von As String, ByVal VergleichString As String, ByVal Bis As String) As Boolean
        StringBetween = (Von <= VergleichString And VergleichString <= Bis)
     End Function

     Public Function WhichKey(ByRef NR As Object, Optional ByVal Liefer0BeiUnbekannt As Boolean = False) As Integer
        ' Ermittlung anhand der Zeichenfolge, welche Nummer übergeben wurde
        Dim i As String
        Dim a As String

        WhichKey = 0
        If nz(NR, "") <> "" Then
           i = CStr(NR)
           a = CStr(NR)
           ' Einheitliches Entfernen des Mittelstriches
           i = Replace(i, "-", "")

           If Len(i) = Serien_Nummer Then
              ' Serien Nr
              If ISBN_Ok(i) Then WhichKey = 1  ' ISBN
           ElseIf Len(i) = 8 Or Len(i) = Warengruppe Then
              ' ISSN-Nummer
              If Mid(i, 1, 3) = "978" And Len(i) = 13 Then
                 WhichKey = 4   ' ISBN in EAN 13
              ElseIf Mid(i, 1, 3) = "979" And Len(i) = 13 Then
                 WhichKey = 4   ' ISBN in EAN 13
              ElseIf Mid(i, 1, 3) = "419" And Len(i) = 13 Then
                 WhichKey = EAN_mit_ISSN_Nummer   ' 41923-50
              ElseIf Mid(i, 1, 3) = "977" And Len(i) = Warengruppe Then
                 WhichKey = EAN_mit_ISSN_Nummer
              ElseIf EAN_Ok(i) Then
                 ' EAN
                 WhichKey = 2
              ElseIf Len(i) = 8 Then
                 ' ISSN-Nummer
                 If ISSN_Ok(i) Then WhichKey = ISSN_Nummer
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


  End Class
