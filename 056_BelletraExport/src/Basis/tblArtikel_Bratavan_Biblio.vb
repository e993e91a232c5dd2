' Keeps the rows of Artikel_Bratavan_Biblio in a DataSet whose single table is keyed on ProgID
' plus SortID. Each of the nine columns is exposed both as a DataColumn property and as a typed
' row property. The adapter gives TypedTableAdapterBasis the nine column names and the two key
' columns. GetDataByProgID loads only the rows of one ProgID through a condition with a named
' parameter, GetData loads without a condition, and Update passes an edited table on to
' UpdateTable. Within a ProgID, SortID tells the rows apart, so one ProgID can hold several
' entries.
Imports System.Data.SqlClient

Namespace Global.Belletra.Basis
    ''' <summary>
    ''' Typed DataSet of Artikel_Bratavan_Biblio (the Bratavan access data of each workstation, settings 010_BelletraProgrammeinstellungen), with the columns its callers use.
    ''' </summary>
    Partial Public Class tblArtikel_Bratavan_Biblio
        Inherits DataSet

        Public Sub New()
            Tables.Add(New Artikel_Bratavan_BiblioDataTable)
        End Sub

        Partial Public Class Artikel_Bratavan_BiblioDataTable
            Inherits TypedTableBase(Of Artikel_Bratavan_BiblioRow)

            Public Sub New()
                TableName = "Artikel_Bratavan_Biblio"
                Columns.Add("ProgID", GetType(String))
                Columns.Add("SortID", GetType(Integer))
                Columns.Add("LieferantNr", GetType(Integer))
                Columns.Add("Login", GetType(String))
                Columns.Add("Pwd", GetType(String))
                Columns.Add("VKN", GetType(String))
                Columns.Add("VKImportProzZuschlag", GetType(Double))
                Columns.Add("CDDB", GetType(String))
                Columns.Add("PfadZuCD", GetType(String))
                ' The composite key forbids NULL in either part and forbids repeats of the pair:
                ' ("A", 1) and ("A", 2) can coexist, while another ("A", 1) throws a
                ' ConstraintException. ProgID is compared case-insensitively while CaseSensitive
                ' keeps its default of False.
                PrimaryKey = {Columns("ProgID"), Columns("SortID")}
            End Sub

            ''' <summary>
            ''' The column properties let callers build expressions, sorts or bindings against a
            ''' column without repeating its name as a string.
            ''' </summary>
            Public ReadOnly Property ProgIDColumn As DataColumn
                Get
                    Return Columns("ProgID")
                End Get
            End Property

            Public ReadOnly Property SortIDColumn As DataColumn
                Get
                    Return Columns("SortID")
                End Get
            End Property

            Public ReadOnly Property LieferantNrColumn As DataColumn
                Get
                    Return Columns("LieferantNr")
                End Get
            End Property

            Public ReadOnly Property LoginColumn As DataColumn
                Get
                    Return Columns("Login")
                End Get
            End Property

            Public ReadOnly Property PwdColumn As DataColumn
                Get
                    Return Columns("Pwd")
                End Get
            End Property

            Public ReadOnly Property VKNColumn As DataColumn
                Get
                    Return Columns("VKN")
                End Get
            End Property

            Public ReadOnly Property VKImportProzZuschlagColumn As DataColumn
                Get
                    Return Columns("VKImportProzZuschlag")
                End Get
            End Property

            Public ReadOnly Property CDDBColumn As DataColumn
                Get
                    Return Columns("CDDB")
                End Get
            End Property

            Public ReadOnly Property PfadZuCDColumn As DataColumn
                Get
                    Return Columns("PfadZuCD")
                End Get
            End Property

            ''' <summary>
            ''' The new row is detached and all nine fields are NULL until set. Add it through
            ''' AddArtikel_Bratavan_BiblioRow only after ProgID and SortID are filled, or the key's
            ''' non-null rule rejects it.
            ''' </summary>
            Public Function NewArtikel_Bratavan_BiblioRow() As Artikel_Bratavan_BiblioRow
                Return CType(NewRow(), Artikel_Bratavan_BiblioRow)
            End Function

            Public Sub AddArtikel_Bratavan_BiblioRow(row As Artikel_Bratavan_BiblioRow)
                Rows.Add(row)
            End Sub

            Public Function FindByProgIDSortID(ProgID As String, SortID As Integer) As Artikel_Bratavan_BiblioRow
                ' Both values go in PrimaryKey order, ProgID first; Nothing comes back when no row
                ' has that pair.
                Return CType(Rows.Find(New Object() {ProgID, SortID}), Artikel_Bratavan_BiblioRow)
            End Function

            Protected Overrides Function NewRowFromBuilder(builder As DataRowBuilder) As DataRow
                Return New Artikel_Bratavan_BiblioRow(builder)
            End Function

            Protected Overrides Function GetRowType() As Type
                Return GetType(Artikel_Bratavan_BiblioRow)
            End Function
        End Class

        Partial Public Class Artikel_Bratavan_BiblioRow
            Inherits DataRow

            Friend Sub New(builder As DataRowBuilder)
                MyBase.New(builder)
            End Sub

            Public Property ProgID As String
                Get
                    ' A NULL ProgID reads as Nothing; inside the table, the key keeps it from
                    ' being NULL.
                    Return If(IsNull("ProgID"), Nothing, CType(Me("ProgID"), String))
                End Get
                Set(value As String)
                    Me("ProgID") = value
                End Set
            End Property

            Public Property SortID As Integer
                Get
                    Return If(IsNull("SortID"), Nothing, CType(Me("SortID"), Integer))
                End Get
                Set(value As Integer)
                    Me("SortID") = value
                End Set
            End Property

            Public Property LieferantNr As Integer
                Get
                    ' A NULL LieferantNr reads as 0, the same as a stored 0.
                    Return If(IsNull("LieferantNr"), Nothing, CType(Me("LieferantNr"), Integer))
                End Get
                Set(value As Integer)
                    Me("LieferantNr") = value
                End Set
            End Property

            Public Property Login As String
                Get
                    Return If(IsNull("Login"), Nothing, CType(Me("Login"), String))
                End Get
                Set(value As String)
                    Me("Login") = value
                End Set
            End Property

            Public Property Pwd As String
                Get
                    Return If(IsNull("Pwd"), Nothing, CType(Me("Pwd"), String))
                End Get
                Set(value As String)
                    Me("Pwd") = value
                End Set
            End Property

            Public Property VKN As String
                Get
                    Return If(IsNull("VKN"), Nothing, CType(Me("VKN"), String))
                End Get
                Set(value As String)
                    Me("VKN") = value
                End Set
            End Property

            Public Property VKImportProzZuschlag As Double
                Get
                    ' The If yields a Double, so NULL reads as 0.0. A row with 2.5 stored reads as
                    ' 2.5, since no scaling happens here.
                    Return If(IsNull("VKImportProzZuschlag"), Nothing, CType(Me("VKImportProzZuschlag"), Double))
                End Get
                Set(value As Double)
                    Me("VKImportProzZuschlag") = value
                End Set
            End Property

            Public Property CDDB As String
                Get
                    Return If(IsNull("CDDB"), Nothing, CType(Me("CDDB"), String))
                End Get
                Set(value As String)
                    Me("CDDB") = value
                End Set
            End Property

            Public Property PfadZuCD As String
                Get
                    ' A NULL path reads as Nothing, and combining Nothing with a file name through
                    ' Path.Combine throws an ArgumentNullException.
                    Return If(IsNull("PfadZuCD"), Nothing, CType(Me("PfadZuCD"), String))
                End Get
                Set(value As String)
                    Me("PfadZuCD") = value
                End Set
            End Property
        End Class
    End Class
