' Writes the per-receipt VAT breakdown, transactions_vat.csv. Export takes a list of these objects
' and puts the header into a buffer. It then appends each item's GetLine row to that buffer and
' flushes the buffer through WriteExportData in batches, while a progress window tracks the count.
' GetLine builds a single row from the instance's properties, in header column order.
Namespace Dsfinvk.Models
    ''' <summary>
    ''' 4.1.12 transactions_vat.csv (Bon Ust)
    ''' Umsatzsteueraufteilung auf Bon-Ebene.
    '''   Zu Z2-Bons werden keine Einträge exportiert (vgl. datafinv.csv).
    ''' </summary>
    Public Class Bonkopf_USt
        Inherits DsFinVK_ExportBase


        Public Overrides Property Dateiname As String

        Public Sub New()
            Dateiname = "transactions_vat.csv"
        End Sub

        Public Sub Export(lst As List(Of Bonkopf_USt))
            ' The progress text is fixed at step 4 of 23 of the overall export.
            Dim frmF As New Basis.FortschrittAnzeige(Dateiname & " wird geschrieben (Schritt 4 von 23)", False)

            Dim Inhalt As New Text.StringBuilder

            CreateExportFile()
            Inhalt.Append("Z_KASSE_ID;Z_ERSTELLUNG;Z_NR;BON_ID;UST_SCHLUESSEL;BON_BRUTTO;BON_NETTO;BON_UST" & vbNewLine)

            frmF.Show()
            frmF.setAktText(Dateiname & " wird geschrieben (Schritt 4 von 23)")

            ' A null or empty list skips the loop, so only the header reaches the file through the
            ' final write.
            If lst Is Nothing = False AndAlso lst.Count > 0 Then
                frmF.MaxValue = lst.Count
                For Each dat In lst
                    Inhalt.Append(dat.GetLine)
                    frmF.CurrentValue += 1
                    ' The buffer is flushed and cleared every 10000 rows to limit memory. For
                    ' example, 25000 rows are written in three parts: at 10000, at 20000, and the
                    ' last 5000 after the loop.
                    If frmF.CurrentValue Mod 10000 = 0 Then
                        WriteExportData(Inhalt.ToString)
                        Inhalt.Clear()
                        GC.Collect()
                    End If
                Next
            End If

            ' Writes whatever is left in the buffer, including the header when no batch flush has
            ' happened.
            WriteExportData(Inhalt.ToString)


            frmF.Close()

        End Sub

        ''' <summary>
        ''' The row has eight semicolon-separated fields with no trailing separator, ended by
        ''' vbNewLine. The three amounts use the pattern "0.#####", which keeps at least one integer
        ''' digit and up to five decimals.
        ''' </summary>
        Public Overrides Function GetLine() As String
            Dim sb As New Text.StringBuilder

            sb.Append(Z_KASSE_ID & ";")
            sb.Append(Z_Erstellung & ";")
            sb.Append(Z_Nr & ";")
            sb.Append(Bon_Id & ";")
            sb.Append(Ust_Schluessel & ";")
            sb.Append(FormatCsvNumber(Bon_Brutto, "0.#####") & ";")
            sb.Append(FormatCsvNumber(Bon_Netto, "0.#####") & ";")
            sb.Append(FormatCsvNumber(Bon_Ust, "0.#####"))
            sb.Append(vbNewLine)

            Return sb.ToString

        End Function

        ' Umsatzsteuercode
        Public Property Ust_Schluessel As Integer

        ' Bruttobetrag ohne Rabatte auf Ebene des Bons
        Public Property Bon_Brutto As Double

        Public Property Bon_Netto As Double

        Public Property Bon_Ust As Double


        Public Property Z_KASSE_ID As String

        Public Property Z_Erstellung As String


        Public Property Z_Nr As String


        Public Property Bon_Nr As Integer


        Private _Bon_Id As Integer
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
