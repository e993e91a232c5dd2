' Displays a stored query on the form, runs the form's SQL text and keeps the last result in
' m_Ergebnis, which the grid, the Excel export and printing all read. AbfrageAnzeigen is called by
' the tree manager on every selection and resets the output through ErgebnisAnzeigen, as
' ExecuteQuery does with a real result. Printing pages through m_Ergebnis with m_DruckZeile, which
' BeginPrint resets and each PrintPage advances.
Imports System.Drawing.Printing
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen

''' <summary>
''' Shows the selected query on the form, runs it through SQLCodeProvider and shows its rows
''' (tab Ergebnis) or its messages (tab Meldungen); exports or prints the rows.
''' </summary>
Public Class SQLQueryDetailManager

    Private ReadOnly m_Form As SQLQueryAusführen
    Private m_Ergebnis As DataTable
    ''' <summary>
    ''' Index of the next result row to print, carried from one PrintPage call to the next.
    ''' </summary>
    Private m_DruckZeile As Integer

    Public Sub New(ByVal Form As SQLQueryAusführen)
        m_Form = Form
    End Sub

    ''' <summary>
    ''' Nothing empties the fields; the result of the previous query is cleared either way.
    ''' </summary>
    Public Sub AbfrageAnzeigen(ByVal dr As DataRow)
        With m_Form
            .txtBezeichnung.Text = If(dr Is Nothing, "", UtilString.NZ(dr("Bezeichnung")))
            .txtErsteller.Text = If(dr Is Nothing, "", UtilString.NZ(dr("Ersteller")))
            .txtErstelldatum.Text = If(dr Is Nothing, "", UtilString.NZ(dr("Erstelldatum")))
            .chkGlobal.Checked = dr IsNot Nothing AndAlso UtilBool.NZ(dr("IstGlobal"))
            .txtSQL.Text = If(dr Is Nothing, "", UtilString.NZ(dr("SQLText")))
            .btnAusführen.Enabled = dr IsNot Nothing
        End With
        ErgebnisAnzeigen(New SQLCodeProvider.ExecuteResult)
    End Sub

    Public Sub ExecuteQuery()
        m_Form.Cursor = Cursors.WaitCursor
        Try
            ErgebnisAnzeigen(New SQLCodeProvider().Execute(m_Form.txtSQL.Text))
        Finally
            m_Form.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub ErgebnisAnzeigen(ByVal result As SQLCodeProvider.ExecuteResult)
        m_Ergebnis = result.DataTableErgebins
        With m_Form
            .bsErgebnis.DataSource = m_Ergebnis
            .bNavErgebnis.BindingSource = .bsErgebnis
            ' Clearing the grid's source first makes it rebind to the same BindingSource, so the
            ' columns follow the shape of the new table.
            .grdErgebnis.DataSource = Nothing
            .grdErgebnis.DataSource = .bsErgebnis
            .txtMeldungen.Text = result.MeldungsText
            ' Errors and important messages bring the Meldungen tab to the front; otherwise the
            ' rows are shown.
            .TabCtlAusgabe.SelectedTab = If(result.IsMeldungsTextWichtig OrElse result.IsFehlermeldung, .TabMeldungen, .TabErgebnis)
        End With
    End Sub

    Public Sub ExcelExport()
        ' Before any result exists there is nothing to export.
        If m_Ergebnis Is Nothing Then Return
        Dim excel As New ExcelCon
        If excel.CheckExcel() Then
            excel.NewWorkbook()
            excel.Export(m_Ergebnis, True)
            excel.Show()
        End If
    End Sub

    Public Sub Drucken(ByVal Vorschau As Boolean)
        If m_Ergebnis Is Nothing Then Return
        Using doc As New PrintDocument
            doc.DocumentName = m_Form.txtBezeichnung.Text
            ' The reset makes each print run, including a preview followed by printing from the
            ' preview, start at the first row.
            AddHandler doc.BeginPrint, Sub() m_DruckZeile = 0
            AddHandler doc.PrintPage, AddressOf SeiteDrucken
            If Vorschau Then
                Using dlg As New PrintPreviewDialog With {.Document = doc}
                    dlg.ShowDialog(m_Form)
                End Using
            Else
                doc.Print()
            End If
        End Using
    End Sub

    ''' <summary>
    ''' One line per row, the values separated by tabs; each page starts with the column names.
    ''' </summary>
    Private Sub SeiteDrucken(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        Using f As New Font("Courier New", 8)
            Dim y As Single = e.MarginBounds.Top
            ' The column names are drawn at the top of every page, not just the first.
            e.Graphics.DrawString(String.Join(vbTab, m_Ergebnis.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName)), f, Brushes.Black, e.MarginBounds.Left, y)
            y += f.GetHeight(e.Graphics)
            ' A row is drawn only if its full line height still ends inside the bottom margin. For
            ' example, with room for 50 lines, each page takes the header plus 49 rows, so 100
            ' rows print as 49, 49 and 2.
            While m_DruckZeile < m_Ergebnis.Rows.Count AndAlso y + f.GetHeight(e.Graphics) <= e.MarginBounds.Bottom
                e.Graphics.DrawString(String.Join(vbTab, m_Ergebnis.Rows(m_DruckZeile).ItemArray.Select(Function(v) UtilString.NZ(v))), f, Brushes.Black, e.MarginBounds.Left, y)
                y += f.GetHeight(e.Graphics)
                m_DruckZeile += 1
            End While
            ' A further page is requested while unprinted rows remain.
            e.HasMorePages = m_DruckZeile < m_Ergebnis.Rows.Count
        End Using
    End Sub

End Class