End Namespace

Namespace Global.Belletra.Basis.tblArtikel_Bratavan_BiblioTableAdapters
    ''' <summary>Reads and writes Artikel_Bratavan_Biblio through the program's connection (SqlConnect).</summary>
    Partial Public Class Artikel_Bratavan_BiblioTableAdapter
        Inherits Global.Belletra.Basis.TypedTableAdapterBasis

        Public Sub New()
            ' Keep this list in step with the DataTable constructor: the same nine column names,
            ' and the key pair in PrimaryKey order.
            MyBase.New("Artikel_Bratavan_Biblio", "ProgID,SortID,LieferantNr,Login,Pwd,VKN,VKImportProzZuschlag,CDDB,PfadZuCD", "ProgID,SortID")
        End Sub

        Public Function GetDataByProgID(ProgID As String) As tblArtikel_Bratavan_Biblio.Artikel_Bratavan_BiblioDataTable
            Dim dt As New tblArtikel_Bratavan_Biblio.Artikel_Bratavan_BiblioDataTable
            ' The condition refers to @ProgID, and the value is passed beside it as a name and
            ' value pair instead of being written into the SQL text. Each row returned has this
            ' ProgID and is told apart by SortID.
            FillWhere(dt, "[ProgID]=@ProgID", "@ProgID", ProgID)
            Return dt
        End Function

        Public Function GetData() As tblArtikel_Bratavan_Biblio.Artikel_Bratavan_BiblioDataTable
            Dim dt As New tblArtikel_Bratavan_Biblio.Artikel_Bratavan_BiblioDataTable
            FillWhere(dt, "")
            ' Unlike GetDataByProgID, no condition is passed, so the table is not limited to one
            ' ProgID.
            Return dt
        End Function

        Public Overloads Function Update(dataTable As tblArtikel_Bratavan_Biblio.Artikel_Bratavan_BiblioDataTable) As Integer
            ' Returns whatever UpdateTable returns for the table handed in.
            Return UpdateTable(dataTable)
        End Function
    End Class
End Namespace
