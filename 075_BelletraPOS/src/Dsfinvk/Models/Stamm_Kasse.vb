' Describes the register for each closing and writes those rows to cashregister.csv.
' Stamm_Abschluss.loadDaten creates one entry per closing through LoadDaten, which copies the
' closing's key and fills in fixed brand strings, the home currency and the program version.
' export later writes the collected entries under a fixed header.
Imports Quatero.Basis

Namespace Dsfinvk.Models
    Public Class Stamm_Kasse
        Inherits DsFinVK_ExportBase
        Public Overrides Property Dateiname As String = "cashregister.csv"

        ''' <summary>
        ''' Overload for callers without a serial number; the register row then gets an empty
        ''' KASSE_SERIENNR.
        ''' </summary>
        Public Shared Function LoadDaten(abschluss As Stamm_Abschluss) As Stamm_Kasse
            Return Stamm_Kasse.LoadDaten(abschluss, String.Empty)
        End Function

        ''' <summary>
        ''' Copying Z_KASSE_ID, Z_Nr and Z_Erstellung from the closing lets each register row be
        ''' matched to its closing line in cashpointclosing.csv. The serial number is stored as
        ''' given, blank included.
        ''' </summary>
        Friend Shared Function LoadDaten(abschluss As Stamm_Abschluss, seriennummer As String) As Stamm_Kasse
            Dim stamm As New Stamm_Kasse
            stamm.Z_KASSE_ID = abschluss.Z_KASSE_ID
            stamm.Z_Nr = abschluss.Z_Nr
            stamm.Z_Erstellung = abschluss.Z_Erstellung

            stamm.KASSE_BASISWAEH_CODE = Variables.HausWährung
            stamm.KASSE_BRAND = "DORDEREL LIBRAS"
            stamm.KASSE_MODELL = "LIBRASKASSE"
            stamm.KASSE_SERIENNR = seriennummer
            stamm.KASSE_SW_BRAND = "LIBRAS"
            stamm.KASSE_SW_VERSION = Variables.ProgrammVersion
            ' Written as the text 0 in every row this method creates.
            stamm.KEINE_UST_ZUORDNUNG = "0"

            Return stamm
        End Function

        ''' <summary>
        ''' Header and field order must stay aligned with GetLine; a null or empty list yields a
        ''' header-only file.
        ''' </summary>
        Public Sub export(lst As List(Of Stamm_Kasse))
            Dim Zeile As String = "Z_KASSE_ID;Z_ERSTELLUNG;Z_NR;KASSE_BRAND;KASSE_MODELL;KASSE_SERIENNR;KASSE_SW_BRAND;KASSE_SW_VERSION;" & _
                "KASSE_BASISWAEH_CODE;KEINE_UST_ZUORDNUNG" & vbNewLine

            Dim fm As New FortschrittAnzeige(Dateiname & " wird geschrieben (Schritt 15 von 23)", False)
            fm.Show()
            fm.setAktText(Dateiname & " wird geschrieben (Schritt 15 von 23)")
            If lst IsNot Nothing AndAlso lst.Count > 0 Then
                fm.MaxValue = lst.Count
                For Each Eintrag As Stamm_Kasse In lst
                    Zeile &= Eintrag.GetLine
                    fm.CurrentValue += 1
                    fm.CurrentValue += 1
                Next
            End If
            CreateExportFile()
            WriteExportData(Zeile)
            fm.Close()
        End Sub

        Public Overrides Function GetLine() As String

            Dim sb As New Text.StringBuilder
            sb.Append(Z_KASSE_ID & ";")
            sb.Append(Z_Erstellung & ";")
            sb.Append(Z_Nr & ";")
            sb.Append(FormatCsvText(KASSE_BRAND, Integer.MaxValue) & ";")
            sb.Append(FormatCsvText(KASSE_MODELL, Integer.MaxValue) & ";")
            sb.Append(FormatCsvText(KASSE_SERIENNR, Integer.MaxValue) & ";")
            sb.Append(FormatCsvText(KASSE_SW_BRAND, Integer.MaxValue) & ";")
            sb.Append(FormatCsvText(KASSE_SW_VERSION, Integer.MaxValue) & ";")
            ' The currency code and the flag are appended without FormatCsvText, unlike the
            ' descriptive text fields above.
            sb.Append(KASSE_BASISWAEH_CODE & ";")
            sb.Append(KEINE_UST_ZUORDNUNG)
            sb.Append(vbNewLine)

            Return sb.ToString()
        End Function

        Public Property Z_KASSE_ID As String
        Public Property Z_Erstellung As String
        Public Property Z_Nr As String

        Public Property KASSE_BRAND As String
        Public Property KASSE_MODELL As String
        Public Property KASSE_SERIENNR As String
        Public Property KASSE_SW_BRAND As String
        Public Property KASSE_SW_VERSION As String
        Public Property KASSE_BASISWAEH_CODE As String
        Public Property KEINE_UST_ZUORDNUNG As String
    End Class
End Namespace
