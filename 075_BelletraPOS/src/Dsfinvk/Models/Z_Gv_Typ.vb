' Exports the revenue totals of each closing, split by business case type and VAT key, to
' businesscases.csv. Export builds the whole content in memory first, then creates the file and
' writes it in one append. The amounts are rounded to five decimals and written with a comma
' separator.
Namespace Dsfinvk.Models
    Public Class Z_Gv_Typ
        Inherits DsFinVK_ExportBase

        Public Overrides Property Dateiname As String = "businesscases.csv"

        ''' <summary>
        ''' An empty or Nothing list still produces a file that holds only the header.
        ''' </summary>
        Public Sub Export(lst As List(Of Z_Gv_Typ))
            Dim Header = "Z_KASSE_ID;Z_ERSTELLUNG;Z_NR;GV_TYP;GV_NAME;AGENTUR_ID;UST_SCHLUESSEL;Z_UMS_BRUTTO;Z_UMS_NETTO;Z_UST" & vbCrLf
            Dim Content = Header

            Dim barSteuer As New Basis.FortschrittAnzeige(Dateiname & " wird geschrieben (Schritt 20 von 23)", False)
            barSteuer.Show()
            barSteuer.setAktText(Dateiname & " wird geschrieben (Schritt 20 von 23)")

            If lst IsNot Nothing AndAlso lst.Count > 0 Then
                barSteuer.MaxValue = lst.Count

                For Each obj In lst
                    Content &= obj.GetLine
                    barSteuer.CurrentValue += 1
                Next
            End If

            ' The file is created only after all lines are built, so an exception in GetLine
            ' leaves any earlier file untouched.
            CreateExportFile()
            WriteExportData(Content)
            barSteuer.Close()
        End Sub

        Public Overrides Function GetLine() As String
            Dim result As New Text.StringBuilder
            result.Append(Z_KASSE_ID & ";")
            result.Append(Z_Erstellung & ";")
            result.Append(Z_Nr & ";")
            result.Append(GV_TYP & ";")
            ' The name is quoted when needed and has no length limit.
            result.Append(FormatCsvText(GV_NAME, Int32.MaxValue) & ";")
            result.Append(AGENTUR_ID & ";")
            result.Append(UST_SCHLUESSEL & ";")
            ' 12.345678 rounds to 12.34568 and is written as "12,34568".
            result.Append(FormatCsvNumber(Math.Round(Z_UMS_BRUTTO, 5)) & ";")
            result.Append(FormatCsvNumber(Math.Round(Z_UMS_NETTO, 5)) & ";")
            result.Append(FormatCsvNumber(Math.Round(Z_UST, 5)))
            result.Append(vbCrLf)
            Return result.ToString
        End Function

        Public Property Z_KASSE_ID As String
        Public Property Z_Erstellung As String
        Public Property Z_Nr As String
        Public Property UST_SCHLUESSEL As Integer
        Public Property GV_TYP As String
        Public Property GV_NAME As String
        Public Property AGENTUR_ID As Integer

        Public Property Z_UMS_BRUTTO As Double
        Public Property Z_UMS_NETTO As Double
        Public Property Z_UST As Double
    End Class
End Namespace
