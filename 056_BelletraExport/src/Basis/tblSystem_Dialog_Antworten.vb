' Stores the answers a user gave to dialog messages, together with the texts of each message, as a
' typed DataSet with one table keyed by ID. The row class turns the eight columns into typed
' properties. The adapter fills a new table with all of them and writes edited tables back through
' Update. Every column of the DataTable is also in the adapter's column list, in the same order.
Imports System.Data.SqlClient

Namespace Global.Belletra.Basis
    ''' <summary>
    ''' Typed DataSet of System_Dialog_Antworten (the messages a user chose not to see again, settings 010_BelletraProgrammeinstellungen), with the columns its callers use.
    ''' </summary>
    Partial Public Class tblSystem_Dialog_Antworten
        Inherits DataSet

        Public Sub New()
            Tables.Add(New System_Dialog_AntwortenDataTable)
        End Sub

        Partial Public Class System_Dialog_AntwortenDataTable
            Inherits TypedTableBase(Of System_Dialog_AntwortenRow)

            Public Sub New()
                TableName = "System_Dialog_Antworten"
                Columns.Add("ID", GetType(Integer))
                ' MeldungNichtMehrZeigen is the only Boolean column and DefaultAuswahl holds an
                ' Integer; both are read through properties that map null to the type's default.
                Columns.Add("MeldungNichtMehrZeigen", GetType(Boolean))
                Columns.Add("DefaultAuswahl", GetType(Integer))
                Columns.Add("ParentForm", GetType(String))
                Columns.Add("FormTag", GetType(String))
                Columns.Add("Meldungstext", GetType(String))
                Columns.Add("JaText", GetType(String))
                Columns.Add("NeinText", GetType(String))
                ' Only ID is a key, so rows with the same ParentForm and FormTag are not kept
                ' unique, and one form may hold several answers.
                PrimaryKey = {Columns("ID")}
            End Sub

            Public ReadOnly Property IDColumn As DataColumn
                Get
                    Return Columns("ID")
                End Get
            End Property

            Public ReadOnly Property MeldungNichtMehrZeigenColumn As DataColumn
                Get
                    Return Columns("MeldungNichtMehrZeigen")
                End Get
            End Property

            Public ReadOnly Property DefaultAuswahlColumn As DataColumn
                Get
                    Return Columns("DefaultAuswahl")
                End Get
            End Property

            Public ReadOnly Property ParentFormColumn As DataColumn
                Get
                    Return Columns("ParentForm")
                End Get
            End Property

            Public ReadOnly Property FormTagColumn As DataColumn
                Get
                    Return Columns("FormTag")
                End Get
            End Property

            Public ReadOnly Property MeldungstextColumn As DataColumn
                Get
                    Return Columns("Meldungstext")
                End Get
            End Property

            Public ReadOnly Property JaTextColumn As DataColumn
                Get
                    Return Columns("JaText")
                End Get
            End Property

            Public ReadOnly Property NeinTextColumn As DataColumn
                Get
                    Return Columns("NeinText")
                End Get
            End Property

            Public Function NewSystem_Dialog_AntwortenRow() As System_Dialog_AntwortenRow
                ' The new row is detached, and its columns stay DBNull until set. It reaches the
                ' table only through AddSystem_Dialog_AntwortenRow.
                Return CType(NewRow(), System_Dialog_AntwortenRow)
            End Function

            Public Sub AddSystem_Dialog_AntwortenRow(row As System_Dialog_AntwortenRow)
                Rows.Add(row)
            End Sub

            Public Function FindByID(ID As Integer) As System_Dialog_AntwortenRow
                ' Returns Nothing when no answer has this ID.
                Return CType(Rows.Find(New Object() {ID}), System_Dialog_AntwortenRow)
            End Function

            Protected Overrides Function NewRowFromBuilder(builder As DataRowBuilder) As DataRow
                Return New System_Dialog_AntwortenRow(builder)
            End Function

            Protected Overrides Function GetRowType() As Type
                Return GetType(System_Dialog_AntwortenRow)
            End Function
        End Class

        Partial Public Class System_Dialog_AntwortenRow
            Inherits DataRow

            Friend Sub New(builder As DataRowBuilder)
                MyBase.New(builder)
            End Sub

            Public Property ID As Integer
                Get
                    ' A null ID reads as 0, as on a new row before it is set.
                    Return If(IsNull("ID"), Nothing, CType(Me("ID"), Integer))
                End Get
                Set(value As Integer)
                    ' Setting the ID of a row already in the table to a value another row holds
                    ' throws a ConstraintException.
                    Me("ID") = value
                End Set
            End Property

            Public Property MeldungNichtMehrZeigen As Boolean
                Get
                    ' A null flag reads as False because Nothing converts to a Boolean's default,
                    ' so a row with no stored choice reads the same as one saved with False.
                    Return If(IsNull("MeldungNichtMehrZeigen"), Nothing, CType(Me("MeldungNichtMehrZeigen"), Boolean))
                End Get
                Set(value As Boolean)
                    Me("MeldungNichtMehrZeigen") = value
                End Set
            End Property

            Public Property DefaultAuswahl As Integer
                Get
                    ' A null DefaultAuswahl reads as 0, the same as a stored 0, so this property
                    ' cannot tell the two apart; DataRow.IsNull on the column can.
                    Return If(IsNull("DefaultAuswahl"), Nothing, CType(Me("DefaultAuswahl"), Integer))
                End Get
                Set(value As Integer)
                    Me("DefaultAuswahl") = value
                End Set
            End Property

            Public Property ParentForm As String
                Get
                    ' String columns return Nothing for null, so ParentForm, FormTag and the three
                    ' texts need a Nothing check before use.
                    Return If(IsNull("ParentForm"), Nothing, CType(Me("ParentForm"), String))
                End Get
                Set(value As String)
                    Me("ParentForm") = value
                End Set
            End Property

            Public Property FormTag As String
                Get
                    Return If(IsNull("FormTag"), Nothing, CType(Me("FormTag"), String))
                End Get
                Set(value As String)
                    Me("FormTag") = value
                End Set
            End Property

            Public Property Meldungstext As String
                Get
                    Return If(IsNull("Meldungstext"), Nothing, CType(Me("Meldungstext"), String))
                End Get
                Set(value As String)
                    Me("Meldungstext") = value
                End Set
            End Property

            Public Property JaText As String
                Get
                    Return If(IsNull("JaText"), Nothing, CType(Me("JaText"), String))
                End Get
                Set(value As String)
                    Me("JaText") = value
                End Set
            End Property

            Public Property NeinText As String
                Get
                    Return If(IsNull("NeinText"), Nothing, CType(Me("NeinText"), String))
                End Get
                Set(value As String)
                    Me("NeinText") = value
                End Set
            End Property
        End Class
    End Class
End Namespace

Namespace Global.Belletra.Basis.tblSystem_Dialog_AntwortenTableAdapters
    ''' <summary>Reads and writes System_Dialog_Antworten through the program's connection (SqlConnect).</summary>
    Partial Public Class System_Dialog_AntwortenTableAdapter
        Inherits Global.Belletra.Basis.TypedTableAdapterBasis

        Public Sub New()
            ' The column list repeats all eight DataTable columns in their constructor order, with
            ' ID as the key.
            MyBase.New("System_Dialog_Antworten", "ID,MeldungNichtMehrZeigen,DefaultAuswahl,ParentForm,FormTag,Meldungstext,JaText,NeinText", "ID")
        End Sub

        Public Function GetData() As tblSystem_Dialog_Antworten.System_Dialog_AntwortenDataTable
            Dim dt As New tblSystem_Dialog_Antworten.System_Dialog_AntwortenDataTable
            ' The filled table keeps DBNull in empty columns, which the getters turn into Nothing,
            ' 0 or False.
            FillWhere(dt, "")
            Return dt
        End Function

        Public Overloads Function Update(dataTable As tblSystem_Dialog_Antworten.System_Dialog_AntwortenDataTable) As Integer
            ' Pass the same table that GetData returned, after editing, so its rows still carry
            ' their added, modified or deleted state.
            Return UpdateTable(dataTable)
        End Function
    End Class
End Namespace
