' Keeps counted inventory stock in memory and writes new counts to the table
' Artikel_InventurBestand. The DataSet creates one table of fourteen columns. The table's builder
' override makes each row the typed row, whose properties read and write the columns by name. The
' adapter's Update inserts the added rows and binds one parameter per column except ID, which the
' database assigns.
Imports System.Data.SqlClient

''' <summary>
''' Typed DataSet of Artikel_InventurBestand: the quantities counted for an article during an inventory (InventurID), with where and when.
''' </summary>
Partial Public Class tblArtikel_Inventurbestand
    Inherits DataSet

    Public Sub New()
        ' The table is added here, so a new DataSet holds exactly this one table, at index 0.
        Tables.Add(New Artikel_InventurBestandDataTable)
    End Sub

    Partial Public Class Artikel_InventurBestandDataTable
        Inherits TypedTableBase(Of Artikel_InventurBestandRow)

        ''' <summary>
        ''' Column names must stay equal to the INSERT's parameter names, because the adapter builds
        ''' each parameter name as @ plus the column name.
        ''' </summary>
        Public Sub New()
            TableName = "Artikel_InventurBestand"
            ' ID has no AutoIncrement and is not inserted, so it stays DBNull on new rows.
            Columns.Add("ID", GetType(Integer))
            Columns.Add("ArtikelIdent", GetType(Integer))
            Columns.Add("Schlüsselwert", GetType(String))
            Columns.Add("Menge", GetType(Double))
            Columns.Add("Status", GetType(Integer))
            Columns.Add("ErfasstDatum", GetType(DateTime))
            Columns.Add("Matchcode", GetType(String))
            Columns.Add("EK", GetType(Double))
            Columns.Add("VK", GetType(Double))
            Columns.Add("Ort", GetType(Integer))
            Columns.Add("ProgID", GetType(String))
            Columns.Add("Dateiname", GetType(String))
            Columns.Add("MengenVeränderung", GetType(Double))
            Columns.Add("InventurID", GetType(Integer))
        End Sub

        Public Function NewArtikel_InventurBestandRow() As Artikel_InventurBestandRow
            ' NewRow goes through NewRowFromBuilder, so the cast to the typed row succeeds. The
            ' row is not yet part of the table.
            Return CType(NewRow(), Artikel_InventurBestandRow)
        End Function

        Public Sub AddArtikel_InventurBestandRow(row As Artikel_InventurBestandRow)
            ' Rows.Add gives the row the state Added, and that state is what Update writes.
            Rows.Add(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(builder As DataRowBuilder) As DataRow
            ' Without this override NewRow would create a plain DataRow, and the typed properties
            ' would be unusable.
            Return New Artikel_InventurBestandRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            ' Tells the table which class its rows have, for example when it builds arrays of
            ' rows.
            Return GetType(Artikel_InventurBestandRow)
        End Function
    End Class

    Partial Public Class Artikel_InventurBestandRow
        Inherits DataRow

        ''' <summary>
        ''' Friend keeps row creation inside the assembly. Rows come from the table's NewRow.
        ''' </summary>
        Friend Sub New(builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public Property ID As Integer
            Get
                ' Every getter casts the raw value. Reading a column that was never set on a new
                ' row therefore raises InvalidCastException on DBNull, so set all columns before
                ' reading them back.
                Return CInt(Me("ID"))
            End Get
            Set(value As Integer)
                Me("ID") = value
            End Set
        End Property

        Public Property ArtikelIdent As Integer
            Get
                Return CInt(Me("ArtikelIdent"))
            End Get
            Set(value As Integer)
                Me("ArtikelIdent") = value
            End Set
        End Property

        Public Property Schlüsselwert As String
            Get
                ' CStr also fails on DBNull, so a missing Schlüsselwert throws instead of
                ' returning an empty string.
                Return CStr(Me("Schlüsselwert"))
            End Get
            Set(value As String)
                Me("Schlüsselwert") = value
            End Set
        End Property

        Public Property Menge As Double
            Get
                Return CDbl(Me("Menge"))
            End Get
            Set(value As Double)
                Me("Menge") = value
            End Set
        End Property

        Public Property Status As Integer
            Get
                Return CInt(Me("Status"))
            End Get
            Set(value As Integer)
                Me("Status") = value
            End Set
        End Property

        Public Property ErfasstDatum As DateTime
            Get
                Return CDate(Me("ErfasstDatum"))
            End Get
            Set(value As DateTime)
                Me("ErfasstDatum") = value
            End Set
        End Property

        Public Property Matchcode As String
            Get
                Return CStr(Me("Matchcode"))
            End Get
            Set(value As String)
                Me("Matchcode") = value
            End Set
        End Property

        Public Property EK As Double
            Get
                Return CDbl(Me("EK"))
            End Get
            Set(value As Double)
                Me("EK") = value
            End Set
        End Property

        Public Property VK As Double
            Get
                Return CDbl(Me("VK"))
            End Get
            Set(value As Double)
                Me("VK") = value
            End Set
        End Property

        Public Property Ort As Integer
            Get
                Return CInt(Me("Ort"))
            End Get
            Set(value As Integer)
                Me("Ort") = value
            End Set
        End Property

        Public Property ProgID As String
            Get
                Return CStr(Me("ProgID"))
            End Get
            Set(value As String)
                Me("ProgID") = value
            End Set
        End Property

        Public Property Dateiname As String
            Get
                Return CStr(Me("Dateiname"))
            End Get
            Set(value As String)
                Me("Dateiname") = value
            End Set
        End Property

        Public Property MengenVeränderung As Double
            Get
                Return CDbl(Me("MengenVeränderung"))
            End Get
            Set(value As Double)
                Me("MengenVeränderung") = value
            End Set
        End Property

        Public Property InventurID As Integer
            Get
                Return CInt(Me("InventurID"))
            End Get
            Set(value As Integer)
                Me("InventurID") = value
            End Set
        End Property
    End Class
End Class

Namespace tblArtikel_InventurbestandTableAdapters
    ''' <summary>Saves the counted stock rows (Artikel_InventurBestand) of an inventory; ID is given by the database.</summary>
    Partial Public Class Artikel_InventurBestandTableAdapter
        Inherits System.ComponentModel.Component

        Public Function Update(dataTable As tblArtikel_Inventurbestand.Artikel_InventurBestandDataTable) As Integer
            ' The adapter opens and closes the connection itself around the inserts. Using
            ' disposes both the connection and the adapter when Update ends or throws.
            Using con As New SqlConnection(Quatero.Basis.Datenbank.SqlConnect.GetConnectionString()), da As New SqlDataAdapter()
                ' Only an insert command is set. The statement does not read the new ID back, so
                ' ID stays DBNull on the rows after saving.
                da.InsertCommand = New SqlCommand("INSERT INTO Artikel_InventurBestand (ArtikelIdent, Schlüsselwert, Menge, Status, ErfasstDatum, Matchcode, EK, VK, Ort, ProgID, Dateiname, MengenVeränderung, InventurID) VALUES (@ArtikelIdent, @Schlüsselwert, @Menge, @Status, @ErfasstDatum, @Matchcode, @EK, @VK, @Ort, @ProgID, @Dateiname, @MengenVeränderung, @InventurID)", con)
                For Each c As DataColumn In dataTable.Columns
                    ' The parameters carry no SqlDbType. At execution each one takes its type from
                    ' the row's value in its SourceColumn.
                    If c.ColumnName <> "ID" Then da.InsertCommand.Parameters.Add(New SqlParameter With {.ParameterName = "@" & c.ColumnName, .SourceColumn = c.ColumnName})
                Next
                ' Returns the number of rows inserted. Three added rows give 3, and because the
                ' adapter accepts the changes afterwards, a second call with no new rows gives 0.
                Return da.Update(dataTable)
            End Using
        End Function
    End Class
End Namespace
