' Keeps the steps of Artikel_WareneingangWizzard, each a SortID, an AktionsTyp and a Beschreibung,
' in a DataSet whose single table is keyed on the pair SortID and AktionsTyp. The adapter gives
' TypedTableAdapterBasis the three columns and the two key columns. GetData loads every row
' through FillWhere with an empty condition, and Update hands an edited table to UpdateTable.
' FindBySortIDAktionsTyp looks a step up by both parts of the key, in the order the PrimaryKey
' lists them.
Imports System.Data.SqlClient

Namespace Global.Belletra.Basis
    ''' <summary>
    ''' Typed DataSet of Artikel_WareneingangWizzard (the steps of the goods-receipt routing slip, settings 010_BelletraProgrammeinstellungen), with the columns its callers use.
    ''' </summary>
    Partial Public Class tblArtikelWareneingangWizzard
        Inherits DataSet

        Public Sub New()
            Tables.Add(New Artikel_WareneingangWizzardDataTable)
        End Sub

        Partial Public Class Artikel_WareneingangWizzardDataTable
            Inherits TypedTableBase(Of Artikel_WareneingangWizzardRow)

            Public Sub New()
                TableName = "Artikel_WareneingangWizzard"
                Columns.Add("SortID", GetType(Integer))
                Columns.Add("AktionsTyp", GetType(Integer))
                Columns.Add("Beschreibung", GetType(String))
                ' The key is the pair, so rows (1, 2) and (1, 3) may coexist, but adding a second
                ' (1, 2) throws a ConstraintException. Neither part may be NULL.
                PrimaryKey = {Columns("SortID"), Columns("AktionsTyp")}
            End Sub

            Public ReadOnly Property SortIDColumn As DataColumn
                Get
                    Return Columns("SortID")
                End Get
            End Property

            Public ReadOnly Property AktionsTypColumn As DataColumn
                Get
                    Return Columns("AktionsTyp")
                End Get
            End Property

            Public ReadOnly Property BeschreibungColumn As DataColumn
                Get
                    Return Columns("Beschreibung")
                End Get
            End Property

            Public Function NewArtikel_WareneingangWizzardRow() As Artikel_WareneingangWizzardRow
                Return CType(NewRow(), Artikel_WareneingangWizzardRow)
            End Function

            Public Sub AddArtikel_WareneingangWizzardRow(row As Artikel_WareneingangWizzardRow)
                Rows.Add(row)
            End Sub

            Public Function FindBySortIDAktionsTyp(SortID As Integer, AktionsTyp As Integer) As Artikel_WareneingangWizzardRow
                ' The values must follow the PrimaryKey order, SortID first. Swapped arguments
                ' look up a different pair, so (2, 1) does not find the row (1, 2). Nothing is
                ' returned when no row matches.
                Return CType(Rows.Find(New Object() {SortID, AktionsTyp}), Artikel_WareneingangWizzardRow)
            End Function

            Protected Overrides Function NewRowFromBuilder(builder As DataRowBuilder) As DataRow
                Return New Artikel_WareneingangWizzardRow(builder)
            End Function

            Protected Overrides Function GetRowType() As Type
                Return GetType(Artikel_WareneingangWizzardRow)
            End Function
        End Class

        Partial Public Class Artikel_WareneingangWizzardRow
            Inherits DataRow

            Friend Sub New(builder As DataRowBuilder)
                MyBase.New(builder)
            End Sub

            Public Property SortID As Integer
                Get
                    ' NULL reads as 0, which cannot be told apart from a stored 0 through this
                    ' property.
                    Return If(IsNull("SortID"), Nothing, CType(Me("SortID"), Integer))
                End Get
                Set(value As Integer)
                    Me("SortID") = value
                End Set
            End Property

            Public Property AktionsTyp As Integer
                Get
                    Return If(IsNull("AktionsTyp"), Nothing, CType(Me("AktionsTyp"), Integer))
                End Get
                Set(value As Integer)
                    Me("AktionsTyp") = value
                End Set
            End Property

            Public Property Beschreibung As String
                Get
                    ' A NULL description reads as Nothing.
                    Return If(IsNull("Beschreibung"), Nothing, CType(Me("Beschreibung"), String))
                End Get
                Set(value As String)
                    Me("Beschreibung") = value
                End Set
            End Property
        End Class
    End Class
End Namespace

Namespace Global.Belletra.Basis.tblArtikelWareneingangWizzardTableAdapters
    ''' <summary>Reads and writes Artikel_WareneingangWizzard through the program's connection (SqlConnect).</summary>
    Partial Public Class Artikel_WareneingangWizzardTableAdapter
        Inherits Global.Belletra.Basis.TypedTableAdapterBasis

        Public Sub New()
            ' The key argument lists both columns in the same order as the DataTable's PrimaryKey.
            MyBase.New("Artikel_WareneingangWizzard", "SortID,AktionsTyp,Beschreibung", "SortID,AktionsTyp")
        End Sub

        Public Function GetData() As tblArtikelWareneingangWizzard.Artikel_WareneingangWizzardDataTable
            Dim dt As New tblArtikelWareneingangWizzard.Artikel_WareneingangWizzardDataTable
            FillWhere(dt, "")
            ' The DataTable does not sort by SortID, so callers needing step order must sort the
            ' rows or use a DataView.
            Return dt
        End Function

        Public Overloads Function Update(dataTable As tblArtikelWareneingangWizzard.Artikel_WareneingangWizzardDataTable) As Integer
            Return UpdateTable(dataTable)
        End Function
    End Class
End Namespace
