' Exports the payment totals of each closing, per payment type and name, to payment.csv. Export
' builds the header and every line in memory, then creates the file and writes everything in one
' append.
Namespace Dsfinvk.Models
    Public Class Z_Zahlart
        Inherits DsFinVK_ExportBase

        Public Overrides Property Dateiname As String = "payment.csv"

        ''' <summary>
        ''' An empty or Nothing list gives a file containing only the header.
        ''' </summary>
        Public Sub Export(lst As List(Of Z_Zahlart))
            Dim Header = "Z_KASSE_ID;Z_ERSTELLUNG;Z_NR;ZAHLART_TYP;ZAHLART_NAME;Z_ZAHLART_BETRAG" & vbCrLf
            Dim Content = Header

            Dim barSteuer As New Basis.FortschrittAnzeige(Dateiname & " wird geschrieben (Schritt 21 von 23)", False)
            barSteuer.Show()
            barSteuer.setAktText(Dateiname & " wird geschrieben (Schritt 21 von 23)")

            If lst IsNot Nothing AndAlso lst.Count > 0 Then
                barSteuer.MaxValue = lst.Count

                For Each obj In lst
                    Content &= obj.GetLine
                    barSteuer.CurrentValue += 1
                Next
            End If

            CreateExportFile()
            WriteExportData(Content)
            barSteuer.Close()
        End Sub

        Public Overrides Function GetLine() As String
            Dim result As New Text.StringBuilder
            result.Append(Z_KASSE_ID & ";")
            result.Append(Z_Erstellung & ";")
            result.Append(Z_Nr & ";")
            ' The type is limited to 25 characters and the name to 60. Both are quoted when they
            ' contain a semicolon or a quote, and the limits apply before quoting.
            result.Append(FormatCsvText(ZAHLART_TYP, 25) & ";")
            result.Append(FormatCsvText(ZAHLART_NAME, 60) & ";")
            ' The amount is rounded to two decimals with no trailing zeros, so 7.1 gives "7,1" and
            ' 3 gives "3".
            result.Append(FormatCsvNumber(Math.Round(Z_ZAHLART_BETRAG, 2), "0.##"))
            result.Append(vbCrLf)
            Return result.ToString
        End Function

        Public Property Z_KASSE_ID As String
        Public Property Z_Erstellung As String
        Public Property Z_Nr As String

        Public Property ZAHLART_TYP As String
        Public Property ZAHLART_NAME As String
        Public Property Z_ZAHLART_BETRAG As Double
    End Class
End Namespace
