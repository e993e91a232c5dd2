' Keeps the branches of the branch network in a typed table keyed by FilialID and moves them to
' and from the database. The DataSet creates the table, whose constructor defines eleven columns,
' seven of them Boolean flags, and whose NewRowFromBuilder override makes NewRow return
' FilialModul2_FilialenRow objects. FilialModul2_FilialenTableAdapter gives TypedTableAdapterBasis
' the table name, the column list and the key. GetData returns a new table, while Fill,
' FillByFilialID and FillByFilialverbundFilialAdrNr load into a table the caller supplies, each
' through FillWhere with its condition and parameter pairs. Update writes the table back through
' UpdateTable.
Imports System.Data.SqlClient

Namespace Global.Belletra.Basis
    ''' <summary>
    ''' Typed DataSet of FilialModul2_Filialen (the branches of the branch network, settings 010_BelletraProgrammeinstellungen), with the columns its callers use.
    ''' </summary>
    Partial Public Class tbl_FilialModul2_Filialen
        Inherits DataSet

        Public Sub New()
            ' The single table is created here; callers reach it by the name FilialModul2_Filialen
            ' or through Tables(0).
            Tables.Add(New FilialModul2_FilialenDataTable)
        End Sub

        Partial Public Class FilialModul2_FilialenDataTable
            Inherits TypedTableBase(Of FilialModul2_FilialenRow)

            Public Sub New()
                TableName = "FilialModul2_Filialen"
                Columns.Add("FilialID", GetType(Integer))
                Columns.Add("Name", GetType(String))
                Columns.Add("AdressNrIntern", GetType(Integer))
                Columns.Add("FilialverbundAdressID", GetType(Integer))
                Columns.Add("isArtikeldatenSenden", GetType(Boolean))
                Columns.Add("isAdressdatenLieferantenSenden", GetType(Boolean))
                Columns.Add("isAdressdatenKundenSenden", GetType(Boolean))
                Columns.Add("isAdressdatenPersonalSenden", GetType(Boolean))
                Columns.Add("isRechnungskunde", GetType(Boolean))
                Columns.Add("isLieferscheinkunde", GetType(Boolean))
                Columns.Add("isEigeneKoerperschaft", GetType(Boolean))
                ' The key makes FilialID unique and non-null and enables FindByFilialID; a second
                ' row with the same FilialID is refused with a ConstraintException.
                PrimaryKey = {Columns("FilialID")}
            End Sub

            Public ReadOnly Property FilialIDColumn As DataColumn
                Get
                    Return Columns("FilialID")
                End Get
            End Property

            Public ReadOnly Property NameColumn As DataColumn
                Get
                    Return Columns("Name")
                End Get
            End Property

            Public ReadOnly Property AdressNrInternColumn As DataColumn
                Get
                    Return Columns("AdressNrIntern")
                End Get
            End Property

            Public ReadOnly Property FilialverbundAdressIDColumn As DataColumn
                Get
                    Return Columns("FilialverbundAdressID")
                End Get
            End Property

            Public ReadOnly Property isArtikeldatenSendenColumn As DataColumn
                Get
                    Return Columns("isArtikeldatenSenden")
                End Get
            End Property

            Public ReadOnly Property isAdressdatenLieferantenSendenColumn As DataColumn
                Get
                    Return Columns("isAdressdatenLieferantenSenden")
                End Get
            End Property

            Public ReadOnly Property isAdressdatenKundenSendenColumn As DataColumn
                Get
                    Return Columns("isAdressdatenKundenSenden")
                End Get
            End Property

            Public ReadOnly Property isAdressdatenPersonalSendenColumn As DataColumn
                Get
                    Return Columns("isAdressdatenPersonalSenden")
                End Get
            End Property

            Public ReadOnly Property isRechnungskundeColumn As DataColumn
                Get
                    Return Columns("isRechnungskunde")
                End Get
            End Property

            Public ReadOnly Property isLieferscheinkundeColumn As DataColumn
                Get
                    Return Columns("isLieferscheinkunde")
                End Get
            End Property

            Public ReadOnly Property isEigeneKoerperschaftColumn As DataColumn
                Get
                    Return Columns("isEigeneKoerperschaft")
                End Get
            End Property

            Public Function NewFilialModul2_FilialenRow() As FilialModul2_FilialenRow
                ' The cast holds because of the NewRowFromBuilder override; the new row is
                ' detached and its columns stay DBNull until they are set.
                Return CType(NewRow(), FilialModul2_FilialenRow)
            End Function

            Public Sub AddFilialModul2_FilialenRow(row As FilialModul2_FilialenRow)
                ' Adding checks the key, so the row needs a FilialID that is set and not yet
                ' present in the table.
                Rows.Add(row)
            End Sub

            Public Function FindByFilialID(FilialID As Integer) As FilialModul2_FilialenRow
                ' Returns Nothing when no row has this FilialID; for example FindByFilialID(3) on
                ' a table without branch 3 gives Nothing, not an exception.
                Return CType(Rows.Find(New Object() {FilialID}), FilialModul2_FilialenRow)
            End Function

            Protected Overrides Function NewRowFromBuilder(builder As DataRowBuilder) As DataRow
                ' Used whenever the table creates a row, including rows loaded from the database;
                ' without it the casts to FilialModul2_FilialenRow would fail.
                Return New FilialModul2_FilialenRow(builder)
            End Function

            Protected Overrides Function GetRowType() As Type
                Return GetType(FilialModul2_FilialenRow)
            End Function
        End Class

        Partial Public Class FilialModul2_FilialenRow
            Inherits DataRow

            Friend Sub New(builder As DataRowBuilder)
                MyBase.New(builder)
            End Sub

            Public Property FilialID As Integer
                Get
                    ' A DBNull FilialID reads as 0, because Nothing converts to the Integer
                    ' default; the same holds for AdressNrIntern and FilialverbundAdressID.
                    Return If(IsNull("FilialID"), Nothing, CType(Me("FilialID"), Integer))
                End Get
                Set(value As Integer)
                    Me("FilialID") = value
                End Set
            End Property

            Public Property Name As String
                Get
                    ' A DBNull Name reads as a null reference, not as an empty string.
                    Return If(IsNull("Name"), Nothing, CType(Me("Name"), String))
                End Get
                Set(value As String)
                    Me("Name") = value
                End Set
            End Property

            Public Property AdressNrIntern As Integer
                Get
                    Return If(IsNull("AdressNrIntern"), Nothing, CType(Me("AdressNrIntern"), Integer))
                End Get
                Set(value As Integer)
                    Me("AdressNrIntern") = value
                End Set
            End Property

            Public Property FilialverbundAdressID As Integer
                Get
                    Return If(IsNull("FilialverbundAdressID"), Nothing, CType(Me("FilialverbundAdressID"), Integer))
                End Get
                Set(value As Integer)
                    Me("FilialverbundAdressID") = value
                End Set
            End Property

            Public Property isArtikeldatenSenden As Boolean
                Get
                    ' A DBNull flag reads as False, the same as a stored False; all seven flag
                    ' getters behave this way, so check IsNull on the row when a missing setting
                    ' must be told apart from an unset one.
                    Return If(IsNull("isArtikeldatenSenden"), Nothing, CType(Me("isArtikeldatenSenden"), Boolean))
                End Get
                Set(value As Boolean)
                    Me("isArtikeldatenSenden") = value
                End Set
            End Property

            Public Property isAdressdatenLieferantenSenden As Boolean
                Get
                    Return If(IsNull("isAdressdatenLieferantenSenden"), Nothing, CType(Me("isAdressdatenLieferantenSenden"), Boolean))
                End Get
                Set(value As Boolean)
                    Me("isAdressdatenLieferantenSenden") = value
                End Set
            End Property

            Public Property isAdressdatenKundenSenden As Boolean
                Get
                    Return If(IsNull("isAdressdatenKundenSenden"), Nothing, CType(Me("isAdressdatenKundenSenden"), Boolean))
                End Get
                Set(value As Boolean)
                    Me("isAdressdatenKundenSenden") = value
                End Set
            End Property

            Public Property isAdressdatenPersonalSenden As Boolean
                Get
                    Return If(IsNull("isAdressdatenPersonalSenden"), Nothing, CType(Me("isAdressdatenPersonalSenden"), Boolean))
                End Get
                Set(value As Boolean)
                    Me("isAdressdatenPersonalSenden") = value
                End Set
            End Property

            Public Property isRechnungskunde As Boolean
                Get
                    Return If(IsNull("isRechnungskunde"), Nothing, CType(Me("isRechnungskunde"), Boolean))
                End Get
                Set(value As Boolean)
                    Me("isRechnungskunde") = value
                End Set
            End Property

            Public Property isLieferscheinkunde As Boolean
                Get
                    Return If(IsNull("isLieferscheinkunde"), Nothing, CType(Me("isLieferscheinkunde"), Boolean))
                End Get
                Set(value As Boolean)
                    Me("isLieferscheinkunde") = value
                End Set
            End Property

            Public Property isEigeneKoerperschaft As Boolean
                Get
                    Return If(IsNull("isEigeneKoerperschaft"), Nothing, CType(Me("isEigeneKoerperschaft"), Boolean))
                End Get
                Set(value As Boolean)
                    Me("isEigeneKoerperschaft") = value
                End Set
            End Property
        End Class
    End Class
End Namespace

Namespace Global.Belletra.Basis.tbl_FilialModul2_FilialenTableAdapters
    ''' <summary>Reads and writes FilialModul2_Filialen through the program's connection (SqlConnect).</summary>
    Partial Public Class FilialModul2_FilialenTableAdapter
        Inherits Global.Belletra.Basis.TypedTableAdapterBasis

        Public Sub New()
            ' The column list names the same eleven columns as the table constructor, and FilialID
            ' is the key; the list and the constructor have to change together.
            MyBase.New("FilialModul2_Filialen", "FilialID,Name,AdressNrIntern,FilialverbundAdressID,isArtikeldatenSenden,isAdressdatenLieferantenSenden,isAdressdatenKundenSenden,isAdressdatenPersonalSenden,isRechnungskunde,isLieferscheinkunde,isEigeneKoerperschaft", "FilialID")
        End Sub

        Public Function GetData() As tbl_FilialModul2_Filialen.FilialModul2_FilialenDataTable
            Dim dt As New tbl_FilialModul2_Filialen.FilialModul2_FilialenDataTable
            ' Each call returns a new table; FillWhere gets no condition text and no parameter
            ' pairs.
            FillWhere(dt, "")
            Return dt
        End Function

        Public Function Fill(dataTable As tbl_FilialModul2_Filialen.FilialModul2_FilialenDataTable) As Integer
            FillWhere(dataTable, "")
            ' Rows.Count is read from the table after FillWhere, so it counts every row the table
            ' then holds, including any it held before the call, rather than a number the query
            ' reports.
            Return dataTable.Rows.Count
        End Function

        Public Function FillByFilialID(dataTable As tbl_FilialModul2_Filialen.FilialModul2_FilialenDataTable, FilialID As Integer) As Integer
            ' The condition uses a named placeholder and the value follows as a name-value pair,
            ' so the FilialID never enters the SQL text. Because FilialID is the table's key, at
            ' most one row per FilialID can end up in the table.
            FillWhere(dataTable, "[FilialID]=@FilialID", "@FilialID", FilialID)
            Return dataTable.Rows.Count
        End Function

        Public Function FillByFilialverbundFilialAdrNr(dataTable As tbl_FilialModul2_Filialen.FilialModul2_FilialenDataTable, FilialverbundAdressID As Integer, AdressNrIntern As Integer) As Integer
            ' Both conditions must hold: with FilialverbundAdressID 5 and AdressNrIntern 12, only
            ' rows whose values are 5 and 12 are loaded, and a row with 5 and 13 is not. The
            ' name-value pairs follow in the same order as the placeholders in the condition.
            FillWhere(dataTable, "[FilialverbundAdressID]=@FilialverbundAdressID AND [AdressNrIntern]=@AdressNrIntern", "@FilialverbundAdressID", FilialverbundAdressID, "@AdressNrIntern", AdressNrIntern)
            ' As in FillByFilialID, the returned count is the table's total row count after the
            ' fill.
            Return dataTable.Rows.Count
        End Function

        Public Overloads Function Update(dataTable As tbl_FilialModul2_Filialen.FilialModul2_FilialenDataTable) As Integer
            ' Passes the table to UpdateTable and returns the count it reports.
            Return UpdateTable(dataTable)
        End Function
    End Class
End Namespace
