' Keeps the Artikel_ELS_Umbestellung pairs in a typed table and loads and saves them. The
' DataTable defines a from/to pair of Integer columns as its key plus one Byte column, and it
' yields typed rows through NewRowFromBuilder. The adapter fills a new table with GetData and
' passes edits to UpdateTable, using column strings that must match the table's definition.
Imports System.Data.SqlClient

Namespace Global.Belletra.Basis
    ''' <summary>
    ''' Typed DataSet of Artikel_ELS_Umbestellung (supplier redirections of the ELS orders, settings 010_BelletraProgrammeinstellungen), with the columns its callers use.
    ''' </summary>
    Partial Public Class tblArtikel_ELS_Umbestellung
        Inherits DataSet

        Public Sub New()
            Tables.Add(New Artikel_ELS_UmbestellungDataTable)
        End Sub

        Partial Public Class Artikel_ELS_UmbestellungDataTable
            Inherits TypedTableBase(Of Artikel_ELS_UmbestellungRow)

            Public Sub New()
                TableName = "Artikel_ELS_Umbestellung"
                Columns.Add("VonLieferant", GetType(Integer))
                Columns.Add("NachLieferant", GetType(Integer))
                ' Byte limits InBestellStapel to 0 through 255. The typed setter accepts only a
                ' Byte, so larger numbers cannot be assigned through it.
                Columns.Add("InBestellStapel", GetType(Byte))
                ' With this two-column key, one VonLieferant can appear with several NachLieferant
                ' values, but each exact pair only once. A repeated pair throws a
                ' ConstraintException when the row is added.
                PrimaryKey = {Columns("VonLieferant"), Columns("NachLieferant")}
            End Sub

            Public ReadOnly Property VonLieferantColumn As DataColumn
                Get
                    Return Columns("VonLieferant")
                End Get
            End Property

            Public ReadOnly Property NachLieferantColumn As DataColumn
                Get
                    Return Columns("NachLieferant")
                End Get
            End Property

            Public ReadOnly Property InBestellStapelColumn As DataColumn
                Get
                    Return Columns("InBestellStapel")
                End Get
            End Property

            Public Function NewArtikel_ELS_UmbestellungRow() As Artikel_ELS_UmbestellungRow
                Return CType(NewRow(), Artikel_ELS_UmbestellungRow)
            End Function

            Public Sub AddArtikel_ELS_UmbestellungRow(row As Artikel_ELS_UmbestellungRow)
                Rows.Add(row)
            End Sub

            Public Function FindByVonLieferantNachLieferant(VonLieferant As Integer, NachLieferant As Integer) As Artikel_ELS_UmbestellungRow
                ' The order must be VonLieferant first, then NachLieferant. With pairs (5, 7) and
                ' (5, 9) loaded, Find(5, 9) returns the second row and Find(9, 5) returns Nothing.
                Return CType(Rows.Find(New Object() {VonLieferant, NachLieferant}), Artikel_ELS_UmbestellungRow)
            End Function

            Protected Overrides Function NewRowFromBuilder(builder As DataRowBuilder) As DataRow
                Return New Artikel_ELS_UmbestellungRow(builder)
            End Function

            Protected Overrides Function GetRowType() As Type
                Return GetType(Artikel_ELS_UmbestellungRow)
            End Function
        End Class

        Partial Public Class Artikel_ELS_UmbestellungRow
            Inherits DataRow

            Friend Sub New(builder As DataRowBuilder)
                MyBase.New(builder)
            End Sub

            Public Property VonLieferant As Integer
                Get
                    Return If(IsNull("VonLieferant"), Nothing, CType(Me("VonLieferant"), Integer))
                End Get
                Set(value As Integer)
                    Me("VonLieferant") = value
                End Set
            End Property

            Public Property NachLieferant As Integer
                Get
                    Return If(IsNull("NachLieferant"), Nothing, CType(Me("NachLieferant"), Integer))
                End Get
                Set(value As Integer)
                    Me("NachLieferant") = value
                End Set
            End Property

            Public Property InBestellStapel As Byte
                Get
                    ' A null InBestellStapel reads as 0, the same as a stored 0. Use
                    ' IsNull("InBestellStapel") where the difference matters.
                    Return If(IsNull("InBestellStapel"), Nothing, CType(Me("InBestellStapel"), Byte))
                End Get
                Set(value As Byte)
                    Me("InBestellStapel") = value
                End Set
            End Property
        End Class
    End Class
End Namespace

Namespace Global.Belletra.Basis.tblArtikel_ELS_UmbestellungTableAdapters
    ''' <summary>Reads and writes Artikel_ELS_Umbestellung through the program's connection (SqlConnect).</summary>
    Partial Public Class Artikel_ELS_UmbestellungTableAdapter
        Inherits Global.Belletra.Basis.TypedTableAdapterBasis

        Public Sub New()
            ' The column string lists the same three columns as the DataTable constructor, and the
            ' key string matches its PrimaryKey.
            MyBase.New("Artikel_ELS_Umbestellung", "VonLieferant,NachLieferant,InBestellStapel", "VonLieferant,NachLieferant")
        End Sub

        Public Function GetData() As tblArtikel_ELS_Umbestellung.Artikel_ELS_UmbestellungDataTable
            Dim dt As New tblArtikel_ELS_Umbestellung.Artikel_ELS_UmbestellungDataTable
            ' A fresh table per call means callers can edit the result and hand it to Update
            ' without touching any other copy.
            FillWhere(dt, "")
            Return dt
        End Function

        Public Overloads Function Update(dataTable As tblArtikel_ELS_Umbestellung.Artikel_ELS_UmbestellungDataTable) As Integer
            Return UpdateTable(dataTable)
        End Function
    End Class
End Namespace
