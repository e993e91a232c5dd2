' Builds the master-data tables of a register closing export: the business location, the terminal,
' the TSE and the VAT keys, each written to its own CSV file. Each class has a shared LoadDaten
' that copies the key fields Z_KASSE_ID, Z_Erstellung and Z_Nr from a Stamm_Abschluss closing
' record and fills the rest from global settings or table adapters. GetLine turns one record into
' a semicolon-separated row. Export on any instance writes a header plus the rows of a whole list
' into the file named in that instance's constructor, calling CreateExportFile before
' WriteExportData and showing a progress window meanwhile.
Imports System.Text
Imports Belletra.Basis.Variables
Imports Quatero.Basis.Datentypen

Namespace Dsfinvk.Models

    ''' <summary>
    ''' One row of location.csv: the closing's key fields plus the company name, address and VAT ID.
    ''' </summary>
    Public Class Stamm_Ort
        Inherits DsFinVK_ExportBase

        Public Sub New()
            ' Sets the file name that the progress text in export shows.
            Me.Dateiname = "location.csv"
        End Sub

        Public Overrides Property Dateiname As String

        ''' <summary>
        ''' Takes the three key fields from the closing and everything else from the global company
        ''' record, so every closing gets the same location data.
        ''' </summary>
        Public Shared Function LoadDaten(ByVal abschluss As Stamm_Abschluss) As Stamm_Ort
            Dim tmp As New Stamm_Ort
            Dim firma As Basis.Firmierung = GlobalVar.getFirmierung
            tmp.Z_Erstellung = abschluss.Z_Erstellung
            tmp.Z_KASSE_ID = abschluss.Z_KASSE_ID
            tmp.Z_Nr = abschluss.Z_Nr
            tmp.Loc_Name = firma.Name
            tmp.LOC_STRASSE = firma.Straße
            tmp.LOC_PLZ = firma.PLZ
            tmp.LOC_ORT = firma.Ort
            tmp.LOC_LAND = firma.Land
            ' Spaces are removed from the tax number, so "DE 123 456 789" becomes "DE123456789".
            tmp.LOC_USTID = firma.Umsatzsteuernummer.Replace(" ", "")
            firma = Nothing
            Return tmp
        End Function

        ''' <summary>
        ''' Builds the whole file in one string: the header, then one GetLine result per record. A
        ''' null or empty list still produces a file with only the header, and the progress maximum
        ''' is then left unset.
        ''' </summary>
        Public Sub export(lst As List(Of Stamm_Ort))
            Dim text As String = "Z_KASSE_ID;Z_ERSTELLUNG;Z_NR;LOC_NAME;LOC_STRASSE;LOC_PLZ;LOC_ORT;LOC_LAND;LOC_USTID" & vbNewLine

            Dim ofreason As New Basis.FortschrittAnzeige(Me.Dateiname & " wird geschrieben (Schritt 14 von 23)", False)
            ofreason.Show()
            ofreason.setAktText(Me.Dateiname & " wird geschrieben (Schritt 14 von 23)")

            If (Not lst Is Nothing) AndAlso (lst.Count > 0) Then
                ofreason.MaxValue = lst.Count

                For Each rec As Stamm_Ort In lst
                    text &= rec.GetLine()
                    ofreason.CurrentValue += 1
                Next
            End If
            ' The file is created before the accumulated text is written to it.
            Me.CreateExportFile()
            Me.WriteExportData(text)
            ofreason.Close()
        End Sub

        ''' <summary>
        ''' Column order here must match the header in export. The key fields are appended
        ''' unchanged, the text fields go through FormatCsvText, and the last column has no trailing
        ''' separator before the line break.
        ''' </summary>
        Public Overrides Function GetLine() As String
            Dim text As New StringBuilder
            text.Append(Me.Z_KASSE_ID & ";") 'Z_KASSE_ID ALNUM(30)
            text.Append(Me.Z_Erstellung & ";") 'Z_ERSTELLUNG
            text.Append(Me.Z_Nr & ";") 'Z_NR NUM(12)


            text.Append(DsFinVK_ExportBase.FormatCsvText(Me.Loc_Name, Integer.MaxValue) & ";") 'LOC_NAME ALNUM(35)
            text.Append(DsFinVK_ExportBase.FormatCsvText(Me.LOC_STRASSE, Integer.MaxValue) & ";") 'LOC_STRASSE ALNUM(35)
            text.Append(DsFinVK_ExportBase.FormatCsvText(Me.LOC_PLZ, Integer.MaxValue) & ";") 'LOC_PLZ ALNUM(10)
            text.Append(DsFinVK_ExportBase.FormatCsvText(Me.LOC_ORT, Integer.MaxValue) & ";") 'LOC_ORT ALNUM(35)
            text.Append(DsFinVK_ExportBase.FormatCsvText(Me.LOC_LAND, Integer.MaxValue) & ";") 'LOC_LAND ALNUM(35)
            text.Append(DsFinVK_ExportBase.FormatCsvText(Me.LOC_USTID, Integer.MaxValue)) 'LOC_USTID ALNUM(15)

            text.Append(vbNewLine)
            Return text.ToString
        End Function

        Public Property Z_KASSE_ID As String

        Public Property Z_Erstellung As String

        Public Property Z_Nr As String

        Public Property Loc_Name As String

        Public Property LOC_STRASSE As String

        Public Property LOC_PLZ As String

        Public Property LOC_ORT As String

        Public Property LOC_LAND As String

        Public Property LOC_USTID As String

    End Class

    ''' <summary>
    ''' One row of slaves.csv describing the terminal that made the closing.
    ''' </summary>
    Public Class Stamm_Terminal
        Inherits DsFinVK_ExportBase

        Public Sub New()
            Me.Dateiname = "slaves.csv"
        End Sub

        Public Overrides Property Dateiname As String

        ''' <summary>
        ''' Looks up the register by number and takes the Seriennummer of the first matching row.
        ''' With no row the serial is empty, and a DBNull value also becomes an empty string through
        ''' Convert.ToString.
        ''' </summary>
        Public Shared Function LoadDaten(ByVal abschluss As Stamm_Abschluss, ByVal KassenNr As Integer) As Stamm_Terminal
            Dim taKasse As New KassenTableAdapters.KassenTableAdapter
            Dim tblKasse As Kassen.KassenDataTable = taKasse.GetDataBy_KassenNr(KassenNr)
            Dim seriennummer As String = If(tblKasse.Rows.Count > 0, Convert.ToString(tblKasse.Rows(0)("Seriennummer")), String.Empty)
            Return LoadDaten(abschluss, KassenNr, seriennummer)
        End Function

        ''' <summary>
        ''' Overload for callers that already know the serial number. The brand, model and software
        ''' brand are fixed text. The software version comes from the running program.
        ''' </summary>
        Friend Shared Function LoadDaten(ByVal abschluss As Stamm_Abschluss, ByVal KassenNr As Integer, ByVal seriennummer As String) As Stamm_Terminal
            Dim tmp As New Stamm_Terminal
            tmp.Z_KASSE_ID = abschluss.Z_KASSE_ID
            tmp.Z_Nr = abschluss.Z_Nr
            tmp.Z_Erstellung = abschluss.Z_Erstellung
            ' The integer register number is stored in a string property by implicit conversion.
            tmp.TERMINAL_ID = KassenNr
            tmp.TERMINAL_SW_Version = GlobalVar.ProgrammVersion
            tmp.TERMINAL_SERIENNR = seriennummer
            tmp.TERMINAL_MODELL = "LiBraS-WWS"
            tmp.TERMINAL_BRAND = "Musterfirma AG"
            tmp.TERMINAL_SW_BRAND = "LiBraS"

            Return tmp
        End Function

        ''' <summary>
        ''' Same flow as the location export: header, one row per record, then file creation and
        ''' writing, with only the header on an empty or null list.
        ''' </summary>
        Public Sub export(lst As List(Of Stamm_Terminal))
            Dim text As String = "Z_KASSE_ID;Z_ERSTELLUNG;Z_NR;TERMINAL_ID;TERMINAL_BRAND;TERMINAL_MODELL;TERMINAL_SERIENNR;TERMINAL_SW_BRAND;TERMINAL_SW_VERSION" & vbNewLine

            Dim ofreason As New Basis.FortschrittAnzeige(Me.Dateiname & " wird geschrieben (Schritt 16 von 23)", False)
            ofreason.Show()
            ofreason.setAktText(Me.Dateiname & " wird geschrieben (Schritt 16 von 23)")

            If (Not lst Is Nothing) AndAlso (lst.Count > 0) Then
                ofreason.MaxValue = lst.Count

                For Each rec As Stamm_Terminal In lst
                    text &= rec.GetLine
                    ofreason.CurrentValue += 1
                Next
            End If
            Me.CreateExportFile()
            Me.WriteExportData(text)
            ofreason.Close()

        End Sub

        ''' <summary>
        ''' TERMINAL_ID is written unchanged. The remaining text columns pass through FormatCsvText,
        ''' in the order of the export header.
        ''' </summary>
        Public Overrides Function GetLine() As String
            Dim text As New StringBuilder
            text.Append(Me.Z_KASSE_ID & ";") 'Z_KASSE_ID ALNUM(30)
            text.Append(Me.Z_Erstellung & ";") 'Z_ERSTELLUNG
            text.Append(Me.Z_Nr & ";") 'Z_NR NUM(12)

            text.Append(Me.TERMINAL_ID & ";") 'TERMINAL_ID NUM(5)	                  Eindeutige ID des Terminals über alle Merchants hinweg
            text.Append(DsFinVK_ExportBase.FormatCsvText(Me.TERMINAL_BRAND, Integer.MaxValue) & ";") 'TERMINAL_BRAND  ALNUM(35)
            text.Append(DsFinVK_ExportBase.FormatCsvText(Me.TERMINAL_MODELL, Integer.MaxValue) & ";") 'TERMINAL_MODELL  ALNUM(35)
            text.Append(DsFinVK_ExportBase.FormatCsvText(Me.TERMINAL_SERIENNR, Integer.MaxValue) & ";") 'TERMINAL_SERIENNR  ALNUM(35)
            text.Append(DsFinVK_ExportBase.FormatCsvText(Me.TERMINAL_SW_BRAND, Integer.MaxValue) & ";") 'TERMINAL_SW_BRAND  ALNUM(35)
            text.Append(DsFinVK_ExportBase.FormatCsvText(Me.TERMINAL_SW_Version, Integer.MaxValue)) 'TERMINAL_SW_VERSION  ALNUM(20)

            text.Append(vbNewLine)
            Return text.ToString
        End Function

        Public Property Z_KASSE_ID As String

        Public Property Z_Erstellung As String

        Public Property Z_Nr As String

        Public Property TERMINAL_ID As String 'NUM(5)	                  Eindeutige ID des Terminals über alle Merchants hinweg
        Public Property TERMINAL_BRAND As String 'ALNUM(35)
        Public Property TERMINAL_MODELL As String 'ALNUM(35)
        Public Property TERMINAL_SERIENNR As String 'ALNUM(35)
        Public Property TERMINAL_SW_BRAND As String 'ALNUM(35)
        Public Property TERMINAL_SW_Version As String 'ALNUM(20)

    End Class

    ''' <summary>
    ''' One row of tse.csv with the identity, algorithms, public key and certificate of the TSE used
    ''' for a closing.
    ''' </summary>
    Public Class Stamm_TSE
        Inherits DsFinVK_ExportBase

        Public Sub New()
            Me.Dateiname = "tse.csv"
        End Sub

        Public Overrides Property Dateiname As String

        ''' <summary>
        ''' Resolves which TSE to describe. It first tries the TSE GUID stored for this register,
        ''' closing receipt number and transaction ID, then falls back to the globally configured
        ''' TSS ID. Only with a non-empty GUID are the TSE details fetched.
        ''' </summary>
        Public Shared Function LoadDaten(ByVal abschluss As Stamm_Abschluss, AbschlussBelegNr As Long, KassenNr As Integer, TransaktionsID As String) As Stamm_TSE
            Dim tmp As New Stamm_TSE
            Dim TSE_daten As Belletra.POS.FiskalyConnector.Datenklassen.FiskalyTss = Nothing

            tmp.Z_KASSE_ID = abschluss.Z_KASSE_ID
            tmp.Z_Erstellung = abschluss.Z_Erstellung
            tmp.Z_Nr = abschluss.Z_Nr

            Dim strTSE_GUID As String = ""

            Using cta As New tblKasse_TSE_DatenTableAdapters.Kasse_TSE_DatenTableAdapter
                ' CInt on the receipt number throws an OverflowException for values beyond the
                ' Integer range.
                Dim tblTSE As tblKasse_TSE_Daten.Kasse_TSE_DatenDataTable = cta.GetDataByBelegDaten(KassenNr, CInt(AbschlussBelegNr), TransaktionsID)
                If (tblTSE IsNot Nothing) AndAlso (tblTSE.Rows.Count > 0) Then
                    strTSE_GUID = (CType(tblTSE.Rows(0), tblKasse_TSE_Daten.Kasse_TSE_DatenRow)).TseGuid
                Else
                    strTSE_GUID = GlobalVar.Fiskaly_TssID
                End If

                If strTSE_GUID <> "" Then
                    TSE_daten = DSFinVK_DataHandler.getTseData(strTSE_GUID)
                Else
                    ' With no GUID at all, the debugger is halted and TSE_daten stays Nothing, so
                    ' the placeholder branch below runs.
                    System.Diagnostics.Debugger.Break()
                End If
            End Using

            If TSE_daten IsNot Nothing Then
                ' The TSE's Id is mapped to the numeric TSE_ID through
                ' DSFinVK_DataHandler.getTseID.
                tmp.TSE_ID = CInt(DSFinVK_DataHandler.getTseID(TSE_daten.Id.ToString))
                tmp.TSE_PD_ENCODING = TSE_daten.TransactionDataEncoding
                tmp.TSE_PUBLIC_KEY = TSE_daten.PublicKey
                tmp.TSE_SERIAL = TSE_daten.SerialNumber
                tmp.TSE_SIG_ALGO = TSE_daten.SignatureAlgorithm
                tmp.TSE_ZEITFORMAT = TSE_daten.SignatureTimestampFormat

                Dim CertificateBase64 As String = Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(TSE_daten.Certificate))
                tmp.TSE_ZERTIFIKAT_I = Left(CertificateBase64, 1000)

                If CertificateBase64.Length > 1000 Then tmp.TSE_ZERTIFIKAT_II = UtilString.NZ(Mid(CertificateBase64, 1001), "")
            Else
                ' Without TSE details, TSE_ID is 0, the descriptive fields are empty, and the key,
                ' serial and both certificate parts read "NOTFOUND", so the row can still be
                ' written.
                tmp.TSE_ID = 0
                tmp.TSE_PD_ENCODING = ""
                tmp.TSE_PUBLIC_KEY = "NOTFOUND"
                tmp.TSE_SERIAL = "NOTFOUND"
                tmp.TSE_SIG_ALGO = ""
                tmp.TSE_ZEITFORMAT = ""

                tmp.TSE_ZERTIFIKAT_I = "NOTFOUND"
                tmp.TSE_ZERTIFIKAT_II = "NOTFOUND"
            End If

            Return tmp
        End Function

        ''' <summary>
        ''' Writes the header and one row per record, with only the header on an empty or null list.
        ''' </summary>
        Public Sub Export(lst As List(Of Stamm_TSE))
            Dim text As String = "Z_KASSE_ID;Z_ERSTELLUNG;Z_NR;TSE_ID;TSE_SERIAL;TSE_SIG_ALGO;TSE_ZEITFORMAT;TSE_PD_ENCODING;TSE_PUBLIC_KEY;TSE_ZERTIFIKAT_I;TSE_ZERTIFIKAT_II" & vbNewLine

            Dim ofreason As New Basis.FortschrittAnzeige(Me.Dateiname & " wird geschrieben (Schritt 19 von 23)", False)
            ofreason.Show()
            ofreason.setAktText(Me.Dateiname & " wird geschrieben (Schritt 19 von 23)")

            If (Not lst Is Nothing) AndAlso (lst.Count > 0) Then
                ofreason.MaxValue = lst.Count

                For Each rec As Stamm_TSE In lst
                    text &= rec.GetLine
                    ofreason.CurrentValue += 1
                Next
            End If
            Me.CreateExportFile()
            Me.WriteExportData(text)
            ofreason.Close()
        End Sub

        ''' <summary>
        ''' Unlike the other tables, the TSE text columns are not passed to FormatCsvText.
        ''' Semicolons in them are replaced by commas so that they cannot split a column. TSE_ID and
        ''' TSE_SERIAL are appended unchanged.
        ''' </summary>
        Public Overrides Function GetLine() As String
            Dim text As New StringBuilder
            text.Append(Me.Z_KASSE_ID & ";") 'Z_KASSE_ID ALNUM(30)
            text.Append(Me.Z_Erstellung & ";") 'Z_ERSTELLUNG
            text.Append(Me.Z_Nr & ";") 'Z_NR NUM(12)

            text.Append(Me.TSE_ID & ";") 'TSE_ID
            text.Append(Me.TSE_SERIAL & ";") 'TSE_SERIAL
            text.Append(Me.TSE_SIG_ALGO.Replace(";", ",") & ";") 'TSE_SIG_ALGO
            text.Append(Me.TSE_ZEITFORMAT.Replace(";", ",") & ";") 'TSE_ZEITFORMAT
            text.Append(Me.TSE_PD_ENCODING.Replace(";", ",") & ";") 'TSE_PD_ENCODING
            text.Append(Me.TSE_PUBLIC_KEY.Replace(";", ",") & ";") 'TSE_PUBLIC_KEY
            text.Append(Me.TSE_ZERTIFIKAT_I.Replace(";", ",") & ";") 'TSE_ZERTIFIKAT_I
            text.Append(Me.TSE_ZERTIFIKAT_II.Replace(";", ",")) 'TSE_ZERTIFIKAT_II

            text.Append(vbNewLine)
            Return text.ToString
        End Function

        Public Property Z_KASSE_ID As String

        Public Property Z_Erstellung As String

        Public Property Z_Nr As String

        Public Property TSE_ID As Integer

        Public Property TSE_SERIAL As String

        Public Property TSE_SIG_ALGO As String

        Public Property TSE_ZEITFORMAT As String

        Public Property TSE_PD_ENCODING As String

        Public Property TSE_PUBLIC_KEY As String

        Public Property TSE_ZERTIFIKAT_I As String

        ''' <summary>
        ''' Defaults to an empty string so GetLine can call Replace on it when the certificate fits
        ''' into part I.
        ''' </summary>
        Public Property TSE_ZERTIFIKAT_II As String = ""
    End Class

    ''' <summary>
    ''' One row of vat.csv per VAT key used in the closing.
    ''' </summary>
    Public Class Stamm_USt
        Inherits DsFinVK_ExportBase

        Public Sub New()
            Me.Dateiname = "vat.csv"
        End Sub

        Public Overrides Property Dateiname As String

        ''' <summary>
        ''' Always returns exactly three records, for keys 0, 1 and 2. Key 0 has rate 0. For keys 1
        ''' and 2 the rate is read from the register transactions for that key within the closing's
        ''' date range.
        ''' </summary>
        Public Shared Function LoadDaten(abschluss As Stamm_Abschluss, abschlussrow As Kasse_AbschlussDaten.Kasse_AbschlussDatenRow) As List(Of Stamm_USt)
            Dim tmp As New List(Of Stamm_USt)
            Dim taVorgänge As New KassenVorgängeTableAdapters.KassenVorgängeTableAdapter

            For MWSTMode As Integer = 0 To 2
                Dim tmpVorgang As New Stamm_USt
                tmpVorgang.Z_Erstellung = abschluss.Z_Erstellung
                tmpVorgang.Z_KASSE_ID = abschluss.Z_KASSE_ID
                tmpVorgang.Z_Nr = abschluss.Z_Nr
                tmpVorgang.UST_SCHLUESSEL = MWSTMode
                Select Case MWSTMode
                    Case 0
                        tmpVorgang.UST_SATZ = 0
                        tmpVorgang.UST_BESCHR = "Kein Steuersatz"
                    Case 1
                        ' The queried rate is multiplied by 100 and rounded to two decimals, so
                        ' 0.19 becomes 19. A missing value uses GlobalVar.Mwst_Voll before the
                        ' multiplication. If the result is 0, the global value in the following
                        ' line is used instead.
                        tmpVorgang.UST_SATZ = Math.Round(UtilDouble.NZ(taVorgänge.Get_MwstSatz_Datum(CStr(MWSTMode), abschlussrow.VonDatum, abschlussrow.BisDatum), GlobalVar.Mwst_Voll) * 100, 2)
                        If tmpVorgang.UST_SATZ = 0 Then tmpVorgang.UST_SATZ = GlobalVar.Mwst_Halb

                        tmpVorgang.UST_BESCHR = "Allgemeiner Steuersatz"
                    Case 2
                        ' Same derivation as key 1: a query result of 0.07 gives 7. A zero result
                        ' falls back to GlobalVar.Mwst_Voll.
                        tmpVorgang.UST_SATZ = Math.Round(UtilDouble.NZ(taVorgänge.Get_MwstSatz_Datum(CStr(MWSTMode), abschlussrow.VonDatum, abschlussrow.BisDatum), GlobalVar.Mwst_Voll) * 100, 2)
                        If tmpVorgang.UST_SATZ = 0 Then tmpVorgang.UST_SATZ = GlobalVar.Mwst_Voll
                        tmpVorgang.UST_BESCHR = "Ermässigter Steuersatz"
                End Select


                tmp.Add(tmpVorgang)
            Next

            Return tmp
        End Function

        ''' <summary>
        ''' Writes the header and the three rows per closing. A null or empty list gives a file with
        ''' only the header.
        ''' </summary>
        Public Sub Export(lst As List(Of Stamm_USt))
            Dim text As String = "Z_KASSE_ID;Z_ERSTELLUNG;Z_NR;UST_SCHLUESSEL;UST_SATZ;UST_BESCHR" & vbNewLine

            Dim ofreason As New Basis.FortschrittAnzeige(Me.Dateiname & " wird geschrieben (Schritt 18 von 23)", False)
            ofreason.Show()
            ofreason.setAktText(Me.Dateiname & " wird geschrieben (Schritt 18 von 23)")

            If (Not lst Is Nothing) AndAlso (lst.Count > 0) Then
                ofreason.MaxValue = lst.Count

                For Each rec As Stamm_USt In lst
                    text &= rec.GetLine
                    ofreason.CurrentValue += 1
                Next
            End If
            Me.CreateExportFile()
            Me.WriteExportData(text)
            ofreason.Close()
        End Sub

        ''' <summary>
        ''' The key is written as an integer and the rate through FormatCsvNumber. The description
        ''' is the last column, with no trailing separator.
        ''' </summary>
        Public Overrides Function GetLine() As String
            Dim text As New StringBuilder
            text.Append(Me.Z_KASSE_ID & ";") 'Z_KASSE_ID ALNUM(30)
            text.Append(Me.Z_Erstellung & ";") 'Z_ERSTELLUNG
            text.Append(Me.Z_Nr & ";") 'Z_NR NUM(12)



            text.Append(Me.UST_SCHLUESSEL & ";") 'UST_SCHLUESSEL
            ' The "0.##" pattern drops trailing zeros and keeps at most two decimals, so 19 prints
            ' as "19".
            text.Append(FormatCsvNumber(Me.UST_SATZ, "0.##") & ";") 'UST_SATZ
            text.Append(FormatCsvText(Me.UST_BESCHR, Integer.MaxValue)) 'UST_BESCHR


            text.Append(vbNewLine)
            Return text.ToString
        End Function

        Public Property Z_KASSE_ID As String

        Public Property Z_Erstellung As String

        Public Property Z_Nr As String

        Public Property UST_SCHLUESSEL As Integer

        Public Property UST_SATZ As Double

        Public Property UST_BESCHR As String

    End Class

End Namespace
