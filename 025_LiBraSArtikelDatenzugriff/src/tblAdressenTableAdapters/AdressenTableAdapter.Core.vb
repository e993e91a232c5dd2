' Reads and saves address rows through a SqlDataAdapter, a connection and an array of prepared
' commands, each of which is built on first use through its Init method. The Connection and
' Transaction setters push their value into the adapter's insert, update and delete commands and
' into the commands of CommandCollection, so the adapter and the prepared commands share one
' connection and one transaction. Queries make a command from CommandCollection the adapter's
' SelectCommand and fill a new table. The Update overloads hand the changed rows to the adapter,
' which sends them through its own write commands.
Namespace tblAdressenTableAdapters

    ' The adapter's core (fields, constructor, Adapter/Connection/Transaction/CommandCollection,
    ' ClearBeforeFill, Update overloads) as every TableAdapter of the part has it; the pieces beside
    ' this file hold its commands, queries, Insert and Update.
    Partial Public Class AdressenTableAdapter

        ''' <summary>
        ''' Read through the Adapter property, which calls InitAdapter while this field is still
        ''' Nothing.
        ''' </summary>
        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter

        ''' <summary>
        ''' Starts as Nothing, so commands run without a transaction until the Transaction property
        ''' is set.
        ''' </summary>
        Private _transaction As Global.System.Data.SqlClient.SqlTransaction

        Private _clearBeforeFill As Boolean
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub New()
            MyBase.New
            ' A new adapter starts with ClearBeforeFill on; the property below only stores the
            ' flag.
            Me.ClearBeforeFill = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Friend ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
            Get
                ' The first read builds the adapter, and later reads return the same instance.
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Property Connection() As Global.System.Data.SqlClient.SqlConnection
            Get
                ' Built on the first read; Fill and Update open a closed connection themselves and
                ' return it to its closed state afterwards.
                If (Me._connection Is Nothing) Then
                    Me.InitConnection
                End If
                Return Me._connection
            End Get
            Set
                ' A SqlCommand keeps its own Connection, so the new value is handed to each
                ' command; without this the commands would keep their old connection. Reading
                ' Me.Adapter here builds the adapter first if it does not exist yet.
                Me._connection = value
                If (Not (Me.Adapter.InsertCommand) Is Nothing) Then
                    Me.Adapter.InsertCommand.Connection = value
                End If
                If (Not (Me.Adapter.DeleteCommand) Is Nothing) Then
                    Me.Adapter.DeleteCommand.Connection = value
                End If
                If (Not (Me.Adapter.UpdateCommand) Is Nothing) Then
                    Me.Adapter.UpdateCommand.Connection = value
                End If
                ' CommandCollection is built on first access here if needed, and empty slots are
                ' skipped.
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        CType(Me.CommandCollection(i),Global.System.Data.SqlClient.SqlCommand).Connection = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Property Transaction() As Global.System.Data.SqlClient.SqlTransaction
            Get
                Return Me._transaction
            End Get
            Set
                ' SqlClient throws when a command runs on a connection with a pending local
                ' transaction and does not carry that transaction. The value therefore goes to
                ' each prepared command and then to the adapter's delete, insert and update
                ' commands.
                Me._transaction = value
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    Me.CommandCollection(i).Transaction = Me._transaction
                    i = (i + 1)
                Loop
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.DeleteCommand) Is Nothing)) Then
                    Me.Adapter.DeleteCommand.Transaction = Me._transaction
                End If
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.InsertCommand) Is Nothing)) Then
                    Me.Adapter.InsertCommand.Transaction = Me._transaction
                End If
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.UpdateCommand) Is Nothing)) Then
                    Me.Adapter.UpdateCommand.Transaction = Me._transaction
                End If
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected ReadOnly Property CommandCollection() As Global.System.Data.SqlClient.SqlCommand()
            Get
                ' Built once on first access; the same array is returned afterwards.
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property

        ''' <summary>
        ''' SqlDataAdapter.Update sends each added, changed or deleted row through the insert,
        ''' update or delete command and returns the number of rows affected; unchanged rows are
        ''' skipped.
        ''' </summary>
        Public Overloads Overridable Function Update(ByVal dataTable As tblAdressen.AdressenDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As tblAdressen) As Integer
            ' Only the table named Adressen in the DataSet is saved.
            Return Me.Adapter.Update(dataSet, "Adressen")
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            ' The single row is wrapped in a one-element array for the row-array overload of
            ' SqlDataAdapter.Update.
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(dataRows)
        End Function
        
        ' The Get forms of the name search (command 4) and the web-shop customer number search
        ' (command 5).
        Public Overridable Overloads Function GetDataByNamenFelderLike(ByVal Suchname1 As String, ByVal Suchname2 As String, ByVal Ort As String) As tblAdressen.AdressenDataTable
            Dim dataTable As New tblAdressen.AdressenDataTable
            ' Delegates to FillByNamenFelderLike with a new, empty table and returns that table.
            Me.FillByNamenFelderLike(dataTable, Suchname1, Suchname2, Ort)
            Return dataTable
        End Function

        Public Overridable Overloads Function GetDataByWebBestKundenNr(ByVal WebBestKundenNr As String) As tblAdressen.AdressenDataTable
            ' Command 5 remains the adapter's SelectCommand after this call.
            Me.Adapter.SelectCommand = Me.CommandCollection(5)
            ' Nothing is sent as DBNull, because SqlClient treats a parameter whose Value is
            ' Nothing as not supplied and fails the command.
            Me.Adapter.SelectCommand.Parameters(0).Value = If(WebBestKundenNr Is Nothing, CObj(Global.System.DBNull.Value), WebBestKundenNr)
            Dim dataTable As New tblAdressen.AdressenDataTable
            ' Fill opens the connection if it is closed and returns it to its closed state
            ' afterwards.
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function

    End Class
End Namespace
