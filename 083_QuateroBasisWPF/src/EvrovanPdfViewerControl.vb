' PdfViewerControl with its own print flow and a Copy that swallows exceptions from the base
' class.
Imports DevExpress.Pdf
Imports DevExpress.Pdf.Localization
Imports DevExpress.Xpf.PdfViewer
Imports System.Linq
Imports Quatero.Basis.FormsCore

Public Class EvrovanPdfViewerControl
    Inherits PdfViewerControl


    Private Function CanPrint() As Boolean
        Return Me.Document.IsLoaded AndAlso Me.Document.Pages.Any()
    End Function
    Private Sub CheckOperationAvailability()
        If Not Me.Document.IsLoaded Then
            Throw New InvalidOperationException(PdfCoreLocalizer.GetString(PdfCoreStringId.PdfCannotPerformRequestedActionDocumentDoesNotLoaded))
        End If
    End Sub

    ''' <summary>
    ''' Throws the localized not-loaded error when no document is loaded and returns quietly for a
    ''' document without pages. Otherwise it shows a Windows Forms print dialog preset to pages 1
    ''' through the page count and prints with the chosen settings.
    ''' </summary>
    Public Overrides Sub Print()
        Me.CheckOperationAvailability()

        If Not CanPrint() Then
            Return
        End If

        Using dlg As New System.Windows.Forms.PrintDialog()
            dlg.AllowSomePages = True
            dlg.PrinterSettings.FromPage = 1
            dlg.PrinterSettings.ToPage = Me.Document.Pages.Count()
            If dlg.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return

            Print(New PdfPrinterSettings(dlg.PrinterSettings), True)

        End Using

    End Sub

    Protected Overrides Sub Copy()
        Try
            MyBase.Copy()
        Catch ex As Exception
            'Memo History , DevExpress hat Fehler in der Basisklasse.
        End Try

    End Sub

End Class
