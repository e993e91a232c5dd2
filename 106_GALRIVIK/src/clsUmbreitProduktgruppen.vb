''' <summary>
''' Maps a numeric product-group code, given as text, to a German category label by parsing it and
''' matching it against fixed single values and number ranges. Text that cannot be converted, codes
''' of zero or below, and codes in no range all give Nothing instead of a label.
''' </summary>
Public Class clsUmbreitProduktgruppen


    ''' <summary>
    ''' The conversion error is caught and ignored, so bad input ends with a Nothing result rather
    ''' than an exception.
    ''' </summary>
    Function getProduktgruppenBezeichnung(ByVal Produktgruppe As String) As String
        Try
            ' CInt rounds fractional text, so "1.6" becomes 2 and maps to Kalender, while empty or
            ' non-numeric text throws and skips to the end.
            If CInt(Produktgruppe) > 0 Then
                ' Cases are tested top to bottom and the first match wins, so a code listed in two
                ' cases gets the earlier label.
                Select Case CInt(Produktgruppe)
                    Case 1, 11 To 19, 140 To 169
                        Return "Allgemeines Programm"     'ok   '1,11-19,140-169,
                    Case -28
                        Return "Allgemeines Programm (englisch)"
                    Case 2, 21 To 29, 200 To 220
                        Return "Kalender"    'ok
                    Case 230 To 249
                        Return "Kalender"        'ok
                    ' Single values and ranges mix in one case, so 45 matches 41 To 49 and returns
                    ' Fachbuch.
                    Case 3, 31 To 39, 4, 41 To 49, 400 To 450
                        Return "Fachbuch"     'ok    '3,31-39 und 4,41-49
                    Case 333 To 399
                        Return "Fachbuch (englisch)"     'ok
                    Case 5, 51 To 59, 500 To 550
                        Return "Taschenbuch"     'ok
                    Case 6, 60 To 65, 67, 68, 600 To 630
                        Return "Schulbuch"   'ok
                    Case 609, 631 To 650
                        Return "Schulbuch-Software"
                    Case 66
                        Return "Schulbuch"
                    Case 75 To 79, 750 To 764
                        Return "DVD-Video"   'ok
                    Case 8, 9, 90 To 99
                        Return "Software"    'ok       '8,9,90-99
                    Case 81 To 84, 841 To 880
                        Return "Tonträger"   'ok
                    Case 85 To 89, 800 To 820
                        Return "Nonbook"     'ok
                    Case 7
                        Return "Video"       'ok
                    Case 71 To 74, 710 To 749
                        Return "BluRay"      'ok
                    Case 100
                        Return "kostenlos"        'ok
                    Case 222
                        Return "rabattlos"        'ok
                    Case 890 To 899
                        Return "eBookCards"       'ok
                    Case 170 To 199, 250 To 265   'ok
                        Return "eBooks"           'ok
                    Case 821 To 840
                        Return "Spiele"
                    Case 970 To 999
                        Return "Musik-CD"
                    Case 950 To 969
                        Return "Hörbuch"
                    Case 765 To 779
                        Return "E-Book (Zubehör)"
                    ' Codes in gaps such as 10, 70 or 101 To 139 match no case and fall through to
                    ' a Nothing result.
                    Case 266 To 280
                        Return "Hörbuch-Download"
                End Select
            End If
        Catch ex As Exception

        End Try

    End Function

End Class
