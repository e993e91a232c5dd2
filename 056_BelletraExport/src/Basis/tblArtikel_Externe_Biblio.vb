' Keeps Artikel_Externe_Biblio rows in a typed table keyed by ProgID, BiblioTyp and BiblioSortID,
' with SortID as the only non-key column. The adapter can fill a table with all of the read rows
' through GetData, or with the rows of one ProgID through GetDataByProgID. Update writes a changed
' table back through UpdateTable. The column names in the adapter's constructor repeat those of
' the DataTable and its key.
Imports System.Data.SqlClient

Namespace Global.Belletra.Basis
    ''' <summary>
    ''' Typed DataSet of Artikel_Externe_Biblio (the order of the external bibliographies, settings 010_BelletraProgrammeinstellungen), with the columns its callers use.
    ''' </summary>
    Partial Public Class tblArtikel_Externe_Biblio
        Inherits DataSet

        Public Sub New()
            Tables.Add(New Artikel_Externe_BiblioDataTable)
        End Sub

        Partial Public Class Artikel_Externe_BiblioDataTable
            Inherits TypedTableBase(Of Artikel_Externe_BiblioRow)

            Public Sub New()
                TableName = "Artikel_Externe_Biblio"
                Columns.Add("ProgID", GetType(String))
                Columns.Add("BiblioTyp", GetType(Integer))
                Columns.Add("BiblioSortID", GetType(Integer))
                Columns.Add("SortID", GetType(Integer))
                ' The key allows several rows per ProgID and BiblioTyp as long as their
                ' BiblioSortID differs. SortID is outside the key, so two rows may share a SortID.
                PrimaryKey = {Columns("ProgID"), Columns("BiblioTyp"), Columns("BiblioSortID")}
            End Sub

            Public ReadOnly Property ProgIDColumn As DataColumn
                Get
                    Return Columns("ProgID")
                End Get
            End Property

            Public ReadOnly Property BiblioTypColumn As DataColumn
                Get
                    Return Columns("BiblioTyp")
                End Get
            End Property

            Public ReadOnly Property BiblioSortIDColumn As DataColumn
                Get
                    Return Columns("BiblioSortID")
                End Get
            End Property

            Public ReadOnly Property SortIDColumn As DataColumn
                Get
                    Return Columns("SortID")
                End Get
            End Property

            Public Function NewArtikel_Externe_BiblioRow() As Artikel_Externe_BiblioRow
                Return CType(NewRow(), Artikel_Externe_BiblioRow)
            End Function

            Public Sub AddArtikel_Externe_BiblioRow(row As Artikel_Externe_BiblioRow)
                Rows.Add(row)
            End Sub

            Public Function FindByProgIDBiblioTypBiblioSortID(ProgID As String, BiblioTyp As Integer, BiblioSortID As Integer) As Artikel_Externe_BiblioRow
                ' The arguments go in key order: ProgID, BiblioTyp, BiblioSortID. A missing
                ' combination yields Nothing.
                Return CType(Rows.Find(New Object() {ProgID, BiblioTyp, BiblioSortID}), Artikel_Externe_BiblioRow)
            End Function

            Protected Overrides Function NewRowFromBuilder(builder As DataRowBuilder) As DataRow
                Return New Artikel_Externe_BiblioRow(builder)
            End Function

            Protected Overrides Function GetRowType() As Type
                Return GetType(Artikel_Externe_BiblioRow)
            End Function
        End Class

        Partial Public Class Artikel_Externe_BiblioRow
            Inherits DataRow

            Friend Sub New(builder As DataRowBuilder)
                MyBase.New(builder)
            End Sub

            Public Property ProgID As String
                Get
                    Return If(IsNull("ProgID"), Nothing, CType(Me("ProgID"), String))
                End Get
                Set(value As String)
                    Me("ProgID") = value
                End Set
            End Property

            Public Property BiblioTyp As Integer
                Get
                    Return If(IsNull("BiblioTyp"), Nothing, CType(Me("BiblioTyp"), Integer))
                End Get
                Set(value As Integer)
                    Me("BiblioTyp") = value
                End Set
            End Property

            Public Property BiblioSortID As Integer
                Get
                    Return If(IsNull("BiblioSortID"), Nothing, CType(Me("BiblioSortID"), Integer))
                End Get
                Set(value As Integer)
                    Me("BiblioSortID") = value
                End Set
            End Property

            Public Property SortID As Integer
                Get
                    ' A null SortID reads as 0, the same as a stored 0.
                    Return If(IsNull("SortID"), Nothing, CType(Me("SortID"), Integer))
                End Get
                Set(value As Integer)
                    Me("SortID") = value
                End Set
            End Property
        End Class
    End Class
End Namespace

Namespace Global.Belletra.Basis.tblArtikel_Externe_BiblioTableAdapters
    ''' <summary>Reads and writes Artikel_Externe_Biblio through the program's connection (SqlConnect).</summary>
    Partial Public Class Artikel_Externe_BiblioTableAdapter
        Inherits Global.Belletra.Basis.TypedTableAdapterBasis

        Public Sub New()
            ' The four column names and the three key names here match the DataTable constructor
            ' and its PrimaryKey.
            MyBase.New("Artikel_Externe_Biblio", "ProgID,BiblioTyp,BiblioSortID,SortID", "ProgID,BiblioTyp,BiblioSortID")
        End Sub

        Public Function GetDataByProgID(ProgID As String) As tblArtikel_Externe_Biblio.Artikel_Externe_BiblioDataTable
            Dim dt As New tblArtikel_Externe_Biblio.Artikel_Externe_BiblioDataTable
            ' ProgID is sent as the value of the @ProgID parameter rather than being placed into
            ' the condition text. The returned table holds only the rows whose ProgID equals the
            ' argument.
            FillWhere(dt, "[ProgID]=@ProgID", "@ProgID", ProgID)
            Return dt
        End Function

        Public Function GetData() As tblArtikel_Externe_Biblio.Artikel_Externe_BiblioDataTable
            Dim dt As New tblArtikel_Externe_Biblio.Artikel_Externe_BiblioDataTable
            ' Unlike GetDataByProgID, this passes no parameter. Each call returns a newly filled
            ' table that belongs to the caller.
            FillWhere(dt, "")
            Return dt
        End Function

        Public Overloads Function Update(dataTable As tblArtikel_Externe_Biblio.Artikel_Externe_BiblioDataTable) As Integer
            ' The table passed in is written through UpdateTable, and that method's Integer result
            ' is returned.
            Return UpdateTable(dataTable)
        End Function
    End Class
End Namespace
