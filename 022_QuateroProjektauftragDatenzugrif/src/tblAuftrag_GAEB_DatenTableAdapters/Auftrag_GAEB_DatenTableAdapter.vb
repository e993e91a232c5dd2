' Moves rows of the Auftrag_GAEB_Daten SQL Server table between the database and the typed
' Auftrag_GAEB_DatenDataTable. Each row is keyed by AuftragNr, FeldGruppe and FeldNr and carries a
' string Wert. One SqlDataAdapter, built on first use, holds the table mapping and the
' parameterised INSERT, UPDATE and DELETE statements. A lazily built array of three SELECT
' commands supplies its SelectCommand for each Fill or GetData call. All commands share one
' SqlConnection, taken from the DBConnect setting or passed to the second constructor, and the
' Connection and Transaction setters push their value into every command, creating commands that
' do not exist yet. The direct Insert, Update and Delete calls open the shared connection only
' when it is closed and close it again afterwards, so a caller holding an open connection and
' transaction keeps both.
#Region "Imports..."
Imports System
Imports System.Data
Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports Quatero.Projektauftrag.Datenzugriff.tblAuftrag_GAEB_Daten
#End Region

Namespace tblAuftrag_GAEB_DatenTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class Auftrag_GAEB_DatenTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        ''' <summary>
        ''' Created by InitAdapter on the first read of Adapter. Each Fill or GetData method
        ''' reassigns its SelectCommand to one of the CommandCollection entries before running, so
        ''' the adapter keeps whichever query ran last.
        ''' </summary>
        Private WithEvents _adapter As SqlDataAdapter
        
        ''' <summary>
        ''' Shared by every command of this class. It is set lazily by InitConnection from the
        ''' settings, or by the Connection setter, which the constructor taking a connection also
        ''' uses.
        ''' </summary>
        Private _connection As SqlConnection
        
        ''' <summary>
        ''' The field only serves the getter. The setter is what hands the transaction to the
        ''' commands, so assigning the field directly would leave the commands without it.
        ''' </summary>
        Private _transaction As SqlTransaction
        
        ''' <summary>
        ''' Index 0 selects all rows, index 1 one row by the full key, and index 2 a FeldNr range
        ''' within one AuftragNr and FeldGruppe. The Fill and GetData methods address them by these
        ''' fixed indexes.
        ''' </summary>
        Private _commandCollection() As SqlCommand
        
        ''' <summary>
        ''' When True, the Fill methods empty the target table before loading. The GetData methods
        ''' ignore it because they always fill a new table.
        ''' </summary>
        Private _clearBeforeFill As Boolean
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            ' Only this constructor sets the flag. The constructor that takes a connection leaves
            ' it at False, so its Fill methods add to the rows already present unless the caller
            ' sets it.
            Me.ClearBeforeFill = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Friend ReadOnly Property Adapter() As SqlDataAdapter
            Get
                ' Building the adapter also builds the connection, because InitAdapter reads
                ' Connection for each of its three write commands.
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Property Connection() As SqlConnection
            Get
                ' A connection created here is not opened. DataAdapter.Fill and Update, and the
                ' direct Insert, Update and Delete methods, open it when they need it.
                If (Me._connection Is Nothing) Then
                    Me.InitConnection
                End If
                Return Me._connection
            End Get
            Set
                ' The field is set before Adapter is read, because reading Adapter may call
                ' InitAdapter, which reads Connection. With this order, newly built commands pick
                ' up the passed connection instead of one from the settings. Example: New(Acon)
                ' stores Acon, then Adapter builds its three write commands on Acon, then the loop
                ' below builds the SELECT commands on Acon too.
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
                Dim i As Integer = 0
                ' Reading CommandCollection creates the three SELECT commands if they are missing,
                ' so they also end up on the new connection.
                Do While (i < Me.CommandCollection.Length)
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        CType(Me.CommandCollection(i),SqlCommand).Connection = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Property Transaction() As SqlTransaction
            Get
                Return Me._transaction
            End Get
            Set
                ' The SELECT commands receive the transaction here, so whichever of them a Fill
                ' method later assigns as SelectCommand runs inside it. SqlCommand requires the
                ' transaction to belong to the same connection the command uses when it executes.
                Me._transaction = value
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    Me.CommandCollection(i).Transaction = Me._transaction
                    i = (i + 1)
                Loop
                ' The Adapter getter builds the adapter if it does not exist, so these checks pass
                ' once it is built. The delete, insert and update commands then join the same
                ' transaction as the selects.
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
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected ReadOnly Property CommandCollection() As SqlCommand()
            Get
                ' Built on first access, like Adapter and Connection, so the SELECT commands exist
                ' before any Fill method indexes into them.
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitAdapter()
            ' Builds the adapter used by Fill, GetData and the row-based Update methods, and by
            ' the direct Insert, Update and Delete calls, which execute its commands themselves.
            Me._adapter = New SqlDataAdapter()
            Dim tableMapping As DataTableMapping = New DataTableMapping()
            ' DataAdapter names the first result set "Table", so this mapping sends query results
            ' into the dataset table Auftrag_GAEB_Daten with identical column names.
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "Auftrag_GAEB_Daten"
            tableMapping.ColumnMappings.Add("AuftragNr", "AuftragNr")
            tableMapping.ColumnMappings.Add("FeldGruppe", "FeldGruppe")
            tableMapping.ColumnMappings.Add("FeldNr", "FeldNr")
            tableMapping.ColumnMappings.Add("Wert", "Wert")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            ' The WHERE clause matches the original key and the original Wert, so a row changed
            ' elsewhere since it was read is not deleted, and the command affects 0 rows. Because
            ' Wert = NULL is never true in SQL, the @IsNull_Wert flag lets a NULL original match.
            ' With the flag at 1, only rows whose Wert IS NULL qualify; with 0, only rows whose
            ' Wert equals @Original_Wert.
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [dbo].[Auftrag_GAEB_Daten] WHERE (([AuftragNr] = @Original_AuftragNr"& _ 
                ") AND ([FeldGruppe] = @Original_FeldGruppe) AND ([FeldNr] = @Original_FeldNr) A"& _ 
                "ND ((@IsNull_Wert = 1 AND [Wert] IS NULL) OR ([Wert] = @Original_Wert)))"
            Me._adapter.DeleteCommand.CommandType = System.Data.CommandType.Text
            ' These parameters take the Original row version, so DataAdapter.Update fills them
            ' from the values as loaded rather than as edited. The Delete method sets them by
            ' positions 0 to 4, in this order.
            Me._adapter.DeleteCommand.Parameters.Add(New SqlParameter("@Original_AuftragNr", System.Data.SqlDbType.VarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New SqlParameter("@Original_FeldGruppe", System.Data.SqlDbType.SmallInt, 0, System.Data.ParameterDirection.Input, 0, 0, "FeldGruppe", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New SqlParameter("@Original_FeldNr", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "FeldNr", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' sourceColumnNullMapping is True here, so during DataAdapter.Update this parameter
            ' becomes 1 when the original Wert is null and 0 otherwise, which feeds the IS NULL
            ' test in the WHERE clause.
            Me._adapter.DeleteCommand.Parameters.Add(New SqlParameter("@IsNull_Wert", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Wert", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New SqlParameter("@Original_Wert", System.Data.SqlDbType.VarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Wert", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            ' The SELECT after the INSERT returns the stored row by its key. DataAdapter.Update
            ' can copy that row back into the DataRow, so values the database set become visible
            ' in the table.
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[Auftrag_GAEB_Daten] ([AuftragNr], [FeldGruppe], [FeldNr], [We"& _ 
                "rt]) VALUES (@AuftragNr, @FeldGruppe, @FeldNr, @Wert);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT AuftragNr, FeldGruppe, Fe"& _ 
                "ldNr, Wert FROM Auftrag_GAEB_Daten WHERE (AuftragNr = @AuftragNr) AND (FeldGrupp"& _ 
                "e = @FeldGruppe) AND (FeldNr = @FeldNr)"
            Me._adapter.InsertCommand.CommandType = System.Data.CommandType.Text
            ' The Current row version is used because an inserted row has only its edited values.
            ' The Insert method sets these parameters by positions 0 to 3.
            Me._adapter.InsertCommand.Parameters.Add(New SqlParameter("@AuftragNr", System.Data.SqlDbType.VarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New SqlParameter("@FeldGruppe", System.Data.SqlDbType.SmallInt, 0, System.Data.ParameterDirection.Input, 0, 0, "FeldGruppe", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New SqlParameter("@FeldNr", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "FeldNr", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New SqlParameter("@Wert", System.Data.SqlDbType.VarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Wert", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            ' All four columns are set from current values, behind the same original-value WHERE
            ' test as the delete. The trailing SELECT then re-reads the row by its new key, so a
            ' row whose key columns changed is found under its new AuftragNr, FeldGruppe and
            ' FeldNr.
            Me._adapter.UpdateCommand.CommandText = "UPDATE [dbo].[Auftrag_GAEB_Daten] SET [AuftragNr] = @AuftragNr, [FeldGruppe] = @F"& _ 
                "eldGruppe, [FeldNr] = @FeldNr, [Wert] = @Wert WHERE (([AuftragNr] = @Original_Auf"& _ 
                "tragNr) AND ([FeldGruppe] = @Original_FeldGruppe) AND ([FeldNr] = @Original_FeldN"& _ 
                "r) AND ((@IsNull_Wert = 1 AND [Wert] IS NULL) OR ([Wert] = @Original_Wert)));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT AuftragNr"& _ 
                ", FeldGruppe, FeldNr, Wert FROM Auftrag_GAEB_Daten WHERE (AuftragNr = @AuftragNr)"& _ 
                " AND (FeldGruppe = @FeldGruppe) AND (FeldNr = @FeldNr)"
            Me._adapter.UpdateCommand.CommandType = System.Data.CommandType.Text
            ' Positions 0 to 3 hold the new values, and 4 to 8 the original values and the null
            ' flag. The long Update method writes them by these positions, so the order must stay
            ' as it is.
            Me._adapter.UpdateCommand.Parameters.Add(New SqlParameter("@AuftragNr", System.Data.SqlDbType.VarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New SqlParameter("@FeldGruppe", System.Data.SqlDbType.SmallInt, 0, System.Data.ParameterDirection.Input, 0, 0, "FeldGruppe", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New SqlParameter("@FeldNr", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "FeldNr", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New SqlParameter("@Wert", System.Data.SqlDbType.VarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Wert", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New SqlParameter("@Original_AuftragNr", System.Data.SqlDbType.VarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New SqlParameter("@Original_FeldGruppe", System.Data.SqlDbType.SmallInt, 0, System.Data.ParameterDirection.Input, 0, 0, "FeldGruppe", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New SqlParameter("@Original_FeldNr", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "FeldNr", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New SqlParameter("@IsNull_Wert", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Wert", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New SqlParameter("@Original_Wert", System.Data.SqlDbType.VarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "Wert", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitConnection()
            ' The connection string is read from the DBConnect application setting, and the
            ' connection is left closed.
            Me._connection = New SqlConnection()
            Me._connection.ConnectionString = Global.Quatero.Projektauftrag.Datenzugriff.My.MySettings.Default.DBConnect
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitCommandCollection()
            ' An upper bound of 2 gives three commands, matching indexes 0, 1 and 2 used by the
            ' Fill and GetData methods.
            Me._commandCollection = New SqlCommand(2) {}
            Me._commandCollection(0) = New SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            ' The unfiltered query used by Fill and GetData.
            Me._commandCollection(0).CommandText = "SELECT AuftragNr, FeldGruppe, FeldNr, Wert FROM dbo.Auftrag_GAEB_Daten"
            Me._commandCollection(0).CommandType = System.Data.CommandType.Text
            Me._commandCollection(1) = New SqlCommand()
            Me._commandCollection(1).Connection = Me.Connection
            ' An exact key lookup, returning only rows with this AuftragNr, FeldGruppe and FeldNr.
            Me._commandCollection(1).CommandText = "SELECT AuftragNr, FeldGruppe, FeldNr, Wert FROM dbo.Auftrag_GAEB_Daten WHERE Auft"& _ 
                "ragNr=@AuftragNr AND FeldGruppe=@FeldGruppe AND FeldNr=@FeldNr"
            Me._commandCollection(1).CommandType = System.Data.CommandType.Text
            ' With a size of 10, SqlParameter sends at most 10 characters of the AuftragNr value
            ' and truncates longer strings before sending.
            Me._commandCollection(1).Parameters.Add(New SqlParameter("@AuftragNr", System.Data.SqlDbType.VarChar, 10, System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(1).Parameters.Add(New SqlParameter("@FeldGruppe", System.Data.SqlDbType.SmallInt, 2, System.Data.ParameterDirection.Input, 0, 0, "FeldGruppe", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(1).Parameters.Add(New SqlParameter("@FeldNr", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, 0, 0, "FeldNr", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2) = New SqlCommand()
            Me._commandCollection(2).Connection = Me.Connection
            ' BETWEEN includes both ends. VonFeldNr 10 and BisFeldNr 20 return FeldNr 10 through
            ' 20, and a Von greater than Bis returns no rows.
            Me._commandCollection(2).CommandText = "SELECT AuftragNr, FeldGruppe, FeldNr, Wert FROM dbo.Auftrag_GAEB_Daten WHERE Auft"& _ 
                "ragNr=@AuftragNr AND FeldGruppe=@FeldGruppe AND FeldNr BETWEEN @VonFeldNr AND @Bi"& _ 
                "sFeldNr"
            Me._commandCollection(2).CommandType = System.Data.CommandType.Text
            Me._commandCollection(2).Parameters.Add(New SqlParameter("@AuftragNr", System.Data.SqlDbType.VarChar, 10, System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2).Parameters.Add(New SqlParameter("@FeldGruppe", System.Data.SqlDbType.SmallInt, 2, System.Data.ParameterDirection.Input, 0, 0, "FeldGruppe", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2).Parameters.Add(New SqlParameter("@VonFeldNr", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, 0, 0, "FeldNr", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2).Parameters.Add(New SqlParameter("@BisFeldNr", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, 0, 0, "FeldNr", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As tblAuftrag_GAEB_Daten.Auftrag_GAEB_DatenDataTable) As Integer
            ' The command must be chosen first because the shared adapter still holds whatever
            ' SelectCommand the previous call set.
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            ' Returns the number of rows DataAdapter.Fill added or refreshed. The adapter opens
            ' the connection itself if it is closed and closes it again afterwards.
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData() As tblAuftrag_GAEB_Daten.Auftrag_GAEB_DatenDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            ' A fresh table is filled here, so ClearBeforeFill plays no part and tables from
            ' earlier calls are left as they are.
            Dim dataTable As tblAuftrag_GAEB_Daten.Auftrag_GAEB_DatenDataTable = New tblAuftrag_GAEB_Daten.Auftrag_GAEB_DatenDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillBy(ByVal dataTable As tblAuftrag_GAEB_Daten.Auftrag_GAEB_DatenDataTable, ByVal AuftragNr As String, ByVal FeldGruppe As Short, ByVal FeldNr As Integer) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            ' A null AuftragNr is refused before any database access. FeldGruppe and FeldNr are
            ' value types and cannot be null, so a value of 0 is sent as it is.
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                ' Parameter positions follow InitCommandCollection: 0 is AuftragNr, 1 is
                ' FeldGruppe and 2 is FeldNr.
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(AuftragNr,String)
            End If
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(FeldGruppe,Short)
            Me.Adapter.SelectCommand.Parameters(2).Value = CType(FeldNr,Integer)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy(ByVal AuftragNr As String, ByVal FeldGruppe As Short, ByVal FeldNr As Integer) As tblAuftrag_GAEB_Daten.Auftrag_GAEB_DatenDataTable
            ' Handles parameters the same way as FillBy, but the result goes into a new table and
            ' no row count is returned.
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(AuftragNr,String)
            End If
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(FeldGruppe,Short)
            Me.Adapter.SelectCommand.Parameters(2).Value = CType(FeldNr,Integer)
            Dim dataTable As tblAuftrag_GAEB_Daten.Auftrag_GAEB_DatenDataTable = New tblAuftrag_GAEB_Daten.Auftrag_GAEB_DatenDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillVonBisBy(ByVal dataTable As tblAuftrag_GAEB_Daten.Auftrag_GAEB_DatenDataTable, ByVal AuftragNr As String, ByVal FeldGruppe As Short, ByVal VonFeldNr As Integer, ByVal BisFeldNr As Integer) As Integer
            ' Uses the range query, where positions 2 and 3 take the lower and upper FeldNr
            ' bounds.
            Me.Adapter.SelectCommand = Me.CommandCollection(2)
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(AuftragNr,String)
            End If
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(FeldGruppe,Short)
            Me.Adapter.SelectCommand.Parameters(2).Value = CType(VonFeldNr,Integer)
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(BisFeldNr,Integer)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataVonBisBy(ByVal AuftragNr As String, ByVal FeldGruppe As Short, ByVal VonFeldNr As Integer, ByVal BisFeldNr As Integer) As tblAuftrag_GAEB_Daten.Auftrag_GAEB_DatenDataTable
            ' Returns a new table holding the range. Example: Von 5 and Bis 5 return the same rows
            ' as GetDataBy with FeldNr 5.
            Me.Adapter.SelectCommand = Me.CommandCollection(2)
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(AuftragNr,String)
            End If
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(FeldGruppe,Short)
            Me.Adapter.SelectCommand.Parameters(2).Value = CType(VonFeldNr,Integer)
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(BisFeldNr,Integer)
            Dim dataTable As tblAuftrag_GAEB_Daten.Auftrag_GAEB_DatenDataTable = New tblAuftrag_GAEB_Daten.Auftrag_GAEB_DatenDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As tblAuftrag_GAEB_Daten.Auftrag_GAEB_DatenDataTable) As Integer
            ' DataAdapter.Update runs the insert, update or delete command for each changed row
            ' according to its RowState and returns the number of rows saved. A row whose command
            ' affects 0 rows raises DBConcurrencyException.
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As tblAuftrag_GAEB_Daten) As Integer
            ' The table name must match the DataSetTable of the mapping built in InitAdapter, or
            ' the adapter cannot find the rows.
            Return Me.Adapter.Update(dataSet, "Auftrag_GAEB_Daten")
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            ' Wraps the single row in a one-element array so it goes through the same row-based
            ' DataAdapter.Update path.
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            ' Rows in the Unchanged state cause no command to run, so only added, modified or
            ' deleted rows reach the database.
            Return Me.Adapter.Update(dataRows)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, true)>  _
        Public Overloads Overridable Function Delete(ByVal Original_AuftragNr As String, ByVal Original_FeldGruppe As Short, ByVal Original_FeldNr As Integer, ByVal Original_Wert As String) As Integer
            ' Unlike the adapter path, the original values come from the arguments, so the caller
            ' must pass the key and Wert exactly as it last read them.
            If (Original_AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_AuftragNr")
            Else
                Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_AuftragNr,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_FeldGruppe,Short)
            Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_FeldNr,Integer)
            If (Original_Wert Is Nothing) Then
                ' Example: an Original_Wert of Nothing sends @IsNull_Wert 1 and @Original_Wert
                ' NULL, matching only rows whose Wert is NULL. An Original_Wert of "A" sends 0 and
                ' "A", matching only rows whose Wert is A.
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_Wert,String)
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.DeleteCommand.Connection.State
            ' The state is masked with Open, so a connection that is already open, for example one
            ' carrying a Transaction, is reused rather than opened again.
            If ((Me.Adapter.DeleteCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.DeleteCommand.Connection.Open
            End If
            Try 
                ' Returns the number of rows deleted. A result of 0 means no row had this key
                ' together with this original Wert.
                Dim returnValue As Integer = Me.Adapter.DeleteCommand.ExecuteNonQuery
                Return returnValue
            Finally
                ' Only a connection that was closed before the call is closed here, and Finally
                ' does so even when ExecuteNonQuery throws.
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.DeleteCommand.Connection.Close
                End If
            End Try
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert(ByVal AuftragNr As String, ByVal FeldGruppe As Short, ByVal FeldNr As Integer, ByVal Wert As String) As Integer
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(AuftragNr,String)
            End If
            Me.Adapter.InsertCommand.Parameters(1).Value = CType(FeldGruppe,Short)
            Me.Adapter.InsertCommand.Parameters(2).Value = CType(FeldNr,Integer)
            ' A null Wert is sent as DBNull and stored as NULL, whereas a null AuftragNr is
            ' rejected above.
            If (Wert Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(Wert,String)
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open
            End If
            Try 
                ' The batch also runs the trailing SELECT, but ExecuteNonQuery discards its rows
                ' and returns the affected count of the INSERT.
                Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close
                End If
            End Try
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal AuftragNr As String, ByVal FeldGruppe As Short, ByVal FeldNr As Integer, ByVal Wert As String, ByVal Original_AuftragNr As String, ByVal Original_FeldGruppe As Short, ByVal Original_FeldNr As Integer, ByVal Original_Wert As String) As Integer
            ' New values go to positions 0 to 3 and original values to positions 4 to 8, following
            ' the order laid down in InitAdapter.
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.UpdateCommand.Parameters(0).Value = CType(AuftragNr,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(1).Value = CType(FeldGruppe,Short)
            Me.Adapter.UpdateCommand.Parameters(2).Value = CType(FeldNr,Integer)
            If (Wert Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(Wert,String)
            End If
            If (Original_AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_AuftragNr")
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(Original_AuftragNr,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(5).Value = CType(Original_FeldGruppe,Short)
            Me.Adapter.UpdateCommand.Parameters(6).Value = CType(Original_FeldNr,Integer)
            ' The same null-flag rule as in Delete applies: the original Wert decides whether the
            ' WHERE clause looks for NULL or for an equal value.
            If (Original_Wert Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(Original_Wert,String)
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
            If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.UpdateCommand.Connection.Open
            End If
            Try 
                ' Returns the number of rows changed. A result of 0 means the original key and
                ' Wert no longer match, so nothing was written.
                Dim returnValue As Integer = Me.Adapter.UpdateCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.UpdateCommand.Connection.Close
                End If
            End Try
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal Wert As String, ByVal Original_AuftragNr As String, ByVal Original_FeldGruppe As Short, ByVal Original_FeldNr As Integer, ByVal Original_Wert As String) As Integer
            ' The original key is passed again as the new key, so only Wert can change. Example:
            ' Update("neu", "A1", 2, 7, "alt") sets Wert to "neu" on row A1/2/7, but only if its
            ' Wert is still "alt".
            Return Me.Update(Original_AuftragNr, Original_FeldGruppe, Original_FeldNr, Wert, Original_AuftragNr, Original_FeldGruppe, Original_FeldNr, Original_Wert)
        End Function
        
        Public Sub New(ByVal Acon As SqlConnection)
            ' The setter stores Acon and builds the adapter and SELECT commands on it, so the
            ' DBConnect setting is not read while this connection is set.
            Me.Connection = Acon
        End Sub
    End Class
    
End Namespace
