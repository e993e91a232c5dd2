' Keeps the remark texts of Artikel_ReservierungBemerkung in a DataSet whose single table has only
' a Text column, which is also its key. The adapter gives TypedTableAdapterBasis that one column
' as both column list and key. GetData loads all rows through FillWhere with an empty condition,
' and Update passes edited tables to UpdateTable. Because the text is the key, editing a remark's
' wording changes the row's key value rather than a separate field.
Imports System.Data.SqlClient

Namespace Global.Belletra.Basis
    ''' <summary>
    ''' Typed DataSet of Artikel_ReservierungBemerkung (the remarks offered for reservations, settings 010_BelletraProgrammeinstellungen), with the columns its callers use.
    ''' </summary>
    Partial Public Class tblArtikelReservierungBemerkung
        Inherits DataSet

        Public Sub New()
            Tables.Add(New Artikel_ReservierungBemerkungDataTable)
        End Sub

        Partial Public Class Artikel_ReservierungBemerkungDataTable
            Inherits TypedTableBase(Of Artikel_ReservierungBemerkungRow)

            Public Sub New()
                TableName = "Artikel_ReservierungBemerkung"
                Columns.Add("Text", GetType(String))
                ' With Text as the key, no two rows may share a text and none may be NULL. The
                ' table's CaseSensitive setting defaults to False, so "Eilt" and "eilt" count as
                ' the same key and adding both throws a ConstraintException.
                PrimaryKey = {Columns("Text")}
            End Sub

            Public ReadOnly Property TextColumn As DataColumn
                Get
                    Return Columns("Text")
                End Get
            End Property

            Public Function NewArtikel_ReservierungBemerkungRow() As Artikel_ReservierungBemerkungRow
                Return CType(NewRow(), Artikel_ReservierungBemerkungRow)
            End Function

            Public Sub AddArtikel_ReservierungBemerkungRow(row As Artikel_ReservierungBemerkungRow)
                Rows.Add(row)
            End Sub

            Public Function FindByText(Text As String) As Artikel_ReservierungBemerkungRow
                ' Returns Nothing when the text is absent. With the default case-insensitive
                ' comparison, the caller's use of upper and lower case does not matter.
                Return CType(Rows.Find(New Object() {Text}), Artikel_ReservierungBemerkungRow)
            End Function

            Protected Overrides Function NewRowFromBuilder(builder As DataRowBuilder) As DataRow
                Return New Artikel_ReservierungBemerkungRow(builder)
            End Function

            Protected Overrides Function GetRowType() As Type
                Return GetType(Artikel_ReservierungBemerkungRow)
            End Function
        End Class

        Partial Public Class Artikel_ReservierungBemerkungRow
            Inherits DataRow

            Friend Sub New(builder As DataRowBuilder)
                MyBase.New(builder)
            End Sub

            Public Property Text As String
                Get
                    ' Only a detached, newly created row can hold NULL here, since the key forbids
                    ' it inside the table.
                    Return If(IsNull("Text"), Nothing, CType(Me("Text"), String))
                End Get
                Set(value As String)
                    Me("Text") = value
                End Set
            End Property
        End Class
    End Class
End Namespace

Namespace Global.Belletra.Basis.tblArtikelReservierungBemerkungTableAdapters
    ''' <summary>Reads and writes Artikel_ReservierungBemerkung through the program's connection (SqlConnect).</summary>
    Partial Public Class Artikel_ReservierungBemerkungTableAdapter
        Inherits Global.Belletra.Basis.TypedTableAdapterBasis

        Public Sub New()
            ' The same name serves as the only column and as the key.
            MyBase.New("Artikel_ReservierungBemerkung", "Text", "Text")
        End Sub

        Public Function GetData() As tblArtikelReservierungBemerkung.Artikel_ReservierungBemerkungDataTable
            Dim dt As New tblArtikelReservierungBemerkung.Artikel_ReservierungBemerkungDataTable
            FillWhere(dt, "")
            Return dt
        End Function

        Public Overloads Function Update(dataTable As tblArtikelReservierungBemerkung.Artikel_ReservierungBemerkungDataTable) As Integer
            Return UpdateTable(dataTable)
        End Function
    End Class
End Namespace
