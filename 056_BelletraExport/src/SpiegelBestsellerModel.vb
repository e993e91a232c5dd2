' Turns one sales row into a Spiegel bestseller record and renders it as a semicolon-separated
' line. LoadFromRow must have returned True before getLine is used, because it sets the date,
' GTIN, quantity and amount that getLine prints.
Imports System.Data
Imports Quatero.Basis

Partial Public Class SpiegelBestsellerModel
    Inherits BaseVerkaufsdatenModel

    Public Overrides Property ArtVerkaufOutput As String

    Public Overrides ReadOnly Property VerkaufsDatum As String
        Get
            Return LiBraSDatum.ToString("dd.MM.yyyy")
        End Get
    End Property

    Public Overrides Function LoadFromRow(row As DataRow, Art As eVerkaufArt) As Boolean
        Try
            'Pflichtangaben abfragen
            GTIN = row("ISBN")

            ' Only codes of 8, 10, 12, 13 or 14 characters are accepted. Other lengths, a zero
            ' amount or any read or conversion error reject the row.
            Select Case GTIN.Length
                Case 8, 10, 12, 13, 14 'Ist sauberer EAN
                    LiBraSDatum = row("Datum")
                    Menge = row("Menge")
                    ArtVerkauf = Art
                    If ArtVerkauf = eVerkaufArt.bar Then
                        ArtVerkaufOutput = "B"
                    ElseIf ArtVerkauf = eVerkaufArt.Rechnung Then
                        ArtVerkaufOutput = "R"
                    End If

                    ' Einzelpreis holds the line total, e.g. VK 12.50 x Menge 2 = 25.00.
                    Einzelpreis = row("VK") * Menge

                    If Einzelpreis = 0 Then
                        'Kostenlose Exemplare nicht senden
                        Return False
                    End If
                    GTIN = row("ISBN")

                    Return True
                Case Else
                    Return False
            End Select
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function getLine() As String
        Return $"{VerkaufsDatum};{GTIN};{Menge};{Einzelpreis.ToString("0.00")}{vbNewLine}"
    End Function
End Class
