' STAND-IN: the data library of the Belletra invoicing program (a separate program of the
' program's maker that can't be had here). Only what the settings call: the connection string the
' program hands it, and the typed DataSet of the bank accounts (table Bank), read and written
' through that connection.
Imports System.Data
Imports System.Data.SqlClient

Namespace Global.Belletra.Faktura.Daten
    Public Class DatenImportConnect
        Friend Shared ConnectString As String

        Public Shared Sub SetDBConnectString(ConnectString As String)
            DatenImportConnect.ConnectString = ConnectString
        End Sub
    End Class

    ''' <summary>
    ''' Typed DataSet of Bank (the bank accounts), with the columns the settings use.
    ''' </summary>
    Partial Public Class Bank
        Inherits DataSet

        Public Sub New()
            Tables.Add(New BankDataTable)
        End Sub

        Partial Public Class BankDataTable
            Inherits TypedTableBase(Of BankRow)

            Public Sub New()
                TableName = "Bank"
                Columns.Add("Id", GetType(Integer))
                Columns.Add("Name", GetType(String))
                Columns.Add("BLZ", GetType(String))
                Columns.Add("Konto", GetType(String))
                Columns.Add("Inhaber", GetType(String))
                PrimaryKey = {Columns("Id")}
            End Sub

            Public ReadOnly Property IdColumn As DataColumn
                Get
                    Return Columns("Id")
                End Get
            End Property

            Public ReadOnly Property NameColumn As DataColumn
                Get
                    Return Columns("Name")
                End Get
            End Property

            Public ReadOnly Property BLZColumn As DataColumn
                Get
                    Return Columns("BLZ")
                End Get
            End Property

            Public ReadOnly Property KontoColumn As DataColumn
                Get
                    Return Columns("Konto")
                End Get
            End Property

            Public ReadOnly Property InhaberColumn As DataColumn
                Get
                    Return Columns("Inhaber")
                End Get
            End Property

            Public Function NewBankRow() As BankRow
                Return CType(NewRow(), BankRow)
            End Function

            Public Sub AddBankRow(row As BankRow)
                Rows.Add(row)
            End Sub

            Public Function FindById(Id As Integer) As BankRow
                Return CType(Rows.Find(New Object() {Id}), BankRow)
            End Function

            Protected Overrides Function NewRowFromBuilder(builder As DataRowBuilder) As DataRow
                Return New BankRow(builder)
            End Function

            Protected Overrides Function GetRowType() As Type
                Return GetType(BankRow)
            End Function
        End Class

        Partial Public Class BankRow
            Inherits DataRow

            Friend Sub New(builder As DataRowBuilder)
                MyBase.New(builder)
            End Sub

            ''' <summary>
            ''' Here a null column reads as Nothing (0 for Id) and there are no IsNull helpers; a
            ''' getter generated for a typed DataSet by default throws StrongTypingException on a
            ''' null column instead.
            ''' </summary>
            Public Property Id As Integer
                Get
                    Return If(IsNull("Id"), Nothing, CType(Me("Id"), Integer))
                End Get
                Set(value As Integer)
                    Me("Id") = value
                End Set
            End Property

            Public Property Name As String
                Get
                    Return If(IsNull("Name"), Nothing, CType(Me("Name"), String))
                End Get
                Set(value As String)
                    Me("Name") = value
                End Set
            End Property

            Public Property BLZ As String
                Get
                    Return If(IsNull("BLZ"), Nothing, CType(Me("BLZ"), String))
                End Get
                Set(value As String)
                    Me("BLZ") = value
                End Set
            End Property

            Public Property Konto As String
                Get
                    Return If(IsNull("Konto"), Nothing, CType(Me("Konto"), String))
                End Get
                Set(value As String)
                    Me("Konto") = value
                End Set
            End Property

            Public Property Inhaber As String
                Get
                    Return If(IsNull("Inhaber"), Nothing, CType(Me("Inhaber"), String))
                End Get
                Set(value As String)
                    Me("Inhaber") = value
                End Set
            End Property
        End Class
    End Class
End Namespace

Namespace Global.Belletra.Faktura.Daten.BankTableAdapters
    Public Class BankTableAdapter
        Inherits System.ComponentModel.Component

        Public Function GetData() As Bank.BankDataTable
            Dim dt As New Bank.BankDataTable
            Using da As New SqlDataAdapter("SELECT [Id], [Name], [BLZ], [Konto], [Inhaber] FROM [Bank]", DatenImportConnect.ConnectString)
                da.Fill(dt)
            End Using
            Return dt
        End Function

        Public Function Update(dataTable As Bank.BankDataTable) As Integer
            Using con As New SqlConnection(DatenImportConnect.ConnectString), da As New SqlDataAdapter
                da.InsertCommand = New SqlCommand("INSERT INTO [Bank] ([Id], [Name], [BLZ], [Konto], [Inhaber]) VALUES (@Id, @Name, @BLZ, @Konto, @Inhaber)", con)
                da.UpdateCommand = New SqlCommand("UPDATE [Bank] SET [Name]=@Name, [BLZ]=@BLZ, [Konto]=@Konto, [Inhaber]=@Inhaber WHERE [Id]=@Original_Id", con)
                da.DeleteCommand = New SqlCommand("DELETE FROM [Bank] WHERE [Id]=@Original_Id", con)
                For Each cmd As SqlCommand In {da.InsertCommand, da.UpdateCommand}
                    cmd.Parameters.Add("@Id", SqlDbType.Int, 0, "Id")
                    For Each c As String In {"Name", "BLZ", "Konto", "Inhaber"}
                        cmd.Parameters.Add("@" & c, SqlDbType.NVarChar, 0, c)
                    Next
                Next
                For Each cmd As SqlCommand In {da.UpdateCommand, da.DeleteCommand}
                    cmd.Parameters.Add("@Original_Id", SqlDbType.Int, 0, "Id").SourceVersion = DataRowVersion.Original
                Next
                Return da.Update(dataTable)
            End Using
        End Function
    End Class
End Namespace
