' Holds the branch-network rows in memory and moves them to and from the database table of the
' same name. The DataSet creates one typed table whose constructor fixes three columns and the
' primary key. The typed row reads and writes those columns by name. The table adapter fills or
' saves such a table through its base class. Rows must be created through the table so that they
' come out typed.
Imports System.Data.SqlClient

Namespace Global.Belletra.Basis
    ''' <summary>
    ''' Typed DataSet of FilialModul2_Filialverbund (the branch network, settings 010_BelletraProgrammeinstellungen), with the columns its callers use.
    ''' </summary>
    Partial Public Class tbl_FilialModul2_Filialverbund
        Inherits DataSet

        Public Sub New()
            ' The DataSet adds its typed table here, so callers reach it through Tables with no
            ' further setup.
            Tables.Add(New FilialModul2_FilialverbundDataTable)
        End Sub

        Partial Public Class FilialModul2_FilialverbundDataTable
            Inherits TypedTableBase(Of FilialModul2_FilialverbundRow)

            Public Sub New()
                TableName = "FilialModul2_Filialverbund"
                Columns.Add("FilialverbundID", GetType(Integer))
                Columns.Add("Name", GetType(String))
                Columns.Add("HauptfilialeID", GetType(Integer))
                ' Setting the primary key makes FilialverbundID unique and is what lets Rows.Find
                ' in FindByFilialverbundID work; adding a second row with an ID already present
                ' throws a ConstraintException.
                PrimaryKey = {Columns("FilialverbundID")}
            End Sub

            Public ReadOnly Property FilialverbundIDColumn As DataColumn
                Get
                    Return Columns("FilialverbundID")
                End Get
            End Property

            Public ReadOnly Property NameColumn As DataColumn
                Get
                    Return Columns("Name")
                End Get
            End Property

            Public ReadOnly Property HauptfilialeIDColumn As DataColumn
                Get
                    Return Columns("HauptfilialeID")
                End Get
            End Property

            Public Function NewFilialModul2_FilialverbundRow() As FilialModul2_FilialverbundRow
                ' The cast holds because NewRowFromBuilder below makes NewRow build typed rows;
                ' the new row stays detached until AddFilialModul2_FilialverbundRow adds it.
                Return CType(NewRow(), FilialModul2_FilialverbundRow)
            End Function

            Public Sub AddFilialModul2_FilialverbundRow(row As FilialModul2_FilialverbundRow)
                Rows.Add(row)
            End Sub

            Public Function FindByFilialverbundID(FilialverbundID As Integer) As FilialModul2_FilialverbundRow
                ' Gives Nothing when no row has that key.
                Return CType(Rows.Find(New Object() {FilialverbundID}), FilialModul2_FilialverbundRow)
            End Function

            Protected Overrides Function NewRowFromBuilder(builder As DataRowBuilder) As DataRow
                Return New FilialModul2_FilialverbundRow(builder)
            End Function

            Protected Overrides Function GetRowType() As Type
                Return GetType(FilialModul2_FilialverbundRow)
            End Function
        End Class

        Partial Public Class FilialModul2_FilialverbundRow
            Inherits DataRow

            Friend Sub New(builder As DataRowBuilder)
                MyBase.New(builder)
            End Sub

            Public Property FilialverbundID As Integer
                Get
                    ' In an Integer property Nothing becomes 0, so a DBNull FilialverbundID reads
                    ' as 0 and cannot be told apart from a stored 0 here.
                    Return If(IsNull("FilialverbundID"), Nothing, CType(Me("FilialverbundID"), Integer))
                End Get
                Set(value As Integer)
                    Me("FilialverbundID") = value
                End Set
            End Property

            Public Property Name As String
                Get
                    Return If(IsNull("Name"), Nothing, CType(Me("Name"), String))
                End Get
                Set(value As String)
                    Me("Name") = value
                End Set
            End Property

            Public Property HauptfilialeID As Integer
                Get
                    ' As with FilialverbundID, a null HauptfilialeID reads as 0; unlike Name it
                    ' has no IsNull or SetNull pair, so through this class it can only be written
                    ' as a number.
                    Return If(IsNull("HauptfilialeID"), Nothing, CType(Me("HauptfilialeID"), Integer))
                End Get
                Set(value As Integer)
                    Me("HauptfilialeID") = value
                End Set
            End Property

            Public Function IsNameNull() As Boolean
                Return IsNull("Name")
            End Function

            Public Sub SetNameNull()
                Me("Name") = DBNull.Value
            End Sub
        End Class
    End Class
End Namespace

Namespace Global.Belletra.Basis.tbl_FilialModul2_FilialverbundTableAdapters
    ''' <summary>Reads and writes FilialModul2_Filialverbund through the program's connection (SqlConnect).</summary>
    Partial Public Class FilialModul2_FilialverbundTableAdapter
        Inherits Global.Belletra.Basis.TypedTableAdapterBasis

        Public Sub New()
            ' The table name, the comma-separated column list and the key column given here must
            ' match the columns defined in FilialModul2_FilialverbundDataTable; changing one side
            ' alone puts them out of step.
            MyBase.New("FilialModul2_Filialverbund", "FilialverbundID,Name,HauptfilialeID", "FilialverbundID")
        End Sub

        Public Function GetData() As tbl_FilialModul2_Filialverbund.FilialModul2_FilialverbundDataTable
            Dim dt As New tbl_FilialModul2_Filialverbund.FilialModul2_FilialverbundDataTable
            FillWhere(dt, "")
            Return dt
        End Function

        Public Function Fill(dataTable As tbl_FilialModul2_Filialverbund.FilialModul2_FilialverbundDataTable) As Integer
            FillWhere(dataTable, "")
            ' The result is the table's row count after FillWhere, not a count reported by the
            ' fill itself.
            Return dataTable.Rows.Count
        End Function

        Public Overloads Function Update(dataTable As tbl_FilialModul2_Filialverbund.FilialModul2_FilialverbundDataTable) As Integer
            Return UpdateTable(dataTable)
        End Function
    End Class
End Namespace
