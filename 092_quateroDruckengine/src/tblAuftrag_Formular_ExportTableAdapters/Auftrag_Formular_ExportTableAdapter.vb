' Reads and writes the export format files of a form template in Auftrag_Formular_Export. Readers
' filter by form and template, optionally also by export kind. Writers hand single rows to
' Schreiben, keyed by form, template and export kind. Each call uses a new connection that Lesen
' or Schreiben open and close.
Namespace tblAuftrag_Formular_ExportTableAdapters

    ''' <summary>
    ''' The export format files of a form template (table Auftrag_Formular_Export; FormStatus is the
    ''' form number, FormNummer the template number, ExportTyp the kind of output).
    ''' </summary>
    Public Class Auftrag_Formular_ExportTableAdapter
        Inherits System.ComponentModel.Component

        Private Const cSelect As String = "SELECT FormStatus, FormNummer, ExportTyp, Formatdatei FROM Auftrag_Formular_Export WHERE FormStatus = @p0 AND FormNummer = @p1"

        Private Function Con() As SqlClient.SqlConnection
            Return New SqlClient.SqlConnection(Quatero.Basis.Datenbank.SqlConnect.GetConnectionString)
        End Function

        Public Function GetDataByFormStatus_FormNummer(ByVal FormStatus As Integer, ByVal FormNummer As Integer) As tblAuftrag_Formular_Export.Auftrag_Formular_ExportDataTable
            ' This returns every export kind of the template, so a caller looking for one kind
            ' must pick it from the rows or use GetDataByStatus_Vorlage_ExportTyp.
            Return Lesen(New tblAuftrag_Formular_Export.Auftrag_Formular_ExportDataTable, Con, cSelect, FormStatus, FormNummer)
        End Function

        Public Function GetDataByStatus_Vorlage_ExportTyp(ByVal FormStatus As Integer, ByVal FormNummer As Integer, ByVal ExportTyp As Integer) As tblAuftrag_Formular_Export.Auftrag_Formular_ExportDataTable
            Return Lesen(New tblAuftrag_Formular_Export.Auftrag_Formular_ExportDataTable, Con, cSelect & " AND ExportTyp = @p2", FormStatus, FormNummer, ExportTyp)
        End Function

        Public Function Insert(ByVal FormStatus As Integer, ByVal FormNummer As Integer, ByVal ExportTyp As Integer, ByVal Formatdatei As String) As Integer
            Dim t As New tblAuftrag_Formular_Export.Auftrag_Formular_ExportDataTable
            t.AddAuftrag_Formular_ExportRow(FormStatus, FormNummer, ExportTyp, Formatdatei)
            ' The single row is still Added, so Schreiben inserts it.
            Return Update(t.Rows(0))
        End Function

        Public Function Update(ByVal ParamArray dataRows() As DataRow) As Integer
            ' The rows are written as given: unchanged ones are skipped, and a changed key is
            ' found through its original value.
            Return Schreiben(Con, "Auftrag_Formular_Export", {"FormStatus", "FormNummer", "ExportTyp"}, dataRows)
        End Function

    End Class

End Namespace
