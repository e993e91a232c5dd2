Imports System.Text
Imports Quatero.Basis

''' <summary>
''' One LgBuch sale line: date, branch, GTIN, signed quantity, price in cents and sale type,
''' separated by pipes.
''' </summary>
Public Class LgBuchModel
    Inherits BaseVerkaufsdatenModel

    Public Overrides Property ArtVerkaufOutput As String
    Public Overrides ReadOnly Property VerkaufsDatum As String
        Get
            Return LiBraSDatum.ToString("yyyyMMdd")
        End Get
    End Property
    Public Property FilialNummer As String

    ''' <summary>
    ''' Returns False for rows that are not exported. These are rows with a GTIN length other than
    ''' 8, 10, 12, 13 or 14, rows with a price of zero, and any row that throws while being read,
    ''' for example on a DBNull field.
    ''' </summary>
    Public Overrides Function LoadFromRow(row As DataRow, Art As eVerkaufArt) As Boolean
        Try
            Me.GTIN = row("ISBN") 'GTIN prüfen
            Select Case Me.GTIN.Length
                Case 8, 10, 12, 13, 14
                Case Else 'Wenn GTIN nicht passt, dann für Export ungeeignet
                    Return False
            End Select

            Me.LiBraSDatum = row("Datum")
            Me.Menge = row("Menge")
            ArtVerkauf = Art
            'Setze ArtVerkaufOutput laut Export: (B)ar (R)echnung (G)utschein
            If ArtVerkauf = eVerkaufArt.bar Then
                ArtVerkaufOutput = "B"
            ElseIf ArtVerkauf = eVerkaufArt.Rechnung Then
                ArtVerkaufOutput = "R"
            End If
            Einzelpreis = row("VK")
            'Wenn Einzelpreis 0,00 bekommt LgBuch sowieso nichts. Verhindert auch Verkaufsaktionen
            If Einzelpreis = 0 Then
                Return False
            End If

            GTIN = row("ISBN")
            FilialNummer = Variables.GlobalVar.LgBuch_Filialnummer
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns an empty string for an entry that cannot be formatted, and Export then leaves it
    ''' out.
    ''' </summary>
    Public Overrides Function getLine() As String
        Dim sB As New StringBuilder
        Try
            sB.Append(VerkaufsDatum)
            sB.Append("|")
            ' Example: branch "42" becomes "000000042". A Nothing branch throws here and the entry
            ' is skipped.
            sB.Append(FilialNummer.PadLeft(9, "0"))
            sB.Append("|")
            ' GTINs of 14 characters are written unchanged. Shorter ones are right-aligned to 13
            ' with spaces; "12345678" gets five leading spaces.
            If Me.GTIN.Length > 13 Then
                sB.Append(Me.GTIN)
            Else
                sB.Append(Me.GTIN.PadLeft(13, " "))
            End If
            sB.Append("|")

            'Mengenangabe bei LgBuch ganz verwirrend. Erst gibt es ++000001 dann soll es heißen +0000001. Somit werden Mit + versehen aber 
            'mit einer Nullspalte zu viel befüllt.
            Try
                If Me.Menge < 0 Then
                    ' Examples: Menge 1 gives "+000001" and Menge -2 gives "-000002". CInt rounds
                    ' fractions half to even, and PadLeft never truncates longer values.
                    sB.Append("-" & Math.Abs(CInt(Me.Menge)).ToString.PadLeft(6, "0"))
                Else
                    sB.Append("+" & CInt(Me.Menge).ToString.PadLeft(6, "0"))
                End If
            Catch ex As Exception
                Logging.Alert(Logging.LibrasModul.KBL_Orderman, $"Verkaufsdaten LgBuch Export - Fehler wegen Menge - ISBN {Me.GTIN} - Menge {Me.Menge} - Eintrag wird übersprungen", ex)
                Return ""
            End Try

            sB.Append("|")
            Try
                ' Example: 12.99 gives 1299, written as "000001299". Values beyond Int32 overflow
                ' in CInt, and the entry is skipped.
                sB.Append((CInt(Me.Einzelpreis * 100)).ToString.PadLeft(9, "0"))
            Catch ex As Exception
                Logging.Alert(Logging.LibrasModul.KBL_Orderman, $"Verkaufsdaten LgBuch Export - Fehler wegen Einzelpreis - ISBN {Me.GTIN} - Menge {Me.Einzelpreis} - Eintrag wird übersprungen", ex)
                Return ""
            End Try
            sB.Append("|")

            'LgBuch hat noch ein weiters Feld eingefügt. Auch hier geben diese nur bar/Rechnung an und nichts weiteres.
            sB.Append(Me.ArtVerkaufOutput)

            ' With the next pipe, this leaves an empty field after the sale type and ends the line
            ' with a pipe.
            sB.Append("|")

            sB.Append("|")
            'Questionsign sollte lauf Doku immer befüllt sein, wir lassen es aber immer frei! Als Erklärung: # entspricht einer Spalte mit Freitext als Erklärung. Kann somit also nahezu frei sein.
            sB.AppendLine("")
        Catch ex As Exception
            Logging.Alert(Logging.LibrasModul.KBL_Orderman, $"Verkaufsdaten LgBuch Export - Unbekannter Fehler - ISBN {Me.GTIN} - Eintrag wird übersprungen", ex)
            Return ""
        End Try
        Return sB.ToString
    End Function
End Class
