' Writes lines_vat.csv, shown as step 9 of 23. Each line carries a position's gross, net and tax
' amount for one tax key. Export creates the file and puts the header first in a StringBuilder. It
' then writes the buffer out after every 10000 rows and once more at the end.
Imports System.Collections.Generic
Imports System.Text
Imports Belletra.Kasse.Daten
Imports Quatero.Basis

Namespace Dsfinvk.Models
Public Class Bonpos_USt
    Inherits DsFinVK_ExportBase

    Public Overrides Property Dateiname As String = "lines_vat.csv"
    Public Sub Export(lst As List(Of Bonpos_USt))
        Dim Fortschritt As New FortschrittAnzeige(Dateiname & " wird geschrieben (Schritt 9 von 23)", False)
        Dim sb As New StringBuilder

        Fortschritt.Show()
        Fortschritt.setAktText(Dateiname & " wird geschrieben (Schritt 9 von 23)")
        CreateExportFile()

        sb.Append("Z_KASSE_ID;Z_ERSTELLUNG;Z_NR;BON_ID;POS_ZEILE;UST_SCHLUESSEL;POS_BRUTTO;POS_NETTO;POS_UST" & vbNewLine)

        If lst Is Nothing = False AndAlso lst.Count > 0 Then
            Fortschritt.MaxValue = lst.Count
            For Each obj In lst
                sb.Append(obj.GetLine)
                Fortschritt.CurrentValue += 1
                ' Writing at each 10000th row keeps the buffer bounded. The remaining rows, or
                ' just the header for an empty list, go out in the write after the loop.
                If Fortschritt.CurrentValue Mod 10000 = 0 Then
                    WriteExportData(sb.ToString)
                    sb.Clear()
                End If
            Next
        End If

        WriteExportData(sb.ToString)

        Fortschritt.Close()
    End Sub

    ''' <summary>
    ''' Column order must match the header in Export. The last amount has no trailing separator, and
    ''' every line ends with vbNewLine.
    ''' </summary>
    Public Overrides Function GetLine() As String
        Dim sb As New StringBuilder
        sb.Append(Z_Kasse_Id & ";")
        sb.Append(Z_Erstellung & ";")
        sb.Append(Z_Nr & ";")
        sb.Append(BON_Id & ";")
        sb.Append(Pos_Zeile & ";")
        sb.Append(Ust_Schluessel & ";")
        ' The amounts use the pattern 0.#####, which allows up to five decimal places.
        sb.Append(FormatCsvNumber(Pos_Brutto, "0.#####") & ";")
        sb.Append(FormatCsvNumber(Pos_Netto, "0.#####") & ";")
        sb.Append(FormatCsvNumber(Pos_Ust, "0.#####"))
        sb.Append(vbNewLine)
        Return sb.ToString
    End Function

    Public Property Ust_Schluessel As Integer
    Public Property Pos_Brutto As Double
    Public Property Pos_Netto As Double
    Public Property Pos_Ust As Double
    Public Property Z_Kasse_Id As String
    Public Property Z_Erstellung As String
    Public Property Z_Nr As Integer
    Public Property BON_Id As String
    Public Property Pos_Zeile As String
End Class
End Namespace
