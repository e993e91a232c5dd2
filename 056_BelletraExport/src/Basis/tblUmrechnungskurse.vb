' Mirrors the Umrechnungskurse_SQL table as a DataSet with a single strongly typed table, and
' pairs it with an adapter that loads and saves that table through TypedTableAdapterBasis. GetData
' creates a fresh Umrechnungskurse_SQLDataTable on each call and fills it with FillWhere. Callers
' read rows through the typed properties, look one up with FindByID, and pass the same table to
' Update. The casts in NewUmrechnungskurse_SQLRow and FindByID hold only because the
' NewRowFromBuilder override makes the table create Umrechnungskurse_SQLRow objects.
Imports System.Data.SqlClient

Namespace Global.Belletra.Basis
    ''' <summary>
    ''' Typed DataSet of Umrechnungskurse_SQL (the exchange rates, settings 010_BelletraProgrammeinstellungen), with the columns its callers use.
    ''' </summary>
    Partial Public Class tblUmrechnungskurse
        Inherits DataSet

        ''' <summary>
        ''' Adds the only table of this DataSet, reachable as Tables("Umrechnungskurse_SQL") by the
        ''' name set in the table constructor.
        ''' </summary>
        Public Sub New()
            Tables.Add(New Umrechnungskurse_SQLDataTable)
        End Sub

        Partial Public Class Umrechnungskurse_SQLDataTable
            Inherits TypedTableBase(Of Umrechnungskurse_SQLRow)

            ''' <summary>
            ''' Everything below reaches its column by these name strings, so renaming a column
            ''' means changing it here, in the Column property and in the row property together; a
            ''' mismatch fails only at run time. Making ID the PrimaryKey forbids DBNull and
            ''' duplicates in it, and it is what lets FindByID use Rows.Find.
            ''' </summary>
            Public Sub New()
                TableName = "Umrechnungskurse_SQL"
                Columns.Add("ID", GetType(Integer))
                Columns.Add("WKZ", GetType(String))
                Columns.Add("FaktorNachEuro", GetType(Double))
                Columns.Add("LetztePflege", GetType(Date))
                PrimaryKey = {Columns("ID")}
            End Sub

            Public ReadOnly Property IDColumn As DataColumn
                Get
                    Return Columns("ID")
                End Get
            End Property

            Public ReadOnly Property WKZColumn As DataColumn
                Get
                    Return Columns("WKZ")
                End Get
            End Property

            Public ReadOnly Property FaktorNachEuroColumn As DataColumn
                Get
                    Return Columns("FaktorNachEuro")
                End Get
            End Property

            Public ReadOnly Property LetztePflegeColumn As DataColumn
                Get
                    Return Columns("LetztePflege")
                End Get
            End Property

            Public Function NewUmrechnungskurse_SQLRow() As Umrechnungskurse_SQLRow
                Return CType(NewRow(), Umrechnungskurse_SQLRow)
            End Function

            Public Sub AddUmrechnungskurse_SQLRow(row As Umrechnungskurse_SQLRow)
                Rows.Add(row)
            End Sub

            ''' <summary>
            ''' Returns Nothing when no row has this ID.
            ''' </summary>
            Public Function FindByID(ID As Integer) As Umrechnungskurse_SQLRow
                Return CType(Rows.Find(New Object() {ID}), Umrechnungskurse_SQLRow)
            End Function

            Protected Overrides Function NewRowFromBuilder(builder As DataRowBuilder) As DataRow
                Return New Umrechnungskurse_SQLRow(builder)
            End Function

            Protected Overrides Function GetRowType() As Type
                Return GetType(Umrechnungskurse_SQLRow)
            End Function
        End Class

        Partial Public Class Umrechnungskurse_SQLRow
            Inherits DataRow

            Friend Sub New(builder As DataRowBuilder)
                MyBase.New(builder)
            End Sub

            ''' <summary>
            ''' Each getter turns DBNull into the type's default through If(..., Nothing, ...): 0
            ''' for ID, Nothing for WKZ, 0.0 for FaktorNachEuro and Date.MinValue for LetztePflege.
            ''' Call IsNull with the column name to tell a missing value from a stored one.
            ''' </summary>
            Public Property ID As Integer
                Get
                    Return If(IsNull("ID"), Nothing, CType(Me("ID"), Integer))
                End Get
                Set(value As Integer)
                    Me("ID") = value
                End Set
            End Property

            Public Property WKZ As String
                Get
                    Return If(IsNull("WKZ"), Nothing, CType(Me("WKZ"), String))
                End Get
                Set(value As String)
                    Me("WKZ") = value
                End Set
            End Property

            Public Property FaktorNachEuro As Double
                Get
                    Return If(IsNull("FaktorNachEuro"), Nothing, CType(Me("FaktorNachEuro"), Double))
                End Get
                Set(value As Double)
                    ' Reading a DBNull factor gives 0.0, and writing that value back through this
                    ' setter stores 0.0, which replaces the DBNull.
                    Me("FaktorNachEuro") = value
                End Set
            End Property

            Public Property LetztePflege As Date
                Get
                    Return If(IsNull("LetztePflege"), Nothing, CType(Me("LetztePflege"), Date))
                End Get
                Set(value As Date)
                    Me("LetztePflege") = value
                End Set
            End Property
        End Class
    End Class
End Namespace

Namespace Global.Belletra.Basis.tblUmrechnungskurseTableAdapters
    ''' <summary>Reads and writes Umrechnungskurse_SQL through the program's connection (SqlConnect).</summary>
    Partial Public Class Umrechnungskurse_SQLTableAdapter
        Inherits Global.Belletra.Basis.TypedTableAdapterBasis

        ''' <summary>
        ''' The arguments give the table name, the columns in the order the DataTable constructor
        ''' adds them, and the key column matching its PrimaryKey; keep all three in step when a
        ''' column changes.
        ''' </summary>
        Public Sub New()
            MyBase.New("Umrechnungskurse_SQL", "ID,WKZ,FaktorNachEuro,LetztePflege", "ID")
        End Sub

        ''' <summary>
        ''' Each call returns a new table, so two calls never share rows.
        ''' </summary>
        Public Function GetData() As tblUmrechnungskurse.Umrechnungskurse_SQLDataTable
            Dim dt As New tblUmrechnungskurse.Umrechnungskurse_SQLDataTable
            FillWhere(dt, "")
            Return dt
        End Function

        Public Overloads Function Update(dataTable As tblUmrechnungskurse.Umrechnungskurse_SQLDataTable) As Integer
            Return UpdateTable(dataTable)
        End Function
    End Class
End Namespace
