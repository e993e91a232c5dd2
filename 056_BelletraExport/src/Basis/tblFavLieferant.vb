' Manages the list of preferred suppliers, where each row links an ID to a supplier number. The
' adapter can also add each supplier's search name and first name line from the address table.
' GetData and GetDataByJoinGruppe return the same table type, so a table from either one can be
' edited and passed to Update. Only ID and LieferantNr have typed properties; SuchName and Name1
' are reached through the row indexer.
Imports System.Data.SqlClient

Namespace Global.Belletra.Basis
    ''' <summary>
    ''' Typed DataSet of AdrFavLieferant (the preferred suppliers, settings 010_BelletraProgrammeinstellungen), with the columns its callers use.
    ''' </summary>
    Partial Public Class tblFavLieferant
        Inherits DataSet

        Public Sub New()
            Tables.Add(New AdrFavLieferantDataTable)
        End Sub

        Partial Public Class AdrFavLieferantDataTable
            Inherits TypedTableBase(Of AdrFavLieferantRow)

            Public Sub New()
                TableName = "AdrFavLieferant"
                Columns.Add("ID", GetType(Integer))
                Columns.Add("LieferantNr", GetType(Integer))
                ' Read with GetDataByJoinGruppe from the supplier's address; not written back.
                Columns.Add("SuchName", GetType(String))
                Columns.Add("Name1", GetType(String))
                ' ID is the key, so each favourite entry has its own ID. The same LieferantNr may
                ' appear in several rows because that column carries no constraint.
                PrimaryKey = {Columns("ID")}
            End Sub

            Public ReadOnly Property IDColumn As DataColumn
                Get
                    Return Columns("ID")
                End Get
            End Property

            Public ReadOnly Property LieferantNrColumn As DataColumn
                Get
                    Return Columns("LieferantNr")
                End Get
            End Property

            Public Function NewAdrFavLieferantRow() As AdrFavLieferantRow
                Return CType(NewRow(), AdrFavLieferantRow)
            End Function

            Public Sub AddAdrFavLieferantRow(row As AdrFavLieferantRow)
                Rows.Add(row)
            End Sub

            Public Function FindByID(ID As Integer) As AdrFavLieferantRow
                ' Returns Nothing when no entry has this ID.
                Return CType(Rows.Find(New Object() {ID}), AdrFavLieferantRow)
            End Function

            Protected Overrides Function NewRowFromBuilder(builder As DataRowBuilder) As DataRow
                Return New AdrFavLieferantRow(builder)
            End Function

            Protected Overrides Function GetRowType() As Type
                Return GetType(AdrFavLieferantRow)
            End Function
        End Class

        Partial Public Class AdrFavLieferantRow
            Inherits DataRow

            Friend Sub New(builder As DataRowBuilder)
                MyBase.New(builder)
            End Sub

            Public Property ID As Integer
                Get
                    Return If(IsNull("ID"), Nothing, CType(Me("ID"), Integer))
                End Get
                Set(value As Integer)
                    Me("ID") = value
                End Set
            End Property

            Public Property LieferantNr As Integer
                Get
                    ' A null supplier number reads as 0, so 0 cannot be told apart from a missing
                    ' value through this property.
                    Return If(IsNull("LieferantNr"), Nothing, CType(Me("LieferantNr"), Integer))
                End Get
                Set(value As Integer)
                    Me("LieferantNr") = value
                End Set
            End Property
        End Class
    End Class
End Namespace

Namespace Global.Belletra.Basis.tblFavLieferantTableAdapters
    ''' <summary>Reads and writes AdrFavLieferant through the program's connection (SqlConnect).</summary>
    Partial Public Class AdrFavLieferantTableAdapter
        Inherits Global.Belletra.Basis.TypedTableAdapterBasis

        Public Sub New()
            MyBase.New("AdrFavLieferant", "ID,LieferantNr", "ID")
        End Sub

        Public Function GetData() As tblFavLieferant.AdrFavLieferantDataTable
            Dim dt As New tblFavLieferant.AdrFavLieferantDataTable
            FillWhere(dt, "")
            Return dt
        End Function

        ''' <summary>The preferred suppliers with search name and first name line of their address.</summary>
        Public Function GetDataByJoinGruppe() As tblFavLieferant.AdrFavLieferantDataTable
            Dim dt As New tblFavLieferant.AdrFavLieferantDataTable
            ' The LEFT JOIN keeps favourites whose LieferantNr has no row in Adressen; for those,
            ' SuchName and Name1 stay DBNull. The columns in the SELECT appear in the same order
            ' as the columns added in the constructor.
            FillSql(dt, "SELECT f.[ID], f.[LieferantNr], a.[SuchName], a.[Name1] FROM [AdrFavLieferant] f LEFT JOIN [Adressen] a ON a.[Nummer] = f.[LieferantNr]")
            Return dt
        End Function

        Public Overloads Function Update(dataTable As tblFavLieferant.AdrFavLieferantDataTable) As Integer
            ' A table filled by GetDataByJoinGruppe can be passed here as well, since both fill
            ' methods return the same table type.
            Return UpdateTable(dataTable)
        End Function
    End Class
End Namespace
