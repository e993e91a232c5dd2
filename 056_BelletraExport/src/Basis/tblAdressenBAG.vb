' A typed DataSet for AdressenBAG: one table with Nummer, Bezeichnung, Kuerzel and Adressatentyp
' and no primary key, plus a read-only adapter that loads every row. The table's overrides make
' each row it creates an AdressenBAGRow. That is what lets the adapter's Fill and
' NewAdressenBAGRow hand out typed rows.
Imports System.Data.SqlClient

Namespace Global.Belletra.Basis
    ''' <summary>
    ''' Typed DataSet of AdressenBAG (the book-trade associations a supplier can belong to), with the
    ''' columns its callers read.
    ''' </summary>
    Partial Public Class tblAdressenBAG
        Inherits DataSet

        Public Sub New()
            Tables.Add(New AdressenBAGDataTable)
        End Sub

        Partial Public Class AdressenBAGDataTable
            Inherits TypedTableBase(Of AdressenBAGRow)

            ''' <summary>
            ''' Columns are added by name only, and the row properties look them up by these exact
            ''' names.
            ''' </summary>
            Public Sub New()
                TableName = "AdressenBAG"
                Columns.Add("Nummer", GetType(Integer))
                Columns.Add("Bezeichnung", GetType(String))
                Columns.Add("Kuerzel", GetType(String))
                Columns.Add("Adressatentyp", GetType(String))
            End Sub

            Public Function NewAdressenBAGRow() As AdressenBAGRow
                Return CType(NewRow(), AdressenBAGRow)
            End Function

            ''' <summary>
            ''' Called by NewRow and by the adapter's Fill; without it, the cast in
            ''' NewAdressenBAGRow would fail.
            ''' </summary>
            Protected Overrides Function NewRowFromBuilder(builder As DataRowBuilder) As DataRow
                Return New AdressenBAGRow(builder)
            End Function

            ''' <summary>
            ''' Tells DataTable which row type it creates, matching NewRowFromBuilder.
            ''' </summary>
            Protected Overrides Function GetRowType() As Type
                Return GetType(AdressenBAGRow)
            End Function
        End Class

        Partial Public Class AdressenBAGRow
            Inherits DataRow

            Friend Sub New(builder As DataRowBuilder)
                MyBase.New(builder)
            End Sub

            ''' <summary>
            ''' The getters convert with CInt and CStr, so a NULL in any of the four columns makes
            ''' them throw instead of returning a default.
            ''' </summary>
            Public Property Nummer As Integer
                Get
                    Return CInt(Me("Nummer"))
                End Get
                Set(value As Integer)
                    Me("Nummer") = value
                End Set
            End Property

            Public Property Bezeichnung As String
                Get
                    Return CStr(Me("Bezeichnung"))
                End Get
                Set(value As String)
                    Me("Bezeichnung") = value
                End Set
            End Property

            Public Property Kuerzel As String
                Get
                    Return CStr(Me("Kuerzel"))
                End Get
                Set(value As String)
                    Me("Kuerzel") = value
                End Set
            End Property

            Public Property Adressatentyp As String
                Get
                    Return CStr(Me("Adressatentyp"))
                End Get
                Set(value As String)
                    Me("Adressatentyp") = value
                End Set
            End Property
        End Class
    End Class
End Namespace

Namespace Global.Belletra.Basis.tblAdressenBAGTableAdapters
    ''' <summary>Reads AdressenBAG through the program's connection (SqlConnect).</summary>
    Partial Public Class AdressenBAGTableAdapter
        Inherits System.ComponentModel.Component

        Public Function GetData() As tblAdressenBAG.AdressenBAGDataTable
            ' The selected names match the table's columns, so Fill puts each value in its typed
            ' column. The adapter opens and closes the connection itself when it is closed.
            Dim cmd As New SqlCommand("SELECT Nummer, Bezeichnung, Kuerzel, Adressatentyp FROM AdressenBAG", Quatero.Basis.Datenbank.SqlConnect.GetSqlCon)
            Dim dt As New tblAdressenBAG.AdressenBAGDataTable
            Using da As New SqlDataAdapter(cmd)
                da.Fill(dt)
            End Using
            Return dt
        End Function
    End Class
End Namespace
