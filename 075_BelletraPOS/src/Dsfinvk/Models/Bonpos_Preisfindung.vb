' Writes the itemamounts.csv part of the DSFinV-K export, shown to the user as step 10 of 23.
' Export takes a list of these row objects and writes a fixed header followed by one line per
' object, each built by GetLine. The file is created before anything is written. Rows are then
' written out in blocks of 10000 rather than after the whole list has been formatted.
Imports System.Collections.Generic
Imports System.Text
Imports Belletra.Kasse.Daten
Imports Quatero.Basis

Namespace Dsfinvk.Models
Public Class Bonpos_Preisfindung
    Inherits DsFinVK_ExportBase

    Public Overrides Property Dateiname As String = "itemamounts.csv"
    ''' <summary>
    ''' For a null or empty list only the header is written, because the final write after the loop
    ''' always runs.
    ''' </summary>
    Public Sub Export(lst As List(Of Bonpos_Preisfindung))
        Dim Fortschritt As New FortschrittAnzeige(Dateiname & " wird geschrieben (Schritt 10 von 23)", False)
        Dim sb As New StringBuilder

        Fortschritt.Show()
        Fortschritt.setAktText(Dateiname & " wird geschrieben (Schritt 10 von 23)")
        CreateExportFile()

        sb.Append("Z_KASSE_ID;Z_ERSTELLUNG;Z_NR;BON_ID;POS_ZEILE;TYP;UST_SCHLUESSEL;PF_BRUTTO;PF_NETTO;PF_UST" & vbNewLine)

        If lst Is Nothing = False AndAlso lst.Count > 0 Then
            Fortschritt.MaxValue = lst.Count
            For Each obj In lst
                sb.Append(obj.GetLine)
                Fortschritt.CurrentValue += 1
                ' The progress counter also decides when a block is written. With 25000 rows the
                ' buffer is written and cleared at 10000 and 20000, and the remaining 5000 go out
                ' in the final write.
                If Fortschritt.CurrentValue Mod 10000 = 0 Then
                    WriteExportData(sb.ToString)
                    sb.Clear()
                    GC.Collect()
                End If
            Next
        End If

        WriteExportData(sb.ToString)

        Fortschritt.Close()
    End Sub

    ''' <summary>
    ''' Columns follow the header order in Export, separated by semicolons. The last amount has no
    ''' trailing separator, and each line ends with vbNewLine.
    ''' </summary>
    Public Overrides Function GetLine() As String
        Dim sb As New StringBuilder
        sb.Append(Z_Kasse_Id & ";")
        sb.Append(Z_Erstellung & ";")
        sb.Append(Z_Nr & ";")
        sb.Append(BON_Id & ";")
        sb.Append(Pos_Zeile & ";")
        sb.Append(Typ & ";")
        sb.Append(Ust_Schluessel & ";")
        ' All three amounts are given the pattern 0.#####, which allows up to five decimal places.
        sb.Append(FormatCsvNumber(PF_Brutto, "0.#####") & ";")
        sb.Append(FormatCsvNumber(PF_Netto, "0.#####") & ";")
        sb.Append(FormatCsvNumber(PF_Ust, "0.#####"))
        sb.Append(vbNewLine)
        Return sb.ToString
    End Function

    Public Property Typ As String
    Public Property Ust_Schluessel As Integer
    Public Property PF_Brutto As Double
    Public Property PF_Netto As Double
    Public Property PF_Ust As Double
    Public Property Z_Kasse_Id As String
    Public Property Z_Erstellung As String
    Public Property Z_Nr As Integer
    Public Property BON_Id As String
    Public Property Pos_Zeile As String
End Class
End Namespace
