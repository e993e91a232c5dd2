' Writes references.csv, shown as step 12 of 23. Each object supplies one semicolon-separated line
' through GetLine, and Export joins these lines below a fixed header. Unlike the block-writing
' exporters, the whole content is first built in one string. Only then is the file created and
' written in a single call.
Imports System.Collections.Generic
Imports System.Text
Imports Belletra.Kasse.Daten
Imports Quatero.Basis

Namespace Dsfinvk.Models
Public Class Bonpos_Referenzen
    Inherits DsFinVK_ExportBase
    Public Overrides Property Dateiname As String = "references.csv"

    Public Sub Export(lst As List(Of Bonpos_Referenzen))
        Dim File As String = "Z_KASSE_ID;Z_ERSTELLUNG;Z_NR;BON_ID;POS_ZEILE;REF_TYP;REF_NAME;REF_DATUM;REF_Z_KASSE_ID;REF_Z_NR;REF_BON_ID" & vbNewLine

        Dim Fortschritt As New FortschrittAnzeige(Dateiname & " wird geschrieben (Schritt 12 von 23)", False)

        Fortschritt.Show()
        Fortschritt.setAktText(Dateiname & " wird geschrieben (Schritt 12 von 23)")
        ' A null or empty list still produces a file that contains just the header line.
        If lst Is Nothing = False AndAlso lst.Count > 0 Then
            Fortschritt.MaxValue = lst.Count

            For Each objData In lst
                File &= objData.GetLine
                Fortschritt.CurrentValue += 1
            Next
        End If
        CreateExportFile()
        WriteExportData(File)
        Fortschritt.Close()
    End Sub

    Public Overrides Function GetLine() As String
        Dim sb As New StringBuilder
        sb.Append(Z_Kasse_Id & ";")
        sb.Append(Z_Erstellung & ";")
        sb.Append(Z_Nr & ";")
        sb.Append(BON_Id & ";")
        sb.Append(Pos_Zeile & ";")
        sb.Append(REF_TYP & ";")
        ' REF_NAME is the only field here passed a finite limit (40). REF_BON_ID is passed
        ' Integer.MaxValue, and the other columns are appended without formatting.
        sb.Append(FormatCsvText(REF_NAME, 40) & ";")
        sb.Append(REF_DATUM & ";")
        sb.Append(REF_Z_KASSE_ID & ";")
        sb.Append(REF_Z_NR & ";")
        sb.Append(FormatCsvText(REF_BON_ID, Integer.MaxValue))
        sb.Append(vbNewLine)
        Return sb.ToString
    End Function

    Public Property Z_Kasse_Id As String
    Public Property Z_Erstellung As String
    Public Property Z_Nr As Integer
    Public Property BON_Id As String
    Public Property Pos_Zeile As String
    Public Property REF_TYP As String
    Public Property REF_NAME As String
    Public Property REF_DATUM As String
    Public Property REF_Z_KASSE_ID As String
    ''' <summary>
    ''' Declared Long, whereas the row's own Z_Nr is an Integer.
    ''' </summary>
    Public Property REF_Z_NR As Long
    Public Property REF_BON_ID As String
End Class
End Namespace
