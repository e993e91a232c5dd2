' Exports the cash amount per currency of each closing to cash_per_currency.csv. Export collects
' the header and all lines in memory, then creates the file and writes the content in one append.
Namespace Dsfinvk.Models
    Public Class Z_Wahrungen
        Inherits DsFinVK_ExportBase

        Public Overrides Property Dateiname As String = "cash_per_currency.csv"

        ''' <summary>
        ''' An empty or Nothing list yields a header-only file. The file is created after the
        ''' content is complete.
        ''' </summary>
        Public Sub Export(lst As List(Of Z_Wahrungen))
            Dim Header = "Z_KASSE_ID;Z_ERSTELLUNG;Z_NR;ZAHLART_WAEH;ZAHLART_BETRAG_WAEH" & vbCrLf
            Dim Content = Header

            Dim barSteuer As New Basis.FortschrittAnzeige(Dateiname & " wird geschrieben (Schritt 22 von 23)", False)
            barSteuer.Show()
            barSteuer.setAktText(Dateiname & " wird geschrieben (Schritt 22 von 23)")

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
            ' The currency code is cut to 25 characters and written without quoting.
            result.Append(Left(ZAHLART_WAEH, 25) & ";")
            ' Rounded to two decimals without trailing zeros, so 5.5 gives "5,5" and 19.999 gives
            ' "20".
            result.Append(FormatCsvNumber(Math.Round(ZAHLART_BETRAG_WAEH, 2), "0.##"))
            result.Append(vbCrLf)
            Return result.ToString
        End Function

        Public Property Z_KASSE_ID As String
        Public Property Z_Erstellung As String
        Public Property Z_Nr As String
        Public Property ZAHLART_WAEH As String
        Public Property ZAHLART_BETRAG_WAEH As Double
    End Class
End Namespace
