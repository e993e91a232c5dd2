' Holds the Gruppe and Nummer of Adressen_Alpha_Daten rows in a DataSet whose single table builds
' typed rows, and fills that table with one parameterised SELECT. The adapter creates the command
' on the connection SqlConnect.GetSqlCon returns and binds both keys. A SqlDataAdapter then fills
' a fresh table, which is handed to the caller. Each returned row repeats the two arguments, so
' the row count is what tells callers whether the address has entries.
Imports System.Data.SqlClient

Namespace Global.Belletra.Basis
    ''' <summary>
    ''' Typed DataSet of Adressen_Alpha_Daten (the Alphabuch data of an address, keyed by Gruppe and
    ''' Nummer), with the columns its callers read.
    ''' </summary>
    Partial Public Class tblAdressen_Alpha_Daten
        Inherits DataSet

        Public Sub New()
            Tables.Add(New Adressen_Alpha_DatenDataTable)
        End Sub

        Partial Public Class Adressen_Alpha_DatenDataTable
            Inherits TypedTableBase(Of Adressen_Alpha_DatenRow)

            Public Sub New()
                TableName = "Adressen_Alpha_Daten"
                Columns.Add("Gruppe", GetType(Byte))
                Columns.Add("Nummer", GetType(Integer))
            End Sub

            ''' <summary>
            ''' DataTable.NewRow and Fill create rows through this override, so every row of the
            ''' table is an Adressen_Alpha_DatenRow.
            ''' </summary>
            Protected Overrides Function NewRowFromBuilder(builder As DataRowBuilder) As DataRow
                Return New Adressen_Alpha_DatenRow(builder)
            End Function

            Protected Overrides Function GetRowType() As Type
                Return GetType(Adressen_Alpha_DatenRow)
            End Function
        End Class

        Partial Public Class Adressen_Alpha_DatenRow
            Inherits DataRow

            Friend Sub New(builder As DataRowBuilder)
                MyBase.New(builder)
            End Sub

            Public Property Gruppe As Byte
                Get
                    ' CByte throws on DBNull, but rows the adapter loads never hold one here,
                    ' because the WHERE equality excludes NULL.
                    Return CByte(Me("Gruppe"))
                End Get
                Set(value As Byte)
                    Me("Gruppe") = value
                End Set
            End Property

            Public Property Nummer As Integer
                Get
                    Return CInt(Me("Nummer"))
                End Get
                Set(value As Integer)
                    Me("Nummer") = value
                End Set
            End Property
        End Class
    End Class
End Namespace

Namespace Global.Belletra.Basis.tblAdressen_Alpha_DatenTableAdapters
    ''' <summary>Reads Adressen_Alpha_Daten through the program's connection (SqlConnect).</summary>
    Partial Public Class Adressen_Alpha_DatenTableAdapter
        Inherits System.ComponentModel.Component

        Public Function GetDataByGruppe_Nummer(Gruppe As Byte, Nummer As Integer) As tblAdressen_Alpha_Daten.Adressen_Alpha_DatenDataTable
            Dim cmd As New SqlCommand("SELECT Gruppe, Nummer FROM Adressen_Alpha_Daten WHERE Gruppe=@Gruppe AND Nummer=@Nummer", Quatero.Basis.Datenbank.SqlConnect.GetSqlCon)
            ' AddWithValue infers the SQL type from the argument, so Byte is sent as tinyint and
            ' Integer as int.
            cmd.Parameters.AddWithValue("@Gruppe", Gruppe)
            cmd.Parameters.AddWithValue("@Nummer", Nummer)
            Dim dt As New tblAdressen_Alpha_Daten.Adressen_Alpha_DatenDataTable
            Using da As New SqlDataAdapter(cmd)
                ' Fill opens the connection if it is closed and closes it again afterwards.
                da.Fill(dt)
            End Using
            Return dt
        End Function
    End Class
End Namespace
