' Writes subitems.csv, shown as step 11 of 23. Each line holds an article number, GTIN, name,
' group, quantity, factor, unit, tax key and three base prices. These follow the same Z_KASSE_ID,
' Z_ERSTELLUNG, Z_NR, BON_ID and POS_ZEILE key columns as the other position files. Export
' concatenates the header and all lines into one string, then creates the file and writes it in a
' single call. As a result, nothing is written until the whole list has been formatted.
Imports System.Collections.Generic
Imports System.Text
Imports Belletra.Kasse.Daten
Imports Quatero.Basis

Namespace Dsfinvk.Models
Public Class Bonpos_Zusatzinfo
    Inherits DsFinVK_ExportBase
    Public Overrides Property Dateiname As String = "subitems.csv"

    Public Sub Export(lst As List(Of Bonpos_Zusatzinfo))
        Dim File As String = "Z_KASSE_ID;Z_ERSTELLUNG;Z_NR;BON_ID;POS_ZEILE;ZI_ART_NR;ZI_GTIN;ZI_NAME;ZI_WARENGR_ID;ZI_WARENGR;ZI_MENGE;ZI_FAKTOR;ZI_EINHEIT;ZI_UST_SCHLUESSEL;ZI_BASISPREIS_BRUTTO;ZI_BASISPREIS_NETTO;ZI_BASISPREIS_UST" & vbNewLine
        Dim Fortschritt As New FortschrittAnzeige(Dateiname & " wird geschrieben (Schritt 11 von 23)", False)

        Fortschritt.Show()
        Fortschritt.setAktText(Dateiname & " wird geschrieben  (Schritt 11 von 23)")

        ' For a null or empty list the file holds only the header.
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

    ''' <summary>
    ''' Builds seventeen columns in header order. All six text fields go through FormatCsvText, and
    ''' ZI_Name is the only one passed a finite limit (60).
    ''' </summary>
    Public Overrides Function GetLine() As String
        Dim sb As New StringBuilder
        sb.Append(Z_Kasse_Id & ";")
        sb.Append(Z_Erstellung & ";")
        sb.Append(Z_Nr & ";")
        sb.Append(BON_Id & ";")
        sb.Append(Pos_Zeile & ";")
        sb.Append(FormatCsvText(ZI_Art_Nr, Integer.MaxValue) & ";")
        sb.Append(FormatCsvText(ZI_GTIN, Integer.MaxValue) & ";")
        sb.Append(FormatCsvText(ZI_Name, 60) & ";")
        sb.Append(FormatCsvText(ZI_Warengr_Id, Integer.MaxValue) & ";")
        sb.Append(FormatCsvText(ZI_Warengr, Integer.MaxValue) & ";")
        ' Quantity and factor get the pattern 0.###, allowing up to three decimals. The three base
        ' prices below use 0.#####, allowing up to five.
        sb.Append(FormatCsvNumber(ZI_Menge, "0.###") & ";")
        sb.Append(FormatCsvNumber(ZI_Faktor, "0.###") & ";")
        sb.Append(FormatCsvText(ZI_Einheit, Integer.MaxValue) & ";")
        ' The integer tax key is appended directly, without going through FormatCsvText or
        ' FormatCsvNumber.
        sb.Append(ZI_Ust_Schluessel & ";")
        sb.Append(FormatCsvNumber(ZI_Basispreis_Brutto, "0.#####") & ";")
        sb.Append(FormatCsvNumber(ZI_Basispreis_Netto, "0.#####") & ";")
        sb.Append(FormatCsvNumber(ZI_Basispreis_Ust, "0.#####"))
        sb.Append(vbNewLine)
        Return sb.ToString
    End Function

    Public Property Z_Kasse_Id As String
    Public Property Z_Erstellung As String
    Public Property Z_Nr As Integer
    Public Property BON_Id As String
    Public Property Pos_Zeile As String
    Public Property ZI_Art_Nr As String
    Public Property ZI_GTIN As String
    Public Property ZI_Name As String
    Public Property ZI_Warengr_Id As String
    Public Property ZI_Warengr As String
    Public Property ZI_Menge As Double
    Public Property ZI_Faktor As Double
    Public Property ZI_Einheit As String
    Public Property ZI_Ust_Schluessel As Integer
    Public Property ZI_Basispreis_Brutto As Double
    Public Property ZI_Basispreis_Netto As Double
    Public Property ZI_Basispreis_Ust As Double
End Class
End Namespace
