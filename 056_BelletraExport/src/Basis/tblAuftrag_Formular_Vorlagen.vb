' Keeps the form templates as rows keyed by form number and template text together, and moves them
' between memory and the database. The DataSet creates one typed table, and the row class reads
' its two columns. The adapter fills new tables, either whole or for one form, and writes edited
' tables back through Update. A row is identified by the pair of columns, so lookups need both
' values.
Imports System.Data.SqlClient

Namespace Global.Belletra.Basis
    ''' <summary>
    ''' Typed DataSet of Auftrag_Formular_Vorlagen (the print templates of each form, settings 010_BelletraProgrammeinstellungen), with the columns its callers use.
    ''' </summary>
    Partial Public Class tblAuftrag_Formular_Vorlagen
        Inherits DataSet

        Public Sub New()
            Tables.Add(New Auftrag_Formular_VorlagenDataTable)
        End Sub

        Partial Public Class Auftrag_Formular_VorlagenDataTable
            Inherits TypedTableBase(Of Auftrag_Formular_VorlagenRow)

            Public Sub New()
                TableName = "Auftrag_Formular_Vorlagen"
                Columns.Add("FormularNr", GetType(Integer))
                Columns.Add("FormularText", GetType(String))
                ' The key spans both columns, so one form may own several templates but each text
                ' only once per form. For example, (3, "A") and (3, "B") can coexist, while adding
                ' (3, "A") again throws a ConstraintException. Neither column may be null.
                PrimaryKey = {Columns("FormularNr"), Columns("FormularText")}
            End Sub

            Public ReadOnly Property FormularNrColumn As DataColumn
                Get
                    Return Columns("FormularNr")
                End Get
            End Property

            Public ReadOnly Property FormularTextColumn As DataColumn
                Get
                    Return Columns("FormularText")
                End Get
            End Property

            Public Function NewAuftrag_Formular_VorlagenRow() As Auftrag_Formular_VorlagenRow
                Return CType(NewRow(), Auftrag_Formular_VorlagenRow)
            End Function

            Public Sub AddAuftrag_Formular_VorlagenRow(row As Auftrag_Formular_VorlagenRow)
                Rows.Add(row)
            End Sub

            Public Function FindByFormularNrFormularText(FormularNr As Integer, FormularText As String) As Auftrag_Formular_VorlagenRow
                ' Key values are given in the order of the PrimaryKey array, number first. Nothing
                ' comes back when the pair is missing.
                Return CType(Rows.Find(New Object() {FormularNr, FormularText}), Auftrag_Formular_VorlagenRow)
            End Function

            Protected Overrides Function NewRowFromBuilder(builder As DataRowBuilder) As DataRow
                Return New Auftrag_Formular_VorlagenRow(builder)
            End Function

            Protected Overrides Function GetRowType() As Type
                Return GetType(Auftrag_Formular_VorlagenRow)
            End Function
        End Class

        Partial Public Class Auftrag_Formular_VorlagenRow
            Inherits DataRow

            Friend Sub New(builder As DataRowBuilder)
                MyBase.New(builder)
            End Sub

            Public Property FormularNr As Integer
                Get
                    ' A null FormularNr, as on a new row before it is set, reads as 0 because
                    ' Nothing converts to an Integer's default.
                    Return If(IsNull("FormularNr"), Nothing, CType(Me("FormularNr"), Integer))
                End Get
                Set(value As Integer)
                    Me("FormularNr") = value
                End Set
            End Property

            Public Property FormularText As String
                Get
                    Return If(IsNull("FormularText"), Nothing, CType(Me("FormularText"), String))
                End Get
                Set(value As String)
                    Me("FormularText") = value
                End Set
            End Property
        End Class
    End Class
End Namespace

Namespace Global.Belletra.Basis.tblAuftrag_Formular_VorlagenTableAdapters
    ''' <summary>Reads and writes Auftrag_Formular_Vorlagen through the program's connection (SqlConnect).</summary>
    Partial Public Class Auftrag_Formular_VorlagenTableAdapter
        Inherits Global.Belletra.Basis.TypedTableAdapterBasis

        Public Sub New()
            ' The key list names both columns, in the same order as the DataTable's PrimaryKey.
            MyBase.New("Auftrag_Formular_Vorlagen", "FormularNr,FormularText", "FormularNr,FormularText")
        End Sub

        Public Function GetDataByFormularNr(FormularNr As Integer) As tblAuftrag_Formular_Vorlagen.Auftrag_Formular_VorlagenDataTable
            Dim dt As New tblAuftrag_Formular_Vorlagen.Auftrag_Formular_VorlagenDataTable
            ' The form number is passed as the named parameter @FormularNr, not inside the SQL
            ' text. For 3, the result holds only that form's templates, for example both (3, "A")
            ' and (3, "B").
            FillWhere(dt, "[FormularNr]=@FormularNr", "@FormularNr", FormularNr)
            Return dt
        End Function

        Public Function GetData() As tblAuftrag_Formular_Vorlagen.Auftrag_Formular_VorlagenDataTable
            Dim dt As New tblAuftrag_Formular_Vorlagen.Auftrag_Formular_VorlagenDataTable
            FillWhere(dt, "")
            Return dt
        End Function

        Public Overloads Function Update(dataTable As tblAuftrag_Formular_Vorlagen.Auftrag_Formular_VorlagenDataTable) As Integer
            Return UpdateTable(dataTable)
        End Function
    End Class
End Namespace
