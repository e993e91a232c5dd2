' Keeps the Artikel_StaffelRabatte_Global rows in a typed DataSet and reads or writes them through
' a table adapter. The DataSet holds one table with four columns, keyed by ID alone. The table's
' NewRowFromBuilder override makes every row an Artikel_StaffelRabatte_GlobalRow, and the typed
' accessors and FindByID rely on that. The adapter reads only through GetData, which fills a fresh
' table each call, and writes a changed table back through Update.
Imports System.Data.SqlClient

Namespace Global.Belletra.Basis
    ''' <summary>
    ''' Typed DataSet of Artikel_StaffelRabatte_Global (the global quantity discounts, settings 010_BelletraProgrammeinstellungen), with the columns its callers use.
    ''' </summary>
    Partial Public Class tblArtikel_Staffelrabatte_Global
        Inherits DataSet

        Public Sub New()
            ' One table is added, so Tables(0) is this typed table right after construction.
            Tables.Add(New Artikel_StaffelRabatte_GlobalDataTable)
        End Sub

        Partial Public Class Artikel_StaffelRabatte_GlobalDataTable
            Inherits TypedTableBase(Of Artikel_StaffelRabatte_GlobalRow)

            Public Sub New()
                TableName = "Artikel_StaffelRabatte_Global"
                Columns.Add("ID", GetType(Integer))
                ' AbMenge and Rabatt are Double columns, while RundungAuf is Integer, so
                ' fractional values survive only in the first two.
                Columns.Add("AbMenge", GetType(Double))
                Columns.Add("Rabatt", GetType(Double))
                Columns.Add("RundungAuf", GetType(Integer))
                ' ID alone is the key, so it is non-nullable and unique: adding a row with an
                ' existing ID throws a ConstraintException. AbMenge, Rabatt and RundungAuf may
                ' repeat or be null.
                PrimaryKey = {Columns("ID")}
            End Sub

            Public ReadOnly Property IDColumn As DataColumn
                Get
                    Return Columns("ID")
                End Get
            End Property

            Public ReadOnly Property AbMengeColumn As DataColumn
                Get
                    Return Columns("AbMenge")
                End Get
            End Property

            Public ReadOnly Property RabattColumn As DataColumn
                Get
                    Return Columns("Rabatt")
                End Get
            End Property

            Public ReadOnly Property RundungAufColumn As DataColumn
                Get
                    Return Columns("RundungAuf")
                End Get
            End Property

            Public Function NewArtikel_StaffelRabatte_GlobalRow() As Artikel_StaffelRabatte_GlobalRow
                ' The cast works because NewRow is routed through NewRowFromBuilder. The row stays
                ' detached until it is added.
                Return CType(NewRow(), Artikel_StaffelRabatte_GlobalRow)
            End Function

            Public Sub AddArtikel_StaffelRabatte_GlobalRow(row As Artikel_StaffelRabatte_GlobalRow)
                Rows.Add(row)
            End Sub

            Public Function FindByID(ID As Integer) As Artikel_StaffelRabatte_GlobalRow
                ' Returns Nothing rather than throwing when no row has that ID, for example
                ' FindByID(7) on a table whose IDs are 1 and 2.
                Return CType(Rows.Find(New Object() {ID}), Artikel_StaffelRabatte_GlobalRow)
            End Function

            Protected Overrides Function NewRowFromBuilder(builder As DataRowBuilder) As DataRow
                ' DataTable calls this for every row it creates, including rows filled from the
                ' database, so all rows are of the typed class.
                Return New Artikel_StaffelRabatte_GlobalRow(builder)
            End Function

            Protected Overrides Function GetRowType() As Type
                Return GetType(Artikel_StaffelRabatte_GlobalRow)
            End Function
        End Class

        Partial Public Class Artikel_StaffelRabatte_GlobalRow
            Inherits DataRow

            Friend Sub New(builder As DataRowBuilder)
                MyBase.New(builder)
            End Sub

            Public Property ID As Integer
                Get
                    ' A row in the table cannot have a null ID. A new detached row, however, reads
                    ' 0 here until ID is set, because Nothing converts to the Integer default.
                    Return If(IsNull("ID"), Nothing, CType(Me("ID"), Integer))
                End Get
                Set(value As Integer)
                    Me("ID") = value
                End Set
            End Property

            Public Property AbMenge As Double
                Get
                    ' A null AbMenge reads as 0.0, indistinguishable from a stored 0.0 unless
                    ' IsNull is checked; Rabatt and RundungAuf behave the same way.
                    Return If(IsNull("AbMenge"), Nothing, CType(Me("AbMenge"), Double))
                End Get
                Set(value As Double)
                    Me("AbMenge") = value
                End Set
            End Property

            Public Property Rabatt As Double
                Get
                    Return If(IsNull("Rabatt"), Nothing, CType(Me("Rabatt"), Double))
                End Get
                Set(value As Double)
                    Me("Rabatt") = value
                End Set
            End Property

            Public Property RundungAuf As Integer
                Get
                    Return If(IsNull("RundungAuf"), Nothing, CType(Me("RundungAuf"), Integer))
                End Get
                Set(value As Integer)
                    Me("RundungAuf") = value
                End Set
            End Property
        End Class
    End Class
End Namespace

Namespace Global.Belletra.Basis.tblArtikel_Staffelrabatte_GlobalTableAdapters
    ''' <summary>Reads and writes Artikel_StaffelRabatte_Global through the program's connection (SqlConnect).</summary>
    Partial Public Class Artikel_StaffelRabatte_GlobalTableAdapter
        Inherits Global.Belletra.Basis.TypedTableAdapterBasis

        Public Sub New()
            ' The column list and key mirror the DataTable's four columns and its ID key, in the
            ' same order.
            MyBase.New("Artikel_StaffelRabatte_Global", "ID,AbMenge,Rabatt,RundungAuf", "ID")
        End Sub

        Public Function GetData() As tblArtikel_Staffelrabatte_Global.Artikel_StaffelRabatte_GlobalDataTable
            Dim dt As New tblArtikel_Staffelrabatte_Global.Artikel_StaffelRabatte_GlobalDataTable
            ' Passes an empty condition; this adapter has no filtered read.
            FillWhere(dt, "")
            Return dt
        End Function

        Public Overloads Function Update(dataTable As tblArtikel_Staffelrabatte_Global.Artikel_StaffelRabatte_GlobalDataTable) As Integer
            ' Returns the count that UpdateTable reports for the rows of this table.
            Return UpdateTable(dataTable)
        End Function
    End Class
End Namespace
