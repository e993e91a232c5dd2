' Loads and saves the country names as a typed DataSet with one table keyed by the country code
' LKZ. The row class exposes the code and its name as strings. The adapter fills a new table from
' Länderbezeichnungen and writes changes back through Update. Lookups use FindByLKZ on a table
' returned by GetData.
Imports System.Data.SqlClient

Namespace Global.Belletra.Basis
    ''' <summary>
    ''' Typed DataSet of Länderbezeichnungen (the country names, settings 010_BelletraProgrammeinstellungen), with the columns its callers use.
    ''' </summary>
    Partial Public Class tblLänderbezeichnungen
        Inherits DataSet

        Public Sub New()
            Tables.Add(New LänderbezeichnungenDataTable)
        End Sub

        Partial Public Class LänderbezeichnungenDataTable
            Inherits TypedTableBase(Of LänderbezeichnungenRow)

            Public Sub New()
                TableName = "Länderbezeichnungen"
                Columns.Add("LKZ", GetType(String))
                Columns.Add("Bezeichnung", GetType(String))
                ' LKZ must be unique and non-null. DataTable comparisons ignore case by default,
                ' so "de" and "DE" count as one key, and adding the second throws a
                ' ConstraintException.
                PrimaryKey = {Columns("LKZ")}
            End Sub

            Public ReadOnly Property LKZColumn As DataColumn
                Get
                    Return Columns("LKZ")
                End Get
            End Property

            Public ReadOnly Property BezeichnungColumn As DataColumn
                Get
                    Return Columns("Bezeichnung")
                End Get
            End Property

            Public Function NewLänderbezeichnungenRow() As LänderbezeichnungenRow
                Return CType(NewRow(), LänderbezeichnungenRow)
            End Function

            Public Sub AddLänderbezeichnungenRow(row As LänderbezeichnungenRow)
                Rows.Add(row)
            End Sub

            Public Function FindByLKZ(LKZ As String) As LänderbezeichnungenRow
                ' Uses the same case-insensitive comparison, so FindByLKZ("de") returns the row
                ' stored as "DE"; a code not in the table gives Nothing.
                Return CType(Rows.Find(New Object() {LKZ}), LänderbezeichnungenRow)
            End Function

            Protected Overrides Function NewRowFromBuilder(builder As DataRowBuilder) As DataRow
                Return New LänderbezeichnungenRow(builder)
            End Function

            Protected Overrides Function GetRowType() As Type
                Return GetType(LänderbezeichnungenRow)
            End Function
        End Class

        Partial Public Class LänderbezeichnungenRow
            Inherits DataRow

            Friend Sub New(builder As DataRowBuilder)
                MyBase.New(builder)
            End Sub

            Public Property LKZ As String
                Get
                    ' Returns Nothing for a null code instead of throwing on the DBNull cast.
                    Return If(IsNull("LKZ"), Nothing, CType(Me("LKZ"), String))
                End Get
                Set(value As String)
                    Me("LKZ") = value
                End Set
            End Property

            Public Property Bezeichnung As String
                Get
                    ' A country without a stored name reads as Nothing, not as an empty string.
                    Return If(IsNull("Bezeichnung"), Nothing, CType(Me("Bezeichnung"), String))
                End Get
                Set(value As String)
                    Me("Bezeichnung") = value
                End Set
            End Property
        End Class
    End Class
End Namespace

Namespace Global.Belletra.Basis.tblLänderbezeichnungenTableAdapters
    ''' <summary>Reads and writes Länderbezeichnungen through the program's connection (SqlConnect).</summary>
    Partial Public Class LänderbezeichnungenTableAdapter
        Inherits Global.Belletra.Basis.TypedTableAdapterBasis

        Public Sub New()
            ' The database table name, the column list and the key list are passed as
            ' comma-separated strings, spelled the same as the DataTable's columns.
            MyBase.New("Länderbezeichnungen", "LKZ,Bezeichnung", "LKZ")
        End Sub

        Public Function GetData() As tblLänderbezeichnungen.LänderbezeichnungenDataTable
            Dim dt As New tblLänderbezeichnungen.LänderbezeichnungenDataTable
            ' Each call creates and fills a new table, so edits made to an earlier table do not
            ' appear here until Update has written them.
            FillWhere(dt, "")
            Return dt
        End Function

        Public Overloads Function Update(dataTable As tblLänderbezeichnungen.LänderbezeichnungenDataTable) As Integer
            Return UpdateTable(dataTable)
        End Function
    End Class
End Namespace
