' Writes the agency file pa.csv. export puts a fixed header first, appends one GetLine result per
' entry and writes the text as a new export file. Stamm_Abschluss calls it with Nothing, so in
' that path the file holds only the header.
Imports Quatero.Basis

Namespace Dsfinvk.Models
    Public Class Stamm_Agentur
        Inherits DsFinVK_ExportBase
        Public Overrides Property Dateiname As String = "pa.csv"

        ''' <summary>
        ''' A null or empty list skips the loop, leaving the header as the whole content; otherwise
        ''' lines are joined by string concatenation in list order.
        ''' </summary>
        Public Sub export(lst As List(Of Stamm_Agentur))
            Dim Zeile As String = "Z_KASSE_ID;Z_ERSTELLUNG;Z_NR;AGENTUR_ID;AGENTUR_NAME;AGENTUR_STRASSE;AGENTUR_PLZ;AGENTUR_ORT;AGENTUR_LAND;" & _
                "AGENTUR_STNR;AGENTUR_USTID" & vbNewLine

            Dim fm As New FortschrittAnzeige(Dateiname & " wird geschrieben (Schritt 17 von 23)", False)
            fm.Show()
            fm.setAktText(Dateiname & " wird geschrieben (Schritt 17 von 23)")
            If lst IsNot Nothing AndAlso lst.Count > 0 Then
                fm.MaxValue = lst.Count
                For Each Eintrag As Stamm_Agentur In lst
                    Zeile &= Eintrag.GetLine
                    fm.CurrentValue += 1
                    fm.CurrentValue += 1
                Next
            End If
            ' The file is created after the text is complete, then filled in a single write.
            CreateExportFile()
            WriteExportData(Zeile)
            fm.Close()
        End Sub

        ''' <summary>
        ''' Fields follow the header order. The key fields and AGENTUR_ID are written raw, while the
        ''' address and tax fields pass through FormatCsvText. The last field has no trailing
        ''' separator before the line break.
        ''' </summary>
        Public Overrides Function GetLine() As String

            Dim sb As New Text.StringBuilder
            sb.Append(Z_KASSE_ID & ";")
            sb.Append(Z_Erstellung & ";")
            sb.Append(Z_Nr & ";")
            sb.Append(AGENTUR_ID & ";")
            sb.Append(FormatCsvText(AGENTUR_NAME, Integer.MaxValue) & ";")
            sb.Append(FormatCsvText(AGENTUR_STRASSE, Integer.MaxValue) & ";")
            sb.Append(FormatCsvText(AGENTUR_PLZ, Integer.MaxValue) & ";")
            sb.Append(FormatCsvText(AGENTUR_Ort, Integer.MaxValue) & ";")
            sb.Append(FormatCsvText(AGENTUR_Land, Integer.MaxValue) & ";")
            sb.Append(FormatCsvText(AGENTUR_STNR, Integer.MaxValue) & ";")
            sb.Append(FormatCsvText(AGENTUR_USTID, Integer.MaxValue))
            sb.Append(vbNewLine)

            Return sb.ToString()
        End Function

        Public Property Z_KASSE_ID As String
        Public Property Z_Erstellung As String
        Public Property Z_Nr As String

        Public Property AGENTUR_ID As Integer
        Public Property AGENTUR_NAME As String
        Public Property AGENTUR_STRASSE As String
        Public Property AGENTUR_PLZ As String
        Public Property AGENTUR_Ort As String
        Public Property AGENTUR_Land As String
        Public Property AGENTUR_STNR As String
        Public Property AGENTUR_USTID As String
    End Class
End Namespace
