' Keeps Adressen_BestSicherheitsabfrage rows (ID, AdressID, BezVorgabeBestExport) in a DataSet
' whose table is keyed on ID and creates typed rows. Reads and writes go to
' TypedTableAdapterBasis. The adapter constructor hands the base the table name, the column list
' and the key column. GetData fills a new table through FillWhere with an empty condition, and
' Update passes an edited table to UpdateTable. A round trip is GetData, then edits through the
' typed accessors or rows added from NewAdressen_BestSicherheitsabfrageRow, then Update with that
' same table.
Imports System.Data.SqlClient

Namespace Global.Belletra.Basis
    ''' <summary>
    ''' Typed DataSet of Adressen_BestSicherheitsabfrage (suppliers whose orders are confirmed before they go out, settings 010_BelletraProgrammeinstellungen), with the columns its callers use.
    ''' </summary>
    Partial Public Class tblAdressen_BestSicherheitsabfrage
        Inherits DataSet

        Public Sub New()
            Tables.Add(New Adressen_BestSicherheitsabfrageDataTable)
        End Sub

        Partial Public Class Adressen_BestSicherheitsabfrageDataTable
            Inherits TypedTableBase(Of Adressen_BestSicherheitsabfrageRow)

            Public Sub New()
                TableName = "Adressen_BestSicherheitsabfrage"
                Columns.Add("ID", GetType(Integer))
                Columns.Add("AdressID", GetType(Integer))
                Columns.Add("BezVorgabeBestExport", GetType(String))
                ' Setting PrimaryKey makes ID unique and not nullable in the table, so adding a
                ' second row with ID 7 throws a ConstraintException. The key is also what lets
                ' FindByID use Rows.Find.
                PrimaryKey = {Columns("ID")}
            End Sub

            Public ReadOnly Property IDColumn As DataColumn
                Get
                    Return Columns("ID")
                End Get
            End Property

            Public ReadOnly Property AdressIDColumn As DataColumn
                Get
                    Return Columns("AdressID")
                End Get
            End Property

            Public ReadOnly Property BezVorgabeBestExportColumn As DataColumn
                Get
                    Return Columns("BezVorgabeBestExport")
                End Get
            End Property

            ''' <summary>
            ''' NewRow returns a detached row built by NewRowFromBuilder, so the cast cannot fail.
            ''' The row joins the table only through AddAdressen_BestSicherheitsabfrageRow.
            ''' </summary>
            Public Function NewAdressen_BestSicherheitsabfrageRow() As Adressen_BestSicherheitsabfrageRow
                Return CType(NewRow(), Adressen_BestSicherheitsabfrageRow)
            End Function

            Public Sub AddAdressen_BestSicherheitsabfrageRow(row As Adressen_BestSicherheitsabfrageRow)
                Rows.Add(row)
            End Sub

            Public Function FindByID(ID As Integer) As Adressen_BestSicherheitsabfrageRow
                ' Returns Nothing when no row has that ID.
                Return CType(Rows.Find(New Object() {ID}), Adressen_BestSicherheitsabfrageRow)
            End Function

            Protected Overrides Function NewRowFromBuilder(builder As DataRowBuilder) As DataRow
                Return New Adressen_BestSicherheitsabfrageRow(builder)
            End Function

            Protected Overrides Function GetRowType() As Type
                Return GetType(Adressen_BestSicherheitsabfrageRow)
            End Function
        End Class

        Partial Public Class Adressen_BestSicherheitsabfrageRow
            Inherits DataRow

            Friend Sub New(builder As DataRowBuilder)
                MyBase.New(builder)
            End Sub

            Public Property ID As Integer
                Get
                    ' The If yields an Integer, so a NULL ID reads as 0, the same as a stored 0;
                    ' the same holds for AdressID below.
                    Return If(IsNull("ID"), Nothing, CType(Me("ID"), Integer))
                End Get
                Set(value As Integer)
                    Me("ID") = value
                End Set
            End Property

            Public Property AdressID As Integer
                Get
                    Return If(IsNull("AdressID"), Nothing, CType(Me("AdressID"), Integer))
                End Get
                Set(value As Integer)
                    Me("AdressID") = value
                End Set
            End Property

            Public Property BezVorgabeBestExport As String
                Get
                    ' A NULL text reads as Nothing, not as an empty string.
                    Return If(IsNull("BezVorgabeBestExport"), Nothing, CType(Me("BezVorgabeBestExport"), String))
                End Get
                Set(value As String)
                    Me("BezVorgabeBestExport") = value
                End Set
            End Property
        End Class
    End Class
End Namespace

Namespace Global.Belletra.Basis.tblAdressen_BestSicherheitsabfrageTableAdapters
    ''' <summary>Reads and writes Adressen_BestSicherheitsabfrage through the program's connection (SqlConnect).</summary>
    Partial Public Class Adressen_BestSicherheitsabfrageTableAdapter
        Inherits Global.Belletra.Basis.TypedTableAdapterBasis

        Public Sub New()
            ' Keep the column list and key in step with the columns and PrimaryKey defined in the
            ' DataTable constructor.
            MyBase.New("Adressen_BestSicherheitsabfrage", "ID,AdressID,BezVorgabeBestExport", "ID")
        End Sub

        Public Function GetData() As tblAdressen_BestSicherheitsabfrage.Adressen_BestSicherheitsabfrageDataTable
            Dim dt As New tblAdressen_BestSicherheitsabfrage.Adressen_BestSicherheitsabfrageDataTable
            FillWhere(dt, "")
            Return dt
        End Function

        Public Overloads Function Update(dataTable As tblAdressen_BestSicherheitsabfrage.Adressen_BestSicherheitsabfrageDataTable) As Integer
            ' Returns whatever UpdateTable returns for the table's pending changes.
            Return UpdateTable(dataTable)
        End Function
    End Class
End Namespace
