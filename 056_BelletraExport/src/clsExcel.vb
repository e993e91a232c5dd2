Option Explicit On
Imports Microsoft.Office.Interop
Imports Quatero.Basis.Forms

''' <summary>
''' Exports a grid to Excel or to an OpenOffice Calc file; each method reports its own errors to
''' the user.
''' </summary>
Public Class clsExcel

#Region "Funktionen"

    ''' <summary>
    ''' Die Klasse clsExcel bietet die Funktionalität, um Daten aus einem DataGridView in eine Excel-Datei zu exportieren.
    ''' Übergabeparameter: dgv ... Objekt
    ''' </summary>
    ''' <param name="dgv"></param>
    ''' <returns>Die Methode dgvToExcel gibt true zurück, wenn der Export erfolgreich abgeschlossen ist, andernfalls false.</returns>
    ''' <remarks></remarks>
    Public Function dgvToExcel(dgv As Object) As Boolean
        Dim saveFile As New SaveFileDialog

        Try
            Dim xlApp As Excel.Application
            Dim xlWorkBook As Excel.Workbook
            Dim xlWorkSheet As Excel.Worksheet
            Dim rowcount As Integer

            xlApp = New Excel.Application
            ' Excel is shown and the workbook is left open and unsaved, so the user decides
            ' whether and where to save it.
            xlApp.Visible = True
            xlWorkBook = xlApp.Workbooks.Add()
            xlWorkSheet = xlWorkBook.ActiveSheet

            ' Grid column 0 is never exported; grid column i goes to sheet column i, so sheet
            ' column A stays empty.
            For i = 1 To dgv.Columns.Count - 1
                xlWorkSheet.Cells(1, i).Value = dgv.Columns(i).HeaderText
            Next

            rowcount = dgv.Rows.Count
            ' The placeholder row for new entries holds no data and is left out.
            If dgv.AllowUserToAddRows = True Then rowcount -= 1

            For rowId As Integer = 0 To rowcount - 1
                For i = 1 To dgv.Columns.Count - 1
                    ' Image cells cannot be written as text and stay empty.
                    If TypeOf (dgv.Rows(rowId).Cells(i).Value) IsNot Bitmap Then
                        ' The leading apostrophe makes Excel keep the value as text instead of
                        ' converting numbers or dates. Row 1 holds the headers, so grid row 0
                        ' goes to sheet row 2.
                        xlWorkSheet.Cells(rowId + 2, i).Value = "'" + Convert.ToString(dgv.Rows(rowId).Cells(i).Value)
                    End If
                Next
            Next
            dgv = Nothing
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
            MsgBox(ex.StackTrace)
            EvrovanMsgBox.Show("Fehler beim Übertragen der Daten nach Excel! Bitte informieren Sie den Belletra Support." & vbCrLf & ex.Message, EvrovanMsgBoxStyle.ButtonOKOnly, "Fehler")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' MS_DOC_09 ... Excel und openOffice Export
    ''' </summary>
    ''' <param name="dgv"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function dgvToSpreadSheet(dgv As DataGridView) As Boolean
        Dim result As EvrovanMsgBoxResult
        result = EvrovanMsgBox.Show("Soll der Export nach Excel oder OpenOffice erfolgen?", EvrovanMsgBoxStyle.ButtonYesNo, "Excel", "OpenOffice",
                                    "clsExcel", "Exportauswahl")

        ' The second button is labelled OpenOffice and returns No; every other result goes to
        ' Excel.
        If result = EvrovanMsgBoxResult.EvrovanNo Then
            Return dgvToOpenOfficeCalc(dgv)
        Else
            Return dgvToExcel(dgv)
        End If
    End Function

    ''' <summary>
    ''' MS_DOC_09 ... Excel und openOffice Export
    ''' </summary>
    ''' <param name="dgv"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function dgvToOpenOfficeCalc(dgv As DataGridView) As Boolean
        Dim cmos As New clsOpenOffice
        ' The last flag is dialFlag, so a save dialog opens in C:\ with DataExport.ods as the
        ' suggested name. hideFlag is False, so Calc stays visible.
        cmos.writeOODGV(dgv, "C:\", "DataExport.ods", 0, 0, 0, 0, Nothing, False, True)

        ' The result of the Calc export is not checked; this always returns True.
        Return True
    End Function

#End Region

End Class
