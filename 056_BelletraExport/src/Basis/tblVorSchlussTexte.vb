' Mirrors the VorSchlussTexte table in a one-table typed DataSet keyed by the pair Nummer and
' Kennung. An adapter loads every row or only those of one Kennung, and writes changes back. Every
' adapter getter creates a new VorSchlussTextDataTable and fills it via FillWhere; callers then
' read the typed properties, look up a row by both key parts, and hand the table to Update. The
' NewRowFromBuilder override supplies the VorSchlussTextRow objects that the casts in
' NewVorSchlussTextRow and FindByNummerKennung rely on.
Imports System.Data.SqlClient

Namespace Global.Belletra.Basis
    ''' <summary>
    ''' Typed DataSet of VorSchlussTexte (the opening and closing texts of the documents, settings 010_BelletraProgrammeinstellungen), with the columns its callers use.
    ''' </summary>
    Partial Public Class tblVorSchlussTexte
        Inherits DataSet

        Public Sub New()
            Tables.Add(New VorSchlussTextDataTable)
        End Sub

        Partial Public Class VorSchlussTextDataTable
            Inherits TypedTableBase(Of VorSchlussTextRow)

            ''' <summary>
            ''' The table is named VorSchlussText, while the adapter is built with VorSchlussTexte;
            ''' the two names are set separately. The composite key makes each Nummer and Kennung
            ''' pair unique, not each Nummer: rows (5, 1) and (5, 2) can coexist, but adding a
            ''' second (5, 1) raises a ConstraintException. Neither key column accepts DBNull.
            ''' </summary>
            Public Sub New()
                TableName = "VorSchlussText"
                Columns.Add("Nummer", GetType(Integer))
                Columns.Add("Kennung", GetType(Short))
                Columns.Add("Bezeichnung", GetType(String))
                Columns.Add("Text", GetType(String))
                Columns.Add("Standard", GetType(Boolean))
                PrimaryKey = {Columns("Nummer"), Columns("Kennung")}
            End Sub

            Public ReadOnly Property NummerColumn As DataColumn
                Get
                    Return Columns("Nummer")
                End Get
            End Property

            Public ReadOnly Property KennungColumn As DataColumn
                Get
                    Return Columns("Kennung")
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

            Public ReadOnly Property StandardColumn As DataColumn
                Get
                    Return Columns("Standard")
                End Get
            End Property

            Public Function NewVorSchlussTextRow() As VorSchlussTextRow
                Return CType(NewRow(), VorSchlussTextRow)
            End Function

            Public Sub AddVorSchlussTextRow(row As VorSchlussTextRow)
                Rows.Add(row)
            End Sub

            ''' <summary>
            ''' The values must follow the PrimaryKey order, Nummer then Kennung, and Kennung is a
            ''' Short to match its column. Returns Nothing when the pair is absent.
            ''' </summary>
            Public Function FindByNummerKennung(Nummer As Integer, Kennung As Short) As VorSchlussTextRow
                Return CType(Rows.Find(New Object() {Nummer, Kennung}), VorSchlussTextRow)
            End Function

            Protected Overrides Function NewRowFromBuilder(builder As DataRowBuilder) As DataRow
                Return New VorSchlussTextRow(builder)
            End Function

            Protected Overrides Function GetRowType() As Type
                Return GetType(VorSchlussTextRow)
            End Function
        End Class

        Partial Public Class VorSchlussTextRow
            Inherits DataRow

            Friend Sub New(builder As DataRowBuilder)
                MyBase.New(builder)
            End Sub

            ''' <summary>
            ''' Nummer and Kennung are key columns, so rows added to the table hold values in both;
            ''' only a detached new row can still hold DBNull, which reads as 0.
            ''' </summary>
            Public Property Nummer As Integer
                Get
                    Return If(IsNull("Nummer"), Nothing, CType(Me("Nummer"), Integer))
                End Get
                Set(value As Integer)
                    Me("Nummer") = value
                End Set
            End Property

            Public Property Kennung As Short
                Get
                    Return If(IsNull("Kennung"), Nothing, CType(Me("Kennung"), Short))
                End Get
                Set(value As Short)
                    Me("Kennung") = value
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
                    Return If(IsNull("Text"), Nothing, CType(Me("Text"), String))
                End Get
                Set(value As String)
                    Me("Text") = value
                End Set
            End Property

            ''' <summary>
            ''' DBNull reads as False, the same as a stored False; Bezeichnung and Text read DBNull
            ''' as Nothing.
            ''' </summary>
            Public Property Standard As Boolean
                Get
                    Return If(IsNull("Standard"), Nothing, CType(Me("Standard"), Boolean))
                End Get
                Set(value As Boolean)
                    Me("Standard") = value
                End Set
            End Property
        End Class
    End Class
End Namespace

Namespace Global.Belletra.Basis.tblVorSchlussTexteTableAdapters
    ''' <summary>Reads and writes VorSchlussTexte through the program's connection (SqlConnect).</summary>
    Partial Public Class VorSchlussTextTableAdapter
        Inherits Global.Belletra.Basis.TypedTableAdapterBasis

        Public Sub New()
            ' The column list follows the order of the DataTable constructor, and the key list
            ' matches its PrimaryKey, Nummer then Kennung.
            MyBase.New("VorSchlussTexte", "Nummer,Kennung,Bezeichnung,Text,Standard", "Nummer,Kennung")
        End Sub

        Public Function GetDataByKennung(Kennung As Short) As tblVorSchlussTexte.VorSchlussTextDataTable
            Dim dt As New tblVorSchlussTexte.VorSchlussTextDataTable
            FillWhere(dt, "[Kennung]=@Kennung", "@Kennung", Kennung)
            Return dt
        End Function

        Public Function GetData() As tblVorSchlussTexte.VorSchlussTextDataTable
            Dim dt As New tblVorSchlussTexte.VorSchlussTextDataTable
            FillWhere(dt, "")
            Return dt
        End Function

        Public Overloads Function Update(dataTable As tblVorSchlussTexte.VorSchlussTextDataTable) As Integer
            Return UpdateTable(dataTable)
        End Function
    End Class
End Namespace
