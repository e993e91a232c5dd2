' Loads and saves the letter salutations as a one-table typed DataSet keyed by an integer ID. The
' row class maps AnredeID and Anrede to typed properties. The adapter fills a new table from the
' database table Brief Anreden and writes changes back. The in-memory table is named
' Brief_Anreden, with an underscore, while the adapter addresses the database name with a space.
Imports System.Data.SqlClient

Namespace Global.Belletra.Basis
    ''' <summary>
    ''' Typed DataSet of Brief Anreden (the letter salutations, settings 010_BelletraProgrammeinstellungen), with the columns its callers use.
    ''' </summary>
    Partial Public Class tblBriefanreden
        Inherits DataSet

        Public Sub New()
            Tables.Add(New Brief_AnredenDataTable)
        End Sub

        Partial Public Class Brief_AnredenDataTable
            Inherits TypedTableBase(Of Brief_AnredenRow)

            Public Sub New()
                TableName = "Brief_Anreden"
                Columns.Add("AnredeID", GetType(Integer))
                Columns.Add("Anrede", GetType(String))
                ' AnredeID must be unique and non-null; adding a second row with the same ID
                ' throws a ConstraintException.
                PrimaryKey = {Columns("AnredeID")}
            End Sub

            Public ReadOnly Property AnredeIDColumn As DataColumn
                Get
                    Return Columns("AnredeID")
                End Get
            End Property

            Public ReadOnly Property AnredeColumn As DataColumn
                Get
                    Return Columns("Anrede")
                End Get
            End Property

            Public Function NewBrief_AnredenRow() As Brief_AnredenRow
                Return CType(NewRow(), Brief_AnredenRow)
            End Function

            Public Sub AddBrief_AnredenRow(row As Brief_AnredenRow)
                Rows.Add(row)
            End Sub

            Public Function FindByAnredeID(AnredeID As Integer) As Brief_AnredenRow
                ' Returns Nothing when no salutation has this ID, so callers must check the result
                ' before reading Anrede.
                Return CType(Rows.Find(New Object() {AnredeID}), Brief_AnredenRow)
            End Function

            Protected Overrides Function NewRowFromBuilder(builder As DataRowBuilder) As DataRow
                Return New Brief_AnredenRow(builder)
            End Function

            Protected Overrides Function GetRowType() As Type
                Return GetType(Brief_AnredenRow)
            End Function
        End Class

        Partial Public Class Brief_AnredenRow
            Inherits DataRow

            Friend Sub New(builder As DataRowBuilder)
                MyBase.New(builder)
            End Sub

            Public Property AnredeID As Integer
                Get
                    ' A null AnredeID, as on a new row before it is set, reads as 0 rather than
                    ' throwing.
                    Return If(IsNull("AnredeID"), Nothing, CType(Me("AnredeID"), Integer))
                End Get
                Set(value As Integer)
                    Me("AnredeID") = value
                End Set
            End Property

            Public Property Anrede As String
                Get
                    ' A null salutation text reads as Nothing, not as an empty string.
                    Return If(IsNull("Anrede"), Nothing, CType(Me("Anrede"), String))
                End Get
                Set(value As String)
                    Me("Anrede") = value
                End Set
            End Property
        End Class
    End Class
End Namespace

Namespace Global.Belletra.Basis.tblBriefanredenTableAdapters
    ''' <summary>Reads and writes Brief Anreden through the program's connection (SqlConnect).</summary>
    Partial Public Class Brief_AnredenTableAdapter
        Inherits Global.Belletra.Basis.TypedTableAdapterBasis

        Public Sub New()
            ' The first argument is the database table name with a space, which is not the same
            ' string as the DataTable's TableName, Brief_Anreden.
            MyBase.New("Brief Anreden", "AnredeID,Anrede", "AnredeID")
        End Sub

        Public Function GetData() As tblBriefanreden.Brief_AnredenDataTable
            Dim dt As New tblBriefanreden.Brief_AnredenDataTable
            ' GetData takes no parameters and returns a new table on each call.
            FillWhere(dt, "")
            Return dt
        End Function

        Public Overloads Function Update(dataTable As tblBriefanreden.Brief_AnredenDataTable) As Integer
            Return UpdateTable(dataTable)
        End Function
    End Class
End Namespace
