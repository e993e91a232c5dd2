' Reads and writes the help texts of the variables and fields of one form type in
' Druck_Formulartypen_VarFields_Hilfe. A row is keyed by form type and field name. Every call
' opens its own new connection through Lesen or Schreiben.
Namespace tblDruck_Formulartypen_VarFields_HilfeTableAdapters

    ''' <summary>
    ''' The help texts of the variables and fields of one form type (table
    ''' Druck_Formulartypen_VarFields_Hilfe): read by form type, new and changed rows written back.
    ''' </summary>
    Public Class Druck_Formulartypen_VarFields_HilfeTableAdapter
        Inherits System.ComponentModel.Component

        Public Function GetDataByFormTypID(ByVal FormTypID As Integer) As tblDruck_Formulartypen_VarFields_Hilfe.Druck_Formulartypen_VarFields_HilfeDataTable
            Return Lesen(New tblDruck_Formulartypen_VarFields_Hilfe.Druck_Formulartypen_VarFields_HilfeDataTable, New SqlClient.SqlConnection(Quatero.Basis.Datenbank.SqlConnect.GetConnectionString),
                         "SELECT FormTypID, FeldName, Beschreibung FROM Druck_Formulartypen_VarFields_Hilfe WHERE FormTypID = @p0", FormTypID)
        End Function

        Public Function Update(ByVal dataTable As DataTable) As Integer
            ' Added, changed and deleted rows are picked, including the deleted ones that a plain
            ' Select hides, and then written through the row overload.
            Return Update(dataTable.Select("", "", DataViewRowState.Added Or DataViewRowState.ModifiedCurrent Or DataViewRowState.Deleted))
        End Function

        Public Function Update(ByVal ParamArray dataRows() As DataRow) As Integer
            ' A field's text is found by its original form type and field name, so renaming a
            ' field updates its existing row.
            Return Schreiben(New SqlClient.SqlConnection(Quatero.Basis.Datenbank.SqlConnect.GetConnectionString), "Druck_Formulartypen_VarFields_Hilfe", {"FormTypID", "FeldName"}, dataRows)
        End Function

    End Class

End Namespace
