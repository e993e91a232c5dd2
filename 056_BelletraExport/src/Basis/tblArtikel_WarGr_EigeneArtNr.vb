' Holds the product-group table in memory and moves it to and from the database. The typed DataSet
' builds one DataTable whose rows expose the two string columns. The table adapter fills a new
' copy of that table and writes its changes back. Callers get a table from GetData, edit, add or
' look up rows by WarGr, and then pass the same table to Update. The DataTable's TableName and the
' adapter's database table name are both Artikel_WarGr_EigeneArtNr.
Imports System.Data.SqlClient

Namespace Global.Belletra.Basis
    ''' <summary>
    ''' Typed DataSet of Artikel_WarGr_EigeneArtNr (own article number ranges per product group, settings 010_BelletraProgrammeinstellungen), with the columns its callers use.
    ''' </summary>
    Partial Public Class tblArtikel_WarGr_EigeneArtNr
        Inherits DataSet

        Public Sub New()
            ' The DataSet owns exactly one table, created here; the adapter below builds its own
            ' standalone tables instead of using this one.
            Tables.Add(New Artikel_WarGr_EigeneArtNrDataTable)
        End Sub

        Partial Public Class Artikel_WarGr_EigeneArtNrDataTable
            Inherits TypedTableBase(Of Artikel_WarGr_EigeneArtNrRow)

            Public Sub New()
                TableName = "Artikel_WarGr_EigeneArtNr"
                Columns.Add("WarGr", GetType(String))
                Columns.Add("AnfangEigeneArtikelNummer", GetType(String))
                ' WarGr is the key, so it must be unique and non-null. DataTable comparisons
                ' ignore case by default, so "a1" and "A1" count as the same key, and adding the
                ' second throws a ConstraintException.
                PrimaryKey = {Columns("WarGr")}
            End Sub

            Public ReadOnly Property WarGrColumn As DataColumn
                Get
                    Return Columns("WarGr")
                End Get
            End Property

            Public ReadOnly Property AnfangEigeneArtikelNummerColumn As DataColumn
                Get
                    Return Columns("AnfangEigeneArtikelNummer")
                End Get
            End Property

            Public Function NewArtikel_WarGr_EigeneArtNrRow() As Artikel_WarGr_EigeneArtNrRow
                ' NewRow calls NewRowFromBuilder, which returns the typed row, so this cast
                ' succeeds. The row stays detached until AddArtikel_WarGr_EigeneArtNrRow adds it.
                Return CType(NewRow(), Artikel_WarGr_EigeneArtNrRow)
            End Function

            Public Sub AddArtikel_WarGr_EigeneArtNrRow(row As Artikel_WarGr_EigeneArtNrRow)
                Rows.Add(row)
            End Sub

            Public Function FindByWarGr(WarGr As String) As Artikel_WarGr_EigeneArtNrRow
                ' Find uses the primary key set in the constructor, compares case-insensitively,
                ' and returns Nothing when no row has this WarGr.
                Return CType(Rows.Find(New Object() {WarGr}), Artikel_WarGr_EigeneArtNrRow)
            End Function

            Protected Overrides Function NewRowFromBuilder(builder As DataRowBuilder) As DataRow
                Return New Artikel_WarGr_EigeneArtNrRow(builder)
            End Function

            Protected Overrides Function GetRowType() As Type
                Return GetType(Artikel_WarGr_EigeneArtNrRow)
            End Function
        End Class

        Partial Public Class Artikel_WarGr_EigeneArtNrRow
            Inherits DataRow

            Friend Sub New(builder As DataRowBuilder)
                MyBase.New(builder)
            End Sub

            Public Property WarGr As String
                Get
                    ' A DBNull value reads as Nothing instead of throwing an InvalidCastException.
                    Return If(IsNull("WarGr"), Nothing, CType(Me("WarGr"), String))
                End Get
                Set(value As String)
                    Me("WarGr") = value
                End Set
            End Property

            Public Property AnfangEigeneArtikelNummer As String
                Get
                    Return If(IsNull("AnfangEigeneArtikelNummer"), Nothing, CType(Me("AnfangEigeneArtikelNummer"), String))
                End Get
                Set(value As String)
                    Me("AnfangEigeneArtikelNummer") = value
                End Set
            End Property
        End Class
    End Class
End Namespace

Namespace Global.Belletra.Basis.tblArtikel_WarGr_EigeneArtNrTableAdapters
    ''' <summary>Reads and writes Artikel_WarGr_EigeneArtNr through the program's connection (SqlConnect).</summary>
    Partial Public Class Artikel_WarGr_EigeneArtNrTableAdapter
        Inherits Global.Belletra.Basis.TypedTableAdapterBasis

        Public Sub New()
            MyBase.New("Artikel_WarGr_EigeneArtNr", "WarGr,AnfangEigeneArtikelNummer", "WarGr")
        End Sub

        Public Function GetData() As tblArtikel_WarGr_EigeneArtNr.Artikel_WarGr_EigeneArtNrDataTable
            Dim dt As New tblArtikel_WarGr_EigeneArtNr.Artikel_WarGr_EigeneArtNrDataTable
            ' Each call reads into a new table, so tables returned by earlier calls are not
            ' refreshed.
            FillWhere(dt, "")
            Return dt
        End Function

        Public Overloads Function Update(dataTable As tblArtikel_WarGr_EigeneArtNr.Artikel_WarGr_EigeneArtNrDataTable) As Integer
            Return UpdateTable(dataTable)
        End Function
    End Class
End Namespace
