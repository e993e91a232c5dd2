' Keeps the booking reasons in a typed table whose only column, Buchungsgrund, is also its primary
' key, and moves them to and from the database. The DataSet creates the table, and the table's
' NewRowFromBuilder override makes NewRow return Artikel_BuchungsbemerkungenRow objects. The table
' adapter gives TypedTableAdapterBasis the table name, the column and the key, and GetData and
' Update go through the base class's FillWhere and UpdateTable.
Imports System.Data.SqlClient

Namespace Global.Belletra.Basis
    ''' <summary>
    ''' Typed DataSet of Artikel_Buchungsbemerkungen (the reasons for stock bookings, settings 010_BelletraProgrammeinstellungen), with the columns its callers use.
    ''' </summary>
    Partial Public Class tbl_Artikel_Buchungsbemerkungen
        Inherits DataSet

        Public Sub New()
            Tables.Add(New Artikel_BuchungsbemerkungenDataTable)
        End Sub

        Partial Public Class Artikel_BuchungsbemerkungenDataTable
            Inherits TypedTableBase(Of Artikel_BuchungsbemerkungenRow)

            Public Sub New()
                TableName = "Artikel_Buchungsbemerkungen"
                Columns.Add("Buchungsgrund", GetType(String))
                ' Because the text itself is the key, adding a reason already present throws a
                ' ConstraintException; by default key comparisons ignore letter case, so "abc" and
                ' "ABC" collide.
                PrimaryKey = {Columns("Buchungsgrund")}
            End Sub

            Public ReadOnly Property BuchungsgrundColumn As DataColumn
                Get
                    Return Columns("Buchungsgrund")
                End Get
            End Property

            Public Function NewArtikel_BuchungsbemerkungenRow() As Artikel_BuchungsbemerkungenRow
                Return CType(NewRow(), Artikel_BuchungsbemerkungenRow)
            End Function

            Public Sub AddArtikel_BuchungsbemerkungenRow(row As Artikel_BuchungsbemerkungenRow)
                Rows.Add(row)
            End Sub

            Public Function FindByBuchungsgrund(Buchungsgrund As String) As Artikel_BuchungsbemerkungenRow
                ' Returns Nothing when no row has this text; the match follows the same case rule
                ' as the key.
                Return CType(Rows.Find(New Object() {Buchungsgrund}), Artikel_BuchungsbemerkungenRow)
            End Function

            Protected Overrides Function NewRowFromBuilder(builder As DataRowBuilder) As DataRow
                Return New Artikel_BuchungsbemerkungenRow(builder)
            End Function

            Protected Overrides Function GetRowType() As Type
                Return GetType(Artikel_BuchungsbemerkungenRow)
            End Function
        End Class

        Partial Public Class Artikel_BuchungsbemerkungenRow
            Inherits DataRow

            Friend Sub New(builder As DataRowBuilder)
                MyBase.New(builder)
            End Sub

            Public Property Buchungsgrund As String
                Get
                    ' A DBNull value reads as a null reference; a row already in the table can't
                    ' hold DBNull here, since key columns disallow nulls.
                    Return If(IsNull("Buchungsgrund"), Nothing, CType(Me("Buchungsgrund"), String))
                End Get
                Set(value As String)
                    Me("Buchungsgrund") = value
                End Set
            End Property
        End Class
    End Class
End Namespace

Namespace Global.Belletra.Basis.tbl_Artikel_BuchungsbemerkungenTableAdapters
    ''' <summary>Reads and writes Artikel_Buchungsbemerkungen through the program's connection (SqlConnect).</summary>
    Partial Public Class Artikel_BuchungsbemerkungenTableAdapter
        Inherits Global.Belletra.Basis.TypedTableAdapterBasis

        Public Sub New()
            ' The column list and the key are the same single column, Buchungsgrund.
            MyBase.New("Artikel_Buchungsbemerkungen", "Buchungsgrund", "Buchungsgrund")
        End Sub

        Public Function GetData() As tbl_Artikel_Buchungsbemerkungen.Artikel_BuchungsbemerkungenDataTable
            Dim dt As New tbl_Artikel_Buchungsbemerkungen.Artikel_BuchungsbemerkungenDataTable
            ' Each call fills a new table and passes no condition text or parameter pairs to
            ' FillWhere.
            FillWhere(dt, "")
            Return dt
        End Function

        Public Overloads Function Update(dataTable As tbl_Artikel_Buchungsbemerkungen.Artikel_BuchungsbemerkungenDataTable) As Integer
            Return UpdateTable(dataTable)
        End Function
    End Class
End Namespace
