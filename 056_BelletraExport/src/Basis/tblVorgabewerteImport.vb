' Keeps the rows of VorgabewerteImport in a typed table keyed by Key and moves them to and from
' the database. The DataSet creates one VorgabewerteImportDataTable. That table's constructor
' defines eight columns and the primary key, and its NewRowFromBuilder override makes every NewRow
' call yield a VorgabewerteImportRow, whose typed properties read and write by column name.
' VorgabewerteImportTableAdapter gives TypedTableAdapterBasis the table name, the same eight
' column names and the key column, and maps GetData and Update onto the base class's FillWhere and
' UpdateTable.
Imports System.Data.SqlClient

Namespace Global.Belletra.Basis
    ''' <summary>
    ''' Typed DataSet of VorgabewerteImport (the article import profiles, settings 010_BelletraProgrammeinstellungen), with the columns its callers use.
    ''' </summary>
    Partial Public Class tblVorgabewerteImport
        Inherits DataSet

        Public Sub New()
            ' The DataSet owns exactly one table, created here, so callers reach it through
            ' Tables(0) or by the name VorgabewerteImport.
            Tables.Add(New VorgabewerteImportDataTable)
        End Sub

        Partial Public Class VorgabewerteImportDataTable
            Inherits TypedTableBase(Of VorgabewerteImportRow)

            Public Sub New()
                TableName = "VorgabewerteImport"
                Columns.Add("Key", GetType(Integer))
                Columns.Add("Bezeichnung", GetType(String))
                Columns.Add("AufrufFunktionNr", GetType(Integer))
                Columns.Add("ImportDatei", GetType(String))
                Columns.Add("Lieferant", GetType(Integer))
                Columns.Add("Warengruppe", GetType(String))
                Columns.Add("VKImportProzZuschlag", GetType(Double))
                Columns.Add("ZuschlagAufMWSTArt", GetType(Byte))
                ' Setting the primary key makes Key unique and non-null in this table, which is
                ' what lets FindByKey use Rows.Find; a second row with an existing Key is refused
                ' with a ConstraintException.
                PrimaryKey = {Columns("Key")}
            End Sub

            Public ReadOnly Property KeyColumn As DataColumn
                Get
                    Return Columns("Key")
                End Get
            End Property

            Public ReadOnly Property BezeichnungColumn As DataColumn
                Get
                    Return Columns("Bezeichnung")
                End Get
            End Property

            Public ReadOnly Property AufrufFunktionNrColumn As DataColumn
                Get
                    Return Columns("AufrufFunktionNr")
                End Get
            End Property

            Public ReadOnly Property ImportDateiColumn As DataColumn
                Get
                    Return Columns("ImportDatei")
                End Get
            End Property

            Public ReadOnly Property LieferantColumn As DataColumn
                Get
                    Return Columns("Lieferant")
                End Get
            End Property

            Public ReadOnly Property WarengruppeColumn As DataColumn
                Get
                    Return Columns("Warengruppe")
                End Get
            End Property

            Public ReadOnly Property VKImportProzZuschlagColumn As DataColumn
                Get
                    Return Columns("VKImportProzZuschlag")
                End Get
            End Property

            Public ReadOnly Property ZuschlagAufMWSTArtColumn As DataColumn
                Get
                    Return Columns("ZuschlagAufMWSTArt")
                End Get
            End Property

            Public Function NewVorgabewerteImportRow() As VorgabewerteImportRow
                ' The cast succeeds because NewRowFromBuilder below makes NewRow build a
                ' VorgabewerteImportRow; the row stays detached, with DBNull in every column,
                ' until AddVorgabewerteImportRow is called.
                Return CType(NewRow(), VorgabewerteImportRow)
            End Function

            Public Sub AddVorgabewerteImportRow(row As VorgabewerteImportRow)
                ' Adding checks the primary key, so a row whose Key is already present or still
                ' DBNull is refused with an exception.
                Rows.Add(row)
            End Sub

            Public Function FindByKey(Key As Integer) As VorgabewerteImportRow
                ' Returns Nothing when no row has this Key; for example FindByKey(7) on a table
                ' without Key 7 gives Nothing, not an exception.
                Return CType(Rows.Find(New Object() {Key}), VorgabewerteImportRow)
            End Function

            Protected Overrides Function NewRowFromBuilder(builder As DataRowBuilder) As DataRow
                ' Called whenever the table creates a row, including rows loaded from the
                ' database; without this override rows would be plain DataRow objects and every
                ' cast to VorgabewerteImportRow would fail.
                Return New VorgabewerteImportRow(builder)
            End Function

            Protected Overrides Function GetRowType() As Type
                Return GetType(VorgabewerteImportRow)
            End Function
        End Class

        Partial Public Class VorgabewerteImportRow
            Inherits DataRow

            ''' <summary>
            ''' Friend, so rows come only from the table's NewRow, which supplies the builder that
            ''' ties the row to its table.
            ''' </summary>
            Friend Sub New(builder As DataRowBuilder)
                MyBase.New(builder)
            End Sub

            Public Property Key As Integer
                Get
                    ' A DBNull Key reads as 0, because Nothing converts to the Integer default;
                    ' use IsNull("Key") on the row to tell a missing value from a stored 0, and
                    ' the same holds for AufrufFunktionNr and Lieferant.
                    Return If(IsNull("Key"), Nothing, CType(Me("Key"), Integer))
                End Get
                Set(value As Integer)
                    Me("Key") = value
                End Set
            End Property

            Public Property Bezeichnung As String
                Get
                    ' For the String columns a DBNull value reads as a null reference, not as an
                    ' empty string.
                    Return If(IsNull("Bezeichnung"), Nothing, CType(Me("Bezeichnung"), String))
                End Get
                Set(value As String)
                    Me("Bezeichnung") = value
                End Set
            End Property

            Public Property AufrufFunktionNr As Integer
                Get
                    Return If(IsNull("AufrufFunktionNr"), Nothing, CType(Me("AufrufFunktionNr"), Integer))
                End Get
                Set(value As Integer)
                    Me("AufrufFunktionNr") = value
                End Set
            End Property

            Public Property ImportDatei As String
                Get
                    Return If(IsNull("ImportDatei"), Nothing, CType(Me("ImportDatei"), String))
                End Get
                Set(value As String)
                    Me("ImportDatei") = value
                End Set
            End Property

            Public Property Lieferant As Integer
                Get
                    Return If(IsNull("Lieferant"), Nothing, CType(Me("Lieferant"), Integer))
                End Get
                Set(value As Integer)
                    Me("Lieferant") = value
                End Set
            End Property

            Public Property Warengruppe As String
                Get
                    Return If(IsNull("Warengruppe"), Nothing, CType(Me("Warengruppe"), String))
                End Get
                Set(value As String)
                    Me("Warengruppe") = value
                End Set
            End Property

            Public Property VKImportProzZuschlag As Double
                Get
                    ' A DBNull surcharge reads as 0.0, so through this property it can't be told
                    ' apart from a stored surcharge of zero.
                    Return If(IsNull("VKImportProzZuschlag"), Nothing, CType(Me("VKImportProzZuschlag"), Double))
                End Get
                Set(value As Double)
                    Me("VKImportProzZuschlag") = value
                End Set
            End Property

            Public Property ZuschlagAufMWSTArt As Byte
                Get
                    ' A DBNull value reads as Byte 0, the same as a stored 0.
                    Return If(IsNull("ZuschlagAufMWSTArt"), Nothing, CType(Me("ZuschlagAufMWSTArt"), Byte))
                End Get
                Set(value As Byte)
                    Me("ZuschlagAufMWSTArt") = value
                End Set
            End Property
        End Class
    End Class
End Namespace

Namespace Global.Belletra.Basis.tblVorgabewerteImportTableAdapters
    ''' <summary>Reads and writes VorgabewerteImport through the program's connection (SqlConnect).</summary>
    Partial Public Class VorgabewerteImportTableAdapter
        Inherits Global.Belletra.Basis.TypedTableAdapterBasis

        Public Sub New()
            ' The second argument lists the same eight columns as the table constructor, and the
            ' third names the key column; a column added to the table has to be added to this list
            ' too.
            MyBase.New("VorgabewerteImport", "Key,Bezeichnung,AufrufFunktionNr,ImportDatei,Lieferant,Warengruppe,VKImportProzZuschlag,ZuschlagAufMWSTArt", "Key")
        End Sub

        Public Function GetData() As tblVorgabewerteImport.VorgabewerteImportDataTable
            Dim dt As New tblVorgabewerteImport.VorgabewerteImportDataTable
            ' Each call returns a fresh table; FillWhere gets no condition text and no parameter
            ' pairs.
            FillWhere(dt, "")
            Return dt
        End Function

        Public Overloads Function Update(dataTable As tblVorgabewerteImport.VorgabewerteImportDataTable) As Integer
            ' Passes the table to UpdateTable and returns the count it reports.
            Return UpdateTable(dataTable)
        End Function
    End Class
End Namespace
