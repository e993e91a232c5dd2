' Writes the payment type used on each receipt, datapayment.csv. Export buffers a header and then
' one GetLine row per list item. It flushes the buffer to the file every 10000 rows and once more
' at the end, while showing progress as step 6 of 23. GetLine trims the text fields and formats
' the amounts to two decimals, in header column order.
Namespace Dsfinvk.Models
    ''' <summary>
    '''4.1.14 datapayment.csv (Bon Zahlart)
    '''Verwendete Zahlungsart pro Bon.
    '''   Zu Z2-Bons sind keine Einträge auszugeben
    ''' </summary>
    Public Class Bonkopf_Zahlarten
        Inherits DsFinVK_ExportBase


        Public Overrides Property Dateiname As String

        Public Sub New()
            Dateiname = "datapayment.csv"
        End Sub

        Public Sub Export(lst As List(Of Bonkopf_Zahlarten))
            Dim frmF As New Basis.FortschrittAnzeige(Dateiname & " wird geschrieben (Schritt 6 von 23)", False)

            Dim Inhalt As New Text.StringBuilder

            ' The header goes into the buffer before CreateExportFile runs, but it is written only
            ' by the first WriteExportData call, which comes after the file is created.
            Inhalt.Append("Z_KASSE_ID;Z_ERSTELLUNG;Z_NR;BON_ID;ZAHLART_TYP;ZAHLART_NAME;ZAHLWAEH_CODE;ZAHLWAEH_BETRAG;BASISWAEH_BETRAG" & vbNewLine)

            frmF.Show()
            frmF.setAktText(Dateiname & " wird geschrieben (Schritt 6 von 23)")


            CreateExportFile()


            If lst Is Nothing = False AndAlso lst.Count > 0 Then
                frmF.MaxValue = lst.Count
                For Each dat In lst
                    Inhalt.Append(dat.GetLine)
                    frmF.CurrentValue += 1
                    ' Same batching as the other exports: every 10000th row the buffer is written
                    ' and cleared, and the rest goes out after the loop.
                    If frmF.CurrentValue Mod 10000 = 0 Then
                        WriteExportData(Inhalt.ToString)
                        Inhalt.Clear()
                        GC.Collect()
                    End If
                Next
            End If

            ' For a null or empty list this writes only the header.
            WriteExportData(Inhalt.ToString)

            frmF.Close()
        End Sub

        Public Overrides Function GetLine() As String
            Dim sb As New Text.StringBuilder

            sb.Append(Z_KASSE_ID & ";")
            sb.Append(Z_Erstellung & ";")
            sb.Append(Z_Nr & ";")
            sb.Append(Bon_Id & ";")
            ' The payment type is passed to FormatCsvText with a length of 25, and the payment
            ' name with 60.
            sb.Append(FormatCsvText(Zahlart_Typ, 25) & ";")
            sb.Append(FormatCsvText(Zahlart_Name, 60) & ";")
            ' The currency code is written unchanged and does not go through FormatCsvText.
            sb.Append(ZahlWaeh_Code & ";")
            ' Both amounts use "0.##", which keeps up to two decimals and drops trailing zeros.
            sb.Append(FormatCsvNumber(ZahlWaeh_Betrag, "0.##") & ";")
            sb.Append(FormatCsvNumber(BasisWaeh_Betrag, "0.##"))
            sb.Append(vbNewLine)

            Return sb.ToString
        End Function

        Public Property Zahlart_Typ As String

        Public Property Zahlart_Name As String

        Public Property ZahlWaeh_Code As String

        Public Property ZahlWaeh_Betrag As Double

        Public Property BasisWaeh_Betrag As Double

        Public Property Z_KASSE_ID As String

        Public Property Z_Erstellung As String


        Public Property Z_Nr As String


        Public Property Bon_Nr As Integer

        Private _Bon_Id As Integer
        ''' <summary>
        ''' The setter converts the text to Integer, so only numeric receipt IDs can be stored.
        ''' </summary>
        Public Property Bon_Id As String
            Get
                Return _Bon_Id
            End Get
            Set(value As String)
                _Bon_Id = value
            End Set
        End Property


    End Class
End Namespace
