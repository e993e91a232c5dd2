' Keeps the text blocks as a typed DataSet with one table keyed by Nummer, where each block has
' Nummer, Kuerzel, Bezeichnung and Text. The row class exposes the four columns as properties. The
' adapter fills a new table from the database table TextBausteine and writes edited tables back
' through Update. The in-memory table is named tblTextBausteine, while the adapter addresses
' TextBausteine.
Imports System.Data.SqlClient

Namespace Global.Belletra.Basis
    ''' <summary>
    ''' Typed DataSet of TextBausteine (the text blocks, settings 010_BelletraProgrammeinstellungen), with the columns its callers use.
    ''' </summary>
    Partial Public Class tblTextbausteine
        Inherits DataSet

        Public Sub New()
            ' The nested table class keeps the tbl prefix, so its full name is
            ' tblTextbausteine.tblTextBausteineDataTable, the type the adapter returns.
            Tables.Add(New tblTextBausteineDataTable)
        End Sub

        Partial Public Class tblTextBausteineDataTable
            Inherits TypedTableBase(Of tblTextBausteineRow)

            Public Sub New()
                TableName = "tblTextBausteine"
                Columns.Add("Nummer", GetType(Integer))
                Columns.Add("Kuerzel", GetType(String))
                Columns.Add("Bezeichnung", GetType(String))
                Columns.Add("Text", GetType(String))
                ' Only Nummer is unique; two blocks may share the same Kuerzel, since that column
                ' carries no constraint.
                PrimaryKey = {Columns("Nummer")}
            End Sub

            Public ReadOnly Property NummerColumn As DataColumn
                Get
                    Return Columns("Nummer")
                End Get
            End Property

            Public ReadOnly Property KuerzelColumn As DataColumn
                Get
                    Return Columns("Kuerzel")
                End Get
            End Property

            Public ReadOnly Property BezeichnungColumn As DataColumn
                Get
                    Return Columns("Bezeichnung")
                End Get
            End Property

            Public ReadOnly Property TextColumn As DataColumn
                Get
                    Return Columns("Text")
                End Get
            End Property

            Public Function NewtblTextBausteineRow() As tblTextBausteineRow
                Return CType(NewRow(), tblTextBausteineRow)
            End Function

            Public Sub AddtblTextBausteineRow(row As tblTextBausteineRow)
                ' Adding a row whose Nummer is already present, or still null, throws, because the
                ' primary key forbids duplicates and nulls.
                Rows.Add(row)
            End Sub

            Public Function FindByNummer(Nummer As Integer) As tblTextBausteineRow
                ' Returns Nothing when no block has this number.
                Return CType(Rows.Find(New Object() {Nummer}), tblTextBausteineRow)
            End Function

            Protected Overrides Function NewRowFromBuilder(builder As DataRowBuilder) As DataRow
                Return New tblTextBausteineRow(builder)
            End Function

            Protected Overrides Function GetRowType() As Type
                Return GetType(tblTextBausteineRow)
            End Function
        End Class

        Partial Public Class tblTextBausteineRow
            Inherits DataRow

            Friend Sub New(builder As DataRowBuilder)
                MyBase.New(builder)
            End Sub

            Public Property Nummer As Integer
                Get
                    ' A null Nummer reads as 0, so a new row whose number was never set looks like
                    ' block 0.
                    Return If(IsNull("Nummer"), Nothing, CType(Me("Nummer"), Integer))
                End Get
                Set(value As Integer)
                    Me("Nummer") = value
                End Set
            End Property

            Public Property Kuerzel As String
                Get
                    Return If(IsNull("Kuerzel"), Nothing, CType(Me("Kuerzel"), String))
                End Get
                Set(value As String)
                    Me("Kuerzel") = value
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

            Public Property Text As String
                Get
                    ' A block with no stored text returns Nothing, so string operations on the
                    ' result need a Nothing check.
                    Return If(IsNull("Text"), Nothing, CType(Me("Text"), String))
                End Get
                Set(value As String)
                    Me("Text") = value
                End Set
            End Property
        End Class
    End Class
End Namespace

Namespace Global.Belletra.Basis.tblTextbausteineTableAdapters
    ''' <summary>Reads and writes TextBausteine through the program's connection (SqlConnect).</summary>
    Partial Public Class tblTextBausteineTableAdapter
        Inherits Global.Belletra.Basis.TypedTableAdapterBasis

        Public Sub New()
            ' The database table name lacks the tbl prefix used in the DataTable's TableName.
            MyBase.New("TextBausteine", "Nummer,Kuerzel,Bezeichnung,Text", "Nummer")
        End Sub

        Public Function GetData() As tblTextbausteine.tblTextBausteineDataTable
            Dim dt As New tblTextbausteine.tblTextBausteineDataTable
            ' Each call returns a new table; changes made to it reach the database only when the
            ' same table is passed to Update.
            FillWhere(dt, "")
            Return dt
        End Function

        Public Overloads Function Update(dataTable As tblTextbausteine.tblTextBausteineDataTable) As Integer
            ' Calling AcceptChanges on the table before this would reset every row to Unchanged
            ' and lose the record of which rows were added, edited or deleted.
            Return UpdateTable(dataTable)
        End Function
    End Class
End Namespace
