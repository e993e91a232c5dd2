' A typed DataSet for the form letters: one table keyed by SerienbriefID, with typed rows and
' column accessors, plus an adapter built on TypedTableAdapterBasis. The adapter's constructor
' names the same table, columns and key, and from these the base builds SELECT, INSERT, UPDATE and
' DELETE. GetData loads all rows, and Update writes added, changed and deleted rows back.
Imports System.Data.SqlClient

Namespace Global.Belletra.Basis
    ''' <summary>
    ''' Typed DataSet of AdressenSerienbriefe (the form letters, settings 010_BelletraProgrammeinstellungen), with the columns its callers use.
    ''' </summary>
    Partial Public Class tblAdressenSerienbriefe
        Inherits DataSet

        Public Sub New()
            Tables.Add(New AdressenSerienbriefeDataTable)
        End Sub

        Partial Public Class AdressenSerienbriefeDataTable
            Inherits TypedTableBase(Of AdressenSerienbriefeRow)

            Public Sub New()
                TableName = "AdressenSerienbriefe"
                Columns.Add("SerienbriefID", GetType(Integer))
                Columns.Add("Bezeichnung", GetType(String))
                Columns.Add("WordVorlage", GetType(String))
                ' The key makes FindBySerienbriefID possible. It also makes adding a second row
                ' with an existing ID throw a ConstraintException.
                PrimaryKey = {Columns("SerienbriefID")}
            End Sub

            Public ReadOnly Property SerienbriefIDColumn As DataColumn
                Get
                    Return Columns("SerienbriefID")
                End Get
            End Property

            Public ReadOnly Property BezeichnungColumn As DataColumn
                Get
                    Return Columns("Bezeichnung")
                End Get
            End Property

            Public ReadOnly Property WordVorlageColumn As DataColumn
                Get
                    Return Columns("WordVorlage")
                End Get
            End Property

            Public Function NewAdressenSerienbriefeRow() As AdressenSerienbriefeRow
                Return CType(NewRow(), AdressenSerienbriefeRow)
            End Function

            Public Sub AddAdressenSerienbriefeRow(row As AdressenSerienbriefeRow)
                Rows.Add(row)
            End Sub

            Public Function FindBySerienbriefID(SerienbriefID As Integer) As AdressenSerienbriefeRow
                ' Returns Nothing when no row has that ID.
                Return CType(Rows.Find(New Object() {SerienbriefID}), AdressenSerienbriefeRow)
            End Function

            Protected Overrides Function NewRowFromBuilder(builder As DataRowBuilder) As DataRow
                Return New AdressenSerienbriefeRow(builder)
            End Function

            Protected Overrides Function GetRowType() As Type
                Return GetType(AdressenSerienbriefeRow)
            End Function
        End Class

        Partial Public Class AdressenSerienbriefeRow
            Inherits DataRow

            Friend Sub New(builder As DataRowBuilder)
                MyBase.New(builder)
            End Sub

            Public Property SerienbriefID As Integer
                Get
                    ' A NULL ID reads as 0, since Nothing converts to 0 for Integer. The string
                    ' properties return Nothing for NULL.
                    Return If(IsNull("SerienbriefID"), Nothing, CType(Me("SerienbriefID"), Integer))
                End Get
                Set(value As Integer)
                    Me("SerienbriefID") = value
                End Set
            End Property

            Public Property Bezeichnung As String
                Get
                    Return If(IsNull("Bezeichnung"), Nothing, CType(Me("Bezeichnung"), String))
                End Get
                Set(value As String)
                    Me("Bezeichnung") = value
                End Set
            End Property

            Public Property WordVorlage As String
                Get
                    Return If(IsNull("WordVorlage"), Nothing, CType(Me("WordVorlage"), String))
                End Get
                Set(value As String)
                    Me("WordVorlage") = value
                End Set
            End Property
        End Class
    End Class
End Namespace

Namespace Global.Belletra.Basis.tblAdressenSerienbriefeTableAdapters
    ''' <summary>Reads and writes AdressenSerienbriefe through the program's connection (SqlConnect).</summary>
    Partial Public Class AdressenSerienbriefeTableAdapter
        Inherits Global.Belletra.Basis.TypedTableAdapterBasis

        Public Sub New()
            ' These strings must match the DataTable's column names, because the base looks up
            ' each parameter's type there. With SerienbriefID as key, it goes into every WHERE and
            ' leaves Bezeichnung and WordVorlage for the UPDATE's SET.
            MyBase.New("AdressenSerienbriefe", "SerienbriefID,Bezeichnung,WordVorlage", "SerienbriefID")
        End Sub

        Public Function GetData() As tblAdressenSerienbriefe.AdressenSerienbriefeDataTable
            Dim dt As New tblAdressenSerienbriefe.AdressenSerienbriefeDataTable
            ' An empty filter reads all rows: SELECT [SerienbriefID], [Bezeichnung], [WordVorlage]
            ' FROM [AdressenSerienbriefe].
            FillWhere(dt, "")
            Return dt
        End Function

        Public Overloads Function Update(dataTable As tblAdressenSerienbriefe.AdressenSerienbriefeDataTable) As Integer
            ' Returns the number of rows the adapter wrote, and by default the adapter then
            ' accepts the changes of each written row. New rows are inserted with the
            ' SerienbriefID they carry, so it must be set before the row is added.
            Return UpdateTable(dataTable)
        End Function
    End Class
End Namespace
