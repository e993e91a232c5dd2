' Keeps the sayings of the day as typed rows and moves them to and from the database table
' SpruchDesTages. The DataSet builds one typed table with an ID key and a Spruch text column. Its
' rows read those columns by name. The table adapter loads a fresh table or saves a changed one
' through its base class.
Imports System.Data.SqlClient

Namespace Global.Belletra.Basis
    ''' <summary>
    ''' Typed DataSet of SpruchDesTages (the sayings of the day, settings 010_BelletraProgrammeinstellungen), with the columns its callers use.
    ''' </summary>
    Partial Public Class tbl_SpruchDesTages
        Inherits DataSet

        Public Sub New()
            Tables.Add(New SpruchDesTagesDataTable)
        End Sub

        Partial Public Class SpruchDesTagesDataTable
            Inherits TypedTableBase(Of SpruchDesTagesRow)

            Public Sub New()
                TableName = "SpruchDesTages"
                Columns.Add("ID", GetType(Integer))
                Columns.Add("Spruch", GetType(String))
                ' The key makes ID unique and lets FindByID use Rows.Find; adding a row whose ID
                ' is already present throws a ConstraintException.
                PrimaryKey = {Columns("ID")}
            End Sub

            Public ReadOnly Property IDColumn As DataColumn
                Get
                    Return Columns("ID")
                End Get
            End Property

            Public ReadOnly Property SpruchColumn As DataColumn
                Get
                    Return Columns("Spruch")
                End Get
            End Property

            Public Function NewSpruchDesTagesRow() As SpruchDesTagesRow
                ' The cast holds because NewRowFromBuilder makes NewRow build SpruchDesTagesRow
                ' objects; the row is detached until AddSpruchDesTagesRow.
                Return CType(NewRow(), SpruchDesTagesRow)
            End Function

            Public Sub AddSpruchDesTagesRow(row As SpruchDesTagesRow)
                Rows.Add(row)
            End Sub

            Public Function FindByID(ID As Integer) As SpruchDesTagesRow
                ' Gives Nothing when no row has that ID.
                Return CType(Rows.Find(New Object() {ID}), SpruchDesTagesRow)
            End Function

            Protected Overrides Function NewRowFromBuilder(builder As DataRowBuilder) As DataRow
                Return New SpruchDesTagesRow(builder)
            End Function

            Protected Overrides Function GetRowType() As Type
                Return GetType(SpruchDesTagesRow)
            End Function
        End Class

        Partial Public Class SpruchDesTagesRow
            Inherits DataRow

            Friend Sub New(builder As DataRowBuilder)
                MyBase.New(builder)
            End Sub

            Public Property ID As Integer
                Get
                    ' A DBNull ID reads as 0, because Nothing converts to 0 in an Integer
                    ' property.
                    Return If(IsNull("ID"), Nothing, CType(Me("ID"), Integer))
                End Get
                Set(value As Integer)
                    Me("ID") = value
                End Set
            End Property

            Public Property Spruch As String
                Get
                    ' A null Spruch reads as Nothing; there is no IsSpruchNull, so callers cannot
                    ' tell it from other cases here.
                    Return If(IsNull("Spruch"), Nothing, CType(Me("Spruch"), String))
                End Get
                Set(value As String)
                    Me("Spruch") = value
                End Set
            End Property
        End Class
    End Class
End Namespace

Namespace Global.Belletra.Basis.tbl_SpruchDesTagesTableAdapters
    ''' <summary>Reads and writes SpruchDesTages through the program's connection (SqlConnect).</summary>
    Partial Public Class SpruchDesTagesTableAdapter
        Inherits Global.Belletra.Basis.TypedTableAdapterBasis

        Public Sub New()
            ' These names must match the columns of SpruchDesTagesDataTable; renaming one side
            ' alone puts them out of step.
            MyBase.New("SpruchDesTages", "ID,Spruch", "ID")
        End Sub

        Public Function GetData() As tbl_SpruchDesTages.SpruchDesTagesDataTable
            Dim dt As New tbl_SpruchDesTages.SpruchDesTagesDataTable
            ' Each call builds a new table, so rows or changes from an earlier GetData are not
            ' carried over.
            FillWhere(dt, "")
            Return dt
        End Function

        Public Overloads Function Update(dataTable As tbl_SpruchDesTages.SpruchDesTagesDataTable) As Integer
            Return UpdateTable(dataTable)
        End Function
    End Class
End Namespace
